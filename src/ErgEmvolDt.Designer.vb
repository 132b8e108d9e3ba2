<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgEmvolDt
	Inherits System.Windows.Forms.Form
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
		Public WithEvents Dapenerg As System.Windows.Forms.TextBox
		Public WithEvents Denerg As System.Windows.Forms.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgEmvolDt))
		Me.Dapenerg = New System.Windows.Forms.TextBox
		Me.Denerg = New System.Windows.Forms.TextBox
		Me.SaveBut = New System.Windows.Forms.Button
		Me.ExitBut = New System.Windows.Forms.Button
		Me.Cal0 = New System.Windows.Forms.PictureBox
		Me.Cal1 = New System.Windows.Forms.PictureBox
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Dapenerg.AcceptsReturn = True
		Me.Dapenerg.BackColor = System.Drawing.SystemColors.Window
		Me.Dapenerg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Dapenerg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Dapenerg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Dapenerg.Location = New System.Drawing.Point(129, 4)
		Me.Dapenerg.MaxLength = 10
		Me.Dapenerg.Name = "Dapenerg"
		Me.Dapenerg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Dapenerg.Size = New System.Drawing.Size(99, 15)
		Me.Dapenerg.TabIndex = 0
		Me.Denerg.AcceptsReturn = True
		Me.Denerg.BackColor = System.Drawing.SystemColors.Window
		Me.Denerg.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Denerg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Denerg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Denerg.Location = New System.Drawing.Point(129, 25)
		Me.Denerg.MaxLength = 10
		Me.Denerg.Name = "Denerg"
		Me.Denerg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Denerg.Size = New System.Drawing.Size(99, 15)
		Me.Denerg.TabIndex = 1
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 46)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 14
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(84, 46)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 16
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		Me.Cal0.BackColor = System.Drawing.SystemColors.Control
		Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
		Me.Cal0.Location = New System.Drawing.Point(234, 4)
		Me.Cal0.Name = "Cal0"
		Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal0.Size = New System.Drawing.Size(20, 20)
		Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal0.TabIndex = 17
		Me.Cal0.TabStop = False
		Me.Cal1.BackColor = System.Drawing.SystemColors.Control
		Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
		Me.Cal1.Location = New System.Drawing.Point(234, 25)
		Me.Cal1.Name = "Cal1"
		Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal1.Size = New System.Drawing.Size(20, 20)
		Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal1.TabIndex = 15
		Me.Cal1.TabStop = False
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl0.Location = New System.Drawing.Point(3, 4)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(120, 18)
		Me.Lbl0.TabIndex = 19
		Me.Lbl0.Text = "Ημερ. Εναρξης:"
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl1.Location = New System.Drawing.Point(3, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(120, 18)
		Me.Lbl1.TabIndex = 18
		Me.Lbl1.Text = "Ημερ. Λήξης:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(256, 69)
		Me.Controls.Add(Me.Dapenerg)
		Me.Controls.Add(Me.Denerg)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.Cal0)
		Me.Controls.Add(Me.Cal1)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl1)
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MaximizeBox = False
		Me.Name = "ErgEmvolDt"
		Me.Text = "Ημερ.Ανασ.Ανεμ."
		CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Cal0 As System.Windows.Forms.PictureBox
	Public WithEvents Cal1 As System.Windows.Forms.PictureBox
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
#End Region 
End Class
