<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RepParsDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show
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
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Pcode As System.Windows.Forms.TextBox
	Public WithEvents Pper As System.Windows.Forms.TextBox
	Public WithEvents Pfile As System.Windows.Forms.ComboBox
	Public WithEvents Ptype As System.Windows.Forms.TextBox
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepParsDt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.SaveBut = New System.Windows.Forms.Button()
		Me.HlpImg = New System.Windows.Forms.PictureBox()
		Me.Find = New System.Windows.Forms.PictureBox()
		Me.ExitBut = New System.Windows.Forms.Button()
		Me.Pcode = New System.Windows.Forms.TextBox()
		Me.Pper = New System.Windows.Forms.TextBox()
		Me.Pfile = New System.Windows.Forms.ComboBox()
		Me.Ptype = New System.Windows.Forms.TextBox()
		Me.Lbl3 = New System.Windows.Forms.Label()
		Me.Lbl0 = New System.Windows.Forms.Label()
		Me.Lbl1 = New System.Windows.Forms.Label()
		Me.Lbl2 = New System.Windows.Forms.Label()
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 196)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 4
		Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου report) ή Μεταβολή (καταχώριση υπάρχοντος report)")
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'HlpImg
		'
		Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
		Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
		Me.HlpImg.Location = New System.Drawing.Point(618, 4)
		Me.HlpImg.Name = "HlpImg"
		Me.HlpImg.Size = New System.Drawing.Size(24, 24)
		Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.HlpImg.TabIndex = 11
		Me.HlpImg.TabStop = False
		Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
		'
		'Find
		'
		Me.Find.BackColor = System.Drawing.SystemColors.Control
		Me.Find.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
		Me.Find.Location = New System.Drawing.Point(107, 69)
		Me.Find.Name = "Find"
		Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find.Size = New System.Drawing.Size(16, 16)
		Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find.TabIndex = 10
		Me.Find.TabStop = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(91, 196)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(74, 22)
		Me.ExitBut.TabIndex = 5
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'Pcode
		'
		Me.Pcode.AcceptsReturn = True
		Me.Pcode.BackColor = System.Drawing.SystemColors.Window
		Me.Pcode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Pcode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Pcode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pcode.Location = New System.Drawing.Point(107, 4)
		Me.Pcode.MaxLength = 5
		Me.Pcode.Name = "Pcode"
		Me.Pcode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pcode.Size = New System.Drawing.Size(50, 15)
		Me.Pcode.TabIndex = 0
		'
		'Pper
		'
		Me.Pper.AcceptsReturn = True
		Me.Pper.BackColor = System.Drawing.SystemColors.Window
		Me.Pper.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Pper.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Pper.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pper.Location = New System.Drawing.Point(107, 25)
		Me.Pper.MaxLength = 30
		Me.Pper.Name = "Pper"
		Me.Pper.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pper.Size = New System.Drawing.Size(300, 15)
		Me.Pper.TabIndex = 1
		'
		'Pfile
		'
		Me.Pfile.BackColor = System.Drawing.SystemColors.Window
		Me.Pfile.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Pfile.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Pfile.Items.AddRange(New Object() {"Κινήσεις Μισθοδοσίας", "Εργαζόμενοι"})
		Me.Pfile.Location = New System.Drawing.Point(107, 44)
		Me.Pfile.Name = "Pfile"
		Me.Pfile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pfile.Size = New System.Drawing.Size(192, 24)
		Me.Pfile.TabIndex = 2
		'
		'Ptype
		'
		Me.Ptype.AcceptsReturn = True
		Me.Ptype.BackColor = System.Drawing.SystemColors.Window
		Me.Ptype.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ptype.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ptype.Location = New System.Drawing.Point(3, 92)
		Me.Ptype.MaxLength = 320
		Me.Ptype.Multiline = True
		Me.Ptype.Name = "Ptype"
		Me.Ptype.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ptype.Size = New System.Drawing.Size(640, 103)
		Me.Ptype.TabIndex = 3
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 47)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(98, 18)
		Me.Lbl3.TabIndex = 9
		Me.Lbl3.Text = "Αρχείο:"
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
		Me.Lbl0.Size = New System.Drawing.Size(98, 18)
		Me.Lbl0.TabIndex = 8
		Me.Lbl0.Text = "Κωδικός:   *"
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(98, 18)
		Me.Lbl1.TabIndex = 7
		Me.Lbl1.Text = "Περιγραφή: *"
		'
		'Lbl2
		'
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 69)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(98, 18)
		Me.Lbl2.TabIndex = 6
		Me.Lbl2.Text = "Τύπος:     *"
		'
		'RepParsDt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(645, 218)
		Me.Controls.Add(Me.Find)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.Pcode)
		Me.Controls.Add(Me.Pper)
		Me.Controls.Add(Me.Pfile)
		Me.Controls.Add(Me.Ptype)
		Me.Controls.Add(Me.HlpImg)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl2)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "RepParsDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Διαχείριση Τύπων"
		CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
