Partial Class TrapDt
    Inherits System.Windows.Forms.Form

    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tcod1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tcod2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tcod3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tcod4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tcod5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tkeim1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tkeim2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tkeim3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tkeim4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tkeim5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tleit As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Tlen1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tlen2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tlen3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tlen4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tlen5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tper1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tper2 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tper3 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tper4 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tper5 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Tst1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tst2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tst3 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tst4 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Tst5 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
