' Declares the controls, VB6-style control arrays and form-level working state of an MDI child
' form. The constructor builds the controls, attaches the form to the main window and shows that
' window, and Dispose releases the designer's component container before the base form cleans up.
Imports ADODB
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As ToolTip
    Public WithEvents XrApok As TextBox
    Public WithEvents TropOld As CheckBox
    Public WithEvents Ccode As TextBox
    Public WithEvents Find0 As PictureBox
    Public WithEvents Find1 As PictureBox
    Public WithEvents Ecode0 As TextBox
    Public WithEvents Ecode1 As TextBox
    Public WithEvents Ecode2 As TextBox
    Public WithEvents Epilbut As Button
    Public WithEvents Mon As TextBox
    Public WithEvents Etos As TextBox
    Public WithEvents Progbar As ProgressBar
    Public WithEvents ImgLst As ImageList
    Public WithEvents Tools As ToolStrip
    Public WithEvents HlpImg As PictureBox
    Public WithEvents Lbl2 As Label
    Public WithEvents Lbl0 As Label
    Public WithEvents Cepon As Label
    Public WithEvents Lbl5 As Label
    Public WithEvents Lbl7 As Label
    Public WithEvents Lbl10 As Label
    Public WithEvents Eepon0 As Label
    Public WithEvents Eepon1 As Label
    Public WithEvents Lbl1 As Label
    ''' <summary>
    ''' These compatibility arrays let controls of one kind be reached by index and share one event
    ''' handler.
    ''' </summary>
    Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Created together with the form, so one recordset object is shared by every method of the
    ''' form.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    Dim Sql As String
    Dim KeyPr As Short
    Dim FldCnt As Short
    Private Recs() As Imps
    Dim DayHrs() As Hrs
    Dim TotRecs As Integer
    Dim J, I, K As Short
    Dim TaktExist As Boolean
    Dim ErgPos As Integer
    Dim Kin As Lbprog.Kinrec
    Dim AdExist As Boolean
    ''' <summary>
    ''' Upper bounds are inclusive, so Oyper holds 7 by 3 values, WorkDay has 7 entries (0 to 6) and
    ''' Dyper 31 by 7.
    ''' </summary>
    Dim Oyper(6, 2) As Short
    Dim Oores(6, 3, 1) As Short
    Dim WorkDay(6) As Boolean
    Dim Dyper(30, 6) As Short
    Dim Eyper(8) As Short
    Dim DapTm(30) As Short
    Dim EapTm As Integer
    Dim EdayWrk As String
    Dim CntKin, DayWeek, ApokTm As Byte
    Dim Whrs As Hrs
    Dim DblHr, Hr30 As Boolean
    Dim DiffTm, DiffNyxt As Short
    Dim ArgDay, OneFnd, UseBard As Boolean
    Dim Ergasia, LineLen As Byte

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' My.Forms creates the Main instance on first use; showing it keeps the parent visible for
        ' this child.
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Owned components are released only on an explicit Dispose, not during finalization.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

End Class
