Partial Class PrtYpReport
    Inherits System.Windows.Forms.Form

    Public WithEvents Msk2 As TextBox
    Public WithEvents Eos2 As TextBox
    Public WithEvents Apo2 As TextBox
    Public WithEvents FldFilt2 As TextBox
    Public WithEvents Find3 As PictureBox
    Public WithEvents Msk1 As TextBox
    Public WithEvents Eos1 As TextBox
    Public WithEvents Apo1 As TextBox
    Public WithEvents FldFilt1 As TextBox
    Public WithEvents Find2 As PictureBox
    Public WithEvents Msk0 As TextBox
    Public WithEvents Eos0 As TextBox
    Public WithEvents Apo0 As TextBox
    Public WithEvents FldFilt0 As TextBox
    Public WithEvents Find6 As PictureBox
    Public WithEvents Lbl3 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents Ccode2 As TextBox
    Public WithEvents Find1 As PictureBox
    Public WithEvents Ccode1 As TextBox
    Public WithEvents Find0 As PictureBox
    Public WithEvents Ccode0 As TextBox
    Public WithEvents ImgLst As ImageList
    Public WithEvents Tools As ToolStrip
    Public WithEvents Cepon1 As Label
    Public WithEvents Cepon0 As Label
    Public WithEvents Lbl2 As Label
    Public WithEvents Lbl1 As Label
    Public WithEvents Lbl0 As Label
    Public WithEvents Apo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Eos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents FldFilt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Msk As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
