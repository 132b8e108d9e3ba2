<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeimDt
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public ComDlgSave As System.Windows.Forms.SaveFileDialog
    Public ComDlgFont As System.Windows.Forms.FontDialog
    Public ComDlgColor As System.Windows.Forms.ColorDialog
    Public WithEvents Rkeim As System.Windows.Forms.RichTextBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents TxtLbl As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KeimDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Button7 = New System.Windows.Forms.ToolStripButton()
        Me.Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Button9 = New System.Windows.Forms.ToolStripButton()
        Me.Button10 = New System.Windows.Forms.ToolStripButton()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ComDlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ComDlgFont = New System.Windows.Forms.FontDialog()
        Me.ComDlgColor = New System.Windows.Forms.ColorDialog()
        Me.Rkeim = New System.Windows.Forms.RichTextBox()
        Me.TxtLbl = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ralign = New System.Windows.Forms.ComboBox()
        Me.Rsize = New System.Windows.Forms.ComboBox()
        Me.Rwidth = New System.Windows.Forms.ComboBox()
        Me.TxtLbl0 = New System.Windows.Forms.TextBox()
        Me.TxtLbl2 = New System.Windows.Forms.TextBox()
        Me.TxtLbl1 = New System.Windows.Forms.TextBox()
        Me.Tools.SuspendLayout()
        CType(Me.TxtLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(852, 39)
        Me.Tools.TabIndex = 1
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Button1
        '
        Me.Button1.AutoSize = False
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 36)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Άνοιγμα"
        '
        'Button2
        '
        Me.Button2.AutoSize = False
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(36, 36)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Αποθήκευση"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(36, 36)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Οθόνη"
        '
        'Button4
        '
        Me.Button4.AutoSize = False
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(36, 36)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Γραμματοσειρές"
        '
        'Button5
        '
        Me.Button5.AutoSize = False
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 36)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Έντονη"
        '
        'Button6
        '
        Me.Button6.AutoSize = False
        Me.Button6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 36)
        Me.Button6.Text = "ToolStripButton6"
        Me.Button6.ToolTipText = "Πλάγια"
        '
        'Button7
        '
        Me.Button7.AutoSize = False
        Me.Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 36)
        Me.Button7.Text = "ToolStripButton7"
        Me.Button7.ToolTipText = "Υπογραμισένη"
        '
        'Button8
        '
        Me.Button8.AutoSize = False
        Me.Button8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(36, 36)
        Me.Button8.Text = "ToolStripButton8"
        Me.Button8.ToolTipText = "Χρώματα"
        '
        'Button9
        '
        Me.Button9.AutoSize = False
        Me.Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(36, 36)
        Me.Button9.Text = "ToolStripButton9"
        Me.Button9.ToolTipText = "Βοήθεια"
        '
        'Button10
        '
        Me.Button10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(36, 36)
        Me.Button10.Text = "ToolStripButton10"
        Me.Button10.ToolTipText = "Εξοδος"
        '
        'Rkeim
        '
        Me.Rkeim.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Rkeim.Location = New System.Drawing.Point(3, 45)
        Me.Rkeim.Name = "Rkeim"
        Me.Rkeim.Size = New System.Drawing.Size(844, 547)
        Me.Rkeim.TabIndex = 0
        Me.Rkeim.Text = ""
        '
        'Ralign
        '
        Me.Ralign.FormattingEnabled = True
        Me.Ralign.Items.AddRange(New Object() {"Αριστερά", "Δεξιά", "Κέντρο"})
        Me.Ralign.Location = New System.Drawing.Point(415, 3)
        Me.Ralign.Name = "Ralign"
        Me.Ralign.Size = New System.Drawing.Size(92, 24)
        Me.Ralign.TabIndex = 2
        Me.Ralign.Text = "Ralign"
        '
        'Rsize
        '
        Me.Rsize.FormattingEnabled = True
        Me.Rsize.Items.AddRange(New Object() {"5", "6", "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28"})
        Me.Rsize.Location = New System.Drawing.Point(588, 3)
        Me.Rsize.Name = "Rsize"
        Me.Rsize.Size = New System.Drawing.Size(92, 24)
        Me.Rsize.TabIndex = 3
        Me.Rsize.Text = "Rsize"
        '
        'Rwidth
        '
        Me.Rwidth.FormattingEnabled = True
        Me.Rwidth.Location = New System.Drawing.Point(755, 3)
        Me.Rwidth.Name = "Rwidth"
        Me.Rwidth.Size = New System.Drawing.Size(92, 24)
        Me.Rwidth.TabIndex = 4
        Me.Rwidth.Text = "Rwidth"
        '
        'TxtLbl0
        '
        Me.TxtLbl0.Location = New System.Drawing.Point(336, 3)
        Me.TxtLbl0.Name = "TxtLbl0"
        Me.TxtLbl0.Size = New System.Drawing.Size(76, 22)
        Me.TxtLbl0.TabIndex = 5
        Me.TxtLbl0.Text = "Στοίχιση:"
        '
        'TxtLbl2
        '
        Me.TxtLbl2.Location = New System.Drawing.Point(685, 3)
        Me.TxtLbl2.Name = "TxtLbl2"
        Me.TxtLbl2.Size = New System.Drawing.Size(69, 22)
        Me.TxtLbl2.TabIndex = 6
        Me.TxtLbl2.Text = "Πλάτος:"
        '
        'TxtLbl1
        '
        Me.TxtLbl1.Location = New System.Drawing.Point(510, 3)
        Me.TxtLbl1.Name = "TxtLbl1"
        Me.TxtLbl1.Size = New System.Drawing.Size(76, 22)
        Me.TxtLbl1.TabIndex = 7
        Me.TxtLbl1.Text = "Μέγεθος:"
        '
        'KeimDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(852, 593)
        Me.Controls.Add(Me.TxtLbl1)
        Me.Controls.Add(Me.TxtLbl2)
        Me.Controls.Add(Me.TxtLbl0)
        Me.Controls.Add(Me.Rwidth)
        Me.Controls.Add(Me.Rsize)
        Me.Controls.Add(Me.Ralign)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Rkeim)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "KeimDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Κειμενογράφος"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.TxtLbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ralign As System.Windows.Forms.ComboBox
    Friend WithEvents Rsize As System.Windows.Forms.ComboBox
    Friend WithEvents Rwidth As System.Windows.Forms.ComboBox
    Friend WithEvents TxtLbl0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLbl2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLbl1 As System.Windows.Forms.TextBox
End Class
