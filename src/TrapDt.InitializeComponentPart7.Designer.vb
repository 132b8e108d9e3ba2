Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
		'
		'Tcod53
		'
		Me.Tcod53.AcceptsReturn = True
		Me.Tcod53.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod53.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod53.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod53.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod53, CType(3, Short))
		Me.Tcod53.Location = New System.Drawing.Point(24, 88)
		Me.Tcod53.MaxLength = 2
		Me.Tcod53.Name = "Tcod53"
		Me.Tcod53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod53.Size = New System.Drawing.Size(20, 15)
		Me.Tcod53.TabIndex = 260
		Me.Tcod53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim54
		'
		Me.Tkeim54.AcceptsReturn = True
		Me.Tkeim54.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim54.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim54.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim54.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim54, CType(4, Short))
		Me.Tkeim54.Location = New System.Drawing.Point(348, 109)
		Me.Tkeim54.MaxLength = 40
		Me.Tkeim54.Name = "Tkeim54"
		Me.Tkeim54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim54.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim54.TabIndex = 267
		'
		'Tlen54
		'
		Me.Tlen54.AcceptsReturn = True
		Me.Tlen54.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen54.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen54.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen54.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen54, CType(4, Short))
		Me.Tlen54.Location = New System.Drawing.Point(309, 109)
		Me.Tlen54.MaxLength = 2
		Me.Tlen54.Name = "Tlen54"
		Me.Tlen54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen54.Size = New System.Drawing.Size(20, 15)
		Me.Tlen54.TabIndex = 266
		Me.Tlen54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst54
		'
		Me.Tst54.AcceptsReturn = True
		Me.Tst54.BackColor = System.Drawing.SystemColors.Window
		Me.Tst54.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst54.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst54.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst54, CType(4, Short))
		Me.Tst54.Location = New System.Drawing.Point(252, 109)
		Me.Tst54.MaxLength = 4
		Me.Tst54.Name = "Tst54"
		Me.Tst54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst54.Size = New System.Drawing.Size(40, 15)
		Me.Tst54.TabIndex = 265
		Me.Tst54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find65
		'
		Me.Find65.BackColor = System.Drawing.SystemColors.Control
		Me.Find65.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find65.Image = CType(resources.GetObject("Find65.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find65, CType(65, Short))
		Me.Find65.Location = New System.Drawing.Point(3, 109)
		Me.Find65.Name = "Find65"
		Me.Find65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find65.Size = New System.Drawing.Size(16, 16)
		Me.Find65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find65.TabIndex = 414
		Me.Find65.TabStop = False
		'
		'Tcod54
		'
		Me.Tcod54.AcceptsReturn = True
		Me.Tcod54.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod54.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod54.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod54.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod54, CType(4, Short))
		Me.Tcod54.Location = New System.Drawing.Point(24, 109)
		Me.Tcod54.MaxLength = 2
		Me.Tcod54.Name = "Tcod54"
		Me.Tcod54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod54.Size = New System.Drawing.Size(20, 15)
		Me.Tcod54.TabIndex = 264
		Me.Tcod54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim55
		'
		Me.Tkeim55.AcceptsReturn = True
		Me.Tkeim55.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim55.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim55.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim55.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim55, CType(5, Short))
		Me.Tkeim55.Location = New System.Drawing.Point(348, 130)
		Me.Tkeim55.MaxLength = 40
		Me.Tkeim55.Name = "Tkeim55"
		Me.Tkeim55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim55.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim55.TabIndex = 271
		'
		'Tlen55
		'
		Me.Tlen55.AcceptsReturn = True
		Me.Tlen55.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen55.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen55.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen55.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen55, CType(5, Short))
		Me.Tlen55.Location = New System.Drawing.Point(309, 130)
		Me.Tlen55.MaxLength = 2
		Me.Tlen55.Name = "Tlen55"
		Me.Tlen55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen55.Size = New System.Drawing.Size(20, 15)
		Me.Tlen55.TabIndex = 270
		Me.Tlen55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst55
		'
		Me.Tst55.AcceptsReturn = True
		Me.Tst55.BackColor = System.Drawing.SystemColors.Window
		Me.Tst55.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst55.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst55.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst55, CType(5, Short))
		Me.Tst55.Location = New System.Drawing.Point(252, 130)
		Me.Tst55.MaxLength = 4
		Me.Tst55.Name = "Tst55"
		Me.Tst55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst55.Size = New System.Drawing.Size(40, 15)
		Me.Tst55.TabIndex = 269
		Me.Tst55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find66
		'
		Me.Find66.BackColor = System.Drawing.SystemColors.Control
		Me.Find66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find66.Image = CType(resources.GetObject("Find66.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find66, CType(66, Short))
		Me.Find66.Location = New System.Drawing.Point(3, 130)
		Me.Find66.Name = "Find66"
		Me.Find66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find66.Size = New System.Drawing.Size(16, 16)
		Me.Find66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find66.TabIndex = 416
		Me.Find66.TabStop = False
		'
		'Tcod55
		'
		Me.Tcod55.AcceptsReturn = True
		Me.Tcod55.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod55.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod55.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod55.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod55, CType(5, Short))
		Me.Tcod55.Location = New System.Drawing.Point(24, 130)
		Me.Tcod55.MaxLength = 2
		Me.Tcod55.Name = "Tcod55"
		Me.Tcod55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod55.Size = New System.Drawing.Size(20, 15)
		Me.Tcod55.TabIndex = 268
		Me.Tcod55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim56
		'
		Me.Tkeim56.AcceptsReturn = True
		Me.Tkeim56.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim56.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim56.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim56.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim56, CType(6, Short))
		Me.Tkeim56.Location = New System.Drawing.Point(348, 151)
		Me.Tkeim56.MaxLength = 40
		Me.Tkeim56.Name = "Tkeim56"
		Me.Tkeim56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim56.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim56.TabIndex = 275
		'
		'Tlen56
		'
		Me.Tlen56.AcceptsReturn = True
		Me.Tlen56.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen56.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen56.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen56.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen56, CType(6, Short))
		Me.Tlen56.Location = New System.Drawing.Point(309, 151)
		Me.Tlen56.MaxLength = 2
		Me.Tlen56.Name = "Tlen56"
		Me.Tlen56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen56.Size = New System.Drawing.Size(20, 15)
		Me.Tlen56.TabIndex = 274
		Me.Tlen56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst56
		'
		Me.Tst56.AcceptsReturn = True
		Me.Tst56.BackColor = System.Drawing.SystemColors.Window
		Me.Tst56.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst56.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst56.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst56, CType(6, Short))
		Me.Tst56.Location = New System.Drawing.Point(252, 151)
		Me.Tst56.MaxLength = 4
		Me.Tst56.Name = "Tst56"
		Me.Tst56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst56.Size = New System.Drawing.Size(40, 15)
		Me.Tst56.TabIndex = 273
		Me.Tst56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find67
		'
		Me.Find67.BackColor = System.Drawing.SystemColors.Control
		Me.Find67.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find67.Image = CType(resources.GetObject("Find67.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find67, CType(67, Short))
		Me.Find67.Location = New System.Drawing.Point(3, 151)
		Me.Find67.Name = "Find67"
		Me.Find67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find67.Size = New System.Drawing.Size(16, 16)
		Me.Find67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find67.TabIndex = 418
		Me.Find67.TabStop = False
		'
		'Tcod56
		'
		Me.Tcod56.AcceptsReturn = True
		Me.Tcod56.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod56.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod56.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod56.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod56, CType(6, Short))
		Me.Tcod56.Location = New System.Drawing.Point(24, 151)
		Me.Tcod56.MaxLength = 2
		Me.Tcod56.Name = "Tcod56"
		Me.Tcod56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod56.Size = New System.Drawing.Size(20, 15)
		Me.Tcod56.TabIndex = 272
		Me.Tcod56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim57
		'
		Me.Tkeim57.AcceptsReturn = True
		Me.Tkeim57.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim57.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim57.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim57, CType(7, Short))
		Me.Tkeim57.Location = New System.Drawing.Point(348, 172)
		Me.Tkeim57.MaxLength = 40
		Me.Tkeim57.Name = "Tkeim57"
		Me.Tkeim57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim57.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim57.TabIndex = 279
		'
		'Tlen57
		'
		Me.Tlen57.AcceptsReturn = True
		Me.Tlen57.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen57.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen57.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen57, CType(7, Short))
		Me.Tlen57.Location = New System.Drawing.Point(309, 172)
		Me.Tlen57.MaxLength = 2
		Me.Tlen57.Name = "Tlen57"
		Me.Tlen57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen57.Size = New System.Drawing.Size(20, 15)
		Me.Tlen57.TabIndex = 278
		Me.Tlen57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst57
		'
		Me.Tst57.AcceptsReturn = True
		Me.Tst57.BackColor = System.Drawing.SystemColors.Window
		Me.Tst57.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst57.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst57, CType(7, Short))
		Me.Tst57.Location = New System.Drawing.Point(252, 172)
		Me.Tst57.MaxLength = 4
		Me.Tst57.Name = "Tst57"
		Me.Tst57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst57.Size = New System.Drawing.Size(40, 15)
		Me.Tst57.TabIndex = 277
		Me.Tst57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find68
		'
		Me.Find68.BackColor = System.Drawing.SystemColors.Control
		Me.Find68.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find68.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find68.Image = CType(resources.GetObject("Find68.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find68, CType(68, Short))
		Me.Find68.Location = New System.Drawing.Point(3, 172)
		Me.Find68.Name = "Find68"
		Me.Find68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find68.Size = New System.Drawing.Size(16, 16)
		Me.Find68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find68.TabIndex = 420
		Me.Find68.TabStop = False
		'
		'Tcod57
		'
		Me.Tcod57.AcceptsReturn = True
		Me.Tcod57.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod57.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod57.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod57, CType(7, Short))
		Me.Tcod57.Location = New System.Drawing.Point(24, 172)
		Me.Tcod57.MaxLength = 2
		Me.Tcod57.Name = "Tcod57"
		Me.Tcod57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod57.Size = New System.Drawing.Size(20, 15)
		Me.Tcod57.TabIndex = 276
		Me.Tcod57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim58
		'
		Me.Tkeim58.AcceptsReturn = True
		Me.Tkeim58.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim58.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim58.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim58.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim58, CType(8, Short))
		Me.Tkeim58.Location = New System.Drawing.Point(348, 193)
		Me.Tkeim58.MaxLength = 40
		Me.Tkeim58.Name = "Tkeim58"
		Me.Tkeim58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim58.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim58.TabIndex = 283
		'
		'Tlen58
		'
		Me.Tlen58.AcceptsReturn = True
		Me.Tlen58.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen58.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen58.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen58.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen58, CType(8, Short))
		Me.Tlen58.Location = New System.Drawing.Point(309, 193)
		Me.Tlen58.MaxLength = 2
		Me.Tlen58.Name = "Tlen58"
		Me.Tlen58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen58.Size = New System.Drawing.Size(20, 15)
		Me.Tlen58.TabIndex = 282
		Me.Tlen58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst58
		'
		Me.Tst58.AcceptsReturn = True
		Me.Tst58.BackColor = System.Drawing.SystemColors.Window
		Me.Tst58.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst58.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst58.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst58, CType(8, Short))
		Me.Tst58.Location = New System.Drawing.Point(252, 193)
		Me.Tst58.MaxLength = 4
		Me.Tst58.Name = "Tst58"
		Me.Tst58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst58.Size = New System.Drawing.Size(40, 15)
		Me.Tst58.TabIndex = 281
		Me.Tst58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find69
		'
		Me.Find69.BackColor = System.Drawing.SystemColors.Control
		Me.Find69.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find69.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find69.Image = CType(resources.GetObject("Find69.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find69, CType(69, Short))
		Me.Find69.Location = New System.Drawing.Point(3, 193)
		Me.Find69.Name = "Find69"
		Me.Find69.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find69.Size = New System.Drawing.Size(16, 16)
		Me.Find69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find69.TabIndex = 422
		Me.Find69.TabStop = False
		'
		'Tcod58
		'
		Me.Tcod58.AcceptsReturn = True
		Me.Tcod58.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod58.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod58.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod58.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod58, CType(8, Short))
		Me.Tcod58.Location = New System.Drawing.Point(24, 193)
		Me.Tcod58.MaxLength = 2
		Me.Tcod58.Name = "Tcod58"
		Me.Tcod58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod58.Size = New System.Drawing.Size(20, 15)
		Me.Tcod58.TabIndex = 280
		Me.Tcod58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim59
		'
		Me.Tkeim59.AcceptsReturn = True
		Me.Tkeim59.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim59.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim59.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim59.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim59, CType(9, Short))
		Me.Tkeim59.Location = New System.Drawing.Point(348, 214)
		Me.Tkeim59.MaxLength = 40
		Me.Tkeim59.Name = "Tkeim59"
		Me.Tkeim59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim59.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim59.TabIndex = 287
		'
		'Tlen59
		'
		Me.Tlen59.AcceptsReturn = True
		Me.Tlen59.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen59.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen59.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen59.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen59, CType(9, Short))
		Me.Tlen59.Location = New System.Drawing.Point(309, 214)
		Me.Tlen59.MaxLength = 2
		Me.Tlen59.Name = "Tlen59"
		Me.Tlen59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen59.Size = New System.Drawing.Size(20, 15)
		Me.Tlen59.TabIndex = 286
		Me.Tlen59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tst59
		'
		Me.Tst59.AcceptsReturn = True
		Me.Tst59.BackColor = System.Drawing.SystemColors.Window
		Me.Tst59.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst59.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst59.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst59, CType(9, Short))
		Me.Tst59.Location = New System.Drawing.Point(252, 214)
		Me.Tst59.MaxLength = 4
		Me.Tst59.Name = "Tst59"
		Me.Tst59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst59.Size = New System.Drawing.Size(40, 15)
		Me.Tst59.TabIndex = 285
		Me.Tst59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find70
		'
		Me.Find70.BackColor = System.Drawing.SystemColors.Control
		Me.Find70.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find70.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find70.Image = CType(resources.GetObject("Find70.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find70, CType(70, Short))
		Me.Find70.Location = New System.Drawing.Point(3, 214)
		Me.Find70.Name = "Find70"
		Me.Find70.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find70.Size = New System.Drawing.Size(16, 16)
		Me.Find70.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find70.TabIndex = 424
		Me.Find70.TabStop = False
		'
		'Tcod59
		'
		Me.Tcod59.AcceptsReturn = True
		Me.Tcod59.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod59.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod59.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod59.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod59, CType(9, Short))
		Me.Tcod59.Location = New System.Drawing.Point(24, 214)
		Me.Tcod59.MaxLength = 2
		Me.Tcod59.Name = "Tcod59"
		Me.Tcod59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod59.Size = New System.Drawing.Size(20, 15)
		Me.Tcod59.TabIndex = 284
		Me.Tcod59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tcod510
		'
		Me.Tcod510.AcceptsReturn = True
		Me.Tcod510.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod510.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod510.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod510.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod510, CType(10, Short))
		Me.Tcod510.Location = New System.Drawing.Point(24, 235)
		Me.Tcod510.MaxLength = 2
		Me.Tcod510.Name = "Tcod510"
		Me.Tcod510.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod510.Size = New System.Drawing.Size(20, 15)
		Me.Tcod510.TabIndex = 288
		Me.Tcod510.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find71
		'
		Me.Find71.BackColor = System.Drawing.SystemColors.Control
		Me.Find71.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find71.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find71.Image = CType(resources.GetObject("Find71.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find71, CType(71, Short))
		Me.Find71.Location = New System.Drawing.Point(3, 235)
		Me.Find71.Name = "Find71"
		Me.Find71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find71.Size = New System.Drawing.Size(16, 16)
		Me.Find71.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find71.TabIndex = 471
		Me.Find71.TabStop = False
		'
		'Tst510
		'
		Me.Tst510.AcceptsReturn = True
		Me.Tst510.BackColor = System.Drawing.SystemColors.Window
		Me.Tst510.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst510.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst510.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst510, CType(10, Short))
		Me.Tst510.Location = New System.Drawing.Point(252, 235)
		Me.Tst510.MaxLength = 4
		Me.Tst510.Name = "Tst510"
		Me.Tst510.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst510.Size = New System.Drawing.Size(40, 15)
		Me.Tst510.TabIndex = 289
		Me.Tst510.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen510
		'
		Me.Tlen510.AcceptsReturn = True
		Me.Tlen510.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen510.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen510.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen510.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen510, CType(10, Short))
		Me.Tlen510.Location = New System.Drawing.Point(309, 235)
		Me.Tlen510.MaxLength = 2
		Me.Tlen510.Name = "Tlen510"
		Me.Tlen510.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen510.Size = New System.Drawing.Size(20, 15)
		Me.Tlen510.TabIndex = 290
		Me.Tlen510.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim510
		'
		Me.Tkeim510.AcceptsReturn = True
		Me.Tkeim510.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim510.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim510.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim510.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim510, CType(10, Short))
		Me.Tkeim510.Location = New System.Drawing.Point(348, 235)
		Me.Tkeim510.MaxLength = 40
		Me.Tkeim510.Name = "Tkeim510"
		Me.Tkeim510.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim510.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim510.TabIndex = 291
		'
		'Tcod511
		'
		Me.Tcod511.AcceptsReturn = True
		Me.Tcod511.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod511.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod511.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod511.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod511, CType(11, Short))
		Me.Tcod511.Location = New System.Drawing.Point(24, 256)
		Me.Tcod511.MaxLength = 2
		Me.Tcod511.Name = "Tcod511"
		Me.Tcod511.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod511.Size = New System.Drawing.Size(20, 15)
		Me.Tcod511.TabIndex = 292
		Me.Tcod511.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find72
		'
		Me.Find72.BackColor = System.Drawing.SystemColors.Control
		Me.Find72.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find72.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find72.Image = CType(resources.GetObject("Find72.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find72, CType(72, Short))
		Me.Find72.Location = New System.Drawing.Point(3, 256)
		Me.Find72.Name = "Find72"
		Me.Find72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find72.Size = New System.Drawing.Size(16, 16)
		Me.Find72.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find72.TabIndex = 472
		Me.Find72.TabStop = False
		'
		'Tst511
		'
		Me.Tst511.AcceptsReturn = True
		Me.Tst511.BackColor = System.Drawing.SystemColors.Window
		Me.Tst511.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst511.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst511.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst511, CType(11, Short))
		Me.Tst511.Location = New System.Drawing.Point(252, 256)
		Me.Tst511.MaxLength = 4
		Me.Tst511.Name = "Tst511"
		Me.Tst511.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst511.Size = New System.Drawing.Size(40, 15)
		Me.Tst511.TabIndex = 293
		Me.Tst511.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen511
		'
		Me.Tlen511.AcceptsReturn = True
		Me.Tlen511.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen511.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen511.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen511.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen511, CType(11, Short))
		Me.Tlen511.Location = New System.Drawing.Point(309, 256)
		Me.Tlen511.MaxLength = 2
		Me.Tlen511.Name = "Tlen511"
		Me.Tlen511.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen511.Size = New System.Drawing.Size(20, 15)
		Me.Tlen511.TabIndex = 294
		Me.Tlen511.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim511
		'
		Me.Tkeim511.AcceptsReturn = True
		Me.Tkeim511.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim511.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim511.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim511.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim511, CType(11, Short))
		Me.Tkeim511.Location = New System.Drawing.Point(348, 256)
		Me.Tkeim511.MaxLength = 40
		Me.Tkeim511.Name = "Tkeim511"
		Me.Tkeim511.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim511.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim511.TabIndex = 295
		'
		'Tcod512
		'
		Me.Tcod512.AcceptsReturn = True
		Me.Tcod512.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod512.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod512.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod512.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod512, CType(12, Short))
		Me.Tcod512.Location = New System.Drawing.Point(24, 277)
		Me.Tcod512.MaxLength = 2
		Me.Tcod512.Name = "Tcod512"
		Me.Tcod512.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod512.Size = New System.Drawing.Size(20, 15)
		Me.Tcod512.TabIndex = 296
		Me.Tcod512.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find73
		'
		Me.Find73.BackColor = System.Drawing.SystemColors.Control
		Me.Find73.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find73.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find73.Image = CType(resources.GetObject("Find73.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find73, CType(73, Short))
		Me.Find73.Location = New System.Drawing.Point(3, 277)
		Me.Find73.Name = "Find73"
		Me.Find73.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find73.Size = New System.Drawing.Size(16, 16)
		Me.Find73.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find73.TabIndex = 473
		Me.Find73.TabStop = False
		'
		'Tst512
		'
		Me.Tst512.AcceptsReturn = True
		Me.Tst512.BackColor = System.Drawing.SystemColors.Window
		Me.Tst512.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst512.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst512.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst512, CType(12, Short))
		Me.Tst512.Location = New System.Drawing.Point(252, 277)
		Me.Tst512.MaxLength = 4
		Me.Tst512.Name = "Tst512"
		Me.Tst512.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst512.Size = New System.Drawing.Size(40, 15)
		Me.Tst512.TabIndex = 297
		Me.Tst512.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen512
		'
		Me.Tlen512.AcceptsReturn = True
		Me.Tlen512.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen512.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen512.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen512.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen512, CType(12, Short))
		Me.Tlen512.Location = New System.Drawing.Point(309, 277)
		Me.Tlen512.MaxLength = 2
		Me.Tlen512.Name = "Tlen512"
		Me.Tlen512.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen512.Size = New System.Drawing.Size(20, 15)
		Me.Tlen512.TabIndex = 298
		Me.Tlen512.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim512
		'
		Me.Tkeim512.AcceptsReturn = True
		Me.Tkeim512.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim512.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim512.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim512.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim512, CType(12, Short))
		Me.Tkeim512.Location = New System.Drawing.Point(348, 277)
		Me.Tkeim512.MaxLength = 40
		Me.Tkeim512.Name = "Tkeim512"
		Me.Tkeim512.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim512.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim512.TabIndex = 299
		'
		'Tcod513
		'
		Me.Tcod513.AcceptsReturn = True
		Me.Tcod513.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod513.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod513.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod513.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod513, CType(13, Short))
		Me.Tcod513.Location = New System.Drawing.Point(24, 298)
		Me.Tcod513.MaxLength = 2
		Me.Tcod513.Name = "Tcod513"
		Me.Tcod513.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod513.Size = New System.Drawing.Size(20, 15)
		Me.Tcod513.TabIndex = 300
		Me.Tcod513.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find74
		'
		Me.Find74.BackColor = System.Drawing.SystemColors.Control
		Me.Find74.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find74.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find74.Image = CType(resources.GetObject("Find74.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find74, CType(74, Short))
		Me.Find74.Location = New System.Drawing.Point(3, 298)
		Me.Find74.Name = "Find74"
		Me.Find74.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find74.Size = New System.Drawing.Size(16, 16)
		Me.Find74.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find74.TabIndex = 477
		Me.Find74.TabStop = False
		'
		'Tst513
		'
		Me.Tst513.AcceptsReturn = True
		Me.Tst513.BackColor = System.Drawing.SystemColors.Window
		Me.Tst513.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst513.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst513.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst513, CType(13, Short))
		Me.Tst513.Location = New System.Drawing.Point(252, 298)
		Me.Tst513.MaxLength = 4
		Me.Tst513.Name = "Tst513"
		Me.Tst513.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst513.Size = New System.Drawing.Size(40, 15)
		Me.Tst513.TabIndex = 301
		Me.Tst513.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen513
		'
		Me.Tlen513.AcceptsReturn = True
		Me.Tlen513.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen513.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen513.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen513.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen513, CType(13, Short))
		Me.Tlen513.Location = New System.Drawing.Point(309, 298)
		Me.Tlen513.MaxLength = 2
		Me.Tlen513.Name = "Tlen513"
		Me.Tlen513.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen513.Size = New System.Drawing.Size(20, 15)
		Me.Tlen513.TabIndex = 302
		Me.Tlen513.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim513
		'
		Me.Tkeim513.AcceptsReturn = True
		Me.Tkeim513.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim513.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim513.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim513.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim513, CType(13, Short))
		Me.Tkeim513.Location = New System.Drawing.Point(348, 298)
		Me.Tkeim513.MaxLength = 40
		Me.Tkeim513.Name = "Tkeim513"
		Me.Tkeim513.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim513.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim513.TabIndex = 303
		'
		'Tcod514
		'
		Me.Tcod514.AcceptsReturn = True
		Me.Tcod514.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod514.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod514.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod514.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod514, CType(14, Short))
		Me.Tcod514.Location = New System.Drawing.Point(24, 319)
		Me.Tcod514.MaxLength = 2
		Me.Tcod514.Name = "Tcod514"
		Me.Tcod514.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod514.Size = New System.Drawing.Size(20, 15)
		Me.Tcod514.TabIndex = 304
		Me.Tcod514.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find75
		'
		Me.Find75.BackColor = System.Drawing.SystemColors.Control
		Me.Find75.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find75.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find75.Image = CType(resources.GetObject("Find75.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find75, CType(75, Short))
		Me.Find75.Location = New System.Drawing.Point(3, 319)
		Me.Find75.Name = "Find75"
		Me.Find75.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find75.Size = New System.Drawing.Size(16, 16)
		Me.Find75.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find75.TabIndex = 479
		Me.Find75.TabStop = False
		'
		'Tst514
		'
		Me.Tst514.AcceptsReturn = True
		Me.Tst514.BackColor = System.Drawing.SystemColors.Window
		Me.Tst514.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst514.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst514.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst514, CType(14, Short))
		Me.Tst514.Location = New System.Drawing.Point(252, 319)
		Me.Tst514.MaxLength = 4
		Me.Tst514.Name = "Tst514"
		Me.Tst514.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst514.Size = New System.Drawing.Size(40, 15)
		Me.Tst514.TabIndex = 305
		Me.Tst514.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tlen514
		'
		Me.Tlen514.AcceptsReturn = True
		Me.Tlen514.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen514.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen514.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen514.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen514, CType(14, Short))
		Me.Tlen514.Location = New System.Drawing.Point(309, 319)
		Me.Tlen514.MaxLength = 2
		Me.Tlen514.Name = "Tlen514"
		Me.Tlen514.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen514.Size = New System.Drawing.Size(20, 15)
		Me.Tlen514.TabIndex = 306
		Me.Tlen514.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tkeim514
		'
		Me.Tkeim514.AcceptsReturn = True
		Me.Tkeim514.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim514.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim514.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim514.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim514, CType(14, Short))
		Me.Tkeim514.Location = New System.Drawing.Point(348, 319)
		Me.Tkeim514.MaxLength = 40
		Me.Tkeim514.Name = "Tkeim514"
		Me.Tkeim514.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim514.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim514.TabIndex = 307
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(351, 372)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 312
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'PrintForm1
		'
		Me.PrintForm1.DocumentName = "document"
		Me.PrintForm1.Form = Me
		Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
		Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
		Me.PrintForm1.PrintFileName = Nothing
		'
		'TrapDt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(690, 394)
		Me.Controls.Add(Me.FlBut)
		Me.Controls.Add(Me.PrtBut)
		Me.Controls.Add(Me.DelBut)
		Me.Controls.Add(Me.TrapTab)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.SaveBut)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "TrapDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Δομή Αρχείου Τραπεζών"
		Me.TrapTab.ResumeLayout(False)
		Me.TrapTabTabPage0.ResumeLayout(False)
		Me.TrapTabTabPage0.PerformLayout()
		CType(Me.Find76, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapFrm.ResumeLayout(False)
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapTabTabPage1.ResumeLayout(False)
		Me.TrapTabTabPage1.PerformLayout()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapTabTabPage2.ResumeLayout(False)
		Me.TrapTabTabPage2.PerformLayout()
		CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find21, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find22, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find23, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find24, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find25, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find26, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find27, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find28, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find29, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find30, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapTabTabPage3.ResumeLayout(False)
		Me.TrapTabTabPage3.PerformLayout()
		CType(Me.Find31, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find32, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find33, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find34, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find35, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find36, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find37, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find38, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find39, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find40, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find41, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find42, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find43, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find44, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find45, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapTabTabPage4.ResumeLayout(False)
		Me.TrapTabTabPage4.PerformLayout()
		CType(Me.Find46, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find47, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find48, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find49, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find50, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find51, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find52, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find53, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find54, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find55, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find56, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find57, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find58, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find59, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find60, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TrapTabTabPage5.ResumeLayout(False)
		Me.TrapTabTabPage5.PerformLayout()
		CType(Me.Find61, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find62, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find63, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find64, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find65, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find66, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find67, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find68, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find69, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find70, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find71, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find72, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find73, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find74, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find75, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcod1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcod2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcod3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcod4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tcod5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tkeim1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tkeim2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tkeim3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tkeim4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tkeim5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tleit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tlen1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tlen2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tlen3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tlen4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tlen5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tper5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tst1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tst2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tst3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tst4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tst5, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
