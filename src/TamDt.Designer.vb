<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TamDt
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
	Public WithEvents IstBut As System.Windows.Forms.Button
	Public WithEvents ExitBut As System.Windows.Forms.Button
	Public WithEvents SaveBut As System.Windows.Forms.Button
	Public WithEvents Lbl0 As System.Windows.Forms.Label
	Public WithEvents Lbl1 As System.Windows.Forms.Label
	Public WithEvents Lbl4 As System.Windows.Forms.Label
	Public WithEvents Lbl7 As System.Windows.Forms.Label
	Public WithEvents TtamLekt As System.Windows.Forms.Label
	Public WithEvents Lbl12 As System.Windows.Forms.Label
	Public WithEvents Lbl13 As System.Windows.Forms.Label
	Public WithEvents Tper As System.Windows.Forms.TextBox
	Public WithEvents Tcode As System.Windows.Forms.TextBox
	Public WithEvents Find As System.Windows.Forms.PictureBox
	Public WithEvents Ttameio As System.Windows.Forms.TextBox
	Public WithEvents Tpaket As System.Windows.Forms.TextBox
	Public WithEvents KrKae As System.Windows.Forms.TextBox
	Public WithEvents KrCode As System.Windows.Forms.TextBox
	Public WithEvents TamTabTabPage0 As System.Windows.Forms.TabPage
	Public WithEvents Lbl6 As System.Windows.Forms.Label
	Public WithEvents Lbl5 As System.Windows.Forms.Label
	Public WithEvents Lbl3 As System.Windows.Forms.Label
	Public WithEvents Lbl2 As System.Windows.Forms.Label
	Public WithEvents Lbl8 As System.Windows.Forms.Label
	Public WithEvents Lbl9 As System.Windows.Forms.Label
	Public WithEvents Lbl10 As System.Windows.Forms.Label
	Public WithEvents Lbl11 As System.Windows.Forms.Label
	Public WithEvents YesNo3 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo2 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo1 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo0 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo4 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo5 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo6 As System.Windows.Forms.ComboBox
	Public WithEvents YesNo7 As System.Windows.Forms.ComboBox
	Public WithEvents TamTabTabPage1 As System.Windows.Forms.TabPage
	Public WithEvents TamTab As System.Windows.Forms.TabControl
	Public WithEvents HlpImg As System.Windows.Forms.PictureBox
	Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents YesNo As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TamDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.IstBut = New System.Windows.Forms.Button()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.TamTab = New System.Windows.Forms.TabControl()
        Me.TamTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.Dpaket = New System.Windows.Forms.TextBox()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.TtamLekt = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Tper = New System.Windows.Forms.TextBox()
        Me.Tcode = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Ttameio = New System.Windows.Forms.TextBox()
        Me.Tpaket = New System.Windows.Forms.TextBox()
        Me.KrKae = New System.Windows.Forms.TextBox()
        Me.KrCode = New System.Windows.Forms.TextBox()
        Me.TamTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.YesNo3 = New System.Windows.Forms.ComboBox()
        Me.YesNo2 = New System.Windows.Forms.ComboBox()
        Me.YesNo1 = New System.Windows.Forms.ComboBox()
        Me.YesNo0 = New System.Windows.Forms.ComboBox()
        Me.YesNo4 = New System.Windows.Forms.ComboBox()
        Me.YesNo5 = New System.Windows.Forms.ComboBox()
        Me.YesNo6 = New System.Windows.Forms.ComboBox()
        Me.YesNo7 = New System.Windows.Forms.ComboBox()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.YesNo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TamTab.SuspendLayout()
        Me.TamTabTabPage0.SuspendLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TamTabTabPage1.SuspendLayout()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'IstBut
        '
        Me.IstBut.BackColor = System.Drawing.SystemColors.Control
        Me.IstBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.IstBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IstBut.Location = New System.Drawing.Point(88, 239)
        Me.IstBut.Name = "IstBut"
        Me.IstBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IstBut.Size = New System.Drawing.Size(82, 22)
        Me.IstBut.TabIndex = 16
        Me.IstBut.Text = "Ιστορικό"
        Me.ToolTip1.SetToolTip(Me.IstBut, "Διαχείρηση ιστορικών στοιχείων ταμείου")
        Me.IstBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(4, 239)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 15
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου ταμείου) ή Μεταβολή (καταχώριση υπάρχοντος ταμείου)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(432, 192)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 26
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(172, 239)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 17
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'TamTab
        '
        Me.TamTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TamTab.Controls.Add(Me.TamTabTabPage0)
        Me.TamTab.Controls.Add(Me.TamTabTabPage1)
        Me.TamTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.TamTab.Location = New System.Drawing.Point(3, 4)
        Me.TamTab.Name = "TamTab"
        Me.TamTab.SelectedIndex = 1
        Me.TamTab.Size = New System.Drawing.Size(469, 233)
        Me.TamTab.TabIndex = 13
        '
        'TamTabTabPage0
        '
        Me.TamTabTabPage0.Controls.Add(Me.Dpaket)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl14)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl0)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl1)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl4)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl7)
        Me.TamTabTabPage0.Controls.Add(Me.TtamLekt)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl12)
        Me.TamTabTabPage0.Controls.Add(Me.Lbl13)
        Me.TamTabTabPage0.Controls.Add(Me.Tper)
        Me.TamTabTabPage0.Controls.Add(Me.Tcode)
        Me.TamTabTabPage0.Controls.Add(Me.Find)
        Me.TamTabTabPage0.Controls.Add(Me.Ttameio)
        Me.TamTabTabPage0.Controls.Add(Me.Tpaket)
        Me.TamTabTabPage0.Controls.Add(Me.KrKae)
        Me.TamTabTabPage0.Controls.Add(Me.KrCode)
        Me.TamTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TamTabTabPage0.Name = "TamTabTabPage0"
        Me.TamTabTabPage0.Size = New System.Drawing.Size(461, 207)
        Me.TamTabTabPage0.TabIndex = 0
        Me.TamTabTabPage0.Text = "Ταμείο"
        '
        'Dpaket
        '
        Me.Dpaket.AcceptsReturn = True
        Me.Dpaket.BackColor = System.Drawing.SystemColors.Window
        Me.Dpaket.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Dpaket.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Dpaket.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Dpaket.Location = New System.Drawing.Point(314, 185)
        Me.Dpaket.MaxLength = 4
        Me.Dpaket.Name = "Dpaket"
        Me.Dpaket.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dpaket.Size = New System.Drawing.Size(40, 15)
        Me.Dpaket.TabIndex = 6
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl14.Location = New System.Drawing.Point(3, 185)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(305, 18)
        Me.Lbl14.TabIndex = 34
        Me.Lbl14.Text = "Πακέτο κάλυψης ΔΠ,ΔΧ,ΕΑ Δικηγ.Μηχαν.:"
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
        Me.Lbl0.Size = New System.Drawing.Size(140, 18)
        Me.Lbl0.TabIndex = 18
        Me.Lbl0.Text = "Κωδικός:       *"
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
        Me.Lbl1.Size = New System.Drawing.Size(140, 18)
        Me.Lbl1.TabIndex = 19
        Me.Lbl1.Text = "Περιγραφή:     *"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 46)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(140, 18)
        Me.Lbl4.TabIndex = 20
        Me.Lbl4.Text = "Είδος Ταμείου: *"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 67)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(140, 18)
        Me.Lbl7.TabIndex = 24
        Me.Lbl7.Text = "Πακέτο κάλυψης:*"
        '
        'TtamLekt
        '
        Me.TtamLekt.BackColor = System.Drawing.SystemColors.Window
        Me.TtamLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.TtamLekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TtamLekt.Location = New System.Drawing.Point(240, 46)
        Me.TtamLekt.Name = "TtamLekt"
        Me.TtamLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TtamLekt.Size = New System.Drawing.Size(99, 18)
        Me.TtamLekt.TabIndex = 26
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 88)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(140, 18)
        Me.Lbl12.TabIndex = 32
        Me.Lbl12.Text = "ΚΑΕ Ε.Α.Π.:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 109)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(140, 18)
        Me.Lbl13.TabIndex = 33
        Me.Lbl13.Text = "Φορέας Ε.Α.Π.:"
        '
        'Tper
        '
        Me.Tper.AcceptsReturn = True
        Me.Tper.BackColor = System.Drawing.SystemColors.Window
        Me.Tper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tper.Location = New System.Drawing.Point(163, 25)
        Me.Tper.MaxLength = 30
        Me.Tper.Name = "Tper"
        Me.Tper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper.Size = New System.Drawing.Size(296, 15)
        Me.Tper.TabIndex = 1
        '
        'Tcode
        '
        Me.Tcode.AcceptsReturn = True
        Me.Tcode.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.Location = New System.Drawing.Point(163, 4)
        Me.Tcode.MaxLength = 4
        Me.Tcode.Name = "Tcode"
        Me.Tcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode.Size = New System.Drawing.Size(70, 15)
        Me.Tcode.TabIndex = 0
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Image = CType(resources.GetObject("Find.Image"), System.Drawing.Image)
        Me.Find.Location = New System.Drawing.Point(146, 46)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(16, 16)
        Me.Find.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find.TabIndex = 23
        Me.Find.TabStop = False
        '
        'Ttameio
        '
        Me.Ttameio.AcceptsReturn = True
        Me.Ttameio.BackColor = System.Drawing.SystemColors.Window
        Me.Ttameio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ttameio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ttameio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ttameio.Location = New System.Drawing.Point(164, 46)
        Me.Ttameio.MaxLength = 4
        Me.Ttameio.Name = "Ttameio"
        Me.Ttameio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ttameio.Size = New System.Drawing.Size(70, 15)
        Me.Ttameio.TabIndex = 2
        '
        'Tpaket
        '
        Me.Tpaket.AcceptsReturn = True
        Me.Tpaket.BackColor = System.Drawing.SystemColors.Window
        Me.Tpaket.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tpaket.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tpaket.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tpaket.Location = New System.Drawing.Point(163, 67)
        Me.Tpaket.MaxLength = 4
        Me.Tpaket.Name = "Tpaket"
        Me.Tpaket.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tpaket.Size = New System.Drawing.Size(70, 15)
        Me.Tpaket.TabIndex = 3
        '
        'KrKae
        '
        Me.KrKae.AcceptsReturn = True
        Me.KrKae.BackColor = System.Drawing.SystemColors.Window
        Me.KrKae.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KrKae.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KrKae.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KrKae.Location = New System.Drawing.Point(163, 88)
        Me.KrKae.MaxLength = 6
        Me.KrKae.Name = "KrKae"
        Me.KrKae.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KrKae.Size = New System.Drawing.Size(70, 15)
        Me.KrKae.TabIndex = 4
        '
        'KrCode
        '
        Me.KrCode.AcceptsReturn = True
        Me.KrCode.BackColor = System.Drawing.SystemColors.Window
        Me.KrCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KrCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KrCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KrCode.Location = New System.Drawing.Point(163, 109)
        Me.KrCode.MaxLength = 7
        Me.KrCode.Name = "KrCode"
        Me.KrCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KrCode.Size = New System.Drawing.Size(70, 15)
        Me.KrCode.TabIndex = 5
        '
        'TamTabTabPage1
        '
        Me.TamTabTabPage1.Controls.Add(Me.Lbl6)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl5)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl3)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl2)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl8)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl9)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl10)
        Me.TamTabTabPage1.Controls.Add(Me.Lbl11)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo3)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo2)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo1)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo0)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo4)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo5)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo6)
        Me.TamTabTabPage1.Controls.Add(Me.YesNo7)
        Me.TamTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TamTabTabPage1.Name = "TamTabTabPage1"
        Me.TamTabTabPage1.Size = New System.Drawing.Size(461, 207)
        Me.TamTabTabPage1.TabIndex = 1
        Me.TamTabTabPage1.Text = "Λειτουργία"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 79)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(274, 18)
        Me.Lbl6.TabIndex = 14
        Me.Lbl6.Text = "Υπολογισμός 14 μηνών:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 55)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(274, 18)
        Me.Lbl5.TabIndex = 15
        Me.Lbl5.Text = "Είδος Ταμείου:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 30)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(274, 18)
        Me.Lbl3.TabIndex = 16
        Me.Lbl3.Text = "Βαρέα Ενσημα:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 7)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(274, 18)
        Me.Lbl2.TabIndex = 17
        Me.Lbl2.Text = "Ταμείο / Επαγγελματική Οργάνωση:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 103)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(274, 18)
        Me.Lbl8.TabIndex = 27
        Me.Lbl8.Text = "Εισφορές σε τεκμαρτές αποδοχές:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 127)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(274, 18)
        Me.Lbl9.TabIndex = 28
        Me.Lbl9.Text = "Υπολογισμός κρατήσεων:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 151)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(274, 18)
        Me.Lbl10.TabIndex = 29
        Me.Lbl10.Text = "Χρήση Πλαφόν στα Δώρα:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 175)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(274, 18)
        Me.Lbl11.TabIndex = 31
        Me.Lbl11.Text = "Χρήση ασφαλιστικών ημερών:"
        '
        'YesNo3
        '
        Me.YesNo3.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo3, CType(3, Short))
        Me.YesNo3.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo3.Location = New System.Drawing.Point(283, 76)
        Me.YesNo3.Name = "YesNo3"
        Me.YesNo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo3.Size = New System.Drawing.Size(60, 24)
        Me.YesNo3.TabIndex = 10
        '
        'YesNo2
        '
        Me.YesNo2.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo2, CType(2, Short))
        Me.YesNo2.Items.AddRange(New Object() {"Κύριο", "Επικουρικό", "Ειδική", "Εφ'απαξ", "ΚΥΤ", "Προσ.Ειδικη"})
        Me.YesNo2.Location = New System.Drawing.Point(283, 52)
        Me.YesNo2.Name = "YesNo2"
        Me.YesNo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo2.Size = New System.Drawing.Size(108, 24)
        Me.YesNo2.TabIndex = 9
        '
        'YesNo1
        '
        Me.YesNo1.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo1, CType(1, Short))
        Me.YesNo1.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo1.Location = New System.Drawing.Point(283, 28)
        Me.YesNo1.Name = "YesNo1"
        Me.YesNo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo1.Size = New System.Drawing.Size(60, 24)
        Me.YesNo1.TabIndex = 8
        '
        'YesNo0
        '
        Me.YesNo0.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo0, CType(0, Short))
        Me.YesNo0.Items.AddRange(New Object() {"Ταμείο", "Επαγ.Οργ.", "TEKA Ταμ."})
        Me.YesNo0.Location = New System.Drawing.Point(283, 4)
        Me.YesNo0.Name = "YesNo0"
        Me.YesNo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo0.Size = New System.Drawing.Size(108, 24)
        Me.YesNo0.TabIndex = 7
        '
        'YesNo4
        '
        Me.YesNo4.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo4.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo4, CType(4, Short))
        Me.YesNo4.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo4.Location = New System.Drawing.Point(283, 100)
        Me.YesNo4.Name = "YesNo4"
        Me.YesNo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo4.Size = New System.Drawing.Size(60, 24)
        Me.YesNo4.TabIndex = 11
        '
        'YesNo5
        '
        Me.YesNo5.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo5.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo5, CType(5, Short))
        Me.YesNo5.Items.AddRange(New Object() {"Μικτές", "Πληρωτέες"})
        Me.YesNo5.Location = New System.Drawing.Point(283, 124)
        Me.YesNo5.Name = "YesNo5"
        Me.YesNo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo5.Size = New System.Drawing.Size(102, 24)
        Me.YesNo5.TabIndex = 12
        '
        'YesNo6
        '
        Me.YesNo6.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo6.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo6, CType(6, Short))
        Me.YesNo6.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo6.Location = New System.Drawing.Point(283, 148)
        Me.YesNo6.Name = "YesNo6"
        Me.YesNo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo6.Size = New System.Drawing.Size(60, 24)
        Me.YesNo6.TabIndex = 13
        '
        'YesNo7
        '
        Me.YesNo7.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo7.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo7, CType(7, Short))
        Me.YesNo7.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo7.Location = New System.Drawing.Point(283, 172)
        Me.YesNo7.Name = "YesNo7"
        Me.YesNo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo7.Size = New System.Drawing.Size(60, 24)
        Me.YesNo7.TabIndex = 14
        '
        'TamDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(472, 261)
        Me.Controls.Add(Me.IstBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.TamTab)
        Me.Controls.Add(Me.HlpImg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "TamDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TamTab.ResumeLayout(False)
        Me.TamTabTabPage0.ResumeLayout(False)
        Me.TamTabTabPage0.PerformLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TamTabTabPage1.ResumeLayout(False)
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents Dpaket As System.Windows.Forms.TextBox
    Public WithEvents Lbl14 As System.Windows.Forms.Label
#End Region
End Class
