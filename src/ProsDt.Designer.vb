<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProsDt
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
	Public WithEvents Pypn5 As System.Windows.Forms.TextBox
	Public WithEvents Pypn4 As System.Windows.Forms.TextBox
	Public WithEvents Pypn0 As System.Windows.Forms.TextBox
	Public WithEvents Pypn1 As System.Windows.Forms.TextBox
	Public WithEvents Pypn2 As System.Windows.Forms.TextBox
	Public WithEvents Pypn3 As System.Windows.Forms.TextBox
	Public WithEvents Lbl17 As System.Windows.Forms.Label
	Public WithEvents Lbl16 As System.Windows.Forms.Label
	Public WithEvents Lbl15 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Pemn0 As System.Windows.Forms.TextBox
	Public WithEvents Pemn1 As System.Windows.Forms.TextBox
	Public WithEvents Pemn2 As System.Windows.Forms.TextBox
	Public WithEvents Pemn3 As System.Windows.Forms.TextBox
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents EmpFrm As System.Windows.Forms.GroupBox
	Public WithEvents Ptrn0 As System.Windows.Forms.TextBox
	Public WithEvents Ptrn1 As System.Windows.Forms.TextBox
	Public WithEvents Ptrn2 As System.Windows.Forms.TextBox
	Public WithEvents Ptrn3 As System.Windows.Forms.TextBox
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents TritFrm As System.Windows.Forms.GroupBox
	Public WithEvents Peln3 As System.Windows.Forms.TextBox
	Public WithEvents Peln2 As System.Windows.Forms.TextBox
	Public WithEvents Peln1 As System.Windows.Forms.TextBox
	Public WithEvents Peln0 As System.Windows.Forms.TextBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents PelFrm As System.Windows.Forms.GroupBox
	Public WithEvents PrevBut As System.Windows.Forms.Button
	Public WithEvents NextBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Peln As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Pemn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Ptrn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Pypn As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Pypn5 = New System.Windows.Forms.TextBox()
        Me.Pypn4 = New System.Windows.Forms.TextBox()
        Me.Pypn0 = New System.Windows.Forms.TextBox()
        Me.Pypn1 = New System.Windows.Forms.TextBox()
        Me.Pypn2 = New System.Windows.Forms.TextBox()
        Me.Pypn3 = New System.Windows.Forms.TextBox()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.EmpFrm = New System.Windows.Forms.GroupBox()
        Me.Pemn0 = New System.Windows.Forms.TextBox()
        Me.Pemn1 = New System.Windows.Forms.TextBox()
        Me.Pemn2 = New System.Windows.Forms.TextBox()
        Me.Pemn3 = New System.Windows.Forms.TextBox()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.TritFrm = New System.Windows.Forms.GroupBox()
        Me.Ptrn0 = New System.Windows.Forms.TextBox()
        Me.Ptrn1 = New System.Windows.Forms.TextBox()
        Me.Ptrn2 = New System.Windows.Forms.TextBox()
        Me.Ptrn3 = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.PelFrm = New System.Windows.Forms.GroupBox()
        Me.Peln3 = New System.Windows.Forms.TextBox()
        Me.Peln2 = New System.Windows.Forms.TextBox()
        Me.Peln1 = New System.Windows.Forms.TextBox()
        Me.Peln0 = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.PrevBut = New System.Windows.Forms.Button()
        Me.NextBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Peln = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Pemn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ptrn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Pypn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Frame1.SuspendLayout()
        Me.EmpFrm.SuspendLayout()
        Me.TritFrm.SuspendLayout()
        Me.PelFrm.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Peln, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pemn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ptrn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pypn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 111)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 18
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέων λογαριασμών) ή Μεταβολή (καταχώριση υπάρχουσών λογαριασ" & _
                "μών)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Pypn5)
        Me.Frame1.Controls.Add(Me.Pypn4)
        Me.Frame1.Controls.Add(Me.Pypn0)
        Me.Frame1.Controls.Add(Me.Pypn1)
        Me.Frame1.Controls.Add(Me.Pypn2)
        Me.Frame1.Controls.Add(Me.Pypn3)
        Me.Frame1.Controls.Add(Me.Lbl17)
        Me.Frame1.Controls.Add(Me.Lbl16)
        Me.Frame1.Controls.Add(Me.Lbl15)
        Me.Frame1.Controls.Add(Me.Lbl14)
        Me.Frame1.Controls.Add(Me.Lbl13)
        Me.Frame1.Controls.Add(Me.Lbl12)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(665, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(218, 148)
        Me.Frame1.TabIndex = 37
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Μισθωτών"
        '
        'Pypn5
        '
        Me.Pypn5.AcceptsReturn = True
        Me.Pypn5.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn5, CType(5, Short))
        Me.Pypn5.Location = New System.Drawing.Point(113, 123)
        Me.Pypn5.MaxLength = 10
        Me.Pypn5.Name = "Pypn5"
        Me.Pypn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn5.Size = New System.Drawing.Size(100, 15)
        Me.Pypn5.TabIndex = 17
        Me.Pypn5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pypn4
        '
        Me.Pypn4.AcceptsReturn = True
        Me.Pypn4.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn4, CType(4, Short))
        Me.Pypn4.Location = New System.Drawing.Point(113, 102)
        Me.Pypn4.MaxLength = 10
        Me.Pypn4.Name = "Pypn4"
        Me.Pypn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn4.Size = New System.Drawing.Size(100, 15)
        Me.Pypn4.TabIndex = 16
        Me.Pypn4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pypn0
        '
        Me.Pypn0.AcceptsReturn = True
        Me.Pypn0.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn0, CType(0, Short))
        Me.Pypn0.Location = New System.Drawing.Point(113, 18)
        Me.Pypn0.MaxLength = 10
        Me.Pypn0.Name = "Pypn0"
        Me.Pypn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn0.Size = New System.Drawing.Size(100, 15)
        Me.Pypn0.TabIndex = 12
        Me.Pypn0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pypn1
        '
        Me.Pypn1.AcceptsReturn = True
        Me.Pypn1.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn1, CType(1, Short))
        Me.Pypn1.Location = New System.Drawing.Point(113, 39)
        Me.Pypn1.MaxLength = 10
        Me.Pypn1.Name = "Pypn1"
        Me.Pypn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn1.Size = New System.Drawing.Size(100, 15)
        Me.Pypn1.TabIndex = 13
        Me.Pypn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pypn2
        '
        Me.Pypn2.AcceptsReturn = True
        Me.Pypn2.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn2, CType(2, Short))
        Me.Pypn2.Location = New System.Drawing.Point(113, 60)
        Me.Pypn2.MaxLength = 10
        Me.Pypn2.Name = "Pypn2"
        Me.Pypn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn2.Size = New System.Drawing.Size(100, 15)
        Me.Pypn2.TabIndex = 14
        Me.Pypn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pypn3
        '
        Me.Pypn3.AcceptsReturn = True
        Me.Pypn3.BackColor = System.Drawing.SystemColors.Window
        Me.Pypn3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pypn3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pypn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pypn.SetIndex(Me.Pypn3, CType(3, Short))
        Me.Pypn3.Location = New System.Drawing.Point(113, 81)
        Me.Pypn3.MaxLength = 10
        Me.Pypn3.Name = "Pypn3"
        Me.Pypn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pypn3.Size = New System.Drawing.Size(100, 15)
        Me.Pypn3.TabIndex = 15
        Me.Pypn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(6, 123)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(101, 18)
        Me.Lbl17.TabIndex = 43
        Me.Lbl17.Text = "Εισφ.Αλλ.:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(6, 102)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(101, 18)
        Me.Lbl16.TabIndex = 42
        Me.Lbl16.Text = "ΟΓΑ Φόρου:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 18)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(101, 18)
        Me.Lbl15.TabIndex = 41
        Me.Lbl15.Text = "Αποδοχές:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(6, 39)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(101, 18)
        Me.Lbl14.TabIndex = 40
        Me.Lbl14.Text = "Φόρος:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 60)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(101, 18)
        Me.Lbl13.TabIndex = 39
        Me.Lbl13.Text = "Χαρτόσημο:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 81)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(101, 18)
        Me.Lbl12.TabIndex = 38
        Me.Lbl12.Text = "Ο.Γ.Α.:"
        '
        'EmpFrm
        '
        Me.EmpFrm.BackColor = System.Drawing.SystemColors.Control
        Me.EmpFrm.Controls.Add(Me.Pemn0)
        Me.EmpFrm.Controls.Add(Me.Pemn1)
        Me.EmpFrm.Controls.Add(Me.Pemn2)
        Me.EmpFrm.Controls.Add(Me.Pemn3)
        Me.EmpFrm.Controls.Add(Me.Lbl11)
        Me.EmpFrm.Controls.Add(Me.Lbl10)
        Me.EmpFrm.Controls.Add(Me.Lbl9)
        Me.EmpFrm.Controls.Add(Me.Lbl8)
        Me.EmpFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EmpFrm.Location = New System.Drawing.Point(441, 4)
        Me.EmpFrm.Name = "EmpFrm"
        Me.EmpFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.EmpFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EmpFrm.Size = New System.Drawing.Size(215, 106)
        Me.EmpFrm.TabIndex = 32
        Me.EmpFrm.TabStop = False
        Me.EmpFrm.Text = "Εμπορικών Επιχειρήσεων"
        '
        'Pemn0
        '
        Me.Pemn0.AcceptsReturn = True
        Me.Pemn0.BackColor = System.Drawing.SystemColors.Window
        Me.Pemn0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pemn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pemn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pemn.SetIndex(Me.Pemn0, CType(0, Short))
        Me.Pemn0.Location = New System.Drawing.Point(109, 18)
        Me.Pemn0.MaxLength = 10
        Me.Pemn0.Name = "Pemn0"
        Me.Pemn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pemn0.Size = New System.Drawing.Size(100, 15)
        Me.Pemn0.TabIndex = 8
        Me.Pemn0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pemn1
        '
        Me.Pemn1.AcceptsReturn = True
        Me.Pemn1.BackColor = System.Drawing.SystemColors.Window
        Me.Pemn1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pemn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pemn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pemn.SetIndex(Me.Pemn1, CType(1, Short))
        Me.Pemn1.Location = New System.Drawing.Point(109, 39)
        Me.Pemn1.MaxLength = 10
        Me.Pemn1.Name = "Pemn1"
        Me.Pemn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pemn1.Size = New System.Drawing.Size(100, 15)
        Me.Pemn1.TabIndex = 9
        Me.Pemn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pemn2
        '
        Me.Pemn2.AcceptsReturn = True
        Me.Pemn2.BackColor = System.Drawing.SystemColors.Window
        Me.Pemn2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pemn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pemn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pemn.SetIndex(Me.Pemn2, CType(2, Short))
        Me.Pemn2.Location = New System.Drawing.Point(109, 60)
        Me.Pemn2.MaxLength = 10
        Me.Pemn2.Name = "Pemn2"
        Me.Pemn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pemn2.Size = New System.Drawing.Size(100, 15)
        Me.Pemn2.TabIndex = 10
        Me.Pemn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pemn3
        '
        Me.Pemn3.AcceptsReturn = True
        Me.Pemn3.BackColor = System.Drawing.SystemColors.Window
        Me.Pemn3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Pemn3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pemn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pemn.SetIndex(Me.Pemn3, CType(3, Short))
        Me.Pemn3.Location = New System.Drawing.Point(109, 81)
        Me.Pemn3.MaxLength = 10
        Me.Pemn3.Name = "Pemn3"
        Me.Pemn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pemn3.Size = New System.Drawing.Size(100, 15)
        Me.Pemn3.TabIndex = 11
        Me.Pemn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 18)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(97, 18)
        Me.Lbl11.TabIndex = 36
        Me.Lbl11.Text = "Αποδοχές:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(6, 39)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(97, 18)
        Me.Lbl10.TabIndex = 35
        Me.Lbl10.Text = "Φόρος:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 60)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(97, 18)
        Me.Lbl9.TabIndex = 34
        Me.Lbl9.Text = "Χαρτόσημο:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 81)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(97, 18)
        Me.Lbl8.TabIndex = 33
        Me.Lbl8.Text = "Ο.Γ.Α.:"
        '
        'TritFrm
        '
        Me.TritFrm.BackColor = System.Drawing.SystemColors.Control
        Me.TritFrm.Controls.Add(Me.Ptrn0)
        Me.TritFrm.Controls.Add(Me.Ptrn1)
        Me.TritFrm.Controls.Add(Me.Ptrn2)
        Me.TritFrm.Controls.Add(Me.Ptrn3)
        Me.TritFrm.Controls.Add(Me.Lbl7)
        Me.TritFrm.Controls.Add(Me.Lbl6)
        Me.TritFrm.Controls.Add(Me.Lbl5)
        Me.TritFrm.Controls.Add(Me.Lbl4)
        Me.TritFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TritFrm.Location = New System.Drawing.Point(226, 4)
        Me.TritFrm.Name = "TritFrm"
        Me.TritFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.TritFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TritFrm.Size = New System.Drawing.Size(209, 106)
        Me.TritFrm.TabIndex = 27
        Me.TritFrm.TabStop = False
        Me.TritFrm.Text = "Τρίτοι"
        '
        'Ptrn0
        '
        Me.Ptrn0.AcceptsReturn = True
        Me.Ptrn0.BackColor = System.Drawing.SystemColors.Window
        Me.Ptrn0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ptrn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ptrn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ptrn.SetIndex(Me.Ptrn0, CType(0, Short))
        Me.Ptrn0.Location = New System.Drawing.Point(103, 18)
        Me.Ptrn0.MaxLength = 10
        Me.Ptrn0.Name = "Ptrn0"
        Me.Ptrn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptrn0.Size = New System.Drawing.Size(100, 15)
        Me.Ptrn0.TabIndex = 4
        Me.Ptrn0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ptrn1
        '
        Me.Ptrn1.AcceptsReturn = True
        Me.Ptrn1.BackColor = System.Drawing.SystemColors.Window
        Me.Ptrn1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ptrn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ptrn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ptrn.SetIndex(Me.Ptrn1, CType(1, Short))
        Me.Ptrn1.Location = New System.Drawing.Point(103, 39)
        Me.Ptrn1.MaxLength = 10
        Me.Ptrn1.Name = "Ptrn1"
        Me.Ptrn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptrn1.Size = New System.Drawing.Size(100, 15)
        Me.Ptrn1.TabIndex = 5
        Me.Ptrn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ptrn2
        '
        Me.Ptrn2.AcceptsReturn = True
        Me.Ptrn2.BackColor = System.Drawing.SystemColors.Window
        Me.Ptrn2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ptrn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ptrn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ptrn.SetIndex(Me.Ptrn2, CType(2, Short))
        Me.Ptrn2.Location = New System.Drawing.Point(103, 60)
        Me.Ptrn2.MaxLength = 10
        Me.Ptrn2.Name = "Ptrn2"
        Me.Ptrn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptrn2.Size = New System.Drawing.Size(100, 15)
        Me.Ptrn2.TabIndex = 6
        Me.Ptrn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ptrn3
        '
        Me.Ptrn3.AcceptsReturn = True
        Me.Ptrn3.BackColor = System.Drawing.SystemColors.Window
        Me.Ptrn3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ptrn3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ptrn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ptrn.SetIndex(Me.Ptrn3, CType(3, Short))
        Me.Ptrn3.Location = New System.Drawing.Point(103, 81)
        Me.Ptrn3.MaxLength = 10
        Me.Ptrn3.Name = "Ptrn3"
        Me.Ptrn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ptrn3.Size = New System.Drawing.Size(100, 15)
        Me.Ptrn3.TabIndex = 7
        Me.Ptrn3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(6, 18)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(91, 18)
        Me.Lbl7.TabIndex = 31
        Me.Lbl7.Text = "Αποδοχές:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 39)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(91, 18)
        Me.Lbl6.TabIndex = 30
        Me.Lbl6.Text = "Φόρος:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 60)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(91, 18)
        Me.Lbl5.TabIndex = 29
        Me.Lbl5.Text = "Χαρτόσημο:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(6, 81)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(91, 18)
        Me.Lbl4.TabIndex = 28
        Me.Lbl4.Text = "Ο.Γ.Α.:"
        '
        'PelFrm
        '
        Me.PelFrm.BackColor = System.Drawing.SystemColors.Control
        Me.PelFrm.Controls.Add(Me.Peln3)
        Me.PelFrm.Controls.Add(Me.Peln2)
        Me.PelFrm.Controls.Add(Me.Peln1)
        Me.PelFrm.Controls.Add(Me.Peln0)
        Me.PelFrm.Controls.Add(Me.Lbl3)
        Me.PelFrm.Controls.Add(Me.Lbl1)
        Me.PelFrm.Controls.Add(Me.Lbl0)
        Me.PelFrm.Controls.Add(Me.Lbl2)
        Me.PelFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PelFrm.Location = New System.Drawing.Point(3, 4)
        Me.PelFrm.Name = "PelFrm"
        Me.PelFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.PelFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PelFrm.Size = New System.Drawing.Size(217, 106)
        Me.PelFrm.TabIndex = 22
        Me.PelFrm.TabStop = False
        Me.PelFrm.Text = "Ελεύθεροι Επαγγελματίες"
        '
        'Peln3
        '
        Me.Peln3.AcceptsReturn = True
        Me.Peln3.BackColor = System.Drawing.SystemColors.Window
        Me.Peln3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peln3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Peln3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Peln.SetIndex(Me.Peln3, CType(3, Short))
        Me.Peln3.Location = New System.Drawing.Point(111, 81)
        Me.Peln3.MaxLength = 10
        Me.Peln3.Name = "Peln3"
        Me.Peln3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peln3.Size = New System.Drawing.Size(100, 15)
        Me.Peln3.TabIndex = 3
        Me.Peln3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Peln2
        '
        Me.Peln2.AcceptsReturn = True
        Me.Peln2.BackColor = System.Drawing.SystemColors.Window
        Me.Peln2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peln2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Peln2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Peln.SetIndex(Me.Peln2, CType(2, Short))
        Me.Peln2.Location = New System.Drawing.Point(111, 60)
        Me.Peln2.MaxLength = 10
        Me.Peln2.Name = "Peln2"
        Me.Peln2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peln2.Size = New System.Drawing.Size(100, 15)
        Me.Peln2.TabIndex = 2
        Me.Peln2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Peln1
        '
        Me.Peln1.AcceptsReturn = True
        Me.Peln1.BackColor = System.Drawing.SystemColors.Window
        Me.Peln1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peln1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Peln1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Peln.SetIndex(Me.Peln1, CType(1, Short))
        Me.Peln1.Location = New System.Drawing.Point(111, 39)
        Me.Peln1.MaxLength = 10
        Me.Peln1.Name = "Peln1"
        Me.Peln1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peln1.Size = New System.Drawing.Size(100, 15)
        Me.Peln1.TabIndex = 1
        Me.Peln1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Peln0
        '
        Me.Peln0.AcceptsReturn = True
        Me.Peln0.BackColor = System.Drawing.SystemColors.Window
        Me.Peln0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Peln0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Peln0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Peln.SetIndex(Me.Peln0, CType(0, Short))
        Me.Peln0.Location = New System.Drawing.Point(111, 18)
        Me.Peln0.MaxLength = 10
        Me.Peln0.Name = "Peln0"
        Me.Peln0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Peln0.Size = New System.Drawing.Size(100, 15)
        Me.Peln0.TabIndex = 0
        Me.Peln0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(6, 81)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(99, 18)
        Me.Lbl3.TabIndex = 26
        Me.Lbl3.Text = "Ο.Γ.Α.:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(6, 60)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(99, 18)
        Me.Lbl1.TabIndex = 25
        Me.Lbl1.Text = "Χαρτόσημο:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(6, 39)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(99, 18)
        Me.Lbl0.TabIndex = 24
        Me.Lbl0.Text = "Φόρος:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(6, 18)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(99, 18)
        Me.Lbl2.TabIndex = 23
        Me.Lbl2.Text = "Αποδοχές:"
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(87, 111)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 19
        Me.PrevBut.Text = "Προηγ/νο"
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(171, 111)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(82, 22)
        Me.NextBut.TabIndex = 20
        Me.NextBut.Text = "Επόμενο"
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(255, 111)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 21
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'ProsDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(884, 154)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.EmpFrm)
        Me.Controls.Add(Me.TritFrm)
        Me.Controls.Add(Me.PelFrm)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, System.Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.Name = "ProsDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Στοιχεία Προσωρινών Δηλώσεων"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.EmpFrm.ResumeLayout(False)
        Me.EmpFrm.PerformLayout()
        Me.TritFrm.ResumeLayout(False)
        Me.TritFrm.PerformLayout()
        Me.PelFrm.ResumeLayout(False)
        Me.PelFrm.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Peln, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pemn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ptrn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pypn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
