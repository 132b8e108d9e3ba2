<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class IkaDt
#Region "Windows Form Designer generated code"
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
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
	Public WithEvents Ithl2 As System.Windows.Forms.TextBox
	Public WithEvents Iname2 As System.Windows.Forms.TextBox
	Public WithEvents Ithl1 As System.Windows.Forms.TextBox
	Public WithEvents Iaddr As System.Windows.Forms.TextBox
	Public WithEvents Ipolh As System.Windows.Forms.TextBox
	Public WithEvents Itk As System.Windows.Forms.TextBox
	Public WithEvents Iname1 As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Iper As System.Windows.Forms.TextBox
	Public WithEvents Icode As System.Windows.Forms.TextBox
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Ithl2 = New System.Windows.Forms.TextBox()
        Me.Iname2 = New System.Windows.Forms.TextBox()
        Me.Ithl1 = New System.Windows.Forms.TextBox()
        Me.Iaddr = New System.Windows.Forms.TextBox()
        Me.Ipolh = New System.Windows.Forms.TextBox()
        Me.Itk = New System.Windows.Forms.TextBox()
        Me.Iname1 = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Iper = New System.Windows.Forms.TextBox()
        Me.Icode = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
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
        Me.SaveBut.Location = New System.Drawing.Point(3, 149)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 9
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου υποκαταστήματος) ή Μεταβολή (καταχώριση υπάρχοντος υποκ" & _
                "αταστήματος)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Ithl2
        '
        Me.Ithl2.AcceptsReturn = True
        Me.Ithl2.BackColor = System.Drawing.SystemColors.Window
        Me.Ithl2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ithl2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ithl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ithl2.Location = New System.Drawing.Point(420, 130)
        Me.Ithl2.MaxLength = 12
        Me.Ithl2.Name = "Ithl2"
        Me.Ithl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ithl2.Size = New System.Drawing.Size(120, 15)
        Me.Ithl2.TabIndex = 8
        '
        'Iname2
        '
        Me.Iname2.AcceptsReturn = True
        Me.Iname2.BackColor = System.Drawing.SystemColors.Window
        Me.Iname2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iname2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iname2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iname2.Location = New System.Drawing.Point(114, 130)
        Me.Iname2.MaxLength = 30
        Me.Iname2.Name = "Iname2"
        Me.Iname2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iname2.Size = New System.Drawing.Size(300, 15)
        Me.Iname2.TabIndex = 7
        '
        'Ithl1
        '
        Me.Ithl1.AcceptsReturn = True
        Me.Ithl1.BackColor = System.Drawing.SystemColors.Window
        Me.Ithl1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ithl1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ithl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ithl1.Location = New System.Drawing.Point(420, 109)
        Me.Ithl1.MaxLength = 12
        Me.Ithl1.Name = "Ithl1"
        Me.Ithl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ithl1.Size = New System.Drawing.Size(120, 15)
        Me.Ithl1.TabIndex = 6
        '
        'Iaddr
        '
        Me.Iaddr.AcceptsReturn = True
        Me.Iaddr.BackColor = System.Drawing.SystemColors.Window
        Me.Iaddr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iaddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iaddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iaddr.Location = New System.Drawing.Point(114, 46)
        Me.Iaddr.MaxLength = 30
        Me.Iaddr.Name = "Iaddr"
        Me.Iaddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iaddr.Size = New System.Drawing.Size(300, 15)
        Me.Iaddr.TabIndex = 2
        '
        'Ipolh
        '
        Me.Ipolh.AcceptsReturn = True
        Me.Ipolh.BackColor = System.Drawing.SystemColors.Window
        Me.Ipolh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ipolh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ipolh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ipolh.Location = New System.Drawing.Point(114, 67)
        Me.Ipolh.MaxLength = 15
        Me.Ipolh.Name = "Ipolh"
        Me.Ipolh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ipolh.Size = New System.Drawing.Size(150, 15)
        Me.Ipolh.TabIndex = 3
        '
        'Itk
        '
        Me.Itk.AcceptsReturn = True
        Me.Itk.BackColor = System.Drawing.SystemColors.Window
        Me.Itk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Itk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Itk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Itk.Location = New System.Drawing.Point(114, 88)
        Me.Itk.MaxLength = 5
        Me.Itk.Name = "Itk"
        Me.Itk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Itk.Size = New System.Drawing.Size(50, 15)
        Me.Itk.TabIndex = 4
        '
        'Iname1
        '
        Me.Iname1.AcceptsReturn = True
        Me.Iname1.BackColor = System.Drawing.SystemColors.Window
        Me.Iname1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iname1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iname1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iname1.Location = New System.Drawing.Point(114, 109)
        Me.Iname1.MaxLength = 30
        Me.Iname1.Name = "Iname1"
        Me.Iname1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iname1.Size = New System.Drawing.Size(300, 15)
        Me.Iname1.TabIndex = 5
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 149)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 10
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Iper
        '
        Me.Iper.AcceptsReturn = True
        Me.Iper.BackColor = System.Drawing.SystemColors.Window
        Me.Iper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iper.Location = New System.Drawing.Point(114, 25)
        Me.Iper.MaxLength = 30
        Me.Iper.Name = "Iper"
        Me.Iper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iper.Size = New System.Drawing.Size(300, 15)
        Me.Iper.TabIndex = 1
        '
        'Icode
        '
        Me.Icode.AcceptsReturn = True
        Me.Icode.BackColor = System.Drawing.SystemColors.Window
        Me.Icode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Icode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Icode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Icode.Location = New System.Drawing.Point(114, 4)
        Me.Icode.MaxLength = 4
        Me.Icode.Name = "Icode"
        Me.Icode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Icode.Size = New System.Drawing.Size(40, 15)
        Me.Icode.TabIndex = 0
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 109)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(108, 18)
        Me.Lbl5.TabIndex = 16
        Me.Lbl5.Text = "Επικοινωνία:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 88)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(108, 18)
        Me.Lbl4.TabIndex = 15
        Me.Lbl4.Text = "Τ.K.:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 67)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(108, 18)
        Me.Lbl3.TabIndex = 14
        Me.Lbl3.Text = "Πόλη:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(108, 18)
        Me.Lbl2.TabIndex = 13
        Me.Lbl2.Text = "Διεύθυνση:"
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
        Me.Lbl1.Size = New System.Drawing.Size(108, 18)
        Me.Lbl1.TabIndex = 12
        Me.Lbl1.Text = "Περιγραφή: *"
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
        Me.Lbl0.Size = New System.Drawing.Size(108, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Κωδικός:   *"
        '
        'IkaDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(542, 171)
        Me.Controls.Add(Me.Ithl2)
        Me.Controls.Add(Me.Iname2)
        Me.Controls.Add(Me.Ithl1)
        Me.Controls.Add(Me.Iaddr)
        Me.Controls.Add(Me.Ipolh)
        Me.Controls.Add(Me.Itk)
        Me.Controls.Add(Me.Iname1)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Iper)
        Me.Controls.Add(Me.Icode)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "IkaDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
