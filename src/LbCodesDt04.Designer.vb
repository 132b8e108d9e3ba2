<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LbCodesDt04
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = My.Forms.Main
		My.Forms.Main.Show()
	End Sub
	'Αποθετει εκκαθαριζει το ενστατικο της φορμας
	'Η διαγραφη απαραιτητη για επραγματεια Dispose
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Απαιτειται απο το WindowsFormDesigner
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents EpidDor As System.Windows.Forms.CheckBox
	Public WithEvents Symb As System.Windows.Forms.ComboBox
	Public WithEvents UseOld As System.Windows.Forms.CheckBox
	Public WithEvents Epik As System.Windows.Forms.CheckBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Plafon As System.Windows.Forms.TextBox
	Public WithEvents ErgPos7 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos6 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos5 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos4 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos3 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos2 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos1 As System.Windows.Forms.TextBox
	Public WithEvents ErgPos0 As System.Windows.Forms.TextBox
	Public WithEvents Cper As System.Windows.Forms.TextBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents ErgPos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'ΣΗΜΕΙΩΣΗ: Η ακόλουθη διαδικασία απαιτείται από το
	'Windows Form Designer
	'Μπορεί να τροποποιηθεί χρησιμοποιώντας το Windows Form Designer.  
	'Μη χρησιμοποιείτε την επεξεργασία κώδικα για να την τροποποιήσετε.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.EpidDor = New System.Windows.Forms.CheckBox()
        Me.Symb = New System.Windows.Forms.ComboBox()
        Me.UseOld = New System.Windows.Forms.CheckBox()
        Me.Epik = New System.Windows.Forms.CheckBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Plafon = New System.Windows.Forms.TextBox()
        Me.ErgPos7 = New System.Windows.Forms.TextBox()
        Me.ErgPos6 = New System.Windows.Forms.TextBox()
        Me.ErgPos5 = New System.Windows.Forms.TextBox()
        Me.ErgPos4 = New System.Windows.Forms.TextBox()
        Me.ErgPos3 = New System.Windows.Forms.TextBox()
        Me.ErgPos2 = New System.Windows.Forms.TextBox()
        Me.ErgPos1 = New System.Windows.Forms.TextBox()
        Me.ErgPos0 = New System.Windows.Forms.TextBox()
        Me.Cper = New System.Windows.Forms.TextBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.ErgPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.ErgPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 193)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 15
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας εγγραφής πινάκων) ή Μεταβολή (καταχώριση υπάρχουσας ε" & _
                "γγραφής πινάκων)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'EpidDor
        '
        Me.EpidDor.BackColor = System.Drawing.SystemColors.Control
        Me.EpidDor.Checked = True
        Me.EpidDor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EpidDor.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpidDor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpidDor.Location = New System.Drawing.Point(174, 172)
        Me.EpidDor.Name = "EpidDor"
        Me.EpidDor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpidDor.Size = New System.Drawing.Size(55, 18)
        Me.EpidDor.TabIndex = 14
        Me.EpidDor.Text = "Ναι"
        Me.EpidDor.UseVisualStyleBackColor = False
        '
        'Symb
        '
        Me.Symb.BackColor = System.Drawing.SystemColors.Window
        Me.Symb.Cursor = System.Windows.Forms.Cursors.Default
        Me.Symb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Symb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Symb.Items.AddRange(New Object() {"1", "2"})
        Me.Symb.Location = New System.Drawing.Point(174, 64)
        Me.Symb.Name = "Symb"
        Me.Symb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Symb.Size = New System.Drawing.Size(46, 24)
        Me.Symb.TabIndex = 3
        '
        'UseOld
        '
        Me.UseOld.BackColor = System.Drawing.SystemColors.Control
        Me.UseOld.Checked = True
        Me.UseOld.CheckState = System.Windows.Forms.CheckState.Checked
        Me.UseOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.UseOld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UseOld.Location = New System.Drawing.Point(174, 88)
        Me.UseOld.Name = "UseOld"
        Me.UseOld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UseOld.Size = New System.Drawing.Size(55, 18)
        Me.UseOld.TabIndex = 4
        Me.UseOld.Text = "Ναι"
        Me.UseOld.UseVisualStyleBackColor = False
        '
        'Epik
        '
        Me.Epik.BackColor = System.Drawing.SystemColors.Control
        Me.Epik.Checked = True
        Me.Epik.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Epik.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epik.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epik.Location = New System.Drawing.Point(174, 46)
        Me.Epik.Name = "Epik"
        Me.Epik.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epik.Size = New System.Drawing.Size(55, 18)
        Me.Epik.TabIndex = 2
        Me.Epik.Text = "Ναι"
        Me.Epik.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 193)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 16
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Plafon
        '
        Me.Plafon.AcceptsReturn = True
        Me.Plafon.BackColor = System.Drawing.SystemColors.Window
        Me.Plafon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Plafon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Plafon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Plafon.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Plafon.Location = New System.Drawing.Point(173, 151)
        Me.Plafon.MaxLength = 6
        Me.Plafon.Name = "Plafon"
        Me.Plafon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Plafon.Size = New System.Drawing.Size(60, 15)
        Me.Plafon.TabIndex = 13
        Me.Plafon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos7
        '
        Me.ErgPos7.AcceptsReturn = True
        Me.ErgPos7.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos7.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos7, CType(7, Short))
        Me.ErgPos7.Location = New System.Drawing.Point(311, 130)
        Me.ErgPos7.MaxLength = 3
        Me.ErgPos7.Name = "ErgPos7"
        Me.ErgPos7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos7.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos7.TabIndex = 12
        Me.ErgPos7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos6
        '
        Me.ErgPos6.AcceptsReturn = True
        Me.ErgPos6.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos6.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos6, CType(6, Short))
        Me.ErgPos6.Location = New System.Drawing.Point(265, 130)
        Me.ErgPos6.MaxLength = 3
        Me.ErgPos6.Name = "ErgPos6"
        Me.ErgPos6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos6.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos6.TabIndex = 11
        Me.ErgPos6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos5
        '
        Me.ErgPos5.AcceptsReturn = True
        Me.ErgPos5.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos5, CType(5, Short))
        Me.ErgPos5.Location = New System.Drawing.Point(219, 130)
        Me.ErgPos5.MaxLength = 3
        Me.ErgPos5.Name = "ErgPos5"
        Me.ErgPos5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos5.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos5.TabIndex = 10
        Me.ErgPos5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos4
        '
        Me.ErgPos4.AcceptsReturn = True
        Me.ErgPos4.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos4, CType(4, Short))
        Me.ErgPos4.Location = New System.Drawing.Point(174, 130)
        Me.ErgPos4.MaxLength = 3
        Me.ErgPos4.Name = "ErgPos4"
        Me.ErgPos4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos4.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos4.TabIndex = 9
        Me.ErgPos4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos3
        '
        Me.ErgPos3.AcceptsReturn = True
        Me.ErgPos3.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos3, CType(3, Short))
        Me.ErgPos3.Location = New System.Drawing.Point(311, 109)
        Me.ErgPos3.MaxLength = 3
        Me.ErgPos3.Name = "ErgPos3"
        Me.ErgPos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos3.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos3.TabIndex = 8
        Me.ErgPos3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos2
        '
        Me.ErgPos2.AcceptsReturn = True
        Me.ErgPos2.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos2, CType(2, Short))
        Me.ErgPos2.Location = New System.Drawing.Point(265, 109)
        Me.ErgPos2.MaxLength = 3
        Me.ErgPos2.Name = "ErgPos2"
        Me.ErgPos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos2.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos2.TabIndex = 7
        Me.ErgPos2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos1
        '
        Me.ErgPos1.AcceptsReturn = True
        Me.ErgPos1.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos1, CType(1, Short))
        Me.ErgPos1.Location = New System.Drawing.Point(219, 109)
        Me.ErgPos1.MaxLength = 3
        Me.ErgPos1.Name = "ErgPos1"
        Me.ErgPos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos1.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos1.TabIndex = 6
        Me.ErgPos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErgPos0
        '
        Me.ErgPos0.AcceptsReturn = True
        Me.ErgPos0.BackColor = System.Drawing.SystemColors.Window
        Me.ErgPos0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ErgPos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ErgPos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ErgPos0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.ErgPos.SetIndex(Me.ErgPos0, CType(0, Short))
        Me.ErgPos0.Location = New System.Drawing.Point(174, 109)
        Me.ErgPos0.MaxLength = 3
        Me.ErgPos0.Name = "ErgPos0"
        Me.ErgPos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ErgPos0.Size = New System.Drawing.Size(40, 15)
        Me.ErgPos0.TabIndex = 5
        Me.ErgPos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Cper
        '
        Me.Cper.AcceptsReturn = True
        Me.Cper.BackColor = System.Drawing.SystemColors.Window
        Me.Cper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Cper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Cper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cper.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Cper.Location = New System.Drawing.Point(174, 25)
        Me.Cper.MaxLength = 15
        Me.Cper.Name = "Cper"
        Me.Cper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cper.Size = New System.Drawing.Size(149, 15)
        Me.Cper.TabIndex = 1
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.Ccode.Location = New System.Drawing.Point(174, 4)
        Me.Ccode.MaxLength = 4
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(40, 15)
        Me.Ccode.TabIndex = 0
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 172)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(166, 18)
        Me.Lbl8.TabIndex = 25
        Me.Lbl8.Text = "Επιδότηση Δώρων:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(166, 18)
        Me.Lbl7.TabIndex = 22
        Me.Lbl7.Text = "Πλαφόν:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(166, 18)
        Me.Lbl6.TabIndex = 21
        Me.Lbl6.Text = "Ποσοστά Εργ/τη:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(166, 18)
        Me.Lbl5.TabIndex = 20
        Me.Lbl5.Text = "Ποσοστά Εργ/μενου:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(166, 18)
        Me.Lbl4.TabIndex = 19
        Me.Lbl4.Text = "Χρήση παλιάς ΕΣΣΕ:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(166, 18)
        Me.Lbl3.TabIndex = 18
        Me.Lbl3.Text = "Χρήση Σύμβασης:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(166, 18)
        Me.Lbl2.TabIndex = 17
        Me.Lbl2.Text = "Υπολ.Επικουρ.:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(166, 18)
        Me.Lbl1.TabIndex = 16
        Me.Lbl1.Text = "Περιγραφή:       *"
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
        Me.Lbl0.Size = New System.Drawing.Size(166, 18)
        Me.Lbl0.TabIndex = 18
        Me.Lbl0.Text = "Κωδικός:         *"
        '
        'LbCodesDt04
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(354, 215)
        Me.Controls.Add(Me.EpidDor)
        Me.Controls.Add(Me.Symb)
        Me.Controls.Add(Me.UseOld)
        Me.Controls.Add(Me.Epik)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Plafon)
        Me.Controls.Add(Me.ErgPos7)
        Me.Controls.Add(Me.ErgPos6)
        Me.Controls.Add(Me.ErgPos5)
        Me.Controls.Add(Me.ErgPos4)
        Me.Controls.Add(Me.ErgPos3)
        Me.Controls.Add(Me.ErgPos2)
        Me.Controls.Add(Me.ErgPos1)
        Me.Controls.Add(Me.ErgPos0)
        Me.Controls.Add(Me.Cper)
        Me.Controls.Add(Me.Ccode)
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
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "LbCodesDt04"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Πινάκων (Οργανισμοι Επιδότησης)"
        CType(Me.ErgPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
