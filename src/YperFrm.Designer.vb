<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YperFrm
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
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents YperLbl21 As System.Windows.Forms.Label
	Public WithEvents YperLbl20 As System.Windows.Forms.Label
	Public WithEvents YperLbl19 As System.Windows.Forms.Label
	Public WithEvents YperLbl18 As System.Windows.Forms.Label
	Public WithEvents YperLbl17 As System.Windows.Forms.Label
	Public WithEvents YperLbl16 As System.Windows.Forms.Label
	Public WithEvents YperLbl15 As System.Windows.Forms.Label
	Public WithEvents YperLbl14 As System.Windows.Forms.Label
	Public WithEvents YperLbl13 As System.Windows.Forms.Label
	Public WithEvents YperLbl12 As System.Windows.Forms.Label
	Public WithEvents YperLbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents YperLbl10 As System.Windows.Forms.Label
	Public WithEvents YperLbl9 As System.Windows.Forms.Label
	Public WithEvents YperLbl8 As System.Windows.Forms.Label
	Public WithEvents YperLbl7 As System.Windows.Forms.Label
	Public WithEvents YperLbl6 As System.Windows.Forms.Label
	Public WithEvents YperLbl5 As System.Windows.Forms.Label
	Public WithEvents YperLbl4 As System.Windows.Forms.Label
	Public WithEvents YperLbl3 As System.Windows.Forms.Label
	Public WithEvents YperLbl2 As System.Windows.Forms.Label
	Public WithEvents YperLbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents YperLbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents YperLbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.YperLbl21 = New System.Windows.Forms.Label()
        Me.YperLbl20 = New System.Windows.Forms.Label()
        Me.YperLbl19 = New System.Windows.Forms.Label()
        Me.YperLbl18 = New System.Windows.Forms.Label()
        Me.YperLbl17 = New System.Windows.Forms.Label()
        Me.YperLbl16 = New System.Windows.Forms.Label()
        Me.YperLbl15 = New System.Windows.Forms.Label()
        Me.YperLbl14 = New System.Windows.Forms.Label()
        Me.YperLbl13 = New System.Windows.Forms.Label()
        Me.YperLbl12 = New System.Windows.Forms.Label()
        Me.YperLbl11 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.YperLbl10 = New System.Windows.Forms.Label()
        Me.YperLbl9 = New System.Windows.Forms.Label()
        Me.YperLbl8 = New System.Windows.Forms.Label()
        Me.YperLbl7 = New System.Windows.Forms.Label()
        Me.YperLbl6 = New System.Windows.Forms.Label()
        Me.YperLbl5 = New System.Windows.Forms.Label()
        Me.YperLbl4 = New System.Windows.Forms.Label()
        Me.YperLbl3 = New System.Windows.Forms.Label()
        Me.YperLbl2 = New System.Windows.Forms.Label()
        Me.YperLbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.YperLbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.YperLbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YperLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(3, 256)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 12
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'YperLbl21
        '
        Me.YperLbl21.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl21, CType(21, Short))
        Me.YperLbl21.Location = New System.Drawing.Point(318, 235)
        Me.YperLbl21.Name = "YperLbl21"
        Me.YperLbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl21.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl21.TabIndex = 34
        Me.YperLbl21.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl21.UseMnemonic = False
        '
        'YperLbl20
        '
        Me.YperLbl20.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl20, CType(20, Short))
        Me.YperLbl20.Location = New System.Drawing.Point(318, 214)
        Me.YperLbl20.Name = "YperLbl20"
        Me.YperLbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl20.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl20.TabIndex = 33
        Me.YperLbl20.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl20.UseMnemonic = False
        '
        'YperLbl19
        '
        Me.YperLbl19.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl19, CType(19, Short))
        Me.YperLbl19.Location = New System.Drawing.Point(318, 193)
        Me.YperLbl19.Name = "YperLbl19"
        Me.YperLbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl19.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl19.TabIndex = 32
        Me.YperLbl19.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl19.UseMnemonic = False
        '
        'YperLbl18
        '
        Me.YperLbl18.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl18, CType(18, Short))
        Me.YperLbl18.Location = New System.Drawing.Point(318, 172)
        Me.YperLbl18.Name = "YperLbl18"
        Me.YperLbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl18.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl18.TabIndex = 31
        Me.YperLbl18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl18.UseMnemonic = False
        '
        'YperLbl17
        '
        Me.YperLbl17.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl17, CType(17, Short))
        Me.YperLbl17.Location = New System.Drawing.Point(318, 151)
        Me.YperLbl17.Name = "YperLbl17"
        Me.YperLbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl17.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl17.TabIndex = 30
        Me.YperLbl17.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl17.UseMnemonic = False
        '
        'YperLbl16
        '
        Me.YperLbl16.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl16, CType(16, Short))
        Me.YperLbl16.Location = New System.Drawing.Point(318, 130)
        Me.YperLbl16.Name = "YperLbl16"
        Me.YperLbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl16.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl16.TabIndex = 29
        Me.YperLbl16.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl16.UseMnemonic = False
        '
        'YperLbl15
        '
        Me.YperLbl15.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl15, CType(15, Short))
        Me.YperLbl15.Location = New System.Drawing.Point(318, 109)
        Me.YperLbl15.Name = "YperLbl15"
        Me.YperLbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl15.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl15.TabIndex = 28
        Me.YperLbl15.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl15.UseMnemonic = False
        '
        'YperLbl14
        '
        Me.YperLbl14.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl14, CType(14, Short))
        Me.YperLbl14.Location = New System.Drawing.Point(318, 88)
        Me.YperLbl14.Name = "YperLbl14"
        Me.YperLbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl14.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl14.TabIndex = 27
        Me.YperLbl14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl14.UseMnemonic = False
        '
        'YperLbl13
        '
        Me.YperLbl13.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl13, CType(13, Short))
        Me.YperLbl13.Location = New System.Drawing.Point(318, 67)
        Me.YperLbl13.Name = "YperLbl13"
        Me.YperLbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl13.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl13.TabIndex = 26
        Me.YperLbl13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl13.UseMnemonic = False
        '
        'YperLbl12
        '
        Me.YperLbl12.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl12, CType(12, Short))
        Me.YperLbl12.Location = New System.Drawing.Point(318, 46)
        Me.YperLbl12.Name = "YperLbl12"
        Me.YperLbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl12.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl12.TabIndex = 25
        Me.YperLbl12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl12.UseMnemonic = False
        '
        'YperLbl11
        '
        Me.YperLbl11.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl11, CType(11, Short))
        Me.YperLbl11.Location = New System.Drawing.Point(318, 25)
        Me.YperLbl11.Name = "YperLbl11"
        Me.YperLbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl11.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl11.TabIndex = 24
        Me.YperLbl11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl11.UseMnemonic = False
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 4)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(394, 18)
        Me.Lbl11.TabIndex = 23
        '
        'YperLbl10
        '
        Me.YperLbl10.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl10, CType(10, Short))
        Me.YperLbl10.Location = New System.Drawing.Point(237, 235)
        Me.YperLbl10.Name = "YperLbl10"
        Me.YperLbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl10.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl10.TabIndex = 22
        Me.YperLbl10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl10.UseMnemonic = False
        '
        'YperLbl9
        '
        Me.YperLbl9.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl9, CType(9, Short))
        Me.YperLbl9.Location = New System.Drawing.Point(237, 214)
        Me.YperLbl9.Name = "YperLbl9"
        Me.YperLbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl9.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl9.TabIndex = 21
        Me.YperLbl9.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl9.UseMnemonic = False
        '
        'YperLbl8
        '
        Me.YperLbl8.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl8, CType(8, Short))
        Me.YperLbl8.Location = New System.Drawing.Point(237, 193)
        Me.YperLbl8.Name = "YperLbl8"
        Me.YperLbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl8.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl8.TabIndex = 20
        Me.YperLbl8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl8.UseMnemonic = False
        '
        'YperLbl7
        '
        Me.YperLbl7.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl7, CType(7, Short))
        Me.YperLbl7.Location = New System.Drawing.Point(237, 172)
        Me.YperLbl7.Name = "YperLbl7"
        Me.YperLbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl7.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl7.TabIndex = 19
        Me.YperLbl7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl7.UseMnemonic = False
        '
        'YperLbl6
        '
        Me.YperLbl6.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl6, CType(6, Short))
        Me.YperLbl6.Location = New System.Drawing.Point(237, 151)
        Me.YperLbl6.Name = "YperLbl6"
        Me.YperLbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl6.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl6.TabIndex = 18
        Me.YperLbl6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl6.UseMnemonic = False
        '
        'YperLbl5
        '
        Me.YperLbl5.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl5, CType(5, Short))
        Me.YperLbl5.Location = New System.Drawing.Point(237, 130)
        Me.YperLbl5.Name = "YperLbl5"
        Me.YperLbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl5.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl5.TabIndex = 17
        Me.YperLbl5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl5.UseMnemonic = False
        '
        'YperLbl4
        '
        Me.YperLbl4.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl4, CType(4, Short))
        Me.YperLbl4.Location = New System.Drawing.Point(237, 109)
        Me.YperLbl4.Name = "YperLbl4"
        Me.YperLbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl4.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl4.TabIndex = 16
        Me.YperLbl4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl4.UseMnemonic = False
        '
        'YperLbl3
        '
        Me.YperLbl3.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl3, CType(3, Short))
        Me.YperLbl3.Location = New System.Drawing.Point(237, 88)
        Me.YperLbl3.Name = "YperLbl3"
        Me.YperLbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl3.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl3.TabIndex = 15
        Me.YperLbl3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl3.UseMnemonic = False
        '
        'YperLbl2
        '
        Me.YperLbl2.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl2, CType(2, Short))
        Me.YperLbl2.Location = New System.Drawing.Point(237, 67)
        Me.YperLbl2.Name = "YperLbl2"
        Me.YperLbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl2.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl2.TabIndex = 14
        Me.YperLbl2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl2.UseMnemonic = False
        '
        'YperLbl1
        '
        Me.YperLbl1.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl1, CType(1, Short))
        Me.YperLbl1.Location = New System.Drawing.Point(237, 46)
        Me.YperLbl1.Name = "YperLbl1"
        Me.YperLbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl1.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl1.TabIndex = 13
        Me.YperLbl1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl1.UseMnemonic = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 25)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(228, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Υπερεργασία 1,20:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 46)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(228, 18)
        Me.Lbl1.TabIndex = 10
        Me.Lbl1.Text = "Υπερωρία 1,40:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 67)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(228, 18)
        Me.Lbl2.TabIndex = 9
        Me.Lbl2.Text = "Υπερωρία 1,60:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 88)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(228, 18)
        Me.Lbl3.TabIndex = 8
        Me.Lbl3.Text = "Υπερωρία 1,80:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 109)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(228, 18)
        Me.Lbl4.TabIndex = 7
        Me.Lbl4.Text = "Νυχτερινές:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 130)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(228, 18)
        Me.Lbl5.TabIndex = 6
        Me.Lbl5.Text = "Κυριακές/Αργίες:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 151)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(228, 18)
        Me.Lbl6.TabIndex = 5
        Me.Lbl6.Text = "Νυχτ/νες Κυρ/κες-Αργίες:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 172)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(228, 18)
        Me.Lbl7.TabIndex = 4
        Me.Lbl7.Text = "Υπερωρία:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 193)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(228, 18)
        Me.Lbl8.TabIndex = 3
        Me.Lbl8.Text = "Υπερωρία Νυχτερινή:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 214)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(228, 18)
        Me.Lbl9.TabIndex = 2
        Me.Lbl9.Text = "Υπερωρία Κυριακές-Αργίες:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 235)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(228, 18)
        Me.Lbl10.TabIndex = 1
        Me.Lbl10.Text = "Υπερωρία Νυχτ.Κυρ.-Αργίες:"
        '
        'YperLbl0
        '
        Me.YperLbl0.BackColor = System.Drawing.SystemColors.Window
        Me.YperLbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YperLbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YperLbl.SetIndex(Me.YperLbl0, CType(0, Short))
        Me.YperLbl0.Location = New System.Drawing.Point(237, 25)
        Me.YperLbl0.Name = "YperLbl0"
        Me.YperLbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YperLbl0.Size = New System.Drawing.Size(79, 18)
        Me.YperLbl0.TabIndex = 0
        Me.YperLbl0.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.YperLbl0.UseMnemonic = False
        '
        'YperFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(401, 280)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.YperLbl21)
        Me.Controls.Add(Me.YperLbl20)
        Me.Controls.Add(Me.YperLbl19)
        Me.Controls.Add(Me.YperLbl18)
        Me.Controls.Add(Me.YperLbl17)
        Me.Controls.Add(Me.YperLbl16)
        Me.Controls.Add(Me.YperLbl15)
        Me.Controls.Add(Me.YperLbl14)
        Me.Controls.Add(Me.YperLbl13)
        Me.Controls.Add(Me.YperLbl12)
        Me.Controls.Add(Me.YperLbl11)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.YperLbl10)
        Me.Controls.Add(Me.YperLbl9)
        Me.Controls.Add(Me.YperLbl8)
        Me.Controls.Add(Me.YperLbl7)
        Me.Controls.Add(Me.YperLbl6)
        Me.Controls.Add(Me.YperLbl5)
        Me.Controls.Add(Me.YperLbl4)
        Me.Controls.Add(Me.YperLbl3)
        Me.Controls.Add(Me.YperLbl2)
        Me.Controls.Add(Me.YperLbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.YperLbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "YperFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Υπερωρίες Εργαζόμενου"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YperLbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
