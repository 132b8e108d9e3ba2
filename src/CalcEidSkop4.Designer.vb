<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcEidSkop4
	Inherits System.Windows.Forms.Form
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
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Probar As System.Windows.Forms.ProgressBar
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents UpdBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Warn As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcEidSkop4))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Ccode2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ccode1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode0 = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Probar = New System.Windows.Forms.ProgressBar()
        Me.Cepon1 = New System.Windows.Forms.Label()
        Me.Cepon0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.UpdBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Warn = New System.Windows.Forms.Label()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(173, 47)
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
        Me.Find1.Location = New System.Drawing.Point(154, 26)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 6
        Me.Find1.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
        Me.Ccode1.Location = New System.Drawing.Point(173, 26)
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
        Me.Find0.Location = New System.Drawing.Point(154, 5)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 5
        Me.Find0.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
        Me.Ccode0.Location = New System.Drawing.Point(173, 5)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Probar
        '
        Me.Probar.Location = New System.Drawing.Point(0, 92)
        Me.Probar.Name = "Probar"
        Me.Probar.Size = New System.Drawing.Size(671, 20)
        Me.Probar.TabIndex = 14
        '
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(275, 26)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 12
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(275, 5)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 11
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(2, 47)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 10
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(2, 26)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 9
        Me.Lbl1.Text = "Έως Εταιρεία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(2, 5)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 8
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'UpdBut
        '
        Me.UpdBut.BackColor = System.Drawing.SystemColors.Control
        Me.UpdBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.UpdBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UpdBut.Location = New System.Drawing.Point(5, 68)
        Me.UpdBut.Name = "UpdBut"
        Me.UpdBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UpdBut.Size = New System.Drawing.Size(88, 22)
        Me.UpdBut.TabIndex = 3
        Me.UpdBut.Text = "Ενημέρωση"
        Me.UpdBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(93, 68)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 4
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Warn
        '
        Me.Warn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Warn.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn.Location = New System.Drawing.Point(2, 115)
        Me.Warn.Name = "Warn"
        Me.Warn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn.Size = New System.Drawing.Size(665, 85)
        Me.Warn.TabIndex = 25
        Me.Warn.Text = resources.GetString("Warn.Text")
        '
        'CalcEidSkop4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 204)
        Me.Controls.Add(Me.Warn)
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
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "CalcEidSkop4"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Υπολογισμός Αναστολής Απριλίου+Δ.Π. 2020"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
