<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MisEsoDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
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
	Public WithEvents Eypo9 As System.Windows.Forms.TextBox
	Public WithEvents Find23 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo8 As System.Windows.Forms.TextBox
	Public WithEvents Find22 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo7 As System.Windows.Forms.TextBox
	Public WithEvents Find21 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo6 As System.Windows.Forms.TextBox
	Public WithEvents Find20 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo5 As System.Windows.Forms.TextBox
	Public WithEvents Find19 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo4 As System.Windows.Forms.TextBox
	Public WithEvents Find18 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo3 As System.Windows.Forms.TextBox
	Public WithEvents Find17 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo2 As System.Windows.Forms.TextBox
	Public WithEvents Find16 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo1 As System.Windows.Forms.TextBox
	Public WithEvents Find15 As System.Windows.Forms.PictureBox
	Public WithEvents Eypo0 As System.Windows.Forms.TextBox
	Public WithEvents Find14 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo9 As System.Windows.Forms.TextBox
	Public WithEvents Find13 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo8 As System.Windows.Forms.TextBox
	Public WithEvents Find12 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo7 As System.Windows.Forms.TextBox
	Public WithEvents Find11 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo6 As System.Windows.Forms.TextBox
	Public WithEvents Find10 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo5 As System.Windows.Forms.TextBox
	Public WithEvents Find9 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo4 As System.Windows.Forms.TextBox
	Public WithEvents Find8 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo3 As System.Windows.Forms.TextBox
	Public WithEvents Find7 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo2 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo1 As System.Windows.Forms.TextBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents Mypo0 As System.Windows.Forms.TextBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents DelBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents ParCod As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Pcode As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents ParPer As System.Windows.Forms.Label
	Public WithEvents Pname As System.Windows.Forms.Label
	Public WithEvents Cepon2 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Eypo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Mypo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MisEsoDt))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.Eypo9 = New System.Windows.Forms.TextBox
Me.Find23 = New System.Windows.Forms.PictureBox
Me.Eypo8 = New System.Windows.Forms.TextBox
Me.Find22 = New System.Windows.Forms.PictureBox
Me.Eypo7 = New System.Windows.Forms.TextBox
Me.Find21 = New System.Windows.Forms.PictureBox
Me.Eypo6 = New System.Windows.Forms.TextBox
Me.Find20 = New System.Windows.Forms.PictureBox
Me.Eypo5 = New System.Windows.Forms.TextBox
Me.Find19 = New System.Windows.Forms.PictureBox
Me.Eypo4 = New System.Windows.Forms.TextBox
Me.Find18 = New System.Windows.Forms.PictureBox
Me.Eypo3 = New System.Windows.Forms.TextBox
Me.Find17 = New System.Windows.Forms.PictureBox
Me.Eypo2 = New System.Windows.Forms.TextBox
Me.Find16 = New System.Windows.Forms.PictureBox
Me.Eypo1 = New System.Windows.Forms.TextBox
Me.Find15 = New System.Windows.Forms.PictureBox
Me.Eypo0 = New System.Windows.Forms.TextBox
Me.Find14 = New System.Windows.Forms.PictureBox
Me.Mypo9 = New System.Windows.Forms.TextBox
Me.Find13 = New System.Windows.Forms.PictureBox
Me.Mypo8 = New System.Windows.Forms.TextBox
Me.Find12 = New System.Windows.Forms.PictureBox
Me.Mypo7 = New System.Windows.Forms.TextBox
Me.Find11 = New System.Windows.Forms.PictureBox
Me.Mypo6 = New System.Windows.Forms.TextBox
Me.Find10 = New System.Windows.Forms.PictureBox
Me.Mypo5 = New System.Windows.Forms.TextBox
Me.Find9 = New System.Windows.Forms.PictureBox
Me.Mypo4 = New System.Windows.Forms.TextBox
Me.Find8 = New System.Windows.Forms.PictureBox
Me.Mypo3 = New System.Windows.Forms.TextBox
Me.Find7 = New System.Windows.Forms.PictureBox
Me.Mypo2 = New System.Windows.Forms.TextBox
Me.Find6 = New System.Windows.Forms.PictureBox
Me.Mypo1 = New System.Windows.Forms.TextBox
Me.Find5 = New System.Windows.Forms.PictureBox
Me.Mypo0 = New System.Windows.Forms.TextBox
Me.Find4 = New System.Windows.Forms.PictureBox
Me.DelBut = New System.Windows.Forms.Button
Me.ExitBut = New System.Windows.Forms.Button
Me.Find3 = New System.Windows.Forms.PictureBox
Me.ParCod = New System.Windows.Forms.TextBox
Me.Find2 = New System.Windows.Forms.PictureBox
Me.Pcode = New System.Windows.Forms.TextBox
Me.Find1 = New System.Windows.Forms.PictureBox
Me.Ccode2 = New System.Windows.Forms.TextBox
Me.SaveBut = New System.Windows.Forms.Button
Me.Find0 = New System.Windows.Forms.PictureBox
Me.Ccode1 = New System.Windows.Forms.TextBox
Me.Lbl4 = New System.Windows.Forms.Label
Me.ParPer = New System.Windows.Forms.Label
Me.Pname = New System.Windows.Forms.Label
Me.Cepon2 = New System.Windows.Forms.Label
Me.Cepon1 = New System.Windows.Forms.Label
Me.Lbl3 = New System.Windows.Forms.Label
Me.Lbl2 = New System.Windows.Forms.Label
Me.Lbl1 = New System.Windows.Forms.Label
Me.Lbl0 = New System.Windows.Forms.Label
Me.Eypo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.Mypo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
CType(Me.Find23, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Find22, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Find21, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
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
CType(Me.Eypo, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.Mypo, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout
Me.Eypo9.AcceptsReturn = true
Me.Eypo9.BackColor = System.Drawing.SystemColors.Window
Me.Eypo9.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo9.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo9.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo9, CType(9, Short))
Me.Eypo9.Location = New System.Drawing.Point(310, 276)
Me.Eypo9.MaxLength = 4
Me.Eypo9.Name = "Eypo9"
Me.Eypo9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo9.Size = New System.Drawing.Size(36, 15)
Me.Eypo9.TabIndex = 23
Me.Find23.BackColor = System.Drawing.SystemColors.Control
Me.Find23.Cursor = System.Windows.Forms.Cursors.Default
Me.Find23.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find23.Image = CType(resources.GetObject("Find23.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find23, CType(23, Short))
Me.Find23.Location = New System.Drawing.Point(289, 277)
Me.Find23.Name = "Find23"
Me.Find23.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find23.Size = New System.Drawing.Size(16, 16)
Me.Find23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find23.TabIndex = 59
Me.Find23.TabStop = false
Me.Eypo8.AcceptsReturn = true
Me.Eypo8.BackColor = System.Drawing.SystemColors.Window
Me.Eypo8.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo8.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo8.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo8, CType(8, Short))
Me.Eypo8.Location = New System.Drawing.Point(310, 255)
Me.Eypo8.MaxLength = 4
Me.Eypo8.Name = "Eypo8"
Me.Eypo8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo8.Size = New System.Drawing.Size(36, 15)
Me.Eypo8.TabIndex = 21
Me.Find22.BackColor = System.Drawing.SystemColors.Control
Me.Find22.Cursor = System.Windows.Forms.Cursors.Default
Me.Find22.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find22.Image = CType(resources.GetObject("Find22.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find22, CType(22, Short))
Me.Find22.Location = New System.Drawing.Point(289, 256)
Me.Find22.Name = "Find22"
Me.Find22.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find22.Size = New System.Drawing.Size(16, 16)
Me.Find22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find22.TabIndex = 58
Me.Find22.TabStop = false
Me.Eypo7.AcceptsReturn = true
Me.Eypo7.BackColor = System.Drawing.SystemColors.Window
Me.Eypo7.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo7.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo7.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo7, CType(7, Short))
Me.Eypo7.Location = New System.Drawing.Point(310, 234)
Me.Eypo7.MaxLength = 4
Me.Eypo7.Name = "Eypo7"
Me.Eypo7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo7.Size = New System.Drawing.Size(36, 15)
Me.Eypo7.TabIndex = 19
Me.Find21.BackColor = System.Drawing.SystemColors.Control
Me.Find21.Cursor = System.Windows.Forms.Cursors.Default
Me.Find21.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find21.Image = CType(resources.GetObject("Find21.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find21, CType(21, Short))
Me.Find21.Location = New System.Drawing.Point(289, 235)
Me.Find21.Name = "Find21"
Me.Find21.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find21.Size = New System.Drawing.Size(16, 16)
Me.Find21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find21.TabIndex = 57
Me.Find21.TabStop = false
Me.Eypo6.AcceptsReturn = true
Me.Eypo6.BackColor = System.Drawing.SystemColors.Window
Me.Eypo6.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo6.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo6.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo6, CType(6, Short))
Me.Eypo6.Location = New System.Drawing.Point(310, 213)
Me.Eypo6.MaxLength = 4
Me.Eypo6.Name = "Eypo6"
Me.Eypo6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo6.Size = New System.Drawing.Size(36, 15)
Me.Eypo6.TabIndex = 17
Me.Find20.BackColor = System.Drawing.SystemColors.Control
Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find20.Image = CType(resources.GetObject("Find20.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find20, CType(20, Short))
Me.Find20.Location = New System.Drawing.Point(289, 214)
Me.Find20.Name = "Find20"
Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find20.Size = New System.Drawing.Size(16, 16)
Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find20.TabIndex = 56
Me.Find20.TabStop = false
Me.Eypo5.AcceptsReturn = true
Me.Eypo5.BackColor = System.Drawing.SystemColors.Window
Me.Eypo5.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo5.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo5, CType(5, Short))
Me.Eypo5.Location = New System.Drawing.Point(310, 192)
Me.Eypo5.MaxLength = 4
Me.Eypo5.Name = "Eypo5"
Me.Eypo5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo5.Size = New System.Drawing.Size(36, 15)
Me.Eypo5.TabIndex = 15
Me.Find19.BackColor = System.Drawing.SystemColors.Control
Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find19.Image = CType(resources.GetObject("Find19.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find19, CType(19, Short))
Me.Find19.Location = New System.Drawing.Point(289, 193)
Me.Find19.Name = "Find19"
Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find19.Size = New System.Drawing.Size(16, 16)
Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find19.TabIndex = 55
Me.Find19.TabStop = false
Me.Eypo4.AcceptsReturn = true
Me.Eypo4.BackColor = System.Drawing.SystemColors.Window
Me.Eypo4.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo4.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo4.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo4, CType(4, Short))
Me.Eypo4.Location = New System.Drawing.Point(310, 171)
Me.Eypo4.MaxLength = 4
Me.Eypo4.Name = "Eypo4"
Me.Eypo4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo4.Size = New System.Drawing.Size(36, 15)
Me.Eypo4.TabIndex = 13
Me.Find18.BackColor = System.Drawing.SystemColors.Control
Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find18.Image = CType(resources.GetObject("Find18.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find18, CType(18, Short))
Me.Find18.Location = New System.Drawing.Point(289, 172)
Me.Find18.Name = "Find18"
Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find18.Size = New System.Drawing.Size(16, 16)
Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find18.TabIndex = 54
Me.Find18.TabStop = false
Me.Eypo3.AcceptsReturn = true
Me.Eypo3.BackColor = System.Drawing.SystemColors.Window
Me.Eypo3.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo3, CType(3, Short))
Me.Eypo3.Location = New System.Drawing.Point(310, 150)
Me.Eypo3.MaxLength = 4
Me.Eypo3.Name = "Eypo3"
Me.Eypo3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo3.Size = New System.Drawing.Size(36, 15)
Me.Eypo3.TabIndex = 11
Me.Find17.BackColor = System.Drawing.SystemColors.Control
Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find17.Image = CType(resources.GetObject("Find17.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find17, CType(17, Short))
Me.Find17.Location = New System.Drawing.Point(289, 151)
Me.Find17.Name = "Find17"
Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find17.Size = New System.Drawing.Size(16, 16)
Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find17.TabIndex = 53
Me.Find17.TabStop = false
Me.Eypo2.AcceptsReturn = true
Me.Eypo2.BackColor = System.Drawing.SystemColors.Window
Me.Eypo2.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo2, CType(2, Short))
Me.Eypo2.Location = New System.Drawing.Point(310, 129)
Me.Eypo2.MaxLength = 4
Me.Eypo2.Name = "Eypo2"
Me.Eypo2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo2.Size = New System.Drawing.Size(36, 15)
Me.Eypo2.TabIndex = 9
Me.Find16.BackColor = System.Drawing.SystemColors.Control
Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find16.Image = CType(resources.GetObject("Find16.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find16, CType(16, Short))
Me.Find16.Location = New System.Drawing.Point(289, 130)
Me.Find16.Name = "Find16"
Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find16.Size = New System.Drawing.Size(16, 16)
Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find16.TabIndex = 52
Me.Find16.TabStop = false
Me.Eypo1.AcceptsReturn = true
Me.Eypo1.BackColor = System.Drawing.SystemColors.Window
Me.Eypo1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo1, CType(1, Short))
Me.Eypo1.Location = New System.Drawing.Point(310, 108)
Me.Eypo1.MaxLength = 4
Me.Eypo1.Name = "Eypo1"
Me.Eypo1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo1.Size = New System.Drawing.Size(36, 15)
Me.Eypo1.TabIndex = 7
Me.Find15.BackColor = System.Drawing.SystemColors.Control
Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find15.Image = CType(resources.GetObject("Find15.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find15, CType(15, Short))
Me.Find15.Location = New System.Drawing.Point(289, 109)
Me.Find15.Name = "Find15"
Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find15.Size = New System.Drawing.Size(16, 16)
Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find15.TabIndex = 51
Me.Find15.TabStop = false
Me.Eypo0.AcceptsReturn = true
Me.Eypo0.BackColor = System.Drawing.SystemColors.Window
Me.Eypo0.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Eypo0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Eypo0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Eypo.SetIndex(Me.Eypo0, CType(0, Short))
Me.Eypo0.Location = New System.Drawing.Point(310, 87)
Me.Eypo0.MaxLength = 4
Me.Eypo0.Name = "Eypo0"
Me.Eypo0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Eypo0.Size = New System.Drawing.Size(36, 15)
Me.Eypo0.TabIndex = 5
Me.Find14.BackColor = System.Drawing.SystemColors.Control
Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find14.Image = CType(resources.GetObject("Find14.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find14, CType(14, Short))
Me.Find14.Location = New System.Drawing.Point(289, 88)
Me.Find14.Name = "Find14"
Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find14.Size = New System.Drawing.Size(16, 16)
Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find14.TabIndex = 50
Me.Find14.TabStop = false
Me.Mypo9.AcceptsReturn = true
Me.Mypo9.BackColor = System.Drawing.SystemColors.Window
Me.Mypo9.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo9.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo9.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo9, CType(9, Short))
Me.Mypo9.Location = New System.Drawing.Point(217, 276)
Me.Mypo9.MaxLength = 4
Me.Mypo9.Name = "Mypo9"
Me.Mypo9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo9.Size = New System.Drawing.Size(36, 15)
Me.Mypo9.TabIndex = 22
Me.Find13.BackColor = System.Drawing.SystemColors.Control
Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find13.Image = CType(resources.GetObject("Find13.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find13, CType(13, Short))
Me.Find13.Location = New System.Drawing.Point(198, 277)
Me.Find13.Name = "Find13"
Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find13.Size = New System.Drawing.Size(16, 16)
Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find13.TabIndex = 49
Me.Find13.TabStop = false
Me.Mypo8.AcceptsReturn = true
Me.Mypo8.BackColor = System.Drawing.SystemColors.Window
Me.Mypo8.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo8.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo8.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo8, CType(8, Short))
Me.Mypo8.Location = New System.Drawing.Point(217, 255)
Me.Mypo8.MaxLength = 4
Me.Mypo8.Name = "Mypo8"
Me.Mypo8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo8.Size = New System.Drawing.Size(36, 15)
Me.Mypo8.TabIndex = 20
Me.Find12.BackColor = System.Drawing.SystemColors.Control
Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find12.Image = CType(resources.GetObject("Find12.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find12, CType(12, Short))
Me.Find12.Location = New System.Drawing.Point(198, 256)
Me.Find12.Name = "Find12"
Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find12.Size = New System.Drawing.Size(16, 16)
Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find12.TabIndex = 48
Me.Find12.TabStop = false
Me.Mypo7.AcceptsReturn = true
Me.Mypo7.BackColor = System.Drawing.SystemColors.Window
Me.Mypo7.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo7.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo7.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo7, CType(7, Short))
Me.Mypo7.Location = New System.Drawing.Point(217, 234)
Me.Mypo7.MaxLength = 4
Me.Mypo7.Name = "Mypo7"
Me.Mypo7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo7.Size = New System.Drawing.Size(36, 15)
Me.Mypo7.TabIndex = 18
Me.Find11.BackColor = System.Drawing.SystemColors.Control
Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find11.Image = CType(resources.GetObject("Find11.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find11, CType(11, Short))
Me.Find11.Location = New System.Drawing.Point(198, 235)
Me.Find11.Name = "Find11"
Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find11.Size = New System.Drawing.Size(16, 16)
Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find11.TabIndex = 47
Me.Find11.TabStop = false
Me.Mypo6.AcceptsReturn = true
Me.Mypo6.BackColor = System.Drawing.SystemColors.Window
Me.Mypo6.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo6.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo6.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo6, CType(6, Short))
Me.Mypo6.Location = New System.Drawing.Point(217, 213)
Me.Mypo6.MaxLength = 4
Me.Mypo6.Name = "Mypo6"
Me.Mypo6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo6.Size = New System.Drawing.Size(36, 15)
Me.Mypo6.TabIndex = 16
Me.Find10.BackColor = System.Drawing.SystemColors.Control
Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find10.Image = CType(resources.GetObject("Find10.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find10, CType(10, Short))
Me.Find10.Location = New System.Drawing.Point(198, 214)
Me.Find10.Name = "Find10"
Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find10.Size = New System.Drawing.Size(16, 16)
Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find10.TabIndex = 46
Me.Find10.TabStop = false
Me.Mypo5.AcceptsReturn = true
Me.Mypo5.BackColor = System.Drawing.SystemColors.Window
Me.Mypo5.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo5.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo5.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo5, CType(5, Short))
Me.Mypo5.Location = New System.Drawing.Point(217, 192)
Me.Mypo5.MaxLength = 4
Me.Mypo5.Name = "Mypo5"
Me.Mypo5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo5.Size = New System.Drawing.Size(36, 15)
Me.Mypo5.TabIndex = 14
Me.Find9.BackColor = System.Drawing.SystemColors.Control
Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find9.Image = CType(resources.GetObject("Find9.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find9, CType(9, Short))
Me.Find9.Location = New System.Drawing.Point(198, 193)
Me.Find9.Name = "Find9"
Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find9.Size = New System.Drawing.Size(16, 16)
Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find9.TabIndex = 45
Me.Find9.TabStop = false
Me.Mypo4.AcceptsReturn = true
Me.Mypo4.BackColor = System.Drawing.SystemColors.Window
Me.Mypo4.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo4.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo4.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo4, CType(4, Short))
Me.Mypo4.Location = New System.Drawing.Point(217, 171)
Me.Mypo4.MaxLength = 4
Me.Mypo4.Name = "Mypo4"
Me.Mypo4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo4.Size = New System.Drawing.Size(36, 15)
Me.Mypo4.TabIndex = 12
Me.Find8.BackColor = System.Drawing.SystemColors.Control
Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find8.Image = CType(resources.GetObject("Find8.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find8, CType(8, Short))
Me.Find8.Location = New System.Drawing.Point(198, 172)
Me.Find8.Name = "Find8"
Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find8.Size = New System.Drawing.Size(16, 16)
Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find8.TabIndex = 44
Me.Find8.TabStop = false
Me.Mypo3.AcceptsReturn = true
Me.Mypo3.BackColor = System.Drawing.SystemColors.Window
Me.Mypo3.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo3.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo3, CType(3, Short))
Me.Mypo3.Location = New System.Drawing.Point(217, 150)
Me.Mypo3.MaxLength = 4
Me.Mypo3.Name = "Mypo3"
Me.Mypo3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo3.Size = New System.Drawing.Size(36, 15)
Me.Mypo3.TabIndex = 10
Me.Find7.BackColor = System.Drawing.SystemColors.Control
Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find7.Image = CType(resources.GetObject("Find7.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find7, CType(7, Short))
Me.Find7.Location = New System.Drawing.Point(198, 151)
Me.Find7.Name = "Find7"
Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find7.Size = New System.Drawing.Size(16, 16)
Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find7.TabIndex = 43
Me.Find7.TabStop = false
Me.Mypo2.AcceptsReturn = true
Me.Mypo2.BackColor = System.Drawing.SystemColors.Window
Me.Mypo2.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo2, CType(2, Short))
Me.Mypo2.Location = New System.Drawing.Point(217, 129)
Me.Mypo2.MaxLength = 4
Me.Mypo2.Name = "Mypo2"
Me.Mypo2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo2.Size = New System.Drawing.Size(36, 15)
Me.Mypo2.TabIndex = 8
Me.Find6.BackColor = System.Drawing.SystemColors.Control
Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find6.Image = CType(resources.GetObject("Find6.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find6, CType(6, Short))
Me.Find6.Location = New System.Drawing.Point(198, 130)
Me.Find6.Name = "Find6"
Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find6.Size = New System.Drawing.Size(16, 16)
Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find6.TabIndex = 42
Me.Find6.TabStop = false
Me.Mypo1.AcceptsReturn = true
Me.Mypo1.BackColor = System.Drawing.SystemColors.Window
Me.Mypo1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo1, CType(1, Short))
Me.Mypo1.Location = New System.Drawing.Point(217, 108)
Me.Mypo1.MaxLength = 4
Me.Mypo1.Name = "Mypo1"
Me.Mypo1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo1.Size = New System.Drawing.Size(36, 15)
Me.Mypo1.TabIndex = 6
Me.Find5.BackColor = System.Drawing.SystemColors.Control
Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find5.Image = CType(resources.GetObject("Find5.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find5, CType(5, Short))
Me.Find5.Location = New System.Drawing.Point(198, 109)
Me.Find5.Name = "Find5"
Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find5.Size = New System.Drawing.Size(16, 16)
Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find5.TabIndex = 41
Me.Find5.TabStop = false
Me.Mypo0.AcceptsReturn = true
Me.Mypo0.BackColor = System.Drawing.SystemColors.Window
Me.Mypo0.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Mypo0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Mypo0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Mypo.SetIndex(Me.Mypo0, CType(0, Short))
Me.Mypo0.Location = New System.Drawing.Point(217, 87)
Me.Mypo0.MaxLength = 4
Me.Mypo0.Name = "Mypo0"
Me.Mypo0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Mypo0.Size = New System.Drawing.Size(36, 15)
Me.Mypo0.TabIndex = 4
Me.Find4.BackColor = System.Drawing.SystemColors.Control
Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find4.Image = CType(resources.GetObject("Find4.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find4, CType(4, Short))
Me.Find4.Location = New System.Drawing.Point(198, 88)
Me.Find4.Name = "Find4"
Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find4.Size = New System.Drawing.Size(16, 16)
Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find4.TabIndex = 39
Me.Find4.TabStop = false
Me.DelBut.BackColor = System.Drawing.SystemColors.Control
Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.DelBut.Location = New System.Drawing.Point(623, 252)
Me.DelBut.Name = "DelBut"
Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.DelBut.Size = New System.Drawing.Size(83, 22)
Me.DelBut.TabIndex = 25
Me.DelBut.Text = "Διαγραφή"
Me.DelBut.UseVisualStyleBackColor = false
Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.ExitBut.Location = New System.Drawing.Point(623, 273)
Me.ExitBut.Name = "ExitBut"
Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ExitBut.Size = New System.Drawing.Size(83, 22)
Me.ExitBut.TabIndex = 26
Me.ExitBut.Text = "Έξοδος"
Me.ExitBut.UseVisualStyleBackColor = false
Me.Find3.BackColor = System.Drawing.SystemColors.Control
Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find3.Image = CType(resources.GetObject("Find3.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find3, CType(3, Short))
Me.Find3.Location = New System.Drawing.Point(198, 68)
Me.Find3.Name = "Find3"
Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find3.Size = New System.Drawing.Size(16, 16)
Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find3.TabIndex = 31
Me.Find3.TabStop = false
Me.ParCod.AcceptsReturn = true
Me.ParCod.BackColor = System.Drawing.SystemColors.Window
Me.ParCod.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.ParCod.Cursor = System.Windows.Forms.Cursors.IBeam
Me.ParCod.ForeColor = System.Drawing.SystemColors.WindowText
Me.ParCod.Location = New System.Drawing.Point(217, 66)
Me.ParCod.MaxLength = 2
Me.ParCod.Name = "ParCod"
Me.ParCod.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ParCod.Size = New System.Drawing.Size(18, 15)
Me.ParCod.TabIndex = 3
Me.Find2.BackColor = System.Drawing.SystemColors.Control
Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find2.Image = CType(resources.GetObject("Find2.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find2, CType(2, Short))
Me.Find2.Location = New System.Drawing.Point(198, 47)
Me.Find2.Name = "Find2"
Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find2.Size = New System.Drawing.Size(16, 16)
Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find2.TabIndex = 29
Me.Find2.TabStop = false
Me.Pcode.AcceptsReturn = true
Me.Pcode.BackColor = System.Drawing.SystemColors.Window
Me.Pcode.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Pcode.ForeColor = System.Drawing.SystemColors.WindowText
Me.Pcode.Location = New System.Drawing.Point(217, 45)
Me.Pcode.MaxLength = 10
Me.Pcode.Name = "Pcode"
Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Pcode.Size = New System.Drawing.Size(90, 15)
Me.Pcode.TabIndex = 2
Me.Find1.BackColor = System.Drawing.SystemColors.Control
Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find1.Image = CType(resources.GetObject("Find1.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find1, CType(1, Short))
Me.Find1.Location = New System.Drawing.Point(198, 26)
Me.Find1.Name = "Find1"
Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find1.Size = New System.Drawing.Size(16, 16)
Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find1.TabIndex = 27
Me.Find1.TabStop = false
Me.Ccode2.AcceptsReturn = true
Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Ccode2.Location = New System.Drawing.Point(217, 24)
Me.Ccode2.MaxLength = 10
Me.Ccode2.Name = "Ccode2"
Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Ccode2.Size = New System.Drawing.Size(90, 15)
Me.Ccode2.TabIndex = 1
Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.SaveBut.Location = New System.Drawing.Point(623, 231)
Me.SaveBut.Name = "SaveBut"
Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.SaveBut.Size = New System.Drawing.Size(83, 22)
Me.SaveBut.TabIndex = 24
Me.SaveBut.Text = "Εγγραφή"
Me.SaveBut.UseVisualStyleBackColor = false
Me.Find0.BackColor = System.Drawing.SystemColors.Control
Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find0.Image = CType(resources.GetObject("Find0.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find0, CType(0, Short))
Me.Find0.Location = New System.Drawing.Point(198, 5)
Me.Find0.Name = "Find0"
Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find0.Size = New System.Drawing.Size(16, 16)
Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find0.TabIndex = 24
Me.Find0.TabStop = false
Me.Ccode1.AcceptsReturn = true
Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Ccode1.Location = New System.Drawing.Point(217, 3)
Me.Ccode1.MaxLength = 10
Me.Ccode1.Name = "Ccode1"
Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Ccode1.Size = New System.Drawing.Size(90, 15)
Me.Ccode1.TabIndex = 0
Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
Me.Lbl4.Location = New System.Drawing.Point(4, 87)
Me.Lbl4.Name = "Lbl4"
Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl4.Size = New System.Drawing.Size(192, 18)
Me.Lbl4.TabIndex = 40
Me.Lbl4.Text = "Υποκ. Μισθοδ./Εσόδων:"
Me.ParPer.BackColor = System.Drawing.SystemColors.Window
Me.ParPer.Cursor = System.Windows.Forms.Cursors.Default
Me.ParPer.ForeColor = System.Drawing.SystemColors.ControlText
Me.ParPer.Location = New System.Drawing.Point(310, 66)
Me.ParPer.Name = "ParPer"
Me.ParPer.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ParPer.Size = New System.Drawing.Size(270, 18)
Me.ParPer.TabIndex = 36
Me.Pname.BackColor = System.Drawing.SystemColors.Window
Me.Pname.Cursor = System.Windows.Forms.Cursors.Default
Me.Pname.ForeColor = System.Drawing.SystemColors.ControlText
Me.Pname.Location = New System.Drawing.Point(310, 45)
Me.Pname.Name = "Pname"
Me.Pname.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Pname.Size = New System.Drawing.Size(360, 18)
Me.Pname.TabIndex = 35
Me.Cepon2.BackColor = System.Drawing.SystemColors.Window
Me.Cepon2.Cursor = System.Windows.Forms.Cursors.Default
Me.Cepon2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Cepon2.Location = New System.Drawing.Point(310, 24)
Me.Cepon2.Name = "Cepon2"
Me.Cepon2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cepon2.Size = New System.Drawing.Size(395, 18)
Me.Cepon2.TabIndex = 34
Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
Me.Cepon1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Cepon1.Location = New System.Drawing.Point(310, 3)
Me.Cepon1.Name = "Cepon1"
Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cepon1.Size = New System.Drawing.Size(395, 18)
Me.Cepon1.TabIndex = 33
Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
Me.Lbl3.Location = New System.Drawing.Point(4, 66)
Me.Lbl3.Name = "Lbl3"
Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl3.Size = New System.Drawing.Size(192, 18)
Me.Lbl3.TabIndex = 32
Me.Lbl3.Text = "Παραστατικό:"
Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
Me.Lbl2.Location = New System.Drawing.Point(4, 45)
Me.Lbl2.Name = "Lbl2"
Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl2.Size = New System.Drawing.Size(192, 18)
Me.Lbl2.TabIndex = 30
Me.Lbl2.Text = "Προμηθευτής:"
Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
Me.Lbl1.Location = New System.Drawing.Point(4, 24)
Me.Lbl1.Name = "Lbl1"
Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl1.Size = New System.Drawing.Size(192, 18)
Me.Lbl1.TabIndex = 28
Me.Lbl1.Text = "Εταιρεία Εσόδων-Εξόδων:"
Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
Me.Lbl0.Location = New System.Drawing.Point(4, 3)
Me.Lbl0.Name = "Lbl0"
Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl0.Size = New System.Drawing.Size(192, 18)
Me.Lbl0.TabIndex = 26
Me.Lbl0.Text = "Εταιρεία Μισθοδοσίας:"
Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(708, 296)
Me.Controls.Add(Me.Eypo9)
Me.Controls.Add(Me.Find23)
Me.Controls.Add(Me.Eypo8)
Me.Controls.Add(Me.Find22)
Me.Controls.Add(Me.Eypo7)
Me.Controls.Add(Me.Find21)
Me.Controls.Add(Me.Eypo6)
Me.Controls.Add(Me.Find20)
Me.Controls.Add(Me.Eypo5)
Me.Controls.Add(Me.Find19)
Me.Controls.Add(Me.Eypo4)
Me.Controls.Add(Me.Find18)
Me.Controls.Add(Me.Eypo3)
Me.Controls.Add(Me.Find17)
Me.Controls.Add(Me.Eypo2)
Me.Controls.Add(Me.Find16)
Me.Controls.Add(Me.Eypo1)
Me.Controls.Add(Me.Find15)
Me.Controls.Add(Me.Eypo0)
Me.Controls.Add(Me.Find14)
Me.Controls.Add(Me.Mypo9)
Me.Controls.Add(Me.Find13)
Me.Controls.Add(Me.Mypo8)
Me.Controls.Add(Me.Find12)
Me.Controls.Add(Me.Mypo7)
Me.Controls.Add(Me.Find11)
Me.Controls.Add(Me.Mypo6)
Me.Controls.Add(Me.Find10)
Me.Controls.Add(Me.Mypo5)
Me.Controls.Add(Me.Find9)
Me.Controls.Add(Me.Mypo4)
Me.Controls.Add(Me.Find8)
Me.Controls.Add(Me.Mypo3)
Me.Controls.Add(Me.Find7)
Me.Controls.Add(Me.Mypo2)
Me.Controls.Add(Me.Find6)
Me.Controls.Add(Me.Mypo1)
Me.Controls.Add(Me.Find5)
Me.Controls.Add(Me.Mypo0)
Me.Controls.Add(Me.Find4)
Me.Controls.Add(Me.DelBut)
Me.Controls.Add(Me.ExitBut)
Me.Controls.Add(Me.Find3)
Me.Controls.Add(Me.ParCod)
Me.Controls.Add(Me.Find2)
Me.Controls.Add(Me.Pcode)
Me.Controls.Add(Me.Find1)
Me.Controls.Add(Me.Ccode2)
Me.Controls.Add(Me.SaveBut)
Me.Controls.Add(Me.Find0)
Me.Controls.Add(Me.Ccode1)
Me.Controls.Add(Me.Lbl4)
Me.Controls.Add(Me.ParPer)
Me.Controls.Add(Me.Pname)
Me.Controls.Add(Me.Cepon2)
Me.Controls.Add(Me.Cepon1)
Me.Controls.Add(Me.Lbl3)
Me.Controls.Add(Me.Lbl2)
Me.Controls.Add(Me.Lbl1)
Me.Controls.Add(Me.Lbl0)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161,Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = true
Me.Location = New System.Drawing.Point(3, 25)
Me.MaximizeBox = false
Me.Name = "MisEsoDt"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Σύνδεση Εταιρειών"
CType(Me.Find23, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find22, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find21, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Eypo, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Mypo, System.ComponentModel.ISupportInitialize).EndInit
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
#End Region
End Class
