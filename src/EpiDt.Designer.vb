<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EpiDt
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
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Epnomos As System.Windows.Forms.TextBox
	Public WithEvents Epcode As System.Windows.Forms.TextBox
	Public WithEvents Epper As System.Windows.Forms.TextBox
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents EpiTabTabPage0 As System.Windows.Forms.TabPage
	Public WithEvents YesNo5 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo0 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo1 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo2 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo3 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo4 As System.Windows.Forms.ComboBox
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents EpiTabTabPage1 As System.Windows.Forms.TabPage
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents EpVarLekt0 As System.Windows.Forms.Label
	Public WithEvents EpVarLekt1 As System.Windows.Forms.Label
	Public WithEvents EpVarLekt2 As System.Windows.Forms.Label
	Public WithEvents EpVarLekt3 As System.Windows.Forms.Label
	Public WithEvents EpVarLekt4 As System.Windows.Forms.Label
	Public WithEvents EpEpiLekt0 As System.Windows.Forms.Label
	Public WithEvents EpEpiLekt1 As System.Windows.Forms.Label
	Public WithEvents EpEpiLekt2 As System.Windows.Forms.Label
	Public WithEvents EpEpiLekt3 As System.Windows.Forms.Label
	Public WithEvents EpEpiLekt4 As System.Windows.Forms.Label
	Public WithEvents Epepi4 As System.Windows.Forms.TextBox
	Public WithEvents Find9 As System.Windows.Forms.PictureBox
	Public WithEvents Epepi3 As System.Windows.Forms.TextBox
	Public WithEvents Find8 As System.Windows.Forms.PictureBox
	Public WithEvents Epepi2 As System.Windows.Forms.TextBox
	Public WithEvents Find7 As System.Windows.Forms.PictureBox
	Public WithEvents Epepi1 As System.Windows.Forms.TextBox
	Public WithEvents Find6 As System.Windows.Forms.PictureBox
	Public WithEvents Epepi0 As System.Windows.Forms.TextBox
	Public WithEvents Find5 As System.Windows.Forms.PictureBox
	Public WithEvents Find4 As System.Windows.Forms.PictureBox
	Public WithEvents Epvar4 As System.Windows.Forms.TextBox
	Public WithEvents Find3 As System.Windows.Forms.PictureBox
	Public WithEvents Epvar3 As System.Windows.Forms.TextBox
	Public WithEvents Find2 As System.Windows.Forms.PictureBox
	Public WithEvents Epvar2 As System.Windows.Forms.TextBox
	Public WithEvents Find1 As System.Windows.Forms.PictureBox
	Public WithEvents Epvar1 As System.Windows.Forms.TextBox
	Public WithEvents Find0 As System.Windows.Forms.PictureBox
	Public WithEvents Epvar0 As System.Windows.Forms.TextBox
	Public WithEvents Eppos As System.Windows.Forms.TextBox
	Public WithEvents EpPoso As System.Windows.Forms.TextBox
	Public WithEvents EpType As System.Windows.Forms.ComboBox
	Public WithEvents EpiTabTabPage2 As System.Windows.Forms.TabPage
	Public WithEvents EpiTab As System.Windows.Forms.TabControl
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents EpEpiLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents EpVarLekt As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Epepi As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Epvar As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents Find As Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents YesNo As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EpiDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.EpiTab = New System.Windows.Forms.TabControl
        Me.EpiTabTabPage0 = New System.Windows.Forms.TabPage
        Me.EpCod = New System.Windows.Forms.TextBox
        Me.EpKae = New System.Windows.Forms.TextBox
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.Lbl14 = New System.Windows.Forms.Label
        Me.Epnomos = New System.Windows.Forms.TextBox
        Me.Epcode = New System.Windows.Forms.TextBox
        Me.Epper = New System.Windows.Forms.TextBox
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.EpiTabTabPage1 = New System.Windows.Forms.TabPage
        Me.EpBeb = New System.Windows.Forms.CheckBox
        Me.EpMax = New System.Windows.Forms.TextBox
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.EpAll = New System.Windows.Forms.CheckBox
        Me.YesNo5 = New System.Windows.Forms.ComboBox
        Me.YesNo0 = New System.Windows.Forms.ComboBox
        Me.YesNo1 = New System.Windows.Forms.ComboBox
        Me.YesNo2 = New System.Windows.Forms.ComboBox
        Me.YesNo3 = New System.Windows.Forms.ComboBox
        Me.YesNo4 = New System.Windows.Forms.ComboBox
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.EpiTabTabPage2 = New System.Windows.Forms.TabPage
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.EpVarLekt0 = New System.Windows.Forms.Label
        Me.EpVarLekt1 = New System.Windows.Forms.Label
        Me.EpVarLekt2 = New System.Windows.Forms.Label
        Me.EpVarLekt3 = New System.Windows.Forms.Label
        Me.EpVarLekt4 = New System.Windows.Forms.Label
        Me.EpEpiLekt0 = New System.Windows.Forms.Label
        Me.EpEpiLekt1 = New System.Windows.Forms.Label
        Me.EpEpiLekt2 = New System.Windows.Forms.Label
        Me.EpEpiLekt3 = New System.Windows.Forms.Label
        Me.EpEpiLekt4 = New System.Windows.Forms.Label
        Me.Epepi4 = New System.Windows.Forms.TextBox
        Me.Find9 = New System.Windows.Forms.PictureBox
        Me.Epepi3 = New System.Windows.Forms.TextBox
        Me.Find8 = New System.Windows.Forms.PictureBox
        Me.Epepi2 = New System.Windows.Forms.TextBox
        Me.Find7 = New System.Windows.Forms.PictureBox
        Me.Epepi1 = New System.Windows.Forms.TextBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.Epepi0 = New System.Windows.Forms.TextBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.Epvar4 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Epvar3 = New System.Windows.Forms.TextBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Epvar2 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Epvar1 = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Epvar0 = New System.Windows.Forms.TextBox
        Me.Eppos = New System.Windows.Forms.TextBox
        Me.EpPoso = New System.Windows.Forms.TextBox
        Me.EpType = New System.Windows.Forms.ComboBox
        Me.EpEpiLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.EpVarLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Epepi = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Epvar = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.YesNo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.EpThl = New System.Windows.Forms.CheckBox
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EpiTab.SuspendLayout()
        Me.EpiTabTabPage0.SuspendLayout()
        Me.EpiTabTabPage1.SuspendLayout()
        Me.EpiTabTabPage2.SuspendLayout()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EpEpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EpVarLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Epepi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Epvar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(7, 214)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 24
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου επιδόματος) Μεταβολή (καταχώριση υπάρχοντος επιδόματος)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(607, 215)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 46
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(92, 214)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 25
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'EpiTab
        '
        Me.EpiTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage0)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage1)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage2)
        Me.EpiTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.EpiTab.Location = New System.Drawing.Point(3, 3)
        Me.EpiTab.Name = "EpiTab"
        Me.EpiTab.SelectedIndex = 2
        Me.EpiTab.Size = New System.Drawing.Size(631, 213)
        Me.EpiTab.TabIndex = 22
        '
        'EpiTabTabPage0
        '
        Me.EpiTabTabPage0.Controls.Add(Me.EpCod)
        Me.EpiTabTabPage0.Controls.Add(Me.EpKae)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl13)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl14)
        Me.EpiTabTabPage0.Controls.Add(Me.Epnomos)
        Me.EpiTabTabPage0.Controls.Add(Me.Epcode)
        Me.EpiTabTabPage0.Controls.Add(Me.Epper)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl4)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl1)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl0)
        Me.EpiTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage0.Name = "EpiTabTabPage0"
        Me.EpiTabTabPage0.Size = New System.Drawing.Size(623, 187)
        Me.EpiTabTabPage0.TabIndex = 0
        Me.EpiTabTabPage0.Text = "Επίδομα"
        '
        'EpCod
        '
        Me.EpCod.AcceptsReturn = True
        Me.EpCod.BackColor = System.Drawing.SystemColors.Window
        Me.EpCod.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EpCod.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EpCod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpCod.Location = New System.Drawing.Point(197, 88)
        Me.EpCod.MaxLength = 3
        Me.EpCod.Name = "EpCod"
        Me.EpCod.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpCod.Size = New System.Drawing.Size(30, 15)
        Me.EpCod.TabIndex = 4
        '
        'EpKae
        '
        Me.EpKae.AcceptsReturn = True
        Me.EpKae.BackColor = System.Drawing.SystemColors.Window
        Me.EpKae.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EpKae.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EpKae.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpKae.Location = New System.Drawing.Point(197, 67)
        Me.EpKae.MaxLength = 6
        Me.EpKae.Name = "EpKae"
        Me.EpKae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpKae.Size = New System.Drawing.Size(60, 15)
        Me.EpKae.TabIndex = 3
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl13.Location = New System.Drawing.Point(4, 88)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(190, 18)
        Me.Lbl13.TabIndex = 47
        Me.Lbl13.Text = "Κωδικός Ε.Α.Π.:"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl14.Location = New System.Drawing.Point(4, 67)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(190, 18)
        Me.Lbl14.TabIndex = 46
        Me.Lbl14.Text = "ΚΑΕ Ε.Α.Π.:"
        '
        'Epnomos
        '
        Me.Epnomos.AcceptsReturn = True
        Me.Epnomos.BackColor = System.Drawing.SystemColors.Window
        Me.Epnomos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epnomos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epnomos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epnomos.Location = New System.Drawing.Point(197, 46)
        Me.Epnomos.MaxLength = 20
        Me.Epnomos.Name = "Epnomos"
        Me.Epnomos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epnomos.Size = New System.Drawing.Size(198, 15)
        Me.Epnomos.TabIndex = 2
        '
        'Epcode
        '
        Me.Epcode.AcceptsReturn = True
        Me.Epcode.BackColor = System.Drawing.SystemColors.Window
        Me.Epcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epcode.Location = New System.Drawing.Point(197, 4)
        Me.Epcode.MaxLength = 4
        Me.Epcode.Name = "Epcode"
        Me.Epcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epcode.Size = New System.Drawing.Size(40, 15)
        Me.Epcode.TabIndex = 0
        '
        'Epper
        '
        Me.Epper.AcceptsReturn = True
        Me.Epper.BackColor = System.Drawing.SystemColors.Window
        Me.Epper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epper.Location = New System.Drawing.Point(197, 25)
        Me.Epper.MaxLength = 20
        Me.Epper.Name = "Epper"
        Me.Epper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epper.Size = New System.Drawing.Size(198, 15)
        Me.Epper.TabIndex = 1
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(4, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(190, 18)
        Me.Lbl4.TabIndex = 43
        Me.Lbl4.Text = "Νόμος απαλλαγής φόρου:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(4, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(190, 18)
        Me.Lbl1.TabIndex = 42
        Me.Lbl1.Text = "Περιγραφή:           *"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(4, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(190, 18)
        Me.Lbl0.TabIndex = 41
        Me.Lbl0.Text = "Κωδικός:             *"
        '
        'EpiTabTabPage1
        '
        Me.EpiTabTabPage1.Controls.Add(Me.EpThl)
        Me.EpiTabTabPage1.Controls.Add(Me.EpBeb)
        Me.EpiTabTabPage1.Controls.Add(Me.EpMax)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl12)
        Me.EpiTabTabPage1.Controls.Add(Me.EpAll)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo5)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo0)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo1)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo2)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo3)
        Me.EpiTabTabPage1.Controls.Add(Me.YesNo4)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl11)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl2)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl3)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl5)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl6)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl7)
        Me.EpiTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage1.Name = "EpiTabTabPage1"
        Me.EpiTabTabPage1.Size = New System.Drawing.Size(623, 187)
        Me.EpiTabTabPage1.TabIndex = 1
        Me.EpiTabTabPage1.Text = "Λειτουργία"
        '
        'EpBeb
        '
        Me.EpBeb.BackColor = System.Drawing.SystemColors.Control
        Me.EpBeb.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EpBeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpBeb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpBeb.Location = New System.Drawing.Point(5, 166)
        Me.EpBeb.Name = "EpBeb"
        Me.EpBeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpBeb.Size = New System.Drawing.Size(360, 18)
        Me.EpBeb.TabIndex = 11
        Me.EpBeb.Text = "Αθροίζεται στις βεβαιώσεις αποδοχών:"
        Me.EpBeb.UseVisualStyleBackColor = False
        '
        'EpMax
        '
        Me.EpMax.AcceptsReturn = True
        Me.EpMax.BackColor = System.Drawing.SystemColors.Window
        Me.EpMax.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EpMax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EpMax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpMax.Location = New System.Drawing.Point(600, 31)
        Me.EpMax.MaxLength = 2
        Me.EpMax.Name = "EpMax"
        Me.EpMax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpMax.Size = New System.Drawing.Size(18, 15)
        Me.EpMax.TabIndex = 13
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl12.Location = New System.Drawing.Point(420, 31)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(174, 18)
        Me.Lbl12.TabIndex = 58
        Me.Lbl12.Text = "MAX Ημερομίσθια:"
        '
        'EpAll
        '
        Me.EpAll.BackColor = System.Drawing.SystemColors.Control
        Me.EpAll.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EpAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpAll.Location = New System.Drawing.Point(417, 7)
        Me.EpAll.Name = "EpAll"
        Me.EpAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpAll.Size = New System.Drawing.Size(199, 18)
        Me.EpAll.TabIndex = 12
        Me.EpAll.Text = "Υπολογισμός 12μήνων"
        Me.EpAll.UseVisualStyleBackColor = False
        '
        'YesNo5
        '
        Me.YesNo5.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo5, CType(5, Short))
        Me.YesNo5.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo5.Location = New System.Drawing.Point(351, 139)
        Me.YesNo5.Name = "YesNo5"
        Me.YesNo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo5.Size = New System.Drawing.Size(60, 24)
        Me.YesNo5.TabIndex = 10
        '
        'YesNo0
        '
        Me.YesNo0.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo0, CType(0, Short))
        Me.YesNo0.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo0.Location = New System.Drawing.Point(351, 4)
        Me.YesNo0.Name = "YesNo0"
        Me.YesNo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo0.Size = New System.Drawing.Size(60, 24)
        Me.YesNo0.TabIndex = 5
        '
        'YesNo1
        '
        Me.YesNo1.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo1, CType(1, Short))
        Me.YesNo1.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo1.Location = New System.Drawing.Point(351, 31)
        Me.YesNo1.Name = "YesNo1"
        Me.YesNo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo1.Size = New System.Drawing.Size(60, 24)
        Me.YesNo1.TabIndex = 6
        '
        'YesNo2
        '
        Me.YesNo2.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo2, CType(2, Short))
        Me.YesNo2.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo2.Location = New System.Drawing.Point(351, 58)
        Me.YesNo2.Name = "YesNo2"
        Me.YesNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo2.Size = New System.Drawing.Size(60, 24)
        Me.YesNo2.TabIndex = 7
        '
        'YesNo3
        '
        Me.YesNo3.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo3, CType(3, Short))
        Me.YesNo3.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo3.Location = New System.Drawing.Point(351, 85)
        Me.YesNo3.Name = "YesNo3"
        Me.YesNo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo3.Size = New System.Drawing.Size(60, 24)
        Me.YesNo3.TabIndex = 8
        '
        'YesNo4
        '
        Me.YesNo4.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo4, CType(4, Short))
        Me.YesNo4.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo4.Location = New System.Drawing.Point(351, 112)
        Me.YesNo4.Name = "YesNo4"
        Me.YesNo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo4.Size = New System.Drawing.Size(60, 24)
        Me.YesNo4.TabIndex = 9
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(5, 142)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(342, 18)
        Me.Lbl11.TabIndex = 56
        Me.Lbl11.Text = "Αποδοχές σε είδος:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(5, 7)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(342, 18)
        Me.Lbl2.TabIndex = 40
        Me.Lbl2.Text = "Ασφαλιστικές εισφορές:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(5, 34)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(342, 18)
        Me.Lbl3.TabIndex = 39
        Me.Lbl3.Text = "Φόρος μισθωτών υπηρεσιών:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(5, 61)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(342, 18)
        Me.Lbl5.TabIndex = 38
        Me.Lbl5.Text = "Τακτικές αποδοχές:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(5, 88)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(342, 18)
        Me.Lbl6.TabIndex = 37
        Me.Lbl6.Text = "Εφάπαξ αμοιβή:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(5, 115)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(342, 18)
        Me.Lbl7.TabIndex = 36
        Me.Lbl7.Text = "Συμμετέχει στον υπολογισμό των υπερωριών:"
        '
        'EpiTabTabPage2
        '
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl10)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl9)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl8)
        Me.EpiTabTabPage2.Controls.Add(Me.EpVarLekt0)
        Me.EpiTabTabPage2.Controls.Add(Me.EpVarLekt1)
        Me.EpiTabTabPage2.Controls.Add(Me.EpVarLekt2)
        Me.EpiTabTabPage2.Controls.Add(Me.EpVarLekt3)
        Me.EpiTabTabPage2.Controls.Add(Me.EpVarLekt4)
        Me.EpiTabTabPage2.Controls.Add(Me.EpEpiLekt0)
        Me.EpiTabTabPage2.Controls.Add(Me.EpEpiLekt1)
        Me.EpiTabTabPage2.Controls.Add(Me.EpEpiLekt2)
        Me.EpiTabTabPage2.Controls.Add(Me.EpEpiLekt3)
        Me.EpiTabTabPage2.Controls.Add(Me.EpEpiLekt4)
        Me.EpiTabTabPage2.Controls.Add(Me.Epepi4)
        Me.EpiTabTabPage2.Controls.Add(Me.Find9)
        Me.EpiTabTabPage2.Controls.Add(Me.Epepi3)
        Me.EpiTabTabPage2.Controls.Add(Me.Find8)
        Me.EpiTabTabPage2.Controls.Add(Me.Epepi2)
        Me.EpiTabTabPage2.Controls.Add(Me.Find7)
        Me.EpiTabTabPage2.Controls.Add(Me.Epepi1)
        Me.EpiTabTabPage2.Controls.Add(Me.Find6)
        Me.EpiTabTabPage2.Controls.Add(Me.Epepi0)
        Me.EpiTabTabPage2.Controls.Add(Me.Find5)
        Me.EpiTabTabPage2.Controls.Add(Me.Find4)
        Me.EpiTabTabPage2.Controls.Add(Me.Epvar4)
        Me.EpiTabTabPage2.Controls.Add(Me.Find3)
        Me.EpiTabTabPage2.Controls.Add(Me.Epvar3)
        Me.EpiTabTabPage2.Controls.Add(Me.Find2)
        Me.EpiTabTabPage2.Controls.Add(Me.Epvar2)
        Me.EpiTabTabPage2.Controls.Add(Me.Find1)
        Me.EpiTabTabPage2.Controls.Add(Me.Epvar1)
        Me.EpiTabTabPage2.Controls.Add(Me.Find0)
        Me.EpiTabTabPage2.Controls.Add(Me.Epvar0)
        Me.EpiTabTabPage2.Controls.Add(Me.Eppos)
        Me.EpiTabTabPage2.Controls.Add(Me.EpPoso)
        Me.EpiTabTabPage2.Controls.Add(Me.EpType)
        Me.EpiTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage2.Name = "EpiTabTabPage2"
        Me.EpiTabTabPage2.Size = New System.Drawing.Size(623, 187)
        Me.EpiTabTabPage2.TabIndex = 2
        Me.EpiTabTabPage2.Text = "Υπολογισμός"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 52)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(587, 18)
        Me.Lbl10.TabIndex = 33
        Me.Lbl10.Text = "Ποσοστό     Πεδίο υπολογισμού               Επίδομα υπολογισμού"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 31)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(182, 18)
        Me.Lbl9.TabIndex = 34
        Me.Lbl9.Text = "Αξία επιδόματος:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 7)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(182, 18)
        Me.Lbl8.TabIndex = 35
        Me.Lbl8.Text = "Τρόπος υπολογισμού:"
        '
        'EpVarLekt0
        '
        Me.EpVarLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.EpVarLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpVarLekt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpVarLekt.SetIndex(Me.EpVarLekt0, CType(0, Short))
        Me.EpVarLekt0.Location = New System.Drawing.Point(117, 73)
        Me.EpVarLekt0.Name = "EpVarLekt0"
        Me.EpVarLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpVarLekt0.Size = New System.Drawing.Size(198, 18)
        Me.EpVarLekt0.TabIndex = 46
        '
        'EpVarLekt1
        '
        Me.EpVarLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EpVarLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpVarLekt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpVarLekt.SetIndex(Me.EpVarLekt1, CType(1, Short))
        Me.EpVarLekt1.Location = New System.Drawing.Point(117, 94)
        Me.EpVarLekt1.Name = "EpVarLekt1"
        Me.EpVarLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpVarLekt1.Size = New System.Drawing.Size(197, 18)
        Me.EpVarLekt1.TabIndex = 47
        '
        'EpVarLekt2
        '
        Me.EpVarLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EpVarLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpVarLekt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpVarLekt.SetIndex(Me.EpVarLekt2, CType(2, Short))
        Me.EpVarLekt2.Location = New System.Drawing.Point(117, 115)
        Me.EpVarLekt2.Name = "EpVarLekt2"
        Me.EpVarLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpVarLekt2.Size = New System.Drawing.Size(197, 18)
        Me.EpVarLekt2.TabIndex = 48
        '
        'EpVarLekt3
        '
        Me.EpVarLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.EpVarLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpVarLekt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpVarLekt.SetIndex(Me.EpVarLekt3, CType(3, Short))
        Me.EpVarLekt3.Location = New System.Drawing.Point(117, 136)
        Me.EpVarLekt3.Name = "EpVarLekt3"
        Me.EpVarLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpVarLekt3.Size = New System.Drawing.Size(197, 18)
        Me.EpVarLekt3.TabIndex = 49
        '
        'EpVarLekt4
        '
        Me.EpVarLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.EpVarLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpVarLekt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpVarLekt.SetIndex(Me.EpVarLekt4, CType(4, Short))
        Me.EpVarLekt4.Location = New System.Drawing.Point(117, 157)
        Me.EpVarLekt4.Name = "EpVarLekt4"
        Me.EpVarLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpVarLekt4.Size = New System.Drawing.Size(197, 18)
        Me.EpVarLekt4.TabIndex = 50
        '
        'EpEpiLekt0
        '
        Me.EpEpiLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.EpEpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpEpiLekt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpEpiLekt.SetIndex(Me.EpEpiLekt0, CType(0, Short))
        Me.EpEpiLekt0.Location = New System.Drawing.Point(393, 73)
        Me.EpEpiLekt0.Name = "EpEpiLekt0"
        Me.EpEpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpEpiLekt0.Size = New System.Drawing.Size(198, 18)
        Me.EpEpiLekt0.TabIndex = 51
        '
        'EpEpiLekt1
        '
        Me.EpEpiLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EpEpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpEpiLekt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpEpiLekt.SetIndex(Me.EpEpiLekt1, CType(1, Short))
        Me.EpEpiLekt1.Location = New System.Drawing.Point(393, 94)
        Me.EpEpiLekt1.Name = "EpEpiLekt1"
        Me.EpEpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpEpiLekt1.Size = New System.Drawing.Size(197, 18)
        Me.EpEpiLekt1.TabIndex = 52
        '
        'EpEpiLekt2
        '
        Me.EpEpiLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EpEpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpEpiLekt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpEpiLekt.SetIndex(Me.EpEpiLekt2, CType(2, Short))
        Me.EpEpiLekt2.Location = New System.Drawing.Point(393, 115)
        Me.EpEpiLekt2.Name = "EpEpiLekt2"
        Me.EpEpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpEpiLekt2.Size = New System.Drawing.Size(197, 18)
        Me.EpEpiLekt2.TabIndex = 53
        '
        'EpEpiLekt3
        '
        Me.EpEpiLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.EpEpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpEpiLekt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpEpiLekt.SetIndex(Me.EpEpiLekt3, CType(3, Short))
        Me.EpEpiLekt3.Location = New System.Drawing.Point(393, 136)
        Me.EpEpiLekt3.Name = "EpEpiLekt3"
        Me.EpEpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpEpiLekt3.Size = New System.Drawing.Size(197, 18)
        Me.EpEpiLekt3.TabIndex = 54
        '
        'EpEpiLekt4
        '
        Me.EpEpiLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.EpEpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpEpiLekt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpEpiLekt.SetIndex(Me.EpEpiLekt4, CType(4, Short))
        Me.EpEpiLekt4.Location = New System.Drawing.Point(393, 157)
        Me.EpEpiLekt4.Name = "EpEpiLekt4"
        Me.EpEpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpEpiLekt4.Size = New System.Drawing.Size(197, 18)
        Me.EpEpiLekt4.TabIndex = 55
        '
        'Epepi4
        '
        Me.Epepi4.AcceptsReturn = True
        Me.Epepi4.BackColor = System.Drawing.SystemColors.Window
        Me.Epepi4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epepi4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epepi4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epepi.SetIndex(Me.Epepi4, CType(4, Short))
        Me.Epepi4.Location = New System.Drawing.Point(351, 157)
        Me.Epepi4.MaxLength = 10
        Me.Epepi4.Name = "Epepi4"
        Me.Epepi4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epepi4.Size = New System.Drawing.Size(40, 15)
        Me.Epepi4.TabIndex = 27
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(330, 157)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 23
        Me.Find9.TabStop = False
        '
        'Epepi3
        '
        Me.Epepi3.AcceptsReturn = True
        Me.Epepi3.BackColor = System.Drawing.SystemColors.Window
        Me.Epepi3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epepi3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epepi3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epepi.SetIndex(Me.Epepi3, CType(3, Short))
        Me.Epepi3.Location = New System.Drawing.Point(351, 136)
        Me.Epepi3.MaxLength = 10
        Me.Epepi3.Name = "Epepi3"
        Me.Epepi3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epepi3.Size = New System.Drawing.Size(40, 15)
        Me.Epepi3.TabIndex = 26
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(330, 136)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 24
        Me.Find8.TabStop = False
        '
        'Epepi2
        '
        Me.Epepi2.AcceptsReturn = True
        Me.Epepi2.BackColor = System.Drawing.SystemColors.Window
        Me.Epepi2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epepi2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epepi2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epepi.SetIndex(Me.Epepi2, CType(2, Short))
        Me.Epepi2.Location = New System.Drawing.Point(351, 115)
        Me.Epepi2.MaxLength = 10
        Me.Epepi2.Name = "Epepi2"
        Me.Epepi2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epepi2.Size = New System.Drawing.Size(40, 15)
        Me.Epepi2.TabIndex = 25
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(330, 115)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 25
        Me.Find7.TabStop = False
        '
        'Epepi1
        '
        Me.Epepi1.AcceptsReturn = True
        Me.Epepi1.BackColor = System.Drawing.SystemColors.Window
        Me.Epepi1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epepi1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epepi1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epepi.SetIndex(Me.Epepi1, CType(1, Short))
        Me.Epepi1.Location = New System.Drawing.Point(351, 94)
        Me.Epepi1.MaxLength = 10
        Me.Epepi1.Name = "Epepi1"
        Me.Epepi1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epepi1.Size = New System.Drawing.Size(40, 15)
        Me.Epepi1.TabIndex = 24
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(330, 94)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 26
        Me.Find6.TabStop = False
        '
        'Epepi0
        '
        Me.Epepi0.AcceptsReturn = True
        Me.Epepi0.BackColor = System.Drawing.SystemColors.Window
        Me.Epepi0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epepi0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epepi0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epepi.SetIndex(Me.Epepi0, CType(0, Short))
        Me.Epepi0.Location = New System.Drawing.Point(351, 73)
        Me.Epepi0.MaxLength = 4
        Me.Epepi0.Name = "Epepi0"
        Me.Epepi0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epepi0.Size = New System.Drawing.Size(40, 15)
        Me.Epepi0.TabIndex = 23
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(330, 73)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 27
        Me.Find5.TabStop = False
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(72, 157)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 28
        Me.Find4.TabStop = False
        '
        'Epvar4
        '
        Me.Epvar4.AcceptsReturn = True
        Me.Epvar4.BackColor = System.Drawing.SystemColors.Window
        Me.Epvar4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epvar4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epvar4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epvar.SetIndex(Me.Epvar4, CType(4, Short))
        Me.Epvar4.Location = New System.Drawing.Point(93, 157)
        Me.Epvar4.MaxLength = 6
        Me.Epvar4.Name = "Epvar4"
        Me.Epvar4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epvar4.Size = New System.Drawing.Size(20, 15)
        Me.Epvar4.TabIndex = 22
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(72, 136)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 29
        Me.Find3.TabStop = False
        '
        'Epvar3
        '
        Me.Epvar3.AcceptsReturn = True
        Me.Epvar3.BackColor = System.Drawing.SystemColors.Window
        Me.Epvar3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epvar3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epvar3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epvar.SetIndex(Me.Epvar3, CType(3, Short))
        Me.Epvar3.Location = New System.Drawing.Point(93, 136)
        Me.Epvar3.MaxLength = 6
        Me.Epvar3.Name = "Epvar3"
        Me.Epvar3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epvar3.Size = New System.Drawing.Size(20, 15)
        Me.Epvar3.TabIndex = 21
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(72, 115)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 30
        Me.Find2.TabStop = False
        '
        'Epvar2
        '
        Me.Epvar2.AcceptsReturn = True
        Me.Epvar2.BackColor = System.Drawing.SystemColors.Window
        Me.Epvar2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epvar2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epvar2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epvar.SetIndex(Me.Epvar2, CType(2, Short))
        Me.Epvar2.Location = New System.Drawing.Point(93, 115)
        Me.Epvar2.MaxLength = 6
        Me.Epvar2.Name = "Epvar2"
        Me.Epvar2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epvar2.Size = New System.Drawing.Size(20, 15)
        Me.Epvar2.TabIndex = 20
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(72, 94)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 31
        Me.Find1.TabStop = False
        '
        'Epvar1
        '
        Me.Epvar1.AcceptsReturn = True
        Me.Epvar1.BackColor = System.Drawing.SystemColors.Window
        Me.Epvar1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epvar1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epvar1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epvar.SetIndex(Me.Epvar1, CType(1, Short))
        Me.Epvar1.Location = New System.Drawing.Point(93, 94)
        Me.Epvar1.MaxLength = 6
        Me.Epvar1.Name = "Epvar1"
        Me.Epvar1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epvar1.Size = New System.Drawing.Size(20, 15)
        Me.Epvar1.TabIndex = 19
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(72, 73)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 32
        Me.Find0.TabStop = False
        '
        'Epvar0
        '
        Me.Epvar0.AcceptsReturn = True
        Me.Epvar0.BackColor = System.Drawing.SystemColors.Window
        Me.Epvar0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Epvar0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Epvar0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epvar.SetIndex(Me.Epvar0, CType(0, Short))
        Me.Epvar0.Location = New System.Drawing.Point(93, 73)
        Me.Epvar0.MaxLength = 2
        Me.Epvar0.Name = "Epvar0"
        Me.Epvar0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epvar0.Size = New System.Drawing.Size(20, 15)
        Me.Epvar0.TabIndex = 18
        '
        'Eppos
        '
        Me.Eppos.AcceptsReturn = True
        Me.Eppos.BackColor = System.Drawing.SystemColors.Window
        Me.Eppos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Eppos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eppos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eppos.Location = New System.Drawing.Point(6, 73)
        Me.Eppos.MaxLength = 6
        Me.Eppos.Name = "Eppos"
        Me.Eppos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eppos.Size = New System.Drawing.Size(60, 15)
        Me.Eppos.TabIndex = 17
        Me.Eppos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EpPoso
        '
        Me.EpPoso.AcceptsReturn = True
        Me.EpPoso.BackColor = System.Drawing.SystemColors.Window
        Me.EpPoso.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.EpPoso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EpPoso.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpPoso.Location = New System.Drawing.Point(189, 31)
        Me.EpPoso.MaxLength = 10
        Me.EpPoso.Name = "EpPoso"
        Me.EpPoso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpPoso.Size = New System.Drawing.Size(99, 15)
        Me.EpPoso.TabIndex = 16
        Me.EpPoso.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EpType
        '
        Me.EpType.BackColor = System.Drawing.SystemColors.Window
        Me.EpType.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EpType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EpType.Items.AddRange(New Object() {"Σταθερό", "Χρηματικό", "Υπολογιστικό", "Max αποδοχές", "Ωρομίσθιο"})
        Me.EpType.Location = New System.Drawing.Point(189, 4)
        Me.EpType.Name = "EpType"
        Me.EpType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpType.Size = New System.Drawing.Size(130, 24)
        Me.EpType.TabIndex = 15
        '
        'EpThl
        '
        Me.EpThl.BackColor = System.Drawing.SystemColors.Control
        Me.EpThl.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EpThl.Cursor = System.Windows.Forms.Cursors.Default
        Me.EpThl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EpThl.Location = New System.Drawing.Point(417, 58)
        Me.EpThl.Name = "EpThl"
        Me.EpThl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EpThl.Size = New System.Drawing.Size(199, 18)
        Me.EpThl.TabIndex = 14
        Me.EpThl.Text = "Τηλέργασια"
        Me.EpThl.UseVisualStyleBackColor = False
        '
        'EpiDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(632, 240)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.EpiTab)
        Me.Controls.Add(Me.HlpImg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EpiDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EpiTab.ResumeLayout(False)
        Me.EpiTabTabPage0.ResumeLayout(False)
        Me.EpiTabTabPage0.PerformLayout()
        Me.EpiTabTabPage1.ResumeLayout(False)
        Me.EpiTabTabPage1.PerformLayout()
        Me.EpiTabTabPage2.ResumeLayout(False)
        Me.EpiTabTabPage2.PerformLayout()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EpEpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EpVarLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Epepi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Epvar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents EpMax As System.Windows.Forms.TextBox
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents EpAll As System.Windows.Forms.CheckBox
	Public WithEvents EpBeb As System.Windows.Forms.CheckBox
	Public WithEvents EpCod As System.Windows.Forms.TextBox
	Public WithEvents EpKae As System.Windows.Forms.TextBox
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents EpThl As System.Windows.Forms.CheckBox
#End Region 
End Class
