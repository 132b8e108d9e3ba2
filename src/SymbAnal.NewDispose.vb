' Declares part of the SymbAnal Windows form: two ADODB recordsets, fixed-size arrays of shorts,
' integers and strings, and a long run of public text boxes, together with the constructor and
' Dispose. The constructor builds the designer controls first, then makes the form an MDI child of
' the Main form and shows Main. The arrays and recordsets are per-instance state, and nothing in
' this part of the class fills or reads them.
Imports ADODB
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Public Class SymbAnal
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both recordsets are created as field initializers, before the constructor body runs, but
    ''' they are not opened here, so they hold no rows until other code opens them.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    Dim RstRslt As New ADODB.Recordset

#Region "Default events"
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor. InitializeComponent must
    ''' run before anything touches the controls. Setting MdiParent needs Main to be an MDI
    ''' container, otherwise WinForms throws an ArgumentException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        ' Show makes the container visible so the child can appear inside it, and it has no
        ' further effect when Main is already shown.
        Main.Show()
    End Sub
#End Region


#Region "Local variables"

    'Biblokoutes Properties
    Dim Proyps(44) As Short

#End Region

#Region "Arrays"

    ''' <summary>
    ''' VB array bounds are upper indices, so Epids holds 45 by 29 integers (indices 0 to 44 and 0
    ''' to 28). Its first dimension matches the 45 slots of Proyps (0 to 44). EpidLekt below holds
    ''' 30 by 3 strings, and each starts as Nothing.
    ''' </summary>
    Dim Epids(44, 28) As Integer
    'Properties biblokoutas

    'Epilexi eidoys leksis

    Dim EpidLekt(29, 2) As String


#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True for an explicit Dispose call and False when called from the finalizer,
        ' where other managed objects must not be touched, so components is released only in the
        ' first case.
        If Disposing Then
            ' components stays Nothing when the designer registered no non-visual components,
            ' which is why it is checked before Dispose is called.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Base disposal runs in both cases and releases the form's window handle and its child
        ' controls.
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer

    Public WithEvents Sepid119 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' WithEvents lets methods attach to these boxes through Handles clauses. Each field is Nothing
    ''' until a box is assigned, and assigning a different box moves those handlers to it. The boxes
    ''' run without gaps from Sepid119 down to Sepid41.
    ''' </summary>
    Public WithEvents Sepid118 As System.Windows.Forms.TextBox
    Public WithEvents Sepid117 As System.Windows.Forms.TextBox
    Public WithEvents Sepid116 As System.Windows.Forms.TextBox
    Public WithEvents Sepid115 As System.Windows.Forms.TextBox
    Public WithEvents Sepid114 As System.Windows.Forms.TextBox
    Public WithEvents Sepid113 As System.Windows.Forms.TextBox
    Public WithEvents Sepid112 As System.Windows.Forms.TextBox
    Public WithEvents Sepid111 As System.Windows.Forms.TextBox
    Public WithEvents Sepid110 As System.Windows.Forms.TextBox
    Public WithEvents Sepid109 As System.Windows.Forms.TextBox
    Public WithEvents Sepid108 As System.Windows.Forms.TextBox
    Public WithEvents Sepid107 As System.Windows.Forms.TextBox
    Public WithEvents Sepid106 As System.Windows.Forms.TextBox
    Public WithEvents Sepid105 As System.Windows.Forms.TextBox
    Public WithEvents Sepid104 As System.Windows.Forms.TextBox
    Public WithEvents Sepid103 As System.Windows.Forms.TextBox
    Public WithEvents Sepid102 As System.Windows.Forms.TextBox
    Public WithEvents Sepid101 As System.Windows.Forms.TextBox
    Public WithEvents Sepid100 As System.Windows.Forms.TextBox
    Public WithEvents Sepid99 As System.Windows.Forms.TextBox
    Public WithEvents Sepid98 As System.Windows.Forms.TextBox
    Public WithEvents Sepid97 As System.Windows.Forms.TextBox
    Public WithEvents Sepid96 As System.Windows.Forms.TextBox
    Public WithEvents Sepid95 As System.Windows.Forms.TextBox
    Public WithEvents Sepid94 As System.Windows.Forms.TextBox
    Public WithEvents Sepid93 As System.Windows.Forms.TextBox
    Public WithEvents Sepid92 As System.Windows.Forms.TextBox
    Public WithEvents Sepid91 As System.Windows.Forms.TextBox
    Public WithEvents Sepid90 As System.Windows.Forms.TextBox
    Public WithEvents Sepid89 As System.Windows.Forms.TextBox
    Public WithEvents Sepid88 As System.Windows.Forms.TextBox
    Public WithEvents Sepid87 As System.Windows.Forms.TextBox
    Public WithEvents Sepid86 As System.Windows.Forms.TextBox
    Public WithEvents Sepid85 As System.Windows.Forms.TextBox
    Public WithEvents Sepid84 As System.Windows.Forms.TextBox
    Public WithEvents Sepid83 As System.Windows.Forms.TextBox
    Public WithEvents Sepid82 As System.Windows.Forms.TextBox
    Public WithEvents Sepid81 As System.Windows.Forms.TextBox
    Public WithEvents Sepid80 As System.Windows.Forms.TextBox
    Public WithEvents Sepid79 As System.Windows.Forms.TextBox
    Public WithEvents Sepid78 As System.Windows.Forms.TextBox
    Public WithEvents Sepid77 As System.Windows.Forms.TextBox
    Public WithEvents Sepid76 As System.Windows.Forms.TextBox
    Public WithEvents Sepid75 As System.Windows.Forms.TextBox
    Public WithEvents Sepid74 As System.Windows.Forms.TextBox
    Public WithEvents Sepid73 As System.Windows.Forms.TextBox
    Public WithEvents Sepid72 As System.Windows.Forms.TextBox
    Public WithEvents Sepid71 As System.Windows.Forms.TextBox
    Public WithEvents Sepid70 As System.Windows.Forms.TextBox
    Public WithEvents Sepid69 As System.Windows.Forms.TextBox
    Public WithEvents Sepid68 As System.Windows.Forms.TextBox
    Public WithEvents Sepid67 As System.Windows.Forms.TextBox
    Public WithEvents Sepid66 As System.Windows.Forms.TextBox
    Public WithEvents Sepid65 As System.Windows.Forms.TextBox
    Public WithEvents Sepid64 As System.Windows.Forms.TextBox
    Public WithEvents Sepid63 As System.Windows.Forms.TextBox
    Public WithEvents Sepid62 As System.Windows.Forms.TextBox
    Public WithEvents Sepid61 As System.Windows.Forms.TextBox
    Public WithEvents Sepid60 As System.Windows.Forms.TextBox
    Public WithEvents Sepid59 As System.Windows.Forms.TextBox
    Public WithEvents Sepid58 As System.Windows.Forms.TextBox
    Public WithEvents Sepid57 As System.Windows.Forms.TextBox
    Public WithEvents Sepid56 As System.Windows.Forms.TextBox
    Public WithEvents Sepid55 As System.Windows.Forms.TextBox
    Public WithEvents Sepid54 As System.Windows.Forms.TextBox
    Public WithEvents Sepid53 As System.Windows.Forms.TextBox
    Public WithEvents Sepid52 As System.Windows.Forms.TextBox
    Public WithEvents Sepid51 As System.Windows.Forms.TextBox
    Public WithEvents Sepid50 As System.Windows.Forms.TextBox
    Public WithEvents Sepid49 As System.Windows.Forms.TextBox
    Public WithEvents Sepid48 As System.Windows.Forms.TextBox
    Public WithEvents Sepid47 As System.Windows.Forms.TextBox
    Public WithEvents Sepid46 As System.Windows.Forms.TextBox
    Public WithEvents Sepid45 As System.Windows.Forms.TextBox
    Public WithEvents Sepid44 As System.Windows.Forms.TextBox
    Public WithEvents Sepid43 As System.Windows.Forms.TextBox
    Public WithEvents Sepid42 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Sepid41 is the lowest-numbered box in this run, and nothing in this part of the class
    ''' assigns or reads any of them.
    ''' </summary>
    Public WithEvents Sepid41 As System.Windows.Forms.TextBox

End Class
