<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BackAna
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
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Public WithEvents ImgLst As System.Windows.Forms.ImageList
    Public WithEvents Tools As System.Windows.Forms.ToolStrip
    Public WithEvents WinSock As AxMSWinsockLib.AxWinsock
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BackAna))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.Tools = New System.Windows.Forms.ToolStrip()
        Me.Button1 = New System.Windows.Forms.ToolStripButton()
        Me.Button2 = New System.Windows.Forms.ToolStripButton()
        Me.WinSock = New AxMSWinsockLib.AxWinsock()
        Me.WebControl1 = New EO.WinForm.WebControl()
        Me.WebView = New EO.WebBrowser.WebView()
        Me.Tools.SuspendLayout()
        CType(Me.WinSock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgBar
        '
        Me.ProgBar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgBar.Location = New System.Drawing.Point(0, 39)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(426, 20)
        Me.ProgBar.TabIndex = 0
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
        Me.Tools.AutoSize = False
        Me.Tools.ImageList = Me.ImgLst
        Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2})
        Me.Tools.Location = New System.Drawing.Point(0, 0)
        Me.Tools.Name = "Tools"
        Me.Tools.Size = New System.Drawing.Size(426, 39)
        Me.Tools.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.AutoSize = False
        Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(36, 36)
        Me.Button1.Text = "ToolStripButton1"
        Me.Button1.ToolTipText = "Φύλαξη"
        '
        'Button2
        '
        Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 36)
        Me.Button2.Text = "ToolStripButton2"
        Me.Button2.ToolTipText = "Εξοδος"
        '
        'WinSock
        '
        Me.WinSock.Enabled = True
        Me.WinSock.Location = New System.Drawing.Point(216, 66)
        Me.WinSock.Name = "WinSock"
        Me.WinSock.OcxState = CType(resources.GetObject("WinSock.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WinSock.Size = New System.Drawing.Size(28, 28)
        Me.WinSock.TabIndex = 2
        '
        'WebControl1
        '
        Me.WebControl1.BackColor = System.Drawing.Color.White
        Me.WebControl1.Location = New System.Drawing.Point(387, 2)
        Me.WebControl1.Name = "WebControl1"
        Me.WebControl1.Size = New System.Drawing.Size(38, 33)
        Me.WebControl1.TabIndex = 3
        Me.WebControl1.Text = "WebCtrl"
        Me.WebControl1.WebView = Me.WebView
        '
        'WebView
        '
        Me.WebView.InputMsgFilter = Nothing
        Me.WebView.ObjectForScripting = Nothing
        Me.WebView.Title = Nothing
        '
        'BackAna
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(426, 59)
        Me.Controls.Add(Me.WebControl1)
        Me.Controls.Add(Me.ProgBar)
        Me.Controls.Add(Me.Tools)
        Me.Controls.Add(Me.WinSock)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BackAna"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Backup στην Welberex"
        Me.Tools.ResumeLayout(False)
        Me.Tools.PerformLayout()
        CType(Me.WinSock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents WebControl1 As EO.WinForm.WebControl
    Friend WithEvents WebView As EO.WebBrowser.WebView
End Class
