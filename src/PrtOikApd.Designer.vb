<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtOikApd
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
    Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents Eidos As System.Windows.Forms.ComboBox
    Public WithEvents Apod1 As System.Windows.Forms.ComboBox
    Public WithEvents Pcode0 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Pcode1 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Pcode2 As System.Windows.Forms.TextBox
    Public WithEvents Ccode2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode1 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode0 As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Apod0 As System.Windows.Forms.ComboBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Pper0 As System.Windows.Forms.Label
    Public WithEvents Pper1 As System.Windows.Forms.Label
    Public WithEvents Cepon1 As System.Windows.Forms.Label
    Public WithEvents Cepon0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Apod As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Pcode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Pper As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtOikApd))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Epilbut = New System.Windows.Forms.Button
        Me.Eidos = New System.Windows.Forms.ComboBox
        Me.Apod1 = New System.Windows.Forms.ComboBox
        Me.Pcode0 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Pcode1 = New System.Windows.Forms.TextBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Pcode2 = New System.Windows.Forms.TextBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Apod0 = New System.Windows.Forms.ComboBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Pper0 = New System.Windows.Forms.Label
        Me.Pper1 = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Apod = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Pcode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Pper = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PrtTeka = New System.Windows.Forms.CheckBox
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Apod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pcode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(609, 218)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 11
        Me.Epilbut.Text = "Επιλογή"
        Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'Eidos
        '
        Me.Eidos.BackColor = System.Drawing.SystemColors.Window
        Me.Eidos.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eidos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eidos.Items.AddRange(New Object() {"Κανονική", "Επανυποβολή", "Συμπληρωματική"})
        Me.Eidos.Location = New System.Drawing.Point(195, 215)
        Me.Eidos.Name = "Eidos"
        Me.Eidos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eidos.Size = New System.Drawing.Size(141, 24)
        Me.Eidos.TabIndex = 11
        '
        'Apod1
        '
        Me.Apod1.BackColor = System.Drawing.SystemColors.Window
        Me.Apod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Apod1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Apod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apod.SetIndex(Me.Apod1, CType(1, Short))
        Me.Apod1.Items.AddRange(New Object() {"Τακτικές", "Αναδρομικά"})
        Me.Apod1.Location = New System.Drawing.Point(318, 191)
        Me.Apod1.Name = "Apod1"
        Me.Apod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apod1.Size = New System.Drawing.Size(117, 24)
        Me.Apod1.TabIndex = 10
        '
        'Pcode0
        '
        Me.Pcode0.AcceptsReturn = True
        Me.Pcode0.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pcode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode.SetIndex(Me.Pcode0, CType(0, Short))
        Me.Pcode0.Location = New System.Drawing.Point(195, 108)
        Me.Pcode0.MaxLength = 10
        Me.Pcode0.Name = "Pcode0"
        Me.Pcode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode0.Size = New System.Drawing.Size(99, 15)
        Me.Pcode0.TabIndex = 3
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(175, 129)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 14
        Me.Find3.TabStop = False
        '
        'Pcode1
        '
        Me.Pcode1.AcceptsReturn = True
        Me.Pcode1.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pcode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode.SetIndex(Me.Pcode1, CType(1, Short))
        Me.Pcode1.Location = New System.Drawing.Point(195, 129)
        Me.Pcode1.MaxLength = 10
        Me.Pcode1.Name = "Pcode1"
        Me.Pcode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode1.Size = New System.Drawing.Size(99, 15)
        Me.Pcode1.TabIndex = 4
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(175, 108)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 13
        Me.Find2.TabStop = False
        '
        'Pcode2
        '
        Me.Pcode2.AcceptsReturn = True
        Me.Pcode2.BackColor = System.Drawing.SystemColors.Window
        Me.Pcode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pcode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pcode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pcode.SetIndex(Me.Pcode2, CType(2, Short))
        Me.Pcode2.Location = New System.Drawing.Point(195, 150)
        Me.Pcode2.MaxLength = 10
        Me.Pcode2.Name = "Pcode2"
        Me.Pcode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pcode2.Size = New System.Drawing.Size(99, 15)
        Me.Pcode2.TabIndex = 5
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(195, 87)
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
        Me.Find1.Location = New System.Drawing.Point(175, 66)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 12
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
        Me.Ccode1.Location = New System.Drawing.Point(195, 66)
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
        Me.Find0.Location = New System.Drawing.Point(175, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 11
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
        Me.Ccode0.Location = New System.Drawing.Point(195, 45)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(241, 171)
        Me.Mon.MaxLength = 4
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 8
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(195, 171)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 7
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Apod0
        '
        Me.Apod0.BackColor = System.Drawing.SystemColors.Window
        Me.Apod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Apod0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Apod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apod.SetIndex(Me.Apod0, CType(0, Short))
        Me.Apod0.Items.AddRange(New Object() {"Τακτικές", "Αναδρομικά"})
        Me.Apod0.Location = New System.Drawing.Point(195, 191)
        Me.Apod0.Name = "Apod0"
        Me.Apod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apod0.Size = New System.Drawing.Size(117, 24)
        Me.Apod0.TabIndex = 9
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
        Me.Tools.Size = New System.Drawing.Size(693, 25)
        Me.Tools.TabIndex = 15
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
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 217)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(169, 18)
        Me.Lbl11.TabIndex = 28
        Me.Lbl11.Text = "Είδος Δήλωσης:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 108)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(169, 18)
        Me.Lbl6.TabIndex = 27
        Me.Lbl6.Text = "Από Οικ/μικό Έργο:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 129)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(169, 18)
        Me.Lbl5.TabIndex = 26
        Me.Lbl5.Text = "Έως Οικ/μικό Έργο:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 150)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(169, 18)
        Me.Lbl4.TabIndex = 25
        Me.Lbl4.Text = "Μάσκα:"
        '
        'Pper0
        '
        Me.Pper0.BackColor = System.Drawing.SystemColors.Window
        Me.Pper0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pper0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pper.SetIndex(Me.Pper0, CType(0, Short))
        Me.Pper0.Location = New System.Drawing.Point(297, 108)
        Me.Pper0.Name = "Pper0"
        Me.Pper0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pper0.Size = New System.Drawing.Size(393, 18)
        Me.Pper0.TabIndex = 24
        Me.Pper0.UseMnemonic = False
        '
        'Pper1
        '
        Me.Pper1.BackColor = System.Drawing.SystemColors.Window
        Me.Pper1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pper1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pper.SetIndex(Me.Pper1, CType(1, Short))
        Me.Pper1.Location = New System.Drawing.Point(297, 129)
        Me.Pper1.Name = "Pper1"
        Me.Pper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pper1.Size = New System.Drawing.Size(393, 18)
        Me.Pper1.TabIndex = 23
        Me.Pper1.UseMnemonic = False
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(297, 66)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 22
        Me.Cepon1.UseMnemonic = False
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(297, 45)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 21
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
        Me.Lbl2.Size = New System.Drawing.Size(169, 18)
        Me.Lbl2.TabIndex = 20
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
        Me.Lbl1.Size = New System.Drawing.Size(169, 18)
        Me.Lbl1.TabIndex = 19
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
        Me.Lbl0.Size = New System.Drawing.Size(169, 18)
        Me.Lbl0.TabIndex = 18
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 171)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(169, 18)
        Me.Lbl3.TabIndex = 17
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 194)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(169, 18)
        Me.Lbl7.TabIndex = 16
        Me.Lbl7.Text = "Από/Έως Αποδοχές:"
        '
        'PrtTeka
        '
        Me.PrtTeka.AutoSize = True
        Me.PrtTeka.Location = New System.Drawing.Point(300, 150)
        Me.PrtTeka.Name = "PrtTeka"
        Me.PrtTeka.Size = New System.Drawing.Size(115, 20)
        Me.PrtTeka.TabIndex = 6
        Me.PrtTeka.Text = "Ταμείο ΤΕΚΑ"
        Me.PrtTeka.UseVisualStyleBackColor = True
        '
        'PrtOikApd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(693, 240)
        Me.Controls.Add(Me.PrtTeka)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Eidos)
        Me.Controls.Add(Me.Apod1)
        Me.Controls.Add(Me.Pcode0)
        Me.Controls.Add(Me.Find3)
        Me.Controls.Add(Me.Pcode1)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Pcode2)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Apod0)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Pper0)
        Me.Controls.Add(Me.Pper1)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl7)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtOikApd"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αναλυτική Περιοδικής Δήλωσης Οικοδομικών Έργων"
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Apod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pcode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrtTeka As System.Windows.Forms.CheckBox
#End Region
End Class
