<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust3
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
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
	Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents Ecode1 As System.Windows.Forms.TextBox
	Public WithEvents Ecode0 As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Mon As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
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
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cust3))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Epilbut = New System.Windows.Forms.Button
		Me.Ecode2 = New System.Windows.Forms.TextBox
		Me.Ecode1 = New System.Windows.Forms.TextBox
		Me.Ecode0 = New System.Windows.Forms.TextBox
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Mon = New System.Windows.Forms.TextBox
		Me.Etos = New System.Windows.Forms.TextBox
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
		Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Eepon1 = New System.Windows.Forms.Label
		Me.Eepon0 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ApodFrm.SuspendLayout()
		Me.Tools.SuspendLayout()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Epilbut
		'
		Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
		Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Epilbut.Location = New System.Drawing.Point(585, 129)
		Me.Epilbut.Name = "Epilbut"
		Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Epilbut.Size = New System.Drawing.Size(82, 22)
		Me.Epilbut.TabIndex = 15
		Me.Epilbut.Text = "Επιλογή"
		Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
		Me.Epilbut.UseVisualStyleBackColor = False
		'
		'Ecode2
		'
		Me.Ecode2.AcceptsReturn = True
		Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
		Me.Ecode2.Location = New System.Drawing.Point(174, 129)
		Me.Ecode2.MaxLength = 10
		Me.Ecode2.Name = "Ecode2"
		Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode2.Size = New System.Drawing.Size(99, 15)
		Me.Ecode2.TabIndex = 5
		'
		'Ecode1
		'
		Me.Ecode1.AcceptsReturn = True
		Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
		Me.Ecode1.Location = New System.Drawing.Point(174, 108)
		Me.Ecode1.MaxLength = 10
		Me.Ecode1.Name = "Ecode1"
		Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode1.Size = New System.Drawing.Size(99, 15)
		Me.Ecode1.TabIndex = 4
		'
		'Ecode0
		'
		Me.Ecode0.AcceptsReturn = True
		Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
		Me.Ecode0.Location = New System.Drawing.Point(174, 87)
		Me.Ecode0.MaxLength = 10
		Me.Ecode0.Name = "Ecode0"
		Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode0.Size = New System.Drawing.Size(99, 15)
		Me.Ecode0.TabIndex = 3
		'
		'Find2
		'
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(155, 108)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 18
		Me.Find2.TabStop = False
		'
		'Find1
		'
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(155, 87)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = 17
		Me.Find1.TabStop = False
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
		Me.Find0.TabIndex = 16
		Me.Find0.TabStop = False
		'
		'Ccode
		'
		Me.Ccode.AcceptsReturn = True
		Me.Ccode.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.Location = New System.Drawing.Point(174, 45)
		Me.Ccode.MaxLength = 10
		Me.Ccode.Name = "Ccode"
		Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ccode.Size = New System.Drawing.Size(99, 15)
		Me.Ccode.TabIndex = 0
		'
		'Mon
		'
		Me.Mon.AcceptsReturn = True
		Me.Mon.BackColor = System.Drawing.SystemColors.Window
		Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.Location = New System.Drawing.Point(220, 66)
		Me.Mon.MaxLength = 4
		Me.Mon.Name = "Mon"
		Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon.Size = New System.Drawing.Size(20, 15)
		Me.Mon.TabIndex = 2
		Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Etos
		'
		Me.Etos.AcceptsReturn = True
		Me.Etos.BackColor = System.Drawing.SystemColors.Window
		Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Etos.Location = New System.Drawing.Point(174, 66)
		Me.Etos.MaxLength = 4
		Me.Etos.Name = "Etos"
		Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Etos.Size = New System.Drawing.Size(40, 15)
		Me.Etos.TabIndex = 1
		Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.ApodFrm.Location = New System.Drawing.Point(3, 150)
		Me.ApodFrm.Name = "ApodFrm"
		Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
		Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApodFrm.Size = New System.Drawing.Size(561, 85)
		Me.ApodFrm.TabIndex = 15
		Me.ApodFrm.TabStop = False
		Me.ApodFrm.Text = "Ειδος Αποδοχών"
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
		Me.Pperiod0.TabIndex = 6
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
		Me.Pperiod1.Location = New System.Drawing.Point(186, 15)
		Me.Pperiod1.Name = "Pperiod1"
		Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pperiod1.Size = New System.Drawing.Size(178, 18)
		Me.Pperiod1.TabIndex = 7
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
		Me.Pperiod2.TabIndex = 8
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
		Me.Pperiod3.TabIndex = 9
		Me.Pperiod3.Text = "Επίδομα Αδειας"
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
		Me.Pperiod4.TabIndex = 10
		Me.Pperiod4.Text = "Αποζημίωση Αδειας"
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
		Me.Pperiod5.Size = New System.Drawing.Size(184, 18)
		Me.Pperiod5.TabIndex = 11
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
		Me.Pperiod6.TabIndex = 12
		Me.Pperiod6.Text = "Αδεια Ληφθείσα"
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
		Me.Pperiod7.TabIndex = 13
		Me.Pperiod7.Text = "Μη Ληφθείσα Αδεια"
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
		Me.Pperiod8.Size = New System.Drawing.Size(181, 18)
		Me.Pperiod8.TabIndex = 14
		Me.Pperiod8.Text = "Αναδρομικά"
		Me.Pperiod8.UseVisualStyleBackColor = False
		'
		'ImgLst
		'
		Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ImgLst.Images.SetKeyName(0, "")
		Me.ImgLst.Images.SetKeyName(1, "")
		Me.ImgLst.Images.SetKeyName(2, "")
		'
		'Tools
		'
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(670, 25)
		Me.Tools.TabIndex = 27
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
		Me.Button2.ToolTipText = "Αποστολή Email Εργαζομένων"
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
		'Eepon1
		'
		Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
		Me.Eepon1.Location = New System.Drawing.Point(276, 108)
		Me.Eepon1.Name = "Eepon1"
		Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon1.Size = New System.Drawing.Size(393, 18)
		Me.Eepon1.TabIndex = 26
		Me.Eepon1.UseMnemonic = False
		'
		'Eepon0
		'
		Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
		Me.Eepon0.Location = New System.Drawing.Point(276, 87)
		Me.Eepon0.Name = "Eepon0"
		Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon0.Size = New System.Drawing.Size(393, 18)
		Me.Eepon0.TabIndex = 25
		Me.Eepon0.UseMnemonic = False
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 129)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(149, 18)
		Me.Lbl10.TabIndex = 24
		Me.Lbl10.Text = "Μάσκα:"
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 108)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(149, 18)
		Me.Lbl7.TabIndex = 23
		Me.Lbl7.Text = "Εως Εργαζόμενο:"
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 87)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(149, 18)
		Me.Lbl5.TabIndex = 22
		Me.Lbl5.Text = "Από Εργαζόμενο:"
		'
		'Cepon
		'
		Me.Cepon.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.Location = New System.Drawing.Point(276, 45)
		Me.Cepon.Name = "Cepon"
		Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon.Size = New System.Drawing.Size(393, 18)
		Me.Cepon.TabIndex = 21
		Me.Cepon.UseMnemonic = False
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
		Me.Lbl0.TabIndex = 20
		Me.Lbl0.Text = "Από Εταιρεία:"
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 66)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(149, 18)
		Me.Lbl3.TabIndex = 19
		Me.Lbl3.Text = "Χρονικό Διάστημα:"
		'
		'Cust3
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(670, 235)
		Me.Controls.Add(Me.Epilbut)
		Me.Controls.Add(Me.Ecode2)
		Me.Controls.Add(Me.Ecode1)
		Me.Controls.Add(Me.Ecode0)
		Me.Controls.Add(Me.Find2)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.Ccode)
		Me.Controls.Add(Me.Mon)
		Me.Controls.Add(Me.Etos)
		Me.Controls.Add(Me.ApodFrm)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Eepon1)
		Me.Controls.Add(Me.Eepon0)
		Me.Controls.Add(Me.Lbl10)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Cepon)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl3)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = False
		Me.Name = "Cust3"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εκτύπωση Αποδείξεων Πληρωμών"
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ApodFrm.ResumeLayout(False)
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
