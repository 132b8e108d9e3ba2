Partial Class Entypa
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Entypa))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pdf = New AxPDFBuilderX.AxPDFDoc()
        Me.Rkeim = New System.Windows.Forms.RichTextBox()
        Me.Temp3 = New System.Windows.Forms.PictureBox()
        Me.Temp2 = New System.Windows.Forms.PictureBox()
        Me.Frame = New System.Windows.Forms.Panel()
        Me.Pict5 = New System.Windows.Forms.PictureBox()
        Me.Pict4 = New System.Windows.Forms.PictureBox()
        Me.Pict3 = New System.Windows.Forms.PictureBox()
        Me.Pict2 = New System.Windows.Forms.PictureBox()
        Me.Pict1 = New System.Windows.Forms.PictureBox()
        Me.Pict0 = New System.Windows.Forms.PictureBox()
        Me.Temp0 = New System.Windows.Forms.PictureBox()
        Me.VScroll = New System.Windows.Forms.VScrollBar()
        Me.HScroll = New System.Windows.Forms.HScrollBar()
        Me.Temp1 = New System.Windows.Forms.PictureBox()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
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
        Me.Pg = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(Me.components)
        Me.Pg1 = New System.Windows.Forms.Button()
        Me.Pg2 = New System.Windows.Forms.Button()
        Me.Pg0 = New System.Windows.Forms.Button()
        Me.Temp = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.PrtDuplex = New System.Windows.Forms.CheckBox()
        Me.Pict = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        CType(Me.Pdf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Temp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Temp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame.SuspendLayout()
        CType(Me.Pict5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Temp0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Temp1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Pg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Temp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pict, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pdf
        '
        Me.Pdf.Location = New System.Drawing.Point(543, 342)
        Me.Pdf.Name = "Pdf"
        Me.Pdf.OcxState = CType(resources.GetObject("Pdf.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Pdf.Size = New System.Drawing.Size(32, 32)
        Me.Pdf.TabIndex = 13
        Me.Pdf.Visible = False
        '
        'Rkeim
        '
        Me.Rkeim.Location = New System.Drawing.Point(477, 261)
        Me.Rkeim.Name = "Rkeim"
        Me.Rkeim.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.Rkeim.Size = New System.Drawing.Size(100, 49)
        Me.Rkeim.TabIndex = 10
        Me.Rkeim.Text = ""
        Me.Rkeim.Visible = False
        '
        'Temp3
        '
        Me.Temp3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Temp3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Temp3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Temp3.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Temp3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Temp.SetIndex(Me.Temp3, CType(3, Short))
        Me.Temp3.Location = New System.Drawing.Point(483, 156)
        Me.Temp3.Name = "Temp3"
        Me.Temp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Temp3.Size = New System.Drawing.Size(34, 34)
        Me.Temp3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Temp3.TabIndex = 9
        Me.Temp3.TabStop = False
        Me.Temp3.Visible = False
        '
        'Temp2
        '
        Me.Temp2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Temp2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Temp2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Temp2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Temp2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Temp.SetIndex(Me.Temp2, CType(2, Short))
        Me.Temp2.Location = New System.Drawing.Point(483, 120)
        Me.Temp2.Name = "Temp2"
        Me.Temp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Temp2.Size = New System.Drawing.Size(34, 34)
        Me.Temp2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Temp2.TabIndex = 8
        Me.Temp2.TabStop = False
        Me.Temp2.Visible = False
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.Pict5)
        Me.Frame.Controls.Add(Me.Pict4)
        Me.Frame.Controls.Add(Me.Pict3)
        Me.Frame.Controls.Add(Me.Pict2)
        Me.Frame.Controls.Add(Me.Pict1)
        Me.Frame.Controls.Add(Me.Pict0)
        Me.Frame.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(0, 44)
        Me.Frame.Name = "Frame"
        Me.Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame.Size = New System.Drawing.Size(457, 373)
        Me.Frame.TabIndex = 5
        '
        'Pict5
        '
        Me.Pict5.BackColor = System.Drawing.Color.White
        Me.Pict5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict5.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict5.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict5, CType(5, Short))
        Me.Pict5.Location = New System.Drawing.Point(0, 0)
        Me.Pict5.Name = "Pict5"
        Me.Pict5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict5.Size = New System.Drawing.Size(954, 1304)
        Me.Pict5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict5.TabIndex = 5
        Me.Pict5.TabStop = False
        '
        'Pict4
        '
        Me.Pict4.BackColor = System.Drawing.Color.White
        Me.Pict4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict4.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict4.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict4, CType(4, Short))
        Me.Pict4.Location = New System.Drawing.Point(0, 0)
        Me.Pict4.Name = "Pict4"
        Me.Pict4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict4.Size = New System.Drawing.Size(954, 1304)
        Me.Pict4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict4.TabIndex = 4
        Me.Pict4.TabStop = False
        '
        'Pict3
        '
        Me.Pict3.BackColor = System.Drawing.Color.White
        Me.Pict3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict3.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict3.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict3, CType(3, Short))
        Me.Pict3.Location = New System.Drawing.Point(0, 0)
        Me.Pict3.Name = "Pict3"
        Me.Pict3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict3.Size = New System.Drawing.Size(954, 1304)
        Me.Pict3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict3.TabIndex = 3
        Me.Pict3.TabStop = False
        '
        'Pict2
        '
        Me.Pict2.BackColor = System.Drawing.Color.White
        Me.Pict2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict2.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict2.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict2, CType(2, Short))
        Me.Pict2.Location = New System.Drawing.Point(0, 0)
        Me.Pict2.Name = "Pict2"
        Me.Pict2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict2.Size = New System.Drawing.Size(954, 1304)
        Me.Pict2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict2.TabIndex = 2
        Me.Pict2.TabStop = False
        '
        'Pict1
        '
        Me.Pict1.BackColor = System.Drawing.Color.White
        Me.Pict1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict1.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict1, CType(1, Short))
        Me.Pict1.Location = New System.Drawing.Point(0, 0)
        Me.Pict1.Name = "Pict1"
        Me.Pict1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict1.Size = New System.Drawing.Size(954, 1304)
        Me.Pict1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict1.TabIndex = 1
        Me.Pict1.TabStop = False
        '
        'Pict0
        '
        Me.Pict0.BackColor = System.Drawing.Color.White
        Me.Pict0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Pict0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pict0.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Pict0.ForeColor = System.Drawing.Color.Black
        Me.Pict.SetIndex(Me.Pict0, CType(0, Short))
        Me.Pict0.Location = New System.Drawing.Point(0, 0)
        Me.Pict0.Name = "Pict0"
        Me.Pict0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pict0.Size = New System.Drawing.Size(954, 1304)
        Me.Pict0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Pict0.TabIndex = 0
        Me.Pict0.TabStop = False
        '
        'Temp0
        '
        Me.Temp0.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Temp0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Temp0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Temp0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Temp0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Temp.SetIndex(Me.Temp0, CType(0, Short))
        Me.Temp0.Location = New System.Drawing.Point(483, 48)
        Me.Temp0.Name = "Temp0"
        Me.Temp0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Temp0.Size = New System.Drawing.Size(34, 34)
        Me.Temp0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Temp0.TabIndex = 3
        Me.Temp0.TabStop = False
        Me.Temp0.Visible = False
        '
        'VScroll
        '
        Me.VScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.VScroll.LargeChange = 5000
        Me.VScroll.Location = New System.Drawing.Point(462, 48)
        Me.VScroll.Maximum = 9999
        Me.VScroll.Name = "VScroll"
        Me.VScroll.Size = New System.Drawing.Size(15, 385)
        Me.VScroll.SmallChange = 1000
        Me.VScroll.TabIndex = 1
        Me.VScroll.TabStop = True
        '
        'HScroll
        '
        Me.HScroll.Cursor = System.Windows.Forms.Cursors.Default
        Me.HScroll.LargeChange = 5000
        Me.HScroll.Location = New System.Drawing.Point(0, 420)
        Me.HScroll.Maximum = 9999
        Me.HScroll.Name = "HScroll"
        Me.HScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HScroll.Size = New System.Drawing.Size(449, 15)
        Me.HScroll.SmallChange = 1000
        Me.HScroll.TabIndex = 2
        Me.HScroll.TabStop = True
        '
        'Temp1
        '
        Me.Temp1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Temp1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Temp1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Temp1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Temp1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Temp.SetIndex(Me.Temp1, CType(1, Short))
        Me.Temp1.Location = New System.Drawing.Point(483, 84)
        Me.Temp1.Name = "Temp1"
        Me.Temp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Temp1.Size = New System.Drawing.Size(34, 34)
        Me.Temp1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Temp1.TabIndex = 4
        Me.Temp1.TabStop = False
        Me.Temp1.Visible = False
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(743, 43)
        Me.Tools.TabIndex = 6
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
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
        Me.Button2.ToolTipText = "Πρώτη"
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
        Me.Button3.ToolTipText = "Προηγούμενη"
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
        Me.Button4.ToolTipText = "Επόμενη"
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
        Me.Button5.ToolTipText = "Τελευταία"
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
        Me.Button6.ToolTipText = "Προηγούμενη"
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
        Me.Button7.ToolTipText = "Επόμενη"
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
        Me.Button8.ToolTipText = "Αρχείο Pdf"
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
        Me.Button9.ToolTipText = "Ηλεκτρονική Αποστολή"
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
        'Pg1
        '
        Me.Pg.SetIndex(Me.Pg1, CType(1, Short))
        Me.Pg1.Location = New System.Drawing.Point(448, 3)
        Me.Pg1.Name = "Pg1"
        Me.Pg1.Size = New System.Drawing.Size(42, 23)
        Me.Pg1.TabIndex = 15
        Me.Pg1.Text = "Σ2"
        Me.Pg1.UseVisualStyleBackColor = True
        '
        'Pg2
        '
        Me.Pg.SetIndex(Me.Pg2, CType(2, Short))
        Me.Pg2.Location = New System.Drawing.Point(496, 4)
        Me.Pg2.Name = "Pg2"
        Me.Pg2.Size = New System.Drawing.Size(42, 23)
        Me.Pg2.TabIndex = 16
        Me.Pg2.Text = "Σ3"
        Me.Pg2.UseVisualStyleBackColor = True
        '
        'Pg0
        '
        Me.Pg.SetIndex(Me.Pg0, CType(0, Short))
        Me.Pg0.Location = New System.Drawing.Point(400, 4)
        Me.Pg0.Name = "Pg0"
        Me.Pg0.Size = New System.Drawing.Size(42, 23)
        Me.Pg0.TabIndex = 17
        Me.Pg0.Text = "Σ1"
        Me.Pg0.UseVisualStyleBackColor = True
        '
        'PrtDuplex
        '
        Me.PrtDuplex.AutoSize = True
        Me.PrtDuplex.Location = New System.Drawing.Point(544, 6)
        Me.PrtDuplex.Name = "PrtDuplex"
        Me.PrtDuplex.Size = New System.Drawing.Size(187, 20)
        Me.PrtDuplex.TabIndex = 14
        Me.PrtDuplex.Text = "Εκτύπωση Διπλής Όψης"
        Me.PrtDuplex.UseVisualStyleBackColor = True
        '
        'Entypa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(743, 465)
        Me.Controls.Add(Me.VScroll)
        Me.Controls.Add(Me.Temp0)
        Me.Controls.Add(Me.Pg0)
        Me.Controls.Add(Me.Pg2)
        Me.Controls.Add(Me.Pg1)
        Me.Controls.Add(Me.PrtDuplex)
        Me.Controls.Add(Me.Rkeim)
        Me.Controls.Add(Me.Temp3)
        Me.Controls.Add(Me.Temp2)
        Me.Controls.Add(Me.Frame)
        Me.Controls.Add(Me.HScroll)
        Me.Controls.Add(Me.Temp1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Pdf)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "Entypa"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Εκτύπωση Εντύπων"
        CType(Me.Pdf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Temp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Temp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        CType(Me.Pict5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Temp0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Temp1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Pg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Temp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pict, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
