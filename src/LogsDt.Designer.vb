Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    Private AdoRslt As ADODB.Recordset = New ADODB.Recordset

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents DefBut As System.Windows.Forms.Button
    Public WithEvents CopyBut As System.Windows.Forms.Button
    Public WithEvents DelBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents LtamLekt0 As System.Windows.Forms.Label
    Public WithEvents Lbl40 As System.Windows.Forms.Label
    Public WithEvents LtamLekt1 As System.Windows.Forms.Label
    Public WithEvents LtamLekt2 As System.Windows.Forms.Label
    Public WithEvents LtamLekt3 As System.Windows.Forms.Label
    Public WithEvents LtamLekt4 As System.Windows.Forms.Label
    Public WithEvents LtamLekt5 As System.Windows.Forms.Label
    Public WithEvents LtamLekt6 As System.Windows.Forms.Label
    Public WithEvents LtamLekt7 As System.Windows.Forms.Label
    Public WithEvents LtamLekt8 As System.Windows.Forms.Label
    Public WithEvents LtamLekt9 As System.Windows.Forms.Label
    Public WithEvents LtamLekt10 As System.Windows.Forms.Label
    Public WithEvents LtamLekt11 As System.Windows.Forms.Label
    Public WithEvents LtamLekt12 As System.Windows.Forms.Label
    Public WithEvents LtamLekt13 As System.Windows.Forms.Label
    Public WithEvents LtamLekt14 As System.Windows.Forms.Label
    Public WithEvents LtamLekt15 As System.Windows.Forms.Label
    Public WithEvents LtamLekt16 As System.Windows.Forms.Label
    Public WithEvents LtamLekt17 As System.Windows.Forms.Label
    Public WithEvents LtamLekt18 As System.Windows.Forms.Label
    Public WithEvents LtamLekt19 As System.Windows.Forms.Label
    Public WithEvents LtamCod0 As System.Windows.Forms.TextBox
    Public WithEvents Find10 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog0 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod1 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog1 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog2 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod3 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog3 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod4 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog4 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod5 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog5 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod6 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog6 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod7 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog7 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod8 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog8 As System.Windows.Forms.TextBox
    Public WithEvents LtamCod9 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents LtamLog9 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog10 As System.Windows.Forms.TextBox
    Public WithEvents Find9 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod10 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog11 As System.Windows.Forms.TextBox
    Public WithEvents Find11 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod11 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog12 As System.Windows.Forms.TextBox
    Public WithEvents Find12 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod12 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog13 As System.Windows.Forms.TextBox
    Public WithEvents Find13 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod13 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog14 As System.Windows.Forms.TextBox
    Public WithEvents Find14 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod14 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog15 As System.Windows.Forms.TextBox
    Public WithEvents Find15 As System.Windows.Forms.PictureBox
    Public WithEvents LtamCod15 As System.Windows.Forms.TextBox
    Public WithEvents LtamLog16 As System.Windows.Forms.TextBox
    Public WithEvents Find16 As System.Windows.Forms.PictureBox
End Class
