<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CopyErg
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()

		Me.MdiParent = My.Forms.Main
		My.Forms.Main.Show()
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
	Public WithEvents ErgTyp As System.Windows.Forms.CheckBox
	Public WithEvents CopyKyl As System.Windows.Forms.CheckBox
	Public WithEvents Etos1 As System.Windows.Forms.TextBox
	Public WithEvents CopyKin As System.Windows.Forms.CheckBox
	Public WithEvents Etos0 As System.Windows.Forms.TextBox
	Public WithEvents CopyDate As System.Windows.Forms.CheckBox
	Public WithEvents CopyApod As System.Windows.Forms.CheckBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents ProBar As System.Windows.Forms.ProgressBar
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Etos As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CopyErg))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.ErgTyp = New System.Windows.Forms.CheckBox
Me.CopyKyl = New System.Windows.Forms.CheckBox
Me.Etos1 = New System.Windows.Forms.TextBox
Me.CopyKin = New System.Windows.Forms.CheckBox
Me.Etos0 = New System.Windows.Forms.TextBox
Me.CopyDate = New System.Windows.Forms.CheckBox
Me.CopyApod = New System.Windows.Forms.CheckBox
Me.Ccode1 = New System.Windows.Forms.TextBox
Me.Find1 = New System.Windows.Forms.PictureBox
Me.Ccode0 = New System.Windows.Forms.TextBox
Me.Find0 = New System.Windows.Forms.PictureBox
Me.Tools = New System.Windows.Forms.ToolStrip
Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
Me.Button1 = New System.Windows.Forms.ToolStripButton
Me.Button2 = New System.Windows.Forms.ToolStripButton
Me.ProBar = New System.Windows.Forms.ProgressBar
Me.Lbl3 = New System.Windows.Forms.Label
Me.Lbl2 = New System.Windows.Forms.Label
Me.Lbl1 = New System.Windows.Forms.Label
Me.Cepon1 = New System.Windows.Forms.Label
Me.Lbl0 = New System.Windows.Forms.Label
Me.Cepon0 = New System.Windows.Forms.Label
Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.Etos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
CType(Me.Find1,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.Find0,System.ComponentModel.ISupportInitialize).BeginInit
Me.Tools.SuspendLayout
CType(Me.Ccode,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.Cepon,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.Etos,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.Find,System.ComponentModel.ISupportInitialize).BeginInit
CType(Me.Lbl,System.ComponentModel.ISupportInitialize).BeginInit
Me.SuspendLayout
'
'ErgTyp
'
Me.ErgTyp.BackColor = System.Drawing.SystemColors.Control
Me.ErgTyp.Cursor = System.Windows.Forms.Cursors.Default
Me.ErgTyp.ForeColor = System.Drawing.SystemColors.ControlText
Me.ErgTyp.Location = New System.Drawing.Point(3, 108)
Me.ErgTyp.Name = "ErgTyp"
Me.ErgTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ErgTyp.Size = New System.Drawing.Size(229, 18)
Me.ErgTyp.TabIndex = 4
Me.ErgTyp.Text = "Όλοι οι Εργαζόμενοι"
Me.ErgTyp.UseVisualStyleBackColor = false
'
'CopyKyl
'
Me.CopyKyl.BackColor = System.Drawing.SystemColors.Control
Me.CopyKyl.Checked = true
Me.CopyKyl.CheckState = System.Windows.Forms.CheckState.Checked
Me.CopyKyl.Cursor = System.Windows.Forms.Cursors.Default
Me.CopyKyl.ForeColor = System.Drawing.SystemColors.ControlText
Me.CopyKyl.Location = New System.Drawing.Point(447, 108)
Me.CopyKyl.Name = "CopyKyl"
Me.CopyKyl.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CopyKyl.Size = New System.Drawing.Size(192, 18)
Me.CopyKyl.TabIndex = 8
Me.CopyKyl.Text = "Αντιγραφή Κυλιομένων"
Me.CopyKyl.UseVisualStyleBackColor = false
'
'Etos1
'
Me.Etos1.AcceptsReturn = true
Me.Etos1.BackColor = System.Drawing.SystemColors.Window
Me.Etos1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Etos1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Etos1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Etos.SetIndex(Me.Etos1, CType(1,Short))
Me.Etos1.Location = New System.Drawing.Point(193, 87)
Me.Etos1.MaxLength = 4
Me.Etos1.Name = "Etos1"
Me.Etos1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Etos1.Size = New System.Drawing.Size(40, 15)
Me.Etos1.TabIndex = 3
Me.Etos1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'CopyKin
'
Me.CopyKin.BackColor = System.Drawing.SystemColors.Control
Me.CopyKin.Checked = true
Me.CopyKin.CheckState = System.Windows.Forms.CheckState.Checked
Me.CopyKin.Cursor = System.Windows.Forms.Cursors.Default
Me.CopyKin.ForeColor = System.Drawing.SystemColors.ControlText
Me.CopyKin.Location = New System.Drawing.Point(252, 87)
Me.CopyKin.Name = "CopyKin"
Me.CopyKin.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CopyKin.Size = New System.Drawing.Size(192, 18)
Me.CopyKin.TabIndex = 5
Me.CopyKin.Text = "Αντιγραφή Κινήσεων"
Me.CopyKin.UseVisualStyleBackColor = false
'
'Etos0
'
Me.Etos0.AcceptsReturn = true
Me.Etos0.BackColor = System.Drawing.SystemColors.Window
Me.Etos0.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Etos0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Etos0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Etos.SetIndex(Me.Etos0, CType(0,Short))
Me.Etos0.Location = New System.Drawing.Point(147, 87)
Me.Etos0.MaxLength = 4
Me.Etos0.Name = "Etos0"
Me.Etos0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Etos0.Size = New System.Drawing.Size(40, 15)
Me.Etos0.TabIndex = 2
Me.Etos0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'CopyDate
'
Me.CopyDate.BackColor = System.Drawing.SystemColors.Control
Me.CopyDate.Checked = true
Me.CopyDate.CheckState = System.Windows.Forms.CheckState.Checked
Me.CopyDate.Cursor = System.Windows.Forms.Cursors.Default
Me.CopyDate.ForeColor = System.Drawing.SystemColors.ControlText
Me.CopyDate.Location = New System.Drawing.Point(447, 87)
Me.CopyDate.Name = "CopyDate"
Me.CopyDate.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CopyDate.Size = New System.Drawing.Size(200, 18)
Me.CopyDate.TabIndex = 6
Me.CopyDate.Text = "Αντιγραφή Ημερομηνιών"
Me.CopyDate.UseVisualStyleBackColor = false
'
'CopyApod
'
Me.CopyApod.BackColor = System.Drawing.SystemColors.Control
Me.CopyApod.Checked = true
Me.CopyApod.CheckState = System.Windows.Forms.CheckState.Checked
Me.CopyApod.Cursor = System.Windows.Forms.Cursors.Default
Me.CopyApod.ForeColor = System.Drawing.SystemColors.ControlText
Me.CopyApod.Location = New System.Drawing.Point(252, 108)
Me.CopyApod.Name = "CopyApod"
Me.CopyApod.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.CopyApod.Size = New System.Drawing.Size(192, 18)
Me.CopyApod.TabIndex = 7
Me.CopyApod.Text = "Αντιγραφή Αποδοχών"
Me.CopyApod.UseVisualStyleBackColor = false
'
'Ccode1
'
Me.Ccode1.AcceptsReturn = true
Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Ccode.SetIndex(Me.Ccode1, CType(1,Short))
Me.Ccode1.Location = New System.Drawing.Point(147, 66)
Me.Ccode1.MaxLength = 10
Me.Ccode1.Name = "Ccode1"
Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Ccode1.Size = New System.Drawing.Size(99, 15)
Me.Ccode1.TabIndex = 1
'
'Find1
'
Me.Find1.BackColor = System.Drawing.SystemColors.Control
Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find1.Image = CType(resources.GetObject("Find1.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find1, CType(1,Short))
Me.Find1.Location = New System.Drawing.Point(128, 66)
Me.Find1.Name = "Find1"
Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find1.Size = New System.Drawing.Size(16, 16)
Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find1.TabIndex = 11
Me.Find1.TabStop = false
'
'Ccode0
'
Me.Ccode0.AcceptsReturn = true
Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Ccode.SetIndex(Me.Ccode0, CType(0,Short))
Me.Ccode0.Location = New System.Drawing.Point(147, 45)
Me.Ccode0.MaxLength = 10
Me.Ccode0.Name = "Ccode0"
Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Ccode0.Size = New System.Drawing.Size(99, 15)
Me.Ccode0.TabIndex = 0
'
'Find0
'
Me.Find0.AccessibleRole = System.Windows.Forms.AccessibleRole.None
Me.Find0.BackColor = System.Drawing.SystemColors.Control
Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
Me.Find0.Image = CType(resources.GetObject("Find0.Image"),System.Drawing.Image)
Me.Find.SetIndex(Me.Find0, CType(0,Short))
Me.Find0.Location = New System.Drawing.Point(128, 45)
Me.Find0.Name = "Find0"
Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Find0.Size = New System.Drawing.Size(16, 16)
Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
Me.Find0.TabIndex = 7
Me.Find0.TabStop = false
'
'Tools
'
Me.Tools.ImageList = Me.ImgLst
Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
Me.Tools.Location = New System.Drawing.Point(0, 0)
Me.Tools.Name = "Tools"
Me.Tools.Size = New System.Drawing.Size(647, 43)
Me.Tools.TabIndex = 8
'
'ImgLst
'
Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"),System.Windows.Forms.ImageListStreamer)
Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
Me.ImgLst.Images.SetKeyName(0, "")
Me.ImgLst.Images.SetKeyName(1, "")
'
'Button1
'
Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.Button1.Image = CType(resources.GetObject("Button1.Image"),System.Drawing.Image)
Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
Me.Button1.Name = "Button1"
Me.Button1.Size = New System.Drawing.Size(40, 40)
Me.Button1.Text = "ToolStripButton1"
Me.Button1.ToolTipText = "Αντιγραφή"
'
'Button2
'
Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
Me.Button2.Image = CType(resources.GetObject("Button2.Image"),System.Drawing.Image)
Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
Me.Button2.Name = "Button2"
Me.Button2.Size = New System.Drawing.Size(40, 40)
Me.Button2.Text = "ToolStripButton2"
Me.Button2.ToolTipText = "Εξοδος"
'
'ProBar
'
Me.ProBar.Location = New System.Drawing.Point(249, 129)
Me.ProBar.Name = "ProBar"
Me.ProBar.Size = New System.Drawing.Size(398, 20)
Me.ProBar.TabIndex = 14
'
'Lbl3
'
Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
Me.Lbl.SetIndex(Me.Lbl3, CType(3,Short))
Me.Lbl3.Location = New System.Drawing.Point(3, 87)
Me.Lbl3.Name = "Lbl3"
Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl3.Size = New System.Drawing.Size(122, 18)
Me.Lbl3.TabIndex = 16
Me.Lbl3.Text = "Έτος Κινήσεων:"
'
'Lbl2
'
Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
Me.Lbl.SetIndex(Me.Lbl2, CType(2,Short))
Me.Lbl2.Location = New System.Drawing.Point(3, 129)
Me.Lbl2.Name = "Lbl2"
Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl2.Size = New System.Drawing.Size(242, 18)
Me.Lbl2.TabIndex = 15
'
'Lbl1
'
Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Lbl.SetIndex(Me.Lbl1, CType(1,Short))
Me.Lbl1.Location = New System.Drawing.Point(3, 66)
Me.Lbl1.Name = "Lbl1"
Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl1.Size = New System.Drawing.Size(122, 18)
Me.Lbl1.TabIndex = 13
Me.Lbl1.Text = "Έως Εταιρεία:"
'
'Cepon1
'
Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
Me.Cepon.SetIndex(Me.Cepon1, CType(1,Short))
Me.Cepon1.Location = New System.Drawing.Point(249, 66)
Me.Cepon1.Name = "Cepon1"
Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cepon1.Size = New System.Drawing.Size(395, 18)
Me.Cepon1.TabIndex = 12
Me.Cepon1.UseMnemonic = false
'
'Lbl0
'
Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Lbl.SetIndex(Me.Lbl0, CType(0,Short))
Me.Lbl0.Location = New System.Drawing.Point(3, 45)
Me.Lbl0.Name = "Lbl0"
Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Lbl0.Size = New System.Drawing.Size(122, 18)
Me.Lbl0.TabIndex = 10
Me.Lbl0.Text = "Από Εταιρεία:"
'
'Cepon0
'
Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
Me.Cepon.SetIndex(Me.Cepon0, CType(0,Short))
Me.Cepon0.Location = New System.Drawing.Point(249, 45)
Me.Cepon0.Name = "Cepon0"
Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Cepon0.Size = New System.Drawing.Size(395, 18)
Me.Cepon0.TabIndex = 9
Me.Cepon0.UseMnemonic = false
'
'CopyErg
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(647, 150)
Me.Controls.Add(Me.ErgTyp)
Me.Controls.Add(Me.CopyKyl)
Me.Controls.Add(Me.Etos1)
Me.Controls.Add(Me.CopyKin)
Me.Controls.Add(Me.Etos0)
Me.Controls.Add(Me.CopyDate)
Me.Controls.Add(Me.CopyApod)
Me.Controls.Add(Me.Ccode1)
Me.Controls.Add(Me.Find1)
Me.Controls.Add(Me.Ccode0)
Me.Controls.Add(Me.Find0)
Me.Controls.Add(Me.Tools)
Me.Controls.Add(Me.ProBar)
Me.Controls.Add(Me.Lbl3)
Me.Controls.Add(Me.Lbl2)
Me.Controls.Add(Me.Lbl1)
Me.Controls.Add(Me.Cepon1)
Me.Controls.Add(Me.Lbl0)
Me.Controls.Add(Me.Cepon0)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161,Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
Me.KeyPreview = true
Me.Location = New System.Drawing.Point(3, 112)
Me.MaximizeBox = false
Me.Name = "CopyErg"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Μαζική Αντιγραφή Εργαζομένων-Κινήσεων"
CType(Me.Find1,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find0,System.ComponentModel.ISupportInitialize).EndInit
Me.Tools.ResumeLayout(false)
Me.Tools.PerformLayout
CType(Me.Ccode,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Cepon,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Etos,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Find,System.ComponentModel.ISupportInitialize).EndInit
CType(Me.Lbl,System.ComponentModel.ISupportInitialize).EndInit
Me.ResumeLayout(false)
Me.PerformLayout

End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
