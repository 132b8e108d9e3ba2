Partial Class WrtTrap20022
	Inherits System.Windows.Forms.Form

	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
End Class
