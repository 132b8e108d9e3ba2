<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcYpolAdEa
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
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents UpdBut As System.Windows.Forms.Button
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents PrtBut As System.Windows.Forms.Button
	Friend WithEvents ProBar As System.Windows.Forms.ProgressBar
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcYpolAdEa))
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.UpdBut = New System.Windows.Forms.Button()
        Me.Ccode2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ccode1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode0 = New System.Windows.Forms.TextBox()
        Me.Cepon1 = New System.Windows.Forms.Label()
        Me.Cepon0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.ProBar = New System.Windows.Forms.ProgressBar()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(344, 44)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 3
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(278, 44)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(60, 18)
        Me.Lbl3.TabIndex = 66
        Me.Lbl3.Text = "Ετος:"
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(173, 65)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 59
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'UpdBut
        '
        Me.UpdBut.BackColor = System.Drawing.SystemColors.Control
        Me.UpdBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdBut.Location = New System.Drawing.Point(1, 65)
        Me.UpdBut.Name = "UpdBut"
        Me.UpdBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdBut.Size = New System.Drawing.Size(88, 22)
        Me.UpdBut.TabIndex = 57
        Me.UpdBut.Text = "Ενημέρωση"
        Me.UpdBut.UseVisualStyleBackColor = False
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode2.Location = New System.Drawing.Point(173, 44)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find1.Location = New System.Drawing.Point(154, 23)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 60
        Me.Find1.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode1.Location = New System.Drawing.Point(173, 23)
        Me.Ccode1.MaxLength = 10
        Me.Ccode1.Name = "Ccode1"
        Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode1.Size = New System.Drawing.Size(99, 15)
        Me.Ccode1.TabIndex = 1
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find0.Location = New System.Drawing.Point(154, 2)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 58
        Me.Find0.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode0.Location = New System.Drawing.Point(173, 2)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon1.Location = New System.Drawing.Point(275, 23)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 65
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon0.Location = New System.Drawing.Point(275, 2)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 64
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(2, 44)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 63
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(2, 23)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 62
        Me.Lbl1.Text = "Έως Εταιρεία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(2, 2)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 61
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(89, 65)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 67
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'ProBar
        '
        Me.ProBar.Location = New System.Drawing.Point(1, 88)
        Me.ProBar.Name = "ProBar"
        Me.ProBar.Size = New System.Drawing.Size(667, 20)
        Me.ProBar.TabIndex = 68
        '
        'CalcYpolAdEa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(671, 110)
        Me.Controls.Add(Me.ProBar)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.UpdBut)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "CalcYpolAdEa"
        Me.Text = "Υπολογιμσμός Υπολοίπων Αδειών-ΕΑ"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
