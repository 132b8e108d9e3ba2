Partial Class KinDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.Ksposo28.Location = New System.Drawing.Point(734, 340)
        Me.Ksposo28.MaxLength = 10
        Me.Ksposo28.Name = "Ksposo28"
        Me.Ksposo28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksposo28.Size = New System.Drawing.Size(99, 15)
        Me.Ksposo28.TabIndex = 268
        Me.Ksposo28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ksposo29.AcceptsReturn = True
        Me.Ksposo29.BackColor = System.Drawing.SystemColors.Window
        Me.Ksposo29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ksposo29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ksposo29.Enabled = False
        Me.Ksposo29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksposo.SetIndex(Me.Ksposo29, CType(29, Short))
        Me.Ksposo29.Location = New System.Drawing.Point(734, 361)
        Me.Ksposo29.MaxLength = 10
        Me.Ksposo29.Name = "Ksposo29"
        Me.Ksposo29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksposo29.Size = New System.Drawing.Size(99, 15)
        Me.Ksposo29.TabIndex = 269
        Me.Ksposo29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TaktBut.BackColor = System.Drawing.SystemColors.Control
        Me.TaktBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.TaktBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TaktBut.Location = New System.Drawing.Point(3, 476)
        Me.TaktBut.Name = "TaktBut"
        Me.TaktBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TaktBut.Size = New System.Drawing.Size(82, 22)
        Me.TaktBut.TabIndex = 519
        Me.TaktBut.Text = "Τακτικών"
        Me.TaktBut.UseVisualStyleBackColor = False
        Me.AsthBut.BackColor = System.Drawing.SystemColors.Control
        Me.AsthBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AsthBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AsthBut.Location = New System.Drawing.Point(87, 476)
        Me.AsthBut.Name = "AsthBut"
        Me.AsthBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AsthBut.Size = New System.Drawing.Size(89, 22)
        Me.AsthBut.TabIndex = 520
        Me.AsthBut.Text = "Ασθενείας"
        Me.AsthBut.UseVisualStyleBackColor = False
        Me.Ksmon.AcceptsReturn = True
        Me.Ksmon.BackColor = System.Drawing.SystemColors.Window
        Me.Ksmon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ksmon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ksmon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksmon.Location = New System.Drawing.Point(253, 25)
        Me.Ksmon.MaxLength = 2
        Me.Ksmon.Name = "Ksmon"
        Me.Ksmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksmon.Size = New System.Drawing.Size(20, 15)
        Me.Ksmon.TabIndex = 239
        Me.Ksmon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ksetos.AcceptsReturn = True
        Me.Ksetos.BackColor = System.Drawing.SystemColors.Window
        Me.Ksetos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ksetos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ksetos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksetos.Location = New System.Drawing.Point(207, 25)
        Me.Ksetos.MaxLength = 4
        Me.Ksetos.Name = "Ksetos"
        Me.Ksetos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksetos.Size = New System.Drawing.Size(40, 15)
        Me.Ksetos.TabIndex = 238
        Me.Ksetos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IactSymb.BackColor = System.Drawing.SystemColors.Window
        Me.IactSymb.Cursor = System.Windows.Forms.Cursors.Default
        Me.IactSymb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IactSymb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IactSymb.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IactSymb.Location = New System.Drawing.Point(224, 383)
        Me.IactSymb.Name = "IactSymb"
        Me.IactSymb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IactSymb.Size = New System.Drawing.Size(53, 24)
        Me.IactSymb.TabIndex = 270
        Me.IsymbStart.AcceptsReturn = True
        Me.IsymbStart.BackColor = System.Drawing.SystemColors.Window
        Me.IsymbStart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IsymbStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IsymbStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IsymbStart.Location = New System.Drawing.Point(224, 409)
        Me.IsymbStart.MaxLength = 10
        Me.IsymbStart.Name = "IsymbStart"
        Me.IsymbStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IsymbStart.Size = New System.Drawing.Size(99, 15)
        Me.IsymbStart.TabIndex = 271
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(329, 409)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 527
        Me.Cal0.TabStop = False
        Me.Imk0.AcceptsReturn = True
        Me.Imk0.BackColor = System.Drawing.SystemColors.Window
        Me.Imk0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imk0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imk0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imk.SetIndex(Me.Imk0, CType(0, Short))
        Me.Imk0.Location = New System.Drawing.Point(224, 430)
        Me.Imk0.MaxLength = 3
        Me.Imk0.Name = "Imk0"
        Me.Imk0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imk0.Size = New System.Drawing.Size(27, 15)
        Me.Imk0.TabIndex = 272
        Me.Imk0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(187, 4)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 569
        Me.Find8.TabStop = False
        Me.Ksposo9.AcceptsReturn = True
        Me.Ksposo9.BackColor = System.Drawing.SystemColors.Window
        Me.Ksposo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ksposo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ksposo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksposo.SetIndex(Me.Ksposo9, CType(9, Short))
        Me.Ksposo9.Location = New System.Drawing.Point(315, 256)
        Me.Ksposo9.MaxLength = 10
        Me.Ksposo9.Name = "Ksposo9"
        Me.Ksposo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksposo9.Size = New System.Drawing.Size(99, 15)
        Me.Ksposo9.TabIndex = 249
        Me.Ksposo9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ksposo7.AcceptsReturn = True
        Me.Ksposo7.BackColor = System.Drawing.SystemColors.Window
        Me.Ksposo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ksposo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ksposo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksposo.SetIndex(Me.Ksposo7, CType(7, Short))
        Me.Ksposo7.Location = New System.Drawing.Point(315, 214)
        Me.Ksposo7.MaxLength = 10
        Me.Ksposo7.Name = "Ksposo7"
        Me.Ksposo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksposo7.Size = New System.Drawing.Size(99, 15)
        Me.Ksposo7.TabIndex = 247
        Me.Ksposo7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Imk1.AcceptsReturn = True
        Me.Imk1.BackColor = System.Drawing.SystemColors.Window
        Me.Imk1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imk1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imk1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imk.SetIndex(Me.Imk1, CType(1, Short))
        Me.Imk1.Location = New System.Drawing.Point(257, 430)
        Me.Imk1.MaxLength = 3
        Me.Imk1.Name = "Imk1"
        Me.Imk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imk1.Size = New System.Drawing.Size(27, 15)
        Me.Imk1.TabIndex = 273
        Me.Imk1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KinTabTabPage4.Controls.Add(Me.Lbl103)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl104)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl105)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl106)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl107)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl108)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl109)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl110)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl111)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl112)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl113)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl116)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl117)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl102)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl118)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl119)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl120)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl121)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl122)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl123)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl124)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl125)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl126)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl127)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl128)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl129)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl130)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl131)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl132)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl133)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl134)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl135)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl136)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl137)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl138)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl139)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl140)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl141)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl142)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl191)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl197)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl198)
        Me.KinTabTabPage4.Controls.Add(Me.Lbl199)
        Me.KinTabTabPage4.Controls.Add(Me.PrevApd)
        Me.KinTabTabPage4.Controls.Add(Me.NextApd)
        Me.KinTabTabPage4.Controls.Add(Me.ApdType0)
        Me.KinTabTabPage4.Controls.Add(Me.Akyriak0)
        Me.KinTabTabPage4.Controls.Add(Me.Adays0)
        Me.KinTabTabPage4.Controls.Add(Me.Ahmer0)
        Me.KinTabTabPage4.Controls.Add(Me.Apaket0)
        Me.KinTabTabPage4.Controls.Add(Me.Aepik0)
        Me.KinTabTabPage4.Controls.Add(Me.Aapod0)
        Me.KinTabTabPage4.Controls.Add(Me.AergazAx0)
        Me.KinTabTabPage4.Controls.Add(Me.AergodAx0)
        Me.KinTabTabPage4.Controls.Add(Me.Aeee0)
        Me.KinTabTabPage4.Controls.Add(Me.Amee0)
        Me.KinTabTabPage4.Controls.Add(Me.Aapo0)
        Me.KinTabTabPage4.Controls.Add(Me.Aeos0)
        Me.KinTabTabPage4.Controls.Add(Me.Aepik1)
        Me.KinTabTabPage4.Controls.Add(Me.Apaket1)
        Me.KinTabTabPage4.Controls.Add(Me.Ahmer1)
        Me.KinTabTabPage4.Controls.Add(Me.Adays1)
        Me.KinTabTabPage4.Controls.Add(Me.Akyriak1)
        Me.KinTabTabPage4.Controls.Add(Me.Aapod1)
        Me.KinTabTabPage4.Controls.Add(Me.AergazAx1)
        Me.KinTabTabPage4.Controls.Add(Me.AergodAx1)
        Me.KinTabTabPage4.Controls.Add(Me.Aeee1)
        Me.KinTabTabPage4.Controls.Add(Me.Amee1)
        Me.KinTabTabPage4.Controls.Add(Me.Aapo1)
        Me.KinTabTabPage4.Controls.Add(Me.Aeos1)
        Me.KinTabTabPage4.Controls.Add(Me.Aepik2)
        Me.KinTabTabPage4.Controls.Add(Me.Apaket2)
        Me.KinTabTabPage4.Controls.Add(Me.Ahmer2)
        Me.KinTabTabPage4.Controls.Add(Me.Adays2)
        Me.KinTabTabPage4.Controls.Add(Me.Aapod2)
        Me.KinTabTabPage4.Controls.Add(Me.AergazAx2)
        Me.KinTabTabPage4.Controls.Add(Me.AergodAx2)
        Me.KinTabTabPage4.Controls.Add(Me.Aeee2)
        Me.KinTabTabPage4.Controls.Add(Me.Amee2)
        Me.KinTabTabPage4.Controls.Add(Me.Aapo2)
        Me.KinTabTabPage4.Controls.Add(Me.Aeos2)
        Me.KinTabTabPage4.Controls.Add(Me.ApdType1)
        Me.KinTabTabPage4.Controls.Add(Me.ApdType2)
        Me.KinTabTabPage4.Controls.Add(Me.Akyriak2)
        Me.KinTabTabPage4.Controls.Add(Me.Cal21)
        Me.KinTabTabPage4.Controls.Add(Me.Cal22)
        Me.KinTabTabPage4.Controls.Add(Me.Cal23)
        Me.KinTabTabPage4.Controls.Add(Me.Cal24)
        Me.KinTabTabPage4.Controls.Add(Me.Cal25)
        Me.KinTabTabPage4.Controls.Add(Me.Cal26)
        Me.KinTabTabPage4.Controls.Add(Me.KlockApd)
        Me.KinTabTabPage4.Controls.Add(Me.Ksympl)
        Me.KinTabTabPage4.Controls.Add(Me.Apos0)
        Me.KinTabTabPage4.Controls.Add(Me.Apos1)
        Me.KinTabTabPage4.Controls.Add(Me.Apos2)
        Me.KinTabTabPage4.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage4.Name = "KinTabTabPage4"
        Me.KinTabTabPage4.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage4.TabIndex = 4
        Me.KinTabTabPage4.Text = "Εγγραφές ΑΠΔ"
        Me.Lbl103.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl103, CType(103, Short))
        Me.Lbl103.Location = New System.Drawing.Point(3, 4)
        Me.Lbl103.Name = "Lbl103"
        Me.Lbl103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl103.Size = New System.Drawing.Size(175, 18)
        Me.Lbl103.TabIndex = 571
        Me.Lbl103.Text = "Είδος Εγγραφής:"
        Me.Lbl104.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl104, CType(104, Short))
        Me.Lbl104.Location = New System.Drawing.Point(3, 48)
        Me.Lbl104.Name = "Lbl104"
        Me.Lbl104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl104.Size = New System.Drawing.Size(174, 18)
        Me.Lbl104.TabIndex = 572
        Me.Lbl104.Text = "Κυριακές:"
        Me.Lbl105.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl105.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl105, CType(105, Short))
        Me.Lbl105.Location = New System.Drawing.Point(3, 26)
        Me.Lbl105.Name = "Lbl105"
        Me.Lbl105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl105.Size = New System.Drawing.Size(175, 18)
        Me.Lbl105.TabIndex = 573
        Me.Lbl105.Text = "Ασφ. Ημέρες:"
        Me.Lbl106.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl106.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl106, CType(106, Short))
        Me.Lbl106.Location = New System.Drawing.Point(3, 69)
        Me.Lbl106.Name = "Lbl106"
        Me.Lbl106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl106.Size = New System.Drawing.Size(175, 18)
        Me.Lbl106.TabIndex = 574
        Me.Lbl106.Text = "Ημερομίσθιο:"
        Me.Lbl107.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl107.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl107, CType(107, Short))
        Me.Lbl107.Location = New System.Drawing.Point(3, 90)
        Me.Lbl107.Name = "Lbl107"
        Me.Lbl107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl107.Size = New System.Drawing.Size(175, 18)
        Me.Lbl107.TabIndex = 575
        Me.Lbl107.Text = "Πακέτο Κάλυψης:"
        Me.Lbl108.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl108.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl108, CType(108, Short))
        Me.Lbl108.Location = New System.Drawing.Point(3, 112)
        Me.Lbl108.Name = "Lbl108"
        Me.Lbl108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl108.Size = New System.Drawing.Size(175, 18)
        Me.Lbl108.TabIndex = 576
        Me.Lbl108.Text = "Επικουρικό Ταμείο:"
        Me.Lbl109.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl109.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl109, CType(109, Short))
        Me.Lbl109.Location = New System.Drawing.Point(3, 135)
        Me.Lbl109.Name = "Lbl109"
        Me.Lbl109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl109.Size = New System.Drawing.Size(176, 18)
        Me.Lbl109.TabIndex = 577
        Me.Lbl109.Text = "Αποδοχές:"
        Me.Lbl110.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl110.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl110, CType(110, Short))
        Me.Lbl110.Location = New System.Drawing.Point(3, 156)
        Me.Lbl110.Name = "Lbl110"
        Me.Lbl110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl110.Size = New System.Drawing.Size(175, 18)
        Me.Lbl110.TabIndex = 578
        Me.Lbl110.Text = "Εισφορές Εργαζ/νου:"
        Me.Lbl111.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl111.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl111, CType(111, Short))
        Me.Lbl111.Location = New System.Drawing.Point(3, 177)
        Me.Lbl111.Name = "Lbl111"
        Me.Lbl111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl111.Size = New System.Drawing.Size(175, 18)
        Me.Lbl111.TabIndex = 579
        Me.Lbl111.Text = "Εισφορές Εργοδότη:"
        Me.Lbl112.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl112.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl112, CType(112, Short))
        Me.Lbl112.Location = New System.Drawing.Point(3, 198)
        Me.Lbl112.Name = "Lbl112"
        Me.Lbl112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl112.Size = New System.Drawing.Size(175, 18)
        Me.Lbl112.TabIndex = 580
        Me.Lbl112.Text = "Επιδ.Εργατ.Εισφοράς:"
        Me.Lbl113.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl113, CType(113, Short))
        Me.Lbl113.Location = New System.Drawing.Point(1, 240)
        Me.Lbl113.Name = "Lbl113"
        Me.Lbl113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl113.Size = New System.Drawing.Size(176, 18)
        Me.Lbl113.TabIndex = 581
        Me.Lbl113.Text = "Μείωση Εργοδ.Εισφ.:"
        Me.Lbl116.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl116.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl116, CType(116, Short))
        Me.Lbl116.Location = New System.Drawing.Point(3, 261)
        Me.Lbl116.Name = "Lbl116"
        Me.Lbl116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl116.Size = New System.Drawing.Size(175, 18)
        Me.Lbl116.TabIndex = 586
        Me.Lbl116.Text = "Από Ημ/νία Απασχ/ης:"
        Me.Lbl117.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl117.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl117, CType(117, Short))
        Me.Lbl117.Location = New System.Drawing.Point(3, 282)
        Me.Lbl117.Name = "Lbl117"
        Me.Lbl117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl117.Size = New System.Drawing.Size(175, 18)
        Me.Lbl117.TabIndex = 587
        Me.Lbl117.Text = "Έως Ημ/νία Απασχ/ης:"
        Me.Lbl102.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl102.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl102, CType(102, Short))
        Me.Lbl102.Location = New System.Drawing.Point(320, 282)
        Me.Lbl102.Name = "Lbl102"
        Me.Lbl102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl102.Size = New System.Drawing.Size(179, 18)
        Me.Lbl102.TabIndex = 634
        Me.Lbl102.Text = "Έως Ημ/νία Απασχ/ης:"
        Me.Lbl118.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl118.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl118.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl118, CType(118, Short))
        Me.Lbl118.Location = New System.Drawing.Point(320, 261)
        Me.Lbl118.Name = "Lbl118"
        Me.Lbl118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl118.Size = New System.Drawing.Size(179, 18)
        Me.Lbl118.TabIndex = 635
        Me.Lbl118.Text = "Από Ημ/νία Απασχ/ης:"
        Me.Lbl119.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl119.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl119, CType(119, Short))
        Me.Lbl119.Location = New System.Drawing.Point(321, 240)
        Me.Lbl119.Name = "Lbl119"
        Me.Lbl119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl119.Size = New System.Drawing.Size(178, 18)
        Me.Lbl119.TabIndex = 636
        Me.Lbl119.Text = "Μείωση Εργοδ.Εισφ.:"
        Me.Lbl120.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl120.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl120.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl120, CType(120, Short))
        Me.Lbl120.Location = New System.Drawing.Point(319, 198)
        Me.Lbl120.Name = "Lbl120"
        Me.Lbl120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl120.Size = New System.Drawing.Size(179, 18)
        Me.Lbl120.TabIndex = 637
        Me.Lbl120.Text = "Επιδ.Εργατ.Εισφοράς:"
        Me.Lbl121.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl121.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl121, CType(121, Short))
        Me.Lbl121.Location = New System.Drawing.Point(320, 177)
        Me.Lbl121.Name = "Lbl121"
        Me.Lbl121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl121.Size = New System.Drawing.Size(178, 18)
        Me.Lbl121.TabIndex = 638
        Me.Lbl121.Text = "Εισφορές Εργοδότη:"
        Me.Lbl122.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl122.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl122, CType(122, Short))
        Me.Lbl122.Location = New System.Drawing.Point(320, 156)
        Me.Lbl122.Name = "Lbl122"
        Me.Lbl122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl122.Size = New System.Drawing.Size(178, 18)
        Me.Lbl122.TabIndex = 639
        Me.Lbl122.Text = "Εισφορές Εργαζ/νου:"
        Me.Lbl123.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl123.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl123, CType(123, Short))
        Me.Lbl123.Location = New System.Drawing.Point(319, 135)
        Me.Lbl123.Name = "Lbl123"
        Me.Lbl123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl123.Size = New System.Drawing.Size(179, 18)
        Me.Lbl123.TabIndex = 640
        Me.Lbl123.Text = "Αποδοχές:"
        Me.Lbl124.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl124.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl124, CType(124, Short))
        Me.Lbl124.Location = New System.Drawing.Point(319, 113)
        Me.Lbl124.Name = "Lbl124"
        Me.Lbl124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl124.Size = New System.Drawing.Size(178, 18)
        Me.Lbl124.TabIndex = 641
        Me.Lbl124.Text = "Επικουρικό Ταμείο:"
        Me.Lbl125.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl125.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl125, CType(125, Short))
        Me.Lbl125.Location = New System.Drawing.Point(318, 90)
        Me.Lbl125.Name = "Lbl125"
        Me.Lbl125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl125.Size = New System.Drawing.Size(179, 18)
        Me.Lbl125.TabIndex = 642
        Me.Lbl125.Text = "Πακέτο Κάλυψης:"
        Me.Lbl126.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl126.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl126, CType(126, Short))
        Me.Lbl126.Location = New System.Drawing.Point(319, 69)
        Me.Lbl126.Name = "Lbl126"
        Me.Lbl126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl126.Size = New System.Drawing.Size(178, 18)
        Me.Lbl126.TabIndex = 643
        Me.Lbl126.Text = "Ημερομίσθιο:"
        Me.Lbl127.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl127.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl127, CType(127, Short))
        Me.Lbl127.Location = New System.Drawing.Point(319, 26)
        Me.Lbl127.Name = "Lbl127"
        Me.Lbl127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl127.Size = New System.Drawing.Size(178, 18)
        Me.Lbl127.TabIndex = 644
        Me.Lbl127.Text = "Ασφ. Ημέρες:"
        Me.Lbl128.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl128.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl128, CType(128, Short))
        Me.Lbl128.Location = New System.Drawing.Point(319, 48)
        Me.Lbl128.Name = "Lbl128"
        Me.Lbl128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl128.Size = New System.Drawing.Size(178, 18)
        Me.Lbl128.TabIndex = 645
        Me.Lbl128.Text = "Κυριακές:"
        Me.Lbl129.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl129.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl129.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl129, CType(129, Short))
        Me.Lbl129.Location = New System.Drawing.Point(320, 4)
        Me.Lbl129.Name = "Lbl129"
        Me.Lbl129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl129.Size = New System.Drawing.Size(178, 18)
        Me.Lbl129.TabIndex = 646
        Me.Lbl129.Text = "Είδος Εγγραφής:"
        Me.Lbl130.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl130.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl130.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl130, CType(130, Short))
        Me.Lbl130.Location = New System.Drawing.Point(639, 282)
        Me.Lbl130.Name = "Lbl130"
        Me.Lbl130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl130.Size = New System.Drawing.Size(176, 18)
        Me.Lbl130.TabIndex = 647
        Me.Lbl130.Text = "Έως Ημ/νία Απασχ/ης:"
        Me.Lbl131.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl131.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl131, CType(131, Short))
        Me.Lbl131.Location = New System.Drawing.Point(639, 261)
        Me.Lbl131.Name = "Lbl131"
        Me.Lbl131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl131.Size = New System.Drawing.Size(176, 18)
        Me.Lbl131.TabIndex = 648
        Me.Lbl131.Text = "Από Ημ/νία Απασχ/ης:"
        Me.Lbl132.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl132.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl132, CType(132, Short))
        Me.Lbl132.Location = New System.Drawing.Point(639, 240)
        Me.Lbl132.Name = "Lbl132"
        Me.Lbl132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl132.Size = New System.Drawing.Size(176, 18)
        Me.Lbl132.TabIndex = 649
        Me.Lbl132.Text = "Μείωση Εργοδ.Εισφ.:"
        Me.Lbl133.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl133.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl133.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl133, CType(133, Short))
        Me.Lbl133.Location = New System.Drawing.Point(639, 198)
        Me.Lbl133.Name = "Lbl133"
        Me.Lbl133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl133.Size = New System.Drawing.Size(176, 18)
        Me.Lbl133.TabIndex = 650
        Me.Lbl133.Text = "Επιδ.Εργατ.Εισφοράς:"
        Me.Lbl134.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl134.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl134.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl134, CType(134, Short))
        Me.Lbl134.Location = New System.Drawing.Point(639, 177)
        Me.Lbl134.Name = "Lbl134"
        Me.Lbl134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl134.Size = New System.Drawing.Size(176, 18)
        Me.Lbl134.TabIndex = 651
        Me.Lbl134.Text = "Εισφορές Εργοδότη:"
        Me.Lbl135.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl135.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl135.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl135, CType(135, Short))
        Me.Lbl135.Location = New System.Drawing.Point(639, 156)
        Me.Lbl135.Name = "Lbl135"
        Me.Lbl135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl135.Size = New System.Drawing.Size(176, 18)
        Me.Lbl135.TabIndex = 652
        Me.Lbl135.Text = "Εισφορές Εργαζ/νου:"
        Me.Lbl136.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl136.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl136.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl136, CType(136, Short))
        Me.Lbl136.Location = New System.Drawing.Point(639, 135)
        Me.Lbl136.Name = "Lbl136"
        Me.Lbl136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl136.Size = New System.Drawing.Size(176, 18)
        Me.Lbl136.TabIndex = 653
        Me.Lbl136.Text = "Αποδοχές:"
        Me.Lbl137.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl137.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl137.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl137, CType(137, Short))
        Me.Lbl137.Location = New System.Drawing.Point(639, 112)
        Me.Lbl137.Name = "Lbl137"
        Me.Lbl137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl137.Size = New System.Drawing.Size(176, 18)
        Me.Lbl137.TabIndex = 654
        Me.Lbl137.Text = "Επικουρικό Ταμείο:"
        Me.Lbl138.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl138.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl138.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl138, CType(138, Short))
        Me.Lbl138.Location = New System.Drawing.Point(639, 90)
        Me.Lbl138.Name = "Lbl138"
        Me.Lbl138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl138.Size = New System.Drawing.Size(176, 18)
        Me.Lbl138.TabIndex = 655
        Me.Lbl138.Text = "Πακέτο Κάλυψης:"
        Me.Lbl139.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl139.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl139.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl139, CType(139, Short))
        Me.Lbl139.Location = New System.Drawing.Point(639, 69)
        Me.Lbl139.Name = "Lbl139"
        Me.Lbl139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl139.Size = New System.Drawing.Size(176, 18)
        Me.Lbl139.TabIndex = 656
        Me.Lbl139.Text = "Ημερομίσθιο:"
        Me.Lbl140.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl140.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl140.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl140, CType(140, Short))
        Me.Lbl140.Location = New System.Drawing.Point(639, 26)
        Me.Lbl140.Name = "Lbl140"
        Me.Lbl140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl140.Size = New System.Drawing.Size(176, 18)
        Me.Lbl140.TabIndex = 657
        Me.Lbl140.Text = "Ασφ. Ημέρες:"
        Me.Lbl141.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl141.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl141.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl141, CType(141, Short))
        Me.Lbl141.Location = New System.Drawing.Point(639, 48)
        Me.Lbl141.Name = "Lbl141"
        Me.Lbl141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl141.Size = New System.Drawing.Size(176, 18)
        Me.Lbl141.TabIndex = 658
        Me.Lbl141.Text = "Κυριακές:"
        Me.Lbl142.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl142.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl142.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl142, CType(142, Short))
        Me.Lbl142.Location = New System.Drawing.Point(639, 4)
        Me.Lbl142.Name = "Lbl142"
        Me.Lbl142.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl142.Size = New System.Drawing.Size(176, 18)
        Me.Lbl142.TabIndex = 659
        Me.Lbl142.Text = "Είδος Εγγραφής:"
        Me.Lbl191.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl191.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl191.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl191, CType(191, Short))
        Me.Lbl191.Location = New System.Drawing.Point(3, 450)
        Me.Lbl191.Name = "Lbl191"
        Me.Lbl191.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl191.Size = New System.Drawing.Size(165, 18)
        Me.Lbl191.TabIndex = 826
        Me.Lbl191.Text = "Κλειδωμένη Α.Π.Δ.:"
        Me.Lbl197.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl197.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl197.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl197, CType(197, Short))
        Me.Lbl197.Location = New System.Drawing.Point(3, 219)
        Me.Lbl197.Name = "Lbl197"
        Me.Lbl197.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl197.Size = New System.Drawing.Size(175, 18)
        Me.Lbl197.TabIndex = 839
        Me.Lbl197.Text = "% Επιδ.Εργοδ.Εισφ.:"
        Me.Lbl198.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl198.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl198.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl198, CType(198, Short))
        Me.Lbl198.Location = New System.Drawing.Point(320, 219)
        Me.Lbl198.Name = "Lbl198"
        Me.Lbl198.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl198.Size = New System.Drawing.Size(178, 18)
        Me.Lbl198.TabIndex = 840
        Me.Lbl198.Text = "% Επιδ.Εργοδ.Εισφ.:"
        Me.Lbl199.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl199.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl199.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl199, CType(199, Short))
        Me.Lbl199.Location = New System.Drawing.Point(639, 219)
        Me.Lbl199.Name = "Lbl199"
        Me.Lbl199.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl199.Size = New System.Drawing.Size(176, 18)
        Me.Lbl199.TabIndex = 841
        Me.Lbl199.Text = "% Επιδ.Εργοδ.Εισφ.:"
        Me.PrevApd.BackColor = System.Drawing.SystemColors.Control
        Me.PrevApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevApd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevApd.Location = New System.Drawing.Point(3, 474)
        Me.PrevApd.Name = "PrevApd"
        Me.PrevApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevApd.Size = New System.Drawing.Size(82, 22)
        Me.PrevApd.TabIndex = 567
        Me.PrevApd.Text = "Προηγ/νη"
        Me.PrevApd.UseVisualStyleBackColor = False
        Me.NextApd.BackColor = System.Drawing.SystemColors.Control
        Me.NextApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextApd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextApd.Location = New System.Drawing.Point(87, 474)
        Me.NextApd.Name = "NextApd"
        Me.NextApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextApd.Size = New System.Drawing.Size(82, 22)
        Me.NextApd.TabIndex = 568
        Me.NextApd.Text = "Επόμενη"
        Me.NextApd.UseVisualStyleBackColor = False
        Me.ApdType0.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType0, CType(0, Short))
        Me.ApdType0.Items.AddRange(New Object() {"Τακτικές", "Δωρο Πάσχα", "Δώρο Χρισ/νων", "Επιδ.Αδείας", "Ισολ/σμου", "Άδεια Ληφθ.", "Ασθένεια", "Αναδρομικά", "Πριμ", "Υπερωρίες", "Τεκμαρτά", "Λοιπές", "Εφάπαξ", "Φασόν", "          "})
        Me.ApdType0.Location = New System.Drawing.Point(184, 1)
        Me.ApdType0.Name = "ApdType0"
        Me.ApdType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType0.Size = New System.Drawing.Size(124, 24)
        Me.ApdType0.TabIndex = 274
        Me.Akyriak0.AcceptsReturn = True
        Me.Akyriak0.BackColor = System.Drawing.SystemColors.Window
        Me.Akyriak0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Akyriak0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Akyriak0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Akyriak.SetIndex(Me.Akyriak0, CType(0, Short))
        Me.Akyriak0.Location = New System.Drawing.Point(184, 48)
        Me.Akyriak0.MaxLength = 2
        Me.Akyriak0.Name = "Akyriak0"
        Me.Akyriak0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Akyriak0.Size = New System.Drawing.Size(20, 15)
        Me.Akyriak0.TabIndex = 276
        Me.Akyriak0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Adays0.AcceptsReturn = True
        Me.Adays0.BackColor = System.Drawing.SystemColors.Window
        Me.Adays0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays0, CType(0, Short))
        Me.Adays0.Location = New System.Drawing.Point(184, 26)
        Me.Adays0.MaxLength = 2
        Me.Adays0.Name = "Adays0"
        Me.Adays0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays0.Size = New System.Drawing.Size(20, 15)
        Me.Adays0.TabIndex = 275
        Me.Adays0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ahmer0.AcceptsReturn = True
        Me.Ahmer0.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer0, CType(0, Short))
        Me.Ahmer0.Location = New System.Drawing.Point(184, 69)
        Me.Ahmer0.MaxLength = 10
        Me.Ahmer0.Name = "Ahmer0"
        Me.Ahmer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer0.Size = New System.Drawing.Size(99, 15)
        Me.Ahmer0.TabIndex = 277
        Me.Ahmer0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Apaket0.AcceptsReturn = True
        Me.Apaket0.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket0, CType(0, Short))
        Me.Apaket0.Location = New System.Drawing.Point(184, 90)
        Me.Apaket0.MaxLength = 6
        Me.Apaket0.Name = "Apaket0"
        Me.Apaket0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket0.Size = New System.Drawing.Size(60, 15)
        Me.Apaket0.TabIndex = 278
        Me.Aepik0.BackColor = System.Drawing.SystemColors.Window
        Me.Aepik0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Aepik0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Aepik0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aepik.SetIndex(Me.Aepik0, CType(0, Short))
        Me.Aepik0.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Aepik0.Location = New System.Drawing.Point(184, 109)
        Me.Aepik0.Name = "Aepik0"
        Me.Aepik0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aepik0.Size = New System.Drawing.Size(53, 24)
        Me.Aepik0.TabIndex = 279
        Me.Aapod0.AcceptsReturn = True
        Me.Aapod0.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod0, CType(0, Short))
        Me.Aapod0.Location = New System.Drawing.Point(184, 135)
        Me.Aapod0.MaxLength = 10
        Me.Aapod0.Name = "Aapod0"
        Me.Aapod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod0.Size = New System.Drawing.Size(99, 15)
        Me.Aapod0.TabIndex = 280
        Me.Aapod0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergazAx0.AcceptsReturn = True
        Me.AergazAx0.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx0, CType(0, Short))
        Me.AergazAx0.Location = New System.Drawing.Point(184, 156)
        Me.AergazAx0.MaxLength = 10
        Me.AergazAx0.Name = "AergazAx0"
        Me.AergazAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx0.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx0.TabIndex = 281
        Me.AergazAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergodAx0.AcceptsReturn = True
        Me.AergodAx0.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx0, CType(0, Short))
        Me.AergodAx0.Location = New System.Drawing.Point(184, 177)
        Me.AergodAx0.MaxLength = 10
        Me.AergodAx0.Name = "AergodAx0"
        Me.AergodAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx0.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx0.TabIndex = 282
        Me.AergodAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aeee0.AcceptsReturn = True
        Me.Aeee0.BackColor = System.Drawing.SystemColors.Window
        Me.Aeee0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeee0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeee0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeee.SetIndex(Me.Aeee0, CType(0, Short))
        Me.Aeee0.Location = New System.Drawing.Point(184, 198)
        Me.Aeee0.MaxLength = 10
        Me.Aeee0.Name = "Aeee0"
        Me.Aeee0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeee0.Size = New System.Drawing.Size(99, 15)
        Me.Aeee0.TabIndex = 283
        Me.Aeee0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Amee0.AcceptsReturn = True
        Me.Amee0.BackColor = System.Drawing.SystemColors.Window
        Me.Amee0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Amee0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Amee0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Amee.SetIndex(Me.Amee0, CType(0, Short))
        Me.Amee0.Location = New System.Drawing.Point(184, 240)
        Me.Amee0.MaxLength = 10
        Me.Amee0.Name = "Amee0"
        Me.Amee0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Amee0.Size = New System.Drawing.Size(99, 15)
        Me.Amee0.TabIndex = 285
        Me.Amee0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aapo0.AcceptsReturn = True
        Me.Aapo0.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo0, CType(0, Short))
        Me.Aapo0.Location = New System.Drawing.Point(184, 262)
        Me.Aapo0.MaxLength = 10
        Me.Aapo0.Name = "Aapo0"
        Me.Aapo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo0.Size = New System.Drawing.Size(99, 15)
        Me.Aapo0.TabIndex = 286
        Me.Aeos0.AcceptsReturn = True
        Me.Aeos0.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos0, CType(0, Short))
        Me.Aeos0.Location = New System.Drawing.Point(184, 282)
        Me.Aeos0.MaxLength = 10
        Me.Aeos0.Name = "Aeos0"
        Me.Aeos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos0.Size = New System.Drawing.Size(99, 15)
        Me.Aeos0.TabIndex = 287
        Me.Aepik1.BackColor = System.Drawing.SystemColors.Window
        Me.Aepik1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Aepik1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Aepik1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aepik.SetIndex(Me.Aepik1, CType(1, Short))
        Me.Aepik1.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Aepik1.Location = New System.Drawing.Point(504, 109)
        Me.Aepik1.Name = "Aepik1"
        Me.Aepik1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aepik1.Size = New System.Drawing.Size(53, 24)
        Me.Aepik1.TabIndex = 293
        Me.Apaket1.AcceptsReturn = True
        Me.Apaket1.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket1, CType(1, Short))
        Me.Apaket1.Location = New System.Drawing.Point(504, 90)
        Me.Apaket1.MaxLength = 6
        Me.Apaket1.Name = "Apaket1"
        Me.Apaket1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket1.Size = New System.Drawing.Size(60, 15)
        Me.Apaket1.TabIndex = 292
        Me.Ahmer1.AcceptsReturn = True
        Me.Ahmer1.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer1, CType(1, Short))
        Me.Ahmer1.Location = New System.Drawing.Point(504, 69)
        Me.Ahmer1.MaxLength = 10
        Me.Ahmer1.Name = "Ahmer1"
        Me.Ahmer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer1.Size = New System.Drawing.Size(99, 15)
        Me.Ahmer1.TabIndex = 291
        Me.Ahmer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Adays1.AcceptsReturn = True
        Me.Adays1.BackColor = System.Drawing.SystemColors.Window
        Me.Adays1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays1, CType(1, Short))
        Me.Adays1.Location = New System.Drawing.Point(504, 26)
        Me.Adays1.MaxLength = 2
        Me.Adays1.Name = "Adays1"
        Me.Adays1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays1.Size = New System.Drawing.Size(19, 15)
        Me.Adays1.TabIndex = 289
        Me.Adays1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Akyriak1.AcceptsReturn = True
        Me.Akyriak1.BackColor = System.Drawing.SystemColors.Window
        Me.Akyriak1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Akyriak1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Akyriak1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Akyriak.SetIndex(Me.Akyriak1, CType(1, Short))
        Me.Akyriak1.Location = New System.Drawing.Point(504, 48)
        Me.Akyriak1.MaxLength = 2
        Me.Akyriak1.Name = "Akyriak1"
        Me.Akyriak1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Akyriak1.Size = New System.Drawing.Size(20, 15)
        Me.Akyriak1.TabIndex = 290
        Me.Akyriak1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aapod1.AcceptsReturn = True
        Me.Aapod1.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod1, CType(1, Short))
        Me.Aapod1.Location = New System.Drawing.Point(505, 135)
        Me.Aapod1.MaxLength = 10
        Me.Aapod1.Name = "Aapod1"
        Me.Aapod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod1.Size = New System.Drawing.Size(99, 15)
        Me.Aapod1.TabIndex = 294
        Me.Aapod1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergazAx1.AcceptsReturn = True
        Me.AergazAx1.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx1, CType(1, Short))
        Me.AergazAx1.Location = New System.Drawing.Point(505, 156)
        Me.AergazAx1.MaxLength = 10
        Me.AergazAx1.Name = "AergazAx1"
        Me.AergazAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx1.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx1.TabIndex = 295
        Me.AergazAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergodAx1.AcceptsReturn = True
        Me.AergodAx1.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx1, CType(1, Short))
        Me.AergodAx1.Location = New System.Drawing.Point(505, 177)
        Me.AergodAx1.MaxLength = 10
        Me.AergodAx1.Name = "AergodAx1"
        Me.AergodAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx1.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx1.TabIndex = 296
        Me.AergodAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aeee1.AcceptsReturn = True
        Me.Aeee1.BackColor = System.Drawing.SystemColors.Window
        Me.Aeee1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeee1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeee1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeee.SetIndex(Me.Aeee1, CType(1, Short))
        Me.Aeee1.Location = New System.Drawing.Point(505, 198)
        Me.Aeee1.MaxLength = 10
        Me.Aeee1.Name = "Aeee1"
        Me.Aeee1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeee1.Size = New System.Drawing.Size(99, 15)
        Me.Aeee1.TabIndex = 297
        Me.Aeee1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Amee1.AcceptsReturn = True
        Me.Amee1.BackColor = System.Drawing.SystemColors.Window
        Me.Amee1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Amee1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Amee1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Amee.SetIndex(Me.Amee1, CType(1, Short))
        Me.Amee1.Location = New System.Drawing.Point(504, 240)
        Me.Amee1.MaxLength = 10
        Me.Amee1.Name = "Amee1"
        Me.Amee1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Amee1.Size = New System.Drawing.Size(99, 15)
        Me.Amee1.TabIndex = 299
        Me.Amee1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aapo1.AcceptsReturn = True
        Me.Aapo1.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo1, CType(1, Short))
        Me.Aapo1.Location = New System.Drawing.Point(505, 262)
        Me.Aapo1.MaxLength = 10
        Me.Aapo1.Name = "Aapo1"
        Me.Aapo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo1.Size = New System.Drawing.Size(99, 15)

    End Sub
#End Region
End Class
