<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class RepDt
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
	Public WithEvents Rsort As System.Windows.Forms.ComboBox
	Public WithEvents Find19 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds19 As System.Windows.Forms.TextBox
	Public WithEvents Find18 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds18 As System.Windows.Forms.TextBox
	Public WithEvents Find17 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds17 As System.Windows.Forms.TextBox
	Public WithEvents Find16 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds16 As System.Windows.Forms.TextBox
	Public WithEvents Find15 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds15 As System.Windows.Forms.TextBox
	Public WithEvents Find14 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds14 As System.Windows.Forms.TextBox
	Public WithEvents Find13 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds13 As System.Windows.Forms.TextBox
	Public WithEvents Find12 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds12 As System.Windows.Forms.TextBox
	Public WithEvents Find11 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds11 As System.Windows.Forms.TextBox
	Public WithEvents Find10 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds10 As System.Windows.Forms.TextBox
	Public WithEvents Find9 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds9 As System.Windows.Forms.TextBox
	Public WithEvents Find8 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds8 As System.Windows.Forms.TextBox
	Public WithEvents Find7 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds7 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds6 As System.Windows.Forms.TextBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds5 As System.Windows.Forms.TextBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds4 As System.Windows.Forms.TextBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds3 As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Rflds0 As System.Windows.Forms.TextBox
	Public WithEvents FldFrm As System.Windows.Forms.GroupBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Rcode As System.Windows.Forms.TextBox
	Public WithEvents Rper As System.Windows.Forms.TextBox
	Public WithEvents Rtitle As System.Windows.Forms.TextBox
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.Rsort = New System.Windows.Forms.ComboBox()
        Me.FldFrm = New System.Windows.Forms.GroupBox()
        Me.Find19 = New System.Windows.Forms.PictureBox()
        Me.Rflds19 = New System.Windows.Forms.TextBox()
        Me.Find18 = New System.Windows.Forms.PictureBox()
        Me.Rflds18 = New System.Windows.Forms.TextBox()
        Me.Find17 = New System.Windows.Forms.PictureBox()
        Me.Rflds17 = New System.Windows.Forms.TextBox()
        Me.Find16 = New System.Windows.Forms.PictureBox()
        Me.Rflds16 = New System.Windows.Forms.TextBox()
        Me.Find15 = New System.Windows.Forms.PictureBox()
        Me.Rflds15 = New System.Windows.Forms.TextBox()
        Me.Find14 = New System.Windows.Forms.PictureBox()
        Me.Rflds14 = New System.Windows.Forms.TextBox()
        Me.Find13 = New System.Windows.Forms.PictureBox()
        Me.Rflds13 = New System.Windows.Forms.TextBox()
        Me.Find12 = New System.Windows.Forms.PictureBox()
        Me.Rflds12 = New System.Windows.Forms.TextBox()
        Me.Find11 = New System.Windows.Forms.PictureBox()
        Me.Rflds11 = New System.Windows.Forms.TextBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.Rflds10 = New System.Windows.Forms.TextBox()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.Rflds9 = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.Rflds8 = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.Rflds7 = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.Rflds6 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.Rflds5 = New System.Windows.Forms.TextBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.Rflds4 = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.Rflds3 = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.Rflds2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Rflds1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Rflds0 = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Rcode = New System.Windows.Forms.TextBox()
        Me.Rper = New System.Windows.Forms.TextBox()
        Me.Rtitle = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Rflds = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FldFrm.SuspendLayout()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rflds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 331)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 24
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου report) ή Μεταβολή (καταχώριση υπάρχοντος report)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(441, 331)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 30
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Rsort
        '
        Me.Rsort.BackColor = System.Drawing.SystemColors.Window
        Me.Rsort.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rsort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Rsort.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rsort.Items.AddRange(New Object() {"Κωδικός", "Επώνυμο/Ονομα", "Α.Φ.Μ.", "Κωδικός/Ετος/Μήνας/Αποδοχή", "Ετος/Μηνας/Αποδοχή/Κωδικός"})
        Me.Rsort.Location = New System.Drawing.Point(105, 67)
        Me.Rsort.Name = "Rsort"
        Me.Rsort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rsort.Size = New System.Drawing.Size(234, 24)
        Me.Rsort.TabIndex = 3
        '
        'FldFrm
        '
        Me.FldFrm.BackColor = System.Drawing.SystemColors.Control
        Me.FldFrm.Controls.Add(Me.Find19)
        Me.FldFrm.Controls.Add(Me.Rflds19)
        Me.FldFrm.Controls.Add(Me.Find18)
        Me.FldFrm.Controls.Add(Me.Rflds18)
        Me.FldFrm.Controls.Add(Me.Find17)
        Me.FldFrm.Controls.Add(Me.Rflds17)
        Me.FldFrm.Controls.Add(Me.Find16)
        Me.FldFrm.Controls.Add(Me.Rflds16)
        Me.FldFrm.Controls.Add(Me.Find15)
        Me.FldFrm.Controls.Add(Me.Rflds15)
        Me.FldFrm.Controls.Add(Me.Find14)
        Me.FldFrm.Controls.Add(Me.Rflds14)
        Me.FldFrm.Controls.Add(Me.Find13)
        Me.FldFrm.Controls.Add(Me.Rflds13)
        Me.FldFrm.Controls.Add(Me.Find12)
        Me.FldFrm.Controls.Add(Me.Rflds12)
        Me.FldFrm.Controls.Add(Me.Find11)
        Me.FldFrm.Controls.Add(Me.Rflds11)
        Me.FldFrm.Controls.Add(Me.Find10)
        Me.FldFrm.Controls.Add(Me.Rflds10)
        Me.FldFrm.Controls.Add(Me.Find9)
        Me.FldFrm.Controls.Add(Me.Rflds9)
        Me.FldFrm.Controls.Add(Me.Find8)
        Me.FldFrm.Controls.Add(Me.Rflds8)
        Me.FldFrm.Controls.Add(Me.Find7)
        Me.FldFrm.Controls.Add(Me.Rflds7)
        Me.FldFrm.Controls.Add(Me.Find6)
        Me.FldFrm.Controls.Add(Me.Rflds6)
        Me.FldFrm.Controls.Add(Me.Find5)
        Me.FldFrm.Controls.Add(Me.Rflds5)
        Me.FldFrm.Controls.Add(Me.Find4)
        Me.FldFrm.Controls.Add(Me.Rflds4)
        Me.FldFrm.Controls.Add(Me.Find3)
        Me.FldFrm.Controls.Add(Me.Rflds3)
        Me.FldFrm.Controls.Add(Me.Find2)
        Me.FldFrm.Controls.Add(Me.Rflds2)
        Me.FldFrm.Controls.Add(Me.Find1)
        Me.FldFrm.Controls.Add(Me.Rflds1)
        Me.FldFrm.Controls.Add(Me.Find0)
        Me.FldFrm.Controls.Add(Me.Rflds0)
        Me.FldFrm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FldFrm.Location = New System.Drawing.Point(3, 97)
        Me.FldFrm.Name = "FldFrm"
        Me.FldFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.FldFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FldFrm.Size = New System.Drawing.Size(462, 230)
        Me.FldFrm.TabIndex = 4
        Me.FldFrm.TabStop = False
        Me.FldFrm.Text = "Επιλογή Πεδίων Εκτύπωσης"
        '
        'Find19
        '
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(237, 208)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 50
        Me.Find19.TabStop = False
        '
        'Rflds19
        '
        Me.Rflds19.AcceptsReturn = True
        Me.Rflds19.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds19, CType(19, Short))
        Me.Rflds19.Location = New System.Drawing.Point(258, 208)
        Me.Rflds19.MaxLength = 20
        Me.Rflds19.Name = "Rflds19"
        Me.Rflds19.ReadOnly = True
        Me.Rflds19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds19.Size = New System.Drawing.Size(200, 15)
        Me.Rflds19.TabIndex = 23
        '
        'Find18
        '
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(237, 187)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 49
        Me.Find18.TabStop = False
        '
        'Rflds18
        '
        Me.Rflds18.AcceptsReturn = True
        Me.Rflds18.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds18, CType(18, Short))
        Me.Rflds18.Location = New System.Drawing.Point(258, 187)
        Me.Rflds18.MaxLength = 20
        Me.Rflds18.Name = "Rflds18"
        Me.Rflds18.ReadOnly = True
        Me.Rflds18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds18.Size = New System.Drawing.Size(200, 15)
        Me.Rflds18.TabIndex = 22
        '
        'Find17
        '
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(237, 166)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 48
        Me.Find17.TabStop = False
        '
        'Rflds17
        '
        Me.Rflds17.AcceptsReturn = True
        Me.Rflds17.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds17, CType(17, Short))
        Me.Rflds17.Location = New System.Drawing.Point(258, 166)
        Me.Rflds17.MaxLength = 20
        Me.Rflds17.Name = "Rflds17"
        Me.Rflds17.ReadOnly = True
        Me.Rflds17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds17.Size = New System.Drawing.Size(200, 15)
        Me.Rflds17.TabIndex = 21
        '
        'Find16
        '
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(237, 145)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 47
        Me.Find16.TabStop = False
        '
        'Rflds16
        '
        Me.Rflds16.AcceptsReturn = True
        Me.Rflds16.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds16, CType(16, Short))
        Me.Rflds16.Location = New System.Drawing.Point(258, 145)
        Me.Rflds16.MaxLength = 20
        Me.Rflds16.Name = "Rflds16"
        Me.Rflds16.ReadOnly = True
        Me.Rflds16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds16.Size = New System.Drawing.Size(200, 15)
        Me.Rflds16.TabIndex = 20
        '
        'Find15
        '
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(237, 124)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 46
        Me.Find15.TabStop = False
        '
        'Rflds15
        '
        Me.Rflds15.AcceptsReturn = True
        Me.Rflds15.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds15, CType(15, Short))
        Me.Rflds15.Location = New System.Drawing.Point(258, 124)
        Me.Rflds15.MaxLength = 20
        Me.Rflds15.Name = "Rflds15"
        Me.Rflds15.ReadOnly = True
        Me.Rflds15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds15.Size = New System.Drawing.Size(200, 15)
        Me.Rflds15.TabIndex = 19
        '
        'Find14
        '
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(237, 103)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(16, 16)
        Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find14.TabIndex = 45
        Me.Find14.TabStop = False
        '
        'Rflds14
        '
        Me.Rflds14.AcceptsReturn = True
        Me.Rflds14.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds14, CType(14, Short))
        Me.Rflds14.Location = New System.Drawing.Point(258, 103)
        Me.Rflds14.MaxLength = 20
        Me.Rflds14.Name = "Rflds14"
        Me.Rflds14.ReadOnly = True
        Me.Rflds14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds14.Size = New System.Drawing.Size(200, 15)
        Me.Rflds14.TabIndex = 18
        '
        'Find13
        '
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(237, 82)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 44
        Me.Find13.TabStop = False
        '
        'Rflds13
        '
        Me.Rflds13.AcceptsReturn = True
        Me.Rflds13.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds13, CType(13, Short))
        Me.Rflds13.Location = New System.Drawing.Point(258, 82)
        Me.Rflds13.MaxLength = 20
        Me.Rflds13.Name = "Rflds13"
        Me.Rflds13.ReadOnly = True
        Me.Rflds13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds13.Size = New System.Drawing.Size(200, 15)
        Me.Rflds13.TabIndex = 17
        '
        'Find12
        '
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(237, 61)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 43
        Me.Find12.TabStop = False
        '
        'Rflds12
        '
        Me.Rflds12.AcceptsReturn = True
        Me.Rflds12.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds12, CType(12, Short))
        Me.Rflds12.Location = New System.Drawing.Point(258, 61)
        Me.Rflds12.MaxLength = 20
        Me.Rflds12.Name = "Rflds12"
        Me.Rflds12.ReadOnly = True
        Me.Rflds12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds12.Size = New System.Drawing.Size(200, 15)
        Me.Rflds12.TabIndex = 16
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(237, 40)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 42
        Me.Find11.TabStop = False
        '
        'Rflds11
        '
        Me.Rflds11.AcceptsReturn = True
        Me.Rflds11.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds11, CType(11, Short))
        Me.Rflds11.Location = New System.Drawing.Point(258, 40)
        Me.Rflds11.MaxLength = 20
        Me.Rflds11.Name = "Rflds11"
        Me.Rflds11.ReadOnly = True
        Me.Rflds11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds11.Size = New System.Drawing.Size(200, 15)
        Me.Rflds11.TabIndex = 15
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(237, 19)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 41
        Me.Find10.TabStop = False
        '
        'Rflds10
        '
        Me.Rflds10.AcceptsReturn = True
        Me.Rflds10.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds10, CType(10, Short))
        Me.Rflds10.Location = New System.Drawing.Point(258, 19)
        Me.Rflds10.MaxLength = 20
        Me.Rflds10.Name = "Rflds10"
        Me.Rflds10.ReadOnly = True
        Me.Rflds10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds10.Size = New System.Drawing.Size(200, 15)
        Me.Rflds10.TabIndex = 14
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(6, 208)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 40
        Me.Find9.TabStop = False
        '
        'Rflds9
        '
        Me.Rflds9.AcceptsReturn = True
        Me.Rflds9.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds9, CType(9, Short))
        Me.Rflds9.Location = New System.Drawing.Point(27, 208)
        Me.Rflds9.MaxLength = 20
        Me.Rflds9.Name = "Rflds9"
        Me.Rflds9.ReadOnly = True
        Me.Rflds9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds9.Size = New System.Drawing.Size(200, 15)
        Me.Rflds9.TabIndex = 13
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(6, 187)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 39
        Me.Find8.TabStop = False
        '
        'Rflds8
        '
        Me.Rflds8.AcceptsReturn = True
        Me.Rflds8.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds8, CType(8, Short))
        Me.Rflds8.Location = New System.Drawing.Point(27, 187)
        Me.Rflds8.MaxLength = 20
        Me.Rflds8.Name = "Rflds8"
        Me.Rflds8.ReadOnly = True
        Me.Rflds8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds8.Size = New System.Drawing.Size(200, 15)
        Me.Rflds8.TabIndex = 12
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(6, 166)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 38
        Me.Find7.TabStop = False
        '
        'Rflds7
        '
        Me.Rflds7.AcceptsReturn = True
        Me.Rflds7.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds7, CType(7, Short))
        Me.Rflds7.Location = New System.Drawing.Point(27, 166)
        Me.Rflds7.MaxLength = 20
        Me.Rflds7.Name = "Rflds7"
        Me.Rflds7.ReadOnly = True
        Me.Rflds7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds7.Size = New System.Drawing.Size(200, 15)
        Me.Rflds7.TabIndex = 11
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(6, 145)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 37
        Me.Find6.TabStop = False
        '
        'Rflds6
        '
        Me.Rflds6.AcceptsReturn = True
        Me.Rflds6.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds6, CType(6, Short))
        Me.Rflds6.Location = New System.Drawing.Point(27, 145)
        Me.Rflds6.MaxLength = 20
        Me.Rflds6.Name = "Rflds6"
        Me.Rflds6.ReadOnly = True
        Me.Rflds6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds6.Size = New System.Drawing.Size(200, 15)
        Me.Rflds6.TabIndex = 10
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(6, 124)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 36
        Me.Find5.TabStop = False
        '
        'Rflds5
        '
        Me.Rflds5.AcceptsReturn = True
        Me.Rflds5.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds5, CType(5, Short))
        Me.Rflds5.Location = New System.Drawing.Point(27, 124)
        Me.Rflds5.MaxLength = 20
        Me.Rflds5.Name = "Rflds5"
        Me.Rflds5.ReadOnly = True
        Me.Rflds5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds5.Size = New System.Drawing.Size(200, 15)
        Me.Rflds5.TabIndex = 9
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(6, 103)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 35
        Me.Find4.TabStop = False
        '
        'Rflds4
        '
        Me.Rflds4.AcceptsReturn = True
        Me.Rflds4.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds4, CType(4, Short))
        Me.Rflds4.Location = New System.Drawing.Point(27, 103)
        Me.Rflds4.MaxLength = 20
        Me.Rflds4.Name = "Rflds4"
        Me.Rflds4.ReadOnly = True
        Me.Rflds4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds4.Size = New System.Drawing.Size(200, 15)
        Me.Rflds4.TabIndex = 8
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(6, 82)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 34
        Me.Find3.TabStop = False
        '
        'Rflds3
        '
        Me.Rflds3.AcceptsReturn = True
        Me.Rflds3.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds3, CType(3, Short))
        Me.Rflds3.Location = New System.Drawing.Point(27, 82)
        Me.Rflds3.MaxLength = 20
        Me.Rflds3.Name = "Rflds3"
        Me.Rflds3.ReadOnly = True
        Me.Rflds3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds3.Size = New System.Drawing.Size(200, 15)
        Me.Rflds3.TabIndex = 7
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(6, 61)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 33
        Me.Find2.TabStop = False
        '
        'Rflds2
        '
        Me.Rflds2.AcceptsReturn = True
        Me.Rflds2.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds2, CType(2, Short))
        Me.Rflds2.Location = New System.Drawing.Point(27, 61)
        Me.Rflds2.MaxLength = 20
        Me.Rflds2.Name = "Rflds2"
        Me.Rflds2.ReadOnly = True
        Me.Rflds2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds2.Size = New System.Drawing.Size(200, 15)
        Me.Rflds2.TabIndex = 6
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(6, 40)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 32
        Me.Find1.TabStop = False
        '
        'Rflds1
        '
        Me.Rflds1.AcceptsReturn = True
        Me.Rflds1.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds1, CType(1, Short))
        Me.Rflds1.Location = New System.Drawing.Point(27, 40)
        Me.Rflds1.MaxLength = 20
        Me.Rflds1.Name = "Rflds1"
        Me.Rflds1.ReadOnly = True
        Me.Rflds1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds1.Size = New System.Drawing.Size(200, 15)
        Me.Rflds1.TabIndex = 5
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(6, 19)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 31
        Me.Find0.TabStop = False
        '
        'Rflds0
        '
        Me.Rflds0.AcceptsReturn = True
        Me.Rflds0.BackColor = System.Drawing.SystemColors.Window
        Me.Rflds0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rflds0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rflds0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rflds.SetIndex(Me.Rflds0, CType(0, Short))
        Me.Rflds0.Location = New System.Drawing.Point(27, 19)
        Me.Rflds0.MaxLength = 20
        Me.Rflds0.Name = "Rflds0"
        Me.Rflds0.ReadOnly = True
        Me.Rflds0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rflds0.Size = New System.Drawing.Size(200, 15)
        Me.Rflds0.TabIndex = 4
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 331)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 25
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Rcode
        '
        Me.Rcode.AcceptsReturn = True
        Me.Rcode.BackColor = System.Drawing.SystemColors.Window
        Me.Rcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rcode.Location = New System.Drawing.Point(107, 4)
        Me.Rcode.MaxLength = 4
        Me.Rcode.Name = "Rcode"
        Me.Rcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rcode.Size = New System.Drawing.Size(40, 15)
        Me.Rcode.TabIndex = 0
        '
        'Rper
        '
        Me.Rper.AcceptsReturn = True
        Me.Rper.BackColor = System.Drawing.SystemColors.Window
        Me.Rper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rper.Location = New System.Drawing.Point(107, 25)
        Me.Rper.MaxLength = 30
        Me.Rper.Name = "Rper"
        Me.Rper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rper.Size = New System.Drawing.Size(300, 15)
        Me.Rper.TabIndex = 1
        '
        'Rtitle
        '
        Me.Rtitle.AcceptsReturn = True
        Me.Rtitle.BackColor = System.Drawing.SystemColors.Window
        Me.Rtitle.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rtitle.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rtitle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rtitle.Location = New System.Drawing.Point(107, 46)
        Me.Rtitle.MaxLength = 50
        Me.Rtitle.Name = "Rtitle"
        Me.Rtitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rtitle.Size = New System.Drawing.Size(362, 15)
        Me.Rtitle.TabIndex = 2
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 70)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(98, 18)
        Me.Lbl3.TabIndex = 30
        Me.Lbl3.Text = "Ταξινόμηση:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(98, 18)
        Me.Lbl0.TabIndex = 26
        Me.Lbl0.Text = "Κωδικός:   *"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(98, 18)
        Me.Lbl1.TabIndex = 25
        Me.Lbl1.Text = "Περιγραφή: *"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(98, 18)
        Me.Lbl2.TabIndex = 24
        Me.Lbl2.Text = "Τίτλος:"
        '
        'RepDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(469, 357)
        Me.Controls.Add(Me.Rsort)
        Me.Controls.Add(Me.FldFrm)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Rcode)
        Me.Controls.Add(Me.Rper)
        Me.Controls.Add(Me.Rtitle)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "RepDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Reports"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FldFrm.ResumeLayout(False)
        Me.FldFrm.PerformLayout()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rflds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Rflds As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
