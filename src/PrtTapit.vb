' Declares the controls and working fields of a Windows Forms form, and makes each new instance a
' child window of the application's main form. The constructor builds the controls first, then
' attaches the form to that parent. The private fields below the control list are shared state for
' the rest of the class. Dispose releases the designer's component container before the base form
' cleans up.
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrtTapit
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets event handlers bound with Handles follow the field, so they re-attach if
    ''' another control is assigned to it.
    ''' </summary>
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Tcode0 As System.Windows.Forms.TextBox
    Public WithEvents Tcode1 As System.Windows.Forms.TextBox
    Public WithEvents Tcode2 As System.Windows.Forms.TextBox
    Public WithEvents EidTam As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Ycode2 As System.Windows.Forms.TextBox
    Public WithEvents Ycode1 As System.Windows.Forms.TextBox
    Public WithEvents Ycode0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Apod As System.Windows.Forms.ComboBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents SumYpo As System.Windows.Forms.CheckBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents EidPer As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Tper0 As System.Windows.Forms.Label
    Public WithEvents Tper1 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents Yaddr1 As System.Windows.Forms.Label
    Friend WithEvents Yaddr0 As System.Windows.Forms.Label
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Lbl0 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Cepon0 As System.Windows.Forms.Label
    Friend WithEvents Cepon1 As System.Windows.Forms.Label
    ''' <summary>
    ''' The VB6 compatibility LabelArray groups labels under one name so they can be reached by
    ''' index.
    ''' </summary>
    Friend WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Created as a field initializer, so each form instance gets its own object before the
    ''' constructor body runs.
    ''' </summary>
    Dim Ent As New Entypa
    Dim Sql As String
    Dim KeyPr As Short
    Dim FldCnt As Short
    Dim KeysEnable As Boolean
    Dim TamPos As Byte
    ''' <summary>
    ''' VB array bounds are upper limits, so each array holds three strings at indices 0 to 2.
    ''' </summary>
    Dim Y(2), T(2), C(2) As String
    ''' <summary>
    ''' Byte fields hold 0 to 255, and going past that range raises an overflow.
    ''' </summary>
    Dim I, K As Byte
    Dim Lin, Wstr As String
    Dim Oapod As Byte
    Dim Ocomp, Oypo As String

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Setting MdiParent throws an ArgumentException if the main form is not an MDI container.
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when called from the finalizer, and managed components are released
        ' only on the True path.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always frees its own resources.
        MyBase.Dispose(Disposing)
    End Sub
End Class
