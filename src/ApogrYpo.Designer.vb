<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ApogrYpo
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
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents Ycode As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Yaddr As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ApogrYpo))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Find = New System.Windows.Forms.PictureBox
		Me.Ycode = New System.Windows.Forms.TextBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.SaveBut = New System.Windows.Forms.Button
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Yaddr = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Find
		'
		Me.Find.BackColor = System.Drawing.SystemColors.Control
		Me.Find.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
		Me.Find.Location = New System.Drawing.Point(119, 4)
		Me.Find.Name = "Find"
		Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find.Size = New System.Drawing.Size(16, 16)
		Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find.TabIndex = 3
		Me.Find.TabStop = False
		'
		'Ycode
		'
		Me.Ycode.AcceptsReturn = True
		Me.Ycode.BackColor = System.Drawing.SystemColors.Window
		Me.Ycode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ycode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ycode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ycode.Location = New System.Drawing.Point(139, 3)
		Me.Ycode.MaxLength = 4
		Me.Ycode.Name = "Ycode"
		Me.Ycode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ycode.Size = New System.Drawing.Size(40, 15)
		Me.Ycode.TabIndex = 0
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 24)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 2
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False

		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 24)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 1
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False

		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 3)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(113, 18)
		Me.Lbl6.TabIndex = 5
		Me.Lbl6.Text = "Υποκατάστημα:"
		'
		'Yaddr
		'
		Me.Yaddr.BackColor = System.Drawing.SystemColors.Window
		Me.Yaddr.Cursor = System.Windows.Forms.Cursors.Default
		Me.Yaddr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Yaddr.Location = New System.Drawing.Point(182, 3)
		Me.Yaddr.Name = "Yaddr"
		Me.Yaddr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Yaddr.Size = New System.Drawing.Size(296, 18)
		Me.Yaddr.TabIndex = 4
		Me.Yaddr.UseMnemonic = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8, 16)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(479, 46)
		Me.Controls.Add(Find)
		Me.Controls.Add(Ycode)
		Me.Controls.Add(ExitBut)
		Me.Controls.Add(SaveBut)
		Me.Controls.Add(Lbl6)
		Me.Controls.Add(Yaddr)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ApogrYpo"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Επιλογή Υποκαταστήματος"
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
