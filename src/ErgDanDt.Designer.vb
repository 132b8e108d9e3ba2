<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgDanDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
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
	Public WithEvents DendMon As System.Windows.Forms.TextBox
	Public WithEvents DendEt As System.Windows.Forms.TextBox
	Public WithEvents DstMon As System.Windows.Forms.TextBox
	Public WithEvents DstEt As System.Windows.Forms.TextBox
	Public WithEvents Ddosh As System.Windows.Forms.TextBox
	Public WithEvents Daa As System.Windows.Forms.TextBox
	Public WithEvents Dposo As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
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
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.DendMon = New System.Windows.Forms.TextBox
        Me.DendEt = New System.Windows.Forms.TextBox
        Me.DstMon = New System.Windows.Forms.TextBox
        Me.DstEt = New System.Windows.Forms.TextBox
        Me.Ddosh = New System.Windows.Forms.TextBox
        Me.Daa = New System.Windows.Forms.TextBox
        Me.Dposo = New System.Windows.Forms.TextBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 108)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(88, 22)
        Me.SaveBut.TabIndex = 7
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου δανείου) ή Μεταβολή (καταχώριση υπάρχοντος δανείου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'DendMon
        '
        Me.DendMon.AcceptsReturn = True
        Me.DendMon.BackColor = System.Drawing.SystemColors.Window
        Me.DendMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DendMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DendMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DendMon.Location = New System.Drawing.Point(278, 66)
        Me.DendMon.MaxLength = 2
        Me.DendMon.Name = "DendMon"
        Me.DendMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DendMon.Size = New System.Drawing.Size(20, 15)
        Me.DendMon.TabIndex = 5
        Me.DendMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DendEt
        '
        Me.DendEt.AcceptsReturn = True
        Me.DendEt.BackColor = System.Drawing.SystemColors.Window
        Me.DendEt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DendEt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DendEt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DendEt.Location = New System.Drawing.Point(232, 66)
        Me.DendEt.MaxLength = 4
        Me.DendEt.Name = "DendEt"
        Me.DendEt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DendEt.Size = New System.Drawing.Size(40, 15)
        Me.DendEt.TabIndex = 4
        Me.DendEt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DstMon
        '
        Me.DstMon.AcceptsReturn = True
        Me.DstMon.BackColor = System.Drawing.SystemColors.Window
        Me.DstMon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DstMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DstMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DstMon.Location = New System.Drawing.Point(278, 45)
        Me.DstMon.MaxLength = 2
        Me.DstMon.Name = "DstMon"
        Me.DstMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DstMon.Size = New System.Drawing.Size(20, 15)
        Me.DstMon.TabIndex = 3
        Me.DstMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DstEt
        '
        Me.DstEt.AcceptsReturn = True
        Me.DstEt.BackColor = System.Drawing.SystemColors.Window
        Me.DstEt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DstEt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DstEt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DstEt.Location = New System.Drawing.Point(232, 45)
        Me.DstEt.MaxLength = 4
        Me.DstEt.Name = "DstEt"
        Me.DstEt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DstEt.Size = New System.Drawing.Size(40, 15)
        Me.DstEt.TabIndex = 2
        Me.DstEt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ddosh
        '
        Me.Ddosh.AcceptsReturn = True
        Me.Ddosh.BackColor = System.Drawing.SystemColors.Window
        Me.Ddosh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ddosh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ddosh.Enabled = False
        Me.Ddosh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ddosh.Location = New System.Drawing.Point(232, 87)
        Me.Ddosh.MaxLength = 10
        Me.Ddosh.Name = "Ddosh"
        Me.Ddosh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ddosh.Size = New System.Drawing.Size(99, 15)
        Me.Ddosh.TabIndex = 6
        Me.Ddosh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Daa
        '
        Me.Daa.AcceptsReturn = True
        Me.Daa.BackColor = System.Drawing.SystemColors.Window
        Me.Daa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Daa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Daa.Enabled = False
        Me.Daa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Daa.Location = New System.Drawing.Point(232, 3)
        Me.Daa.MaxLength = 5
        Me.Daa.Name = "Daa"
        Me.Daa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Daa.Size = New System.Drawing.Size(50, 15)
        Me.Daa.TabIndex = 0
        Me.Daa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dposo
        '
        Me.Dposo.AcceptsReturn = True
        Me.Dposo.BackColor = System.Drawing.SystemColors.Window
        Me.Dposo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dposo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dposo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dposo.Location = New System.Drawing.Point(232, 24)
        Me.Dposo.MaxLength = 10
        Me.Dposo.Name = "Dposo"
        Me.Dposo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dposo.Size = New System.Drawing.Size(99, 15)
        Me.Dposo.TabIndex = 1
        Me.Dposo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(92, 108)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(88, 22)
        Me.ExitBut.TabIndex = 8
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 87)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(225, 18)
        Me.Lbl4.TabIndex = 13
        Me.Lbl4.Text = "Ποσό Δόσεων:              *"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(225, 18)
        Me.Lbl3.TabIndex = 12
        Me.Lbl3.Text = "Έτος/Μήνας Λήξης Δόσεων:  *"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 45)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(225, 18)
        Me.Lbl2.TabIndex = 11
        Me.Lbl2.Text = "Έτος/Μήνας Έναρξης Δόσεων:*"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 3)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(225, 18)
        Me.Lbl0.TabIndex = 10
        Me.Lbl0.Text = "Α/Α:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 24)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(225, 18)
        Me.Lbl1.TabIndex = 9
        Me.Lbl1.Text = "Ποσό Δανείου:             *"
        '
        'ErgDanDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(338, 133)
        Me.Controls.Add(Me.DendMon)
        Me.Controls.Add(Me.DendEt)
        Me.Controls.Add(Me.DstMon)
        Me.Controls.Add(Me.DstEt)
        Me.Controls.Add(Me.Ddosh)
        Me.Controls.Add(Me.Daa)
        Me.Controls.Add(Me.Dposo)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgDanDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Δόσεων Εργαζομένων"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
