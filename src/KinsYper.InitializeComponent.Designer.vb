Partial Class KinsYper
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinsYper))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PastePict = New System.Windows.Forms.PictureBox
        Me.CopyPict = New System.Windows.Forms.PictureBox
        Me.PrevBut = New System.Windows.Forms.Button
        Me.NextBut = New System.Windows.Forms.Button
        Me.Apo0 = New System.Windows.Forms.TextBox
        Me.Eos0 = New System.Windows.Forms.TextBox
        Me.Eos1 = New System.Windows.Forms.TextBox
        Me.Apo1 = New System.Windows.Forms.TextBox
        Me.Eos2 = New System.Windows.Forms.TextBox
        Me.Apo2 = New System.Windows.Forms.TextBox
        Me.Eos3 = New System.Windows.Forms.TextBox
        Me.Apo3 = New System.Windows.Forms.TextBox
        Me.Eos4 = New System.Windows.Forms.TextBox
        Me.Apo4 = New System.Windows.Forms.TextBox
        Me.Eos5 = New System.Windows.Forms.TextBox
        Me.Apo5 = New System.Windows.Forms.TextBox
        Me.Eos6 = New System.Windows.Forms.TextBox
        Me.Apo6 = New System.Windows.Forms.TextBox
        Me.Eos7 = New System.Windows.Forms.TextBox
        Me.Apo7 = New System.Windows.Forms.TextBox
        Me.Eos8 = New System.Windows.Forms.TextBox
        Me.Apo8 = New System.Windows.Forms.TextBox
        Me.Eos9 = New System.Windows.Forms.TextBox
        Me.Apo9 = New System.Windows.Forms.TextBox
        Me.Eos10 = New System.Windows.Forms.TextBox
        Me.Apo10 = New System.Windows.Forms.TextBox
        Me.Eos11 = New System.Windows.Forms.TextBox
        Me.Apo11 = New System.Windows.Forms.TextBox
        Me.Eos12 = New System.Windows.Forms.TextBox
        Me.Apo12 = New System.Windows.Forms.TextBox
        Me.Eos13 = New System.Windows.Forms.TextBox
        Me.Apo13 = New System.Windows.Forms.TextBox
        Me.Eos14 = New System.Windows.Forms.TextBox
        Me.Apo14 = New System.Windows.Forms.TextBox
        Me.SumYper0 = New System.Windows.Forms.TextBox
        Me.SumYper1 = New System.Windows.Forms.TextBox
        Me.Cal14 = New System.Windows.Forms.PictureBox
        Me.Repo14 = New System.Windows.Forms.TextBox
        Me.Oapo14 = New System.Windows.Forms.TextBox
        Me.Oeos14 = New System.Windows.Forms.TextBox
        Me.Cal13 = New System.Windows.Forms.PictureBox
        Me.Repo13 = New System.Windows.Forms.TextBox
        Me.Oapo13 = New System.Windows.Forms.TextBox
        Me.Oeos13 = New System.Windows.Forms.TextBox
        Me.Cal12 = New System.Windows.Forms.PictureBox
        Me.Repo12 = New System.Windows.Forms.TextBox
        Me.Oapo12 = New System.Windows.Forms.TextBox
        Me.Oeos12 = New System.Windows.Forms.TextBox
        Me.Cal11 = New System.Windows.Forms.PictureBox
        Me.Repo11 = New System.Windows.Forms.TextBox
        Me.Oapo11 = New System.Windows.Forms.TextBox
        Me.Oeos11 = New System.Windows.Forms.TextBox
        Me.Cal10 = New System.Windows.Forms.PictureBox
        Me.Repo10 = New System.Windows.Forms.TextBox
        Me.Oapo10 = New System.Windows.Forms.TextBox
        Me.Oeos10 = New System.Windows.Forms.TextBox
        Me.Cal9 = New System.Windows.Forms.PictureBox
        Me.Repo9 = New System.Windows.Forms.TextBox
        Me.Oapo9 = New System.Windows.Forms.TextBox
        Me.Oeos9 = New System.Windows.Forms.TextBox
        Me.Cal8 = New System.Windows.Forms.PictureBox
        Me.Repo8 = New System.Windows.Forms.TextBox
        Me.Oapo8 = New System.Windows.Forms.TextBox
        Me.Oeos8 = New System.Windows.Forms.TextBox
        Me.Cal7 = New System.Windows.Forms.PictureBox
        Me.Repo7 = New System.Windows.Forms.TextBox
        Me.Oapo7 = New System.Windows.Forms.TextBox
        Me.Oeos7 = New System.Windows.Forms.TextBox
        Me.Cal6 = New System.Windows.Forms.PictureBox
        Me.Repo6 = New System.Windows.Forms.TextBox
        Me.Oapo6 = New System.Windows.Forms.TextBox
        Me.Oeos6 = New System.Windows.Forms.TextBox
        Me.Cal5 = New System.Windows.Forms.PictureBox
        Me.Repo5 = New System.Windows.Forms.TextBox
        Me.Oapo5 = New System.Windows.Forms.TextBox
        Me.Oeos5 = New System.Windows.Forms.TextBox
        Me.Cal4 = New System.Windows.Forms.PictureBox
        Me.Repo4 = New System.Windows.Forms.TextBox
        Me.Oapo4 = New System.Windows.Forms.TextBox
        Me.Oeos4 = New System.Windows.Forms.TextBox
        Me.Cal3 = New System.Windows.Forms.PictureBox
        Me.Repo3 = New System.Windows.Forms.TextBox
        Me.Oapo3 = New System.Windows.Forms.TextBox
        Me.Oeos3 = New System.Windows.Forms.TextBox
        Me.Cal2 = New System.Windows.Forms.PictureBox
        Me.Repo2 = New System.Windows.Forms.TextBox
        Me.Oapo2 = New System.Windows.Forms.TextBox
        Me.Oeos2 = New System.Windows.Forms.TextBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.Repo1 = New System.Windows.Forms.TextBox
        Me.Oapo1 = New System.Windows.Forms.TextBox
        Me.Oeos1 = New System.Windows.Forms.TextBox
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.Repo0 = New System.Windows.Forms.TextBox
        Me.Oapo0 = New System.Windows.Forms.TextBox
        Me.Oeos0 = New System.Windows.Forms.TextBox
        Me.Day14 = New System.Windows.Forms.TextBox
        Me.Types14 = New System.Windows.Forms.ComboBox
        Me.Day13 = New System.Windows.Forms.TextBox
        Me.Types13 = New System.Windows.Forms.ComboBox
        Me.Day12 = New System.Windows.Forms.TextBox
        Me.Types12 = New System.Windows.Forms.ComboBox
        Me.Day11 = New System.Windows.Forms.TextBox
        Me.Types11 = New System.Windows.Forms.ComboBox
        Me.Day10 = New System.Windows.Forms.TextBox
        Me.Types10 = New System.Windows.Forms.ComboBox
        Me.Day9 = New System.Windows.Forms.TextBox
        Me.Types9 = New System.Windows.Forms.ComboBox
        Me.Day8 = New System.Windows.Forms.TextBox
        Me.Types8 = New System.Windows.Forms.ComboBox
        Me.Day7 = New System.Windows.Forms.TextBox
        Me.Types7 = New System.Windows.Forms.ComboBox
        Me.Day6 = New System.Windows.Forms.TextBox
        Me.Types6 = New System.Windows.Forms.ComboBox
        Me.Day5 = New System.Windows.Forms.TextBox
        Me.Types5 = New System.Windows.Forms.ComboBox
        Me.Day4 = New System.Windows.Forms.TextBox
        Me.Types4 = New System.Windows.Forms.ComboBox
        Me.Day3 = New System.Windows.Forms.TextBox
        Me.Types3 = New System.Windows.Forms.ComboBox
        Me.Day2 = New System.Windows.Forms.TextBox
        Me.Types2 = New System.Windows.Forms.ComboBox
        Me.Day1 = New System.Windows.Forms.TextBox
        Me.Types1 = New System.Windows.Forms.ComboBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Types0 = New System.Windows.Forms.ComboBox
        Me.Day0 = New System.Windows.Forms.TextBox
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Apo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.DayRenamed = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Oapo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oeos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Repo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SumYper = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Types = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        CType(Me.PastePict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CopyPict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Apo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DayRenamed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oapo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oeos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Repo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SumYper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Types, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PastePict
        '
        Me.PastePict.BackColor = System.Drawing.SystemColors.Control
        Me.PastePict.Cursor = System.Windows.Forms.Cursors.Default
        Me.PastePict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PastePict.Image = CType(resources.GetObject("PastePict.Image"), System.Drawing.Image)
        Me.PastePict.Location = New System.Drawing.Point(729, 409)
        Me.PastePict.Name = "PastePict"
        Me.PastePict.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PastePict.Size = New System.Drawing.Size(32, 32)
        Me.PastePict.TabIndex = 128
        Me.PastePict.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PastePict, "Επικόλληση - F6")
        '
        'CopyPict
        '
        Me.CopyPict.BackColor = System.Drawing.SystemColors.Control
        Me.CopyPict.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyPict.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyPict.Image = CType(resources.GetObject("CopyPict.Image"), System.Drawing.Image)
        Me.CopyPict.Location = New System.Drawing.Point(693, 409)
        Me.CopyPict.Name = "CopyPict"
        Me.CopyPict.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyPict.Size = New System.Drawing.Size(32, 32)
        Me.CopyPict.TabIndex = 127
        Me.CopyPict.TabStop = False
        Me.ToolTip1.SetToolTip(Me.CopyPict, "Αντιγραφή - F5")
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(3, 409)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 107
        Me.PrevBut.Text = "Προηγ/νη"
        Me.ToolTip1.SetToolTip(Me.PrevBut, "Προηγούμενη εγγραφή στον τρέχοντα μήνα")
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(87, 409)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(82, 22)
        Me.NextBut.TabIndex = 108
        Me.NextBut.Text = "Επόμενη"
        Me.ToolTip1.SetToolTip(Me.NextBut, "Επόμενη εγγραφή στον τρέχοντα μήνα")
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'Apo0
        '
        Me.Apo0.AcceptsReturn = True
        Me.Apo0.BackColor = System.Drawing.SystemColors.Window
        Me.Apo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo0, CType(0, Short))
        Me.Apo0.Location = New System.Drawing.Point(525, 49)
        Me.Apo0.MaxLength = 5
        Me.Apo0.Name = "Apo0"
        Me.Apo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo0.Size = New System.Drawing.Size(50, 15)
        Me.Apo0.TabIndex = 4
        '
        'Eos0
        '
        Me.Eos0.AcceptsReturn = True
        Me.Eos0.BackColor = System.Drawing.SystemColors.Window
        Me.Eos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos0, CType(0, Short))
        Me.Eos0.Location = New System.Drawing.Point(579, 49)
        Me.Eos0.MaxLength = 5
        Me.Eos0.Name = "Eos0"
        Me.Eos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos0.Size = New System.Drawing.Size(50, 15)
        Me.Eos0.TabIndex = 5
        '
        'Eos1
        '
        Me.Eos1.AcceptsReturn = True
        Me.Eos1.BackColor = System.Drawing.SystemColors.Window
        Me.Eos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos1, CType(1, Short))
        Me.Eos1.Location = New System.Drawing.Point(579, 73)
        Me.Eos1.MaxLength = 5
        Me.Eos1.Name = "Eos1"
        Me.Eos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos1.Size = New System.Drawing.Size(50, 15)
        Me.Eos1.TabIndex = 12
        '
        'Apo1
        '
        Me.Apo1.AcceptsReturn = True
        Me.Apo1.BackColor = System.Drawing.SystemColors.Window
        Me.Apo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo1, CType(1, Short))
        Me.Apo1.Location = New System.Drawing.Point(525, 73)
        Me.Apo1.MaxLength = 5
        Me.Apo1.Name = "Apo1"
        Me.Apo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo1.Size = New System.Drawing.Size(50, 15)
        Me.Apo1.TabIndex = 11
        '
        'Eos2
        '
        Me.Eos2.AcceptsReturn = True
        Me.Eos2.BackColor = System.Drawing.SystemColors.Window
        Me.Eos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos2, CType(2, Short))
        Me.Eos2.Location = New System.Drawing.Point(579, 97)
        Me.Eos2.MaxLength = 5
        Me.Eos2.Name = "Eos2"
        Me.Eos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos2.Size = New System.Drawing.Size(50, 15)
        Me.Eos2.TabIndex = 19
        '
        'Apo2
        '
        Me.Apo2.AcceptsReturn = True
        Me.Apo2.BackColor = System.Drawing.SystemColors.Window
        Me.Apo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo2, CType(2, Short))
        Me.Apo2.Location = New System.Drawing.Point(525, 97)
        Me.Apo2.MaxLength = 5
        Me.Apo2.Name = "Apo2"
        Me.Apo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo2.Size = New System.Drawing.Size(50, 15)
        Me.Apo2.TabIndex = 18
        '
        'Eos3
        '
        Me.Eos3.AcceptsReturn = True
        Me.Eos3.BackColor = System.Drawing.SystemColors.Window
        Me.Eos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos3, CType(3, Short))
        Me.Eos3.Location = New System.Drawing.Point(579, 121)
        Me.Eos3.MaxLength = 5
        Me.Eos3.Name = "Eos3"
        Me.Eos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos3.Size = New System.Drawing.Size(50, 15)
        Me.Eos3.TabIndex = 26
        '
        'Apo3
        '
        Me.Apo3.AcceptsReturn = True
        Me.Apo3.BackColor = System.Drawing.SystemColors.Window
        Me.Apo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo3, CType(3, Short))
        Me.Apo3.Location = New System.Drawing.Point(525, 121)
        Me.Apo3.MaxLength = 5
        Me.Apo3.Name = "Apo3"
        Me.Apo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo3.Size = New System.Drawing.Size(50, 15)
        Me.Apo3.TabIndex = 25
        '
        'Eos4
        '
        Me.Eos4.AcceptsReturn = True
        Me.Eos4.BackColor = System.Drawing.SystemColors.Window
        Me.Eos4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos4, CType(4, Short))
        Me.Eos4.Location = New System.Drawing.Point(579, 145)
        Me.Eos4.MaxLength = 5
        Me.Eos4.Name = "Eos4"
        Me.Eos4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos4.Size = New System.Drawing.Size(50, 15)
        Me.Eos4.TabIndex = 33
        '
        'Apo4
        '
        Me.Apo4.AcceptsReturn = True
        Me.Apo4.BackColor = System.Drawing.SystemColors.Window
        Me.Apo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo4, CType(4, Short))
        Me.Apo4.Location = New System.Drawing.Point(525, 145)
        Me.Apo4.MaxLength = 5
        Me.Apo4.Name = "Apo4"
        Me.Apo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo4.Size = New System.Drawing.Size(50, 15)
        Me.Apo4.TabIndex = 32
        '
        'Eos5
        '
        Me.Eos5.AcceptsReturn = True
        Me.Eos5.BackColor = System.Drawing.SystemColors.Window
        Me.Eos5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos5, CType(5, Short))
        Me.Eos5.Location = New System.Drawing.Point(579, 169)
        Me.Eos5.MaxLength = 5
        Me.Eos5.Name = "Eos5"
        Me.Eos5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos5.Size = New System.Drawing.Size(50, 15)
        Me.Eos5.TabIndex = 40
        '
        'Apo5
        '
        Me.Apo5.AcceptsReturn = True
        Me.Apo5.BackColor = System.Drawing.SystemColors.Window
        Me.Apo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo5, CType(5, Short))
        Me.Apo5.Location = New System.Drawing.Point(525, 169)
        Me.Apo5.MaxLength = 5
        Me.Apo5.Name = "Apo5"
        Me.Apo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo5.Size = New System.Drawing.Size(50, 15)
        Me.Apo5.TabIndex = 39
        '
        'Eos6
        '
        Me.Eos6.AcceptsReturn = True
        Me.Eos6.BackColor = System.Drawing.SystemColors.Window
        Me.Eos6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos6, CType(6, Short))
        Me.Eos6.Location = New System.Drawing.Point(579, 193)
        Me.Eos6.MaxLength = 5
        Me.Eos6.Name = "Eos6"
        Me.Eos6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos6.Size = New System.Drawing.Size(50, 15)
        Me.Eos6.TabIndex = 47
        '
        'Apo6
        '
        Me.Apo6.AcceptsReturn = True
        Me.Apo6.BackColor = System.Drawing.SystemColors.Window
        Me.Apo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo6, CType(6, Short))
        Me.Apo6.Location = New System.Drawing.Point(525, 193)
        Me.Apo6.MaxLength = 5
        Me.Apo6.Name = "Apo6"
        Me.Apo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo6.Size = New System.Drawing.Size(50, 15)
        Me.Apo6.TabIndex = 46
        '
        'Eos7
        '
        Me.Eos7.AcceptsReturn = True
        Me.Eos7.BackColor = System.Drawing.SystemColors.Window
        Me.Eos7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos7, CType(7, Short))
        Me.Eos7.Location = New System.Drawing.Point(579, 217)
        Me.Eos7.MaxLength = 5
        Me.Eos7.Name = "Eos7"
        Me.Eos7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos7.Size = New System.Drawing.Size(50, 15)
        Me.Eos7.TabIndex = 54
        '
        'Apo7
        '
        Me.Apo7.AcceptsReturn = True
        Me.Apo7.BackColor = System.Drawing.SystemColors.Window
        Me.Apo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo7, CType(7, Short))
        Me.Apo7.Location = New System.Drawing.Point(525, 217)
        Me.Apo7.MaxLength = 5
        Me.Apo7.Name = "Apo7"
        Me.Apo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo7.Size = New System.Drawing.Size(50, 15)
        Me.Apo7.TabIndex = 53
        '
        'Eos8
        '
        Me.Eos8.AcceptsReturn = True
        Me.Eos8.BackColor = System.Drawing.SystemColors.Window
        Me.Eos8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos8, CType(8, Short))
        Me.Eos8.Location = New System.Drawing.Point(579, 241)
        Me.Eos8.MaxLength = 5
        Me.Eos8.Name = "Eos8"
        Me.Eos8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos8.Size = New System.Drawing.Size(50, 15)
        Me.Eos8.TabIndex = 61
        '
        'Apo8
        '
        Me.Apo8.AcceptsReturn = True
        Me.Apo8.BackColor = System.Drawing.SystemColors.Window
        Me.Apo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo8, CType(8, Short))
        Me.Apo8.Location = New System.Drawing.Point(525, 241)
        Me.Apo8.MaxLength = 5
        Me.Apo8.Name = "Apo8"
        Me.Apo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo8.Size = New System.Drawing.Size(50, 15)
        Me.Apo8.TabIndex = 60
        '
        'Eos9
        '
        Me.Eos9.AcceptsReturn = True
        Me.Eos9.BackColor = System.Drawing.SystemColors.Window
        Me.Eos9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos9, CType(9, Short))
        Me.Eos9.Location = New System.Drawing.Point(579, 265)
        Me.Eos9.MaxLength = 5
        Me.Eos9.Name = "Eos9"
        Me.Eos9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos9.Size = New System.Drawing.Size(50, 15)
        Me.Eos9.TabIndex = 68
        '
        'Apo9
        '
        Me.Apo9.AcceptsReturn = True
        Me.Apo9.BackColor = System.Drawing.SystemColors.Window
        Me.Apo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo9, CType(9, Short))
        Me.Apo9.Location = New System.Drawing.Point(525, 265)
        Me.Apo9.MaxLength = 5
        Me.Apo9.Name = "Apo9"
        Me.Apo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo9.Size = New System.Drawing.Size(50, 15)
        Me.Apo9.TabIndex = 67
        '
        'Eos10
        '
        Me.Eos10.AcceptsReturn = True
        Me.Eos10.BackColor = System.Drawing.SystemColors.Window
        Me.Eos10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos10, CType(10, Short))
        Me.Eos10.Location = New System.Drawing.Point(579, 289)
        Me.Eos10.MaxLength = 5
        Me.Eos10.Name = "Eos10"
        Me.Eos10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos10.Size = New System.Drawing.Size(50, 15)
        Me.Eos10.TabIndex = 75
        '
        'Apo10
        '
        Me.Apo10.AcceptsReturn = True
        Me.Apo10.BackColor = System.Drawing.SystemColors.Window
        Me.Apo10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo10, CType(10, Short))
        Me.Apo10.Location = New System.Drawing.Point(525, 289)
        Me.Apo10.MaxLength = 5
        Me.Apo10.Name = "Apo10"
        Me.Apo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo10.Size = New System.Drawing.Size(50, 15)
        Me.Apo10.TabIndex = 74
        '
        'Eos11
        '
        Me.Eos11.AcceptsReturn = True
        Me.Eos11.BackColor = System.Drawing.SystemColors.Window
        Me.Eos11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos11, CType(11, Short))
        Me.Eos11.Location = New System.Drawing.Point(579, 313)
        Me.Eos11.MaxLength = 5
        Me.Eos11.Name = "Eos11"
        Me.Eos11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos11.Size = New System.Drawing.Size(50, 15)
        Me.Eos11.TabIndex = 82
        '
        'Apo11
        '
        Me.Apo11.AcceptsReturn = True
        Me.Apo11.BackColor = System.Drawing.SystemColors.Window
        Me.Apo11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo11, CType(11, Short))
        Me.Apo11.Location = New System.Drawing.Point(525, 313)
        Me.Apo11.MaxLength = 5
        Me.Apo11.Name = "Apo11"
        Me.Apo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo11.Size = New System.Drawing.Size(50, 15)
        Me.Apo11.TabIndex = 81
        '
        'Eos12
        '
        Me.Eos12.AcceptsReturn = True
        Me.Eos12.BackColor = System.Drawing.SystemColors.Window
        Me.Eos12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos12, CType(12, Short))
        Me.Eos12.Location = New System.Drawing.Point(579, 337)
        Me.Eos12.MaxLength = 5
        Me.Eos12.Name = "Eos12"
        Me.Eos12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos12.Size = New System.Drawing.Size(50, 15)
        Me.Eos12.TabIndex = 89
        '
        'Apo12
        '
        Me.Apo12.AcceptsReturn = True
        Me.Apo12.BackColor = System.Drawing.SystemColors.Window
        Me.Apo12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo12, CType(12, Short))
        Me.Apo12.Location = New System.Drawing.Point(525, 337)
        Me.Apo12.MaxLength = 5
        Me.Apo12.Name = "Apo12"
        Me.Apo12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo12.Size = New System.Drawing.Size(50, 15)
        Me.Apo12.TabIndex = 88
        '
        'Eos13
        '
        Me.Eos13.AcceptsReturn = True
        Me.Eos13.BackColor = System.Drawing.SystemColors.Window
        Me.Eos13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos13, CType(13, Short))
        Me.Eos13.Location = New System.Drawing.Point(579, 361)
        Me.Eos13.MaxLength = 5
        Me.Eos13.Name = "Eos13"
        Me.Eos13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos13.Size = New System.Drawing.Size(50, 15)
        Me.Eos13.TabIndex = 96
        '
        'Apo13
        '
        Me.Apo13.AcceptsReturn = True
        Me.Apo13.BackColor = System.Drawing.SystemColors.Window
        Me.Apo13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo13, CType(13, Short))
        Me.Apo13.Location = New System.Drawing.Point(525, 361)
        Me.Apo13.MaxLength = 5
        Me.Apo13.Name = "Apo13"
        Me.Apo13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo13.Size = New System.Drawing.Size(50, 15)
        Me.Apo13.TabIndex = 95
        '
        'Eos14
        '
        Me.Eos14.AcceptsReturn = True
        Me.Eos14.BackColor = System.Drawing.SystemColors.Window
        Me.Eos14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eos14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eos14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eos.SetIndex(Me.Eos14, CType(14, Short))
        Me.Eos14.Location = New System.Drawing.Point(579, 385)
        Me.Eos14.MaxLength = 5
        Me.Eos14.Name = "Eos14"
        Me.Eos14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eos14.Size = New System.Drawing.Size(50, 15)
        Me.Eos14.TabIndex = 103
        '
        'Apo14
        '
        Me.Apo14.AcceptsReturn = True
        Me.Apo14.BackColor = System.Drawing.SystemColors.Window
        Me.Apo14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apo14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apo14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apo.SetIndex(Me.Apo14, CType(14, Short))
        Me.Apo14.Location = New System.Drawing.Point(525, 385)
        Me.Apo14.MaxLength = 5
        Me.Apo14.Name = "Apo14"
        Me.Apo14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apo14.Size = New System.Drawing.Size(50, 15)
        Me.Apo14.TabIndex = 102
        '
        'SumYper0
        '
        Me.SumYper0.AcceptsReturn = True
        Me.SumYper0.BackColor = System.Drawing.SystemColors.Window
        Me.SumYper0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SumYper0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumYper0.Enabled = False
        Me.SumYper0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SumYper.SetIndex(Me.SumYper0, CType(0, Short))
        Me.SumYper0.Location = New System.Drawing.Point(633, 409)
        Me.SumYper0.MaxLength = 5
        Me.SumYper0.Name = "SumYper0"
        Me.SumYper0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumYper0.Size = New System.Drawing.Size(50, 15)
        Me.SumYper0.TabIndex = 106
        Me.SumYper0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SumYper1
        '
        Me.SumYper1.AcceptsReturn = True
        Me.SumYper1.BackColor = System.Drawing.SystemColors.Window
        Me.SumYper1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SumYper1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SumYper1.Enabled = False
        Me.SumYper1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SumYper.SetIndex(Me.SumYper1, CType(1, Short))
        Me.SumYper1.Location = New System.Drawing.Point(471, 409)
        Me.SumYper1.MaxLength = 5
        Me.SumYper1.Name = "SumYper1"
        Me.SumYper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SumYper1.Size = New System.Drawing.Size(50, 15)
        Me.SumYper1.TabIndex = 105
        Me.SumYper1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cal14
        '
        Me.Cal14.BackColor = System.Drawing.SystemColors.Control
        Me.Cal14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal14.Image = CType(resources.GetObject("Cal14.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal14, CType(14, Short))
        Me.Cal14.Location = New System.Drawing.Point(735, 385)
        Me.Cal14.Name = "Cal14"
        Me.Cal14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal14.Size = New System.Drawing.Size(20, 20)
        Me.Cal14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal14.TabIndex = 124
        Me.Cal14.TabStop = False
        '
        'Repo14
        '
        Me.Repo14.AcceptsReturn = True
        Me.Repo14.BackColor = System.Drawing.SystemColors.Window
        Me.Repo14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo14, CType(14, Short))
        Me.Repo14.Location = New System.Drawing.Point(633, 385)
        Me.Repo14.MaxLength = 10
        Me.Repo14.Name = "Repo14"
        Me.Repo14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo14.Size = New System.Drawing.Size(99, 15)
        Me.Repo14.TabIndex = 104
        '
        'Oapo14
        '
        Me.Oapo14.AcceptsReturn = True
        Me.Oapo14.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo14, CType(14, Short))
        Me.Oapo14.Location = New System.Drawing.Point(417, 385)
        Me.Oapo14.MaxLength = 5
        Me.Oapo14.Name = "Oapo14"
        Me.Oapo14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo14.Size = New System.Drawing.Size(50, 15)
        Me.Oapo14.TabIndex = 100
        '
        'Oeos14
        '
        Me.Oeos14.AcceptsReturn = True
        Me.Oeos14.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos14, CType(14, Short))
        Me.Oeos14.Location = New System.Drawing.Point(471, 385)
        Me.Oeos14.MaxLength = 5
        Me.Oeos14.Name = "Oeos14"
        Me.Oeos14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos14.Size = New System.Drawing.Size(50, 15)
        Me.Oeos14.TabIndex = 101
        '
        'Cal13
        '
        Me.Cal13.BackColor = System.Drawing.SystemColors.Control
        Me.Cal13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal13.Image = CType(resources.GetObject("Cal13.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal13, CType(13, Short))
        Me.Cal13.Location = New System.Drawing.Point(735, 361)
        Me.Cal13.Name = "Cal13"
        Me.Cal13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal13.Size = New System.Drawing.Size(20, 20)
        Me.Cal13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal13.TabIndex = 123
        Me.Cal13.TabStop = False
        '
        'Repo13
        '
        Me.Repo13.AcceptsReturn = True
        Me.Repo13.BackColor = System.Drawing.SystemColors.Window
        Me.Repo13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo13, CType(13, Short))
        Me.Repo13.Location = New System.Drawing.Point(633, 361)
        Me.Repo13.MaxLength = 10
        Me.Repo13.Name = "Repo13"
        Me.Repo13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo13.Size = New System.Drawing.Size(99, 15)
        Me.Repo13.TabIndex = 97
        '
        'Oapo13
        '
        Me.Oapo13.AcceptsReturn = True
        Me.Oapo13.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo13, CType(13, Short))
        Me.Oapo13.Location = New System.Drawing.Point(417, 361)
        Me.Oapo13.MaxLength = 5
        Me.Oapo13.Name = "Oapo13"
        Me.Oapo13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo13.Size = New System.Drawing.Size(50, 15)
        Me.Oapo13.TabIndex = 93
        '
        'Oeos13
        '
        Me.Oeos13.AcceptsReturn = True
        Me.Oeos13.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos13, CType(13, Short))
        Me.Oeos13.Location = New System.Drawing.Point(471, 361)
        Me.Oeos13.MaxLength = 5
        Me.Oeos13.Name = "Oeos13"
        Me.Oeos13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos13.Size = New System.Drawing.Size(50, 15)
        Me.Oeos13.TabIndex = 94
        '
        'Cal12
        '
        Me.Cal12.BackColor = System.Drawing.SystemColors.Control
        Me.Cal12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal12.Image = CType(resources.GetObject("Cal12.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal12, CType(12, Short))
        Me.Cal12.Location = New System.Drawing.Point(735, 334)
        Me.Cal12.Name = "Cal12"
        Me.Cal12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal12.Size = New System.Drawing.Size(20, 20)
        Me.Cal12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal12.TabIndex = 122
        Me.Cal12.TabStop = False
        '
        'Repo12
        '
        Me.Repo12.AcceptsReturn = True
        Me.Repo12.BackColor = System.Drawing.SystemColors.Window
        Me.Repo12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo12, CType(12, Short))
        Me.Repo12.Location = New System.Drawing.Point(633, 337)
        Me.Repo12.MaxLength = 10
        Me.Repo12.Name = "Repo12"
        Me.Repo12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo12.Size = New System.Drawing.Size(99, 15)
        Me.Repo12.TabIndex = 90
        '
        'Oapo12
        '
        Me.Oapo12.AcceptsReturn = True
        Me.Oapo12.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo12, CType(12, Short))
        Me.Oapo12.Location = New System.Drawing.Point(417, 337)
        Me.Oapo12.MaxLength = 5
        Me.Oapo12.Name = "Oapo12"
        Me.Oapo12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo12.Size = New System.Drawing.Size(50, 15)
        Me.Oapo12.TabIndex = 86
        '
        'Oeos12
        '
        Me.Oeos12.AcceptsReturn = True
        Me.Oeos12.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos12, CType(12, Short))
        Me.Oeos12.Location = New System.Drawing.Point(471, 337)
        Me.Oeos12.MaxLength = 5
        Me.Oeos12.Name = "Oeos12"
        Me.Oeos12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos12.Size = New System.Drawing.Size(50, 15)
        Me.Oeos12.TabIndex = 87
        '
        'Cal11
        '
        Me.Cal11.BackColor = System.Drawing.SystemColors.Control
        Me.Cal11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal11.Image = CType(resources.GetObject("Cal11.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal11, CType(11, Short))
        Me.Cal11.Location = New System.Drawing.Point(735, 310)
        Me.Cal11.Name = "Cal11"
        Me.Cal11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal11.Size = New System.Drawing.Size(20, 20)
        Me.Cal11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal11.TabIndex = 121
        Me.Cal11.TabStop = False
        '
        'Repo11
        '
        Me.Repo11.AcceptsReturn = True
        Me.Repo11.BackColor = System.Drawing.SystemColors.Window
        Me.Repo11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo11, CType(11, Short))
        Me.Repo11.Location = New System.Drawing.Point(633, 313)
        Me.Repo11.MaxLength = 10
        Me.Repo11.Name = "Repo11"
        Me.Repo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo11.Size = New System.Drawing.Size(99, 15)
        Me.Repo11.TabIndex = 83
        '
        'Oapo11
        '
        Me.Oapo11.AcceptsReturn = True
        Me.Oapo11.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo11, CType(11, Short))
        Me.Oapo11.Location = New System.Drawing.Point(417, 313)
        Me.Oapo11.MaxLength = 5
        Me.Oapo11.Name = "Oapo11"
        Me.Oapo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo11.Size = New System.Drawing.Size(50, 15)
        Me.Oapo11.TabIndex = 79
        '
        'Oeos11
        '
        Me.Oeos11.AcceptsReturn = True
        Me.Oeos11.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos11, CType(11, Short))
        Me.Oeos11.Location = New System.Drawing.Point(471, 313)
        Me.Oeos11.MaxLength = 5
        Me.Oeos11.Name = "Oeos11"
        Me.Oeos11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos11.Size = New System.Drawing.Size(50, 15)
        Me.Oeos11.TabIndex = 80
        '
        'Cal10
        '
        Me.Cal10.BackColor = System.Drawing.SystemColors.Control
        Me.Cal10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal10.Image = CType(resources.GetObject("Cal10.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal10, CType(10, Short))
        Me.Cal10.Location = New System.Drawing.Point(735, 286)
        Me.Cal10.Name = "Cal10"
        Me.Cal10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal10.Size = New System.Drawing.Size(20, 20)
        Me.Cal10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal10.TabIndex = 120
        Me.Cal10.TabStop = False
        '
        'Repo10
        '
        Me.Repo10.AcceptsReturn = True
        Me.Repo10.BackColor = System.Drawing.SystemColors.Window
        Me.Repo10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo10, CType(10, Short))
        Me.Repo10.Location = New System.Drawing.Point(633, 289)
        Me.Repo10.MaxLength = 10
        Me.Repo10.Name = "Repo10"
        Me.Repo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo10.Size = New System.Drawing.Size(99, 15)
        Me.Repo10.TabIndex = 76
        '
        'Oapo10
        '
        Me.Oapo10.AcceptsReturn = True
        Me.Oapo10.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo10, CType(10, Short))
        Me.Oapo10.Location = New System.Drawing.Point(417, 289)
        Me.Oapo10.MaxLength = 5
        Me.Oapo10.Name = "Oapo10"
        Me.Oapo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo10.Size = New System.Drawing.Size(50, 15)
        Me.Oapo10.TabIndex = 72
        '
        'Oeos10
        '
        Me.Oeos10.AcceptsReturn = True
        Me.Oeos10.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos10, CType(10, Short))
        Me.Oeos10.Location = New System.Drawing.Point(471, 289)
        Me.Oeos10.MaxLength = 5
        Me.Oeos10.Name = "Oeos10"
        Me.Oeos10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos10.Size = New System.Drawing.Size(50, 15)
        Me.Oeos10.TabIndex = 73
        '
        'Cal9
        '
        Me.Cal9.BackColor = System.Drawing.SystemColors.Control
        Me.Cal9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal9.Image = CType(resources.GetObject("Cal9.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal9, CType(9, Short))
        Me.Cal9.Location = New System.Drawing.Point(735, 265)
        Me.Cal9.Name = "Cal9"
        Me.Cal9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal9.Size = New System.Drawing.Size(20, 20)
        Me.Cal9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal9.TabIndex = 119
        Me.Cal9.TabStop = False
        '
        'Repo9
        '
        Me.Repo9.AcceptsReturn = True
        Me.Repo9.BackColor = System.Drawing.SystemColors.Window
        Me.Repo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo9, CType(9, Short))
        Me.Repo9.Location = New System.Drawing.Point(633, 265)
        Me.Repo9.MaxLength = 10
        Me.Repo9.Name = "Repo9"
        Me.Repo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo9.Size = New System.Drawing.Size(99, 15)
        Me.Repo9.TabIndex = 69
        '
        'Oapo9
        '
        Me.Oapo9.AcceptsReturn = True
        Me.Oapo9.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo9, CType(9, Short))
        Me.Oapo9.Location = New System.Drawing.Point(417, 265)
        Me.Oapo9.MaxLength = 5
        Me.Oapo9.Name = "Oapo9"
        Me.Oapo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo9.Size = New System.Drawing.Size(50, 15)
        Me.Oapo9.TabIndex = 65
        '
        'Oeos9
        '
        Me.Oeos9.AcceptsReturn = True
        Me.Oeos9.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos9, CType(9, Short))
        Me.Oeos9.Location = New System.Drawing.Point(471, 265)
        Me.Oeos9.MaxLength = 5
        Me.Oeos9.Name = "Oeos9"
        Me.Oeos9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos9.Size = New System.Drawing.Size(50, 15)
        Me.Oeos9.TabIndex = 66
        '
        'Cal8
        '
        Me.Cal8.BackColor = System.Drawing.SystemColors.Control
        Me.Cal8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal8.Image = CType(resources.GetObject("Cal8.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal8, CType(8, Short))
        Me.Cal8.Location = New System.Drawing.Point(735, 240)
        Me.Cal8.Name = "Cal8"
        Me.Cal8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal8.Size = New System.Drawing.Size(20, 20)
        Me.Cal8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal8.TabIndex = 118
        Me.Cal8.TabStop = False
        '
        'Repo8
        '
        Me.Repo8.AcceptsReturn = True
        Me.Repo8.BackColor = System.Drawing.SystemColors.Window
        Me.Repo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo8, CType(8, Short))
        Me.Repo8.Location = New System.Drawing.Point(633, 241)
        Me.Repo8.MaxLength = 10
        Me.Repo8.Name = "Repo8"
        Me.Repo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo8.Size = New System.Drawing.Size(99, 15)
        Me.Repo8.TabIndex = 62
        '
        'Oapo8
        '
        Me.Oapo8.AcceptsReturn = True
        Me.Oapo8.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo8, CType(8, Short))
        Me.Oapo8.Location = New System.Drawing.Point(417, 241)
        Me.Oapo8.MaxLength = 5
        Me.Oapo8.Name = "Oapo8"
        Me.Oapo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo8.Size = New System.Drawing.Size(50, 15)
        Me.Oapo8.TabIndex = 58
        '
        'Oeos8
        '
        Me.Oeos8.AcceptsReturn = True
        Me.Oeos8.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos8, CType(8, Short))
        Me.Oeos8.Location = New System.Drawing.Point(471, 241)
        Me.Oeos8.MaxLength = 5
        Me.Oeos8.Name = "Oeos8"
        Me.Oeos8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos8.Size = New System.Drawing.Size(50, 15)
        Me.Oeos8.TabIndex = 59
        '
        'Cal7
        '
        Me.Cal7.BackColor = System.Drawing.SystemColors.Control
        Me.Cal7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal7.Image = CType(resources.GetObject("Cal7.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal7, CType(7, Short))
        Me.Cal7.Location = New System.Drawing.Point(735, 218)
        Me.Cal7.Name = "Cal7"
        Me.Cal7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal7.Size = New System.Drawing.Size(20, 20)
        Me.Cal7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal7.TabIndex = 117
        Me.Cal7.TabStop = False
        '
        'Repo7
        '
        Me.Repo7.AcceptsReturn = True
        Me.Repo7.BackColor = System.Drawing.SystemColors.Window
        Me.Repo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo7, CType(7, Short))
        Me.Repo7.Location = New System.Drawing.Point(633, 217)
        Me.Repo7.MaxLength = 10
        Me.Repo7.Name = "Repo7"
        Me.Repo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo7.Size = New System.Drawing.Size(99, 15)
        Me.Repo7.TabIndex = 55
        '
        'Oapo7
        '
        Me.Oapo7.AcceptsReturn = True
        Me.Oapo7.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo7, CType(7, Short))
        Me.Oapo7.Location = New System.Drawing.Point(417, 217)
        Me.Oapo7.MaxLength = 5
        Me.Oapo7.Name = "Oapo7"
        Me.Oapo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo7.Size = New System.Drawing.Size(50, 15)
        Me.Oapo7.TabIndex = 51
        '
        'Oeos7
        '
        Me.Oeos7.AcceptsReturn = True
        Me.Oeos7.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos7, CType(7, Short))
        Me.Oeos7.Location = New System.Drawing.Point(471, 217)
        Me.Oeos7.MaxLength = 5
        Me.Oeos7.Name = "Oeos7"
        Me.Oeos7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos7.Size = New System.Drawing.Size(50, 15)
        Me.Oeos7.TabIndex = 52
        '
        'Cal6
        '
        Me.Cal6.BackColor = System.Drawing.SystemColors.Control
        Me.Cal6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal6.Image = CType(resources.GetObject("Cal6.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal6, CType(6, Short))
        Me.Cal6.Location = New System.Drawing.Point(735, 190)
        Me.Cal6.Name = "Cal6"
        Me.Cal6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal6.Size = New System.Drawing.Size(20, 20)
        Me.Cal6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal6.TabIndex = 116
        Me.Cal6.TabStop = False
        '
        'Repo6
        '
        Me.Repo6.AcceptsReturn = True
        Me.Repo6.BackColor = System.Drawing.SystemColors.Window
        Me.Repo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo6, CType(6, Short))
        Me.Repo6.Location = New System.Drawing.Point(633, 193)
        Me.Repo6.MaxLength = 10
        Me.Repo6.Name = "Repo6"
        Me.Repo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo6.Size = New System.Drawing.Size(99, 15)
        Me.Repo6.TabIndex = 48
        '
        'Oapo6
        '
        Me.Oapo6.AcceptsReturn = True
        Me.Oapo6.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo6, CType(6, Short))
        Me.Oapo6.Location = New System.Drawing.Point(417, 193)
        Me.Oapo6.MaxLength = 5
        Me.Oapo6.Name = "Oapo6"
        Me.Oapo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo6.Size = New System.Drawing.Size(50, 15)
        Me.Oapo6.TabIndex = 44
        '
        'Oeos6
        '
        Me.Oeos6.AcceptsReturn = True
        Me.Oeos6.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos6, CType(6, Short))
        Me.Oeos6.Location = New System.Drawing.Point(471, 193)
        Me.Oeos6.MaxLength = 5
        Me.Oeos6.Name = "Oeos6"
        Me.Oeos6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos6.Size = New System.Drawing.Size(50, 15)
        Me.Oeos6.TabIndex = 45
        '
        'Cal5
        '
        Me.Cal5.BackColor = System.Drawing.SystemColors.Control
        Me.Cal5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal5.Image = CType(resources.GetObject("Cal5.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal5, CType(5, Short))
        Me.Cal5.Location = New System.Drawing.Point(735, 166)
        Me.Cal5.Name = "Cal5"
        Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal5.Size = New System.Drawing.Size(20, 20)
        Me.Cal5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal5.TabIndex = 115
        Me.Cal5.TabStop = False
        '
        'Repo5
        '
        Me.Repo5.AcceptsReturn = True
        Me.Repo5.BackColor = System.Drawing.SystemColors.Window
        Me.Repo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo5, CType(5, Short))
        Me.Repo5.Location = New System.Drawing.Point(633, 169)
        Me.Repo5.MaxLength = 10
        Me.Repo5.Name = "Repo5"
        Me.Repo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo5.Size = New System.Drawing.Size(99, 15)
        Me.Repo5.TabIndex = 41
        '
        'Oapo5
        '
        Me.Oapo5.AcceptsReturn = True
        Me.Oapo5.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo5, CType(5, Short))
        Me.Oapo5.Location = New System.Drawing.Point(417, 169)
        Me.Oapo5.MaxLength = 5
        Me.Oapo5.Name = "Oapo5"
        Me.Oapo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo5.Size = New System.Drawing.Size(50, 15)
        Me.Oapo5.TabIndex = 37
        '
        'Oeos5
        '
        Me.Oeos5.AcceptsReturn = True
        Me.Oeos5.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos5, CType(5, Short))
        Me.Oeos5.Location = New System.Drawing.Point(471, 169)
        Me.Oeos5.MaxLength = 5
        Me.Oeos5.Name = "Oeos5"
        Me.Oeos5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos5.Size = New System.Drawing.Size(50, 15)
        Me.Oeos5.TabIndex = 38
        '
        'Cal4
        '
        Me.Cal4.BackColor = System.Drawing.SystemColors.Control
        Me.Cal4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal4.Image = CType(resources.GetObject("Cal4.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
        Me.Cal4.Location = New System.Drawing.Point(735, 146)
        Me.Cal4.Name = "Cal4"
        Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal4.Size = New System.Drawing.Size(20, 20)
        Me.Cal4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal4.TabIndex = 114
        Me.Cal4.TabStop = False
        '
        'Repo4
        '
        Me.Repo4.AcceptsReturn = True
        Me.Repo4.BackColor = System.Drawing.SystemColors.Window
        Me.Repo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo4, CType(4, Short))
        Me.Repo4.Location = New System.Drawing.Point(633, 145)
        Me.Repo4.MaxLength = 10
        Me.Repo4.Name = "Repo4"
        Me.Repo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo4.Size = New System.Drawing.Size(99, 15)
        Me.Repo4.TabIndex = 34
        '
        'Oapo4
        '
        Me.Oapo4.AcceptsReturn = True
        Me.Oapo4.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo4, CType(4, Short))
        Me.Oapo4.Location = New System.Drawing.Point(417, 145)
        Me.Oapo4.MaxLength = 5
        Me.Oapo4.Name = "Oapo4"
        Me.Oapo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo4.Size = New System.Drawing.Size(50, 15)
        Me.Oapo4.TabIndex = 30
        '
        'Oeos4
        '
        Me.Oeos4.AcceptsReturn = True
        Me.Oeos4.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos4, CType(4, Short))
        Me.Oeos4.Location = New System.Drawing.Point(471, 145)
        Me.Oeos4.MaxLength = 5
        Me.Oeos4.Name = "Oeos4"
        Me.Oeos4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos4.Size = New System.Drawing.Size(50, 15)
        Me.Oeos4.TabIndex = 31
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(735, 121)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(20, 20)
        Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal3.TabIndex = 113
        Me.Cal3.TabStop = False
        '
        'Repo3
        '
        Me.Repo3.AcceptsReturn = True
        Me.Repo3.BackColor = System.Drawing.SystemColors.Window
        Me.Repo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo3, CType(3, Short))
        Me.Repo3.Location = New System.Drawing.Point(633, 121)
        Me.Repo3.MaxLength = 10
        Me.Repo3.Name = "Repo3"
        Me.Repo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo3.Size = New System.Drawing.Size(99, 15)
        Me.Repo3.TabIndex = 27
        '
        'Oapo3
        '
        Me.Oapo3.AcceptsReturn = True
        Me.Oapo3.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo3, CType(3, Short))
        Me.Oapo3.Location = New System.Drawing.Point(417, 121)
        Me.Oapo3.MaxLength = 5
        Me.Oapo3.Name = "Oapo3"
        Me.Oapo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo3.Size = New System.Drawing.Size(50, 15)
        Me.Oapo3.TabIndex = 23
        '
        'Oeos3
        '
        Me.Oeos3.AcceptsReturn = True
        Me.Oeos3.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos3, CType(3, Short))
        Me.Oeos3.Location = New System.Drawing.Point(471, 121)
        Me.Oeos3.MaxLength = 5
        Me.Oeos3.Name = "Oeos3"
        Me.Oeos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos3.Size = New System.Drawing.Size(50, 15)
        Me.Oeos3.TabIndex = 24
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(735, 97)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 112
        Me.Cal2.TabStop = False
        '
        'Repo2
        '
        Me.Repo2.AcceptsReturn = True
        Me.Repo2.BackColor = System.Drawing.SystemColors.Window
        Me.Repo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo2, CType(2, Short))
        Me.Repo2.Location = New System.Drawing.Point(633, 97)
        Me.Repo2.MaxLength = 10
        Me.Repo2.Name = "Repo2"
        Me.Repo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo2.Size = New System.Drawing.Size(99, 15)
        Me.Repo2.TabIndex = 20
        '
        'Oapo2
        '
        Me.Oapo2.AcceptsReturn = True
        Me.Oapo2.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo2, CType(2, Short))
        Me.Oapo2.Location = New System.Drawing.Point(417, 97)
        Me.Oapo2.MaxLength = 5
        Me.Oapo2.Name = "Oapo2"
        Me.Oapo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo2.Size = New System.Drawing.Size(50, 15)
        Me.Oapo2.TabIndex = 16
        '
        'Oeos2
        '
        Me.Oeos2.AcceptsReturn = True
        Me.Oeos2.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos2, CType(2, Short))
        Me.Oeos2.Location = New System.Drawing.Point(471, 97)
        Me.Oeos2.MaxLength = 5
        Me.Oeos2.Name = "Oeos2"
        Me.Oeos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos2.Size = New System.Drawing.Size(50, 15)
        Me.Oeos2.TabIndex = 17
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(735, 70)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 111
        Me.Cal1.TabStop = False
        '
        'Repo1
        '
        Me.Repo1.AcceptsReturn = True
        Me.Repo1.BackColor = System.Drawing.SystemColors.Window
        Me.Repo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo1, CType(1, Short))
        Me.Repo1.Location = New System.Drawing.Point(633, 73)
        Me.Repo1.MaxLength = 10
        Me.Repo1.Name = "Repo1"
        Me.Repo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo1.Size = New System.Drawing.Size(99, 15)
        Me.Repo1.TabIndex = 13
        '
        'Oapo1
        '
        Me.Oapo1.AcceptsReturn = True
        Me.Oapo1.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo1, CType(1, Short))
        Me.Oapo1.Location = New System.Drawing.Point(417, 73)
        Me.Oapo1.MaxLength = 5
        Me.Oapo1.Name = "Oapo1"
        Me.Oapo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo1.Size = New System.Drawing.Size(50, 15)
        Me.Oapo1.TabIndex = 9
        '
        'Oeos1
        '
        Me.Oeos1.AcceptsReturn = True
        Me.Oeos1.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos1, CType(1, Short))
        Me.Oeos1.Location = New System.Drawing.Point(471, 73)
        Me.Oeos1.MaxLength = 5
        Me.Oeos1.Name = "Oeos1"
        Me.Oeos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos1.Size = New System.Drawing.Size(50, 15)
        Me.Oeos1.TabIndex = 10
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(735, 49)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 110
        Me.Cal0.TabStop = False
        '
        'Repo0
        '
        Me.Repo0.AcceptsReturn = True
        Me.Repo0.BackColor = System.Drawing.SystemColors.Window
        Me.Repo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Repo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Repo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Repo.SetIndex(Me.Repo0, CType(0, Short))
        Me.Repo0.Location = New System.Drawing.Point(633, 49)
        Me.Repo0.MaxLength = 10
        Me.Repo0.Name = "Repo0"
        Me.Repo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Repo0.Size = New System.Drawing.Size(99, 15)
        Me.Repo0.TabIndex = 6
        '
        'Oapo0
        '
        Me.Oapo0.AcceptsReturn = True
        Me.Oapo0.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo.SetIndex(Me.Oapo0, CType(0, Short))
        Me.Oapo0.Location = New System.Drawing.Point(417, 49)
        Me.Oapo0.MaxLength = 5
        Me.Oapo0.Name = "Oapo0"
        Me.Oapo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo0.Size = New System.Drawing.Size(50, 15)
        Me.Oapo0.TabIndex = 2
        '
        'Oeos0
        '
        Me.Oeos0.AcceptsReturn = True
        Me.Oeos0.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos.SetIndex(Me.Oeos0, CType(0, Short))
        Me.Oeos0.Location = New System.Drawing.Point(471, 49)
        Me.Oeos0.MaxLength = 5
        Me.Oeos0.Name = "Oeos0"
        Me.Oeos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos0.Size = New System.Drawing.Size(50, 15)
        Me.Oeos0.TabIndex = 3
        '
        'Day14
        '
        Me.Day14.AcceptsReturn = True
        Me.Day14.BackColor = System.Drawing.SystemColors.Window
        Me.Day14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day14, CType(14, Short))
        Me.Day14.Location = New System.Drawing.Point(15, 385)
        Me.Day14.MaxLength = 2
        Me.Day14.Name = "Day14"
        Me.Day14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day14.Size = New System.Drawing.Size(20, 15)
        Me.Day14.TabIndex = 98
        Me.Day14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types14
        '
        Me.Types14.BackColor = System.Drawing.SystemColors.Window
        Me.Types14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types14, CType(14, Short))
        Me.Types14.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικού ωραρίου"})
        Me.Types14.Location = New System.Drawing.Point(51, 382)
        Me.Types14.Name = "Types14"
        Me.Types14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types14.Size = New System.Drawing.Size(363, 24)
        Me.Types14.TabIndex = 99
        '
        'Day13
        '
        Me.Day13.AcceptsReturn = True
        Me.Day13.BackColor = System.Drawing.SystemColors.Window
        Me.Day13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day13, CType(13, Short))
        Me.Day13.Location = New System.Drawing.Point(15, 361)
        Me.Day13.MaxLength = 2
        Me.Day13.Name = "Day13"
        Me.Day13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day13.Size = New System.Drawing.Size(20, 15)
        Me.Day13.TabIndex = 91
        Me.Day13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types13
        '
        Me.Types13.BackColor = System.Drawing.SystemColors.Window
        Me.Types13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types13, CType(13, Short))
        Me.Types13.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types13.Location = New System.Drawing.Point(51, 358)
        Me.Types13.Name = "Types13"
        Me.Types13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types13.Size = New System.Drawing.Size(363, 24)
        Me.Types13.TabIndex = 92
        '
        'Day12
        '
        Me.Day12.AcceptsReturn = True
        Me.Day12.BackColor = System.Drawing.SystemColors.Window
        Me.Day12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day12, CType(12, Short))
        Me.Day12.Location = New System.Drawing.Point(15, 337)
        Me.Day12.MaxLength = 2
        Me.Day12.Name = "Day12"
        Me.Day12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day12.Size = New System.Drawing.Size(20, 15)
        Me.Day12.TabIndex = 84
        Me.Day12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types12
        '
        Me.Types12.BackColor = System.Drawing.SystemColors.Window
        Me.Types12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types12, CType(12, Short))
        Me.Types12.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types12.Location = New System.Drawing.Point(51, 334)
        Me.Types12.Name = "Types12"
        Me.Types12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types12.Size = New System.Drawing.Size(363, 24)
        Me.Types12.TabIndex = 85
        '
        'Day11
        '
        Me.Day11.AcceptsReturn = True
        Me.Day11.BackColor = System.Drawing.SystemColors.Window
        Me.Day11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day11, CType(11, Short))
        Me.Day11.Location = New System.Drawing.Point(15, 313)
        Me.Day11.MaxLength = 2
        Me.Day11.Name = "Day11"
        Me.Day11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day11.Size = New System.Drawing.Size(20, 15)
        Me.Day11.TabIndex = 77
        Me.Day11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types11
        '
        Me.Types11.BackColor = System.Drawing.SystemColors.Window
        Me.Types11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types11, CType(11, Short))
        Me.Types11.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types11.Location = New System.Drawing.Point(51, 310)
        Me.Types11.Name = "Types11"
        Me.Types11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types11.Size = New System.Drawing.Size(363, 24)
        Me.Types11.TabIndex = 78
        '
        'Day10
        '
        Me.Day10.AcceptsReturn = True
        Me.Day10.BackColor = System.Drawing.SystemColors.Window
        Me.Day10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day10, CType(10, Short))
        Me.Day10.Location = New System.Drawing.Point(15, 289)
        Me.Day10.MaxLength = 2
        Me.Day10.Name = "Day10"
        Me.Day10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day10.Size = New System.Drawing.Size(20, 15)
        Me.Day10.TabIndex = 70
        Me.Day10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types10
        '
        Me.Types10.BackColor = System.Drawing.SystemColors.Window
        Me.Types10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types10, CType(10, Short))
        Me.Types10.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types10.Location = New System.Drawing.Point(51, 286)
        Me.Types10.Name = "Types10"
        Me.Types10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types10.Size = New System.Drawing.Size(363, 24)
        Me.Types10.TabIndex = 71
        '
        'Day9
        '
        Me.Day9.AcceptsReturn = True
        Me.Day9.BackColor = System.Drawing.SystemColors.Window
        Me.Day9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day9, CType(9, Short))
        Me.Day9.Location = New System.Drawing.Point(15, 265)
        Me.Day9.MaxLength = 2
        Me.Day9.Name = "Day9"
        Me.Day9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day9.Size = New System.Drawing.Size(20, 15)
        Me.Day9.TabIndex = 63
        Me.Day9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types9
        '
        Me.Types9.BackColor = System.Drawing.SystemColors.Window
        Me.Types9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types9, CType(9, Short))
        Me.Types9.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types9.Location = New System.Drawing.Point(51, 262)
        Me.Types9.Name = "Types9"
        Me.Types9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types9.Size = New System.Drawing.Size(363, 24)
        Me.Types9.TabIndex = 64
        '
        'Day8
        '
        Me.Day8.AcceptsReturn = True
        Me.Day8.BackColor = System.Drawing.SystemColors.Window
        Me.Day8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day8, CType(8, Short))
        Me.Day8.Location = New System.Drawing.Point(15, 241)
        Me.Day8.MaxLength = 2
        Me.Day8.Name = "Day8"
        Me.Day8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day8.Size = New System.Drawing.Size(20, 15)
        Me.Day8.TabIndex = 56
        Me.Day8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types8
        '
        Me.Types8.BackColor = System.Drawing.SystemColors.Window
        Me.Types8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types8, CType(8, Short))
        Me.Types8.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types8.Location = New System.Drawing.Point(51, 238)
        Me.Types8.Name = "Types8"
        Me.Types8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types8.Size = New System.Drawing.Size(363, 24)
        Me.Types8.TabIndex = 57
        '
        'Day7
        '
        Me.Day7.AcceptsReturn = True
        Me.Day7.BackColor = System.Drawing.SystemColors.Window
        Me.Day7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day7, CType(7, Short))
        Me.Day7.Location = New System.Drawing.Point(15, 217)
        Me.Day7.MaxLength = 2
        Me.Day7.Name = "Day7"
        Me.Day7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day7.Size = New System.Drawing.Size(20, 15)
        Me.Day7.TabIndex = 49
        Me.Day7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types7
        '
        Me.Types7.BackColor = System.Drawing.SystemColors.Window
        Me.Types7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types7, CType(7, Short))
        Me.Types7.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types7.Location = New System.Drawing.Point(51, 214)
        Me.Types7.Name = "Types7"
        Me.Types7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types7.Size = New System.Drawing.Size(363, 24)
        Me.Types7.TabIndex = 50
        '
        'Day6
        '
        Me.Day6.AcceptsReturn = True
        Me.Day6.BackColor = System.Drawing.SystemColors.Window
        Me.Day6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day6, CType(6, Short))
        Me.Day6.Location = New System.Drawing.Point(15, 193)
        Me.Day6.MaxLength = 2
        Me.Day6.Name = "Day6"
        Me.Day6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day6.Size = New System.Drawing.Size(20, 15)
        Me.Day6.TabIndex = 42
        Me.Day6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types6
        '
        Me.Types6.BackColor = System.Drawing.SystemColors.Window
        Me.Types6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types6, CType(6, Short))
        Me.Types6.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types6.Location = New System.Drawing.Point(51, 190)
        Me.Types6.Name = "Types6"
        Me.Types6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types6.Size = New System.Drawing.Size(363, 24)
        Me.Types6.TabIndex = 43
        '
        'Day5
        '
        Me.Day5.AcceptsReturn = True
        Me.Day5.BackColor = System.Drawing.SystemColors.Window
        Me.Day5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day5, CType(5, Short))
        Me.Day5.Location = New System.Drawing.Point(15, 169)
        Me.Day5.MaxLength = 2
        Me.Day5.Name = "Day5"
        Me.Day5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day5.Size = New System.Drawing.Size(20, 15)
        Me.Day5.TabIndex = 35
        Me.Day5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types5
        '
        Me.Types5.BackColor = System.Drawing.SystemColors.Window
        Me.Types5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types5, CType(5, Short))
        Me.Types5.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types5.Location = New System.Drawing.Point(51, 166)
        Me.Types5.Name = "Types5"
        Me.Types5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types5.Size = New System.Drawing.Size(363, 24)
        Me.Types5.TabIndex = 36
        '
        'Day4
        '
        Me.Day4.AcceptsReturn = True
        Me.Day4.BackColor = System.Drawing.SystemColors.Window
        Me.Day4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day4, CType(4, Short))
        Me.Day4.Location = New System.Drawing.Point(15, 145)
        Me.Day4.MaxLength = 2
        Me.Day4.Name = "Day4"
        Me.Day4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day4.Size = New System.Drawing.Size(20, 15)
        Me.Day4.TabIndex = 28
        Me.Day4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types4
        '
        Me.Types4.BackColor = System.Drawing.SystemColors.Window
        Me.Types4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types4, CType(4, Short))
        Me.Types4.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types4.Location = New System.Drawing.Point(51, 142)
        Me.Types4.Name = "Types4"
        Me.Types4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types4.Size = New System.Drawing.Size(363, 24)
        Me.Types4.TabIndex = 29
        '
        'Day3
        '
        Me.Day3.AcceptsReturn = True
        Me.Day3.BackColor = System.Drawing.SystemColors.Window
        Me.Day3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day3, CType(3, Short))
        Me.Day3.Location = New System.Drawing.Point(15, 121)
        Me.Day3.MaxLength = 2
        Me.Day3.Name = "Day3"
        Me.Day3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day3.Size = New System.Drawing.Size(20, 15)
        Me.Day3.TabIndex = 21
        Me.Day3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types3
        '
        Me.Types3.BackColor = System.Drawing.SystemColors.Window
        Me.Types3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types3, CType(3, Short))
        Me.Types3.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types3.Location = New System.Drawing.Point(51, 118)
        Me.Types3.Name = "Types3"
        Me.Types3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types3.Size = New System.Drawing.Size(363, 24)
        Me.Types3.TabIndex = 22
        '
        'Day2
        '
        Me.Day2.AcceptsReturn = True
        Me.Day2.BackColor = System.Drawing.SystemColors.Window
        Me.Day2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day2, CType(2, Short))
        Me.Day2.Location = New System.Drawing.Point(15, 97)
        Me.Day2.MaxLength = 2
        Me.Day2.Name = "Day2"
        Me.Day2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day2.Size = New System.Drawing.Size(20, 15)
        Me.Day2.TabIndex = 14
        Me.Day2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types2
        '
        Me.Types2.BackColor = System.Drawing.SystemColors.Window
        Me.Types2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types2, CType(2, Short))
        Me.Types2.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types2.Location = New System.Drawing.Point(51, 94)
        Me.Types2.Name = "Types2"
        Me.Types2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types2.Size = New System.Drawing.Size(363, 24)
        Me.Types2.TabIndex = 15
        '
        'Day1
        '
        Me.Day1.AcceptsReturn = True
        Me.Day1.BackColor = System.Drawing.SystemColors.Window
        Me.Day1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day1, CType(1, Short))
        Me.Day1.Location = New System.Drawing.Point(15, 73)
        Me.Day1.MaxLength = 2
        Me.Day1.Name = "Day1"
        Me.Day1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day1.Size = New System.Drawing.Size(20, 15)
        Me.Day1.TabIndex = 7
        Me.Day1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Types1
        '
        Me.Types1.BackColor = System.Drawing.SystemColors.Window
        Me.Types1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types1, CType(1, Short))
        Me.Types1.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types1.Location = New System.Drawing.Point(51, 70)
        Me.Types1.Name = "Types1"
        Me.Types1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types1.Size = New System.Drawing.Size(363, 24)
        Me.Types1.TabIndex = 8
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(171, 409)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 109
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Types0
        '
        Me.Types0.BackColor = System.Drawing.SystemColors.Window
        Me.Types0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Types0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Types0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Types.SetIndex(Me.Types0, CType(0, Short))
        Me.Types0.Items.AddRange(New Object() {"", "Προληψη ατυχημάτων-Αποκατάσταση ζημιών", "Επείγουσες περιοδικές εργασίες", "Εξαιρετική σώρευση εργασίας", "Προπ/στικές ή συμπληρωματικές εργασίες", "Αναπλ/ση ωρών λόγω αιφν.αιτιών ή ανωτ.βίας", "Αναπλ/ση ωρών λόγω επισήμων αργιών", "Αναπλ/ση λόγω καιρικών συθηκών", "Λοιπες εργσίες εκτός κανονικόυ ωραρίου"})
        Me.Types0.Location = New System.Drawing.Point(51, 46)
        Me.Types0.Name = "Types0"
        Me.Types0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Types0.Size = New System.Drawing.Size(363, 24)
        Me.Types0.TabIndex = 1
        '
        'Day0
        '
        Me.Day0.AcceptsReturn = True
        Me.Day0.BackColor = System.Drawing.SystemColors.Window
        Me.Day0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Day0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Day0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DayRenamed.SetIndex(Me.Day0, CType(0, Short))
        Me.Day0.Location = New System.Drawing.Point(15, 49)
        Me.Day0.MaxLength = 2
        Me.Day0.Name = "Day0"
        Me.Day0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Day0.Size = New System.Drawing.Size(20, 15)
        Me.Day0.TabIndex = 0
        Me.Day0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(539, 409)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(89, 18)
        Me.Lbl3.TabIndex = 130
        Me.Lbl3.Text = "Υπερωριών:"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(318, 409)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(148, 18)
        Me.Lbl2.TabIndex = 129
        Me.Lbl2.Text = "Σύνολο Υπερ/σίας:"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 4)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(729, 18)
        Me.Lbl1.TabIndex = 109
        Me.Lbl1.Text = "                                                    Υπερεργασία     Υπερωρίες"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 25)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(729, 18)
        Me.Lbl0.TabIndex = 108
        Me.Lbl0.Text = "Ημέρα                Τύπος Υπερωρίας                 Από    Εως    Από    Ε" & _
            "ως      Ρεπό"
        '
        'KinsYper
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(763, 439)
        Me.Controls.Add(Me.Apo0)
        Me.Controls.Add(Me.Eos0)
        Me.Controls.Add(Me.Eos1)
        Me.Controls.Add(Me.Apo1)
        Me.Controls.Add(Me.Eos2)
        Me.Controls.Add(Me.Apo2)
        Me.Controls.Add(Me.Eos3)
        Me.Controls.Add(Me.Apo3)
        Me.Controls.Add(Me.Eos4)
        Me.Controls.Add(Me.Apo4)
        Me.Controls.Add(Me.Eos5)
        Me.Controls.Add(Me.Apo5)
        Me.Controls.Add(Me.Eos6)
        Me.Controls.Add(Me.Apo6)
        Me.Controls.Add(Me.Eos7)
        Me.Controls.Add(Me.Apo7)
        Me.Controls.Add(Me.Eos8)
        Me.Controls.Add(Me.Apo8)
        Me.Controls.Add(Me.Eos9)
        Me.Controls.Add(Me.Apo9)
        Me.Controls.Add(Me.Eos10)
        Me.Controls.Add(Me.Apo10)
        Me.Controls.Add(Me.Eos11)
        Me.Controls.Add(Me.Apo11)
        Me.Controls.Add(Me.Eos12)
        Me.Controls.Add(Me.Apo12)
        Me.Controls.Add(Me.Eos13)
        Me.Controls.Add(Me.Apo13)
        Me.Controls.Add(Me.Eos14)
        Me.Controls.Add(Me.Apo14)
        Me.Controls.Add(Me.PastePict)
        Me.Controls.Add(Me.CopyPict)
        Me.Controls.Add(Me.SumYper0)
        Me.Controls.Add(Me.SumYper1)
        Me.Controls.Add(Me.Cal14)
        Me.Controls.Add(Me.Repo14)
        Me.Controls.Add(Me.Oapo14)
        Me.Controls.Add(Me.Oeos14)
        Me.Controls.Add(Me.Cal13)
        Me.Controls.Add(Me.Repo13)
        Me.Controls.Add(Me.Oapo13)
        Me.Controls.Add(Me.Oeos13)
        Me.Controls.Add(Me.Cal12)
        Me.Controls.Add(Me.Repo12)
        Me.Controls.Add(Me.Oapo12)
        Me.Controls.Add(Me.Oeos12)
        Me.Controls.Add(Me.Cal11)
        Me.Controls.Add(Me.Repo11)
        Me.Controls.Add(Me.Oapo11)
        Me.Controls.Add(Me.Oeos11)
        Me.Controls.Add(Me.Cal10)
        Me.Controls.Add(Me.Repo10)
        Me.Controls.Add(Me.Oapo10)
        Me.Controls.Add(Me.Oeos10)
        Me.Controls.Add(Me.Cal9)
        Me.Controls.Add(Me.Repo9)
        Me.Controls.Add(Me.Oapo9)
        Me.Controls.Add(Me.Oeos9)
        Me.Controls.Add(Me.Cal8)
        Me.Controls.Add(Me.Repo8)
        Me.Controls.Add(Me.Oapo8)
        Me.Controls.Add(Me.Oeos8)
        Me.Controls.Add(Me.Cal7)
        Me.Controls.Add(Me.Repo7)
        Me.Controls.Add(Me.Oapo7)
        Me.Controls.Add(Me.Oeos7)
        Me.Controls.Add(Me.Cal6)
        Me.Controls.Add(Me.Repo6)
        Me.Controls.Add(Me.Oapo6)
        Me.Controls.Add(Me.Oeos6)
        Me.Controls.Add(Me.Cal5)
        Me.Controls.Add(Me.Repo5)
        Me.Controls.Add(Me.Oapo5)
        Me.Controls.Add(Me.Oeos5)
        Me.Controls.Add(Me.Cal4)
        Me.Controls.Add(Me.Repo4)
        Me.Controls.Add(Me.Oapo4)
        Me.Controls.Add(Me.Oeos4)
        Me.Controls.Add(Me.Cal3)
        Me.Controls.Add(Me.Repo3)
        Me.Controls.Add(Me.Oapo3)
        Me.Controls.Add(Me.Oeos3)
        Me.Controls.Add(Me.Cal2)
        Me.Controls.Add(Me.Repo2)
        Me.Controls.Add(Me.Oapo2)
        Me.Controls.Add(Me.Oeos2)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Repo1)
        Me.Controls.Add(Me.Oapo1)
        Me.Controls.Add(Me.Oeos1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Repo0)
        Me.Controls.Add(Me.Oapo0)
        Me.Controls.Add(Me.Oeos0)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.Day14)
        Me.Controls.Add(Me.Types14)
        Me.Controls.Add(Me.Day13)
        Me.Controls.Add(Me.Types13)
        Me.Controls.Add(Me.Day12)
        Me.Controls.Add(Me.Types12)
        Me.Controls.Add(Me.Day11)
        Me.Controls.Add(Me.Types11)
        Me.Controls.Add(Me.Day10)
        Me.Controls.Add(Me.Types10)
        Me.Controls.Add(Me.Day9)
        Me.Controls.Add(Me.Types9)
        Me.Controls.Add(Me.Day8)
        Me.Controls.Add(Me.Types8)
        Me.Controls.Add(Me.Day7)
        Me.Controls.Add(Me.Types7)
        Me.Controls.Add(Me.Day6)
        Me.Controls.Add(Me.Types6)
        Me.Controls.Add(Me.Day5)
        Me.Controls.Add(Me.Types5)
        Me.Controls.Add(Me.Day4)
        Me.Controls.Add(Me.Types4)
        Me.Controls.Add(Me.Day3)
        Me.Controls.Add(Me.Types3)
        Me.Controls.Add(Me.Day2)
        Me.Controls.Add(Me.Types2)
        Me.Controls.Add(Me.Day1)
        Me.Controls.Add(Me.Types1)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Types0)
        Me.Controls.Add(Me.Day0)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KinsYper"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ημερολόγιο Υπερωρίων "
        CType(Me.PastePict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CopyPict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Apo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DayRenamed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oapo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oeos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Repo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SumYper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Types, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
