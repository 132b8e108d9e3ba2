Partial Class KinDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinDt))
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KinTabTabPage7.SuspendLayout()
        CType(Me.Aapo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aapod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aeee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aeos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aepik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AergazAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AergodAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ahmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Akyriak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Apaket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApdType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Apos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IepidAxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IepidCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IepidLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Imk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Iores, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kadeia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KasthDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kaxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KdtAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kefap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KepidAxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KepidCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KepidLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KergazAx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KergazAx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KergodAx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KergodAx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KflAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kfmy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Khmerol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Khours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhoursSyn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KhrAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kmee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KposAxia1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KposAxia2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KprAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kprokat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ksposo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KsymbEpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ktakt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KtamLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yaxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YepidAxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YergazAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YergodAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YsErgazAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YsErgodAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ysapod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.Enabled = False
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(91, 527)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(88, 22)
        Me.DelBut.TabIndex = 456
        Me.DelBut.Text = "Διαγραφή"
        Me.ToolTip1.SetToolTip(Me.DelBut, "Διαγραφή της τρέχουσας κίνησης")
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'PrevKin
        '
        Me.PrevKin.BackColor = System.Drawing.SystemColors.Control
        Me.PrevKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevKin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevKin.Location = New System.Drawing.Point(3, 476)
        Me.PrevKin.Name = "PrevKin"
        Me.PrevKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevKin.Size = New System.Drawing.Size(82, 22)
        Me.PrevKin.TabIndex = 453
        Me.PrevKin.Text = "Προηγ/νη"
        Me.ToolTip1.SetToolTip(Me.PrevKin, "Προηγούμενη εγγραφή στον τρέχοντα μήνα")
        Me.PrevKin.UseVisualStyleBackColor = False
        '
        'NextKin
        '
        Me.NextKin.BackColor = System.Drawing.SystemColors.Control
        Me.NextKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextKin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextKin.Location = New System.Drawing.Point(87, 476)
        Me.NextKin.Name = "NextKin"
        Me.NextKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextKin.Size = New System.Drawing.Size(82, 22)
        Me.NextKin.TabIndex = 454
        Me.NextKin.Text = "Επόμενη"
        Me.ToolTip1.SetToolTip(Me.NextKin, "Επόμενη εγγραφή στον τρέχοντα μήνα")
        Me.NextKin.UseVisualStyleBackColor = False
        '
        'CloseBut
        '
        Me.CloseBut.BackColor = System.Drawing.SystemColors.Control
        Me.CloseBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CloseBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseBut.Location = New System.Drawing.Point(171, 476)
        Me.CloseBut.Name = "CloseBut"
        Me.CloseBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CloseBut.Size = New System.Drawing.Size(82, 22)
        Me.CloseBut.TabIndex = 827
        Me.CloseBut.Text = "Κλείσιμο"
        Me.ToolTip1.SetToolTip(Me.CloseBut, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.CloseBut.UseVisualStyleBackColor = False
        '
        'CalcYper
        '
        Me.CalcYper.BackColor = System.Drawing.SystemColors.Control
        Me.CalcYper.Cursor = System.Windows.Forms.Cursors.Default
        Me.CalcYper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CalcYper.Location = New System.Drawing.Point(255, 476)
        Me.CalcYper.Name = "CalcYper"
        Me.CalcYper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcYper.Size = New System.Drawing.Size(92, 22)
        Me.CalcYper.TabIndex = 830
        Me.CalcYper.Text = "Υπερωρίες"
        Me.ToolTip1.SetToolTip(Me.CalcYper, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.CalcYper.UseVisualStyleBackColor = False
        '
        'ErgBut
        '
        Me.ErgBut.BackColor = System.Drawing.SystemColors.Control
        Me.ErgBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgBut.Location = New System.Drawing.Point(347, 476)
        Me.ErgBut.Name = "ErgBut"
        Me.ErgBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgBut.Size = New System.Drawing.Size(93, 22)
        Me.ErgBut.TabIndex = 837
        Me.ErgBut.Text = "Εργ/μενος"
        Me.ToolTip1.SetToolTip(Me.ErgBut, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.ErgBut.UseVisualStyleBackColor = False
        '
        'HmYper
        '
        Me.HmYper.BackColor = System.Drawing.SystemColors.Control
        Me.HmYper.Cursor = System.Windows.Forms.Cursors.Default
        Me.HmYper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HmYper.Location = New System.Drawing.Point(440, 476)
        Me.HmYper.Name = "HmYper"
        Me.HmYper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmYper.Size = New System.Drawing.Size(82, 22)
        Me.HmYper.TabIndex = 848
        Me.HmYper.Text = "Ημ.Υπερ."
        Me.ToolTip1.SetToolTip(Me.HmYper, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.HmYper.UseVisualStyleBackColor = False
        '
        'OresBut
        '
        Me.OresBut.BackColor = System.Drawing.SystemColors.Control
        Me.OresBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.OresBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OresBut.Location = New System.Drawing.Point(523, 476)
        Me.OresBut.Name = "OresBut"
        Me.OresBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OresBut.Size = New System.Drawing.Size(82, 22)
        Me.OresBut.TabIndex = 867
        Me.OresBut.Text = "Ωράριο"
        Me.ToolTip1.SetToolTip(Me.OresBut, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.OresBut.UseVisualStyleBackColor = False
        '
        'ReCalcBut
        '
        Me.ReCalcBut.BackColor = System.Drawing.SystemColors.Control
        Me.ReCalcBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReCalcBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReCalcBut.Location = New System.Drawing.Point(3, 476)
        Me.ReCalcBut.Name = "ReCalcBut"
        Me.ReCalcBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReCalcBut.Size = New System.Drawing.Size(89, 22)
        Me.ReCalcBut.TabIndex = 746
        Me.ReCalcBut.Text = "Επαν/σμός"
        Me.ToolTip1.SetToolTip(Me.ReCalcBut, "Επανυπολογισμός των αποτελεσμάτων")
        Me.ReCalcBut.UseVisualStyleBackColor = False
        '
        'KtamLekt0
        '
        Me.KtamLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.KtamLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.KtamLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KtamLekt.SetIndex(Me.KtamLekt0, CType(0, Short))
        Me.KtamLekt0.Location = New System.Drawing.Point(297, 25)
        Me.KtamLekt0.Name = "KtamLekt0"
        Me.KtamLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KtamLekt0.Size = New System.Drawing.Size(247, 18)
        Me.KtamLekt0.TabIndex = 776
        Me.ToolTip1.SetToolTip(Me.KtamLekt0, "t")
        '
        'ExodaBut
        '
        Me.ExodaBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExodaBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExodaBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExodaBut.Location = New System.Drawing.Point(863, 471)
        Me.ExodaBut.Name = "ExodaBut"
        Me.ExodaBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExodaBut.Size = New System.Drawing.Size(82, 22)
        Me.ExodaBut.TabIndex = 866
        Me.ExodaBut.Text = "Έξοδα"
        Me.ToolTip1.SetToolTip(Me.ExodaBut, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.ExodaBut.UseVisualStyleBackColor = False
        '
        'TraceBut
        '
        Me.TraceBut.BackColor = System.Drawing.SystemColors.Control
        Me.TraceBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.TraceBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TraceBut.Location = New System.Drawing.Point(863, 447)
        Me.TraceBut.Name = "TraceBut"
        Me.TraceBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TraceBut.Size = New System.Drawing.Size(82, 22)
        Me.TraceBut.TabIndex = 868
        Me.TraceBut.Text = "Ανάλυση"
        Me.ToolTip1.SetToolTip(Me.TraceBut, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.TraceBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(4, 527)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(86, 22)
        Me.SaveBut.TabIndex = 450
        Me.SaveBut.Text = "Εισαγωγή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας κίνησης) ή Μεταβολή (καταχώριση υπάρχουσας κίνησης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(177, 527)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 445
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Επιλογή από ένα σύνολο διαθέσιμων εκτυπώσεων")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(926, 526)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HlpImg.TabIndex = 848
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'YpoEpil
        '
        Me.YpoEpil.BackColor = System.Drawing.SystemColors.Control
        Me.YpoEpil.Cursor = System.Windows.Forms.Cursors.Default
        Me.YpoEpil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YpoEpil.Location = New System.Drawing.Point(607, 476)
        Me.YpoEpil.Name = "YpoEpil"
        Me.YpoEpil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YpoEpil.Size = New System.Drawing.Size(82, 22)
        Me.YpoEpil.TabIndex = 869
        Me.YpoEpil.Text = "Υποκ/μα"
        Me.ToolTip1.SetToolTip(Me.YpoEpil, "Υπολογισμός υπερωριών λόγω ωρών διευθέτησης")
        Me.YpoEpil.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(259, 527)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 455
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'KinTab
        '
        Me.KinTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.KinTab.Controls.Add(Me.KinTabTabPage0)
        Me.KinTab.Controls.Add(Me.KinTabTabPage1)
        Me.KinTab.Controls.Add(Me.KinTabTabPage2)
        Me.KinTab.Controls.Add(Me.KinTabTabPage3)
        Me.KinTab.Controls.Add(Me.KinTabTabPage4)
        Me.KinTab.Controls.Add(Me.KinTabTabPage5)
        Me.KinTab.Controls.Add(Me.KinTabTabPage6)
        Me.KinTab.Controls.Add(Me.KinTabTabPage7)
        Me.KinTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.KinTab.Location = New System.Drawing.Point(0, 2)
        Me.KinTab.Name = "KinTab"
        Me.KinTab.SelectedIndex = 0
        Me.KinTab.Size = New System.Drawing.Size(956, 524)
        Me.KinTab.TabIndex = 452
        '
        'KinTabTabPage0
        '
        Me.KinTabTabPage0.Controls.Add(Me.YpoEpil)
        Me.KinTabTabPage0.Controls.Add(Me.IadEidSk)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl0)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl1)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl3)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl2)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl4)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl74)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl5)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl6)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl7)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl8)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl9)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl10)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl11)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl12)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl13)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl14)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl15)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl16)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl17)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl18)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl19)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl20)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl21)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl22)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl23)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl24)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl25)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl26)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl27)
        Me.KinTabTabPage0.Controls.Add(Me.Cepon)
        Me.KinTabTabPage0.Controls.Add(Me.Eepon)
        Me.KinTabTabPage0.Controls.Add(Me.Eonoma)
        Me.KinTabTabPage0.Controls.Add(Me.EonomPat)
        Me.KinTabTabPage0.Controls.Add(Me.KepidLekt0)
        Me.KinTabTabPage0.Controls.Add(Me.KepidLekt1)
        Me.KinTabTabPage0.Controls.Add(Me.KepidLekt2)
        Me.KinTabTabPage0.Controls.Add(Me.KepidLekt3)
        Me.KinTabTabPage0.Controls.Add(Me.KepidLekt4)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl143)
        Me.KinTabTabPage0.Controls.Add(Me.Lbl189)
        Me.KinTabTabPage0.Controls.Add(Me.WarnLbl)
        Me.KinTabTabPage0.Controls.Add(Me.PrevKin)
        Me.KinTabTabPage0.Controls.Add(Me.NextKin)
        Me.KinTabTabPage0.Controls.Add(Me.Ccode)
        Me.KinTabTabPage0.Controls.Add(Me.Find0)
        Me.KinTabTabPage0.Controls.Add(Me.Ketos)
        Me.KinTabTabPage0.Controls.Add(Me.Kmonth)
        Me.KinTabTabPage0.Controls.Add(Me.Find1)
        Me.KinTabTabPage0.Controls.Add(Me.Ecode)
        Me.KinTabTabPage0.Controls.Add(Me.Find2)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt11)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt10)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt9)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt8)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt7)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt6)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt5)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt4)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt3)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt2)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt1)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt0)
        Me.KinTabTabPage0.Controls.Add(Me.Khmeres)
        Me.KinTabTabPage0.Controls.Add(Me.Kdays)
        Me.KinTabTabPage0.Controls.Add(Me.Khours0)
        Me.KinTabTabPage0.Controls.Add(Me.Khours1)
        Me.KinTabTabPage0.Controls.Add(Me.Khours2)
        Me.KinTabTabPage0.Controls.Add(Me.Khours3)
        Me.KinTabTabPage0.Controls.Add(Me.Khours4)
        Me.KinTabTabPage0.Controls.Add(Me.Khours5)
        Me.KinTabTabPage0.Controls.Add(Me.Khours6)
        Me.KinTabTabPage0.Controls.Add(Me.Khours7)
        Me.KinTabTabPage0.Controls.Add(Me.Khours8)
        Me.KinTabTabPage0.Controls.Add(Me.Khours9)
        Me.KinTabTabPage0.Controls.Add(Me.Khours10)
        Me.KinTabTabPage0.Controls.Add(Me.Khours11)
        Me.KinTabTabPage0.Controls.Add(Me.KhoursSyn0)
        Me.KinTabTabPage0.Controls.Add(Me.KhoursSyn1)
        Me.KinTabTabPage0.Controls.Add(Me.KhoursSyn2)
        Me.KinTabTabPage0.Controls.Add(Me.KhoursSyn3)
        Me.KinTabTabPage0.Controls.Add(Me.Kapod)
        Me.KinTabTabPage0.Controls.Add(Me.Kkyriak)
        Me.KinTabTabPage0.Controls.Add(Me.KepidCod0)
        Me.KinTabTabPage0.Controls.Add(Me.KepidAxia0)
        Me.KinTabTabPage0.Controls.Add(Me.Find3)
        Me.KinTabTabPage0.Controls.Add(Me.KepidCod1)
        Me.KinTabTabPage0.Controls.Add(Me.KepidAxia1)
        Me.KinTabTabPage0.Controls.Add(Me.Find4)
        Me.KinTabTabPage0.Controls.Add(Me.KepidCod2)
        Me.KinTabTabPage0.Controls.Add(Me.KepidAxia2)
        Me.KinTabTabPage0.Controls.Add(Me.Find5)
        Me.KinTabTabPage0.Controls.Add(Me.KepidCod3)
        Me.KinTabTabPage0.Controls.Add(Me.KepidAxia3)
        Me.KinTabTabPage0.Controls.Add(Me.Find6)
        Me.KinTabTabPage0.Controls.Add(Me.KepidCod4)
        Me.KinTabTabPage0.Controls.Add(Me.KepidAxia4)
        Me.KinTabTabPage0.Controls.Add(Me.Find7)
        Me.KinTabTabPage0.Controls.Add(Me.KdieHours)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia0)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia1)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia2)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia3)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia4)
        Me.KinTabTabPage0.Controls.Add(Me.Kadeia5)
        Me.KinTabTabPage0.Controls.Add(Me.Kefap0)
        Me.KinTabTabPage0.Controls.Add(Me.Kefap1)
        Me.KinTabTabPage0.Controls.Add(Me.Kprokat0)
        Me.KinTabTabPage0.Controls.Add(Me.Kprokat1)
        Me.KinTabTabPage0.Controls.Add(Me.Kprokat2)
        Me.KinTabTabPage0.Controls.Add(Me.Kprokat3)
        Me.KinTabTabPage0.Controls.Add(Me.Kdaneio)
        Me.KinTabTabPage0.Controls.Add(Me.Kanadrom)
        Me.KinTabTabPage0.Controls.Add(Me.Kprim)
        Me.KinTabTabPage0.Controls.Add(Me.Kisol)
        Me.KinTabTabPage0.Controls.Add(Me.KanStMon)
        Me.KinTabTabPage0.Controls.Add(Me.KanStEt)
        Me.KinTabTabPage0.Controls.Add(Me.KanEndMon)
        Me.KinTabTabPage0.Controls.Add(Me.KanEndEt)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt17)
        Me.KinTabTabPage0.Controls.Add(Me.KprStMon)
        Me.KinTabTabPage0.Controls.Add(Me.KprStEt)
        Me.KinTabTabPage0.Controls.Add(Me.KprEndMon)
        Me.KinTabTabPage0.Controls.Add(Me.KprEndEt)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt18)
        Me.KinTabTabPage0.Controls.Add(Me.KisStMon)
        Me.KinTabTabPage0.Controls.Add(Me.KisStEt)
        Me.KinTabTabPage0.Controls.Add(Me.KisEndMon)
        Me.KinTabTabPage0.Controls.Add(Me.KisEndEt)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt19)
        Me.KinTabTabPage0.Controls.Add(Me.Klockrec)
        Me.KinTabTabPage0.Controls.Add(Me.Khour)
        Me.KinTabTabPage0.Controls.Add(Me.Cal1)
        Me.KinTabTabPage0.Controls.Add(Me.Cal2)
        Me.KinTabTabPage0.Controls.Add(Me.Cal3)
        Me.KinTabTabPage0.Controls.Add(Me.Cal4)
        Me.KinTabTabPage0.Controls.Add(Me.Cal5)
        Me.KinTabTabPage0.Controls.Add(Me.Cal6)
        Me.KinTabTabPage0.Controls.Add(Me.Cal7)
        Me.KinTabTabPage0.Controls.Add(Me.Cal8)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt12)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt13)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt14)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt15)
        Me.KinTabTabPage0.Controls.Add(Me.Ktakt16)
        Me.KinTabTabPage0.Controls.Add(Me.CloseBut)
        Me.KinTabTabPage0.Controls.Add(Me.CalcYper)
        Me.KinTabTabPage0.Controls.Add(Me.ErgBut)
        Me.KinTabTabPage0.Controls.Add(Me.HmYper)
        Me.KinTabTabPage0.Controls.Add(Me.OresBut)
        Me.KinTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.KinTabTabPage0.Name = "KinTabTabPage0"
        Me.KinTabTabPage0.Size = New System.Drawing.Size(948, 498)
        Me.KinTabTabPage0.TabIndex = 0
        Me.KinTabTabPage0.Text = "Μισθοδοσία"
        '
        'IadEidSk
        '
        Me.IadEidSk.BackColor = System.Drawing.SystemColors.Control
        Me.IadEidSk.Cursor = System.Windows.Forms.Cursors.Default
        Me.IadEidSk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IadEidSk.Location = New System.Drawing.Point(498, 383)
        Me.IadEidSk.Name = "IadEidSk"
        Me.IadEidSk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IadEidSk.Size = New System.Drawing.Size(190, 18)
        Me.IadEidSk.TabIndex = 868
        Me.IadEidSk.Text = "Άδεια ειδικού σκοπού"
        Me.IadEidSk.UseVisualStyleBackColor = False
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
        Me.Lbl0.Size = New System.Drawing.Size(104, 18)
        Me.Lbl0.TabIndex = 458
        Me.Lbl0.Text = "Έτος/Μήνας:*"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 26)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(104, 18)
        Me.Lbl1.TabIndex = 459
        Me.Lbl1.Text = "Εταιρεία:  *"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(196, 2)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(129, 18)
        Me.Lbl3.TabIndex = 460
        Me.Lbl3.Text = "Είδος Αποδοχών:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 47)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(104, 18)
        Me.Lbl2.TabIndex = 462
        Me.Lbl2.Text = "Εργ/μενος: *"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 68)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(221, 18)
        Me.Lbl4.TabIndex = 464
        Me.Lbl4.Text = "Μισθοδοτούμενες Ημέρες :"
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(323, 68)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(117, 18)
        Me.Lbl74.TabIndex = 465
        Me.Lbl74.Text = "Ασφαλιστικές:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 110)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(221, 18)
        Me.Lbl5.TabIndex = 466
        Me.Lbl5.Text = "Υπερεργασία 1,25:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 131)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(221, 18)
        Me.Lbl6.TabIndex = 467
        Me.Lbl6.Text = "Υπερωρία 1,25:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 152)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(221, 18)
        Me.Lbl7.TabIndex = 468
        Me.Lbl7.Text = "Υπερωρία 1,50:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 173)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(221, 18)
        Me.Lbl8.TabIndex = 469
        Me.Lbl8.Text = "Υπερωρία 1,75:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 194)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(221, 18)
        Me.Lbl9.TabIndex = 470
        Me.Lbl9.Text = "Υπερωρία 2,00:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 215)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(221, 18)
        Me.Lbl10.TabIndex = 471
        Me.Lbl10.Text = "Νυχτερινές:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 236)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(221, 18)
        Me.Lbl11.TabIndex = 472
        Me.Lbl11.Text = "Κυριακές/Αργίες:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 257)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(221, 18)
        Me.Lbl12.TabIndex = 473
        Me.Lbl12.Text = "Νυχτ/νες Κυρ/κες-Αργίες:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 278)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(221, 18)
        Me.Lbl13.TabIndex = 474
        Me.Lbl13.Text = "Υπερωρία:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 299)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(221, 18)
        Me.Lbl14.TabIndex = 475
        Me.Lbl14.Text = "Υπερωρία Νυχτερινή:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 320)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(221, 18)
        Me.Lbl15.TabIndex = 476
        Me.Lbl15.Text = "Υπερωρία Κυριακές-Αργίες:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 341)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(221, 18)
        Me.Lbl16.TabIndex = 477
        Me.Lbl16.Text = "Υπερωρία Νυχτ.Κυρ.-Αργίες:"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(323, 89)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(117, 18)
        Me.Lbl17.TabIndex = 478
        Me.Lbl17.Text = "Κυριακές:"
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(500, 68)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(348, 18)
        Me.Lbl18.TabIndex = 479
        Me.Lbl18.Text = "Επιδόματα                          Αξία"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 362)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(221, 18)
        Me.Lbl19.TabIndex = 485
        Me.Lbl19.Text = "Ώρες διευθέτησης:"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 456)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(221, 18)
        Me.Lbl20.TabIndex = 486
        Me.Lbl20.Text = "Εφάπαξ αμοιβές:"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 383)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(221, 18)
        Me.Lbl21.TabIndex = 487
        Me.Lbl21.Text = "Άδεια ληφθείσα:"
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(425, 194)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(112, 18)
        Me.Lbl22.TabIndex = 488
        Me.Lbl22.Text = "Προκαταβολές:"
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(648, 194)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(95, 18)
        Me.Lbl23.TabIndex = 489
        Me.Lbl23.Text = "Δάνειο:"
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(414, 278)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(121, 18)
        Me.Lbl24.TabIndex = 490
        Me.Lbl24.Text = "Αναδρομικά:"
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(414, 299)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(121, 18)
        Me.Lbl25.TabIndex = 491
        Me.Lbl25.Text = "Πριμ:"
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(414, 320)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(121, 18)
        Me.Lbl26.TabIndex = 492
        Me.Lbl26.Text = "Επιδ.Ισολογ.:"
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(725, 254)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(138, 18)
        Me.Lbl27.TabIndex = 493
        Me.Lbl27.Text = "  Από      Έως     "
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(227, 26)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 449
        '
        'Eepon
        '
        Me.Eepon.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eepon.Location = New System.Drawing.Point(227, 47)
        Me.Eepon.Name = "Eepon"
        Me.Eepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon.Size = New System.Drawing.Size(296, 18)
        Me.Eepon.TabIndex = 446
        '
        'Eonoma
        '
        Me.Eonoma.BackColor = System.Drawing.SystemColors.Window
        Me.Eonoma.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eonoma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eonoma.Location = New System.Drawing.Point(527, 47)
        Me.Eonoma.Name = "Eonoma"
        Me.Eonoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eonoma.Size = New System.Drawing.Size(148, 18)
        Me.Eonoma.TabIndex = 447
        '
        'EonomPat
        '
        Me.EonomPat.BackColor = System.Drawing.SystemColors.Window
        Me.EonomPat.Cursor = System.Windows.Forms.Cursors.Default
        Me.EonomPat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EonomPat.Location = New System.Drawing.Point(679, 47)
        Me.EonomPat.Name = "EonomPat"
        Me.EonomPat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EonomPat.Size = New System.Drawing.Size(149, 18)
        Me.EonomPat.TabIndex = 448
        '
        'KepidLekt0
        '
        Me.KepidLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.KepidLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.KepidLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KepidLekt.SetIndex(Me.KepidLekt0, CType(0, Short))
        Me.KepidLekt0.Location = New System.Drawing.Point(546, 89)
        Me.KepidLekt0.Name = "KepidLekt0"
        Me.KepidLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KepidLekt0.Size = New System.Drawing.Size(197, 18)
        Me.KepidLekt0.TabIndex = 451
        '
        'KepidLekt1
        '
        Me.KepidLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.KepidLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KepidLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KepidLekt.SetIndex(Me.KepidLekt1, CType(1, Short))
        Me.KepidLekt1.Location = New System.Drawing.Point(546, 110)
        Me.KepidLekt1.Name = "KepidLekt1"
        Me.KepidLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KepidLekt1.Size = New System.Drawing.Size(197, 18)
        Me.KepidLekt1.TabIndex = 588
        '
        'KepidLekt2
        '
        Me.KepidLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.KepidLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KepidLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KepidLekt.SetIndex(Me.KepidLekt2, CType(2, Short))
        Me.KepidLekt2.Location = New System.Drawing.Point(546, 131)
        Me.KepidLekt2.Name = "KepidLekt2"
        Me.KepidLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KepidLekt2.Size = New System.Drawing.Size(197, 18)
        Me.KepidLekt2.TabIndex = 589
        '
        'KepidLekt3
        '
        Me.KepidLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.KepidLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.KepidLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KepidLekt.SetIndex(Me.KepidLekt3, CType(3, Short))
        Me.KepidLekt3.Location = New System.Drawing.Point(546, 152)
        Me.KepidLekt3.Name = "KepidLekt3"
        Me.KepidLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KepidLekt3.Size = New System.Drawing.Size(197, 18)
        Me.KepidLekt3.TabIndex = 590
        '
        'KepidLekt4
        '
        Me.KepidLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.KepidLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.KepidLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KepidLekt.SetIndex(Me.KepidLekt4, CType(4, Short))
        Me.KepidLekt4.Location = New System.Drawing.Point(546, 173)
        Me.KepidLekt4.Name = "KepidLekt4"
        Me.KepidLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KepidLekt4.Size = New System.Drawing.Size(197, 18)
        Me.KepidLekt4.TabIndex = 591
        '
        'Lbl143
        '
        Me.Lbl143.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl143.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl143, CType(143, Short))
        Me.Lbl143.Location = New System.Drawing.Point(728, 2)
        Me.Lbl143.Name = "Lbl143"
        Me.Lbl143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl143.Size = New System.Drawing.Size(127, 18)
        Me.Lbl143.TabIndex = 660
        Me.Lbl143.Text = "Κλειδ.Eγγρ.:"
        '
        'Lbl189
        '
        Me.Lbl189.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl189.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl189.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl189, CType(189, Short))
        Me.Lbl189.Location = New System.Drawing.Point(3, 89)
        Me.Lbl189.Name = "Lbl189"
        Me.Lbl189.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl189.Size = New System.Drawing.Size(221, 18)
        Me.Lbl189.TabIndex = 790
        Me.Lbl189.Text = "Ώρες παρουσίας/απουσίας :"
        '
        'WarnLbl
        '
        Me.WarnLbl.BackColor = System.Drawing.Color.Green
        Me.WarnLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.WarnLbl.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.WarnLbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WarnLbl.Location = New System.Drawing.Point(526, 2)
        Me.WarnLbl.Name = "WarnLbl"
        Me.WarnLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WarnLbl.Size = New System.Drawing.Size(198, 18)
        Me.WarnLbl.TabIndex = 843
        Me.WarnLbl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(130, 26)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(94, 15)
        Me.Ccode.TabIndex = 4
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(111, 4)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 457
        Me.Find0.TabStop = False
        '
        'Ketos
        '
        Me.Ketos.AcceptsReturn = True
        Me.Ketos.BackColor = System.Drawing.SystemColors.Window
        Me.Ketos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ketos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ketos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ketos.Location = New System.Drawing.Point(130, 4)
        Me.Ketos.MaxLength = 4
        Me.Ketos.Name = "Ketos"
        Me.Ketos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ketos.Size = New System.Drawing.Size(40, 15)
        Me.Ketos.TabIndex = 0
        Me.Ketos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kmonth
        '
        Me.Kmonth.AcceptsReturn = True
        Me.Kmonth.BackColor = System.Drawing.SystemColors.Window
        Me.Kmonth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kmonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kmonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kmonth.Location = New System.Drawing.Point(173, 4)
        Me.Kmonth.MaxLength = 2
        Me.Kmonth.Name = "Kmonth"
        Me.Kmonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kmonth.Size = New System.Drawing.Size(20, 15)
        Me.Kmonth.TabIndex = 1
        Me.Kmonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(111, 26)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 461
        Me.Find1.TabStop = False
        '
        'Ecode
        '
        Me.Ecode.AcceptsReturn = True
        Me.Ecode.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.Location = New System.Drawing.Point(130, 47)
        Me.Ecode.MaxLength = 10
        Me.Ecode.Name = "Ecode"
        Me.Ecode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode.Size = New System.Drawing.Size(94, 15)
        Me.Ecode.TabIndex = 5
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(111, 47)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 463
        Me.Find2.TabStop = False
        '
        'Ktakt11
        '
        Me.Ktakt11.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt11, CType(11, Short))
        Me.Ktakt11.Location = New System.Drawing.Point(288, 341)
        Me.Ktakt11.Name = "Ktakt11"
        Me.Ktakt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt11.Size = New System.Drawing.Size(64, 18)
        Me.Ktakt11.TabIndex = 36
        Me.Ktakt11.Text = "Τακτ"
        Me.Ktakt11.UseVisualStyleBackColor = False
        '
        'Ktakt10
        '
        Me.Ktakt10.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt10, CType(10, Short))
        Me.Ktakt10.Location = New System.Drawing.Point(288, 320)
        Me.Ktakt10.Name = "Ktakt10"
        Me.Ktakt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt10.Size = New System.Drawing.Size(64, 18)
        Me.Ktakt10.TabIndex = 33
        Me.Ktakt10.Text = "Τακτ"
        Me.Ktakt10.UseVisualStyleBackColor = False
        '
        'Ktakt9
        '
        Me.Ktakt9.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt9, CType(9, Short))
        Me.Ktakt9.Location = New System.Drawing.Point(288, 300)
        Me.Ktakt9.Name = "Ktakt9"
        Me.Ktakt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt9.Size = New System.Drawing.Size(64, 18)
        Me.Ktakt9.TabIndex = 30
        Me.Ktakt9.Text = "Τακτ"
        Me.Ktakt9.UseVisualStyleBackColor = False
        '
        'Ktakt8
        '
        Me.Ktakt8.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt8, CType(8, Short))
        Me.Ktakt8.Location = New System.Drawing.Point(288, 279)
        Me.Ktakt8.Name = "Ktakt8"
        Me.Ktakt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ktakt8.Size = New System.Drawing.Size(64, 18)
        Me.Ktakt8.TabIndex = 27
        Me.Ktakt8.Text = "Τακτ"
        Me.Ktakt8.UseVisualStyleBackColor = False
        '
        'Ktakt7
        '
        Me.Ktakt7.BackColor = System.Drawing.SystemColors.Control
        Me.Ktakt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ktakt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ktakt.SetIndex(Me.Ktakt7, CType(7, Short))
        Me.Ktakt7.Location = New System.Drawing.Point(288, 258)
        Me.Ktakt7.Name = "Ktakt7"
        Me.Ktakt7.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
End Class
