Partial Class SymbAnal
    Inherits System.Windows.Forms.Form

    Public WithEvents Lepid18 As System.Windows.Forms.Label
    Public WithEvents Lepid0 As System.Windows.Forms.Label
    Public WithEvents Lepid1 As System.Windows.Forms.Label
    Public WithEvents Lepid2 As System.Windows.Forms.Label
    Public WithEvents Lepid3 As System.Windows.Forms.Label
    Public WithEvents Lepid4 As System.Windows.Forms.Label
    Public WithEvents Lepid5 As System.Windows.Forms.Label
    Public WithEvents Lepid6 As System.Windows.Forms.Label
    Public WithEvents Lepid7 As System.Windows.Forms.Label
    Public WithEvents Lepid8 As System.Windows.Forms.Label
    Public WithEvents Lepid9 As System.Windows.Forms.Label
    Public WithEvents Lepid10 As System.Windows.Forms.Label
    Public WithEvents Lepid11 As System.Windows.Forms.Label
    Public WithEvents Lepid12 As System.Windows.Forms.Label
    Public WithEvents Lepid13 As System.Windows.Forms.Label
    Public WithEvents Lepid14 As System.Windows.Forms.Label
    Public WithEvents Lepid15 As System.Windows.Forms.Label
    Public WithEvents Lepid16 As System.Windows.Forms.Label
    Public WithEvents Lepid17 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Lepid As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Sepid As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Sproyp As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
