Partial Class ErgDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
        Me.ErgTabTabPage0.Controls.Add(Me.EdtAlod)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal4)
        Me.ErgTabTabPage0.Controls.Add(Me.RestBut)
        Me.ErgTabTabPage0.Controls.Add(Me.EuseKlash)
        Me.ErgTabTabPage0.Controls.Add(Me.Command1)
        Me.ErgTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage0.Name = "ErgTabTabPage0"
        Me.ErgTabTabPage0.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage0.TabIndex = 0
        Me.ErgTabTabPage0.Text = "Αναγνώριση"
        '
        'EergTyp
        '
        Me.EergTyp.BackColor = System.Drawing.SystemColors.Window
        Me.EergTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.EergTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EergTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EergTyp.Items.AddRange(New Object() {"", "Δικηγόρος", "Μηχανικός", "Υγειονομικός", "Αξιωματικός", "Κατώτερο Πλήρωμα", "Αλλοδαποί χωρίς ΑΦΜ"})
        Me.EergTyp.Location = New System.Drawing.Point(315, 400)
        Me.EergTyp.Name = "EergTyp"
        Me.EergTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EergTyp.Size = New System.Drawing.Size(180, 24)
        Me.EergTyp.TabIndex = 30
        '
        'Lbl128
        '
        Me.Lbl128.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl128.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl128.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl128.Location = New System.Drawing.Point(97, 403)
        Me.Lbl128.Name = "Lbl128"
        Me.Lbl128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl128.Size = New System.Drawing.Size(194, 18)
        Me.Lbl128.TabIndex = 520
        Me.Lbl128.Text = "Ειδική Κατηγορία:"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(97, 220)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(194, 18)
        Me.Lbl17.TabIndex = 333
        Me.Lbl17.Text = "Φύλο Εργαζόμενου:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(97, 196)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(194, 18)
        Me.Lbl16.TabIndex = 334
        Me.Lbl16.Text = "Οικ/νειακή Κατάσταση:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(97, 110)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(194, 18)
        Me.Lbl13.TabIndex = 335
        Me.Lbl13.Text = "Τηλέφωνα 1/2:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(97, 89)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(194, 18)
        Me.Lbl12.TabIndex = 336
        Me.Lbl12.Text = "Οδός/Αριθμός/Πόλη/ΤΚ:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(97, 131)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(194, 18)
        Me.Lbl11.TabIndex = 337
        Me.Lbl11.Text = "Ημ/νία-Τόπ. Γεν/σης:*"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(593, 110)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(88, 18)
        Me.Lbl10.TabIndex = 338
        Me.Lbl10.Text = "Ταυτότητα:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(593, 68)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(88, 18)
        Me.Lbl9.TabIndex = 339
        Me.Lbl9.Text = "Όνομα:   *"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(211, 68)
        Me.Lbl8.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(80, 18)
        Me.Lbl8.TabIndex = 340
        Me.Lbl8.Text = "Επώνυμο:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(94, 66)
        Me.Lbl7.Margin = New System.Windows.Forms.Padding(0, 3, 3, 0)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(112, 18)
        Me.Lbl7.TabIndex = 280
        Me.Lbl7.Text = "Στοιχ.Μητρός:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(593, 47)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(88, 18)
        Me.Lbl6.TabIndex = 341
        Me.Lbl6.Text = "Όνομα:   *"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(211, 47)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(80, 18)
        Me.Lbl5.TabIndex = 342
        Me.Lbl5.Text = "Επώνυμο:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(94, 45)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(112, 18)
        Me.Lbl4.TabIndex = 343
        Me.Lbl4.Text = "Στοιχ.Πατρός:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(593, 26)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(88, 18)
        Me.Lbl3.TabIndex = 344
        Me.Lbl3.Text = "Όνομα:   *"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(211, 26)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(80, 18)
        Me.Lbl2.TabIndex = 345
        Me.Lbl2.Text = "Επώνυμο:*"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(5, 26)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(90, 18)
        Me.Lbl1.TabIndex = 346
        Me.Lbl1.Text = "Κωδικός: *"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(90, 18)
        Me.Lbl0.TabIndex = 347
        Me.Lbl0.Text = "Εταιρεία:*"
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(593, 131)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(88, 18)
        Me.Lbl32.TabIndex = 348
        Me.Lbl32.Text = "Α.Φ.Μ.:  *"
        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(593, 152)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(88, 18)
        Me.Lbl33.TabIndex = 349
        Me.Lbl33.Text = "Δ.Ο.Υ.:"
        '
        'Lbl34
        '
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(97, 173)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(194, 18)
        Me.Lbl34.TabIndex = 350
        Me.Lbl34.Text = "Προστ/μενα Μέλη:"
        '
        'Lbl35
        '
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(341, 173)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(114, 16)
        Me.Lbl35.TabIndex = 351
        Me.Lbl35.Text = "Μείωση φόρου:"
        '
        'Lbl37
        '
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(97, 242)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(194, 18)
        Me.Lbl37.TabIndex = 352
        Me.Lbl37.Text = "Ημ/νία Κάρτας ΟΑΕΔ:"
        '
        'Lbl38
        '
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(97, 264)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(194, 18)
        Me.Lbl38.TabIndex = 353
        Me.Lbl38.Text = "Αριθ.Αδείας Ανηλίκου:"
        '
        'Lbl39
        '
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(97, 285)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(194, 18)
        Me.Lbl39.TabIndex = 354
        Me.Lbl39.Text = "Αριθ.Αδείας Αλλ/πού:"
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(97, 152)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(194, 18)
        Me.Lbl42.TabIndex = 358
        Me.Lbl42.Text = "Επάγγελμα Ελευθ.Επαγ:"
        '
        'Lbl94
        '
        Me.Lbl94.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl94, CType(94, Short))
        Me.Lbl94.Location = New System.Drawing.Point(97, 327)
        Me.Lbl94.Name = "Lbl94"
        Me.Lbl94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl94.Size = New System.Drawing.Size(194, 18)
        Me.Lbl94.TabIndex = 386
        Me.Lbl94.Text = "Αρχείο φωτογραφίας:"
        '
        'Foto
        '
        Me.Foto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Foto.Cursor = System.Windows.Forms.Cursors.Default
        Me.Foto.Location = New System.Drawing.Point(553, 171)
        Me.Foto.Name = "Foto"
        Me.Foto.Size = New System.Drawing.Size(325, 245)
        Me.Foto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Foto.TabIndex = 387
        Me.Foto.TabStop = False
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(215, 5)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(385, 18)
        Me.Cepon.TabIndex = 409
        '
        'EepagLekt
        '
        Me.EepagLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EepagLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EepagLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EepagLekt.Location = New System.Drawing.Point(358, 152)
        Me.EepagLekt.Name = "EepagLekt"
        Me.EepagLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepagLekt.Size = New System.Drawing.Size(197, 18)
        Me.EepagLekt.TabIndex = 410
        '
        'Lbl107
        '
        Me.Lbl107.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl107.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl107, CType(107, Short))
        Me.Lbl107.Location = New System.Drawing.Point(97, 306)
        Me.Lbl107.Name = "Lbl107"
        Me.Lbl107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl107.Size = New System.Drawing.Size(194, 18)
        Me.Lbl107.TabIndex = 482
        Me.Lbl107.Text = "Ημ.Λήξης Αδείας Αλλ.:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(97, 348)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(194, 50)
        Me.Lbl15.TabIndex = 517
        Me.Lbl15.Text = "Χρήση ασφ/κής κλάσης στον υπολογισμό ασφ/κών ημερών:"
        '
        'Egenos
        '
        Me.Egenos.BackColor = System.Drawing.SystemColors.Window
        Me.Egenos.Cursor = System.Windows.Forms.Cursors.Default
        Me.Egenos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Egenos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Egenos.Items.AddRange(New Object() {"Άρρεν", "Θήλυ"})
        Me.Egenos.Location = New System.Drawing.Point(315, 217)
        Me.Egenos.Name = "Egenos"
        Me.Egenos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Egenos.Size = New System.Drawing.Size(77, 24)
        Me.Egenos.TabIndex = 23
        '
        'EoikoKat
        '
        Me.EoikoKat.BackColor = System.Drawing.SystemColors.Window
        Me.EoikoKat.Cursor = System.Windows.Forms.Cursors.Default
        Me.EoikoKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EoikoKat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EoikoKat.Items.AddRange(New Object() {"Έγγαμος", "Άγαμος", "Διαζευγμένος", "Χήρος"})
        Me.EoikoKat.Location = New System.Drawing.Point(315, 192)
        Me.EoikoKat.Name = "EoikoKat"
        Me.EoikoKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EoikoKat.Size = New System.Drawing.Size(118, 24)
        Me.EoikoKat.TabIndex = 22
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(97, 5)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(18, 18)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 299
        Me.Find0.TabStop = False
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(399, 131)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 300
        Me.Cal0.TabStop = False
        '
        'EhmGenDt
        '
        Me.EhmGenDt.AcceptsReturn = True
        Me.EhmGenDt.BackColor = System.Drawing.SystemColors.Window
        Me.EhmGenDt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EhmGenDt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EhmGenDt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EhmGenDt.Location = New System.Drawing.Point(294, 131)
        Me.EhmGenDt.MaxLength = 10
        Me.EhmGenDt.Name = "EhmGenDt"
        Me.EhmGenDt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EhmGenDt.Size = New System.Drawing.Size(99, 15)
        Me.EhmGenDt.TabIndex = 15
        '
        'Ethl2
        '
        Me.Ethl2.AcceptsReturn = True
        Me.Ethl2.BackColor = System.Drawing.SystemColors.Window
        Me.Ethl2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ethl2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ethl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ethl2.Location = New System.Drawing.Point(443, 110)
        Me.Ethl2.MaxLength = 15
        Me.Ethl2.Name = "Ethl2"
        Me.Ethl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ethl2.Size = New System.Drawing.Size(147, 15)
        Me.Ethl2.TabIndex = 13
        '
        'Ethl1
        '
        Me.Ethl1.AcceptsReturn = True
        Me.Ethl1.BackColor = System.Drawing.SystemColors.Window
        Me.Ethl1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ethl1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ethl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ethl1.Location = New System.Drawing.Point(294, 110)
        Me.Ethl1.MaxLength = 15
        Me.Ethl1.Name = "Ethl1"
        Me.Ethl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ethl1.Size = New System.Drawing.Size(147, 15)
        Me.Ethl1.TabIndex = 12
        '
        'Etk
        '
        Me.Etk.AcceptsReturn = True
        Me.Etk.BackColor = System.Drawing.SystemColors.Window
        Me.Etk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etk.Location = New System.Drawing.Point(743, 89)
        Me.Etk.MaxLength = 5
        Me.Etk.Name = "Etk"
        Me.Etk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etk.Size = New System.Drawing.Size(50, 15)
        Me.Etk.TabIndex = 11
        '
        'Epolh
        '
        Me.Epolh.AcceptsReturn = True
        Me.Epolh.BackColor = System.Drawing.SystemColors.Window
        Me.Epolh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epolh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epolh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epolh.Location = New System.Drawing.Point(594, 89)
        Me.Epolh.MaxLength = 15
        Me.Epolh.Name = "Epolh"
        Me.Epolh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epolh.Size = New System.Drawing.Size(148, 15)
        Me.Epolh.TabIndex = 10
        '
        'Earith
        '
        Me.Earith.AcceptsReturn = True
        Me.Earith.BackColor = System.Drawing.SystemColors.Window
        Me.Earith.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Earith.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Earith.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Earith.Location = New System.Drawing.Point(544, 89)
        Me.Earith.MaxLength = 5
        Me.Earith.Name = "Earith"
        Me.Earith.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Earith.Size = New System.Drawing.Size(48, 15)
        Me.Earith.TabIndex = 9
        '
        'Eodos
        '
        Me.Eodos.AcceptsReturn = True
        Me.Eodos.BackColor = System.Drawing.SystemColors.Window
        Me.Eodos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eodos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eodos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eodos.Location = New System.Drawing.Point(295, 89)
        Me.Eodos.MaxLength = 25
        Me.Eodos.Name = "Eodos"
        Me.Eodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eodos.Size = New System.Drawing.Size(247, 15)
        Me.Eodos.TabIndex = 8
        '
        'EtoposGen
        '
        Me.EtoposGen.AcceptsReturn = True
        Me.EtoposGen.BackColor = System.Drawing.SystemColors.Window
        Me.EtoposGen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtoposGen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtoposGen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtoposGen.Location = New System.Drawing.Point(442, 131)
        Me.EtoposGen.MaxLength = 15
        Me.EtoposGen.Name = "EtoposGen"
        Me.EtoposGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtoposGen.Size = New System.Drawing.Size(148, 15)
        Me.EtoposGen.TabIndex = 16
        '
        'Etaft
        '
        Me.Etaft.AcceptsReturn = True
        Me.Etaft.BackColor = System.Drawing.SystemColors.Window
        Me.Etaft.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etaft.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etaft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etaft.Location = New System.Drawing.Point(683, 110)
        Me.Etaft.MaxLength = 10
        Me.Etaft.Name = "Etaft"
        Me.Etaft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etaft.Size = New System.Drawing.Size(99, 15)
        Me.Etaft.TabIndex = 14
        '
        'EonomMht
        '
        Me.EonomMht.AcceptsReturn = True
        Me.EonomMht.BackColor = System.Drawing.SystemColors.Window
        Me.EonomMht.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EonomMht.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EonomMht.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EonomMht.Location = New System.Drawing.Point(683, 68)
        Me.EonomMht.MaxLength = 15
        Me.EonomMht.Name = "EonomMht"
        Me.EonomMht.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EonomMht.Size = New System.Drawing.Size(148, 15)
        Me.EonomMht.TabIndex = 7
        '
        'EonomPat
        '
        Me.EonomPat.AcceptsReturn = True
        Me.EonomPat.BackColor = System.Drawing.SystemColors.Window
        Me.EonomPat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EonomPat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EonomPat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EonomPat.Location = New System.Drawing.Point(683, 47)
        Me.EonomPat.MaxLength = 15
        Me.EonomPat.Name = "EonomPat"
        Me.EonomPat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EonomPat.Size = New System.Drawing.Size(148, 15)
        Me.EonomPat.TabIndex = 5
        '
        'EeponPat
        '
        Me.EeponPat.AcceptsReturn = True
        Me.EeponPat.BackColor = System.Drawing.SystemColors.Window
        Me.EeponPat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EeponPat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EeponPat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeponPat.Location = New System.Drawing.Point(295, 47)
        Me.EeponPat.MaxLength = 30
        Me.EeponPat.Name = "EeponPat"
        Me.EeponPat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeponPat.Size = New System.Drawing.Size(296, 15)
        Me.EeponPat.TabIndex = 4
        '
        'EeponMht
        '
        Me.EeponMht.AcceptsReturn = True
        Me.EeponMht.BackColor = System.Drawing.SystemColors.Window
        Me.EeponMht.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EeponMht.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EeponMht.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeponMht.Location = New System.Drawing.Point(295, 68)
        Me.EeponMht.MaxLength = 30
        Me.EeponMht.Name = "EeponMht"
        Me.EeponMht.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeponMht.Size = New System.Drawing.Size(296, 15)
        Me.EeponMht.TabIndex = 6
        '
        'Eonoma
        '
        Me.Eonoma.AcceptsReturn = True
        Me.Eonoma.BackColor = System.Drawing.SystemColors.Window
        Me.Eonoma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eonoma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eonoma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eonoma.Location = New System.Drawing.Point(683, 26)
        Me.Eonoma.MaxLength = 25
        Me.Eonoma.Name = "Eonoma"
        Me.Eonoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eonoma.Size = New System.Drawing.Size(200, 15)
        Me.Eonoma.TabIndex = 3
        '
        'Eepon
        '
        Me.Eepon.AcceptsReturn = True
        Me.Eepon.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eepon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.Location = New System.Drawing.Point(295, 26)
        Me.Eepon.MaxLength = 30
        Me.Eepon.Name = "Eepon"
        Me.Eepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon.Size = New System.Drawing.Size(296, 15)
        Me.Eepon.TabIndex = 2
        '
        'Ecode
        '
        Me.Ecode.AcceptsReturn = True
        Me.Ecode.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.Location = New System.Drawing.Point(97, 27)
        Me.Ecode.MaxLength = 10
        Me.Ecode.Name = "Ecode"
        Me.Ecode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode.Size = New System.Drawing.Size(112, 15)
        Me.Ecode.TabIndex = 1
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(115, 5)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Eafm
        '
        Me.Eafm.AcceptsReturn = True
        Me.Eafm.BackColor = System.Drawing.SystemColors.Window
        Me.Eafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eafm.Location = New System.Drawing.Point(683, 131)
        Me.Eafm.MaxLength = 14
        Me.Eafm.Name = "Eafm"
        Me.Eafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eafm.Size = New System.Drawing.Size(139, 15)
        Me.Eafm.TabIndex = 17
        '
        'Edoy
        '
        Me.Edoy.AcceptsReturn = True
        Me.Edoy.BackColor = System.Drawing.SystemColors.Window
        Me.Edoy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Edoy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Edoy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Edoy.Location = New System.Drawing.Point(683, 152)
        Me.Edoy.MaxLength = 20
        Me.Edoy.Name = "Edoy"
        Me.Edoy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Edoy.Size = New System.Drawing.Size(195, 15)
        Me.Edoy.TabIndex = 19
        '
        'Etekna
        '
        Me.Etekna.AcceptsReturn = True
        Me.Etekna.BackColor = System.Drawing.SystemColors.Window
        Me.Etekna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etekna.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etekna.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etekna.Location = New System.Drawing.Point(315, 173)
        Me.Etekna.MaxLength = 2
        Me.Etekna.Name = "Etekna"
        Me.Etekna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etekna.Size = New System.Drawing.Size(20, 15)
        Me.Etekna.TabIndex = 20
        Me.Etekna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Echild
        '
        Me.Echild.BackColor = System.Drawing.SystemColors.Window
        Me.Echild.Cursor = System.Windows.Forms.Cursors.Default
        Me.Echild.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Echild.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Echild.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Echild.Location = New System.Drawing.Point(461, 173)
        Me.Echild.Name = "Echild"
        Me.Echild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Echild.Size = New System.Drawing.Size(53, 24)
        Me.Echild.TabIndex = 21
        '
        'EaaOaed
        '
        Me.EaaOaed.AcceptsReturn = True
        Me.EaaOaed.BackColor = System.Drawing.SystemColors.Window
        Me.EaaOaed.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EaaOaed.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EaaOaed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EaaOaed.Location = New System.Drawing.Point(315, 243)
        Me.EaaOaed.MaxLength = 10
        Me.EaaOaed.Name = "EaaOaed"
        Me.EaaOaed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EaaOaed.Size = New System.Drawing.Size(99, 15)
        Me.EaaOaed.TabIndex = 24
        '
        'EaaAnhl
        '
        Me.EaaAnhl.AcceptsReturn = True
        Me.EaaAnhl.BackColor = System.Drawing.SystemColors.Window
        Me.EaaAnhl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EaaAnhl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EaaAnhl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EaaAnhl.Location = New System.Drawing.Point(315, 264)
        Me.EaaAnhl.MaxLength = 10
        Me.EaaAnhl.Name = "EaaAnhl"
        Me.EaaAnhl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EaaAnhl.Size = New System.Drawing.Size(99, 15)
        Me.EaaAnhl.TabIndex = 25
        '
        'EaaAlod
        '
        Me.EaaAlod.AcceptsReturn = True
        Me.EaaAlod.BackColor = System.Drawing.SystemColors.Window
        Me.EaaAlod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EaaAlod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EaaAlod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EaaAlod.Location = New System.Drawing.Point(315, 285)
        Me.EaaAlod.MaxLength = 20
        Me.EaaAlod.Name = "EaaAlod"
        Me.EaaAlod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EaaAlod.Size = New System.Drawing.Size(180, 15)
        Me.EaaAlod.TabIndex = 26
        '
        'Eepag
        '
        Me.Eepag.AcceptsReturn = True
        Me.Eepag.BackColor = System.Drawing.SystemColors.Window
        Me.Eepag.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eepag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eepag.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepag.Location = New System.Drawing.Point(315, 152)
        Me.Eepag.MaxLength = 4
        Me.Eepag.Name = "Eepag"
        Me.Eepag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepag.Size = New System.Drawing.Size(40, 15)
        Me.Eepag.TabIndex = 18
        '
        'Find20
        '
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find20.Image = CType(resources.GetObject("Find20.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(294, 151)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(16, 16)
        Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find20.TabIndex = 357
        Me.Find20.TabStop = False
        '
        'Efoto
        '
        Me.Efoto.AcceptsReturn = True
        Me.Efoto.BackColor = System.Drawing.SystemColors.Window
        Me.Efoto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Efoto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efoto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efoto.Location = New System.Drawing.Point(315, 329)
        Me.Efoto.MaxLength = 25
        Me.Efoto.Name = "Efoto"
        Me.Efoto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efoto.Size = New System.Drawing.Size(235, 15)
        Me.Efoto.TabIndex = 28
        '
        'Find29
        '
        Me.Find29.BackColor = System.Drawing.SystemColors.Control
        Me.Find29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find29.Image = CType(resources.GetObject("Find29.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find29, CType(29, Short))
        Me.Find29.Location = New System.Drawing.Point(294, 329)
        Me.Find29.Name = "Find29"
        Me.Find29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find29.Size = New System.Drawing.Size(16, 16)
        Me.Find29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find29.TabIndex = 387
        Me.Find29.TabStop = False
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(418, 243)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(20, 20)
        Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal3.TabIndex = 475
        Me.Cal3.TabStop = False
        '
        'EdtAlod
        '
        Me.EdtAlod.AcceptsReturn = True
        Me.EdtAlod.BackColor = System.Drawing.SystemColors.Window
        Me.EdtAlod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EdtAlod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EdtAlod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EdtAlod.Location = New System.Drawing.Point(315, 306)
        Me.EdtAlod.MaxLength = 10
        Me.EdtAlod.Name = "EdtAlod"
        Me.EdtAlod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EdtAlod.Size = New System.Drawing.Size(99, 15)
        Me.EdtAlod.TabIndex = 27
        '
        'Cal4
        '
        Me.Cal4.BackColor = System.Drawing.SystemColors.Control
        Me.Cal4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal4.Image = CType(resources.GetObject("Cal4.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
        Me.Cal4.Location = New System.Drawing.Point(418, 306)
        Me.Cal4.Name = "Cal4"
        Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal4.Size = New System.Drawing.Size(20, 20)
        Me.Cal4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal4.TabIndex = 483
        Me.Cal4.TabStop = False
        '
        'EuseKlash
        '
        Me.EuseKlash.BackColor = System.Drawing.SystemColors.Window
        Me.EuseKlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.EuseKlash.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EuseKlash.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EuseKlash.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EuseKlash.Location = New System.Drawing.Point(315, 373)
        Me.EuseKlash.Name = "EuseKlash"
        Me.EuseKlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EuseKlash.Size = New System.Drawing.Size(60, 24)
        Me.EuseKlash.TabIndex = 29
        '
        'ErgTabTabPage1
        '
        Me.ErgTabTabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.ErgTabTabPage1.Controls.Add(Me.Eown)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl131)
        Me.ErgTabTabPage1.Controls.Add(Me.Emoto)
        Me.ErgTabTabPage1.Controls.Add(Me.E4690)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl31)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl30)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl29)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl28)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl27)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl26)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl25)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl24)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl23)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl22)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl21)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl20)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl19)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl18)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl43)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl59)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl98)
        Me.ErgTabTabPage1.Controls.Add(Me.EypoLekt)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostLekt0)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostLekt1)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostLekt2)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostLekt3)
        Me.ErgTabTabPage1.Controls.Add(Me.EkathgLekt)
        Me.ErgTabTabPage1.Controls.Add(Me.EtrapLekt)
        Me.ErgTabTabPage1.Controls.Add(Me.EorarioLekt)
        Me.ErgTabTabPage1.Controls.Add(Me.EeidikLekt)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl105)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl113)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl114)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl115)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl116)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl117)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl118)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl119)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl121)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl122)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl124)
        Me.ErgTabTabPage1.Controls.Add(Me.EwarnMon)
        Me.ErgTabTabPage1.Controls.Add(Me.Ewarn)
        Me.ErgTabTabPage1.Controls.Add(Me.EwarnDt)
        Me.ErgTabTabPage1.Controls.Add(Me.Cal1)
        Me.ErgTabTabPage1.Controls.Add(Me.Find9)
        Me.ErgTabTabPage1.Controls.Add(Me.Eypo)
        Me.ErgTabTabPage1.Controls.Add(Me.Ekyliom)
        Me.ErgTabTabPage1.Controls.Add(Me.Etriet)
        Me.ErgTabTabPage1.Controls.Add(Me.Eoikodom)
        Me.ErgTabTabPage1.Controls.Add(Me.ElogDan)
        Me.ErgTabTabPage1.Controls.Add(Me.ElogProk)
        Me.ErgTabTabPage1.Controls.Add(Me.ElogPlhr)
        Me.ErgTabTabPage1.Controls.Add(Me.EtrapLog)
        Me.ErgTabTabPage1.Controls.Add(Me.EtrapYpo)
        Me.ErgTabTabPage1.Controls.Add(Me.Find8)
        Me.ErgTabTabPage1.Controls.Add(Me.Etrap)
        Me.ErgTabTabPage1.Controls.Add(Me.Find7)
        Me.ErgTabTabPage1.Controls.Add(Me.Ekathg)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostPos2)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostPos1)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostPos0)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostPos3)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostCod3)
        Me.ErgTabTabPage1.Controls.Add(Me.Find6)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostCod2)
        Me.ErgTabTabPage1.Controls.Add(Me.Find5)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostCod1)
        Me.ErgTabTabPage1.Controls.Add(Me.Find4)
        Me.ErgTabTabPage1.Controls.Add(Me.EcostCod0)
        Me.ErgTabTabPage1.Controls.Add(Me.Find3)
        Me.ErgTabTabPage1.Controls.Add(Me.Eorario)
        Me.ErgTabTabPage1.Controls.Add(Me.Find21)
        Me.ErgTabTabPage1.Controls.Add(Me.Eprokat)
        Me.ErgTabTabPage1.Controls.Add(Me.Esxolia0)
        Me.ErgTabTabPage1.Controls.Add(Me.Esxolia1)
        Me.ErgTabTabPage1.Controls.Add(Me.Esxolia2)
        Me.ErgTabTabPage1.Controls.Add(Me.Eeidik)
        Me.ErgTabTabPage1.Controls.Add(Me.Find32)
        Me.ErgTabTabPage1.Controls.Add(Me.Eentoli)
        Me.ErgTabTabPage1.Controls.Add(Me.Eapd)
        Me.ErgTabTabPage1.Controls.Add(Me.Efmy)
        Me.ErgTabTabPage1.Controls.Add(Me.ErgAuto)
        Me.ErgTabTabPage1.Controls.Add(Me.Efor)
        Me.ErgTabTabPage1.Controls.Add(Me.Eorism)
        Me.ErgTabTabPage1.Controls.Add(Me.Efile1)
        Me.ErgTabTabPage1.Controls.Add(Me.Find16)
        Me.ErgTabTabPage1.Controls.Add(Me.Find17)
        Me.ErgTabTabPage1.Controls.Add(Me.Efile2)
        Me.ErgTabTabPage1.Controls.Add(Me.ErgAdeies)
        Me.ErgTabTabPage1.Controls.Add(Me.EeisfAll)
        Me.ErgTabTabPage1.Controls.Add(Me.EorMhn)
        Me.ErgTabTabPage1.Controls.Add(Me.EorEtos)
        Me.ErgTabTabPage1.Controls.Add(Me.ErgPlhr)
        Me.ErgTabTabPage1.Controls.Add(Me.Cal7)
        Me.ErgTabTabPage1.Controls.Add(Me.EergStart)
        Me.ErgTabTabPage1.Controls.Add(Me.ErgRent)
        Me.ErgTabTabPage1.Controls.Add(Me.Eaitia)
        Me.ErgTabTabPage1.Controls.Add(Me.EwrkArg)
        Me.ErgTabTabPage1.Controls.Add(Me.Exart)
        Me.ErgTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage1.Name = "ErgTabTabPage1"
        Me.ErgTabTabPage1.Size = New System.Drawing.Size(884, 517)
        Me.ErgTabTabPage1.TabIndex = 1
        Me.ErgTabTabPage1.Text = "Εταιρικά "
        '
        'Eown
        '
        Me.Eown.BackColor = System.Drawing.SystemColors.Control
        Me.Eown.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eown.Location = New System.Drawing.Point(314, 413)
        Me.Eown.Name = "Eown"
        Me.Eown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eown.Size = New System.Drawing.Size(220, 18)
        Me.Eown.TabIndex = 73
        Me.Eown.Text = "Ιδιοκτήτης Εταιρεία"
        Me.Eown.UseVisualStyleBackColor = False
        '
        'Lbl131
        '
        Me.Lbl131.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl131.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl131.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl131.Location = New System.Drawing.Point(4, 413)
        Me.Lbl131.Name = "Lbl131"
        Me.Lbl131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl131.Size = New System.Drawing.Size(199, 18)
        Me.Lbl131.TabIndex = 517
        Me.Lbl131.Text = "Αριθμός Κυκλοφορίας:"
        '
        'Emoto
        '
        Me.Emoto.AcceptsReturn = True
        Me.Emoto.BackColor = System.Drawing.SystemColors.Window
        Me.Emoto.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Emoto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Emoto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Emoto.Location = New System.Drawing.Point(209, 413)
        Me.Emoto.MaxLength = 7
        Me.Emoto.Name = "Emoto"
        Me.Emoto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Emoto.Size = New System.Drawing.Size(99, 15)
        Me.Emoto.TabIndex = 70
        '
        'E4690
        '
        Me.E4690.BackColor = System.Drawing.SystemColors.Control
        Me.E4690.Cursor = System.Windows.Forms.Cursors.Default
        Me.E4690.ForeColor = System.Drawing.SystemColors.ControlText
        Me.E4690.Location = New System.Drawing.Point(666, 172)
        Me.E4690.Name = "E4690"
        Me.E4690.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.E4690.Size = New System.Drawing.Size(199, 18)
        Me.E4690.TabIndex = 58
        Me.E4690.Text = "Αρ.33 ν.4690/2020"
        Me.E4690.UseVisualStyleBackColor = False
        '
        'Lbl31
        '
        Me.Lbl31.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
        Me.Lbl31.Location = New System.Drawing.Point(3, 281)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl31.Size = New System.Drawing.Size(152, 18)
        Me.Lbl31.TabIndex = 319
        Me.Lbl31.Text = "Παρατηρήσεις:"
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(3, 260)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(152, 18)
        Me.Lbl30.TabIndex = 320
        Me.Lbl30.Text = "Μηνιαία Υπεν/ση:"
        '
        'Lbl29
        '
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(3, 239)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(152, 18)
        Me.Lbl29.TabIndex = 321
        Me.Lbl29.Text = "Υπενθύμιση:"
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(3, 4)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(114, 18)
        Me.Lbl28.TabIndex = 322
        Me.Lbl28.Text = "Υποκατάστημα:"
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(3, 193)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(152, 18)
        Me.Lbl27.TabIndex = 323
        Me.Lbl27.Text = "Κυλιόμενα Ωράρια:"
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(229, 173)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(82, 18)
        Me.Lbl26.TabIndex = 324
        Me.Lbl26.Text = "Τριετίες:"
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(3, 172)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(152, 18)
        Me.Lbl25.TabIndex = 325
        Me.Lbl25.Text = "Οικοδομικά:"
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(329, 25)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(315, 18)
        Me.Lbl24.TabIndex = 326
        Me.Lbl24.Text = "Λογαριασμοί Λογιστικής"
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(329, 89)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(127, 18)
        Me.Lbl23.TabIndex = 327
        Me.Lbl23.Text = "Δανείων:"
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(329, 68)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(127, 18)
        Me.Lbl22.TabIndex = 328
        Me.Lbl22.Text = "Προκ/βολών:"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(329, 45)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(127, 18)
        Me.Lbl21.TabIndex = 329
        Me.Lbl21.Text = "Πληρωτέου:"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 151)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(152, 18)
        Me.Lbl20.TabIndex = 330
        Me.Lbl20.Text = "Τράπεζα-Υποκ/μα:"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 130)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(152, 18)
    End Sub

End Class
