Partial Class YpoDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(YpoDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.YpoTab = New System.Windows.Forms.TabControl()
        Me.YpoTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.YweekAp = New System.Windows.Forms.ComboBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.Ykad1 = New System.Windows.Forms.TextBox()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.Ykad0 = New System.Windows.Forms.TextBox()
        Me.YikaPer = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl67 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.YesNo0 = New System.Windows.Forms.ComboBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Ypar = New System.Windows.Forms.TextBox()
        Me.Ylog = New System.Windows.Forms.TextBox()
        Me.Yika = New System.Windows.Forms.TextBox()
        Me.Ythl = New System.Windows.Forms.TextBox()
        Me.Ytk = New System.Windows.Forms.TextBox()
        Me.Ycity = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Yaddr = New System.Windows.Forms.TextBox()
        Me.Ycode = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.YkadEfor = New System.Windows.Forms.TextBox()
        Me.YesNo1 = New System.Windows.Forms.ComboBox()
        Me.YpoTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.Tlhxh = New System.Windows.Forms.TextBox()
        Me.Lbl36 = New System.Windows.Forms.Label()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.Lbl33 = New System.Windows.Forms.Label()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.Lbl70 = New System.Windows.Forms.Label()
        Me.Tmemo = New System.Windows.Forms.TextBox()
        Me.Tafm = New System.Windows.Forms.TextBox()
        Me.Tthlef = New System.Windows.Forms.TextBox()
        Me.Taddress = New System.Windows.Forms.TextBox()
        Me.TeponOno = New System.Windows.Forms.TextBox()
        Me.Tkepek = New System.Windows.Forms.TextBox()
        Me.Thour = New System.Windows.Forms.TextBox()
        Me.YpoTabTabPage2 = New System.Windows.Forms.TabPage()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Cal2 = New System.Windows.Forms.PictureBox()
        Me.Ilhxh = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.Lbl39 = New System.Windows.Forms.Label()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.Lbl69 = New System.Windows.Forms.Label()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.Imemo = New System.Windows.Forms.TextBox()
        Me.Iafm = New System.Windows.Forms.TextBox()
        Me.Ithlef = New System.Windows.Forms.TextBox()
        Me.Iaddress = New System.Windows.Forms.TextBox()
        Me.IeponOno = New System.Windows.Forms.TextBox()
        Me.Ikepek = New System.Windows.Forms.TextBox()
        Me.Ihour = New System.Windows.Forms.TextBox()
        Me.YpoTabTabPage3 = New System.Windows.Forms.TabPage()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.PerPerig = New System.Windows.Forms.Label()
        Me.KalPerig = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.DimPerig = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.KoinPerig = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.OaedPerig = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.SepePerig = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl74 = New System.Windows.Forms.Label()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.PerCode = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.KalCode = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.DimCode = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.KoinCode = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.OaedCode = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.SepeCode = New System.Windows.Forms.TextBox()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.YprotPin = New System.Windows.Forms.TextBox()
        Me.YdatPin = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.YesNo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.YpoTab.SuspendLayout()
        Me.YpoTabTabPage0.SuspendLayout()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.YpoTabTabPage1.SuspendLayout()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.YpoTabTabPage2.SuspendLayout()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.YpoTabTabPage3.SuspendLayout()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.SaveBut.Location = New System.Drawing.Point(4, 245)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 34
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου υποκαταστήματος) ή Μεταβολή (καταχώριση υπάρχοντος υποκα" &
                "ταστήματος)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(668, 245)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 37
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'YpoTab
        '
        Me.YpoTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.YpoTab.Controls.Add(Me.YpoTabTabPage0)
        Me.YpoTab.Controls.Add(Me.YpoTabTabPage1)
        Me.YpoTab.Controls.Add(Me.YpoTabTabPage2)
        Me.YpoTab.Controls.Add(Me.YpoTabTabPage3)
        Me.YpoTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.YpoTab.Location = New System.Drawing.Point(3, 4)
        Me.YpoTab.Name = "YpoTab"
        Me.YpoTab.SelectedIndex = 0
        Me.YpoTab.Size = New System.Drawing.Size(694, 242)
        Me.YpoTab.TabIndex = 36
        '
        'YpoTabTabPage0
        '
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl42)
        Me.YpoTabTabPage0.Controls.Add(Me.YweekAp)
        Me.YpoTabTabPage0.Controls.Add(Me.Find10)
        Me.YpoTabTabPage0.Controls.Add(Me.Ykad1)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl75)
        Me.YpoTabTabPage0.Controls.Add(Me.Find9)
        Me.YpoTabTabPage0.Controls.Add(Me.Ykad0)
        Me.YpoTabTabPage0.Controls.Add(Me.YikaPer)
        Me.YpoTabTabPage0.Controls.Add(Me.Cepon)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl9)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl8)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl7)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl6)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl5)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl4)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl0)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl1)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl2)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl3)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl67)
        Me.YpoTabTabPage0.Controls.Add(Me.Lbl10)
        Me.YpoTabTabPage0.Controls.Add(Me.YesNo0)
        Me.YpoTabTabPage0.Controls.Add(Me.Find1)
        Me.YpoTabTabPage0.Controls.Add(Me.Ypar)
        Me.YpoTabTabPage0.Controls.Add(Me.Ylog)
        Me.YpoTabTabPage0.Controls.Add(Me.Yika)
        Me.YpoTabTabPage0.Controls.Add(Me.Ythl)
        Me.YpoTabTabPage0.Controls.Add(Me.Ytk)
        Me.YpoTabTabPage0.Controls.Add(Me.Ycity)
        Me.YpoTabTabPage0.Controls.Add(Me.Find0)
        Me.YpoTabTabPage0.Controls.Add(Me.Ccode)
        Me.YpoTabTabPage0.Controls.Add(Me.Yaddr)
        Me.YpoTabTabPage0.Controls.Add(Me.Ycode)
        Me.YpoTabTabPage0.Controls.Add(Me.Find2)
        Me.YpoTabTabPage0.Controls.Add(Me.YkadEfor)
        Me.YpoTabTabPage0.Controls.Add(Me.YesNo1)
        Me.YpoTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.YpoTabTabPage0.Name = "YpoTabTabPage0"
        Me.YpoTabTabPage0.Size = New System.Drawing.Size(686, 216)
        Me.YpoTabTabPage0.TabIndex = 0
        Me.YpoTabTabPage0.Text = "Υποκατάστημα"
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl42.Location = New System.Drawing.Point(320, 109)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(146, 18)
        Me.Lbl42.TabIndex = 70
        Me.Lbl42.Text = "Εβδομαδ.Απασχολ.:"
        '
        'YweekAp
        '
        Me.YweekAp.BackColor = System.Drawing.SystemColors.Window
        Me.YweekAp.Cursor = System.Windows.Forms.Cursors.Default
        Me.YweekAp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YweekAp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YweekAp.ItemHeight = 16
        Me.YweekAp.Items.AddRange(New Object() {"", "5μερη", "6μερη"})
        Me.YweekAp.Location = New System.Drawing.Point(471, 103)
        Me.YweekAp.Name = "YweekAp"
        Me.YweekAp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YweekAp.Size = New System.Drawing.Size(67, 24)
        Me.YweekAp.TabIndex = 6
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find10.Location = New System.Drawing.Point(461, 169)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 68
        Me.Find10.TabStop = False
        '
        'Ykad1
        '
        Me.Ykad1.AcceptsReturn = True
        Me.Ykad1.BackColor = System.Drawing.SystemColors.Window
        Me.Ykad1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ykad1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ykad1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ykad1.Location = New System.Drawing.Point(483, 170)
        Me.Ykad1.MaxLength = 4
        Me.Ykad1.Name = "Ykad1"
        Me.Ykad1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ykad1.Size = New System.Drawing.Size(40, 15)
        Me.Ykad1.TabIndex = 12
        '
        'Lbl75
        '
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl75.Location = New System.Drawing.Point(255, 170)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(120, 18)
        Me.Lbl75.TabIndex = 66
        Me.Lbl75.Text = "ΚΑΔ ΙΚΑ/Επικ.:"
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find9.Location = New System.Drawing.Point(381, 170)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 65
        Me.Find9.TabStop = False
        '
        'Ykad0
        '
        Me.Ykad0.AcceptsReturn = True
        Me.Ykad0.BackColor = System.Drawing.SystemColors.Window
        Me.Ykad0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ykad0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ykad0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ykad0.Location = New System.Drawing.Point(403, 171)
        Me.Ykad0.MaxLength = 4
        Me.Ykad0.Name = "Ykad0"
        Me.Ykad0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ykad0.Size = New System.Drawing.Size(40, 15)
        Me.Ykad0.TabIndex = 11
        '
        'YikaPer
        '
        Me.YikaPer.BackColor = System.Drawing.SystemColors.Window
        Me.YikaPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.YikaPer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YikaPer.Location = New System.Drawing.Point(229, 128)
        Me.YikaPer.Name = "YikaPer"
        Me.YikaPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YikaPer.Size = New System.Drawing.Size(309, 18)
        Me.YikaPer.TabIndex = 39
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Cepon.Location = New System.Drawing.Point(288, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 40
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 172)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(159, 18)
        Me.Lbl9.TabIndex = 41
        Me.Lbl9.Text = "Παράρτημα:       *"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 195)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(159, 18)
        Me.Lbl8.TabIndex = 42
        Me.Lbl8.Text = "Κεντρικό Υποκ/μα:*"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 151)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(159, 18)
        Me.Lbl7.TabIndex = 43
        Me.Lbl7.Text = "Τμήμα λογ/μου:"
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
        Me.Lbl6.Size = New System.Drawing.Size(159, 18)
        Me.Lbl6.TabIndex = 44
        Me.Lbl6.Text = "Υποκ/μα ΙΚΑ:"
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
        Me.Lbl5.Size = New System.Drawing.Size(159, 18)
        Me.Lbl5.TabIndex = 45
        Me.Lbl5.Text = "Τηλέφωνο:"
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
        Me.Lbl4.Size = New System.Drawing.Size(159, 18)
        Me.Lbl4.TabIndex = 46
        Me.Lbl4.Text = "Τ.Κ.:"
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
        Me.Lbl0.Size = New System.Drawing.Size(159, 18)
        Me.Lbl0.TabIndex = 47
        Me.Lbl0.Text = "Διεύθυνση:"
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
        Me.Lbl1.Size = New System.Drawing.Size(159, 18)
        Me.Lbl1.TabIndex = 48
        Me.Lbl1.Text = "Κωδικός:         *"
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
        Me.Lbl2.Size = New System.Drawing.Size(159, 18)
        Me.Lbl2.TabIndex = 49
        Me.Lbl2.Text = "Εταιρεία:        *"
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
        Me.Lbl3.Size = New System.Drawing.Size(159, 18)
        Me.Lbl3.TabIndex = 50
        Me.Lbl3.Text = "Πόλη:"
        '
        'Lbl67
        '
        Me.Lbl67.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl67.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
        Me.Lbl67.Location = New System.Drawing.Point(255, 151)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl67.Size = New System.Drawing.Size(120, 18)
        Me.Lbl67.TabIndex = 62
        Me.Lbl67.Text = "Κ.Α.Δ. ΤΑΞΙΣ:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(255, 195)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(72, 18)
        Me.Lbl10.TabIndex = 63
        Me.Lbl10.Text = "Ενεργό:"
        '
        'YesNo0
        '
        Me.YesNo0.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo0, CType(0, Short))
        Me.YesNo0.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo0.Location = New System.Drawing.Point(186, 191)
        Me.YesNo0.Name = "YesNo0"
        Me.YesNo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo0.Size = New System.Drawing.Size(60, 24)
        Me.YesNo0.TabIndex = 13
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(166, 130)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 37
        Me.Find1.TabStop = False
        '
        'Ypar
        '
        Me.Ypar.AcceptsReturn = True
        Me.Ypar.BackColor = System.Drawing.SystemColors.Window
        Me.Ypar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ypar.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ypar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ypar.Location = New System.Drawing.Point(186, 172)
        Me.Ypar.MaxLength = 4
        Me.Ypar.Name = "Ypar"
        Me.Ypar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ypar.Size = New System.Drawing.Size(40, 15)
        Me.Ypar.TabIndex = 10
        '
        'Ylog
        '
        Me.Ylog.AcceptsReturn = True
        Me.Ylog.BackColor = System.Drawing.SystemColors.Window
        Me.Ylog.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ylog.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ylog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ylog.Location = New System.Drawing.Point(186, 151)
        Me.Ylog.MaxLength = 2
        Me.Ylog.Name = "Ylog"
        Me.Ylog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ylog.Size = New System.Drawing.Size(20, 15)
        Me.Ylog.TabIndex = 8
        '
        'Yika
        '
        Me.Yika.AcceptsReturn = True
        Me.Yika.BackColor = System.Drawing.SystemColors.Window
        Me.Yika.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yika.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yika.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yika.Location = New System.Drawing.Point(186, 128)
        Me.Yika.MaxLength = 4
        Me.Yika.Name = "Yika"
        Me.Yika.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yika.Size = New System.Drawing.Size(40, 15)
        Me.Yika.TabIndex = 7
        '
        'Ythl
        '
        Me.Ythl.AcceptsReturn = True
        Me.Ythl.BackColor = System.Drawing.SystemColors.Window
        Me.Ythl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ythl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ythl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ythl.Location = New System.Drawing.Point(186, 109)
        Me.Ythl.MaxLength = 12
        Me.Ythl.Name = "Ythl"
        Me.Ythl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ythl.Size = New System.Drawing.Size(119, 15)
        Me.Ythl.TabIndex = 5
        '
        'Ytk
        '
        Me.Ytk.AcceptsReturn = True
        Me.Ytk.BackColor = System.Drawing.SystemColors.Window
        Me.Ytk.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ytk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ytk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ytk.Location = New System.Drawing.Point(186, 88)
        Me.Ytk.MaxLength = 5
        Me.Ytk.Name = "Ytk"
        Me.Ytk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ytk.Size = New System.Drawing.Size(50, 15)
        Me.Ytk.TabIndex = 4
        '
        'Ycity
        '
        Me.Ycity.AcceptsReturn = True
        Me.Ycity.BackColor = System.Drawing.SystemColors.Window
        Me.Ycity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycity.Location = New System.Drawing.Point(186, 67)
        Me.Ycity.MaxLength = 15
        Me.Ycity.Name = "Ycity"
        Me.Ycity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycity.Size = New System.Drawing.Size(148, 15)
        Me.Ycity.TabIndex = 3
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(166, 6)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 38
        Me.Find0.TabStop = False
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(186, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'Yaddr
        '
        Me.Yaddr.AcceptsReturn = True
        Me.Yaddr.BackColor = System.Drawing.SystemColors.Window
        Me.Yaddr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yaddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yaddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yaddr.Location = New System.Drawing.Point(186, 46)
        Me.Yaddr.MaxLength = 30
        Me.Yaddr.Name = "Yaddr"
        Me.Yaddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yaddr.Size = New System.Drawing.Size(296, 15)
        Me.Yaddr.TabIndex = 2
        '
        'Ycode
        '
        Me.Ycode.AcceptsReturn = True
        Me.Ycode.BackColor = System.Drawing.SystemColors.Window
        Me.Ycode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ycode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ycode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ycode.Location = New System.Drawing.Point(186, 25)
        Me.Ycode.MaxLength = 4
        Me.Ycode.Name = "Ycode"
        Me.Ycode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ycode.Size = New System.Drawing.Size(40, 15)
        Me.Ycode.TabIndex = 1
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(381, 151)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 61
        Me.Find2.TabStop = False
        '
        'YkadEfor
        '
        Me.YkadEfor.AcceptsReturn = True
        Me.YkadEfor.BackColor = System.Drawing.SystemColors.Window
        Me.YkadEfor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YkadEfor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YkadEfor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YkadEfor.Location = New System.Drawing.Point(403, 152)
        Me.YkadEfor.MaxLength = 12
        Me.YkadEfor.Name = "YkadEfor"
        Me.YkadEfor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YkadEfor.Size = New System.Drawing.Size(120, 15)
        Me.YkadEfor.TabIndex = 9
        '
        'YesNo1
        '
        Me.YesNo1.BackColor = System.Drawing.SystemColors.Window
        Me.YesNo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YesNo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YesNo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YesNo.SetIndex(Me.YesNo1, CType(1, Short))
        Me.YesNo1.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.YesNo1.Location = New System.Drawing.Point(337, 191)
        Me.YesNo1.Name = "YesNo1"
        Me.YesNo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YesNo1.Size = New System.Drawing.Size(60, 24)
        Me.YesNo1.TabIndex = 14
        '
        'YpoTabTabPage1
        '
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl43)
        Me.YpoTabTabPage1.Controls.Add(Me.Cal1)
        Me.YpoTabTabPage1.Controls.Add(Me.Tlhxh)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl36)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl35)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl34)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl33)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl32)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl63)
        Me.YpoTabTabPage1.Controls.Add(Me.Lbl70)
        Me.YpoTabTabPage1.Controls.Add(Me.Tmemo)
        Me.YpoTabTabPage1.Controls.Add(Me.Tafm)
        Me.YpoTabTabPage1.Controls.Add(Me.Tthlef)
        Me.YpoTabTabPage1.Controls.Add(Me.Taddress)
        Me.YpoTabTabPage1.Controls.Add(Me.TeponOno)
        Me.YpoTabTabPage1.Controls.Add(Me.Tkepek)
        Me.YpoTabTabPage1.Controls.Add(Me.Thour)
        Me.YpoTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.YpoTabTabPage1.Name = "YpoTabTabPage1"
        Me.YpoTabTabPage1.Size = New System.Drawing.Size(686, 216)
        Me.YpoTabTabPage1.TabIndex = 1
        Me.YpoTabTabPage1.Text = "Τεχνικός Ασφαλείας"
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl43.Location = New System.Drawing.Point(3, 150)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(165, 18)
        Me.Lbl43.TabIndex = 91
        Me.Lbl43.Text = "Ημερ/νία Λήξης:"
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal1.Image = CType(resources.GetObject("Cal1.Image"), System.Drawing.Image)
        Me.Cal1.Location = New System.Drawing.Point(270, 150)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(20, 20)
        Me.Cal1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal1.TabIndex = 90
        Me.Cal1.TabStop = False
        '
        'Tlhxh
        '
        Me.Tlhxh.AcceptsReturn = True
        Me.Tlhxh.BackColor = System.Drawing.SystemColors.Window
        Me.Tlhxh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tlhxh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tlhxh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tlhxh.Location = New System.Drawing.Point(174, 150)
        Me.Tlhxh.MaxLength = 10
        Me.Tlhxh.Name = "Tlhxh"
        Me.Tlhxh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tlhxh.Size = New System.Drawing.Size(90, 15)
        Me.Tlhxh.TabIndex = 22
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(3, 88)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(165, 18)
        Me.Lbl36.TabIndex = 51
        Me.Lbl36.Text = "Ωράριο Eργασίας:"
        '
        'Lbl35
        '
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(3, 67)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(165, 18)
        Me.Lbl35.TabIndex = 52
        Me.Lbl35.Text = "Α.Φ.Μ.:"
        '
        'Lbl34
        '
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(3, 46)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(165, 18)
        Me.Lbl34.TabIndex = 53
        Me.Lbl34.Text = "Τηλέφωνο:"
        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(3, 25)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(165, 18)
        Me.Lbl33.TabIndex = 54
        Me.Lbl33.Text = "Διεύθυνση\Πολη\ΤΚ:"
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(3, 4)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(165, 18)
        Me.Lbl32.TabIndex = 55
        Me.Lbl32.Text = "Ονοματεπώνυμο:"
        '
        'Lbl63
        '
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(3, 109)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(165, 18)
        Me.Lbl63.TabIndex = 65
        Me.Lbl63.Text = "Αρ.Πρωτ./Ημερομ.:"
        '
        'Lbl70
        '
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(3, 130)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(165, 18)
        Me.Lbl70.TabIndex = 84
        Me.Lbl70.Text = "Ετήσιες Ωρες Τ.Α.:"
        '
        'Tmemo
        '
        Me.Tmemo.AcceptsReturn = True
        Me.Tmemo.BackColor = System.Drawing.SystemColors.Window
        Me.Tmemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tmemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tmemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tmemo.Location = New System.Drawing.Point(174, 88)
        Me.Tmemo.MaxLength = 30
        Me.Tmemo.Name = "Tmemo"
        Me.Tmemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tmemo.Size = New System.Drawing.Size(329, 15)
        Me.Tmemo.TabIndex = 19
        '
        'Tafm
        '
        Me.Tafm.AcceptsReturn = True
        Me.Tafm.BackColor = System.Drawing.SystemColors.Window
        Me.Tafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tafm.Location = New System.Drawing.Point(174, 67)
        Me.Tafm.MaxLength = 14
        Me.Tafm.Name = "Tafm"
        Me.Tafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tafm.Size = New System.Drawing.Size(169, 15)
        Me.Tafm.TabIndex = 18
        '
        'Tthlef
        '
        Me.Tthlef.AcceptsReturn = True
        Me.Tthlef.BackColor = System.Drawing.SystemColors.Window
        Me.Tthlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tthlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tthlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tthlef.Location = New System.Drawing.Point(174, 46)
        Me.Tthlef.MaxLength = 12
        Me.Tthlef.Name = "Tthlef"
        Me.Tthlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tthlef.Size = New System.Drawing.Size(149, 15)
        Me.Tthlef.TabIndex = 17
        '
        'Taddress
        '
        Me.Taddress.AcceptsReturn = True
        Me.Taddress.BackColor = System.Drawing.SystemColors.Window
        Me.Taddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Taddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Taddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Taddress.Location = New System.Drawing.Point(174, 25)
        Me.Taddress.MaxLength = 30
        Me.Taddress.Name = "Taddress"
        Me.Taddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Taddress.Size = New System.Drawing.Size(329, 15)
        Me.Taddress.TabIndex = 16
        '
        'TeponOno
        '
        Me.TeponOno.AcceptsReturn = True
        Me.TeponOno.BackColor = System.Drawing.SystemColors.Window
        Me.TeponOno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TeponOno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TeponOno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TeponOno.Location = New System.Drawing.Point(174, 4)
        Me.TeponOno.MaxLength = 30
        Me.TeponOno.Name = "TeponOno"
        Me.TeponOno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TeponOno.Size = New System.Drawing.Size(329, 15)
        Me.TeponOno.TabIndex = 15
        '
        'Tkepek
        '
        Me.Tkepek.AcceptsReturn = True
        Me.Tkepek.BackColor = System.Drawing.SystemColors.Window
        Me.Tkepek.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkepek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkepek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkepek.Location = New System.Drawing.Point(174, 109)
        Me.Tkepek.MaxLength = 40
        Me.Tkepek.Name = "Tkepek"
        Me.Tkepek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkepek.Size = New System.Drawing.Size(329, 15)
        Me.Tkepek.TabIndex = 20
        '
        'Thour
        '
        Me.Thour.AcceptsReturn = True
        Me.Thour.BackColor = System.Drawing.SystemColors.Window
        Me.Thour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Thour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Thour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Thour.Location = New System.Drawing.Point(174, 130)
        Me.Thour.MaxLength = 6
        Me.Thour.Name = "Thour"
        Me.Thour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Thour.Size = New System.Drawing.Size(76, 15)
        Me.Thour.TabIndex = 21
        Me.Thour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'YpoTabTabPage2
        '
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl44)
        Me.YpoTabTabPage2.Controls.Add(Me.Cal2)
        Me.YpoTabTabPage2.Controls.Add(Me.Ilhxh)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl41)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl40)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl39)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl38)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl37)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl69)
        Me.YpoTabTabPage2.Controls.Add(Me.Lbl71)
        Me.YpoTabTabPage2.Controls.Add(Me.Imemo)
        Me.YpoTabTabPage2.Controls.Add(Me.Iafm)
        Me.YpoTabTabPage2.Controls.Add(Me.Ithlef)
        Me.YpoTabTabPage2.Controls.Add(Me.Iaddress)
        Me.YpoTabTabPage2.Controls.Add(Me.IeponOno)
        Me.YpoTabTabPage2.Controls.Add(Me.Ikepek)
        Me.YpoTabTabPage2.Controls.Add(Me.Ihour)
        Me.YpoTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.YpoTabTabPage2.Name = "YpoTabTabPage2"
        Me.YpoTabTabPage2.Size = New System.Drawing.Size(686, 216)
        Me.YpoTabTabPage2.TabIndex = 2
        Me.YpoTabTabPage2.Text = "Ιατρός Ασφαλείας"
        '
        'Lbl44
        '
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl44.Location = New System.Drawing.Point(3, 149)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(165, 18)
        Me.Lbl44.TabIndex = 94
        Me.Lbl44.Text = "Ημερ/νία Λήξης:"
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal2.Image = CType(resources.GetObject("Cal2.Image"), System.Drawing.Image)
        Me.Cal2.Location = New System.Drawing.Point(270, 150)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(20, 20)
        Me.Cal2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal2.TabIndex = 93
        Me.Cal2.TabStop = False
        '
        'Ilhxh
        '
        Me.Ilhxh.AcceptsReturn = True
        Me.Ilhxh.BackColor = System.Drawing.SystemColors.Window
        Me.Ilhxh.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ilhxh.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ilhxh.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ilhxh.Location = New System.Drawing.Point(174, 150)
        Me.Ilhxh.MaxLength = 10
        Me.Ilhxh.Name = "Ilhxh"
        Me.Ilhxh.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ilhxh.Size = New System.Drawing.Size(90, 15)
        Me.Ilhxh.TabIndex = 30
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(2, 87)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(165, 18)
        Me.Lbl41.TabIndex = 56
        Me.Lbl41.Text = "Ωράριο Eργασίας:"
        '
        'Lbl40
        '
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(2, 66)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(165, 18)
        Me.Lbl40.TabIndex = 57
        Me.Lbl40.Text = "Α.Φ.Μ.:"
        '
        'Lbl39
        '
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(2, 45)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(165, 18)
        Me.Lbl39.TabIndex = 58
        Me.Lbl39.Text = "Τηλέφωνο:"
        '
        'Lbl38
        '
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(2, 24)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(165, 18)
        Me.Lbl38.TabIndex = 59
        Me.Lbl38.Text = "Διεύθυνση\Πολη\ΤΚ:"
        '
        'Lbl37
        '
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(2, 3)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(165, 18)
        Me.Lbl37.TabIndex = 60
        Me.Lbl37.Text = "Ονοματεπώνυμο:"
        '
        'Lbl69
        '
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(2, 108)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(165, 18)
        Me.Lbl69.TabIndex = 64
        Me.Lbl69.Text = "Αρ.Πρωτ./Ημερομ.:"
        '
        'Lbl71
        '
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(2, 129)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(165, 18)
        Me.Lbl71.TabIndex = 85
        Me.Lbl71.Text = "Ετήσιες Ωρες I.E.:"
        '
        'Imemo
        '
        Me.Imemo.AcceptsReturn = True
        Me.Imemo.BackColor = System.Drawing.SystemColors.Window
        Me.Imemo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Imemo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Imemo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Imemo.Location = New System.Drawing.Point(173, 87)
        Me.Imemo.MaxLength = 30
        Me.Imemo.Name = "Imemo"
        Me.Imemo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Imemo.Size = New System.Drawing.Size(300, 15)
        Me.Imemo.TabIndex = 27
        '
        'Iafm
        '
        Me.Iafm.AcceptsReturn = True
        Me.Iafm.BackColor = System.Drawing.SystemColors.Window
        Me.Iafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iafm.Location = New System.Drawing.Point(173, 66)
        Me.Iafm.MaxLength = 14
        Me.Iafm.Name = "Iafm"
        Me.Iafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iafm.Size = New System.Drawing.Size(140, 15)
        Me.Iafm.TabIndex = 26
        '
        'Ithlef
        '
        Me.Ithlef.AcceptsReturn = True
        Me.Ithlef.BackColor = System.Drawing.SystemColors.Window
        Me.Ithlef.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ithlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ithlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ithlef.Location = New System.Drawing.Point(173, 45)
        Me.Ithlef.MaxLength = 12
        Me.Ithlef.Name = "Ithlef"
        Me.Ithlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ithlef.Size = New System.Drawing.Size(120, 15)
        Me.Ithlef.TabIndex = 25
        '
        'Iaddress
        '
        Me.Iaddress.AcceptsReturn = True
        Me.Iaddress.BackColor = System.Drawing.SystemColors.Window
        Me.Iaddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Iaddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Iaddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Iaddress.Location = New System.Drawing.Point(173, 24)
        Me.Iaddress.MaxLength = 30
        Me.Iaddress.Name = "Iaddress"
        Me.Iaddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Iaddress.Size = New System.Drawing.Size(300, 15)
        Me.Iaddress.TabIndex = 24
        '
        'IeponOno
        '
        Me.IeponOno.AcceptsReturn = True
        Me.IeponOno.BackColor = System.Drawing.SystemColors.Window
        Me.IeponOno.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IeponOno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IeponOno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IeponOno.Location = New System.Drawing.Point(173, 3)
        Me.IeponOno.MaxLength = 30
        Me.IeponOno.Name = "IeponOno"
        Me.IeponOno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IeponOno.Size = New System.Drawing.Size(300, 15)
        Me.IeponOno.TabIndex = 23
        '
        'Ikepek
        '
        Me.Ikepek.AcceptsReturn = True
        Me.Ikepek.BackColor = System.Drawing.SystemColors.Window
        Me.Ikepek.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ikepek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ikepek.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ikepek.Location = New System.Drawing.Point(173, 108)
        Me.Ikepek.MaxLength = 20
        Me.Ikepek.Name = "Ikepek"
        Me.Ikepek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ikepek.Size = New System.Drawing.Size(300, 15)
        Me.Ikepek.TabIndex = 28
        '
        'Ihour
        '
        Me.Ihour.AcceptsReturn = True
        Me.Ihour.BackColor = System.Drawing.SystemColors.Window
        Me.Ihour.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ihour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ihour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ihour.Location = New System.Drawing.Point(173, 129)
        Me.Ihour.MaxLength = 6
        Me.Ihour.Name = "Ihour"
        Me.Ihour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ihour.Size = New System.Drawing.Size(47, 15)
        Me.Ihour.TabIndex = 29
        Me.Ihour.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'YpoTabTabPage3
        '
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl11)
        Me.YpoTabTabPage3.Controls.Add(Me.PerPerig)
        Me.YpoTabTabPage3.Controls.Add(Me.KalPerig)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl12)
        Me.YpoTabTabPage3.Controls.Add(Me.DimPerig)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl13)
        Me.YpoTabTabPage3.Controls.Add(Me.KoinPerig)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl14)
        Me.YpoTabTabPage3.Controls.Add(Me.OaedPerig)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl15)
        Me.YpoTabTabPage3.Controls.Add(Me.SepePerig)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl16)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl74)
        Me.YpoTabTabPage3.Controls.Add(Me.Lbl73)
        Me.YpoTabTabPage3.Controls.Add(Me.PerCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Find3)
        Me.YpoTabTabPage3.Controls.Add(Me.Find4)
        Me.YpoTabTabPage3.Controls.Add(Me.KalCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Find5)
        Me.YpoTabTabPage3.Controls.Add(Me.DimCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Find6)
        Me.YpoTabTabPage3.Controls.Add(Me.KoinCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Find7)
        Me.YpoTabTabPage3.Controls.Add(Me.OaedCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Find8)
        Me.YpoTabTabPage3.Controls.Add(Me.SepeCode)
        Me.YpoTabTabPage3.Controls.Add(Me.Cal0)
        Me.YpoTabTabPage3.Controls.Add(Me.YprotPin)
        Me.YpoTabTabPage3.Controls.Add(Me.YdatPin)
        Me.YpoTabTabPage3.Location = New System.Drawing.Point(4, 22)
        Me.YpoTabTabPage3.Name = "YpoTabTabPage3"
        Me.YpoTabTabPage3.Size = New System.Drawing.Size(686, 216)
        Me.YpoTabTabPage3.TabIndex = 3
        Me.YpoTabTabPage3.Text = "Στοιχεία ΥΕΚΑ"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 4)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(204, 18)
        Me.Lbl11.TabIndex = 67
        Me.Lbl11.Text = "Περιφέρεια:"
        '
        'PerPerig
        '
        Me.PerPerig.BackColor = System.Drawing.SystemColors.Window
        Me.PerPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerPerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PerPerig.Location = New System.Drawing.Point(318, 4)
        Me.PerPerig.Name = "PerPerig"
        Me.PerPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerPerig.Size = New System.Drawing.Size(354, 18)
        Me.PerPerig.TabIndex = 68
        '
        'KalPerig
        '
        Me.KalPerig.BackColor = System.Drawing.SystemColors.Window
        Me.KalPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.KalPerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KalPerig.Location = New System.Drawing.Point(318, 25)
        Me.KalPerig.Name = "KalPerig"
        Me.KalPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalPerig.Size = New System.Drawing.Size(354, 18)
        Me.KalPerig.TabIndex = 70
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 25)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(204, 18)
        Me.Lbl12.TabIndex = 71
        Me.Lbl12.Text = "Περιφερειακές Ενότητες:"
        '
        'DimPerig
        '
        Me.DimPerig.BackColor = System.Drawing.SystemColors.Window
        Me.DimPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.DimPerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DimPerig.Location = New System.Drawing.Point(318, 46)
        Me.DimPerig.Name = "DimPerig"
        Me.DimPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimPerig.Size = New System.Drawing.Size(354, 18)
        Me.DimPerig.TabIndex = 73
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(3, 46)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(204, 18)
        Me.Lbl13.TabIndex = 74
        Me.Lbl13.Text = "Δήμος:"
        '
        'KoinPerig
        '
        Me.KoinPerig.BackColor = System.Drawing.SystemColors.Window
        Me.KoinPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.KoinPerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KoinPerig.Location = New System.Drawing.Point(318, 67)
        Me.KoinPerig.Name = "KoinPerig"
        Me.KoinPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinPerig.Size = New System.Drawing.Size(354, 18)
        Me.KoinPerig.TabIndex = 76
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(3, 67)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(204, 18)
        Me.Lbl14.TabIndex = 77
        Me.Lbl14.Text = "Κοινότητα:"
        '
        'OaedPerig
        '
        Me.OaedPerig.BackColor = System.Drawing.SystemColors.Window
        Me.OaedPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.OaedPerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OaedPerig.Location = New System.Drawing.Point(318, 88)
        Me.OaedPerig.Name = "OaedPerig"
        Me.OaedPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OaedPerig.Size = New System.Drawing.Size(354, 18)
        Me.OaedPerig.TabIndex = 79
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 88)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(204, 18)
        Me.Lbl15.TabIndex = 80
        Me.Lbl15.Text = "Υπηρεσία ΟΑΕΔ:"
        '
        'SepePerig
        '
        Me.SepePerig.BackColor = System.Drawing.SystemColors.Window
        Me.SepePerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.SepePerig.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SepePerig.Location = New System.Drawing.Point(318, 109)
        Me.SepePerig.Name = "SepePerig"
        Me.SepePerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SepePerig.Size = New System.Drawing.Size(354, 18)
        Me.SepePerig.TabIndex = 82
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(3, 109)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(204, 18)
        Me.Lbl16.TabIndex = 83
        Me.Lbl16.Text = "Υπηρεσία ΣΕΠΕ:"
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(3, 130)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(203, 18)
        Me.Lbl74.TabIndex = 87
        Me.Lbl74.Text = "Αριθμός Πρωτοκ. Πίνακα:"
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(3, 151)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(203, 18)
        Me.Lbl73.TabIndex = 88
        Me.Lbl73.Text = "Ημερ/νία Πίνακα:"
        '
        'PerCode
        '
        Me.PerCode.AcceptsReturn = True
        Me.PerCode.BackColor = System.Drawing.SystemColors.Window
        Me.PerCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PerCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PerCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PerCode.Location = New System.Drawing.Point(234, 4)
        Me.PerCode.MaxLength = 4
        Me.PerCode.Name = "PerCode"
        Me.PerCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerCode.Size = New System.Drawing.Size(40, 15)
        Me.PerCode.TabIndex = 31
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(213, 4)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 66
        Me.Find3.TabStop = False
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(213, 25)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 69
        Me.Find4.TabStop = False
        '
        'KalCode
        '
        Me.KalCode.AcceptsReturn = True
        Me.KalCode.BackColor = System.Drawing.SystemColors.Window
        Me.KalCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KalCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KalCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KalCode.Location = New System.Drawing.Point(234, 25)
        Me.KalCode.MaxLength = 4
        Me.KalCode.Name = "KalCode"
        Me.KalCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalCode.Size = New System.Drawing.Size(40, 15)
        Me.KalCode.TabIndex = 32
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(213, 46)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 72
        Me.Find5.TabStop = False
        '
        'DimCode
        '
        Me.DimCode.AcceptsReturn = True
        Me.DimCode.BackColor = System.Drawing.SystemColors.Window
        Me.DimCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DimCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DimCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DimCode.Location = New System.Drawing.Point(234, 46)
        Me.DimCode.MaxLength = 4
        Me.DimCode.Name = "DimCode"
        Me.DimCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimCode.Size = New System.Drawing.Size(40, 15)
        Me.DimCode.TabIndex = 33
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(213, 67)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 75
        Me.Find6.TabStop = False
        '
        'KoinCode
        '
        Me.KoinCode.AcceptsReturn = True
        Me.KoinCode.BackColor = System.Drawing.SystemColors.Window
        Me.KoinCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.KoinCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KoinCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KoinCode.Location = New System.Drawing.Point(234, 67)
        Me.KoinCode.MaxLength = 8
        Me.KoinCode.Name = "KoinCode"
        Me.KoinCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinCode.Size = New System.Drawing.Size(79, 15)
        Me.KoinCode.TabIndex = 34
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(213, 88)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 78
        Me.Find7.TabStop = False
        '
        'OaedCode
        '
        Me.OaedCode.AcceptsReturn = True
        Me.OaedCode.BackColor = System.Drawing.SystemColors.Window
        Me.OaedCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OaedCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OaedCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OaedCode.Location = New System.Drawing.Point(234, 88)
        Me.OaedCode.MaxLength = 6
        Me.OaedCode.Name = "OaedCode"
        Me.OaedCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OaedCode.Size = New System.Drawing.Size(60, 15)
        Me.OaedCode.TabIndex = 35
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(213, 109)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 81
        Me.Find8.TabStop = False
        '
        'SepeCode
        '
        Me.SepeCode.AcceptsReturn = True
        Me.SepeCode.BackColor = System.Drawing.SystemColors.Window
        Me.SepeCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SepeCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.SepeCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.SepeCode.Location = New System.Drawing.Point(234, 109)
        Me.SepeCode.MaxLength = 6
        Me.SepeCode.Name = "SepeCode"
        Me.SepeCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SepeCode.Size = New System.Drawing.Size(60, 15)
        Me.SepeCode.TabIndex = 36
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal0.Image = CType(resources.GetObject("Cal0.Image"), System.Drawing.Image)
        Me.Cal0.Location = New System.Drawing.Point(307, 151)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(20, 20)
        Me.Cal0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Cal0.TabIndex = 86
        Me.Cal0.TabStop = False
        '
        'YprotPin
        '
        Me.YprotPin.AcceptsReturn = True
        Me.YprotPin.BackColor = System.Drawing.SystemColors.Window
        Me.YprotPin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YprotPin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YprotPin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YprotPin.Location = New System.Drawing.Point(211, 130)
        Me.YprotPin.MaxLength = 14
        Me.YprotPin.Name = "YprotPin"
        Me.YprotPin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YprotPin.Size = New System.Drawing.Size(140, 15)
        Me.YprotPin.TabIndex = 37
        '
        'YdatPin
        '
        Me.YdatPin.AcceptsReturn = True
        Me.YdatPin.BackColor = System.Drawing.SystemColors.Window
        Me.YdatPin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.YdatPin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YdatPin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YdatPin.Location = New System.Drawing.Point(211, 151)
        Me.YdatPin.MaxLength = 10
        Me.YdatPin.Name = "YdatPin"
        Me.YdatPin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YdatPin.Size = New System.Drawing.Size(90, 15)
        Me.YdatPin.TabIndex = 38
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(89, 245)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 35
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl
        '
        '
        'YesNo
        '
        '
        'YpoDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(696, 269)
        Me.Controls.Add(Me.YpoTab)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "YpoDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Υποκαταστημάτων"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.YpoTab.ResumeLayout(False)
        Me.YpoTabTabPage0.ResumeLayout(False)
        Me.YpoTabTabPage0.PerformLayout()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.YpoTabTabPage1.ResumeLayout(False)
        Me.YpoTabTabPage1.PerformLayout()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.YpoTabTabPage2.ResumeLayout(False)
        Me.YpoTabTabPage2.PerformLayout()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.YpoTabTabPage3.ResumeLayout(False)
        Me.YpoTabTabPage3.PerformLayout()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YesNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
