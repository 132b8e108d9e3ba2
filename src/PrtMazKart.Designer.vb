<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrtMazKart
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PrtMazKart))
        Me.Epilbut = New System.Windows.Forms.Button
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.Find = New System.Windows.Forms.PictureBox
        Me.Dats0 = New System.Windows.Forms.TextBox
        Me.Dats1 = New System.Windows.Forms.TextBox
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.MetAd = New System.Windows.Forms.CheckBox
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Epilbut
        '
        Me.Epilbut.BackColor = System.Drawing.SystemColors.Control
        Me.Epilbut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epilbut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Epilbut.Location = New System.Drawing.Point(589, 83)
        Me.Epilbut.Name = "Epilbut"
        Me.Epilbut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epilbut.Size = New System.Drawing.Size(82, 22)
        Me.Epilbut.TabIndex = 23
        Me.Epilbut.Text = "Επιλογή"
        Me.Epilbut.UseVisualStyleBackColor = False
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
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(155, 45)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 26
        Me.Find.TabStop = False
        '
        'Dats0
        '
        Me.Dats0.AcceptsReturn = True
        Me.Dats0.BackColor = System.Drawing.SystemColors.Window
        Me.Dats0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dats0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dats0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dats0.Location = New System.Drawing.Point(174, 66)
        Me.Dats0.MaxLength = 10
        Me.Dats0.Name = "Dats0"
        Me.Dats0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dats0.Size = New System.Drawing.Size(99, 15)
        Me.Dats0.TabIndex = 1
        '
        'Dats1
        '
        Me.Dats1.AcceptsReturn = True
        Me.Dats1.BackColor = System.Drawing.SystemColors.Window
        Me.Dats1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dats1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dats1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dats1.Location = New System.Drawing.Point(303, 66)
        Me.Dats1.MaxLength = 10
        Me.Dats1.Name = "Dats1"
        Me.Dats1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dats1.Size = New System.Drawing.Size(99, 15)
        Me.Dats1.TabIndex = 2
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal0.Location = New System.Drawing.Point(277, 66)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 25
        Me.Cal0.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal1.Location = New System.Drawing.Point(405, 66)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 24
        Me.Cal1.TabStop = False
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(674, 25)
        Me.Tools.TabIndex = 27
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
        Me.Button2.ToolTipText = "Ηλεκτρονική Αποστολή"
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
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 30
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(278, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 29
        Me.Cepon.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 28
        Me.Lbl3.Text = "Από/Έως Ημερ/νία"
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'MetAd
        '
        Me.MetAd.BackColor = System.Drawing.SystemColors.Control
        Me.MetAd.Cursor = System.Windows.Forms.Cursors.Default
        Me.MetAd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MetAd.Location = New System.Drawing.Point(174, 87)
        Me.MetAd.Name = "MetAd"
        Me.MetAd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MetAd.Size = New System.Drawing.Size(152, 18)
        Me.MetAd.TabIndex = 3
        Me.MetAd.Text = "Μεταφορά Αδειών"
        Me.MetAd.UseVisualStyleBackColor = False
        '
        'PrtMazKart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 108)
        Me.Controls.Add(Me.MetAd)
        Me.Controls.Add(Me.Epilbut)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Dats0)
        Me.Controls.Add(Me.Dats1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "PrtMazKart"
        Me.Text = "Μαζικές Αποστολές "
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Epilbut As System.Windows.Forms.Button
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Dats0 As System.Windows.Forms.TextBox
    Public WithEvents Dats1 As System.Windows.Forms.TextBox
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents MetAd As System.Windows.Forms.CheckBox
End Class
