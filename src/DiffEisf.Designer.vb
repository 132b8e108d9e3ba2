<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DiffEisf
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		'Add any initialization after the InitializeComponent() call
		Me.MdiParent = Main
		Main.Show()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public WithEvents Ccode2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Ccode0 As System.Windows.Forms.TextBox
	Public WithEvents Mon0 As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Apod As System.Windows.Forms.ComboBox
	Public WithEvents Mon1 As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Cepon1 As System.Windows.Forms.Label
	Public WithEvents Cepon0 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Ccode As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Cepon As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DiffEisf))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Ccode2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ccode1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode0 = New System.Windows.Forms.TextBox()
        Me.Mon0 = New System.Windows.Forms.TextBox()
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.Apod = New System.Windows.Forms.ComboBox()
        Me.Mon1 = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Cepon1 = New System.Windows.Forms.Label()
        Me.Cepon0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Ccode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Cepon = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Ccode2
        '
        Me.Ccode2.AcceptsReturn = True
        Me.Ccode2.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode2, CType(2, Short))
        Me.Ccode2.Location = New System.Drawing.Point(174, 87)
        Me.Ccode2.MaxLength = 10
        Me.Ccode2.Name = "Ccode2"
        Me.Ccode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode2.Size = New System.Drawing.Size(99, 15)
        Me.Ccode2.TabIndex = 2
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(155, 66)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 8
        Me.Find1.TabStop = False
        '
        'Ccode1
        '
        Me.Ccode1.AcceptsReturn = True
        Me.Ccode1.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode1, CType(1, Short))
        Me.Ccode1.Location = New System.Drawing.Point(174, 66)
        Me.Ccode1.MaxLength = 10
        Me.Ccode1.Name = "Ccode1"
        Me.Ccode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode1.Size = New System.Drawing.Size(99, 15)
        Me.Ccode1.TabIndex = 1
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(155, 45)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 7
        Me.Find0.TabStop = False
        '
        'Ccode0
        '
        Me.Ccode0.AcceptsReturn = True
        Me.Ccode0.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.SetIndex(Me.Ccode0, CType(0, Short))
        Me.Ccode0.Location = New System.Drawing.Point(174, 45)
        Me.Ccode0.MaxLength = 10
        Me.Ccode0.Name = "Ccode0"
        Me.Ccode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode0.Size = New System.Drawing.Size(99, 15)
        Me.Ccode0.TabIndex = 0
        '
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(220, 109)
        Me.Mon0.MaxLength = 4
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 4
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(174, 109)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 3
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Apod
        '
        Me.Apod.BackColor = System.Drawing.SystemColors.Window
        Me.Apod.Cursor = System.Windows.Forms.Cursors.Default
        Me.Apod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Apod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Apod.Items.AddRange(New Object() {"Τακτικές", "Δώρο Πάσχα", "Δώρο Χριστουγέννων", "Επίδομα Αδείας", "Αποζημίωση Αδείας", "Αποζημίωση Απόλυσης", "Αδεια Ληφθείσα", "Μη Ληφθείσα Αδεια", "Αναδρομικά", "Ολες"})
        Me.Apod.Location = New System.Drawing.Point(174, 129)
        Me.Apod.Name = "Apod"
        Me.Apod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Apod.Size = New System.Drawing.Size(192, 24)
        Me.Apod.TabIndex = 6
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(246, 109)
        Me.Mon1.MaxLength = 4
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 5
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.Tools.Size = New System.Drawing.Size(670, 25)
        Me.Tools.TabIndex = 9
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Οθόνη "
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Αντιγραφή"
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
        'Cepon1
        '
        Me.Cepon1.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon1, CType(1, Short))
        Me.Cepon1.Location = New System.Drawing.Point(276, 66)
        Me.Cepon1.Name = "Cepon1"
        Me.Cepon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon1.Size = New System.Drawing.Size(393, 18)
        Me.Cepon1.TabIndex = 16
        Me.Cepon1.UseMnemonic = False
        '
        'Cepon0
        '
        Me.Cepon0.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.SetIndex(Me.Cepon0, CType(0, Short))
        Me.Cepon0.Location = New System.Drawing.Point(276, 45)
        Me.Cepon0.Name = "Cepon0"
        Me.Cepon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon0.Size = New System.Drawing.Size(393, 18)
        Me.Cepon0.TabIndex = 15
        Me.Cepon0.UseMnemonic = False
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
        Me.Lbl2.Size = New System.Drawing.Size(149, 18)
        Me.Lbl2.TabIndex = 14
        Me.Lbl2.Text = "Μάσκα:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 66)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(149, 18)
        Me.Lbl1.TabIndex = 13
        Me.Lbl1.Text = "Έως Εταιρεία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(149, 18)
        Me.Lbl0.TabIndex = 12
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 109)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(149, 18)
        Me.Lbl3.TabIndex = 11
        Me.Lbl3.Text = "Χρονικό Διάστημα:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 132)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(149, 18)
        Me.Lbl4.TabIndex = 10
        Me.Lbl4.Text = "Είδος Αποδοχών:"
        '
        'DiffEisf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(670, 154)
        Me.Controls.Add(Me.Ccode2)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Ccode1)
        Me.Controls.Add(Me.Find0)
        Me.Controls.Add(Me.Ccode0)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Apod)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Cepon1)
        Me.Controls.Add(Me.Cepon0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 23)
        Me.MaximizeBox = False
        Me.Name = "DiffEisf"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαφορές Εισφορών Ι.Κ.Α.-Α.Π.Δ."
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Ccode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cepon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
#End Region
End Class
