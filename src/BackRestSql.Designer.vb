<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackRestSql
	Inherits System.Windows.Forms.Form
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
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackRestSql))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl = New System.Windows.Forms.Label
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        Me.ImgLst.Images.SetKeyName(2, "")
        '
        'Tools
        '
        Me.Tools.AutoSize = False
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(517, 39)
        Me.Tools.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 36)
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
        Me.Button2.Size = New System.Drawing.Size(40, 36)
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
        Me.Button3.Size = New System.Drawing.Size(40, 36)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Lbl
        '
        Me.Lbl.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.Location = New System.Drawing.Point(0, 45)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl.Size = New System.Drawing.Size(514, 18)
        Me.Lbl.TabIndex = 0
        Me.Lbl.Text = "Αρχείο Backup :"
        '
        'BackRestSql
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(517, 66)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackRestSql"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Φύλαξη-Φόρτωση Αρχείων"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
