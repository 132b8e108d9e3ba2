Partial Class ErgDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>  _
	Private Sub InitializeComponentPart5()
		Dim resources As System.ComponentModel.ComponentResourceManager
		resources = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
		Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl36, CType(36, Short))
		Me.Lbl36.Location = New System.Drawing.Point(324, 384)
		Me.Lbl36.Name = "Lbl36"
		Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl36.Size = New System.Drawing.Size(114, 18)
		Me.Lbl36.TabIndex = 513
		Me.Lbl36.Text = "Συντ/της ΦΜΥ:"
		Me.Lbl120.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl120.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl120.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl120, CType(120, Short))
		Me.Lbl120.Location = New System.Drawing.Point(4, 362)
		Me.Lbl120.Name = "Lbl120"
		Me.Lbl120.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl120.Size = New System.Drawing.Size(246, 18)
		Me.Lbl120.TabIndex = 505
		Me.Lbl120.Text = "Ωρομίσθιος Καθηγητής:"
		Me.Lbl106.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl106.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl106.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl106, CType(106, Short))
		Me.Lbl106.Location = New System.Drawing.Point(4, 341)
		Me.Lbl106.Name = "Lbl106"
		Me.Lbl106.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl106.Size = New System.Drawing.Size(246, 18)
		Me.Lbl106.TabIndex = 479
		Me.Lbl106.Text = "Μείωση Εισφορών Εγκυμοσύνης:"
		Me.Lbl104.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl104.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl104.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl104, CType(104, Short))
		Me.Lbl104.Location = New System.Drawing.Point(4, 320)
		Me.Lbl104.Name = "Lbl104"
		Me.Lbl104.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl104.Size = New System.Drawing.Size(246, 18)
		Me.Lbl104.TabIndex = 473
		Me.Lbl104.Text = "Αποζημίωση απόλυσης εργατών:"
		Me.Eklash.BackColor = System.Drawing.SystemColors.Window
		Me.Eklash.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eklash.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Eklash.Location = New System.Drawing.Point(338, 276)
		Me.Eklash.Name = "Eklash"
		Me.Eklash.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eklash.Size = New System.Drawing.Size(55, 18)
		Me.Eklash.TabIndex = 464
		Me.Eklash.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.EkadEidLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.EkadEidLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EkadEidLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EkadEidLekt0.Location = New System.Drawing.Point(151, 409)
		Me.EkadEidLekt0.Name = "EkadEidLekt0"
		Me.EkadEidLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EkadEidLekt0.Size = New System.Drawing.Size(693, 18)
		Me.EkadEidLekt0.TabIndex = 431
		Me.EepidLekt4.BackColor = System.Drawing.SystemColors.Window
		Me.EepidLekt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepidLekt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepidLekt.SetIndex(EepidLekt4, CType(4, Short))
		Me.EepidLekt4.Location = New System.Drawing.Point(68, 256)
		Me.EepidLekt4.Name = "EepidLekt4"
		Me.EepidLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidLekt4.Size = New System.Drawing.Size(197, 18)
		Me.EepidLekt4.TabIndex = 430
		Me.EepidLekt3.BackColor = System.Drawing.SystemColors.Window
		Me.EepidLekt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepidLekt3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepidLekt.SetIndex(EepidLekt3, CType(3, Short))
		Me.EepidLekt3.Location = New System.Drawing.Point(68, 235)
		Me.EepidLekt3.Name = "EepidLekt3"
		Me.EepidLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidLekt3.Size = New System.Drawing.Size(197, 18)
		Me.EepidLekt3.TabIndex = 429
		Me.EepidLekt2.BackColor = System.Drawing.SystemColors.Window
		Me.EepidLekt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepidLekt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepidLekt.SetIndex(EepidLekt2, CType(2, Short))
		Me.EepidLekt2.Location = New System.Drawing.Point(68, 214)
		Me.EepidLekt2.Name = "EepidLekt2"
		Me.EepidLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidLekt2.Size = New System.Drawing.Size(197, 18)
		Me.EepidLekt2.TabIndex = 428
		Me.EepidLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.EepidLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepidLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepidLekt.SetIndex(EepidLekt1, CType(1, Short))
		Me.EepidLekt1.Location = New System.Drawing.Point(68, 193)
		Me.EepidLekt1.Name = "EepidLekt1"
		Me.EepidLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidLekt1.Size = New System.Drawing.Size(197, 18)
		Me.EepidLekt1.TabIndex = 427
		Me.EepidLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.EepidLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepidLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepidLekt.SetIndex(EepidLekt0, CType(0, Short))
		Me.EepidLekt0.Location = New System.Drawing.Point(68, 172)
		Me.EepidLekt0.Name = "EepidLekt0"
		Me.EepidLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidLekt0.Size = New System.Drawing.Size(197, 18)
		Me.EepidLekt0.TabIndex = 426
		Me.EtamLekt5.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt5, CType(5, Short))
		Me.EtamLekt5.Location = New System.Drawing.Point(67, 130)
		Me.EtamLekt5.Name = "EtamLekt5"
		Me.EtamLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt5.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt5.TabIndex = 425
		Me.EtamLekt4.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt4, CType(4, Short))
		Me.EtamLekt4.Location = New System.Drawing.Point(67, 109)
		Me.EtamLekt4.Name = "EtamLekt4"
		Me.EtamLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt4.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt4.TabIndex = 424
		Me.EtamLekt3.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt3, CType(3, Short))
		Me.EtamLekt3.Location = New System.Drawing.Point(67, 88)
		Me.EtamLekt3.Name = "EtamLekt3"
		Me.EtamLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt3.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt3.TabIndex = 423
		Me.EtamLekt2.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt2, CType(2, Short))
		Me.EtamLekt2.Location = New System.Drawing.Point(67, 67)
		Me.EtamLekt2.Name = "EtamLekt2"
		Me.EtamLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt2.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt2.TabIndex = 422
		Me.EtamLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt1, CType(1, Short))
		Me.EtamLekt1.Location = New System.Drawing.Point(67, 46)
		Me.EtamLekt1.Name = "EtamLekt1"
		Me.EtamLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt1.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt1.TabIndex = 421
		Me.EtamLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.EtamLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EtamLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EtamLekt.SetIndex(EtamLekt0, CType(0, Short))
		Me.EtamLekt0.Location = New System.Drawing.Point(67, 25)
		Me.EtamLekt0.Name = "EtamLekt0"
		Me.EtamLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EtamLekt0.Size = New System.Drawing.Size(290, 18)
		Me.EtamLekt0.TabIndex = 420
		Me.Lbl97.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl97.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl97.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl97, CType(97, Short))
		Me.Lbl97.Location = New System.Drawing.Point(500, 384)
		Me.Lbl97.Name = "Lbl97"
		Me.Lbl97.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl97.Size = New System.Drawing.Size(251, 18)
		Me.Lbl97.TabIndex = 405
		Me.Lbl97.Text = "Τεκμαρτή Υπερωρία:"
		Me.Lbl65.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl65, CType(65, Short))
		Me.Lbl65.Location = New System.Drawing.Point(500, 363)
		Me.Lbl65.Name = "Lbl65"
		Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl65.Size = New System.Drawing.Size(251, 18)
		Me.Lbl65.TabIndex = 376
		Me.Lbl65.Text = "Απόλυτη Προϋπηρεσία:"
		Me.Lbl64.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl64, CType(64, Short))
		Me.Lbl64.Location = New System.Drawing.Point(500, 340)
		Me.Lbl64.Name = "Lbl64"
		Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl64.Size = New System.Drawing.Size(251, 18)
		Me.Lbl64.TabIndex = 375
		Me.Lbl64.Text = "Γενική Προϋπηρεσία:"
		Me.Lbl63.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl63.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl63, CType(63, Short))
		Me.Lbl63.Location = New System.Drawing.Point(151, 277)
		Me.Lbl63.Name = "Lbl63"
		Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl63.Size = New System.Drawing.Size(132, 18)
		Me.Lbl63.TabIndex = 374
		Me.Lbl63.Text = "Ασφ/τική Κλάση:"
		Me.Lbl62.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl62.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl62, CType(62, Short))
		Me.Lbl62.Location = New System.Drawing.Point(151, 297)
		Me.Lbl62.Name = "Lbl62"
		Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl62.Size = New System.Drawing.Size(123, 18)
		Me.Lbl62.TabIndex = 373
		Me.Lbl62.Text = "A.M.K.A.:   *"
		Me.Lbl61.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl61, CType(61, Short))
		Me.Lbl61.Location = New System.Drawing.Point(4, 298)
		Me.Lbl61.Name = "Lbl61"
		Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl61.Size = New System.Drawing.Size(108, 18)
		Me.Lbl61.TabIndex = 372
		Me.Lbl61.Text = "Ειδ.Ασφ/ση:"
		Me.Lbl60.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl60.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl60, CType(60, Short))
		Me.Lbl60.Location = New System.Drawing.Point(4, 277)
		Me.Lbl60.Name = "Lbl60"
		Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl60.Size = New System.Drawing.Size(97, 18)
		Me.Lbl60.TabIndex = 371
		Me.Lbl60.Text = "Ασφ.Ημέρες:"
		Me.Lbl58.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl58, CType(58, Short))
		Me.Lbl58.Location = New System.Drawing.Point(4, 151)
		Me.Lbl58.Name = "Lbl58"
		Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl58.Size = New System.Drawing.Size(369, 18)
		Me.Lbl58.TabIndex = 365
		Me.Lbl58.Text = "   Επιδόματα                             Ποσό"
		Me.Lbl57.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl57, CType(57, Short))
		Me.Lbl57.Location = New System.Drawing.Point(500, 315)
		Me.Lbl57.Name = "Lbl57"
		Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl57.Size = New System.Drawing.Size(251, 18)
		Me.Lbl57.TabIndex = 363
		Me.Lbl57.Text = "Ώρες εργασίας/ημέρα:"
		Me.Lbl56.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl56.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl56, CType(56, Short))
		Me.Lbl56.Location = New System.Drawing.Point(500, 291)
		Me.Lbl56.Name = "Lbl56"
		Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl56.Size = New System.Drawing.Size(251, 18)
		Me.Lbl56.TabIndex = 362
		Me.Lbl56.Text = "Ημέρες εργασίας/εβδομάδα:"
		Me.Lbl55.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl55, CType(55, Short))
		Me.Lbl55.Location = New System.Drawing.Point(500, 267)
		Me.Lbl55.Name = "Lbl55"
		Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl55.Size = New System.Drawing.Size(251, 18)
		Me.Lbl55.TabIndex = 361
		Me.Lbl55.Text = "Όλες οι ημέρες:"
		Me.Lbl54.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl54, CType(54, Short))
		Me.Lbl54.Location = New System.Drawing.Point(500, 243)
		Me.Lbl54.Name = "Lbl54"
		Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl54.Size = New System.Drawing.Size(251, 18)
		Me.Lbl54.TabIndex = 360
		Me.Lbl54.Text = "Πλήρες Ωράριο:"
		Me.Lbl53.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl53, CType(53, Short))
		Me.Lbl53.Location = New System.Drawing.Point(500, 219)
		Me.Lbl53.Name = "Lbl53"
		Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl53.Size = New System.Drawing.Size(251, 18)
		Me.Lbl53.TabIndex = 359
		Me.Lbl53.Text = "Εκκαθάριση φόρου:"
		Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl40, CType(40, Short))
		Me.Lbl40.Location = New System.Drawing.Point(4, 4)
		Me.Lbl40.Name = "Lbl40"
		Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl40.Size = New System.Drawing.Size(491, 18)
		Me.Lbl40.TabIndex = 318
		Me.Lbl40.Text = "*  Ταμεία (Σελίδα 1/2)                       Αριθμ.Μητρώου"
		Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl41, CType(41, Short))
		Me.Lbl41.Location = New System.Drawing.Point(4, 387)
		Me.Lbl41.Name = "Lbl41"
		Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl41.Size = New System.Drawing.Size(248, 18)
		Me.Lbl41.TabIndex = 317
		Me.Lbl41.Text = "* Κ.Α.Δ.  Ειδικότητα   ΕΔΟΕΑΠ:"
		Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl44, CType(44, Short))
		Me.Lbl44.Location = New System.Drawing.Point(500, 3)
		Me.Lbl44.Name = "Lbl44"
		Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl44.Size = New System.Drawing.Size(251, 18)
		Me.Lbl44.TabIndex = 316
		Me.Lbl44.Text = "Εργασιακή Κατάσταση:"
		Me.Lbl45.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl45, CType(45, Short))
		Me.Lbl45.Location = New System.Drawing.Point(500, 27)
		Me.Lbl45.Name = "Lbl45"
		Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl45.Size = New System.Drawing.Size(251, 18)
		Me.Lbl45.TabIndex = 315
		Me.Lbl45.Text = "Αυτομ.Υπολ.Νυχτ./Κυρ./Ν.Κ.Αργ: :"
		Me.Lbl46.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl46, CType(46, Short))
		Me.Lbl46.Location = New System.Drawing.Point(500, 51)
		Me.Lbl46.Name = "Lbl46"
		Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl46.Size = New System.Drawing.Size(251, 18)
		Me.Lbl46.TabIndex = 314
		Me.Lbl46.Text = "Παλαιός Ασφαλισμένος:"
		Me.Lbl47.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl47, CType(47, Short))
		Me.Lbl47.Location = New System.Drawing.Point(500, 75)
		Me.Lbl47.Name = "Lbl47"
		Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl47.Size = New System.Drawing.Size(251, 18)
		Me.Lbl47.TabIndex = 313
		Me.Lbl47.Text = "Εισφορές στα Τεκμαρτά:"
		Me.Lbl48.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl48, CType(48, Short))
		Me.Lbl48.Location = New System.Drawing.Point(500, 99)
		Me.Lbl48.Name = "Lbl48"
		Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl48.Size = New System.Drawing.Size(251, 18)
		Me.Lbl48.TabIndex = 312
		Me.Lbl48.Text = "Αμοιβή στα Τεκμαρτά:"
		Me.Lbl49.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl49.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl49, CType(49, Short))
		Me.Lbl49.Location = New System.Drawing.Point(500, 123)
		Me.Lbl49.Name = "Lbl49"
		Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl49.Size = New System.Drawing.Size(251, 18)
		Me.Lbl49.TabIndex = 311
		Me.Lbl49.Text = "Εποχιακή Απασχόληση:"
		Me.Lbl50.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl50, CType(50, Short))
		Me.Lbl50.Location = New System.Drawing.Point(500, 147)
		Me.Lbl50.Name = "Lbl50"
		Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl50.Size = New System.Drawing.Size(251, 18)
		Me.Lbl50.TabIndex = 310
		Me.Lbl50.Text = "Επιδότηση Εργατικής Εισφοράς:"
		Me.Lbl51.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl51.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl51, CType(51, Short))
		Me.Lbl51.Location = New System.Drawing.Point(500, 171)
		Me.Lbl51.Name = "Lbl51"
		Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl51.Size = New System.Drawing.Size(251, 18)
		Me.Lbl51.TabIndex = 309
		Me.Lbl51.Text = "Μείωση Εργοδοτικών Εισφορών:"
		Me.Lbl52.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl52.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl52, CType(52, Short))
		Me.Lbl52.Location = New System.Drawing.Point(500, 195)
		Me.Lbl52.Name = "Lbl52"
		Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl52.Size = New System.Drawing.Size(251, 18)
		Me.Lbl52.TabIndex = 308
		Me.Lbl52.Text = "Προσαύξηση δώρων/επιδομάτων:"
		Me.EidEdoeap.AcceptsReturn = True
		Me.EidEdoeap.BackColor = System.Drawing.SystemColors.Window
		Me.EidEdoeap.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EidEdoeap.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EidEdoeap.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EidEdoeap.Location = New System.Drawing.Point(253, 387)
		Me.EidEdoeap.MaxLength = 6
		Me.EidEdoeap.Name = "EidEdoeap"
		Me.EidEdoeap.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidEdoeap.Size = New System.Drawing.Size(60, 15)
		Me.EidEdoeap.TabIndex = 106
		Me.ErgTabTabPage3.Controls.Add(Me.Eplafon)
		Me.ErgTabTabPage3.Controls.Add(Me.ApodFrm3)
		Me.ErgTabTabPage3.Controls.Add(Me.EendProg)
		Me.ErgTabTabPage3.Controls.Add(Me.Cal6)
		Me.ErgTabTabPage3.Controls.Add(Me.EstProg)
		Me.ErgTabTabPage3.Controls.Add(Me.Cal5)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergo3)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergz3)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergo2)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergz2)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergo1)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergz1)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergo0)
		Me.ErgTabTabPage3.Controls.Add(Me.Eergz0)
		Me.ErgTabTabPage3.Controls.Add(Me.Emax)
		Me.ErgTabTabPage3.Controls.Add(Me.Emin)
		Me.ErgTabTabPage3.Controls.Add(Me.EendMhn)
		Me.ErgTabTabPage3.Controls.Add(Me.EstMhn)
		Me.ErgTabTabPage3.Controls.Add(Me.EendEt)
		Me.ErgTabTabPage3.Controls.Add(Me.EstEt)
		Me.ErgTabTabPage3.Controls.Add(Me.EepidAxia)
		Me.ErgTabTabPage3.Controls.Add(Me.Find28)
		Me.ErgTabTabPage3.Controls.Add(Me.Eepid)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl112)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl111)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl110)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl109)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl108)
		Me.ErgTabTabPage3.Controls.Add(Me.EepiLekt)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl70)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl69)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl68)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl67)
		Me.ErgTabTabPage3.Controls.Add(Me.Lbl66)
		Me.ErgTabTabPage3.Location = New System.Drawing.Point(4, 22)
		Me.ErgTabTabPage3.Name = "ErgTabTabPage3"
		Me.ErgTabTabPage3.Size = New System.Drawing.Size(884, 517)
		Me.ErgTabTabPage3.TabIndex = 3
		Me.ErgTabTabPage3.Text = "Επιδότηση/Ναυτ."
		Me.Eplafon.AcceptsReturn = True
		Me.Eplafon.BackColor = System.Drawing.SystemColors.Window
		Me.Eplafon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eplafon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eplafon.Enabled = False
		Me.Eplafon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eplafon.Location = New System.Drawing.Point(225, 196)
		Me.Eplafon.MaxLength = 6
		Me.Eplafon.Name = "Eplafon"
		Me.Eplafon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eplafon.Size = New System.Drawing.Size(62, 15)
		Me.Eplafon.TabIndex = 150
		Me.Eplafon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ApodFrm3.BackColor = System.Drawing.SystemColors.Control
		Me.ApodFrm3.Controls.Add(Me.Exora)
		Me.ApodFrm3.Controls.Add(Me.Lbl130)
		Me.ApodFrm3.Controls.Add(Me.Find2)
		Me.ApodFrm3.Controls.Add(Me.Eship)
		Me.ApodFrm3.Controls.Add(Me.EshipLekt)
		Me.ApodFrm3.Controls.Add(Me.Lbl129)
		Me.ApodFrm3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ApodFrm3.Location = New System.Drawing.Point(5, 366)
		Me.ApodFrm3.Name = "ApodFrm3"
		Me.ApodFrm3.Padding = New System.Windows.Forms.Padding(0)
		Me.ApodFrm3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApodFrm3.Size = New System.Drawing.Size(342, 66)
		Me.ApodFrm3.TabIndex = 493
		Me.ApodFrm3.TabStop = False
		Me.ApodFrm3.Text = "Ναυτιλιακά"
		Me.Exora.BackColor = System.Drawing.SystemColors.Window
		Me.Exora.Cursor = System.Windows.Forms.Cursors.Default
		Me.Exora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Exora.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exora.Items.AddRange(New Object(){"", "SH-ΑΓΙΑ ΕΛΕΝΗ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "LC-ΑΓΙΑ ΛΟΥΚΙΑ", "VC-ΑΓΙΟΣ ΒΙΚΕΝΤΙΟΣ", "SM-ΑΓΙΟΣ ΜΑΡΙΝΟΣ", "PM-ΑΓΙΟΣ ΠΕΤΡΟΣ ΚΑΙ ΜΙΚΕΛΟΝ", "KN-ΑΓΙΟΣ ΧΡΙΣΤΟΦΟΡΟΣ ΚΑΙ ΝΕΒΙΣ", "AO-ΑΓΚΟΛΑ", "AZ-ΑΖΕΡΜΠΑΪΤΖΑΝ", "XA-ΑΖΟΡΕΣ", "EG-ΑΙΓΥΠΤΟΣ", "ET-ΑΙΘΙΟΠΙΑ", "HT-ΑΪΤΗ", "20-ΑΚΑΘΟΡΙΣΤΟΣ", "CI-ΑΚΤΗ ΕΛΕΦΑΝΤΟΣΤΟΥ", "AL-ΑΛΒΑΝΙΑ", "DZ-ΑΛΓΕΡΙΑ", "XF-ΑΜΕΡΙΚΑΝΙΚΗ ΩΚΕΑΝΙΑ", "AI-ΑΝΓΚΟΥΙΛΑ", "AD-ΑΝΔΟΡΡΑ", "21-ΑΝΙΘΑΓΕΝΗΣ", "AG-ΑΝΤΙΓΚΟΥΑ ΚΑΙ ΜΠΑΡΜΠΟΥΝΤΑ", "AR-ΑΡΓΕΝΤΙΝΗ", "AM-ΑΡΜΕΝΙΑ", "AW-ΑΡΟΥΜΠΑ", "AU-ΑΥΣΤΡΑΛΙΑ", "XE-ΑΥΣΤΡΑΛΙΑΝΗ ΩΚΕΑΝΙΑ", "AT-ΑΥΣΤΡΙΑ", "AF-ΑΦΓΑΝΙΣΤΑΝ", "JE-ΒΑΪΛΛΑΤΟ ΤΟΥ ΤΖΕΡΣΕΫ", "VU-ΒΑΝΟΥΑΤΟΥ", "BE-ΒΕΛΓΙΟ", "VE-ΒΕΝΕΖΟΥΕΛΑ", "BM-ΒΕΡΜΟΥΔΕΣ", "VN-ΒΙΕΤΝΑΜ", "BO-ΒΟΛΙΒΙΑ", "KP-ΒΟΡΕΙΑ ΚΟΡΕΑ", "BA-ΒΟΣΝΙΑ-ΕΡΖΕΓΟΒΙΝΗ", "BG-ΒΟΥΛΓΑΡΙΑ", "BR-ΒΡΑΖΙΛΙΑ", "VG-ΒΡΕΤ. ΠΑΡΘ.", "IO-ΒΡΕΤΑΝΙΚΟ ΈΔΑΦΟΣ ΙΝΔ. ΩΚΕΑΝΟΥ", "FR-ΓΑΛΛΙΑ", "GF-ΓΑΛΛΙΚΗ ΓΟΥΙΑΝΑ", "PF-ΓΑΛΛΙΚΗ ΠΟΛΥΝΗΣΙΑ", "DE-ΓΕΡΜΑΝΙΑ", "GE-ΓΕΩΡΓΙΑ", "GI-ΓΙΒΡΑΛΤΑΡ", "GM-ΓΚΑΜΠΙΑ", "GA-ΓΚΑΜΠΟΝ", "GH-ΓΚΑΝΑ", "GP-ΓΟΥΑΔΕΛΟΥΠΗ", "GT-ΓΟΥΑΤΕΜΑΛΑ", "GY-ΓΟΥΙΑΝΑ", "GN-ΓΟΥΙΝΕΑ", "GW-ΓΟΥΙΝΕΑ ΜΠΙΣΣΑΟΥ", "GD-ΓΡΕΝΑΔΑ", "GL-ΓΡΟΙΛΑΝΔΙΑ", "DK-ΔΑΝΙΑ", "CF-ΔΗΜ. ΚΕΝΤΡΙΚΗΣ ΑΦΡΙΚΗΣ", "CZ-ΔΗΜΟΚΡΑΤΙΑ ΤΗΣ ΤΣΕΧΙΑΣ", "DO-ΔΟΜΙΝΙΚΑΝΗ ΔΗΜΟΚΡΑΤΙΑ", "WS-ΔΥΤΙΚΗ ΣΑΜΟΑ", "SV-ΕΛ ΣΑΛΒΑΔΟΡ", "CH-ΕΛΒΕΤΙΑ", "GR-ΕΛΛΑΔΑ", "AE-ΕΝΩΜΕΝΑ ΑΡΑΒΙΚΑ ΕΜΙΡΑΤΑ", "999-ΕΞΩΤΕΡΙΚΟ", "ER-ΕΡΥΘΡΑΙΑ", "EE-ΕΣΘΟΝΙΑ", "ZR-ΖΑΪΡ", "ZM-ΖΑΜΠΙΑ", "ZW-ΖΙΜΠΑΜΠΟΥΕ", "US-ΗΝΩΜΕΝΕΣ ΠΟΛ. ΤΗΣ ΑΜΕΡΙΚΗΣ", "GB-ΗΝΩΜΕΝΟ ΒΑΣΙΛΕΙΟ", "XC-ΘΕΟΥΤΑ ΚΑΙ ΜΕΛΙΛΙΑ", "JM-ΙΑΜΑΪΚΗ ( ΤΖΑΜΑΪΚΑ )", "JP-ΙΑΠΩΝΙΑ", "11-ΙΜΒΡΟΣ", "IN-ΙΝΔΙΑ", "ID-ΙΝΔΟΝΗΣΙΑ", "JO-ΙΟΡΔΑΝΙΑ", "IQ-ΙΡΑΚ", "IR-ΙΡΑΝ", "IE-ΙΡΛΑΝΔΙΑ", "GQ-ΙΣΗΜΕΡΙΝΗ ΓΟΥΙΝΕΑ", "EC-ΙΣΗΜΕΡΙΝΟΣ", "IS-ΙΣΛΑΝΔΙΑ", "ES-ΙΣΠΑΝΙΑ (ΔΕΝ ΣΥΜΠΕΡΙΛ. XB, XC)", "IL-ΙΣΡΑΗΛ", "IT-ΙΤΑΛΙΑ", "KZ-ΚΑΖΑΚΣΤΑΝ", "CM-ΚΑΜΕΡΟΥΝ", "KH-ΚΑΜΠΟΤΖΗ", "CA-ΚΑΝΑΔΑΣ", "XB-ΚΑΝΑΡΙΟΙ ΝΗΣΟΙ", "QA-ΚΑΤΑΡ", "XI-ΚΑΤΕΧΟΜΕΝΑ ΕΔΑΦΗ", "NL-ΚΑΤΩ ΧΩΡΕΣ", "KE-ΚΕΝΥΑ", "CN-ΚΙΝΑ", "KG-ΚΙΡΓΙΖΙΑ", "KI-ΚΙΡΙΜΠΑΤΙ", "CO-ΚΟΛΟΜΒΙΑ", "KM-ΚΟΜΟΡΕΣ", "CG-ΚΟΝΓΚΟ", "30-ΚΟΣΟΒΟ", "CR-ΚΟΣΤΑ ΡΙΚΑ", "CU-ΚΟΥΒΑ", "KW-ΚΟΥΒΕΙΤ", "HR-ΚΡΟΑΤΙΑ", "CY-ΚΥΠΡΟΣ", "10-ΚΩΝΣΤΑΝΤΙΝΟΥΠΟΛΙΣ", "LA-ΛΑΟΣ", "LS-ΛΕΣΟΘΟ", "LV-ΛΕΤΟΝΙΑ", "BY-ΛΕΥΚΟΡΩΣΙΑ", "LB-ΛΙΒΑΝΟΣ", "LR-ΛΙΒΕΡΙΑ", "LY-ΛΙΒΥΗ", "LT-ΛΙΘΟΥΑΝΙΑ", "LI-ΛΙΧΤΕΝΣΤΑΪΝ", "LU-ΛΟΥΞΕΜΒΟΥΡΓΟ", "YT-ΜΑΓΙΟΤ", "MG-ΜΑΔΑΓΑΣΚΑΡΗ", "MO-ΜΑΚΑΟ", "MY-ΜΑΛΑΙΣΙΑ", "MW-ΜΑΛΑΟΥΙ", "MV-ΜΑΛΔΙΒΕΣ", "ML-ΜΑΛΙ", "MT-ΜΑΛΤΑ", "MA-ΜΑΡΟΚO", "MQ-ΜΑΡΤΙΝΙΚΑ", "MU-ΜΑΥΡΙΚΙΟΣ", "MR-ΜΑΥΡΙΤΑΝΙΑ", "XM-ΜΑΥΡΟΒΟΥΝΙΟ", "MX-ΜΕΞΙΚΟ", "BU-ΜΙΑΝΜΑΡ (ΒΙΡΜΑΝΙΑ)", "13-ΜΙΚΡΑ ΑΣΙΑ", "MN-ΜΟΓΓΟΛΙΑ", "MZ-ΜΟΖΑΜΒΙΚΗ", "MD-ΜΟΛΔΑΒΙΑ", "MC-ΜΟΝΑΚΟ", "MS-ΜΟΝΤΣΕΡΑΤ", "BD-ΜΠΑΓΚΛΑΝΤΕΣ", "BB-ΜΠΑΡΜΠΑΝΤΟΣ", "BS-ΜΠΑΧΑΜΕΣ", "BH-ΜΠΑΧΡΕΙΝ", "BZ-ΜΠΕΛΙΖ", "BJ-ΜΠΕΝΙΝ", "BW-ΜΠΟΤΣΟΥΑΝΑ", "BF-ΜΠΟΥΡΚΙΝΑ ΦΑΣΟ (ΠΡΩΗΝ ΑΝΩ ΒΟΛΤ", "BI-ΜΠΟΥΡΟΥΝΤΙ", "BT-ΜΠΟΥΤΑΝ", "BN-ΜΠΡΟΥΝΕΙ", "NA-ΝΑΜΙΜΠΙΑ", "NR-ΝΑΟΥΡΟΥ", "NZ-ΝΕΑ ΖΗΛΑΝΔΙΑ", "NC-ΝΕΑ ΚΑΛΗΔΟΝΙΑ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "XG-ΝΕΟΖΗΛΑΝΔΙΚΗ ΩΚΕΑΝΙΑ", "NP-ΝΕΠΑΛ", "MP-ΝΗΣΟΙ ΒΟΡΕΙΕΣ ΜΑΡΙΑΝΕΣ", "XO-ΝΗΣΟΙ ΒΟΡΕΙΕΣ ΜΑΡΙΑΝΕΣ", "KY-ΝΗΣΟΙ ΚΑΙΜΑΝ", "MH-ΝΗΣΟΙ ΜΑΡΣΑΛ", "WF-ΝΗΣΟΙ ΟΥΩΛΙΣ ΚΑΙ ΦΟΥΤΟΥΝΑ", "SB-ΝΗΣΟΙ ΣΟΛΟΜΩΝΤΟΣ", "TC-ΝΗΣΟΙ ΤΕΡΚΣ ΚΑΙ ΚΑΙΚΟΣ", "FO-ΝΗΣΟΙ ΦΕΡΟΕ", "FK-ΝΗΣΟΙ ΦΩΚΛΑΝΤ", "NE-ΝΙΓΗΡ", "NG-ΝΙΓΗΡΙΑ", "NI-ΝΙΚΑΡΑΓΟΥΑ", "NO-ΝΟΡΒΗΓΙΑ", "ZA-ΝΟΤΙΑ ΑΦΡΙΚΗ", "KR-ΝΟΤΙΑ ΚΟΡΕΑ", "DM-ΝΤΟΜΙΝΙΚΑ", "AN-ΟΛΛΑΝΔΙΚΕΣ ΑΝΤΙΛΛΕΣ", "OM-ΟΜΑΝ", "FM-ΟΜΟΣΠ. ΚΡΑΤΩΝ ΤΗΣ ΜΙΚΡΟΝΗΣΙΑΣ", "HN-ΟΝΔΟΥΡΑ", "HU-ΟΥΓΓΑΡΙΑ", "UG-ΟΥΓΚΑΝΤΑ", "UZ-ΟΥΖΜΠΕΚΙΣΤΑΝ", "UA-ΟΥΚΡΑΝΙΑ", "UY-ΟΥΡΑΓΟΥΑΗ", "PK-ΠΑΚΙΣΤΑΝ", "PW-ΠΑΛΑΟΥ", "PA-ΠΑΝΑΜΑΣ", "PG-ΠΑΠΟΥΑΣΙΑ-ΝΕΑ ΓΟΥΙΝΕΑ", "PY-ΠΑΡΑΓΟΥ" & _ 
		"ΑΗ", "VI-ΠΑΡΘ. ΝΗΣ. ΤΩΝ ΗΝΩΜ. ΠΟΛΙΤΕΙΩΝ", "PE-ΠΕΡΟΥ", "PN-ΠΙΤΚΕΡΝ", "VA-ΠΟΛΗ ΤΟΥ ΒΑΤΙΚΑΝΟΥ", "XH-ΠΟΛΙΚΕΣ ΠΕΡΙΟΧΕΣ", "PL-ΠΟΛΩΝΙΑ", "PT-ΠΟΡΤΟΓΑΛΙΑ", "CV-ΠΡΑΣΙΝΟ ΑΚΡΩΤΗΡΙΟ", "XJ-ΠΡΩΗΝ ΓΙΟΥΓΚ.ΔΗΜ.ΜΑΚΕΔΟΝΙΑΣ", "RE-ΡΕΫΝΙΟΝ", "RW-ΡΟΥΑΝΤΑ", "RO-ΡΟΥΜΑΝΙΑ", "RU-ΡΩΣΙΑ", "ST-ΣΑΟ ΤΟΜΕ ΚΑΙ ΠΡΙΝΣΙΠΕ", "SA-ΣΑΟΥΔΙΚΗ ΑΡΑΒΙΑ", "SJ-ΣΒΑΛΜΠΑΡΝΤ", "SN-ΣΕΝΕΓΑΛΗ", "RS-ΣΕΡΒΙΑ", "SC-ΣΕΫΧΕΛΛΕΣ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "SG-ΣΙΓΚΑΠΟΥΡΗ", "SL-ΣΙΕΡΡΑ ΛΕΟΝΕ", "SK-ΣΛΟΒΑΚΙΚΗ ΔΗΜΟΚΡΑΤΙΑ", "SI-ΣΛΟΒΕΝΙΑ", "SO-ΣΟΜΑΛΙΑ", "SZ-ΣΟΥΑΖΙΛΑΝΔΗ", "SD-ΣΟΥΔΑΝ", "SE-ΣΟΥΗΔΙΑ", "SR-ΣΟΥΡΙΝΑΜ", "LK-ΣΡΙ ΛΑΝΚΑ", "SY-ΣΥΡΙΑ", "TW-ΤΑΪΒΑΝ", "TZ-ΤΑΝΖΑΝΙΑ", "TJ-ΤΑΤΖΙΚΙΣΤΑΝ", "TH-ΤΑΥΛΑΝΔΗ", "12-ΤΕΝΕΔΟΣ", "DJ-ΤΖΙΜΠΟΥΤΙ", "TG-ΤΟΓΚΟ", "TO-ΤΟΝΓΚΑ", "TV-ΤΟΥΒΑΛΟΥ", "TR-ΤΟΥΡΚΙΑ", "TM-ΤΟΥΡΚΜΕΝΙΣΤΑΝ", "TT-ΤΡΙΝΙΔΑΔ ΚΑΙ ΤΟΜΠΑΓΚΟ", "TD-ΤΣΑΝΤ", "TN-ΤΥΝΗΣΙΑ", "YE-ΥΕΜΕΝΗ", "FI-ΦΙΛΑΝΔΙΑ", "PH-ΦΙΛΙΠΠΙΝΕΣ", "FJ-ΦΙΤΖΙ", "CL-ΧΙΛΗ", "HK-ΧΟΝΓΚ ΚΟΝΓΚ"})
		Me.Exora.Location = New System.Drawing.Point(91, 37)
		Me.Exora.Name = "Exora"
		Me.Exora.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exora.Size = New System.Drawing.Size(245, 24)
		Me.Exora.TabIndex = 152
		Me.Lbl130.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl130.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl130.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl130.Location = New System.Drawing.Point(3, 40)
		Me.Lbl130.Name = "Lbl130"
		Me.Lbl130.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl130.Size = New System.Drawing.Size(60, 18)
		Me.Lbl130.TabIndex = 437
		Me.Lbl130.Text = "Χώρα:"
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"),System.Drawing.Image)
		Me.Find.SetIndex(Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(69, 17)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 434
		Me.Find2.TabStop = False
		Me.Eship.AcceptsReturn = True
		Me.Eship.BackColor = System.Drawing.SystemColors.Window
		Me.Eship.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eship.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eship.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eship.Location = New System.Drawing.Point(91, 17)
		Me.Eship.MaxLength = 4
		Me.Eship.Name = "Eship"
		Me.Eship.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eship.Size = New System.Drawing.Size(40, 15)
		Me.Eship.TabIndex = 151
		Me.EshipLekt.BackColor = System.Drawing.SystemColors.Window
		Me.EshipLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.EshipLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EshipLekt.Location = New System.Drawing.Point(137, 17)
		Me.EshipLekt.Name = "EshipLekt"
		Me.EshipLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EshipLekt.Size = New System.Drawing.Size(198, 18)
		Me.EshipLekt.TabIndex = 151
		Me.Lbl129.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl129.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl129.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl129.Location = New System.Drawing.Point(3, 17)
		Me.Lbl129.Name = "Lbl129"
		Me.Lbl129.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl129.Size = New System.Drawing.Size(60, 18)
		Me.Lbl129.TabIndex = 435
		Me.Lbl129.Text = "Πλοίο:"
		Me.EendProg.AcceptsReturn = True
		Me.EendProg.BackColor = System.Drawing.SystemColors.Window
		Me.EendProg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EendProg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EendProg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EendProg.Location = New System.Drawing.Point(225, 172)
		Me.EendProg.MaxLength = 10
		Me.EendProg.Name = "EendProg"
		Me.EendProg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EendProg.Size = New System.Drawing.Size(99, 15)
		Me.EendProg.TabIndex = 149
		Me.Cal6.BackColor = System.Drawing.SystemColors.Control
		Me.Cal6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal6.Image = CType(resources.GetObject("Cal6.Image"),System.Drawing.Image)
		Me.Cal.SetIndex(Cal6, CType(6, Short))
		Me.Cal6.Location = New System.Drawing.Point(327, 172)
		Me.Cal6.Name = "Cal6"
		Me.Cal6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal6.Size = New System.Drawing.Size(20, 20)
		Me.Cal6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal6.TabIndex = 489
		Me.Cal6.TabStop = False
		Me.EstProg.AcceptsReturn = True
		Me.EstProg.BackColor = System.Drawing.SystemColors.Window
		Me.EstProg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EstProg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EstProg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EstProg.Location = New System.Drawing.Point(225, 151)
		Me.EstProg.MaxLength = 10
		Me.EstProg.Name = "EstProg"
		Me.EstProg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EstProg.Size = New System.Drawing.Size(99, 15)
		Me.EstProg.TabIndex = 148
		Me.Cal5.BackColor = System.Drawing.SystemColors.Control
		Me.Cal5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal5.Image = CType(resources.GetObject("Cal5.Image"),System.Drawing.Image)
		Me.Cal.SetIndex(Cal5, CType(5, Short))
		Me.Cal5.Location = New System.Drawing.Point(327, 151)
		Me.Cal5.Name = "Cal5"
		Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal5.Size = New System.Drawing.Size(20, 20)
		Me.Cal5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal5.TabIndex = 488
		Me.Cal5.TabStop = False
		Me.Eergo3.AcceptsReturn = True
		Me.Eergo3.BackColor = System.Drawing.SystemColors.Window
		Me.Eergo3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergo3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergo3.Enabled = False
		Me.Eergo3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergo.SetIndex(Eergo3, CType(3, Short))
		Me.Eergo3.Location = New System.Drawing.Point(324, 130)
		Me.Eergo3.MaxLength = 3
		Me.Eergo3.Name = "Eergo3"
		Me.Eergo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergo3.Size = New System.Drawing.Size(30, 15)
		Me.Eergo3.TabIndex = 147
		Me.Eergo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergz3.AcceptsReturn = True
		Me.Eergz3.BackColor = System.Drawing.SystemColors.Window
		Me.Eergz3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergz3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergz3.Enabled = False
		Me.Eergz3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergz.SetIndex(Eergz3, CType(3, Short))
		Me.Eergz3.Location = New System.Drawing.Point(324, 109)
		Me.Eergz3.MaxLength = 3
		Me.Eergz3.Name = "Eergz3"
		Me.Eergz3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergz3.Size = New System.Drawing.Size(30, 15)
		Me.Eergz3.TabIndex = 143
		Me.Eergz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergo2.AcceptsReturn = True
		Me.Eergo2.BackColor = System.Drawing.SystemColors.Window
		Me.Eergo2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergo2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergo2.Enabled = False
		Me.Eergo2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergo.SetIndex(Eergo2, CType(2, Short))
		Me.Eergo2.Location = New System.Drawing.Point(291, 130)
		Me.Eergo2.MaxLength = 3
		Me.Eergo2.Name = "Eergo2"
		Me.Eergo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergo2.Size = New System.Drawing.Size(30, 15)
		Me.Eergo2.TabIndex = 146
		Me.Eergo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergz2.AcceptsReturn = True
		Me.Eergz2.BackColor = System.Drawing.SystemColors.Window
		Me.Eergz2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergz2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergz2.Enabled = False
		Me.Eergz2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergz.SetIndex(Eergz2, CType(2, Short))
		Me.Eergz2.Location = New System.Drawing.Point(291, 109)
		Me.Eergz2.MaxLength = 3
		Me.Eergz2.Name = "Eergz2"
		Me.Eergz2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergz2.Size = New System.Drawing.Size(30, 15)
		Me.Eergz2.TabIndex = 142
		Me.Eergz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergo1.AcceptsReturn = True
		Me.Eergo1.BackColor = System.Drawing.SystemColors.Window
		Me.Eergo1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergo1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergo1.Enabled = False
		Me.Eergo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergo.SetIndex(Eergo1, CType(1, Short))
		Me.Eergo1.Location = New System.Drawing.Point(258, 130)
		Me.Eergo1.MaxLength = 3
		Me.Eergo1.Name = "Eergo1"
		Me.Eergo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergo1.Size = New System.Drawing.Size(30, 15)
		Me.Eergo1.TabIndex = 145
		Me.Eergo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergz1.AcceptsReturn = True
		Me.Eergz1.BackColor = System.Drawing.SystemColors.Window
		Me.Eergz1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergz1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergz1.Enabled = False
		Me.Eergz1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergz.SetIndex(Eergz1, CType(1, Short))
		Me.Eergz1.Location = New System.Drawing.Point(258, 109)
		Me.Eergz1.MaxLength = 3
		Me.Eergz1.Name = "Eergz1"
		Me.Eergz1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergz1.Size = New System.Drawing.Size(30, 15)
		Me.Eergz1.TabIndex = 141
		Me.Eergz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergo0.AcceptsReturn = True
		Me.Eergo0.BackColor = System.Drawing.SystemColors.Window
		Me.Eergo0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergo0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergo0.Enabled = False
		Me.Eergo0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergo.SetIndex(Eergo0, CType(0, Short))
		Me.Eergo0.Location = New System.Drawing.Point(225, 130)
		Me.Eergo0.MaxLength = 3
		Me.Eergo0.Name = "Eergo0"
		Me.Eergo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergo0.Size = New System.Drawing.Size(30, 15)
		Me.Eergo0.TabIndex = 144
		Me.Eergo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Eergz0.AcceptsReturn = True
		Me.Eergz0.BackColor = System.Drawing.SystemColors.Window
		Me.Eergz0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eergz0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eergz0.Enabled = False
		Me.Eergz0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eergz.SetIndex(Eergz0, CType(0, Short))
		Me.Eergz0.Location = New System.Drawing.Point(225, 109)
		Me.Eergz0.MaxLength = 3
		Me.Eergz0.Name = "Eergz0"
		Me.Eergz0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eergz0.Size = New System.Drawing.Size(30, 15)
		Me.Eergz0.TabIndex = 140
		Me.Eergz0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Emax.AcceptsReturn = True
		Me.Emax.BackColor = System.Drawing.SystemColors.Window
		Me.Emax.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Emax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Emax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Emax.Location = New System.Drawing.Point(251, 88)
		Me.Emax.MaxLength = 2
		Me.Emax.Name = "Emax"
		Me.Emax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Emax.Size = New System.Drawing.Size(20, 15)
		Me.Emax.TabIndex = 139
		Me.Emax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Emin.AcceptsReturn = True
		Me.Emin.BackColor = System.Drawing.SystemColors.Window
		Me.Emin.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Emin.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Emin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Emin.Location = New System.Drawing.Point(225, 88)
		Me.Emin.MaxLength = 2
		Me.Emin.Name = "Emin"
		Me.Emin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Emin.Size = New System.Drawing.Size(20, 15)
		Me.Emin.TabIndex = 138
		Me.Emin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EendMhn.AcceptsReturn = True
		Me.EendMhn.BackColor = System.Drawing.SystemColors.Window
		Me.EendMhn.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EendMhn.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EendMhn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EendMhn.Location = New System.Drawing.Point(267, 67)
		Me.EendMhn.MaxLength = 2
		Me.EendMhn.Name = "EendMhn"
		Me.EendMhn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EendMhn.Size = New System.Drawing.Size(20, 15)
		Me.EendMhn.TabIndex = 137
		Me.EendMhn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EstMhn.AcceptsReturn = True
		Me.EstMhn.BackColor = System.Drawing.SystemColors.Window
		Me.EstMhn.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EstMhn.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EstMhn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EstMhn.Location = New System.Drawing.Point(267, 46)
		Me.EstMhn.MaxLength = 2
		Me.EstMhn.Name = "EstMhn"
		Me.EstMhn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EstMhn.Size = New System.Drawing.Size(20, 15)
		Me.EstMhn.TabIndex = 135
		Me.EstMhn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EendEt.AcceptsReturn = True
		Me.EendEt.BackColor = System.Drawing.SystemColors.Window
		Me.EendEt.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EendEt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EendEt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EendEt.Location = New System.Drawing.Point(225, 67)
		Me.EendEt.MaxLength = 4
		Me.EendEt.Name = "EendEt"
		Me.EendEt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EendEt.Size = New System.Drawing.Size(40, 15)
		Me.EendEt.TabIndex = 136
		Me.EendEt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EstEt.AcceptsReturn = True
		Me.EstEt.BackColor = System.Drawing.SystemColors.Window
		Me.EstEt.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EstEt.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EstEt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EstEt.Location = New System.Drawing.Point(225, 46)
		Me.EstEt.MaxLength = 4
		Me.EstEt.Name = "EstEt"
		Me.EstEt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EstEt.Size = New System.Drawing.Size(40, 15)
		Me.EstEt.TabIndex = 134
		Me.EstEt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.EepidAxia.AcceptsReturn = True
		Me.EepidAxia.BackColor = System.Drawing.SystemColors.Window
		Me.EepidAxia.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EepidAxia.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EepidAxia.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EepidAxia.Location = New System.Drawing.Point(225, 25)
		Me.EepidAxia.MaxLength = 6
		Me.EepidAxia.Name = "EepidAxia"
		Me.EepidAxia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepidAxia.Size = New System.Drawing.Size(62, 15)
		Me.EepidAxia.TabIndex = 133
		Me.EepidAxia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Find28.BackColor = System.Drawing.SystemColors.Control
		Me.Find28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find28.Image = CType(resources.GetObject("Find28.Image"),System.Drawing.Image)
		Me.Find.SetIndex(Find28, CType(28, Short))
		Me.Find28.Location = New System.Drawing.Point(206, 4)
		Me.Find28.Name = "Find28"
		Me.Find28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find28.Size = New System.Drawing.Size(16, 16)
		Me.Find28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find28.TabIndex = 378
		Me.Find28.TabStop = False
		Me.Eepid.AcceptsReturn = True
		Me.Eepid.BackColor = System.Drawing.SystemColors.Window
		Me.Eepid.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eepid.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eepid.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepid.Location = New System.Drawing.Point(225, 4)
		Me.Eepid.MaxLength = 4
		Me.Eepid.Name = "Eepid"
		Me.Eepid.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepid.Size = New System.Drawing.Size(40, 15)
		Me.Eepid.TabIndex = 132
		Me.Lbl112.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl112.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl112.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl112, CType(112, Short))
		Me.Lbl112.Location = New System.Drawing.Point(3, 193)
		Me.Lbl112.Name = "Lbl112"
		Me.Lbl112.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl112.Size = New System.Drawing.Size(199, 18)
		Me.Lbl112.TabIndex = 491
		Me.Lbl112.Text = "Πλαφόν Εισφορών:"
		Me.Lbl111.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl111.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl111.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl111, CType(111, Short))
		Me.Lbl111.Location = New System.Drawing.Point(3, 130)
		Me.Lbl111.Name = "Lbl111"
		Me.Lbl111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl111.Size = New System.Drawing.Size(199, 18)
		Me.Lbl111.TabIndex = 490
		Me.Lbl111.Text = "% Επιδότησης Εργοδότη:"
		Me.Lbl110.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl110.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl110.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl110, CType(110, Short))
		Me.Lbl110.Location = New System.Drawing.Point(3, 172)
		Me.Lbl110.Name = "Lbl110"
		Me.Lbl110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl110.Size = New System.Drawing.Size(199, 18)
		Me.Lbl110.TabIndex = 487
		Me.Lbl110.Text = "Ημερομηνία Λήξης:"
		Me.Lbl109.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl109.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl109.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl109, CType(109, Short))
		Me.Lbl109.Location = New System.Drawing.Point(3, 151)
		Me.Lbl109.Name = "Lbl109"
		Me.Lbl109.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl109.Size = New System.Drawing.Size(199, 18)
		Me.Lbl109.TabIndex = 486
		Me.Lbl109.Text = "Ημερομηνία Έναρξης:"
		Me.Lbl108.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl108.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl108.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl108, CType(108, Short))
		Me.Lbl108.Location = New System.Drawing.Point(3, 109)
		Me.Lbl108.Name = "Lbl108"
		Me.Lbl108.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl108.Size = New System.Drawing.Size(199, 18)
		Me.Lbl108.TabIndex = 485
		Me.Lbl108.Text = "% Επιδότησης Εργ/μενου:"
		Me.EepiLekt.BackColor = System.Drawing.SystemColors.Window
		Me.EepiLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.EepiLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EepiLekt.Location = New System.Drawing.Point(268, 4)
		Me.EepiLekt.Name = "EepiLekt"
		Me.EepiLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EepiLekt.Size = New System.Drawing.Size(198, 18)
		Me.EepiLekt.TabIndex = 432
		Me.Lbl70.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl70.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl70, CType(70, Short))
		Me.Lbl70.Location = New System.Drawing.Point(2, 88)
		Me.Lbl70.Name = "Lbl70"
		Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl70.Size = New System.Drawing.Size(200, 18)
		Me.Lbl70.TabIndex = 383
		Me.Lbl70.Text = "Min/Max ημερομίσθια:"
		Me.Lbl69.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl69.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl69, CType(69, Short))
		Me.Lbl69.Location = New System.Drawing.Point(3, 67)
		Me.Lbl69.Name = "Lbl69"
		Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl69.Size = New System.Drawing.Size(199, 18)
		Me.Lbl69.TabIndex = 382
		Me.Lbl69.Text = "Λήξη Έτος/Μήνας:"
		Me.Lbl68.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl68.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl68, CType(68, Short))
		Me.Lbl68.Location = New System.Drawing.Point(3, 46)
		Me.Lbl68.Name = "Lbl68"
		Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl68.Size = New System.Drawing.Size(199, 18)
		Me.Lbl68.TabIndex = 381
		Me.Lbl68.Text = "Έναρξη Έτος/Μήνας:"
		Me.Lbl67.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl67, CType(67, Short))
		Me.Lbl67.Location = New System.Drawing.Point(3, 25)
		Me.Lbl67.Name = "Lbl67"
		Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl67.Size = New System.Drawing.Size(199, 18)
		Me.Lbl67.TabIndex = 380
		Me.Lbl67.Text = "Ποσό Επιδότησης:"
		Me.Lbl66.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl66, CType(66, Short))
		Me.Lbl66.Location = New System.Drawing.Point(3, 4)
		Me.Lbl66.Name = "Lbl66"
		Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl66.Size = New System.Drawing.Size(199, 18)
		Me.Lbl66.TabIndex = 379
		Me.Lbl66.Text = "Οργανισμός Επιδότησης:"
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl78)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl79)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl80)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl81)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl82)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl83)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl84)
		Me.ErgTabTabPage4.Controls.Add(Me.Lbl71)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbLekt)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt0)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt1)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt2)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt3)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt4)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt5)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt6)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt7)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt8)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt9)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt10)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt11)
		Me.ErgTabTabPage4.Controls.Add(Me.EsymbEpiLekt12)
	End Sub
#End Region 
End Class
