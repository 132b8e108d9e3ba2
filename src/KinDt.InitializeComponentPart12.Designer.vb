Partial Class KinDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.IkladProyp.Size = New System.Drawing.Size(50, 15)
        Me.IkladProyp.TabIndex = 398
        Me.IkladProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Iprosayx.BackColor = System.Drawing.SystemColors.Window
        Me.Iprosayx.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iprosayx.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Iprosayx.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iprosayx.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Iprosayx.Location = New System.Drawing.Point(668, 193)
        Me.Iprosayx.Name = "Iprosayx"
        Me.Iprosayx.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iprosayx.Size = New System.Drawing.Size(53, 24)
        Me.Iprosayx.TabIndex = 415
        Me.Imee.BackColor = System.Drawing.SystemColors.Window
        Me.Imee.Cursor = System.Windows.Forms.Cursors.Default
        Me.Imee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Imee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imee.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Imee.Location = New System.Drawing.Point(668, 169)
        Me.Imee.Name = "Imee"
        Me.Imee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imee.Size = New System.Drawing.Size(53, 24)
        Me.Imee.TabIndex = 414
        Me.Ieee.BackColor = System.Drawing.SystemColors.Window
        Me.Ieee.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ieee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ieee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ieee.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Ieee.Location = New System.Drawing.Point(668, 145)
        Me.Ieee.Name = "Ieee"
        Me.Ieee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ieee.Size = New System.Drawing.Size(53, 24)
        Me.Ieee.TabIndex = 413
        Me.Iepox.BackColor = System.Drawing.SystemColors.Window
        Me.Iepox.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iepox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Iepox.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iepox.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Iepox.Location = New System.Drawing.Point(668, 121)
        Me.Iepox.Name = "Iepox"
        Me.Iepox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iepox.Size = New System.Drawing.Size(53, 24)
        Me.Iepox.TabIndex = 412
        Me.IamoibTekm.BackColor = System.Drawing.SystemColors.Window
        Me.IamoibTekm.Cursor = System.Windows.Forms.Cursors.Default
        Me.IamoibTekm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IamoibTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IamoibTekm.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IamoibTekm.Location = New System.Drawing.Point(668, 97)
        Me.IamoibTekm.Name = "IamoibTekm"
        Me.IamoibTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IamoibTekm.Size = New System.Drawing.Size(53, 24)
        Me.IamoibTekm.TabIndex = 411
        Me.IeisfTekm.BackColor = System.Drawing.SystemColors.Window
        Me.IeisfTekm.Cursor = System.Windows.Forms.Cursors.Default
        Me.IeisfTekm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IeisfTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IeisfTekm.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IeisfTekm.Location = New System.Drawing.Point(668, 73)
        Me.IeisfTekm.Name = "IeisfTekm"
        Me.IeisfTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IeisfTekm.Size = New System.Drawing.Size(53, 24)
        Me.IeisfTekm.TabIndex = 410
        Me.IorioAsf.BackColor = System.Drawing.SystemColors.Window
        Me.IorioAsf.Cursor = System.Windows.Forms.Cursors.Default
        Me.IorioAsf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IorioAsf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IorioAsf.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IorioAsf.Location = New System.Drawing.Point(668, 49)
        Me.IorioAsf.Name = "IorioAsf"
        Me.IorioAsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IorioAsf.Size = New System.Drawing.Size(53, 24)
        Me.IorioAsf.TabIndex = 409
        Me.IyperCalc.BackColor = System.Drawing.SystemColors.Window
        Me.IyperCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.IyperCalc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IyperCalc.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IyperCalc.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IyperCalc.Location = New System.Drawing.Point(668, 25)
        Me.IyperCalc.Name = "IyperCalc"
        Me.IyperCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IyperCalc.Size = New System.Drawing.Size(53, 24)
        Me.IyperCalc.TabIndex = 408
        Me.IypalOrom.BackColor = System.Drawing.SystemColors.Window
        Me.IypalOrom.Cursor = System.Windows.Forms.Cursors.Default
        Me.IypalOrom.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IypalOrom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IypalOrom.Items.AddRange(New Object() {"Ημερ/σθιος", "Υπάλληλος", "Ωρομίσθιος", "Ελευθ.Επαγγ.", "Αμοιβές ΔΣ", "Τρίτοι", "Φασόν"})
        Me.IypalOrom.Location = New System.Drawing.Point(668, 1)
        Me.IypalOrom.Name = "IypalOrom"
        Me.IypalOrom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IypalOrom.Size = New System.Drawing.Size(110, 24)
        Me.IypalOrom.TabIndex = 407
        Me.Iekath.BackColor = System.Drawing.SystemColors.Window
        Me.Iekath.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iekath.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Iekath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iekath.Items.AddRange(New Object() {"Όχι", "Ναι", "Αυτόματα", "Μηδενικός", "Φορ.Κατ.Εξ.", "Μετ.Φορ.Κατ."})
        Me.Iekath.Location = New System.Drawing.Point(668, 217)
        Me.Iekath.Name = "Iekath"
        Me.Iekath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iekath.Size = New System.Drawing.Size(113, 24)
        Me.Iekath.TabIndex = 416
        Me.Iplhres.BackColor = System.Drawing.SystemColors.Window
        Me.Iplhres.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iplhres.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Iplhres.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iplhres.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Iplhres.Location = New System.Drawing.Point(668, 241)
        Me.Iplhres.Name = "Iplhres"
        Me.Iplhres.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iplhres.Size = New System.Drawing.Size(53, 24)
        Me.Iplhres.TabIndex = 417
        Me.Ifull.BackColor = System.Drawing.SystemColors.Window
        Me.Ifull.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ifull.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ifull.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ifull.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Ifull.Location = New System.Drawing.Point(668, 265)
        Me.Ifull.Name = "Ifull"
        Me.Ifull.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ifull.Size = New System.Drawing.Size(53, 24)
        Me.Ifull.TabIndex = 418
        Me.Iweek.BackColor = System.Drawing.SystemColors.Window
        Me.Iweek.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iweek.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Iweek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iweek.Items.AddRange(New Object() {"0", "1", "2", "3", "4"})
        Me.Iweek.Location = New System.Drawing.Point(668, 289)
        Me.Iweek.Name = "Iweek"
        Me.Iweek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iweek.Size = New System.Drawing.Size(53, 24)
        Me.Iweek.TabIndex = 419
        Me.Ihours.BackColor = System.Drawing.SystemColors.Window
        Me.Ihours.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ihours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ihours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ihours.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "1.5", "2.5", "3.5", "4.5", "5.5", "6.5", "7.5"})
        Me.Ihours.Location = New System.Drawing.Point(668, 313)
        Me.Ihours.Name = "Ihours"
        Me.Ihours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ihours.Size = New System.Drawing.Size(53, 24)
        Me.Ihours.TabIndex = 420
        Me.IgenProyp.AcceptsReturn = True
        Me.IgenProyp.BackColor = System.Drawing.SystemColors.Window
        Me.IgenProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IgenProyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IgenProyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IgenProyp.Location = New System.Drawing.Point(246, 235)
        Me.IgenProyp.MaxLength = 5
        Me.IgenProyp.Name = "IgenProyp"
        Me.IgenProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IgenProyp.Size = New System.Drawing.Size(50, 15)
        Me.IgenProyp.TabIndex = 396
        Me.IgenProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IapolProyp.AcceptsReturn = True
        Me.IapolProyp.BackColor = System.Drawing.SystemColors.Window
        Me.IapolProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IapolProyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IapolProyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IapolProyp.Location = New System.Drawing.Point(246, 256)
        Me.IapolProyp.MaxLength = 5
        Me.IapolProyp.Name = "IapolProyp"
        Me.IapolProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IapolProyp.Size = New System.Drawing.Size(50, 15)
        Me.IapolProyp.TabIndex = 397
        Me.IapolProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IyperTekm.AcceptsReturn = True
        Me.IyperTekm.BackColor = System.Drawing.SystemColors.Window
        Me.IyperTekm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IyperTekm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IyperTekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IyperTekm.Location = New System.Drawing.Point(246, 319)
        Me.IyperTekm.MaxLength = 6
        Me.IyperTekm.Name = "IyperTekm"
        Me.IyperTekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IyperTekm.Size = New System.Drawing.Size(60, 15)
        Me.IyperTekm.TabIndex = 400
        Me.IyperTekm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IeidAsf.AcceptsReturn = True
        Me.IeidAsf.BackColor = System.Drawing.SystemColors.Window
        Me.IeidAsf.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IeidAsf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IeidAsf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IeidAsf.Location = New System.Drawing.Point(291, 88)
        Me.IeidAsf.MaxLength = 2
        Me.IeidAsf.Name = "IeidAsf"
        Me.IeidAsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IeidAsf.Size = New System.Drawing.Size(20, 15)
        Me.IeidAsf.TabIndex = 390
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(3, 362)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 582
        Me.Find11.TabStop = False
        Me.Ikad.AcceptsReturn = True
        Me.Ikad.BackColor = System.Drawing.SystemColors.Window
        Me.Ikad.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ikad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ikad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ikad.Location = New System.Drawing.Point(24, 362)
        Me.Ikad.MaxLength = 4
        Me.Ikad.Name = "Ikad"
        Me.Ikad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ikad.Size = New System.Drawing.Size(40, 15)
        Me.Ikad.TabIndex = 401
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(66, 362)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 583
        Me.Find12.TabStop = False
        Me.IkadEid.AcceptsReturn = True
        Me.IkadEid.BackColor = System.Drawing.SystemColors.Window
        Me.IkadEid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IkadEid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IkadEid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IkadEid.Location = New System.Drawing.Point(87, 362)
        Me.IkadEid.MaxLength = 6
        Me.IkadEid.Name = "IkadEid"
        Me.IkadEid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IkadEid.Size = New System.Drawing.Size(60, 15)
        Me.IkadEid.TabIndex = 402
        Me.ReLoadBut.BackColor = System.Drawing.SystemColors.Control
        Me.ReLoadBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReLoadBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReLoadBut.Location = New System.Drawing.Point(0, 477)
        Me.ReLoadBut.Name = "ReLoadBut"
        Me.ReLoadBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReLoadBut.Size = New System.Drawing.Size(82, 22)
        Me.ReLoadBut.TabIndex = 747
        Me.ReLoadBut.Text = "Φόρτωση"
        Me.ReLoadBut.UseVisualStyleBackColor = False
        Me.Ksyntax.BackColor = System.Drawing.SystemColors.Window
        Me.Ksyntax.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ksyntax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ksyntax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ksyntax.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Ksyntax.Location = New System.Drawing.Point(267, 382)
        Me.Ksyntax.Name = "Ksyntax"
        Me.Ksyntax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ksyntax.Size = New System.Drawing.Size(53, 24)
        Me.Ksyntax.TabIndex = 403
        Me.KanaTyp.BackColor = System.Drawing.SystemColors.Window
        Me.KanaTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.KanaTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.KanaTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KanaTyp.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.KanaTyp.Location = New System.Drawing.Point(267, 406)
        Me.KanaTyp.Name = "KanaTyp"
        Me.KanaTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KanaTyp.Size = New System.Drawing.Size(53, 24)
        Me.KanaTyp.TabIndex = 404
        Me.IapolTyp.BackColor = System.Drawing.SystemColors.Window
        Me.IapolTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.IapolTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IapolTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IapolTyp.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IapolTyp.Location = New System.Drawing.Point(267, 430)
        Me.IapolTyp.Name = "IapolTyp"
        Me.IapolTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IapolTyp.Size = New System.Drawing.Size(53, 24)
        Me.IapolTyp.TabIndex = 405
        Me.Itsmede.BackColor = System.Drawing.SystemColors.Window
        Me.Itsmede.Cursor = System.Windows.Forms.Cursors.Default
        Me.Itsmede.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Itsmede.Enabled = False
        Me.Itsmede.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Itsmede.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Itsmede.Location = New System.Drawing.Point(267, 454)
        Me.Itsmede.Name = "Itsmede"
        Me.Itsmede.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Itsmede.Size = New System.Drawing.Size(53, 24)
        Me.Itsmede.TabIndex = 406
        Me.Ifor.BackColor = System.Drawing.SystemColors.Window
        Me.Ifor.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ifor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ifor.Enabled = False
        Me.Ifor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ifor.Items.AddRange(New Object() {"Όχι", "Ναι", "Αυτόματα"})
        Me.Ifor.Location = New System.Drawing.Point(666, 383)
        Me.Ifor.Name = "Ifor"
        Me.Ifor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ifor.Size = New System.Drawing.Size(94, 24)
        Me.Ifor.TabIndex = 422
        Me.IeisfAll.BackColor = System.Drawing.SystemColors.Window
        Me.IeisfAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.IeisfAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IeisfAll.Enabled = False
        Me.IeisfAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IeisfAll.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.IeisfAll.Location = New System.Drawing.Point(666, 407)
        Me.IeisfAll.Name = "IeisfAll"
        Me.IeisfAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IeisfAll.Size = New System.Drawing.Size(53, 24)
        Me.IeisfAll.TabIndex = 423
        Me.IwrkArg.BackColor = System.Drawing.SystemColors.Control
        Me.IwrkArg.Cursor = System.Windows.Forms.Cursors.Default
        Me.IwrkArg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IwrkArg.Location = New System.Drawing.Point(411, 452)
        Me.IwrkArg.Name = "IwrkArg"
        Me.IwrkArg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IwrkArg.Size = New System.Drawing.Size(199, 18)
        Me.IwrkArg.TabIndex = 424
        Me.IwrkArg.Text = "Δεν εργάζεται αργίες"
        Me.IwrkArg.UseVisualStyleBackColor = False
        Me.ReloadTam.BackColor = System.Drawing.SystemColors.Control
        Me.ReloadTam.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReloadTam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReloadTam.Location = New System.Drawing.Point(87, 477)
        Me.ReloadTam.Name = "ReloadTam"
        Me.ReloadTam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReloadTam.Size = New System.Drawing.Size(82, 22)
        Me.ReloadTam.TabIndex = 865
        Me.ReloadTam.Text = "Φόρτ.Ταμ."
        Me.ReloadTam.UseVisualStyleBackColor = False
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia111)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia211)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia110)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia210)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia19)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia29)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia18)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia28)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia27)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia17)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia26)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia16)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia25)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia15)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia24)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia14)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia23)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia13)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia22)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia12)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia21)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia11)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia20)
        Me.KinTabTabPage7.Controls.Add(Me.KposAxia10)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt23)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt22)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt21)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt20)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt19)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt18)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt17)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt16)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt15)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt14)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt13)
        Me.KinTabTabPage7.Controls.Add(Me.KtamLekt12)
        Me.KinTabTabPage7.Controls.Add(Me.Lbl206)
        Me.KinTabTabPage7.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage7.Name = "KinTabTabPage7"
        Me.KinTabTabPage7.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage7.TabIndex = 7
        Me.KinTabTabPage7.Text = "ΟΑΕΔ"
        Me.KposAxia111.AcceptsReturn = True
        Me.KposAxia111.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia111.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia111, CType(11, Short))
        Me.KposAxia111.Location = New System.Drawing.Point(249, 256)
        Me.KposAxia111.MaxLength = 10
        Me.KposAxia111.Name = "KposAxia111"
        Me.KposAxia111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia111.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia111.TabIndex = 449
        Me.KposAxia111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia211.AcceptsReturn = True
        Me.KposAxia211.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia211.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia211, CType(11, Short))
        Me.KposAxia211.Location = New System.Drawing.Point(333, 256)
        Me.KposAxia211.MaxLength = 10
        Me.KposAxia211.Name = "KposAxia211"
        Me.KposAxia211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia211.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia211.TabIndex = 450
        Me.KposAxia211.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia110.AcceptsReturn = True
        Me.KposAxia110.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia110, CType(10, Short))
        Me.KposAxia110.Location = New System.Drawing.Point(249, 235)
        Me.KposAxia110.MaxLength = 10
        Me.KposAxia110.Name = "KposAxia110"
        Me.KposAxia110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia110.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia110.TabIndex = 447
        Me.KposAxia110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia210.AcceptsReturn = True
        Me.KposAxia210.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia210, CType(10, Short))
        Me.KposAxia210.Location = New System.Drawing.Point(333, 235)
        Me.KposAxia210.MaxLength = 10
        Me.KposAxia210.Name = "KposAxia210"
        Me.KposAxia210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia210.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia210.TabIndex = 448
        Me.KposAxia210.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia19.AcceptsReturn = True
        Me.KposAxia19.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia19, CType(9, Short))
        Me.KposAxia19.Location = New System.Drawing.Point(249, 214)
        Me.KposAxia19.MaxLength = 10
        Me.KposAxia19.Name = "KposAxia19"
        Me.KposAxia19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia19.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia19.TabIndex = 445
        Me.KposAxia19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia29.AcceptsReturn = True
        Me.KposAxia29.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia29, CType(9, Short))
        Me.KposAxia29.Location = New System.Drawing.Point(333, 214)
        Me.KposAxia29.MaxLength = 10
        Me.KposAxia29.Name = "KposAxia29"
        Me.KposAxia29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia29.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia29.TabIndex = 446
        Me.KposAxia29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia18.AcceptsReturn = True
        Me.KposAxia18.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia18, CType(8, Short))
        Me.KposAxia18.Location = New System.Drawing.Point(249, 193)
        Me.KposAxia18.MaxLength = 10
        Me.KposAxia18.Name = "KposAxia18"
        Me.KposAxia18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia18.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia18.TabIndex = 443
        Me.KposAxia18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia28.AcceptsReturn = True
        Me.KposAxia28.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia28, CType(8, Short))
        Me.KposAxia28.Location = New System.Drawing.Point(333, 193)
        Me.KposAxia28.MaxLength = 10
        Me.KposAxia28.Name = "KposAxia28"
        Me.KposAxia28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia28.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia28.TabIndex = 444
        Me.KposAxia28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia27.AcceptsReturn = True
        Me.KposAxia27.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia27, CType(7, Short))
        Me.KposAxia27.Location = New System.Drawing.Point(333, 172)
        Me.KposAxia27.MaxLength = 10
        Me.KposAxia27.Name = "KposAxia27"
        Me.KposAxia27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia27.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia27.TabIndex = 442
        Me.KposAxia27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia17.AcceptsReturn = True
        Me.KposAxia17.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia17, CType(7, Short))
        Me.KposAxia17.Location = New System.Drawing.Point(249, 172)
        Me.KposAxia17.MaxLength = 10
        Me.KposAxia17.Name = "KposAxia17"
        Me.KposAxia17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia17.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia17.TabIndex = 441
        Me.KposAxia17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia26.AcceptsReturn = True
        Me.KposAxia26.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia26, CType(6, Short))
        Me.KposAxia26.Location = New System.Drawing.Point(333, 151)
        Me.KposAxia26.MaxLength = 10
        Me.KposAxia26.Name = "KposAxia26"
        Me.KposAxia26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia26.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia26.TabIndex = 440
        Me.KposAxia26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia16.AcceptsReturn = True
        Me.KposAxia16.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia16, CType(6, Short))
        Me.KposAxia16.Location = New System.Drawing.Point(249, 151)
        Me.KposAxia16.MaxLength = 10
        Me.KposAxia16.Name = "KposAxia16"
        Me.KposAxia16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia16.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia16.TabIndex = 439
        Me.KposAxia16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia25.AcceptsReturn = True
        Me.KposAxia25.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia25, CType(5, Short))
        Me.KposAxia25.Location = New System.Drawing.Point(333, 130)
        Me.KposAxia25.MaxLength = 10
        Me.KposAxia25.Name = "KposAxia25"
        Me.KposAxia25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia25.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia25.TabIndex = 438
        Me.KposAxia25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia15.AcceptsReturn = True
        Me.KposAxia15.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia15, CType(5, Short))
        Me.KposAxia15.Location = New System.Drawing.Point(249, 130)
        Me.KposAxia15.MaxLength = 10
        Me.KposAxia15.Name = "KposAxia15"
        Me.KposAxia15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia15.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia15.TabIndex = 437
        Me.KposAxia15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia24.AcceptsReturn = True
        Me.KposAxia24.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia24, CType(4, Short))
        Me.KposAxia24.Location = New System.Drawing.Point(333, 109)
        Me.KposAxia24.MaxLength = 10
        Me.KposAxia24.Name = "KposAxia24"
        Me.KposAxia24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia24.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia24.TabIndex = 436
        Me.KposAxia24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia14.AcceptsReturn = True
        Me.KposAxia14.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia14, CType(4, Short))
        Me.KposAxia14.Location = New System.Drawing.Point(249, 109)
        Me.KposAxia14.MaxLength = 10
        Me.KposAxia14.Name = "KposAxia14"
        Me.KposAxia14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia14.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia14.TabIndex = 435
        Me.KposAxia14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia23.AcceptsReturn = True
        Me.KposAxia23.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia23, CType(3, Short))
        Me.KposAxia23.Location = New System.Drawing.Point(333, 88)
        Me.KposAxia23.MaxLength = 10
        Me.KposAxia23.Name = "KposAxia23"
        Me.KposAxia23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia23.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia23.TabIndex = 434
        Me.KposAxia23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia13.AcceptsReturn = True
        Me.KposAxia13.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia13, CType(3, Short))
        Me.KposAxia13.Location = New System.Drawing.Point(249, 88)
        Me.KposAxia13.MaxLength = 10
        Me.KposAxia13.Name = "KposAxia13"
        Me.KposAxia13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia13.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia13.TabIndex = 433
        Me.KposAxia13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia22.AcceptsReturn = True
        Me.KposAxia22.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia22, CType(2, Short))
        Me.KposAxia22.Location = New System.Drawing.Point(333, 67)
        Me.KposAxia22.MaxLength = 10
        Me.KposAxia22.Name = "KposAxia22"
        Me.KposAxia22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia22.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia22.TabIndex = 432
        Me.KposAxia22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia12.AcceptsReturn = True
        Me.KposAxia12.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia12, CType(2, Short))
        Me.KposAxia12.Location = New System.Drawing.Point(249, 67)
        Me.KposAxia12.MaxLength = 10
        Me.KposAxia12.Name = "KposAxia12"
        Me.KposAxia12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia12.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia12.TabIndex = 431
        Me.KposAxia12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia21.AcceptsReturn = True
        Me.KposAxia21.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia21, CType(1, Short))
        Me.KposAxia21.Location = New System.Drawing.Point(333, 46)
        Me.KposAxia21.MaxLength = 10
        Me.KposAxia21.Name = "KposAxia21"
        Me.KposAxia21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia21.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia21.TabIndex = 430
        Me.KposAxia21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia11.AcceptsReturn = True
        Me.KposAxia11.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia11, CType(1, Short))
        Me.KposAxia11.Location = New System.Drawing.Point(249, 46)
        Me.KposAxia11.MaxLength = 10
        Me.KposAxia11.Name = "KposAxia11"
        Me.KposAxia11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia11.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia11.TabIndex = 429
        Me.KposAxia11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia20.AcceptsReturn = True
        Me.KposAxia20.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia2.SetIndex(Me.KposAxia20, CType(0, Short))
        Me.KposAxia20.Location = New System.Drawing.Point(333, 25)
        Me.KposAxia20.MaxLength = 10
        Me.KposAxia20.Name = "KposAxia20"
        Me.KposAxia20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia20.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia20.TabIndex = 428
        Me.KposAxia20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KposAxia10.AcceptsReturn = True
        Me.KposAxia10.BackColor = System.Drawing.SystemColors.Window
        Me.KposAxia10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposAxia10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposAxia10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposAxia1.SetIndex(Me.KposAxia10, CType(0, Short))
        Me.KposAxia10.Location = New System.Drawing.Point(249, 25)
        Me.KposAxia10.MaxLength = 10
        Me.KposAxia10.Name = "KposAxia10"
        Me.KposAxia10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposAxia10.Size = New System.Drawing.Size(82, 15)
        Me.KposAxia10.TabIndex = 427
        Me.KposAxia10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.KtamLekt23.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt23.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt23, CType(23, Short))
        Me.KtamLekt23.Location = New System.Drawing.Point(3, 256)
        Me.KtamLekt23.Name = "KtamLekt23"
        Me.KtamLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt23.Size = New System.Drawing.Size(244, 18)
        Me.KtamLekt23.TabIndex = 863
        Me.KtamLekt22.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt22.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt22, CType(22, Short))
        Me.KtamLekt22.Location = New System.Drawing.Point(8, 235)
        Me.KtamLekt22.Name = "KtamLekt22"
        Me.KtamLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt22.Size = New System.Drawing.Size(239, 18)
        Me.KtamLekt22.TabIndex = 862
        Me.KtamLekt21.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt21.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt21, CType(21, Short))
        Me.KtamLekt21.Location = New System.Drawing.Point(6, 214)
        Me.KtamLekt21.Name = "KtamLekt21"
        Me.KtamLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt21.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt21.TabIndex = 861
        Me.KtamLekt20.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt20.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt20, CType(20, Short))
        Me.KtamLekt20.Location = New System.Drawing.Point(6, 193)
        Me.KtamLekt20.Name = "KtamLekt20"
        Me.KtamLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt20.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt20.TabIndex = 860
        Me.KtamLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt19, CType(19, Short))
        Me.KtamLekt19.Location = New System.Drawing.Point(6, 172)
        Me.KtamLekt19.Name = "KtamLekt19"
        Me.KtamLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt19.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt19.TabIndex = 859
        Me.KtamLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt18, CType(18, Short))
        Me.KtamLekt18.Location = New System.Drawing.Point(6, 151)
        Me.KtamLekt18.Name = "KtamLekt18"
        Me.KtamLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt18.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt18.TabIndex = 858
        Me.KtamLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt17, CType(17, Short))
        Me.KtamLekt17.Location = New System.Drawing.Point(6, 130)
        Me.KtamLekt17.Name = "KtamLekt17"
        Me.KtamLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt17.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt17.TabIndex = 857
        Me.KtamLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt16, CType(16, Short))
        Me.KtamLekt16.Location = New System.Drawing.Point(6, 109)
        Me.KtamLekt16.Name = "KtamLekt16"
        Me.KtamLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt16.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt16.TabIndex = 856
        Me.KtamLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt15, CType(15, Short))
        Me.KtamLekt15.Location = New System.Drawing.Point(6, 88)
        Me.KtamLekt15.Name = "KtamLekt15"
        Me.KtamLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt15.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt15.TabIndex = 855
        Me.KtamLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt14, CType(14, Short))
        Me.KtamLekt14.Location = New System.Drawing.Point(6, 67)
        Me.KtamLekt14.Name = "KtamLekt14"
        Me.KtamLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt14.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt14.TabIndex = 854
        Me.KtamLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt13, CType(13, Short))
        Me.KtamLekt13.Location = New System.Drawing.Point(6, 46)
        Me.KtamLekt13.Name = "KtamLekt13"
        Me.KtamLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt13.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt13.TabIndex = 853
        Me.KtamLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt12, CType(12, Short))
        Me.KtamLekt12.Location = New System.Drawing.Point(6, 25)
        Me.KtamLekt12.Name = "KtamLekt12"
        Me.KtamLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt12.Size = New System.Drawing.Size(241, 18)
        Me.KtamLekt12.TabIndex = 852
        Me.Lbl206.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl206.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl206.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl206, CType(206, Short))
        Me.Lbl206.Location = New System.Drawing.Point(3, 4)
        Me.Lbl206.Name = "Lbl206"
        Me.Lbl206.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl206.Size = New System.Drawing.Size(412, 18)
        Me.Lbl206.TabIndex = 851
        Me.Lbl206.Text = "Επιδότηση / Ταμείο             Ποσοστό1  Ποσοστό2"
        Me.Lbl203.BackColor = System.Drawing.SystemColors.Window
	End Sub
#End Region 
End Class
