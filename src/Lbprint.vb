' Declares the Lbprint form. Its toolbar tooltips name print, first, previous, next and last page,
' export, zoom in, zoom out, file links and exit. Below the toolbar are a picture box inside a
' panel with two scrollbars, from/to page boxes and a hidden PDF ActiveX control. The constructor
' builds the controls through InitializeComponent and then makes the form an MDI child of the main
' form; Dispose releases the designer's component container. The other fields hold layout
' constants, fonts and large per-instance line buffers. Option Strict Off allows late-bound calls
' on fields typed Object, such as ComDlg.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form
    'αποτυπώνει-απόθηκευση-εκτύπωση προς pc-εκτύπωση δύο ανωφερόμενες περιοχές
    '## τίτλος ανώφερος (δίπλα από την γροθιά)
    '@ 0=τίτλος,
    '@ 0=τίτλος,n-γραμμό τύπου
    '@ 0=τίτλος,n-γραμμό τύπου,ν-πλάτος σελίδας
    '@ 0=τίτλος,n-γραμμό τύπου,ν-πλάτος σελίδας,m-μέγεθος γράμματος
    '@ 0=τίτλος,n-γραμμό τύπου,ν-πλάτος σελίδας,m-μέγεθος γράμματος,ο-τίτλος υποσέλιδου
    '@ <σελίδα>,<γραμμή>,"κείμενο"
    '## στοιχεία τύπου @ μετα χαρακτήρα 3 και >=0 Αν ο τίτλος αρχίζει με ! τότε συμούται κεφαλίδα
    '@ καθέτιο εξάρτημα με αριθμητικές πληροφορίες για εκτύπωση
    '@ βασικά στοιχεία τύπου @ οπού 0=Συμφωνία στοιχείου από πεδίο, 1=Συμφωνία γραμμή, 2=Συμφωνία άνω περιοχής, 3=Συμφωνία κάτω περιοχής
    '* γραμμές τύπου
    '*,0 ή '*,1
    '*,0,0,1,2,3 o πρώτως στοιχείο είναι ο τύπος της γραμμής
    '* συμπληρωματικά στοιχεία γραμμής οπού αλλάζουν σε κάθε περίσταση της εντολής τύπου 0 καθορίζει την κόλληση, ενώ η 1 ότι κατά την εκτύπωση σύμβολο ή γραμμή υπολογίζεται μέσα στον πίνακα
    '* συμπληρωματικά 2-α στοιχεία όταν η εντολή είναι τύπου 1 ή συμπλ. 3-α στοιχεία, όταν η εντολή είναι τύπου 0
    '% είναι συμφωνία σελίδας-γραμμής- ....... %0=6,64 αλλαγή πάντα της σελίδας που αρχίζει από την 0
    '^ είναι φωτοτυπικό τύπου 8=.πεδίο, 9=.\διαδρομή πεδίων, 10=.\όνομα πεδίος

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Hidden 32x32 ActiveX control whose initial state is read from the form's resources;
    ''' WithEvents lets handlers subscribe to its events.
    ''' </summary>
    Public WithEvents Pdf As AxPDFBuilderX.AxPDFDoc
    ''' <summary>
    ''' CheckPathExists is False, so the save dialog accepts a path whose folder does not exist yet.
    ''' </summary>
    Public ComDlgSave As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Ten-image list assigned to the toolbar, with RGB 192,192,192 treated as transparent; each
    ''' button also gets its own image directly from resources.
    ''' </summary>
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Ipict As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A WinForms scrollbar's highest user-reachable value is Maximum - LargeChange + 1, so 21319 -
    ''' 5000 + 1 = 16320 here and 16404 - 5000 + 1 = 11405 for Oriz.
    ''' </summary>
    Public WithEvents Vert As System.Windows.Forms.VScrollBar
    Public WithEvents Oriz As System.Windows.Forms.HScrollBar
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TxtLbl As System.Windows.Forms.TextBox
    Friend WithEvents EosSel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ApoSel and EosSel are the from/to page entry boxes, tab order 1 then 2; TxtLbl beside them
    ''' is a disabled text box holding their caption text.
    ''' </summary>
    Friend WithEvents ApoSel As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Pict sits at the origin of the Frm panel, 463x397 inside the 517x418 panel.
    ''' </summary>
    Friend WithEvents Pict As System.Windows.Forms.PictureBox
    Friend WithEvents Frm As System.Windows.Forms.Panel
    Friend WithEvents ComDlgPrint As System.Windows.Forms.PrintDialog

    Private Const MaxFlds As Short = 30 '15 Στοιχεία ανα γραμμή και STRLEN της
    Private Const MaxTitles As Short = 10
    ''' <summary>
    ''' Arrays declared with this as their upper bound, such as PrtLines and PrtKeys, get 64001
    ''' slots, indices 0 to 64000.
    ''' </summary>
    Private Const MaxPrtLines As Integer = 64000
    Private Const MaxFlLink As Short = 9

    Private Const ConPg As String = "#" 'Σύμβολο Σελίδας 
    Private Const ConTit As String = "@" 'Σύμβολο Τίτλου
    Private Const ConLin As String = "*" 'Σύμβολο Γραμμής
    Private Const ConSyn As String = "%"
    Private Const ConVer As String = "^" 'Σύμβολο Επαναλαμβανόμενης Παραγράφου

    Private Const OrizMar As Short = 23
    Private Const VertMar As Short = 37
    Private PrtPage As Boolean
    Private PrtDate As Boolean
    Private PrtBoxes As Boolean
    Private PrtPageLines As Byte 'MaxLines
    Private PrtTit As Byte
    Private Prtlen As Byte
    Private PrtFontSize As Single
    Private ZoomNo As Byte
    Private AllBoxes As Boolean
    Private PrtCode As String 'κωδικός γρ. τυπολογίου για αυτόματη απαλοιφή
    Private PrtEpon As String 'επωνυμία εταιρείας
    Private PrtIcon As String 'εκτυπωτής ανατύπωσης/επανεκτύπωσης

    Private ComDlg As Object
    Private WinTitles As Lbmodule.Titles
    Private I As Short
    Private J As Short
    Private K As Integer

    Dim OldHei As Short
    Private PictTitHei As Short
    Private PictPageNo As Short
    Private Picthei As Short
    Private PictLin As Short
    Private PictChrWid As Single
    Private PictChrHei As Short
    Private MarkLin As Short
    Private PictChSize As Single
    Private PrtLines(MaxPrtLines) As String
    Private PrtCount As Integer
    Private PrtIndex As Integer
    ''' <summary>
    ''' 10000 by 100 Integers, about four million bytes, allocated with every instance of the form
    ''' because it is an instance field.
    ''' </summary>
    Private PlstNo(9999, 99) As Integer
    Private CurrentX As Single
    Private CurrentY As Single
    Private FillColor As Short
    Private PrtKeys(MaxPrtLines) As String
    Private PrtFrm(9) As String
    Private PrtDesc(9) As String
    Private FrmSel As Short
    Private PrtPageNo As Short
    Private PrtTitHei As Short
    Private PrtChSize As Single
    Private PrtHei(1) As Single
    Private PrtSel As Short 'Επιλεκτική εκτύπωση αρχείου - Αν είναι -1 εκτυπώνονται όλα τα αρχεία
    Private DoPrt As Boolean
    Private FlLen As Byte
    Private FlLinNo As Byte
    Private FlPageNo As Short
    Private FirstLine As Boolean
    ''' <summary>
    ''' PictFont and PrtFont each hold four fonts, indices 0 to 3.
    ''' </summary>
    Private PictFont(3) As Font
    Private PrtFont(3) As Font
    Private Brush As Brush
    Private MyResult As System.Windows.Forms.DialogResult
    Private IsMaximized As Boolean

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
        ' Assigning MdiParent requires the main form to be an MDI container, otherwise WinForms
        ' throws; Main.Show then makes the parent visible, since the child appears inside it.
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' When Disposing is False, as on a finalizer call, the component container is left alone
        ' and only the base cleanup runs.
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lbprint))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pdf = New AxPDFBuilderX.AxPDFDoc()
        Me.ComDlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Button7 = New System.Windows.Forms.ToolStripButton()
        Me.Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Button9 = New System.Windows.Forms.ToolStripButton()
        Me.Button10 = New System.Windows.Forms.ToolStripButton()
        Me.Ipict = New System.Windows.Forms.PictureBox()
        Me.Frm = New System.Windows.Forms.Panel()
        Me.Pict = New System.Windows.Forms.PictureBox()
        Me.Vert = New System.Windows.Forms.VScrollBar()
        Me.Oriz = New System.Windows.Forms.HScrollBar()
        Me.TxtLbl = New System.Windows.Forms.TextBox()
        Me.EosSel = New System.Windows.Forms.TextBox()
        Me.ApoSel = New System.Windows.Forms.TextBox()
        CType(Me.Pdf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ipict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frm.SuspendLayout()
        CType(Me.Pict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pdf
        '
        Me.Pdf.Location = New System.Drawing.Point(728, 82)
        Me.Pdf.Name = "Pdf"
        Me.Pdf.OcxState = CType(resources.GetObject("Pdf.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Pdf.Size = New System.Drawing.Size(32, 32)
        Me.Pdf.TabIndex = 9
        Me.Pdf.Visible = False
        '
        'ComDlgSave
        '
        Me.ComDlgSave.CheckPathExists = False
        '
        'ComDlgPrint
        '
        Me.ComDlgPrint.UseEXDialog = True
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        Me.ImgLst.Images.SetKeyName(2, "")
        Me.ImgLst.Images.SetKeyName(3, "")
        Me.ImgLst.Images.SetKeyName(4, "")
        Me.ImgLst.Images.SetKeyName(5, "")
        Me.ImgLst.Images.SetKeyName(6, "")
        Me.ImgLst.Images.SetKeyName(7, "")
        Me.ImgLst.Images.SetKeyName(8, "")
        Me.ImgLst.Images.SetKeyName(9, "")
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(772, 43)
        Me.Tools.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Εκτύπωση"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 40)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Πρώτη σελίδα"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 40)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Προηγούμενη σελίδα"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 40)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Επόμενη σελίδα"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 40)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Τελευταία σελίδα"
        '
        'Button6
        '
        Me.Button6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 40)
        Me.Button6.Text = "ToolStripButton6"
        Me.Button6.ToolTipText = "Εξαγωγή"
        '
        'Button7
        '
        Me.Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 40)
        Me.Button7.Text = "ToolStripButton7"
        Me.Button7.ToolTipText = "Μεγέθυνση"
        '
        'Button8
        '
        Me.Button8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(40, 40)
        Me.Button8.Text = "ToolStripButton8"
        Me.Button8.ToolTipText = "Σμίκρυνση"
        '
        'Button9
        '
        Me.Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(40, 40)
        Me.Button9.Text = "ToolStripButton9"
        Me.Button9.ToolTipText = "Γέφυρες Αρχείων"
        '
        'Button10
        '
        Me.Button10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(40, 40)
        Me.Button10.Text = "ToolStripButton10"
        Me.Button10.ToolTipText = "Εξοδος"
        '
        'Ipict
        '
        Me.Ipict.BackColor = System.Drawing.SystemColors.Window
        Me.Ipict.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Ipict.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ipict.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ipict.Location = New System.Drawing.Point(720, 51)
        Me.Ipict.Name = "Ipict"
        Me.Ipict.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ipict.Size = New System.Drawing.Size(40, 25)
        Me.Ipict.TabIndex = 6
        Me.Ipict.TabStop = False
        Me.Ipict.Visible = False
        '
        'Frm
        '
        Me.Frm.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.Frm.Controls.Add(Me.Pict)
        Me.Frm.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frm.Location = New System.Drawing.Point(0, 45)
        Me.Frm.Name = "Frm"
        Me.Frm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frm.Size = New System.Drawing.Size(517, 418)
        Me.Frm.TabIndex = 4
        '
        'Pict
        '
        Me.Pict.BackColor = System.Drawing.SystemColors.Window
        Me.Pict.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pict.Location = New System.Drawing.Point(0, 0)
        Me.Pict.Name = "Pict"
        Me.Pict.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict.Size = New System.Drawing.Size(463, 397)
        Me.Pict.TabIndex = 5
        Me.Pict.TabStop = False
        '
        'Vert
        '
        Me.Vert.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vert.LargeChange = 5000
        Me.Vert.Location = New System.Drawing.Point(528, 45)
        Me.Vert.Maximum = 21319
        Me.Vert.Name = "Vert"
        Me.Vert.Size = New System.Drawing.Size(16, 403)
        Me.Vert.SmallChange = 10
        Me.Vert.TabIndex = 3
        '
        'Oriz
        '
        Me.Oriz.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oriz.LargeChange = 5000
        Me.Oriz.Location = New System.Drawing.Point(3, 471)
        Me.Oriz.Maximum = 16404
        Me.Oriz.Name = "Oriz"
        Me.Oriz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oriz.Size = New System.Drawing.Size(532, 16)
        Me.Oriz.SmallChange = 10
        Me.Oriz.TabIndex = 2
        '
        'TxtLbl
        '
        Me.TxtLbl.Enabled = False
        Me.TxtLbl.Location = New System.Drawing.Point(427, 8)
        Me.TxtLbl.Name = "TxtLbl"
        Me.TxtLbl.Size = New System.Drawing.Size(134, 22)
        Me.TxtLbl.TabIndex = 0
        Me.TxtLbl.Text = "Από/Εως Σελίδα:"
        '
        'EosSel
        '
        Me.EosSel.Location = New System.Drawing.Point(631, 8)
        Me.EosSel.Name = "EosSel"
        Me.EosSel.Size = New System.Drawing.Size(51, 22)
        Me.EosSel.TabIndex = 2
        '
        'ApoSel
        '
        Me.ApoSel.Location = New System.Drawing.Point(574, 8)
        Me.ApoSel.Name = "ApoSel"
        Me.ApoSel.Size = New System.Drawing.Size(51, 22)
        Me.ApoSel.TabIndex = 1
        '
        'Lbprint
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(772, 518)
        Me.Controls.Add(Me.ApoSel)
        Me.Controls.Add(Me.EosSel)
        Me.Controls.Add(Me.TxtLbl)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Frm)
        Me.Controls.Add(Me.Vert)
        Me.Controls.Add(Me.Oriz)
        Me.Controls.Add(Me.Pdf)
        Me.Controls.Add(Me.Ipict)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Lbprint"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Εκτύπωση"
        CType(Me.Pdf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ipict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frm.ResumeLayout(False)
        CType(Me.Pict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
