<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class XenodDt
#Region "Windows Form Designer generated code "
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
	Public WithEvents ClrBut As System.Windows.Forms.Button
	Public WithEvents Coraria19 As System.Windows.Forms.TextBox
	Public WithEvents Coraria18 As System.Windows.Forms.TextBox
	Public WithEvents Coraria17 As System.Windows.Forms.TextBox
	Public WithEvents Coraria16 As System.Windows.Forms.TextBox
	Public WithEvents Coraria15 As System.Windows.Forms.TextBox
	Public WithEvents Coraria14 As System.Windows.Forms.TextBox
	Public WithEvents Coraria13 As System.Windows.Forms.TextBox
	Public WithEvents Coraria12 As System.Windows.Forms.TextBox
	Public WithEvents Coraria11 As System.Windows.Forms.TextBox
	Public WithEvents Coraria10 As System.Windows.Forms.TextBox
	Public WithEvents Coraria9 As System.Windows.Forms.TextBox
	Public WithEvents Coraria8 As System.Windows.Forms.TextBox
	Public WithEvents Coraria7 As System.Windows.Forms.TextBox
	Public WithEvents Coraria6 As System.Windows.Forms.TextBox
	Public WithEvents Coraria5 As System.Windows.Forms.TextBox
	Public WithEvents Coraria4 As System.Windows.Forms.TextBox
	Public WithEvents Coraria3 As System.Windows.Forms.TextBox
	Public WithEvents Coraria2 As System.Windows.Forms.TextBox
	Public WithEvents Coraria1 As System.Windows.Forms.TextBox
	Public WithEvents Coraria0 As System.Windows.Forms.TextBox
	Public WithEvents PrevBut As System.Windows.Forms.Button
	Public WithEvents NextBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl22 As System.Windows.Forms.Label
	Public WithEvents Lbl21 As System.Windows.Forms.Label
	Public WithEvents Lbl20 As System.Windows.Forms.Label
	Public WithEvents Lbl19 As System.Windows.Forms.Label
	Public WithEvents Lbl18 As System.Windows.Forms.Label
	Public WithEvents Lbl17 As System.Windows.Forms.Label
	Public WithEvents Lbl16 As System.Windows.Forms.Label
	Public WithEvents Lbl15 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Coraria As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XenodDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ClrBut = New System.Windows.Forms.Button
        Me.Coraria19 = New System.Windows.Forms.TextBox
        Me.Coraria18 = New System.Windows.Forms.TextBox
        Me.Coraria17 = New System.Windows.Forms.TextBox
        Me.Coraria16 = New System.Windows.Forms.TextBox
        Me.Coraria15 = New System.Windows.Forms.TextBox
        Me.Coraria14 = New System.Windows.Forms.TextBox
        Me.Coraria13 = New System.Windows.Forms.TextBox
        Me.Coraria12 = New System.Windows.Forms.TextBox
        Me.Coraria11 = New System.Windows.Forms.TextBox
        Me.Coraria10 = New System.Windows.Forms.TextBox
        Me.Coraria9 = New System.Windows.Forms.TextBox
        Me.Coraria8 = New System.Windows.Forms.TextBox
        Me.Coraria7 = New System.Windows.Forms.TextBox
        Me.Coraria6 = New System.Windows.Forms.TextBox
        Me.Coraria5 = New System.Windows.Forms.TextBox
        Me.Coraria4 = New System.Windows.Forms.TextBox
        Me.Coraria3 = New System.Windows.Forms.TextBox
        Me.Coraria2 = New System.Windows.Forms.TextBox
        Me.Coraria1 = New System.Windows.Forms.TextBox
        Me.Coraria0 = New System.Windows.Forms.TextBox
        Me.PrevBut = New System.Windows.Forms.Button
        Me.NextBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.SaveBut = New System.Windows.Forms.Button
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl22 = New System.Windows.Forms.Label
        Me.Lbl21 = New System.Windows.Forms.Label
        Me.Lbl20 = New System.Windows.Forms.Label
        Me.Lbl19 = New System.Windows.Forms.Label
        Me.Lbl18 = New System.Windows.Forms.Label
        Me.Lbl17 = New System.Windows.Forms.Label
        Me.Lbl16 = New System.Windows.Forms.Label
        Me.Lbl15 = New System.Windows.Forms.Label
        Me.Lbl14 = New System.Windows.Forms.Label
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Coraria = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tools.SuspendLayout()
        CType(Me.Coraria, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClrBut
        '
        Me.ClrBut.BackColor = System.Drawing.SystemColors.Control
        Me.ClrBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClrBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClrBut.Location = New System.Drawing.Point(255, 528)
        Me.ClrBut.Name = "ClrBut"
        Me.ClrBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClrBut.Size = New System.Drawing.Size(82, 22)
        Me.ClrBut.TabIndex = 47
        Me.ClrBut.Text = "Clear"
        Me.ClrBut.UseVisualStyleBackColor = False
        '
        'Coraria19
        '
        Me.Coraria19.AcceptsReturn = True
        Me.Coraria19.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria19, CType(19, Short))
        Me.Coraria19.Location = New System.Drawing.Point(408, 507)
        Me.Coraria19.MaxLength = 31
        Me.Coraria19.Name = "Coraria19"
        Me.Coraria19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria19.Size = New System.Drawing.Size(267, 15)
        Me.Coraria19.TabIndex = 19
        '
        'Coraria18
        '
        Me.Coraria18.AcceptsReturn = True
        Me.Coraria18.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria18, CType(18, Short))
        Me.Coraria18.Location = New System.Drawing.Point(408, 486)
        Me.Coraria18.MaxLength = 31
        Me.Coraria18.Name = "Coraria18"
        Me.Coraria18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria18.Size = New System.Drawing.Size(267, 15)
        Me.Coraria18.TabIndex = 18
        '
        'Coraria17
        '
        Me.Coraria17.AcceptsReturn = True
        Me.Coraria17.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria17, CType(17, Short))
        Me.Coraria17.Location = New System.Drawing.Point(408, 465)
        Me.Coraria17.MaxLength = 31
        Me.Coraria17.Name = "Coraria17"
        Me.Coraria17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria17.Size = New System.Drawing.Size(267, 15)
        Me.Coraria17.TabIndex = 17
        '
        'Coraria16
        '
        Me.Coraria16.AcceptsReturn = True
        Me.Coraria16.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria16, CType(16, Short))
        Me.Coraria16.Location = New System.Drawing.Point(408, 444)
        Me.Coraria16.MaxLength = 31
        Me.Coraria16.Name = "Coraria16"
        Me.Coraria16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria16.Size = New System.Drawing.Size(267, 15)
        Me.Coraria16.TabIndex = 16
        '
        'Coraria15
        '
        Me.Coraria15.AcceptsReturn = True
        Me.Coraria15.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria15, CType(15, Short))
        Me.Coraria15.Location = New System.Drawing.Point(408, 423)
        Me.Coraria15.MaxLength = 31
        Me.Coraria15.Name = "Coraria15"
        Me.Coraria15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria15.Size = New System.Drawing.Size(267, 15)
        Me.Coraria15.TabIndex = 15
        '
        'Coraria14
        '
        Me.Coraria14.AcceptsReturn = True
        Me.Coraria14.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria14, CType(14, Short))
        Me.Coraria14.Location = New System.Drawing.Point(408, 402)
        Me.Coraria14.MaxLength = 31
        Me.Coraria14.Name = "Coraria14"
        Me.Coraria14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria14.Size = New System.Drawing.Size(267, 15)
        Me.Coraria14.TabIndex = 14
        '
        'Coraria13
        '
        Me.Coraria13.AcceptsReturn = True
        Me.Coraria13.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria13, CType(13, Short))
        Me.Coraria13.Location = New System.Drawing.Point(408, 381)
        Me.Coraria13.MaxLength = 31
        Me.Coraria13.Name = "Coraria13"
        Me.Coraria13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria13.Size = New System.Drawing.Size(267, 15)
        Me.Coraria13.TabIndex = 13
        '
        'Coraria12
        '
        Me.Coraria12.AcceptsReturn = True
        Me.Coraria12.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria12, CType(12, Short))
        Me.Coraria12.Location = New System.Drawing.Point(408, 360)
        Me.Coraria12.MaxLength = 31
        Me.Coraria12.Name = "Coraria12"
        Me.Coraria12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria12.Size = New System.Drawing.Size(267, 15)
        Me.Coraria12.TabIndex = 12
        '
        'Coraria11
        '
        Me.Coraria11.AcceptsReturn = True
        Me.Coraria11.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria11, CType(11, Short))
        Me.Coraria11.Location = New System.Drawing.Point(408, 339)
        Me.Coraria11.MaxLength = 31
        Me.Coraria11.Name = "Coraria11"
        Me.Coraria11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria11.Size = New System.Drawing.Size(267, 15)
        Me.Coraria11.TabIndex = 11
        '
        'Coraria10
        '
        Me.Coraria10.AcceptsReturn = True
        Me.Coraria10.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria10, CType(10, Short))
        Me.Coraria10.Location = New System.Drawing.Point(408, 318)
        Me.Coraria10.MaxLength = 31
        Me.Coraria10.Name = "Coraria10"
        Me.Coraria10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria10.Size = New System.Drawing.Size(267, 15)
        Me.Coraria10.TabIndex = 10
        '
        'Coraria9
        '
        Me.Coraria9.AcceptsReturn = True
        Me.Coraria9.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria9, CType(9, Short))
        Me.Coraria9.Location = New System.Drawing.Point(408, 297)
        Me.Coraria9.MaxLength = 31
        Me.Coraria9.Name = "Coraria9"
        Me.Coraria9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria9.Size = New System.Drawing.Size(267, 15)
        Me.Coraria9.TabIndex = 9
        '
        'Coraria8
        '
        Me.Coraria8.AcceptsReturn = True
        Me.Coraria8.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria8, CType(8, Short))
        Me.Coraria8.Location = New System.Drawing.Point(408, 276)
        Me.Coraria8.MaxLength = 31
        Me.Coraria8.Name = "Coraria8"
        Me.Coraria8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria8.Size = New System.Drawing.Size(267, 15)
        Me.Coraria8.TabIndex = 8
        '
        'Coraria7
        '
        Me.Coraria7.AcceptsReturn = True
        Me.Coraria7.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria7, CType(7, Short))
        Me.Coraria7.Location = New System.Drawing.Point(408, 255)
        Me.Coraria7.MaxLength = 31
        Me.Coraria7.Name = "Coraria7"
        Me.Coraria7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria7.Size = New System.Drawing.Size(267, 15)
        Me.Coraria7.TabIndex = 7
        '
        'Coraria6
        '
        Me.Coraria6.AcceptsReturn = True
        Me.Coraria6.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria6, CType(6, Short))
        Me.Coraria6.Location = New System.Drawing.Point(408, 234)
        Me.Coraria6.MaxLength = 31
        Me.Coraria6.Name = "Coraria6"
        Me.Coraria6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria6.Size = New System.Drawing.Size(267, 15)
        Me.Coraria6.TabIndex = 6
        '
        'Coraria5
        '
        Me.Coraria5.AcceptsReturn = True
        Me.Coraria5.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria5, CType(5, Short))
        Me.Coraria5.Location = New System.Drawing.Point(408, 213)
        Me.Coraria5.MaxLength = 31
        Me.Coraria5.Name = "Coraria5"
        Me.Coraria5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria5.Size = New System.Drawing.Size(267, 15)
        Me.Coraria5.TabIndex = 5
        '
        'Coraria4
        '
        Me.Coraria4.AcceptsReturn = True
        Me.Coraria4.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria4, CType(4, Short))
        Me.Coraria4.Location = New System.Drawing.Point(408, 192)
        Me.Coraria4.MaxLength = 31
        Me.Coraria4.Name = "Coraria4"
        Me.Coraria4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria4.Size = New System.Drawing.Size(267, 15)
        Me.Coraria4.TabIndex = 4
        '
        'Coraria3
        '
        Me.Coraria3.AcceptsReturn = True
        Me.Coraria3.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria3, CType(3, Short))
        Me.Coraria3.Location = New System.Drawing.Point(408, 171)
        Me.Coraria3.MaxLength = 31
        Me.Coraria3.Name = "Coraria3"
        Me.Coraria3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria3.Size = New System.Drawing.Size(267, 15)
        Me.Coraria3.TabIndex = 3
        '
        'Coraria2
        '
        Me.Coraria2.AcceptsReturn = True
        Me.Coraria2.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria2, CType(2, Short))
        Me.Coraria2.Location = New System.Drawing.Point(408, 150)
        Me.Coraria2.MaxLength = 31
        Me.Coraria2.Name = "Coraria2"
        Me.Coraria2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria2.Size = New System.Drawing.Size(267, 15)
        Me.Coraria2.TabIndex = 2
        '
        'Coraria1
        '
        Me.Coraria1.AcceptsReturn = True
        Me.Coraria1.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria1, CType(1, Short))
        Me.Coraria1.Location = New System.Drawing.Point(408, 129)
        Me.Coraria1.MaxLength = 31
        Me.Coraria1.Name = "Coraria1"
        Me.Coraria1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria1.Size = New System.Drawing.Size(267, 15)
        Me.Coraria1.TabIndex = 1
        '
        'Coraria0
        '
        Me.Coraria0.AcceptsReturn = True
        Me.Coraria0.BackColor = System.Drawing.SystemColors.Window
        Me.Coraria0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Coraria0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Coraria0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Coraria.SetIndex(Me.Coraria0, CType(0, Short))
        Me.Coraria0.Location = New System.Drawing.Point(408, 108)
        Me.Coraria0.MaxLength = 31
        Me.Coraria0.Name = "Coraria0"
        Me.Coraria0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Coraria0.Size = New System.Drawing.Size(267, 15)
        Me.Coraria0.TabIndex = 0
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(87, 528)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 23
        Me.PrevBut.Text = "Προηγ/νη"
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(171, 528)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(82, 22)
        Me.NextBut.TabIndex = 22
        Me.NextBut.Text = "Επόμενη"
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(339, 528)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 21
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 528)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 20
        Me.SaveBut.Text = "Αποδοχή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(192, Byte), CType(192, Byte), CType(192, Byte))
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(678, 25)
        Me.Tools.TabIndex = 25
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
        Me.Lbl1.Location = New System.Drawing.Point(408, 66)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(267, 18)
        Me.Lbl1.TabIndex = 48
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(3, 507)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(400, 18)
        Me.Lbl22.TabIndex = 46
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 486)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(400, 18)
        Me.Lbl21.TabIndex = 45
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(3, 465)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(400, 18)
        Me.Lbl20.TabIndex = 44
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 444)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(400, 18)
        Me.Lbl19.TabIndex = 43
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(3, 423)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(400, 18)
        Me.Lbl18.TabIndex = 42
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(3, 402)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(400, 18)
        Me.Lbl17.TabIndex = 41
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 381)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(400, 18)
        Me.Lbl16.TabIndex = 40
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 360)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(400, 18)
        Me.Lbl15.TabIndex = 39
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 339)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(400, 18)
        Me.Lbl14.TabIndex = 38
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 318)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(400, 18)
        Me.Lbl13.TabIndex = 37
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 297)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(400, 18)
        Me.Lbl12.TabIndex = 36
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 276)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(400, 18)
        Me.Lbl11.TabIndex = 35
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 255)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(400, 18)
        Me.Lbl10.TabIndex = 34
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 234)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(400, 18)
        Me.Lbl9.TabIndex = 33
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 213)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(400, 18)
        Me.Lbl8.TabIndex = 32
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
        Me.Lbl7.Size = New System.Drawing.Size(400, 18)
        Me.Lbl7.TabIndex = 31
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 171)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(400, 18)
        Me.Lbl6.TabIndex = 30
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 150)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(400, 18)
        Me.Lbl5.TabIndex = 29
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 129)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(400, 18)
        Me.Lbl4.TabIndex = 28
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 108)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(400, 18)
        Me.Lbl3.TabIndex = 27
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
        Me.Lbl2.Size = New System.Drawing.Size(672, 18)
        Me.Lbl2.TabIndex = 26
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(408, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(267, 18)
        Me.Lbl0.TabIndex = 24
        '
        'XenodDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(678, 551)
        Me.Controls.Add(Me.ClrBut)
        Me.Controls.Add(Me.Coraria19)
        Me.Controls.Add(Me.Coraria18)
        Me.Controls.Add(Me.Coraria17)
        Me.Controls.Add(Me.Coraria16)
        Me.Controls.Add(Me.Coraria15)
        Me.Controls.Add(Me.Coraria14)
        Me.Controls.Add(Me.Coraria13)
        Me.Controls.Add(Me.Coraria12)
        Me.Controls.Add(Me.Coraria11)
        Me.Controls.Add(Me.Coraria10)
        Me.Controls.Add(Me.Coraria9)
        Me.Controls.Add(Me.Coraria8)
        Me.Controls.Add(Me.Coraria7)
        Me.Controls.Add(Me.Coraria6)
        Me.Controls.Add(Me.Coraria5)
        Me.Controls.Add(Me.Coraria4)
        Me.Controls.Add(Me.Coraria3)
        Me.Controls.Add(Me.Coraria2)
        Me.Controls.Add(Me.Coraria1)
        Me.Controls.Add(Me.Coraria0)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl22)
        Me.Controls.Add(Me.Lbl21)
        Me.Controls.Add(Me.Lbl20)
        Me.Controls.Add(Me.Lbl19)
        Me.Controls.Add(Me.Lbl18)
        Me.Controls.Add(Me.Lbl17)
        Me.Controls.Add(Me.Lbl16)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.Name = "XenodDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Πρόγραμμα Εργασίας Ξενοδοχοϋπαλλήλων Έτους/Μήνα :"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Coraria, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
