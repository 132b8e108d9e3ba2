<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
  Partial Class InterMazSynB
#Region "Windows Form Designer generated code "
  <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
    MyBase.New()
    'This call is required by the Windows Form Designer.
    InitializeComponent()
  End Sub
  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
    Try
      If Disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(Disposing)
    End Try
  End Sub
  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer
  <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterMazSynB))
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.WebBr = New AxSHDocVw.AxWebBrowser()
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 344)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 1
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'WebBr
        '
        Me.WebBr.Enabled = True
        Me.WebBr.Location = New System.Drawing.Point(3, 4)
        Me.WebBr.OcxState = CType(resources.GetObject("WebBr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr.Size = New System.Drawing.Size(525, 337)
        Me.WebBr.TabIndex = 675
        '
        'InterMazSynB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(532, 366)
        Me.Controls.Add(Me.WebBr)
        Me.Controls.Add(Me.PrtBut)
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "InterMazSynB"
        Me.Text = "Μαζική Ηλεκτρονική Αποστολή Συνεργασία Φαση Β"
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents PrtBut As System.Windows.Forms.Button
    Friend WithEvents WebBr As AxSHDocVw.AxWebBrowser
#End Region
End Class
