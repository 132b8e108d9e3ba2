Partial Class KinDt
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.Ktakt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt12, CType(12, Short))
        Me.Ktakt12.Location = New System.Drawing.Point(852, 89)
        Me.Ktakt12.Name = "Ktakt12"
        Me.Ktakt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt12.Size = New System.Drawing.Size(59, 18)
        Me.Ktakt12.TabIndex = 49
        Me.Ktakt12.Text = "Τακτ"
        Me.Ktakt12.UseVisualStyleBackColor = False
        '
        'Ktakt13
        '
        Me.Ktakt13.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt13, CType(13, Short))
        Me.Ktakt13.Location = New System.Drawing.Point(852, 108)
        Me.Ktakt13.Name = "Ktakt13"
        Me.Ktakt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt13.Size = New System.Drawing.Size(59, 18)
        Me.Ktakt13.TabIndex = 52
        Me.Ktakt13.Text = "Τακτ"
        Me.Ktakt13.UseVisualStyleBackColor = False
        '
        'Ktakt14
        '
        Me.Ktakt14.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt14, CType(14, Short))
        Me.Ktakt14.Location = New System.Drawing.Point(852, 128)
        Me.Ktakt14.Name = "Ktakt14"
        Me.Ktakt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt14.Size = New System.Drawing.Size(59, 18)
        Me.Ktakt14.TabIndex = 55
        Me.Ktakt14.Text = "Τακτ"
        Me.Ktakt14.UseVisualStyleBackColor = False
        '
        'Ktakt15
        '
        Me.Ktakt15.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt15, CType(15, Short))
        Me.Ktakt15.Location = New System.Drawing.Point(852, 150)
        Me.Ktakt15.Name = "Ktakt15"
        Me.Ktakt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt15.Size = New System.Drawing.Size(59, 18)
        Me.Ktakt15.TabIndex = 58
        Me.Ktakt15.Text = "Τακτ"
        Me.Ktakt15.UseVisualStyleBackColor = False
        '
        'Ktakt16
        '
        Me.Ktakt16.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt16, CType(16, Short))
        Me.Ktakt16.Location = New System.Drawing.Point(852, 171)
        Me.Ktakt16.Name = "Ktakt16"
        Me.Ktakt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt16.Size = New System.Drawing.Size(59, 18)
        Me.Ktakt16.TabIndex = 61
        Me.Ktakt16.Text = "Τακτ"
        Me.Ktakt16.UseVisualStyleBackColor = False
        '
        'KinTabTabPage1
        '
        Me.KinTabTabPage1.Controls.Add(Me.Kcovid2)
        Me.KinTabTabPage1.Controls.Add(Me.Kcovid1)
        Me.KinTabTabPage1.Controls.Add(Me.Kcovid0)
        Me.KinTabTabPage1.Controls.Add(Me.KhmerCh)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol0)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol1)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol2)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol3)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol4)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol5)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol6)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol7)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol8)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol9)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol10)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol11)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol12)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol13)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol14)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol15)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol16)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol17)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol18)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol19)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol20)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol21)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol22)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol23)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol24)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol25)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol26)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol27)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol28)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol29)
        Me.KinTabTabPage1.Controls.Add(Me.Khmerol30)
        Me.KinTabTabPage1.Controls.Add(Me.Kepidoma)
        Me.KinTabTabPage1.Controls.Add(Me.Cal20)
        Me.KinTabTabPage1.Controls.Add(Me.Cal19)
        Me.KinTabTabPage1.Controls.Add(Me.Cal18)
        Me.KinTabTabPage1.Controls.Add(Me.Cal17)
        Me.KinTabTabPage1.Controls.Add(Me.Cal16)
        Me.KinTabTabPage1.Controls.Add(Me.Cal15)
        Me.KinTabTabPage1.Controls.Add(Me.Cal14)
        Me.KinTabTabPage1.Controls.Add(Me.Cal13)
        Me.KinTabTabPage1.Controls.Add(Me.Cal12)
        Me.KinTabTabPage1.Controls.Add(Me.Cal11)
        Me.KinTabTabPage1.Controls.Add(Me.Cal10)
        Me.KinTabTabPage1.Controls.Add(Me.Cal9)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth0)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth0)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt0)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt1)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth0)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth0)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth1)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth1)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt2)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt3)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth1)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth1)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth2)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth2)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt4)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt5)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth2)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth2)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth3)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth3)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt6)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt7)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth3)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth3)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth4)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth4)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt8)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt9)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth4)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth4)
        Me.KinTabTabPage1.Controls.Add(Me.KprAsth5)
        Me.KinTabTabPage1.Controls.Add(Me.KflAsth5)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt10)
        Me.KinTabTabPage1.Controls.Add(Me.KasthDt11)
        Me.KinTabTabPage1.Controls.Add(Me.KhrAsth5)
        Me.KinTabTabPage1.Controls.Add(Me.KdtAsth5)
        Me.KinTabTabPage1.Controls.Add(Me.KeggHm)
        Me.KinTabTabPage1.Controls.Add(Me.KeggHours)
        Me.KinTabTabPage1.Controls.Add(Me.Find10)
        Me.KinTabTabPage1.Controls.Add(Me.Iorario)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl204)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl190)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl28)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl29)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl30)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl32)
        Me.KinTabTabPage1.Controls.Add(Me.Iores27)
        Me.KinTabTabPage1.Controls.Add(Me.Iores26)
        Me.KinTabTabPage1.Controls.Add(Me.Iores25)
        Me.KinTabTabPage1.Controls.Add(Me.Iores24)
        Me.KinTabTabPage1.Controls.Add(Me.Iores23)
        Me.KinTabTabPage1.Controls.Add(Me.Iores22)
        Me.KinTabTabPage1.Controls.Add(Me.Iores21)
        Me.KinTabTabPage1.Controls.Add(Me.Iores20)
        Me.KinTabTabPage1.Controls.Add(Me.Iores19)
        Me.KinTabTabPage1.Controls.Add(Me.Iores18)
        Me.KinTabTabPage1.Controls.Add(Me.Iores17)
        Me.KinTabTabPage1.Controls.Add(Me.Iores16)
        Me.KinTabTabPage1.Controls.Add(Me.Iores15)
        Me.KinTabTabPage1.Controls.Add(Me.Iores14)
        Me.KinTabTabPage1.Controls.Add(Me.Iores13)
        Me.KinTabTabPage1.Controls.Add(Me.Iores12)
        Me.KinTabTabPage1.Controls.Add(Me.Iores11)
        Me.KinTabTabPage1.Controls.Add(Me.Iores10)
        Me.KinTabTabPage1.Controls.Add(Me.Iores9)
        Me.KinTabTabPage1.Controls.Add(Me.Iores8)
        Me.KinTabTabPage1.Controls.Add(Me.Iores7)
        Me.KinTabTabPage1.Controls.Add(Me.Iores6)
        Me.KinTabTabPage1.Controls.Add(Me.Iores5)
        Me.KinTabTabPage1.Controls.Add(Me.Iores4)
        Me.KinTabTabPage1.Controls.Add(Me.Iores3)
        Me.KinTabTabPage1.Controls.Add(Me.Iores2)
        Me.KinTabTabPage1.Controls.Add(Me.Iores1)
        Me.KinTabTabPage1.Controls.Add(Me.Iores0)
        Me.KinTabTabPage1.Controls.Add(Me.IorarioLekt)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl101)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl100)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl99)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl98)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl96)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl95)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl94)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl93)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl92)
        Me.KinTabTabPage1.Controls.Add(Me.Lbl31)
        Me.KinTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage1.Name = "KinTabTabPage1"
        Me.KinTabTabPage1.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage1.TabIndex = 1
        Me.KinTabTabPage1.Text = "Ημερολ./Ασθένεια"
        '
        'Kcovid2
        '
        Me.Kcovid2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Kcovid2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Kcovid2.FormattingEnabled = True
        Me.Kcovid2.Items.AddRange(New Object() {"Ασθενεια", "Covid-Ιδιου", "Covid-Τέκνου"})
        Me.Kcovid2.Location = New System.Drawing.Point(241, 259)
        Me.Kcovid2.Name = "Kcovid2"
        Me.Kcovid2.Size = New System.Drawing.Size(86, 22)
        Me.Kcovid2.TabIndex = 132
        '
        'Kcovid1
        '
        Me.Kcovid1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Kcovid1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Kcovid1.FormattingEnabled = True
        Me.Kcovid1.Items.AddRange(New Object() {"Ασθενεια", "Covid-Ιδιου", "Covid-Τέκνου"})
        Me.Kcovid1.Location = New System.Drawing.Point(241, 236)
        Me.Kcovid1.Name = "Kcovid1"
        Me.Kcovid1.Size = New System.Drawing.Size(86, 22)
        Me.Kcovid1.TabIndex = 125
        '
        'Kcovid0
        '
        Me.Kcovid0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Kcovid0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Kcovid0.FormattingEnabled = True
        Me.Kcovid0.Items.AddRange(New Object() {"Ασθενεια", "Covid-Ιδιου", "Covid-Τέκνου"})
        Me.Kcovid0.Location = New System.Drawing.Point(241, 212)
        Me.Kcovid0.Name = "Kcovid0"
        Me.Kcovid0.Size = New System.Drawing.Size(86, 22)
        Me.Kcovid0.TabIndex = 118
        '
        'KhmerCh
        '
        Me.KhmerCh.BackColor = System.Drawing.SystemColors.Control
        Me.KhmerCh.Cursor = System.Windows.Forms.Cursors.Default
        Me.KhmerCh.Enabled = False
        Me.KhmerCh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KhmerCh.Location = New System.Drawing.Point(24, 364)
        Me.KhmerCh.Name = "KhmerCh"
        Me.KhmerCh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhmerCh.Size = New System.Drawing.Size(170, 18)
        Me.KhmerCh.TabIndex = 116
        Me.KhmerCh.Text = "Αλλαγή Ημερολογίου"
        Me.KhmerCh.UseVisualStyleBackColor = False
        '
        'Khmerol0
        '
        Me.Khmerol0.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol0, CType(0, Short))
        Me.Khmerol0.Location = New System.Drawing.Point(24, 25)
        Me.Khmerol0.Name = "Khmerol0"
        Me.Khmerol0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol0.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol0.TabIndex = 85
        Me.Khmerol0.Text = "Παρ 10/10"
        Me.Khmerol0.UseVisualStyleBackColor = False
        '
        'Khmerol1
        '
        Me.Khmerol1.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol1, CType(1, Short))
        Me.Khmerol1.Location = New System.Drawing.Point(24, 46)
        Me.Khmerol1.Name = "Khmerol1"
        Me.Khmerol1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol1.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol1.TabIndex = 86
        Me.Khmerol1.UseVisualStyleBackColor = False
        '
        'Khmerol2
        '
        Me.Khmerol2.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol2, CType(2, Short))
        Me.Khmerol2.Location = New System.Drawing.Point(24, 67)
        Me.Khmerol2.Name = "Khmerol2"
        Me.Khmerol2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol2.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol2.TabIndex = 87
        Me.Khmerol2.UseVisualStyleBackColor = False
        '
        'Khmerol3
        '
        Me.Khmerol3.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol3, CType(3, Short))
        Me.Khmerol3.Location = New System.Drawing.Point(24, 88)
        Me.Khmerol3.Name = "Khmerol3"
        Me.Khmerol3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol3.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol3.TabIndex = 88
        Me.Khmerol3.UseVisualStyleBackColor = False
        '
        'Khmerol4
        '
        Me.Khmerol4.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol4, CType(4, Short))
        Me.Khmerol4.Location = New System.Drawing.Point(24, 109)
        Me.Khmerol4.Name = "Khmerol4"
        Me.Khmerol4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol4.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol4.TabIndex = 89
        Me.Khmerol4.UseVisualStyleBackColor = False
        '
        'Khmerol5
        '
        Me.Khmerol5.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol5, CType(5, Short))
        Me.Khmerol5.Location = New System.Drawing.Point(24, 130)
        Me.Khmerol5.Name = "Khmerol5"
        Me.Khmerol5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol5.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol5.TabIndex = 90
        Me.Khmerol5.UseVisualStyleBackColor = False
        '
        'Khmerol6
        '
        Me.Khmerol6.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol6, CType(6, Short))
        Me.Khmerol6.Location = New System.Drawing.Point(24, 151)
        Me.Khmerol6.Name = "Khmerol6"
        Me.Khmerol6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol6.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol6.TabIndex = 91
        Me.Khmerol6.UseVisualStyleBackColor = False
        '
        'Khmerol7
        '
        Me.Khmerol7.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol7, CType(7, Short))
        Me.Khmerol7.Location = New System.Drawing.Point(24, 172)
        Me.Khmerol7.Name = "Khmerol7"
        Me.Khmerol7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol7.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol7.TabIndex = 92
        Me.Khmerol7.UseVisualStyleBackColor = False
        '
        'Khmerol8
        '
        Me.Khmerol8.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol8, CType(8, Short))
        Me.Khmerol8.Location = New System.Drawing.Point(24, 193)
        Me.Khmerol8.Name = "Khmerol8"
        Me.Khmerol8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol8.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol8.TabIndex = 93
        Me.Khmerol8.UseVisualStyleBackColor = False
        '
        'Khmerol9
        '
        Me.Khmerol9.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol9, CType(9, Short))
        Me.Khmerol9.Location = New System.Drawing.Point(24, 214)
        Me.Khmerol9.Name = "Khmerol9"
        Me.Khmerol9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol9.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol9.TabIndex = 94
        Me.Khmerol9.UseVisualStyleBackColor = False
        '
        'Khmerol10
        '
        Me.Khmerol10.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol10, CType(10, Short))
        Me.Khmerol10.Location = New System.Drawing.Point(24, 235)
        Me.Khmerol10.Name = "Khmerol10"
        Me.Khmerol10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol10.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol10.TabIndex = 95
        Me.Khmerol10.UseVisualStyleBackColor = False
        '
        'Khmerol11
        '
        Me.Khmerol11.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol11, CType(11, Short))
        Me.Khmerol11.Location = New System.Drawing.Point(24, 256)
        Me.Khmerol11.Name = "Khmerol11"
        Me.Khmerol11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol11.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol11.TabIndex = 96
        Me.Khmerol11.UseVisualStyleBackColor = False
        '
        'Khmerol12
        '
        Me.Khmerol12.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol12, CType(12, Short))
        Me.Khmerol12.Location = New System.Drawing.Point(24, 277)
        Me.Khmerol12.Name = "Khmerol12"
        Me.Khmerol12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol12.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol12.TabIndex = 97
        Me.Khmerol12.UseVisualStyleBackColor = False
        '
        'Khmerol13
        '
        Me.Khmerol13.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol13, CType(13, Short))
        Me.Khmerol13.Location = New System.Drawing.Point(24, 298)
        Me.Khmerol13.Name = "Khmerol13"
        Me.Khmerol13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol13.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol13.TabIndex = 98
        Me.Khmerol13.UseVisualStyleBackColor = False
        '
        'Khmerol14
        '
        Me.Khmerol14.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol14, CType(14, Short))
        Me.Khmerol14.Location = New System.Drawing.Point(24, 319)
        Me.Khmerol14.Name = "Khmerol14"
        Me.Khmerol14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol14.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol14.TabIndex = 99
        Me.Khmerol14.UseVisualStyleBackColor = False
        '
        'Khmerol15
        '
        Me.Khmerol15.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol15, CType(15, Short))
        Me.Khmerol15.Location = New System.Drawing.Point(24, 340)
        Me.Khmerol15.Name = "Khmerol15"
        Me.Khmerol15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol15.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol15.TabIndex = 100
        Me.Khmerol15.UseVisualStyleBackColor = False
        '
        'Khmerol16
        '
        Me.Khmerol16.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol16, CType(16, Short))
        Me.Khmerol16.Location = New System.Drawing.Point(138, 25)
        Me.Khmerol16.Name = "Khmerol16"
        Me.Khmerol16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol16.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol16.TabIndex = 101
        Me.Khmerol16.UseVisualStyleBackColor = False
        '
        'Khmerol17
        '
        Me.Khmerol17.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol17, CType(17, Short))
        Me.Khmerol17.Location = New System.Drawing.Point(138, 46)
        Me.Khmerol17.Name = "Khmerol17"
        Me.Khmerol17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol17.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol17.TabIndex = 102
        Me.Khmerol17.UseVisualStyleBackColor = False
        '
        'Khmerol18
        '
        Me.Khmerol18.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol18, CType(18, Short))
        Me.Khmerol18.Location = New System.Drawing.Point(138, 67)
        Me.Khmerol18.Name = "Khmerol18"
        Me.Khmerol18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol18.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol18.TabIndex = 103
        Me.Khmerol18.UseVisualStyleBackColor = False
        '
        'Khmerol19
        '
        Me.Khmerol19.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol19, CType(19, Short))
        Me.Khmerol19.Location = New System.Drawing.Point(138, 88)
        Me.Khmerol19.Name = "Khmerol19"
        Me.Khmerol19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol19.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol19.TabIndex = 104
        Me.Khmerol19.UseVisualStyleBackColor = False
        '
        'Khmerol20
        '
        Me.Khmerol20.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol20, CType(20, Short))
        Me.Khmerol20.Location = New System.Drawing.Point(138, 109)
        Me.Khmerol20.Name = "Khmerol20"
        Me.Khmerol20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol20.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol20.TabIndex = 105
        Me.Khmerol20.UseVisualStyleBackColor = False
        '
        'Khmerol21
        '
        Me.Khmerol21.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol21, CType(21, Short))
        Me.Khmerol21.Location = New System.Drawing.Point(138, 130)
        Me.Khmerol21.Name = "Khmerol21"
        Me.Khmerol21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol21.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol21.TabIndex = 106
        Me.Khmerol21.UseVisualStyleBackColor = False
        '
        'Khmerol22
        '
        Me.Khmerol22.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol22, CType(22, Short))
        Me.Khmerol22.Location = New System.Drawing.Point(138, 151)
        Me.Khmerol22.Name = "Khmerol22"
        Me.Khmerol22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol22.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol22.TabIndex = 107
        Me.Khmerol22.UseVisualStyleBackColor = False
        '
        'Khmerol23
        '
        Me.Khmerol23.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol23, CType(23, Short))
        Me.Khmerol23.Location = New System.Drawing.Point(138, 172)
        Me.Khmerol23.Name = "Khmerol23"
        Me.Khmerol23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol23.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol23.TabIndex = 108
        Me.Khmerol23.UseVisualStyleBackColor = False
        '
        'Khmerol24
        '
        Me.Khmerol24.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol24, CType(24, Short))
        Me.Khmerol24.Location = New System.Drawing.Point(138, 193)
        Me.Khmerol24.Name = "Khmerol24"
        Me.Khmerol24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol24.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol24.TabIndex = 109
        Me.Khmerol24.UseVisualStyleBackColor = False
        '
        'Khmerol25
        '
        Me.Khmerol25.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol25, CType(25, Short))
        Me.Khmerol25.Location = New System.Drawing.Point(138, 214)
        Me.Khmerol25.Name = "Khmerol25"
        Me.Khmerol25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol25.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol25.TabIndex = 110
        Me.Khmerol25.UseVisualStyleBackColor = False
        '
        'Khmerol26
        '
        Me.Khmerol26.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol26, CType(26, Short))
        Me.Khmerol26.Location = New System.Drawing.Point(138, 235)
        Me.Khmerol26.Name = "Khmerol26"
        Me.Khmerol26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol26.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol26.TabIndex = 111
        Me.Khmerol26.UseVisualStyleBackColor = False
        '
        'Khmerol27
        '
        Me.Khmerol27.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol27, CType(27, Short))
        Me.Khmerol27.Location = New System.Drawing.Point(138, 256)
        Me.Khmerol27.Name = "Khmerol27"
        Me.Khmerol27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol27.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol27.TabIndex = 112
        Me.Khmerol27.UseVisualStyleBackColor = False
        '
        'Khmerol28
        '
        Me.Khmerol28.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol28, CType(28, Short))
        Me.Khmerol28.Location = New System.Drawing.Point(138, 277)
        Me.Khmerol28.Name = "Khmerol28"
        Me.Khmerol28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol28.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol28.TabIndex = 113
        Me.Khmerol28.UseVisualStyleBackColor = False
        '
        'Khmerol29
        '
        Me.Khmerol29.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol29, CType(29, Short))
        Me.Khmerol29.Location = New System.Drawing.Point(138, 298)
        Me.Khmerol29.Name = "Khmerol29"
        Me.Khmerol29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol29.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol29.TabIndex = 114
        Me.Khmerol29.UseVisualStyleBackColor = False
        '
        'Khmerol30
        '
        Me.Khmerol30.BackColor = System.Drawing.SystemColors.Control
        Me.Khmerol30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Khmerol30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Khmerol.SetIndex(Me.Khmerol30, CType(30, Short))
        Me.Khmerol30.Location = New System.Drawing.Point(138, 319)
        Me.Khmerol30.Name = "Khmerol30"
        Me.Khmerol30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Khmerol30.Size = New System.Drawing.Size(100, 18)
        Me.Khmerol30.TabIndex = 115
        Me.Khmerol30.UseVisualStyleBackColor = False
        '
        'Kepidoma
        '
        Me.Kepidoma.AcceptsReturn = True
        Me.Kepidoma.BackColor = System.Drawing.SystemColors.Window
        Me.Kepidoma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kepidoma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kepidoma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kepidoma.Location = New System.Drawing.Point(445, 418)
        Me.Kepidoma.MaxLength = 10
        Me.Kepidoma.Name = "Kepidoma"
        Me.Kepidoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kepidoma.Size = New System.Drawing.Size(99, 15)
        Me.Kepidoma.TabIndex = 159
        Me.Kepidoma.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cal20
        '
        Me.Cal20.BackColor = System.Drawing.SystemColors.Control
        Me.Cal20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal20.Image = CType(resources.GetObject("Cal20.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal20, CType(20, Short))
        Me.Cal20.Location = New System.Drawing.Point(663, 349)
        Me.Cal20.Name = "Cal20"
        Me.Cal20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal20.Size = New System.Drawing.Size(20, 20)
        Me.Cal20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal20.TabIndex = 814
        Me.Cal20.TabStop = False
        '
        'Cal19
        '
        Me.Cal19.BackColor = System.Drawing.SystemColors.Control
        Me.Cal19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal19.Image = CType(resources.GetObject("Cal19.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal19, CType(19, Short))
        Me.Cal19.Location = New System.Drawing.Point(534, 349)
        Me.Cal19.Name = "Cal19"
        Me.Cal19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal19.Size = New System.Drawing.Size(20, 20)
        Me.Cal19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal19.TabIndex = 813
        Me.Cal19.TabStop = False
        '
        'Cal18
        '
        Me.Cal18.BackColor = System.Drawing.SystemColors.Control
        Me.Cal18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal18.Image = CType(resources.GetObject("Cal18.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal18, CType(18, Short))
        Me.Cal18.Location = New System.Drawing.Point(663, 325)
        Me.Cal18.Name = "Cal18"
        Me.Cal18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal18.Size = New System.Drawing.Size(20, 20)
        Me.Cal18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal18.TabIndex = 812
        Me.Cal18.TabStop = False
        '
        'Cal17
        '
        Me.Cal17.BackColor = System.Drawing.SystemColors.Control
        Me.Cal17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal17.Image = CType(resources.GetObject("Cal17.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal17, CType(17, Short))
        Me.Cal17.Location = New System.Drawing.Point(534, 325)
        Me.Cal17.Name = "Cal17"
        Me.Cal17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal17.Size = New System.Drawing.Size(20, 20)
        Me.Cal17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal17.TabIndex = 811
        Me.Cal17.TabStop = False
        '
        'Cal16
        '
        Me.Cal16.BackColor = System.Drawing.SystemColors.Control
        Me.Cal16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal16.Image = CType(resources.GetObject("Cal16.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal16, CType(16, Short))
        Me.Cal16.Location = New System.Drawing.Point(663, 300)
        Me.Cal16.Name = "Cal16"
        Me.Cal16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal16.Size = New System.Drawing.Size(20, 20)
        Me.Cal16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal16.TabIndex = 810
        Me.Cal16.TabStop = False
        '
        'Cal15
        '
        Me.Cal15.BackColor = System.Drawing.SystemColors.Control
        Me.Cal15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal15.Image = CType(resources.GetObject("Cal15.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal15, CType(15, Short))
        Me.Cal15.Location = New System.Drawing.Point(534, 300)
        Me.Cal15.Name = "Cal15"
        Me.Cal15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal15.Size = New System.Drawing.Size(20, 20)
        Me.Cal15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal15.TabIndex = 809
        Me.Cal15.TabStop = False
        '
        'Cal14
        '
        Me.Cal14.BackColor = System.Drawing.SystemColors.Control
        Me.Cal14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal14.Image = CType(resources.GetObject("Cal14.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal14, CType(14, Short))
        Me.Cal14.Location = New System.Drawing.Point(663, 262)
        Me.Cal14.Name = "Cal14"
        Me.Cal14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal14.Size = New System.Drawing.Size(20, 20)
        Me.Cal14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal14.TabIndex = 808
        Me.Cal14.TabStop = False
        '
        'Cal13
        '
        Me.Cal13.BackColor = System.Drawing.SystemColors.Control
        Me.Cal13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal13.Image = CType(resources.GetObject("Cal13.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal13, CType(13, Short))
        Me.Cal13.Location = New System.Drawing.Point(534, 262)
        Me.Cal13.Name = "Cal13"
        Me.Cal13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal13.Size = New System.Drawing.Size(20, 20)
        Me.Cal13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal13.TabIndex = 807
        Me.Cal13.TabStop = False
        '
        'Cal12
        '
        Me.Cal12.BackColor = System.Drawing.SystemColors.Control
        Me.Cal12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal12.Image = CType(resources.GetObject("Cal12.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal12, CType(12, Short))
        Me.Cal12.Location = New System.Drawing.Point(663, 238)
        Me.Cal12.Name = "Cal12"
        Me.Cal12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal12.Size = New System.Drawing.Size(20, 20)
        Me.Cal12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal12.TabIndex = 806
        Me.Cal12.TabStop = False
        '
        'Cal11
        '
        Me.Cal11.BackColor = System.Drawing.SystemColors.Control
        Me.Cal11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal11.Image = CType(resources.GetObject("Cal11.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal11, CType(11, Short))
        Me.Cal11.Location = New System.Drawing.Point(534, 238)
        Me.Cal11.Name = "Cal11"
        Me.Cal11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal11.Size = New System.Drawing.Size(20, 20)
        Me.Cal11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal11.TabIndex = 805
        Me.Cal11.TabStop = False
        '
        'Cal10
        '
        Me.Cal10.BackColor = System.Drawing.SystemColors.Control
        Me.Cal10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal10.Image = CType(resources.GetObject("Cal10.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal10, CType(10, Short))
        Me.Cal10.Location = New System.Drawing.Point(663, 214)
        Me.Cal10.Name = "Cal10"
        Me.Cal10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal10.Size = New System.Drawing.Size(20, 20)
        Me.Cal10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal10.TabIndex = 804
        Me.Cal10.TabStop = False
        '
        'Cal9
        '
        Me.Cal9.BackColor = System.Drawing.SystemColors.Control
        Me.Cal9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal9.Image = CType(resources.GetObject("Cal9.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal9, CType(9, Short))
        Me.Cal9.Location = New System.Drawing.Point(534, 214)
        Me.Cal9.Name = "Cal9"
        Me.Cal9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal9.Size = New System.Drawing.Size(20, 20)
        Me.Cal9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal9.TabIndex = 803
        Me.Cal9.TabStop = False
        '
        'KdtAsth0
        '
        Me.KdtAsth0.AcceptsReturn = True
        Me.KdtAsth0.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth0, CType(0, Short))
        Me.KdtAsth0.Location = New System.Drawing.Point(330, 214)
        Me.KdtAsth0.MaxLength = 5
        Me.KdtAsth0.Name = "KdtAsth0"
        Me.KdtAsth0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth0.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth0.TabIndex = 119
        Me.KdtAsth0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KhrAsth0
        '
        Me.KhrAsth0.AcceptsReturn = True
        Me.KhrAsth0.BackColor = System.Drawing.SystemColors.Window
        Me.KhrAsth0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth0, CType(0, Short))
        Me.KhrAsth0.Location = New System.Drawing.Point(381, 214)
        Me.KhrAsth0.MaxLength = 5
        Me.KhrAsth0.Name = "KhrAsth0"
        Me.KhrAsth0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth0.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth0.TabIndex = 120
        Me.KhrAsth0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KasthDt0
        '
        Me.KasthDt0.AcceptsReturn = True
        Me.KasthDt0.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt0, CType(0, Short))
        Me.KasthDt0.Location = New System.Drawing.Point(432, 214)
        Me.KasthDt0.MaxLength = 10
        Me.KasthDt0.Name = "KasthDt0"
        Me.KasthDt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt0.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt0.TabIndex = 121
        '
        'KasthDt1
        '
        Me.KasthDt1.AcceptsReturn = True
        Me.KasthDt1.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt1, CType(1, Short))
        Me.KasthDt1.Location = New System.Drawing.Point(561, 214)
        Me.KasthDt1.MaxLength = 10
        Me.KasthDt1.Name = "KasthDt1"
        Me.KasthDt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt1.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt1.TabIndex = 122
        '
        'KflAsth0
        '
        Me.KflAsth0.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth0.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth0, CType(0, Short))
        Me.KflAsth0.Location = New System.Drawing.Point(690, 214)
        Me.KflAsth0.Name = "KflAsth0"
        Me.KflAsth0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth0.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth0.TabIndex = 123
        Me.KflAsth0.Text = "Εγκ./Ατυχ."
        Me.KflAsth0.UseVisualStyleBackColor = False
        '
        'KprAsth0
        '
        Me.KprAsth0.AcceptsReturn = True
        Me.KprAsth0.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth0, CType(0, Short))
        Me.KprAsth0.Location = New System.Drawing.Point(806, 214)
        Me.KprAsth0.MaxLength = 5
        Me.KprAsth0.Name = "KprAsth0"
        Me.KprAsth0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth0.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth0.TabIndex = 124
        Me.KprAsth0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KprAsth1
        '
        Me.KprAsth1.AcceptsReturn = True
        Me.KprAsth1.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth1, CType(1, Short))
        Me.KprAsth1.Location = New System.Drawing.Point(806, 238)
        Me.KprAsth1.MaxLength = 5
        Me.KprAsth1.Name = "KprAsth1"
        Me.KprAsth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth1.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth1.TabIndex = 131
        Me.KprAsth1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KflAsth1
        '
        Me.KflAsth1.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth1, CType(1, Short))
        Me.KflAsth1.Location = New System.Drawing.Point(690, 238)
        Me.KflAsth1.Name = "KflAsth1"
        Me.KflAsth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth1.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth1.TabIndex = 130
        Me.KflAsth1.Text = "Εγκ./Ατυχ."
        Me.KflAsth1.UseVisualStyleBackColor = False
        '
        'KasthDt2
        '
        Me.KasthDt2.AcceptsReturn = True
        Me.KasthDt2.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt2, CType(2, Short))
        Me.KasthDt2.Location = New System.Drawing.Point(432, 238)
        Me.KasthDt2.MaxLength = 10
        Me.KasthDt2.Name = "KasthDt2"
        Me.KasthDt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt2.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt2.TabIndex = 128
        '
        'KasthDt3
        '
        Me.KasthDt3.AcceptsReturn = True
        Me.KasthDt3.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt3, CType(3, Short))
        Me.KasthDt3.Location = New System.Drawing.Point(561, 238)
        Me.KasthDt3.MaxLength = 10
        Me.KasthDt3.Name = "KasthDt3"
        Me.KasthDt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt3.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt3.TabIndex = 129
        '
        'KhrAsth1
        '
        Me.KhrAsth1.AcceptsReturn = True
        Me.KhrAsth1.BackColor = System.Drawing.SystemColors.Window
        Me.KhrAsth1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth1, CType(1, Short))
        Me.KhrAsth1.Location = New System.Drawing.Point(381, 238)
        Me.KhrAsth1.MaxLength = 5
        Me.KhrAsth1.Name = "KhrAsth1"
        Me.KhrAsth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth1.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth1.TabIndex = 127
        Me.KhrAsth1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KdtAsth1
        '
        Me.KdtAsth1.AcceptsReturn = True
        Me.KdtAsth1.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth1, CType(1, Short))
        Me.KdtAsth1.Location = New System.Drawing.Point(330, 238)
        Me.KdtAsth1.MaxLength = 5
        Me.KdtAsth1.Name = "KdtAsth1"
        Me.KdtAsth1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth1.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth1.TabIndex = 126
        Me.KdtAsth1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KprAsth2
        '
        Me.KprAsth2.AcceptsReturn = True
        Me.KprAsth2.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth2, CType(2, Short))
        Me.KprAsth2.Location = New System.Drawing.Point(806, 262)
        Me.KprAsth2.MaxLength = 5
        Me.KprAsth2.Name = "KprAsth2"
        Me.KprAsth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth2.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth2.TabIndex = 138
        Me.KprAsth2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KflAsth2
        '
        Me.KflAsth2.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth2, CType(2, Short))
        Me.KflAsth2.Location = New System.Drawing.Point(690, 262)
        Me.KflAsth2.Name = "KflAsth2"
        Me.KflAsth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth2.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth2.TabIndex = 137
        Me.KflAsth2.Text = "Εγκ./Ατυχ."
        Me.KflAsth2.UseVisualStyleBackColor = False
        '
        'KasthDt4
        '
        Me.KasthDt4.AcceptsReturn = True
        Me.KasthDt4.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt4, CType(4, Short))
        Me.KasthDt4.Location = New System.Drawing.Point(432, 262)
        Me.KasthDt4.MaxLength = 10
        Me.KasthDt4.Name = "KasthDt4"
        Me.KasthDt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt4.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt4.TabIndex = 135
        '
        'KasthDt5
        '
        Me.KasthDt5.AcceptsReturn = True
        Me.KasthDt5.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt5, CType(5, Short))
        Me.KasthDt5.Location = New System.Drawing.Point(561, 262)
        Me.KasthDt5.MaxLength = 10
        Me.KasthDt5.Name = "KasthDt5"
        Me.KasthDt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt5.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt5.TabIndex = 136
        '
        'KhrAsth2
        '
        Me.KhrAsth2.AcceptsReturn = True
        Me.KhrAsth2.BackColor = System.Drawing.SystemColors.Window
        Me.KhrAsth2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KhrAsth2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KhrAsth2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KhrAsth.SetIndex(Me.KhrAsth2, CType(2, Short))
        Me.KhrAsth2.Location = New System.Drawing.Point(381, 262)
        Me.KhrAsth2.MaxLength = 5
        Me.KhrAsth2.Name = "KhrAsth2"
        Me.KhrAsth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KhrAsth2.Size = New System.Drawing.Size(50, 15)
        Me.KhrAsth2.TabIndex = 134
        Me.KhrAsth2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KdtAsth2
        '
        Me.KdtAsth2.AcceptsReturn = True
        Me.KdtAsth2.BackColor = System.Drawing.SystemColors.Window
        Me.KdtAsth2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KdtAsth2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KdtAsth2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KdtAsth.SetIndex(Me.KdtAsth2, CType(2, Short))
        Me.KdtAsth2.Location = New System.Drawing.Point(330, 262)
        Me.KdtAsth2.MaxLength = 5
        Me.KdtAsth2.Name = "KdtAsth2"
        Me.KdtAsth2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KdtAsth2.Size = New System.Drawing.Size(50, 15)
        Me.KdtAsth2.TabIndex = 133
        Me.KdtAsth2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KprAsth3
        '
        Me.KprAsth3.AcceptsReturn = True
        Me.KprAsth3.BackColor = System.Drawing.SystemColors.Window
        Me.KprAsth3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KprAsth3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KprAsth3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KprAsth.SetIndex(Me.KprAsth3, CType(3, Short))
        Me.KprAsth3.Location = New System.Drawing.Point(806, 304)
        Me.KprAsth3.MaxLength = 5
        Me.KprAsth3.Name = "KprAsth3"
        Me.KprAsth3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KprAsth3.Size = New System.Drawing.Size(50, 15)
        Me.KprAsth3.TabIndex = 144
        Me.KprAsth3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KflAsth3
        '
        Me.KflAsth3.BackColor = System.Drawing.SystemColors.Control
        Me.KflAsth3.Cursor = System.Windows.Forms.Cursors.Default
        Me.KflAsth3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KflAsth.SetIndex(Me.KflAsth3, CType(3, Short))
        Me.KflAsth3.Location = New System.Drawing.Point(690, 304)
        Me.KflAsth3.Name = "KflAsth3"
        Me.KflAsth3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KflAsth3.Size = New System.Drawing.Size(114, 18)
        Me.KflAsth3.TabIndex = 143
        Me.KflAsth3.Text = "Εγκ./Ατυχ."
        Me.KflAsth3.UseVisualStyleBackColor = False
        '
        'KasthDt6
        '
        Me.KasthDt6.AcceptsReturn = True
        Me.KasthDt6.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt6, CType(6, Short))
        Me.KasthDt6.Location = New System.Drawing.Point(432, 304)
        Me.KasthDt6.MaxLength = 10
        Me.KasthDt6.Name = "KasthDt6"
        Me.KasthDt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt6.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt6.TabIndex = 141
        '
        'KasthDt7
        '
        Me.KasthDt7.AcceptsReturn = True
        Me.KasthDt7.BackColor = System.Drawing.SystemColors.Window
        Me.KasthDt7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KasthDt7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KasthDt7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KasthDt.SetIndex(Me.KasthDt7, CType(7, Short))
        Me.KasthDt7.Location = New System.Drawing.Point(561, 304)
        Me.KasthDt7.MaxLength = 10
        Me.KasthDt7.Name = "KasthDt7"
        Me.KasthDt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KasthDt7.Size = New System.Drawing.Size(99, 15)
        Me.KasthDt7.TabIndex = 142
        '
        'KhrAsth3
        '
        Me.KhrAsth3.AcceptsReturn = True
        Me.KhrAsth3.BackColor = System.Drawing.SystemColors.Window
    End Sub

End Class
