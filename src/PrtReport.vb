' A Windows Forms form, shown as an MDI child of the main form, that holds the controls and state
' for printing a report. It has period check boxes, code text boxes and option controls. Private
' fields keep a recordset, column widths and titles, line counts and per-page limits, and running
' totals at three levels with decimal counts. The constructor builds the controls, then attaches
' the form to the main form and shows that form. Dispose releases the designer's component
' container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrtReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Nine period check boxes, told apart only by the suffixes 0 to 8.
    ''' </summary>
    Public WithEvents Pperiod0 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod1 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod2 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod3 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod4 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod5 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod6 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod7 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod8 As System.Windows.Forms.CheckBox
    Public WithEvents ApodFrm As System.Windows.Forms.GroupBox
    Public WithEvents Synola As System.Windows.Forms.CheckBox
    Public WithEvents PrtRest As System.Windows.Forms.CheckBox
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents PerYpo As System.Windows.Forms.CheckBox
    Public WithEvents PerKk As System.Windows.Forms.CheckBox
    Public WithEvents ChngPg As System.Windows.Forms.CheckBox
    Public WithEvents Ycode2 As System.Windows.Forms.TextBox
    Public WithEvents Ycode1 As System.Windows.Forms.TextBox
    Public WithEvents Ycode0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

    Private RepRslt As New ADODB.Recordset
    Private I As Short
    Private J As Short
    Private KeyPr As Short '1..8 Θέση Κλειδιού για την εκτύπωση
    Private FldCnt As Short '1..29
    Private KinData As Boolean
    ''' <summary>
    ''' A VB array declared with (19) has upper bound 19, so FldLen and FldTit each hold 20 entries,
    ''' indexes 0 to 19.
    ''' </summary>
    Private FldLen(19) As Byte
    Private Wstr As String
    ''' <summary>
    ''' Upper bound 28 gives 29 slots, indexes 0 to 28.
    ''' </summary>
    Private Sepid(28) As String
    Private FldTit(19) As String 'Τίτλοι Στηλών στο αρχείο ΠΙΝΑΚΑΣ
    Private Prtlen As Short
    Private OccCnt As Byte 'Αριθμός Γραμμών για την εκτύπωση
    ''' <summary>
    ''' As Byte values, OccCnt and MaxCnt can only hold 0 to 255.
    ''' </summary>
    Private MaxCnt As Byte 'Αριθμός Γραμμών που χωράνε σε μία Σελίδα
    Private Cnts(14) As Byte 'Περιεχόμενο Θέσεων από το range Αριθ.Λογ.,<-Επων->,Κίνηση,Υπόλ.»Σαμ.,Ημερών
    ''' <summary>
    ''' Tsum, Ksum, Ysum and Decs run in parallel, with indexes 0 to 19, the same range as FldLen.
    ''' </summary>
    Private Tsum(19) As Integer 'Άθρ. Τελ. Οι Πίνακες από Τακτικά
    Private Ksum(19) As Integer 'Άθρ.-> Κατ.
    Private Ysum(19) As Integer 'Άθρ. Υποκαταστ. ή Σαμείων
    Private Decs(19) As Byte 'Δεκαδικά ψηφία Αθροίσματος
    Private Synt As Single

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Setting MdiParent needs Main to be an MDI container, or it throws. Only Main is shown
        ' here, not this form.
        Me.MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' components is disposed only on an explicit Dispose call, but the base Dispose always
        ' runs.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
End Class
