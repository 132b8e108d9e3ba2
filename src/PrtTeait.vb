' A multi-document child form that carries its working state (a fresh Entypa instance, an SQL
' string, counters and three-slot code arrays) alongside its controls. When constructed, it builds
' its controls, attaches itself to the Main form as MDI parent and shows Main.
Imports Microsoft.VisualBasic.CompilerServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PrtTeait
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Each form instance gets its own Entypa object, created as the form's fields initialise,
    ''' before the constructor body runs.
    ''' </summary>
    Dim Ent As Entypa = New Entypa
    Dim Sql As String 'Τομεας SQL
    Dim KeyPr As Short 'Τομεας απεικονισης στοιχειων οθονης
    Dim FldCnt As Short 'Πλιθος πεδιων 
    Dim KeysEnable As Boolean 'Ενεργοποιηση προβολης κλειδιων
    Dim TamPos As Byte 'Θεση ταμια η διαχειριστη
    ''' <summary>
    ''' An upper bound of 2 gives each array three elements, indices 0 to 2, the same count as the
    ''' Ycode0–2, Tcode0–2 and Ccode0–2 text boxes.
    ''' </summary>
    Dim Y(2), T(2), C(2) As String 'Ονομα γνορισμα τυπου διαχειρισης
    ''' <summary>
    ''' As a Byte this counter holds only 0 to 255, which is ample for indexing the three-slot
    ''' arrays.
    ''' </summary>
    Dim I As Byte
    Dim Lin, Wstr As String

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets the form's handlers bind to these controls' events through Handles clauses.
    ''' </summary>
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents SumYpo As System.Windows.Forms.CheckBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Apod As System.Windows.Forms.ComboBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Ycode0 As System.Windows.Forms.TextBox
    Public WithEvents Ycode1 As System.Windows.Forms.TextBox
    Public WithEvents Ycode2 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents EidTam As System.Windows.Forms.TextBox
    Public WithEvents Tcode2 As System.Windows.Forms.TextBox
    Public WithEvents Tcode1 As System.Windows.Forms.TextBox
    Public WithEvents Tcode0 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Cepon1 As System.Windows.Forms.Label
    Public WithEvents Cepon0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The debugger steps over this constructor and Dispose rather than into them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        MdiParent = Main
        Main.Show()


    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Components are released only on an explicit Dispose call, not when the finalizer runs.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        ' The base Form cleanup runs in both cases.
        MyBase.Dispose(Disposing)
    End Sub

#End Region

End Class
