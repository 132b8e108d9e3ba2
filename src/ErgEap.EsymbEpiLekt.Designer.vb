Partial Class ErgEap
    Inherits System.Windows.Forms.Form

    Public WithEvents EsymbEpiLekt3 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt4 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt5 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt6 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt7 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt8 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt9 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt10 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt11 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt12 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt13 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt14 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt15 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt16 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt17 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt18 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt19 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt20 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt21 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt22 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt23 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt24 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt25 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt26 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt27 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt28 As System.Windows.Forms.Label
    Public WithEvents EsymbEpiLekt29 As System.Windows.Forms.Label
    Public WithEvents AmCode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents AmKae As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EsymbEpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
End Class
