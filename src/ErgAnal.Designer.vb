<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgAnal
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
	Public WithEvents NextBut As System.Windows.Forms.Button
	Public WithEvents PrevBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SymLekt As System.Windows.Forms.Label
	Public WithEvents Poso29 As System.Windows.Forms.Label
	Public WithEvents EpiLekt29 As System.Windows.Forms.Label
	Public WithEvents Poso28 As System.Windows.Forms.Label
	Public WithEvents EpiLekt28 As System.Windows.Forms.Label
	Public WithEvents Poso27 As System.Windows.Forms.Label
	Public WithEvents EpiLekt27 As System.Windows.Forms.Label
	Public WithEvents Poso26 As System.Windows.Forms.Label
	Public WithEvents EpiLekt26 As System.Windows.Forms.Label
	Public WithEvents Poso25 As System.Windows.Forms.Label
	Public WithEvents EpiLekt25 As System.Windows.Forms.Label
	Public WithEvents Poso24 As System.Windows.Forms.Label
	Public WithEvents EpiLekt24 As System.Windows.Forms.Label
	Public WithEvents Poso23 As System.Windows.Forms.Label
	Public WithEvents EpiLekt23 As System.Windows.Forms.Label
	Public WithEvents Poso22 As System.Windows.Forms.Label
	Public WithEvents EpiLekt22 As System.Windows.Forms.Label
	Public WithEvents Poso21 As System.Windows.Forms.Label
	Public WithEvents EpiLekt21 As System.Windows.Forms.Label
	Public WithEvents Poso20 As System.Windows.Forms.Label
	Public WithEvents EpiLekt20 As System.Windows.Forms.Label
	Public WithEvents Poso19 As System.Windows.Forms.Label
	Public WithEvents EpiLekt19 As System.Windows.Forms.Label
	Public WithEvents Poso18 As System.Windows.Forms.Label
	Public WithEvents EpiLekt18 As System.Windows.Forms.Label
	Public WithEvents Poso17 As System.Windows.Forms.Label
	Public WithEvents EpiLekt17 As System.Windows.Forms.Label
	Public WithEvents Poso16 As System.Windows.Forms.Label
	Public WithEvents EpiLekt16 As System.Windows.Forms.Label
	Public WithEvents Poso15 As System.Windows.Forms.Label
	Public WithEvents EpiLekt15 As System.Windows.Forms.Label
	Public WithEvents Poso14 As System.Windows.Forms.Label
	Public WithEvents Poso13 As System.Windows.Forms.Label
	Public WithEvents Poso12 As System.Windows.Forms.Label
	Public WithEvents Poso11 As System.Windows.Forms.Label
	Public WithEvents Poso10 As System.Windows.Forms.Label
	Public WithEvents Poso9 As System.Windows.Forms.Label
	Public WithEvents Poso8 As System.Windows.Forms.Label
	Public WithEvents Poso7 As System.Windows.Forms.Label
	Public WithEvents Poso6 As System.Windows.Forms.Label
	Public WithEvents Poso5 As System.Windows.Forms.Label
	Public WithEvents Poso4 As System.Windows.Forms.Label
	Public WithEvents Poso3 As System.Windows.Forms.Label
	Public WithEvents Poso2 As System.Windows.Forms.Label
	Public WithEvents Poso1 As System.Windows.Forms.Label
	Public WithEvents EpiLekt14 As System.Windows.Forms.Label
	Public WithEvents EpiLekt13 As System.Windows.Forms.Label
	Public WithEvents EpiLekt12 As System.Windows.Forms.Label
	Public WithEvents EpiLekt11 As System.Windows.Forms.Label
	Public WithEvents EpiLekt10 As System.Windows.Forms.Label
	Public WithEvents EpiLekt9 As System.Windows.Forms.Label
	Public WithEvents EpiLekt8 As System.Windows.Forms.Label
	Public WithEvents EpiLekt7 As System.Windows.Forms.Label
	Public WithEvents EpiLekt6 As System.Windows.Forms.Label
	Public WithEvents EpiLekt5 As System.Windows.Forms.Label
	Public WithEvents EpiLekt4 As System.Windows.Forms.Label
	Public WithEvents EpiLekt3 As System.Windows.Forms.Label
	Public WithEvents EpiLekt2 As System.Windows.Forms.Label
	Public WithEvents EpiLekt1 As System.Windows.Forms.Label
	Public WithEvents Poso0 As System.Windows.Forms.Label
	Public WithEvents Lbl78 As System.Windows.Forms.Label
	Public WithEvents EpiLekt0 As System.Windows.Forms.Label
	Public WithEvents EpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Poso As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NextBut = New System.Windows.Forms.Button
        Me.PrevBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.SymLekt = New System.Windows.Forms.Label
        Me.Poso29 = New System.Windows.Forms.Label
        Me.EpiLekt29 = New System.Windows.Forms.Label
        Me.Poso28 = New System.Windows.Forms.Label
        Me.EpiLekt28 = New System.Windows.Forms.Label
        Me.Poso27 = New System.Windows.Forms.Label
        Me.EpiLekt27 = New System.Windows.Forms.Label
        Me.Poso26 = New System.Windows.Forms.Label
        Me.EpiLekt26 = New System.Windows.Forms.Label
        Me.Poso25 = New System.Windows.Forms.Label
        Me.EpiLekt25 = New System.Windows.Forms.Label
        Me.Poso24 = New System.Windows.Forms.Label
        Me.EpiLekt24 = New System.Windows.Forms.Label
        Me.Poso23 = New System.Windows.Forms.Label
        Me.EpiLekt23 = New System.Windows.Forms.Label
        Me.Poso22 = New System.Windows.Forms.Label
        Me.EpiLekt22 = New System.Windows.Forms.Label
        Me.Poso21 = New System.Windows.Forms.Label
        Me.EpiLekt21 = New System.Windows.Forms.Label
        Me.Poso20 = New System.Windows.Forms.Label
        Me.EpiLekt20 = New System.Windows.Forms.Label
        Me.Poso19 = New System.Windows.Forms.Label
        Me.EpiLekt19 = New System.Windows.Forms.Label
        Me.Poso18 = New System.Windows.Forms.Label
        Me.EpiLekt18 = New System.Windows.Forms.Label
        Me.Poso17 = New System.Windows.Forms.Label
        Me.EpiLekt17 = New System.Windows.Forms.Label
        Me.Poso16 = New System.Windows.Forms.Label
        Me.EpiLekt16 = New System.Windows.Forms.Label
        Me.Poso15 = New System.Windows.Forms.Label
        Me.EpiLekt15 = New System.Windows.Forms.Label
        Me.Poso14 = New System.Windows.Forms.Label
        Me.Poso13 = New System.Windows.Forms.Label
        Me.Poso12 = New System.Windows.Forms.Label
        Me.Poso11 = New System.Windows.Forms.Label
        Me.Poso10 = New System.Windows.Forms.Label
        Me.Poso9 = New System.Windows.Forms.Label
        Me.Poso8 = New System.Windows.Forms.Label
        Me.Poso7 = New System.Windows.Forms.Label
        Me.Poso6 = New System.Windows.Forms.Label
        Me.Poso5 = New System.Windows.Forms.Label
        Me.Poso4 = New System.Windows.Forms.Label
        Me.Poso3 = New System.Windows.Forms.Label
        Me.Poso2 = New System.Windows.Forms.Label
        Me.Poso1 = New System.Windows.Forms.Label
        Me.EpiLekt14 = New System.Windows.Forms.Label
        Me.EpiLekt13 = New System.Windows.Forms.Label
        Me.EpiLekt12 = New System.Windows.Forms.Label
        Me.EpiLekt11 = New System.Windows.Forms.Label
        Me.EpiLekt10 = New System.Windows.Forms.Label
        Me.EpiLekt9 = New System.Windows.Forms.Label
        Me.EpiLekt8 = New System.Windows.Forms.Label
        Me.EpiLekt7 = New System.Windows.Forms.Label
        Me.EpiLekt6 = New System.Windows.Forms.Label
        Me.EpiLekt5 = New System.Windows.Forms.Label
        Me.EpiLekt4 = New System.Windows.Forms.Label
        Me.EpiLekt3 = New System.Windows.Forms.Label
        Me.EpiLekt2 = New System.Windows.Forms.Label
        Me.EpiLekt1 = New System.Windows.Forms.Label
        Me.Poso0 = New System.Windows.Forms.Label
        Me.Lbl78 = New System.Windows.Forms.Label
        Me.EpiLekt0 = New System.Windows.Forms.Label
        Me.EpiLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Poso = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.EpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Poso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(87, 340)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(82, 22)
        Me.NextBut.TabIndex = 63
        Me.NextBut.Text = "Επόμενη"
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(3, 340)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 62
        Me.PrevBut.Text = "Προηγ/νη"
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(171, 340)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 0
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'SymLekt
        '
        Me.SymLekt.BackColor = System.Drawing.SystemColors.Window
        Me.SymLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.SymLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SymLekt.Location = New System.Drawing.Point(387, 340)
        Me.SymLekt.Name = "SymLekt"
        Me.SymLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SymLekt.Size = New System.Drawing.Size(218, 18)
        Me.SymLekt.TabIndex = 64
        '
        'Poso29
        '
        Me.Poso29.BackColor = System.Drawing.SystemColors.Window
        Me.Poso29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso29, CType(29, Short))
        Me.Poso29.Location = New System.Drawing.Point(687, 319)
        Me.Poso29.Name = "Poso29"
        Me.Poso29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso29.Size = New System.Drawing.Size(79, 18)
        Me.Poso29.TabIndex = 61
        Me.Poso29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt29
        '
        Me.EpiLekt29.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt29.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt29, CType(29, Short))
        Me.EpiLekt29.Location = New System.Drawing.Point(387, 319)
        Me.EpiLekt29.Name = "EpiLekt29"
        Me.EpiLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt29.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt29.TabIndex = 60
        '
        'Poso28
        '
        Me.Poso28.BackColor = System.Drawing.SystemColors.Window
        Me.Poso28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso28, CType(28, Short))
        Me.Poso28.Location = New System.Drawing.Point(687, 298)
        Me.Poso28.Name = "Poso28"
        Me.Poso28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso28.Size = New System.Drawing.Size(79, 18)
        Me.Poso28.TabIndex = 59
        Me.Poso28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt28
        '
        Me.EpiLekt28.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt28.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt28, CType(28, Short))
        Me.EpiLekt28.Location = New System.Drawing.Point(387, 298)
        Me.EpiLekt28.Name = "EpiLekt28"
        Me.EpiLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt28.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt28.TabIndex = 58
        '
        'Poso27
        '
        Me.Poso27.BackColor = System.Drawing.SystemColors.Window
        Me.Poso27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso27, CType(27, Short))
        Me.Poso27.Location = New System.Drawing.Point(687, 277)
        Me.Poso27.Name = "Poso27"
        Me.Poso27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso27.Size = New System.Drawing.Size(79, 18)
        Me.Poso27.TabIndex = 57
        Me.Poso27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt27
        '
        Me.EpiLekt27.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt27.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt27, CType(27, Short))
        Me.EpiLekt27.Location = New System.Drawing.Point(387, 277)
        Me.EpiLekt27.Name = "EpiLekt27"
        Me.EpiLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt27.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt27.TabIndex = 56
        '
        'Poso26
        '
        Me.Poso26.BackColor = System.Drawing.SystemColors.Window
        Me.Poso26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso26, CType(26, Short))
        Me.Poso26.Location = New System.Drawing.Point(687, 256)
        Me.Poso26.Name = "Poso26"
        Me.Poso26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso26.Size = New System.Drawing.Size(79, 18)
        Me.Poso26.TabIndex = 55
        Me.Poso26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt26
        '
        Me.EpiLekt26.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt26.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt26, CType(26, Short))
        Me.EpiLekt26.Location = New System.Drawing.Point(387, 256)
        Me.EpiLekt26.Name = "EpiLekt26"
        Me.EpiLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt26.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt26.TabIndex = 54
        '
        'Poso25
        '
        Me.Poso25.BackColor = System.Drawing.SystemColors.Window
        Me.Poso25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso25, CType(25, Short))
        Me.Poso25.Location = New System.Drawing.Point(687, 235)
        Me.Poso25.Name = "Poso25"
        Me.Poso25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso25.Size = New System.Drawing.Size(79, 18)
        Me.Poso25.TabIndex = 53
        Me.Poso25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt25
        '
        Me.EpiLekt25.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt25.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt25, CType(25, Short))
        Me.EpiLekt25.Location = New System.Drawing.Point(387, 235)
        Me.EpiLekt25.Name = "EpiLekt25"
        Me.EpiLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt25.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt25.TabIndex = 52
        '
        'Poso24
        '
        Me.Poso24.BackColor = System.Drawing.SystemColors.Window
        Me.Poso24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso24, CType(24, Short))
        Me.Poso24.Location = New System.Drawing.Point(687, 214)
        Me.Poso24.Name = "Poso24"
        Me.Poso24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso24.Size = New System.Drawing.Size(79, 18)
        Me.Poso24.TabIndex = 51
        Me.Poso24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt24
        '
        Me.EpiLekt24.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt24.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt24, CType(24, Short))
        Me.EpiLekt24.Location = New System.Drawing.Point(387, 214)
        Me.EpiLekt24.Name = "EpiLekt24"
        Me.EpiLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt24.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt24.TabIndex = 50
        '
        'Poso23
        '
        Me.Poso23.BackColor = System.Drawing.SystemColors.Window
        Me.Poso23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso23, CType(23, Short))
        Me.Poso23.Location = New System.Drawing.Point(687, 193)
        Me.Poso23.Name = "Poso23"
        Me.Poso23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso23.Size = New System.Drawing.Size(79, 18)
        Me.Poso23.TabIndex = 49
        Me.Poso23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt23
        '
        Me.EpiLekt23.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt23.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt23, CType(23, Short))
        Me.EpiLekt23.Location = New System.Drawing.Point(387, 193)
        Me.EpiLekt23.Name = "EpiLekt23"
        Me.EpiLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt23.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt23.TabIndex = 48
        '
        'Poso22
        '
        Me.Poso22.BackColor = System.Drawing.SystemColors.Window
        Me.Poso22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso22, CType(22, Short))
        Me.Poso22.Location = New System.Drawing.Point(687, 172)
        Me.Poso22.Name = "Poso22"
        Me.Poso22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso22.Size = New System.Drawing.Size(79, 18)
        Me.Poso22.TabIndex = 47
        Me.Poso22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt22
        '
        Me.EpiLekt22.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt22.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt22, CType(22, Short))
        Me.EpiLekt22.Location = New System.Drawing.Point(387, 172)
        Me.EpiLekt22.Name = "EpiLekt22"
        Me.EpiLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt22.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt22.TabIndex = 46
        '
        'Poso21
        '
        Me.Poso21.BackColor = System.Drawing.SystemColors.Window
        Me.Poso21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso21, CType(21, Short))
        Me.Poso21.Location = New System.Drawing.Point(687, 151)
        Me.Poso21.Name = "Poso21"
        Me.Poso21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso21.Size = New System.Drawing.Size(79, 18)
        Me.Poso21.TabIndex = 45
        Me.Poso21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt21
        '
        Me.EpiLekt21.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt21.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt21, CType(21, Short))
        Me.EpiLekt21.Location = New System.Drawing.Point(387, 151)
        Me.EpiLekt21.Name = "EpiLekt21"
        Me.EpiLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt21.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt21.TabIndex = 44
        '
        'Poso20
        '
        Me.Poso20.BackColor = System.Drawing.SystemColors.Window
        Me.Poso20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso20, CType(20, Short))
        Me.Poso20.Location = New System.Drawing.Point(687, 130)
        Me.Poso20.Name = "Poso20"
        Me.Poso20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso20.Size = New System.Drawing.Size(79, 18)
        Me.Poso20.TabIndex = 43
        Me.Poso20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt20
        '
        Me.EpiLekt20.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt20.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt20, CType(20, Short))
        Me.EpiLekt20.Location = New System.Drawing.Point(387, 130)
        Me.EpiLekt20.Name = "EpiLekt20"
        Me.EpiLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt20.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt20.TabIndex = 42
        '
        'Poso19
        '
        Me.Poso19.BackColor = System.Drawing.SystemColors.Window
        Me.Poso19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso19, CType(19, Short))
        Me.Poso19.Location = New System.Drawing.Point(687, 109)
        Me.Poso19.Name = "Poso19"
        Me.Poso19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso19.Size = New System.Drawing.Size(79, 18)
        Me.Poso19.TabIndex = 41
        Me.Poso19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt19
        '
        Me.EpiLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt19, CType(19, Short))
        Me.EpiLekt19.Location = New System.Drawing.Point(387, 109)
        Me.EpiLekt19.Name = "EpiLekt19"
        Me.EpiLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt19.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt19.TabIndex = 40
        '
        'Poso18
        '
        Me.Poso18.BackColor = System.Drawing.SystemColors.Window
        Me.Poso18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso18, CType(18, Short))
        Me.Poso18.Location = New System.Drawing.Point(687, 88)
        Me.Poso18.Name = "Poso18"
        Me.Poso18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso18.Size = New System.Drawing.Size(79, 18)
        Me.Poso18.TabIndex = 39
        Me.Poso18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt18
        '
        Me.EpiLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt18, CType(18, Short))
        Me.EpiLekt18.Location = New System.Drawing.Point(387, 88)
        Me.EpiLekt18.Name = "EpiLekt18"
        Me.EpiLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt18.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt18.TabIndex = 38
        '
        'Poso17
        '
        Me.Poso17.BackColor = System.Drawing.SystemColors.Window
        Me.Poso17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso17, CType(17, Short))
        Me.Poso17.Location = New System.Drawing.Point(687, 67)
        Me.Poso17.Name = "Poso17"
        Me.Poso17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso17.Size = New System.Drawing.Size(79, 18)
        Me.Poso17.TabIndex = 37
        Me.Poso17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt17
        '
        Me.EpiLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt17, CType(17, Short))
        Me.EpiLekt17.Location = New System.Drawing.Point(387, 67)
        Me.EpiLekt17.Name = "EpiLekt17"
        Me.EpiLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt17.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt17.TabIndex = 36
        '
        'Poso16
        '
        Me.Poso16.BackColor = System.Drawing.SystemColors.Window
        Me.Poso16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso16, CType(16, Short))
        Me.Poso16.Location = New System.Drawing.Point(687, 46)
        Me.Poso16.Name = "Poso16"
        Me.Poso16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso16.Size = New System.Drawing.Size(79, 18)
        Me.Poso16.TabIndex = 35
        Me.Poso16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt16
        '
        Me.EpiLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt16, CType(16, Short))
        Me.EpiLekt16.Location = New System.Drawing.Point(387, 46)
        Me.EpiLekt16.Name = "EpiLekt16"
        Me.EpiLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt16.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt16.TabIndex = 34
        '
        'Poso15
        '
        Me.Poso15.BackColor = System.Drawing.SystemColors.Window
        Me.Poso15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso15, CType(15, Short))
        Me.Poso15.Location = New System.Drawing.Point(687, 25)
        Me.Poso15.Name = "Poso15"
        Me.Poso15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso15.Size = New System.Drawing.Size(79, 18)
        Me.Poso15.TabIndex = 33
        Me.Poso15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt15
        '
        Me.EpiLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt15, CType(15, Short))
        Me.EpiLekt15.Location = New System.Drawing.Point(387, 25)
        Me.EpiLekt15.Name = "EpiLekt15"
        Me.EpiLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt15.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt15.TabIndex = 32
        '
        'Poso14
        '
        Me.Poso14.BackColor = System.Drawing.SystemColors.Window
        Me.Poso14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso14, CType(14, Short))
        Me.Poso14.Location = New System.Drawing.Point(303, 319)
        Me.Poso14.Name = "Poso14"
        Me.Poso14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso14.Size = New System.Drawing.Size(79, 18)
        Me.Poso14.TabIndex = 31
        Me.Poso14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso13
        '
        Me.Poso13.BackColor = System.Drawing.SystemColors.Window
        Me.Poso13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso13, CType(13, Short))
        Me.Poso13.Location = New System.Drawing.Point(303, 298)
        Me.Poso13.Name = "Poso13"
        Me.Poso13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso13.Size = New System.Drawing.Size(79, 18)
        Me.Poso13.TabIndex = 30
        Me.Poso13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso12
        '
        Me.Poso12.BackColor = System.Drawing.SystemColors.Window
        Me.Poso12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso12, CType(12, Short))
        Me.Poso12.Location = New System.Drawing.Point(303, 277)
        Me.Poso12.Name = "Poso12"
        Me.Poso12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso12.Size = New System.Drawing.Size(79, 18)
        Me.Poso12.TabIndex = 29
        Me.Poso12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso11
        '
        Me.Poso11.BackColor = System.Drawing.SystemColors.Window
        Me.Poso11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso11, CType(11, Short))
        Me.Poso11.Location = New System.Drawing.Point(303, 256)
        Me.Poso11.Name = "Poso11"
        Me.Poso11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso11.Size = New System.Drawing.Size(79, 18)
        Me.Poso11.TabIndex = 28
        Me.Poso11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso10
        '
        Me.Poso10.BackColor = System.Drawing.SystemColors.Window
        Me.Poso10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso10, CType(10, Short))
        Me.Poso10.Location = New System.Drawing.Point(303, 235)
        Me.Poso10.Name = "Poso10"
        Me.Poso10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso10.Size = New System.Drawing.Size(79, 18)
        Me.Poso10.TabIndex = 27
        Me.Poso10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso9
        '
        Me.Poso9.BackColor = System.Drawing.SystemColors.Window
        Me.Poso9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso9, CType(9, Short))
        Me.Poso9.Location = New System.Drawing.Point(303, 214)
        Me.Poso9.Name = "Poso9"
        Me.Poso9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso9.Size = New System.Drawing.Size(79, 18)
        Me.Poso9.TabIndex = 26
        Me.Poso9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso8
        '
        Me.Poso8.BackColor = System.Drawing.SystemColors.Window
        Me.Poso8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso8, CType(8, Short))
        Me.Poso8.Location = New System.Drawing.Point(303, 193)
        Me.Poso8.Name = "Poso8"
        Me.Poso8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso8.Size = New System.Drawing.Size(79, 18)
        Me.Poso8.TabIndex = 25
        Me.Poso8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso7
        '
        Me.Poso7.BackColor = System.Drawing.SystemColors.Window
        Me.Poso7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso7, CType(7, Short))
        Me.Poso7.Location = New System.Drawing.Point(303, 172)
        Me.Poso7.Name = "Poso7"
        Me.Poso7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso7.Size = New System.Drawing.Size(79, 18)
        Me.Poso7.TabIndex = 24
        Me.Poso7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso6
        '
        Me.Poso6.BackColor = System.Drawing.SystemColors.Window
        Me.Poso6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso6, CType(6, Short))
        Me.Poso6.Location = New System.Drawing.Point(303, 151)
        Me.Poso6.Name = "Poso6"
        Me.Poso6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso6.Size = New System.Drawing.Size(79, 18)
        Me.Poso6.TabIndex = 23
        Me.Poso6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso5
        '
        Me.Poso5.BackColor = System.Drawing.SystemColors.Window
        Me.Poso5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso5, CType(5, Short))
        Me.Poso5.Location = New System.Drawing.Point(303, 130)
        Me.Poso5.Name = "Poso5"
        Me.Poso5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso5.Size = New System.Drawing.Size(79, 18)
        Me.Poso5.TabIndex = 22
        Me.Poso5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso4
        '
        Me.Poso4.BackColor = System.Drawing.SystemColors.Window
        Me.Poso4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso4, CType(4, Short))
        Me.Poso4.Location = New System.Drawing.Point(303, 109)
        Me.Poso4.Name = "Poso4"
        Me.Poso4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso4.Size = New System.Drawing.Size(79, 18)
        Me.Poso4.TabIndex = 21
        Me.Poso4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso3
        '
        Me.Poso3.BackColor = System.Drawing.SystemColors.Window
        Me.Poso3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso3, CType(3, Short))
        Me.Poso3.Location = New System.Drawing.Point(303, 88)
        Me.Poso3.Name = "Poso3"
        Me.Poso3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso3.Size = New System.Drawing.Size(79, 18)
        Me.Poso3.TabIndex = 20
        Me.Poso3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso2
        '
        Me.Poso2.BackColor = System.Drawing.SystemColors.Window
        Me.Poso2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso2, CType(2, Short))
        Me.Poso2.Location = New System.Drawing.Point(303, 67)
        Me.Poso2.Name = "Poso2"
        Me.Poso2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso2.Size = New System.Drawing.Size(79, 18)
        Me.Poso2.TabIndex = 19
        Me.Poso2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Poso1
        '
        Me.Poso1.BackColor = System.Drawing.SystemColors.Window
        Me.Poso1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso1, CType(1, Short))
        Me.Poso1.Location = New System.Drawing.Point(303, 46)
        Me.Poso1.Name = "Poso1"
        Me.Poso1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso1.Size = New System.Drawing.Size(79, 18)
        Me.Poso1.TabIndex = 18
        Me.Poso1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EpiLekt14
        '
        Me.EpiLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt14, CType(14, Short))
        Me.EpiLekt14.Location = New System.Drawing.Point(3, 319)
        Me.EpiLekt14.Name = "EpiLekt14"
        Me.EpiLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt14.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt14.TabIndex = 17
        '
        'EpiLekt13
        '
        Me.EpiLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt13, CType(13, Short))
        Me.EpiLekt13.Location = New System.Drawing.Point(3, 298)
        Me.EpiLekt13.Name = "EpiLekt13"
        Me.EpiLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt13.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt13.TabIndex = 16
        '
        'EpiLekt12
        '
        Me.EpiLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt12, CType(12, Short))
        Me.EpiLekt12.Location = New System.Drawing.Point(3, 277)
        Me.EpiLekt12.Name = "EpiLekt12"
        Me.EpiLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt12.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt12.TabIndex = 15
        '
        'EpiLekt11
        '
        Me.EpiLekt11.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt11, CType(11, Short))
        Me.EpiLekt11.Location = New System.Drawing.Point(3, 256)
        Me.EpiLekt11.Name = "EpiLekt11"
        Me.EpiLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt11.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt11.TabIndex = 14
        '
        'EpiLekt10
        '
        Me.EpiLekt10.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt10, CType(10, Short))
        Me.EpiLekt10.Location = New System.Drawing.Point(3, 235)
        Me.EpiLekt10.Name = "EpiLekt10"
        Me.EpiLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt10.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt10.TabIndex = 13
        '
        'EpiLekt9
        '
        Me.EpiLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt9, CType(9, Short))
        Me.EpiLekt9.Location = New System.Drawing.Point(3, 214)
        Me.EpiLekt9.Name = "EpiLekt9"
        Me.EpiLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt9.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt9.TabIndex = 12
        '
        'EpiLekt8
        '
        Me.EpiLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt8, CType(8, Short))
        Me.EpiLekt8.Location = New System.Drawing.Point(3, 193)
        Me.EpiLekt8.Name = "EpiLekt8"
        Me.EpiLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt8.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt8.TabIndex = 11
        '
        'EpiLekt7
        '
        Me.EpiLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt7, CType(7, Short))
        Me.EpiLekt7.Location = New System.Drawing.Point(3, 172)
        Me.EpiLekt7.Name = "EpiLekt7"
        Me.EpiLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt7.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt7.TabIndex = 10
        '
        'EpiLekt6
        '
        Me.EpiLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt6, CType(6, Short))
        Me.EpiLekt6.Location = New System.Drawing.Point(3, 151)
        Me.EpiLekt6.Name = "EpiLekt6"
        Me.EpiLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt6.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt6.TabIndex = 9
        '
        'EpiLekt5
        '
        Me.EpiLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt5, CType(5, Short))
        Me.EpiLekt5.Location = New System.Drawing.Point(3, 130)
        Me.EpiLekt5.Name = "EpiLekt5"
        Me.EpiLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt5.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt5.TabIndex = 8
        '
        'EpiLekt4
        '
        Me.EpiLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt4, CType(4, Short))
        Me.EpiLekt4.Location = New System.Drawing.Point(3, 109)
        Me.EpiLekt4.Name = "EpiLekt4"
        Me.EpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt4.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt4.TabIndex = 7
        '
        'EpiLekt3
        '
        Me.EpiLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt3, CType(3, Short))
        Me.EpiLekt3.Location = New System.Drawing.Point(3, 88)
        Me.EpiLekt3.Name = "EpiLekt3"
        Me.EpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt3.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt3.TabIndex = 6
        '
        'EpiLekt2
        '
        Me.EpiLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt2, CType(2, Short))
        Me.EpiLekt2.Location = New System.Drawing.Point(3, 67)
        Me.EpiLekt2.Name = "EpiLekt2"
        Me.EpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt2.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt2.TabIndex = 5
        '
        'EpiLekt1
        '
        Me.EpiLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt1, CType(1, Short))
        Me.EpiLekt1.Location = New System.Drawing.Point(3, 46)
        Me.EpiLekt1.Name = "EpiLekt1"
        Me.EpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt1.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt1.TabIndex = 4
        '
        'Poso0
        '
        Me.Poso0.BackColor = System.Drawing.SystemColors.Window
        Me.Poso0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Poso0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Poso.SetIndex(Me.Poso0, CType(0, Short))
        Me.Poso0.Location = New System.Drawing.Point(303, 25)
        Me.Poso0.Name = "Poso0"
        Me.Poso0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Poso0.Size = New System.Drawing.Size(79, 18)
        Me.Poso0.TabIndex = 3
        Me.Poso0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl78
        '
        Me.Lbl78.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl78, CType(78, Short))
        Me.Lbl78.Location = New System.Drawing.Point(3, 4)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(764, 18)
        Me.Lbl78.TabIndex = 2
        Me.Lbl78.Text = "Επιδόματα Σύμβασης                     Αποδοχή  Επιδόματα Σύμβασης                     Αποδοχή "
        '
        'EpiLekt0
        '
        Me.EpiLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.EpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpiLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpiLekt.SetIndex(Me.EpiLekt0, CType(0, Short))
        Me.EpiLekt0.Location = New System.Drawing.Point(3, 25)
        Me.EpiLekt0.Name = "EpiLekt0"
        Me.EpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpiLekt0.Size = New System.Drawing.Size(296, 18)
        Me.EpiLekt0.TabIndex = 1
        '
        'ErgAnal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(769, 362)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SymLekt)
        Me.Controls.Add(Me.Poso29)
        Me.Controls.Add(Me.EpiLekt29)
        Me.Controls.Add(Me.Poso28)
        Me.Controls.Add(Me.EpiLekt28)
        Me.Controls.Add(Me.Poso27)
        Me.Controls.Add(Me.EpiLekt27)
        Me.Controls.Add(Me.Poso26)
        Me.Controls.Add(Me.EpiLekt26)
        Me.Controls.Add(Me.Poso25)
        Me.Controls.Add(Me.EpiLekt25)
        Me.Controls.Add(Me.Poso24)
        Me.Controls.Add(Me.EpiLekt24)
        Me.Controls.Add(Me.Poso23)
        Me.Controls.Add(Me.EpiLekt23)
        Me.Controls.Add(Me.Poso22)
        Me.Controls.Add(Me.EpiLekt22)
        Me.Controls.Add(Me.Poso21)
        Me.Controls.Add(Me.EpiLekt21)
        Me.Controls.Add(Me.Poso20)
        Me.Controls.Add(Me.EpiLekt20)
        Me.Controls.Add(Me.Poso19)
        Me.Controls.Add(Me.EpiLekt19)
        Me.Controls.Add(Me.Poso18)
        Me.Controls.Add(Me.EpiLekt18)
        Me.Controls.Add(Me.Poso17)
        Me.Controls.Add(Me.EpiLekt17)
        Me.Controls.Add(Me.Poso16)
        Me.Controls.Add(Me.EpiLekt16)
        Me.Controls.Add(Me.Poso15)
        Me.Controls.Add(Me.EpiLekt15)
        Me.Controls.Add(Me.Poso14)
        Me.Controls.Add(Me.Poso13)
        Me.Controls.Add(Me.Poso12)
        Me.Controls.Add(Me.Poso11)
        Me.Controls.Add(Me.Poso10)
        Me.Controls.Add(Me.Poso9)
        Me.Controls.Add(Me.Poso8)
        Me.Controls.Add(Me.Poso7)
        Me.Controls.Add(Me.Poso6)
        Me.Controls.Add(Me.Poso5)
        Me.Controls.Add(Me.Poso4)
        Me.Controls.Add(Me.Poso3)
        Me.Controls.Add(Me.Poso2)
        Me.Controls.Add(Me.Poso1)
        Me.Controls.Add(Me.EpiLekt14)
        Me.Controls.Add(Me.EpiLekt13)
        Me.Controls.Add(Me.EpiLekt12)
        Me.Controls.Add(Me.EpiLekt11)
        Me.Controls.Add(Me.EpiLekt10)
        Me.Controls.Add(Me.EpiLekt9)
        Me.Controls.Add(Me.EpiLekt8)
        Me.Controls.Add(Me.EpiLekt7)
        Me.Controls.Add(Me.EpiLekt6)
        Me.Controls.Add(Me.EpiLekt5)
        Me.Controls.Add(Me.EpiLekt4)
        Me.Controls.Add(Me.EpiLekt3)
        Me.Controls.Add(Me.EpiLekt2)
        Me.Controls.Add(Me.EpiLekt1)
        Me.Controls.Add(Me.Poso0)
        Me.Controls.Add(Me.Lbl78)
        Me.Controls.Add(Me.EpiLekt0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgAnal"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ανάλυση Αποδοχών Εργαζομένου"
        CType(Me.EpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Poso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
