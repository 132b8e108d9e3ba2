<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Lbpass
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
	Public WithEvents Pass9 As System.Windows.Forms.TextBox
	Public WithEvents Pass8 As System.Windows.Forms.TextBox
	Public WithEvents Pass7 As System.Windows.Forms.TextBox
	Public WithEvents Pass6 As System.Windows.Forms.TextBox
	Public WithEvents Pass5 As System.Windows.Forms.TextBox
	Public WithEvents Pass4 As System.Windows.Forms.TextBox
	Public WithEvents Pass3 As System.Windows.Forms.TextBox
	Public WithEvents Pass2 As System.Windows.Forms.TextBox
	Public WithEvents Pass1 As System.Windows.Forms.TextBox
	Public WithEvents Pass0 As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Pass As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Enebl As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Pass9 = New System.Windows.Forms.TextBox()
        Me.Pass8 = New System.Windows.Forms.TextBox()
        Me.Pass7 = New System.Windows.Forms.TextBox()
        Me.Pass6 = New System.Windows.Forms.TextBox()
        Me.Pass5 = New System.Windows.Forms.TextBox()
        Me.Pass4 = New System.Windows.Forms.TextBox()
        Me.Pass3 = New System.Windows.Forms.TextBox()
        Me.Pass2 = New System.Windows.Forms.TextBox()
        Me.Pass1 = New System.Windows.Forms.TextBox()
        Me.Pass0 = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Pass = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Enebl = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Enebl0 = New System.Windows.Forms.CheckBox()
        Me.Enebl1 = New System.Windows.Forms.CheckBox()
        Me.Enebl2 = New System.Windows.Forms.CheckBox()
        Me.Enebl3 = New System.Windows.Forms.CheckBox()
        Me.Enebl4 = New System.Windows.Forms.CheckBox()
        Me.Enebl5 = New System.Windows.Forms.CheckBox()
        Me.Enebl6 = New System.Windows.Forms.CheckBox()
        Me.Enebl7 = New System.Windows.Forms.CheckBox()
        Me.Enebl8 = New System.Windows.Forms.CheckBox()
        Me.Enebl9 = New System.Windows.Forms.CheckBox()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.HideBut = New System.Windows.Forms.Button()
        Me.ShowBut = New System.Windows.Forms.Button()
        Me.Scode = New System.Windows.Forms.TextBox()
        Me.Tmr = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pass, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Enebl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Pass9
        '
        Me.Pass9.AcceptsReturn = True
        Me.Pass9.BackColor = System.Drawing.SystemColors.Window
        Me.Pass9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass9, CType(9, Short))
        Me.Pass9.Location = New System.Drawing.Point(140, 219)
        Me.Pass9.MaxLength = 10
        Me.Pass9.Name = "Pass9"
        Me.Pass9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass9.Size = New System.Drawing.Size(87, 15)
        Me.Pass9.TabIndex = 9
        '
        'Pass8
        '
        Me.Pass8.AcceptsReturn = True
        Me.Pass8.BackColor = System.Drawing.SystemColors.Window
        Me.Pass8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass8, CType(8, Short))
        Me.Pass8.Location = New System.Drawing.Point(140, 198)
        Me.Pass8.MaxLength = 10
        Me.Pass8.Name = "Pass8"
        Me.Pass8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass8.Size = New System.Drawing.Size(87, 15)
        Me.Pass8.TabIndex = 8
        '
        'Pass7
        '
        Me.Pass7.AcceptsReturn = True
        Me.Pass7.BackColor = System.Drawing.SystemColors.Window
        Me.Pass7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass7, CType(7, Short))
        Me.Pass7.Location = New System.Drawing.Point(140, 177)
        Me.Pass7.MaxLength = 10
        Me.Pass7.Name = "Pass7"
        Me.Pass7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass7.Size = New System.Drawing.Size(87, 15)
        Me.Pass7.TabIndex = 7
        '
        'Pass6
        '
        Me.Pass6.AcceptsReturn = True
        Me.Pass6.BackColor = System.Drawing.SystemColors.Window
        Me.Pass6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass6, CType(6, Short))
        Me.Pass6.Location = New System.Drawing.Point(140, 156)
        Me.Pass6.MaxLength = 10
        Me.Pass6.Name = "Pass6"
        Me.Pass6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass6.Size = New System.Drawing.Size(87, 15)
        Me.Pass6.TabIndex = 6
        '
        'Pass5
        '
        Me.Pass5.AcceptsReturn = True
        Me.Pass5.BackColor = System.Drawing.SystemColors.Window
        Me.Pass5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass5, CType(5, Short))
        Me.Pass5.Location = New System.Drawing.Point(140, 135)
        Me.Pass5.MaxLength = 10
        Me.Pass5.Name = "Pass5"
        Me.Pass5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass5.Size = New System.Drawing.Size(87, 15)
        Me.Pass5.TabIndex = 5
        '
        'Pass4
        '
        Me.Pass4.AcceptsReturn = True
        Me.Pass4.BackColor = System.Drawing.SystemColors.Window
        Me.Pass4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass4, CType(4, Short))
        Me.Pass4.Location = New System.Drawing.Point(140, 114)
        Me.Pass4.MaxLength = 10
        Me.Pass4.Name = "Pass4"
        Me.Pass4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass4.Size = New System.Drawing.Size(87, 15)
        Me.Pass4.TabIndex = 4
        '
        'Pass3
        '
        Me.Pass3.AcceptsReturn = True
        Me.Pass3.BackColor = System.Drawing.SystemColors.Window
        Me.Pass3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass3, CType(3, Short))
        Me.Pass3.Location = New System.Drawing.Point(140, 93)
        Me.Pass3.MaxLength = 10
        Me.Pass3.Name = "Pass3"
        Me.Pass3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass3.Size = New System.Drawing.Size(87, 15)
        Me.Pass3.TabIndex = 3
        '
        'Pass2
        '
        Me.Pass2.AcceptsReturn = True
        Me.Pass2.BackColor = System.Drawing.SystemColors.Window
        Me.Pass2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass2, CType(2, Short))
        Me.Pass2.Location = New System.Drawing.Point(140, 72)
        Me.Pass2.MaxLength = 10
        Me.Pass2.Name = "Pass2"
        Me.Pass2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass2.Size = New System.Drawing.Size(87, 15)
        Me.Pass2.TabIndex = 2
        '
        'Pass1
        '
        Me.Pass1.AcceptsReturn = True
        Me.Pass1.BackColor = System.Drawing.SystemColors.Window
        Me.Pass1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass1, CType(1, Short))
        Me.Pass1.Location = New System.Drawing.Point(140, 51)
        Me.Pass1.MaxLength = 10
        Me.Pass1.Name = "Pass1"
        Me.Pass1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass1.Size = New System.Drawing.Size(87, 15)
        Me.Pass1.TabIndex = 1
        '
        'Pass0
        '
        Me.Pass0.AcceptsReturn = True
        Me.Pass0.BackColor = System.Drawing.SystemColors.Window
        Me.Pass0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pass0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pass0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pass.SetIndex(Me.Pass0, CType(0, Short))
        Me.Pass0.Location = New System.Drawing.Point(140, 30)
        Me.Pass0.MaxLength = 10
        Me.Pass0.Name = "Pass0"
        Me.Pass0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pass0.Size = New System.Drawing.Size(87, 15)
        Me.Pass0.TabIndex = 0
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(85, 238)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 11
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(1, 238)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 10
        Me.SaveBut.Text = "Εγγραφή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 219)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(130, 18)
        Me.Lbl9.TabIndex = 21
        Me.Lbl9.Text = "Κύριος Κωδικός:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 198)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(130, 18)
        Me.Lbl8.TabIndex = 20
        Me.Lbl8.Text = "Κωδικός 8:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 177)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(130, 18)
        Me.Lbl7.TabIndex = 19
        Me.Lbl7.Text = "Κωδικός 7:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 156)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(130, 18)
        Me.Lbl6.TabIndex = 18
        Me.Lbl6.Text = "Κωδικός 6:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 135)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(130, 18)
        Me.Lbl5.TabIndex = 17
        Me.Lbl5.Text = "Κωδικός 5:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 114)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(130, 18)
        Me.Lbl4.TabIndex = 16
        Me.Lbl4.Text = "Κωδικός 4:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 93)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(130, 18)
        Me.Lbl3.TabIndex = 15
        Me.Lbl3.Text = "Κωδικός 3:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 72)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(130, 18)
        Me.Lbl2.TabIndex = 14
        Me.Lbl2.Text = "Κωδικός 2:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 51)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(130, 18)
        Me.Lbl1.TabIndex = 13
        Me.Lbl1.Text = "Κωδικός 1:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 30)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(130, 18)
        Me.Lbl0.TabIndex = 12
        Me.Lbl0.Text = "Κωδικός 0:"
        '
        'Enebl0
        '
        Me.Enebl0.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl0, CType(0, Short))
        Me.Enebl0.Location = New System.Drawing.Point(252, 30)
        Me.Enebl0.Name = "Enebl0"
        Me.Enebl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl0.Size = New System.Drawing.Size(100, 18)
        Me.Enebl0.TabIndex = 10
        Me.Enebl0.Text = "Ανενεργή"
        Me.Enebl0.UseVisualStyleBackColor = False
        '
        'Enebl1
        '
        Me.Enebl1.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl1, CType(1, Short))
        Me.Enebl1.Location = New System.Drawing.Point(252, 51)
        Me.Enebl1.Name = "Enebl1"
        Me.Enebl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl1.Size = New System.Drawing.Size(100, 18)
        Me.Enebl1.TabIndex = 11
        Me.Enebl1.Text = "Ανενεργή"
        Me.Enebl1.UseVisualStyleBackColor = False
        '
        'Enebl2
        '
        Me.Enebl2.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl2, CType(2, Short))
        Me.Enebl2.Location = New System.Drawing.Point(252, 72)
        Me.Enebl2.Name = "Enebl2"
        Me.Enebl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl2.Size = New System.Drawing.Size(100, 18)
        Me.Enebl2.TabIndex = 12
        Me.Enebl2.Text = "Ανενεργή"
        Me.Enebl2.UseVisualStyleBackColor = False
        '
        'Enebl3
        '
        Me.Enebl3.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl3, CType(3, Short))
        Me.Enebl3.Location = New System.Drawing.Point(252, 93)
        Me.Enebl3.Name = "Enebl3"
        Me.Enebl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl3.Size = New System.Drawing.Size(100, 18)
        Me.Enebl3.TabIndex = 13
        Me.Enebl3.Text = "Ανενεργή"
        Me.Enebl3.UseVisualStyleBackColor = False
        '
        'Enebl4
        '
        Me.Enebl4.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl4, CType(4, Short))
        Me.Enebl4.Location = New System.Drawing.Point(252, 114)
        Me.Enebl4.Name = "Enebl4"
        Me.Enebl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl4.Size = New System.Drawing.Size(100, 18)
        Me.Enebl4.TabIndex = 14
        Me.Enebl4.Text = "Ανενεργή"
        Me.Enebl4.UseVisualStyleBackColor = False
        '
        'Enebl5
        '
        Me.Enebl5.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl5, CType(5, Short))
        Me.Enebl5.Location = New System.Drawing.Point(252, 135)
        Me.Enebl5.Name = "Enebl5"
        Me.Enebl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl5.Size = New System.Drawing.Size(100, 18)
        Me.Enebl5.TabIndex = 15
        Me.Enebl5.Text = "Ανενεργή"
        Me.Enebl5.UseVisualStyleBackColor = False
        '
        'Enebl6
        '
        Me.Enebl6.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl6, CType(6, Short))
        Me.Enebl6.Location = New System.Drawing.Point(252, 156)
        Me.Enebl6.Name = "Enebl6"
        Me.Enebl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl6.Size = New System.Drawing.Size(100, 18)
        Me.Enebl6.TabIndex = 16
        Me.Enebl6.Text = "Ανενεργή"
        Me.Enebl6.UseVisualStyleBackColor = False
        '
        'Enebl7
        '
        Me.Enebl7.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl7, CType(7, Short))
        Me.Enebl7.Location = New System.Drawing.Point(252, 177)
        Me.Enebl7.Name = "Enebl7"
        Me.Enebl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl7.Size = New System.Drawing.Size(100, 18)
        Me.Enebl7.TabIndex = 17
        Me.Enebl7.Text = "Ανενεργή"
        Me.Enebl7.UseVisualStyleBackColor = False
        '
        'Enebl8
        '
        Me.Enebl8.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl8, CType(8, Short))
        Me.Enebl8.Location = New System.Drawing.Point(252, 198)
        Me.Enebl8.Name = "Enebl8"
        Me.Enebl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl8.Size = New System.Drawing.Size(100, 18)
        Me.Enebl8.TabIndex = 18
        Me.Enebl8.Text = "Ανενεργή"
        Me.Enebl8.UseVisualStyleBackColor = False
        '
        'Enebl9
        '
        Me.Enebl9.BackColor = System.Drawing.SystemColors.Control
        Me.Enebl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Enebl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Enebl.SetIndex(Me.Enebl9, CType(9, Short))
        Me.Enebl9.Location = New System.Drawing.Point(252, 219)
        Me.Enebl9.Name = "Enebl9"
        Me.Enebl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Enebl9.Size = New System.Drawing.Size(100, 18)
        Me.Enebl9.TabIndex = 19
        Me.Enebl9.Text = "Ανενεργή"
        Me.Enebl9.UseVisualStyleBackColor = False
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl10.Location = New System.Drawing.Point(228, 4)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(144, 18)
        Me.Lbl10.TabIndex = 22
        Me.Lbl10.Text = "Μεταβολή Κινήσεων"
        '
        'HideBut
        '
        Me.HideBut.BackColor = System.Drawing.SystemColors.Control
        Me.HideBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.HideBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HideBut.Location = New System.Drawing.Point(85, 261)
        Me.HideBut.Name = "HideBut"
        Me.HideBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HideBut.Size = New System.Drawing.Size(82, 22)
        Me.HideBut.TabIndex = 34
        Me.HideBut.Text = "Απόκρυψη"
        Me.HideBut.UseVisualStyleBackColor = False
        '
        'ShowBut
        '
        Me.ShowBut.BackColor = System.Drawing.SystemColors.Control
        Me.ShowBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ShowBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShowBut.Location = New System.Drawing.Point(1, 261)
        Me.ShowBut.Name = "ShowBut"
        Me.ShowBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowBut.Size = New System.Drawing.Size(82, 22)
        Me.ShowBut.TabIndex = 33
        Me.ShowBut.Text = "Εμφάνιση"
        Me.ShowBut.UseVisualStyleBackColor = False
        '
        'Scode
        '
        Me.Scode.AcceptsReturn = True
        Me.Scode.BackColor = System.Drawing.SystemColors.Window
        Me.Scode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Scode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Scode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Scode.Location = New System.Drawing.Point(173, 264)
        Me.Scode.MaxLength = 10
        Me.Scode.Name = "Scode"
        Me.Scode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Scode.Size = New System.Drawing.Size(87, 15)
        Me.Scode.TabIndex = 20
        '
        'Lbpass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(374, 283)
        Me.Controls.Add(Me.Scode)
        Me.Controls.Add(Me.HideBut)
        Me.Controls.Add(Me.ShowBut)
        Me.Controls.Add(Me.Enebl9)
        Me.Controls.Add(Me.Enebl8)
        Me.Controls.Add(Me.Enebl7)
        Me.Controls.Add(Me.Enebl6)
        Me.Controls.Add(Me.Enebl5)
        Me.Controls.Add(Me.Enebl4)
        Me.Controls.Add(Me.Enebl3)
        Me.Controls.Add(Me.Enebl2)
        Me.Controls.Add(Me.Enebl1)
        Me.Controls.Add(Me.Enebl0)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Pass9)
        Me.Controls.Add(Me.Pass8)
        Me.Controls.Add(Me.Pass7)
        Me.Controls.Add(Me.Pass6)
        Me.Controls.Add(Me.Pass5)
        Me.Controls.Add(Me.Pass4)
        Me.Controls.Add(Me.Pass3)
        Me.Controls.Add(Me.Pass2)
        Me.Controls.Add(Me.Pass1)
        Me.Controls.Add(Me.Pass0)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "Lbpass"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Κωδικοί Ασφαλείας"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Enebl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Enebl0 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl1 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl2 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl3 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl4 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl5 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl6 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl7 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl8 As System.Windows.Forms.CheckBox
    Public WithEvents Enebl9 As System.Windows.Forms.CheckBox
    Public WithEvents HideBut As System.Windows.Forms.Button
    Public WithEvents ShowBut As System.Windows.Forms.Button
    Public WithEvents Scode As System.Windows.Forms.TextBox
    Public WithEvents Tmr As System.Windows.Forms.Timer
#End Region
End Class
