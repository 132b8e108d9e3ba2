Partial Class ErgDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
        Me.Lbl19.TabIndex = 331
        Me.Lbl19.Text = "Κατηγορία:"
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(3, 25)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(324, 18)
        Me.Lbl18.TabIndex = 332
        Me.Lbl18.Text = "*  Κέντρα Κόστους               Ποσοστά"
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(229, 194)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(72, 18)
        Me.Lbl43.TabIndex = 356
        Me.Lbl43.Text = "Ωράριο:*"
        Me.Lbl59.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl59, CType(59, Short))
        Me.Lbl59.Location = New System.Drawing.Point(329, 111)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl59.Size = New System.Drawing.Size(127, 18)
        Me.Lbl59.TabIndex = 370
        Me.Lbl59.Text = "Προκαταβολή:"
        Me.Lbl98.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl98, CType(98, Short))
        Me.Lbl98.Location = New System.Drawing.Point(418, 130)
        Me.Lbl98.Name = "Lbl98"
        Me.Lbl98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl98.Size = New System.Drawing.Size(114, 18)
        Me.Lbl98.TabIndex = 408
        Me.Lbl98.Text = "Ειδικότητα:*"
        Me.EypoLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EypoLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EypoLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EypoLekt.Location = New System.Drawing.Point(181, 4)
        Me.EypoLekt.Name = "EypoLekt"
        Me.EypoLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EypoLekt.Size = New System.Drawing.Size(296, 18)
        Me.EypoLekt.TabIndex = 411
        Me.EcostLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.EcostLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcostLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EcostLekt.SetIndex(Me.EcostLekt0, CType(0, Short))
        Me.EcostLekt0.Location = New System.Drawing.Point(66, 46)
        Me.EcostLekt0.Name = "EcostLekt0"
        Me.EcostLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostLekt0.Size = New System.Drawing.Size(197, 15)
        Me.EcostLekt0.TabIndex = 412
        Me.EcostLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EcostLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcostLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EcostLekt.SetIndex(Me.EcostLekt1, CType(1, Short))
        Me.EcostLekt1.Location = New System.Drawing.Point(66, 67)
        Me.EcostLekt1.Name = "EcostLekt1"
        Me.EcostLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostLekt1.Size = New System.Drawing.Size(197, 15)
        Me.EcostLekt1.TabIndex = 413
        Me.EcostLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EcostLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcostLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EcostLekt.SetIndex(Me.EcostLekt2, CType(2, Short))
        Me.EcostLekt2.Location = New System.Drawing.Point(66, 88)
        Me.EcostLekt2.Name = "EcostLekt2"
        Me.EcostLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostLekt2.Size = New System.Drawing.Size(197, 15)
        Me.EcostLekt2.TabIndex = 414
        Me.EcostLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.EcostLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcostLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EcostLekt.SetIndex(Me.EcostLekt3, CType(3, Short))
        Me.EcostLekt3.Location = New System.Drawing.Point(66, 109)
        Me.EcostLekt3.Name = "EcostLekt3"
        Me.EcostLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostLekt3.Size = New System.Drawing.Size(197, 15)
        Me.EcostLekt3.TabIndex = 415
        Me.EkathgLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EkathgLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EkathgLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EkathgLekt.Location = New System.Drawing.Point(219, 130)
        Me.EkathgLekt.Name = "EkathgLekt"
        Me.EkathgLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkathgLekt.Size = New System.Drawing.Size(197, 18)
        Me.EkathgLekt.TabIndex = 416
        Me.EtrapLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EtrapLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EtrapLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EtrapLekt.Location = New System.Drawing.Point(219, 151)
        Me.EtrapLekt.Name = "EtrapLekt"
        Me.EtrapLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtrapLekt.Size = New System.Drawing.Size(197, 18)
        Me.EtrapLekt.TabIndex = 417
        Me.EorarioLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EorarioLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EorarioLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EorarioLekt.Location = New System.Drawing.Point(364, 194)
        Me.EorarioLekt.Name = "EorarioLekt"
        Me.EorarioLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EorarioLekt.Size = New System.Drawing.Size(296, 15)
        Me.EorarioLekt.TabIndex = 418
        Me.EeidikLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EeidikLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EeidikLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EeidikLekt.Location = New System.Drawing.Point(594, 130)
        Me.EeidikLekt.Name = "EeidikLekt"
        Me.EeidikLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeidikLekt.Size = New System.Drawing.Size(194, 18)
        Me.EeidikLekt.TabIndex = 419
        Me.Lbl105.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl105.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl105, CType(105, Short))
        Me.Lbl105.Location = New System.Drawing.Point(2, 367)
        Me.Lbl105.Name = "Lbl105"
        Me.Lbl105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl105.Size = New System.Drawing.Size(199, 18)
        Me.Lbl105.TabIndex = 477
        Me.Lbl105.Text = "Εντολή Εξουσιοδότησης:"
        Me.Lbl113.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl113, CType(113, Short))
        Me.Lbl113.Location = New System.Drawing.Point(314, 389)
        Me.Lbl113.Name = "Lbl113"
        Me.Lbl113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl113.Size = New System.Drawing.Size(164, 18)
        Me.Lbl113.TabIndex = 493
        Me.Lbl113.Text = "Εκτύπωση Α.Π.Δ.:"
        Me.Lbl114.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl114.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl114, CType(114, Short))
        Me.Lbl114.Location = New System.Drawing.Point(314, 367)
        Me.Lbl114.Name = "Lbl114"
        Me.Lbl114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl114.Size = New System.Drawing.Size(164, 18)
        Me.Lbl114.TabIndex = 494
        Me.Lbl114.Text = "Εκτύπωση Οριστική:"
        Me.Lbl115.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl115, CType(115, Short))
        Me.Lbl115.Location = New System.Drawing.Point(550, 367)
        Me.Lbl115.Name = "Lbl115"
        Me.Lbl115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl115.Size = New System.Drawing.Size(147, 18)
        Me.Lbl115.TabIndex = 496
        Me.Lbl115.Text = "Αφορολόγητο 5000:"
        Me.Lbl116.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl116.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl116, CType(116, Short))
        Me.Lbl116.Location = New System.Drawing.Point(550, 389)
        Me.Lbl116.Name = "Lbl116"
        Me.Lbl116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl116.Size = New System.Drawing.Size(147, 18)
        Me.Lbl116.TabIndex = 498
        Me.Lbl116.Text = "Ορισμένου Χρόνου:"
        Me.Lbl117.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl117.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl117.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl117, CType(117, Short))
        Me.Lbl117.Location = New System.Drawing.Point(666, 4)
        Me.Lbl117.Name = "Lbl117"
        Me.Lbl117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl117.Size = New System.Drawing.Size(204, 18)
        Me.Lbl117.TabIndex = 500
        Me.Lbl117.Text = "Συνδεδεμένα Αρχεία"
        Me.Lbl118.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl118.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl118.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl118, CType(118, Short))
        Me.Lbl118.Location = New System.Drawing.Point(2, 389)
        Me.Lbl118.Name = "Lbl118"
        Me.Lbl118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl118.Size = New System.Drawing.Size(199, 18)
        Me.Lbl118.TabIndex = 503
        Me.Lbl118.Text = "Απαλ/γη Εισφορ.Αλληλ.:"
        Me.Lbl119.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl119.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl119.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl119, CType(119, Short))
        Me.Lbl119.Location = New System.Drawing.Point(334, 173)
        Me.Lbl119.Name = "Lbl119"
        Me.Lbl119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl119.Size = New System.Drawing.Size(264, 18)
        Me.Lbl119.TabIndex = 504
        Me.Lbl119.Text = "Διατήρηση Ωριμάνσεων(Έτος/Μήν):"
        Me.Lbl121.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl121.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl121.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl121, CType(121, Short))
        Me.Lbl121.Location = New System.Drawing.Point(3, 216)
        Me.Lbl121.Name = "Lbl121"
        Me.Lbl121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl121.Size = New System.Drawing.Size(152, 18)
        Me.Lbl121.TabIndex = 509
        Me.Lbl121.Text = "Ημ.αλλ.εργασ.κατ.:"
        Me.Lbl122.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl122.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl122.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl122, CType(122, Short))
        Me.Lbl122.Location = New System.Drawing.Point(321, 216)
        Me.Lbl122.Name = "Lbl122"
        Me.Lbl122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl122.Size = New System.Drawing.Size(176, 18)
        Me.Lbl122.TabIndex = 511
        Me.Lbl122.Text = "Αιτία.αλλ.εργασ.κατ.:"
        Me.Lbl124.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl124.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl124.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl124, CType(124, Short))
        Me.Lbl124.Location = New System.Drawing.Point(658, 81)
        Me.Lbl124.Name = "Lbl124"
        Me.Lbl124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl124.Size = New System.Drawing.Size(120, 18)
        Me.Lbl124.TabIndex = 514
        Me.Lbl124.Text = "Υπολ.Χαρτ/μου:"
        Me.EwarnMon.AcceptsReturn = True
        Me.EwarnMon.BackColor = System.Drawing.SystemColors.Window
        Me.EwarnMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EwarnMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EwarnMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EwarnMon.Location = New System.Drawing.Point(157, 260)
        Me.EwarnMon.MaxLength = 70
        Me.EwarnMon.Name = "EwarnMon"
        Me.EwarnMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EwarnMon.Size = New System.Drawing.Size(675, 15)
        Me.EwarnMon.TabIndex = 64
        Me.Ewarn.AcceptsReturn = True
        Me.Ewarn.BackColor = System.Drawing.SystemColors.Window
        Me.Ewarn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ewarn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ewarn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ewarn.Location = New System.Drawing.Point(157, 239)
        Me.Ewarn.MaxLength = 70
        Me.Ewarn.Name = "Ewarn"
        Me.Ewarn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ewarn.Size = New System.Drawing.Size(573, 15)
        Me.Ewarn.TabIndex = 62
        Me.EwarnDt.AcceptsReturn = True
        Me.EwarnDt.BackColor = System.Drawing.SystemColors.Window
        Me.EwarnDt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EwarnDt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EwarnDt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EwarnDt.Location = New System.Drawing.Point(735, 239)
        Me.EwarnDt.MaxLength = 10
        Me.EwarnDt.Name = "EwarnDt"
        Me.EwarnDt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EwarnDt.Size = New System.Drawing.Size(99, 15)
        Me.EwarnDt.TabIndex = 63
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(842, 239)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.TabIndex = 291
        Me.Cal1.TabStop = False
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(120, 4)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 292
        Me.Find9.TabStop = False
        Me.Eypo.AcceptsReturn = True
        Me.Eypo.BackColor = System.Drawing.SystemColors.Window
        Me.Eypo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eypo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eypo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eypo.Location = New System.Drawing.Point(139, 4)
        Me.Eypo.MaxLength = 4
        Me.Eypo.Name = "Eypo"
        Me.Eypo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eypo.Size = New System.Drawing.Size(40, 15)
        Me.Eypo.TabIndex = 31
        Me.Ekyliom.BackColor = System.Drawing.SystemColors.Window
        Me.Ekyliom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ekyliom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ekyliom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ekyliom.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Ekyliom.Location = New System.Drawing.Point(175, 191)
        Me.Ekyliom.Name = "Ekyliom"
        Me.Ekyliom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ekyliom.Size = New System.Drawing.Size(53, 24)
        Me.Ekyliom.TabIndex = 53
        Me.Etriet.AcceptsReturn = True
        Me.Etriet.BackColor = System.Drawing.SystemColors.Window
        Me.Etriet.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etriet.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etriet.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etriet.Location = New System.Drawing.Point(313, 173)
        Me.Etriet.MaxLength = 2
        Me.Etriet.Name = "Etriet"
        Me.Etriet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etriet.Size = New System.Drawing.Size(20, 15)
        Me.Etriet.TabIndex = 54
        Me.Etriet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Eoikodom.BackColor = System.Drawing.SystemColors.Window
        Me.Eoikodom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eoikodom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eoikodom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eoikodom.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eoikodom.Location = New System.Drawing.Point(175, 170)
        Me.Eoikodom.Name = "Eoikodom"
        Me.Eoikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eoikodom.Size = New System.Drawing.Size(53, 24)
        Me.Eoikodom.TabIndex = 52
        Me.ElogDan.AcceptsReturn = True
        Me.ElogDan.BackColor = System.Drawing.SystemColors.Window
        Me.ElogDan.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ElogDan.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ElogDan.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ElogDan.Location = New System.Drawing.Point(459, 89)
        Me.ElogDan.MaxLength = 16
        Me.ElogDan.Name = "ElogDan"
        Me.ElogDan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ElogDan.Size = New System.Drawing.Size(185, 15)
        Me.ElogDan.TabIndex = 42
        Me.ElogProk.AcceptsReturn = True
        Me.ElogProk.BackColor = System.Drawing.SystemColors.Window
        Me.ElogProk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ElogProk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ElogProk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ElogProk.Location = New System.Drawing.Point(459, 68)
        Me.ElogProk.MaxLength = 16
        Me.ElogProk.Name = "ElogProk"
        Me.ElogProk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ElogProk.Size = New System.Drawing.Size(185, 15)
        Me.ElogProk.TabIndex = 41
        Me.ElogPlhr.AcceptsReturn = True
        Me.ElogPlhr.BackColor = System.Drawing.SystemColors.Window
        Me.ElogPlhr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ElogPlhr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ElogPlhr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ElogPlhr.Location = New System.Drawing.Point(459, 47)
        Me.ElogPlhr.MaxLength = 16
        Me.ElogPlhr.Name = "ElogPlhr"
        Me.ElogPlhr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ElogPlhr.Size = New System.Drawing.Size(185, 15)
        Me.ElogPlhr.TabIndex = 40
        Me.EtrapLog.AcceptsReturn = True
        Me.EtrapLog.BackColor = System.Drawing.SystemColors.Window
        Me.EtrapLog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtrapLog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtrapLog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtrapLog.Location = New System.Drawing.Point(473, 151)
        Me.EtrapLog.MaxLength = 28
        Me.EtrapLog.Name = "EtrapLog"
        Me.EtrapLog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtrapLog.Size = New System.Drawing.Size(267, 15)
        Me.EtrapLog.TabIndex = 51
        Me.EtrapYpo.AcceptsReturn = True
        Me.EtrapYpo.BackColor = System.Drawing.SystemColors.Window
        Me.EtrapYpo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EtrapYpo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtrapYpo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtrapYpo.Location = New System.Drawing.Point(418, 151)
        Me.EtrapYpo.MaxLength = 5
        Me.EtrapYpo.Name = "EtrapYpo"
        Me.EtrapYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtrapYpo.Size = New System.Drawing.Size(50, 15)
        Me.EtrapYpo.TabIndex = 50
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(157, 151)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 293
        Me.Find8.TabStop = False
        Me.Etrap.AcceptsReturn = True
        Me.Etrap.BackColor = System.Drawing.SystemColors.Window
        Me.Etrap.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etrap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etrap.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etrap.Location = New System.Drawing.Point(176, 151)
        Me.Etrap.MaxLength = 4
        Me.Etrap.Name = "Etrap"
        Me.Etrap.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etrap.Size = New System.Drawing.Size(40, 15)
        Me.Etrap.TabIndex = 49
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(157, 130)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 294
        Me.Find7.TabStop = False
        Me.Ekathg.AcceptsReturn = True
        Me.Ekathg.BackColor = System.Drawing.SystemColors.Window
        Me.Ekathg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ekathg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ekathg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ekathg.Location = New System.Drawing.Point(176, 130)
        Me.Ekathg.MaxLength = 4
        Me.Ekathg.Name = "Ekathg"
        Me.Ekathg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ekathg.Size = New System.Drawing.Size(40, 15)
        Me.Ekathg.TabIndex = 47
        Me.EcostPos2.AcceptsReturn = True
        Me.EcostPos2.BackColor = System.Drawing.SystemColors.Window
        Me.EcostPos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostPos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostPos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostPos.SetIndex(Me.EcostPos2, CType(2, Short))
        Me.EcostPos2.Location = New System.Drawing.Point(267, 88)
        Me.EcostPos2.MaxLength = 6
        Me.EcostPos2.Name = "EcostPos2"
        Me.EcostPos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostPos2.Size = New System.Drawing.Size(60, 15)
        Me.EcostPos2.TabIndex = 37
        Me.EcostPos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EcostPos1.AcceptsReturn = True
        Me.EcostPos1.BackColor = System.Drawing.SystemColors.Window
        Me.EcostPos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostPos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostPos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostPos.SetIndex(Me.EcostPos1, CType(1, Short))
        Me.EcostPos1.Location = New System.Drawing.Point(267, 67)
        Me.EcostPos1.MaxLength = 6
        Me.EcostPos1.Name = "EcostPos1"
        Me.EcostPos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostPos1.Size = New System.Drawing.Size(60, 15)
        Me.EcostPos1.TabIndex = 35
        Me.EcostPos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EcostPos0.AcceptsReturn = True
        Me.EcostPos0.BackColor = System.Drawing.SystemColors.Window
        Me.EcostPos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostPos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostPos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostPos.SetIndex(Me.EcostPos0, CType(0, Short))
        Me.EcostPos0.Location = New System.Drawing.Point(267, 46)
        Me.EcostPos0.MaxLength = 6
        Me.EcostPos0.Name = "EcostPos0"
        Me.EcostPos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostPos0.Size = New System.Drawing.Size(60, 15)
        Me.EcostPos0.TabIndex = 33
        Me.EcostPos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EcostPos3.AcceptsReturn = True
        Me.EcostPos3.BackColor = System.Drawing.SystemColors.Window
        Me.EcostPos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostPos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostPos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostPos.SetIndex(Me.EcostPos3, CType(3, Short))
        Me.EcostPos3.Location = New System.Drawing.Point(267, 109)
        Me.EcostPos3.MaxLength = 6
        Me.EcostPos3.Name = "EcostPos3"
        Me.EcostPos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostPos3.Size = New System.Drawing.Size(60, 15)
        Me.EcostPos3.TabIndex = 39
        Me.EcostPos3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EcostCod3.AcceptsReturn = True
        Me.EcostCod3.BackColor = System.Drawing.SystemColors.Window
        Me.EcostCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostCod.SetIndex(Me.EcostCod3, CType(3, Short))
        Me.EcostCod3.Location = New System.Drawing.Point(24, 109)
        Me.EcostCod3.MaxLength = 4
        Me.EcostCod3.Name = "EcostCod3"
        Me.EcostCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostCod3.Size = New System.Drawing.Size(40, 15)
        Me.EcostCod3.TabIndex = 38
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(6, 109)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 295
        Me.Find6.TabStop = False
        Me.EcostCod2.AcceptsReturn = True
        Me.EcostCod2.BackColor = System.Drawing.SystemColors.Window
        Me.EcostCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostCod.SetIndex(Me.EcostCod2, CType(2, Short))
        Me.EcostCod2.Location = New System.Drawing.Point(24, 88)
        Me.EcostCod2.MaxLength = 4
        Me.EcostCod2.Name = "EcostCod2"
        Me.EcostCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostCod2.Size = New System.Drawing.Size(40, 15)
        Me.EcostCod2.TabIndex = 36
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(6, 88)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 296
        Me.Find5.TabStop = False
        Me.EcostCod1.AcceptsReturn = True
        Me.EcostCod1.BackColor = System.Drawing.SystemColors.Window
        Me.EcostCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostCod.SetIndex(Me.EcostCod1, CType(1, Short))
        Me.EcostCod1.Location = New System.Drawing.Point(24, 67)
        Me.EcostCod1.MaxLength = 4
        Me.EcostCod1.Name = "EcostCod1"
        Me.EcostCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostCod1.Size = New System.Drawing.Size(40, 15)
        Me.EcostCod1.TabIndex = 34
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(6, 67)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 297
        Me.Find4.TabStop = False
        Me.EcostCod0.AcceptsReturn = True
        Me.EcostCod0.BackColor = System.Drawing.SystemColors.Window
        Me.EcostCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostCod.SetIndex(Me.EcostCod0, CType(0, Short))
        Me.EcostCod0.Location = New System.Drawing.Point(24, 46)
        Me.EcostCod0.MaxLength = 4
        Me.EcostCod0.Name = "EcostCod0"
        Me.EcostCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostCod0.Size = New System.Drawing.Size(40, 15)
        Me.EcostCod0.TabIndex = 32
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(6, 46)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 298
        Me.Find3.TabStop = False
        Me.Eorario.AcceptsReturn = True
        Me.Eorario.BackColor = System.Drawing.SystemColors.Window
        Me.Eorario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eorario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eorario.Location = New System.Drawing.Point(321, 194)
        Me.Eorario.MaxLength = 4
        Me.Eorario.Name = "Eorario"
        Me.Eorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eorario.Size = New System.Drawing.Size(40, 15)
        Me.Eorario.TabIndex = 57
        Me.Find21.BackColor = System.Drawing.SystemColors.Control
        Me.Find21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find21.Image = CType(resources.GetObject("Find21.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find21, CType(21, Short))
        Me.Find21.Location = New System.Drawing.Point(303, 194)
        Me.Find21.Name = "Find21"
        Me.Find21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find21.Size = New System.Drawing.Size(16, 16)
        Me.Find21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find21.TabIndex = 355
        Me.Find21.TabStop = False
        Me.Eprokat.AcceptsReturn = True
        Me.Eprokat.BackColor = System.Drawing.SystemColors.Window
        Me.Eprokat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eprokat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eprokat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eprokat.Location = New System.Drawing.Point(459, 111)
        Me.Eprokat.MaxLength = 10
        Me.Eprokat.Name = "Eprokat"
        Me.Eprokat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eprokat.Size = New System.Drawing.Size(99, 15)
        Me.Eprokat.TabIndex = 43
        Me.Eprokat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Esxolia0.AcceptsReturn = True
        Me.Esxolia0.BackColor = System.Drawing.SystemColors.Window
        Me.Esxolia0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Esxolia0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Esxolia0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Esxolia.SetIndex(Me.Esxolia0, CType(0, Short))
        Me.Esxolia0.Location = New System.Drawing.Point(3, 302)
        Me.Esxolia0.MaxLength = 85
        Me.Esxolia0.Name = "Esxolia0"
        Me.Esxolia0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Esxolia0.Size = New System.Drawing.Size(839, 15)
        Me.Esxolia0.TabIndex = 65
        Me.Esxolia1.AcceptsReturn = True
        Me.Esxolia1.BackColor = System.Drawing.SystemColors.Window
        Me.Esxolia1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Esxolia1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Esxolia1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Esxolia.SetIndex(Me.Esxolia1, CType(1, Short))
        Me.Esxolia1.Location = New System.Drawing.Point(3, 323)
        Me.Esxolia1.MaxLength = 85
        Me.Esxolia1.Name = "Esxolia1"
        Me.Esxolia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Esxolia1.Size = New System.Drawing.Size(839, 15)
        Me.Esxolia1.TabIndex = 66
        Me.Esxolia2.AcceptsReturn = True
        Me.Esxolia2.BackColor = System.Drawing.SystemColors.Window
        Me.Esxolia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Esxolia2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Esxolia2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Esxolia.SetIndex(Me.Esxolia2, CType(2, Short))
        Me.Esxolia2.Location = New System.Drawing.Point(3, 344)
        Me.Esxolia2.MaxLength = 85
        Me.Esxolia2.Name = "Esxolia2"
        Me.Esxolia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Esxolia2.Size = New System.Drawing.Size(839, 15)
        Me.Esxolia2.TabIndex = 67
        Me.Eeidik.AcceptsReturn = True
        Me.Eeidik.BackColor = System.Drawing.SystemColors.Window
        Me.Eeidik.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eeidik.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eeidik.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eeidik.Location = New System.Drawing.Point(552, 130)
        Me.Eeidik.MaxLength = 4
        Me.Eeidik.Multiline = True
        Me.Eeidik.Name = "Eeidik"
        Me.Eeidik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eeidik.Size = New System.Drawing.Size(40, 18)
        Me.Eeidik.TabIndex = 48
        Me.Find32.BackColor = System.Drawing.SystemColors.Control
        Me.Find32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find32.Image = CType(resources.GetObject("Find32.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find32, CType(32, Short))
        Me.Find32.Location = New System.Drawing.Point(535, 130)
        Me.Find32.Name = "Find32"
        Me.Find32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find32.Size = New System.Drawing.Size(16, 16)
        Me.Find32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find32.TabIndex = 407
        Me.Find32.TabStop = False
        Me.Eentoli.AcceptsReturn = True
        Me.Eentoli.BackColor = System.Drawing.SystemColors.Window
        Me.Eentoli.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eentoli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eentoli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eentoli.Location = New System.Drawing.Point(207, 367)
        Me.Eentoli.MaxLength = 10
        Me.Eentoli.Name = "Eentoli"
        Me.Eentoli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eentoli.Size = New System.Drawing.Size(99, 15)
        Me.Eentoli.TabIndex = 68
        Me.Eapd.BackColor = System.Drawing.SystemColors.Window
        Me.Eapd.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eapd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eapd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eapd.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eapd.Location = New System.Drawing.Point(484, 388)
        Me.Eapd.Name = "Eapd"
        Me.Eapd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eapd.Size = New System.Drawing.Size(53, 24)
        Me.Eapd.TabIndex = 72
        Me.Efmy.BackColor = System.Drawing.SystemColors.Window
        Me.Efmy.Cursor = System.Windows.Forms.Cursors.Default
        Me.Efmy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Efmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efmy.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Efmy.Location = New System.Drawing.Point(484, 364)
        Me.Efmy.Name = "Efmy"
        Me.Efmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efmy.Size = New System.Drawing.Size(53, 24)
        Me.Efmy.TabIndex = 71
        Me.ErgAuto.BackColor = System.Drawing.SystemColors.Control
        Me.ErgAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgAuto.Location = New System.Drawing.Point(796, 118)
        Me.ErgAuto.Name = "ErgAuto"
        Me.ErgAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgAuto.Size = New System.Drawing.Size(82, 22)
        Me.ErgAuto.TabIndex = 495
        Me.ErgAuto.Text = "Αυτ/νητα"
        Me.ErgAuto.UseVisualStyleBackColor = False
        Me.Efor.BackColor = System.Drawing.SystemColors.Window
        Me.Efor.Cursor = System.Windows.Forms.Cursors.Default
        Me.Efor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Efor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efor.Items.AddRange(New Object() {"Όχι", "Ναι", "Αυτόματα"})
        Me.Efor.Location = New System.Drawing.Point(703, 364)
        Me.Efor.Name = "Efor"
        Me.Efor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efor.Size = New System.Drawing.Size(94, 24)
        Me.Efor.TabIndex = 74
        Me.Eorism.BackColor = System.Drawing.SystemColors.Window
        Me.Eorism.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eorism.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eorism.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eorism.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Eorism.Location = New System.Drawing.Point(704, 388)
        Me.Eorism.Name = "Eorism"
        Me.Eorism.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eorism.Size = New System.Drawing.Size(53, 24)
        Me.Eorism.TabIndex = 75
        Me.Efile1.AcceptsReturn = True
        Me.Efile1.BackColor = System.Drawing.SystemColors.Window
        Me.Efile1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Efile1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile1.Location = New System.Drawing.Point(666, 25)
        Me.Efile1.MaxLength = 25
        Me.Efile1.Name = "Efile1"
        Me.Efile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile1.Size = New System.Drawing.Size(204, 15)
        Me.Efile1.TabIndex = 44
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(646, 30)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 499
        Me.Find16.TabStop = False
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(646, 51)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 501
        Me.Find17.TabStop = False
        Me.Efile2.AcceptsReturn = True
        Me.Efile2.BackColor = System.Drawing.SystemColors.Window
        Me.Efile2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Efile2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile2.Location = New System.Drawing.Point(666, 45)
        Me.Efile2.MaxLength = 25
        Me.Efile2.Name = "Efile2"
        Me.Efile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile2.Size = New System.Drawing.Size(204, 15)
        Me.Efile2.TabIndex = 45
        Me.ErgAdeies.BackColor = System.Drawing.SystemColors.Control
        Me.ErgAdeies.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgAdeies.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgAdeies.Location = New System.Drawing.Point(796, 93)
        Me.ErgAdeies.Name = "ErgAdeies"
        Me.ErgAdeies.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgAdeies.Size = New System.Drawing.Size(82, 22)
        Me.ErgAdeies.TabIndex = 502
        Me.ErgAdeies.Text = "Άδειες"
        Me.ErgAdeies.UseVisualStyleBackColor = False
        Me.EeisfAll.BackColor = System.Drawing.SystemColors.Window
        Me.EeisfAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.EeisfAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EeisfAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeisfAll.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.EeisfAll.Location = New System.Drawing.Point(207, 388)
        Me.EeisfAll.Name = "EeisfAll"
        Me.EeisfAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeisfAll.Size = New System.Drawing.Size(53, 24)
        Me.EeisfAll.TabIndex = 69
        Me.EorMhn.AcceptsReturn = True
        Me.EorMhn.BackColor = System.Drawing.SystemColors.Window
        Me.EorMhn.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EorMhn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EorMhn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EorMhn.Location = New System.Drawing.Point(641, 172)
        Me.EorMhn.MaxLength = 2
        Me.EorMhn.Name = "EorMhn"
        Me.EorMhn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EorMhn.Size = New System.Drawing.Size(20, 15)
        Me.EorMhn.TabIndex = 56
        Me.EorMhn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EorEtos.AcceptsReturn = True
        Me.EorEtos.BackColor = System.Drawing.SystemColors.Window
        Me.EorEtos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EorEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EorEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EorEtos.Location = New System.Drawing.Point(599, 172)
        Me.EorEtos.MaxLength = 4
        Me.EorEtos.Name = "EorEtos"
        Me.EorEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EorEtos.Size = New System.Drawing.Size(40, 15)
        Me.EorEtos.TabIndex = 55
        Me.EorEtos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ErgPlhr.BackColor = System.Drawing.SystemColors.Control
        Me.ErgPlhr.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgPlhr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgPlhr.Location = New System.Drawing.Point(796, 68)
        Me.ErgPlhr.Name = "ErgPlhr"
        Me.ErgPlhr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPlhr.Size = New System.Drawing.Size(82, 22)
        Me.ErgPlhr.TabIndex = 506
        Me.ErgPlhr.Text = "Πληρωτέα"
        Me.ErgPlhr.UseVisualStyleBackColor = False
        Me.Cal7.BackColor = System.Drawing.SystemColors.Control
        Me.Cal7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal7.Image = CType(resources.GetObject("Cal7.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal7, CType(7, Short))
        Me.Cal7.Location = New System.Drawing.Point(281, 216)
        Me.Cal7.Name = "Cal7"
        Me.Cal7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal7.Size = New System.Drawing.Size(20, 20)
        Me.Cal7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal7.TabIndex = 508
        Me.Cal7.TabStop = False
        Me.EergStart.AcceptsReturn = True
        Me.EergStart.BackColor = System.Drawing.SystemColors.Window
        Me.EergStart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EergStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EergStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EergStart.Location = New System.Drawing.Point(176, 216)
        Me.EergStart.MaxLength = 10
        Me.EergStart.Name = "EergStart"
        Me.EergStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EergStart.Size = New System.Drawing.Size(99, 15)
        Me.EergStart.TabIndex = 60
        Me.ErgRent.BackColor = System.Drawing.SystemColors.Control
        Me.ErgRent.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgRent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgRent.Location = New System.Drawing.Point(796, 143)
        Me.ErgRent.Name = "ErgRent"
        Me.ErgRent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgRent.Size = New System.Drawing.Size(82, 22)
        Me.ErgRent.TabIndex = 510
        Me.ErgRent.Text = "Παροχές"
        Me.ErgRent.UseVisualStyleBackColor = False
        Me.Eaitia.BackColor = System.Drawing.SystemColors.Window
        Me.Eaitia.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eaitia.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eaitia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eaitia.Items.AddRange(New Object() {"", "Πρόσληψη μερικής απασχ/σης", "Πρόσληψη εκ περιτροπής απασχ/σης", "Τροπ. πλήρους σε μερική", "Τροπ. πλήρους σε εκ περιτροπής με συμφωνία", "Τροπ. πλήρους σε εκ περιτροπής χωρίς συμφωνία", "Τροπ. όρων σύμβασης μερικής απασχ/σης", "Τροπ. όρων συμβασης εκ περιτροπής απασχ/σης"})
        Me.Eaitia.Location = New System.Drawing.Point(498, 213)
        Me.Eaitia.Name = "Eaitia"
        Me.Eaitia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eaitia.Size = New System.Drawing.Size(370, 24)
        Me.Eaitia.TabIndex = 61
        Me.EwrkArg.BackColor = System.Drawing.SystemColors.Control
        Me.EwrkArg.Cursor = System.Windows.Forms.Cursors.Default
        Me.EwrkArg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EwrkArg.Location = New System.Drawing.Point(667, 192)
        Me.EwrkArg.Name = "EwrkArg"
        Me.EwrkArg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EwrkArg.Size = New System.Drawing.Size(199, 18)
        Me.EwrkArg.TabIndex = 59
        Me.EwrkArg.Text = "Δεν εργάζεται αργίες"
        Me.EwrkArg.UseVisualStyleBackColor = False
        Me.Exart.BackColor = System.Drawing.SystemColors.Window
        Me.Exart.Cursor = System.Windows.Forms.Cursors.Default
        Me.Exart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Exart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exart.Items.AddRange(New Object() {"Επιμερισμός", "Εργαζόμενος", "Εργοδότης"})
        Me.Exart.Location = New System.Drawing.Point(658, 102)
        Me.Exart.Name = "Exart"
        Me.Exart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exart.Size = New System.Drawing.Size(120, 24)
        Me.Exart.TabIndex = 46
        Me.ErgTabTabPage2.Controls.Add(Me.Lbl132)
        Me.ErgTabTabPage2.Controls.Add(Me.Find35)
        Me.ErgTabTabPage2.Controls.Add(Me.TeKad)
        Me.ErgTabTabPage2.Controls.Add(Me.Find36)
        Me.ErgTabTabPage2.Controls.Add(Me.TeKadEid)
        Me.ErgTabTabPage2.Controls.Add(Me.TeKadEidLekt)
        Me.ErgTabTabPage2.Controls.Add(Me.EsynErg)
        Me.ErgTabTabPage2.Controls.Add(Me.Find34)
        Me.ErgTabTabPage2.Controls.Add(Me.EkadEid2)
        Me.ErgTabTabPage2.Controls.Add(Me.EkadEidLekt2)
        Me.ErgTabTabPage2.Controls.Add(Me.Find1)
        Me.ErgTabTabPage2.Controls.Add(Me.EkadEid1)
        Me.ErgTabTabPage2.Controls.Add(Me.EkadEidLekt1)
        Me.ErgTabTabPage2.Controls.Add(Me.WebBr)
        Me.ErgTabTabPage2.Controls.Add(Me.Egdbr)
        Me.ErgTabTabPage2.Controls.Add(Me.IntAm)
        Me.ErgTabTabPage2.Controls.Add(Me.E45)
        Me.ErgTabTabPage2.Controls.Add(Me.EsyntFmy)
        Me.ErgTabTabPage2.Controls.Add(Me.Edaskal)
        Me.ErgTabTabPage2.Controls.Add(Me.Etsmede)
        Me.ErgTabTabPage2.Controls.Add(Me.TamBut)
        Me.ErgTabTabPage2.Controls.Add(Me.Find33)
        Me.ErgTabTabPage2.Controls.Add(Me.EapolTyp)
        Me.ErgTabTabPage2.Controls.Add(Me.Eprosayx)
        Me.ErgTabTabPage2.Controls.Add(Me.Emee)
        Me.ErgTabTabPage2.Controls.Add(Me.Eeee)
        Me.ErgTabTabPage2.Controls.Add(Me.Eepox)
        Me.ErgTabTabPage2.Controls.Add(Me.EamoibTekm)
        Me.ErgTabTabPage2.Controls.Add(Me.EeisfTekm)
        Me.ErgTabTabPage2.Controls.Add(Me.EorioAsf)
        Me.ErgTabTabPage2.Controls.Add(Me.EyperCalc)
        Me.ErgTabTabPage2.Controls.Add(Me.EypalOrom)
        Me.ErgTabTabPage2.Controls.Add(Me.Eekath)
        Me.ErgTabTabPage2.Controls.Add(Me.Eplhres)
        Me.ErgTabTabPage2.Controls.Add(Me.Efull)
        Me.ErgTabTabPage2.Controls.Add(Me.Eweek)
        Me.ErgTabTabPage2.Controls.Add(Me.Ehours)
        Me.ErgTabTabPage2.Controls.Add(Me.EyperTekm)
        Me.ErgTabTabPage2.Controls.Add(Me.Find27)
        Me.ErgTabTabPage2.Controls.Add(Me.EapolProyp)
        Me.ErgTabTabPage2.Controls.Add(Me.EgenProyp)
        Me.ErgTabTabPage2.Controls.Add(Me.EasfKlash)
        Me.ErgTabTabPage2.Controls.Add(Me.Eamk)
        Me.ErgTabTabPage2.Controls.Add(Me.EeidAsf)
        Me.ErgTabTabPage2.Controls.Add(Me.EasfHm)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidPoso4)
        Me.ErgTabTabPage2.Controls.Add(Me.Find26)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidCod4)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidPoso3)
        Me.ErgTabTabPage2.Controls.Add(Me.Find25)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidCod3)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidPoso2)
        Me.ErgTabTabPage2.Controls.Add(Me.Find24)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidCod2)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidPoso1)
        Me.ErgTabTabPage2.Controls.Add(Me.Find23)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidCod1)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidPoso0)
        Me.ErgTabTabPage2.Controls.Add(Me.Find22)
        Me.ErgTabTabPage2.Controls.Add(Me.EepidCod0)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod0)
        Me.ErgTabTabPage2.Controls.Add(Me.Find10)
        Me.ErgTabTabPage2.Controls.Add(Me.EariMhtr0)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod1)
        Me.ErgTabTabPage2.Controls.Add(Me.Find11)
        Me.ErgTabTabPage2.Controls.Add(Me.EariMhtr1)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod2)
        Me.ErgTabTabPage2.Controls.Add(Me.Find12)
        Me.ErgTabTabPage2.Controls.Add(Me.EariMhtr2)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod3)
        Me.ErgTabTabPage2.Controls.Add(Me.Find13)
        Me.ErgTabTabPage2.Controls.Add(Me.EariMhtr3)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod4)
        Me.ErgTabTabPage2.Controls.Add(Me.Find14)
        Me.ErgTabTabPage2.Controls.Add(Me.EariMhtr4)
        Me.ErgTabTabPage2.Controls.Add(Me.EtamCod5)
        Me.ErgTabTabPage2.Controls.Add(Me.Find15)
    End Sub

End Class
