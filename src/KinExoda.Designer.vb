<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class KinExoda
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
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Exodo4 As System.Windows.Forms.TextBox
	Public WithEvents Exodo3 As System.Windows.Forms.TextBox
	Public WithEvents Exodo2 As System.Windows.Forms.TextBox
	Public WithEvents Exodo1 As System.Windows.Forms.TextBox
	Public WithEvents Exodo0 As System.Windows.Forms.TextBox
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SaveBut = New System.Windows.Forms.Button
		Me.ExitBut = New System.Windows.Forms.Button
		Me.Exodo4 = New System.Windows.Forms.TextBox
		Me.Exodo3 = New System.Windows.Forms.TextBox
		Me.Exodo2 = New System.Windows.Forms.TextBox
		Me.Exodo1 = New System.Windows.Forms.TextBox
		Me.Exodo0 = New System.Windows.Forms.TextBox
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Exodo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.Exodo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 109)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 11
        Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας κίνησης) ή Μεταβολή (καταχώριση υπάρχουσας κίνησης)")
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 109)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 10
        Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'Exodo4
		'
		Me.Exodo4.AcceptsReturn = True
		Me.Exodo4.BackColor = System.Drawing.SystemColors.Window
		Me.Exodo4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Exodo4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Exodo4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exodo.SetIndex(Me.Exodo4, CType(4, Short))
		Me.Exodo4.Location = New System.Drawing.Point(204, 88)
		Me.Exodo4.MaxLength = 10
		Me.Exodo4.Name = "Exodo4"
		Me.Exodo4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exodo4.Size = New System.Drawing.Size(99, 15)
		Me.Exodo4.TabIndex = 4
		Me.Exodo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Exodo3
		'
		Me.Exodo3.AcceptsReturn = True
		Me.Exodo3.BackColor = System.Drawing.SystemColors.Window
		Me.Exodo3.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Exodo3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Exodo3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exodo.SetIndex(Me.Exodo3, CType(3, Short))
		Me.Exodo3.Location = New System.Drawing.Point(204, 67)
		Me.Exodo3.MaxLength = 10
		Me.Exodo3.Name = "Exodo3"
		Me.Exodo3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exodo3.Size = New System.Drawing.Size(99, 15)
		Me.Exodo3.TabIndex = 3
		Me.Exodo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Exodo2
		'
		Me.Exodo2.AcceptsReturn = True
		Me.Exodo2.BackColor = System.Drawing.SystemColors.Window
		Me.Exodo2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Exodo2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Exodo2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exodo.SetIndex(Me.Exodo2, CType(2, Short))
		Me.Exodo2.Location = New System.Drawing.Point(204, 46)
		Me.Exodo2.MaxLength = 10
		Me.Exodo2.Name = "Exodo2"
		Me.Exodo2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exodo2.Size = New System.Drawing.Size(99, 15)
		Me.Exodo2.TabIndex = 2
		Me.Exodo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Exodo1
		'
		Me.Exodo1.AcceptsReturn = True
		Me.Exodo1.BackColor = System.Drawing.SystemColors.Window
		Me.Exodo1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Exodo1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Exodo1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exodo.SetIndex(Me.Exodo1, CType(1, Short))
		Me.Exodo1.Location = New System.Drawing.Point(204, 25)
		Me.Exodo1.MaxLength = 10
		Me.Exodo1.Name = "Exodo1"
		Me.Exodo1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exodo1.Size = New System.Drawing.Size(99, 15)
		Me.Exodo1.TabIndex = 1
		Me.Exodo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Exodo0
		'
		Me.Exodo0.AcceptsReturn = True
		Me.Exodo0.BackColor = System.Drawing.SystemColors.Window
		Me.Exodo0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Exodo0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Exodo0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Exodo.SetIndex(Me.Exodo0, CType(0, Short))
		Me.Exodo0.Location = New System.Drawing.Point(204, 4)
		Me.Exodo0.MaxLength = 10
		Me.Exodo0.Name = "Exodo0"
		Me.Exodo0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Exodo0.Size = New System.Drawing.Size(99, 15)
		Me.Exodo0.TabIndex = 0
		Me.Exodo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
		Me.Lbl4.Size = New System.Drawing.Size(197, 18)
		Me.Lbl4.TabIndex = 9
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
		Me.Lbl3.Size = New System.Drawing.Size(197, 18)
		Me.Lbl3.TabIndex = 8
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
		Me.Lbl2.Size = New System.Drawing.Size(197, 18)
		Me.Lbl2.TabIndex = 7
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
		Me.Lbl1.Size = New System.Drawing.Size(197, 18)
		Me.Lbl1.TabIndex = 6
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
		Me.Lbl0.Size = New System.Drawing.Size(198, 18)
		Me.Lbl0.TabIndex = 5
		'
		'KinExoda
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(306, 132)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.Exodo4)
		Me.Controls.Add(Me.Exodo3)
		Me.Controls.Add(Me.Exodo2)
		Me.Controls.Add(Me.Exodo1)
		Me.Controls.Add(Me.Exodo0)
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
		Me.MinimizeBox = False
		Me.Name = "KinExoda"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Έξοδα Εργαζομένων"
		CType(Me.Exodo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Exodo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
#End Region 
End Class
