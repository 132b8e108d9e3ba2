<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OraDt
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
	Public WithEvents OdialIncl As System.Windows.Forms.CheckBox
	Public WithEvents OrStr As System.Windows.Forms.TextBox
	Public WithEvents HmStr As System.Windows.Forms.TextBox
	Public WithEvents OdialApo6 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos6 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo5 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos5 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo4 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos4 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo3 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos3 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo2 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos2 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo1 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos1 As System.Windows.Forms.TextBox
	Public WithEvents OdialApo0 As System.Windows.Forms.TextBox
	Public WithEvents OdialEos0 As System.Windows.Forms.TextBox
	Public WithEvents KodBut As System.Windows.Forms.Button
	Public WithEvents Oeos26 As System.Windows.Forms.TextBox
	Public WithEvents Oapo26 As System.Windows.Forms.TextBox
	Public WithEvents Oeos16 As System.Windows.Forms.TextBox
	Public WithEvents Oapo16 As System.Windows.Forms.TextBox
	Public WithEvents Oeos25 As System.Windows.Forms.TextBox
	Public WithEvents Oapo25 As System.Windows.Forms.TextBox
	Public WithEvents Oeos15 As System.Windows.Forms.TextBox
	Public WithEvents Oapo15 As System.Windows.Forms.TextBox
	Public WithEvents Oeos24 As System.Windows.Forms.TextBox
	Public WithEvents Oapo24 As System.Windows.Forms.TextBox
	Public WithEvents Oeos14 As System.Windows.Forms.TextBox
	Public WithEvents Oapo14 As System.Windows.Forms.TextBox
	Public WithEvents Oeos23 As System.Windows.Forms.TextBox
	Public WithEvents Oapo23 As System.Windows.Forms.TextBox
	Public WithEvents Oeos13 As System.Windows.Forms.TextBox
	Public WithEvents Oapo13 As System.Windows.Forms.TextBox
	Public WithEvents Oeos22 As System.Windows.Forms.TextBox
	Public WithEvents Oapo22 As System.Windows.Forms.TextBox
	Public WithEvents Oeos12 As System.Windows.Forms.TextBox
	Public WithEvents Oapo12 As System.Windows.Forms.TextBox
	Public WithEvents Oeos21 As System.Windows.Forms.TextBox
	Public WithEvents Oapo21 As System.Windows.Forms.TextBox
	Public WithEvents Oeos11 As System.Windows.Forms.TextBox
	Public WithEvents Oapo11 As System.Windows.Forms.TextBox
	Public WithEvents Oeos20 As System.Windows.Forms.TextBox
	Public WithEvents Oapo20 As System.Windows.Forms.TextBox
	Public WithEvents Oeos10 As System.Windows.Forms.TextBox
	Public WithEvents Oapo10 As System.Windows.Forms.TextBox
	Public WithEvents Odial As System.Windows.Forms.TextBox
	Public WithEvents Oparat As System.Windows.Forms.TextBox
	Public WithEvents Oper As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Ocode As System.Windows.Forms.TextBox
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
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
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Oapo1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Oapo2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents OdialApo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents OdialEos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Oeos1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Oeos2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OraDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.OdialIncl = New System.Windows.Forms.CheckBox
        Me.OrStr = New System.Windows.Forms.TextBox
        Me.HmStr = New System.Windows.Forms.TextBox
        Me.OdialApo6 = New System.Windows.Forms.TextBox
        Me.OdialEos6 = New System.Windows.Forms.TextBox
        Me.OdialApo5 = New System.Windows.Forms.TextBox
        Me.OdialEos5 = New System.Windows.Forms.TextBox
        Me.OdialApo4 = New System.Windows.Forms.TextBox
        Me.OdialEos4 = New System.Windows.Forms.TextBox
        Me.OdialApo3 = New System.Windows.Forms.TextBox
        Me.OdialEos3 = New System.Windows.Forms.TextBox
        Me.OdialApo2 = New System.Windows.Forms.TextBox
        Me.OdialEos2 = New System.Windows.Forms.TextBox
        Me.OdialApo1 = New System.Windows.Forms.TextBox
        Me.OdialEos1 = New System.Windows.Forms.TextBox
        Me.OdialApo0 = New System.Windows.Forms.TextBox
        Me.OdialEos0 = New System.Windows.Forms.TextBox
        Me.KodBut = New System.Windows.Forms.Button
        Me.Oeos26 = New System.Windows.Forms.TextBox
        Me.Oapo26 = New System.Windows.Forms.TextBox
        Me.Oeos16 = New System.Windows.Forms.TextBox
        Me.Oapo16 = New System.Windows.Forms.TextBox
        Me.Oeos25 = New System.Windows.Forms.TextBox
        Me.Oapo25 = New System.Windows.Forms.TextBox
        Me.Oeos15 = New System.Windows.Forms.TextBox
        Me.Oapo15 = New System.Windows.Forms.TextBox
        Me.Oeos24 = New System.Windows.Forms.TextBox
        Me.Oapo24 = New System.Windows.Forms.TextBox
        Me.Oeos14 = New System.Windows.Forms.TextBox
        Me.Oapo14 = New System.Windows.Forms.TextBox
        Me.Oeos23 = New System.Windows.Forms.TextBox
        Me.Oapo23 = New System.Windows.Forms.TextBox
        Me.Oeos13 = New System.Windows.Forms.TextBox
        Me.Oapo13 = New System.Windows.Forms.TextBox
        Me.Oeos22 = New System.Windows.Forms.TextBox
        Me.Oapo22 = New System.Windows.Forms.TextBox
        Me.Oeos12 = New System.Windows.Forms.TextBox
        Me.Oapo12 = New System.Windows.Forms.TextBox
        Me.Oeos21 = New System.Windows.Forms.TextBox
        Me.Oapo21 = New System.Windows.Forms.TextBox
        Me.Oeos11 = New System.Windows.Forms.TextBox
        Me.Oapo11 = New System.Windows.Forms.TextBox
        Me.Oeos20 = New System.Windows.Forms.TextBox
        Me.Oapo20 = New System.Windows.Forms.TextBox
        Me.Oeos10 = New System.Windows.Forms.TextBox
        Me.Oapo10 = New System.Windows.Forms.TextBox
        Me.Odial = New System.Windows.Forms.TextBox
        Me.Oparat = New System.Windows.Forms.TextBox
        Me.Oper = New System.Windows.Forms.TextBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Ocode = New System.Windows.Forms.TextBox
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
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Oapo1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oapo2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OdialApo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OdialEos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oeos1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oeos2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oapo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oapo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OdialApo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OdialEos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oeos1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oeos2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 319)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 48
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ωραρίου) ή Μεταβολή (καταχώριση υπάρχοντος ωραρίου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(419, 319)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 67
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'OdialIncl
        '
        Me.OdialIncl.BackColor = System.Drawing.SystemColors.Control
        Me.OdialIncl.Cursor = System.Windows.Forms.Cursors.Default
        Me.OdialIncl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OdialIncl.Location = New System.Drawing.Point(3, 298)
        Me.OdialIncl.Name = "OdialIncl"
        Me.OdialIncl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialIncl.Size = New System.Drawing.Size(342, 18)
        Me.OdialIncl.TabIndex = 48
        Me.OdialIncl.Text = "Το διάλειμμα ΔΕΝ παρατείνει το ωράριο"
        Me.OdialIncl.UseVisualStyleBackColor = False
        '
        'OrStr
        '
        Me.OrStr.AcceptsReturn = True
        Me.OrStr.BackColor = System.Drawing.SystemColors.Window
        Me.OrStr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OrStr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OrStr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OrStr.Location = New System.Drawing.Point(123, 277)
        Me.OrStr.MaxLength = 6
        Me.OrStr.Name = "OrStr"
        Me.OrStr.ReadOnly = True
        Me.OrStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrStr.Size = New System.Drawing.Size(50, 15)
        Me.OrStr.TabIndex = 47
        Me.OrStr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'HmStr
        '
        Me.HmStr.AcceptsReturn = True
        Me.HmStr.BackColor = System.Drawing.SystemColors.Window
        Me.HmStr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmStr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmStr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmStr.Location = New System.Drawing.Point(123, 256)
        Me.HmStr.MaxLength = 6
        Me.HmStr.Name = "HmStr"
        Me.HmStr.ReadOnly = True
        Me.HmStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmStr.Size = New System.Drawing.Size(50, 15)
        Me.HmStr.TabIndex = 46
        Me.HmStr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OdialApo6
        '
        Me.OdialApo6.AcceptsReturn = True
        Me.OdialApo6.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo6, CType(6, Short))
        Me.OdialApo6.Location = New System.Drawing.Point(339, 235)
        Me.OdialApo6.MaxLength = 5
        Me.OdialApo6.Name = "OdialApo6"
        Me.OdialApo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo6.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo6.TabIndex = 44
        '
        'OdialEos6
        '
        Me.OdialEos6.AcceptsReturn = True
        Me.OdialEos6.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos6, CType(6, Short))
        Me.OdialEos6.Location = New System.Drawing.Point(393, 235)
        Me.OdialEos6.MaxLength = 5
        Me.OdialEos6.Name = "OdialEos6"
        Me.OdialEos6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos6.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos6.TabIndex = 45
        '
        'OdialApo5
        '
        Me.OdialApo5.AcceptsReturn = True
        Me.OdialApo5.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo5, CType(5, Short))
        Me.OdialApo5.Location = New System.Drawing.Point(339, 214)
        Me.OdialApo5.MaxLength = 5
        Me.OdialApo5.Name = "OdialApo5"
        Me.OdialApo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo5.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo5.TabIndex = 38
        '
        'OdialEos5
        '
        Me.OdialEos5.AcceptsReturn = True
        Me.OdialEos5.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos5, CType(5, Short))
        Me.OdialEos5.Location = New System.Drawing.Point(393, 214)
        Me.OdialEos5.MaxLength = 5
        Me.OdialEos5.Name = "OdialEos5"
        Me.OdialEos5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos5.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos5.TabIndex = 39
        '
        'OdialApo4
        '
        Me.OdialApo4.AcceptsReturn = True
        Me.OdialApo4.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo4, CType(4, Short))
        Me.OdialApo4.Location = New System.Drawing.Point(339, 193)
        Me.OdialApo4.MaxLength = 5
        Me.OdialApo4.Name = "OdialApo4"
        Me.OdialApo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo4.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo4.TabIndex = 32
        '
        'OdialEos4
        '
        Me.OdialEos4.AcceptsReturn = True
        Me.OdialEos4.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos4, CType(4, Short))
        Me.OdialEos4.Location = New System.Drawing.Point(393, 193)
        Me.OdialEos4.MaxLength = 5
        Me.OdialEos4.Name = "OdialEos4"
        Me.OdialEos4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos4.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos4.TabIndex = 33
        '
        'OdialApo3
        '
        Me.OdialApo3.AcceptsReturn = True
        Me.OdialApo3.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo3, CType(3, Short))
        Me.OdialApo3.Location = New System.Drawing.Point(339, 172)
        Me.OdialApo3.MaxLength = 5
        Me.OdialApo3.Name = "OdialApo3"
        Me.OdialApo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo3.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo3.TabIndex = 26
        '
        'OdialEos3
        '
        Me.OdialEos3.AcceptsReturn = True
        Me.OdialEos3.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos3, CType(3, Short))
        Me.OdialEos3.Location = New System.Drawing.Point(393, 172)
        Me.OdialEos3.MaxLength = 5
        Me.OdialEos3.Name = "OdialEos3"
        Me.OdialEos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos3.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos3.TabIndex = 27
        '
        'OdialApo2
        '
        Me.OdialApo2.AcceptsReturn = True
        Me.OdialApo2.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo2, CType(2, Short))
        Me.OdialApo2.Location = New System.Drawing.Point(339, 151)
        Me.OdialApo2.MaxLength = 5
        Me.OdialApo2.Name = "OdialApo2"
        Me.OdialApo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo2.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo2.TabIndex = 20
        '
        'OdialEos2
        '
        Me.OdialEos2.AcceptsReturn = True
        Me.OdialEos2.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos2, CType(2, Short))
        Me.OdialEos2.Location = New System.Drawing.Point(393, 151)
        Me.OdialEos2.MaxLength = 5
        Me.OdialEos2.Name = "OdialEos2"
        Me.OdialEos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos2.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos2.TabIndex = 21
        '
        'OdialApo1
        '
        Me.OdialApo1.AcceptsReturn = True
        Me.OdialApo1.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo1, CType(1, Short))
        Me.OdialApo1.Location = New System.Drawing.Point(339, 130)
        Me.OdialApo1.MaxLength = 5
        Me.OdialApo1.Name = "OdialApo1"
        Me.OdialApo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo1.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo1.TabIndex = 14
        '
        'OdialEos1
        '
        Me.OdialEos1.AcceptsReturn = True
        Me.OdialEos1.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos1, CType(1, Short))
        Me.OdialEos1.Location = New System.Drawing.Point(393, 130)
        Me.OdialEos1.MaxLength = 5
        Me.OdialEos1.Name = "OdialEos1"
        Me.OdialEos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos1.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos1.TabIndex = 15
        '
        'OdialApo0
        '
        Me.OdialApo0.AcceptsReturn = True
        Me.OdialApo0.BackColor = System.Drawing.SystemColors.Window
        Me.OdialApo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialApo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialApo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialApo.SetIndex(Me.OdialApo0, CType(0, Short))
        Me.OdialApo0.Location = New System.Drawing.Point(339, 109)
        Me.OdialApo0.MaxLength = 5
        Me.OdialApo0.Name = "OdialApo0"
        Me.OdialApo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialApo0.Size = New System.Drawing.Size(50, 15)
        Me.OdialApo0.TabIndex = 8
        '
        'OdialEos0
        '
        Me.OdialEos0.AcceptsReturn = True
        Me.OdialEos0.BackColor = System.Drawing.SystemColors.Window
        Me.OdialEos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OdialEos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OdialEos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OdialEos.SetIndex(Me.OdialEos0, CType(0, Short))
        Me.OdialEos0.Location = New System.Drawing.Point(393, 109)
        Me.OdialEos0.MaxLength = 5
        Me.OdialEos0.Name = "OdialEos0"
        Me.OdialEos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OdialEos0.Size = New System.Drawing.Size(50, 15)
        Me.OdialEos0.TabIndex = 9
        '
        'KodBut
        '
        Me.KodBut.BackColor = System.Drawing.SystemColors.Control
        Me.KodBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.KodBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KodBut.Location = New System.Drawing.Point(87, 319)
        Me.KodBut.Name = "KodBut"
        Me.KodBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KodBut.Size = New System.Drawing.Size(82, 22)
        Me.KodBut.TabIndex = 49
        Me.KodBut.Text = "Κωδικός"
        Me.KodBut.UseVisualStyleBackColor = False
        '
        'Oeos26
        '
        Me.Oeos26.AcceptsReturn = True
        Me.Oeos26.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos26, CType(6, Short))
        Me.Oeos26.Location = New System.Drawing.Point(285, 235)
        Me.Oeos26.MaxLength = 5
        Me.Oeos26.Name = "Oeos26"
        Me.Oeos26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos26.Size = New System.Drawing.Size(50, 15)
        Me.Oeos26.TabIndex = 43
        '
        'Oapo26
        '
        Me.Oapo26.AcceptsReturn = True
        Me.Oapo26.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo26, CType(6, Short))
        Me.Oapo26.Location = New System.Drawing.Point(231, 235)
        Me.Oapo26.MaxLength = 5
        Me.Oapo26.Name = "Oapo26"
        Me.Oapo26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo26.Size = New System.Drawing.Size(50, 15)
        Me.Oapo26.TabIndex = 42
        '
        'Oeos16
        '
        Me.Oeos16.AcceptsReturn = True
        Me.Oeos16.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos16, CType(6, Short))
        Me.Oeos16.Location = New System.Drawing.Point(177, 235)
        Me.Oeos16.MaxLength = 5
        Me.Oeos16.Name = "Oeos16"
        Me.Oeos16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos16.Size = New System.Drawing.Size(50, 15)
        Me.Oeos16.TabIndex = 41
        '
        'Oapo16
        '
        Me.Oapo16.AcceptsReturn = True
        Me.Oapo16.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo16, CType(6, Short))
        Me.Oapo16.Location = New System.Drawing.Point(123, 235)
        Me.Oapo16.MaxLength = 5
        Me.Oapo16.Name = "Oapo16"
        Me.Oapo16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo16.Size = New System.Drawing.Size(50, 15)
        Me.Oapo16.TabIndex = 40
        '
        'Oeos25
        '
        Me.Oeos25.AcceptsReturn = True
        Me.Oeos25.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos25, CType(5, Short))
        Me.Oeos25.Location = New System.Drawing.Point(285, 214)
        Me.Oeos25.MaxLength = 5
        Me.Oeos25.Name = "Oeos25"
        Me.Oeos25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos25.Size = New System.Drawing.Size(50, 15)
        Me.Oeos25.TabIndex = 37
        '
        'Oapo25
        '
        Me.Oapo25.AcceptsReturn = True
        Me.Oapo25.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo25, CType(5, Short))
        Me.Oapo25.Location = New System.Drawing.Point(231, 214)
        Me.Oapo25.MaxLength = 5
        Me.Oapo25.Name = "Oapo25"
        Me.Oapo25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo25.Size = New System.Drawing.Size(50, 15)
        Me.Oapo25.TabIndex = 36
        '
        'Oeos15
        '
        Me.Oeos15.AcceptsReturn = True
        Me.Oeos15.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos15, CType(5, Short))
        Me.Oeos15.Location = New System.Drawing.Point(177, 214)
        Me.Oeos15.MaxLength = 5
        Me.Oeos15.Name = "Oeos15"
        Me.Oeos15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos15.Size = New System.Drawing.Size(50, 15)
        Me.Oeos15.TabIndex = 35
        '
        'Oapo15
        '
        Me.Oapo15.AcceptsReturn = True
        Me.Oapo15.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo15, CType(5, Short))
        Me.Oapo15.Location = New System.Drawing.Point(123, 214)
        Me.Oapo15.MaxLength = 5
        Me.Oapo15.Name = "Oapo15"
        Me.Oapo15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo15.Size = New System.Drawing.Size(50, 15)
        Me.Oapo15.TabIndex = 34
        '
        'Oeos24
        '
        Me.Oeos24.AcceptsReturn = True
        Me.Oeos24.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos24, CType(4, Short))
        Me.Oeos24.Location = New System.Drawing.Point(285, 193)
        Me.Oeos24.MaxLength = 5
        Me.Oeos24.Name = "Oeos24"
        Me.Oeos24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos24.Size = New System.Drawing.Size(50, 15)
        Me.Oeos24.TabIndex = 31
        '
        'Oapo24
        '
        Me.Oapo24.AcceptsReturn = True
        Me.Oapo24.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo24, CType(4, Short))
        Me.Oapo24.Location = New System.Drawing.Point(231, 193)
        Me.Oapo24.MaxLength = 5
        Me.Oapo24.Name = "Oapo24"
        Me.Oapo24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo24.Size = New System.Drawing.Size(50, 15)
        Me.Oapo24.TabIndex = 30
        '
        'Oeos14
        '
        Me.Oeos14.AcceptsReturn = True
        Me.Oeos14.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos14, CType(4, Short))
        Me.Oeos14.Location = New System.Drawing.Point(177, 193)
        Me.Oeos14.MaxLength = 5
        Me.Oeos14.Name = "Oeos14"
        Me.Oeos14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos14.Size = New System.Drawing.Size(50, 15)
        Me.Oeos14.TabIndex = 29
        '
        'Oapo14
        '
        Me.Oapo14.AcceptsReturn = True
        Me.Oapo14.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo14, CType(4, Short))
        Me.Oapo14.Location = New System.Drawing.Point(123, 193)
        Me.Oapo14.MaxLength = 5
        Me.Oapo14.Name = "Oapo14"
        Me.Oapo14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo14.Size = New System.Drawing.Size(50, 15)
        Me.Oapo14.TabIndex = 28
        '
        'Oeos23
        '
        Me.Oeos23.AcceptsReturn = True
        Me.Oeos23.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos23, CType(3, Short))
        Me.Oeos23.Location = New System.Drawing.Point(285, 172)
        Me.Oeos23.MaxLength = 5
        Me.Oeos23.Name = "Oeos23"
        Me.Oeos23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos23.Size = New System.Drawing.Size(50, 15)
        Me.Oeos23.TabIndex = 25
        '
        'Oapo23
        '
        Me.Oapo23.AcceptsReturn = True
        Me.Oapo23.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo23, CType(3, Short))
        Me.Oapo23.Location = New System.Drawing.Point(231, 172)
        Me.Oapo23.MaxLength = 5
        Me.Oapo23.Name = "Oapo23"
        Me.Oapo23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo23.Size = New System.Drawing.Size(50, 15)
        Me.Oapo23.TabIndex = 24
        '
        'Oeos13
        '
        Me.Oeos13.AcceptsReturn = True
        Me.Oeos13.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos13, CType(3, Short))
        Me.Oeos13.Location = New System.Drawing.Point(177, 172)
        Me.Oeos13.MaxLength = 5
        Me.Oeos13.Name = "Oeos13"
        Me.Oeos13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos13.Size = New System.Drawing.Size(50, 15)
        Me.Oeos13.TabIndex = 23
        '
        'Oapo13
        '
        Me.Oapo13.AcceptsReturn = True
        Me.Oapo13.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo13, CType(3, Short))
        Me.Oapo13.Location = New System.Drawing.Point(123, 172)
        Me.Oapo13.MaxLength = 5
        Me.Oapo13.Name = "Oapo13"
        Me.Oapo13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo13.Size = New System.Drawing.Size(50, 15)
        Me.Oapo13.TabIndex = 22
        '
        'Oeos22
        '
        Me.Oeos22.AcceptsReturn = True
        Me.Oeos22.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos22, CType(2, Short))
        Me.Oeos22.Location = New System.Drawing.Point(285, 151)
        Me.Oeos22.MaxLength = 5
        Me.Oeos22.Name = "Oeos22"
        Me.Oeos22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos22.Size = New System.Drawing.Size(50, 15)
        Me.Oeos22.TabIndex = 19
        '
        'Oapo22
        '
        Me.Oapo22.AcceptsReturn = True
        Me.Oapo22.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo22, CType(2, Short))
        Me.Oapo22.Location = New System.Drawing.Point(231, 151)
        Me.Oapo22.MaxLength = 5
        Me.Oapo22.Name = "Oapo22"
        Me.Oapo22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo22.Size = New System.Drawing.Size(50, 15)
        Me.Oapo22.TabIndex = 18
        '
        'Oeos12
        '
        Me.Oeos12.AcceptsReturn = True
        Me.Oeos12.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos12, CType(2, Short))
        Me.Oeos12.Location = New System.Drawing.Point(177, 151)
        Me.Oeos12.MaxLength = 5
        Me.Oeos12.Name = "Oeos12"
        Me.Oeos12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos12.Size = New System.Drawing.Size(50, 15)
        Me.Oeos12.TabIndex = 17
        '
        'Oapo12
        '
        Me.Oapo12.AcceptsReturn = True
        Me.Oapo12.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo12, CType(2, Short))
        Me.Oapo12.Location = New System.Drawing.Point(123, 151)
        Me.Oapo12.MaxLength = 5
        Me.Oapo12.Name = "Oapo12"
        Me.Oapo12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo12.Size = New System.Drawing.Size(50, 15)
        Me.Oapo12.TabIndex = 16
        '
        'Oeos21
        '
        Me.Oeos21.AcceptsReturn = True
        Me.Oeos21.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos21, CType(1, Short))
        Me.Oeos21.Location = New System.Drawing.Point(285, 130)
        Me.Oeos21.MaxLength = 5
        Me.Oeos21.Name = "Oeos21"
        Me.Oeos21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos21.Size = New System.Drawing.Size(50, 15)
        Me.Oeos21.TabIndex = 13
        '
        'Oapo21
        '
        Me.Oapo21.AcceptsReturn = True
        Me.Oapo21.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo21, CType(1, Short))
        Me.Oapo21.Location = New System.Drawing.Point(231, 130)
        Me.Oapo21.MaxLength = 5
        Me.Oapo21.Name = "Oapo21"
        Me.Oapo21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo21.Size = New System.Drawing.Size(50, 15)
        Me.Oapo21.TabIndex = 12
        '
        'Oeos11
        '
        Me.Oeos11.AcceptsReturn = True
        Me.Oeos11.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos11, CType(1, Short))
        Me.Oeos11.Location = New System.Drawing.Point(177, 130)
        Me.Oeos11.MaxLength = 5
        Me.Oeos11.Name = "Oeos11"
        Me.Oeos11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos11.Size = New System.Drawing.Size(50, 15)
        Me.Oeos11.TabIndex = 11
        '
        'Oapo11
        '
        Me.Oapo11.AcceptsReturn = True
        Me.Oapo11.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo11, CType(1, Short))
        Me.Oapo11.Location = New System.Drawing.Point(123, 130)
        Me.Oapo11.MaxLength = 5
        Me.Oapo11.Name = "Oapo11"
        Me.Oapo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo11.Size = New System.Drawing.Size(50, 15)
        Me.Oapo11.TabIndex = 10
        '
        'Oeos20
        '
        Me.Oeos20.AcceptsReturn = True
        Me.Oeos20.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos2.SetIndex(Me.Oeos20, CType(0, Short))
        Me.Oeos20.Location = New System.Drawing.Point(285, 109)
        Me.Oeos20.MaxLength = 5
        Me.Oeos20.Name = "Oeos20"
        Me.Oeos20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos20.Size = New System.Drawing.Size(50, 15)
        Me.Oeos20.TabIndex = 7
        '
        'Oapo20
        '
        Me.Oapo20.AcceptsReturn = True
        Me.Oapo20.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo2.SetIndex(Me.Oapo20, CType(0, Short))
        Me.Oapo20.Location = New System.Drawing.Point(231, 109)
        Me.Oapo20.MaxLength = 5
        Me.Oapo20.Name = "Oapo20"
        Me.Oapo20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo20.Size = New System.Drawing.Size(50, 15)
        Me.Oapo20.TabIndex = 6
        '
        'Oeos10
        '
        Me.Oeos10.AcceptsReturn = True
        Me.Oeos10.BackColor = System.Drawing.SystemColors.Window
        Me.Oeos10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oeos10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oeos10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oeos1.SetIndex(Me.Oeos10, CType(0, Short))
        Me.Oeos10.Location = New System.Drawing.Point(177, 109)
        Me.Oeos10.MaxLength = 5
        Me.Oeos10.Name = "Oeos10"
        Me.Oeos10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oeos10.Size = New System.Drawing.Size(50, 15)
        Me.Oeos10.TabIndex = 5
        '
        'Oapo10
        '
        Me.Oapo10.AcceptsReturn = True
        Me.Oapo10.BackColor = System.Drawing.SystemColors.Window
        Me.Oapo10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oapo10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oapo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oapo1.SetIndex(Me.Oapo10, CType(0, Short))
        Me.Oapo10.Location = New System.Drawing.Point(123, 109)
        Me.Oapo10.MaxLength = 5
        Me.Oapo10.Name = "Oapo10"
        Me.Oapo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oapo10.Size = New System.Drawing.Size(50, 15)
        Me.Oapo10.TabIndex = 4
        '
        'Odial
        '
        Me.Odial.AcceptsReturn = True
        Me.Odial.BackColor = System.Drawing.SystemColors.Window
        Me.Odial.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Odial.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Odial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Odial.Location = New System.Drawing.Point(123, 67)
        Me.Odial.MaxLength = 11
        Me.Odial.Name = "Odial"
        Me.Odial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Odial.Size = New System.Drawing.Size(109, 15)
        Me.Odial.TabIndex = 3
        '
        'Oparat
        '
        Me.Oparat.AcceptsReturn = True
        Me.Oparat.BackColor = System.Drawing.SystemColors.Window
        Me.Oparat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oparat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oparat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oparat.Location = New System.Drawing.Point(123, 46)
        Me.Oparat.MaxLength = 30
        Me.Oparat.Name = "Oparat"
        Me.Oparat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oparat.Size = New System.Drawing.Size(296, 15)
        Me.Oparat.TabIndex = 2
        '
        'Oper
        '
        Me.Oper.AcceptsReturn = True
        Me.Oper.BackColor = System.Drawing.SystemColors.Window
        Me.Oper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oper.Location = New System.Drawing.Point(123, 25)
        Me.Oper.MaxLength = 30
        Me.Oper.Name = "Oper"
        Me.Oper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oper.Size = New System.Drawing.Size(296, 15)
        Me.Oper.TabIndex = 1
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(171, 319)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 50
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Ocode
        '
        Me.Ocode.AcceptsReturn = True
        Me.Ocode.BackColor = System.Drawing.SystemColors.Window
        Me.Ocode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ocode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ocode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ocode.Location = New System.Drawing.Point(123, 4)
        Me.Ocode.MaxLength = 4
        Me.Ocode.Name = "Ocode"
        Me.Ocode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ocode.Size = New System.Drawing.Size(40, 15)
        Me.Ocode.TabIndex = 0
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 277)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(114, 18)
        Me.Lbl14.TabIndex = 65
        Me.Lbl14.Text = "Ώρες/Εβδομ.:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 256)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(114, 18)
        Me.Lbl13.TabIndex = 64
        Me.Lbl13.Text = "Ημέρ./Εβδομ.:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(339, 67)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(104, 18)
        Me.Lbl12.TabIndex = 63
        Me.Lbl12.Text = "Διάλειμμα"
        Me.Lbl12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 235)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(114, 18)
        Me.Lbl11.TabIndex = 61
        Me.Lbl11.Text = "Κυριακή:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 214)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(114, 18)
        Me.Lbl10.TabIndex = 60
        Me.Lbl10.Text = "Σαββάτο:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 193)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(114, 18)
        Me.Lbl9.TabIndex = 59
        Me.Lbl9.Text = "Παρασκευή:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 172)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(114, 18)
        Me.Lbl8.TabIndex = 58
        Me.Lbl8.Text = "Πέμπτη:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(114, 18)
        Me.Lbl7.TabIndex = 57
        Me.Lbl7.Text = "Τετάρτη:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(114, 18)
        Me.Lbl6.TabIndex = 56
        Me.Lbl6.Text = "Τρίτη:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(114, 18)
        Me.Lbl5.TabIndex = 55
        Me.Lbl5.Text = "Δευτέρα:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(120, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(323, 18)
        Me.Lbl4.TabIndex = 54
        Me.Lbl4.Text = " Από    Έως    Από    Έως    Από   Έως"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(114, 18)
        Me.Lbl3.TabIndex = 53
        Me.Lbl3.Text = "Διάλειμμα:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 4)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(114, 18)
        Me.Lbl2.TabIndex = 52
        Me.Lbl2.Text = "Κωδικός:    *"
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
        Me.Lbl1.Size = New System.Drawing.Size(114, 18)
        Me.Lbl1.TabIndex = 51
        Me.Lbl1.Text = "Περιγραφή:  *"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 46)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(114, 18)
        Me.Lbl0.TabIndex = 55
        Me.Lbl0.Text = "Παρατηρήσεις:"
        '
        'OraDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(446, 341)
        Me.Controls.Add(Me.OdialIncl)
        Me.Controls.Add(Me.OrStr)
        Me.Controls.Add(Me.HmStr)
        Me.Controls.Add(Me.OdialApo6)
        Me.Controls.Add(Me.OdialEos6)
        Me.Controls.Add(Me.OdialApo5)
        Me.Controls.Add(Me.OdialEos5)
        Me.Controls.Add(Me.OdialApo4)
        Me.Controls.Add(Me.OdialEos4)
        Me.Controls.Add(Me.OdialApo3)
        Me.Controls.Add(Me.OdialEos3)
        Me.Controls.Add(Me.OdialApo2)
        Me.Controls.Add(Me.OdialEos2)
        Me.Controls.Add(Me.OdialApo1)
        Me.Controls.Add(Me.OdialEos1)
        Me.Controls.Add(Me.OdialApo0)
        Me.Controls.Add(Me.OdialEos0)
        Me.Controls.Add(Me.KodBut)
        Me.Controls.Add(Me.Oeos26)
        Me.Controls.Add(Me.Oapo26)
        Me.Controls.Add(Me.Oeos16)
        Me.Controls.Add(Me.Oapo16)
        Me.Controls.Add(Me.Oeos25)
        Me.Controls.Add(Me.Oapo25)
        Me.Controls.Add(Me.Oeos15)
        Me.Controls.Add(Me.Oapo15)
        Me.Controls.Add(Me.Oeos24)
        Me.Controls.Add(Me.Oapo24)
        Me.Controls.Add(Me.Oeos14)
        Me.Controls.Add(Me.Oapo14)
        Me.Controls.Add(Me.Oeos23)
        Me.Controls.Add(Me.Oapo23)
        Me.Controls.Add(Me.Oeos13)
        Me.Controls.Add(Me.Oapo13)
        Me.Controls.Add(Me.Oeos22)
        Me.Controls.Add(Me.Oapo22)
        Me.Controls.Add(Me.Oeos12)
        Me.Controls.Add(Me.Oapo12)
        Me.Controls.Add(Me.Oeos21)
        Me.Controls.Add(Me.Oapo21)
        Me.Controls.Add(Me.Oeos11)
        Me.Controls.Add(Me.Oapo11)
        Me.Controls.Add(Me.Oeos20)
        Me.Controls.Add(Me.Oapo20)
        Me.Controls.Add(Me.Oeos10)
        Me.Controls.Add(Me.Oapo10)
        Me.Controls.Add(Me.Odial)
        Me.Controls.Add(Me.Oparat)
        Me.Controls.Add(Me.Oper)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Ocode)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.HlpImg)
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
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "OraDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oapo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oapo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OdialApo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OdialEos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oeos1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oeos2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
