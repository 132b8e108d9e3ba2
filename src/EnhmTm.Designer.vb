<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class EnhmTm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        MdiParent = Main
        Main.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
        MyBase.Dispose(Disposing)
	End Sub
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents TmCod0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents TmCod1 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents TmCod2 As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Probar As System.Windows.Forms.ProgressBar
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Eepon1 As System.Windows.Forms.Label
    Public WithEvents Eepon0 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents TmPer0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents TmPer1 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents TmCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TmPer As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnhmTm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Ecode2 = New System.Windows.Forms.TextBox
        Me.Ecode1 = New System.Windows.Forms.TextBox
        Me.Ecode0 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.TmCod0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.TmCod1 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.TmCod2 = New System.Windows.Forms.TextBox
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Probar = New System.Windows.Forms.ProgressBar
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Eepon1 = New System.Windows.Forms.Label
        Me.Eepon0 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.TmPer0 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.TmPer1 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TmCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TmPer = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(138, 192)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(94, 15)
        Me.Ecode2.TabIndex = 8
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(138, 171)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(94, 15)
        Me.Ecode1.TabIndex = 7
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(138, 150)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(94, 15)
        Me.Ecode0.TabIndex = 6
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(119, 171)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 22
        Me.Find3.TabStop = False
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(119, 150)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 21
        Me.Find2.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(138, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(94, 15)
        Me.Ccode.TabIndex = 0
        '
        'TmCod0
        '
        Me.TmCod0.AcceptsReturn = True
        Me.TmCod0.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod0, CType(0, Short))
        Me.TmCod0.Location = New System.Drawing.Point(138, 66)
        Me.TmCod0.MaxLength = 4
        Me.TmCod0.Name = "TmCod0"
        Me.TmCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod0.Size = New System.Drawing.Size(40, 15)
        Me.TmCod0.TabIndex = 1
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(119, 66)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 13
        Me.Find0.TabStop = False
        '
        'TmCod1
        '
        Me.TmCod1.AcceptsReturn = True
        Me.TmCod1.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod1, CType(1, Short))
        Me.TmCod1.Location = New System.Drawing.Point(138, 87)
        Me.TmCod1.MaxLength = 4
        Me.TmCod1.Name = "TmCod1"
        Me.TmCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod1.Size = New System.Drawing.Size(40, 15)
        Me.TmCod1.TabIndex = 2
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(119, 87)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 12
        Me.Find1.TabStop = False
        '
        'TmCod2
        '
        Me.TmCod2.AcceptsReturn = True
        Me.TmCod2.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod2, CType(2, Short))
        Me.TmCod2.Location = New System.Drawing.Point(138, 108)
        Me.TmCod2.MaxLength = 4
        Me.TmCod2.Name = "TmCod2"
        Me.TmCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod2.Size = New System.Drawing.Size(40, 15)
        Me.TmCod2.TabIndex = 3
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(184, 129)
        Me.Mon.MaxLength = 4
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 5
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(138, 129)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 4
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Probar
        '
        Me.Probar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Probar.Location = New System.Drawing.Point(0, 212)
        Me.Probar.Name = "Probar"
        Me.Probar.Size = New System.Drawing.Size(633, 20)
        Me.Probar.TabIndex = 9
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(633, 43)
        Me.Tools.TabIndex = 10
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
        Me.Button1.ToolTipText = "Ενημέρωση "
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
        Me.Button2.ToolTipText = "Εξοδος"
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(235, 171)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(395, 18)
        Me.Eepon1.TabIndex = 27
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(235, 150)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(395, 18)
        Me.Eepon0.TabIndex = 26
        Me.Eepon0.UseMnemonic = False
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 192)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(114, 18)
        Me.Lbl10.TabIndex = 25
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 171)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(114, 18)
        Me.Lbl7.TabIndex = 24
        Me.Lbl7.Text = "Έως Εργ/μενο:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 150)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(114, 18)
        Me.Lbl5.TabIndex = 23
        Me.Lbl5.Text = "Από Εργ/μενο:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(235, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 20
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 45)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(113, 18)
        Me.Lbl1.TabIndex = 19
        Me.Lbl1.Text = "Εταιρεία:  "
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 66)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(113, 18)
        Me.Lbl0.TabIndex = 18
        Me.Lbl0.Text = "Από Τμήμα:"
        '
        'TmPer0
        '
        Me.TmPer0.BackColor = System.Drawing.SystemColors.Window
        Me.TmPer0.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmPer0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmPer.SetIndex(Me.TmPer0, CType(0, Short))
        Me.TmPer0.Location = New System.Drawing.Point(235, 66)
        Me.TmPer0.Name = "TmPer0"
        Me.TmPer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmPer0.Size = New System.Drawing.Size(197, 18)
        Me.TmPer0.TabIndex = 17
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 87)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(113, 18)
        Me.Lbl2.TabIndex = 16
        Me.Lbl2.Text = "Έως Τμήμα:"
        '
        'TmPer1
        '
        Me.TmPer1.BackColor = System.Drawing.SystemColors.Window
        Me.TmPer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmPer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmPer.SetIndex(Me.TmPer1, CType(1, Short))
        Me.TmPer1.Location = New System.Drawing.Point(235, 87)
        Me.TmPer1.Name = "TmPer1"
        Me.TmPer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmPer1.Size = New System.Drawing.Size(197, 18)
        Me.TmPer1.TabIndex = 15
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 108)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(113, 18)
        Me.Lbl4.TabIndex = 14
        Me.Lbl4.Text = "Μάσκα:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 129)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(114, 18)
        Me.Lbl3.TabIndex = 11
        Me.Lbl3.Text = "Έτος/Μηνας:"
        '
        'EnhmTm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(633, 232)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.TmCod0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.TmCod1)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.TmCod2)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Probar)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.TmPer0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TmPer1)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.Name = "EnhmTm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ενημέρωση Μισθοδοσίας Κυλιομένων Ωραρίων"
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
