<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EnhmSymb
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent=Main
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
	Public WithEvents Disk As System.Windows.Forms.ComboBox
	Public WithEvents ProBar As System.Windows.Forms.ProgressBar
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EnhmSymb))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.Disk = New System.Windows.Forms.ComboBox()
		Me.ProBar = New System.Windows.Forms.ProgressBar()
		Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
		Me.Tools = New System.Windows.Forms.ToolStrip()
		Me.Button1 = New System.Windows.Forms.ToolStripButton()
		Me.Button2 = New System.Windows.Forms.ToolStripButton()
		Me.Lbl1 = New System.Windows.Forms.Label()
		Me.Lbl0 = New System.Windows.Forms.Label()
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Tools.SuspendLayout()
		CType(Me.Lbl,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout()
		Me.Disk.BackColor = System.Drawing.SystemColors.Window
		Me.Disk.Cursor = System.Windows.Forms.Cursors.Default
		Me.Disk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Disk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Disk.Location = New System.Drawing.Point(72, 42)
		Me.Disk.Name = "Disk"
		Me.Disk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Disk.Size = New System.Drawing.Size(52, 24)
		Me.Disk.TabIndex = 0
		Me.ProBar.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.ProBar.Location = New System.Drawing.Point(0, 92)
		Me.ProBar.Name = "ProBar"
		Me.ProBar.Size = New System.Drawing.Size(358, 20)
		Me.ProBar.TabIndex = 0
		Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"),System.Windows.Forms.ImageListStreamer)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer))
		Me.ImgLst.Images.SetKeyName(0, "")
		Me.ImgLst.Images.SetKeyName(1, "")
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(358, 43)
		Me.Tools.TabIndex = 1
		Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"),System.Drawing.Image)
		Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(40, 40)
		Me.Button1.Text = "ToolStripButton1"
		Me.Button1.ToolTipText = "Ενημέρωση"
		Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"),System.Drawing.Image)
		Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(40, 40)
		Me.Button2.Text = "ToolStripButton2"
		Me.Button2.ToolTipText = "Εξοδος"
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1,Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 45)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(66, 18)
		Me.Lbl1.TabIndex = 4
		Me.Lbl1.Text = "Δίσκος:"
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0,Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 69)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(353, 20)
		Me.Lbl0.TabIndex = 2
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(358, 112)
		Me.Controls.Add(Me.Disk)
		Me.Controls.Add(Me.ProBar)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161,Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = true
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "EnhmSymb"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ενημέρωση Συμβάσεων"
		Me.Tools.ResumeLayout(false)
		Me.Tools.PerformLayout
		CType(Me.Lbl,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
#End Region
End Class
