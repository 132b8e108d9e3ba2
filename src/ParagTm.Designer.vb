<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ParagTm
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()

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
    Public WithEvents TmCod2 As System.Windows.Forms.TextBox
    Public WithEvents Find1 As System.Windows.Forms.PictureBox
    Public WithEvents TmCod1 As System.Windows.Forms.TextBox
    Public WithEvents Find0 As System.Windows.Forms.PictureBox
    Public WithEvents TmCod0 As System.Windows.Forms.TextBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Mon0 As System.Windows.Forms.TextBox
    Public WithEvents Mon1 As System.Windows.Forms.TextBox
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents ProBar As System.Windows.Forms.ProgressBar
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents TmPer1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents TmPer0 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TmCod As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents TmPer As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ParagTm))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.TmCod2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.TmCod1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.TmCod0 = New System.Windows.Forms.TextBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.Mon0 = New System.Windows.Forms.TextBox()
        Me.Mon1 = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.ProBar = New System.Windows.Forms.ProgressBar()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.TmPer1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TmPer0 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TmCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.TmPer = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TmPer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TmCod2
        '
        Me.TmCod2.AcceptsReturn = True
        Me.TmCod2.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod2, CType(2, Short))
        Me.TmCod2.Location = New System.Drawing.Point(138, 108)
        Me.TmCod2.MaxLength = 4
        Me.TmCod2.Name = "TmCod2"
        Me.TmCod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod2.Size = New System.Drawing.Size(40, 15)
        Me.TmCod2.TabIndex = 3
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(119, 87)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 9
        Me.Find1.TabStop = False
        '
        'TmCod1
        '
        Me.TmCod1.AcceptsReturn = True
        Me.TmCod1.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod1, CType(1, Short))
        Me.TmCod1.Location = New System.Drawing.Point(138, 87)
        Me.TmCod1.MaxLength = 4
        Me.TmCod1.Name = "TmCod1"
        Me.TmCod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod1.Size = New System.Drawing.Size(40, 15)
        Me.TmCod1.TabIndex = 2
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(119, 66)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 8
        Me.Find0.TabStop = False
        '
        'TmCod0
        '
        Me.TmCod0.AcceptsReturn = True
        Me.TmCod0.BackColor = System.Drawing.SystemColors.Window
        Me.TmCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TmCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TmCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TmCod.SetIndex(Me.TmCod0, CType(0, Short))
        Me.TmCod0.Location = New System.Drawing.Point(138, 66)
        Me.TmCod0.MaxLength = 4
        Me.TmCod0.Name = "TmCod0"
        Me.TmCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmCod0.Size = New System.Drawing.Size(40, 15)
        Me.TmCod0.TabIndex = 1
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(138, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(94, 15)
        Me.Ccode.TabIndex = 0
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(138, 129)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 4
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(186, 129)
        Me.Mon0.MaxLength = 2
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 5
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(212, 129)
        Me.Mon1.MaxLength = 2
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 6
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(631, 43)
        Me.Tools.TabIndex = 7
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
        Me.Button1.ToolTipText = "Ανάπτυξη Προγράμματος"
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
        Me.Button2.ToolTipText = "Εξοδος"
        '
        'ProBar
        '
        Me.ProBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProBar.Location = New System.Drawing.Point(0, 149)
        Me.ProBar.Name = "ProBar"
        Me.ProBar.Size = New System.Drawing.Size(631, 20)
        Me.ProBar.TabIndex = 18
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 108)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(113, 18)
        Me.Lbl4.TabIndex = 17
        Me.Lbl4.Text = "Μάσκα:"
        '
        'TmPer1
        '
        Me.TmPer1.BackColor = System.Drawing.SystemColors.Window
        Me.TmPer1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmPer1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmPer.SetIndex(Me.TmPer1, CType(1, Short))
        Me.TmPer1.Location = New System.Drawing.Point(234, 87)
        Me.TmPer1.Name = "TmPer1"
        Me.TmPer1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmPer1.Size = New System.Drawing.Size(197, 18)
        Me.TmPer1.TabIndex = 16
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 87)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(113, 18)
        Me.Lbl2.TabIndex = 15
        Me.Lbl2.Text = "Έως Τμήμα:"
        '
        'TmPer0
        '
        Me.TmPer0.BackColor = System.Drawing.SystemColors.Window
        Me.TmPer0.Cursor = System.Windows.Forms.Cursors.Default
        Me.TmPer0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TmPer.SetIndex(Me.TmPer0, CType(0, Short))
        Me.TmPer0.Location = New System.Drawing.Point(234, 66)
        Me.TmPer0.Name = "TmPer0"
        Me.TmPer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TmPer0.Size = New System.Drawing.Size(197, 18)
        Me.TmPer0.TabIndex = 14
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 66)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(113, 18)
        Me.Lbl0.TabIndex = 13
        Me.Lbl0.Text = "Από Τμήμα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 45)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(113, 18)
        Me.Lbl1.TabIndex = 12
        Me.Lbl1.Text = "Εταιρεία:  "
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(234, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 11
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 129)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(113, 18)
        Me.Lbl3.TabIndex = 10
        Me.Lbl3.Text = "Διάστημα:"
        '
        'ParagTm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(631, 169)
        Me.Controls.Add(Me.TmCod2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.TmCod1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.TmCod0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.ProBar)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.TmPer1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TmPer0)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "ParagTm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ανάπτυξη Αυτόματων Προγραμμάτων Εργασίας"
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmCod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TmPer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As ToolStripButton
    Friend WithEvents Button2 As ToolStripButton
#End Region
End Class
