<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Pperiod8 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod7 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod6 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod5 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod4 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod3 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod2 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod1 As System.Windows.Forms.CheckBox
    Public WithEvents Pperiod0 As System.Windows.Forms.CheckBox
    Public WithEvents ApodFrm As System.Windows.Forms.GroupBox
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents _Lbl_0 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Pperiod As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cust1))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Mon = New System.Windows.Forms.TextBox()
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.ApodFrm = New System.Windows.Forms.GroupBox()
        Me.Pperiod8 = New System.Windows.Forms.CheckBox()
        Me.Pperiod7 = New System.Windows.Forms.CheckBox()
        Me.Pperiod6 = New System.Windows.Forms.CheckBox()
        Me.Pperiod5 = New System.Windows.Forms.CheckBox()
        Me.Pperiod4 = New System.Windows.Forms.CheckBox()
        Me.Pperiod3 = New System.Windows.Forms.CheckBox()
        Me.Pperiod2 = New System.Windows.Forms.CheckBox()
        Me.Pperiod1 = New System.Windows.Forms.CheckBox()
        Me.Pperiod0 = New System.Windows.Forms.CheckBox()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Lbl0 = New System.Windows.Forms.Label()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApodFrm.SuspendLayout()
        Me.Tools.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Find.TabIndex = 13
        Me.Find.TabStop = False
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
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(220, 66)
        Me.Mon.MaxLength = 2
        Me.Mon.Name = "Mon"
        Me.Mon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon.Size = New System.Drawing.Size(20, 15)
        Me.Mon.TabIndex = 2
        Me.Mon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(174, 66)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 1
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ApodFrm
        '
        Me.ApodFrm.BackColor = System.Drawing.SystemColors.Control
        Me.ApodFrm.Controls.Add(Me.Pperiod8)
        Me.ApodFrm.Controls.Add(Me.Pperiod7)
        Me.ApodFrm.Controls.Add(Me.Pperiod6)
        Me.ApodFrm.Controls.Add(Me.Pperiod5)
        Me.ApodFrm.Controls.Add(Me.Pperiod4)
        Me.ApodFrm.Controls.Add(Me.Pperiod3)
        Me.ApodFrm.Controls.Add(Me.Pperiod2)
        Me.ApodFrm.Controls.Add(Me.Pperiod1)
        Me.ApodFrm.Controls.Add(Me.Pperiod0)
        Me.ApodFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApodFrm.Location = New System.Drawing.Point(3, 87)
        Me.ApodFrm.Name = "ApodFrm"
        Me.ApodFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.ApodFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApodFrm.Size = New System.Drawing.Size(561, 85)
        Me.ApodFrm.TabIndex = 12
        Me.ApodFrm.TabStop = False
        Me.ApodFrm.Text = "Ειδος Αποδοχών"
        '
        'Pperiod8
        '
        Me.Pperiod8.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod8.Checked = True
        Me.Pperiod8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod8, CType(8, Short))
        Me.Pperiod8.Location = New System.Drawing.Point(369, 60)
        Me.Pperiod8.Name = "Pperiod8"
        Me.Pperiod8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod8.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod8.TabIndex = 11
        Me.Pperiod8.Text = "Αναδρομικά"
        Me.Pperiod8.UseVisualStyleBackColor = False
        '
        'Pperiod7
        '
        Me.Pperiod7.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod7.Checked = True
        Me.Pperiod7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod7, CType(7, Short))
        Me.Pperiod7.Location = New System.Drawing.Point(186, 60)
        Me.Pperiod7.Name = "Pperiod7"
        Me.Pperiod7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod7.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod7.TabIndex = 10
        Me.Pperiod7.Text = "Μη Ληφθείσα Αδεια"
        Me.Pperiod7.UseVisualStyleBackColor = False
        '
        'Pperiod6
        '
        Me.Pperiod6.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod6.Checked = True
        Me.Pperiod6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod6, CType(6, Short))
        Me.Pperiod6.Location = New System.Drawing.Point(3, 60)
        Me.Pperiod6.Name = "Pperiod6"
        Me.Pperiod6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod6.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod6.TabIndex = 9
        Me.Pperiod6.Text = "Αδεια Ληφθείσα"
        Me.Pperiod6.UseVisualStyleBackColor = False
        '
        'Pperiod5
        '
        Me.Pperiod5.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod5.Checked = True
        Me.Pperiod5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod5, CType(5, Short))
        Me.Pperiod5.Location = New System.Drawing.Point(369, 39)
        Me.Pperiod5.Name = "Pperiod5"
        Me.Pperiod5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod5.Size = New System.Drawing.Size(184, 18)
        Me.Pperiod5.TabIndex = 8
        Me.Pperiod5.Text = "Αποζημίωση Απόλυσης"
        Me.Pperiod5.UseVisualStyleBackColor = False
        '
        'Pperiod4
        '
        Me.Pperiod4.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod4.Checked = True
        Me.Pperiod4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod4, CType(4, Short))
        Me.Pperiod4.Location = New System.Drawing.Point(186, 39)
        Me.Pperiod4.Name = "Pperiod4"
        Me.Pperiod4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod4.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod4.TabIndex = 7
        Me.Pperiod4.Text = "Αποζημίωση Αδειας"
        Me.Pperiod4.UseVisualStyleBackColor = False
        '
        'Pperiod3
        '
        Me.Pperiod3.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod3.Checked = True
        Me.Pperiod3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod3, CType(3, Short))
        Me.Pperiod3.Location = New System.Drawing.Point(3, 39)
        Me.Pperiod3.Name = "Pperiod3"
        Me.Pperiod3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod3.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod3.TabIndex = 6
        Me.Pperiod3.Text = "Επίδομα Αδειας"
        Me.Pperiod3.UseVisualStyleBackColor = False
        '
        'Pperiod2
        '
        Me.Pperiod2.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod2.Checked = True
        Me.Pperiod2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod2, CType(2, Short))
        Me.Pperiod2.Location = New System.Drawing.Point(369, 18)
        Me.Pperiod2.Name = "Pperiod2"
        Me.Pperiod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod2.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod2.TabIndex = 5
        Me.Pperiod2.Text = "Δώρο Χριστουγέννων"
        Me.Pperiod2.UseVisualStyleBackColor = False
        '
        'Pperiod1
        '
        Me.Pperiod1.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod1.Checked = True
        Me.Pperiod1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod1, CType(1, Short))
        Me.Pperiod1.Location = New System.Drawing.Point(186, 18)
        Me.Pperiod1.Name = "Pperiod1"
        Me.Pperiod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod1.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod1.TabIndex = 4
        Me.Pperiod1.Text = "Δώρο Πάσχα"
        Me.Pperiod1.UseVisualStyleBackColor = False
        '
        'Pperiod0
        '
        Me.Pperiod0.BackColor = System.Drawing.SystemColors.Control
        Me.Pperiod0.Checked = True
        Me.Pperiod0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pperiod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Pperiod0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Pperiod.SetIndex(Me.Pperiod0, CType(0, Short))
        Me.Pperiod0.Location = New System.Drawing.Point(3, 18)
        Me.Pperiod0.Name = "Pperiod0"
        Me.Pperiod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pperiod0.Size = New System.Drawing.Size(178, 18)
        Me.Pperiod0.TabIndex = 3
        Me.Pperiod0.Text = "Τακτικές"
        Me.Pperiod0.UseVisualStyleBackColor = False
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(671, 25)
        Me.Tools.TabIndex = 17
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
        Me.Button2.ToolTipText = "Εκτυπωτής"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Έξοδος"
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(276, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 16
        Me.Cepon.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 66)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 14
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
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
        Me.Lbl0.TabIndex = 18
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Cust1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(671, 171)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.ApodFrm)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "Cust1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Mισθοδοτική Κατάσταση"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApodFrm.ResumeLayout(False)
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
End Class
