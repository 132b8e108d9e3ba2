<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgApodDt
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
    Public WithEvents Iorario As System.Windows.Forms.TextBox
    Public WithEvents Find As System.Windows.Forms.PictureBox
    Public WithEvents Iatekm As System.Windows.Forms.TextBox
    Public WithEvents Ittekm As System.Windows.Forms.TextBox
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents Imon As System.Windows.Forms.TextBox
    Public WithEvents Ietos As System.Windows.Forms.TextBox
    Public WithEvents Isymb As System.Windows.Forms.TextBox
    Public WithEvents Ihours As System.Windows.Forms.TextBox
    Public WithEvents Iapod As System.Windows.Forms.TextBox
    Public WithEvents Lbl43 As System.Windows.Forms.Label
    Public WithEvents IorarioLekt As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgApodDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Iorario = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Iatekm = New System.Windows.Forms.TextBox()
        Me.Ittekm = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Imon = New System.Windows.Forms.TextBox()
        Me.Ietos = New System.Windows.Forms.TextBox()
        Me.Isymb = New System.Windows.Forms.TextBox()
        Me.Ihours = New System.Windows.Forms.TextBox()
        Me.Iapod = New System.Windows.Forms.TextBox()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.IorarioLekt = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(0, 174)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 8
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ιστορικού αποδοχών) ή Μεταβολή (καταχώριση υπάρχοντος " & _
        "ιστορικού αποδοχών)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Iorario
        '
        Me.Iorario.AcceptsReturn = True
        Me.Iorario.BackColor = System.Drawing.SystemColors.Window
        Me.Iorario.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iorario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iorario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iorario.Location = New System.Drawing.Point(138, 151)
        Me.Iorario.MaxLength = 4
        Me.Iorario.Name = "Iorario"
        Me.Iorario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iorario.Size = New System.Drawing.Size(40, 15)
        Me.Iorario.TabIndex = 7
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(118, 153)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 17
        Me.Find.TabStop = False
        '
        'Iatekm
        '
        Me.Iatekm.AcceptsReturn = True
        Me.Iatekm.BackColor = System.Drawing.SystemColors.Window
        Me.Iatekm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iatekm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iatekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iatekm.Location = New System.Drawing.Point(120, 130)
        Me.Iatekm.MaxLength = 10
        Me.Iatekm.Name = "Iatekm"
        Me.Iatekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iatekm.Size = New System.Drawing.Size(99, 15)
        Me.Iatekm.TabIndex = 6
        Me.Iatekm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ittekm
        '
        Me.Ittekm.AcceptsReturn = True
        Me.Ittekm.BackColor = System.Drawing.SystemColors.Window
        Me.Ittekm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ittekm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ittekm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ittekm.Location = New System.Drawing.Point(120, 109)
        Me.Ittekm.MaxLength = 10
        Me.Ittekm.Name = "Ittekm"
        Me.Ittekm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ittekm.Size = New System.Drawing.Size(99, 15)
        Me.Ittekm.TabIndex = 5
        Me.Ittekm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(84, 174)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 9
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Imon
        '
        Me.Imon.AcceptsReturn = True
        Me.Imon.BackColor = System.Drawing.SystemColors.Window
        Me.Imon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imon.Location = New System.Drawing.Point(120, 25)
        Me.Imon.MaxLength = 2
        Me.Imon.Name = "Imon"
        Me.Imon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imon.Size = New System.Drawing.Size(20, 15)
        Me.Imon.TabIndex = 1
        Me.Imon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ietos
        '
        Me.Ietos.AcceptsReturn = True
        Me.Ietos.BackColor = System.Drawing.SystemColors.Window
        Me.Ietos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ietos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ietos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ietos.Location = New System.Drawing.Point(120, 4)
        Me.Ietos.MaxLength = 4
        Me.Ietos.Name = "Ietos"
        Me.Ietos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ietos.Size = New System.Drawing.Size(40, 15)
        Me.Ietos.TabIndex = 0
        Me.Ietos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Isymb
        '
        Me.Isymb.AcceptsReturn = True
        Me.Isymb.BackColor = System.Drawing.SystemColors.Window
        Me.Isymb.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Isymb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Isymb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Isymb.Location = New System.Drawing.Point(120, 88)
        Me.Isymb.MaxLength = 10
        Me.Isymb.Name = "Isymb"
        Me.Isymb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Isymb.Size = New System.Drawing.Size(99, 15)
        Me.Isymb.TabIndex = 4
        Me.Isymb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ihours
        '
        Me.Ihours.AcceptsReturn = True
        Me.Ihours.BackColor = System.Drawing.SystemColors.Window
        Me.Ihours.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ihours.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ihours.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ihours.Location = New System.Drawing.Point(120, 67)
        Me.Ihours.MaxLength = 10
        Me.Ihours.Name = "Ihours"
        Me.Ihours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ihours.Size = New System.Drawing.Size(99, 15)
        Me.Ihours.TabIndex = 3
        Me.Ihours.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Iapod
        '
        Me.Iapod.AcceptsReturn = True
        Me.Iapod.BackColor = System.Drawing.SystemColors.Window
        Me.Iapod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iapod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iapod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iapod.Location = New System.Drawing.Point(120, 46)
        Me.Iapod.MaxLength = 10
        Me.Iapod.Name = "Iapod"
        Me.Iapod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iapod.Size = New System.Drawing.Size(99, 15)
        Me.Iapod.TabIndex = 2
        Me.Iapod.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(3, 151)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(112, 18)
        Me.Lbl43.TabIndex = 19
        Me.Lbl43.Text = "Ωράριο:"
        '
        'IorarioLekt
        '
        Me.IorarioLekt.BackColor = System.Drawing.SystemColors.Window
        Me.IorarioLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.IorarioLekt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IorarioLekt.Location = New System.Drawing.Point(182, 151)
        Me.IorarioLekt.Name = "IorarioLekt"
        Me.IorarioLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IorarioLekt.Size = New System.Drawing.Size(296, 18)
        Me.IorarioLekt.TabIndex = 18
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 130)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(112, 18)
        Me.Lbl6.TabIndex = 16
        Me.Lbl6.Text = "Τεκμ.Αναδ:"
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
        Me.Lbl5.Size = New System.Drawing.Size(112, 18)
        Me.Lbl5.TabIndex = 15
        Me.Lbl5.Text = "Τεκμ.Τακτ.:"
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
        Me.Lbl1.Size = New System.Drawing.Size(112, 18)
        Me.Lbl1.TabIndex = 14
        Me.Lbl1.Text = "Μήνας:      *"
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
        Me.Lbl0.Size = New System.Drawing.Size(112, 18)
        Me.Lbl0.TabIndex = 13
        Me.Lbl0.Text = "Έτος:       *"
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
        Me.Lbl2.Size = New System.Drawing.Size(112, 18)
        Me.Lbl2.TabIndex = 10
        Me.Lbl2.Text = "Αποδοχές:   *"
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
        Me.Lbl3.Size = New System.Drawing.Size(112, 18)
        Me.Lbl3.TabIndex = 22
        Me.Lbl3.Text = "Ώρες εργασ.:*"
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
        Me.Lbl4.Size = New System.Drawing.Size(112, 18)
        Me.Lbl4.TabIndex = 8
        Me.Lbl4.Text = "Σύμβαση:"
        '
        'ErgApodDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(480, 196)
        Me.Controls.Add(Me.Iorario)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Iatekm)
        Me.Controls.Add(Me.Ittekm)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Imon)
        Me.Controls.Add(Me.Ietos)
        Me.Controls.Add(Me.Isymb)
        Me.Controls.Add(Me.Ihours)
        Me.Controls.Add(Me.Iapod)
        Me.Controls.Add(Me.Lbl43)
        Me.Controls.Add(Me.IorarioLekt)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgApodDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ιστορικών"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
