<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KinsHmerApot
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
	Public WithEvents PrtBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public ComDlgPrint As System.Windows.Forms.PrintDialog
	Public WithEvents Lbl30 As System.Windows.Forms.Label
	Public WithEvents Lbl29 As System.Windows.Forms.Label
	Public WithEvents Lbl28 As System.Windows.Forms.Label
	Public WithEvents Lbl27 As System.Windows.Forms.Label
	Public WithEvents Lbl26 As System.Windows.Forms.Label
	Public WithEvents Lbl25 As System.Windows.Forms.Label
	Public WithEvents Lbl24 As System.Windows.Forms.Label
	Public WithEvents Lbl22 As System.Windows.Forms.Label
	Public WithEvents Lbl23 As System.Windows.Forms.Label
	Public WithEvents Lbl21 As System.Windows.Forms.Label
	Public WithEvents Lbl20 As System.Windows.Forms.Label
	Public WithEvents Lbl19 As System.Windows.Forms.Label
	Public WithEvents Lbl18 As System.Windows.Forms.Label
	Public WithEvents Lbl16 As System.Windows.Forms.Label
	Public WithEvents Lbl17 As System.Windows.Forms.Label
	Public WithEvents Lbl15 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinsHmerApot))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 340)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 32
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση Οθόνης")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 340)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 31
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(339, 298)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(333, 18)
        Me.Lbl30.TabIndex = 30
        '
        'Lbl29
        '
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(339, 277)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(333, 18)
        Me.Lbl29.TabIndex = 29
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(339, 256)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(333, 18)
        Me.Lbl28.TabIndex = 28
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(339, 235)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(333, 18)
        Me.Lbl27.TabIndex = 27
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(339, 214)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(333, 18)
        Me.Lbl26.TabIndex = 26
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(339, 193)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(333, 18)
        Me.Lbl25.TabIndex = 25
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(339, 172)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(333, 18)
        Me.Lbl24.TabIndex = 24
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(339, 130)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(333, 18)
        Me.Lbl22.TabIndex = 23
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(339, 151)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(333, 18)
        Me.Lbl23.TabIndex = 22
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(339, 109)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(333, 18)
        Me.Lbl21.TabIndex = 21
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(339, 88)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(333, 18)
        Me.Lbl20.TabIndex = 20
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(339, 67)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(333, 18)
        Me.Lbl19.TabIndex = 19
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(339, 46)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(333, 18)
        Me.Lbl18.TabIndex = 18
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(339, 4)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(333, 18)
        Me.Lbl16.TabIndex = 17
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(339, 25)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(333, 18)
        Me.Lbl17.TabIndex = 16
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 319)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(334, 18)
        Me.Lbl15.TabIndex = 15
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 298)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(334, 18)
        Me.Lbl14.TabIndex = 14
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 277)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(334, 18)
        Me.Lbl13.TabIndex = 13
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 256)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(334, 18)
        Me.Lbl12.TabIndex = 12
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 235)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(334, 18)
        Me.Lbl11.TabIndex = 11
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 214)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(334, 18)
        Me.Lbl10.TabIndex = 10
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 193)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(334, 18)
        Me.Lbl9.TabIndex = 9
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 172)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(334, 18)
        Me.Lbl8.TabIndex = 8
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(334, 18)
        Me.Lbl6.TabIndex = 7
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(334, 18)
        Me.Lbl7.TabIndex = 6
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(334, 18)
        Me.Lbl5.TabIndex = 5
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(334, 18)
        Me.Lbl4.TabIndex = 4
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(334, 18)
        Me.Lbl3.TabIndex = 3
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
        Me.Lbl2.Size = New System.Drawing.Size(334, 18)
        Me.Lbl2.TabIndex = 2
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
        Me.Lbl0.Size = New System.Drawing.Size(334, 18)
        Me.Lbl0.TabIndex = 1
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
        Me.Lbl1.Size = New System.Drawing.Size(334, 18)
        Me.Lbl1.TabIndex = 0
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'KinsHmerApot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(674, 364)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl30)
        Me.Controls.Add(Me.Lbl29)
        Me.Controls.Add(Me.Lbl28)
        Me.Controls.Add(Me.Lbl27)
        Me.Controls.Add(Me.Lbl26)
        Me.Controls.Add(Me.Lbl25)
        Me.Controls.Add(Me.Lbl24)
        Me.Controls.Add(Me.Lbl22)
        Me.Controls.Add(Me.Lbl23)
        Me.Controls.Add(Me.Lbl21)
        Me.Controls.Add(Me.Lbl20)
        Me.Controls.Add(Me.Lbl19)
        Me.Controls.Add(Me.Lbl18)
        Me.Controls.Add(Me.Lbl16)
        Me.Controls.Add(Me.Lbl17)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KinsHmerApot"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αποτελέσματα Ελεύθερου Ωραρίου"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
#End Region 
End Class
