Partial Class KinDt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.KhrAsth3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth3, CType(3, Short))
        Me.KhrAsth3.Location = New System.Drawing.Point(381, 304)
        Me.KhrAsth3.MaxLength = 5
        Me.KhrAsth3.Name = "KhrAsth3"
        Me.KhrAsth3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth3.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth3.TabIndex = 140
        Me.KhrAsth3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KdtAsth3
        '
        Me.KdtAsth3.AcceptsReturn = True
        Me.KdtAsth3.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth3, CType(3, Short))
        Me.KdtAsth3.Location = New System.Drawing.Point(330, 304)
        Me.KdtAsth3.MaxLength = 5
        Me.KdtAsth3.Name = "KdtAsth3"
        Me.KdtAsth3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth3.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth3.TabIndex = 139
        Me.KdtAsth3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KprAsth4
        '
        Me.KprAsth4.AcceptsReturn = True
        Me.KprAsth4.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth4, CType(4, Short))
        Me.KprAsth4.Location = New System.Drawing.Point(806, 328)
        Me.KprAsth4.MaxLength = 5
        Me.KprAsth4.Name = "KprAsth4"
        Me.KprAsth4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth4.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth4.TabIndex = 150
        Me.KprAsth4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KflAsth4
        '
        Me.KflAsth4.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth4.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth4, CType(4, Short))
        Me.KflAsth4.Location = New System.Drawing.Point(690, 328)
        Me.KflAsth4.Name = "KflAsth4"
        Me.KflAsth4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth4.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth4.TabIndex = 149
        Me.KflAsth4.Text = "Εγκ./Ατυχ."
        Me.KflAsth4.UseVisualStyleBackColor = False
        '
        'KasthDt8
        '
        Me.KasthDt8.AcceptsReturn = True
        Me.KasthDt8.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt8, CType(8, Short))
        Me.KasthDt8.Location = New System.Drawing.Point(432, 328)
        Me.KasthDt8.MaxLength = 10
        Me.KasthDt8.Name = "KasthDt8"
        Me.KasthDt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt8.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt8.TabIndex = 147
        '
        'KasthDt9
        '
        Me.KasthDt9.AcceptsReturn = True
        Me.KasthDt9.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt9, CType(9, Short))
        Me.KasthDt9.Location = New System.Drawing.Point(561, 328)
        Me.KasthDt9.MaxLength = 10
        Me.KasthDt9.Name = "KasthDt9"
        Me.KasthDt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt9.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt9.TabIndex = 148
        '
        'KhrAsth4
        '
        Me.KhrAsth4.AcceptsReturn = True
        Me.KhrAsth4.BackColor = System.Drawing.SystemColors.Window
        Me.KhrAsth4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth4, CType(4, Short))
        Me.KhrAsth4.Location = New System.Drawing.Point(381, 328)
        Me.KhrAsth4.MaxLength = 5
        Me.KhrAsth4.Name = "KhrAsth4"
        Me.KhrAsth4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth4.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth4.TabIndex = 146
        Me.KhrAsth4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KdtAsth4
        '
        Me.KdtAsth4.AcceptsReturn = True
        Me.KdtAsth4.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth4, CType(4, Short))
        Me.KdtAsth4.Location = New System.Drawing.Point(330, 328)
        Me.KdtAsth4.MaxLength = 5
        Me.KdtAsth4.Name = "KdtAsth4"
        Me.KdtAsth4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth4.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth4.TabIndex = 145
        Me.KdtAsth4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KprAsth5
        '
        Me.KprAsth5.AcceptsReturn = True
        Me.KprAsth5.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth5, CType(5, Short))
        Me.KprAsth5.Location = New System.Drawing.Point(806, 352)
        Me.KprAsth5.MaxLength = 5
        Me.KprAsth5.Name = "KprAsth5"
        Me.KprAsth5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth5.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth5.TabIndex = 156
        Me.KprAsth5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KflAsth5
        '
        Me.KflAsth5.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth5.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth5, CType(5, Short))
        Me.KflAsth5.Location = New System.Drawing.Point(690, 352)
        Me.KflAsth5.Name = "KflAsth5"
        Me.KflAsth5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth5.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth5.TabIndex = 155
        Me.KflAsth5.Text = "Εγκ./Ατυχ."
        Me.KflAsth5.UseVisualStyleBackColor = False
        '
        'KasthDt10
        '
        Me.KasthDt10.AcceptsReturn = True
        Me.KasthDt10.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt10, CType(10, Short))
        Me.KasthDt10.Location = New System.Drawing.Point(432, 352)
        Me.KasthDt10.MaxLength = 10
        Me.KasthDt10.Name = "KasthDt10"
        Me.KasthDt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt10.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt10.TabIndex = 153
        '
        'KasthDt11
        '
        Me.KasthDt11.AcceptsReturn = True
        Me.KasthDt11.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt11, CType(11, Short))
        Me.KasthDt11.Location = New System.Drawing.Point(561, 352)
        Me.KasthDt11.MaxLength = 10
        Me.KasthDt11.Name = "KasthDt11"
        Me.KasthDt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt11.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt11.TabIndex = 154
        '
        'KhrAsth5
        '
        Me.KhrAsth5.AcceptsReturn = True
        Me.KhrAsth5.BackColor = System.Drawing.SystemColors.Window
        Me.KhrAsth5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth5, CType(5, Short))
        Me.KhrAsth5.Location = New System.Drawing.Point(381, 352)
        Me.KhrAsth5.MaxLength = 5
        Me.KhrAsth5.Name = "KhrAsth5"
        Me.KhrAsth5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth5.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth5.TabIndex = 152
        Me.KhrAsth5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KdtAsth5
        '
        Me.KdtAsth5.AcceptsReturn = True
        Me.KdtAsth5.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth5, CType(5, Short))
        Me.KdtAsth5.Location = New System.Drawing.Point(330, 352)
        Me.KdtAsth5.MaxLength = 5
        Me.KdtAsth5.Name = "KdtAsth5"
        Me.KdtAsth5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth5.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth5.TabIndex = 151
        Me.KdtAsth5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KeggHm
        '
        Me.KeggHm.AcceptsReturn = True
        Me.KeggHm.BackColor = System.Drawing.SystemColors.Window
        Me.KeggHm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KeggHm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KeggHm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeggHm.Location = New System.Drawing.Point(445, 397)
        Me.KeggHm.MaxLength = 5
        Me.KeggHm.Name = "KeggHm"
        Me.KeggHm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeggHm.Size = New System.Drawing.Size(50, 15)
        Me.KeggHm.TabIndex = 157
        Me.KeggHm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KeggHours
        '
        Me.KeggHours.AcceptsReturn = True
        Me.KeggHours.BackColor = System.Drawing.SystemColors.Window
        Me.KeggHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KeggHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KeggHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeggHours.Location = New System.Drawing.Point(519, 397)
        Me.KeggHours.MaxLength = 5
        Me.KeggHours.Name = "KeggHours"
        Me.KeggHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeggHours.Size = New System.Drawing.Size(50, 15)
        Me.KeggHours.TabIndex = 158
        Me.KeggHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(357, 4)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 570
        Me.Find10.TabStop = False
        '
        'Iorario
        '
        Me.Iorario.AcceptsReturn = True
        Me.Iorario.BackColor = System.Drawing.SystemColors.Window
        Me.Iorario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iorario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iorario.Location = New System.Drawing.Point(376, 4)
        Me.Iorario.MaxLength = 4
        Me.Iorario.Name = "Iorario"
        Me.Iorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iorario.Size = New System.Drawing.Size(40, 15)
        Me.Iorario.TabIndex = 117
        '
        'Lbl204
        '
        Me.Lbl204.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl204.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl204.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl204, CType(204, Short))
        Me.Lbl204.Location = New System.Drawing.Point(445, 376)
        Me.Lbl204.Name = "Lbl204"
        Me.Lbl204.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl204.Size = New System.Drawing.Size(124, 18)
        Me.Lbl204.TabIndex = 849
        Me.Lbl204.Text = "Ημέρες   Ωρες"
        '
        'Lbl190
        '
        Me.Lbl190.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl190.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl190.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl190, CType(190, Short))
        Me.Lbl190.Location = New System.Drawing.Point(740, 172)
        Me.Lbl190.Name = "Lbl190"
        Me.Lbl190.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl190.Size = New System.Drawing.Size(133, 18)
        Me.Lbl190.TabIndex = 818
        Me.Lbl190.Text = "Μισθοδοτούμενες"
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(330, 418)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(109, 18)
        Me.Lbl28.TabIndex = 817
        Me.Lbl28.Text = "Επιδ.Ασθ/EA:"
        '
        'Lbl29
        '
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(267, 193)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(606, 18)
        Me.Lbl29.TabIndex = 793
        Me.Lbl29.Text = "Ασθ.>3  Ημέρες  Ώρες     Από             Έως                       Ημέρες"
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(267, 283)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(394, 18)
        Me.Lbl30.TabIndex = 792
        Me.Lbl30.Text = "Ασθ.<=3 Ημέρες  Ώρες     Από             Έως             "
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(330, 397)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(109, 18)
        Me.Lbl32.TabIndex = 791
        Me.Lbl32.Text = "Εγκυμοσύνη:"
        '
        'Iores27
        '
        Me.Iores27.BackColor = System.Drawing.SystemColors.Window
        Me.Iores27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores27, CType(27, Short))
        Me.Iores27.Location = New System.Drawing.Point(540, 172)
        Me.Iores27.Name = "Iores27"
        Me.Iores27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores27.Size = New System.Drawing.Size(52, 18)
        Me.Iores27.TabIndex = 1027
        '
        'Iores26
        '
        Me.Iores26.BackColor = System.Drawing.SystemColors.Window
        Me.Iores26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores26, CType(26, Short))
        Me.Iores26.Location = New System.Drawing.Point(486, 172)
        Me.Iores26.Name = "Iores26"
        Me.Iores26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores26.Size = New System.Drawing.Size(52, 18)
        Me.Iores26.TabIndex = 1026
        '
        'Iores25
        '
        Me.Iores25.BackColor = System.Drawing.SystemColors.Window
        Me.Iores25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores25, CType(25, Short))
        Me.Iores25.Location = New System.Drawing.Point(432, 172)
        Me.Iores25.Name = "Iores25"
        Me.Iores25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores25.Size = New System.Drawing.Size(52, 18)
        Me.Iores25.TabIndex = 1025
        '
        'Iores24
        '
        Me.Iores24.BackColor = System.Drawing.SystemColors.Window
        Me.Iores24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores24, CType(24, Short))
        Me.Iores24.Location = New System.Drawing.Point(378, 172)
        Me.Iores24.Name = "Iores24"
        Me.Iores24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores24.Size = New System.Drawing.Size(52, 18)
        Me.Iores24.TabIndex = 1024
        '
        'Iores23
        '
        Me.Iores23.BackColor = System.Drawing.SystemColors.Window
        Me.Iores23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores23, CType(23, Short))
        Me.Iores23.Location = New System.Drawing.Point(540, 151)
        Me.Iores23.Name = "Iores23"
        Me.Iores23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores23.Size = New System.Drawing.Size(52, 18)
        Me.Iores23.TabIndex = 1023
        '
        'Iores22
        '
        Me.Iores22.BackColor = System.Drawing.SystemColors.Window
        Me.Iores22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores22, CType(22, Short))
        Me.Iores22.Location = New System.Drawing.Point(486, 151)
        Me.Iores22.Name = "Iores22"
        Me.Iores22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores22.Size = New System.Drawing.Size(52, 18)
        Me.Iores22.TabIndex = 1022
        '
        'Iores21
        '
        Me.Iores21.BackColor = System.Drawing.SystemColors.Window
        Me.Iores21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores21, CType(21, Short))
        Me.Iores21.Location = New System.Drawing.Point(432, 151)
        Me.Iores21.Name = "Iores21"
        Me.Iores21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores21.Size = New System.Drawing.Size(52, 18)
        Me.Iores21.TabIndex = 1021
        '
        'Iores20
        '
        Me.Iores20.BackColor = System.Drawing.SystemColors.Window
        Me.Iores20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores20, CType(20, Short))
        Me.Iores20.Location = New System.Drawing.Point(378, 151)
        Me.Iores20.Name = "Iores20"
        Me.Iores20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores20.Size = New System.Drawing.Size(52, 18)
        Me.Iores20.TabIndex = 1020
        '
        'Iores19
        '
        Me.Iores19.BackColor = System.Drawing.SystemColors.Window
        Me.Iores19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores19, CType(19, Short))
        Me.Iores19.Location = New System.Drawing.Point(540, 130)
        Me.Iores19.Name = "Iores19"
        Me.Iores19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores19.Size = New System.Drawing.Size(52, 18)
        Me.Iores19.TabIndex = 1019
        '
        'Iores18
        '
        Me.Iores18.BackColor = System.Drawing.SystemColors.Window
        Me.Iores18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores18, CType(18, Short))
        Me.Iores18.Location = New System.Drawing.Point(486, 130)
        Me.Iores18.Name = "Iores18"
        Me.Iores18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores18.Size = New System.Drawing.Size(52, 18)
        Me.Iores18.TabIndex = 1018
        '
        'Iores17
        '
        Me.Iores17.BackColor = System.Drawing.SystemColors.Window
        Me.Iores17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores17, CType(17, Short))
        Me.Iores17.Location = New System.Drawing.Point(432, 130)
        Me.Iores17.Name = "Iores17"
        Me.Iores17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores17.Size = New System.Drawing.Size(52, 18)
        Me.Iores17.TabIndex = 1017
        '
        'Iores16
        '
        Me.Iores16.BackColor = System.Drawing.SystemColors.Window
        Me.Iores16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores16, CType(16, Short))
        Me.Iores16.Location = New System.Drawing.Point(378, 130)
        Me.Iores16.Name = "Iores16"
        Me.Iores16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores16.Size = New System.Drawing.Size(52, 18)
        Me.Iores16.TabIndex = 1016
        '
        'Iores15
        '
        Me.Iores15.BackColor = System.Drawing.SystemColors.Window
        Me.Iores15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores15, CType(15, Short))
        Me.Iores15.Location = New System.Drawing.Point(540, 109)
        Me.Iores15.Name = "Iores15"
        Me.Iores15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores15.Size = New System.Drawing.Size(52, 18)
        Me.Iores15.TabIndex = 1015
        '
        'Iores14
        '
        Me.Iores14.BackColor = System.Drawing.SystemColors.Window
        Me.Iores14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores14, CType(14, Short))
        Me.Iores14.Location = New System.Drawing.Point(486, 109)
        Me.Iores14.Name = "Iores14"
        Me.Iores14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores14.Size = New System.Drawing.Size(52, 18)
        Me.Iores14.TabIndex = 1014
        '
        'Iores13
        '
        Me.Iores13.BackColor = System.Drawing.SystemColors.Window
        Me.Iores13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores13, CType(13, Short))
        Me.Iores13.Location = New System.Drawing.Point(432, 109)
        Me.Iores13.Name = "Iores13"
        Me.Iores13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores13.Size = New System.Drawing.Size(52, 18)
        Me.Iores13.TabIndex = 1013
        '
        'Iores12
        '
        Me.Iores12.BackColor = System.Drawing.SystemColors.Window
        Me.Iores12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores12, CType(12, Short))
        Me.Iores12.Location = New System.Drawing.Point(378, 109)
        Me.Iores12.Name = "Iores12"
        Me.Iores12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores12.Size = New System.Drawing.Size(52, 18)
        Me.Iores12.TabIndex = 1012
        '
        'Iores11
        '
        Me.Iores11.BackColor = System.Drawing.SystemColors.Window
        Me.Iores11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores11, CType(11, Short))
        Me.Iores11.Location = New System.Drawing.Point(540, 88)
        Me.Iores11.Name = "Iores11"
        Me.Iores11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores11.Size = New System.Drawing.Size(52, 18)
        Me.Iores11.TabIndex = 1011
        '
        'Iores10
        '
        Me.Iores10.BackColor = System.Drawing.SystemColors.Window
        Me.Iores10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores10, CType(10, Short))
        Me.Iores10.Location = New System.Drawing.Point(486, 88)
        Me.Iores10.Name = "Iores10"
        Me.Iores10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores10.Size = New System.Drawing.Size(52, 18)
        Me.Iores10.TabIndex = 1010
        '
        'Iores9
        '
        Me.Iores9.BackColor = System.Drawing.SystemColors.Window
        Me.Iores9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores9, CType(9, Short))
        Me.Iores9.Location = New System.Drawing.Point(432, 88)
        Me.Iores9.Name = "Iores9"
        Me.Iores9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores9.Size = New System.Drawing.Size(52, 18)
        Me.Iores9.TabIndex = 1009
        '
        'Iores8
        '
        Me.Iores8.BackColor = System.Drawing.SystemColors.Window
        Me.Iores8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores8, CType(8, Short))
        Me.Iores8.Location = New System.Drawing.Point(378, 88)
        Me.Iores8.Name = "Iores8"
        Me.Iores8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores8.Size = New System.Drawing.Size(52, 18)
        Me.Iores8.TabIndex = 1008
        '
        'Iores7
        '
        Me.Iores7.BackColor = System.Drawing.SystemColors.Window
        Me.Iores7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores7, CType(7, Short))
        Me.Iores7.Location = New System.Drawing.Point(540, 67)
        Me.Iores7.Name = "Iores7"
        Me.Iores7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores7.Size = New System.Drawing.Size(52, 18)
        Me.Iores7.TabIndex = 1007
        '
        'Iores6
        '
        Me.Iores6.BackColor = System.Drawing.SystemColors.Window
        Me.Iores6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores6, CType(6, Short))
        Me.Iores6.Location = New System.Drawing.Point(486, 67)
        Me.Iores6.Name = "Iores6"
        Me.Iores6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores6.Size = New System.Drawing.Size(52, 18)
        Me.Iores6.TabIndex = 1006
        '
        'Iores5
        '
        Me.Iores5.BackColor = System.Drawing.SystemColors.Window
        Me.Iores5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores5, CType(5, Short))
        Me.Iores5.Location = New System.Drawing.Point(432, 67)
        Me.Iores5.Name = "Iores5"
        Me.Iores5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores5.Size = New System.Drawing.Size(52, 18)
        Me.Iores5.TabIndex = 1005
        '
        'Iores4
        '
        Me.Iores4.BackColor = System.Drawing.SystemColors.Window
        Me.Iores4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores4, CType(4, Short))
        Me.Iores4.Location = New System.Drawing.Point(378, 67)
        Me.Iores4.Name = "Iores4"
        Me.Iores4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores4.Size = New System.Drawing.Size(52, 18)
        Me.Iores4.TabIndex = 1004
        '
        'Iores3
        '
        Me.Iores3.BackColor = System.Drawing.SystemColors.Window
        Me.Iores3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores3, CType(3, Short))
        Me.Iores3.Location = New System.Drawing.Point(540, 46)
        Me.Iores3.Name = "Iores3"
        Me.Iores3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores3.Size = New System.Drawing.Size(52, 18)
        Me.Iores3.TabIndex = 1003
        '
        'Iores2
        '
        Me.Iores2.BackColor = System.Drawing.SystemColors.Window
        Me.Iores2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores2, CType(2, Short))
        Me.Iores2.Location = New System.Drawing.Point(486, 46)
        Me.Iores2.Name = "Iores2"
        Me.Iores2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores2.Size = New System.Drawing.Size(52, 18)
        Me.Iores2.TabIndex = 1002
        '
        'Iores1
        '
        Me.Iores1.BackColor = System.Drawing.SystemColors.Window
        Me.Iores1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores1, CType(1, Short))
        Me.Iores1.Location = New System.Drawing.Point(432, 46)
        Me.Iores1.Name = "Iores1"
        Me.Iores1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores1.Size = New System.Drawing.Size(52, 18)
        Me.Iores1.TabIndex = 1001
        '
        'Iores0
        '
        Me.Iores0.BackColor = System.Drawing.SystemColors.Window
        Me.Iores0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iores0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iores.SetIndex(Me.Iores0, CType(0, Short))
        Me.Iores0.Location = New System.Drawing.Point(378, 46)
        Me.Iores0.Name = "Iores0"
        Me.Iores0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iores0.Size = New System.Drawing.Size(52, 18)
        Me.Iores0.TabIndex = 1000
        '
        'IorarioLekt
        '
        Me.IorarioLekt.BackColor = System.Drawing.SystemColors.Window
        Me.IorarioLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.IorarioLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IorarioLekt.Location = New System.Drawing.Point(418, 4)
        Me.IorarioLekt.Name = "IorarioLekt"
        Me.IorarioLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IorarioLekt.Size = New System.Drawing.Size(296, 18)
        Me.IorarioLekt.TabIndex = 592
        '
        'Lbl101
        '
        Me.Lbl101.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl101.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl101, CType(101, Short))
        Me.Lbl101.Location = New System.Drawing.Point(267, 4)
        Me.Lbl101.Name = "Lbl101"
        Me.Lbl101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl101.Size = New System.Drawing.Size(89, 18)
        Me.Lbl101.TabIndex = 537
        Me.Lbl101.Text = "Ωράριο:"
        '
        'Lbl100
        '
        Me.Lbl100.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl100.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl100, CType(100, Short))
        Me.Lbl100.Location = New System.Drawing.Point(378, 25)
        Me.Lbl100.Name = "Lbl100"
        Me.Lbl100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl100.Size = New System.Drawing.Size(214, 18)
        Me.Lbl100.TabIndex = 536
        Me.Lbl100.Text = " Από    Έως    Από    Έως"
        '
        'Lbl99
        '
        Me.Lbl99.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl99.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl99, CType(99, Short))
        Me.Lbl99.Location = New System.Drawing.Point(267, 46)
        Me.Lbl99.Name = "Lbl99"
        Me.Lbl99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl99.Size = New System.Drawing.Size(107, 18)
        Me.Lbl99.TabIndex = 535
        Me.Lbl99.Text = "Δευτέρα:"
        '
        'Lbl98
        '
        Me.Lbl98.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl98.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl98, CType(98, Short))
        Me.Lbl98.Location = New System.Drawing.Point(267, 67)
        Me.Lbl98.Name = "Lbl98"
        Me.Lbl98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl98.Size = New System.Drawing.Size(107, 18)
        Me.Lbl98.TabIndex = 534
        Me.Lbl98.Text = "Τρίτη:"
        '
        'Lbl96
        '
        Me.Lbl96.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl96.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl96, CType(96, Short))
        Me.Lbl96.Location = New System.Drawing.Point(267, 88)
        Me.Lbl96.Name = "Lbl96"
        Me.Lbl96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl96.Size = New System.Drawing.Size(107, 18)
        Me.Lbl96.TabIndex = 533
        Me.Lbl96.Text = "Τετάρτη:"
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(267, 109)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(107, 18)
        Me.Lbl95.TabIndex = 532
        Me.Lbl95.Text = "Πέμπτη:"
        '
        'Lbl94
        '
        Me.Lbl94.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl94.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl94, CType(94, Short))
        Me.Lbl94.Location = New System.Drawing.Point(267, 130)
        Me.Lbl94.Name = "Lbl94"
        Me.Lbl94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl94.Size = New System.Drawing.Size(107, 18)
        Me.Lbl94.TabIndex = 531
        Me.Lbl94.Text = "Παρασκευή:"
        '
        'Lbl93
        '
        Me.Lbl93.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl93.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl93, CType(93, Short))
        Me.Lbl93.Location = New System.Drawing.Point(267, 151)
        Me.Lbl93.Name = "Lbl93"
        Me.Lbl93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl93.Size = New System.Drawing.Size(107, 18)
        Me.Lbl93.TabIndex = 530
        Me.Lbl93.Text = "Σάββατο:"
        '
        'Lbl92
        '
        Me.Lbl92.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl92, CType(92, Short))
        Me.Lbl92.Location = New System.Drawing.Point(267, 172)
        Me.Lbl92.Name = "Lbl92"
        Me.Lbl92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl92.Size = New System.Drawing.Size(107, 18)
        Me.Lbl92.TabIndex = 529
        Me.Lbl92.Text = "Κυριακή:"
        '
        'Lbl31
        '
        Me.Lbl31.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
        Me.Lbl31.Location = New System.Drawing.Point(3, 4)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl31.Size = New System.Drawing.Size(259, 18)
        Me.Lbl31.TabIndex = 494
        Me.Lbl31.Text = "Ημερολόγιο Παρουσίας / Απουσίας"
        '
        'KinTabTabPage2
        '
        Me.KinTabTabPage2.Controls.Add(Me.KeisfAll)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx111)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx211)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx111)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx211)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx110)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx210)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx110)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx210)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx19)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx29)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx19)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx29)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx18)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx28)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx18)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx28)
        Me.KinTabTabPage2.Controls.Add(Me.Kmee1)
        Me.KinTabTabPage2.Controls.Add(Me.Kfmy1)
        Me.KinTabTabPage2.Controls.Add(Me.ReCalcBut)
        Me.KinTabTabPage2.Controls.Add(Me.Kparat)
        Me.KinTabTabPage2.Controls.Add(Me.Korom)
        Me.KinTabTabPage2.Controls.Add(Me.KepidAx)
        Me.KinTabTabPage2.Controls.Add(Me.Kfmy0)
        Me.KinTabTabPage2.Controls.Add(Me.KergodOga)
        Me.KinTabTabPage2.Controls.Add(Me.KergazOga)
        Me.KinTabTabPage2.Controls.Add(Me.KergodXart)
        Me.KinTabTabPage2.Controls.Add(Me.KergazXart)
        Me.KinTabTabPage2.Controls.Add(Me.Kmee0)
        Me.KinTabTabPage2.Controls.Add(Me.Keee)
        Me.KinTabTabPage2.Controls.Add(Me.KprosDoro)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia3)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx27)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx17)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx27)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx17)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx26)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx16)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx26)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx16)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx25)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx15)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx25)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx15)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx24)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx14)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx24)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx14)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx23)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx13)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx23)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx13)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx22)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx12)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx22)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx12)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx21)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx11)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx21)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx11)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx20)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx10)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx20)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx10)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia11)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia10)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia9)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia8)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia7)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia6)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia5)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia4)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia_3)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia2)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia1)
        Me.KinTabTabPage2.Controls.Add(Me.Kaxia0)
        Me.KinTabTabPage2.Controls.Add(Me.Kmisthos)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl201)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl195)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt11)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt10)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt9)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt8)
        Me.KinTabTabPage2.Controls.Add(Me.Ksfmy)
        Me.KinTabTabPage2.Controls.Add(Me.Kepid)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt7)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt6)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt5)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt4)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt3)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt2)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt1)
        Me.KinTabTabPage2.Controls.Add(Me.KtamLekt0)
        Me.KinTabTabPage2.Controls.Add(Me.KergodAx)
        Me.KinTabTabPage2.Controls.Add(Me.KergazAx)
        Me.KinTabTabPage2.Controls.Add(Me.KepiLekt)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl57)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl60)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl56)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl55)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl54)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl53)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl52)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl51)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl50)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl49)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl48)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl34)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl47)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl46)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl45)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl44)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl43)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl42)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl41)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl40)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl39)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl38)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl37)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl36)
        Me.KinTabTabPage2.Controls.Add(Me.Lbl35)
        Me.KinTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage2.Name = "KinTabTabPage2"
        Me.KinTabTabPage2.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage2.TabIndex = 2
        Me.KinTabTabPage2.Text = "Αποτελέσματα"
        '
        'KeisfAll
        '
        Me.KeisfAll.AcceptsReturn = True
        Me.KeisfAll.BackColor = System.Drawing.SystemColors.Window
        Me.KeisfAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KeisfAll.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KeisfAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KeisfAll.Location = New System.Drawing.Point(546, 359)
        Me.KeisfAll.MaxLength = 10
        Me.KeisfAll.Name = "KeisfAll"
        Me.KeisfAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KeisfAll.Size = New System.Drawing.Size(82, 15)
        Me.KeisfAll.TabIndex = 233
        Me.KeisfAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx111
        '
        Me.KergazAx111.AcceptsReturn = True
        Me.KergazAx111.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx111.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx1.SetIndex(Me.KergazAx111, CType(11, Short))
        Me.KergazAx111.Location = New System.Drawing.Point(546, 256)
        Me.KergazAx111.MaxLength = 10
        Me.KergazAx111.Name = "KergazAx111"
        Me.KergazAx111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx111.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx111.TabIndex = 223
        Me.KergazAx111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx211
        '
        Me.KergazAx211.AcceptsReturn = True
        Me.KergazAx211.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx211.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx2.SetIndex(Me.KergazAx211, CType(11, Short))
        Me.KergazAx211.Location = New System.Drawing.Point(714, 256)
        Me.KergazAx211.MaxLength = 10
        Me.KergazAx211.Name = "KergazAx211"
        Me.KergazAx211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx211.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx211.TabIndex = 225
        Me.KergazAx211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx111
        '
        Me.KergodAx111.AcceptsReturn = True
        Me.KergodAx111.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx111.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx1.SetIndex(Me.KergodAx111, CType(11, Short))
        Me.KergodAx111.Location = New System.Drawing.Point(630, 256)
        Me.KergodAx111.MaxLength = 10
        Me.KergodAx111.Name = "KergodAx111"
        Me.KergodAx111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx111.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx111.TabIndex = 224
        Me.KergodAx111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx211
        '
        Me.KergodAx211.AcceptsReturn = True
        Me.KergodAx211.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx211.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx2.SetIndex(Me.KergodAx211, CType(11, Short))
        Me.KergodAx211.Location = New System.Drawing.Point(798, 256)
        Me.KergodAx211.MaxLength = 10
        Me.KergodAx211.Name = "KergodAx211"
        Me.KergodAx211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx211.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx211.TabIndex = 226
        Me.KergodAx211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx110
        '
        Me.KergazAx110.AcceptsReturn = True
        Me.KergazAx110.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx1.SetIndex(Me.KergazAx110, CType(10, Short))
        Me.KergazAx110.Location = New System.Drawing.Point(546, 235)
        Me.KergazAx110.MaxLength = 10
        Me.KergazAx110.Name = "KergazAx110"
        Me.KergazAx110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx110.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx110.TabIndex = 219
        Me.KergazAx110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx210
        '
        Me.KergazAx210.AcceptsReturn = True
        Me.KergazAx210.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx2.SetIndex(Me.KergazAx210, CType(10, Short))
        Me.KergazAx210.Location = New System.Drawing.Point(714, 235)
        Me.KergazAx210.MaxLength = 10
        Me.KergazAx210.Name = "KergazAx210"
        Me.KergazAx210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx210.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx210.TabIndex = 221
        Me.KergazAx210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx110
        '
        Me.KergodAx110.AcceptsReturn = True
        Me.KergodAx110.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx1.SetIndex(Me.KergodAx110, CType(10, Short))
        Me.KergodAx110.Location = New System.Drawing.Point(630, 235)
        Me.KergodAx110.MaxLength = 10
        Me.KergodAx110.Name = "KergodAx110"
        Me.KergodAx110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx110.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx110.TabIndex = 220
        Me.KergodAx110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx210
        '
        Me.KergodAx210.AcceptsReturn = True
        Me.KergodAx210.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx2.SetIndex(Me.KergodAx210, CType(10, Short))
        Me.KergodAx210.Location = New System.Drawing.Point(798, 235)
        Me.KergodAx210.MaxLength = 10
        Me.KergodAx210.Name = "KergodAx210"
        Me.KergodAx210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx210.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx210.TabIndex = 222
        Me.KergodAx210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx19
        '
        Me.KergazAx19.AcceptsReturn = True
        Me.KergazAx19.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx1.SetIndex(Me.KergazAx19, CType(9, Short))
        Me.KergazAx19.Location = New System.Drawing.Point(546, 214)
        Me.KergazAx19.MaxLength = 10
        Me.KergazAx19.Name = "KergazAx19"
        Me.KergazAx19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx19.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx19.TabIndex = 215
        Me.KergazAx19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx29
        '
        Me.KergazAx29.AcceptsReturn = True
        Me.KergazAx29.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx2.SetIndex(Me.KergazAx29, CType(9, Short))
        Me.KergazAx29.Location = New System.Drawing.Point(714, 214)
        Me.KergazAx29.MaxLength = 10
        Me.KergazAx29.Name = "KergazAx29"
        Me.KergazAx29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx29.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx29.TabIndex = 217
        Me.KergazAx29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx19
        '
        Me.KergodAx19.AcceptsReturn = True
        Me.KergodAx19.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx1.SetIndex(Me.KergodAx19, CType(9, Short))
        Me.KergodAx19.Location = New System.Drawing.Point(630, 214)
        Me.KergodAx19.MaxLength = 10
        Me.KergodAx19.Name = "KergodAx19"
        Me.KergodAx19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx19.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx19.TabIndex = 216
        Me.KergodAx19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx29
        '
        Me.KergodAx29.AcceptsReturn = True
        Me.KergodAx29.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx2.SetIndex(Me.KergodAx29, CType(9, Short))
        Me.KergodAx29.Location = New System.Drawing.Point(798, 214)
        Me.KergodAx29.MaxLength = 10
        Me.KergodAx29.Name = "KergodAx29"
        Me.KergodAx29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx29.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx29.TabIndex = 218
        Me.KergodAx29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx18
        '
        Me.KergazAx18.AcceptsReturn = True
        Me.KergazAx18.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx1.SetIndex(Me.KergazAx18, CType(8, Short))
        Me.KergazAx18.Location = New System.Drawing.Point(546, 193)
        Me.KergazAx18.MaxLength = 10
        Me.KergazAx18.Name = "KergazAx18"
        Me.KergazAx18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx18.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx18.TabIndex = 211
        Me.KergazAx18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergazAx28
        '
        Me.KergazAx28.AcceptsReturn = True
        Me.KergazAx28.BackColor = System.Drawing.SystemColors.Window
        Me.KergazAx28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergazAx28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergazAx28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergazAx2.SetIndex(Me.KergazAx28, CType(8, Short))
        Me.KergazAx28.Location = New System.Drawing.Point(714, 193)
        Me.KergazAx28.MaxLength = 10
        Me.KergazAx28.Name = "KergazAx28"
        Me.KergazAx28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergazAx28.Size = New System.Drawing.Size(82, 15)
        Me.KergazAx28.TabIndex = 213
        Me.KergazAx28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx18
        '
        Me.KergodAx18.AcceptsReturn = True
        Me.KergodAx18.BackColor = System.Drawing.SystemColors.Window
        Me.KergodAx18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KergodAx18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KergodAx18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KergodAx1.SetIndex(Me.KergodAx18, CType(8, Short))
        Me.KergodAx18.Location = New System.Drawing.Point(630, 193)
        Me.KergodAx18.MaxLength = 10
        Me.KergodAx18.Name = "KergodAx18"
        Me.KergodAx18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KergodAx18.Size = New System.Drawing.Size(82, 15)
        Me.KergodAx18.TabIndex = 212
        Me.KergodAx18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KergodAx28
        '
        Me.KergodAx28.AcceptsReturn = True
    End Sub

End Class
