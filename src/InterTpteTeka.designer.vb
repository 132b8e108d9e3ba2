<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterTpteTeka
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WebView = New EO.WebBrowser.WebView()
        Me.WebCtrl = New EO.WinForm.WebControl()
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
        Me.WebCtrl.Location = New System.Drawing.Point(-79, -8)
        Me.WebCtrl.Name = "WebCtrl"
        Me.WebCtrl.Size = New System.Drawing.Size(536, 337)
        Me.WebCtrl.TabIndex = 688
        Me.WebCtrl.Text = "Ηλεκτρονική Αποστολή Αποδοχών Μισθωτών/Ελευθέρων Επαγγελμάτων"
        Me.WebCtrl.WebView = Me.WebView
        '
        'InterTpteTeka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(460, 332)
        Me.Controls.Add(Me.WebCtrl)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "InterTpteTeka"
        Me.Text = "Φόρτωση Τ.Π.Τ.Ε."
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents WebView As EO.WebBrowser.WebView
    Friend WithEvents WebCtrl As EO.WinForm.WebControl
End Class
