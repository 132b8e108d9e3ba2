<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterApdIka
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebCtrl = New EO.WinForm.WebControl()
        Me.WebView = New EO.WebBrowser.WebView()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.WebCtrlApod = New EO.WinForm.WebControl()
        Me.WebViewApod = New EO.WebBrowser.WebView()
        Me.ChngPg = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'WebCtrl
        '
        Me.WebCtrl.BackColor = System.Drawing.Color.White
        Me.WebCtrl.Location = New System.Drawing.Point(0, 4)
        Me.WebCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.WebCtrl.Name = "WebCtrl"
        Me.WebCtrl.Size = New System.Drawing.Size(539, 338)
        Me.WebCtrl.TabIndex = 0
        Me.WebCtrl.Text = "Αποστολή Α.Π.Δ."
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
        Me.ExitBut.Location = New System.Drawing.Point(85, 345)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 3
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'WebCtrlApod
        '
        Me.WebCtrlApod.BackColor = System.Drawing.Color.White
        Me.WebCtrlApod.Location = New System.Drawing.Point(2, 4)
        Me.WebCtrlApod.Name = "WebCtrlApod"
        Me.WebCtrlApod.Size = New System.Drawing.Size(537, 338)
        Me.WebCtrlApod.TabIndex = 4
        Me.WebCtrlApod.Text = "WebControl1"
        Me.WebCtrlApod.WebView = Me.WebViewApod
        '
        'WebViewApod
        '
        Me.WebViewApod.InputMsgFilter = Nothing
        Me.WebViewApod.ObjectForScripting = Nothing
        Me.WebViewApod.Title = Nothing
        '
        'ChngPg
        '
        Me.ChngPg.BackColor = System.Drawing.SystemColors.Control
        Me.ChngPg.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChngPg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChngPg.Location = New System.Drawing.Point(1, 345)
        Me.ChngPg.Name = "ChngPg"
        Me.ChngPg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChngPg.Size = New System.Drawing.Size(82, 22)
        Me.ChngPg.TabIndex = 5
        Me.ChngPg.Text = "ΑΠΔ/Αποδ."
        Me.ChngPg.UseVisualStyleBackColor = False
        '
        'InterApdIka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 367)
        Me.Controls.Add(Me.ChngPg)
        Me.Controls.Add(Me.WebCtrlApod)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.WebCtrl)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "InterApdIka"
        Me.Text = "Ηλεκτρονική Αποστολή Α.Π.Δ."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebCtrl As EO.WinForm.WebControl
    Friend WithEvents WebView As EO.WebBrowser.WebView
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Friend WithEvents WebCtrlApod As EO.WinForm.WebControl
    Friend WithEvents WebViewApod As EO.WebBrowser.WebView
    Public WithEvents ChngPg As System.Windows.Forms.Button
End Class
