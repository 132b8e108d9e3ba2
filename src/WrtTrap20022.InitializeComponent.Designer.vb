Partial Class WrtTrap20022
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WrtTrap20022))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EpilBut = New System.Windows.Forms.Button
        Me.Trap = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.CreateDt = New System.Windows.Forms.TextBox
        Me.ApodFrm = New System.Windows.Forms.GroupBox
        Me.Pperiod8 = New System.Windows.Forms.CheckBox
        Me.Pperiod7 = New System.Windows.Forms.CheckBox
        Me.Pperiod6 = New System.Windows.Forms.CheckBox
        Me.Pperiod5 = New System.Windows.Forms.CheckBox
        Me.Pperiod4 = New System.Windows.Forms.CheckBox
        Me.Pperiod3 = New System.Windows.Forms.CheckBox
        Me.Pperiod2 = New System.Windows.Forms.CheckBox
        Me.Pperiod1 = New System.Windows.Forms.CheckBox
        Me.Pperiod0 = New System.Windows.Forms.CheckBox
        Me.Kxp = New System.Windows.Forms.TextBox
        Me.Faa = New System.Windows.Forms.TextBox
        Me.PelCode = New System.Windows.Forms.TextBox
        Me.PostDt = New System.Windows.Forms.TextBox
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.TrapLekt = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl21 = New System.Windows.Forms.Label
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.ThlEpil = New System.Windows.Forms.CheckBox
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApodFrm.SuspendLayout()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EpilBut
        '
        Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
        Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilBut.Location = New System.Drawing.Point(588, 213)
        Me.EpilBut.Name = "EpilBut"
        Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilBut.Size = New System.Drawing.Size(82, 22)
        Me.EpilBut.TabIndex = 18
        Me.EpilBut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.EpilBut, "Επιλογή εργαζομένων")
        Me.EpilBut.UseVisualStyleBackColor = False
        '
        'Trap
        '
        Me.Trap.AcceptsReturn = True
        Me.Trap.BackColor = System.Drawing.SystemColors.Window
        Me.Trap.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Trap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Trap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Trap.Location = New System.Drawing.Point(174, 131)
        Me.Trap.MaxLength = 4
        Me.Trap.Name = "Trap"
        Me.Trap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Trap.Size = New System.Drawing.Size(40, 15)
        Me.Trap.TabIndex = 8
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 131)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 32
        Me.Find1.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(562, 86)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 30
        Me.Cal1.TabStop = False
        '
        'CreateDt
        '
        Me.CreateDt.AcceptsReturn = True
        Me.CreateDt.BackColor = System.Drawing.SystemColors.Window
        Me.CreateDt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CreateDt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CreateDt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CreateDt.Location = New System.Drawing.Point(459, 86)
        Me.CreateDt.MaxLength = 10
        Me.CreateDt.Name = "CreateDt"
        Me.CreateDt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CreateDt.Size = New System.Drawing.Size(99, 15)
        Me.CreateDt.TabIndex = 6
        '
        'ApodFrm
        '
        Me.ApodFrm.BackColor = System.Drawing.SystemColors.Control
        Me.ApodFrm.Controls.Add(Me.Pperiod8)
        Me.ApodFrm.Controls.Add(Me.Pperiod7)
        Me.ApodFrm.Controls.Add(Me.Pperiod6)
        Me.ApodFrm.Controls.Add(Me.Pperiod5)
        Me.ApodFrm.Controls.Add(Me.Pperiod4)
        Me.ApodFrm.Controls.Add(Me.Pperiod3)
        Me.ApodFrm.Controls.Add(Me.Pperiod2)
        Me.ApodFrm.Controls.Add(Me.Pperiod1)
        Me.ApodFrm.Controls.Add(Me.Pperiod0)
        Me.ApodFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApodFrm.Location = New System.Drawing.Point(3, 151)
        Me.ApodFrm.Name = "ApodFrm"
        Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApodFrm.Size = New System.Drawing.Size(556, 85)
        Me.ApodFrm.TabIndex = 29
        Me.ApodFrm.TabStop = False
        Me.ApodFrm.Text = "Είδος Αποδοχών"
        '
        'Pperiod8
        '
        Me.Pperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod8, CType(8, Short))
        Me.Pperiod8.Location = New System.Drawing.Point(369, 57)
        Me.Pperiod8.Name = "Pperiod8"
        Me.Pperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod8.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod8.TabIndex = 17
        Me.Pperiod8.Text = "Αναδρομικά"
        Me.Pperiod8.UseVisualStyleBackColor = False
        '
        'Pperiod7
        '
        Me.Pperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod7, CType(7, Short))
        Me.Pperiod7.Location = New System.Drawing.Point(186, 57)
        Me.Pperiod7.Name = "Pperiod7"
        Me.Pperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod7.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod7.TabIndex = 14
        Me.Pperiod7.Text = "Μη Ληφθείσα Άδεια"
        Me.Pperiod7.UseVisualStyleBackColor = False
        '
        'Pperiod6
        '
        Me.Pperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod6, CType(6, Short))
        Me.Pperiod6.Location = New System.Drawing.Point(3, 57)
        Me.Pperiod6.Name = "Pperiod6"
        Me.Pperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod6.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod6.TabIndex = 11
        Me.Pperiod6.Text = "Άδεια Ληφθείσα"
        Me.Pperiod6.UseVisualStyleBackColor = False
        '
        'Pperiod5
        '
        Me.Pperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod5, CType(5, Short))
        Me.Pperiod5.Location = New System.Drawing.Point(369, 36)
        Me.Pperiod5.Name = "Pperiod5"
        Me.Pperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod5.Size = New System.Drawing.Size(186, 18)
        Me.Pperiod5.TabIndex = 16
        Me.Pperiod5.Text = "Αποζημίωση Απόλυσης"
        Me.Pperiod5.UseVisualStyleBackColor = False
        '
        'Pperiod4
        '
        Me.Pperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod4, CType(4, Short))
        Me.Pperiod4.Location = New System.Drawing.Point(186, 36)
        Me.Pperiod4.Name = "Pperiod4"
        Me.Pperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod4.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod4.TabIndex = 13
        Me.Pperiod4.Text = "Αποζημίωση Αδείας"
        Me.Pperiod4.UseVisualStyleBackColor = False
        '
        'Pperiod3
        '
        Me.Pperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod3, CType(3, Short))
        Me.Pperiod3.Location = New System.Drawing.Point(3, 36)
        Me.Pperiod3.Name = "Pperiod3"
        Me.Pperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod3.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod3.TabIndex = 10
        Me.Pperiod3.Text = "Επίδομα Αδείας"
        Me.Pperiod3.UseVisualStyleBackColor = False
        '
        'Pperiod2
        '
        Me.Pperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod2, CType(2, Short))
        Me.Pperiod2.Location = New System.Drawing.Point(369, 15)
        Me.Pperiod2.Name = "Pperiod2"
        Me.Pperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod2.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod2.TabIndex = 15
        Me.Pperiod2.Text = "Δώρο Χριστουγέννων"
        Me.Pperiod2.UseVisualStyleBackColor = False
        '
        'Pperiod1
        '
        Me.Pperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod1, CType(1, Short))
        Me.Pperiod1.Location = New System.Drawing.Point(186, 12)
        Me.Pperiod1.Name = "Pperiod1"
        Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod1.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod1.TabIndex = 12
        Me.Pperiod1.Text = "Δώρο Πάσχα"
        Me.Pperiod1.UseVisualStyleBackColor = False
        '
        'Pperiod0
        '
        Me.Pperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Pperiod0, CType(0, Short))
        Me.Pperiod0.Location = New System.Drawing.Point(3, 15)
        Me.Pperiod0.Name = "Pperiod0"
        Me.Pperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod0.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod0.TabIndex = 9
        Me.Pperiod0.Text = "Τακτικές"
        Me.Pperiod0.UseVisualStyleBackColor = False
        '
        'Kxp
        '
        Me.Kxp.AcceptsReturn = True
        Me.Kxp.BackColor = System.Drawing.SystemColors.Window
        Me.Kxp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kxp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kxp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kxp.Location = New System.Drawing.Point(550, 66)
        Me.Kxp.MaxLength = 5
        Me.Kxp.Name = "Kxp"
        Me.Kxp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kxp.Size = New System.Drawing.Size(40, 15)
        Me.Kxp.TabIndex = 4
        '
        'Faa
        '
        Me.Faa.AcceptsReturn = True
        Me.Faa.BackColor = System.Drawing.SystemColors.Window
        Me.Faa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Faa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Faa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Faa.Location = New System.Drawing.Point(394, 66)
        Me.Faa.MaxLength = 5
        Me.Faa.Name = "Faa"
        Me.Faa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Faa.Size = New System.Drawing.Size(40, 15)
        Me.Faa.TabIndex = 3
        Me.Faa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PelCode
        '
        Me.PelCode.AcceptsReturn = True
        Me.PelCode.BackColor = System.Drawing.SystemColors.Window
        Me.PelCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PelCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PelCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PelCode.Location = New System.Drawing.Point(174, 110)
        Me.PelCode.MaxLength = 30
        Me.PelCode.Name = "PelCode"
        Me.PelCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PelCode.Size = New System.Drawing.Size(270, 15)
        Me.PelCode.TabIndex = 7
        '
        'PostDt
        '
        Me.PostDt.AcceptsReturn = True
        Me.PostDt.BackColor = System.Drawing.SystemColors.Window
        Me.PostDt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PostDt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PostDt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PostDt.Location = New System.Drawing.Point(174, 87)
        Me.PostDt.MaxLength = 10
        Me.PostDt.Name = "PostDt"
        Me.PostDt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PostDt.Size = New System.Drawing.Size(99, 15)
        Me.PostDt.TabIndex = 5
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(277, 86)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 23
        Me.Cal0.TabStop = False
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 18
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
        Me.Mon.Location = New System.Drawing.Point(222, 66)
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
        Me.Etos.Location = New System.Drawing.Point(174, 66)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 1
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Tools.Size = New System.Drawing.Size(672, 25)
        Me.Tools.TabIndex = 19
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
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 131)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(149, 18)
        Me.Lbl6.TabIndex = 34
        Me.Lbl6.Text = "Τράπεζα:"
        '
        'TrapLekt
        '
        Me.TrapLekt.BackColor = System.Drawing.SystemColors.Window
        Me.TrapLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.TrapLekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapLekt.Location = New System.Drawing.Point(217, 131)
        Me.TrapLekt.Name = "TrapLekt"
        Me.TrapLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapLekt.Size = New System.Drawing.Size(133, 18)
        Me.TrapLekt.TabIndex = 33
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(306, 86)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 31
        Me.Lbl4.Text = "Ημ/νία Δημιουργ.:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(440, 66)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(104, 18)
        Me.Lbl5.TabIndex = 28
        Me.Lbl5.Text = "ΚΧΠ Τραπεζ.:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(276, 66)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(112, 18)
        Me.Lbl2.TabIndex = 27
        Me.Lbl2.Text = "A/A Αρχείου:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 110)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 25
        Me.Lbl1.Text = "Κωδικός Πελάτη:"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 87)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(149, 18)
        Me.Lbl21.TabIndex = 24
        Me.Lbl21.Text = "Ημ/νία Εκτέλεσης:"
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
        Me.Cepon.TabIndex = 22
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 21
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 20
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'ThlEpil
        '
        Me.ThlEpil.BackColor = System.Drawing.SystemColors.Control
        Me.ThlEpil.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThlEpil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThlEpil.Location = New System.Drawing.Point(372, 131)
        Me.ThlEpil.Name = "ThlEpil"
        Me.ThlEpil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThlEpil.Size = New System.Drawing.Size(178, 18)
        Me.ThlEpil.TabIndex = 35
        Me.ThlEpil.Text = "Τηλεργασία"
        Me.ThlEpil.UseVisualStyleBackColor = False
        '
        'WrtTrap20022
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 237)
        Me.Controls.Add(Me.ThlEpil)
        Me.Controls.Add(Me.Trap)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.CreateDt)
        Me.Controls.Add(Me.ApodFrm)
        Me.Controls.Add(Me.Kxp)
        Me.Controls.Add(Me.Faa)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.PelCode)
        Me.Controls.Add(Me.PostDt)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.TrapLekt)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl21)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "WrtTrap20022"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αρχείο Τραπεζών (ISO20022)"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApodFrm.ResumeLayout(False)
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
