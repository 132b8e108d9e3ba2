<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtLogArth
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
	Public WithEvents OnePage As System.Windows.Forms.CheckBox
	Public WithEvents PrtRest2 As System.Windows.Forms.CheckBox
	Public WithEvents PrtCsv As System.Windows.Forms.CheckBox
	Public WithEvents Find7 As System.Windows.Forms.PictureBox
	Public WithEvents Ekathg As System.Windows.Forms.TextBox
	Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents Ecode1 As System.Windows.Forms.TextBox
	Public WithEvents Ecode0 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents PrtRest1 As System.Windows.Forms.CheckBox
	Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents Synol As System.Windows.Forms.CheckBox
	Public WithEvents CostCod As System.Windows.Forms.TextBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents PrtRest0 As System.Windows.Forms.CheckBox
	Public WithEvents Oikodom As System.Windows.Forms.CheckBox
	Public WithEvents PerYpo As System.Windows.Forms.CheckBox
	Public WithEvents PerErg As System.Windows.Forms.CheckBox
	Public WithEvents PerCost As System.Windows.Forms.CheckBox
	Public WithEvents Mon1 As System.Windows.Forms.TextBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Mon0 As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Ycode0 As System.Windows.Forms.TextBox
	Public WithEvents Ycode1 As System.Windows.Forms.TextBox
	Public WithEvents Ycode2 As System.Windows.Forms.TextBox
	Public WithEvents Apod As System.Windows.Forms.ComboBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl19 As System.Windows.Forms.Label
	Public WithEvents EkathgLekt As System.Windows.Forms.Label
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents CostLekt As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Yaddr0 As System.Windows.Forms.Label
	Public WithEvents Yaddr1 As System.Windows.Forms.Label
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents PrtRest As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents PerKin As System.Windows.Forms.CheckBox
    Public WithEvents EidSkop As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtLogArth))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button
        Me.OnePage = New System.Windows.Forms.CheckBox
        Me.PrtRest2 = New System.Windows.Forms.CheckBox
        Me.PrtCsv = New System.Windows.Forms.CheckBox
        Me.Find7 = New System.Windows.Forms.PictureBox
        Me.Ekathg = New System.Windows.Forms.TextBox
        Me.Ecode2 = New System.Windows.Forms.TextBox
        Me.Ecode1 = New System.Windows.Forms.TextBox
        Me.Ecode0 = New System.Windows.Forms.TextBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.PrtRest1 = New System.Windows.Forms.CheckBox
        Me.Synol = New System.Windows.Forms.CheckBox
        Me.CostCod = New System.Windows.Forms.TextBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.PrtRest0 = New System.Windows.Forms.CheckBox
        Me.Oikodom = New System.Windows.Forms.CheckBox
        Me.PerYpo = New System.Windows.Forms.CheckBox
        Me.PerErg = New System.Windows.Forms.CheckBox
        Me.PerCost = New System.Windows.Forms.CheckBox
        Me.Mon1 = New System.Windows.Forms.TextBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Mon0 = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Ycode0 = New System.Windows.Forms.TextBox
        Me.Ycode1 = New System.Windows.Forms.TextBox
        Me.Ycode2 = New System.Windows.Forms.TextBox
        Me.Apod = New System.Windows.Forms.ComboBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.Lbl19 = New System.Windows.Forms.Label
        Me.EkathgLekt = New System.Windows.Forms.Label
        Me.Eepon1 = New System.Windows.Forms.Label
        Me.Eepon0 = New System.Windows.Forms.Label
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.CostLekt = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Yaddr0 = New System.Windows.Forms.Label
        Me.Yaddr1 = New System.Windows.Forms.Label
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrtRest = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PerKin = New System.Windows.Forms.CheckBox
        Me.EidSkop = New System.Windows.Forms.CheckBox
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrtRest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(588, 87)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 25
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'OnePage
        '
        Me.OnePage.BackColor = System.Drawing.SystemColors.Control
        Me.OnePage.Cursor = System.Windows.Forms.Cursors.Default
        Me.OnePage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OnePage.Location = New System.Drawing.Point(435, 216)
        Me.OnePage.Name = "OnePage"
        Me.OnePage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OnePage.Size = New System.Drawing.Size(235, 18)
        Me.OnePage.TabIndex = 12
        Me.OnePage.Text = "Συγκεντρωτικό Άρθρο"
        Me.OnePage.UseVisualStyleBackColor = False
        '
        'PrtRest2
        '
        Me.PrtRest2.BackColor = System.Drawing.SystemColors.Control
        Me.PrtRest2.Checked = True
        Me.PrtRest2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrtRest2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtRest2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtRest.SetIndex(Me.PrtRest2, CType(2, Short))
        Me.PrtRest2.Location = New System.Drawing.Point(435, 279)
        Me.PrtRest2.Name = "PrtRest2"
        Me.PrtRest2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtRest2.Size = New System.Drawing.Size(234, 18)
        Me.PrtRest2.TabIndex = 20
        Me.PrtRest2.Text = "Εκτύπωση Προκαταβολών"
        Me.PrtRest2.UseVisualStyleBackColor = False
        '
        'PrtCsv
        '
        Me.PrtCsv.BackColor = System.Drawing.SystemColors.Control
        Me.PrtCsv.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtCsv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtCsv.Location = New System.Drawing.Point(435, 342)
        Me.PrtCsv.Name = "PrtCsv"
        Me.PrtCsv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtCsv.Size = New System.Drawing.Size(234, 18)
        Me.PrtCsv.TabIndex = 23
        Me.PrtCsv.Text = "Μεταφορά σε CSV αρχείο"
        Me.PrtCsv.UseVisualStyleBackColor = False
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(155, 342)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 51
        Me.Find7.TabStop = False
        '
        'Ekathg
        '
        Me.Ekathg.AcceptsReturn = True
        Me.Ekathg.BackColor = System.Drawing.SystemColors.Window
        Me.Ekathg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ekathg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ekathg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ekathg.Location = New System.Drawing.Point(174, 341)
        Me.Ekathg.MaxLength = 4
        Me.Ekathg.Name = "Ekathg"
        Me.Ekathg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ekathg.Size = New System.Drawing.Size(40, 15)
        Me.Ekathg.TabIndex = 24
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(174, 279)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 15
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(174, 258)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 14
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(174, 237)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 13
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(155, 260)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 45
        Me.Find6.TabStop = False
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(155, 239)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 44
        Me.Find5.TabStop = False
        '
        'PrtRest1
        '
        Me.PrtRest1.BackColor = System.Drawing.SystemColors.Control
        Me.PrtRest1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtRest1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtRest.SetIndex(Me.PrtRest1, CType(1, Short))
        Me.PrtRest1.Location = New System.Drawing.Point(435, 321)
        Me.PrtRest1.Name = "PrtRest1"
        Me.PrtRest1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtRest1.Size = New System.Drawing.Size(234, 18)
        Me.PrtRest1.TabIndex = 22
        Me.PrtRest1.Text = "Εκτύπωση Ελευθ.Επαγγ/τιών"
        Me.PrtRest1.UseVisualStyleBackColor = False
        '
        'Synol
        '
        Me.Synol.BackColor = System.Drawing.SystemColors.Control
        Me.Synol.Cursor = System.Windows.Forms.Cursors.Default
        Me.Synol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Synol.Location = New System.Drawing.Point(3, 321)
        Me.Synol.Name = "Synol"
        Me.Synol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Synol.Size = New System.Drawing.Size(210, 18)
        Me.Synol.TabIndex = 17
        Me.Synol.Text = "Συνολικό Ετήσιο Άρθρο"
        Me.Synol.UseVisualStyleBackColor = False
        '
        'CostCod
        '
        Me.CostCod.AcceptsReturn = True
        Me.CostCod.BackColor = System.Drawing.SystemColors.Window
        Me.CostCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CostCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CostCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CostCod.Location = New System.Drawing.Point(174, 216)
        Me.CostCod.MaxLength = 4
        Me.CostCod.Name = "CostCod"
        Me.CostCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CostCod.Size = New System.Drawing.Size(40, 15)
        Me.CostCod.TabIndex = 11
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(155, 218)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 40
        Me.Find4.TabStop = False
        '
        'PrtRest0
        '
        Me.PrtRest0.BackColor = System.Drawing.SystemColors.Control
        Me.PrtRest0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtRest0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtRest.SetIndex(Me.PrtRest0, CType(0, Short))
        Me.PrtRest0.Location = New System.Drawing.Point(435, 300)
        Me.PrtRest0.Name = "PrtRest0"
        Me.PrtRest0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtRest0.Size = New System.Drawing.Size(234, 18)
        Me.PrtRest0.TabIndex = 21
        Me.PrtRest0.Text = "Εκτύπωση Αμοιβών ΔΣ-Τριτων"
        Me.PrtRest0.UseVisualStyleBackColor = False
        '
        'Oikodom
        '
        Me.Oikodom.BackColor = System.Drawing.SystemColors.Control
        Me.Oikodom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oikodom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oikodom.Location = New System.Drawing.Point(217, 195)
        Me.Oikodom.Name = "Oikodom"
        Me.Oikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oikodom.Size = New System.Drawing.Size(211, 18)
        Me.Oikodom.TabIndex = 10
        Me.Oikodom.Text = "Εκτύπωση Οικοδόμων"
        Me.Oikodom.UseVisualStyleBackColor = False
        '
        'PerYpo
        '
        Me.PerYpo.BackColor = System.Drawing.SystemColors.Control
        Me.PerYpo.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerYpo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerYpo.Location = New System.Drawing.Point(216, 300)
        Me.PerYpo.Name = "PerYpo"
        Me.PerYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerYpo.Size = New System.Drawing.Size(216, 18)
        Me.PerYpo.TabIndex = 18
        Me.PerYpo.Text = "Ανάλυση Υποκαταστημάτων"
        Me.PerYpo.UseVisualStyleBackColor = False
        '
        'PerErg
        '
        Me.PerErg.BackColor = System.Drawing.SystemColors.Control
        Me.PerErg.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerErg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerErg.Location = New System.Drawing.Point(216, 321)
        Me.PerErg.Name = "PerErg"
        Me.PerErg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerErg.Size = New System.Drawing.Size(216, 18)
        Me.PerErg.TabIndex = 19
        Me.PerErg.Text = "Ανάλυση Εργαζόμενων"
        Me.PerErg.UseVisualStyleBackColor = False
        '
        'PerCost
        '
        Me.PerCost.BackColor = System.Drawing.SystemColors.Control
        Me.PerCost.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerCost.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerCost.Location = New System.Drawing.Point(3, 300)
        Me.PerCost.Name = "PerCost"
        Me.PerCost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerCost.Size = New System.Drawing.Size(261, 18)
        Me.PerCost.TabIndex = 16
        Me.PerCost.Text = "Ανάλυση Κέντρων Κόστους"
        Me.PerCost.UseVisualStyleBackColor = False
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(246, 108)
        Me.Mon1.MaxLength = 4
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 6
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Find1.Location = New System.Drawing.Point(155, 68)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 26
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
        Me.Find0.Location = New System.Drawing.Point(155, 47)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 25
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
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(220, 108)
        Me.Mon0.MaxLength = 4
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 5
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(174, 108)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 4
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 155)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 24
        Me.Find2.TabStop = False
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(155, 176)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 23
        Me.Find3.TabStop = False
        '
        'Ycode0
        '
        Me.Ycode0.AcceptsReturn = True
        Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
        Me.Ycode0.Location = New System.Drawing.Point(174, 153)
        Me.Ycode0.MaxLength = 4
        Me.Ycode0.Name = "Ycode0"
        Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode0.Size = New System.Drawing.Size(40, 15)
        Me.Ycode0.TabIndex = 7
        '
        'Ycode1
        '
        Me.Ycode1.AcceptsReturn = True
        Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
        Me.Ycode1.Location = New System.Drawing.Point(174, 174)
        Me.Ycode1.MaxLength = 4
        Me.Ycode1.Name = "Ycode1"
        Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode1.Size = New System.Drawing.Size(40, 15)
        Me.Ycode1.TabIndex = 8
        '
        'Ycode2
        '
        Me.Ycode2.AcceptsReturn = True
        Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
        Me.Ycode2.Location = New System.Drawing.Point(174, 195)
        Me.Ycode2.MaxLength = 4
        Me.Ycode2.Name = "Ycode2"
        Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode2.Size = New System.Drawing.Size(40, 15)
        Me.Ycode2.TabIndex = 9
        '
        'Apod
        '
        Me.Apod.BackColor = System.Drawing.SystemColors.Window
        Me.Apod.Cursor = System.Windows.Forms.Cursors.Default
        Me.Apod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Apod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apod.Items.AddRange(New Object() {"Τακτικές", "Δώρο Πάσχα", "Δώρο Χριστουγέννων", "Επίδομα Αδείας", "Αποζημίωση Αδείας", "Αποζημίωση Απόλυσης", "Άδεια Ληφθείσα", "Μη Ληφθείσα Άδεια", "Αναδρομικά", "Όλες"})
        Me.Apod.Location = New System.Drawing.Point(174, 127)
        Me.Apod.Name = "Apod"
        Me.Apod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apod.Size = New System.Drawing.Size(192, 24)
        Me.Apod.TabIndex = 6
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        Me.ImgLst.Images.SetKeyName(2, "")
        Me.ImgLst.Images.SetKeyName(3, "")
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(671, 43)
        Me.Tools.TabIndex = 27
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 40)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Ενημέρωση Εσόδων-Εξόδων"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 40)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Αρχείο"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 40)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Εξοδος"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(3, 344)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(147, 18)
        Me.Lbl19.TabIndex = 53
        Me.Lbl19.Text = "Κατηγορία:"
        '
        'EkathgLekt
        '
        Me.EkathgLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EkathgLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EkathgLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EkathgLekt.Location = New System.Drawing.Point(220, 340)
        Me.EkathgLekt.Name = "EkathgLekt"
        Me.EkathgLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EkathgLekt.Size = New System.Drawing.Size(197, 18)
        Me.EkathgLekt.TabIndex = 52
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(276, 258)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 50
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(276, 237)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 49
        Me.Eepon0.UseMnemonic = False
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 279)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(149, 18)
        Me.Lbl11.TabIndex = 48
        Me.Lbl11.Text = "Μάσκα:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 258)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(149, 18)
        Me.Lbl10.TabIndex = 47
        Me.Lbl10.Text = "Έως Εργαζόμενο:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 237)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(149, 18)
        Me.Lbl7.TabIndex = 46
        Me.Lbl7.Text = "Από Εργαζόμενο:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 216)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(149, 18)
        Me.Lbl5.TabIndex = 42
        Me.Lbl5.Text = "Κέντρο Κόστους:"
        '
        'CostLekt
        '
        Me.CostLekt.BackColor = System.Drawing.SystemColors.Window
        Me.CostLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.CostLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CostLekt.Location = New System.Drawing.Point(220, 216)
        Me.CostLekt.Name = "CostLekt"
        Me.CostLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CostLekt.Size = New System.Drawing.Size(197, 18)
        Me.CostLekt.TabIndex = 41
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
        Me.Cepon1.TabIndex = 39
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
        Me.Cepon0.TabIndex = 38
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
        Me.Lbl2.TabIndex = 37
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
        Me.Lbl1.TabIndex = 36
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
        Me.Lbl0.TabIndex = 35
        Me.Lbl0.Text = "Από Εταιρεία:"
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
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 34
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 130)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 33
        Me.Lbl4.Text = "Είδος Αποδοχών:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 153)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(149, 18)
        Me.Lbl6.TabIndex = 32
        Me.Lbl6.Text = "Από Υποκατάστημα:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 174)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(149, 18)
        Me.Lbl8.TabIndex = 31
        Me.Lbl8.Text = "Έως Υποκατάστημα:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 195)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(149, 18)
        Me.Lbl9.TabIndex = 30
        Me.Lbl9.Text = "Μάσκα:"
        '
        'Yaddr0
        '
        Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
        Me.Yaddr0.Location = New System.Drawing.Point(218, 153)
        Me.Yaddr0.Name = "Yaddr0"
        Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr0.TabIndex = 29
        Me.Yaddr0.UseMnemonic = False
        '
        'Yaddr1
        '
        Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
        Me.Yaddr1.Location = New System.Drawing.Point(218, 174)
        Me.Yaddr1.Name = "Yaddr1"
        Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr1.TabIndex = 28
        Me.Yaddr1.UseMnemonic = False
        '
        'PerKin
        '
        Me.PerKin.BackColor = System.Drawing.SystemColors.Control
        Me.PerKin.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerKin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerKin.Location = New System.Drawing.Point(434, 195)
        Me.PerKin.Name = "PerKin"
        Me.PerKin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerKin.Size = New System.Drawing.Size(235, 18)
        Me.PerKin.TabIndex = 54
        Me.PerKin.Text = "Ανά είδος κίνησης"
        Me.PerKin.UseVisualStyleBackColor = False
        '
        'EidSkop
        '
        Me.EidSkop.BackColor = System.Drawing.SystemColors.Control
        Me.EidSkop.Cursor = System.Windows.Forms.Cursors.Default
        Me.EidSkop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EidSkop.Location = New System.Drawing.Point(279, 88)
        Me.EidSkop.Name = "EidSkop"
        Me.EidSkop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EidSkop.Size = New System.Drawing.Size(257, 18)
        Me.EidSkop.TabIndex = 3
        Me.EidSkop.Text = "Εκτύπωση ΔΠ Ειδ,.Σκοπού 2020"
        Me.EidSkop.UseVisualStyleBackColor = False
        '
        'PrtLogArth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 364)
        Me.Controls.Add(Me.EidSkop)
        Me.Controls.Add(Me.PerKin)
        Me.Controls.Add(Me.OnePage)
        Me.Controls.Add(Me.PrtRest2)
        Me.Controls.Add(Me.PrtCsv)
        Me.Controls.Add(Me.Find7)
        Me.Controls.Add(Me.Ekathg)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Find6)
        Me.Controls.Add(Me.Find5)
        Me.Controls.Add(Me.PrtRest1)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Synol)
        Me.Controls.Add(Me.CostCod)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.PrtRest0)
        Me.Controls.Add(Me.Oikodom)
        Me.Controls.Add(Me.PerYpo)
        Me.Controls.Add(Me.PerErg)
        Me.Controls.Add(Me.PerCost)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Ycode0)
        Me.Controls.Add(Me.Ycode1)
        Me.Controls.Add(Me.Ycode2)
        Me.Controls.Add(Me.Apod)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl19)
        Me.Controls.Add(Me.EkathgLekt)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.CostLekt)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Yaddr0)
        Me.Controls.Add(Me.Yaddr1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtLogArth"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Λογιστικό Άρθρο"
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrtRest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
