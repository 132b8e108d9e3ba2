Partial Class LbCompDt
    Inherits System.Windows.Forms.Form

    Public WithEvents Tper5 As System.Windows.Forms.Label
    Public WithEvents Tper4 As System.Windows.Forms.Label
    Public WithEvents Tper3 As System.Windows.Forms.Label
    Public WithEvents Tper2 As System.Windows.Forms.Label
    Public WithEvents Tper1 As System.Windows.Forms.Label
    Public WithEvents Tper0 As System.Windows.Forms.Label
    Public WithEvents CompTabTabPage10 As System.Windows.Forms.TabPage
    Public WithEvents CompTab As System.Windows.Forms.TabControl
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents Argies As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Arithmos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Ckad As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents CkadEfor As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents ClogTrap As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents CopyBut As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents Coraria As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Hmerom As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mhtroo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TamCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TamPer As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tcode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TkryptKey As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tper As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TrapAa As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TrapKxp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TrapPelCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents YesNo As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
End Class
