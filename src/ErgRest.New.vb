' Declares a Windows Forms form's child controls, an ADO recordset and a small string table, along
' with its constructor and Dispose override. The constructor builds the controls first, then makes
' the form an MDI child of Main and shows Main, so Main must be an MDI container by then. Dispose
' releases the designer component list before handing off to the base form.
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The search form F3 opens from EantCode, made there: a made ErgSrch is Main's MDI child at
    ''' once, and one never shown would get Main's closing (its FormClosing closes ErgRslt).
    ''' </summary>
    Dim Esrch As ErgSrch

    ''' <summary>
    ''' A new recordset object is created for each ErgRest instance; field initializers like this
    ''' run right after MyBase.New and before InitializeComponent.
    ''' </summary>
    Dim AdoRslt As New ADODB.RecordsetClass
    ''' <summary>
    ''' VB array bounds are upper indices, so this holds 2 rows by 3 columns, which is 6 strings,
    ''' each Nothing until assigned.
    ''' </summary>
    Dim KalCodes(1, 2) As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor must run before any control or MDI property is touched.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Setting MdiParent throws ArgumentException unless Main has IsMdiContainer set, so this
        ' line depends on Main's setup; it follows InitializeComponent so the controls exist when
        ' the form is attached.
        MdiParent = Main
        ' Showing Main makes sure the MDI child has a visible container, even if ErgRest is
        ' created before Main has been displayed.
        Main.Show()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only for an explicit Dispose call, not for finalization, so managed
        ' components are released only on that path.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form is always disposed, whichever path got here, so its window handle and
        ' child controls are still released.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents PrtBut As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class attach to these labels
    ''' and to the controls below.
    ''' </summary>
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    ''' <summary>
    ''' These line shapes are drawn shapes from the Visual Basic PowerPacks library, not standard
    ''' WinForms controls.
    ''' </summary>
    Public WithEvents _Line_0 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line_1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents _Line_2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents _Line_3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents _Line_4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Public WithEvents Lbl24 As System.Windows.Forms.Label
    Public WithEvents Lbl25 As System.Windows.Forms.Label
    Public WithEvents EtypTaft As System.Windows.Forms.ComboBox
    Public WithEvents EekdArxi As System.Windows.Forms.TextBox
    Public WithEvents EekdDat As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Picture boxes such as Cal0 can raise Click like any control, so other parts of the class can
    ''' handle them through WithEvents.
    ''' </summary>
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents ElhxhDat As System.Windows.Forms.TextBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents EadDiamTyp As System.Windows.Forms.ComboBox
    Public WithEvents EadDiamTypEgr As System.Windows.Forms.ComboBox
    Public WithEvents EadDiamEgr As System.Windows.Forms.CheckBox
    Public WithEvents EadDiamNumEgr As System.Windows.Forms.TextBox
    Public WithEvents Cal2 As System.Windows.Forms.PictureBox
    Public WithEvents EadDiamDatEgr As System.Windows.Forms.TextBox
    Public WithEvents EadDiam As System.Windows.Forms.CheckBox
    Public WithEvents EadVisa As System.Windows.Forms.CheckBox
    Public WithEvents EadVisaNum As System.Windows.Forms.TextBox
    Public WithEvents Cal3 As System.Windows.Forms.PictureBox
    Public WithEvents EadVisaEos As System.Windows.Forms.TextBox
    Public WithEvents Cal4 As System.Windows.Forms.PictureBox
    Public WithEvents EadVisaApo As System.Windows.Forms.TextBox
    Public WithEvents EorgAsf As System.Windows.Forms.ComboBox
    Public WithEvents EanergNum As System.Windows.Forms.TextBox
    Public WithEvents Eemail As System.Windows.Forms.TextBox
    Public WithEvents Efax As System.Windows.Forms.TextBox
    Public WithEvents EadDiamDat As System.Windows.Forms.TextBox
    Public WithEvents Cal7 As System.Windows.Forms.PictureBox
    Public WithEvents EadDiamNum As System.Windows.Forms.TextBox
    Public WithEvents ErgTabTabPage0 As System.Windows.Forms.TabPage
    Public WithEvents YphkCode As System.Windows.Forms.TextBox
    Public WithEvents Find13 As System.Windows.Forms.PictureBox
    Public WithEvents Find11 As System.Windows.Forms.PictureBox
    Public WithEvents ProgCode As System.Windows.Forms.TextBox
    Public WithEvents Find12 As System.Windows.Forms.PictureBox
    Public WithEvents OaedCode As System.Windows.Forms.TextBox
    Public WithEvents Especial As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Etopo0 and Etopo1 are independent check boxes, so each keeps its own Checked state.
    ''' </summary>
    Public WithEvents Etopo0 As System.Windows.Forms.CheckBox
    Public WithEvents Etopo1 As System.Windows.Forms.CheckBox
    Public WithEvents EepidAner As System.Windows.Forms.CheckBox
    Public WithEvents Emetak As System.Windows.Forms.CheckBox
    Public WithEvents Eallo As System.Windows.Forms.TextBox
    Public WithEvents Eypol As System.Windows.Forms.CheckBox
    Public WithEvents EantKatEtos As System.Windows.Forms.TextBox
End Class
