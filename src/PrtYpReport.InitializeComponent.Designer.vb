Partial Class PrtYpReport
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtYpReport))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.Eos8 = New System.Windows.Forms.TextBox
		Me.Apo8 = New System.Windows.Forms.TextBox
		Me.FldFilt8 = New System.Windows.Forms.TextBox
		Me.Find10 = New System.Windows.Forms.PictureBox
		Me.Eos7 = New System.Windows.Forms.TextBox
		Me.Apo7 = New System.Windows.Forms.TextBox
		Me.FldFilt7 = New System.Windows.Forms.TextBox
		Me.Find9 = New System.Windows.Forms.PictureBox
		Me.Eos6 = New System.Windows.Forms.TextBox
		Me.Apo6 = New System.Windows.Forms.TextBox
		Me.FldFilt6 = New System.Windows.Forms.TextBox
		Me.Find8 = New System.Windows.Forms.PictureBox
		Me.Eos5 = New System.Windows.Forms.TextBox
		Me.Apo5 = New System.Windows.Forms.TextBox
		Me.FldFilt5 = New System.Windows.Forms.TextBox
		Me.Find7 = New System.Windows.Forms.PictureBox
		Me.Eos4 = New System.Windows.Forms.TextBox
		Me.Apo4 = New System.Windows.Forms.TextBox
		Me.FldFilt4 = New System.Windows.Forms.TextBox
		Me.Find5 = New System.Windows.Forms.PictureBox
		Me.Eos3 = New System.Windows.Forms.TextBox
		Me.Apo3 = New System.Windows.Forms.TextBox
		Me.FldFilt3 = New System.Windows.Forms.TextBox
		Me.Find4 = New System.Windows.Forms.PictureBox
		Me.Msk2 = New System.Windows.Forms.TextBox
		Me.Eos2 = New System.Windows.Forms.TextBox
		Me.Apo2 = New System.Windows.Forms.TextBox
		Me.FldFilt2 = New System.Windows.Forms.TextBox
		Me.Find3 = New System.Windows.Forms.PictureBox
		Me.Msk1 = New System.Windows.Forms.TextBox
		Me.Eos1 = New System.Windows.Forms.TextBox
		Me.Apo1 = New System.Windows.Forms.TextBox
		Me.FldFilt1 = New System.Windows.Forms.TextBox
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Msk0 = New System.Windows.Forms.TextBox
		Me.Eos0 = New System.Windows.Forms.TextBox
		Me.Apo0 = New System.Windows.Forms.TextBox
		Me.FldFilt0 = New System.Windows.Forms.TextBox
		Me.Find6 = New System.Windows.Forms.PictureBox
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Ccode2 = New System.Windows.Forms.TextBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Ccode1 = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Ccode0 = New System.Windows.Forms.TextBox
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Cepon1 = New System.Windows.Forms.Label
		Me.Cepon0 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Apo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Eos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.FldFilt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Msk = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		Me.Frame1.SuspendLayout()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Apo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eos, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.FldFilt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Msk, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.Eos8)
		Me.Frame1.Controls.Add(Me.Apo8)
		Me.Frame1.Controls.Add(Me.FldFilt8)
		Me.Frame1.Controls.Add(Me.Find10)
		Me.Frame1.Controls.Add(Me.Eos7)
		Me.Frame1.Controls.Add(Me.Apo7)
		Me.Frame1.Controls.Add(Me.FldFilt7)
		Me.Frame1.Controls.Add(Me.Find9)
		Me.Frame1.Controls.Add(Me.Eos6)
		Me.Frame1.Controls.Add(Me.Apo6)
		Me.Frame1.Controls.Add(Me.FldFilt6)
		Me.Frame1.Controls.Add(Me.Find8)
		Me.Frame1.Controls.Add(Me.Eos5)
		Me.Frame1.Controls.Add(Me.Apo5)
		Me.Frame1.Controls.Add(Me.FldFilt5)
		Me.Frame1.Controls.Add(Me.Find7)
		Me.Frame1.Controls.Add(Me.Eos4)
		Me.Frame1.Controls.Add(Me.Apo4)
		Me.Frame1.Controls.Add(Me.FldFilt4)
		Me.Frame1.Controls.Add(Me.Find5)
		Me.Frame1.Controls.Add(Me.Eos3)
		Me.Frame1.Controls.Add(Me.Apo3)
		Me.Frame1.Controls.Add(Me.FldFilt3)
		Me.Frame1.Controls.Add(Me.Find4)
		Me.Frame1.Controls.Add(Me.Msk2)
		Me.Frame1.Controls.Add(Me.Eos2)
		Me.Frame1.Controls.Add(Me.Apo2)
		Me.Frame1.Controls.Add(Me.FldFilt2)
		Me.Frame1.Controls.Add(Me.Find3)
		Me.Frame1.Controls.Add(Me.Msk1)
		Me.Frame1.Controls.Add(Me.Eos1)
		Me.Frame1.Controls.Add(Me.Apo1)
		Me.Frame1.Controls.Add(Me.FldFilt1)
		Me.Frame1.Controls.Add(Me.Find2)
		Me.Frame1.Controls.Add(Me.Msk0)
		Me.Frame1.Controls.Add(Me.Eos0)
		Me.Frame1.Controls.Add(Me.Apo0)
		Me.Frame1.Controls.Add(Me.FldFilt0)
		Me.Frame1.Controls.Add(Me.Find6)
		Me.Frame1.Controls.Add(Me.Lbl3)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(3, 108)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(680, 221)
		Me.Frame1.TabIndex = 41
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Επιλογή Φίλτρων Πεδίων"
		'
		'Eos8
		'
		Me.Eos8.AcceptsReturn = True
		Me.Eos8.BackColor = System.Drawing.SystemColors.Window
		Me.Eos8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos8, CType(8, Short))
		Me.Eos8.Location = New System.Drawing.Point(405, 201)
		Me.Eos8.MaxLength = 10
		Me.Eos8.Name = "Eos8"
		Me.Eos8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos8.Size = New System.Drawing.Size(99, 15)
		Me.Eos8.TabIndex = 32
		'
		'Apo8
		'
		Me.Apo8.AcceptsReturn = True
		Me.Apo8.BackColor = System.Drawing.SystemColors.Window
		Me.Apo8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo8, CType(8, Short))
		Me.Apo8.Location = New System.Drawing.Point(256, 201)
		Me.Apo8.MaxLength = 10
		Me.Apo8.Name = "Apo8"
		Me.Apo8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo8.Size = New System.Drawing.Size(99, 15)
		Me.Apo8.TabIndex = 31
		'
		'FldFilt8
		'
		Me.FldFilt8.AcceptsReturn = True
		Me.FldFilt8.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt8, CType(8, Short))
		Me.FldFilt8.Location = New System.Drawing.Point(24, 201)
		Me.FldFilt8.MaxLength = 20
		Me.FldFilt8.Name = "FldFilt8"
		Me.FldFilt8.ReadOnly = True
		Me.FldFilt8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt8.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt8.TabIndex = 30
		'
		'Find10
		'
		Me.Find10.BackColor = System.Drawing.SystemColors.Control
		Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find10, CType(10, Short))
		Me.Find10.Location = New System.Drawing.Point(3, 201)
		Me.Find10.Name = "Find10"
		Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find10.Size = New System.Drawing.Size(16, 16)
		Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find10.TabIndex = 51
		Me.Find10.TabStop = False
		'
		'Eos7
		'
		Me.Eos7.AcceptsReturn = True
		Me.Eos7.BackColor = System.Drawing.SystemColors.Window
		Me.Eos7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos7, CType(7, Short))
		Me.Eos7.Location = New System.Drawing.Point(405, 180)
		Me.Eos7.MaxLength = 10
		Me.Eos7.Name = "Eos7"
		Me.Eos7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos7.Size = New System.Drawing.Size(99, 15)
		Me.Eos7.TabIndex = 29
		'
		'Apo7
		'
		Me.Apo7.AcceptsReturn = True
		Me.Apo7.BackColor = System.Drawing.SystemColors.Window
		Me.Apo7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo7, CType(7, Short))
		Me.Apo7.Location = New System.Drawing.Point(256, 180)
		Me.Apo7.MaxLength = 10
		Me.Apo7.Name = "Apo7"
		Me.Apo7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo7.Size = New System.Drawing.Size(99, 15)
		Me.Apo7.TabIndex = 28
		'
		'FldFilt7
		'
		Me.FldFilt7.AcceptsReturn = True
		Me.FldFilt7.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt7, CType(7, Short))
		Me.FldFilt7.Location = New System.Drawing.Point(24, 180)
		Me.FldFilt7.MaxLength = 20
		Me.FldFilt7.Name = "FldFilt7"
		Me.FldFilt7.ReadOnly = True
		Me.FldFilt7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt7.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt7.TabIndex = 27
		'
		'Find9
		'
		Me.Find9.BackColor = System.Drawing.SystemColors.Control
		Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find9, CType(9, Short))
		Me.Find9.Location = New System.Drawing.Point(3, 180)
		Me.Find9.Name = "Find9"
		Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find9.Size = New System.Drawing.Size(16, 16)
		Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find9.TabIndex = 50
		Me.Find9.TabStop = False
		'
		'Eos6
		'
		Me.Eos6.AcceptsReturn = True
		Me.Eos6.BackColor = System.Drawing.SystemColors.Window
		Me.Eos6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos6, CType(6, Short))
		Me.Eos6.Location = New System.Drawing.Point(405, 159)
		Me.Eos6.MaxLength = 10
		Me.Eos6.Name = "Eos6"
		Me.Eos6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos6.Size = New System.Drawing.Size(99, 15)
		Me.Eos6.TabIndex = 26
		'
		'Apo6
		'
		Me.Apo6.AcceptsReturn = True
		Me.Apo6.BackColor = System.Drawing.SystemColors.Window
		Me.Apo6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo6, CType(6, Short))
		Me.Apo6.Location = New System.Drawing.Point(256, 159)
		Me.Apo6.MaxLength = 10
		Me.Apo6.Name = "Apo6"
		Me.Apo6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo6.Size = New System.Drawing.Size(99, 15)
		Me.Apo6.TabIndex = 25
		'
		'FldFilt6
		'
		Me.FldFilt6.AcceptsReturn = True
		Me.FldFilt6.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt6, CType(6, Short))
		Me.FldFilt6.Location = New System.Drawing.Point(24, 159)
		Me.FldFilt6.MaxLength = 20
		Me.FldFilt6.Name = "FldFilt6"
		Me.FldFilt6.ReadOnly = True
		Me.FldFilt6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt6.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt6.TabIndex = 24
		'
		'Find8
		'
		Me.Find8.BackColor = System.Drawing.SystemColors.Control
		Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find8, CType(8, Short))
		Me.Find8.Location = New System.Drawing.Point(3, 159)
		Me.Find8.Name = "Find8"
		Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find8.Size = New System.Drawing.Size(16, 16)
		Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find8.TabIndex = 49
		Me.Find8.TabStop = False
		'
		'Eos5
		'
		Me.Eos5.AcceptsReturn = True
		Me.Eos5.BackColor = System.Drawing.SystemColors.Window
		Me.Eos5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos5, CType(5, Short))
		Me.Eos5.Location = New System.Drawing.Point(405, 138)
		Me.Eos5.MaxLength = 10
		Me.Eos5.Name = "Eos5"
		Me.Eos5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos5.Size = New System.Drawing.Size(99, 15)
		Me.Eos5.TabIndex = 23
		Me.Eos5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Apo5
		'
		Me.Apo5.AcceptsReturn = True
		Me.Apo5.BackColor = System.Drawing.SystemColors.Window
		Me.Apo5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo5, CType(5, Short))
		Me.Apo5.Location = New System.Drawing.Point(256, 138)
		Me.Apo5.MaxLength = 10
		Me.Apo5.Name = "Apo5"
		Me.Apo5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo5.Size = New System.Drawing.Size(99, 15)
		Me.Apo5.TabIndex = 22
		Me.Apo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'FldFilt5
		'
		Me.FldFilt5.AcceptsReturn = True
		Me.FldFilt5.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt5, CType(5, Short))
		Me.FldFilt5.Location = New System.Drawing.Point(24, 138)
		Me.FldFilt5.MaxLength = 20
		Me.FldFilt5.Name = "FldFilt5"
		Me.FldFilt5.ReadOnly = True
		Me.FldFilt5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt5.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt5.TabIndex = 21
		'
		'Find7
		'
		Me.Find7.BackColor = System.Drawing.SystemColors.Control
		Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find7, CType(7, Short))
		Me.Find7.Location = New System.Drawing.Point(3, 138)
		Me.Find7.Name = "Find7"
		Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find7.Size = New System.Drawing.Size(16, 16)
		Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find7.TabIndex = 48
		Me.Find7.TabStop = False
		'
		'Eos4
		'
		Me.Eos4.AcceptsReturn = True
		Me.Eos4.BackColor = System.Drawing.SystemColors.Window
		Me.Eos4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos4, CType(4, Short))
		Me.Eos4.Location = New System.Drawing.Point(405, 117)
		Me.Eos4.MaxLength = 10
		Me.Eos4.Name = "Eos4"
		Me.Eos4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos4.Size = New System.Drawing.Size(99, 15)
		Me.Eos4.TabIndex = 20
		Me.Eos4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Apo4
		'
		Me.Apo4.AcceptsReturn = True
		Me.Apo4.BackColor = System.Drawing.SystemColors.Window
		Me.Apo4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo4, CType(4, Short))
		Me.Apo4.Location = New System.Drawing.Point(256, 117)
		Me.Apo4.MaxLength = 10
		Me.Apo4.Name = "Apo4"
		Me.Apo4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo4.Size = New System.Drawing.Size(99, 15)
		Me.Apo4.TabIndex = 19
		Me.Apo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'FldFilt4
		'
		Me.FldFilt4.AcceptsReturn = True
		Me.FldFilt4.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt4, CType(4, Short))
		Me.FldFilt4.Location = New System.Drawing.Point(24, 117)
		Me.FldFilt4.MaxLength = 20
		Me.FldFilt4.Name = "FldFilt4"
		Me.FldFilt4.ReadOnly = True
		Me.FldFilt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt4.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt4.TabIndex = 18
		'
		'Find5
		'
		Me.Find5.BackColor = System.Drawing.SystemColors.Control
		Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find5, CType(5, Short))
		Me.Find5.Location = New System.Drawing.Point(3, 96)
		Me.Find5.Name = "Find5"
		Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find5.Size = New System.Drawing.Size(16, 16)
		Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find5.TabIndex = 47
		Me.Find5.TabStop = False
		'
		'Eos3
		'
		Me.Eos3.AcceptsReturn = True
		Me.Eos3.BackColor = System.Drawing.SystemColors.Window
		Me.Eos3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos3, CType(3, Short))
		Me.Eos3.Location = New System.Drawing.Point(405, 96)
		Me.Eos3.MaxLength = 10
		Me.Eos3.Name = "Eos3"
		Me.Eos3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos3.Size = New System.Drawing.Size(99, 15)
		Me.Eos3.TabIndex = 17
		Me.Eos3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Apo3
		'
		Me.Apo3.AcceptsReturn = True
		Me.Apo3.BackColor = System.Drawing.SystemColors.Window
		Me.Apo3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo3, CType(3, Short))
		Me.Apo3.Location = New System.Drawing.Point(256, 96)
		Me.Apo3.MaxLength = 10
		Me.Apo3.Name = "Apo3"
		Me.Apo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo3.Size = New System.Drawing.Size(99, 15)
		Me.Apo3.TabIndex = 16
		Me.Apo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'FldFilt3
		'
		Me.FldFilt3.AcceptsReturn = True
		Me.FldFilt3.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt3, CType(3, Short))
		Me.FldFilt3.Location = New System.Drawing.Point(24, 96)
		Me.FldFilt3.MaxLength = 20
		Me.FldFilt3.Name = "FldFilt3"
		Me.FldFilt3.ReadOnly = True
		Me.FldFilt3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt3.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt3.TabIndex = 15
		'
		'Find4
		'
		Me.Find4.BackColor = System.Drawing.SystemColors.Control
		Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find4, CType(4, Short))
		Me.Find4.Location = New System.Drawing.Point(3, 75)
		Me.Find4.Name = "Find4"
		Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find4.Size = New System.Drawing.Size(16, 16)
		Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find4.TabIndex = 46
		Me.Find4.TabStop = False
		'
		'Msk2
		'
		Me.Msk2.AcceptsReturn = True
		Me.Msk2.BackColor = System.Drawing.SystemColors.Window
		Me.Msk2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Msk2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Msk2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Msk.SetIndex(Me.Msk2, CType(2, Short))
		Me.Msk2.Location = New System.Drawing.Point(530, 76)
		Me.Msk2.MaxLength = 20
		Me.Msk2.Name = "Msk2"
		Me.Msk2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Msk2.Size = New System.Drawing.Size(146, 15)
		Me.Msk2.TabIndex = 14
		'
		'Eos2
		'
		Me.Eos2.AcceptsReturn = True
		Me.Eos2.BackColor = System.Drawing.SystemColors.Window
		Me.Eos2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos2, CType(2, Short))
		Me.Eos2.Location = New System.Drawing.Point(380, 75)
		Me.Eos2.MaxLength = 20
		Me.Eos2.Name = "Eos2"
		Me.Eos2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos2.Size = New System.Drawing.Size(144, 15)
		Me.Eos2.TabIndex = 13
		'
		'Apo2
		'
		Me.Apo2.AcceptsReturn = True
		Me.Apo2.BackColor = System.Drawing.SystemColors.Window
		Me.Apo2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo2, CType(2, Short))
		Me.Apo2.Location = New System.Drawing.Point(230, 75)
		Me.Apo2.MaxLength = 20
		Me.Apo2.Name = "Apo2"
		Me.Apo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo2.Size = New System.Drawing.Size(144, 15)
		Me.Apo2.TabIndex = 12
		'
		'FldFilt2
		'
		Me.FldFilt2.AcceptsReturn = True
		Me.FldFilt2.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt2, CType(2, Short))
		Me.FldFilt2.Location = New System.Drawing.Point(24, 75)
		Me.FldFilt2.MaxLength = 20
		Me.FldFilt2.Name = "FldFilt2"
		Me.FldFilt2.ReadOnly = True
		Me.FldFilt2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt2.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt2.TabIndex = 11
		'
		'Find3
		'
		Me.Find3.BackColor = System.Drawing.SystemColors.Control
		Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find3, CType(3, Short))
		Me.Find3.Location = New System.Drawing.Point(3, 54)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = 45
		Me.Find3.TabStop = False
		'
		'Msk1
		'
		Me.Msk1.AcceptsReturn = True
		Me.Msk1.BackColor = System.Drawing.SystemColors.Window
		Me.Msk1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Msk1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Msk1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Msk.SetIndex(Me.Msk1, CType(1, Short))
		Me.Msk1.Location = New System.Drawing.Point(530, 54)
		Me.Msk1.MaxLength = 20
		Me.Msk1.Name = "Msk1"
		Me.Msk1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Msk1.Size = New System.Drawing.Size(146, 15)
		Me.Msk1.TabIndex = 10
		'
		'Eos1
		'
		Me.Eos1.AcceptsReturn = True
		Me.Eos1.BackColor = System.Drawing.SystemColors.Window
		Me.Eos1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos1, CType(1, Short))
		Me.Eos1.Location = New System.Drawing.Point(380, 54)
		Me.Eos1.MaxLength = 20
		Me.Eos1.Name = "Eos1"
		Me.Eos1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos1.Size = New System.Drawing.Size(144, 15)
		Me.Eos1.TabIndex = 9
		'
		'Apo1
		'
		Me.Apo1.AcceptsReturn = True
		Me.Apo1.BackColor = System.Drawing.SystemColors.Window
		Me.Apo1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo1, CType(1, Short))
		Me.Apo1.Location = New System.Drawing.Point(230, 54)
		Me.Apo1.MaxLength = 20
		Me.Apo1.Name = "Apo1"
		Me.Apo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo1.Size = New System.Drawing.Size(144, 15)
		Me.Apo1.TabIndex = 8
		'
		'FldFilt1
		'
		Me.FldFilt1.AcceptsReturn = True
		Me.FldFilt1.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt1, CType(1, Short))
		Me.FldFilt1.Location = New System.Drawing.Point(24, 54)
		Me.FldFilt1.MaxLength = 20
		Me.FldFilt1.Name = "FldFilt1"
		Me.FldFilt1.ReadOnly = True
		Me.FldFilt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt1.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt1.TabIndex = 7
		'
		'Find2
		'
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(3, 33)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 44
		Me.Find2.TabStop = False
		'
		'Msk0
		'
		Me.Msk0.AcceptsReturn = True
		Me.Msk0.BackColor = System.Drawing.SystemColors.Window
		Me.Msk0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Msk0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Msk0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Msk.SetIndex(Me.Msk0, CType(0, Short))
		Me.Msk0.Location = New System.Drawing.Point(530, 33)
		Me.Msk0.MaxLength = 20
		Me.Msk0.Name = "Msk0"
		Me.Msk0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Msk0.Size = New System.Drawing.Size(146, 15)
		Me.Msk0.TabIndex = 6
		'
		'Eos0
		'
		Me.Eos0.AcceptsReturn = True
		Me.Eos0.BackColor = System.Drawing.SystemColors.Window
		Me.Eos0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Eos0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Eos0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eos.SetIndex(Me.Eos0, CType(0, Short))
		Me.Eos0.Location = New System.Drawing.Point(380, 33)
		Me.Eos0.MaxLength = 20
		Me.Eos0.Name = "Eos0"
		Me.Eos0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eos0.Size = New System.Drawing.Size(144, 15)
		Me.Eos0.TabIndex = 5
		'
		'Apo0
		'
		Me.Apo0.AcceptsReturn = True
		Me.Apo0.BackColor = System.Drawing.SystemColors.Window
		Me.Apo0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Apo0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Apo0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apo.SetIndex(Me.Apo0, CType(0, Short))
		Me.Apo0.Location = New System.Drawing.Point(230, 33)
		Me.Apo0.MaxLength = 20
		Me.Apo0.Name = "Apo0"
		Me.Apo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apo0.Size = New System.Drawing.Size(144, 15)
		Me.Apo0.TabIndex = 4
		'
		'FldFilt0
		'
		Me.FldFilt0.AcceptsReturn = True
		Me.FldFilt0.BackColor = System.Drawing.SystemColors.Window
		Me.FldFilt0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FldFilt0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FldFilt0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FldFilt.SetIndex(Me.FldFilt0, CType(0, Short))
		Me.FldFilt0.Location = New System.Drawing.Point(24, 33)
		Me.FldFilt0.MaxLength = 20
		Me.FldFilt0.Name = "FldFilt0"
		Me.FldFilt0.ReadOnly = True
		Me.FldFilt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FldFilt0.Size = New System.Drawing.Size(200, 15)
		Me.FldFilt0.TabIndex = 3
		'
		'Find6
		'
		Me.Find6.BackColor = System.Drawing.SystemColors.Control
		Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find6, CType(6, Short))
		Me.Find6.Location = New System.Drawing.Point(3, 117)
		Me.Find6.Name = "Find6"
		Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find6.Size = New System.Drawing.Size(16, 16)
		Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find6.TabIndex = 43
		Me.Find6.TabStop = False
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 12)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(673, 18)
		Me.Lbl3.TabIndex = 42
		Me.Lbl3.Text = "Πεδίο                              Από                Έως             Μάσκα"
		'
		'Ccode2
		'
		Me.Ccode2.AcceptsReturn = True
		Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
		Me.Ccode2.Location = New System.Drawing.Point(174, 87)
		Me.Ccode2.MaxLength = 10
		Me.Ccode2.Name = "Ccode2"
		Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ccode2.Size = New System.Drawing.Size(99, 15)
		Me.Ccode2.TabIndex = 2
		'
		'Find1
		'
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(155, 66)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = 34
		Me.Find1.TabStop = False
		'
		'Ccode1
		'
		Me.Ccode1.AcceptsReturn = True
		Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
		Me.Ccode1.Location = New System.Drawing.Point(174, 66)
		Me.Ccode1.MaxLength = 10
		Me.Ccode1.Name = "Ccode1"
		Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ccode1.Size = New System.Drawing.Size(99, 15)
		Me.Ccode1.TabIndex = 1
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
		Me.Find0.TabIndex = 33
		Me.Find0.TabStop = False
		'
		'Ccode0
		'
		Me.Ccode0.AcceptsReturn = True
		Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
		Me.Ccode0.Location = New System.Drawing.Point(174, 45)
		Me.Ccode0.MaxLength = 10
		Me.Ccode0.Name = "Ccode0"
		Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ccode0.Size = New System.Drawing.Size(99, 15)
		Me.Ccode0.TabIndex = 0
		'
		'ImgLst
		'
		Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'Tools
		'
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(686, 25)
		Me.Tools.TabIndex = 35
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
		Me.Button2.ToolTipText = "Εκτύπωση"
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
		'Cepon1
		'
		Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
		Me.Cepon1.Location = New System.Drawing.Point(276, 66)
		Me.Cepon1.Name = "Cepon1"
		Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon1.Size = New System.Drawing.Size(393, 18)
		Me.Cepon1.TabIndex = 40
		Me.Cepon1.UseMnemonic = False
		'
		'Cepon0
		'
		Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
		Me.Cepon0.Location = New System.Drawing.Point(276, 45)
		Me.Cepon0.Name = "Cepon0"
		Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon0.Size = New System.Drawing.Size(393, 18)
		Me.Cepon0.TabIndex = 39
		Me.Cepon0.UseMnemonic = False
		'
		'Lbl2
		'
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 87)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(149, 18)
		Me.Lbl2.TabIndex = 38
		Me.Lbl2.Text = "Μάσκα:"
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 66)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(149, 18)
		Me.Lbl1.TabIndex = 37
		Me.Lbl1.Text = "Έως Εταιρεία:"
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
		Me.Lbl0.TabIndex = 36
		Me.Lbl0.Text = "Από Εταιρεία:"
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'PrtYpReport
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(686, 329)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Ccode2)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Ccode1)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.Ccode0)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Cepon1)
		Me.Controls.Add(Me.Cepon0)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "PrtYpReport"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εκτύπωση Υπολογιστικού Report"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Apo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Eos, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.FldFilt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Msk, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
