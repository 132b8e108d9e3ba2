<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InterAdXen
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
	Friend WithEvents WebBr1 As AxSHDocVw.AxWebBrowser
	Public WithEvents PrtBut As System.Windows.Forms.Button
	Public WithEvents NextBut As System.Windows.Forms.Button
	Public WithEvents PrevBut As System.Windows.Forms.Button
	Friend WithEvents WebBr0 As AxSHDocVw.AxWebBrowser
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InterAdXen))
Me.WebBr1 = New AxSHDocVw.AxWebBrowser
Me.PrtBut = New System.Windows.Forms.Button
Me.NextBut = New System.Windows.Forms.Button
Me.PrevBut = New System.Windows.Forms.Button
Me.WebBr0 = New AxSHDocVw.AxWebBrowser
CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
Me.WebBr1.Enabled = True
Me.WebBr1.Location = New System.Drawing.Point(3, 4)
Me.WebBr1.OcxState = CType(resources.GetObject("WebBr1.OcxState"), System.Windows.Forms.AxHost.State)
Me.WebBr1.Size = New System.Drawing.Size(528, 337)
Me.WebBr1.TabIndex = 677
Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.PrtBut.Location = New System.Drawing.Point(3, 356)
Me.PrtBut.Name = "PrtBut"
Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PrtBut.Size = New System.Drawing.Size(82, 22)
Me.PrtBut.TabIndex = 676
Me.PrtBut.Text = "Εκτύπωση"
Me.PrtBut.UseVisualStyleBackColor = False
Me.NextBut.BackColor = System.Drawing.SystemColors.Control
Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.NextBut.Location = New System.Drawing.Point(158, 356)
Me.NextBut.Name = "NextBut"
Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.NextBut.Size = New System.Drawing.Size(77, 22)
Me.NextBut.TabIndex = 675
Me.NextBut.Text = "Εκτ.Αδ."
Me.NextBut.UseVisualStyleBackColor = False
Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
Me.PrevBut.Location = New System.Drawing.Point(87, 356)
Me.PrevBut.Name = "PrevBut"
Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.PrevBut.Size = New System.Drawing.Size(69, 22)
Me.PrevBut.TabIndex = 674
Me.PrevBut.Text = "Αδειες"
Me.PrevBut.UseVisualStyleBackColor = False
Me.WebBr0.Enabled = True
Me.WebBr0.Location = New System.Drawing.Point(3, 4)
Me.WebBr0.OcxState = CType(resources.GetObject("WebBr0.OcxState"), System.Windows.Forms.AxHost.State)
Me.WebBr0.Size = New System.Drawing.Size(528, 337)
Me.WebBr0.TabIndex = 678
Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(534, 378)
Me.Controls.Add(Me.WebBr0)
Me.Controls.Add(Me.WebBr1)
Me.Controls.Add(Me.PrtBut)
Me.Controls.Add(Me.NextBut)
Me.Controls.Add(Me.PrevBut)
Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
Me.KeyPreview = True
Me.Margin = New System.Windows.Forms.Padding(4)
Me.MaximizeBox = False
Me.Name = "InterAdXen"
Me.Text = "Αποζημίωση Αδειας Ξενοδοχουπαλλήλων"
CType(Me.WebBr1, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.WebBr0, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub
#End Region 
End Class
