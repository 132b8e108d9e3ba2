<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class BackRestCmp
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MDIParent = Main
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
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents ProgBar As System.Windows.Forms.ProgressBar
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackRestCmp))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Disk = New System.Windows.Forms.ComboBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Disk
        '
        Me.Disk.BackColor = System.Drawing.SystemColors.Window
        Me.Disk.Cursor = System.Windows.Forms.Cursors.Default
        Me.Disk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Disk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Disk.Location = New System.Drawing.Point(101, 42)
        Me.Disk.Name = "Disk"
        Me.Disk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Disk.Size = New System.Drawing.Size(52, 24)
        Me.Disk.TabIndex = 0
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(118, 69)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 1
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(98, 69)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 4
        Me.Find.TabStop = False
        '
        'ProgBar
        '
        Me.ProgBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBar.Location = New System.Drawing.Point(0, 110)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(615, 20)
        Me.ProgBar.TabIndex = 2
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
        Me.Tools.Size = New System.Drawing.Size(615, 43)
        Me.Tools.TabIndex = 3
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Φύλαξη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 40)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Φόρτωση"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 40)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(2, 45)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(93, 18)
        Me.Lbl2.TabIndex = 8
        Me.Lbl2.Text = "Δίσκος:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(220, 89)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(393, 18)
        Me.Lbl1.TabIndex = 2
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(2, 69)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(93, 18)
        Me.Lbl0.TabIndex = 6
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(220, 69)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 5
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'BackRestCmp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(615, 130)
        Me.Controls.Add(Me.Disk)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackRestCmp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Φύλαξη-Φόρτωση Εταιρείας"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region
End Class
