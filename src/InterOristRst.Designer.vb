<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterOristRst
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
	Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents FileName As System.Windows.Forms.TextBox
	Public WithEvents Lbl As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ExitBut = New System.Windows.Forms.Button()
		Me.FileName = New System.Windows.Forms.TextBox()
		Me.Lbl = New System.Windows.Forms.Label()
		Me.WebCtrl = New EO.WinForm.WebControl()
		Me.WebView = New EO.WebBrowser.WebView()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.WebCtrlFrst = New EO.WinForm.WebControl()
		Me.WebViewFrst = New EO.WebBrowser.WebView()
		Me.FrstPg = New System.Windows.Forms.Button()
		Me.FlSend = New System.Windows.Forms.Button()
		Me.PdfApod = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(3, 343)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 1
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'FileName
		'
		Me.FileName.AcceptsReturn = True
		Me.FileName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.FileName.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.FileName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.FileName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.FileName.Location = New System.Drawing.Point(530, 346)
		Me.FileName.MaxLength = 0
		Me.FileName.Name = "FileName"
		Me.FileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FileName.Size = New System.Drawing.Size(265, 15)
		Me.FileName.TabIndex = 0
		'
		'Lbl
		'
		Me.Lbl.BackColor = System.Drawing.SystemColors.Control
		Me.Lbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.Location = New System.Drawing.Point(346, 346)
		Me.Lbl.Name = "Lbl"
		Me.Lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl.Size = New System.Drawing.Size(178, 18)
		Me.Lbl.TabIndex = 1
		Me.Lbl.Text = "Αρχείο προς Αποστολή:"
		'
		'WebCtrl
		'
		Me.WebCtrl.BackColor = System.Drawing.Color.White
		Me.WebCtrl.Location = New System.Drawing.Point(3, 2)
		Me.WebCtrl.Name = "WebCtrl"
		Me.WebCtrl.Size = New System.Drawing.Size(623, 337)
		Me.WebCtrl.TabIndex = 686
		Me.WebCtrl.Text = "Ηλεκτρονική Αποστολή Αποδοχών Μισθωτών/Ελευθέρων Επαγγελμάτων"
		Me.WebCtrl.WebView = Me.WebView
		'
		'WebView
		'
		Me.WebView.InputMsgFilter = Nothing
		Me.WebView.ObjectForScripting = Nothing
		Me.WebView.Title = Nothing
		'
		'WebCtrlFrst
		'
		Me.WebCtrlFrst.BackColor = System.Drawing.Color.White
		Me.WebCtrlFrst.Location = New System.Drawing.Point(3, 2)
		Me.WebCtrlFrst.Name = "WebCtrlFrst"
		Me.WebCtrlFrst.Size = New System.Drawing.Size(792, 335)
		Me.WebCtrlFrst.TabIndex = 687
		Me.WebCtrlFrst.WebView = Me.WebViewFrst
		'
		'WebViewFrst
		'
		Me.WebViewFrst.InputMsgFilter = Nothing
		Me.WebViewFrst.ObjectForScripting = Nothing
		Me.WebViewFrst.Title = Nothing
		'
		'FrstPg
		'
		Me.FrstPg.BackColor = System.Drawing.SystemColors.Control
		Me.FrstPg.Cursor = System.Windows.Forms.Cursors.Default
		Me.FrstPg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrstPg.Location = New System.Drawing.Point(258, 343)
		Me.FrstPg.Name = "FrstPg"
		Me.FrstPg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrstPg.Size = New System.Drawing.Size(82, 22)
		Me.FrstPg.TabIndex = 688
		Me.FrstPg.Text = "Βήμα 2"
		Me.FrstPg.UseVisualStyleBackColor = False
		'
		'FlSend
		'
		Me.FlSend.BackColor = System.Drawing.SystemColors.Control
		Me.FlSend.Cursor = System.Windows.Forms.Cursors.Default
		Me.FlSend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FlSend.Location = New System.Drawing.Point(88, 343)
		Me.FlSend.Name = "FlSend"
		Me.FlSend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FlSend.Size = New System.Drawing.Size(82, 22)
		Me.FlSend.TabIndex = 689
		Me.FlSend.Text = "Αρχείο"
		Me.FlSend.UseVisualStyleBackColor = False
		'
		'PdfApod
		'
		Me.PdfApod.BackColor = System.Drawing.SystemColors.Control
		Me.PdfApod.Cursor = System.Windows.Forms.Cursors.Default
		Me.PdfApod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PdfApod.Location = New System.Drawing.Point(173, 343)
		Me.PdfApod.Name = "PdfApod"
		Me.PdfApod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PdfApod.Size = New System.Drawing.Size(82, 22)
		Me.PdfApod.TabIndex = 690
		Me.PdfApod.Text = "Απόδειξη"
		Me.PdfApod.UseVisualStyleBackColor = False
		'
		'InterOristRst
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(798, 366)
		Me.Controls.Add(Me.PdfApod)
		Me.Controls.Add(Me.FlSend)
		Me.Controls.Add(Me.FrstPg)
		Me.Controls.Add(Me.WebCtrlFrst)
		Me.Controls.Add(Me.WebCtrl)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.FileName)
		Me.Controls.Add(Me.Lbl)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 25)
		Me.MinimizeBox = False
		Me.Name = "InterOristRst"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Ηλεκτρονική Αποστολή Αποδοχών Μισθωτών/Ελευθέρων Επαγγελμάτων"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
	Friend WithEvents WebCtrl As EO.WinForm.WebControl
	Friend WithEvents WebView As EO.WebBrowser.WebView
	Friend WithEvents WebCtrlFrst As EO.WinForm.WebControl
	Friend WithEvents WebViewFrst As EO.WebBrowser.WebView
	Public WithEvents FrstPg As System.Windows.Forms.Button
	Public WithEvents FlSend As System.Windows.Forms.Button
	Public WithEvents PdfApod As System.Windows.Forms.Button
End Class
