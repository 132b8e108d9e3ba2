Partial Class RepYpDt
    Inherits System.Windows.Forms.Form

    Public WithEvents OrdYpo As System.Windows.Forms.CheckBox
    Public WithEvents Oflds2 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Oflds1 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Oflds0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents ProsFrm As System.Windows.Forms.GroupBox
    Public WithEvents IdxYpo As System.Windows.Forms.CheckBox
    Public WithEvents IdxNo As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents IdxLekt As System.Windows.Forms.Label
    Public WithEvents IdxFrm As System.Windows.Forms.GroupBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Rfilt As System.Windows.Forms.TextBox
    Public WithEvents Rtit As System.Windows.Forms.TextBox
    Public WithEvents Rper As System.Windows.Forms.TextBox
    Public WithEvents Rcode As System.Windows.Forms.TextBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents RfiltLekt As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Fattr As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Fdec As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ffilt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents FfiltLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Fflds As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Flen As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Fpars As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents FparsLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Frep As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ftit As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ftot As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Oflds As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
