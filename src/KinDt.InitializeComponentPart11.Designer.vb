Partial Class KinDt
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        Me.Lbl165.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl165.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl165.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl165, CType(165, Short))
        Me.Lbl165.Location = New System.Drawing.Point(6, 382)
        Me.Lbl165.Name = "Lbl165"
        Me.Lbl165.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl165.Size = New System.Drawing.Size(39, 18)
        Me.Lbl165.TabIndex = 685
        Me.Lbl165.Text = "ΑΑπ:"
        Me.Lbl164.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl164.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl164.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl164, CType(164, Short))
        Me.Lbl164.Location = New System.Drawing.Point(6, 361)
        Me.Lbl164.Name = "Lbl164"
        Me.Lbl164.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl164.Size = New System.Drawing.Size(39, 18)
        Me.Lbl164.TabIndex = 684
        Me.Lbl164.Text = "ΑΑδ:"
        Me.Lbl163.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl163.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl163.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl163, CType(163, Short))
        Me.Lbl163.Location = New System.Drawing.Point(6, 340)
        Me.Lbl163.Name = "Lbl163"
        Me.Lbl163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl163.Size = New System.Drawing.Size(39, 18)
        Me.Lbl163.TabIndex = 683
        Me.Lbl163.Text = "ΕΑ:"
        Me.Lbl162.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl162.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl162.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl162, CType(162, Short))
        Me.Lbl162.Location = New System.Drawing.Point(6, 319)
        Me.Lbl162.Name = "Lbl162"
        Me.Lbl162.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl162.Size = New System.Drawing.Size(39, 18)
        Me.Lbl162.TabIndex = 682
        Me.Lbl162.Text = "ΔΧ:"
        Me.Lbl161.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl161.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl161.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl161, CType(161, Short))
        Me.Lbl161.Location = New System.Drawing.Point(6, 298)
        Me.Lbl161.Name = "Lbl161"
        Me.Lbl161.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl161.Size = New System.Drawing.Size(39, 18)
        Me.Lbl161.TabIndex = 681
        Me.Lbl161.Text = "ΔΠ:"
        Me.Lbl160.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl160.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl160.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl160, CType(160, Short))
        Me.Lbl160.Location = New System.Drawing.Point(6, 277)
        Me.Lbl160.Name = "Lbl160"
        Me.Lbl160.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl160.Size = New System.Drawing.Size(39, 18)
        Me.Lbl160.TabIndex = 680
        Me.Lbl160.Text = "12oς:"
        Me.Lbl159.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl159.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl159.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl159, CType(159, Short))
        Me.Lbl159.Location = New System.Drawing.Point(6, 256)
        Me.Lbl159.Name = "Lbl159"
        Me.Lbl159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl159.Size = New System.Drawing.Size(39, 18)
        Me.Lbl159.TabIndex = 679
        Me.Lbl159.Text = "11oς:"
        Me.Lbl158.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl158.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl158.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl158, CType(158, Short))
        Me.Lbl158.Location = New System.Drawing.Point(6, 235)
        Me.Lbl158.Name = "Lbl158"
        Me.Lbl158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl158.Size = New System.Drawing.Size(39, 18)
        Me.Lbl158.TabIndex = 678
        Me.Lbl158.Text = "10oς:"
        Me.Lbl157.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl157.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl157.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl157, CType(157, Short))
        Me.Lbl157.Location = New System.Drawing.Point(6, 214)
        Me.Lbl157.Name = "Lbl157"
        Me.Lbl157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl157.Size = New System.Drawing.Size(39, 18)
        Me.Lbl157.TabIndex = 677
        Me.Lbl157.Text = "9oς:"
        Me.Lbl156.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl156.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl156.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl156, CType(156, Short))
        Me.Lbl156.Location = New System.Drawing.Point(6, 193)
        Me.Lbl156.Name = "Lbl156"
        Me.Lbl156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl156.Size = New System.Drawing.Size(39, 18)
        Me.Lbl156.TabIndex = 676
        Me.Lbl156.Text = "8oς:"
        Me.Lbl155.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl155.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl155.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl155, CType(155, Short))
        Me.Lbl155.Location = New System.Drawing.Point(6, 172)
        Me.Lbl155.Name = "Lbl155"
        Me.Lbl155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl155.Size = New System.Drawing.Size(39, 18)
        Me.Lbl155.TabIndex = 675
        Me.Lbl155.Text = "7oς:"
        Me.Lbl154.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl154.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl154.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl154, CType(154, Short))
        Me.Lbl154.Location = New System.Drawing.Point(6, 151)
        Me.Lbl154.Name = "Lbl154"
        Me.Lbl154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl154.Size = New System.Drawing.Size(39, 18)
        Me.Lbl154.TabIndex = 674
        Me.Lbl154.Text = "6oς:"
        Me.Lbl153.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl153.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl153.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl153, CType(153, Short))
        Me.Lbl153.Location = New System.Drawing.Point(6, 130)
        Me.Lbl153.Name = "Lbl153"
        Me.Lbl153.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl153.Size = New System.Drawing.Size(39, 18)
        Me.Lbl153.TabIndex = 673
        Me.Lbl153.Text = "5oς:"
        Me.Lbl152.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl152.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl152.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl152, CType(152, Short))
        Me.Lbl152.Location = New System.Drawing.Point(6, 109)
        Me.Lbl152.Name = "Lbl152"
        Me.Lbl152.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl152.Size = New System.Drawing.Size(39, 18)
        Me.Lbl152.TabIndex = 672
        Me.Lbl152.Text = "4oς:"
        Me.Lbl151.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl151.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl151.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl151, CType(151, Short))
        Me.Lbl151.Location = New System.Drawing.Point(6, 88)
        Me.Lbl151.Name = "Lbl151"
        Me.Lbl151.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl151.Size = New System.Drawing.Size(39, 18)
        Me.Lbl151.TabIndex = 671
        Me.Lbl151.Text = "3oς:"
        Me.Lbl150.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl150.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl150.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl150, CType(150, Short))
        Me.Lbl150.Location = New System.Drawing.Point(6, 67)
        Me.Lbl150.Name = "Lbl150"
        Me.Lbl150.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl150.Size = New System.Drawing.Size(39, 18)
        Me.Lbl150.TabIndex = 670
        Me.Lbl150.Text = "2oς:"
        Me.Lbl147.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl147.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl147.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl147, CType(147, Short))
        Me.Lbl147.Location = New System.Drawing.Point(3, 25)
        Me.Lbl147.Name = "Lbl147"
        Me.Lbl147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl147.Size = New System.Drawing.Size(367, 18)
        Me.Lbl147.TabIndex = 669
        Me.Lbl147.Text = "                   Εργαζ/μενου    Εργοδότη"
        Me.Lbl148.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl148.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl148.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl148, CType(148, Short))
        Me.Lbl148.Location = New System.Drawing.Point(3, 4)
        Me.Lbl148.Name = "Lbl148"
        Me.Lbl148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl148.Size = New System.Drawing.Size(351, 18)
        Me.Lbl148.TabIndex = 668
        Me.Lbl148.Text = "          Αποδοχές     Κ ρ α τ ή σ ε ι ς"
        Me.Lbl149.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl149.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl149.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl149, CType(149, Short))
        Me.Lbl149.Location = New System.Drawing.Point(6, 46)
        Me.Lbl149.Name = "Lbl149"
        Me.Lbl149.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl149.Size = New System.Drawing.Size(39, 18)
        Me.Lbl149.TabIndex = 667
        Me.Lbl149.Text = "1oς:"
        Me.KinTabTabPage6.Controls.Add(Me.Find13)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl208)
        Me.KinTabTabPage6.Controls.Add(Me.KposMon)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl207)
        Me.KinTabTabPage6.Controls.Add(Me.KposDec)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl91)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl84)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl83)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl82)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl81)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl63)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl65)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl89)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl88)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl85)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl80)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl79)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl78)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl77)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl76)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl75)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl73)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl72)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl71)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl70)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl69)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl68)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl67)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl66)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl62)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl61)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl97)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl114)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl115)
        Me.KinTabTabPage6.Controls.Add(Me.IkadEidLekt)
        Me.KinTabTabPage6.Controls.Add(Me.IepidLekt4)
        Me.KinTabTabPage6.Controls.Add(Me.IepidLekt3)
        Me.KinTabTabPage6.Controls.Add(Me.IepidLekt2)
        Me.KinTabTabPage6.Controls.Add(Me.IepidLekt1)
        Me.KinTabTabPage6.Controls.Add(Me.IepidLekt0)
        Me.KinTabTabPage6.Controls.Add(Me.KypoLekt)
        Me.KinTabTabPage6.Controls.Add(Me.Iklash)
        Me.KinTabTabPage6.Controls.Add(Me.IepidCod0)
        Me.KinTabTabPage6.Controls.Add(Me.IepidCod1)
        Me.KinTabTabPage6.Controls.Add(Me.IepidCod2)
        Me.KinTabTabPage6.Controls.Add(Me.IepidCod3)
        Me.KinTabTabPage6.Controls.Add(Me.IepidCod4)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl192)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl193)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl194)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl196)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl200)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl202)
        Me.KinTabTabPage6.Controls.Add(Me.Lbl205)
        Me.KinTabTabPage6.Controls.Add(Me.IepidAxia0)
        Me.KinTabTabPage6.Controls.Add(Me.IepidAxia1)
        Me.KinTabTabPage6.Controls.Add(Me.IepidAxia2)
        Me.KinTabTabPage6.Controls.Add(Me.IepidAxia3)
        Me.KinTabTabPage6.Controls.Add(Me.IepidAxia4)
        Me.KinTabTabPage6.Controls.Add(Me.IasfHm)
        Me.KinTabTabPage6.Controls.Add(Me.IsyntFmy)
        Me.KinTabTabPage6.Controls.Add(Me.Itekna)
        Me.KinTabTabPage6.Controls.Add(Me.Ichild)
        Me.KinTabTabPage6.Controls.Add(Me.IasfKlash)
        Me.KinTabTabPage6.Controls.Add(Me.Find9)
        Me.KinTabTabPage6.Controls.Add(Me.Kypo)
        Me.KinTabTabPage6.Controls.Add(Me.IcalcType)
        Me.KinTabTabPage6.Controls.Add(Me.IsumDays)
        Me.KinTabTabPage6.Controls.Add(Me.IkladProyp)
        Me.KinTabTabPage6.Controls.Add(Me.Iprosayx)
        Me.KinTabTabPage6.Controls.Add(Me.Imee)
        Me.KinTabTabPage6.Controls.Add(Me.Ieee)
        Me.KinTabTabPage6.Controls.Add(Me.Iepox)
        Me.KinTabTabPage6.Controls.Add(Me.IamoibTekm)
        Me.KinTabTabPage6.Controls.Add(Me.IeisfTekm)
        Me.KinTabTabPage6.Controls.Add(Me.IorioAsf)
        Me.KinTabTabPage6.Controls.Add(Me.IyperCalc)
        Me.KinTabTabPage6.Controls.Add(Me.IypalOrom)
        Me.KinTabTabPage6.Controls.Add(Me.Iekath)
        Me.KinTabTabPage6.Controls.Add(Me.Iplhres)
        Me.KinTabTabPage6.Controls.Add(Me.Ifull)
        Me.KinTabTabPage6.Controls.Add(Me.Iweek)
        Me.KinTabTabPage6.Controls.Add(Me.Ihours)
        Me.KinTabTabPage6.Controls.Add(Me.IgenProyp)
        Me.KinTabTabPage6.Controls.Add(Me.IapolProyp)
        Me.KinTabTabPage6.Controls.Add(Me.IyperTekm)
        Me.KinTabTabPage6.Controls.Add(Me.IeidAsf)
        Me.KinTabTabPage6.Controls.Add(Me.Find11)
        Me.KinTabTabPage6.Controls.Add(Me.Ikad)
        Me.KinTabTabPage6.Controls.Add(Me.Find12)
        Me.KinTabTabPage6.Controls.Add(Me.IkadEid)
        Me.KinTabTabPage6.Controls.Add(Me.ReLoadBut)
        Me.KinTabTabPage6.Controls.Add(Me.Ksyntax)
        Me.KinTabTabPage6.Controls.Add(Me.KanaTyp)
        Me.KinTabTabPage6.Controls.Add(Me.IapolTyp)
        Me.KinTabTabPage6.Controls.Add(Me.Itsmede)
        Me.KinTabTabPage6.Controls.Add(Me.Ifor)
        Me.KinTabTabPage6.Controls.Add(Me.IeisfAll)
        Me.KinTabTabPage6.Controls.Add(Me.IwrkArg)
        Me.KinTabTabPage6.Controls.Add(Me.ReloadTam)
        Me.KinTabTabPage6.Controls.Add(Me.ExodaBut)
        Me.KinTabTabPage6.Controls.Add(Me.TraceBut)
        Me.KinTabTabPage6.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage6.Name = "KinTabTabPage6"
        Me.KinTabTabPage6.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage6.TabIndex = 6
        Me.KinTabTabPage6.Text = "Παράμετροι"
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find13.Location = New System.Drawing.Point(141, 24)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 873
        Me.Find13.TabStop = False
        Me.Lbl208.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl208.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl208.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl208.Location = New System.Drawing.Point(573, 473)
        Me.Lbl208.Name = "Lbl208"
        Me.Lbl208.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl208.Size = New System.Drawing.Size(130, 18)
        Me.Lbl208.TabIndex = 872
        Me.Lbl208.Text = "% Μείωσης Μήνα:"
        Me.KposMon.AcceptsReturn = True
        Me.KposMon.BackColor = System.Drawing.SystemColors.Window
        Me.KposMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposMon.Location = New System.Drawing.Point(713, 474)
        Me.KposMon.MaxLength = 5
        Me.KposMon.Name = "KposMon"
        Me.KposMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposMon.Size = New System.Drawing.Size(50, 15)
        Me.KposMon.TabIndex = 426
        Me.KposMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Lbl207.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl207.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl207.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl207.Location = New System.Drawing.Point(409, 474)
        Me.Lbl207.Name = "Lbl207"
        Me.Lbl207.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl207.Size = New System.Drawing.Size(90, 18)
        Me.Lbl207.TabIndex = 870
        Me.Lbl207.Text = "% Μείωσης:"
        Me.KposDec.AcceptsReturn = True
        Me.KposDec.BackColor = System.Drawing.SystemColors.Window
        Me.KposDec.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KposDec.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KposDec.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KposDec.Location = New System.Drawing.Point(506, 474)
        Me.KposDec.MaxLength = 5
        Me.KposDec.Name = "KposDec"
        Me.KposDec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KposDec.Size = New System.Drawing.Size(50, 15)
        Me.KposDec.TabIndex = 425
        Me.KposDec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Lbl91.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl91, CType(91, Short))
        Me.Lbl91.Location = New System.Drawing.Point(3, 109)
        Me.Lbl91.Name = "Lbl91"
        Me.Lbl91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl91.Size = New System.Drawing.Size(341, 18)
        Me.Lbl91.TabIndex = 540
        Me.Lbl91.Text = "Επιδόματα                             Ποσό"
        Me.Lbl84.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl84, CType(84, Short))
        Me.Lbl84.Location = New System.Drawing.Point(3, 88)
        Me.Lbl84.Name = "Lbl84"
        Me.Lbl84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl84.Size = New System.Drawing.Size(138, 18)
        Me.Lbl84.TabIndex = 541
        Me.Lbl84.Text = "Ασφ/κές Ημέρες:"
        Me.Lbl83.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl83, CType(83, Short))
        Me.Lbl83.Location = New System.Drawing.Point(3, 67)
        Me.Lbl83.Name = "Lbl83"
        Me.Lbl83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl83.Size = New System.Drawing.Size(138, 18)
        Me.Lbl83.TabIndex = 542
        Me.Lbl83.Text = "Συντ/στής ΦΜΥ:"
        Me.Lbl82.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl82, CType(82, Short))
        Me.Lbl82.Location = New System.Drawing.Point(3, 46)
        Me.Lbl82.Name = "Lbl82"
        Me.Lbl82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl82.Size = New System.Drawing.Size(138, 18)
        Me.Lbl82.TabIndex = 543
        Me.Lbl82.Text = "Αριθ. Τέκνων:"
        Me.Lbl81.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl81, CType(81, Short))
        Me.Lbl81.Location = New System.Drawing.Point(171, 46)
        Me.Lbl81.Name = "Lbl81"
        Me.Lbl81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl81.Size = New System.Drawing.Size(114, 18)
        Me.Lbl81.TabIndex = 544
        Me.Lbl81.Text = "Μείωση φόρου:"
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(3, 23)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(138, 18)
        Me.Lbl63.TabIndex = 545
        Me.Lbl63.Text = "Ασφ/τική Κλάση:"
        Me.Lbl65.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl65, CType(65, Short))
        Me.Lbl65.Location = New System.Drawing.Point(3, 4)
        Me.Lbl65.Name = "Lbl65"
        Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl65.Size = New System.Drawing.Size(135, 18)
        Me.Lbl65.TabIndex = 546
        Me.Lbl65.Text = "Υποκατάστημα:"
        Me.Lbl89.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl89, CType(89, Short))
        Me.Lbl89.Location = New System.Drawing.Point(411, 340)
        Me.Lbl89.Name = "Lbl89"
        Me.Lbl89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl89.Size = New System.Drawing.Size(251, 21)
        Me.Lbl89.TabIndex = 547
        Me.Lbl89.Text = "Μέθοδος αυτόματης καταχώρισης:"
        Me.Lbl88.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl88, CType(88, Short))
        Me.Lbl88.Location = New System.Drawing.Point(3, 298)
        Me.Lbl88.Name = "Lbl88"
        Me.Lbl88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl88.Size = New System.Drawing.Size(239, 18)
        Me.Lbl88.TabIndex = 548
        Me.Lbl88.Text = "Προϋπηρεσία εταιρείας:"
        Me.Lbl85.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl85, CType(85, Short))
        Me.Lbl85.Location = New System.Drawing.Point(3, 277)
        Me.Lbl85.Name = "Lbl85"
        Me.Lbl85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl85.Size = New System.Drawing.Size(239, 18)
        Me.Lbl85.TabIndex = 549
        Me.Lbl85.Text = "Προϋπηρεσία Κλάδου:"
        Me.Lbl80.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl80, CType(80, Short))
        Me.Lbl80.Location = New System.Drawing.Point(411, 196)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl80.Size = New System.Drawing.Size(251, 18)
        Me.Lbl80.TabIndex = 550
        Me.Lbl80.Text = "Προσαύξηση δώρων/επιδομάτων:"
        Me.Lbl79.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl79, CType(79, Short))
        Me.Lbl79.Location = New System.Drawing.Point(411, 172)
        Me.Lbl79.Name = "Lbl79"
        Me.Lbl79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl79.Size = New System.Drawing.Size(251, 18)
        Me.Lbl79.TabIndex = 551
        Me.Lbl79.Text = "Μείωση Εργοδοτικών Εισφορών:"
        Me.Lbl78.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl78, CType(78, Short))
        Me.Lbl78.Location = New System.Drawing.Point(411, 148)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(251, 18)
        Me.Lbl78.TabIndex = 552
        Me.Lbl78.Text = "Επιδότηση Εργατικής Εισφοράς:"
        Me.Lbl77.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
        Me.Lbl77.Location = New System.Drawing.Point(411, 124)
        Me.Lbl77.Name = "Lbl77"
        Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl77.Size = New System.Drawing.Size(251, 18)
        Me.Lbl77.TabIndex = 553
        Me.Lbl77.Text = "Εποχιακή Απασχόληση:"
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(411, 100)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(251, 18)
        Me.Lbl76.TabIndex = 554
        Me.Lbl76.Text = "Αμοιβή στα Τεκμαρτά:"
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(411, 76)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(251, 18)
        Me.Lbl75.TabIndex = 555
        Me.Lbl75.Text = "Εισφορές στα Τεκμαρτά:"
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(411, 52)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(251, 18)
        Me.Lbl73.TabIndex = 556
        Me.Lbl73.Text = "Παλιός Ασφαλισμένος:"
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(411, 28)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(251, 18)
        Me.Lbl72.TabIndex = 557
        Me.Lbl72.Text = "Αυτομ. Υπολ. Υπερωριών:"
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(411, 4)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(251, 18)
        Me.Lbl71.TabIndex = 558
        Me.Lbl71.Text = "Εργασιακή Κατάσταση:"
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(411, 220)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(251, 18)
        Me.Lbl70.TabIndex = 559
        Me.Lbl70.Text = "Εκκαθάριση φόρου:"
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(411, 244)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(251, 18)
        Me.Lbl69.TabIndex = 560
        Me.Lbl69.Text = "Πλήρες Ωράριο:"
        Me.Lbl68.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl68, CType(68, Short))
        Me.Lbl68.Location = New System.Drawing.Point(411, 268)
        Me.Lbl68.Name = "Lbl68"
        Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl68.Size = New System.Drawing.Size(251, 18)
        Me.Lbl68.TabIndex = 561
        Me.Lbl68.Text = "Ολες οι ημέρες:"
        Me.Lbl67.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
        Me.Lbl67.Location = New System.Drawing.Point(411, 292)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl67.Size = New System.Drawing.Size(251, 18)
        Me.Lbl67.TabIndex = 562
        Me.Lbl67.Text = "Ημέρες εργασίας/εβδομάδα:"
        Me.Lbl66.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl66, CType(66, Short))
        Me.Lbl66.Location = New System.Drawing.Point(411, 316)
        Me.Lbl66.Name = "Lbl66"
        Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl66.Size = New System.Drawing.Size(251, 18)
        Me.Lbl66.TabIndex = 563
        Me.Lbl66.Text = "Ωρες εργασίας/ημέρα:"
        Me.Lbl62.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl62, CType(62, Short))
        Me.Lbl62.Location = New System.Drawing.Point(3, 235)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl62.Size = New System.Drawing.Size(239, 18)
        Me.Lbl62.TabIndex = 564
        Me.Lbl62.Text = "Γενική Προϋπηρεσία:"
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(3, 256)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(239, 18)
        Me.Lbl61.TabIndex = 565
        Me.Lbl61.Text = "Απόλυτη Προϋπηρεσία:"
        Me.Lbl97.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl97, CType(97, Short))
        Me.Lbl97.Location = New System.Drawing.Point(3, 319)
        Me.Lbl97.Name = "Lbl97"
        Me.Lbl97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl97.Size = New System.Drawing.Size(239, 18)
        Me.Lbl97.TabIndex = 566
        Me.Lbl97.Text = "Τεκμαρτή Υπερωρία:"
        Me.Lbl114.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl114.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl114, CType(114, Short))
        Me.Lbl114.Location = New System.Drawing.Point(171, 88)
        Me.Lbl114.Name = "Lbl114"
        Me.Lbl114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl114.Size = New System.Drawing.Size(114, 18)
        Me.Lbl114.TabIndex = 584
        Me.Lbl114.Text = "Ειδ.Ασφ/ση:"
        Me.Lbl115.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl115, CType(115, Short))
        Me.Lbl115.Location = New System.Drawing.Point(3, 340)
        Me.Lbl115.Name = "Lbl115"
        Me.Lbl115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl115.Size = New System.Drawing.Size(211, 18)
        Me.Lbl115.TabIndex = 585
        Me.Lbl115.Text = "   Κ.Α.Δ.  Ειδικότητα"
        Me.IkadEidLekt.BackColor = System.Drawing.SystemColors.Window
        Me.IkadEidLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.IkadEidLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IkadEidLekt.Location = New System.Drawing.Point(150, 362)
        Me.IkadEidLekt.Name = "IkadEidLekt"
        Me.IkadEidLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IkadEidLekt.Size = New System.Drawing.Size(693, 18)
        Me.IkadEidLekt.TabIndex = 627
        Me.IepidLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.IepidLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidLekt.SetIndex(Me.IepidLekt4, CType(4, Short))
        Me.IepidLekt4.Location = New System.Drawing.Point(45, 214)
        Me.IepidLekt4.Name = "IepidLekt4"
        Me.IepidLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidLekt4.Size = New System.Drawing.Size(197, 18)
        Me.IepidLekt4.TabIndex = 628
        Me.IepidLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.IepidLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidLekt.SetIndex(Me.IepidLekt3, CType(3, Short))
        Me.IepidLekt3.Location = New System.Drawing.Point(45, 193)
        Me.IepidLekt3.Name = "IepidLekt3"
        Me.IepidLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidLekt3.Size = New System.Drawing.Size(197, 18)
        Me.IepidLekt3.TabIndex = 629
        Me.IepidLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.IepidLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidLekt.SetIndex(Me.IepidLekt2, CType(2, Short))
        Me.IepidLekt2.Location = New System.Drawing.Point(45, 172)
        Me.IepidLekt2.Name = "IepidLekt2"
        Me.IepidLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidLekt2.Size = New System.Drawing.Size(197, 18)
        Me.IepidLekt2.TabIndex = 630
        Me.IepidLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.IepidLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidLekt.SetIndex(Me.IepidLekt1, CType(1, Short))
        Me.IepidLekt1.Location = New System.Drawing.Point(45, 151)
        Me.IepidLekt1.Name = "IepidLekt1"
        Me.IepidLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidLekt1.Size = New System.Drawing.Size(197, 18)
        Me.IepidLekt1.TabIndex = 631
        Me.IepidLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.IepidLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidLekt.SetIndex(Me.IepidLekt0, CType(0, Short))
        Me.IepidLekt0.Location = New System.Drawing.Point(45, 130)
        Me.IepidLekt0.Name = "IepidLekt0"
        Me.IepidLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidLekt0.Size = New System.Drawing.Size(197, 18)
        Me.IepidLekt0.TabIndex = 632
        Me.KypoLekt.BackColor = System.Drawing.SystemColors.Window
        Me.KypoLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.KypoLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KypoLekt.Location = New System.Drawing.Point(206, 4)
        Me.KypoLekt.Name = "KypoLekt"
        Me.KypoLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KypoLekt.Size = New System.Drawing.Size(197, 18)
        Me.KypoLekt.TabIndex = 633
        Me.Iklash.BackColor = System.Drawing.SystemColors.Window
        Me.Iklash.Cursor = System.Windows.Forms.Cursors.Default
        Me.Iklash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Iklash.Location = New System.Drawing.Point(187, 24)
        Me.Iklash.Name = "Iklash"
        Me.Iklash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iklash.Size = New System.Drawing.Size(59, 18)
        Me.Iklash.TabIndex = 723
        Me.Iklash.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.IepidCod0.BackColor = System.Drawing.SystemColors.Window
        Me.IepidCod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidCod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidCod.SetIndex(Me.IepidCod0, CType(0, Short))
        Me.IepidCod0.Location = New System.Drawing.Point(3, 130)
        Me.IepidCod0.Name = "IepidCod0"
        Me.IepidCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidCod0.Size = New System.Drawing.Size(39, 18)
        Me.IepidCod0.TabIndex = 785
        Me.IepidCod1.BackColor = System.Drawing.SystemColors.Window
        Me.IepidCod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidCod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidCod.SetIndex(Me.IepidCod1, CType(1, Short))
        Me.IepidCod1.Location = New System.Drawing.Point(3, 151)
        Me.IepidCod1.Name = "IepidCod1"
        Me.IepidCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidCod1.Size = New System.Drawing.Size(39, 18)
        Me.IepidCod1.TabIndex = 786
        Me.IepidCod2.BackColor = System.Drawing.SystemColors.Window
        Me.IepidCod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidCod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidCod.SetIndex(Me.IepidCod2, CType(2, Short))
        Me.IepidCod2.Location = New System.Drawing.Point(3, 172)
        Me.IepidCod2.Name = "IepidCod2"
        Me.IepidCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidCod2.Size = New System.Drawing.Size(39, 18)
        Me.IepidCod2.TabIndex = 787
        Me.IepidCod3.BackColor = System.Drawing.SystemColors.Window
        Me.IepidCod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidCod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidCod.SetIndex(Me.IepidCod3, CType(3, Short))
        Me.IepidCod3.Location = New System.Drawing.Point(3, 193)
        Me.IepidCod3.Name = "IepidCod3"
        Me.IepidCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidCod3.Size = New System.Drawing.Size(39, 18)
        Me.IepidCod3.TabIndex = 788
        Me.IepidCod4.BackColor = System.Drawing.SystemColors.Window
        Me.IepidCod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.IepidCod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IepidCod.SetIndex(Me.IepidCod4, CType(4, Short))
        Me.IepidCod4.Location = New System.Drawing.Point(3, 214)
        Me.IepidCod4.Name = "IepidCod4"
        Me.IepidCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidCod4.Size = New System.Drawing.Size(39, 18)
        Me.IepidCod4.TabIndex = 789
        Me.Lbl192.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl192.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl192.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl192, CType(192, Short))
        Me.Lbl192.Location = New System.Drawing.Point(6, 385)
        Me.Lbl192.Name = "Lbl192"
        Me.Lbl192.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl192.Size = New System.Drawing.Size(253, 18)
        Me.Lbl192.TabIndex = 828
        Me.Lbl192.Text = "Απόλυση λόγω συνταξιοδότησης:"
        Me.Lbl193.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl193.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl193.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl193, CType(193, Short))
        Me.Lbl193.Location = New System.Drawing.Point(6, 409)
        Me.Lbl193.Name = "Lbl193"
        Me.Lbl193.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl193.Size = New System.Drawing.Size(253, 18)
        Me.Lbl193.TabIndex = 829
        Me.Lbl193.Text = "Εισφορές ΜΟΝΟ στα αναδρομικά:"
        Me.Lbl194.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl194.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl194.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl194, CType(194, Short))
        Me.Lbl194.Location = New System.Drawing.Point(6, 433)
        Me.Lbl194.Name = "Lbl194"
        Me.Lbl194.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl194.Size = New System.Drawing.Size(253, 18)
        Me.Lbl194.TabIndex = 831
        Me.Lbl194.Text = "Αποζημίωση απόλυσης εργατών:"
        Me.Lbl196.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl196.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl196.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl196, CType(196, Short))
        Me.Lbl196.Location = New System.Drawing.Point(3, 457)
        Me.Lbl196.Name = "Lbl196"
        Me.Lbl196.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl196.Size = New System.Drawing.Size(256, 18)
        Me.Lbl196.TabIndex = 838
        Me.Lbl196.Text = "Μείωση Εισφορών Εγκυμoσύνης:"
        Me.Lbl200.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl200.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl200.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl200, CType(200, Short))
        Me.Lbl200.Location = New System.Drawing.Point(411, 386)
        Me.Lbl200.Name = "Lbl200"
        Me.Lbl200.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl200.Size = New System.Drawing.Size(251, 18)
        Me.Lbl200.TabIndex = 842
        Me.Lbl200.Text = "Αφορολόγητο 5000:"
        Me.Lbl202.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl202.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl202.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl202, CType(202, Short))
        Me.Lbl202.Location = New System.Drawing.Point(411, 410)
        Me.Lbl202.Name = "Lbl202"
        Me.Lbl202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl202.Size = New System.Drawing.Size(251, 18)
        Me.Lbl202.TabIndex = 845
        Me.Lbl202.Text = "Απαλ/γη Εισφοράς Αλληλλεγγύης:"
        Me.Lbl205.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl205.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl205.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl205, CType(205, Short))
        Me.Lbl205.Location = New System.Drawing.Point(411, 434)
        Me.Lbl205.Name = "Lbl205"
        Me.Lbl205.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl205.Size = New System.Drawing.Size(349, 18)
        Me.Lbl205.TabIndex = 850
        Me.Lbl205.Text = "Διατήρηση Ωριμάνσεων(Ετος/Μήν):"
        Me.IepidAxia0.AcceptsReturn = True
        Me.IepidAxia0.BackColor = System.Drawing.SystemColors.Window
        Me.IepidAxia0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IepidAxia0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IepidAxia0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IepidAxia.SetIndex(Me.IepidAxia0, CType(0, Short))
        Me.IepidAxia0.Location = New System.Drawing.Point(246, 130)
        Me.IepidAxia0.MaxLength = 10
        Me.IepidAxia0.Name = "IepidAxia0"
        Me.IepidAxia0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidAxia0.Size = New System.Drawing.Size(99, 15)
        Me.IepidAxia0.TabIndex = 391
        Me.IepidAxia0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IepidAxia1.AcceptsReturn = True
        Me.IepidAxia1.BackColor = System.Drawing.SystemColors.Window
        Me.IepidAxia1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IepidAxia1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IepidAxia1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IepidAxia.SetIndex(Me.IepidAxia1, CType(1, Short))
        Me.IepidAxia1.Location = New System.Drawing.Point(246, 151)
        Me.IepidAxia1.MaxLength = 10
        Me.IepidAxia1.Name = "IepidAxia1"
        Me.IepidAxia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidAxia1.Size = New System.Drawing.Size(99, 15)
        Me.IepidAxia1.TabIndex = 392
        Me.IepidAxia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IepidAxia2.AcceptsReturn = True
        Me.IepidAxia2.BackColor = System.Drawing.SystemColors.Window
        Me.IepidAxia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IepidAxia2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IepidAxia2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IepidAxia.SetIndex(Me.IepidAxia2, CType(2, Short))
        Me.IepidAxia2.Location = New System.Drawing.Point(246, 172)
        Me.IepidAxia2.MaxLength = 10
        Me.IepidAxia2.Name = "IepidAxia2"
        Me.IepidAxia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidAxia2.Size = New System.Drawing.Size(99, 15)
        Me.IepidAxia2.TabIndex = 393
        Me.IepidAxia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IepidAxia3.AcceptsReturn = True
        Me.IepidAxia3.BackColor = System.Drawing.SystemColors.Window
        Me.IepidAxia3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IepidAxia3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IepidAxia3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IepidAxia.SetIndex(Me.IepidAxia3, CType(3, Short))
        Me.IepidAxia3.Location = New System.Drawing.Point(246, 193)
        Me.IepidAxia3.MaxLength = 10
        Me.IepidAxia3.Name = "IepidAxia3"
        Me.IepidAxia3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidAxia3.Size = New System.Drawing.Size(99, 15)
        Me.IepidAxia3.TabIndex = 394
        Me.IepidAxia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IepidAxia4.AcceptsReturn = True
        Me.IepidAxia4.BackColor = System.Drawing.SystemColors.Window
        Me.IepidAxia4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IepidAxia4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IepidAxia4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IepidAxia.SetIndex(Me.IepidAxia4, CType(4, Short))
        Me.IepidAxia4.Location = New System.Drawing.Point(246, 214)
        Me.IepidAxia4.MaxLength = 10
        Me.IepidAxia4.Name = "IepidAxia4"
        Me.IepidAxia4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IepidAxia4.Size = New System.Drawing.Size(99, 15)
        Me.IepidAxia4.TabIndex = 395
        Me.IepidAxia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IasfHm.AcceptsReturn = True
        Me.IasfHm.BackColor = System.Drawing.SystemColors.Window
        Me.IasfHm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IasfHm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IasfHm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IasfHm.Location = New System.Drawing.Point(147, 88)
        Me.IasfHm.MaxLength = 2
        Me.IasfHm.Name = "IasfHm"
        Me.IasfHm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IasfHm.Size = New System.Drawing.Size(20, 15)
        Me.IasfHm.TabIndex = 389
        Me.IasfHm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IsyntFmy.AcceptsReturn = True
        Me.IsyntFmy.BackColor = System.Drawing.SystemColors.Window
        Me.IsyntFmy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IsyntFmy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IsyntFmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IsyntFmy.Location = New System.Drawing.Point(147, 67)
        Me.IsyntFmy.MaxLength = 5
        Me.IsyntFmy.Name = "IsyntFmy"
        Me.IsyntFmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IsyntFmy.Size = New System.Drawing.Size(50, 15)
        Me.IsyntFmy.TabIndex = 388
        Me.IsyntFmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Itekna.AcceptsReturn = True
        Me.Itekna.BackColor = System.Drawing.SystemColors.Window
        Me.Itekna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Itekna.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Itekna.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Itekna.Location = New System.Drawing.Point(147, 46)
        Me.Itekna.MaxLength = 2
        Me.Itekna.Name = "Itekna"
        Me.Itekna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Itekna.Size = New System.Drawing.Size(20, 15)
        Me.Itekna.TabIndex = 386
        Me.Itekna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ichild.BackColor = System.Drawing.SystemColors.Window
        Me.Ichild.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ichild.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ichild.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ichild.Items.AddRange(New Object() {"Όχι", "Ναι"})
        Me.Ichild.Location = New System.Drawing.Point(291, 43)
        Me.Ichild.Name = "Ichild"
        Me.Ichild.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ichild.Size = New System.Drawing.Size(53, 24)
        Me.Ichild.TabIndex = 387
        Me.IasfKlash.AcceptsReturn = True
        Me.IasfKlash.BackColor = System.Drawing.SystemColors.Window
        Me.IasfKlash.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IasfKlash.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IasfKlash.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IasfKlash.Location = New System.Drawing.Point(163, 24)
        Me.IasfKlash.MaxLength = 2
        Me.IasfKlash.Name = "IasfKlash"
        Me.IasfKlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IasfKlash.Size = New System.Drawing.Size(20, 15)
        Me.IasfKlash.TabIndex = 385
        Me.IasfKlash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(141, 4)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 539
        Me.Find9.TabStop = False
        Me.Kypo.AcceptsReturn = True
        Me.Kypo.BackColor = System.Drawing.SystemColors.Window
        Me.Kypo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kypo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kypo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kypo.Location = New System.Drawing.Point(162, 4)
        Me.Kypo.MaxLength = 4
        Me.Kypo.Name = "Kypo"
        Me.Kypo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kypo.Size = New System.Drawing.Size(40, 15)
        Me.Kypo.TabIndex = 384
        Me.IcalcType.BackColor = System.Drawing.SystemColors.Window
        Me.IcalcType.Cursor = System.Windows.Forms.Cursors.Default
        Me.IcalcType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IcalcType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IcalcType.Items.AddRange(New Object() {"Ημερολόγιο", "Πρότυπη Κίνηση", "Εισαγωγή Χρήστη"})
        Me.IcalcType.Location = New System.Drawing.Point(668, 337)
        Me.IcalcType.Name = "IcalcType"
        Me.IcalcType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IcalcType.Size = New System.Drawing.Size(143, 24)
        Me.IcalcType.TabIndex = 421
        Me.IsumDays.AcceptsReturn = True
        Me.IsumDays.BackColor = System.Drawing.SystemColors.Window
        Me.IsumDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IsumDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IsumDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IsumDays.Location = New System.Drawing.Point(246, 298)
        Me.IsumDays.MaxLength = 5
        Me.IsumDays.Name = "IsumDays"
        Me.IsumDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IsumDays.Size = New System.Drawing.Size(50, 15)
        Me.IsumDays.TabIndex = 399
        Me.IsumDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.IkladProyp.AcceptsReturn = True
        Me.IkladProyp.BackColor = System.Drawing.SystemColors.Window
        Me.IkladProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IkladProyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IkladProyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IkladProyp.Location = New System.Drawing.Point(246, 277)
        Me.IkladProyp.MaxLength = 5
        Me.IkladProyp.Name = "IkladProyp"
        Me.IkladProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

End Class
