<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcAdXen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CalcAdXen))
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find0.Location = New System.Drawing.Point(108, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 42
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(128, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(624, 25)
        Me.Tools.TabIndex = 43
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.ToolTipText = "Οθόνη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.ToolTipText = "Ηλεκτρονική Αποστολή"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.ToolTipText = "Εξοδος"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(230, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 45
        Me.Cepon.UseMnemonic = False
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(99, 18)
        Me.Lbl0.TabIndex = 44
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'CalcAdXen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 65)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "CalcAdXen"
        Me.Text = "Υπολογισμός Κρατικής Αποζημίωσης Αδειας Ξενοδοχουπαλλήλων του 2020"
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
End Class
