Partial Class KinDt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        '
        'Yaxia2
        '
        Me.Yaxia2.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia2, CType(2, Short))
        Me.Yaxia2.Location = New System.Drawing.Point(593, 88)
        Me.Yaxia2.MaxLength = 10
        Me.Yaxia2.Name = "Yaxia2"
        Me.Yaxia2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia2.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia2.TabIndex = 340
        Me.Yaxia2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia_3
        '
        Me.Yaxia_3.AcceptsReturn = True
        Me.Yaxia_3.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia_3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia_3, CType(3, Short))
        Me.Yaxia_3.Location = New System.Drawing.Point(593, 109)
        Me.Yaxia_3.MaxLength = 10
        Me.Yaxia_3.Name = "Yaxia_3"
        Me.Yaxia_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia_3.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia_3.TabIndex = 341
        Me.Yaxia_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia4
        '
        Me.Yaxia4.AcceptsReturn = True
        Me.Yaxia4.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia4, CType(4, Short))
        Me.Yaxia4.Location = New System.Drawing.Point(593, 130)
        Me.Yaxia4.MaxLength = 10
        Me.Yaxia4.Name = "Yaxia4"
        Me.Yaxia4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia4.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia4.TabIndex = 342
        Me.Yaxia4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia5
        '
        Me.Yaxia5.AcceptsReturn = True
        Me.Yaxia5.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia5, CType(5, Short))
        Me.Yaxia5.Location = New System.Drawing.Point(593, 151)
        Me.Yaxia5.MaxLength = 10
        Me.Yaxia5.Name = "Yaxia5"
        Me.Yaxia5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia5.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia5.TabIndex = 343
        Me.Yaxia5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia6
        '
        Me.Yaxia6.AcceptsReturn = True
        Me.Yaxia6.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia6, CType(6, Short))
        Me.Yaxia6.Location = New System.Drawing.Point(592, 172)
        Me.Yaxia6.MaxLength = 10
        Me.Yaxia6.Name = "Yaxia6"
        Me.Yaxia6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia6.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia6.TabIndex = 344
        Me.Yaxia6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia7
        '
        Me.Yaxia7.AcceptsReturn = True
        Me.Yaxia7.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia7, CType(7, Short))
        Me.Yaxia7.Location = New System.Drawing.Point(592, 193)
        Me.Yaxia7.MaxLength = 10
        Me.Yaxia7.Name = "Yaxia7"
        Me.Yaxia7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia7.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia7.TabIndex = 345
        Me.Yaxia7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia8
        '
        Me.Yaxia8.AcceptsReturn = True
        Me.Yaxia8.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia8, CType(8, Short))
        Me.Yaxia8.Location = New System.Drawing.Point(593, 214)
        Me.Yaxia8.MaxLength = 10
        Me.Yaxia8.Name = "Yaxia8"
        Me.Yaxia8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia8.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia8.TabIndex = 346
        Me.Yaxia8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia9
        '
        Me.Yaxia9.AcceptsReturn = True
        Me.Yaxia9.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia9, CType(9, Short))
        Me.Yaxia9.Location = New System.Drawing.Point(593, 235)
        Me.Yaxia9.MaxLength = 10
        Me.Yaxia9.Name = "Yaxia9"
        Me.Yaxia9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia9.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia9.TabIndex = 347
        Me.Yaxia9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia10
        '
        Me.Yaxia10.AcceptsReturn = True
        Me.Yaxia10.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia10, CType(10, Short))
        Me.Yaxia10.Location = New System.Drawing.Point(593, 256)
        Me.Yaxia10.MaxLength = 10
        Me.Yaxia10.Name = "Yaxia10"
        Me.Yaxia10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia10.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia10.TabIndex = 348
        Me.Yaxia10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yaxia11
        '
        Me.Yaxia11.AcceptsReturn = True
        Me.Yaxia11.BackColor = System.Drawing.SystemColors.Window
        Me.Yaxia11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaxia11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaxia11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaxia.SetIndex(Me.Yaxia11, CType(11, Short))
        Me.Yaxia11.Location = New System.Drawing.Point(593, 277)
        Me.Yaxia11.MaxLength = 10
        Me.Yaxia11.Name = "Yaxia11"
        Me.Yaxia11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaxia11.Size = New System.Drawing.Size(99, 15)
        Me.Yaxia11.TabIndex = 349
        Me.Yaxia11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'YprosDoro
        '
        Me.YprosDoro.AcceptsReturn = True
        Me.YprosDoro.BackColor = System.Drawing.SystemColors.Window
        Me.YprosDoro.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YprosDoro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YprosDoro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YprosDoro.Location = New System.Drawing.Point(593, 319)
        Me.YprosDoro.MaxLength = 10
        Me.YprosDoro.Name = "YprosDoro"
        Me.YprosDoro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YprosDoro.Size = New System.Drawing.Size(99, 15)
        Me.YprosDoro.TabIndex = 351
        Me.YprosDoro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Yeee
        '
        Me.Yeee.AcceptsReturn = True
        Me.Yeee.BackColor = System.Drawing.SystemColors.Window
        Me.Yeee.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yeee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yeee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yeee.Location = New System.Drawing.Point(593, 340)
        Me.Yeee.MaxLength = 10
        Me.Yeee.Name = "Yeee"
        Me.Yeee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yeee.Size = New System.Drawing.Size(99, 15)
        Me.Yeee.TabIndex = 352
        Me.Yeee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod17
        '
        Me.Ysapod17.AcceptsReturn = True
        Me.Ysapod17.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod17, CType(17, Short))
        Me.Ysapod17.Location = New System.Drawing.Point(51, 403)
        Me.Ysapod17.MaxLength = 10
        Me.Ysapod17.Name = "Ysapod17"
        Me.Ysapod17.ReadOnly = True
        Me.Ysapod17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod17.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod17.TabIndex = 335
        Me.Ysapod17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod16
        '
        Me.Ysapod16.AcceptsReturn = True
        Me.Ysapod16.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod16, CType(16, Short))
        Me.Ysapod16.Location = New System.Drawing.Point(51, 382)
        Me.Ysapod16.MaxLength = 10
        Me.Ysapod16.Name = "Ysapod16"
        Me.Ysapod16.ReadOnly = True
        Me.Ysapod16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod16.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod16.TabIndex = 334
        Me.Ysapod16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod15
        '
        Me.Ysapod15.AcceptsReturn = True
        Me.Ysapod15.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod15, CType(15, Short))
        Me.Ysapod15.Location = New System.Drawing.Point(51, 361)
        Me.Ysapod15.MaxLength = 10
        Me.Ysapod15.Name = "Ysapod15"
        Me.Ysapod15.ReadOnly = True
        Me.Ysapod15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod15.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod15.TabIndex = 333
        Me.Ysapod15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod14
        '
        Me.Ysapod14.AcceptsReturn = True
        Me.Ysapod14.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod14, CType(14, Short))
        Me.Ysapod14.Location = New System.Drawing.Point(51, 340)
        Me.Ysapod14.MaxLength = 10
        Me.Ysapod14.Name = "Ysapod14"
        Me.Ysapod14.ReadOnly = True
        Me.Ysapod14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod14.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod14.TabIndex = 332
        Me.Ysapod14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod13
        '
        Me.Ysapod13.AcceptsReturn = True
        Me.Ysapod13.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod13, CType(13, Short))
        Me.Ysapod13.Location = New System.Drawing.Point(51, 319)
        Me.Ysapod13.MaxLength = 10
        Me.Ysapod13.Name = "Ysapod13"
        Me.Ysapod13.ReadOnly = True
        Me.Ysapod13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod13.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod13.TabIndex = 331
        Me.Ysapod13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod12
        '
        Me.Ysapod12.AcceptsReturn = True
        Me.Ysapod12.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod12, CType(12, Short))
        Me.Ysapod12.Location = New System.Drawing.Point(51, 298)
        Me.Ysapod12.MaxLength = 10
        Me.Ysapod12.Name = "Ysapod12"
        Me.Ysapod12.ReadOnly = True
        Me.Ysapod12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod12.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod12.TabIndex = 330
        Me.Ysapod12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod11
        '
        Me.Ysapod11.AcceptsReturn = True
        Me.Ysapod11.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod11, CType(11, Short))
        Me.Ysapod11.Location = New System.Drawing.Point(51, 277)
        Me.Ysapod11.MaxLength = 10
        Me.Ysapod11.Name = "Ysapod11"
        Me.Ysapod11.ReadOnly = True
        Me.Ysapod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod11.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod11.TabIndex = 329
        Me.Ysapod11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod10
        '
        Me.Ysapod10.AcceptsReturn = True
        Me.Ysapod10.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod10, CType(10, Short))
        Me.Ysapod10.Location = New System.Drawing.Point(51, 256)
        Me.Ysapod10.MaxLength = 10
        Me.Ysapod10.Name = "Ysapod10"
        Me.Ysapod10.ReadOnly = True
        Me.Ysapod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod10.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod10.TabIndex = 328
        Me.Ysapod10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod9
        '
        Me.Ysapod9.AcceptsReturn = True
        Me.Ysapod9.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod9, CType(9, Short))
        Me.Ysapod9.Location = New System.Drawing.Point(51, 235)
        Me.Ysapod9.MaxLength = 10
        Me.Ysapod9.Name = "Ysapod9"
        Me.Ysapod9.ReadOnly = True
        Me.Ysapod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod9.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod9.TabIndex = 327
        Me.Ysapod9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod8
        '
        Me.Ysapod8.AcceptsReturn = True
        Me.Ysapod8.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod8, CType(8, Short))
        Me.Ysapod8.Location = New System.Drawing.Point(51, 214)
        Me.Ysapod8.MaxLength = 10
        Me.Ysapod8.Name = "Ysapod8"
        Me.Ysapod8.ReadOnly = True
        Me.Ysapod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod8.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod8.TabIndex = 326
        Me.Ysapod8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod7
        '
        Me.Ysapod7.AcceptsReturn = True
        Me.Ysapod7.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod7, CType(7, Short))
        Me.Ysapod7.Location = New System.Drawing.Point(51, 193)
        Me.Ysapod7.MaxLength = 10
        Me.Ysapod7.Name = "Ysapod7"
        Me.Ysapod7.ReadOnly = True
        Me.Ysapod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod7.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod7.TabIndex = 325
        Me.Ysapod7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod6
        '
        Me.Ysapod6.AcceptsReturn = True
        Me.Ysapod6.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod6, CType(6, Short))
        Me.Ysapod6.Location = New System.Drawing.Point(51, 172)
        Me.Ysapod6.MaxLength = 10
        Me.Ysapod6.Name = "Ysapod6"
        Me.Ysapod6.ReadOnly = True
        Me.Ysapod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod6.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod6.TabIndex = 324
        Me.Ysapod6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod5
        '
        Me.Ysapod5.AcceptsReturn = True
        Me.Ysapod5.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod5, CType(5, Short))
        Me.Ysapod5.Location = New System.Drawing.Point(51, 151)
        Me.Ysapod5.MaxLength = 10
        Me.Ysapod5.Name = "Ysapod5"
        Me.Ysapod5.ReadOnly = True
        Me.Ysapod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod5.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod5.TabIndex = 323
        Me.Ysapod5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod4
        '
        Me.Ysapod4.AcceptsReturn = True
        Me.Ysapod4.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod4, CType(4, Short))
        Me.Ysapod4.Location = New System.Drawing.Point(51, 130)
        Me.Ysapod4.MaxLength = 10
        Me.Ysapod4.Name = "Ysapod4"
        Me.Ysapod4.ReadOnly = True
        Me.Ysapod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod4.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod4.TabIndex = 322
        Me.Ysapod4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod3
        '
        Me.Ysapod3.AcceptsReturn = True
        Me.Ysapod3.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod3, CType(3, Short))
        Me.Ysapod3.Location = New System.Drawing.Point(51, 109)
        Me.Ysapod3.MaxLength = 10
        Me.Ysapod3.Name = "Ysapod3"
        Me.Ysapod3.ReadOnly = True
        Me.Ysapod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod3.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod3.TabIndex = 321
        Me.Ysapod3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod2
        '
        Me.Ysapod2.AcceptsReturn = True
        Me.Ysapod2.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod2, CType(2, Short))
        Me.Ysapod2.Location = New System.Drawing.Point(51, 88)
        Me.Ysapod2.MaxLength = 10
        Me.Ysapod2.Name = "Ysapod2"
        Me.Ysapod2.ReadOnly = True
        Me.Ysapod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod2.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod2.TabIndex = 320
        Me.Ysapod2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod1
        '
        Me.Ysapod1.AcceptsReturn = True
        Me.Ysapod1.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod1, CType(1, Short))
        Me.Ysapod1.Location = New System.Drawing.Point(51, 67)
        Me.Ysapod1.MaxLength = 10
        Me.Ysapod1.Name = "Ysapod1"
        Me.Ysapod1.ReadOnly = True
        Me.Ysapod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod1.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod1.TabIndex = 319
        Me.Ysapod1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Ysapod0
        '
        Me.Ysapod0.AcceptsReturn = True
        Me.Ysapod0.BackColor = System.Drawing.SystemColors.Window
        Me.Ysapod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ysapod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ysapod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ysapod.SetIndex(Me.Ysapod0, CType(0, Short))
        Me.Ysapod0.Location = New System.Drawing.Point(51, 46)
        Me.Ysapod0.MaxLength = 10
        Me.Ysapod0.Name = "Ysapod0"
        Me.Ysapod0.ReadOnly = True
        Me.Ysapod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ysapod0.Size = New System.Drawing.Size(99, 15)
        Me.Ysapod0.TabIndex = 318
        Me.Ysapod0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right

        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(6, 424)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(245, 18)
        Me.Lbl33.TabIndex = 794
        Me.Lbl33.Text = "Αναδρομικά χωρίς εισφoρές:"

        '
        'Lbl188
        '
        Me.Lbl188.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl188.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl188.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl188, CType(188, Short))
        Me.Lbl188.Location = New System.Drawing.Point(697, 298)
        Me.Lbl188.Name = "Lbl188"
        Me.Lbl188.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl188.Size = New System.Drawing.Size(99, 18)
        Me.Lbl188.TabIndex = 745
        Me.Lbl188.Text = "Φόρος:"

        '
        'Lbl187
        '
        Me.Lbl187.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl187.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl187.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl187, CType(187, Short))
        Me.Lbl187.Location = New System.Drawing.Point(698, 25)
        Me.Lbl187.Name = "Lbl187"
        Me.Lbl187.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl187.Size = New System.Drawing.Size(207, 18)
        Me.Lbl187.TabIndex = 744
        Me.Lbl187.Text = " Εργαζόμενου    Εργοδότη"

        '
        'Lbl186
        '
        Me.Lbl186.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl186.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl186.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl186, CType(186, Short))
        Me.Lbl186.Location = New System.Drawing.Point(697, 4)
        Me.Lbl186.Name = "Lbl186"
        Me.Lbl186.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl186.Size = New System.Drawing.Size(208, 18)
        Me.Lbl186.TabIndex = 743
        Me.Lbl186.Text = "Εισφορές Ταμείων"
        Me.Lbl186.TextAlign = System.Drawing.ContentAlignment.TopCenter

        '
        'Lbl185
        '
        Me.Lbl185.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl185.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl185.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl185, CType(185, Short))
        Me.Lbl185.Location = New System.Drawing.Point(360, 424)
        Me.Lbl185.Name = "Lbl185"
        Me.Lbl185.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl185.Size = New System.Drawing.Size(227, 18)
        Me.Lbl185.TabIndex = 742
        Me.Lbl185.Text = "Επιδόματα Σύμβασης:"

        '
        'Lbl184
        '
        Me.Lbl184.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl184.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl184.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl184, CType(184, Short))
        Me.Lbl184.Location = New System.Drawing.Point(357, 361)
        Me.Lbl184.Name = "Lbl184"
        Me.Lbl184.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl184.Size = New System.Drawing.Size(230, 18)
        Me.Lbl184.TabIndex = 741
        Me.Lbl184.Text = "Επιδόματα:"

        '
        'Lbl183
        '
        Me.Lbl183.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl183.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl183.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl183, CType(183, Short))
        Me.Lbl183.Location = New System.Drawing.Point(357, 298)
        Me.Lbl183.Name = "Lbl183"
        Me.Lbl183.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl183.Size = New System.Drawing.Size(230, 18)
        Me.Lbl183.TabIndex = 740
        Me.Lbl183.Text = "Αποδοχές Ασθενείας:"

        '
        'Lbl182
        '
        Me.Lbl182.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl182.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl182.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl182, CType(182, Short))
        Me.Lbl182.Location = New System.Drawing.Point(357, 25)
        Me.Lbl182.Name = "Lbl182"
        Me.Lbl182.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl182.Size = New System.Drawing.Size(229, 18)
        Me.Lbl182.TabIndex = 739
        Me.Lbl182.Text = "Βασικές Αποδοχές:"

        '
        'Lbl181
        '
        Me.Lbl181.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl181.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl181.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl181, CType(181, Short))
        Me.Lbl181.Location = New System.Drawing.Point(357, 277)
        Me.Lbl181.Name = "Lbl181"
        Me.Lbl181.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl181.Size = New System.Drawing.Size(230, 18)
        Me.Lbl181.TabIndex = 738
        Me.Lbl181.Text = "Υπερωρία Νυχτ.Κυρ.-Αργίες:"

        '
        'Lbl180
        '
        Me.Lbl180.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl180.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl180.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl180, CType(180, Short))
        Me.Lbl180.Location = New System.Drawing.Point(357, 256)
        Me.Lbl180.Name = "Lbl180"
        Me.Lbl180.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl180.Size = New System.Drawing.Size(230, 18)
        Me.Lbl180.TabIndex = 737
        Me.Lbl180.Text = "Υπερωρία Κυριακές-Αργίες:"

        '
        'Lbl179
        '
        Me.Lbl179.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl179.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl179.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl179, CType(179, Short))
        Me.Lbl179.Location = New System.Drawing.Point(357, 235)
        Me.Lbl179.Name = "Lbl179"
        Me.Lbl179.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl179.Size = New System.Drawing.Size(230, 18)
        Me.Lbl179.TabIndex = 736
        Me.Lbl179.Text = "Υπερωρία Νυχτερινή:"

        '
        'Lbl178
        '
        Me.Lbl178.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl178.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl178.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl178, CType(178, Short))
        Me.Lbl178.Location = New System.Drawing.Point(357, 214)
        Me.Lbl178.Name = "Lbl178"
        Me.Lbl178.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl178.Size = New System.Drawing.Size(230, 18)
        Me.Lbl178.TabIndex = 735
        Me.Lbl178.Text = "Υπερωρία:"

        '
        'Lbl177
        '
        Me.Lbl177.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl177.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl177.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl177, CType(177, Short))
        Me.Lbl177.Location = New System.Drawing.Point(357, 193)
        Me.Lbl177.Name = "Lbl177"
        Me.Lbl177.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl177.Size = New System.Drawing.Size(230, 18)
        Me.Lbl177.TabIndex = 734
        Me.Lbl177.Text = "Νυχτ/νες Κυριακες-Αργίες:"

        '
        'Lbl176
        '
        Me.Lbl176.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl176.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl176.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl176, CType(176, Short))
        Me.Lbl176.Location = New System.Drawing.Point(357, 172)
        Me.Lbl176.Name = "Lbl176"
        Me.Lbl176.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl176.Size = New System.Drawing.Size(230, 18)
        Me.Lbl176.TabIndex = 733
        Me.Lbl176.Text = "Κυριακές/Αργίες:"

        '
        'Lbl175
        '
        Me.Lbl175.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl175.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl175.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl175, CType(175, Short))
        Me.Lbl175.Location = New System.Drawing.Point(357, 151)
        Me.Lbl175.Name = "Lbl175"
        Me.Lbl175.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl175.Size = New System.Drawing.Size(230, 18)
        Me.Lbl175.TabIndex = 732
        Me.Lbl175.Text = "Νυχτερινές:"

        '
        'Lbl174
        '
        Me.Lbl174.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl174.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl174.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl174, CType(174, Short))
        Me.Lbl174.Location = New System.Drawing.Point(357, 130)
        Me.Lbl174.Name = "Lbl174"
        Me.Lbl174.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl174.Size = New System.Drawing.Size(230, 18)
        Me.Lbl174.TabIndex = 731
        Me.Lbl174.Text = "Υπερωρία 2,00:"

        '
        'Lbl173
        '
        Me.Lbl173.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl173.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl173.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl173, CType(173, Short))
        Me.Lbl173.Location = New System.Drawing.Point(357, 109)
        Me.Lbl173.Name = "Lbl173"
        Me.Lbl173.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl173.Size = New System.Drawing.Size(230, 18)
        Me.Lbl173.TabIndex = 730
        Me.Lbl173.Text = "Υπερωρία 1,75:"

        '
        'Lbl172
        '
        Me.Lbl172.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl172.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl172.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl172, CType(172, Short))
        Me.Lbl172.Location = New System.Drawing.Point(357, 88)
        Me.Lbl172.Name = "Lbl172"
        Me.Lbl172.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl172.Size = New System.Drawing.Size(230, 18)
        Me.Lbl172.TabIndex = 729
        Me.Lbl172.Text = "Υπερωρία 1,50:"

        '
        'Lbl171
        '
        Me.Lbl171.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl171.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl171.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl171, CType(171, Short))
        Me.Lbl171.Location = New System.Drawing.Point(357, 67)
        Me.Lbl171.Name = "Lbl171"
        Me.Lbl171.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl171.Size = New System.Drawing.Size(230, 18)
        Me.Lbl171.TabIndex = 728
        Me.Lbl171.Text = "Υπερωρία 1,25:"

        '
        'Lbl170
        '
        Me.Lbl170.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl170.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl170.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl170, CType(170, Short))
        Me.Lbl170.Location = New System.Drawing.Point(357, 46)
        Me.Lbl170.Name = "Lbl170"
        Me.Lbl170.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl170.Size = New System.Drawing.Size(229, 18)
        Me.Lbl170.TabIndex = 727
        Me.Lbl170.Text = "Υπερεργασία 1,25:"

        '
        'Lbl169
        '
        Me.Lbl169.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl169.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl169.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl169, CType(169, Short))
        Me.Lbl169.Location = New System.Drawing.Point(357, 319)
        Me.Lbl169.Name = "Lbl169"
        Me.Lbl169.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl169.Size = New System.Drawing.Size(230, 18)
        Me.Lbl169.TabIndex = 726
        Me.Lbl169.Text = "Προσαύξηση Δώρου:"

        '
        'Lbl168
        '
        Me.Lbl168.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl168.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl168.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl168, CType(168, Short))
        Me.Lbl168.Location = New System.Drawing.Point(357, 340)
        Me.Lbl168.Name = "Lbl168"
        Me.Lbl168.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl168.Size = New System.Drawing.Size(230, 18)
        Me.Lbl168.TabIndex = 725
        Me.Lbl168.Text = "Επιδ/ση Εργατικής Εισ/ράς:"

        '
        'Lbl167
        '
        Me.Lbl167.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl167.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl167.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl167, CType(167, Short))
        Me.Lbl167.Location = New System.Drawing.Point(360, 4)
        Me.Lbl167.Name = "Lbl167"
        Me.Lbl167.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl167.Size = New System.Drawing.Size(226, 18)
        Me.Lbl167.TabIndex = 724
        Me.Lbl167.Text = "Ανάλυση Αποδοχών"

        '
        'YsErgodAx17
        '
        Me.YsErgodAx17.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx17.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx17, CType(17, Short))
        Me.YsErgodAx17.Location = New System.Drawing.Point(255, 403)
        Me.YsErgodAx17.Name = "YsErgodAx17"
        Me.YsErgodAx17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx17.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx17.TabIndex = 722
        Me.YsErgodAx17.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx17
        '
        Me.YsErgazAx17.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx17.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx17, CType(17, Short))
        Me.YsErgazAx17.Location = New System.Drawing.Point(153, 403)
        Me.YsErgazAx17.Name = "YsErgazAx17"
        Me.YsErgazAx17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx17.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx17.TabIndex = 721
        Me.YsErgazAx17.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx16
        '
        Me.YsErgodAx16.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx16.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx16, CType(16, Short))
        Me.YsErgodAx16.Location = New System.Drawing.Point(255, 382)
        Me.YsErgodAx16.Name = "YsErgodAx16"
        Me.YsErgodAx16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx16.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx16.TabIndex = 720
        Me.YsErgodAx16.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx16
        '
        Me.YsErgazAx16.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx16.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx16, CType(16, Short))
        Me.YsErgazAx16.Location = New System.Drawing.Point(153, 382)
        Me.YsErgazAx16.Name = "YsErgazAx16"
        Me.YsErgazAx16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx16.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx16.TabIndex = 719
        Me.YsErgazAx16.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx15
        '
        Me.YsErgodAx15.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx15.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx15, CType(15, Short))
        Me.YsErgodAx15.Location = New System.Drawing.Point(255, 361)
        Me.YsErgodAx15.Name = "YsErgodAx15"
        Me.YsErgodAx15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx15.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx15.TabIndex = 718
        Me.YsErgodAx15.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx15
        '
        Me.YsErgazAx15.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx15.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx15, CType(15, Short))
        Me.YsErgazAx15.Location = New System.Drawing.Point(153, 361)
        Me.YsErgazAx15.Name = "YsErgazAx15"
        Me.YsErgazAx15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx15.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx15.TabIndex = 717
        Me.YsErgazAx15.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx14
        '
        Me.YsErgodAx14.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx14.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx14, CType(14, Short))
        Me.YsErgodAx14.Location = New System.Drawing.Point(255, 340)
        Me.YsErgodAx14.Name = "YsErgodAx14"
        Me.YsErgodAx14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx14.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx14.TabIndex = 716
        Me.YsErgodAx14.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx14
        '
        Me.YsErgazAx14.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx14.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx14, CType(14, Short))
        Me.YsErgazAx14.Location = New System.Drawing.Point(153, 340)
        Me.YsErgazAx14.Name = "YsErgazAx14"
        Me.YsErgazAx14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx14.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx14.TabIndex = 715
        Me.YsErgazAx14.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx13
        '
        Me.YsErgodAx13.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx13.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx13, CType(13, Short))
        Me.YsErgodAx13.Location = New System.Drawing.Point(255, 319)
        Me.YsErgodAx13.Name = "YsErgodAx13"
        Me.YsErgodAx13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx13.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx13.TabIndex = 714
        Me.YsErgodAx13.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx13
        '
        Me.YsErgazAx13.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx13.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx13, CType(13, Short))
        Me.YsErgazAx13.Location = New System.Drawing.Point(153, 319)
        Me.YsErgazAx13.Name = "YsErgazAx13"
        Me.YsErgazAx13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx13.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx13.TabIndex = 713
        Me.YsErgazAx13.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx12
        '
        Me.YsErgodAx12.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx12.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx12, CType(12, Short))
        Me.YsErgodAx12.Location = New System.Drawing.Point(255, 298)
        Me.YsErgodAx12.Name = "YsErgodAx12"
        Me.YsErgodAx12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx12.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx12.TabIndex = 712
        Me.YsErgodAx12.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx12
        '
        Me.YsErgazAx12.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx12.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx12, CType(12, Short))
        Me.YsErgazAx12.Location = New System.Drawing.Point(153, 298)
        Me.YsErgazAx12.Name = "YsErgazAx12"
        Me.YsErgazAx12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx12.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx12.TabIndex = 711
        Me.YsErgazAx12.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx11
        '
        Me.YsErgodAx11.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx11.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx11, CType(11, Short))
        Me.YsErgodAx11.Location = New System.Drawing.Point(255, 277)
        Me.YsErgodAx11.Name = "YsErgodAx11"
        Me.YsErgodAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx11.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx11.TabIndex = 710
        Me.YsErgodAx11.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx11
        '
        Me.YsErgazAx11.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx11.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx11, CType(11, Short))
        Me.YsErgazAx11.Location = New System.Drawing.Point(153, 277)
        Me.YsErgazAx11.Name = "YsErgazAx11"
        Me.YsErgazAx11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx11.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx11.TabIndex = 709
        Me.YsErgazAx11.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx10
        '
        Me.YsErgodAx10.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx10.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx10, CType(10, Short))
        Me.YsErgodAx10.Location = New System.Drawing.Point(255, 256)
        Me.YsErgodAx10.Name = "YsErgodAx10"
        Me.YsErgodAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx10.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx10.TabIndex = 708
        Me.YsErgodAx10.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx10
        '
        Me.YsErgazAx10.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx10.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx10, CType(10, Short))
        Me.YsErgazAx10.Location = New System.Drawing.Point(153, 256)
        Me.YsErgazAx10.Name = "YsErgazAx10"
        Me.YsErgazAx10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx10.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx10.TabIndex = 707
        Me.YsErgazAx10.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx9
        '
        Me.YsErgodAx9.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx9.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx9, CType(9, Short))
        Me.YsErgodAx9.Location = New System.Drawing.Point(255, 235)
        Me.YsErgodAx9.Name = "YsErgodAx9"
        Me.YsErgodAx9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx9.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx9.TabIndex = 706
        Me.YsErgodAx9.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx9
        '
        Me.YsErgazAx9.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx9.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx9, CType(9, Short))
        Me.YsErgazAx9.Location = New System.Drawing.Point(153, 235)
        Me.YsErgazAx9.Name = "YsErgazAx9"
        Me.YsErgazAx9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx9.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx9.TabIndex = 705
        Me.YsErgazAx9.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx8
        '
        Me.YsErgodAx8.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx8.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx8, CType(8, Short))
        Me.YsErgodAx8.Location = New System.Drawing.Point(255, 214)
        Me.YsErgodAx8.Name = "YsErgodAx8"
        Me.YsErgodAx8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx8.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx8.TabIndex = 704
        Me.YsErgodAx8.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx8
        '
        Me.YsErgazAx8.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx8.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx8, CType(8, Short))
        Me.YsErgazAx8.Location = New System.Drawing.Point(153, 214)
        Me.YsErgazAx8.Name = "YsErgazAx8"
        Me.YsErgazAx8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx8.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx8.TabIndex = 703
        Me.YsErgazAx8.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx7
        '
        Me.YsErgodAx7.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx7.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx7, CType(7, Short))
        Me.YsErgodAx7.Location = New System.Drawing.Point(255, 193)
        Me.YsErgodAx7.Name = "YsErgodAx7"
        Me.YsErgodAx7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx7.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx7.TabIndex = 702
        Me.YsErgodAx7.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx7
        '
        Me.YsErgazAx7.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx7.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx7, CType(7, Short))
        Me.YsErgazAx7.Location = New System.Drawing.Point(153, 193)
        Me.YsErgazAx7.Name = "YsErgazAx7"
        Me.YsErgazAx7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx7.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx7.TabIndex = 701
        Me.YsErgazAx7.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx6
        '
        Me.YsErgodAx6.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx6.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx6, CType(6, Short))
        Me.YsErgodAx6.Location = New System.Drawing.Point(255, 172)
        Me.YsErgodAx6.Name = "YsErgodAx6"
        Me.YsErgodAx6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx6.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx6.TabIndex = 700
        Me.YsErgodAx6.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx6
        '
        Me.YsErgazAx6.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx6.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx6, CType(6, Short))
        Me.YsErgazAx6.Location = New System.Drawing.Point(153, 172)
        Me.YsErgazAx6.Name = "YsErgazAx6"
        Me.YsErgazAx6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx6.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx6.TabIndex = 699
        Me.YsErgazAx6.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx5
        '
        Me.YsErgodAx5.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx5, CType(5, Short))
        Me.YsErgodAx5.Location = New System.Drawing.Point(255, 151)
        Me.YsErgodAx5.Name = "YsErgodAx5"
        Me.YsErgodAx5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx5.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx5.TabIndex = 698
        Me.YsErgodAx5.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx5
        '
        Me.YsErgazAx5.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx5, CType(5, Short))
        Me.YsErgazAx5.Location = New System.Drawing.Point(153, 151)
        Me.YsErgazAx5.Name = "YsErgazAx5"
        Me.YsErgazAx5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx5.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx5.TabIndex = 697
        Me.YsErgazAx5.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx4
        '
        Me.YsErgodAx4.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx4, CType(4, Short))
        Me.YsErgodAx4.Location = New System.Drawing.Point(255, 130)
        Me.YsErgodAx4.Name = "YsErgodAx4"
        Me.YsErgodAx4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx4.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx4.TabIndex = 696
        Me.YsErgodAx4.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx4
        '
        Me.YsErgazAx4.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx4, CType(4, Short))
        Me.YsErgazAx4.Location = New System.Drawing.Point(153, 130)
        Me.YsErgazAx4.Name = "YsErgazAx4"
        Me.YsErgazAx4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx4.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx4.TabIndex = 695
        Me.YsErgazAx4.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx3
        '
        Me.YsErgodAx3.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx3, CType(3, Short))
        Me.YsErgodAx3.Location = New System.Drawing.Point(255, 109)
        Me.YsErgodAx3.Name = "YsErgodAx3"
        Me.YsErgodAx3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx3.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx3.TabIndex = 694
        Me.YsErgodAx3.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx3
        '
        Me.YsErgazAx3.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx3, CType(3, Short))
        Me.YsErgazAx3.Location = New System.Drawing.Point(153, 109)
        Me.YsErgazAx3.Name = "YsErgazAx3"
        Me.YsErgazAx3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx3.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx3.TabIndex = 693
        Me.YsErgazAx3.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx2
        '
        Me.YsErgodAx2.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx2, CType(2, Short))
        Me.YsErgodAx2.Location = New System.Drawing.Point(255, 88)
        Me.YsErgodAx2.Name = "YsErgodAx2"
        Me.YsErgodAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx2.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx2.TabIndex = 692
        Me.YsErgodAx2.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx2
        '
        Me.YsErgazAx2.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx2, CType(2, Short))
        Me.YsErgazAx2.Location = New System.Drawing.Point(153, 88)
        Me.YsErgazAx2.Name = "YsErgazAx2"
        Me.YsErgazAx2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx2.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx2.TabIndex = 691
        Me.YsErgazAx2.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx1
        '
        Me.YsErgodAx1.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx1, CType(1, Short))
        Me.YsErgodAx1.Location = New System.Drawing.Point(255, 67)
        Me.YsErgodAx1.Name = "YsErgodAx1"
        Me.YsErgodAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx1.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx1.TabIndex = 690
        Me.YsErgodAx1.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx1
        '
        Me.YsErgazAx1.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx1, CType(1, Short))
        Me.YsErgazAx1.Location = New System.Drawing.Point(153, 67)
        Me.YsErgazAx1.Name = "YsErgazAx1"
        Me.YsErgazAx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx1.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx1.TabIndex = 689
        Me.YsErgazAx1.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgodAx0
        '
        Me.YsErgodAx0.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgodAx0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgodAx0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgodAx.SetIndex(Me.YsErgodAx0, CType(0, Short))
        Me.YsErgodAx0.Location = New System.Drawing.Point(255, 46)
        Me.YsErgodAx0.Name = "YsErgodAx0"
        Me.YsErgodAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgodAx0.Size = New System.Drawing.Size(99, 18)
        Me.YsErgodAx0.TabIndex = 688
        Me.YsErgodAx0.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'YsErgazAx0
        '
        Me.YsErgazAx0.BackColor = System.Drawing.SystemColors.Window
        Me.YsErgazAx0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YsErgazAx0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YsErgazAx.SetIndex(Me.YsErgazAx0, CType(0, Short))
        Me.YsErgazAx0.Location = New System.Drawing.Point(153, 46)
        Me.YsErgazAx0.Name = "YsErgazAx0"
        Me.YsErgazAx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YsErgazAx0.Size = New System.Drawing.Size(99, 18)
        Me.YsErgazAx0.TabIndex = 687
        Me.YsErgazAx0.TextAlign = System.Drawing.ContentAlignment.TopRight

        '
        'Lbl166
        '
        Me.Lbl166.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl166.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl166.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl166, CType(166, Short))
        Me.Lbl166.Location = New System.Drawing.Point(6, 403)
        Me.Lbl166.Name = "Lbl166"
        Me.Lbl166.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl166.Size = New System.Drawing.Size(39, 18)
        Me.Lbl166.TabIndex = 686
        Me.Lbl166.Text = "ΜΛΑ:"

    End Sub
#End Region
End Class
