Partial Class Entypa
    Inherits System.Windows.Forms.Form

    Public WithEvents Pict0 As System.Windows.Forms.PictureBox
    Public WithEvents Frame As System.Windows.Forms.Panel
    Public WithEvents VScroll As System.Windows.Forms.VScrollBar
    Public WithEvents HScroll As System.Windows.Forms.HScrollBar
    Public WithEvents Temp As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
End Class
