' Part of a Windows Forms form that opens as an MDI child of Main and holds one ADODB recordset.
' Building it runs the field initializers first, which creates the recordset, then builds the
' designer controls, attaches the form to Main and shows Main. Dispose frees the designer's
' component container and then hands off to the base form. The remaining lines declare three
' numbered groups of text boxes as WithEvents fields, so handlers can bind to them with Handles
' clauses.
Imports ADODB
Partial Public Class QuanetiaKat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form instance gets its own recordset object, created before the constructor body and
    ''' InitializeComponent run, so it exists even before the controls do.
    ''' </summary>
    Dim RstRslt As ADODB.Recordset = New ADODB.Recordset

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' This runs after InitializeComponent, so the controls already exist when the form is
        ' attached. Assigning MdiParent throws unless Main is an MDI container, so Main must keep
        ' that setting.
        MdiParent = Main
        ' Main is shown after the child is attached so that the parent window is visible for the
        ' child to appear inside it.
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, not during finalization. Managed
        ' components are released only in that case, since during finalization they may already be
        ' collected.
        If Disposing Then
            ' The container can be Nothing when the designer created no components, and this guard
            ' avoids a NullReferenceException.
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' This runs whether or not Disposing is set, so the base form always releases its window
        ' handle and controls.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents DelBut As System.Windows.Forms.Button
    ''' <summary>
    ''' L80 through L830 are 31 text boxes with suffixes 0 to 30.
    ''' </summary>
    Public WithEvents L80 As System.Windows.Forms.TextBox
    Public WithEvents L81 As System.Windows.Forms.TextBox
    Public WithEvents L82 As System.Windows.Forms.TextBox
    Public WithEvents L83 As System.Windows.Forms.TextBox
    Public WithEvents L84 As System.Windows.Forms.TextBox
    Public WithEvents L85 As System.Windows.Forms.TextBox
    Public WithEvents L86 As System.Windows.Forms.TextBox
    Public WithEvents L87 As System.Windows.Forms.TextBox
    Public WithEvents L88 As System.Windows.Forms.TextBox
    Public WithEvents L89 As System.Windows.Forms.TextBox
    Public WithEvents L810 As System.Windows.Forms.TextBox
    Public WithEvents L811 As System.Windows.Forms.TextBox
    Public WithEvents L812 As System.Windows.Forms.TextBox
    Public WithEvents L813 As System.Windows.Forms.TextBox
    Public WithEvents L814 As System.Windows.Forms.TextBox
    Public WithEvents L815 As System.Windows.Forms.TextBox
    Public WithEvents L816 As System.Windows.Forms.TextBox
    Public WithEvents L817 As System.Windows.Forms.TextBox
    Public WithEvents L818 As System.Windows.Forms.TextBox
    Public WithEvents L819 As System.Windows.Forms.TextBox
    Public WithEvents L820 As System.Windows.Forms.TextBox
    Public WithEvents L821 As System.Windows.Forms.TextBox
    Public WithEvents L822 As System.Windows.Forms.TextBox
    Public WithEvents L823 As System.Windows.Forms.TextBox
    Public WithEvents L824 As System.Windows.Forms.TextBox
    Public WithEvents L825 As System.Windows.Forms.TextBox
    Public WithEvents L826 As System.Windows.Forms.TextBox
    Public WithEvents L827 As System.Windows.Forms.TextBox
    Public WithEvents L828 As System.Windows.Forms.TextBox
    Public WithEvents L829 As System.Windows.Forms.TextBox
    Public WithEvents L830 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' L70 through L730 are another 31 text boxes with the same suffix range as the L8 group.
    ''' </summary>
    Public WithEvents L70 As System.Windows.Forms.TextBox
    Public WithEvents L71 As System.Windows.Forms.TextBox
    Public WithEvents L72 As System.Windows.Forms.TextBox
    Public WithEvents L73 As System.Windows.Forms.TextBox
    Public WithEvents L74 As System.Windows.Forms.TextBox
    Public WithEvents L75 As System.Windows.Forms.TextBox
    Public WithEvents L76 As System.Windows.Forms.TextBox
    Public WithEvents L77 As System.Windows.Forms.TextBox
    Public WithEvents L78 As System.Windows.Forms.TextBox
    Public WithEvents L79 As System.Windows.Forms.TextBox
    Public WithEvents L710 As System.Windows.Forms.TextBox
    Public WithEvents L711 As System.Windows.Forms.TextBox
    Public WithEvents L712 As System.Windows.Forms.TextBox
    Public WithEvents L713 As System.Windows.Forms.TextBox
    Public WithEvents L714 As System.Windows.Forms.TextBox
    Public WithEvents L715 As System.Windows.Forms.TextBox
    Public WithEvents L716 As System.Windows.Forms.TextBox
    Public WithEvents L717 As System.Windows.Forms.TextBox
    Public WithEvents L718 As System.Windows.Forms.TextBox
    Public WithEvents L719 As System.Windows.Forms.TextBox
    Public WithEvents L720 As System.Windows.Forms.TextBox
    Public WithEvents L721 As System.Windows.Forms.TextBox
    Public WithEvents L722 As System.Windows.Forms.TextBox
    Public WithEvents L723 As System.Windows.Forms.TextBox
    Public WithEvents L724 As System.Windows.Forms.TextBox
    Public WithEvents L725 As System.Windows.Forms.TextBox
    Public WithEvents L726 As System.Windows.Forms.TextBox
    Public WithEvents L727 As System.Windows.Forms.TextBox
    Public WithEvents L728 As System.Windows.Forms.TextBox
    Public WithEvents L729 As System.Windows.Forms.TextBox
    Public WithEvents L730 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' L60 through L620 are 21 text boxes with suffixes 0 to 20, shorter than the two groups above.
    ''' </summary>
    Public WithEvents L60 As System.Windows.Forms.TextBox
    Public WithEvents L61 As System.Windows.Forms.TextBox
    Public WithEvents L62 As System.Windows.Forms.TextBox
    Public WithEvents L63 As System.Windows.Forms.TextBox
    Public WithEvents L64 As System.Windows.Forms.TextBox
    Public WithEvents L65 As System.Windows.Forms.TextBox
    Public WithEvents L66 As System.Windows.Forms.TextBox
    Public WithEvents L67 As System.Windows.Forms.TextBox
    Public WithEvents L68 As System.Windows.Forms.TextBox
    Public WithEvents L69 As System.Windows.Forms.TextBox
    Public WithEvents L610 As System.Windows.Forms.TextBox
    Public WithEvents L611 As System.Windows.Forms.TextBox
    Public WithEvents L612 As System.Windows.Forms.TextBox
    Public WithEvents L613 As System.Windows.Forms.TextBox
    Public WithEvents L614 As System.Windows.Forms.TextBox
    Public WithEvents L615 As System.Windows.Forms.TextBox
    Public WithEvents L616 As System.Windows.Forms.TextBox
    Public WithEvents L617 As System.Windows.Forms.TextBox
    Public WithEvents L618 As System.Windows.Forms.TextBox
    Public WithEvents L619 As System.Windows.Forms.TextBox
    Public WithEvents L620 As System.Windows.Forms.TextBox
End Class
