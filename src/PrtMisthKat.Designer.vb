<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtMisthKat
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
    Public WithEvents Pperiod0 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod1 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod2 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod3 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod4 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod5 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod6 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod7 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod8 As System.Windows.Forms.CheckBox
    Public WithEvents ApodFrm As System.Windows.Forms.GroupBox
    Public WithEvents PrtOrar As System.Windows.Forms.CheckBox
    Public WithEvents PrtKat As System.Windows.Forms.CheckBox
    Public WithEvents PerYpo As System.Windows.Forms.CheckBox
    Public WithEvents EcostCod2 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents EcostCod1 As System.Windows.Forms.TextBox
    Public WithEvents EcostCod0 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents DuplexPrt As System.Windows.Forms.CheckBox
    Public WithEvents Mon1 As System.Windows.Forms.TextBox
    Public WithEvents Epilbut As System.Windows.Forms.Button
    Public WithEvents PrtRest As System.Windows.Forms.CheckBox
    Public WithEvents Oikodom As System.Windows.Forms.CheckBox
    Public WithEvents EktParat As System.Windows.Forms.CheckBox
    Public WithEvents AsfHm As System.Windows.Forms.CheckBox
    Public WithEvents Taxin As System.Windows.Forms.ComboBox
    Public WithEvents EidosKin As System.Windows.Forms.CheckBox
    Public WithEvents Analysh As System.Windows.Forms.CheckBox
    Public WithEvents Synola As System.Windows.Forms.CheckBox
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
    Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents EcostLekt1 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents EcostLekt0 As System.Windows.Forms.Label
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
    Public WithEvents EcostCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents EcostLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    Public WithEvents Yaddr As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Ycode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtMisthKat))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Epilbut = New System.Windows.Forms.Button
		Me.ApodFrm = New System.Windows.Forms.GroupBox
		Me.Pperiod0 = New System.Windows.Forms.CheckBox
		Me.Pperiod1 = New System.Windows.Forms.CheckBox
		Me.Pperiod2 = New System.Windows.Forms.CheckBox
		Me.Pperiod3 = New System.Windows.Forms.CheckBox
		Me.Pperiod4 = New System.Windows.Forms.CheckBox
		Me.Pperiod5 = New System.Windows.Forms.CheckBox
		Me.Pperiod6 = New System.Windows.Forms.CheckBox
		Me.Pperiod7 = New System.Windows.Forms.CheckBox
		Me.Pperiod8 = New System.Windows.Forms.CheckBox
		Me.PrtOrar = New System.Windows.Forms.CheckBox
		Me.PrtKat = New System.Windows.Forms.CheckBox
		Me.PerYpo = New System.Windows.Forms.CheckBox
		Me.EcostCod2 = New System.Windows.Forms.TextBox
		Me.Find7 = New System.Windows.Forms.PictureBox
		Me.EcostCod1 = New System.Windows.Forms.TextBox
		Me.EcostCod0 = New System.Windows.Forms.TextBox
		Me.Find6 = New System.Windows.Forms.PictureBox
		Me.DuplexPrt = New System.Windows.Forms.CheckBox
		Me.Mon1 = New System.Windows.Forms.TextBox
		Me.PrtRest = New System.Windows.Forms.CheckBox
		Me.Oikodom = New System.Windows.Forms.CheckBox
		Me.EktParat = New System.Windows.Forms.CheckBox
		Me.AsfHm = New System.Windows.Forms.CheckBox
		Me.Taxin = New System.Windows.Forms.ComboBox
		Me.EidosKin = New System.Windows.Forms.CheckBox
		Me.Analysh = New System.Windows.Forms.CheckBox
		Me.Synola = New System.Windows.Forms.CheckBox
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
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Lbl14 = New System.Windows.Forms.Label
		Me.Lbl13 = New System.Windows.Forms.Label
		Me.EcostLekt1 = New System.Windows.Forms.Label
		Me.Lbl12 = New System.Windows.Forms.Label
		Me.EcostLekt0 = New System.Windows.Forms.Label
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
		Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EcostCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EcostLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Yaddr = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Ycode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Hours = New System.Windows.Forms.ComboBox
		Me.Lbl57 = New System.Windows.Forms.Label
		Me.PrtGdbr = New System.Windows.Forms.CheckBox
		Me.EidSkop = New System.Windows.Forms.CheckBox
		Me.ApodFrm.SuspendLayout()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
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
		CType(Me.EcostCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EcostLekt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Epilbut
		'
		Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
		Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Epilbut.Location = New System.Drawing.Point(596, 342)
		Me.Epilbut.Name = "Epilbut"
		Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Epilbut.Size = New System.Drawing.Size(82, 22)
		Me.Epilbut.TabIndex = 36
		Me.Epilbut.Text = "Επιλογή"
		Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εταιρειών")
		Me.Epilbut.UseVisualStyleBackColor = False
		'
		'ApodFrm
		'
		Me.ApodFrm.BackColor = System.Drawing.SystemColors.Control
		Me.ApodFrm.Controls.Add(Me.Pperiod0)
		Me.ApodFrm.Controls.Add(Me.Pperiod1)
		Me.ApodFrm.Controls.Add(Me.Pperiod2)
		Me.ApodFrm.Controls.Add(Me.Pperiod3)
		Me.ApodFrm.Controls.Add(Me.Pperiod4)
		Me.ApodFrm.Controls.Add(Me.Pperiod5)
		Me.ApodFrm.Controls.Add(Me.Pperiod6)
		Me.ApodFrm.Controls.Add(Me.Pperiod7)
		Me.ApodFrm.Controls.Add(Me.Pperiod8)
		Me.ApodFrm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ApodFrm.Location = New System.Drawing.Point(3, 363)
		Me.ApodFrm.Name = "ApodFrm"
		Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
		Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApodFrm.Size = New System.Drawing.Size(574, 85)
		Me.ApodFrm.TabIndex = 68
		Me.ApodFrm.TabStop = False
		Me.ApodFrm.Text = "Είδος Αποδοχών"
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
		Me.Pperiod0.TabIndex = 29
		Me.Pperiod0.Text = "Τακτικές"
		Me.Pperiod0.UseVisualStyleBackColor = False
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
		Me.Pperiod1.TabIndex = 30
		Me.Pperiod1.Text = "Δώρο Πάσχα"
		Me.Pperiod1.UseVisualStyleBackColor = False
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
		Me.Pperiod2.TabIndex = 31
		Me.Pperiod2.Text = "Δώρο Χριστουγέννων"
		Me.Pperiod2.UseVisualStyleBackColor = False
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
		Me.Pperiod3.TabIndex = 32
		Me.Pperiod3.Text = "Επίδομα Αδείας"
		Me.Pperiod3.UseVisualStyleBackColor = False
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
		Me.Pperiod4.TabIndex = 33
		Me.Pperiod4.Text = "Αποζημίωση Αδείας"
		Me.Pperiod4.UseVisualStyleBackColor = False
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
		Me.Pperiod5.Size = New System.Drawing.Size(202, 18)
		Me.Pperiod5.TabIndex = 34
		Me.Pperiod5.Text = "Αποζημίωση Απόλυσης"
		Me.Pperiod5.UseVisualStyleBackColor = False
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
		Me.Pperiod6.TabIndex = 35
		Me.Pperiod6.Text = "Άδεια Ληφθείσα"
		Me.Pperiod6.UseVisualStyleBackColor = False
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
		Me.Pperiod7.TabIndex = 36
		Me.Pperiod7.Text = "Μη Ληφθείσα Άδεια"
		Me.Pperiod7.UseVisualStyleBackColor = False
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
		Me.Pperiod8.Size = New System.Drawing.Size(125, 18)
		Me.Pperiod8.TabIndex = 37
		Me.Pperiod8.Text = "Αναδρομικά"
		Me.Pperiod8.UseVisualStyleBackColor = False
		'
		'PrtOrar
		'
		Me.PrtOrar.BackColor = System.Drawing.SystemColors.Control
		Me.PrtOrar.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtOrar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtOrar.Location = New System.Drawing.Point(423, 300)
		Me.PrtOrar.Name = "PrtOrar"
		Me.PrtOrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtOrar.Size = New System.Drawing.Size(171, 18)
		Me.PrtOrar.TabIndex = 23
		Me.PrtOrar.Text = "Εκτύπ. Ωραρίων"
		Me.PrtOrar.UseVisualStyleBackColor = False
		'
		'PrtKat
		'
		Me.PrtKat.BackColor = System.Drawing.SystemColors.Control
		Me.PrtKat.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtKat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtKat.Location = New System.Drawing.Point(423, 321)
		Me.PrtKat.Name = "PrtKat"
		Me.PrtKat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtKat.Size = New System.Drawing.Size(171, 18)
		Me.PrtKat.TabIndex = 25
		Me.PrtKat.Text = "Εκτύπ.Καθηγητών"
		Me.PrtKat.UseVisualStyleBackColor = False
		'
		'PerYpo
		'
		Me.PerYpo.BackColor = System.Drawing.SystemColors.Control
		Me.PerYpo.Checked = True
		Me.PerYpo.CheckState = System.Windows.Forms.CheckState.Checked
		Me.PerYpo.Cursor = System.Windows.Forms.Cursors.Default
		Me.PerYpo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PerYpo.Location = New System.Drawing.Point(423, 342)
		Me.PerYpo.Name = "PerYpo"
		Me.PerYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PerYpo.Size = New System.Drawing.Size(160, 18)
		Me.PerYpo.TabIndex = 28
		Me.PerYpo.Text = "Ανάλυση Υποκ/των"
		Me.PerYpo.UseVisualStyleBackColor = False
		'
		'EcostCod2
		'
		Me.EcostCod2.AcceptsReturn = True
		Me.EcostCod2.BackColor = System.Drawing.SystemColors.Window
		Me.EcostCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EcostCod2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EcostCod2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EcostCod.SetIndex(Me.EcostCod2, CType(2, Short))
		Me.EcostCod2.Location = New System.Drawing.Point(174, 342)
		Me.EcostCod2.MaxLength = 4
		Me.EcostCod2.Name = "EcostCod2"
		Me.EcostCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EcostCod2.Size = New System.Drawing.Size(40, 15)
		Me.EcostCod2.TabIndex = 26
		'
		'Find7
		'
		Me.Find7.BackColor = System.Drawing.SystemColors.Control
		Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find7, CType(7, Short))
		Me.Find7.Location = New System.Drawing.Point(155, 321)
		Me.Find7.Name = "Find7"
		Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find7.Size = New System.Drawing.Size(16, 16)
		Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find7.TabIndex = 64
		Me.Find7.TabStop = False
		'
		'EcostCod1
		'
		Me.EcostCod1.AcceptsReturn = True
		Me.EcostCod1.BackColor = System.Drawing.SystemColors.Window
		Me.EcostCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EcostCod1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EcostCod1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EcostCod.SetIndex(Me.EcostCod1, CType(1, Short))
		Me.EcostCod1.Location = New System.Drawing.Point(174, 321)
		Me.EcostCod1.MaxLength = 4
		Me.EcostCod1.Name = "EcostCod1"
		Me.EcostCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EcostCod1.Size = New System.Drawing.Size(40, 15)
		Me.EcostCod1.TabIndex = 24
		'
		'EcostCod0
		'
		Me.EcostCod0.AcceptsReturn = True
		Me.EcostCod0.BackColor = System.Drawing.SystemColors.Window
		Me.EcostCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EcostCod0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EcostCod0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EcostCod.SetIndex(Me.EcostCod0, CType(0, Short))
		Me.EcostCod0.Location = New System.Drawing.Point(174, 300)
		Me.EcostCod0.MaxLength = 4
		Me.EcostCod0.Name = "EcostCod0"
		Me.EcostCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EcostCod0.Size = New System.Drawing.Size(40, 15)
		Me.EcostCod0.TabIndex = 22
		'
		'Find6
		'
		Me.Find6.BackColor = System.Drawing.SystemColors.Control
		Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find6, CType(6, Short))
		Me.Find6.Location = New System.Drawing.Point(155, 300)
		Me.Find6.Name = "Find6"
		Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find6.Size = New System.Drawing.Size(16, 16)
		Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find6.TabIndex = 61
		Me.Find6.TabStop = False
		'
		'DuplexPrt
		'
		Me.DuplexPrt.BackColor = System.Drawing.SystemColors.Control
		Me.DuplexPrt.Cursor = System.Windows.Forms.Cursors.Default
		Me.DuplexPrt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DuplexPrt.Location = New System.Drawing.Point(423, 87)
		Me.DuplexPrt.Name = "DuplexPrt"
		Me.DuplexPrt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DuplexPrt.Size = New System.Drawing.Size(220, 18)
		Me.DuplexPrt.TabIndex = 3
		Me.DuplexPrt.Text = "Εκτύπωση διπλής όψης"
		Me.DuplexPrt.UseVisualStyleBackColor = False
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
		Me.Mon1.MaxLength = 2
		Me.Mon1.Name = "Mon1"
		Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon1.Size = New System.Drawing.Size(20, 15)
		Me.Mon1.TabIndex = 6
		Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'PrtRest
		'
		Me.PrtRest.BackColor = System.Drawing.SystemColors.Control
		Me.PrtRest.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtRest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtRest.Location = New System.Drawing.Point(423, 108)
		Me.PrtRest.Name = "PrtRest"
		Me.PrtRest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtRest.Size = New System.Drawing.Size(217, 18)
		Me.PrtRest.TabIndex = 7
		Me.PrtRest.Text = "Εκτύπωση Λοιπών Αμοιβών"
		Me.PrtRest.UseVisualStyleBackColor = False
		'
		'Oikodom
		'
		Me.Oikodom.BackColor = System.Drawing.SystemColors.Control
		Me.Oikodom.Cursor = System.Windows.Forms.Cursors.Default
		Me.Oikodom.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Oikodom.Location = New System.Drawing.Point(221, 171)
		Me.Oikodom.Name = "Oikodom"
		Me.Oikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Oikodom.Size = New System.Drawing.Size(180, 18)
		Me.Oikodom.TabIndex = 11
		Me.Oikodom.Text = "Εκτύπωση Οικοδόμων"
		Me.Oikodom.UseVisualStyleBackColor = False
		'
		'EktParat
		'
		Me.EktParat.BackColor = System.Drawing.SystemColors.Control
		Me.EktParat.Cursor = System.Windows.Forms.Cursors.Default
		Me.EktParat.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EktParat.Location = New System.Drawing.Point(423, 255)
		Me.EktParat.Name = "EktParat"
		Me.EktParat.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EktParat.Size = New System.Drawing.Size(220, 18)
		Me.EktParat.TabIndex = 18
		Me.EktParat.Text = "Εκτύπωση Παρατηρήσεων"
		Me.EktParat.UseVisualStyleBackColor = False
		'
		'AsfHm
		'
		Me.AsfHm.BackColor = System.Drawing.SystemColors.Control
		Me.AsfHm.Cursor = System.Windows.Forms.Cursors.Default
		Me.AsfHm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AsfHm.Location = New System.Drawing.Point(423, 234)
		Me.AsfHm.Name = "AsfHm"
		Me.AsfHm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AsfHm.Size = New System.Drawing.Size(220, 18)
		Me.AsfHm.TabIndex = 16
		Me.AsfHm.Text = "Ασφαλιστικές Ημέρες"
		Me.AsfHm.UseVisualStyleBackColor = False
		'
		'Taxin
		'
		Me.Taxin.BackColor = System.Drawing.SystemColors.Window
		Me.Taxin.Cursor = System.Windows.Forms.Cursors.Default
		Me.Taxin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Taxin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Taxin.Items.AddRange(New Object() {"Κατα Κωδικό", "Κατα Επωνυμία", "Κατα Κ.Κ./Επωνυμία", "Κατα Κατηγ./Επων."})
		Me.Taxin.Location = New System.Drawing.Point(172, 252)
		Me.Taxin.Name = "Taxin"
		Me.Taxin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Taxin.Size = New System.Drawing.Size(177, 24)
		Me.Taxin.TabIndex = 17
		'
		'EidosKin
		'
		Me.EidosKin.BackColor = System.Drawing.SystemColors.Control
		Me.EidosKin.Cursor = System.Windows.Forms.Cursors.Default
		Me.EidosKin.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EidosKin.Location = New System.Drawing.Point(423, 279)
		Me.EidosKin.Name = "EidosKin"
		Me.EidosKin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidosKin.Size = New System.Drawing.Size(220, 18)
		Me.EidosKin.TabIndex = 21
		Me.EidosKin.Text = "Εκτύπωση / Είδος Κίνησης"
		Me.EidosKin.UseVisualStyleBackColor = False
		'
		'Analysh
		'
		Me.Analysh.BackColor = System.Drawing.SystemColors.Control
		Me.Analysh.Cursor = System.Windows.Forms.Cursors.Default
		Me.Analysh.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Analysh.Location = New System.Drawing.Point(174, 279)
		Me.Analysh.Name = "Analysh"
		Me.Analysh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Analysh.Size = New System.Drawing.Size(177, 18)
		Me.Analysh.TabIndex = 20
		Me.Analysh.Text = "Ανάλυση Αποδοχών"
		Me.Analysh.UseVisualStyleBackColor = False
		'
		'Synola
		'
		Me.Synola.BackColor = System.Drawing.SystemColors.Control
		Me.Synola.Cursor = System.Windows.Forms.Cursors.Default
		Me.Synola.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Synola.Location = New System.Drawing.Point(6, 279)
		Me.Synola.Name = "Synola"
		Me.Synola.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Synola.Size = New System.Drawing.Size(146, 18)
		Me.Synola.TabIndex = 19
		Me.Synola.Text = "Μόνο Σύνολα"
		Me.Synola.UseVisualStyleBackColor = False
		'
		'Ycode2
		'
		Me.Ycode2.AcceptsReturn = True
		Me.Ycode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.SetIndex(Me.Ycode2, CType(2, Short))
		Me.Ycode2.Location = New System.Drawing.Point(174, 170)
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
		Me.Ycode1.Location = New System.Drawing.Point(174, 149)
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
		Me.Find3.Location = New System.Drawing.Point(155, 149)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = 41
		Me.Find3.TabStop = False
		'
		'Find2
		'
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(155, 127)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 40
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
		Me.Mon0.Location = New System.Drawing.Point(220, 108)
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
		Me.Find0.TabIndex = 39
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
		Me.Find1.TabIndex = 38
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
		Me.Find4.TabIndex = 37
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
		Me.Find5.TabIndex = 36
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
		Me.Ecode0.TabIndex = 13
		'
		'Ecode1
		'
		Me.Ecode1.AcceptsReturn = True
		Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
		Me.Ecode1.Location = New System.Drawing.Point(174, 212)
		Me.Ecode1.MaxLength = 10
		Me.Ecode1.Name = "Ecode1"
		Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode1.Size = New System.Drawing.Size(99, 15)
		Me.Ecode1.TabIndex = 14
		'
		'Ecode2
		'
		Me.Ecode2.AcceptsReturn = True
		Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
		Me.Ecode2.Location = New System.Drawing.Point(172, 232)
		Me.Ecode2.MaxLength = 10
		Me.Ecode2.Name = "Ecode2"
		Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode2.Size = New System.Drawing.Size(99, 15)
		Me.Ecode2.TabIndex = 15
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
		Me.Tools.Size = New System.Drawing.Size(679, 25)
		Me.Tools.TabIndex = 42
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
		'Lbl14
		'
		Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
		Me.Lbl14.Location = New System.Drawing.Point(3, 342)
		Me.Lbl14.Name = "Lbl14"
		Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl14.Size = New System.Drawing.Size(149, 18)
		Me.Lbl14.TabIndex = 67
		Me.Lbl14.Text = "Μάσκα:"
		'
		'Lbl13
		'
		Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
		Me.Lbl13.Location = New System.Drawing.Point(3, 321)
		Me.Lbl13.Name = "Lbl13"
		Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl13.Size = New System.Drawing.Size(149, 18)
		Me.Lbl13.TabIndex = 66
		Me.Lbl13.Text = "Έως Κέντρο Κόστ.:"
		'
		'EcostLekt1
		'
		Me.EcostLekt1.BackColor = System.Drawing.SystemColors.Window
		Me.EcostLekt1.Cursor = System.Windows.Forms.Cursors.Default
		Me.EcostLekt1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EcostLekt.SetIndex(Me.EcostLekt1, CType(1, Short))
		Me.EcostLekt1.Location = New System.Drawing.Point(217, 319)
		Me.EcostLekt1.Name = "EcostLekt1"
		Me.EcostLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EcostLekt1.Size = New System.Drawing.Size(197, 18)
		Me.EcostLekt1.TabIndex = 65
		'
		'Lbl12
		'
		Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
		Me.Lbl12.Location = New System.Drawing.Point(3, 300)
		Me.Lbl12.Name = "Lbl12"
		Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl12.Size = New System.Drawing.Size(149, 18)
		Me.Lbl12.TabIndex = 63
		Me.Lbl12.Text = "Από Κέντρο Κόστ.:"
		'
		'EcostLekt0
		'
		Me.EcostLekt0.BackColor = System.Drawing.SystemColors.Window
		Me.EcostLekt0.Cursor = System.Windows.Forms.Cursors.Default
		Me.EcostLekt0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EcostLekt.SetIndex(Me.EcostLekt0, CType(0, Short))
		Me.EcostLekt0.Location = New System.Drawing.Point(217, 300)
		Me.EcostLekt0.Name = "EcostLekt0"
		Me.EcostLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EcostLekt0.Size = New System.Drawing.Size(197, 18)
		Me.EcostLekt0.TabIndex = 62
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
		Me.Lbl11.TabIndex = 59
		Me.Lbl11.Text = "Ταξινόμηση:"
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
		Me.Lbl3.TabIndex = 58
		Me.Lbl3.Text = "Χρονικό Διάστημα:"
		'
		'Yaddr1
		'
		Me.Yaddr1.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr1, CType(1, Short))
		Me.Yaddr1.Location = New System.Drawing.Point(220, 150)
		Me.Yaddr1.Name = "Yaddr1"
		Me.Yaddr1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr1.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr1.TabIndex = 57
		Me.Yaddr1.UseMnemonic = False
		'
		'Yaddr0
		'
		Me.Yaddr0.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.SetIndex(Me.Yaddr0, CType(0, Short))
		Me.Yaddr0.Location = New System.Drawing.Point(220, 129)
		Me.Yaddr0.Name = "Yaddr0"
		Me.Yaddr0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr0.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr0.TabIndex = 56
		Me.Yaddr0.UseMnemonic = False
		'
		'Lbl9
		'
		Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
		Me.Lbl9.Location = New System.Drawing.Point(3, 170)
		Me.Lbl9.Name = "Lbl9"
		Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl9.Size = New System.Drawing.Size(149, 18)
		Me.Lbl9.TabIndex = 55
		Me.Lbl9.Text = "Μάσκα:"
		'
		'Lbl8
		'
		Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
		Me.Lbl8.Location = New System.Drawing.Point(3, 149)
		Me.Lbl8.Name = "Lbl8"
		Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl8.Size = New System.Drawing.Size(149, 18)
		Me.Lbl8.TabIndex = 54
		Me.Lbl8.Text = "Έως Υποκατάστημα:"
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 128)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(149, 18)
		Me.Lbl6.TabIndex = 53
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
		Me.Lbl0.TabIndex = 52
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
		Me.Lbl1.TabIndex = 51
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
		Me.Lbl2.TabIndex = 50
		Me.Lbl2.Text = "Μάσκα:"
		'
		'Cepon0
		'
		Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
		Me.Cepon0.Location = New System.Drawing.Point(277, 45)
		Me.Cepon0.Name = "Cepon0"
		Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon0.Size = New System.Drawing.Size(393, 18)
		Me.Cepon0.TabIndex = 49
		Me.Cepon0.UseMnemonic = False
		'
		'Cepon1
		'
		Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
		Me.Cepon1.Location = New System.Drawing.Point(277, 66)
		Me.Cepon1.Name = "Cepon1"
		Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon1.Size = New System.Drawing.Size(393, 18)
		Me.Cepon1.TabIndex = 48
		Me.Cepon1.UseMnemonic = False
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 191)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(149, 18)
		Me.Lbl5.TabIndex = 47
		Me.Lbl5.Text = "Από Εργαζόμενο:"
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 212)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(149, 18)
		Me.Lbl7.TabIndex = 46
		Me.Lbl7.Text = "Έως Εργαζόμενο:"
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 233)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(149, 18)
		Me.Lbl10.TabIndex = 45
		Me.Lbl10.Text = "Μάσκα:"
		'
		'Eepon0
		'
		Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
		Me.Eepon0.Location = New System.Drawing.Point(277, 192)
		Me.Eepon0.Name = "Eepon0"
		Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon0.Size = New System.Drawing.Size(393, 18)
		Me.Eepon0.TabIndex = 44
		Me.Eepon0.UseMnemonic = False
		'
		'Eepon1
		'
		Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
		Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
		Me.Eepon1.Location = New System.Drawing.Point(277, 213)
		Me.Eepon1.Name = "Eepon1"
		Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Eepon1.Size = New System.Drawing.Size(393, 18)
		Me.Eepon1.TabIndex = 43
		Me.Eepon1.UseMnemonic = False
		'
		'Hours
		'
		Me.Hours.BackColor = System.Drawing.SystemColors.Window
		Me.Hours.Cursor = System.Windows.Forms.Cursors.Default
		Me.Hours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Hours.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Hours.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "1.5", "2.5", "3.5", "4.5", "5.5", "6.5", "7.5"})
		Me.Hours.Location = New System.Drawing.Point(580, 388)
		Me.Hours.Name = "Hours"
		Me.Hours.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Hours.Size = New System.Drawing.Size(60, 24)
		Me.Hours.TabIndex = 38
		'
		'Lbl57
		'
		Me.Lbl57.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl57.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl57.Location = New System.Drawing.Point(580, 367)
		Me.Lbl57.Name = "Lbl57"
		Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl57.Size = New System.Drawing.Size(96, 18)
		Me.Lbl57.TabIndex = 70
		Me.Lbl57.Text = "Ώρες/ημέρα:"
		'
		'PrtGdbr
		'
		Me.PrtGdbr.BackColor = System.Drawing.SystemColors.Control
		Me.PrtGdbr.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtGdbr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtGdbr.Location = New System.Drawing.Point(223, 342)
		Me.PrtGdbr.Name = "PrtGdbr"
		Me.PrtGdbr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtGdbr.Size = New System.Drawing.Size(200, 18)
		Me.PrtGdbr.TabIndex = 27
		Me.PrtGdbr.Text = "Ενεργ.Εκτ.Προσ.Δεδομ."
		Me.PrtGdbr.UseVisualStyleBackColor = False
		'
		'EidSkop
		'
		Me.EidSkop.BackColor = System.Drawing.SystemColors.Control
		Me.EidSkop.Cursor = System.Windows.Forms.Cursors.Default
		Me.EidSkop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EidSkop.Location = New System.Drawing.Point(423, 171)
		Me.EidSkop.Name = "EidSkop"
		Me.EidSkop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EidSkop.Size = New System.Drawing.Size(200, 18)
		Me.EidSkop.TabIndex = 12
		Me.EidSkop.Text = "Εκτύπ.Κιν.Ειδ.Σκοπού"
		Me.EidSkop.UseVisualStyleBackColor = False
		'
		'PrtMisthKat
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(679, 448)
		Me.Controls.Add(Me.EidSkop)
		Me.Controls.Add(Me.PrtGdbr)
		Me.Controls.Add(Me.Hours)
		Me.Controls.Add(Me.Lbl57)
		Me.Controls.Add(Me.ApodFrm)
		Me.Controls.Add(Me.PrtOrar)
		Me.Controls.Add(Me.PrtKat)
		Me.Controls.Add(Me.PerYpo)
		Me.Controls.Add(Me.EcostCod2)
		Me.Controls.Add(Me.Find7)
		Me.Controls.Add(Me.EcostCod1)
		Me.Controls.Add(Me.EcostCod0)
		Me.Controls.Add(Me.Find6)
		Me.Controls.Add(Me.DuplexPrt)
		Me.Controls.Add(Me.Mon1)
		Me.Controls.Add(Me.Epilbut)
		Me.Controls.Add(Me.PrtRest)
		Me.Controls.Add(Me.Oikodom)
		Me.Controls.Add(Me.EktParat)
		Me.Controls.Add(Me.AsfHm)
		Me.Controls.Add(Me.Taxin)
		Me.Controls.Add(Me.EidosKin)
		Me.Controls.Add(Me.Analysh)
		Me.Controls.Add(Me.Synola)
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
		Me.Controls.Add(Me.Lbl14)
		Me.Controls.Add(Me.Lbl13)
		Me.Controls.Add(Me.EcostLekt1)
		Me.Controls.Add(Me.Lbl12)
		Me.Controls.Add(Me.EcostLekt0)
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
		Me.Name = "PrtMisthKat"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Μισθοδοτική Κατάσταση"
		Me.ApodFrm.ResumeLayout(False)
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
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
		CType(Me.EcostCod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.EcostLekt, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Yaddr, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ycode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Hours As System.Windows.Forms.ComboBox
    Public WithEvents Lbl57 As System.Windows.Forms.Label
    Public WithEvents PrtGdbr As System.Windows.Forms.CheckBox
    Public WithEvents EidSkop As System.Windows.Forms.CheckBox
#End Region
End Class
