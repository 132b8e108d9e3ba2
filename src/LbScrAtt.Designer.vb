<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class LbScrAtt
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
	Public ComDlgColor As System.Windows.Forms.ColorDialog
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Color13 As System.Windows.Forms.PictureBox
	Public WithEvents Color12 As System.Windows.Forms.PictureBox
	Public WithEvents Color11 As System.Windows.Forms.PictureBox
	Public WithEvents Color10 As System.Windows.Forms.PictureBox
	Public WithEvents Color9 As System.Windows.Forms.PictureBox
	Public WithEvents Color8 As System.Windows.Forms.PictureBox
	Public WithEvents Color7 As System.Windows.Forms.PictureBox
	Public WithEvents Color6 As System.Windows.Forms.PictureBox
	Public WithEvents Color5 As System.Windows.Forms.PictureBox
	Public WithEvents Color4 As System.Windows.Forms.PictureBox
	Public WithEvents Color3 As System.Windows.Forms.PictureBox
	Public WithEvents Color2 As System.Windows.Forms.PictureBox
	Public WithEvents Color1 As System.Windows.Forms.PictureBox
	Public WithEvents Color0 As System.Windows.Forms.PictureBox
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Color As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
	Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComDlgColor = New System.Windows.Forms.ColorDialog()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Color13 = New System.Windows.Forms.PictureBox()
        Me.Color12 = New System.Windows.Forms.PictureBox()
        Me.Color11 = New System.Windows.Forms.PictureBox()
        Me.Color10 = New System.Windows.Forms.PictureBox()
        Me.Color9 = New System.Windows.Forms.PictureBox()
        Me.Color8 = New System.Windows.Forms.PictureBox()
        Me.Color7 = New System.Windows.Forms.PictureBox()
        Me.Color6 = New System.Windows.Forms.PictureBox()
        Me.Color5 = New System.Windows.Forms.PictureBox()
        Me.Color4 = New System.Windows.Forms.PictureBox()
        Me.Color3 = New System.Windows.Forms.PictureBox()
        Me.Color2 = New System.Windows.Forms.PictureBox()
        Me.Color1 = New System.Windows.Forms.PictureBox()
        Me.Color0 = New System.Windows.Forms.PictureBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Color = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Color13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Color, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 285)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 15
        Me.SaveBut.Text = "Εγγραφή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(90, 285)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 14
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Color13
        '
        Me.Color13.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color13.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color13, CType(13, Short))
        Me.Color13.Location = New System.Drawing.Point(240, 243)
        Me.Color13.Name = "Color13"
        Me.Color13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color13.Size = New System.Drawing.Size(37, 37)
        Me.Color13.TabIndex = 13
        Me.Color13.TabStop = False
        '
        'Color12
        '
        Me.Color12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color12.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color12, CType(12, Short))
        Me.Color12.Location = New System.Drawing.Point(241, 201)
        Me.Color12.Name = "Color12"
        Me.Color12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color12.Size = New System.Drawing.Size(37, 37)
        Me.Color12.TabIndex = 12
        Me.Color12.TabStop = False
        '
        'Color11
        '
        Me.Color11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color11.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color11, CType(11, Short))
        Me.Color11.Location = New System.Drawing.Point(241, 161)
        Me.Color11.Name = "Color11"
        Me.Color11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color11.Size = New System.Drawing.Size(37, 37)
        Me.Color11.TabIndex = 11
        Me.Color11.TabStop = False
        '
        'Color10
        '
        Me.Color10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color10.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color10, CType(10, Short))
        Me.Color10.Location = New System.Drawing.Point(241, 121)
        Me.Color10.Name = "Color10"
        Me.Color10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color10.Size = New System.Drawing.Size(37, 37)
        Me.Color10.TabIndex = 10
        Me.Color10.TabStop = False
        '
        'Color9
        '
        Me.Color9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color9.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color9, CType(9, Short))
        Me.Color9.Location = New System.Drawing.Point(241, 81)
        Me.Color9.Name = "Color9"
        Me.Color9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color9.Size = New System.Drawing.Size(37, 37)
        Me.Color9.TabIndex = 9
        Me.Color9.TabStop = False
        '
        'Color8
        '
        Me.Color8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color8.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color8, CType(8, Short))
        Me.Color8.Location = New System.Drawing.Point(241, 39)
        Me.Color8.Name = "Color8"
        Me.Color8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color8.Size = New System.Drawing.Size(37, 37)
        Me.Color8.TabIndex = 8
        Me.Color8.TabStop = False
        '
        'Color7
        '
        Me.Color7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color7.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color7, CType(7, Short))
        Me.Color7.Location = New System.Drawing.Point(241, 1)
        Me.Color7.Name = "Color7"
        Me.Color7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color7.Size = New System.Drawing.Size(37, 37)
        Me.Color7.TabIndex = 7
        Me.Color7.TabStop = False
        '
        'Color6
        '
        Me.Color6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color6.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color6, CType(6, Short))
        Me.Color6.Location = New System.Drawing.Point(195, 243)
        Me.Color6.Name = "Color6"
        Me.Color6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color6.Size = New System.Drawing.Size(37, 37)
        Me.Color6.TabIndex = 6
        Me.Color6.TabStop = False
        '
        'Color5
        '
        Me.Color5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color5.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color5, CType(5, Short))
        Me.Color5.Location = New System.Drawing.Point(195, 201)
        Me.Color5.Name = "Color5"
        Me.Color5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color5.Size = New System.Drawing.Size(37, 37)
        Me.Color5.TabIndex = 5
        Me.Color5.TabStop = False
        '
        'Color4
        '
        Me.Color4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color4.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color4, CType(4, Short))
        Me.Color4.Location = New System.Drawing.Point(195, 161)
        Me.Color4.Name = "Color4"
        Me.Color4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color4.Size = New System.Drawing.Size(37, 37)
        Me.Color4.TabIndex = 4
        Me.Color4.TabStop = False
        '
        'Color3
        '
        Me.Color3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color3.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color3, CType(3, Short))
        Me.Color3.Location = New System.Drawing.Point(195, 121)
        Me.Color3.Name = "Color3"
        Me.Color3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color3.Size = New System.Drawing.Size(37, 37)
        Me.Color3.TabIndex = 3
        Me.Color3.TabStop = False
        '
        'Color2
        '
        Me.Color2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color2.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color2, CType(2, Short))
        Me.Color2.Location = New System.Drawing.Point(195, 81)
        Me.Color2.Name = "Color2"
        Me.Color2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color2.Size = New System.Drawing.Size(37, 37)
        Me.Color2.TabIndex = 2
        Me.Color2.TabStop = False
        '
        'Color1
        '
        Me.Color1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color1.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color1, CType(1, Short))
        Me.Color1.Location = New System.Drawing.Point(195, 39)
        Me.Color1.Name = "Color1"
        Me.Color1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color1.Size = New System.Drawing.Size(37, 37)
        Me.Color1.TabIndex = 1
        Me.Color1.TabStop = False
        '
        'Color0
        '
        Me.Color0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Color0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Color0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Color0.ForeColor = System.Drawing.Color.White
        Me.Color.SetIndex(Me.Color0, CType(0, Short))
        Me.Color0.Location = New System.Drawing.Point(195, 1)
        Me.Color0.Name = "Color0"
        Me.Color0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Color0.Size = New System.Drawing.Size(37, 37)
        Me.Color0.TabIndex = 0
        Me.Color0.TabStop = False
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 255)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(186, 18)
        Me.Lbl6.TabIndex = 22
        Me.Lbl6.Text = "Β' Εκτυπωτικής Γραμμής"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 213)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(186, 18)
        Me.Lbl5.TabIndex = 21
        Me.Lbl5.Text = "Α' Εκτυπωτικής Γραμμής"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 132)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(186, 18)
        Me.Lbl3.TabIndex = 20
        Me.Lbl3.Text = "Πεδία Εισαγωγής"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 171)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(186, 18)
        Me.Lbl4.TabIndex = 19
        Me.Lbl4.Text = "Τίτλων/Συνόλων"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(4, 89)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(186, 18)
        Me.Lbl2.TabIndex = 18
        Me.Lbl2.Text = "Πεδία Λεκτικών"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(4, 49)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(186, 18)
        Me.Lbl1.TabIndex = 17
        Me.Lbl1.Text = "Παράθυρα"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 12)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(186, 18)
        Me.Lbl0.TabIndex = 16
        Me.Lbl0.Text = "Φόντο Οθόνης"
        '
        'LbScrAtt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(281, 306)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Color13)
        Me.Controls.Add(Me.Color12)
        Me.Controls.Add(Me.Color11)
        Me.Controls.Add(Me.Color10)
        Me.Controls.Add(Me.Color9)
        Me.Controls.Add(Me.Color8)
        Me.Controls.Add(Me.Color7)
        Me.Controls.Add(Me.Color6)
        Me.Controls.Add(Me.Color5)
        Me.Controls.Add(Me.Color4)
        Me.Controls.Add(Me.Color3)
        Me.Controls.Add(Me.Color2)
        Me.Controls.Add(Me.Color1)
        Me.Controls.Add(Me.Color0)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "LbScrAtt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Καθορισμός Χρωμάτων"
        CType(Me.Color13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Color, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
