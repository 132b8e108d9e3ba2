<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KadSrch
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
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
	Public WithEvents Hscr As System.Windows.Forms.HScrollBar
	Public WithEvents SrchTxt As System.Windows.Forms.TextBox
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Grd As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KadSrch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Hscr = New System.Windows.Forms.HScrollBar()
        Me.SrchTxt = New System.Windows.Forms.TextBox()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Grd = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.Tools = New System.Windows.Forms.ToolStrip()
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
        Me.Button11 = New System.Windows.Forms.ToolStripButton()
        Me.Lbl = New System.Windows.Forms.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        Me.SuspendLayout()
        '
        'Hscr
        '
        Me.Hscr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Hscr.LargeChange = 2657
        Me.Hscr.Location = New System.Drawing.Point(114, 338)
        Me.Hscr.Maximum = 29226
        Me.Hscr.Name = "Hscr"
        Me.Hscr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hscr.Size = New System.Drawing.Size(538, 19)
        Me.Hscr.SmallChange = 2657
        Me.Hscr.TabIndex = 3
        Me.Hscr.TabStop = True
        '
        'SrchTxt
        '
        Me.SrchTxt.AcceptsReturn = True
        Me.SrchTxt.BackColor = System.Drawing.SystemColors.Window
        Me.SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SrchTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SrchTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SrchTxt.Location = New System.Drawing.Point(71, 339)
        Me.SrchTxt.MaxLength = 4
        Me.SrchTxt.Name = "SrchTxt"
        Me.SrchTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrchTxt.Size = New System.Drawing.Size(40, 15)
        Me.SrchTxt.TabIndex = 0
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Grd
        '
        Me.Grd.Location = New System.Drawing.Point(3, 36)
        Me.Grd.Name = "Grd"
        Me.Grd.OcxState = CType(resources.GetObject("Grd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grd.Size = New System.Drawing.Size(670, 293)
        Me.Grd.TabIndex = 0
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(652, 25)
        Me.Tools.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Επιλογή"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Εισαγωγή"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Μεταβολή"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 22)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Διαγραφή"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 22)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Εκτύπωση"
        '
        'Button6
        '
        Me.Button6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 22)
        Me.Button6.Text = "ToolStripButton6"
        Me.Button6.ToolTipText = "Αντιγραφή"
        '
        'Button7
        '
        Me.Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 22)
        Me.Button7.Text = "ToolStripButton7"
        Me.Button7.ToolTipText = "Προηγούμενη σελίδα"
        '
        'Button8
        '
        Me.Button8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 22)
        Me.Button8.Text = "ToolStripButton8"
        Me.Button8.ToolTipText = "Προηγούμενη εγγραφή"
        '
        'Button9
        '
        Me.Button9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(23, 22)
        Me.Button9.Text = "ToolStripButton9"
        Me.Button9.ToolTipText = "Επόμενη εγγραφή"
        '
        'Button10
        '
        Me.Button10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(23, 22)
        Me.Button10.Text = "ToolStripButton10"
        Me.Button10.ToolTipText = "Επόμενη σελίδα"
        '
        'Button11
        '
        Me.Button11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(23, 22)
        Me.Button11.Text = "ToolStripButton11"
        Me.Button11.ToolTipText = "Εξοδος"
        '
        'Lbl
        '
        Me.Lbl.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.Location = New System.Drawing.Point(0, 339)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl.Size = New System.Drawing.Size(65, 20)
        Me.Lbl.TabIndex = 2
        Me.Lbl.Text = "Κ.Α.Δ.:"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'KadSrch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(652, 357)
        Me.Controls.Add(Me.Hscr)
        Me.Controls.Add(Me.SrchTxt)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "KadSrch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αρχείο Κ.Α.Δ. IKA"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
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
	Friend WithEvents Button11 As System.Windows.Forms.ToolStripButton
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
#End Region
End Class
