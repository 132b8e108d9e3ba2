<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ErgPlhrDt
#Region "Windows Form Designer generated code "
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
	Public WithEvents Dmon As System.Windows.Forms.TextBox
	Public WithEvents DproPlhr As System.Windows.Forms.TextBox
	Public WithEvents Detos As System.Windows.Forms.TextBox
	Public WithEvents Dplhr As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Dmon = New System.Windows.Forms.TextBox()
        Me.DproPlhr = New System.Windows.Forms.TextBox()
        Me.Detos = New System.Windows.Forms.TextBox()
        Me.Dplhr = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.SaveBut.TabIndex = 4
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου διατήματος εργασίας) ή Μεταβολή (καταχώριση υπάρχοντος " & _
                "διαστήματος εργασίας)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Dmon
        '
        Me.Dmon.AcceptsReturn = True
        Me.Dmon.BackColor = System.Drawing.SystemColors.Window
        Me.Dmon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dmon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dmon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dmon.Location = New System.Drawing.Point(282, 4)
        Me.Dmon.MaxLength = 2
        Me.Dmon.Name = "Dmon"
        Me.Dmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dmon.Size = New System.Drawing.Size(20, 15)
        Me.Dmon.TabIndex = 1
        Me.Dmon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DproPlhr
        '
        Me.DproPlhr.AcceptsReturn = True
        Me.DproPlhr.BackColor = System.Drawing.SystemColors.Window
        Me.DproPlhr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DproPlhr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DproPlhr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DproPlhr.Location = New System.Drawing.Point(236, 46)
        Me.DproPlhr.MaxLength = 10
        Me.DproPlhr.Name = "DproPlhr"
        Me.DproPlhr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DproPlhr.Size = New System.Drawing.Size(99, 15)
        Me.DproPlhr.TabIndex = 3
        Me.DproPlhr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Detos
        '
        Me.Detos.AcceptsReturn = True
        Me.Detos.BackColor = System.Drawing.SystemColors.Window
        Me.Detos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Detos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Detos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Detos.Location = New System.Drawing.Point(236, 4)
        Me.Detos.MaxLength = 4
        Me.Detos.Name = "Detos"
        Me.Detos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Detos.Size = New System.Drawing.Size(40, 15)
        Me.Detos.TabIndex = 0
        Me.Detos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dplhr
        '
        Me.Dplhr.AcceptsReturn = True
        Me.Dplhr.BackColor = System.Drawing.SystemColors.Window
        Me.Dplhr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dplhr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dplhr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dplhr.Location = New System.Drawing.Point(236, 25)
        Me.Dplhr.MaxLength = 10
        Me.Dplhr.Name = "Dplhr"
        Me.Dplhr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dplhr.Size = New System.Drawing.Size(99, 15)
        Me.Dplhr.TabIndex = 2
        Me.Dplhr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.ExitBut.TabIndex = 5
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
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
        Me.Lbl2.Size = New System.Drawing.Size(229, 18)
        Me.Lbl2.TabIndex = 8
        Me.Lbl2.Text = "Πληρωθ.Αποδοχ.Προηγ.Έτους:"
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
        Me.Lbl0.Size = New System.Drawing.Size(229, 18)
        Me.Lbl0.TabIndex = 7
        Me.Lbl0.Text = "Έτος:"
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
        Me.Lbl1.Size = New System.Drawing.Size(229, 18)
        Me.Lbl1.TabIndex = 6
        Me.Lbl1.Text = "Πληρωθ. Αποδοχές Μήνα:"
        '
        'ErgPlhrDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(336, 89)
        Me.Controls.Add(Me.Dmon)
        Me.Controls.Add(Me.DproPlhr)
        Me.Controls.Add(Me.Detos)
        Me.Controls.Add(Me.Dplhr)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "ErgPlhrDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
