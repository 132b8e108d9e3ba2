Partial Class RepYpDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        AdoRslt = New ADODB.Recordset
        InitializeComponent()
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
            If Disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
            MyBase.Dispose(Disposing)
        End Sub

    Public WithEvents Rfile As System.Windows.Forms.ComboBox
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents Fflds4 As System.Windows.Forms.TextBox
    Public WithEvents Find20 As System.Windows.Forms.PictureBox
    Public WithEvents Ftit4 As System.Windows.Forms.TextBox
    Public WithEvents Flen4 As System.Windows.Forms.TextBox
    Public WithEvents Fdec4 As System.Windows.Forms.TextBox
    Public WithEvents Frep4 As System.Windows.Forms.TextBox
    Public WithEvents Ftot4 As System.Windows.Forms.CheckBox
    Public WithEvents Fattr4 As System.Windows.Forms.ComboBox
    Public WithEvents Find19 As System.Windows.Forms.PictureBox
    Public WithEvents Ffilt4 As System.Windows.Forms.TextBox
    Public WithEvents Find18 As System.Windows.Forms.PictureBox
    Public WithEvents Fpars4 As System.Windows.Forms.TextBox
    Public WithEvents Fflds3 As System.Windows.Forms.TextBox
    Public WithEvents Find17 As System.Windows.Forms.PictureBox
    Public WithEvents Ftit3 As System.Windows.Forms.TextBox
    Public WithEvents Flen3 As System.Windows.Forms.TextBox
    Public WithEvents Fdec3 As System.Windows.Forms.TextBox
    Public WithEvents Frep3 As System.Windows.Forms.TextBox
    Public WithEvents Ftot3 As System.Windows.Forms.CheckBox
    Public WithEvents Fattr3 As System.Windows.Forms.ComboBox
    Public WithEvents Find16 As System.Windows.Forms.PictureBox
    Public WithEvents Ffilt3 As System.Windows.Forms.TextBox
    Public WithEvents Find15 As System.Windows.Forms.PictureBox
    Public WithEvents Fpars3 As System.Windows.Forms.TextBox
    Public WithEvents Fflds2 As System.Windows.Forms.TextBox
    Public WithEvents Find14 As System.Windows.Forms.PictureBox
    Public WithEvents Ftit2 As System.Windows.Forms.TextBox
    Public WithEvents Flen2 As System.Windows.Forms.TextBox
    Public WithEvents Fdec2 As System.Windows.Forms.TextBox
    Public WithEvents Frep2 As System.Windows.Forms.TextBox
    Public WithEvents Ftot2 As System.Windows.Forms.CheckBox
    Public WithEvents Fattr2 As System.Windows.Forms.ComboBox
    Public WithEvents Find13 As System.Windows.Forms.PictureBox
    Public WithEvents Ffilt2 As System.Windows.Forms.TextBox
    Public WithEvents Find12 As System.Windows.Forms.PictureBox
    Public WithEvents Fpars2 As System.Windows.Forms.TextBox
    Public WithEvents Fflds1 As System.Windows.Forms.TextBox
    Public WithEvents Find11 As System.Windows.Forms.PictureBox
    Public WithEvents Ftit1 As System.Windows.Forms.TextBox
    Public WithEvents Flen1 As System.Windows.Forms.TextBox
    Public WithEvents Fdec1 As System.Windows.Forms.TextBox
    Public WithEvents Frep1 As System.Windows.Forms.TextBox
    Public WithEvents Ftot1 As System.Windows.Forms.CheckBox
    Public WithEvents Fattr0 As System.Windows.Forms.ComboBox
    Public WithEvents Find10 As System.Windows.Forms.PictureBox
    Public WithEvents Ffilt1 As System.Windows.Forms.TextBox
    Public WithEvents Find9 As System.Windows.Forms.PictureBox
    Public WithEvents Fpars1 As System.Windows.Forms.TextBox
    Public WithEvents Fpars0 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents Ffilt0 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents Fattr1 As System.Windows.Forms.ComboBox
    Public WithEvents Ftot0 As System.Windows.Forms.CheckBox
    Public WithEvents Frep0 As System.Windows.Forms.TextBox
    Public WithEvents Fdec0 As System.Windows.Forms.TextBox
    Public WithEvents Flen0 As System.Windows.Forms.TextBox
    Public WithEvents Ftit0 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents Fflds0 As System.Windows.Forms.TextBox
    Public WithEvents FfiltLekt4 As System.Windows.Forms.Label
    Public WithEvents FparsLekt4 As System.Windows.Forms.Label
    Public WithEvents FfiltLekt3 As System.Windows.Forms.Label
    Public WithEvents FparsLekt3 As System.Windows.Forms.Label
    Public WithEvents FfiltLekt2 As System.Windows.Forms.Label
    Public WithEvents FparsLekt2 As System.Windows.Forms.Label
    Public WithEvents FfiltLekt1 As System.Windows.Forms.Label
    Public WithEvents FparsLekt1 As System.Windows.Forms.Label
    Public WithEvents FparsLekt0 As System.Windows.Forms.Label
    Public WithEvents FfiltLekt0 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents FldFrm As System.Windows.Forms.GroupBox
    Public WithEvents OrdType As System.Windows.Forms.CheckBox
End Class
