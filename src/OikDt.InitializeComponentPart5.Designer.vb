Partial Class OikDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(OikDt))
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(636, 92)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(171, 18)
        Me.Lbl39.TabIndex = 321
        Me.Lbl39.Text = "Αποδοχές:"
        '
        'Lbl48
        '
        Me.Lbl48.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl48, CType(48, Short))
        Me.Lbl48.Location = New System.Drawing.Point(636, 113)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl48.Size = New System.Drawing.Size(171, 18)
        Me.Lbl48.TabIndex = 322
        Me.Lbl48.Text = "Εισφορές Εργαζ/νου:"
        '
        'Lbl56
        '
        Me.Lbl56.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl56, CType(56, Short))
        Me.Lbl56.Location = New System.Drawing.Point(637, 134)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl56.Size = New System.Drawing.Size(170, 18)
        Me.Lbl56.TabIndex = 323
        Me.Lbl56.Text = "Εισφορές Εργοδότη:"
        '
        'Lbl57
        '
        Me.Lbl57.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl57, CType(57, Short))
        Me.Lbl57.Location = New System.Drawing.Point(637, 155)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl57.Size = New System.Drawing.Size(170, 18)
        Me.Lbl57.TabIndex = 324
        Me.Lbl57.Text = "Από Ημ/νία Απασχ/ης:"
        '
        'Lbl60
        '
        Me.Lbl60.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl60, CType(60, Short))
        Me.Lbl60.Location = New System.Drawing.Point(637, 176)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl60.Size = New System.Drawing.Size(170, 18)
        Me.Lbl60.TabIndex = 325
        Me.Lbl60.Text = "Εως Ημ/νία Απασχ/ης:"
        '
        'OkadEidLekt
        '
        Me.OkadEidLekt.BackColor = System.Drawing.SystemColors.Window
        Me.OkadEidLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.OkadEidLekt.Enabled = False
        Me.OkadEidLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OkadEidLekt.Location = New System.Drawing.Point(109, 302)
        Me.OkadEidLekt.Name = "OkadEidLekt"
        Me.OkadEidLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkadEidLekt.Size = New System.Drawing.Size(800, 18)
        Me.OkadEidLekt.TabIndex = 171
        '
        'Lbl115
        '
        Me.Lbl115.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl115, CType(115, Short))
        Me.Lbl115.Location = New System.Drawing.Point(4, 281)
        Me.Lbl115.Name = "Lbl115"
        Me.Lbl115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl115.Size = New System.Drawing.Size(160, 18)
        Me.Lbl115.TabIndex = 330
        Me.Lbl115.Text = "ΚΑΔ  Ειδικότητα:"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 197)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(178, 18)
        Me.Lbl19.TabIndex = 332
        Me.Lbl19.Text = "ΙKA εκτελ/σης έργου:"
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl52, CType(52, Short))
        Me.Lbl52.Location = New System.Drawing.Point(321, 197)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl52.Size = New System.Drawing.Size(168, 18)
        Me.Lbl52.TabIndex = 333
        Me.Lbl52.Text = "ΙKA εκτελ/σης έργου:"
        '
        'Lbl61
        '
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(636, 197)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(171, 18)
        Me.Lbl61.TabIndex = 334
        Me.Lbl61.Text = "ΙKA εκτελ/σης έργου:"
        '
        'AikaPer0
        '
        Me.AikaPer0.BackColor = System.Drawing.SystemColors.Window
        Me.AikaPer0.Cursor = System.Windows.Forms.Cursors.Default
        Me.AikaPer0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AikaPer.SetIndex(Me.AikaPer0, CType(0, Short))
        Me.AikaPer0.Location = New System.Drawing.Point(4, 218)
        Me.AikaPer0.Name = "AikaPer0"
        Me.AikaPer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AikaPer0.Size = New System.Drawing.Size(289, 18)
        Me.AikaPer0.TabIndex = 338
        '
        'AikaPer1
        '
        Me.AikaPer1.BackColor = System.Drawing.SystemColors.Window
        Me.AikaPer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.AikaPer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AikaPer.SetIndex(Me.AikaPer1, CType(1, Short))
        Me.AikaPer1.Location = New System.Drawing.Point(321, 218)
        Me.AikaPer1.Name = "AikaPer1"
        Me.AikaPer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AikaPer1.Size = New System.Drawing.Size(289, 18)
        Me.AikaPer1.TabIndex = 339
        '
        'AikaPer2
        '
        Me.AikaPer2.BackColor = System.Drawing.SystemColors.Window
        Me.AikaPer2.Cursor = System.Windows.Forms.Cursors.Default
        Me.AikaPer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AikaPer.SetIndex(Me.AikaPer2, CType(2, Short))
        Me.AikaPer2.Location = New System.Drawing.Point(636, 218)
        Me.AikaPer2.Name = "AikaPer2"
        Me.AikaPer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AikaPer2.Size = New System.Drawing.Size(289, 18)
        Me.AikaPer2.TabIndex = 340
        '
        'OlockApd
        '
        Me.OlockApd.BackColor = System.Drawing.SystemColors.Window
        Me.OlockApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.OlockApd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.OlockApd.Enabled = False
        Me.OlockApd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OlockApd.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.OlockApd.Location = New System.Drawing.Point(176, 357)
        Me.OlockApd.Name = "OlockApd"
        Me.OlockApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OlockApd.Size = New System.Drawing.Size(53, 24)
        Me.OlockApd.TabIndex = 170
        '
        'Cal15
        '
        Me.Cal15.BackColor = System.Drawing.SystemColors.Control
        Me.Cal15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal15.Image = CType(resources.GetObject("Cal15.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal15, CType(15, Short))
        Me.Cal15.Location = New System.Drawing.Point(291, 176)
        Me.Cal15.Name = "Cal15"
        Me.Cal15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal15.Size = New System.Drawing.Size(20, 20)
        Me.Cal15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal15.TabIndex = 281
        Me.Cal15.TabStop = False
        '
        'Cal12
        '
        Me.Cal12.BackColor = System.Drawing.SystemColors.Control
        Me.Cal12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal12.Image = CType(resources.GetObject("Cal12.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal12, CType(12, Short))
        Me.Cal12.Location = New System.Drawing.Point(291, 155)
        Me.Cal12.Name = "Cal12"
        Me.Cal12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal12.Size = New System.Drawing.Size(20, 20)
        Me.Cal12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal12.TabIndex = 282
        Me.Cal12.TabStop = False
        '
        'Aeos0
        '
        Me.Aeos0.AcceptsReturn = True
        Me.Aeos0.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos0, CType(0, Short))
        Me.Aeos0.Location = New System.Drawing.Point(188, 176)
        Me.Aeos0.MaxLength = 10
        Me.Aeos0.Name = "Aeos0"
        Me.Aeos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos0.Size = New System.Drawing.Size(99, 15)
        Me.Aeos0.TabIndex = 144
        '
        'Aapo0
        '
        Me.Aapo0.AcceptsReturn = True
        Me.Aapo0.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo0, CType(0, Short))
        Me.Aapo0.Location = New System.Drawing.Point(187, 155)
        Me.Aapo0.MaxLength = 10
        Me.Aapo0.Name = "Aapo0"
        Me.Aapo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo0.Size = New System.Drawing.Size(99, 15)
        Me.Aapo0.TabIndex = 143
        '
        'AergodAx0
        '
        Me.AergodAx0.AcceptsReturn = True
        Me.AergodAx0.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx0, CType(0, Short))
        Me.AergodAx0.Location = New System.Drawing.Point(187, 134)
        Me.AergodAx0.MaxLength = 10
        Me.AergodAx0.Name = "AergodAx0"
        Me.AergodAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx0.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx0.TabIndex = 142
        Me.AergodAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AergazAx0
        '
        Me.AergazAx0.AcceptsReturn = True
        Me.AergazAx0.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx0, CType(0, Short))
        Me.AergazAx0.Location = New System.Drawing.Point(187, 113)
        Me.AergazAx0.MaxLength = 10
        Me.AergazAx0.Name = "AergazAx0"
        Me.AergazAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx0.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx0.TabIndex = 141
        Me.AergazAx0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aapod0
        '
        Me.Aapod0.AcceptsReturn = True
        Me.Aapod0.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod0, CType(0, Short))
        Me.Aapod0.Location = New System.Drawing.Point(187, 92)
        Me.Aapod0.MaxLength = 10
        Me.Aapod0.Name = "Aapod0"
        Me.Aapod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod0.Size = New System.Drawing.Size(99, 15)
        Me.Aapod0.TabIndex = 140
        Me.Aapod0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Apaket0
        '
        Me.Apaket0.AcceptsReturn = True
        Me.Apaket0.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket0, CType(0, Short))
        Me.Apaket0.Location = New System.Drawing.Point(187, 71)
        Me.Apaket0.MaxLength = 6
        Me.Apaket0.Name = "Apaket0"
        Me.Apaket0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket0.Size = New System.Drawing.Size(60, 15)
        Me.Apaket0.TabIndex = 139
        '
        'Ahmer0
        '
        Me.Ahmer0.AcceptsReturn = True
        Me.Ahmer0.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer0, CType(0, Short))
        Me.Ahmer0.Location = New System.Drawing.Point(187, 50)
        Me.Ahmer0.MaxLength = 6
        Me.Ahmer0.Name = "Ahmer0"
        Me.Ahmer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer0.Size = New System.Drawing.Size(60, 15)
        Me.Ahmer0.TabIndex = 138
        Me.Ahmer0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Adays0
        '
        Me.Adays0.AcceptsReturn = True
        Me.Adays0.BackColor = System.Drawing.SystemColors.Window
        Me.Adays0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays0, CType(0, Short))
        Me.Adays0.Location = New System.Drawing.Point(187, 28)
        Me.Adays0.MaxLength = 2
        Me.Adays0.Name = "Adays0"
        Me.Adays0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays0.Size = New System.Drawing.Size(20, 15)
        Me.Adays0.TabIndex = 137
        Me.Adays0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ApdType0
        '
        Me.ApdType0.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType0, CType(0, Short))
        Me.ApdType0.Items.AddRange(New Object() {"Τακτικές", "Ασθένεια", "Αναδρομικά", "Υπερωρίες", "Λοιπές"})
        Me.ApdType0.Location = New System.Drawing.Point(187, 2)
        Me.ApdType0.Name = "ApdType0"
        Me.ApdType0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType0.Size = New System.Drawing.Size(124, 24)
        Me.ApdType0.TabIndex = 136
        '
        'NextApd
        '
        Me.NextApd.BackColor = System.Drawing.SystemColors.Control
        Me.NextApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextApd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextApd.Location = New System.Drawing.Point(86, 381)
        Me.NextApd.Name = "NextApd"
        Me.NextApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextApd.Size = New System.Drawing.Size(82, 22)
        Me.NextApd.TabIndex = 283
        Me.NextApd.Text = "Επόμενη"
        Me.NextApd.UseVisualStyleBackColor = False
        '
        'PrevApd
        '
        Me.PrevApd.BackColor = System.Drawing.SystemColors.Control
        Me.PrevApd.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevApd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevApd.Location = New System.Drawing.Point(5, 381)
        Me.PrevApd.Name = "PrevApd"
        Me.PrevApd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevApd.Size = New System.Drawing.Size(82, 22)
        Me.PrevApd.TabIndex = 284
        Me.PrevApd.Text = "Προηγ/νη"
        Me.PrevApd.UseVisualStyleBackColor = False
        '
        'ApdType1
        '
        Me.ApdType1.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType1, CType(1, Short))
        Me.ApdType1.Items.AddRange(New Object() {"Τακτικές", "Ασθένεια", "Αναδρομικά", "Υπερωρίες", "Λοιπές"})
        Me.ApdType1.Location = New System.Drawing.Point(495, 3)
        Me.ApdType1.Name = "ApdType1"
        Me.ApdType1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType1.Size = New System.Drawing.Size(124, 24)
        Me.ApdType1.TabIndex = 146
        '
        'Adays1
        '
        Me.Adays1.AcceptsReturn = True
        Me.Adays1.BackColor = System.Drawing.SystemColors.Window
        Me.Adays1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays1, CType(1, Short))
        Me.Adays1.Location = New System.Drawing.Point(495, 28)
        Me.Adays1.MaxLength = 2
        Me.Adays1.Name = "Adays1"
        Me.Adays1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays1.Size = New System.Drawing.Size(20, 15)
        Me.Adays1.TabIndex = 147
        Me.Adays1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ahmer1
        '
        Me.Ahmer1.AcceptsReturn = True
        Me.Ahmer1.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer1, CType(1, Short))
        Me.Ahmer1.Location = New System.Drawing.Point(495, 53)
        Me.Ahmer1.MaxLength = 6
        Me.Ahmer1.Name = "Ahmer1"
        Me.Ahmer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer1.Size = New System.Drawing.Size(60, 15)
        Me.Ahmer1.TabIndex = 148
        Me.Ahmer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Apaket1
        '
        Me.Apaket1.AcceptsReturn = True
        Me.Apaket1.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket1, CType(1, Short))
        Me.Apaket1.Location = New System.Drawing.Point(495, 74)
        Me.Apaket1.MaxLength = 6
        Me.Apaket1.Name = "Apaket1"
        Me.Apaket1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket1.Size = New System.Drawing.Size(60, 15)
        Me.Apaket1.TabIndex = 149
        '
        'Aapod1
        '
        Me.Aapod1.AcceptsReturn = True
        Me.Aapod1.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod1, CType(1, Short))
        Me.Aapod1.Location = New System.Drawing.Point(495, 95)
        Me.Aapod1.MaxLength = 10
        Me.Aapod1.Name = "Aapod1"
        Me.Aapod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod1.Size = New System.Drawing.Size(99, 15)
        Me.Aapod1.TabIndex = 150
        Me.Aapod1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AergazAx1
        '
        Me.AergazAx1.AcceptsReturn = True
        Me.AergazAx1.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx1, CType(1, Short))
        Me.AergazAx1.Location = New System.Drawing.Point(495, 116)
        Me.AergazAx1.MaxLength = 10
        Me.AergazAx1.Name = "AergazAx1"
        Me.AergazAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx1.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx1.TabIndex = 151
        Me.AergazAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AergodAx1
        '
        Me.AergodAx1.AcceptsReturn = True
        Me.AergodAx1.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx1, CType(1, Short))
        Me.AergodAx1.Location = New System.Drawing.Point(495, 134)
        Me.AergodAx1.MaxLength = 10
        Me.AergodAx1.Name = "AergodAx1"
        Me.AergodAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx1.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx1.TabIndex = 152
        Me.AergodAx1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aapo1
        '
        Me.Aapo1.AcceptsReturn = True
        Me.Aapo1.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo1, CType(1, Short))
        Me.Aapo1.Location = New System.Drawing.Point(495, 155)
        Me.Aapo1.MaxLength = 10
        Me.Aapo1.Name = "Aapo1"
        Me.Aapo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo1.Size = New System.Drawing.Size(99, 15)
        Me.Aapo1.TabIndex = 153
        '
        'Aeos1
        '
        Me.Aeos1.AcceptsReturn = True
        Me.Aeos1.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos1, CType(1, Short))
        Me.Aeos1.Location = New System.Drawing.Point(495, 176)
        Me.Aeos1.MaxLength = 10
        Me.Aeos1.Name = "Aeos1"
        Me.Aeos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos1.Size = New System.Drawing.Size(99, 15)
        Me.Aeos1.TabIndex = 154
        '
        'Cal13
        '
        Me.Cal13.BackColor = System.Drawing.SystemColors.Control
        Me.Cal13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal13.Image = CType(resources.GetObject("Cal13.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal13, CType(13, Short))
        Me.Cal13.Location = New System.Drawing.Point(599, 155)
        Me.Cal13.Name = "Cal13"
        Me.Cal13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal13.Size = New System.Drawing.Size(20, 20)
        Me.Cal13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal13.TabIndex = 304
        Me.Cal13.TabStop = False
        '
        'Cal16
        '
        Me.Cal16.BackColor = System.Drawing.SystemColors.Control
        Me.Cal16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal16.Image = CType(resources.GetObject("Cal16.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal16, CType(16, Short))
        Me.Cal16.Location = New System.Drawing.Point(599, 176)
        Me.Cal16.Name = "Cal16"
        Me.Cal16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal16.Size = New System.Drawing.Size(20, 20)
        Me.Cal16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal16.TabIndex = 305
        Me.Cal16.TabStop = False
        '
        'ApdType2
        '
        Me.ApdType2.BackColor = System.Drawing.SystemColors.Window
        Me.ApdType2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApdType2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApdType2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApdType.SetIndex(Me.ApdType2, CType(2, Short))
        Me.ApdType2.Items.AddRange(New Object() {"Τακτικές", "Ασθένεια", "Αναδρομικά", "Υπερωρίες", "Λοιπές"})
        Me.ApdType2.Location = New System.Drawing.Point(813, 3)
        Me.ApdType2.Name = "ApdType2"
        Me.ApdType2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApdType2.Size = New System.Drawing.Size(124, 24)
        Me.ApdType2.TabIndex = 156
        '
        'Adays2
        '
        Me.Adays2.AcceptsReturn = True
        Me.Adays2.BackColor = System.Drawing.SystemColors.Window
        Me.Adays2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Adays2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Adays2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Adays.SetIndex(Me.Adays2, CType(2, Short))
        Me.Adays2.Location = New System.Drawing.Point(813, 29)
        Me.Adays2.MaxLength = 2
        Me.Adays2.Name = "Adays2"
        Me.Adays2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Adays2.Size = New System.Drawing.Size(20, 15)
        Me.Adays2.TabIndex = 157
        Me.Adays2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ahmer2
        '
        Me.Ahmer2.AcceptsReturn = True
        Me.Ahmer2.BackColor = System.Drawing.SystemColors.Window
        Me.Ahmer2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ahmer2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ahmer2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ahmer.SetIndex(Me.Ahmer2, CType(2, Short))
        Me.Ahmer2.Location = New System.Drawing.Point(813, 50)
        Me.Ahmer2.MaxLength = 6
        Me.Ahmer2.Name = "Ahmer2"
        Me.Ahmer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ahmer2.Size = New System.Drawing.Size(60, 15)
        Me.Ahmer2.TabIndex = 158
        Me.Ahmer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Apaket2
        '
        Me.Apaket2.AcceptsReturn = True
        Me.Apaket2.BackColor = System.Drawing.SystemColors.Window
        Me.Apaket2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apaket2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apaket2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apaket.SetIndex(Me.Apaket2, CType(2, Short))
        Me.Apaket2.Location = New System.Drawing.Point(813, 71)
        Me.Apaket2.MaxLength = 6
        Me.Apaket2.Name = "Apaket2"
        Me.Apaket2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apaket2.Size = New System.Drawing.Size(60, 15)
        Me.Apaket2.TabIndex = 159
        '
        'Aapod2
        '
        Me.Aapod2.AcceptsReturn = True
        Me.Aapod2.BackColor = System.Drawing.SystemColors.Window
        Me.Aapod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapod.SetIndex(Me.Aapod2, CType(2, Short))
        Me.Aapod2.Location = New System.Drawing.Point(813, 92)
        Me.Aapod2.MaxLength = 10
        Me.Aapod2.Name = "Aapod2"
        Me.Aapod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapod2.Size = New System.Drawing.Size(99, 15)
        Me.Aapod2.TabIndex = 160
        Me.Aapod2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AergazAx2
        '
        Me.AergazAx2.AcceptsReturn = True
        Me.AergazAx2.BackColor = System.Drawing.SystemColors.Window
        Me.AergazAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergazAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergazAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergazAx.SetIndex(Me.AergazAx2, CType(2, Short))
        Me.AergazAx2.Location = New System.Drawing.Point(813, 113)
        Me.AergazAx2.MaxLength = 10
        Me.AergazAx2.Name = "AergazAx2"
        Me.AergazAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergazAx2.Size = New System.Drawing.Size(99, 15)
        Me.AergazAx2.TabIndex = 161
        Me.AergazAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AergodAx2
        '
        Me.AergodAx2.AcceptsReturn = True
        Me.AergodAx2.BackColor = System.Drawing.SystemColors.Window
        Me.AergodAx2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AergodAx2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AergodAx2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AergodAx.SetIndex(Me.AergodAx2, CType(2, Short))
        Me.AergodAx2.Location = New System.Drawing.Point(813, 134)
        Me.AergodAx2.MaxLength = 10
        Me.AergodAx2.Name = "AergodAx2"
        Me.AergodAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AergodAx2.Size = New System.Drawing.Size(99, 15)
        Me.AergodAx2.TabIndex = 162
        Me.AergodAx2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aapo2
        '
        Me.Aapo2.AcceptsReturn = True
        Me.Aapo2.BackColor = System.Drawing.SystemColors.Window
        Me.Aapo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aapo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aapo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aapo.SetIndex(Me.Aapo2, CType(2, Short))
        Me.Aapo2.Location = New System.Drawing.Point(813, 155)
        Me.Aapo2.MaxLength = 10
        Me.Aapo2.Name = "Aapo2"
        Me.Aapo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aapo2.Size = New System.Drawing.Size(99, 15)
        Me.Aapo2.TabIndex = 163
        '
        'Cal14
        '
        Me.Cal14.BackColor = System.Drawing.SystemColors.Control
        Me.Cal14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal14.Image = CType(resources.GetObject("Cal14.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal14, CType(14, Short))
        Me.Cal14.Location = New System.Drawing.Point(917, 155)
        Me.Cal14.Name = "Cal14"
        Me.Cal14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal14.Size = New System.Drawing.Size(20, 20)
        Me.Cal14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal14.TabIndex = 315
        Me.Cal14.TabStop = False
        '
        'Cal17
        '
        Me.Cal17.BackColor = System.Drawing.SystemColors.Control
        Me.Cal17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal17.Image = CType(resources.GetObject("Cal17.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal17, CType(17, Short))
        Me.Cal17.Location = New System.Drawing.Point(917, 176)
        Me.Cal17.Name = "Cal17"
        Me.Cal17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal17.Size = New System.Drawing.Size(20, 20)
        Me.Cal17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal17.TabIndex = 316
        Me.Cal17.TabStop = False
        '
        'Aeos2
        '
        Me.Aeos2.AcceptsReturn = True
        Me.Aeos2.BackColor = System.Drawing.SystemColors.Window
        Me.Aeos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeos.SetIndex(Me.Aeos2, CType(2, Short))
        Me.Aeos2.Location = New System.Drawing.Point(813, 175)
        Me.Aeos2.MaxLength = 10
        Me.Aeos2.Name = "Aeos2"
        Me.Aeos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeos2.Size = New System.Drawing.Size(99, 15)
        Me.Aeos2.TabIndex = 164
        '
        'Otriet
        '
        Me.Otriet.AcceptsReturn = True
        Me.Otriet.BackColor = System.Drawing.SystemColors.Window
        Me.Otriet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Otriet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Otriet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Otriet.Location = New System.Drawing.Point(169, 239)
        Me.Otriet.MaxLength = 2
        Me.Otriet.Name = "Otriet"
        Me.Otriet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Otriet.Size = New System.Drawing.Size(20, 15)
        Me.Otriet.TabIndex = 166
        Me.Otriet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Oeidasf
        '
        Me.Oeidasf.AcceptsReturn = True
        Me.Oeidasf.BackColor = System.Drawing.SystemColors.Window
        Me.Oeidasf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeidasf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeidasf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeidasf.Location = New System.Drawing.Point(169, 260)
        Me.Oeidasf.MaxLength = 2
        Me.Oeidasf.Name = "Oeidasf"
        Me.Oeidasf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeidasf.Size = New System.Drawing.Size(20, 15)
        Me.Oeidasf.TabIndex = 167
        '
        'OkadEid
        '
        Me.OkadEid.AcceptsReturn = True
        Me.OkadEid.BackColor = System.Drawing.SystemColors.Window
        Me.OkadEid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OkadEid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OkadEid.Enabled = False
        Me.OkadEid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OkadEid.Location = New System.Drawing.Point(46, 302)
        Me.OkadEid.MaxLength = 6
        Me.OkadEid.Name = "OkadEid"
        Me.OkadEid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OkadEid.Size = New System.Drawing.Size(60, 15)
        Me.OkadEid.TabIndex = 169
        '
        'Okad
        '
        Me.Okad.AcceptsReturn = True
        Me.Okad.BackColor = System.Drawing.SystemColors.Window
        Me.Okad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Okad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Okad.Enabled = False
        Me.Okad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Okad.Location = New System.Drawing.Point(4, 303)
        Me.Okad.MaxLength = 4
        Me.Okad.Name = "Okad"
        Me.Okad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Okad.Size = New System.Drawing.Size(40, 15)
        Me.Okad.TabIndex = 168
        '
        'Aika0
        '
        Me.Aika0.AcceptsReturn = True
        Me.Aika0.BackColor = System.Drawing.SystemColors.Window
        Me.Aika0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aika0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aika0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aika.SetIndex(Me.Aika0, CType(0, Short))
        Me.Aika0.Location = New System.Drawing.Point(187, 195)
        Me.Aika0.MaxLength = 4
        Me.Aika0.Name = "Aika0"
        Me.Aika0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aika0.Size = New System.Drawing.Size(40, 15)
        Me.Aika0.TabIndex = 145
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(231, 195)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 335
        Me.Find7.TabStop = False
        '
        'Aika1
        '
        Me.Aika1.AcceptsReturn = True
        Me.Aika1.BackColor = System.Drawing.SystemColors.Window
        Me.Aika1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aika1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aika1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aika.SetIndex(Me.Aika1, CType(1, Short))
        Me.Aika1.Location = New System.Drawing.Point(493, 197)
        Me.Aika1.MaxLength = 4
        Me.Aika1.Name = "Aika1"
        Me.Aika1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aika1.Size = New System.Drawing.Size(40, 15)
        Me.Aika1.TabIndex = 155
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(538, 197)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 336
        Me.Find8.TabStop = False
        '
        'Aika2
        '
        Me.Aika2.AcceptsReturn = True
        Me.Aika2.BackColor = System.Drawing.SystemColors.Window
        Me.Aika2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aika2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aika2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aika.SetIndex(Me.Aika2, CType(2, Short))
        Me.Aika2.Location = New System.Drawing.Point(813, 196)
        Me.Aika2.MaxLength = 4
        Me.Aika2.Name = "Aika2"
        Me.Aika2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aika2.Size = New System.Drawing.Size(40, 15)
        Me.Aika2.TabIndex = 165
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(857, 196)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 337
        Me.Find9.TabStop = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(257, 436)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 173
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl144
        '
        Me.Lbl144.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl144.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl144.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl144, CType(144, Short))
        Me.Lbl144.Location = New System.Drawing.Point(363, 437)
        Me.Lbl144.Name = "Lbl144"
        Me.Lbl144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl144.Size = New System.Drawing.Size(64, 18)
        Me.Lbl144.TabIndex = 180
        Me.Lbl144.Text = "Αποδ.:"
        '
        'Lbl145
        '
        Me.Lbl145.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl145.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl145.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl145, CType(145, Short))
        Me.Lbl145.Location = New System.Drawing.Point(537, 437)
        Me.Lbl145.Name = "Lbl145"
        Me.Lbl145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl145.Size = New System.Drawing.Size(57, 18)
        Me.Lbl145.TabIndex = 179
        Me.Lbl145.Text = "Κρατ.:"
        '
        'Lbl146
        '
        Me.Lbl146.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl146.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl146.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl146, CType(146, Short))
        Me.Lbl146.Location = New System.Drawing.Point(701, 437)
        Me.Lbl146.Name = "Lbl146"
        Me.Lbl146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl146.Size = New System.Drawing.Size(58, 18)
        Me.Lbl146.TabIndex = 178
        Me.Lbl146.Text = "Πληρ.:"
        '
        'Oplhroteo
        '
        Me.Oplhroteo.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Oplhroteo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oplhroteo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oplhroteo.Location = New System.Drawing.Point(762, 437)
        Me.Oplhroteo.Name = "Oplhroteo"
        Me.Oplhroteo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oplhroteo.Size = New System.Drawing.Size(98, 18)
        Me.Oplhroteo.TabIndex = 177
        Me.Oplhroteo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Oapodoxes
        '
        Me.Oapodoxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Oapodoxes.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oapodoxes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oapodoxes.Location = New System.Drawing.Point(432, 437)
        Me.Oapodoxes.Name = "Oapodoxes"
        Me.Oapodoxes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapodoxes.Size = New System.Drawing.Size(99, 18)
        Me.Oapodoxes.TabIndex = 176
        Me.Oapodoxes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Okrathseis
        '
        Me.Okrathseis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Okrathseis.Cursor = System.Windows.Forms.Cursors.Default
        Me.Okrathseis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Okrathseis.Location = New System.Drawing.Point(595, 437)
        Me.Okrathseis.Name = "Okrathseis"
        Me.Okrathseis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Okrathseis.Size = New System.Drawing.Size(98, 18)
        Me.Okrathseis.TabIndex = 175
        Me.Okrathseis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OikDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(947, 459)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.OikTab)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.DelBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl144)
        Me.Controls.Add(Me.Lbl145)
        Me.Controls.Add(Me.Lbl146)
        Me.Controls.Add(Me.Oplhroteo)
        Me.Controls.Add(Me.Oapodoxes)
        Me.Controls.Add(Me.Okrathseis)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "OikDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Κινήσεων Οικοδομικών"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OikTab.ResumeLayout(False)
        Me.OikTabTabPage0.ResumeLayout(False)
        Me.OikTabTabPage0.PerformLayout()
        CType(Me.Cal11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OikTabTabPage1.ResumeLayout(False)
        Me.OikTabTabPage1.PerformLayout()
        Me.OikTabTabPage2.ResumeLayout(False)
        Me.OikTabTabPage2.PerformLayout()
        Me.OikTabTabPage3.ResumeLayout(False)
        Me.OikTabTabPage3.PerformLayout()
        CType(Me.Cal15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aapo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aapod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aeos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AergazAx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AergodAx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ahmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aika, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AikaPer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Apaket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApdType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oapol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OasthDt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oaxia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Odiast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OdtAsth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OepidAxia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OepidCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OepidLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergazAx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergazAx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergazAx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergodAx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergodAx1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OergodAx2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OflAsth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ofmy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ohmeres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ohours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Okyriak, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OprAsth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oprokat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oprtpro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Osposo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OsymbEpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Otakt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtamLekt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
