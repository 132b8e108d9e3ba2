Partial Class RepYpDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RepYpDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrevBut = New System.Windows.Forms.Button()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.Rfile = New System.Windows.Forms.ComboBox()
        Me.NextBut = New System.Windows.Forms.Button()
        Me.FldFrm = New System.Windows.Forms.GroupBox()
        Me.Fflds4 = New System.Windows.Forms.TextBox()
        Me.Find20 = New System.Windows.Forms.PictureBox()
        Me.Ftit4 = New System.Windows.Forms.TextBox()
        Me.Flen4 = New System.Windows.Forms.TextBox()
        Me.Fdec4 = New System.Windows.Forms.TextBox()
        Me.Frep4 = New System.Windows.Forms.TextBox()
        Me.Ftot4 = New System.Windows.Forms.CheckBox()
        Me.Fattr4 = New System.Windows.Forms.ComboBox()
        Me.Find19 = New System.Windows.Forms.PictureBox()
        Me.Ffilt4 = New System.Windows.Forms.TextBox()
        Me.Find18 = New System.Windows.Forms.PictureBox()
        Me.Fpars4 = New System.Windows.Forms.TextBox()
        Me.Fflds3 = New System.Windows.Forms.TextBox()
        Me.Find17 = New System.Windows.Forms.PictureBox()
        Me.Ftit3 = New System.Windows.Forms.TextBox()
        Me.Flen3 = New System.Windows.Forms.TextBox()
        Me.Fdec3 = New System.Windows.Forms.TextBox()
        Me.Frep3 = New System.Windows.Forms.TextBox()
        Me.Ftot3 = New System.Windows.Forms.CheckBox()
        Me.Fattr3 = New System.Windows.Forms.ComboBox()
        Me.Find16 = New System.Windows.Forms.PictureBox()
        Me.Ffilt3 = New System.Windows.Forms.TextBox()
        Me.Find15 = New System.Windows.Forms.PictureBox()
        Me.Fpars3 = New System.Windows.Forms.TextBox()
        Me.Fflds2 = New System.Windows.Forms.TextBox()
        Me.Find14 = New System.Windows.Forms.PictureBox()
        Me.Ftit2 = New System.Windows.Forms.TextBox()
        Me.Flen2 = New System.Windows.Forms.TextBox()
        Me.Fdec2 = New System.Windows.Forms.TextBox()
        Me.Frep2 = New System.Windows.Forms.TextBox()
        Me.Ftot2 = New System.Windows.Forms.CheckBox()
        Me.Fattr2 = New System.Windows.Forms.ComboBox()
        Me.Find13 = New System.Windows.Forms.PictureBox()
        Me.Ffilt2 = New System.Windows.Forms.TextBox()
        Me.Find12 = New System.Windows.Forms.PictureBox()
        Me.Fpars2 = New System.Windows.Forms.TextBox()
        Me.Fflds1 = New System.Windows.Forms.TextBox()
        Me.Find11 = New System.Windows.Forms.PictureBox()
        Me.Ftit1 = New System.Windows.Forms.TextBox()
        Me.Flen1 = New System.Windows.Forms.TextBox()
        Me.Fdec1 = New System.Windows.Forms.TextBox()
        Me.Frep1 = New System.Windows.Forms.TextBox()
        Me.Ftot1 = New System.Windows.Forms.CheckBox()
        Me.Fattr0 = New System.Windows.Forms.ComboBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.Ffilt1 = New System.Windows.Forms.TextBox()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.Fpars1 = New System.Windows.Forms.TextBox()
        Me.Fpars0 = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.Ffilt0 = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.Fattr1 = New System.Windows.Forms.ComboBox()
        Me.Ftot0 = New System.Windows.Forms.CheckBox()
        Me.Frep0 = New System.Windows.Forms.TextBox()
        Me.Fdec0 = New System.Windows.Forms.TextBox()
        Me.Flen0 = New System.Windows.Forms.TextBox()
        Me.Ftit0 = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.Fflds0 = New System.Windows.Forms.TextBox()
        Me.FfiltLekt4 = New System.Windows.Forms.Label()
        Me.FparsLekt4 = New System.Windows.Forms.Label()
        Me.FfiltLekt3 = New System.Windows.Forms.Label()
        Me.FparsLekt3 = New System.Windows.Forms.Label()
        Me.FfiltLekt2 = New System.Windows.Forms.Label()
        Me.FparsLekt2 = New System.Windows.Forms.Label()
        Me.FfiltLekt1 = New System.Windows.Forms.Label()
        Me.FparsLekt1 = New System.Windows.Forms.Label()
        Me.FparsLekt0 = New System.Windows.Forms.Label()
        Me.FfiltLekt0 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.ProsFrm = New System.Windows.Forms.GroupBox()
        Me.OrdType = New System.Windows.Forms.CheckBox()
        Me.OrdYpo = New System.Windows.Forms.CheckBox()
        Me.Oflds2 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.Oflds1 = New System.Windows.Forms.TextBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.Oflds0 = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.IdxFrm = New System.Windows.Forms.GroupBox()
        Me.IdxYpo = New System.Windows.Forms.CheckBox()
        Me.IdxNo = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.IdxLekt = New System.Windows.Forms.Label()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.Rfilt = New System.Windows.Forms.TextBox()
        Me.Rtit = New System.Windows.Forms.TextBox()
        Me.Rper = New System.Windows.Forms.TextBox()
        Me.Rcode = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.RfiltLekt = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Fattr = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Fdec = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ffilt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.FfiltLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Fflds = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Flen = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Fpars = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.FparsLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Frep = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ftit = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ftot = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Oflds = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FldFrm.SuspendLayout()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProsFrm.SuspendLayout()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.IdxFrm.SuspendLayout()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fattr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fdec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ffilt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FfiltLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fflds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Flen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fpars, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FparsLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ftit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ftot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oflds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(87, 471)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(82, 22)
        Me.PrevBut.TabIndex = 105
        Me.PrevBut.Text = "Προηγ/νη"
        Me.ToolTip1.SetToolTip(Me.PrevBut, "Διαγραφή της τρέχουσας κίνησης")
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 471)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 59
        Me.SaveBut.Text = "Εισαγωγή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας κίνησης) ή Μεταβολή (καταχώριση υπάρχουσας κίνησης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(690, 470)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 106
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Rfile
        '
        Me.Rfile.BackColor = System.Drawing.SystemColors.Window
        Me.Rfile.Cursor = System.Windows.Forms.Cursors.Default
        Me.Rfile.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Rfile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rfile.Items.AddRange(New Object() {"Κινήσεις Μισθοδοσίας", "Εργαζόμενοι"})
        Me.Rfile.Location = New System.Drawing.Point(109, 45)
        Me.Rfile.Name = "Rfile"
        Me.Rfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rfile.Size = New System.Drawing.Size(192, 24)
        Me.Rfile.TabIndex = 2
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(171, 471)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(82, 22)
        Me.NextBut.TabIndex = 104
        Me.NextBut.Text = "Επόμενη"
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'FldFrm
        '
        Me.FldFrm.BackColor = System.Drawing.SystemColors.Control
        Me.FldFrm.Controls.Add(Me.Fflds4)
        Me.FldFrm.Controls.Add(Me.Find20)
        Me.FldFrm.Controls.Add(Me.Ftit4)
        Me.FldFrm.Controls.Add(Me.Flen4)
        Me.FldFrm.Controls.Add(Me.Fdec4)
        Me.FldFrm.Controls.Add(Me.Frep4)
        Me.FldFrm.Controls.Add(Me.Ftot4)
        Me.FldFrm.Controls.Add(Me.Fattr4)
        Me.FldFrm.Controls.Add(Me.Find19)
        Me.FldFrm.Controls.Add(Me.Ffilt4)
        Me.FldFrm.Controls.Add(Me.Find18)
        Me.FldFrm.Controls.Add(Me.Fpars4)
        Me.FldFrm.Controls.Add(Me.Fflds3)
        Me.FldFrm.Controls.Add(Me.Find17)
        Me.FldFrm.Controls.Add(Me.Ftit3)
        Me.FldFrm.Controls.Add(Me.Flen3)
        Me.FldFrm.Controls.Add(Me.Fdec3)
        Me.FldFrm.Controls.Add(Me.Frep3)
        Me.FldFrm.Controls.Add(Me.Ftot3)
        Me.FldFrm.Controls.Add(Me.Fattr3)
        Me.FldFrm.Controls.Add(Me.Find16)
        Me.FldFrm.Controls.Add(Me.Ffilt3)
        Me.FldFrm.Controls.Add(Me.Find15)
        Me.FldFrm.Controls.Add(Me.Fpars3)
        Me.FldFrm.Controls.Add(Me.Fflds2)
        Me.FldFrm.Controls.Add(Me.Find14)
        Me.FldFrm.Controls.Add(Me.Ftit2)
        Me.FldFrm.Controls.Add(Me.Flen2)
        Me.FldFrm.Controls.Add(Me.Fdec2)
        Me.FldFrm.Controls.Add(Me.Frep2)
        Me.FldFrm.Controls.Add(Me.Ftot2)
        Me.FldFrm.Controls.Add(Me.Fattr2)
        Me.FldFrm.Controls.Add(Me.Find13)
        Me.FldFrm.Controls.Add(Me.Ffilt2)
        Me.FldFrm.Controls.Add(Me.Find12)
        Me.FldFrm.Controls.Add(Me.Fpars2)
        Me.FldFrm.Controls.Add(Me.Fflds1)
        Me.FldFrm.Controls.Add(Me.Find11)
        Me.FldFrm.Controls.Add(Me.Ftit1)
        Me.FldFrm.Controls.Add(Me.Flen1)
        Me.FldFrm.Controls.Add(Me.Fdec1)
        Me.FldFrm.Controls.Add(Me.Frep1)
        Me.FldFrm.Controls.Add(Me.Ftot1)
        Me.FldFrm.Controls.Add(Me.Fattr0)
        Me.FldFrm.Controls.Add(Me.Find10)
        Me.FldFrm.Controls.Add(Me.Ffilt1)
        Me.FldFrm.Controls.Add(Me.Find9)
        Me.FldFrm.Controls.Add(Me.Fpars1)
        Me.FldFrm.Controls.Add(Me.Fpars0)
        Me.FldFrm.Controls.Add(Me.Find8)
        Me.FldFrm.Controls.Add(Me.Ffilt0)
        Me.FldFrm.Controls.Add(Me.Find7)
        Me.FldFrm.Controls.Add(Me.Fattr1)
        Me.FldFrm.Controls.Add(Me.Ftot0)
        Me.FldFrm.Controls.Add(Me.Frep0)
        Me.FldFrm.Controls.Add(Me.Fdec0)
        Me.FldFrm.Controls.Add(Me.Flen0)
        Me.FldFrm.Controls.Add(Me.Ftit0)
        Me.FldFrm.Controls.Add(Me.Find6)
        Me.FldFrm.Controls.Add(Me.Fflds0)
        Me.FldFrm.Controls.Add(Me.FfiltLekt4)
        Me.FldFrm.Controls.Add(Me.FparsLekt4)
        Me.FldFrm.Controls.Add(Me.FfiltLekt3)
        Me.FldFrm.Controls.Add(Me.FparsLekt3)
        Me.FldFrm.Controls.Add(Me.FfiltLekt2)
        Me.FldFrm.Controls.Add(Me.FparsLekt2)
        Me.FldFrm.Controls.Add(Me.FfiltLekt1)
        Me.FldFrm.Controls.Add(Me.FparsLekt1)
        Me.FldFrm.Controls.Add(Me.FparsLekt0)
        Me.FldFrm.Controls.Add(Me.FfiltLekt0)
        Me.FldFrm.Controls.Add(Me.Lbl9)
        Me.FldFrm.Controls.Add(Me.Lbl8)
        Me.FldFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FldFrm.Location = New System.Drawing.Point(3, 198)
        Me.FldFrm.Name = "FldFrm"
        Me.FldFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.FldFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FldFrm.Size = New System.Drawing.Size(712, 271)
        Me.FldFrm.TabIndex = 77
        Me.FldFrm.TabStop = False
        Me.FldFrm.Text = "Επιλογή Πεδίων Report"
        '
        'Fflds4
        '
        Me.Fflds4.AcceptsReturn = True
        Me.Fflds4.BackColor = System.Drawing.SystemColors.Window
        Me.Fflds4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fflds4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fflds4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fflds.SetIndex(Me.Fflds4, CType(4, Short))
        Me.Fflds4.Location = New System.Drawing.Point(24, 229)
        Me.Fflds4.MaxLength = 20
        Me.Fflds4.Name = "Fflds4"
        Me.Fflds4.ReadOnly = True
        Me.Fflds4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fflds4.Size = New System.Drawing.Size(200, 15)
        Me.Fflds4.TabIndex = 48
        '
        'Find20
        '
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find20.Image = CType(resources.GetObject("Find20.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(402, 250)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(16, 16)
        Me.Find20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find20.TabIndex = 101
        Me.Find20.TabStop = False
        '
        'Ftit4
        '
        Me.Ftit4.AcceptsReturn = True
        Me.Ftit4.BackColor = System.Drawing.SystemColors.Window
        Me.Ftit4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ftit4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftit4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftit.SetIndex(Me.Ftit4, CType(4, Short))
        Me.Ftit4.Location = New System.Drawing.Point(225, 229)
        Me.Ftit4.MaxLength = 20
        Me.Ftit4.Name = "Ftit4"
        Me.Ftit4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftit4.Size = New System.Drawing.Size(198, 15)
        Me.Ftit4.TabIndex = 49
        '
        'Flen4
        '
        Me.Flen4.AcceptsReturn = True
        Me.Flen4.BackColor = System.Drawing.SystemColors.Window
        Me.Flen4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Flen4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Flen4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Flen.SetIndex(Me.Flen4, CType(4, Short))
        Me.Flen4.Location = New System.Drawing.Point(429, 230)
        Me.Flen4.MaxLength = 3
        Me.Flen4.Name = "Flen4"
        Me.Flen4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flen4.Size = New System.Drawing.Size(30, 15)
        Me.Flen4.TabIndex = 50
        Me.Flen4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fdec4
        '
        Me.Fdec4.AcceptsReturn = True
        Me.Fdec4.BackColor = System.Drawing.SystemColors.Window
        Me.Fdec4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fdec4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fdec4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fdec.SetIndex(Me.Fdec4, CType(4, Short))
        Me.Fdec4.Location = New System.Drawing.Point(470, 229)
        Me.Fdec4.MaxLength = 2
        Me.Fdec4.Name = "Fdec4"
        Me.Fdec4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fdec4.Size = New System.Drawing.Size(20, 15)
        Me.Fdec4.TabIndex = 51
        Me.Fdec4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frep4
        '
        Me.Frep4.AcceptsReturn = True
        Me.Frep4.BackColor = System.Drawing.SystemColors.Window
        Me.Frep4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Frep4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Frep4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frep.SetIndex(Me.Frep4, CType(4, Short))
        Me.Frep4.Location = New System.Drawing.Point(507, 229)
        Me.Frep4.MaxLength = 2
        Me.Frep4.Name = "Frep4"
        Me.Frep4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frep4.Size = New System.Drawing.Size(20, 15)
        Me.Frep4.TabIndex = 52
        Me.Frep4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Frep4.Visible = False
        '
        'Ftot4
        '
        Me.Ftot4.BackColor = System.Drawing.SystemColors.Control
        Me.Ftot4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ftot4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ftot.SetIndex(Me.Ftot4, CType(4, Short))
        Me.Ftot4.Location = New System.Drawing.Point(543, 229)
        Me.Ftot4.Name = "Ftot4"
        Me.Ftot4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftot4.Size = New System.Drawing.Size(56, 18)
        Me.Ftot4.TabIndex = 53
        Me.Ftot4.Text = "Όχι"
        Me.Ftot4.UseVisualStyleBackColor = False
        Me.Ftot4.Visible = False
        '
        'Fattr4
        '
        Me.Fattr4.BackColor = System.Drawing.SystemColors.Window
        Me.Fattr4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fattr4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fattr4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fattr.SetIndex(Me.Fattr4, CType(4, Short))
        Me.Fattr4.Items.AddRange(New Object() {"Normal", "Bold", "Italics", "Underline"})
        Me.Fattr4.Location = New System.Drawing.Point(606, 226)
        Me.Fattr4.Name = "Fattr4"
        Me.Fattr4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fattr4.Size = New System.Drawing.Size(102, 24)
        Me.Fattr4.TabIndex = 54
        '
        'Find19
        '
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find19.Image = CType(resources.GetObject("Find19.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(402, 208)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(16, 16)
        Me.Find19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find19.TabIndex = 100
        Me.Find19.TabStop = False
        '
        'Ffilt4
        '
        Me.Ffilt4.AcceptsReturn = True
        Me.Ffilt4.BackColor = System.Drawing.SystemColors.Window
        Me.Ffilt4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ffilt4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ffilt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffilt.SetIndex(Me.Ffilt4, CType(4, Short))
        Me.Ffilt4.Location = New System.Drawing.Point(45, 250)
        Me.Ffilt4.MaxLength = 5
        Me.Ffilt4.Name = "Ffilt4"
        Me.Ffilt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffilt4.Size = New System.Drawing.Size(50, 15)
        Me.Ffilt4.TabIndex = 55
        '
        'Find18
        '
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find18.Image = CType(resources.GetObject("Find18.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(402, 166)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(16, 16)
        Me.Find18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find18.TabIndex = 99
        Me.Find18.TabStop = False
        '
        'Fpars4
        '
        Me.Fpars4.AcceptsReturn = True
        Me.Fpars4.BackColor = System.Drawing.SystemColors.Window
        Me.Fpars4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fpars4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fpars4.Enabled = False
        Me.Fpars4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fpars.SetIndex(Me.Fpars4, CType(4, Short))
        Me.Fpars4.Location = New System.Drawing.Point(423, 250)
        Me.Fpars4.MaxLength = 5
        Me.Fpars4.Name = "Fpars4"
        Me.Fpars4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fpars4.Size = New System.Drawing.Size(50, 15)
        Me.Fpars4.TabIndex = 56
        '
        'Fflds3
        '
        Me.Fflds3.AcceptsReturn = True
        Me.Fflds3.BackColor = System.Drawing.SystemColors.Window
        Me.Fflds3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fflds3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fflds3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fflds.SetIndex(Me.Fflds3, CType(3, Short))
        Me.Fflds3.Location = New System.Drawing.Point(24, 187)
        Me.Fflds3.MaxLength = 20
        Me.Fflds3.Name = "Fflds3"
        Me.Fflds3.ReadOnly = True
        Me.Fflds3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fflds3.Size = New System.Drawing.Size(200, 15)
        Me.Fflds3.TabIndex = 39
        '
        'Find17
        '
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find17.Image = CType(resources.GetObject("Find17.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(402, 124)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(16, 16)
        Me.Find17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find17.TabIndex = 96
        Me.Find17.TabStop = False
        '
        'Ftit3
        '
        Me.Ftit3.AcceptsReturn = True
        Me.Ftit3.BackColor = System.Drawing.SystemColors.Window
        Me.Ftit3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ftit3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftit3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftit.SetIndex(Me.Ftit3, CType(3, Short))
        Me.Ftit3.Location = New System.Drawing.Point(225, 187)
        Me.Ftit3.MaxLength = 20
        Me.Ftit3.Name = "Ftit3"
        Me.Ftit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftit3.Size = New System.Drawing.Size(198, 15)
        Me.Ftit3.TabIndex = 40
        '
        'Flen3
        '
        Me.Flen3.AcceptsReturn = True
        Me.Flen3.BackColor = System.Drawing.SystemColors.Window
        Me.Flen3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Flen3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Flen3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Flen.SetIndex(Me.Flen3, CType(3, Short))
        Me.Flen3.Location = New System.Drawing.Point(429, 187)
        Me.Flen3.MaxLength = 3
        Me.Flen3.Name = "Flen3"
        Me.Flen3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flen3.Size = New System.Drawing.Size(30, 15)
        Me.Flen3.TabIndex = 41
        Me.Flen3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fdec3
        '
        Me.Fdec3.AcceptsReturn = True
        Me.Fdec3.BackColor = System.Drawing.SystemColors.Window
        Me.Fdec3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fdec3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fdec3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fdec.SetIndex(Me.Fdec3, CType(3, Short))
        Me.Fdec3.Location = New System.Drawing.Point(470, 188)
        Me.Fdec3.MaxLength = 2
        Me.Fdec3.Name = "Fdec3"
        Me.Fdec3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fdec3.Size = New System.Drawing.Size(20, 15)
        Me.Fdec3.TabIndex = 42
        Me.Fdec3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frep3
        '
        Me.Frep3.AcceptsReturn = True
        Me.Frep3.BackColor = System.Drawing.SystemColors.Window
        Me.Frep3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Frep3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Frep3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frep.SetIndex(Me.Frep3, CType(3, Short))
        Me.Frep3.Location = New System.Drawing.Point(507, 187)
        Me.Frep3.MaxLength = 2
        Me.Frep3.Name = "Frep3"
        Me.Frep3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frep3.Size = New System.Drawing.Size(20, 15)
        Me.Frep3.TabIndex = 43
        Me.Frep3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Frep3.Visible = False
        '
        'Ftot3
        '
        Me.Ftot3.BackColor = System.Drawing.SystemColors.Control
        Me.Ftot3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ftot3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ftot.SetIndex(Me.Ftot3, CType(3, Short))
        Me.Ftot3.Location = New System.Drawing.Point(543, 187)
        Me.Ftot3.Name = "Ftot3"
        Me.Ftot3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftot3.Size = New System.Drawing.Size(56, 18)
        Me.Ftot3.TabIndex = 44
        Me.Ftot3.Text = "Όχι"
        Me.Ftot3.UseVisualStyleBackColor = False
        Me.Ftot3.Visible = False
        '
        'Fattr3
        '
        Me.Fattr3.BackColor = System.Drawing.SystemColors.Window
        Me.Fattr3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fattr3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fattr3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fattr.SetIndex(Me.Fattr3, CType(3, Short))
        Me.Fattr3.Items.AddRange(New Object() {"Normal", "Bold", "Italics", "Underline"})
        Me.Fattr3.Location = New System.Drawing.Point(606, 184)
        Me.Fattr3.Name = "Fattr3"
        Me.Fattr3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fattr3.Size = New System.Drawing.Size(102, 24)
        Me.Fattr3.TabIndex = 45
        '
        'Find16
        '
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find16.Image = CType(resources.GetObject("Find16.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(402, 82)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(16, 16)
        Me.Find16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find16.TabIndex = 95
        Me.Find16.TabStop = False
        '
        'Ffilt3
        '
        Me.Ffilt3.AcceptsReturn = True
        Me.Ffilt3.BackColor = System.Drawing.SystemColors.Window
        Me.Ffilt3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ffilt3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ffilt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffilt.SetIndex(Me.Ffilt3, CType(3, Short))
        Me.Ffilt3.Location = New System.Drawing.Point(45, 208)
        Me.Ffilt3.MaxLength = 5
        Me.Ffilt3.Name = "Ffilt3"
        Me.Ffilt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffilt3.Size = New System.Drawing.Size(50, 15)
        Me.Ffilt3.TabIndex = 46
        '
        'Find15
        '
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find15.Image = CType(resources.GetObject("Find15.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(24, 250)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(16, 16)
        Me.Find15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find15.TabIndex = 94
        Me.Find15.TabStop = False
        '
        'Fpars3
        '
        Me.Fpars3.AcceptsReturn = True
        Me.Fpars3.BackColor = System.Drawing.SystemColors.Window
        Me.Fpars3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fpars3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fpars3.Enabled = False
        Me.Fpars3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fpars.SetIndex(Me.Fpars3, CType(3, Short))
        Me.Fpars3.Location = New System.Drawing.Point(423, 208)
        Me.Fpars3.MaxLength = 5
        Me.Fpars3.Name = "Fpars3"
        Me.Fpars3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fpars3.Size = New System.Drawing.Size(50, 15)
        Me.Fpars3.TabIndex = 47
        '
        'Fflds2
        '
        Me.Fflds2.AcceptsReturn = True
        Me.Fflds2.BackColor = System.Drawing.SystemColors.Window
        Me.Fflds2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fflds2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fflds2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fflds.SetIndex(Me.Fflds2, CType(2, Short))
        Me.Fflds2.Location = New System.Drawing.Point(24, 145)
        Me.Fflds2.MaxLength = 20
        Me.Fflds2.Name = "Fflds2"
        Me.Fflds2.ReadOnly = True
        Me.Fflds2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fflds2.Size = New System.Drawing.Size(200, 15)
        Me.Fflds2.TabIndex = 30
        '
        'Find14
        '
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find14.Image = CType(resources.GetObject("Find14.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(24, 208)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(16, 16)
        Me.Find14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find14.TabIndex = 91
        Me.Find14.TabStop = False
        '
        'Ftit2
        '
        Me.Ftit2.AcceptsReturn = True
        Me.Ftit2.BackColor = System.Drawing.SystemColors.Window
        Me.Ftit2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ftit2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftit.SetIndex(Me.Ftit2, CType(2, Short))
        Me.Ftit2.Location = New System.Drawing.Point(225, 145)
        Me.Ftit2.MaxLength = 20
        Me.Ftit2.Name = "Ftit2"
        Me.Ftit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftit2.Size = New System.Drawing.Size(198, 15)
        Me.Ftit2.TabIndex = 31
        '
        'Flen2
        '
        Me.Flen2.AcceptsReturn = True
        Me.Flen2.BackColor = System.Drawing.SystemColors.Window
        Me.Flen2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Flen2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Flen2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Flen.SetIndex(Me.Flen2, CType(2, Short))
        Me.Flen2.Location = New System.Drawing.Point(429, 145)
        Me.Flen2.MaxLength = 3
        Me.Flen2.Name = "Flen2"
        Me.Flen2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flen2.Size = New System.Drawing.Size(30, 15)
        Me.Flen2.TabIndex = 32
        Me.Flen2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fdec2
        '
        Me.Fdec2.AcceptsReturn = True
        Me.Fdec2.BackColor = System.Drawing.SystemColors.Window
        Me.Fdec2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fdec2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fdec2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fdec.SetIndex(Me.Fdec2, CType(2, Short))
        Me.Fdec2.Location = New System.Drawing.Point(470, 145)
        Me.Fdec2.MaxLength = 2
        Me.Fdec2.Name = "Fdec2"
        Me.Fdec2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fdec2.Size = New System.Drawing.Size(20, 15)
        Me.Fdec2.TabIndex = 33
        Me.Fdec2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frep2
        '
        Me.Frep2.AcceptsReturn = True
        Me.Frep2.BackColor = System.Drawing.SystemColors.Window
        Me.Frep2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Frep2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Frep2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frep.SetIndex(Me.Frep2, CType(2, Short))
        Me.Frep2.Location = New System.Drawing.Point(507, 145)
        Me.Frep2.MaxLength = 2
        Me.Frep2.Name = "Frep2"
        Me.Frep2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frep2.Size = New System.Drawing.Size(20, 15)
        Me.Frep2.TabIndex = 34
        Me.Frep2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Frep2.Visible = False
        '
        'Ftot2
        '
        Me.Ftot2.BackColor = System.Drawing.SystemColors.Control
        Me.Ftot2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ftot2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ftot.SetIndex(Me.Ftot2, CType(2, Short))
        Me.Ftot2.Location = New System.Drawing.Point(543, 145)
        Me.Ftot2.Name = "Ftot2"
        Me.Ftot2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftot2.Size = New System.Drawing.Size(56, 18)
        Me.Ftot2.TabIndex = 35
        Me.Ftot2.Text = "Όχι"
        Me.Ftot2.UseVisualStyleBackColor = False
        Me.Ftot2.Visible = False
        '
        'Fattr2
        '
        Me.Fattr2.BackColor = System.Drawing.SystemColors.Window
        Me.Fattr2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fattr2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fattr2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fattr.SetIndex(Me.Fattr2, CType(2, Short))
        Me.Fattr2.Items.AddRange(New Object() {"Normal", "Bold", "Italics", "Underline"})
        Me.Fattr2.Location = New System.Drawing.Point(606, 142)
        Me.Fattr2.Name = "Fattr2"
        Me.Fattr2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fattr2.Size = New System.Drawing.Size(102, 24)
        Me.Fattr2.TabIndex = 36
        '
        'Find13
        '
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find13.Image = CType(resources.GetObject("Find13.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(24, 166)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(16, 16)
        Me.Find13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find13.TabIndex = 90
        Me.Find13.TabStop = False
        '
        'Ffilt2
        '
        Me.Ffilt2.AcceptsReturn = True
        Me.Ffilt2.BackColor = System.Drawing.SystemColors.Window
        Me.Ffilt2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ffilt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ffilt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffilt.SetIndex(Me.Ffilt2, CType(2, Short))
        Me.Ffilt2.Location = New System.Drawing.Point(45, 166)
        Me.Ffilt2.MaxLength = 5
        Me.Ffilt2.Name = "Ffilt2"
        Me.Ffilt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffilt2.Size = New System.Drawing.Size(50, 15)
        Me.Ffilt2.TabIndex = 37
        '
        'Find12
        '
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find12.Image = CType(resources.GetObject("Find12.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(24, 124)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(16, 16)
        Me.Find12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find12.TabIndex = 89
        Me.Find12.TabStop = False
        '
        'Fpars2
        '
        Me.Fpars2.AcceptsReturn = True
        Me.Fpars2.BackColor = System.Drawing.SystemColors.Window
        Me.Fpars2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fpars2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fpars2.Enabled = False
        Me.Fpars2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fpars.SetIndex(Me.Fpars2, CType(2, Short))
        Me.Fpars2.Location = New System.Drawing.Point(423, 166)
        Me.Fpars2.MaxLength = 5
        Me.Fpars2.Name = "Fpars2"
        Me.Fpars2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fpars2.Size = New System.Drawing.Size(50, 15)
        Me.Fpars2.TabIndex = 38
        '
        'Fflds1
        '
        Me.Fflds1.AcceptsReturn = True
        Me.Fflds1.BackColor = System.Drawing.SystemColors.Window
        Me.Fflds1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fflds1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fflds1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fflds.SetIndex(Me.Fflds1, CType(1, Short))
        Me.Fflds1.Location = New System.Drawing.Point(24, 103)
        Me.Fflds1.MaxLength = 20
        Me.Fflds1.Name = "Fflds1"
        Me.Fflds1.ReadOnly = True
        Me.Fflds1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fflds1.Size = New System.Drawing.Size(200, 15)
        Me.Fflds1.TabIndex = 21
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find11.Image = CType(resources.GetObject("Find11.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(24, 82)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(16, 16)
        Me.Find11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find11.TabIndex = 87
        Me.Find11.TabStop = False
        '
        'Ftit1
        '
        Me.Ftit1.AcceptsReturn = True
        Me.Ftit1.BackColor = System.Drawing.SystemColors.Window
        Me.Ftit1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ftit1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftit.SetIndex(Me.Ftit1, CType(1, Short))
        Me.Ftit1.Location = New System.Drawing.Point(225, 103)
        Me.Ftit1.MaxLength = 20
        Me.Ftit1.Name = "Ftit1"
        Me.Ftit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftit1.Size = New System.Drawing.Size(198, 15)
        Me.Ftit1.TabIndex = 22
        '
        'Flen1
        '
        Me.Flen1.AcceptsReturn = True
        Me.Flen1.BackColor = System.Drawing.SystemColors.Window
        Me.Flen1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Flen1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Flen1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Flen.SetIndex(Me.Flen1, CType(1, Short))
        Me.Flen1.Location = New System.Drawing.Point(429, 103)
        Me.Flen1.MaxLength = 3
        Me.Flen1.Name = "Flen1"
        Me.Flen1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flen1.Size = New System.Drawing.Size(30, 15)
        Me.Flen1.TabIndex = 23
        Me.Flen1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Fdec1
        '
        Me.Fdec1.AcceptsReturn = True
        Me.Fdec1.BackColor = System.Drawing.SystemColors.Window
        Me.Fdec1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fdec1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fdec1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fdec.SetIndex(Me.Fdec1, CType(1, Short))
        Me.Fdec1.Location = New System.Drawing.Point(470, 104)
        Me.Fdec1.MaxLength = 2
        Me.Fdec1.Name = "Fdec1"
        Me.Fdec1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fdec1.Size = New System.Drawing.Size(20, 15)
        Me.Fdec1.TabIndex = 24
        Me.Fdec1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frep1
        '
        Me.Frep1.AcceptsReturn = True
        Me.Frep1.BackColor = System.Drawing.SystemColors.Window
        Me.Frep1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Frep1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Frep1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frep.SetIndex(Me.Frep1, CType(1, Short))
        Me.Frep1.Location = New System.Drawing.Point(507, 103)
        Me.Frep1.MaxLength = 2
        Me.Frep1.Name = "Frep1"
        Me.Frep1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frep1.Size = New System.Drawing.Size(20, 15)
        Me.Frep1.TabIndex = 25
        Me.Frep1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Frep1.Visible = False
        '
        'Ftot1
        '
        Me.Ftot1.BackColor = System.Drawing.SystemColors.Control
        Me.Ftot1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ftot1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ftot.SetIndex(Me.Ftot1, CType(1, Short))
        Me.Ftot1.Location = New System.Drawing.Point(543, 103)
        Me.Ftot1.Name = "Ftot1"
        Me.Ftot1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftot1.Size = New System.Drawing.Size(57, 18)
        Me.Ftot1.TabIndex = 26
        Me.Ftot1.Text = "Όχι"
        Me.Ftot1.UseVisualStyleBackColor = False
        Me.Ftot1.Visible = False
        '
        'Fattr0
        '
        Me.Fattr0.BackColor = System.Drawing.SystemColors.Window
        Me.Fattr0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fattr0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fattr0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fattr.SetIndex(Me.Fattr0, CType(0, Short))
        Me.Fattr0.Items.AddRange(New Object() {"Normal", "Bold", "Italics", "Underline"})
        Me.Fattr0.Location = New System.Drawing.Point(606, 58)
        Me.Fattr0.Name = "Fattr0"
        Me.Fattr0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fattr0.Size = New System.Drawing.Size(102, 24)
        Me.Fattr0.TabIndex = 18
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(3, 229)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 86
        Me.Find10.TabStop = False
        '
        'Ffilt1
        '
        Me.Ffilt1.AcceptsReturn = True
        Me.Ffilt1.BackColor = System.Drawing.SystemColors.Window
        Me.Ffilt1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ffilt1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ffilt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffilt.SetIndex(Me.Ffilt1, CType(1, Short))
        Me.Ffilt1.Location = New System.Drawing.Point(45, 124)
        Me.Ffilt1.MaxLength = 5
        Me.Ffilt1.Name = "Ffilt1"
        Me.Ffilt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffilt1.Size = New System.Drawing.Size(50, 15)
        Me.Ffilt1.TabIndex = 28
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find9.Image = CType(resources.GetObject("Find9.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(3, 187)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(16, 16)
        Me.Find9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find9.TabIndex = 85
        Me.Find9.TabStop = False
        '
        'Fpars1
        '
        Me.Fpars1.AcceptsReturn = True
        Me.Fpars1.BackColor = System.Drawing.SystemColors.Window
        Me.Fpars1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fpars1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fpars1.Enabled = False
        Me.Fpars1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fpars.SetIndex(Me.Fpars1, CType(1, Short))
        Me.Fpars1.Location = New System.Drawing.Point(423, 124)
        Me.Fpars1.MaxLength = 5
        Me.Fpars1.Name = "Fpars1"
        Me.Fpars1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fpars1.Size = New System.Drawing.Size(50, 15)
        Me.Fpars1.TabIndex = 29
        '
        'Fpars0
        '
        Me.Fpars0.AcceptsReturn = True
        Me.Fpars0.BackColor = System.Drawing.SystemColors.Window
        Me.Fpars0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fpars0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fpars0.Enabled = False
        Me.Fpars0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fpars.SetIndex(Me.Fpars0, CType(0, Short))
        Me.Fpars0.Location = New System.Drawing.Point(423, 82)
        Me.Fpars0.MaxLength = 5
        Me.Fpars0.Name = "Fpars0"
        Me.Fpars0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fpars0.Size = New System.Drawing.Size(50, 15)
        Me.Fpars0.TabIndex = 20
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find8.Image = CType(resources.GetObject("Find8.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(3, 148)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(16, 16)
        Me.Find8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find8.TabIndex = 83
        Me.Find8.TabStop = False
        '
        'Ffilt0
        '
        Me.Ffilt0.AcceptsReturn = True
        Me.Ffilt0.BackColor = System.Drawing.SystemColors.Window
        Me.Ffilt0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ffilt0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ffilt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ffilt.SetIndex(Me.Ffilt0, CType(0, Short))
        Me.Ffilt0.Location = New System.Drawing.Point(45, 82)
        Me.Ffilt0.MaxLength = 5
        Me.Ffilt0.Name = "Ffilt0"
        Me.Ffilt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ffilt0.Size = New System.Drawing.Size(50, 15)
        Me.Ffilt0.TabIndex = 19
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find7.Image = CType(resources.GetObject("Find7.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(3, 103)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(16, 16)
        Me.Find7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find7.TabIndex = 81
        Me.Find7.TabStop = False
        '
        'Fattr1
        '
        Me.Fattr1.BackColor = System.Drawing.SystemColors.Window
        Me.Fattr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Fattr1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Fattr1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fattr.SetIndex(Me.Fattr1, CType(1, Short))
        Me.Fattr1.Items.AddRange(New Object() {"Normal", "Bold", "Italics", "Underline"})
        Me.Fattr1.Location = New System.Drawing.Point(606, 100)
        Me.Fattr1.Name = "Fattr1"
        Me.Fattr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fattr1.Size = New System.Drawing.Size(102, 24)
        Me.Fattr1.TabIndex = 27
        '
        'Ftot0
        '
        Me.Ftot0.BackColor = System.Drawing.SystemColors.Control
        Me.Ftot0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ftot0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ftot.SetIndex(Me.Ftot0, CType(0, Short))
        Me.Ftot0.Location = New System.Drawing.Point(543, 61)
        Me.Ftot0.Name = "Ftot0"
        Me.Ftot0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftot0.Size = New System.Drawing.Size(57, 18)
        Me.Ftot0.TabIndex = 17
        Me.Ftot0.Text = "Όχι"
        Me.Ftot0.UseVisualStyleBackColor = False
        Me.Ftot0.Visible = False
        '
        'Frep0
        '
        Me.Frep0.AcceptsReturn = True
        Me.Frep0.BackColor = System.Drawing.SystemColors.Window
        Me.Frep0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Frep0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Frep0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Frep.SetIndex(Me.Frep0, CType(0, Short))
        Me.Frep0.Location = New System.Drawing.Point(507, 61)
        Me.Frep0.MaxLength = 2
        Me.Frep0.Name = "Frep0"
        Me.Frep0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frep0.Size = New System.Drawing.Size(20, 15)
        Me.Frep0.TabIndex = 16
        Me.Frep0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Frep0.Visible = False
        '
        'Fdec0
        '
        Me.Fdec0.AcceptsReturn = True
        Me.Fdec0.BackColor = System.Drawing.SystemColors.Window
        Me.Fdec0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fdec0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fdec0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fdec.SetIndex(Me.Fdec0, CType(0, Short))
        Me.Fdec0.Location = New System.Drawing.Point(470, 61)
        Me.Fdec0.MaxLength = 2
        Me.Fdec0.Name = "Fdec0"
        Me.Fdec0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fdec0.Size = New System.Drawing.Size(20, 15)
        Me.Fdec0.TabIndex = 15
        Me.Fdec0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Flen0
        '
        Me.Flen0.AcceptsReturn = True
        Me.Flen0.BackColor = System.Drawing.SystemColors.Window
        Me.Flen0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Flen0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Flen0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Flen.SetIndex(Me.Flen0, CType(0, Short))
        Me.Flen0.Location = New System.Drawing.Point(429, 61)
        Me.Flen0.MaxLength = 3
        Me.Flen0.Name = "Flen0"
        Me.Flen0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Flen0.Size = New System.Drawing.Size(30, 15)
        Me.Flen0.TabIndex = 14
        Me.Flen0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ftit0
        '
        Me.Ftit0.AcceptsReturn = True
        Me.Ftit0.BackColor = System.Drawing.SystemColors.Window
        Me.Ftit0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ftit0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ftit0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ftit.SetIndex(Me.Ftit0, CType(0, Short))
        Me.Ftit0.Location = New System.Drawing.Point(225, 61)
        Me.Ftit0.MaxLength = 20
        Me.Ftit0.Name = "Ftit0"
        Me.Ftit0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ftit0.Size = New System.Drawing.Size(198, 15)
        Me.Ftit0.TabIndex = 13
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find6.Image = CType(resources.GetObject("Find6.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(3, 61)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(16, 16)
        Me.Find6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find6.TabIndex = 80
        Me.Find6.TabStop = False
        '
        'Fflds0
        '
        Me.Fflds0.AcceptsReturn = True
        Me.Fflds0.BackColor = System.Drawing.SystemColors.Window
        Me.Fflds0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Fflds0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Fflds0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Fflds.SetIndex(Me.Fflds0, CType(0, Short))
        Me.Fflds0.Location = New System.Drawing.Point(24, 61)
        Me.Fflds0.MaxLength = 20
        Me.Fflds0.Name = "Fflds0"
        Me.Fflds0.ReadOnly = True
        Me.Fflds0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Fflds0.Size = New System.Drawing.Size(200, 15)
        Me.Fflds0.TabIndex = 12
        '
        'FfiltLekt4
        '
        Me.FfiltLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.FfiltLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.FfiltLekt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FfiltLekt.SetIndex(Me.FfiltLekt4, CType(4, Short))
        Me.FfiltLekt4.Location = New System.Drawing.Point(102, 250)
        Me.FfiltLekt4.Name = "FfiltLekt4"
        Me.FfiltLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FfiltLekt4.Size = New System.Drawing.Size(233, 18)
        Me.FfiltLekt4.TabIndex = 103
        '
        'FparsLekt4
        '
        Me.FparsLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.FparsLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.FparsLekt4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FparsLekt.SetIndex(Me.FparsLekt4, CType(4, Short))
        Me.FparsLekt4.Location = New System.Drawing.Point(478, 250)
        Me.FparsLekt4.Name = "FparsLekt4"
        Me.FparsLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FparsLekt4.Size = New System.Drawing.Size(233, 18)
        Me.FparsLekt4.TabIndex = 102
        '
        'FfiltLekt3
        '
        Me.FfiltLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.FfiltLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FfiltLekt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FfiltLekt.SetIndex(Me.FfiltLekt3, CType(3, Short))
        Me.FfiltLekt3.Location = New System.Drawing.Point(102, 205)
        Me.FfiltLekt3.Name = "FfiltLekt3"
        Me.FfiltLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FfiltLekt3.Size = New System.Drawing.Size(233, 18)
        Me.FfiltLekt3.TabIndex = 98
        '
        'FparsLekt3
        '
        Me.FparsLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.FparsLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.FparsLekt3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FparsLekt.SetIndex(Me.FparsLekt3, CType(3, Short))
        Me.FparsLekt3.Location = New System.Drawing.Point(478, 208)
        Me.FparsLekt3.Name = "FparsLekt3"
        Me.FparsLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FparsLekt3.Size = New System.Drawing.Size(233, 18)
        Me.FparsLekt3.TabIndex = 97
        '
        'FfiltLekt2
        '
        Me.FfiltLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.FfiltLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FfiltLekt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FfiltLekt.SetIndex(Me.FfiltLekt2, CType(2, Short))
        Me.FfiltLekt2.Location = New System.Drawing.Point(102, 166)
        Me.FfiltLekt2.Name = "FfiltLekt2"
        Me.FfiltLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FfiltLekt2.Size = New System.Drawing.Size(233, 18)
        Me.FfiltLekt2.TabIndex = 93
        '
        'FparsLekt2
        '
        Me.FparsLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.FparsLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.FparsLekt2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FparsLekt.SetIndex(Me.FparsLekt2, CType(2, Short))
        Me.FparsLekt2.Location = New System.Drawing.Point(478, 164)
        Me.FparsLekt2.Name = "FparsLekt2"
        Me.FparsLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FparsLekt2.Size = New System.Drawing.Size(233, 18)
        Me.FparsLekt2.TabIndex = 92
        '
        'FfiltLekt1
        '
        Me.FfiltLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.FfiltLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FfiltLekt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FfiltLekt.SetIndex(Me.FfiltLekt1, CType(1, Short))
        Me.FfiltLekt1.Location = New System.Drawing.Point(102, 122)
        Me.FfiltLekt1.Name = "FfiltLekt1"
        Me.FfiltLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FfiltLekt1.Size = New System.Drawing.Size(233, 18)
        Me.FfiltLekt1.TabIndex = 57
        '
        'FparsLekt1
        '
        Me.FparsLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.FparsLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.FparsLekt1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FparsLekt.SetIndex(Me.FparsLekt1, CType(1, Short))
        Me.FparsLekt1.Location = New System.Drawing.Point(479, 124)
        Me.FparsLekt1.Name = "FparsLekt1"
        Me.FparsLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FparsLekt1.Size = New System.Drawing.Size(233, 18)
        Me.FparsLekt1.TabIndex = 88
        '
        'FparsLekt0
        '
        Me.FparsLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.FparsLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.FparsLekt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FparsLekt.SetIndex(Me.FparsLekt0, CType(0, Short))
        Me.FparsLekt0.Location = New System.Drawing.Point(479, 82)
        Me.FparsLekt0.Name = "FparsLekt0"
        Me.FparsLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FparsLekt0.Size = New System.Drawing.Size(233, 18)
        Me.FparsLekt0.TabIndex = 84
        '
        'FfiltLekt0
        '
        Me.FfiltLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.FfiltLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.FfiltLekt0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FfiltLekt.SetIndex(Me.FfiltLekt0, CType(0, Short))
        Me.FfiltLekt0.Location = New System.Drawing.Point(102, 82)
        Me.FfiltLekt0.Name = "FfiltLekt0"
        Me.FfiltLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FfiltLekt0.Size = New System.Drawing.Size(233, 18)
        Me.FfiltLekt0.TabIndex = 82
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 40)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(709, 18)
        Me.Lbl9.TabIndex = 79
        Me.Lbl9.Text = "     Φίλτρο                                         Τύπος"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 19)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(709, 18)
        Me.Lbl8.TabIndex = 78
        Me.Lbl8.Text = "   Πεδίο                    Τίτλος                 Μήκος Δεκ.  Επαν. Σύνολα  " & _
    "Χαρακτήρες  "
        '
        'ProsFrm
        '
        Me.ProsFrm.BackColor = System.Drawing.SystemColors.Control
        Me.ProsFrm.Controls.Add(Me.OrdType)
        Me.ProsFrm.Controls.Add(Me.OrdYpo)
        Me.ProsFrm.Controls.Add(Me.Oflds2)
        Me.ProsFrm.Controls.Add(Me.Find5)
        Me.ProsFrm.Controls.Add(Me.Oflds1)
        Me.ProsFrm.Controls.Add(Me.Find4)
        Me.ProsFrm.Controls.Add(Me.Oflds0)
        Me.ProsFrm.Controls.Add(Me.Find3)
        Me.ProsFrm.Controls.Add(Me.Lbl7)
        Me.ProsFrm.Controls.Add(Me.Lbl6)
        Me.ProsFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProsFrm.Location = New System.Drawing.Point(281, 115)
        Me.ProsFrm.Name = "ProsFrm"
        Me.ProsFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.ProsFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProsFrm.Size = New System.Drawing.Size(428, 80)
        Me.ProsFrm.TabIndex = 68
        Me.ProsFrm.TabStop = False
        Me.ProsFrm.Text = "Προσωρινή Ταξινόμηση"
        '
        'OrdType
        '
        Me.OrdType.BackColor = System.Drawing.SystemColors.Control
        Me.OrdType.Checked = True
        Me.OrdType.CheckState = System.Windows.Forms.CheckState.Checked
        Me.OrdType.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrdType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OrdType.Location = New System.Drawing.Point(336, 38)
        Me.OrdType.Name = "OrdType"
        Me.OrdType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrdType.Size = New System.Drawing.Size(85, 18)
        Me.OrdType.TabIndex = 11
        Me.OrdType.Text = "Αύξουσα"
        Me.OrdType.UseVisualStyleBackColor = False
        '
        'OrdYpo
        '
        Me.OrdYpo.BackColor = System.Drawing.SystemColors.Control
        Me.OrdYpo.Cursor = System.Windows.Forms.Cursors.Default
        Me.OrdYpo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OrdYpo.Location = New System.Drawing.Point(336, 19)
        Me.OrdYpo.Name = "OrdYpo"
        Me.OrdYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OrdYpo.Size = New System.Drawing.Size(85, 18)
        Me.OrdYpo.TabIndex = 10
        Me.OrdYpo.Text = "Οχι"
        Me.OrdYpo.UseVisualStyleBackColor = False
        '
        'Oflds2
        '
        Me.Oflds2.AcceptsReturn = True
        Me.Oflds2.BackColor = System.Drawing.SystemColors.Window
        Me.Oflds2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oflds2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oflds2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oflds.SetIndex(Me.Oflds2, CType(2, Short))
        Me.Oflds2.Location = New System.Drawing.Point(27, 61)
        Me.Oflds2.MaxLength = 20
        Me.Oflds2.Name = "Oflds2"
        Me.Oflds2.ReadOnly = True
        Me.Oflds2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oflds2.Size = New System.Drawing.Size(200, 15)
        Me.Oflds2.TabIndex = 9
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find5.Image = CType(resources.GetObject("Find5.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(6, 61)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(16, 16)
        Me.Find5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find5.TabIndex = 74
        Me.Find5.TabStop = False
        '
        'Oflds1
        '
        Me.Oflds1.AcceptsReturn = True
        Me.Oflds1.BackColor = System.Drawing.SystemColors.Window
        Me.Oflds1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oflds1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oflds1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oflds.SetIndex(Me.Oflds1, CType(1, Short))
        Me.Oflds1.Location = New System.Drawing.Point(27, 40)
        Me.Oflds1.MaxLength = 20
        Me.Oflds1.Name = "Oflds1"
        Me.Oflds1.ReadOnly = True
        Me.Oflds1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oflds1.Size = New System.Drawing.Size(200, 15)
        Me.Oflds1.TabIndex = 8
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find4.Image = CType(resources.GetObject("Find4.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(6, 40)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(16, 16)
        Me.Find4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find4.TabIndex = 73
        Me.Find4.TabStop = False
        '
        'Oflds0
        '
        Me.Oflds0.AcceptsReturn = True
        Me.Oflds0.BackColor = System.Drawing.SystemColors.Window
        Me.Oflds0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Oflds0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Oflds0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Oflds.SetIndex(Me.Oflds0, CType(0, Short))
        Me.Oflds0.Location = New System.Drawing.Point(27, 19)
        Me.Oflds0.MaxLength = 20
        Me.Oflds0.Name = "Oflds0"
        Me.Oflds0.ReadOnly = True
        Me.Oflds0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Oflds0.Size = New System.Drawing.Size(200, 15)
        Me.Oflds0.TabIndex = 7
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find3.Image = CType(resources.GetObject("Find3.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(6, 19)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(16, 16)
        Me.Find3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find3.TabIndex = 72
        Me.Find3.TabStop = False
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(231, 40)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(99, 18)
        Me.Lbl7.TabIndex = 76
        Me.Lbl7.Text = "Ταξινόμηση:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(231, 19)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(99, 18)
        Me.Lbl6.TabIndex = 75
        Me.Lbl6.Text = "Υποσύνολα:"
        '
        'IdxFrm
        '
        Me.IdxFrm.BackColor = System.Drawing.SystemColors.Control
        Me.IdxFrm.Controls.Add(Me.IdxYpo)
        Me.IdxFrm.Controls.Add(Me.IdxNo)
        Me.IdxFrm.Controls.Add(Me.Find2)
        Me.IdxFrm.Controls.Add(Me.Lbl5)
        Me.IdxFrm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IdxFrm.Location = New System.Drawing.Point(3, 115)
        Me.IdxFrm.Name = "IdxFrm"
        Me.IdxFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.IdxFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdxFrm.Size = New System.Drawing.Size(272, 61)
        Me.IdxFrm.TabIndex = 67
        Me.IdxFrm.TabStop = False
        Me.IdxFrm.Text = "Πάγια Ταξινόμηση"
        '
        'IdxYpo
        '
        Me.IdxYpo.BackColor = System.Drawing.SystemColors.Control
        Me.IdxYpo.Cursor = System.Windows.Forms.Cursors.Default
        Me.IdxYpo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IdxYpo.Location = New System.Drawing.Point(126, 40)
        Me.IdxYpo.Name = "IdxYpo"
        Me.IdxYpo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdxYpo.Size = New System.Drawing.Size(98, 18)
        Me.IdxYpo.TabIndex = 6
        Me.IdxYpo.Text = "Οχι"
        Me.IdxYpo.UseVisualStyleBackColor = False
        '
        'IdxNo
        '
        Me.IdxNo.AcceptsReturn = True
        Me.IdxNo.BackColor = System.Drawing.SystemColors.Window
        Me.IdxNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.IdxNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IdxNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IdxNo.Location = New System.Drawing.Point(34, 16)
        Me.IdxNo.MaxLength = 2
        Me.IdxNo.Name = "IdxNo"
        Me.IdxNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdxNo.Size = New System.Drawing.Size(20, 15)
        Me.IdxNo.TabIndex = 5
        Me.IdxNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find2.Image = CType(resources.GetObject("Find2.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(6, 19)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(16, 16)
        Me.Find2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find2.TabIndex = 69
        Me.Find2.TabStop = False
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(24, 40)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(97, 18)
        Me.Lbl5.TabIndex = 71
        Me.Lbl5.Text = "Υποσύνολα:"
        '
        'IdxLekt
        '
        Me.IdxLekt.BackColor = System.Drawing.SystemColors.Window
        Me.IdxLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.IdxLekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IdxLekt.Location = New System.Drawing.Point(60, 130)
        Me.IdxLekt.Name = "IdxLekt"
        Me.IdxLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IdxLekt.Size = New System.Drawing.Size(197, 18)
        Me.IdxLekt.TabIndex = 70
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find1.Image = CType(resources.GetObject("Find1.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(109, 92)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(16, 16)
        Me.Find1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find1.TabIndex = 66
        Me.Find1.TabStop = False
        '
        'Rfilt
        '
        Me.Rfilt.AcceptsReturn = True
        Me.Rfilt.BackColor = System.Drawing.SystemColors.Window
        Me.Rfilt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rfilt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rfilt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rfilt.Location = New System.Drawing.Point(129, 92)
        Me.Rfilt.MaxLength = 5
        Me.Rfilt.Name = "Rfilt"
        Me.Rfilt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rfilt.Size = New System.Drawing.Size(50, 15)
        Me.Rfilt.TabIndex = 4
        '
        'Rtit
        '
        Me.Rtit.AcceptsReturn = True
        Me.Rtit.BackColor = System.Drawing.SystemColors.Window
        Me.Rtit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rtit.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rtit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rtit.Location = New System.Drawing.Point(109, 71)
        Me.Rtit.MaxLength = 50
        Me.Rtit.Name = "Rtit"
        Me.Rtit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rtit.Size = New System.Drawing.Size(494, 15)
        Me.Rtit.TabIndex = 3
        '
        'Rper
        '
        Me.Rper.AcceptsReturn = True
        Me.Rper.BackColor = System.Drawing.SystemColors.Window
        Me.Rper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rper.Location = New System.Drawing.Point(109, 25)
        Me.Rper.MaxLength = 30
        Me.Rper.Name = "Rper"
        Me.Rper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rper.Size = New System.Drawing.Size(296, 15)
        Me.Rper.TabIndex = 1
        '
        'Rcode
        '
        Me.Rcode.AcceptsReturn = True
        Me.Rcode.BackColor = System.Drawing.SystemColors.Window
        Me.Rcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Rcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Rcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Rcode.Location = New System.Drawing.Point(109, 4)
        Me.Rcode.MaxLength = 5
        Me.Rcode.Name = "Rcode"
        Me.Rcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Rcode.Size = New System.Drawing.Size(50, 15)
        Me.Rcode.TabIndex = 0
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(255, 471)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 58
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'RfiltLekt
        '
        Me.RfiltLekt.BackColor = System.Drawing.SystemColors.Window
        Me.RfiltLekt.Cursor = System.Windows.Forms.Cursors.Default
        Me.RfiltLekt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RfiltLekt.Location = New System.Drawing.Point(182, 92)
        Me.RfiltLekt.Name = "RfiltLekt"
        Me.RfiltLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RfiltLekt.Size = New System.Drawing.Size(296, 18)
        Me.RfiltLekt.TabIndex = 65
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 92)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(100, 18)
        Me.Lbl4.TabIndex = 64
        Me.Lbl4.Text = "Φίλτρο:   "
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 71)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(100, 18)
        Me.Lbl3.TabIndex = 63
        Me.Lbl3.Text = "Τίτλος:   *"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 48)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(100, 18)
        Me.Lbl2.TabIndex = 62
        Me.Lbl2.Text = "Αρχείο:   *"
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
        Me.Lbl1.Size = New System.Drawing.Size(100, 18)
        Me.Lbl1.TabIndex = 61
        Me.Lbl1.Text = "Περιγραφή:*"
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
        Me.Lbl0.Size = New System.Drawing.Size(100, 18)
        Me.Lbl0.TabIndex = 60
        Me.Lbl0.Text = "Κωδικός:  *"
        '
        'RepYpDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(718, 494)
        Me.Controls.Add(Me.Rfile)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.FldFrm)
        Me.Controls.Add(Me.IdxLekt)
        Me.Controls.Add(Me.ProsFrm)
        Me.Controls.Add(Me.IdxFrm)
        Me.Controls.Add(Me.Find1)
        Me.Controls.Add(Me.Rfilt)
        Me.Controls.Add(Me.Rtit)
        Me.Controls.Add(Me.Rper)
        Me.Controls.Add(Me.Rcode)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.RfiltLekt)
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
        Me.Name = "RepYpDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Reports"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FldFrm.ResumeLayout(False)
        Me.FldFrm.PerformLayout()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProsFrm.ResumeLayout(False)
        Me.ProsFrm.PerformLayout()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IdxFrm.ResumeLayout(False)
        Me.IdxFrm.PerformLayout()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fattr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fdec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ffilt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FfiltLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fflds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Flen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Fpars, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FparsLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ftit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ftot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Oflds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
