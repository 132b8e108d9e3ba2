' Partial Windows Forms class that declares the form's controls and private state fields, and
' wires up construction and disposal. The constructor builds the controls, makes the form an MDI
' child of Main and shows Main. Dispose releases the components container before the base form
' cleans up.
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets methods with Handles clauses subscribe to this control's events, and
    ''' assigning a different control to the field moves those subscriptions with it.
    ''' </summary>
    Public WithEvents Trap As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents CreateDt As System.Windows.Forms.TextBox
    Public WithEvents Pperiod8 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod7 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod6 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod5 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod4 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod3 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod2 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod1 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod0 As System.Windows.Forms.CheckBox
    Public WithEvents ApodFrm As System.Windows.Forms.GroupBox
    Public WithEvents Kxp As System.Windows.Forms.TextBox
    Public WithEvents Faa As System.Windows.Forms.TextBox
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents PelCode As System.Windows.Forms.TextBox
    Public WithEvents PostDt As System.Windows.Forms.TextBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents TrapLekt As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl21 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Friend keeps these toolstrip buttons visible only inside this assembly, unlike the Public
    ''' controls above.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' In a VB.NET declaration, the single As clause types all three names as Short.
    ''' </summary>
    Private KeyPr, FldCnt, TrapPos As Short
    Private KeysEnable As Boolean
    ''' <summary>
    ''' The bound 1 declares two elements, at indices 0 and 1.
    ''' </summary>
    Private CodeAnaf(1) As String
    ''' <summary>
    ''' Byte holds only 0 to 255, so assigning a larger value raises an overflow.
    ''' </summary>
    Private TrapNo, TrapTyp As Byte
    Private LogTrap As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        ' Showing Main makes the MDI parent visible, so this child has a window to appear in.
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when this runs from the finalizer, and managed objects must not be
        ' touched then.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs in every case, so the form's own handle is still released.
        MyBase.Dispose(Disposing)
    End Sub
End Class
