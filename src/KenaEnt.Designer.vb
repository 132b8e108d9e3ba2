<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KenaEnt
#Region "Windows Form Designer generated code "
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
	Public WithEvents HScroll As System.Windows.Forms.HScrollBar
	Public WithEvents VScroll As System.Windows.Forms.VScrollBar
	Public WithEvents Pict As System.Windows.Forms.PictureBox
	Public WithEvents Frame As System.Windows.Forms.Panel
	Public WithEvents Tools As System.Windows.Forms.ToolStrip
	Public WithEvents ImgLst As System.Windows.Forms.ImageList
	Public PrtDlg As System.Windows.Forms.PrintDialog 'dialogo ektyposis
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KenaEnt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.HScroll = New System.Windows.Forms.HScrollBar
		Me.VScroll = New System.Windows.Forms.VScrollBar
		Me.Frame = New System.Windows.Forms.Panel
		Me.Pict = New System.Windows.Forms.PictureBox
		Me.Tools = New System.Windows.Forms.ToolStrip
		Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
		Me.Button1 = New System.Windows.Forms.ToolStripButton
		Me.Button2 = New System.Windows.Forms.ToolStripButton
		Me.Button3 = New System.Windows.Forms.ToolStripButton
		Me.PrtDlg = New System.Windows.Forms.PrintDialog
		Me.EntEpil = New System.Windows.Forms.ComboBox
		Me.Frame.SuspendLayout()
		CType(Me.Pict, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Tools.SuspendLayout()
		Me.SuspendLayout()
		'
		'HScroll
		'
		Me.HScroll.Cursor = System.Windows.Forms.Cursors.Default
		Me.HScroll.LargeChange = 5000
		Me.HScroll.Location = New System.Drawing.Point(8, 442)
		Me.HScroll.Maximum = 9999
		Me.HScroll.Name = "HScroll"
		Me.HScroll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.HScroll.Size = New System.Drawing.Size(449, 13)
		Me.HScroll.SmallChange = 1000
		Me.HScroll.TabIndex = 5
		Me.HScroll.TabStop = True
		'
		'VScroll
		'
		Me.VScroll.Cursor = System.Windows.Forms.Cursors.Default
		Me.VScroll.LargeChange = 5000
		Me.VScroll.Location = New System.Drawing.Point(486, 48)
		Me.VScroll.Maximum = 9999
		Me.VScroll.Name = "VScroll"
		Me.VScroll.Size = New System.Drawing.Size(13, 385)
		Me.VScroll.SmallChange = 1000
		Me.VScroll.TabIndex = 4
		Me.VScroll.TabStop = True
		'
		'Frame
		'
		Me.Frame.BackColor = System.Drawing.SystemColors.Control
		Me.Frame.Controls.Add(Me.Pict)
		Me.Frame.Cursor = System.Windows.Forms.Cursors.Default
		Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame.Location = New System.Drawing.Point(0, 51)
		Me.Frame.Name = "Frame"
		Me.Frame.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame.Size = New System.Drawing.Size(457, 373)
		Me.Frame.TabIndex = 3
		'
		'Pict
		'
		Me.Pict.BackColor = System.Drawing.Color.White
		Me.Pict.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Pict.Cursor = System.Windows.Forms.Cursors.Default
		Me.Pict.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.Pict.ForeColor = System.Drawing.Color.Black
		Me.Pict.Location = New System.Drawing.Point(0, 0)
		Me.Pict.Name = "Pict"
		Me.Pict.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Pict.Size = New System.Drawing.Size(954, 1304)
		Me.Pict.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Pict.TabIndex = 0
		Me.Pict.TabStop = False
		'
		'Tools
		'
		Me.Tools.ImageList = Me.ImgLst
		Me.Tools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Button1, Me.Button2, Me.Button3})
		Me.Tools.Location = New System.Drawing.Point(0, 0)
		Me.Tools.Name = "Tools"
		Me.Tools.Size = New System.Drawing.Size(599, 43)
		Me.Tools.TabIndex = 2
		'
		'ImgLst
		'
		Me.ImgLst.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
		Me.ImgLst.ImageSize = New System.Drawing.Size(32, 32)
		Me.ImgLst.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
		'
		'Button1
		'
		Me.Button1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
		Me.Button1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button1.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(40, 40)
		Me.Button1.Text = "ToolStripButton1"
		Me.Button1.ToolTipText = "Οθόνη "
		'
		'Button2
		'
		Me.Button2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
		Me.Button2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button2.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(40, 40)
		Me.Button2.Text = "ToolStripButton2"
		Me.Button2.ToolTipText = "Εκτυπωτής"
		'
		'Button3
		'
		Me.Button3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
		Me.Button3.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Button3.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Button3.Name = "Button3"
		Me.Button3.Size = New System.Drawing.Size(40, 40)
		Me.Button3.Text = "ToolStripButton3"
		Me.Button3.ToolTipText = "Εξοδος"
		'
		'EntEpil
		'
		Me.EntEpil.FormattingEnabled = True
		Me.EntEpil.Items.AddRange(New Object() {"Προσωρινή Δήλωση Φόρου", "Οριστική Δήλωση Μισθωτων", "Οριστική Δήλωση Ελευθ.Επαγγ.", "Οριστική Δήλωση Εμπορ.Επιχ.", "Αποδείξεις Πληρωμών με αναλυση", "Αποδείξεις Πληρωμών", "Αποδείξεις Πληρωμών 2/σελιδα", "Απόδοση Φόρου Απολυομένων-Σελιδα 1", "Απόδοση Φόρου Απολυομένων-Σελιδα 2", "Βεβαιώσεις Αποδοχών Μισθωτων", "Βεβαιώσεις Αποδοχών Λοιπων", "Αποδείξεις Πληρωμών Οικοδομικών Εργων", "Πίνακας Προσωπικού", "Κατάσταση Επιδοτήσεων Εισφορών ΟΑΕΔ", "Βεβαίωση Απόλυσης Ορισμένου Χρόνου 1", "Βεβαίωση Απόλυσης Ορισμένου Χρόνου 2", "Βεβαίωση Απόλυσης Ορισμένου Χρόνου 3", "Γνωστοποίηση Ορων Ατομικής Σύμβασης Εργασίας", "Αναγγελια Οικειοθελούς Αποχώρησης 1", "Αναγγελια Οικειοθελούς Αποχώρησης 2", "Αναγγελια Οικειοθελούς Αποχώρησης 3", "Καταγγελία Σύμβασης Εργασίας 1", "Καταγγελία Σύμβασης Εργασίας 2", "Καταγγελία Σύμβασης Εργασίας 3", "Αναγγελία Πρόσληψης 1", "Αναγγελία Πρόσληψης 2", "Αναγγελία Πρόσληψης 3", "Οροι ατομικής σύμβασης εργασίας μερικής απασχόλησης", "Αίτηση Απογραφής Ασφαλισμένου-Σελιδα 1", "Αίτηση Απογραφής Ασφαλισμένου-Σελιδα 2", "Αίτηση για χορήγηση βεβαίωσης μη οφειλής", "Αίτηση Απογραφή Εργοδότη-Σελίδα 1", "Αίτηση Απογραφή Εργοδότη-Σελίδα 2", "Αίτηση Απογραφή Εργοδότη-Σελίδα 3", "Αίτηση Απογραφή Εργοδότη-Σελίδα 4", "Ειδικο Βιβλίο Υπερωριών", "Επιδότηση Ημερομισθίου", "Βιβλιο Αδειών 1", "Βιβλιο Αδειών 2", "Βεβαίωση Εποχικότητας", "Αναγγελία Απασχόλησης Συγγενών", "Πρακτική Σπουδαστών 1", "Πρακτική Σπουδαστών 2", "Ημερήσια Απασχόληση Οικοδόμων"})
		Me.EntEpil.Location = New System.Drawing.Point(143, 5)
		Me.EntEpil.Name = "EntEpil"
		Me.EntEpil.Size = New System.Drawing.Size(334, 24)
		Me.EntEpil.TabIndex = 6
		'
		'KenaEnt
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(599, 504)
		Me.Controls.Add(Me.EntEpil)
		Me.Controls.Add(Me.HScroll)
		Me.Controls.Add(Me.VScroll)
		Me.Controls.Add(Me.Frame)
		Me.Controls.Add(Me.Tools)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
		Me.KeyPreview = True
		Me.Location = New System.Drawing.Point(8, 30)
		Me.MaximizeBox = False
		Me.Name = "KenaEnt"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Εκτύπωση Κενών Εντύπων"
		Me.Frame.ResumeLayout(False)
		Me.Frame.PerformLayout()
		CType(Me.Pict, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Tools.ResumeLayout(False)
		Me.Tools.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Button1 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button2 As System.Windows.Forms.ToolStripButton
	Friend WithEvents Button3 As System.Windows.Forms.ToolStripButton
	Friend WithEvents EntEpil As System.Windows.Forms.ComboBox
#End Region 
End Class
