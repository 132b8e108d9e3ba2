Partial Class LbCompDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
        Me.Ctpte1.TabIndex = 72
        Me.CsynErg9.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg9.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg9.Location = New System.Drawing.Point(371, 234)
        Me.CsynErg9.Name = "CsynErg9"
        Me.CsynErg9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg9.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg9.TabIndex = 96
        Me.CsynErg9.UseVisualStyleBackColor = False
        Me.CsynErg8.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg8.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg8.Location = New System.Drawing.Point(371, 213)
        Me.CsynErg8.Name = "CsynErg8"
        Me.CsynErg8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg8.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg8.TabIndex = 92
        Me.CsynErg8.UseVisualStyleBackColor = False
        Me.CsynErg7.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg7.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg7.Location = New System.Drawing.Point(371, 192)
        Me.CsynErg7.Name = "CsynErg7"
        Me.CsynErg7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg7.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg7.TabIndex = 88
        Me.CsynErg7.UseVisualStyleBackColor = False
        Me.CsynErg6.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg6.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg6.Location = New System.Drawing.Point(371, 171)
        Me.CsynErg6.Name = "CsynErg6"
        Me.CsynErg6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg6.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg6.TabIndex = 84
        Me.CsynErg6.UseVisualStyleBackColor = False
        Me.CsynErg5.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg5.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg5.Location = New System.Drawing.Point(371, 150)
        Me.CsynErg5.Name = "CsynErg5"
        Me.CsynErg5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg5.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg5.TabIndex = 80
        Me.CsynErg5.UseVisualStyleBackColor = False
        Me.CsynErg4.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg4.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg4.Location = New System.Drawing.Point(371, 129)
        Me.CsynErg4.Name = "CsynErg4"
        Me.CsynErg4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg4.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg4.TabIndex = 76
        Me.CsynErg4.UseVisualStyleBackColor = False
        Me.CsynErg3.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg3.Location = New System.Drawing.Point(371, 108)
        Me.CsynErg3.Name = "CsynErg3"
        Me.CsynErg3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg3.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg3.TabIndex = 71
        Me.CsynErg3.UseVisualStyleBackColor = False
        Me.CsynErg2.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg2.Location = New System.Drawing.Point(371, 87)
        Me.CsynErg2.Name = "CsynErg2"
        Me.CsynErg2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg2.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg2.TabIndex = 67
        Me.CsynErg2.UseVisualStyleBackColor = False
        Me.CsynErg1.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg1.Location = New System.Drawing.Point(371, 66)
        Me.CsynErg1.Name = "CsynErg1"
        Me.CsynErg1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg1.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg1.TabIndex = 63
        Me.CsynErg1.UseVisualStyleBackColor = False
        Me.CsynErg0.BackColor = System.Drawing.SystemColors.Control
        Me.CsynErg0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CsynErg0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CsynErg0.Location = New System.Drawing.Point(371, 45)
        Me.CsynErg0.Name = "CsynErg0"
        Me.CsynErg0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynErg0.Size = New System.Drawing.Size(14, 18)
        Me.CsynErg0.TabIndex = 58
        Me.CsynErg0.UseVisualStyleBackColor = False
        Me.Cal43.BackColor = System.Drawing.SystemColors.Control
        Me.Cal43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal43.Image = CType(resources.GetObject("Cal43.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal43, CType(43, Short))
        Me.Cal43.Location = New System.Drawing.Point(578, 297)
        Me.Cal43.Name = "Cal43"
        Me.Cal43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal43.Size = New System.Drawing.Size(20, 20)
        Me.Cal43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal43.TabIndex = 354
        Me.Cal43.TabStop = False
        Me.Cal42.BackColor = System.Drawing.SystemColors.Control
        Me.Cal42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal42.Image = CType(resources.GetObject("Cal42.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal42, CType(42, Short))
        Me.Cal42.Location = New System.Drawing.Point(451, 297)
        Me.Cal42.Name = "Cal42"
        Me.Cal42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal42.Size = New System.Drawing.Size(20, 20)
        Me.Cal42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal42.TabIndex = 353
        Me.Cal42.TabStop = False
        Me.CsynApo.AcceptsReturn = True
        Me.CsynApo.BackColor = System.Drawing.SystemColors.Window
        Me.CsynApo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CsynApo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CsynApo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CsynApo.Location = New System.Drawing.Point(350, 297)
        Me.CsynApo.MaxLength = 10
        Me.CsynApo.Name = "CsynApo"
        Me.CsynApo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynApo.Size = New System.Drawing.Size(95, 15)
        Me.CsynApo.TabIndex = 102
        Me.CsynEos.AcceptsReturn = True
        Me.CsynEos.BackColor = System.Drawing.SystemColors.Window
        Me.CsynEos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CsynEos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CsynEos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CsynEos.Location = New System.Drawing.Point(477, 297)
        Me.CsynEos.MaxLength = 10
        Me.CsynEos.Name = "CsynEos"
        Me.CsynEos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CsynEos.Size = New System.Drawing.Size(95, 15)
        Me.CsynEos.TabIndex = 103
        Me.Lbl78.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl78.Location = New System.Drawing.Point(0, 297)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(344, 18)
        Me.Lbl78.TabIndex = 352
        Me.Lbl78.Text = "Ημερ.100% Επιδότηση Εισφορών Συν-Εργασσία:"
        Me.CodYeka.BackColor = System.Drawing.SystemColors.Control
        Me.CodYeka.Cursor = System.Windows.Forms.Cursors.Default
        Me.CodYeka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CodYeka.Location = New System.Drawing.Point(484, 255)
        Me.CodYeka.Name = "CodYeka"
        Me.CodYeka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CodYeka.Size = New System.Drawing.Size(97, 18)
        Me.CodYeka.TabIndex = 99
        Me.CodYeka.Text = "Κωδ.ΥΕΚΑ"
        Me.CodYeka.UseVisualStyleBackColor = False
        Me.LoadTpte.BackColor = System.Drawing.SystemColors.Control
        Me.LoadTpte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LoadTpte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoadTpte.Location = New System.Drawing.Point(468, 66)
        Me.LoadTpte.Name = "LoadTpte"
        Me.LoadTpte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LoadTpte.Size = New System.Drawing.Size(82, 22)
        Me.LoadTpte.TabIndex = 349
        Me.LoadTpte.Text = "Φόρτωση"
        Me.LoadTpte.UseVisualStyleBackColor = False
        Me.Ctpte.AcceptsReturn = True
        Me.Ctpte.BackColor = System.Drawing.SystemColors.Window
        Me.Ctpte.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ctpte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ctpte.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Ctpte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ctpte.Location = New System.Drawing.Point(394, 45)
        Me.Ctpte.MaxLength = 30
        Me.Ctpte.Name = "Ctpte"
        Me.Ctpte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ctpte.Size = New System.Drawing.Size(249, 13)
        Me.Ctpte.TabIndex = 59
        Me.TsayCode.AcceptsReturn = True
        Me.TsayCode.BackColor = System.Drawing.SystemColors.Window
        Me.TsayCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TsayCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TsayCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TsayCode.Location = New System.Drawing.Point(207, 276)
        Me.TsayCode.MaxLength = 20
        Me.TsayCode.Name = "TsayCode"
        Me.TsayCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TsayCode.Size = New System.Drawing.Size(168, 15)
        Me.TsayCode.TabIndex = 100
        Me.TsayPass.AcceptsReturn = True
        Me.TsayPass.BackColor = System.Drawing.SystemColors.Window
        Me.TsayPass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TsayPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TsayPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TsayPass.Location = New System.Drawing.Point(378, 276)
        Me.TsayPass.MaxLength = 12
        Me.TsayPass.Name = "TsayPass"
        Me.TsayPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TsayPass.Size = New System.Drawing.Size(100, 15)
        Me.TsayPass.TabIndex = 101
        Me.IkaPass.AcceptsReturn = True
        Me.IkaPass.BackColor = System.Drawing.SystemColors.Window
        Me.IkaPass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IkaPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IkaPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IkaPass.Location = New System.Drawing.Point(378, 255)
        Me.IkaPass.MaxLength = 12
        Me.IkaPass.Name = "IkaPass"
        Me.IkaPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IkaPass.Size = New System.Drawing.Size(100, 15)
        Me.IkaPass.TabIndex = 98
        Me.IkaCode.AcceptsReturn = True
        Me.IkaCode.BackColor = System.Drawing.SystemColors.Window
        Me.IkaCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IkaCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IkaCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IkaCode.Location = New System.Drawing.Point(207, 255)
        Me.IkaCode.MaxLength = 20
        Me.IkaCode.Name = "IkaCode"
        Me.IkaCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IkaCode.Size = New System.Drawing.Size(168, 15)
        Me.IkaCode.TabIndex = 97
        Me.TamPer9.AcceptsReturn = True
        Me.TamPer9.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer9.Enabled = False
        Me.TamPer9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer9, CType(9, Short))
        Me.TamPer9.Location = New System.Drawing.Point(63, 234)
        Me.TamPer9.MaxLength = 10
        Me.TamPer9.Name = "TamPer9"
        Me.TamPer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer9.Size = New System.Drawing.Size(100, 15)
        Me.TamPer9.TabIndex = 94
        Me.TamPer8.AcceptsReturn = True
        Me.TamPer8.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer8.Enabled = False
        Me.TamPer8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer8, CType(8, Short))
        Me.TamPer8.Location = New System.Drawing.Point(63, 213)
        Me.TamPer8.MaxLength = 10
        Me.TamPer8.Name = "TamPer8"
        Me.TamPer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer8.Size = New System.Drawing.Size(100, 15)
        Me.TamPer8.TabIndex = 90
        Me.TamPer7.AcceptsReturn = True
        Me.TamPer7.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer7.Enabled = False
        Me.TamPer7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer7, CType(7, Short))
        Me.TamPer7.Location = New System.Drawing.Point(63, 192)
        Me.TamPer7.MaxLength = 10
        Me.TamPer7.Name = "TamPer7"
        Me.TamPer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer7.Size = New System.Drawing.Size(100, 15)
        Me.TamPer7.TabIndex = 86
        Me.TamPer6.AcceptsReturn = True
        Me.TamPer6.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer6.Enabled = False
        Me.TamPer6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer6, CType(6, Short))
        Me.TamPer6.Location = New System.Drawing.Point(63, 171)
        Me.TamPer6.MaxLength = 10
        Me.TamPer6.Name = "TamPer6"
        Me.TamPer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer6.Size = New System.Drawing.Size(100, 15)
        Me.TamPer6.TabIndex = 82
        Me.TamPer5.AcceptsReturn = True
        Me.TamPer5.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer5.Enabled = False
        Me.TamPer5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer5, CType(5, Short))
        Me.TamPer5.Location = New System.Drawing.Point(63, 150)
        Me.TamPer5.MaxLength = 10
        Me.TamPer5.Name = "TamPer5"
        Me.TamPer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer5.Size = New System.Drawing.Size(100, 15)
        Me.TamPer5.TabIndex = 78
        Me.TamPer4.AcceptsReturn = True
        Me.TamPer4.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer4.Enabled = False
        Me.TamPer4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer4, CType(4, Short))
        Me.TamPer4.Location = New System.Drawing.Point(63, 129)
        Me.TamPer4.MaxLength = 10
        Me.TamPer4.Name = "TamPer4"
        Me.TamPer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer4.Size = New System.Drawing.Size(100, 15)
        Me.TamPer4.TabIndex = 74
        Me.TamPer3.AcceptsReturn = True
        Me.TamPer3.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer3.Enabled = False
        Me.TamPer3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer3, CType(3, Short))
        Me.TamPer3.Location = New System.Drawing.Point(63, 108)
        Me.TamPer3.MaxLength = 10
        Me.TamPer3.Name = "TamPer3"
        Me.TamPer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer3.Size = New System.Drawing.Size(100, 15)
        Me.TamPer3.TabIndex = 69
        Me.TamPer2.AcceptsReturn = True
        Me.TamPer2.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer2.Enabled = False
        Me.TamPer2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer2, CType(2, Short))
        Me.TamPer2.Location = New System.Drawing.Point(63, 87)
        Me.TamPer2.MaxLength = 10
        Me.TamPer2.Name = "TamPer2"
        Me.TamPer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer2.Size = New System.Drawing.Size(100, 15)
        Me.TamPer2.TabIndex = 65
        Me.TamPer1.AcceptsReturn = True
        Me.TamPer1.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer1.Enabled = False
        Me.TamPer1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer1, CType(1, Short))
        Me.TamPer1.Location = New System.Drawing.Point(63, 66)
        Me.TamPer1.MaxLength = 10
        Me.TamPer1.Name = "TamPer1"
        Me.TamPer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer1.Size = New System.Drawing.Size(100, 15)
        Me.TamPer1.TabIndex = 61
        Me.TamPer0.AcceptsReturn = True
        Me.TamPer0.BackColor = System.Drawing.SystemColors.Window
        Me.TamPer0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamPer0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamPer0.Enabled = False
        Me.TamPer0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamPer.SetIndex(Me.TamPer0, CType(0, Short))
        Me.TamPer0.Location = New System.Drawing.Point(63, 45)
        Me.TamPer0.MaxLength = 10
        Me.TamPer0.Name = "TamPer0"
        Me.TamPer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamPer0.Size = New System.Drawing.Size(100, 15)
        Me.TamPer0.TabIndex = 56
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(0, 234)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 248
        Me.Find10.TabStop = False
        Me.Mhtroo9.AcceptsReturn = True
        Me.Mhtroo9.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo9, CType(9, Short))
        Me.Mhtroo9.Location = New System.Drawing.Point(165, 234)
        Me.Mhtroo9.MaxLength = 20
        Me.Mhtroo9.Name = "Mhtroo9"
        Me.Mhtroo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo9.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo9.TabIndex = 95
        Me.TamCod9.AcceptsReturn = True
        Me.TamCod9.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod9, CType(9, Short))
        Me.TamCod9.Location = New System.Drawing.Point(21, 234)
        Me.TamCod9.MaxLength = 4
        Me.TamCod9.Name = "TamCod9"
        Me.TamCod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod9.Size = New System.Drawing.Size(40, 15)
        Me.TamCod9.TabIndex = 93
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(0, 213)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 247
        Me.Find9.TabStop = False
        Me.Mhtroo8.AcceptsReturn = True
        Me.Mhtroo8.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo8, CType(8, Short))
        Me.Mhtroo8.Location = New System.Drawing.Point(165, 213)
        Me.Mhtroo8.MaxLength = 20
        Me.Mhtroo8.Name = "Mhtroo8"
        Me.Mhtroo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo8.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo8.TabIndex = 91
        Me.TamCod8.AcceptsReturn = True
        Me.TamCod8.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod8, CType(8, Short))
        Me.TamCod8.Location = New System.Drawing.Point(21, 213)
        Me.TamCod8.MaxLength = 4
        Me.TamCod8.Name = "TamCod8"
        Me.TamCod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod8.Size = New System.Drawing.Size(40, 15)
        Me.TamCod8.TabIndex = 89
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(0, 192)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 246
        Me.Find8.TabStop = False
        Me.Mhtroo7.AcceptsReturn = True
        Me.Mhtroo7.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo7, CType(7, Short))
        Me.Mhtroo7.Location = New System.Drawing.Point(165, 192)
        Me.Mhtroo7.MaxLength = 20
        Me.Mhtroo7.Name = "Mhtroo7"
        Me.Mhtroo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo7.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo7.TabIndex = 87
        Me.TamCod7.AcceptsReturn = True
        Me.TamCod7.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod7, CType(7, Short))
        Me.TamCod7.Location = New System.Drawing.Point(21, 192)
        Me.TamCod7.MaxLength = 4
        Me.TamCod7.Name = "TamCod7"
        Me.TamCod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod7.Size = New System.Drawing.Size(40, 15)
        Me.TamCod7.TabIndex = 85
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(0, 171)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 245
        Me.Find7.TabStop = False
        Me.Mhtroo6.AcceptsReturn = True
        Me.Mhtroo6.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo6, CType(6, Short))
        Me.Mhtroo6.Location = New System.Drawing.Point(165, 171)
        Me.Mhtroo6.MaxLength = 20
        Me.Mhtroo6.Name = "Mhtroo6"
        Me.Mhtroo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo6.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo6.TabIndex = 83
        Me.TamCod6.AcceptsReturn = True
        Me.TamCod6.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod6, CType(6, Short))
        Me.TamCod6.Location = New System.Drawing.Point(21, 171)
        Me.TamCod6.MaxLength = 4
        Me.TamCod6.Name = "TamCod6"
        Me.TamCod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod6.Size = New System.Drawing.Size(40, 15)
        Me.TamCod6.TabIndex = 81
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(0, 150)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 244
        Me.Find6.TabStop = False
        Me.Mhtroo5.AcceptsReturn = True
        Me.Mhtroo5.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo5, CType(5, Short))
        Me.Mhtroo5.Location = New System.Drawing.Point(165, 150)
        Me.Mhtroo5.MaxLength = 20
        Me.Mhtroo5.Name = "Mhtroo5"
        Me.Mhtroo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo5.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo5.TabIndex = 79
        Me.TamCod5.AcceptsReturn = True
        Me.TamCod5.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod5, CType(5, Short))
        Me.TamCod5.Location = New System.Drawing.Point(21, 150)
        Me.TamCod5.MaxLength = 4
        Me.TamCod5.Name = "TamCod5"
        Me.TamCod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod5.Size = New System.Drawing.Size(40, 15)
        Me.TamCod5.TabIndex = 77
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(0, 129)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 243
        Me.Find5.TabStop = False
        Me.Mhtroo4.AcceptsReturn = True
        Me.Mhtroo4.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo4, CType(4, Short))
        Me.Mhtroo4.Location = New System.Drawing.Point(165, 129)
        Me.Mhtroo4.MaxLength = 20
        Me.Mhtroo4.Name = "Mhtroo4"
        Me.Mhtroo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo4.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo4.TabIndex = 75
        Me.TamCod4.AcceptsReturn = True
        Me.TamCod4.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod4, CType(4, Short))
        Me.TamCod4.Location = New System.Drawing.Point(21, 129)
        Me.TamCod4.MaxLength = 4
        Me.TamCod4.Name = "TamCod4"
        Me.TamCod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod4.Size = New System.Drawing.Size(40, 15)
        Me.TamCod4.TabIndex = 73
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(0, 108)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 242
        Me.Find4.TabStop = False
        Me.Mhtroo3.AcceptsReturn = True
        Me.Mhtroo3.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo3, CType(3, Short))
        Me.Mhtroo3.Location = New System.Drawing.Point(165, 108)
        Me.Mhtroo3.MaxLength = 20
        Me.Mhtroo3.Name = "Mhtroo3"
        Me.Mhtroo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo3.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo3.TabIndex = 70
        Me.TamCod3.AcceptsReturn = True
        Me.TamCod3.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod3, CType(3, Short))
        Me.TamCod3.Location = New System.Drawing.Point(21, 108)
        Me.TamCod3.MaxLength = 4
        Me.TamCod3.Name = "TamCod3"
        Me.TamCod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod3.Size = New System.Drawing.Size(40, 15)
        Me.TamCod3.TabIndex = 68
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(0, 87)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 241
        Me.Find3.TabStop = False
        Me.Mhtroo2.AcceptsReturn = True
        Me.Mhtroo2.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo2, CType(2, Short))
        Me.Mhtroo2.Location = New System.Drawing.Point(165, 87)
        Me.Mhtroo2.MaxLength = 20
        Me.Mhtroo2.Name = "Mhtroo2"
        Me.Mhtroo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo2.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo2.TabIndex = 66
        Me.TamCod2.AcceptsReturn = True
        Me.TamCod2.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod2, CType(2, Short))
        Me.TamCod2.Location = New System.Drawing.Point(21, 87)
        Me.TamCod2.MaxLength = 4
        Me.TamCod2.Name = "TamCod2"
        Me.TamCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod2.Size = New System.Drawing.Size(40, 15)
        Me.TamCod2.TabIndex = 64
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(0, 66)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 240
        Me.Find2.TabStop = False
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(0, 45)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 239
        Me.Find1.TabStop = False
        Me.Mhtroo1.AcceptsReturn = True
        Me.Mhtroo1.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo1, CType(1, Short))
        Me.Mhtroo1.Location = New System.Drawing.Point(165, 66)
        Me.Mhtroo1.MaxLength = 20
        Me.Mhtroo1.Name = "Mhtroo1"
        Me.Mhtroo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo1.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo1.TabIndex = 62
        Me.TamCod1.AcceptsReturn = True
        Me.TamCod1.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod1, CType(1, Short))
        Me.TamCod1.Location = New System.Drawing.Point(21, 66)
        Me.TamCod1.MaxLength = 4
        Me.TamCod1.Name = "TamCod1"
        Me.TamCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod1.Size = New System.Drawing.Size(40, 15)
        Me.TamCod1.TabIndex = 60
        Me.Mhtroo0.AcceptsReturn = True
        Me.Mhtroo0.BackColor = System.Drawing.SystemColors.Window
        Me.Mhtroo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mhtroo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mhtroo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mhtroo.SetIndex(Me.Mhtroo0, CType(0, Short))
        Me.Mhtroo0.Location = New System.Drawing.Point(165, 45)
        Me.Mhtroo0.MaxLength = 20
        Me.Mhtroo0.Name = "Mhtroo0"
        Me.Mhtroo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mhtroo0.Size = New System.Drawing.Size(200, 15)
        Me.Mhtroo0.TabIndex = 57
        Me.TamCod0.AcceptsReturn = True
        Me.TamCod0.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.SetIndex(Me.TamCod0, CType(0, Short))
        Me.TamCod0.Location = New System.Drawing.Point(21, 45)
        Me.TamCod0.MaxLength = 4
        Me.TamCod0.Name = "TamCod0"
        Me.TamCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod0.Size = New System.Drawing.Size(40, 15)
        Me.TamCod0.TabIndex = 55
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(135, 3)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 237
        Me.Find0.TabStop = False
        Me.CypokPer.AcceptsReturn = True
        Me.CypokPer.BackColor = System.Drawing.SystemColors.Window
        Me.CypokPer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CypokPer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CypokPer.Enabled = False
        Me.CypokPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CypokPer.Location = New System.Drawing.Point(198, 3)
        Me.CypokPer.MaxLength = 30
        Me.CypokPer.Name = "CypokPer"
        Me.CypokPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CypokPer.Size = New System.Drawing.Size(300, 15)
        Me.CypokPer.TabIndex = 54
        Me.CypokIka.AcceptsReturn = True
        Me.CypokIka.BackColor = System.Drawing.SystemColors.Window
        Me.CypokIka.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CypokIka.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CypokIka.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CypokIka.Location = New System.Drawing.Point(156, 3)
        Me.CypokIka.MaxLength = 6
        Me.CypokIka.Name = "CypokIka"
        Me.CypokIka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CypokIka.Size = New System.Drawing.Size(40, 15)
        Me.CypokIka.TabIndex = 54
        Me.Lbl64.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl64, CType(64, Short))
        Me.Lbl64.Location = New System.Drawing.Point(0, 276)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl64.Size = New System.Drawing.Size(204, 18)
        Me.Lbl64.TabIndex = 321
        Me.Lbl64.Text = "Χρήστης/Κωδικός ΤΣΑΥ:"
        Me.Lbl50.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl50, CType(50, Short))
        Me.Lbl50.Location = New System.Drawing.Point(0, 255)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl50.Size = New System.Drawing.Size(204, 18)
        Me.Lbl50.TabIndex = 269
        Me.Lbl50.Text = "Χρήστης/Κωδικός Α.Π.Δ.:"
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(3, 24)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(640, 18)
        Me.Lbl29.TabIndex = 238
        Me.Lbl29.Text = "  Ταμείο  Περιγραφή      Αριθμός Μητρώου    ΣυνΕργ       ΤΠΤΕ ΙΚΑ/TE" & _
            "KA"
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(3, 3)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(128, 18)
        Me.Lbl28.TabIndex = 236
        Me.Lbl28.Text = "Υποκ/στημα ΙΚΑ:"
        Me.CompTabTabPage4.Controls.Add(Me.Lbl30)
        Me.CompTabTabPage4.Controls.Add(Me.Lbl51)
        Me.CompTabTabPage4.Controls.Add(Me.Lbl52)
        Me.CompTabTabPage4.Controls.Add(Me.Lbl61)
        Me.CompTabTabPage4.Controls.Add(Me.Lbl74)
        Me.CompTabTabPage4.Controls.Add(Me.Lbl75)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos0)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom0)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos1)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom1)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos2)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom2)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos3)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom3)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos4)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom4)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos5)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom5)
        Me.CompTabTabPage4.Controls.Add(Me.Cal0)
        Me.CompTabTabPage4.Controls.Add(Me.Cal1)
        Me.CompTabTabPage4.Controls.Add(Me.Cal2)
        Me.CompTabTabPage4.Controls.Add(Me.Cal3)
        Me.CompTabTabPage4.Controls.Add(Me.Cal4)
        Me.CompTabTabPage4.Controls.Add(Me.Cal5)
        Me.CompTabTabPage4.Controls.Add(Me.LtaxisPass)
        Me.CompTabTabPage4.Controls.Add(Me.LtaxisCode)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom6)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos6)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom7)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos7)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom8)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos8)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom9)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos9)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom10)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos10)
        Me.CompTabTabPage4.Controls.Add(Me.Hmerom11)
        Me.CompTabTabPage4.Controls.Add(Me.Arithmos11)
        Me.CompTabTabPage4.Controls.Add(Me.Cal6)
        Me.CompTabTabPage4.Controls.Add(Me.Cal7)
        Me.CompTabTabPage4.Controls.Add(Me.Cal8)
        Me.CompTabTabPage4.Controls.Add(Me.Cal9)
        Me.CompTabTabPage4.Controls.Add(Me.Cal10)
        Me.CompTabTabPage4.Controls.Add(Me.Cal11)
        Me.CompTabTabPage4.Controls.Add(Me.Cmon)
        Me.CompTabTabPage4.Controls.Add(Me.Pros)
        Me.CompTabTabPage4.Controls.Add(Me.SepeUser)
        Me.CompTabTabPage4.Controls.Add(Me.SepePass)
        Me.CompTabTabPage4.Controls.Add(Me.PtaxisCode)
        Me.CompTabTabPage4.Controls.Add(Me.PtaxisPass)
        Me.CompTabTabPage4.Location = New System.Drawing.Point(4, 43)
        Me.CompTabTabPage4.Name = "CompTabTabPage4"
        Me.CompTabTabPage4.Size = New System.Drawing.Size(652, 347)
        Me.CompTabTabPage4.TabIndex = 4
        Me.CompTabTabPage4.Text = "Προσωρινές"
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(3, 4)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(440, 18)
        Me.Lbl30.TabIndex = 249
        Me.Lbl30.Text = "Αριθμός      Ημερομηνία       Αριθμός      Ημερομηνία"
        Me.Lbl51.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl51, CType(51, Short))
        Me.Lbl51.Location = New System.Drawing.Point(3, 256)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl51.Size = New System.Drawing.Size(215, 18)
        Me.Lbl51.TabIndex = 297
        Me.Lbl51.Text = "User/Password ΤΑΞΙΣ(Λογ):"
        Me.Lbl52.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl52, CType(52, Short))
        Me.Lbl52.Location = New System.Drawing.Point(3, 25)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl52.Size = New System.Drawing.Size(440, 18)
        Me.Lbl52.TabIndex = 305
        Me.Lbl52.Text = "Έτος                        "
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(6, 196)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(160, 18)
        Me.Lbl61.TabIndex = 317
        Me.Lbl61.Text = "Στοιχεία Προσ/νων:"
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(3, 277)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(215, 18)
        Me.Lbl74.TabIndex = 351
        Me.Lbl74.Text = "User/Password ΣΕΠΕ:"
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(3, 235)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(215, 18)
        Me.Lbl75.TabIndex = 352
        Me.Lbl75.Text = "User/Password ΤΑΞΙΣ(Πελ):"
        Me.Arithmos0.AcceptsReturn = True
        Me.Arithmos0.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos0, CType(0, Short))
        Me.Arithmos0.Location = New System.Drawing.Point(3, 46)
        Me.Arithmos0.MaxLength = 12
        Me.Arithmos0.Name = "Arithmos0"
        Me.Arithmos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos0.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos0.TabIndex = 104
        Me.Arithmos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Hmerom0.AcceptsReturn = True
        Me.Hmerom0.BackColor = System.Drawing.SystemColors.Window
        Me.Hmerom0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Hmerom0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Hmerom0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hmerom.SetIndex(Me.Hmerom0, CType(0, Short))
        Me.Hmerom0.Location = New System.Drawing.Point(108, 46)
        Me.Hmerom0.MaxLength = 10
        Me.Hmerom0.Name = "Hmerom0"
        Me.Hmerom0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hmerom0.Size = New System.Drawing.Size(100, 15)
        Me.Hmerom0.TabIndex = 105
        Me.Arithmos1.AcceptsReturn = True
        Me.Arithmos1.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos1, CType(1, Short))
        Me.Arithmos1.Location = New System.Drawing.Point(3, 67)
        Me.Arithmos1.MaxLength = 12
        Me.Arithmos1.Name = "Arithmos1"
        Me.Arithmos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos1.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos1.TabIndex = 106
        Me.Arithmos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Hmerom1.AcceptsReturn = True
        Me.Hmerom1.BackColor = System.Drawing.SystemColors.Window
        Me.Hmerom1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Hmerom1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Hmerom1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hmerom.SetIndex(Me.Hmerom1, CType(1, Short))
        Me.Hmerom1.Location = New System.Drawing.Point(108, 67)
        Me.Hmerom1.MaxLength = 10
        Me.Hmerom1.Name = "Hmerom1"
        Me.Hmerom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hmerom1.Size = New System.Drawing.Size(100, 15)
        Me.Hmerom1.TabIndex = 107
        Me.Arithmos2.AcceptsReturn = True
        Me.Arithmos2.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos2, CType(2, Short))
        Me.Arithmos2.Location = New System.Drawing.Point(3, 88)
        Me.Arithmos2.MaxLength = 12
        Me.Arithmos2.Name = "Arithmos2"
        Me.Arithmos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos2.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos2.TabIndex = 108
        Me.Arithmos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Hmerom2.AcceptsReturn = True
        Me.Hmerom2.BackColor = System.Drawing.SystemColors.Window
        Me.Hmerom2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Hmerom2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Hmerom2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hmerom.SetIndex(Me.Hmerom2, CType(2, Short))
        Me.Hmerom2.Location = New System.Drawing.Point(108, 88)
        Me.Hmerom2.MaxLength = 10
        Me.Hmerom2.Name = "Hmerom2"
        Me.Hmerom2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hmerom2.Size = New System.Drawing.Size(100, 15)
        Me.Hmerom2.TabIndex = 109
        Me.Arithmos3.AcceptsReturn = True
        Me.Arithmos3.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos3, CType(3, Short))
        Me.Arithmos3.Location = New System.Drawing.Point(3, 109)
        Me.Arithmos3.MaxLength = 12
        Me.Arithmos3.Name = "Arithmos3"
        Me.Arithmos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos3.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos3.TabIndex = 110
        Me.Arithmos3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Hmerom3.AcceptsReturn = True
        Me.Hmerom3.BackColor = System.Drawing.SystemColors.Window
        Me.Hmerom3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Hmerom3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Hmerom3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hmerom.SetIndex(Me.Hmerom3, CType(3, Short))
        Me.Hmerom3.Location = New System.Drawing.Point(108, 109)
        Me.Hmerom3.MaxLength = 10
        Me.Hmerom3.Name = "Hmerom3"
        Me.Hmerom3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hmerom3.Size = New System.Drawing.Size(100, 15)
        Me.Hmerom3.TabIndex = 111
        Me.Arithmos4.AcceptsReturn = True
        Me.Arithmos4.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos4, CType(4, Short))
        Me.Arithmos4.Location = New System.Drawing.Point(3, 130)
        Me.Arithmos4.MaxLength = 12
        Me.Arithmos4.Name = "Arithmos4"
        Me.Arithmos4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos4.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos4.TabIndex = 112
        Me.Arithmos4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Hmerom4.AcceptsReturn = True
        Me.Hmerom4.BackColor = System.Drawing.SystemColors.Window
        Me.Hmerom4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Hmerom4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Hmerom4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Hmerom.SetIndex(Me.Hmerom4, CType(4, Short))
        Me.Hmerom4.Location = New System.Drawing.Point(108, 130)
        Me.Hmerom4.MaxLength = 10
        Me.Hmerom4.Name = "Hmerom4"
        Me.Hmerom4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hmerom4.Size = New System.Drawing.Size(100, 15)
        Me.Hmerom4.TabIndex = 113
        Me.Arithmos5.AcceptsReturn = True
        Me.Arithmos5.BackColor = System.Drawing.SystemColors.Window
        Me.Arithmos5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Arithmos5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Arithmos5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Arithmos.SetIndex(Me.Arithmos5, CType(5, Short))
        Me.Arithmos5.Location = New System.Drawing.Point(3, 151)
        Me.Arithmos5.MaxLength = 12
        Me.Arithmos5.Name = "Arithmos5"
        Me.Arithmos5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Arithmos5.Size = New System.Drawing.Size(100, 15)
        Me.Arithmos5.TabIndex = 114
    End Sub
#End Region
End Class
