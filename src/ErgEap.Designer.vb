Partial Class ErgEap
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        AdoRslt = New ADODB.Recordset
        InitializeComponent()
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents AmCode30 As TextBox
    Public WithEvents AmCode29 As TextBox
    Public WithEvents AmCode28 As TextBox
    Public WithEvents AmCode27 As TextBox
    Public WithEvents AmCode26 As TextBox
    Public WithEvents AmCode25 As TextBox
    Public WithEvents AmCode24 As TextBox
    Public WithEvents AmCode23 As TextBox
    Public WithEvents AmCode22 As TextBox
    Public WithEvents AmCode21 As TextBox
    Public WithEvents AmCode20 As TextBox
    Public WithEvents AmCode19 As TextBox
    Public WithEvents AmCode18 As TextBox
    Public WithEvents AmCode17 As TextBox
    Public WithEvents AmCode16 As TextBox
    Public WithEvents AmCode15 As TextBox
    Public WithEvents AmCode14 As TextBox
    Public WithEvents AmCode13 As TextBox
    Public WithEvents AmCode12 As TextBox
    Public WithEvents AmCode11 As TextBox
    Public WithEvents AmCode10 As TextBox
    Public WithEvents AmCode9 As TextBox
    Public WithEvents AmCode8 As TextBox
    Public WithEvents AmCode7 As TextBox
    Public WithEvents AmCode6 As TextBox
    Public WithEvents AmCode5 As TextBox
    Public WithEvents AmCode4 As TextBox
    Public WithEvents AmCode3 As TextBox
    Public WithEvents AmCode2 As TextBox
    Public WithEvents AmCode1 As TextBox
    Public WithEvents AmCode0 As TextBox
    Public WithEvents AmKae30 As TextBox
    Public WithEvents Ebic As Global.System.Windows.Forms.TextBox
    Public WithEvents Esymb As Global.System.Windows.Forms.ComboBox
    Public WithEvents Ebathmos As Global.System.Windows.Forms.ComboBox
    Public WithEvents Ekat As Global.System.Windows.Forms.ComboBox
    Public WithEvents AmKae29 As TextBox
    Public WithEvents AmKae28 As TextBox
    Public WithEvents AmKae27 As TextBox
    Public WithEvents AmKae26 As TextBox
    Public WithEvents AmKae25 As TextBox
    Public WithEvents AmKae24 As TextBox
    Public WithEvents AmKae23 As TextBox
    Public WithEvents AmKae22 As TextBox
    Public WithEvents AmKae21 As TextBox
    Public WithEvents AmKae20 As TextBox
    Public WithEvents AmKae19 As TextBox
    Public WithEvents AmKae18 As TextBox
    Public WithEvents AmKae17 As TextBox
    Public WithEvents AmKae16 As TextBox
    Public WithEvents AmKae15 As TextBox
    Public WithEvents AmKae14 As TextBox
    Public WithEvents AmKae13 As TextBox
    Public WithEvents AmKae12 As TextBox
    Public WithEvents AmKae11 As TextBox
    Public WithEvents AmKae10 As TextBox
    Public WithEvents AmKae9 As TextBox
    Public WithEvents AmKae8 As TextBox
    Public WithEvents AmKae7 As TextBox
    Public WithEvents AmKae6 As TextBox
    Public WithEvents AmKae5 As TextBox
    Public WithEvents AmKae4 As TextBox
    Public WithEvents AmKae3 As TextBox
    Public WithEvents AmKae2 As TextBox
    Public WithEvents AmKae1 As TextBox
    Public WithEvents AmKae0 As TextBox
    Public WithEvents SaveBut As Button
    Public WithEvents ExitBut As Button
    Public WithEvents Lbl5 As Label
    Public WithEvents Lbl4 As Label
    Public WithEvents Lbl3 As Label
    Public WithEvents Lbl2 As Label
    Public WithEvents Lbl1 As Label
    Public WithEvents Lbl0 As Label
    Public WithEvents EsymbEpiLekt0 As Label
    Public WithEvents EsymbEpiLekt1 As Label
    Public WithEvents EsymbEpiLekt2 As Label
End Class
