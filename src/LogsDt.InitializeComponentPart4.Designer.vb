Partial Class LogsDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.LhmLogs15.TabIndex = 85
        Me.LhmLogs16.AcceptsReturn = True
        Me.LhmLogs16.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs16, CType(6, Short))
        Me.LhmLogs16.Location = New System.Drawing.Point(250, 130)
        Me.LhmLogs16.MaxLength = 16
        Me.LhmLogs16.Name = "LhmLogs16"
        Me.LhmLogs16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs16.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs16.TabIndex = 86
        Me.LhmLogs17.AcceptsReturn = True
        Me.LhmLogs17.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs17, CType(7, Short))
        Me.LhmLogs17.Location = New System.Drawing.Point(250, 151)
        Me.LhmLogs17.MaxLength = 16
        Me.LhmLogs17.Name = "LhmLogs17"
        Me.LhmLogs17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs17.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs17.TabIndex = 87
        Me.LhmLogs18.AcceptsReturn = True
        Me.LhmLogs18.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs18, CType(8, Short))
        Me.LhmLogs18.Location = New System.Drawing.Point(250, 172)
        Me.LhmLogs18.MaxLength = 16
        Me.LhmLogs18.Name = "LhmLogs18"
        Me.LhmLogs18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs18.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs18.TabIndex = 88
        Me.LhmLogs19.AcceptsReturn = True
        Me.LhmLogs19.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs19, CType(9, Short))
        Me.LhmLogs19.Location = New System.Drawing.Point(250, 193)
        Me.LhmLogs19.MaxLength = 16
        Me.LhmLogs19.Name = "LhmLogs19"
        Me.LhmLogs19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs19.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs19.TabIndex = 89
        Me.LhmLogs110.AcceptsReturn = True
        Me.LhmLogs110.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs1.SetIndex(Me.LhmLogs110, CType(10, Short))
        Me.LhmLogs110.Location = New System.Drawing.Point(250, 214)
        Me.LhmLogs110.MaxLength = 16
        Me.LhmLogs110.Name = "LhmLogs110"
        Me.LhmLogs110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs110.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs110.TabIndex = 90
        Me.LhmLogs20.AcceptsReturn = True
        Me.LhmLogs20.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs20, CType(0, Short))
        Me.LhmLogs20.Location = New System.Drawing.Point(250, 235)
        Me.LhmLogs20.MaxLength = 16
        Me.LhmLogs20.Name = "LhmLogs20"
        Me.LhmLogs20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs20.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs20.TabIndex = 91
        Me.LhmLogs21.AcceptsReturn = True
        Me.LhmLogs21.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs21, CType(1, Short))
        Me.LhmLogs21.Location = New System.Drawing.Point(250, 256)
        Me.LhmLogs21.MaxLength = 16
        Me.LhmLogs21.Name = "LhmLogs21"
        Me.LhmLogs21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs21.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs21.TabIndex = 92
        Me.LhmLogs22.AcceptsReturn = True
        Me.LhmLogs22.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs22, CType(2, Short))
        Me.LhmLogs22.Location = New System.Drawing.Point(250, 277)
        Me.LhmLogs22.MaxLength = 16
        Me.LhmLogs22.Name = "LhmLogs22"
        Me.LhmLogs22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs22.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs22.TabIndex = 93
        Me.LhmLogs23.AcceptsReturn = True
        Me.LhmLogs23.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs23, CType(3, Short))
        Me.LhmLogs23.Location = New System.Drawing.Point(250, 298)
        Me.LhmLogs23.MaxLength = 16
        Me.LhmLogs23.Name = "LhmLogs23"
        Me.LhmLogs23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs23.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs23.TabIndex = 94
        Me.LhmLogs24.AcceptsReturn = True
        Me.LhmLogs24.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs24, CType(4, Short))
        Me.LhmLogs24.Location = New System.Drawing.Point(250, 319)
        Me.LhmLogs24.MaxLength = 16
        Me.LhmLogs24.Name = "LhmLogs24"
        Me.LhmLogs24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs24.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs24.TabIndex = 95
        Me.LhmLogs25.AcceptsReturn = True
        Me.LhmLogs25.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs25, CType(5, Short))
        Me.LhmLogs25.Location = New System.Drawing.Point(250, 340)
        Me.LhmLogs25.MaxLength = 16
        Me.LhmLogs25.Name = "LhmLogs25"
        Me.LhmLogs25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs25.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs25.TabIndex = 96
        Me.LhmLogs26.AcceptsReturn = True
        Me.LhmLogs26.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs26, CType(6, Short))
        Me.LhmLogs26.Location = New System.Drawing.Point(250, 361)
        Me.LhmLogs26.MaxLength = 16
        Me.LhmLogs26.Name = "LhmLogs26"
        Me.LhmLogs26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs26.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs26.TabIndex = 97
        Me.LhmLogs27.AcceptsReturn = True
        Me.LhmLogs27.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs27, CType(7, Short))
        Me.LhmLogs27.Location = New System.Drawing.Point(250, 382)
        Me.LhmLogs27.MaxLength = 16
        Me.LhmLogs27.Name = "LhmLogs27"
        Me.LhmLogs27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs27.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs27.TabIndex = 98
        Me.LhmLogs28.AcceptsReturn = True
        Me.LhmLogs28.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs28, CType(8, Short))
        Me.LhmLogs28.Location = New System.Drawing.Point(250, 403)
        Me.LhmLogs28.MaxLength = 16
        Me.LhmLogs28.Name = "LhmLogs28"
        Me.LhmLogs28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs28.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs28.TabIndex = 99
        Me.LhmLogs29.AcceptsReturn = True
        Me.LhmLogs29.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs29, CType(9, Short))
        Me.LhmLogs29.Location = New System.Drawing.Point(250, 424)
        Me.LhmLogs29.MaxLength = 16
        Me.LhmLogs29.Name = "LhmLogs29"
        Me.LhmLogs29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs29.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs29.TabIndex = 100
        Me.LhmLogs210.AcceptsReturn = True
        Me.LhmLogs210.BackColor = System.Drawing.SystemColors.Window
        Me.LhmLogs210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LhmLogs210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LhmLogs210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LhmLogs2.SetIndex(Me.LhmLogs210, CType(10, Short))
        Me.LhmLogs210.Location = New System.Drawing.Point(250, 445)
        Me.LhmLogs210.MaxLength = 16
        Me.LhmLogs210.Name = "LhmLogs210"
        Me.LhmLogs210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LhmLogs210.Size = New System.Drawing.Size(158, 15)
        Me.LhmLogs210.TabIndex = 101
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs210)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs29)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs28)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs27)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs26)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs25)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs24)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs23)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs22)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs21)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs20)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs110)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs19)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs18)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs17)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs16)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs15)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs14)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs13)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs12)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs11)
        Me.LogsTabTabPage3.Controls.Add(Me.LypaLogs10)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl75)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl74)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl41)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl39)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl38)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl37)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl36)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl35)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl34)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl33)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl32)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl31)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl30)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl29)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl28)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl27)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl26)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl25)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl24)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl23)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl22)
        Me.LogsTabTabPage3.Controls.Add(Me.Lbl21)
        Me.LogsTabTabPage3.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage3.Name = "LogsTabTabPage3"
        Me.LogsTabTabPage3.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage3.TabIndex = 3
        Me.LogsTabTabPage3.Text = "Εμμ.Προσ/κού"
        Me.LypaLogs210.AcceptsReturn = True
        Me.LypaLogs210.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs210, CType(10, Short))
        Me.LypaLogs210.Location = New System.Drawing.Point(247, 445)
        Me.LypaLogs210.MaxLength = 16
        Me.LypaLogs210.Name = "LypaLogs210"
        Me.LypaLogs210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs210.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs210.TabIndex = 123
        Me.LypaLogs29.AcceptsReturn = True
        Me.LypaLogs29.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs29, CType(9, Short))
        Me.LypaLogs29.Location = New System.Drawing.Point(247, 424)
        Me.LypaLogs29.MaxLength = 16
        Me.LypaLogs29.Name = "LypaLogs29"
        Me.LypaLogs29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs29.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs29.TabIndex = 122
        Me.LypaLogs28.AcceptsReturn = True
        Me.LypaLogs28.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs28, CType(8, Short))
        Me.LypaLogs28.Location = New System.Drawing.Point(247, 403)
        Me.LypaLogs28.MaxLength = 16
        Me.LypaLogs28.Name = "LypaLogs28"
        Me.LypaLogs28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs28.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs28.TabIndex = 121
        Me.LypaLogs27.AcceptsReturn = True
        Me.LypaLogs27.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs27, CType(7, Short))
        Me.LypaLogs27.Location = New System.Drawing.Point(247, 382)
        Me.LypaLogs27.MaxLength = 16
        Me.LypaLogs27.Name = "LypaLogs27"
        Me.LypaLogs27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs27.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs27.TabIndex = 120
        Me.LypaLogs26.AcceptsReturn = True
        Me.LypaLogs26.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs26, CType(6, Short))
        Me.LypaLogs26.Location = New System.Drawing.Point(247, 361)
        Me.LypaLogs26.MaxLength = 16
        Me.LypaLogs26.Name = "LypaLogs26"
        Me.LypaLogs26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs26.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs26.TabIndex = 119
        Me.LypaLogs25.AcceptsReturn = True
        Me.LypaLogs25.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs25, CType(5, Short))
        Me.LypaLogs25.Location = New System.Drawing.Point(247, 340)
        Me.LypaLogs25.MaxLength = 16
        Me.LypaLogs25.Name = "LypaLogs25"
        Me.LypaLogs25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs25.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs25.TabIndex = 118
        Me.LypaLogs24.AcceptsReturn = True
        Me.LypaLogs24.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs24, CType(4, Short))
        Me.LypaLogs24.Location = New System.Drawing.Point(247, 319)
        Me.LypaLogs24.MaxLength = 16
        Me.LypaLogs24.Name = "LypaLogs24"
        Me.LypaLogs24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs24.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs24.TabIndex = 117
        Me.LypaLogs23.AcceptsReturn = True
        Me.LypaLogs23.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs23, CType(3, Short))
        Me.LypaLogs23.Location = New System.Drawing.Point(247, 298)
        Me.LypaLogs23.MaxLength = 16
        Me.LypaLogs23.Name = "LypaLogs23"
        Me.LypaLogs23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs23.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs23.TabIndex = 116
        Me.LypaLogs22.AcceptsReturn = True
        Me.LypaLogs22.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs22, CType(2, Short))
        Me.LypaLogs22.Location = New System.Drawing.Point(247, 277)
        Me.LypaLogs22.MaxLength = 16
        Me.LypaLogs22.Name = "LypaLogs22"
        Me.LypaLogs22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs22.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs22.TabIndex = 115
        Me.LypaLogs21.AcceptsReturn = True
        Me.LypaLogs21.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs21, CType(1, Short))
        Me.LypaLogs21.Location = New System.Drawing.Point(247, 256)
        Me.LypaLogs21.MaxLength = 16
        Me.LypaLogs21.Name = "LypaLogs21"
        Me.LypaLogs21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs21.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs21.TabIndex = 114
        Me.LypaLogs20.AcceptsReturn = True
        Me.LypaLogs20.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs2.SetIndex(Me.LypaLogs20, CType(0, Short))
        Me.LypaLogs20.Location = New System.Drawing.Point(247, 235)
        Me.LypaLogs20.MaxLength = 16
        Me.LypaLogs20.Name = "LypaLogs20"
        Me.LypaLogs20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs20.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs20.TabIndex = 113
        Me.LypaLogs110.AcceptsReturn = True
        Me.LypaLogs110.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs110, CType(10, Short))
        Me.LypaLogs110.Location = New System.Drawing.Point(247, 214)
        Me.LypaLogs110.MaxLength = 16
        Me.LypaLogs110.Name = "LypaLogs110"
        Me.LypaLogs110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs110.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs110.TabIndex = 112
        Me.LypaLogs19.AcceptsReturn = True
        Me.LypaLogs19.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs19, CType(9, Short))
        Me.LypaLogs19.Location = New System.Drawing.Point(247, 193)
        Me.LypaLogs19.MaxLength = 16
        Me.LypaLogs19.Name = "LypaLogs19"
        Me.LypaLogs19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs19.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs19.TabIndex = 111
        Me.LypaLogs18.AcceptsReturn = True
        Me.LypaLogs18.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs18, CType(8, Short))
        Me.LypaLogs18.Location = New System.Drawing.Point(247, 172)
        Me.LypaLogs18.MaxLength = 16
        Me.LypaLogs18.Name = "LypaLogs18"
        Me.LypaLogs18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs18.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs18.TabIndex = 110
        Me.LypaLogs17.AcceptsReturn = True
        Me.LypaLogs17.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs17, CType(7, Short))
        Me.LypaLogs17.Location = New System.Drawing.Point(247, 151)
        Me.LypaLogs17.MaxLength = 16
        Me.LypaLogs17.Name = "LypaLogs17"
        Me.LypaLogs17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs17.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs17.TabIndex = 109
        Me.LypaLogs16.AcceptsReturn = True
        Me.LypaLogs16.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs16, CType(6, Short))
        Me.LypaLogs16.Location = New System.Drawing.Point(247, 130)
        Me.LypaLogs16.MaxLength = 16
        Me.LypaLogs16.Name = "LypaLogs16"
        Me.LypaLogs16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs16.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs16.TabIndex = 108
        Me.LypaLogs15.AcceptsReturn = True
        Me.LypaLogs15.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs15, CType(5, Short))
        Me.LypaLogs15.Location = New System.Drawing.Point(247, 109)
        Me.LypaLogs15.MaxLength = 16
        Me.LypaLogs15.Name = "LypaLogs15"
        Me.LypaLogs15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs15.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs15.TabIndex = 107
        Me.LypaLogs14.AcceptsReturn = True
        Me.LypaLogs14.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs14, CType(4, Short))
        Me.LypaLogs14.Location = New System.Drawing.Point(247, 88)
        Me.LypaLogs14.MaxLength = 16
        Me.LypaLogs14.Name = "LypaLogs14"
        Me.LypaLogs14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs14.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs14.TabIndex = 106
        Me.LypaLogs13.AcceptsReturn = True
        Me.LypaLogs13.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs13, CType(3, Short))
        Me.LypaLogs13.Location = New System.Drawing.Point(247, 67)
        Me.LypaLogs13.MaxLength = 16
        Me.LypaLogs13.Name = "LypaLogs13"
        Me.LypaLogs13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs13.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs13.TabIndex = 105
        Me.LypaLogs12.AcceptsReturn = True
        Me.LypaLogs12.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs12, CType(2, Short))
        Me.LypaLogs12.Location = New System.Drawing.Point(247, 46)
        Me.LypaLogs12.MaxLength = 16
        Me.LypaLogs12.Name = "LypaLogs12"
        Me.LypaLogs12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs12.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs12.TabIndex = 104
        Me.LypaLogs11.AcceptsReturn = True
        Me.LypaLogs11.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs11, CType(1, Short))
        Me.LypaLogs11.Location = New System.Drawing.Point(247, 25)
        Me.LypaLogs11.MaxLength = 16
        Me.LypaLogs11.Name = "LypaLogs11"
        Me.LypaLogs11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs11.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs11.TabIndex = 103
        Me.LypaLogs10.AcceptsReturn = True
        Me.LypaLogs10.BackColor = System.Drawing.SystemColors.Window
        Me.LypaLogs10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LypaLogs10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LypaLogs10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LypaLogs1.SetIndex(Me.LypaLogs10, CType(0, Short))
        Me.LypaLogs10.Location = New System.Drawing.Point(247, 4)
        Me.LypaLogs10.MaxLength = 16
        Me.LypaLogs10.Name = "LypaLogs10"
        Me.LypaLogs10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LypaLogs10.Size = New System.Drawing.Size(158, 15)
        Me.LypaLogs10.TabIndex = 102
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(3, 445)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(239, 18)
        Me.Lbl75.TabIndex = 440
        Me.Lbl75.Text = "Εισφορά Αλληλεγγύης:"
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(3, 424)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(239, 18)
        Me.Lbl74.TabIndex = 439
        Me.Lbl74.Text = "Επιδότηση ΟΑΕΔ:"
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(3, 4)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(239, 18)
        Me.Lbl41.TabIndex = 324
        Me.Lbl41.Text = "Τακτικές Αποδοχές:"
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(3, 25)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(239, 18)
        Me.Lbl39.TabIndex = 323
        Me.Lbl39.Text = "Δώρα Πάσχα-Χριστ/νων:"
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(3, 46)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(239, 18)
        Me.Lbl38.TabIndex = 322
        Me.Lbl38.Text = "Επίδομα Αδείας:"
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(3, 67)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(239, 18)
        Me.Lbl37.TabIndex = 321
        Me.Lbl37.Text = "Αποζημίωση Αδείας:"
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(3, 88)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(239, 18)
        Me.Lbl36.TabIndex = 320
        Me.Lbl36.Text = "Αποζημίωση Απόλυσης:"
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(3, 109)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(239, 18)
        Me.Lbl35.TabIndex = 319
        Me.Lbl35.Text = "Άδεια Ληφθείσα:"
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(3, 130)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(239, 18)
        Me.Lbl34.TabIndex = 318
        Me.Lbl34.Text = "Μη Ληφθείσα Άδεια:"
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(3, 151)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(239, 18)
        Me.Lbl33.TabIndex = 317
        Me.Lbl33.Text = "Αναδρομικές Αποδοχές:"
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(3, 172)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(239, 18)
        Me.Lbl32.TabIndex = 316
        Me.Lbl32.Text = "Αποδοχές Υπερωριών:"
        Me.Lbl31.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
        Me.Lbl31.Location = New System.Drawing.Point(3, 193)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl31.Size = New System.Drawing.Size(239, 18)
        Me.Lbl31.TabIndex = 315
        Me.Lbl31.Text = "Αποδοχές Ασθενείας:"
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(3, 214)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(239, 18)
        Me.Lbl30.TabIndex = 314
        Me.Lbl30.Text = "Έκτακτες Αποδοχές:"
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(3, 235)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(239, 18)
        Me.Lbl29.TabIndex = 313
        Me.Lbl29.Text = "Εργοδ/κές Εισφορές ΙΚΑ:"
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(3, 256)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(239, 18)
        Me.Lbl28.TabIndex = 312
        Me.Lbl28.Text = "Εργοδ/κές Εισφορές Επικ.:"
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(3, 277)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(239, 18)
        Me.Lbl27.TabIndex = 311
        Me.Lbl27.Text = "Εργοδ/κές Εισφορές Λοιπών:"
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(3, 298)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(239, 18)
        Me.Lbl26.TabIndex = 310
        Me.Lbl26.Text = "Εργοδ/κές Εισφορές Χαρτ/ΟΓΑ:"
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(3, 340)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(239, 18)
        Me.Lbl25.TabIndex = 309
        Me.Lbl25.Text = "Φόρος Μισθωτών Υπηρεσιών:"
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(3, 319)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(239, 18)
        Me.Lbl24.TabIndex = 308
        Me.Lbl24.Text = "Σύνολο Χαρτ/μου-ΟΓΑ:"
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(3, 361)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(239, 18)
        Me.Lbl23.TabIndex = 307
        Me.Lbl23.Text = "Προκαταβολών:"
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(3, 382)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(239, 18)
        Me.Lbl22.TabIndex = 306
        Me.Lbl22.Text = "Δανείων:"
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 403)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(239, 18)
        Me.Lbl21.TabIndex = 305
        Me.Lbl21.Text = "Δικαιούχοι Αμοιβών:"
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog28)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog27)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog26)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog25)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog24)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog23)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog22)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog21)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog20)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod9)
        Me.LogsTabTabPage4.Controls.Add(Me.Find49)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod8)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog18)
        Me.LogsTabTabPage4.Controls.Add(Me.Find48)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod7)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog17)
        Me.LogsTabTabPage4.Controls.Add(Me.Find47)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod6)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog16)
        Me.LogsTabTabPage4.Controls.Add(Me.Find46)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod5)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog15)
        Me.LogsTabTabPage4.Controls.Add(Me.Find45)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod4)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog14)
        Me.LogsTabTabPage4.Controls.Add(Me.Find44)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod3)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog13)
        Me.LogsTabTabPage4.Controls.Add(Me.Find43)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod2)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog12)
        Me.LogsTabTabPage4.Controls.Add(Me.Find42)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod1)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog11)
        Me.LogsTabTabPage4.Controls.Add(Me.Find41)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagCod0)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog10)
        Me.LogsTabTabPage4.Controls.Add(Me.Find40)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLog19)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl51)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl50)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl49)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl48)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl47)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl46)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl45)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl44)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl43)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt8)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt7)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt6)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt5)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt4)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt3)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt2)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt1)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt0)
        Me.LogsTabTabPage4.Controls.Add(Me.LepagLekt9)
        Me.LogsTabTabPage4.Controls.Add(Me.Lbl42)
        Me.LogsTabTabPage4.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage4.Name = "LogsTabTabPage4"
        Me.LogsTabTabPage4.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage4.TabIndex = 4
        Me.LogsTabTabPage4.Text = "Ελεύθ.Επαγγ."
        Me.LepagLog28.AcceptsReturn = True
        Me.LepagLog28.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog28, CType(8, Short))
        Me.LepagLog28.Location = New System.Drawing.Point(267, 403)
        Me.LepagLog28.MaxLength = 16
        Me.LepagLog28.Name = "LepagLog28"
        Me.LepagLog28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog28.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog28.TabIndex = 152
        Me.LepagLog27.AcceptsReturn = True
        Me.LepagLog27.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog27, CType(7, Short))
        Me.LepagLog27.Location = New System.Drawing.Point(267, 382)
        Me.LepagLog27.MaxLength = 16
        Me.LepagLog27.Name = "LepagLog27"
        Me.LepagLog27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog27.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog27.TabIndex = 151
        Me.LepagLog26.AcceptsReturn = True
        Me.LepagLog26.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog26, CType(6, Short))
        Me.LepagLog26.Location = New System.Drawing.Point(267, 361)
        Me.LepagLog26.MaxLength = 16
        Me.LepagLog26.Name = "LepagLog26"
        Me.LepagLog26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog26.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog26.TabIndex = 150
        Me.LepagLog25.AcceptsReturn = True
        Me.LepagLog25.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog25, CType(5, Short))
        Me.LepagLog25.Location = New System.Drawing.Point(267, 340)
        Me.LepagLog25.MaxLength = 16
        Me.LepagLog25.Name = "LepagLog25"
        Me.LepagLog25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog25.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog25.TabIndex = 149
        Me.LepagLog24.AcceptsReturn = True
        Me.LepagLog24.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog24, CType(4, Short))
        Me.LepagLog24.Location = New System.Drawing.Point(267, 319)
        Me.LepagLog24.MaxLength = 16
        Me.LepagLog24.Name = "LepagLog24"
        Me.LepagLog24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog24.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog24.TabIndex = 148
        Me.LepagLog23.AcceptsReturn = True
        Me.LepagLog23.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog23, CType(3, Short))
        Me.LepagLog23.Location = New System.Drawing.Point(267, 298)
        Me.LepagLog23.MaxLength = 16
        Me.LepagLog23.Name = "LepagLog23"
        Me.LepagLog23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog23.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog23.TabIndex = 147
        Me.LepagLog22.AcceptsReturn = True
        Me.LepagLog22.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog22, CType(2, Short))
        Me.LepagLog22.Location = New System.Drawing.Point(267, 277)
        Me.LepagLog22.MaxLength = 16
        Me.LepagLog22.Name = "LepagLog22"
        Me.LepagLog22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog22.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog22.TabIndex = 146
        Me.LepagLog21.AcceptsReturn = True
        Me.LepagLog21.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog21, CType(1, Short))
        Me.LepagLog21.Location = New System.Drawing.Point(267, 256)
        Me.LepagLog21.MaxLength = 16
        Me.LepagLog21.Name = "LepagLog21"
        Me.LepagLog21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog21.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog21.TabIndex = 145
        Me.LepagLog20.AcceptsReturn = True
        Me.LepagLog20.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog2.SetIndex(Me.LepagLog20, CType(0, Short))
        Me.LepagLog20.Location = New System.Drawing.Point(267, 235)
        Me.LepagLog20.MaxLength = 16
        Me.LepagLog20.Name = "LepagLog20"
        Me.LepagLog20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog20.Size = New System.Drawing.Size(158, 15)
        Me.LepagLog20.TabIndex = 144
        Me.LepagCod9.AcceptsReturn = True
        Me.LepagCod9.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod9, CType(9, Short))
        Me.LepagCod9.Location = New System.Drawing.Point(24, 214)
        Me.LepagCod9.MaxLength = 4
        Me.LepagCod9.Name = "LepagCod9"
        Me.LepagCod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod9.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod9.TabIndex = 142
        Me.Find49.BackColor = System.Drawing.SystemColors.Control
        Me.Find49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find49.Image = CType(resources.GetObject("Find49.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find49, CType(49, Short))
        Me.Find49.Location = New System.Drawing.Point(3, 214)
        Me.Find49.Name = "Find49"
        Me.Find49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find49.Size = New System.Drawing.Size(16, 16)
        Me.Find49.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find49.TabIndex = 344
        Me.Find49.TabStop = False
        Me.LepagCod8.AcceptsReturn = True
        Me.LepagCod8.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod8, CType(8, Short))
        Me.LepagCod8.Location = New System.Drawing.Point(24, 193)
        Me.LepagCod8.MaxLength = 4
        Me.LepagCod8.Name = "LepagCod8"
        Me.LepagCod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod8.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod8.TabIndex = 140
        Me.LepagLog18.AcceptsReturn = True
        Me.LepagLog18.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog18, CType(8, Short))
        Me.LepagLog18.Location = New System.Drawing.Point(267, 193)
        Me.LepagLog18.MaxLength = 16
        Me.LepagLog18.Name = "LepagLog18"
        Me.LepagLog18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog18.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog18.TabIndex = 141
        Me.Find48.BackColor = System.Drawing.SystemColors.Control
        Me.Find48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find48.Image = CType(resources.GetObject("Find48.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find48, CType(48, Short))
        Me.Find48.Location = New System.Drawing.Point(3, 193)
        Me.Find48.Name = "Find48"
        Me.Find48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find48.Size = New System.Drawing.Size(16, 16)
        Me.Find48.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find48.TabIndex = 342
        Me.Find48.TabStop = False
        Me.LepagCod7.AcceptsReturn = True
        Me.LepagCod7.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagCod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagCod.SetIndex(Me.LepagCod7, CType(7, Short))
        Me.LepagCod7.Location = New System.Drawing.Point(24, 172)
        Me.LepagCod7.MaxLength = 4
        Me.LepagCod7.Name = "LepagCod7"
        Me.LepagCod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagCod7.Size = New System.Drawing.Size(40, 15)
        Me.LepagCod7.TabIndex = 138
        Me.LepagLog17.AcceptsReturn = True
        Me.LepagLog17.BackColor = System.Drawing.SystemColors.Window
        Me.LepagLog17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagLog17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LepagLog17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LepagLog1.SetIndex(Me.LepagLog17, CType(7, Short))
        Me.LepagLog17.Location = New System.Drawing.Point(267, 172)
        Me.LepagLog17.MaxLength = 16
        Me.LepagLog17.Name = "LepagLog17"
        Me.LepagLog17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LepagLog17.Size = New System.Drawing.Size(159, 15)
        Me.LepagLog17.TabIndex = 139
        Me.Find47.BackColor = System.Drawing.SystemColors.Control
        Me.Find47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find47.Image = CType(resources.GetObject("Find47.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find47, CType(47, Short))
        Me.Find47.Location = New System.Drawing.Point(3, 172)
        Me.Find47.Name = "Find47"
        Me.Find47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find47.Size = New System.Drawing.Size(16, 16)
        Me.Find47.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find47.TabIndex = 340
        Me.Find47.TabStop = False
        Me.LepagCod6.AcceptsReturn = True
        Me.LepagCod6.BackColor = System.Drawing.SystemColors.Window
        Me.LepagCod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LepagCod6.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub
#End Region
End Class
