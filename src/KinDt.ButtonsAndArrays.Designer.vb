Partial Class KinDt
    Inherits System.Windows.Forms.Form

    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents Lbl203 As System.Windows.Forms.Label
    Public WithEvents Kforol As System.Windows.Forms.Label
    Public WithEvents HlpImg As System.Windows.Forms.PictureBox
    Public WithEvents Kkrathseis As System.Windows.Forms.Label
    Public WithEvents Kapodoxes As System.Windows.Forms.Label
    Public WithEvents Kplhroteo As System.Windows.Forms.Label
    Public WithEvents Lbl146 As System.Windows.Forms.Label
    Public WithEvents Lbl145 As System.Windows.Forms.Label
    Public WithEvents Lbl144 As System.Windows.Forms.Label
    Public WithEvents Aapo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Aapod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Adays As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Aeee As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Aeos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Aepik As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents AergazAx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents AergodAx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ahmer As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Akyriak As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Amee As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Apaket As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents ApdType As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Apos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents IepidAxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents IepidCod As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents IepidLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Imk As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Iores As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Kadeia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KasthDt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Kaxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KdtAsth As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Kefap As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KepidAxia As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KepidCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KepidLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents KergazAx1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KergazAx2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KergodAx1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents KergodAx2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
