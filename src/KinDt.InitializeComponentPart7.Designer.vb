Partial Class KinDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.
		'Do not modify it using the code editor.
		Me.Lbl51.Name = "Lbl51"
		Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl51.Size = New System.Drawing.Size(581, 18)
		Me.Lbl51.TabIndex = 512
		Me.Lbl51.Text = "Κρατήσεις(Εργ/μενου/Eργοδότη)     Τ α κ τ ι κ ώ ν     Α σ θ ε ν ε ί α ς "
		Me.Lbl50.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl50, CType(50, Short))
		Me.Lbl50.Location = New System.Drawing.Point(3, 4)
		Me.Lbl50.Name = "Lbl50"
		Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl50.Size = New System.Drawing.Size(190, 18)
		Me.Lbl50.TabIndex = 511
		Me.Lbl50.Text = "Ανάλυση Αποδοχών"
		Me.Lbl49.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl49, CType(49, Short))
		Me.Lbl49.Location = New System.Drawing.Point(3, 340)
		Me.Lbl49.Name = "Lbl49"
		Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl49.Size = New System.Drawing.Size(190, 18)
		Me.Lbl49.TabIndex = 510
		Me.Lbl49.Text = "Επιδ/ση Εργατ.Εισ/ράς:"
		Me.Lbl48.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl48, CType(48, Short))
		Me.Lbl48.Location = New System.Drawing.Point(3, 319)
		Me.Lbl48.Name = "Lbl48"
		Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl48.Size = New System.Drawing.Size(190, 18)
		Me.Lbl48.TabIndex = 509
		Me.Lbl48.Text = "Προσαύξηση:"
		Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl34, CType(34, Short))
		Me.Lbl34.Location = New System.Drawing.Point(3, 298)
		Me.Lbl34.Name = "Lbl34"
		Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl34.Size = New System.Drawing.Size(190, 18)
		Me.Lbl34.TabIndex = 508
		Me.Lbl34.Text = "Αποδοχές Ασθενείας:"
		Me.Lbl47.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl47, CType(47, Short))
		Me.Lbl47.Location = New System.Drawing.Point(3, 46)
		Me.Lbl47.Name = "Lbl47"
		Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl47.Size = New System.Drawing.Size(190, 18)
		Me.Lbl47.TabIndex = 507
		Me.Lbl47.Text = "Υπερεργασία 1,25:"
		Me.Lbl46.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl46, CType(46, Short))
		Me.Lbl46.Location = New System.Drawing.Point(3, 67)
		Me.Lbl46.Name = "Lbl46"
		Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl46.Size = New System.Drawing.Size(190, 18)
		Me.Lbl46.TabIndex = 506
		Me.Lbl46.Text = "Υπερωρία 1,25:"
		Me.Lbl45.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl45, CType(45, Short))
		Me.Lbl45.Location = New System.Drawing.Point(3, 88)
		Me.Lbl45.Name = "Lbl45"
		Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl45.Size = New System.Drawing.Size(190, 18)
		Me.Lbl45.TabIndex = 505
		Me.Lbl45.Text = "Υπερωρία 1,50:"
		Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl44, CType(44, Short))
		Me.Lbl44.Location = New System.Drawing.Point(3, 109)
		Me.Lbl44.Name = "Lbl44"
		Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl44.Size = New System.Drawing.Size(190, 18)
		Me.Lbl44.TabIndex = 504
		Me.Lbl44.Text = "Υπερωρία 1,75:"
		Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl43, CType(43, Short))
		Me.Lbl43.Location = New System.Drawing.Point(3, 130)
		Me.Lbl43.Name = "Lbl43"
		Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl43.Size = New System.Drawing.Size(190, 18)
		Me.Lbl43.TabIndex = 503
		Me.Lbl43.Text = "Υπερωρία 2,00:"
		Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl42, CType(42, Short))
		Me.Lbl42.Location = New System.Drawing.Point(3, 151)
		Me.Lbl42.Name = "Lbl42"
		Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl42.Size = New System.Drawing.Size(190, 18)
		Me.Lbl42.TabIndex = 502
		Me.Lbl42.Text = "Νυχτερινές:"
		Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl41, CType(41, Short))
		Me.Lbl41.Location = New System.Drawing.Point(3, 172)
		Me.Lbl41.Name = "Lbl41"
		Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl41.Size = New System.Drawing.Size(190, 18)
		Me.Lbl41.TabIndex = 501
		Me.Lbl41.Text = "Κυριακές/Αργίες:"
		Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl40, CType(40, Short))
		Me.Lbl40.Location = New System.Drawing.Point(3, 193)
		Me.Lbl40.Name = "Lbl40"
		Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl40.Size = New System.Drawing.Size(190, 18)
		Me.Lbl40.TabIndex = 500
		Me.Lbl40.Text = "Νυχτ.Κυρ/κες-Αργίες:"
		Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl39, CType(39, Short))
		Me.Lbl39.Location = New System.Drawing.Point(3, 214)
		Me.Lbl39.Name = "Lbl39"
		Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl39.Size = New System.Drawing.Size(190, 18)
		Me.Lbl39.TabIndex = 499
		Me.Lbl39.Text = "Υπερωρία:"
		Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl38, CType(38, Short))
		Me.Lbl38.Location = New System.Drawing.Point(3, 235)
		Me.Lbl38.Name = "Lbl38"
		Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl38.Size = New System.Drawing.Size(190, 18)
		Me.Lbl38.TabIndex = 498
		Me.Lbl38.Text = "Υπερωρία Νυχτερινή:"
		Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl37, CType(37, Short))
		Me.Lbl37.Location = New System.Drawing.Point(3, 256)
		Me.Lbl37.Name = "Lbl37"
		Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl37.Size = New System.Drawing.Size(190, 18)
		Me.Lbl37.TabIndex = 497
		Me.Lbl37.Text = "Υπερ.Κυριακές-Αργίες:"
		Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl36, CType(36, Short))
		Me.Lbl36.Location = New System.Drawing.Point(3, 277)
		Me.Lbl36.Name = "Lbl36"
		Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl36.Size = New System.Drawing.Size(190, 18)
		Me.Lbl36.TabIndex = 496
		Me.Lbl36.Text = "Υπερ.Νυχτ.Κυρ.-Αργίες:"
		Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl35, CType(35, Short))
		Me.Lbl35.Location = New System.Drawing.Point(3, 25)
		Me.Lbl35.Name = "Lbl35"
		Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl35.Size = New System.Drawing.Size(190, 18)
		Me.Lbl35.TabIndex = 495
		Me.Lbl35.Text = "Βασικές Αποδοχές:"
		Me.KinTabTabPage3.Controls.Add(Me.Lbl58)
		Me.KinTabTabPage3.Controls.Add(Me.Lbl59)
		Me.KinTabTabPage3.Controls.Add(Me.Lbl64)
		Me.KinTabTabPage3.Controls.Add(Me.Lbl86)
		Me.KinTabTabPage3.Controls.Add(Me.Lbl87)
		Me.KinTabTabPage3.Controls.Add(Me.Lbl90)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbLekt)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt14)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt13)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt12)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt11)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt10)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt9)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt8)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt7)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt6)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt5)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt4)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt3)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt2)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt1)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt0)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt29)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt28)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt27)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt26)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt25)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt24)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt23)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt22)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt21)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt20)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt19)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt18)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt17)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt16)
		Me.KinTabTabPage3.Controls.Add(Me.KsymbEpiLekt15)
		Me.KinTabTabPage3.Controls.Add(Me.Kscode)
		Me.KinTabTabPage3.Controls.Add(Me.Kspin)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo0)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo1)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo2)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo3)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo4)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo5)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo6)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo8)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo10)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo11)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo12)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo13)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo14)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo15)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo16)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo17)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo18)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo19)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo20)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo21)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo22)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo23)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo24)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo25)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo26)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo27)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo28)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo29)
		Me.KinTabTabPage3.Controls.Add(Me.TaktBut)
		Me.KinTabTabPage3.Controls.Add(Me.AsthBut)
		Me.KinTabTabPage3.Controls.Add(Me.Ksmon)
		Me.KinTabTabPage3.Controls.Add(Me.Ksetos)
		Me.KinTabTabPage3.Controls.Add(Me.IactSymb)
		Me.KinTabTabPage3.Controls.Add(Me.IsymbStart)
		Me.KinTabTabPage3.Controls.Add(Me.Cal0)
		Me.KinTabTabPage3.Controls.Add(Me.Imk0)
		Me.KinTabTabPage3.Controls.Add(Me.Find8)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo9)
		Me.KinTabTabPage3.Controls.Add(Me.Ksposo7)
		Me.KinTabTabPage3.Controls.Add(Me.Imk1)
		Me.KinTabTabPage3.Location = New System.Drawing.Point(4, 22)
		Me.KinTabTabPage3.Name = "KinTabTabPage3"
		Me.KinTabTabPage3.Size = New System.Drawing.Size(948, 498)
		Me.KinTabTabPage3.TabIndex = 3
		Me.KinTabTabPage3.Text = "Σύμβαση"
		Me.Lbl58.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl58, CType(58, Short))
		Me.Lbl58.Location = New System.Drawing.Point(3, 4)
		Me.Lbl58.Name = "Lbl58"
		Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl58.Size = New System.Drawing.Size(180, 18)
		Me.Lbl58.TabIndex = 517
		Me.Lbl58.Text = "Σύμβαση/Πίνακας:"
		Me.Lbl59.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl59, CType(59, Short))
		Me.Lbl59.Location = New System.Drawing.Point(3, 46)
		Me.Lbl59.Name = "Lbl59"
		Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl59.Size = New System.Drawing.Size(830, 18)
		Me.Lbl59.TabIndex = 518
		Me.Lbl59.Text = "Επιδόματα Σύμβασης                       Αποδοχές    Επιδόματα Σύμβασης                       Αποδοχές"
		Me.Lbl64.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl64, CType(64, Short))
		Me.Lbl64.Location = New System.Drawing.Point(3, 25)
		Me.Lbl64.Name = "Lbl64"
		Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl64.Size = New System.Drawing.Size(180, 18)
		Me.Lbl64.TabIndex = 521
		Me.Lbl64.Text = "Έτος/Μήνας σύμβασης:"
		Me.Lbl86.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl86.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl86.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl86, CType(86, Short))
		Me.Lbl86.Location = New System.Drawing.Point(3, 386)
		Me.Lbl86.Name = "Lbl86"
		Me.Lbl86.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl86.Size = New System.Drawing.Size(215, 18)
		Me.Lbl86.TabIndex = 525
		Me.Lbl86.Text = "Ενεργή Σύμβαση:"
		Me.Lbl87.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl87.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl87.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl87, CType(87, Short))
		Me.Lbl87.Location = New System.Drawing.Point(3, 409)
		Me.Lbl87.Name = "Lbl87"
		Me.Lbl87.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl87.Size = New System.Drawing.Size(215, 18)
		Me.Lbl87.TabIndex = 526
		Me.Lbl87.Text = "Ημ/νία Έναρξης Ισχύος:"
		Me.Lbl90.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl90.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl90.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl90, CType(90, Short))
		Me.Lbl90.Location = New System.Drawing.Point(3, 430)
		Me.Lbl90.Name = "Lbl90"
		Me.Lbl90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl90.Size = New System.Drawing.Size(215, 18)
		Me.Lbl90.TabIndex = 528
		Me.Lbl90.Text = "Mισθ/κο Kλιμάκιο (Τα/Αν):"
		Me.KsymbLekt.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbLekt.Location = New System.Drawing.Point(279, 4)
		Me.KsymbLekt.Name = "KsymbLekt"
		Me.KsymbLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbLekt.Size = New System.Drawing.Size(621, 18)
		Me.KsymbLekt.TabIndex = 596
		Me.KsymbEpiLekt14.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt14.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt14, CType(14, Short))
		Me.KsymbEpiLekt14.Location = New System.Drawing.Point(3, 361)
		Me.KsymbEpiLekt14.Name = "KsymbEpiLekt14"
		Me.KsymbEpiLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt14.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt14.TabIndex = 597
		Me.KsymbEpiLekt13.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt13.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt13, CType(13, Short))
		Me.KsymbEpiLekt13.Location = New System.Drawing.Point(3, 340)
		Me.KsymbEpiLekt13.Name = "KsymbEpiLekt13"
		Me.KsymbEpiLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt13.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt13.TabIndex = 598
		Me.KsymbEpiLekt12.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt12.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt12, CType(12, Short))
		Me.KsymbEpiLekt12.Location = New System.Drawing.Point(3, 319)
		Me.KsymbEpiLekt12.Name = "KsymbEpiLekt12"
		Me.KsymbEpiLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt12.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt12.TabIndex = 599
		Me.KsymbEpiLekt11.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt11.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt11, CType(11, Short))
		Me.KsymbEpiLekt11.Location = New System.Drawing.Point(3, 298)
		Me.KsymbEpiLekt11.Name = "KsymbEpiLekt11"
		Me.KsymbEpiLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt11.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt11.TabIndex = 600
		Me.KsymbEpiLekt10.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt10.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt10, CType(10, Short))
		Me.KsymbEpiLekt10.Location = New System.Drawing.Point(3, 277)
		Me.KsymbEpiLekt10.Name = "KsymbEpiLekt10"
		Me.KsymbEpiLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt10.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt10.TabIndex = 601
		Me.KsymbEpiLekt9.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt9.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt9, CType(9, Short))
		Me.KsymbEpiLekt9.Location = New System.Drawing.Point(3, 256)
		Me.KsymbEpiLekt9.Name = "KsymbEpiLekt9"
		Me.KsymbEpiLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt9.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt9.TabIndex = 602
		Me.KsymbEpiLekt8.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt8.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt8, CType(8, Short))
		Me.KsymbEpiLekt8.Location = New System.Drawing.Point(3, 235)
		Me.KsymbEpiLekt8.Name = "KsymbEpiLekt8"
		Me.KsymbEpiLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt8.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt8.TabIndex = 603
		Me.KsymbEpiLekt7.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt7.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt7, CType(7, Short))
		Me.KsymbEpiLekt7.Location = New System.Drawing.Point(3, 214)
		Me.KsymbEpiLekt7.Name = "KsymbEpiLekt7"
		Me.KsymbEpiLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt7.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt7.TabIndex = 604
		Me.KsymbEpiLekt6.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt6.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt6, CType(6, Short))
		Me.KsymbEpiLekt6.Location = New System.Drawing.Point(3, 193)
		Me.KsymbEpiLekt6.Name = "KsymbEpiLekt6"
		Me.KsymbEpiLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt6.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt6.TabIndex = 605
		Me.KsymbEpiLekt5.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt5, CType(5, Short))
		Me.KsymbEpiLekt5.Location = New System.Drawing.Point(3, 172)
		Me.KsymbEpiLekt5.Name = "KsymbEpiLekt5"
		Me.KsymbEpiLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt5.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt5.TabIndex = 606
		Me.KsymbEpiLekt4.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt4, CType(4, Short))
		Me.KsymbEpiLekt4.Location = New System.Drawing.Point(3, 151)
		Me.KsymbEpiLekt4.Name = "KsymbEpiLekt4"
		Me.KsymbEpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt4.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt4.TabIndex = 607
		Me.KsymbEpiLekt3.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt3, CType(3, Short))
		Me.KsymbEpiLekt3.Location = New System.Drawing.Point(3, 130)
		Me.KsymbEpiLekt3.Name = "KsymbEpiLekt3"
		Me.KsymbEpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt3.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt3.TabIndex = 608
		Me.KsymbEpiLekt2.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt2, CType(2, Short))
		Me.KsymbEpiLekt2.Location = New System.Drawing.Point(3, 109)
		Me.KsymbEpiLekt2.Name = "KsymbEpiLekt2"
		Me.KsymbEpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt2.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt2.TabIndex = 609
		Me.KsymbEpiLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt1, CType(1, Short))
		Me.KsymbEpiLekt1.Location = New System.Drawing.Point(3, 88)
		Me.KsymbEpiLekt1.Name = "KsymbEpiLekt1"
		Me.KsymbEpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt1.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt1.TabIndex = 610
		Me.KsymbEpiLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt0, CType(0, Short))
		Me.KsymbEpiLekt0.Location = New System.Drawing.Point(3, 67)
		Me.KsymbEpiLekt0.Name = "KsymbEpiLekt0"
		Me.KsymbEpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt0.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt0.TabIndex = 611
		Me.KsymbEpiLekt29.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt29.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt29, CType(29, Short))
		Me.KsymbEpiLekt29.Location = New System.Drawing.Point(426, 361)
		Me.KsymbEpiLekt29.Name = "KsymbEpiLekt29"
		Me.KsymbEpiLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt29.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt29.TabIndex = 612
		Me.KsymbEpiLekt28.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt28.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt28, CType(28, Short))
		Me.KsymbEpiLekt28.Location = New System.Drawing.Point(426, 340)
		Me.KsymbEpiLekt28.Name = "KsymbEpiLekt28"
		Me.KsymbEpiLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt28.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt28.TabIndex = 613
		Me.KsymbEpiLekt27.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt27.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt27, CType(27, Short))
		Me.KsymbEpiLekt27.Location = New System.Drawing.Point(426, 319)
		Me.KsymbEpiLekt27.Name = "KsymbEpiLekt27"
		Me.KsymbEpiLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt27.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt27.TabIndex = 614
		Me.KsymbEpiLekt26.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt26.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt26, CType(26, Short))
		Me.KsymbEpiLekt26.Location = New System.Drawing.Point(426, 298)
		Me.KsymbEpiLekt26.Name = "KsymbEpiLekt26"
		Me.KsymbEpiLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt26.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt26.TabIndex = 615
		Me.KsymbEpiLekt25.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt25.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt25, CType(25, Short))
		Me.KsymbEpiLekt25.Location = New System.Drawing.Point(426, 277)
		Me.KsymbEpiLekt25.Name = "KsymbEpiLekt25"
		Me.KsymbEpiLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt25.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt25.TabIndex = 616
		Me.KsymbEpiLekt24.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt24.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt24, CType(24, Short))
		Me.KsymbEpiLekt24.Location = New System.Drawing.Point(426, 256)
		Me.KsymbEpiLekt24.Name = "KsymbEpiLekt24"
		Me.KsymbEpiLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt24.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt24.TabIndex = 617
		Me.KsymbEpiLekt23.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt23.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt23, CType(23, Short))
		Me.KsymbEpiLekt23.Location = New System.Drawing.Point(426, 235)
		Me.KsymbEpiLekt23.Name = "KsymbEpiLekt23"
		Me.KsymbEpiLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt23.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt23.TabIndex = 618
		Me.KsymbEpiLekt22.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt22.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt22, CType(22, Short))
		Me.KsymbEpiLekt22.Location = New System.Drawing.Point(426, 214)
		Me.KsymbEpiLekt22.Name = "KsymbEpiLekt22"
		Me.KsymbEpiLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt22.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt22.TabIndex = 619
		Me.KsymbEpiLekt21.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt21.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt21, CType(21, Short))
		Me.KsymbEpiLekt21.Location = New System.Drawing.Point(426, 193)
		Me.KsymbEpiLekt21.Name = "KsymbEpiLekt21"
		Me.KsymbEpiLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt21.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt21.TabIndex = 620
		Me.KsymbEpiLekt20.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt20.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt20, CType(20, Short))
		Me.KsymbEpiLekt20.Location = New System.Drawing.Point(426, 172)
		Me.KsymbEpiLekt20.Name = "KsymbEpiLekt20"
		Me.KsymbEpiLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt20.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt20.TabIndex = 621
		Me.KsymbEpiLekt19.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt19.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt19, CType(19, Short))
		Me.KsymbEpiLekt19.Location = New System.Drawing.Point(426, 151)
		Me.KsymbEpiLekt19.Name = "KsymbEpiLekt19"
		Me.KsymbEpiLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt19.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt19.TabIndex = 622
		Me.KsymbEpiLekt18.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt18.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt18, CType(18, Short))
		Me.KsymbEpiLekt18.Location = New System.Drawing.Point(426, 130)
		Me.KsymbEpiLekt18.Name = "KsymbEpiLekt18"
		Me.KsymbEpiLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt18.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt18.TabIndex = 623
		Me.KsymbEpiLekt17.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt17.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt17, CType(17, Short))
		Me.KsymbEpiLekt17.Location = New System.Drawing.Point(426, 109)
		Me.KsymbEpiLekt17.Name = "KsymbEpiLekt17"
		Me.KsymbEpiLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt17.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt17.TabIndex = 624
		Me.KsymbEpiLekt16.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt16.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt16, CType(16, Short))
		Me.KsymbEpiLekt16.Location = New System.Drawing.Point(426, 88)
		Me.KsymbEpiLekt16.Name = "KsymbEpiLekt16"
		Me.KsymbEpiLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt16.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt16.TabIndex = 625
		Me.KsymbEpiLekt15.BackColor = System.Drawing.SystemColors.Window
		Me.KsymbEpiLekt15.Cursor = System.Windows.Forms.Cursors.Default
		Me.KsymbEpiLekt15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KsymbEpiLekt.SetIndex(KsymbEpiLekt15, CType(15, Short))
		Me.KsymbEpiLekt15.Location = New System.Drawing.Point(426, 67)
		Me.KsymbEpiLekt15.Name = "KsymbEpiLekt15"
		Me.KsymbEpiLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KsymbEpiLekt15.Size = New System.Drawing.Size(296, 18)
		Me.KsymbEpiLekt15.TabIndex = 626
		Me.Kscode.AcceptsReturn = True
		Me.Kscode.BackColor = System.Drawing.SystemColors.Window
		Me.Kscode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Kscode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Kscode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Kscode.Location = New System.Drawing.Point(207, 4)
		Me.Kscode.MaxLength = 4
		Me.Kscode.Name = "Kscode"
		Me.Kscode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kscode.Size = New System.Drawing.Size(40, 15)
		Me.Kscode.TabIndex = 236
		Me.Kspin.AcceptsReturn = True
		Me.Kspin.BackColor = System.Drawing.SystemColors.Window
		Me.Kspin.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Kspin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Kspin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Kspin.Location = New System.Drawing.Point(253, 4)
		Me.Kspin.MaxLength = 2
		Me.Kspin.Name = "Kspin"
		Me.Kspin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Kspin.Size = New System.Drawing.Size(20, 15)
		Me.Kspin.TabIndex = 237
		Me.Ksposo0.AcceptsReturn = True
		Me.Ksposo0.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo0, CType(0, Short))
		Me.Ksposo0.Location = New System.Drawing.Point(315, 67)
		Me.Ksposo0.MaxLength = 10
		Me.Ksposo0.Name = "Ksposo0"
		Me.Ksposo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo0.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo0.TabIndex = 240
		Me.Ksposo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo1.AcceptsReturn = True
		Me.Ksposo1.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo1, CType(1, Short))
		Me.Ksposo1.Location = New System.Drawing.Point(315, 88)
		Me.Ksposo1.MaxLength = 10
		Me.Ksposo1.Name = "Ksposo1"
		Me.Ksposo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo1.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo1.TabIndex = 241
		Me.Ksposo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo2.AcceptsReturn = True
		Me.Ksposo2.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo2, CType(2, Short))
		Me.Ksposo2.Location = New System.Drawing.Point(315, 109)
		Me.Ksposo2.MaxLength = 10
		Me.Ksposo2.Name = "Ksposo2"
		Me.Ksposo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo2.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo2.TabIndex = 242
		Me.Ksposo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo3.AcceptsReturn = True
		Me.Ksposo3.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo3, CType(3, Short))
		Me.Ksposo3.Location = New System.Drawing.Point(315, 130)
		Me.Ksposo3.MaxLength = 10
		Me.Ksposo3.Name = "Ksposo3"
		Me.Ksposo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo3.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo3.TabIndex = 243
		Me.Ksposo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo4.AcceptsReturn = True
		Me.Ksposo4.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo4, CType(4, Short))
		Me.Ksposo4.Location = New System.Drawing.Point(315, 151)
		Me.Ksposo4.MaxLength = 10
		Me.Ksposo4.Name = "Ksposo4"
		Me.Ksposo4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo4.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo4.TabIndex = 244
		Me.Ksposo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo5.AcceptsReturn = True
		Me.Ksposo5.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo5, CType(5, Short))
		Me.Ksposo5.Location = New System.Drawing.Point(315, 172)
		Me.Ksposo5.MaxLength = 10
		Me.Ksposo5.Name = "Ksposo5"
		Me.Ksposo5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo5.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo5.TabIndex = 245
		Me.Ksposo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo6.AcceptsReturn = True
		Me.Ksposo6.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo6, CType(6, Short))
		Me.Ksposo6.Location = New System.Drawing.Point(315, 193)
		Me.Ksposo6.MaxLength = 10
		Me.Ksposo6.Name = "Ksposo6"
		Me.Ksposo6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo6.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo6.TabIndex = 246
		Me.Ksposo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo8.AcceptsReturn = True
		Me.Ksposo8.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo8, CType(8, Short))
		Me.Ksposo8.Location = New System.Drawing.Point(315, 235)
		Me.Ksposo8.MaxLength = 10
		Me.Ksposo8.Name = "Ksposo8"
		Me.Ksposo8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo8.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo8.TabIndex = 248
		Me.Ksposo8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo10.AcceptsReturn = True
		Me.Ksposo10.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo10, CType(10, Short))
		Me.Ksposo10.Location = New System.Drawing.Point(315, 277)
		Me.Ksposo10.MaxLength = 10
		Me.Ksposo10.Name = "Ksposo10"
		Me.Ksposo10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo10.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo10.TabIndex = 250
		Me.Ksposo10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo11.AcceptsReturn = True
		Me.Ksposo11.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo11, CType(11, Short))
		Me.Ksposo11.Location = New System.Drawing.Point(315, 298)
		Me.Ksposo11.MaxLength = 10
		Me.Ksposo11.Name = "Ksposo11"
		Me.Ksposo11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo11.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo11.TabIndex = 251
		Me.Ksposo11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo12.AcceptsReturn = True
		Me.Ksposo12.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo12, CType(12, Short))
		Me.Ksposo12.Location = New System.Drawing.Point(315, 319)
		Me.Ksposo12.MaxLength = 10
		Me.Ksposo12.Name = "Ksposo12"
		Me.Ksposo12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo12.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo12.TabIndex = 252
		Me.Ksposo12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo13.AcceptsReturn = True
		Me.Ksposo13.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo13, CType(13, Short))
		Me.Ksposo13.Location = New System.Drawing.Point(315, 340)
		Me.Ksposo13.MaxLength = 10
		Me.Ksposo13.Name = "Ksposo13"
		Me.Ksposo13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo13.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo13.TabIndex = 253
		Me.Ksposo13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo14.AcceptsReturn = True
		Me.Ksposo14.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo14, CType(14, Short))
		Me.Ksposo14.Location = New System.Drawing.Point(315, 361)
		Me.Ksposo14.MaxLength = 10
		Me.Ksposo14.Name = "Ksposo14"
		Me.Ksposo14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo14.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo14.TabIndex = 254
		Me.Ksposo14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo15.AcceptsReturn = True
		Me.Ksposo15.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo15, CType(15, Short))
		Me.Ksposo15.Location = New System.Drawing.Point(734, 67)
		Me.Ksposo15.MaxLength = 10
		Me.Ksposo15.Name = "Ksposo15"
		Me.Ksposo15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo15.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo15.TabIndex = 255
		Me.Ksposo15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo16.AcceptsReturn = True
		Me.Ksposo16.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo16, CType(16, Short))
		Me.Ksposo16.Location = New System.Drawing.Point(734, 88)
		Me.Ksposo16.MaxLength = 10
		Me.Ksposo16.Name = "Ksposo16"
		Me.Ksposo16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo16.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo16.TabIndex = 256
		Me.Ksposo16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo17.AcceptsReturn = True
		Me.Ksposo17.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo17, CType(17, Short))
		Me.Ksposo17.Location = New System.Drawing.Point(734, 109)
		Me.Ksposo17.MaxLength = 10
		Me.Ksposo17.Name = "Ksposo17"
		Me.Ksposo17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo17.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo17.TabIndex = 257
		Me.Ksposo17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo18.AcceptsReturn = True
		Me.Ksposo18.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo18, CType(18, Short))
		Me.Ksposo18.Location = New System.Drawing.Point(734, 130)
		Me.Ksposo18.MaxLength = 10
		Me.Ksposo18.Name = "Ksposo18"
		Me.Ksposo18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo18.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo18.TabIndex = 258
		Me.Ksposo18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo19.AcceptsReturn = True
		Me.Ksposo19.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo19, CType(19, Short))
		Me.Ksposo19.Location = New System.Drawing.Point(734, 151)
		Me.Ksposo19.MaxLength = 10
		Me.Ksposo19.Name = "Ksposo19"
		Me.Ksposo19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo19.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo19.TabIndex = 259
		Me.Ksposo19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo20.AcceptsReturn = True
		Me.Ksposo20.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo20, CType(20, Short))
		Me.Ksposo20.Location = New System.Drawing.Point(734, 172)
		Me.Ksposo20.MaxLength = 10
		Me.Ksposo20.Name = "Ksposo20"
		Me.Ksposo20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo20.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo20.TabIndex = 260
		Me.Ksposo20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo21.AcceptsReturn = True
		Me.Ksposo21.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo21, CType(21, Short))
		Me.Ksposo21.Location = New System.Drawing.Point(734, 193)
		Me.Ksposo21.MaxLength = 10
		Me.Ksposo21.Name = "Ksposo21"
		Me.Ksposo21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo21.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo21.TabIndex = 261
		Me.Ksposo21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo22.AcceptsReturn = True
		Me.Ksposo22.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo22, CType(22, Short))
		Me.Ksposo22.Location = New System.Drawing.Point(734, 214)
		Me.Ksposo22.MaxLength = 10
		Me.Ksposo22.Name = "Ksposo22"
		Me.Ksposo22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo22.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo22.TabIndex = 262
		Me.Ksposo22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo23.AcceptsReturn = True
		Me.Ksposo23.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo23, CType(23, Short))
		Me.Ksposo23.Location = New System.Drawing.Point(734, 235)
		Me.Ksposo23.MaxLength = 10
		Me.Ksposo23.Name = "Ksposo23"
		Me.Ksposo23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo23.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo23.TabIndex = 263
		Me.Ksposo23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo24.AcceptsReturn = True
		Me.Ksposo24.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo24, CType(24, Short))
		Me.Ksposo24.Location = New System.Drawing.Point(734, 256)
		Me.Ksposo24.MaxLength = 10
		Me.Ksposo24.Name = "Ksposo24"
		Me.Ksposo24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo24.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo24.TabIndex = 264
		Me.Ksposo24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo25.AcceptsReturn = True
		Me.Ksposo25.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo25.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo25, CType(25, Short))
		Me.Ksposo25.Location = New System.Drawing.Point(734, 277)
		Me.Ksposo25.MaxLength = 10
		Me.Ksposo25.Name = "Ksposo25"
		Me.Ksposo25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo25.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo25.TabIndex = 265
		Me.Ksposo25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo26.AcceptsReturn = True
		Me.Ksposo26.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo26, CType(26, Short))
		Me.Ksposo26.Location = New System.Drawing.Point(734, 298)
		Me.Ksposo26.MaxLength = 10
		Me.Ksposo26.Name = "Ksposo26"
		Me.Ksposo26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo26.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo26.TabIndex = 266
		Me.Ksposo26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo27.AcceptsReturn = True
		Me.Ksposo27.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo27.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo27, CType(27, Short))
		Me.Ksposo27.Location = New System.Drawing.Point(734, 319)
		Me.Ksposo27.MaxLength = 10
		Me.Ksposo27.Name = "Ksposo27"
		Me.Ksposo27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ksposo27.Size = New System.Drawing.Size(99, 15)
		Me.Ksposo27.TabIndex = 267
		Me.Ksposo27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Ksposo28.AcceptsReturn = True
		Me.Ksposo28.BackColor = System.Drawing.SystemColors.Window
		Me.Ksposo28.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ksposo28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ksposo28.Enabled = False
		Me.Ksposo28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ksposo.SetIndex(Ksposo28, CType(28, Short))

	End Sub
#End Region
End Class
