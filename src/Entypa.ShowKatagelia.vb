' Draws result pages into Pict0: ShowKatagelia picks a renderer by Pages, and ShowApox3 writes
' record fields onto a copy of a template image.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub ShowApox3()

        ' Drawing on a clone keeps the Temp(2) template blank for later renders.
        Pict0.Image = CType(Temp(2).Image.Clone(), Image)
        ' The highest reachable Value is Maximum minus LargeChange plus one, so widths 800 and 500
        ' with LargeChange 50 give Maximum 349 and a scroll limit of 300.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Pict0.Image)
            CurrentY = 53
            CurrentX = 267
            Call g.DrawString(CStr(RstRslt2.Fields(23).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 92
            CurrentX = 267
            Call g.DrawString(CStr(RstRslt2.Fields(24).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 170
            CurrentX = 267
            Call g.DrawString(CStr(RstRslt2.Fields(30).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End Using

    End Sub

    Private Sub ShowKatagelia()
        ' An empty result set leaves the current picture as it is.
        If RstRslt1.RecordCount <= 0 Then Exit Sub
        ' A Pages value outside 0 to 2 draws nothing, and each drawn page starts scrolled to the
        ' top.
        If Pages = 0 Then
            ShowKatag1()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 1 Then
            ShowKatag2()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If
        If Pages = 2 Then
            ShowKatag3()
            VScroll.Minimum = 0
            VScroll.Value = 0
        End If

    End Sub

End Class
