Partial Class LogsDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.LtamLog0.Location = New System.Drawing.Point(366, 25)
        Me.LtamLog0.MaxLength = 16
        Me.LtamLog0.Name = "LtamLog0"
        Me.LtamLog0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog0.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog0.TabIndex = 1
        Me.LtamCod1.AcceptsReturn = True
        Me.LtamCod1.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod1, CType(1, Short))
        Me.LtamCod1.Location = New System.Drawing.Point(24, 46)
        Me.LtamCod1.MaxLength = 4
        Me.LtamCod1.Name = "LtamCod1"
        Me.LtamCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod1.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod1.TabIndex = 2
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(3, 25)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 226
        Me.Find0.TabStop = False
        Me.LtamLog1.AcceptsReturn = True
        Me.LtamLog1.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog1, CType(1, Short))
        Me.LtamLog1.Location = New System.Drawing.Point(366, 46)
        Me.LtamLog1.MaxLength = 16
        Me.LtamLog1.Name = "LtamLog1"
        Me.LtamLog1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog1.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog1.TabIndex = 3
        Me.LtamCod2.AcceptsReturn = True
        Me.LtamCod2.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod2, CType(2, Short))
        Me.LtamCod2.Location = New System.Drawing.Point(24, 67)
        Me.LtamCod2.MaxLength = 4
        Me.LtamCod2.Name = "LtamCod2"
        Me.LtamCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod2.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod2.TabIndex = 4
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(3, 46)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 228
        Me.Find1.TabStop = False
        Me.LtamLog2.AcceptsReturn = True
        Me.LtamLog2.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog2, CType(2, Short))
        Me.LtamLog2.Location = New System.Drawing.Point(366, 67)
        Me.LtamLog2.MaxLength = 16
        Me.LtamLog2.Name = "LtamLog2"
        Me.LtamLog2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog2.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog2.TabIndex = 5
        Me.LtamCod3.AcceptsReturn = True
        Me.LtamCod3.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod3, CType(3, Short))
        Me.LtamCod3.Location = New System.Drawing.Point(24, 88)
        Me.LtamCod3.MaxLength = 4
        Me.LtamCod3.Name = "LtamCod3"
        Me.LtamCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod3.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod3.TabIndex = 6
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(3, 67)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 230
        Me.Find2.TabStop = False
        Me.LtamLog3.AcceptsReturn = True
        Me.LtamLog3.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog3, CType(3, Short))
        Me.LtamLog3.Location = New System.Drawing.Point(366, 88)
        Me.LtamLog3.MaxLength = 16
        Me.LtamLog3.Name = "LtamLog3"
        Me.LtamLog3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog3.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog3.TabIndex = 7
        Me.LtamCod4.AcceptsReturn = True
        Me.LtamCod4.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod4, CType(4, Short))
        Me.LtamCod4.Location = New System.Drawing.Point(24, 109)
        Me.LtamCod4.MaxLength = 4
        Me.LtamCod4.Name = "LtamCod4"
        Me.LtamCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod4.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod4.TabIndex = 8
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(3, 88)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 232
        Me.Find3.TabStop = False
        Me.LtamLog4.AcceptsReturn = True
        Me.LtamLog4.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog4, CType(4, Short))
        Me.LtamLog4.Location = New System.Drawing.Point(366, 109)
        Me.LtamLog4.MaxLength = 16
        Me.LtamLog4.Name = "LtamLog4"
        Me.LtamLog4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog4.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog4.TabIndex = 9
        Me.LtamCod5.AcceptsReturn = True
        Me.LtamCod5.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod5, CType(5, Short))
        Me.LtamCod5.Location = New System.Drawing.Point(24, 130)
        Me.LtamCod5.MaxLength = 4
        Me.LtamCod5.Name = "LtamCod5"
        Me.LtamCod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod5.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod5.TabIndex = 10
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(3, 109)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 234
        Me.Find4.TabStop = False
        Me.LtamLog5.AcceptsReturn = True
        Me.LtamLog5.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog5, CType(5, Short))
        Me.LtamLog5.Location = New System.Drawing.Point(366, 130)
        Me.LtamLog5.MaxLength = 16
        Me.LtamLog5.Name = "LtamLog5"
        Me.LtamLog5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog5.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog5.TabIndex = 11
        Me.LtamCod6.AcceptsReturn = True
        Me.LtamCod6.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod6, CType(6, Short))
        Me.LtamCod6.Location = New System.Drawing.Point(24, 151)
        Me.LtamCod6.MaxLength = 4
        Me.LtamCod6.Name = "LtamCod6"
        Me.LtamCod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod6.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod6.TabIndex = 12
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(3, 130)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 236
        Me.Find5.TabStop = False
        Me.LtamLog6.AcceptsReturn = True
        Me.LtamLog6.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog6, CType(6, Short))
        Me.LtamLog6.Location = New System.Drawing.Point(366, 151)
        Me.LtamLog6.MaxLength = 16
        Me.LtamLog6.Name = "LtamLog6"
        Me.LtamLog6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog6.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog6.TabIndex = 13
        Me.LtamCod7.AcceptsReturn = True
        Me.LtamCod7.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod7, CType(7, Short))
        Me.LtamCod7.Location = New System.Drawing.Point(24, 172)
        Me.LtamCod7.MaxLength = 4
        Me.LtamCod7.Name = "LtamCod7"
        Me.LtamCod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod7.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod7.TabIndex = 14
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(3, 151)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 238
        Me.Find6.TabStop = False
        Me.LtamLog7.AcceptsReturn = True
        Me.LtamLog7.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog7, CType(7, Short))
        Me.LtamLog7.Location = New System.Drawing.Point(366, 172)
        Me.LtamLog7.MaxLength = 16
        Me.LtamLog7.Name = "LtamLog7"
        Me.LtamLog7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog7.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog7.TabIndex = 15
        Me.LtamCod8.AcceptsReturn = True
        Me.LtamCod8.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod8, CType(8, Short))
        Me.LtamCod8.Location = New System.Drawing.Point(24, 193)
        Me.LtamCod8.MaxLength = 4
        Me.LtamCod8.Name = "LtamCod8"
        Me.LtamCod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod8.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod8.TabIndex = 16
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(3, 172)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 240
        Me.Find7.TabStop = False
        Me.LtamLog8.AcceptsReturn = True
        Me.LtamLog8.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog8, CType(8, Short))
        Me.LtamLog8.Location = New System.Drawing.Point(366, 193)
        Me.LtamLog8.MaxLength = 16
        Me.LtamLog8.Name = "LtamLog8"
        Me.LtamLog8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog8.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog8.TabIndex = 17
        Me.LtamCod9.AcceptsReturn = True
        Me.LtamCod9.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod9, CType(9, Short))
        Me.LtamCod9.Location = New System.Drawing.Point(24, 214)
        Me.LtamCod9.MaxLength = 4
        Me.LtamCod9.Name = "LtamCod9"
        Me.LtamCod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod9.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod9.TabIndex = 18
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(3, 193)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 242
        Me.Find8.TabStop = False
        Me.LtamLog9.AcceptsReturn = True
        Me.LtamLog9.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog9, CType(9, Short))
        Me.LtamLog9.Location = New System.Drawing.Point(366, 214)
        Me.LtamLog9.MaxLength = 16
        Me.LtamLog9.Name = "LtamLog9"
        Me.LtamLog9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog9.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog9.TabIndex = 19
        Me.LtamLog10.AcceptsReturn = True
        Me.LtamLog10.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog10, CType(10, Short))
        Me.LtamLog10.Location = New System.Drawing.Point(366, 235)
        Me.LtamLog10.MaxLength = 16
        Me.LtamLog10.Name = "LtamLog10"
        Me.LtamLog10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog10.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog10.TabIndex = 21
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(3, 214)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 244
        Me.Find9.TabStop = False
        Me.LtamCod10.AcceptsReturn = True
        Me.LtamCod10.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod10, CType(10, Short))
        Me.LtamCod10.Location = New System.Drawing.Point(24, 235)
        Me.LtamCod10.MaxLength = 4
        Me.LtamCod10.Name = "LtamCod10"
        Me.LtamCod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod10.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod10.TabIndex = 20
        Me.LtamLog11.AcceptsReturn = True
        Me.LtamLog11.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog11, CType(11, Short))
        Me.LtamLog11.Location = New System.Drawing.Point(366, 256)
        Me.LtamLog11.MaxLength = 16
        Me.LtamLog11.Name = "LtamLog11"
        Me.LtamLog11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog11.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog11.TabIndex = 23
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(3, 256)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 246
        Me.Find11.TabStop = False
        Me.LtamCod11.AcceptsReturn = True
        Me.LtamCod11.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod11, CType(11, Short))
        Me.LtamCod11.Location = New System.Drawing.Point(24, 256)
        Me.LtamCod11.MaxLength = 4
        Me.LtamCod11.Name = "LtamCod11"
        Me.LtamCod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod11.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod11.TabIndex = 22
        Me.LtamLog12.AcceptsReturn = True
        Me.LtamLog12.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog12, CType(12, Short))
        Me.LtamLog12.Location = New System.Drawing.Point(366, 277)
        Me.LtamLog12.MaxLength = 16
        Me.LtamLog12.Name = "LtamLog12"
        Me.LtamLog12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog12.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog12.TabIndex = 25
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(3, 277)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 248
        Me.Find12.TabStop = False
        Me.LtamCod12.AcceptsReturn = True
        Me.LtamCod12.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod12, CType(12, Short))
        Me.LtamCod12.Location = New System.Drawing.Point(24, 277)
        Me.LtamCod12.MaxLength = 4
        Me.LtamCod12.Name = "LtamCod12"
        Me.LtamCod12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod12.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod12.TabIndex = 24
        Me.LtamLog13.AcceptsReturn = True
        Me.LtamLog13.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog13, CType(13, Short))
        Me.LtamLog13.Location = New System.Drawing.Point(366, 298)
        Me.LtamLog13.MaxLength = 16
        Me.LtamLog13.Name = "LtamLog13"
        Me.LtamLog13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog13.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog13.TabIndex = 27
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(3, 298)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 250
        Me.Find13.TabStop = False
        Me.LtamCod13.AcceptsReturn = True
        Me.LtamCod13.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod13, CType(13, Short))
        Me.LtamCod13.Location = New System.Drawing.Point(24, 298)
        Me.LtamCod13.MaxLength = 4
        Me.LtamCod13.Name = "LtamCod13"
        Me.LtamCod13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod13.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod13.TabIndex = 26
        Me.LtamLog14.AcceptsReturn = True
        Me.LtamLog14.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog14, CType(14, Short))
        Me.LtamLog14.Location = New System.Drawing.Point(366, 319)
        Me.LtamLog14.MaxLength = 16
        Me.LtamLog14.Name = "LtamLog14"
        Me.LtamLog14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog14.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog14.TabIndex = 29
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(3, 319)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(16, 16)
        Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find14.TabIndex = 252
        Me.Find14.TabStop = False
        Me.LtamCod14.AcceptsReturn = True
        Me.LtamCod14.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod14, CType(14, Short))
        Me.LtamCod14.Location = New System.Drawing.Point(24, 319)
        Me.LtamCod14.MaxLength = 4
        Me.LtamCod14.Name = "LtamCod14"
        Me.LtamCod14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod14.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod14.TabIndex = 28
        Me.LtamLog15.AcceptsReturn = True
        Me.LtamLog15.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog15, CType(15, Short))
        Me.LtamLog15.Location = New System.Drawing.Point(366, 340)
        Me.LtamLog15.MaxLength = 16
        Me.LtamLog15.Name = "LtamLog15"
        Me.LtamLog15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog15.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog15.TabIndex = 31
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(3, 340)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 254
        Me.Find15.TabStop = False
        Me.LtamCod15.AcceptsReturn = True
        Me.LtamCod15.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod15, CType(15, Short))
        Me.LtamCod15.Location = New System.Drawing.Point(24, 340)
        Me.LtamCod15.MaxLength = 4
        Me.LtamCod15.Name = "LtamCod15"
        Me.LtamCod15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod15.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod15.TabIndex = 30
        Me.LtamLog16.AcceptsReturn = True
        Me.LtamLog16.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog16, CType(16, Short))
        Me.LtamLog16.Location = New System.Drawing.Point(366, 361)
        Me.LtamLog16.MaxLength = 16
        Me.LtamLog16.Name = "LtamLog16"
        Me.LtamLog16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog16.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog16.TabIndex = 33
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(3, 361)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 256
        Me.Find16.TabStop = False
        Me.LtamCod16.AcceptsReturn = True
        Me.LtamCod16.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod16, CType(16, Short))
        Me.LtamCod16.Location = New System.Drawing.Point(24, 361)
        Me.LtamCod16.MaxLength = 4
        Me.LtamCod16.Name = "LtamCod16"
        Me.LtamCod16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod16.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod16.TabIndex = 32
        Me.LtamLog17.AcceptsReturn = True
        Me.LtamLog17.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog17, CType(17, Short))
        Me.LtamLog17.Location = New System.Drawing.Point(366, 382)
        Me.LtamLog17.MaxLength = 16
        Me.LtamLog17.Name = "LtamLog17"
        Me.LtamLog17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog17.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog17.TabIndex = 35
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(3, 382)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 258
        Me.Find17.TabStop = False
        Me.LtamCod17.AcceptsReturn = True
        Me.LtamCod17.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod17, CType(17, Short))
        Me.LtamCod17.Location = New System.Drawing.Point(24, 382)
        Me.LtamCod17.MaxLength = 4
        Me.LtamCod17.Name = "LtamCod17"
        Me.LtamCod17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod17.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod17.TabIndex = 34
        Me.LtamLog18.AcceptsReturn = True
        Me.LtamLog18.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog18, CType(18, Short))
        Me.LtamLog18.Location = New System.Drawing.Point(366, 403)
        Me.LtamLog18.MaxLength = 16
        Me.LtamLog18.Name = "LtamLog18"
        Me.LtamLog18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog18.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog18.TabIndex = 37
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(3, 403)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 260
        Me.Find18.TabStop = False
        Me.LtamCod18.AcceptsReturn = True
        Me.LtamCod18.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod18, CType(18, Short))
        Me.LtamCod18.Location = New System.Drawing.Point(24, 403)
        Me.LtamCod18.MaxLength = 4
        Me.LtamCod18.Name = "LtamCod18"
        Me.LtamCod18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod18.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod18.TabIndex = 36
        Me.LtamLog19.AcceptsReturn = True
        Me.LtamLog19.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog19, CType(19, Short))
        Me.LtamLog19.Location = New System.Drawing.Point(366, 424)
        Me.LtamLog19.MaxLength = 16
        Me.LtamLog19.Name = "LtamLog19"
        Me.LtamLog19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLog19.Size = New System.Drawing.Size(158, 15)
        Me.LtamLog19.TabIndex = 39
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(3, 424)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 262
        Me.Find19.TabStop = False
        Me.LtamCod19.AcceptsReturn = True
        Me.LtamCod19.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod19, CType(19, Short))
        Me.LtamCod19.Location = New System.Drawing.Point(24, 424)
        Me.LtamCod19.MaxLength = 4
        Me.LtamCod19.Name = "LtamCod19"
        Me.LtamCod19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod19.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod19.TabIndex = 38
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt0)
        Me.LogsTabTabPage1.Controls.Add(Me.Lbl18)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt1)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt2)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt3)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt4)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt5)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt6)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt7)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt8)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt9)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt10)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt11)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt12)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt13)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt14)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt15)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt16)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt17)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt18)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLekt19)
        Me.LogsTabTabPage1.Controls.Add(Me.Find20)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod0)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog0)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog1)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod1)
        Me.LogsTabTabPage1.Controls.Add(Me.Find21)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog2)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod2)
        Me.LogsTabTabPage1.Controls.Add(Me.Find22)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog3)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod3)
        Me.LogsTabTabPage1.Controls.Add(Me.Find23)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog4)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod4)
        Me.LogsTabTabPage1.Controls.Add(Me.Find24)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog5)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod5)
        Me.LogsTabTabPage1.Controls.Add(Me.Find25)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog6)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod6)
        Me.LogsTabTabPage1.Controls.Add(Me.Find26)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog7)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod7)
        Me.LogsTabTabPage1.Controls.Add(Me.Find27)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog8)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod8)
        Me.LogsTabTabPage1.Controls.Add(Me.Find28)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog9)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod9)
        Me.LogsTabTabPage1.Controls.Add(Me.Find29)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod10)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog10)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod11)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog11)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod12)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog12)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod13)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog13)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod14)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog14)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod15)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog15)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod16)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog16)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod17)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog17)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod18)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog18)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostCod19)
        Me.LogsTabTabPage1.Controls.Add(Me.LcostLog19)
        Me.LogsTabTabPage1.Controls.Add(Me.Find30)
        Me.LogsTabTabPage1.Controls.Add(Me.Find31)
        Me.LogsTabTabPage1.Controls.Add(Me.Find32)
        Me.LogsTabTabPage1.Controls.Add(Me.Find33)
        Me.LogsTabTabPage1.Controls.Add(Me.Find34)
        Me.LogsTabTabPage1.Controls.Add(Me.Find35)
        Me.LogsTabTabPage1.Controls.Add(Me.Find36)
        Me.LogsTabTabPage1.Controls.Add(Me.Find37)
        Me.LogsTabTabPage1.Controls.Add(Me.Find38)
        Me.LogsTabTabPage1.Controls.Add(Me.Find39)
        Me.LogsTabTabPage1.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage1.Name = "LogsTabTabPage1"
        Me.LogsTabTabPage1.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage1.TabIndex = 1
        Me.LogsTabTabPage1.Text = "Κ.Κόστους"
        Me.LcostLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt0, CType(0, Short))
        Me.LcostLekt0.Location = New System.Drawing.Point(66, 25)
        Me.LcostLekt0.Name = "LcostLekt0"
        Me.LcostLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt0.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt0.TabIndex = 265
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(3, 4)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(304, 18)
        Me.Lbl18.TabIndex = 266
        Me.Lbl18.Text = "   Κέντρα Κόστους               Τμήμα"
        Me.LcostLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt1, CType(1, Short))
        Me.LcostLekt1.Location = New System.Drawing.Point(66, 46)
        Me.LcostLekt1.Name = "LcostLekt1"
        Me.LcostLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt1.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt1.TabIndex = 268
        Me.LcostLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt2, CType(2, Short))
        Me.LcostLekt2.Location = New System.Drawing.Point(66, 67)
        Me.LcostLekt2.Name = "LcostLekt2"
        Me.LcostLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt2.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt2.TabIndex = 270
        Me.LcostLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt3, CType(3, Short))
        Me.LcostLekt3.Location = New System.Drawing.Point(66, 88)
        Me.LcostLekt3.Name = "LcostLekt3"
        Me.LcostLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt3.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt3.TabIndex = 272
        Me.LcostLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt4, CType(4, Short))
        Me.LcostLekt4.Location = New System.Drawing.Point(66, 109)
        Me.LcostLekt4.Name = "LcostLekt4"
        Me.LcostLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt4.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt4.TabIndex = 274
        Me.LcostLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt5, CType(5, Short))
        Me.LcostLekt5.Location = New System.Drawing.Point(66, 130)
        Me.LcostLekt5.Name = "LcostLekt5"
        Me.LcostLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt5.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt5.TabIndex = 276
        Me.LcostLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt6, CType(6, Short))
        Me.LcostLekt6.Location = New System.Drawing.Point(66, 151)
        Me.LcostLekt6.Name = "LcostLekt6"
        Me.LcostLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt6.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt6.TabIndex = 278
        Me.LcostLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt7, CType(7, Short))
        Me.LcostLekt7.Location = New System.Drawing.Point(66, 172)
        Me.LcostLekt7.Name = "LcostLekt7"
        Me.LcostLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt7.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt7.TabIndex = 280
        Me.LcostLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt8, CType(8, Short))
        Me.LcostLekt8.Location = New System.Drawing.Point(66, 193)
        Me.LcostLekt8.Name = "LcostLekt8"
        Me.LcostLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt8.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt8.TabIndex = 282
        Me.LcostLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt9, CType(9, Short))
        Me.LcostLekt9.Location = New System.Drawing.Point(66, 214)
        Me.LcostLekt9.Name = "LcostLekt9"
        Me.LcostLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt9.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt9.TabIndex = 284
        Me.LcostLekt10.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt10, CType(10, Short))
        Me.LcostLekt10.Location = New System.Drawing.Point(66, 235)
        Me.LcostLekt10.Name = "LcostLekt10"
        Me.LcostLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt10.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt10.TabIndex = 375
        Me.LcostLekt11.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt11, CType(11, Short))
        Me.LcostLekt11.Location = New System.Drawing.Point(66, 256)
        Me.LcostLekt11.Name = "LcostLekt11"
        Me.LcostLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt11.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt11.TabIndex = 376
        Me.LcostLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt12, CType(12, Short))
        Me.LcostLekt12.Location = New System.Drawing.Point(66, 277)
        Me.LcostLekt12.Name = "LcostLekt12"
        Me.LcostLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt12.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt12.TabIndex = 377
        Me.LcostLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt13, CType(13, Short))
        Me.LcostLekt13.Location = New System.Drawing.Point(66, 298)
        Me.LcostLekt13.Name = "LcostLekt13"
        Me.LcostLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt13.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt13.TabIndex = 378
        Me.LcostLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt14, CType(14, Short))
        Me.LcostLekt14.Location = New System.Drawing.Point(66, 319)
        Me.LcostLekt14.Name = "LcostLekt14"
        Me.LcostLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt14.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt14.TabIndex = 379
        Me.LcostLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt15, CType(15, Short))
        Me.LcostLekt15.Location = New System.Drawing.Point(66, 340)
        Me.LcostLekt15.Name = "LcostLekt15"
        Me.LcostLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt15.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt15.TabIndex = 380
        Me.LcostLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt16, CType(16, Short))
        Me.LcostLekt16.Location = New System.Drawing.Point(66, 361)
        Me.LcostLekt16.Name = "LcostLekt16"
        Me.LcostLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt16.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt16.TabIndex = 381
        Me.LcostLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt17, CType(17, Short))
        Me.LcostLekt17.Location = New System.Drawing.Point(66, 382)
        Me.LcostLekt17.Name = "LcostLekt17"
        Me.LcostLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt17.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt17.TabIndex = 382
        Me.LcostLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt18, CType(18, Short))
        Me.LcostLekt18.Location = New System.Drawing.Point(66, 403)
        Me.LcostLekt18.Name = "LcostLekt18"
        Me.LcostLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt18.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt18.TabIndex = 383
        Me.LcostLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.LcostLekt19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LcostLekt.SetIndex(Me.LcostLekt19, CType(19, Short))
        Me.LcostLekt19.Location = New System.Drawing.Point(66, 424)
        Me.LcostLekt19.Name = "LcostLekt19"
        Me.LcostLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostLekt19.Size = New System.Drawing.Size(197, 18)
        Me.LcostLekt19.TabIndex = 384
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find20.Image = CType(resources.GetObject("Find20.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(3, 25)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(16, 16)
        Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find20.TabIndex = 264
        Me.Find20.TabStop = False
        Me.LcostCod0.AcceptsReturn = True
        Me.LcostCod0.BackColor = System.Drawing.SystemColors.Window
        Me.LcostCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostCod.SetIndex(Me.LcostCod0, CType(0, Short))
        Me.LcostCod0.Location = New System.Drawing.Point(24, 25)
        Me.LcostCod0.MaxLength = 4
        Me.LcostCod0.Name = "LcostCod0"
        Me.LcostCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LcostCod0.Size = New System.Drawing.Size(40, 15)
        Me.LcostCod0.TabIndex = 40
        Me.LcostLog0.AcceptsReturn = True
        Me.LcostLog0.BackColor = System.Drawing.SystemColors.Window
        Me.LcostLog0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LcostLog0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LcostLog0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LcostLog.SetIndex(Me.LcostLog0, CType(0, Short))
    End Sub
#End Region
End Class
