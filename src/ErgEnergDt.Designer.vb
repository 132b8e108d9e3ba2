<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgEnergDt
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
	Public WithEvents DpHours As System.Windows.Forms.TextBox
	Public WithEvents Dxhours As System.Windows.Forms.TextBox
	Public WithEvents DxDays As System.Windows.Forms.TextBox
	Public WithEvents DpDays As System.Windows.Forms.TextBox
	Public WithEvents Dapenerg As System.Windows.Forms.TextBox
	Public WithEvents Denerg As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Cal0 As System.Windows.Forms.PictureBox
    Public WithEvents Cal1 As System.Windows.Forms.PictureBox
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents C4690 As System.Windows.Forms.CheckBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgEnergDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.DpHours = New System.Windows.Forms.TextBox()
        Me.Dxhours = New System.Windows.Forms.TextBox()
        Me.DxDays = New System.Windows.Forms.TextBox()
        Me.DpDays = New System.Windows.Forms.TextBox()
        Me.Dapenerg = New System.Windows.Forms.TextBox()
        Me.Denerg = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.C4690 = New System.Windows.Forms.CheckBox()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 110)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 6
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου διατήματος εργασίας) ή Μεταβολή (καταχώριση υπάρχοντος" & _
        " διαστήματος εργασίας)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'DpHours
        '
        Me.DpHours.AcceptsReturn = True
        Me.DpHours.BackColor = System.Drawing.SystemColors.Window
        Me.DpHours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DpHours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DpHours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DpHours.Location = New System.Drawing.Point(271, 46)
        Me.DpHours.MaxLength = 4
        Me.DpHours.Name = "DpHours"
        Me.DpHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DpHours.Size = New System.Drawing.Size(40, 15)
        Me.DpHours.TabIndex = 3
        Me.DpHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dxhours
        '
        Me.Dxhours.AcceptsReturn = True
        Me.Dxhours.BackColor = System.Drawing.SystemColors.Window
        Me.Dxhours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dxhours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dxhours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dxhours.Location = New System.Drawing.Point(271, 67)
        Me.Dxhours.MaxLength = 4
        Me.Dxhours.Name = "Dxhours"
        Me.Dxhours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dxhours.Size = New System.Drawing.Size(40, 15)
        Me.Dxhours.TabIndex = 5
        Me.Dxhours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DxDays
        '
        Me.DxDays.AcceptsReturn = True
        Me.DxDays.BackColor = System.Drawing.SystemColors.Window
        Me.DxDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DxDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DxDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DxDays.Location = New System.Drawing.Point(237, 67)
        Me.DxDays.MaxLength = 3
        Me.DxDays.Name = "DxDays"
        Me.DxDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DxDays.Size = New System.Drawing.Size(30, 15)
        Me.DxDays.TabIndex = 4
        Me.DxDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DpDays
        '
        Me.DpDays.AcceptsReturn = True
        Me.DpDays.BackColor = System.Drawing.SystemColors.Window
        Me.DpDays.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DpDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DpDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DpDays.Location = New System.Drawing.Point(237, 46)
        Me.DpDays.MaxLength = 3
        Me.DpDays.Name = "DpDays"
        Me.DpDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DpDays.Size = New System.Drawing.Size(30, 15)
        Me.DpDays.TabIndex = 2
        Me.DpDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Dapenerg
        '
        Me.Dapenerg.AcceptsReturn = True
        Me.Dapenerg.BackColor = System.Drawing.SystemColors.Window
        Me.Dapenerg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dapenerg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dapenerg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dapenerg.Location = New System.Drawing.Point(237, 4)
        Me.Dapenerg.MaxLength = 10
        Me.Dapenerg.Name = "Dapenerg"
        Me.Dapenerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dapenerg.Size = New System.Drawing.Size(99, 15)
        Me.Dapenerg.TabIndex = 0
        '
        'Denerg
        '
        Me.Denerg.AcceptsReturn = True
        Me.Denerg.BackColor = System.Drawing.SystemColors.Window
        Me.Denerg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Denerg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Denerg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Denerg.Location = New System.Drawing.Point(237, 25)
        Me.Denerg.MaxLength = 10
        Me.Denerg.Name = "Denerg"
        Me.Denerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Denerg.Size = New System.Drawing.Size(99, 15)
        Me.Denerg.TabIndex = 1
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(84, 110)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 7
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(342, 4)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 7
        Me.Cal0.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(342, 25)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 6
        Me.Cal1.TabStop = False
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
        Me.Lbl3.Size = New System.Drawing.Size(230, 18)
        Me.Lbl3.TabIndex = 13
        Me.Lbl3.Text = "Ημέρες/Ωρες Δώρου Χριστ.:"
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
        Me.Lbl2.Size = New System.Drawing.Size(230, 18)
        Me.Lbl2.TabIndex = 12
        Me.Lbl2.Text = "Ημέρες/Ωρες Δώρου Πάσχα:"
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
        Me.Lbl0.Size = New System.Drawing.Size(230, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Από Ημερ. Απενεργοποίησης:*"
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
        Me.Lbl1.Size = New System.Drawing.Size(230, 18)
        Me.Lbl1.TabIndex = 10
        Me.Lbl1.Text = "Έως Ημερ. Απενεργοποίησης:*"
        '
        'C4690
        '
        Me.C4690.BackColor = System.Drawing.SystemColors.Control
        Me.C4690.Cursor = System.Windows.Forms.Cursors.Default
        Me.C4690.ForeColor = System.Drawing.SystemColors.ControlText
        Me.C4690.Location = New System.Drawing.Point(6, 89)
        Me.C4690.Name = "C4690"
        Me.C4690.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.C4690.Size = New System.Drawing.Size(199, 18)
        Me.C4690.TabIndex = 6
        Me.C4690.Text = "Άρθρο 32 ν.4690/2020"
        Me.C4690.UseVisualStyleBackColor = False
        '
        'ErgEnergDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(364, 132)
        Me.Controls.Add(Me.C4690)
        Me.Controls.Add(Me.DpHours)
        Me.Controls.Add(Me.Dxhours)
        Me.Controls.Add(Me.DxDays)
        Me.Controls.Add(Me.DpDays)
        Me.Controls.Add(Me.Dapenerg)
        Me.Controls.Add(Me.Denerg)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "ErgEnergDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
