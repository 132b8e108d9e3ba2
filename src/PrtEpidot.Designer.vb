<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtEpidot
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
	Public WithEvents EosEtos As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents EpidCod As System.Windows.Forms.TextBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents ApoEtos As System.Windows.Forms.TextBox
	Public WithEvents ApoMon As System.Windows.Forms.TextBox
	Public WithEvents EosMon As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents EpidLekt As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtEpidot))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Epilbut = New System.Windows.Forms.Button
		Me.EosEtos = New System.Windows.Forms.TextBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.EpidCod = New System.Windows.Forms.TextBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.ApoEtos = New System.Windows.Forms.TextBox
		Me.ApoMon = New System.Windows.Forms.TextBox
		Me.EosMon = New System.Windows.Forms.TextBox
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.EpidLekt = New System.Windows.Forms.Label
		Me.Lbl12 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.Label
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.ImageList1 = New System.Windows.Forms.ImageList(components)
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Epilbut
		'
		Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
		Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
		Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Epilbut.Location = New System.Drawing.Point(589, 105)
		Me.Epilbut.Name = "Epilbut"
		Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Epilbut.Size = New System.Drawing.Size(82, 22)
		Me.Epilbut.TabIndex = 24
		Me.Epilbut.Text = "Επιλογή"
		Me.ToolTip1.SetToolTip(Me.Epilbut, "Επιλογή εργαζομένων")
		Me.Epilbut.UseVisualStyleBackColor = False
		'
		'EosEtos
		'
		Me.EosEtos.AcceptsReturn = True
		Me.EosEtos.BackColor = System.Drawing.SystemColors.Window
		Me.EosEtos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EosEtos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EosEtos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EosEtos.Location = New System.Drawing.Point(174, 87)
		Me.EosEtos.MaxLength = 4
		Me.EosEtos.Name = "EosEtos"
		Me.EosEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EosEtos.Size = New System.Drawing.Size(40, 15)
		Me.EosEtos.TabIndex = 3
		Me.EosEtos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Find1
		'
		Me.Find1.BackColor = System.Drawing.SystemColors.Control
		Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
		Me.Find.SetIndex(Me.Find1, CType(1, Short))
		Me.Find1.Location = New System.Drawing.Point(155, 108)
		Me.Find1.Name = "Find1"
		Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find1.Size = New System.Drawing.Size(16, 16)
		Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find1.TabIndex = 11
		Me.Find1.TabStop = False
		'
		'EpidCod
		'
		Me.EpidCod.AcceptsReturn = True
		Me.EpidCod.BackColor = System.Drawing.SystemColors.Window
		Me.EpidCod.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EpidCod.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EpidCod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EpidCod.Location = New System.Drawing.Point(174, 108)
		Me.EpidCod.MaxLength = 4
		Me.EpidCod.Name = "EpidCod"
		Me.EpidCod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EpidCod.Size = New System.Drawing.Size(40, 15)
		Me.EpidCod.TabIndex = 5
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
		Me.Find0.TabIndex = 7
		Me.Find0.TabStop = False
		'
		'ApoEtos
		'
		Me.ApoEtos.AcceptsReturn = True
		Me.ApoEtos.BackColor = System.Drawing.SystemColors.Window
		Me.ApoEtos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ApoEtos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ApoEtos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ApoEtos.Location = New System.Drawing.Point(174, 66)
		Me.ApoEtos.MaxLength = 4
		Me.ApoEtos.Name = "ApoEtos"
		Me.ApoEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApoEtos.Size = New System.Drawing.Size(40, 15)
		Me.ApoEtos.TabIndex = 1
		Me.ApoEtos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ApoMon
		'
		Me.ApoMon.AcceptsReturn = True
		Me.ApoMon.BackColor = System.Drawing.SystemColors.Window
		Me.ApoMon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.ApoMon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.ApoMon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.ApoMon.Location = New System.Drawing.Point(220, 66)
		Me.ApoMon.MaxLength = 2
		Me.ApoMon.Name = "ApoMon"
		Me.ApoMon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApoMon.Size = New System.Drawing.Size(20, 15)
		Me.ApoMon.TabIndex = 2
		Me.ApoMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'EosMon
		'
		Me.EosMon.AcceptsReturn = True
		Me.EosMon.BackColor = System.Drawing.SystemColors.Window
		Me.EosMon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.EosMon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.EosMon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.EosMon.Location = New System.Drawing.Point(220, 87)
		Me.EosMon.MaxLength = 2
		Me.EosMon.Name = "EosMon"
		Me.EosMon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EosMon.Size = New System.Drawing.Size(20, 15)
		Me.EosMon.TabIndex = 4
		Me.EosMon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'ImgLst
		'
		Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'Tools
		'
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(672, 25)
		Me.Tools.TabIndex = 6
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
		Me.Button2.ToolTipText = "Εκτυπωτής"
		'
		'Button3
		'
		Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
		Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(23, 22)
		Me.Button3.Text = "ToolStripButton3"
		Me.Button3.ToolTipText = "Εξοδος"
		'
		'EpidLekt
		'
		Me.EpidLekt.BackColor = System.Drawing.SystemColors.Window
		Me.EpidLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.EpidLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EpidLekt.Location = New System.Drawing.Point(218, 108)
		Me.EpidLekt.Name = "EpidLekt"
		Me.EpidLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.EpidLekt.Size = New System.Drawing.Size(197, 18)
		Me.EpidLekt.TabIndex = 13
		'
		'Lbl12
		'
		Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
		Me.Lbl12.Location = New System.Drawing.Point(3, 108)
		Me.Lbl12.Name = "Lbl12"
		Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl12.Size = New System.Drawing.Size(149, 18)
		Me.Lbl12.TabIndex = 12
		Me.Lbl12.Text = "Πρόγρ.Επιδότησης:"
		'
		'Lbl0
		'
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 45)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(149, 18)
		Me.Lbl0.TabIndex = 10
		Me.Lbl0.Text = "Από Εταιρεία:"
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 66)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(149, 18)
		Me.Lbl3.TabIndex = 9
		Me.Lbl3.Text = "Χρονικό Διάστημα:"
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
		Me.Cepon.TabIndex = 8
		Me.Cepon.UseMnemonic = False
		'
		'ImageList1
		'
		Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		'
		'PrtEpidot
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(672, 128)
		Me.Controls.Add(Me.Epilbut)
		Me.Controls.Add(Me.EosEtos)
		Me.Controls.Add(Me.Find1)
		Me.Controls.Add(Me.EpidCod)
		Me.Controls.Add(Me.Ccode)
		Me.Controls.Add(Me.Find0)
		Me.Controls.Add(Me.ApoEtos)
		Me.Controls.Add(Me.ApoMon)
		Me.Controls.Add(Me.EosMon)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.EpidLekt)
		Me.Controls.Add(Me.Lbl12)
		Me.Controls.Add(Me.Lbl0)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Cepon)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "PrtEpidot"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Κατασταση Επιδοτήσεων Ημερομισθίου"
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Public WithEvents Epilbut As System.Windows.Forms.Button
#End Region 
End Class
