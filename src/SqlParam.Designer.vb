<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SqlParam
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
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
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents SqlPath As System.Windows.Forms.TextBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SqlPass As System.Windows.Forms.TextBox
    Public WithEvents SqlUser As System.Windows.Forms.TextBox
    Public WithEvents IpAddress As System.Windows.Forms.TextBox
	Public ComDlgOpen As System.Windows.Forms.OpenFileDialog
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SqlParam))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Find = New System.Windows.Forms.PictureBox
		Me.SqlPath = New System.Windows.Forms.TextBox
		Me.SaveBut = New System.Windows.Forms.Button
		Me.ExitBut = New System.Windows.Forms.Button
		Me.SqlPass = New System.Windows.Forms.TextBox
		Me.SqlUser = New System.Windows.Forms.TextBox
		Me.IpAddress = New System.Windows.Forms.TextBox
		Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.Find.BackColor = System.Drawing.SystemColors.Control
		Me.Find.Cursor = System.Windows.Forms.Cursors.Default
		Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
		Me.Find.Location = New System.Drawing.Point(133, 67)
		Me.Find.Name = "Find"
		Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Find.Size = New System.Drawing.Size(16, 16)
		Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Find.TabIndex = 10
		Me.Find.TabStop = False
		Me.SqlPath.AcceptsReturn = True
		Me.SqlPath.BackColor = System.Drawing.SystemColors.Window
		Me.SqlPath.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.SqlPath.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SqlPath.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SqlPath.Location = New System.Drawing.Point(153, 67)
		Me.SqlPath.MaxLength = 40
		Me.SqlPath.Name = "SqlPath"
		Me.SqlPath.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SqlPath.Size = New System.Drawing.Size(395, 15)
		Me.SqlPath.TabIndex = 3
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 88)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 4
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 88)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 5
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		Me.SqlPass.AcceptsReturn = True
		Me.SqlPass.BackColor = System.Drawing.SystemColors.Window
		Me.SqlPass.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.SqlPass.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SqlPass.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SqlPass.Location = New System.Drawing.Point(153, 46)
		Me.SqlPass.MaxLength = 12
		Me.SqlPass.Name = "SqlPass"
		Me.SqlPass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SqlPass.Size = New System.Drawing.Size(119, 15)
		Me.SqlPass.TabIndex = 2
		Me.SqlUser.AcceptsReturn = True
		Me.SqlUser.BackColor = System.Drawing.SystemColors.Window
		Me.SqlUser.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.SqlUser.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SqlUser.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SqlUser.Location = New System.Drawing.Point(153, 25)
		Me.SqlUser.MaxLength = 12
		Me.SqlUser.Name = "SqlUser"
		Me.SqlUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SqlUser.Size = New System.Drawing.Size(119, 15)
		Me.SqlUser.TabIndex = 1
		Me.IpAddress.AcceptsReturn = True
		Me.IpAddress.BackColor = System.Drawing.SystemColors.Window
		Me.IpAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.IpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.IpAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.IpAddress.Location = New System.Drawing.Point(153, 4)
		Me.IpAddress.MaxLength = 30
		Me.IpAddress.Name = "IpAddress"
		Me.IpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IpAddress.Size = New System.Drawing.Size(296, 15)
		Me.IpAddress.TabIndex = 0
		Me.ComDlgOpen.CheckFileExists = False
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 67)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(126, 18)
		Me.Lbl3.TabIndex = 9
		Me.Lbl3.Text = "Αρχείο Backup:"
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 4)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(126, 18)
		Me.Lbl2.TabIndex = 8
		Me.Lbl2.Text = "IpAddress:"
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(126, 18)
		Me.Lbl1.TabIndex = 7
		Me.Lbl1.Text = "User Name:"
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 46)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(126, 18)
		Me.Lbl0.TabIndex = 6
		Me.Lbl0.Text = "Password:"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(551, 111)
		Me.Controls.Add(Me.Find)
		Me.Controls.Add(Me.SqlPath)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.SqlPass)
		Me.Controls.Add(Me.SqlUser)
		Me.Controls.Add(Me.IpAddress)
		Me.Controls.Add(Me.Lbl3)
		Me.Controls.Add(Me.Lbl2)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "SqlParam"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Παράμετροι Σύνδεσης"
		CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region 
End Class
