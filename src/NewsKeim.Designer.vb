<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewsKeim
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
    	'Make the new instance of the form a MDI child of the MDI form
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
	Public ComDlgPrint As System.Windows.Forms.PrintDialog
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents PrtBut As System.Windows.Forms.Button
	Public WithEvents NewsTxt As System.Windows.Forms.RichTextBox
	Public WithEvents ThemLbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog
        Me.SaveBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.NewsTxt = New System.Windows.Forms.RichTextBox
        Me.ThemLbl = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(87, 402)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 4
        Me.SaveBut.Text = "Αποθ/ση"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(171, 402)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 3
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 402)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 2
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'NewsTxt
        '
        Me.NewsTxt.Location = New System.Drawing.Point(3, 25)
        Me.NewsTxt.Name = "NewsTxt"
        Me.NewsTxt.ReadOnly = True
        Me.NewsTxt.Size = New System.Drawing.Size(799, 373)
        Me.NewsTxt.TabIndex = 0
        Me.NewsTxt.Text = ""
        '
        'ThemLbl
        '
        Me.ThemLbl.BackColor = System.Drawing.SystemColors.Control
        Me.ThemLbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThemLbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThemLbl.Location = New System.Drawing.Point(3, 4)
        Me.ThemLbl.Name = "ThemLbl"
        Me.ThemLbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThemLbl.Size = New System.Drawing.Size(799, 18)
        Me.ThemLbl.TabIndex = 1
        Me.ThemLbl.Text = "Θέμα:"
        '
        'NewsKeim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(806, 424)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.NewsTxt)
        Me.Controls.Add(Me.ThemLbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 28)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewsKeim"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Επικοινωνία με την Fabrikam"
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
