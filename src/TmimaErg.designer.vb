<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TmimaErg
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
    Public WithEvents Find9 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode9 As System.Windows.Forms.TextBox
    Public WithEvents Find8 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode8 As System.Windows.Forms.TextBox
    Public WithEvents Find7 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode7 As System.Windows.Forms.TextBox
    Public WithEvents Find6 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode6 As System.Windows.Forms.TextBox
    Public WithEvents Find5 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode5 As System.Windows.Forms.TextBox
    Public WithEvents Find4 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode4 As System.Windows.Forms.TextBox
    Public WithEvents Find3 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode3 As System.Windows.Forms.TextBox
    Public WithEvents Find2 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents Ecode1 As System.Windows.Forms.TextBox
    Public WithEvents Ecode0 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents Coraria0 As System.Windows.Forms.TextBox
    Public WithEvents Coraria1 As System.Windows.Forms.TextBox
    Public WithEvents Coraria2 As System.Windows.Forms.TextBox
    Public WithEvents Coraria3 As System.Windows.Forms.TextBox
    Public WithEvents Coraria4 As System.Windows.Forms.TextBox
    Public WithEvents Coraria5 As System.Windows.Forms.TextBox
    Public WithEvents Coraria6 As System.Windows.Forms.TextBox
    Public WithEvents Coraria7 As System.Windows.Forms.TextBox
    Public WithEvents Coraria8 As System.Windows.Forms.TextBox
    Public WithEvents Coraria9 As System.Windows.Forms.TextBox
    Public WithEvents RepBut As System.Windows.Forms.Button
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Coraria As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TmimaErg))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Find9 = New System.Windows.Forms.PictureBox
		Me.Ecode9 = New System.Windows.Forms.TextBox
		Me.Find8 = New System.Windows.Forms.PictureBox
		Me.Ecode8 = New System.Windows.Forms.TextBox
		Me.Find7 = New System.Windows.Forms.PictureBox
		Me.Ecode7 = New System.Windows.Forms.TextBox
		Me.Find6 = New System.Windows.Forms.PictureBox
		Me.Ecode6 = New System.Windows.Forms.TextBox
		Me.Find5 = New System.Windows.Forms.PictureBox
		Me.Ecode5 = New System.Windows.Forms.TextBox
		Me.Find4 = New System.Windows.Forms.PictureBox
		Me.Ecode4 = New System.Windows.Forms.TextBox
		Me.Find3 = New System.Windows.Forms.PictureBox
		Me.Ecode3 = New System.Windows.Forms.TextBox
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Ecode2 = New System.Windows.Forms.TextBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Ecode1 = New System.Windows.Forms.TextBox
		Me.Ecode0 = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.NextBut = New System.Windows.Forms.Button
		Me.PrevBut = New System.Windows.Forms.Button
		Me.Coraria0 = New System.Windows.Forms.TextBox
		Me.Coraria1 = New System.Windows.Forms.TextBox
		Me.Coraria2 = New System.Windows.Forms.TextBox
		Me.Coraria3 = New System.Windows.Forms.TextBox
		Me.Coraria4 = New System.Windows.Forms.TextBox
		Me.Coraria5 = New System.Windows.Forms.TextBox
		Me.Coraria6 = New System.Windows.Forms.TextBox
		Me.Coraria7 = New System.Windows.Forms.TextBox
		Me.Coraria8 = New System.Windows.Forms.TextBox
		Me.Coraria9 = New System.Windows.Forms.TextBox
		Me.RepBut = New System.Windows.Forms.Button
		Me.Lbl13 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl8 = New System.Windows.Forms.Label
		Me.Lbl9 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Lbl11 = New System.Windows.Forms.Label
		Me.Lbl12 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Coraria = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Coraria, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Find9.BackColor = System.Drawing.SystemColors.Control
		Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find9, CType(9, Short))
		Me.Find9.Location = New System.Drawing.Point(3, 256)
		Me.Find9.Name = "Find9"
		Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find9.Size = New System.Drawing.Size(16, 16)
		Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find9.TabIndex = 46
		Me.Find9.TabStop = False
		Me.Ecode9.AcceptsReturn = True
		Me.Ecode9.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode9, CType(9, Short))
		Me.Ecode9.Location = New System.Drawing.Point(24, 256)
		Me.Ecode9.MaxLength = 10
		Me.Ecode9.Name = "Ecode9"
		Me.Ecode9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode9.Size = New System.Drawing.Size(99, 15)
		Me.Ecode9.TabIndex = 18
		Me.Find8.BackColor = System.Drawing.SystemColors.Control
		Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find8, CType(8, Short))
		Me.Find8.Location = New System.Drawing.Point(3, 235)
		Me.Find8.Name = "Find8"
		Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find8.Size = New System.Drawing.Size(16, 16)
		Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find8.TabIndex = 45
		Me.Find8.TabStop = False
		Me.Ecode8.AcceptsReturn = True
		Me.Ecode8.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode8, CType(8, Short))
		Me.Ecode8.Location = New System.Drawing.Point(24, 235)
		Me.Ecode8.MaxLength = 10
		Me.Ecode8.Name = "Ecode8"
		Me.Ecode8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode8.Size = New System.Drawing.Size(99, 15)
		Me.Ecode8.TabIndex = 16
		Me.Find7.BackColor = System.Drawing.SystemColors.Control
		Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find7, CType(7, Short))
		Me.Find7.Location = New System.Drawing.Point(3, 214)
		Me.Find7.Name = "Find7"
		Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find7.Size = New System.Drawing.Size(16, 16)
		Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find7.TabIndex = 44
		Me.Find7.TabStop = False
		Me.Ecode7.AcceptsReturn = True
		Me.Ecode7.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode7, CType(7, Short))
		Me.Ecode7.Location = New System.Drawing.Point(24, 214)
		Me.Ecode7.MaxLength = 10
		Me.Ecode7.Name = "Ecode7"
		Me.Ecode7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode7.Size = New System.Drawing.Size(99, 15)
		Me.Ecode7.TabIndex = 14
		Me.Find6.BackColor = System.Drawing.SystemColors.Control
		Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find6, CType(6, Short))
		Me.Find6.Location = New System.Drawing.Point(3, 193)
		Me.Find6.Name = "Find6"
		Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find6.Size = New System.Drawing.Size(16, 16)
		Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find6.TabIndex = 43
		Me.Find6.TabStop = False
		Me.Ecode6.AcceptsReturn = True
		Me.Ecode6.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode6, CType(6, Short))
		Me.Ecode6.Location = New System.Drawing.Point(24, 193)
		Me.Ecode6.MaxLength = 10
		Me.Ecode6.Name = "Ecode6"
		Me.Ecode6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode6.Size = New System.Drawing.Size(99, 15)
		Me.Ecode6.TabIndex = 12
		Me.Find5.BackColor = System.Drawing.SystemColors.Control
		Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find5, CType(5, Short))
		Me.Find5.Location = New System.Drawing.Point(3, 172)
		Me.Find5.Name = "Find5"
		Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find5.Size = New System.Drawing.Size(16, 16)
		Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find5.TabIndex = 42
		Me.Find5.TabStop = False
		Me.Ecode5.AcceptsReturn = True
		Me.Ecode5.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode5, CType(5, Short))
		Me.Ecode5.Location = New System.Drawing.Point(24, 172)
		Me.Ecode5.MaxLength = 10
		Me.Ecode5.Name = "Ecode5"
		Me.Ecode5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode5.Size = New System.Drawing.Size(99, 15)
		Me.Ecode5.TabIndex = 10
		Me.Find4.BackColor = System.Drawing.SystemColors.Control
		Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find4, CType(4, Short))
		Me.Find4.Location = New System.Drawing.Point(3, 151)
		Me.Find4.Name = "Find4"
		Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find4.Size = New System.Drawing.Size(16, 16)
		Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find4.TabIndex = 41
		Me.Find4.TabStop = False
		Me.Ecode4.AcceptsReturn = True
		Me.Ecode4.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode4, CType(4, Short))
		Me.Ecode4.Location = New System.Drawing.Point(24, 151)
		Me.Ecode4.MaxLength = 10
		Me.Ecode4.Name = "Ecode4"
		Me.Ecode4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode4.Size = New System.Drawing.Size(99, 15)
		Me.Ecode4.TabIndex = 8
		Me.Find3.BackColor = System.Drawing.SystemColors.Control
		Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find3, CType(3, Short))
		Me.Find3.Location = New System.Drawing.Point(3, 130)
		Me.Find3.Name = "Find3"
		Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find3.Size = New System.Drawing.Size(16, 16)
		Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find3.TabIndex = 40
		Me.Find3.TabStop = False
		Me.Ecode3.AcceptsReturn = True
		Me.Ecode3.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode3, CType(3, Short))
		Me.Ecode3.Location = New System.Drawing.Point(24, 130)
		Me.Ecode3.MaxLength = 10
		Me.Ecode3.Name = "Ecode3"
		Me.Ecode3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode3.Size = New System.Drawing.Size(99, 15)
		Me.Ecode3.TabIndex = 6
		Me.Find2.BackColor = System.Drawing.SystemColors.Control
		Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find2, CType(2, Short))
		Me.Find2.Location = New System.Drawing.Point(3, 109)
		Me.Find2.Name = "Find2"
		Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find2.Size = New System.Drawing.Size(16, 16)
		Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find2.TabIndex = 39
		Me.Find2.TabStop = False
		Me.Ecode2.AcceptsReturn = True
		Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
		Me.Ecode2.Location = New System.Drawing.Point(24, 109)
		Me.Ecode2.MaxLength = 10
		Me.Ecode2.Name = "Ecode2"
		Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode2.Size = New System.Drawing.Size(99, 15)
		Me.Ecode2.TabIndex = 4
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(3, 88)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = 38
		Me.Find1.TabStop = False
		Me.Ecode1.AcceptsReturn = True
		Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
		Me.Ecode1.Location = New System.Drawing.Point(24, 88)
		Me.Ecode1.MaxLength = 10
		Me.Ecode1.Name = "Ecode1"
		Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode1.Size = New System.Drawing.Size(99, 15)
		Me.Ecode1.TabIndex = 2
		Me.Ecode0.AcceptsReturn = True
		Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
		Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
		Me.Ecode0.Location = New System.Drawing.Point(24, 67)
		Me.Ecode0.MaxLength = 10
		Me.Ecode0.Name = "Ecode0"
		Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ecode0.Size = New System.Drawing.Size(99, 15)
		Me.Ecode0.TabIndex = 0
		Me.Find0.BackColor = System.Drawing.SystemColors.Control
		Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find0, CType(0, Short))
		Me.Find0.Location = New System.Drawing.Point(3, 67)
		Me.Find0.Name = "Find0"
		Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find0.Size = New System.Drawing.Size(16, 16)
		Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find0.TabIndex = 37
		Me.Find0.TabStop = False
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(255, 277)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 23
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		Me.NextBut.BackColor = System.Drawing.SystemColors.Control
		Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NextBut.Location = New System.Drawing.Point(87, 277)
		Me.NextBut.Name = "NextBut"
		Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NextBut.Size = New System.Drawing.Size(82, 22)
		Me.NextBut.TabIndex = 21
		Me.NextBut.Text = "Επόμενη"
		Me.NextBut.UseVisualStyleBackColor = False
		Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrevBut.Location = New System.Drawing.Point(3, 277)
		Me.PrevBut.Name = "PrevBut"
		Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrevBut.Size = New System.Drawing.Size(82, 22)
		Me.PrevBut.TabIndex = 20
		Me.PrevBut.Text = "Προηγ/νη"
		Me.PrevBut.UseVisualStyleBackColor = False
		Me.Coraria0.AcceptsReturn = True
		Me.Coraria0.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria0, CType(0, Short))
		Me.Coraria0.Location = New System.Drawing.Point(621, 67)
		Me.Coraria0.MaxLength = 31
		Me.Coraria0.Name = "Coraria0"
		Me.Coraria0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria0.Size = New System.Drawing.Size(267, 15)
		Me.Coraria0.TabIndex = 1
		Me.Coraria1.AcceptsReturn = True
		Me.Coraria1.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria1, CType(1, Short))
		Me.Coraria1.Location = New System.Drawing.Point(621, 88)
		Me.Coraria1.MaxLength = 31
		Me.Coraria1.Name = "Coraria1"
		Me.Coraria1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria1.Size = New System.Drawing.Size(267, 15)
		Me.Coraria1.TabIndex = 3
		Me.Coraria2.AcceptsReturn = True
		Me.Coraria2.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria2, CType(2, Short))
		Me.Coraria2.Location = New System.Drawing.Point(621, 109)
		Me.Coraria2.MaxLength = 31
		Me.Coraria2.Name = "Coraria2"
		Me.Coraria2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria2.Size = New System.Drawing.Size(267, 15)
		Me.Coraria2.TabIndex = 5
		Me.Coraria3.AcceptsReturn = True
		Me.Coraria3.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria3, CType(3, Short))
		Me.Coraria3.Location = New System.Drawing.Point(621, 130)
		Me.Coraria3.MaxLength = 31
		Me.Coraria3.Name = "Coraria3"
		Me.Coraria3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria3.Size = New System.Drawing.Size(267, 15)
		Me.Coraria3.TabIndex = 7
		Me.Coraria4.AcceptsReturn = True
		Me.Coraria4.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria4, CType(4, Short))
		Me.Coraria4.Location = New System.Drawing.Point(621, 151)
		Me.Coraria4.MaxLength = 31
		Me.Coraria4.Name = "Coraria4"
		Me.Coraria4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria4.Size = New System.Drawing.Size(267, 15)
		Me.Coraria4.TabIndex = 9
		Me.Coraria5.AcceptsReturn = True
		Me.Coraria5.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria5.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria5, CType(5, Short))
		Me.Coraria5.Location = New System.Drawing.Point(621, 172)
		Me.Coraria5.MaxLength = 31
		Me.Coraria5.Name = "Coraria5"
		Me.Coraria5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria5.Size = New System.Drawing.Size(267, 15)
		Me.Coraria5.TabIndex = 11
		Me.Coraria6.AcceptsReturn = True
		Me.Coraria6.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria6.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria6, CType(6, Short))
		Me.Coraria6.Location = New System.Drawing.Point(621, 193)
		Me.Coraria6.MaxLength = 31
		Me.Coraria6.Name = "Coraria6"
		Me.Coraria6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria6.Size = New System.Drawing.Size(267, 15)
		Me.Coraria6.TabIndex = 13
		Me.Coraria7.AcceptsReturn = True
		Me.Coraria7.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria7.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria7, CType(7, Short))
		Me.Coraria7.Location = New System.Drawing.Point(621, 214)
		Me.Coraria7.MaxLength = 31
		Me.Coraria7.Name = "Coraria7"
		Me.Coraria7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria7.Size = New System.Drawing.Size(267, 15)
		Me.Coraria7.TabIndex = 15
		Me.Coraria8.AcceptsReturn = True
		Me.Coraria8.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria8.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria8, CType(8, Short))
		Me.Coraria8.Location = New System.Drawing.Point(621, 235)
		Me.Coraria8.MaxLength = 31
		Me.Coraria8.Name = "Coraria8"
		Me.Coraria8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria8.Size = New System.Drawing.Size(267, 15)
		Me.Coraria8.TabIndex = 17
		Me.Coraria9.AcceptsReturn = True
		Me.Coraria9.BackColor = System.Drawing.SystemColors.Window
		Me.Coraria9.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Coraria9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Coraria9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Coraria.SetIndex(Me.Coraria9, CType(9, Short))
		Me.Coraria9.Location = New System.Drawing.Point(621, 256)
		Me.Coraria9.MaxLength = 31
		Me.Coraria9.Name = "Coraria9"
		Me.Coraria9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Coraria9.Size = New System.Drawing.Size(267, 15)
		Me.Coraria9.TabIndex = 19
		Me.RepBut.BackColor = System.Drawing.SystemColors.Control
		Me.RepBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.RepBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RepBut.Location = New System.Drawing.Point(171, 277)
		Me.RepBut.Name = "RepBut"
		Me.RepBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RepBut.Size = New System.Drawing.Size(82, 22)
		Me.RepBut.TabIndex = 22
		Me.RepBut.Text = "Ρεπό"
		Me.RepBut.UseVisualStyleBackColor = False
		Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
		Me.Lbl13.Location = New System.Drawing.Point(3, 46)
		Me.Lbl13.Name = "Lbl13"
		Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl13.Size = New System.Drawing.Size(120, 18)
		Me.Lbl13.TabIndex = 47
		Me.Lbl13.Text = "Εργαζόμενος"
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(333, 4)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(554, 18)
		Me.Lbl0.TabIndex = 36
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(125, 46)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(763, 18)
		Me.Lbl2.TabIndex = 35
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(125, 67)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(494, 18)
		Me.Lbl3.TabIndex = 34
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
		Me.Lbl4.Location = New System.Drawing.Point(125, 88)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(494, 18)
		Me.Lbl4.TabIndex = 33
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(125, 109)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(494, 18)
		Me.Lbl5.TabIndex = 32
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(125, 130)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(494, 18)
		Me.Lbl6.TabIndex = 31
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(125, 151)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(494, 18)
		Me.Lbl7.TabIndex = 30
		Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
		Me.Lbl8.Location = New System.Drawing.Point(125, 172)
		Me.Lbl8.Name = "Lbl8"
		Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl8.Size = New System.Drawing.Size(494, 18)
		Me.Lbl8.TabIndex = 29
		Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
		Me.Lbl9.Location = New System.Drawing.Point(125, 193)
		Me.Lbl9.Name = "Lbl9"
		Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl9.Size = New System.Drawing.Size(494, 18)
		Me.Lbl9.TabIndex = 28
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(125, 214)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(494, 18)
		Me.Lbl10.TabIndex = 27
		Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
		Me.Lbl11.Location = New System.Drawing.Point(125, 235)
		Me.Lbl11.Name = "Lbl11"
		Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl11.Size = New System.Drawing.Size(494, 18)
		Me.Lbl11.TabIndex = 26
		Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
		Me.Lbl12.Location = New System.Drawing.Point(125, 256)
		Me.Lbl12.Name = "Lbl12"
		Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl12.Size = New System.Drawing.Size(494, 18)
		Me.Lbl12.TabIndex = 25
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(333, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(554, 18)
		Me.Lbl1.TabIndex = 24
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(892, 300)
		Me.Controls.Add(Me.Find9)
		Me.Controls.Add(Me.Ecode9)
		Me.Controls.Add(Me.Find8)
		Me.Controls.Add(Me.Ecode8)
		Me.Controls.Add(Me.Find7)
		Me.Controls.Add(Me.Ecode7)
		Me.Controls.Add(Me.Find6)
		Me.Controls.Add(Me.Ecode6)
		Me.Controls.Add(Me.Find5)
		Me.Controls.Add(Me.Ecode5)
		Me.Controls.Add(Me.Find4)
		Me.Controls.Add(Me.Ecode4)
		Me.Controls.Add(Me.Find3)
		Me.Controls.Add(Me.Ecode3)
		Me.Controls.Add(Me.Find2)
		Me.Controls.Add(Me.Ecode2)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.Ecode1)
		Me.Controls.Add(Me.Ecode0)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.NextBut)
		Me.Controls.Add(Me.PrevBut)
		Me.Controls.Add(Me.Coraria0)
		Me.Controls.Add(Me.Coraria1)
		Me.Controls.Add(Me.Coraria2)
		Me.Controls.Add(Me.Coraria3)
		Me.Controls.Add(Me.Coraria4)
		Me.Controls.Add(Me.Coraria5)
		Me.Controls.Add(Me.Coraria6)
		Me.Controls.Add(Me.Coraria7)
		Me.Controls.Add(Me.Coraria8)
		Me.Controls.Add(Me.Coraria9)
		Me.Controls.Add(Me.RepBut)
		Me.Controls.Add(Me.Lbl13)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl4)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl7)
		Me.Controls.Add(Me.Lbl8)
		Me.Controls.Add(Me.Lbl9)
		Me.Controls.Add(Me.Lbl10)
		Me.Controls.Add(Me.Lbl11)
		Me.Controls.Add(Me.Lbl12)
		Me.Controls.Add(Me.Lbl1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "TmimaErg"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εργαζόμενοι/Βάρδια"
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Coraria, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
