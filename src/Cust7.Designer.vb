<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Cust7
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public WithEvents Mon As System.Windows.Forms.TextBox
    Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button5 As System.Windows.Forms.ToolStripButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Cust7))
        Me.Mon = New System.Windows.Forms.TextBox
        Me.Etos = New System.Windows.Forms.TextBox
        Me.Find = New System.Windows.Forms.PictureBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.Button5 = New System.Windows.Forms.ToolStripButton
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Mon
        '
        Me.Mon.AcceptsReturn = True
        Me.Mon.BackColor = System.Drawing.SystemColors.Window
        Me.Mon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.Location = New System.Drawing.Point(201, 65)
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
        Me.Etos.Location = New System.Drawing.Point(157, 65)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 1
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(137, 45)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 28
        Me.Find.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(157, 45)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(259, 45)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(393, 18)
        Me.Cepon.TabIndex = 26
        Me.Cepon.UseMnemonic = False
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl3.Location = New System.Drawing.Point(2, 64)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(130, 18)
        Me.Lbl3.TabIndex = 29
        Me.Lbl3.Text = "Ετος/Μήνας:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl0.Location = New System.Drawing.Point(2, 45)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(130, 18)
        Me.Lbl0.TabIndex = 27
        Me.Lbl0.Text = "Από Εταιρεία:"
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(654, 25)
        Me.Tools.TabIndex = 30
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
        Me.Button3.ToolTipText = "Αρχείο"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 22)
        Me.Button4.Text = "ToolStripButton1"
        Me.Button4.ToolTipText = "Ηλεκτρονική Αποστολή"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 22)
        Me.Button5.Text = "ToolStripButton1"
        Me.Button5.ToolTipText = "Εξοδος"
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Cust7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(654, 86)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Mon)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl0)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "Cust7"
        Me.Text = "Αναλυτικό Πίνακας Παρακρατούμεννων Φόρων"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
