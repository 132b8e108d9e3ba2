Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
		Me.TrapTabTabPage1.Controls.Add(Tkeim17)
		Me.TrapTabTabPage1.Controls.Add(Tcod18)
		Me.TrapTabTabPage1.Controls.Add(Find9)
		Me.TrapTabTabPage1.Controls.Add(Tst18)
		Me.TrapTabTabPage1.Controls.Add(Tlen18)
		Me.TrapTabTabPage1.Controls.Add(Tkeim18)
		Me.TrapTabTabPage1.Controls.Add(Tcod19)
		Me.TrapTabTabPage1.Controls.Add(Find10)
		Me.TrapTabTabPage1.Controls.Add(Tst19)
		Me.TrapTabTabPage1.Controls.Add(Tlen19)
		Me.TrapTabTabPage1.Controls.Add(Tkeim19)
		Me.TrapTabTabPage1.Controls.Add(Tkeim110)
		Me.TrapTabTabPage1.Controls.Add(Tlen110)
		Me.TrapTabTabPage1.Controls.Add(Tst110)
		Me.TrapTabTabPage1.Controls.Add(Find11)
		Me.TrapTabTabPage1.Controls.Add(Tcod110)
		Me.TrapTabTabPage1.Controls.Add(Tkeim111)
		Me.TrapTabTabPage1.Controls.Add(Tlen111)
		Me.TrapTabTabPage1.Controls.Add(Tst111)
		Me.TrapTabTabPage1.Controls.Add(Find12)
		Me.TrapTabTabPage1.Controls.Add(Tcod111)
		Me.TrapTabTabPage1.Controls.Add(Tkeim112)
		Me.TrapTabTabPage1.Controls.Add(Tlen112)
		Me.TrapTabTabPage1.Controls.Add(Tst112)
		Me.TrapTabTabPage1.Controls.Add(Find13)
		Me.TrapTabTabPage1.Controls.Add(Tcod112)
		Me.TrapTabTabPage1.Controls.Add(Tkeim113)
		Me.TrapTabTabPage1.Controls.Add(Tlen113)
		Me.TrapTabTabPage1.Controls.Add(Tst113)
		Me.TrapTabTabPage1.Controls.Add(Find14)
		Me.TrapTabTabPage1.Controls.Add(Tcod113)
		Me.TrapTabTabPage1.Controls.Add(Tkeim114)
		Me.TrapTabTabPage1.Controls.Add(Tlen114)
		Me.TrapTabTabPage1.Controls.Add(Tst114)
		Me.TrapTabTabPage1.Controls.Add(Find15)
		Me.TrapTabTabPage1.Controls.Add(Tcod114)
		Me.TrapTabTabPage1.Location = New System.Drawing.Point(4, 22)
		Me.TrapTabTabPage1.Name = "TrapTabTabPage1"
		Me.TrapTabTabPage1.Size = New System.Drawing.Size(689, 347)
		Me.TrapTabTabPage1.TabIndex = 1
		Me.TrapTabTabPage1.Text = "Γραμμή 1"
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 4)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(672, 18)
		Me.Lbl7.TabIndex = CType(324, Short)
		Me.Lbl7.Text = "Πεδίο Περιγραφή                 Αρχή Μήκος Κείμενο"
		Me.Tper10.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper10.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper10, CType(0, Short))
		Me.Tper10.Location = New System.Drawing.Point(51, 25)
		Me.Tper10.Name = "Tper10"
		Me.Tper10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper10.Size = New System.Drawing.Size(197, 18)
		Me.Tper10.TabIndex = CType(326, Short)
		Me.Tper11.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper11.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper11, CType(1, Short))
		Me.Tper11.Location = New System.Drawing.Point(51, 46)
		Me.Tper11.Name = "Tper11"
		Me.Tper11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper11.Size = New System.Drawing.Size(197, 18)
		Me.Tper11.TabIndex = CType(328, Short)
		Me.Tper12.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper12.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper12, CType(2, Short))
		Me.Tper12.Location = New System.Drawing.Point(51, 67)
		Me.Tper12.Name = "Tper12"
		Me.Tper12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper12.Size = New System.Drawing.Size(197, 18)
		Me.Tper12.TabIndex = CType(330, Short)
		Me.Tper13.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper13.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper13, CType(3, Short))
		Me.Tper13.Location = New System.Drawing.Point(51, 88)
		Me.Tper13.Name = "Tper13"
		Me.Tper13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper13.Size = New System.Drawing.Size(197, 18)
		Me.Tper13.TabIndex = CType(332, Short)
		Me.Tper14.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper14.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper14, CType(4, Short))
		Me.Tper14.Location = New System.Drawing.Point(51, 109)
		Me.Tper14.Name = "Tper14"
		Me.Tper14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper14.Size = New System.Drawing.Size(197, 18)
		Me.Tper14.TabIndex = CType(311, Short)
		Me.Tper15.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper15.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper15, CType(5, Short))
		Me.Tper15.Location = New System.Drawing.Point(51, 130)
		Me.Tper15.Name = "Tper15"
		Me.Tper15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper15.Size = New System.Drawing.Size(197, 18)
		Me.Tper15.TabIndex = CType(335, Short)
		Me.Tper16.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper16.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper16, CType(6, Short))
		Me.Tper16.Location = New System.Drawing.Point(51, 151)
		Me.Tper16.Name = "Tper16"
		Me.Tper16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper16.Size = New System.Drawing.Size(197, 18)
		Me.Tper16.TabIndex = CType(309, Short)
		Me.Tper17.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper17.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper17, CType(7, Short))
		Me.Tper17.Location = New System.Drawing.Point(51, 172)
		Me.Tper17.Name = "Tper17"
		Me.Tper17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper17.Size = New System.Drawing.Size(197, 18)
		Me.Tper17.TabIndex = CType(338, Short)
		Me.Tper18.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper18.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper18, CType(8, Short))
		Me.Tper18.Location = New System.Drawing.Point(51, 193)
		Me.Tper18.Name = "Tper18"
		Me.Tper18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper18.Size = New System.Drawing.Size(197, 18)
		Me.Tper18.TabIndex = CType(340, Short)
		Me.Tper19.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper19.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper19, CType(9, Short))
		Me.Tper19.Location = New System.Drawing.Point(51, 214)
		Me.Tper19.Name = "Tper19"
		Me.Tper19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper19.Size = New System.Drawing.Size(197, 18)
		Me.Tper19.TabIndex = CType(342, Short)
		Me.Tper110.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper110.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper110.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper110, CType(10, Short))
		Me.Tper110.Location = New System.Drawing.Point(51, 235)
		Me.Tper110.Name = "Tper110"
		Me.Tper110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper110.Size = New System.Drawing.Size(197, 18)
		Me.Tper110.TabIndex = CType(432, Short)
		Me.Tper111.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper111.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper111.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper111, CType(11, Short))
		Me.Tper111.Location = New System.Drawing.Point(51, 256)
		Me.Tper111.Name = "Tper111"
		Me.Tper111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper111.Size = New System.Drawing.Size(197, 18)
		Me.Tper111.TabIndex = CType(434, Short)
		Me.Tper112.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper112.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper112.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper112, CType(12, Short))
		Me.Tper112.Location = New System.Drawing.Point(51, 277)
		Me.Tper112.Name = "Tper112"
		Me.Tper112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper112.Size = New System.Drawing.Size(197, 18)
		Me.Tper112.TabIndex = CType(436, Short)
		Me.Tper113.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper113.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper113.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper113, CType(13, Short))
		Me.Tper113.Location = New System.Drawing.Point(51, 298)
		Me.Tper113.Name = "Tper113"
		Me.Tper113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper113.Size = New System.Drawing.Size(197, 18)
		Me.Tper113.TabIndex = CType(438, Short)
		Me.Tper114.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Tper114.Cursor = System.Windows.Forms.Cursors.Default
		Me.Tper114.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Tper1.SetIndex(Tper114, CType(14, Short))
		Me.Tper114.Location = New System.Drawing.Point(51, 319)
		Me.Tper114.Name = "Tper114"
		Me.Tper114.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tper114.Size = New System.Drawing.Size(197, 18)
		Me.Tper114.TabIndex = CType(440, Short)
		Me.Tcod10.AcceptsReturn = True
		Me.Tcod10.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod10, CType(0, Short))
		Me.Tcod10.Location = New System.Drawing.Point(24, 25)
		Me.Tcod10.MaxLength = 2
		Me.Tcod10.Name = "Tcod10"
		Me.Tcod10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod10.Size = New System.Drawing.Size(20, 15)
		Me.Tcod10.TabIndex = CType(8, Short)
		Me.Tcod10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(3, 25)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = CType(325, Short)
		Me.Find1.TabStop = False
		Me.Tst10.AcceptsReturn = True
		Me.Tst10.BackColor = System.Drawing.SystemColors.Window
		Me.Tst10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst10, CType(0, Short))
		Me.Tst10.Location = New System.Drawing.Point(252, 25)
		Me.Tst10.MaxLength = 4
		Me.Tst10.Name = "Tst10"
		Me.Tst10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst10.Size = New System.Drawing.Size(40, 15)
		Me.Tst10.TabIndex = CType(9, Short)
		Me.Tst10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen10.AcceptsReturn = True
		Me.Tlen10.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen10, CType(0, Short))
		Me.Tlen10.Location = New System.Drawing.Point(309, 25)
		Me.Tlen10.MaxLength = 2
		Me.Tlen10.Name = "Tlen10"
		Me.Tlen10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen10.Size = New System.Drawing.Size(20, 15)
		Me.Tlen10.TabIndex = CType(10, Short)
		Me.Tlen10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim10.AcceptsReturn = True
		Me.Tkeim10.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim10, CType(0, Short))
		Me.Tkeim10.Location = New System.Drawing.Point(348, 25)
		Me.Tkeim10.MaxLength = 40
		Me.Tkeim10.Name = "Tkeim10"
		Me.Tkeim10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim10.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim10.TabIndex = CType(11, Short)
		Me.Tcod11.AcceptsReturn = True
		Me.Tcod11.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod11, CType(1, Short))
		Me.Tcod11.Location = New System.Drawing.Point(24, 46)
		Me.Tcod11.MaxLength = 2
		Me.Tcod11.Name = "Tcod11"
		Me.Tcod11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod11.Size = New System.Drawing.Size(20, 15)
		Me.Tcod11.TabIndex = CType(12, Short)
		Me.Tcod11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(3, 46)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = CType(327, Short)
		Me.Find2.TabStop = False
		Me.Tst11.AcceptsReturn = True
		Me.Tst11.BackColor = System.Drawing.SystemColors.Window
		Me.Tst11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst11, CType(1, Short))
		Me.Tst11.Location = New System.Drawing.Point(252, 46)
		Me.Tst11.MaxLength = 4
		Me.Tst11.Name = "Tst11"
		Me.Tst11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst11.Size = New System.Drawing.Size(40, 15)
		Me.Tst11.TabIndex = CType(13, Short)
		Me.Tst11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen11.AcceptsReturn = True
		Me.Tlen11.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen11, CType(1, Short))
		Me.Tlen11.Location = New System.Drawing.Point(309, 46)
		Me.Tlen11.MaxLength = 2
		Me.Tlen11.Name = "Tlen11"
		Me.Tlen11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen11.Size = New System.Drawing.Size(20, 15)
		Me.Tlen11.TabIndex = CType(14, Short)
		Me.Tlen11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim11.AcceptsReturn = True
		Me.Tkeim11.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim11, CType(1, Short))
		Me.Tkeim11.Location = New System.Drawing.Point(348, 46)
		Me.Tkeim11.MaxLength = 40
		Me.Tkeim11.Name = "Tkeim11"
		Me.Tkeim11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim11.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim11.TabIndex = CType(15, Short)
		Me.Tcod12.AcceptsReturn = True
		Me.Tcod12.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod12, CType(2, Short))
		Me.Tcod12.Location = New System.Drawing.Point(24, 67)
		Me.Tcod12.MaxLength = 2
		Me.Tcod12.Name = "Tcod12"
		Me.Tcod12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod12.Size = New System.Drawing.Size(20, 15)
		Me.Tcod12.TabIndex = CType(16, Short)
		Me.Tcod12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find3.BackColor = System.Drawing.SystemColors.Control
		Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find3, CType(3, Short))
		Me.Find3.Location = New System.Drawing.Point(3, 67)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = CType(329, Short)
		Me.Find3.TabStop = False
		Me.Tst12.AcceptsReturn = True
		Me.Tst12.BackColor = System.Drawing.SystemColors.Window
		Me.Tst12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst12, CType(2, Short))
		Me.Tst12.Location = New System.Drawing.Point(252, 67)
		Me.Tst12.MaxLength = 4
		Me.Tst12.Name = "Tst12"
		Me.Tst12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst12.Size = New System.Drawing.Size(40, 15)
		Me.Tst12.TabIndex = CType(17, Short)
		Me.Tst12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen12.AcceptsReturn = True
		Me.Tlen12.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen12, CType(2, Short))
		Me.Tlen12.Location = New System.Drawing.Point(309, 67)
		Me.Tlen12.MaxLength = 2
		Me.Tlen12.Name = "Tlen12"
		Me.Tlen12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen12.Size = New System.Drawing.Size(20, 15)
		Me.Tlen12.TabIndex = CType(18, Short)
		Me.Tlen12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim12.AcceptsReturn = True
		Me.Tkeim12.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim12, CType(2, Short))
		Me.Tkeim12.Location = New System.Drawing.Point(348, 67)
		Me.Tkeim12.MaxLength = 40
		Me.Tkeim12.Name = "Tkeim12"
		Me.Tkeim12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim12.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim12.TabIndex = CType(19, Short)
		Me.Tcod13.AcceptsReturn = True
		Me.Tcod13.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod13, CType(3, Short))
		Me.Tcod13.Location = New System.Drawing.Point(24, 88)
		Me.Tcod13.MaxLength = 2
		Me.Tcod13.Name = "Tcod13"
		Me.Tcod13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod13.Size = New System.Drawing.Size(20, 15)
		Me.Tcod13.TabIndex = CType(20, Short)
		Me.Tcod13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find4.BackColor = System.Drawing.SystemColors.Control
		Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find4, CType(4, Short))
		Me.Find4.Location = New System.Drawing.Point(3, 88)
		Me.Find4.Name = "Find4"
		Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find4.Size = New System.Drawing.Size(16, 16)
		Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find4.TabIndex = CType(331, Short)
		Me.Find4.TabStop = False
		Me.Tst13.AcceptsReturn = True
		Me.Tst13.BackColor = System.Drawing.SystemColors.Window
		Me.Tst13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst13, CType(3, Short))
		Me.Tst13.Location = New System.Drawing.Point(252, 88)
		Me.Tst13.MaxLength = 4
		Me.Tst13.Name = "Tst13"
		Me.Tst13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst13.Size = New System.Drawing.Size(40, 15)
		Me.Tst13.TabIndex = CType(21, Short)
		Me.Tst13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen13.AcceptsReturn = True
		Me.Tlen13.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen13, CType(3, Short))
		Me.Tlen13.Location = New System.Drawing.Point(309, 88)
		Me.Tlen13.MaxLength = 2
		Me.Tlen13.Name = "Tlen13"
		Me.Tlen13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen13.Size = New System.Drawing.Size(20, 15)
		Me.Tlen13.TabIndex = CType(22, Short)
		Me.Tlen13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim13.AcceptsReturn = True
		Me.Tkeim13.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim13, CType(3, Short))
		Me.Tkeim13.Location = New System.Drawing.Point(348, 88)
		Me.Tkeim13.MaxLength = 40
		Me.Tkeim13.Name = "Tkeim13"
		Me.Tkeim13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim13.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim13.TabIndex = CType(23, Short)
		Me.Tcod14.AcceptsReturn = True
		Me.Tcod14.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod14, CType(4, Short))
		Me.Tcod14.Location = New System.Drawing.Point(24, 109)
		Me.Tcod14.MaxLength = 2
		Me.Tcod14.Name = "Tcod14"
		Me.Tcod14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod14.Size = New System.Drawing.Size(20, 15)
		Me.Tcod14.TabIndex = CType(24, Short)
		Me.Tcod14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find5.BackColor = System.Drawing.SystemColors.Control
		Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find5, CType(5, Short))
		Me.Find5.Location = New System.Drawing.Point(3, 109)
		Me.Find5.Name = "Find5"
		Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find5.Size = New System.Drawing.Size(16, 16)
		Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find5.TabIndex = CType(333, Short)
		Me.Find5.TabStop = False
		Me.Tst14.AcceptsReturn = True
		Me.Tst14.BackColor = System.Drawing.SystemColors.Window
		Me.Tst14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst14, CType(4, Short))
		Me.Tst14.Location = New System.Drawing.Point(252, 109)
		Me.Tst14.MaxLength = 4
		Me.Tst14.Name = "Tst14"
		Me.Tst14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst14.Size = New System.Drawing.Size(40, 15)
		Me.Tst14.TabIndex = CType(25, Short)
		Me.Tst14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen14.AcceptsReturn = True
		Me.Tlen14.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen14, CType(4, Short))
		Me.Tlen14.Location = New System.Drawing.Point(309, 109)
		Me.Tlen14.MaxLength = 2
		Me.Tlen14.Name = "Tlen14"
		Me.Tlen14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen14.Size = New System.Drawing.Size(20, 15)
		Me.Tlen14.TabIndex = CType(26, Short)
		Me.Tlen14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim14.AcceptsReturn = True
		Me.Tkeim14.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim14, CType(4, Short))
		Me.Tkeim14.Location = New System.Drawing.Point(348, 109)
		Me.Tkeim14.MaxLength = 40
		Me.Tkeim14.Name = "Tkeim14"
		Me.Tkeim14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim14.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim14.TabIndex = CType(27, Short)
		Me.Tcod15.AcceptsReturn = True
		Me.Tcod15.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod15, CType(5, Short))
		Me.Tcod15.Location = New System.Drawing.Point(24, 130)
		Me.Tcod15.MaxLength = 2
		Me.Tcod15.Name = "Tcod15"
		Me.Tcod15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod15.Size = New System.Drawing.Size(20, 15)
		Me.Tcod15.TabIndex = CType(28, Short)
		Me.Tcod15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find6.BackColor = System.Drawing.SystemColors.Control
		Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find6, CType(6, Short))
		Me.Find6.Location = New System.Drawing.Point(3, 130)
		Me.Find6.Name = "Find6"
		Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find6.Size = New System.Drawing.Size(16, 16)
		Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find6.TabIndex = CType(334, Short)
		Me.Find6.TabStop = False
		Me.Tst15.AcceptsReturn = True
		Me.Tst15.BackColor = System.Drawing.SystemColors.Window
		Me.Tst15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst15, CType(5, Short))
		Me.Tst15.Location = New System.Drawing.Point(252, 130)
		Me.Tst15.MaxLength = 4
		Me.Tst15.Name = "Tst15"
		Me.Tst15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst15.Size = New System.Drawing.Size(40, 15)
		Me.Tst15.TabIndex = CType(29, Short)
		Me.Tst15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen15.AcceptsReturn = True
		Me.Tlen15.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen15, CType(5, Short))
		Me.Tlen15.Location = New System.Drawing.Point(309, 130)
		Me.Tlen15.MaxLength = 2
		Me.Tlen15.Name = "Tlen15"
		Me.Tlen15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen15.Size = New System.Drawing.Size(20, 15)
		Me.Tlen15.TabIndex = CType(30, Short)
		Me.Tlen15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim15.AcceptsReturn = True
		Me.Tkeim15.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim15, CType(5, Short))
		Me.Tkeim15.Location = New System.Drawing.Point(348, 130)
		Me.Tkeim15.MaxLength = 40
		Me.Tkeim15.Name = "Tkeim15"
		Me.Tkeim15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim15.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim15.TabIndex = CType(31, Short)
		Me.Tcod16.AcceptsReturn = True
		Me.Tcod16.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod16, CType(6, Short))
		Me.Tcod16.Location = New System.Drawing.Point(24, 151)
		Me.Tcod16.MaxLength = 2
		Me.Tcod16.Name = "Tcod16"
		Me.Tcod16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod16.Size = New System.Drawing.Size(20, 15)
		Me.Tcod16.TabIndex = CType(32, Short)
		Me.Tcod16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find7.BackColor = System.Drawing.SystemColors.Control
		Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find7, CType(7, Short))
		Me.Find7.Location = New System.Drawing.Point(3, 151)
		Me.Find7.Name = "Find7"
		Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find7.Size = New System.Drawing.Size(16, 16)
		Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find7.TabIndex = CType(336, Short)
		Me.Find7.TabStop = False
		Me.Tst16.AcceptsReturn = True
		Me.Tst16.BackColor = System.Drawing.SystemColors.Window
		Me.Tst16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst16, CType(6, Short))
		Me.Tst16.Location = New System.Drawing.Point(252, 151)
		Me.Tst16.MaxLength = 4
		Me.Tst16.Name = "Tst16"
		Me.Tst16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst16.Size = New System.Drawing.Size(40, 15)
		Me.Tst16.TabIndex = CType(33, Short)
		Me.Tst16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen16.AcceptsReturn = True
		Me.Tlen16.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen16, CType(6, Short))
		Me.Tlen16.Location = New System.Drawing.Point(309, 151)
		Me.Tlen16.MaxLength = 2
		Me.Tlen16.Name = "Tlen16"
		Me.Tlen16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen16.Size = New System.Drawing.Size(20, 15)
		Me.Tlen16.TabIndex = CType(34, Short)
		Me.Tlen16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim16.AcceptsReturn = True
		Me.Tkeim16.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim16, CType(6, Short))
		Me.Tkeim16.Location = New System.Drawing.Point(348, 151)
		Me.Tkeim16.MaxLength = 40
		Me.Tkeim16.Name = "Tkeim16"
		Me.Tkeim16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim16.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim16.TabIndex = CType(35, Short)
		Me.Tcod17.AcceptsReturn = True
		Me.Tcod17.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod17, CType(7, Short))
		Me.Tcod17.Location = New System.Drawing.Point(24, 172)
		Me.Tcod17.MaxLength = 2
		Me.Tcod17.Name = "Tcod17"
		Me.Tcod17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod17.Size = New System.Drawing.Size(20, 15)
		Me.Tcod17.TabIndex = CType(36, Short)
		Me.Tcod17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find8.BackColor = System.Drawing.SystemColors.Control
		Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find8, CType(8, Short))
		Me.Find8.Location = New System.Drawing.Point(3, 172)
		Me.Find8.Name = "Find8"
		Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find8.Size = New System.Drawing.Size(16, 16)
		Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find8.TabIndex = CType(337, Short)
		Me.Find8.TabStop = False
		Me.Tst17.AcceptsReturn = True
		Me.Tst17.BackColor = System.Drawing.SystemColors.Window
		Me.Tst17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst17, CType(7, Short))
		Me.Tst17.Location = New System.Drawing.Point(252, 172)
		Me.Tst17.MaxLength = 4
		Me.Tst17.Name = "Tst17"
		Me.Tst17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst17.Size = New System.Drawing.Size(40, 15)
		Me.Tst17.TabIndex = CType(37, Short)
		Me.Tst17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen17.AcceptsReturn = True
		Me.Tlen17.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen17, CType(7, Short))
		Me.Tlen17.Location = New System.Drawing.Point(309, 172)
		Me.Tlen17.MaxLength = 2
		Me.Tlen17.Name = "Tlen17"
		Me.Tlen17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen17.Size = New System.Drawing.Size(20, 15)
		Me.Tlen17.TabIndex = CType(38, Short)
		Me.Tlen17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim17.AcceptsReturn = True
		Me.Tkeim17.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim17, CType(7, Short))
		Me.Tkeim17.Location = New System.Drawing.Point(348, 172)
		Me.Tkeim17.MaxLength = 40
		Me.Tkeim17.Name = "Tkeim17"
		Me.Tkeim17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim17.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim17.TabIndex = CType(39, Short)
		Me.Tcod18.AcceptsReturn = True
		Me.Tcod18.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod18, CType(8, Short))
		Me.Tcod18.Location = New System.Drawing.Point(24, 193)
		Me.Tcod18.MaxLength = 2
		Me.Tcod18.Name = "Tcod18"
		Me.Tcod18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod18.Size = New System.Drawing.Size(20, 15)
		Me.Tcod18.TabIndex = CType(40, Short)
		Me.Tcod18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find9.BackColor = System.Drawing.SystemColors.Control
		Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find9, CType(9, Short))
		Me.Find9.Location = New System.Drawing.Point(3, 193)
		Me.Find9.Name = "Find9"
		Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find9.Size = New System.Drawing.Size(16, 16)
		Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find9.TabIndex = CType(339, Short)
		Me.Find9.TabStop = False
		Me.Tst18.AcceptsReturn = True
		Me.Tst18.BackColor = System.Drawing.SystemColors.Window
		Me.Tst18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst18, CType(8, Short))
		Me.Tst18.Location = New System.Drawing.Point(252, 193)
		Me.Tst18.MaxLength = 4
		Me.Tst18.Name = "Tst18"
		Me.Tst18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst18.Size = New System.Drawing.Size(40, 15)
		Me.Tst18.TabIndex = CType(41, Short)
		Me.Tst18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen18.AcceptsReturn = True
		Me.Tlen18.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen18, CType(8, Short))
		Me.Tlen18.Location = New System.Drawing.Point(309, 193)
		Me.Tlen18.MaxLength = 2
		Me.Tlen18.Name = "Tlen18"
		Me.Tlen18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen18.Size = New System.Drawing.Size(20, 15)
		Me.Tlen18.TabIndex = CType(42, Short)
		Me.Tlen18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim18.AcceptsReturn = True
		Me.Tkeim18.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim18, CType(8, Short))
		Me.Tkeim18.Location = New System.Drawing.Point(348, 193)
		Me.Tkeim18.MaxLength = 40
		Me.Tkeim18.Name = "Tkeim18"
		Me.Tkeim18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim18.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim18.TabIndex = CType(43, Short)
		Me.Tcod19.AcceptsReturn = True
		Me.Tcod19.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod19, CType(9, Short))
		Me.Tcod19.Location = New System.Drawing.Point(24, 214)
		Me.Tcod19.MaxLength = 2
		Me.Tcod19.Name = "Tcod19"
		Me.Tcod19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod19.Size = New System.Drawing.Size(20, 15)
		Me.Tcod19.TabIndex = CType(44, Short)
		Me.Tcod19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find10.BackColor = System.Drawing.SystemColors.Control
		Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find10, CType(10, Short))
		Me.Find10.Location = New System.Drawing.Point(3, 214)
		Me.Find10.Name = "Find10"
		Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find10.Size = New System.Drawing.Size(16, 16)
		Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find10.TabIndex = CType(341, Short)
		Me.Find10.TabStop = False
		Me.Tst19.AcceptsReturn = True
		Me.Tst19.BackColor = System.Drawing.SystemColors.Window
		Me.Tst19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst19, CType(9, Short))
		Me.Tst19.Location = New System.Drawing.Point(252, 214)
		Me.Tst19.MaxLength = 4
		Me.Tst19.Name = "Tst19"
		Me.Tst19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst19.Size = New System.Drawing.Size(40, 15)
		Me.Tst19.TabIndex = CType(45, Short)
		Me.Tst19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tlen19.AcceptsReturn = True
		Me.Tlen19.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen19, CType(9, Short))
		Me.Tlen19.Location = New System.Drawing.Point(309, 214)
		Me.Tlen19.MaxLength = 2
		Me.Tlen19.Name = "Tlen19"
		Me.Tlen19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen19.Size = New System.Drawing.Size(20, 15)
		Me.Tlen19.TabIndex = CType(46, Short)
		Me.Tlen19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim19.AcceptsReturn = True
		Me.Tkeim19.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim19, CType(9, Short))
		Me.Tkeim19.Location = New System.Drawing.Point(348, 214)
		Me.Tkeim19.MaxLength = 40
		Me.Tkeim19.Name = "Tkeim19"
		Me.Tkeim19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim19.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim19.TabIndex = CType(47, Short)
		Me.Tkeim110.AcceptsReturn = True
		Me.Tkeim110.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim110.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim110.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim110.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim110, CType(10, Short))
		Me.Tkeim110.Location = New System.Drawing.Point(348, 235)
		Me.Tkeim110.MaxLength = 40
		Me.Tkeim110.Name = "Tkeim110"
		Me.Tkeim110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim110.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim110.TabIndex = CType(51, Short)
		Me.Tlen110.AcceptsReturn = True
		Me.Tlen110.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen110.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen110.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen110.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen110, CType(10, Short))
		Me.Tlen110.Location = New System.Drawing.Point(309, 235)
		Me.Tlen110.MaxLength = 2
		Me.Tlen110.Name = "Tlen110"
		Me.Tlen110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen110.Size = New System.Drawing.Size(20, 15)
		Me.Tlen110.TabIndex = CType(50, Short)
		Me.Tlen110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst110.AcceptsReturn = True
		Me.Tst110.BackColor = System.Drawing.SystemColors.Window
		Me.Tst110.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst110.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst110.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst110, CType(10, Short))
		Me.Tst110.Location = New System.Drawing.Point(252, 235)
		Me.Tst110.MaxLength = 4
		Me.Tst110.Name = "Tst110"
		Me.Tst110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst110.Size = New System.Drawing.Size(40, 15)
		Me.Tst110.TabIndex = CType(49, Short)
		Me.Tst110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find11.BackColor = System.Drawing.SystemColors.Control
		Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find11, CType(11, Short))
		Me.Find11.Location = New System.Drawing.Point(3, 235)
		Me.Find11.Name = "Find11"
		Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find11.Size = New System.Drawing.Size(16, 16)
		Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find11.TabIndex = CType(431, Short)
		Me.Find11.TabStop = False
		Me.Tcod110.AcceptsReturn = True
		Me.Tcod110.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod110.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod110.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod110.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod110, CType(10, Short))
		Me.Tcod110.Location = New System.Drawing.Point(24, 235)
		Me.Tcod110.MaxLength = 2
		Me.Tcod110.Name = "Tcod110"
		Me.Tcod110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod110.Size = New System.Drawing.Size(20, 15)
		Me.Tcod110.TabIndex = CType(48, Short)
		Me.Tcod110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim111.AcceptsReturn = True
		Me.Tkeim111.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim111.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim111.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim111.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim111, CType(11, Short))
		Me.Tkeim111.Location = New System.Drawing.Point(348, 256)
		Me.Tkeim111.MaxLength = 40
		Me.Tkeim111.Name = "Tkeim111"
		Me.Tkeim111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim111.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim111.TabIndex = CType(55, Short)
		Me.Tlen111.AcceptsReturn = True
		Me.Tlen111.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen111.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen111.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen111.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen111, CType(11, Short))
		Me.Tlen111.Location = New System.Drawing.Point(309, 256)
		Me.Tlen111.MaxLength = 2
		Me.Tlen111.Name = "Tlen111"
		Me.Tlen111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen111.Size = New System.Drawing.Size(20, 15)
		Me.Tlen111.TabIndex = CType(54, Short)
		Me.Tlen111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst111.AcceptsReturn = True
		Me.Tst111.BackColor = System.Drawing.SystemColors.Window
		Me.Tst111.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst111.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst111.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst111, CType(11, Short))
		Me.Tst111.Location = New System.Drawing.Point(252, 256)
		Me.Tst111.MaxLength = 4
		Me.Tst111.Name = "Tst111"
		Me.Tst111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst111.Size = New System.Drawing.Size(40, 15)
		Me.Tst111.TabIndex = CType(53, Short)
		Me.Tst111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find12.BackColor = System.Drawing.SystemColors.Control
		Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find12, CType(12, Short))
		Me.Find12.Location = New System.Drawing.Point(3, 256)
		Me.Find12.Name = "Find12"
		Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find12.Size = New System.Drawing.Size(16, 16)
		Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find12.TabIndex = CType(433, Short)
		Me.Find12.TabStop = False
		Me.Tcod111.AcceptsReturn = True
		Me.Tcod111.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod111.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod111.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod111.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod111, CType(11, Short))
		Me.Tcod111.Location = New System.Drawing.Point(24, 256)
		Me.Tcod111.MaxLength = 2
		Me.Tcod111.Name = "Tcod111"
		Me.Tcod111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod111.Size = New System.Drawing.Size(20, 15)
		Me.Tcod111.TabIndex = CType(52, Short)
		Me.Tcod111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim112.AcceptsReturn = True
		Me.Tkeim112.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim112.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim112.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim112.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim112, CType(12, Short))
		Me.Tkeim112.Location = New System.Drawing.Point(348, 277)
		Me.Tkeim112.MaxLength = 40
		Me.Tkeim112.Name = "Tkeim112"
		Me.Tkeim112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim112.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim112.TabIndex = CType(59, Short)
		Me.Tlen112.AcceptsReturn = True
		Me.Tlen112.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen112.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen112.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen112.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen112, CType(12, Short))
		Me.Tlen112.Location = New System.Drawing.Point(309, 277)
		Me.Tlen112.MaxLength = 2
		Me.Tlen112.Name = "Tlen112"
		Me.Tlen112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen112.Size = New System.Drawing.Size(20, 15)
		Me.Tlen112.TabIndex = CType(58, Short)
		Me.Tlen112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst112.AcceptsReturn = True
		Me.Tst112.BackColor = System.Drawing.SystemColors.Window
		Me.Tst112.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst112.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst112.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst112, CType(12, Short))
		Me.Tst112.Location = New System.Drawing.Point(252, 277)
		Me.Tst112.MaxLength = 4
		Me.Tst112.Name = "Tst112"
		Me.Tst112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst112.Size = New System.Drawing.Size(40, 15)
		Me.Tst112.TabIndex = CType(57, Short)
		Me.Tst112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find13.BackColor = System.Drawing.SystemColors.Control
		Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find13, CType(13, Short))
		Me.Find13.Location = New System.Drawing.Point(3, 277)
		Me.Find13.Name = "Find13"
		Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find13.Size = New System.Drawing.Size(16, 16)
		Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find13.TabIndex = CType(435, Short)
		Me.Find13.TabStop = False
		Me.Tcod112.AcceptsReturn = True
		Me.Tcod112.BackColor = System.Drawing.SystemColors.Window
		Me.Tcod112.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tcod112.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tcod112.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tcod1.SetIndex(Tcod112, CType(12, Short))
		Me.Tcod112.Location = New System.Drawing.Point(24, 277)
		Me.Tcod112.MaxLength = 2
		Me.Tcod112.Name = "Tcod112"
		Me.Tcod112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tcod112.Size = New System.Drawing.Size(20, 15)
		Me.Tcod112.TabIndex = CType(56, Short)
		Me.Tcod112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tkeim113.AcceptsReturn = True
		Me.Tkeim113.BackColor = System.Drawing.SystemColors.Window
		Me.Tkeim113.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tkeim113.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tkeim113.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tkeim1.SetIndex(Tkeim113, CType(13, Short))
		Me.Tkeim113.Location = New System.Drawing.Point(348, 298)
		Me.Tkeim113.MaxLength = 40
		Me.Tkeim113.Name = "Tkeim113"
		Me.Tkeim113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tkeim113.Size = New System.Drawing.Size(327, 15)
		Me.Tkeim113.TabIndex = CType(63, Short)
		Me.Tlen113.AcceptsReturn = True
		Me.Tlen113.BackColor = System.Drawing.SystemColors.Window
		Me.Tlen113.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tlen113.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tlen113.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tlen1.SetIndex(Tlen113, CType(13, Short))
		Me.Tlen113.Location = New System.Drawing.Point(309, 298)
		Me.Tlen113.MaxLength = 2
		Me.Tlen113.Name = "Tlen113"
		Me.Tlen113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tlen113.Size = New System.Drawing.Size(20, 15)
		Me.Tlen113.TabIndex = CType(62, Short)
		Me.Tlen113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Tst113.AcceptsReturn = True
		Me.Tst113.BackColor = System.Drawing.SystemColors.Window
		Me.Tst113.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Tst113.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Tst113.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Tst1.SetIndex(Tst113, CType(13, Short))
		Me.Tst113.Location = New System.Drawing.Point(252, 298)
		Me.Tst113.MaxLength = 4
		Me.Tst113.Name = "Tst113"
		Me.Tst113.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Tst113.Size = New System.Drawing.Size(40, 15)
		Me.Tst113.TabIndex = CType(61, Short)
		Me.Tst113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find14.BackColor = System.Drawing.SystemColors.Control
		Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find14, CType(14, Short))
		Me.Find14.Location = New System.Drawing.Point(3, 298)
		Me.Find14.Name = "Find14"
		Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find14.Size = New System.Drawing.Size(16, 16)
		Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find14.TabIndex = CType(437, Short)
	End Sub
#End Region 
End Class
