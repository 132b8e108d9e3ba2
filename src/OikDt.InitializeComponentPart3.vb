Partial Public Class OikDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.Oapol1.Location = New System.Drawing.Point(360, 151)
        Me.Oapol1.MaxLength = 2
        Me.Oapol1.Name = "Oapol1"
        Me.Oapol1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapol1.Size = New System.Drawing.Size(20, 15)
        Me.Oapol1.TabIndex = 18
        Me.Oapol1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Okyriak2.AcceptsReturn = True
        Me.Okyriak2.BackColor = System.Drawing.SystemColors.Window
        Me.Okyriak2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Okyriak2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Okyriak2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Okyriak.SetIndex(Me.Okyriak2, CType(2, Short))
        Me.Okyriak2.Location = New System.Drawing.Point(435, 172)
        Me.Okyriak2.MaxLength = 1
        Me.Okyriak2.Name = "Okyriak2"
        Me.Okyriak2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Okyriak2.Size = New System.Drawing.Size(14, 15)
        Me.Okyriak2.TabIndex = 26
        Me.Okyriak2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oapol2.AcceptsReturn = True
        Me.Oapol2.BackColor = System.Drawing.SystemColors.Window
        Me.Oapol2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapol2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapol2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapol.SetIndex(Me.Oapol2, CType(2, Short))
        Me.Oapol2.Location = New System.Drawing.Point(360, 172)
        Me.Oapol2.MaxLength = 2
        Me.Oapol2.Name = "Oapol2"
        Me.Oapol2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapol2.Size = New System.Drawing.Size(20, 15)
        Me.Oapol2.TabIndex = 25
        Me.Oapol2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Okyriak3.AcceptsReturn = True
        Me.Okyriak3.BackColor = System.Drawing.SystemColors.Window
        Me.Okyriak3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Okyriak3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Okyriak3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Okyriak.SetIndex(Me.Okyriak3, CType(3, Short))
        Me.Okyriak3.Location = New System.Drawing.Point(435, 193)
        Me.Okyriak3.MaxLength = 1
        Me.Okyriak3.Name = "Okyriak3"
        Me.Okyriak3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Okyriak3.Size = New System.Drawing.Size(14, 15)
        Me.Okyriak3.TabIndex = 33
        Me.Okyriak3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oapol3.AcceptsReturn = True
        Me.Oapol3.BackColor = System.Drawing.SystemColors.Window
        Me.Oapol3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapol3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapol3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapol.SetIndex(Me.Oapol3, CType(3, Short))
        Me.Oapol3.Location = New System.Drawing.Point(360, 193)
        Me.Oapol3.MaxLength = 2
        Me.Oapol3.Name = "Oapol3"
        Me.Oapol3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapol3.Size = New System.Drawing.Size(20, 15)
        Me.Oapol3.TabIndex = 32
        Me.Oapol3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oapod.BackColor = System.Drawing.SystemColors.Window
        Me.Oapod.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oapod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Oapod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapod.Items.AddRange(New Object() {"Τακτικές", "Αναδρομικά"})
        Me.Oapod.Location = New System.Drawing.Point(813, 44)
        Me.Oapod.Name = "Oapod"
        Me.Oapod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapod.Size = New System.Drawing.Size(105, 24)
        Me.Oapod.TabIndex = 7
        Me.Oprokat0.AcceptsReturn = True
        Me.Oprokat0.BackColor = System.Drawing.SystemColors.Window
        Me.Oprokat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oprokat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oprokat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oprokat.SetIndex(Me.Oprokat0, CType(0, Short))
        Me.Oprokat0.Location = New System.Drawing.Point(483, 130)
        Me.Oprokat0.MaxLength = 10
        Me.Oprokat0.Name = "Oprokat0"
        Me.Oprokat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprokat0.Size = New System.Drawing.Size(99, 15)
        Me.Oprokat0.TabIndex = 13
        Me.Oprokat0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oprokat1.AcceptsReturn = True
        Me.Oprokat1.BackColor = System.Drawing.SystemColors.Window
        Me.Oprokat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oprokat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oprokat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oprokat.SetIndex(Me.Oprokat1, CType(1, Short))
        Me.Oprokat1.Location = New System.Drawing.Point(483, 151)
        Me.Oprokat1.MaxLength = 10
        Me.Oprokat1.Name = "Oprokat1"
        Me.Oprokat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprokat1.Size = New System.Drawing.Size(99, 15)
        Me.Oprokat1.TabIndex = 20
        Me.Oprokat1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oprokat2.AcceptsReturn = True
        Me.Oprokat2.BackColor = System.Drawing.SystemColors.Window
        Me.Oprokat2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oprokat2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oprokat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oprokat.SetIndex(Me.Oprokat2, CType(2, Short))
        Me.Oprokat2.Location = New System.Drawing.Point(483, 172)
        Me.Oprokat2.MaxLength = 10
        Me.Oprokat2.Name = "Oprokat2"
        Me.Oprokat2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprokat2.Size = New System.Drawing.Size(99, 15)
        Me.Oprokat2.TabIndex = 27
        Me.Oprokat2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oprokat3.AcceptsReturn = True
        Me.Oprokat3.BackColor = System.Drawing.SystemColors.Window
        Me.Oprokat3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oprokat3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oprokat3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oprokat.SetIndex(Me.Oprokat3, CType(3, Short))
        Me.Oprokat3.Location = New System.Drawing.Point(483, 193)
        Me.Oprokat3.MaxLength = 10
        Me.Oprokat3.Name = "Oprokat3"
        Me.Oprokat3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprokat3.Size = New System.Drawing.Size(99, 15)
        Me.Oprokat3.TabIndex = 34
        Me.Oprokat3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oprtpro0.BackColor = System.Drawing.SystemColors.Control
        Me.Oprtpro0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oprtpro0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oprtpro.SetIndex(Me.Oprtpro0, CType(0, Short))
        Me.Oprtpro0.Location = New System.Drawing.Point(585, 130)
        Me.Oprtpro0.Name = "Oprtpro0"
        Me.Oprtpro0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprtpro0.Size = New System.Drawing.Size(82, 18)
        Me.Oprtpro0.TabIndex = 14
        Me.Oprtpro0.Text = "Εκτυπ."
        Me.Oprtpro0.UseVisualStyleBackColor = False
        Me.Oprtpro1.BackColor = System.Drawing.SystemColors.Control
        Me.Oprtpro1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oprtpro1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oprtpro.SetIndex(Me.Oprtpro1, CType(1, Short))
        Me.Oprtpro1.Location = New System.Drawing.Point(585, 151)
        Me.Oprtpro1.Name = "Oprtpro1"
        Me.Oprtpro1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprtpro1.Size = New System.Drawing.Size(82, 18)
        Me.Oprtpro1.TabIndex = 21
        Me.Oprtpro1.Text = "Εκτυπ."
        Me.Oprtpro1.UseVisualStyleBackColor = False
        Me.Oprtpro2.BackColor = System.Drawing.SystemColors.Control
        Me.Oprtpro2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oprtpro2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oprtpro.SetIndex(Me.Oprtpro2, CType(2, Short))
        Me.Oprtpro2.Location = New System.Drawing.Point(585, 172)
        Me.Oprtpro2.Name = "Oprtpro2"
        Me.Oprtpro2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprtpro2.Size = New System.Drawing.Size(82, 18)
        Me.Oprtpro2.TabIndex = 28
        Me.Oprtpro2.Text = "Εκτυπ."
        Me.Oprtpro2.UseVisualStyleBackColor = False
        Me.Oprtpro3.BackColor = System.Drawing.SystemColors.Control
        Me.Oprtpro3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oprtpro3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oprtpro.SetIndex(Me.Oprtpro3, CType(3, Short))
        Me.Oprtpro3.Location = New System.Drawing.Point(585, 193)
        Me.Oprtpro3.Name = "Oprtpro3"
        Me.Oprtpro3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oprtpro3.Size = New System.Drawing.Size(82, 18)
        Me.Oprtpro3.TabIndex = 35
        Me.Oprtpro3.Text = "Εκτυπ."
        Me.Oprtpro3.UseVisualStyleBackColor = False
        Me.OikTabTabPage1.Controls.Add(Me.Osfmy)
        Me.OikTabTabPage1.Controls.Add(Me.OtamLekt1)
        Me.OikTabTabPage1.Controls.Add(Me.OtamLekt0)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx_1)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx_1)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx0)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx0)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl55)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl54)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl53)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl51)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl50)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl34)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl47)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl46)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl45)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl44)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl43)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl42)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl41)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl40)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl35)
        Me.OikTabTabPage1.Controls.Add(Me.Lbl201)
        Me.OikTabTabPage1.Controls.Add(Me.Ofmy1)
        Me.OikTabTabPage1.Controls.Add(Me.Ofmy0)
        Me.OikTabTabPage1.Controls.Add(Me.OergodOga)
        Me.OikTabTabPage1.Controls.Add(Me.OergazOga)
        Me.OikTabTabPage1.Controls.Add(Me.OergodXart)
        Me.OikTabTabPage1.Controls.Add(Me.OergazXart)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia3)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx21)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx11)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx21)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx11)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx20)
        Me.OikTabTabPage1.Controls.Add(Me.OergodAx10)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx20)
        Me.OikTabTabPage1.Controls.Add(Me.OergazAx10)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia7)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia6)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia5)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia4)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia_3)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia2)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia1)
        Me.OikTabTabPage1.Controls.Add(Me.Oaxia0)
        Me.OikTabTabPage1.Controls.Add(Me.Omisthos)
        Me.OikTabTabPage1.Controls.Add(Me.ReCalcBut)
        Me.OikTabTabPage1.Controls.Add(Me.OeisfAll)
        Me.OikTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.OikTabTabPage1.Name = "OikTabTabPage1"
        Me.OikTabTabPage1.Size = New System.Drawing.Size(952, 407)
        Me.OikTabTabPage1.TabIndex = 1
        Me.OikTabTabPage1.Text = "Αποτελέσματα"
        Me.Osfmy.BackColor = System.Drawing.SystemColors.Window
        Me.Osfmy.Cursor = System.Windows.Forms.Cursors.Default
        Me.Osfmy.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Osfmy.Location = New System.Drawing.Point(795, 151)
        Me.Osfmy.Name = "Osfmy"
        Me.Osfmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osfmy.Size = New System.Drawing.Size(99, 18)
        Me.Osfmy.TabIndex = 225
        Me.Osfmy.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.OtamLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.OtamLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtamLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtamLekt.SetIndex(Me.OtamLekt1, CType(1, Short))
        Me.OtamLekt1.Location = New System.Drawing.Point(332, 67)
        Me.OtamLekt1.Name = "OtamLekt1"
        Me.OtamLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtamLekt1.Size = New System.Drawing.Size(247, 18)
        Me.OtamLekt1.TabIndex = 226
        Me.OtamLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.OtamLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OtamLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OtamLekt.SetIndex(Me.OtamLekt0, CType(0, Short))
        Me.OtamLekt0.Location = New System.Drawing.Point(332, 25)
        Me.OtamLekt0.Name = "OtamLekt0"
        Me.OtamLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OtamLekt0.Size = New System.Drawing.Size(247, 18)
        Me.OtamLekt0.TabIndex = 227
        Me.OergodAx_1.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OergodAx_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OergodAx.SetIndex(Me.OergodAx_1, CType(1, Short))
        Me.OergodAx_1.Location = New System.Drawing.Point(793, 88)
        Me.OergodAx_1.Name = "OergodAx_1"
        Me.OergodAx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx_1.Size = New System.Drawing.Size(99, 18)
        Me.OergodAx_1.TabIndex = 228
        Me.OergodAx_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.OergazAx_1.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OergazAx_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OergazAx.SetIndex(Me.OergazAx_1, CType(1, Short))
        Me.OergazAx_1.Location = New System.Drawing.Point(793, 67)
        Me.OergazAx_1.Name = "OergazAx_1"
        Me.OergazAx_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx_1.Size = New System.Drawing.Size(99, 18)
        Me.OergazAx_1.TabIndex = 229
        Me.OergazAx_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.OergodAx0.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OergodAx0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OergodAx.SetIndex(Me.OergodAx0, CType(0, Short))
        Me.OergodAx0.Location = New System.Drawing.Point(793, 46)
        Me.OergodAx0.Name = "OergodAx0"
        Me.OergodAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx0.Size = New System.Drawing.Size(99, 18)
        Me.OergodAx0.TabIndex = 230
        Me.OergodAx0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.OergazAx0.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OergazAx0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OergazAx.SetIndex(Me.OergazAx0, CType(0, Short))
        Me.OergazAx0.Location = New System.Drawing.Point(793, 25)
        Me.OergazAx0.Name = "OergazAx0"
        Me.OergazAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx0.Size = New System.Drawing.Size(99, 18)
        Me.OergazAx0.TabIndex = 231
        Me.OergazAx0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Lbl55.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl55, CType(55, Short))
        Me.Lbl55.Location = New System.Drawing.Point(324, 151)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl55.Size = New System.Drawing.Size(255, 18)
        Me.Lbl55.TabIndex = 232
        Me.Lbl55.Text = "Φόρος τακτικών/έκτακτων αποδ.:"
        Me.Lbl54.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl54, CType(54, Short))
        Me.Lbl54.Location = New System.Drawing.Point(456, 130)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl54.Size = New System.Drawing.Size(123, 18)
        Me.Lbl54.TabIndex = 233
        Me.Lbl54.Text = "ΟΓΑ Χαρτ/μου:"
        Me.Lbl53.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl53, CType(53, Short))
        Me.Lbl53.Location = New System.Drawing.Point(456, 109)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl53.Size = New System.Drawing.Size(123, 18)
        Me.Lbl53.TabIndex = 234
        Me.Lbl53.Text = "Χαρτόσημο:"
        Me.Lbl51.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl51, CType(51, Short))
        Me.Lbl51.Location = New System.Drawing.Point(321, 4)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl51.Size = New System.Drawing.Size(575, 18)
        Me.Lbl51.TabIndex = 235
        Me.Lbl51.Text = "Κρατήσεις (Εργαζόμενου/εργοδότη)   Τακτικών    Ασθενείας     Σύνολο"
        Me.Lbl50.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl50, CType(50, Short))
        Me.Lbl50.Location = New System.Drawing.Point(3, 4)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl50.Size = New System.Drawing.Size(214, 18)
        Me.Lbl50.TabIndex = 236
        Me.Lbl50.Text = "Ανάλυση Αποδοχών"
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(3, 214)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(214, 18)
        Me.Lbl34.TabIndex = 237
        Me.Lbl34.Text = "Αποδοχές Ασθενείας:"
        Me.Lbl47.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl47, CType(47, Short))
        Me.Lbl47.Location = New System.Drawing.Point(3, 46)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl47.Size = New System.Drawing.Size(214, 18)
        Me.Lbl47.TabIndex = 238
        Me.Lbl47.Text = "Υπερεργασία 1,25:"
        Me.Lbl46.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl46, CType(46, Short))
        Me.Lbl46.Location = New System.Drawing.Point(3, 67)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl46.Size = New System.Drawing.Size(214, 18)
        Me.Lbl46.TabIndex = 239
        Me.Lbl46.Text = "Υπερωρία 1,25:"
        Me.Lbl45.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl45, CType(45, Short))
        Me.Lbl45.Location = New System.Drawing.Point(3, 88)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl45.Size = New System.Drawing.Size(214, 18)
        Me.Lbl45.TabIndex = 240
        Me.Lbl45.Text = "Υπερωρία 1,50:"
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl44, CType(44, Short))
        Me.Lbl44.Location = New System.Drawing.Point(3, 109)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(214, 18)
        Me.Lbl44.TabIndex = 241
        Me.Lbl44.Text = "Υπερωρία 1,75:"
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(3, 130)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(214, 18)
        Me.Lbl43.TabIndex = 242
        Me.Lbl43.Text = "Υπερωρία 2,00:"
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(3, 151)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(214, 18)
        Me.Lbl42.TabIndex = 243
        Me.Lbl42.Text = "Νυχτερινές:"
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(3, 172)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(214, 18)
        Me.Lbl41.TabIndex = 244
        Me.Lbl41.Text = "Κυριακές/Αργίες:"
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(3, 193)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(214, 18)
        Me.Lbl40.TabIndex = 245
        Me.Lbl40.Text = "Νυχτ/νες Κυρ/κες-Αργίες:"
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(3, 25)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(214, 18)
        Me.Lbl35.TabIndex = 246
        Me.Lbl35.Text = "Βασικές Αποδοχές:"
        Me.Lbl201.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl201.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl201.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl201, CType(201, Short))
        Me.Lbl201.Location = New System.Drawing.Point(432, 172)
        Me.Lbl201.Name = "Lbl201"
        Me.Lbl201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl201.Size = New System.Drawing.Size(147, 18)
        Me.Lbl201.TabIndex = 341
        Me.Lbl201.Text = "Εισφορά Αλληλ.:"
        Me.Ofmy1.AcceptsReturn = True
        Me.Ofmy1.BackColor = System.Drawing.SystemColors.Window
        Me.Ofmy1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ofmy1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ofmy1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ofmy.SetIndex(Me.Ofmy1, CType(1, Short))
        Me.Ofmy1.Location = New System.Drawing.Point(690, 151)
        Me.Ofmy1.MaxLength = 10
        Me.Ofmy1.Name = "Ofmy1"
        Me.Ofmy1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ofmy1.Size = New System.Drawing.Size(99, 15)
        Me.Ofmy1.TabIndex = 100
        Me.Ofmy1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Ofmy0.AcceptsReturn = True
        Me.Ofmy0.BackColor = System.Drawing.SystemColors.Window
        Me.Ofmy0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ofmy0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ofmy0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ofmy.SetIndex(Me.Ofmy0, CType(0, Short))
        Me.Ofmy0.Location = New System.Drawing.Point(585, 151)
        Me.Ofmy0.MaxLength = 10
        Me.Ofmy0.Name = "Ofmy0"
        Me.Ofmy0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ofmy0.Size = New System.Drawing.Size(99, 15)
        Me.Ofmy0.TabIndex = 99
        Me.Ofmy0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodOga.AcceptsReturn = True
        Me.OergodOga.BackColor = System.Drawing.SystemColors.Window
        Me.OergodOga.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodOga.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodOga.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodOga.Location = New System.Drawing.Point(690, 130)
        Me.OergodOga.MaxLength = 10
        Me.OergodOga.Name = "OergodOga"
        Me.OergodOga.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodOga.Size = New System.Drawing.Size(99, 15)
        Me.OergodOga.TabIndex = 98
        Me.OergodOga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazOga.AcceptsReturn = True
        Me.OergazOga.BackColor = System.Drawing.SystemColors.Window
        Me.OergazOga.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazOga.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazOga.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazOga.Location = New System.Drawing.Point(585, 130)
        Me.OergazOga.MaxLength = 10
        Me.OergazOga.Name = "OergazOga"
        Me.OergazOga.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazOga.Size = New System.Drawing.Size(99, 15)
        Me.OergazOga.TabIndex = 97
        Me.OergazOga.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodXart.AcceptsReturn = True
        Me.OergodXart.BackColor = System.Drawing.SystemColors.Window
        Me.OergodXart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodXart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodXart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodXart.Location = New System.Drawing.Point(690, 109)
        Me.OergodXart.MaxLength = 10
        Me.OergodXart.Name = "OergodXart"
        Me.OergodXart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodXart.Size = New System.Drawing.Size(99, 15)
        Me.OergodXart.TabIndex = 96
        Me.OergodXart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazXart.AcceptsReturn = True
        Me.OergazXart.BackColor = System.Drawing.SystemColors.Window
        Me.OergazXart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazXart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazXart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazXart.Location = New System.Drawing.Point(585, 109)
        Me.OergazXart.MaxLength = 10
        Me.OergazXart.Name = "OergazXart"
        Me.OergazXart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazXart.Size = New System.Drawing.Size(99, 15)
        Me.OergazXart.TabIndex = 95
        Me.OergazXart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia3.AcceptsReturn = True
        Me.Oaxia3.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia3.Location = New System.Drawing.Point(219, 214)
        Me.Oaxia3.MaxLength = 10
        Me.Oaxia3.Name = "Oaxia3"
        Me.Oaxia3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia3.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia3.TabIndex = 86
        Me.Oaxia3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodAx21.AcceptsReturn = True
        Me.OergodAx21.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodAx21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodAx21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodAx2.SetIndex(Me.OergodAx21, CType(1, Short))
        Me.OergodAx21.Location = New System.Drawing.Point(690, 88)
        Me.OergodAx21.MaxLength = 10
        Me.OergodAx21.Name = "OergodAx21"
        Me.OergodAx21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx21.Size = New System.Drawing.Size(99, 15)
        Me.OergodAx21.TabIndex = 94
        Me.OergodAx21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodAx11.AcceptsReturn = True
        Me.OergodAx11.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodAx11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodAx11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodAx1.SetIndex(Me.OergodAx11, CType(1, Short))
        Me.OergodAx11.Location = New System.Drawing.Point(585, 88)
        Me.OergodAx11.MaxLength = 10
        Me.OergodAx11.Name = "OergodAx11"
        Me.OergodAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx11.Size = New System.Drawing.Size(99, 15)
        Me.OergodAx11.TabIndex = 93
        Me.OergodAx11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazAx21.AcceptsReturn = True
        Me.OergazAx21.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazAx21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazAx21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazAx2.SetIndex(Me.OergazAx21, CType(1, Short))
        Me.OergazAx21.Location = New System.Drawing.Point(690, 67)
        Me.OergazAx21.MaxLength = 10
        Me.OergazAx21.Name = "OergazAx21"
        Me.OergazAx21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx21.Size = New System.Drawing.Size(99, 15)
        Me.OergazAx21.TabIndex = 92
        Me.OergazAx21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazAx11.AcceptsReturn = True
        Me.OergazAx11.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazAx11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazAx11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazAx1.SetIndex(Me.OergazAx11, CType(1, Short))
        Me.OergazAx11.Location = New System.Drawing.Point(585, 67)
        Me.OergazAx11.MaxLength = 10
        Me.OergazAx11.Name = "OergazAx11"
        Me.OergazAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx11.Size = New System.Drawing.Size(99, 15)
        Me.OergazAx11.TabIndex = 91
        Me.OergazAx11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodAx20.AcceptsReturn = True
        Me.OergodAx20.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodAx20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodAx20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodAx2.SetIndex(Me.OergodAx20, CType(0, Short))
        Me.OergodAx20.Location = New System.Drawing.Point(690, 46)
        Me.OergodAx20.MaxLength = 10
        Me.OergodAx20.Name = "OergodAx20"
        Me.OergodAx20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx20.Size = New System.Drawing.Size(99, 15)
        Me.OergodAx20.TabIndex = 90
        Me.OergodAx20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergodAx10.AcceptsReturn = True
        Me.OergodAx10.BackColor = System.Drawing.SystemColors.Window
        Me.OergodAx10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergodAx10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergodAx10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergodAx1.SetIndex(Me.OergodAx10, CType(0, Short))
        Me.OergodAx10.Location = New System.Drawing.Point(585, 46)
        Me.OergodAx10.MaxLength = 10
        Me.OergodAx10.Name = "OergodAx10"
        Me.OergodAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergodAx10.Size = New System.Drawing.Size(99, 15)
        Me.OergodAx10.TabIndex = 89
        Me.OergodAx10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazAx20.AcceptsReturn = True
        Me.OergazAx20.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazAx20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazAx20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazAx2.SetIndex(Me.OergazAx20, CType(0, Short))
        Me.OergazAx20.Location = New System.Drawing.Point(690, 25)
        Me.OergazAx20.MaxLength = 10
        Me.OergazAx20.Name = "OergazAx20"
        Me.OergazAx20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx20.Size = New System.Drawing.Size(99, 15)
        Me.OergazAx20.TabIndex = 88
        Me.OergazAx20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OergazAx10.AcceptsReturn = True
        Me.OergazAx10.BackColor = System.Drawing.SystemColors.Window
        Me.OergazAx10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OergazAx10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OergazAx10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OergazAx1.SetIndex(Me.OergazAx10, CType(0, Short))
        Me.OergazAx10.Location = New System.Drawing.Point(585, 25)
        Me.OergazAx10.MaxLength = 10
        Me.OergazAx10.Name = "OergazAx10"
        Me.OergazAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OergazAx10.Size = New System.Drawing.Size(99, 15)
        Me.OergazAx10.TabIndex = 87
        Me.OergazAx10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia7.AcceptsReturn = True
        Me.Oaxia7.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia7, CType(7, Short))
        Me.Oaxia7.Location = New System.Drawing.Point(219, 193)
        Me.Oaxia7.MaxLength = 10
        Me.Oaxia7.Name = "Oaxia7"
        Me.Oaxia7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia7.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia7.TabIndex = 85
        Me.Oaxia7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia6.AcceptsReturn = True
        Me.Oaxia6.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia6, CType(6, Short))
        Me.Oaxia6.Location = New System.Drawing.Point(219, 172)
        Me.Oaxia6.MaxLength = 10
        Me.Oaxia6.Name = "Oaxia6"
        Me.Oaxia6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia6.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia6.TabIndex = 84
        Me.Oaxia6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia5.AcceptsReturn = True
        Me.Oaxia5.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia5, CType(5, Short))
        Me.Oaxia5.Location = New System.Drawing.Point(219, 151)
        Me.Oaxia5.MaxLength = 10
        Me.Oaxia5.Name = "Oaxia5"
        Me.Oaxia5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia5.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia5.TabIndex = 83
        Me.Oaxia5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia4.AcceptsReturn = True
        Me.Oaxia4.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia4, CType(4, Short))
        Me.Oaxia4.Location = New System.Drawing.Point(219, 130)
        Me.Oaxia4.MaxLength = 10
        Me.Oaxia4.Name = "Oaxia4"
        Me.Oaxia4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia4.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia4.TabIndex = 82
        Me.Oaxia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia_3.AcceptsReturn = True
        Me.Oaxia_3.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia_3, CType(3, Short))
        Me.Oaxia_3.Location = New System.Drawing.Point(219, 109)
        Me.Oaxia_3.MaxLength = 10
        Me.Oaxia_3.Name = "Oaxia_3"
        Me.Oaxia_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia_3.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia_3.TabIndex = 81
        Me.Oaxia_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia2.AcceptsReturn = True
        Me.Oaxia2.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia2, CType(2, Short))
        Me.Oaxia2.Location = New System.Drawing.Point(219, 88)
        Me.Oaxia2.MaxLength = 10
        Me.Oaxia2.Name = "Oaxia2"
        Me.Oaxia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia2.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia2.TabIndex = 80
        Me.Oaxia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia1.AcceptsReturn = True
        Me.Oaxia1.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia1, CType(1, Short))
        Me.Oaxia1.Location = New System.Drawing.Point(219, 67)
        Me.Oaxia1.MaxLength = 10
        Me.Oaxia1.Name = "Oaxia1"
        Me.Oaxia1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia1.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia1.TabIndex = 79
        Me.Oaxia1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Oaxia0.AcceptsReturn = True
        Me.Oaxia0.BackColor = System.Drawing.SystemColors.Window
        Me.Oaxia0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oaxia0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oaxia0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oaxia.SetIndex(Me.Oaxia0, CType(0, Short))
        Me.Oaxia0.Location = New System.Drawing.Point(219, 46)
        Me.Oaxia0.MaxLength = 10
        Me.Oaxia0.Name = "Oaxia0"
        Me.Oaxia0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oaxia0.Size = New System.Drawing.Size(99, 15)
        Me.Oaxia0.TabIndex = 78
        Me.Oaxia0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Omisthos.AcceptsReturn = True
        Me.Omisthos.BackColor = System.Drawing.SystemColors.Window
        Me.Omisthos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Omisthos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Omisthos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Omisthos.Location = New System.Drawing.Point(219, 25)
        Me.Omisthos.MaxLength = 10
        Me.Omisthos.Name = "Omisthos"
        Me.Omisthos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Omisthos.Size = New System.Drawing.Size(99, 15)
        Me.Omisthos.TabIndex = 77
        Me.Omisthos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OeisfAll.AcceptsReturn = True
        Me.OeisfAll.BackColor = System.Drawing.SystemColors.Window
        Me.OeisfAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OeisfAll.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OeisfAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OeisfAll.Location = New System.Drawing.Point(585, 172)
        Me.OeisfAll.MaxLength = 10
        Me.OeisfAll.Name = "OeisfAll"
        Me.OeisfAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OeisfAll.Size = New System.Drawing.Size(82, 15)
        Me.OeisfAll.TabIndex = 101
        Me.OeisfAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.OikTabTabPage2.Controls.Add(Me.TaktBut)
        Me.OikTabTabPage2.Controls.Add(Me.AsthBut)
        Me.OikTabTabPage2.Controls.Add(Me.Oscode)
        Me.OikTabTabPage2.Controls.Add(Me.Ospin)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo0)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo1)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo2)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo3)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo4)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo5)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo6)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo8)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo10)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo11)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo12)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo13)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo14)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo15)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo16)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo17)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo18)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo19)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo20)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo21)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo22)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo23)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo24)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo25)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo26)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo27)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo28)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo29)
        Me.OikTabTabPage2.Controls.Add(Me.Osmon)
        Me.OikTabTabPage2.Controls.Add(Me.Osetos)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo9)
        Me.OikTabTabPage2.Controls.Add(Me.Osposo7)
        Me.OikTabTabPage2.Controls.Add(Me.Lbl58)
        Me.OikTabTabPage2.Controls.Add(Me.Lbl59)
        Me.OikTabTabPage2.Controls.Add(Me.Lbl64)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbLekt)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt14)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt13)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt12)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt11)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt10)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt9)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt8)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt7)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt6)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt5)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt4)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt3)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt2)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt1)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt0)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt29)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt28)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt27)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt26)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt25)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt24)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt23)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt22)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt21)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt20)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt19)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt18)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt17)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt16)
        Me.OikTabTabPage2.Controls.Add(Me.OsymbEpiLekt15)
        Me.OikTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.OikTabTabPage2.Name = "OikTabTabPage2"
        Me.OikTabTabPage2.Size = New System.Drawing.Size(952, 407)
        Me.OikTabTabPage2.TabIndex = 2
        Me.OikTabTabPage2.Text = "Σύμβαση"
        Me.TaktBut.BackColor = System.Drawing.SystemColors.Control
        Me.TaktBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.TaktBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TaktBut.Location = New System.Drawing.Point(3, 382)
        Me.TaktBut.Name = "TaktBut"
        Me.TaktBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TaktBut.Size = New System.Drawing.Size(82, 22)
        Me.TaktBut.TabIndex = 328
        Me.TaktBut.Text = "Τακτικών"
        Me.TaktBut.UseVisualStyleBackColor = False
        Me.AsthBut.BackColor = System.Drawing.SystemColors.Control
        Me.AsthBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.AsthBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AsthBut.Location = New System.Drawing.Point(87, 382)
        Me.AsthBut.Name = "AsthBut"
        Me.AsthBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AsthBut.Size = New System.Drawing.Size(88, 22)
        Me.AsthBut.TabIndex = 327
        Me.AsthBut.Text = "Ασθενείας"
        Me.AsthBut.UseVisualStyleBackColor = False
        Me.Oscode.AcceptsReturn = True
        Me.Oscode.BackColor = System.Drawing.SystemColors.Window
        Me.Oscode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oscode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oscode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oscode.Location = New System.Drawing.Point(180, 4)
        Me.Oscode.MaxLength = 4
        Me.Oscode.Name = "Oscode"
        Me.Oscode.ReadOnly = True
        Me.Oscode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oscode.Size = New System.Drawing.Size(40, 15)
        Me.Oscode.TabIndex = 102
        Me.Ospin.AcceptsReturn = True
        Me.Ospin.BackColor = System.Drawing.SystemColors.Window
        Me.Ospin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ospin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ospin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ospin.Location = New System.Drawing.Point(226, 4)
        Me.Ospin.MaxLength = 2
        Me.Ospin.Name = "Ospin"
        Me.Ospin.ReadOnly = True
        Me.Ospin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ospin.Size = New System.Drawing.Size(20, 15)
        Me.Ospin.TabIndex = 103
        Me.Osposo0.AcceptsReturn = True
        Me.Osposo0.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo0, CType(0, Short))
        Me.Osposo0.Location = New System.Drawing.Point(303, 67)
        Me.Osposo0.MaxLength = 10
        Me.Osposo0.Name = "Osposo0"
        Me.Osposo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo0.Size = New System.Drawing.Size(99, 15)
        Me.Osposo0.TabIndex = 106
        Me.Osposo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo1.AcceptsReturn = True
        Me.Osposo1.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo1, CType(1, Short))
        Me.Osposo1.Location = New System.Drawing.Point(303, 88)
        Me.Osposo1.MaxLength = 10
        Me.Osposo1.Name = "Osposo1"
        Me.Osposo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo1.Size = New System.Drawing.Size(99, 15)
        Me.Osposo1.TabIndex = 107
        Me.Osposo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo2.AcceptsReturn = True
        Me.Osposo2.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo2, CType(2, Short))
        Me.Osposo2.Location = New System.Drawing.Point(303, 109)
        Me.Osposo2.MaxLength = 10
        Me.Osposo2.Name = "Osposo2"
        Me.Osposo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo2.Size = New System.Drawing.Size(99, 15)
        Me.Osposo2.TabIndex = 108
        Me.Osposo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo3.AcceptsReturn = True
        Me.Osposo3.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo3, CType(3, Short))
        Me.Osposo3.Location = New System.Drawing.Point(303, 130)
        Me.Osposo3.MaxLength = 10
        Me.Osposo3.Name = "Osposo3"
        Me.Osposo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo3.Size = New System.Drawing.Size(99, 15)
        Me.Osposo3.TabIndex = 109
        Me.Osposo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo4.AcceptsReturn = True
        Me.Osposo4.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo4, CType(4, Short))
        Me.Osposo4.Location = New System.Drawing.Point(303, 151)
        Me.Osposo4.MaxLength = 10
        Me.Osposo4.Name = "Osposo4"
        Me.Osposo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo4.Size = New System.Drawing.Size(99, 15)
        Me.Osposo4.TabIndex = 110
        Me.Osposo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo5.AcceptsReturn = True
        Me.Osposo5.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo5, CType(5, Short))
        Me.Osposo5.Location = New System.Drawing.Point(303, 172)
        Me.Osposo5.MaxLength = 10
        Me.Osposo5.Name = "Osposo5"
        Me.Osposo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo5.Size = New System.Drawing.Size(99, 15)
        Me.Osposo5.TabIndex = 111
        Me.Osposo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo6.AcceptsReturn = True
        Me.Osposo6.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo6, CType(6, Short))
        Me.Osposo6.Location = New System.Drawing.Point(303, 193)
        Me.Osposo6.MaxLength = 10
        Me.Osposo6.Name = "Osposo6"
        Me.Osposo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Osposo6.Size = New System.Drawing.Size(99, 15)
        Me.Osposo6.TabIndex = 112
        Me.Osposo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Osposo8.AcceptsReturn = True
        Me.Osposo8.BackColor = System.Drawing.SystemColors.Window
        Me.Osposo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Osposo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Osposo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Osposo.SetIndex(Me.Osposo8, CType(8, Short))
    End Sub
#End Region
End Class
