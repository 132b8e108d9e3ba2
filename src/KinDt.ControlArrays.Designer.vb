Partial Class KinDt
    Inherits System.Windows.Forms.Form

    Public WithEvents KflAsth As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Kfmy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Khmerol As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Khours As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KhoursSyn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KhrAsth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Kmee As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KposAxia1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KposAxia2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KprAsth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Kprokat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ksposo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KsymbEpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ktakt As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents KtamLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Yaxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents YepidAxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents YergazAx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents YergodAx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents YsErgazAx As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents YsErgodAx As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ysapod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
