<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntOikIka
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
        Me.SuspendLayout()
        '
        'WebCtrl
        '
        Me.WebCtrl.BackColor = System.Drawing.Color.White
        Me.WebCtrl.Location = New System.Drawing.Point(0, 0)
        Me.WebCtrl.Margin = New System.Windows.Forms.Padding(4)
        Me.WebCtrl.Name = "WebCtrl"
        Me.WebCtrl.Size = New System.Drawing.Size(531, 331)
        Me.WebCtrl.TabIndex = 0
        Me.WebCtrl.Text = "Συνδεση ΙΚΑ"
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
        Me.ExitBut.Location = New System.Drawing.Point(2, 337)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(98, 22)
        Me.ExitBut.TabIndex = 681
        Me.ExitBut.Text = "Εξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'IntOikIka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 359)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.WebCtrl)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "IntOikIka"
        Me.Text = "Σύνδεση ΙΚΑ"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebCtrl As EO.WinForm.WebControl
    Friend WithEvents WebView As EO.WebBrowser.WebView
    Public WithEvents ExitBut As System.Windows.Forms.Button
End Class
