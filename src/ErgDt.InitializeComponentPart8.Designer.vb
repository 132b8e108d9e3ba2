Partial Class ErgDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
        Me.Pperiod0.Size = New System.Drawing.Size(127, 18)
        Me.Pperiod0.TabIndex = 238
        Me.Pperiod0.Text = "Ιανουάριος"
        Me.Pperiod0.UseVisualStyleBackColor = False
        '
        'Eperiod1
        '
        Me.Eperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod1, CType(1, Short))
        Me.Eperiod1.Location = New System.Drawing.Point(6, 71)
        Me.Eperiod1.Name = "Eperiod1"
        Me.Eperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod1.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod1.TabIndex = 222
        Me.Eperiod1.Text = "Φεβρουάριος"
        Me.Eperiod1.UseVisualStyleBackColor = False
        '
        'Eperiod2
        '
        Me.Eperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod2, CType(2, Short))
        Me.Eperiod2.Location = New System.Drawing.Point(6, 92)
        Me.Eperiod2.Name = "Eperiod2"
        Me.Eperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod2.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod2.TabIndex = 223
        Me.Eperiod2.Text = "Μάρτιος"
        Me.Eperiod2.UseVisualStyleBackColor = False
        '
        'Eperiod3
        '
        Me.Eperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod3, CType(3, Short))
        Me.Eperiod3.Location = New System.Drawing.Point(6, 113)
        Me.Eperiod3.Name = "Eperiod3"
        Me.Eperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod3.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod3.TabIndex = 224
        Me.Eperiod3.Text = "Απρίλιος"
        Me.Eperiod3.UseVisualStyleBackColor = False
        '
        'Eperiod4
        '
        Me.Eperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod4, CType(4, Short))
        Me.Eperiod4.Location = New System.Drawing.Point(6, 134)
        Me.Eperiod4.Name = "Eperiod4"
        Me.Eperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod4.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod4.TabIndex = 225
        Me.Eperiod4.Text = "Μάιος"
        Me.Eperiod4.UseVisualStyleBackColor = False
        '
        'Eperiod5
        '
        Me.Eperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod5, CType(5, Short))
        Me.Eperiod5.Location = New System.Drawing.Point(6, 155)
        Me.Eperiod5.Name = "Eperiod5"
        Me.Eperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod5.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod5.TabIndex = 226
        Me.Eperiod5.Text = "Ιούνιος"
        Me.Eperiod5.UseVisualStyleBackColor = False
        '
        'Eperiod6
        '
        Me.Eperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod6, CType(6, Short))
        Me.Eperiod6.Location = New System.Drawing.Point(6, 176)
        Me.Eperiod6.Name = "Eperiod6"
        Me.Eperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod6.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod6.TabIndex = 227
        Me.Eperiod6.Text = "Ιούλιος"
        Me.Eperiod6.UseVisualStyleBackColor = False
        '
        'Eperiod7
        '
        Me.Eperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod7, CType(7, Short))
        Me.Eperiod7.Location = New System.Drawing.Point(6, 197)
        Me.Eperiod7.Name = "Eperiod7"
        Me.Eperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod7.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod7.TabIndex = 228
        Me.Eperiod7.Text = "Αύγουστος"
        Me.Eperiod7.UseVisualStyleBackColor = False
        '
        'Eperiod8
        '
        Me.Eperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod8, CType(8, Short))
        Me.Eperiod8.Location = New System.Drawing.Point(6, 218)
        Me.Eperiod8.Name = "Eperiod8"
        Me.Eperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod8.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod8.TabIndex = 229
        Me.Eperiod8.Text = "Σεπτέμβριος"
        Me.Eperiod8.UseVisualStyleBackColor = False
        '
        'Eperiod9
        '
        Me.Eperiod9.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod9, CType(9, Short))
        Me.Eperiod9.Location = New System.Drawing.Point(6, 239)
        Me.Eperiod9.Name = "Eperiod9"
        Me.Eperiod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod9.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod9.TabIndex = 230
        Me.Eperiod9.Text = "Οκτώβριος"
        Me.Eperiod9.UseVisualStyleBackColor = False
        '
        'Eperiod10
        '
        Me.Eperiod10.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod10, CType(10, Short))
        Me.Eperiod10.Location = New System.Drawing.Point(6, 260)
        Me.Eperiod10.Name = "Eperiod10"
        Me.Eperiod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod10.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod10.TabIndex = 231
        Me.Eperiod10.Text = "Νοέμβριος"
        Me.Eperiod10.UseVisualStyleBackColor = False
        '
        'Eperiod11
        '
        Me.Eperiod11.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod11, CType(11, Short))
        Me.Eperiod11.Location = New System.Drawing.Point(6, 281)
        Me.Eperiod11.Name = "Eperiod11"
        Me.Eperiod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod11.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod11.TabIndex = 232
        Me.Eperiod11.Text = "Δεκέμβριος"
        Me.Eperiod11.UseVisualStyleBackColor = False
        '
        'Eperiod12
        '
        Me.Eperiod12.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod12, CType(12, Short))
        Me.Eperiod12.Location = New System.Drawing.Point(6, 302)
        Me.Eperiod12.Name = "Eperiod12"
        Me.Eperiod12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod12.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod12.TabIndex = 233
        Me.Eperiod12.Text = "Δώρο Πάσχα"
        Me.Eperiod12.UseVisualStyleBackColor = False
        '
        'Eperiod13
        '
        Me.Eperiod13.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod13, CType(13, Short))
        Me.Eperiod13.Location = New System.Drawing.Point(6, 323)
        Me.Eperiod13.Name = "Eperiod13"
        Me.Eperiod13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod13.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod13.TabIndex = 234
        Me.Eperiod13.Text = "Δώρο Χριστουγέννων"
        Me.Eperiod13.UseVisualStyleBackColor = False
        '
        'Eperiod14
        '
        Me.Eperiod14.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod14, CType(14, Short))
        Me.Eperiod14.Location = New System.Drawing.Point(6, 344)
        Me.Eperiod14.Name = "Eperiod14"
        Me.Eperiod14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod14.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod14.TabIndex = 235
        Me.Eperiod14.Text = "Επίδομα Αδείας"
        Me.Eperiod14.UseVisualStyleBackColor = False
        '
        'Eperiod15
        '
        Me.Eperiod15.BackColor = System.Drawing.SystemColors.Control
        Me.Eperiod15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eperiod15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eperiod.SetIndex(Me.Eperiod15, CType(15, Short))
        Me.Eperiod15.Location = New System.Drawing.Point(6, 365)
        Me.Eperiod15.Name = "Eperiod15"
        Me.Eperiod15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eperiod15.Size = New System.Drawing.Size(172, 18)
        Me.Eperiod15.TabIndex = 236
        Me.Eperiod15.Text = "Άδεια"
        Me.Eperiod15.UseVisualStyleBackColor = False
        '
        'EcalcType
        '
        Me.EcalcType.BackColor = System.Drawing.SystemColors.Window
        Me.EcalcType.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcalcType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EcalcType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcalcType.Items.AddRange(New Object() {"Ημερολόγιο", "Πρότυπη Κίνηση", "Μικτός τρόπος", "Εισαγωγή Χρήστη"})
        Me.EcalcType.Location = New System.Drawing.Point(258, 3)
        Me.EcalcType.Name = "EcalcType"
        Me.EcalcType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcalcType.Size = New System.Drawing.Size(149, 24)
        Me.EcalcType.TabIndex = 220
        '
        'Lbl126
        '
        Me.Lbl126.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl126.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl126.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl126, CType(126, Short))
        Me.Lbl126.Location = New System.Drawing.Point(189, 383)
        Me.Lbl126.Name = "Lbl126"
        Me.Lbl126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl126.Size = New System.Drawing.Size(177, 18)
        Me.Lbl126.TabIndex = 521
        Me.Lbl126.Text = "Αμοιβή Μηνιαία:"
        '
        'Lbl123
        '
        Me.Lbl123.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl123.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl123.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl123, CType(123, Short))
        Me.Lbl123.Location = New System.Drawing.Point(189, 338)
        Me.Lbl123.Name = "Lbl123"
        Me.Lbl123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl123.Size = New System.Drawing.Size(177, 18)
        Me.Lbl123.TabIndex = 512
        Me.Lbl123.Text = "Αμοιβή Ετήσια>= 2019:"
        '
        'Lbl99
        '
        Me.Lbl99.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl99, CType(99, Short))
        Me.Lbl99.Location = New System.Drawing.Point(389, 71)
        Me.Lbl99.Name = "Lbl99"
        Me.Lbl99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl99.Size = New System.Drawing.Size(217, 18)
        Me.Lbl99.TabIndex = 465
        Me.Lbl99.Text = "Ώρες Εργασίας:"
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(389, 50)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(217, 18)
        Me.Lbl73.TabIndex = 404
        Me.Lbl73.Text = "Μισθοδοτούμενες Ημέρες :"
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(666, 50)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(121, 18)
        Me.Lbl74.TabIndex = 403
        Me.Lbl74.Text = "Ασφαλιστικές:"
        '
        'Lbl75
        '
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(389, 92)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(217, 18)
        Me.Lbl75.TabIndex = 402
        Me.Lbl75.Text = "Υπερεργασία 1,25:"
        '
        'Lbl76
        '
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(389, 113)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(217, 18)
        Me.Lbl76.TabIndex = 401
        Me.Lbl76.Text = "Υπερωρία 1,25:"
        '
        'Lbl77
        '
        Me.Lbl77.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
        Me.Lbl77.Location = New System.Drawing.Point(389, 134)
        Me.Lbl77.Name = "Lbl77"
        Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl77.Size = New System.Drawing.Size(217, 18)
        Me.Lbl77.TabIndex = 400
        Me.Lbl77.Text = "Υπερωρία 1,50:"
        '
        'Lbl85
        '
        Me.Lbl85.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl85, CType(85, Short))
        Me.Lbl85.Location = New System.Drawing.Point(389, 155)
        Me.Lbl85.Name = "Lbl85"
        Me.Lbl85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl85.Size = New System.Drawing.Size(217, 18)
        Me.Lbl85.TabIndex = 399
        Me.Lbl85.Text = "Υπερωρία 1,75:"
        '
        'Lbl86
        '
        Me.Lbl86.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl86, CType(86, Short))
        Me.Lbl86.Location = New System.Drawing.Point(389, 176)
        Me.Lbl86.Name = "Lbl86"
        Me.Lbl86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl86.Size = New System.Drawing.Size(217, 18)
        Me.Lbl86.TabIndex = 398
        Me.Lbl86.Text = "Υπερωρία 2,00:"
        '
        'Lbl87
        '
        Me.Lbl87.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl87, CType(87, Short))
        Me.Lbl87.Location = New System.Drawing.Point(389, 197)
        Me.Lbl87.Name = "Lbl87"
        Me.Lbl87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl87.Size = New System.Drawing.Size(217, 18)
        Me.Lbl87.TabIndex = 397
        Me.Lbl87.Text = "Νυχτερινές:"
        '
        'Lbl88
        '
        Me.Lbl88.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl88, CType(88, Short))
        Me.Lbl88.Location = New System.Drawing.Point(389, 218)
        Me.Lbl88.Name = "Lbl88"
        Me.Lbl88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl88.Size = New System.Drawing.Size(217, 18)
        Me.Lbl88.TabIndex = 396
        Me.Lbl88.Text = "Κυριακές/Αργίες:"
        '
        'Lbl89
        '
        Me.Lbl89.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl89, CType(89, Short))
        Me.Lbl89.Location = New System.Drawing.Point(389, 239)
        Me.Lbl89.Name = "Lbl89"
        Me.Lbl89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl89.Size = New System.Drawing.Size(217, 18)
        Me.Lbl89.TabIndex = 395
        Me.Lbl89.Text = "Νυχτ/νες Κυριακες-Αργίες:"
        '
        'Lbl90
        '
        Me.Lbl90.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl90, CType(90, Short))
        Me.Lbl90.Location = New System.Drawing.Point(389, 260)
        Me.Lbl90.Name = "Lbl90"
        Me.Lbl90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl90.Size = New System.Drawing.Size(217, 18)
        Me.Lbl90.TabIndex = 394
        Me.Lbl90.Text = "Υπερωρία:"
        '
        'Lbl91
        '
        Me.Lbl91.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl91, CType(91, Short))
        Me.Lbl91.Location = New System.Drawing.Point(389, 281)
        Me.Lbl91.Name = "Lbl91"
        Me.Lbl91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl91.Size = New System.Drawing.Size(217, 18)
        Me.Lbl91.TabIndex = 393
        Me.Lbl91.Text = "Υπερωρία Νυχτερινή:"
        '
        'Lbl92
        '
        Me.Lbl92.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl92, CType(92, Short))
        Me.Lbl92.Location = New System.Drawing.Point(389, 302)
        Me.Lbl92.Name = "Lbl92"
        Me.Lbl92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl92.Size = New System.Drawing.Size(217, 18)
        Me.Lbl92.TabIndex = 392
        Me.Lbl92.Text = "Υπερωρία Κυριακές-Αργίες:"
        '
        'Lbl93
        '
        Me.Lbl93.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl93, CType(93, Short))
        Me.Lbl93.Location = New System.Drawing.Point(389, 323)
        Me.Lbl93.Name = "Lbl93"
        Me.Lbl93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl93.Size = New System.Drawing.Size(217, 18)
        Me.Lbl93.TabIndex = 391
        Me.Lbl93.Text = "Υπερωρία Νυχτ.Κυρ.-Αργίες:"
        '
        'Lbl96
        '
        Me.Lbl96.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl96, CType(96, Short))
        Me.Lbl96.Location = New System.Drawing.Point(3, 29)
        Me.Lbl96.Name = "Lbl96"
        Me.Lbl96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl96.Size = New System.Drawing.Size(810, 18)
        Me.Lbl96.TabIndex = 390
        Me.Lbl96.Text = "Μισθοδοτικές Περίοδοι  Μήνες Χρήσης Ημερολογίου  Πρότυπη Κίνηση"
        '
        'Lbl72
        '
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(3, 6)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(251, 18)
        Me.Lbl72.TabIndex = 385
        Me.Lbl72.Text = "Μέθοδος αυτόματης καταχώρισης:"
        '
        'ErgTabTabPage6
        '
        Me.ErgTabTabPage6.Controls.Add(Me.Evitae)
        Me.ErgTabTabPage6.Controls.Add(Me.Find31)
        Me.ErgTabTabPage6.Controls.Add(Me.Vitae)
        Me.ErgTabTabPage6.Controls.Add(Me.Lbl95)
        Me.ErgTabTabPage6.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage6.Name = "ErgTabTabPage6"
        Me.ErgTabTabPage6.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage6.TabIndex = 6
        Me.ErgTabTabPage6.Text = "Βιογραφικό"
        '
        'Evitae
        '
        Me.Evitae.AcceptsReturn = True
        Me.Evitae.BackColor = System.Drawing.SystemColors.Window
        Me.Evitae.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Evitae.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Evitae.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Evitae.Location = New System.Drawing.Point(199, 4)
        Me.Evitae.MaxLength = 25
        Me.Evitae.Name = "Evitae"
        Me.Evitae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Evitae.Size = New System.Drawing.Size(247, 15)
        Me.Evitae.TabIndex = 283
        '
        'Find31
        '
        Me.Find31.BackColor = System.Drawing.SystemColors.Control
        Me.Find31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find31.Image = CType(resources.GetObject("Find31.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find31, CType(31, Short))
        Me.Find31.Location = New System.Drawing.Point(180, 4)
        Me.Find31.Name = "Find31"
        Me.Find31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find31.Size = New System.Drawing.Size(16, 16)
        Me.Find31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find31.TabIndex = 388
        Me.Find31.TabStop = False
        '
        'Vitae
        '
        Me.Vitae.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Vitae.Location = New System.Drawing.Point(0, 25)
        Me.Vitae.Name = "Vitae"
        Me.Vitae.ReadOnly = True
        Me.Vitae.Size = New System.Drawing.Size(881, 446)
        Me.Vitae.TabIndex = 284
        Me.Vitae.Text = ""
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(3, 4)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(174, 18)
        Me.Lbl95.TabIndex = 389
        Me.Lbl95.Text = "Αρχείο βιογραφικού:"
        '
        'ErgTabTabPage7
        '
        Me.ErgTabTabPage7.Controls.Add(Me.Lbl127)
        Me.ErgTabTabPage7.Controls.Add(Me.Lbl14)
        Me.ErgTabTabPage7.Controls.Add(Me.Grd)
        Me.ErgTabTabPage7.Controls.Add(Me.Etos)
        Me.ErgTabTabPage7.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage7.Name = "ErgTabTabPage7"
        Me.ErgTabTabPage7.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage7.TabIndex = 7
        Me.ErgTabTabPage7.Text = "Κινήσεις"
        '
        'Lbl127
        '
        Me.Lbl127.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl127.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl127.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl127, CType(127, Short))
        Me.Lbl127.Location = New System.Drawing.Point(3, 406)
        Me.Lbl127.Name = "Lbl127"
        Me.Lbl127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl127.Size = New System.Drawing.Size(56, 18)
        Me.Lbl127.TabIndex = 523
        Me.Lbl127.Text = "Ετος:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(123, 406)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(736, 18)
        Me.Lbl14.TabIndex = 524
        Me.Lbl14.Text = " Σύνολα:"
        '
        'Grd
        '
        Me.Grd.Location = New System.Drawing.Point(4, 3)
        Me.Grd.Name = "Grd"
        Me.Grd.OcxState = CType(resources.GetObject("Grd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grd.Size = New System.Drawing.Size(697, 285)
        Me.Grd.TabIndex = 272
        '
        'Etos
        '
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.Cursor = System.Windows.Forms.Cursors.Default
        Me.Etos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Items.AddRange(New Object() {"2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.Etos.Location = New System.Drawing.Point(62, 403)
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(58, 24)
        Me.Etos.TabIndex = 285
        '
        'ErgTabTabPage8
        '
        Me.ErgTabTabPage8.Controls.Add(Me.Ekeim)
        Me.ErgTabTabPage8.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage8.Name = "ErgTabTabPage8"
        Me.ErgTabTabPage8.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage8.TabIndex = 8
        Me.ErgTabTabPage8.Text = "Σχόλια"
        '
        'Ekeim
        '
        Me.Ekeim.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Ekeim.Location = New System.Drawing.Point(3, 4)
        Me.Ekeim.Name = "Ekeim"
        Me.Ekeim.Size = New System.Drawing.Size(876, 467)
        Me.Ekeim.TabIndex = 286
        Me.Ekeim.Text = ""
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'ErgDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(894, 570)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.KodBut)
        Me.Controls.Add(Me.KathBut)
        Me.Controls.Add(Me.MiktaBut)
        Me.Controls.Add(Me.DanBut)
        Me.Controls.Add(Me.DatesBut)
        Me.Controls.Add(Me.ApodBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.ErgTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "ErgDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = " "
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTab.ResumeLayout(False)
        Me.ErgTabTabPage0.ResumeLayout(False)
        Me.ErgTabTabPage0.PerformLayout()
        CType(Me.Foto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage1.ResumeLayout(False)
        Me.ErgTabTabPage1.PerformLayout()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage2.ResumeLayout(False)
        Me.ErgTabTabPage2.PerformLayout()
        CType(Me.Find35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage3.ResumeLayout(False)
        Me.ErgTabTabPage3.PerformLayout()
        Me.ApodFrm3.ResumeLayout(False)
        Me.ApodFrm3.PerformLayout()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find28, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage4.ResumeLayout(False)
        Me.ErgTabTabPage4.PerformLayout()
        CType(Me.Find30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage5.ResumeLayout(False)
        Me.ErgTabTabPage5.PerformLayout()
        Me.ErgTabTabPage6.ResumeLayout(False)
        Me.ErgTabTabPage6.PerformLayout()
        CType(Me.Find31, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage7.ResumeLayout(False)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTabTabPage8.ResumeLayout(False)
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EapodType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EariMhtr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EcostCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EcostLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EcostPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EepidCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EepidLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EepidPoso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eergo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eergz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eperiod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EsEpid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EsYpol, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Esxolia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EsymbEpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EtamCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EtamLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Phours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PhoursSyn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ptakt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
