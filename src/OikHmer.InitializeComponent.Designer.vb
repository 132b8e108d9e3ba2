Partial Class OikHmer
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OikHmer))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Zerobut = New System.Windows.Forms.Button()
        Me.Xora130 = New System.Windows.Forms.TextBox()
        Me.Xora230 = New System.Windows.Forms.TextBox()
        Me.Xora129 = New System.Windows.Forms.TextBox()
        Me.Xora229 = New System.Windows.Forms.TextBox()
        Me.Xora128 = New System.Windows.Forms.TextBox()
        Me.Xora228 = New System.Windows.Forms.TextBox()
        Me.Xora127 = New System.Windows.Forms.TextBox()
        Me.Xora227 = New System.Windows.Forms.TextBox()
        Me.Xora126 = New System.Windows.Forms.TextBox()
        Me.Xora226 = New System.Windows.Forms.TextBox()
        Me.Xora125 = New System.Windows.Forms.TextBox()
        Me.Xora225 = New System.Windows.Forms.TextBox()
        Me.Xora124 = New System.Windows.Forms.TextBox()
        Me.Xora224 = New System.Windows.Forms.TextBox()
        Me.Xora123 = New System.Windows.Forms.TextBox()
        Me.Xora223 = New System.Windows.Forms.TextBox()
        Me.Xora122 = New System.Windows.Forms.TextBox()
        Me.Xora222 = New System.Windows.Forms.TextBox()
        Me.Xora121 = New System.Windows.Forms.TextBox()
        Me.Xora221 = New System.Windows.Forms.TextBox()
        Me.Xora120 = New System.Windows.Forms.TextBox()
        Me.Xora220 = New System.Windows.Forms.TextBox()
        Me.Xora119 = New System.Windows.Forms.TextBox()
        Me.Xora219 = New System.Windows.Forms.TextBox()
        Me.Xora118 = New System.Windows.Forms.TextBox()
        Me.Xora218 = New System.Windows.Forms.TextBox()
        Me.Xora117 = New System.Windows.Forms.TextBox()
        Me.Xora217 = New System.Windows.Forms.TextBox()
        Me.Xora116 = New System.Windows.Forms.TextBox()
        Me.Xora216 = New System.Windows.Forms.TextBox()
        Me.Xora115 = New System.Windows.Forms.TextBox()
        Me.Xora215 = New System.Windows.Forms.TextBox()
        Me.Xora114 = New System.Windows.Forms.TextBox()
        Me.Xora214 = New System.Windows.Forms.TextBox()
        Me.Xora113 = New System.Windows.Forms.TextBox()
        Me.Xora213 = New System.Windows.Forms.TextBox()
        Me.Xora112 = New System.Windows.Forms.TextBox()
        Me.Xora212 = New System.Windows.Forms.TextBox()
        Me.Xora111 = New System.Windows.Forms.TextBox()
        Me.Xora211 = New System.Windows.Forms.TextBox()
        Me.Xora110 = New System.Windows.Forms.TextBox()
        Me.Xora210 = New System.Windows.Forms.TextBox()
        Me.Xora19 = New System.Windows.Forms.TextBox()
        Me.Xora29 = New System.Windows.Forms.TextBox()
        Me.Xora18 = New System.Windows.Forms.TextBox()
        Me.Xora28 = New System.Windows.Forms.TextBox()
        Me.Xora17 = New System.Windows.Forms.TextBox()
        Me.Xora27 = New System.Windows.Forms.TextBox()
        Me.Xora16 = New System.Windows.Forms.TextBox()
        Me.Xora26 = New System.Windows.Forms.TextBox()
        Me.Xora15 = New System.Windows.Forms.TextBox()
        Me.Xora25 = New System.Windows.Forms.TextBox()
        Me.Xora14 = New System.Windows.Forms.TextBox()
        Me.Xora24 = New System.Windows.Forms.TextBox()
        Me.Xora13 = New System.Windows.Forms.TextBox()
        Me.Xora23 = New System.Windows.Forms.TextBox()
        Me.Xora12 = New System.Windows.Forms.TextBox()
        Me.Xora22 = New System.Windows.Forms.TextBox()
        Me.Xora11 = New System.Windows.Forms.TextBox()
        Me.Xora21 = New System.Windows.Forms.TextBox()
        Me.Xora10 = New System.Windows.Forms.TextBox()
        Me.Xora20 = New System.Windows.Forms.TextBox()
        Me.Xhmer30 = New System.Windows.Forms.CheckBox()
        Me.Xhmer29 = New System.Windows.Forms.CheckBox()
        Me.Xhmer28 = New System.Windows.Forms.CheckBox()
        Me.Xhmer27 = New System.Windows.Forms.CheckBox()
        Me.Xhmer26 = New System.Windows.Forms.CheckBox()
        Me.Xhmer25 = New System.Windows.Forms.CheckBox()
        Me.Xhmer24 = New System.Windows.Forms.CheckBox()
        Me.Xhmer23 = New System.Windows.Forms.CheckBox()
        Me.Xhmer22 = New System.Windows.Forms.CheckBox()
        Me.Xhmer21 = New System.Windows.Forms.CheckBox()
        Me.Xhmer20 = New System.Windows.Forms.CheckBox()
        Me.Xhmer19 = New System.Windows.Forms.CheckBox()
        Me.Xhmer18 = New System.Windows.Forms.CheckBox()
        Me.Xhmer17 = New System.Windows.Forms.CheckBox()
        Me.Xhmer16 = New System.Windows.Forms.CheckBox()
        Me.Xhmer15 = New System.Windows.Forms.CheckBox()
        Me.Xhmer14 = New System.Windows.Forms.CheckBox()
        Me.Xhmer13 = New System.Windows.Forms.CheckBox()
        Me.Xhmer12 = New System.Windows.Forms.CheckBox()
        Me.Xhmer11 = New System.Windows.Forms.CheckBox()
        Me.Xhmer10 = New System.Windows.Forms.CheckBox()
        Me.Xhmer9 = New System.Windows.Forms.CheckBox()
        Me.Xhmer8 = New System.Windows.Forms.CheckBox()
        Me.Xhmer7 = New System.Windows.Forms.CheckBox()
        Me.Xhmer6 = New System.Windows.Forms.CheckBox()
        Me.Xhmer5 = New System.Windows.Forms.CheckBox()
        Me.Xhmer4 = New System.Windows.Forms.CheckBox()
        Me.Xhmer3 = New System.Windows.Forms.CheckBox()
        Me.Xhmer2 = New System.Windows.Forms.CheckBox()
        Me.Xhmer1 = New System.Windows.Forms.CheckBox()
        Me.Xhmer0 = New System.Windows.Forms.CheckBox()
        Me.ComDlg = New System.Windows.Forms.PrintDialog()
        Me.Xhmer = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Xhmer41 = New System.Windows.Forms.CheckBox()
        Me.Xhmer40 = New System.Windows.Forms.CheckBox()
        Me.Xhmer39 = New System.Windows.Forms.CheckBox()
        Me.Xhmer38 = New System.Windows.Forms.CheckBox()
        Me.Xhmer37 = New System.Windows.Forms.CheckBox()
        Me.Xhmer36 = New System.Windows.Forms.CheckBox()
        Me.Xhmer35 = New System.Windows.Forms.CheckBox()
        Me.Xhmer34 = New System.Windows.Forms.CheckBox()
        Me.Xhmer33 = New System.Windows.Forms.CheckBox()
        Me.Xhmer32 = New System.Windows.Forms.CheckBox()
        Me.Xhmer31 = New System.Windows.Forms.CheckBox()
        Me.Xora1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xora141 = New System.Windows.Forms.TextBox()
        Me.Xora140 = New System.Windows.Forms.TextBox()
        Me.Xora139 = New System.Windows.Forms.TextBox()
        Me.Xora138 = New System.Windows.Forms.TextBox()
        Me.Xora137 = New System.Windows.Forms.TextBox()
        Me.Xora136 = New System.Windows.Forms.TextBox()
        Me.Xora135 = New System.Windows.Forms.TextBox()
        Me.Xora134 = New System.Windows.Forms.TextBox()
        Me.Xora133 = New System.Windows.Forms.TextBox()
        Me.Xora132 = New System.Windows.Forms.TextBox()
        Me.Xora131 = New System.Windows.Forms.TextBox()
        Me.Xora2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xora241 = New System.Windows.Forms.TextBox()
        Me.Xora240 = New System.Windows.Forms.TextBox()
        Me.Xora239 = New System.Windows.Forms.TextBox()
        Me.Xora238 = New System.Windows.Forms.TextBox()
        Me.Xora237 = New System.Windows.Forms.TextBox()
        Me.Xora236 = New System.Windows.Forms.TextBox()
        Me.Xora235 = New System.Windows.Forms.TextBox()
        Me.Xora234 = New System.Windows.Forms.TextBox()
        Me.Xora233 = New System.Windows.Forms.TextBox()
        Me.Xora232 = New System.Windows.Forms.TextBox()
        Me.Xora231 = New System.Windows.Forms.TextBox()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.Lbl = New System.Windows.Forms.Label()
        CType(Me.Xhmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 433)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 179
        Me.SaveBut.Text = "Αποδοχή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(3, 481)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 167
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Zerobut
        '
        Me.Zerobut.BackColor = System.Drawing.SystemColors.Control
        Me.Zerobut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zerobut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zerobut.Location = New System.Drawing.Point(3, 457)
        Me.Zerobut.Name = "Zerobut"
        Me.Zerobut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Zerobut.Size = New System.Drawing.Size(82, 22)
        Me.Zerobut.TabIndex = 166
        Me.Zerobut.Text = "Μηδ/σμος"
        Me.Zerobut.UseVisualStyleBackColor = False
        '
        'Xora130
        '
        Me.Xora130.AcceptsReturn = True
        Me.Xora130.BackColor = System.Drawing.SystemColors.Window
        Me.Xora130.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora130.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora130.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora130, CType(30, Short))
        Me.Xora130.Location = New System.Drawing.Point(324, 256)
        Me.Xora130.MaxLength = 5
        Me.Xora130.Name = "Xora130"
        Me.Xora130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora130.Size = New System.Drawing.Size(50, 15)
        Me.Xora130.TabIndex = 91
        '
        'Xora230
        '
        Me.Xora230.AcceptsReturn = True
        Me.Xora230.BackColor = System.Drawing.SystemColors.Window
        Me.Xora230.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora230.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora230.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora230, CType(30, Short))
        Me.Xora230.Location = New System.Drawing.Point(380, 256)
        Me.Xora230.MaxLength = 5
        Me.Xora230.Name = "Xora230"
        Me.Xora230.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora230.Size = New System.Drawing.Size(50, 15)
        Me.Xora230.TabIndex = 92
        '
        'Xora129
        '
        Me.Xora129.AcceptsReturn = True
        Me.Xora129.BackColor = System.Drawing.SystemColors.Window
        Me.Xora129.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora129.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora129.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora129, CType(29, Short))
        Me.Xora129.Location = New System.Drawing.Point(324, 235)
        Me.Xora129.MaxLength = 5
        Me.Xora129.Name = "Xora129"
        Me.Xora129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora129.Size = New System.Drawing.Size(50, 15)
        Me.Xora129.TabIndex = 88
        '
        'Xora229
        '
        Me.Xora229.AcceptsReturn = True
        Me.Xora229.BackColor = System.Drawing.SystemColors.Window
        Me.Xora229.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora229.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora229.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora229, CType(29, Short))
        Me.Xora229.Location = New System.Drawing.Point(380, 235)
        Me.Xora229.MaxLength = 5
        Me.Xora229.Name = "Xora229"
        Me.Xora229.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora229.Size = New System.Drawing.Size(50, 15)
        Me.Xora229.TabIndex = 89
        '
        'Xora128
        '
        Me.Xora128.AcceptsReturn = True
        Me.Xora128.BackColor = System.Drawing.SystemColors.Window
        Me.Xora128.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora128.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora128.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora128, CType(28, Short))
        Me.Xora128.Location = New System.Drawing.Point(324, 214)
        Me.Xora128.MaxLength = 5
        Me.Xora128.Name = "Xora128"
        Me.Xora128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora128.Size = New System.Drawing.Size(50, 15)
        Me.Xora128.TabIndex = 85
        '
        'Xora228
        '
        Me.Xora228.AcceptsReturn = True
        Me.Xora228.BackColor = System.Drawing.SystemColors.Window
        Me.Xora228.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora228.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora228.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora228, CType(28, Short))
        Me.Xora228.Location = New System.Drawing.Point(380, 214)
        Me.Xora228.MaxLength = 5
        Me.Xora228.Name = "Xora228"
        Me.Xora228.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora228.Size = New System.Drawing.Size(50, 15)
        Me.Xora228.TabIndex = 86
        '
        'Xora127
        '
        Me.Xora127.AcceptsReturn = True
        Me.Xora127.BackColor = System.Drawing.SystemColors.Window
        Me.Xora127.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora127.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora127.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora127, CType(27, Short))
        Me.Xora127.Location = New System.Drawing.Point(324, 193)
        Me.Xora127.MaxLength = 5
        Me.Xora127.Name = "Xora127"
        Me.Xora127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora127.Size = New System.Drawing.Size(50, 15)
        Me.Xora127.TabIndex = 82
        '
        'Xora227
        '
        Me.Xora227.AcceptsReturn = True
        Me.Xora227.BackColor = System.Drawing.SystemColors.Window
        Me.Xora227.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora227.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora227.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora227, CType(27, Short))
        Me.Xora227.Location = New System.Drawing.Point(380, 193)
        Me.Xora227.MaxLength = 5
        Me.Xora227.Name = "Xora227"
        Me.Xora227.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora227.Size = New System.Drawing.Size(50, 15)
        Me.Xora227.TabIndex = 83
        '
        'Xora126
        '
        Me.Xora126.AcceptsReturn = True
        Me.Xora126.BackColor = System.Drawing.SystemColors.Window
        Me.Xora126.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora126.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora126.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora126, CType(26, Short))
        Me.Xora126.Location = New System.Drawing.Point(324, 172)
        Me.Xora126.MaxLength = 5
        Me.Xora126.Name = "Xora126"
        Me.Xora126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora126.Size = New System.Drawing.Size(50, 15)
        Me.Xora126.TabIndex = 79
        '
        'Xora226
        '
        Me.Xora226.AcceptsReturn = True
        Me.Xora226.BackColor = System.Drawing.SystemColors.Window
        Me.Xora226.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora226.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora226.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora226, CType(26, Short))
        Me.Xora226.Location = New System.Drawing.Point(380, 172)
        Me.Xora226.MaxLength = 5
        Me.Xora226.Name = "Xora226"
        Me.Xora226.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora226.Size = New System.Drawing.Size(50, 15)
        Me.Xora226.TabIndex = 80
        '
        'Xora125
        '
        Me.Xora125.AcceptsReturn = True
        Me.Xora125.BackColor = System.Drawing.SystemColors.Window
        Me.Xora125.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora125.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora125.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora125, CType(25, Short))
        Me.Xora125.Location = New System.Drawing.Point(324, 151)
        Me.Xora125.MaxLength = 5
        Me.Xora125.Name = "Xora125"
        Me.Xora125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora125.Size = New System.Drawing.Size(50, 15)
        Me.Xora125.TabIndex = 76
        '
        'Xora225
        '
        Me.Xora225.AcceptsReturn = True
        Me.Xora225.BackColor = System.Drawing.SystemColors.Window
        Me.Xora225.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora225.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora225.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora225, CType(25, Short))
        Me.Xora225.Location = New System.Drawing.Point(380, 151)
        Me.Xora225.MaxLength = 5
        Me.Xora225.Name = "Xora225"
        Me.Xora225.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora225.Size = New System.Drawing.Size(50, 15)
        Me.Xora225.TabIndex = 77
        '
        'Xora124
        '
        Me.Xora124.AcceptsReturn = True
        Me.Xora124.BackColor = System.Drawing.SystemColors.Window
        Me.Xora124.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora124.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora124.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora124, CType(24, Short))
        Me.Xora124.Location = New System.Drawing.Point(324, 130)
        Me.Xora124.MaxLength = 5
        Me.Xora124.Name = "Xora124"
        Me.Xora124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora124.Size = New System.Drawing.Size(50, 15)
        Me.Xora124.TabIndex = 73
        '
        'Xora224
        '
        Me.Xora224.AcceptsReturn = True
        Me.Xora224.BackColor = System.Drawing.SystemColors.Window
        Me.Xora224.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora224.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora224.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora224, CType(24, Short))
        Me.Xora224.Location = New System.Drawing.Point(380, 130)
        Me.Xora224.MaxLength = 5
        Me.Xora224.Name = "Xora224"
        Me.Xora224.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora224.Size = New System.Drawing.Size(50, 15)
        Me.Xora224.TabIndex = 74
        '
        'Xora123
        '
        Me.Xora123.AcceptsReturn = True
        Me.Xora123.BackColor = System.Drawing.SystemColors.Window
        Me.Xora123.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora123.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora123.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora123, CType(23, Short))
        Me.Xora123.Location = New System.Drawing.Point(324, 109)
        Me.Xora123.MaxLength = 5
        Me.Xora123.Name = "Xora123"
        Me.Xora123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora123.Size = New System.Drawing.Size(50, 15)
        Me.Xora123.TabIndex = 70
        '
        'Xora223
        '
        Me.Xora223.AcceptsReturn = True
        Me.Xora223.BackColor = System.Drawing.SystemColors.Window
        Me.Xora223.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora223.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora223.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora223, CType(23, Short))
        Me.Xora223.Location = New System.Drawing.Point(380, 109)
        Me.Xora223.MaxLength = 5
        Me.Xora223.Name = "Xora223"
        Me.Xora223.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora223.Size = New System.Drawing.Size(50, 15)
        Me.Xora223.TabIndex = 71
        '
        'Xora122
        '
        Me.Xora122.AcceptsReturn = True
        Me.Xora122.BackColor = System.Drawing.SystemColors.Window
        Me.Xora122.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora122.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora122.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora122, CType(22, Short))
        Me.Xora122.Location = New System.Drawing.Point(324, 88)
        Me.Xora122.MaxLength = 5
        Me.Xora122.Name = "Xora122"
        Me.Xora122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora122.Size = New System.Drawing.Size(50, 15)
        Me.Xora122.TabIndex = 67
        '
        'Xora222
        '
        Me.Xora222.AcceptsReturn = True
        Me.Xora222.BackColor = System.Drawing.SystemColors.Window
        Me.Xora222.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora222.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora222.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora222, CType(22, Short))
        Me.Xora222.Location = New System.Drawing.Point(380, 88)
        Me.Xora222.MaxLength = 5
        Me.Xora222.Name = "Xora222"
        Me.Xora222.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora222.Size = New System.Drawing.Size(50, 15)
        Me.Xora222.TabIndex = 68
        '
        'Xora121
        '
        Me.Xora121.AcceptsReturn = True
        Me.Xora121.BackColor = System.Drawing.SystemColors.Window
        Me.Xora121.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora121.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora121.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora121, CType(21, Short))
        Me.Xora121.Location = New System.Drawing.Point(324, 67)
        Me.Xora121.MaxLength = 5
        Me.Xora121.Name = "Xora121"
        Me.Xora121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora121.Size = New System.Drawing.Size(50, 15)
        Me.Xora121.TabIndex = 64
        '
        'Xora221
        '
        Me.Xora221.AcceptsReturn = True
        Me.Xora221.BackColor = System.Drawing.SystemColors.Window
        Me.Xora221.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora221.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora221.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora221, CType(21, Short))
        Me.Xora221.Location = New System.Drawing.Point(380, 67)
        Me.Xora221.MaxLength = 5
        Me.Xora221.Name = "Xora221"
        Me.Xora221.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora221.Size = New System.Drawing.Size(50, 15)
        Me.Xora221.TabIndex = 65
        '
        'Xora120
        '
        Me.Xora120.AcceptsReturn = True
        Me.Xora120.BackColor = System.Drawing.SystemColors.Window
        Me.Xora120.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora120.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora120.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora120, CType(20, Short))
        Me.Xora120.Location = New System.Drawing.Point(324, 46)
        Me.Xora120.MaxLength = 5
        Me.Xora120.Name = "Xora120"
        Me.Xora120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora120.Size = New System.Drawing.Size(50, 15)
        Me.Xora120.TabIndex = 61
        '
        'Xora220
        '
        Me.Xora220.AcceptsReturn = True
        Me.Xora220.BackColor = System.Drawing.SystemColors.Window
        Me.Xora220.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora220.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora220.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora220, CType(20, Short))
        Me.Xora220.Location = New System.Drawing.Point(380, 46)
        Me.Xora220.MaxLength = 5
        Me.Xora220.Name = "Xora220"
        Me.Xora220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora220.Size = New System.Drawing.Size(50, 15)
        Me.Xora220.TabIndex = 62
        '
        'Xora119
        '
        Me.Xora119.AcceptsReturn = True
        Me.Xora119.BackColor = System.Drawing.SystemColors.Window
        Me.Xora119.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora119.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora119.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora119, CType(19, Short))
        Me.Xora119.Location = New System.Drawing.Point(324, 25)
        Me.Xora119.MaxLength = 5
        Me.Xora119.Name = "Xora119"
        Me.Xora119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora119.Size = New System.Drawing.Size(50, 15)
        Me.Xora119.TabIndex = 58
        '
        'Xora219
        '
        Me.Xora219.AcceptsReturn = True
        Me.Xora219.BackColor = System.Drawing.SystemColors.Window
        Me.Xora219.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora219.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora219.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora219, CType(19, Short))
        Me.Xora219.Location = New System.Drawing.Point(380, 25)
        Me.Xora219.MaxLength = 5
        Me.Xora219.Name = "Xora219"
        Me.Xora219.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora219.Size = New System.Drawing.Size(50, 15)
        Me.Xora219.TabIndex = 59
        '
        'Xora118
        '
        Me.Xora118.AcceptsReturn = True
        Me.Xora118.BackColor = System.Drawing.SystemColors.Window
        Me.Xora118.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora118.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora118.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora118, CType(18, Short))
        Me.Xora118.Location = New System.Drawing.Point(324, 4)
        Me.Xora118.MaxLength = 5
        Me.Xora118.Name = "Xora118"
        Me.Xora118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora118.Size = New System.Drawing.Size(50, 15)
        Me.Xora118.TabIndex = 55
        '
        'Xora218
        '
        Me.Xora218.AcceptsReturn = True
        Me.Xora218.BackColor = System.Drawing.SystemColors.Window
        Me.Xora218.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora218.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora218.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora218, CType(18, Short))
        Me.Xora218.Location = New System.Drawing.Point(380, 4)
        Me.Xora218.MaxLength = 5
        Me.Xora218.Name = "Xora218"
        Me.Xora218.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora218.Size = New System.Drawing.Size(50, 15)
        Me.Xora218.TabIndex = 56
        '
        'Xora117
        '
        Me.Xora117.AcceptsReturn = True
        Me.Xora117.BackColor = System.Drawing.SystemColors.Window
        Me.Xora117.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora117.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora117.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora117, CType(17, Short))
        Me.Xora117.Location = New System.Drawing.Point(109, 367)
        Me.Xora117.MaxLength = 5
        Me.Xora117.Name = "Xora117"
        Me.Xora117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora117.Size = New System.Drawing.Size(50, 15)
        Me.Xora117.TabIndex = 52
        '
        'Xora217
        '
        Me.Xora217.AcceptsReturn = True
        Me.Xora217.BackColor = System.Drawing.SystemColors.Window
        Me.Xora217.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora217.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora217.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora217, CType(17, Short))
        Me.Xora217.Location = New System.Drawing.Point(162, 367)
        Me.Xora217.MaxLength = 5
        Me.Xora217.Name = "Xora217"
        Me.Xora217.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora217.Size = New System.Drawing.Size(50, 15)
        Me.Xora217.TabIndex = 53
        '
        'Xora116
        '
        Me.Xora116.AcceptsReturn = True
        Me.Xora116.BackColor = System.Drawing.SystemColors.Window
        Me.Xora116.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora116.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora116.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora116, CType(16, Short))
        Me.Xora116.Location = New System.Drawing.Point(109, 343)
        Me.Xora116.MaxLength = 5
        Me.Xora116.Name = "Xora116"
        Me.Xora116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora116.Size = New System.Drawing.Size(50, 15)
        Me.Xora116.TabIndex = 49
        '
        'Xora216
        '
        Me.Xora216.AcceptsReturn = True
        Me.Xora216.BackColor = System.Drawing.SystemColors.Window
        Me.Xora216.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora216.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora216.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora216, CType(16, Short))
        Me.Xora216.Location = New System.Drawing.Point(162, 343)
        Me.Xora216.MaxLength = 5
        Me.Xora216.Name = "Xora216"
        Me.Xora216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora216.Size = New System.Drawing.Size(50, 15)
        Me.Xora216.TabIndex = 50
        '
        'Xora115
        '
        Me.Xora115.AcceptsReturn = True
        Me.Xora115.BackColor = System.Drawing.SystemColors.Window
        Me.Xora115.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora115.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora115.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora115, CType(15, Short))
        Me.Xora115.Location = New System.Drawing.Point(108, 319)
        Me.Xora115.MaxLength = 5
        Me.Xora115.Name = "Xora115"
        Me.Xora115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora115.Size = New System.Drawing.Size(50, 15)
        Me.Xora115.TabIndex = 46
        '
        'Xora215
        '
        Me.Xora215.AcceptsReturn = True
        Me.Xora215.BackColor = System.Drawing.SystemColors.Window
        Me.Xora215.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora215.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora215.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora215, CType(15, Short))
        Me.Xora215.Location = New System.Drawing.Point(162, 319)
        Me.Xora215.MaxLength = 5
        Me.Xora215.Name = "Xora215"
        Me.Xora215.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora215.Size = New System.Drawing.Size(50, 15)
        Me.Xora215.TabIndex = 47
        '
        'Xora114
        '
        Me.Xora114.AcceptsReturn = True
        Me.Xora114.BackColor = System.Drawing.SystemColors.Window
        Me.Xora114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora114, CType(14, Short))
        Me.Xora114.Location = New System.Drawing.Point(108, 298)
        Me.Xora114.MaxLength = 5
        Me.Xora114.Name = "Xora114"
        Me.Xora114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora114.Size = New System.Drawing.Size(50, 15)
        Me.Xora114.TabIndex = 43
        '
        'Xora214
        '
        Me.Xora214.AcceptsReturn = True
        Me.Xora214.BackColor = System.Drawing.SystemColors.Window
        Me.Xora214.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora214.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora214.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora214, CType(14, Short))
        Me.Xora214.Location = New System.Drawing.Point(162, 298)
        Me.Xora214.MaxLength = 5
        Me.Xora214.Name = "Xora214"
        Me.Xora214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora214.Size = New System.Drawing.Size(50, 15)
        Me.Xora214.TabIndex = 44
        '
        'Xora113
        '
        Me.Xora113.AcceptsReturn = True
        Me.Xora113.BackColor = System.Drawing.SystemColors.Window
        Me.Xora113.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora113.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora113.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora113, CType(13, Short))
        Me.Xora113.Location = New System.Drawing.Point(108, 277)
        Me.Xora113.MaxLength = 5
        Me.Xora113.Name = "Xora113"
        Me.Xora113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora113.Size = New System.Drawing.Size(50, 15)
        Me.Xora113.TabIndex = 40
        '
        'Xora213
        '
        Me.Xora213.AcceptsReturn = True
        Me.Xora213.BackColor = System.Drawing.SystemColors.Window
        Me.Xora213.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora213.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora213.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora213, CType(13, Short))
        Me.Xora213.Location = New System.Drawing.Point(162, 277)
        Me.Xora213.MaxLength = 5
        Me.Xora213.Name = "Xora213"
        Me.Xora213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora213.Size = New System.Drawing.Size(50, 15)
        Me.Xora213.TabIndex = 41
        '
        'Xora112
        '
        Me.Xora112.AcceptsReturn = True
        Me.Xora112.BackColor = System.Drawing.SystemColors.Window
        Me.Xora112.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora112.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora112.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora112, CType(12, Short))
        Me.Xora112.Location = New System.Drawing.Point(108, 256)
        Me.Xora112.MaxLength = 5
        Me.Xora112.Name = "Xora112"
        Me.Xora112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora112.Size = New System.Drawing.Size(50, 15)
        Me.Xora112.TabIndex = 37
        '
        'Xora212
        '
        Me.Xora212.AcceptsReturn = True
        Me.Xora212.BackColor = System.Drawing.SystemColors.Window
        Me.Xora212.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora212.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora212.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora212, CType(12, Short))
        Me.Xora212.Location = New System.Drawing.Point(162, 256)
        Me.Xora212.MaxLength = 5
        Me.Xora212.Name = "Xora212"
        Me.Xora212.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora212.Size = New System.Drawing.Size(50, 15)
        Me.Xora212.TabIndex = 38
        '
        'Xora111
        '
        Me.Xora111.AcceptsReturn = True
        Me.Xora111.BackColor = System.Drawing.SystemColors.Window
        Me.Xora111.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora111, CType(11, Short))
        Me.Xora111.Location = New System.Drawing.Point(108, 235)
        Me.Xora111.MaxLength = 5
        Me.Xora111.Name = "Xora111"
        Me.Xora111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora111.Size = New System.Drawing.Size(50, 15)
        Me.Xora111.TabIndex = 34
        '
        'Xora211
        '
        Me.Xora211.AcceptsReturn = True
        Me.Xora211.BackColor = System.Drawing.SystemColors.Window
        Me.Xora211.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora211, CType(11, Short))
        Me.Xora211.Location = New System.Drawing.Point(162, 235)
        Me.Xora211.MaxLength = 5
        Me.Xora211.Name = "Xora211"
        Me.Xora211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora211.Size = New System.Drawing.Size(50, 15)
        Me.Xora211.TabIndex = 35
        '
        'Xora110
        '
        Me.Xora110.AcceptsReturn = True
        Me.Xora110.BackColor = System.Drawing.SystemColors.Window
        Me.Xora110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora110, CType(10, Short))
        Me.Xora110.Location = New System.Drawing.Point(108, 214)
        Me.Xora110.MaxLength = 5
        Me.Xora110.Name = "Xora110"
        Me.Xora110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora110.Size = New System.Drawing.Size(50, 15)
        Me.Xora110.TabIndex = 31
        '
        'Xora210
        '
        Me.Xora210.AcceptsReturn = True
        Me.Xora210.BackColor = System.Drawing.SystemColors.Window
        Me.Xora210.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora210, CType(10, Short))
        Me.Xora210.Location = New System.Drawing.Point(162, 214)
        Me.Xora210.MaxLength = 5
        Me.Xora210.Name = "Xora210"
        Me.Xora210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora210.Size = New System.Drawing.Size(50, 15)
        Me.Xora210.TabIndex = 32
        '
        'Xora19
        '
        Me.Xora19.AcceptsReturn = True
        Me.Xora19.BackColor = System.Drawing.SystemColors.Window
        Me.Xora19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora19, CType(9, Short))
        Me.Xora19.Location = New System.Drawing.Point(108, 193)
        Me.Xora19.MaxLength = 5
        Me.Xora19.Name = "Xora19"
        Me.Xora19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora19.Size = New System.Drawing.Size(50, 15)
        Me.Xora19.TabIndex = 28
        '
        'Xora29
        '
        Me.Xora29.AcceptsReturn = True
        Me.Xora29.BackColor = System.Drawing.SystemColors.Window
        Me.Xora29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora29, CType(9, Short))
        Me.Xora29.Location = New System.Drawing.Point(162, 193)
        Me.Xora29.MaxLength = 5
        Me.Xora29.Name = "Xora29"
        Me.Xora29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora29.Size = New System.Drawing.Size(50, 15)
        Me.Xora29.TabIndex = 29
        '
        'Xora18
        '
        Me.Xora18.AcceptsReturn = True
        Me.Xora18.BackColor = System.Drawing.SystemColors.Window
        Me.Xora18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora18, CType(8, Short))
        Me.Xora18.Location = New System.Drawing.Point(108, 172)
        Me.Xora18.MaxLength = 5
        Me.Xora18.Name = "Xora18"
        Me.Xora18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora18.Size = New System.Drawing.Size(50, 15)
        Me.Xora18.TabIndex = 25
        '
        'Xora28
        '
        Me.Xora28.AcceptsReturn = True
        Me.Xora28.BackColor = System.Drawing.SystemColors.Window
        Me.Xora28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora28, CType(8, Short))
        Me.Xora28.Location = New System.Drawing.Point(162, 172)
        Me.Xora28.MaxLength = 5
        Me.Xora28.Name = "Xora28"
        Me.Xora28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora28.Size = New System.Drawing.Size(50, 15)
        Me.Xora28.TabIndex = 26
        '
        'Xora17
        '
        Me.Xora17.AcceptsReturn = True
        Me.Xora17.BackColor = System.Drawing.SystemColors.Window
        Me.Xora17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora17, CType(7, Short))
        Me.Xora17.Location = New System.Drawing.Point(108, 151)
        Me.Xora17.MaxLength = 5
        Me.Xora17.Name = "Xora17"
        Me.Xora17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora17.Size = New System.Drawing.Size(50, 15)
        Me.Xora17.TabIndex = 22
        '
        'Xora27
        '
        Me.Xora27.AcceptsReturn = True
        Me.Xora27.BackColor = System.Drawing.SystemColors.Window
        Me.Xora27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora27, CType(7, Short))
        Me.Xora27.Location = New System.Drawing.Point(162, 151)
        Me.Xora27.MaxLength = 5
        Me.Xora27.Name = "Xora27"
        Me.Xora27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora27.Size = New System.Drawing.Size(50, 15)
        Me.Xora27.TabIndex = 23
        '
        'Xora16
        '
        Me.Xora16.AcceptsReturn = True
        Me.Xora16.BackColor = System.Drawing.SystemColors.Window
        Me.Xora16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora16, CType(6, Short))
        Me.Xora16.Location = New System.Drawing.Point(108, 130)
        Me.Xora16.MaxLength = 5
        Me.Xora16.Name = "Xora16"
        Me.Xora16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora16.Size = New System.Drawing.Size(50, 15)
        Me.Xora16.TabIndex = 19
        '
        'Xora26
        '
        Me.Xora26.AcceptsReturn = True
        Me.Xora26.BackColor = System.Drawing.SystemColors.Window
        Me.Xora26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora26, CType(6, Short))
        Me.Xora26.Location = New System.Drawing.Point(162, 130)
        Me.Xora26.MaxLength = 5
        Me.Xora26.Name = "Xora26"
        Me.Xora26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora26.Size = New System.Drawing.Size(50, 15)
        Me.Xora26.TabIndex = 20
        '
        'Xora15
        '
        Me.Xora15.AcceptsReturn = True
        Me.Xora15.BackColor = System.Drawing.SystemColors.Window
        Me.Xora15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora15, CType(5, Short))
        Me.Xora15.Location = New System.Drawing.Point(108, 109)
        Me.Xora15.MaxLength = 5
        Me.Xora15.Name = "Xora15"
        Me.Xora15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora15.Size = New System.Drawing.Size(50, 15)
        Me.Xora15.TabIndex = 16
        '
        'Xora25
        '
        Me.Xora25.AcceptsReturn = True
        Me.Xora25.BackColor = System.Drawing.SystemColors.Window
        Me.Xora25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora25, CType(5, Short))
        Me.Xora25.Location = New System.Drawing.Point(162, 109)
        Me.Xora25.MaxLength = 5
        Me.Xora25.Name = "Xora25"
        Me.Xora25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora25.Size = New System.Drawing.Size(50, 15)
        Me.Xora25.TabIndex = 17
        '
        'Xora14
        '
        Me.Xora14.AcceptsReturn = True
        Me.Xora14.BackColor = System.Drawing.SystemColors.Window
        Me.Xora14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora14, CType(4, Short))
        Me.Xora14.Location = New System.Drawing.Point(108, 88)
        Me.Xora14.MaxLength = 5
        Me.Xora14.Name = "Xora14"
        Me.Xora14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora14.Size = New System.Drawing.Size(50, 15)
        Me.Xora14.TabIndex = 13
        '
        'Xora24
        '
        Me.Xora24.AcceptsReturn = True
        Me.Xora24.BackColor = System.Drawing.SystemColors.Window
        Me.Xora24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora24, CType(4, Short))
        Me.Xora24.Location = New System.Drawing.Point(162, 88)
        Me.Xora24.MaxLength = 5
        Me.Xora24.Name = "Xora24"
        Me.Xora24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora24.Size = New System.Drawing.Size(50, 15)
        Me.Xora24.TabIndex = 14
        '
        'Xora13
        '
        Me.Xora13.AcceptsReturn = True
        Me.Xora13.BackColor = System.Drawing.SystemColors.Window
        Me.Xora13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora13, CType(3, Short))
        Me.Xora13.Location = New System.Drawing.Point(108, 67)
        Me.Xora13.MaxLength = 5
        Me.Xora13.Name = "Xora13"
        Me.Xora13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora13.Size = New System.Drawing.Size(50, 15)
        Me.Xora13.TabIndex = 10
        '
        'Xora23
        '
        Me.Xora23.AcceptsReturn = True
        Me.Xora23.BackColor = System.Drawing.SystemColors.Window
        Me.Xora23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora23, CType(3, Short))
        Me.Xora23.Location = New System.Drawing.Point(162, 67)
        Me.Xora23.MaxLength = 5
        Me.Xora23.Name = "Xora23"
        Me.Xora23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora23.Size = New System.Drawing.Size(50, 15)
        Me.Xora23.TabIndex = 11
        '
        'Xora12
        '
        Me.Xora12.AcceptsReturn = True
        Me.Xora12.BackColor = System.Drawing.SystemColors.Window
        Me.Xora12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora12, CType(2, Short))
        Me.Xora12.Location = New System.Drawing.Point(108, 46)
        Me.Xora12.MaxLength = 5
        Me.Xora12.Name = "Xora12"
        Me.Xora12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora12.Size = New System.Drawing.Size(50, 15)
        Me.Xora12.TabIndex = 7
        '
        'Xora22
        '
        Me.Xora22.AcceptsReturn = True
        Me.Xora22.BackColor = System.Drawing.SystemColors.Window
        Me.Xora22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora22, CType(2, Short))
        Me.Xora22.Location = New System.Drawing.Point(162, 46)
        Me.Xora22.MaxLength = 5
        Me.Xora22.Name = "Xora22"
        Me.Xora22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora22.Size = New System.Drawing.Size(50, 15)
        Me.Xora22.TabIndex = 8
        '
        'Xora11
        '
        Me.Xora11.AcceptsReturn = True
        Me.Xora11.BackColor = System.Drawing.SystemColors.Window
        Me.Xora11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora11, CType(1, Short))
        Me.Xora11.Location = New System.Drawing.Point(108, 25)
        Me.Xora11.MaxLength = 5
        Me.Xora11.Name = "Xora11"
        Me.Xora11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora11.Size = New System.Drawing.Size(50, 15)
        Me.Xora11.TabIndex = 4
        '
        'Xora21
        '
        Me.Xora21.AcceptsReturn = True
        Me.Xora21.BackColor = System.Drawing.SystemColors.Window
        Me.Xora21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora21, CType(1, Short))
        Me.Xora21.Location = New System.Drawing.Point(162, 25)
        Me.Xora21.MaxLength = 5
        Me.Xora21.Name = "Xora21"
        Me.Xora21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora21.Size = New System.Drawing.Size(50, 15)
        Me.Xora21.TabIndex = 5
        '
        'Xora10
        '
        Me.Xora10.AcceptsReturn = True
        Me.Xora10.BackColor = System.Drawing.SystemColors.Window
        Me.Xora10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora10, CType(0, Short))
        Me.Xora10.Location = New System.Drawing.Point(108, 4)
        Me.Xora10.MaxLength = 5
        Me.Xora10.Name = "Xora10"
        Me.Xora10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora10.Size = New System.Drawing.Size(50, 15)
        Me.Xora10.TabIndex = 1
        '
        'Xora20
        '
        Me.Xora20.AcceptsReturn = True
        Me.Xora20.BackColor = System.Drawing.SystemColors.Window
        Me.Xora20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora20, CType(0, Short))
        Me.Xora20.Location = New System.Drawing.Point(162, 4)
        Me.Xora20.MaxLength = 5
        Me.Xora20.Name = "Xora20"
        Me.Xora20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora20.Size = New System.Drawing.Size(50, 15)
        Me.Xora20.TabIndex = 2
        '
        'Xhmer30
        '
        Me.Xhmer30.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer30, CType(30, Short))
        Me.Xhmer30.Location = New System.Drawing.Point(218, 256)
        Me.Xhmer30.Name = "Xhmer30"
        Me.Xhmer30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer30.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer30.TabIndex = 90
        Me.Xhmer30.UseVisualStyleBackColor = False
        '
        'Xhmer29
        '
        Me.Xhmer29.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer29, CType(29, Short))
        Me.Xhmer29.Location = New System.Drawing.Point(218, 235)
        Me.Xhmer29.Name = "Xhmer29"
        Me.Xhmer29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer29.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer29.TabIndex = 87
        Me.Xhmer29.UseVisualStyleBackColor = False
        '
        'Xhmer28
        '
        Me.Xhmer28.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer28, CType(28, Short))
        Me.Xhmer28.Location = New System.Drawing.Point(218, 214)
        Me.Xhmer28.Name = "Xhmer28"
        Me.Xhmer28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer28.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer28.TabIndex = 84
        Me.Xhmer28.UseVisualStyleBackColor = False
        '
        'Xhmer27
        '
        Me.Xhmer27.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer27, CType(27, Short))
        Me.Xhmer27.Location = New System.Drawing.Point(218, 193)
        Me.Xhmer27.Name = "Xhmer27"
        Me.Xhmer27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer27.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer27.TabIndex = 81
        Me.Xhmer27.UseVisualStyleBackColor = False
        '
        'Xhmer26
        '
        Me.Xhmer26.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer26, CType(26, Short))
        Me.Xhmer26.Location = New System.Drawing.Point(218, 172)
        Me.Xhmer26.Name = "Xhmer26"
        Me.Xhmer26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer26.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer26.TabIndex = 78
        Me.Xhmer26.UseVisualStyleBackColor = False
        '
        'Xhmer25
        '
        Me.Xhmer25.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer25, CType(25, Short))
        Me.Xhmer25.Location = New System.Drawing.Point(218, 151)
        Me.Xhmer25.Name = "Xhmer25"
        Me.Xhmer25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer25.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer25.TabIndex = 75
        Me.Xhmer25.UseVisualStyleBackColor = False
        '
        'Xhmer24
        '
        Me.Xhmer24.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer24, CType(24, Short))
        Me.Xhmer24.Location = New System.Drawing.Point(218, 130)
        Me.Xhmer24.Name = "Xhmer24"
        Me.Xhmer24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer24.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer24.TabIndex = 72
        Me.Xhmer24.UseVisualStyleBackColor = False
        '
        'Xhmer23
        '
        Me.Xhmer23.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer23, CType(23, Short))
        Me.Xhmer23.Location = New System.Drawing.Point(218, 109)
        Me.Xhmer23.Name = "Xhmer23"
        Me.Xhmer23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer23.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer23.TabIndex = 69
        Me.Xhmer23.UseVisualStyleBackColor = False
        '
        'Xhmer22
        '
        Me.Xhmer22.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer22, CType(22, Short))
        Me.Xhmer22.Location = New System.Drawing.Point(218, 88)
        Me.Xhmer22.Name = "Xhmer22"
        Me.Xhmer22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer22.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer22.TabIndex = 66
        Me.Xhmer22.UseVisualStyleBackColor = False
        '
        'Xhmer21
        '
        Me.Xhmer21.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer21, CType(21, Short))
        Me.Xhmer21.Location = New System.Drawing.Point(218, 67)
        Me.Xhmer21.Name = "Xhmer21"
        Me.Xhmer21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer21.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer21.TabIndex = 63
        Me.Xhmer21.UseVisualStyleBackColor = False
        '
        'Xhmer20
        '
        Me.Xhmer20.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer20, CType(20, Short))
        Me.Xhmer20.Location = New System.Drawing.Point(218, 46)
        Me.Xhmer20.Name = "Xhmer20"
        Me.Xhmer20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer20.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer20.TabIndex = 60
        Me.Xhmer20.UseVisualStyleBackColor = False
        '
        'Xhmer19
        '
        Me.Xhmer19.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer19, CType(19, Short))
        Me.Xhmer19.Location = New System.Drawing.Point(218, 25)
        Me.Xhmer19.Name = "Xhmer19"
        Me.Xhmer19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer19.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer19.TabIndex = 57
        Me.Xhmer19.UseVisualStyleBackColor = False
        '
        'Xhmer18
        '
        Me.Xhmer18.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer18, CType(18, Short))
        Me.Xhmer18.Location = New System.Drawing.Point(218, 4)
        Me.Xhmer18.Name = "Xhmer18"
        Me.Xhmer18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer18.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer18.TabIndex = 54
        Me.Xhmer18.UseVisualStyleBackColor = False
        '
        'Xhmer17
        '
        Me.Xhmer17.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer17, CType(17, Short))
        Me.Xhmer17.Location = New System.Drawing.Point(3, 367)
        Me.Xhmer17.Name = "Xhmer17"
        Me.Xhmer17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer17.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer17.TabIndex = 51
        Me.Xhmer17.UseVisualStyleBackColor = False
        '
        'Xhmer16
        '
        Me.Xhmer16.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer16, CType(16, Short))
        Me.Xhmer16.Location = New System.Drawing.Point(3, 343)
        Me.Xhmer16.Name = "Xhmer16"
        Me.Xhmer16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer16.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer16.TabIndex = 48
        Me.Xhmer16.UseVisualStyleBackColor = False
        '
        'Xhmer15
        '
        Me.Xhmer15.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer15, CType(15, Short))
        Me.Xhmer15.Location = New System.Drawing.Point(3, 319)
        Me.Xhmer15.Name = "Xhmer15"
        Me.Xhmer15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer15.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer15.TabIndex = 45
        Me.Xhmer15.UseVisualStyleBackColor = False
        '
        'Xhmer14
        '
        Me.Xhmer14.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer14, CType(14, Short))
        Me.Xhmer14.Location = New System.Drawing.Point(3, 298)
        Me.Xhmer14.Name = "Xhmer14"
        Me.Xhmer14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer14.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer14.TabIndex = 42
        Me.Xhmer14.UseVisualStyleBackColor = False
        '
        'Xhmer13
        '
        Me.Xhmer13.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer13, CType(13, Short))
        Me.Xhmer13.Location = New System.Drawing.Point(3, 277)
        Me.Xhmer13.Name = "Xhmer13"
        Me.Xhmer13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer13.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer13.TabIndex = 39
        Me.Xhmer13.UseVisualStyleBackColor = False
        '
        'Xhmer12
        '
        Me.Xhmer12.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer12, CType(12, Short))
        Me.Xhmer12.Location = New System.Drawing.Point(3, 256)
        Me.Xhmer12.Name = "Xhmer12"
        Me.Xhmer12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer12.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer12.TabIndex = 36
        Me.Xhmer12.UseVisualStyleBackColor = False
        '
        'Xhmer11
        '
        Me.Xhmer11.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer11, CType(11, Short))
        Me.Xhmer11.Location = New System.Drawing.Point(3, 235)
        Me.Xhmer11.Name = "Xhmer11"
        Me.Xhmer11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer11.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer11.TabIndex = 33
        Me.Xhmer11.UseVisualStyleBackColor = False
        '
        'Xhmer10
        '
        Me.Xhmer10.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer10, CType(10, Short))
        Me.Xhmer10.Location = New System.Drawing.Point(3, 214)
        Me.Xhmer10.Name = "Xhmer10"
        Me.Xhmer10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer10.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer10.TabIndex = 30
        Me.Xhmer10.UseVisualStyleBackColor = False
        '
        'Xhmer9
        '
        Me.Xhmer9.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer9, CType(9, Short))
        Me.Xhmer9.Location = New System.Drawing.Point(3, 193)
        Me.Xhmer9.Name = "Xhmer9"
        Me.Xhmer9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer9.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer9.TabIndex = 27
        Me.Xhmer9.UseVisualStyleBackColor = False
        '
        'Xhmer8
        '
        Me.Xhmer8.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer8, CType(8, Short))
        Me.Xhmer8.Location = New System.Drawing.Point(3, 172)
        Me.Xhmer8.Name = "Xhmer8"
        Me.Xhmer8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer8.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer8.TabIndex = 24
        Me.Xhmer8.UseVisualStyleBackColor = False
        '
        'Xhmer7
        '
        Me.Xhmer7.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer7, CType(7, Short))
        Me.Xhmer7.Location = New System.Drawing.Point(3, 151)
        Me.Xhmer7.Name = "Xhmer7"
        Me.Xhmer7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer7.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer7.TabIndex = 21
        Me.Xhmer7.UseVisualStyleBackColor = False
        '
        'Xhmer6
        '
        Me.Xhmer6.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer6, CType(6, Short))
        Me.Xhmer6.Location = New System.Drawing.Point(3, 130)
        Me.Xhmer6.Name = "Xhmer6"
        Me.Xhmer6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer6.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer6.TabIndex = 18
        Me.Xhmer6.UseVisualStyleBackColor = False
        '
        'Xhmer5
        '
        Me.Xhmer5.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer5, CType(5, Short))
        Me.Xhmer5.Location = New System.Drawing.Point(3, 109)
        Me.Xhmer5.Name = "Xhmer5"
        Me.Xhmer5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer5.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer5.TabIndex = 15
        Me.Xhmer5.UseVisualStyleBackColor = False
        '
        'Xhmer4
        '
        Me.Xhmer4.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer4, CType(4, Short))
        Me.Xhmer4.Location = New System.Drawing.Point(3, 88)
        Me.Xhmer4.Name = "Xhmer4"
        Me.Xhmer4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer4.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer4.TabIndex = 12
        Me.Xhmer4.UseVisualStyleBackColor = False
        '
        'Xhmer3
        '
        Me.Xhmer3.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer3, CType(3, Short))
        Me.Xhmer3.Location = New System.Drawing.Point(3, 67)
        Me.Xhmer3.Name = "Xhmer3"
        Me.Xhmer3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer3.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer3.TabIndex = 9
        Me.Xhmer3.UseVisualStyleBackColor = False
        '
        'Xhmer2
        '
        Me.Xhmer2.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer2, CType(2, Short))
        Me.Xhmer2.Location = New System.Drawing.Point(3, 46)
        Me.Xhmer2.Name = "Xhmer2"
        Me.Xhmer2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer2.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer2.TabIndex = 6
        Me.Xhmer2.UseVisualStyleBackColor = False
        '
        'Xhmer1
        '
        Me.Xhmer1.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer1, CType(1, Short))
        Me.Xhmer1.Location = New System.Drawing.Point(3, 25)
        Me.Xhmer1.Name = "Xhmer1"
        Me.Xhmer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer1.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer1.TabIndex = 3
        Me.Xhmer1.UseVisualStyleBackColor = False
        '
        'Xhmer0
        '
        Me.Xhmer0.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer0, CType(0, Short))
        Me.Xhmer0.Location = New System.Drawing.Point(3, 4)
        Me.Xhmer0.Name = "Xhmer0"
        Me.Xhmer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer0.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer0.TabIndex = 0
        Me.Xhmer0.Text = "Παρ 10/10"
        Me.Xhmer0.UseVisualStyleBackColor = False
        '
        'Xhmer41
        '
        Me.Xhmer41.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer41, CType(41, Short))
        Me.Xhmer41.Location = New System.Drawing.Point(218, 487)
        Me.Xhmer41.Name = "Xhmer41"
        Me.Xhmer41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer41.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer41.TabIndex = 123
        Me.Xhmer41.UseVisualStyleBackColor = False
        '
        'Xhmer40
        '
        Me.Xhmer40.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer40, CType(40, Short))
        Me.Xhmer40.Location = New System.Drawing.Point(218, 466)
        Me.Xhmer40.Name = "Xhmer40"
        Me.Xhmer40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer40.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer40.TabIndex = 120
        Me.Xhmer40.UseVisualStyleBackColor = False
        '
        'Xhmer39
        '
        Me.Xhmer39.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer39, CType(39, Short))
        Me.Xhmer39.Location = New System.Drawing.Point(218, 445)
        Me.Xhmer39.Name = "Xhmer39"
        Me.Xhmer39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer39.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer39.TabIndex = 117
        Me.Xhmer39.UseVisualStyleBackColor = False
        '
        'Xhmer38
        '
        Me.Xhmer38.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer38, CType(38, Short))
        Me.Xhmer38.Location = New System.Drawing.Point(218, 424)
        Me.Xhmer38.Name = "Xhmer38"
        Me.Xhmer38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer38.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer38.TabIndex = 114
        Me.Xhmer38.UseVisualStyleBackColor = False
        '
        'Xhmer37
        '
        Me.Xhmer37.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer37, CType(37, Short))
        Me.Xhmer37.Location = New System.Drawing.Point(218, 403)
        Me.Xhmer37.Name = "Xhmer37"
        Me.Xhmer37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer37.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer37.TabIndex = 111
        Me.Xhmer37.UseVisualStyleBackColor = False
        '
        'Xhmer36
        '
        Me.Xhmer36.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer36, CType(36, Short))
        Me.Xhmer36.Location = New System.Drawing.Point(218, 382)
        Me.Xhmer36.Name = "Xhmer36"
        Me.Xhmer36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer36.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer36.TabIndex = 108
        Me.Xhmer36.UseVisualStyleBackColor = False
        '
        'Xhmer35
        '
        Me.Xhmer35.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer35, CType(35, Short))
        Me.Xhmer35.Location = New System.Drawing.Point(218, 361)
        Me.Xhmer35.Name = "Xhmer35"
        Me.Xhmer35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer35.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer35.TabIndex = 105
        Me.Xhmer35.UseVisualStyleBackColor = False
        '
        'Xhmer34
        '
        Me.Xhmer34.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer34, CType(34, Short))
        Me.Xhmer34.Location = New System.Drawing.Point(218, 340)
        Me.Xhmer34.Name = "Xhmer34"
        Me.Xhmer34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer34.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer34.TabIndex = 102
        Me.Xhmer34.UseVisualStyleBackColor = False
        '
        'Xhmer33
        '
        Me.Xhmer33.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer33, CType(33, Short))
        Me.Xhmer33.Location = New System.Drawing.Point(218, 319)
        Me.Xhmer33.Name = "Xhmer33"
        Me.Xhmer33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer33.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer33.TabIndex = 99
        Me.Xhmer33.UseVisualStyleBackColor = False
        '
        'Xhmer32
        '
        Me.Xhmer32.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer32, CType(32, Short))
        Me.Xhmer32.Location = New System.Drawing.Point(218, 298)
        Me.Xhmer32.Name = "Xhmer32"
        Me.Xhmer32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer32.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer32.TabIndex = 96
        Me.Xhmer32.UseVisualStyleBackColor = False
        '
        'Xhmer31
        '
        Me.Xhmer31.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer31, CType(31, Short))
        Me.Xhmer31.Location = New System.Drawing.Point(218, 277)
        Me.Xhmer31.Name = "Xhmer31"
        Me.Xhmer31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer31.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer31.TabIndex = 93
        Me.Xhmer31.UseVisualStyleBackColor = False
        '
        'Xora141
        '
        Me.Xora141.AcceptsReturn = True
        Me.Xora141.BackColor = System.Drawing.SystemColors.Window
        Me.Xora141.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora141.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora141.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora141, CType(41, Short))
        Me.Xora141.Location = New System.Drawing.Point(324, 487)
        Me.Xora141.MaxLength = 5
        Me.Xora141.Name = "Xora141"
        Me.Xora141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora141.Size = New System.Drawing.Size(50, 15)
        Me.Xora141.TabIndex = 124
        '
        'Xora140
        '
        Me.Xora140.AcceptsReturn = True
        Me.Xora140.BackColor = System.Drawing.SystemColors.Window
        Me.Xora140.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora140.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora140.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora140, CType(40, Short))
        Me.Xora140.Location = New System.Drawing.Point(324, 466)
        Me.Xora140.MaxLength = 5
        Me.Xora140.Name = "Xora140"
        Me.Xora140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora140.Size = New System.Drawing.Size(50, 15)
        Me.Xora140.TabIndex = 121
        '
        'Xora139
        '
        Me.Xora139.AcceptsReturn = True
        Me.Xora139.BackColor = System.Drawing.SystemColors.Window
        Me.Xora139.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora139.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora139.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora139, CType(39, Short))
        Me.Xora139.Location = New System.Drawing.Point(324, 445)
        Me.Xora139.MaxLength = 5
        Me.Xora139.Name = "Xora139"
        Me.Xora139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora139.Size = New System.Drawing.Size(50, 15)
        Me.Xora139.TabIndex = 118
        '
        'Xora138
        '
        Me.Xora138.AcceptsReturn = True
        Me.Xora138.BackColor = System.Drawing.SystemColors.Window
        Me.Xora138.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora138.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora138.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora138, CType(38, Short))
        Me.Xora138.Location = New System.Drawing.Point(324, 424)
        Me.Xora138.MaxLength = 5
        Me.Xora138.Name = "Xora138"
        Me.Xora138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora138.Size = New System.Drawing.Size(50, 15)
        Me.Xora138.TabIndex = 115
        '
        'Xora137
        '
        Me.Xora137.AcceptsReturn = True
        Me.Xora137.BackColor = System.Drawing.SystemColors.Window
        Me.Xora137.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora137.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora137.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora137, CType(37, Short))
        Me.Xora137.Location = New System.Drawing.Point(324, 403)
        Me.Xora137.MaxLength = 5
        Me.Xora137.Name = "Xora137"
        Me.Xora137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora137.Size = New System.Drawing.Size(50, 15)
        Me.Xora137.TabIndex = 112
        '
        'Xora136
        '
        Me.Xora136.AcceptsReturn = True
        Me.Xora136.BackColor = System.Drawing.SystemColors.Window
        Me.Xora136.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora136.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora136.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora136, CType(36, Short))
        Me.Xora136.Location = New System.Drawing.Point(324, 382)
        Me.Xora136.MaxLength = 5
        Me.Xora136.Name = "Xora136"
        Me.Xora136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora136.Size = New System.Drawing.Size(50, 15)
        Me.Xora136.TabIndex = 109
        '
        'Xora135
        '
        Me.Xora135.AcceptsReturn = True
        Me.Xora135.BackColor = System.Drawing.SystemColors.Window
        Me.Xora135.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora135.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora135.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora135, CType(35, Short))
        Me.Xora135.Location = New System.Drawing.Point(324, 361)
        Me.Xora135.MaxLength = 5
        Me.Xora135.Name = "Xora135"
        Me.Xora135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora135.Size = New System.Drawing.Size(50, 15)
        Me.Xora135.TabIndex = 106
        '
        'Xora134
        '
        Me.Xora134.AcceptsReturn = True
        Me.Xora134.BackColor = System.Drawing.SystemColors.Window
        Me.Xora134.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora134.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora134.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora134, CType(34, Short))
        Me.Xora134.Location = New System.Drawing.Point(324, 340)
        Me.Xora134.MaxLength = 5
        Me.Xora134.Name = "Xora134"
        Me.Xora134.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora134.Size = New System.Drawing.Size(50, 15)
        Me.Xora134.TabIndex = 103
        '
        'Xora133
        '
        Me.Xora133.AcceptsReturn = True
        Me.Xora133.BackColor = System.Drawing.SystemColors.Window
        Me.Xora133.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora133.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora133.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora133, CType(33, Short))
        Me.Xora133.Location = New System.Drawing.Point(324, 319)
        Me.Xora133.MaxLength = 5
        Me.Xora133.Name = "Xora133"
        Me.Xora133.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora133.Size = New System.Drawing.Size(50, 15)
        Me.Xora133.TabIndex = 100
        '
        'Xora132
        '
        Me.Xora132.AcceptsReturn = True
        Me.Xora132.BackColor = System.Drawing.SystemColors.Window
        Me.Xora132.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora132.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora132.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora132, CType(32, Short))
        Me.Xora132.Location = New System.Drawing.Point(324, 298)
        Me.Xora132.MaxLength = 5
        Me.Xora132.Name = "Xora132"
        Me.Xora132.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora132.Size = New System.Drawing.Size(50, 15)
        Me.Xora132.TabIndex = 97
        '
        'Xora131
        '
        Me.Xora131.AcceptsReturn = True
        Me.Xora131.BackColor = System.Drawing.SystemColors.Window
        Me.Xora131.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora131.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora131.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora131, CType(31, Short))
        Me.Xora131.Location = New System.Drawing.Point(324, 277)
        Me.Xora131.MaxLength = 5
        Me.Xora131.Name = "Xora131"
        Me.Xora131.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora131.Size = New System.Drawing.Size(50, 15)
        Me.Xora131.TabIndex = 94
        '
        'Xora241
        '
        Me.Xora241.AcceptsReturn = True
        Me.Xora241.BackColor = System.Drawing.SystemColors.Window
        Me.Xora241.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora241.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora241.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora241, CType(41, Short))
        Me.Xora241.Location = New System.Drawing.Point(380, 487)
        Me.Xora241.MaxLength = 5
        Me.Xora241.Name = "Xora241"
        Me.Xora241.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora241.Size = New System.Drawing.Size(50, 15)
        Me.Xora241.TabIndex = 125
        '
        'Xora240
        '
        Me.Xora240.AcceptsReturn = True
        Me.Xora240.BackColor = System.Drawing.SystemColors.Window
        Me.Xora240.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora240.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora240.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora240, CType(40, Short))
        Me.Xora240.Location = New System.Drawing.Point(380, 466)
        Me.Xora240.MaxLength = 5
        Me.Xora240.Name = "Xora240"
        Me.Xora240.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora240.Size = New System.Drawing.Size(50, 15)
        Me.Xora240.TabIndex = 122
        '
        'Xora239
        '
        Me.Xora239.AcceptsReturn = True
        Me.Xora239.BackColor = System.Drawing.SystemColors.Window
        Me.Xora239.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora239.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora239.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora239, CType(39, Short))
        Me.Xora239.Location = New System.Drawing.Point(380, 445)
        Me.Xora239.MaxLength = 5
        Me.Xora239.Name = "Xora239"
        Me.Xora239.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora239.Size = New System.Drawing.Size(50, 15)
        Me.Xora239.TabIndex = 119
        '
        'Xora238
        '
        Me.Xora238.AcceptsReturn = True
        Me.Xora238.BackColor = System.Drawing.SystemColors.Window
        Me.Xora238.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora238.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora238.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora238, CType(38, Short))
        Me.Xora238.Location = New System.Drawing.Point(380, 424)
        Me.Xora238.MaxLength = 5
        Me.Xora238.Name = "Xora238"
        Me.Xora238.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora238.Size = New System.Drawing.Size(50, 15)
        Me.Xora238.TabIndex = 116
        '
        'Xora237
        '
        Me.Xora237.AcceptsReturn = True
        Me.Xora237.BackColor = System.Drawing.SystemColors.Window
        Me.Xora237.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora237.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora237.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora237, CType(37, Short))
        Me.Xora237.Location = New System.Drawing.Point(380, 403)
        Me.Xora237.MaxLength = 5
        Me.Xora237.Name = "Xora237"
        Me.Xora237.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora237.Size = New System.Drawing.Size(50, 15)
        Me.Xora237.TabIndex = 113
        '
        'Xora236
        '
        Me.Xora236.AcceptsReturn = True
        Me.Xora236.BackColor = System.Drawing.SystemColors.Window
        Me.Xora236.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora236.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora236.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora236, CType(36, Short))
        Me.Xora236.Location = New System.Drawing.Point(380, 382)
        Me.Xora236.MaxLength = 5
        Me.Xora236.Name = "Xora236"
        Me.Xora236.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora236.Size = New System.Drawing.Size(50, 15)
        Me.Xora236.TabIndex = 110
        '
        'Xora235
        '
        Me.Xora235.AcceptsReturn = True
        Me.Xora235.BackColor = System.Drawing.SystemColors.Window
        Me.Xora235.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora235.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora235.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora235, CType(35, Short))
        Me.Xora235.Location = New System.Drawing.Point(380, 361)
        Me.Xora235.MaxLength = 5
        Me.Xora235.Name = "Xora235"
        Me.Xora235.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora235.Size = New System.Drawing.Size(50, 15)
        Me.Xora235.TabIndex = 107
        '
        'Xora234
        '
        Me.Xora234.AcceptsReturn = True
        Me.Xora234.BackColor = System.Drawing.SystemColors.Window
        Me.Xora234.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora234.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora234.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora234, CType(34, Short))
        Me.Xora234.Location = New System.Drawing.Point(380, 340)
        Me.Xora234.MaxLength = 5
        Me.Xora234.Name = "Xora234"
        Me.Xora234.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora234.Size = New System.Drawing.Size(50, 15)
        Me.Xora234.TabIndex = 104
        '
        'Xora233
        '
        Me.Xora233.AcceptsReturn = True
        Me.Xora233.BackColor = System.Drawing.SystemColors.Window
        Me.Xora233.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora233.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora233.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora233, CType(33, Short))
        Me.Xora233.Location = New System.Drawing.Point(380, 319)
        Me.Xora233.MaxLength = 5
        Me.Xora233.Name = "Xora233"
        Me.Xora233.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora233.Size = New System.Drawing.Size(50, 15)
        Me.Xora233.TabIndex = 101
        '
        'Xora232
        '
        Me.Xora232.AcceptsReturn = True
        Me.Xora232.BackColor = System.Drawing.SystemColors.Window
        Me.Xora232.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora232.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora232.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora232, CType(32, Short))
        Me.Xora232.Location = New System.Drawing.Point(380, 298)
        Me.Xora232.MaxLength = 5
        Me.Xora232.Name = "Xora232"
        Me.Xora232.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora232.Size = New System.Drawing.Size(50, 15)
        Me.Xora232.TabIndex = 98
        '
        'Xora231
        '
        Me.Xora231.AcceptsReturn = True
        Me.Xora231.BackColor = System.Drawing.SystemColors.Window
        Me.Xora231.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora231.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora231.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora231, CType(31, Short))
        Me.Xora231.Location = New System.Drawing.Point(380, 277)
        Me.Xora231.MaxLength = 5
        Me.Xora231.Name = "Xora231"
        Me.Xora231.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora231.Size = New System.Drawing.Size(50, 15)
        Me.Xora231.TabIndex = 95
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'Lbl
        '
        Me.Lbl.AutoSize = True
        Me.Lbl.Location = New System.Drawing.Point(3, 386)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(144, 16)
        Me.Lbl.TabIndex = 180
        Me.Lbl.Text = "Σύνολο Ημερών:   "
        '
        'OikHmer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(434, 505)
        Me.Controls.Add(Me.Lbl)
        Me.Controls.Add(Me.Xora141)
        Me.Controls.Add(Me.Xora241)
        Me.Controls.Add(Me.Xora140)
        Me.Controls.Add(Me.Xora240)
        Me.Controls.Add(Me.Xora139)
        Me.Controls.Add(Me.Xora239)
        Me.Controls.Add(Me.Xora138)
        Me.Controls.Add(Me.Xora238)
        Me.Controls.Add(Me.Xora137)
        Me.Controls.Add(Me.Xora237)
        Me.Controls.Add(Me.Xora136)
        Me.Controls.Add(Me.Xora236)
        Me.Controls.Add(Me.Xora135)
        Me.Controls.Add(Me.Xora235)
        Me.Controls.Add(Me.Xora134)
        Me.Controls.Add(Me.Xora234)
        Me.Controls.Add(Me.Xora133)
        Me.Controls.Add(Me.Xora233)
        Me.Controls.Add(Me.Xora132)
        Me.Controls.Add(Me.Xora232)
        Me.Controls.Add(Me.Xora131)
        Me.Controls.Add(Me.Xora231)
        Me.Controls.Add(Me.Xhmer41)
        Me.Controls.Add(Me.Xhmer40)
        Me.Controls.Add(Me.Xhmer39)
        Me.Controls.Add(Me.Xhmer38)
        Me.Controls.Add(Me.Xhmer37)
        Me.Controls.Add(Me.Xhmer36)
        Me.Controls.Add(Me.Xhmer35)
        Me.Controls.Add(Me.Xhmer34)
        Me.Controls.Add(Me.Xhmer33)
        Me.Controls.Add(Me.Xhmer32)
        Me.Controls.Add(Me.Xhmer31)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Zerobut)
        Me.Controls.Add(Me.Xora130)
        Me.Controls.Add(Me.Xora230)
        Me.Controls.Add(Me.Xora129)
        Me.Controls.Add(Me.Xora229)
        Me.Controls.Add(Me.Xora128)
        Me.Controls.Add(Me.Xora228)
        Me.Controls.Add(Me.Xora127)
        Me.Controls.Add(Me.Xora227)
        Me.Controls.Add(Me.Xora126)
        Me.Controls.Add(Me.Xora226)
        Me.Controls.Add(Me.Xora125)
        Me.Controls.Add(Me.Xora225)
        Me.Controls.Add(Me.Xora124)
        Me.Controls.Add(Me.Xora224)
        Me.Controls.Add(Me.Xora123)
        Me.Controls.Add(Me.Xora223)
        Me.Controls.Add(Me.Xora122)
        Me.Controls.Add(Me.Xora222)
        Me.Controls.Add(Me.Xora121)
        Me.Controls.Add(Me.Xora221)
        Me.Controls.Add(Me.Xora120)
        Me.Controls.Add(Me.Xora220)
        Me.Controls.Add(Me.Xora119)
        Me.Controls.Add(Me.Xora219)
        Me.Controls.Add(Me.Xora118)
        Me.Controls.Add(Me.Xora218)
        Me.Controls.Add(Me.Xora117)
        Me.Controls.Add(Me.Xora217)
        Me.Controls.Add(Me.Xora116)
        Me.Controls.Add(Me.Xora216)
        Me.Controls.Add(Me.Xora115)
        Me.Controls.Add(Me.Xora215)
        Me.Controls.Add(Me.Xora114)
        Me.Controls.Add(Me.Xora214)
        Me.Controls.Add(Me.Xora113)
        Me.Controls.Add(Me.Xora213)
        Me.Controls.Add(Me.Xora112)
        Me.Controls.Add(Me.Xora212)
        Me.Controls.Add(Me.Xora111)
        Me.Controls.Add(Me.Xora211)
        Me.Controls.Add(Me.Xora110)
        Me.Controls.Add(Me.Xora210)
        Me.Controls.Add(Me.Xora19)
        Me.Controls.Add(Me.Xora29)
        Me.Controls.Add(Me.Xora18)
        Me.Controls.Add(Me.Xora28)
        Me.Controls.Add(Me.Xora17)
        Me.Controls.Add(Me.Xora27)
        Me.Controls.Add(Me.Xora16)
        Me.Controls.Add(Me.Xora26)
        Me.Controls.Add(Me.Xora15)
        Me.Controls.Add(Me.Xora25)
        Me.Controls.Add(Me.Xora14)
        Me.Controls.Add(Me.Xora24)
        Me.Controls.Add(Me.Xora13)
        Me.Controls.Add(Me.Xora23)
        Me.Controls.Add(Me.Xora12)
        Me.Controls.Add(Me.Xora22)
        Me.Controls.Add(Me.Xora11)
        Me.Controls.Add(Me.Xora21)
        Me.Controls.Add(Me.Xora10)
        Me.Controls.Add(Me.Xora20)
        Me.Controls.Add(Me.Xhmer30)
        Me.Controls.Add(Me.Xhmer29)
        Me.Controls.Add(Me.Xhmer28)
        Me.Controls.Add(Me.Xhmer27)
        Me.Controls.Add(Me.Xhmer26)
        Me.Controls.Add(Me.Xhmer25)
        Me.Controls.Add(Me.Xhmer24)
        Me.Controls.Add(Me.Xhmer23)
        Me.Controls.Add(Me.Xhmer22)
        Me.Controls.Add(Me.Xhmer21)
        Me.Controls.Add(Me.Xhmer20)
        Me.Controls.Add(Me.Xhmer19)
        Me.Controls.Add(Me.Xhmer18)
        Me.Controls.Add(Me.Xhmer17)
        Me.Controls.Add(Me.Xhmer16)
        Me.Controls.Add(Me.Xhmer15)
        Me.Controls.Add(Me.Xhmer14)
        Me.Controls.Add(Me.Xhmer13)
        Me.Controls.Add(Me.Xhmer12)
        Me.Controls.Add(Me.Xhmer11)
        Me.Controls.Add(Me.Xhmer10)
        Me.Controls.Add(Me.Xhmer9)
        Me.Controls.Add(Me.Xhmer8)
        Me.Controls.Add(Me.Xhmer7)
        Me.Controls.Add(Me.Xhmer6)
        Me.Controls.Add(Me.Xhmer5)
        Me.Controls.Add(Me.Xhmer4)
        Me.Controls.Add(Me.Xhmer3)
        Me.Controls.Add(Me.Xhmer2)
        Me.Controls.Add(Me.Xhmer1)
        Me.Controls.Add(Me.Xhmer0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OikHmer"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ημερήσιο Ωράριο Εργαζομένου "
        CType(Me.Xhmer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xora1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Xora2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
