<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TamIstDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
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
	Public WithEvents Aplaf1 As System.Windows.Forms.TextBox
	Public WithEvents Aplaf0 As System.Windows.Forms.TextBox
	Public WithEvents Aposost1 As System.Windows.Forms.TextBox
	Public WithEvents Aposost0 As System.Windows.Forms.TextBox
	Public WithEvents Aconst1 As System.Windows.Forms.TextBox
	Public WithEvents Aconst0 As System.Windows.Forms.TextBox
	Public WithEvents Aeisf1 As System.Windows.Forms.TextBox
	Public WithEvents Aeisf0 As System.Windows.Forms.TextBox
	Public WithEvents Iplaf1 As System.Windows.Forms.TextBox
	Public WithEvents Iplaf0 As System.Windows.Forms.TextBox
	Public WithEvents Iposost1 As System.Windows.Forms.TextBox
	Public WithEvents Iposost0 As System.Windows.Forms.TextBox
	Public WithEvents Iconst1 As System.Windows.Forms.TextBox
	Public WithEvents Iconst0 As System.Windows.Forms.TextBox
	Public WithEvents Ieisf1 As System.Windows.Forms.TextBox
	Public WithEvents Ieisf0 As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Tper As System.Windows.Forms.TextBox
	Public WithEvents Icode As System.Windows.Forms.TextBox
	Public WithEvents Ietos As System.Windows.Forms.TextBox
	Public WithEvents Imonth As System.Windows.Forms.TextBox
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Aconst As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Aeisf As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Aplaf As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Aposost As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Iconst As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Ieisf As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Iplaf As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Iposost As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TamIstDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.Aplaf1 = New System.Windows.Forms.TextBox
        Me.Aplaf0 = New System.Windows.Forms.TextBox
        Me.Aposost1 = New System.Windows.Forms.TextBox
        Me.Aposost0 = New System.Windows.Forms.TextBox
        Me.Aconst1 = New System.Windows.Forms.TextBox
        Me.Aconst0 = New System.Windows.Forms.TextBox
        Me.Aeisf1 = New System.Windows.Forms.TextBox
        Me.Aeisf0 = New System.Windows.Forms.TextBox
        Me.Iplaf1 = New System.Windows.Forms.TextBox
        Me.Iplaf0 = New System.Windows.Forms.TextBox
        Me.Iposost1 = New System.Windows.Forms.TextBox
        Me.Iposost0 = New System.Windows.Forms.TextBox
        Me.Iconst1 = New System.Windows.Forms.TextBox
        Me.Iconst0 = New System.Windows.Forms.TextBox
        Me.Ieisf1 = New System.Windows.Forms.TextBox
        Me.Ieisf0 = New System.Windows.Forms.TextBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Tper = New System.Windows.Forms.TextBox
        Me.Icode = New System.Windows.Forms.TextBox
        Me.Ietos = New System.Windows.Forms.TextBox
        Me.Imonth = New System.Windows.Forms.TextBox
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Aconst = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aeisf = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aplaf = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aposost = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Iconst = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ieisf = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Iplaf = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Iposost = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aconst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aeisf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aplaf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aposost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Iconst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ieisf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Iplaf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Iposost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 214)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 20
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ιστορικού ταμείου) ή Μεταβολή (καταχώριση υπάρχοντος ιστ" & _
                "ορικού ταμείου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(510, 213)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 32
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Aplaf1
        '
        Me.Aplaf1.AcceptsReturn = True
        Me.Aplaf1.BackColor = System.Drawing.SystemColors.Window
        Me.Aplaf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aplaf1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aplaf1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aplaf.SetIndex(Me.Aplaf1, CType(1, Short))
        Me.Aplaf1.Location = New System.Drawing.Point(435, 193)
        Me.Aplaf1.MaxLength = 10
        Me.Aplaf1.Name = "Aplaf1"
        Me.Aplaf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aplaf1.Size = New System.Drawing.Size(99, 15)
        Me.Aplaf1.TabIndex = 19
        Me.Aplaf1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aplaf0
        '
        Me.Aplaf0.AcceptsReturn = True
        Me.Aplaf0.BackColor = System.Drawing.SystemColors.Window
        Me.Aplaf0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aplaf0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aplaf0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aplaf.SetIndex(Me.Aplaf0, CType(0, Short))
        Me.Aplaf0.Location = New System.Drawing.Point(333, 193)
        Me.Aplaf0.MaxLength = 10
        Me.Aplaf0.Name = "Aplaf0"
        Me.Aplaf0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aplaf0.Size = New System.Drawing.Size(99, 15)
        Me.Aplaf0.TabIndex = 18
        Me.Aplaf0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aposost1
        '
        Me.Aposost1.AcceptsReturn = True
        Me.Aposost1.BackColor = System.Drawing.SystemColors.Window
        Me.Aposost1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aposost1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aposost1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aposost.SetIndex(Me.Aposost1, CType(1, Short))
        Me.Aposost1.Location = New System.Drawing.Point(435, 172)
        Me.Aposost1.MaxLength = 10
        Me.Aposost1.Name = "Aposost1"
        Me.Aposost1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aposost1.Size = New System.Drawing.Size(99, 15)
        Me.Aposost1.TabIndex = 17
        Me.Aposost1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aposost0
        '
        Me.Aposost0.AcceptsReturn = True
        Me.Aposost0.BackColor = System.Drawing.SystemColors.Window
        Me.Aposost0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aposost0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aposost0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aposost.SetIndex(Me.Aposost0, CType(0, Short))
        Me.Aposost0.Location = New System.Drawing.Point(333, 172)
        Me.Aposost0.MaxLength = 10
        Me.Aposost0.Name = "Aposost0"
        Me.Aposost0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aposost0.Size = New System.Drawing.Size(99, 15)
        Me.Aposost0.TabIndex = 16
        Me.Aposost0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aconst1
        '
        Me.Aconst1.AcceptsReturn = True
        Me.Aconst1.BackColor = System.Drawing.SystemColors.Window
        Me.Aconst1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aconst1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aconst1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aconst.SetIndex(Me.Aconst1, CType(1, Short))
        Me.Aconst1.Location = New System.Drawing.Point(435, 151)
        Me.Aconst1.MaxLength = 10
        Me.Aconst1.Name = "Aconst1"
        Me.Aconst1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aconst1.Size = New System.Drawing.Size(99, 15)
        Me.Aconst1.TabIndex = 15
        Me.Aconst1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aconst0
        '
        Me.Aconst0.AcceptsReturn = True
        Me.Aconst0.BackColor = System.Drawing.SystemColors.Window
        Me.Aconst0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aconst0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aconst0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aconst.SetIndex(Me.Aconst0, CType(0, Short))
        Me.Aconst0.Location = New System.Drawing.Point(333, 151)
        Me.Aconst0.MaxLength = 10
        Me.Aconst0.Name = "Aconst0"
        Me.Aconst0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aconst0.Size = New System.Drawing.Size(99, 15)
        Me.Aconst0.TabIndex = 14
        Me.Aconst0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aeisf1
        '
        Me.Aeisf1.AcceptsReturn = True
        Me.Aeisf1.BackColor = System.Drawing.SystemColors.Window
        Me.Aeisf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeisf1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeisf1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeisf.SetIndex(Me.Aeisf1, CType(1, Short))
        Me.Aeisf1.Location = New System.Drawing.Point(435, 130)
        Me.Aeisf1.MaxLength = 10
        Me.Aeisf1.Name = "Aeisf1"
        Me.Aeisf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeisf1.Size = New System.Drawing.Size(99, 15)
        Me.Aeisf1.TabIndex = 13
        Me.Aeisf1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Aeisf0
        '
        Me.Aeisf0.AcceptsReturn = True
        Me.Aeisf0.BackColor = System.Drawing.SystemColors.Window
        Me.Aeisf0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aeisf0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aeisf0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aeisf.SetIndex(Me.Aeisf0, CType(0, Short))
        Me.Aeisf0.Location = New System.Drawing.Point(333, 130)
        Me.Aeisf0.MaxLength = 10
        Me.Aeisf0.Name = "Aeisf0"
        Me.Aeisf0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aeisf0.Size = New System.Drawing.Size(99, 15)
        Me.Aeisf0.TabIndex = 12
        Me.Aeisf0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iplaf1
        '
        Me.Iplaf1.AcceptsReturn = True
        Me.Iplaf1.BackColor = System.Drawing.SystemColors.Window
        Me.Iplaf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iplaf1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iplaf1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iplaf.SetIndex(Me.Iplaf1, CType(1, Short))
        Me.Iplaf1.Location = New System.Drawing.Point(231, 193)
        Me.Iplaf1.MaxLength = 10
        Me.Iplaf1.Name = "Iplaf1"
        Me.Iplaf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iplaf1.Size = New System.Drawing.Size(99, 15)
        Me.Iplaf1.TabIndex = 11
        Me.Iplaf1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iplaf0
        '
        Me.Iplaf0.AcceptsReturn = True
        Me.Iplaf0.BackColor = System.Drawing.SystemColors.Window
        Me.Iplaf0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iplaf0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iplaf0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iplaf.SetIndex(Me.Iplaf0, CType(0, Short))
        Me.Iplaf0.Location = New System.Drawing.Point(129, 193)
        Me.Iplaf0.MaxLength = 10
        Me.Iplaf0.Name = "Iplaf0"
        Me.Iplaf0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iplaf0.Size = New System.Drawing.Size(99, 15)
        Me.Iplaf0.TabIndex = 10
        Me.Iplaf0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iposost1
        '
        Me.Iposost1.AcceptsReturn = True
        Me.Iposost1.BackColor = System.Drawing.SystemColors.Window
        Me.Iposost1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iposost1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iposost1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iposost.SetIndex(Me.Iposost1, CType(1, Short))
        Me.Iposost1.Location = New System.Drawing.Point(231, 172)
        Me.Iposost1.MaxLength = 10
        Me.Iposost1.Name = "Iposost1"
        Me.Iposost1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iposost1.Size = New System.Drawing.Size(99, 15)
        Me.Iposost1.TabIndex = 9
        Me.Iposost1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iposost0
        '
        Me.Iposost0.AcceptsReturn = True
        Me.Iposost0.BackColor = System.Drawing.SystemColors.Window
        Me.Iposost0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iposost0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iposost0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iposost.SetIndex(Me.Iposost0, CType(0, Short))
        Me.Iposost0.Location = New System.Drawing.Point(129, 172)
        Me.Iposost0.MaxLength = 10
        Me.Iposost0.Name = "Iposost0"
        Me.Iposost0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iposost0.Size = New System.Drawing.Size(99, 15)
        Me.Iposost0.TabIndex = 8
        Me.Iposost0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iconst1
        '
        Me.Iconst1.AcceptsReturn = True
        Me.Iconst1.BackColor = System.Drawing.SystemColors.Window
        Me.Iconst1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iconst1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iconst1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iconst.SetIndex(Me.Iconst1, CType(1, Short))
        Me.Iconst1.Location = New System.Drawing.Point(231, 151)
        Me.Iconst1.MaxLength = 10
        Me.Iconst1.Name = "Iconst1"
        Me.Iconst1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iconst1.Size = New System.Drawing.Size(99, 15)
        Me.Iconst1.TabIndex = 7
        Me.Iconst1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iconst0
        '
        Me.Iconst0.AcceptsReturn = True
        Me.Iconst0.BackColor = System.Drawing.SystemColors.Window
        Me.Iconst0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iconst0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iconst0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iconst.SetIndex(Me.Iconst0, CType(0, Short))
        Me.Iconst0.Location = New System.Drawing.Point(129, 151)
        Me.Iconst0.MaxLength = 10
        Me.Iconst0.Name = "Iconst0"
        Me.Iconst0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iconst0.Size = New System.Drawing.Size(99, 15)
        Me.Iconst0.TabIndex = 6
        Me.Iconst0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ieisf1
        '
        Me.Ieisf1.AcceptsReturn = True
        Me.Ieisf1.BackColor = System.Drawing.SystemColors.Window
        Me.Ieisf1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ieisf1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ieisf1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ieisf.SetIndex(Me.Ieisf1, CType(1, Short))
        Me.Ieisf1.Location = New System.Drawing.Point(231, 130)
        Me.Ieisf1.MaxLength = 10
        Me.Ieisf1.Name = "Ieisf1"
        Me.Ieisf1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ieisf1.Size = New System.Drawing.Size(99, 15)
        Me.Ieisf1.TabIndex = 5
        Me.Ieisf1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ieisf0
        '
        Me.Ieisf0.AcceptsReturn = True
        Me.Ieisf0.BackColor = System.Drawing.SystemColors.Window
        Me.Ieisf0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ieisf0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ieisf0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ieisf.SetIndex(Me.Ieisf0, CType(0, Short))
        Me.Ieisf0.Location = New System.Drawing.Point(129, 130)
        Me.Ieisf0.MaxLength = 10
        Me.Ieisf0.Name = "Ieisf0"
        Me.Ieisf0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ieisf0.Size = New System.Drawing.Size(99, 15)
        Me.Ieisf0.TabIndex = 4
        Me.Ieisf0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(90, 214)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 21
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Tper
        '
        Me.Tper.AcceptsReturn = True
        Me.Tper.BackColor = System.Drawing.SystemColors.Window
        Me.Tper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tper.Enabled = False
        Me.Tper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tper.Location = New System.Drawing.Point(129, 25)
        Me.Tper.MaxLength = 30
        Me.Tper.Name = "Tper"
        Me.Tper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper.Size = New System.Drawing.Size(296, 15)
        Me.Tper.TabIndex = 1
        '
        'Icode
        '
        Me.Icode.AcceptsReturn = True
        Me.Icode.BackColor = System.Drawing.SystemColors.Window
        Me.Icode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Icode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Icode.Enabled = False
        Me.Icode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icode.Location = New System.Drawing.Point(129, 4)
        Me.Icode.MaxLength = 4
        Me.Icode.Name = "Icode"
        Me.Icode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Icode.Size = New System.Drawing.Size(40, 15)
        Me.Icode.TabIndex = 0
        '
        'Ietos
        '
        Me.Ietos.AcceptsReturn = True
        Me.Ietos.BackColor = System.Drawing.SystemColors.Window
        Me.Ietos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ietos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ietos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ietos.Location = New System.Drawing.Point(129, 46)
        Me.Ietos.MaxLength = 4
        Me.Ietos.Name = "Ietos"
        Me.Ietos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ietos.Size = New System.Drawing.Size(40, 15)
        Me.Ietos.TabIndex = 2
        Me.Ietos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Imonth
        '
        Me.Imonth.AcceptsReturn = True
        Me.Imonth.BackColor = System.Drawing.SystemColors.Window
        Me.Imonth.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imonth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imonth.Location = New System.Drawing.Point(129, 67)
        Me.Imonth.MaxLength = 4
        Me.Imonth.Name = "Imonth"
        Me.Imonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imonth.Size = New System.Drawing.Size(20, 15)
        Me.Imonth.TabIndex = 3
        Me.Imonth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 109)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(531, 18)
        Me.Lbl9.TabIndex = 31
        Me.Lbl9.Text = "                  Εργ/μενου     Εργοδότη    Εργ/μενου    Εργοδότη"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 88)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(530, 18)
        Me.Lbl8.TabIndex = 30
        Me.Lbl8.Text = "Στοιχεία            Τακτικών Κινήσεων      Αναδρομικών  Κινήσεων"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 193)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(123, 18)
        Me.Lbl6.TabIndex = 29
        Me.Lbl6.Text = "Πλαφόν:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 172)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(123, 18)
        Me.Lbl5.TabIndex = 28
        Me.Lbl5.Text = "Ποσοστιαία:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 151)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(123, 18)
        Me.Lbl3.TabIndex = 27
        Me.Lbl3.Text = "Σταθερή:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 130)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(123, 18)
        Me.Lbl2.TabIndex = 26
        Me.Lbl2.Text = "Δραχμική:"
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
        Me.Lbl0.Size = New System.Drawing.Size(123, 18)
        Me.Lbl0.TabIndex = 25
        Me.Lbl0.Text = "Κωδικός:     *"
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
        Me.Lbl1.Size = New System.Drawing.Size(123, 18)
        Me.Lbl1.TabIndex = 24
        Me.Lbl1.Text = "Περιγραφή:   *"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(123, 18)
        Me.Lbl4.TabIndex = 23
        Me.Lbl4.Text = "Έτος:        *"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 67)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(123, 18)
        Me.Lbl7.TabIndex = 22
        Me.Lbl7.Text = "Μήνας:       *"
        '
        'TamIstDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(538, 237)
        Me.Controls.Add(Me.Aplaf1)
        Me.Controls.Add(Me.Aplaf0)
        Me.Controls.Add(Me.Aposost1)
        Me.Controls.Add(Me.Aposost0)
        Me.Controls.Add(Me.Aconst1)
        Me.Controls.Add(Me.Aconst0)
        Me.Controls.Add(Me.Aeisf1)
        Me.Controls.Add(Me.Aeisf0)
        Me.Controls.Add(Me.Iplaf1)
        Me.Controls.Add(Me.Iplaf0)
        Me.Controls.Add(Me.Iposost1)
        Me.Controls.Add(Me.Iposost0)
        Me.Controls.Add(Me.Iconst1)
        Me.Controls.Add(Me.Iconst0)
        Me.Controls.Add(Me.Ieisf1)
        Me.Controls.Add(Me.Ieisf0)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Tper)
        Me.Controls.Add(Me.Icode)
        Me.Controls.Add(Me.Ietos)
        Me.Controls.Add(Me.Imonth)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "TamIstDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aconst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aeisf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aplaf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Aposost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Iconst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ieisf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Iplaf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Iposost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
