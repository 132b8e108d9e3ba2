' Defines the construction, disposal and field declarations of a Windows Forms window that opens
' as a child inside the application's main MDI form. The form holds two ADODB recordsets, two
' 4-by-12 string tables and four Boolean flags as per-instance state shared by the rest of the
' class. Its buttons, labels, text boxes and picture boxes are declared WithEvents so that event
' handlers can attach to them through Handles clauses.
Imports ADODB
Imports dao
Imports Microsoft.Office.Interop

Partial Public Class LbCompDt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because of New, each form instance gets its own recordset object as soon as the instance is
    ''' created, before the constructor body runs.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' VB array bounds are upper bounds, so (3, 11) gives 4 rows by 12 columns, which is 48
    ''' strings, each Nothing until set.
    ''' </summary>
    Dim Dats(3, 11) As String
    Dim Darth(3, 11) As String
    ''' <summary>
    ''' Four flags indexed 0 to 3, all False at first, the same count as the first dimension of Dats
    ''' and Darth.
    ''' </summary>
    Dim TypeExst(3) As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor must run before any controls are built or form properties are
        ' set.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = My.Forms.Main
        ' My.Forms.Main returns the default Main instance and creates it if needed. Setting
        ' MdiParent throws unless that form is an MDI container. Showing Main makes sure the child
        ' has a visible parent to appear in.
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when the call comes from finalization, and in that case the managed
        ' components are left alone.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether Disposing is True or False, so the form's own resources are
        ' released either way.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents fields are Nothing until assigned. Assigning a new control to one detaches
    ''' handlers from the old control and attaches them to the new one.
    ''' </summary>
    Public WithEvents ProsBut As System.Windows.Forms.Button
    Public WithEvents LogBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl60 As System.Windows.Forms.Label
    Public WithEvents Lbl62 As System.Windows.Forms.Label
    Public WithEvents CtrapLekt As System.Windows.Forms.Label
    Public WithEvents Lbl65 As System.Windows.Forms.Label
    Public WithEvents Lbl66 As System.Windows.Forms.Label
    Public WithEvents Lbl67 As System.Windows.Forms.Label
    Public WithEvents Lbl68 As System.Windows.Forms.Label
    Public WithEvents Lbl72 As System.Windows.Forms.Label
    Public WithEvents Lbl77 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.TextBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Codos As System.Windows.Forms.TextBox
    Public WithEvents Cpolh As System.Windows.Forms.TextBox
    Public WithEvents Ctk As System.Windows.Forms.TextBox
    Public WithEvents Cthlef As System.Windows.Forms.TextBox
    Public WithEvents Carfak As System.Windows.Forms.TextBox
    Public WithEvents Cpateras As System.Windows.Forms.TextBox
    Public WithEvents CnomMorf As System.Windows.Forms.TextBox
    Public WithEvents CeidComp As System.Windows.Forms.TextBox
    Public WithEvents Cedra As System.Windows.Forms.TextBox
    Public WithEvents Cdoy As System.Windows.Forms.TextBox
    Public WithEvents CafmTayf As System.Windows.Forms.TextBox
    Public WithEvents ClogTrap0 As System.Windows.Forms.TextBox
    Public WithEvents Cmemo As System.Windows.Forms.TextBox
    Public WithEvents Ctrap As System.Windows.Forms.TextBox
    Public WithEvents Find13 As System.Windows.Forms.PictureBox
    Public WithEvents Find14 As System.Windows.Forms.PictureBox
    Public WithEvents Ckad0 As System.Windows.Forms.TextBox
    Public WithEvents CkadEfor0 As System.Windows.Forms.TextBox
    Public WithEvents Find15 As System.Windows.Forms.PictureBox
    Public WithEvents CkadEfor1 As System.Windows.Forms.TextBox
    Public WithEvents Find17 As System.Windows.Forms.PictureBox
    Public WithEvents CkadEfor2 As System.Windows.Forms.TextBox
    Public WithEvents Find16 As System.Windows.Forms.PictureBox
    Public WithEvents CergOrg As System.Windows.Forms.TextBox
    Public WithEvents Cemail As System.Windows.Forms.TextBox
    Public WithEvents Ckad1 As System.Windows.Forms.TextBox
    Public WithEvents Find24 As System.Windows.Forms.PictureBox
    Public WithEvents Camka As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TabPage declared among the controls, also WithEvents, so handlers can attach to its
    ''' events.
    ''' </summary>
    Public WithEvents CompTabTabPage0 As System.Windows.Forms.TabPage
    Public WithEvents Ypateras As System.Windows.Forms.TextBox
    Public WithEvents Yafm As System.Windows.Forms.TextBox
    Public WithEvents Ydoy As System.Windows.Forms.TextBox
    Public WithEvents Ytayf As System.Windows.Forms.TextBox
    Public WithEvents Ythlef As System.Windows.Forms.TextBox
    Public WithEvents Ytk As System.Windows.Forms.TextBox
    Public WithEvents Ypolh As System.Windows.Forms.TextBox
    Public WithEvents Yodos As System.Windows.Forms.TextBox
    Public WithEvents Yonoma As System.Windows.Forms.TextBox
End Class
