<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ErgAutoSrch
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Grd As AxMSFlexGridLib.AxMSFlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgAutoSrch))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Grd = New AxMSFlexGridLib.AxMSFlexGrid()
        Me.Tools.SuspendLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tools
        '
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.Button6, Me.Button7, Me.Button8, Me.Button9, Me.Button10, Me.Button11})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(569, 25)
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
        'ImgLst
        '
        Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        '
        'Grd
        '
        Me.Grd.Location = New System.Drawing.Point(0, 36)
        Me.Grd.Name = "Grd"
        Me.Grd.OcxState = CType(resources.GetObject("Grd.OcxState"), System.Windows.Forms.AxHost.State)
        Me.Grd.Size = New System.Drawing.Size(570, 293)
        Me.Grd.TabIndex = 1
        '
        'ErgAutoSrch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(569, 333)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.Grd)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "ErgAutoSrch"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Αυτοκίνητα/Τεκμαρτά Ενοίκια Εργαζομένων"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.Grd, System.ComponentModel.ISupportInitialize).EndInit()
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
End Class
