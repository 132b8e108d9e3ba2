Partial Class ParamDt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents Lbl101 As System.Windows.Forms.Label
	Public WithEvents Lbl102 As System.Windows.Forms.Label
	Public WithEvents Lbl103 As System.Windows.Forms.Label
    Public WithEvents Exodo0 As System.Windows.Forms.TextBox
    Public WithEvents Exodo1 As System.Windows.Forms.TextBox
    Public WithEvents Exodo2 As System.Windows.Forms.TextBox
    Public WithEvents Exodo3 As System.Windows.Forms.TextBox
    Public WithEvents Exodo4 As System.Windows.Forms.TextBox
    Public WithEvents Smtp As System.Windows.Forms.TextBox
    Public WithEvents Uemail As System.Windows.Forms.TextBox
	Public WithEvents Pws As System.Windows.Forms.TextBox
    Public WithEvents Usr As System.Windows.Forms.TextBox
    Public WithEvents Port As System.Windows.Forms.TextBox
    Public WithEvents EpiTabTabPage4 As System.Windows.Forms.TabPage
    Public WithEvents EpiTab As System.Windows.Forms.TabControl

    Public WithEvents ApalFor As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents ApalPos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eee As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Exodo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Klash As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KlimSyn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Klimaka As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tekna As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents XarPos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Yper As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region
End Class
