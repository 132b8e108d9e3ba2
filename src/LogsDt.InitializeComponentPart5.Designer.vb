Partial Class LogsDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.LepagCod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod6, CType(6, Short))
        Me.LepagCod6.Location = New System.Drawing.Point(24, 151)
        Me.LepagCod6.MaxLength = 4
        Me.LepagCod6.Name = "LepagCod6"
        Me.LepagCod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod6.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod6.TabIndex = 136
        '
        'LepagLog16
        '
        Me.LepagLog16.AcceptsReturn = True
        Me.LepagLog16.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog16, CType(6, Short))
        Me.LepagLog16.Location = New System.Drawing.Point(267, 151)
        Me.LepagLog16.MaxLength = 16
        Me.LepagLog16.Name = "LepagLog16"
        Me.LepagLog16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog16.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog16.TabIndex = 137
        '
        'Find46
        '
        Me.Find46.BackColor = System.Drawing.SystemColors.Control
        Me.Find46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find46.Image = CType(resources.GetObject("Find46.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find46, CType(46, Short))
        Me.Find46.Location = New System.Drawing.Point(3, 151)
        Me.Find46.Name = "Find46"
        Me.Find46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find46.Size = New System.Drawing.Size(16, 16)
        Me.Find46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find46.TabIndex = 338
        Me.Find46.TabStop = False
        '
        'LepagCod5
        '
        Me.LepagCod5.AcceptsReturn = True
        Me.LepagCod5.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod5, CType(5, Short))
        Me.LepagCod5.Location = New System.Drawing.Point(24, 130)
        Me.LepagCod5.MaxLength = 4
        Me.LepagCod5.Name = "LepagCod5"
        Me.LepagCod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod5.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod5.TabIndex = 134
        '
        'LepagLog15
        '
        Me.LepagLog15.AcceptsReturn = True
        Me.LepagLog15.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog15, CType(5, Short))
        Me.LepagLog15.Location = New System.Drawing.Point(267, 130)
        Me.LepagLog15.MaxLength = 16
        Me.LepagLog15.Name = "LepagLog15"
        Me.LepagLog15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog15.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog15.TabIndex = 135
        '
        'Find45
        '
        Me.Find45.BackColor = System.Drawing.SystemColors.Control
        Me.Find45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find45.Image = CType(resources.GetObject("Find45.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find45, CType(45, Short))
        Me.Find45.Location = New System.Drawing.Point(3, 130)
        Me.Find45.Name = "Find45"
        Me.Find45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find45.Size = New System.Drawing.Size(16, 16)
        Me.Find45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find45.TabIndex = 336
        Me.Find45.TabStop = False
        '
        'LepagCod4
        '
        Me.LepagCod4.AcceptsReturn = True
        Me.LepagCod4.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod4, CType(4, Short))
        Me.LepagCod4.Location = New System.Drawing.Point(24, 109)
        Me.LepagCod4.MaxLength = 4
        Me.LepagCod4.Name = "LepagCod4"
        Me.LepagCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod4.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod4.TabIndex = 132
        '
        'LepagLog14
        '
        Me.LepagLog14.AcceptsReturn = True
        Me.LepagLog14.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog14, CType(4, Short))
        Me.LepagLog14.Location = New System.Drawing.Point(267, 109)
        Me.LepagLog14.MaxLength = 16
        Me.LepagLog14.Name = "LepagLog14"
        Me.LepagLog14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog14.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog14.TabIndex = 133
        '
        'Find44
        '
        Me.Find44.BackColor = System.Drawing.SystemColors.Control
        Me.Find44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find44.Image = CType(resources.GetObject("Find44.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find44, CType(44, Short))
        Me.Find44.Location = New System.Drawing.Point(3, 109)
        Me.Find44.Name = "Find44"
        Me.Find44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find44.Size = New System.Drawing.Size(16, 16)
        Me.Find44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find44.TabIndex = 334
        Me.Find44.TabStop = False
        '
        'LepagCod3
        '
        Me.LepagCod3.AcceptsReturn = True
        Me.LepagCod3.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod3, CType(3, Short))
        Me.LepagCod3.Location = New System.Drawing.Point(24, 88)
        Me.LepagCod3.MaxLength = 4
        Me.LepagCod3.Name = "LepagCod3"
        Me.LepagCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod3.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod3.TabIndex = 130
        '
        'LepagLog13
        '
        Me.LepagLog13.AcceptsReturn = True
        Me.LepagLog13.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog13, CType(3, Short))
        Me.LepagLog13.Location = New System.Drawing.Point(267, 88)
        Me.LepagLog13.MaxLength = 16
        Me.LepagLog13.Name = "LepagLog13"
        Me.LepagLog13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog13.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog13.TabIndex = 131
        '
        'Find43
        '
        Me.Find43.BackColor = System.Drawing.SystemColors.Control
        Me.Find43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find43.Image = CType(resources.GetObject("Find43.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find43, CType(43, Short))
        Me.Find43.Location = New System.Drawing.Point(3, 88)
        Me.Find43.Name = "Find43"
        Me.Find43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find43.Size = New System.Drawing.Size(16, 16)
        Me.Find43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find43.TabIndex = 332
        Me.Find43.TabStop = False
        '
        'LepagCod2
        '
        Me.LepagCod2.AcceptsReturn = True
        Me.LepagCod2.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod2, CType(2, Short))
        Me.LepagCod2.Location = New System.Drawing.Point(24, 67)
        Me.LepagCod2.MaxLength = 4
        Me.LepagCod2.Name = "LepagCod2"
        Me.LepagCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod2.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod2.TabIndex = 128
        '
        'LepagLog12
        '
        Me.LepagLog12.AcceptsReturn = True
        Me.LepagLog12.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog12, CType(2, Short))
        Me.LepagLog12.Location = New System.Drawing.Point(267, 67)
        Me.LepagLog12.MaxLength = 16
        Me.LepagLog12.Name = "LepagLog12"
        Me.LepagLog12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog12.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog12.TabIndex = 129
        '
        'Find42
        '
        Me.Find42.BackColor = System.Drawing.SystemColors.Control
        Me.Find42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find42.Image = CType(resources.GetObject("Find42.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find42, CType(42, Short))
        Me.Find42.Location = New System.Drawing.Point(3, 67)
        Me.Find42.Name = "Find42"
        Me.Find42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find42.Size = New System.Drawing.Size(16, 16)
        Me.Find42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find42.TabIndex = 330
        Me.Find42.TabStop = False
        '
        'LepagCod1
        '
        Me.LepagCod1.AcceptsReturn = True
        Me.LepagCod1.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod1, CType(1, Short))
        Me.LepagCod1.Location = New System.Drawing.Point(24, 46)
        Me.LepagCod1.MaxLength = 4
        Me.LepagCod1.Name = "LepagCod1"
        Me.LepagCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod1.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod1.TabIndex = 126
        '
        'LepagLog11
        '
        Me.LepagLog11.AcceptsReturn = True
        Me.LepagLog11.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog11, CType(1, Short))
        Me.LepagLog11.Location = New System.Drawing.Point(267, 46)
        Me.LepagLog11.MaxLength = 16
        Me.LepagLog11.Name = "LepagLog11"
        Me.LepagLog11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog11.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog11.TabIndex = 127
        '
        'Find41
        '
        Me.Find41.BackColor = System.Drawing.SystemColors.Control
        Me.Find41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find41.Image = CType(resources.GetObject("Find41.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find41, CType(41, Short))
        Me.Find41.Location = New System.Drawing.Point(3, 46)
        Me.Find41.Name = "Find41"
        Me.Find41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find41.Size = New System.Drawing.Size(16, 16)
        Me.Find41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find41.TabIndex = 328
        Me.Find41.TabStop = False
        '
        'LepagCod0
        '
        Me.LepagCod0.AcceptsReturn = True
        Me.LepagCod0.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod0, CType(0, Short))
        Me.LepagCod0.Location = New System.Drawing.Point(24, 25)
        Me.LepagCod0.MaxLength = 4
        Me.LepagCod0.Name = "LepagCod0"
        Me.LepagCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod0.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod0.TabIndex = 124
        '
        'LepagLog10
        '
        Me.LepagLog10.AcceptsReturn = True
        Me.LepagLog10.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog10, CType(0, Short))
        Me.LepagLog10.Location = New System.Drawing.Point(267, 25)
        Me.LepagLog10.MaxLength = 16
        Me.LepagLog10.Name = "LepagLog10"
        Me.LepagLog10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog10.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog10.TabIndex = 125
        '
        'Find40
        '
        Me.Find40.BackColor = System.Drawing.SystemColors.Control
        Me.Find40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find40.Image = CType(resources.GetObject("Find40.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find40, CType(40, Short))
        Me.Find40.Location = New System.Drawing.Point(3, 25)
        Me.Find40.Name = "Find40"
        Me.Find40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find40.Size = New System.Drawing.Size(16, 16)
        Me.Find40.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find40.TabIndex = 325
        Me.Find40.TabStop = False
        '
        'LepagLog19
        '
        Me.LepagLog19.AcceptsReturn = True
        Me.LepagLog19.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog19, CType(9, Short))
        Me.LepagLog19.Location = New System.Drawing.Point(267, 214)
        Me.LepagLog19.MaxLength = 16
        Me.LepagLog19.Name = "LepagLog19"
        Me.LepagLog19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog19.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog19.TabIndex = 143
        '
        'Lbl51
        '
        Me.Lbl51.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl51, CType(51, Short))
        Me.Lbl51.Location = New System.Drawing.Point(24, 235)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl51.Size = New System.Drawing.Size(239, 18)
        Me.Lbl51.TabIndex = 354
        Me.Lbl51.Text = "Εργοδ/κές Εισφορές ΙΚΑ:"
        '
        'Lbl50
        '
        Me.Lbl50.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl50, CType(50, Short))
        Me.Lbl50.Location = New System.Drawing.Point(24, 256)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl50.Size = New System.Drawing.Size(239, 18)
        Me.Lbl50.TabIndex = 353
        Me.Lbl50.Text = "Εργοδ/κές Εισφορές Επικ.:"
        '
        'Lbl49
        '
        Me.Lbl49.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl49, CType(49, Short))
        Me.Lbl49.Location = New System.Drawing.Point(24, 277)
        Me.Lbl49.Name = "Lbl49"
        Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl49.Size = New System.Drawing.Size(239, 18)
        Me.Lbl49.TabIndex = 352
        Me.Lbl49.Text = "Εργοδ/κές Εισφορές Λοιπών:"
        '
        'Lbl48
        '
        Me.Lbl48.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl48, CType(48, Short))
        Me.Lbl48.Location = New System.Drawing.Point(24, 298)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl48.Size = New System.Drawing.Size(239, 18)
        Me.Lbl48.TabIndex = 351
        Me.Lbl48.Text = "Εργοδ/κές Εισφορές Χαρτ/ΟΓΑ:"
        '
        'Lbl47
        '
        Me.Lbl47.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl47, CType(47, Short))
        Me.Lbl47.Location = New System.Drawing.Point(24, 340)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl47.Size = New System.Drawing.Size(239, 18)
        Me.Lbl47.TabIndex = 350
        Me.Lbl47.Text = "Φόρος Ελευθέρων Επαγγ/τιών:"
        '
        'Lbl46
        '
        Me.Lbl46.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl46, CType(46, Short))
        Me.Lbl46.Location = New System.Drawing.Point(24, 319)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl46.Size = New System.Drawing.Size(239, 18)
        Me.Lbl46.TabIndex = 349
        Me.Lbl46.Text = "Σύνολο Χαρτ/μου-ΟΓΑ:"
        '
        'Lbl45
        '
        Me.Lbl45.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl45, CType(45, Short))
        Me.Lbl45.Location = New System.Drawing.Point(24, 361)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl45.Size = New System.Drawing.Size(239, 18)
        Me.Lbl45.TabIndex = 348
        Me.Lbl45.Text = "Προκαταβολών:"
        '
        'Lbl44
        '
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl44, CType(44, Short))
        Me.Lbl44.Location = New System.Drawing.Point(24, 382)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(239, 18)
        Me.Lbl44.TabIndex = 347
        Me.Lbl44.Text = "Δανείων:"
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(24, 403)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(239, 18)
        Me.Lbl43.TabIndex = 346
        Me.Lbl43.Text = "Δικαιούχοι Αμοιβών:"
        '
        'LepagLekt8
        '
        Me.LepagLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt8, CType(8, Short))
        Me.LepagLekt8.Location = New System.Drawing.Point(66, 193)
        Me.LepagLekt8.Name = "LepagLekt8"
        Me.LepagLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt8.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt8.TabIndex = 345
        '
        'LepagLekt7
        '
        Me.LepagLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt7, CType(7, Short))
        Me.LepagLekt7.Location = New System.Drawing.Point(66, 172)
        Me.LepagLekt7.Name = "LepagLekt7"
        Me.LepagLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt7.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt7.TabIndex = 343
        '
        'LepagLekt6
        '
        Me.LepagLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt6, CType(6, Short))
        Me.LepagLekt6.Location = New System.Drawing.Point(66, 151)
        Me.LepagLekt6.Name = "LepagLekt6"
        Me.LepagLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt6.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt6.TabIndex = 341
        '
        'LepagLekt5
        '
        Me.LepagLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt5, CType(5, Short))
        Me.LepagLekt5.Location = New System.Drawing.Point(66, 130)
        Me.LepagLekt5.Name = "LepagLekt5"
        Me.LepagLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt5.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt5.TabIndex = 339
        '
        'LepagLekt4
        '
        Me.LepagLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt4, CType(4, Short))
        Me.LepagLekt4.Location = New System.Drawing.Point(66, 109)
        Me.LepagLekt4.Name = "LepagLekt4"
        Me.LepagLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt4.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt4.TabIndex = 337
        '
        'LepagLekt3
        '
        Me.LepagLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt3, CType(3, Short))
        Me.LepagLekt3.Location = New System.Drawing.Point(66, 88)
        Me.LepagLekt3.Name = "LepagLekt3"
        Me.LepagLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt3.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt3.TabIndex = 335
        '
        'LepagLekt2
        '
        Me.LepagLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt2, CType(2, Short))
        Me.LepagLekt2.Location = New System.Drawing.Point(66, 67)
        Me.LepagLekt2.Name = "LepagLekt2"
        Me.LepagLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt2.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt2.TabIndex = 333
        '
        'LepagLekt1
        '
        Me.LepagLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt1, CType(1, Short))
        Me.LepagLekt1.Location = New System.Drawing.Point(66, 46)
        Me.LepagLekt1.Name = "LepagLekt1"
        Me.LepagLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt1.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt1.TabIndex = 331
        '
        'LepagLekt0
        '
        Me.LepagLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt0, CType(0, Short))
        Me.LepagLekt0.Location = New System.Drawing.Point(66, 25)
        Me.LepagLekt0.Name = "LepagLekt0"
        Me.LepagLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt0.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt0.TabIndex = 329
        '
        'LepagLekt9
        '
        Me.LepagLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LepagLekt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LepagLekt.SetIndex(Me.LepagLekt9, CType(9, Short))
        Me.LepagLekt9.Location = New System.Drawing.Point(66, 214)
        Me.LepagLekt9.Name = "LepagLekt9"
        Me.LepagLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLekt9.Size = New System.Drawing.Size(197, 18)
        Me.LepagLekt9.TabIndex = 327
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(3, 4)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(425, 18)
        Me.Lbl42.TabIndex = 326
        Me.Lbl42.Text = "   Επαγγέλματα                   Λογαριασμός"
        '
        'LogsTabTabPage5
        '
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl52)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl53)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl54)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl55)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl56)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl57)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl58)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl59)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl60)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl61)
        Me.LogsTabTabPage5.Controls.Add(Me.Lbl82)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog0)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog1)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog2)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog3)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog4)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog5)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog6)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog7)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog8)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog9)
        Me.LogsTabTabPage5.Controls.Add(Me.LempLog10)
        Me.LogsTabTabPage5.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage5.Name = "LogsTabTabPage5"
        Me.LogsTabTabPage5.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage5.TabIndex = 5
        Me.LogsTabTabPage5.Text = "Αμοιβές Δ.Σ."
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl52, CType(52, Short))
        Me.Lbl52.Location = New System.Drawing.Point(3, 193)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl52.Size = New System.Drawing.Size(239, 18)
        Me.Lbl52.TabIndex = 355
        Me.Lbl52.Text = "Δικαιούχοι Αμοιβών:"
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl53, CType(53, Short))
        Me.Lbl53.Location = New System.Drawing.Point(3, 172)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl53.Size = New System.Drawing.Size(239, 18)
        Me.Lbl53.TabIndex = 356
        Me.Lbl53.Text = "Δανείων:"
        '
        'Lbl54
        '
        Me.Lbl54.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl54, CType(54, Short))
        Me.Lbl54.Location = New System.Drawing.Point(3, 151)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl54.Size = New System.Drawing.Size(239, 18)
        Me.Lbl54.TabIndex = 357
        Me.Lbl54.Text = "Προκαταβολών:"
        '
        'Lbl55
        '
        Me.Lbl55.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl55, CType(55, Short))
        Me.Lbl55.Location = New System.Drawing.Point(3, 109)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl55.Size = New System.Drawing.Size(239, 18)
        Me.Lbl55.TabIndex = 358
        Me.Lbl55.Text = "Σύνολο Χαρτ/μου-ΟΓΑ:"
        '
        'Lbl56
        '
        Me.Lbl56.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl56, CType(56, Short))
        Me.Lbl56.Location = New System.Drawing.Point(3, 130)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl56.Size = New System.Drawing.Size(239, 18)
        Me.Lbl56.TabIndex = 359
        Me.Lbl56.Text = "Φόρος Εμπορικών Επιχ/σεων:"
        '
        'Lbl57
        '
        Me.Lbl57.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl57, CType(57, Short))
        Me.Lbl57.Location = New System.Drawing.Point(3, 88)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl57.Size = New System.Drawing.Size(239, 18)
        Me.Lbl57.TabIndex = 360
        Me.Lbl57.Text = "Εργοδ/κές Εισφορές Χαρτ/ΟΓΑ:"
        '
        'Lbl58
        '
        Me.Lbl58.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl58, CType(58, Short))
        Me.Lbl58.Location = New System.Drawing.Point(3, 67)
        Me.Lbl58.Name = "Lbl58"
        Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl58.Size = New System.Drawing.Size(239, 18)
        Me.Lbl58.TabIndex = 361
        Me.Lbl58.Text = "Εργοδ/κές Εισφορές Λοιπών:"
        '
        'Lbl59
        '
        Me.Lbl59.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl59, CType(59, Short))
        Me.Lbl59.Location = New System.Drawing.Point(3, 46)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl59.Size = New System.Drawing.Size(239, 18)
        Me.Lbl59.TabIndex = 362
        Me.Lbl59.Text = "Εργοδ/κές Εισφορές Επικ.:"
        '
        'Lbl60
        '
        Me.Lbl60.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl60, CType(60, Short))
        Me.Lbl60.Location = New System.Drawing.Point(3, 25)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl60.Size = New System.Drawing.Size(239, 18)
        Me.Lbl60.TabIndex = 363
        Me.Lbl60.Text = "Εργοδ/κές Εισφορές ΙΚΑ:"
        '
        'Lbl61
        '
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(3, 4)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(239, 18)
        Me.Lbl61.TabIndex = 364
        Me.Lbl61.Text = "Αποδοχές:"
        '
        'Lbl82
        '
        Me.Lbl82.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl82, CType(82, Short))
        Me.Lbl82.Location = New System.Drawing.Point(3, 214)
        Me.Lbl82.Name = "Lbl82"
        Me.Lbl82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl82.Size = New System.Drawing.Size(239, 18)
        Me.Lbl82.TabIndex = 447
        Me.Lbl82.Text = "Εισφορά Αλληλεγγύης:"
        '
        'LempLog0
        '
        Me.LempLog0.AcceptsReturn = True
        Me.LempLog0.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog0, CType(0, Short))
        Me.LempLog0.Location = New System.Drawing.Point(246, 4)
        Me.LempLog0.MaxLength = 16
        Me.LempLog0.Name = "LempLog0"
        Me.LempLog0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog0.Size = New System.Drawing.Size(158, 15)
        Me.LempLog0.TabIndex = 153
        '
        'LempLog1
        '
        Me.LempLog1.AcceptsReturn = True
        Me.LempLog1.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog1, CType(1, Short))
        Me.LempLog1.Location = New System.Drawing.Point(246, 25)
        Me.LempLog1.MaxLength = 16
        Me.LempLog1.Name = "LempLog1"
        Me.LempLog1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog1.Size = New System.Drawing.Size(158, 15)
        Me.LempLog1.TabIndex = 154
        '
        'LempLog2
        '
        Me.LempLog2.AcceptsReturn = True
        Me.LempLog2.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog2, CType(2, Short))
        Me.LempLog2.Location = New System.Drawing.Point(246, 46)
        Me.LempLog2.MaxLength = 16
        Me.LempLog2.Name = "LempLog2"
        Me.LempLog2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog2.Size = New System.Drawing.Size(158, 15)
        Me.LempLog2.TabIndex = 155
        '
        'LempLog3
        '
        Me.LempLog3.AcceptsReturn = True
        Me.LempLog3.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog3, CType(3, Short))
        Me.LempLog3.Location = New System.Drawing.Point(246, 67)
        Me.LempLog3.MaxLength = 16
        Me.LempLog3.Name = "LempLog3"
        Me.LempLog3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog3.Size = New System.Drawing.Size(158, 15)
        Me.LempLog3.TabIndex = 156
        '
        'LempLog4
        '
        Me.LempLog4.AcceptsReturn = True
        Me.LempLog4.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog4, CType(4, Short))
        Me.LempLog4.Location = New System.Drawing.Point(246, 88)
        Me.LempLog4.MaxLength = 16
        Me.LempLog4.Name = "LempLog4"
        Me.LempLog4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog4.Size = New System.Drawing.Size(158, 15)
        Me.LempLog4.TabIndex = 157
        '
        'LempLog5
        '
        Me.LempLog5.AcceptsReturn = True
        Me.LempLog5.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog5, CType(5, Short))
        Me.LempLog5.Location = New System.Drawing.Point(246, 109)
        Me.LempLog5.MaxLength = 16
        Me.LempLog5.Name = "LempLog5"
        Me.LempLog5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog5.Size = New System.Drawing.Size(158, 15)
        Me.LempLog5.TabIndex = 158
        '
        'LempLog6
        '
        Me.LempLog6.AcceptsReturn = True
        Me.LempLog6.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog6, CType(6, Short))
        Me.LempLog6.Location = New System.Drawing.Point(246, 130)
        Me.LempLog6.MaxLength = 16
        Me.LempLog6.Name = "LempLog6"
        Me.LempLog6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog6.Size = New System.Drawing.Size(158, 15)
        Me.LempLog6.TabIndex = 159
        '
        'LempLog7
        '
        Me.LempLog7.AcceptsReturn = True
        Me.LempLog7.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog7, CType(7, Short))
        Me.LempLog7.Location = New System.Drawing.Point(246, 151)
        Me.LempLog7.MaxLength = 16
        Me.LempLog7.Name = "LempLog7"
        Me.LempLog7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog7.Size = New System.Drawing.Size(158, 15)
        Me.LempLog7.TabIndex = 160
        '
        'LempLog8
        '
        Me.LempLog8.AcceptsReturn = True
        Me.LempLog8.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog8, CType(8, Short))
        Me.LempLog8.Location = New System.Drawing.Point(246, 172)
        Me.LempLog8.MaxLength = 16
        Me.LempLog8.Name = "LempLog8"
        Me.LempLog8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog8.Size = New System.Drawing.Size(158, 15)
        Me.LempLog8.TabIndex = 161
        '
        'LempLog9
        '
        Me.LempLog9.AcceptsReturn = True
        Me.LempLog9.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog9, CType(9, Short))
        Me.LempLog9.Location = New System.Drawing.Point(246, 193)
        Me.LempLog9.MaxLength = 16
        Me.LempLog9.Name = "LempLog9"
        Me.LempLog9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog9.Size = New System.Drawing.Size(158, 15)
        Me.LempLog9.TabIndex = 162
        '
        'LempLog10
        '
        Me.LempLog10.AcceptsReturn = True
        Me.LempLog10.BackColor = System.Drawing.SystemColors.Window
        Me.LempLog10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LempLog10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LempLog10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LempLog.SetIndex(Me.LempLog10, CType(10, Short))
        Me.LempLog10.Location = New System.Drawing.Point(246, 214)
        Me.LempLog10.MaxLength = 16
        Me.LempLog10.Name = "LempLog10"
        Me.LempLog10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LempLog10.Size = New System.Drawing.Size(158, 15)
        Me.LempLog10.TabIndex = 163
        '
        'LogsTabTabPage6
        '
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog8)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog7)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog6)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog5)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog4)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog3)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog2)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog1)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog0)
        Me.LogsTabTabPage6.Controls.Add(Me.LtritLog9)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl71)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl70)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl69)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl68)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl67)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl66)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl65)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl64)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl63)
        Me.LogsTabTabPage6.Controls.Add(Me.Lbl62)
        Me.LogsTabTabPage6.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage6.Name = "LogsTabTabPage6"
        Me.LogsTabTabPage6.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage6.TabIndex = 6
        Me.LogsTabTabPage6.Text = "Τρίτων"
        '
        'LtritLog8
        '
        Me.LtritLog8.AcceptsReturn = True
        Me.LtritLog8.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog8, CType(8, Short))
        Me.LtritLog8.Location = New System.Drawing.Point(246, 172)
        Me.LtritLog8.MaxLength = 16
        Me.LtritLog8.Name = "LtritLog8"
        Me.LtritLog8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog8.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog8.TabIndex = 172
        '
        'LtritLog7
        '
        Me.LtritLog7.AcceptsReturn = True
        Me.LtritLog7.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog7, CType(7, Short))
        Me.LtritLog7.Location = New System.Drawing.Point(246, 151)
        Me.LtritLog7.MaxLength = 16
        Me.LtritLog7.Name = "LtritLog7"
        Me.LtritLog7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog7.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog7.TabIndex = 171
        '
        'LtritLog6
        '
        Me.LtritLog6.AcceptsReturn = True
        Me.LtritLog6.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog6, CType(6, Short))
        Me.LtritLog6.Location = New System.Drawing.Point(246, 130)
        Me.LtritLog6.MaxLength = 16
        Me.LtritLog6.Name = "LtritLog6"
        Me.LtritLog6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog6.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog6.TabIndex = 170
        '
        'LtritLog5
        '
        Me.LtritLog5.AcceptsReturn = True
        Me.LtritLog5.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog5, CType(5, Short))
        Me.LtritLog5.Location = New System.Drawing.Point(246, 109)
        Me.LtritLog5.MaxLength = 16
        Me.LtritLog5.Name = "LtritLog5"
        Me.LtritLog5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog5.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog5.TabIndex = 169
        '
        'LtritLog4
        '
        Me.LtritLog4.AcceptsReturn = True
        Me.LtritLog4.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog4, CType(4, Short))
        Me.LtritLog4.Location = New System.Drawing.Point(246, 88)
        Me.LtritLog4.MaxLength = 16
        Me.LtritLog4.Name = "LtritLog4"
        Me.LtritLog4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog4.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog4.TabIndex = 168
        '
        'LtritLog3
        '
        Me.LtritLog3.AcceptsReturn = True
        Me.LtritLog3.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog3, CType(3, Short))
        Me.LtritLog3.Location = New System.Drawing.Point(246, 67)
        Me.LtritLog3.MaxLength = 16
        Me.LtritLog3.Name = "LtritLog3"
        Me.LtritLog3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog3.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog3.TabIndex = 167
        '
        'LtritLog2
        '
        Me.LtritLog2.AcceptsReturn = True
        Me.LtritLog2.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog2, CType(2, Short))
        Me.LtritLog2.Location = New System.Drawing.Point(246, 46)
        Me.LtritLog2.MaxLength = 16
        Me.LtritLog2.Name = "LtritLog2"
        Me.LtritLog2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog2.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog2.TabIndex = 166
        '
        'LtritLog1
        '
        Me.LtritLog1.AcceptsReturn = True
        Me.LtritLog1.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog1, CType(1, Short))
        Me.LtritLog1.Location = New System.Drawing.Point(246, 25)
        Me.LtritLog1.MaxLength = 16
        Me.LtritLog1.Name = "LtritLog1"
        Me.LtritLog1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog1.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog1.TabIndex = 165
        '
        'LtritLog0
        '
        Me.LtritLog0.AcceptsReturn = True
        Me.LtritLog0.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog0, CType(0, Short))
        Me.LtritLog0.Location = New System.Drawing.Point(246, 4)
        Me.LtritLog0.MaxLength = 16
        Me.LtritLog0.Name = "LtritLog0"
        Me.LtritLog0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog0.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog0.TabIndex = 164
        '
        'LtritLog9
        '
        Me.LtritLog9.AcceptsReturn = True
        Me.LtritLog9.BackColor = System.Drawing.SystemColors.Window
        Me.LtritLog9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtritLog9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtritLog9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtritLog.SetIndex(Me.LtritLog9, CType(9, Short))
        Me.LtritLog9.Location = New System.Drawing.Point(246, 193)
        Me.LtritLog9.MaxLength = 16
        Me.LtritLog9.Name = "LtritLog9"
        Me.LtritLog9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtritLog9.Size = New System.Drawing.Size(158, 15)
        Me.LtritLog9.TabIndex = 173
        '
        'Lbl71
        '
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(3, 4)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(239, 18)
        Me.Lbl71.TabIndex = 374
        Me.Lbl71.Text = "Αποδοχές:"
        '
        'Lbl70
        '
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(3, 25)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(239, 18)
        Me.Lbl70.TabIndex = 373
        Me.Lbl70.Text = "Εργοδ/κές Εισφορές ΙΚΑ:"
        '
        'Lbl69
        '
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(3, 46)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(239, 18)
        Me.Lbl69.TabIndex = 372
        Me.Lbl69.Text = "Εργοδ/κές Εισφορές Επικ.:"
        '
        'Lbl68
        '
        Me.Lbl68.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl68, CType(68, Short))
        Me.Lbl68.Location = New System.Drawing.Point(3, 67)
        Me.Lbl68.Name = "Lbl68"
        Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl68.Size = New System.Drawing.Size(239, 18)
        Me.Lbl68.TabIndex = 371
        Me.Lbl68.Text = "Εργοδ/κές Εισφορές Λοιπών:"
        '
        'Lbl67
        '
        Me.Lbl67.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
        Me.Lbl67.Location = New System.Drawing.Point(3, 88)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl67.Size = New System.Drawing.Size(239, 18)
        Me.Lbl67.TabIndex = 370
        Me.Lbl67.Text = "Εργοδ/κές Εισφορές Χαρτ/ΟΓΑ:"
        '
        'Lbl66
        '
        Me.Lbl66.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl66, CType(66, Short))
        Me.Lbl66.Location = New System.Drawing.Point(3, 130)
        Me.Lbl66.Name = "Lbl66"
        Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl66.Size = New System.Drawing.Size(239, 18)
        Me.Lbl66.TabIndex = 369
        Me.Lbl66.Text = "Φόρος Τρίτων:"
        '
        'Lbl65
        '
        Me.Lbl65.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl65, CType(65, Short))
        Me.Lbl65.Location = New System.Drawing.Point(3, 109)
        Me.Lbl65.Name = "Lbl65"
        Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl65.Size = New System.Drawing.Size(239, 18)
        Me.Lbl65.TabIndex = 368
        Me.Lbl65.Text = "Σύνολο Χαρτ/μου-ΟΓΑ:"
        '
        'Lbl64
        '
        Me.Lbl64.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl64, CType(64, Short))
        Me.Lbl64.Location = New System.Drawing.Point(3, 151)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl64.Size = New System.Drawing.Size(239, 18)
        Me.Lbl64.TabIndex = 367
        Me.Lbl64.Text = "Προκαταβολών:"
        '
        'Lbl63
        '
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(3, 172)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(239, 18)
        Me.Lbl63.TabIndex = 366
        Me.Lbl63.Text = "Δανείων:"
        '
        'Lbl62
        '
        Me.Lbl62.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl62, CType(62, Short))
        Me.Lbl62.Location = New System.Drawing.Point(3, 193)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl62.Size = New System.Drawing.Size(239, 18)
        Me.Lbl62.TabIndex = 365
        Me.Lbl62.Text = "Δικαιούχοι Αμοιβών:"
        '
        'LogsTabTabPage7
        '
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt20)
        Me.LogsTabTabPage7.Controls.Add(Me.Lbl72)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt21)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt22)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt23)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt24)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt25)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt26)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt27)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt28)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt29)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt30)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt31)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt32)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt33)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt34)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt35)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt36)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt37)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt38)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLekt39)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod20)
        Me.LogsTabTabPage7.Controls.Add(Me.Find50)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog20)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod21)
        Me.LogsTabTabPage7.Controls.Add(Me.Find51)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog21)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod22)
        Me.LogsTabTabPage7.Controls.Add(Me.Find52)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog22)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod23)
        Me.LogsTabTabPage7.Controls.Add(Me.Find53)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog23)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod24)
        Me.LogsTabTabPage7.Controls.Add(Me.Find54)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog24)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod25)
        Me.LogsTabTabPage7.Controls.Add(Me.Find55)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog25)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod26)
        Me.LogsTabTabPage7.Controls.Add(Me.Find56)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog26)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod27)
        Me.LogsTabTabPage7.Controls.Add(Me.Find57)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog27)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamCod28)
        Me.LogsTabTabPage7.Controls.Add(Me.Find58)
        Me.LogsTabTabPage7.Controls.Add(Me.LtamLog28)
    End Sub
#End Region
End Class
