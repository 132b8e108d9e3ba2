<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgAdiaDt
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		MdiParent = Main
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
	Public WithEvents Days As System.Windows.Forms.TextBox
	Public WithEvents Types As System.Windows.Forms.ComboBox
	Public WithEvents Adate As System.Windows.Forms.TextBox
	Public WithEvents Edate As System.Windows.Forms.TextBox
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SaveBut = New System.Windows.Forms.Button
		Me.Days = New System.Windows.Forms.TextBox
		Me.Types = New System.Windows.Forms.ComboBox
		Me.Adate = New System.Windows.Forms.TextBox
		Me.Edate = New System.Windows.Forms.TextBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 73)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(82, 22)
		Me.SaveBut.TabIndex = 4
		Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου διατήματος εργασίας) ή Μεταβολή (καταχώριση υπάρχοντος διαστήματος εργασίας)")
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'Days
		'
		Me.Days.AcceptsReturn = True
		Me.Days.BackColor = System.Drawing.SystemColors.Window
		Me.Days.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Days.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Days.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Days.Location = New System.Drawing.Point(349, 51)
		Me.Days.MaxLength = 3
		Me.Days.Name = "Days"
		Me.Days.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Days.Size = New System.Drawing.Size(30, 15)
		Me.Days.TabIndex = 3
		Me.Days.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Types
		'
		Me.Types.BackColor = System.Drawing.SystemColors.Window
		Me.Types.Cursor = System.Windows.Forms.Cursors.Default
		Me.Types.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Types.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Types.Items.AddRange(New Object(){"Συνδικαλιστική Αδεια (10 μέρες)", "Γονικη Αδεια (3,5 μήνες)", "Αδεια Γάμου (5 ή 6 μέρες)", "Εκλογική Αδεια (1 ή 2 ή 3 μέρες)", "Φοιτητική Αδεια (30 μέρες)", "Αδεια Θανάτου Συγγενους (2 μέρες)", "Αδεια Aids (30 μέρες)", "Αδεια Ασθενειας Συγγενούς (6 ή 8 ή 12 μέρες)", "Αδεια Φροντίδας Παιδιού (65 ή 82 μέρες)", "Αδεια Αιμοκάθαρσης (22 μέρες)", "Αδικαιολόγητη Απουσία (365 μέρες)", "Γεννησης Τέκνου (2 μέρες)", "Σχολική Παρακολούθηση (4 μέρες)", "Αδεια Πατρότητας (14 μέρες)", "Αδεια Φροντιστή (5 μέρες)", "Απουσία λόγω Ανωτέρας Βίας (2 μέρες)", "Ιατρικώς Υποβοη/νης Αναπαραγωγής (7 μέρες)", "Αδεια Μονογονεικής Οικογένειας (6 ή 8 μέρες)", "Αιμοδοτκή Αδεια", "Αδεια Εξετάσεων", "Αδεια Ανευ Αποδοχών", "Αδεια Μητρότητας", "Ειδική Παροχή Προστασίας Μητρότητας", "Αδεια Εξετάσεων Προγεννετικού Ελέγχου", "Αδεια Σοβαρών Νοσημάτων Παιδιών", "Αδεια Νοσηλείας Παιδιών", "Αδεια Ασθενείας Παιδιού ή Εξαρτόμενου Μέλους", "Απουσία λόγω Κινδύνου ή Παρενόχλησης", "Αδεια Ασθενείας (κώλυμα παροχής εργασίας)", "Αδεια Απουσίας ΑΜΕΑ", "Αδεια Ανηλίκων Σπουδαστών", "Ευέλικτες Ρυθμίσεις Εργασίας"})
		Me.Types.Location = New System.Drawing.Point(173, 1)
		Me.Types.Name = "Types"
		Me.Types.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Types.Size = New System.Drawing.Size(374, 24)
		Me.Types.TabIndex = 0
		'
		'Adate
		'
		Me.Adate.AcceptsReturn = True
		Me.Adate.BackColor = System.Drawing.SystemColors.Window
		Me.Adate.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Adate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Adate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Adate.Location = New System.Drawing.Point(173, 28)
		Me.Adate.MaxLength = 10
		Me.Adate.Name = "Adate"
		Me.Adate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Adate.Size = New System.Drawing.Size(99, 15)
		Me.Adate.TabIndex = 1
		'
		'Edate
		'
		Me.Edate.AcceptsReturn = True
		Me.Edate.BackColor = System.Drawing.SystemColors.Window
		Me.Edate.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Edate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Edate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Edate.Location = New System.Drawing.Point(173, 51)
		Me.Edate.MaxLength = 10
		Me.Edate.Name = "Edate"
		Me.Edate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Edate.Size = New System.Drawing.Size(99, 15)
		Me.Edate.TabIndex = 2
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(87, 73)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 5
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(278, 51)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(65, 18)
		Me.Lbl3.TabIndex = 9
		Me.Lbl3.Text = "Ημέρες:"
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
		Me.Lbl2.Size = New System.Drawing.Size(166, 18)
		Me.Lbl2.TabIndex = 8
		Me.Lbl2.Text = "Τύπος Αδειας:"
		'
		'Lbl0
		'
		Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
		Me.Lbl0.Location = New System.Drawing.Point(3, 28)
		Me.Lbl0.Name = "Lbl0"
		Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl0.Size = New System.Drawing.Size(166, 18)
		Me.Lbl0.TabIndex = 7
		Me.Lbl0.Text = "Ημερ/νία Έναρξης: *"
		'
		'Lbl1
		'
		Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
		Me.Lbl1.Location = New System.Drawing.Point(3, 51)
		Me.Lbl1.Name = "Lbl1"
		Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl1.Size = New System.Drawing.Size(166, 18)
		Me.Lbl1.TabIndex = 6
		Me.Lbl1.Text = "Ημερ/νία Λήξης:   *"
		'
		'ErgAdiaDt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(550, 95)
		Me.Controls.Add(Me.Days)
		Me.Controls.Add(Me.Types)
		Me.Controls.Add(Me.Adate)
		Me.Controls.Add(Me.Edate)
		Me.Controls.Add(Me.SaveBut)
		Me.Controls.Add(Me.ExitBut)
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
		Me.MinimizeBox = False
		Me.Name = "ErgAdiaDt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Διαχείριση Ειδικών Αδειών"
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout

End Sub
#End Region 
End Class
