<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterApdTeka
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
        Me.ChngPg = New System.Windows.Forms.Button
        Me.WebCtrlApod = New EO.WinForm.WebControl
        Me.WebViewApod = New EO.WebBrowser.WebView
        Me.ExitBut = New System.Windows.Forms.Button
        Me.WebView = New EO.WebBrowser.WebView
        Me.WebCtrl = New EO.WinForm.WebControl
        Me.SuspendLayout()
        '
        'ChngPg
        '
        Me.ChngPg.BackColor = System.Drawing.SystemColors.Control
        Me.ChngPg.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChngPg.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ChngPg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChngPg.Location = New System.Drawing.Point(4, 345)
        Me.ChngPg.Margin = New System.Windows.Forms.Padding(4)
        Me.ChngPg.Name = "ChngPg"
        Me.ChngPg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChngPg.Size = New System.Drawing.Size(82, 22)
        Me.ChngPg.TabIndex = 8
        Me.ChngPg.Text = "ΑΠΔ/Αποδ."
        Me.ChngPg.UseVisualStyleBackColor = False
        '
        'WebCtrlApod
        '
        Me.WebCtrlApod.BackColor = System.Drawing.Color.White
        Me.WebCtrlApod.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.WebCtrlApod.Location = New System.Drawing.Point(4, 2)
        Me.WebCtrlApod.Margin = New System.Windows.Forms.Padding(4)
        Me.WebCtrlApod.Name = "WebCtrlApod"
        Me.WebCtrlApod.Size = New System.Drawing.Size(537, 338)
        Me.WebCtrlApod.TabIndex = 7
        Me.WebCtrlApod.Text = "WebControl1"
        Me.WebCtrlApod.WebView = Me.WebViewApod
        '
        'WebViewApod
        '
        Me.WebViewApod.InputMsgFilter = Nothing
        Me.WebViewApod.ObjectForScripting = Nothing
        Me.WebViewApod.Title = Nothing
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 345)
        Me.ExitBut.Margin = New System.Windows.Forms.Padding(4)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 6
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'WebView
        '
        Me.WebView.InputMsgFilter = Nothing
        Me.WebView.ObjectForScripting = Nothing
        Me.WebView.Title = Nothing
        '
        'WebCtrl
        '
        Me.WebCtrl.BackColor = System.Drawing.Color.White
        Me.WebCtrl.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.WebCtrl.Location = New System.Drawing.Point(4, 2)
        Me.WebCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.WebCtrl.Name = "WebCtrl"
        Me.WebCtrl.Size = New System.Drawing.Size(537, 338)
        Me.WebCtrl.TabIndex = 9
        Me.WebCtrl.Text = "WebControl1"
        Me.WebCtrl.WebView = Me.WebView
        '
        'InterApdTeka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(545, 368)
        Me.Controls.Add(Me.WebCtrl)
        Me.Controls.Add(Me.ChngPg)
        Me.Controls.Add(Me.WebCtrlApod)
        Me.Controls.Add(Me.ExitBut)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "InterApdTeka"
        Me.Text = "Hλεκτρονική Αποστολή Α.Π.Δ. Οικοδομικών Εργων"
        Me.ResumeLayout(False)

    End Sub
	Public WithEvents ChngPg As System.Windows.Forms.Button
	Friend WithEvents WebCtrlApod As EO.WinForm.WebControl
	Friend WithEvents WebViewApod As EO.WebBrowser.WebView
	Public WithEvents ExitBut As System.Windows.Forms.Button
    Friend WithEvents WebView As EO.WebBrowser.WebView
    Friend WithEvents WebCtrl As EO.WinForm.WebControl
#End Region 
End Class
