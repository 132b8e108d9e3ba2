' Shows a help window centred over the main client area, filled from a rich-text file in the
' program's Help folder, and closed by its button or Escape.
Option Strict Off
Option Explicit On

Public Class KinsHmerHlp
	Inherits System.Windows.Forms.Form

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Dispose()
    End Sub

    Private Sub KinsHmerHlp_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        ' Escape (code 27) disposes the form, and a zero code is marked handled.
        If KeyAscii = 27 Then
            Dispose()
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub KinsHmerHlp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Centres on Lbmodule's client size: for example, a height of 600 and a form height of 400
        ' give Top 100.
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        Rts.LoadFile(My.Application.Info.DirectoryPath & "\Help\FreeWrk", RichTextBoxStreamType.RichText)
    End Sub
End Class
