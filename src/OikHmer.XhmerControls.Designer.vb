Partial Class OikHmer
  Inherits System.Windows.Forms.Form

  Public WithEvents Xhmer16 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer15 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer14 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer13 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer12 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer11 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer10 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer9 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer8 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer7 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer6 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer5 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer4 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer3 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer2 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer1 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer0 As System.Windows.Forms.CheckBox
  Public WithEvents Xhmer As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
  Public WithEvents Xora1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
  Public WithEvents Xora2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
