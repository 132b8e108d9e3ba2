<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lbenter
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
	Public WithEvents InterEnable As System.Windows.Forms.CheckBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents DateFld As System.Windows.Forms.TextBox
	Public WithEvents Cal As System.Windows.Forms.PictureBox
	Public WithEvents PassFld As System.Windows.Forms.TextBox
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lbenter))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.InterEnable = New System.Windows.Forms.CheckBox()
		Me.ExitBut = New System.Windows.Forms.Button()
		Me.SaveBut = New System.Windows.Forms.Button()
		Me.DateFld = New System.Windows.Forms.TextBox()
		Me.Cal = New System.Windows.Forms.PictureBox()
		Me.PassFld = New System.Windows.Forms.TextBox()
		Me.Lbl1 = New System.Windows.Forms.Label()
		Me.Lbl0 = New System.Windows.Forms.Label()
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'InterEnable
		'
		Me.InterEnable.BackColor = System.Drawing.SystemColors.Control
		Me.InterEnable.Checked = True
		Me.InterEnable.CheckState = System.Windows.Forms.CheckState.Checked
		Me.InterEnable.Cursor = System.Windows.Forms.Cursors.Default
		Me.InterEnable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.InterEnable.Location = New System.Drawing.Point(3, 46)
		Me.InterEnable.Name = "InterEnable"
		Me.InterEnable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.InterEnable.Size = New System.Drawing.Size(205, 18)
		Me.InterEnable.TabIndex = 2
		Me.InterEnable.Text = "Ενεργοποίηση Internet"
		Me.InterEnable.UseVisualStyleBackColor = False
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 67)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 4
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 67)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 3
		Me.SaveBut.Text = "Αποδοχή"
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'DateFld
		'
		Me.DateFld.AcceptsReturn = True
		Me.DateFld.BackColor = System.Drawing.SystemColors.Window
		Me.DateFld.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.DateFld.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.DateFld.ForeColor = System.Drawing.SystemColors.WindowText
		Me.DateFld.Location = New System.Drawing.Point(109, 25)
		Me.DateFld.MaxLength = 10
		Me.DateFld.Name = "DateFld"
		Me.DateFld.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DateFld.Size = New System.Drawing.Size(94, 15)
		Me.DateFld.TabIndex = 1
		'
		'Cal
		'
		Me.Cal.BackColor = System.Drawing.SystemColors.Control
		Me.Cal.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cal.Image = CType(resources.GetObject("Cal.Image"), System.Drawing.Image)
		Me.Cal.Location = New System.Drawing.Point(208, 25)
		Me.Cal.Name = "Cal"
		Me.Cal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cal.Size = New System.Drawing.Size(20, 20)
		Me.Cal.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Cal.TabIndex = 3
		Me.Cal.TabStop = False
		'
		'PassFld
		'
		Me.PassFld.AcceptsReturn = True
		Me.PassFld.BackColor = System.Drawing.SystemColors.Window
		Me.PassFld.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.PassFld.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.PassFld.ForeColor = System.Drawing.SystemColors.WindowText
		Me.PassFld.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.PassFld.Location = New System.Drawing.Point(109, 4)
		Me.PassFld.MaxLength = 10
		Me.PassFld.Name = "PassFld"
		Me.PassFld.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.PassFld.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PassFld.Size = New System.Drawing.Size(94, 15)
		Me.PassFld.TabIndex = 0
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 25)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(102, 18)
		Me.Lbl1.TabIndex = 6
		Me.Lbl1.Text = "Ημερομηνία:"
		'
		'Lbl0
		'
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 4)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(102, 18)
		Me.Lbl0.TabIndex = 2
		Me.Lbl0.Text = "Κωδικός:"
		'
		'Lbenter
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(230, 90)
		Me.Controls.Add(Me.InterEnable)
		Me.Controls.Add(Me.ExitBut)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.DateFld)
		Me.Controls.Add(Me.Cal)
		Me.Controls.Add(Me.PassFld)
		Me.Controls.Add(Me.Lbl1)
		Me.Controls.Add(Me.Lbl0)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(3, 22)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Lbenter"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Κωδικός-Ημερομηνία"
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
