Partial Class QuanetiaKat
    Inherits System.Windows.Forms.Form

    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Ecode As System.Windows.Forms.TextBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Eepon As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents L1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L6 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L7 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents L8 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
