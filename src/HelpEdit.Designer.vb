<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public ComDlgFont As System.Windows.Forms.FontDialog
    Public ComDlgColor As System.Windows.Forms.ColorDialog
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents Rhelp As System.Windows.Forms.RichTextBox

    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents TxtLbl As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ComDlgFont = New System.Windows.Forms.FontDialog()
        Me.ComDlgColor = New System.Windows.Forms.ColorDialog()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Button5 = New System.Windows.Forms.ToolStripButton()
        Me.Button6 = New System.Windows.Forms.ToolStripButton()
        Me.Button7 = New System.Windows.Forms.ToolStripButton()
        Me.Button8 = New System.Windows.Forms.ToolStripButton()
        Me.Rhelp = New System.Windows.Forms.RichTextBox()
        Me.TxtLbl = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Txtlbl0 = New System.Windows.Forms.TextBox()
        Me.TxtLbl1 = New System.Windows.Forms.TextBox()
        Me.TxtLbl2 = New System.Windows.Forms.TextBox()
        Me.Rwidth = New System.Windows.Forms.ComboBox()
        Me.Rsize = New System.Windows.Forms.ComboBox()
        Me.Ralign = New System.Windows.Forms.ComboBox()
        Me.Tools.SuspendLayout()
        CType(Me.TxtLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(850, 25)
        Me.Tools.TabIndex = 0
        '
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Άνοιγμα"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(23, 22)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Αποθήκευση"
        '
        'Button3
        '
        Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(23, 22)
        Me.Button3.Text = "ToolStripButton3"
        Me.Button3.ToolTipText = "Γραμματοσειρές"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(23, 22)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Έντονη"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(23, 22)
        Me.Button5.Text = "ToolStripButton5"
        Me.Button5.ToolTipText = "Πλάγια"
        '
        'Button6
        '
        Me.Button6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(23, 22)
        Me.Button6.Text = "ToolStripButton6"
        Me.Button6.ToolTipText = "Υπογραμμισμένη"
        '
        'Button7
        '
        Me.Button7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(23, 22)
        Me.Button7.Text = "ToolStripButton7"
        Me.Button7.ToolTipText = "Χρώματα"
        '
        'Button8
        '
        Me.Button8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(23, 22)
        Me.Button8.Text = "ToolStripButton8"
        Me.Button8.ToolTipText = "Εξοδος"
        '
        'Rhelp
        '
        Me.Rhelp.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Rhelp.Location = New System.Drawing.Point(3, 45)
        Me.Rhelp.Name = "Rhelp"
        Me.Rhelp.Size = New System.Drawing.Size(845, 562)
        Me.Rhelp.TabIndex = 6
        Me.Rhelp.Text = ""
        '
        'Txtlbl0
        '
        Me.Txtlbl0.Location = New System.Drawing.Point(279, 3)
        Me.Txtlbl0.Name = "Txtlbl0"
        Me.Txtlbl0.Size = New System.Drawing.Size(85, 22)
        Me.Txtlbl0.TabIndex = 7
        Me.Txtlbl0.Text = "Στοίχιση:"
        '
        'TxtLbl1
        '
        Me.TxtLbl1.Location = New System.Drawing.Point(462, 3)
        Me.TxtLbl1.Name = "TxtLbl1"
        Me.TxtLbl1.Size = New System.Drawing.Size(85, 22)
        Me.TxtLbl1.TabIndex = 8
        Me.TxtLbl1.Text = "Μέγεθος:"
        '
        'TxtLbl2
        '
        Me.TxtLbl2.Location = New System.Drawing.Point(645, 3)
        Me.TxtLbl2.Name = "TxtLbl2"
        Me.TxtLbl2.Size = New System.Drawing.Size(85, 22)
        Me.TxtLbl2.TabIndex = 9
        Me.TxtLbl2.Text = "Πλάτος:"
        '
        'Rwidth
        '
        Me.Rwidth.FormattingEnabled = True
        Me.Rwidth.Location = New System.Drawing.Point(736, 3)
        Me.Rwidth.Name = "Rwidth"
        Me.Rwidth.Size = New System.Drawing.Size(86, 24)
        Me.Rwidth.TabIndex = 10
        '
        'Rsize
        '
        Me.Rsize.FormattingEnabled = True
        Me.Rsize.Items.AddRange(New Object() {"5", "6", "8", "9", "10", "11", "12", "14", "16", "18", "20", "22", "24", "26", "28"})
        Me.Rsize.Location = New System.Drawing.Point(553, 3)
        Me.Rsize.Name = "Rsize"
        Me.Rsize.Size = New System.Drawing.Size(86, 24)
        Me.Rsize.TabIndex = 11
        '
        'Ralign
        '
        Me.Ralign.FormattingEnabled = True
        Me.Ralign.Items.AddRange(New Object() {"Αριστερά", "Δεξιά", "Κέντρο"})
        Me.Ralign.Location = New System.Drawing.Point(370, 3)
        Me.Ralign.Name = "Ralign"
        Me.Ralign.Size = New System.Drawing.Size(86, 24)
        Me.Ralign.TabIndex = 12
        '
        'HelpEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(850, 609)
        Me.Controls.Add(Me.Ralign)
        Me.Controls.Add(Me.Rsize)
        Me.Controls.Add(Me.Rwidth)
        Me.Controls.Add(Me.TxtLbl2)
        Me.Controls.Add(Me.TxtLbl1)
        Me.Controls.Add(Me.Txtlbl0)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Rhelp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Καταχώριση Κειμένου Βοήθειας"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.TxtLbl, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Txtlbl0 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLbl1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtLbl2 As System.Windows.Forms.TextBox
    Friend WithEvents Rwidth As System.Windows.Forms.ComboBox
    Friend WithEvents Rsize As System.Windows.Forms.ComboBox
    Friend WithEvents Ralign As System.Windows.Forms.ComboBox
End Class
