<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ErgAutoDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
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
	Public WithEvents AutDat2 As System.Windows.Forms.TextBox
	Public WithEvents AutKlm As System.Windows.Forms.TextBox
	Public WithEvents AutFrst As System.Windows.Forms.TextBox
	Public WithEvents AutEisod As System.Windows.Forms.TextBox
	Public WithEvents AutPer As System.Windows.Forms.TextBox
	Public WithEvents AutAxia As System.Windows.Forms.TextBox
	Public WithEvents AutDat1 As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SaveBut = New System.Windows.Forms.Button()
		Me.AutDat2 = New System.Windows.Forms.TextBox()
		Me.AutKlm = New System.Windows.Forms.TextBox()
		Me.AutFrst = New System.Windows.Forms.TextBox()
		Me.AutEisod = New System.Windows.Forms.TextBox()
		Me.AutPer = New System.Windows.Forms.TextBox()
		Me.AutAxia = New System.Windows.Forms.TextBox()
		Me.AutDat1 = New System.Windows.Forms.TextBox()
		Me.ExitBut = New System.Windows.Forms.Button()
		Me.Lbl6 = New System.Windows.Forms.Label()
		Me.Lbl5 = New System.Windows.Forms.Label()
		Me.Lbl4 = New System.Windows.Forms.Label()
		Me.Lbl2 = New System.Windows.Forms.Label()
		Me.Lbl3 = New System.Windows.Forms.Label()
		Me.Lbl0 = New System.Windows.Forms.Label()
		Me.Lbl1 = New System.Windows.Forms.Label()
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Lbl,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 151)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 7
		Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου διατήματος εργασίας) ή Μεταβολή (καταχώριση υπάρχοντος" &
        " διαστήματος εργασίας)")
		Me.SaveBut.UseVisualStyleBackColor = false
		'
		'AutDat2
		'
		Me.AutDat2.AcceptsReturn = true
		Me.AutDat2.BackColor = System.Drawing.SystemColors.Window
		Me.AutDat2.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutDat2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutDat2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutDat2.Location = New System.Drawing.Point(150, 46)
		Me.AutDat2.MaxLength = 10
		Me.AutDat2.Name = "AutDat2"
		Me.AutDat2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutDat2.Size = New System.Drawing.Size(99, 15)
		Me.AutDat2.TabIndex = 2
		'
		'AutKlm
		'
		Me.AutKlm.AcceptsReturn = true
		Me.AutKlm.BackColor = System.Drawing.SystemColors.Window
		Me.AutKlm.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutKlm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutKlm.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutKlm.Location = New System.Drawing.Point(150, 109)
		Me.AutKlm.MaxLength = 10
		Me.AutKlm.Name = "AutKlm"
		Me.AutKlm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutKlm.Size = New System.Drawing.Size(99, 15)
		Me.AutKlm.TabIndex = 5
		Me.AutKlm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AutFrst
		'
		Me.AutFrst.AcceptsReturn = true
		Me.AutFrst.BackColor = System.Drawing.SystemColors.Window
		Me.AutFrst.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutFrst.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutFrst.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutFrst.Location = New System.Drawing.Point(150, 88)
		Me.AutFrst.MaxLength = 10
		Me.AutFrst.Name = "AutFrst"
		Me.AutFrst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutFrst.Size = New System.Drawing.Size(99, 15)
		Me.AutFrst.TabIndex = 4
		'
		'AutEisod
		'
		Me.AutEisod.AcceptsReturn = true
		Me.AutEisod.BackColor = System.Drawing.SystemColors.Window
		Me.AutEisod.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutEisod.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutEisod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutEisod.Location = New System.Drawing.Point(150, 130)
		Me.AutEisod.MaxLength = 10
		Me.AutEisod.Name = "AutEisod"
		Me.AutEisod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutEisod.Size = New System.Drawing.Size(99, 15)
		Me.AutEisod.TabIndex = 6
		Me.AutEisod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AutPer
		'
		Me.AutPer.AcceptsReturn = true
		Me.AutPer.BackColor = System.Drawing.SystemColors.Window
		Me.AutPer.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutPer.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutPer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutPer.Location = New System.Drawing.Point(150, 4)
		Me.AutPer.MaxLength = 30
		Me.AutPer.Name = "AutPer"
		Me.AutPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutPer.Size = New System.Drawing.Size(280, 15)
		Me.AutPer.TabIndex = 0
		'
		'AutAxia
		'
		Me.AutAxia.AcceptsReturn = true
		Me.AutAxia.BackColor = System.Drawing.SystemColors.Window
		Me.AutAxia.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutAxia.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutAxia.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutAxia.Location = New System.Drawing.Point(150, 67)
		Me.AutAxia.MaxLength = 10
		Me.AutAxia.Name = "AutAxia"
		Me.AutAxia.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutAxia.Size = New System.Drawing.Size(99, 15)
		Me.AutAxia.TabIndex = 3
		Me.AutAxia.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'AutDat1
		'
		Me.AutDat1.AcceptsReturn = true
		Me.AutDat1.BackColor = System.Drawing.SystemColors.Window
		Me.AutDat1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.AutDat1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.AutDat1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.AutDat1.Location = New System.Drawing.Point(150, 25)
		Me.AutDat1.MaxLength = 10
		Me.AutDat1.Name = "AutDat1"
		Me.AutDat1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.AutDat1.Size = New System.Drawing.Size(99, 15)
		Me.AutDat1.TabIndex = 1
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 151)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 8
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = false
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6,Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 109)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(143, 18)
		Me.Lbl6.TabIndex = 15
		Me.Lbl6.Text = "Χιλόμετρα:    "
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5,Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 88)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(143, 18)
		Me.Lbl5.TabIndex = 14
		Me.Lbl5.Text = "Ημερ.Πρ.Κυκλ.: *"
		'
		'Lbl4
		'
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl4, CType(4,Short))
		Me.Lbl4.Location = New System.Drawing.Point(3, 130)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(143, 18)
		Me.Lbl4.TabIndex = 13
		Me.Lbl4.Text = "Eισόδημα:"
		'
		'Lbl2
		'
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2,Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 4)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(143, 18)
		Me.Lbl2.TabIndex = 12
		Me.Lbl2.Text = "Αυτοκίνητο:    *"
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3,Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 67)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(143, 18)
		Me.Lbl3.TabIndex = 11
		Me.Lbl3.Text = "Αξία Αυτ/νήτου:*"
		'
		'Lbl0
		'
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0,Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 25)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(143, 18)
		Me.Lbl0.TabIndex = 10
		Me.Lbl0.Text = "Από Ημερ/νία:  *"
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1,Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 46)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(143, 18)
		Me.Lbl1.TabIndex = 9
		Me.Lbl1.Text = "Έως Ημερ/νία:  *"
		'
		'ErgAutoDt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(433, 174)
		Me.Controls.Add(Me.AutDat2)
		Me.Controls.Add(Me.AutKlm)
		Me.Controls.Add(Me.AutFrst)
		Me.Controls.Add(Me.AutEisod)
		Me.Controls.Add(Me.AutPer)
		Me.Controls.Add(Me.AutAxia)
		Me.Controls.Add(Me.AutDat1)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.Lbl6)
		Me.Controls.Add(Me.Lbl5)
		Me.Controls.Add(Me.Lbl4)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161,Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = true
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "ErgAutoDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Αυτοκιίνητα/Τεκμαρτά Ενοίκια Εργαζομένων"
		CType(Me.Lbl,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
#End Region
End Class
