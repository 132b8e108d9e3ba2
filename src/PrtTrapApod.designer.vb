<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtTrapApod
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This form is an MDI child.
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.Main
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
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents PerYpo As System.Windows.Forms.CheckBox
	Public WithEvents EpilBut As System.Windows.Forms.Button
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
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Mon As System.Windows.Forms.TextBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtTrapApod))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EpilBut = New System.Windows.Forms.Button
        Me.PerYpo = New System.Windows.Forms.CheckBox
        Me.ApodFrm = New System.Windows.Forms.GroupBox
        Me.Pperiod0 = New System.Windows.Forms.CheckBox
        Me.Pperiod1 = New System.Windows.Forms.CheckBox
        Me.Pperiod2 = New System.Windows.Forms.CheckBox
        Me.Pperiod3 = New System.Windows.Forms.CheckBox
        Me.Pperiod4 = New System.Windows.Forms.CheckBox
        Me.Pperiod5 = New System.Windows.Forms.CheckBox
        Me.Pperiod6 = New System.Windows.Forms.CheckBox
        Me.Pperiod7 = New System.Windows.Forms.CheckBox
        Me.Pperiod8 = New System.Windows.Forms.CheckBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.TrapLekt = New System.Windows.Forms.Label
        Me.TrapCod = New System.Windows.Forms.TextBox
        Me.ApodFrm.SuspendLayout()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EpilBut
        '
        Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
        Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilBut.Location = New System.Drawing.Point(589, 218)
        Me.EpilBut.Name = "EpilBut"
        Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilBut.Size = New System.Drawing.Size(82, 22)
        Me.EpilBut.TabIndex = 16
        Me.EpilBut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.EpilBut, "Επιλογή εργαζομένων")
        Me.EpilBut.UseVisualStyleBackColor = False
        '
        'PerYpo
        '
        Me.PerYpo.BackColor = System.Drawing.SystemColors.Control
        Me.PerYpo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerYpo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerYpo.Location = New System.Drawing.Point(279, 87)
        Me.PerYpo.Name = "PerYpo"
        Me.PerYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerYpo.Size = New System.Drawing.Size(220, 18)
        Me.PerYpo.TabIndex = 3
        Me.PerYpo.Text = "Εκτύπωση / Υποκατάστημα"
        Me.PerYpo.UseVisualStyleBackColor = False
        '
        'ApodFrm
        '
        Me.ApodFrm.BackColor = System.Drawing.SystemColors.Control
        Me.ApodFrm.Controls.Add(Me.Pperiod0)
        Me.ApodFrm.Controls.Add(Me.Pperiod1)
        Me.ApodFrm.Controls.Add(Me.Pperiod2)
        Me.ApodFrm.Controls.Add(Me.Pperiod3)
        Me.ApodFrm.Controls.Add(Me.Pperiod4)
        Me.ApodFrm.Controls.Add(Me.Pperiod5)
        Me.ApodFrm.Controls.Add(Me.Pperiod6)
        Me.ApodFrm.Controls.Add(Me.Pperiod7)
        Me.ApodFrm.Controls.Add(Me.Pperiod8)
        Me.ApodFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApodFrm.Location = New System.Drawing.Point(3, 155)
        Me.ApodFrm.Name = "ApodFrm"
        Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApodFrm.Size = New System.Drawing.Size(565, 85)
        Me.ApodFrm.TabIndex = 15
        Me.ApodFrm.TabStop = False
        Me.ApodFrm.Text = "Είδος Αποδοχών"
        '
        'Pperiod0
        '
        Me.Pperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod0.Checked = True
        Me.Pperiod0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod0, CType(0, Short))
        Me.Pperiod0.Location = New System.Drawing.Point(3, 15)
        Me.Pperiod0.Name = "Pperiod0"
        Me.Pperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod0.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod0.TabIndex = 7
        Me.Pperiod0.Text = "Τακτικές"
        Me.Pperiod0.UseVisualStyleBackColor = False
        '
        'Pperiod1
        '
        Me.Pperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod1.Checked = True
        Me.Pperiod1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod1, CType(1, Short))
        Me.Pperiod1.Location = New System.Drawing.Point(186, 12)
        Me.Pperiod1.Name = "Pperiod1"
        Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod1.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod1.TabIndex = 8
        Me.Pperiod1.Text = "Δώρο Πάσχα"
        Me.Pperiod1.UseVisualStyleBackColor = False
        '
        'Pperiod2
        '
        Me.Pperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod2.Checked = True
        Me.Pperiod2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod2, CType(2, Short))
        Me.Pperiod2.Location = New System.Drawing.Point(369, 15)
        Me.Pperiod2.Name = "Pperiod2"
        Me.Pperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod2.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod2.TabIndex = 9
        Me.Pperiod2.Text = "Δώρο Χριστουγέννων"
        Me.Pperiod2.UseVisualStyleBackColor = False
        '
        'Pperiod3
        '
        Me.Pperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod3.Checked = True
        Me.Pperiod3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod3, CType(3, Short))
        Me.Pperiod3.Location = New System.Drawing.Point(3, 36)
        Me.Pperiod3.Name = "Pperiod3"
        Me.Pperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod3.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod3.TabIndex = 10
        Me.Pperiod3.Text = "Επίδομα Αδείας"
        Me.Pperiod3.UseVisualStyleBackColor = False
        '
        'Pperiod4
        '
        Me.Pperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod4.Checked = True
        Me.Pperiod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod4, CType(4, Short))
        Me.Pperiod4.Location = New System.Drawing.Point(186, 36)
        Me.Pperiod4.Name = "Pperiod4"
        Me.Pperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod4.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod4.TabIndex = 11
        Me.Pperiod4.Text = "Αποζημίωση Αδείας"
        Me.Pperiod4.UseVisualStyleBackColor = False
        '
        'Pperiod5
        '
        Me.Pperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod5.Checked = True
        Me.Pperiod5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod5, CType(5, Short))
        Me.Pperiod5.Location = New System.Drawing.Point(369, 36)
        Me.Pperiod5.Name = "Pperiod5"
        Me.Pperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod5.Size = New System.Drawing.Size(193, 18)
        Me.Pperiod5.TabIndex = 12
        Me.Pperiod5.Text = "Αποζημίωση Απόλυσης"
        Me.Pperiod5.UseVisualStyleBackColor = False
        '
        'Pperiod6
        '
        Me.Pperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod6.Checked = True
        Me.Pperiod6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod6, CType(6, Short))
        Me.Pperiod6.Location = New System.Drawing.Point(3, 57)
        Me.Pperiod6.Name = "Pperiod6"
        Me.Pperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod6.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod6.TabIndex = 13
        Me.Pperiod6.Text = "Άδεια Ληφθείσα"
        Me.Pperiod6.UseVisualStyleBackColor = False
        '
        'Pperiod7
        '
        Me.Pperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod7.Checked = True
        Me.Pperiod7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod7, CType(7, Short))
        Me.Pperiod7.Location = New System.Drawing.Point(186, 57)
        Me.Pperiod7.Name = "Pperiod7"
        Me.Pperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod7.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod7.TabIndex = 14
        Me.Pperiod7.Text = "Μη Ληφθείσα Άδεια"
        Me.Pperiod7.UseVisualStyleBackColor = False
        '
        'Pperiod8
        '
        Me.Pperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod8.Checked = True
        Me.Pperiod8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod8, CType(8, Short))
        Me.Pperiod8.Location = New System.Drawing.Point(369, 57)
        Me.Pperiod8.Name = "Pperiod8"
        Me.Pperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod8.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod8.TabIndex = 15
        Me.Pperiod8.Text = "Αναδρομικά"
        Me.Pperiod8.UseVisualStyleBackColor = False
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(174, 108)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 4
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(220, 108)
        Me.Mon.MaxLength = 4
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 5
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
        Me.Ccode0.Location = New System.Drawing.Point(174, 45)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 7
        Me.Find0.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
        Me.Ccode1.Location = New System.Drawing.Point(174, 66)
        Me.Ccode1.MaxLength = 10
        Me.Ccode1.Name = "Ccode1"
        Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode1.Size = New System.Drawing.Size(99, 15)
        Me.Ccode1.TabIndex = 1
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 66)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 6
        Me.Find1.TabStop = False
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(174, 87)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(673, 25)
        Me.Tools.TabIndex = 8
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Εκτυπωτής"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 108)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 14
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 13
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 66)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 12
        Me.Lbl1.Text = "Έως Εταιρεία:"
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
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 11
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(276, 45)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 10
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(276, 66)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 9
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 130)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 18
        Me.Find2.TabStop = False
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl4.Location = New System.Drawing.Point(3, 130)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 17
        Me.Lbl4.Text = "Τράπεζα:"
        '
        'TrapLekt
        '
        Me.TrapLekt.BackColor = System.Drawing.SystemColors.Window
        Me.TrapLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.TrapLekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapLekt.Location = New System.Drawing.Point(220, 130)
        Me.TrapLekt.Name = "TrapLekt"
        Me.TrapLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapLekt.Size = New System.Drawing.Size(240, 18)
        Me.TrapLekt.TabIndex = 19
        '
        'TrapCod
        '
        Me.TrapCod.AcceptsReturn = True
        Me.TrapCod.BackColor = System.Drawing.SystemColors.Window
        Me.TrapCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapCod.Location = New System.Drawing.Point(174, 131)
        Me.TrapCod.MaxLength = 4
        Me.TrapCod.Name = "TrapCod"
        Me.TrapCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapCod.Size = New System.Drawing.Size(40, 15)
        Me.TrapCod.TabIndex = 6
        '
        'PrtTrapApod
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(673, 241)
        Me.Controls.Add(Me.TrapCod)
        Me.Controls.Add(Me.TrapLekt)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.PerYpo)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.ApodFrm)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Cepon1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtTrapApod"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Τραπεζική Κατάσταση Αποδοχών "
        Me.ApodFrm.ResumeLayout(False)
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents TrapLekt As System.Windows.Forms.Label
    Public WithEvents TrapCod As System.Windows.Forms.TextBox
#End Region
End Class
