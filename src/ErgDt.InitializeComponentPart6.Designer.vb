Partial Class ErgDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponentPart6()
		
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt13)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt14)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt15)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt16)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt17)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt18)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt19)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt20)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt21)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt22)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt23)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt24)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt25)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt26)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt27)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt28)
		Me.ErgTabTabPage4.Controls.Add(EsymbEpiLekt29)
		Me.ErgTabTabPage4.Controls.Add(Lbl100)
		Me.ErgTabTabPage4.Controls.Add(Lbl101)
		Me.ErgTabTabPage4.Controls.Add(Lbl102)
		Me.ErgTabTabPage4.Controls.Add(Lbl103)
		Me.ErgTabTabPage4.Controls.Add(EsEpid0)
		Me.ErgTabTabPage4.Controls.Add(EsYpol3)
		Me.ErgTabTabPage4.Controls.Add(EsEpid3)
		Me.ErgTabTabPage4.Controls.Add(EsYpol4)
		Me.ErgTabTabPage4.Controls.Add(EsEpid4)
		Me.ErgTabTabPage4.Controls.Add(EsYpol5)
		Me.ErgTabTabPage4.Controls.Add(Emk)
		Me.ErgTabTabPage4.Controls.Add(Espin)
		Me.ErgTabTabPage4.Controls.Add(Find30)
		Me.ErgTabTabPage4.Controls.Add(Escode)
		Me.ErgTabTabPage4.Controls.Add(EsymbStart)
		Me.ErgTabTabPage4.Controls.Add(EactSymb)
		Me.ErgTabTabPage4.Controls.Add(EkladProyp)
		Me.ErgTabTabPage4.Controls.Add(EsYpol0)
		Me.ErgTabTabPage4.Controls.Add(EsEpid1)
		Me.ErgTabTabPage4.Controls.Add(EsYpol1)
		Me.ErgTabTabPage4.Controls.Add(EsEpid2)
		Me.ErgTabTabPage4.Controls.Add(EsYpol2)
		Me.ErgTabTabPage4.Controls.Add(EsEpid5)
		Me.ErgTabTabPage4.Controls.Add(EsYpol6)
		Me.ErgTabTabPage4.Controls.Add(EsEpid6)
		Me.ErgTabTabPage4.Controls.Add(EsYpol7)
		Me.ErgTabTabPage4.Controls.Add(EsEpid7)
		Me.ErgTabTabPage4.Controls.Add(EsYpol8)
		Me.ErgTabTabPage4.Controls.Add(EsEpid8)
		Me.ErgTabTabPage4.Controls.Add(EsYpol9)
		Me.ErgTabTabPage4.Controls.Add(EsEpid9)
		Me.ErgTabTabPage4.Controls.Add(EsYpol10)
		Me.ErgTabTabPage4.Controls.Add(EsEpid10)
		Me.ErgTabTabPage4.Controls.Add(EsYpol11)
		Me.ErgTabTabPage4.Controls.Add(EsEpid11)
		Me.ErgTabTabPage4.Controls.Add(EsYpol12)
		Me.ErgTabTabPage4.Controls.Add(EsEpid12)
		Me.ErgTabTabPage4.Controls.Add(EsYpol13)
		Me.ErgTabTabPage4.Controls.Add(EsEpid13)
		Me.ErgTabTabPage4.Controls.Add(EsYpol14)
		Me.ErgTabTabPage4.Controls.Add(EsEpid14)
		Me.ErgTabTabPage4.Controls.Add(EsYpol15)
		Me.ErgTabTabPage4.Controls.Add(EsEpid15)
		Me.ErgTabTabPage4.Controls.Add(EsYpol16)
		Me.ErgTabTabPage4.Controls.Add(EsEpid16)
		Me.ErgTabTabPage4.Controls.Add(EsYpol17)
		Me.ErgTabTabPage4.Controls.Add(EsEpid17)
		Me.ErgTabTabPage4.Controls.Add(EsYpol18)
		Me.ErgTabTabPage4.Controls.Add(EsEpid18)
		Me.ErgTabTabPage4.Controls.Add(EsYpol19)
		Me.ErgTabTabPage4.Controls.Add(EsEpid19)
		Me.ErgTabTabPage4.Controls.Add(EsYpol20)
		Me.ErgTabTabPage4.Controls.Add(EsEpid20)
		Me.ErgTabTabPage4.Controls.Add(EsYpol21)
		Me.ErgTabTabPage4.Controls.Add(EsEpid21)
		Me.ErgTabTabPage4.Controls.Add(EsYpol22)
		Me.ErgTabTabPage4.Controls.Add(EsEpid22)
		Me.ErgTabTabPage4.Controls.Add(EsYpol23)
		Me.ErgTabTabPage4.Controls.Add(EsEpid23)
		Me.ErgTabTabPage4.Controls.Add(EsYpol24)
		Me.ErgTabTabPage4.Controls.Add(EsEpid24)
		Me.ErgTabTabPage4.Controls.Add(EsYpol25)
		Me.ErgTabTabPage4.Controls.Add(EsEpid25)
		Me.ErgTabTabPage4.Controls.Add(EsYpol26)
		Me.ErgTabTabPage4.Controls.Add(EsEpid26)
		Me.ErgTabTabPage4.Controls.Add(EsYpol27)
		Me.ErgTabTabPage4.Controls.Add(EsEpid27)
		Me.ErgTabTabPage4.Controls.Add(EsYpol28)
		Me.ErgTabTabPage4.Controls.Add(EsEpid28)
		Me.ErgTabTabPage4.Controls.Add(EsYpol29)
		Me.ErgTabTabPage4.Controls.Add(EsEpid29)
		Me.ErgTabTabPage4.Controls.Add(EsumDays)
		Me.ErgTabTabPage4.Controls.Add(Cal2)
		Me.ErgTabTabPage4.Controls.Add(KeimBut)
		Me.ErgTabTabPage4.Controls.Add(AnalBut)
		Me.ErgTabTabPage4.Controls.Add(SymbBut)
		Me.ErgTabTabPage4.Location = New System.Drawing.Point(4, 22)
		Me.ErgTabTabPage4.Name = "ErgTabTabPage4"
		Me.ErgTabTabPage4.Size = New System.Drawing.Size(884, 517)
		Me.ErgTabTabPage4.TabIndex = 4
		Me.ErgTabTabPage4.Text = "Σύμβαση"
		Me.Lbl78.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl78, CType(78, Short))
		Me.Lbl78.Location = New System.Drawing.Point(3, 67)
		Me.Lbl78.Name = "Lbl78"
		Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl78.Size = New System.Drawing.Size(877, 18)
		Me.Lbl78.TabIndex = 301
		Me.Lbl78.Text = "Επιδόματα Σύμβασης                  Αποδοχή Σύμβασης Επιδόματα Σύμβασης                  Αποδοχή Σύμβασης"
		Me.Lbl79.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl79.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl79.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl79, CType(79, Short))
		Me.Lbl79.Location = New System.Drawing.Point(2, 47)
		Me.Lbl79.Name = "Lbl79"
		Me.Lbl79.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl79.Size = New System.Drawing.Size(878, 18)
		Me.Lbl79.TabIndex = 302
		Me.Lbl79.Text = "                                              Ποσό                                                 Ποσό"
		Me.Lbl80.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl80.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl80.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl80, CType(80, Short))
		Me.Lbl80.Location = New System.Drawing.Point(751, 5)
		Me.Lbl80.Name = "Lbl80"
		Me.Lbl80.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl80.Size = New System.Drawing.Size(96, 18)
		Me.Lbl80.TabIndex = 303
		Me.Lbl80.Text = "Mισθ.Kλιμ.:"
		Me.Lbl81.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl81.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl81.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl81, CType(81, Short))
		Me.Lbl81.Location = New System.Drawing.Point(3, 26)
		Me.Lbl81.Name = "Lbl81"
		Me.Lbl81.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl81.Size = New System.Drawing.Size(160, 18)
		Me.Lbl81.TabIndex = 304
		Me.Lbl81.Text = "Σύμβαση/Πίνακας:"
		Me.Lbl82.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl82.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl82.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl82, CType(82, Short))
		Me.Lbl82.Location = New System.Drawing.Point(420, 3)
		Me.Lbl82.Name = "Lbl82"
		Me.Lbl82.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl82.Size = New System.Drawing.Size(195, 18)
		Me.Lbl82.TabIndex = 305
		Me.Lbl82.Text = "Ημ/νία Έναρξης Ισχύος:"
		Me.Lbl83.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl83.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl83.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl83, CType(83, Short))
		Me.Lbl83.Location = New System.Drawing.Point(222, 4)
		Me.Lbl83.Name = "Lbl83"
		Me.Lbl83.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl83.Size = New System.Drawing.Size(138, 18)
		Me.Lbl83.TabIndex = 306
		Me.Lbl83.Text = "Ενεργή Σύμβαση:"
		Me.Lbl84.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl84.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl84.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl84, CType(84, Short))
		Me.Lbl84.Location = New System.Drawing.Point(3, 4)
		Me.Lbl84.Name = "Lbl84"
		Me.Lbl84.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl84.Size = New System.Drawing.Size(160, 18)
		Me.Lbl84.TabIndex = 307
		Me.Lbl84.Text = "Προϋπηρεσία Κλάδου:"
		Me.Lbl71.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl71.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl71, CType(71, Short))
		Me.Lbl71.Location = New System.Drawing.Point(3, 403)
		Me.Lbl71.Name = "Lbl71"
		Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl71.Size = New System.Drawing.Size(178, 18)
		Me.Lbl71.TabIndex = 384
		Me.Lbl71.Text = "Προϋπ/σία εταιρείας:"
		Me.EsymbLekt.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbLekt.Location = New System.Drawing.Point(249, 26)
		Me.EsymbLekt.Name = "EsymbLekt"
		Me.EsymbLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbLekt.Size = New System.Drawing.Size(631, 18)
		Me.EsymbLekt.TabIndex = 433
		Me.EsymbEpiLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt0, CType(0, Short))
		Me.EsymbEpiLekt0.Location = New System.Drawing.Point(3, 88)
		Me.EsymbEpiLekt0.Name = "EsymbEpiLekt0"
		Me.EsymbEpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt0.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt0.TabIndex = 434
		Me.EsymbEpiLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt1, CType(1, Short))
		Me.EsymbEpiLekt1.Location = New System.Drawing.Point(3, 109)
		Me.EsymbEpiLekt1.Name = "EsymbEpiLekt1"
		Me.EsymbEpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt1.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt1.TabIndex = 435
		Me.EsymbEpiLekt2.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt2, CType(2, Short))
		Me.EsymbEpiLekt2.Location = New System.Drawing.Point(3, 130)
		Me.EsymbEpiLekt2.Name = "EsymbEpiLekt2"
		Me.EsymbEpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt2.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt2.TabIndex = 436
		Me.EsymbEpiLekt3.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt3, CType(3, Short))
		Me.EsymbEpiLekt3.Location = New System.Drawing.Point(3, 151)
		Me.EsymbEpiLekt3.Name = "EsymbEpiLekt3"
		Me.EsymbEpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt3.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt3.TabIndex = 437
		Me.EsymbEpiLekt4.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt4, CType(4, Short))
		Me.EsymbEpiLekt4.Location = New System.Drawing.Point(3, 172)
		Me.EsymbEpiLekt4.Name = "EsymbEpiLekt4"
		Me.EsymbEpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt4.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt4.TabIndex = 438
		Me.EsymbEpiLekt5.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt5, CType(5, Short))
		Me.EsymbEpiLekt5.Location = New System.Drawing.Point(3, 193)
		Me.EsymbEpiLekt5.Name = "EsymbEpiLekt5"
		Me.EsymbEpiLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt5.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt5.TabIndex = 439
		Me.EsymbEpiLekt6.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt6.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt6, CType(6, Short))
		Me.EsymbEpiLekt6.Location = New System.Drawing.Point(3, 214)
		Me.EsymbEpiLekt6.Name = "EsymbEpiLekt6"
		Me.EsymbEpiLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt6.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt6.TabIndex = 440
		Me.EsymbEpiLekt7.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt7.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt7, CType(7, Short))
		Me.EsymbEpiLekt7.Location = New System.Drawing.Point(3, 235)
		Me.EsymbEpiLekt7.Name = "EsymbEpiLekt7"
		Me.EsymbEpiLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt7.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt7.TabIndex = 441
		Me.EsymbEpiLekt8.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt8.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt8, CType(8, Short))
		Me.EsymbEpiLekt8.Location = New System.Drawing.Point(3, 256)
		Me.EsymbEpiLekt8.Name = "EsymbEpiLekt8"
		Me.EsymbEpiLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt8.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt8.TabIndex = 442
		Me.EsymbEpiLekt9.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt9.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt9, CType(9, Short))
		Me.EsymbEpiLekt9.Location = New System.Drawing.Point(3, 277)
		Me.EsymbEpiLekt9.Name = "EsymbEpiLekt9"
		Me.EsymbEpiLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt9.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt9.TabIndex = 443
		Me.EsymbEpiLekt10.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt10.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt10, CType(10, Short))
		Me.EsymbEpiLekt10.Location = New System.Drawing.Point(3, 298)
		Me.EsymbEpiLekt10.Name = "EsymbEpiLekt10"
		Me.EsymbEpiLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt10.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt10.TabIndex = 444
		Me.EsymbEpiLekt11.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt11.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt11, CType(11, Short))
		Me.EsymbEpiLekt11.Location = New System.Drawing.Point(3, 319)
		Me.EsymbEpiLekt11.Name = "EsymbEpiLekt11"
		Me.EsymbEpiLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt11.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt11.TabIndex = 445
		Me.EsymbEpiLekt12.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt12.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt12, CType(12, Short))
		Me.EsymbEpiLekt12.Location = New System.Drawing.Point(3, 340)
		Me.EsymbEpiLekt12.Name = "EsymbEpiLekt12"
		Me.EsymbEpiLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt12.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt12.TabIndex = 446
		Me.EsymbEpiLekt13.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt13.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt13, CType(13, Short))
		Me.EsymbEpiLekt13.Location = New System.Drawing.Point(3, 361)
		Me.EsymbEpiLekt13.Name = "EsymbEpiLekt13"
		Me.EsymbEpiLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt13.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt13.TabIndex = 447
		Me.EsymbEpiLekt14.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt14.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt14, CType(14, Short))
		Me.EsymbEpiLekt14.Location = New System.Drawing.Point(3, 382)
		Me.EsymbEpiLekt14.Name = "EsymbEpiLekt14"
		Me.EsymbEpiLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt14.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt14.TabIndex = 448
		Me.EsymbEpiLekt15.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt15.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt15, CType(15, Short))
		Me.EsymbEpiLekt15.Location = New System.Drawing.Point(426, 88)
		Me.EsymbEpiLekt15.Name = "EsymbEpiLekt15"
		Me.EsymbEpiLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt15.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt15.TabIndex = 449
		Me.EsymbEpiLekt16.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt16.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt16, CType(16, Short))
		Me.EsymbEpiLekt16.Location = New System.Drawing.Point(426, 109)
		Me.EsymbEpiLekt16.Name = "EsymbEpiLekt16"
		Me.EsymbEpiLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt16.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt16.TabIndex = 450
		Me.EsymbEpiLekt17.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt17.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt17, CType(17, Short))
		Me.EsymbEpiLekt17.Location = New System.Drawing.Point(426, 130)
		Me.EsymbEpiLekt17.Name = "EsymbEpiLekt17"
		Me.EsymbEpiLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt17.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt17.TabIndex = 451
		Me.EsymbEpiLekt18.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt18.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt18, CType(18, Short))
		Me.EsymbEpiLekt18.Location = New System.Drawing.Point(426, 151)
		Me.EsymbEpiLekt18.Name = "EsymbEpiLekt18"
		Me.EsymbEpiLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt18.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt18.TabIndex = 452
		Me.EsymbEpiLekt19.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt19.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt19, CType(19, Short))
		Me.EsymbEpiLekt19.Location = New System.Drawing.Point(426, 172)
		Me.EsymbEpiLekt19.Name = "EsymbEpiLekt19"
		Me.EsymbEpiLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt19.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt19.TabIndex = 453
		Me.EsymbEpiLekt20.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt20.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt20, CType(20, Short))
		Me.EsymbEpiLekt20.Location = New System.Drawing.Point(426, 193)
		Me.EsymbEpiLekt20.Name = "EsymbEpiLekt20"
		Me.EsymbEpiLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt20.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt20.TabIndex = 454
		Me.EsymbEpiLekt21.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt21.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt21, CType(21, Short))
		Me.EsymbEpiLekt21.Location = New System.Drawing.Point(426, 214)
		Me.EsymbEpiLekt21.Name = "EsymbEpiLekt21"
		Me.EsymbEpiLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt21.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt21.TabIndex = 455
		Me.EsymbEpiLekt22.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt22.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt22, CType(22, Short))
		Me.EsymbEpiLekt22.Location = New System.Drawing.Point(426, 235)
		Me.EsymbEpiLekt22.Name = "EsymbEpiLekt22"
		Me.EsymbEpiLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt22.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt22.TabIndex = 456
		Me.EsymbEpiLekt23.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt23.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt23, CType(23, Short))
		Me.EsymbEpiLekt23.Location = New System.Drawing.Point(426, 256)
		Me.EsymbEpiLekt23.Name = "EsymbEpiLekt23"
		Me.EsymbEpiLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt23.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt23.TabIndex = 457
		Me.EsymbEpiLekt24.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt24.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt24, CType(24, Short))
		Me.EsymbEpiLekt24.Location = New System.Drawing.Point(426, 277)
		Me.EsymbEpiLekt24.Name = "EsymbEpiLekt24"
		Me.EsymbEpiLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt24.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt24.TabIndex = 458
		Me.EsymbEpiLekt25.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt25.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt25, CType(25, Short))
		Me.EsymbEpiLekt25.Location = New System.Drawing.Point(426, 298)
		Me.EsymbEpiLekt25.Name = "EsymbEpiLekt25"
		Me.EsymbEpiLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt25.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt25.TabIndex = 459
		Me.EsymbEpiLekt26.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt26.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt26, CType(26, Short))
		Me.EsymbEpiLekt26.Location = New System.Drawing.Point(426, 319)
		Me.EsymbEpiLekt26.Name = "EsymbEpiLekt26"
		Me.EsymbEpiLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt26.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt26.TabIndex = 460
		Me.EsymbEpiLekt27.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt27.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt27, CType(27, Short))
		Me.EsymbEpiLekt27.Location = New System.Drawing.Point(426, 340)
		Me.EsymbEpiLekt27.Name = "EsymbEpiLekt27"
		Me.EsymbEpiLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt27.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt27.TabIndex = 461
		Me.EsymbEpiLekt28.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt28.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt28, CType(28, Short))
		Me.EsymbEpiLekt28.Location = New System.Drawing.Point(426, 361)
		Me.EsymbEpiLekt28.Name = "EsymbEpiLekt28"
		Me.EsymbEpiLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt28.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt28.TabIndex = 462
		Me.EsymbEpiLekt29.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbEpiLekt29.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsymbEpiLekt29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsymbEpiLekt.SetIndex(EsymbEpiLekt29, CType(29, Short))
		Me.EsymbEpiLekt29.Location = New System.Drawing.Point(426, 382)
		Me.EsymbEpiLekt29.Name = "EsymbEpiLekt29"
		Me.EsymbEpiLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbEpiLekt29.Size = New System.Drawing.Size(296, 18)
		Me.EsymbEpiLekt29.TabIndex = 463
		Me.Lbl100.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl100.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl100.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl100, CType(100, Short))
		Me.Lbl100.Location = New System.Drawing.Point(446, 404)
		Me.Lbl100.Name = "Lbl100"
		Me.Lbl100.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl100.Size = New System.Drawing.Size(81, 18)
		Me.Lbl100.TabIndex = 466
		Me.Lbl100.Text = "Αποδοχές:"
		Me.Lbl101.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl101.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl101.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl101, CType(101, Short))
		Me.Lbl101.Location = New System.Drawing.Point(530, 403)
		Me.Lbl101.Name = "Lbl101"
		Me.Lbl101.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl101.Size = New System.Drawing.Size(99, 18)
		Me.Lbl101.TabIndex = 501
		Me.Lbl101.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Lbl102.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl102.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl102.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl102, CType(102, Short))
		Me.Lbl102.Location = New System.Drawing.Point(243, 403)
		Me.Lbl102.Name = "Lbl102"
		Me.Lbl102.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl102.Size = New System.Drawing.Size(141, 18)
		Me.Lbl102.TabIndex = 471
		Me.Lbl102.Text = "Συνολική Προϋπ.:"
		Me.Lbl103.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl103.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl103.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl103, CType(103, Short))
		Me.Lbl103.Location = New System.Drawing.Point(390, 404)
		Me.Lbl103.Name = "Lbl103"
		Me.Lbl103.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl103.Size = New System.Drawing.Size(49, 18)
		Me.Lbl103.TabIndex = 500
		Me.Lbl103.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.EsEpid0.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid0, CType(0, Short))
		Me.EsEpid0.Location = New System.Drawing.Point(306, 88)
		Me.EsEpid0.Name = "EsEpid0"
		Me.EsEpid0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid0.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid0.TabIndex = 159
		Me.EsEpid0.Text = "Όχι"
		Me.EsEpid0.UseVisualStyleBackColor = False
		Me.EsYpol3.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol3.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol3, CType(3, Short))
		Me.EsYpol3.Location = New System.Drawing.Point(369, 151)
		Me.EsYpol3.Name = "EsYpol3"
		Me.EsYpol3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol3.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol3.TabIndex = 166
		Me.EsYpol3.Text = "Όχι"
		Me.EsYpol3.UseVisualStyleBackColor = False
		Me.EsEpid3.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid3.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid3, CType(3, Short))
		Me.EsEpid3.Location = New System.Drawing.Point(306, 151)
		Me.EsEpid3.Name = "EsEpid3"
		Me.EsEpid3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid3.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid3.TabIndex = 165
		Me.EsEpid3.Text = "Όχι"
		Me.EsEpid3.UseVisualStyleBackColor = False
		Me.EsYpol4.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol4.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol4, CType(4, Short))
		Me.EsYpol4.Location = New System.Drawing.Point(369, 172)
		Me.EsYpol4.Name = "EsYpol4"
		Me.EsYpol4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol4.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol4.TabIndex = 168
		Me.EsYpol4.Text = "Όχι"
		Me.EsYpol4.UseVisualStyleBackColor = False
		Me.EsEpid4.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid4.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid4, CType(4, Short))
		Me.EsEpid4.Location = New System.Drawing.Point(306, 172)
		Me.EsEpid4.Name = "EsEpid4"
		Me.EsEpid4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid4.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid4.TabIndex = 167
		Me.EsEpid4.Text = "Όχι"
		Me.EsEpid4.UseVisualStyleBackColor = False
		Me.EsYpol5.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol5.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol5, CType(5, Short))
		Me.EsYpol5.Location = New System.Drawing.Point(369, 193)
		Me.EsYpol5.Name = "EsYpol5"
		Me.EsYpol5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol5.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol5.TabIndex = 170
		Me.EsYpol5.Text = "Όχι"
		Me.EsYpol5.UseVisualStyleBackColor = False
		Me.Emk.AcceptsReturn = True
		Me.Emk.BackColor = System.Drawing.SystemColors.Window
		Me.Emk.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Emk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Emk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Emk.Location = New System.Drawing.Point(853, 5)
		Me.Emk.MaxLength = 3
		Me.Emk.Name = "Emk"
		Me.Emk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Emk.Size = New System.Drawing.Size(27, 15)
		Me.Emk.TabIndex = 156
		Me.Emk.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Espin.AcceptsReturn = True
		Me.Espin.BackColor = System.Drawing.SystemColors.Window
		Me.Espin.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Espin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Espin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Espin.Location = New System.Drawing.Point(225, 26)
		Me.Espin.MaxLength = 2
		Me.Espin.Name = "Espin"
		Me.Espin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Espin.Size = New System.Drawing.Size(20, 15)
		Me.Espin.TabIndex = 158
		Me.Find30.BackColor = System.Drawing.SystemColors.Control
		Me.Find30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find30.Image = CType(resources.GetObject("Find30.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Find30, CType(30, Short))
		Me.Find30.Location = New System.Drawing.Point(165, 26)
		Me.Find30.Name = "Find30"
		Me.Find30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find30.Size = New System.Drawing.Size(16, 16)
		Me.Find30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find30.TabIndex = 282
		Me.Find30.TabStop = False
		Me.Escode.AcceptsReturn = True
		Me.Escode.BackColor = System.Drawing.SystemColors.Window
		Me.Escode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Escode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Escode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Escode.Location = New System.Drawing.Point(183, 26)
		Me.Escode.MaxLength = 4
		Me.Escode.Name = "Escode"
		Me.Escode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Escode.Size = New System.Drawing.Size(40, 15)
		Me.Escode.TabIndex = 157
		Me.EsymbStart.AcceptsReturn = True
		Me.EsymbStart.BackColor = System.Drawing.SystemColors.Window
		Me.EsymbStart.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EsymbStart.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EsymbStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EsymbStart.Location = New System.Drawing.Point(621, 3)
		Me.EsymbStart.MaxLength = 10
		Me.EsymbStart.Name = "EsymbStart"
		Me.EsymbStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsymbStart.Size = New System.Drawing.Size(96, 15)
		Me.EsymbStart.TabIndex = 155
		Me.EactSymb.BackColor = System.Drawing.SystemColors.Window
		Me.EactSymb.Cursor = System.Windows.Forms.Cursors.Default
		Me.EactSymb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.EactSymb.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EactSymb.Items.AddRange(New Object(){"Οχι", "Ναι"})
		Me.EactSymb.Location = New System.Drawing.Point(363, 0)
		Me.EactSymb.Name = "EactSymb"
		Me.EactSymb.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EactSymb.Size = New System.Drawing.Size(53, 24)
		Me.EactSymb.TabIndex = 154
		Me.EkladProyp.AcceptsReturn = True
		Me.EkladProyp.BackColor = System.Drawing.SystemColors.Window
		Me.EkladProyp.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EkladProyp.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EkladProyp.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EkladProyp.Location = New System.Drawing.Point(168, 5)
		Me.EkladProyp.MaxLength = 5
		Me.EkladProyp.Name = "EkladProyp"
		Me.EkladProyp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EkladProyp.Size = New System.Drawing.Size(50, 15)
		Me.EkladProyp.TabIndex = 153
		Me.EkladProyp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EsYpol0.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol0, CType(0, Short))
		Me.EsYpol0.Location = New System.Drawing.Point(369, 88)
		Me.EsYpol0.Name = "EsYpol0"
		Me.EsYpol0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol0.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol0.TabIndex = 160
		Me.EsYpol0.Text = "Όχι"
		Me.EsYpol0.UseVisualStyleBackColor = False
		Me.EsEpid1.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid1, CType(1, Short))
		Me.EsEpid1.Location = New System.Drawing.Point(306, 109)
		Me.EsEpid1.Name = "EsEpid1"
		Me.EsEpid1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid1.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid1.TabIndex = 161
		Me.EsEpid1.Text = "Όχι"
		Me.EsEpid1.UseVisualStyleBackColor = False
		Me.EsYpol1.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol1, CType(1, Short))
		Me.EsYpol1.Location = New System.Drawing.Point(369, 109)
		Me.EsYpol1.Name = "EsYpol1"
		Me.EsYpol1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol1.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol1.TabIndex = 162
		Me.EsYpol1.Text = "Όχι"
		Me.EsYpol1.UseVisualStyleBackColor = False
		Me.EsEpid2.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid2.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid2, CType(2, Short))
		Me.EsEpid2.Location = New System.Drawing.Point(306, 130)
		Me.EsEpid2.Name = "EsEpid2"
		Me.EsEpid2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid2.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid2.TabIndex = 163
		Me.EsEpid2.Text = "Όχι"
		Me.EsEpid2.UseVisualStyleBackColor = False
		Me.EsYpol2.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol2.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol2, CType(2, Short))
		Me.EsYpol2.Location = New System.Drawing.Point(369, 130)
		Me.EsYpol2.Name = "EsYpol2"
		Me.EsYpol2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol2.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol2.TabIndex = 164
		Me.EsYpol2.Text = "Όχι"
		Me.EsYpol2.UseVisualStyleBackColor = False
		Me.EsEpid5.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid5.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid5, CType(5, Short))
		Me.EsEpid5.Location = New System.Drawing.Point(306, 193)
		Me.EsEpid5.Name = "EsEpid5"
		Me.EsEpid5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid5.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid5.TabIndex = 169
		Me.EsEpid5.Text = "Όχι"
		Me.EsEpid5.UseVisualStyleBackColor = False
		Me.EsYpol6.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol6.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol6, CType(6, Short))
		Me.EsYpol6.Location = New System.Drawing.Point(369, 214)
		Me.EsYpol6.Name = "EsYpol6"
		Me.EsYpol6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol6.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol6.TabIndex = 172
		Me.EsYpol6.Text = "Όχι"
		Me.EsYpol6.UseVisualStyleBackColor = False
		Me.EsEpid6.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid6.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid6, CType(6, Short))
		Me.EsEpid6.Location = New System.Drawing.Point(306, 214)
		Me.EsEpid6.Name = "EsEpid6"
		Me.EsEpid6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid6.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid6.TabIndex = 171
		Me.EsEpid6.Text = "Όχι"
		Me.EsEpid6.UseVisualStyleBackColor = False
		Me.EsYpol7.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol7.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol7, CType(7, Short))
		Me.EsYpol7.Location = New System.Drawing.Point(369, 235)
		Me.EsYpol7.Name = "EsYpol7"
		Me.EsYpol7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol7.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol7.TabIndex = 174
		Me.EsYpol7.Text = "Όχι"
		Me.EsYpol7.UseVisualStyleBackColor = False
		Me.EsEpid7.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid7.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid7, CType(7, Short))
		Me.EsEpid7.Location = New System.Drawing.Point(306, 235)
		Me.EsEpid7.Name = "EsEpid7"
		Me.EsEpid7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid7.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid7.TabIndex = 173
		Me.EsEpid7.Text = "Όχι"
		Me.EsEpid7.UseVisualStyleBackColor = False
		Me.EsYpol8.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol8.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol8, CType(8, Short))
		Me.EsYpol8.Location = New System.Drawing.Point(369, 256)
		Me.EsYpol8.Name = "EsYpol8"
		Me.EsYpol8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol8.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol8.TabIndex = 176
		Me.EsYpol8.Text = "Όχι"
		Me.EsYpol8.UseVisualStyleBackColor = False
		Me.EsEpid8.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid8.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid8, CType(8, Short))
		Me.EsEpid8.Location = New System.Drawing.Point(306, 256)
		Me.EsEpid8.Name = "EsEpid8"
		Me.EsEpid8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid8.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid8.TabIndex = 175
		Me.EsEpid8.Text = "Όχι"
		Me.EsEpid8.UseVisualStyleBackColor = False
		Me.EsYpol9.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol9.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol9, CType(9, Short))
		Me.EsYpol9.Location = New System.Drawing.Point(369, 277)
		Me.EsYpol9.Name = "EsYpol9"
		Me.EsYpol9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol9.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol9.TabIndex = 178
		Me.EsYpol9.Text = "Όχι"
		Me.EsYpol9.UseVisualStyleBackColor = False
		Me.EsEpid9.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid9.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid9, CType(9, Short))
		Me.EsEpid9.Location = New System.Drawing.Point(306, 277)
		Me.EsEpid9.Name = "EsEpid9"
		Me.EsEpid9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid9.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid9.TabIndex = 177
		Me.EsEpid9.Text = "Όχι"
		Me.EsEpid9.UseVisualStyleBackColor = False
		Me.EsYpol10.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol10.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol10, CType(10, Short))
		Me.EsYpol10.Location = New System.Drawing.Point(369, 298)
		Me.EsYpol10.Name = "EsYpol10"
		Me.EsYpol10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol10.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol10.TabIndex = 180
		Me.EsYpol10.Text = "Όχι"
		Me.EsYpol10.UseVisualStyleBackColor = False
		Me.EsEpid10.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid10.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid10, CType(10, Short))
		Me.EsEpid10.Location = New System.Drawing.Point(306, 298)
		Me.EsEpid10.Name = "EsEpid10"
		Me.EsEpid10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid10.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid10.TabIndex = 179
		Me.EsEpid10.Text = "Όχι"
		Me.EsEpid10.UseVisualStyleBackColor = False
		Me.EsYpol11.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol11.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol11, CType(11, Short))
		Me.EsYpol11.Location = New System.Drawing.Point(369, 319)
		Me.EsYpol11.Name = "EsYpol11"
		Me.EsYpol11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol11.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol11.TabIndex = 182
		Me.EsYpol11.Text = "Όχι"
		Me.EsYpol11.UseVisualStyleBackColor = False
		Me.EsEpid11.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid11.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid11, CType(11, Short))
		Me.EsEpid11.Location = New System.Drawing.Point(306, 319)
		Me.EsEpid11.Name = "EsEpid11"
		Me.EsEpid11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid11.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid11.TabIndex = 181
		Me.EsEpid11.Text = "Όχι"
		Me.EsEpid11.UseVisualStyleBackColor = False
		Me.EsYpol12.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol12.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol12, CType(12, Short))
		Me.EsYpol12.Location = New System.Drawing.Point(369, 340)
		Me.EsYpol12.Name = "EsYpol12"
		Me.EsYpol12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol12.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol12.TabIndex = 184
		Me.EsYpol12.Text = "Όχι"
		Me.EsYpol12.UseVisualStyleBackColor = False
		Me.EsEpid12.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid12.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid12, CType(12, Short))
		Me.EsEpid12.Location = New System.Drawing.Point(306, 340)
		Me.EsEpid12.Name = "EsEpid12"
		Me.EsEpid12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid12.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid12.TabIndex = 183
		Me.EsEpid12.Text = "Όχι"
		Me.EsEpid12.UseVisualStyleBackColor = False
		Me.EsYpol13.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol13.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol13, CType(13, Short))
		Me.EsYpol13.Location = New System.Drawing.Point(369, 361)
		Me.EsYpol13.Name = "EsYpol13"
		Me.EsYpol13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol13.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol13.TabIndex = 186
		Me.EsYpol13.Text = "Όχι"
		Me.EsYpol13.UseVisualStyleBackColor = False
		Me.EsEpid13.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid13.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid13, CType(13, Short))
		Me.EsEpid13.Location = New System.Drawing.Point(306, 361)
		Me.EsEpid13.Name = "EsEpid13"
		Me.EsEpid13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid13.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid13.TabIndex = 185
		Me.EsEpid13.Text = "Όχι"
		Me.EsEpid13.UseVisualStyleBackColor = False
		Me.EsYpol14.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol14.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol14, CType(14, Short))
		Me.EsYpol14.Location = New System.Drawing.Point(369, 382)
		Me.EsYpol14.Name = "EsYpol14"
		Me.EsYpol14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol14.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol14.TabIndex = 188
		Me.EsYpol14.Text = "Όχι"
		Me.EsYpol14.UseVisualStyleBackColor = False
		Me.EsEpid14.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid14.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid14, CType(14, Short))
		Me.EsEpid14.Location = New System.Drawing.Point(306, 382)
		Me.EsEpid14.Name = "EsEpid14"
		Me.EsEpid14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid14.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid14.TabIndex = 187
		Me.EsEpid14.Text = "Όχι"
		Me.EsEpid14.UseVisualStyleBackColor = False
		Me.EsYpol15.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol15.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol15, CType(15, Short))
		Me.EsYpol15.Location = New System.Drawing.Point(792, 88)
		Me.EsYpol15.Name = "EsYpol15"
		Me.EsYpol15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol15.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol15.TabIndex = 190
		Me.EsYpol15.Text = "Όχι"
		Me.EsYpol15.UseVisualStyleBackColor = False
		Me.EsEpid15.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid15.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsEpid.SetIndex(EsEpid15, CType(15, Short))
		Me.EsEpid15.Location = New System.Drawing.Point(730, 88)
		Me.EsEpid15.Name = "EsEpid15"
		Me.EsEpid15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsEpid15.Size = New System.Drawing.Size(55, 18)
		Me.EsEpid15.TabIndex = 189
		Me.EsEpid15.Text = "Όχι"
		Me.EsEpid15.UseVisualStyleBackColor = False
		Me.EsYpol16.BackColor = System.Drawing.SystemColors.Control
		Me.EsYpol16.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsYpol16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EsYpol.SetIndex(EsYpol16, CType(16, Short))
		Me.EsYpol16.Location = New System.Drawing.Point(792, 109)
		Me.EsYpol16.Name = "EsYpol16"
		Me.EsYpol16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsYpol16.Size = New System.Drawing.Size(55, 18)
		Me.EsYpol16.TabIndex = 192
		Me.EsYpol16.Text = "Όχι"
		Me.EsYpol16.UseVisualStyleBackColor = False
		Me.EsEpid16.BackColor = System.Drawing.SystemColors.Control
		Me.EsEpid16.Cursor = System.Windows.Forms.Cursors.Default
		Me.EsEpid16.ForeColor = System.Drawing.SystemColors.ControlText
		
	End Sub
#End Region 
End Class
