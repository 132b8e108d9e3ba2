<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KeimenaDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
		Main.Show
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
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Parat4 As System.Windows.Forms.TextBox
    Public WithEvents Parat3 As System.Windows.Forms.TextBox
    Public WithEvents Parat2 As System.Windows.Forms.TextBox
    Public WithEvents Parat1 As System.Windows.Forms.TextBox
    Public WithEvents Kcode As System.Windows.Forms.TextBox
    Public WithEvents Titlos As System.Windows.Forms.TextBox
    Public WithEvents Parat0 As System.Windows.Forms.TextBox
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents Parat As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KeimenaDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Parat4 = New System.Windows.Forms.TextBox
        Me.Parat3 = New System.Windows.Forms.TextBox
        Me.Parat2 = New System.Windows.Forms.TextBox
        Me.Parat1 = New System.Windows.Forms.TextBox
        Me.Kcode = New System.Windows.Forms.TextBox
        Me.Titlos = New System.Windows.Forms.TextBox
        Me.Parat0 = New System.Windows.Forms.TextBox
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Parat = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(6, 153)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 7
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ωραρίου) ή Μεταβολή (καταχώριση υπάρχοντος ωραρίου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(90, 153)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 8
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Parat4
        '
        Me.Parat4.AcceptsReturn = True
        Me.Parat4.BackColor = System.Drawing.SystemColors.Window
        Me.Parat4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat4, CType(4, Short))
        Me.Parat4.Location = New System.Drawing.Point(96, 130)
        Me.Parat4.MaxLength = 220
        Me.Parat4.Name = "Parat4"
        Me.Parat4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat4.Size = New System.Drawing.Size(667, 15)
        Me.Parat4.TabIndex = 6
        '
        'Parat3
        '
        Me.Parat3.AcceptsReturn = True
        Me.Parat3.BackColor = System.Drawing.SystemColors.Window
        Me.Parat3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat3, CType(3, Short))
        Me.Parat3.Location = New System.Drawing.Point(96, 109)
        Me.Parat3.MaxLength = 220
        Me.Parat3.Name = "Parat3"
        Me.Parat3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat3.Size = New System.Drawing.Size(667, 15)
        Me.Parat3.TabIndex = 5
        '
        'Parat2
        '
        Me.Parat2.AcceptsReturn = True
        Me.Parat2.BackColor = System.Drawing.SystemColors.Window
        Me.Parat2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat2, CType(2, Short))
        Me.Parat2.Location = New System.Drawing.Point(96, 88)
        Me.Parat2.MaxLength = 220
        Me.Parat2.Name = "Parat2"
        Me.Parat2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat2.Size = New System.Drawing.Size(667, 15)
        Me.Parat2.TabIndex = 4
        '
        'Parat1
        '
        Me.Parat1.AcceptsReturn = True
        Me.Parat1.BackColor = System.Drawing.SystemColors.Window
        Me.Parat1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat1, CType(1, Short))
        Me.Parat1.Location = New System.Drawing.Point(96, 67)
        Me.Parat1.MaxLength = 220
        Me.Parat1.Name = "Parat1"
        Me.Parat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat1.Size = New System.Drawing.Size(667, 15)
        Me.Parat1.TabIndex = 3
        '
        'Kcode
        '
        Me.Kcode.AcceptsReturn = True
        Me.Kcode.BackColor = System.Drawing.SystemColors.Window
        Me.Kcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Kcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Kcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Kcode.Location = New System.Drawing.Point(96, 4)
        Me.Kcode.MaxLength = 4
        Me.Kcode.Name = "Kcode"
        Me.Kcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kcode.Size = New System.Drawing.Size(40, 15)
        Me.Kcode.TabIndex = 0
        '
        'Titlos
        '
        Me.Titlos.AcceptsReturn = True
        Me.Titlos.BackColor = System.Drawing.SystemColors.Window
        Me.Titlos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Titlos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Titlos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Titlos.Location = New System.Drawing.Point(96, 25)
        Me.Titlos.MaxLength = 20
        Me.Titlos.Name = "Titlos"
        Me.Titlos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Titlos.Size = New System.Drawing.Size(198, 15)
        Me.Titlos.TabIndex = 1
        '
        'Parat0
        '
        Me.Parat0.AcceptsReturn = True
        Me.Parat0.BackColor = System.Drawing.SystemColors.Window
        Me.Parat0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Parat0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Parat0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Parat.SetIndex(Me.Parat0, CType(0, Short))
        Me.Parat0.Location = New System.Drawing.Point(96, 46)
        Me.Parat0.MaxLength = 220
        Me.Parat0.Name = "Parat0"
        Me.Parat0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Parat0.Size = New System.Drawing.Size(667, 15)
        Me.Parat0.TabIndex = 2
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
        Me.Lbl0.Size = New System.Drawing.Size(90, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Κείμενο:"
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
        Me.Lbl1.Size = New System.Drawing.Size(90, 18)
        Me.Lbl1.TabIndex = 10
        Me.Lbl1.Text = "Τίτλος: *"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 4)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(90, 18)
        Me.Lbl2.TabIndex = 9
        Me.Lbl2.Text = "Κωδικός:*"
        '
        'KeimenaDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(766, 175)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Parat4)
        Me.Controls.Add(Me.Parat3)
        Me.Controls.Add(Me.Parat2)
        Me.Controls.Add(Me.Parat1)
        Me.Controls.Add(Me.Kcode)
        Me.Controls.Add(Me.Titlos)
        Me.Controls.Add(Me.Parat0)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "KeimenaDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = resources.GetString("$this.Text")
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Parat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
