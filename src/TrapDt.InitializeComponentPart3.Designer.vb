Partial Class TrapDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
        Me.Find14.TabStop = False
        Me.Tcod113.AcceptsReturn = True
        Me.Tcod113.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod113.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod113.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod113.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod1.SetIndex(Me.Tcod113, CType(13, Short))
        Me.Tcod113.Location = New System.Drawing.Point(24, 298)
        Me.Tcod113.MaxLength = 2
        Me.Tcod113.Name = "Tcod113"
        Me.Tcod113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod113.Size = New System.Drawing.Size(20, 15)
        Me.Tcod113.TabIndex = 60
        Me.Tcod113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim114.AcceptsReturn = True
        Me.Tkeim114.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim1.SetIndex(Me.Tkeim114, CType(14, Short))
        Me.Tkeim114.Location = New System.Drawing.Point(348, 319)
        Me.Tkeim114.MaxLength = 40
        Me.Tkeim114.Name = "Tkeim114"
        Me.Tkeim114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim114.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim114.TabIndex = 67
        Me.Tlen114.AcceptsReturn = True
        Me.Tlen114.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen1.SetIndex(Me.Tlen114, CType(14, Short))
        Me.Tlen114.Location = New System.Drawing.Point(309, 319)
        Me.Tlen114.MaxLength = 2
        Me.Tlen114.Name = "Tlen114"
        Me.Tlen114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen114.Size = New System.Drawing.Size(20, 15)
        Me.Tlen114.TabIndex = 66
        Me.Tlen114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst114.AcceptsReturn = True
        Me.Tst114.BackColor = System.Drawing.SystemColors.Window
        Me.Tst114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst1.SetIndex(Me.Tst114, CType(14, Short))
        Me.Tst114.Location = New System.Drawing.Point(252, 319)
        Me.Tst114.MaxLength = 4
        Me.Tst114.Name = "Tst114"
        Me.Tst114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst114.Size = New System.Drawing.Size(40, 15)
        Me.Tst114.TabIndex = 65
        Me.Tst114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(3, 319)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 439
        Me.Find15.TabStop = False
        Me.Tcod114.AcceptsReturn = True
        Me.Tcod114.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod1.SetIndex(Me.Tcod114, CType(14, Short))
        Me.Tcod114.Location = New System.Drawing.Point(24, 319)
        Me.Tcod114.MaxLength = 2
        Me.Tcod114.Name = "Tcod114"
        Me.Tcod114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod114.Size = New System.Drawing.Size(20, 15)
        Me.Tcod114.TabIndex = 64
        Me.Tcod114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TrapTabTabPage2.Controls.Add(Me.Lb8)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper20)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper21)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper22)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper23)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper24)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper25)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper26)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper27)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper28)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper29)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper210)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper211)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper212)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper213)
        Me.TrapTabTabPage2.Controls.Add(Me.Tper214)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim20)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen20)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst20)
        Me.TrapTabTabPage2.Controls.Add(Me.Find16)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod20)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim21)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen21)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst21)
        Me.TrapTabTabPage2.Controls.Add(Me.Find17)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod21)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim22)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen22)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst22)
        Me.TrapTabTabPage2.Controls.Add(Me.Find18)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod22)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim23)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen23)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst23)
        Me.TrapTabTabPage2.Controls.Add(Me.Find19)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod23)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim24)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen24)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst24)
        Me.TrapTabTabPage2.Controls.Add(Me.Find20)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod24)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim25)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen25)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst25)
        Me.TrapTabTabPage2.Controls.Add(Me.Find21)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod25)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim26)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen26)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst26)
        Me.TrapTabTabPage2.Controls.Add(Me.Find22)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod26)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim27)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen27)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst27)
        Me.TrapTabTabPage2.Controls.Add(Me.Find23)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod27)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim28)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen28)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst28)
        Me.TrapTabTabPage2.Controls.Add(Me.Find24)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod28)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim29)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen29)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst29)
        Me.TrapTabTabPage2.Controls.Add(Me.Find25)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod29)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod210)
        Me.TrapTabTabPage2.Controls.Add(Me.Find26)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst210)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen210)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim210)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod211)
        Me.TrapTabTabPage2.Controls.Add(Me.Find27)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst211)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen211)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim211)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod212)
        Me.TrapTabTabPage2.Controls.Add(Me.Find28)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst212)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen212)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim212)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod213)
        Me.TrapTabTabPage2.Controls.Add(Me.Find29)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst213)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen213)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim213)
        Me.TrapTabTabPage2.Controls.Add(Me.Tcod214)
        Me.TrapTabTabPage2.Controls.Add(Me.Find30)
        Me.TrapTabTabPage2.Controls.Add(Me.Tst214)
        Me.TrapTabTabPage2.Controls.Add(Me.Tlen214)
        Me.TrapTabTabPage2.Controls.Add(Me.Tkeim214)
        Me.TrapTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TrapTabTabPage2.Name = "TrapTabTabPage2"
        Me.TrapTabTabPage2.Size = New System.Drawing.Size(689, 347)
        Me.TrapTabTabPage2.TabIndex = 2
        Me.TrapTabTabPage2.Text = "Γραμμή 2"
        Me.Lb8.BackColor = System.Drawing.SystemColors.Window
        Me.Lb8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lb8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lb8, CType(8, Short))
        Me.Lb8.Location = New System.Drawing.Point(3, 4)
        Me.Lb8.Name = "Lb8"
        Me.Lb8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lb8.Size = New System.Drawing.Size(674, 18)
        Me.Lb8.TabIndex = 343
        Me.Lb8.Text = "Πεδίο Περιγραφή                 Αρχή Μήκος Κείμενο"
        Me.Tper20.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper20, CType(0, Short))
        Me.Tper20.Location = New System.Drawing.Point(51, 25)
        Me.Tper20.Name = "Tper20"
        Me.Tper20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper20.Size = New System.Drawing.Size(197, 18)
        Me.Tper20.TabIndex = 348
        Me.Tper21.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper21, CType(1, Short))
        Me.Tper21.Location = New System.Drawing.Point(51, 46)
        Me.Tper21.Name = "Tper21"
        Me.Tper21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper21.Size = New System.Drawing.Size(197, 18)
        Me.Tper21.TabIndex = 350
        Me.Tper22.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper22, CType(2, Short))
        Me.Tper22.Location = New System.Drawing.Point(51, 67)
        Me.Tper22.Name = "Tper22"
        Me.Tper22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper22.Size = New System.Drawing.Size(197, 18)
        Me.Tper22.TabIndex = 352
        Me.Tper23.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper23.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper23, CType(3, Short))
        Me.Tper23.Location = New System.Drawing.Point(51, 88)
        Me.Tper23.Name = "Tper23"
        Me.Tper23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper23.Size = New System.Drawing.Size(197, 18)
        Me.Tper23.TabIndex = 354
        Me.Tper24.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper24.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper24, CType(4, Short))
        Me.Tper24.Location = New System.Drawing.Point(51, 109)
        Me.Tper24.Name = "Tper24"
        Me.Tper24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper24.Size = New System.Drawing.Size(197, 18)
        Me.Tper24.TabIndex = 356
        Me.Tper25.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper25.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper25, CType(5, Short))
        Me.Tper25.Location = New System.Drawing.Point(51, 130)
        Me.Tper25.Name = "Tper25"
        Me.Tper25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper25.Size = New System.Drawing.Size(197, 18)
        Me.Tper25.TabIndex = 358
        Me.Tper26.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper26.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper26, CType(6, Short))
        Me.Tper26.Location = New System.Drawing.Point(51, 151)
        Me.Tper26.Name = "Tper26"
        Me.Tper26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper26.Size = New System.Drawing.Size(197, 18)
        Me.Tper26.TabIndex = 360
        Me.Tper27.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper27.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper27, CType(7, Short))
        Me.Tper27.Location = New System.Drawing.Point(51, 172)
        Me.Tper27.Name = "Tper27"
        Me.Tper27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper27.Size = New System.Drawing.Size(197, 18)
        Me.Tper27.TabIndex = 362
        Me.Tper28.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper28, CType(8, Short))
        Me.Tper28.Location = New System.Drawing.Point(51, 193)
        Me.Tper28.Name = "Tper28"
        Me.Tper28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper28.Size = New System.Drawing.Size(197, 18)
        Me.Tper28.TabIndex = 364
        Me.Tper29.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper29.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper29, CType(9, Short))
        Me.Tper29.Location = New System.Drawing.Point(51, 214)
        Me.Tper29.Name = "Tper29"
        Me.Tper29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper29.Size = New System.Drawing.Size(197, 18)
        Me.Tper29.TabIndex = 366
        Me.Tper210.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper210.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper210.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper210, CType(10, Short))
        Me.Tper210.Location = New System.Drawing.Point(51, 235)
        Me.Tper210.Name = "Tper210"
        Me.Tper210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper210.Size = New System.Drawing.Size(197, 18)
        Me.Tper210.TabIndex = 444
        Me.Tper211.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper211.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper211.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper211, CType(11, Short))
        Me.Tper211.Location = New System.Drawing.Point(51, 256)
        Me.Tper211.Name = "Tper211"
        Me.Tper211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper211.Size = New System.Drawing.Size(197, 18)
        Me.Tper211.TabIndex = 445
        Me.Tper212.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper212.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper212.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper212, CType(12, Short))
        Me.Tper212.Location = New System.Drawing.Point(51, 277)
        Me.Tper212.Name = "Tper212"
        Me.Tper212.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper212.Size = New System.Drawing.Size(197, 18)
        Me.Tper212.TabIndex = 446
        Me.Tper213.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper213.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper213.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper213, CType(13, Short))
        Me.Tper213.Location = New System.Drawing.Point(51, 298)
        Me.Tper213.Name = "Tper213"
        Me.Tper213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper213.Size = New System.Drawing.Size(197, 18)
        Me.Tper213.TabIndex = 449
        Me.Tper214.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper214.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper214.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper2.SetIndex(Me.Tper214, CType(14, Short))
        Me.Tper214.Location = New System.Drawing.Point(51, 319)
        Me.Tper214.Name = "Tper214"
        Me.Tper214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper214.Size = New System.Drawing.Size(197, 18)
        Me.Tper214.TabIndex = 450
        Me.Tkeim20.AcceptsReturn = True
        Me.Tkeim20.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim20, CType(0, Short))
        Me.Tkeim20.Location = New System.Drawing.Point(348, 25)
        Me.Tkeim20.MaxLength = 40
        Me.Tkeim20.Name = "Tkeim20"
        Me.Tkeim20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim20.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim20.TabIndex = 71
        Me.Tlen20.AcceptsReturn = True
        Me.Tlen20.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen20, CType(0, Short))
        Me.Tlen20.Location = New System.Drawing.Point(309, 25)
        Me.Tlen20.MaxLength = 2
        Me.Tlen20.Name = "Tlen20"
        Me.Tlen20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen20.Size = New System.Drawing.Size(20, 15)
        Me.Tlen20.TabIndex = 70
        Me.Tlen20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst20.AcceptsReturn = True
        Me.Tst20.BackColor = System.Drawing.SystemColors.Window
        Me.Tst20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst20, CType(0, Short))
        Me.Tst20.Location = New System.Drawing.Point(252, 25)
        Me.Tst20.MaxLength = 4
        Me.Tst20.Name = "Tst20"
        Me.Tst20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst20.Size = New System.Drawing.Size(40, 15)
        Me.Tst20.TabIndex = 69
        Me.Tst20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(3, 25)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 347
        Me.Find16.TabStop = False
        Me.Tcod20.AcceptsReturn = True
        Me.Tcod20.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod20, CType(0, Short))
        Me.Tcod20.Location = New System.Drawing.Point(24, 25)
        Me.Tcod20.MaxLength = 2
        Me.Tcod20.Name = "Tcod20"
        Me.Tcod20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod20.Size = New System.Drawing.Size(20, 15)
        Me.Tcod20.TabIndex = 68
        Me.Tcod20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim21.AcceptsReturn = True
        Me.Tkeim21.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim21, CType(1, Short))
        Me.Tkeim21.Location = New System.Drawing.Point(348, 46)
        Me.Tkeim21.MaxLength = 40
        Me.Tkeim21.Name = "Tkeim21"
        Me.Tkeim21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim21.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim21.TabIndex = 75
        Me.Tlen21.AcceptsReturn = True
        Me.Tlen21.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen21, CType(1, Short))
        Me.Tlen21.Location = New System.Drawing.Point(309, 46)
        Me.Tlen21.MaxLength = 2
        Me.Tlen21.Name = "Tlen21"
        Me.Tlen21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen21.Size = New System.Drawing.Size(20, 15)
        Me.Tlen21.TabIndex = 74
        Me.Tlen21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst21.AcceptsReturn = True
        Me.Tst21.BackColor = System.Drawing.SystemColors.Window
        Me.Tst21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst21, CType(1, Short))
        Me.Tst21.Location = New System.Drawing.Point(252, 46)
        Me.Tst21.MaxLength = 4
        Me.Tst21.Name = "Tst21"
        Me.Tst21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst21.Size = New System.Drawing.Size(40, 15)
        Me.Tst21.TabIndex = 73
        Me.Tst21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(3, 46)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 349
        Me.Find17.TabStop = False
        Me.Tcod21.AcceptsReturn = True
        Me.Tcod21.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod21, CType(1, Short))
        Me.Tcod21.Location = New System.Drawing.Point(24, 46)
        Me.Tcod21.MaxLength = 2
        Me.Tcod21.Name = "Tcod21"
        Me.Tcod21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod21.Size = New System.Drawing.Size(20, 15)
        Me.Tcod21.TabIndex = 72
        Me.Tcod21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim22.AcceptsReturn = True
        Me.Tkeim22.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim22, CType(2, Short))
        Me.Tkeim22.Location = New System.Drawing.Point(348, 67)
        Me.Tkeim22.MaxLength = 40
        Me.Tkeim22.Name = "Tkeim22"
        Me.Tkeim22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim22.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim22.TabIndex = 79
        Me.Tlen22.AcceptsReturn = True
        Me.Tlen22.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen22, CType(2, Short))
        Me.Tlen22.Location = New System.Drawing.Point(309, 67)
        Me.Tlen22.MaxLength = 2
        Me.Tlen22.Name = "Tlen22"
        Me.Tlen22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen22.Size = New System.Drawing.Size(20, 15)
        Me.Tlen22.TabIndex = 78
        Me.Tlen22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst22.AcceptsReturn = True
        Me.Tst22.BackColor = System.Drawing.SystemColors.Window
        Me.Tst22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst22, CType(2, Short))
        Me.Tst22.Location = New System.Drawing.Point(252, 67)
        Me.Tst22.MaxLength = 4
        Me.Tst22.Name = "Tst22"
        Me.Tst22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst22.Size = New System.Drawing.Size(40, 15)
        Me.Tst22.TabIndex = 77
        Me.Tst22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(3, 67)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 351
        Me.Find18.TabStop = False
        Me.Tcod22.AcceptsReturn = True
        Me.Tcod22.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod22, CType(2, Short))
        Me.Tcod22.Location = New System.Drawing.Point(24, 67)
        Me.Tcod22.MaxLength = 2
        Me.Tcod22.Name = "Tcod22"
        Me.Tcod22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod22.Size = New System.Drawing.Size(20, 15)
        Me.Tcod22.TabIndex = 76
        Me.Tcod22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim23.AcceptsReturn = True
        Me.Tkeim23.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim23, CType(3, Short))
        Me.Tkeim23.Location = New System.Drawing.Point(348, 88)
        Me.Tkeim23.MaxLength = 40
        Me.Tkeim23.Name = "Tkeim23"
        Me.Tkeim23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim23.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim23.TabIndex = 83
        Me.Tlen23.AcceptsReturn = True
        Me.Tlen23.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen23, CType(3, Short))
        Me.Tlen23.Location = New System.Drawing.Point(309, 88)
        Me.Tlen23.MaxLength = 2
        Me.Tlen23.Name = "Tlen23"
        Me.Tlen23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen23.Size = New System.Drawing.Size(20, 15)
        Me.Tlen23.TabIndex = 82
        Me.Tlen23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst23.AcceptsReturn = True
        Me.Tst23.BackColor = System.Drawing.SystemColors.Window
        Me.Tst23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst23, CType(3, Short))
        Me.Tst23.Location = New System.Drawing.Point(252, 88)
        Me.Tst23.MaxLength = 4
        Me.Tst23.Name = "Tst23"
        Me.Tst23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst23.Size = New System.Drawing.Size(40, 15)
        Me.Tst23.TabIndex = 81
        Me.Tst23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(3, 88)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 353
        Me.Find19.TabStop = False
        Me.Tcod23.AcceptsReturn = True
        Me.Tcod23.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod23, CType(3, Short))
        Me.Tcod23.Location = New System.Drawing.Point(24, 88)
        Me.Tcod23.MaxLength = 2
        Me.Tcod23.Name = "Tcod23"
        Me.Tcod23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod23.Size = New System.Drawing.Size(20, 15)
        Me.Tcod23.TabIndex = 80
        Me.Tcod23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim24.AcceptsReturn = True
        Me.Tkeim24.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim24, CType(4, Short))
        Me.Tkeim24.Location = New System.Drawing.Point(348, 109)
        Me.Tkeim24.MaxLength = 40
        Me.Tkeim24.Name = "Tkeim24"
        Me.Tkeim24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim24.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim24.TabIndex = 87
        Me.Tlen24.AcceptsReturn = True
        Me.Tlen24.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen24, CType(4, Short))
        Me.Tlen24.Location = New System.Drawing.Point(309, 109)
        Me.Tlen24.MaxLength = 2
        Me.Tlen24.Name = "Tlen24"
        Me.Tlen24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen24.Size = New System.Drawing.Size(20, 15)
        Me.Tlen24.TabIndex = 86
        Me.Tlen24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst24.AcceptsReturn = True
        Me.Tst24.BackColor = System.Drawing.SystemColors.Window
        Me.Tst24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst24, CType(4, Short))
        Me.Tst24.Location = New System.Drawing.Point(252, 109)
        Me.Tst24.MaxLength = 4
        Me.Tst24.Name = "Tst24"
        Me.Tst24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst24.Size = New System.Drawing.Size(40, 15)
        Me.Tst24.TabIndex = 85
        Me.Tst24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find20.Image = CType(resources.GetObject("Find20.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(3, 109)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(16, 16)
        Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find20.TabIndex = 355
        Me.Find20.TabStop = False
        Me.Tcod24.AcceptsReturn = True
        Me.Tcod24.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod24, CType(4, Short))
        Me.Tcod24.Location = New System.Drawing.Point(24, 109)
        Me.Tcod24.MaxLength = 2
        Me.Tcod24.Name = "Tcod24"
        Me.Tcod24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod24.Size = New System.Drawing.Size(20, 15)
        Me.Tcod24.TabIndex = 84
        Me.Tcod24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim25.AcceptsReturn = True
        Me.Tkeim25.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim25, CType(5, Short))
        Me.Tkeim25.Location = New System.Drawing.Point(348, 130)
        Me.Tkeim25.MaxLength = 40
        Me.Tkeim25.Name = "Tkeim25"
        Me.Tkeim25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim25.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim25.TabIndex = 91
        Me.Tlen25.AcceptsReturn = True
        Me.Tlen25.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen25, CType(5, Short))
        Me.Tlen25.Location = New System.Drawing.Point(309, 130)
        Me.Tlen25.MaxLength = 2
        Me.Tlen25.Name = "Tlen25"
        Me.Tlen25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen25.Size = New System.Drawing.Size(20, 15)
        Me.Tlen25.TabIndex = 90
        Me.Tlen25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst25.AcceptsReturn = True
        Me.Tst25.BackColor = System.Drawing.SystemColors.Window
        Me.Tst25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst25, CType(5, Short))
        Me.Tst25.Location = New System.Drawing.Point(252, 130)
        Me.Tst25.MaxLength = 4
        Me.Tst25.Name = "Tst25"
        Me.Tst25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst25.Size = New System.Drawing.Size(40, 15)
        Me.Tst25.TabIndex = 89
        Me.Tst25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find21.BackColor = System.Drawing.SystemColors.Control
        Me.Find21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find21.Image = CType(resources.GetObject("Find21.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find21, CType(21, Short))
        Me.Find21.Location = New System.Drawing.Point(3, 130)
        Me.Find21.Name = "Find21"
        Me.Find21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find21.Size = New System.Drawing.Size(16, 16)
        Me.Find21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find21.TabIndex = 357
        Me.Find21.TabStop = False
        Me.Tcod25.AcceptsReturn = True
        Me.Tcod25.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod25, CType(5, Short))
        Me.Tcod25.Location = New System.Drawing.Point(24, 130)
        Me.Tcod25.MaxLength = 2
        Me.Tcod25.Name = "Tcod25"
        Me.Tcod25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod25.Size = New System.Drawing.Size(20, 15)
        Me.Tcod25.TabIndex = 88
        Me.Tcod25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim26.AcceptsReturn = True
        Me.Tkeim26.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim26, CType(6, Short))
        Me.Tkeim26.Location = New System.Drawing.Point(348, 151)
        Me.Tkeim26.MaxLength = 40
        Me.Tkeim26.Name = "Tkeim26"
        Me.Tkeim26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim26.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim26.TabIndex = 95
        Me.Tlen26.AcceptsReturn = True
        Me.Tlen26.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen26, CType(6, Short))
        Me.Tlen26.Location = New System.Drawing.Point(309, 151)
        Me.Tlen26.MaxLength = 2
        Me.Tlen26.Name = "Tlen26"
        Me.Tlen26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen26.Size = New System.Drawing.Size(20, 15)
        Me.Tlen26.TabIndex = 94
        Me.Tlen26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst26.AcceptsReturn = True
        Me.Tst26.BackColor = System.Drawing.SystemColors.Window
        Me.Tst26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst26, CType(6, Short))
        Me.Tst26.Location = New System.Drawing.Point(252, 151)
        Me.Tst26.MaxLength = 4
        Me.Tst26.Name = "Tst26"
        Me.Tst26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst26.Size = New System.Drawing.Size(40, 15)
        Me.Tst26.TabIndex = 93
        Me.Tst26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find22.BackColor = System.Drawing.SystemColors.Control
        Me.Find22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find22.Image = CType(resources.GetObject("Find22.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find22, CType(22, Short))
        Me.Find22.Location = New System.Drawing.Point(3, 151)
        Me.Find22.Name = "Find22"
        Me.Find22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find22.Size = New System.Drawing.Size(16, 16)
        Me.Find22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find22.TabIndex = 359
        Me.Find22.TabStop = False
        Me.Tcod26.AcceptsReturn = True
        Me.Tcod26.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod26, CType(6, Short))
        Me.Tcod26.Location = New System.Drawing.Point(24, 151)
        Me.Tcod26.MaxLength = 2
        Me.Tcod26.Name = "Tcod26"
        Me.Tcod26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod26.Size = New System.Drawing.Size(20, 15)
        Me.Tcod26.TabIndex = 92
        Me.Tcod26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim27.AcceptsReturn = True
        Me.Tkeim27.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim27, CType(7, Short))
        Me.Tkeim27.Location = New System.Drawing.Point(348, 172)
        Me.Tkeim27.MaxLength = 40
        Me.Tkeim27.Name = "Tkeim27"
        Me.Tkeim27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim27.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim27.TabIndex = 99
        Me.Tlen27.AcceptsReturn = True
        Me.Tlen27.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen27, CType(7, Short))
        Me.Tlen27.Location = New System.Drawing.Point(309, 172)
        Me.Tlen27.MaxLength = 2
        Me.Tlen27.Name = "Tlen27"
        Me.Tlen27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen27.Size = New System.Drawing.Size(20, 15)
        Me.Tlen27.TabIndex = 98
        Me.Tlen27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst27.AcceptsReturn = True
        Me.Tst27.BackColor = System.Drawing.SystemColors.Window
        Me.Tst27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst27, CType(7, Short))
        Me.Tst27.Location = New System.Drawing.Point(252, 172)
        Me.Tst27.MaxLength = 4
        Me.Tst27.Name = "Tst27"
        Me.Tst27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst27.Size = New System.Drawing.Size(40, 15)
        Me.Tst27.TabIndex = 97
        Me.Tst27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find23.BackColor = System.Drawing.SystemColors.Control
        Me.Find23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find23.Image = CType(resources.GetObject("Find23.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find23, CType(23, Short))
        Me.Find23.Location = New System.Drawing.Point(3, 172)
        Me.Find23.Name = "Find23"
        Me.Find23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find23.Size = New System.Drawing.Size(16, 16)
        Me.Find23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find23.TabIndex = 361
        Me.Find23.TabStop = False
        Me.Tcod27.AcceptsReturn = True
        Me.Tcod27.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod27, CType(7, Short))
        Me.Tcod27.Location = New System.Drawing.Point(24, 172)
        Me.Tcod27.MaxLength = 2
        Me.Tcod27.Name = "Tcod27"
        Me.Tcod27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod27.Size = New System.Drawing.Size(20, 15)
        Me.Tcod27.TabIndex = 96
        Me.Tcod27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim28.AcceptsReturn = True
        Me.Tkeim28.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim28, CType(8, Short))
        Me.Tkeim28.Location = New System.Drawing.Point(348, 193)
        Me.Tkeim28.MaxLength = 40
        Me.Tkeim28.Name = "Tkeim28"
        Me.Tkeim28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim28.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim28.TabIndex = 103
        Me.Tlen28.AcceptsReturn = True
        Me.Tlen28.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen28, CType(8, Short))
        Me.Tlen28.Location = New System.Drawing.Point(309, 193)
        Me.Tlen28.MaxLength = 2
        Me.Tlen28.Name = "Tlen28"
        Me.Tlen28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen28.Size = New System.Drawing.Size(20, 15)
        Me.Tlen28.TabIndex = 102
        Me.Tlen28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst28.AcceptsReturn = True
        Me.Tst28.BackColor = System.Drawing.SystemColors.Window
        Me.Tst28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst28, CType(8, Short))
        Me.Tst28.Location = New System.Drawing.Point(252, 193)
        Me.Tst28.MaxLength = 4
        Me.Tst28.Name = "Tst28"
        Me.Tst28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst28.Size = New System.Drawing.Size(40, 15)
        Me.Tst28.TabIndex = 101
        Me.Tst28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find24.BackColor = System.Drawing.SystemColors.Control
        Me.Find24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find24.Image = CType(resources.GetObject("Find24.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find24, CType(24, Short))
        Me.Find24.Location = New System.Drawing.Point(3, 193)
        Me.Find24.Name = "Find24"
        Me.Find24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find24.Size = New System.Drawing.Size(16, 16)
        Me.Find24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find24.TabIndex = 363
        Me.Find24.TabStop = False
        Me.Tcod28.AcceptsReturn = True
        Me.Tcod28.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod28, CType(8, Short))
        Me.Tcod28.Location = New System.Drawing.Point(24, 193)
        Me.Tcod28.MaxLength = 2
        Me.Tcod28.Name = "Tcod28"
        Me.Tcod28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod28.Size = New System.Drawing.Size(20, 15)
        Me.Tcod28.TabIndex = 100
        Me.Tcod28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim29.AcceptsReturn = True
        Me.Tkeim29.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim29, CType(9, Short))
        Me.Tkeim29.Location = New System.Drawing.Point(348, 214)
        Me.Tkeim29.MaxLength = 40
        Me.Tkeim29.Name = "Tkeim29"
        Me.Tkeim29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim29.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim29.TabIndex = 107
        Me.Tlen29.AcceptsReturn = True
        Me.Tlen29.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen29, CType(9, Short))
        Me.Tlen29.Location = New System.Drawing.Point(309, 214)
        Me.Tlen29.MaxLength = 2
        Me.Tlen29.Name = "Tlen29"
        Me.Tlen29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen29.Size = New System.Drawing.Size(20, 15)
        Me.Tlen29.TabIndex = 106
        Me.Tlen29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tst29.AcceptsReturn = True
        Me.Tst29.BackColor = System.Drawing.SystemColors.Window
        Me.Tst29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst29, CType(9, Short))
        Me.Tst29.Location = New System.Drawing.Point(252, 214)
        Me.Tst29.MaxLength = 4
        Me.Tst29.Name = "Tst29"
        Me.Tst29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst29.Size = New System.Drawing.Size(40, 15)
        Me.Tst29.TabIndex = 105
        Me.Tst29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find25.BackColor = System.Drawing.SystemColors.Control
        Me.Find25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find25.Image = CType(resources.GetObject("Find25.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find25, CType(25, Short))
        Me.Find25.Location = New System.Drawing.Point(3, 214)
        Me.Find25.Name = "Find25"
        Me.Find25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find25.Size = New System.Drawing.Size(16, 16)
        Me.Find25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find25.TabIndex = 365
        Me.Find25.TabStop = False
        Me.Tcod29.AcceptsReturn = True
        Me.Tcod29.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod29, CType(9, Short))
        Me.Tcod29.Location = New System.Drawing.Point(24, 214)
        Me.Tcod29.MaxLength = 2
        Me.Tcod29.Name = "Tcod29"
        Me.Tcod29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod29.Size = New System.Drawing.Size(20, 15)
        Me.Tcod29.TabIndex = 104
        Me.Tcod29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tcod210.AcceptsReturn = True
        Me.Tcod210.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod210, CType(10, Short))
        Me.Tcod210.Location = New System.Drawing.Point(24, 235)
        Me.Tcod210.MaxLength = 2
        Me.Tcod210.Name = "Tcod210"
        Me.Tcod210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod210.Size = New System.Drawing.Size(20, 15)
        Me.Tcod210.TabIndex = 108
        Me.Tcod210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find26.BackColor = System.Drawing.SystemColors.Control
        Me.Find26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find26.Image = CType(resources.GetObject("Find26.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find26, CType(26, Short))
        Me.Find26.Location = New System.Drawing.Point(3, 235)
        Me.Find26.Name = "Find26"
        Me.Find26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find26.Size = New System.Drawing.Size(16, 16)
        Me.Find26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find26.TabIndex = 441
        Me.Find26.TabStop = False
        Me.Tst210.AcceptsReturn = True
        Me.Tst210.BackColor = System.Drawing.SystemColors.Window
        Me.Tst210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tst210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tst210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tst2.SetIndex(Me.Tst210, CType(10, Short))
        Me.Tst210.Location = New System.Drawing.Point(252, 235)
        Me.Tst210.MaxLength = 4
        Me.Tst210.Name = "Tst210"
        Me.Tst210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tst210.Size = New System.Drawing.Size(40, 15)
        Me.Tst210.TabIndex = 109
        Me.Tst210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tlen210.AcceptsReturn = True
        Me.Tlen210.BackColor = System.Drawing.SystemColors.Window
        Me.Tlen210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlen210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlen210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlen2.SetIndex(Me.Tlen210, CType(10, Short))
        Me.Tlen210.Location = New System.Drawing.Point(309, 235)
        Me.Tlen210.MaxLength = 2
        Me.Tlen210.Name = "Tlen210"
        Me.Tlen210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlen210.Size = New System.Drawing.Size(20, 15)
        Me.Tlen210.TabIndex = 110
        Me.Tlen210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Tkeim210.AcceptsReturn = True
        Me.Tkeim210.BackColor = System.Drawing.SystemColors.Window
        Me.Tkeim210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkeim210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkeim210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkeim2.SetIndex(Me.Tkeim210, CType(10, Short))
        Me.Tkeim210.Location = New System.Drawing.Point(348, 235)
        Me.Tkeim210.MaxLength = 40
        Me.Tkeim210.Name = "Tkeim210"
        Me.Tkeim210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkeim210.Size = New System.Drawing.Size(327, 15)
        Me.Tkeim210.TabIndex = 111
        Me.Tcod211.AcceptsReturn = True
        Me.Tcod211.BackColor = System.Drawing.SystemColors.Window
        Me.Tcod211.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcod211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcod211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcod2.SetIndex(Me.Tcod211, CType(11, Short))
        Me.Tcod211.Location = New System.Drawing.Point(24, 256)
        Me.Tcod211.MaxLength = 2
        Me.Tcod211.Name = "Tcod211"
        Me.Tcod211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcod211.Size = New System.Drawing.Size(20, 15)
        Me.Tcod211.TabIndex = 112
        Me.Tcod211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find27.BackColor = System.Drawing.SystemColors.Control
        Me.Find27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find27.Image = CType(resources.GetObject("Find27.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find27, CType(27, Short))
        Me.Find27.Location = New System.Drawing.Point(3, 256)
        Me.Find27.Name = "Find27"
    End Sub
#End Region 
End Class
