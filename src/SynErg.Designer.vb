<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SynErg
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SynErg))
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.HmDat0 = New System.Windows.Forms.TextBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.HmDat1 = New System.Windows.Forms.TextBox()
        Me.EpilBut = New System.Windows.Forms.Button()
        Me.ProBar = New System.Windows.Forms.ProgressBar()
        Me.Warn1 = New System.Windows.Forms.Label()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.DelBut = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Posost = New System.Windows.Forms.TextBox()
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(183, 45)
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
        Me.Find.Location = New System.Drawing.Point(162, 45)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 13
        Me.Find.TabStop = False
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(680, 43)
        Me.Tools.TabIndex = 14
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
        Me.Button1.ToolTipText = "Οθόνη"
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
        Me.Button2.ToolTipText = "Καταχώρηση"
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
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(7, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(152, 18)
        Me.Lbl0.TabIndex = 16
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(285, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 15
        Me.Cepon.UseMnemonic = False
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(285, 69)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 19
        Me.Cal0.TabStop = False
        '
        'HmDat0
        '
        Me.HmDat0.AcceptsReturn = True
        Me.HmDat0.BackColor = System.Drawing.SystemColors.Window
        Me.HmDat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmDat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmDat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmDat0.Location = New System.Drawing.Point(183, 69)
        Me.HmDat0.MaxLength = 10
        Me.HmDat0.Name = "HmDat0"
        Me.HmDat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmDat0.Size = New System.Drawing.Size(99, 15)
        Me.HmDat0.TabIndex = 1
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl1.Location = New System.Drawing.Point(7, 69)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(152, 18)
        Me.Lbl1.TabIndex = 20
        Me.Lbl1.Text = "Από/Εως Συνεργασ."
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(418, 69)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 22
        Me.Cal1.TabStop = False
        '
        'HmDat1
        '
        Me.HmDat1.AcceptsReturn = True
        Me.HmDat1.BackColor = System.Drawing.SystemColors.Window
        Me.HmDat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HmDat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmDat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmDat1.Location = New System.Drawing.Point(312, 69)
        Me.HmDat1.MaxLength = 10
        Me.HmDat1.Name = "HmDat1"
        Me.HmDat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmDat1.Size = New System.Drawing.Size(99, 15)
        Me.HmDat1.TabIndex = 2
        '
        'EpilBut
        '
        Me.EpilBut.BackColor = System.Drawing.SystemColors.Control
        Me.EpilBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpilBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpilBut.Location = New System.Drawing.Point(590, 85)
        Me.EpilBut.Name = "EpilBut"
        Me.EpilBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpilBut.Size = New System.Drawing.Size(88, 22)
        Me.EpilBut.TabIndex = 5
        Me.EpilBut.Text = "Επιλογή"
        Me.EpilBut.UseVisualStyleBackColor = False
        '
        'ProBar
        '
        Me.ProBar.Location = New System.Drawing.Point(0, 113)
        Me.ProBar.Name = "ProBar"
        Me.ProBar.Size = New System.Drawing.Size(678, 20)
        Me.ProBar.TabIndex = 47
        '
        'Warn1
        '
        Me.Warn1.BackColor = System.Drawing.SystemColors.Control
        Me.Warn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Warn1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Warn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Warn1.Location = New System.Drawing.Point(2, 135)
        Me.Warn1.Name = "Warn1"
        Me.Warn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Warn1.Size = New System.Drawing.Size(676, 18)
        Me.Warn1.TabIndex = 56
        Me.Warn1.Text = "Το πρόγραμμα θα κάνει εγγραφές συνεργασίας στους επιλεγμένους εργαζομένους."
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(496, 85)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(88, 22)
        Me.DelBut.TabIndex = 4
        Me.DelBut.Text = "Διαγραφή"
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl2.Location = New System.Drawing.Point(7, 92)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(152, 18)
        Me.Lbl2.TabIndex = 57
        Me.Lbl2.Text = "% Μείωσης:"
        '
        'Posost
        '
        Me.Posost.AcceptsReturn = True
        Me.Posost.BackColor = System.Drawing.SystemColors.Window
        Me.Posost.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Posost.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Posost.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Posost.Location = New System.Drawing.Point(183, 92)
        Me.Posost.MaxLength = 5
        Me.Posost.Name = "Posost"
        Me.Posost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Posost.Size = New System.Drawing.Size(45, 15)
        Me.Posost.TabIndex = 3
        '
        'SynErg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(680, 156)
        Me.Controls.Add(Me.Posost)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.DelBut)
        Me.Controls.Add(Me.Warn1)
        Me.Controls.Add(Me.ProBar)
        Me.Controls.Add(Me.EpilBut)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.HmDat1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.HmDat0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cepon)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "SynErg"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ημερομηνίες Συνεργασίας"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents HmDat0 As System.Windows.Forms.TextBox
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
    Public WithEvents HmDat1 As System.Windows.Forms.TextBox
    Public WithEvents EpilBut As System.Windows.Forms.Button
    Public WithEvents ProBar As System.Windows.Forms.ProgressBar
    Public WithEvents Warn1 As System.Windows.Forms.Label
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents DelBut As System.Windows.Forms.Button
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Posost As System.Windows.Forms.TextBox
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
End Class
