<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterMyLog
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
	Public WithEvents PrtBut As System.Windows.Forms.Button
	Public WithEvents StartBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.PrtBut = New System.Windows.Forms.Button
		Me.StartBut = New System.Windows.Forms.Button
		Me.ExitBut = New System.Windows.Forms.Button
		Me.WebCtrl0 = New EO.WinForm.WebControl
		Me.WebView0 = New EO.WebBrowser.WebView
		Me.WebCtrl1 = New EO.WinForm.WebControl
		Me.WebView1 = New EO.WebBrowser.WebView
		Me.SuspendLayout()
		'
		'PrtBut
		'
		Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtBut.Location = New System.Drawing.Point(171, 374)
		Me.PrtBut.Name = "PrtBut"
		Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtBut.Size = New System.Drawing.Size(82, 22)
		Me.PrtBut.TabIndex = 4
		Me.PrtBut.Text = "Εκτύπωση"
		Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση καταγγελίας σύμβασης")
		Me.PrtBut.UseVisualStyleBackColor = False
		'
		'StartBut
		'
		Me.StartBut.BackColor = System.Drawing.SystemColors.Control
		Me.StartBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.StartBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.StartBut.Location = New System.Drawing.Point(85, 374)
		Me.StartBut.Name = "StartBut"
		Me.StartBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartBut.Size = New System.Drawing.Size(82, 22)
		Me.StartBut.TabIndex = 3
		Me.StartBut.Text = "Αρχικό"
		Me.ToolTip1.SetToolTip(Me.StartBut, "Καταγγελία Σύμβασης")
		Me.StartBut.UseVisualStyleBackColor = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(0, 374)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 0
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'WebCtrl0
		'
		Me.WebCtrl0.BackColor = System.Drawing.Color.White
		Me.WebCtrl0.Location = New System.Drawing.Point(0, 0)
		Me.WebCtrl0.Name = "WebCtrl0"
		Me.WebCtrl0.Size = New System.Drawing.Size(558, 368)
		Me.WebCtrl0.TabIndex = 5
		Me.WebCtrl0.Text = "WebControl1"
		Me.WebCtrl0.WebView = Me.WebView0
		Me.WebView0.InputMsgFilter = Nothing
		Me.WebView0.ObjectForScripting = Nothing
		Me.WebView0.Title = Nothing
		'
		'WebCtrl1
		'
		Me.WebCtrl1.BackColor = System.Drawing.Color.White
		Me.WebCtrl1.Location = New System.Drawing.Point(4, 5)
		Me.WebCtrl1.Name = "WebCtrl1"
		Me.WebCtrl1.Size = New System.Drawing.Size(554, 363)
		Me.WebCtrl1.TabIndex = 6
		Me.WebCtrl1.Text = "WebControl2"
		Me.WebCtrl1.WebView = Me.WebView1
		Me.WebView1.InputMsgFilter = Nothing
		Me.WebView1.ObjectForScripting = Nothing
		Me.WebView1.Title = Nothing
		'
		'InterMyLog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(561, 397)
		Me.Controls.Add(Me.WebCtrl1)
		Me.Controls.Add(Me.WebCtrl0)
		Me.Controls.Add(Me.PrtBut)
		Me.Controls.Add(Me.StartBut)
		Me.Controls.Add(Me.ExitBut)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(8, 30)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "InterMyLog"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Internet Links"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents WebCtrl0 As EO.WinForm.WebControl
	Friend WithEvents WebView0 As EO.WebBrowser.WebView
	Friend WithEvents WebCtrl1 As EO.WinForm.WebControl
	Friend WithEvents WebView1 As EO.WebBrowser.WebView
#End Region 
End Class
