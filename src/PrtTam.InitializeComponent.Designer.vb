Partial Class PrtTam
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtTam))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.TamBut = New System.Windows.Forms.Button()
		Me.Epilbut = New System.Windows.Forms.Button()
		Me.ErgBut = New System.Windows.Forms.Button()
		Me.Kad = New System.Windows.Forms.TextBox()
		Me.Find7 = New System.Windows.Forms.PictureBox()
		Me.Find8 = New System.Windows.Forms.PictureBox()
		Me.Ecode0 = New System.Windows.Forms.TextBox()
		Me.Ecode1 = New System.Windows.Forms.TextBox()
		Me.Ecode2 = New System.Windows.Forms.TextBox()
		Me.Prost = New System.Windows.Forms.TextBox()
		Me.PrtErgEisf = New System.Windows.Forms.CheckBox()
		Me.Oikodom = New System.Windows.Forms.CheckBox()
		Me.Plhr = New System.Windows.Forms.ComboBox()
		Me.NewFile = New System.Windows.Forms.CheckBox()
		Me.Mon1 = New System.Windows.Forms.TextBox()
		Me.Eidop = New System.Windows.Forms.TextBox()
		Me.SumYpo = New System.Windows.Forms.CheckBox()
		Me.Find6 = New System.Windows.Forms.PictureBox()
		Me.Find5 = New System.Windows.Forms.PictureBox()
		Me.Tcode0 = New System.Windows.Forms.TextBox()
		Me.Tcode1 = New System.Windows.Forms.TextBox()
		Me.Tcode2 = New System.Windows.Forms.TextBox()
		Me.EidTam = New System.Windows.Forms.TextBox()
		Me.Find4 = New System.Windows.Forms.PictureBox()
		Me.Ycode2 = New System.Windows.Forms.TextBox()
		Me.Ycode1 = New System.Windows.Forms.TextBox()
		Me.Ycode0 = New System.Windows.Forms.TextBox()
		Me.Find3 = New System.Windows.Forms.PictureBox()
		Me.Find2 = New System.Windows.Forms.PictureBox()
		Me.Apod = New System.Windows.Forms.ComboBox()
		Me.Etos = New System.Windows.Forms.TextBox()
		Me.Mon0 = New System.Windows.Forms.TextBox()
		Me.Ccode0 = New System.Windows.Forms.TextBox()
		Me.Find0 = New System.Windows.Forms.PictureBox()
		Me.Ccode1 = New System.Windows.Forms.TextBox()
		Me.Find1 = New System.Windows.Forms.PictureBox()
		Me.Ccode2 = New System.Windows.Forms.TextBox()
		Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
		Me.Tools = New System.Windows.Forms.ToolStrip()
		Me.Button1 = New System.Windows.Forms.ToolStripButton()
		Me.Button2 = New System.Windows.Forms.ToolStripButton()
		Me.Button3 = New System.Windows.Forms.ToolStripButton()
		Me.Lbl18 = New System.Windows.Forms.Label()
		Me.Lbl17 = New System.Windows.Forms.Label()
		Me.Lbl16 = New System.Windows.Forms.Label()
		Me.Lbl15 = New System.Windows.Forms.Label()
		Me.Eepon0 = New System.Windows.Forms.Label()
		Me.Eepon1 = New System.Windows.Forms.Label()
		Me.Lbl14 = New System.Windows.Forms.Label()
		Me.Lbl13 = New System.Windows.Forms.Label()
		Me.Lbl12 = New System.Windows.Forms.Label()
		Me.EidPer = New System.Windows.Forms.Label()
		Me.Lbl11 = New System.Windows.Forms.Label()
		Me.Lbl10 = New System.Windows.Forms.Label()
		Me.Lbl7 = New System.Windows.Forms.Label()
		Me.Tper0 = New System.Windows.Forms.Label()
		Me.Tper1 = New System.Windows.Forms.Label()
		Me.Lbl5 = New System.Windows.Forms.Label()
		Me.Yaddr1 = New System.Windows.Forms.Label()
		Me.Yaddr0 = New System.Windows.Forms.Label()
		Me.Lbl9 = New System.Windows.Forms.Label()
		Me.Lbl8 = New System.Windows.Forms.Label()
		Me.Lbl6 = New System.Windows.Forms.Label()
		Me.Lbl4 = New System.Windows.Forms.Label()
		Me.Lbl3 = New System.Windows.Forms.Label()
		Me.Lbl0 = New System.Windows.Forms.Label()
		Me.Lbl1 = New System.Windows.Forms.Label()
		Me.Lbl2 = New System.Windows.Forms.Label()
		Me.Cepon0 = New System.Windows.Forms.Label()
		Me.Cepon1 = New System.Windows.Forms.Label()
		Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Tcode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Tper = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.PrtEidSkop = New System.Windows.Forms.CheckBox()
		Me.Eidos = New System.Windows.Forms.ComboBox()
		Me.KatEisf = New System.Windows.Forms.CheckBox()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tcode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tper, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TamBut
		'
		Me.TamBut.BackColor = System.Drawing.SystemColors.Control
		Me.TamBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.TamBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TamBut.Location = New System.Drawing.Point(519, 345)
		Me.TamBut.Name = "TamBut"
		Me.TamBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TamBut.Size = New System.Drawing.Size(82, 22)
		Me.TamBut.TabIndex = 26
		Me.TamBut.Text = "Ταμεία"
		Me.ToolTip1.SetToolTip(Me.TamBut, "Επιλογή Ταμείων")
		Me.TamBut.UseVisualStyleBackColor = False
		'
		'Epilbut
		'
		Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
		Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Epilbut.Location = New System.Drawing.Point(603, 345)
		Me.Epilbut.Name = "Epilbut"
		Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Epilbut.Size = New System.Drawing.Size(82, 22)
		Me.Epilbut.TabIndex = 27
		Me.Epilbut.Text = "Επιλογή"
		Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή Εταιρειών")
		Me.Epilbut.UseVisualStyleBackColor = False
		'
		'ErgBut
		'
		Me.ErgBut.BackColor = System.Drawing.SystemColors.Control
		Me.ErgBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ErgBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ErgBut.Location = New System.Drawing.Point(437, 345)
		Me.ErgBut.Name = "ErgBut"
		Me.ErgBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ErgBut.Size = New System.Drawing.Size(82, 22)
		Me.ErgBut.TabIndex = 67
		Me.ErgBut.Text = "Εργ/νοι"
		Me.ToolTip1.SetToolTip(Me.ErgBut, "Επιλογή εργαζομένων")
		Me.ErgBut.UseVisualStyleBackColor = False
		'
		'Kad
		'
		Me.Kad.AcceptsReturn = True
		Me.Kad.BackColor = System.Drawing.SystemColors.Window
		Me.Kad.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Kad.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Kad.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Kad.Location = New System.Drawing.Point(387, 345)
		Me.Kad.MaxLength = 4
		Me.Kad.Name = "Kad"
		Me.Kad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kad.Size = New System.Drawing.Size(40, 15)
		Me.Kad.TabIndex = 25
		Me.Kad.Text = "9980"
		'
		'Find7
		'
		Me.Find7.BackColor = System.Drawing.SystemColors.Control
		Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find7, CType(7, Short))
		Me.Find7.Location = New System.Drawing.Point(155, 303)
		Me.Find7.Name = "Find7"
		Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find7.Size = New System.Drawing.Size(16, 16)
		Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find7.TabIndex = 57
		Me.Find7.TabStop = False
		'
		'Find8
		'
		Me.Find8.BackColor = System.Drawing.SystemColors.Control
		Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find8, CType(8, Short))
		Me.Find8.Location = New System.Drawing.Point(155, 324)
		Me.Find8.Name = "Find8"
		Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find8.Size = New System.Drawing.Size(16, 16)
		Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find8.TabIndex = 56
		Me.Find8.TabStop = False
		'
		'Ecode0
		'
		Me.Ecode0.AcceptsReturn = True
		Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
		Me.Ecode0.Location = New System.Drawing.Point(174, 303)
		Me.Ecode0.MaxLength = 10
		Me.Ecode0.Name = "Ecode0"
		Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode0.Size = New System.Drawing.Size(99, 15)
		Me.Ecode0.TabIndex = 22
		'
		'Ecode1
		'
		Me.Ecode1.AcceptsReturn = True
		Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
		Me.Ecode1.Location = New System.Drawing.Point(174, 324)
		Me.Ecode1.MaxLength = 10
		Me.Ecode1.Name = "Ecode1"
		Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode1.Size = New System.Drawing.Size(99, 15)
		Me.Ecode1.TabIndex = 23
		'
		'Ecode2
		'
		Me.Ecode2.AcceptsReturn = True
		Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
		Me.Ecode2.Location = New System.Drawing.Point(174, 345)
		Me.Ecode2.MaxLength = 10
		Me.Ecode2.Name = "Ecode2"
		Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode2.Size = New System.Drawing.Size(99, 15)
		Me.Ecode2.TabIndex = 24
		'
		'Prost
		'
		Me.Prost.AcceptsReturn = True
		Me.Prost.BackColor = System.Drawing.SystemColors.Window
		Me.Prost.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Prost.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Prost.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Prost.Location = New System.Drawing.Point(606, 238)
		Me.Prost.MaxLength = 7
		Me.Prost.Name = "Prost"
		Me.Prost.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Prost.Size = New System.Drawing.Size(77, 15)
		Me.Prost.TabIndex = 16
		Me.Prost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'PrtErgEisf
		'
		Me.PrtErgEisf.BackColor = System.Drawing.SystemColors.Control
		Me.PrtErgEisf.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtErgEisf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtErgEisf.Location = New System.Drawing.Point(276, 108)
		Me.PrtErgEisf.Name = "PrtErgEisf"
		Me.PrtErgEisf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtErgEisf.Size = New System.Drawing.Size(271, 18)
		Me.PrtErgEisf.TabIndex = 7
		Me.PrtErgEisf.Text = "Εκτύπωση Εργοδοτικών Εισφορών"
		Me.PrtErgEisf.UseVisualStyleBackColor = False
		'
		'Oikodom
		'
		Me.Oikodom.BackColor = System.Drawing.SystemColors.Control
		Me.Oikodom.Cursor = System.Windows.Forms.Cursors.Default
		Me.Oikodom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Oikodom.Location = New System.Drawing.Point(276, 87)
		Me.Oikodom.Name = "Oikodom"
		Me.Oikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Oikodom.Size = New System.Drawing.Size(259, 18)
		Me.Oikodom.TabIndex = 3
		Me.Oikodom.Text = "Εκτύπωση Οικοδόμων"
		Me.Oikodom.UseVisualStyleBackColor = False
		'
		'Plhr
		'
		Me.Plhr.BackColor = System.Drawing.SystemColors.Window
		Me.Plhr.Cursor = System.Windows.Forms.Cursors.Default
		Me.Plhr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Plhr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Plhr.Items.AddRange(New Object() {"ΜΤΡ", "ΕΝΤ", "ΙΝΤ", "ΔΟΥ", "Δ24"})
		Me.Plhr.Location = New System.Drawing.Point(453, 277)
		Me.Plhr.Name = "Plhr"
		Me.Plhr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Plhr.Size = New System.Drawing.Size(81, 24)
		Me.Plhr.TabIndex = 21
		'
		'NewFile
		'
		Me.NewFile.BackColor = System.Drawing.SystemColors.Control
		Me.NewFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.NewFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NewFile.Location = New System.Drawing.Point(542, 261)
		Me.NewFile.Name = "NewFile"
		Me.NewFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NewFile.Size = New System.Drawing.Size(144, 18)
		Me.NewFile.TabIndex = 19
		Me.NewFile.Text = "Νέα Γραμμ/φηση"
		Me.NewFile.UseVisualStyleBackColor = False
		'
		'Mon1
		'
		Me.Mon1.AcceptsReturn = True
		Me.Mon1.BackColor = System.Drawing.SystemColors.Window
		Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
		Me.Mon1.Location = New System.Drawing.Point(246, 108)
		Me.Mon1.MaxLength = 2
		Me.Mon1.Name = "Mon1"
		Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon1.Size = New System.Drawing.Size(20, 15)
		Me.Mon1.TabIndex = 6
		Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Eidop
		'
		Me.Eidop.AcceptsReturn = True
		Me.Eidop.BackColor = System.Drawing.SystemColors.Window
		Me.Eidop.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eidop.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eidop.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eidop.Location = New System.Drawing.Point(455, 259)
		Me.Eidop.MaxLength = 8
		Me.Eidop.Name = "Eidop"
		Me.Eidop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eidop.Size = New System.Drawing.Size(79, 15)
		Me.Eidop.TabIndex = 18
		'
		'SumYpo
		'
		Me.SumYpo.BackColor = System.Drawing.SystemColors.Control
		Me.SumYpo.Cursor = System.Windows.Forms.Cursors.Default
		Me.SumYpo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SumYpo.Location = New System.Drawing.Point(216, 194)
		Me.SumYpo.Name = "SumYpo"
		Me.SumYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SumYpo.Size = New System.Drawing.Size(165, 18)
		Me.SumYpo.TabIndex = 13
		Me.SumYpo.Text = "Σύνολα Υποκ/των"
		Me.SumYpo.UseVisualStyleBackColor = False
		'
		'Find6
		'
		Me.Find6.BackColor = System.Drawing.SystemColors.Control
		Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find6, CType(6, Short))
		Me.Find6.Location = New System.Drawing.Point(155, 281)
		Me.Find6.Name = "Find6"
		Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find6.Size = New System.Drawing.Size(16, 16)
		Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find6.TabIndex = 45
		Me.Find6.TabStop = False
		'
		'Find5
		'
		Me.Find5.BackColor = System.Drawing.SystemColors.Control
		Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find5, CType(5, Short))
		Me.Find5.Location = New System.Drawing.Point(155, 238)
		Me.Find5.Name = "Find5"
		Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find5.Size = New System.Drawing.Size(16, 16)
		Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find5.TabIndex = 44
		Me.Find5.TabStop = False
		'
		'Tcode0
		'
		Me.Tcode0.AcceptsReturn = True
		Me.Tcode0.BackColor = System.Drawing.SystemColors.Window
		Me.Tcode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcode.SetIndex(Me.Tcode0, CType(0, Short))
		Me.Tcode0.Location = New System.Drawing.Point(174, 217)
		Me.Tcode0.MaxLength = 4
		Me.Tcode0.Name = "Tcode0"
		Me.Tcode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcode0.Size = New System.Drawing.Size(40, 15)
		Me.Tcode0.TabIndex = 14
		'
		'Tcode1
		'
		Me.Tcode1.AcceptsReturn = True
		Me.Tcode1.BackColor = System.Drawing.SystemColors.Window
		Me.Tcode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcode.SetIndex(Me.Tcode1, CType(1, Short))
		Me.Tcode1.Location = New System.Drawing.Point(174, 238)
		Me.Tcode1.MaxLength = 4
		Me.Tcode1.Name = "Tcode1"
		Me.Tcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcode1.Size = New System.Drawing.Size(40, 15)
		Me.Tcode1.TabIndex = 15
		'
		'Tcode2
		'
		Me.Tcode2.AcceptsReturn = True
		Me.Tcode2.BackColor = System.Drawing.SystemColors.Window
		Me.Tcode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcode.SetIndex(Me.Tcode2, CType(2, Short))
		Me.Tcode2.Location = New System.Drawing.Point(174, 259)
		Me.Tcode2.MaxLength = 4
		Me.Tcode2.Name = "Tcode2"
		Me.Tcode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcode2.Size = New System.Drawing.Size(40, 15)
		Me.Tcode2.TabIndex = 17
		'
		'EidTam
		'
		Me.EidTam.AcceptsReturn = True
		Me.EidTam.BackColor = System.Drawing.SystemColors.Window
		Me.EidTam.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EidTam.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EidTam.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EidTam.Location = New System.Drawing.Point(174, 281)
		Me.EidTam.MaxLength = 4
		Me.EidTam.Name = "EidTam"
		Me.EidTam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidTam.Size = New System.Drawing.Size(40, 15)
		Me.EidTam.TabIndex = 20
		'
		'Find4
		'
		Me.Find4.BackColor = System.Drawing.SystemColors.Control
		Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find4, CType(4, Short))
		Me.Find4.Location = New System.Drawing.Point(155, 217)
		Me.Find4.Name = "Find4"
		Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find4.Size = New System.Drawing.Size(16, 16)
		Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find4.TabIndex = 42
		Me.Find4.TabStop = False
		'
		'Ycode2
		'
		Me.Ycode2.AcceptsReturn = True
		Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
		Me.Ycode2.Location = New System.Drawing.Point(174, 196)
		Me.Ycode2.MaxLength = 4
		Me.Ycode2.Name = "Ycode2"
		Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode2.Size = New System.Drawing.Size(40, 15)
		Me.Ycode2.TabIndex = 12
		'
		'Ycode1
		'
		Me.Ycode1.AcceptsReturn = True
		Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
		Me.Ycode1.Location = New System.Drawing.Point(174, 175)
		Me.Ycode1.MaxLength = 4
		Me.Ycode1.Name = "Ycode1"
		Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode1.Size = New System.Drawing.Size(40, 15)
		Me.Ycode1.TabIndex = 11
		'
		'Ycode0
		'
		Me.Ycode0.AcceptsReturn = True
		Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
		Me.Ycode0.Location = New System.Drawing.Point(174, 154)
		Me.Ycode0.MaxLength = 4
		Me.Ycode0.Name = "Ycode0"
		Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode0.Size = New System.Drawing.Size(40, 15)
		Me.Ycode0.TabIndex = 10
		'
		'Find3
		'
		Me.Find3.BackColor = System.Drawing.SystemColors.Control
		Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find3, CType(3, Short))
		Me.Find3.Location = New System.Drawing.Point(155, 175)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = 36
		Me.Find3.TabStop = False
		'
		'Find2
		'
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(155, 155)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 35
		Me.Find2.TabStop = False
		'
		'Apod
		'
		Me.Apod.BackColor = System.Drawing.SystemColors.Window
		Me.Apod.Cursor = System.Windows.Forms.Cursors.Default
		Me.Apod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Apod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apod.Items.AddRange(New Object() {"Τακτικές", "Δώρο Πάσχα", "Δώρο Χριστουγέννων", "Επίδομα Αδείας", "Αποζημίωση Αδείας", "Αποζημίωση Απόλυσης", "Άδεια Ληφθείσα", "Μη Ληφθείσα Άδεια", "Αναδρομικά", "Όλες"})
		Me.Apod.Location = New System.Drawing.Point(174, 128)
		Me.Apod.Name = "Apod"
		Me.Apod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apod.Size = New System.Drawing.Size(192, 24)
		Me.Apod.TabIndex = 8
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
		'Mon0
		'
		Me.Mon0.AcceptsReturn = True
		Me.Mon0.BackColor = System.Drawing.SystemColors.Window
		Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
		Me.Mon0.Location = New System.Drawing.Point(220, 108)
		Me.Mon0.MaxLength = 2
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
		Me.Find0.TabIndex = 26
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
		Me.Find1.TabIndex = 25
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
		Me.Tools.Size = New System.Drawing.Size(687, 25)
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
		'Lbl18
		'
		Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
		Me.Lbl18.Location = New System.Drawing.Point(276, 345)
		Me.Lbl18.Name = "Lbl18"
		Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl18.Size = New System.Drawing.Size(105, 18)
		Me.Lbl18.TabIndex = 64
		Me.Lbl18.Text = "ΚΑΔ ΕΔΟΕΑΠ:"
		'
		'Lbl17
		'
		Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
		Me.Lbl17.Location = New System.Drawing.Point(3, 303)
		Me.Lbl17.Name = "Lbl17"
		Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl17.Size = New System.Drawing.Size(149, 18)
		Me.Lbl17.TabIndex = 62
		Me.Lbl17.Text = "Από Εργαζόμενο:"
		'
		'Lbl16
		'
		Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
		Me.Lbl16.Location = New System.Drawing.Point(3, 324)
		Me.Lbl16.Name = "Lbl16"
		Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl16.Size = New System.Drawing.Size(149, 18)
		Me.Lbl16.TabIndex = 61
		Me.Lbl16.Text = "Έως Εργαζόμενο:"
		'
		'Lbl15
		'
		Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
		Me.Lbl15.Location = New System.Drawing.Point(3, 345)
		Me.Lbl15.Name = "Lbl15"
		Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl15.Size = New System.Drawing.Size(149, 18)
		Me.Lbl15.TabIndex = 60
		Me.Lbl15.Text = "Μάσκα:"
		'
		'Eepon0
		'
		Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
		Me.Eepon0.Location = New System.Drawing.Point(276, 303)
		Me.Eepon0.Name = "Eepon0"
		Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon0.Size = New System.Drawing.Size(393, 18)
		Me.Eepon0.TabIndex = 59
		Me.Eepon0.UseMnemonic = False
		'
		'Eepon1
		'
		Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
		Me.Eepon1.Location = New System.Drawing.Point(276, 324)
		Me.Eepon1.Name = "Eepon1"
		Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon1.Size = New System.Drawing.Size(393, 18)
		Me.Eepon1.TabIndex = 58
		Me.Eepon1.UseMnemonic = False
		'
		'Lbl14
		'
		Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
		Me.Lbl14.Location = New System.Drawing.Point(519, 238)
		Me.Lbl14.Name = "Lbl14"
		Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl14.Size = New System.Drawing.Size(83, 18)
		Me.Lbl14.TabIndex = 55
		Me.Lbl14.Text = "Πρόστ.%:"
		'
		'Lbl13
		'
		Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
		Me.Lbl13.Location = New System.Drawing.Point(325, 280)
		Me.Lbl13.Name = "Lbl13"
		Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl13.Size = New System.Drawing.Size(126, 18)
		Me.Lbl13.TabIndex = 54
		Me.Lbl13.Text = "Πληρωμή Ενσ.:"
		'
		'Lbl12
		'
		Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
		Me.Lbl12.Location = New System.Drawing.Point(325, 259)
		Me.Lbl12.Name = "Lbl12"
		Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl12.Size = New System.Drawing.Size(126, 18)
		Me.Lbl12.TabIndex = 52
		Me.Lbl12.Text = "Αρ.Ειδοπ/ριου:"
		'
		'EidPer
		'
		Me.EidPer.BackColor = System.Drawing.SystemColors.Window
		Me.EidPer.Cursor = System.Windows.Forms.Cursors.Default
		Me.EidPer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EidPer.Location = New System.Drawing.Point(217, 281)
		Me.EidPer.Name = "EidPer"
		Me.EidPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidPer.Size = New System.Drawing.Size(99, 18)
		Me.EidPer.TabIndex = 51
		'
		'Lbl11
		'
		Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
		Me.Lbl11.Location = New System.Drawing.Point(3, 217)
		Me.Lbl11.Name = "Lbl11"
		Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl11.Size = New System.Drawing.Size(149, 18)
		Me.Lbl11.TabIndex = 50
		Me.Lbl11.Text = "Από Ταμείο:"
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 238)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(149, 18)
		Me.Lbl10.TabIndex = 49
		Me.Lbl10.Text = "Έως Ταμείο:"
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 259)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(149, 18)
		Me.Lbl7.TabIndex = 48
		Me.Lbl7.Text = "Μάσκα:"
		'
		'Tper0
		'
		Me.Tper0.BackColor = System.Drawing.SystemColors.Window
		Me.Tper0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tper.SetIndex(Me.Tper0, CType(0, Short))
		Me.Tper0.Location = New System.Drawing.Point(217, 217)
		Me.Tper0.Name = "Tper0"
		Me.Tper0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper0.Size = New System.Drawing.Size(296, 18)
		Me.Tper0.TabIndex = 47
		Me.Tper0.UseMnemonic = False
		'
		'Tper1
		'
		Me.Tper1.BackColor = System.Drawing.SystemColors.Window
		Me.Tper1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tper.SetIndex(Me.Tper1, CType(1, Short))
		Me.Tper1.Location = New System.Drawing.Point(217, 238)
		Me.Tper1.Name = "Tper1"
		Me.Tper1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper1.Size = New System.Drawing.Size(296, 18)
		Me.Tper1.TabIndex = 46
		Me.Tper1.UseMnemonic = False
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 281)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(149, 18)
		Me.Lbl5.TabIndex = 43
		Me.Lbl5.Text = "Είδος Ταμείου:   *"
		'
		'Yaddr1
		'
		Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
		Me.Yaddr1.Location = New System.Drawing.Point(217, 175)
		Me.Yaddr1.Name = "Yaddr1"
		Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr1.TabIndex = 41
		Me.Yaddr1.UseMnemonic = False
		'
		'Yaddr0
		'
		Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
		Me.Yaddr0.Location = New System.Drawing.Point(216, 154)
		Me.Yaddr0.Name = "Yaddr0"
		Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr0.TabIndex = 40
		Me.Yaddr0.UseMnemonic = False
		'
		'Lbl9
		'
		Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
		Me.Lbl9.Location = New System.Drawing.Point(3, 196)
		Me.Lbl9.Name = "Lbl9"
		Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl9.Size = New System.Drawing.Size(149, 18)
		Me.Lbl9.TabIndex = 39
		Me.Lbl9.Text = "Μάσκα:"
		'
		'Lbl8
		'
		Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
		Me.Lbl8.Location = New System.Drawing.Point(3, 175)
		Me.Lbl8.Name = "Lbl8"
		Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl8.Size = New System.Drawing.Size(149, 18)
		Me.Lbl8.TabIndex = 38
		Me.Lbl8.Text = "Έως Υποκατάστημα:"
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 154)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(149, 18)
		Me.Lbl6.TabIndex = 37
		Me.Lbl6.Text = "Από Υποκατάστημα:"
		'
		'Lbl4
		'
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
		Me.Lbl4.Location = New System.Drawing.Point(3, 131)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(149, 18)
		Me.Lbl4.TabIndex = 34
		Me.Lbl4.Text = "Είδος Αποδοχών:"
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
		Me.Lbl3.TabIndex = 33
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
		Me.Lbl0.TabIndex = 32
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
		Me.Lbl1.TabIndex = 31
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
		Me.Lbl2.TabIndex = 30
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
		Me.Cepon0.TabIndex = 29
		Me.Cepon0.UseMnemonic = False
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
		Me.Cepon1.TabIndex = 28
		Me.Cepon1.UseMnemonic = False
		'
		'PrtEidSkop
		'
		Me.PrtEidSkop.BackColor = System.Drawing.SystemColors.Control
		Me.PrtEidSkop.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtEidSkop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtEidSkop.Location = New System.Drawing.Point(387, 131)
		Me.PrtEidSkop.Name = "PrtEidSkop"
		Me.PrtEidSkop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtEidSkop.Size = New System.Drawing.Size(200, 18)
		Me.PrtEidSkop.TabIndex = 9
		Me.PrtEidSkop.Text = "Κιν. Ειδικού Σκοπού"
		Me.PrtEidSkop.UseVisualStyleBackColor = False
		'
		'Eidos
		'
		Me.Eidos.BackColor = System.Drawing.SystemColors.Window
		Me.Eidos.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Eidos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eidos.Items.AddRange(New Object() {"Κανονική", "Συμπληρωματική"})
		Me.Eidos.Location = New System.Drawing.Point(519, 212)
		Me.Eidos.Name = "Eidos"
		Me.Eidos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eidos.Size = New System.Drawing.Size(167, 24)
		Me.Eidos.TabIndex = 65
		'
		'KatEisf
		'
		Me.KatEisf.BackColor = System.Drawing.SystemColors.Control
		Me.KatEisf.Cursor = System.Windows.Forms.Cursors.Default
		Me.KatEisf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KatEisf.Location = New System.Drawing.Point(387, 194)
		Me.KatEisf.Name = "KatEisf"
		Me.KatEisf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KatEisf.Size = New System.Drawing.Size(216, 18)
		Me.KatEisf.TabIndex = 66
		Me.KatEisf.Text = "Καταβληθείσες Εισφορές"
		Me.KatEisf.UseVisualStyleBackColor = False
		'
		'PrtTam
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(687, 367)
		Me.Controls.Add(Me.ErgBut)
		Me.Controls.Add(Me.KatEisf)
		Me.Controls.Add(Me.Eidos)
		Me.Controls.Add(Me.PrtEidSkop)
		Me.Controls.Add(Me.Kad)
		Me.Controls.Add(Me.TamBut)
		Me.Controls.Add(Me.Find7)
		Me.Controls.Add(Me.Find8)
		Me.Controls.Add(Me.Ecode0)
		Me.Controls.Add(Me.Ecode1)
		Me.Controls.Add(Me.Ecode2)
		Me.Controls.Add(Me.Prost)
		Me.Controls.Add(Me.PrtErgEisf)
		Me.Controls.Add(Me.Oikodom)
		Me.Controls.Add(Me.Plhr)
		Me.Controls.Add(Me.NewFile)
		Me.Controls.Add(Me.Mon1)
		Me.Controls.Add(Me.Epilbut)
		Me.Controls.Add(Me.Eidop)
		Me.Controls.Add(Me.SumYpo)
		Me.Controls.Add(Me.Find6)
		Me.Controls.Add(Me.Find5)
		Me.Controls.Add(Me.Tcode0)
		Me.Controls.Add(Me.Tcode1)
		Me.Controls.Add(Me.Tcode2)
		Me.Controls.Add(Me.EidTam)
		Me.Controls.Add(Me.Find4)
		Me.Controls.Add(Me.Ycode2)
		Me.Controls.Add(Me.Ycode1)
		Me.Controls.Add(Me.Ycode0)
		Me.Controls.Add(Me.Find3)
		Me.Controls.Add(Me.Find2)
		Me.Controls.Add(Me.Apod)
		Me.Controls.Add(Me.Etos)
		Me.Controls.Add(Me.Mon0)
		Me.Controls.Add(Me.Ccode0)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.Ccode1)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Ccode2)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Lbl18)
		Me.Controls.Add(Me.Lbl17)
		Me.Controls.Add(Me.Lbl16)
		Me.Controls.Add(Me.Lbl15)
		Me.Controls.Add(Me.Eepon0)
		Me.Controls.Add(Me.Eepon1)
		Me.Controls.Add(Me.Lbl14)
		Me.Controls.Add(Me.Lbl13)
		Me.Controls.Add(Me.Lbl12)
		Me.Controls.Add(Me.EidPer)
		Me.Controls.Add(Me.Lbl11)
		Me.Controls.Add(Me.Lbl10)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Tper0)
		Me.Controls.Add(Me.Tper1)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Yaddr1)
		Me.Controls.Add(Me.Yaddr0)
		Me.Controls.Add(Me.Lbl9)
		Me.Controls.Add(Me.Lbl8)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl4)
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
		Me.Name = "PrtTam"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Κατάσταση Ασφάλισης"
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
