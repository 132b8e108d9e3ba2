<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DelKin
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
	Public WithEvents Mon1 As System.Windows.Forms.TextBox
	Public WithEvents Mon0 As System.Windows.Forms.TextBox
	Public WithEvents Etos As System.Windows.Forms.TextBox
	Public WithEvents Apod As System.Windows.Forms.ComboBox
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents Ccode As System.Windows.Forms.TextBox
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Cepon As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DelKin))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Mon1 = New System.Windows.Forms.TextBox
		Me.Mon0 = New System.Windows.Forms.TextBox
		Me.Etos = New System.Windows.Forms.TextBox
		Me.Apod = New System.Windows.Forms.ComboBox
		Me.Find = New System.Windows.Forms.PictureBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.ImgLst = New System.Windows.Forms.ImageList(components)
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Mon1.AcceptsReturn = True
		Me.Mon1.BackColor = System.Drawing.SystemColors.Window
		Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Mon1, CType(1, Short))
		Me.Mon1.Location = New System.Drawing.Point(246, 67)
		Me.Mon1.MaxLength = 4
		Me.Mon1.Name = "Mon1"
		Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon1.Size = New System.Drawing.Size(20, 15)
		Me.Mon1.TabIndex = 3
		Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Mon0.AcceptsReturn = True
		Me.Mon0.BackColor = System.Drawing.SystemColors.Window
		Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Mon.SetIndex(Mon0, CType(0, Short))
		Me.Mon0.Location = New System.Drawing.Point(220, 67)
		Me.Mon0.MaxLength = 4
		Me.Mon0.Name = "Mon0"
		Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Mon0.Size = New System.Drawing.Size(20, 15)
		Me.Mon0.TabIndex = 2
		Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Etos.AcceptsReturn = True
		Me.Etos.BackColor = System.Drawing.SystemColors.Window
		Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Etos.Location = New System.Drawing.Point(174, 67)
		Me.Etos.MaxLength = 4
		Me.Etos.Name = "Etos"
		Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Etos.Size = New System.Drawing.Size(40, 15)
		Me.Etos.TabIndex = 1
		Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.Apod.BackColor = System.Drawing.SystemColors.Window
		Me.Apod.Cursor = System.Windows.Forms.Cursors.Default
		Me.Apod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Apod.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Apod.Items.AddRange(New Object(){"Τακτικές", "Δώρο Πάσχα", "Δώρο Χριστουγέννων", "Επίδομα Αδείας", "Αποζημίωση Αδείας", "Αποζημίωση Απόλυσης", "Αδεια Ληφθείσα", "Μη Ληφθείσα Αδεια", "Αναδρομικά", "ΤΑ Ειδ.Σκοπου", "ΔΠ Ειδ.Σκοπου", "ΔΧ Ειδ.Σκοπου", "Ολες"})
		Me.Apod.Location = New System.Drawing.Point(174, 86)
		Me.Apod.Name = "Apod"
		Me.Apod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Apod.Size = New System.Drawing.Size(177, 24)
		Me.Apod.TabIndex = 4
		Me.Find.BackColor = System.Drawing.SystemColors.Control
		Me.Find.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
		Me.Find.Location = New System.Drawing.Point(155, 45)
		Me.Find.Name = "Find"
		Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find.Size = New System.Drawing.Size(16, 16)
		Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find.TabIndex = 6
		Me.Find.TabStop = False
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
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.Button1, Me.Button2})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(672, 43)
		Me.Tools.TabIndex = 5
		Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
		Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(40, 40)
		Me.Button1.Text = "ToolStripButton1"
		Me.Button1.ToolTipText = "Διαγραφή"
		Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(40, 40)
		Me.Button2.Text = "ToolStripButton2"
		Me.Button2.ToolTipText = "Εξοδος"
		Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Lbl4, CType(4, Short))
		Me.Lbl4.Location = New System.Drawing.Point(3, 89)
		Me.Lbl4.Name = "Lbl4"
		Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl4.Size = New System.Drawing.Size(149, 18)
		Me.Lbl4.TabIndex = 10
		Me.Lbl4.Text = "Είδος Αποδοχών:"
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 67)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(149, 18)
		Me.Lbl3.TabIndex = 9
		Me.Lbl3.Text = "Χρονικό Διάστημα:"
		Me.Cepon.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.Location = New System.Drawing.Point(276, 45)
		Me.Cepon.Name = "Cepon"
		Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon.Size = New System.Drawing.Size(393, 18)
		Me.Cepon.TabIndex = 8
		Me.Cepon.UseMnemonic = False
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 45)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(149, 18)
		Me.Lbl0.TabIndex = 7
		Me.Lbl0.Text = "Εταιρεία:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(672, 110)
		Me.Controls.Add(Mon1)
		Me.Controls.Add(Mon0)
		Me.Controls.Add(Etos)
		Me.Controls.Add(Apod)
		Me.Controls.Add(Find)
		Me.Controls.Add(Ccode)
		Me.Controls.Add(Tools)
		Me.Controls.Add(Lbl4)
		Me.Controls.Add(Lbl3)
		Me.Controls.Add(Cepon)
		Me.Controls.Add(Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.Name = "DelKin"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Διαγραφή κινήσεων μισθοδοσίας"
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
#End Region 
End Class
