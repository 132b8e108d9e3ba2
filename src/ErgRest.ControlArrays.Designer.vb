Partial Class ErgRest
    Inherits System.Windows.Forms.Form

    Public WithEvents ThStart As System.Windows.Forms.TextBox
    Public WithEvents Cal9 As System.Windows.Forms.PictureBox
    Public WithEvents ThEnd As System.Windows.Forms.TextBox
    Public WithEvents Cal10 As System.Windows.Forms.PictureBox
    Public WithEvents CopyBut As System.Windows.Forms.Button
    Public WithEvents ThProgEkp As System.Windows.Forms.ComboBox
    Public WithEvents ThIka As System.Windows.Forms.TextBox
    Public WithEvents ThOres0 As System.Windows.Forms.TextBox
    Public WithEvents ThDays As System.Windows.Forms.TextBox
    Public WithEvents ThOres1 As System.Windows.Forms.TextBox
    Public WithEvents ErgTabTabPage4 As System.Windows.Forms.TabPage
    Public WithEvents ErgTab As System.Windows.Forms.TabControl
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Efile As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Etopo As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Line As Norneto.LineShapeArray
    Public WithEvents ThOres As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents XenhCode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents XenhPerig As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
