<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BebEisf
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
	Public WithEvents Etos As System.Windows.Forms.TextBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Mon0 As System.Windows.Forms.TextBox
    Public WithEvents Mon1 As System.Windows.Forms.TextBox
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Mon As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Mon0 = New System.Windows.Forms.TextBox()
        Me.Mon1 = New System.Windows.Forms.TextBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Mon = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(94, 4)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(40, 15)
        Me.Etos.TabIndex = 0
        Me.Etos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 66)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 3
        Me.SaveBut.Text = "Αποδοχή"
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 66)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 4
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Mon0
        '
        Me.Mon0.AcceptsReturn = True
        Me.Mon0.BackColor = System.Drawing.SystemColors.Window
        Me.Mon0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon0, CType(0, Short))
        Me.Mon0.Location = New System.Drawing.Point(94, 25)
        Me.Mon0.MaxLength = 2
        Me.Mon0.Name = "Mon0"
        Me.Mon0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon0.Size = New System.Drawing.Size(20, 15)
        Me.Mon0.TabIndex = 1
        Me.Mon0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Mon1
        '
        Me.Mon1.AcceptsReturn = True
        Me.Mon1.BackColor = System.Drawing.SystemColors.Window
        Me.Mon1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Mon1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Mon1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Mon.SetIndex(Me.Mon1, CType(1, Short))
        Me.Mon1.Location = New System.Drawing.Point(94, 46)
        Me.Mon1.MaxLength = 2
        Me.Mon1.Name = "Mon1"
        Me.Mon1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Mon1.Size = New System.Drawing.Size(20, 15)
        Me.Mon1.TabIndex = 2
        Me.Mon1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 4)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(87, 18)
        Me.Lbl1.TabIndex = 7
        Me.Lbl1.Text = "Έτος:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 46)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(87, 18)
        Me.Lbl0.TabIndex = 4
        Me.Lbl0.Text = "Έως Μήνα:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 25)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(87, 18)
        Me.Lbl2.TabIndex = 3
        Me.Lbl2.Text = "Από Μήνα:"
        '
        'BebEisf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(170, 88)
        Me.Controls.Add(Me.Etos)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Mon0)
        Me.Controls.Add(Me.Mon1)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BebEisf"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Μήνες Βεβαίωσης"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
