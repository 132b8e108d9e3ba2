Partial Class KinDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.Aapo1.TabIndex = 300
        Me.Aeos1.AcceptsReturn = True
        Me.Aeos1.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos1, CType(1, Short))
        Me.Aeos1.Location = New System.Drawing.Point(505, 282)
        Me.Aeos1.MaxLength = 10
        Me.Aeos1.Name = "Aeos1"
        Me.Aeos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos1.Size = New System.Drawing.Size(99, 15)
        Me.Aeos1.TabIndex = 301
        Me.Aepik2.BackColor = System.Drawing.SystemColors.Window
        Me.Aepik2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Aepik2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Aepik2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aepik.SetIndex(Me.Aepik2, CType(2, Short))
        Me.Aepik2.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Aepik2.Location = New System.Drawing.Point(821, 108)
        Me.Aepik2.Name = "Aepik2"
        Me.Aepik2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aepik2.Size = New System.Drawing.Size(53, 24)
        Me.Aepik2.TabIndex = 307
        Me.Apaket2.AcceptsReturn = True
        Me.Apaket2.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket2, CType(2, Short))
        Me.Apaket2.Location = New System.Drawing.Point(821, 90)
        Me.Apaket2.MaxLength = 6
        Me.Apaket2.Name = "Apaket2"
        Me.Apaket2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket2.Size = New System.Drawing.Size(60, 15)
        Me.Apaket2.TabIndex = 36
        Me.Ahmer2.AcceptsReturn = True
        Me.Ahmer2.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer2, CType(2, Short))
        Me.Ahmer2.Location = New System.Drawing.Point(821, 69)
        Me.Ahmer2.MaxLength = 10
        Me.Ahmer2.Name = "Ahmer2"
        Me.Ahmer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer2.Size = New System.Drawing.Size(99, 15)
        Me.Ahmer2.TabIndex = 305
        Me.Ahmer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Adays2.AcceptsReturn = True
        Me.Adays2.BackColor = System.Drawing.SystemColors.Window
        Me.Adays2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays2, CType(2, Short))
        Me.Adays2.Location = New System.Drawing.Point(821, 26)
        Me.Adays2.MaxLength = 2
        Me.Adays2.Name = "Adays2"
        Me.Adays2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays2.Size = New System.Drawing.Size(20, 15)
        Me.Adays2.TabIndex = 303
        Me.Adays2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aapod2.AcceptsReturn = True
        Me.Aapod2.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod2, CType(2, Short))
        Me.Aapod2.Location = New System.Drawing.Point(821, 135)
        Me.Aapod2.MaxLength = 10
        Me.Aapod2.Name = "Aapod2"
        Me.Aapod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod2.Size = New System.Drawing.Size(99, 15)
        Me.Aapod2.TabIndex = 308
        Me.Aapod2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergazAx2.AcceptsReturn = True
        Me.AergazAx2.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx2, CType(2, Short))
        Me.AergazAx2.Location = New System.Drawing.Point(821, 156)
        Me.AergazAx2.MaxLength = 10
        Me.AergazAx2.Name = "AergazAx2"
        Me.AergazAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx2.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx2.TabIndex = 309
        Me.AergazAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AergodAx2.AcceptsReturn = True
        Me.AergodAx2.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx2, CType(2, Short))
        Me.AergodAx2.Location = New System.Drawing.Point(821, 177)
        Me.AergodAx2.MaxLength = 10
        Me.AergodAx2.Name = "AergodAx2"
        Me.AergodAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx2.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx2.TabIndex = 310
        Me.AergodAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aeee2.AcceptsReturn = True
        Me.Aeee2.BackColor = System.Drawing.SystemColors.Window
        Me.Aeee2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeee2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeee2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeee.SetIndex(Me.Aeee2, CType(2, Short))
        Me.Aeee2.Location = New System.Drawing.Point(821, 198)
        Me.Aeee2.MaxLength = 10
        Me.Aeee2.Name = "Aeee2"
        Me.Aeee2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeee2.Size = New System.Drawing.Size(99, 15)
        Me.Aeee2.TabIndex = 311
        Me.Aeee2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Amee2.AcceptsReturn = True
        Me.Amee2.BackColor = System.Drawing.SystemColors.Window
        Me.Amee2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Amee2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Amee2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Amee.SetIndex(Me.Amee2, CType(2, Short))
        Me.Amee2.Location = New System.Drawing.Point(821, 240)
        Me.Amee2.MaxLength = 10
        Me.Amee2.Name = "Amee2"
        Me.Amee2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Amee2.Size = New System.Drawing.Size(99, 15)
        Me.Amee2.TabIndex = 313
        Me.Amee2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Aapo2.AcceptsReturn = True
        Me.Aapo2.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo2, CType(2, Short))
        Me.Aapo2.Location = New System.Drawing.Point(821, 261)
        Me.Aapo2.MaxLength = 10
        Me.Aapo2.Name = "Aapo2"
        Me.Aapo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo2.Size = New System.Drawing.Size(99, 15)
        Me.Aapo2.TabIndex = 314
        Me.Aeos2.AcceptsReturn = True
        Me.Aeos2.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos2, CType(2, Short))
        Me.Aeos2.Location = New System.Drawing.Point(821, 282)
        Me.Aeos2.MaxLength = 10
        Me.Aeos2.Name = "Aeos2"
        Me.Aeos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos2.Size = New System.Drawing.Size(99, 15)
        Me.Aeos2.TabIndex = 315
        Me.ApdType1.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType1, CType(1, Short))
        Me.ApdType1.Items.AddRange(New Object() {"Τακτικές", "Δωρο Πάσχα", "Δώρο Χρισ/νων", "Επιδ.Αδείας", "Ισολ/σμου", "Άδεια Ληφθ.", "Ασθένεια", "Αναδρομικά", "Πριμ", "Υπερωρίες", "Τεκμαρτά", "Λοιπές", "Εφάπαξ", "Φασόν", "          "})
        Me.ApdType1.Location = New System.Drawing.Point(503, 1)
        Me.ApdType1.Name = "ApdType1"
        Me.ApdType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType1.Size = New System.Drawing.Size(124, 24)
        Me.ApdType1.TabIndex = 288
        Me.ApdType2.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType2, CType(2, Short))
        Me.ApdType2.Items.AddRange(New Object() {"Τακτικές", "Δωρο Πάσχα", "Δώρο Χρισ/νων", "Επιδ.Αδείας", "Ισολ/σμου", "Άδεια Ληφθ.", "Ασθένεια", "Αναδρομικά", "Πριμ", "Υπερωρίες", "Τεκμαρτά", "Λοιπές", "Εφάπαξ", "Φασόν", "          "})
        Me.ApdType2.Location = New System.Drawing.Point(821, 1)
        Me.ApdType2.Name = "ApdType2"
        Me.ApdType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType2.Size = New System.Drawing.Size(124, 24)
        Me.ApdType2.TabIndex = 302
        Me.Akyriak2.AcceptsReturn = True
        Me.Akyriak2.BackColor = System.Drawing.SystemColors.Window
        Me.Akyriak2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Akyriak2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Akyriak2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Akyriak.SetIndex(Me.Akyriak2, CType(2, Short))
        Me.Akyriak2.Location = New System.Drawing.Point(821, 48)
        Me.Akyriak2.MaxLength = 2
        Me.Akyriak2.Name = "Akyriak2"
        Me.Akyriak2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Akyriak2.Size = New System.Drawing.Size(20, 15)
        Me.Akyriak2.TabIndex = 34
        Me.Akyriak2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Cal21.BackColor = System.Drawing.SystemColors.Control
        Me.Cal21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal21.Image = CType(resources.GetObject("Cal21.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal21, CType(21, Short))
        Me.Cal21.Location = New System.Drawing.Point(289, 261)
        Me.Cal21.Name = "Cal21"
        Me.Cal21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal21.Size = New System.Drawing.Size(20, 20)
        Me.Cal21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal21.TabIndex = 819
        Me.Cal21.TabStop = False
        Me.Cal22.BackColor = System.Drawing.SystemColors.Control
        Me.Cal22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal22.Image = CType(resources.GetObject("Cal22.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal22, CType(22, Short))
        Me.Cal22.Location = New System.Drawing.Point(607, 262)
        Me.Cal22.Name = "Cal22"
        Me.Cal22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal22.Size = New System.Drawing.Size(20, 20)
        Me.Cal22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal22.TabIndex = 820
        Me.Cal22.TabStop = False
        Me.Cal23.BackColor = System.Drawing.SystemColors.Control
        Me.Cal23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal23.Image = CType(resources.GetObject("Cal23.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal23, CType(23, Short))
        Me.Cal23.Location = New System.Drawing.Point(925, 261)
        Me.Cal23.Name = "Cal23"
        Me.Cal23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal23.Size = New System.Drawing.Size(20, 20)
        Me.Cal23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal23.TabIndex = 821
        Me.Cal23.TabStop = False
        Me.Cal24.BackColor = System.Drawing.SystemColors.Control
        Me.Cal24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal24.Image = CType(resources.GetObject("Cal24.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal24, CType(24, Short))
        Me.Cal24.Location = New System.Drawing.Point(289, 282)
        Me.Cal24.Name = "Cal24"
        Me.Cal24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal24.Size = New System.Drawing.Size(20, 20)
        Me.Cal24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal24.TabIndex = 822
        Me.Cal24.TabStop = False
        Me.Cal25.BackColor = System.Drawing.SystemColors.Control
        Me.Cal25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal25.Image = CType(resources.GetObject("Cal25.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal25, CType(25, Short))
        Me.Cal25.Location = New System.Drawing.Point(607, 282)
        Me.Cal25.Name = "Cal25"
        Me.Cal25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal25.Size = New System.Drawing.Size(20, 20)
        Me.Cal25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal25.TabIndex = 823
        Me.Cal25.TabStop = False
        Me.Cal26.BackColor = System.Drawing.SystemColors.Control
        Me.Cal26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal26.Image = CType(resources.GetObject("Cal26.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal26, CType(26, Short))
        Me.Cal26.Location = New System.Drawing.Point(925, 282)
        Me.Cal26.Name = "Cal26"
        Me.Cal26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal26.Size = New System.Drawing.Size(20, 20)
        Me.Cal26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal26.TabIndex = 824
        Me.Cal26.TabStop = False
        Me.KlockApd.BackColor = System.Drawing.SystemColors.Window
        Me.KlockApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.KlockApd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KlockApd.Enabled = False
        Me.KlockApd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlockApd.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.KlockApd.Location = New System.Drawing.Point(171, 447)
        Me.KlockApd.Name = "KlockApd"
        Me.KlockApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlockApd.Size = New System.Drawing.Size(53, 24)
        Me.KlockApd.TabIndex = 316
        Me.Ksympl.BackColor = System.Drawing.SystemColors.Control
        Me.Ksympl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ksympl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ksympl.Location = New System.Drawing.Point(228, 450)
        Me.Ksympl.Name = "Ksympl"
        Me.Ksympl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksympl.Size = New System.Drawing.Size(148, 18)
        Me.Ksympl.TabIndex = 317
        Me.Ksympl.Text = "Κανονική Α.Π.Δ."
        Me.Ksympl.UseVisualStyleBackColor = False
        Me.Apos0.AcceptsReturn = True
        Me.Apos0.BackColor = System.Drawing.SystemColors.Window
        Me.Apos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apos.SetIndex(Me.Apos0, CType(0, Short))
        Me.Apos0.Location = New System.Drawing.Point(184, 219)
        Me.Apos0.MaxLength = 3
        Me.Apos0.Name = "Apos0"
        Me.Apos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apos0.Size = New System.Drawing.Size(30, 15)
        Me.Apos0.TabIndex = 284
        Me.Apos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Apos1.AcceptsReturn = True
        Me.Apos1.BackColor = System.Drawing.SystemColors.Window
        Me.Apos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apos.SetIndex(Me.Apos1, CType(1, Short))
        Me.Apos1.Location = New System.Drawing.Point(505, 219)
        Me.Apos1.MaxLength = 3
        Me.Apos1.Name = "Apos1"
        Me.Apos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apos1.Size = New System.Drawing.Size(30, 15)
        Me.Apos1.TabIndex = 298
        Me.Apos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Apos2.AcceptsReturn = True
        Me.Apos2.BackColor = System.Drawing.SystemColors.Window
        Me.Apos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apos.SetIndex(Me.Apos2, CType(2, Short))
        Me.Apos2.Location = New System.Drawing.Point(821, 219)
        Me.Apos2.MaxLength = 3
        Me.Apos2.Name = "Apos2"
        Me.Apos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apos2.Size = New System.Drawing.Size(30, 15)
        Me.Apos2.TabIndex = 312
        Me.Apos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx11)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx11)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx10)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx10)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx9)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx9)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx8)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx8)
        Me.KinTabTabPage5.Controls.Add(Me.PrevAna)
        Me.KinTabTabPage5.Controls.Add(Me.NextAna)
        Me.KinTabTabPage5.Controls.Add(Me.KanNoEisf)
        Me.KinTabTabPage5.Controls.Add(Me.Yfmy)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx7)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx7)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx6)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx6)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx5)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx5)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx4)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx4)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx3)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx3)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx2)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx2)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx1)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx1)
        Me.KinTabTabPage5.Controls.Add(Me.YergazAx0)
        Me.KinTabTabPage5.Controls.Add(Me.YergodAx0)
        Me.KinTabTabPage5.Controls.Add(Me.Ysposo)
        Me.KinTabTabPage5.Controls.Add(Me.YepidAxia0)
        Me.KinTabTabPage5.Controls.Add(Me.YepidAxia1)
        Me.KinTabTabPage5.Controls.Add(Me.YepidAxia2)
        Me.KinTabTabPage5.Controls.Add(Me.YepidAxia3)
        Me.KinTabTabPage5.Controls.Add(Me.YepidAxia4)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia3)
        Me.KinTabTabPage5.Controls.Add(Me.Ymisthos)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia0)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia1)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia2)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia_3)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia4)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia5)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia6)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia7)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia8)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia9)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia10)
        Me.KinTabTabPage5.Controls.Add(Me.Yaxia11)
        Me.KinTabTabPage5.Controls.Add(Me.YprosDoro)
        Me.KinTabTabPage5.Controls.Add(Me.Yeee)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod17)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod16)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod15)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod14)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod13)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod12)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod11)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod10)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod9)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod8)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod7)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod6)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod5)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod4)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod3)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod2)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod1)
        Me.KinTabTabPage5.Controls.Add(Me.Ysapod0)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl33)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl188)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl187)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl186)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl185)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl184)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl183)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl182)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl181)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl180)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl179)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl178)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl177)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl176)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl175)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl174)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl173)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl172)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl171)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl170)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl169)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl168)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl167)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx17)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx17)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx16)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx16)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx15)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx15)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx14)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx14)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx13)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx13)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx12)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx12)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx11)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx11)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx10)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx10)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx9)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx9)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx8)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx8)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx7)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx7)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx6)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx6)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx5)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx5)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx4)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx4)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx3)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx3)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx2)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx2)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx1)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx1)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgodAx0)
        Me.KinTabTabPage5.Controls.Add(Me.YsErgazAx0)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl166)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl165)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl164)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl163)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl162)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl161)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl160)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl159)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl158)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl157)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl156)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl155)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl154)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl153)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl152)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl151)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl150)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl147)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl148)
        Me.KinTabTabPage5.Controls.Add(Me.Lbl149)
        Me.KinTabTabPage5.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage5.Name = "KinTabTabPage5"
        Me.KinTabTabPage5.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage5.TabIndex = 5
        Me.KinTabTabPage5.Text = "Ανάλ.Αναδ./Πριμ/Ισολ."
        Me.YergodAx11.AcceptsReturn = True
        Me.YergodAx11.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx11, CType(11, Short))
        Me.YergodAx11.Location = New System.Drawing.Point(806, 277)
        Me.YergodAx11.MaxLength = 10
        Me.YergodAx11.Name = "YergodAx11"
        Me.YergodAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx11.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx11.TabIndex = 382
        Me.YergodAx11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx11.AcceptsReturn = True
        Me.YergazAx11.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx11, CType(11, Short))
        Me.YergazAx11.Location = New System.Drawing.Point(697, 277)
        Me.YergazAx11.MaxLength = 10
        Me.YergazAx11.Name = "YergazAx11"
        Me.YergazAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx11.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx11.TabIndex = 370
        Me.YergazAx11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx10.AcceptsReturn = True
        Me.YergodAx10.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx10, CType(10, Short))
        Me.YergodAx10.Location = New System.Drawing.Point(806, 256)
        Me.YergodAx10.MaxLength = 10
        Me.YergodAx10.Name = "YergodAx10"
        Me.YergodAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx10.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx10.TabIndex = 381
        Me.YergodAx10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx10.AcceptsReturn = True
        Me.YergazAx10.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx10, CType(10, Short))
        Me.YergazAx10.Location = New System.Drawing.Point(697, 256)
        Me.YergazAx10.MaxLength = 10
        Me.YergazAx10.Name = "YergazAx10"
        Me.YergazAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx10.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx10.TabIndex = 369
        Me.YergazAx10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx9.AcceptsReturn = True
        Me.YergodAx9.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx9, CType(9, Short))
        Me.YergodAx9.Location = New System.Drawing.Point(806, 235)
        Me.YergodAx9.MaxLength = 10
        Me.YergodAx9.Name = "YergodAx9"
        Me.YergodAx9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx9.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx9.TabIndex = 380
        Me.YergodAx9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx9.AcceptsReturn = True
        Me.YergazAx9.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx9, CType(9, Short))
        Me.YergazAx9.Location = New System.Drawing.Point(697, 235)
        Me.YergazAx9.MaxLength = 10
        Me.YergazAx9.Name = "YergazAx9"
        Me.YergazAx9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx9.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx9.TabIndex = 368
        Me.YergazAx9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx8.AcceptsReturn = True
        Me.YergodAx8.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx8, CType(8, Short))
        Me.YergodAx8.Location = New System.Drawing.Point(806, 214)
        Me.YergodAx8.MaxLength = 10
        Me.YergodAx8.Name = "YergodAx8"
        Me.YergodAx8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx8.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx8.TabIndex = 379
        Me.YergodAx8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx8.AcceptsReturn = True
        Me.YergazAx8.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx8, CType(8, Short))
        Me.YergazAx8.Location = New System.Drawing.Point(697, 214)
        Me.YergazAx8.MaxLength = 10
        Me.YergazAx8.Name = "YergazAx8"
        Me.YergazAx8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx8.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx8.TabIndex = 367
        Me.YergazAx8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.PrevAna.BackColor = System.Drawing.SystemColors.Control
        Me.PrevAna.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevAna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevAna.Location = New System.Drawing.Point(3, 477)
        Me.PrevAna.Name = "PrevAna"
        Me.PrevAna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevAna.Size = New System.Drawing.Size(82, 22)
        Me.PrevAna.TabIndex = 816
        Me.PrevAna.Text = "Προηγ/νη"
        Me.PrevAna.UseVisualStyleBackColor = False
        Me.NextAna.BackColor = System.Drawing.SystemColors.Control
        Me.NextAna.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextAna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextAna.Location = New System.Drawing.Point(87, 477)
        Me.NextAna.Name = "NextAna"
        Me.NextAna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextAna.Size = New System.Drawing.Size(82, 22)
        Me.NextAna.TabIndex = 815
        Me.NextAna.Text = "Επόμενη"
        Me.NextAna.UseVisualStyleBackColor = False
        Me.KanNoEisf.AcceptsReturn = True
        Me.KanNoEisf.BackColor = System.Drawing.SystemColors.Window
        Me.KanNoEisf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KanNoEisf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KanNoEisf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KanNoEisf.Location = New System.Drawing.Point(255, 424)
        Me.KanNoEisf.MaxLength = 10
        Me.KanNoEisf.Name = "KanNoEisf"
        Me.KanNoEisf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KanNoEisf.Size = New System.Drawing.Size(99, 15)
        Me.KanNoEisf.TabIndex = 336
        Me.KanNoEisf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Yfmy.AcceptsReturn = True
        Me.Yfmy.BackColor = System.Drawing.SystemColors.Window
        Me.Yfmy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yfmy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yfmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yfmy.Location = New System.Drawing.Point(806, 298)
        Me.Yfmy.MaxLength = 10
        Me.Yfmy.Name = "Yfmy"
        Me.Yfmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yfmy.Size = New System.Drawing.Size(99, 15)
        Me.Yfmy.TabIndex = 383
        Me.Yfmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx7.AcceptsReturn = True
        Me.YergazAx7.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx7, CType(7, Short))
        Me.YergazAx7.Location = New System.Drawing.Point(697, 193)
        Me.YergazAx7.MaxLength = 10
        Me.YergazAx7.Name = "YergazAx7"
        Me.YergazAx7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx7.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx7.TabIndex = 366
        Me.YergazAx7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx7.AcceptsReturn = True
        Me.YergodAx7.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx7, CType(7, Short))
        Me.YergodAx7.Location = New System.Drawing.Point(806, 193)
        Me.YergodAx7.MaxLength = 10
        Me.YergodAx7.Name = "YergodAx7"
        Me.YergodAx7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx7.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx7.TabIndex = 378
        Me.YergodAx7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx6.AcceptsReturn = True
        Me.YergazAx6.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx6, CType(6, Short))
        Me.YergazAx6.Location = New System.Drawing.Point(697, 172)
        Me.YergazAx6.MaxLength = 10
        Me.YergazAx6.Name = "YergazAx6"
        Me.YergazAx6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx6.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx6.TabIndex = 365
        Me.YergazAx6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx6.AcceptsReturn = True
        Me.YergodAx6.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx6, CType(6, Short))
        Me.YergodAx6.Location = New System.Drawing.Point(806, 172)
        Me.YergodAx6.MaxLength = 10
        Me.YergodAx6.Name = "YergodAx6"
        Me.YergodAx6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx6.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx6.TabIndex = 377
        Me.YergodAx6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx5.AcceptsReturn = True
        Me.YergazAx5.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx5, CType(5, Short))
        Me.YergazAx5.Location = New System.Drawing.Point(697, 151)
        Me.YergazAx5.MaxLength = 10
        Me.YergazAx5.Name = "YergazAx5"
        Me.YergazAx5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx5.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx5.TabIndex = 364
        Me.YergazAx5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx5.AcceptsReturn = True
        Me.YergodAx5.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx5, CType(5, Short))
        Me.YergodAx5.Location = New System.Drawing.Point(806, 151)
        Me.YergodAx5.MaxLength = 10
        Me.YergodAx5.Name = "YergodAx5"
        Me.YergodAx5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx5.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx5.TabIndex = 376
        Me.YergodAx5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx4.AcceptsReturn = True
        Me.YergazAx4.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx4, CType(4, Short))
        Me.YergazAx4.Location = New System.Drawing.Point(697, 130)
        Me.YergazAx4.MaxLength = 10
        Me.YergazAx4.Name = "YergazAx4"
        Me.YergazAx4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx4.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx4.TabIndex = 363
        Me.YergazAx4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx4.AcceptsReturn = True
        Me.YergodAx4.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx4, CType(4, Short))
        Me.YergodAx4.Location = New System.Drawing.Point(806, 130)
        Me.YergodAx4.MaxLength = 10
        Me.YergodAx4.Name = "YergodAx4"
        Me.YergodAx4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx4.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx4.TabIndex = 375
        Me.YergodAx4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx3.AcceptsReturn = True
        Me.YergazAx3.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx3, CType(3, Short))
        Me.YergazAx3.Location = New System.Drawing.Point(697, 109)
        Me.YergazAx3.MaxLength = 10
        Me.YergazAx3.Name = "YergazAx3"
        Me.YergazAx3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx3.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx3.TabIndex = 362
        Me.YergazAx3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx3.AcceptsReturn = True
        Me.YergodAx3.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx3, CType(3, Short))
        Me.YergodAx3.Location = New System.Drawing.Point(806, 109)
        Me.YergodAx3.MaxLength = 10
        Me.YergodAx3.Name = "YergodAx3"
        Me.YergodAx3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx3.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx3.TabIndex = 374
        Me.YergodAx3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx2.AcceptsReturn = True
        Me.YergazAx2.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx2, CType(2, Short))
        Me.YergazAx2.Location = New System.Drawing.Point(697, 88)
        Me.YergazAx2.MaxLength = 10
        Me.YergazAx2.Name = "YergazAx2"
        Me.YergazAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx2.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx2.TabIndex = 361
        Me.YergazAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx2.AcceptsReturn = True
        Me.YergodAx2.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx2, CType(2, Short))
        Me.YergodAx2.Location = New System.Drawing.Point(806, 88)
        Me.YergodAx2.MaxLength = 10
        Me.YergodAx2.Name = "YergodAx2"
        Me.YergodAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx2.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx2.TabIndex = 373
        Me.YergodAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx1.AcceptsReturn = True
        Me.YergazAx1.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx1, CType(1, Short))
        Me.YergazAx1.Location = New System.Drawing.Point(697, 67)
        Me.YergazAx1.MaxLength = 10
        Me.YergazAx1.Name = "YergazAx1"
        Me.YergazAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx1.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx1.TabIndex = 360
        Me.YergazAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx1.AcceptsReturn = True
        Me.YergodAx1.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx1, CType(1, Short))
        Me.YergodAx1.Location = New System.Drawing.Point(806, 67)
        Me.YergodAx1.MaxLength = 10
        Me.YergodAx1.Name = "YergodAx1"
        Me.YergodAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx1.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx1.TabIndex = 372
        Me.YergodAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergazAx0.AcceptsReturn = True
        Me.YergazAx0.BackColor = System.Drawing.SystemColors.Window
        Me.YergazAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergazAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergazAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergazAx.SetIndex(Me.YergazAx0, CType(0, Short))
        Me.YergazAx0.Location = New System.Drawing.Point(697, 46)
        Me.YergazAx0.MaxLength = 10
        Me.YergazAx0.Name = "YergazAx0"
        Me.YergazAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergazAx0.Size = New System.Drawing.Size(99, 15)
        Me.YergazAx0.TabIndex = 359
        Me.YergazAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YergodAx0.AcceptsReturn = True
        Me.YergodAx0.BackColor = System.Drawing.SystemColors.Window
        Me.YergodAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YergodAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YergodAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YergodAx.SetIndex(Me.YergodAx0, CType(0, Short))
        Me.YergodAx0.Location = New System.Drawing.Point(806, 46)
        Me.YergodAx0.MaxLength = 10
        Me.YergodAx0.Name = "YergodAx0"
        Me.YergodAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YergodAx0.Size = New System.Drawing.Size(99, 15)
        Me.YergodAx0.TabIndex = 371
        Me.YergodAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ysposo.AcceptsReturn = True
        Me.Ysposo.BackColor = System.Drawing.SystemColors.Window
        Me.Ysposo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysposo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysposo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysposo.Location = New System.Drawing.Point(593, 424)
        Me.Ysposo.MaxLength = 10
        Me.Ysposo.Name = "Ysposo"
        Me.Ysposo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysposo.Size = New System.Drawing.Size(99, 15)
        Me.Ysposo.TabIndex = 358
        Me.Ysposo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YepidAxia0.AcceptsReturn = True
        Me.YepidAxia0.BackColor = System.Drawing.SystemColors.Window
        Me.YepidAxia0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YepidAxia0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YepidAxia0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YepidAxia.SetIndex(Me.YepidAxia0, CType(0, Short))
        Me.YepidAxia0.Location = New System.Drawing.Point(593, 361)
        Me.YepidAxia0.MaxLength = 10
        Me.YepidAxia0.Name = "YepidAxia0"
        Me.YepidAxia0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YepidAxia0.Size = New System.Drawing.Size(99, 15)
        Me.YepidAxia0.TabIndex = 353
        Me.YepidAxia0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YepidAxia1.AcceptsReturn = True
        Me.YepidAxia1.BackColor = System.Drawing.SystemColors.Window
        Me.YepidAxia1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YepidAxia1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YepidAxia1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YepidAxia.SetIndex(Me.YepidAxia1, CType(1, Short))
        Me.YepidAxia1.Location = New System.Drawing.Point(593, 382)
        Me.YepidAxia1.MaxLength = 10
        Me.YepidAxia1.Name = "YepidAxia1"
        Me.YepidAxia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YepidAxia1.Size = New System.Drawing.Size(99, 15)
        Me.YepidAxia1.TabIndex = 355
        Me.YepidAxia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YepidAxia2.AcceptsReturn = True
        Me.YepidAxia2.BackColor = System.Drawing.SystemColors.Window
        Me.YepidAxia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YepidAxia2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YepidAxia2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YepidAxia.SetIndex(Me.YepidAxia2, CType(2, Short))
        Me.YepidAxia2.Location = New System.Drawing.Point(593, 403)
        Me.YepidAxia2.MaxLength = 10
        Me.YepidAxia2.Name = "YepidAxia2"
        Me.YepidAxia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YepidAxia2.Size = New System.Drawing.Size(99, 15)
        Me.YepidAxia2.TabIndex = 357
        Me.YepidAxia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YepidAxia3.AcceptsReturn = True
        Me.YepidAxia3.BackColor = System.Drawing.SystemColors.Window
        Me.YepidAxia3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YepidAxia3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YepidAxia3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YepidAxia.SetIndex(Me.YepidAxia3, CType(3, Short))
        Me.YepidAxia3.Location = New System.Drawing.Point(697, 361)
        Me.YepidAxia3.MaxLength = 10
        Me.YepidAxia3.Name = "YepidAxia3"
        Me.YepidAxia3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YepidAxia3.Size = New System.Drawing.Size(99, 15)
        Me.YepidAxia3.TabIndex = 354
        Me.YepidAxia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.YepidAxia4.AcceptsReturn = True
        Me.YepidAxia4.BackColor = System.Drawing.SystemColors.Window
        Me.YepidAxia4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YepidAxia4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YepidAxia4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YepidAxia.SetIndex(Me.YepidAxia4, CType(4, Short))
        Me.YepidAxia4.Location = New System.Drawing.Point(697, 382)
        Me.YepidAxia4.MaxLength = 10
        Me.YepidAxia4.Name = "YepidAxia4"
        Me.YepidAxia4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YepidAxia4.Size = New System.Drawing.Size(99, 15)
        Me.YepidAxia4.TabIndex = 356
        Me.YepidAxia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Yaxia3.AcceptsReturn = True
        Me.Yaxia3.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia3.Location = New System.Drawing.Point(593, 298)
        Me.Yaxia3.MaxLength = 10
        Me.Yaxia3.Name = "Yaxia3"
        Me.Yaxia3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia3.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia3.TabIndex = 350
        Me.Yaxia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ymisthos.AcceptsReturn = True
        Me.Ymisthos.BackColor = System.Drawing.SystemColors.Window
        Me.Ymisthos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ymisthos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ymisthos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ymisthos.Location = New System.Drawing.Point(593, 25)
        Me.Ymisthos.MaxLength = 10
        Me.Ymisthos.Name = "Ymisthos"
        Me.Ymisthos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ymisthos.Size = New System.Drawing.Size(99, 15)
        Me.Ymisthos.TabIndex = 337
        Me.Ymisthos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Yaxia0.AcceptsReturn = True
        Me.Yaxia0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia0, CType(0, Short))
        Me.Yaxia0.Location = New System.Drawing.Point(592, 46)
        Me.Yaxia0.MaxLength = 10
        Me.Yaxia0.Name = "Yaxia0"
        Me.Yaxia0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia0.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia0.TabIndex = 338
        Me.Yaxia0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Yaxia1.AcceptsReturn = True
        Me.Yaxia1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia1, CType(1, Short))
        Me.Yaxia1.Location = New System.Drawing.Point(593, 67)
        Me.Yaxia1.MaxLength = 10
        Me.Yaxia1.Name = "Yaxia1"
        Me.Yaxia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia1.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia1.TabIndex = 339
        Me.Yaxia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Yaxia2.AcceptsReturn = True
    End Sub
#End Region
End Class
