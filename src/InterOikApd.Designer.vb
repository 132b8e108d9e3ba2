<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class InterOikApd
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
	Public WithEvents PassWord As System.Windows.Forms.TextBox
	Public WithEvents UserName As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Ssum0 As System.Windows.Forms.TextBox
	Public WithEvents Ssum1 As System.Windows.Forms.TextBox
	Public WithEvents Ssum2 As System.Windows.Forms.TextBox
	Public WithEvents Ssum3 As System.Windows.Forms.TextBox
	Public WithEvents FileName As System.Windows.Forms.TextBox
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ssum As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PassWord = New System.Windows.Forms.TextBox()
        Me.UserName = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Ssum0 = New System.Windows.Forms.TextBox()
        Me.Ssum1 = New System.Windows.Forms.TextBox()
        Me.Ssum2 = New System.Windows.Forms.TextBox()
        Me.Ssum3 = New System.Windows.Forms.TextBox()
        Me.FileName = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ssum = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ssum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PassWord
        '
        Me.PassWord.AcceptsReturn = True
        Me.PassWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PassWord.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PassWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PassWord.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PassWord.Location = New System.Drawing.Point(192, 130)
        Me.PassWord.MaxLength = 20
        Me.PassWord.Name = "PassWord"
        Me.PassWord.ReadOnly = True
        Me.PassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PassWord.Size = New System.Drawing.Size(180, 15)
        Me.PassWord.TabIndex = 6
        '
        'UserName
        '
        Me.UserName.AcceptsReturn = True
        Me.UserName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UserName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.UserName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UserName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.UserName.Location = New System.Drawing.Point(192, 109)
        Me.UserName.MaxLength = 20
        Me.UserName.Name = "UserName"
        Me.UserName.ReadOnly = True
        Me.UserName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UserName.Size = New System.Drawing.Size(180, 15)
        Me.UserName.TabIndex = 5
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(3, 150)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 7
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Ssum0
        '
        Me.Ssum0.AcceptsReturn = True
        Me.Ssum0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ssum0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ssum0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ssum0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ssum.SetIndex(Me.Ssum0, CType(0, Short))
        Me.Ssum0.Location = New System.Drawing.Point(192, 25)
        Me.Ssum0.MaxLength = 10
        Me.Ssum0.Name = "Ssum0"
        Me.Ssum0.ReadOnly = True
        Me.Ssum0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ssum0.Size = New System.Drawing.Size(90, 15)
        Me.Ssum0.TabIndex = 1
        Me.Ssum0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ssum1
        '
        Me.Ssum1.AcceptsReturn = True
        Me.Ssum1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ssum1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ssum1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ssum1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ssum.SetIndex(Me.Ssum1, CType(1, Short))
        Me.Ssum1.Location = New System.Drawing.Point(192, 46)
        Me.Ssum1.MaxLength = 10
        Me.Ssum1.Name = "Ssum1"
        Me.Ssum1.ReadOnly = True
        Me.Ssum1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ssum1.Size = New System.Drawing.Size(90, 15)
        Me.Ssum1.TabIndex = 2
        Me.Ssum1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ssum2
        '
        Me.Ssum2.AcceptsReturn = True
        Me.Ssum2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ssum2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ssum2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ssum2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ssum.SetIndex(Me.Ssum2, CType(2, Short))
        Me.Ssum2.Location = New System.Drawing.Point(192, 67)
        Me.Ssum2.MaxLength = 10
        Me.Ssum2.Name = "Ssum2"
        Me.Ssum2.ReadOnly = True
        Me.Ssum2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ssum2.Size = New System.Drawing.Size(90, 15)
        Me.Ssum2.TabIndex = 3
        Me.Ssum2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ssum3
        '
        Me.Ssum3.AcceptsReturn = True
        Me.Ssum3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Ssum3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ssum3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ssum3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ssum.SetIndex(Me.Ssum3, CType(3, Short))
        Me.Ssum3.Location = New System.Drawing.Point(192, 88)
        Me.Ssum3.MaxLength = 10
        Me.Ssum3.Name = "Ssum3"
        Me.Ssum3.ReadOnly = True
        Me.Ssum3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ssum3.Size = New System.Drawing.Size(90, 15)
        Me.Ssum3.TabIndex = 4
        Me.Ssum3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FileName
        '
        Me.FileName.AcceptsReturn = True
        Me.FileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FileName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FileName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.FileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileName.Location = New System.Drawing.Point(192, 4)
        Me.FileName.MaxLength = 0
        Me.FileName.Name = "FileName"
        Me.FileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileName.Size = New System.Drawing.Size(217, 15)
        Me.FileName.TabIndex = 0
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(172, 18)
        Me.Lbl6.TabIndex = 14
        Me.Lbl6.Text = "PassWord:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 109)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(172, 18)
        Me.Lbl7.TabIndex = 13
        Me.Lbl7.Text = "UserName:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 67)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(172, 18)
        Me.Lbl1.TabIndex = 10
        Me.Lbl1.Text = "Εισφορές:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 25)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(172, 18)
        Me.Lbl3.TabIndex = 9
        Me.Lbl3.Text = "Ημέρες Ασφάλισης:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(172, 18)
        Me.Lbl4.TabIndex = 8
        Me.Lbl4.Text = "Αποδοχές:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 88)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(172, 18)
        Me.Lbl5.TabIndex = 7
        Me.Lbl5.Text = "Αριθμός Εργ/νων:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(183, 18)
        Me.Lbl0.TabIndex = 10
        Me.Lbl0.Text = "Αρχείο προς Αποστολή:"
        '
        'InterOikApd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(410, 173)
        Me.Controls.Add(Me.PassWord)
        Me.Controls.Add(Me.UserName)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Ssum0)
        Me.Controls.Add(Me.Ssum1)
        Me.Controls.Add(Me.Ssum2)
        Me.Controls.Add(Me.Ssum3)
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1, 18)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InterOikApd"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Hλεκτρονική Αποστολή Α.Π.Δ. Οικοδομικών Εργων"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ssum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
