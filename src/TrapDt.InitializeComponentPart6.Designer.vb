Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
		Me.Tlen46.MaxLength = 2
		Me.Tlen46.Name = "Tlen46"
		Me.Tlen46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen46.Size = New System.Drawing.Size(20, 15)
		Me.Tlen46.TabIndex = 214
		Me.Tlen46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst46.AcceptsReturn = True
		Me.Tst46.BackColor = System.Drawing.SystemColors.Window
		Me.Tst46.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst46, CType(6, Short))
		Me.Tst46.Location = New System.Drawing.Point(252, 151)
		Me.Tst46.MaxLength = 4
		Me.Tst46.Name = "Tst46"
		Me.Tst46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst46.Size = New System.Drawing.Size(40, 15)
		Me.Tst46.TabIndex = 213
		Me.Tst46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find52.BackColor = System.Drawing.SystemColors.Control
		Me.Find52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find52.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find52.Image = CType(resources.GetObject("Find52.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find52, CType(52, Short))
		Me.Find52.Location = New System.Drawing.Point(3, 151)
		Me.Find52.Name = "Find52"
		Me.Find52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find52.Size = New System.Drawing.Size(16, 16)
		Me.Find52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find52.TabIndex = 399
		Me.Find52.TabStop = False
		Me.Tcod46.AcceptsReturn = True
		Me.Tcod46.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod46.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod46.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod46.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod46, CType(6, Short))
		Me.Tcod46.Location = New System.Drawing.Point(24, 151)
		Me.Tcod46.MaxLength = 2
		Me.Tcod46.Name = "Tcod46"
		Me.Tcod46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod46.Size = New System.Drawing.Size(20, 15)
		Me.Tcod46.TabIndex = 212
		Me.Tcod46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim47.AcceptsReturn = True
		Me.Tkeim47.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim47.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim47, CType(7, Short))
		Me.Tkeim47.Location = New System.Drawing.Point(348, 172)
		Me.Tkeim47.MaxLength = 40
		Me.Tkeim47.Name = "Tkeim47"
		Me.Tkeim47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim47.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim47.TabIndex = 219
		Me.Tlen47.AcceptsReturn = True
		Me.Tlen47.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen47.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen47, CType(7, Short))
		Me.Tlen47.Location = New System.Drawing.Point(309, 172)
		Me.Tlen47.MaxLength = 2
		Me.Tlen47.Name = "Tlen47"
		Me.Tlen47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen47.Size = New System.Drawing.Size(20, 15)
		Me.Tlen47.TabIndex = 218
		Me.Tlen47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst47.AcceptsReturn = True
		Me.Tst47.BackColor = System.Drawing.SystemColors.Window
		Me.Tst47.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst47, CType(7, Short))
		Me.Tst47.Location = New System.Drawing.Point(252, 172)
		Me.Tst47.MaxLength = 4
		Me.Tst47.Name = "Tst47"
		Me.Tst47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst47.Size = New System.Drawing.Size(40, 15)
		Me.Tst47.TabIndex = 217
		Me.Tst47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find53.BackColor = System.Drawing.SystemColors.Control
		Me.Find53.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find53.Image = CType(resources.GetObject("Find53.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find53, CType(53, Short))
		Me.Find53.Location = New System.Drawing.Point(3, 172)
		Me.Find53.Name = "Find53"
		Me.Find53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find53.Size = New System.Drawing.Size(16, 16)
		Me.Find53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find53.TabIndex = 401
		Me.Find53.TabStop = False
		Me.Tcod47.AcceptsReturn = True
		Me.Tcod47.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod47.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod47.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod47.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod47, CType(7, Short))
		Me.Tcod47.Location = New System.Drawing.Point(24, 172)
		Me.Tcod47.MaxLength = 2
		Me.Tcod47.Name = "Tcod47"
		Me.Tcod47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod47.Size = New System.Drawing.Size(20, 15)
		Me.Tcod47.TabIndex = 216
		Me.Tcod47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim48.AcceptsReturn = True
		Me.Tkeim48.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim48.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim48, CType(8, Short))
		Me.Tkeim48.Location = New System.Drawing.Point(348, 193)
		Me.Tkeim48.MaxLength = 40
		Me.Tkeim48.Name = "Tkeim48"
		Me.Tkeim48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim48.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim48.TabIndex = 223
		Me.Tlen48.AcceptsReturn = True
		Me.Tlen48.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen48.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen48, CType(8, Short))
		Me.Tlen48.Location = New System.Drawing.Point(309, 193)
		Me.Tlen48.MaxLength = 2
		Me.Tlen48.Name = "Tlen48"
		Me.Tlen48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen48.Size = New System.Drawing.Size(20, 15)
		Me.Tlen48.TabIndex = 222
		Me.Tlen48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst48.AcceptsReturn = True
		Me.Tst48.BackColor = System.Drawing.SystemColors.Window
		Me.Tst48.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst48, CType(8, Short))
		Me.Tst48.Location = New System.Drawing.Point(252, 193)
		Me.Tst48.MaxLength = 4
		Me.Tst48.Name = "Tst48"
		Me.Tst48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst48.Size = New System.Drawing.Size(40, 15)
		Me.Tst48.TabIndex = 221
		Me.Tst48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find54.BackColor = System.Drawing.SystemColors.Control
		Me.Find54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find54.Image = CType(resources.GetObject("Find54.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find54, CType(54, Short))
		Me.Find54.Location = New System.Drawing.Point(3, 193)
		Me.Find54.Name = "Find54"
		Me.Find54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find54.Size = New System.Drawing.Size(16, 16)
		Me.Find54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find54.TabIndex = 403
		Me.Find54.TabStop = False
		Me.Tcod48.AcceptsReturn = True
		Me.Tcod48.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod48.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod48.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod48.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod48, CType(8, Short))
		Me.Tcod48.Location = New System.Drawing.Point(24, 193)
		Me.Tcod48.MaxLength = 2
		Me.Tcod48.Name = "Tcod48"
		Me.Tcod48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod48.Size = New System.Drawing.Size(20, 15)
		Me.Tcod48.TabIndex = 220
		Me.Tcod48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim49.AcceptsReturn = True
		Me.Tkeim49.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim49.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim49, CType(9, Short))
		Me.Tkeim49.Location = New System.Drawing.Point(348, 214)
		Me.Tkeim49.MaxLength = 40
		Me.Tkeim49.Name = "Tkeim49"
		Me.Tkeim49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim49.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim49.TabIndex = 227
		Me.Tlen49.AcceptsReturn = True
		Me.Tlen49.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen49.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen49, CType(9, Short))
		Me.Tlen49.Location = New System.Drawing.Point(309, 214)
		Me.Tlen49.MaxLength = 2
		Me.Tlen49.Name = "Tlen49"
		Me.Tlen49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen49.Size = New System.Drawing.Size(20, 15)
		Me.Tlen49.TabIndex = 226
		Me.Tlen49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst49.AcceptsReturn = True
		Me.Tst49.BackColor = System.Drawing.SystemColors.Window
		Me.Tst49.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst49, CType(9, Short))
		Me.Tst49.Location = New System.Drawing.Point(252, 214)
		Me.Tst49.MaxLength = 4
		Me.Tst49.Name = "Tst49"
		Me.Tst49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst49.Size = New System.Drawing.Size(40, 15)
		Me.Tst49.TabIndex = 225
		Me.Tst49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find55.BackColor = System.Drawing.SystemColors.Control
		Me.Find55.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find55.Image = CType(resources.GetObject("Find55.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find55, CType(55, Short))
		Me.Find55.Location = New System.Drawing.Point(3, 214)
		Me.Find55.Name = "Find55"
		Me.Find55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find55.Size = New System.Drawing.Size(16, 16)
		Me.Find55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find55.TabIndex = 405
		Me.Find55.TabStop = False
		Me.Tcod49.AcceptsReturn = True
		Me.Tcod49.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod49.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod49.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod49.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod49, CType(9, Short))
		Me.Tcod49.Location = New System.Drawing.Point(24, 214)
		Me.Tcod49.MaxLength = 2
		Me.Tcod49.Name = "Tcod49"
		Me.Tcod49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod49.Size = New System.Drawing.Size(20, 15)
		Me.Tcod49.TabIndex = 224
		Me.Tcod49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tcod410.AcceptsReturn = True
		Me.Tcod410.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod410.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod410.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod410.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod410, CType(10, Short))
		Me.Tcod410.Location = New System.Drawing.Point(24, 235)
		Me.Tcod410.MaxLength = 2
		Me.Tcod410.Name = "Tcod410"
		Me.Tcod410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod410.Size = New System.Drawing.Size(20, 15)
		Me.Tcod410.TabIndex = 228
		Me.Tcod410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find56.BackColor = System.Drawing.SystemColors.Control
		Me.Find56.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find56.Image = CType(resources.GetObject("Find56.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find56, CType(56, Short))
		Me.Find56.Location = New System.Drawing.Point(3, 235)
		Me.Find56.Name = "Find56"
		Me.Find56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find56.Size = New System.Drawing.Size(16, 16)
		Me.Find56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find56.TabIndex = 461
		Me.Find56.TabStop = False
		Me.Tst410.AcceptsReturn = True
		Me.Tst410.BackColor = System.Drawing.SystemColors.Window
		Me.Tst410.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst410.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst410.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst410, CType(10, Short))
		Me.Tst410.Location = New System.Drawing.Point(252, 235)
		Me.Tst410.MaxLength = 4
		Me.Tst410.Name = "Tst410"
		Me.Tst410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst410.Size = New System.Drawing.Size(40, 15)
		Me.Tst410.TabIndex = 229
		Me.Tst410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen410.AcceptsReturn = True
		Me.Tlen410.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen410.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen410.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen410.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen410, CType(10, Short))
		Me.Tlen410.Location = New System.Drawing.Point(309, 235)
		Me.Tlen410.MaxLength = 2
		Me.Tlen410.Name = "Tlen410"
		Me.Tlen410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen410.Size = New System.Drawing.Size(20, 15)
		Me.Tlen410.TabIndex = 230
		Me.Tlen410.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim410.AcceptsReturn = True
		Me.Tkeim410.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim410.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim410.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim410.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim410, CType(10, Short))
		Me.Tkeim410.Location = New System.Drawing.Point(348, 235)
		Me.Tkeim410.MaxLength = 40
		Me.Tkeim410.Name = "Tkeim410"
		Me.Tkeim410.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim410.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim410.TabIndex = 231
		Me.Tcod411.AcceptsReturn = True
		Me.Tcod411.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod411.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod411.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod411.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod411, CType(11, Short))
		Me.Tcod411.Location = New System.Drawing.Point(24, 256)
		Me.Tcod411.MaxLength = 2
		Me.Tcod411.Name = "Tcod411"
		Me.Tcod411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod411.Size = New System.Drawing.Size(20, 15)
		Me.Tcod411.TabIndex = 232
		Me.Tcod411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find57.BackColor = System.Drawing.SystemColors.Control
		Me.Find57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find57.Image = CType(resources.GetObject("Find57.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find57, CType(57, Short))
		Me.Find57.Location = New System.Drawing.Point(3, 256)
		Me.Find57.Name = "Find57"
		Me.Find57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find57.Size = New System.Drawing.Size(16, 16)
		Me.Find57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find57.TabIndex = 462
		Me.Find57.TabStop = False
		Me.Tst411.AcceptsReturn = True
		Me.Tst411.BackColor = System.Drawing.SystemColors.Window
		Me.Tst411.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst411.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst411.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst411, CType(11, Short))
		Me.Tst411.Location = New System.Drawing.Point(252, 256)
		Me.Tst411.MaxLength = 4
		Me.Tst411.Name = "Tst411"
		Me.Tst411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst411.Size = New System.Drawing.Size(40, 15)
		Me.Tst411.TabIndex = 233
		Me.Tst411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen411.AcceptsReturn = True
		Me.Tlen411.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen411.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen411.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen411.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen411, CType(11, Short))
		Me.Tlen411.Location = New System.Drawing.Point(309, 256)
		Me.Tlen411.MaxLength = 2
		Me.Tlen411.Name = "Tlen411"
		Me.Tlen411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen411.Size = New System.Drawing.Size(20, 15)
		Me.Tlen411.TabIndex = 234
		Me.Tlen411.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim411.AcceptsReturn = True
		Me.Tkeim411.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim411.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim411.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim411.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim411, CType(11, Short))
		Me.Tkeim411.Location = New System.Drawing.Point(348, 256)
		Me.Tkeim411.MaxLength = 40
		Me.Tkeim411.Name = "Tkeim411"
		Me.Tkeim411.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim411.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim411.TabIndex = 235
		Me.Tcod412.AcceptsReturn = True
		Me.Tcod412.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod412.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod412.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod412.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod412, CType(12, Short))
		Me.Tcod412.Location = New System.Drawing.Point(24, 277)
		Me.Tcod412.MaxLength = 2
		Me.Tcod412.Name = "Tcod412"
		Me.Tcod412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod412.Size = New System.Drawing.Size(20, 15)
		Me.Tcod412.TabIndex = 236
		Me.Tcod412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find58.BackColor = System.Drawing.SystemColors.Control
		Me.Find58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find58.Image = CType(resources.GetObject("Find58.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find58, CType(58, Short))
		Me.Find58.Location = New System.Drawing.Point(3, 277)
		Me.Find58.Name = "Find58"
		Me.Find58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find58.Size = New System.Drawing.Size(16, 16)
		Me.Find58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find58.TabIndex = 463
		Me.Find58.TabStop = False
		Me.Tst412.AcceptsReturn = True
		Me.Tst412.BackColor = System.Drawing.SystemColors.Window
		Me.Tst412.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst412.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst412.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst412, CType(12, Short))
		Me.Tst412.Location = New System.Drawing.Point(252, 277)
		Me.Tst412.MaxLength = 4
		Me.Tst412.Name = "Tst412"
		Me.Tst412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst412.Size = New System.Drawing.Size(40, 15)
		Me.Tst412.TabIndex = 237
		Me.Tst412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen412.AcceptsReturn = True
		Me.Tlen412.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen412.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen412.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen412.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen412, CType(12, Short))
		Me.Tlen412.Location = New System.Drawing.Point(309, 277)
		Me.Tlen412.MaxLength = 2
		Me.Tlen412.Name = "Tlen412"
		Me.Tlen412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen412.Size = New System.Drawing.Size(20, 15)
		Me.Tlen412.TabIndex = 238
		Me.Tlen412.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim412.AcceptsReturn = True
		Me.Tkeim412.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim412.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim412.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim412.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim412, CType(12, Short))
		Me.Tkeim412.Location = New System.Drawing.Point(348, 277)
		Me.Tkeim412.MaxLength = 40
		Me.Tkeim412.Name = "Tkeim412"
		Me.Tkeim412.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim412.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim412.TabIndex = 239
		Me.Tcod413.AcceptsReturn = True
		Me.Tcod413.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod413.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod413.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod413.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod413, CType(13, Short))
		Me.Tcod413.Location = New System.Drawing.Point(24, 298)
		Me.Tcod413.MaxLength = 2
		Me.Tcod413.Name = "Tcod413"
		Me.Tcod413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod413.Size = New System.Drawing.Size(20, 15)
		Me.Tcod413.TabIndex = 240
		Me.Tcod413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find59.BackColor = System.Drawing.SystemColors.Control
		Me.Find59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find59.Image = CType(resources.GetObject("Find59.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find59, CType(59, Short))
		Me.Find59.Location = New System.Drawing.Point(3, 298)
		Me.Find59.Name = "Find59"
		Me.Find59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find59.Size = New System.Drawing.Size(16, 16)
		Me.Find59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find59.TabIndex = 467
		Me.Find59.TabStop = False
		Me.Tst413.AcceptsReturn = True
		Me.Tst413.BackColor = System.Drawing.SystemColors.Window
		Me.Tst413.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst413.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst413.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst413, CType(13, Short))
		Me.Tst413.Location = New System.Drawing.Point(252, 298)
		Me.Tst413.MaxLength = 4
		Me.Tst413.Name = "Tst413"
		Me.Tst413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst413.Size = New System.Drawing.Size(40, 15)
		Me.Tst413.TabIndex = 241
		Me.Tst413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen413.AcceptsReturn = True
		Me.Tlen413.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen413.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen413.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen413.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen413, CType(13, Short))
		Me.Tlen413.Location = New System.Drawing.Point(309, 298)
		Me.Tlen413.MaxLength = 2
		Me.Tlen413.Name = "Tlen413"
		Me.Tlen413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen413.Size = New System.Drawing.Size(20, 15)
		Me.Tlen413.TabIndex = 242
		Me.Tlen413.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim413.AcceptsReturn = True
		Me.Tkeim413.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim413.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim413.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim413.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim413, CType(13, Short))
		Me.Tkeim413.Location = New System.Drawing.Point(348, 298)
		Me.Tkeim413.MaxLength = 40
		Me.Tkeim413.Name = "Tkeim413"
		Me.Tkeim413.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim413.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim413.TabIndex = 243
		Me.Tcod414.AcceptsReturn = True
		Me.Tcod414.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod414.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod414.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod414.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod4.SetIndex(Me.Tcod414, CType(14, Short))
		Me.Tcod414.Location = New System.Drawing.Point(24, 319)
		Me.Tcod414.MaxLength = 2
		Me.Tcod414.Name = "Tcod414"
		Me.Tcod414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod414.Size = New System.Drawing.Size(20, 15)
		Me.Tcod414.TabIndex = 244
		Me.Tcod414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find60.BackColor = System.Drawing.SystemColors.Control
		Me.Find60.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find60.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find60.Image = CType(resources.GetObject("Find60.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find60, CType(60, Short))
		Me.Find60.Location = New System.Drawing.Point(3, 319)
		Me.Find60.Name = "Find60"
		Me.Find60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find60.Size = New System.Drawing.Size(16, 16)
		Me.Find60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find60.TabIndex = 469
		Me.Find60.TabStop = False
		Me.Tst414.AcceptsReturn = True
		Me.Tst414.BackColor = System.Drawing.SystemColors.Window
		Me.Tst414.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst414.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst414.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst4.SetIndex(Me.Tst414, CType(14, Short))
		Me.Tst414.Location = New System.Drawing.Point(252, 319)
		Me.Tst414.MaxLength = 4
		Me.Tst414.Name = "Tst414"
		Me.Tst414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst414.Size = New System.Drawing.Size(40, 15)
		Me.Tst414.TabIndex = 245
		Me.Tst414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen414.AcceptsReturn = True
		Me.Tlen414.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen414.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen414.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen414.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen4.SetIndex(Me.Tlen414, CType(14, Short))
		Me.Tlen414.Location = New System.Drawing.Point(309, 319)
		Me.Tlen414.MaxLength = 2
		Me.Tlen414.Name = "Tlen414"
		Me.Tlen414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen414.Size = New System.Drawing.Size(20, 15)
		Me.Tlen414.TabIndex = 246
		Me.Tlen414.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim414.AcceptsReturn = True
		Me.Tkeim414.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim414.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim414.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim414.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim4.SetIndex(Me.Tkeim414, CType(14, Short))
		Me.Tkeim414.Location = New System.Drawing.Point(348, 319)
		Me.Tkeim414.MaxLength = 40
		Me.Tkeim414.Name = "Tkeim414"
		Me.Tkeim414.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim414.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim414.TabIndex = 247
		Me.TrapTabTabPage5.Controls.Add(Me.Lbl11)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper50)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper51)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper52)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper53)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper54)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper55)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper56)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper57)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper58)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper59)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper510)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper511)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper512)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper513)
		Me.TrapTabTabPage5.Controls.Add(Me.Tper514)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim50)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen50)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst50)
		Me.TrapTabTabPage5.Controls.Add(Me.Find61)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod50)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim51)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen51)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst51)
		Me.TrapTabTabPage5.Controls.Add(Me.Find62)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod51)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim52)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen52)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst52)
		Me.TrapTabTabPage5.Controls.Add(Me.Find63)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod52)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim53)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen53)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst53)
		Me.TrapTabTabPage5.Controls.Add(Me.Find64)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod53)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim54)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen54)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst54)
		Me.TrapTabTabPage5.Controls.Add(Me.Find65)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod54)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim55)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen55)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst55)
		Me.TrapTabTabPage5.Controls.Add(Me.Find66)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod55)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim56)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen56)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst56)
		Me.TrapTabTabPage5.Controls.Add(Me.Find67)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod56)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim57)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen57)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst57)
		Me.TrapTabTabPage5.Controls.Add(Me.Find68)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod57)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim58)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen58)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst58)
		Me.TrapTabTabPage5.Controls.Add(Me.Find69)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod58)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim59)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen59)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst59)
		Me.TrapTabTabPage5.Controls.Add(Me.Find70)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod59)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod510)
		Me.TrapTabTabPage5.Controls.Add(Me.Find71)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst510)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen510)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim510)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod511)
		Me.TrapTabTabPage5.Controls.Add(Me.Find72)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst511)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen511)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim511)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod512)
		Me.TrapTabTabPage5.Controls.Add(Me.Find73)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst512)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen512)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim512)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod513)
		Me.TrapTabTabPage5.Controls.Add(Me.Find74)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst513)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen513)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim513)
		Me.TrapTabTabPage5.Controls.Add(Me.Tcod514)
		Me.TrapTabTabPage5.Controls.Add(Me.Find75)
		Me.TrapTabTabPage5.Controls.Add(Me.Tst514)
		Me.TrapTabTabPage5.Controls.Add(Me.Tlen514)
		Me.TrapTabTabPage5.Controls.Add(Me.Tkeim514)
		Me.TrapTabTabPage5.Location = New System.Drawing.Point(4, 22)
		Me.TrapTabTabPage5.Name = "TrapTabTabPage5"
		Me.TrapTabTabPage5.Size = New System.Drawing.Size(682, 340)
		Me.TrapTabTabPage5.TabIndex = 5
		Me.TrapTabTabPage5.Text = "Γραμμή 5"
		Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
		Me.Lbl11.Location = New System.Drawing.Point(3, 4)
		Me.Lbl11.Name = "Lbl11"
		Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl11.Size = New System.Drawing.Size(674, 18)
		Me.Lbl11.TabIndex = 346
		Me.Lbl11.Text = "Πεδίο Περιγραφή                 Αρχή Μήκος Κείμενο"
		Me.Tper50.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper50.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper50, CType(0, Short))
		Me.Tper50.Location = New System.Drawing.Point(51, 25)
		Me.Tper50.Name = "Tper50"
		Me.Tper50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper50.Size = New System.Drawing.Size(197, 18)
		Me.Tper50.TabIndex = 408
		Me.Tper51.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper51.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper51, CType(1, Short))
		Me.Tper51.Location = New System.Drawing.Point(51, 46)
		Me.Tper51.Name = "Tper51"
		Me.Tper51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper51.Size = New System.Drawing.Size(197, 18)
		Me.Tper51.TabIndex = 410
		Me.Tper52.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper52.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper52, CType(2, Short))
		Me.Tper52.Location = New System.Drawing.Point(51, 67)
		Me.Tper52.Name = "Tper52"
		Me.Tper52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper52.Size = New System.Drawing.Size(197, 18)
		Me.Tper52.TabIndex = 310
		Me.Tper53.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper53.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper53.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper53, CType(3, Short))
		Me.Tper53.Location = New System.Drawing.Point(51, 88)
		Me.Tper53.Name = "Tper53"
		Me.Tper53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper53.Size = New System.Drawing.Size(197, 18)
		Me.Tper53.TabIndex = 413
		Me.Tper54.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper54.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper54, CType(4, Short))
		Me.Tper54.Location = New System.Drawing.Point(51, 109)
		Me.Tper54.Name = "Tper54"
		Me.Tper54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper54.Size = New System.Drawing.Size(197, 18)
		Me.Tper54.TabIndex = 415
		Me.Tper55.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper55.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper55.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper55, CType(5, Short))
		Me.Tper55.Location = New System.Drawing.Point(51, 130)
		Me.Tper55.Name = "Tper55"
		Me.Tper55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper55.Size = New System.Drawing.Size(197, 18)
		Me.Tper55.TabIndex = 417
		Me.Tper56.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper56.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper56.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper56, CType(6, Short))
		Me.Tper56.Location = New System.Drawing.Point(51, 151)
		Me.Tper56.Name = "Tper56"
		Me.Tper56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper56.Size = New System.Drawing.Size(197, 18)
		Me.Tper56.TabIndex = 419
		Me.Tper57.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper57.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper57, CType(7, Short))
		Me.Tper57.Location = New System.Drawing.Point(51, 172)
		Me.Tper57.Name = "Tper57"
		Me.Tper57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper57.Size = New System.Drawing.Size(197, 18)
		Me.Tper57.TabIndex = 421
		Me.Tper58.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper58.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper58, CType(8, Short))
		Me.Tper58.Location = New System.Drawing.Point(51, 193)
		Me.Tper58.Name = "Tper58"
		Me.Tper58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper58.Size = New System.Drawing.Size(197, 18)
		Me.Tper58.TabIndex = 423
		Me.Tper59.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper59.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper59, CType(9, Short))
		Me.Tper59.Location = New System.Drawing.Point(51, 214)
		Me.Tper59.Name = "Tper59"
		Me.Tper59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper59.Size = New System.Drawing.Size(197, 18)
		Me.Tper59.TabIndex = 425
		Me.Tper510.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper510.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper510.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper510, CType(10, Short))
		Me.Tper510.Location = New System.Drawing.Point(51, 235)
		Me.Tper510.Name = "Tper510"
		Me.Tper510.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper510.Size = New System.Drawing.Size(197, 18)
		Me.Tper510.TabIndex = 474
		Me.Tper511.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper511.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper511.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper511, CType(11, Short))
		Me.Tper511.Location = New System.Drawing.Point(51, 256)
		Me.Tper511.Name = "Tper511"
		Me.Tper511.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper511.Size = New System.Drawing.Size(197, 18)
		Me.Tper511.TabIndex = 475
		Me.Tper512.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper512.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper512.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper512, CType(12, Short))
		Me.Tper512.Location = New System.Drawing.Point(51, 277)
		Me.Tper512.Name = "Tper512"
		Me.Tper512.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper512.Size = New System.Drawing.Size(197, 18)
		Me.Tper512.TabIndex = 476
		Me.Tper513.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper513.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper513.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper513, CType(13, Short))
		Me.Tper513.Location = New System.Drawing.Point(51, 298)
		Me.Tper513.Name = "Tper513"
		Me.Tper513.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper513.Size = New System.Drawing.Size(197, 18)
		Me.Tper513.TabIndex = 478
		Me.Tper514.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper514.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper514.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper5.SetIndex(Me.Tper514, CType(14, Short))
		Me.Tper514.Location = New System.Drawing.Point(51, 319)
		Me.Tper514.Name = "Tper514"
		Me.Tper514.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper514.Size = New System.Drawing.Size(197, 18)
		Me.Tper514.TabIndex = 480
		Me.Tkeim50.AcceptsReturn = True
		Me.Tkeim50.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim50.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim50.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim50, CType(0, Short))
		Me.Tkeim50.Location = New System.Drawing.Point(348, 25)
		Me.Tkeim50.MaxLength = 40
		Me.Tkeim50.Name = "Tkeim50"
		Me.Tkeim50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim50.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim50.TabIndex = 251
		Me.Tlen50.AcceptsReturn = True
		Me.Tlen50.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen50.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen50.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen50, CType(0, Short))
		Me.Tlen50.Location = New System.Drawing.Point(309, 25)
		Me.Tlen50.MaxLength = 2
		Me.Tlen50.Name = "Tlen50"
		Me.Tlen50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen50.Size = New System.Drawing.Size(20, 15)
		Me.Tlen50.TabIndex = 250
		Me.Tlen50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst50.AcceptsReturn = True
		Me.Tst50.BackColor = System.Drawing.SystemColors.Window
		Me.Tst50.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst50.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst50, CType(0, Short))
		Me.Tst50.Location = New System.Drawing.Point(252, 25)
		Me.Tst50.MaxLength = 4
		Me.Tst50.Name = "Tst50"
		Me.Tst50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst50.Size = New System.Drawing.Size(40, 15)
		Me.Tst50.TabIndex = 249
		Me.Tst50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find61.BackColor = System.Drawing.SystemColors.Control
		Me.Find61.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find61.Image = CType(resources.GetObject("Find61.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find61, CType(61, Short))
		Me.Find61.Location = New System.Drawing.Point(3, 25)
		Me.Find61.Name = "Find61"
		Me.Find61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find61.Size = New System.Drawing.Size(16, 16)
		Me.Find61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find61.TabIndex = 407
		Me.Find61.TabStop = False
		Me.Tcod50.AcceptsReturn = True
		Me.Tcod50.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod50.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod50.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod50.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod50, CType(0, Short))
		Me.Tcod50.Location = New System.Drawing.Point(24, 25)
		Me.Tcod50.MaxLength = 2
		Me.Tcod50.Name = "Tcod50"
		Me.Tcod50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod50.Size = New System.Drawing.Size(20, 15)
		Me.Tcod50.TabIndex = 248
		Me.Tcod50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim51.AcceptsReturn = True
		Me.Tkeim51.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim51.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim51.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim51, CType(1, Short))
		Me.Tkeim51.Location = New System.Drawing.Point(348, 46)
		Me.Tkeim51.MaxLength = 40
		Me.Tkeim51.Name = "Tkeim51"
		Me.Tkeim51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim51.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim51.TabIndex = 255
		Me.Tlen51.AcceptsReturn = True
		Me.Tlen51.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen51.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen51.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen51, CType(1, Short))
		Me.Tlen51.Location = New System.Drawing.Point(309, 46)
		Me.Tlen51.MaxLength = 2
		Me.Tlen51.Name = "Tlen51"
		Me.Tlen51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen51.Size = New System.Drawing.Size(20, 15)
		Me.Tlen51.TabIndex = 254
		Me.Tlen51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst51.AcceptsReturn = True
		Me.Tst51.BackColor = System.Drawing.SystemColors.Window
		Me.Tst51.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst51.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst51, CType(1, Short))
		Me.Tst51.Location = New System.Drawing.Point(252, 46)
		Me.Tst51.MaxLength = 4
		Me.Tst51.Name = "Tst51"
		Me.Tst51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst51.Size = New System.Drawing.Size(40, 15)
		Me.Tst51.TabIndex = 253
		Me.Tst51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find62.BackColor = System.Drawing.SystemColors.Control
		Me.Find62.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find62.Image = CType(resources.GetObject("Find62.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find62, CType(62, Short))
		Me.Find62.Location = New System.Drawing.Point(3, 46)
		Me.Find62.Name = "Find62"
		Me.Find62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find62.Size = New System.Drawing.Size(16, 16)
		Me.Find62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find62.TabIndex = 409
		Me.Find62.TabStop = False
		Me.Tcod51.AcceptsReturn = True
		Me.Tcod51.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod51.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod51.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod51.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod51, CType(1, Short))
		Me.Tcod51.Location = New System.Drawing.Point(24, 46)
		Me.Tcod51.MaxLength = 2
		Me.Tcod51.Name = "Tcod51"
		Me.Tcod51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod51.Size = New System.Drawing.Size(20, 15)
		Me.Tcod51.TabIndex = 252
		Me.Tcod51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim52.AcceptsReturn = True
		Me.Tkeim52.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim52.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim52.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim52, CType(2, Short))
		Me.Tkeim52.Location = New System.Drawing.Point(348, 67)
		Me.Tkeim52.MaxLength = 40
		Me.Tkeim52.Name = "Tkeim52"
		Me.Tkeim52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim52.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim52.TabIndex = 259
		Me.Tlen52.AcceptsReturn = True
		Me.Tlen52.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen52.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen52.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen52, CType(2, Short))
		Me.Tlen52.Location = New System.Drawing.Point(309, 67)
		Me.Tlen52.MaxLength = 2
		Me.Tlen52.Name = "Tlen52"
		Me.Tlen52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen52.Size = New System.Drawing.Size(20, 15)
		Me.Tlen52.TabIndex = 258
		Me.Tlen52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst52.AcceptsReturn = True
		Me.Tst52.BackColor = System.Drawing.SystemColors.Window
		Me.Tst52.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst52.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst52, CType(2, Short))
		Me.Tst52.Location = New System.Drawing.Point(252, 67)
		Me.Tst52.MaxLength = 4
		Me.Tst52.Name = "Tst52"
		Me.Tst52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst52.Size = New System.Drawing.Size(40, 15)
		Me.Tst52.TabIndex = 257
		Me.Tst52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find63.BackColor = System.Drawing.SystemColors.Control
		Me.Find63.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find63.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find63.Image = CType(resources.GetObject("Find63.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find63, CType(63, Short))
		Me.Find63.Location = New System.Drawing.Point(3, 67)
		Me.Find63.Name = "Find63"
		Me.Find63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find63.Size = New System.Drawing.Size(16, 16)
		Me.Find63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find63.TabIndex = 411
		Me.Find63.TabStop = False
		Me.Tcod52.AcceptsReturn = True
		Me.Tcod52.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod52.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod52.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod52.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod5.SetIndex(Me.Tcod52, CType(2, Short))
		Me.Tcod52.Location = New System.Drawing.Point(24, 67)
		Me.Tcod52.MaxLength = 2
		Me.Tcod52.Name = "Tcod52"
		Me.Tcod52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod52.Size = New System.Drawing.Size(20, 15)
		Me.Tcod52.TabIndex = 256
		Me.Tcod52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim53.AcceptsReturn = True
		Me.Tkeim53.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim53.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim53.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim53.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim5.SetIndex(Me.Tkeim53, CType(3, Short))
		Me.Tkeim53.Location = New System.Drawing.Point(348, 88)
		Me.Tkeim53.MaxLength = 40
		Me.Tkeim53.Name = "Tkeim53"
		Me.Tkeim53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim53.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim53.TabIndex = 263
		Me.Tlen53.AcceptsReturn = True
		Me.Tlen53.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen53.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen53.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen53.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen5.SetIndex(Me.Tlen53, CType(3, Short))
		Me.Tlen53.Location = New System.Drawing.Point(309, 88)
		Me.Tlen53.MaxLength = 2
		Me.Tlen53.Name = "Tlen53"
		Me.Tlen53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen53.Size = New System.Drawing.Size(20, 15)
		Me.Tlen53.TabIndex = 262
		Me.Tlen53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst53.AcceptsReturn = True
		Me.Tst53.BackColor = System.Drawing.SystemColors.Window
		Me.Tst53.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst53.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst53.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst5.SetIndex(Me.Tst53, CType(3, Short))
		Me.Tst53.Location = New System.Drawing.Point(252, 88)
		Me.Tst53.MaxLength = 4
		Me.Tst53.Name = "Tst53"
		Me.Tst53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst53.Size = New System.Drawing.Size(40, 15)
		Me.Tst53.TabIndex = 261
		Me.Tst53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find64.BackColor = System.Drawing.SystemColors.Control
		Me.Find64.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find64.Image = CType(resources.GetObject("Find64.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find64, CType(64, Short))
		Me.Find64.Location = New System.Drawing.Point(3, 88)
		Me.Find64.Name = "Find64"
		Me.Find64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find64.Size = New System.Drawing.Size(16, 16)
		Me.Find64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find64.TabIndex = 412
		Me.Find64.TabStop = False
	End Sub
#End Region 
End Class
