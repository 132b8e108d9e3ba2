<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LbCodesDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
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
	Public WithEvents KodBut As System.Windows.Forms.Button
	Public WithEvents CodFld As System.Windows.Forms.TextBox
	Public WithEvents GenFld As System.Windows.Forms.TextBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.KodBut = New System.Windows.Forms.Button()
        Me.CodFld = New System.Windows.Forms.TextBox()
        Me.GenFld = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 65)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 2
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας εγγραφής πινάκων) ή Μεταβολή (καταχώριση υπάρχουσας ε" &
        "γγραφής πινάκων)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'KodBut
        '
        Me.KodBut.BackColor = System.Drawing.SystemColors.Control
        Me.KodBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.KodBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KodBut.Location = New System.Drawing.Point(87, 65)
        Me.KodBut.Name = "KodBut"
        Me.KodBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KodBut.Size = New System.Drawing.Size(82, 22)
        Me.KodBut.TabIndex = 3
        Me.KodBut.Text = "Κωδικός"
        Me.KodBut.UseVisualStyleBackColor = False
        '
        'CodFld
        '
        Me.CodFld.AcceptsReturn = True
        Me.CodFld.BackColor = System.Drawing.SystemColors.Window
        Me.CodFld.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CodFld.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.CodFld.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CodFld.Location = New System.Drawing.Point(78, 4)
        Me.CodFld.MaxLength = 4
        Me.CodFld.Name = "CodFld"
        Me.CodFld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CodFld.Size = New System.Drawing.Size(40, 15)
        Me.CodFld.TabIndex = 0
        '
        'GenFld
        '
        Me.GenFld.AcceptsReturn = True
        Me.GenFld.BackColor = System.Drawing.SystemColors.Window
        Me.GenFld.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GenFld.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.GenFld.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GenFld.Location = New System.Drawing.Point(3, 46)
        Me.GenFld.MaxLength = 70
        Me.GenFld.Name = "GenFld"
        Me.GenFld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GenFld.Size = New System.Drawing.Size(691, 15)
        Me.GenFld.TabIndex = 1
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(171, 65)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 4
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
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
        Me.Lbl1.Size = New System.Drawing.Size(691, 18)
        Me.Lbl1.TabIndex = 5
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
        Me.Lbl0.Size = New System.Drawing.Size(72, 18)
        Me.Lbl0.TabIndex = 4
        Me.Lbl0.Text = "Κωδικός:*"
        '
        'LbCodesDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(698, 87)
        Me.Controls.Add(Me.KodBut)
        Me.Controls.Add(Me.CodFld)
        Me.Controls.Add(Me.GenFld)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "LbCodesDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Πινάκων"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
