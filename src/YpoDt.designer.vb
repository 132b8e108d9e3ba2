Partial Class YpoDt
    Inherits System.Windows.Forms.Form

    Dim AdoRslt As New ADODB.Recordset
    Dim KalCodes(2) As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Friend WithEvents YikaPer As System.Windows.Forms.Label
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Lbl0 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Lbl67 As System.Windows.Forms.Label
    Friend WithEvents Lbl10 As System.Windows.Forms.Label
    Friend WithEvents Find1 As System.Windows.Forms.PictureBox
    Friend WithEvents Find0 As System.Windows.Forms.PictureBox
    Friend WithEvents Find2 As System.Windows.Forms.PictureBox
    Friend WithEvents YesNo1 As System.Windows.Forms.ComboBox
    Friend WithEvents YpoTabTabPage0 As System.Windows.Forms.TabPage
    Friend WithEvents Lbl36 As System.Windows.Forms.Label
    Friend WithEvents Lbl35 As System.Windows.Forms.Label
    Friend WithEvents Lbl34 As System.Windows.Forms.Label
    Friend WithEvents Lbl33 As System.Windows.Forms.Label
    Friend WithEvents Lbl32 As System.Windows.Forms.Label
    Friend WithEvents Lbl63 As System.Windows.Forms.Label
    Friend WithEvents Lbl70 As System.Windows.Forms.Label
    Friend WithEvents YpoTabTabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Lbl41 As System.Windows.Forms.Label
    Friend WithEvents Lbl40 As System.Windows.Forms.Label
    Friend WithEvents Lbl39 As System.Windows.Forms.Label
    Friend WithEvents Lbl38 As System.Windows.Forms.Label
    Friend WithEvents Lbl37 As System.Windows.Forms.Label
    Friend WithEvents Lbl69 As System.Windows.Forms.Label
    Friend WithEvents Lbl71 As System.Windows.Forms.Label
    Friend WithEvents YpoTabTabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Lbl11 As System.Windows.Forms.Label
    Friend WithEvents Lbl12 As System.Windows.Forms.Label
    Friend WithEvents Lbl13 As System.Windows.Forms.Label
    Friend WithEvents Lbl14 As System.Windows.Forms.Label
    Friend WithEvents Lbl15 As System.Windows.Forms.Label
    Friend WithEvents Lbl16 As System.Windows.Forms.Label
    Friend WithEvents Lbl74 As System.Windows.Forms.Label

End Class
