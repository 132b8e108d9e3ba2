' Lets the user pick the colours of seven labels: swatch n sets the fore colour of Lbl(n), and
' swatch n+7 sets its back colour. Each time the form is activated it centres itself in the main
' client area and loads Param.Colors into the ColorNo working copy and the swatches. Picks change
' only that copy until Save writes it back to Param.Colors and calls SaveParam. Escape closes
' without saving, and F10 saves and closes.
Option Strict Off
Option Explicit On
Partial Public Class LbScrAtt
	Inherits System.Windows.Forms.Form
	
	Dim I As Byte
	''' <summary>
	''' Holds OLE colour values, the same form as Param.Colors, so Save can copy them across without
	''' conversion.
	''' </summary>
	Dim ColorNo(14) As Integer
	
    Private Sub Color_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Color.Click
        Dim Index As Short = Color.GetIndex(eventSender)
        ' Any error jumps to L0, so the remaining updates are skipped without a message.
        On Error GoTo L0

        If ComDlgColor.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        ColorNo(Index) = System.Drawing.ColorTranslator.ToOle(ComDlgColor.Color)
        Color(Index).BackColor = ComDlgColor.Color
        ' Example: Index 9 is above 6, so it sets the back colour of Lbl(2).
        If Index <= 6 Then
            Lbl(Index).ForeColor = ComDlgColor.Color
        Else
            Lbl(Index - 7).BackColor = ComDlgColor.Color
        End If
L0:
        On Error GoTo 0
    End Sub
	
    Private Sub LbScrAtt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated


        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)
        FixColors(Me)

        ' Reloading here replaces any unsaved picks whenever the form is activated again.
        For I = 0 To 6
            ColorNo(I) = Param.Colors(I)
            ColorNo(I + 7) = Param.Colors(I + 7)
            Lbl(I).ForeColor = System.Drawing.ColorTranslator.FromOle(Param.Colors(I))
            Lbl(I).BackColor = System.Drawing.ColorTranslator.FromOle(Param.Colors(I + 7))
            Color(I).BackColor = System.Drawing.ColorTranslator.FromOle(Param.Colors(I))
            Color(I + 7).BackColor = System.Drawing.ColorTranslator.FromOle(Param.Colors(I + 7))
        Next I

        ExitBut.Focus()
    End Sub
	
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        'Closing this window
        Me.Dispose()
    End Sub
    Private Sub LbScrAtt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode

            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Call ExitBut_Click(ExitBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F10
                eventArgs.Handled = True
                Call SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0

        End Select
    End Sub

    Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
        For I = 0 To 14
            Param.Colors(I) = ColorNo(I)
        Next I
        ' Param.Colors is filled first, so SaveParam stores the new values.
        SaveParam()
        ExitBut_Click(ExitBut, New System.EventArgs())
    End Sub
	
End Class
