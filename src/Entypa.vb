' Holds the designer-created controls and the form-level state of an MDI child window. The
' controls include an ActiveX PDF control, a rich text box, picture boxes, a toolbar, a print
' dialog, a duplex check box and VB6-style control arrays. The state includes ADO recordsets,
' counters, flags, fixed-size arrays, Outlook interop objects and a VB6-compatible Printer. The
' constructor builds the controls, attaches the form to Main as its MDI parent and then shows
' Main. Dispose releases the components container, but only on an explicit dispose.
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents Pdf As AxPDFBuilderX.AxPDFDoc
	Public WithEvents Rkeim As System.Windows.Forms.RichTextBox
	Public WithEvents Temp3 As System.Windows.Forms.PictureBox
	Public WithEvents Temp2 As System.Windows.Forms.PictureBox
	Public WithEvents Temp1 As System.Windows.Forms.PictureBox
	Public WithEvents Temp0 As System.Windows.Forms.PictureBox
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public ComDlgPrint As System.Windows.Forms.PrintDialog
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	''' <summary>
	''' VB6-compatibility control array that addresses buttons by index, so one handler can serve
	''' several buttons and tell them apart by that index.
	''' </summary>
	Public WithEvents Pg As Microsoft.VisualBasic.Compatibility.VB6.ButtonArray
    Public WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button4 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button6 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button7 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button8 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button9 As System.Windows.Forms.ToolStripButton
	Public WithEvents Button10 As System.Windows.Forms.ToolStripButton
	Public WithEvents PrtDuplex As System.Windows.Forms.CheckBox
	Public WithEvents Pg0 As System.Windows.Forms.Button
	Public WithEvents Pg1 As System.Windows.Forms.Button
	Public WithEvents Pg2 As System.Windows.Forms.Button
	Public WithEvents Pict4 As System.Windows.Forms.PictureBox
	Public WithEvents Pict3 As System.Windows.Forms.PictureBox
	Public WithEvents Pict2 As System.Windows.Forms.PictureBox
	Public WithEvents Pict1 As System.Windows.Forms.PictureBox
	''' <summary>
	''' Same index-based grouping as Pg, but for picture boxes.
	''' </summary>
	Public WithEvents Pict As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Pict5 As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form must be constructed before InitializeComponent creates controls on it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Setting MdiParent throws ArgumentException unless Main is an MDI container, so Main must
        ' be configured that way before this form is created.
        MdiParent = Main
        ' Shows the parent so this child has a visible container to appear in.
        Main.Show()
    End Sub
	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False when called from the finalizer, and then the managed components must
        ' not be touched.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Runs in both cases so the base Form always releases its own resources.
        MyBase.Dispose(Disposing)
    End Sub
#End Region

    Private Const RecsApol As Short = 14
    Private OneFnd As Boolean
    ''' <summary>
    ''' Each of these four fields gets its own new Recordset when the form instance is created, not
    ''' on first use.
    ''' </summary>
    Private RstRslt1 As New ADODB.Recordset
    Private RstRslt2 As New ADODB.Recordset
    Private RstRslt3 As New ADODB.Recordset
    Private RstRslt4 As New ADODB.Recordset
    Private RecCnt As Integer
    Private Work As Integer
    ''' <summary>
    ''' VB bounds are upper indexes, so this is 4 by 12, which is 48 integers.
    ''' </summary>
    Private Sums(3, 11) As Integer
    ''' <summary>
    ''' 12 by 6, which is 72 integers.
    ''' </summary>
    Private Dimina(11, 5) As Integer
    Private Total(2) As Integer
    Private FullPage As Boolean
    Private PosEkp As Short
    Private J As Short
    Private Pages As Short
    Private I As Short
    Private K As Short
    Private YpalOrom As Short
    Private Direction As Byte
    Private XarPos(2) As Integer
    Private ApalFor As Integer
    Private EeeNo As Byte
    ''' <summary>
    ''' A Byte holds 0 to 255, and with VB's default overflow checking, adding 1 at 255 throws
    ''' OverflowException.
    ''' </summary>
    Private Recno As Byte
    Private Beb As Entypa.BebeRec
    Private Apod As Entypa.Apodrec
    Private Wdate As Date
    Private Wstr As String
    Private Ologr As String
    Private Oecode As String
    Private MaxDt As String
    Private MinDt As String
    Private Sql As String
    Private Oeafm As String
    Private Lsel As Byte
    Private Lemail As Byte
    Private Lant As Byte
    Private LpdfOk As Boolean
    Private Lshow As Boolean
    Private Lpdf As Boolean
    Private LpdfAsk As Boolean
    Private Lcrypt As Boolean
    Private LchgPg As Boolean
    Private Lanal As Boolean
    Private Lparat As Boolean
    Private Lapodoxes As Boolean
    Private LredSymb As Boolean
    Private Lprokat As Boolean
    Private LproNo As Byte
    Private Lrec As String
    Private Lrst As String
    Private LpageNo As Short
    Private Ljpg As Boolean
    Private Lpar(4) As String
    Private Lypo As String
    Private Lprost(1) As Integer
    Private Loikodom As Boolean
    Private Lnayt As Boolean
    Private Lele As Boolean
    Private Lemp As Boolean
    Private Letos(1) As Short
    Private Lapo As Byte
    Private Leos As Byte
    Private Lapod As Byte
    Private LaDay As Byte
    Private LeDay As Byte
    Private LapodEpil As String
    Private LprtGen As Boolean
    Private Ldik As Boolean
    Private Ldates(3) As String
    Private Ltaxin As Byte
    Private LKK As String
    Private Ltam As String
    Private Leteam As Byte
    Private Lkin As Byte
    Private LbebTyp As Byte
    Private La3 As Boolean
    Private Aa As Byte
    Private Kin As Lbprog.Kinrec
    Private Apodoxes As Integer
    Private Wypo(3) As String
    Private ErgCnt As Integer
    ''' <summary>
    ''' Indexes 0 to 999, so 1000 slots. The arrays from Saa to Sypo share the upper bound 999, so
    ''' one index can address all of them.
    ''' </summary>
    Private RecNos(999) As Object
    Private RecPg As Short
    Private AaPros As Integer
    Private Saa(999) As Integer
    ''' <summary>
    ''' 1000 rows of 4 columns.
    ''' </summary>
    Private Sgenos(999, 3) As Integer
    Private Sdays(999, 2) As Integer
    ''' <summary>
    ''' Public, unlike its neighbours, so code outside this form can read it through the form
    ''' instance.
    ''' </summary>
    Public Sapod(999, 2) As Integer
    Private Seisf(999, 2) As Integer
    Private Sepid(999, 2) As Integer
    Private Sdoro(999) As Integer
    Private Sea(999) As Integer
    Private Sypo(999) As String
    Private PdfPage As Short
    Private PdfImgNo As Short
    ''' <summary>
    ''' These Outlook objects are only declared here and stay Nothing until assigned.
    ''' </summary>
    Private Email As Microsoft.Office.Interop.Outlook.Application
    Private Item As Microsoft.Office.Interop.Outlook.MailItem
    Private Attach As Microsoft.Office.Interop.Outlook.Attachment
    Private FlEmail As String
    Private DosStr As String
    Private Address As String
    Private EmailTyp As Byte
    Private ApodNo As Byte
    Private ApodSums(4) As Integer
    ''' <summary>
    ''' Tcod, Tpers, Tnum and Tsum all have upper bound 99 (100 entries), so one index can address
    ''' all four.
    ''' </summary>
    Private Tcod(99) As String
    Private Tpers(99) As String
    Private Tnum(99) As Byte
    Private Tsum(99) As Integer
    ''' <summary>
    ''' Short limits these positions to the range -32768 to 32767.
    ''' </summary>
    Private CurrentX As Short
    Private CurrentY As Short
    Private IsInitializing As Boolean
    Private PrtSelected As Boolean
    ''' <summary>
    ''' Created together with the form, giving VB6-style Printer drawing and paging through the
    ''' PowerPacks compatibility library.
    ''' </summary>
    Private Printer As New Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6.Printer
End Class
