<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtApodixi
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
	Public WithEvents PrtJpg As System.Windows.Forms.CheckBox
	Public WithEvents PageNo As System.Windows.Forms.TextBox
    Public WithEvents PrtRest0 As System.Windows.Forms.CheckBox
    Public WithEvents PrtRest1 As System.Windows.Forms.CheckBox
    Public WithEvents PrtDat As System.Windows.Forms.CheckBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents EcostCod As System.Windows.Forms.TextBox
    Public WithEvents Pperiod8 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod7 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod6 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod5 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod4 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod3 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod2 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod1 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod0 As System.Windows.Forms.CheckBox
    Public WithEvents ApodFrm As System.Windows.Forms.GroupBox
    Public WithEvents RedSymb As System.Windows.Forms.CheckBox
    Public WithEvents Taxin As System.Windows.Forms.ComboBox
    Public WithEvents Mon1 As System.Windows.Forms.TextBox
    Public WithEvents Epilbut As System.Windows.Forms.Button
    Public WithEvents Parat As System.Windows.Forms.CheckBox
    Public WithEvents Oikodom As System.Windows.Forms.CheckBox
    Public WithEvents PgChg As System.Windows.Forms.CheckBox
    Public WithEvents Anal As System.Windows.Forms.CheckBox
    Public WithEvents Antigrafa As System.Windows.Forms.TextBox
    Public WithEvents Ycode2 As System.Windows.Forms.TextBox
    Public WithEvents Ycode1 As System.Windows.Forms.TextBox
    Public WithEvents Ycode0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Mon0 As System.Windows.Forms.TextBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Public WithEvents ProgBar As System.Windows.Forms.ProgressBar
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents EcostLekt As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Yaddr1 As System.Windows.Forms.Label
	Public WithEvents Yaddr0 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents PrtRest As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents SygPrt As System.Windows.Forms.CheckBox
    Public WithEvents PrtAsfal As System.Windows.Forms.CheckBox
    '
    'UWARNING: Required for Windows Form Designer It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtApodixi))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button
        Me.PrtJpg = New System.Windows.Forms.CheckBox
        Me.PageNo = New System.Windows.Forms.TextBox
        Me.PrtRest0 = New System.Windows.Forms.CheckBox
        Me.PrtRest1 = New System.Windows.Forms.CheckBox
        Me.PrtDat = New System.Windows.Forms.CheckBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.EcostCod = New System.Windows.Forms.TextBox
        Me.ApodFrm = New System.Windows.Forms.GroupBox
        Me.Pperiod8 = New System.Windows.Forms.CheckBox
        Me.Pperiod7 = New System.Windows.Forms.CheckBox
        Me.Pperiod6 = New System.Windows.Forms.CheckBox
        Me.Pperiod5 = New System.Windows.Forms.CheckBox
        Me.Pperiod4 = New System.Windows.Forms.CheckBox
        Me.Pperiod3 = New System.Windows.Forms.CheckBox
        Me.Pperiod2 = New System.Windows.Forms.CheckBox
        Me.Pperiod1 = New System.Windows.Forms.CheckBox
        Me.Pperiod0 = New System.Windows.Forms.CheckBox
        Me.RedSymb = New System.Windows.Forms.CheckBox
        Me.Taxin = New System.Windows.Forms.ComboBox
        Me.Mon1 = New System.Windows.Forms.TextBox
        Me.Parat = New System.Windows.Forms.CheckBox
        Me.Oikodom = New System.Windows.Forms.CheckBox
        Me.PgChg = New System.Windows.Forms.CheckBox
        Me.Anal = New System.Windows.Forms.CheckBox
        Me.Antigrafa = New System.Windows.Forms.TextBox
        Me.Ycode2 = New System.Windows.Forms.TextBox
        Me.Ycode1 = New System.Windows.Forms.TextBox
        Me.Ycode0 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Mon0 = New System.Windows.Forms.TextBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.Ecode0 = New System.Windows.Forms.TextBox
        Me.Ecode1 = New System.Windows.Forms.TextBox
        Me.Ecode2 = New System.Windows.Forms.TextBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.ProgBar = New System.Windows.Forms.ProgressBar
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.EcostLekt = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Yaddr1 = New System.Windows.Forms.Label
        Me.Yaddr0 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Eepon0 = New System.Windows.Forms.Label
        Me.Eepon1 = New System.Windows.Forms.Label
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.PrtRest = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.SygPrt = New System.Windows.Forms.CheckBox
        Me.PrtAsfal = New System.Windows.Forms.CheckBox
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApodFrm.SuspendLayout()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Epilbut.TabIndex = 34
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'PrtJpg
        '
        Me.PrtJpg.BackColor = System.Drawing.SystemColors.Control
        Me.PrtJpg.Checked = True
        Me.PrtJpg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrtJpg.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtJpg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtJpg.Location = New System.Drawing.Point(457, 411)
        Me.PrtJpg.Name = "PrtJpg"
        Me.PrtJpg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtJpg.Size = New System.Drawing.Size(210, 18)
        Me.PrtJpg.TabIndex = 33
        Me.PrtJpg.Text = "Εκτύπωση Εικόνας"
        Me.PrtJpg.UseVisualStyleBackColor = False
        '
        'PageNo
        '
        Me.PageNo.AcceptsReturn = True
        Me.PageNo.BackColor = System.Drawing.SystemColors.Window
        Me.PageNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PageNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PageNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PageNo.Location = New System.Drawing.Point(172, 406)
        Me.PageNo.MaxLength = 3
        Me.PageNo.Name = "PageNo"
        Me.PageNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PageNo.Size = New System.Drawing.Size(30, 15)
        Me.PageNo.TabIndex = 31
        Me.PageNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrtRest0
        '
        Me.PrtRest0.BackColor = System.Drawing.SystemColors.Control
        Me.PrtRest0.Checked = True
        Me.PrtRest0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.PrtRest0.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtRest0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtRest.SetIndex(Me.PrtRest0, CType(0, Short))
        Me.PrtRest0.Location = New System.Drawing.Point(276, 87)
        Me.PrtRest0.Name = "PrtRest0"
        Me.PrtRest0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtRest0.Size = New System.Drawing.Size(234, 18)
        Me.PrtRest0.TabIndex = 3
        Me.PrtRest0.Text = "Εκτύπωση Εμπ.Επιχ.-Τρίτων"
        Me.PrtRest0.UseVisualStyleBackColor = False
        '
        'PrtRest1
        '
        Me.PrtRest1.BackColor = System.Drawing.SystemColors.Control
        Me.PrtRest1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtRest1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtRest.SetIndex(Me.PrtRest1, CType(1, Short))
        Me.PrtRest1.Location = New System.Drawing.Point(276, 108)
        Me.PrtRest1.Name = "PrtRest1"
        Me.PrtRest1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtRest1.Size = New System.Drawing.Size(234, 18)
        Me.PrtRest1.TabIndex = 7
        Me.PrtRest1.Text = "Εκτύπωση Ελευθ.Επαγγ/τιών"
        Me.PrtRest1.UseVisualStyleBackColor = False
        '
        'PrtDat
        '
        Me.PrtDat.BackColor = System.Drawing.SystemColors.Control
        Me.PrtDat.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtDat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtDat.Location = New System.Drawing.Point(457, 390)
        Me.PrtDat.Name = "PrtDat"
        Me.PrtDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtDat.Size = New System.Drawing.Size(210, 18)
        Me.PrtDat.TabIndex = 32
        Me.PrtDat.Text = "Εκτύπωση Ημερομηνίας"
        Me.PrtDat.UseVisualStyleBackColor = False
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(155, 385)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 61
        Me.Find6.TabStop = False
        '
        'EcostCod
        '
        Me.EcostCod.AcceptsReturn = True
        Me.EcostCod.BackColor = System.Drawing.SystemColors.Window
        Me.EcostCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EcostCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EcostCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EcostCod.Location = New System.Drawing.Point(172, 385)
        Me.EcostCod.MaxLength = 4
        Me.EcostCod.Name = "EcostCod"
        Me.EcostCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostCod.Size = New System.Drawing.Size(40, 15)
        Me.EcostCod.TabIndex = 30
        '
        'ApodFrm
        '
        Me.ApodFrm.BackColor = System.Drawing.SystemColors.Control
        Me.ApodFrm.Controls.Add(Me.Pperiod8)
        Me.ApodFrm.Controls.Add(Me.Pperiod7)
        Me.ApodFrm.Controls.Add(Me.Pperiod6)
        Me.ApodFrm.Controls.Add(Me.Pperiod5)
        Me.ApodFrm.Controls.Add(Me.Pperiod4)
        Me.ApodFrm.Controls.Add(Me.Pperiod3)
        Me.ApodFrm.Controls.Add(Me.Pperiod2)
        Me.ApodFrm.Controls.Add(Me.Pperiod1)
        Me.ApodFrm.Controls.Add(Me.Pperiod0)
        Me.ApodFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApodFrm.Location = New System.Drawing.Point(0, 298)
        Me.ApodFrm.Name = "ApodFrm"
        Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApodFrm.Size = New System.Drawing.Size(560, 85)
        Me.ApodFrm.TabIndex = 60
        Me.ApodFrm.TabStop = False
        Me.ApodFrm.Text = "Είδος Αποδοχών"
        '
        'Pperiod8
        '
        Me.Pperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod8.Checked = True
        Me.Pperiod8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod8, CType(8, Short))
        Me.Pperiod8.Location = New System.Drawing.Point(369, 57)
        Me.Pperiod8.Name = "Pperiod8"
        Me.Pperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod8.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod8.TabIndex = 29
        Me.Pperiod8.Text = "Αναδρομικά"
        Me.Pperiod8.UseVisualStyleBackColor = False
        '
        'Pperiod7
        '
        Me.Pperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod7.Checked = True
        Me.Pperiod7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod7, CType(7, Short))
        Me.Pperiod7.Location = New System.Drawing.Point(186, 57)
        Me.Pperiod7.Name = "Pperiod7"
        Me.Pperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod7.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod7.TabIndex = 28
        Me.Pperiod7.Text = "Μη Ληφθείσα Άδεια"
        Me.Pperiod7.UseVisualStyleBackColor = False
        '
        'Pperiod6
        '
        Me.Pperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod6.Checked = True
        Me.Pperiod6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod6, CType(6, Short))
        Me.Pperiod6.Location = New System.Drawing.Point(3, 57)
        Me.Pperiod6.Name = "Pperiod6"
        Me.Pperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod6.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod6.TabIndex = 27
        Me.Pperiod6.Text = "Άδεια Ληφθείσα"
        Me.Pperiod6.UseVisualStyleBackColor = False
        '
        'Pperiod5
        '
        Me.Pperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod5.Checked = True
        Me.Pperiod5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod5, CType(5, Short))
        Me.Pperiod5.Location = New System.Drawing.Point(369, 36)
        Me.Pperiod5.Name = "Pperiod5"
        Me.Pperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod5.Size = New System.Drawing.Size(184, 18)
        Me.Pperiod5.TabIndex = 26
        Me.Pperiod5.Text = "Αποζημίωση Απόλυσης"
        Me.Pperiod5.UseVisualStyleBackColor = False
        '
        'Pperiod4
        '
        Me.Pperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod4.Checked = True
        Me.Pperiod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod4, CType(4, Short))
        Me.Pperiod4.Location = New System.Drawing.Point(186, 36)
        Me.Pperiod4.Name = "Pperiod4"
        Me.Pperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod4.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod4.TabIndex = 25
        Me.Pperiod4.Text = "Αποζημίωση Αδείας"
        Me.Pperiod4.UseVisualStyleBackColor = False
        '
        'Pperiod3
        '
        Me.Pperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod3.Checked = True
        Me.Pperiod3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod3, CType(3, Short))
        Me.Pperiod3.Location = New System.Drawing.Point(3, 36)
        Me.Pperiod3.Name = "Pperiod3"
        Me.Pperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod3.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod3.TabIndex = 24
        Me.Pperiod3.Text = "Επίδομα Αδείας"
        Me.Pperiod3.UseVisualStyleBackColor = False
        '
        'Pperiod2
        '
        Me.Pperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod2.Checked = True
        Me.Pperiod2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod2, CType(2, Short))
        Me.Pperiod2.Location = New System.Drawing.Point(369, 15)
        Me.Pperiod2.Name = "Pperiod2"
        Me.Pperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod2.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod2.TabIndex = 23
        Me.Pperiod2.Text = "Δώρο Χριστουγέννων"
        Me.Pperiod2.UseVisualStyleBackColor = False
        '
        'Pperiod1
        '
        Me.Pperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod1.Checked = True
        Me.Pperiod1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod1, CType(1, Short))
        Me.Pperiod1.Location = New System.Drawing.Point(186, 15)
        Me.Pperiod1.Name = "Pperiod1"
        Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod1.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod1.TabIndex = 22
        Me.Pperiod1.Text = "Δώρο Πάσχα"
        Me.Pperiod1.UseVisualStyleBackColor = False
        '
        'Pperiod0
        '
        Me.Pperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod0.Checked = True
        Me.Pperiod0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod0, CType(0, Short))
        Me.Pperiod0.Location = New System.Drawing.Point(3, 15)
        Me.Pperiod0.Name = "Pperiod0"
        Me.Pperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod0.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod0.TabIndex = 21
        Me.Pperiod0.Text = "Τακτικές"
        Me.Pperiod0.UseVisualStyleBackColor = False
        '
        'RedSymb
        '
        Me.RedSymb.BackColor = System.Drawing.SystemColors.Control
        Me.RedSymb.Cursor = System.Windows.Forms.Cursors.Default
        Me.RedSymb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RedSymb.Location = New System.Drawing.Point(276, 171)
        Me.RedSymb.Name = "RedSymb"
        Me.RedSymb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RedSymb.Size = New System.Drawing.Size(320, 18)
        Me.RedSymb.TabIndex = 11
        Me.RedSymb.Text = "Αναγωγή αποδοχών μερικής αποσχόλησης"
        Me.RedSymb.UseVisualStyleBackColor = False
        '
        'Taxin
        '
        Me.Taxin.BackColor = System.Drawing.SystemColors.Window
        Me.Taxin.Cursor = System.Windows.Forms.Cursors.Default
        Me.Taxin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Taxin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Taxin.Items.AddRange(New Object() {"Επωνυμία/Ετος/Μηνα/Αποδοχή", "Ετος/Μήνα/Επωνυμία/Αποδοχή", "Υποκατάστημα/Επωνυμία/Ετος/Μηνα/Αποδοχή", "Υποκατάστημα/Ετος/Μήνα/Επωνυμία/Αποδοχή", "Κέντρο Κόστους/Επωνυμία/Ετος/Μηνα/Αποδοχή", "Κέντρο Κόστους/Ετος/Μήνα/Επωνυμία/Αποδοχή"})
        Me.Taxin.Location = New System.Drawing.Point(174, 275)
        Me.Taxin.Name = "Taxin"
        Me.Taxin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Taxin.Size = New System.Drawing.Size(363, 24)
        Me.Taxin.TabIndex = 20
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(240, 108)
        Me.Mon1.MaxLength = 2
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 6
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Parat
        '
        Me.Parat.BackColor = System.Drawing.SystemColors.Control
        Me.Parat.Cursor = System.Windows.Forms.Cursors.Default
        Me.Parat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Parat.Location = New System.Drawing.Point(459, 234)
        Me.Parat.Name = "Parat"
        Me.Parat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat.Size = New System.Drawing.Size(200, 18)
        Me.Parat.TabIndex = 16
        Me.Parat.Text = "Εκτύπωση παρατηρήσεων"
        Me.Parat.UseVisualStyleBackColor = False
        '
        'Oikodom
        '
        Me.Oikodom.BackColor = System.Drawing.SystemColors.Control
        Me.Oikodom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oikodom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oikodom.Location = New System.Drawing.Point(276, 234)
        Me.Oikodom.Name = "Oikodom"
        Me.Oikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oikodom.Size = New System.Drawing.Size(177, 18)
        Me.Oikodom.TabIndex = 15
        Me.Oikodom.Text = "Εκτύπωση Οικοδόμων"
        Me.Oikodom.UseVisualStyleBackColor = False
        '
        'PgChg
        '
        Me.PgChg.BackColor = System.Drawing.SystemColors.Control
        Me.PgChg.Cursor = System.Windows.Forms.Cursors.Default
        Me.PgChg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PgChg.Location = New System.Drawing.Point(459, 255)
        Me.PgChg.Name = "PgChg"
        Me.PgChg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PgChg.Size = New System.Drawing.Size(200, 18)
        Me.PgChg.TabIndex = 19
        Me.PgChg.Text = "Απόδειξη/Σελίδα"
        Me.PgChg.UseVisualStyleBackColor = False
        '
        'Anal
        '
        Me.Anal.BackColor = System.Drawing.SystemColors.Control
        Me.Anal.Cursor = System.Windows.Forms.Cursors.Default
        Me.Anal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Anal.Location = New System.Drawing.Point(276, 255)
        Me.Anal.Name = "Anal"
        Me.Anal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Anal.Size = New System.Drawing.Size(177, 18)
        Me.Anal.TabIndex = 18
        Me.Anal.Text = "Αναλυτική Εκτύπωση"
        Me.Anal.UseVisualStyleBackColor = False
        '
        'Antigrafa
        '
        Me.Antigrafa.AcceptsReturn = True
        Me.Antigrafa.BackColor = System.Drawing.SystemColors.Window
        Me.Antigrafa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Antigrafa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Antigrafa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Antigrafa.Location = New System.Drawing.Point(174, 255)
        Me.Antigrafa.MaxLength = 1
        Me.Antigrafa.Name = "Antigrafa"
        Me.Antigrafa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Antigrafa.Size = New System.Drawing.Size(10, 15)
        Me.Antigrafa.TabIndex = 17
        Me.Antigrafa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ycode2
        '
        Me.Ycode2.AcceptsReturn = True
        Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
        Me.Ycode2.Location = New System.Drawing.Point(174, 171)
        Me.Ycode2.MaxLength = 4
        Me.Ycode2.Name = "Ycode2"
        Me.Ycode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode2.Size = New System.Drawing.Size(40, 15)
        Me.Ycode2.TabIndex = 10
        '
        'Ycode1
        '
        Me.Ycode1.AcceptsReturn = True
        Me.Ycode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode1, CType(1, Short))
        Me.Ycode1.Location = New System.Drawing.Point(174, 150)
        Me.Ycode1.MaxLength = 4
        Me.Ycode1.Name = "Ycode1"
        Me.Ycode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode1.Size = New System.Drawing.Size(40, 15)
        Me.Ycode1.TabIndex = 9
        '
        'Ycode0
        '
        Me.Ycode0.AcceptsReturn = True
        Me.Ycode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.SetIndex(Me.Ycode0, CType(0, Short))
        Me.Ycode0.Location = New System.Drawing.Point(174, 129)
        Me.Ycode0.MaxLength = 4
        Me.Ycode0.Name = "Ycode0"
        Me.Ycode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode0.Size = New System.Drawing.Size(40, 15)
        Me.Ycode0.TabIndex = 8
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(155, 150)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 39
        Me.Find3.TabStop = False
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 129)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 38
        Me.Find2.TabStop = False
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
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(216, 108)
        Me.Mon0.MaxLength = 2
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 5
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Find0.TabIndex = 37
        Me.Find0.TabStop = False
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
        Me.Find1.TabIndex = 36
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
        Me.Ccode2.Location = New System.Drawing.Point(174, 87)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(155, 192)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 35
        Me.Find4.TabStop = False
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(155, 213)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 34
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
        Me.Ecode0.Location = New System.Drawing.Point(174, 192)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 12
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(174, 213)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 13
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(174, 234)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 14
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
        Me.Tools.Size = New System.Drawing.Size(672, 43)
        Me.Tools.TabIndex = 40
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
        Me.Button1.ToolTipText = "Οθόνη "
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
        Me.Button2.ToolTipText = "Εκτυπωτής"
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
        Me.Button3.ToolTipText = "Αρχείο PDF"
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
        'ProgBar
        '
        Me.ProgBar.Location = New System.Drawing.Point(216, 406)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(196, 20)
        Me.ProgBar.TabIndex = 65
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 406)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(149, 18)
        Me.Lbl13.TabIndex = 64
        Me.Lbl13.Text = "Από Σελίδα:"
        '
        'EcostLekt
        '
        Me.EcostLekt.BackColor = System.Drawing.SystemColors.Window
        Me.EcostLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EcostLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EcostLekt.Location = New System.Drawing.Point(215, 385)
        Me.EcostLekt.Name = "EcostLekt"
        Me.EcostLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EcostLekt.Size = New System.Drawing.Size(195, 18)
        Me.EcostLekt.TabIndex = 63
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 385)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 62
        Me.Lbl4.Text = "Κέντρο Κόστους:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 278)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(149, 18)
        Me.Lbl12.TabIndex = 59
        Me.Lbl12.Text = "Ταξινόμηση :"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 255)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(149, 18)
        Me.Lbl11.TabIndex = 57
        Me.Lbl11.Text = "Αντίγραφα:"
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
        Me.Lbl3.TabIndex = 56
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Yaddr1
        '
        Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
        Me.Yaddr1.Location = New System.Drawing.Point(216, 150)
        Me.Yaddr1.Name = "Yaddr1"
        Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr1.TabIndex = 55
        Me.Yaddr1.UseMnemonic = False
        '
        'Yaddr0
        '
        Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
        Me.Yaddr0.Location = New System.Drawing.Point(216, 129)
        Me.Yaddr0.Name = "Yaddr0"
        Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
        Me.Yaddr0.TabIndex = 54
        Me.Yaddr0.UseMnemonic = False
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 171)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(149, 18)
        Me.Lbl9.TabIndex = 53
        Me.Lbl9.Text = "Μάσκα:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 150)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(149, 18)
        Me.Lbl8.TabIndex = 52
        Me.Lbl8.Text = "Έως Υποκατάστημα:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 129)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(149, 18)
        Me.Lbl6.TabIndex = 51
        Me.Lbl6.Text = "Από Υποκατάστημα:"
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
        Me.Lbl0.TabIndex = 50
        Me.Lbl0.Text = "Από Εταιρεία:"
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
        Me.Lbl1.TabIndex = 49
        Me.Lbl1.Text = "Έως Εταιρεία:"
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
        Me.Lbl2.TabIndex = 48
        Me.Lbl2.Text = "Μάσκα:"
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
        Me.Cepon0.TabIndex = 47
        Me.Cepon0.UseMnemonic = False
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
        Me.Cepon1.TabIndex = 46
        Me.Cepon1.UseMnemonic = False
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 192)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(149, 18)
        Me.Lbl5.TabIndex = 45
        Me.Lbl5.Text = "Από Εργαζόμενο:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 213)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(149, 18)
        Me.Lbl7.TabIndex = 44
        Me.Lbl7.Text = "Έως Εργαζόμενο:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 234)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(149, 18)
        Me.Lbl10.TabIndex = 43
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(276, 192)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 42
        Me.Eepon0.UseMnemonic = False
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(276, 213)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 41
        Me.Eepon1.UseMnemonic = False
        '
        'SygPrt
        '
        Me.SygPrt.BackColor = System.Drawing.SystemColors.Control
        Me.SygPrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.SygPrt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SygPrt.Location = New System.Drawing.Point(457, 430)
        Me.SygPrt.Name = "SygPrt"
        Me.SygPrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SygPrt.Size = New System.Drawing.Size(210, 18)
        Me.SygPrt.TabIndex = 34
        Me.SygPrt.Text = "Συγκεντρωτική"
        Me.SygPrt.UseVisualStyleBackColor = False
        '
        'PrtAsfal
        '
        Me.PrtAsfal.BackColor = System.Drawing.SystemColors.Control
        Me.PrtAsfal.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtAsfal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtAsfal.Location = New System.Drawing.Point(3, 430)
        Me.PrtAsfal.Name = "PrtAsfal"
        Me.PrtAsfal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtAsfal.Size = New System.Drawing.Size(210, 18)
        Me.PrtAsfal.TabIndex = 66
        Me.PrtAsfal.Text = "Εκτυπ.Ασφαλ.Ημερών"
        Me.PrtAsfal.UseVisualStyleBackColor = False
        '
        'PrtApodixi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 452)
        Me.Controls.Add(Me.PrtAsfal)
        Me.Controls.Add(Me.SygPrt)
        Me.Controls.Add(Me.Taxin)
        Me.Controls.Add(Me.PrtJpg)
        Me.Controls.Add(Me.PageNo)
        Me.Controls.Add(Me.PrtRest0)
        Me.Controls.Add(Me.PrtRest1)
        Me.Controls.Add(Me.PrtDat)
        Me.Controls.Add(Me.Find6)
        Me.Controls.Add(Me.EcostCod)
        Me.Controls.Add(Me.ApodFrm)
        Me.Controls.Add(Me.RedSymb)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Parat)
        Me.Controls.Add(Me.Oikodom)
        Me.Controls.Add(Me.PgChg)
        Me.Controls.Add(Me.Anal)
        Me.Controls.Add(Me.Antigrafa)
        Me.Controls.Add(Me.Ycode2)
        Me.Controls.Add(Me.Ycode1)
        Me.Controls.Add(Me.Ycode0)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find4)
        Me.Controls.Add(Me.Find5)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.EcostLekt)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Yaddr1)
        Me.Controls.Add(Me.Yaddr0)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Eepon1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtApodixi"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Εκτύπωση Αποδείξεων Πληρωμών"
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApodFrm.ResumeLayout(False)
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrtRest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
#End Region 

End Class
