' Declares a Windows Forms child window that is attached to the Main form as its MDI parent when
' constructed, and shows Main first. Each instance holds two ADODB recordsets and a two-element
' integer array as state shared by its methods. It also declares the form's controls: labels,
' buttons for previous/next navigation, delete and exit, text boxes, picture boxes, twelve check
' boxes and six hour boxes. The class is Partial, so its other declarations merge with this one
' into a single type.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each instance gets its own recordset, created when the form is constructed; a new ADODB
    ''' recordset stays closed until something opens it.
    ''' </summary>
    Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset()
    Dim RstRslt As ADODB.Recordset = New ADODB.Recordset()
    ''' <summary>
    ''' In Visual Basic the bound is the upper index, so this array has two elements, Hmeres(0) and
    ''' Hmeres(1), both starting at zero.
    ''' </summary>
    Dim Hmeres(1) As Integer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form is initialised first, so the controls created by InitializeComponent have
        ' a valid form to attach to.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Assigning MdiParent only succeeds if Main is an MDI container; otherwise Windows Forms
        ' throws. The assignment must come after InitializeComponent.
        Me.MdiParent = Main
        ' Showing Main here makes the parent window visible before this child is displayed inside
        ' it.
        Main.Show()

    End Sub

    'UserForm overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not on finalization, so the managed
        ' components are released only then; the base class is disposed in both cases.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    ''' <summary>
    ''' This stays Nothing unless the designer added components that need it, which is why Dispose
    ''' checks it first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The controls are declared WithEvents so that Handles clauses can attach event handlers, and
    ''' Public so that other forms can reach them.
    ''' </summary>
    Public WithEvents DelBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl74 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents Lbl15 As System.Windows.Forms.Label
    Public WithEvents Lbl16 As System.Windows.Forms.Label
    Public WithEvents Lbl17 As System.Windows.Forms.Label
    Public WithEvents Lbl18 As System.Windows.Forms.Label
    Public WithEvents Lbl19 As System.Windows.Forms.Label
    Public WithEvents Lbl20 As System.Windows.Forms.Label
    Public WithEvents Lbl21 As System.Windows.Forms.Label
    Public WithEvents Lbl22 As System.Windows.Forms.Label
    Public WithEvents Lbl23 As System.Windows.Forms.Label
    Public WithEvents Lbl24 As System.Windows.Forms.Label
    Public WithEvents Lbl25 As System.Windows.Forms.Label
    Public WithEvents Lbl26 As System.Windows.Forms.Label
    Public WithEvents Lbl27 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Eepon As System.Windows.Forms.Label
    Public WithEvents Eonoma As System.Windows.Forms.Label
    Public WithEvents EonomPat As System.Windows.Forms.Label
    Public WithEvents KepidLekt0 As System.Windows.Forms.Label
    Public WithEvents KepidLekt1 As System.Windows.Forms.Label
    Public WithEvents KepidLekt2 As System.Windows.Forms.Label
    Public WithEvents KepidLekt3 As System.Windows.Forms.Label
    Public WithEvents KepidLekt4 As System.Windows.Forms.Label
    Public WithEvents Lbl143 As System.Windows.Forms.Label
    Public WithEvents Lbl189 As System.Windows.Forms.Label
    Public WithEvents WarnLbl As System.Windows.Forms.Label
    Public WithEvents PrevKin As System.Windows.Forms.Button
    Public WithEvents NextKin As System.Windows.Forms.Button
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ketos As System.Windows.Forms.TextBox
    Public WithEvents Kmonth As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' The twelve check boxes Ktakt0 to Ktakt11 are declared in reverse order; declaration order
    ''' does not change their layout or behaviour.
    ''' </summary>
    Public WithEvents Ktakt11 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt10 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt9 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt8 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt7 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt6 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt5 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt4 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt3 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt2 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt1 As System.Windows.Forms.CheckBox
    Public WithEvents Ktakt0 As System.Windows.Forms.CheckBox
    Public WithEvents Khmeres As System.Windows.Forms.TextBox
    Public WithEvents Kdays As System.Windows.Forms.TextBox
    Public WithEvents Khours0 As System.Windows.Forms.TextBox
    Public WithEvents Khours1 As System.Windows.Forms.TextBox
    Public WithEvents Khours2 As System.Windows.Forms.TextBox
    Public WithEvents Khours3 As System.Windows.Forms.TextBox
    Public WithEvents Khours4 As System.Windows.Forms.TextBox
    Public WithEvents Khours5 As System.Windows.Forms.TextBox
#End Region
End Class
