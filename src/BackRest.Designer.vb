<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackRest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Public WithEvents Disk As System.Windows.Forms.ComboBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents FileName As System.Windows.Forms.Label
    Public WithEvents FreeSize As System.Windows.Forms.Label
    Public WithEvents DiskSize As System.Windows.Forms.Label
    Public WithEvents FileSize As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackRest))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.Disk = New System.Windows.Forms.ComboBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.FileName = New System.Windows.Forms.Label()
        Me.FreeSize = New System.Windows.Forms.Label()
        Me.DiskSize = New System.Windows.Forms.Label()
        Me.FileSize = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tools.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgBar
        '
        Me.ProgBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBar.Location = New System.Drawing.Point(0, 110)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(568, 20)
        Me.ProgBar.TabIndex = 1
        '
        'Disk
        '
        Me.Disk.BackColor = System.Drawing.SystemColors.Window
        Me.Disk.Cursor = System.Windows.Forms.Cursors.Default
        Me.Disk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Disk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Disk.Location = New System.Drawing.Point(121, 42)
        Me.Disk.Name = "Disk"
        Me.Disk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Disk.Size = New System.Drawing.Size(52, 24)
        Me.Disk.TabIndex = 0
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
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(568, 43)
        Me.Tools.TabIndex = 10
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.Text = "Button1"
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
        Me.Button2.Text = "Button2"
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
        Me.Button3.Text = "Button3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'FileName
        '
        Me.FileName.BackColor = System.Drawing.SystemColors.Window
        Me.FileName.Cursor = System.Windows.Forms.Cursors.Default
        Me.FileName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileName.Location = New System.Drawing.Point(356, 69)
        Me.FileName.Name = "FileName"
        Me.FileName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileName.Size = New System.Drawing.Size(209, 18)
        Me.FileName.TabIndex = 3
        '
        'FreeSize
        '
        Me.FreeSize.BackColor = System.Drawing.SystemColors.Window
        Me.FreeSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.FreeSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FreeSize.Location = New System.Drawing.Point(119, 90)
        Me.FreeSize.Name = "FreeSize"
        Me.FreeSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FreeSize.Size = New System.Drawing.Size(138, 18)
        Me.FreeSize.TabIndex = 2
        Me.FreeSize.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'DiskSize
        '
        Me.DiskSize.BackColor = System.Drawing.SystemColors.Window
        Me.DiskSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.DiskSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DiskSize.Location = New System.Drawing.Point(119, 69)
        Me.DiskSize.Name = "DiskSize"
        Me.DiskSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DiskSize.Size = New System.Drawing.Size(138, 18)
        Me.DiskSize.TabIndex = 1
        Me.DiskSize.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'FileSize
        '
        Me.FileSize.BackColor = System.Drawing.SystemColors.Window
        Me.FileSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.FileSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FileSize.Location = New System.Drawing.Point(356, 90)
        Me.FileSize.Name = "FileSize"
        Me.FileSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FileSize.Size = New System.Drawing.Size(118, 18)
        Me.FileSize.TabIndex = 4
        Me.FileSize.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(260, 90)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(93, 18)
        Me.Lbl4.TabIndex = 14
        Me.Lbl4.Text = "Μέγεθος:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(260, 69)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(93, 18)
        Me.Lbl3.TabIndex = 13
        Me.Lbl3.Text = "Αρχείο:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 90)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(112, 18)
        Me.Lbl2.TabIndex = 12
        Me.Lbl2.Text = "Ελεύθερα:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 69)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(112, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Χωρητικότητα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 45)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(112, 18)
        Me.Lbl1.TabIndex = 10
        Me.Lbl1.Text = "Δίσκος:"
        '
        'BackRest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(568, 130)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.Disk)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.FileName)
        Me.Controls.Add(Me.FreeSize)
        Me.Controls.Add(Me.DiskSize)
        Me.Controls.Add(Me.FileSize)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackRest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Φύλαξη-Φόρτωση Αρχείων"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
End Class
