Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
		'
		'Tcod38
		'
		Me.Tcod38.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod38.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod38.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod38, CType(8, Short))
		Me.Tcod38.Location = New System.Drawing.Point(24, 193)
		Me.Tcod38.MaxLength = 2
		Me.Tcod38.Name = "Tcod38"
		Me.Tcod38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod38.Size = New System.Drawing.Size(20, 15)
		Me.Tcod38.TabIndex = 160
		Me.Tcod38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim39
		'
		Me.Tkeim39.AcceptsReturn = True
		Me.Tkeim39.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim39.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim39, CType(9, Short))
		Me.Tkeim39.Location = New System.Drawing.Point(348, 214)
		Me.Tkeim39.MaxLength = 40
		Me.Tkeim39.Name = "Tkeim39"
		Me.Tkeim39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim39.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim39.TabIndex = 167
		'
		'Tlen39
		'
		Me.Tlen39.AcceptsReturn = True
		Me.Tlen39.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen39.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen39, CType(9, Short))
		Me.Tlen39.Location = New System.Drawing.Point(309, 214)
		Me.Tlen39.MaxLength = 2
		Me.Tlen39.Name = "Tlen39"
		Me.Tlen39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen39.Size = New System.Drawing.Size(20, 15)
		Me.Tlen39.TabIndex = 166
		Me.Tlen39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst39
		'
		Me.Tst39.AcceptsReturn = True
		Me.Tst39.BackColor = System.Drawing.SystemColors.Window
		Me.Tst39.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst39, CType(9, Short))
		Me.Tst39.Location = New System.Drawing.Point(252, 214)
		Me.Tst39.MaxLength = 4
		Me.Tst39.Name = "Tst39"
		Me.Tst39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst39.Size = New System.Drawing.Size(40, 15)
		Me.Tst39.TabIndex = 165
		Me.Tst39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find40
		'
		Me.Find40.BackColor = System.Drawing.SystemColors.Control
		Me.Find40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find40.Image = CType(resources.GetObject("Find40.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find40, CType(40, Short))
		Me.Find40.Location = New System.Drawing.Point(3, 214)
		Me.Find40.Name = "Find40"
		Me.Find40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find40.Size = New System.Drawing.Size(16, 16)
		Me.Find40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find40.TabIndex = 385
		Me.Find40.TabStop = False
		'
		'Tcod39
		'
		Me.Tcod39.AcceptsReturn = True
		Me.Tcod39.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod39.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod39.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod39.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod39, CType(9, Short))
		Me.Tcod39.Location = New System.Drawing.Point(24, 214)
		Me.Tcod39.MaxLength = 2
		Me.Tcod39.Name = "Tcod39"
		Me.Tcod39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod39.Size = New System.Drawing.Size(20, 15)
		Me.Tcod39.TabIndex = 164
		Me.Tcod39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tcod310
		'
		Me.Tcod310.AcceptsReturn = True
		Me.Tcod310.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod310.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod310.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod310.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod310, CType(10, Short))
		Me.Tcod310.Location = New System.Drawing.Point(24, 235)
		Me.Tcod310.MaxLength = 2
		Me.Tcod310.Name = "Tcod310"
		Me.Tcod310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod310.Size = New System.Drawing.Size(20, 15)
		Me.Tcod310.TabIndex = 168
		Me.Tcod310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find41
		'
		Me.Find41.BackColor = System.Drawing.SystemColors.Control
		Me.Find41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find41.Image = CType(resources.GetObject("Find41.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find41, CType(41, Short))
		Me.Find41.Location = New System.Drawing.Point(3, 235)
		Me.Find41.Name = "Find41"
		Me.Find41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find41.Size = New System.Drawing.Size(16, 16)
		Me.Find41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find41.TabIndex = 451
		Me.Find41.TabStop = False
		'
		'Tst310
		'
		Me.Tst310.AcceptsReturn = True
		Me.Tst310.BackColor = System.Drawing.SystemColors.Window
		Me.Tst310.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst310.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst310.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst310, CType(10, Short))
		Me.Tst310.Location = New System.Drawing.Point(252, 235)
		Me.Tst310.MaxLength = 4
		Me.Tst310.Name = "Tst310"
		Me.Tst310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst310.Size = New System.Drawing.Size(40, 15)
		Me.Tst310.TabIndex = 169
		Me.Tst310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen310
		'
		Me.Tlen310.AcceptsReturn = True
		Me.Tlen310.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen310.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen310.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen310.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen310, CType(10, Short))
		Me.Tlen310.Location = New System.Drawing.Point(309, 235)
		Me.Tlen310.MaxLength = 2
		Me.Tlen310.Name = "Tlen310"
		Me.Tlen310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen310.Size = New System.Drawing.Size(20, 15)
		Me.Tlen310.TabIndex = 170
		Me.Tlen310.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim310
		'
		Me.Tkeim310.AcceptsReturn = True
		Me.Tkeim310.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim310.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim310.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim310.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim310, CType(10, Short))
		Me.Tkeim310.Location = New System.Drawing.Point(348, 235)
		Me.Tkeim310.MaxLength = 40
		Me.Tkeim310.Name = "Tkeim310"
		Me.Tkeim310.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim310.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim310.TabIndex = 171
		'
		'Tcod311
		'
		Me.Tcod311.AcceptsReturn = True
		Me.Tcod311.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod311.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod311.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod311.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod311, CType(11, Short))
		Me.Tcod311.Location = New System.Drawing.Point(24, 256)
		Me.Tcod311.MaxLength = 2
		Me.Tcod311.Name = "Tcod311"
		Me.Tcod311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod311.Size = New System.Drawing.Size(20, 15)
		Me.Tcod311.TabIndex = 172
		Me.Tcod311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find42
		'
		Me.Find42.BackColor = System.Drawing.SystemColors.Control
		Me.Find42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find42.Image = CType(resources.GetObject("Find42.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find42, CType(42, Short))
		Me.Find42.Location = New System.Drawing.Point(3, 256)
		Me.Find42.Name = "Find42"
		Me.Find42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find42.Size = New System.Drawing.Size(16, 16)
		Me.Find42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find42.TabIndex = 452
		Me.Find42.TabStop = False
		'
		'Tst311
		'
		Me.Tst311.AcceptsReturn = True
		Me.Tst311.BackColor = System.Drawing.SystemColors.Window
		Me.Tst311.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst311.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst311.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst311, CType(11, Short))
		Me.Tst311.Location = New System.Drawing.Point(252, 256)
		Me.Tst311.MaxLength = 4
		Me.Tst311.Name = "Tst311"
		Me.Tst311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst311.Size = New System.Drawing.Size(40, 15)
		Me.Tst311.TabIndex = 173
		Me.Tst311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen311
		'
		Me.Tlen311.AcceptsReturn = True
		Me.Tlen311.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen311.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen311.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen311.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen311, CType(11, Short))
		Me.Tlen311.Location = New System.Drawing.Point(309, 256)
		Me.Tlen311.MaxLength = 2
		Me.Tlen311.Name = "Tlen311"
		Me.Tlen311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen311.Size = New System.Drawing.Size(20, 15)
		Me.Tlen311.TabIndex = 174
		Me.Tlen311.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim311
		'
		Me.Tkeim311.AcceptsReturn = True
		Me.Tkeim311.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim311.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim311.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim311.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim311, CType(11, Short))
		Me.Tkeim311.Location = New System.Drawing.Point(348, 256)
		Me.Tkeim311.MaxLength = 40
		Me.Tkeim311.Name = "Tkeim311"
		Me.Tkeim311.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim311.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim311.TabIndex = 175
		'
		'Tcod312
		'
		Me.Tcod312.AcceptsReturn = True
		Me.Tcod312.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod312.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod312.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod312.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod312, CType(12, Short))
		Me.Tcod312.Location = New System.Drawing.Point(24, 277)
		Me.Tcod312.MaxLength = 2
		Me.Tcod312.Name = "Tcod312"
		Me.Tcod312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod312.Size = New System.Drawing.Size(20, 15)
		Me.Tcod312.TabIndex = 176
		Me.Tcod312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find43
		'
		Me.Find43.BackColor = System.Drawing.SystemColors.Control
		Me.Find43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find43.Image = CType(resources.GetObject("Find43.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find43, CType(43, Short))
		Me.Find43.Location = New System.Drawing.Point(3, 277)
		Me.Find43.Name = "Find43"
		Me.Find43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find43.Size = New System.Drawing.Size(16, 16)
		Me.Find43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find43.TabIndex = 453
		Me.Find43.TabStop = False
		'
		'Tst312
		'
		Me.Tst312.AcceptsReturn = True
		Me.Tst312.BackColor = System.Drawing.SystemColors.Window
		Me.Tst312.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst312.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst312.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst312, CType(12, Short))
		Me.Tst312.Location = New System.Drawing.Point(252, 277)
		Me.Tst312.MaxLength = 4
		Me.Tst312.Name = "Tst312"
		Me.Tst312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst312.Size = New System.Drawing.Size(40, 15)
		Me.Tst312.TabIndex = 177
		Me.Tst312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen312
		'
		Me.Tlen312.AcceptsReturn = True
		Me.Tlen312.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen312.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen312.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen312.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen312, CType(12, Short))
		Me.Tlen312.Location = New System.Drawing.Point(309, 277)
		Me.Tlen312.MaxLength = 2
		Me.Tlen312.Name = "Tlen312"
		Me.Tlen312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen312.Size = New System.Drawing.Size(20, 15)
		Me.Tlen312.TabIndex = 178
		Me.Tlen312.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim312
		'
		Me.Tkeim312.AcceptsReturn = True
		Me.Tkeim312.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim312.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim312.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim312.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim312, CType(12, Short))
		Me.Tkeim312.Location = New System.Drawing.Point(348, 277)
		Me.Tkeim312.MaxLength = 40
		Me.Tkeim312.Name = "Tkeim312"
		Me.Tkeim312.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim312.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim312.TabIndex = 179
		'
		'Tcod313
		'
		Me.Tcod313.AcceptsReturn = True
		Me.Tcod313.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod313.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod313.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod313.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod313, CType(13, Short))
		Me.Tcod313.Location = New System.Drawing.Point(24, 298)
		Me.Tcod313.MaxLength = 2
		Me.Tcod313.Name = "Tcod313"
		Me.Tcod313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod313.Size = New System.Drawing.Size(20, 15)
		Me.Tcod313.TabIndex = 180
		Me.Tcod313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find44
		'
		Me.Find44.BackColor = System.Drawing.SystemColors.Control
		Me.Find44.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find44.Image = CType(resources.GetObject("Find44.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find44, CType(44, Short))
		Me.Find44.Location = New System.Drawing.Point(3, 298)
		Me.Find44.Name = "Find44"
		Me.Find44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find44.Size = New System.Drawing.Size(16, 16)
		Me.Find44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find44.TabIndex = 457
		Me.Find44.TabStop = False
		'
		'Tst313
		'
		Me.Tst313.AcceptsReturn = True
		Me.Tst313.BackColor = System.Drawing.SystemColors.Window
		Me.Tst313.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst313.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst313.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst313, CType(13, Short))
		Me.Tst313.Location = New System.Drawing.Point(252, 298)
		Me.Tst313.MaxLength = 4
		Me.Tst313.Name = "Tst313"
		Me.Tst313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst313.Size = New System.Drawing.Size(40, 15)
		Me.Tst313.TabIndex = 181
		Me.Tst313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen313
		'
		Me.Tlen313.AcceptsReturn = True
		Me.Tlen313.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen313.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen313.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen313.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen313, CType(13, Short))
		Me.Tlen313.Location = New System.Drawing.Point(309, 298)
		Me.Tlen313.MaxLength = 2
		Me.Tlen313.Name = "Tlen313"
		Me.Tlen313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen313.Size = New System.Drawing.Size(20, 15)
		Me.Tlen313.TabIndex = 182
		Me.Tlen313.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim313
		'
		Me.Tkeim313.AcceptsReturn = True
		Me.Tkeim313.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim313.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim313.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim313.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim313, CType(13, Short))
		Me.Tkeim313.Location = New System.Drawing.Point(348, 298)
		Me.Tkeim313.MaxLength = 40
		Me.Tkeim313.Name = "Tkeim313"
		Me.Tkeim313.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim313.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim313.TabIndex = 183
		'
		'Tcod314
		'
		Me.Tcod314.AcceptsReturn = True
		Me.Tcod314.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod314.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod314.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod314.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod3.SetIndex(Me.Tcod314, CType(14, Short))
		Me.Tcod314.Location = New System.Drawing.Point(24, 319)
		Me.Tcod314.MaxLength = 2
		Me.Tcod314.Name = "Tcod314"
		Me.Tcod314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod314.Size = New System.Drawing.Size(20, 15)
		Me.Tcod314.TabIndex = 184
		Me.Tcod314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find45
		'
		Me.Find45.BackColor = System.Drawing.SystemColors.Control
		Me.Find45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find45.Image = CType(resources.GetObject("Find45.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find45, CType(45, Short))
		Me.Find45.Location = New System.Drawing.Point(3, 319)
		Me.Find45.Name = "Find45"
		Me.Find45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find45.Size = New System.Drawing.Size(16, 16)
		Me.Find45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find45.TabIndex = 459
		Me.Find45.TabStop = False
		'
		'Tst314
		'
		Me.Tst314.AcceptsReturn = True
		Me.Tst314.BackColor = System.Drawing.SystemColors.Window
		Me.Tst314.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst314.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst314.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst3.SetIndex(Me.Tst314, CType(14, Short))
		Me.Tst314.Location = New System.Drawing.Point(252, 319)
		Me.Tst314.MaxLength = 4
		Me.Tst314.Name = "Tst314"
		Me.Tst314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst314.Size = New System.Drawing.Size(40, 15)
		Me.Tst314.TabIndex = 185
		Me.Tst314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen314
		'
		Me.Tlen314.AcceptsReturn = True
		Me.Tlen314.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen314.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen314.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen314.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen3.SetIndex(Me.Tlen314, CType(14, Short))
		Me.Tlen314.Location = New System.Drawing.Point(309, 319)
		Me.Tlen314.MaxLength = 2
		Me.Tlen314.Name = "Tlen314"
		Me.Tlen314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen314.Size = New System.Drawing.Size(20, 15)
		Me.Tlen314.TabIndex = 186
		Me.Tlen314.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim314
		'
		Me.Tkeim314.AcceptsReturn = True
		Me.Tkeim314.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim314.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim314.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim314.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim3.SetIndex(Me.Tkeim314, CType(14, Short))
		Me.Tkeim314.Location = New System.Drawing.Point(348, 319)
		Me.Tkeim314.MaxLength = 40
		Me.Tkeim314.Name = "Tkeim314"
		Me.Tkeim314.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim314.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim314.TabIndex = 187
		'
		'TrapTabTabPage4
		'
		Me.TrapTabTabPage4.Controls.Add(Me.Lbl10)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper40)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper41)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper42)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper43)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper44)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper45)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper46)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper47)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper48)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper49)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper410)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper411)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper412)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper413)
		Me.TrapTabTabPage4.Controls.Add(Me.Tper414)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim40)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen40)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst40)
		Me.TrapTabTabPage4.Controls.Add(Me.Find46)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod40)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim41)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen41)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst41)
		Me.TrapTabTabPage4.Controls.Add(Me.Find47)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod41)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim42)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen42)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst42)
		Me.TrapTabTabPage4.Controls.Add(Me.Find48)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod42)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim43)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen43)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst43)
		Me.TrapTabTabPage4.Controls.Add(Me.Find49)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod43)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim44)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen44)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst44)
		Me.TrapTabTabPage4.Controls.Add(Me.Find50)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod44)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim45)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen45)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst45)
		Me.TrapTabTabPage4.Controls.Add(Me.Find51)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod45)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim46)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen46)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst46)
		Me.TrapTabTabPage4.Controls.Add(Me.Find52)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod46)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim47)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen47)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst47)
		Me.TrapTabTabPage4.Controls.Add(Me.Find53)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod47)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim48)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen48)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst48)
		Me.TrapTabTabPage4.Controls.Add(Me.Find54)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod48)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim49)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen49)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst49)
		Me.TrapTabTabPage4.Controls.Add(Me.Find55)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod49)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod410)
		Me.TrapTabTabPage4.Controls.Add(Me.Find56)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst410)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen410)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim410)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod411)
		Me.TrapTabTabPage4.Controls.Add(Me.Find57)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst411)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen411)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim411)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod412)
		Me.TrapTabTabPage4.Controls.Add(Me.Find58)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst412)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen412)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim412)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod413)
		Me.TrapTabTabPage4.Controls.Add(Me.Find59)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst413)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen413)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim413)
		Me.TrapTabTabPage4.Controls.Add(Me.Tcod414)
		Me.TrapTabTabPage4.Controls.Add(Me.Find60)
		Me.TrapTabTabPage4.Controls.Add(Me.Tst414)
		Me.TrapTabTabPage4.Controls.Add(Me.Tlen414)
		Me.TrapTabTabPage4.Controls.Add(Me.Tkeim414)
		Me.TrapTabTabPage4.Location = New System.Drawing.Point(4, 22)
		Me.TrapTabTabPage4.Name = "TrapTabTabPage4"
		Me.TrapTabTabPage4.Size = New System.Drawing.Size(689, 347)
		Me.TrapTabTabPage4.TabIndex = 4
		Me.TrapTabTabPage4.Text = "Γραμμή 4"
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 4)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(674, 18)
		Me.Lbl10.TabIndex = 345
		Me.Lbl10.Text = "Πεδίο Περιγραφή                 Αρχή Μήκος Κείμενο"
		'
		'Tper40
		'
		Me.Tper40.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper40.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper40, CType(0, Short))
		Me.Tper40.Location = New System.Drawing.Point(51, 25)
		Me.Tper40.Name = "Tper40"
		Me.Tper40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper40.Size = New System.Drawing.Size(197, 18)
		Me.Tper40.TabIndex = 388
		'
		'Tper41
		'
		Me.Tper41.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper41.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper41, CType(1, Short))
		Me.Tper41.Location = New System.Drawing.Point(51, 46)
		Me.Tper41.Name = "Tper41"
		Me.Tper41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper41.Size = New System.Drawing.Size(197, 18)
		Me.Tper41.TabIndex = 390
		'
		'Tper42
		'
		Me.Tper42.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper42.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper42, CType(2, Short))
		Me.Tper42.Location = New System.Drawing.Point(51, 67)
		Me.Tper42.Name = "Tper42"
		Me.Tper42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper42.Size = New System.Drawing.Size(197, 18)
		Me.Tper42.TabIndex = 392
		'
		'Tper43
		'
		Me.Tper43.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper43.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper43, CType(3, Short))
		Me.Tper43.Location = New System.Drawing.Point(51, 88)
		Me.Tper43.Name = "Tper43"
		Me.Tper43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper43.Size = New System.Drawing.Size(197, 18)
		Me.Tper43.TabIndex = 394
		'
		'Tper44
		'
		Me.Tper44.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper44.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper44.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper44, CType(4, Short))
		Me.Tper44.Location = New System.Drawing.Point(51, 109)
		Me.Tper44.Name = "Tper44"
		Me.Tper44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper44.Size = New System.Drawing.Size(197, 18)
		Me.Tper44.TabIndex = 396
		'
		'Tper45
		'
		Me.Tper45.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper45.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper45, CType(5, Short))
		Me.Tper45.Location = New System.Drawing.Point(51, 130)
		Me.Tper45.Name = "Tper45"
		Me.Tper45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper45.Size = New System.Drawing.Size(197, 18)
		Me.Tper45.TabIndex = 398
		'
		'Tper46
		'
		Me.Tper46.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper46.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper46.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper46, CType(6, Short))
		Me.Tper46.Location = New System.Drawing.Point(51, 151)
		Me.Tper46.Name = "Tper46"
		Me.Tper46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper46.Size = New System.Drawing.Size(197, 18)
		Me.Tper46.TabIndex = 400
		'
		'Tper47
		'
		Me.Tper47.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper47.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper47.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper47, CType(7, Short))
		Me.Tper47.Location = New System.Drawing.Point(51, 172)
		Me.Tper47.Name = "Tper47"
		Me.Tper47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper47.Size = New System.Drawing.Size(197, 18)
		Me.Tper47.TabIndex = 402
		'
		'Tper48
		'
		Me.Tper48.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper48.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper48.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper48, CType(8, Short))
		Me.Tper48.Location = New System.Drawing.Point(51, 193)
		Me.Tper48.Name = "Tper48"
		Me.Tper48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper48.Size = New System.Drawing.Size(197, 18)
		Me.Tper48.TabIndex = 404
		'
		'Tper49
		'
		Me.Tper49.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper49.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper49, CType(9, Short))
		Me.Tper49.Location = New System.Drawing.Point(51, 214)
		Me.Tper49.Name = "Tper49"
		Me.Tper49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper49.Size = New System.Drawing.Size(197, 18)
		Me.Tper49.TabIndex = 406
		'
		'Tper410
		'
		Me.Tper410.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper410.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper410.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper410, CType(10, Short))
		Me.Tper410.Location = New System.Drawing.Point(51, 235)
		Me.Tper410.Name = "Tper410"
		Me.Tper410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper410.Size = New System.Drawing.Size(197, 18)
		Me.Tper410.TabIndex = 464
		'
		'Tper411
		'
		Me.Tper411.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper411.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper411.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper411, CType(11, Short))
		Me.Tper411.Location = New System.Drawing.Point(51, 256)
		Me.Tper411.Name = "Tper411"
		Me.Tper411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper411.Size = New System.Drawing.Size(197, 18)
		Me.Tper411.TabIndex = 465
		'
		'Tper412
		'
		Me.Tper412.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper412.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper412.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper412, CType(12, Short))
		Me.Tper412.Location = New System.Drawing.Point(51, 277)
		Me.Tper412.Name = "Tper412"
		Me.Tper412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper412.Size = New System.Drawing.Size(197, 18)
		Me.Tper412.TabIndex = 466
		'
		'Tper413
		'
		Me.Tper413.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper413.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper413.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper413, CType(13, Short))
		Me.Tper413.Location = New System.Drawing.Point(51, 298)
		Me.Tper413.Name = "Tper413"
		Me.Tper413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper413.Size = New System.Drawing.Size(197, 18)
		Me.Tper413.TabIndex = 468
		'
		'Tper414
		'
		Me.Tper414.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper414.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper414.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper4.SetIndex(Me.Tper414, CType(14, Short))
		Me.Tper414.Location = New System.Drawing.Point(51, 319)
		Me.Tper414.Name = "Tper414"
		Me.Tper414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper414.Size = New System.Drawing.Size(197, 18)
		Me.Tper414.TabIndex = 470
		'
		'Tkeim40
		'
		Me.Tkeim40.AcceptsReturn = True
		Me.Tkeim40.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim40.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim40, CType(0, Short))
		Me.Tkeim40.Location = New System.Drawing.Point(348, 25)
		Me.Tkeim40.MaxLength = 40
		Me.Tkeim40.Name = "Tkeim40"
		Me.Tkeim40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim40.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim40.TabIndex = 191
		'
		'Tlen40
		'
		Me.Tlen40.AcceptsReturn = True
		Me.Tlen40.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen40.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen40, CType(0, Short))
		Me.Tlen40.Location = New System.Drawing.Point(309, 25)
		Me.Tlen40.MaxLength = 2
		Me.Tlen40.Name = "Tlen40"
		Me.Tlen40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen40.Size = New System.Drawing.Size(20, 15)
		Me.Tlen40.TabIndex = 190
		Me.Tlen40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst40
		'
		Me.Tst40.AcceptsReturn = True
		Me.Tst40.BackColor = System.Drawing.SystemColors.Window
		Me.Tst40.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst40, CType(0, Short))
		Me.Tst40.Location = New System.Drawing.Point(252, 25)
		Me.Tst40.MaxLength = 4
		Me.Tst40.Name = "Tst40"
		Me.Tst40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst40.Size = New System.Drawing.Size(40, 15)
		Me.Tst40.TabIndex = 189
		Me.Tst40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find46
		'
		Me.Find46.BackColor = System.Drawing.SystemColors.Control
		Me.Find46.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find46.Image = CType(resources.GetObject("Find46.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find46, CType(46, Short))
		Me.Find46.Location = New System.Drawing.Point(3, 25)
		Me.Find46.Name = "Find46"
		Me.Find46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find46.Size = New System.Drawing.Size(16, 16)
		Me.Find46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find46.TabIndex = 387
		Me.Find46.TabStop = False
		'
		'Tcod40
		'
		Me.Tcod40.AcceptsReturn = True
		Me.Tcod40.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod40.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod40.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod40.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod40, CType(0, Short))
		Me.Tcod40.Location = New System.Drawing.Point(24, 25)
		Me.Tcod40.MaxLength = 2
		Me.Tcod40.Name = "Tcod40"
		Me.Tcod40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod40.Size = New System.Drawing.Size(20, 15)
		Me.Tcod40.TabIndex = 188
		Me.Tcod40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim41
		'
		Me.Tkeim41.AcceptsReturn = True
		Me.Tkeim41.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim41.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim41, CType(1, Short))
		Me.Tkeim41.Location = New System.Drawing.Point(348, 46)
		Me.Tkeim41.MaxLength = 40
		Me.Tkeim41.Name = "Tkeim41"
		Me.Tkeim41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim41.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim41.TabIndex = 195
		'
		'Tlen41
		'
		Me.Tlen41.AcceptsReturn = True
		Me.Tlen41.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen41.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen41, CType(1, Short))
		Me.Tlen41.Location = New System.Drawing.Point(309, 46)
		Me.Tlen41.MaxLength = 2
		Me.Tlen41.Name = "Tlen41"
		Me.Tlen41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen41.Size = New System.Drawing.Size(20, 15)
		Me.Tlen41.TabIndex = 194
		Me.Tlen41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst41
		'
		Me.Tst41.AcceptsReturn = True
		Me.Tst41.BackColor = System.Drawing.SystemColors.Window
		Me.Tst41.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst41, CType(1, Short))
		Me.Tst41.Location = New System.Drawing.Point(252, 46)
		Me.Tst41.MaxLength = 4
		Me.Tst41.Name = "Tst41"
		Me.Tst41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst41.Size = New System.Drawing.Size(40, 15)
		Me.Tst41.TabIndex = 193
		Me.Tst41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find47
		'
		Me.Find47.BackColor = System.Drawing.SystemColors.Control
		Me.Find47.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find47.Image = CType(resources.GetObject("Find47.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find47, CType(47, Short))
		Me.Find47.Location = New System.Drawing.Point(3, 46)
		Me.Find47.Name = "Find47"
		Me.Find47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find47.Size = New System.Drawing.Size(16, 16)
		Me.Find47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find47.TabIndex = 389
		Me.Find47.TabStop = False
		'
		'Tcod41
		'
		Me.Tcod41.AcceptsReturn = True
		Me.Tcod41.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod41.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod41.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod41.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod41, CType(1, Short))
		Me.Tcod41.Location = New System.Drawing.Point(24, 46)
		Me.Tcod41.MaxLength = 2
		Me.Tcod41.Name = "Tcod41"
		Me.Tcod41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod41.Size = New System.Drawing.Size(20, 15)
		Me.Tcod41.TabIndex = 192
		Me.Tcod41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim42
		'
		Me.Tkeim42.AcceptsReturn = True
		Me.Tkeim42.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim42.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim42, CType(2, Short))
		Me.Tkeim42.Location = New System.Drawing.Point(348, 67)
		Me.Tkeim42.MaxLength = 40
		Me.Tkeim42.Name = "Tkeim42"
		Me.Tkeim42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim42.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim42.TabIndex = 199
		'
		'Tlen42
		'
		Me.Tlen42.AcceptsReturn = True
		Me.Tlen42.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen42.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen42, CType(2, Short))
		Me.Tlen42.Location = New System.Drawing.Point(309, 67)
		Me.Tlen42.MaxLength = 2
		Me.Tlen42.Name = "Tlen42"
		Me.Tlen42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen42.Size = New System.Drawing.Size(20, 15)
		Me.Tlen42.TabIndex = 198
		Me.Tlen42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst42
		'
		Me.Tst42.AcceptsReturn = True
		Me.Tst42.BackColor = System.Drawing.SystemColors.Window
		Me.Tst42.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst42, CType(2, Short))
		Me.Tst42.Location = New System.Drawing.Point(252, 67)
		Me.Tst42.MaxLength = 4
		Me.Tst42.Name = "Tst42"
		Me.Tst42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst42.Size = New System.Drawing.Size(40, 15)
		Me.Tst42.TabIndex = 197
		Me.Tst42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find48
		'
		Me.Find48.BackColor = System.Drawing.SystemColors.Control
		Me.Find48.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find48.Image = CType(resources.GetObject("Find48.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find48, CType(48, Short))
		Me.Find48.Location = New System.Drawing.Point(3, 67)
		Me.Find48.Name = "Find48"
		Me.Find48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find48.Size = New System.Drawing.Size(16, 16)
		Me.Find48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find48.TabIndex = 391
		Me.Find48.TabStop = False
		'
		'Tcod42
		'
		Me.Tcod42.AcceptsReturn = True
		Me.Tcod42.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod42.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod42.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod42.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod42, CType(2, Short))
		Me.Tcod42.Location = New System.Drawing.Point(24, 67)
		Me.Tcod42.MaxLength = 2
		Me.Tcod42.Name = "Tcod42"
		Me.Tcod42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod42.Size = New System.Drawing.Size(20, 15)
		Me.Tcod42.TabIndex = 196
		Me.Tcod42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim43
		'
		Me.Tkeim43.AcceptsReturn = True
		Me.Tkeim43.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim43.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim43, CType(3, Short))
		Me.Tkeim43.Location = New System.Drawing.Point(348, 88)
		Me.Tkeim43.MaxLength = 40
		Me.Tkeim43.Name = "Tkeim43"
		Me.Tkeim43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim43.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim43.TabIndex = 203
		'
		'Tlen43
		'
		Me.Tlen43.AcceptsReturn = True
		Me.Tlen43.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen43.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen43, CType(3, Short))
		Me.Tlen43.Location = New System.Drawing.Point(309, 88)
		Me.Tlen43.MaxLength = 2
		Me.Tlen43.Name = "Tlen43"
		Me.Tlen43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen43.Size = New System.Drawing.Size(20, 15)
		Me.Tlen43.TabIndex = 202
		Me.Tlen43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst43
		'
		Me.Tst43.AcceptsReturn = True
		Me.Tst43.BackColor = System.Drawing.SystemColors.Window
		Me.Tst43.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst43, CType(3, Short))
		Me.Tst43.Location = New System.Drawing.Point(252, 88)
		Me.Tst43.MaxLength = 4
		Me.Tst43.Name = "Tst43"
		Me.Tst43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst43.Size = New System.Drawing.Size(40, 15)
		Me.Tst43.TabIndex = 201
		Me.Tst43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find49
		'
		Me.Find49.BackColor = System.Drawing.SystemColors.Control
		Me.Find49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find49.Image = CType(resources.GetObject("Find49.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find49, CType(49, Short))
		Me.Find49.Location = New System.Drawing.Point(3, 88)
		Me.Find49.Name = "Find49"
		Me.Find49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find49.Size = New System.Drawing.Size(16, 16)
		Me.Find49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find49.TabIndex = 393
		Me.Find49.TabStop = False
		'
		'Tcod43
		'
		Me.Tcod43.AcceptsReturn = True
		Me.Tcod43.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod43.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod43.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod43.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod43, CType(3, Short))
		Me.Tcod43.Location = New System.Drawing.Point(24, 88)
		Me.Tcod43.MaxLength = 2
		Me.Tcod43.Name = "Tcod43"
		Me.Tcod43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod43.Size = New System.Drawing.Size(20, 15)
		Me.Tcod43.TabIndex = 200
		Me.Tcod43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim44
		'
		Me.Tkeim44.AcceptsReturn = True
		Me.Tkeim44.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim44.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim44, CType(4, Short))
		Me.Tkeim44.Location = New System.Drawing.Point(348, 109)
		Me.Tkeim44.MaxLength = 40
		Me.Tkeim44.Name = "Tkeim44"
		Me.Tkeim44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim44.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim44.TabIndex = 207
		'
		'Tlen44
		'
		Me.Tlen44.AcceptsReturn = True
		Me.Tlen44.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen44.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen44, CType(4, Short))
		Me.Tlen44.Location = New System.Drawing.Point(309, 109)
		Me.Tlen44.MaxLength = 2
		Me.Tlen44.Name = "Tlen44"
		Me.Tlen44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen44.Size = New System.Drawing.Size(20, 15)
		Me.Tlen44.TabIndex = 206
		Me.Tlen44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst44
		'
		Me.Tst44.AcceptsReturn = True
		Me.Tst44.BackColor = System.Drawing.SystemColors.Window
		Me.Tst44.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst44, CType(4, Short))
		Me.Tst44.Location = New System.Drawing.Point(252, 109)
		Me.Tst44.MaxLength = 4
		Me.Tst44.Name = "Tst44"
		Me.Tst44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst44.Size = New System.Drawing.Size(40, 15)
		Me.Tst44.TabIndex = 205
		Me.Tst44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find50
		'
		Me.Find50.BackColor = System.Drawing.SystemColors.Control
		Me.Find50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find50.Image = CType(resources.GetObject("Find50.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find50, CType(50, Short))
		Me.Find50.Location = New System.Drawing.Point(3, 109)
		Me.Find50.Name = "Find50"
		Me.Find50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find50.Size = New System.Drawing.Size(16, 16)
		Me.Find50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find50.TabIndex = 395
		Me.Find50.TabStop = False
		'
		'Tcod44
		'
		Me.Tcod44.AcceptsReturn = True
		Me.Tcod44.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod44.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod44.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod44.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod44, CType(4, Short))
		Me.Tcod44.Location = New System.Drawing.Point(24, 109)
		Me.Tcod44.MaxLength = 2
		Me.Tcod44.Name = "Tcod44"
		Me.Tcod44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod44.Size = New System.Drawing.Size(20, 15)
		Me.Tcod44.TabIndex = 204
		Me.Tcod44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim45
		'
		Me.Tkeim45.AcceptsReturn = True
		Me.Tkeim45.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim45.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim45, CType(5, Short))
		Me.Tkeim45.Location = New System.Drawing.Point(348, 130)
		Me.Tkeim45.MaxLength = 40
		Me.Tkeim45.Name = "Tkeim45"
		Me.Tkeim45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim45.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim45.TabIndex = 211
		'
		'Tlen45
		'
		Me.Tlen45.AcceptsReturn = True
		Me.Tlen45.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen45.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen45, CType(5, Short))
		Me.Tlen45.Location = New System.Drawing.Point(309, 130)
		Me.Tlen45.MaxLength = 2
		Me.Tlen45.Name = "Tlen45"
		Me.Tlen45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen45.Size = New System.Drawing.Size(20, 15)
		Me.Tlen45.TabIndex = 210
		Me.Tlen45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst45
		'
		Me.Tst45.AcceptsReturn = True
		Me.Tst45.BackColor = System.Drawing.SystemColors.Window
		Me.Tst45.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst45, CType(5, Short))
		Me.Tst45.Location = New System.Drawing.Point(252, 130)
		Me.Tst45.MaxLength = 4
		Me.Tst45.Name = "Tst45"
		Me.Tst45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst45.Size = New System.Drawing.Size(40, 15)
		Me.Tst45.TabIndex = 209
		Me.Tst45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find51
		'
		Me.Find51.BackColor = System.Drawing.SystemColors.Control
		Me.Find51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find51.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find51.Image = CType(resources.GetObject("Find51.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find51, CType(51, Short))
		Me.Find51.Location = New System.Drawing.Point(3, 130)
		Me.Find51.Name = "Find51"
		Me.Find51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find51.Size = New System.Drawing.Size(16, 16)
		Me.Find51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find51.TabIndex = 397
		Me.Find51.TabStop = False
		'
		'Tcod45
		'
		Me.Tcod45.AcceptsReturn = True
		Me.Tcod45.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod45.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod45.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod45.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod45, CType(5, Short))
		Me.Tcod45.Location = New System.Drawing.Point(24, 130)
		Me.Tcod45.MaxLength = 2
		Me.Tcod45.Name = "Tcod45"
		Me.Tcod45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod45.Size = New System.Drawing.Size(20, 15)
		Me.Tcod45.TabIndex = 208
		Me.Tcod45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim46
		'
		Me.Tkeim46.AcceptsReturn = True
		Me.Tkeim46.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim46.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim46, CType(6, Short))
		Me.Tkeim46.Location = New System.Drawing.Point(348, 151)
		Me.Tkeim46.MaxLength = 40
		Me.Tkeim46.Name = "Tkeim46"
		Me.Tkeim46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim46.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim46.TabIndex = 215
		'
		'Tlen46
		'
		Me.Tlen46.AcceptsReturn = True
		Me.Tlen46.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen46.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen46, CType(6, Short))
		Me.Tlen46.Location = New System.Drawing.Point(309, 151)
	End Sub
#End Region
End Class
