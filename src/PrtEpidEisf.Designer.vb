<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PrtEpidEisf
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents EpidEisf As System.Windows.Forms.CheckBox
	Public WithEvents PerYpo As System.Windows.Forms.CheckBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Ecode0 As System.Windows.Forms.TextBox
	Public WithEvents Ecode1 As System.Windows.Forms.TextBox
	Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents PaperA3 As System.Windows.Forms.CheckBox
	Public WithEvents EpilEteam As System.Windows.Forms.CheckBox
	Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents EosMon As System.Windows.Forms.TextBox
	Public WithEvents ApoMon As System.Windows.Forms.TextBox
	Public WithEvents Etos0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents TamCod As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents TamLekt As System.Windows.Forms.Label
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtEpidEisf))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button
        Me.ErgBut = New System.Windows.Forms.Button
        Me.EpidEisf = New System.Windows.Forms.CheckBox
        Me.PerYpo = New System.Windows.Forms.CheckBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Ecode0 = New System.Windows.Forms.TextBox
        Me.Ecode1 = New System.Windows.Forms.TextBox
        Me.Ecode2 = New System.Windows.Forms.TextBox
        Me.PaperA3 = New System.Windows.Forms.CheckBox
        Me.EpilEteam = New System.Windows.Forms.CheckBox
        Me.EosMon = New System.Windows.Forms.TextBox
        Me.ApoMon = New System.Windows.Forms.TextBox
        Me.Etos0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.TamCod = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.Lbl14 = New System.Windows.Forms.Label
        Me.Eepon0 = New System.Windows.Forms.Label
        Me.Eepon1 = New System.Windows.Forms.Label
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.TamLekt = New System.Windows.Forms.Label
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Etos1 = New System.Windows.Forms.TextBox
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(588, 169)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 12
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'ErgBut
        '
        Me.ErgBut.BackColor = System.Drawing.SystemColors.Control
        Me.ErgBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgBut.Location = New System.Drawing.Point(504, 169)
        Me.ErgBut.Name = "ErgBut"
        Me.ErgBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgBut.Size = New System.Drawing.Size(82, 22)
        Me.ErgBut.TabIndex = 28
        Me.ErgBut.Text = "Εργ/νοι"
        Me.ToolTip1.SetToolTip(Me.ErgBut, "Επιλογή εργαζομένων")
        Me.ErgBut.UseVisualStyleBackColor = False
        '
        'EpidEisf
        '
        Me.EpidEisf.BackColor = System.Drawing.SystemColors.Control
        Me.EpidEisf.Checked = True
        Me.EpidEisf.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EpidEisf.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpidEisf.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.EpidEisf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpidEisf.Location = New System.Drawing.Point(279, 169)
        Me.EpidEisf.Name = "EpidEisf"
        Me.EpidEisf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpidEisf.Size = New System.Drawing.Size(173, 18)
        Me.EpidEisf.TabIndex = 12
        Me.EpidEisf.Text = "Επιδότηση Εισφορών"
        Me.EpidEisf.UseVisualStyleBackColor = False
        '
        'PerYpo
        '
        Me.PerYpo.BackColor = System.Drawing.SystemColors.Control
        Me.PerYpo.Checked = True
        Me.PerYpo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PerYpo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerYpo.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.PerYpo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerYpo.Location = New System.Drawing.Point(276, 66)
        Me.PerYpo.Name = "PerYpo"
        Me.PerYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerYpo.Size = New System.Drawing.Size(149, 18)
        Me.PerYpo.TabIndex = 5
        Me.PerYpo.Text = "Ανάλυση Υποκ/των"
        Me.PerYpo.UseVisualStyleBackColor = False
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 127)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 22
        Me.Find2.TabStop = False
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(155, 148)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 21
        Me.Find3.TabStop = False
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(174, 127)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 9
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(174, 148)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 10
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(174, 169)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 11
        '
        'PaperA3
        '
        Me.PaperA3.BackColor = System.Drawing.SystemColors.Control
        Me.PaperA3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PaperA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PaperA3.Location = New System.Drawing.Point(431, 66)
        Me.PaperA3.Name = "PaperA3"
        Me.PaperA3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PaperA3.Size = New System.Drawing.Size(147, 18)
        Me.PaperA3.TabIndex = 6
        Me.PaperA3.Text = "Χαρτί Α3"
        Me.PaperA3.UseVisualStyleBackColor = False
        '
        'EpilEteam
        '
        Me.EpilEteam.BackColor = System.Drawing.SystemColors.Control
        Me.EpilEteam.Checked = True
        Me.EpilEteam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EpilEteam.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilEteam.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.EpilEteam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilEteam.Location = New System.Drawing.Point(276, 85)
        Me.EpilEteam.Name = "EpilEteam"
        Me.EpilEteam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilEteam.Size = New System.Drawing.Size(147, 18)
        Me.EpilEteam.TabIndex = 7
        Me.EpilEteam.Text = "Ταμεία με ΕΤΕΑΜ"
        Me.EpilEteam.UseVisualStyleBackColor = False
        '
        'EosMon
        '
        Me.EosMon.AcceptsReturn = True
        Me.EosMon.BackColor = System.Drawing.SystemColors.Window
        Me.EosMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EosMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EosMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EosMon.Location = New System.Drawing.Point(220, 85)
        Me.EosMon.MaxLength = 4
        Me.EosMon.Name = "EosMon"
        Me.EosMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EosMon.Size = New System.Drawing.Size(20, 15)
        Me.EosMon.TabIndex = 4
        Me.EosMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ApoMon
        '
        Me.ApoMon.AcceptsReturn = True
        Me.ApoMon.BackColor = System.Drawing.SystemColors.Window
        Me.ApoMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ApoMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApoMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApoMon.Location = New System.Drawing.Point(220, 66)
        Me.ApoMon.MaxLength = 4
        Me.ApoMon.Name = "ApoMon"
        Me.ApoMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApoMon.Size = New System.Drawing.Size(20, 15)
        Me.ApoMon.TabIndex = 2
        Me.ApoMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos0
        '
        Me.Etos0.AcceptsReturn = True
        Me.Etos0.BackColor = System.Drawing.SystemColors.Window
        Me.Etos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos0.Location = New System.Drawing.Point(174, 66)
        Me.Etos0.MaxLength = 4
        Me.Etos0.Name = "Etos0"
        Me.Etos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos0.Size = New System.Drawing.Size(40, 15)
        Me.Etos0.TabIndex = 1
        Me.Etos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 12
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(174, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'TamCod
        '
        Me.TamCod.AcceptsReturn = True
        Me.TamCod.BackColor = System.Drawing.SystemColors.Window
        Me.TamCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TamCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TamCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TamCod.Location = New System.Drawing.Point(174, 106)
        Me.TamCod.MaxLength = 4
        Me.TamCod.Name = "TamCod"
        Me.TamCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamCod.Size = New System.Drawing.Size(40, 15)
        Me.TamCod.TabIndex = 8
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 106)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 11
        Me.Find1.TabStop = False
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(673, 25)
        Me.Tools.TabIndex = 13
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Εκτυπωτής"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 127)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 27
        Me.Lbl1.Text = "Από Εργαζόμενο:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 148)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(149, 18)
        Me.Lbl13.TabIndex = 26
        Me.Lbl13.Text = "Έως Εργαζόμενο:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 169)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(149, 18)
        Me.Lbl14.TabIndex = 25
        Me.Lbl14.Text = "Μάσκα:"
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(277, 127)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 24
        Me.Eepon0.UseMnemonic = False
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(277, 148)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 23
        Me.Eepon1.UseMnemonic = False
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(277, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 18
        Me.Cepon.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 17
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 16
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 106)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(149, 18)
        Me.Lbl12.TabIndex = 15
        Me.Lbl12.Text = "Επιλογή Ταμείου:"
        '
        'TamLekt
        '
        Me.TamLekt.BackColor = System.Drawing.SystemColors.Window
        Me.TamLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.TamLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TamLekt.Location = New System.Drawing.Point(220, 106)
        Me.TamLekt.Name = "TamLekt"
        Me.TamLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TamLekt.Size = New System.Drawing.Size(197, 18)
        Me.TamLekt.TabIndex = 14
        '
        'Ecode
        '
        '
        'Eepon
        '
        '
        'Find
        '
        '
        'Lbl
        '
        '
        'Etos1
        '
        Me.Etos1.AcceptsReturn = True
        Me.Etos1.BackColor = System.Drawing.SystemColors.Window
        Me.Etos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos1.Location = New System.Drawing.Point(174, 85)
        Me.Etos1.MaxLength = 4
        Me.Etos1.Name = "Etos1"
        Me.Etos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos1.Size = New System.Drawing.Size(40, 15)
        Me.Etos1.TabIndex = 3
        Me.Etos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrtEpidEisf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(673, 191)
        Me.Controls.Add(Me.ErgBut)
        Me.Controls.Add(Me.Etos1)
        Me.Controls.Add(Me.EpidEisf)
        Me.Controls.Add(Me.PerYpo)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.PaperA3)
        Me.Controls.Add(Me.EpilEteam)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.EosMon)
        Me.Controls.Add(Me.ApoMon)
        Me.Controls.Add(Me.Etos0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.TamCod)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.TamLekt)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "PrtEpidEisf"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Κατάσταση Επιδότησης Εισφορών"
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Public WithEvents Etos1 As System.Windows.Forms.TextBox
	Public WithEvents ErgBut As System.Windows.Forms.Button
#End Region
End Class
