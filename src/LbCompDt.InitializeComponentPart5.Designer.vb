Partial Class LbCompDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
		'
		'Cal35
		'
		Me.Cal35.Image = CType(resources.GetObject("Cal35.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Cal35, CType(35, Short))
		Me.Cal35.Location = New System.Drawing.Point(375, 89)
		Me.Cal35.Name = "Cal35"
		Me.Cal35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal35.Size = New System.Drawing.Size(20, 20)
		Me.Cal35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal35.TabIndex = 364
		Me.Cal35.TabStop = False
		'
		'Cal34
		'
		Me.Cal34.BackColor = System.Drawing.SystemColors.Control
		Me.Cal34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal34.Image = CType(resources.GetObject("Cal34.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Cal34, CType(34, Short))
		Me.Cal34.Location = New System.Drawing.Point(375, 68)
		Me.Cal34.Name = "Cal34"
		Me.Cal34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal34.Size = New System.Drawing.Size(20, 20)
		Me.Cal34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal34.TabIndex = 365
		Me.Cal34.TabStop = False
		'
		'Cal33
		'
		Me.Cal33.BackColor = System.Drawing.SystemColors.Control
		Me.Cal33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal33.Image = CType(resources.GetObject("Cal33.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Cal33, CType(33, Short))
		Me.Cal33.Location = New System.Drawing.Point(375, 47)
		Me.Cal33.Name = "Cal33"
		Me.Cal33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal33.Size = New System.Drawing.Size(20, 20)
		Me.Cal33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal33.TabIndex = 366
		Me.Cal33.TabStop = False
		'
		'Cal32
		'
		Me.Cal32.BackColor = System.Drawing.SystemColors.Control
		Me.Cal32.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal32.Image = CType(resources.GetObject("Cal32.Image"), System.Drawing.Image)
		Me.Cal.SetIndex(Cal32, CType(32, Short))
		Me.Cal32.Location = New System.Drawing.Point(375, 26)
		Me.Cal32.Name = "Cal32"
		Me.Cal32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal32.Size = New System.Drawing.Size(20, 20)
		Me.Cal32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal32.TabIndex = 367
		Me.Cal32.TabStop = False
		'
		'Argies29
		'
		Me.Argies29.AcceptsReturn = True
		Me.Argies29.BackColor = System.Drawing.SystemColors.Window
		Me.Argies29.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies29.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies29, CType(29, Short))
		Me.Argies29.Location = New System.Drawing.Point(273, 215)
		Me.Argies29.MaxLength = 10
		Me.Argies29.Name = "Argies29"
		Me.Argies29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies29.Size = New System.Drawing.Size(100, 15)
		Me.Argies29.TabIndex = 165
		'
		'Argies28
		'
		Me.Argies28.AcceptsReturn = True
		Me.Argies28.BackColor = System.Drawing.SystemColors.Window
		Me.Argies28.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies28.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies28, CType(28, Short))
		Me.Argies28.Location = New System.Drawing.Point(273, 194)
		Me.Argies28.MaxLength = 10
		Me.Argies28.Name = "Argies28"
		Me.Argies28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies28.Size = New System.Drawing.Size(100, 15)
		Me.Argies28.TabIndex = 164
		'
		'Argies27
		'
		Me.Argies27.AcceptsReturn = True
		Me.Argies27.BackColor = System.Drawing.SystemColors.Window
		Me.Argies27.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies27.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies27, CType(27, Short))
		Me.Argies27.Location = New System.Drawing.Point(273, 173)
		Me.Argies27.MaxLength = 10
		Me.Argies27.Name = "Argies27"
		Me.Argies27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies27.Size = New System.Drawing.Size(100, 15)
		Me.Argies27.TabIndex = 163
		'
		'Argies26
		'
		Me.Argies26.AcceptsReturn = True
		Me.Argies26.BackColor = System.Drawing.SystemColors.Window
		Me.Argies26.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies26.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies26, CType(26, Short))
		Me.Argies26.Location = New System.Drawing.Point(273, 152)
		Me.Argies26.MaxLength = 10
		Me.Argies26.Name = "Argies26"
		Me.Argies26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies26.Size = New System.Drawing.Size(100, 15)
		Me.Argies26.TabIndex = 162
		'
		'Argies25
		'
		Me.Argies25.AcceptsReturn = True
		Me.Argies25.BackColor = System.Drawing.SystemColors.Window
		Me.Argies25.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies25.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies25, CType(25, Short))
		Me.Argies25.Location = New System.Drawing.Point(273, 131)
		Me.Argies25.MaxLength = 10
		Me.Argies25.Name = "Argies25"
		Me.Argies25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies25.Size = New System.Drawing.Size(100, 15)
		Me.Argies25.TabIndex = 161
		'
		'Argies24
		'
		Me.Argies24.AcceptsReturn = True
		Me.Argies24.BackColor = System.Drawing.SystemColors.Window
		Me.Argies24.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies24.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies24, CType(24, Short))
		Me.Argies24.Location = New System.Drawing.Point(273, 110)
		Me.Argies24.MaxLength = 10
		Me.Argies24.Name = "Argies24"
		Me.Argies24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies24.Size = New System.Drawing.Size(100, 15)
		Me.Argies24.TabIndex = 160
		'
		'Argies23
		'
		Me.Argies23.AcceptsReturn = True
		Me.Argies23.BackColor = System.Drawing.SystemColors.Window
		Me.Argies23.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies23.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies23, CType(23, Short))
		Me.Argies23.Location = New System.Drawing.Point(273, 89)
		Me.Argies23.MaxLength = 10
		Me.Argies23.Name = "Argies23"
		Me.Argies23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies23.Size = New System.Drawing.Size(100, 15)
		Me.Argies23.TabIndex = 159
		'
		'Argies22
		'
		Me.Argies22.AcceptsReturn = True
		Me.Argies22.BackColor = System.Drawing.SystemColors.Window
		Me.Argies22.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies22.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies22, CType(22, Short))
		Me.Argies22.Location = New System.Drawing.Point(273, 68)
		Me.Argies22.MaxLength = 10
		Me.Argies22.Name = "Argies22"
		Me.Argies22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies22.Size = New System.Drawing.Size(100, 15)
		Me.Argies22.TabIndex = 158
		'
		'Argies21
		'
		Me.Argies21.AcceptsReturn = True
		Me.Argies21.BackColor = System.Drawing.SystemColors.Window
		Me.Argies21.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies21.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies21, CType(21, Short))
		Me.Argies21.Location = New System.Drawing.Point(273, 47)
		Me.Argies21.MaxLength = 10
		Me.Argies21.Name = "Argies21"
		Me.Argies21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies21.Size = New System.Drawing.Size(100, 15)
		Me.Argies21.TabIndex = 157
		'
		'Argies20
		'
		Me.Argies20.AcceptsReturn = True
		Me.Argies20.BackColor = System.Drawing.SystemColors.Window
		Me.Argies20.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Argies20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Argies20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Argies.SetIndex(Argies20, CType(20, Short))
		Me.Argies20.Location = New System.Drawing.Point(273, 26)
		Me.Argies20.MaxLength = 10
		Me.Argies20.Name = "Argies20"
		Me.Argies20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Argies20.Size = New System.Drawing.Size(100, 15)
		Me.Argies20.TabIndex = 156
        '
        'CompTabTabPage6
        '
        Me.CompTabTabPage6.Controls.Add(Me.CopyBut1)
        Me.CompTabTabPage6.Controls.Add(Me.Thour)
        Me.CompTabTabPage6.Controls.Add(Me.Tkepek)
        Me.CompTabTabPage6.Controls.Add(Me.Tmemo)
        Me.CompTabTabPage6.Controls.Add(Me.Tafm)
        Me.CompTabTabPage6.Controls.Add(Me.Tthlef)
        Me.CompTabTabPage6.Controls.Add(Me.Taddress)
        Me.CompTabTabPage6.Controls.Add(Me.TeponOno)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl70)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl63)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl36)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl35)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl34)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl33)
        Me.CompTabTabPage6.Controls.Add(Me.Lbl32)
        Me.CompTabTabPage6.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage6.Name = "CompTabTabPage6"
        Me.CompTabTabPage6.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage6.TabIndex = 6
        Me.CompTabTabPage6.Text = "Τεχνικός Ασφ."
        '
        'Thour
        '
        Me.Thour.AcceptsReturn = True
        Me.Thour.BackColor = System.Drawing.SystemColors.Window
        Me.Thour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Thour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Thour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Thour.Location = New System.Drawing.Point(170, 129)
        Me.Thour.MaxLength = 6
        Me.Thour.Name = "Thour"
        Me.Thour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Thour.Size = New System.Drawing.Size(47, 15)
        Me.Thour.TabIndex = 172
        Me.Thour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tkepek
        '
        Me.Tkepek.AcceptsReturn = True
        Me.Tkepek.BackColor = System.Drawing.SystemColors.Window
        Me.Tkepek.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkepek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkepek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkepek.Location = New System.Drawing.Point(170, 108)
        Me.Tkepek.MaxLength = 40
        Me.Tkepek.Name = "Tkepek"
        Me.Tkepek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkepek.Size = New System.Drawing.Size(348, 15)
        Me.Tkepek.TabIndex = 171
        '
        'Tmemo
        '
        Me.Tmemo.AcceptsReturn = True
        Me.Tmemo.BackColor = System.Drawing.SystemColors.Window
        Me.Tmemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tmemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tmemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tmemo.Location = New System.Drawing.Point(170, 87)
        Me.Tmemo.MaxLength = 30
        Me.Tmemo.Name = "Tmemo"
        Me.Tmemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tmemo.Size = New System.Drawing.Size(300, 15)
        Me.Tmemo.TabIndex = 170
        '
        'Tafm
        '
        Me.Tafm.AcceptsReturn = True
        Me.Tafm.BackColor = System.Drawing.SystemColors.Window
        Me.Tafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tafm.Location = New System.Drawing.Point(170, 66)
        Me.Tafm.MaxLength = 14
        Me.Tafm.Name = "Tafm"
        Me.Tafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tafm.Size = New System.Drawing.Size(140, 15)
        Me.Tafm.TabIndex = 169
        '
        'Tthlef
        '
        Me.Tthlef.AcceptsReturn = True
        Me.Tthlef.BackColor = System.Drawing.SystemColors.Window
        Me.Tthlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tthlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tthlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tthlef.Location = New System.Drawing.Point(170, 45)
        Me.Tthlef.MaxLength = 12
        Me.Tthlef.Name = "Tthlef"
        Me.Tthlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tthlef.Size = New System.Drawing.Size(120, 15)
        Me.Tthlef.TabIndex = 168
        '
        'Taddress
        '
        Me.Taddress.AcceptsReturn = True
        Me.Taddress.BackColor = System.Drawing.SystemColors.Window
        Me.Taddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Taddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Taddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Taddress.Location = New System.Drawing.Point(170, 24)
        Me.Taddress.MaxLength = 30
        Me.Taddress.Name = "Taddress"
        Me.Taddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Taddress.Size = New System.Drawing.Size(300, 15)
        Me.Taddress.TabIndex = 167
        '
        'TeponOno
        '
        Me.TeponOno.AcceptsReturn = True
        Me.TeponOno.BackColor = System.Drawing.SystemColors.Window
        Me.TeponOno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TeponOno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TeponOno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TeponOno.Location = New System.Drawing.Point(170, 3)
        Me.TeponOno.MaxLength = 30
        Me.TeponOno.Name = "TeponOno"
        Me.TeponOno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeponOno.Size = New System.Drawing.Size(300, 15)
        Me.TeponOno.TabIndex = 166
        '
        'Lbl70
        '
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(3, 129)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(163, 18)
        Me.Lbl70.TabIndex = 345
        Me.Lbl70.Text = "Ετήσιες Ωρες Τ.Α.:"
        '
        'Lbl63
        '
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(3, 108)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(163, 18)
        Me.Lbl63.TabIndex = 320
        Me.Lbl63.Text = "Αρ.Πρωτ./Ημερομ.:"
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(3, 87)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(163, 18)
        Me.Lbl36.TabIndex = 255
        Me.Lbl36.Text = "Ωράριο Εργασίας:"
        '
        'Lbl35
        '
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(3, 66)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(163, 18)
        Me.Lbl35.TabIndex = 254
        Me.Lbl35.Text = "Α.Φ.Μ.:"
        '
        'Lbl34
        '
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(3, 45)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(163, 18)
        Me.Lbl34.TabIndex = 253
        Me.Lbl34.Text = "Τηλέφωνο:"
        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(3, 24)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(163, 18)
        Me.Lbl33.TabIndex = 252
        Me.Lbl33.Text = "Διεύθυνση\Πόλη\ΤΚ:"
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(3, 3)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(163, 18)
        Me.Lbl32.TabIndex = 251
        Me.Lbl32.Text = "Ονοματεπώνυμο:"
        '
        'CompTabTabPage7
        '
        Me.CompTabTabPage7.Controls.Add(Me.CopyBut2)
        Me.CompTabTabPage7.Controls.Add(Me.Ihour)
        Me.CompTabTabPage7.Controls.Add(Me.Ikepek)
        Me.CompTabTabPage7.Controls.Add(Me.Imemo)
        Me.CompTabTabPage7.Controls.Add(Me.Iafm)
        Me.CompTabTabPage7.Controls.Add(Me.Ithlef)
        Me.CompTabTabPage7.Controls.Add(Me.Iaddress)
        Me.CompTabTabPage7.Controls.Add(Me.IeponOno)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl71)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl69)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl41)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl40)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl39)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl38)
        Me.CompTabTabPage7.Controls.Add(Me.Lbl37)
        Me.CompTabTabPage7.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage7.Name = "CompTabTabPage7"
        Me.CompTabTabPage7.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage7.TabIndex = 7
        Me.CompTabTabPage7.Text = "Ιατρός Ασφ."
        '
        'Ihour
        '
        Me.Ihour.AcceptsReturn = True
        Me.Ihour.BackColor = System.Drawing.SystemColors.Window
        Me.Ihour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ihour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ihour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ihour.Location = New System.Drawing.Point(170, 130)
        Me.Ihour.MaxLength = 6
        Me.Ihour.Name = "Ihour"
        Me.Ihour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ihour.Size = New System.Drawing.Size(47, 15)
        Me.Ihour.TabIndex = 179
        Me.Ihour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ikepek
        '
        Me.Ikepek.AcceptsReturn = True
        Me.Ikepek.BackColor = System.Drawing.SystemColors.Window
        Me.Ikepek.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ikepek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ikepek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ikepek.Location = New System.Drawing.Point(170, 109)
        Me.Ikepek.MaxLength = 20
        Me.Ikepek.Name = "Ikepek"
        Me.Ikepek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ikepek.Size = New System.Drawing.Size(200, 15)
        Me.Ikepek.TabIndex = 178
        '
        'Imemo
        '
        Me.Imemo.AcceptsReturn = True
        Me.Imemo.BackColor = System.Drawing.SystemColors.Window
        Me.Imemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imemo.Location = New System.Drawing.Point(170, 88)
        Me.Imemo.MaxLength = 30
        Me.Imemo.Name = "Imemo"
        Me.Imemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imemo.Size = New System.Drawing.Size(300, 15)
        Me.Imemo.TabIndex = 177
        '
        'Iafm
        '
        Me.Iafm.AcceptsReturn = True
        Me.Iafm.BackColor = System.Drawing.SystemColors.Window
        Me.Iafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iafm.Location = New System.Drawing.Point(170, 67)
        Me.Iafm.MaxLength = 14
        Me.Iafm.Name = "Iafm"
        Me.Iafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iafm.Size = New System.Drawing.Size(140, 15)
        Me.Iafm.TabIndex = 176
        '
        'Ithlef
        '
        Me.Ithlef.AcceptsReturn = True
        Me.Ithlef.BackColor = System.Drawing.SystemColors.Window
        Me.Ithlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ithlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ithlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ithlef.Location = New System.Drawing.Point(170, 46)
        Me.Ithlef.MaxLength = 12
        Me.Ithlef.Name = "Ithlef"
        Me.Ithlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ithlef.Size = New System.Drawing.Size(120, 15)
        Me.Ithlef.TabIndex = 175
        '
        'Iaddress
        '
        Me.Iaddress.AcceptsReturn = True
        Me.Iaddress.BackColor = System.Drawing.SystemColors.Window
        Me.Iaddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iaddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iaddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iaddress.Location = New System.Drawing.Point(170, 25)
        Me.Iaddress.MaxLength = 30
        Me.Iaddress.Name = "Iaddress"
        Me.Iaddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iaddress.Size = New System.Drawing.Size(300, 15)
        Me.Iaddress.TabIndex = 174
        '
        'IeponOno
        '
        Me.IeponOno.AcceptsReturn = True
        Me.IeponOno.BackColor = System.Drawing.SystemColors.Window
        Me.IeponOno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IeponOno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IeponOno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IeponOno.Location = New System.Drawing.Point(170, 4)
        Me.IeponOno.MaxLength = 30
        Me.IeponOno.Name = "IeponOno"
        Me.IeponOno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IeponOno.Size = New System.Drawing.Size(300, 15)
        Me.IeponOno.TabIndex = 173
        '
        'Lbl71
        '
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(3, 130)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(163, 18)
        Me.Lbl71.TabIndex = 346
        Me.Lbl71.Text = "Ετήσιες Ωρες I.E.:"
        '
        'Lbl69
        '
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(3, 109)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(163, 18)
        Me.Lbl69.TabIndex = 333
        Me.Lbl69.Text = "Αρ.Πρωτ./Ημερομ.:"
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(3, 88)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(163, 18)
        Me.Lbl41.TabIndex = 260
        Me.Lbl41.Text = "Ωράριο Εργασίας:"
        '
        'Lbl40
        '
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(3, 67)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(163, 18)
        Me.Lbl40.TabIndex = 259
        Me.Lbl40.Text = "Α.Φ.Μ.:"
        '
        'Lbl39
        '
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(3, 46)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(163, 18)
        Me.Lbl39.TabIndex = 258
        Me.Lbl39.Text = "Τηλέφωνο:"
        '
        'Lbl38
        '
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(3, 25)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(163, 18)
        Me.Lbl38.TabIndex = 257
        Me.Lbl38.Text = "Διεύθυνση\Πόλη\ΤΚ:"
        '
        'Lbl37
        '
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(3, 4)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(163, 18)
        Me.Lbl37.TabIndex = 256
        Me.Lbl37.Text = "Ονοματεπώνυμο:"
        '
        'CompTabTabPage8
        '
        Me.CompTabTabPage8.Controls.Add(Me.YesNo7)
        Me.CompTabTabPage8.Controls.Add(Me.CopyBut0)
        Me.CompTabTabPage8.Controls.Add(Me.Ldoy)
        Me.CompTabTabPage8.Controls.Add(Me.Ladeias)
        Me.CompTabTabPage8.Controls.Add(Me.Lmhtroo)
        Me.CompTabTabPage8.Controls.Add(Me.Lmemo)
        Me.CompTabTabPage8.Controls.Add(Me.Lafm)
        Me.CompTabTabPage8.Controls.Add(Me.Lthlef)
        Me.CompTabTabPage8.Controls.Add(Me.Laddress)
        Me.CompTabTabPage8.Controls.Add(Me.Leponono)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl73)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl49)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl48)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl47)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl46)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl45)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl44)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl43)
        Me.CompTabTabPage8.Controls.Add(Me.Lbl42)
        Me.CompTabTabPage8.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage8.Name = "CompTabTabPage8"
        Me.CompTabTabPage8.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage8.TabIndex = 8
        Me.CompTabTabPage8.Text = "Λογιστής"
        '
        'YesNo7
        '
        Me.YesNo7.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo7.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(YesNo7, CType(7, Short))
        Me.YesNo7.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo7.Location = New System.Drawing.Point(170, 171)
        Me.YesNo7.Name = "YesNo7"
        Me.YesNo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo7.Size = New System.Drawing.Size(60, 24)
        Me.YesNo7.TabIndex = 188
        '
        'Ldoy
        '
        Me.Ldoy.AcceptsReturn = True
        Me.Ldoy.BackColor = System.Drawing.SystemColors.Window
        Me.Ldoy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ldoy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ldoy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ldoy.Location = New System.Drawing.Point(170, 151)
        Me.Ldoy.MaxLength = 20
        Me.Ldoy.Name = "Ldoy"
        Me.Ldoy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ldoy.Size = New System.Drawing.Size(200, 15)
        Me.Ldoy.TabIndex = 187
        '
        'Ladeias
        '
        Me.Ladeias.AcceptsReturn = True
        Me.Ladeias.BackColor = System.Drawing.SystemColors.Window
        Me.Ladeias.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ladeias.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ladeias.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ladeias.Location = New System.Drawing.Point(170, 130)
        Me.Ladeias.MaxLength = 10
        Me.Ladeias.Name = "Ladeias"
        Me.Ladeias.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ladeias.Size = New System.Drawing.Size(100, 15)
        Me.Ladeias.TabIndex = 186
        '
        'Lmhtroo
        '
        Me.Lmhtroo.AcceptsReturn = True
        Me.Lmhtroo.BackColor = System.Drawing.SystemColors.Window
        Me.Lmhtroo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lmhtroo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lmhtroo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lmhtroo.Location = New System.Drawing.Point(170, 109)
        Me.Lmhtroo.MaxLength = 10
        Me.Lmhtroo.Name = "Lmhtroo"
        Me.Lmhtroo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lmhtroo.Size = New System.Drawing.Size(100, 15)
        Me.Lmhtroo.TabIndex = 185
        '
        'Lmemo
        '
        Me.Lmemo.AcceptsReturn = True
        Me.Lmemo.BackColor = System.Drawing.SystemColors.Window
        Me.Lmemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lmemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lmemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lmemo.Location = New System.Drawing.Point(170, 88)
        Me.Lmemo.MaxLength = 28
        Me.Lmemo.Name = "Lmemo"
        Me.Lmemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lmemo.Size = New System.Drawing.Size(300, 15)
        Me.Lmemo.TabIndex = 184
        '
        'Lafm
        '
        Me.Lafm.AcceptsReturn = True
        Me.Lafm.BackColor = System.Drawing.SystemColors.Window
        Me.Lafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lafm.Location = New System.Drawing.Point(170, 67)
        Me.Lafm.MaxLength = 14
        Me.Lafm.Name = "Lafm"
        Me.Lafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lafm.Size = New System.Drawing.Size(140, 15)
        Me.Lafm.TabIndex = 183
        '
        'Lthlef
        '
        Me.Lthlef.AcceptsReturn = True
        Me.Lthlef.BackColor = System.Drawing.SystemColors.Window
        Me.Lthlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Lthlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Lthlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lthlef.Location = New System.Drawing.Point(170, 46)
        Me.Lthlef.MaxLength = 12
        Me.Lthlef.Name = "Lthlef"
        Me.Lthlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lthlef.Size = New System.Drawing.Size(120, 15)
        Me.Lthlef.TabIndex = 182
        '
        'Laddress
        '
        Me.Laddress.AcceptsReturn = True
        Me.Laddress.BackColor = System.Drawing.SystemColors.Window
        Me.Laddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Laddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Laddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Laddress.Location = New System.Drawing.Point(170, 25)
        Me.Laddress.MaxLength = 30
        Me.Laddress.Name = "Laddress"
        Me.Laddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Laddress.Size = New System.Drawing.Size(300, 15)
        Me.Laddress.TabIndex = 181
        '
        'Leponono
        '
        Me.Leponono.AcceptsReturn = True
        Me.Leponono.BackColor = System.Drawing.SystemColors.Window
        Me.Leponono.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Leponono.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Leponono.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Leponono.Location = New System.Drawing.Point(170, 4)
        Me.Leponono.MaxLength = 30
        Me.Leponono.Name = "Leponono"
        Me.Leponono.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Leponono.Size = New System.Drawing.Size(300, 15)
        Me.Leponono.TabIndex = 180
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(3, 174)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(163, 20)
        Me.Lbl73.TabIndex = 350
        Me.Lbl73.Text = "Εκπ/πος Νομ.Πρoσ.:"
        '
        'Lbl49
        '
        Me.Lbl49.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl49, CType(49, Short))
        Me.Lbl49.Location = New System.Drawing.Point(3, 151)
        Me.Lbl49.Name = "Lbl49"
        Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl49.Size = New System.Drawing.Size(163, 18)
        Me.Lbl49.TabIndex = 268
        Me.Lbl49.Text = "Δ.Ο.Υ.:"
        '
        'Lbl48
        '
        Me.Lbl48.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl48, CType(48, Short))
        Me.Lbl48.Location = New System.Drawing.Point(3, 130)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl48.Size = New System.Drawing.Size(163, 18)
        Me.Lbl48.TabIndex = 267
        Me.Lbl48.Text = "Κατηγορία Αδείας:"
        '
        'Lbl47
        '
        Me.Lbl47.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl47, CType(47, Short))
        Me.Lbl47.Location = New System.Drawing.Point(3, 109)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl47.Size = New System.Drawing.Size(163, 18)
        Me.Lbl47.TabIndex = 266
        Me.Lbl47.Text = "Aριθμός Μητρώου:"
        '
        'Lbl46
        '
        Me.Lbl46.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl46, CType(46, Short))
        Me.Lbl46.Location = New System.Drawing.Point(3, 88)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl46.Size = New System.Drawing.Size(163, 18)
        Me.Lbl46.TabIndex = 265
        Me.Lbl46.Text = "Παρατηρήσεις:"
        '
        'Lbl45
        '
        Me.Lbl45.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl45, CType(45, Short))
        Me.Lbl45.Location = New System.Drawing.Point(3, 67)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl45.Size = New System.Drawing.Size(163, 18)
        Me.Lbl45.TabIndex = 264
        Me.Lbl45.Text = "Α.Φ.Μ.:"
        '
        'Lbl44
        '
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl44, CType(44, Short))
        Me.Lbl44.Location = New System.Drawing.Point(3, 46)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(163, 18)
        Me.Lbl44.TabIndex = 263
        Me.Lbl44.Text = "Τηλέφωνο:"
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(3, 25)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(163, 18)
        Me.Lbl43.TabIndex = 262
        Me.Lbl43.Text = "Διεύθυνση\Πόλη\ΤΚ:"
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(3, 4)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(163, 18)
        Me.Lbl42.TabIndex = 261
        Me.Lbl42.Text = "Ονοματεπώνυμο:"
        '
        'CompTabTabPage9
        '
        Me.CompTabTabPage9.Controls.Add(Me.Find18)
        Me.CompTabTabPage9.Controls.Add(Me.Cfile)
        Me.CompTabTabPage9.Controls.Add(Me.Ckeim)
        Me.CompTabTabPage9.Controls.Add(Me.Lbl95)
        Me.CompTabTabPage9.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage9.Name = "CompTabTabPage9"
        Me.CompTabTabPage9.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage9.TabIndex = 9
        Me.CompTabTabPage9.Text = "Κειμ/φος"
        '
        'Find18
        '
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(148, 4)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 334
        Me.Find18.TabStop = False
        '
        'Cfile
        '
        Me.Cfile.AcceptsReturn = True
        Me.Cfile.BackColor = System.Drawing.SystemColors.Window
        Me.Cfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cfile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cfile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cfile.Location = New System.Drawing.Point(170, 4)
        Me.Cfile.MaxLength = 25
        Me.Cfile.Name = "Cfile"
        Me.Cfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cfile.Size = New System.Drawing.Size(247, 15)
        Me.Cfile.TabIndex = 189
        '
        'Ckeim
        '
        Me.Ckeim.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Ckeim.Location = New System.Drawing.Point(3, 22)
        Me.Ckeim.Name = "Ckeim"
        Me.Ckeim.Size = New System.Drawing.Size(646, 320)
        Me.Ckeim.TabIndex = 190
        Me.Ckeim.Text = ""
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(3, 4)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(141, 18)
        Me.Lbl95.TabIndex = 335
        Me.Lbl95.Text = "Αρχείο κειμένου:"
        '
        'CompTabTabPage10
        '
        Me.CompTabTabPage10.Controls.Add(Me.ClogTrap4)
        Me.CompTabTabPage10.Controls.Add(Me.ClogTrap3)
        Me.CompTabTabPage10.Controls.Add(Me.ClogTrap2)
        Me.CompTabTabPage10.Controls.Add(Me.ClogTrap1)
        Me.CompTabTabPage10.Controls.Add(Me.Cid)
        Me.CompTabTabPage10.Controls.Add(Me.TrapAa3)
        Me.CompTabTabPage10.Controls.Add(Me.TrapKxp3)
        Me.CompTabTabPage10.Controls.Add(Me.TrapPelCod3)
        Me.CompTabTabPage10.Controls.Add(Me.TrapAa2)
        Me.CompTabTabPage10.Controls.Add(Me.TrapKxp2)
        Me.CompTabTabPage10.Controls.Add(Me.TrapPelCod2)
        Me.CompTabTabPage10.Controls.Add(Me.TrapAa1)
        Me.CompTabTabPage10.Controls.Add(Me.TrapKxp1)
        Me.CompTabTabPage10.Controls.Add(Me.TrapPelCod1)
        Me.CompTabTabPage10.Controls.Add(Me.TrapAa0)
        Me.CompTabTabPage10.Controls.Add(Me.TrapKxp0)
        Me.CompTabTabPage10.Controls.Add(Me.TrapPelCod0)
        Me.CompTabTabPage10.Controls.Add(Me.Find23)
        Me.CompTabTabPage10.Controls.Add(Me.Tcode4)
        Me.CompTabTabPage10.Controls.Add(Me.TkryptKey4)
        Me.CompTabTabPage10.Controls.Add(Me.Find22)
        Me.CompTabTabPage10.Controls.Add(Me.Tcode3)
        Me.CompTabTabPage10.Controls.Add(Me.TkryptKey2)
        Me.CompTabTabPage10.Controls.Add(Me.Find21)
        Me.CompTabTabPage10.Controls.Add(Me.Tcode2)
        Me.CompTabTabPage10.Controls.Add(Me.TkryptKey3)
        Me.CompTabTabPage10.Controls.Add(Me.Find20)
        Me.CompTabTabPage10.Controls.Add(Me.Tcode1)
        Me.CompTabTabPage10.Controls.Add(Me.TkryptKey1)
        Me.CompTabTabPage10.Controls.Add(Me.Find19)
        Me.CompTabTabPage10.Controls.Add(Me.Tcode0)
        Me.CompTabTabPage10.Controls.Add(Me.TkryptKey0)
        Me.CompTabTabPage10.Controls.Add(Me.Tper6)
        Me.CompTabTabPage10.Controls.Add(Me.Lbl76)
        Me.CompTabTabPage10.Controls.Add(Me.Tper5)
        Me.CompTabTabPage10.Controls.Add(Me.Tper4)
        Me.CompTabTabPage10.Controls.Add(Me.Tper3)
        Me.CompTabTabPage10.Controls.Add(Me.Tper2)
        Me.CompTabTabPage10.Controls.Add(Me.Tper1)
        Me.CompTabTabPage10.Controls.Add(Me.Tper0)
        Me.CompTabTabPage10.Controls.Add(Me.ShapeContainer2)
        Me.CompTabTabPage10.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage10.Name = "CompTabTabPage10"
        Me.CompTabTabPage10.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage10.TabIndex = 10
        Me.CompTabTabPage10.Text = "Τράπεζες"
        '
        'ClogTrap4
        '
        Me.ClogTrap4.AcceptsReturn = True
        Me.ClogTrap4.BackColor = System.Drawing.SystemColors.Window
        Me.ClogTrap4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogTrap4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogTrap4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ClogTrap4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogTrap.SetIndex(ClogTrap4, CType(4, Short))
        Me.ClogTrap4.Location = New System.Drawing.Point(378, 228)
        Me.ClogTrap4.MaxLength = 28
        Me.ClogTrap4.Name = "ClogTrap4"
        Me.ClogTrap4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogTrap4.Size = New System.Drawing.Size(200, 14)
        Me.ClogTrap4.TabIndex = 221
        '
        'ClogTrap3
        '
        Me.ClogTrap3.AcceptsReturn = True
        Me.ClogTrap3.BackColor = System.Drawing.SystemColors.Window
        Me.ClogTrap3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogTrap3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogTrap3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ClogTrap3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogTrap.SetIndex(ClogTrap3, CType(3, Short))
        Me.ClogTrap3.Location = New System.Drawing.Point(378, 181)
        Me.ClogTrap3.MaxLength = 28
        Me.ClogTrap3.Name = "ClogTrap3"
        Me.ClogTrap3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogTrap3.Size = New System.Drawing.Size(200, 14)
        Me.ClogTrap3.TabIndex = 214
        '
        'ClogTrap2
        '
        Me.ClogTrap2.AcceptsReturn = True
        Me.ClogTrap2.BackColor = System.Drawing.SystemColors.Window
        Me.ClogTrap2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogTrap2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogTrap2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ClogTrap2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogTrap.SetIndex(ClogTrap2, CType(2, Short))
        Me.ClogTrap2.Location = New System.Drawing.Point(378, 132)
        Me.ClogTrap2.MaxLength = 28
        Me.ClogTrap2.Name = "ClogTrap2"
        Me.ClogTrap2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogTrap2.Size = New System.Drawing.Size(200, 14)
        Me.ClogTrap2.TabIndex = 207
        '
        'ClogTrap1
        '
        Me.ClogTrap1.AcceptsReturn = True
        Me.ClogTrap1.BackColor = System.Drawing.SystemColors.Window
        Me.ClogTrap1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ClogTrap1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ClogTrap1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ClogTrap1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ClogTrap.SetIndex(ClogTrap1, CType(1, Short))
        Me.ClogTrap1.Location = New System.Drawing.Point(378, 87)
        Me.ClogTrap1.MaxLength = 28
        Me.ClogTrap1.Name = "ClogTrap1"
        Me.ClogTrap1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClogTrap1.Size = New System.Drawing.Size(200, 14)
        Me.ClogTrap1.TabIndex = 200
        '
        'Cid
        '
        Me.Cid.AcceptsReturn = True
        Me.Cid.BackColor = System.Drawing.SystemColors.Window
        Me.Cid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cid.Location = New System.Drawing.Point(109, 297)
        Me.Cid.MaxLength = 10
        Me.Cid.Name = "Cid"
        Me.Cid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cid.Size = New System.Drawing.Size(99, 15)
        Me.Cid.TabIndex = 222
        '
        'TrapAa3
        '
        Me.TrapAa3.AcceptsReturn = True
        Me.TrapAa3.BackColor = System.Drawing.SystemColors.Window
        Me.TrapAa3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapAa3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapAa3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapAa.SetIndex(TrapAa3, CType(3, Short))
        Me.TrapAa3.Location = New System.Drawing.Point(392, 202)
        Me.TrapAa3.MaxLength = 7
        Me.TrapAa3.Name = "TrapAa3"
        Me.TrapAa3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapAa3.Size = New System.Drawing.Size(70, 15)
        Me.TrapAa3.TabIndex = 217
        Me.TrapAa3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrapKxp3
        '
        Me.TrapKxp3.AcceptsReturn = True
        Me.TrapKxp3.BackColor = System.Drawing.SystemColors.Window
        Me.TrapKxp3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapKxp3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapKxp3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapKxp.SetIndex(TrapKxp3, CType(3, Short))
        Me.TrapKxp3.Location = New System.Drawing.Point(332, 202)
        Me.TrapKxp3.MaxLength = 5
        Me.TrapKxp3.Name = "TrapKxp3"
        Me.TrapKxp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapKxp3.Size = New System.Drawing.Size(50, 15)
        Me.TrapKxp3.TabIndex = 216
        '
        'TrapPelCod3
        '
        Me.TrapPelCod3.AcceptsReturn = True
        Me.TrapPelCod3.BackColor = System.Drawing.SystemColors.Window
        Me.TrapPelCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapPelCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapPelCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapPelCod.SetIndex(TrapPelCod3, CType(3, Short))
        Me.TrapPelCod3.Location = New System.Drawing.Point(30, 202)
        Me.TrapPelCod3.MaxLength = 30
        Me.TrapPelCod3.Name = "TrapPelCod3"
        Me.TrapPelCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapPelCod3.Size = New System.Drawing.Size(296, 15)
        Me.TrapPelCod3.TabIndex = 215
        '
        'TrapAa2
        '
        Me.TrapAa2.AcceptsReturn = True
        Me.TrapAa2.BackColor = System.Drawing.SystemColors.Window
        Me.TrapAa2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapAa2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapAa2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapAa.SetIndex(TrapAa2, CType(2, Short))
        Me.TrapAa2.Location = New System.Drawing.Point(392, 153)
        Me.TrapAa2.MaxLength = 7
        Me.TrapAa2.Name = "TrapAa2"
        Me.TrapAa2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapAa2.Size = New System.Drawing.Size(70, 15)
        Me.TrapAa2.TabIndex = 210
        Me.TrapAa2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrapKxp2
        '
        Me.TrapKxp2.AcceptsReturn = True
        Me.TrapKxp2.BackColor = System.Drawing.SystemColors.Window
        Me.TrapKxp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapKxp2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapKxp2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapKxp.SetIndex(TrapKxp2, CType(2, Short))
        Me.TrapKxp2.Location = New System.Drawing.Point(332, 153)
        Me.TrapKxp2.MaxLength = 5
        Me.TrapKxp2.Name = "TrapKxp2"
        Me.TrapKxp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapKxp2.Size = New System.Drawing.Size(50, 15)
        Me.TrapKxp2.TabIndex = 209
        '
        'TrapPelCod2
        '
        Me.TrapPelCod2.AcceptsReturn = True
        Me.TrapPelCod2.BackColor = System.Drawing.SystemColors.Window
        Me.TrapPelCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapPelCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapPelCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapPelCod.SetIndex(TrapPelCod2, CType(2, Short))
        Me.TrapPelCod2.Location = New System.Drawing.Point(30, 153)
        Me.TrapPelCod2.MaxLength = 30
        Me.TrapPelCod2.Name = "TrapPelCod2"
        Me.TrapPelCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapPelCod2.Size = New System.Drawing.Size(296, 15)
        Me.TrapPelCod2.TabIndex = 208
        '
        'TrapAa1
        '
        Me.TrapAa1.AcceptsReturn = True
        Me.TrapAa1.BackColor = System.Drawing.SystemColors.Window
        Me.TrapAa1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapAa1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapAa1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapAa.SetIndex(TrapAa1, CType(1, Short))
        Me.TrapAa1.Location = New System.Drawing.Point(392, 108)
        Me.TrapAa1.MaxLength = 7
        Me.TrapAa1.Name = "TrapAa1"
        Me.TrapAa1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapAa1.Size = New System.Drawing.Size(70, 15)
        Me.TrapAa1.TabIndex = 203
        Me.TrapAa1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrapKxp1
        '
        Me.TrapKxp1.AcceptsReturn = True
        Me.TrapKxp1.BackColor = System.Drawing.SystemColors.Window
        Me.TrapKxp1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapKxp1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapKxp1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapKxp.SetIndex(TrapKxp1, CType(1, Short))
        Me.TrapKxp1.Location = New System.Drawing.Point(332, 108)
        Me.TrapKxp1.MaxLength = 5
        Me.TrapKxp1.Name = "TrapKxp1"
        Me.TrapKxp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapKxp1.Size = New System.Drawing.Size(50, 15)
        Me.TrapKxp1.TabIndex = 202
        '
        'TrapPelCod1
        '
        Me.TrapPelCod1.AcceptsReturn = True
        Me.TrapPelCod1.BackColor = System.Drawing.SystemColors.Window
        Me.TrapPelCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapPelCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapPelCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapPelCod.SetIndex(TrapPelCod1, CType(1, Short))
        Me.TrapPelCod1.Location = New System.Drawing.Point(30, 108)
        Me.TrapPelCod1.MaxLength = 30
        Me.TrapPelCod1.Name = "TrapPelCod1"
        Me.TrapPelCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapPelCod1.Size = New System.Drawing.Size(296, 15)
        Me.TrapPelCod1.TabIndex = 201
        '
        'TrapAa0
        '
        Me.TrapAa0.AcceptsReturn = True
        Me.TrapAa0.BackColor = System.Drawing.SystemColors.Window
        Me.TrapAa0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapAa0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapAa0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapAa.SetIndex(TrapAa0, CType(0, Short))
        Me.TrapAa0.Location = New System.Drawing.Point(392, 64)
        Me.TrapAa0.MaxLength = 7
        Me.TrapAa0.Name = "TrapAa0"
        Me.TrapAa0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapAa0.Size = New System.Drawing.Size(70, 15)
        Me.TrapAa0.TabIndex = 196
        Me.TrapAa0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TrapKxp0
        '
        Me.TrapKxp0.AcceptsReturn = True
        Me.TrapKxp0.BackColor = System.Drawing.SystemColors.Window
        Me.TrapKxp0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapKxp0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapKxp0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapKxp.SetIndex(TrapKxp0, CType(0, Short))
        Me.TrapKxp0.Location = New System.Drawing.Point(332, 64)
        Me.TrapKxp0.MaxLength = 5
        Me.TrapKxp0.Name = "TrapKxp0"
        Me.TrapKxp0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapKxp0.Size = New System.Drawing.Size(50, 15)
        Me.TrapKxp0.TabIndex = 195
        '
        'TrapPelCod0
        '
        Me.TrapPelCod0.AcceptsReturn = True
        Me.TrapPelCod0.BackColor = System.Drawing.SystemColors.Window
        Me.TrapPelCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TrapPelCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TrapPelCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TrapPelCod.SetIndex(TrapPelCod0, CType(0, Short))
        Me.TrapPelCod0.Location = New System.Drawing.Point(30, 64)
        Me.TrapPelCod0.MaxLength = 30
        Me.TrapPelCod0.Name = "TrapPelCod0"
        Me.TrapPelCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapPelCod0.Size = New System.Drawing.Size(296, 15)
        Me.TrapPelCod0.TabIndex = 194
        '
        'Find23
        '
        Me.Find23.BackColor = System.Drawing.SystemColors.Control
        Me.Find23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find23.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
#End Region 
End Class
