' Builds the TrapDt window as a child of the Main MDI form and releases its designer-owned
' components on disposal. The constructor creates the controls, attaches the form to Main, shows
' Main, and only then calls Form_Initialize_Renamed, so that method sees fully built controls and
' an attached parent. The control fields are declared WithEvents so handler methods in the class
' can bind to them through Handles clauses.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports ADODB
Imports EO.WebBrowser
Imports EO.Base.UI
Imports EO.Pdf
Partial Public Class TrapDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' VB runs this field initializer before the constructor body, so the recordset already exists,
    ''' still closed, when Form_Initialize_Renamed runs.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' WinForms throws an ArgumentException here unless Main has IsMdiContainer set.
        Me.MdiParent = Main
        ' Main is shown before the child's own setup so the child has a visible container; showing
        ' an already visible form changes nothing.
        Main.Show()
        ' Runs last, after every control exists and the parent is set, so it can read and fill the
        ' controls.
        Form_Initialize_Renamed()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the finalizer calls this, and managed objects such as the
        ' components container are released only on an explicit Dispose.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call destroys the window handle and child controls, so it must run even when
        ' components is Nothing.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' Because of WithEvents, assigning a different control to one of these fields moves its
    ''' Handles-bound handlers to the new instance.
    ''' </summary>
    Public WithEvents FlBut As System.Windows.Forms.Button
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents DelBut As System.Windows.Forms.Button
    Public WithEvents Tkryp As System.Windows.Forms.TextBox
    Public WithEvents Find76 As System.Windows.Forms.PictureBox
    Public WithEvents Tleit0 As System.Windows.Forms.ComboBox
    Public WithEvents Tleit1 As System.Windows.Forms.ComboBox
    Public WithEvents Tleit2 As System.Windows.Forms.ComboBox
    Public WithEvents Tleit3 As System.Windows.Forms.ComboBox
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents TrapFrm As System.Windows.Forms.GroupBox
    Public WithEvents TaaNo As System.Windows.Forms.TextBox
    Public WithEvents Tfile As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Tcode As System.Windows.Forms.TextBox
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Tper As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents TrapTabTabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    ''' <summary>
    ''' There are fifteen such labels, Tper10 to Tper19 and then Tper110 to Tper114, so the digits
    ''' after the leading 1 run from 0 to 14 rather than in plain numeric order.
    ''' </summary>
    Public WithEvents Tper10 As System.Windows.Forms.Label
    Public WithEvents Tper11 As System.Windows.Forms.Label
    Public WithEvents Tper12 As System.Windows.Forms.Label
    Public WithEvents Tper13 As System.Windows.Forms.Label
    Public WithEvents Tper14 As System.Windows.Forms.Label
    Public WithEvents Tper15 As System.Windows.Forms.Label
    Public WithEvents Tper16 As System.Windows.Forms.Label
    Public WithEvents Tper17 As System.Windows.Forms.Label
    Public WithEvents Tper18 As System.Windows.Forms.Label
    Public WithEvents Tper19 As System.Windows.Forms.Label
    Public WithEvents Tper110 As System.Windows.Forms.Label
    Public WithEvents Tper111 As System.Windows.Forms.Label
    Public WithEvents Tper112 As System.Windows.Forms.Label
    Public WithEvents Tper113 As System.Windows.Forms.Label
    Public WithEvents Tper114 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here the fields repeat in rows of Tcod1n, Tst1n, Tlen1n and Tkeim1n text boxes, with a
    ''' Find picture box numbered n plus one declared beside each Tcod1n. For example, Tcod10 sits
    ''' beside Find1 and Tcod17 beside Find8.
    ''' </summary>
    Public WithEvents Tcod10 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Tst10 As System.Windows.Forms.TextBox
    Public WithEvents Tlen10 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim10 As System.Windows.Forms.TextBox
    Public WithEvents Tcod11 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Tst11 As System.Windows.Forms.TextBox
    Public WithEvents Tlen11 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim11 As System.Windows.Forms.TextBox
    Public WithEvents Tcod12 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Tst12 As System.Windows.Forms.TextBox
    Public WithEvents Tlen12 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim12 As System.Windows.Forms.TextBox
    Public WithEvents Tcod13 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Tst13 As System.Windows.Forms.TextBox
    Public WithEvents Tlen13 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim13 As System.Windows.Forms.TextBox
    Public WithEvents Tcod14 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Tst14 As System.Windows.Forms.TextBox
    Public WithEvents Tlen14 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim14 As System.Windows.Forms.TextBox
    Public WithEvents Tcod15 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents Tst15 As System.Windows.Forms.TextBox
    Public WithEvents Tlen15 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim15 As System.Windows.Forms.TextBox
    Public WithEvents Tcod16 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents Tst16 As System.Windows.Forms.TextBox
    Public WithEvents Tlen16 As System.Windows.Forms.TextBox
    Public WithEvents Tkeim16 As System.Windows.Forms.TextBox
    Public WithEvents Tcod17 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
End Class
