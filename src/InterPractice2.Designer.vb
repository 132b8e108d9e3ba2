<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterPractice2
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents PrevBut As System.Windows.Forms.Button
    Public WithEvents NextBut As System.Windows.Forms.Button
    Public WithEvents Tmr As System.Windows.Forms.Timer
    Public WithEvents PrtBut As System.Windows.Forms.Button
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterPractice2))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.PrevBut = New System.Windows.Forms.Button
Me.NextBut = New System.Windows.Forms.Button
Me.PrtBut = New System.Windows.Forms.Button
Me.Tmr = New System.Windows.Forms.Timer(Me.components)
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.WebBr0 = New AxSHDocVw.AxWebBrowser
Me.WebBr1 = New AxSHDocVw.AxWebBrowser
CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'PrevBut
'
Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.PrevBut.Location = New System.Drawing.Point(84, 357)
Me.PrevBut.Name = "PrevBut"
Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PrevBut.Size = New System.Drawing.Size(82, 22)
Me.PrevBut.TabIndex = 2
Me.PrevBut.Text = "Αναγγελ."
Me.ToolTip1.SetToolTip(Me.PrevBut, "Εκτύπωση αναγγελίας")
Me.PrevBut.UseVisualStyleBackColor = False
'
'NextBut
'
Me.NextBut.BackColor = System.Drawing.SystemColors.Control
Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.NextBut.Location = New System.Drawing.Point(167, 357)
Me.NextBut.Name = "NextBut"
Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.NextBut.Size = New System.Drawing.Size(95, 22)
Me.NextBut.TabIndex = 1
Me.NextBut.Text = "Εκτ.Αναγ."
Me.ToolTip1.SetToolTip(Me.NextBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
Me.NextBut.UseVisualStyleBackColor = False
'
'PrtBut
'
Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.PrtBut.Location = New System.Drawing.Point(0, 357)
Me.PrtBut.Name = "PrtBut"
Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PrtBut.Size = New System.Drawing.Size(82, 22)
Me.PrtBut.TabIndex = 0
Me.PrtBut.Text = "Εκτύπωση"
Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση αποδεικτικού αποστολής ΑΠΔ")
Me.PrtBut.UseVisualStyleBackColor = False
'
'Tmr
'
Me.Tmr.Interval = 1
'
'WebBr0
'
Me.WebBr0.Enabled = True
Me.WebBr0.Location = New System.Drawing.Point(0, 0)
Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
Me.WebBr0.Size = New System.Drawing.Size(522, 337)
Me.WebBr0.TabIndex = 673
'
'WebBr1
'
Me.WebBr1.Enabled = True
Me.WebBr1.Location = New System.Drawing.Point(3, 4)
Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
Me.WebBr1.Size = New System.Drawing.Size(525, 337)
Me.WebBr1.TabIndex = 674
'
'InterPractice2
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(530, 379)
Me.Controls.Add(Me.WebBr1)
Me.Controls.Add(Me.WebBr0)
Me.Controls.Add(Me.PrevBut)
Me.Controls.Add(Me.NextBut)
Me.Controls.Add(Me.PrtBut)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.KeyPreview = True
Me.Location = New System.Drawing.Point(8, 30)
Me.MaximizeBox = False
Me.Name = "InterPractice2"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
Me.Text = "Ηλεκτρονική Αποστολή Αναγγελίας Πρακτικής Ασκησης"
CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
    Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
#End Region 
End Class
