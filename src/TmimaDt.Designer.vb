<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class TmimaDt
	Inherits System.Windows.Forms.Form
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
	Public WithEvents TmEnerg As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom6 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom5 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom4 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom3 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom2 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom1 As System.Windows.Forms.CheckBox
	Public WithEvents TmdCom0 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg6 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg5 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg4 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg3 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg2 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg1 As System.Windows.Forms.CheckBox
	Public WithEvents TmdErg0 As System.Windows.Forms.CheckBox
	Public WithEvents TmEnhm As System.Windows.Forms.CheckBox
	Public WithEvents TmAuto As System.Windows.Forms.CheckBox
	Public WithEvents TmeOra4 As System.Windows.Forms.TextBox
	Public WithEvents TmaOra4 As System.Windows.Forms.TextBox
	Public WithEvents TmeOra3 As System.Windows.Forms.TextBox
	Public WithEvents TmaOra3 As System.Windows.Forms.TextBox
	Public WithEvents TmeOra2 As System.Windows.Forms.TextBox
	Public WithEvents TmaOra2 As System.Windows.Forms.TextBox
	Public WithEvents TmeOra1 As System.Windows.Forms.TextBox
	Public WithEvents TmaOra1 As System.Windows.Forms.TextBox
	Public WithEvents TmeOra0 As System.Windows.Forms.TextBox
	Public WithEvents TmaOra0 As System.Windows.Forms.TextBox
	Public WithEvents TmBard As System.Windows.Forms.TextBox
	Public WithEvents TmeDays As System.Windows.Forms.TextBox
	Public WithEvents TmcDays As System.Windows.Forms.TextBox
	Public WithEvents TmPer As System.Windows.Forms.TextBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Tmcod As System.Windows.Forms.TextBox
	Public WithEvents TmEpil As System.Windows.Forms.ComboBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents ErgBut As System.Windows.Forms.Button
	Public WithEvents Lbl22 As System.Windows.Forms.Label
	Public WithEvents Lbl21 As System.Windows.Forms.Label
	Public WithEvents Lbl20 As System.Windows.Forms.Label
	Public WithEvents Lbl19 As System.Windows.Forms.Label
	Public WithEvents Lbl18 As System.Windows.Forms.Label
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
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
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	Public WithEvents TmaOra As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents TmdCom As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents TmdErg As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents TmeOra As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TmimaDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.ErgBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.TmEnerg = New System.Windows.Forms.CheckBox
        Me.TmdCom6 = New System.Windows.Forms.CheckBox
        Me.TmdCom5 = New System.Windows.Forms.CheckBox
        Me.TmdCom4 = New System.Windows.Forms.CheckBox
        Me.TmdCom3 = New System.Windows.Forms.CheckBox
        Me.TmdCom2 = New System.Windows.Forms.CheckBox
        Me.TmdCom1 = New System.Windows.Forms.CheckBox
        Me.TmdCom0 = New System.Windows.Forms.CheckBox
        Me.TmdErg6 = New System.Windows.Forms.CheckBox
        Me.TmdErg5 = New System.Windows.Forms.CheckBox
        Me.TmdErg4 = New System.Windows.Forms.CheckBox
        Me.TmdErg3 = New System.Windows.Forms.CheckBox
        Me.TmdErg2 = New System.Windows.Forms.CheckBox
        Me.TmdErg1 = New System.Windows.Forms.CheckBox
        Me.TmdErg0 = New System.Windows.Forms.CheckBox
        Me.TmEnhm = New System.Windows.Forms.CheckBox
        Me.TmAuto = New System.Windows.Forms.CheckBox
        Me.TmeOra4 = New System.Windows.Forms.TextBox
        Me.TmaOra4 = New System.Windows.Forms.TextBox
        Me.TmeOra3 = New System.Windows.Forms.TextBox
        Me.TmaOra3 = New System.Windows.Forms.TextBox
        Me.TmeOra2 = New System.Windows.Forms.TextBox
        Me.TmaOra2 = New System.Windows.Forms.TextBox
        Me.TmeOra1 = New System.Windows.Forms.TextBox
        Me.TmaOra1 = New System.Windows.Forms.TextBox
        Me.TmeOra0 = New System.Windows.Forms.TextBox
        Me.TmaOra0 = New System.Windows.Forms.TextBox
        Me.TmBard = New System.Windows.Forms.TextBox
        Me.TmeDays = New System.Windows.Forms.TextBox
        Me.TmcDays = New System.Windows.Forms.TextBox
        Me.TmPer = New System.Windows.Forms.TextBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.Tmcod = New System.Windows.Forms.TextBox
        Me.TmEpil = New System.Windows.Forms.ComboBox
        Me.ExitBut = New System.Windows.Forms.Button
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
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.TmaOra = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TmdCom = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.TmdErg = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.TmeOra = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmaOra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmdCom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmdErg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmeOra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 274)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 34
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ταμείου) ή Μεταβολή (καταχώριση υπάρχοντος ταμείου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ErgBut
        '
        Me.ErgBut.BackColor = System.Drawing.SystemColors.Control
        Me.ErgBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ErgBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ErgBut.Location = New System.Drawing.Point(87, 274)
        Me.ErgBut.Name = "ErgBut"
        Me.ErgBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgBut.Size = New System.Drawing.Size(96, 22)
        Me.ErgBut.TabIndex = 35
        Me.ErgBut.Text = "Εργ/μενοι"
        Me.ToolTip1.SetToolTip(Me.ErgBut, "Διαχείρηση ιστορικών στοιχείων ταμείου")
        Me.ErgBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(564, 271)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 61
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'TmEnerg
        '
        Me.TmEnerg.BackColor = System.Drawing.SystemColors.Control
        Me.TmEnerg.Checked = True
        Me.TmEnerg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmEnerg.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmEnerg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmEnerg.Location = New System.Drawing.Point(333, 88)
        Me.TmEnerg.Name = "TmEnerg"
        Me.TmEnerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmEnerg.Size = New System.Drawing.Size(251, 18)
        Me.TmEnerg.TabIndex = 8
        Me.TmEnerg.Text = "Ενεργό Τμήμα"
        Me.TmEnerg.UseVisualStyleBackColor = False
        '
        'TmdCom6
        '
        Me.TmdCom6.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom6.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom6, CType(6, Short))
        Me.TmdCom6.Location = New System.Drawing.Point(541, 278)
        Me.TmdCom6.Name = "TmdCom6"
        Me.TmdCom6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom6.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom6.TabIndex = 33
        Me.TmdCom6.UseVisualStyleBackColor = False
        '
        'TmdCom5
        '
        Me.TmdCom5.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom5.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom5, CType(5, Short))
        Me.TmdCom5.Location = New System.Drawing.Point(541, 257)
        Me.TmdCom5.Name = "TmdCom5"
        Me.TmdCom5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom5.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom5.TabIndex = 32
        Me.TmdCom5.UseVisualStyleBackColor = False
        '
        'TmdCom4
        '
        Me.TmdCom4.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom4.Checked = True
        Me.TmdCom4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdCom4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom4, CType(4, Short))
        Me.TmdCom4.Location = New System.Drawing.Point(541, 236)
        Me.TmdCom4.Name = "TmdCom4"
        Me.TmdCom4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom4.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom4.TabIndex = 31
        Me.TmdCom4.UseVisualStyleBackColor = False
        '
        'TmdCom3
        '
        Me.TmdCom3.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom3.Checked = True
        Me.TmdCom3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdCom3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom3, CType(3, Short))
        Me.TmdCom3.Location = New System.Drawing.Point(541, 215)
        Me.TmdCom3.Name = "TmdCom3"
        Me.TmdCom3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom3.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom3.TabIndex = 30
        Me.TmdCom3.UseVisualStyleBackColor = False
        '
        'TmdCom2
        '
        Me.TmdCom2.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom2.Checked = True
        Me.TmdCom2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdCom2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom2, CType(2, Short))
        Me.TmdCom2.Location = New System.Drawing.Point(541, 194)
        Me.TmdCom2.Name = "TmdCom2"
        Me.TmdCom2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom2.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom2.TabIndex = 29
        Me.TmdCom2.UseVisualStyleBackColor = False
        '
        'TmdCom1
        '
        Me.TmdCom1.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom1.Checked = True
        Me.TmdCom1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdCom1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom1, CType(1, Short))
        Me.TmdCom1.Location = New System.Drawing.Point(541, 173)
        Me.TmdCom1.Name = "TmdCom1"
        Me.TmdCom1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom1.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom1.TabIndex = 28
        Me.TmdCom1.UseVisualStyleBackColor = False
        '
        'TmdCom0
        '
        Me.TmdCom0.BackColor = System.Drawing.SystemColors.Control
        Me.TmdCom0.Checked = True
        Me.TmdCom0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdCom0.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdCom0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdCom.SetIndex(Me.TmdCom0, CType(0, Short))
        Me.TmdCom0.Location = New System.Drawing.Point(541, 152)
        Me.TmdCom0.Name = "TmdCom0"
        Me.TmdCom0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdCom0.Size = New System.Drawing.Size(16, 18)
        Me.TmdCom0.TabIndex = 27
        Me.TmdCom0.UseVisualStyleBackColor = False
        '
        'TmdErg6
        '
        Me.TmdErg6.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg6.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg6, CType(6, Short))
        Me.TmdErg6.Location = New System.Drawing.Point(495, 278)
        Me.TmdErg6.Name = "TmdErg6"
        Me.TmdErg6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg6.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg6.TabIndex = 26
        Me.TmdErg6.UseVisualStyleBackColor = False
        '
        'TmdErg5
        '
        Me.TmdErg5.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg5.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg5, CType(5, Short))
        Me.TmdErg5.Location = New System.Drawing.Point(495, 257)
        Me.TmdErg5.Name = "TmdErg5"
        Me.TmdErg5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg5.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg5.TabIndex = 25
        Me.TmdErg5.UseVisualStyleBackColor = False
        '
        'TmdErg4
        '
        Me.TmdErg4.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg4.Checked = True
        Me.TmdErg4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdErg4.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg4, CType(4, Short))
        Me.TmdErg4.Location = New System.Drawing.Point(495, 236)
        Me.TmdErg4.Name = "TmdErg4"
        Me.TmdErg4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg4.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg4.TabIndex = 24
        Me.TmdErg4.UseVisualStyleBackColor = False
        '
        'TmdErg3
        '
        Me.TmdErg3.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg3.Checked = True
        Me.TmdErg3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdErg3.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg3, CType(3, Short))
        Me.TmdErg3.Location = New System.Drawing.Point(495, 215)
        Me.TmdErg3.Name = "TmdErg3"
        Me.TmdErg3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg3.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg3.TabIndex = 23
        Me.TmdErg3.UseVisualStyleBackColor = False
        '
        'TmdErg2
        '
        Me.TmdErg2.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg2.Checked = True
        Me.TmdErg2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdErg2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg2, CType(2, Short))
        Me.TmdErg2.Location = New System.Drawing.Point(495, 194)
        Me.TmdErg2.Name = "TmdErg2"
        Me.TmdErg2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg2.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg2.TabIndex = 22
        Me.TmdErg2.UseVisualStyleBackColor = False
        '
        'TmdErg1
        '
        Me.TmdErg1.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg1.Checked = True
        Me.TmdErg1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdErg1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg1, CType(1, Short))
        Me.TmdErg1.Location = New System.Drawing.Point(495, 173)
        Me.TmdErg1.Name = "TmdErg1"
        Me.TmdErg1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg1.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg1.TabIndex = 21
        Me.TmdErg1.UseVisualStyleBackColor = False
        '
        'TmdErg0
        '
        Me.TmdErg0.BackColor = System.Drawing.SystemColors.Control
        Me.TmdErg0.Checked = True
        Me.TmdErg0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TmdErg0.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmdErg0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmdErg.SetIndex(Me.TmdErg0, CType(0, Short))
        Me.TmdErg0.Location = New System.Drawing.Point(495, 152)
        Me.TmdErg0.Name = "TmdErg0"
        Me.TmdErg0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmdErg0.Size = New System.Drawing.Size(16, 18)
        Me.TmdErg0.TabIndex = 20
        Me.TmdErg0.UseVisualStyleBackColor = False
        '
        'TmEnhm
        '
        Me.TmEnhm.BackColor = System.Drawing.SystemColors.Control
        Me.TmEnhm.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmEnhm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmEnhm.Location = New System.Drawing.Point(333, 46)
        Me.TmEnhm.Name = "TmEnhm"
        Me.TmEnhm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmEnhm.Size = New System.Drawing.Size(251, 18)
        Me.TmEnhm.TabIndex = 6
        Me.TmEnhm.Text = "Δεν ενημερώνει μισθοδοσία"
        Me.TmEnhm.UseVisualStyleBackColor = False
        '
        'TmAuto
        '
        Me.TmAuto.BackColor = System.Drawing.SystemColors.Control
        Me.TmAuto.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmAuto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmAuto.Location = New System.Drawing.Point(333, 67)
        Me.TmAuto.Name = "TmAuto"
        Me.TmAuto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmAuto.Size = New System.Drawing.Size(251, 18)
        Me.TmAuto.TabIndex = 7
        Me.TmAuto.Text = "Ανάπτυξη από χρήστη"
        Me.TmAuto.UseVisualStyleBackColor = False
        '
        'TmeOra4
        '
        Me.TmeOra4.AcceptsReturn = True
        Me.TmeOra4.BackColor = System.Drawing.SystemColors.Window
        Me.TmeOra4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeOra4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeOra4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeOra.SetIndex(Me.TmeOra4, CType(4, Short))
        Me.TmeOra4.Location = New System.Drawing.Point(203, 235)
        Me.TmeOra4.MaxLength = 5
        Me.TmeOra4.Name = "TmeOra4"
        Me.TmeOra4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeOra4.Size = New System.Drawing.Size(50, 15)
        Me.TmeOra4.TabIndex = 19
        '
        'TmaOra4
        '
        Me.TmaOra4.AcceptsReturn = True
        Me.TmaOra4.BackColor = System.Drawing.SystemColors.Window
        Me.TmaOra4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmaOra4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmaOra4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmaOra.SetIndex(Me.TmaOra4, CType(4, Short))
        Me.TmaOra4.Location = New System.Drawing.Point(147, 235)
        Me.TmaOra4.MaxLength = 5
        Me.TmaOra4.Name = "TmaOra4"
        Me.TmaOra4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmaOra4.Size = New System.Drawing.Size(50, 15)
        Me.TmaOra4.TabIndex = 18
        '
        'TmeOra3
        '
        Me.TmeOra3.AcceptsReturn = True
        Me.TmeOra3.BackColor = System.Drawing.SystemColors.Window
        Me.TmeOra3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeOra3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeOra3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeOra.SetIndex(Me.TmeOra3, CType(3, Short))
        Me.TmeOra3.Location = New System.Drawing.Point(203, 214)
        Me.TmeOra3.MaxLength = 5
        Me.TmeOra3.Name = "TmeOra3"
        Me.TmeOra3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeOra3.Size = New System.Drawing.Size(50, 15)
        Me.TmeOra3.TabIndex = 17
        '
        'TmaOra3
        '
        Me.TmaOra3.AcceptsReturn = True
        Me.TmaOra3.BackColor = System.Drawing.SystemColors.Window
        Me.TmaOra3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmaOra3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmaOra3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmaOra.SetIndex(Me.TmaOra3, CType(3, Short))
        Me.TmaOra3.Location = New System.Drawing.Point(147, 214)
        Me.TmaOra3.MaxLength = 5
        Me.TmaOra3.Name = "TmaOra3"
        Me.TmaOra3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmaOra3.Size = New System.Drawing.Size(50, 15)
        Me.TmaOra3.TabIndex = 16
        '
        'TmeOra2
        '
        Me.TmeOra2.AcceptsReturn = True
        Me.TmeOra2.BackColor = System.Drawing.SystemColors.Window
        Me.TmeOra2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeOra2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeOra2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeOra.SetIndex(Me.TmeOra2, CType(2, Short))
        Me.TmeOra2.Location = New System.Drawing.Point(203, 193)
        Me.TmeOra2.MaxLength = 5
        Me.TmeOra2.Name = "TmeOra2"
        Me.TmeOra2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeOra2.Size = New System.Drawing.Size(50, 15)
        Me.TmeOra2.TabIndex = 15
        '
        'TmaOra2
        '
        Me.TmaOra2.AcceptsReturn = True
        Me.TmaOra2.BackColor = System.Drawing.SystemColors.Window
        Me.TmaOra2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmaOra2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmaOra2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmaOra.SetIndex(Me.TmaOra2, CType(2, Short))
        Me.TmaOra2.Location = New System.Drawing.Point(147, 193)
        Me.TmaOra2.MaxLength = 5
        Me.TmaOra2.Name = "TmaOra2"
        Me.TmaOra2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmaOra2.Size = New System.Drawing.Size(50, 15)
        Me.TmaOra2.TabIndex = 14
        '
        'TmeOra1
        '
        Me.TmeOra1.AcceptsReturn = True
        Me.TmeOra1.BackColor = System.Drawing.SystemColors.Window
        Me.TmeOra1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeOra1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeOra1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeOra.SetIndex(Me.TmeOra1, CType(1, Short))
        Me.TmeOra1.Location = New System.Drawing.Point(203, 172)
        Me.TmeOra1.MaxLength = 5
        Me.TmeOra1.Name = "TmeOra1"
        Me.TmeOra1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeOra1.Size = New System.Drawing.Size(50, 15)
        Me.TmeOra1.TabIndex = 13
        '
        'TmaOra1
        '
        Me.TmaOra1.AcceptsReturn = True
        Me.TmaOra1.BackColor = System.Drawing.SystemColors.Window
        Me.TmaOra1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmaOra1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmaOra1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmaOra.SetIndex(Me.TmaOra1, CType(1, Short))
        Me.TmaOra1.Location = New System.Drawing.Point(147, 172)
        Me.TmaOra1.MaxLength = 5
        Me.TmaOra1.Name = "TmaOra1"
        Me.TmaOra1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmaOra1.Size = New System.Drawing.Size(50, 15)
        Me.TmaOra1.TabIndex = 12
        '
        'TmeOra0
        '
        Me.TmeOra0.AcceptsReturn = True
        Me.TmeOra0.BackColor = System.Drawing.SystemColors.Window
        Me.TmeOra0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeOra0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeOra0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeOra.SetIndex(Me.TmeOra0, CType(0, Short))
        Me.TmeOra0.Location = New System.Drawing.Point(203, 151)
        Me.TmeOra0.MaxLength = 5
        Me.TmeOra0.Name = "TmeOra0"
        Me.TmeOra0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeOra0.Size = New System.Drawing.Size(50, 15)
        Me.TmeOra0.TabIndex = 11
        '
        'TmaOra0
        '
        Me.TmaOra0.AcceptsReturn = True
        Me.TmaOra0.BackColor = System.Drawing.SystemColors.Window
        Me.TmaOra0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmaOra0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmaOra0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmaOra.SetIndex(Me.TmaOra0, CType(0, Short))
        Me.TmaOra0.Location = New System.Drawing.Point(147, 151)
        Me.TmaOra0.MaxLength = 5
        Me.TmaOra0.Name = "TmaOra0"
        Me.TmaOra0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmaOra0.Size = New System.Drawing.Size(50, 15)
        Me.TmaOra0.TabIndex = 10
        '
        'TmBard
        '
        Me.TmBard.AcceptsReturn = True
        Me.TmBard.BackColor = System.Drawing.SystemColors.Window
        Me.TmBard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmBard.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmBard.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmBard.Location = New System.Drawing.Point(311, 88)
        Me.TmBard.MaxLength = 1
        Me.TmBard.Name = "TmBard"
        Me.TmBard.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmBard.Size = New System.Drawing.Size(12, 15)
        Me.TmBard.TabIndex = 5
        '
        'TmeDays
        '
        Me.TmeDays.AcceptsReturn = True
        Me.TmeDays.BackColor = System.Drawing.SystemColors.Window
        Me.TmeDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmeDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmeDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmeDays.Location = New System.Drawing.Point(311, 67)
        Me.TmeDays.MaxLength = 1
        Me.TmeDays.Name = "TmeDays"
        Me.TmeDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmeDays.Size = New System.Drawing.Size(12, 15)
        Me.TmeDays.TabIndex = 4
        '
        'TmcDays
        '
        Me.TmcDays.AcceptsReturn = True
        Me.TmcDays.BackColor = System.Drawing.SystemColors.Window
        Me.TmcDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmcDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmcDays.Enabled = False
        Me.TmcDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmcDays.Location = New System.Drawing.Point(311, 46)
        Me.TmcDays.MaxLength = 1
        Me.TmcDays.Name = "TmcDays"
        Me.TmcDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmcDays.Size = New System.Drawing.Size(12, 15)
        Me.TmcDays.TabIndex = 3
        '
        'TmPer
        '
        Me.TmPer.AcceptsReturn = True
        Me.TmPer.BackColor = System.Drawing.SystemColors.Window
        Me.TmPer.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmPer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmPer.Location = New System.Drawing.Point(290, 25)
        Me.TmPer.MaxLength = 20
        Me.TmPer.Name = "TmPer"
        Me.TmPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmPer.Size = New System.Drawing.Size(198, 15)
        Me.TmPer.TabIndex = 2
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(89, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(94, 15)
        Me.Ccode.TabIndex = 0
        '
        'Tmcod
        '
        Me.Tmcod.AcceptsReturn = True
        Me.Tmcod.BackColor = System.Drawing.SystemColors.Window
        Me.Tmcod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tmcod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tmcod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tmcod.Location = New System.Drawing.Point(89, 25)
        Me.Tmcod.MaxLength = 4
        Me.Tmcod.Name = "Tmcod"
        Me.Tmcod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tmcod.Size = New System.Drawing.Size(40, 15)
        Me.Tmcod.TabIndex = 1
        '
        'TmEpil
        '
        Me.TmEpil.BackColor = System.Drawing.SystemColors.Window
        Me.TmEpil.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmEpil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TmEpil.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmEpil.Items.AddRange(New Object() {"", "Υπερωρία", "Ρεπατζης", "4η Βαρδια"})
        Me.TmEpil.Location = New System.Drawing.Point(311, 106)
        Me.TmEpil.Name = "TmEpil"
        Me.TmEpil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmEpil.Size = New System.Drawing.Size(102, 24)
        Me.TmEpil.TabIndex = 9
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(185, 274)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 36
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(262, 235)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(13, 18)
        Me.Lbl22.TabIndex = 60
        Me.Lbl22.Text = "Ε"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(262, 214)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(13, 18)
        Me.Lbl21.TabIndex = 59
        Me.Lbl21.Text = "Δ"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(262, 193)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(13, 18)
        Me.Lbl20.TabIndex = 58
        Me.Lbl20.Text = "Γ"
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(262, 172)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(13, 18)
        Me.Lbl19.TabIndex = 57
        Me.Lbl19.Text = "B"
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(262, 151)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(13, 18)
        Me.Lbl18.TabIndex = 56
        Me.Lbl18.Text = "A"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(395, 278)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(82, 18)
        Me.Lbl17.TabIndex = 55
        Me.Lbl17.Text = "Κυριακή"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(395, 257)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(82, 18)
        Me.Lbl16.TabIndex = 54
        Me.Lbl16.Text = "Σαββάτο"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(395, 236)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(82, 18)
        Me.Lbl15.TabIndex = 53
        Me.Lbl15.Text = "Παρασκευή"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(395, 215)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(82, 18)
        Me.Lbl14.TabIndex = 52
        Me.Lbl14.Text = "Πέμπτη"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(395, 194)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(82, 18)
        Me.Lbl13.TabIndex = 51
        Me.Lbl13.Text = "Τετάρτη"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(395, 173)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(82, 18)
        Me.Lbl12.TabIndex = 50
        Me.Lbl12.Text = "Τρίτη"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(395, 152)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(82, 18)
        Me.Lbl11.TabIndex = 49
        Me.Lbl11.Text = "Δευτέρα"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(395, 131)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(195, 18)
        Me.Lbl10.TabIndex = 48
        Me.Lbl10.Text = "Εργαζόμενων Εταιρείας"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(417, 110)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(173, 18)
        Me.Lbl9.TabIndex = 47
        Me.Lbl9.Text = "  Εργάσιμες  Ημέρες  "
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(147, 130)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(106, 18)
        Me.Lbl8.TabIndex = 46
        Me.Lbl8.Text = "Από   Έως"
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
        Me.Lbl7.Size = New System.Drawing.Size(138, 18)
        Me.Lbl7.TabIndex = 45
        Me.Lbl7.Text = "Ωράρια Βαρδιών:*"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(0, 88)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(305, 18)
        Me.Lbl6.TabIndex = 44
        Me.Lbl6.Text = "Αριθμός βαρδιών/ημέρα:              *"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(0, 67)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(305, 18)
        Me.Lbl5.TabIndex = 43
        Me.Lbl5.Text = "Εργάσιμες ημέρες εργ/νων/Εβδομάδα:  *"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(0, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(305, 18)
        Me.Lbl4.TabIndex = 42
        Me.Lbl4.Text = "Εργάσιμες ημέρες εταιρείας/Εβδομάδα:*"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(189, 25)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(95, 18)
        Me.Lbl3.TabIndex = 41
        Me.Lbl3.Text = "Περιγραφή:*"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(186, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(404, 18)
        Me.Cepon.TabIndex = 40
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
        Me.Lbl1.Size = New System.Drawing.Size(82, 18)
        Me.Lbl1.TabIndex = 39
        Me.Lbl1.Text = "Εταιρεία:  "
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 25)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(82, 18)
        Me.Lbl0.TabIndex = 38
        Me.Lbl0.Text = "Κωδικός:*"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(0, 109)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(305, 18)
        Me.Lbl2.TabIndex = 37
        Me.Lbl2.Text = "Κάλυψη ημερών εργαζομένων (7/5):"
        '
        'TmaOra
        '
        '
        'TmdCom
        '
        '
        'TmdErg
        '
        '
        'TmeOra
        '
        '
        'TmimaDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(592, 297)
        Me.Controls.Add(Me.TmEnerg)
        Me.Controls.Add(Me.TmdCom6)
        Me.Controls.Add(Me.TmdCom5)
        Me.Controls.Add(Me.TmdCom4)
        Me.Controls.Add(Me.TmdCom3)
        Me.Controls.Add(Me.TmdCom2)
        Me.Controls.Add(Me.TmdCom1)
        Me.Controls.Add(Me.TmdCom0)
        Me.Controls.Add(Me.TmdErg6)
        Me.Controls.Add(Me.TmdErg5)
        Me.Controls.Add(Me.TmdErg4)
        Me.Controls.Add(Me.TmdErg3)
        Me.Controls.Add(Me.TmdErg2)
        Me.Controls.Add(Me.TmdErg1)
        Me.Controls.Add(Me.TmdErg0)
        Me.Controls.Add(Me.TmEnhm)
        Me.Controls.Add(Me.TmAuto)
        Me.Controls.Add(Me.TmeOra4)
        Me.Controls.Add(Me.TmaOra4)
        Me.Controls.Add(Me.TmeOra3)
        Me.Controls.Add(Me.TmaOra3)
        Me.Controls.Add(Me.TmeOra2)
        Me.Controls.Add(Me.TmaOra2)
        Me.Controls.Add(Me.TmeOra1)
        Me.Controls.Add(Me.TmaOra1)
        Me.Controls.Add(Me.TmeOra0)
        Me.Controls.Add(Me.TmaOra0)
        Me.Controls.Add(Me.TmBard)
        Me.Controls.Add(Me.TmeDays)
        Me.Controls.Add(Me.TmcDays)
        Me.Controls.Add(Me.TmPer)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Tmcod)
        Me.Controls.Add(Me.TmEpil)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.ErgBut)
        Me.Controls.Add(Me.Lbl22)
        Me.Controls.Add(Me.Lbl21)
        Me.Controls.Add(Me.Lbl20)
        Me.Controls.Add(Me.Lbl19)
        Me.Controls.Add(Me.Lbl18)
        Me.Controls.Add(Me.HlpImg)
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
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "TmimaDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Τμήμα Κυλιομένων Ωραρίων"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmaOra, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmdCom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmdErg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmeOra, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
