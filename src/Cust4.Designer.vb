<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust4
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents KinBut As System.Windows.Forms.Button
	Public WithEvents ErgBut As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.KinBut = New System.Windows.Forms.Button
Me.ErgBut = New System.Windows.Forms.Button
Me.Probar = New System.Windows.Forms.ProgressBar
Me.SuspendLayout
Me.KinBut.BackColor = System.Drawing.SystemColors.Control
Me.KinBut.Cursor = System.Windows.Forms.Cursors.Default
Me.KinBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.KinBut.Location = New System.Drawing.Point(201, 4)
Me.KinBut.Name = "KinBut"
Me.KinBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.KinBut.Size = New System.Drawing.Size(105, 22)
Me.KinBut.TabIndex = 1
Me.KinBut.Text = "Κινήσεις"
Me.KinBut.UseVisualStyleBackColor = false
Me.ErgBut.BackColor = System.Drawing.SystemColors.Control
Me.ErgBut.Cursor = System.Windows.Forms.Cursors.Default
Me.ErgBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.ErgBut.Location = New System.Drawing.Point(56, 4)
Me.ErgBut.Name = "ErgBut"
Me.ErgBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ErgBut.Size = New System.Drawing.Size(105, 22)
Me.ErgBut.TabIndex = 0
Me.ErgBut.Text = "Εργαζόμενοι"
Me.ErgBut.UseVisualStyleBackColor = false
Me.Probar.Dock = System.Windows.Forms.DockStyle.Bottom
Me.Probar.Location = New System.Drawing.Point(0, 28)
Me.Probar.Name = "Probar"
Me.Probar.Size = New System.Drawing.Size(379, 20)
Me.Probar.TabIndex = 8
Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(379, 48)
Me.Controls.Add(Me.Probar)
Me.Controls.Add(Me.ErgBut)
Me.Controls.Add(Me.KinBut)
Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = true
Me.Margin = New System.Windows.Forms.Padding(4)
Me.MaximizeBox = false
Me.Name = "Cust4"
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Εξαγωγή σε EpsilonNet"
Me.ResumeLayout(false)

End Sub
Public WithEvents Probar As System.Windows.Forms.ProgressBar
#End Region 
End Class
