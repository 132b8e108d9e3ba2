Partial Class YpoDt
    Inherits System.Windows.Forms.Form

    Public WithEvents Lbl73 As System.Windows.Forms.Label
    Public WithEvents PerCode As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents KalCode As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents DimCode As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents KoinCode As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents OaedCode As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents SepeCode As System.Windows.Forms.TextBox
	Public WithEvents Cal0 As System.Windows.Forms.PictureBox
	Public WithEvents YprotPin As System.Windows.Forms.TextBox
	Public WithEvents YdatPin As System.Windows.Forms.TextBox
	Public WithEvents YpoTabTabPage3 As System.Windows.Forms.TabPage
	Public WithEvents YpoTab As System.Windows.Forms.TabControl
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents YesNo As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
End Class
