Partial Class PrtReport
    Inherits System.Windows.Forms.Form

    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Mon0 As System.Windows.Forms.TextBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
    Public WithEvents Mon1 As System.Windows.Forms.TextBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Yaddr1 As System.Windows.Forms.Label
    Public WithEvents Yaddr0 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Cepon0 As System.Windows.Forms.Label
    Public WithEvents Cepon1 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Eepon0 As System.Windows.Forms.Label
    Public WithEvents Eepon1 As System.Windows.Forms.Label
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
