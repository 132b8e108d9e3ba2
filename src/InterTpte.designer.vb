<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterTpte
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebView = New EO.WebBrowser.WebView
        Me.WebCtrl = New EO.WinForm.WebControl
        Me.SuspendLayout()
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
        Me.WebCtrl.Location = New System.Drawing.Point(1, 2)
        Me.WebCtrl.Name = "WebCtrl"
        Me.WebCtrl.Size = New System.Drawing.Size(536, 337)
        Me.WebCtrl.TabIndex = 687
        Me.WebCtrl.Text = "Ηλεκτρονική Αποστολή Αποδοχών Μισθωτών/Ελευθέρων Επαγγελμάτων"
        Me.WebCtrl.WebView = Me.WebView
        '
        'InterTpte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(540, 343)
        Me.Controls.Add(Me.WebCtrl)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InterTpte"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Φόρτωση Τ.Π.Τ.Ε."
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebView As EO.WebBrowser.WebView
    Friend WithEvents WebCtrl As EO.WinForm.WebControl
End Class
