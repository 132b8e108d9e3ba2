Imports System.Windows.Forms
Partial Class ParamDt
    Inherits System.Windows.Forms.Form

    Dim AdoRslt As New ADODB.Recordset

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
    End Sub

    'UserForm overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents CopyLock As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl54 As System.Windows.Forms.Label
    Public WithEvents Lbl55 As System.Windows.Forms.Label
    Public WithEvents Klimaka0 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn0 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka1 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn1 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka2 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn2 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka3 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn3 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka4 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn4 As System.Windows.Forms.TextBox
    Public WithEvents PosFor As System.Windows.Forms.TextBox
    Public WithEvents PosEkp As System.Windows.Forms.TextBox
    Public WithEvents Tekna0 As System.Windows.Forms.TextBox
    Public WithEvents Tekna1 As System.Windows.Forms.TextBox
    Public WithEvents Tekna2 As System.Windows.Forms.TextBox
    Public WithEvents Tekna3 As System.Windows.Forms.TextBox
    Public WithEvents ApalFor0 As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn5 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka5 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn6 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka6 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn7 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka7 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka8 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn8 As System.Windows.Forms.TextBox
    Public WithEvents Klimaka9 As System.Windows.Forms.TextBox
    Public WithEvents KlimSyn9 As System.Windows.Forms.TextBox
    Public WithEvents ApalPos0 As System.Windows.Forms.TextBox
    Public WithEvents ApalFor1 As System.Windows.Forms.TextBox
    Public WithEvents ApalPos1 As System.Windows.Forms.TextBox
    Public WithEvents ApalFor2 As System.Windows.Forms.TextBox
    Public WithEvents ApalPos2 As System.Windows.Forms.TextBox
    Public WithEvents ApalFor3 As System.Windows.Forms.TextBox
    Public WithEvents ApalPos3 As System.Windows.Forms.TextBox
    Public WithEvents EpiTabTabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Klash29 As System.Windows.Forms.TextBox
    Public WithEvents Klash28 As System.Windows.Forms.TextBox
    Public WithEvents Klash27 As System.Windows.Forms.TextBox
    Public WithEvents Klash26 As System.Windows.Forms.TextBox
    Public WithEvents Klash25 As System.Windows.Forms.TextBox
    Public WithEvents Klash24 As System.Windows.Forms.TextBox
    Public WithEvents Klash23 As System.Windows.Forms.TextBox
    Public WithEvents Klash22 As System.Windows.Forms.TextBox
    Public WithEvents Klash21 As System.Windows.Forms.TextBox
    Public WithEvents Klash20 As System.Windows.Forms.TextBox
    Public WithEvents Klash19 As System.Windows.Forms.TextBox
    Public WithEvents Klash18 As System.Windows.Forms.TextBox
    Public WithEvents Klash17 As System.Windows.Forms.TextBox
    Public WithEvents Klash16 As System.Windows.Forms.TextBox
    Public WithEvents Klash15 As System.Windows.Forms.TextBox
    Public WithEvents Klash14 As System.Windows.Forms.TextBox
    Public WithEvents Klash13 As System.Windows.Forms.TextBox
    Public WithEvents Klash12 As System.Windows.Forms.TextBox
    Public WithEvents Klash11 As System.Windows.Forms.TextBox
    Public WithEvents Klash10 As System.Windows.Forms.TextBox
    Public WithEvents Klash9 As System.Windows.Forms.TextBox
    Public WithEvents Klash8 As System.Windows.Forms.TextBox
    Public WithEvents Klash7 As System.Windows.Forms.TextBox
    Public WithEvents Klash6 As System.Windows.Forms.TextBox
    Public WithEvents Klash5 As System.Windows.Forms.TextBox
    Public WithEvents Klash4 As System.Windows.Forms.TextBox
End Class
