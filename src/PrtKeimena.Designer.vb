<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class PrtKeimena
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		Me.MdiParent = Main
		Main.Show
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
	Public WithEvents Cal6 As System.Windows.Forms.PictureBox
	Public WithEvents Cal5 As System.Windows.Forms.PictureBox
	Public WithEvents HmApasx1 As System.Windows.Forms.TextBox
	Public WithEvents HmApasx0 As System.Windows.Forms.TextBox
	Public WithEvents HmPros2 As System.Windows.Forms.TextBox
	Public WithEvents Cal2 As System.Windows.Forms.PictureBox
	Public WithEvents Mon As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Parat4 As System.Windows.Forms.TextBox
	Public WithEvents Parat2 As System.Windows.Forms.TextBox
	Public WithEvents Parat3 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Parat1 As System.Windows.Forms.TextBox
	Public WithEvents Parat0 As System.Windows.Forms.TextBox
	Public WithEvents Antigrafa As System.Windows.Forms.TextBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents HmApox0 As System.Windows.Forms.TextBox
	Public WithEvents HmApox1 As System.Windows.Forms.TextBox
	Public WithEvents Cal3 As System.Windows.Forms.PictureBox
	Public WithEvents Cal4 As System.Windows.Forms.PictureBox
	Public WithEvents HmPros0 As System.Windows.Forms.TextBox
	Public WithEvents HmPros1 As System.Windows.Forms.TextBox
	Public WithEvents Cal0 As System.Windows.Forms.PictureBox
	Public WithEvents Cal1 As System.Windows.Forms.PictureBox
	Public WithEvents SelKeim As System.Windows.Forms.ComboBox
	Public WithEvents Ycode2 As System.Windows.Forms.TextBox
	Public WithEvents Ycode1 As System.Windows.Forms.TextBox
	Public WithEvents Ycode0 As System.Windows.Forms.TextBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents Ecode0 As System.Windows.Forms.TextBox
	Public WithEvents Ecode1 As System.Windows.Forms.TextBox
	Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents Epilbut As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtKeimena))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button
        Me.Cal6 = New System.Windows.Forms.PictureBox
        Me.Cal5 = New System.Windows.Forms.PictureBox
        Me.HmApasx1 = New System.Windows.Forms.TextBox
        Me.HmApasx0 = New System.Windows.Forms.TextBox
        Me.HmPros2 = New System.Windows.Forms.TextBox
        Me.Cal2 = New System.Windows.Forms.PictureBox
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Parat4 = New System.Windows.Forms.TextBox
        Me.Parat2 = New System.Windows.Forms.TextBox
        Me.Parat3 = New System.Windows.Forms.TextBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.Parat1 = New System.Windows.Forms.TextBox
        Me.Parat0 = New System.Windows.Forms.TextBox
        Me.Antigrafa = New System.Windows.Forms.TextBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.HmApox0 = New System.Windows.Forms.TextBox
        Me.HmApox1 = New System.Windows.Forms.TextBox
        Me.Cal3 = New System.Windows.Forms.PictureBox
        Me.Cal4 = New System.Windows.Forms.PictureBox
        Me.HmPros0 = New System.Windows.Forms.TextBox
        Me.HmPros1 = New System.Windows.Forms.TextBox
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.SelKeim = New System.Windows.Forms.ComboBox
        Me.Ycode2 = New System.Windows.Forms.TextBox
        Me.Ycode1 = New System.Windows.Forms.TextBox
        Me.Ycode0 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.Ecode0 = New System.Windows.Forms.TextBox
        Me.Ecode1 = New System.Windows.Forms.TextBox
        Me.Ecode2 = New System.Windows.Forms.TextBox
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.Button5 = New System.Windows.Forms.ToolStripButton
        Me.Lbl16 = New System.Windows.Forms.Label
        Me.Lbl15 = New System.Windows.Forms.Label
        Me.Lbl14 = New System.Windows.Forms.Label
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Yaddr1 = New System.Windows.Forms.Label
        Me.Yaddr0 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Eepon1 = New System.Windows.Forms.Label
        Me.Eepon0 = New System.Windows.Forms.Label
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.HmApasx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.HmApox = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.HmPros = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Parat = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HmApasx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HmApox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(0, 397)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 25
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'Cal6
        '
        Me.Cal6.BackColor = System.Drawing.SystemColors.Control
        Me.Cal6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal6.Image = CType(resources.GetObject("Cal6.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal6, CType(6, Short))
        Me.Cal6.Location = New System.Drawing.Point(415, 298)
        Me.Cal6.Name = "Cal6"
        Me.Cal6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal6.Size = New System.Drawing.Size(20, 20)
        Me.Cal6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal6.TabIndex = 62
        Me.Cal6.TabStop = False
        '
        'Cal5
        '
        Me.Cal5.BackColor = System.Drawing.SystemColors.Control
        Me.Cal5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal5.Image = CType(resources.GetObject("Cal5.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal5, CType(5, Short))
        Me.Cal5.Location = New System.Drawing.Point(285, 297)
        Me.Cal5.Name = "Cal5"
        Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal5.Size = New System.Drawing.Size(20, 20)
        Me.Cal5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal5.TabIndex = 61
        Me.Cal5.TabStop = False
        '
        'HmApasx1
        '
        Me.HmApasx1.AcceptsReturn = True
        Me.HmApasx1.BackColor = System.Drawing.SystemColors.Window
        Me.HmApasx1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmApasx1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmApasx1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmApasx.SetIndex(Me.HmApasx1, CType(1, Short))
        Me.HmApasx1.Location = New System.Drawing.Point(311, 299)
        Me.HmApasx1.MaxLength = 10
        Me.HmApasx1.Name = "HmApasx1"
        Me.HmApasx1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmApasx1.Size = New System.Drawing.Size(99, 15)
        Me.HmApasx1.TabIndex = 19
        '
        'HmApasx0
        '
        Me.HmApasx0.AcceptsReturn = True
        Me.HmApasx0.BackColor = System.Drawing.SystemColors.Window
        Me.HmApasx0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmApasx0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmApasx0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmApasx.SetIndex(Me.HmApasx0, CType(0, Short))
        Me.HmApasx0.Location = New System.Drawing.Point(182, 299)
        Me.HmApasx0.MaxLength = 10
        Me.HmApasx0.Name = "HmApasx0"
        Me.HmApasx0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmApasx0.Size = New System.Drawing.Size(99, 15)
        Me.HmApasx0.TabIndex = 18
        '
        'HmPros2
        '
        Me.HmPros2.AcceptsReturn = True
        Me.HmPros2.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros2, CType(2, Short))
        Me.HmPros2.Location = New System.Drawing.Point(416, 150)
        Me.HmPros2.MaxLength = 10
        Me.HmPros2.Name = "HmPros2"
        Me.HmPros2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros2.Size = New System.Drawing.Size(99, 15)
        Me.HmPros2.TabIndex = 6
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(523, 147)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 59
        Me.Cal2.TabStop = False
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.Enabled = False
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(603, 278)
        Me.Mon.MaxLength = 2
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 17
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.Enabled = False
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(554, 278)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 16
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Parat4
        '
        Me.Parat4.AcceptsReturn = True
        Me.Parat4.BackColor = System.Drawing.SystemColors.Window
        Me.Parat4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat4.Enabled = False
        Me.Parat4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat4, CType(4, Short))
        Me.Parat4.Location = New System.Drawing.Point(182, 403)
        Me.Parat4.MaxLength = 220
        Me.Parat4.Name = "Parat4"
        Me.Parat4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat4.Size = New System.Drawing.Size(498, 15)
        Me.Parat4.TabIndex = 24
        '
        'Parat2
        '
        Me.Parat2.AcceptsReturn = True
        Me.Parat2.BackColor = System.Drawing.SystemColors.Window
        Me.Parat2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat2.Enabled = False
        Me.Parat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat2, CType(2, Short))
        Me.Parat2.Location = New System.Drawing.Point(182, 362)
        Me.Parat2.MaxLength = 220
        Me.Parat2.Name = "Parat2"
        Me.Parat2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat2.Size = New System.Drawing.Size(498, 15)
        Me.Parat2.TabIndex = 22
        '
        'Parat3
        '
        Me.Parat3.AcceptsReturn = True
        Me.Parat3.BackColor = System.Drawing.SystemColors.Window
        Me.Parat3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat3.Enabled = False
        Me.Parat3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat3, CType(3, Short))
        Me.Parat3.Location = New System.Drawing.Point(182, 383)
        Me.Parat3.MaxLength = 220
        Me.Parat3.Name = "Parat3"
        Me.Parat3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat3.Size = New System.Drawing.Size(498, 15)
        Me.Parat3.TabIndex = 23
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.Enabled = False
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(162, 322)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 57
        Me.Find6.TabStop = False
        '
        'Parat1
        '
        Me.Parat1.AcceptsReturn = True
        Me.Parat1.BackColor = System.Drawing.SystemColors.Window
        Me.Parat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat1.Enabled = False
        Me.Parat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat1, CType(1, Short))
        Me.Parat1.Location = New System.Drawing.Point(182, 341)
        Me.Parat1.MaxLength = 220
        Me.Parat1.Name = "Parat1"
        Me.Parat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat1.Size = New System.Drawing.Size(498, 15)
        Me.Parat1.TabIndex = 21
        '
        'Parat0
        '
        Me.Parat0.AcceptsReturn = True
        Me.Parat0.BackColor = System.Drawing.SystemColors.Window
        Me.Parat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat0.Enabled = False
        Me.Parat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat0, CType(0, Short))
        Me.Parat0.Location = New System.Drawing.Point(182, 320)
        Me.Parat0.MaxLength = 220
        Me.Parat0.Name = "Parat0"
        Me.Parat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat0.Size = New System.Drawing.Size(498, 15)
        Me.Parat0.TabIndex = 20
        '
        'Antigrafa
        '
        Me.Antigrafa.AcceptsReturn = True
        Me.Antigrafa.BackColor = System.Drawing.SystemColors.Window
        Me.Antigrafa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Antigrafa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Antigrafa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Antigrafa.Location = New System.Drawing.Point(555, 257)
        Me.Antigrafa.MaxLength = 1
        Me.Antigrafa.Name = "Antigrafa"
        Me.Antigrafa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Antigrafa.Size = New System.Drawing.Size(10, 15)
        Me.Antigrafa.TabIndex = 13
        Me.Antigrafa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
        Me.Ccode1.Location = New System.Drawing.Point(182, 66)
        Me.Ccode1.MaxLength = 10
        Me.Ccode1.Name = "Ccode1"
        Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode1.Size = New System.Drawing.Size(99, 15)
        Me.Ccode1.TabIndex = 1
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(162, 66)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 49
        Me.Find1.TabStop = False
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(182, 87)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'HmApox0
        '
        Me.HmApox0.AcceptsReturn = True
        Me.HmApox0.BackColor = System.Drawing.SystemColors.Window
        Me.HmApox0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmApox0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmApox0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmApox.SetIndex(Me.HmApox0, CType(0, Short))
        Me.HmApox0.Location = New System.Drawing.Point(182, 278)
        Me.HmApox0.MaxLength = 10
        Me.HmApox0.Name = "HmApox0"
        Me.HmApox0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmApox0.Size = New System.Drawing.Size(99, 15)
        Me.HmApox0.TabIndex = 14
        '
        'HmApox1
        '
        Me.HmApox1.AcceptsReturn = True
        Me.HmApox1.BackColor = System.Drawing.SystemColors.Window
        Me.HmApox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmApox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmApox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmApox.SetIndex(Me.HmApox1, CType(1, Short))
        Me.HmApox1.Location = New System.Drawing.Point(311, 278)
        Me.HmApox1.MaxLength = 10
        Me.HmApox1.Name = "HmApox1"
        Me.HmApox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmApox1.Size = New System.Drawing.Size(99, 15)
        Me.HmApox1.TabIndex = 15
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(285, 278)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(20, 20)
        Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal3.TabIndex = 47
        Me.Cal3.TabStop = False
        '
        'Cal4
        '
        Me.Cal4.BackColor = System.Drawing.SystemColors.Control
        Me.Cal4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal4.Image = CType(resources.GetObject("Cal4.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
        Me.Cal4.Location = New System.Drawing.Point(415, 276)
        Me.Cal4.Name = "Cal4"
        Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal4.Size = New System.Drawing.Size(20, 20)
        Me.Cal4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal4.TabIndex = 46
        Me.Cal4.TabStop = False
        '
        'HmPros0
        '
        Me.HmPros0.AcceptsReturn = True
        Me.HmPros0.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros0, CType(0, Short))
        Me.HmPros0.Location = New System.Drawing.Point(182, 257)
        Me.HmPros0.MaxLength = 10
        Me.HmPros0.Name = "HmPros0"
        Me.HmPros0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros0.Size = New System.Drawing.Size(99, 15)
        Me.HmPros0.TabIndex = 11
        '
        'HmPros1
        '
        Me.HmPros1.AcceptsReturn = True
        Me.HmPros1.BackColor = System.Drawing.SystemColors.Window
        Me.HmPros1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmPros1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPros1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPros.SetIndex(Me.HmPros1, CType(1, Short))
        Me.HmPros1.Location = New System.Drawing.Point(311, 257)
        Me.HmPros1.MaxLength = 10
        Me.HmPros1.Name = "HmPros1"
        Me.HmPros1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPros1.Size = New System.Drawing.Size(99, 15)
        Me.HmPros1.TabIndex = 12
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(285, 257)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 44
        Me.Cal0.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(415, 255)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 43
        Me.Cal1.TabStop = False
        '
        'SelKeim
        '
        Me.SelKeim.BackColor = System.Drawing.SystemColors.Window
        Me.SelKeim.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelKeim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SelKeim.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SelKeim.Items.AddRange(New Object() {"Βεβαίωση Απόλυσης Ορισμένου Χρόνου", "Ατομική Σύμβαση Εργασίας-1", "Οικειοθελής Αποχώρηση Εργοδότη", "Αναγγελία Προσληψης", "Καταγγελία Σύμβασης", "Σύμβαση Μερικής Απασχόλησης", "Οικειοθελής Αποχώρηση Εργαζόμενου", "Ατομική Σύμβαση Εργασίας-2"})
        Me.SelKeim.Location = New System.Drawing.Point(182, 230)
        Me.SelKeim.Name = "SelKeim"
        Me.SelKeim.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelKeim.Size = New System.Drawing.Size(305, 24)
        Me.SelKeim.TabIndex = 10
        '
        'Ycode2
        '
        Me.Ycode2.AcceptsReturn = True
        Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
        Me.Ycode2.Location = New System.Drawing.Point(182, 150)
        Me.Ycode2.MaxLength = 4
        Me.Ycode2.Name = "Ycode2"
        Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode2.Size = New System.Drawing.Size(40, 15)
        Me.Ycode2.TabIndex = 5
        '
        'Ycode1
        '
        Me.Ycode1.AcceptsReturn = True
        Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
        Me.Ycode1.Location = New System.Drawing.Point(182, 129)
        Me.Ycode1.MaxLength = 4
        Me.Ycode1.Name = "Ycode1"
        Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode1.Size = New System.Drawing.Size(40, 15)
        Me.Ycode1.TabIndex = 4
        '
        'Ycode0
        '
        Me.Ycode0.AcceptsReturn = True
        Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
        Me.Ycode0.Location = New System.Drawing.Point(182, 108)
        Me.Ycode0.MaxLength = 4
        Me.Ycode0.Name = "Ycode0"
        Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode0.Size = New System.Drawing.Size(40, 15)
        Me.Ycode0.TabIndex = 3
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(161, 129)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 29
        Me.Find3.TabStop = False
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(161, 108)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 28
        Me.Find2.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
        Me.Ccode0.Location = New System.Drawing.Point(182, 45)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        Me.Ccode0.Text = " "
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(162, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 27
        Me.Find0.TabStop = False
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(161, 171)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 26
        Me.Find4.TabStop = False
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(161, 192)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 25
        Me.Find5.TabStop = False
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(182, 171)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 7
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(182, 192)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 8
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(182, 213)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 9
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(680, 25)
        Me.Tools.TabIndex = 30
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
        Me.Button3.ToolTipText = "Αρχείο PDF"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 22)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Ηλεκτρονική Αποστολή"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 22)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Εξοδος"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 299)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(156, 18)
        Me.Lbl16.TabIndex = 63
        Me.Lbl16.Text = "Από/Έως Ημ.Απασχ.:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(224, 150)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(186, 18)
        Me.Lbl15.TabIndex = 60
        Me.Lbl15.Text = "Ημερ.Τροποπ.Αποδοχών:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(442, 278)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(106, 18)
        Me.Lbl14.TabIndex = 58
        Me.Lbl14.Text = "Έτος/Μηνας:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 320)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(156, 18)
        Me.Lbl13.TabIndex = 56
        Me.Lbl13.Text = "Κείμενο:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(442, 257)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(107, 18)
        Me.Lbl12.TabIndex = 54
        Me.Lbl12.Text = "Αντίγραφα:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 45)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(156, 18)
        Me.Lbl11.TabIndex = 53
        Me.Lbl11.Text = "Από Εταιρεία:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 66)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(156, 18)
        Me.Lbl4.TabIndex = 52
        Me.Lbl4.Text = "Έως Εταιρεία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 87)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(156, 18)
        Me.Lbl0.TabIndex = 51
        Me.Lbl0.Text = "Μάσκα:"
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(284, 66)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 50
        Me.Cepon1.UseMnemonic = False
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 278)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(156, 18)
        Me.Lbl2.TabIndex = 48
        Me.Lbl2.Text = "Από/Έως Ημ.Αποχ.:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 257)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(156, 18)
        Me.Lbl1.TabIndex = 45
        Me.Lbl1.Text = "Από/Έως Ημ.Προσλ:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 235)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(156, 18)
        Me.Lbl3.TabIndex = 42
        Me.Lbl3.Text = "Κείμενο:"
        '
        'Yaddr1
        '
        Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
        Me.Yaddr1.Location = New System.Drawing.Point(224, 129)
        Me.Yaddr1.Name = "Yaddr1"
        Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr1.TabIndex = 41
        Me.Yaddr1.UseMnemonic = False
        '
        'Yaddr0
        '
        Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
        Me.Yaddr0.Location = New System.Drawing.Point(224, 108)
        Me.Yaddr0.Name = "Yaddr0"
        Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr0.TabIndex = 40
        Me.Yaddr0.UseMnemonic = False
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 150)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(156, 18)
        Me.Lbl9.TabIndex = 39
        Me.Lbl9.Text = "Μάσκα:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 129)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(156, 18)
        Me.Lbl8.TabIndex = 38
        Me.Lbl8.Text = "Έως Υποκατάστημα:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 108)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(156, 18)
        Me.Lbl6.TabIndex = 37
        Me.Lbl6.Text = "Από Υποκατάστημα:"
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(284, 45)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 36
        Me.Cepon0.UseMnemonic = False
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 171)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(156, 18)
        Me.Lbl5.TabIndex = 35
        Me.Lbl5.Text = "Από Εργαζόμενο:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 192)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(156, 18)
        Me.Lbl7.TabIndex = 34
        Me.Lbl7.Text = "Έως Εργαζόμενο:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 213)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(156, 18)
        Me.Lbl10.TabIndex = 33
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(284, 192)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 32
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(284, 171)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 31
        Me.Eepon0.UseMnemonic = False
        '
        'PrtKeimena
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(680, 420)
        Me.Controls.Add(Me.Cal6)
        Me.Controls.Add(Me.Cal5)
        Me.Controls.Add(Me.HmApasx1)
        Me.Controls.Add(Me.HmApasx0)
        Me.Controls.Add(Me.HmPros2)
        Me.Controls.Add(Me.Cal2)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Parat4)
        Me.Controls.Add(Me.Parat2)
        Me.Controls.Add(Me.Parat3)
        Me.Controls.Add(Me.Find6)
        Me.Controls.Add(Me.Parat1)
        Me.Controls.Add(Me.Parat0)
        Me.Controls.Add(Me.Antigrafa)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.HmApox0)
        Me.Controls.Add(Me.HmApox1)
        Me.Controls.Add(Me.Cal3)
        Me.Controls.Add(Me.Cal4)
        Me.Controls.Add(Me.HmPros0)
        Me.Controls.Add(Me.HmPros1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.SelKeim)
        Me.Controls.Add(Me.Ycode2)
        Me.Controls.Add(Me.Ycode1)
        Me.Controls.Add(Me.Ycode0)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.Find5)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl16)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Yaddr1)
        Me.Controls.Add(Me.Yaddr0)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtKeimena"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Εκτύπωση Κειμένων Εργαζομένων"
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HmApasx, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HmApox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HmPros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button5 As System.Windows.Forms.ToolStripButton
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Lbl16 As System.Windows.Forms.Label
	Public WithEvents Lbl15 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Yaddr1 As System.Windows.Forms.Label
	Public WithEvents Yaddr0 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents HmApasx As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents HmApox As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents HmPros As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Parat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region
End Class
