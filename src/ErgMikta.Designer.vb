<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgMikta
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
	Public WithEvents CalcBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents WeisfAll As System.Windows.Forms.TextBox
	Public WithEvents Wergaz11 As System.Windows.Forms.TextBox
	Public WithEvents Wergod11 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz10 As System.Windows.Forms.TextBox
	Public WithEvents Wergod10 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz9 As System.Windows.Forms.TextBox
	Public WithEvents Wergod9 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz8 As System.Windows.Forms.TextBox
	Public WithEvents Wergod8 As System.Windows.Forms.TextBox
	Public WithEvents Wplhr As System.Windows.Forms.TextBox
	Public WithEvents Wkostos As System.Windows.Forms.TextBox
	Public WithEvents Wmee As System.Windows.Forms.TextBox
	Public WithEvents Weee As System.Windows.Forms.TextBox
	Public WithEvents Wforos As System.Windows.Forms.TextBox
	Public WithEvents Woga1 As System.Windows.Forms.TextBox
	Public WithEvents Woga0 As System.Windows.Forms.TextBox
	Public WithEvents Wxart1 As System.Windows.Forms.TextBox
	Public WithEvents Wxart0 As System.Windows.Forms.TextBox
	Public WithEvents Wergod7 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz7 As System.Windows.Forms.TextBox
	Public WithEvents Wergod6 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz6 As System.Windows.Forms.TextBox
	Public WithEvents Wergod5 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz5 As System.Windows.Forms.TextBox
	Public WithEvents Wergod4 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz4 As System.Windows.Forms.TextBox
	Public WithEvents Wergod3 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz3 As System.Windows.Forms.TextBox
	Public WithEvents Wergod2 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz2 As System.Windows.Forms.TextBox
	Public WithEvents Wergod1 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz1 As System.Windows.Forms.TextBox
	Public WithEvents Wergod0 As System.Windows.Forms.TextBox
	Public WithEvents Wergaz0 As System.Windows.Forms.TextBox
	Public WithEvents Wmikta As System.Windows.Forms.TextBox
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl19 As System.Windows.Forms.Label
	Public WithEvents Lbl20 As System.Windows.Forms.Label
	Public WithEvents Lbl18 As System.Windows.Forms.Label
	Public WithEvents Lbl17 As System.Windows.Forms.Label
	Public WithEvents Lbl16 As System.Windows.Forms.Label
	Public WithEvents Lbl15 As System.Windows.Forms.Label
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
	Public WithEvents Frm As System.Windows.Forms.GroupBox
	Public WithEvents Wkath As System.Windows.Forms.TextBox
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Wergaz As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Wergod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Woga As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Wxart As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CalcBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Frm = New System.Windows.Forms.GroupBox()
        Me.WeisfAll = New System.Windows.Forms.TextBox()
        Me.Wergaz11 = New System.Windows.Forms.TextBox()
        Me.Wergod11 = New System.Windows.Forms.TextBox()
        Me.Wergaz10 = New System.Windows.Forms.TextBox()
        Me.Wergod10 = New System.Windows.Forms.TextBox()
        Me.Wergaz9 = New System.Windows.Forms.TextBox()
        Me.Wergod9 = New System.Windows.Forms.TextBox()
        Me.Wergaz8 = New System.Windows.Forms.TextBox()
        Me.Wergod8 = New System.Windows.Forms.TextBox()
        Me.Wplhr = New System.Windows.Forms.TextBox()
        Me.Wkostos = New System.Windows.Forms.TextBox()
        Me.Wmee = New System.Windows.Forms.TextBox()
        Me.Weee = New System.Windows.Forms.TextBox()
        Me.Wforos = New System.Windows.Forms.TextBox()
        Me.Woga1 = New System.Windows.Forms.TextBox()
        Me.Woga0 = New System.Windows.Forms.TextBox()
        Me.Wxart1 = New System.Windows.Forms.TextBox()
        Me.Wxart0 = New System.Windows.Forms.TextBox()
        Me.Wergod7 = New System.Windows.Forms.TextBox()
        Me.Wergaz7 = New System.Windows.Forms.TextBox()
        Me.Wergod6 = New System.Windows.Forms.TextBox()
        Me.Wergaz6 = New System.Windows.Forms.TextBox()
        Me.Wergod5 = New System.Windows.Forms.TextBox()
        Me.Wergaz5 = New System.Windows.Forms.TextBox()
        Me.Wergod4 = New System.Windows.Forms.TextBox()
        Me.Wergaz4 = New System.Windows.Forms.TextBox()
        Me.Wergod3 = New System.Windows.Forms.TextBox()
        Me.Wergaz3 = New System.Windows.Forms.TextBox()
        Me.Wergod2 = New System.Windows.Forms.TextBox()
        Me.Wergaz2 = New System.Windows.Forms.TextBox()
        Me.Wergod1 = New System.Windows.Forms.TextBox()
        Me.Wergaz1 = New System.Windows.Forms.TextBox()
        Me.Wergod0 = New System.Windows.Forms.TextBox()
        Me.Wergaz0 = New System.Windows.Forms.TextBox()
        Me.Wmikta = New System.Windows.Forms.TextBox()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Wkath = New System.Windows.Forms.TextBox()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Wergaz = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Wergod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Woga = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Wxart = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frm.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wergaz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wergod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Woga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Wxart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CalcBut
        '
        Me.CalcBut.BackColor = System.Drawing.SystemColors.Control
        Me.CalcBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CalcBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CalcBut.Location = New System.Drawing.Point(3, 465)
        Me.CalcBut.Name = "CalcBut"
        Me.CalcBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CalcBut.Size = New System.Drawing.Size(88, 22)
        Me.CalcBut.TabIndex = 45
        Me.CalcBut.Text = "Υπολ/σμός"
        Me.ToolTip1.SetToolTip(Me.CalcBut, "Υπολογισμός μικτών αποδοχών απο καθαρές αποδοχές ")
        Me.CalcBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(90, 465)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 62
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Frm
        '
        Me.Frm.BackColor = System.Drawing.SystemColors.Control
        Me.Frm.Controls.Add(Me.WeisfAll)
        Me.Frm.Controls.Add(Me.Wergaz11)
        Me.Frm.Controls.Add(Me.Wergod11)
        Me.Frm.Controls.Add(Me.Wergaz10)
        Me.Frm.Controls.Add(Me.Wergod10)
        Me.Frm.Controls.Add(Me.Wergaz9)
        Me.Frm.Controls.Add(Me.Wergod9)
        Me.Frm.Controls.Add(Me.Wergaz8)
        Me.Frm.Controls.Add(Me.Wergod8)
        Me.Frm.Controls.Add(Me.Wplhr)
        Me.Frm.Controls.Add(Me.Wkostos)
        Me.Frm.Controls.Add(Me.Wmee)
        Me.Frm.Controls.Add(Me.Weee)
        Me.Frm.Controls.Add(Me.Wforos)
        Me.Frm.Controls.Add(Me.Woga1)
        Me.Frm.Controls.Add(Me.Woga0)
        Me.Frm.Controls.Add(Me.Wxart1)
        Me.Frm.Controls.Add(Me.Wxart0)
        Me.Frm.Controls.Add(Me.Wergod7)
        Me.Frm.Controls.Add(Me.Wergaz7)
        Me.Frm.Controls.Add(Me.Wergod6)
        Me.Frm.Controls.Add(Me.Wergaz6)
        Me.Frm.Controls.Add(Me.Wergod5)
        Me.Frm.Controls.Add(Me.Wergaz5)
        Me.Frm.Controls.Add(Me.Wergod4)
        Me.Frm.Controls.Add(Me.Wergaz4)
        Me.Frm.Controls.Add(Me.Wergod3)
        Me.Frm.Controls.Add(Me.Wergaz3)
        Me.Frm.Controls.Add(Me.Wergod2)
        Me.Frm.Controls.Add(Me.Wergaz2)
        Me.Frm.Controls.Add(Me.Wergod1)
        Me.Frm.Controls.Add(Me.Wergaz1)
        Me.Frm.Controls.Add(Me.Wergod0)
        Me.Frm.Controls.Add(Me.Wergaz0)
        Me.Frm.Controls.Add(Me.Wmikta)
        Me.Frm.Controls.Add(Me.Lbl14)
        Me.Frm.Controls.Add(Me.Lbl13)
        Me.Frm.Controls.Add(Me.Lbl12)
        Me.Frm.Controls.Add(Me.Lbl11)
        Me.Frm.Controls.Add(Me.Lbl19)
        Me.Frm.Controls.Add(Me.Lbl20)
        Me.Frm.Controls.Add(Me.Lbl18)
        Me.Frm.Controls.Add(Me.Lbl17)
        Me.Frm.Controls.Add(Me.Lbl16)
        Me.Frm.Controls.Add(Me.Lbl15)
        Me.Frm.Controls.Add(Me.Lbl10)
        Me.Frm.Controls.Add(Me.Lbl9)
        Me.Frm.Controls.Add(Me.Lbl8)
        Me.Frm.Controls.Add(Me.Lbl7)
        Me.Frm.Controls.Add(Me.Lbl6)
        Me.Frm.Controls.Add(Me.Lbl5)
        Me.Frm.Controls.Add(Me.Lbl4)
        Me.Frm.Controls.Add(Me.Lbl3)
        Me.Frm.Controls.Add(Me.Lbl2)
        Me.Frm.Controls.Add(Me.Lbl1)
        Me.Frm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Frm.Location = New System.Drawing.Point(3, 25)
        Me.Frm.Name = "Frm"
        Me.Frm.Padding = New System.Windows.Forms.Padding(0)
        Me.Frm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frm.Size = New System.Drawing.Size(511, 439)
        Me.Frm.TabIndex = 61
        Me.Frm.TabStop = False
        Me.Frm.Text = "Αποτελέσματα Υπολογισμού"
        '
        'WeisfAll
        '
        Me.WeisfAll.AcceptsReturn = True
        Me.WeisfAll.BackColor = System.Drawing.SystemColors.Window
        Me.WeisfAll.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.WeisfAll.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.WeisfAll.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WeisfAll.Location = New System.Drawing.Point(408, 355)
        Me.WeisfAll.MaxLength = 10
        Me.WeisfAll.Name = "WeisfAll"
        Me.WeisfAll.ReadOnly = True
        Me.WeisfAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WeisfAll.Size = New System.Drawing.Size(99, 15)
        Me.WeisfAll.TabIndex = 31
        Me.WeisfAll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz11
        '
        Me.Wergaz11.AcceptsReturn = True
        Me.Wergaz11.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz11, CType(11, Short))
        Me.Wergaz11.Location = New System.Drawing.Point(306, 292)
        Me.Wergaz11.MaxLength = 10
        Me.Wergaz11.Name = "Wergaz11"
        Me.Wergaz11.ReadOnly = True
        Me.Wergaz11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz11.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz11.TabIndex = 24
        Me.Wergaz11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod11
        '
        Me.Wergod11.AcceptsReturn = True
        Me.Wergod11.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod11, CType(11, Short))
        Me.Wergod11.Location = New System.Drawing.Point(408, 292)
        Me.Wergod11.MaxLength = 10
        Me.Wergod11.Name = "Wergod11"
        Me.Wergod11.ReadOnly = True
        Me.Wergod11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod11.Size = New System.Drawing.Size(99, 15)
        Me.Wergod11.TabIndex = 25
        Me.Wergod11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz10
        '
        Me.Wergaz10.AcceptsReturn = True
        Me.Wergaz10.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz10, CType(10, Short))
        Me.Wergaz10.Location = New System.Drawing.Point(306, 271)
        Me.Wergaz10.MaxLength = 10
        Me.Wergaz10.Name = "Wergaz10"
        Me.Wergaz10.ReadOnly = True
        Me.Wergaz10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz10.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz10.TabIndex = 22
        Me.Wergaz10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod10
        '
        Me.Wergod10.AcceptsReturn = True
        Me.Wergod10.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod10, CType(10, Short))
        Me.Wergod10.Location = New System.Drawing.Point(408, 271)
        Me.Wergod10.MaxLength = 10
        Me.Wergod10.Name = "Wergod10"
        Me.Wergod10.ReadOnly = True
        Me.Wergod10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod10.Size = New System.Drawing.Size(99, 15)
        Me.Wergod10.TabIndex = 23
        Me.Wergod10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz9
        '
        Me.Wergaz9.AcceptsReturn = True
        Me.Wergaz9.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz9, CType(9, Short))
        Me.Wergaz9.Location = New System.Drawing.Point(306, 250)
        Me.Wergaz9.MaxLength = 10
        Me.Wergaz9.Name = "Wergaz9"
        Me.Wergaz9.ReadOnly = True
        Me.Wergaz9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz9.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz9.TabIndex = 20
        Me.Wergaz9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod9
        '
        Me.Wergod9.AcceptsReturn = True
        Me.Wergod9.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod9, CType(9, Short))
        Me.Wergod9.Location = New System.Drawing.Point(408, 250)
        Me.Wergod9.MaxLength = 10
        Me.Wergod9.Name = "Wergod9"
        Me.Wergod9.ReadOnly = True
        Me.Wergod9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod9.Size = New System.Drawing.Size(99, 15)
        Me.Wergod9.TabIndex = 21
        Me.Wergod9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz8
        '
        Me.Wergaz8.AcceptsReturn = True
        Me.Wergaz8.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz8, CType(8, Short))
        Me.Wergaz8.Location = New System.Drawing.Point(306, 229)
        Me.Wergaz8.MaxLength = 10
        Me.Wergaz8.Name = "Wergaz8"
        Me.Wergaz8.ReadOnly = True
        Me.Wergaz8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz8.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz8.TabIndex = 18
        Me.Wergaz8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod8
        '
        Me.Wergod8.AcceptsReturn = True
        Me.Wergod8.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod8, CType(8, Short))
        Me.Wergod8.Location = New System.Drawing.Point(408, 229)
        Me.Wergod8.MaxLength = 10
        Me.Wergod8.Name = "Wergod8"
        Me.Wergod8.ReadOnly = True
        Me.Wergod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod8.Size = New System.Drawing.Size(99, 15)
        Me.Wergod8.TabIndex = 19
        Me.Wergod8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wplhr
        '
        Me.Wplhr.AcceptsReturn = True
        Me.Wplhr.BackColor = System.Drawing.SystemColors.Window
        Me.Wplhr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wplhr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wplhr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wplhr.Location = New System.Drawing.Point(306, 397)
        Me.Wplhr.MaxLength = 10
        Me.Wplhr.Name = "Wplhr"
        Me.Wplhr.ReadOnly = True
        Me.Wplhr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wplhr.Size = New System.Drawing.Size(99, 15)
        Me.Wplhr.TabIndex = 34
        Me.Wplhr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wkostos
        '
        Me.Wkostos.AcceptsReturn = True
        Me.Wkostos.BackColor = System.Drawing.SystemColors.Window
        Me.Wkostos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wkostos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wkostos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wkostos.Location = New System.Drawing.Point(408, 418)
        Me.Wkostos.MaxLength = 10
        Me.Wkostos.Name = "Wkostos"
        Me.Wkostos.ReadOnly = True
        Me.Wkostos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wkostos.Size = New System.Drawing.Size(99, 15)
        Me.Wkostos.TabIndex = 35
        Me.Wkostos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wmee
        '
        Me.Wmee.AcceptsReturn = True
        Me.Wmee.BackColor = System.Drawing.SystemColors.Window
        Me.Wmee.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wmee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wmee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wmee.Location = New System.Drawing.Point(408, 376)
        Me.Wmee.MaxLength = 10
        Me.Wmee.Name = "Wmee"
        Me.Wmee.ReadOnly = True
        Me.Wmee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wmee.Size = New System.Drawing.Size(99, 15)
        Me.Wmee.TabIndex = 33
        Me.Wmee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Weee
        '
        Me.Weee.AcceptsReturn = True
        Me.Weee.BackColor = System.Drawing.SystemColors.Window
        Me.Weee.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Weee.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Weee.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Weee.Location = New System.Drawing.Point(306, 376)
        Me.Weee.MaxLength = 10
        Me.Weee.Name = "Weee"
        Me.Weee.ReadOnly = True
        Me.Weee.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Weee.Size = New System.Drawing.Size(99, 15)
        Me.Weee.TabIndex = 32
        Me.Weee.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wforos
        '
        Me.Wforos.AcceptsReturn = True
        Me.Wforos.BackColor = System.Drawing.SystemColors.Window
        Me.Wforos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wforos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wforos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wforos.Location = New System.Drawing.Point(306, 355)
        Me.Wforos.MaxLength = 10
        Me.Wforos.Name = "Wforos"
        Me.Wforos.ReadOnly = True
        Me.Wforos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wforos.Size = New System.Drawing.Size(99, 15)
        Me.Wforos.TabIndex = 30
        Me.Wforos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Woga1
        '
        Me.Woga1.AcceptsReturn = True
        Me.Woga1.BackColor = System.Drawing.SystemColors.Window
        Me.Woga1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Woga1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Woga1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Woga.SetIndex(Me.Woga1, CType(1, Short))
        Me.Woga1.Location = New System.Drawing.Point(408, 334)
        Me.Woga1.MaxLength = 10
        Me.Woga1.Name = "Woga1"
        Me.Woga1.ReadOnly = True
        Me.Woga1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Woga1.Size = New System.Drawing.Size(99, 15)
        Me.Woga1.TabIndex = 29
        Me.Woga1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Woga0
        '
        Me.Woga0.AcceptsReturn = True
        Me.Woga0.BackColor = System.Drawing.SystemColors.Window
        Me.Woga0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Woga0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Woga0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Woga.SetIndex(Me.Woga0, CType(0, Short))
        Me.Woga0.Location = New System.Drawing.Point(306, 334)
        Me.Woga0.MaxLength = 10
        Me.Woga0.Name = "Woga0"
        Me.Woga0.ReadOnly = True
        Me.Woga0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Woga0.Size = New System.Drawing.Size(99, 15)
        Me.Woga0.TabIndex = 28
        Me.Woga0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wxart1
        '
        Me.Wxart1.AcceptsReturn = True
        Me.Wxart1.BackColor = System.Drawing.SystemColors.Window
        Me.Wxart1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wxart1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wxart1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wxart.SetIndex(Me.Wxart1, CType(1, Short))
        Me.Wxart1.Location = New System.Drawing.Point(408, 313)
        Me.Wxart1.MaxLength = 10
        Me.Wxart1.Name = "Wxart1"
        Me.Wxart1.ReadOnly = True
        Me.Wxart1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wxart1.Size = New System.Drawing.Size(99, 15)
        Me.Wxart1.TabIndex = 27
        Me.Wxart1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wxart0
        '
        Me.Wxart0.AcceptsReturn = True
        Me.Wxart0.BackColor = System.Drawing.SystemColors.Window
        Me.Wxart0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wxart0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wxart0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wxart.SetIndex(Me.Wxart0, CType(0, Short))
        Me.Wxart0.Location = New System.Drawing.Point(306, 313)
        Me.Wxart0.MaxLength = 10
        Me.Wxart0.Name = "Wxart0"
        Me.Wxart0.ReadOnly = True
        Me.Wxart0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wxart0.Size = New System.Drawing.Size(99, 15)
        Me.Wxart0.TabIndex = 26
        Me.Wxart0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod7
        '
        Me.Wergod7.AcceptsReturn = True
        Me.Wergod7.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod7, CType(7, Short))
        Me.Wergod7.Location = New System.Drawing.Point(408, 208)
        Me.Wergod7.MaxLength = 10
        Me.Wergod7.Name = "Wergod7"
        Me.Wergod7.ReadOnly = True
        Me.Wergod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod7.Size = New System.Drawing.Size(99, 15)
        Me.Wergod7.TabIndex = 17
        Me.Wergod7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz7
        '
        Me.Wergaz7.AcceptsReturn = True
        Me.Wergaz7.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz7, CType(7, Short))
        Me.Wergaz7.Location = New System.Drawing.Point(306, 208)
        Me.Wergaz7.MaxLength = 10
        Me.Wergaz7.Name = "Wergaz7"
        Me.Wergaz7.ReadOnly = True
        Me.Wergaz7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz7.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz7.TabIndex = 16
        Me.Wergaz7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod6
        '
        Me.Wergod6.AcceptsReturn = True
        Me.Wergod6.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod6, CType(6, Short))
        Me.Wergod6.Location = New System.Drawing.Point(408, 187)
        Me.Wergod6.MaxLength = 10
        Me.Wergod6.Name = "Wergod6"
        Me.Wergod6.ReadOnly = True
        Me.Wergod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod6.Size = New System.Drawing.Size(99, 15)
        Me.Wergod6.TabIndex = 15
        Me.Wergod6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz6
        '
        Me.Wergaz6.AcceptsReturn = True
        Me.Wergaz6.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz6, CType(6, Short))
        Me.Wergaz6.Location = New System.Drawing.Point(306, 187)
        Me.Wergaz6.MaxLength = 10
        Me.Wergaz6.Name = "Wergaz6"
        Me.Wergaz6.ReadOnly = True
        Me.Wergaz6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz6.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz6.TabIndex = 14
        Me.Wergaz6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod5
        '
        Me.Wergod5.AcceptsReturn = True
        Me.Wergod5.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod5, CType(5, Short))
        Me.Wergod5.Location = New System.Drawing.Point(408, 166)
        Me.Wergod5.MaxLength = 10
        Me.Wergod5.Name = "Wergod5"
        Me.Wergod5.ReadOnly = True
        Me.Wergod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod5.Size = New System.Drawing.Size(99, 15)
        Me.Wergod5.TabIndex = 13
        Me.Wergod5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz5
        '
        Me.Wergaz5.AcceptsReturn = True
        Me.Wergaz5.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz5, CType(5, Short))
        Me.Wergaz5.Location = New System.Drawing.Point(306, 166)
        Me.Wergaz5.MaxLength = 10
        Me.Wergaz5.Name = "Wergaz5"
        Me.Wergaz5.ReadOnly = True
        Me.Wergaz5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz5.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz5.TabIndex = 12
        Me.Wergaz5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod4
        '
        Me.Wergod4.AcceptsReturn = True
        Me.Wergod4.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod4, CType(4, Short))
        Me.Wergod4.Location = New System.Drawing.Point(408, 145)
        Me.Wergod4.MaxLength = 10
        Me.Wergod4.Name = "Wergod4"
        Me.Wergod4.ReadOnly = True
        Me.Wergod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod4.Size = New System.Drawing.Size(99, 15)
        Me.Wergod4.TabIndex = 11
        Me.Wergod4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz4
        '
        Me.Wergaz4.AcceptsReturn = True
        Me.Wergaz4.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz4, CType(4, Short))
        Me.Wergaz4.Location = New System.Drawing.Point(306, 145)
        Me.Wergaz4.MaxLength = 10
        Me.Wergaz4.Name = "Wergaz4"
        Me.Wergaz4.ReadOnly = True
        Me.Wergaz4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz4.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz4.TabIndex = 10
        Me.Wergaz4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod3
        '
        Me.Wergod3.AcceptsReturn = True
        Me.Wergod3.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod3, CType(3, Short))
        Me.Wergod3.Location = New System.Drawing.Point(408, 124)
        Me.Wergod3.MaxLength = 10
        Me.Wergod3.Name = "Wergod3"
        Me.Wergod3.ReadOnly = True
        Me.Wergod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod3.Size = New System.Drawing.Size(99, 15)
        Me.Wergod3.TabIndex = 9
        Me.Wergod3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz3
        '
        Me.Wergaz3.AcceptsReturn = True
        Me.Wergaz3.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz3, CType(3, Short))
        Me.Wergaz3.Location = New System.Drawing.Point(306, 124)
        Me.Wergaz3.MaxLength = 10
        Me.Wergaz3.Name = "Wergaz3"
        Me.Wergaz3.ReadOnly = True
        Me.Wergaz3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz3.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz3.TabIndex = 8
        Me.Wergaz3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod2
        '
        Me.Wergod2.AcceptsReturn = True
        Me.Wergod2.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod2, CType(2, Short))
        Me.Wergod2.Location = New System.Drawing.Point(408, 103)
        Me.Wergod2.MaxLength = 10
        Me.Wergod2.Name = "Wergod2"
        Me.Wergod2.ReadOnly = True
        Me.Wergod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod2.Size = New System.Drawing.Size(99, 15)
        Me.Wergod2.TabIndex = 7
        Me.Wergod2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz2
        '
        Me.Wergaz2.AcceptsReturn = True
        Me.Wergaz2.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz2, CType(2, Short))
        Me.Wergaz2.Location = New System.Drawing.Point(306, 103)
        Me.Wergaz2.MaxLength = 10
        Me.Wergaz2.Name = "Wergaz2"
        Me.Wergaz2.ReadOnly = True
        Me.Wergaz2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz2.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz2.TabIndex = 6
        Me.Wergaz2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod1
        '
        Me.Wergod1.AcceptsReturn = True
        Me.Wergod1.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod1, CType(1, Short))
        Me.Wergod1.Location = New System.Drawing.Point(408, 82)
        Me.Wergod1.MaxLength = 10
        Me.Wergod1.Name = "Wergod1"
        Me.Wergod1.ReadOnly = True
        Me.Wergod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod1.Size = New System.Drawing.Size(99, 15)
        Me.Wergod1.TabIndex = 5
        Me.Wergod1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz1
        '
        Me.Wergaz1.AcceptsReturn = True
        Me.Wergaz1.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz1, CType(1, Short))
        Me.Wergaz1.Location = New System.Drawing.Point(306, 82)
        Me.Wergaz1.MaxLength = 10
        Me.Wergaz1.Name = "Wergaz1"
        Me.Wergaz1.ReadOnly = True
        Me.Wergaz1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz1.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz1.TabIndex = 4
        Me.Wergaz1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergod0
        '
        Me.Wergod0.AcceptsReturn = True
        Me.Wergod0.BackColor = System.Drawing.SystemColors.Window
        Me.Wergod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergod.SetIndex(Me.Wergod0, CType(0, Short))
        Me.Wergod0.Location = New System.Drawing.Point(408, 61)
        Me.Wergod0.MaxLength = 10
        Me.Wergod0.Name = "Wergod0"
        Me.Wergod0.ReadOnly = True
        Me.Wergod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergod0.Size = New System.Drawing.Size(99, 15)
        Me.Wergod0.TabIndex = 3
        Me.Wergod0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wergaz0
        '
        Me.Wergaz0.AcceptsReturn = True
        Me.Wergaz0.BackColor = System.Drawing.SystemColors.Window
        Me.Wergaz0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wergaz0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wergaz0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wergaz.SetIndex(Me.Wergaz0, CType(0, Short))
        Me.Wergaz0.Location = New System.Drawing.Point(306, 61)
        Me.Wergaz0.MaxLength = 10
        Me.Wergaz0.Name = "Wergaz0"
        Me.Wergaz0.ReadOnly = True
        Me.Wergaz0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wergaz0.Size = New System.Drawing.Size(99, 15)
        Me.Wergaz0.TabIndex = 2
        Me.Wergaz0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Wmikta
        '
        Me.Wmikta.AcceptsReturn = True
        Me.Wmikta.BackColor = System.Drawing.SystemColors.Window
        Me.Wmikta.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wmikta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wmikta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wmikta.Location = New System.Drawing.Point(153, 19)
        Me.Wmikta.MaxLength = 10
        Me.Wmikta.Name = "Wmikta"
        Me.Wmikta.ReadOnly = True
        Me.Wmikta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wmikta.Size = New System.Drawing.Size(99, 15)
        Me.Wmikta.TabIndex = 1
        Me.Wmikta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(6, 292)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(296, 18)
        Me.Lbl14.TabIndex = 58
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 271)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(296, 18)
        Me.Lbl13.TabIndex = 55
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 250)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(296, 18)
        Me.Lbl12.TabIndex = 52
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 229)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(296, 18)
        Me.Lbl11.TabIndex = 49
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(6, 397)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(296, 18)
        Me.Lbl19.TabIndex = 46
        Me.Lbl19.Text = "Πληρωτέο:"
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(6, 418)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(296, 18)
        Me.Lbl20.TabIndex = 43
        Me.Lbl20.Text = "Κόστος Εργοδότη:"
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(6, 376)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(296, 18)
        Me.Lbl18.TabIndex = 42
        Me.Lbl18.Text = "Ε.Ε.Ε. / Μ.Ε.Ε.:"
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(6, 355)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(296, 18)
        Me.Lbl17.TabIndex = 41
        Me.Lbl17.Text = "Φόρος / Εισφορά Αλληλεγγύης:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(6, 334)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(296, 18)
        Me.Lbl16.TabIndex = 40
        Me.Lbl16.Text = "ΟΓΑ χαρτοσήμου:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 313)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(296, 18)
        Me.Lbl15.TabIndex = 39
        Me.Lbl15.Text = "Χαρτόσημο:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(6, 208)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(296, 18)
        Me.Lbl10.TabIndex = 38
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 187)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(296, 18)
        Me.Lbl9.TabIndex = 37
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 166)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(296, 18)
        Me.Lbl8.TabIndex = 36
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(6, 145)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(296, 18)
        Me.Lbl7.TabIndex = 35
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 124)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(296, 18)
        Me.Lbl6.TabIndex = 87
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 103)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(296, 18)
        Me.Lbl5.TabIndex = 86
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(6, 82)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(296, 18)
        Me.Lbl4.TabIndex = 85
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(6, 61)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(296, 18)
        Me.Lbl3.TabIndex = 84
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(6, 40)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(500, 18)
        Me.Lbl2.TabIndex = 83
        Me.Lbl2.Text = "Εισφορές                              Εργαζόμενου    Εργοδότη    "
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(6, 19)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(143, 18)
        Me.Lbl1.TabIndex = 82
        Me.Lbl1.Text = "Μικτές αποδοχές:"
        '
        'Wkath
        '
        Me.Wkath.AcceptsReturn = True
        Me.Wkath.BackColor = System.Drawing.SystemColors.Window
        Me.Wkath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Wkath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Wkath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Wkath.Location = New System.Drawing.Point(156, 4)
        Me.Wkath.MaxLength = 10
        Me.Wkath.Name = "Wkath"
        Me.Wkath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Wkath.Size = New System.Drawing.Size(99, 15)
        Me.Wkath.TabIndex = 0
        Me.Wkath.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 60
        Me.Lbl0.Text = "Καθαρές αποδοχές:"
        '
        'Wergaz
        '
        '
        'Wergod
        '
        '
        'Woga
        '
        '
        'Wxart
        '
        '
        'ErgMikta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(515, 488)
        Me.Controls.Add(Me.CalcBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Frm)
        Me.Controls.Add(Me.Wkath)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgMikta"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Υπολογισμός Μικτών Αποδοχών "
        Me.Frm.ResumeLayout(False)
        Me.Frm.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wergaz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wergod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Woga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Wxart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
