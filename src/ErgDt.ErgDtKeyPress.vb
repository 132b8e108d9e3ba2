' Watches keystrokes on the form, turning apostrophes into backticks and flagging data as changed
' when a letter or digit is typed.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop

Partial Public Class ErgDt
	Inherits System.Windows.Forms.Form

 Private Sub ErgDt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Code 39 (apostrophe) becomes 96 (backtick).
        If KeyAscii = 39 Then KeyAscii = 96
        ' Only Latin or Greek letters and digits set DatChng; other keys leave it unchanged.
        If Chr(KeyAscii) >= "A" And Chr(KeyAscii) <= "Z" Or Chr(KeyAscii) >= "a" And Chr(KeyAscii) <= "z" Or Chr(KeyAscii) >= "Α" And Chr(KeyAscii) <= "Ω" Or Chr(KeyAscii) >= "α" And Chr(KeyAscii) <= "ω" Or Chr(KeyAscii) >= "0" And Chr(KeyAscii) <= "9" Then
            DatChng = True
        End If
        eventArgs.KeyChar = Chr(KeyAscii)

        ' A zero code cancels the keystroke.
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
End Class
