' Windows Forms designer half of a report form: it declares the form's text boxes, picture boxes,
' toolbar buttons and image list, along with form-level arrays and recordsets kept between calls.
' The constructor builds the controls, then attaches the form as an MDI child of Main and shows
' Main. Dispose releases the designer's component container.
Imports ADODB
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Math

Imports Word = Microsoft.Office.Interop.Word
Imports Excel = Microsoft.Office.Interop.Excel
Imports mshtml
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtYpReport
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Eos8 As System.Windows.Forms.TextBox
    Public WithEvents Apo8 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt8 As System.Windows.Forms.TextBox
    Public WithEvents Find10 As System.Windows.Forms.PictureBox
    Public WithEvents Eos7 As System.Windows.Forms.TextBox
    Public WithEvents Apo7 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt7 As System.Windows.Forms.TextBox
    Public WithEvents Find9 As System.Windows.Forms.PictureBox
    Public WithEvents Eos6 As System.Windows.Forms.TextBox
    Public WithEvents Apo6 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt6 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents Eos5 As System.Windows.Forms.TextBox
    Public WithEvents Apo5 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt5 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents Eos4 As System.Windows.Forms.TextBox
    Public WithEvents Apo4 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt4 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Eos3 As System.Windows.Forms.TextBox
    Public WithEvents Apo3 As System.Windows.Forms.TextBox
    Public WithEvents FldFilt3 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Public WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList

    ''' <summary>
    ''' Created with each form instance, before InitializeComponent runs, because VB runs field
    ''' initializers ahead of the constructor body.
    ''' </summary>
    Dim RepRslt As New Recordset
    Dim I As Short, Keypr As Short, FldCnt As Short
    Dim FldNum As String, FldStr As String, FldDate As String
    ''' <summary>
    ''' VB array bounds are inclusive, so this is 2 rows by 30 columns, matching the 30 entries of
    ''' Tsums, Decs and RepCnt.
    ''' </summary>
    Dim Ysums(1, 29) As Integer
    Dim Tsums(29) As Integer, Decs(29) As Byte
    ''' <summary>
    ''' Rslt, Sql and Roria share the upper bound 13, giving 14 slots each, indexed 0 to 13.
    ''' </summary>
    Dim Rslt(13) As Recordset
    Dim Sql(13) As String, Roria(13) As Boolean, AtleastOne As Boolean
    Dim IdxVal(1) As String
    Dim RepCnt(29) As Byte

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        '---------- SET VALUES IN FORM SCOPE AND VISIBLE ------ --
        Me.MdiParent = Main
        ' Showing the parent keeps the child visible inside it.
        Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' The components are released only on an explicit Dispose, not during finalization.
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed in both cases.
        MyBase.Dispose(Disposing)
    End Sub
End Class
