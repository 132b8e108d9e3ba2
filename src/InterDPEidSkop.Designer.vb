<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterDPEidSkop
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterDPEidSkop))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrtBut = New System.Windows.Forms.Button
        Me.WebBr = New AxSHDocVw.AxWebBrowser
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(3, 357)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 1
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής οριστικής")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'WebBr
        '
        Me.WebBr.Enabled = True
        Me.WebBr.Location = New System.Drawing.Point(3, 4)
        Me.WebBr.OcxState = CType(resources.GetObject("WebBr.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WebBr.Size = New System.Drawing.Size(524, 337)
        Me.WebBr.TabIndex = 674
        '
        'InterDPEidSkop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(532, 379)
        Me.Controls.Add(Me.WebBr)
        Me.Controls.Add(Me.PrtBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MaximizeBox = False
        Me.Name = "InterDPEidSkop"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ηλεκτρονική Αποστολή ΔΠ Ειδικού Σκοπού"
        CType(Me.WebBr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents WebBr As AxSHDocVw.AxWebBrowser
#End Region 
End Class
