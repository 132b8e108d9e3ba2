<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class InterLinks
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As ToolTip
    Public WithEvents WebBr1 As System.Windows.Forms.WebBrowser
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Public ComDlgOpen As OpenFileDialog
    Public ComDlgSave As SaveFileDialog
    Public ComDlgFont As FontDialog
    Public ComDlgColor As ColorDialog
    Public ComDlgPrint As PrintDialog
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterLinks))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WebBr1 = New System.Windows.Forms.WebBrowser()
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.Button3 = New System.Windows.Forms.ToolStripButton()
        Me.Button4 = New System.Windows.Forms.ToolStripButton()
        Me.Button5 = New System.Windows.Forms.ToolStripButton()
        Me.EntEpil = New System.Windows.Forms.ToolStripComboBox()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ComDlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.ComDlgFont = New System.Windows.Forms.FontDialog()
        Me.ComDlgColor = New System.Windows.Forms.ColorDialog()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.WebBr = New AxSHDocVw.AxWebBrowser()
        Me.Tools.SuspendLayout()
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBr1
        '
        Me.WebBr1.Location = New System.Drawing.Point(0, 42)
        Me.WebBr1.Name = "WebBr1"
        Me.WebBr1.Size = New System.Drawing.Size(514, 337)
        Me.WebBr1.TabIndex = 1
        '
        'Tools
        '
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3, Me.Button4, Me.Button5, Me.EntEpil})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(519, 43)
        Me.Tools.TabIndex = 2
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
        Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 40)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Προηγούμενη σελίδα"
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
        Me.Button2.ToolTipText = "Επόμενη σελίδα"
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
        Me.Button3.ToolTipText = "Refresh"
        '
        'Button4
        '
        Me.Button4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 40)
        Me.Button4.Text = "ToolStripButton4"
        Me.Button4.ToolTipText = "Εκτυπωτής"
        '
        'Button5
        '
        Me.Button5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 40)
        Me.Button5.Text = "ToolStripButton1"
        Me.Button5.ToolTipText = "Έξοδος"
        '
        'EntEpil
        '
        Me.EntEpil.Items.AddRange(New Object() {"Σύνδεση με Contoso", "Σύνδεση με ΕΦΚΑ", "Σύνδεση με TaxisNet", "Συλ.Συμβάσεις Εργασίας", "Φορολογική Βάση", "Αναζήτηση ΟΣΥΚ ΙΚΑ", "Εργατικά Θέματα", "Ασφαλιστικά Θέματα", "Ερωτήσεις-Απαντήσεις Ergasia", "Ελάτε στο γραφείο μας", "Ενδεικτικοί πελάτες Contoso", "Επικοινωνία με Contoso", "Online συμπληρωση δήλωσης Ν.105"})
        Me.EntEpil.Name = "EntEpil"
        Me.EntEpil.Size = New System.Drawing.Size(255, 43)
        Me.EntEpil.Text = "EntEpil"
        '
        'WebBr
        '
        Me.WebBr.Enabled = True
        Me.WebBr.Location = New System.Drawing.Point(0, 36)
        Me.WebBr.OcxState = CType(resources.GetObject("WebBr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr.Size = New System.Drawing.Size(514, 337)
        Me.WebBr.TabIndex = 672
        '
        'InterLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(519, 384)
        Me.Controls.Add(Me.WebBr)
        Me.Controls.Add(Me.WebBr1)
        Me.Controls.Add(Me.Tools)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 30)
        Me.Name = "InterLinks"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Σύνδεση με χρήσιμα internet links"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button4 As System.Windows.Forms.ToolStripButton
	Friend WithEvents EntEpil As System.Windows.Forms.ToolStripComboBox
	Friend WithEvents Button5 As System.Windows.Forms.ToolStripButton
	Friend WithEvents WebBr As AxSHDocVw.AxWebBrowser
End Class
