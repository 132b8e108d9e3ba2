' Draws page content into the Pict0 picture box. ShowAnagelia picks a page routine from Pages and
' scrolls back to the top, and ShowKatag3 copies a template image and prints three RstRslt2 fields
' on it.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

    Private Sub ShowKatag3()
        ' The clone means text drawn below changes only Pict0's copy, leaving Temp(2) intact.
        Pict0.Image = CType(Temp(2).Image.Clone, Image)

        ' A scrollbar's largest reachable value is Maximum minus LargeChange plus one, so the
        ' scroll range equals the picture's overflow: width 1000, frame 600 and LargeChange 10
        ' give Maximum 409 and a top value of 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Pict0.Image)
            CurrentY = 153
            CurrentX = 267
            g.DrawString(RstRslt2.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 193
            CurrentX = 267
            g.DrawString(RstRslt2.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 271
            CurrentX = 267
            g.DrawString(RstRslt2.Fields(30).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Using
    End Sub

	Private Sub ShowAnagelia()
		' With an empty RstRslt1 nothing is drawn and the scroll position stays as it is.
		If RstRslt1.RecordCount <= 0 Then Exit Sub
		' Only Pages values 0, 1 and 2 draw anything.
		If Pages = 0 Then
			ShowAnag1()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 1 Then
			ShowAnag2()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 2 Then
            ShowAnag3()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
	End Sub
End Class
