Option Strict Off
Option Explicit On
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ProDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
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
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Aepon As System.Windows.Forms.TextBox
	Public WithEvents Aonoma As System.Windows.Forms.TextBox
	Public WithEvents Apatera As System.Windows.Forms.TextBox
	Public WithEvents Aodos As System.Windows.Forms.TextBox
	Public WithEvents Apolh As System.Windows.Forms.TextBox
	Public WithEvents Atk As System.Windows.Forms.TextBox
	Public WithEvents Aafm As System.Windows.Forms.TextBox
	Public WithEvents Amhtroo As System.Windows.Forms.TextBox
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents YpoxFrm As System.Windows.Forms.GroupBox
	Public WithEvents PikaPass As System.Windows.Forms.TextBox
	Public WithEvents PikaCode As System.Windows.Forms.TextBox
	Public WithEvents PapdPer0 As System.Windows.Forms.TextBox
	Public WithEvents PapdPer1 As System.Windows.Forms.TextBox
	Public WithEvents Pika As System.Windows.Forms.TextBox
	Public WithEvents Podos As System.Windows.Forms.TextBox
	Public WithEvents Ppolh As System.Windows.Forms.TextBox
	Public WithEvents Ptk As System.Windows.Forms.TextBox
	Public WithEvents Pamoe As System.Windows.Forms.TextBox
	Public WithEvents Ppar As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Lbl15 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Pikaper As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents OikFrm As System.Windows.Forms.GroupBox
	Public WithEvents Plog As System.Windows.Forms.TextBox
	Public WithEvents Pper As System.Windows.Forms.TextBox
	Public WithEvents Pcode As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents ProTabTabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Fensima9 As System.Windows.Forms.TextBox
	Public WithEvents Fcode9 As System.Windows.Forms.TextBox
	Public WithEvents Find11 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima8 As System.Windows.Forms.TextBox
	Public WithEvents Fcode8 As System.Windows.Forms.TextBox
	Public WithEvents Find10 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima7 As System.Windows.Forms.TextBox
	Public WithEvents Fcode7 As System.Windows.Forms.TextBox
	Public WithEvents Find9 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima6 As System.Windows.Forms.TextBox
	Public WithEvents Fcode6 As System.Windows.Forms.TextBox
	Public WithEvents Find8 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima5 As System.Windows.Forms.TextBox
	Public WithEvents Fcode5 As System.Windows.Forms.TextBox
	Public WithEvents Find7 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima4 As System.Windows.Forms.TextBox
	Public WithEvents Fcode4 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima3 As System.Windows.Forms.TextBox
	Public WithEvents Fcode3 As System.Windows.Forms.TextBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima2 As System.Windows.Forms.TextBox
	Public WithEvents Fcode2 As System.Windows.Forms.TextBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima1 As System.Windows.Forms.TextBox
	Public WithEvents Fcode1 As System.Windows.Forms.TextBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Fensima0 As System.Windows.Forms.TextBox
	Public WithEvents Fcode0 As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Fper9 As System.Windows.Forms.Label
	Public WithEvents Fper8 As System.Windows.Forms.Label
	Public WithEvents Fper7 As System.Windows.Forms.Label
	Public WithEvents Fper6 As System.Windows.Forms.Label
	Public WithEvents Fper5 As System.Windows.Forms.Label
	Public WithEvents Fper4 As System.Windows.Forms.Label
	Public WithEvents Fper3 As System.Windows.Forms.Label
	Public WithEvents Fper2 As System.Windows.Forms.Label
	Public WithEvents Fper1 As System.Windows.Forms.Label
	Public WithEvents Fper0 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents ProTabTabPage1 As System.Windows.Forms.TabPage
	Public WithEvents ProTab As System.Windows.Forms.TabControl
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Fcode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Fensima As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Fper As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents PapdPer As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.ProTab = New System.Windows.Forms.TabControl()
        Me.ProTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.YpoxFrm = New System.Windows.Forms.GroupBox()
        Me.Aepon = New System.Windows.Forms.TextBox()
        Me.Aonoma = New System.Windows.Forms.TextBox()
        Me.Apatera = New System.Windows.Forms.TextBox()
        Me.Aodos = New System.Windows.Forms.TextBox()
        Me.Apolh = New System.Windows.Forms.TextBox()
        Me.Atk = New System.Windows.Forms.TextBox()
        Me.Aafm = New System.Windows.Forms.TextBox()
        Me.Amhtroo = New System.Windows.Forms.TextBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.OikFrm = New System.Windows.Forms.GroupBox()
        Me.PikaPass = New System.Windows.Forms.TextBox()
        Me.PikaCode = New System.Windows.Forms.TextBox()
        Me.PapdPer0 = New System.Windows.Forms.TextBox()
        Me.PapdPer1 = New System.Windows.Forms.TextBox()
        Me.Pika = New System.Windows.Forms.TextBox()
        Me.Podos = New System.Windows.Forms.TextBox()
        Me.Ppolh = New System.Windows.Forms.TextBox()
        Me.Ptk = New System.Windows.Forms.TextBox()
        Me.Pamoe = New System.Windows.Forms.TextBox()
        Me.Ppar = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Pikaper = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Plog = New System.Windows.Forms.TextBox()
        Me.Pper = New System.Windows.Forms.TextBox()
        Me.Pcode = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.ProTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.Fensima9 = New System.Windows.Forms.TextBox()
        Me.Fcode9 = New System.Windows.Forms.TextBox()
        Me.Find11 = New System.Windows.Forms.PictureBox()
        Me.Fensima8 = New System.Windows.Forms.TextBox()
        Me.Fcode8 = New System.Windows.Forms.TextBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.Fensima7 = New System.Windows.Forms.TextBox()
        Me.Fcode7 = New System.Windows.Forms.TextBox()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.Fensima6 = New System.Windows.Forms.TextBox()
        Me.Fcode6 = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.Fensima5 = New System.Windows.Forms.TextBox()
        Me.Fcode5 = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.Fensima4 = New System.Windows.Forms.TextBox()
        Me.Fcode4 = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.Fensima3 = New System.Windows.Forms.TextBox()
        Me.Fcode3 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.Fensima2 = New System.Windows.Forms.TextBox()
        Me.Fcode2 = New System.Windows.Forms.TextBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.Fensima1 = New System.Windows.Forms.TextBox()
        Me.Fcode1 = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.Fensima0 = New System.Windows.Forms.TextBox()
        Me.Fcode0 = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.Fper9 = New System.Windows.Forms.Label()
        Me.Fper8 = New System.Windows.Forms.Label()
        Me.Fper7 = New System.Windows.Forms.Label()
        Me.Fper6 = New System.Windows.Forms.Label()
        Me.Fper5 = New System.Windows.Forms.Label()
        Me.Fper4 = New System.Windows.Forms.Label()
        Me.Fper3 = New System.Windows.Forms.Label()
        Me.Fper2 = New System.Windows.Forms.Label()
        Me.Fper1 = New System.Windows.Forms.Label()
        Me.Fper0 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Fcode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Fensima = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Fper = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PapdPer = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProTab.SuspendLayout()
        Me.ProTabTabPage0.SuspendLayout()
        Me.YpoxFrm.SuspendLayout()
        Me.OikFrm.SuspendLayout()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProTabTabPage1.SuspendLayout()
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
        CType(Me.Fcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fensima, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PapdPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(7, 356)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 42
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου έργου) ή Μεταβολή (καταχώριση υπάρχοντος έργου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(706, 353)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 45
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'ProTab
        '
        Me.ProTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.ProTab.Controls.Add(Me.ProTabTabPage0)
        Me.ProTab.Controls.Add(Me.ProTabTabPage1)
        Me.ProTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.ProTab.Location = New System.Drawing.Point(3, 4)
        Me.ProTab.Name = "ProTab"
        Me.ProTab.SelectedIndex = 0
        Me.ProTab.Size = New System.Drawing.Size(734, 349)
        Me.ProTab.TabIndex = 44
        '
        'ProTabTabPage0
        '
        Me.ProTabTabPage0.Controls.Add(Me.YpoxFrm)
        Me.ProTabTabPage0.Controls.Add(Me.Lbl2)
        Me.ProTabTabPage0.Controls.Add(Me.Lbl1)
        Me.ProTabTabPage0.Controls.Add(Me.Lbl0)
        Me.ProTabTabPage0.Controls.Add(Me.Cepon)
        Me.ProTabTabPage0.Controls.Add(Me.OikFrm)
        Me.ProTabTabPage0.Controls.Add(Me.Plog)
        Me.ProTabTabPage0.Controls.Add(Me.Pper)
        Me.ProTabTabPage0.Controls.Add(Me.Pcode)
        Me.ProTabTabPage0.Controls.Add(Me.Find0)
        Me.ProTabTabPage0.Controls.Add(Me.Ccode)
        Me.ProTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.ProTabTabPage0.Name = "ProTabTabPage0"
        Me.ProTabTabPage0.Size = New System.Drawing.Size(726, 323)
        Me.ProTabTabPage0.TabIndex = 0
        Me.ProTabTabPage0.Text = "Βασικά Στοιχεία"
        '
        'YpoxFrm
        '
        Me.YpoxFrm.BackColor = System.Drawing.SystemColors.Control
        Me.YpoxFrm.Controls.Add(Me.Aepon)
        Me.YpoxFrm.Controls.Add(Me.Aonoma)
        Me.YpoxFrm.Controls.Add(Me.Apatera)
        Me.YpoxFrm.Controls.Add(Me.Aodos)
        Me.YpoxFrm.Controls.Add(Me.Apolh)
        Me.YpoxFrm.Controls.Add(Me.Atk)
        Me.YpoxFrm.Controls.Add(Me.Aafm)
        Me.YpoxFrm.Controls.Add(Me.Amhtroo)
        Me.YpoxFrm.Controls.Add(Me.Lbl8)
        Me.YpoxFrm.Controls.Add(Me.Lbl9)
        Me.YpoxFrm.Controls.Add(Me.Lbl10)
        Me.YpoxFrm.Controls.Add(Me.Lbl11)
        Me.YpoxFrm.Controls.Add(Me.Lbl12)
        Me.YpoxFrm.Controls.Add(Me.Lbl13)
        Me.YpoxFrm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.YpoxFrm.Location = New System.Drawing.Point(3, 221)
        Me.YpoxFrm.Name = "YpoxFrm"
        Me.YpoxFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.YpoxFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YpoxFrm.Size = New System.Drawing.Size(679, 105)
        Me.YpoxFrm.TabIndex = 45
        Me.YpoxFrm.TabStop = False
        Me.YpoxFrm.Text = "Στοιχεία Υπόχρεου"
        '
        'Aepon
        '
        Me.Aepon.AcceptsReturn = True
        Me.Aepon.BackColor = System.Drawing.SystemColors.Window
        Me.Aepon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aepon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aepon.Location = New System.Drawing.Point(164, 18)
        Me.Aepon.MaxLength = 60
        Me.Aepon.Name = "Aepon"
        Me.Aepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aepon.Size = New System.Drawing.Size(494, 15)
        Me.Aepon.TabIndex = 14
        '
        'Aonoma
        '
        Me.Aonoma.AcceptsReturn = True
        Me.Aonoma.BackColor = System.Drawing.SystemColors.Window
        Me.Aonoma.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aonoma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aonoma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aonoma.Location = New System.Drawing.Point(164, 39)
        Me.Aonoma.MaxLength = 15
        Me.Aonoma.Name = "Aonoma"
        Me.Aonoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aonoma.Size = New System.Drawing.Size(148, 15)
        Me.Aonoma.TabIndex = 15
        '
        'Apatera
        '
        Me.Apatera.AcceptsReturn = True
        Me.Apatera.BackColor = System.Drawing.SystemColors.Window
        Me.Apatera.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apatera.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apatera.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apatera.Location = New System.Drawing.Point(424, 39)
        Me.Apatera.MaxLength = 15
        Me.Apatera.Name = "Apatera"
        Me.Apatera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apatera.Size = New System.Drawing.Size(148, 15)
        Me.Apatera.TabIndex = 16
        '
        'Aodos
        '
        Me.Aodos.AcceptsReturn = True
        Me.Aodos.BackColor = System.Drawing.SystemColors.Window
        Me.Aodos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aodos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aodos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aodos.Location = New System.Drawing.Point(164, 60)
        Me.Aodos.MaxLength = 30
        Me.Aodos.Name = "Aodos"
        Me.Aodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aodos.Size = New System.Drawing.Size(296, 15)
        Me.Aodos.TabIndex = 17
        '
        'Apolh
        '
        Me.Apolh.AcceptsReturn = True
        Me.Apolh.BackColor = System.Drawing.SystemColors.Window
        Me.Apolh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Apolh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Apolh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apolh.Location = New System.Drawing.Point(466, 60)
        Me.Apolh.MaxLength = 15
        Me.Apolh.Name = "Apolh"
        Me.Apolh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apolh.Size = New System.Drawing.Size(148, 15)
        Me.Apolh.TabIndex = 18
        '
        'Atk
        '
        Me.Atk.AcceptsReturn = True
        Me.Atk.BackColor = System.Drawing.SystemColors.Window
        Me.Atk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Atk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Atk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Atk.Location = New System.Drawing.Point(620, 60)
        Me.Atk.MaxLength = 5
        Me.Atk.Name = "Atk"
        Me.Atk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Atk.Size = New System.Drawing.Size(50, 15)
        Me.Atk.TabIndex = 19
        '
        'Aafm
        '
        Me.Aafm.AcceptsReturn = True
        Me.Aafm.BackColor = System.Drawing.SystemColors.Window
        Me.Aafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Aafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Aafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Aafm.Location = New System.Drawing.Point(164, 81)
        Me.Aafm.MaxLength = 14
        Me.Aafm.Name = "Aafm"
        Me.Aafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Aafm.Size = New System.Drawing.Size(148, 15)
        Me.Aafm.TabIndex = 20
        '
        'Amhtroo
        '
        Me.Amhtroo.AcceptsReturn = True
        Me.Amhtroo.BackColor = System.Drawing.SystemColors.Window
        Me.Amhtroo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Amhtroo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Amhtroo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Amhtroo.Location = New System.Drawing.Point(424, 81)
        Me.Amhtroo.MaxLength = 10
        Me.Amhtroo.Name = "Amhtroo"
        Me.Amhtroo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Amhtroo.Size = New System.Drawing.Size(148, 15)
        Me.Amhtroo.TabIndex = 21
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 18)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(152, 18)
        Me.Lbl8.TabIndex = 51
        Me.Lbl8.Text = "Επώνυμο:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 39)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(152, 18)
        Me.Lbl9.TabIndex = 50
        Me.Lbl9.Text = "Όνομα:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(327, 39)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(91, 18)
        Me.Lbl10.TabIndex = 49
        Me.Lbl10.Text = "Πατρώνυμο:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 60)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(152, 18)
        Me.Lbl11.TabIndex = 48
        Me.Lbl11.Text = "Διεύθυνση/Πόλη/TK:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(327, 81)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(91, 18)
        Me.Lbl12.TabIndex = 47
        Me.Lbl12.Text = "A.M. IKA:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 81)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(152, 18)
        Me.Lbl13.TabIndex = 46
        Me.Lbl13.Text = "Α.Φ.Μ.:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(178, 18)
        Me.Lbl2.TabIndex = 61
        Me.Lbl2.Text = "Κωδικός Λογαριασμού:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(82, 18)
        Me.Lbl1.TabIndex = 62
        Me.Lbl1.Text = "Κωδικός: *"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(82, 18)
        Me.Lbl0.TabIndex = 63
        Me.Lbl0.Text = "Εταιρεία:*"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(210, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 64
        '
        'OikFrm
        '
        Me.OikFrm.BackColor = System.Drawing.SystemColors.Control
        Me.OikFrm.Controls.Add(Me.PikaPass)
        Me.OikFrm.Controls.Add(Me.PikaCode)
        Me.OikFrm.Controls.Add(Me.PapdPer0)
        Me.OikFrm.Controls.Add(Me.PapdPer1)
        Me.OikFrm.Controls.Add(Me.Pika)
        Me.OikFrm.Controls.Add(Me.Podos)
        Me.OikFrm.Controls.Add(Me.Ppolh)
        Me.OikFrm.Controls.Add(Me.Ptk)
        Me.OikFrm.Controls.Add(Me.Pamoe)
        Me.OikFrm.Controls.Add(Me.Ppar)
        Me.OikFrm.Controls.Add(Me.Find1)
        Me.OikFrm.Controls.Add(Me.Lbl15)
        Me.OikFrm.Controls.Add(Me.Lbl3)
        Me.OikFrm.Controls.Add(Me.Lbl4)
        Me.OikFrm.Controls.Add(Me.Pikaper)
        Me.OikFrm.Controls.Add(Me.Lbl5)
        Me.OikFrm.Controls.Add(Me.Lbl6)
        Me.OikFrm.Controls.Add(Me.Lbl7)
        Me.OikFrm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.OikFrm.Location = New System.Drawing.Point(3, 69)
        Me.OikFrm.Name = "OikFrm"
        Me.OikFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.OikFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OikFrm.Size = New System.Drawing.Size(720, 148)
        Me.OikFrm.TabIndex = 52
        Me.OikFrm.TabStop = False
        Me.OikFrm.Text = "Στοιχεία Οικοδομικού Έργου"
        '
        'PikaPass
        '
        Me.PikaPass.AcceptsReturn = True
        Me.PikaPass.BackColor = System.Drawing.SystemColors.Window
        Me.PikaPass.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PikaPass.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PikaPass.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PikaPass.Location = New System.Drawing.Point(367, 123)
        Me.PikaPass.MaxLength = 12
        Me.PikaPass.Name = "PikaPass"
        Me.PikaPass.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PikaPass.Size = New System.Drawing.Size(119, 15)
        Me.PikaPass.TabIndex = 13
        '
        'PikaCode
        '
        Me.PikaCode.AcceptsReturn = True
        Me.PikaCode.BackColor = System.Drawing.SystemColors.Window
        Me.PikaCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PikaCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PikaCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PikaCode.Location = New System.Drawing.Point(173, 123)
        Me.PikaCode.MaxLength = 20
        Me.PikaCode.Name = "PikaCode"
        Me.PikaCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PikaCode.Size = New System.Drawing.Size(188, 15)
        Me.PikaCode.TabIndex = 12
        '
        'PapdPer0
        '
        Me.PapdPer0.AcceptsReturn = True
        Me.PapdPer0.BackColor = System.Drawing.SystemColors.Window
        Me.PapdPer0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PapdPer0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PapdPer0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PapdPer.SetIndex(Me.PapdPer0, CType(0, Short))
        Me.PapdPer0.Location = New System.Drawing.Point(173, 18)
        Me.PapdPer0.MaxLength = 50
        Me.PapdPer0.Name = "PapdPer0"
        Me.PapdPer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PapdPer0.Size = New System.Drawing.Size(494, 15)
        Me.PapdPer0.TabIndex = 4
        '
        'PapdPer1
        '
        Me.PapdPer1.AcceptsReturn = True
        Me.PapdPer1.BackColor = System.Drawing.SystemColors.Window
        Me.PapdPer1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PapdPer1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PapdPer1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PapdPer.SetIndex(Me.PapdPer1, CType(1, Short))
        Me.PapdPer1.Location = New System.Drawing.Point(173, 39)
        Me.PapdPer1.MaxLength = 50
        Me.PapdPer1.Name = "PapdPer1"
        Me.PapdPer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PapdPer1.Size = New System.Drawing.Size(494, 15)
        Me.PapdPer1.TabIndex = 5
        '
        'Pika
        '
        Me.Pika.AcceptsReturn = True
        Me.Pika.BackColor = System.Drawing.SystemColors.Window
        Me.Pika.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pika.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pika.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pika.Location = New System.Drawing.Point(195, 60)
        Me.Pika.MaxLength = 4
        Me.Pika.Name = "Pika"
        Me.Pika.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pika.Size = New System.Drawing.Size(40, 15)
        Me.Pika.TabIndex = 6
        '
        'Podos
        '
        Me.Podos.AcceptsReturn = True
        Me.Podos.BackColor = System.Drawing.SystemColors.Window
        Me.Podos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Podos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Podos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Podos.Location = New System.Drawing.Point(173, 81)
        Me.Podos.MaxLength = 30
        Me.Podos.Name = "Podos"
        Me.Podos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Podos.Size = New System.Drawing.Size(296, 15)
        Me.Podos.TabIndex = 7
        '
        'Ppolh
        '
        Me.Ppolh.AcceptsReturn = True
        Me.Ppolh.BackColor = System.Drawing.SystemColors.Window
        Me.Ppolh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ppolh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ppolh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ppolh.Location = New System.Drawing.Point(475, 81)
        Me.Ppolh.MaxLength = 15
        Me.Ppolh.Name = "Ppolh"
        Me.Ppolh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ppolh.Size = New System.Drawing.Size(148, 15)
        Me.Ppolh.TabIndex = 8
        '
        'Ptk
        '
        Me.Ptk.AcceptsReturn = True
        Me.Ptk.BackColor = System.Drawing.SystemColors.Window
        Me.Ptk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ptk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ptk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ptk.Location = New System.Drawing.Point(630, 81)
        Me.Ptk.MaxLength = 5
        Me.Ptk.Name = "Ptk"
        Me.Ptk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptk.Size = New System.Drawing.Size(50, 15)
        Me.Ptk.TabIndex = 9
        '
        'Pamoe
        '
        Me.Pamoe.AcceptsReturn = True
        Me.Pamoe.BackColor = System.Drawing.SystemColors.Window
        Me.Pamoe.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pamoe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pamoe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pamoe.Location = New System.Drawing.Point(173, 102)
        Me.Pamoe.MaxLength = 10
        Me.Pamoe.Name = "Pamoe"
        Me.Pamoe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pamoe.Size = New System.Drawing.Size(99, 15)
        Me.Pamoe.TabIndex = 10
        '
        'Ppar
        '
        Me.Ppar.AcceptsReturn = True
        Me.Ppar.BackColor = System.Drawing.SystemColors.Window
        Me.Ppar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ppar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ppar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ppar.Location = New System.Drawing.Point(403, 102)
        Me.Ppar.MaxLength = 4
        Me.Ppar.Name = "Ppar"
        Me.Ppar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ppar.Size = New System.Drawing.Size(40, 15)
        Me.Ppar.TabIndex = 11
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(173, 62)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 53
        Me.Find1.TabStop = False
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 123)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(161, 18)
        Me.Lbl15.TabIndex = 86
        Me.Lbl15.Text = "Χρήστης/Κωδικός: *"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(6, 18)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(161, 18)
        Me.Lbl3.TabIndex = 59
        Me.Lbl3.Text = "Είδος Έργου:*"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(6, 60)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(161, 18)
        Me.Lbl4.TabIndex = 58
        Me.Lbl4.Text = "Υποκ/μα ΙΚΑ:*"
        '
        'Pikaper
        '
        Me.Pikaper.BackColor = System.Drawing.SystemColors.Window
        Me.Pikaper.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pikaper.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pikaper.Location = New System.Drawing.Point(240, 60)
        Me.Pikaper.Name = "Pikaper"
        Me.Pikaper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pikaper.Size = New System.Drawing.Size(395, 18)
        Me.Pikaper.TabIndex = 57
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 81)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(161, 18)
        Me.Lbl5.TabIndex = 56
        Me.Lbl5.Text = "Διεύθυνση/Πόλη/TK:*"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 102)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(161, 18)
        Me.Lbl6.TabIndex = 55
        Me.Lbl6.Text = "A.M.O.E.:*"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(291, 102)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(106, 18)
        Me.Lbl7.TabIndex = 54
        Me.Lbl7.Text = "Παράρτημα:*"
        '
        'Plog
        '
        Me.Plog.AcceptsReturn = True
        Me.Plog.BackColor = System.Drawing.SystemColors.Window
        Me.Plog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Plog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Plog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Plog.Location = New System.Drawing.Point(187, 46)
        Me.Plog.MaxLength = 4
        Me.Plog.Name = "Plog"
        Me.Plog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Plog.Size = New System.Drawing.Size(40, 15)
        Me.Plog.TabIndex = 3
        '
        'Pper
        '
        Me.Pper.AcceptsReturn = True
        Me.Pper.BackColor = System.Drawing.SystemColors.Window
        Me.Pper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pper.Location = New System.Drawing.Point(210, 25)
        Me.Pper.MaxLength = 50
        Me.Pper.Name = "Pper"
        Me.Pper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pper.Size = New System.Drawing.Size(469, 15)
        Me.Pper.TabIndex = 2
        '
        'Pcode
        '
        Me.Pcode.AcceptsReturn = True
        Me.Pcode.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode.Location = New System.Drawing.Point(108, 25)
        Me.Pcode.MaxLength = 10
        Me.Pcode.Name = "Pcode"
        Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode.Size = New System.Drawing.Size(99, 15)
        Me.Pcode.TabIndex = 1
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(87, 4)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 60
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(108, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'ProTabTabPage1
        '
        Me.ProTabTabPage1.Controls.Add(Me.Fensima9)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode9)
        Me.ProTabTabPage1.Controls.Add(Me.Find11)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima8)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode8)
        Me.ProTabTabPage1.Controls.Add(Me.Find10)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima7)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode7)
        Me.ProTabTabPage1.Controls.Add(Me.Find9)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima6)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode6)
        Me.ProTabTabPage1.Controls.Add(Me.Find8)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima5)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode5)
        Me.ProTabTabPage1.Controls.Add(Me.Find7)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima4)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode4)
        Me.ProTabTabPage1.Controls.Add(Me.Find6)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima3)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode3)
        Me.ProTabTabPage1.Controls.Add(Me.Find5)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima2)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode2)
        Me.ProTabTabPage1.Controls.Add(Me.Find4)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima1)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode1)
        Me.ProTabTabPage1.Controls.Add(Me.Find3)
        Me.ProTabTabPage1.Controls.Add(Me.Fensima0)
        Me.ProTabTabPage1.Controls.Add(Me.Fcode0)
        Me.ProTabTabPage1.Controls.Add(Me.Find2)
        Me.ProTabTabPage1.Controls.Add(Me.Fper9)
        Me.ProTabTabPage1.Controls.Add(Me.Fper8)
        Me.ProTabTabPage1.Controls.Add(Me.Fper7)
        Me.ProTabTabPage1.Controls.Add(Me.Fper6)
        Me.ProTabTabPage1.Controls.Add(Me.Fper5)
        Me.ProTabTabPage1.Controls.Add(Me.Fper4)
        Me.ProTabTabPage1.Controls.Add(Me.Fper3)
        Me.ProTabTabPage1.Controls.Add(Me.Fper2)
        Me.ProTabTabPage1.Controls.Add(Me.Fper1)
        Me.ProTabTabPage1.Controls.Add(Me.Fper0)
        Me.ProTabTabPage1.Controls.Add(Me.Lbl14)
        Me.ProTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.ProTabTabPage1.Name = "ProTabTabPage1"
        Me.ProTabTabPage1.Size = New System.Drawing.Size(726, 323)
        Me.ProTabTabPage1.TabIndex = 1
        Me.ProTabTabPage1.Text = "Ημερομίσθια / Φάση"
        '
        'Fensima9
        '
        Me.Fensima9.AcceptsReturn = True
        Me.Fensima9.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima9, CType(9, Short))
        Me.Fensima9.Location = New System.Drawing.Point(463, 214)
        Me.Fensima9.MaxLength = 10
        Me.Fensima9.Name = "Fensima9"
        Me.Fensima9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima9.Size = New System.Drawing.Size(99, 15)
        Me.Fensima9.TabIndex = 41
        Me.Fensima9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode9
        '
        Me.Fcode9.AcceptsReturn = True
        Me.Fcode9.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode9, CType(9, Short))
        Me.Fcode9.Location = New System.Drawing.Point(24, 214)
        Me.Fcode9.MaxLength = 4
        Me.Fcode9.Name = "Fcode9"
        Me.Fcode9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode9.Size = New System.Drawing.Size(40, 15)
        Me.Fcode9.TabIndex = 40
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(3, 214)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 75
        Me.Find11.TabStop = False
        '
        'Fensima8
        '
        Me.Fensima8.AcceptsReturn = True
        Me.Fensima8.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima8, CType(8, Short))
        Me.Fensima8.Location = New System.Drawing.Point(463, 193)
        Me.Fensima8.MaxLength = 10
        Me.Fensima8.Name = "Fensima8"
        Me.Fensima8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima8.Size = New System.Drawing.Size(99, 15)
        Me.Fensima8.TabIndex = 39
        Me.Fensima8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode8
        '
        Me.Fcode8.AcceptsReturn = True
        Me.Fcode8.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode8, CType(8, Short))
        Me.Fcode8.Location = New System.Drawing.Point(24, 193)
        Me.Fcode8.MaxLength = 4
        Me.Fcode8.Name = "Fcode8"
        Me.Fcode8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode8.Size = New System.Drawing.Size(40, 15)
        Me.Fcode8.TabIndex = 38
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(3, 193)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 74
        Me.Find10.TabStop = False
        '
        'Fensima7
        '
        Me.Fensima7.AcceptsReturn = True
        Me.Fensima7.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima7, CType(7, Short))
        Me.Fensima7.Location = New System.Drawing.Point(463, 172)
        Me.Fensima7.MaxLength = 10
        Me.Fensima7.Name = "Fensima7"
        Me.Fensima7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima7.Size = New System.Drawing.Size(99, 15)
        Me.Fensima7.TabIndex = 37
        Me.Fensima7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode7
        '
        Me.Fcode7.AcceptsReturn = True
        Me.Fcode7.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode7, CType(7, Short))
        Me.Fcode7.Location = New System.Drawing.Point(24, 172)
        Me.Fcode7.MaxLength = 4
        Me.Fcode7.Name = "Fcode7"
        Me.Fcode7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode7.Size = New System.Drawing.Size(40, 15)
        Me.Fcode7.TabIndex = 36
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(3, 172)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 73
        Me.Find9.TabStop = False
        '
        'Fensima6
        '
        Me.Fensima6.AcceptsReturn = True
        Me.Fensima6.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima6, CType(6, Short))
        Me.Fensima6.Location = New System.Drawing.Point(463, 151)
        Me.Fensima6.MaxLength = 10
        Me.Fensima6.Name = "Fensima6"
        Me.Fensima6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima6.Size = New System.Drawing.Size(99, 15)
        Me.Fensima6.TabIndex = 35
        Me.Fensima6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode6
        '
        Me.Fcode6.AcceptsReturn = True
        Me.Fcode6.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode6, CType(6, Short))
        Me.Fcode6.Location = New System.Drawing.Point(24, 151)
        Me.Fcode6.MaxLength = 4
        Me.Fcode6.Name = "Fcode6"
        Me.Fcode6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode6.Size = New System.Drawing.Size(40, 15)
        Me.Fcode6.TabIndex = 34
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(3, 151)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 72
        Me.Find8.TabStop = False
        '
        'Fensima5
        '
        Me.Fensima5.AcceptsReturn = True
        Me.Fensima5.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima5, CType(5, Short))
        Me.Fensima5.Location = New System.Drawing.Point(463, 130)
        Me.Fensima5.MaxLength = 10
        Me.Fensima5.Name = "Fensima5"
        Me.Fensima5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima5.Size = New System.Drawing.Size(99, 15)
        Me.Fensima5.TabIndex = 33
        Me.Fensima5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode5
        '
        Me.Fcode5.AcceptsReturn = True
        Me.Fcode5.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode5, CType(5, Short))
        Me.Fcode5.Location = New System.Drawing.Point(24, 130)
        Me.Fcode5.MaxLength = 4
        Me.Fcode5.Name = "Fcode5"
        Me.Fcode5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode5.Size = New System.Drawing.Size(40, 15)
        Me.Fcode5.TabIndex = 32
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(3, 130)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 71
        Me.Find7.TabStop = False
        '
        'Fensima4
        '
        Me.Fensima4.AcceptsReturn = True
        Me.Fensima4.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima4, CType(4, Short))
        Me.Fensima4.Location = New System.Drawing.Point(463, 109)
        Me.Fensima4.MaxLength = 10
        Me.Fensima4.Name = "Fensima4"
        Me.Fensima4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima4.Size = New System.Drawing.Size(99, 15)
        Me.Fensima4.TabIndex = 31
        Me.Fensima4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode4
        '
        Me.Fcode4.AcceptsReturn = True
        Me.Fcode4.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode4, CType(4, Short))
        Me.Fcode4.Location = New System.Drawing.Point(24, 109)
        Me.Fcode4.MaxLength = 4
        Me.Fcode4.Name = "Fcode4"
        Me.Fcode4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode4.Size = New System.Drawing.Size(40, 15)
        Me.Fcode4.TabIndex = 30
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(3, 109)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 70
        Me.Find6.TabStop = False
        '
        'Fensima3
        '
        Me.Fensima3.AcceptsReturn = True
        Me.Fensima3.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima3, CType(3, Short))
        Me.Fensima3.Location = New System.Drawing.Point(463, 88)
        Me.Fensima3.MaxLength = 10
        Me.Fensima3.Name = "Fensima3"
        Me.Fensima3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima3.Size = New System.Drawing.Size(99, 15)
        Me.Fensima3.TabIndex = 29
        Me.Fensima3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode3
        '
        Me.Fcode3.AcceptsReturn = True
        Me.Fcode3.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode3, CType(3, Short))
        Me.Fcode3.Location = New System.Drawing.Point(24, 88)
        Me.Fcode3.MaxLength = 4
        Me.Fcode3.Name = "Fcode3"
        Me.Fcode3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode3.Size = New System.Drawing.Size(40, 15)
        Me.Fcode3.TabIndex = 28
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(3, 88)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 69
        Me.Find5.TabStop = False
        '
        'Fensima2
        '
        Me.Fensima2.AcceptsReturn = True
        Me.Fensima2.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima2, CType(2, Short))
        Me.Fensima2.Location = New System.Drawing.Point(463, 67)
        Me.Fensima2.MaxLength = 10
        Me.Fensima2.Name = "Fensima2"
        Me.Fensima2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima2.Size = New System.Drawing.Size(99, 15)
        Me.Fensima2.TabIndex = 27
        Me.Fensima2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode2
        '
        Me.Fcode2.AcceptsReturn = True
        Me.Fcode2.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode2, CType(2, Short))
        Me.Fcode2.Location = New System.Drawing.Point(24, 67)
        Me.Fcode2.MaxLength = 4
        Me.Fcode2.Name = "Fcode2"
        Me.Fcode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode2.Size = New System.Drawing.Size(40, 15)
        Me.Fcode2.TabIndex = 26
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(3, 67)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 68
        Me.Find4.TabStop = False
        '
        'Fensima1
        '
        Me.Fensima1.AcceptsReturn = True
        Me.Fensima1.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima1, CType(1, Short))
        Me.Fensima1.Location = New System.Drawing.Point(463, 46)
        Me.Fensima1.MaxLength = 10
        Me.Fensima1.Name = "Fensima1"
        Me.Fensima1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima1.Size = New System.Drawing.Size(99, 15)
        Me.Fensima1.TabIndex = 25
        Me.Fensima1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode1
        '
        Me.Fcode1.AcceptsReturn = True
        Me.Fcode1.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode1, CType(1, Short))
        Me.Fcode1.Location = New System.Drawing.Point(24, 46)
        Me.Fcode1.MaxLength = 4
        Me.Fcode1.Name = "Fcode1"
        Me.Fcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode1.Size = New System.Drawing.Size(40, 15)
        Me.Fcode1.TabIndex = 24
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(3, 46)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 67
        Me.Find3.TabStop = False
        '
        'Fensima0
        '
        Me.Fensima0.AcceptsReturn = True
        Me.Fensima0.BackColor = System.Drawing.SystemColors.Window
        Me.Fensima0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fensima0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fensima0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fensima.SetIndex(Me.Fensima0, CType(0, Short))
        Me.Fensima0.Location = New System.Drawing.Point(463, 25)
        Me.Fensima0.MaxLength = 10
        Me.Fensima0.Name = "Fensima0"
        Me.Fensima0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fensima0.Size = New System.Drawing.Size(99, 15)
        Me.Fensima0.TabIndex = 23
        Me.Fensima0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fcode0
        '
        Me.Fcode0.AcceptsReturn = True
        Me.Fcode0.BackColor = System.Drawing.SystemColors.Window
        Me.Fcode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fcode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fcode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fcode.SetIndex(Me.Fcode0, CType(0, Short))
        Me.Fcode0.Location = New System.Drawing.Point(24, 25)
        Me.Fcode0.MaxLength = 4
        Me.Fcode0.Name = "Fcode0"
        Me.Fcode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fcode0.Size = New System.Drawing.Size(40, 15)
        Me.Fcode0.TabIndex = 22
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(3, 25)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 66
        Me.Find2.TabStop = False
        '
        'Fper9
        '
        Me.Fper9.BackColor = System.Drawing.SystemColors.Window
        Me.Fper9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper9, CType(9, Short))
        Me.Fper9.Location = New System.Drawing.Point(66, 214)
        Me.Fper9.Name = "Fper9"
        Me.Fper9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper9.Size = New System.Drawing.Size(395, 18)
        Me.Fper9.TabIndex = 85
        '
        'Fper8
        '
        Me.Fper8.BackColor = System.Drawing.SystemColors.Window
        Me.Fper8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper8, CType(8, Short))
        Me.Fper8.Location = New System.Drawing.Point(66, 193)
        Me.Fper8.Name = "Fper8"
        Me.Fper8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper8.Size = New System.Drawing.Size(395, 18)
        Me.Fper8.TabIndex = 84
        '
        'Fper7
        '
        Me.Fper7.BackColor = System.Drawing.SystemColors.Window
        Me.Fper7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper7, CType(7, Short))
        Me.Fper7.Location = New System.Drawing.Point(66, 172)
        Me.Fper7.Name = "Fper7"
        Me.Fper7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper7.Size = New System.Drawing.Size(395, 18)
        Me.Fper7.TabIndex = 83
        '
        'Fper6
        '
        Me.Fper6.BackColor = System.Drawing.SystemColors.Window
        Me.Fper6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper6, CType(6, Short))
        Me.Fper6.Location = New System.Drawing.Point(66, 151)
        Me.Fper6.Name = "Fper6"
        Me.Fper6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper6.Size = New System.Drawing.Size(395, 18)
        Me.Fper6.TabIndex = 82
        '
        'Fper5
        '
        Me.Fper5.BackColor = System.Drawing.SystemColors.Window
        Me.Fper5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper5, CType(5, Short))
        Me.Fper5.Location = New System.Drawing.Point(66, 130)
        Me.Fper5.Name = "Fper5"
        Me.Fper5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper5.Size = New System.Drawing.Size(395, 18)
        Me.Fper5.TabIndex = 81
        '
        'Fper4
        '
        Me.Fper4.BackColor = System.Drawing.SystemColors.Window
        Me.Fper4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper4, CType(4, Short))
        Me.Fper4.Location = New System.Drawing.Point(66, 109)
        Me.Fper4.Name = "Fper4"
        Me.Fper4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper4.Size = New System.Drawing.Size(395, 18)
        Me.Fper4.TabIndex = 80
        '
        'Fper3
        '
        Me.Fper3.BackColor = System.Drawing.SystemColors.Window
        Me.Fper3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper3, CType(3, Short))
        Me.Fper3.Location = New System.Drawing.Point(66, 88)
        Me.Fper3.Name = "Fper3"
        Me.Fper3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper3.Size = New System.Drawing.Size(395, 18)
        Me.Fper3.TabIndex = 79
        '
        'Fper2
        '
        Me.Fper2.BackColor = System.Drawing.SystemColors.Window
        Me.Fper2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper2, CType(2, Short))
        Me.Fper2.Location = New System.Drawing.Point(66, 67)
        Me.Fper2.Name = "Fper2"
        Me.Fper2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper2.Size = New System.Drawing.Size(395, 18)
        Me.Fper2.TabIndex = 78
        '
        'Fper1
        '
        Me.Fper1.BackColor = System.Drawing.SystemColors.Window
        Me.Fper1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper1, CType(1, Short))
        Me.Fper1.Location = New System.Drawing.Point(66, 46)
        Me.Fper1.Name = "Fper1"
        Me.Fper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper1.Size = New System.Drawing.Size(395, 18)
        Me.Fper1.TabIndex = 77
        '
        'Fper0
        '
        Me.Fper0.BackColor = System.Drawing.SystemColors.Window
        Me.Fper0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fper0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Fper.SetIndex(Me.Fper0, CType(0, Short))
        Me.Fper0.Location = New System.Drawing.Point(66, 25)
        Me.Fper0.Name = "Fper0"
        Me.Fper0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fper0.Size = New System.Drawing.Size(395, 18)
        Me.Fper0.TabIndex = 76
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 4)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(561, 18)
        Me.Lbl14.TabIndex = 65
        Me.Lbl14.Text = "    Φάση                                                  Προβλ.Ημερ" & _
            "."
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(89, 356)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 43
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'ProDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(737, 379)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.ProTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Οικοδομικών Εργων"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProTab.ResumeLayout(False)
        Me.ProTabTabPage0.ResumeLayout(False)
        Me.ProTabTabPage0.PerformLayout()
        Me.YpoxFrm.ResumeLayout(False)
        Me.YpoxFrm.PerformLayout()
        Me.OikFrm.ResumeLayout(False)
        Me.OikFrm.PerformLayout()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProTabTabPage1.ResumeLayout(False)
        Me.ProTabTabPage1.PerformLayout()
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
        CType(Me.Fcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fensima, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PapdPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
