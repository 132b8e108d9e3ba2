<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HelpShow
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
    Public WithEvents WebBr As System.Windows.Forms.WebBrowser
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents HlpTool As System.Windows.Forms.ToolStrip
    Public WithEvents Rhelp As System.Windows.Forms.RichTextBox
    Public WithEvents WinMed As AxWMPLib.AxWindowsMediaPlayer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(HelpShow))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WebBr = New System.Windows.Forms.WebBrowser()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.HlpTool = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.VideoLbl = New System.Windows.Forms.ToolStripTextBox()
        Me.VideoEpil = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.Rhelp = New System.Windows.Forms.RichTextBox()
        Me.WinMed = New AxWMPLib.AxWindowsMediaPlayer()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.HlpTool.SuspendLayout()
        CType(Me.WinMed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WebBr
        '
        Me.WebBr.Location = New System.Drawing.Point(267, 327)
        Me.WebBr.Name = "WebBr"
        Me.WebBr.Size = New System.Drawing.Size(103, 64)
        Me.WebBr.TabIndex = 5
        Me.WebBr.Visible = False
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ImgLst.Images.SetKeyName(0, "")
        '
        'HlpTool
        '
        Me.HlpTool.ImageList = Me.ImgLst
        Me.HlpTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.VideoLbl, Me.VideoEpil, Me.ToolStripButton1})
        Me.HlpTool.Location = New System.Drawing.Point(0, 0)
        Me.HlpTool.Name = "HlpTool"
        Me.HlpTool.Size = New System.Drawing.Size(832, 25)
        Me.HlpTool.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 22)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Video"
        '
        'VideoLbl
        '
        Me.VideoLbl.Name = "VideoLbl"
        Me.VideoLbl.Size = New System.Drawing.Size(100, 25)
        Me.VideoLbl.Text = "Επιλογή Video:"
        '
        'VideoEpil
        '
        Me.VideoEpil.Name = "VideoEpil"
        Me.VideoEpil.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'Rhelp
        '
        Me.Rhelp.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Rhelp.Location = New System.Drawing.Point(3, 45)
        Me.Rhelp.Name = "Rhelp"
        Me.Rhelp.ReadOnly = True
        Me.Rhelp.Size = New System.Drawing.Size(835, 525)
        Me.Rhelp.TabIndex = 0
        Me.Rhelp.Text = ""
        '
        'WinMed
        '
        Me.WinMed.Enabled = True
        Me.WinMed.Location = New System.Drawing.Point(0, 45)
        Me.WinMed.Name = "WinMed"
        Me.WinMed.OcxState = CType(resources.GetObject("WinMed.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WinMed.Size = New System.Drawing.Size(829, 525)
        Me.WinMed.TabIndex = 2
        Me.WinMed.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.DarkGray
        '
        'HelpShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(832, 564)
        Me.Controls.Add(Me.WebBr)
        Me.Controls.Add(Me.HlpTool)
        Me.Controls.Add(Me.Rhelp)
        Me.Controls.Add(Me.WinMed)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "HelpShow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Οθόνη Βοήθειας"
        Me.HlpTool.ResumeLayout(False)
        Me.HlpTool.PerformLayout()
        CType(Me.WinMed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents VideoLbl As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents VideoEpil As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
#End Region
End Class
