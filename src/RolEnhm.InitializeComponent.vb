' Lays out the payroll-update form and handles two of its events. The selection button reads the
' chosen company's employees that have an ErgDates row with Dapol blank or not before the Sdate
' month. It joins them into a list for Lbscroll, which is shown centred in the main window.
' RstRslt is the form-level recordset the payroll methods also use, so it is opened and closed
' within the one call. Entering the third code box selects its text.
Imports ADODB
Partial Public Class RolEnhm
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RolEnhm))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Epilbut = New System.Windows.Forms.Button
		Me.HlpImg = New System.Windows.Forms.PictureBox
		Me.XrApok = New System.Windows.Forms.TextBox
		Me.TropOld = New System.Windows.Forms.CheckBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Ecode0 = New System.Windows.Forms.TextBox
		Me.Ecode1 = New System.Windows.Forms.TextBox
		Me.Ecode2 = New System.Windows.Forms.TextBox
		Me.Mon = New System.Windows.Forms.TextBox
		Me.Etos = New System.Windows.Forms.TextBox
		Me.Progbar = New System.Windows.Forms.ProgressBar
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Eepon0 = New System.Windows.Forms.Label
		Me.Eepon1 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.YekaFl = New System.Windows.Forms.CheckBox
		Me.YekaBut = New System.Windows.Forms.Button
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(565, 147)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 8
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(651, 143)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 13
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'XrApok
        '
        Me.XrApok.AcceptsReturn = True
        Me.XrApok.BackColor = System.Drawing.SystemColors.Window
        Me.XrApok.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XrApok.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XrApok.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XrApok.Location = New System.Drawing.Point(179, 150)
        Me.XrApok.MaxLength = 2
        Me.XrApok.Name = "XrApok"
        Me.XrApok.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XrApok.Size = New System.Drawing.Size(20, 15)
        Me.XrApok.TabIndex = 7
        Me.XrApok.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TropOld
        '
        Me.TropOld.BackColor = System.Drawing.SystemColors.Control
        Me.TropOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.TropOld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TropOld.Location = New System.Drawing.Point(281, 66)
        Me.TropOld.Name = "TropOld"
        Me.TropOld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TropOld.Size = New System.Drawing.Size(311, 18)
        Me.TropOld.TabIndex = 3
        Me.TropOld.Text = "Τροποποίηση καταχωρημένων εγγραφών"
        Me.TropOld.UseVisualStyleBackColor = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(179, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(160, 87)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 12
        Me.Find0.TabStop = False
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(160, 108)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 11
        Me.Find1.TabStop = False
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(179, 87)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 4
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(179, 108)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 5
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(179, 129)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 6
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(225, 66)
        Me.Mon.MaxLength = 2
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
        Me.Etos.Location = New System.Drawing.Point(179, 66)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 1
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Progbar
        '
        Me.Progbar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Progbar.Location = New System.Drawing.Point(0, 170)
        Me.Progbar.Name = "Progbar"
        Me.Progbar.Size = New System.Drawing.Size(677, 20)
        Me.Progbar.TabIndex = 8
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
        Me.Tools.Size = New System.Drawing.Size(677, 43)
        Me.Tools.TabIndex = 9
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
        Me.Button1.ToolTipText = "Υπολογισμός"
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
        Me.Button2.ToolTipText = "Εκτύπωση"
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
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 150)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(153, 18)
        Me.Lbl2.TabIndex = 21
        Me.Lbl2.Text = "Χρόνος απόκλισης:"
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
        Me.Lbl0.Size = New System.Drawing.Size(153, 18)
        Me.Lbl0.TabIndex = 20
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(281, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 19
        Me.Cepon.UseMnemonic = False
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
        Me.Lbl5.Size = New System.Drawing.Size(153, 18)
        Me.Lbl5.TabIndex = 18
        Me.Lbl5.Text = "Από Εργαζόμενο:"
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
        Me.Lbl7.Size = New System.Drawing.Size(153, 18)
        Me.Lbl7.TabIndex = 17
        Me.Lbl7.Text = "Έως Εργαζόμενο:"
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
        Me.Lbl10.Size = New System.Drawing.Size(153, 18)
        Me.Lbl10.TabIndex = 16
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(281, 87)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 15
        Me.Eepon0.UseMnemonic = False
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(281, 108)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 14
        Me.Eepon1.UseMnemonic = False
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
        Me.Lbl1.Size = New System.Drawing.Size(153, 18)
        Me.Lbl1.TabIndex = 13
        Me.Lbl1.Text = "Έτος/Μήνας:"
        '
        'YekaFl
        '
        Me.YekaFl.BackColor = System.Drawing.SystemColors.Control
        Me.YekaFl.Cursor = System.Windows.Forms.Cursors.Default
        Me.YekaFl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YekaFl.Location = New System.Drawing.Point(281, 147)
        Me.YekaFl.Name = "YekaFl"
        Me.YekaFl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YekaFl.Size = New System.Drawing.Size(142, 18)
        Me.YekaFl.TabIndex = 8
        Me.YekaFl.Text = "Αρχείο Εργάνη"
        Me.YekaFl.UseVisualStyleBackColor = False
        '
        'YekaBut
        '
        Me.YekaBut.BackColor = System.Drawing.SystemColors.Control
        Me.YekaBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.YekaBut.Enabled = False
        Me.YekaBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YekaBut.Location = New System.Drawing.Point(482, 147)
        Me.YekaBut.Name = "YekaBut"
        Me.YekaBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YekaBut.Size = New System.Drawing.Size(82, 22)
        Me.YekaBut.TabIndex = 22
        Me.YekaBut.Text = "Εργάνη"
        Me.ToolTip1.SetToolTip(Me.YekaBut, "Συνδεση Εργάνη")
        Me.YekaBut.UseVisualStyleBackColor = False
        '
        'RolEnhm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(677, 190)
        Me.Controls.Add(Me.YekaBut)
        Me.Controls.Add(Me.YekaFl)
        Me.Controls.Add(Me.XrApok)
        Me.Controls.Add(Me.TropOld)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Progbar)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.Name = "RolEnhm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ενημέρωση Μισθοδοσίας"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents YekaFl As System.Windows.Forms.CheckBox
	Public WithEvents YekaBut As System.Windows.Forms.Button
#End Region 
	
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim Base_Renamed As String
		Base_Renamed = ""
		Dim MaxLft, MaxTop As Short
		'Read all employees (Ergaz)
		Sql = "Select Eepon,Eonoma From Ergaz Where Eoikodom=0 And Ekyliom=0 " & "And EypalOrom<=2 And Exists (Select Dapol From ErgDates " & "Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode "
		' Employees with a blank Dapol, or one whose yyyyMM prefix is on or after the Sdate month,
		' are still listed. Single quotes in the company code are doubled.
		Sql = Sql & "And (Rtrim(Dapol)='' Or " & "Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & "And Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' Order By Eepon,Eonoma"
		' A static cursor gives a RecordCount that can be tested before reading any rows.
		RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			Do 
				' Each entry is "Eepon Eonoma|", so the list passed to Lbscroll is pipe-delimited.
				Base_Renamed = Base_Renamed & Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value) & "|"
				RstRslt.MoveNext()
				' EOF is tested after MoveNext, so the loop stops right after the last row is
				' added.
				If RstRslt.EOF Then Exit Do
			Loop 
		End If
		' RstRslt is closed here so the other methods of the form can open it again.
		RstRslt.Close()
		
		' With no employees the picker is skipped, but KeyPr is still set.
		If Base_Renamed = "" Then GoTo EmptBase
		Lbscroll.MdiParent = Main
		Lbscroll.Show()
		' Centres the picker, e.g. (800 - 300) / 2 = 250.
		MaxLft = CShort((MainClWid - Lbscroll.Width) / 2)
		MaxTop = CShort((MainClHei - Lbscroll.Height) / 2)
		
		Lbscroll.InitScroll(MaxLft, MaxTop, "Επιλογή Εργαζομένων", Base_Renamed, True)
EmptBase: 
		KeyPr = Keys.F4
	End Sub
	
	Private Sub Ecode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Enter
		Dim Index As Short = Ecode.GetIndex(eventSender)
		' Only box 2 has its text selected. MaxLength (10) covers the whole entry, so typing
		' replaces it.
		If Index = 2 Then
			Ecode(2).SelectionStart = 0
			Ecode(2).SelectionLength = Ecode(2).MaxLength
		End If
	End Sub
End Class
