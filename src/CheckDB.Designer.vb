<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckDB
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
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents DbName As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents ProgBar As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.DbName = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 0
        Me.Lbl0.Text = "Βάση Δεδομένων:"
        '
        'DbName
        '
        Me.DbName.BackColor = System.Drawing.SystemColors.Window
        Me.DbName.Cursor = System.Windows.Forms.Cursors.Default
        Me.DbName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DbName.Location = New System.Drawing.Point(174, 45)
        Me.DbName.Name = "DbName"
        Me.DbName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DbName.Size = New System.Drawing.Size(495, 18)
        Me.DbName.TabIndex = 1
        Me.DbName.UseMnemonic = False
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(3, 66)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 2
        Me.Lbl1.Text = "Πρότυπο:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl2.Location = New System.Drawing.Point(174, 66)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(495, 18)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "Back.Mdb"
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
        Me.Tools.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Εκτυπωτής"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'ProgBar
        '
        Me.ProgBar.Location = New System.Drawing.Point(3, 87)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(666, 7)
        Me.ProgBar.TabIndex = 4
        '
        'CheckDB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 96)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.DbName)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.ProgBar)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "CheckDB"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Έλεγχος Δομής Βάσης Δεδομένων"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
