Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
		Me.Find27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find27.Size = New System.Drawing.Size(16, 16)
		Me.Find27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find27.TabIndex = 442
		Me.Find27.TabStop = False
		Me.Tst211.AcceptsReturn = True
		Me.Tst211.BackColor = System.Drawing.SystemColors.Window
		Me.Tst211.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst211.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst211.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst2.SetIndex(Me.Tst211, CType(11, Short))
		Me.Tst211.Location = New System.Drawing.Point(252, 256)
		Me.Tst211.MaxLength = 4
		Me.Tst211.Name = "Tst211"
		Me.Tst211.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst211.Size = New System.Drawing.Size(40, 15)
		Me.Tst211.TabIndex = 113
		Me.Tst211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen211.AcceptsReturn = True
		Me.Tlen211.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen211.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen211.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen211.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen2.SetIndex(Me.Tlen211, CType(11, Short))
		Me.Tlen211.Location = New System.Drawing.Point(309, 256)
		Me.Tlen211.MaxLength = 2
		Me.Tlen211.Name = "Tlen211"
		Me.Tlen211.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen211.Size = New System.Drawing.Size(20, 15)
		Me.Tlen211.TabIndex = 114
		Me.Tlen211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim211.AcceptsReturn = True
		Me.Tkeim211.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim211.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim211.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim211.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim2.SetIndex(Me.Tkeim211, CType(11, Short))
		Me.Tkeim211.Location = New System.Drawing.Point(348, 256)
		Me.Tkeim211.MaxLength = 40
		Me.Tkeim211.Name = "Tkeim211"
		Me.Tkeim211.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim211.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim211.TabIndex = 115
		Me.Tcod212.AcceptsReturn = True
		Me.Tcod212.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod212.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod212.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod212.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod2.SetIndex(Me.Tcod212, CType(12, Short))
		Me.Tcod212.Location = New System.Drawing.Point(24, 277)
		Me.Tcod212.MaxLength = 2
		Me.Tcod212.Name = "Tcod212"
		Me.Tcod212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod212.Size = New System.Drawing.Size(20, 15)
		Me.Tcod212.TabIndex = 116
		Me.Tcod212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find28.BackColor = System.Drawing.SystemColors.Control
		Me.Find28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find28.Image = CType(resources.GetObject("Find28.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find28, CType(28, Short))
		Me.Find28.Location = New System.Drawing.Point(3, 277)
		Me.Find28.Name = "Find28"
		Me.Find28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find28.Size = New System.Drawing.Size(16, 16)
		Me.Find28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find28.TabIndex = 443
		Me.Find28.TabStop = False
		Me.Tst212.AcceptsReturn = True
		Me.Tst212.BackColor = System.Drawing.SystemColors.Window
		Me.Tst212.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst212.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst212.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst2.SetIndex(Me.Tst212, CType(12, Short))
		Me.Tst212.Location = New System.Drawing.Point(252, 277)
		Me.Tst212.MaxLength = 4
		Me.Tst212.Name = "Tst212"
		Me.Tst212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst212.Size = New System.Drawing.Size(40, 15)
		Me.Tst212.TabIndex = 117
		Me.Tst212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen212.AcceptsReturn = True
		Me.Tlen212.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen212.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen212.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen212.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen2.SetIndex(Me.Tlen212, CType(12, Short))
		Me.Tlen212.Location = New System.Drawing.Point(309, 277)
		Me.Tlen212.MaxLength = 2
		Me.Tlen212.Name = "Tlen212"
		Me.Tlen212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen212.Size = New System.Drawing.Size(20, 15)
		Me.Tlen212.TabIndex = 118
		Me.Tlen212.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim212.AcceptsReturn = True
		Me.Tkeim212.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim212.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim212.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim212.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim2.SetIndex(Me.Tkeim212, CType(12, Short))
		Me.Tkeim212.Location = New System.Drawing.Point(348, 277)
		Me.Tkeim212.MaxLength = 40
		Me.Tkeim212.Name = "Tkeim212"
		Me.Tkeim212.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim212.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim212.TabIndex = 119
		Me.Tcod213.AcceptsReturn = True
		Me.Tcod213.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod213.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod213.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod213.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod2.SetIndex(Me.Tcod213, CType(13, Short))
		Me.Tcod213.Location = New System.Drawing.Point(24, 298)
		Me.Tcod213.MaxLength = 2
		Me.Tcod213.Name = "Tcod213"
		Me.Tcod213.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod213.Size = New System.Drawing.Size(20, 15)
		Me.Tcod213.TabIndex = 120
		Me.Tcod213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find29.BackColor = System.Drawing.SystemColors.Control
		Me.Find29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find29.Image = CType(resources.GetObject("Find29.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find29, CType(29, Short))
		Me.Find29.Location = New System.Drawing.Point(3, 298)
		Me.Find29.Name = "Find29"
		Me.Find29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find29.Size = New System.Drawing.Size(16, 16)
		Me.Find29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find29.TabIndex = 447
		Me.Find29.TabStop = False
		Me.Tst213.AcceptsReturn = True
		Me.Tst213.BackColor = System.Drawing.SystemColors.Window
		Me.Tst213.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst213.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst213.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst2.SetIndex(Me.Tst213, CType(13, Short))
		Me.Tst213.Location = New System.Drawing.Point(252, 298)
		Me.Tst213.MaxLength = 4
		Me.Tst213.Name = "Tst213"
		Me.Tst213.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst213.Size = New System.Drawing.Size(40, 15)
		Me.Tst213.TabIndex = 121
		Me.Tst213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen213.AcceptsReturn = True
		Me.Tlen213.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen213.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen213.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen213.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen2.SetIndex(Me.Tlen213, CType(13, Short))
		Me.Tlen213.Location = New System.Drawing.Point(309, 298)
		Me.Tlen213.MaxLength = 2
		Me.Tlen213.Name = "Tlen213"
		Me.Tlen213.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen213.Size = New System.Drawing.Size(20, 15)
		Me.Tlen213.TabIndex = 122
		Me.Tlen213.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim213.AcceptsReturn = True
		Me.Tkeim213.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim213.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim213.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim213.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim2.SetIndex(Me.Tkeim213, CType(13, Short))
		Me.Tkeim213.Location = New System.Drawing.Point(348, 298)
		Me.Tkeim213.MaxLength = 40
		Me.Tkeim213.Name = "Tkeim213"
		Me.Tkeim213.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim213.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim213.TabIndex = 123
		Me.Tcod214.AcceptsReturn = True
		Me.Tcod214.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod214.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod214.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod214.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod2.SetIndex(Me.Tcod214, CType(14, Short))
		Me.Tcod214.Location = New System.Drawing.Point(24, 319)
		Me.Tcod214.MaxLength = 2
		Me.Tcod214.Name = "Tcod214"
		Me.Tcod214.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod214.Size = New System.Drawing.Size(20, 15)
		Me.Tcod214.TabIndex = 124
		Me.Tcod214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find30.BackColor = System.Drawing.SystemColors.Control
		Me.Find30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find30.Image = CType(resources.GetObject("Find30.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find30, CType(30, Short))
		Me.Find30.Location = New System.Drawing.Point(3, 319)
		Me.Find30.Name = "Find30"
		Me.Find30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find30.Size = New System.Drawing.Size(16, 16)
		Me.Find30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find30.TabIndex = 448
		Me.Find30.TabStop = False
		Me.Tst214.AcceptsReturn = True
		Me.Tst214.BackColor = System.Drawing.SystemColors.Window
		Me.Tst214.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst214.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst214.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst2.SetIndex(Me.Tst214, CType(14, Short))
		Me.Tst214.Location = New System.Drawing.Point(252, 319)
		Me.Tst214.MaxLength = 4
		Me.Tst214.Name = "Tst214"
		Me.Tst214.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst214.Size = New System.Drawing.Size(40, 15)
		Me.Tst214.TabIndex = 125
		Me.Tst214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen214.AcceptsReturn = True
		Me.Tlen214.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen214.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen214.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen214.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen2.SetIndex(Me.Tlen214, CType(14, Short))
		Me.Tlen214.Location = New System.Drawing.Point(309, 319)
		Me.Tlen214.MaxLength = 2
		Me.Tlen214.Name = "Tlen214"
		Me.Tlen214.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen214.Size = New System.Drawing.Size(20, 15)
		Me.Tlen214.TabIndex = 126
		Me.Tlen214.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim214.AcceptsReturn = True
		Me.Tkeim214.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim214.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim214.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim214.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim2.SetIndex(Me.Tkeim214, CType(14, Short))
		Me.Tkeim214.Location = New System.Drawing.Point(348, 319)
		Me.Tkeim214.MaxLength = 40
		Me.Tkeim214.Name = "Tkeim214"
		Me.Tkeim214.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim214.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim214.TabIndex = 127
		Me.TrapTabTabPage3.Controls.Add(Me.Lbl9)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper30)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper31)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper32)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper33)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper34)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper35)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper36)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper37)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper38)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper39)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper310)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper311)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper312)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper313)
		Me.TrapTabTabPage3.Controls.Add(Me.Tper314)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim30)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen30)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst30)
		Me.TrapTabTabPage3.Controls.Add(Me.Find31)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod30)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim31)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen31)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst31)
		Me.TrapTabTabPage3.Controls.Add(Me.Find32)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod31)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim32)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen32)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst32)
		Me.TrapTabTabPage3.Controls.Add(Me.Find33)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod32)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim33)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen33)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst33)
		Me.TrapTabTabPage3.Controls.Add(Me.Find34)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod33)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim34)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen34)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst34)
		Me.TrapTabTabPage3.Controls.Add(Me.Find35)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod34)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim35)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen35)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst35)
		Me.TrapTabTabPage3.Controls.Add(Me.Find36)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod35)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim36)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen36)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst36)
		Me.TrapTabTabPage3.Controls.Add(Me.Find37)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod36)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim37)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen37)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst37)
		Me.TrapTabTabPage3.Controls.Add(Me.Find38)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod37)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim38)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen38)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst38)
		Me.TrapTabTabPage3.Controls.Add(Me.Find39)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod38)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim39)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen39)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst39)
		Me.TrapTabTabPage3.Controls.Add(Me.Find40)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod39)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod310)
		Me.TrapTabTabPage3.Controls.Add(Me.Find41)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst310)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen310)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim310)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod311)
		Me.TrapTabTabPage3.Controls.Add(Me.Find42)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst311)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen311)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim311)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod312)
		Me.TrapTabTabPage3.Controls.Add(Me.Find43)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst312)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen312)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim312)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod313)
		Me.TrapTabTabPage3.Controls.Add(Me.Find44)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst313)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen313)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim313)
		Me.TrapTabTabPage3.Controls.Add(Me.Tcod314)
		Me.TrapTabTabPage3.Controls.Add(Me.Find45)
		Me.TrapTabTabPage3.Controls.Add(Me.Tst314)
		Me.TrapTabTabPage3.Controls.Add(Me.Tlen314)
		Me.TrapTabTabPage3.Controls.Add(Me.Tkeim314)
		Me.TrapTabTabPage3.Location = New System.Drawing.Point(4, 22)
		Me.TrapTabTabPage3.Name = "TrapTabTabPage3"
		Me.TrapTabTabPage3.Size = New System.Drawing.Size(689, 347)
		Me.TrapTabTabPage3.TabIndex = 3
		Me.TrapTabTabPage3.Text = "Γραμμή 3"
		Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
		Me.Lbl9.Location = New System.Drawing.Point(3, 4)
		Me.Lbl9.Name = "Lbl9"
		Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl9.Size = New System.Drawing.Size(674, 18)
		Me.Lbl9.TabIndex = 344
		Me.Lbl9.Text = "Πεδίο Περιγραφή                 Αρχή Μήκος Κείμενο"
		Me.Tper30.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper30.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper30, CType(0, Short))
		Me.Tper30.Location = New System.Drawing.Point(51, 25)
		Me.Tper30.Name = "Tper30"
		Me.Tper30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper30.Size = New System.Drawing.Size(197, 18)
		Me.Tper30.TabIndex = 368
		Me.Tper31.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper31.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper31, CType(1, Short))
		Me.Tper31.Location = New System.Drawing.Point(51, 46)
		Me.Tper31.Name = "Tper31"
		Me.Tper31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper31.Size = New System.Drawing.Size(197, 18)
		Me.Tper31.TabIndex = 370
		Me.Tper32.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper32.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper32, CType(2, Short))
		Me.Tper32.Location = New System.Drawing.Point(51, 67)
		Me.Tper32.Name = "Tper32"
		Me.Tper32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper32.Size = New System.Drawing.Size(197, 18)
		Me.Tper32.TabIndex = 372
		Me.Tper33.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper33.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper33, CType(3, Short))
		Me.Tper33.Location = New System.Drawing.Point(51, 88)
		Me.Tper33.Name = "Tper33"
		Me.Tper33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper33.Size = New System.Drawing.Size(197, 18)
		Me.Tper33.TabIndex = 374
		Me.Tper34.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper34.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper34, CType(4, Short))
		Me.Tper34.Location = New System.Drawing.Point(51, 109)
		Me.Tper34.Name = "Tper34"
		Me.Tper34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper34.Size = New System.Drawing.Size(197, 18)
		Me.Tper34.TabIndex = 376
		Me.Tper35.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper35.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper35, CType(5, Short))
		Me.Tper35.Location = New System.Drawing.Point(51, 130)
		Me.Tper35.Name = "Tper35"
		Me.Tper35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper35.Size = New System.Drawing.Size(197, 18)
		Me.Tper35.TabIndex = 378
		Me.Tper36.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper36.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper36, CType(6, Short))
		Me.Tper36.Location = New System.Drawing.Point(51, 151)
		Me.Tper36.Name = "Tper36"
		Me.Tper36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper36.Size = New System.Drawing.Size(197, 18)
		Me.Tper36.TabIndex = 380
		Me.Tper37.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper37.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper37, CType(7, Short))
		Me.Tper37.Location = New System.Drawing.Point(51, 172)
		Me.Tper37.Name = "Tper37"
		Me.Tper37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper37.Size = New System.Drawing.Size(197, 18)
		Me.Tper37.TabIndex = 382
		Me.Tper38.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper38.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper38, CType(8, Short))
		Me.Tper38.Location = New System.Drawing.Point(51, 193)
		Me.Tper38.Name = "Tper38"
		Me.Tper38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper38.Size = New System.Drawing.Size(197, 18)
		Me.Tper38.TabIndex = 384
		Me.Tper39.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper39.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper39, CType(9, Short))
		Me.Tper39.Location = New System.Drawing.Point(51, 214)
		Me.Tper39.Name = "Tper39"
		Me.Tper39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper39.Size = New System.Drawing.Size(197, 18)
		Me.Tper39.TabIndex = 386
		Me.Tper310.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper310.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper310.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper310, CType(10, Short))
		Me.Tper310.Location = New System.Drawing.Point(51, 235)
		Me.Tper310.Name = "Tper310"
		Me.Tper310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper310.Size = New System.Drawing.Size(197, 18)
		Me.Tper310.TabIndex = 454
		Me.Tper311.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper311.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper311.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper311, CType(11, Short))
		Me.Tper311.Location = New System.Drawing.Point(51, 256)
		Me.Tper311.Name = "Tper311"
		Me.Tper311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper311.Size = New System.Drawing.Size(197, 18)
		Me.Tper311.TabIndex = 455
		Me.Tper312.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper312.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper312.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper312, CType(12, Short))
		Me.Tper312.Location = New System.Drawing.Point(51, 277)
		Me.Tper312.Name = "Tper312"
		Me.Tper312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper312.Size = New System.Drawing.Size(197, 18)
		Me.Tper312.TabIndex = 456
		Me.Tper313.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper313.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper313.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper313, CType(13, Short))
		Me.Tper313.Location = New System.Drawing.Point(51, 298)
		Me.Tper313.Name = "Tper313"
		Me.Tper313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper313.Size = New System.Drawing.Size(197, 18)
		Me.Tper313.TabIndex = 458
		Me.Tper314.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper314.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper314.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper3.SetIndex(Me.Tper314, CType(14, Short))
		Me.Tper314.Location = New System.Drawing.Point(51, 319)
		Me.Tper314.Name = "Tper314"
		Me.Tper314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper314.Size = New System.Drawing.Size(197, 18)
		Me.Tper314.TabIndex = 460
		Me.Tkeim30.AcceptsReturn = True
		Me.Tkeim30.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim30.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim30, CType(0, Short))
		Me.Tkeim30.Location = New System.Drawing.Point(348, 25)
		Me.Tkeim30.MaxLength = 40
		Me.Tkeim30.Name = "Tkeim30"
		Me.Tkeim30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim30.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim30.TabIndex = 131
		Me.Tlen30.AcceptsReturn = True
		Me.Tlen30.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen30.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen30, CType(0, Short))
		Me.Tlen30.Location = New System.Drawing.Point(309, 25)
		Me.Tlen30.MaxLength = 2
		Me.Tlen30.Name = "Tlen30"
		Me.Tlen30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen30.Size = New System.Drawing.Size(20, 15)
		Me.Tlen30.TabIndex = 130
		Me.Tlen30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst30.AcceptsReturn = True
		Me.Tst30.BackColor = System.Drawing.SystemColors.Window
		Me.Tst30.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst30, CType(0, Short))
		Me.Tst30.Location = New System.Drawing.Point(252, 25)
		Me.Tst30.MaxLength = 4
		Me.Tst30.Name = "Tst30"
		Me.Tst30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst30.Size = New System.Drawing.Size(40, 15)
		Me.Tst30.TabIndex = 129
		Me.Tst30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find31.BackColor = System.Drawing.SystemColors.Control
		Me.Find31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find31.Image = CType(resources.GetObject("Find31.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find31, CType(31, Short))
		Me.Find31.Location = New System.Drawing.Point(3, 25)
		Me.Find31.Name = "Find31"
		Me.Find31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find31.Size = New System.Drawing.Size(16, 16)
		Me.Find31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find31.TabIndex = 367
		Me.Find31.TabStop = False
		Me.Tcod30.AcceptsReturn = True
		Me.Tcod30.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod30.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod30.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod30.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod30, CType(0, Short))
		Me.Tcod30.Location = New System.Drawing.Point(24, 25)
		Me.Tcod30.MaxLength = 2
		Me.Tcod30.Name = "Tcod30"
		Me.Tcod30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod30.Size = New System.Drawing.Size(20, 15)
		Me.Tcod30.TabIndex = 128
		Me.Tcod30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim31.AcceptsReturn = True
		Me.Tkeim31.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim31.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim31, CType(1, Short))
		Me.Tkeim31.Location = New System.Drawing.Point(348, 46)
		Me.Tkeim31.MaxLength = 40
		Me.Tkeim31.Name = "Tkeim31"
		Me.Tkeim31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim31.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim31.TabIndex = 135
		Me.Tlen31.AcceptsReturn = True
		Me.Tlen31.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen31.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen31, CType(1, Short))
		Me.Tlen31.Location = New System.Drawing.Point(309, 46)
		Me.Tlen31.MaxLength = 2
		Me.Tlen31.Name = "Tlen31"
		Me.Tlen31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen31.Size = New System.Drawing.Size(20, 15)
		Me.Tlen31.TabIndex = 134
		Me.Tlen31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst31.AcceptsReturn = True
		Me.Tst31.BackColor = System.Drawing.SystemColors.Window
		Me.Tst31.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst31, CType(1, Short))
		Me.Tst31.Location = New System.Drawing.Point(252, 46)
		Me.Tst31.MaxLength = 4
		Me.Tst31.Name = "Tst31"
		Me.Tst31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst31.Size = New System.Drawing.Size(40, 15)
		Me.Tst31.TabIndex = 133
		Me.Tst31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find32.BackColor = System.Drawing.SystemColors.Control
		Me.Find32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find32.Image = CType(resources.GetObject("Find32.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find32, CType(32, Short))
		Me.Find32.Location = New System.Drawing.Point(3, 46)
		Me.Find32.Name = "Find32"
		Me.Find32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find32.Size = New System.Drawing.Size(16, 16)
		Me.Find32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find32.TabIndex = 369
		Me.Find32.TabStop = False
		Me.Tcod31.AcceptsReturn = True
		Me.Tcod31.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod31.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod31.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod31, CType(1, Short))
		Me.Tcod31.Location = New System.Drawing.Point(24, 46)
		Me.Tcod31.MaxLength = 2
		Me.Tcod31.Name = "Tcod31"
		Me.Tcod31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod31.Size = New System.Drawing.Size(20, 15)
		Me.Tcod31.TabIndex = 132
		Me.Tcod31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim32.AcceptsReturn = True
		Me.Tkeim32.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim32.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim32, CType(2, Short))
		Me.Tkeim32.Location = New System.Drawing.Point(348, 67)
		Me.Tkeim32.MaxLength = 40
		Me.Tkeim32.Name = "Tkeim32"
		Me.Tkeim32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim32.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim32.TabIndex = 139
		Me.Tlen32.AcceptsReturn = True
		Me.Tlen32.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen32.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen32, CType(2, Short))
		Me.Tlen32.Location = New System.Drawing.Point(309, 67)
		Me.Tlen32.MaxLength = 2
		Me.Tlen32.Name = "Tlen32"
		Me.Tlen32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen32.Size = New System.Drawing.Size(20, 15)
		Me.Tlen32.TabIndex = 138
		Me.Tlen32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst32.AcceptsReturn = True
		Me.Tst32.BackColor = System.Drawing.SystemColors.Window
		Me.Tst32.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst32, CType(2, Short))
		Me.Tst32.Location = New System.Drawing.Point(252, 67)
		Me.Tst32.MaxLength = 4
		Me.Tst32.Name = "Tst32"
		Me.Tst32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst32.Size = New System.Drawing.Size(40, 15)
		Me.Tst32.TabIndex = 137
		Me.Tst32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find33.BackColor = System.Drawing.SystemColors.Control
		Me.Find33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find33.Image = CType(resources.GetObject("Find33.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find33, CType(33, Short))
		Me.Find33.Location = New System.Drawing.Point(3, 67)
		Me.Find33.Name = "Find33"
		Me.Find33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find33.Size = New System.Drawing.Size(16, 16)
		Me.Find33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find33.TabIndex = 371
		Me.Find33.TabStop = False
		Me.Tcod32.AcceptsReturn = True
		Me.Tcod32.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod32.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod32, CType(2, Short))
		Me.Tcod32.Location = New System.Drawing.Point(24, 67)
		Me.Tcod32.MaxLength = 2
		Me.Tcod32.Name = "Tcod32"
		Me.Tcod32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod32.Size = New System.Drawing.Size(20, 15)
		Me.Tcod32.TabIndex = 136
		Me.Tcod32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim33.AcceptsReturn = True
		Me.Tkeim33.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim33.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim33, CType(3, Short))
		Me.Tkeim33.Location = New System.Drawing.Point(348, 88)
		Me.Tkeim33.MaxLength = 40
		Me.Tkeim33.Name = "Tkeim33"
		Me.Tkeim33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim33.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim33.TabIndex = 143
		Me.Tlen33.AcceptsReturn = True
		Me.Tlen33.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen33.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen33, CType(3, Short))
		Me.Tlen33.Location = New System.Drawing.Point(309, 88)
		Me.Tlen33.MaxLength = 2
		Me.Tlen33.Name = "Tlen33"
		Me.Tlen33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen33.Size = New System.Drawing.Size(20, 15)
		Me.Tlen33.TabIndex = 142
		Me.Tlen33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst33.AcceptsReturn = True
		Me.Tst33.BackColor = System.Drawing.SystemColors.Window
		Me.Tst33.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst33, CType(3, Short))
		Me.Tst33.Location = New System.Drawing.Point(252, 88)
		Me.Tst33.MaxLength = 4
		Me.Tst33.Name = "Tst33"
		Me.Tst33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst33.Size = New System.Drawing.Size(40, 15)
		Me.Tst33.TabIndex = 141
		Me.Tst33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find34.BackColor = System.Drawing.SystemColors.Control
		Me.Find34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find34.Image = CType(resources.GetObject("Find34.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find34, CType(34, Short))
		Me.Find34.Location = New System.Drawing.Point(3, 88)
		Me.Find34.Name = "Find34"
		Me.Find34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find34.Size = New System.Drawing.Size(16, 16)
		Me.Find34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find34.TabIndex = 373
		Me.Find34.TabStop = False
		Me.Tcod33.AcceptsReturn = True
		Me.Tcod33.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod33.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod33.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod33.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod33, CType(3, Short))
		Me.Tcod33.Location = New System.Drawing.Point(24, 88)
		Me.Tcod33.MaxLength = 2
		Me.Tcod33.Name = "Tcod33"
		Me.Tcod33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod33.Size = New System.Drawing.Size(20, 15)
		Me.Tcod33.TabIndex = 140
		Me.Tcod33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim34.AcceptsReturn = True
		Me.Tkeim34.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim34.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim34, CType(4, Short))
		Me.Tkeim34.Location = New System.Drawing.Point(348, 109)
		Me.Tkeim34.MaxLength = 40
		Me.Tkeim34.Name = "Tkeim34"
		Me.Tkeim34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim34.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim34.TabIndex = 147
		Me.Tlen34.AcceptsReturn = True
		Me.Tlen34.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen34.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen34, CType(4, Short))
		Me.Tlen34.Location = New System.Drawing.Point(309, 109)
		Me.Tlen34.MaxLength = 2
		Me.Tlen34.Name = "Tlen34"
		Me.Tlen34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen34.Size = New System.Drawing.Size(20, 15)
		Me.Tlen34.TabIndex = 146
		Me.Tlen34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst34.AcceptsReturn = True
		Me.Tst34.BackColor = System.Drawing.SystemColors.Window
		Me.Tst34.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst34, CType(4, Short))
		Me.Tst34.Location = New System.Drawing.Point(252, 109)
		Me.Tst34.MaxLength = 4
		Me.Tst34.Name = "Tst34"
		Me.Tst34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst34.Size = New System.Drawing.Size(40, 15)
		Me.Tst34.TabIndex = 145
		Me.Tst34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find35.BackColor = System.Drawing.SystemColors.Control
		Me.Find35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find35.Image = CType(resources.GetObject("Find35.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find35, CType(35, Short))
		Me.Find35.Location = New System.Drawing.Point(3, 109)
		Me.Find35.Name = "Find35"
		Me.Find35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find35.Size = New System.Drawing.Size(16, 16)
		Me.Find35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find35.TabIndex = 375
		Me.Find35.TabStop = False
		Me.Tcod34.AcceptsReturn = True
		Me.Tcod34.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod34.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod34.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod34.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod34, CType(4, Short))
		Me.Tcod34.Location = New System.Drawing.Point(24, 109)
		Me.Tcod34.MaxLength = 2
		Me.Tcod34.Name = "Tcod34"
		Me.Tcod34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod34.Size = New System.Drawing.Size(20, 15)
		Me.Tcod34.TabIndex = 144
		Me.Tcod34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim35.AcceptsReturn = True
		Me.Tkeim35.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim35.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim35, CType(5, Short))
		Me.Tkeim35.Location = New System.Drawing.Point(348, 130)
		Me.Tkeim35.MaxLength = 40
		Me.Tkeim35.Name = "Tkeim35"
		Me.Tkeim35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim35.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim35.TabIndex = 151
		Me.Tlen35.AcceptsReturn = True
		Me.Tlen35.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen35.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen35, CType(5, Short))
		Me.Tlen35.Location = New System.Drawing.Point(309, 130)
		Me.Tlen35.MaxLength = 2
		Me.Tlen35.Name = "Tlen35"
		Me.Tlen35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen35.Size = New System.Drawing.Size(20, 15)
		Me.Tlen35.TabIndex = 150
		Me.Tlen35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst35.AcceptsReturn = True
		Me.Tst35.BackColor = System.Drawing.SystemColors.Window
		Me.Tst35.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst35, CType(5, Short))
		Me.Tst35.Location = New System.Drawing.Point(252, 130)
		Me.Tst35.MaxLength = 4
		Me.Tst35.Name = "Tst35"
		Me.Tst35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst35.Size = New System.Drawing.Size(40, 15)
		Me.Tst35.TabIndex = 149
		Me.Tst35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find36.BackColor = System.Drawing.SystemColors.Control
		Me.Find36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find36.Image = CType(resources.GetObject("Find36.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find36, CType(36, Short))
		Me.Find36.Location = New System.Drawing.Point(3, 130)
		Me.Find36.Name = "Find36"
		Me.Find36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find36.Size = New System.Drawing.Size(16, 16)
		Me.Find36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find36.TabIndex = 377
		Me.Find36.TabStop = False
		Me.Tcod35.AcceptsReturn = True
		Me.Tcod35.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod35.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod35.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod35.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod35, CType(5, Short))
		Me.Tcod35.Location = New System.Drawing.Point(24, 130)
		Me.Tcod35.MaxLength = 2
		Me.Tcod35.Name = "Tcod35"
		Me.Tcod35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod35.Size = New System.Drawing.Size(20, 15)
		Me.Tcod35.TabIndex = 148
		Me.Tcod35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim36.AcceptsReturn = True
		Me.Tkeim36.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim36.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim36, CType(6, Short))
		Me.Tkeim36.Location = New System.Drawing.Point(348, 151)
		Me.Tkeim36.MaxLength = 40
		Me.Tkeim36.Name = "Tkeim36"
		Me.Tkeim36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim36.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim36.TabIndex = 155
		Me.Tlen36.AcceptsReturn = True
		Me.Tlen36.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen36.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen36, CType(6, Short))
		Me.Tlen36.Location = New System.Drawing.Point(309, 151)
		Me.Tlen36.MaxLength = 2
		Me.Tlen36.Name = "Tlen36"
		Me.Tlen36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen36.Size = New System.Drawing.Size(20, 15)
		Me.Tlen36.TabIndex = 154
		Me.Tlen36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst36.AcceptsReturn = True
		Me.Tst36.BackColor = System.Drawing.SystemColors.Window
		Me.Tst36.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst36, CType(6, Short))
		Me.Tst36.Location = New System.Drawing.Point(252, 151)
		Me.Tst36.MaxLength = 4
		Me.Tst36.Name = "Tst36"
		Me.Tst36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst36.Size = New System.Drawing.Size(40, 15)
		Me.Tst36.TabIndex = 153
		Me.Tst36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find37.BackColor = System.Drawing.SystemColors.Control
		Me.Find37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find37.Image = CType(resources.GetObject("Find37.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find37, CType(37, Short))
		Me.Find37.Location = New System.Drawing.Point(3, 151)
		Me.Find37.Name = "Find37"
		Me.Find37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find37.Size = New System.Drawing.Size(16, 16)
		Me.Find37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find37.TabIndex = 379
		Me.Find37.TabStop = False
		Me.Tcod36.AcceptsReturn = True
		Me.Tcod36.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod36.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod36.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod36.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod36, CType(6, Short))
		Me.Tcod36.Location = New System.Drawing.Point(24, 151)
		Me.Tcod36.MaxLength = 2
		Me.Tcod36.Name = "Tcod36"
		Me.Tcod36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod36.Size = New System.Drawing.Size(20, 15)
		Me.Tcod36.TabIndex = 152
		Me.Tcod36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim37.AcceptsReturn = True
		Me.Tkeim37.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim37.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim37, CType(7, Short))
		Me.Tkeim37.Location = New System.Drawing.Point(348, 172)
		Me.Tkeim37.MaxLength = 40
		Me.Tkeim37.Name = "Tkeim37"
		Me.Tkeim37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim37.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim37.TabIndex = 159
		Me.Tlen37.AcceptsReturn = True
		Me.Tlen37.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen37.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen37, CType(7, Short))
		Me.Tlen37.Location = New System.Drawing.Point(309, 172)
		Me.Tlen37.MaxLength = 2
		Me.Tlen37.Name = "Tlen37"
		Me.Tlen37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen37.Size = New System.Drawing.Size(20, 15)
		Me.Tlen37.TabIndex = 158
		Me.Tlen37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst37.AcceptsReturn = True
		Me.Tst37.BackColor = System.Drawing.SystemColors.Window
		Me.Tst37.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst37, CType(7, Short))
		Me.Tst37.Location = New System.Drawing.Point(252, 172)
		Me.Tst37.MaxLength = 4
		Me.Tst37.Name = "Tst37"
		Me.Tst37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst37.Size = New System.Drawing.Size(40, 15)
		Me.Tst37.TabIndex = 157
		Me.Tst37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find38.BackColor = System.Drawing.SystemColors.Control
		Me.Find38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find38.Image = CType(resources.GetObject("Find38.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find38, CType(38, Short))
		Me.Find38.Location = New System.Drawing.Point(3, 172)
		Me.Find38.Name = "Find38"
		Me.Find38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find38.Size = New System.Drawing.Size(16, 16)
		Me.Find38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find38.TabIndex = 381
		Me.Find38.TabStop = False
		Me.Tcod37.AcceptsReturn = True
		Me.Tcod37.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod37.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod37.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod37.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod37, CType(7, Short))
		Me.Tcod37.Location = New System.Drawing.Point(24, 172)
		Me.Tcod37.MaxLength = 2
		Me.Tcod37.Name = "Tcod37"
		Me.Tcod37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod37.Size = New System.Drawing.Size(20, 15)
		Me.Tcod37.TabIndex = 156
		Me.Tcod37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim38.AcceptsReturn = True
		Me.Tkeim38.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim38.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim38, CType(8, Short))
		Me.Tkeim38.Location = New System.Drawing.Point(348, 193)
		Me.Tkeim38.MaxLength = 40
		Me.Tkeim38.Name = "Tkeim38"
		Me.Tkeim38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim38.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim38.TabIndex = 163
		Me.Tlen38.AcceptsReturn = True
		Me.Tlen38.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen38.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen38, CType(8, Short))
		Me.Tlen38.Location = New System.Drawing.Point(309, 193)
		Me.Tlen38.MaxLength = 2
		Me.Tlen38.Name = "Tlen38"
		Me.Tlen38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen38.Size = New System.Drawing.Size(20, 15)
		Me.Tlen38.TabIndex = 162
		Me.Tlen38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst38.AcceptsReturn = True
		Me.Tst38.BackColor = System.Drawing.SystemColors.Window
		Me.Tst38.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst38, CType(8, Short))
		Me.Tst38.Location = New System.Drawing.Point(252, 193)
		Me.Tst38.MaxLength = 4
		Me.Tst38.Name = "Tst38"
		Me.Tst38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst38.Size = New System.Drawing.Size(40, 15)
		Me.Tst38.TabIndex = 161
		Me.Tst38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find39.BackColor = System.Drawing.SystemColors.Control
		Me.Find39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find39.Image = CType(resources.GetObject("Find39.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find39, CType(39, Short))
		Me.Find39.Location = New System.Drawing.Point(3, 193)
		Me.Find39.Name = "Find39"
		Me.Find39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find39.Size = New System.Drawing.Size(16, 16)
		Me.Find39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find39.TabIndex = 383
		Me.Find39.TabStop = False
		Me.Tcod38.AcceptsReturn = True
		Me.Tcod38.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
