Partial Class ErgDt
    Inherits System.Windows.Forms.Form

    Public WithEvents EapodType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents EariMhtr As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EcostCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EcostLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents EcostPos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EepidCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EepidLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents EepidPoso As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eergo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eergz As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents EsEpid As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents EsYpol As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Esxolia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EsymbEpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents EtamCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EtamLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Phours As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents PhoursSyn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Ptakt As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
End Class
