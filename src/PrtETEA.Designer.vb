<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtETEA
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
            Me.MdiParent = Main
            Main.Show()
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents ArParast As System.Windows.Forms.TextBox
	Public WithEvents YpoTrap As System.Windows.Forms.TextBox
	Public WithEvents DtKatab As System.Windows.Forms.TextBox
	Public WithEvents Cal As System.Windows.Forms.PictureBox
	Public WithEvents TamEpil As System.Windows.Forms.CheckBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Mon As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Apod As System.Windows.Forms.ComboBox
	Public WithEvents EidTam As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Warn As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents EidPer As System.Windows.Forms.Label
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtETEA))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Epilbut = New System.Windows.Forms.Button
		Me.ArParast = New System.Windows.Forms.TextBox
		Me.YpoTrap = New System.Windows.Forms.TextBox
		Me.DtKatab = New System.Windows.Forms.TextBox
		Me.Cal = New System.Windows.Forms.PictureBox
		Me.TamEpil = New System.Windows.Forms.CheckBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Mon = New System.Windows.Forms.TextBox
		Me.Etos = New System.Windows.Forms.TextBox
		Me.Apod = New System.Windows.Forms.ComboBox
		Me.EidTam = New System.Windows.Forms.TextBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Warn = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.EidPer = New System.Windows.Forms.Label
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Epilbut
		'
		Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
		Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Epilbut.Location = New System.Drawing.Point(573, 66)
		Me.Epilbut.Name = "Epilbut"
		Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Epilbut.Size = New System.Drawing.Size(82, 22)
		Me.Epilbut.TabIndex = 9
		Me.Epilbut.Text = "Ταμεία"
		Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
		Me.Epilbut.UseVisualStyleBackColor = False
		'
		'ArParast
		'
		Me.ArParast.AcceptsReturn = True
		Me.ArParast.BackColor = System.Drawing.SystemColors.Window
		Me.ArParast.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ArParast.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ArParast.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ArParast.Location = New System.Drawing.Point(156, 195)
		Me.ArParast.MaxLength = 10
		Me.ArParast.Name = "ArParast"
		Me.ArParast.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ArParast.Size = New System.Drawing.Size(99, 15)
		Me.ArParast.TabIndex = 8
		'
		'YpoTrap
		'
		Me.YpoTrap.AcceptsReturn = True
		Me.YpoTrap.BackColor = System.Drawing.SystemColors.Window
		Me.YpoTrap.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.YpoTrap.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.YpoTrap.ForeColor = System.Drawing.SystemColors.WindowText
		Me.YpoTrap.Location = New System.Drawing.Point(156, 153)
		Me.YpoTrap.MaxLength = 3
		Me.YpoTrap.Name = "YpoTrap"
		Me.YpoTrap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.YpoTrap.Size = New System.Drawing.Size(30, 15)
		Me.YpoTrap.TabIndex = 6
		'
		'DtKatab
		'
		Me.DtKatab.AcceptsReturn = True
		Me.DtKatab.BackColor = System.Drawing.SystemColors.Window
		Me.DtKatab.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.DtKatab.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DtKatab.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DtKatab.Location = New System.Drawing.Point(156, 174)
		Me.DtKatab.MaxLength = 10
		Me.DtKatab.Name = "DtKatab"
		Me.DtKatab.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DtKatab.Size = New System.Drawing.Size(99, 15)
		Me.DtKatab.TabIndex = 7
		'
		'Cal
		'
		Me.Cal.BackColor = System.Drawing.SystemColors.Control
		Me.Cal.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal.Image = CType(resources.GetObject("Cal.Image"), System.Drawing.Image)
		Me.Cal.Location = New System.Drawing.Point(261, 174)
		Me.Cal.Name = "Cal"
		Me.Cal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal.Size = New System.Drawing.Size(20, 20)
		Me.Cal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal.TabIndex = 22
		Me.Cal.TabStop = False
		'
		'TamEpil
		'
		Me.TamEpil.BackColor = System.Drawing.SystemColors.Control
		Me.TamEpil.Checked = True
		Me.TamEpil.CheckState = System.Windows.Forms.CheckState.Checked
		Me.TamEpil.Cursor = System.Windows.Forms.Cursors.Default
		Me.TamEpil.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TamEpil.Location = New System.Drawing.Point(156, 132)
		Me.TamEpil.Name = "TamEpil"
		Me.TamEpil.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TamEpil.Size = New System.Drawing.Size(144, 18)
		Me.TamEpil.TabIndex = 5
		Me.TamEpil.Text = "TAEYEK"
		Me.TamEpil.UseVisualStyleBackColor = False
		'
		'Find0
		'
		Me.Find0.BackColor = System.Drawing.SystemColors.Control
		Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find0, CType(0, Short))
		Me.Find0.Location = New System.Drawing.Point(140, 45)
		Me.Find0.Name = "Find0"
		Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find0.Size = New System.Drawing.Size(16, 16)
		Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find0.TabIndex = 17
		Me.Find0.TabStop = False
		'
		'Ccode
		'
		Me.Ccode.AcceptsReturn = True
		Me.Ccode.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.Location = New System.Drawing.Point(159, 45)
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
		Me.Mon.Location = New System.Drawing.Point(205, 66)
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
		Me.Etos.Location = New System.Drawing.Point(159, 66)
		Me.Etos.MaxLength = 4
		Me.Etos.Name = "Etos"
		Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Etos.Size = New System.Drawing.Size(40, 15)
		Me.Etos.TabIndex = 1
		Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Apod
		'
		Me.Apod.BackColor = System.Drawing.SystemColors.Window
		Me.Apod.Cursor = System.Windows.Forms.Cursors.Default
		Me.Apod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Apod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apod.Items.AddRange(New Object() {"Τακτικές", "Δώρο Πάσχα", "Δώρο Χριστουγέννων", "Επίδομα Αδείας", "Αναδρομικά", "Ολες"})
		Me.Apod.Location = New System.Drawing.Point(156, 85)
		Me.Apod.Name = "Apod"
		Me.Apod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apod.Size = New System.Drawing.Size(192, 24)
		Me.Apod.TabIndex = 3
		'
		'EidTam
		'
		Me.EidTam.AcceptsReturn = True
		Me.EidTam.BackColor = System.Drawing.SystemColors.Window
		Me.EidTam.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EidTam.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EidTam.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EidTam.Location = New System.Drawing.Point(159, 111)
		Me.EidTam.MaxLength = 4
		Me.EidTam.Name = "EidTam"
		Me.EidTam.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidTam.Size = New System.Drawing.Size(40, 15)
		Me.EidTam.TabIndex = 4
		'
		'Find1
		'
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(140, 111)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = 9
		Me.Find1.TabStop = False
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
		Me.Tools.Size = New System.Drawing.Size(656, 25)
		Me.Tools.TabIndex = 10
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
		'Warn
		'
		Me.Warn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.Warn.Cursor = System.Windows.Forms.Cursors.Default
		Me.Warn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Warn.Location = New System.Drawing.Point(3, 217)
		Me.Warn.Name = "Warn"
		Me.Warn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Warn.Size = New System.Drawing.Size(649, 133)
		Me.Warn.TabIndex = 23
		Me.Warn.Text = resources.GetString("Warn.Text")
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 195)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(133, 18)
		Me.Lbl7.TabIndex = 21
		Me.Lbl7.Text = "Αριθμ.Παραστ.:"
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 174)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(133, 18)
		Me.Lbl6.TabIndex = 20
		Me.Lbl6.Text = "Ημ.Καταβολής:"
		'
		'Lbl2
		'
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 153)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(133, 18)
		Me.Lbl2.TabIndex = 19
		Me.Lbl2.Text = "Υποκ.Τραπεζας:"
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 132)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(133, 18)
		Me.Lbl1.TabIndex = 18
		Me.Lbl1.Text = "Γραμμογράφηση:"
		'
		'Cepon
		'
		Me.Cepon.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.Location = New System.Drawing.Point(261, 45)
		Me.Cepon.Name = "Cepon"
		Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon.Size = New System.Drawing.Size(393, 18)
		Me.Cepon.TabIndex = 16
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
		Me.Lbl0.Size = New System.Drawing.Size(134, 18)
		Me.Lbl0.TabIndex = 15
		Me.Lbl0.Text = "Εταιρεία:     *"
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
		Me.Lbl3.Size = New System.Drawing.Size(134, 18)
		Me.Lbl3.TabIndex = 14
		Me.Lbl3.Text = "Έτος/Μήνα:    *"
		'
		'Lbl4
		'
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
		Me.Lbl4.Location = New System.Drawing.Point(3, 88)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(134, 18)
		Me.Lbl4.TabIndex = 13
		Me.Lbl4.Text = "Είδος Αποδοχών:"
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 111)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(134, 18)
		Me.Lbl5.TabIndex = 12
		Me.Lbl5.Text = "Είδος Ταμείου:*"
		'
		'EidPer
		'
		Me.EidPer.BackColor = System.Drawing.SystemColors.Window
		Me.EidPer.Cursor = System.Windows.Forms.Cursors.Default
		Me.EidPer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EidPer.Location = New System.Drawing.Point(201, 111)
		Me.EidPer.Name = "EidPer"
		Me.EidPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidPer.Size = New System.Drawing.Size(99, 18)
		Me.EidPer.TabIndex = 11
		'
		'PrtETEA
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(656, 353)
		Me.Controls.Add(Me.Epilbut)
		Me.Controls.Add(Me.ArParast)
		Me.Controls.Add(Me.YpoTrap)
		Me.Controls.Add(Me.DtKatab)
		Me.Controls.Add(Me.Cal)
		Me.Controls.Add(Me.TamEpil)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.Ccode)
		Me.Controls.Add(Me.Mon)
		Me.Controls.Add(Me.Etos)
		Me.Controls.Add(Me.Apod)
		Me.Controls.Add(Me.EidTam)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Warn)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Cepon)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl4)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.EidPer)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = False
		Me.Name = "PrtETEA"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Αρχεία ΕΤΕA (ΤΕΑΙΓΕ-ΤΕΑΥΕΚ-ΤΕAΧ-ΤΕΑΠΟΖΟ)"
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
