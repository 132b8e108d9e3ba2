Option Strict Off
Option Explicit On

''' <summary>
''' Shows the text of Help\Manual (rich text, no extension), the folder HelpShow and
''' KinsHmerHlp read their texts from. ProgramMenu(500) shows this with ShowDialog.
''' </summary>
Public Class Manual
    Inherits System.Windows.Forms.Form

    ''' <summary>The file under Help\ this viewer shows; EnxXrh, FiltHlp and ParsHlp show theirs.</summary>
    Protected Overridable ReadOnly Property HelpFile As String
        Get
            Return "Manual"
        End Get
    End Property

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    Private Sub Manual_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' KeyPreview is set, so Escape (27) closes the form even while the text box has focus.
        If KeyAscii = 27 Then Me.Close()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub Manual_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        FixColors(Me)
        ' As in HelpShow, a missing file shows the placeholder text instead of failing.
        If Dir(My.Application.Info.DirectoryPath & "\Help\" & HelpFile) = "" Then
            Rts.Text = "Η βοηθεια δεν είναι ακόμη ετοιμη."
        Else
            Rts.LoadFile(My.Application.Info.DirectoryPath & "\Help\" & HelpFile, RichTextBoxStreamType.RichText)
        End If
    End Sub
End Class
