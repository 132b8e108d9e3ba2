<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeimScr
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
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Rkeim As System.Windows.Forms.RichTextBox
	Public ComDlgPrint As System.Windows.Forms.PrintDialog
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KeimScr))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.Button4 = New System.Windows.Forms.ToolStripButton
		Me.Rkeim = New System.Windows.Forms.RichTextBox
		Me.ComDlgPrint = New System.Windows.Forms.PrintDialog
		Me.Tools.SuspendLayout()
		Me.SuspendLayout()
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(834, 43)
		Me.Tools.TabIndex = 0
		Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
		Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(40, 40)
		Me.Button1.Text = "ToolStripButton1"
		Me.Button1.ToolTipText = "Εκτύπωση"
		Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(40, 40)
		Me.Button2.Text = "ToolStripButton2"
		Me.Button2.ToolTipText = "Προηγούμενη"
		Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
		Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(40, 40)
		Me.Button3.Text = "ToolStripButton3"
		Me.Button3.ToolTipText = "Επόμενη "
		Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
		Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button4.Name = "Button4"
		Me.Button4.Size = New System.Drawing.Size(40, 40)
		Me.Button4.Text = "ToolStripButton4"
		Me.Button4.ToolTipText = "Εξοδος"
		Me.Rkeim.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Rkeim.Location = New System.Drawing.Point(3, 45)
		Me.Rkeim.Name = "Rkeim"
		Me.Rkeim.ReadOnly = True
		Me.Rkeim.Size = New System.Drawing.Size(828, 560)
		Me.Rkeim.TabIndex = 1
		Me.Rkeim.Text = ""
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(834, 604)
		Me.Controls.Add(Me.Tools)
		Me.Controls.Add(Me.Rkeim)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "KeimScr"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εκτύπωση Κειμένων"
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
#End Region
End Class
