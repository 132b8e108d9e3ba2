Partial Class PrtReport
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtReport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.EpilBut = New System.Windows.Forms.Button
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
		Me.Synola = New System.Windows.Forms.CheckBox
		Me.PrtRest = New System.Windows.Forms.CheckBox
		Me.PerYpo = New System.Windows.Forms.CheckBox
		Me.PerKk = New System.Windows.Forms.CheckBox
		Me.ChngPg = New System.Windows.Forms.CheckBox
		Me.Ycode2 = New System.Windows.Forms.TextBox
		Me.Ycode1 = New System.Windows.Forms.TextBox
		Me.Ycode0 = New System.Windows.Forms.TextBox
		Me.Find3 = New System.Windows.Forms.PictureBox
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Etos = New System.Windows.Forms.TextBox
		Me.Mon0 = New System.Windows.Forms.TextBox
		Me.Ccode0 = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Ccode1 = New System.Windows.Forms.TextBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Ccode2 = New System.Windows.Forms.TextBox
		Me.Find4 = New System.Windows.Forms.PictureBox
		Me.Find5 = New System.Windows.Forms.PictureBox
		Me.Ecode0 = New System.Windows.Forms.TextBox
		Me.Ecode1 = New System.Windows.Forms.TextBox
		Me.Ecode2 = New System.Windows.Forms.TextBox
		Me.Mon1 = New System.Windows.Forms.TextBox
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Yaddr1 = New System.Windows.Forms.Label
		Me.Yaddr0 = New System.Windows.Forms.Label
		Me.Lbl9 = New System.Windows.Forms.Label
		Me.Lbl8 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Cepon0 = New System.Windows.Forms.Label
		Me.Cepon1 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Eepon0 = New System.Windows.Forms.Label
		Me.Eepon1 = New System.Windows.Forms.Label
		Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.OikEpil = New System.Windows.Forms.CheckBox
		Me.ApodFrm.SuspendLayout()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'EpilBut
		'
		Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
		Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EpilBut.Location = New System.Drawing.Point(590, 234)
		Me.EpilBut.Name = "EpilBut"
		Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EpilBut.Size = New System.Drawing.Size(82, 22)
		Me.EpilBut.TabIndex = 26
		Me.EpilBut.Text = "Επιλογή"
		Me.ToolTip1.SetToolTip(Me.EpilBut, "Επιλογή εργαζομένων")
		Me.EpilBut.UseVisualStyleBackColor = False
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
		Me.ApodFrm.Location = New System.Drawing.Point(3, 276)
		Me.ApodFrm.Name = "ApodFrm"
		Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
		Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApodFrm.Size = New System.Drawing.Size(564, 85)
		Me.ApodFrm.TabIndex = 50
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
		Me.Pperiod0.TabIndex = 18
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
		Me.Pperiod1.TabIndex = 19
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
		Me.Pperiod2.TabIndex = 20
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
		Me.Pperiod3.TabIndex = 21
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
		Me.Pperiod4.TabIndex = 22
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
		Me.Pperiod5.Size = New System.Drawing.Size(184, 18)
		Me.Pperiod5.TabIndex = 23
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
		Me.Pperiod6.TabIndex = 24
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
		Me.Pperiod7.TabIndex = 25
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
		Me.Pperiod8.TabIndex = 26
		Me.Pperiod8.Text = "Αναδρομικά"
		Me.Pperiod8.UseVisualStyleBackColor = False
		'
		'Synola
		'
		Me.Synola.BackColor = System.Drawing.SystemColors.Control
		Me.Synola.Cursor = System.Windows.Forms.Cursors.Default
		Me.Synola.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Synola.Location = New System.Drawing.Point(3, 255)
		Me.Synola.Name = "Synola"
		Me.Synola.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Synola.Size = New System.Drawing.Size(181, 18)
		Me.Synola.TabIndex = 16
		Me.Synola.Text = "Μόνο Σύνολα"
		Me.Synola.UseVisualStyleBackColor = False
		'
		'PrtRest
		'
		Me.PrtRest.BackColor = System.Drawing.SystemColors.Control
		Me.PrtRest.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtRest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtRest.Location = New System.Drawing.Point(276, 171)
		Me.PrtRest.Name = "PrtRest"
		Me.PrtRest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtRest.Size = New System.Drawing.Size(236, 18)
		Me.PrtRest.TabIndex = 11
		Me.PrtRest.Text = "Εκτύπωση Λοιπών Αμοιβών"
		Me.PrtRest.UseVisualStyleBackColor = False
		'
		'PerYpo
		'
		Me.PerYpo.BackColor = System.Drawing.SystemColors.Control
		Me.PerYpo.Cursor = System.Windows.Forms.Cursors.Default
		Me.PerYpo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PerYpo.Location = New System.Drawing.Point(276, 108)
		Me.PerYpo.Name = "PerYpo"
		Me.PerYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PerYpo.Size = New System.Drawing.Size(236, 18)
		Me.PerYpo.TabIndex = 7
		Me.PerYpo.Text = "Εκτύπωση / Υποκατάστημα"
		Me.PerYpo.UseVisualStyleBackColor = False
		'
		'PerKk
		'
		Me.PerKk.BackColor = System.Drawing.SystemColors.Control
		Me.PerKk.Cursor = System.Windows.Forms.Cursors.Default
		Me.PerKk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PerKk.Location = New System.Drawing.Point(276, 87)
		Me.PerKk.Name = "PerKk"
		Me.PerKk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PerKk.Size = New System.Drawing.Size(236, 18)
		Me.PerKk.TabIndex = 3
		Me.PerKk.Text = "Εκτύπωση / Κέντρο Κόστους"
		Me.PerKk.UseVisualStyleBackColor = False
		'
		'ChngPg
		'
		Me.ChngPg.BackColor = System.Drawing.SystemColors.Control
		Me.ChngPg.Cursor = System.Windows.Forms.Cursors.Default
		Me.ChngPg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ChngPg.Location = New System.Drawing.Point(279, 234)
		Me.ChngPg.Name = "ChngPg"
		Me.ChngPg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ChngPg.Size = New System.Drawing.Size(233, 18)
		Me.ChngPg.TabIndex = 15
		Me.ChngPg.Text = "Αλλαγή Σελίδας/Εταιρεία"
		Me.ChngPg.UseVisualStyleBackColor = False
		'
		'Ycode2
		'
		Me.Ycode2.AcceptsReturn = True
		Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
		Me.Ycode2.Location = New System.Drawing.Point(174, 171)
		Me.Ycode2.MaxLength = 4
		Me.Ycode2.Name = "Ycode2"
		Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode2.Size = New System.Drawing.Size(40, 15)
		Me.Ycode2.TabIndex = 10
		'
		'Ycode1
		'
		Me.Ycode1.AcceptsReturn = True
		Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
		Me.Ycode1.Location = New System.Drawing.Point(174, 150)
		Me.Ycode1.MaxLength = 4
		Me.Ycode1.Name = "Ycode1"
		Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode1.Size = New System.Drawing.Size(40, 15)
		Me.Ycode1.TabIndex = 9
		'
		'Ycode0
		'
		Me.Ycode0.AcceptsReturn = True
		Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
		Me.Ycode0.Location = New System.Drawing.Point(174, 129)
		Me.Ycode0.MaxLength = 4
		Me.Ycode0.Name = "Ycode0"
		Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode0.Size = New System.Drawing.Size(40, 15)
		Me.Ycode0.TabIndex = 8
		'
		'Find3
		'
		Me.Find3.BackColor = System.Drawing.SystemColors.Control
		Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find3, CType(3, Short))
		Me.Find3.Location = New System.Drawing.Point(155, 150)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = 30
		Me.Find3.TabStop = False
		'
		'Find2
		'
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(155, 129)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 29
		Me.Find2.TabStop = False
		'
		'Etos
		'
		Me.Etos.AcceptsReturn = True
		Me.Etos.BackColor = System.Drawing.SystemColors.Window
		Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Etos.Enabled = False
		Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Etos.Location = New System.Drawing.Point(174, 108)
		Me.Etos.MaxLength = 4
		Me.Etos.Name = "Etos"
		Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Etos.Size = New System.Drawing.Size(40, 15)
		Me.Etos.TabIndex = 4
		Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Mon0
		'
		Me.Mon0.AcceptsReturn = True
		Me.Mon0.BackColor = System.Drawing.SystemColors.Window
		Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon0.Enabled = False
		Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
		Me.Mon0.Location = New System.Drawing.Point(220, 108)
		Me.Mon0.MaxLength = 4
		Me.Mon0.Name = "Mon0"
		Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon0.Size = New System.Drawing.Size(20, 15)
		Me.Mon0.TabIndex = 5
		Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.Find0.TabIndex = 28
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
		Me.Find1.TabIndex = 27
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
		'Find4
		'
		Me.Find4.BackColor = System.Drawing.SystemColors.Control
		Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find4, CType(4, Short))
		Me.Find4.Location = New System.Drawing.Point(155, 192)
		Me.Find4.Name = "Find4"
		Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find4.Size = New System.Drawing.Size(16, 16)
		Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find4.TabIndex = 26
		Me.Find4.TabStop = False
		'
		'Find5
		'
		Me.Find5.BackColor = System.Drawing.SystemColors.Control
		Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find5, CType(5, Short))
		Me.Find5.Location = New System.Drawing.Point(155, 213)
		Me.Find5.Name = "Find5"
		Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find5.Size = New System.Drawing.Size(16, 16)
		Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find5.TabIndex = 25
		Me.Find5.TabStop = False
		'
		'Ecode0
		'
		Me.Ecode0.AcceptsReturn = True
		Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
		Me.Ecode0.Location = New System.Drawing.Point(174, 192)
		Me.Ecode0.MaxLength = 10
		Me.Ecode0.Name = "Ecode0"
		Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode0.Size = New System.Drawing.Size(99, 15)
		Me.Ecode0.TabIndex = 12
		'
		'Ecode1
		'
		Me.Ecode1.AcceptsReturn = True
		Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
		Me.Ecode1.Location = New System.Drawing.Point(174, 213)
		Me.Ecode1.MaxLength = 10
		Me.Ecode1.Name = "Ecode1"
		Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode1.Size = New System.Drawing.Size(99, 15)
		Me.Ecode1.TabIndex = 13
		'
		'Ecode2
		'
		Me.Ecode2.AcceptsReturn = True
		Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
		Me.Ecode2.Location = New System.Drawing.Point(174, 234)
		Me.Ecode2.MaxLength = 10
		Me.Ecode2.Name = "Ecode2"
		Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode2.Size = New System.Drawing.Size(99, 15)
		Me.Ecode2.TabIndex = 14
		'
		'Mon1
		'
		Me.Mon1.AcceptsReturn = True
		Me.Mon1.BackColor = System.Drawing.SystemColors.Window
		Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon1.Enabled = False
		Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
		Me.Mon1.Location = New System.Drawing.Point(246, 108)
		Me.Mon1.MaxLength = 4
		Me.Mon1.Name = "Mon1"
		Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon1.Size = New System.Drawing.Size(20, 15)
		Me.Mon1.TabIndex = 6
		Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.Tools.Size = New System.Drawing.Size(675, 25)
		Me.Tools.TabIndex = 47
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
		Me.Lbl3.TabIndex = 46
		Me.Lbl3.Text = "Χρονικό Διάστημα:"
		'
		'Yaddr1
		'
		Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
		Me.Yaddr1.Location = New System.Drawing.Point(220, 150)
		Me.Yaddr1.Name = "Yaddr1"
		Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr1.TabIndex = 45
		Me.Yaddr1.UseMnemonic = False
		'
		'Yaddr0
		'
		Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
		Me.Yaddr0.Location = New System.Drawing.Point(220, 129)
		Me.Yaddr0.Name = "Yaddr0"
		Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr0.TabIndex = 44
		Me.Yaddr0.UseMnemonic = False
		'
		'Lbl9
		'
		Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
		Me.Lbl9.Location = New System.Drawing.Point(3, 171)
		Me.Lbl9.Name = "Lbl9"
		Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl9.Size = New System.Drawing.Size(149, 18)
		Me.Lbl9.TabIndex = 43
		Me.Lbl9.Text = "Μάσκα:"
		'
		'Lbl8
		'
		Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
		Me.Lbl8.Location = New System.Drawing.Point(3, 150)
		Me.Lbl8.Name = "Lbl8"
		Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl8.Size = New System.Drawing.Size(149, 18)
		Me.Lbl8.TabIndex = 42
		Me.Lbl8.Text = "Έως Υποκατάστημα:"
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 129)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(149, 18)
		Me.Lbl6.TabIndex = 41
		Me.Lbl6.Text = "Από Υποκατάστημα:"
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
		Me.Lbl0.TabIndex = 40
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
		Me.Lbl1.TabIndex = 39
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
		Me.Lbl2.TabIndex = 38
		Me.Lbl2.Text = "Μάσκα:"
		'
		'Cepon0
		'
		Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
		Me.Cepon0.Location = New System.Drawing.Point(279, 45)
		Me.Cepon0.Name = "Cepon0"
		Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon0.Size = New System.Drawing.Size(393, 18)
		Me.Cepon0.TabIndex = 37
		Me.Cepon0.UseMnemonic = False
		'
		'Cepon1
		'
		Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
		Me.Cepon1.Location = New System.Drawing.Point(279, 66)
		Me.Cepon1.Name = "Cepon1"
		Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon1.Size = New System.Drawing.Size(393, 18)
		Me.Cepon1.TabIndex = 36
		Me.Cepon1.UseMnemonic = False
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 192)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(149, 18)
		Me.Lbl5.TabIndex = 35
		Me.Lbl5.Text = "Από Εργαζόμενο:"
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 213)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(149, 18)
		Me.Lbl7.TabIndex = 34
		Me.Lbl7.Text = "Έως Εργαζόμενο:"
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 234)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(149, 18)
		Me.Lbl10.TabIndex = 33
		Me.Lbl10.Text = "Μάσκα:"
		'
		'Eepon0
		'
		Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
		Me.Eepon0.Location = New System.Drawing.Point(279, 192)
		Me.Eepon0.Name = "Eepon0"
		Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon0.Size = New System.Drawing.Size(393, 18)
		Me.Eepon0.TabIndex = 32
		Me.Eepon0.UseMnemonic = False
		'
		'Eepon1
		'
		Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
		Me.Eepon1.Location = New System.Drawing.Point(279, 213)
		Me.Eepon1.Name = "Eepon1"
		Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon1.Size = New System.Drawing.Size(393, 18)
		Me.Eepon1.TabIndex = 31
		Me.Eepon1.UseMnemonic = False
		'
		'OikEpil
		'
		Me.OikEpil.BackColor = System.Drawing.SystemColors.Control
		Me.OikEpil.Cursor = System.Windows.Forms.Cursors.Default
		Me.OikEpil.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OikEpil.Location = New System.Drawing.Point(279, 255)
		Me.OikEpil.Name = "OikEpil"
		Me.OikEpil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OikEpil.Size = New System.Drawing.Size(233, 18)
		Me.OikEpil.TabIndex = 17
		Me.OikEpil.Text = "Λοιποί Εργαζόμενοι"
		Me.OikEpil.UseVisualStyleBackColor = False
		'
		'PrtReport
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(675, 361)
		Me.Controls.Add(Me.OikEpil)
		Me.Controls.Add(Me.ApodFrm)
		Me.Controls.Add(Me.Synola)
		Me.Controls.Add(Me.PrtRest)
		Me.Controls.Add(Me.EpilBut)
		Me.Controls.Add(Me.PerYpo)
		Me.Controls.Add(Me.PerKk)
		Me.Controls.Add(Me.ChngPg)
		Me.Controls.Add(Me.Ycode2)
		Me.Controls.Add(Me.Ycode1)
		Me.Controls.Add(Me.Ycode0)
		Me.Controls.Add(Me.Find3)
		Me.Controls.Add(Me.Find2)
		Me.Controls.Add(Me.Etos)
		Me.Controls.Add(Me.Mon0)
		Me.Controls.Add(Me.Ccode0)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.Ccode1)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Ccode2)
		Me.Controls.Add(Me.Find4)
		Me.Controls.Add(Me.Find5)
		Me.Controls.Add(Me.Ecode0)
		Me.Controls.Add(Me.Ecode1)
		Me.Controls.Add(Me.Ecode2)
		Me.Controls.Add(Me.Mon1)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Yaddr1)
		Me.Controls.Add(Me.Yaddr0)
		Me.Controls.Add(Me.Lbl9)
		Me.Controls.Add(Me.Lbl8)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Cepon0)
		Me.Controls.Add(Me.Cepon1)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Lbl10)
		Me.Controls.Add(Me.Eepon0)
		Me.Controls.Add(Me.Eepon1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "PrtReport"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εκτύπωση Report"
		Me.ApodFrm.ResumeLayout(False)
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
