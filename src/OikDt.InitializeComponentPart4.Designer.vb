Partial Class OikDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me.Osposo8.Location = New System.Drawing.Point(303, 235)
		Me.Osposo8.MaxLength = 10
		Me.Osposo8.Name = "Osposo8"
		Me.Osposo8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo8.Size = New System.Drawing.Size(99, 15)
		Me.Osposo8.TabIndex = 114
		Me.Osposo8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo10.AcceptsReturn = True
		Me.Osposo10.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo10.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo10, CType(10, Short))
		Me.Osposo10.Location = New System.Drawing.Point(303, 277)
		Me.Osposo10.MaxLength = 10
		Me.Osposo10.Name = "Osposo10"
		Me.Osposo10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo10.Size = New System.Drawing.Size(99, 15)
		Me.Osposo10.TabIndex = 116
		Me.Osposo10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo11.AcceptsReturn = True
		Me.Osposo11.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo11.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo11.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo11, CType(11, Short))
		Me.Osposo11.Location = New System.Drawing.Point(303, 298)
		Me.Osposo11.MaxLength = 10
		Me.Osposo11.Name = "Osposo11"
		Me.Osposo11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo11.Size = New System.Drawing.Size(99, 15)
		Me.Osposo11.TabIndex = 117
		Me.Osposo11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo12.AcceptsReturn = True
		Me.Osposo12.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo12.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo12.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo12, CType(12, Short))
		Me.Osposo12.Location = New System.Drawing.Point(303, 319)
		Me.Osposo12.MaxLength = 10
		Me.Osposo12.Name = "Osposo12"
		Me.Osposo12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo12.Size = New System.Drawing.Size(99, 15)
		Me.Osposo12.TabIndex = 118
		Me.Osposo12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo13.AcceptsReturn = True
		Me.Osposo13.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo13.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo13.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo13, CType(13, Short))
		Me.Osposo13.Location = New System.Drawing.Point(303, 340)
		Me.Osposo13.MaxLength = 10
		Me.Osposo13.Name = "Osposo13"
		Me.Osposo13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo13.Size = New System.Drawing.Size(99, 15)
		Me.Osposo13.TabIndex = 119
		Me.Osposo13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo14.AcceptsReturn = True
		Me.Osposo14.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo14.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo14.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo14, CType(14, Short))
		Me.Osposo14.Location = New System.Drawing.Point(303, 361)
		Me.Osposo14.MaxLength = 10
		Me.Osposo14.Name = "Osposo14"
		Me.Osposo14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo14.Size = New System.Drawing.Size(99, 15)
		Me.Osposo14.TabIndex = 120
		Me.Osposo14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo15.AcceptsReturn = True
		Me.Osposo15.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo15.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo15.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo15, CType(15, Short))
		Me.Osposo15.Location = New System.Drawing.Point(726, 67)
		Me.Osposo15.MaxLength = 10
		Me.Osposo15.Name = "Osposo15"
		Me.Osposo15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo15.Size = New System.Drawing.Size(99, 15)
		Me.Osposo15.TabIndex = 121
		Me.Osposo15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo16.AcceptsReturn = True
		Me.Osposo16.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo16.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo16.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo16.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo16, CType(16, Short))
		Me.Osposo16.Location = New System.Drawing.Point(726, 88)
		Me.Osposo16.MaxLength = 10
		Me.Osposo16.Name = "Osposo16"
		Me.Osposo16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo16.Size = New System.Drawing.Size(99, 15)
		Me.Osposo16.TabIndex = 122
		Me.Osposo16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo17.AcceptsReturn = True
		Me.Osposo17.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo17.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo17.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo17.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo17, CType(17, Short))
		Me.Osposo17.Location = New System.Drawing.Point(726, 109)
		Me.Osposo17.MaxLength = 10
		Me.Osposo17.Name = "Osposo17"
		Me.Osposo17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo17.Size = New System.Drawing.Size(99, 15)
		Me.Osposo17.TabIndex = 123
		Me.Osposo17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo18.AcceptsReturn = True
		Me.Osposo18.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo18.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo18, CType(18, Short))
		Me.Osposo18.Location = New System.Drawing.Point(726, 130)
		Me.Osposo18.MaxLength = 10
		Me.Osposo18.Name = "Osposo18"
		Me.Osposo18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo18.Size = New System.Drawing.Size(99, 15)
		Me.Osposo18.TabIndex = 124
		Me.Osposo18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo19.AcceptsReturn = True
		Me.Osposo19.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo19.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo19.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo19, CType(19, Short))
		Me.Osposo19.Location = New System.Drawing.Point(726, 151)
		Me.Osposo19.MaxLength = 10
		Me.Osposo19.Name = "Osposo19"
		Me.Osposo19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo19.Size = New System.Drawing.Size(99, 15)
		Me.Osposo19.TabIndex = 125
		Me.Osposo19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo20.AcceptsReturn = True
		Me.Osposo20.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo20, CType(20, Short))
		Me.Osposo20.Location = New System.Drawing.Point(726, 172)
		Me.Osposo20.MaxLength = 10
		Me.Osposo20.Name = "Osposo20"
		Me.Osposo20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo20.Size = New System.Drawing.Size(99, 15)
		Me.Osposo20.TabIndex = 126
		Me.Osposo20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo21.AcceptsReturn = True
		Me.Osposo21.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo21, CType(21, Short))
		Me.Osposo21.Location = New System.Drawing.Point(726, 193)
		Me.Osposo21.MaxLength = 10
		Me.Osposo21.Name = "Osposo21"
		Me.Osposo21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo21.Size = New System.Drawing.Size(99, 15)
		Me.Osposo21.TabIndex = 127
		Me.Osposo21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo22.AcceptsReturn = True
		Me.Osposo22.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo22, CType(22, Short))
		Me.Osposo22.Location = New System.Drawing.Point(726, 214)
		Me.Osposo22.MaxLength = 10
		Me.Osposo22.Name = "Osposo22"
		Me.Osposo22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo22.Size = New System.Drawing.Size(99, 15)
		Me.Osposo22.TabIndex = 128
		Me.Osposo22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo23.AcceptsReturn = True
		Me.Osposo23.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo23, CType(23, Short))
		Me.Osposo23.Location = New System.Drawing.Point(726, 235)
		Me.Osposo23.MaxLength = 10
		Me.Osposo23.Name = "Osposo23"
		Me.Osposo23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo23.Size = New System.Drawing.Size(99, 15)
		Me.Osposo23.TabIndex = 129
		Me.Osposo23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo24.AcceptsReturn = True
		Me.Osposo24.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo24, CType(24, Short))
		Me.Osposo24.Location = New System.Drawing.Point(726, 256)
		Me.Osposo24.MaxLength = 10
		Me.Osposo24.Name = "Osposo24"
		Me.Osposo24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo24.Size = New System.Drawing.Size(99, 15)
		Me.Osposo24.TabIndex = 130
		Me.Osposo24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo25.AcceptsReturn = True
		Me.Osposo25.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo25.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo25, CType(25, Short))
		Me.Osposo25.Location = New System.Drawing.Point(726, 277)
		Me.Osposo25.MaxLength = 10
		Me.Osposo25.Name = "Osposo25"
		Me.Osposo25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo25.Size = New System.Drawing.Size(99, 15)
		Me.Osposo25.TabIndex = 131
		Me.Osposo25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo26.AcceptsReturn = True
		Me.Osposo26.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo26, CType(26, Short))
		Me.Osposo26.Location = New System.Drawing.Point(726, 298)
		Me.Osposo26.MaxLength = 10
		Me.Osposo26.Name = "Osposo26"
		Me.Osposo26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo26.Size = New System.Drawing.Size(99, 15)
		Me.Osposo26.TabIndex = 132
		Me.Osposo26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo27.AcceptsReturn = True
		Me.Osposo27.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo27.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo27, CType(27, Short))
		Me.Osposo27.Location = New System.Drawing.Point(726, 319)
		Me.Osposo27.MaxLength = 10
		Me.Osposo27.Name = "Osposo27"
		Me.Osposo27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo27.Size = New System.Drawing.Size(99, 15)
		Me.Osposo27.TabIndex = 133
		Me.Osposo27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo28.AcceptsReturn = True
		Me.Osposo28.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo28.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo28.Enabled = False
		Me.Osposo28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo28, CType(28, Short))
		Me.Osposo28.Location = New System.Drawing.Point(726, 340)
		Me.Osposo28.MaxLength = 10
		Me.Osposo28.Name = "Osposo28"
		Me.Osposo28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo28.Size = New System.Drawing.Size(99, 15)
		Me.Osposo28.TabIndex = 134
		Me.Osposo28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo29.AcceptsReturn = True
		Me.Osposo29.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo29.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo29.Enabled = False
		Me.Osposo29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo29, CType(29, Short))
		Me.Osposo29.Location = New System.Drawing.Point(726, 361)
		Me.Osposo29.MaxLength = 10
		Me.Osposo29.Name = "Osposo29"
		Me.Osposo29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo29.Size = New System.Drawing.Size(99, 15)
		Me.Osposo29.TabIndex = 135
		Me.Osposo29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osmon.AcceptsReturn = True
		Me.Osmon.BackColor = System.Drawing.SystemColors.Window
		Me.Osmon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osmon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osmon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osmon.Location = New System.Drawing.Point(226, 25)
		Me.Osmon.MaxLength = 2
		Me.Osmon.Name = "Osmon"
		Me.Osmon.ReadOnly = True
		Me.Osmon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osmon.Size = New System.Drawing.Size(20, 15)
		Me.Osmon.TabIndex = 105
		Me.Osmon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osetos.AcceptsReturn = True
		Me.Osetos.BackColor = System.Drawing.SystemColors.Window
		Me.Osetos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osetos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osetos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osetos.Location = New System.Drawing.Point(180, 25)
		Me.Osetos.MaxLength = 4
		Me.Osetos.Name = "Osetos"
		Me.Osetos.ReadOnly = True
		Me.Osetos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osetos.Size = New System.Drawing.Size(40, 15)
		Me.Osetos.TabIndex = 104
		Me.Osetos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo9.AcceptsReturn = True
		Me.Osposo9.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo9, CType(9, Short))
		Me.Osposo9.Location = New System.Drawing.Point(303, 256)
		Me.Osposo9.MaxLength = 10
		Me.Osposo9.Name = "Osposo9"
		Me.Osposo9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo9.Size = New System.Drawing.Size(99, 15)
		Me.Osposo9.TabIndex = 115
		Me.Osposo9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Osposo7.AcceptsReturn = True
		Me.Osposo7.BackColor = System.Drawing.SystemColors.Window
		Me.Osposo7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Osposo7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Osposo7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Osposo.SetIndex(Osposo7, CType(7, Short))
		Me.Osposo7.Location = New System.Drawing.Point(303, 214)
		Me.Osposo7.MaxLength = 10
		Me.Osposo7.Name = "Osposo7"
		Me.Osposo7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Osposo7.Size = New System.Drawing.Size(99, 15)
		Me.Osposo7.TabIndex = 113
		Me.Osposo7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Lbl58.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl58, CType(58, Short))
		Me.Lbl58.Location = New System.Drawing.Point(3, 4)
		Me.Lbl58.Name = "Lbl58"
		Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl58.Size = New System.Drawing.Size(174, 18)
		Me.Lbl58.TabIndex = 280
		Me.Lbl58.Text = "Σύμβαση/Πίνακας:"
		Me.Lbl59.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl59, CType(59, Short))
		Me.Lbl59.Location = New System.Drawing.Point(3, 46)
		Me.Lbl59.Name = "Lbl59"
		Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl59.Size = New System.Drawing.Size(822, 18)
		Me.Lbl59.TabIndex = 279
		Me.Lbl59.Text = "Επιδόματα Σύμβασης                       Αποδοχές    Επιδόματα Σύμβασης                      Αποδοχές"
		Me.Lbl64.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl64, CType(64, Short))
		Me.Lbl64.Location = New System.Drawing.Point(3, 25)
		Me.Lbl64.Name = "Lbl64"
		Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl64.Size = New System.Drawing.Size(174, 18)
		Me.Lbl64.TabIndex = 278
		Me.Lbl64.Text = "Ετος/Μήνας σύμβασης:"
		Me.OsymbLekt.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbLekt.Location = New System.Drawing.Point(252, 4)
		Me.OsymbLekt.Name = "OsymbLekt"
		Me.OsymbLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbLekt.Size = New System.Drawing.Size(621, 18)
		Me.OsymbLekt.TabIndex = 277
		Me.OsymbEpiLekt14.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt14.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt14, CType(14, Short))
		Me.OsymbEpiLekt14.Location = New System.Drawing.Point(3, 361)
		Me.OsymbEpiLekt14.Name = "OsymbEpiLekt14"
		Me.OsymbEpiLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt14.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt14.TabIndex = 276
		Me.OsymbEpiLekt13.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt13.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt13, CType(13, Short))
		Me.OsymbEpiLekt13.Location = New System.Drawing.Point(3, 340)
		Me.OsymbEpiLekt13.Name = "OsymbEpiLekt13"
		Me.OsymbEpiLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt13.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt13.TabIndex = 275
		Me.OsymbEpiLekt12.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt12.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt12, CType(12, Short))
		Me.OsymbEpiLekt12.Location = New System.Drawing.Point(3, 319)
		Me.OsymbEpiLekt12.Name = "OsymbEpiLekt12"
		Me.OsymbEpiLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt12.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt12.TabIndex = 274
		Me.OsymbEpiLekt11.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt11.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt11, CType(11, Short))
		Me.OsymbEpiLekt11.Location = New System.Drawing.Point(3, 298)
		Me.OsymbEpiLekt11.Name = "OsymbEpiLekt11"
		Me.OsymbEpiLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt11.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt11.TabIndex = 273
		Me.OsymbEpiLekt10.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt10.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt10, CType(10, Short))
		Me.OsymbEpiLekt10.Location = New System.Drawing.Point(3, 277)
		Me.OsymbEpiLekt10.Name = "OsymbEpiLekt10"
		Me.OsymbEpiLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt10.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt10.TabIndex = 272
		Me.OsymbEpiLekt9.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt9.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt9, CType(9, Short))
		Me.OsymbEpiLekt9.Location = New System.Drawing.Point(3, 256)
		Me.OsymbEpiLekt9.Name = "OsymbEpiLekt9"
		Me.OsymbEpiLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt9.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt9.TabIndex = 271
		Me.OsymbEpiLekt8.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt8.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt8, CType(8, Short))
		Me.OsymbEpiLekt8.Location = New System.Drawing.Point(3, 235)
		Me.OsymbEpiLekt8.Name = "OsymbEpiLekt8"
		Me.OsymbEpiLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt8.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt8.TabIndex = 270
		Me.OsymbEpiLekt7.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt7.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt7, CType(7, Short))
		Me.OsymbEpiLekt7.Location = New System.Drawing.Point(3, 214)
		Me.OsymbEpiLekt7.Name = "OsymbEpiLekt7"
		Me.OsymbEpiLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt7.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt7.TabIndex = 269
		Me.OsymbEpiLekt6.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt6.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt6, CType(6, Short))
		Me.OsymbEpiLekt6.Location = New System.Drawing.Point(3, 193)
		Me.OsymbEpiLekt6.Name = "OsymbEpiLekt6"
		Me.OsymbEpiLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt6.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt6.TabIndex = 268
		Me.OsymbEpiLekt5.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt5.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt5, CType(5, Short))
		Me.OsymbEpiLekt5.Location = New System.Drawing.Point(3, 172)
		Me.OsymbEpiLekt5.Name = "OsymbEpiLekt5"
		Me.OsymbEpiLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt5.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt5.TabIndex = 267
		Me.OsymbEpiLekt4.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt4, CType(4, Short))
		Me.OsymbEpiLekt4.Location = New System.Drawing.Point(3, 151)
		Me.OsymbEpiLekt4.Name = "OsymbEpiLekt4"
		Me.OsymbEpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt4.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt4.TabIndex = 266
		Me.OsymbEpiLekt3.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt3, CType(3, Short))
		Me.OsymbEpiLekt3.Location = New System.Drawing.Point(3, 130)
		Me.OsymbEpiLekt3.Name = "OsymbEpiLekt3"
		Me.OsymbEpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt3.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt3.TabIndex = 265
		Me.OsymbEpiLekt2.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt2, CType(2, Short))
		Me.OsymbEpiLekt2.Location = New System.Drawing.Point(3, 109)
		Me.OsymbEpiLekt2.Name = "OsymbEpiLekt2"
		Me.OsymbEpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt2.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt2.TabIndex = 264
		Me.OsymbEpiLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt1, CType(1, Short))
		Me.OsymbEpiLekt1.Location = New System.Drawing.Point(3, 88)
		Me.OsymbEpiLekt1.Name = "OsymbEpiLekt1"
		Me.OsymbEpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt1.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt1.TabIndex = 263
		Me.OsymbEpiLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt0, CType(0, Short))
		Me.OsymbEpiLekt0.Location = New System.Drawing.Point(3, 67)
		Me.OsymbEpiLekt0.Name = "OsymbEpiLekt0"
		Me.OsymbEpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt0.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt0.TabIndex = 262
		Me.OsymbEpiLekt29.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt29.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt29, CType(29, Short))
		Me.OsymbEpiLekt29.Location = New System.Drawing.Point(426, 361)
		Me.OsymbEpiLekt29.Name = "OsymbEpiLekt29"
		Me.OsymbEpiLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt29.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt29.TabIndex = 261
		Me.OsymbEpiLekt28.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt28.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt28, CType(28, Short))
		Me.OsymbEpiLekt28.Location = New System.Drawing.Point(426, 340)
		Me.OsymbEpiLekt28.Name = "OsymbEpiLekt28"
		Me.OsymbEpiLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt28.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt28.TabIndex = 260
		Me.OsymbEpiLekt27.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt27.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt27, CType(27, Short))
		Me.OsymbEpiLekt27.Location = New System.Drawing.Point(426, 319)
		Me.OsymbEpiLekt27.Name = "OsymbEpiLekt27"
		Me.OsymbEpiLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt27.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt27.TabIndex = 259
		Me.OsymbEpiLekt26.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt26.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt26, CType(26, Short))
		Me.OsymbEpiLekt26.Location = New System.Drawing.Point(426, 298)
		Me.OsymbEpiLekt26.Name = "OsymbEpiLekt26"
		Me.OsymbEpiLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt26.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt26.TabIndex = 258
		Me.OsymbEpiLekt25.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt25.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt25, CType(25, Short))
		Me.OsymbEpiLekt25.Location = New System.Drawing.Point(426, 277)
		Me.OsymbEpiLekt25.Name = "OsymbEpiLekt25"
		Me.OsymbEpiLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt25.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt25.TabIndex = 257
		Me.OsymbEpiLekt24.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt24.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt24, CType(24, Short))
		Me.OsymbEpiLekt24.Location = New System.Drawing.Point(426, 256)
		Me.OsymbEpiLekt24.Name = "OsymbEpiLekt24"
		Me.OsymbEpiLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt24.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt24.TabIndex = 256
		Me.OsymbEpiLekt23.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt23.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt23, CType(23, Short))
		Me.OsymbEpiLekt23.Location = New System.Drawing.Point(426, 235)
		Me.OsymbEpiLekt23.Name = "OsymbEpiLekt23"
		Me.OsymbEpiLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt23.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt23.TabIndex = 255
		Me.OsymbEpiLekt22.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt22.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt22, CType(22, Short))
		Me.OsymbEpiLekt22.Location = New System.Drawing.Point(426, 214)
		Me.OsymbEpiLekt22.Name = "OsymbEpiLekt22"
		Me.OsymbEpiLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt22.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt22.TabIndex = 254
		Me.OsymbEpiLekt21.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt21.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt21, CType(21, Short))
		Me.OsymbEpiLekt21.Location = New System.Drawing.Point(426, 193)
		Me.OsymbEpiLekt21.Name = "OsymbEpiLekt21"
		Me.OsymbEpiLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt21.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt21.TabIndex = 253
		Me.OsymbEpiLekt20.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt20.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt20, CType(20, Short))
		Me.OsymbEpiLekt20.Location = New System.Drawing.Point(426, 172)
		Me.OsymbEpiLekt20.Name = "OsymbEpiLekt20"
		Me.OsymbEpiLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt20.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt20.TabIndex = 252
		Me.OsymbEpiLekt19.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt19.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt19, CType(19, Short))
		Me.OsymbEpiLekt19.Location = New System.Drawing.Point(426, 151)
		Me.OsymbEpiLekt19.Name = "OsymbEpiLekt19"
		Me.OsymbEpiLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt19.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt19.TabIndex = 251
		Me.OsymbEpiLekt18.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt18.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt18, CType(18, Short))
		Me.OsymbEpiLekt18.Location = New System.Drawing.Point(426, 130)
		Me.OsymbEpiLekt18.Name = "OsymbEpiLekt18"
		Me.OsymbEpiLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt18.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt18.TabIndex = 250
		Me.OsymbEpiLekt17.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt17.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt17, CType(17, Short))
		Me.OsymbEpiLekt17.Location = New System.Drawing.Point(426, 109)
		Me.OsymbEpiLekt17.Name = "OsymbEpiLekt17"
		Me.OsymbEpiLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt17.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt17.TabIndex = 249
		Me.OsymbEpiLekt16.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt16.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt16, CType(16, Short))
		Me.OsymbEpiLekt16.Location = New System.Drawing.Point(426, 88)
		Me.OsymbEpiLekt16.Name = "OsymbEpiLekt16"
		Me.OsymbEpiLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt16.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt16.TabIndex = 248
		Me.OsymbEpiLekt15.BackColor = System.Drawing.SystemColors.Window
		Me.OsymbEpiLekt15.Cursor = System.Windows.Forms.Cursors.Default
		Me.OsymbEpiLekt15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OsymbEpiLekt.SetIndex(OsymbEpiLekt15, CType(15, Short))
		Me.OsymbEpiLekt15.Location = New System.Drawing.Point(426, 67)
		Me.OsymbEpiLekt15.Name = "OsymbEpiLekt15"
		Me.OsymbEpiLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OsymbEpiLekt15.Size = New System.Drawing.Size(296, 18)
		Me.OsymbEpiLekt15.TabIndex = 247
		Me.OikTabTabPage3.Controls.Add(Me.Lbl191)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl117)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl116)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl111)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl110)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl109)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl107)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl106)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl105)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl103)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl15)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl16)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl17)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl20)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl22)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl23)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl25)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl26)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl29)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl31)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl32)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl33)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl36)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl37)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl38)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl39)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl48)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl56)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl57)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl60)
		Me.OikTabTabPage3.Controls.Add(Me.OkadEidLekt)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl115)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl19)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl52)
		Me.OikTabTabPage3.Controls.Add(Me.Lbl61)
		Me.OikTabTabPage3.Controls.Add(Me.AikaPer0)
		Me.OikTabTabPage3.Controls.Add(Me.AikaPer1)
		Me.OikTabTabPage3.Controls.Add(Me.AikaPer2)
		Me.OikTabTabPage3.Controls.Add(Me.OlockApd)
		Me.OikTabTabPage3.Controls.Add(Me.Cal15)
		Me.OikTabTabPage3.Controls.Add(Me.Cal12)
		Me.OikTabTabPage3.Controls.Add(Me.Aeos0)
		Me.OikTabTabPage3.Controls.Add(Me.Aapo0)
		Me.OikTabTabPage3.Controls.Add(Me.AergodAx0)
		Me.OikTabTabPage3.Controls.Add(Me.AergazAx0)
		Me.OikTabTabPage3.Controls.Add(Me.Aapod0)
		Me.OikTabTabPage3.Controls.Add(Me.Apaket0)
		Me.OikTabTabPage3.Controls.Add(Me.Ahmer0)
		Me.OikTabTabPage3.Controls.Add(Me.Adays0)
		Me.OikTabTabPage3.Controls.Add(Me.ApdType0)
		Me.OikTabTabPage3.Controls.Add(Me.NextApd)
		Me.OikTabTabPage3.Controls.Add(Me.PrevApd)
		Me.OikTabTabPage3.Controls.Add(Me.ApdType1)
		Me.OikTabTabPage3.Controls.Add(Me.Adays1)
		Me.OikTabTabPage3.Controls.Add(Me.Ahmer1)
		Me.OikTabTabPage3.Controls.Add(Me.Apaket1)
		Me.OikTabTabPage3.Controls.Add(Me.Aapod1)
		Me.OikTabTabPage3.Controls.Add(Me.AergazAx1)
		Me.OikTabTabPage3.Controls.Add(Me.AergodAx1)
		Me.OikTabTabPage3.Controls.Add(Me.Aapo1)
		Me.OikTabTabPage3.Controls.Add(Me.Aeos1)
		Me.OikTabTabPage3.Controls.Add(Me.Cal13)
		Me.OikTabTabPage3.Controls.Add(Me.Cal16)
		Me.OikTabTabPage3.Controls.Add(Me.ApdType2)
		Me.OikTabTabPage3.Controls.Add(Me.Adays2)
		Me.OikTabTabPage3.Controls.Add(Me.Ahmer2)
		Me.OikTabTabPage3.Controls.Add(Me.Apaket2)
		Me.OikTabTabPage3.Controls.Add(Me.Aapod2)
		Me.OikTabTabPage3.Controls.Add(Me.AergazAx2)
		Me.OikTabTabPage3.Controls.Add(Me.AergodAx2)
		Me.OikTabTabPage3.Controls.Add(Me.Aapo2)
		Me.OikTabTabPage3.Controls.Add(Me.Cal14)
		Me.OikTabTabPage3.Controls.Add(Me.Cal17)
		Me.OikTabTabPage3.Controls.Add(Me.Aeos2)
		Me.OikTabTabPage3.Controls.Add(Me.Otriet)
		Me.OikTabTabPage3.Controls.Add(Me.Oeidasf)
		Me.OikTabTabPage3.Controls.Add(Me.OkadEid)
		Me.OikTabTabPage3.Controls.Add(Me.Okad)
		Me.OikTabTabPage3.Controls.Add(Me.Aika0)
		Me.OikTabTabPage3.Controls.Add(Me.Find7)
		Me.OikTabTabPage3.Controls.Add(Me.Aika1)
		Me.OikTabTabPage3.Controls.Add(Me.Find8)
		Me.OikTabTabPage3.Controls.Add(Me.Aika2)
		Me.OikTabTabPage3.Controls.Add(Me.Find9)
		Me.OikTabTabPage3.Location = New System.Drawing.Point(4, 22)
		Me.OikTabTabPage3.Name = "OikTabTabPage3"
		Me.OikTabTabPage3.Size = New System.Drawing.Size(952, 407)
		Me.OikTabTabPage3.TabIndex = 3
		Me.OikTabTabPage3.Text = "Εγγραφές ΑΠΔ"
		Me.Lbl191.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl191.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl191.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl191, CType(191, Short))
		Me.Lbl191.Location = New System.Drawing.Point(5, 360)
		Me.Lbl191.Name = "Lbl191"
		Me.Lbl191.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl191.Size = New System.Drawing.Size(165, 18)
		Me.Lbl191.TabIndex = 285
		Me.Lbl191.Text = "Κλειδωμένη Α.Π.Δ.:"
		Me.Lbl117.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl117.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl117.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl117, CType(117, Short))
		Me.Lbl117.Location = New System.Drawing.Point(3, 176)
		Me.Lbl117.Name = "Lbl117"
		Me.Lbl117.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl117.Size = New System.Drawing.Size(178, 18)
		Me.Lbl117.TabIndex = 286
		Me.Lbl117.Text = "Εως Ημ/νία Απασχ/ης:"
		Me.Lbl116.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl116.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl116.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl116, CType(116, Short))
		Me.Lbl116.Location = New System.Drawing.Point(3, 155)
		Me.Lbl116.Name = "Lbl116"
		Me.Lbl116.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl116.Size = New System.Drawing.Size(178, 18)
		Me.Lbl116.TabIndex = 287
		Me.Lbl116.Text = "Από Ημ/νία Απασχ/ης:"
		Me.Lbl111.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl111.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl111.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl111, CType(111, Short))
		Me.Lbl111.Location = New System.Drawing.Point(3, 134)
		Me.Lbl111.Name = "Lbl111"
		Me.Lbl111.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl111.Size = New System.Drawing.Size(178, 18)
		Me.Lbl111.TabIndex = 288
		Me.Lbl111.Text = "Εισφορές Εργοδότη:"
		Me.Lbl110.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl110.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl110.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl110, CType(110, Short))
		Me.Lbl110.Location = New System.Drawing.Point(3, 113)
		Me.Lbl110.Name = "Lbl110"
		Me.Lbl110.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl110.Size = New System.Drawing.Size(178, 18)
		Me.Lbl110.TabIndex = 289
		Me.Lbl110.Text = "Εισφορές Εργαζ/νου:"
		Me.Lbl109.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl109.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl109.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl109, CType(109, Short))
		Me.Lbl109.Location = New System.Drawing.Point(3, 92)
		Me.Lbl109.Name = "Lbl109"
		Me.Lbl109.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl109.Size = New System.Drawing.Size(178, 18)
		Me.Lbl109.TabIndex = 290
		Me.Lbl109.Text = "Αποδοχές:"
		Me.Lbl107.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl107.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl107.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl107, CType(107, Short))
		Me.Lbl107.Location = New System.Drawing.Point(3, 71)
		Me.Lbl107.Name = "Lbl107"
		Me.Lbl107.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl107.Size = New System.Drawing.Size(178, 18)
		Me.Lbl107.TabIndex = 291
		Me.Lbl107.Text = "Πακέτο Κάλυψης:"
		Me.Lbl106.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl106.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl106.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl106, CType(106, Short))
		Me.Lbl106.Location = New System.Drawing.Point(3, 50)
		Me.Lbl106.Name = "Lbl106"
		Me.Lbl106.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl106.Size = New System.Drawing.Size(178, 18)
		Me.Lbl106.TabIndex = 292
		Me.Lbl106.Text = "Ημερομίσθιο:"
		Me.Lbl105.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl105.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl105.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl105, CType(105, Short))
		Me.Lbl105.Location = New System.Drawing.Point(3, 28)
		Me.Lbl105.Name = "Lbl105"
		Me.Lbl105.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl105.Size = New System.Drawing.Size(178, 18)
		Me.Lbl105.TabIndex = 293
		Me.Lbl105.Text = "Ασφ. Ημέρες:"
		Me.Lbl103.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl103.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl103.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl103, CType(103, Short))
		Me.Lbl103.Location = New System.Drawing.Point(3, 6)
		Me.Lbl103.Name = "Lbl103"
		Me.Lbl103.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl103.Size = New System.Drawing.Size(178, 18)
		Me.Lbl103.TabIndex = 294
		Me.Lbl103.Text = "Είδος Εγγραφής:"
		Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl15, CType(15, Short))
		Me.Lbl15.Location = New System.Drawing.Point(4, 239)
		Me.Lbl15.Name = "Lbl15"
		Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl15.Size = New System.Drawing.Size(160, 18)
		Me.Lbl15.TabIndex = 302
		Me.Lbl15.Text = "Τριετίες:"
		Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl16, CType(16, Short))
		Me.Lbl16.Location = New System.Drawing.Point(4, 260)
		Me.Lbl16.Name = "Lbl16"
		Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl16.Size = New System.Drawing.Size(160, 18)
		Me.Lbl16.TabIndex = 303
		Me.Lbl16.Text = "Ειδική Περίπτωση:"
		Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl17, CType(17, Short))
		Me.Lbl17.Location = New System.Drawing.Point(321, 6)
		Me.Lbl17.Name = "Lbl17"
		Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl17.Size = New System.Drawing.Size(168, 18)
		Me.Lbl17.TabIndex = 306
		Me.Lbl17.Text = "Είδος Εγγραφής:"
		Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl20, CType(20, Short))
		Me.Lbl20.Location = New System.Drawing.Point(321, 28)
		Me.Lbl20.Name = "Lbl20"
		Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl20.Size = New System.Drawing.Size(168, 18)
		Me.Lbl20.TabIndex = 307
		Me.Lbl20.Text = "Ασφ. Ημέρες:"
		Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl22, CType(22, Short))
		Me.Lbl22.Location = New System.Drawing.Point(321, 50)
		Me.Lbl22.Name = "Lbl22"
		Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl22.Size = New System.Drawing.Size(168, 18)
		Me.Lbl22.TabIndex = 308
		Me.Lbl22.Text = "Ημερομίσθιο:"
		Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl23, CType(23, Short))
		Me.Lbl23.Location = New System.Drawing.Point(321, 71)
		Me.Lbl23.Name = "Lbl23"
		Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl23.Size = New System.Drawing.Size(168, 18)
		Me.Lbl23.TabIndex = 309
		Me.Lbl23.Text = "Πακέτο Κάλυψης:"
		Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl25, CType(25, Short))
		Me.Lbl25.Location = New System.Drawing.Point(321, 92)
		Me.Lbl25.Name = "Lbl25"
		Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl25.Size = New System.Drawing.Size(168, 18)
		Me.Lbl25.TabIndex = 310
		Me.Lbl25.Text = "Αποδοχές:"
		Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl26, CType(26, Short))
		Me.Lbl26.Location = New System.Drawing.Point(321, 113)
		Me.Lbl26.Name = "Lbl26"
		Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl26.Size = New System.Drawing.Size(168, 18)
		Me.Lbl26.TabIndex = 311
		Me.Lbl26.Text = "Εισφορές Εργαζ/νου:"
		Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl29, CType(29, Short))
		Me.Lbl29.Location = New System.Drawing.Point(321, 134)
		Me.Lbl29.Name = "Lbl29"
		Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl29.Size = New System.Drawing.Size(168, 18)
		Me.Lbl29.TabIndex = 312
		Me.Lbl29.Text = "Εισφορές Εργοδότη:"
		Me.Lbl31.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl31, CType(31, Short))
		Me.Lbl31.Location = New System.Drawing.Point(321, 155)
		Me.Lbl31.Name = "Lbl31"
		Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl31.Size = New System.Drawing.Size(168, 18)
		Me.Lbl31.TabIndex = 313
		Me.Lbl31.Text = "Από Ημ/νία Απασχ/ης:"
		Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl32, CType(32, Short))
		Me.Lbl32.Location = New System.Drawing.Point(321, 176)
		Me.Lbl32.Name = "Lbl32"
		Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl32.Size = New System.Drawing.Size(168, 18)
		Me.Lbl32.TabIndex = 314
		Me.Lbl32.Text = "Εως Ημ/νία Απασχ/ης:"
		Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl33, CType(33, Short))
		Me.Lbl33.Location = New System.Drawing.Point(636, 6)
		Me.Lbl33.Name = "Lbl33"
		Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl33.Size = New System.Drawing.Size(171, 18)
		Me.Lbl33.TabIndex = 317
		Me.Lbl33.Text = "Είδος Εγγραφής:"
		Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl36, CType(36, Short))
		Me.Lbl36.Location = New System.Drawing.Point(636, 29)
		Me.Lbl36.Name = "Lbl36"
		Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl36.Size = New System.Drawing.Size(171, 18)
		Me.Lbl36.TabIndex = 318
		Me.Lbl36.Text = "Ασφ. Ημέρες:"
		Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl37, CType(37, Short))
		Me.Lbl37.Location = New System.Drawing.Point(636, 50)
		Me.Lbl37.Name = "Lbl37"
		Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl37.Size = New System.Drawing.Size(171, 18)
		Me.Lbl37.TabIndex = 319
		Me.Lbl37.Text = "Ημερομίσθιο:"
		Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Lbl38, CType(38, Short))
		Me.Lbl38.Location = New System.Drawing.Point(637, 71)
		Me.Lbl38.Name = "Lbl38"
		Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl38.Size = New System.Drawing.Size(171, 18)
		Me.Lbl38.TabIndex = 320
		Me.Lbl38.Text = "Πακέτο Κάλυψης:"
	End Sub
#End Region 
End Class
