<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcEidSkop6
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
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Warn1 As System.Windows.Forms.Label
	Public WithEvents DPasxa As System.Windows.Forms.CheckBox
	Public WithEvents Mon As System.Windows.Forms.TextBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Warn0 As System.Windows.Forms.Label
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents UpdBut As System.Windows.Forms.Button
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Probar As System.Windows.Forms.ProgressBar
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents DXrist As System.Windows.Forms.CheckBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcEidSkop6))
        Me.Warn1 = New System.Windows.Forms.Label()
        Me.DPasxa = New System.Windows.Forms.CheckBox()
        Me.Mon = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Warn0 = New System.Windows.Forms.Label()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.UpdBut = New System.Windows.Forms.Button()
        Me.Ccode2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ccode1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode0 = New System.Windows.Forms.TextBox()
        Me.Probar = New System.Windows.Forms.ProgressBar()
        Me.Cepon1 = New System.Windows.Forms.Label()
        Me.Cepon0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.DXrist = New System.Windows.Forms.CheckBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Warn1
        '
        Me.Warn1.BackColor = System.Drawing.Color.LightCoral
        Me.Warn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn1.Location = New System.Drawing.Point(4, 203)
        Me.Warn1.Name = "Warn1"
        Me.Warn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn1.Size = New System.Drawing.Size(665, 67)
        Me.Warn1.TabIndex = 53
        Me.Warn1.Text = resources.GetString("Warn1.Text")
        '
        'DPasxa
        '
        Me.DPasxa.BackColor = System.Drawing.SystemColors.Control
        Me.DPasxa.Cursor = System.Windows.Forms.Cursors.Default
        Me.DPasxa.Enabled = False
        Me.DPasxa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DPasxa.Location = New System.Drawing.Point(372, 46)
        Me.DPasxa.Name = "DPasxa"
        Me.DPasxa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DPasxa.Size = New System.Drawing.Size(296, 18)
        Me.DPasxa.TabIndex = 4
        Me.DPasxa.Text = "Υπολ/μός ΜΟΝΟ Δ.Χ. ειδικού σκοπού"
        Me.DPasxa.UseVisualStyleBackColor = False
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(345, 46)
        Me.Mon.MaxLength = 2
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 3
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(279, 46)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(60, 18)
        Me.Lbl3.TabIndex = 52
        Me.Lbl3.Text = "Μήνας:"
        '
        'Warn0
        '
        Me.Warn0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Warn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn0.Location = New System.Drawing.Point(3, 115)
        Me.Warn0.Name = "Warn0"
        Me.Warn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn0.Size = New System.Drawing.Size(665, 85)
        Me.Warn0.TabIndex = 51
        Me.Warn0.Text = resources.GetString("Warn0.Text")
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(90, 67)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 43
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'UpdBut
        '
        Me.UpdBut.BackColor = System.Drawing.SystemColors.Control
        Me.UpdBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdBut.Location = New System.Drawing.Point(2, 67)
        Me.UpdBut.Name = "UpdBut"
        Me.UpdBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdBut.Size = New System.Drawing.Size(88, 22)
        Me.UpdBut.TabIndex = 41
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
        Me.Ccode2.Location = New System.Drawing.Point(174, 46)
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
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 25)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 44
        Me.Find1.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode1.Location = New System.Drawing.Point(174, 25)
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
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 4)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 42
        Me.Find0.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode0.Location = New System.Drawing.Point(174, 4)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Probar
        '
        Me.Probar.Location = New System.Drawing.Point(1, 91)
        Me.Probar.Name = "Probar"
        Me.Probar.Size = New System.Drawing.Size(671, 20)
        Me.Probar.TabIndex = 50
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon1.Location = New System.Drawing.Point(276, 25)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 49
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon0.Location = New System.Drawing.Point(276, 4)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 48
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 47
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 46
        Me.Lbl1.Text = "Έως Εταιρεία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 45
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'DXrist
        '
        Me.DXrist.BackColor = System.Drawing.SystemColors.Control
        Me.DXrist.Cursor = System.Windows.Forms.Cursors.Default
        Me.DXrist.Enabled = False
        Me.DXrist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DXrist.Location = New System.Drawing.Point(372, 67)
        Me.DXrist.Name = "DXrist"
        Me.DXrist.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DXrist.Size = New System.Drawing.Size(296, 18)
        Me.DXrist.TabIndex = 5
        Me.DXrist.Text = "Υπολ/μός ΜΟΝΟ Δ.Χ. ειδικού σκοπού"
        Me.DXrist.UseVisualStyleBackColor = False
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'CalcEidSkop6
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 272)
        Me.Controls.Add(Me.DXrist)
        Me.Controls.Add(Me.Warn1)
        Me.Controls.Add(Me.DPasxa)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Warn0)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.UpdBut)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Probar)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "CalcEidSkop6"
        Me.Text = "Υπολογισμός Αναστολών Ετους 2021"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
