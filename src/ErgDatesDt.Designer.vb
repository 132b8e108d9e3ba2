<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErgDatesDt
	Inherits System.Windows.Forms.Form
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
	Public WithEvents ApolAit As System.Windows.Forms.ComboBox
	Public WithEvents OmadApol As System.Windows.Forms.CheckBox
	Public WithEvents Cal4 As System.Windows.Forms.PictureBox
	Public WithEvents KatabApoz As System.Windows.Forms.TextBox
	Public WithEvents Sxol As System.Windows.Forms.TextBox
	Public WithEvents ApolTyp As System.Windows.Forms.ComboBox
	Public WithEvents Dsymv As System.Windows.Forms.TextBox
	Public WithEvents Cal3 As System.Windows.Forms.PictureBox
	Public WithEvents Cal2 As System.Windows.Forms.PictureBox
	Public WithEvents Cal1 As System.Windows.Forms.PictureBox
	Public WithEvents Cal0 As System.Windows.Forms.PictureBox
	Public WithEvents Dproyp As System.Windows.Forms.TextBox
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Dapol As System.Windows.Forms.TextBox
	Public WithEvents Dpros As System.Windows.Forms.TextBox
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl72 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Cal As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents EpidDat As System.Windows.Forms.TextBox
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Cal5 As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDatesDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Dproyp = New System.Windows.Forms.TextBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.ApolAit = New System.Windows.Forms.ComboBox()
        Me.OmadApol = New System.Windows.Forms.CheckBox()
        Me.Cal4 = New System.Windows.Forms.PictureBox()
        Me.KatabApoz = New System.Windows.Forms.TextBox()
        Me.Sxol = New System.Windows.Forms.TextBox()
        Me.ApolTyp = New System.Windows.Forms.ComboBox()
        Me.Dsymv = New System.Windows.Forms.TextBox()
        Me.Cal3 = New System.Windows.Forms.PictureBox()
        Me.Cal2 = New System.Windows.Forms.PictureBox()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Dapol = New System.Windows.Forms.TextBox()
        Me.Dpros = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Cal5 = New System.Windows.Forms.PictureBox()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.EpidDat = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Dproyp
        '
        Me.Dproyp.AcceptsReturn = True
        Me.Dproyp.BackColor = System.Drawing.SystemColors.Window
        Me.Dproyp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dproyp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dproyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dproyp.Location = New System.Drawing.Point(184, 46)
        Me.Dproyp.MaxLength = 10
        Me.Dproyp.Name = "Dproyp"
        Me.Dproyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dproyp.Size = New System.Drawing.Size(99, 15)
        Me.Dproyp.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.Dproyp, "Σε περίπτωση υπαλλήλου ερφαρμόζεται ο ν.3198/1955 (ΑΠ 2064)")
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(0, 222)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 9
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου διατήματος εργασίας) ή Μεταβολή (καταχώριση υπάρχοντος" & _
                " διαστήματος εργασίας)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'ApolAit
        '
        Me.ApolAit.BackColor = System.Drawing.SystemColors.Window
        Me.ApolAit.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApolAit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApolAit.Enabled = False
        Me.ApolAit.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ApolAit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApolAit.Items.AddRange(New Object() {"", "Ικανότητα Εργαζόμενου", "Συμπεριφορά Εργαζόμενου", "Λειτουργικές Απαιτήσεις"})
        Me.ApolAit.Location = New System.Drawing.Point(173, 175)
        Me.ApolAit.Name = "ApolAit"
        Me.ApolAit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApolAit.Size = New System.Drawing.Size(211, 23)
        Me.ApolAit.TabIndex = 8
        '
        'OmadApol
        '
        Me.OmadApol.BackColor = System.Drawing.SystemColors.Control
        Me.OmadApol.Cursor = System.Windows.Forms.Cursors.Default
        Me.OmadApol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OmadApol.Location = New System.Drawing.Point(6, 134)
        Me.OmadApol.Name = "OmadApol"
        Me.OmadApol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OmadApol.Size = New System.Drawing.Size(281, 18)
        Me.OmadApol.TabIndex = 6
        Me.OmadApol.Text = "Δεν αφορά ομαδικές απολύσεις"
        Me.OmadApol.UseVisualStyleBackColor = False
        '
        'Cal4
        '
        Me.Cal4.BackColor = System.Drawing.SystemColors.Control
        Me.Cal4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal4.Image = CType(resources.GetObject("Cal4.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
        Me.Cal4.Location = New System.Drawing.Point(286, 114)
        Me.Cal4.Name = "Cal4"
        Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal4.Size = New System.Drawing.Size(20, 20)
        Me.Cal4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal4.TabIndex = 21
        Me.Cal4.TabStop = False
        '
        'KatabApoz
        '
        Me.KatabApoz.AcceptsReturn = True
        Me.KatabApoz.BackColor = System.Drawing.SystemColors.Window
        Me.KatabApoz.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KatabApoz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KatabApoz.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KatabApoz.Location = New System.Drawing.Point(184, 114)
        Me.KatabApoz.MaxLength = 10
        Me.KatabApoz.Name = "KatabApoz"
        Me.KatabApoz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KatabApoz.Size = New System.Drawing.Size(99, 15)
        Me.KatabApoz.TabIndex = 5
        '
        'Sxol
        '
        Me.Sxol.AcceptsReturn = True
        Me.Sxol.BackColor = System.Drawing.SystemColors.Window
        Me.Sxol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sxol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sxol.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Sxol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sxol.Location = New System.Drawing.Point(125, 154)
        Me.Sxol.MaxLength = 50
        Me.Sxol.Multiline = True
        Me.Sxol.Name = "Sxol"
        Me.Sxol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sxol.Size = New System.Drawing.Size(257, 15)
        Me.Sxol.TabIndex = 7
        '
        'ApolTyp
        '
        Me.ApolTyp.BackColor = System.Drawing.SystemColors.Window
        Me.ApolTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ApolTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ApolTyp.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ApolTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApolTyp.Items.AddRange(New Object() {"", "Οικειοθελής", "Απόλυση", "Συνταξιοδότηση", "Λήξη Σύμβασης", "Αλλο", "Οικειοθελής-Εξωδικη Δήλωση"})
        Me.ApolTyp.Location = New System.Drawing.Point(182, 88)
        Me.ApolTyp.Name = "ApolTyp"
        Me.ApolTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApolTyp.Size = New System.Drawing.Size(202, 23)
        Me.ApolTyp.TabIndex = 4
        '
        'Dsymv
        '
        Me.Dsymv.AcceptsReturn = True
        Me.Dsymv.BackColor = System.Drawing.SystemColors.Window
        Me.Dsymv.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dsymv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dsymv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dsymv.Location = New System.Drawing.Point(184, 67)
        Me.Dsymv.MaxLength = 10
        Me.Dsymv.Name = "Dsymv"
        Me.Dsymv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dsymv.Size = New System.Drawing.Size(99, 15)
        Me.Dsymv.TabIndex = 3
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal3.Image = CType(resources.GetObject("Cal3.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(287, 67)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(20, 20)
        Me.Cal3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal3.TabIndex = 17
        Me.Cal3.TabStop = False
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(287, 46)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 16
        Me.Cal2.TabStop = False
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(287, 25)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 15
        Me.Cal1.TabStop = False
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(287, 4)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 14
        Me.Cal0.TabStop = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(85, 222)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 10
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Dapol
        '
        Me.Dapol.AcceptsReturn = True
        Me.Dapol.BackColor = System.Drawing.SystemColors.Window
        Me.Dapol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dapol.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dapol.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dapol.Location = New System.Drawing.Point(184, 25)
        Me.Dapol.MaxLength = 10
        Me.Dapol.Name = "Dapol"
        Me.Dapol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dapol.Size = New System.Drawing.Size(99, 15)
        Me.Dapol.TabIndex = 1
        '
        'Dpros
        '
        Me.Dpros.AcceptsReturn = True
        Me.Dpros.BackColor = System.Drawing.SystemColors.Window
        Me.Dpros.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dpros.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dpros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dpros.Location = New System.Drawing.Point(184, 4)
        Me.Dpros.MaxLength = 10
        Me.Dpros.Name = "Dpros"
        Me.Dpros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dpros.Size = New System.Drawing.Size(99, 15)
        Me.Dpros.TabIndex = 0
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 178)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(164, 18)
        Me.Lbl6.TabIndex = 23
        Me.Lbl6.Text = "Αιτιολογ.Απόλυσης:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 114)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(175, 18)
        Me.Lbl5.TabIndex = 22
        Me.Lbl5.Text = "Ημερ.καταβ.αποζημ.:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 154)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(116, 18)
        Me.Lbl4.TabIndex = 20
        Me.Lbl4.Text = "Παρατηρήσεις:"
        '
        'Lbl72
        '
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(3, 89)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(175, 18)
        Me.Lbl72.TabIndex = 19
        Me.Lbl72.Text = "Αιτία Αποχώρισης:"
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
        Me.Lbl3.Size = New System.Drawing.Size(175, 18)
        Me.Lbl3.TabIndex = 18
        Me.Lbl3.Text = "Συμβατική Ημερ/νία:"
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
        Me.Lbl2.Size = New System.Drawing.Size(175, 18)
        Me.Lbl2.TabIndex = 13
        Me.Lbl2.Text = "Ημερ/νία Προειδ/σης:"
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
        Me.Lbl1.Size = New System.Drawing.Size(175, 18)
        Me.Lbl1.TabIndex = 12
        Me.Lbl1.Text = "Ημερ/νία Αποχώρησης:"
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
        Me.Lbl0.Size = New System.Drawing.Size(175, 18)
        Me.Lbl0.TabIndex = 11
        Me.Lbl0.Text = "Ημερ/νία Πρόσληψης:*"
        '
        'Cal5
        '
        Me.Cal5.BackColor = System.Drawing.SystemColors.Control
        Me.Cal5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal5.Image = CType(resources.GetObject("Cal5.Image"), System.Drawing.Image)
        Me.Cal.SetIndex(Me.Cal5, CType(5, Short))
        Me.Cal5.Location = New System.Drawing.Point(275, 202)
        Me.Cal5.Name = "Cal5"
        Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal5.Size = New System.Drawing.Size(20, 20)
        Me.Cal5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal5.TabIndex = 25
        Me.Cal5.TabStop = False
        '
        'EpidDat
        '
        Me.EpidDat.AcceptsReturn = True
        Me.EpidDat.BackColor = System.Drawing.SystemColors.Window
        Me.EpidDat.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EpidDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EpidDat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpidDat.Location = New System.Drawing.Point(173, 202)
        Me.EpidDat.MaxLength = 10
        Me.EpidDat.Name = "EpidDat"
        Me.EpidDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpidDat.Size = New System.Drawing.Size(99, 15)
        Me.EpidDat.TabIndex = 9
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl7.Location = New System.Drawing.Point(3, 201)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(164, 18)
        Me.Lbl7.TabIndex = 26
        Me.Lbl7.Text = "Ημερ.καταβ.αποζημ.:"
        '
        'ErgDatesDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(384, 243)
        Me.Controls.Add(Me.EpidDat)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Cal5)
        Me.Controls.Add(Me.ApolAit)
        Me.Controls.Add(Me.OmadApol)
        Me.Controls.Add(Me.KatabApoz)
        Me.Controls.Add(Me.Sxol)
        Me.Controls.Add(Me.ApolTyp)
        Me.Controls.Add(Me.Dsymv)
        Me.Controls.Add(Me.Cal3)
        Me.Controls.Add(Me.Cal2)
        Me.Controls.Add(Me.Cal1)
        Me.Controls.Add(Me.Cal0)
        Me.Controls.Add(Me.Dproyp)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.Dapol)
        Me.Controls.Add(Me.Dpros)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl72)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Cal4)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ErgDatesDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
