Partial Class KinsHmer2
    Inherits System.Windows.Forms.Form

    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents ApotLbl As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Xadia As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Xasth As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Xhmer As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Xora1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Xora2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Xora3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Xora4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Xyper As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
