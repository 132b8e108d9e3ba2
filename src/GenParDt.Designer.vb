<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GenParDt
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
	Public WithEvents EsoAppl As System.Windows.Forms.TextBox
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GenParDt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.EsoAppl = New System.Windows.Forms.TextBox
		Me.Find = New System.Windows.Forms.PictureBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.SaveBut = New System.Windows.Forms.Button
		Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'EsoAppl
		'
		Me.EsoAppl.AcceptsReturn = True
		Me.EsoAppl.BackColor = System.Drawing.SystemColors.Window
		Me.EsoAppl.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EsoAppl.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EsoAppl.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EsoAppl.Location = New System.Drawing.Point(265, 4)
		Me.EsoAppl.MaxLength = 50
		Me.EsoAppl.Name = "EsoAppl"
		Me.EsoAppl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EsoAppl.Size = New System.Drawing.Size(271, 15)
		Me.EsoAppl.TabIndex = 0
		'
		'Find
		'
		Me.Find.BackColor = System.Drawing.SystemColors.Control
		Me.Find.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
		Me.Find.Location = New System.Drawing.Point(246, 3)
		Me.Find.Name = "Find"
		Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find.Size = New System.Drawing.Size(16, 16)
		Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find.TabIndex = 3
		Me.Find.TabStop = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(81, 23)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(79, 22)
		Me.ExitBut.TabIndex = 2
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(0, 23)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(79, 22)
		Me.SaveBut.TabIndex = 1
		Me.SaveBut.Text = "Εγγραφή"
		Me.SaveBut.UseVisualStyleBackColor = False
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
		Me.Lbl0.Size = New System.Drawing.Size(241, 18)
		Me.Lbl0.TabIndex = 4
		Me.Lbl0.Text = "Θέση εγκατ/σης εσόδων-εξόδων:"
		'
		'GenParDt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(540, 45)
		Me.Controls.Add(Me.EsoAppl)
		Me.Controls.Add(Me.Find)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "GenParDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Παράμετροι Σύνδεσης"
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
