<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LbPopUp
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
    Public WithEvents Mnu As Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Mnu = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me.ContMnu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mnu01 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu02 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu03 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu04 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu05 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu06 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu07 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu08 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu09 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu10 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu11 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu12 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu13 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu14 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu15 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu16 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu17 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu18 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu19 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu20 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu21 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu22 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu23 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu24 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu25 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu26 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu27 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu28 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu29 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu30 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu31 = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu32 = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.Mnu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContMnu.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContMnu
        '
        Me.ContMnu.AllowMerge = False
        Me.ContMnu.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ContMnu.ImageScalingSize = New System.Drawing.Size(0, 0)
        Me.ContMnu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu01, Me.Mnu02, Me.Mnu03, Me.Mnu04, Me.Mnu05, Me.Mnu06, Me.Mnu07, Me.Mnu08, Me.Mnu09, Me.Mnu10, Me.Mnu11, Me.Mnu12, Me.Mnu13, Me.Mnu14, Me.Mnu15, Me.Mnu16, Me.Mnu17, Me.Mnu18, Me.Mnu19, Me.Mnu20, Me.Mnu21, Me.Mnu22, Me.Mnu23, Me.Mnu24, Me.Mnu25, Me.Mnu26, Me.Mnu27, Me.Mnu28, Me.Mnu29, Me.Mnu30, Me.Mnu31, Me.Mnu32})
        Me.ContMnu.Name = "ContMnu"
        Me.ContMnu.Size = New System.Drawing.Size(153, 730)
        '
        'Mnu01
        '
        Me.Mnu01.Name = "Mnu01"
        Me.Mnu01.Size = New System.Drawing.Size(152, 22)
        Me.Mnu01.Text = "Mnu01"
        '
        'Mnu02
        '
        Me.Mnu02.Name = "Mnu02"
        Me.Mnu02.Size = New System.Drawing.Size(152, 22)
        Me.Mnu02.Text = "Mnu02"
        '
        'Mnu03
        '
        Me.Mnu03.Name = "Mnu03"
        Me.Mnu03.Size = New System.Drawing.Size(152, 22)
        Me.Mnu03.Text = "Mnu03"
        '
        'Mnu04
        '
        Me.Mnu04.Name = "Mnu04"
        Me.Mnu04.Size = New System.Drawing.Size(152, 22)
        Me.Mnu04.Text = "Mnu04"
        '
        'Mnu05
        '
        Me.Mnu05.Name = "Mnu05"
        Me.Mnu05.Size = New System.Drawing.Size(152, 22)
        Me.Mnu05.Text = "Mnu05"
        '
        'Mnu06
        '
        Me.Mnu06.Name = "Mnu06"
        Me.Mnu06.Size = New System.Drawing.Size(152, 22)
        Me.Mnu06.Text = "Mnu06"
        '
        'Mnu07
        '
        Me.Mnu07.Name = "Mnu07"
        Me.Mnu07.Size = New System.Drawing.Size(152, 22)
        Me.Mnu07.Text = "Mnu07"
        '
        'Mnu08
        '
        Me.Mnu08.Name = "Mnu08"
        Me.Mnu08.Size = New System.Drawing.Size(152, 22)
        Me.Mnu08.Text = "Mnu08"
        '
        'Mnu09
        '
        Me.Mnu09.Name = "Mnu09"
        Me.Mnu09.Size = New System.Drawing.Size(152, 22)
        Me.Mnu09.Text = "Mnu09"
        '
        'Mnu10
        '
        Me.Mnu10.Name = "Mnu10"
        Me.Mnu10.Size = New System.Drawing.Size(152, 22)
        Me.Mnu10.Text = "Mnu10"
        '
        'Mnu11
        '
        Me.Mnu11.Name = "Mnu11"
        Me.Mnu11.Size = New System.Drawing.Size(152, 22)
        Me.Mnu11.Text = "Mnu11"
        '
        'Mnu12
        '
        Me.Mnu12.Name = "Mnu12"
        Me.Mnu12.Size = New System.Drawing.Size(152, 22)
        Me.Mnu12.Text = "Mnu12"
        '
        'Mnu13
        '
        Me.Mnu13.Name = "Mnu13"
        Me.Mnu13.Size = New System.Drawing.Size(152, 22)
        Me.Mnu13.Text = "Mnu13"
        '
        'Mnu14
        '
        Me.Mnu14.Name = "Mnu14"
        Me.Mnu14.Size = New System.Drawing.Size(152, 22)
        Me.Mnu14.Text = "Mnu14"
        '
        'Mnu15
        '
        Me.Mnu15.Name = "Mnu15"
        Me.Mnu15.Size = New System.Drawing.Size(152, 22)
        Me.Mnu15.Text = "Mnu15"
        '
        'Mnu16
        '
        Me.Mnu16.Name = "Mnu16"
        Me.Mnu16.Size = New System.Drawing.Size(152, 22)
        Me.Mnu16.Text = "Mnu16"
        '
        'Mnu17
        '
        Me.Mnu17.Name = "Mnu17"
        Me.Mnu17.Size = New System.Drawing.Size(152, 22)
        Me.Mnu17.Text = "Mnu17"
        '
        'Mnu18
        '
        Me.Mnu18.Name = "Mnu18"
        Me.Mnu18.Size = New System.Drawing.Size(152, 22)
        Me.Mnu18.Text = "Mnu18"
        '
        'Mnu19
        '
        Me.Mnu19.Name = "Mnu19"
        Me.Mnu19.Size = New System.Drawing.Size(152, 22)
        Me.Mnu19.Text = "Mnu19"
        '
        'Mnu20
        '
        Me.Mnu20.Name = "Mnu20"
        Me.Mnu20.Size = New System.Drawing.Size(152, 22)
        Me.Mnu20.Text = "Mnu20"
        '
        'Mnu21
        '
        Me.Mnu21.Name = "Mnu21"
        Me.Mnu21.Size = New System.Drawing.Size(152, 22)
        Me.Mnu21.Text = "Mnu21"
        '
        'Mnu22
        '
        Me.Mnu22.Name = "Mnu22"
        Me.Mnu22.Size = New System.Drawing.Size(152, 22)
        Me.Mnu22.Text = "Mnu22"
        '
        'Mnu23
        '
        Me.Mnu23.Name = "Mnu23"
        Me.Mnu23.Size = New System.Drawing.Size(152, 22)
        Me.Mnu23.Text = "Mnu23"
        '
        'Mnu24
        '
        Me.Mnu24.Name = "Mnu24"
        Me.Mnu24.Size = New System.Drawing.Size(152, 22)
        Me.Mnu24.Text = "Mnu24"
        '
        'Mnu25
        '
        Me.Mnu25.Name = "Mnu25"
        Me.Mnu25.Size = New System.Drawing.Size(152, 22)
        Me.Mnu25.Text = "Mnu25"
        '
        'Mnu26
        '
        Me.Mnu26.Name = "Mnu26"
        Me.Mnu26.Size = New System.Drawing.Size(152, 22)
        Me.Mnu26.Text = "Mnu26"
        '
        'Mnu27
        '
        Me.Mnu27.Name = "Mnu27"
        Me.Mnu27.Size = New System.Drawing.Size(152, 22)
        Me.Mnu27.Text = "Mnu27"
        '
        'Mnu28
        '
        Me.Mnu28.Name = "Mnu28"
        Me.Mnu28.Size = New System.Drawing.Size(152, 22)
        Me.Mnu28.Text = "Mnu28"
        '
        'Mnu29
        '
        Me.Mnu29.Name = "Mnu29"
        Me.Mnu29.Size = New System.Drawing.Size(152, 22)
        Me.Mnu29.Text = "Mnu29"
        '
        'Mnu30
        '
        Me.Mnu30.Name = "Mnu30"
        Me.Mnu30.Size = New System.Drawing.Size(152, 22)
        Me.Mnu30.Text = "Mnu30"
        '
        'Mnu31
        '
        Me.Mnu31.Name = "Mnu31"
        Me.Mnu31.Size = New System.Drawing.Size(152, 22)
        Me.Mnu31.Text = "Mnu31"
        '
        'Mnu32
        '
        Me.Mnu32.Name = "Mnu32"
        Me.Mnu32.Size = New System.Drawing.Size(152, 22)
        Me.Mnu32.Text = "Mnu32"
        '
        'LbPopUp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(178, 39)
        Me.ControlBox = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LbPopUp"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.Mnu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContMnu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContMnu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Mnu01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu32 As System.Windows.Forms.ToolStripMenuItem
End Class
