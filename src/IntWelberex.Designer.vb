<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntWelberex
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.WebCtrl = New EO.WinForm.WebControl
		Me.WebView = New EO.WebBrowser.WebView
		Me.ExitBut = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'WebCtrl
		'
		Me.WebCtrl.BackColor = System.Drawing.Color.White
		Me.WebCtrl.Location = New System.Drawing.Point(0, 0)
		Me.WebCtrl.Margin = New System.Windows.Forms.Padding(4)
		Me.WebCtrl.Name = "WebCtrl"
		Me.WebCtrl.Size = New System.Drawing.Size(528, 337)
		Me.WebCtrl.TabIndex = 0
		Me.WebCtrl.WebView = Me.WebView
		'
		'WebView
		'
		Me.WebView.InputMsgFilter = Nothing
		Me.WebView.ObjectForScripting = Nothing
		Me.WebView.Title = Nothing
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(2, 391)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 682
		Me.ExitBut.Text = "Εξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'IntWelberex
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(531, 413)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.WebCtrl)
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Margin = New System.Windows.Forms.Padding(4)
		Me.MinimizeBox = False
		Me.Name = "IntWelberex"
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents WebCtrl As EO.WinForm.WebControl
	Friend WithEvents WebView As EO.WebBrowser.WebView
	Public WithEvents ExitBut As System.Windows.Forms.Button
#End Region 
End Class
