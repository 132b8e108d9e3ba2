<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IntAnebol
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTE: El Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.NextBut = New System.Windows.Forms.Button()
        Me.PrevBut = New System.Windows.Forms.Button()
        Me.WebCtrl0 = New EO.WinForm.WebControl()
        Me.WebView0 = New EO.WebBrowser.WebView()
        Me.WebCtrl1 = New EO.WinForm.WebControl()
        Me.WebView1 = New EO.WebBrowser.WebView()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(0, 358)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 681
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(167, 358)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(98, 22)
        Me.NextBut.TabIndex = 680
        Me.NextBut.Text = "Εκτ.Ανεμ."
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(84, 358)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(80, 22)
        Me.PrevBut.TabIndex = 679
        Me.PrevBut.Text = "Ανεμ.Πρ."
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'WebCtrl0
        '
        Me.WebCtrl0.BackColor = System.Drawing.Color.White
        Me.WebCtrl0.Location = New System.Drawing.Point(1, 2)
        Me.WebCtrl0.Name = "WebCtrl0"
        Me.WebCtrl0.Size = New System.Drawing.Size(528, 337)
        Me.WebCtrl0.TabIndex = 684
        Me.WebCtrl0.Text = "Ανεμβολιαστοι"
        Me.WebCtrl0.WebView = Me.WebView0
        '
        'WebView0
        '
        Me.WebView0.InputMsgFilter = Nothing
        Me.WebView0.ObjectForScripting = Nothing
        Me.WebView0.Title = Nothing
        '
        'WebCtrl1
        '
        Me.WebCtrl1.BackColor = System.Drawing.Color.White
        Me.WebCtrl1.Location = New System.Drawing.Point(1, 2)
        Me.WebCtrl1.Name = "WebCtrl1"
        Me.WebCtrl1.Size = New System.Drawing.Size(528, 337)
        Me.WebCtrl1.TabIndex = 685
        Me.WebCtrl1.Text = "Ανεμβολιαστοι"
        Me.WebCtrl1.WebView = Me.WebView1
        '
        'WebView1
        '
        Me.WebView1.InputMsgFilter = Nothing
        Me.WebView1.ObjectForScripting = Nothing
        Me.WebView1.Title = Nothing
        '
        'IntAnebol
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 381)
        Me.Controls.Add(Me.WebCtrl1)
        Me.Controls.Add(Me.WebCtrl0)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.PrevBut)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimizeBox = False
        Me.Name = "IntAnebol"
        Me.Text = "IntAnebol"
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents PrtBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Friend WithEvents WebCtrl0 As EO.WinForm.WebControl
    Friend WithEvents WebView0 As EO.WebBrowser.WebView
    Friend WithEvents WebCtrl1 As EO.WinForm.WebControl
    Friend WithEvents WebView1 As EO.WebBrowser.WebView
End Class
