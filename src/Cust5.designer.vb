<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust5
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
	Public WithEvents Epilbut As System.Windows.Forms.Button
	Public WithEvents Ecode2 As System.Windows.Forms.TextBox
	Public WithEvents Ecode1 As System.Windows.Forms.TextBox
	Public WithEvents Ecode0 As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Eepon1 As System.Windows.Forms.Label
	Public WithEvents Eepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Eepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Ecode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cust5))
        Me.Epilbut = New System.Windows.Forms.Button()
        Me.Ecode2 = New System.Windows.Forms.TextBox()
        Me.Ecode1 = New System.Windows.Forms.TextBox()
        Me.Ecode0 = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Eepon1 = New System.Windows.Forms.Label()
        Me.Eepon0 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Eepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Ecode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(587, 128)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 32
        Me.Epilbut.Text = "Επιλογή"
        Me.Epilbut.UseVisualStyleBackColor = False
        '
        'Ecode2
        '
        Me.Ecode2.AcceptsReturn = True
        Me.Ecode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode2, CType(2, Short))
        Me.Ecode2.Location = New System.Drawing.Point(174, 129)
        Me.Ecode2.MaxLength = 10
        Me.Ecode2.Name = "Ecode2"
        Me.Ecode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode2.Size = New System.Drawing.Size(99, 15)
        Me.Ecode2.TabIndex = 3
        '
        'Ecode1
        '
        Me.Ecode1.AcceptsReturn = True
        Me.Ecode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode1, CType(1, Short))
        Me.Ecode1.Location = New System.Drawing.Point(174, 108)
        Me.Ecode1.MaxLength = 10
        Me.Ecode1.Name = "Ecode1"
        Me.Ecode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode1.Size = New System.Drawing.Size(99, 15)
        Me.Ecode1.TabIndex = 2
        '
        'Ecode0
        '
        Me.Ecode0.AcceptsReturn = True
        Me.Ecode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ecode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.SetIndex(Me.Ecode0, CType(0, Short))
        Me.Ecode0.Location = New System.Drawing.Point(174, 87)
        Me.Ecode0.MaxLength = 10
        Me.Ecode0.Name = "Ecode0"
        Me.Ecode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode0.Size = New System.Drawing.Size(99, 15)
        Me.Ecode0.TabIndex = 1
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(155, 108)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 35
        Me.Find2.TabStop = False
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 87)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 34
        Me.Find1.TabStop = False
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 33
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(174, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Eepon1
        '
        Me.Eepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon1, CType(1, Short))
        Me.Eepon1.Location = New System.Drawing.Point(276, 108)
        Me.Eepon1.Name = "Eepon1"
        Me.Eepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon1.Size = New System.Drawing.Size(393, 18)
        Me.Eepon1.TabIndex = 42
        Me.Eepon1.UseMnemonic = False
        '
        'Eepon0
        '
        Me.Eepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eepon.SetIndex(Me.Eepon0, CType(0, Short))
        Me.Eepon0.Location = New System.Drawing.Point(276, 87)
        Me.Eepon0.Name = "Eepon0"
        Me.Eepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon0.Size = New System.Drawing.Size(393, 18)
        Me.Eepon0.TabIndex = 41
        Me.Eepon0.UseMnemonic = False
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl10.Location = New System.Drawing.Point(3, 129)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(149, 18)
        Me.Lbl10.TabIndex = 40
        Me.Lbl10.Text = "Μάσκα:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl7.Location = New System.Drawing.Point(3, 108)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(149, 18)
        Me.Lbl7.TabIndex = 39
        Me.Lbl7.Text = "Εως Εργαζόμενο:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl5.Location = New System.Drawing.Point(3, 87)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(149, 18)
        Me.Lbl5.TabIndex = 38
        Me.Lbl5.Text = "Από Εργαζόμενο:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(276, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 37
        Me.Cepon.UseMnemonic = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 36
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Αποστολή Email Εργαζομένων"
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(672, 25)
        Me.Tools.TabIndex = 43
        '
        'Cust5
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 149)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Ecode2)
        Me.Controls.Add(Me.Ecode1)
        Me.Controls.Add(Me.Ecode0)
        Me.Controls.Add(Me.Find2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Eepon1)
        Me.Controls.Add(Me.Eepon0)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Cust5"
        Me.Text = "Ευρετήριο Εργαζομένων"
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ecode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
#End Region 
End Class
