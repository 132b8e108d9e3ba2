Option Strict Off
Option Explicit On

''' <summary>
''' Shows the text of Help\RepParsDt (rich text, no extension), the folder HelpShow and
''' KinsHmerHlp read their texts from. RepParsDt opens this on F1 and on its help picture, as an MDI child of Main.
''' </summary>
Public Class ParsHlp
    Inherits System.Windows.Forms.Form

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub ParsHlp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' KeyPreview is set, so Escape (27) closes the form even while the text box has focus.
        If KeyAscii = 27 Then Me.Close()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub ParsHlp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        FixColors(Me)
        ' As in HelpShow, a missing file shows the placeholder text instead of failing.
        If Dir(My.Application.Info.DirectoryPath & "\Help\RepParsDt") = "" Then
            Rts.Text = "Η βοηθεια δεν είναι ακόμη ετοιμη."
        Else
            Rts.LoadFile(My.Application.Info.DirectoryPath & "\Help\RepParsDt", RichTextBoxStreamType.RichText)
        End If
    End Sub
End Class
