Partial Class KinsHmer2
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KinsHmer2))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.Zerobut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.Xmo = New System.Windows.Forms.TextBox()
        Me.Xadia41 = New System.Windows.Forms.CheckBox()
        Me.Xasth_41 = New System.Windows.Forms.CheckBox()
        Me.Xhmer41 = New System.Windows.Forms.CheckBox()
        Me.Xora441 = New System.Windows.Forms.TextBox()
        Me.Xora341 = New System.Windows.Forms.TextBox()
        Me.Xora241 = New System.Windows.Forms.TextBox()
        Me.Xora141 = New System.Windows.Forms.TextBox()
        Me.Xadia40 = New System.Windows.Forms.CheckBox()
        Me.Xasth40 = New System.Windows.Forms.CheckBox()
        Me.Xhmer40 = New System.Windows.Forms.CheckBox()
        Me.Xora440 = New System.Windows.Forms.TextBox()
        Me.Xora340 = New System.Windows.Forms.TextBox()
        Me.Xora240 = New System.Windows.Forms.TextBox()
        Me.Xora140 = New System.Windows.Forms.TextBox()
        Me.Xadia39 = New System.Windows.Forms.CheckBox()
        Me.Xasth39 = New System.Windows.Forms.CheckBox()
        Me.Xhmer39 = New System.Windows.Forms.CheckBox()
        Me.Xora439 = New System.Windows.Forms.TextBox()
        Me.Xora339 = New System.Windows.Forms.TextBox()
        Me.Xora239 = New System.Windows.Forms.TextBox()
        Me.Xora139 = New System.Windows.Forms.TextBox()
        Me.Xadia38 = New System.Windows.Forms.CheckBox()
        Me.Xasth38 = New System.Windows.Forms.CheckBox()
        Me.Xhmer38 = New System.Windows.Forms.CheckBox()
        Me.Xora438 = New System.Windows.Forms.TextBox()
        Me.Xora338 = New System.Windows.Forms.TextBox()
        Me.Xora238 = New System.Windows.Forms.TextBox()
        Me.Xora138 = New System.Windows.Forms.TextBox()
        Me.Xadia37 = New System.Windows.Forms.CheckBox()
        Me.Xasth37 = New System.Windows.Forms.CheckBox()
        Me.Xhmer37 = New System.Windows.Forms.CheckBox()
        Me.Xora437 = New System.Windows.Forms.TextBox()
        Me.Xora337 = New System.Windows.Forms.TextBox()
        Me.Xora237 = New System.Windows.Forms.TextBox()
        Me.Xora137 = New System.Windows.Forms.TextBox()
        Me.Xora136 = New System.Windows.Forms.TextBox()
        Me.Xora236 = New System.Windows.Forms.TextBox()
        Me.Xora336 = New System.Windows.Forms.TextBox()
        Me.Xora436 = New System.Windows.Forms.TextBox()
        Me.Xhmer36 = New System.Windows.Forms.CheckBox()
        Me.Xasth36 = New System.Windows.Forms.CheckBox()
        Me.Xadia36 = New System.Windows.Forms.CheckBox()
        Me.Xora135 = New System.Windows.Forms.TextBox()
        Me.Xora235 = New System.Windows.Forms.TextBox()
        Me.Xora335 = New System.Windows.Forms.TextBox()
        Me.Xora435 = New System.Windows.Forms.TextBox()
        Me.Xhmer35 = New System.Windows.Forms.CheckBox()
        Me.Xasth35 = New System.Windows.Forms.CheckBox()
        Me.Xadia35 = New System.Windows.Forms.CheckBox()
        Me.Xadia34 = New System.Windows.Forms.CheckBox()
        Me.Xasth34 = New System.Windows.Forms.CheckBox()
        Me.Xadia33 = New System.Windows.Forms.CheckBox()
        Me.Xasth33 = New System.Windows.Forms.CheckBox()
        Me.Xadia32 = New System.Windows.Forms.CheckBox()
        Me.Xasth32 = New System.Windows.Forms.CheckBox()
        Me.Xadia31 = New System.Windows.Forms.CheckBox()
        Me.Xasth31 = New System.Windows.Forms.CheckBox()
        Me.Xyper1 = New System.Windows.Forms.TextBox()
        Me.Xhmer31 = New System.Windows.Forms.CheckBox()
        Me.Xhmer32 = New System.Windows.Forms.CheckBox()
        Me.Xhmer33 = New System.Windows.Forms.CheckBox()
        Me.Xhmer34 = New System.Windows.Forms.CheckBox()
        Me.Xora434 = New System.Windows.Forms.TextBox()
        Me.Xora334 = New System.Windows.Forms.TextBox()
        Me.Xora234 = New System.Windows.Forms.TextBox()
        Me.Xora134 = New System.Windows.Forms.TextBox()
        Me.Xora433 = New System.Windows.Forms.TextBox()
        Me.Xora333 = New System.Windows.Forms.TextBox()
        Me.Xora233 = New System.Windows.Forms.TextBox()
        Me.Xora133 = New System.Windows.Forms.TextBox()
        Me.Xora432 = New System.Windows.Forms.TextBox()
        Me.Xora332 = New System.Windows.Forms.TextBox()
        Me.Xora232 = New System.Windows.Forms.TextBox()
        Me.Xora132 = New System.Windows.Forms.TextBox()
        Me.Xora431 = New System.Windows.Forms.TextBox()
        Me.Xora331 = New System.Windows.Forms.TextBox()
        Me.Xora231 = New System.Windows.Forms.TextBox()
        Me.Xora131 = New System.Windows.Forms.TextBox()
        Me.Xasth30 = New System.Windows.Forms.CheckBox()
        Me.Xasth29 = New System.Windows.Forms.CheckBox()
        Me.Xasth28 = New System.Windows.Forms.CheckBox()
        Me.Xasth27 = New System.Windows.Forms.CheckBox()
        Me.Xasth26 = New System.Windows.Forms.CheckBox()
        Me.Xasth25 = New System.Windows.Forms.CheckBox()
        Me.Xasth24 = New System.Windows.Forms.CheckBox()
        Me.Xasth23 = New System.Windows.Forms.CheckBox()
        Me.Xasth22 = New System.Windows.Forms.CheckBox()
        Me.Xasth21 = New System.Windows.Forms.CheckBox()
        Me.Xasth20 = New System.Windows.Forms.CheckBox()
        Me.Xasth19 = New System.Windows.Forms.CheckBox()
        Me.Xasth18 = New System.Windows.Forms.CheckBox()
        Me.Xasth17 = New System.Windows.Forms.CheckBox()
        Me.Xasth16 = New System.Windows.Forms.CheckBox()
        Me.Xasth15 = New System.Windows.Forms.CheckBox()
        Me.Xasth14 = New System.Windows.Forms.CheckBox()
        Me.Xasth13 = New System.Windows.Forms.CheckBox()
        Me.Xasth12 = New System.Windows.Forms.CheckBox()
        Me.Xasth11 = New System.Windows.Forms.CheckBox()
        Me.Xasth10 = New System.Windows.Forms.CheckBox()
        Me.Xasth9 = New System.Windows.Forms.CheckBox()
        Me.Xasth8 = New System.Windows.Forms.CheckBox()
        Me.Xasth7 = New System.Windows.Forms.CheckBox()
        Me.Xasth6 = New System.Windows.Forms.CheckBox()
        Me.Xasth5 = New System.Windows.Forms.CheckBox()
        Me.Xasth4 = New System.Windows.Forms.CheckBox()
        Me.Xasth3 = New System.Windows.Forms.CheckBox()
        Me.Xasth2 = New System.Windows.Forms.CheckBox()
        Me.Xasth1 = New System.Windows.Forms.CheckBox()
        Me.Xasth0 = New System.Windows.Forms.CheckBox()
        Me.Xadia30 = New System.Windows.Forms.CheckBox()
        Me.Xadia29 = New System.Windows.Forms.CheckBox()
        Me.Xadia28 = New System.Windows.Forms.CheckBox()
        Me.Xadia27 = New System.Windows.Forms.CheckBox()
        Me.Xadia26 = New System.Windows.Forms.CheckBox()
        Me.Xadia25 = New System.Windows.Forms.CheckBox()
        Me.Xadia24 = New System.Windows.Forms.CheckBox()
        Me.Xadia23 = New System.Windows.Forms.CheckBox()
        Me.Xadia22 = New System.Windows.Forms.CheckBox()
        Me.Xadia21 = New System.Windows.Forms.CheckBox()
        Me.Xadia20 = New System.Windows.Forms.CheckBox()
        Me.Xadia19 = New System.Windows.Forms.CheckBox()
        Me.Xadia18 = New System.Windows.Forms.CheckBox()
        Me.Xadia17 = New System.Windows.Forms.CheckBox()
        Me.Xadia16 = New System.Windows.Forms.CheckBox()
        Me.Xadia15 = New System.Windows.Forms.CheckBox()
        Me.Xadia14 = New System.Windows.Forms.CheckBox()
        Me.Xadia13 = New System.Windows.Forms.CheckBox()
        Me.Xadia12 = New System.Windows.Forms.CheckBox()
        Me.Xadia11 = New System.Windows.Forms.CheckBox()
        Me.Xadia10 = New System.Windows.Forms.CheckBox()
        Me.Xadia9 = New System.Windows.Forms.CheckBox()
        Me.Xadia8 = New System.Windows.Forms.CheckBox()
        Me.Xadia7 = New System.Windows.Forms.CheckBox()
        Me.Xadia6 = New System.Windows.Forms.CheckBox()
        Me.Xadia5 = New System.Windows.Forms.CheckBox()
        Me.Xadia4 = New System.Windows.Forms.CheckBox()
        Me.Xadia3 = New System.Windows.Forms.CheckBox()
        Me.Xadia2 = New System.Windows.Forms.CheckBox()
        Me.Xadia1 = New System.Windows.Forms.CheckBox()
        Me.Xadia0 = New System.Windows.Forms.CheckBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Xapus = New System.Windows.Forms.TextBox()
        Me.XnyxtArg = New System.Windows.Forms.TextBox()
        Me.Xargies = New System.Windows.Forms.TextBox()
        Me.Xnyxt = New System.Windows.Forms.TextBox()
        Me.XyperErg = New System.Windows.Forms.TextBox()
        Me.Xepipl = New System.Windows.Forms.TextBox()
        Me.Xyper0 = New System.Windows.Forms.TextBox()
        Me.Week = New System.Windows.Forms.TextBox()
        Me.Penth = New System.Windows.Forms.CheckBox()
        Me.Plhres = New System.Windows.Forms.CheckBox()
        Me.Full = New System.Windows.Forms.CheckBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Xora130 = New System.Windows.Forms.TextBox()
        Me.Xora230 = New System.Windows.Forms.TextBox()
        Me.Xora330 = New System.Windows.Forms.TextBox()
        Me.Xora430 = New System.Windows.Forms.TextBox()
        Me.Xora129 = New System.Windows.Forms.TextBox()
        Me.Xora229 = New System.Windows.Forms.TextBox()
        Me.Xora329 = New System.Windows.Forms.TextBox()
        Me.Xora429 = New System.Windows.Forms.TextBox()
        Me.Xora128 = New System.Windows.Forms.TextBox()
        Me.Xora228 = New System.Windows.Forms.TextBox()
        Me.Xora328 = New System.Windows.Forms.TextBox()
        Me.Xora428 = New System.Windows.Forms.TextBox()
        Me.Xora127 = New System.Windows.Forms.TextBox()
        Me.Xora227 = New System.Windows.Forms.TextBox()
        Me.Xora327 = New System.Windows.Forms.TextBox()
        Me.Xora427 = New System.Windows.Forms.TextBox()
        Me.Xora126 = New System.Windows.Forms.TextBox()
        Me.Xora226 = New System.Windows.Forms.TextBox()
        Me.Xora326 = New System.Windows.Forms.TextBox()
        Me.Xora426 = New System.Windows.Forms.TextBox()
        Me.Xora125 = New System.Windows.Forms.TextBox()
        Me.Xora225 = New System.Windows.Forms.TextBox()
        Me.Xora325 = New System.Windows.Forms.TextBox()
        Me.Xora425 = New System.Windows.Forms.TextBox()
        Me.Xora124 = New System.Windows.Forms.TextBox()
        Me.Xora224 = New System.Windows.Forms.TextBox()
        Me.Xora324 = New System.Windows.Forms.TextBox()
        Me.Xora424 = New System.Windows.Forms.TextBox()
        Me.Xora123 = New System.Windows.Forms.TextBox()
        Me.Xora223 = New System.Windows.Forms.TextBox()
        Me.Xora323 = New System.Windows.Forms.TextBox()
        Me.Xora423 = New System.Windows.Forms.TextBox()
        Me.Xora122 = New System.Windows.Forms.TextBox()
        Me.Xora222 = New System.Windows.Forms.TextBox()
        Me.Xora322 = New System.Windows.Forms.TextBox()
        Me.Xora422 = New System.Windows.Forms.TextBox()
        Me.Xora121 = New System.Windows.Forms.TextBox()
        Me.Xora221 = New System.Windows.Forms.TextBox()
        Me.Xora321 = New System.Windows.Forms.TextBox()
        Me.Xora421 = New System.Windows.Forms.TextBox()
        Me.Xora120 = New System.Windows.Forms.TextBox()
        Me.Xora220 = New System.Windows.Forms.TextBox()
        Me.Xora320 = New System.Windows.Forms.TextBox()
        Me.Xora420 = New System.Windows.Forms.TextBox()
        Me.Xora119 = New System.Windows.Forms.TextBox()
        Me.Xora219 = New System.Windows.Forms.TextBox()
        Me.Xora319 = New System.Windows.Forms.TextBox()
        Me.Xora419 = New System.Windows.Forms.TextBox()
        Me.Xora118 = New System.Windows.Forms.TextBox()
        Me.Xora218 = New System.Windows.Forms.TextBox()
        Me.Xora318 = New System.Windows.Forms.TextBox()
        Me.Xora418 = New System.Windows.Forms.TextBox()
        Me.Xora117 = New System.Windows.Forms.TextBox()
        Me.Xora217 = New System.Windows.Forms.TextBox()
        Me.Xora317 = New System.Windows.Forms.TextBox()
        Me.Xora417 = New System.Windows.Forms.TextBox()
        Me.Xora116 = New System.Windows.Forms.TextBox()
        Me.Xora216 = New System.Windows.Forms.TextBox()
        Me.Xora316 = New System.Windows.Forms.TextBox()
        Me.Xora416 = New System.Windows.Forms.TextBox()
        Me.Xora115 = New System.Windows.Forms.TextBox()
        Me.Xora215 = New System.Windows.Forms.TextBox()
        Me.Xora315 = New System.Windows.Forms.TextBox()
        Me.Xora415 = New System.Windows.Forms.TextBox()
        Me.Xora114 = New System.Windows.Forms.TextBox()
        Me.Xora214 = New System.Windows.Forms.TextBox()
        Me.Xora314 = New System.Windows.Forms.TextBox()
        Me.Xora414 = New System.Windows.Forms.TextBox()
        Me.Xora113 = New System.Windows.Forms.TextBox()
        Me.Xora213 = New System.Windows.Forms.TextBox()
        Me.Xora313 = New System.Windows.Forms.TextBox()
        Me.Xora413 = New System.Windows.Forms.TextBox()
        Me.Xora112 = New System.Windows.Forms.TextBox()
        Me.Xora212 = New System.Windows.Forms.TextBox()
        Me.Xora312 = New System.Windows.Forms.TextBox()
        Me.Xora412 = New System.Windows.Forms.TextBox()
        Me.Xora111 = New System.Windows.Forms.TextBox()
        Me.Xora211 = New System.Windows.Forms.TextBox()
        Me.Xora311 = New System.Windows.Forms.TextBox()
        Me.Xora411 = New System.Windows.Forms.TextBox()
        Me.Xora110 = New System.Windows.Forms.TextBox()
        Me.Xora210 = New System.Windows.Forms.TextBox()
        Me.Xora310 = New System.Windows.Forms.TextBox()
        Me.Xora410 = New System.Windows.Forms.TextBox()
        Me.Xora19 = New System.Windows.Forms.TextBox()
        Me.Xora29 = New System.Windows.Forms.TextBox()
        Me.Xora39 = New System.Windows.Forms.TextBox()
        Me.Xora49 = New System.Windows.Forms.TextBox()
        Me.Xora18 = New System.Windows.Forms.TextBox()
        Me.Xora28 = New System.Windows.Forms.TextBox()
        Me.Xora38 = New System.Windows.Forms.TextBox()
        Me.Xora48 = New System.Windows.Forms.TextBox()
        Me.Xora17 = New System.Windows.Forms.TextBox()
        Me.Xora27 = New System.Windows.Forms.TextBox()
        Me.Xora37 = New System.Windows.Forms.TextBox()
        Me.Xora47 = New System.Windows.Forms.TextBox()
        Me.Xora16 = New System.Windows.Forms.TextBox()
        Me.Xora26 = New System.Windows.Forms.TextBox()
        Me.Xora36 = New System.Windows.Forms.TextBox()
        Me.Xora46 = New System.Windows.Forms.TextBox()
        Me.Xora15 = New System.Windows.Forms.TextBox()
        Me.Xora25 = New System.Windows.Forms.TextBox()
        Me.Xora35 = New System.Windows.Forms.TextBox()
        Me.Xora45 = New System.Windows.Forms.TextBox()
        Me.Xora14 = New System.Windows.Forms.TextBox()
        Me.Xora24 = New System.Windows.Forms.TextBox()
        Me.Xora34 = New System.Windows.Forms.TextBox()
        Me.Xora44 = New System.Windows.Forms.TextBox()
        Me.Xora13 = New System.Windows.Forms.TextBox()
        Me.Xora23 = New System.Windows.Forms.TextBox()
        Me.Xora33 = New System.Windows.Forms.TextBox()
        Me.Xora43 = New System.Windows.Forms.TextBox()
        Me.Xora12 = New System.Windows.Forms.TextBox()
        Me.Xora22 = New System.Windows.Forms.TextBox()
        Me.Xora32 = New System.Windows.Forms.TextBox()
        Me.Xora42 = New System.Windows.Forms.TextBox()
        Me.Xora11 = New System.Windows.Forms.TextBox()
        Me.Xora21 = New System.Windows.Forms.TextBox()
        Me.Xora31 = New System.Windows.Forms.TextBox()
        Me.Xora41 = New System.Windows.Forms.TextBox()
        Me.Xora10 = New System.Windows.Forms.TextBox()
        Me.Xora20 = New System.Windows.Forms.TextBox()
        Me.Xora30 = New System.Windows.Forms.TextBox()
        Me.Xora40 = New System.Windows.Forms.TextBox()
        Me.Xhmer30 = New System.Windows.Forms.CheckBox()
        Me.Xhmer29 = New System.Windows.Forms.CheckBox()
        Me.Xhmer28 = New System.Windows.Forms.CheckBox()
        Me.Xhmer27 = New System.Windows.Forms.CheckBox()
        Me.Xhmer26 = New System.Windows.Forms.CheckBox()
        Me.Xhmer25 = New System.Windows.Forms.CheckBox()
        Me.Xhmer24 = New System.Windows.Forms.CheckBox()
        Me.Xhmer23 = New System.Windows.Forms.CheckBox()
        Me.Xhmer22 = New System.Windows.Forms.CheckBox()
        Me.Xhmer21 = New System.Windows.Forms.CheckBox()
        Me.Xhmer20 = New System.Windows.Forms.CheckBox()
        Me.Xhmer19 = New System.Windows.Forms.CheckBox()
        Me.Xhmer18 = New System.Windows.Forms.CheckBox()
        Me.Xhmer17 = New System.Windows.Forms.CheckBox()
        Me.Xhmer16 = New System.Windows.Forms.CheckBox()
        Me.Xhmer15 = New System.Windows.Forms.CheckBox()
        Me.Xhmer14 = New System.Windows.Forms.CheckBox()
        Me.Xhmer13 = New System.Windows.Forms.CheckBox()
        Me.Xhmer12 = New System.Windows.Forms.CheckBox()
        Me.Xhmer11 = New System.Windows.Forms.CheckBox()
        Me.Xhmer10 = New System.Windows.Forms.CheckBox()
        Me.Xhmer9 = New System.Windows.Forms.CheckBox()
        Me.Xhmer8 = New System.Windows.Forms.CheckBox()
        Me.Xhmer7 = New System.Windows.Forms.CheckBox()
        Me.Xhmer6 = New System.Windows.Forms.CheckBox()
        Me.Xhmer5 = New System.Windows.Forms.CheckBox()
        Me.Xhmer4 = New System.Windows.Forms.CheckBox()
        Me.Xhmer3 = New System.Windows.Forms.CheckBox()
        Me.Xhmer2 = New System.Windows.Forms.CheckBox()
        Me.Xhmer1 = New System.Windows.Forms.CheckBox()
        Me.Xhmer0 = New System.Windows.Forms.CheckBox()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.DetLbl = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.ApotLbl = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Xadia = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Xasth = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Xhmer = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Xora1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xora2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xora3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xora4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Xyper = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xadia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xasth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xhmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xora4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Xyper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(169, 572)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 309
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση Οθόνης")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'Zerobut
        '
        Me.Zerobut.BackColor = System.Drawing.SystemColors.Control
        Me.Zerobut.Cursor = System.Windows.Forms.Cursors.Default
        Me.Zerobut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zerobut.Location = New System.Drawing.Point(85, 572)
        Me.Zerobut.Name = "Zerobut"
        Me.Zerobut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Zerobut.Size = New System.Drawing.Size(82, 22)
        Me.Zerobut.TabIndex = 308
        Me.Zerobut.Text = "Μηδ/σμός"
        Me.ToolTip1.SetToolTip(Me.Zerobut, "Διαγραφή της τρέχουσας κίνησης")
        Me.Zerobut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(870, 548)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.HlpImg.TabIndex = 321
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'Xmo
        '
        Me.Xmo.AcceptsReturn = True
        Me.Xmo.BackColor = System.Drawing.SystemColors.Window
        Me.Xmo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xmo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xmo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xmo.Location = New System.Drawing.Point(599, 508)
        Me.Xmo.MaxLength = 10
        Me.Xmo.Name = "Xmo"
        Me.Xmo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xmo.Size = New System.Drawing.Size(99, 15)
        Me.Xmo.TabIndex = 306
        Me.Xmo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Xadia41
        '
        Me.Xadia41.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia41, CType(41, Short))
        Me.Xadia41.Location = New System.Drawing.Point(767, 487)
        Me.Xadia41.Name = "Xadia41"
        Me.Xadia41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia41.Size = New System.Drawing.Size(57, 18)
        Me.Xadia41.TabIndex = 292
        Me.Xadia41.Text = "Εξ."
        Me.Xadia41.UseVisualStyleBackColor = False
        '
        'Xasth_41
        '
        Me.Xasth_41.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth_41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth_41, CType(41, Short))
        Me.Xasth_41.Location = New System.Drawing.Point(830, 487)
        Me.Xasth_41.Name = "Xasth_41"
        Me.Xasth_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth_41.Size = New System.Drawing.Size(63, 18)
        Me.Xasth_41.TabIndex = 293
        Me.Xasth_41.Text = "Ασθ."
        Me.Xasth_41.UseVisualStyleBackColor = False
        '
        'Xhmer41
        '
        Me.Xhmer41.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer41, CType(41, Short))
        Me.Xhmer41.Location = New System.Drawing.Point(444, 487)
        Me.Xhmer41.Name = "Xhmer41"
        Me.Xhmer41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer41.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer41.TabIndex = 287
        Me.Xhmer41.UseVisualStyleBackColor = False
        '
        'Xora441
        '
        Me.Xora441.AcceptsReturn = True
        Me.Xora441.BackColor = System.Drawing.SystemColors.Window
        Me.Xora441.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora441.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora441.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora441, CType(41, Short))
        Me.Xora441.Location = New System.Drawing.Point(711, 487)
        Me.Xora441.MaxLength = 5
        Me.Xora441.Name = "Xora441"
        Me.Xora441.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora441.Size = New System.Drawing.Size(50, 15)
        Me.Xora441.TabIndex = 291
        '
        'Xora341
        '
        Me.Xora341.AcceptsReturn = True
        Me.Xora341.BackColor = System.Drawing.SystemColors.Window
        Me.Xora341.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora341.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora341.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora341, CType(41, Short))
        Me.Xora341.Location = New System.Drawing.Point(655, 487)
        Me.Xora341.MaxLength = 5
        Me.Xora341.Name = "Xora341"
        Me.Xora341.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora341.Size = New System.Drawing.Size(50, 15)
        Me.Xora341.TabIndex = 290
        '
        'Xora241
        '
        Me.Xora241.AcceptsReturn = True
        Me.Xora241.BackColor = System.Drawing.SystemColors.Window
        Me.Xora241.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora241.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora241.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora241, CType(41, Short))
        Me.Xora241.Location = New System.Drawing.Point(599, 487)
        Me.Xora241.MaxLength = 5
        Me.Xora241.Name = "Xora241"
        Me.Xora241.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora241.Size = New System.Drawing.Size(50, 15)
        Me.Xora241.TabIndex = 289
        '
        'Xora141
        '
        Me.Xora141.AcceptsReturn = True
        Me.Xora141.BackColor = System.Drawing.SystemColors.Window
        Me.Xora141.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora141.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora141.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora141, CType(41, Short))
        Me.Xora141.Location = New System.Drawing.Point(543, 487)
        Me.Xora141.MaxLength = 5
        Me.Xora141.Name = "Xora141"
        Me.Xora141.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora141.Size = New System.Drawing.Size(50, 15)
        Me.Xora141.TabIndex = 288
        '
        'Xadia40
        '
        Me.Xadia40.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia40, CType(40, Short))
        Me.Xadia40.Location = New System.Drawing.Point(767, 463)
        Me.Xadia40.Name = "Xadia40"
        Me.Xadia40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia40.Size = New System.Drawing.Size(57, 18)
        Me.Xadia40.TabIndex = 285
        Me.Xadia40.Text = "Εξ."
        Me.Xadia40.UseVisualStyleBackColor = False
        '
        'Xasth40
        '
        Me.Xasth40.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth40, CType(40, Short))
        Me.Xasth40.Location = New System.Drawing.Point(830, 463)
        Me.Xasth40.Name = "Xasth40"
        Me.Xasth40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth40.Size = New System.Drawing.Size(63, 18)
        Me.Xasth40.TabIndex = 286
        Me.Xasth40.Text = "Ασθ."
        Me.Xasth40.UseVisualStyleBackColor = False
        '
        'Xhmer40
        '
        Me.Xhmer40.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer40, CType(40, Short))
        Me.Xhmer40.Location = New System.Drawing.Point(444, 466)
        Me.Xhmer40.Name = "Xhmer40"
        Me.Xhmer40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer40.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer40.TabIndex = 280
        Me.Xhmer40.UseVisualStyleBackColor = False
        '
        'Xora440
        '
        Me.Xora440.AcceptsReturn = True
        Me.Xora440.BackColor = System.Drawing.SystemColors.Window
        Me.Xora440.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora440.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora440.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora440, CType(40, Short))
        Me.Xora440.Location = New System.Drawing.Point(711, 466)
        Me.Xora440.MaxLength = 5
        Me.Xora440.Name = "Xora440"
        Me.Xora440.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora440.Size = New System.Drawing.Size(50, 15)
        Me.Xora440.TabIndex = 284
        '
        'Xora340
        '
        Me.Xora340.AcceptsReturn = True
        Me.Xora340.BackColor = System.Drawing.SystemColors.Window
        Me.Xora340.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora340.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora340.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora340, CType(40, Short))
        Me.Xora340.Location = New System.Drawing.Point(655, 466)
        Me.Xora340.MaxLength = 5
        Me.Xora340.Name = "Xora340"
        Me.Xora340.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora340.Size = New System.Drawing.Size(50, 15)
        Me.Xora340.TabIndex = 283
        '
        'Xora240
        '
        Me.Xora240.AcceptsReturn = True
        Me.Xora240.BackColor = System.Drawing.SystemColors.Window
        Me.Xora240.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora240.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora240.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora240, CType(40, Short))
        Me.Xora240.Location = New System.Drawing.Point(599, 466)
        Me.Xora240.MaxLength = 5
        Me.Xora240.Name = "Xora240"
        Me.Xora240.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora240.Size = New System.Drawing.Size(50, 15)
        Me.Xora240.TabIndex = 282
        '
        'Xora140
        '
        Me.Xora140.AcceptsReturn = True
        Me.Xora140.BackColor = System.Drawing.SystemColors.Window
        Me.Xora140.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora140.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora140.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora140, CType(40, Short))
        Me.Xora140.Location = New System.Drawing.Point(543, 466)
        Me.Xora140.MaxLength = 5
        Me.Xora140.Name = "Xora140"
        Me.Xora140.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora140.Size = New System.Drawing.Size(50, 15)
        Me.Xora140.TabIndex = 281
        '
        'Xadia39
        '
        Me.Xadia39.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia39, CType(39, Short))
        Me.Xadia39.Location = New System.Drawing.Point(767, 442)
        Me.Xadia39.Name = "Xadia39"
        Me.Xadia39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia39.Size = New System.Drawing.Size(57, 18)
        Me.Xadia39.TabIndex = 278
        Me.Xadia39.Text = "Εξ."
        Me.Xadia39.UseVisualStyleBackColor = False
        '
        'Xasth39
        '
        Me.Xasth39.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth39, CType(39, Short))
        Me.Xasth39.Location = New System.Drawing.Point(830, 442)
        Me.Xasth39.Name = "Xasth39"
        Me.Xasth39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth39.Size = New System.Drawing.Size(63, 18)
        Me.Xasth39.TabIndex = 279
        Me.Xasth39.Text = "Ασθ."
        Me.Xasth39.UseVisualStyleBackColor = False
        '
        'Xhmer39
        '
        Me.Xhmer39.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer39, CType(39, Short))
        Me.Xhmer39.Location = New System.Drawing.Point(444, 445)
        Me.Xhmer39.Name = "Xhmer39"
        Me.Xhmer39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer39.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer39.TabIndex = 273
        Me.Xhmer39.UseVisualStyleBackColor = False
        '
        'Xora439
        '
        Me.Xora439.AcceptsReturn = True
        Me.Xora439.BackColor = System.Drawing.SystemColors.Window
        Me.Xora439.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora439.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora439.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora439, CType(39, Short))
        Me.Xora439.Location = New System.Drawing.Point(711, 445)
        Me.Xora439.MaxLength = 5
        Me.Xora439.Name = "Xora439"
        Me.Xora439.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora439.Size = New System.Drawing.Size(50, 15)
        Me.Xora439.TabIndex = 277
        '
        'Xora339
        '
        Me.Xora339.AcceptsReturn = True
        Me.Xora339.BackColor = System.Drawing.SystemColors.Window
        Me.Xora339.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora339.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora339.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora339, CType(39, Short))
        Me.Xora339.Location = New System.Drawing.Point(655, 445)
        Me.Xora339.MaxLength = 5
        Me.Xora339.Name = "Xora339"
        Me.Xora339.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora339.Size = New System.Drawing.Size(50, 15)
        Me.Xora339.TabIndex = 276
        '
        'Xora239
        '
        Me.Xora239.AcceptsReturn = True
        Me.Xora239.BackColor = System.Drawing.SystemColors.Window
        Me.Xora239.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora239.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora239.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora239, CType(39, Short))
        Me.Xora239.Location = New System.Drawing.Point(599, 445)
        Me.Xora239.MaxLength = 5
        Me.Xora239.Name = "Xora239"
        Me.Xora239.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora239.Size = New System.Drawing.Size(50, 15)
        Me.Xora239.TabIndex = 275
        '
        'Xora139
        '
        Me.Xora139.AcceptsReturn = True
        Me.Xora139.BackColor = System.Drawing.SystemColors.Window
        Me.Xora139.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora139.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora139.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora139, CType(39, Short))
        Me.Xora139.Location = New System.Drawing.Point(543, 445)
        Me.Xora139.MaxLength = 5
        Me.Xora139.Name = "Xora139"
        Me.Xora139.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora139.Size = New System.Drawing.Size(50, 15)
        Me.Xora139.TabIndex = 274
        '
        'Xadia38
        '
        Me.Xadia38.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia38, CType(38, Short))
        Me.Xadia38.Location = New System.Drawing.Point(767, 421)
        Me.Xadia38.Name = "Xadia38"
        Me.Xadia38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia38.Size = New System.Drawing.Size(57, 18)
        Me.Xadia38.TabIndex = 271
        Me.Xadia38.Text = "Εξ."
        Me.Xadia38.UseVisualStyleBackColor = False
        '
        'Xasth38
        '
        Me.Xasth38.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth38, CType(38, Short))
        Me.Xasth38.Location = New System.Drawing.Point(830, 421)
        Me.Xasth38.Name = "Xasth38"
        Me.Xasth38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth38.Size = New System.Drawing.Size(63, 18)
        Me.Xasth38.TabIndex = 272
        Me.Xasth38.Text = "Ασθ."
        Me.Xasth38.UseVisualStyleBackColor = False
        '
        'Xhmer38
        '
        Me.Xhmer38.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer38, CType(38, Short))
        Me.Xhmer38.Location = New System.Drawing.Point(444, 424)
        Me.Xhmer38.Name = "Xhmer38"
        Me.Xhmer38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer38.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer38.TabIndex = 266
        Me.Xhmer38.UseVisualStyleBackColor = False
        '
        'Xora438
        '
        Me.Xora438.AcceptsReturn = True
        Me.Xora438.BackColor = System.Drawing.SystemColors.Window
        Me.Xora438.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora438.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora438.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora438, CType(38, Short))
        Me.Xora438.Location = New System.Drawing.Point(711, 424)
        Me.Xora438.MaxLength = 5
        Me.Xora438.Name = "Xora438"
        Me.Xora438.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora438.Size = New System.Drawing.Size(50, 15)
        Me.Xora438.TabIndex = 270
        '
        'Xora338
        '
        Me.Xora338.AcceptsReturn = True
        Me.Xora338.BackColor = System.Drawing.SystemColors.Window
        Me.Xora338.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora338.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora338.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora338, CType(38, Short))
        Me.Xora338.Location = New System.Drawing.Point(655, 424)
        Me.Xora338.MaxLength = 5
        Me.Xora338.Name = "Xora338"
        Me.Xora338.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora338.Size = New System.Drawing.Size(50, 15)
        Me.Xora338.TabIndex = 269
        '
        'Xora238
        '
        Me.Xora238.AcceptsReturn = True
        Me.Xora238.BackColor = System.Drawing.SystemColors.Window
        Me.Xora238.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora238.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora238.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora238, CType(38, Short))
        Me.Xora238.Location = New System.Drawing.Point(599, 424)
        Me.Xora238.MaxLength = 5
        Me.Xora238.Name = "Xora238"
        Me.Xora238.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora238.Size = New System.Drawing.Size(50, 15)
        Me.Xora238.TabIndex = 268
        '
        'Xora138
        '
        Me.Xora138.AcceptsReturn = True
        Me.Xora138.BackColor = System.Drawing.SystemColors.Window
        Me.Xora138.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora138.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora138.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora138, CType(38, Short))
        Me.Xora138.Location = New System.Drawing.Point(543, 424)
        Me.Xora138.MaxLength = 5
        Me.Xora138.Name = "Xora138"
        Me.Xora138.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora138.Size = New System.Drawing.Size(50, 15)
        Me.Xora138.TabIndex = 267
        '
        'Xadia37
        '
        Me.Xadia37.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia37, CType(37, Short))
        Me.Xadia37.Location = New System.Drawing.Point(767, 400)
        Me.Xadia37.Name = "Xadia37"
        Me.Xadia37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia37.Size = New System.Drawing.Size(59, 18)
        Me.Xadia37.TabIndex = 264
        Me.Xadia37.Text = "Εξ."
        Me.Xadia37.UseVisualStyleBackColor = False
        '
        'Xasth37
        '
        Me.Xasth37.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth37, CType(37, Short))
        Me.Xasth37.Location = New System.Drawing.Point(830, 400)
        Me.Xasth37.Name = "Xasth37"
        Me.Xasth37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth37.Size = New System.Drawing.Size(63, 18)
        Me.Xasth37.TabIndex = 265
        Me.Xasth37.Text = "Ασθ."
        Me.Xasth37.UseVisualStyleBackColor = False
        '
        'Xhmer37
        '
        Me.Xhmer37.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer37, CType(37, Short))
        Me.Xhmer37.Location = New System.Drawing.Point(444, 400)
        Me.Xhmer37.Name = "Xhmer37"
        Me.Xhmer37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer37.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer37.TabIndex = 259
        Me.Xhmer37.UseVisualStyleBackColor = False
        '
        'Xora437
        '
        Me.Xora437.AcceptsReturn = True
        Me.Xora437.BackColor = System.Drawing.SystemColors.Window
        Me.Xora437.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora437.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora437.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora437, CType(37, Short))
        Me.Xora437.Location = New System.Drawing.Point(711, 403)
        Me.Xora437.MaxLength = 5
        Me.Xora437.Name = "Xora437"
        Me.Xora437.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora437.Size = New System.Drawing.Size(50, 15)
        Me.Xora437.TabIndex = 263
        '
        'Xora337
        '
        Me.Xora337.AcceptsReturn = True
        Me.Xora337.BackColor = System.Drawing.SystemColors.Window
        Me.Xora337.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora337.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora337.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora337, CType(37, Short))
        Me.Xora337.Location = New System.Drawing.Point(655, 403)
        Me.Xora337.MaxLength = 5
        Me.Xora337.Name = "Xora337"
        Me.Xora337.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora337.Size = New System.Drawing.Size(50, 15)
        Me.Xora337.TabIndex = 262
        '
        'Xora237
        '
        Me.Xora237.AcceptsReturn = True
        Me.Xora237.BackColor = System.Drawing.SystemColors.Window
        Me.Xora237.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora237.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora237.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora237, CType(37, Short))
        Me.Xora237.Location = New System.Drawing.Point(599, 403)
        Me.Xora237.MaxLength = 5
        Me.Xora237.Name = "Xora237"
        Me.Xora237.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora237.Size = New System.Drawing.Size(50, 15)
        Me.Xora237.TabIndex = 261
        '
        'Xora137
        '
        Me.Xora137.AcceptsReturn = True
        Me.Xora137.BackColor = System.Drawing.SystemColors.Window
        Me.Xora137.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora137.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora137.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora137, CType(37, Short))
        Me.Xora137.Location = New System.Drawing.Point(543, 403)
        Me.Xora137.MaxLength = 5
        Me.Xora137.Name = "Xora137"
        Me.Xora137.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora137.Size = New System.Drawing.Size(50, 15)
        Me.Xora137.TabIndex = 260
        '
        'Xora136
        '
        Me.Xora136.AcceptsReturn = True
        Me.Xora136.BackColor = System.Drawing.SystemColors.Window
        Me.Xora136.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora136.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora136.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora136, CType(36, Short))
        Me.Xora136.Location = New System.Drawing.Point(543, 382)
        Me.Xora136.MaxLength = 5
        Me.Xora136.Name = "Xora136"
        Me.Xora136.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora136.Size = New System.Drawing.Size(50, 15)
        Me.Xora136.TabIndex = 253
        '
        'Xora236
        '
        Me.Xora236.AcceptsReturn = True
        Me.Xora236.BackColor = System.Drawing.SystemColors.Window
        Me.Xora236.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora236.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora236.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora236, CType(36, Short))
        Me.Xora236.Location = New System.Drawing.Point(599, 382)
        Me.Xora236.MaxLength = 5
        Me.Xora236.Name = "Xora236"
        Me.Xora236.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora236.Size = New System.Drawing.Size(50, 15)
        Me.Xora236.TabIndex = 254
        '
        'Xora336
        '
        Me.Xora336.AcceptsReturn = True
        Me.Xora336.BackColor = System.Drawing.SystemColors.Window
        Me.Xora336.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora336.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora336.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora336, CType(36, Short))
        Me.Xora336.Location = New System.Drawing.Point(655, 382)
        Me.Xora336.MaxLength = 5
        Me.Xora336.Name = "Xora336"
        Me.Xora336.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora336.Size = New System.Drawing.Size(50, 15)
        Me.Xora336.TabIndex = 255
        '
        'Xora436
        '
        Me.Xora436.AcceptsReturn = True
        Me.Xora436.BackColor = System.Drawing.SystemColors.Window
        Me.Xora436.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora436.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora436.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora436, CType(36, Short))
        Me.Xora436.Location = New System.Drawing.Point(711, 382)
        Me.Xora436.MaxLength = 5
        Me.Xora436.Name = "Xora436"
        Me.Xora436.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora436.Size = New System.Drawing.Size(50, 15)
        Me.Xora436.TabIndex = 256
        '
        'Xhmer36
        '
        Me.Xhmer36.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer36, CType(36, Short))
        Me.Xhmer36.Location = New System.Drawing.Point(444, 379)
        Me.Xhmer36.Name = "Xhmer36"
        Me.Xhmer36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer36.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer36.TabIndex = 252
        Me.Xhmer36.UseVisualStyleBackColor = False
        '
        'Xasth36
        '
        Me.Xasth36.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth36, CType(36, Short))
        Me.Xasth36.Location = New System.Drawing.Point(830, 379)
        Me.Xasth36.Name = "Xasth36"
        Me.Xasth36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth36.Size = New System.Drawing.Size(63, 18)
        Me.Xasth36.TabIndex = 258
        Me.Xasth36.Text = "Ασθ."
        Me.Xasth36.UseVisualStyleBackColor = False
        '
        'Xadia36
        '
        Me.Xadia36.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia36, CType(36, Short))
        Me.Xadia36.Location = New System.Drawing.Point(767, 379)
        Me.Xadia36.Name = "Xadia36"
        Me.Xadia36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia36.Size = New System.Drawing.Size(57, 18)
        Me.Xadia36.TabIndex = 257
        Me.Xadia36.Text = "Εξ."
        Me.Xadia36.UseVisualStyleBackColor = False
        '
        'Xora135
        '
        Me.Xora135.AcceptsReturn = True
        Me.Xora135.BackColor = System.Drawing.SystemColors.Window
        Me.Xora135.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora135.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora135.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Xora135.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora1.SetIndex(Me.Xora135, CType(35, Short))
        Me.Xora135.Location = New System.Drawing.Point(543, 361)
        Me.Xora135.MaxLength = 5
        Me.Xora135.Name = "Xora135"
        Me.Xora135.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora135.Size = New System.Drawing.Size(50, 15)
        Me.Xora135.TabIndex = 246
        '
        'Xora235
        '
        Me.Xora235.AcceptsReturn = True
        Me.Xora235.BackColor = System.Drawing.SystemColors.Window
        Me.Xora235.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora235.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora235.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Xora235.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora2.SetIndex(Me.Xora235, CType(35, Short))
        Me.Xora235.Location = New System.Drawing.Point(599, 361)
        Me.Xora235.MaxLength = 5
        Me.Xora235.Name = "Xora235"
        Me.Xora235.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora235.Size = New System.Drawing.Size(50, 15)
        Me.Xora235.TabIndex = 247
        '
        'Xora335
        '
        Me.Xora335.AcceptsReturn = True
        Me.Xora335.BackColor = System.Drawing.SystemColors.Window
        Me.Xora335.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora335.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora335.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Xora335.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora3.SetIndex(Me.Xora335, CType(35, Short))
        Me.Xora335.Location = New System.Drawing.Point(655, 361)
        Me.Xora335.MaxLength = 5
        Me.Xora335.Name = "Xora335"
        Me.Xora335.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora335.Size = New System.Drawing.Size(50, 15)
        Me.Xora335.TabIndex = 248
        '
        'Xora435
        '
        Me.Xora435.AcceptsReturn = True
        Me.Xora435.BackColor = System.Drawing.SystemColors.Window
        Me.Xora435.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xora435.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xora435.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Xora435.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xora4.SetIndex(Me.Xora435, CType(35, Short))
        Me.Xora435.Location = New System.Drawing.Point(711, 361)
        Me.Xora435.MaxLength = 5
        Me.Xora435.Name = "Xora435"
        Me.Xora435.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xora435.Size = New System.Drawing.Size(50, 15)
        Me.Xora435.TabIndex = 249
        '
        'Xhmer35
        '
        Me.Xhmer35.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer35.Font = New System.Drawing.Font("Courier New", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Xhmer35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer35, CType(35, Short))
        Me.Xhmer35.Location = New System.Drawing.Point(444, 358)
        Me.Xhmer35.Name = "Xhmer35"
        Me.Xhmer35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer35.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer35.TabIndex = 245
        Me.Xhmer35.UseVisualStyleBackColor = False
        '
        'Xasth35
        '
        Me.Xasth35.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth35, CType(35, Short))
        Me.Xasth35.Location = New System.Drawing.Point(830, 358)
        Me.Xasth35.Name = "Xasth35"
        Me.Xasth35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth35.Size = New System.Drawing.Size(63, 18)
        Me.Xasth35.TabIndex = 251
        Me.Xasth35.Text = "Ασθ."
        Me.Xasth35.UseVisualStyleBackColor = False
        '
        'Xadia35
        '
        Me.Xadia35.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia35, CType(35, Short))
        Me.Xadia35.Location = New System.Drawing.Point(767, 358)
        Me.Xadia35.Name = "Xadia35"
        Me.Xadia35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia35.Size = New System.Drawing.Size(57, 18)
        Me.Xadia35.TabIndex = 250
        Me.Xadia35.Text = "Εξ."
        Me.Xadia35.UseVisualStyleBackColor = False
        '
        'Xadia34
        '
        Me.Xadia34.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia34, CType(34, Short))
        Me.Xadia34.Location = New System.Drawing.Point(767, 337)
        Me.Xadia34.Name = "Xadia34"
        Me.Xadia34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia34.Size = New System.Drawing.Size(59, 18)
        Me.Xadia34.TabIndex = 243
        Me.Xadia34.Text = "Εξ."
        Me.Xadia34.UseVisualStyleBackColor = False
        '
        'Xasth34
        '
        Me.Xasth34.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth34, CType(34, Short))
        Me.Xasth34.Location = New System.Drawing.Point(830, 337)
        Me.Xasth34.Name = "Xasth34"
        Me.Xasth34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth34.Size = New System.Drawing.Size(63, 18)
        Me.Xasth34.TabIndex = 244
        Me.Xasth34.Text = "Ασθ."
        Me.Xasth34.UseVisualStyleBackColor = False
        '
        'Xadia33
        '
        Me.Xadia33.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia33, CType(33, Short))
        Me.Xadia33.Location = New System.Drawing.Point(767, 316)
        Me.Xadia33.Name = "Xadia33"
        Me.Xadia33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia33.Size = New System.Drawing.Size(57, 18)
        Me.Xadia33.TabIndex = 236
        Me.Xadia33.Text = "Εξ."
        Me.Xadia33.UseVisualStyleBackColor = False
        '
        'Xasth33
        '
        Me.Xasth33.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth33, CType(33, Short))
        Me.Xasth33.Location = New System.Drawing.Point(830, 316)
        Me.Xasth33.Name = "Xasth33"
        Me.Xasth33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth33.Size = New System.Drawing.Size(63, 18)
        Me.Xasth33.TabIndex = 237
        Me.Xasth33.Text = "Ασθ."
        Me.Xasth33.UseVisualStyleBackColor = False
        '
        'Xadia32
        '
        Me.Xadia32.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia32, CType(32, Short))
        Me.Xadia32.Location = New System.Drawing.Point(767, 295)
        Me.Xadia32.Name = "Xadia32"
        Me.Xadia32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia32.Size = New System.Drawing.Size(57, 18)
        Me.Xadia32.TabIndex = 229
        Me.Xadia32.Text = "Εξ."
        Me.Xadia32.UseVisualStyleBackColor = False
        '
        'Xasth32
        '
        Me.Xasth32.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth32, CType(32, Short))
        Me.Xasth32.Location = New System.Drawing.Point(830, 295)
        Me.Xasth32.Name = "Xasth32"
        Me.Xasth32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth32.Size = New System.Drawing.Size(63, 18)
        Me.Xasth32.TabIndex = 230
        Me.Xasth32.Text = "Ασθ."
        Me.Xasth32.UseVisualStyleBackColor = False
        '
        'Xadia31
        '
        Me.Xadia31.BackColor = System.Drawing.SystemColors.Control
        Me.Xadia31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xadia31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xadia.SetIndex(Me.Xadia31, CType(31, Short))
        Me.Xadia31.Location = New System.Drawing.Point(767, 274)
        Me.Xadia31.Name = "Xadia31"
        Me.Xadia31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xadia31.Size = New System.Drawing.Size(59, 18)
        Me.Xadia31.TabIndex = 222
        Me.Xadia31.Text = "Εξ."
        Me.Xadia31.UseVisualStyleBackColor = False
        '
        'Xasth31
        '
        Me.Xasth31.BackColor = System.Drawing.SystemColors.Control
        Me.Xasth31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xasth31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xasth.SetIndex(Me.Xasth31, CType(31, Short))
        Me.Xasth31.Location = New System.Drawing.Point(830, 274)
        Me.Xasth31.Name = "Xasth31"
        Me.Xasth31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xasth31.Size = New System.Drawing.Size(63, 18)
        Me.Xasth31.TabIndex = 223
        Me.Xasth31.Text = "Ασθ."
        Me.Xasth31.UseVisualStyleBackColor = False
        '
        'Xyper1
        '
        Me.Xyper1.AcceptsReturn = True
        Me.Xyper1.BackColor = System.Drawing.SystemColors.Window
        Me.Xyper1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Xyper1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Xyper1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Xyper.SetIndex(Me.Xyper1, CType(1, Short))
        Me.Xyper1.Location = New System.Drawing.Point(312, 445)
        Me.Xyper1.MaxLength = 5
        Me.Xyper1.Name = "Xyper1"
        Me.Xyper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xyper1.Size = New System.Drawing.Size(50, 15)
        Me.Xyper1.TabIndex = 301
        Me.Xyper1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Xhmer31
        '
        Me.Xhmer31.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Xhmer31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Xhmer.SetIndex(Me.Xhmer31, CType(31, Short))
        Me.Xhmer31.Location = New System.Drawing.Point(444, 277)
        Me.Xhmer31.Name = "Xhmer31"
        Me.Xhmer31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Xhmer31.Size = New System.Drawing.Size(100, 18)
        Me.Xhmer31.TabIndex = 217
        Me.Xhmer31.UseVisualStyleBackColor = False
        '
        'Xhmer32
        '
        Me.Xhmer32.BackColor = System.Drawing.SystemColors.Control
        Me.Xhmer32.Cursor = System.Windows.Forms.Cursors.Default
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
#End Region
End Class
