Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod29)
        Me.LogsTabTabPage7.Controls.Add(Me.Find59)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog29)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod30)
        Me.LogsTabTabPage7.Controls.Add(Me.Find60)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog30)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod31)
        Me.LogsTabTabPage7.Controls.Add(Me.Find61)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog31)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod32)
        Me.LogsTabTabPage7.Controls.Add(Me.Find62)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog32)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod33)
        Me.LogsTabTabPage7.Controls.Add(Me.Find63)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog33)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod34)
        Me.LogsTabTabPage7.Controls.Add(Me.Find64)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog34)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod35)
        Me.LogsTabTabPage7.Controls.Add(Me.Find65)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog35)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod36)
        Me.LogsTabTabPage7.Controls.Add(Me.Find66)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog36)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod37)
        Me.LogsTabTabPage7.Controls.Add(Me.Find67)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog37)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod38)
        Me.LogsTabTabPage7.Controls.Add(Me.Find68)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog38)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod39)
        Me.LogsTabTabPage7.Controls.Add(Me.Find69)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog39)
        Me.LogsTabTabPage7.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage7.Name = "LogsTabTabPage7"
        Me.LogsTabTabPage7.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage7.TabIndex = 7
        Me.LogsTabTabPage7.Text = "Ταμείων 2"
        '
        'LtamLekt20
        '
        Me.LtamLekt20.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt20.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt20, CType(20, Short))
        Me.LtamLekt20.Location = New System.Drawing.Point(66, 25)
        Me.LtamLekt20.Name = "LtamLekt20"
        Me.LtamLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt20.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt20.TabIndex = 396
        '
        'Lbl72
        '
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(3, 4)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(521, 18)
        Me.Lbl72.TabIndex = 397
        Me.Lbl72.Text = "   Ταμεία                                     Λογαριασμός"
        '
        'LtamLekt21
        '
        Me.LtamLekt21.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt21.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt21, CType(21, Short))
        Me.LtamLekt21.Location = New System.Drawing.Point(66, 46)
        Me.LtamLekt21.Name = "LtamLekt21"
        Me.LtamLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt21.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt21.TabIndex = 399
        '
        'LtamLekt22
        '
        Me.LtamLekt22.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt22.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt22, CType(22, Short))
        Me.LtamLekt22.Location = New System.Drawing.Point(66, 67)
        Me.LtamLekt22.Name = "LtamLekt22"
        Me.LtamLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt22.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt22.TabIndex = 401
        '
        'LtamLekt23
        '
        Me.LtamLekt23.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt23.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt23, CType(23, Short))
        Me.LtamLekt23.Location = New System.Drawing.Point(66, 88)
        Me.LtamLekt23.Name = "LtamLekt23"
        Me.LtamLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt23.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt23.TabIndex = 403
        '
        'LtamLekt24
        '
        Me.LtamLekt24.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt24.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt24, CType(24, Short))
        Me.LtamLekt24.Location = New System.Drawing.Point(66, 109)
        Me.LtamLekt24.Name = "LtamLekt24"
        Me.LtamLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt24.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt24.TabIndex = 405
        '
        'LtamLekt25
        '
        Me.LtamLekt25.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt25.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt25, CType(25, Short))
        Me.LtamLekt25.Location = New System.Drawing.Point(66, 130)
        Me.LtamLekt25.Name = "LtamLekt25"
        Me.LtamLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt25.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt25.TabIndex = 407
        '
        'LtamLekt26
        '
        Me.LtamLekt26.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt26.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt26, CType(26, Short))
        Me.LtamLekt26.Location = New System.Drawing.Point(66, 151)
        Me.LtamLekt26.Name = "LtamLekt26"
        Me.LtamLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt26.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt26.TabIndex = 409
        '
        'LtamLekt27
        '
        Me.LtamLekt27.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt27.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt27, CType(27, Short))
        Me.LtamLekt27.Location = New System.Drawing.Point(66, 172)
        Me.LtamLekt27.Name = "LtamLekt27"
        Me.LtamLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt27.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt27.TabIndex = 411
        '
        'LtamLekt28
        '
        Me.LtamLekt28.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt28.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt28, CType(28, Short))
        Me.LtamLekt28.Location = New System.Drawing.Point(66, 193)
        Me.LtamLekt28.Name = "LtamLekt28"
        Me.LtamLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt28.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt28.TabIndex = 413
        '
        'LtamLekt29
        '
        Me.LtamLekt29.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt29.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt29, CType(29, Short))
        Me.LtamLekt29.Location = New System.Drawing.Point(66, 214)
        Me.LtamLekt29.Name = "LtamLekt29"
        Me.LtamLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt29.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt29.TabIndex = 415
        '
        'LtamLekt30
        '
        Me.LtamLekt30.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt30.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt30, CType(30, Short))
        Me.LtamLekt30.Location = New System.Drawing.Point(66, 235)
        Me.LtamLekt30.Name = "LtamLekt30"
        Me.LtamLekt30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt30.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt30.TabIndex = 417
        '
        'LtamLekt31
        '
        Me.LtamLekt31.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt31.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt31, CType(31, Short))
        Me.LtamLekt31.Location = New System.Drawing.Point(66, 256)
        Me.LtamLekt31.Name = "LtamLekt31"
        Me.LtamLekt31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt31.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt31.TabIndex = 419
        '
        'LtamLekt32
        '
        Me.LtamLekt32.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt32.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt32, CType(32, Short))
        Me.LtamLekt32.Location = New System.Drawing.Point(66, 277)
        Me.LtamLekt32.Name = "LtamLekt32"
        Me.LtamLekt32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt32.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt32.TabIndex = 421
        '
        'LtamLekt33
        '
        Me.LtamLekt33.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt33.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt33, CType(33, Short))
        Me.LtamLekt33.Location = New System.Drawing.Point(66, 298)
        Me.LtamLekt33.Name = "LtamLekt33"
        Me.LtamLekt33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt33.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt33.TabIndex = 423
        '
        'LtamLekt34
        '
        Me.LtamLekt34.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt34.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt34, CType(34, Short))
        Me.LtamLekt34.Location = New System.Drawing.Point(66, 319)
        Me.LtamLekt34.Name = "LtamLekt34"
        Me.LtamLekt34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt34.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt34.TabIndex = 425
        '
        'LtamLekt35
        '
        Me.LtamLekt35.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt35.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt35, CType(35, Short))
        Me.LtamLekt35.Location = New System.Drawing.Point(66, 340)
        Me.LtamLekt35.Name = "LtamLekt35"
        Me.LtamLekt35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt35.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt35.TabIndex = 427
        '
        'LtamLekt36
        '
        Me.LtamLekt36.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt36.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt36, CType(36, Short))
        Me.LtamLekt36.Location = New System.Drawing.Point(66, 361)
        Me.LtamLekt36.Name = "LtamLekt36"
        Me.LtamLekt36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt36.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt36.TabIndex = 429
        '
        'LtamLekt37
        '
        Me.LtamLekt37.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt37.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt37, CType(37, Short))
        Me.LtamLekt37.Location = New System.Drawing.Point(66, 382)
        Me.LtamLekt37.Name = "LtamLekt37"
        Me.LtamLekt37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt37.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt37.TabIndex = 431
        '
        'LtamLekt38
        '
        Me.LtamLekt38.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt38.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt38, CType(38, Short))
        Me.LtamLekt38.Location = New System.Drawing.Point(66, 403)
        Me.LtamLekt38.Name = "LtamLekt38"
        Me.LtamLekt38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt38.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt38.TabIndex = 433
        '
        'LtamLekt39
        '
        Me.LtamLekt39.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt39.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt39, CType(39, Short))
        Me.LtamLekt39.Location = New System.Drawing.Point(66, 424)
        Me.LtamLekt39.Name = "LtamLekt39"
        Me.LtamLekt39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt39.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt39.TabIndex = 435
        '
        'LtamCod20
        '
        Me.LtamCod20.AcceptsReturn = True
        Me.LtamCod20.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod20, CType(20, Short))
        Me.LtamCod20.Location = New System.Drawing.Point(24, 25)
        Me.LtamCod20.MaxLength = 4
        Me.LtamCod20.Name = "LtamCod20"
        Me.LtamCod20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod20.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod20.TabIndex = 174
        '
        'Find50
        '
        Me.Find50.BackColor = System.Drawing.SystemColors.Control
        Me.Find50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find50.Image = CType(resources.GetObject("Find50.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find50, CType(50, Short))
        Me.Find50.Location = New System.Drawing.Point(3, 25)
        Me.Find50.Name = "Find50"
        Me.Find50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find50.Size = New System.Drawing.Size(16, 16)
        Me.Find50.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find50.TabIndex = 395
        Me.Find50.TabStop = False
        '
        'LtamLog20
        '
        Me.LtamLog20.AcceptsReturn = True
        Me.LtamLog20.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog20, CType(20, Short))
        Me.LtamLog20.Location = New System.Drawing.Point(366, 25)
        Me.LtamLog20.MaxLength = 16
        Me.LtamLog20.Name = "LtamLog20"
        Me.LtamLog20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog20.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog20.TabIndex = 175
        '
        'LtamCod21
        '
        Me.LtamCod21.AcceptsReturn = True
        Me.LtamCod21.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod21, CType(21, Short))
        Me.LtamCod21.Location = New System.Drawing.Point(24, 46)
        Me.LtamCod21.MaxLength = 4
        Me.LtamCod21.Name = "LtamCod21"
        Me.LtamCod21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod21.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod21.TabIndex = 176
        '
        'Find51
        '
        Me.Find51.BackColor = System.Drawing.SystemColors.Control
        Me.Find51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find51.Image = CType(resources.GetObject("Find51.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find51, CType(51, Short))
        Me.Find51.Location = New System.Drawing.Point(3, 46)
        Me.Find51.Name = "Find51"
        Me.Find51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find51.Size = New System.Drawing.Size(16, 16)
        Me.Find51.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find51.TabIndex = 398
        Me.Find51.TabStop = False
        '
        'LtamLog21
        '
        Me.LtamLog21.AcceptsReturn = True
        Me.LtamLog21.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog21, CType(21, Short))
        Me.LtamLog21.Location = New System.Drawing.Point(366, 46)
        Me.LtamLog21.MaxLength = 16
        Me.LtamLog21.Name = "LtamLog21"
        Me.LtamLog21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog21.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog21.TabIndex = 177
        '
        'LtamCod22
        '
        Me.LtamCod22.AcceptsReturn = True
        Me.LtamCod22.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod22, CType(22, Short))
        Me.LtamCod22.Location = New System.Drawing.Point(24, 67)
        Me.LtamCod22.MaxLength = 4
        Me.LtamCod22.Name = "LtamCod22"
        Me.LtamCod22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod22.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod22.TabIndex = 178
        '
        'Find52
        '
        Me.Find52.BackColor = System.Drawing.SystemColors.Control
        Me.Find52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find52.Image = CType(resources.GetObject("Find52.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find52, CType(52, Short))
        Me.Find52.Location = New System.Drawing.Point(3, 67)
        Me.Find52.Name = "Find52"
        Me.Find52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find52.Size = New System.Drawing.Size(16, 16)
        Me.Find52.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find52.TabIndex = 400
        Me.Find52.TabStop = False
        '
        'LtamLog22
        '
        Me.LtamLog22.AcceptsReturn = True
        Me.LtamLog22.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog22, CType(22, Short))
        Me.LtamLog22.Location = New System.Drawing.Point(366, 67)
        Me.LtamLog22.MaxLength = 16
        Me.LtamLog22.Name = "LtamLog22"
        Me.LtamLog22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog22.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog22.TabIndex = 179
        '
        'LtamCod23
        '
        Me.LtamCod23.AcceptsReturn = True
        Me.LtamCod23.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod23, CType(23, Short))
        Me.LtamCod23.Location = New System.Drawing.Point(24, 88)
        Me.LtamCod23.MaxLength = 4
        Me.LtamCod23.Name = "LtamCod23"
        Me.LtamCod23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod23.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod23.TabIndex = 180
        '
        'Find53
        '
        Me.Find53.BackColor = System.Drawing.SystemColors.Control
        Me.Find53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find53.Image = CType(resources.GetObject("Find53.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find53, CType(53, Short))
        Me.Find53.Location = New System.Drawing.Point(3, 88)
        Me.Find53.Name = "Find53"
        Me.Find53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find53.Size = New System.Drawing.Size(16, 16)
        Me.Find53.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find53.TabIndex = 402
        Me.Find53.TabStop = False
        '
        'LtamLog23
        '
        Me.LtamLog23.AcceptsReturn = True
        Me.LtamLog23.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog23, CType(23, Short))
        Me.LtamLog23.Location = New System.Drawing.Point(366, 88)
        Me.LtamLog23.MaxLength = 16
        Me.LtamLog23.Name = "LtamLog23"
        Me.LtamLog23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog23.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog23.TabIndex = 181
        '
        'LtamCod24
        '
        Me.LtamCod24.AcceptsReturn = True
        Me.LtamCod24.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod24, CType(24, Short))
        Me.LtamCod24.Location = New System.Drawing.Point(24, 109)
        Me.LtamCod24.MaxLength = 4
        Me.LtamCod24.Name = "LtamCod24"
        Me.LtamCod24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod24.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod24.TabIndex = 182
        '
        'Find54
        '
        Me.Find54.BackColor = System.Drawing.SystemColors.Control
        Me.Find54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find54.Image = CType(resources.GetObject("Find54.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find54, CType(54, Short))
        Me.Find54.Location = New System.Drawing.Point(3, 109)
        Me.Find54.Name = "Find54"
        Me.Find54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find54.Size = New System.Drawing.Size(16, 16)
        Me.Find54.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find54.TabIndex = 404
        Me.Find54.TabStop = False
        '
        'LtamLog24
        '
        Me.LtamLog24.AcceptsReturn = True
        Me.LtamLog24.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog24, CType(24, Short))
        Me.LtamLog24.Location = New System.Drawing.Point(366, 109)
        Me.LtamLog24.MaxLength = 16
        Me.LtamLog24.Name = "LtamLog24"
        Me.LtamLog24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog24.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog24.TabIndex = 183
        '
        'LtamCod25
        '
        Me.LtamCod25.AcceptsReturn = True
        Me.LtamCod25.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod25, CType(25, Short))
        Me.LtamCod25.Location = New System.Drawing.Point(24, 130)
        Me.LtamCod25.MaxLength = 4
        Me.LtamCod25.Name = "LtamCod25"
        Me.LtamCod25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod25.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod25.TabIndex = 184
        '
        'Find55
        '
        Me.Find55.BackColor = System.Drawing.SystemColors.Control
        Me.Find55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find55.Image = CType(resources.GetObject("Find55.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find55, CType(55, Short))
        Me.Find55.Location = New System.Drawing.Point(3, 130)
        Me.Find55.Name = "Find55"
        Me.Find55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find55.Size = New System.Drawing.Size(16, 16)
        Me.Find55.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find55.TabIndex = 406
        Me.Find55.TabStop = False
        '
        'LtamLog25
        '
        Me.LtamLog25.AcceptsReturn = True
        Me.LtamLog25.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog25, CType(25, Short))
        Me.LtamLog25.Location = New System.Drawing.Point(366, 130)
        Me.LtamLog25.MaxLength = 16
        Me.LtamLog25.Name = "LtamLog25"
        Me.LtamLog25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog25.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog25.TabIndex = 185
        '
        'LtamCod26
        '
        Me.LtamCod26.AcceptsReturn = True
        Me.LtamCod26.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod26, CType(26, Short))
        Me.LtamCod26.Location = New System.Drawing.Point(24, 151)
        Me.LtamCod26.MaxLength = 4
        Me.LtamCod26.Name = "LtamCod26"
        Me.LtamCod26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod26.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod26.TabIndex = 186
        '
        'Find56
        '
        Me.Find56.BackColor = System.Drawing.SystemColors.Control
        Me.Find56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find56.Image = CType(resources.GetObject("Find56.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find56, CType(56, Short))
        Me.Find56.Location = New System.Drawing.Point(3, 151)
        Me.Find56.Name = "Find56"
        Me.Find56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find56.Size = New System.Drawing.Size(16, 16)
        Me.Find56.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find56.TabIndex = 408
        Me.Find56.TabStop = False
        '
        'LtamLog26
        '
        Me.LtamLog26.AcceptsReturn = True
        Me.LtamLog26.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog26, CType(26, Short))
        Me.LtamLog26.Location = New System.Drawing.Point(366, 151)
        Me.LtamLog26.MaxLength = 16
        Me.LtamLog26.Name = "LtamLog26"
        Me.LtamLog26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog26.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog26.TabIndex = 187
        '
        'LtamCod27
        '
        Me.LtamCod27.AcceptsReturn = True
        Me.LtamCod27.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod27, CType(27, Short))
        Me.LtamCod27.Location = New System.Drawing.Point(24, 172)
        Me.LtamCod27.MaxLength = 4
        Me.LtamCod27.Name = "LtamCod27"
        Me.LtamCod27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod27.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod27.TabIndex = 188
        '
        'Find57
        '
        Me.Find57.BackColor = System.Drawing.SystemColors.Control
        Me.Find57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find57.Image = CType(resources.GetObject("Find57.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find57, CType(57, Short))
        Me.Find57.Location = New System.Drawing.Point(3, 172)
        Me.Find57.Name = "Find57"
        Me.Find57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find57.Size = New System.Drawing.Size(16, 16)
        Me.Find57.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find57.TabIndex = 410
        Me.Find57.TabStop = False
        '
        'LtamLog27
        '
        Me.LtamLog27.AcceptsReturn = True
        Me.LtamLog27.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog27, CType(27, Short))
        Me.LtamLog27.Location = New System.Drawing.Point(366, 172)
        Me.LtamLog27.MaxLength = 16
        Me.LtamLog27.Name = "LtamLog27"
        Me.LtamLog27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog27.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog27.TabIndex = 189
        '
        'LtamCod28
        '
        Me.LtamCod28.AcceptsReturn = True
        Me.LtamCod28.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod28, CType(28, Short))
        Me.LtamCod28.Location = New System.Drawing.Point(24, 193)
        Me.LtamCod28.MaxLength = 4
        Me.LtamCod28.Name = "LtamCod28"
        Me.LtamCod28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod28.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod28.TabIndex = 190
        '
        'Find58
        '
        Me.Find58.BackColor = System.Drawing.SystemColors.Control
        Me.Find58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find58.Image = CType(resources.GetObject("Find58.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find58, CType(58, Short))
        Me.Find58.Location = New System.Drawing.Point(3, 193)
        Me.Find58.Name = "Find58"
        Me.Find58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find58.Size = New System.Drawing.Size(16, 16)
        Me.Find58.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find58.TabIndex = 412
        Me.Find58.TabStop = False
        '
        'LtamLog28
        '
        Me.LtamLog28.AcceptsReturn = True
        Me.LtamLog28.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog28, CType(28, Short))
        Me.LtamLog28.Location = New System.Drawing.Point(366, 193)
        Me.LtamLog28.MaxLength = 16
        Me.LtamLog28.Name = "LtamLog28"
        Me.LtamLog28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog28.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog28.TabIndex = 191
        '
        'LtamCod29
        '
        Me.LtamCod29.AcceptsReturn = True
        Me.LtamCod29.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod29, CType(29, Short))
        Me.LtamCod29.Location = New System.Drawing.Point(24, 214)
        Me.LtamCod29.MaxLength = 4
        Me.LtamCod29.Name = "LtamCod29"
        Me.LtamCod29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod29.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod29.TabIndex = 192
        '
        'Find59
        '
        Me.Find59.BackColor = System.Drawing.SystemColors.Control
        Me.Find59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find59.Image = CType(resources.GetObject("Find59.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find59, CType(59, Short))
        Me.Find59.Location = New System.Drawing.Point(3, 214)
        Me.Find59.Name = "Find59"
        Me.Find59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find59.Size = New System.Drawing.Size(16, 16)
        Me.Find59.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find59.TabIndex = 414
        Me.Find59.TabStop = False
        '
        'LtamLog29
        '
        Me.LtamLog29.AcceptsReturn = True
        Me.LtamLog29.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog29, CType(29, Short))
        Me.LtamLog29.Location = New System.Drawing.Point(366, 214)
        Me.LtamLog29.MaxLength = 16
        Me.LtamLog29.Name = "LtamLog29"
        Me.LtamLog29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog29.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog29.TabIndex = 193
        '
        'LtamCod30
        '
        Me.LtamCod30.AcceptsReturn = True
        Me.LtamCod30.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod30, CType(30, Short))
        Me.LtamCod30.Location = New System.Drawing.Point(24, 235)
        Me.LtamCod30.MaxLength = 4
        Me.LtamCod30.Name = "LtamCod30"
        Me.LtamCod30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod30.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod30.TabIndex = 194
        '
        'Find60
        '
        Me.Find60.BackColor = System.Drawing.SystemColors.Control
        Me.Find60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find60.Image = CType(resources.GetObject("Find60.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find60, CType(60, Short))
        Me.Find60.Location = New System.Drawing.Point(3, 235)
        Me.Find60.Name = "Find60"
        Me.Find60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find60.Size = New System.Drawing.Size(16, 16)
        Me.Find60.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find60.TabIndex = 416
        Me.Find60.TabStop = False
        '
        'LtamLog30
        '
        Me.LtamLog30.AcceptsReturn = True
        Me.LtamLog30.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog30, CType(30, Short))
        Me.LtamLog30.Location = New System.Drawing.Point(366, 235)
        Me.LtamLog30.MaxLength = 16
        Me.LtamLog30.Name = "LtamLog30"
        Me.LtamLog30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog30.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog30.TabIndex = 195
        '
        'LtamCod31
        '
        Me.LtamCod31.AcceptsReturn = True
        Me.LtamCod31.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod31.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod31, CType(31, Short))
        Me.LtamCod31.Location = New System.Drawing.Point(24, 256)
        Me.LtamCod31.MaxLength = 4
        Me.LtamCod31.Name = "LtamCod31"
        Me.LtamCod31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod31.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod31.TabIndex = 196
        '
        'Find61
        '
        Me.Find61.BackColor = System.Drawing.SystemColors.Control
        Me.Find61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find61.Image = CType(resources.GetObject("Find61.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find61, CType(61, Short))
        Me.Find61.Location = New System.Drawing.Point(3, 256)
        Me.Find61.Name = "Find61"
        Me.Find61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find61.Size = New System.Drawing.Size(16, 16)
        Me.Find61.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find61.TabIndex = 418
        Me.Find61.TabStop = False
        '
        'LtamLog31
        '
        Me.LtamLog31.AcceptsReturn = True
        Me.LtamLog31.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog31.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog31, CType(31, Short))
        Me.LtamLog31.Location = New System.Drawing.Point(366, 256)
        Me.LtamLog31.MaxLength = 16
        Me.LtamLog31.Name = "LtamLog31"
        Me.LtamLog31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog31.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog31.TabIndex = 197
        '
        'LtamCod32
        '
        Me.LtamCod32.AcceptsReturn = True
        Me.LtamCod32.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod32.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod32, CType(32, Short))
        Me.LtamCod32.Location = New System.Drawing.Point(24, 277)
        Me.LtamCod32.MaxLength = 4
        Me.LtamCod32.Name = "LtamCod32"
        Me.LtamCod32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod32.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod32.TabIndex = 198
        '
        'Find62
        '
        Me.Find62.BackColor = System.Drawing.SystemColors.Control
        Me.Find62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find62.Image = CType(resources.GetObject("Find62.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find62, CType(62, Short))
        Me.Find62.Location = New System.Drawing.Point(3, 277)
        Me.Find62.Name = "Find62"
        Me.Find62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find62.Size = New System.Drawing.Size(16, 16)
        Me.Find62.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find62.TabIndex = 420
        Me.Find62.TabStop = False
        '
        'LtamLog32
        '
        Me.LtamLog32.AcceptsReturn = True
        Me.LtamLog32.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog32.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog32, CType(32, Short))
        Me.LtamLog32.Location = New System.Drawing.Point(366, 277)
        Me.LtamLog32.MaxLength = 16
        Me.LtamLog32.Name = "LtamLog32"
        Me.LtamLog32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog32.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog32.TabIndex = 199
        '
        'LtamCod33
        '
        Me.LtamCod33.AcceptsReturn = True
        Me.LtamCod33.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod33.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod33, CType(33, Short))
        Me.LtamCod33.Location = New System.Drawing.Point(24, 298)
        Me.LtamCod33.MaxLength = 4
        Me.LtamCod33.Name = "LtamCod33"
        Me.LtamCod33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod33.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod33.TabIndex = 200
        '
        'Find63
        '
        Me.Find63.BackColor = System.Drawing.SystemColors.Control
        Me.Find63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find63.Image = CType(resources.GetObject("Find63.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find63, CType(63, Short))
        Me.Find63.Location = New System.Drawing.Point(3, 298)
        Me.Find63.Name = "Find63"
        Me.Find63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find63.Size = New System.Drawing.Size(16, 16)
        Me.Find63.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find63.TabIndex = 422
        Me.Find63.TabStop = False
        '
        'LtamLog33
        '
        Me.LtamLog33.AcceptsReturn = True
        Me.LtamLog33.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog33.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog33, CType(33, Short))
        Me.LtamLog33.Location = New System.Drawing.Point(366, 298)
        Me.LtamLog33.MaxLength = 16
        Me.LtamLog33.Name = "LtamLog33"
        Me.LtamLog33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog33.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog33.TabIndex = 201
        '
        'LtamCod34
        '
        Me.LtamCod34.AcceptsReturn = True
        Me.LtamCod34.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod34.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod34, CType(34, Short))
        Me.LtamCod34.Location = New System.Drawing.Point(24, 319)
        Me.LtamCod34.MaxLength = 4
        Me.LtamCod34.Name = "LtamCod34"
        Me.LtamCod34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod34.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod34.TabIndex = 202
        '
        'Find64
        '
        Me.Find64.BackColor = System.Drawing.SystemColors.Control
        Me.Find64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find64.Image = CType(resources.GetObject("Find64.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find64, CType(64, Short))
        Me.Find64.Location = New System.Drawing.Point(3, 319)
        Me.Find64.Name = "Find64"
        Me.Find64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find64.Size = New System.Drawing.Size(16, 16)
        Me.Find64.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find64.TabIndex = 424
        Me.Find64.TabStop = False
        '
        'LtamLog34
        '
        Me.LtamLog34.AcceptsReturn = True
        Me.LtamLog34.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog34.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog34, CType(34, Short))
        Me.LtamLog34.Location = New System.Drawing.Point(366, 319)
        Me.LtamLog34.MaxLength = 16
        Me.LtamLog34.Name = "LtamLog34"
        Me.LtamLog34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog34.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog34.TabIndex = 203
        '
        'LtamCod35
        '
        Me.LtamCod35.AcceptsReturn = True
        Me.LtamCod35.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod35.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod35, CType(35, Short))
        Me.LtamCod35.Location = New System.Drawing.Point(24, 340)
        Me.LtamCod35.MaxLength = 4
        Me.LtamCod35.Name = "LtamCod35"
        Me.LtamCod35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod35.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod35.TabIndex = 204
        '
        'Find65
        '
        Me.Find65.BackColor = System.Drawing.SystemColors.Control
        Me.Find65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find65.Image = CType(resources.GetObject("Find65.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find65, CType(65, Short))
        Me.Find65.Location = New System.Drawing.Point(3, 340)
        Me.Find65.Name = "Find65"
        Me.Find65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find65.Size = New System.Drawing.Size(16, 16)
        Me.Find65.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find65.TabIndex = 426
        Me.Find65.TabStop = False
        '
        'LtamLog35
        '
        Me.LtamLog35.AcceptsReturn = True
        Me.LtamLog35.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog35.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog35, CType(35, Short))
        Me.LtamLog35.Location = New System.Drawing.Point(366, 340)
        Me.LtamLog35.MaxLength = 16
        Me.LtamLog35.Name = "LtamLog35"
        Me.LtamLog35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog35.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog35.TabIndex = 205
        '
        'LtamCod36
        '
        Me.LtamCod36.AcceptsReturn = True
        Me.LtamCod36.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod36, CType(36, Short))
        Me.LtamCod36.Location = New System.Drawing.Point(24, 361)
        Me.LtamCod36.MaxLength = 4
        Me.LtamCod36.Name = "LtamCod36"
        Me.LtamCod36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod36.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod36.TabIndex = 206
        '
        'Find66
        '
        Me.Find66.BackColor = System.Drawing.SystemColors.Control
        Me.Find66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find66.Image = CType(resources.GetObject("Find66.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find66, CType(66, Short))
        Me.Find66.Location = New System.Drawing.Point(3, 361)
        Me.Find66.Name = "Find66"
        Me.Find66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find66.Size = New System.Drawing.Size(16, 16)
        Me.Find66.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find66.TabIndex = 428
        Me.Find66.TabStop = False
        '
        'LtamLog36
        '
        Me.LtamLog36.AcceptsReturn = True
        Me.LtamLog36.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog36, CType(36, Short))
        Me.LtamLog36.Location = New System.Drawing.Point(366, 361)
        Me.LtamLog36.MaxLength = 16
        Me.LtamLog36.Name = "LtamLog36"
        Me.LtamLog36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog36.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog36.TabIndex = 207
        '
        'LtamCod37
        '
        Me.LtamCod37.AcceptsReturn = True
        Me.LtamCod37.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod37, CType(37, Short))
        Me.LtamCod37.Location = New System.Drawing.Point(24, 382)
        Me.LtamCod37.MaxLength = 4
        Me.LtamCod37.Name = "LtamCod37"
        Me.LtamCod37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod37.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod37.TabIndex = 208
        '
        'Find67
        '
        Me.Find67.BackColor = System.Drawing.SystemColors.Control
        Me.Find67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find67.Image = CType(resources.GetObject("Find67.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find67, CType(67, Short))
        Me.Find67.Location = New System.Drawing.Point(3, 382)
        Me.Find67.Name = "Find67"
        Me.Find67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find67.Size = New System.Drawing.Size(16, 16)
        Me.Find67.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find67.TabIndex = 430
        Me.Find67.TabStop = False
        '
        'LtamLog37
        '
        Me.LtamLog37.AcceptsReturn = True
        Me.LtamLog37.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog37, CType(37, Short))
        Me.LtamLog37.Location = New System.Drawing.Point(366, 382)
        Me.LtamLog37.MaxLength = 16
        Me.LtamLog37.Name = "LtamLog37"
        Me.LtamLog37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog37.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog37.TabIndex = 209
        '
        'LtamCod38
        '
        Me.LtamCod38.AcceptsReturn = True
        Me.LtamCod38.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod38, CType(38, Short))
        Me.LtamCod38.Location = New System.Drawing.Point(24, 403)
        Me.LtamCod38.MaxLength = 4
        Me.LtamCod38.Name = "LtamCod38"
        Me.LtamCod38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod38.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod38.TabIndex = 210
        '
        'Find68
        '
        Me.Find68.BackColor = System.Drawing.SystemColors.Control
        Me.Find68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find68.Image = CType(resources.GetObject("Find68.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find68, CType(68, Short))
        Me.Find68.Location = New System.Drawing.Point(3, 403)
        Me.Find68.Name = "Find68"
        Me.Find68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find68.Size = New System.Drawing.Size(16, 16)
        Me.Find68.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find68.TabIndex = 432
        Me.Find68.TabStop = False
        '
        'LtamLog38
        '
        Me.LtamLog38.AcceptsReturn = True
        Me.LtamLog38.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog38, CType(38, Short))
        Me.LtamLog38.Location = New System.Drawing.Point(366, 403)
        Me.LtamLog38.MaxLength = 16
        Me.LtamLog38.Name = "LtamLog38"
        Me.LtamLog38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog38.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog38.TabIndex = 211
        '
        'LtamCod39
        '
        Me.LtamCod39.AcceptsReturn = True
        Me.LtamCod39.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod39, CType(39, Short))
        Me.LtamCod39.Location = New System.Drawing.Point(24, 424)
        Me.LtamCod39.MaxLength = 4
        Me.LtamCod39.Name = "LtamCod39"
        Me.LtamCod39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod39.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod39.TabIndex = 212
        '
        'Find69
        '
        Me.Find69.BackColor = System.Drawing.SystemColors.Control
        Me.Find69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find69.Image = CType(resources.GetObject("Find69.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find69, CType(69, Short))
        Me.Find69.Location = New System.Drawing.Point(3, 424)
        Me.Find69.Name = "Find69"
        Me.Find69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find69.Size = New System.Drawing.Size(16, 16)
        Me.Find69.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find69.TabIndex = 434
        Me.Find69.TabStop = False
        '
        'LtamLog39
        '
        Me.LtamLog39.AcceptsReturn = True
        Me.LtamLog39.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog39, CType(39, Short))
        Me.LtamLog39.Location = New System.Drawing.Point(366, 424)
        Me.LtamLog39.MaxLength = 16
        Me.LtamLog39.Name = "LtamLog39"
        Me.LtamLog39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog39.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog39.TabIndex = 213
        '
        'LogsTabTabPage8
        '
        Me.LogsTabTabPage8.Controls.Add(Me.Lbl81)
        Me.LogsTabTabPage8.Controls.Add(Me.Lbl80)
        Me.LogsTabTabPage8.Controls.Add(Me.Lbl79)
        Me.LogsTabTabPage8.Controls.Add(Me.Lbl78)
        Me.LogsTabTabPage8.Controls.Add(Me.Lbl77)
        Me.LogsTabTabPage8.Controls.Add(Me.Lexodo4)
        Me.LogsTabTabPage8.Controls.Add(Me.Lexodo3)
    End Sub
End Class
