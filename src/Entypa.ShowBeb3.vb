' Copies the template image from Temp(2) into Pict0, resets both scrollbars to span it within
' Frame, then prints three fields of the current RstRslt2 record onto the copy at fixed positions.
#Region "Imports"
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

#End Region
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region

#Region "Variables"
#End Region

    Private Sub ShowBeb3()
        Pict0.Image = CType(Temp(2).Image.Clone, System.Drawing.Image)
        ' The highest value a scrollbar can reach is Maximum - LargeChange + 1, which here is
        ' Pict0.Width - Frame.Width; for widths of 1000 and 400, scrolling stops at 600.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
        CurrentY = 242
        CurrentX = 267
        Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Pict0.Image)
            ' Fields 23 and 24 share the row at y 242, and field 30 goes below at y 281.
            G.DrawString(CStr(RstRslt2.Fields(23).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 623
            G.DrawString(CStr(RstRslt2.Fields(24).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 281
            CurrentX = 623
            G.DrawString(CStr(RstRslt2.Fields(30).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End Using
    End Sub
End Class
