Partial Class LogsDt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.LcostLog0.Location = New System.Drawing.Point(267, 25)
        Me.LcostLog0.MaxLength = 2
        Me.LcostLog0.Name = "LcostLog0"
        Me.LcostLog0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog0.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog0.TabIndex = 41
        '
        'LcostLog1
        '
        Me.LcostLog1.AcceptsReturn = True
        Me.LcostLog1.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog1, CType(1, Short))
        Me.LcostLog1.Location = New System.Drawing.Point(267, 46)
        Me.LcostLog1.MaxLength = 2
        Me.LcostLog1.Name = "LcostLog1"
        Me.LcostLog1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog1.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog1.TabIndex = 43
        '
        'LcostCod1
        '
        Me.LcostCod1.AcceptsReturn = True
        Me.LcostCod1.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod1, CType(1, Short))
        Me.LcostCod1.Location = New System.Drawing.Point(24, 46)
        Me.LcostCod1.MaxLength = 4
        Me.LcostCod1.Name = "LcostCod1"
        Me.LcostCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod1.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod1.TabIndex = 42
        '
        'Find21
        '
        Me.Find21.BackColor = System.Drawing.SystemColors.Control
        Me.Find21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find21.Image = CType(resources.GetObject("Find21.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find21, CType(21, Short))
        Me.Find21.Location = New System.Drawing.Point(3, 46)
        Me.Find21.Name = "Find21"
        Me.Find21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find21.Size = New System.Drawing.Size(16, 16)
        Me.Find21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find21.TabIndex = 267
        Me.Find21.TabStop = False
        '
        'LcostLog2
        '
        Me.LcostLog2.AcceptsReturn = True
        Me.LcostLog2.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog2, CType(2, Short))
        Me.LcostLog2.Location = New System.Drawing.Point(267, 67)
        Me.LcostLog2.MaxLength = 2
        Me.LcostLog2.Name = "LcostLog2"
        Me.LcostLog2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog2.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog2.TabIndex = 45
        '
        'LcostCod2
        '
        Me.LcostCod2.AcceptsReturn = True
        Me.LcostCod2.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod2, CType(2, Short))
        Me.LcostCod2.Location = New System.Drawing.Point(24, 67)
        Me.LcostCod2.MaxLength = 4
        Me.LcostCod2.Name = "LcostCod2"
        Me.LcostCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod2.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod2.TabIndex = 44
        '
        'Find22
        '
        Me.Find22.BackColor = System.Drawing.SystemColors.Control
        Me.Find22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find22.Image = CType(resources.GetObject("Find22.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find22, CType(22, Short))
        Me.Find22.Location = New System.Drawing.Point(3, 67)
        Me.Find22.Name = "Find22"
        Me.Find22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find22.Size = New System.Drawing.Size(16, 16)
        Me.Find22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find22.TabIndex = 269
        Me.Find22.TabStop = False
        '
        'LcostLog3
        '
        Me.LcostLog3.AcceptsReturn = True
        Me.LcostLog3.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog3, CType(3, Short))
        Me.LcostLog3.Location = New System.Drawing.Point(267, 88)
        Me.LcostLog3.MaxLength = 2
        Me.LcostLog3.Name = "LcostLog3"
        Me.LcostLog3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog3.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog3.TabIndex = 47
        '
        'LcostCod3
        '
        Me.LcostCod3.AcceptsReturn = True
        Me.LcostCod3.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod3, CType(3, Short))
        Me.LcostCod3.Location = New System.Drawing.Point(24, 88)
        Me.LcostCod3.MaxLength = 4
        Me.LcostCod3.Name = "LcostCod3"
        Me.LcostCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod3.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod3.TabIndex = 46
        '
        'Find23
        '
        Me.Find23.BackColor = System.Drawing.SystemColors.Control
        Me.Find23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find23.Image = CType(resources.GetObject("Find23.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find23, CType(23, Short))
        Me.Find23.Location = New System.Drawing.Point(3, 88)
        Me.Find23.Name = "Find23"
        Me.Find23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find23.Size = New System.Drawing.Size(16, 16)
        Me.Find23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find23.TabIndex = 271
        Me.Find23.TabStop = False
        '
        'LcostLog4
        '
        Me.LcostLog4.AcceptsReturn = True
        Me.LcostLog4.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog4, CType(4, Short))
        Me.LcostLog4.Location = New System.Drawing.Point(267, 109)
        Me.LcostLog4.MaxLength = 2
        Me.LcostLog4.Name = "LcostLog4"
        Me.LcostLog4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog4.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog4.TabIndex = 49
        '
        'LcostCod4
        '
        Me.LcostCod4.AcceptsReturn = True
        Me.LcostCod4.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod4, CType(4, Short))
        Me.LcostCod4.Location = New System.Drawing.Point(24, 109)
        Me.LcostCod4.MaxLength = 4
        Me.LcostCod4.Name = "LcostCod4"
        Me.LcostCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod4.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod4.TabIndex = 48
        '
        'Find24
        '
        Me.Find24.BackColor = System.Drawing.SystemColors.Control
        Me.Find24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find24.Image = CType(resources.GetObject("Find24.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find24, CType(24, Short))
        Me.Find24.Location = New System.Drawing.Point(3, 109)
        Me.Find24.Name = "Find24"
        Me.Find24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find24.Size = New System.Drawing.Size(16, 16)
        Me.Find24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find24.TabIndex = 273
        Me.Find24.TabStop = False
        '
        'LcostLog5
        '
        Me.LcostLog5.AcceptsReturn = True
        Me.LcostLog5.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog5, CType(5, Short))
        Me.LcostLog5.Location = New System.Drawing.Point(267, 130)
        Me.LcostLog5.MaxLength = 2
        Me.LcostLog5.Name = "LcostLog5"
        Me.LcostLog5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog5.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog5.TabIndex = 51
        '
        'LcostCod5
        '
        Me.LcostCod5.AcceptsReturn = True
        Me.LcostCod5.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod5, CType(5, Short))
        Me.LcostCod5.Location = New System.Drawing.Point(24, 130)
        Me.LcostCod5.MaxLength = 4
        Me.LcostCod5.Name = "LcostCod5"
        Me.LcostCod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod5.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod5.TabIndex = 50
        '
        'Find25
        '
        Me.Find25.BackColor = System.Drawing.SystemColors.Control
        Me.Find25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find25.Image = CType(resources.GetObject("Find25.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find25, CType(25, Short))
        Me.Find25.Location = New System.Drawing.Point(3, 130)
        Me.Find25.Name = "Find25"
        Me.Find25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find25.Size = New System.Drawing.Size(16, 16)
        Me.Find25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find25.TabIndex = 275
        Me.Find25.TabStop = False
        '
        'LcostLog6
        '
        Me.LcostLog6.AcceptsReturn = True
        Me.LcostLog6.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog6, CType(6, Short))
        Me.LcostLog6.Location = New System.Drawing.Point(267, 151)
        Me.LcostLog6.MaxLength = 2
        Me.LcostLog6.Name = "LcostLog6"
        Me.LcostLog6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog6.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog6.TabIndex = 53
        '
        'LcostCod6
        '
        Me.LcostCod6.AcceptsReturn = True
        Me.LcostCod6.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod6, CType(6, Short))
        Me.LcostCod6.Location = New System.Drawing.Point(24, 151)
        Me.LcostCod6.MaxLength = 4
        Me.LcostCod6.Name = "LcostCod6"
        Me.LcostCod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod6.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod6.TabIndex = 52
        '
        'Find26
        '
        Me.Find26.BackColor = System.Drawing.SystemColors.Control
        Me.Find26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find26.Image = CType(resources.GetObject("Find26.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find26, CType(26, Short))
        Me.Find26.Location = New System.Drawing.Point(3, 151)
        Me.Find26.Name = "Find26"
        Me.Find26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find26.Size = New System.Drawing.Size(16, 16)
        Me.Find26.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find26.TabIndex = 277
        Me.Find26.TabStop = False
        '
        'LcostLog7
        '
        Me.LcostLog7.AcceptsReturn = True
        Me.LcostLog7.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog7, CType(7, Short))
        Me.LcostLog7.Location = New System.Drawing.Point(267, 172)
        Me.LcostLog7.MaxLength = 2
        Me.LcostLog7.Name = "LcostLog7"
        Me.LcostLog7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog7.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog7.TabIndex = 55
        '
        'LcostCod7
        '
        Me.LcostCod7.AcceptsReturn = True
        Me.LcostCod7.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod7, CType(7, Short))
        Me.LcostCod7.Location = New System.Drawing.Point(24, 172)
        Me.LcostCod7.MaxLength = 4
        Me.LcostCod7.Name = "LcostCod7"
        Me.LcostCod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod7.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod7.TabIndex = 54
        '
        'Find27
        '
        Me.Find27.BackColor = System.Drawing.SystemColors.Control
        Me.Find27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find27.Image = CType(resources.GetObject("Find27.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find27, CType(27, Short))
        Me.Find27.Location = New System.Drawing.Point(3, 172)
        Me.Find27.Name = "Find27"
        Me.Find27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find27.Size = New System.Drawing.Size(16, 16)
        Me.Find27.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find27.TabIndex = 279
        Me.Find27.TabStop = False
        '
        'LcostLog8
        '
        Me.LcostLog8.AcceptsReturn = True
        Me.LcostLog8.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog8, CType(8, Short))
        Me.LcostLog8.Location = New System.Drawing.Point(267, 193)
        Me.LcostLog8.MaxLength = 2
        Me.LcostLog8.Name = "LcostLog8"
        Me.LcostLog8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog8.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog8.TabIndex = 57
        '
        'LcostCod8
        '
        Me.LcostCod8.AcceptsReturn = True
        Me.LcostCod8.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod8, CType(8, Short))
        Me.LcostCod8.Location = New System.Drawing.Point(24, 193)
        Me.LcostCod8.MaxLength = 4
        Me.LcostCod8.Name = "LcostCod8"
        Me.LcostCod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod8.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod8.TabIndex = 56
        '
        'Find28
        '
        Me.Find28.BackColor = System.Drawing.SystemColors.Control
        Me.Find28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find28.Image = CType(resources.GetObject("Find28.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find28, CType(28, Short))
        Me.Find28.Location = New System.Drawing.Point(3, 193)
        Me.Find28.Name = "Find28"
        Me.Find28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find28.Size = New System.Drawing.Size(16, 16)
        Me.Find28.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find28.TabIndex = 281
        Me.Find28.TabStop = False
        '
        'LcostLog9
        '
        Me.LcostLog9.AcceptsReturn = True
        Me.LcostLog9.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog9, CType(9, Short))
        Me.LcostLog9.Location = New System.Drawing.Point(267, 214)
        Me.LcostLog9.MaxLength = 2
        Me.LcostLog9.Name = "LcostLog9"
        Me.LcostLog9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog9.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog9.TabIndex = 59
        '
        'LcostCod9
        '
        Me.LcostCod9.AcceptsReturn = True
        Me.LcostCod9.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod9, CType(9, Short))
        Me.LcostCod9.Location = New System.Drawing.Point(24, 214)
        Me.LcostCod9.MaxLength = 4
        Me.LcostCod9.Name = "LcostCod9"
        Me.LcostCod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod9.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod9.TabIndex = 58
        '
        'Find29
        '
        Me.Find29.BackColor = System.Drawing.SystemColors.Control
        Me.Find29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find29.Image = CType(resources.GetObject("Find29.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find29, CType(29, Short))
        Me.Find29.Location = New System.Drawing.Point(3, 214)
        Me.Find29.Name = "Find29"
        Me.Find29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find29.Size = New System.Drawing.Size(16, 16)
        Me.Find29.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find29.TabIndex = 283
        Me.Find29.TabStop = False
        '
        'LcostCod10
        '
        Me.LcostCod10.AcceptsReturn = True
        Me.LcostCod10.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod10, CType(10, Short))
        Me.LcostCod10.Location = New System.Drawing.Point(24, 235)
        Me.LcostCod10.MaxLength = 4
        Me.LcostCod10.Name = "LcostCod10"
        Me.LcostCod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod10.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod10.TabIndex = 60
        '
        'LcostLog10
        '
        Me.LcostLog10.AcceptsReturn = True
        Me.LcostLog10.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog10, CType(10, Short))
        Me.LcostLog10.Location = New System.Drawing.Point(267, 235)
        Me.LcostLog10.MaxLength = 2
        Me.LcostLog10.Name = "LcostLog10"
        Me.LcostLog10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog10.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog10.TabIndex = 61
        '
        'LcostCod11
        '
        Me.LcostCod11.AcceptsReturn = True
        Me.LcostCod11.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod11, CType(11, Short))
        Me.LcostCod11.Location = New System.Drawing.Point(24, 256)
        Me.LcostCod11.MaxLength = 4
        Me.LcostCod11.Name = "LcostCod11"
        Me.LcostCod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod11.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod11.TabIndex = 62
        '
        'LcostLog11
        '
        Me.LcostLog11.AcceptsReturn = True
        Me.LcostLog11.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog11, CType(11, Short))
        Me.LcostLog11.Location = New System.Drawing.Point(267, 256)
        Me.LcostLog11.MaxLength = 2
        Me.LcostLog11.Name = "LcostLog11"
        Me.LcostLog11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog11.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog11.TabIndex = 63
        '
        'LcostCod12
        '
        Me.LcostCod12.AcceptsReturn = True
        Me.LcostCod12.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod12, CType(12, Short))
        Me.LcostCod12.Location = New System.Drawing.Point(24, 277)
        Me.LcostCod12.MaxLength = 4
        Me.LcostCod12.Name = "LcostCod12"
        Me.LcostCod12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod12.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod12.TabIndex = 64
        '
        'LcostLog12
        '
        Me.LcostLog12.AcceptsReturn = True
        Me.LcostLog12.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog12, CType(12, Short))
        Me.LcostLog12.Location = New System.Drawing.Point(267, 277)
        Me.LcostLog12.MaxLength = 2
        Me.LcostLog12.Name = "LcostLog12"
        Me.LcostLog12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog12.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog12.TabIndex = 65
        '
        'LcostCod13
        '
        Me.LcostCod13.AcceptsReturn = True
        Me.LcostCod13.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod13, CType(13, Short))
        Me.LcostCod13.Location = New System.Drawing.Point(24, 298)
        Me.LcostCod13.MaxLength = 4
        Me.LcostCod13.Name = "LcostCod13"
        Me.LcostCod13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod13.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod13.TabIndex = 66
        '
        'LcostLog13
        '
        Me.LcostLog13.AcceptsReturn = True
        Me.LcostLog13.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog13, CType(13, Short))
        Me.LcostLog13.Location = New System.Drawing.Point(267, 298)
        Me.LcostLog13.MaxLength = 2
        Me.LcostLog13.Name = "LcostLog13"
        Me.LcostLog13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog13.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog13.TabIndex = 67
        '
        'LcostCod14
        '
        Me.LcostCod14.AcceptsReturn = True
        Me.LcostCod14.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod14, CType(14, Short))
        Me.LcostCod14.Location = New System.Drawing.Point(24, 319)
        Me.LcostCod14.MaxLength = 4
        Me.LcostCod14.Name = "LcostCod14"
        Me.LcostCod14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod14.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod14.TabIndex = 68
        '
        'LcostLog14
        '
        Me.LcostLog14.AcceptsReturn = True
        Me.LcostLog14.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog14, CType(14, Short))
        Me.LcostLog14.Location = New System.Drawing.Point(267, 319)
        Me.LcostLog14.MaxLength = 2
        Me.LcostLog14.Name = "LcostLog14"
        Me.LcostLog14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog14.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog14.TabIndex = 69
        '
        'LcostCod15
        '
        Me.LcostCod15.AcceptsReturn = True
        Me.LcostCod15.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod15, CType(15, Short))
        Me.LcostCod15.Location = New System.Drawing.Point(24, 340)
        Me.LcostCod15.MaxLength = 4
        Me.LcostCod15.Name = "LcostCod15"
        Me.LcostCod15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod15.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod15.TabIndex = 70
        '
        'LcostLog15
        '
        Me.LcostLog15.AcceptsReturn = True
        Me.LcostLog15.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog15, CType(15, Short))
        Me.LcostLog15.Location = New System.Drawing.Point(267, 340)
        Me.LcostLog15.MaxLength = 2
        Me.LcostLog15.Name = "LcostLog15"
        Me.LcostLog15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog15.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog15.TabIndex = 71
        '
        'LcostCod16
        '
        Me.LcostCod16.AcceptsReturn = True
        Me.LcostCod16.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod16, CType(16, Short))
        Me.LcostCod16.Location = New System.Drawing.Point(24, 361)
        Me.LcostCod16.MaxLength = 4
        Me.LcostCod16.Name = "LcostCod16"
        Me.LcostCod16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod16.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod16.TabIndex = 72
        '
        'LcostLog16
        '
        Me.LcostLog16.AcceptsReturn = True
        Me.LcostLog16.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog16, CType(16, Short))
        Me.LcostLog16.Location = New System.Drawing.Point(267, 361)
        Me.LcostLog16.MaxLength = 2
        Me.LcostLog16.Name = "LcostLog16"
        Me.LcostLog16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog16.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog16.TabIndex = 73
        '
        'LcostCod17
        '
        Me.LcostCod17.AcceptsReturn = True
        Me.LcostCod17.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod17, CType(17, Short))
        Me.LcostCod17.Location = New System.Drawing.Point(24, 382)
        Me.LcostCod17.MaxLength = 4
        Me.LcostCod17.Name = "LcostCod17"
        Me.LcostCod17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod17.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod17.TabIndex = 74
        '
        'LcostLog17
        '
        Me.LcostLog17.AcceptsReturn = True
        Me.LcostLog17.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog17, CType(17, Short))
        Me.LcostLog17.Location = New System.Drawing.Point(267, 382)
        Me.LcostLog17.MaxLength = 2
        Me.LcostLog17.Name = "LcostLog17"
        Me.LcostLog17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog17.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog17.TabIndex = 75
        '
        'LcostCod18
        '
        Me.LcostCod18.AcceptsReturn = True
        Me.LcostCod18.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod18, CType(18, Short))
        Me.LcostCod18.Location = New System.Drawing.Point(24, 403)
        Me.LcostCod18.MaxLength = 4
        Me.LcostCod18.Name = "LcostCod18"
        Me.LcostCod18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod18.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod18.TabIndex = 76
        '
        'LcostLog18
        '
        Me.LcostLog18.AcceptsReturn = True
        Me.LcostLog18.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog18, CType(18, Short))
        Me.LcostLog18.Location = New System.Drawing.Point(267, 403)
        Me.LcostLog18.MaxLength = 2
        Me.LcostLog18.Name = "LcostLog18"
        Me.LcostLog18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog18.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog18.TabIndex = 77
        '
        'LcostCod19
        '
        Me.LcostCod19.AcceptsReturn = True
        Me.LcostCod19.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod19, CType(19, Short))
        Me.LcostCod19.Location = New System.Drawing.Point(24, 424)
        Me.LcostCod19.MaxLength = 4
        Me.LcostCod19.Name = "LcostCod19"
        Me.LcostCod19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod19.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod19.TabIndex = 78
        '
        'LcostLog19
        '
        Me.LcostLog19.AcceptsReturn = True
        Me.LcostLog19.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog19, CType(19, Short))
        Me.LcostLog19.Location = New System.Drawing.Point(267, 424)
        Me.LcostLog19.MaxLength = 2
        Me.LcostLog19.Name = "LcostLog19"
        Me.LcostLog19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLog19.Size = New System.Drawing.Size(20, 15)
        Me.LcostLog19.TabIndex = 79
        '
        'Find30
        '
        Me.Find30.BackColor = System.Drawing.SystemColors.Control
        Me.Find30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find30.Image = CType(resources.GetObject("Find30.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find30, CType(30, Short))
        Me.Find30.Location = New System.Drawing.Point(3, 235)
        Me.Find30.Name = "Find30"
        Me.Find30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find30.Size = New System.Drawing.Size(16, 16)
        Me.Find30.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find30.TabIndex = 385
        Me.Find30.TabStop = False
        '
        'Find31
        '
        Me.Find31.BackColor = System.Drawing.SystemColors.Control
        Me.Find31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find31.Image = CType(resources.GetObject("Find31.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find31, CType(31, Short))
        Me.Find31.Location = New System.Drawing.Point(3, 256)
        Me.Find31.Name = "Find31"
        Me.Find31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find31.Size = New System.Drawing.Size(16, 16)
        Me.Find31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find31.TabIndex = 386
        Me.Find31.TabStop = False
        '
        'Find32
        '
        Me.Find32.BackColor = System.Drawing.SystemColors.Control
        Me.Find32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find32.Image = CType(resources.GetObject("Find32.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find32, CType(32, Short))
        Me.Find32.Location = New System.Drawing.Point(3, 277)
        Me.Find32.Name = "Find32"
        Me.Find32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find32.Size = New System.Drawing.Size(16, 16)
        Me.Find32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find32.TabIndex = 387
        Me.Find32.TabStop = False
        '
        'Find33
        '
        Me.Find33.BackColor = System.Drawing.SystemColors.Control
        Me.Find33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find33.Image = CType(resources.GetObject("Find33.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find33, CType(33, Short))
        Me.Find33.Location = New System.Drawing.Point(3, 298)
        Me.Find33.Name = "Find33"
        Me.Find33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find33.Size = New System.Drawing.Size(16, 16)
        Me.Find33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find33.TabIndex = 388
        Me.Find33.TabStop = False
        '
        'Find34
        '
        Me.Find34.BackColor = System.Drawing.SystemColors.Control
        Me.Find34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find34.Image = CType(resources.GetObject("Find34.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find34, CType(34, Short))
        Me.Find34.Location = New System.Drawing.Point(3, 319)
        Me.Find34.Name = "Find34"
        Me.Find34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find34.Size = New System.Drawing.Size(16, 16)
        Me.Find34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find34.TabIndex = 389
        Me.Find34.TabStop = False
        '
        'Find35
        '
        Me.Find35.BackColor = System.Drawing.SystemColors.Control
        Me.Find35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find35.Image = CType(resources.GetObject("Find35.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find35, CType(35, Short))
        Me.Find35.Location = New System.Drawing.Point(3, 340)
        Me.Find35.Name = "Find35"
        Me.Find35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find35.Size = New System.Drawing.Size(16, 16)
        Me.Find35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find35.TabIndex = 390
        Me.Find35.TabStop = False
        '
        'Find36
        '
        Me.Find36.BackColor = System.Drawing.SystemColors.Control
        Me.Find36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find36.Image = CType(resources.GetObject("Find36.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find36, CType(36, Short))
        Me.Find36.Location = New System.Drawing.Point(3, 361)
        Me.Find36.Name = "Find36"
        Me.Find36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find36.Size = New System.Drawing.Size(16, 16)
        Me.Find36.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find36.TabIndex = 391
        Me.Find36.TabStop = False
        '
        'Find37
        '
        Me.Find37.BackColor = System.Drawing.SystemColors.Control
        Me.Find37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find37.Image = CType(resources.GetObject("Find37.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find37, CType(37, Short))
        Me.Find37.Location = New System.Drawing.Point(3, 382)
        Me.Find37.Name = "Find37"
        Me.Find37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find37.Size = New System.Drawing.Size(16, 16)
        Me.Find37.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find37.TabIndex = 392
        Me.Find37.TabStop = False
        '
        'Find38
        '
        Me.Find38.BackColor = System.Drawing.SystemColors.Control
        Me.Find38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find38.Image = CType(resources.GetObject("Find38.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find38, CType(38, Short))
        Me.Find38.Location = New System.Drawing.Point(3, 405)
        Me.Find38.Name = "Find38"
        Me.Find38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find38.Size = New System.Drawing.Size(16, 16)
        Me.Find38.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find38.TabIndex = 393
        Me.Find38.TabStop = False
        '
        'Find39
        '
        Me.Find39.BackColor = System.Drawing.SystemColors.Control
        Me.Find39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find39.Image = CType(resources.GetObject("Find39.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find39, CType(39, Short))
        Me.Find39.Location = New System.Drawing.Point(3, 424)
        Me.Find39.Name = "Find39"
        Me.Find39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find39.Size = New System.Drawing.Size(16, 16)
        Me.Find39.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find39.TabIndex = 394
        Me.Find39.TabStop = False
        '
        'LogsTabTabPage2
        '
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl0)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl1)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl2)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl3)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl4)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl5)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl6)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl7)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl8)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl9)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl10)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl11)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl12)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl13)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl14)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl15)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl16)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl17)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl19)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl20)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl73)
        Me.LogsTabTabPage2.Controls.Add(Me.Lbl76)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs10)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs11)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs12)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs13)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs14)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs15)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs16)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs17)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs18)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs19)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs110)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs20)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs21)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs22)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs23)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs24)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs25)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs26)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs27)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs28)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs29)
        Me.LogsTabTabPage2.Controls.Add(Me.LhmLogs210)
        Me.LogsTabTabPage2.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage2.Name = "LogsTabTabPage2"
        Me.LogsTabTabPage2.Size = New System.Drawing.Size(529, 465)
        Me.LogsTabTabPage2.TabIndex = 2
        Me.LogsTabTabPage2.Text = "Ημερ.Προσ/κού"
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
        Me.Lbl0.Size = New System.Drawing.Size(242, 18)
        Me.Lbl0.TabIndex = 285
        Me.Lbl0.Text = "Τακτικές Αποδοχές:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(242, 18)
        Me.Lbl1.TabIndex = 286
        Me.Lbl1.Text = "Δώρα Πάσχα-Χριστ/νων:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(242, 18)
        Me.Lbl2.TabIndex = 287
        Me.Lbl2.Text = "Επίδομα Αδείας:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(242, 18)
        Me.Lbl3.TabIndex = 288
        Me.Lbl3.Text = "Αποζημίωση Αδείας:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(242, 18)
        Me.Lbl4.TabIndex = 289
        Me.Lbl4.Text = "Αποζημίωση Απόλυσης:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(242, 18)
        Me.Lbl5.TabIndex = 290
        Me.Lbl5.Text = "Άδεια Ληφθείσα:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(242, 18)
        Me.Lbl6.TabIndex = 291
        Me.Lbl6.Text = "Μη Ληφθείσα Άδεια:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(242, 18)
        Me.Lbl7.TabIndex = 292
        Me.Lbl7.Text = "Αναδρομικές Αποδοχές:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 172)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(242, 18)
        Me.Lbl8.TabIndex = 293
        Me.Lbl8.Text = "Αποδοχές Υπερωριών:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 193)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(242, 18)
        Me.Lbl9.TabIndex = 294
        Me.Lbl9.Text = "Αποδοχές Ασθενείας:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 214)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(242, 18)
        Me.Lbl10.TabIndex = 295
        Me.Lbl10.Text = "Έκτακτες Αποδοχές:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 235)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(242, 18)
        Me.Lbl11.TabIndex = 296
        Me.Lbl11.Text = "Εργοδ/κές Εισφορές ΙΚΑ:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 256)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(242, 18)
        Me.Lbl12.TabIndex = 297
        Me.Lbl12.Text = "Εργοδ/κές Εισφορές Επικ.:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 277)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(242, 18)
        Me.Lbl13.TabIndex = 298
        Me.Lbl13.Text = "Εργοδ/κές Εισφορές Λοιπών:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 298)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(242, 18)
        Me.Lbl14.TabIndex = 299
        Me.Lbl14.Text = "Εργοδ/κές Εισφορές Χαρτ/ΟΓΑ:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 340)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(242, 18)
        Me.Lbl15.TabIndex = 300
        Me.Lbl15.Text = "Φόρος Μισθωτών Υπηρεσιών:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 319)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(242, 18)
        Me.Lbl16.TabIndex = 301
        Me.Lbl16.Text = "Σύνολο Χαρτ/μου-ΟΓΑ:"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(3, 361)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(242, 18)
        Me.Lbl17.TabIndex = 302
        Me.Lbl17.Text = "Προκαταβολών:"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 382)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(242, 18)
        Me.Lbl19.TabIndex = 303
        Me.Lbl19.Text = "Δανείων:"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 403)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(242, 18)
        Me.Lbl20.TabIndex = 304
        Me.Lbl20.Text = "Δικαιούχοι Αμοιβών:"
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(3, 424)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(242, 18)
        Me.Lbl73.TabIndex = 438
        Me.Lbl73.Text = "Επιδότηση ΟΑΕΔ:"
        '
        'Lbl76
        '
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(3, 445)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(242, 18)
        Me.Lbl76.TabIndex = 441
        Me.Lbl76.Text = "Εισφορά Αλληλεγγύης:"
        '
        'LhmLogs10
        '
        Me.LhmLogs10.AcceptsReturn = True
        Me.LhmLogs10.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs10, CType(0, Short))
        Me.LhmLogs10.Location = New System.Drawing.Point(250, 4)
        Me.LhmLogs10.MaxLength = 16
        Me.LhmLogs10.Name = "LhmLogs10"
        Me.LhmLogs10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs10.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs10.TabIndex = 80
        '
        'LhmLogs11
        '
        Me.LhmLogs11.AcceptsReturn = True
        Me.LhmLogs11.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs11, CType(1, Short))
        Me.LhmLogs11.Location = New System.Drawing.Point(250, 25)
        Me.LhmLogs11.MaxLength = 16
        Me.LhmLogs11.Name = "LhmLogs11"
        Me.LhmLogs11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs11.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs11.TabIndex = 81
        '
        'LhmLogs12
        '
        Me.LhmLogs12.AcceptsReturn = True
        Me.LhmLogs12.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs12, CType(2, Short))
        Me.LhmLogs12.Location = New System.Drawing.Point(250, 46)
        Me.LhmLogs12.MaxLength = 16
        Me.LhmLogs12.Name = "LhmLogs12"
        Me.LhmLogs12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs12.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs12.TabIndex = 82
        '
        'LhmLogs13
        '
        Me.LhmLogs13.AcceptsReturn = True
        Me.LhmLogs13.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs13, CType(3, Short))
        Me.LhmLogs13.Location = New System.Drawing.Point(250, 67)
        Me.LhmLogs13.MaxLength = 16
        Me.LhmLogs13.Name = "LhmLogs13"
        Me.LhmLogs13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs13.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs13.TabIndex = 83
        '
        'LhmLogs14
        '
        Me.LhmLogs14.AcceptsReturn = True
        Me.LhmLogs14.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs14, CType(4, Short))
        Me.LhmLogs14.Location = New System.Drawing.Point(250, 88)
        Me.LhmLogs14.MaxLength = 16
        Me.LhmLogs14.Name = "LhmLogs14"
        Me.LhmLogs14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs14.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs14.TabIndex = 84
        '
        'LhmLogs15
        '
        Me.LhmLogs15.AcceptsReturn = True
        Me.LhmLogs15.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs15, CType(5, Short))
        Me.LhmLogs15.Location = New System.Drawing.Point(250, 109)
        Me.LhmLogs15.MaxLength = 16
        Me.LhmLogs15.Name = "LhmLogs15"
        Me.LhmLogs15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs15.Size = New System.Drawing.Size(158, 15)
    End Sub
End Class
