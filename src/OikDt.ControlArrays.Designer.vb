Partial Class OikDt
    Inherits System.Windows.Forms.Form

    Public WithEvents OasthDt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Oaxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Odiast As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OdtAsth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OepidAxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OepidCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OepidLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OergazAx As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OergazAx1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OergazAx2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OergodAx As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents OergodAx1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OergodAx2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OflAsth As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Ofmy As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ohmeres As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ohours As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Okyriak As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OprAsth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Oprokat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Oprtpro As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Osposo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents OsymbEpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Otakt As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents OtamLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
