' A Windows Forms window that, on construction, builds its controls, makes itself an MDI child of
' Main and shows Main. It also declares a recordset, two Short counters and a string for the
' instance. Because field initializers run after MyBase.New() and before the rest of the
' constructor, the recordset exists before InitializeComponent is called.
Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrtMazYEKA
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Main must be a form with IsMdiContainer set, or this assignment throws an
        ' ArgumentException.
        Me.MdiParent = Main
        ' Main is shown so that this child appears inside a visible container.
        Main.Show()

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call, so the components container is
        ' released only then and never from the finalizer.
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base form disposes its own resources in both paths.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Parat As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents FlName As System.Windows.Forms.TextBox
    Public WithEvents Epilbut As System.Windows.Forms.Button
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents HmPros0 As System.Windows.Forms.TextBox
    Public WithEvents HmPros1 As System.Windows.Forms.TextBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents ArProt0 As System.Windows.Forms.TextBox
    Public WithEvents Cal2 As System.Windows.Forms.PictureBox
    Public WithEvents ArProtDat0 As System.Windows.Forms.TextBox
    Public WithEvents ArProt1 As System.Windows.Forms.TextBox
    Public WithEvents Cal3 As System.Windows.Forms.PictureBox
    Public WithEvents ArProtDat1 As System.Windows.Forms.TextBox
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl95 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each VB6 compatibility array raises one event for all of its member controls and passes the
    ''' sender's index to the handler.
    ''' </summary>
    Public WithEvents ArProt As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents ArProtDat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents HmPros As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region

    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Short is a 16-bit integer with a range of -32768 to 32767, and it starts at 0.
    ''' </summary>
    Dim KeyPr As Short
    Dim FldCnt As Short
    ''' <summary>
    ''' The $ type character makes this a String, which is Nothing until it is first assigned.
    ''' </summary>
    Dim Sql$

End Class
