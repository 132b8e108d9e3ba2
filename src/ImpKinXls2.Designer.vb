<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImpKinXls2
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
	Public WithEvents XlsFile As System.Windows.Forms.TextBox
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents UpdBut As System.Windows.Forms.Button
	Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
	Public WithEvents Lbl95 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImpKinXls2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.UpdBut = New System.Windows.Forms.Button()
        Me.XlsFile = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.Lbl95 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(101, 46)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 3
        Me.ExitBut.Text = "Έξοδος"
        Me.ToolTip1.SetToolTip(Me.ExitBut, "Εκτύπωση αναγγελίας")
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'UpdBut
        '
        Me.UpdBut.BackColor = System.Drawing.SystemColors.Control
        Me.UpdBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdBut.Location = New System.Drawing.Point(3, 46)
        Me.UpdBut.Name = "UpdBut"
        Me.UpdBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdBut.Size = New System.Drawing.Size(92, 22)
        Me.UpdBut.TabIndex = 2
        Me.UpdBut.Text = "Ενημέρωση"
        Me.ToolTip1.SetToolTip(Me.UpdBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
        Me.UpdBut.UseVisualStyleBackColor = False
        '
        'XlsFile
        '
        Me.XlsFile.AcceptsReturn = True
        Me.XlsFile.BackColor = System.Drawing.SystemColors.Window
        Me.XlsFile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.XlsFile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XlsFile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XlsFile.Location = New System.Drawing.Point(219, 24)
        Me.XlsFile.MaxLength = 50
        Me.XlsFile.Name = "XlsFile"
        Me.XlsFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XlsFile.Size = New System.Drawing.Size(403, 15)
        Me.XlsFile.TabIndex = 1
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(198, 24)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 4
        Me.Find.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(116, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(3, 25)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(189, 18)
        Me.Lbl95.TabIndex = 7
        Me.Lbl95.Text = "Αρχείο υπερωριών(Xls):"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(218, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(404, 18)
        Me.Cepon.TabIndex = 6
        Me.Cepon.UseMnemonic = False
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
        Me.Lbl0.Size = New System.Drawing.Size(107, 18)
        Me.Lbl0.TabIndex = 5
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'ImpKinXls2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(625, 68)
        Me.Controls.Add(Me.XlsFile)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.UpdBut)
        Me.Controls.Add(Me.Lbl95)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ImpKinXls2"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Εισαγωγή Κινήσεων Υπερωριών"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
