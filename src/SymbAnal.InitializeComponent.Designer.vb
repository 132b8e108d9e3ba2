Partial Class SymbAnal
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer Component"
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SymbAnal))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveBut = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.Sepid119 = New System.Windows.Forms.TextBox
        Me.Sepid118 = New System.Windows.Forms.TextBox
        Me.Sepid117 = New System.Windows.Forms.TextBox
        Me.Sepid116 = New System.Windows.Forms.TextBox
        Me.Sepid115 = New System.Windows.Forms.TextBox
        Me.Sepid114 = New System.Windows.Forms.TextBox
        Me.Sepid113 = New System.Windows.Forms.TextBox
        Me.Sepid112 = New System.Windows.Forms.TextBox
        Me.Sepid111 = New System.Windows.Forms.TextBox
        Me.Sepid110 = New System.Windows.Forms.TextBox
        Me.Sepid109 = New System.Windows.Forms.TextBox
        Me.Sepid108 = New System.Windows.Forms.TextBox
        Me.Sepid107 = New System.Windows.Forms.TextBox
        Me.Sepid106 = New System.Windows.Forms.TextBox
        Me.Sepid105 = New System.Windows.Forms.TextBox
        Me.Sepid104 = New System.Windows.Forms.TextBox
        Me.Sepid103 = New System.Windows.Forms.TextBox
        Me.Sepid102 = New System.Windows.Forms.TextBox
        Me.Sepid101 = New System.Windows.Forms.TextBox
        Me.Sepid100 = New System.Windows.Forms.TextBox
        Me.Sepid99 = New System.Windows.Forms.TextBox
        Me.Sepid98 = New System.Windows.Forms.TextBox
        Me.Sepid97 = New System.Windows.Forms.TextBox
        Me.Sepid96 = New System.Windows.Forms.TextBox
        Me.Sepid95 = New System.Windows.Forms.TextBox
        Me.Sepid94 = New System.Windows.Forms.TextBox
        Me.Sepid93 = New System.Windows.Forms.TextBox
        Me.Sepid92 = New System.Windows.Forms.TextBox
        Me.Sepid91 = New System.Windows.Forms.TextBox
        Me.Sepid90 = New System.Windows.Forms.TextBox
        Me.Sepid89 = New System.Windows.Forms.TextBox
        Me.Sepid88 = New System.Windows.Forms.TextBox
        Me.Sepid87 = New System.Windows.Forms.TextBox
        Me.Sepid86 = New System.Windows.Forms.TextBox
        Me.Sepid85 = New System.Windows.Forms.TextBox
        Me.Sepid84 = New System.Windows.Forms.TextBox
        Me.Sepid83 = New System.Windows.Forms.TextBox
        Me.Sepid82 = New System.Windows.Forms.TextBox
        Me.Sepid81 = New System.Windows.Forms.TextBox
        Me.Sepid80 = New System.Windows.Forms.TextBox
        Me.Sepid79 = New System.Windows.Forms.TextBox
        Me.Sepid78 = New System.Windows.Forms.TextBox
        Me.Sepid77 = New System.Windows.Forms.TextBox
        Me.Sepid76 = New System.Windows.Forms.TextBox
        Me.Sepid75 = New System.Windows.Forms.TextBox
        Me.Sepid74 = New System.Windows.Forms.TextBox
        Me.Sepid73 = New System.Windows.Forms.TextBox
        Me.Sepid72 = New System.Windows.Forms.TextBox
        Me.Sepid71 = New System.Windows.Forms.TextBox
        Me.Sepid70 = New System.Windows.Forms.TextBox
        Me.Sepid69 = New System.Windows.Forms.TextBox
        Me.Sepid68 = New System.Windows.Forms.TextBox
        Me.Sepid67 = New System.Windows.Forms.TextBox
        Me.Sepid66 = New System.Windows.Forms.TextBox
        Me.Sepid65 = New System.Windows.Forms.TextBox
        Me.Sepid64 = New System.Windows.Forms.TextBox
        Me.Sepid63 = New System.Windows.Forms.TextBox
        Me.Sepid62 = New System.Windows.Forms.TextBox
        Me.Sepid61 = New System.Windows.Forms.TextBox
        Me.Sepid60 = New System.Windows.Forms.TextBox
        Me.Sepid59 = New System.Windows.Forms.TextBox
        Me.Sepid58 = New System.Windows.Forms.TextBox
        Me.Sepid57 = New System.Windows.Forms.TextBox
        Me.Sepid56 = New System.Windows.Forms.TextBox
        Me.Sepid55 = New System.Windows.Forms.TextBox
        Me.Sepid54 = New System.Windows.Forms.TextBox
        Me.Sepid53 = New System.Windows.Forms.TextBox
        Me.Sepid52 = New System.Windows.Forms.TextBox
        Me.Sepid51 = New System.Windows.Forms.TextBox
        Me.Sepid50 = New System.Windows.Forms.TextBox
        Me.Sepid49 = New System.Windows.Forms.TextBox
        Me.Sepid48 = New System.Windows.Forms.TextBox
        Me.Sepid47 = New System.Windows.Forms.TextBox
        Me.Sepid46 = New System.Windows.Forms.TextBox
        Me.Sepid45 = New System.Windows.Forms.TextBox
        Me.Sepid44 = New System.Windows.Forms.TextBox
        Me.Sepid43 = New System.Windows.Forms.TextBox
        Me.Sepid42 = New System.Windows.Forms.TextBox
        Me.Sepid41 = New System.Windows.Forms.TextBox
        Me.Sepid40 = New System.Windows.Forms.TextBox
        Me.Sepid39 = New System.Windows.Forms.TextBox
        Me.Sepid38 = New System.Windows.Forms.TextBox
        Me.Sepid37 = New System.Windows.Forms.TextBox
        Me.Sepid36 = New System.Windows.Forms.TextBox
        Me.Sepid35 = New System.Windows.Forms.TextBox
        Me.Sepid34 = New System.Windows.Forms.TextBox
        Me.Sepid33 = New System.Windows.Forms.TextBox
        Me.Sepid32 = New System.Windows.Forms.TextBox
        Me.Sepid31 = New System.Windows.Forms.TextBox
        Me.Sepid30 = New System.Windows.Forms.TextBox
        Me.Sepid29 = New System.Windows.Forms.TextBox
        Me.Sepid28 = New System.Windows.Forms.TextBox
        Me.Sepid27 = New System.Windows.Forms.TextBox
        Me.Sepid26 = New System.Windows.Forms.TextBox
        Me.Sepid25 = New System.Windows.Forms.TextBox
        Me.Sproyp14 = New System.Windows.Forms.TextBox
        Me.Sproyp13 = New System.Windows.Forms.TextBox
        Me.Sproyp12 = New System.Windows.Forms.TextBox
        Me.Sproyp11 = New System.Windows.Forms.TextBox
        Me.Sproyp10 = New System.Windows.Forms.TextBox
        Me.Sproyp9 = New System.Windows.Forms.TextBox
        Me.Sproyp8 = New System.Windows.Forms.TextBox
        Me.Sproyp7 = New System.Windows.Forms.TextBox
        Me.Sproyp6 = New System.Windows.Forms.TextBox
        Me.Sproyp5 = New System.Windows.Forms.TextBox
        Me.Sproyp0 = New System.Windows.Forms.TextBox
        Me.Sproyp1 = New System.Windows.Forms.TextBox
        Me.Sproyp2 = New System.Windows.Forms.TextBox
        Me.Sproyp3 = New System.Windows.Forms.TextBox
        Me.Sproyp4 = New System.Windows.Forms.TextBox
        Me.Sepid0 = New System.Windows.Forms.TextBox
        Me.Sepid1 = New System.Windows.Forms.TextBox
        Me.Sepid2 = New System.Windows.Forms.TextBox
        Me.Sepid3 = New System.Windows.Forms.TextBox
        Me.Sepid4 = New System.Windows.Forms.TextBox
        Me.Sepid5 = New System.Windows.Forms.TextBox
        Me.Sepid6 = New System.Windows.Forms.TextBox
        Me.Sepid7 = New System.Windows.Forms.TextBox
        Me.Sepid8 = New System.Windows.Forms.TextBox
        Me.Sepid9 = New System.Windows.Forms.TextBox
        Me.Sepid10 = New System.Windows.Forms.TextBox
        Me.Sepid11 = New System.Windows.Forms.TextBox
        Me.Sepid12 = New System.Windows.Forms.TextBox
        Me.Sepid13 = New System.Windows.Forms.TextBox
        Me.Sepid14 = New System.Windows.Forms.TextBox
        Me.Sepid15 = New System.Windows.Forms.TextBox
        Me.Sepid16 = New System.Windows.Forms.TextBox
        Me.Sepid17 = New System.Windows.Forms.TextBox
        Me.Sepid18 = New System.Windows.Forms.TextBox
        Me.Sepid19 = New System.Windows.Forms.TextBox
        Me.Sepid20 = New System.Windows.Forms.TextBox
        Me.Sepid21 = New System.Windows.Forms.TextBox
        Me.Sepid22 = New System.Windows.Forms.TextBox
        Me.Sepid23 = New System.Windows.Forms.TextBox
        Me.Sepid24 = New System.Windows.Forms.TextBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Hscr = New System.Windows.Forms.HScrollBar
        Me.Vscr = New System.Windows.Forms.VScrollBar
        Me.Scode = New System.Windows.Forms.TextBox
        Me.Spin = New System.Windows.Forms.TextBox
        Me.Sper = New System.Windows.Forms.TextBox
        Me.Setos = New System.Windows.Forms.TextBox
        Me.Smon = New System.Windows.Forms.TextBox
        Me.Lepid26 = New System.Windows.Forms.Label
        Me.Lepid25 = New System.Windows.Forms.Label
        Me.Lepid24 = New System.Windows.Forms.Label
        Me.Lepid23 = New System.Windows.Forms.Label
        Me.Lepid22 = New System.Windows.Forms.Label
        Me.Lepid21 = New System.Windows.Forms.Label
        Me.Lepid20 = New System.Windows.Forms.Label
        Me.Lepid19 = New System.Windows.Forms.Label
        Me.Lepid18 = New System.Windows.Forms.Label
        Me.Lepid0 = New System.Windows.Forms.Label
        Me.Lepid1 = New System.Windows.Forms.Label
        Me.Lepid2 = New System.Windows.Forms.Label
        Me.Lepid3 = New System.Windows.Forms.Label
        Me.Lepid4 = New System.Windows.Forms.Label
        Me.Lepid5 = New System.Windows.Forms.Label
        Me.Lepid6 = New System.Windows.Forms.Label
        Me.Lepid7 = New System.Windows.Forms.Label
        Me.Lepid8 = New System.Windows.Forms.Label
        Me.Lepid9 = New System.Windows.Forms.Label
        Me.Lepid10 = New System.Windows.Forms.Label
        Me.Lepid11 = New System.Windows.Forms.Label
        Me.Lepid12 = New System.Windows.Forms.Label
        Me.Lepid13 = New System.Windows.Forms.Label
        Me.Lepid14 = New System.Windows.Forms.Label
        Me.Lepid15 = New System.Windows.Forms.Label
        Me.Lepid16 = New System.Windows.Forms.Label
        Me.Lepid17 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Lepid = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Sepid = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Sproyp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lepid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sepid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Sproyp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(0, 444)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 155
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέων στοιχείων σύμβασης) ή Μεταβολή (καταχώριση υπαρχόντων στοιχείων σύμβασης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(84, 444)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 165
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση στοιχείων σύμβασης")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(938, 443)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 167
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Sepid119
        '
        Me.Sepid119.AcceptsReturn = True
        Me.Sepid119.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid119.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid119.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid119.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid119, CType(119, Short))
        Me.Sepid119.Location = New System.Drawing.Point(840, 406)
        Me.Sepid119.MaxLength = 11
        Me.Sepid119.Name = "Sepid119"
        Me.Sepid119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid119.Size = New System.Drawing.Size(104, 15)
        Me.Sepid119.TabIndex = 139
        Me.Sepid119.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid118
        '
        Me.Sepid118.AcceptsReturn = True
        Me.Sepid118.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid118.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid118.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid118.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid118, CType(118, Short))
        Me.Sepid118.Location = New System.Drawing.Point(840, 385)
        Me.Sepid118.MaxLength = 11
        Me.Sepid118.Name = "Sepid118"
        Me.Sepid118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid118.Size = New System.Drawing.Size(104, 15)
        Me.Sepid118.TabIndex = 130
        Me.Sepid118.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid117
        '
        Me.Sepid117.AcceptsReturn = True
        Me.Sepid117.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid117.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid117.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid117.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid117, CType(117, Short))
        Me.Sepid117.Location = New System.Drawing.Point(840, 364)
        Me.Sepid117.MaxLength = 11
        Me.Sepid117.Name = "Sepid117"
        Me.Sepid117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid117.Size = New System.Drawing.Size(104, 15)
        Me.Sepid117.TabIndex = 121
        Me.Sepid117.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid116
        '
        Me.Sepid116.AcceptsReturn = True
        Me.Sepid116.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid116.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid116.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid116.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid116, CType(116, Short))
        Me.Sepid116.Location = New System.Drawing.Point(840, 343)
        Me.Sepid116.MaxLength = 11
        Me.Sepid116.Name = "Sepid116"
        Me.Sepid116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid116.Size = New System.Drawing.Size(104, 15)
        Me.Sepid116.TabIndex = 112
        Me.Sepid116.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid115
        '
        Me.Sepid115.AcceptsReturn = True
        Me.Sepid115.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid115.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid115.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid115.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid115, CType(115, Short))
        Me.Sepid115.Location = New System.Drawing.Point(840, 322)
        Me.Sepid115.MaxLength = 11
        Me.Sepid115.Name = "Sepid115"
        Me.Sepid115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid115.Size = New System.Drawing.Size(104, 15)
        Me.Sepid115.TabIndex = 103
        Me.Sepid115.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid114
        '
        Me.Sepid114.AcceptsReturn = True
        Me.Sepid114.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid114.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid114, CType(114, Short))
        Me.Sepid114.Location = New System.Drawing.Point(840, 301)
        Me.Sepid114.MaxLength = 11
        Me.Sepid114.Name = "Sepid114"
        Me.Sepid114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid114.Size = New System.Drawing.Size(104, 15)
        Me.Sepid114.TabIndex = 94
        Me.Sepid114.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid113
        '
        Me.Sepid113.AcceptsReturn = True
        Me.Sepid113.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid113.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid113.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid113.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid113, CType(113, Short))
        Me.Sepid113.Location = New System.Drawing.Point(840, 280)
        Me.Sepid113.MaxLength = 11
        Me.Sepid113.Name = "Sepid113"
        Me.Sepid113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid113.Size = New System.Drawing.Size(104, 15)
        Me.Sepid113.TabIndex = 85
        Me.Sepid113.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid112
        '
        Me.Sepid112.AcceptsReturn = True
        Me.Sepid112.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid112.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid112.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid112.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid112, CType(112, Short))
        Me.Sepid112.Location = New System.Drawing.Point(840, 259)
        Me.Sepid112.MaxLength = 11
        Me.Sepid112.Name = "Sepid112"
        Me.Sepid112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid112.Size = New System.Drawing.Size(104, 15)
        Me.Sepid112.TabIndex = 76
        Me.Sepid112.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid111
        '
        Me.Sepid111.AcceptsReturn = True
        Me.Sepid111.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid111.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid111, CType(111, Short))
        Me.Sepid111.Location = New System.Drawing.Point(840, 238)
        Me.Sepid111.MaxLength = 11
        Me.Sepid111.Name = "Sepid111"
        Me.Sepid111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid111.Size = New System.Drawing.Size(104, 15)
        Me.Sepid111.TabIndex = 67
        Me.Sepid111.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid110
        '
        Me.Sepid110.AcceptsReturn = True
        Me.Sepid110.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid110.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid110, CType(110, Short))
        Me.Sepid110.Location = New System.Drawing.Point(840, 217)
        Me.Sepid110.MaxLength = 11
        Me.Sepid110.Name = "Sepid110"
        Me.Sepid110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid110.Size = New System.Drawing.Size(104, 15)
        Me.Sepid110.TabIndex = 58
        Me.Sepid110.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid109
        '
        Me.Sepid109.AcceptsReturn = True
        Me.Sepid109.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid109.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid109.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid109.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid109, CType(109, Short))
        Me.Sepid109.Location = New System.Drawing.Point(840, 196)
        Me.Sepid109.MaxLength = 11
        Me.Sepid109.Name = "Sepid109"
        Me.Sepid109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid109.Size = New System.Drawing.Size(104, 15)
        Me.Sepid109.TabIndex = 49
        Me.Sepid109.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid108
        '
        Me.Sepid108.AcceptsReturn = True
        Me.Sepid108.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid108.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid108.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid108.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid108, CType(108, Short))
        Me.Sepid108.Location = New System.Drawing.Point(840, 175)
        Me.Sepid108.MaxLength = 11
        Me.Sepid108.Name = "Sepid108"
        Me.Sepid108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid108.Size = New System.Drawing.Size(104, 15)
        Me.Sepid108.TabIndex = 40
        Me.Sepid108.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid107
        '
        Me.Sepid107.AcceptsReturn = True
        Me.Sepid107.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid107.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid107.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid107.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid107, CType(107, Short))
        Me.Sepid107.Location = New System.Drawing.Point(840, 154)
        Me.Sepid107.MaxLength = 11
        Me.Sepid107.Name = "Sepid107"
        Me.Sepid107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid107.Size = New System.Drawing.Size(104, 15)
        Me.Sepid107.TabIndex = 31
        Me.Sepid107.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid106
        '
        Me.Sepid106.AcceptsReturn = True
        Me.Sepid106.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid106.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid106.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid106.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid106, CType(106, Short))
        Me.Sepid106.Location = New System.Drawing.Point(840, 133)
        Me.Sepid106.MaxLength = 11
        Me.Sepid106.Name = "Sepid106"
        Me.Sepid106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid106.Size = New System.Drawing.Size(104, 15)
        Me.Sepid106.TabIndex = 22
        Me.Sepid106.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid105
        '
        Me.Sepid105.AcceptsReturn = True
        Me.Sepid105.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid105.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid105.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid105.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid105, CType(105, Short))
        Me.Sepid105.Location = New System.Drawing.Point(840, 112)
        Me.Sepid105.MaxLength = 11
        Me.Sepid105.Name = "Sepid105"
        Me.Sepid105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid105.Size = New System.Drawing.Size(104, 15)
        Me.Sepid105.TabIndex = 13
        Me.Sepid105.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid104
        '
        Me.Sepid104.AcceptsReturn = True
        Me.Sepid104.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid104.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid104.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid104.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid104, CType(104, Short))
        Me.Sepid104.Location = New System.Drawing.Point(732, 406)
        Me.Sepid104.MaxLength = 11
        Me.Sepid104.Name = "Sepid104"
        Me.Sepid104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid104.Size = New System.Drawing.Size(104, 15)
        Me.Sepid104.TabIndex = 138
        Me.Sepid104.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid103
        '
        Me.Sepid103.AcceptsReturn = True
        Me.Sepid103.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid103.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid103.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid103.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid103, CType(103, Short))
        Me.Sepid103.Location = New System.Drawing.Point(732, 385)
        Me.Sepid103.MaxLength = 11
        Me.Sepid103.Name = "Sepid103"
        Me.Sepid103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid103.Size = New System.Drawing.Size(104, 15)
        Me.Sepid103.TabIndex = 129
        Me.Sepid103.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid102
        '
        Me.Sepid102.AcceptsReturn = True
        Me.Sepid102.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid102.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid102.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid102.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid102, CType(102, Short))
        Me.Sepid102.Location = New System.Drawing.Point(732, 364)
        Me.Sepid102.MaxLength = 11
        Me.Sepid102.Name = "Sepid102"
        Me.Sepid102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid102.Size = New System.Drawing.Size(104, 15)
        Me.Sepid102.TabIndex = 120
        Me.Sepid102.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid101
        '
        Me.Sepid101.AcceptsReturn = True
        Me.Sepid101.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid101.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid101.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid101.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid101, CType(101, Short))
        Me.Sepid101.Location = New System.Drawing.Point(732, 343)
        Me.Sepid101.MaxLength = 11
        Me.Sepid101.Name = "Sepid101"
        Me.Sepid101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid101.Size = New System.Drawing.Size(104, 15)
        Me.Sepid101.TabIndex = 111
        Me.Sepid101.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid100
        '
        Me.Sepid100.AcceptsReturn = True
        Me.Sepid100.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid100.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid100.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid100.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid100, CType(100, Short))
        Me.Sepid100.Location = New System.Drawing.Point(732, 322)
        Me.Sepid100.MaxLength = 11
        Me.Sepid100.Name = "Sepid100"
        Me.Sepid100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid100.Size = New System.Drawing.Size(104, 15)
        Me.Sepid100.TabIndex = 102
        Me.Sepid100.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid99
        '
        Me.Sepid99.AcceptsReturn = True
        Me.Sepid99.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid99.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid99.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid99.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid99, CType(99, Short))
        Me.Sepid99.Location = New System.Drawing.Point(732, 301)
        Me.Sepid99.MaxLength = 11
        Me.Sepid99.Name = "Sepid99"
        Me.Sepid99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid99.Size = New System.Drawing.Size(104, 15)
        Me.Sepid99.TabIndex = 93
        Me.Sepid99.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid98
        '
        Me.Sepid98.AcceptsReturn = True
        Me.Sepid98.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid98.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid98.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid98.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid98, CType(98, Short))
        Me.Sepid98.Location = New System.Drawing.Point(732, 280)
        Me.Sepid98.MaxLength = 11
        Me.Sepid98.Name = "Sepid98"
        Me.Sepid98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid98.Size = New System.Drawing.Size(104, 15)
        Me.Sepid98.TabIndex = 84
        Me.Sepid98.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid97
        '
        Me.Sepid97.AcceptsReturn = True
        Me.Sepid97.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid97.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid97.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid97.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid97, CType(97, Short))
        Me.Sepid97.Location = New System.Drawing.Point(732, 259)
        Me.Sepid97.MaxLength = 11
        Me.Sepid97.Name = "Sepid97"
        Me.Sepid97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid97.Size = New System.Drawing.Size(104, 15)
        Me.Sepid97.TabIndex = 75
        Me.Sepid97.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid96
        '
        Me.Sepid96.AcceptsReturn = True
        Me.Sepid96.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid96.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid96.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid96.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid96, CType(96, Short))
        Me.Sepid96.Location = New System.Drawing.Point(732, 238)
        Me.Sepid96.MaxLength = 11
        Me.Sepid96.Name = "Sepid96"
        Me.Sepid96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid96.Size = New System.Drawing.Size(104, 15)
        Me.Sepid96.TabIndex = 66
        Me.Sepid96.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid95
        '
        Me.Sepid95.AcceptsReturn = True
        Me.Sepid95.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid95.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid95.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid95.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid95, CType(95, Short))
        Me.Sepid95.Location = New System.Drawing.Point(732, 217)
        Me.Sepid95.MaxLength = 11
        Me.Sepid95.Name = "Sepid95"
        Me.Sepid95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid95.Size = New System.Drawing.Size(104, 15)
        Me.Sepid95.TabIndex = 57
        Me.Sepid95.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid94
        '
        Me.Sepid94.AcceptsReturn = True
        Me.Sepid94.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid94.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid94.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid94.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid94, CType(94, Short))
        Me.Sepid94.Location = New System.Drawing.Point(732, 196)
        Me.Sepid94.MaxLength = 11
        Me.Sepid94.Name = "Sepid94"
        Me.Sepid94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid94.Size = New System.Drawing.Size(104, 15)
        Me.Sepid94.TabIndex = 48
        Me.Sepid94.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid93
        '
        Me.Sepid93.AcceptsReturn = True
        Me.Sepid93.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid93.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid93.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid93.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid93, CType(93, Short))
        Me.Sepid93.Location = New System.Drawing.Point(732, 175)
        Me.Sepid93.MaxLength = 11
        Me.Sepid93.Name = "Sepid93"
        Me.Sepid93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid93.Size = New System.Drawing.Size(104, 15)
        Me.Sepid93.TabIndex = 39
        Me.Sepid93.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid92
        '
        Me.Sepid92.AcceptsReturn = True
        Me.Sepid92.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid92.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid92.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid92.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid92, CType(92, Short))
        Me.Sepid92.Location = New System.Drawing.Point(732, 154)
        Me.Sepid92.MaxLength = 11
        Me.Sepid92.Name = "Sepid92"
        Me.Sepid92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid92.Size = New System.Drawing.Size(104, 15)
        Me.Sepid92.TabIndex = 30
        Me.Sepid92.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid91
        '
        Me.Sepid91.AcceptsReturn = True
        Me.Sepid91.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid91.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid91.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid91.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid91, CType(91, Short))
        Me.Sepid91.Location = New System.Drawing.Point(732, 133)
        Me.Sepid91.MaxLength = 11
        Me.Sepid91.Name = "Sepid91"
        Me.Sepid91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid91.Size = New System.Drawing.Size(104, 15)
        Me.Sepid91.TabIndex = 21
        Me.Sepid91.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid90
        '
        Me.Sepid90.AcceptsReturn = True
        Me.Sepid90.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid90.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid90.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid90.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid90, CType(90, Short))
        Me.Sepid90.Location = New System.Drawing.Point(732, 112)
        Me.Sepid90.MaxLength = 11
        Me.Sepid90.Name = "Sepid90"
        Me.Sepid90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid90.Size = New System.Drawing.Size(104, 15)
        Me.Sepid90.TabIndex = 12
        Me.Sepid90.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid89
        '
        Me.Sepid89.AcceptsReturn = True
        Me.Sepid89.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid89.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid89.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid89.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid89, CType(89, Short))
        Me.Sepid89.Location = New System.Drawing.Point(624, 406)
        Me.Sepid89.MaxLength = 11
        Me.Sepid89.Name = "Sepid89"
        Me.Sepid89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid89.Size = New System.Drawing.Size(104, 15)
        Me.Sepid89.TabIndex = 137
        Me.Sepid89.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid88
        '
        Me.Sepid88.AcceptsReturn = True
        Me.Sepid88.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid88.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid88.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid88.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid88, CType(88, Short))
        Me.Sepid88.Location = New System.Drawing.Point(624, 385)
        Me.Sepid88.MaxLength = 11
        Me.Sepid88.Name = "Sepid88"
        Me.Sepid88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid88.Size = New System.Drawing.Size(104, 15)
        Me.Sepid88.TabIndex = 128
        Me.Sepid88.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid87
        '
        Me.Sepid87.AcceptsReturn = True
        Me.Sepid87.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid87.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid87.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid87.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid87, CType(87, Short))
        Me.Sepid87.Location = New System.Drawing.Point(624, 364)
        Me.Sepid87.MaxLength = 11
        Me.Sepid87.Name = "Sepid87"
        Me.Sepid87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid87.Size = New System.Drawing.Size(104, 15)
        Me.Sepid87.TabIndex = 119
        Me.Sepid87.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid86
        '
        Me.Sepid86.AcceptsReturn = True
        Me.Sepid86.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid86.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid86.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid86.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid86, CType(86, Short))
        Me.Sepid86.Location = New System.Drawing.Point(624, 343)
        Me.Sepid86.MaxLength = 11
        Me.Sepid86.Name = "Sepid86"
        Me.Sepid86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid86.Size = New System.Drawing.Size(104, 15)
        Me.Sepid86.TabIndex = 110
        Me.Sepid86.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid85
        '
        Me.Sepid85.AcceptsReturn = True
        Me.Sepid85.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid85.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid85.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid85.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid85, CType(85, Short))
        Me.Sepid85.Location = New System.Drawing.Point(624, 322)
        Me.Sepid85.MaxLength = 11
        Me.Sepid85.Name = "Sepid85"
        Me.Sepid85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid85.Size = New System.Drawing.Size(104, 15)
        Me.Sepid85.TabIndex = 101
        Me.Sepid85.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid84
        '
        Me.Sepid84.AcceptsReturn = True
        Me.Sepid84.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid84.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid84.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid84.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid84, CType(84, Short))
        Me.Sepid84.Location = New System.Drawing.Point(624, 301)
        Me.Sepid84.MaxLength = 11
        Me.Sepid84.Name = "Sepid84"
        Me.Sepid84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid84.Size = New System.Drawing.Size(104, 15)
        Me.Sepid84.TabIndex = 92
        Me.Sepid84.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid83
        '
        Me.Sepid83.AcceptsReturn = True
        Me.Sepid83.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid83.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid83.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid83.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid83, CType(83, Short))
        Me.Sepid83.Location = New System.Drawing.Point(624, 280)
        Me.Sepid83.MaxLength = 11
        Me.Sepid83.Name = "Sepid83"
        Me.Sepid83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid83.Size = New System.Drawing.Size(104, 15)
        Me.Sepid83.TabIndex = 83
        Me.Sepid83.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid82
        '
        Me.Sepid82.AcceptsReturn = True
        Me.Sepid82.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid82.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid82.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid82.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid82, CType(82, Short))
        Me.Sepid82.Location = New System.Drawing.Point(624, 259)
        Me.Sepid82.MaxLength = 11
        Me.Sepid82.Name = "Sepid82"
        Me.Sepid82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid82.Size = New System.Drawing.Size(104, 15)
        Me.Sepid82.TabIndex = 74
        Me.Sepid82.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid81
        '
        Me.Sepid81.AcceptsReturn = True
        Me.Sepid81.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid81.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid81.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid81.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid81, CType(81, Short))
        Me.Sepid81.Location = New System.Drawing.Point(624, 238)
        Me.Sepid81.MaxLength = 11
        Me.Sepid81.Name = "Sepid81"
        Me.Sepid81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid81.Size = New System.Drawing.Size(104, 15)
        Me.Sepid81.TabIndex = 65
        Me.Sepid81.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid80
        '
        Me.Sepid80.AcceptsReturn = True
        Me.Sepid80.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid80.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid80.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid80.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid80, CType(80, Short))
        Me.Sepid80.Location = New System.Drawing.Point(624, 217)
        Me.Sepid80.MaxLength = 11
        Me.Sepid80.Name = "Sepid80"
        Me.Sepid80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid80.Size = New System.Drawing.Size(104, 15)
        Me.Sepid80.TabIndex = 56
        Me.Sepid80.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid79
        '
        Me.Sepid79.AcceptsReturn = True
        Me.Sepid79.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid79.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid79.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid79, CType(79, Short))
        Me.Sepid79.Location = New System.Drawing.Point(624, 196)
        Me.Sepid79.MaxLength = 11
        Me.Sepid79.Name = "Sepid79"
        Me.Sepid79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid79.Size = New System.Drawing.Size(104, 15)
        Me.Sepid79.TabIndex = 47
        Me.Sepid79.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid78
        '
        Me.Sepid78.AcceptsReturn = True
        Me.Sepid78.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid78.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid78.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid78.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid78, CType(78, Short))
        Me.Sepid78.Location = New System.Drawing.Point(624, 175)
        Me.Sepid78.MaxLength = 11
        Me.Sepid78.Name = "Sepid78"
        Me.Sepid78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid78.Size = New System.Drawing.Size(104, 15)
        Me.Sepid78.TabIndex = 38
        Me.Sepid78.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid77
        '
        Me.Sepid77.AcceptsReturn = True
        Me.Sepid77.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid77.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid77.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid77.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid77, CType(77, Short))
        Me.Sepid77.Location = New System.Drawing.Point(624, 154)
        Me.Sepid77.MaxLength = 11
        Me.Sepid77.Name = "Sepid77"
        Me.Sepid77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid77.Size = New System.Drawing.Size(104, 15)
        Me.Sepid77.TabIndex = 29
        Me.Sepid77.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid76
        '
        Me.Sepid76.AcceptsReturn = True
        Me.Sepid76.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid76.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid76.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid76.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid76, CType(76, Short))
        Me.Sepid76.Location = New System.Drawing.Point(624, 133)
        Me.Sepid76.MaxLength = 11
        Me.Sepid76.Name = "Sepid76"
        Me.Sepid76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid76.Size = New System.Drawing.Size(104, 15)
        Me.Sepid76.TabIndex = 20
        Me.Sepid76.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid75
        '
        Me.Sepid75.AcceptsReturn = True
        Me.Sepid75.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid75.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid75.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid75, CType(75, Short))
        Me.Sepid75.Location = New System.Drawing.Point(624, 112)
        Me.Sepid75.MaxLength = 11
        Me.Sepid75.Name = "Sepid75"
        Me.Sepid75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid75.Size = New System.Drawing.Size(104, 15)
        Me.Sepid75.TabIndex = 11
        Me.Sepid75.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid74
        '
        Me.Sepid74.AcceptsReturn = True
        Me.Sepid74.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid74.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid74.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid74, CType(74, Short))
        Me.Sepid74.Location = New System.Drawing.Point(516, 406)
        Me.Sepid74.MaxLength = 11
        Me.Sepid74.Name = "Sepid74"
        Me.Sepid74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid74.Size = New System.Drawing.Size(104, 15)
        Me.Sepid74.TabIndex = 136
        Me.Sepid74.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid73
        '
        Me.Sepid73.AcceptsReturn = True
        Me.Sepid73.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid73.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid73.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid73.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid73, CType(73, Short))
        Me.Sepid73.Location = New System.Drawing.Point(516, 385)
        Me.Sepid73.MaxLength = 11
        Me.Sepid73.Name = "Sepid73"
        Me.Sepid73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid73.Size = New System.Drawing.Size(104, 15)
        Me.Sepid73.TabIndex = 127
        Me.Sepid73.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid72
        '
        Me.Sepid72.AcceptsReturn = True
        Me.Sepid72.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid72.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid72.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid72.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid72, CType(72, Short))
        Me.Sepid72.Location = New System.Drawing.Point(516, 364)
        Me.Sepid72.MaxLength = 11
        Me.Sepid72.Name = "Sepid72"
        Me.Sepid72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid72.Size = New System.Drawing.Size(104, 15)
        Me.Sepid72.TabIndex = 118
        Me.Sepid72.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid71
        '
        Me.Sepid71.AcceptsReturn = True
        Me.Sepid71.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid71.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid71.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid71.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid71, CType(71, Short))
        Me.Sepid71.Location = New System.Drawing.Point(516, 343)
        Me.Sepid71.MaxLength = 11
        Me.Sepid71.Name = "Sepid71"
        Me.Sepid71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid71.Size = New System.Drawing.Size(104, 15)
        Me.Sepid71.TabIndex = 109
        Me.Sepid71.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid70
        '
        Me.Sepid70.AcceptsReturn = True
        Me.Sepid70.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid70.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid70.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid70, CType(70, Short))
        Me.Sepid70.Location = New System.Drawing.Point(516, 322)
        Me.Sepid70.MaxLength = 11
        Me.Sepid70.Name = "Sepid70"
        Me.Sepid70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid70.Size = New System.Drawing.Size(104, 15)
        Me.Sepid70.TabIndex = 100
        Me.Sepid70.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid69
        '
        Me.Sepid69.AcceptsReturn = True
        Me.Sepid69.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid69.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid69.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid69, CType(69, Short))
        Me.Sepid69.Location = New System.Drawing.Point(516, 301)
        Me.Sepid69.MaxLength = 11
        Me.Sepid69.Name = "Sepid69"
        Me.Sepid69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid69.Size = New System.Drawing.Size(104, 15)
        Me.Sepid69.TabIndex = 91
        Me.Sepid69.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid68
        '
        Me.Sepid68.AcceptsReturn = True
        Me.Sepid68.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid68.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid68.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid68.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid68, CType(68, Short))
        Me.Sepid68.Location = New System.Drawing.Point(516, 280)
        Me.Sepid68.MaxLength = 11
        Me.Sepid68.Name = "Sepid68"
        Me.Sepid68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid68.Size = New System.Drawing.Size(104, 15)
        Me.Sepid68.TabIndex = 82
        Me.Sepid68.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid67
        '
        Me.Sepid67.AcceptsReturn = True
        Me.Sepid67.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid67.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid67.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid67.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid67, CType(67, Short))
        Me.Sepid67.Location = New System.Drawing.Point(516, 259)
        Me.Sepid67.MaxLength = 11
        Me.Sepid67.Name = "Sepid67"
        Me.Sepid67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid67.Size = New System.Drawing.Size(104, 15)
        Me.Sepid67.TabIndex = 73
        Me.Sepid67.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid66
        '
        Me.Sepid66.AcceptsReturn = True
        Me.Sepid66.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid66.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid66.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid66.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid66, CType(66, Short))
        Me.Sepid66.Location = New System.Drawing.Point(516, 238)
        Me.Sepid66.MaxLength = 11
        Me.Sepid66.Name = "Sepid66"
        Me.Sepid66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid66.Size = New System.Drawing.Size(104, 15)
        Me.Sepid66.TabIndex = 64
        Me.Sepid66.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid65
        '
        Me.Sepid65.AcceptsReturn = True
        Me.Sepid65.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid65.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid65.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid65, CType(65, Short))
        Me.Sepid65.Location = New System.Drawing.Point(516, 217)
        Me.Sepid65.MaxLength = 11
        Me.Sepid65.Name = "Sepid65"
        Me.Sepid65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid65.Size = New System.Drawing.Size(104, 15)
        Me.Sepid65.TabIndex = 55
        Me.Sepid65.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid64
        '
        Me.Sepid64.AcceptsReturn = True
        Me.Sepid64.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid64.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid64.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid64, CType(64, Short))
        Me.Sepid64.Location = New System.Drawing.Point(516, 196)
        Me.Sepid64.MaxLength = 11
        Me.Sepid64.Name = "Sepid64"
        Me.Sepid64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid64.Size = New System.Drawing.Size(104, 15)
        Me.Sepid64.TabIndex = 46
        Me.Sepid64.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid63
        '
        Me.Sepid63.AcceptsReturn = True
        Me.Sepid63.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid63.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid63.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid63, CType(63, Short))
        Me.Sepid63.Location = New System.Drawing.Point(516, 175)
        Me.Sepid63.MaxLength = 11
        Me.Sepid63.Name = "Sepid63"
        Me.Sepid63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid63.Size = New System.Drawing.Size(104, 15)
        Me.Sepid63.TabIndex = 37
        Me.Sepid63.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid62
        '
        Me.Sepid62.AcceptsReturn = True
        Me.Sepid62.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid62.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid62.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid62, CType(62, Short))
        Me.Sepid62.Location = New System.Drawing.Point(516, 154)
        Me.Sepid62.MaxLength = 11
        Me.Sepid62.Name = "Sepid62"
        Me.Sepid62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid62.Size = New System.Drawing.Size(104, 15)
        Me.Sepid62.TabIndex = 28
        Me.Sepid62.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid61
        '
        Me.Sepid61.AcceptsReturn = True
        Me.Sepid61.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid61.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid61.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid61, CType(61, Short))
        Me.Sepid61.Location = New System.Drawing.Point(516, 133)
        Me.Sepid61.MaxLength = 11
        Me.Sepid61.Name = "Sepid61"
        Me.Sepid61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid61.Size = New System.Drawing.Size(104, 15)
        Me.Sepid61.TabIndex = 19
        Me.Sepid61.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid60
        '
        Me.Sepid60.AcceptsReturn = True
        Me.Sepid60.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid60.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid60.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid60, CType(60, Short))
        Me.Sepid60.Location = New System.Drawing.Point(516, 112)
        Me.Sepid60.MaxLength = 11
        Me.Sepid60.Name = "Sepid60"
        Me.Sepid60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid60.Size = New System.Drawing.Size(104, 15)
        Me.Sepid60.TabIndex = 10
        Me.Sepid60.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid59
        '
        Me.Sepid59.AcceptsReturn = True
        Me.Sepid59.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid59.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid59, CType(59, Short))
        Me.Sepid59.Location = New System.Drawing.Point(408, 406)
        Me.Sepid59.MaxLength = 11
        Me.Sepid59.Name = "Sepid59"
        Me.Sepid59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid59.Size = New System.Drawing.Size(104, 15)
        Me.Sepid59.TabIndex = 135
        Me.Sepid59.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid58
        '
        Me.Sepid58.AcceptsReturn = True
        Me.Sepid58.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid58.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid58.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid58, CType(58, Short))
        Me.Sepid58.Location = New System.Drawing.Point(408, 385)
        Me.Sepid58.MaxLength = 11
        Me.Sepid58.Name = "Sepid58"
        Me.Sepid58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid58.Size = New System.Drawing.Size(104, 15)
        Me.Sepid58.TabIndex = 126
        Me.Sepid58.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid57
        '
        Me.Sepid57.AcceptsReturn = True
        Me.Sepid57.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid57.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid57, CType(57, Short))
        Me.Sepid57.Location = New System.Drawing.Point(408, 364)
        Me.Sepid57.MaxLength = 11
        Me.Sepid57.Name = "Sepid57"
        Me.Sepid57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid57.Size = New System.Drawing.Size(104, 15)
        Me.Sepid57.TabIndex = 117
        Me.Sepid57.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid56
        '
        Me.Sepid56.AcceptsReturn = True
        Me.Sepid56.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid56.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid56, CType(56, Short))
        Me.Sepid56.Location = New System.Drawing.Point(408, 343)
        Me.Sepid56.MaxLength = 11
        Me.Sepid56.Name = "Sepid56"
        Me.Sepid56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid56.Size = New System.Drawing.Size(104, 15)
        Me.Sepid56.TabIndex = 108
        Me.Sepid56.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid55
        '
        Me.Sepid55.AcceptsReturn = True
        Me.Sepid55.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid55.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid55.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid55, CType(55, Short))
        Me.Sepid55.Location = New System.Drawing.Point(408, 322)
        Me.Sepid55.MaxLength = 11
        Me.Sepid55.Name = "Sepid55"
        Me.Sepid55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid55.Size = New System.Drawing.Size(104, 15)
        Me.Sepid55.TabIndex = 99
        Me.Sepid55.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid54
        '
        Me.Sepid54.AcceptsReturn = True
        Me.Sepid54.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid54.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid54, CType(54, Short))
        Me.Sepid54.Location = New System.Drawing.Point(408, 301)
        Me.Sepid54.MaxLength = 11
        Me.Sepid54.Name = "Sepid54"
        Me.Sepid54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid54.Size = New System.Drawing.Size(104, 15)
        Me.Sepid54.TabIndex = 90
        Me.Sepid54.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid53
        '
        Me.Sepid53.AcceptsReturn = True
        Me.Sepid53.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid53.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid53.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid53, CType(53, Short))
        Me.Sepid53.Location = New System.Drawing.Point(408, 280)
        Me.Sepid53.MaxLength = 11
        Me.Sepid53.Name = "Sepid53"
        Me.Sepid53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid53.Size = New System.Drawing.Size(104, 15)
        Me.Sepid53.TabIndex = 81
        Me.Sepid53.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid52
        '
        Me.Sepid52.AcceptsReturn = True
        Me.Sepid52.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid52.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid52.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid52, CType(52, Short))
        Me.Sepid52.Location = New System.Drawing.Point(408, 259)
        Me.Sepid52.MaxLength = 11
        Me.Sepid52.Name = "Sepid52"
        Me.Sepid52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid52.Size = New System.Drawing.Size(104, 15)
        Me.Sepid52.TabIndex = 72
        Me.Sepid52.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid51
        '
        Me.Sepid51.AcceptsReturn = True
        Me.Sepid51.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid51.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid51, CType(51, Short))
        Me.Sepid51.Location = New System.Drawing.Point(408, 238)
        Me.Sepid51.MaxLength = 11
        Me.Sepid51.Name = "Sepid51"
        Me.Sepid51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid51.Size = New System.Drawing.Size(104, 15)
        Me.Sepid51.TabIndex = 63
        Me.Sepid51.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid50
        '
        Me.Sepid50.AcceptsReturn = True
        Me.Sepid50.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid50.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid50, CType(50, Short))
        Me.Sepid50.Location = New System.Drawing.Point(408, 217)
        Me.Sepid50.MaxLength = 11
        Me.Sepid50.Name = "Sepid50"
        Me.Sepid50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid50.Size = New System.Drawing.Size(104, 15)
        Me.Sepid50.TabIndex = 54
        Me.Sepid50.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid49
        '
        Me.Sepid49.AcceptsReturn = True
        Me.Sepid49.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid49.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid49, CType(49, Short))
        Me.Sepid49.Location = New System.Drawing.Point(408, 196)
        Me.Sepid49.MaxLength = 11
        Me.Sepid49.Name = "Sepid49"
        Me.Sepid49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid49.Size = New System.Drawing.Size(104, 15)
        Me.Sepid49.TabIndex = 45
        Me.Sepid49.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid48
        '
        Me.Sepid48.AcceptsReturn = True
        Me.Sepid48.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid48.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid48.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid48, CType(48, Short))
        Me.Sepid48.Location = New System.Drawing.Point(408, 175)
        Me.Sepid48.MaxLength = 11
        Me.Sepid48.Name = "Sepid48"
        Me.Sepid48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid48.Size = New System.Drawing.Size(104, 15)
        Me.Sepid48.TabIndex = 36
        Me.Sepid48.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid47
        '
        Me.Sepid47.AcceptsReturn = True
        Me.Sepid47.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid47.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid47, CType(47, Short))
        Me.Sepid47.Location = New System.Drawing.Point(408, 154)
        Me.Sepid47.MaxLength = 11
        Me.Sepid47.Name = "Sepid47"
        Me.Sepid47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid47.Size = New System.Drawing.Size(104, 15)
        Me.Sepid47.TabIndex = 27
        Me.Sepid47.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid46
        '
        Me.Sepid46.AcceptsReturn = True
        Me.Sepid46.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid46.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid46.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid46, CType(46, Short))
        Me.Sepid46.Location = New System.Drawing.Point(408, 133)
        Me.Sepid46.MaxLength = 11
        Me.Sepid46.Name = "Sepid46"
        Me.Sepid46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid46.Size = New System.Drawing.Size(104, 15)
        Me.Sepid46.TabIndex = 18
        Me.Sepid46.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid45
        '
        Me.Sepid45.AcceptsReturn = True
        Me.Sepid45.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid45.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid45, CType(45, Short))
        Me.Sepid45.Location = New System.Drawing.Point(408, 112)
        Me.Sepid45.MaxLength = 11
        Me.Sepid45.Name = "Sepid45"
        Me.Sepid45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid45.Size = New System.Drawing.Size(104, 15)
        Me.Sepid45.TabIndex = 9
        Me.Sepid45.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid44
        '
        Me.Sepid44.AcceptsReturn = True
        Me.Sepid44.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid44.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid44, CType(44, Short))
        Me.Sepid44.Location = New System.Drawing.Point(300, 406)
        Me.Sepid44.MaxLength = 11
        Me.Sepid44.Name = "Sepid44"
        Me.Sepid44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid44.Size = New System.Drawing.Size(104, 15)
        Me.Sepid44.TabIndex = 134
        Me.Sepid44.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid43
        '
        Me.Sepid43.AcceptsReturn = True
        Me.Sepid43.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid43.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid43.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid43, CType(43, Short))
        Me.Sepid43.Location = New System.Drawing.Point(300, 385)
        Me.Sepid43.MaxLength = 11
        Me.Sepid43.Name = "Sepid43"
        Me.Sepid43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid43.Size = New System.Drawing.Size(104, 15)
        Me.Sepid43.TabIndex = 125
        Me.Sepid43.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid42
        '
        Me.Sepid42.AcceptsReturn = True
        Me.Sepid42.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid42.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid42, CType(42, Short))
        Me.Sepid42.Location = New System.Drawing.Point(300, 364)
        Me.Sepid42.MaxLength = 11
        Me.Sepid42.Name = "Sepid42"
        Me.Sepid42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid42.Size = New System.Drawing.Size(104, 15)
        Me.Sepid42.TabIndex = 116
        Me.Sepid42.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid41
        '
        Me.Sepid41.AcceptsReturn = True
        Me.Sepid41.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid41.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid41, CType(41, Short))
        Me.Sepid41.Location = New System.Drawing.Point(300, 343)
        Me.Sepid41.MaxLength = 11
        Me.Sepid41.Name = "Sepid41"
        Me.Sepid41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid41.Size = New System.Drawing.Size(104, 15)
        Me.Sepid41.TabIndex = 107
        Me.Sepid41.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid40
        '
        Me.Sepid40.AcceptsReturn = True
        Me.Sepid40.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid40.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid40, CType(40, Short))
        Me.Sepid40.Location = New System.Drawing.Point(300, 322)
        Me.Sepid40.MaxLength = 11
        Me.Sepid40.Name = "Sepid40"
        Me.Sepid40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid40.Size = New System.Drawing.Size(104, 15)
        Me.Sepid40.TabIndex = 98
        Me.Sepid40.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid39
        '
        Me.Sepid39.AcceptsReturn = True
        Me.Sepid39.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid39.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid39, CType(39, Short))
        Me.Sepid39.Location = New System.Drawing.Point(300, 301)
        Me.Sepid39.MaxLength = 11
        Me.Sepid39.Name = "Sepid39"
        Me.Sepid39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid39.Size = New System.Drawing.Size(104, 15)
        Me.Sepid39.TabIndex = 89
        Me.Sepid39.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid38
        '
        Me.Sepid38.AcceptsReturn = True
        Me.Sepid38.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid38.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid38, CType(38, Short))
        Me.Sepid38.Location = New System.Drawing.Point(300, 280)
        Me.Sepid38.MaxLength = 11
        Me.Sepid38.Name = "Sepid38"
        Me.Sepid38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid38.Size = New System.Drawing.Size(104, 15)
        Me.Sepid38.TabIndex = 80
        Me.Sepid38.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid37
        '
        Me.Sepid37.AcceptsReturn = True
        Me.Sepid37.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid37.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid37, CType(37, Short))
        Me.Sepid37.Location = New System.Drawing.Point(300, 259)
        Me.Sepid37.MaxLength = 11
        Me.Sepid37.Name = "Sepid37"
        Me.Sepid37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid37.Size = New System.Drawing.Size(104, 15)
        Me.Sepid37.TabIndex = 71
        Me.Sepid37.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid36
        '
        Me.Sepid36.AcceptsReturn = True
        Me.Sepid36.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid36.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid36, CType(36, Short))
        Me.Sepid36.Location = New System.Drawing.Point(300, 238)
        Me.Sepid36.MaxLength = 11
        Me.Sepid36.Name = "Sepid36"
        Me.Sepid36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid36.Size = New System.Drawing.Size(104, 15)
        Me.Sepid36.TabIndex = 62
        Me.Sepid36.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid35
        '
        Me.Sepid35.AcceptsReturn = True
        Me.Sepid35.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid35.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid35, CType(35, Short))
        Me.Sepid35.Location = New System.Drawing.Point(300, 217)
        Me.Sepid35.MaxLength = 11
        Me.Sepid35.Name = "Sepid35"
        Me.Sepid35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid35.Size = New System.Drawing.Size(104, 15)
        Me.Sepid35.TabIndex = 53
        Me.Sepid35.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid34
        '
        Me.Sepid34.AcceptsReturn = True
        Me.Sepid34.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid34.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid34, CType(34, Short))
        Me.Sepid34.Location = New System.Drawing.Point(300, 196)
        Me.Sepid34.MaxLength = 11
        Me.Sepid34.Name = "Sepid34"
        Me.Sepid34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid34.Size = New System.Drawing.Size(104, 15)
        Me.Sepid34.TabIndex = 44
        Me.Sepid34.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid33
        '
        Me.Sepid33.AcceptsReturn = True
        Me.Sepid33.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid33.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid33, CType(33, Short))
        Me.Sepid33.Location = New System.Drawing.Point(300, 175)
        Me.Sepid33.MaxLength = 11
        Me.Sepid33.Name = "Sepid33"
        Me.Sepid33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid33.Size = New System.Drawing.Size(104, 15)
        Me.Sepid33.TabIndex = 35
        Me.Sepid33.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid32
        '
        Me.Sepid32.AcceptsReturn = True
        Me.Sepid32.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid32.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid32, CType(32, Short))
        Me.Sepid32.Location = New System.Drawing.Point(300, 154)
        Me.Sepid32.MaxLength = 11
        Me.Sepid32.Name = "Sepid32"
        Me.Sepid32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid32.Size = New System.Drawing.Size(104, 15)
        Me.Sepid32.TabIndex = 26
        Me.Sepid32.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid31
        '
        Me.Sepid31.AcceptsReturn = True
        Me.Sepid31.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid31.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid31, CType(31, Short))
        Me.Sepid31.Location = New System.Drawing.Point(300, 133)
        Me.Sepid31.MaxLength = 11
        Me.Sepid31.Name = "Sepid31"
        Me.Sepid31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid31.Size = New System.Drawing.Size(104, 15)
        Me.Sepid31.TabIndex = 17
        Me.Sepid31.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid30
        '
        Me.Sepid30.AcceptsReturn = True
        Me.Sepid30.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid30, CType(30, Short))
        Me.Sepid30.Location = New System.Drawing.Point(300, 112)
        Me.Sepid30.MaxLength = 11
        Me.Sepid30.Name = "Sepid30"
        Me.Sepid30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid30.Size = New System.Drawing.Size(104, 15)
        Me.Sepid30.TabIndex = 8
        Me.Sepid30.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid29
        '
        Me.Sepid29.AcceptsReturn = True
        Me.Sepid29.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid29, CType(29, Short))
        Me.Sepid29.Location = New System.Drawing.Point(192, 406)
        Me.Sepid29.MaxLength = 11
        Me.Sepid29.Name = "Sepid29"
        Me.Sepid29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid29.Size = New System.Drawing.Size(104, 15)
        Me.Sepid29.TabIndex = 133
        Me.Sepid29.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid28
        '
        Me.Sepid28.AcceptsReturn = True
        Me.Sepid28.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid28, CType(28, Short))
        Me.Sepid28.Location = New System.Drawing.Point(192, 385)
        Me.Sepid28.MaxLength = 11
        Me.Sepid28.Name = "Sepid28"
        Me.Sepid28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid28.Size = New System.Drawing.Size(104, 15)
        Me.Sepid28.TabIndex = 124
        Me.Sepid28.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid27
        '
        Me.Sepid27.AcceptsReturn = True
        Me.Sepid27.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid27, CType(27, Short))
        Me.Sepid27.Location = New System.Drawing.Point(192, 364)
        Me.Sepid27.MaxLength = 11
        Me.Sepid27.Name = "Sepid27"
        Me.Sepid27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid27.Size = New System.Drawing.Size(104, 15)
        Me.Sepid27.TabIndex = 115
        Me.Sepid27.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid26
        '
        Me.Sepid26.AcceptsReturn = True
        Me.Sepid26.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid26, CType(26, Short))
        Me.Sepid26.Location = New System.Drawing.Point(192, 343)
        Me.Sepid26.MaxLength = 11
        Me.Sepid26.Name = "Sepid26"
        Me.Sepid26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid26.Size = New System.Drawing.Size(104, 15)
        Me.Sepid26.TabIndex = 106
        Me.Sepid26.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid25
        '
        Me.Sepid25.AcceptsReturn = True
        Me.Sepid25.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid25, CType(25, Short))
        Me.Sepid25.Location = New System.Drawing.Point(192, 322)
        Me.Sepid25.MaxLength = 11
        Me.Sepid25.Name = "Sepid25"
        Me.Sepid25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid25.Size = New System.Drawing.Size(104, 15)
        Me.Sepid25.TabIndex = 97
        Me.Sepid25.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp14
        '
        Me.Sproyp14.AcceptsReturn = True
        Me.Sproyp14.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp14, CType(14, Short))
        Me.Sproyp14.Location = New System.Drawing.Point(3, 406)
        Me.Sproyp14.MaxLength = 5
        Me.Sproyp14.Name = "Sproyp14"
        Me.Sproyp14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp14.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp14.TabIndex = 131
        Me.Sproyp14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp13
        '
        Me.Sproyp13.AcceptsReturn = True
        Me.Sproyp13.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp13, CType(13, Short))
        Me.Sproyp13.Location = New System.Drawing.Point(3, 385)
        Me.Sproyp13.MaxLength = 5
        Me.Sproyp13.Name = "Sproyp13"
        Me.Sproyp13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp13.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp13.TabIndex = 122
        Me.Sproyp13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp12
        '
        Me.Sproyp12.AcceptsReturn = True
        Me.Sproyp12.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp12, CType(12, Short))
        Me.Sproyp12.Location = New System.Drawing.Point(3, 364)
        Me.Sproyp12.MaxLength = 5
        Me.Sproyp12.Name = "Sproyp12"
        Me.Sproyp12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp12.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp12.TabIndex = 113
        Me.Sproyp12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp11
        '
        Me.Sproyp11.AcceptsReturn = True
        Me.Sproyp11.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp11, CType(11, Short))
        Me.Sproyp11.Location = New System.Drawing.Point(3, 343)
        Me.Sproyp11.MaxLength = 5
        Me.Sproyp11.Name = "Sproyp11"
        Me.Sproyp11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp11.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp11.TabIndex = 104
        Me.Sproyp11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp10
        '
        Me.Sproyp10.AcceptsReturn = True
        Me.Sproyp10.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp10, CType(10, Short))
        Me.Sproyp10.Location = New System.Drawing.Point(3, 322)
        Me.Sproyp10.MaxLength = 5
        Me.Sproyp10.Name = "Sproyp10"
        Me.Sproyp10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp10.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp10.TabIndex = 95
        Me.Sproyp10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp9
        '
        Me.Sproyp9.AcceptsReturn = True
        Me.Sproyp9.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp9, CType(9, Short))
        Me.Sproyp9.Location = New System.Drawing.Point(3, 301)
        Me.Sproyp9.MaxLength = 5
        Me.Sproyp9.Name = "Sproyp9"
        Me.Sproyp9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp9.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp9.TabIndex = 86
        Me.Sproyp9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp8
        '
        Me.Sproyp8.AcceptsReturn = True
        Me.Sproyp8.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp8, CType(8, Short))
        Me.Sproyp8.Location = New System.Drawing.Point(3, 280)
        Me.Sproyp8.MaxLength = 5
        Me.Sproyp8.Name = "Sproyp8"
        Me.Sproyp8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp8.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp8.TabIndex = 77
        Me.Sproyp8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp7
        '
        Me.Sproyp7.AcceptsReturn = True
        Me.Sproyp7.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp7, CType(7, Short))
        Me.Sproyp7.Location = New System.Drawing.Point(3, 259)
        Me.Sproyp7.MaxLength = 5
        Me.Sproyp7.Name = "Sproyp7"
        Me.Sproyp7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp7.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp7.TabIndex = 68
        Me.Sproyp7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp6
        '
        Me.Sproyp6.AcceptsReturn = True
        Me.Sproyp6.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp6, CType(6, Short))
        Me.Sproyp6.Location = New System.Drawing.Point(3, 238)
        Me.Sproyp6.MaxLength = 5
        Me.Sproyp6.Name = "Sproyp6"
        Me.Sproyp6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp6.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp6.TabIndex = 59
        Me.Sproyp6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp5
        '
        Me.Sproyp5.AcceptsReturn = True
        Me.Sproyp5.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp5, CType(5, Short))
        Me.Sproyp5.Location = New System.Drawing.Point(3, 217)
        Me.Sproyp5.MaxLength = 5
        Me.Sproyp5.Name = "Sproyp5"
        Me.Sproyp5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp5.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp5.TabIndex = 50
        Me.Sproyp5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp0
        '
        Me.Sproyp0.AcceptsReturn = True
        Me.Sproyp0.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp0, CType(0, Short))
        Me.Sproyp0.Location = New System.Drawing.Point(3, 112)
        Me.Sproyp0.MaxLength = 5
        Me.Sproyp0.Name = "Sproyp0"
        Me.Sproyp0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp0.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp0.TabIndex = 5
        Me.Sproyp0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp1
        '
        Me.Sproyp1.AcceptsReturn = True
        Me.Sproyp1.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp1, CType(1, Short))
        Me.Sproyp1.Location = New System.Drawing.Point(3, 133)
        Me.Sproyp1.MaxLength = 5
        Me.Sproyp1.Name = "Sproyp1"
        Me.Sproyp1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp1.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp1.TabIndex = 14
        Me.Sproyp1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp2
        '
        Me.Sproyp2.AcceptsReturn = True
        Me.Sproyp2.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp2, CType(2, Short))
        Me.Sproyp2.Location = New System.Drawing.Point(3, 154)
        Me.Sproyp2.MaxLength = 5
        Me.Sproyp2.Name = "Sproyp2"
        Me.Sproyp2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp2.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp2.TabIndex = 23
        Me.Sproyp2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp3
        '
        Me.Sproyp3.AcceptsReturn = True
        Me.Sproyp3.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp3, CType(3, Short))
        Me.Sproyp3.Location = New System.Drawing.Point(3, 175)
        Me.Sproyp3.MaxLength = 5
        Me.Sproyp3.Name = "Sproyp3"
        Me.Sproyp3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp3.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp3.TabIndex = 32
        Me.Sproyp3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sproyp4
        '
        Me.Sproyp4.AcceptsReturn = True
        Me.Sproyp4.BackColor = System.Drawing.SystemColors.Window
        Me.Sproyp4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sproyp4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sproyp4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sproyp.SetIndex(Me.Sproyp4, CType(4, Short))
        Me.Sproyp4.Location = New System.Drawing.Point(3, 196)
        Me.Sproyp4.MaxLength = 5
        Me.Sproyp4.Name = "Sproyp4"
        Me.Sproyp4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sproyp4.Size = New System.Drawing.Size(79, 15)
        Me.Sproyp4.TabIndex = 41
        Me.Sproyp4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid0
        '
        Me.Sepid0.AcceptsReturn = True
        Me.Sepid0.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid0, CType(0, Short))
        Me.Sepid0.Location = New System.Drawing.Point(84, 112)
        Me.Sepid0.MaxLength = 11
        Me.Sepid0.Name = "Sepid0"
        Me.Sepid0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid0.Size = New System.Drawing.Size(104, 15)
        Me.Sepid0.TabIndex = 6
        Me.Sepid0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid1
        '
        Me.Sepid1.AcceptsReturn = True
        Me.Sepid1.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid1, CType(1, Short))
        Me.Sepid1.Location = New System.Drawing.Point(84, 133)
        Me.Sepid1.MaxLength = 11
        Me.Sepid1.Name = "Sepid1"
        Me.Sepid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid1.Size = New System.Drawing.Size(104, 15)
        Me.Sepid1.TabIndex = 15
        Me.Sepid1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid2
        '
        Me.Sepid2.AcceptsReturn = True
        Me.Sepid2.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid2, CType(2, Short))
        Me.Sepid2.Location = New System.Drawing.Point(84, 154)
        Me.Sepid2.MaxLength = 11
        Me.Sepid2.Name = "Sepid2"
        Me.Sepid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid2.Size = New System.Drawing.Size(104, 15)
        Me.Sepid2.TabIndex = 24
        Me.Sepid2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid3
        '
        Me.Sepid3.AcceptsReturn = True
        Me.Sepid3.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid3, CType(3, Short))
        Me.Sepid3.Location = New System.Drawing.Point(84, 175)
        Me.Sepid3.MaxLength = 11
        Me.Sepid3.Name = "Sepid3"
        Me.Sepid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid3.Size = New System.Drawing.Size(104, 15)
        Me.Sepid3.TabIndex = 33
        Me.Sepid3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid4
        '
        Me.Sepid4.AcceptsReturn = True
        Me.Sepid4.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid4, CType(4, Short))
        Me.Sepid4.Location = New System.Drawing.Point(84, 196)
        Me.Sepid4.MaxLength = 11
        Me.Sepid4.Name = "Sepid4"
        Me.Sepid4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid4.Size = New System.Drawing.Size(104, 15)
        Me.Sepid4.TabIndex = 42
        Me.Sepid4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid5
        '
        Me.Sepid5.AcceptsReturn = True
        Me.Sepid5.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid5, CType(5, Short))
        Me.Sepid5.Location = New System.Drawing.Point(84, 217)
        Me.Sepid5.MaxLength = 11
        Me.Sepid5.Name = "Sepid5"
        Me.Sepid5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid5.Size = New System.Drawing.Size(104, 15)
        Me.Sepid5.TabIndex = 51
        Me.Sepid5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid6
        '
        Me.Sepid6.AcceptsReturn = True
        Me.Sepid6.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid6, CType(6, Short))
        Me.Sepid6.Location = New System.Drawing.Point(84, 238)
        Me.Sepid6.MaxLength = 11
        Me.Sepid6.Name = "Sepid6"
        Me.Sepid6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid6.Size = New System.Drawing.Size(104, 15)
        Me.Sepid6.TabIndex = 60
        Me.Sepid6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid7
        '
        Me.Sepid7.AcceptsReturn = True
        Me.Sepid7.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid7, CType(7, Short))
        Me.Sepid7.Location = New System.Drawing.Point(84, 259)
        Me.Sepid7.MaxLength = 11
        Me.Sepid7.Name = "Sepid7"
        Me.Sepid7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid7.Size = New System.Drawing.Size(104, 15)
        Me.Sepid7.TabIndex = 69
        Me.Sepid7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid8
        '
        Me.Sepid8.AcceptsReturn = True
        Me.Sepid8.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid8, CType(8, Short))
        Me.Sepid8.Location = New System.Drawing.Point(84, 280)
        Me.Sepid8.MaxLength = 11
        Me.Sepid8.Name = "Sepid8"
        Me.Sepid8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid8.Size = New System.Drawing.Size(104, 15)
        Me.Sepid8.TabIndex = 78
        Me.Sepid8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid9
        '
        Me.Sepid9.AcceptsReturn = True
        Me.Sepid9.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid9, CType(9, Short))
        Me.Sepid9.Location = New System.Drawing.Point(84, 301)
        Me.Sepid9.MaxLength = 11
        Me.Sepid9.Name = "Sepid9"
        Me.Sepid9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid9.Size = New System.Drawing.Size(104, 15)
        Me.Sepid9.TabIndex = 87
        Me.Sepid9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid10
        '
        Me.Sepid10.AcceptsReturn = True
        Me.Sepid10.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid10, CType(10, Short))
        Me.Sepid10.Location = New System.Drawing.Point(84, 322)
        Me.Sepid10.MaxLength = 11
        Me.Sepid10.Name = "Sepid10"
        Me.Sepid10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid10.Size = New System.Drawing.Size(104, 15)
        Me.Sepid10.TabIndex = 96
        Me.Sepid10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid11
        '
        Me.Sepid11.AcceptsReturn = True
        Me.Sepid11.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid11, CType(11, Short))
        Me.Sepid11.Location = New System.Drawing.Point(84, 343)
        Me.Sepid11.MaxLength = 11
        Me.Sepid11.Name = "Sepid11"
        Me.Sepid11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid11.Size = New System.Drawing.Size(104, 15)
        Me.Sepid11.TabIndex = 105
        Me.Sepid11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid12
        '
        Me.Sepid12.AcceptsReturn = True
        Me.Sepid12.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid12, CType(12, Short))
        Me.Sepid12.Location = New System.Drawing.Point(84, 364)
        Me.Sepid12.MaxLength = 11
        Me.Sepid12.Name = "Sepid12"
        Me.Sepid12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid12.Size = New System.Drawing.Size(104, 15)
        Me.Sepid12.TabIndex = 114
        Me.Sepid12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid13
        '
        Me.Sepid13.AcceptsReturn = True
        Me.Sepid13.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid13, CType(13, Short))
        Me.Sepid13.Location = New System.Drawing.Point(84, 385)
        Me.Sepid13.MaxLength = 11
        Me.Sepid13.Name = "Sepid13"
        Me.Sepid13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid13.Size = New System.Drawing.Size(104, 15)
        Me.Sepid13.TabIndex = 123
        Me.Sepid13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid14
        '
        Me.Sepid14.AcceptsReturn = True
        Me.Sepid14.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid14, CType(14, Short))
        Me.Sepid14.Location = New System.Drawing.Point(84, 406)
        Me.Sepid14.MaxLength = 11
        Me.Sepid14.Name = "Sepid14"
        Me.Sepid14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid14.Size = New System.Drawing.Size(104, 15)
        Me.Sepid14.TabIndex = 132
        Me.Sepid14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid15
        '
        Me.Sepid15.AcceptsReturn = True
        Me.Sepid15.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid15, CType(15, Short))
        Me.Sepid15.Location = New System.Drawing.Point(192, 112)
        Me.Sepid15.MaxLength = 11
        Me.Sepid15.Name = "Sepid15"
        Me.Sepid15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid15.Size = New System.Drawing.Size(104, 15)
        Me.Sepid15.TabIndex = 7
        Me.Sepid15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid16
        '
        Me.Sepid16.AcceptsReturn = True
        Me.Sepid16.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid16, CType(16, Short))
        Me.Sepid16.Location = New System.Drawing.Point(192, 133)
        Me.Sepid16.MaxLength = 11
        Me.Sepid16.Name = "Sepid16"
        Me.Sepid16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid16.Size = New System.Drawing.Size(104, 15)
        Me.Sepid16.TabIndex = 16
        Me.Sepid16.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid17
        '
        Me.Sepid17.AcceptsReturn = True
        Me.Sepid17.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid17, CType(17, Short))
        Me.Sepid17.Location = New System.Drawing.Point(192, 154)
        Me.Sepid17.MaxLength = 11
        Me.Sepid17.Name = "Sepid17"
        Me.Sepid17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid17.Size = New System.Drawing.Size(104, 15)
        Me.Sepid17.TabIndex = 25
        Me.Sepid17.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid18
        '
        Me.Sepid18.AcceptsReturn = True
        Me.Sepid18.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid18, CType(18, Short))
        Me.Sepid18.Location = New System.Drawing.Point(192, 175)
        Me.Sepid18.MaxLength = 11
        Me.Sepid18.Name = "Sepid18"
        Me.Sepid18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid18.Size = New System.Drawing.Size(104, 15)
        Me.Sepid18.TabIndex = 34
        Me.Sepid18.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid19
        '
        Me.Sepid19.AcceptsReturn = True
        Me.Sepid19.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid19, CType(19, Short))
        Me.Sepid19.Location = New System.Drawing.Point(192, 196)
        Me.Sepid19.MaxLength = 11
        Me.Sepid19.Name = "Sepid19"
        Me.Sepid19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid19.Size = New System.Drawing.Size(104, 15)
        Me.Sepid19.TabIndex = 43
        Me.Sepid19.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid20
        '
        Me.Sepid20.AcceptsReturn = True
        Me.Sepid20.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid20, CType(20, Short))
        Me.Sepid20.Location = New System.Drawing.Point(192, 217)
        Me.Sepid20.MaxLength = 11
        Me.Sepid20.Name = "Sepid20"
        Me.Sepid20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid20.Size = New System.Drawing.Size(104, 15)
        Me.Sepid20.TabIndex = 52
        Me.Sepid20.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid21
        '
        Me.Sepid21.AcceptsReturn = True
        Me.Sepid21.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid21, CType(21, Short))
        Me.Sepid21.Location = New System.Drawing.Point(192, 238)
        Me.Sepid21.MaxLength = 11
        Me.Sepid21.Name = "Sepid21"
        Me.Sepid21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid21.Size = New System.Drawing.Size(104, 15)
        Me.Sepid21.TabIndex = 61
        Me.Sepid21.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid22
        '
        Me.Sepid22.AcceptsReturn = True
        Me.Sepid22.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid22, CType(22, Short))
        Me.Sepid22.Location = New System.Drawing.Point(192, 259)
        Me.Sepid22.MaxLength = 11
        Me.Sepid22.Name = "Sepid22"
        Me.Sepid22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid22.Size = New System.Drawing.Size(104, 15)
        Me.Sepid22.TabIndex = 70
        Me.Sepid22.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid23
        '
        Me.Sepid23.AcceptsReturn = True
        Me.Sepid23.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid23, CType(23, Short))
        Me.Sepid23.Location = New System.Drawing.Point(192, 280)
        Me.Sepid23.MaxLength = 11
        Me.Sepid23.Name = "Sepid23"
        Me.Sepid23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid23.Size = New System.Drawing.Size(104, 15)
        Me.Sepid23.TabIndex = 79
        Me.Sepid23.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Sepid24
        '
        Me.Sepid24.AcceptsReturn = True
        Me.Sepid24.BackColor = System.Drawing.SystemColors.Window
        Me.Sepid24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sepid24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sepid24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sepid.SetIndex(Me.Sepid24, CType(24, Short))
        Me.Sepid24.Location = New System.Drawing.Point(192, 301)
        Me.Sepid24.MaxLength = 11
        Me.Sepid24.Name = "Sepid24"
        Me.Sepid24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sepid24.Size = New System.Drawing.Size(104, 15)
        Me.Sepid24.TabIndex = 88
        Me.Sepid24.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(168, 444)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 168
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Hscr
        '
        Me.Hscr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Hscr.LargeChange = 8
        Me.Hscr.Location = New System.Drawing.Point(3, 427)
        Me.Hscr.Maximum = 23
        Me.Hscr.Name = "Hscr"
        Me.Hscr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Hscr.Size = New System.Drawing.Size(942, 16)
        Me.Hscr.TabIndex = 167
        '
        'Vscr
        '
        Me.Vscr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Vscr.LargeChange = 15
        Me.Vscr.Location = New System.Drawing.Point(947, 46)
        Me.Vscr.Maximum = 44
        Me.Vscr.Name = "Vscr"
        Me.Vscr.Size = New System.Drawing.Size(16, 313)
        Me.Vscr.TabIndex = 166
        '
        'Scode
        '
        Me.Scode.AcceptsReturn = True
        Me.Scode.BackColor = System.Drawing.SystemColors.Window
        Me.Scode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Scode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Scode.Enabled = False
        Me.Scode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Scode.Location = New System.Drawing.Point(96, 7)
        Me.Scode.MaxLength = 4
        Me.Scode.Name = "Scode"
        Me.Scode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Scode.Size = New System.Drawing.Size(40, 15)
        Me.Scode.TabIndex = 0
        '
        'Spin
        '
        Me.Spin.AcceptsReturn = True
        Me.Spin.BackColor = System.Drawing.SystemColors.Window
        Me.Spin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Spin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Spin.Enabled = False
        Me.Spin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Spin.Location = New System.Drawing.Point(232, 7)
        Me.Spin.MaxLength = 2
        Me.Spin.Name = "Spin"
        Me.Spin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Spin.Size = New System.Drawing.Size(20, 15)
        Me.Spin.TabIndex = 1
        '
        'Sper
        '
        Me.Sper.AcceptsReturn = True
        Me.Sper.BackColor = System.Drawing.SystemColors.Window
        Me.Sper.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Sper.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sper.Enabled = False
        Me.Sper.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Sper.Location = New System.Drawing.Point(96, 25)
        Me.Sper.MaxLength = 70
        Me.Sper.Name = "Sper"
        Me.Sper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Sper.Size = New System.Drawing.Size(643, 15)
        Me.Sper.TabIndex = 4
        '
        'Setos
        '
        Me.Setos.AcceptsReturn = True
        Me.Setos.BackColor = System.Drawing.SystemColors.Window
        Me.Setos.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Setos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Setos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Setos.Location = New System.Drawing.Point(378, 7)
        Me.Setos.MaxLength = 4
        Me.Setos.Name = "Setos"
        Me.Setos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Setos.Size = New System.Drawing.Size(40, 15)
        Me.Setos.TabIndex = 2
        Me.Setos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Smon
        '
        Me.Smon.AcceptsReturn = True
        Me.Smon.BackColor = System.Drawing.SystemColors.Window
        Me.Smon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Smon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Smon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Smon.Location = New System.Drawing.Point(424, 7)
        Me.Smon.MaxLength = 2
        Me.Smon.Name = "Smon"
        Me.Smon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Smon.Size = New System.Drawing.Size(20, 15)
        Me.Smon.TabIndex = 3
        Me.Smon.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lepid26
        '
        Me.Lepid26.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid26.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid26, CType(26, Short))
        Me.Lepid26.Location = New System.Drawing.Point(840, 88)
        Me.Lepid26.Name = "Lepid26"
        Me.Lepid26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid26.Size = New System.Drawing.Size(104, 18)
        Me.Lepid26.TabIndex = 175
        '
        'Lepid25
        '
        Me.Lepid25.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid25.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid25, CType(25, Short))
        Me.Lepid25.Location = New System.Drawing.Point(840, 67)
        Me.Lepid25.Name = "Lepid25"
        Me.Lepid25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid25.Size = New System.Drawing.Size(104, 18)
        Me.Lepid25.TabIndex = 174
        '
        'Lepid24
        '
        Me.Lepid24.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid24.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid24, CType(24, Short))
        Me.Lepid24.Location = New System.Drawing.Point(840, 46)
        Me.Lepid24.Name = "Lepid24"
        Me.Lepid24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid24.Size = New System.Drawing.Size(104, 18)
        Me.Lepid24.TabIndex = 173
        '
        'Lepid23
        '
        Me.Lepid23.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid23.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid23, CType(23, Short))
        Me.Lepid23.Location = New System.Drawing.Point(732, 88)
        Me.Lepid23.Name = "Lepid23"
        Me.Lepid23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid23.Size = New System.Drawing.Size(104, 18)
        Me.Lepid23.TabIndex = 172
        '
        'Lepid22
        '
        Me.Lepid22.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid22.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid22, CType(22, Short))
        Me.Lepid22.Location = New System.Drawing.Point(732, 67)
        Me.Lepid22.Name = "Lepid22"
        Me.Lepid22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid22.Size = New System.Drawing.Size(104, 18)
        Me.Lepid22.TabIndex = 171
        '
        'Lepid21
        '
        Me.Lepid21.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid21.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid21, CType(21, Short))
        Me.Lepid21.Location = New System.Drawing.Point(732, 46)
        Me.Lepid21.Name = "Lepid21"
        Me.Lepid21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid21.Size = New System.Drawing.Size(104, 18)
        Me.Lepid21.TabIndex = 170
        '
        'Lepid20
        '
        Me.Lepid20.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid20.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid20, CType(20, Short))
        Me.Lepid20.Location = New System.Drawing.Point(624, 88)
        Me.Lepid20.Name = "Lepid20"
        Me.Lepid20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid20.Size = New System.Drawing.Size(104, 18)
        Me.Lepid20.TabIndex = 169
        '
        'Lepid19
        '
        Me.Lepid19.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid19.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid19, CType(19, Short))
        Me.Lepid19.Location = New System.Drawing.Point(624, 67)
        Me.Lepid19.Name = "Lepid19"
        Me.Lepid19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid19.Size = New System.Drawing.Size(104, 18)
        Me.Lepid19.TabIndex = 168
        '
        'Lepid18
        '
        Me.Lepid18.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid18.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid18, CType(18, Short))
        Me.Lepid18.Location = New System.Drawing.Point(624, 46)
        Me.Lepid18.Name = "Lepid18"
        Me.Lepid18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid18.Size = New System.Drawing.Size(104, 18)
        Me.Lepid18.TabIndex = 167
        '
        'Lepid0
        '
        Me.Lepid0.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid0.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid0, CType(0, Short))
        Me.Lepid0.Location = New System.Drawing.Point(3, 46)
        Me.Lepid0.Name = "Lepid0"
        Me.Lepid0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid0.Size = New System.Drawing.Size(79, 18)
        Me.Lepid0.TabIndex = 232
        '
        'Lepid1
        '
        Me.Lepid1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid1, CType(1, Short))
        Me.Lepid1.Location = New System.Drawing.Point(3, 67)
        Me.Lepid1.Name = "Lepid1"
        Me.Lepid1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid1.Size = New System.Drawing.Size(79, 18)
        Me.Lepid1.TabIndex = 231
        '
        'Lepid2
        '
        Me.Lepid2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid2.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid2, CType(2, Short))
        Me.Lepid2.Location = New System.Drawing.Point(3, 88)
        Me.Lepid2.Name = "Lepid2"
        Me.Lepid2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid2.Size = New System.Drawing.Size(79, 18)
        Me.Lepid2.TabIndex = 230
        '
        'Lepid3
        '
        Me.Lepid3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid3.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid3, CType(3, Short))
        Me.Lepid3.Location = New System.Drawing.Point(84, 46)
        Me.Lepid3.Name = "Lepid3"
        Me.Lepid3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid3.Size = New System.Drawing.Size(104, 18)
        Me.Lepid3.TabIndex = 229
        '
        'Lepid4
        '
        Me.Lepid4.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid4.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid4, CType(4, Short))
        Me.Lepid4.Location = New System.Drawing.Point(84, 67)
        Me.Lepid4.Name = "Lepid4"
        Me.Lepid4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid4.Size = New System.Drawing.Size(104, 18)
        Me.Lepid4.TabIndex = 228
        '
        'Lepid5
        '
        Me.Lepid5.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid5.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid5, CType(5, Short))
        Me.Lepid5.Location = New System.Drawing.Point(84, 88)
        Me.Lepid5.Name = "Lepid5"
        Me.Lepid5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid5.Size = New System.Drawing.Size(104, 18)
        Me.Lepid5.TabIndex = 227
        '
        'Lepid6
        '
        Me.Lepid6.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid6.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid6, CType(6, Short))
        Me.Lepid6.Location = New System.Drawing.Point(192, 46)
        Me.Lepid6.Name = "Lepid6"
        Me.Lepid6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid6.Size = New System.Drawing.Size(104, 18)
        Me.Lepid6.TabIndex = 226
        '
        'Lepid7
        '
        Me.Lepid7.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid7.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid7, CType(7, Short))
        Me.Lepid7.Location = New System.Drawing.Point(192, 67)
        Me.Lepid7.Name = "Lepid7"
        Me.Lepid7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid7.Size = New System.Drawing.Size(104, 18)
        Me.Lepid7.TabIndex = 225
        '
        'Lepid8
        '
        Me.Lepid8.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid8.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid8, CType(8, Short))
        Me.Lepid8.Location = New System.Drawing.Point(192, 88)
        Me.Lepid8.Name = "Lepid8"
        Me.Lepid8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid8.Size = New System.Drawing.Size(104, 18)
        Me.Lepid8.TabIndex = 224
        '
        'Lepid9
        '
        Me.Lepid9.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid9.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid9, CType(9, Short))
        Me.Lepid9.Location = New System.Drawing.Point(300, 46)
        Me.Lepid9.Name = "Lepid9"
        Me.Lepid9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid9.Size = New System.Drawing.Size(104, 18)
        Me.Lepid9.TabIndex = 223
        '
        'Lepid10
        '
        Me.Lepid10.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid10.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid10, CType(10, Short))
        Me.Lepid10.Location = New System.Drawing.Point(300, 67)
        Me.Lepid10.Name = "Lepid10"
        Me.Lepid10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid10.Size = New System.Drawing.Size(104, 18)
        Me.Lepid10.TabIndex = 221
        '
        'Lepid11
        '
        Me.Lepid11.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid11.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid11, CType(11, Short))
        Me.Lepid11.Location = New System.Drawing.Point(300, 88)
        Me.Lepid11.Name = "Lepid11"
        Me.Lepid11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid11.Size = New System.Drawing.Size(104, 18)
        Me.Lepid11.TabIndex = 220
        '
        'Lepid12
        '
        Me.Lepid12.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid12.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid12, CType(12, Short))
        Me.Lepid12.Location = New System.Drawing.Point(408, 46)
        Me.Lepid12.Name = "Lepid12"
        Me.Lepid12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid12.Size = New System.Drawing.Size(104, 18)
        Me.Lepid12.TabIndex = 165
        '
        'Lepid13
        '
        Me.Lepid13.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid13.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid13, CType(13, Short))
        Me.Lepid13.Location = New System.Drawing.Point(408, 67)
        Me.Lepid13.Name = "Lepid13"
        Me.Lepid13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid13.Size = New System.Drawing.Size(104, 18)
        Me.Lepid13.TabIndex = 184
        '
        'Lepid14
        '
        Me.Lepid14.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid14.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid14, CType(14, Short))
        Me.Lepid14.Location = New System.Drawing.Point(408, 88)
        Me.Lepid14.Name = "Lepid14"
        Me.Lepid14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid14.Size = New System.Drawing.Size(104, 18)
        Me.Lepid14.TabIndex = 182
        '
        'Lepid15
        '
        Me.Lepid15.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid15.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid15, CType(15, Short))
        Me.Lepid15.Location = New System.Drawing.Point(516, 46)
        Me.Lepid15.Name = "Lepid15"
        Me.Lepid15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid15.Size = New System.Drawing.Size(104, 18)
        Me.Lepid15.TabIndex = 190
        '
        'Lepid16
        '
        Me.Lepid16.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid16.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid16, CType(16, Short))
        Me.Lepid16.Location = New System.Drawing.Point(516, 67)
        Me.Lepid16.Name = "Lepid16"
        Me.Lepid16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid16.Size = New System.Drawing.Size(104, 18)
        Me.Lepid16.TabIndex = 180
        '
        'Lepid17
        '
        Me.Lepid17.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Lepid17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lepid17.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lepid17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lepid.SetIndex(Me.Lepid17, CType(17, Short))
        Me.Lepid17.Location = New System.Drawing.Point(516, 88)
        Me.Lepid17.Name = "Lepid17"
        Me.Lepid17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lepid17.Size = New System.Drawing.Size(104, 18)
        Me.Lepid17.TabIndex = 170
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(79, 18)
        Me.Lbl0.TabIndex = 178
        Me.Lbl0.Text = "Σύμβαση:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(147, 4)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(79, 18)
        Me.Lbl1.TabIndex = 163
        Me.Lbl1.Text = "Πίνακας:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 25)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(96, 18)
        Me.Lbl2.TabIndex = 178
        Me.Lbl2.Text = "Περιγραφή:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(261, 4)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(107, 18)
        Me.Lbl3.TabIndex = 166
        Me.Lbl3.Text = "Έτος/Μήνας:"
        '
        'SymbAnal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(966, 467)
        Me.Controls.Add(Me.Sepid119)
        Me.Controls.Add(Me.Sepid118)
        Me.Controls.Add(Me.Sepid117)
        Me.Controls.Add(Me.Sepid116)
        Me.Controls.Add(Me.Sepid115)
        Me.Controls.Add(Me.Sepid114)
        Me.Controls.Add(Me.Sepid113)
        Me.Controls.Add(Me.Sepid112)
        Me.Controls.Add(Me.Sepid111)
        Me.Controls.Add(Me.Sepid110)
        Me.Controls.Add(Me.Sepid109)
        Me.Controls.Add(Me.Sepid108)
        Me.Controls.Add(Me.Sepid107)
        Me.Controls.Add(Me.Sepid106)
        Me.Controls.Add(Me.Sepid105)
        Me.Controls.Add(Me.Sepid104)
        Me.Controls.Add(Me.Sepid103)
        Me.Controls.Add(Me.Sepid102)
        Me.Controls.Add(Me.Sepid101)
        Me.Controls.Add(Me.Sepid100)
        Me.Controls.Add(Me.Sepid99)
        Me.Controls.Add(Me.Sepid98)
        Me.Controls.Add(Me.Sepid97)
        Me.Controls.Add(Me.Sepid96)
        Me.Controls.Add(Me.Sepid95)
        Me.Controls.Add(Me.Sepid94)
        Me.Controls.Add(Me.Sepid93)
        Me.Controls.Add(Me.Sepid92)
        Me.Controls.Add(Me.Sepid91)
        Me.Controls.Add(Me.Sepid90)
        Me.Controls.Add(Me.Sepid89)
        Me.Controls.Add(Me.Sepid88)
        Me.Controls.Add(Me.Sepid87)
        Me.Controls.Add(Me.Sepid86)
        Me.Controls.Add(Me.Sepid85)
        Me.Controls.Add(Me.Sepid84)
        Me.Controls.Add(Me.Sepid83)
        Me.Controls.Add(Me.Sepid82)
        Me.Controls.Add(Me.Sepid81)
        Me.Controls.Add(Me.Sepid80)
        Me.Controls.Add(Me.Sepid79)
        Me.Controls.Add(Me.Sepid78)
        Me.Controls.Add(Me.Sepid77)
        Me.Controls.Add(Me.Sepid76)
        Me.Controls.Add(Me.Sepid75)
        Me.Controls.Add(Me.Sepid74)
        Me.Controls.Add(Me.Sepid73)
        Me.Controls.Add(Me.Sepid72)
        Me.Controls.Add(Me.Sepid71)
        Me.Controls.Add(Me.Sepid70)
        Me.Controls.Add(Me.Sepid69)
        Me.Controls.Add(Me.Sepid68)
        Me.Controls.Add(Me.Sepid67)
        Me.Controls.Add(Me.Sepid66)
        Me.Controls.Add(Me.Sepid65)
        Me.Controls.Add(Me.Sepid64)
        Me.Controls.Add(Me.Sepid63)
        Me.Controls.Add(Me.Sepid62)
        Me.Controls.Add(Me.Sepid61)
        Me.Controls.Add(Me.Sepid60)
        Me.Controls.Add(Me.Sepid59)
        Me.Controls.Add(Me.Sepid58)
        Me.Controls.Add(Me.Sepid57)
        Me.Controls.Add(Me.Sepid56)
        Me.Controls.Add(Me.Sepid55)
        Me.Controls.Add(Me.Sepid54)
        Me.Controls.Add(Me.Sepid53)
        Me.Controls.Add(Me.Sepid52)
        Me.Controls.Add(Me.Sepid51)
        Me.Controls.Add(Me.Sepid50)
        Me.Controls.Add(Me.Sepid49)
        Me.Controls.Add(Me.Sepid48)
        Me.Controls.Add(Me.Sepid47)
        Me.Controls.Add(Me.Sepid46)
        Me.Controls.Add(Me.Sepid45)
        Me.Controls.Add(Me.Sepid44)
        Me.Controls.Add(Me.Sepid43)
        Me.Controls.Add(Me.Sepid42)
        Me.Controls.Add(Me.Sepid41)
        Me.Controls.Add(Me.Sepid40)
        Me.Controls.Add(Me.Sepid39)
        Me.Controls.Add(Me.Sepid38)
        Me.Controls.Add(Me.Sepid37)
        Me.Controls.Add(Me.Sepid36)
        Me.Controls.Add(Me.Sepid35)
        Me.Controls.Add(Me.Sepid34)
        Me.Controls.Add(Me.Sepid33)
        Me.Controls.Add(Me.Sepid32)
        Me.Controls.Add(Me.Sepid31)
        Me.Controls.Add(Me.Sepid30)
        Me.Controls.Add(Me.Sepid29)
        Me.Controls.Add(Me.Sepid28)
        Me.Controls.Add(Me.Sepid27)
        Me.Controls.Add(Me.Sepid26)
        Me.Controls.Add(Me.Sepid25)
        Me.Controls.Add(Me.Sproyp14)
        Me.Controls.Add(Me.Sproyp13)
        Me.Controls.Add(Me.Sproyp12)
        Me.Controls.Add(Me.Sproyp11)
        Me.Controls.Add(Me.Sproyp10)
        Me.Controls.Add(Me.Sproyp9)
        Me.Controls.Add(Me.Sproyp8)
        Me.Controls.Add(Me.Sproyp7)
        Me.Controls.Add(Me.Sproyp6)
        Me.Controls.Add(Me.Sproyp5)
        Me.Controls.Add(Me.Sproyp0)
        Me.Controls.Add(Me.Sproyp1)
        Me.Controls.Add(Me.Sproyp2)
        Me.Controls.Add(Me.Sproyp3)
        Me.Controls.Add(Me.Sproyp4)
        Me.Controls.Add(Me.Sepid0)
        Me.Controls.Add(Me.Sepid1)
        Me.Controls.Add(Me.Sepid2)
        Me.Controls.Add(Me.Sepid3)
        Me.Controls.Add(Me.Sepid4)
        Me.Controls.Add(Me.Sepid5)
        Me.Controls.Add(Me.Sepid6)
        Me.Controls.Add(Me.Sepid7)
        Me.Controls.Add(Me.Sepid8)
        Me.Controls.Add(Me.Sepid9)
        Me.Controls.Add(Me.Sepid10)
        Me.Controls.Add(Me.Sepid11)
        Me.Controls.Add(Me.Sepid12)
        Me.Controls.Add(Me.Sepid13)
        Me.Controls.Add(Me.Sepid14)
        Me.Controls.Add(Me.Sepid15)
        Me.Controls.Add(Me.Sepid16)
        Me.Controls.Add(Me.Sepid17)
        Me.Controls.Add(Me.Sepid18)
        Me.Controls.Add(Me.Sepid19)
        Me.Controls.Add(Me.Sepid20)
        Me.Controls.Add(Me.Sepid21)
        Me.Controls.Add(Me.Sepid22)
        Me.Controls.Add(Me.Sepid23)
        Me.Controls.Add(Me.Sepid24)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Hscr)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.Vscr)
        Me.Controls.Add(Me.Scode)
        Me.Controls.Add(Me.Spin)
        Me.Controls.Add(Me.Sper)
        Me.Controls.Add(Me.Setos)
        Me.Controls.Add(Me.Smon)
        Me.Controls.Add(Me.HlpImg)
        Me.Controls.Add(Me.Lepid26)
        Me.Controls.Add(Me.Lepid25)
        Me.Controls.Add(Me.Lepid24)
        Me.Controls.Add(Me.Lepid23)
        Me.Controls.Add(Me.Lepid22)
        Me.Controls.Add(Me.Lepid21)
        Me.Controls.Add(Me.Lepid20)
        Me.Controls.Add(Me.Lepid19)
        Me.Controls.Add(Me.Lepid18)
        Me.Controls.Add(Me.Lepid0)
        Me.Controls.Add(Me.Lepid1)
        Me.Controls.Add(Me.Lepid2)
        Me.Controls.Add(Me.Lepid3)
        Me.Controls.Add(Me.Lepid4)
        Me.Controls.Add(Me.Lepid5)
        Me.Controls.Add(Me.Lepid6)
        Me.Controls.Add(Me.Lepid7)
        Me.Controls.Add(Me.Lepid8)
        Me.Controls.Add(Me.Lepid9)
        Me.Controls.Add(Me.Lepid10)
        Me.Controls.Add(Me.Lepid11)
        Me.Controls.Add(Me.Lepid12)
        Me.Controls.Add(Me.Lepid13)
        Me.Controls.Add(Me.Lepid14)
        Me.Controls.Add(Me.Lepid15)
        Me.Controls.Add(Me.Lepid16)
        Me.Controls.Add(Me.Lepid17)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "SymbAnal"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form1"
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lepid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sepid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Sproyp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
