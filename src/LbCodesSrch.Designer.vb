<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class LbCodesSrch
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
	Public WithEvents SrchTxt As System.Windows.Forms.TextBox
	Public WithEvents IdxCod As System.Windows.Forms.ComboBox
	Public WithEvents Grd As AxMSFlexGridLib.AxMSFlexGrid
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCodesSrch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SrchTxt = New System.Windows.Forms.TextBox
        Me.IdxCod = New System.Windows.Forms.ComboBox
        Me.Grd = New AxMSFlexGridLib.AxMSFlexGrid
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip
        Me.Button1 = New System.Windows.Forms.ToolStripButton
        Me.Button2 = New System.Windows.Forms.ToolStripButton
        Me.Button3 = New System.Windows.Forms.ToolStripButton
        Me.Button4 = New System.Windows.Forms.ToolStripButton
        Me.Button5 = New System.Windows.Forms.ToolStripButton
        Me.Button6 = New System.Windows.Forms.ToolStripButton
        Me.Button7 = New System.Windows.Forms.ToolStripButton
        Me.Button8 = New System.Windows.Forms.ToolStripButton
        Me.Button9 = New System.Windows.Forms.ToolStripButton
        Me.Button10 = New System.Windows.Forms.ToolStripButton
        Me.Button11 = New System.Windows.Forms.ToolStripButton
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tools.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SrchTxt
        '
        Me.SrchTxt.AcceptsReturn = True
        Me.SrchTxt.BackColor = System.Drawing.SystemColors.Window
        Me.SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SrchTxt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SrchTxt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SrchTxt.Location = New System.Drawing.Point(98, 335)
        Me.SrchTxt.MaxLength = 10
        Me.SrchTxt.Name = "SrchTxt"
        Me.SrchTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SrchTxt.Size = New System.Drawing.Size(100, 15)
        Me.SrchTxt.TabIndex = 0
        '
        'IdxCod
        '
        Me.IdxCod.BackColor = System.Drawing.SystemColors.Window
        Me.IdxCod.Cursor = System.Windows.Forms.Cursors.Default
        Me.IdxCod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IdxCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IdxCod.Items.AddRange(New Object() {"Περιγραφή", "Κωδικός"})
        Me.IdxCod.Location = New System.Drawing.Point(304, 334)
        Me.IdxCod.Name = "IdxCod"
        Me.IdxCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdxCod.Size = New System.Drawing.Size(106, 24)
        Me.IdxCod.TabIndex = 1
        '
        'Grd
        '
        Me.Grd.Location = New System.Drawing.Point(0, 33)
        Me.Grd.Name = "Grd"
        Me.Grd.OcxState = CType(resources.GetObject("Grd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grd.Size = New System.Drawing.Size(597, 296)
        Me.Grd.TabIndex = 1
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(600, 25)
        Me.Tools.TabIndex = 0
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
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(5, 335)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(88, 20)
        Me.Lbl0.TabIndex = 5
        Me.Lbl0.Text = "Περιγραφή:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(202, 335)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(97, 20)
        Me.Lbl1.TabIndex = 3
        Me.Lbl1.Text = "Ταξινόμηση:"
        '
        'LbCodesSrch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(600, 359)
        Me.Controls.Add(Me.SrchTxt)
        Me.Controls.Add(Me.IdxCod)
        Me.Controls.Add(Me.Grd)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "LbCodesSrch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Πινάκων"
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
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
#End Region 
End Class
