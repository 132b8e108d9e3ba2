' Creates a form that opens as an MDI child of Main, releases its designer components on disposal,
' and declares its controls and per-form data. The constructor builds the controls first, then
' attaches the form to Main and shows Main so the child has a visible container. Every control is
' declared WithEvents so handler methods can attach to its events with Handles clauses. Two Entypa
' objects, two ADODB recordsets and two-element Short arrays hold per-form state for the class's
' members.
Imports ADODB
Partial Public Class OikDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        ' Main is shown after the child is attached, so the child appears inside a visible parent
        ' window. Calling Show on a form that is already visible leaves it on screen.
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when Dispose is called from code and False when called from the
        ' finalizer. Managed components are released only in the True case.
        If Disposing Then
            ' components stays Nothing when the designer created no container, so this check
            ' avoids a NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs in both cases, so the window and its child controls are always
        ' released after the component container.
        MyBase.Dispose(Disposing)
    End Sub

    ''' <summary>
    ''' WithEvents lets a method bind to this control's events through a Handles clause. Reassigning
    ''' the field moves that binding to the new control.
    ''' </summary>
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents Lbl28 As System.Windows.Forms.Label
    Public WithEvents Lbl30 As System.Windows.Forms.Label
    Public WithEvents Lbl143 As System.Windows.Forms.Label
    Public WithEvents OepidLekt1 As System.Windows.Forms.Label
    Public WithEvents OepidLekt0 As System.Windows.Forms.Label
    Public WithEvents EonomPat As System.Windows.Forms.Label
    Public WithEvents Eonoma As System.Windows.Forms.Label
    Public WithEvents Eepon As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl27 As System.Windows.Forms.Label
    Public WithEvents Lbl24 As System.Windows.Forms.Label
    Public WithEvents Lbl21 As System.Windows.Forms.Label
    Public WithEvents Lbl18 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl74 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents Pper As System.Windows.Forms.Label
    Public WithEvents Jper As System.Windows.Forms.Label
    Public WithEvents Lbl49 As System.Windows.Forms.Label
    Public WithEvents Oepidoma As System.Windows.Forms.TextBox
    Public WithEvents Cal11 As System.Windows.Forms.PictureBox
    Public WithEvents Cal10 As System.Windows.Forms.PictureBox
    Public WithEvents Cal9 As System.Windows.Forms.PictureBox
    Public WithEvents Cal8 As System.Windows.Forms.PictureBox
    Public WithEvents OdtAsth0 As System.Windows.Forms.TextBox
    Public WithEvents OasthDt0 As System.Windows.Forms.TextBox
    Public WithEvents OasthDt1 As System.Windows.Forms.TextBox
    Public WithEvents OflAsth0 As System.Windows.Forms.CheckBox
    Public WithEvents OprAsth0 As System.Windows.Forms.TextBox
    Public WithEvents OprAsth1 As System.Windows.Forms.TextBox
    Public WithEvents OflAsth1 As System.Windows.Forms.CheckBox
    Public WithEvents OasthDt2 As System.Windows.Forms.TextBox
    Public WithEvents OasthDt3 As System.Windows.Forms.TextBox
    Public WithEvents OdtAsth1 As System.Windows.Forms.TextBox
    Public WithEvents Otakt9 As System.Windows.Forms.CheckBox
    Public WithEvents Otakt8 As System.Windows.Forms.CheckBox
    Public WithEvents Cal7 As System.Windows.Forms.PictureBox
    Public WithEvents Cal6 As System.Windows.Forms.PictureBox
    Public WithEvents Cal5 As System.Windows.Forms.PictureBox
    Public WithEvents Cal4 As System.Windows.Forms.PictureBox
    Public WithEvents Cal3 As System.Windows.Forms.PictureBox
    Public WithEvents Cal2 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Olockrec As System.Windows.Forms.ComboBox
    Public WithEvents Otakt10 As System.Windows.Forms.CheckBox
    Public WithEvents OanEndEt As System.Windows.Forms.TextBox
    Public WithEvents OanEndMon As System.Windows.Forms.TextBox
    Public WithEvents OanStEt As System.Windows.Forms.TextBox
    Public WithEvents OanStMon As System.Windows.Forms.TextBox
    Public WithEvents Oanadrom As System.Windows.Forms.TextBox
    Public WithEvents Odiast7 As System.Windows.Forms.TextBox
    Public WithEvents Odiast6 As System.Windows.Forms.TextBox
    Public WithEvents Odiast5 As System.Windows.Forms.TextBox
    Public WithEvents Odiast4 As System.Windows.Forms.TextBox
    Public WithEvents Odiast3 As System.Windows.Forms.TextBox
    Public WithEvents Odiast2 As System.Windows.Forms.TextBox
    Public WithEvents Odiast1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Both Entypa instances are created by the field initializers. These run before the
    ''' constructor's InitializeComponent call, so the objects exist before any control event can
    ''' fire.
    ''' </summary>
    Dim Ent0 As Entypa = New Entypa
    Dim Ent1 As Entypa = New Entypa

    ''' <summary>
    ''' Each recordset is created closed, and its fields cannot be read until it is opened.
    ''' </summary>
    Dim AdoRslt As Recordset = New Recordset
    Dim RstRslt As Recordset = New Recordset

    ''' <summary>
    ''' Dim X(1) declares indices 0 and 1, so each array holds two Short values that both start at
    ''' 0.
    ''' </summary>
    Dim AsthPos(1) As Short
    Dim AsthDt(1) As Short

End Class
