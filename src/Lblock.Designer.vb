<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lblock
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
	Public WithEvents PrgNew As System.Windows.Forms.TextBox
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents PrgOld As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SaveBut = New System.Windows.Forms.Button
		Me.ExitBut = New System.Windows.Forms.Button
		Me.PrgNew = New System.Windows.Forms.TextBox
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.PrgOld = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 47)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(80, 22)
		Me.SaveBut.TabIndex = 1
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 47)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(80, 22)
		Me.ExitBut.TabIndex = 2
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'PrgNew
		'
		Me.PrgNew.AcceptsReturn = True
		Me.PrgNew.BackColor = System.Drawing.SystemColors.Window
		Me.PrgNew.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.PrgNew.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PrgNew.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PrgNew.Location = New System.Drawing.Point(160, 25)
		Me.PrgNew.MaxLength = 12
		Me.PrgNew.Name = "PrgNew"
		Me.PrgNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrgNew.Size = New System.Drawing.Size(119, 15)
		Me.PrgNew.TabIndex = 0
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(154, 18)
		Me.Lbl1.TabIndex = 5
		Me.Lbl1.Text = "Νέος Κωδικός:"
		'
		'PrgOld
		'
		Me.PrgOld.BackColor = System.Drawing.SystemColors.HighlightText
		Me.PrgOld.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrgOld.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrgOld.Location = New System.Drawing.Point(160, 4)
		Me.PrgOld.Name = "PrgOld"
		Me.PrgOld.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrgOld.Size = New System.Drawing.Size(119, 18)
		Me.PrgOld.TabIndex = 4
		'
		'Lbl0
		'
		Me.Lbl0.BackColor = System.Drawing.SystemColors.HighlightText
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 4)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(154, 18)
		Me.Lbl0.TabIndex = 3
		Me.Lbl0.Text = "Παλαιός Κωδικός:"
		'
		'Lblock
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(280, 69)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.PrgNew)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.PrgOld)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Lblock"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Κωδικός Ασφαλείας"
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
