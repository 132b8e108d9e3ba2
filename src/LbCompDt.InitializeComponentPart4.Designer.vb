Partial Class LbCompDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
		Me.Arithmos5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom5.AcceptsReturn = True
		Me.Hmerom5.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom5, CType(5, Short))
		Me.Hmerom5.Location = New System.Drawing.Point(108, 151)
		Me.Hmerom5.MaxLength = 10
		Me.Hmerom5.Name = "Hmerom5"
		Me.Hmerom5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom5.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom5.TabIndex = 115
		Me.Cal0.BackColor = System.Drawing.SystemColors.Control
		Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
		Me.Cal0.Location = New System.Drawing.Point(210, 46)
		Me.Cal0.Name = "Cal0"
		Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal0.Size = New System.Drawing.Size(20, 20)
		Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal0.TabIndex = 270
		Me.Cal0.TabStop = False
		Me.Cal1.BackColor = System.Drawing.SystemColors.Control
		Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
		Me.Cal1.Location = New System.Drawing.Point(210, 67)
		Me.Cal1.Name = "Cal1"
		Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal1.Size = New System.Drawing.Size(20, 20)
		Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal1.TabIndex = 271
		Me.Cal1.TabStop = False
		Me.Cal2.BackColor = System.Drawing.SystemColors.Control
		Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
		Me.Cal2.Location = New System.Drawing.Point(210, 88)
		Me.Cal2.Name = "Cal2"
		Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal2.Size = New System.Drawing.Size(20, 20)
		Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal2.TabIndex = 272
		Me.Cal2.TabStop = False
		Me.Cal3.BackColor = System.Drawing.SystemColors.Control
		Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
		Me.Cal3.Location = New System.Drawing.Point(210, 109)
		Me.Cal3.Name = "Cal3"
		Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal3.Size = New System.Drawing.Size(20, 20)
		Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal3.TabIndex = 273
		Me.Cal3.TabStop = False
		Me.Cal4.BackColor = System.Drawing.SystemColors.Control
		Me.Cal4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal4.Image = CType(resources.GetObject("Cal4.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
		Me.Cal4.Location = New System.Drawing.Point(210, 130)
		Me.Cal4.Name = "Cal4"
		Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal4.Size = New System.Drawing.Size(20, 20)
		Me.Cal4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal4.TabIndex = 274
		Me.Cal4.TabStop = False
		Me.Cal5.BackColor = System.Drawing.SystemColors.Control
		Me.Cal5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal5.Image = CType(resources.GetObject("Cal5.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal5, CType(5, Short))
		Me.Cal5.Location = New System.Drawing.Point(210, 151)
		Me.Cal5.Name = "Cal5"
		Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal5.Size = New System.Drawing.Size(20, 20)
		Me.Cal5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal5.TabIndex = 275
		Me.Cal5.TabStop = False
		Me.LtaxisPass.AcceptsReturn = True
		Me.LtaxisPass.BackColor = System.Drawing.SystemColors.Window
		Me.LtaxisPass.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.LtaxisPass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.LtaxisPass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LtaxisPass.Location = New System.Drawing.Point(402, 256)
		Me.LtaxisPass.MaxLength = 20
		Me.LtaxisPass.Name = "LtaxisPass"
		Me.LtaxisPass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LtaxisPass.Size = New System.Drawing.Size(179, 15)
		Me.LtaxisPass.TabIndex = 133
		Me.LtaxisCode.AcceptsReturn = True
		Me.LtaxisCode.BackColor = System.Drawing.SystemColors.Window
		Me.LtaxisCode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.LtaxisCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.LtaxisCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LtaxisCode.Location = New System.Drawing.Point(220, 256)
		Me.LtaxisCode.MaxLength = 20
		Me.LtaxisCode.Name = "LtaxisCode"
		Me.LtaxisCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LtaxisCode.Size = New System.Drawing.Size(179, 15)
		Me.LtaxisCode.TabIndex = 132
		Me.Hmerom6.AcceptsReturn = True
		Me.Hmerom6.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom6, CType(6, Short))
		Me.Hmerom6.Location = New System.Drawing.Point(345, 46)
		Me.Hmerom6.MaxLength = 10
		Me.Hmerom6.Name = "Hmerom6"
		Me.Hmerom6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom6.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom6.TabIndex = 117
		Me.Arithmos6.AcceptsReturn = True
		Me.Arithmos6.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos6, CType(6, Short))
		Me.Arithmos6.Location = New System.Drawing.Point(240, 46)
		Me.Arithmos6.MaxLength = 12
		Me.Arithmos6.Name = "Arithmos6"
		Me.Arithmos6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos6.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos6.TabIndex = 116
		Me.Arithmos6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom7.AcceptsReturn = True
		Me.Hmerom7.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom7, CType(7, Short))
		Me.Hmerom7.Location = New System.Drawing.Point(345, 67)
		Me.Hmerom7.MaxLength = 10
		Me.Hmerom7.Name = "Hmerom7"
		Me.Hmerom7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom7.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom7.TabIndex = 119
		Me.Arithmos7.AcceptsReturn = True
		Me.Arithmos7.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos7, CType(7, Short))
		Me.Arithmos7.Location = New System.Drawing.Point(240, 67)
		Me.Arithmos7.MaxLength = 12
		Me.Arithmos7.Name = "Arithmos7"
		Me.Arithmos7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos7.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos7.TabIndex = 118
		Me.Arithmos7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom8.AcceptsReturn = True
		Me.Hmerom8.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom8, CType(8, Short))
		Me.Hmerom8.Location = New System.Drawing.Point(345, 88)
		Me.Hmerom8.MaxLength = 10
		Me.Hmerom8.Name = "Hmerom8"
		Me.Hmerom8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom8.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom8.TabIndex = 121
		Me.Arithmos8.AcceptsReturn = True
		Me.Arithmos8.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos8, CType(8, Short))
		Me.Arithmos8.Location = New System.Drawing.Point(240, 88)
		Me.Arithmos8.MaxLength = 12
		Me.Arithmos8.Name = "Arithmos8"
		Me.Arithmos8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos8.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos8.TabIndex = 120
		Me.Arithmos8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom9.AcceptsReturn = True
		Me.Hmerom9.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom9, CType(9, Short))
		Me.Hmerom9.Location = New System.Drawing.Point(345, 109)
		Me.Hmerom9.MaxLength = 10
		Me.Hmerom9.Name = "Hmerom9"
		Me.Hmerom9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom9.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom9.TabIndex = 123
		Me.Arithmos9.AcceptsReturn = True
		Me.Arithmos9.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos9, CType(9, Short))
		Me.Arithmos9.Location = New System.Drawing.Point(240, 109)
		Me.Arithmos9.MaxLength = 12
		Me.Arithmos9.Name = "Arithmos9"
		Me.Arithmos9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos9.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos9.TabIndex = 122
		Me.Arithmos9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom10.AcceptsReturn = True
		Me.Hmerom10.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom10, CType(10, Short))
		Me.Hmerom10.Location = New System.Drawing.Point(345, 130)
		Me.Hmerom10.MaxLength = 10
		Me.Hmerom10.Name = "Hmerom10"
		Me.Hmerom10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom10.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom10.TabIndex = 125
		Me.Arithmos10.AcceptsReturn = True
		Me.Arithmos10.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos10, CType(10, Short))
		Me.Arithmos10.Location = New System.Drawing.Point(240, 130)
		Me.Arithmos10.MaxLength = 12
		Me.Arithmos10.Name = "Arithmos10"
		Me.Arithmos10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos10.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos10.TabIndex = 124
		Me.Arithmos10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Hmerom11.AcceptsReturn = True
		Me.Hmerom11.BackColor = System.Drawing.SystemColors.Window
		Me.Hmerom11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Hmerom11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Hmerom11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hmerom.SetIndex(Me.Hmerom11, CType(11, Short))
		Me.Hmerom11.Location = New System.Drawing.Point(345, 151)
		Me.Hmerom11.MaxLength = 10
		Me.Hmerom11.Name = "Hmerom11"
		Me.Hmerom11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hmerom11.Size = New System.Drawing.Size(100, 15)
		Me.Hmerom11.TabIndex = 127
		Me.Arithmos11.AcceptsReturn = True
		Me.Arithmos11.BackColor = System.Drawing.SystemColors.Window
		Me.Arithmos11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Arithmos11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Arithmos11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Arithmos.SetIndex(Me.Arithmos11, CType(11, Short))
		Me.Arithmos11.Location = New System.Drawing.Point(240, 151)
		Me.Arithmos11.MaxLength = 12
		Me.Arithmos11.Name = "Arithmos11"
		Me.Arithmos11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Arithmos11.Size = New System.Drawing.Size(100, 15)
		Me.Arithmos11.TabIndex = 126
		Me.Arithmos11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Cal6.BackColor = System.Drawing.SystemColors.Control
		Me.Cal6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal6.Image = CType(resources.GetObject("Cal6.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal6, CType(6, Short))
		Me.Cal6.Location = New System.Drawing.Point(447, 46)
		Me.Cal6.Name = "Cal6"
		Me.Cal6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal6.Size = New System.Drawing.Size(20, 20)
		Me.Cal6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal6.TabIndex = 299
		Me.Cal6.TabStop = False
		Me.Cal7.BackColor = System.Drawing.SystemColors.Control
		Me.Cal7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal7.Image = CType(resources.GetObject("Cal7.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal7, CType(7, Short))
		Me.Cal7.Location = New System.Drawing.Point(447, 68)
		Me.Cal7.Name = "Cal7"
		Me.Cal7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal7.Size = New System.Drawing.Size(20, 20)
		Me.Cal7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal7.TabIndex = 300
		Me.Cal7.TabStop = False
		Me.Cal8.BackColor = System.Drawing.SystemColors.Control
		Me.Cal8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal8.Image = CType(resources.GetObject("Cal8.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal8, CType(8, Short))
		Me.Cal8.Location = New System.Drawing.Point(447, 88)
		Me.Cal8.Name = "Cal8"
		Me.Cal8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal8.Size = New System.Drawing.Size(20, 20)
		Me.Cal8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal8.TabIndex = 301
		Me.Cal8.TabStop = False
		Me.Cal9.BackColor = System.Drawing.SystemColors.Control
		Me.Cal9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal9.Image = CType(resources.GetObject("Cal9.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal9, CType(9, Short))
		Me.Cal9.Location = New System.Drawing.Point(447, 109)
		Me.Cal9.Name = "Cal9"
		Me.Cal9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal9.Size = New System.Drawing.Size(20, 20)
		Me.Cal9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal9.TabIndex = 302
		Me.Cal9.TabStop = False
		Me.Cal10.BackColor = System.Drawing.SystemColors.Control
		Me.Cal10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal10.Image = CType(resources.GetObject("Cal10.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal10, CType(10, Short))
		Me.Cal10.Location = New System.Drawing.Point(447, 131)
		Me.Cal10.Name = "Cal10"
		Me.Cal10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal10.Size = New System.Drawing.Size(20, 20)
		Me.Cal10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal10.TabIndex = 303
		Me.Cal10.TabStop = False
		Me.Cal11.BackColor = System.Drawing.SystemColors.Control
		Me.Cal11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal11.Image = CType(resources.GetObject("Cal11.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal11, CType(11, Short))
		Me.Cal11.Location = New System.Drawing.Point(447, 151)
		Me.Cal11.Name = "Cal11"
		Me.Cal11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal11.Size = New System.Drawing.Size(20, 20)
		Me.Cal11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal11.TabIndex = 304
		Me.Cal11.TabStop = False
		Me.Cmon.BackColor = System.Drawing.SystemColors.Control
		Me.Cmon.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cmon.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cmon.Location = New System.Drawing.Point(6, 175)
		Me.Cmon.Name = "Cmon"
		Me.Cmon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cmon.Size = New System.Drawing.Size(202, 18)
		Me.Cmon.TabIndex = 128
		Me.Cmon.Text = "Μηνιαία Προσωρινή"
		Me.Cmon.UseVisualStyleBackColor = False
		Me.Pros.BackColor = System.Drawing.SystemColors.Window
		Me.Pros.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Pros.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pros.Items.AddRange(New Object(){"Μισθωτών", "Ελ.Επαγγ.", "Εμπ.Επιχ.", "Λοιπών"})
		Me.Pros.Location = New System.Drawing.Point(172, 193)
		Me.Pros.Name = "Pros"
		Me.Pros.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pros.Size = New System.Drawing.Size(93, 24)
		Me.Pros.TabIndex = 129
		Me.SepeUser.AcceptsReturn = True
		Me.SepeUser.BackColor = System.Drawing.SystemColors.Window
		Me.SepeUser.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.SepeUser.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SepeUser.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SepeUser.Location = New System.Drawing.Point(220, 277)
		Me.SepeUser.MaxLength = 30
		Me.SepeUser.Name = "SepeUser"
		Me.SepeUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SepeUser.Size = New System.Drawing.Size(179, 15)
		Me.SepeUser.TabIndex = 134
		Me.SepePass.AcceptsReturn = True
		Me.SepePass.BackColor = System.Drawing.SystemColors.Window
		Me.SepePass.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.SepePass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SepePass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SepePass.Location = New System.Drawing.Point(402, 277)
		Me.SepePass.MaxLength = 30
		Me.SepePass.Name = "SepePass"
		Me.SepePass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SepePass.Size = New System.Drawing.Size(179, 15)
		Me.SepePass.TabIndex = 135
		Me.PtaxisCode.AcceptsReturn = True
		Me.PtaxisCode.BackColor = System.Drawing.SystemColors.Window
		Me.PtaxisCode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.PtaxisCode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PtaxisCode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PtaxisCode.Location = New System.Drawing.Point(220, 235)
		Me.PtaxisCode.MaxLength = 20
		Me.PtaxisCode.Name = "PtaxisCode"
		Me.PtaxisCode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PtaxisCode.Size = New System.Drawing.Size(179, 15)
		Me.PtaxisCode.TabIndex = 130
		Me.PtaxisPass.AcceptsReturn = True
		Me.PtaxisPass.BackColor = System.Drawing.SystemColors.Window
		Me.PtaxisPass.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.PtaxisPass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PtaxisPass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PtaxisPass.Location = New System.Drawing.Point(402, 235)
		Me.PtaxisPass.MaxLength = 20
		Me.PtaxisPass.Name = "PtaxisPass"
		Me.PtaxisPass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PtaxisPass.Size = New System.Drawing.Size(179, 15)
		Me.PtaxisPass.TabIndex = 131
		Me.CompTabTabPage5.Controls.Add(Me.Lbl31)
		Me.CompTabTabPage5.Controls.Add(Me.Argies0)
		Me.CompTabTabPage5.Controls.Add(Me.Argies1)
		Me.CompTabTabPage5.Controls.Add(Me.Argies2)
		Me.CompTabTabPage5.Controls.Add(Me.Argies3)
		Me.CompTabTabPage5.Controls.Add(Me.Argies4)
		Me.CompTabTabPage5.Controls.Add(Me.Argies5)
		Me.CompTabTabPage5.Controls.Add(Me.Argies6)
		Me.CompTabTabPage5.Controls.Add(Me.Argies7)
		Me.CompTabTabPage5.Controls.Add(Me.Argies8)
		Me.CompTabTabPage5.Controls.Add(Me.Argies9)
		Me.CompTabTabPage5.Controls.Add(Me.Argies10)
		Me.CompTabTabPage5.Controls.Add(Me.Argies11)
		Me.CompTabTabPage5.Controls.Add(Me.Argies12)
		Me.CompTabTabPage5.Controls.Add(Me.Argies13)
		Me.CompTabTabPage5.Controls.Add(Me.Argies14)
		Me.CompTabTabPage5.Controls.Add(Me.Argies15)
		Me.CompTabTabPage5.Controls.Add(Me.Argies16)
		Me.CompTabTabPage5.Controls.Add(Me.Argies17)
		Me.CompTabTabPage5.Controls.Add(Me.Argies18)
		Me.CompTabTabPage5.Controls.Add(Me.Argies19)
		Me.CompTabTabPage5.Controls.Add(Me.Cal18)
		Me.CompTabTabPage5.Controls.Add(Me.Cal19)
		Me.CompTabTabPage5.Controls.Add(Me.Cal20)
		Me.CompTabTabPage5.Controls.Add(Me.Cal21)
		Me.CompTabTabPage5.Controls.Add(Me.Cal22)
		Me.CompTabTabPage5.Controls.Add(Me.Cal23)
		Me.CompTabTabPage5.Controls.Add(Me.Cal24)
		Me.CompTabTabPage5.Controls.Add(Me.Cal25)
		Me.CompTabTabPage5.Controls.Add(Me.Cal26)
		Me.CompTabTabPage5.Controls.Add(Me.Cal27)
		Me.CompTabTabPage5.Controls.Add(Me.Cal28)
		Me.CompTabTabPage5.Controls.Add(Me.Cal29)
		Me.CompTabTabPage5.Controls.Add(Me.Cal30)
		Me.CompTabTabPage5.Controls.Add(Me.Cal31)
		Me.CompTabTabPage5.Controls.Add(Me.Cal17)
		Me.CompTabTabPage5.Controls.Add(Me.Cal16)
		Me.CompTabTabPage5.Controls.Add(Me.Cal15)
		Me.CompTabTabPage5.Controls.Add(Me.Cal14)
		Me.CompTabTabPage5.Controls.Add(Me.Cal13)
		Me.CompTabTabPage5.Controls.Add(Me.Cal12)
		Me.CompTabTabPage5.Controls.Add(Me.Cal41)
		Me.CompTabTabPage5.Controls.Add(Me.Cal40)
		Me.CompTabTabPage5.Controls.Add(Me.Cal39)
		Me.CompTabTabPage5.Controls.Add(Me.Cal38)
		Me.CompTabTabPage5.Controls.Add(Me.Cal37)
		Me.CompTabTabPage5.Controls.Add(Me.Cal36)
		Me.CompTabTabPage5.Controls.Add(Me.Cal35)
		Me.CompTabTabPage5.Controls.Add(Me.Cal34)
		Me.CompTabTabPage5.Controls.Add(Me.Cal33)
		Me.CompTabTabPage5.Controls.Add(Me.Cal32)
		Me.CompTabTabPage5.Controls.Add(Me.Argies29)
		Me.CompTabTabPage5.Controls.Add(Me.Argies28)
		Me.CompTabTabPage5.Controls.Add(Me.Argies27)
		Me.CompTabTabPage5.Controls.Add(Me.Argies26)
		Me.CompTabTabPage5.Controls.Add(Me.Argies25)
		Me.CompTabTabPage5.Controls.Add(Me.Argies24)
		Me.CompTabTabPage5.Controls.Add(Me.Argies23)
		Me.CompTabTabPage5.Controls.Add(Me.Argies22)
		Me.CompTabTabPage5.Controls.Add(Me.Argies21)
		Me.CompTabTabPage5.Controls.Add(Me.Argies20)
		Me.CompTabTabPage5.Location = New System.Drawing.Point(4, 43)
		Me.CompTabTabPage5.Name = "CompTabTabPage5"
		Me.CompTabTabPage5.Size = New System.Drawing.Size(652, 347)
		Me.CompTabTabPage5.TabIndex = 5
		Me.CompTabTabPage5.Text = "Αργίες"
		Me.Lbl31.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl31.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
		Me.Lbl31.Location = New System.Drawing.Point(3, 4)
		Me.Lbl31.Name = "Lbl31"
		Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl31.Size = New System.Drawing.Size(395, 18)
		Me.Lbl31.TabIndex = 250
		Me.Lbl31.Text = " Ημερομηνίες αργίων εταιρείας  -    Καθηγητών"
		Me.Argies0.AcceptsReturn = True
		Me.Argies0.BackColor = System.Drawing.SystemColors.Window
		Me.Argies0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies0, CType(0, Short))
		Me.Argies0.Location = New System.Drawing.Point(3, 26)
		Me.Argies0.MaxLength = 10
		Me.Argies0.Name = "Argies0"
		Me.Argies0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies0.Size = New System.Drawing.Size(100, 15)
		Me.Argies0.TabIndex = 136
		Me.Argies1.AcceptsReturn = True
		Me.Argies1.BackColor = System.Drawing.SystemColors.Window
		Me.Argies1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies1, CType(1, Short))
		Me.Argies1.Location = New System.Drawing.Point(3, 47)
		Me.Argies1.MaxLength = 10
		Me.Argies1.Name = "Argies1"
		Me.Argies1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies1.Size = New System.Drawing.Size(100, 15)
		Me.Argies1.TabIndex = 137
		Me.Argies2.AcceptsReturn = True
		Me.Argies2.BackColor = System.Drawing.SystemColors.Window
		Me.Argies2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies2, CType(2, Short))
		Me.Argies2.Location = New System.Drawing.Point(3, 68)
		Me.Argies2.MaxLength = 10
		Me.Argies2.Name = "Argies2"
		Me.Argies2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies2.Size = New System.Drawing.Size(100, 15)
		Me.Argies2.TabIndex = 138
		Me.Argies3.AcceptsReturn = True
		Me.Argies3.BackColor = System.Drawing.SystemColors.Window
		Me.Argies3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies3, CType(3, Short))
		Me.Argies3.Location = New System.Drawing.Point(3, 89)
		Me.Argies3.MaxLength = 10
		Me.Argies3.Name = "Argies3"
		Me.Argies3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies3.Size = New System.Drawing.Size(100, 15)
		Me.Argies3.TabIndex = 138
		Me.Argies4.AcceptsReturn = True
		Me.Argies4.BackColor = System.Drawing.SystemColors.Window
		Me.Argies4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies4, CType(4, Short))
		Me.Argies4.Location = New System.Drawing.Point(3, 110)
		Me.Argies4.MaxLength = 10
		Me.Argies4.Name = "Argies4"
		Me.Argies4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies4.Size = New System.Drawing.Size(100, 15)
		Me.Argies4.TabIndex = 140
		Me.Argies5.AcceptsReturn = True
		Me.Argies5.BackColor = System.Drawing.SystemColors.Window
		Me.Argies5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies5, CType(5, Short))
		Me.Argies5.Location = New System.Drawing.Point(3, 131)
		Me.Argies5.MaxLength = 10
		Me.Argies5.Name = "Argies5"
		Me.Argies5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies5.Size = New System.Drawing.Size(100, 15)
		Me.Argies5.TabIndex = 141
		Me.Argies6.AcceptsReturn = True
		Me.Argies6.BackColor = System.Drawing.SystemColors.Window
		Me.Argies6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies6, CType(6, Short))
		Me.Argies6.Location = New System.Drawing.Point(3, 152)
		Me.Argies6.MaxLength = 10
		Me.Argies6.Name = "Argies6"
		Me.Argies6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies6.Size = New System.Drawing.Size(100, 15)
		Me.Argies6.TabIndex = 142
		Me.Argies7.AcceptsReturn = True
		Me.Argies7.BackColor = System.Drawing.SystemColors.Window
		Me.Argies7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies7, CType(7, Short))
		Me.Argies7.Location = New System.Drawing.Point(3, 173)
		Me.Argies7.MaxLength = 10
		Me.Argies7.Name = "Argies7"
		Me.Argies7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies7.Size = New System.Drawing.Size(100, 15)
		Me.Argies7.TabIndex = 143
		Me.Argies8.AcceptsReturn = True
		Me.Argies8.BackColor = System.Drawing.SystemColors.Window
		Me.Argies8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies8, CType(8, Short))
		Me.Argies8.Location = New System.Drawing.Point(3, 194)
		Me.Argies8.MaxLength = 10
		Me.Argies8.Name = "Argies8"
		Me.Argies8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies8.Size = New System.Drawing.Size(100, 15)
		Me.Argies8.TabIndex = 144
		Me.Argies9.AcceptsReturn = True
		Me.Argies9.BackColor = System.Drawing.SystemColors.Window
		Me.Argies9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies9, CType(9, Short))
		Me.Argies9.Location = New System.Drawing.Point(3, 215)
		Me.Argies9.MaxLength = 10
		Me.Argies9.Name = "Argies9"
		Me.Argies9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies9.Size = New System.Drawing.Size(100, 15)
		Me.Argies9.TabIndex = 145
		Me.Argies10.AcceptsReturn = True
		Me.Argies10.BackColor = System.Drawing.SystemColors.Window
		Me.Argies10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies10, CType(10, Short))
		Me.Argies10.Location = New System.Drawing.Point(138, 26)
		Me.Argies10.MaxLength = 10
		Me.Argies10.Name = "Argies10"
		Me.Argies10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies10.Size = New System.Drawing.Size(100, 15)
		Me.Argies10.TabIndex = 146
		Me.Argies11.AcceptsReturn = True
		Me.Argies11.BackColor = System.Drawing.SystemColors.Window
		Me.Argies11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies11, CType(11, Short))
		Me.Argies11.Location = New System.Drawing.Point(138, 47)
		Me.Argies11.MaxLength = 10
		Me.Argies11.Name = "Argies11"
		Me.Argies11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies11.Size = New System.Drawing.Size(100, 15)
		Me.Argies11.TabIndex = 147
		Me.Argies12.AcceptsReturn = True
		Me.Argies12.BackColor = System.Drawing.SystemColors.Window
		Me.Argies12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies12, CType(12, Short))
		Me.Argies12.Location = New System.Drawing.Point(138, 68)
		Me.Argies12.MaxLength = 10
		Me.Argies12.Name = "Argies12"
		Me.Argies12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies12.Size = New System.Drawing.Size(100, 15)
		Me.Argies12.TabIndex = 148
		Me.Argies13.AcceptsReturn = True
		Me.Argies13.BackColor = System.Drawing.SystemColors.Window
		Me.Argies13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies13, CType(13, Short))
		Me.Argies13.Location = New System.Drawing.Point(138, 89)
		Me.Argies13.MaxLength = 10
		Me.Argies13.Name = "Argies13"
		Me.Argies13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies13.Size = New System.Drawing.Size(100, 15)
		Me.Argies13.TabIndex = 149
		Me.Argies14.AcceptsReturn = True
		Me.Argies14.BackColor = System.Drawing.SystemColors.Window
		Me.Argies14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies14, CType(14, Short))
		Me.Argies14.Location = New System.Drawing.Point(138, 110)
		Me.Argies14.MaxLength = 10
		Me.Argies14.Name = "Argies14"
		Me.Argies14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies14.Size = New System.Drawing.Size(100, 15)
		Me.Argies14.TabIndex = 150
		Me.Argies15.AcceptsReturn = True
		Me.Argies15.BackColor = System.Drawing.SystemColors.Window
		Me.Argies15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies15, CType(15, Short))
		Me.Argies15.Location = New System.Drawing.Point(138, 131)
		Me.Argies15.MaxLength = 10
		Me.Argies15.Name = "Argies15"
		Me.Argies15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies15.Size = New System.Drawing.Size(100, 15)
		Me.Argies15.TabIndex = 151
		Me.Argies16.AcceptsReturn = True
		Me.Argies16.BackColor = System.Drawing.SystemColors.Window
		Me.Argies16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies16, CType(16, Short))
		Me.Argies16.Location = New System.Drawing.Point(138, 152)
		Me.Argies16.MaxLength = 10
		Me.Argies16.Name = "Argies16"
		Me.Argies16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies16.Size = New System.Drawing.Size(100, 15)
		Me.Argies16.TabIndex = 152
		Me.Argies17.AcceptsReturn = True
		Me.Argies17.BackColor = System.Drawing.SystemColors.Window
		Me.Argies17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies17, CType(17, Short))
		Me.Argies17.Location = New System.Drawing.Point(138, 173)
		Me.Argies17.MaxLength = 10
		Me.Argies17.Name = "Argies17"
		Me.Argies17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies17.Size = New System.Drawing.Size(100, 15)
		Me.Argies17.TabIndex = 153
		Me.Argies18.AcceptsReturn = True
		Me.Argies18.BackColor = System.Drawing.SystemColors.Window
		Me.Argies18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies18, CType(18, Short))
		Me.Argies18.Location = New System.Drawing.Point(138, 194)
		Me.Argies18.MaxLength = 10
		Me.Argies18.Name = "Argies18"
		Me.Argies18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies18.Size = New System.Drawing.Size(100, 15)
		Me.Argies18.TabIndex = 154
		Me.Argies19.AcceptsReturn = True
		Me.Argies19.BackColor = System.Drawing.SystemColors.Window
		Me.Argies19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Me.Argies19, CType(19, Short))
		Me.Argies19.Location = New System.Drawing.Point(138, 215)
		Me.Argies19.MaxLength = 10
		Me.Argies19.Name = "Argies19"
		Me.Argies19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies19.Size = New System.Drawing.Size(100, 15)
		Me.Argies19.TabIndex = 155
		Me.Cal18.BackColor = System.Drawing.SystemColors.Control
		Me.Cal18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal18.Image = CType(resources.GetObject("Cal18.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal18, CType(18, Short))
		Me.Cal18.Location = New System.Drawing.Point(105, 152)
		Me.Cal18.Name = "Cal18"
		Me.Cal18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal18.Size = New System.Drawing.Size(20, 20)
		Me.Cal18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal18.TabIndex = 276
		Me.Cal18.TabStop = False
		Me.Cal19.BackColor = System.Drawing.SystemColors.Control
		Me.Cal19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal19.Image = CType(resources.GetObject("Cal19.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal19, CType(19, Short))
		Me.Cal19.Location = New System.Drawing.Point(105, 173)
		Me.Cal19.Name = "Cal19"
		Me.Cal19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal19.Size = New System.Drawing.Size(20, 20)
		Me.Cal19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal19.TabIndex = 277
		Me.Cal19.TabStop = False
		Me.Cal20.BackColor = System.Drawing.SystemColors.Control
		Me.Cal20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal20.Image = CType(resources.GetObject("Cal20.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal20, CType(20, Short))
		Me.Cal20.Location = New System.Drawing.Point(105, 194)
		Me.Cal20.Name = "Cal20"
		Me.Cal20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal20.Size = New System.Drawing.Size(20, 20)
		Me.Cal20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal20.TabIndex = 278
		Me.Cal20.TabStop = False
		Me.Cal21.BackColor = System.Drawing.SystemColors.Control
		Me.Cal21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal21.Image = CType(resources.GetObject("Cal21.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal21, CType(21, Short))
		Me.Cal21.Location = New System.Drawing.Point(105, 215)
		Me.Cal21.Name = "Cal21"
		Me.Cal21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal21.Size = New System.Drawing.Size(20, 20)
		Me.Cal21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal21.TabIndex = 279
		Me.Cal21.TabStop = False
		Me.Cal22.BackColor = System.Drawing.SystemColors.Control
		Me.Cal22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal22.Image = CType(resources.GetObject("Cal22.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal22, CType(22, Short))
		Me.Cal22.Location = New System.Drawing.Point(240, 26)
		Me.Cal22.Name = "Cal22"
		Me.Cal22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal22.Size = New System.Drawing.Size(20, 20)
		Me.Cal22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal22.TabIndex = 280
		Me.Cal22.TabStop = False
		Me.Cal23.BackColor = System.Drawing.SystemColors.Control
		Me.Cal23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal23.Image = CType(resources.GetObject("Cal23.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal23, CType(23, Short))
		Me.Cal23.Location = New System.Drawing.Point(240, 47)
		Me.Cal23.Name = "Cal23"
		Me.Cal23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal23.Size = New System.Drawing.Size(20, 20)
		Me.Cal23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal23.TabIndex = 281
		Me.Cal23.TabStop = False
		Me.Cal24.BackColor = System.Drawing.SystemColors.Control
		Me.Cal24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal24.Image = CType(resources.GetObject("Cal24.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal24, CType(24, Short))
		Me.Cal24.Location = New System.Drawing.Point(240, 68)
		Me.Cal24.Name = "Cal24"
		Me.Cal24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal24.Size = New System.Drawing.Size(20, 20)
		Me.Cal24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal24.TabIndex = 282
		Me.Cal24.TabStop = False
		Me.Cal25.BackColor = System.Drawing.SystemColors.Control
		Me.Cal25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal25.Image = CType(resources.GetObject("Cal25.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal25, CType(25, Short))
		Me.Cal25.Location = New System.Drawing.Point(240, 89)
		Me.Cal25.Name = "Cal25"
		Me.Cal25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal25.Size = New System.Drawing.Size(20, 20)
		Me.Cal25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal25.TabIndex = 283
		Me.Cal25.TabStop = False
		Me.Cal26.BackColor = System.Drawing.SystemColors.Control
		Me.Cal26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal26.Image = CType(resources.GetObject("Cal26.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal26, CType(26, Short))
		Me.Cal26.Location = New System.Drawing.Point(240, 110)
		Me.Cal26.Name = "Cal26"
		Me.Cal26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal26.Size = New System.Drawing.Size(20, 20)
		Me.Cal26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal26.TabIndex = 284
		Me.Cal26.TabStop = False
		Me.Cal27.BackColor = System.Drawing.SystemColors.Control
		Me.Cal27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal27.Image = CType(resources.GetObject("Cal27.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal27, CType(27, Short))
		Me.Cal27.Location = New System.Drawing.Point(240, 131)
		Me.Cal27.Name = "Cal27"
		Me.Cal27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal27.Size = New System.Drawing.Size(20, 20)
		Me.Cal27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal27.TabIndex = 285
		Me.Cal27.TabStop = False
		Me.Cal28.BackColor = System.Drawing.SystemColors.Control
		Me.Cal28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal28.Image = CType(resources.GetObject("Cal28.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal28, CType(28, Short))
		Me.Cal28.Location = New System.Drawing.Point(240, 152)
		Me.Cal28.Name = "Cal28"
		Me.Cal28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal28.Size = New System.Drawing.Size(20, 20)
		Me.Cal28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal28.TabIndex = 286
		Me.Cal28.TabStop = False
		Me.Cal29.BackColor = System.Drawing.SystemColors.Control
		Me.Cal29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal29.Image = CType(resources.GetObject("Cal29.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal29, CType(29, Short))
		Me.Cal29.Location = New System.Drawing.Point(240, 173)
		Me.Cal29.Name = "Cal29"
		Me.Cal29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal29.Size = New System.Drawing.Size(20, 20)
		Me.Cal29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal29.TabIndex = 287
		Me.Cal29.TabStop = False
		Me.Cal30.BackColor = System.Drawing.SystemColors.Control
		Me.Cal30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal30.Image = CType(resources.GetObject("Cal30.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal30, CType(30, Short))
		Me.Cal30.Location = New System.Drawing.Point(240, 194)
		Me.Cal30.Name = "Cal30"
		Me.Cal30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal30.Size = New System.Drawing.Size(20, 20)
		Me.Cal30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal30.TabIndex = 288
		Me.Cal30.TabStop = False
		Me.Cal31.BackColor = System.Drawing.SystemColors.Control
		Me.Cal31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal31.Image = CType(resources.GetObject("Cal31.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal31, CType(31, Short))
		Me.Cal31.Location = New System.Drawing.Point(240, 215)
		Me.Cal31.Name = "Cal31"
		Me.Cal31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal31.Size = New System.Drawing.Size(20, 20)
		Me.Cal31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal31.TabIndex = 289
		Me.Cal31.TabStop = False
		Me.Cal17.BackColor = System.Drawing.SystemColors.Control
		Me.Cal17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal17.Image = CType(resources.GetObject("Cal17.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal17, CType(17, Short))
		Me.Cal17.Location = New System.Drawing.Point(105, 131)
		Me.Cal17.Name = "Cal17"
		Me.Cal17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal17.Size = New System.Drawing.Size(20, 20)
		Me.Cal17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal17.TabIndex = 290
		Me.Cal17.TabStop = False
		Me.Cal16.BackColor = System.Drawing.SystemColors.Control
		Me.Cal16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal16.Image = CType(resources.GetObject("Cal16.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal16, CType(16, Short))
		Me.Cal16.Location = New System.Drawing.Point(105, 110)
		Me.Cal16.Name = "Cal16"
		Me.Cal16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal16.Size = New System.Drawing.Size(20, 20)
		Me.Cal16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal16.TabIndex = 291
		Me.Cal16.TabStop = False
		Me.Cal15.BackColor = System.Drawing.SystemColors.Control
		Me.Cal15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal15.Image = CType(resources.GetObject("Cal15.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal15, CType(15, Short))
		Me.Cal15.Location = New System.Drawing.Point(105, 89)
		Me.Cal15.Name = "Cal15"
		Me.Cal15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal15.Size = New System.Drawing.Size(20, 20)
		Me.Cal15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal15.TabIndex = 292
		Me.Cal15.TabStop = False
		Me.Cal14.BackColor = System.Drawing.SystemColors.Control
		Me.Cal14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal14.Image = CType(resources.GetObject("Cal14.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal14, CType(14, Short))
		Me.Cal14.Location = New System.Drawing.Point(105, 68)
		Me.Cal14.Name = "Cal14"
		Me.Cal14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal14.Size = New System.Drawing.Size(20, 20)
		Me.Cal14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal14.TabIndex = 293
		Me.Cal14.TabStop = False
		Me.Cal13.BackColor = System.Drawing.SystemColors.Control
		Me.Cal13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal13.Image = CType(resources.GetObject("Cal13.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal13, CType(13, Short))
		Me.Cal13.Location = New System.Drawing.Point(105, 47)
		Me.Cal13.Name = "Cal13"
		Me.Cal13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal13.Size = New System.Drawing.Size(20, 20)
		Me.Cal13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal13.TabIndex = 294
		Me.Cal13.TabStop = False
		Me.Cal12.BackColor = System.Drawing.SystemColors.Control
		Me.Cal12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal12.Image = CType(resources.GetObject("Cal12.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal12, CType(12, Short))
		Me.Cal12.Location = New System.Drawing.Point(105, 26)
		Me.Cal12.Name = "Cal12"
		Me.Cal12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal12.Size = New System.Drawing.Size(20, 20)
		Me.Cal12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal12.TabIndex = 295
		Me.Cal12.TabStop = False
		Me.Cal41.BackColor = System.Drawing.SystemColors.Control
		Me.Cal41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal41.Image = CType(resources.GetObject("Cal41.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal41, CType(41, Short))
		Me.Cal41.Location = New System.Drawing.Point(375, 215)
		Me.Cal41.Name = "Cal41"
		Me.Cal41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal41.Size = New System.Drawing.Size(20, 20)
		Me.Cal41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal41.TabIndex = 358
		Me.Cal41.TabStop = False
		Me.Cal40.BackColor = System.Drawing.SystemColors.Control
		Me.Cal40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal40.Image = CType(resources.GetObject("Cal40.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal40, CType(40, Short))
		Me.Cal40.Location = New System.Drawing.Point(375, 194)
		Me.Cal40.Name = "Cal40"
		Me.Cal40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal40.Size = New System.Drawing.Size(20, 20)
		Me.Cal40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal40.TabIndex = 359
		Me.Cal40.TabStop = False
		Me.Cal39.BackColor = System.Drawing.SystemColors.Control
		Me.Cal39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal39.Image = CType(resources.GetObject("Cal39.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal39, CType(39, Short))
		Me.Cal39.Location = New System.Drawing.Point(375, 173)
		Me.Cal39.Name = "Cal39"
		Me.Cal39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal39.Size = New System.Drawing.Size(20, 20)
		Me.Cal39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal39.TabIndex = 360
		Me.Cal39.TabStop = False
		Me.Cal38.BackColor = System.Drawing.SystemColors.Control
		Me.Cal38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal38.Image = CType(resources.GetObject("Cal38.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal38, CType(38, Short))
		Me.Cal38.Location = New System.Drawing.Point(375, 152)
		Me.Cal38.Name = "Cal38"
		Me.Cal38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal38.Size = New System.Drawing.Size(20, 20)
		Me.Cal38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal38.TabIndex = 361
		Me.Cal38.TabStop = False
		Me.Cal37.BackColor = System.Drawing.SystemColors.Control
		Me.Cal37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal37.Image = CType(resources.GetObject("Cal37.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal37, CType(37, Short))
		Me.Cal37.Location = New System.Drawing.Point(375, 131)
		Me.Cal37.Name = "Cal37"
		Me.Cal37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal37.Size = New System.Drawing.Size(20, 20)
		Me.Cal37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal37.TabIndex = 362
		Me.Cal37.TabStop = False
		Me.Cal36.BackColor = System.Drawing.SystemColors.Control
		Me.Cal36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal36.Image = CType(resources.GetObject("Cal36.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Me.Cal36, CType(36, Short))
		Me.Cal36.Location = New System.Drawing.Point(375, 110)
		Me.Cal36.Name = "Cal36"
		Me.Cal36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal36.Size = New System.Drawing.Size(20, 20)
		Me.Cal36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal36.TabIndex = 363
		Me.Cal36.TabStop = False
		Me.Cal35.BackColor = System.Drawing.SystemColors.Control
		Me.Cal35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal35.ForeColor = System.Drawing.SystemColors.ControlText
	End Sub
#End Region 
End Class
