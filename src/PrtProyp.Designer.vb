<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtProyp
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        MdiParent = Main
        Main.Show()
		'Add any initialization after the InitializeComponent() call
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
	Public WithEvents AddRest As System.Windows.Forms.CheckBox
	Public WithEvents Oikodom As System.Windows.Forms.CheckBox
	Public WithEvents Kk19 As System.Windows.Forms.TextBox
	Public WithEvents Kk18 As System.Windows.Forms.TextBox
	Public WithEvents Kk17 As System.Windows.Forms.TextBox
	Public WithEvents Kk16 As System.Windows.Forms.TextBox
	Public WithEvents Kk15 As System.Windows.Forms.TextBox
	Public WithEvents Kk14 As System.Windows.Forms.TextBox
	Public WithEvents Kk13 As System.Windows.Forms.TextBox
	Public WithEvents Kk12 As System.Windows.Forms.TextBox
	Public WithEvents Kk11 As System.Windows.Forms.TextBox
	Public WithEvents Kk10 As System.Windows.Forms.TextBox
	Public WithEvents Kk9 As System.Windows.Forms.TextBox
	Public WithEvents Kk8 As System.Windows.Forms.TextBox
	Public WithEvents Kk7 As System.Windows.Forms.TextBox
	Public WithEvents Kk6 As System.Windows.Forms.TextBox
	Public WithEvents Kk5 As System.Windows.Forms.TextBox
	Public WithEvents Kk4 As System.Windows.Forms.TextBox
	Public WithEvents Kk3 As System.Windows.Forms.TextBox
	Public WithEvents Kk2 As System.Windows.Forms.TextBox
	Public WithEvents Kk1 As System.Windows.Forms.TextBox
	Public WithEvents Kk0 As System.Windows.Forms.TextBox
	Public WithEvents Pos As System.Windows.Forms.TextBox
	Public WithEvents CalcType As System.Windows.Forms.ComboBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents KkLekt19 As System.Windows.Forms.Label
	Public WithEvents KkLekt18 As System.Windows.Forms.Label
	Public WithEvents KkLekt17 As System.Windows.Forms.Label
	Public WithEvents KkLekt16 As System.Windows.Forms.Label
	Public WithEvents KkLekt15 As System.Windows.Forms.Label
	Public WithEvents KkLekt14 As System.Windows.Forms.Label
	Public WithEvents KkLekt13 As System.Windows.Forms.Label
	Public WithEvents KkLekt12 As System.Windows.Forms.Label
	Public WithEvents KkLekt11 As System.Windows.Forms.Label
	Public WithEvents KkLekt10 As System.Windows.Forms.Label
	Public WithEvents KkLekt9 As System.Windows.Forms.Label
	Public WithEvents KkLekt8 As System.Windows.Forms.Label
	Public WithEvents KkLekt7 As System.Windows.Forms.Label
	Public WithEvents KkLekt6 As System.Windows.Forms.Label
	Public WithEvents KkLekt5 As System.Windows.Forms.Label
	Public WithEvents KkLekt4 As System.Windows.Forms.Label
	Public WithEvents KkLekt3 As System.Windows.Forms.Label
	Public WithEvents KkLekt2 As System.Windows.Forms.Label
	Public WithEvents KkLekt1 As System.Windows.Forms.Label
	Public WithEvents KkLekt0 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Kk As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents KkLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtProyp))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.AddRest = New System.Windows.Forms.CheckBox
        Me.Oikodom = New System.Windows.Forms.CheckBox
        Me.Kk19 = New System.Windows.Forms.TextBox
        Me.Kk18 = New System.Windows.Forms.TextBox
        Me.Kk17 = New System.Windows.Forms.TextBox
        Me.Kk16 = New System.Windows.Forms.TextBox
        Me.Kk15 = New System.Windows.Forms.TextBox
        Me.Kk14 = New System.Windows.Forms.TextBox
        Me.Kk13 = New System.Windows.Forms.TextBox
        Me.Kk12 = New System.Windows.Forms.TextBox
        Me.Kk11 = New System.Windows.Forms.TextBox
        Me.Kk10 = New System.Windows.Forms.TextBox
        Me.Kk9 = New System.Windows.Forms.TextBox
        Me.Kk8 = New System.Windows.Forms.TextBox
        Me.Kk7 = New System.Windows.Forms.TextBox
        Me.Kk6 = New System.Windows.Forms.TextBox
        Me.Kk5 = New System.Windows.Forms.TextBox
        Me.Kk4 = New System.Windows.Forms.TextBox
        Me.Kk3 = New System.Windows.Forms.TextBox
        Me.Kk2 = New System.Windows.Forms.TextBox
        Me.Kk1 = New System.Windows.Forms.TextBox
        Me.Kk0 = New System.Windows.Forms.TextBox
        Me.Pos = New System.Windows.Forms.TextBox
        Me.CalcType = New System.Windows.Forms.ComboBox
        Me.Ccode0 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode1 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Ccode2 = New System.Windows.Forms.TextBox
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.KkLekt19 = New System.Windows.Forms.Label
        Me.KkLekt18 = New System.Windows.Forms.Label
        Me.KkLekt17 = New System.Windows.Forms.Label
        Me.KkLekt16 = New System.Windows.Forms.Label
        Me.KkLekt15 = New System.Windows.Forms.Label
        Me.KkLekt14 = New System.Windows.Forms.Label
        Me.KkLekt13 = New System.Windows.Forms.Label
        Me.KkLekt12 = New System.Windows.Forms.Label
        Me.KkLekt11 = New System.Windows.Forms.Label
        Me.KkLekt10 = New System.Windows.Forms.Label
        Me.KkLekt9 = New System.Windows.Forms.Label
        Me.KkLekt8 = New System.Windows.Forms.Label
        Me.KkLekt7 = New System.Windows.Forms.Label
        Me.KkLekt6 = New System.Windows.Forms.Label
        Me.KkLekt5 = New System.Windows.Forms.Label
        Me.KkLekt4 = New System.Windows.Forms.Label
        Me.KkLekt3 = New System.Windows.Forms.Label
        Me.KkLekt2 = New System.Windows.Forms.Label
        Me.KkLekt1 = New System.Windows.Forms.Label
        Me.KkLekt0 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Cepon0 = New System.Windows.Forms.Label
        Me.Cepon1 = New System.Windows.Forms.Label
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Kk = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.KkLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Kk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KkLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AddRest
        '
        Me.AddRest.BackColor = System.Drawing.SystemColors.Control
        Me.AddRest.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddRest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddRest.Location = New System.Drawing.Point(204, 362)
        Me.AddRest.Name = "AddRest"
        Me.AddRest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddRest.Size = New System.Drawing.Size(308, 18)
        Me.AddRest.TabIndex = 26
        Me.AddRest.Text = "Άθροισμα Πριμ/Ισολογισμού"
        Me.AddRest.UseVisualStyleBackColor = False
        '
        'Oikodom
        '
        Me.Oikodom.BackColor = System.Drawing.SystemColors.Control
        Me.Oikodom.Cursor = System.Windows.Forms.Cursors.Default
        Me.Oikodom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Oikodom.Location = New System.Drawing.Point(279, 87)
        Me.Oikodom.Name = "Oikodom"
        Me.Oikodom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oikodom.Size = New System.Drawing.Size(179, 18)
        Me.Oikodom.TabIndex = 3
        Me.Oikodom.Text = "Εκτύπωση Οικοδόμων"
        Me.Oikodom.UseVisualStyleBackColor = False
        '
        'Kk19
        '
        Me.Kk19.AcceptsReturn = True
        Me.Kk19.BackColor = System.Drawing.SystemColors.Window
        Me.Kk19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk19, CType(19, Short))
        Me.Kk19.Location = New System.Drawing.Point(462, 339)
        Me.Kk19.MaxLength = 6
        Me.Kk19.Name = "Kk19"
        Me.Kk19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk19.Size = New System.Drawing.Size(50, 15)
        Me.Kk19.TabIndex = 24
        Me.Kk19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk18
        '
        Me.Kk18.AcceptsReturn = True
        Me.Kk18.BackColor = System.Drawing.SystemColors.Window
        Me.Kk18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk18, CType(18, Short))
        Me.Kk18.Location = New System.Drawing.Point(462, 318)
        Me.Kk18.MaxLength = 6
        Me.Kk18.Name = "Kk18"
        Me.Kk18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk18.Size = New System.Drawing.Size(50, 15)
        Me.Kk18.TabIndex = 23
        Me.Kk18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk17
        '
        Me.Kk17.AcceptsReturn = True
        Me.Kk17.BackColor = System.Drawing.SystemColors.Window
        Me.Kk17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk17, CType(17, Short))
        Me.Kk17.Location = New System.Drawing.Point(462, 297)
        Me.Kk17.MaxLength = 6
        Me.Kk17.Name = "Kk17"
        Me.Kk17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk17.Size = New System.Drawing.Size(50, 15)
        Me.Kk17.TabIndex = 22
        Me.Kk17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk16
        '
        Me.Kk16.AcceptsReturn = True
        Me.Kk16.BackColor = System.Drawing.SystemColors.Window
        Me.Kk16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk16, CType(16, Short))
        Me.Kk16.Location = New System.Drawing.Point(462, 276)
        Me.Kk16.MaxLength = 6
        Me.Kk16.Name = "Kk16"
        Me.Kk16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk16.Size = New System.Drawing.Size(50, 15)
        Me.Kk16.TabIndex = 21
        Me.Kk16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk15
        '
        Me.Kk15.AcceptsReturn = True
        Me.Kk15.BackColor = System.Drawing.SystemColors.Window
        Me.Kk15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk15, CType(15, Short))
        Me.Kk15.Location = New System.Drawing.Point(462, 255)
        Me.Kk15.MaxLength = 6
        Me.Kk15.Name = "Kk15"
        Me.Kk15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk15.Size = New System.Drawing.Size(50, 15)
        Me.Kk15.TabIndex = 20
        Me.Kk15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk14
        '
        Me.Kk14.AcceptsReturn = True
        Me.Kk14.BackColor = System.Drawing.SystemColors.Window
        Me.Kk14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk14, CType(14, Short))
        Me.Kk14.Location = New System.Drawing.Point(462, 234)
        Me.Kk14.MaxLength = 6
        Me.Kk14.Name = "Kk14"
        Me.Kk14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk14.Size = New System.Drawing.Size(50, 15)
        Me.Kk14.TabIndex = 19
        Me.Kk14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk13
        '
        Me.Kk13.AcceptsReturn = True
        Me.Kk13.BackColor = System.Drawing.SystemColors.Window
        Me.Kk13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk13, CType(13, Short))
        Me.Kk13.Location = New System.Drawing.Point(462, 213)
        Me.Kk13.MaxLength = 6
        Me.Kk13.Name = "Kk13"
        Me.Kk13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk13.Size = New System.Drawing.Size(50, 15)
        Me.Kk13.TabIndex = 18
        Me.Kk13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk12
        '
        Me.Kk12.AcceptsReturn = True
        Me.Kk12.BackColor = System.Drawing.SystemColors.Window
        Me.Kk12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk12, CType(12, Short))
        Me.Kk12.Location = New System.Drawing.Point(462, 192)
        Me.Kk12.MaxLength = 6
        Me.Kk12.Name = "Kk12"
        Me.Kk12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk12.Size = New System.Drawing.Size(50, 15)
        Me.Kk12.TabIndex = 17
        Me.Kk12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk11
        '
        Me.Kk11.AcceptsReturn = True
        Me.Kk11.BackColor = System.Drawing.SystemColors.Window
        Me.Kk11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk11, CType(11, Short))
        Me.Kk11.Location = New System.Drawing.Point(462, 171)
        Me.Kk11.MaxLength = 6
        Me.Kk11.Name = "Kk11"
        Me.Kk11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk11.Size = New System.Drawing.Size(50, 15)
        Me.Kk11.TabIndex = 16
        Me.Kk11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk10
        '
        Me.Kk10.AcceptsReturn = True
        Me.Kk10.BackColor = System.Drawing.SystemColors.Window
        Me.Kk10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk10, CType(10, Short))
        Me.Kk10.Location = New System.Drawing.Point(462, 150)
        Me.Kk10.MaxLength = 6
        Me.Kk10.Name = "Kk10"
        Me.Kk10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk10.Size = New System.Drawing.Size(50, 15)
        Me.Kk10.TabIndex = 15
        Me.Kk10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk9
        '
        Me.Kk9.AcceptsReturn = True
        Me.Kk9.BackColor = System.Drawing.SystemColors.Window
        Me.Kk9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk9, CType(9, Short))
        Me.Kk9.Location = New System.Drawing.Point(204, 339)
        Me.Kk9.MaxLength = 6
        Me.Kk9.Name = "Kk9"
        Me.Kk9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk9.Size = New System.Drawing.Size(50, 15)
        Me.Kk9.TabIndex = 14
        Me.Kk9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk8
        '
        Me.Kk8.AcceptsReturn = True
        Me.Kk8.BackColor = System.Drawing.SystemColors.Window
        Me.Kk8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk8, CType(8, Short))
        Me.Kk8.Location = New System.Drawing.Point(204, 318)
        Me.Kk8.MaxLength = 6
        Me.Kk8.Name = "Kk8"
        Me.Kk8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk8.Size = New System.Drawing.Size(50, 15)
        Me.Kk8.TabIndex = 13
        Me.Kk8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk7
        '
        Me.Kk7.AcceptsReturn = True
        Me.Kk7.BackColor = System.Drawing.SystemColors.Window
        Me.Kk7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk7, CType(7, Short))
        Me.Kk7.Location = New System.Drawing.Point(204, 297)
        Me.Kk7.MaxLength = 6
        Me.Kk7.Name = "Kk7"
        Me.Kk7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk7.Size = New System.Drawing.Size(50, 15)
        Me.Kk7.TabIndex = 12
        Me.Kk7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk6
        '
        Me.Kk6.AcceptsReturn = True
        Me.Kk6.BackColor = System.Drawing.SystemColors.Window
        Me.Kk6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk6, CType(6, Short))
        Me.Kk6.Location = New System.Drawing.Point(204, 276)
        Me.Kk6.MaxLength = 6
        Me.Kk6.Name = "Kk6"
        Me.Kk6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk6.Size = New System.Drawing.Size(50, 15)
        Me.Kk6.TabIndex = 11
        Me.Kk6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk5
        '
        Me.Kk5.AcceptsReturn = True
        Me.Kk5.BackColor = System.Drawing.SystemColors.Window
        Me.Kk5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk5, CType(5, Short))
        Me.Kk5.Location = New System.Drawing.Point(204, 255)
        Me.Kk5.MaxLength = 6
        Me.Kk5.Name = "Kk5"
        Me.Kk5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk5.Size = New System.Drawing.Size(50, 15)
        Me.Kk5.TabIndex = 10
        Me.Kk5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk4
        '
        Me.Kk4.AcceptsReturn = True
        Me.Kk4.BackColor = System.Drawing.SystemColors.Window
        Me.Kk4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk4, CType(4, Short))
        Me.Kk4.Location = New System.Drawing.Point(204, 234)
        Me.Kk4.MaxLength = 6
        Me.Kk4.Name = "Kk4"
        Me.Kk4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk4.Size = New System.Drawing.Size(50, 15)
        Me.Kk4.TabIndex = 9
        Me.Kk4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk3
        '
        Me.Kk3.AcceptsReturn = True
        Me.Kk3.BackColor = System.Drawing.SystemColors.Window
        Me.Kk3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk3, CType(3, Short))
        Me.Kk3.Location = New System.Drawing.Point(204, 213)
        Me.Kk3.MaxLength = 6
        Me.Kk3.Name = "Kk3"
        Me.Kk3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk3.Size = New System.Drawing.Size(50, 15)
        Me.Kk3.TabIndex = 8
        Me.Kk3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk2
        '
        Me.Kk2.AcceptsReturn = True
        Me.Kk2.BackColor = System.Drawing.SystemColors.Window
        Me.Kk2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk2, CType(2, Short))
        Me.Kk2.Location = New System.Drawing.Point(204, 192)
        Me.Kk2.MaxLength = 6
        Me.Kk2.Name = "Kk2"
        Me.Kk2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk2.Size = New System.Drawing.Size(50, 15)
        Me.Kk2.TabIndex = 7
        Me.Kk2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk1
        '
        Me.Kk1.AcceptsReturn = True
        Me.Kk1.BackColor = System.Drawing.SystemColors.Window
        Me.Kk1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk1, CType(1, Short))
        Me.Kk1.Location = New System.Drawing.Point(204, 171)
        Me.Kk1.MaxLength = 6
        Me.Kk1.Name = "Kk1"
        Me.Kk1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk1.Size = New System.Drawing.Size(50, 15)
        Me.Kk1.TabIndex = 6
        Me.Kk1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Kk0
        '
        Me.Kk0.AcceptsReturn = True
        Me.Kk0.BackColor = System.Drawing.SystemColors.Window
        Me.Kk0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kk0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kk0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kk.SetIndex(Me.Kk0, CType(0, Short))
        Me.Kk0.Location = New System.Drawing.Point(204, 150)
        Me.Kk0.MaxLength = 6
        Me.Kk0.Name = "Kk0"
        Me.Kk0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kk0.Size = New System.Drawing.Size(50, 15)
        Me.Kk0.TabIndex = 5
        Me.Kk0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pos
        '
        Me.Pos.AcceptsReturn = True
        Me.Pos.BackColor = System.Drawing.SystemColors.Window
        Me.Pos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pos.Location = New System.Drawing.Point(247, 108)
        Me.Pos.MaxLength = 6
        Me.Pos.Name = "Pos"
        Me.Pos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pos.Size = New System.Drawing.Size(50, 15)
        Me.Pos.TabIndex = 4
        Me.Pos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CalcType
        '
        Me.CalcType.BackColor = System.Drawing.SystemColors.Window
        Me.CalcType.Cursor = System.Windows.Forms.Cursors.Default
        Me.CalcType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CalcType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CalcType.Items.AddRange(New Object() {"Μικτά", "Καθαρά"})
        Me.CalcType.Location = New System.Drawing.Point(114, 359)
        Me.CalcType.Name = "CalcType"
        Me.CalcType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcType.Size = New System.Drawing.Size(82, 24)
        Me.CalcType.TabIndex = 25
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
        Me.Find0.TabIndex = 28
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
        Me.Find1.TabIndex = 27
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
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(672, 43)
        Me.Tools.TabIndex = 29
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
        Me.Button2.ToolTipText = "Προηγούμενη Σελίδα"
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
        Me.Button3.ToolTipText = "Επόμενη Σελίδα"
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
        'KkLekt19
        '
        Me.KkLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt19, CType(19, Short))
        Me.KkLekt19.Location = New System.Drawing.Point(261, 339)
        Me.KkLekt19.Name = "KkLekt19"
        Me.KkLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt19.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt19.TabIndex = 57
        '
        'KkLekt18
        '
        Me.KkLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt18, CType(18, Short))
        Me.KkLekt18.Location = New System.Drawing.Point(261, 318)
        Me.KkLekt18.Name = "KkLekt18"
        Me.KkLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt18.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt18.TabIndex = 56
        '
        'KkLekt17
        '
        Me.KkLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt17, CType(17, Short))
        Me.KkLekt17.Location = New System.Drawing.Point(261, 297)
        Me.KkLekt17.Name = "KkLekt17"
        Me.KkLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt17.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt17.TabIndex = 55
        '
        'KkLekt16
        '
        Me.KkLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt16, CType(16, Short))
        Me.KkLekt16.Location = New System.Drawing.Point(261, 276)
        Me.KkLekt16.Name = "KkLekt16"
        Me.KkLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt16.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt16.TabIndex = 54
        '
        'KkLekt15
        '
        Me.KkLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt15, CType(15, Short))
        Me.KkLekt15.Location = New System.Drawing.Point(261, 255)
        Me.KkLekt15.Name = "KkLekt15"
        Me.KkLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt15.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt15.TabIndex = 53
        '
        'KkLekt14
        '
        Me.KkLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt14, CType(14, Short))
        Me.KkLekt14.Location = New System.Drawing.Point(261, 234)
        Me.KkLekt14.Name = "KkLekt14"
        Me.KkLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt14.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt14.TabIndex = 52
        '
        'KkLekt13
        '
        Me.KkLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt13, CType(13, Short))
        Me.KkLekt13.Location = New System.Drawing.Point(261, 213)
        Me.KkLekt13.Name = "KkLekt13"
        Me.KkLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt13.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt13.TabIndex = 51
        '
        'KkLekt12
        '
        Me.KkLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt12, CType(12, Short))
        Me.KkLekt12.Location = New System.Drawing.Point(261, 192)
        Me.KkLekt12.Name = "KkLekt12"
        Me.KkLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt12.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt12.TabIndex = 50
        '
        'KkLekt11
        '
        Me.KkLekt11.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt11, CType(11, Short))
        Me.KkLekt11.Location = New System.Drawing.Point(261, 171)
        Me.KkLekt11.Name = "KkLekt11"
        Me.KkLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt11.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt11.TabIndex = 49
        '
        'KkLekt10
        '
        Me.KkLekt10.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt10, CType(10, Short))
        Me.KkLekt10.Location = New System.Drawing.Point(261, 150)
        Me.KkLekt10.Name = "KkLekt10"
        Me.KkLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt10.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt10.TabIndex = 48
        '
        'KkLekt9
        '
        Me.KkLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt9, CType(9, Short))
        Me.KkLekt9.Location = New System.Drawing.Point(3, 339)
        Me.KkLekt9.Name = "KkLekt9"
        Me.KkLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt9.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt9.TabIndex = 47
        '
        'KkLekt8
        '
        Me.KkLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt8, CType(8, Short))
        Me.KkLekt8.Location = New System.Drawing.Point(3, 318)
        Me.KkLekt8.Name = "KkLekt8"
        Me.KkLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt8.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt8.TabIndex = 46
        '
        'KkLekt7
        '
        Me.KkLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt7, CType(7, Short))
        Me.KkLekt7.Location = New System.Drawing.Point(3, 297)
        Me.KkLekt7.Name = "KkLekt7"
        Me.KkLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt7.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt7.TabIndex = 45
        '
        'KkLekt6
        '
        Me.KkLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt6, CType(6, Short))
        Me.KkLekt6.Location = New System.Drawing.Point(3, 276)
        Me.KkLekt6.Name = "KkLekt6"
        Me.KkLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt6.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt6.TabIndex = 44
        '
        'KkLekt5
        '
        Me.KkLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt5, CType(5, Short))
        Me.KkLekt5.Location = New System.Drawing.Point(3, 255)
        Me.KkLekt5.Name = "KkLekt5"
        Me.KkLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt5.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt5.TabIndex = 43
        '
        'KkLekt4
        '
        Me.KkLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt4, CType(4, Short))
        Me.KkLekt4.Location = New System.Drawing.Point(3, 234)
        Me.KkLekt4.Name = "KkLekt4"
        Me.KkLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt4.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt4.TabIndex = 42
        '
        'KkLekt3
        '
        Me.KkLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt3, CType(3, Short))
        Me.KkLekt3.Location = New System.Drawing.Point(3, 213)
        Me.KkLekt3.Name = "KkLekt3"
        Me.KkLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt3.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt3.TabIndex = 41
        '
        'KkLekt2
        '
        Me.KkLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt2, CType(2, Short))
        Me.KkLekt2.Location = New System.Drawing.Point(3, 192)
        Me.KkLekt2.Name = "KkLekt2"
        Me.KkLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt2.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt2.TabIndex = 40
        '
        'KkLekt1
        '
        Me.KkLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt1, CType(1, Short))
        Me.KkLekt1.Location = New System.Drawing.Point(3, 171)
        Me.KkLekt1.Name = "KkLekt1"
        Me.KkLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt1.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt1.TabIndex = 39
        '
        'KkLekt0
        '
        Me.KkLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.KkLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.KkLekt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KkLekt.SetIndex(Me.KkLekt0, CType(0, Short))
        Me.KkLekt0.Location = New System.Drawing.Point(3, 150)
        Me.KkLekt0.Name = "KkLekt0"
        Me.KkLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KkLekt0.Size = New System.Drawing.Size(197, 18)
        Me.KkLekt0.TabIndex = 38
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
        Me.Lbl5.Size = New System.Drawing.Size(509, 18)
        Me.Lbl5.TabIndex = 37
        Me.Lbl5.Text = "% Μη συμβασιούχων εργαζομένων / Κέντρο κόστους"
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 108)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(238, 18)
        Me.Lbl4.TabIndex = 36
        Me.Lbl4.Text = "% Συμβασιούχων Εργαζομένων:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 362)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(108, 18)
        Me.Lbl3.TabIndex = 35
        Me.Lbl3.Text = "Υπολογισμός:"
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
        Me.Lbl0.TabIndex = 34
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
        Me.Lbl1.TabIndex = 33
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
        Me.Lbl2.TabIndex = 32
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
        Me.Cepon0.TabIndex = 31
        Me.Cepon0.UseMnemonic = False
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(276, 64)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 30
        Me.Cepon1.UseMnemonic = False
        '
        'PrtProyp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 384)
        Me.Controls.Add(Me.AddRest)
        Me.Controls.Add(Me.Oikodom)
        Me.Controls.Add(Me.Kk19)
        Me.Controls.Add(Me.Kk18)
        Me.Controls.Add(Me.Kk17)
        Me.Controls.Add(Me.Kk16)
        Me.Controls.Add(Me.Kk15)
        Me.Controls.Add(Me.Kk14)
        Me.Controls.Add(Me.Kk13)
        Me.Controls.Add(Me.Kk12)
        Me.Controls.Add(Me.Kk11)
        Me.Controls.Add(Me.Kk10)
        Me.Controls.Add(Me.Kk9)
        Me.Controls.Add(Me.Kk8)
        Me.Controls.Add(Me.Kk7)
        Me.Controls.Add(Me.Kk6)
        Me.Controls.Add(Me.Kk5)
        Me.Controls.Add(Me.Kk4)
        Me.Controls.Add(Me.Kk3)
        Me.Controls.Add(Me.Kk2)
        Me.Controls.Add(Me.Kk1)
        Me.Controls.Add(Me.Kk0)
        Me.Controls.Add(Me.Pos)
        Me.Controls.Add(Me.CalcType)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.KkLekt19)
        Me.Controls.Add(Me.KkLekt18)
        Me.Controls.Add(Me.KkLekt17)
        Me.Controls.Add(Me.KkLekt16)
        Me.Controls.Add(Me.KkLekt15)
        Me.Controls.Add(Me.KkLekt14)
        Me.Controls.Add(Me.KkLekt13)
        Me.Controls.Add(Me.KkLekt12)
        Me.Controls.Add(Me.KkLekt11)
        Me.Controls.Add(Me.KkLekt10)
        Me.Controls.Add(Me.KkLekt9)
        Me.Controls.Add(Me.KkLekt8)
        Me.Controls.Add(Me.KkLekt7)
        Me.Controls.Add(Me.KkLekt6)
        Me.Controls.Add(Me.KkLekt5)
        Me.Controls.Add(Me.KkLekt4)
        Me.Controls.Add(Me.KkLekt3)
        Me.Controls.Add(Me.KkLekt2)
        Me.Controls.Add(Me.KkLekt1)
        Me.Controls.Add(Me.KkLekt0)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Cepon1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "PrtProyp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Προϋπολογιστική Μισθοδοσία"
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Kk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KkLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
