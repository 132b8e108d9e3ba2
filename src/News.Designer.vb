<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class News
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
	Public WithEvents Recno As System.Windows.Forms.TextBox
	Public WithEvents NewsLst As System.Windows.Forms.ListBox
	Public WithEvents NewsTmr As System.Windows.Forms.Timer
	Public WithEvents IntImg As System.Windows.Forms.PictureBox
	Public WithEvents RefImg As System.Windows.Forms.PictureBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(News))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RefImg = New System.Windows.Forms.PictureBox
        Me.Recno = New System.Windows.Forms.TextBox
        Me.NewsLst = New System.Windows.Forms.ListBox
        Me.NewsTmr = New System.Windows.Forms.Timer(Me.components)
        Me.IntImg = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.MinButton = New System.Windows.Forms.PictureBox
        Me.MaxButton = New System.Windows.Forms.PictureBox
        CType(Me.RefImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IntImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaxButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RefImg
        '
        Me.RefImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.RefImg.Image = CType(resources.GetObject("RefImg.Image"), System.Drawing.Image)
        Me.RefImg.Location = New System.Drawing.Point(519, 27)
        Me.RefImg.Name = "RefImg"
        Me.RefImg.Size = New System.Drawing.Size(124, 38)
        Me.RefImg.TabIndex = 3
        Me.RefImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.RefImg, "Ανανέωση")
        '
        'Recno
        '
        Me.Recno.AcceptsReturn = True
        Me.Recno.BackColor = System.Drawing.SystemColors.Window
        Me.Recno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Recno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Recno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Recno.Location = New System.Drawing.Point(526, 123)
        Me.Recno.MaxLength = 0
        Me.Recno.Name = "Recno"
        Me.Recno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Recno.Size = New System.Drawing.Size(82, 15)
        Me.Recno.TabIndex = 1
        Me.Recno.Visible = False
        '
        'NewsLst
        '
        Me.NewsLst.BackColor = System.Drawing.SystemColors.Window
        Me.NewsLst.Cursor = System.Windows.Forms.Cursors.Default
        Me.NewsLst.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NewsLst.ItemHeight = 16
        Me.NewsLst.Location = New System.Drawing.Point(3, 4)
        Me.NewsLst.Name = "NewsLst"
        Me.NewsLst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NewsLst.Size = New System.Drawing.Size(511, 68)
        Me.NewsLst.TabIndex = 0
        '
        'NewsTmr
        '
        Me.NewsTmr.Interval = 1
        '
        'IntImg
        '
        Me.IntImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntImg.Image = CType(resources.GetObject("IntImg.Image"), System.Drawing.Image)
        Me.IntImg.Location = New System.Drawing.Point(519, 66)
        Me.IntImg.Name = "IntImg"
        Me.IntImg.Size = New System.Drawing.Size(124, 38)
        Me.IntImg.TabIndex = 2
        Me.IntImg.TabStop = False
        '
        'MinButton
        '
        Me.MinButton.Image = CType(resources.GetObject("MinButton.Image"), System.Drawing.Image)
        Me.MinButton.Location = New System.Drawing.Point(526, 4)
        Me.MinButton.Name = "MinButton"
        Me.MinButton.Size = New System.Drawing.Size(20, 20)
        Me.MinButton.TabIndex = 4
        Me.MinButton.TabStop = False
        '
        'MaxButton
        '
        Me.MaxButton.Image = CType(resources.GetObject("MaxButton.Image"), System.Drawing.Image)
        Me.MaxButton.Location = New System.Drawing.Point(574, 4)
        Me.MaxButton.Name = "MaxButton"
        Me.MaxButton.Size = New System.Drawing.Size(20, 20)
        Me.MaxButton.TabIndex = 5
        Me.MaxButton.TabStop = False
        '
        'News
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(649, 106)
        Me.Controls.Add(Me.MaxButton)
        Me.Controls.Add(Me.MinButton)
        Me.Controls.Add(Me.Recno)
        Me.Controls.Add(Me.NewsLst)
        Me.Controls.Add(Me.IntImg)
        Me.Controls.Add(Me.RefImg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(8, 28)
        Me.MaximizeBox = False
        Me.Name = "News"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Επικοινωνία με την Fabrikam"
        CType(Me.RefImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IntImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaxButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents MinButton As System.Windows.Forms.PictureBox
    Friend WithEvents MaxButton As System.Windows.Forms.PictureBox
#End Region
End Class
