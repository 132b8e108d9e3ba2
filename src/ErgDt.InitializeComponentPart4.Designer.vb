Partial Class ErgDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
        Me.ErgTabTabPage2.Controls.Add(EariMhtr5)
        Me.ErgTabTabPage2.Controls.Add(Find18)
        Me.ErgTabTabPage2.Controls.Add(Ekad)
        Me.ErgTabTabPage2.Controls.Add(Find19)
        Me.ErgTabTabPage2.Controls.Add(EkadEid0)
        Me.ErgTabTabPage2.Controls.Add(Lbl125)
        Me.ErgTabTabPage2.Controls.Add(Lbl36)
        Me.ErgTabTabPage2.Controls.Add(Lbl120)
        Me.ErgTabTabPage2.Controls.Add(Lbl106)
        Me.ErgTabTabPage2.Controls.Add(Lbl104)
        Me.ErgTabTabPage2.Controls.Add(Eklash)
        Me.ErgTabTabPage2.Controls.Add(EkadEidLekt0)
        Me.ErgTabTabPage2.Controls.Add(EepidLekt4)
        Me.ErgTabTabPage2.Controls.Add(EepidLekt3)
        Me.ErgTabTabPage2.Controls.Add(EepidLekt2)
        Me.ErgTabTabPage2.Controls.Add(EepidLekt1)
        Me.ErgTabTabPage2.Controls.Add(EepidLekt0)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt5)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt4)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt3)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt2)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt1)
        Me.ErgTabTabPage2.Controls.Add(EtamLekt0)
        Me.ErgTabTabPage2.Controls.Add(Lbl97)
        Me.ErgTabTabPage2.Controls.Add(Lbl65)
        Me.ErgTabTabPage2.Controls.Add(Lbl64)
        Me.ErgTabTabPage2.Controls.Add(Lbl63)
        Me.ErgTabTabPage2.Controls.Add(Lbl62)
        Me.ErgTabTabPage2.Controls.Add(Lbl61)
        Me.ErgTabTabPage2.Controls.Add(Lbl60)
        Me.ErgTabTabPage2.Controls.Add(Lbl58)
        Me.ErgTabTabPage2.Controls.Add(Lbl57)
        Me.ErgTabTabPage2.Controls.Add(Lbl56)
        Me.ErgTabTabPage2.Controls.Add(Lbl55)
        Me.ErgTabTabPage2.Controls.Add(Lbl54)
        Me.ErgTabTabPage2.Controls.Add(Lbl53)
        Me.ErgTabTabPage2.Controls.Add(Lbl40)
        Me.ErgTabTabPage2.Controls.Add(Lbl41)
        Me.ErgTabTabPage2.Controls.Add(Lbl44)
        Me.ErgTabTabPage2.Controls.Add(Lbl45)
        Me.ErgTabTabPage2.Controls.Add(Lbl46)
        Me.ErgTabTabPage2.Controls.Add(Lbl47)
        Me.ErgTabTabPage2.Controls.Add(Lbl48)
        Me.ErgTabTabPage2.Controls.Add(Lbl49)
        Me.ErgTabTabPage2.Controls.Add(Lbl50)
        Me.ErgTabTabPage2.Controls.Add(Lbl51)
        Me.ErgTabTabPage2.Controls.Add(Lbl52)
        Me.ErgTabTabPage2.Controls.Add(EidEdoeap)
        Me.ErgTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage2.Name = "ErgTabTabPage2"
        Me.ErgTabTabPage2.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage2.TabIndex = 2
        Me.ErgTabTabPage2.Text = "Εργασιακά "
        '
        'Lbl132
        '
        Me.Lbl132.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl132.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl132.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl132.Location = New System.Drawing.Point(3, 473)
        Me.Lbl132.Name = "Lbl132"
        Me.Lbl132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl132.Size = New System.Drawing.Size(62, 18)
        Me.Lbl132.TabIndex = 688
        Me.Lbl132.Text = "ΤΕΚΑ"
        Me.Lbl132.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Find35
        '
        Me.Find35.BackColor = System.Drawing.SystemColors.Control
        Me.Find35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find35.Image = CType(resources.GetObject("Find35.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find35, CType(35, Short))
        Me.Find35.Location = New System.Drawing.Point(4, 491)
        Me.Find35.Name = "Find35"
        Me.Find35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find35.Size = New System.Drawing.Size(16, 16)
        Me.Find35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find35.TabIndex = 686
        Me.Find35.TabStop = False
        '
        'TeKad
        '
        Me.TeKad.AcceptsReturn = True
        Me.TeKad.BackColor = System.Drawing.SystemColors.Window
        Me.TeKad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TeKad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TeKad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TeKad.Location = New System.Drawing.Point(25, 494)
        Me.TeKad.MaxLength = 4
        Me.TeKad.Name = "TeKad"
        Me.TeKad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeKad.Size = New System.Drawing.Size(40, 15)
        Me.TeKad.TabIndex = 113
        '
        'Find36
        '
        Me.Find36.BackColor = System.Drawing.SystemColors.Control
        Me.Find36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find36.Image = CType(resources.GetObject("Find36.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find36, CType(36, Short))
        Me.Find36.Location = New System.Drawing.Point(67, 494)
        Me.Find36.Name = "Find36"
        Me.Find36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find36.Size = New System.Drawing.Size(16, 16)
        Me.Find36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find36.TabIndex = 685
        Me.Find36.TabStop = False
        '
        'TeKadEid
        '
        Me.TeKadEid.AcceptsReturn = True
        Me.TeKadEid.BackColor = System.Drawing.SystemColors.Window
        Me.TeKadEid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TeKadEid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TeKadEid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TeKadEid.Location = New System.Drawing.Point(88, 494)
        Me.TeKadEid.MaxLength = 6
        Me.TeKadEid.Name = "TeKadEid"
        Me.TeKadEid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeKadEid.Size = New System.Drawing.Size(60, 15)
        Me.TeKadEid.TabIndex = 114
        '
        'TeKadEidLekt
        '
        Me.TeKadEidLekt.BackColor = System.Drawing.SystemColors.Window
        Me.TeKadEidLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.TeKadEidLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TeKadEidLekt.Location = New System.Drawing.Point(151, 494)
        Me.TeKadEidLekt.Name = "TeKadEidLekt"
        Me.TeKadEidLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeKadEidLekt.Size = New System.Drawing.Size(693, 18)
        Me.TeKadEidLekt.TabIndex = 687
        '
        'EsynErg
        '
        Me.EsynErg.BackColor = System.Drawing.SystemColors.Control
        Me.EsynErg.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsynErg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsynErg.Location = New System.Drawing.Point(322, 318)
        Me.EsynErg.Name = "EsynErg"
        Me.EsynErg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsynErg.Size = New System.Drawing.Size(169, 18)
        Me.EsynErg.TabIndex = 105
        Me.EsynErg.Text = "Συν/σια Εταιρείας"
        Me.EsynErg.UseVisualStyleBackColor = False
        '
        'Find34
        '
        Me.Find34.BackColor = System.Drawing.SystemColors.Control
        Me.Find34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find34.Image = CType(resources.GetObject("Find34.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find34, CType(34, Short))
        Me.Find34.Location = New System.Drawing.Point(67, 454)
        Me.Find34.Name = "Find34"
        Me.Find34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find34.Size = New System.Drawing.Size(16, 16)
        Me.Find34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find34.TabIndex = 681
        Me.Find34.TabStop = False
        '
        'EkadEid2
        '
        Me.EkadEid2.AcceptsReturn = True
        Me.EkadEid2.BackColor = System.Drawing.SystemColors.Window
        Me.EkadEid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EkadEid2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EkadEid2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EkadEid2.Location = New System.Drawing.Point(89, 454)
        Me.EkadEid2.MaxLength = 6
        Me.EkadEid2.Name = "EkadEid2"
        Me.EkadEid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkadEid2.Size = New System.Drawing.Size(60, 15)
        Me.EkadEid2.TabIndex = 112
        '
        'EkadEidLekt2
        '
        Me.EkadEidLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EkadEidLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EkadEidLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EkadEidLekt2.Location = New System.Drawing.Point(152, 454)
        Me.EkadEidLekt2.Name = "EkadEidLekt2"
        Me.EkadEidLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkadEidLekt2.Size = New System.Drawing.Size(693, 18)
        Me.EkadEidLekt2.TabIndex = 682
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(67, 432)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 678
        Me.Find1.TabStop = False
        '
        'EkadEid1
        '
        Me.EkadEid1.AcceptsReturn = True
        Me.EkadEid1.BackColor = System.Drawing.SystemColors.Window
        Me.EkadEid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EkadEid1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EkadEid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EkadEid1.Location = New System.Drawing.Point(88, 432)
        Me.EkadEid1.MaxLength = 6
        Me.EkadEid1.Name = "EkadEid1"
        Me.EkadEid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkadEid1.Size = New System.Drawing.Size(60, 15)
        Me.EkadEid1.TabIndex = 111
        '
        'EkadEidLekt1
        '
        Me.EkadEidLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EkadEidLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EkadEidLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EkadEidLekt1.Location = New System.Drawing.Point(151, 432)
        Me.EkadEidLekt1.Name = "EkadEidLekt1"
        Me.EkadEidLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkadEidLekt1.Size = New System.Drawing.Size(693, 18)
        Me.EkadEidLekt1.TabIndex = 679
        '
        'WebBr
        '
        Me.WebBr.Enabled = True
        Me.WebBr.Location = New System.Drawing.Point(391, 186)
        Me.WebBr.OcxState = CType(resources.GetObject("WebBr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr.Size = New System.Drawing.Size(106, 75)
        Me.WebBr.TabIndex = 676
        '
        'Egdbr
        '
        Me.Egdbr.BackColor = System.Drawing.SystemColors.Control
        Me.Egdbr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Egdbr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Egdbr.Location = New System.Drawing.Point(322, 338)
        Me.Egdbr.Name = "Egdbr"
        Me.Egdbr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Egdbr.Size = New System.Drawing.Size(169, 18)
        Me.Egdbr.TabIndex = 106
        Me.Egdbr.Text = "Εκτ.Προσ.Δεδομ."
        Me.Egdbr.UseVisualStyleBackColor = False
        '
        'E45
        '
        Me.E45.BackColor = System.Drawing.SystemColors.Window
        Me.E45.Cursor = System.Windows.Forms.Cursors.Default
        Me.E45.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.E45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.E45.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.E45.Location = New System.Drawing.Point(444, 357)
        Me.E45.Name = "E45"
        Me.E45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.E45.Size = New System.Drawing.Size(53, 24)
        Me.E45.TabIndex = 107
        '
        'EsyntFmy
        '
        Me.EsyntFmy.AcceptsReturn = True
        Me.EsyntFmy.BackColor = System.Drawing.SystemColors.Window
        Me.EsyntFmy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EsyntFmy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EsyntFmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EsyntFmy.Location = New System.Drawing.Point(444, 384)
        Me.EsyntFmy.MaxLength = 5
        Me.EsyntFmy.Name = "EsyntFmy"
        Me.EsyntFmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsyntFmy.Size = New System.Drawing.Size(50, 15)
        Me.EsyntFmy.TabIndex = 108
        Me.EsyntFmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Edaskal
        '
        Me.Edaskal.BackColor = System.Drawing.SystemColors.Window
        Me.Edaskal.Cursor = System.Windows.Forms.Cursors.Default
        Me.Edaskal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Edaskal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Edaskal.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Edaskal.Location = New System.Drawing.Point(253, 361)
        Me.Edaskal.Name = "Edaskal"
        Me.Edaskal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Edaskal.Size = New System.Drawing.Size(53, 24)
        Me.Edaskal.TabIndex = 104
        '
        'Etsmede
        '
        Me.Etsmede.BackColor = System.Drawing.SystemColors.Window
        Me.Etsmede.Cursor = System.Windows.Forms.Cursors.Default
        Me.Etsmede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Etsmede.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etsmede.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Etsmede.Location = New System.Drawing.Point(253, 339)
        Me.Etsmede.Name = "Etsmede"
        Me.Etsmede.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etsmede.Size = New System.Drawing.Size(53, 24)
        Me.Etsmede.TabIndex = 103
        '
        'Find33
        '
        Me.Find33.BackColor = System.Drawing.SystemColors.Control
        Me.Find33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find33.Image = CType(resources.GetObject("Find33.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find33, CType(33, Short))
        Me.Find33.Location = New System.Drawing.Point(103, 300)
        Me.Find33.Name = "Find33"
        Me.Find33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find33.Size = New System.Drawing.Size(16, 16)
        Me.Find33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find33.TabIndex = 476
        Me.Find33.TabStop = False
        '
        'EapolTyp
        '
        Me.EapolTyp.BackColor = System.Drawing.SystemColors.Window
        Me.EapolTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.EapolTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EapolTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EapolTyp.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EapolTyp.Location = New System.Drawing.Point(253, 316)
        Me.EapolTyp.Name = "EapolTyp"
        Me.EapolTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EapolTyp.Size = New System.Drawing.Size(53, 24)
        Me.EapolTyp.TabIndex = 102
        '
        'Eprosayx
        '
        Me.Eprosayx.BackColor = System.Drawing.SystemColors.Window
        Me.Eprosayx.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eprosayx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eprosayx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eprosayx.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eprosayx.Location = New System.Drawing.Point(757, 193)
        Me.Eprosayx.Name = "Eprosayx"
        Me.Eprosayx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eprosayx.Size = New System.Drawing.Size(53, 24)
        Me.Eprosayx.TabIndex = 123
        '
        'Emee
        '
        Me.Emee.BackColor = System.Drawing.SystemColors.Window
        Me.Emee.Cursor = System.Windows.Forms.Cursors.Default
        Me.Emee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Emee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Emee.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Emee.Location = New System.Drawing.Point(757, 169)
        Me.Emee.Name = "Emee"
        Me.Emee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Emee.Size = New System.Drawing.Size(53, 24)
        Me.Emee.TabIndex = 122
        '
        'Eeee
        '
        Me.Eeee.BackColor = System.Drawing.SystemColors.Window
        Me.Eeee.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eeee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eeee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eeee.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eeee.Location = New System.Drawing.Point(757, 145)
        Me.Eeee.Name = "Eeee"
        Me.Eeee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eeee.Size = New System.Drawing.Size(53, 24)
        Me.Eeee.TabIndex = 121
        '
        'Eepox
        '
        Me.Eepox.BackColor = System.Drawing.SystemColors.Window
        Me.Eepox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eepox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepox.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eepox.Location = New System.Drawing.Point(758, 121)
        Me.Eepox.Name = "Eepox"
        Me.Eepox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepox.Size = New System.Drawing.Size(53, 24)
        Me.Eepox.TabIndex = 120
        '
        'EamoibTekm
        '
        Me.EamoibTekm.BackColor = System.Drawing.SystemColors.Window
        Me.EamoibTekm.Cursor = System.Windows.Forms.Cursors.Default
        Me.EamoibTekm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EamoibTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EamoibTekm.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EamoibTekm.Location = New System.Drawing.Point(758, 97)
        Me.EamoibTekm.Name = "EamoibTekm"
        Me.EamoibTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EamoibTekm.Size = New System.Drawing.Size(53, 24)
        Me.EamoibTekm.TabIndex = 119
        '
        'EeisfTekm
        '
        Me.EeisfTekm.BackColor = System.Drawing.SystemColors.Window
        Me.EeisfTekm.Cursor = System.Windows.Forms.Cursors.Default
        Me.EeisfTekm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EeisfTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeisfTekm.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EeisfTekm.Location = New System.Drawing.Point(757, 73)
        Me.EeisfTekm.Name = "EeisfTekm"
        Me.EeisfTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeisfTekm.Size = New System.Drawing.Size(53, 24)
        Me.EeisfTekm.TabIndex = 118
        '
        'EorioAsf
        '
        Me.EorioAsf.BackColor = System.Drawing.SystemColors.Window
        Me.EorioAsf.Cursor = System.Windows.Forms.Cursors.Default
        Me.EorioAsf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EorioAsf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EorioAsf.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EorioAsf.Location = New System.Drawing.Point(757, 49)
        Me.EorioAsf.Name = "EorioAsf"
        Me.EorioAsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EorioAsf.Size = New System.Drawing.Size(53, 24)
        Me.EorioAsf.TabIndex = 117
        '
        'EyperCalc
        '
        Me.EyperCalc.BackColor = System.Drawing.SystemColors.Window
        Me.EyperCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.EyperCalc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EyperCalc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EyperCalc.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EyperCalc.Location = New System.Drawing.Point(757, 25)
        Me.EyperCalc.Name = "EyperCalc"
        Me.EyperCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EyperCalc.Size = New System.Drawing.Size(53, 24)
        Me.EyperCalc.TabIndex = 116
        '
        'EypalOrom
        '
        Me.EypalOrom.BackColor = System.Drawing.SystemColors.Window
        Me.EypalOrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.EypalOrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EypalOrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EypalOrom.Items.AddRange(New Object() {"Ημερ/σθιος", "Υπάλληλος", "Ωρομίσθιος", "Ελευθ.Επαγγ.", "Αμοιβές ΔΣ", "Τρίτοι", "Φασόν"})
        Me.EypalOrom.Location = New System.Drawing.Point(757, 1)
        Me.EypalOrom.Name = "EypalOrom"
        Me.EypalOrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EypalOrom.Size = New System.Drawing.Size(113, 24)
        Me.EypalOrom.TabIndex = 115
        '
        'Eekath
        '
        Me.Eekath.BackColor = System.Drawing.SystemColors.Window
        Me.Eekath.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eekath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eekath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eekath.Items.AddRange(New Object() {"Όχι", "Ναι", "Αυτόματα", "Μηδενικός", "Φορ.Κατ.Εξ.", "Μετ.Φορ.Κατ."})
        Me.Eekath.Location = New System.Drawing.Point(757, 217)
        Me.Eekath.Name = "Eekath"
        Me.Eekath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eekath.Size = New System.Drawing.Size(113, 24)
        Me.Eekath.TabIndex = 124
        '
        'Eplhres
        '
        Me.Eplhres.BackColor = System.Drawing.SystemColors.Window
        Me.Eplhres.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eplhres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eplhres.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eplhres.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eplhres.Location = New System.Drawing.Point(757, 241)
        Me.Eplhres.Name = "Eplhres"
        Me.Eplhres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eplhres.Size = New System.Drawing.Size(53, 24)
        Me.Eplhres.TabIndex = 125
        '
        'Efull
        '
        Me.Efull.BackColor = System.Drawing.SystemColors.Window
        Me.Efull.Cursor = System.Windows.Forms.Cursors.Default
        Me.Efull.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Efull.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efull.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Efull.Location = New System.Drawing.Point(757, 265)
        Me.Efull.Name = "Efull"
        Me.Efull.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efull.Size = New System.Drawing.Size(53, 24)
        Me.Efull.TabIndex = 126
        '
        'Eweek
        '
        Me.Eweek.BackColor = System.Drawing.SystemColors.Window
        Me.Eweek.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eweek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eweek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eweek.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.Eweek.Location = New System.Drawing.Point(757, 289)
        Me.Eweek.Name = "Eweek"
        Me.Eweek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eweek.Size = New System.Drawing.Size(53, 24)
        Me.Eweek.TabIndex = 127
        '
        'Ehours
        '
        Me.Ehours.BackColor = System.Drawing.SystemColors.Window
        Me.Ehours.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ehours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ehours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ehours.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "1.5", "2.5", "3.5", "4.5", "5.5", "6.5", "7.5"})
        Me.Ehours.Location = New System.Drawing.Point(757, 313)
        Me.Ehours.Name = "Ehours"
        Me.Ehours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ehours.Size = New System.Drawing.Size(53, 24)
        Me.Ehours.TabIndex = 128
        '
        'EyperTekm
        '
        Me.EyperTekm.AcceptsReturn = True
        Me.EyperTekm.BackColor = System.Drawing.SystemColors.Window
        Me.EyperTekm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EyperTekm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EyperTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EyperTekm.Location = New System.Drawing.Point(757, 384)
        Me.EyperTekm.MaxLength = 6
        Me.EyperTekm.Name = "EyperTekm"
        Me.EyperTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EyperTekm.Size = New System.Drawing.Size(50, 15)
        Me.EyperTekm.TabIndex = 131
        Me.EyperTekm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find27
        '
        Me.Find27.BackColor = System.Drawing.SystemColors.Control
        Me.Find27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find27.Image = CType(resources.GetObject("Find27.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find27, CType(27, Short))
        Me.Find27.Location = New System.Drawing.Point(290, 276)
        Me.Find27.Name = "Find27"
        Me.Find27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find27.Size = New System.Drawing.Size(16, 16)
        Me.Find27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find27.TabIndex = 377
        Me.Find27.TabStop = False
        '
        'EapolProyp
        '
        Me.EapolProyp.AcceptsReturn = True
        Me.EapolProyp.BackColor = System.Drawing.SystemColors.Window
        Me.EapolProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EapolProyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EapolProyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EapolProyp.Location = New System.Drawing.Point(757, 363)
        Me.EapolProyp.MaxLength = 5
        Me.EapolProyp.Name = "EapolProyp"
        Me.EapolProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EapolProyp.Size = New System.Drawing.Size(50, 15)
        Me.EapolProyp.TabIndex = 130
        Me.EapolProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EgenProyp
        '
        Me.EgenProyp.AcceptsReturn = True
        Me.EgenProyp.BackColor = System.Drawing.SystemColors.Window
        Me.EgenProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EgenProyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EgenProyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EgenProyp.Location = New System.Drawing.Point(757, 342)
        Me.EgenProyp.MaxLength = 5
        Me.EgenProyp.Name = "EgenProyp"
        Me.EgenProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EgenProyp.Size = New System.Drawing.Size(50, 15)
        Me.EgenProyp.TabIndex = 129
        Me.EgenProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EasfKlash
        '
        Me.EasfKlash.AcceptsReturn = True
        Me.EasfKlash.BackColor = System.Drawing.SystemColors.Window
        Me.EasfKlash.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EasfKlash.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EasfKlash.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EasfKlash.Location = New System.Drawing.Point(312, 276)
        Me.EasfKlash.MaxLength = 2
        Me.EasfKlash.Name = "EasfKlash"
        Me.EasfKlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EasfKlash.Size = New System.Drawing.Size(20, 15)
        Me.EasfKlash.TabIndex = 99
        Me.EasfKlash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Eamk
        '
        Me.Eamk.AcceptsReturn = True
        Me.Eamk.BackColor = System.Drawing.SystemColors.Window
        Me.Eamk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eamk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eamk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eamk.Location = New System.Drawing.Point(279, 297)
        Me.Eamk.MaxLength = 11
        Me.Eamk.Name = "Eamk"
        Me.Eamk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eamk.Size = New System.Drawing.Size(114, 15)
        Me.Eamk.TabIndex = 101
        '
        'EeidAsf
        '
        Me.EeidAsf.AcceptsReturn = True
        Me.EeidAsf.BackColor = System.Drawing.SystemColors.Window
        Me.EeidAsf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EeidAsf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EeidAsf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeidAsf.Location = New System.Drawing.Point(125, 297)
        Me.EeidAsf.MaxLength = 2
        Me.EeidAsf.Name = "EeidAsf"
        Me.EeidAsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeidAsf.Size = New System.Drawing.Size(20, 15)
        Me.EeidAsf.TabIndex = 100
        '
        'EasfHm
        '
        Me.EasfHm.AcceptsReturn = True
        Me.EasfHm.BackColor = System.Drawing.SystemColors.Window
        Me.EasfHm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EasfHm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EasfHm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EasfHm.Location = New System.Drawing.Point(125, 277)
        Me.EasfHm.MaxLength = 2
        Me.EasfHm.Name = "EasfHm"
        Me.EasfHm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EasfHm.Size = New System.Drawing.Size(20, 15)
        Me.EasfHm.TabIndex = 98
        Me.EasfHm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EepidPoso4
        '
        Me.EepidPoso4.AcceptsReturn = True
        Me.EepidPoso4.BackColor = System.Drawing.SystemColors.Window
        Me.EepidPoso4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidPoso4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidPoso4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidPoso.SetIndex(Me.EepidPoso4, CType(4, Short))
        Me.EepidPoso4.Location = New System.Drawing.Point(269, 256)
        Me.EepidPoso4.MaxLength = 10
        Me.EepidPoso4.Name = "EepidPoso4"
        Me.EepidPoso4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidPoso4.Size = New System.Drawing.Size(99, 15)
        Me.EepidPoso4.TabIndex = 97
        Me.EepidPoso4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find26
        '
        Me.Find26.BackColor = System.Drawing.SystemColors.Control
        Me.Find26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find26.Image = CType(resources.GetObject("Find26.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find26, CType(26, Short))
        Me.Find26.Location = New System.Drawing.Point(4, 256)
        Me.Find26.Name = "Find26"
        Me.Find26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find26.Size = New System.Drawing.Size(16, 16)
        Me.Find26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find26.TabIndex = 369
        Me.Find26.TabStop = False
        '
        'EepidCod4
        '
        Me.EepidCod4.AcceptsReturn = True
        Me.EepidCod4.BackColor = System.Drawing.SystemColors.Window
        Me.EepidCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidCod.SetIndex(Me.EepidCod4, CType(4, Short))
        Me.EepidCod4.Location = New System.Drawing.Point(25, 256)
        Me.EepidCod4.MaxLength = 4
        Me.EepidCod4.Name = "EepidCod4"
        Me.EepidCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidCod4.Size = New System.Drawing.Size(40, 15)
        Me.EepidCod4.TabIndex = 96
        '
        'EepidPoso3
        '
        Me.EepidPoso3.AcceptsReturn = True
        Me.EepidPoso3.BackColor = System.Drawing.SystemColors.Window
        Me.EepidPoso3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidPoso3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidPoso3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidPoso.SetIndex(Me.EepidPoso3, CType(3, Short))
        Me.EepidPoso3.Location = New System.Drawing.Point(269, 235)
        Me.EepidPoso3.MaxLength = 10
        Me.EepidPoso3.Name = "EepidPoso3"
        Me.EepidPoso3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidPoso3.Size = New System.Drawing.Size(99, 15)
        Me.EepidPoso3.TabIndex = 95
        Me.EepidPoso3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find25
        '
        Me.Find25.BackColor = System.Drawing.SystemColors.Control
        Me.Find25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find25.Image = CType(resources.GetObject("Find25.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find25, CType(25, Short))
        Me.Find25.Location = New System.Drawing.Point(4, 235)
        Me.Find25.Name = "Find25"
        Me.Find25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find25.Size = New System.Drawing.Size(16, 16)
        Me.Find25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find25.TabIndex = 368
        Me.Find25.TabStop = False
        '
        'EepidCod3
        '
        Me.EepidCod3.AcceptsReturn = True
        Me.EepidCod3.BackColor = System.Drawing.SystemColors.Window
        Me.EepidCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidCod.SetIndex(Me.EepidCod3, CType(3, Short))
        Me.EepidCod3.Location = New System.Drawing.Point(25, 235)
        Me.EepidCod3.MaxLength = 4
        Me.EepidCod3.Name = "EepidCod3"
        Me.EepidCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidCod3.Size = New System.Drawing.Size(40, 15)
        Me.EepidCod3.TabIndex = 94
        '
        'EepidPoso2
        '
        Me.EepidPoso2.AcceptsReturn = True
        Me.EepidPoso2.BackColor = System.Drawing.SystemColors.Window
        Me.EepidPoso2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidPoso2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidPoso2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidPoso.SetIndex(Me.EepidPoso2, CType(2, Short))
        Me.EepidPoso2.Location = New System.Drawing.Point(269, 214)
        Me.EepidPoso2.MaxLength = 10
        Me.EepidPoso2.Name = "EepidPoso2"
        Me.EepidPoso2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidPoso2.Size = New System.Drawing.Size(99, 15)
        Me.EepidPoso2.TabIndex = 93
        Me.EepidPoso2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find24
        '
        Me.Find24.BackColor = System.Drawing.SystemColors.Control
        Me.Find24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find24.Image = CType(resources.GetObject("Find24.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find24, CType(24, Short))
        Me.Find24.Location = New System.Drawing.Point(4, 214)
        Me.Find24.Name = "Find24"
        Me.Find24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find24.Size = New System.Drawing.Size(16, 16)
        Me.Find24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find24.TabIndex = 367
        Me.Find24.TabStop = False
        '
        'EepidCod2
        '
        Me.EepidCod2.AcceptsReturn = True
        Me.EepidCod2.BackColor = System.Drawing.SystemColors.Window
        Me.EepidCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidCod.SetIndex(Me.EepidCod2, CType(2, Short))
        Me.EepidCod2.Location = New System.Drawing.Point(25, 214)
        Me.EepidCod2.MaxLength = 4
        Me.EepidCod2.Name = "EepidCod2"
        Me.EepidCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidCod2.Size = New System.Drawing.Size(40, 15)
        Me.EepidCod2.TabIndex = 92
        '
        'EepidPoso1
        '
        Me.EepidPoso1.AcceptsReturn = True
        Me.EepidPoso1.BackColor = System.Drawing.SystemColors.Window
        Me.EepidPoso1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidPoso1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidPoso1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidPoso.SetIndex(Me.EepidPoso1, CType(1, Short))
        Me.EepidPoso1.Location = New System.Drawing.Point(269, 193)
        Me.EepidPoso1.MaxLength = 10
        Me.EepidPoso1.Name = "EepidPoso1"
        Me.EepidPoso1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidPoso1.Size = New System.Drawing.Size(99, 15)
        Me.EepidPoso1.TabIndex = 91
        Me.EepidPoso1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find23
        '
        Me.Find23.BackColor = System.Drawing.SystemColors.Control
        Me.Find23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find23.Image = CType(resources.GetObject("Find23.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find23, CType(23, Short))
        Me.Find23.Location = New System.Drawing.Point(4, 193)
        Me.Find23.Name = "Find23"
        Me.Find23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find23.Size = New System.Drawing.Size(16, 16)
        Me.Find23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find23.TabIndex = 366
        Me.Find23.TabStop = False
        '
        'EepidCod1
        '
        Me.EepidCod1.AcceptsReturn = True
        Me.EepidCod1.BackColor = System.Drawing.SystemColors.Window
        Me.EepidCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidCod.SetIndex(Me.EepidCod1, CType(1, Short))
        Me.EepidCod1.Location = New System.Drawing.Point(25, 193)
        Me.EepidCod1.MaxLength = 4
        Me.EepidCod1.Name = "EepidCod1"
        Me.EepidCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidCod1.Size = New System.Drawing.Size(40, 15)
        Me.EepidCod1.TabIndex = 90
        '
        'EepidPoso0
        '
        Me.EepidPoso0.AcceptsReturn = True
        Me.EepidPoso0.BackColor = System.Drawing.SystemColors.Window
        Me.EepidPoso0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidPoso0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidPoso0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidPoso.SetIndex(Me.EepidPoso0, CType(0, Short))
        Me.EepidPoso0.Location = New System.Drawing.Point(269, 172)
        Me.EepidPoso0.MaxLength = 10
        Me.EepidPoso0.Name = "EepidPoso0"
        Me.EepidPoso0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidPoso0.Size = New System.Drawing.Size(99, 15)
        Me.EepidPoso0.TabIndex = 89
        Me.EepidPoso0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find22
        '
        Me.Find22.BackColor = System.Drawing.SystemColors.Control
        Me.Find22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find22.Image = CType(resources.GetObject("Find22.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find22, CType(22, Short))
        Me.Find22.Location = New System.Drawing.Point(4, 172)
        Me.Find22.Name = "Find22"
        Me.Find22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find22.Size = New System.Drawing.Size(16, 16)
        Me.Find22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find22.TabIndex = 364
        Me.Find22.TabStop = False
        '
        'EepidCod0
        '
        Me.EepidCod0.AcceptsReturn = True
        Me.EepidCod0.BackColor = System.Drawing.SystemColors.Window
        Me.EepidCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EepidCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EepidCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EepidCod.SetIndex(Me.EepidCod0, CType(0, Short))
        Me.EepidCod0.Location = New System.Drawing.Point(25, 172)
        Me.EepidCod0.MaxLength = 4
        Me.EepidCod0.Name = "EepidCod0"
        Me.EepidCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidCod0.Size = New System.Drawing.Size(40, 15)
        Me.EepidCod0.TabIndex = 88
        '
        'EtamCod0
        '
        Me.EtamCod0.AcceptsReturn = True
        Me.EtamCod0.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod0, CType(0, Short))
        Me.EtamCod0.Location = New System.Drawing.Point(25, 25)
        Me.EtamCod0.MaxLength = 4
        Me.EtamCod0.Name = "EtamCod0"
        Me.EtamCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod0.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod0.TabIndex = 76
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(4, 25)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 290
        Me.Find10.TabStop = False
        '
        'EariMhtr0
        '
        Me.EariMhtr0.AcceptsReturn = True
        Me.EariMhtr0.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr0, CType(0, Short))
        Me.EariMhtr0.Location = New System.Drawing.Point(359, 25)
        Me.EariMhtr0.MaxLength = 15
        Me.EariMhtr0.Name = "EariMhtr0"
        Me.EariMhtr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr0.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr0.TabIndex = 77
        '
        'EtamCod1
        '
        Me.EtamCod1.AcceptsReturn = True
        Me.EtamCod1.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod1, CType(1, Short))
        Me.EtamCod1.Location = New System.Drawing.Point(25, 46)
        Me.EtamCod1.MaxLength = 4
        Me.EtamCod1.Name = "EtamCod1"
        Me.EtamCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod1.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod1.TabIndex = 78
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(4, 46)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 289
        Me.Find11.TabStop = False
        '
        'EariMhtr1
        '
        Me.EariMhtr1.AcceptsReturn = True
        Me.EariMhtr1.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr1, CType(1, Short))
        Me.EariMhtr1.Location = New System.Drawing.Point(359, 46)
        Me.EariMhtr1.MaxLength = 15
        Me.EariMhtr1.Name = "EariMhtr1"
        Me.EariMhtr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr1.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr1.TabIndex = 79
        '
        'EtamCod2
        '
        Me.EtamCod2.AcceptsReturn = True
        Me.EtamCod2.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod2, CType(2, Short))
        Me.EtamCod2.Location = New System.Drawing.Point(25, 67)
        Me.EtamCod2.MaxLength = 4
        Me.EtamCod2.Name = "EtamCod2"
        Me.EtamCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod2.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod2.TabIndex = 80
        '
        'Find12
        '
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(4, 67)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 288
        Me.Find12.TabStop = False
        '
        'EariMhtr2
        '
        Me.EariMhtr2.AcceptsReturn = True
        Me.EariMhtr2.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr2, CType(2, Short))
        Me.EariMhtr2.Location = New System.Drawing.Point(359, 67)
        Me.EariMhtr2.MaxLength = 15
        Me.EariMhtr2.Name = "EariMhtr2"
        Me.EariMhtr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr2.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr2.TabIndex = 81
        '
        'EtamCod3
        '
        Me.EtamCod3.AcceptsReturn = True
        Me.EtamCod3.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod3, CType(3, Short))
        Me.EtamCod3.Location = New System.Drawing.Point(25, 88)
        Me.EtamCod3.MaxLength = 4
        Me.EtamCod3.Name = "EtamCod3"
        Me.EtamCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod3.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod3.TabIndex = 82
        '
        'Find13
        '
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(4, 88)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 287
        Me.Find13.TabStop = False
        '
        'EariMhtr3
        '
        Me.EariMhtr3.AcceptsReturn = True
        Me.EariMhtr3.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr3, CType(3, Short))
        Me.EariMhtr3.Location = New System.Drawing.Point(359, 88)
        Me.EariMhtr3.MaxLength = 15
        Me.EariMhtr3.Name = "EariMhtr3"
        Me.EariMhtr3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr3.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr3.TabIndex = 83
        '
        'EtamCod4
        '
        Me.EtamCod4.AcceptsReturn = True
        Me.EtamCod4.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod4, CType(4, Short))
        Me.EtamCod4.Location = New System.Drawing.Point(25, 109)
        Me.EtamCod4.MaxLength = 4
        Me.EtamCod4.Name = "EtamCod4"
        Me.EtamCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod4.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod4.TabIndex = 84
        '
        'Find14
        '
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(4, 109)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(16, 16)
        Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find14.TabIndex = 286
        Me.Find14.TabStop = False
        '
        'EariMhtr4
        '
        Me.EariMhtr4.AcceptsReturn = True
        Me.EariMhtr4.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr4, CType(4, Short))
        Me.EariMhtr4.Location = New System.Drawing.Point(359, 109)
        Me.EariMhtr4.MaxLength = 15
        Me.EariMhtr4.Name = "EariMhtr4"
        Me.EariMhtr4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr4.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr4.TabIndex = 85
        '
        'EtamCod5
        '
        Me.EtamCod5.AcceptsReturn = True
        Me.EtamCod5.BackColor = System.Drawing.SystemColors.Window
        Me.EtamCod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtamCod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtamCod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtamCod.SetIndex(Me.EtamCod5, CType(5, Short))
        Me.EtamCod5.Location = New System.Drawing.Point(25, 130)
        Me.EtamCod5.MaxLength = 4
        Me.EtamCod5.Name = "EtamCod5"
        Me.EtamCod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtamCod5.Size = New System.Drawing.Size(40, 15)
        Me.EtamCod5.TabIndex = 86
        '
        'Find15
        '
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(4, 130)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 285
        Me.Find15.TabStop = False
        '
        'EariMhtr5
        '
        Me.EariMhtr5.AcceptsReturn = True
        Me.EariMhtr5.BackColor = System.Drawing.SystemColors.Window
        Me.EariMhtr5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EariMhtr5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EariMhtr5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EariMhtr.SetIndex(Me.EariMhtr5, CType(5, Short))
        Me.EariMhtr5.Location = New System.Drawing.Point(359, 130)
        Me.EariMhtr5.MaxLength = 15
        Me.EariMhtr5.Name = "EariMhtr5"
        Me.EariMhtr5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EariMhtr5.Size = New System.Drawing.Size(135, 15)
        Me.EariMhtr5.TabIndex = 87
        '
        'Find18
        '
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(4, 409)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 284
        Me.Find18.TabStop = False
        '
        'Ekad
        '
        Me.Ekad.AcceptsReturn = True
        Me.Ekad.BackColor = System.Drawing.SystemColors.Window
        Me.Ekad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ekad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ekad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ekad.Location = New System.Drawing.Point(25, 409)
        Me.Ekad.MaxLength = 4
        Me.Ekad.Name = "Ekad"
        Me.Ekad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ekad.Size = New System.Drawing.Size(40, 15)
        Me.Ekad.TabIndex = 109
        '
        'Find19
        '
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(67, 409)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 283
        Me.Find19.TabStop = False
        '
        'EkadEid0
        '
        Me.EkadEid0.AcceptsReturn = True
        Me.EkadEid0.BackColor = System.Drawing.SystemColors.Window
        Me.EkadEid0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EkadEid0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EkadEid0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EkadEid0.Location = New System.Drawing.Point(88, 409)
        Me.EkadEid0.MaxLength = 6
        Me.EkadEid0.Name = "EkadEid0"
        Me.EkadEid0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkadEid0.Size = New System.Drawing.Size(60, 15)
        Me.EkadEid0.TabIndex = 110
        '
        'Lbl125
        '
        Me.Lbl125.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl125.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl125.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl125, CType(125, Short))
        Me.Lbl125.Location = New System.Drawing.Point(324, 360)
        Me.Lbl125.Name = "Lbl125"
        Me.Lbl125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl125.Size = New System.Drawing.Size(114, 18)
        Me.Lbl125.TabIndex = 515
        Me.Lbl125.Text = "45 λεπτη/ώρα:"
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
    End Sub
#End Region
End Class
