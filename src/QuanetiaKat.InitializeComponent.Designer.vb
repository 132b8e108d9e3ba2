Partial Class QuanetiaKat
    Inherits System.Windows.Forms.Form

    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Ecode = New System.Windows.Forms.TextBox()
        Me.Find = New System.Windows.Forms.PictureBox()
        Me.Eepon = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.L10 = New System.Windows.Forms.TextBox()
        Me.L11 = New System.Windows.Forms.TextBox()
        Me.L12 = New System.Windows.Forms.TextBox()
        Me.L13 = New System.Windows.Forms.TextBox()
        Me.L14 = New System.Windows.Forms.TextBox()
        Me.L15 = New System.Windows.Forms.TextBox()
        Me.L16 = New System.Windows.Forms.TextBox()
        Me.L17 = New System.Windows.Forms.TextBox()
        Me.L18 = New System.Windows.Forms.TextBox()
        Me.L19 = New System.Windows.Forms.TextBox()
        Me.L110 = New System.Windows.Forms.TextBox()
        Me.L111 = New System.Windows.Forms.TextBox()
        Me.L112 = New System.Windows.Forms.TextBox()
        Me.L113 = New System.Windows.Forms.TextBox()
        Me.L114 = New System.Windows.Forms.TextBox()
        Me.L115 = New System.Windows.Forms.TextBox()
        Me.L116 = New System.Windows.Forms.TextBox()
        Me.L117 = New System.Windows.Forms.TextBox()
        Me.L118 = New System.Windows.Forms.TextBox()
        Me.L119 = New System.Windows.Forms.TextBox()
        Me.L120 = New System.Windows.Forms.TextBox()
        Me.L121 = New System.Windows.Forms.TextBox()
        Me.L122 = New System.Windows.Forms.TextBox()
        Me.L123 = New System.Windows.Forms.TextBox()
        Me.L124 = New System.Windows.Forms.TextBox()
        Me.L125 = New System.Windows.Forms.TextBox()
        Me.L126 = New System.Windows.Forms.TextBox()
        Me.L127 = New System.Windows.Forms.TextBox()
        Me.L128 = New System.Windows.Forms.TextBox()
        Me.L129 = New System.Windows.Forms.TextBox()
        Me.L130 = New System.Windows.Forms.TextBox()
        Me.S1 = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.L20 = New System.Windows.Forms.TextBox()
        Me.L21 = New System.Windows.Forms.TextBox()
        Me.L22 = New System.Windows.Forms.TextBox()
        Me.L23 = New System.Windows.Forms.TextBox()
        Me.L24 = New System.Windows.Forms.TextBox()
        Me.L25 = New System.Windows.Forms.TextBox()
        Me.L26 = New System.Windows.Forms.TextBox()
        Me.L27 = New System.Windows.Forms.TextBox()
        Me.L28 = New System.Windows.Forms.TextBox()
        Me.L29 = New System.Windows.Forms.TextBox()
        Me.L210 = New System.Windows.Forms.TextBox()
        Me.L211 = New System.Windows.Forms.TextBox()
        Me.L212 = New System.Windows.Forms.TextBox()
        Me.L213 = New System.Windows.Forms.TextBox()
        Me.L214 = New System.Windows.Forms.TextBox()
        Me.L215 = New System.Windows.Forms.TextBox()
        Me.L216 = New System.Windows.Forms.TextBox()
        Me.L217 = New System.Windows.Forms.TextBox()
        Me.L218 = New System.Windows.Forms.TextBox()
        Me.L219 = New System.Windows.Forms.TextBox()
        Me.L220 = New System.Windows.Forms.TextBox()
        Me.L221 = New System.Windows.Forms.TextBox()
        Me.L222 = New System.Windows.Forms.TextBox()
        Me.L223 = New System.Windows.Forms.TextBox()
        Me.L224 = New System.Windows.Forms.TextBox()
        Me.L225 = New System.Windows.Forms.TextBox()
        Me.L226 = New System.Windows.Forms.TextBox()
        Me.L227 = New System.Windows.Forms.TextBox()
        Me.L228 = New System.Windows.Forms.TextBox()
        Me.L229 = New System.Windows.Forms.TextBox()
        Me.L230 = New System.Windows.Forms.TextBox()
        Me.S2 = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.L30 = New System.Windows.Forms.TextBox()
        Me.L31 = New System.Windows.Forms.TextBox()
        Me.L32 = New System.Windows.Forms.TextBox()
        Me.L33 = New System.Windows.Forms.TextBox()
        Me.L34 = New System.Windows.Forms.TextBox()
        Me.L35 = New System.Windows.Forms.TextBox()
        Me.L36 = New System.Windows.Forms.TextBox()
        Me.L37 = New System.Windows.Forms.TextBox()
        Me.L38 = New System.Windows.Forms.TextBox()
        Me.L39 = New System.Windows.Forms.TextBox()
        Me.L310 = New System.Windows.Forms.TextBox()
        Me.L311 = New System.Windows.Forms.TextBox()
        Me.L312 = New System.Windows.Forms.TextBox()
        Me.L313 = New System.Windows.Forms.TextBox()
        Me.L314 = New System.Windows.Forms.TextBox()
        Me.L315 = New System.Windows.Forms.TextBox()
        Me.L316 = New System.Windows.Forms.TextBox()
        Me.L317 = New System.Windows.Forms.TextBox()
        Me.L318 = New System.Windows.Forms.TextBox()
        Me.L319 = New System.Windows.Forms.TextBox()
        Me.L320 = New System.Windows.Forms.TextBox()
        Me.L321 = New System.Windows.Forms.TextBox()
        Me.L322 = New System.Windows.Forms.TextBox()
        Me.L323 = New System.Windows.Forms.TextBox()
        Me.L324 = New System.Windows.Forms.TextBox()
        Me.L325 = New System.Windows.Forms.TextBox()
        Me.L326 = New System.Windows.Forms.TextBox()
        Me.L327 = New System.Windows.Forms.TextBox()
        Me.L328 = New System.Windows.Forms.TextBox()
        Me.L329 = New System.Windows.Forms.TextBox()
        Me.L330 = New System.Windows.Forms.TextBox()
        Me.S3 = New System.Windows.Forms.TextBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.L40 = New System.Windows.Forms.TextBox()
        Me.L41 = New System.Windows.Forms.TextBox()
        Me.L42 = New System.Windows.Forms.TextBox()
        Me.L43 = New System.Windows.Forms.TextBox()
        Me.L44 = New System.Windows.Forms.TextBox()
        Me.L45 = New System.Windows.Forms.TextBox()
        Me.L46 = New System.Windows.Forms.TextBox()
        Me.L47 = New System.Windows.Forms.TextBox()
        Me.L48 = New System.Windows.Forms.TextBox()
        Me.L49 = New System.Windows.Forms.TextBox()
        Me.L410 = New System.Windows.Forms.TextBox()
        Me.L411 = New System.Windows.Forms.TextBox()
        Me.L412 = New System.Windows.Forms.TextBox()
        Me.L413 = New System.Windows.Forms.TextBox()
        Me.L414 = New System.Windows.Forms.TextBox()
        Me.L415 = New System.Windows.Forms.TextBox()
        Me.L416 = New System.Windows.Forms.TextBox()
        Me.L417 = New System.Windows.Forms.TextBox()
        Me.L418 = New System.Windows.Forms.TextBox()
        Me.L419 = New System.Windows.Forms.TextBox()
        Me.L420 = New System.Windows.Forms.TextBox()
        Me.L421 = New System.Windows.Forms.TextBox()
        Me.L422 = New System.Windows.Forms.TextBox()
        Me.L423 = New System.Windows.Forms.TextBox()
        Me.L424 = New System.Windows.Forms.TextBox()
        Me.L425 = New System.Windows.Forms.TextBox()
        Me.L426 = New System.Windows.Forms.TextBox()
        Me.L427 = New System.Windows.Forms.TextBox()
        Me.L428 = New System.Windows.Forms.TextBox()
        Me.L429 = New System.Windows.Forms.TextBox()
        Me.L430 = New System.Windows.Forms.TextBox()
        Me.S4 = New System.Windows.Forms.TextBox()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.L50 = New System.Windows.Forms.TextBox()
        Me.L51 = New System.Windows.Forms.TextBox()
        Me.L52 = New System.Windows.Forms.TextBox()
        Me.L53 = New System.Windows.Forms.TextBox()
        Me.L54 = New System.Windows.Forms.TextBox()
        Me.L55 = New System.Windows.Forms.TextBox()
        Me.L56 = New System.Windows.Forms.TextBox()
        Me.L57 = New System.Windows.Forms.TextBox()
        Me.L58 = New System.Windows.Forms.TextBox()
        Me.L59 = New System.Windows.Forms.TextBox()
        Me.L510 = New System.Windows.Forms.TextBox()
        Me.L511 = New System.Windows.Forms.TextBox()
        Me.L512 = New System.Windows.Forms.TextBox()
        Me.L513 = New System.Windows.Forms.TextBox()
        Me.L514 = New System.Windows.Forms.TextBox()
        Me.L515 = New System.Windows.Forms.TextBox()
        Me.L516 = New System.Windows.Forms.TextBox()
        Me.L517 = New System.Windows.Forms.TextBox()
        Me.L518 = New System.Windows.Forms.TextBox()
        Me.L519 = New System.Windows.Forms.TextBox()
        Me.L520 = New System.Windows.Forms.TextBox()
        Me.L521 = New System.Windows.Forms.TextBox()
        Me.L522 = New System.Windows.Forms.TextBox()
        Me.L523 = New System.Windows.Forms.TextBox()
        Me.L524 = New System.Windows.Forms.TextBox()
        Me.L525 = New System.Windows.Forms.TextBox()
        Me.L526 = New System.Windows.Forms.TextBox()
        Me.L527 = New System.Windows.Forms.TextBox()
        Me.L528 = New System.Windows.Forms.TextBox()
        Me.L529 = New System.Windows.Forms.TextBox()
        Me.L530 = New System.Windows.Forms.TextBox()
        Me.S5 = New System.Windows.Forms.TextBox()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.L60 = New System.Windows.Forms.TextBox()
        Me.L61 = New System.Windows.Forms.TextBox()
        Me.L62 = New System.Windows.Forms.TextBox()
        Me.L63 = New System.Windows.Forms.TextBox()
        Me.L64 = New System.Windows.Forms.TextBox()
        Me.L65 = New System.Windows.Forms.TextBox()
        Me.L66 = New System.Windows.Forms.TextBox()
        Me.L67 = New System.Windows.Forms.TextBox()
        Me.L68 = New System.Windows.Forms.TextBox()
        Me.L69 = New System.Windows.Forms.TextBox()
        Me.L610 = New System.Windows.Forms.TextBox()
        Me.L611 = New System.Windows.Forms.TextBox()
        Me.L612 = New System.Windows.Forms.TextBox()
        Me.L613 = New System.Windows.Forms.TextBox()
        Me.L614 = New System.Windows.Forms.TextBox()
        Me.L615 = New System.Windows.Forms.TextBox()
        Me.L616 = New System.Windows.Forms.TextBox()
        Me.L617 = New System.Windows.Forms.TextBox()
        Me.L618 = New System.Windows.Forms.TextBox()
        Me.L619 = New System.Windows.Forms.TextBox()
        Me.L620 = New System.Windows.Forms.TextBox()
        Me.L621 = New System.Windows.Forms.TextBox()
        Me.L622 = New System.Windows.Forms.TextBox()
        Me.L623 = New System.Windows.Forms.TextBox()
        Me.L624 = New System.Windows.Forms.TextBox()
        Me.L625 = New System.Windows.Forms.TextBox()
        Me.L626 = New System.Windows.Forms.TextBox()
        Me.L627 = New System.Windows.Forms.TextBox()
        Me.L628 = New System.Windows.Forms.TextBox()
        Me.L629 = New System.Windows.Forms.TextBox()
        Me.L630 = New System.Windows.Forms.TextBox()
        Me.S6 = New System.Windows.Forms.TextBox()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.L70 = New System.Windows.Forms.TextBox()
        Me.L71 = New System.Windows.Forms.TextBox()
        Me.L72 = New System.Windows.Forms.TextBox()
        Me.L73 = New System.Windows.Forms.TextBox()
        Me.L74 = New System.Windows.Forms.TextBox()
        Me.L75 = New System.Windows.Forms.TextBox()
        Me.L76 = New System.Windows.Forms.TextBox()
        Me.L77 = New System.Windows.Forms.TextBox()
        Me.L78 = New System.Windows.Forms.TextBox()
        Me.L79 = New System.Windows.Forms.TextBox()
        Me.L710 = New System.Windows.Forms.TextBox()
        Me.L711 = New System.Windows.Forms.TextBox()
        Me.L712 = New System.Windows.Forms.TextBox()
        Me.L713 = New System.Windows.Forms.TextBox()
        Me.L714 = New System.Windows.Forms.TextBox()
        Me.L715 = New System.Windows.Forms.TextBox()
        Me.L716 = New System.Windows.Forms.TextBox()
        Me.L717 = New System.Windows.Forms.TextBox()
        Me.L718 = New System.Windows.Forms.TextBox()
        Me.L719 = New System.Windows.Forms.TextBox()
        Me.L720 = New System.Windows.Forms.TextBox()
        Me.L721 = New System.Windows.Forms.TextBox()
        Me.L722 = New System.Windows.Forms.TextBox()
        Me.L723 = New System.Windows.Forms.TextBox()
        Me.L724 = New System.Windows.Forms.TextBox()
        Me.L725 = New System.Windows.Forms.TextBox()
        Me.L726 = New System.Windows.Forms.TextBox()
        Me.L727 = New System.Windows.Forms.TextBox()
        Me.L728 = New System.Windows.Forms.TextBox()
        Me.L729 = New System.Windows.Forms.TextBox()
        Me.L730 = New System.Windows.Forms.TextBox()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.L80 = New System.Windows.Forms.TextBox()
        Me.L81 = New System.Windows.Forms.TextBox()
        Me.L82 = New System.Windows.Forms.TextBox()
        Me.L83 = New System.Windows.Forms.TextBox()
        Me.L84 = New System.Windows.Forms.TextBox()
        Me.L85 = New System.Windows.Forms.TextBox()
        Me.L86 = New System.Windows.Forms.TextBox()
        Me.L87 = New System.Windows.Forms.TextBox()
        Me.L88 = New System.Windows.Forms.TextBox()
        Me.L89 = New System.Windows.Forms.TextBox()
        Me.L810 = New System.Windows.Forms.TextBox()
        Me.L811 = New System.Windows.Forms.TextBox()
        Me.L812 = New System.Windows.Forms.TextBox()
        Me.L813 = New System.Windows.Forms.TextBox()
        Me.L814 = New System.Windows.Forms.TextBox()
        Me.L815 = New System.Windows.Forms.TextBox()
        Me.L816 = New System.Windows.Forms.TextBox()
        Me.L817 = New System.Windows.Forms.TextBox()
        Me.L818 = New System.Windows.Forms.TextBox()
        Me.L819 = New System.Windows.Forms.TextBox()
        Me.L820 = New System.Windows.Forms.TextBox()
        Me.L821 = New System.Windows.Forms.TextBox()
        Me.L822 = New System.Windows.Forms.TextBox()
        Me.L823 = New System.Windows.Forms.TextBox()
        Me.L824 = New System.Windows.Forms.TextBox()
        Me.L825 = New System.Windows.Forms.TextBox()
        Me.L826 = New System.Windows.Forms.TextBox()
        Me.L827 = New System.Windows.Forms.TextBox()
        Me.L828 = New System.Windows.Forms.TextBox()
        Me.L829 = New System.Windows.Forms.TextBox()
        Me.L830 = New System.Windows.Forms.TextBox()
        Me.EggPlhkt = New System.Windows.Forms.CheckBox()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.DelBut = New System.Windows.Forms.Button()
        Me.PrevBut = New System.Windows.Forms.Button()
        Me.NextBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.HlpImg = New System.Windows.Forms.PictureBox()
        Me.L1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L6 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L7 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.L8 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.L8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(6, 7)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(120, 18)
        Me.Lbl0.TabIndex = 261
        Me.Lbl0.Text = "Εταιρεία:"
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(130, 6)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(100, 20)
        Me.Ccode.TabIndex = 0
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(234, 6)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(460, 20)
        Me.Cepon.TabIndex = 262
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(6, 31)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(120, 18)
        Me.Lbl1.TabIndex = 263
        Me.Lbl1.Text = "Εργαζόμενος:"
        '
        'Ecode
        '
        Me.Ecode.AcceptsReturn = True
        Me.Ecode.BackColor = System.Drawing.SystemColors.Window
        Me.Ecode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ecode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ecode.Location = New System.Drawing.Point(130, 30)
        Me.Ecode.MaxLength = 10
        Me.Ecode.Name = "Ecode"
        Me.Ecode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ecode.Size = New System.Drawing.Size(100, 20)
        Me.Ecode.TabIndex = 1
        '
        'Find
        '
        Me.Find.BackColor = System.Drawing.SystemColors.Control
        Me.Find.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.Location = New System.Drawing.Point(234, 31)
        Me.Find.Name = "Find"
        Me.Find.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find.Size = New System.Drawing.Size(18, 18)
        Me.Find.TabIndex = 264
        Me.Find.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find, "Αναζήτηση (F3)")
        '
        'Eepon
        '
        Me.Eepon.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Eepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eepon.Location = New System.Drawing.Point(256, 30)
        Me.Eepon.Name = "Eepon"
        Me.Eepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon.Size = New System.Drawing.Size(438, 20)
        Me.Eepon.TabIndex = 265
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(124, 58)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(752, 19)
        Me.Lbl2.TabIndex = 266
        Me.Lbl2.Text = ""
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(124, 77)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(752, 19)
        Me.Lbl3.TabIndex = 267
        Me.Lbl3.Text = ""
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(124, 96)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(752, 19)
        Me.Lbl4.TabIndex = 268
        Me.Lbl4.Text = ""
        '
        'Frame1
        '
        Me.Frame1.Controls.Add(Me.S1)
        Me.Frame1.Controls.Add(Me.S2)
        Me.Frame1.Controls.Add(Me.S3)
        Me.Frame1.Controls.Add(Me.S4)
        Me.Frame1.Controls.Add(Me.S5)
        Me.Frame1.Controls.Add(Me.S6)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(884, 101)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(66, 160)
        Me.Frame1.TabIndex = 250
        Me.Frame1.Text = "Σύνολα"
        '
        'S1
        '
        Me.S1.AcceptsReturn = True
        Me.S1.BackColor = System.Drawing.SystemColors.Window
        Me.S1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S1.Enabled = False
        Me.S1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S1.Location = New System.Drawing.Point(10, 16)
        Me.S1.MaxLength = 5
        Me.S1.Name = "S1"
        Me.S1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S1.Size = New System.Drawing.Size(46, 20)
        Me.S1.TabIndex = 250
        '
        'S2
        '
        Me.S2.AcceptsReturn = True
        Me.S2.BackColor = System.Drawing.SystemColors.Window
        Me.S2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S2.Enabled = False
        Me.S2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S2.Location = New System.Drawing.Point(10, 39)
        Me.S2.MaxLength = 5
        Me.S2.Name = "S2"
        Me.S2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S2.Size = New System.Drawing.Size(46, 20)
        Me.S2.TabIndex = 251
        '
        'S3
        '
        Me.S3.AcceptsReturn = True
        Me.S3.BackColor = System.Drawing.SystemColors.Window
        Me.S3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S3.Enabled = False
        Me.S3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S3.Location = New System.Drawing.Point(10, 62)
        Me.S3.MaxLength = 5
        Me.S3.Name = "S3"
        Me.S3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S3.Size = New System.Drawing.Size(46, 20)
        Me.S3.TabIndex = 252
        '
        'S4
        '
        Me.S4.AcceptsReturn = True
        Me.S4.BackColor = System.Drawing.SystemColors.Window
        Me.S4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S4.Enabled = False
        Me.S4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S4.Location = New System.Drawing.Point(10, 85)
        Me.S4.MaxLength = 5
        Me.S4.Name = "S4"
        Me.S4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S4.Size = New System.Drawing.Size(46, 20)
        Me.S4.TabIndex = 253
        '
        'S5
        '
        Me.S5.AcceptsReturn = True
        Me.S5.BackColor = System.Drawing.SystemColors.Window
        Me.S5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S5.Enabled = False
        Me.S5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S5.Location = New System.Drawing.Point(10, 108)
        Me.S5.MaxLength = 5
        Me.S5.Name = "S5"
        Me.S5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S5.Size = New System.Drawing.Size(46, 20)
        Me.S5.TabIndex = 254
        '
        'S6
        '
        Me.S6.AcceptsReturn = True
        Me.S6.BackColor = System.Drawing.SystemColors.Window
        Me.S6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.S6.Enabled = False
        Me.S6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.S6.Location = New System.Drawing.Point(10, 131)
        Me.S6.MaxLength = 5
        Me.S6.Name = "S6"
        Me.S6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.S6.Size = New System.Drawing.Size(46, 20)
        Me.S6.TabIndex = 255
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 118)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(127, 18)
        Me.Lbl5.TabIndex = 269
        Me.Lbl5.Text = "Ώρες εργασίας:"
        '
        'L10
        '
        Me.L10.AcceptsReturn = True
        Me.L10.BackColor = System.Drawing.SystemColors.Window
        Me.L10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L10, CType(0, Short))
        Me.L10.Location = New System.Drawing.Point(134, 117)
        Me.L10.MaxLength = 2
        Me.L10.Name = "L10"
        Me.L10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L10.Size = New System.Drawing.Size(22, 20)
        Me.L10.TabIndex = 2
        '
        'L11
        '
        Me.L11.AcceptsReturn = True
        Me.L11.BackColor = System.Drawing.SystemColors.Window
        Me.L11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L11, CType(1, Short))
        Me.L11.Location = New System.Drawing.Point(158, 117)
        Me.L11.MaxLength = 2
        Me.L11.Name = "L11"
        Me.L11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L11.Size = New System.Drawing.Size(22, 20)
        Me.L11.TabIndex = 3
        '
        'L12
        '
        Me.L12.AcceptsReturn = True
        Me.L12.BackColor = System.Drawing.SystemColors.Window
        Me.L12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L12, CType(2, Short))
        Me.L12.Location = New System.Drawing.Point(182, 117)
        Me.L12.MaxLength = 2
        Me.L12.Name = "L12"
        Me.L12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L12.Size = New System.Drawing.Size(22, 20)
        Me.L12.TabIndex = 4
        '
        'L13
        '
        Me.L13.AcceptsReturn = True
        Me.L13.BackColor = System.Drawing.SystemColors.Window
        Me.L13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L13, CType(3, Short))
        Me.L13.Location = New System.Drawing.Point(206, 117)
        Me.L13.MaxLength = 2
        Me.L13.Name = "L13"
        Me.L13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L13.Size = New System.Drawing.Size(22, 20)
        Me.L13.TabIndex = 5
        '
        'L14
        '
        Me.L14.AcceptsReturn = True
        Me.L14.BackColor = System.Drawing.SystemColors.Window
        Me.L14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L14, CType(4, Short))
        Me.L14.Location = New System.Drawing.Point(230, 117)
        Me.L14.MaxLength = 2
        Me.L14.Name = "L14"
        Me.L14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L14.Size = New System.Drawing.Size(22, 20)
        Me.L14.TabIndex = 6
        '
        'L15
        '
        Me.L15.AcceptsReturn = True
        Me.L15.BackColor = System.Drawing.SystemColors.Window
        Me.L15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L15, CType(5, Short))
        Me.L15.Location = New System.Drawing.Point(254, 117)
        Me.L15.MaxLength = 2
        Me.L15.Name = "L15"
        Me.L15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L15.Size = New System.Drawing.Size(22, 20)
        Me.L15.TabIndex = 7
        '
        'L16
        '
        Me.L16.AcceptsReturn = True
        Me.L16.BackColor = System.Drawing.SystemColors.Window
        Me.L16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L16, CType(6, Short))
        Me.L16.Location = New System.Drawing.Point(278, 117)
        Me.L16.MaxLength = 2
        Me.L16.Name = "L16"
        Me.L16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L16.Size = New System.Drawing.Size(22, 20)
        Me.L16.TabIndex = 8
        '
        'L17
        '
        Me.L17.AcceptsReturn = True
        Me.L17.BackColor = System.Drawing.SystemColors.Window
        Me.L17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L17, CType(7, Short))
        Me.L17.Location = New System.Drawing.Point(302, 117)
        Me.L17.MaxLength = 2
        Me.L17.Name = "L17"
        Me.L17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L17.Size = New System.Drawing.Size(22, 20)
        Me.L17.TabIndex = 9
        '
        'L18
        '
        Me.L18.AcceptsReturn = True
        Me.L18.BackColor = System.Drawing.SystemColors.Window
        Me.L18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L18, CType(8, Short))
        Me.L18.Location = New System.Drawing.Point(326, 117)
        Me.L18.MaxLength = 2
        Me.L18.Name = "L18"
        Me.L18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L18.Size = New System.Drawing.Size(22, 20)
        Me.L18.TabIndex = 10
        '
        'L19
        '
        Me.L19.AcceptsReturn = True
        Me.L19.BackColor = System.Drawing.SystemColors.Window
        Me.L19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L19, CType(9, Short))
        Me.L19.Location = New System.Drawing.Point(350, 117)
        Me.L19.MaxLength = 2
        Me.L19.Name = "L19"
        Me.L19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L19.Size = New System.Drawing.Size(22, 20)
        Me.L19.TabIndex = 11
        '
        'L110
        '
        Me.L110.AcceptsReturn = True
        Me.L110.BackColor = System.Drawing.SystemColors.Window
        Me.L110.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L110.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L110, CType(10, Short))
        Me.L110.Location = New System.Drawing.Point(374, 117)
        Me.L110.MaxLength = 2
        Me.L110.Name = "L110"
        Me.L110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L110.Size = New System.Drawing.Size(22, 20)
        Me.L110.TabIndex = 12
        '
        'L111
        '
        Me.L111.AcceptsReturn = True
        Me.L111.BackColor = System.Drawing.SystemColors.Window
        Me.L111.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L111.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L111, CType(11, Short))
        Me.L111.Location = New System.Drawing.Point(398, 117)
        Me.L111.MaxLength = 2
        Me.L111.Name = "L111"
        Me.L111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L111.Size = New System.Drawing.Size(22, 20)
        Me.L111.TabIndex = 13
        '
        'L112
        '
        Me.L112.AcceptsReturn = True
        Me.L112.BackColor = System.Drawing.SystemColors.Window
        Me.L112.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L112.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L112, CType(12, Short))
        Me.L112.Location = New System.Drawing.Point(422, 117)
        Me.L112.MaxLength = 2
        Me.L112.Name = "L112"
        Me.L112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L112.Size = New System.Drawing.Size(22, 20)
        Me.L112.TabIndex = 14
        '
        'L113
        '
        Me.L113.AcceptsReturn = True
        Me.L113.BackColor = System.Drawing.SystemColors.Window
        Me.L113.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L113.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L113, CType(13, Short))
        Me.L113.Location = New System.Drawing.Point(446, 117)
        Me.L113.MaxLength = 2
        Me.L113.Name = "L113"
        Me.L113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L113.Size = New System.Drawing.Size(22, 20)
        Me.L113.TabIndex = 15
        '
        'L114
        '
        Me.L114.AcceptsReturn = True
        Me.L114.BackColor = System.Drawing.SystemColors.Window
        Me.L114.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L114.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L114, CType(14, Short))
        Me.L114.Location = New System.Drawing.Point(470, 117)
        Me.L114.MaxLength = 2
        Me.L114.Name = "L114"
        Me.L114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L114.Size = New System.Drawing.Size(22, 20)
        Me.L114.TabIndex = 16
        '
        'L115
        '
        Me.L115.AcceptsReturn = True
        Me.L115.BackColor = System.Drawing.SystemColors.Window
        Me.L115.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L115.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L115, CType(15, Short))
        Me.L115.Location = New System.Drawing.Point(494, 117)
        Me.L115.MaxLength = 2
        Me.L115.Name = "L115"
        Me.L115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L115.Size = New System.Drawing.Size(22, 20)
        Me.L115.TabIndex = 17
        '
        'L116
        '
        Me.L116.AcceptsReturn = True
        Me.L116.BackColor = System.Drawing.SystemColors.Window
        Me.L116.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L116.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L116, CType(16, Short))
        Me.L116.Location = New System.Drawing.Point(518, 117)
        Me.L116.MaxLength = 2
        Me.L116.Name = "L116"
        Me.L116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L116.Size = New System.Drawing.Size(22, 20)
        Me.L116.TabIndex = 18
        '
        'L117
        '
        Me.L117.AcceptsReturn = True
        Me.L117.BackColor = System.Drawing.SystemColors.Window
        Me.L117.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L117.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L117, CType(17, Short))
        Me.L117.Location = New System.Drawing.Point(542, 117)
        Me.L117.MaxLength = 2
        Me.L117.Name = "L117"
        Me.L117.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L117.Size = New System.Drawing.Size(22, 20)
        Me.L117.TabIndex = 19
        '
        'L118
        '
        Me.L118.AcceptsReturn = True
        Me.L118.BackColor = System.Drawing.SystemColors.Window
        Me.L118.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L118.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L118, CType(18, Short))
        Me.L118.Location = New System.Drawing.Point(566, 117)
        Me.L118.MaxLength = 2
        Me.L118.Name = "L118"
        Me.L118.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L118.Size = New System.Drawing.Size(22, 20)
        Me.L118.TabIndex = 20
        '
        'L119
        '
        Me.L119.AcceptsReturn = True
        Me.L119.BackColor = System.Drawing.SystemColors.Window
        Me.L119.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L119.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L119, CType(19, Short))
        Me.L119.Location = New System.Drawing.Point(590, 117)
        Me.L119.MaxLength = 2
        Me.L119.Name = "L119"
        Me.L119.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L119.Size = New System.Drawing.Size(22, 20)
        Me.L119.TabIndex = 21
        '
        'L120
        '
        Me.L120.AcceptsReturn = True
        Me.L120.BackColor = System.Drawing.SystemColors.Window
        Me.L120.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L120.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L120, CType(20, Short))
        Me.L120.Location = New System.Drawing.Point(614, 117)
        Me.L120.MaxLength = 2
        Me.L120.Name = "L120"
        Me.L120.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L120.Size = New System.Drawing.Size(22, 20)
        Me.L120.TabIndex = 22
        '
        'L121
        '
        Me.L121.AcceptsReturn = True
        Me.L121.BackColor = System.Drawing.SystemColors.Window
        Me.L121.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L121.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L121, CType(21, Short))
        Me.L121.Location = New System.Drawing.Point(638, 117)
        Me.L121.MaxLength = 2
        Me.L121.Name = "L121"
        Me.L121.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L121.Size = New System.Drawing.Size(22, 20)
        Me.L121.TabIndex = 23
        '
        'L122
        '
        Me.L122.AcceptsReturn = True
        Me.L122.BackColor = System.Drawing.SystemColors.Window
        Me.L122.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L122.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L122, CType(22, Short))
        Me.L122.Location = New System.Drawing.Point(662, 117)
        Me.L122.MaxLength = 2
        Me.L122.Name = "L122"
        Me.L122.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L122.Size = New System.Drawing.Size(22, 20)
        Me.L122.TabIndex = 24
        '
        'L123
        '
        Me.L123.AcceptsReturn = True
        Me.L123.BackColor = System.Drawing.SystemColors.Window
        Me.L123.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L123.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L123, CType(23, Short))
        Me.L123.Location = New System.Drawing.Point(686, 117)
        Me.L123.MaxLength = 2
        Me.L123.Name = "L123"
        Me.L123.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L123.Size = New System.Drawing.Size(22, 20)
        Me.L123.TabIndex = 25
        '
        'L124
        '
        Me.L124.AcceptsReturn = True
        Me.L124.BackColor = System.Drawing.SystemColors.Window
        Me.L124.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L124.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L124, CType(24, Short))
        Me.L124.Location = New System.Drawing.Point(710, 117)
        Me.L124.MaxLength = 2
        Me.L124.Name = "L124"
        Me.L124.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L124.Size = New System.Drawing.Size(22, 20)
        Me.L124.TabIndex = 26
        '
        'L125
        '
        Me.L125.AcceptsReturn = True
        Me.L125.BackColor = System.Drawing.SystemColors.Window
        Me.L125.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L125.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L125, CType(25, Short))
        Me.L125.Location = New System.Drawing.Point(734, 117)
        Me.L125.MaxLength = 2
        Me.L125.Name = "L125"
        Me.L125.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L125.Size = New System.Drawing.Size(22, 20)
        Me.L125.TabIndex = 27
        '
        'L126
        '
        Me.L126.AcceptsReturn = True
        Me.L126.BackColor = System.Drawing.SystemColors.Window
        Me.L126.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L126.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L126, CType(26, Short))
        Me.L126.Location = New System.Drawing.Point(758, 117)
        Me.L126.MaxLength = 2
        Me.L126.Name = "L126"
        Me.L126.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L126.Size = New System.Drawing.Size(22, 20)
        Me.L126.TabIndex = 28
        '
        'L127
        '
        Me.L127.AcceptsReturn = True
        Me.L127.BackColor = System.Drawing.SystemColors.Window
        Me.L127.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L127.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L127, CType(27, Short))
        Me.L127.Location = New System.Drawing.Point(782, 117)
        Me.L127.MaxLength = 2
        Me.L127.Name = "L127"
        Me.L127.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L127.Size = New System.Drawing.Size(22, 20)
        Me.L127.TabIndex = 29
        '
        'L128
        '
        Me.L128.AcceptsReturn = True
        Me.L128.BackColor = System.Drawing.SystemColors.Window
        Me.L128.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L128.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L128, CType(28, Short))
        Me.L128.Location = New System.Drawing.Point(806, 117)
        Me.L128.MaxLength = 2
        Me.L128.Name = "L128"
        Me.L128.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L128.Size = New System.Drawing.Size(22, 20)
        Me.L128.TabIndex = 30
        '
        'L129
        '
        Me.L129.AcceptsReturn = True
        Me.L129.BackColor = System.Drawing.SystemColors.Window
        Me.L129.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L129.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L129, CType(29, Short))
        Me.L129.Location = New System.Drawing.Point(830, 117)
        Me.L129.MaxLength = 2
        Me.L129.Name = "L129"
        Me.L129.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L129.Size = New System.Drawing.Size(22, 20)
        Me.L129.TabIndex = 31
        '
        'L130
        '
        Me.L130.AcceptsReturn = True
        Me.L130.BackColor = System.Drawing.SystemColors.Window
        Me.L130.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L130.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.SetIndex(Me.L130, CType(30, Short))
        Me.L130.Location = New System.Drawing.Point(854, 117)
        Me.L130.MaxLength = 2
        Me.L130.Name = "L130"
        Me.L130.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L130.Size = New System.Drawing.Size(22, 20)
        Me.L130.TabIndex = 32
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 141)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(127, 18)
        Me.Lbl6.TabIndex = 270
        Me.Lbl6.Text = "Υπερωρίες 20%:"
        '
        'L20
        '
        Me.L20.AcceptsReturn = True
        Me.L20.BackColor = System.Drawing.SystemColors.Window
        Me.L20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L20, CType(0, Short))
        Me.L20.Location = New System.Drawing.Point(134, 140)
        Me.L20.MaxLength = 2
        Me.L20.Name = "L20"
        Me.L20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L20.Size = New System.Drawing.Size(22, 20)
        Me.L20.TabIndex = 33
        '
        'L21
        '
        Me.L21.AcceptsReturn = True
        Me.L21.BackColor = System.Drawing.SystemColors.Window
        Me.L21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L21, CType(1, Short))
        Me.L21.Location = New System.Drawing.Point(158, 140)
        Me.L21.MaxLength = 2
        Me.L21.Name = "L21"
        Me.L21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L21.Size = New System.Drawing.Size(22, 20)
        Me.L21.TabIndex = 34
        '
        'L22
        '
        Me.L22.AcceptsReturn = True
        Me.L22.BackColor = System.Drawing.SystemColors.Window
        Me.L22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L22, CType(2, Short))
        Me.L22.Location = New System.Drawing.Point(182, 140)
        Me.L22.MaxLength = 2
        Me.L22.Name = "L22"
        Me.L22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L22.Size = New System.Drawing.Size(22, 20)
        Me.L22.TabIndex = 35
        '
        'L23
        '
        Me.L23.AcceptsReturn = True
        Me.L23.BackColor = System.Drawing.SystemColors.Window
        Me.L23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L23, CType(3, Short))
        Me.L23.Location = New System.Drawing.Point(206, 140)
        Me.L23.MaxLength = 2
        Me.L23.Name = "L23"
        Me.L23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L23.Size = New System.Drawing.Size(22, 20)
        Me.L23.TabIndex = 36
        '
        'L24
        '
        Me.L24.AcceptsReturn = True
        Me.L24.BackColor = System.Drawing.SystemColors.Window
        Me.L24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L24, CType(4, Short))
        Me.L24.Location = New System.Drawing.Point(230, 140)
        Me.L24.MaxLength = 2
        Me.L24.Name = "L24"
        Me.L24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L24.Size = New System.Drawing.Size(22, 20)
        Me.L24.TabIndex = 37
        '
        'L25
        '
        Me.L25.AcceptsReturn = True
        Me.L25.BackColor = System.Drawing.SystemColors.Window
        Me.L25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L25, CType(5, Short))
        Me.L25.Location = New System.Drawing.Point(254, 140)
        Me.L25.MaxLength = 2
        Me.L25.Name = "L25"
        Me.L25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L25.Size = New System.Drawing.Size(22, 20)
        Me.L25.TabIndex = 38
        '
        'L26
        '
        Me.L26.AcceptsReturn = True
        Me.L26.BackColor = System.Drawing.SystemColors.Window
        Me.L26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L26, CType(6, Short))
        Me.L26.Location = New System.Drawing.Point(278, 140)
        Me.L26.MaxLength = 2
        Me.L26.Name = "L26"
        Me.L26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L26.Size = New System.Drawing.Size(22, 20)
        Me.L26.TabIndex = 39
        '
        'L27
        '
        Me.L27.AcceptsReturn = True
        Me.L27.BackColor = System.Drawing.SystemColors.Window
        Me.L27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L27, CType(7, Short))
        Me.L27.Location = New System.Drawing.Point(302, 140)
        Me.L27.MaxLength = 2
        Me.L27.Name = "L27"
        Me.L27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L27.Size = New System.Drawing.Size(22, 20)
        Me.L27.TabIndex = 40
        '
        'L28
        '
        Me.L28.AcceptsReturn = True
        Me.L28.BackColor = System.Drawing.SystemColors.Window
        Me.L28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L28, CType(8, Short))
        Me.L28.Location = New System.Drawing.Point(326, 140)
        Me.L28.MaxLength = 2
        Me.L28.Name = "L28"
        Me.L28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L28.Size = New System.Drawing.Size(22, 20)
        Me.L28.TabIndex = 41
        '
        'L29
        '
        Me.L29.AcceptsReturn = True
        Me.L29.BackColor = System.Drawing.SystemColors.Window
        Me.L29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L29, CType(9, Short))
        Me.L29.Location = New System.Drawing.Point(350, 140)
        Me.L29.MaxLength = 2
        Me.L29.Name = "L29"
        Me.L29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L29.Size = New System.Drawing.Size(22, 20)
        Me.L29.TabIndex = 42
        '
        'L210
        '
        Me.L210.AcceptsReturn = True
        Me.L210.BackColor = System.Drawing.SystemColors.Window
        Me.L210.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L210.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L210, CType(10, Short))
        Me.L210.Location = New System.Drawing.Point(374, 140)
        Me.L210.MaxLength = 2
        Me.L210.Name = "L210"
        Me.L210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L210.Size = New System.Drawing.Size(22, 20)
        Me.L210.TabIndex = 43
        '
        'L211
        '
        Me.L211.AcceptsReturn = True
        Me.L211.BackColor = System.Drawing.SystemColors.Window
        Me.L211.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L211.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L211, CType(11, Short))
        Me.L211.Location = New System.Drawing.Point(398, 140)
        Me.L211.MaxLength = 2
        Me.L211.Name = "L211"
        Me.L211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L211.Size = New System.Drawing.Size(22, 20)
        Me.L211.TabIndex = 44
        '
        'L212
        '
        Me.L212.AcceptsReturn = True
        Me.L212.BackColor = System.Drawing.SystemColors.Window
        Me.L212.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L212.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L212, CType(12, Short))
        Me.L212.Location = New System.Drawing.Point(422, 140)
        Me.L212.MaxLength = 2
        Me.L212.Name = "L212"
        Me.L212.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L212.Size = New System.Drawing.Size(22, 20)
        Me.L212.TabIndex = 45
        '
        'L213
        '
        Me.L213.AcceptsReturn = True
        Me.L213.BackColor = System.Drawing.SystemColors.Window
        Me.L213.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L213.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L213, CType(13, Short))
        Me.L213.Location = New System.Drawing.Point(446, 140)
        Me.L213.MaxLength = 2
        Me.L213.Name = "L213"
        Me.L213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L213.Size = New System.Drawing.Size(22, 20)
        Me.L213.TabIndex = 46
        '
        'L214
        '
        Me.L214.AcceptsReturn = True
        Me.L214.BackColor = System.Drawing.SystemColors.Window
        Me.L214.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L214.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L214, CType(14, Short))
        Me.L214.Location = New System.Drawing.Point(470, 140)
        Me.L214.MaxLength = 2
        Me.L214.Name = "L214"
        Me.L214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L214.Size = New System.Drawing.Size(22, 20)
        Me.L214.TabIndex = 47
        '
        'L215
        '
        Me.L215.AcceptsReturn = True
        Me.L215.BackColor = System.Drawing.SystemColors.Window
        Me.L215.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L215.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L215, CType(15, Short))
        Me.L215.Location = New System.Drawing.Point(494, 140)
        Me.L215.MaxLength = 2
        Me.L215.Name = "L215"
        Me.L215.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L215.Size = New System.Drawing.Size(22, 20)
        Me.L215.TabIndex = 48
        '
        'L216
        '
        Me.L216.AcceptsReturn = True
        Me.L216.BackColor = System.Drawing.SystemColors.Window
        Me.L216.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L216.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L216, CType(16, Short))
        Me.L216.Location = New System.Drawing.Point(518, 140)
        Me.L216.MaxLength = 2
        Me.L216.Name = "L216"
        Me.L216.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L216.Size = New System.Drawing.Size(22, 20)
        Me.L216.TabIndex = 49
        '
        'L217
        '
        Me.L217.AcceptsReturn = True
        Me.L217.BackColor = System.Drawing.SystemColors.Window
        Me.L217.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L217.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L217, CType(17, Short))
        Me.L217.Location = New System.Drawing.Point(542, 140)
        Me.L217.MaxLength = 2
        Me.L217.Name = "L217"
        Me.L217.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L217.Size = New System.Drawing.Size(22, 20)
        Me.L217.TabIndex = 50
        '
        'L218
        '
        Me.L218.AcceptsReturn = True
        Me.L218.BackColor = System.Drawing.SystemColors.Window
        Me.L218.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L218.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L218, CType(18, Short))
        Me.L218.Location = New System.Drawing.Point(566, 140)
        Me.L218.MaxLength = 2
        Me.L218.Name = "L218"
        Me.L218.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L218.Size = New System.Drawing.Size(22, 20)
        Me.L218.TabIndex = 51
        '
        'L219
        '
        Me.L219.AcceptsReturn = True
        Me.L219.BackColor = System.Drawing.SystemColors.Window
        Me.L219.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L219.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L219, CType(19, Short))
        Me.L219.Location = New System.Drawing.Point(590, 140)
        Me.L219.MaxLength = 2
        Me.L219.Name = "L219"
        Me.L219.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L219.Size = New System.Drawing.Size(22, 20)
        Me.L219.TabIndex = 52
        '
        'L220
        '
        Me.L220.AcceptsReturn = True
        Me.L220.BackColor = System.Drawing.SystemColors.Window
        Me.L220.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L220.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L220, CType(20, Short))
        Me.L220.Location = New System.Drawing.Point(614, 140)
        Me.L220.MaxLength = 2
        Me.L220.Name = "L220"
        Me.L220.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L220.Size = New System.Drawing.Size(22, 20)
        Me.L220.TabIndex = 53
        '
        'L221
        '
        Me.L221.AcceptsReturn = True
        Me.L221.BackColor = System.Drawing.SystemColors.Window
        Me.L221.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L221.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L221, CType(21, Short))
        Me.L221.Location = New System.Drawing.Point(638, 140)
        Me.L221.MaxLength = 2
        Me.L221.Name = "L221"
        Me.L221.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L221.Size = New System.Drawing.Size(22, 20)
        Me.L221.TabIndex = 54
        '
        'L222
        '
        Me.L222.AcceptsReturn = True
        Me.L222.BackColor = System.Drawing.SystemColors.Window
        Me.L222.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L222.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L222, CType(22, Short))
        Me.L222.Location = New System.Drawing.Point(662, 140)
        Me.L222.MaxLength = 2
        Me.L222.Name = "L222"
        Me.L222.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L222.Size = New System.Drawing.Size(22, 20)
        Me.L222.TabIndex = 55
        '
        'L223
        '
        Me.L223.AcceptsReturn = True
        Me.L223.BackColor = System.Drawing.SystemColors.Window
        Me.L223.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L223.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L223, CType(23, Short))
        Me.L223.Location = New System.Drawing.Point(686, 140)
        Me.L223.MaxLength = 2
        Me.L223.Name = "L223"
        Me.L223.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L223.Size = New System.Drawing.Size(22, 20)
        Me.L223.TabIndex = 56
        '
        'L224
        '
        Me.L224.AcceptsReturn = True
        Me.L224.BackColor = System.Drawing.SystemColors.Window
        Me.L224.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L224.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L224, CType(24, Short))
        Me.L224.Location = New System.Drawing.Point(710, 140)
        Me.L224.MaxLength = 2
        Me.L224.Name = "L224"
        Me.L224.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L224.Size = New System.Drawing.Size(22, 20)
        Me.L224.TabIndex = 57
        '
        'L225
        '
        Me.L225.AcceptsReturn = True
        Me.L225.BackColor = System.Drawing.SystemColors.Window
        Me.L225.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L225.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L225, CType(25, Short))
        Me.L225.Location = New System.Drawing.Point(734, 140)
        Me.L225.MaxLength = 2
        Me.L225.Name = "L225"
        Me.L225.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L225.Size = New System.Drawing.Size(22, 20)
        Me.L225.TabIndex = 58
        '
        'L226
        '
        Me.L226.AcceptsReturn = True
        Me.L226.BackColor = System.Drawing.SystemColors.Window
        Me.L226.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L226.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L226, CType(26, Short))
        Me.L226.Location = New System.Drawing.Point(758, 140)
        Me.L226.MaxLength = 2
        Me.L226.Name = "L226"
        Me.L226.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L226.Size = New System.Drawing.Size(22, 20)
        Me.L226.TabIndex = 59
        '
        'L227
        '
        Me.L227.AcceptsReturn = True
        Me.L227.BackColor = System.Drawing.SystemColors.Window
        Me.L227.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L227.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L227, CType(27, Short))
        Me.L227.Location = New System.Drawing.Point(782, 140)
        Me.L227.MaxLength = 2
        Me.L227.Name = "L227"
        Me.L227.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L227.Size = New System.Drawing.Size(22, 20)
        Me.L227.TabIndex = 60
        '
        'L228
        '
        Me.L228.AcceptsReturn = True
        Me.L228.BackColor = System.Drawing.SystemColors.Window
        Me.L228.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L228.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L228, CType(28, Short))
        Me.L228.Location = New System.Drawing.Point(806, 140)
        Me.L228.MaxLength = 2
        Me.L228.Name = "L228"
        Me.L228.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L228.Size = New System.Drawing.Size(22, 20)
        Me.L228.TabIndex = 61
        '
        'L229
        '
        Me.L229.AcceptsReturn = True
        Me.L229.BackColor = System.Drawing.SystemColors.Window
        Me.L229.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L229.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L229, CType(29, Short))
        Me.L229.Location = New System.Drawing.Point(830, 140)
        Me.L229.MaxLength = 2
        Me.L229.Name = "L229"
        Me.L229.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L229.Size = New System.Drawing.Size(22, 20)
        Me.L229.TabIndex = 62
        '
        'L230
        '
        Me.L230.AcceptsReturn = True
        Me.L230.BackColor = System.Drawing.SystemColors.Window
        Me.L230.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L230.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L2.SetIndex(Me.L230, CType(30, Short))
        Me.L230.Location = New System.Drawing.Point(854, 140)
        Me.L230.MaxLength = 2
        Me.L230.Name = "L230"
        Me.L230.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L230.Size = New System.Drawing.Size(22, 20)
        Me.L230.TabIndex = 63
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(6, 164)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(127, 18)
        Me.Lbl7.TabIndex = 271
        Me.Lbl7.Text = "Υπερωρίες 40%:"
        '
        'L30
        '
        Me.L30.AcceptsReturn = True
        Me.L30.BackColor = System.Drawing.SystemColors.Window
        Me.L30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L30, CType(0, Short))
        Me.L30.Location = New System.Drawing.Point(134, 163)
        Me.L30.MaxLength = 2
        Me.L30.Name = "L30"
        Me.L30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L30.Size = New System.Drawing.Size(22, 20)
        Me.L30.TabIndex = 64
        '
        'L31
        '
        Me.L31.AcceptsReturn = True
        Me.L31.BackColor = System.Drawing.SystemColors.Window
        Me.L31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L31, CType(1, Short))
        Me.L31.Location = New System.Drawing.Point(158, 163)
        Me.L31.MaxLength = 2
        Me.L31.Name = "L31"
        Me.L31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L31.Size = New System.Drawing.Size(22, 20)
        Me.L31.TabIndex = 65
        '
        'L32
        '
        Me.L32.AcceptsReturn = True
        Me.L32.BackColor = System.Drawing.SystemColors.Window
        Me.L32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L32, CType(2, Short))
        Me.L32.Location = New System.Drawing.Point(182, 163)
        Me.L32.MaxLength = 2
        Me.L32.Name = "L32"
        Me.L32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L32.Size = New System.Drawing.Size(22, 20)
        Me.L32.TabIndex = 66
        '
        'L33
        '
        Me.L33.AcceptsReturn = True
        Me.L33.BackColor = System.Drawing.SystemColors.Window
        Me.L33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L33, CType(3, Short))
        Me.L33.Location = New System.Drawing.Point(206, 163)
        Me.L33.MaxLength = 2
        Me.L33.Name = "L33"
        Me.L33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L33.Size = New System.Drawing.Size(22, 20)
        Me.L33.TabIndex = 67
        '
        'L34
        '
        Me.L34.AcceptsReturn = True
        Me.L34.BackColor = System.Drawing.SystemColors.Window
        Me.L34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L34, CType(4, Short))
        Me.L34.Location = New System.Drawing.Point(230, 163)
        Me.L34.MaxLength = 2
        Me.L34.Name = "L34"
        Me.L34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L34.Size = New System.Drawing.Size(22, 20)
        Me.L34.TabIndex = 68
        '
        'L35
        '
        Me.L35.AcceptsReturn = True
        Me.L35.BackColor = System.Drawing.SystemColors.Window
        Me.L35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L35, CType(5, Short))
        Me.L35.Location = New System.Drawing.Point(254, 163)
        Me.L35.MaxLength = 2
        Me.L35.Name = "L35"
        Me.L35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L35.Size = New System.Drawing.Size(22, 20)
        Me.L35.TabIndex = 69
        '
        'L36
        '
        Me.L36.AcceptsReturn = True
        Me.L36.BackColor = System.Drawing.SystemColors.Window
        Me.L36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L36, CType(6, Short))
        Me.L36.Location = New System.Drawing.Point(278, 163)
        Me.L36.MaxLength = 2
        Me.L36.Name = "L36"
        Me.L36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L36.Size = New System.Drawing.Size(22, 20)
        Me.L36.TabIndex = 70
        '
        'L37
        '
        Me.L37.AcceptsReturn = True
        Me.L37.BackColor = System.Drawing.SystemColors.Window
        Me.L37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L37, CType(7, Short))
        Me.L37.Location = New System.Drawing.Point(302, 163)
        Me.L37.MaxLength = 2
        Me.L37.Name = "L37"
        Me.L37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L37.Size = New System.Drawing.Size(22, 20)
        Me.L37.TabIndex = 71
        '
        'L38
        '
        Me.L38.AcceptsReturn = True
        Me.L38.BackColor = System.Drawing.SystemColors.Window
        Me.L38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L38, CType(8, Short))
        Me.L38.Location = New System.Drawing.Point(326, 163)
        Me.L38.MaxLength = 2
        Me.L38.Name = "L38"
        Me.L38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L38.Size = New System.Drawing.Size(22, 20)
        Me.L38.TabIndex = 72
        '
        'L39
        '
        Me.L39.AcceptsReturn = True
        Me.L39.BackColor = System.Drawing.SystemColors.Window
        Me.L39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L39, CType(9, Short))
        Me.L39.Location = New System.Drawing.Point(350, 163)
        Me.L39.MaxLength = 2
        Me.L39.Name = "L39"
        Me.L39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L39.Size = New System.Drawing.Size(22, 20)
        Me.L39.TabIndex = 73
        '
        'L310
        '
        Me.L310.AcceptsReturn = True
        Me.L310.BackColor = System.Drawing.SystemColors.Window
        Me.L310.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L310.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L310, CType(10, Short))
        Me.L310.Location = New System.Drawing.Point(374, 163)
        Me.L310.MaxLength = 2
        Me.L310.Name = "L310"
        Me.L310.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L310.Size = New System.Drawing.Size(22, 20)
        Me.L310.TabIndex = 74
        '
        'L311
        '
        Me.L311.AcceptsReturn = True
        Me.L311.BackColor = System.Drawing.SystemColors.Window
        Me.L311.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L311.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L311, CType(11, Short))
        Me.L311.Location = New System.Drawing.Point(398, 163)
        Me.L311.MaxLength = 2
        Me.L311.Name = "L311"
        Me.L311.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L311.Size = New System.Drawing.Size(22, 20)
        Me.L311.TabIndex = 75
        '
        'L312
        '
        Me.L312.AcceptsReturn = True
        Me.L312.BackColor = System.Drawing.SystemColors.Window
        Me.L312.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L312.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L312, CType(12, Short))
        Me.L312.Location = New System.Drawing.Point(422, 163)
        Me.L312.MaxLength = 2
        Me.L312.Name = "L312"
        Me.L312.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L312.Size = New System.Drawing.Size(22, 20)
        Me.L312.TabIndex = 76
        '
        'L313
        '
        Me.L313.AcceptsReturn = True
        Me.L313.BackColor = System.Drawing.SystemColors.Window
        Me.L313.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L313.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L313, CType(13, Short))
        Me.L313.Location = New System.Drawing.Point(446, 163)
        Me.L313.MaxLength = 2
        Me.L313.Name = "L313"
        Me.L313.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L313.Size = New System.Drawing.Size(22, 20)
        Me.L313.TabIndex = 77
        '
        'L314
        '
        Me.L314.AcceptsReturn = True
        Me.L314.BackColor = System.Drawing.SystemColors.Window
        Me.L314.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L314.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L314, CType(14, Short))
        Me.L314.Location = New System.Drawing.Point(470, 163)
        Me.L314.MaxLength = 2
        Me.L314.Name = "L314"
        Me.L314.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L314.Size = New System.Drawing.Size(22, 20)
        Me.L314.TabIndex = 78
        '
        'L315
        '
        Me.L315.AcceptsReturn = True
        Me.L315.BackColor = System.Drawing.SystemColors.Window
        Me.L315.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L315.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L315, CType(15, Short))
        Me.L315.Location = New System.Drawing.Point(494, 163)
        Me.L315.MaxLength = 2
        Me.L315.Name = "L315"
        Me.L315.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L315.Size = New System.Drawing.Size(22, 20)
        Me.L315.TabIndex = 79
        '
        'L316
        '
        Me.L316.AcceptsReturn = True
        Me.L316.BackColor = System.Drawing.SystemColors.Window
        Me.L316.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L316.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L316, CType(16, Short))
        Me.L316.Location = New System.Drawing.Point(518, 163)
        Me.L316.MaxLength = 2
        Me.L316.Name = "L316"
        Me.L316.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L316.Size = New System.Drawing.Size(22, 20)
        Me.L316.TabIndex = 80
        '
        'L317
        '
        Me.L317.AcceptsReturn = True
        Me.L317.BackColor = System.Drawing.SystemColors.Window
        Me.L317.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L317.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L317, CType(17, Short))
        Me.L317.Location = New System.Drawing.Point(542, 163)
        Me.L317.MaxLength = 2
        Me.L317.Name = "L317"
        Me.L317.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L317.Size = New System.Drawing.Size(22, 20)
        Me.L317.TabIndex = 81
        '
        'L318
        '
        Me.L318.AcceptsReturn = True
        Me.L318.BackColor = System.Drawing.SystemColors.Window
        Me.L318.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L318.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L318, CType(18, Short))
        Me.L318.Location = New System.Drawing.Point(566, 163)
        Me.L318.MaxLength = 2
        Me.L318.Name = "L318"
        Me.L318.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L318.Size = New System.Drawing.Size(22, 20)
        Me.L318.TabIndex = 82
        '
        'L319
        '
        Me.L319.AcceptsReturn = True
        Me.L319.BackColor = System.Drawing.SystemColors.Window
        Me.L319.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L319.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L319, CType(19, Short))
        Me.L319.Location = New System.Drawing.Point(590, 163)
        Me.L319.MaxLength = 2
        Me.L319.Name = "L319"
        Me.L319.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L319.Size = New System.Drawing.Size(22, 20)
        Me.L319.TabIndex = 83
        '
        'L320
        '
        Me.L320.AcceptsReturn = True
        Me.L320.BackColor = System.Drawing.SystemColors.Window
        Me.L320.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L320.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L320, CType(20, Short))
        Me.L320.Location = New System.Drawing.Point(614, 163)
        Me.L320.MaxLength = 2
        Me.L320.Name = "L320"
        Me.L320.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L320.Size = New System.Drawing.Size(22, 20)
        Me.L320.TabIndex = 84
        '
        'L321
        '
        Me.L321.AcceptsReturn = True
        Me.L321.BackColor = System.Drawing.SystemColors.Window
        Me.L321.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L321.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L321, CType(21, Short))
        Me.L321.Location = New System.Drawing.Point(638, 163)
        Me.L321.MaxLength = 2
        Me.L321.Name = "L321"
        Me.L321.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L321.Size = New System.Drawing.Size(22, 20)
        Me.L321.TabIndex = 85
        '
        'L322
        '
        Me.L322.AcceptsReturn = True
        Me.L322.BackColor = System.Drawing.SystemColors.Window
        Me.L322.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L322.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L322, CType(22, Short))
        Me.L322.Location = New System.Drawing.Point(662, 163)
        Me.L322.MaxLength = 2
        Me.L322.Name = "L322"
        Me.L322.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L322.Size = New System.Drawing.Size(22, 20)
        Me.L322.TabIndex = 86
        '
        'L323
        '
        Me.L323.AcceptsReturn = True
        Me.L323.BackColor = System.Drawing.SystemColors.Window
        Me.L323.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L323.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L323, CType(23, Short))
        Me.L323.Location = New System.Drawing.Point(686, 163)
        Me.L323.MaxLength = 2
        Me.L323.Name = "L323"
        Me.L323.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L323.Size = New System.Drawing.Size(22, 20)
        Me.L323.TabIndex = 87
        '
        'L324
        '
        Me.L324.AcceptsReturn = True
        Me.L324.BackColor = System.Drawing.SystemColors.Window
        Me.L324.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L324.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L324, CType(24, Short))
        Me.L324.Location = New System.Drawing.Point(710, 163)
        Me.L324.MaxLength = 2
        Me.L324.Name = "L324"
        Me.L324.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L324.Size = New System.Drawing.Size(22, 20)
        Me.L324.TabIndex = 88
        '
        'L325
        '
        Me.L325.AcceptsReturn = True
        Me.L325.BackColor = System.Drawing.SystemColors.Window
        Me.L325.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L325.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L325, CType(25, Short))
        Me.L325.Location = New System.Drawing.Point(734, 163)
        Me.L325.MaxLength = 2
        Me.L325.Name = "L325"
        Me.L325.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L325.Size = New System.Drawing.Size(22, 20)
        Me.L325.TabIndex = 89
        '
        'L326
        '
        Me.L326.AcceptsReturn = True
        Me.L326.BackColor = System.Drawing.SystemColors.Window
        Me.L326.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L326.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L326, CType(26, Short))
        Me.L326.Location = New System.Drawing.Point(758, 163)
        Me.L326.MaxLength = 2
        Me.L326.Name = "L326"
        Me.L326.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L326.Size = New System.Drawing.Size(22, 20)
        Me.L326.TabIndex = 90
        '
        'L327
        '
        Me.L327.AcceptsReturn = True
        Me.L327.BackColor = System.Drawing.SystemColors.Window
        Me.L327.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L327.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L327, CType(27, Short))
        Me.L327.Location = New System.Drawing.Point(782, 163)
        Me.L327.MaxLength = 2
        Me.L327.Name = "L327"
        Me.L327.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L327.Size = New System.Drawing.Size(22, 20)
        Me.L327.TabIndex = 91
        '
        'L328
        '
        Me.L328.AcceptsReturn = True
        Me.L328.BackColor = System.Drawing.SystemColors.Window
        Me.L328.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L328.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L328, CType(28, Short))
        Me.L328.Location = New System.Drawing.Point(806, 163)
        Me.L328.MaxLength = 2
        Me.L328.Name = "L328"
        Me.L328.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L328.Size = New System.Drawing.Size(22, 20)
        Me.L328.TabIndex = 92
        '
        'L329
        '
        Me.L329.AcceptsReturn = True
        Me.L329.BackColor = System.Drawing.SystemColors.Window
        Me.L329.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L329.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L329, CType(29, Short))
        Me.L329.Location = New System.Drawing.Point(830, 163)
        Me.L329.MaxLength = 2
        Me.L329.Name = "L329"
        Me.L329.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L329.Size = New System.Drawing.Size(22, 20)
        Me.L329.TabIndex = 93
        '
        'L330
        '
        Me.L330.AcceptsReturn = True
        Me.L330.BackColor = System.Drawing.SystemColors.Window
        Me.L330.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L330.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L3.SetIndex(Me.L330, CType(30, Short))
        Me.L330.Location = New System.Drawing.Point(854, 163)
        Me.L330.MaxLength = 2
        Me.L330.Name = "L330"
        Me.L330.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L330.Size = New System.Drawing.Size(22, 20)
        Me.L330.TabIndex = 94
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 187)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(127, 18)
        Me.Lbl8.TabIndex = 272
        Me.Lbl8.Text = "Υπερωρίες 75%:"
        '
        'L40
        '
        Me.L40.AcceptsReturn = True
        Me.L40.BackColor = System.Drawing.SystemColors.Window
        Me.L40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L40, CType(0, Short))
        Me.L40.Location = New System.Drawing.Point(134, 186)
        Me.L40.MaxLength = 2
        Me.L40.Name = "L40"
        Me.L40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L40.Size = New System.Drawing.Size(22, 20)
        Me.L40.TabIndex = 95
        '
        'L41
        '
        Me.L41.AcceptsReturn = True
        Me.L41.BackColor = System.Drawing.SystemColors.Window
        Me.L41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L41, CType(1, Short))
        Me.L41.Location = New System.Drawing.Point(158, 186)
        Me.L41.MaxLength = 2
        Me.L41.Name = "L41"
        Me.L41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L41.Size = New System.Drawing.Size(22, 20)
        Me.L41.TabIndex = 96
        '
        'L42
        '
        Me.L42.AcceptsReturn = True
        Me.L42.BackColor = System.Drawing.SystemColors.Window
        Me.L42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L42, CType(2, Short))
        Me.L42.Location = New System.Drawing.Point(182, 186)
        Me.L42.MaxLength = 2
        Me.L42.Name = "L42"
        Me.L42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L42.Size = New System.Drawing.Size(22, 20)
        Me.L42.TabIndex = 97
        '
        'L43
        '
        Me.L43.AcceptsReturn = True
        Me.L43.BackColor = System.Drawing.SystemColors.Window
        Me.L43.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L43, CType(3, Short))
        Me.L43.Location = New System.Drawing.Point(206, 186)
        Me.L43.MaxLength = 2
        Me.L43.Name = "L43"
        Me.L43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L43.Size = New System.Drawing.Size(22, 20)
        Me.L43.TabIndex = 98
        '
        'L44
        '
        Me.L44.AcceptsReturn = True
        Me.L44.BackColor = System.Drawing.SystemColors.Window
        Me.L44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L44, CType(4, Short))
        Me.L44.Location = New System.Drawing.Point(230, 186)
        Me.L44.MaxLength = 2
        Me.L44.Name = "L44"
        Me.L44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L44.Size = New System.Drawing.Size(22, 20)
        Me.L44.TabIndex = 99
        '
        'L45
        '
        Me.L45.AcceptsReturn = True
        Me.L45.BackColor = System.Drawing.SystemColors.Window
        Me.L45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L45, CType(5, Short))
        Me.L45.Location = New System.Drawing.Point(254, 186)
        Me.L45.MaxLength = 2
        Me.L45.Name = "L45"
        Me.L45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L45.Size = New System.Drawing.Size(22, 20)
        Me.L45.TabIndex = 100
        '
        'L46
        '
        Me.L46.AcceptsReturn = True
        Me.L46.BackColor = System.Drawing.SystemColors.Window
        Me.L46.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L46, CType(6, Short))
        Me.L46.Location = New System.Drawing.Point(278, 186)
        Me.L46.MaxLength = 2
        Me.L46.Name = "L46"
        Me.L46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L46.Size = New System.Drawing.Size(22, 20)
        Me.L46.TabIndex = 101
        '
        'L47
        '
        Me.L47.AcceptsReturn = True
        Me.L47.BackColor = System.Drawing.SystemColors.Window
        Me.L47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L47, CType(7, Short))
        Me.L47.Location = New System.Drawing.Point(302, 186)
        Me.L47.MaxLength = 2
        Me.L47.Name = "L47"
        Me.L47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L47.Size = New System.Drawing.Size(22, 20)
        Me.L47.TabIndex = 102
        '
        'L48
        '
        Me.L48.AcceptsReturn = True
        Me.L48.BackColor = System.Drawing.SystemColors.Window
        Me.L48.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L48, CType(8, Short))
        Me.L48.Location = New System.Drawing.Point(326, 186)
        Me.L48.MaxLength = 2
        Me.L48.Name = "L48"
        Me.L48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L48.Size = New System.Drawing.Size(22, 20)
        Me.L48.TabIndex = 103
        '
        'L49
        '
        Me.L49.AcceptsReturn = True
        Me.L49.BackColor = System.Drawing.SystemColors.Window
        Me.L49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L49, CType(9, Short))
        Me.L49.Location = New System.Drawing.Point(350, 186)
        Me.L49.MaxLength = 2
        Me.L49.Name = "L49"
        Me.L49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L49.Size = New System.Drawing.Size(22, 20)
        Me.L49.TabIndex = 104
        '
        'L410
        '
        Me.L410.AcceptsReturn = True
        Me.L410.BackColor = System.Drawing.SystemColors.Window
        Me.L410.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L410.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L410, CType(10, Short))
        Me.L410.Location = New System.Drawing.Point(374, 186)
        Me.L410.MaxLength = 2
        Me.L410.Name = "L410"
        Me.L410.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L410.Size = New System.Drawing.Size(22, 20)
        Me.L410.TabIndex = 105
        '
        'L411
        '
        Me.L411.AcceptsReturn = True
        Me.L411.BackColor = System.Drawing.SystemColors.Window
        Me.L411.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L411.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L411, CType(11, Short))
        Me.L411.Location = New System.Drawing.Point(398, 186)
        Me.L411.MaxLength = 2
        Me.L411.Name = "L411"
        Me.L411.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L411.Size = New System.Drawing.Size(22, 20)
        Me.L411.TabIndex = 106
        '
        'L412
        '
        Me.L412.AcceptsReturn = True
        Me.L412.BackColor = System.Drawing.SystemColors.Window
        Me.L412.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L412.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L412, CType(12, Short))
        Me.L412.Location = New System.Drawing.Point(422, 186)
        Me.L412.MaxLength = 2
        Me.L412.Name = "L412"
        Me.L412.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L412.Size = New System.Drawing.Size(22, 20)
        Me.L412.TabIndex = 107
        '
        'L413
        '
        Me.L413.AcceptsReturn = True
        Me.L413.BackColor = System.Drawing.SystemColors.Window
        Me.L413.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L413.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L413, CType(13, Short))
        Me.L413.Location = New System.Drawing.Point(446, 186)
        Me.L413.MaxLength = 2
        Me.L413.Name = "L413"
        Me.L413.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L413.Size = New System.Drawing.Size(22, 20)
        Me.L413.TabIndex = 108
        '
        'L414
        '
        Me.L414.AcceptsReturn = True
        Me.L414.BackColor = System.Drawing.SystemColors.Window
        Me.L414.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L414.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L414, CType(14, Short))
        Me.L414.Location = New System.Drawing.Point(470, 186)
        Me.L414.MaxLength = 2
        Me.L414.Name = "L414"
        Me.L414.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L414.Size = New System.Drawing.Size(22, 20)
        Me.L414.TabIndex = 109
        '
        'L415
        '
        Me.L415.AcceptsReturn = True
        Me.L415.BackColor = System.Drawing.SystemColors.Window
        Me.L415.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L415.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L415, CType(15, Short))
        Me.L415.Location = New System.Drawing.Point(494, 186)
        Me.L415.MaxLength = 2
        Me.L415.Name = "L415"
        Me.L415.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L415.Size = New System.Drawing.Size(22, 20)
        Me.L415.TabIndex = 110
        '
        'L416
        '
        Me.L416.AcceptsReturn = True
        Me.L416.BackColor = System.Drawing.SystemColors.Window
        Me.L416.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L416.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L416, CType(16, Short))
        Me.L416.Location = New System.Drawing.Point(518, 186)
        Me.L416.MaxLength = 2
        Me.L416.Name = "L416"
        Me.L416.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L416.Size = New System.Drawing.Size(22, 20)
        Me.L416.TabIndex = 111
        '
        'L417
        '
        Me.L417.AcceptsReturn = True
        Me.L417.BackColor = System.Drawing.SystemColors.Window
        Me.L417.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L417.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L417, CType(17, Short))
        Me.L417.Location = New System.Drawing.Point(542, 186)
        Me.L417.MaxLength = 2
        Me.L417.Name = "L417"
        Me.L417.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L417.Size = New System.Drawing.Size(22, 20)
        Me.L417.TabIndex = 112
        '
        'L418
        '
        Me.L418.AcceptsReturn = True
        Me.L418.BackColor = System.Drawing.SystemColors.Window
        Me.L418.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L418.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L418, CType(18, Short))
        Me.L418.Location = New System.Drawing.Point(566, 186)
        Me.L418.MaxLength = 2
        Me.L418.Name = "L418"
        Me.L418.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L418.Size = New System.Drawing.Size(22, 20)
        Me.L418.TabIndex = 113
        '
        'L419
        '
        Me.L419.AcceptsReturn = True
        Me.L419.BackColor = System.Drawing.SystemColors.Window
        Me.L419.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L419.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L419, CType(19, Short))
        Me.L419.Location = New System.Drawing.Point(590, 186)
        Me.L419.MaxLength = 2
        Me.L419.Name = "L419"
        Me.L419.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L419.Size = New System.Drawing.Size(22, 20)
        Me.L419.TabIndex = 114
        '
        'L420
        '
        Me.L420.AcceptsReturn = True
        Me.L420.BackColor = System.Drawing.SystemColors.Window
        Me.L420.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L420.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L420, CType(20, Short))
        Me.L420.Location = New System.Drawing.Point(614, 186)
        Me.L420.MaxLength = 2
        Me.L420.Name = "L420"
        Me.L420.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L420.Size = New System.Drawing.Size(22, 20)
        Me.L420.TabIndex = 115
        '
        'L421
        '
        Me.L421.AcceptsReturn = True
        Me.L421.BackColor = System.Drawing.SystemColors.Window
        Me.L421.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L421.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L421, CType(21, Short))
        Me.L421.Location = New System.Drawing.Point(638, 186)
        Me.L421.MaxLength = 2
        Me.L421.Name = "L421"
        Me.L421.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L421.Size = New System.Drawing.Size(22, 20)
        Me.L421.TabIndex = 116
        '
        'L422
        '
        Me.L422.AcceptsReturn = True
        Me.L422.BackColor = System.Drawing.SystemColors.Window
        Me.L422.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L422.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L422, CType(22, Short))
        Me.L422.Location = New System.Drawing.Point(662, 186)
        Me.L422.MaxLength = 2
        Me.L422.Name = "L422"
        Me.L422.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L422.Size = New System.Drawing.Size(22, 20)
        Me.L422.TabIndex = 117
        '
        'L423
        '
        Me.L423.AcceptsReturn = True
        Me.L423.BackColor = System.Drawing.SystemColors.Window
        Me.L423.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L423.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L423, CType(23, Short))
        Me.L423.Location = New System.Drawing.Point(686, 186)
        Me.L423.MaxLength = 2
        Me.L423.Name = "L423"
        Me.L423.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L423.Size = New System.Drawing.Size(22, 20)
        Me.L423.TabIndex = 118
        '
        'L424
        '
        Me.L424.AcceptsReturn = True
        Me.L424.BackColor = System.Drawing.SystemColors.Window
        Me.L424.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L424.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L424, CType(24, Short))
        Me.L424.Location = New System.Drawing.Point(710, 186)
        Me.L424.MaxLength = 2
        Me.L424.Name = "L424"
        Me.L424.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L424.Size = New System.Drawing.Size(22, 20)
        Me.L424.TabIndex = 119
        '
        'L425
        '
        Me.L425.AcceptsReturn = True
        Me.L425.BackColor = System.Drawing.SystemColors.Window
        Me.L425.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L425.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L425, CType(25, Short))
        Me.L425.Location = New System.Drawing.Point(734, 186)
        Me.L425.MaxLength = 2
        Me.L425.Name = "L425"
        Me.L425.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L425.Size = New System.Drawing.Size(22, 20)
        Me.L425.TabIndex = 120
        '
        'L426
        '
        Me.L426.AcceptsReturn = True
        Me.L426.BackColor = System.Drawing.SystemColors.Window
        Me.L426.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L426.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L426, CType(26, Short))
        Me.L426.Location = New System.Drawing.Point(758, 186)
        Me.L426.MaxLength = 2
        Me.L426.Name = "L426"
        Me.L426.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L426.Size = New System.Drawing.Size(22, 20)
        Me.L426.TabIndex = 121
        '
        'L427
        '
        Me.L427.AcceptsReturn = True
        Me.L427.BackColor = System.Drawing.SystemColors.Window
        Me.L427.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L427.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L427, CType(27, Short))
        Me.L427.Location = New System.Drawing.Point(782, 186)
        Me.L427.MaxLength = 2
        Me.L427.Name = "L427"
        Me.L427.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L427.Size = New System.Drawing.Size(22, 20)
        Me.L427.TabIndex = 122
        '
        'L428
        '
        Me.L428.AcceptsReturn = True
        Me.L428.BackColor = System.Drawing.SystemColors.Window
        Me.L428.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L428.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L428, CType(28, Short))
        Me.L428.Location = New System.Drawing.Point(806, 186)
        Me.L428.MaxLength = 2
        Me.L428.Name = "L428"
        Me.L428.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L428.Size = New System.Drawing.Size(22, 20)
        Me.L428.TabIndex = 123
        '
        'L429
        '
        Me.L429.AcceptsReturn = True
        Me.L429.BackColor = System.Drawing.SystemColors.Window
        Me.L429.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L429.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L429, CType(29, Short))
        Me.L429.Location = New System.Drawing.Point(830, 186)
        Me.L429.MaxLength = 2
        Me.L429.Name = "L429"
        Me.L429.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L429.Size = New System.Drawing.Size(22, 20)
        Me.L429.TabIndex = 124
        '
        'L430
        '
        Me.L430.AcceptsReturn = True
        Me.L430.BackColor = System.Drawing.SystemColors.Window
        Me.L430.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L430.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L4.SetIndex(Me.L430, CType(30, Short))
        Me.L430.Location = New System.Drawing.Point(854, 186)
        Me.L430.MaxLength = 2
        Me.L430.Name = "L430"
        Me.L430.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L430.Size = New System.Drawing.Size(22, 20)
        Me.L430.TabIndex = 125
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 210)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(127, 18)
        Me.Lbl9.TabIndex = 273
        Me.Lbl9.Text = "Υπερωρίες 100%:"
        '
        'L50
        '
        Me.L50.AcceptsReturn = True
        Me.L50.BackColor = System.Drawing.SystemColors.Window
        Me.L50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L50, CType(0, Short))
        Me.L50.Location = New System.Drawing.Point(134, 209)
        Me.L50.MaxLength = 2
        Me.L50.Name = "L50"
        Me.L50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L50.Size = New System.Drawing.Size(22, 20)
        Me.L50.TabIndex = 126
        '
        'L51
        '
        Me.L51.AcceptsReturn = True
        Me.L51.BackColor = System.Drawing.SystemColors.Window
        Me.L51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L51, CType(1, Short))
        Me.L51.Location = New System.Drawing.Point(158, 209)
        Me.L51.MaxLength = 2
        Me.L51.Name = "L51"
        Me.L51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L51.Size = New System.Drawing.Size(22, 20)
        Me.L51.TabIndex = 127
        '
        'L52
        '
        Me.L52.AcceptsReturn = True
        Me.L52.BackColor = System.Drawing.SystemColors.Window
        Me.L52.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L52, CType(2, Short))
        Me.L52.Location = New System.Drawing.Point(182, 209)
        Me.L52.MaxLength = 2
        Me.L52.Name = "L52"
        Me.L52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L52.Size = New System.Drawing.Size(22, 20)
        Me.L52.TabIndex = 128
        '
        'L53
        '
        Me.L53.AcceptsReturn = True
        Me.L53.BackColor = System.Drawing.SystemColors.Window
        Me.L53.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L53, CType(3, Short))
        Me.L53.Location = New System.Drawing.Point(206, 209)
        Me.L53.MaxLength = 2
        Me.L53.Name = "L53"
        Me.L53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L53.Size = New System.Drawing.Size(22, 20)
        Me.L53.TabIndex = 129
        '
        'L54
        '
        Me.L54.AcceptsReturn = True
        Me.L54.BackColor = System.Drawing.SystemColors.Window
        Me.L54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L54, CType(4, Short))
        Me.L54.Location = New System.Drawing.Point(230, 209)
        Me.L54.MaxLength = 2
        Me.L54.Name = "L54"
        Me.L54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L54.Size = New System.Drawing.Size(22, 20)
        Me.L54.TabIndex = 130
        '
        'L55
        '
        Me.L55.AcceptsReturn = True
        Me.L55.BackColor = System.Drawing.SystemColors.Window
        Me.L55.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L55, CType(5, Short))
        Me.L55.Location = New System.Drawing.Point(254, 209)
        Me.L55.MaxLength = 2
        Me.L55.Name = "L55"
        Me.L55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L55.Size = New System.Drawing.Size(22, 20)
        Me.L55.TabIndex = 131
        '
        'L56
        '
        Me.L56.AcceptsReturn = True
        Me.L56.BackColor = System.Drawing.SystemColors.Window
        Me.L56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L56, CType(6, Short))
        Me.L56.Location = New System.Drawing.Point(278, 209)
        Me.L56.MaxLength = 2
        Me.L56.Name = "L56"
        Me.L56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L56.Size = New System.Drawing.Size(22, 20)
        Me.L56.TabIndex = 132
        '
        'L57
        '
        Me.L57.AcceptsReturn = True
        Me.L57.BackColor = System.Drawing.SystemColors.Window
        Me.L57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L57, CType(7, Short))
        Me.L57.Location = New System.Drawing.Point(302, 209)
        Me.L57.MaxLength = 2
        Me.L57.Name = "L57"
        Me.L57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L57.Size = New System.Drawing.Size(22, 20)
        Me.L57.TabIndex = 133
        '
        'L58
        '
        Me.L58.AcceptsReturn = True
        Me.L58.BackColor = System.Drawing.SystemColors.Window
        Me.L58.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L58, CType(8, Short))
        Me.L58.Location = New System.Drawing.Point(326, 209)
        Me.L58.MaxLength = 2
        Me.L58.Name = "L58"
        Me.L58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L58.Size = New System.Drawing.Size(22, 20)
        Me.L58.TabIndex = 134
        '
        'L59
        '
        Me.L59.AcceptsReturn = True
        Me.L59.BackColor = System.Drawing.SystemColors.Window
        Me.L59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L59, CType(9, Short))
        Me.L59.Location = New System.Drawing.Point(350, 209)
        Me.L59.MaxLength = 2
        Me.L59.Name = "L59"
        Me.L59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L59.Size = New System.Drawing.Size(22, 20)
        Me.L59.TabIndex = 135
        '
        'L510
        '
        Me.L510.AcceptsReturn = True
        Me.L510.BackColor = System.Drawing.SystemColors.Window
        Me.L510.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L510.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L510, CType(10, Short))
        Me.L510.Location = New System.Drawing.Point(374, 209)
        Me.L510.MaxLength = 2
        Me.L510.Name = "L510"
        Me.L510.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L510.Size = New System.Drawing.Size(22, 20)
        Me.L510.TabIndex = 136
        '
        'L511
        '
        Me.L511.AcceptsReturn = True
        Me.L511.BackColor = System.Drawing.SystemColors.Window
        Me.L511.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L511.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L511, CType(11, Short))
        Me.L511.Location = New System.Drawing.Point(398, 209)
        Me.L511.MaxLength = 2
        Me.L511.Name = "L511"
        Me.L511.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L511.Size = New System.Drawing.Size(22, 20)
        Me.L511.TabIndex = 137
        '
        'L512
        '
        Me.L512.AcceptsReturn = True
        Me.L512.BackColor = System.Drawing.SystemColors.Window
        Me.L512.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L512.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L512, CType(12, Short))
        Me.L512.Location = New System.Drawing.Point(422, 209)
        Me.L512.MaxLength = 2
        Me.L512.Name = "L512"
        Me.L512.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L512.Size = New System.Drawing.Size(22, 20)
        Me.L512.TabIndex = 138
        '
        'L513
        '
        Me.L513.AcceptsReturn = True
        Me.L513.BackColor = System.Drawing.SystemColors.Window
        Me.L513.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L513.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L513, CType(13, Short))
        Me.L513.Location = New System.Drawing.Point(446, 209)
        Me.L513.MaxLength = 2
        Me.L513.Name = "L513"
        Me.L513.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L513.Size = New System.Drawing.Size(22, 20)
        Me.L513.TabIndex = 139
        '
        'L514
        '
        Me.L514.AcceptsReturn = True
        Me.L514.BackColor = System.Drawing.SystemColors.Window
        Me.L514.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L514.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L514, CType(14, Short))
        Me.L514.Location = New System.Drawing.Point(470, 209)
        Me.L514.MaxLength = 2
        Me.L514.Name = "L514"
        Me.L514.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L514.Size = New System.Drawing.Size(22, 20)
        Me.L514.TabIndex = 140
        '
        'L515
        '
        Me.L515.AcceptsReturn = True
        Me.L515.BackColor = System.Drawing.SystemColors.Window
        Me.L515.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L515.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L515, CType(15, Short))
        Me.L515.Location = New System.Drawing.Point(494, 209)
        Me.L515.MaxLength = 2
        Me.L515.Name = "L515"
        Me.L515.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L515.Size = New System.Drawing.Size(22, 20)
        Me.L515.TabIndex = 141
        '
        'L516
        '
        Me.L516.AcceptsReturn = True
        Me.L516.BackColor = System.Drawing.SystemColors.Window
        Me.L516.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L516.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L516, CType(16, Short))
        Me.L516.Location = New System.Drawing.Point(518, 209)
        Me.L516.MaxLength = 2
        Me.L516.Name = "L516"
        Me.L516.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L516.Size = New System.Drawing.Size(22, 20)
        Me.L516.TabIndex = 142
        '
        'L517
        '
        Me.L517.AcceptsReturn = True
        Me.L517.BackColor = System.Drawing.SystemColors.Window
        Me.L517.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L517.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L517, CType(17, Short))
        Me.L517.Location = New System.Drawing.Point(542, 209)
        Me.L517.MaxLength = 2
        Me.L517.Name = "L517"
        Me.L517.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L517.Size = New System.Drawing.Size(22, 20)
        Me.L517.TabIndex = 143
        '
        'L518
        '
        Me.L518.AcceptsReturn = True
        Me.L518.BackColor = System.Drawing.SystemColors.Window
        Me.L518.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L518.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L518, CType(18, Short))
        Me.L518.Location = New System.Drawing.Point(566, 209)
        Me.L518.MaxLength = 2
        Me.L518.Name = "L518"
        Me.L518.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L518.Size = New System.Drawing.Size(22, 20)
        Me.L518.TabIndex = 144
        '
        'L519
        '
        Me.L519.AcceptsReturn = True
        Me.L519.BackColor = System.Drawing.SystemColors.Window
        Me.L519.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L519.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L519, CType(19, Short))
        Me.L519.Location = New System.Drawing.Point(590, 209)
        Me.L519.MaxLength = 2
        Me.L519.Name = "L519"
        Me.L519.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L519.Size = New System.Drawing.Size(22, 20)
        Me.L519.TabIndex = 145
        '
        'L520
        '
        Me.L520.AcceptsReturn = True
        Me.L520.BackColor = System.Drawing.SystemColors.Window
        Me.L520.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L520.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L520, CType(20, Short))
        Me.L520.Location = New System.Drawing.Point(614, 209)
        Me.L520.MaxLength = 2
        Me.L520.Name = "L520"
        Me.L520.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L520.Size = New System.Drawing.Size(22, 20)
        Me.L520.TabIndex = 146
        '
        'L521
        '
        Me.L521.AcceptsReturn = True
        Me.L521.BackColor = System.Drawing.SystemColors.Window
        Me.L521.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L521.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L521, CType(21, Short))
        Me.L521.Location = New System.Drawing.Point(638, 209)
        Me.L521.MaxLength = 2
        Me.L521.Name = "L521"
        Me.L521.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L521.Size = New System.Drawing.Size(22, 20)
        Me.L521.TabIndex = 147
        '
        'L522
        '
        Me.L522.AcceptsReturn = True
        Me.L522.BackColor = System.Drawing.SystemColors.Window
        Me.L522.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L522.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L522, CType(22, Short))
        Me.L522.Location = New System.Drawing.Point(662, 209)
        Me.L522.MaxLength = 2
        Me.L522.Name = "L522"
        Me.L522.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L522.Size = New System.Drawing.Size(22, 20)
        Me.L522.TabIndex = 148
        '
        'L523
        '
        Me.L523.AcceptsReturn = True
        Me.L523.BackColor = System.Drawing.SystemColors.Window
        Me.L523.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L523.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L523, CType(23, Short))
        Me.L523.Location = New System.Drawing.Point(686, 209)
        Me.L523.MaxLength = 2
        Me.L523.Name = "L523"
        Me.L523.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L523.Size = New System.Drawing.Size(22, 20)
        Me.L523.TabIndex = 149
        '
        'L524
        '
        Me.L524.AcceptsReturn = True
        Me.L524.BackColor = System.Drawing.SystemColors.Window
        Me.L524.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L524.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L524, CType(24, Short))
        Me.L524.Location = New System.Drawing.Point(710, 209)
        Me.L524.MaxLength = 2
        Me.L524.Name = "L524"
        Me.L524.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L524.Size = New System.Drawing.Size(22, 20)
        Me.L524.TabIndex = 150
        '
        'L525
        '
        Me.L525.AcceptsReturn = True
        Me.L525.BackColor = System.Drawing.SystemColors.Window
        Me.L525.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L525.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L525, CType(25, Short))
        Me.L525.Location = New System.Drawing.Point(734, 209)
        Me.L525.MaxLength = 2
        Me.L525.Name = "L525"
        Me.L525.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L525.Size = New System.Drawing.Size(22, 20)
        Me.L525.TabIndex = 151
        '
        'L526
        '
        Me.L526.AcceptsReturn = True
        Me.L526.BackColor = System.Drawing.SystemColors.Window
        Me.L526.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L526.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L526, CType(26, Short))
        Me.L526.Location = New System.Drawing.Point(758, 209)
        Me.L526.MaxLength = 2
        Me.L526.Name = "L526"
        Me.L526.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L526.Size = New System.Drawing.Size(22, 20)
        Me.L526.TabIndex = 152
        '
        'L527
        '
        Me.L527.AcceptsReturn = True
        Me.L527.BackColor = System.Drawing.SystemColors.Window
        Me.L527.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L527.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L527, CType(27, Short))
        Me.L527.Location = New System.Drawing.Point(782, 209)
        Me.L527.MaxLength = 2
        Me.L527.Name = "L527"
        Me.L527.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L527.Size = New System.Drawing.Size(22, 20)
        Me.L527.TabIndex = 153
        '
        'L528
        '
        Me.L528.AcceptsReturn = True
        Me.L528.BackColor = System.Drawing.SystemColors.Window
        Me.L528.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L528.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L528, CType(28, Short))
        Me.L528.Location = New System.Drawing.Point(806, 209)
        Me.L528.MaxLength = 2
        Me.L528.Name = "L528"
        Me.L528.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L528.Size = New System.Drawing.Size(22, 20)
        Me.L528.TabIndex = 154
        '
        'L529
        '
        Me.L529.AcceptsReturn = True
        Me.L529.BackColor = System.Drawing.SystemColors.Window
        Me.L529.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L529.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L529, CType(29, Short))
        Me.L529.Location = New System.Drawing.Point(830, 209)
        Me.L529.MaxLength = 2
        Me.L529.Name = "L529"
        Me.L529.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L529.Size = New System.Drawing.Size(22, 20)
        Me.L529.TabIndex = 155
        '
        'L530
        '
        Me.L530.AcceptsReturn = True
        Me.L530.BackColor = System.Drawing.SystemColors.Window
        Me.L530.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L530.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L5.SetIndex(Me.L530, CType(30, Short))
        Me.L530.Location = New System.Drawing.Point(854, 209)
        Me.L530.MaxLength = 2
        Me.L530.Name = "L530"
        Me.L530.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L530.Size = New System.Drawing.Size(22, 20)
        Me.L530.TabIndex = 156
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(6, 233)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(127, 18)
        Me.Lbl10.TabIndex = 274
        Me.Lbl10.Text = "Υπερωρίες 25%:"
        '
        'L60
        '
        Me.L60.AcceptsReturn = True
        Me.L60.BackColor = System.Drawing.SystemColors.Window
        Me.L60.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L60, CType(0, Short))
        Me.L60.Location = New System.Drawing.Point(134, 232)
        Me.L60.MaxLength = 2
        Me.L60.Name = "L60"
        Me.L60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L60.Size = New System.Drawing.Size(22, 20)
        Me.L60.TabIndex = 157
        '
        'L61
        '
        Me.L61.AcceptsReturn = True
        Me.L61.BackColor = System.Drawing.SystemColors.Window
        Me.L61.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L61, CType(1, Short))
        Me.L61.Location = New System.Drawing.Point(158, 232)
        Me.L61.MaxLength = 2
        Me.L61.Name = "L61"
        Me.L61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L61.Size = New System.Drawing.Size(22, 20)
        Me.L61.TabIndex = 158
        '
        'L62
        '
        Me.L62.AcceptsReturn = True
        Me.L62.BackColor = System.Drawing.SystemColors.Window
        Me.L62.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L62.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L62, CType(2, Short))
        Me.L62.Location = New System.Drawing.Point(182, 232)
        Me.L62.MaxLength = 2
        Me.L62.Name = "L62"
        Me.L62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L62.Size = New System.Drawing.Size(22, 20)
        Me.L62.TabIndex = 159
        '
        'L63
        '
        Me.L63.AcceptsReturn = True
        Me.L63.BackColor = System.Drawing.SystemColors.Window
        Me.L63.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L63.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L63, CType(3, Short))
        Me.L63.Location = New System.Drawing.Point(206, 232)
        Me.L63.MaxLength = 2
        Me.L63.Name = "L63"
        Me.L63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L63.Size = New System.Drawing.Size(22, 20)
        Me.L63.TabIndex = 160
        '
        'L64
        '
        Me.L64.AcceptsReturn = True
        Me.L64.BackColor = System.Drawing.SystemColors.Window
        Me.L64.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L64.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L64, CType(4, Short))
        Me.L64.Location = New System.Drawing.Point(230, 232)
        Me.L64.MaxLength = 2
        Me.L64.Name = "L64"
        Me.L64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L64.Size = New System.Drawing.Size(22, 20)
        Me.L64.TabIndex = 161
        '
        'L65
        '
        Me.L65.AcceptsReturn = True
        Me.L65.BackColor = System.Drawing.SystemColors.Window
        Me.L65.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L65.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L65, CType(5, Short))
        Me.L65.Location = New System.Drawing.Point(254, 232)
        Me.L65.MaxLength = 2
        Me.L65.Name = "L65"
        Me.L65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L65.Size = New System.Drawing.Size(22, 20)
        Me.L65.TabIndex = 162
        '
        'L66
        '
        Me.L66.AcceptsReturn = True
        Me.L66.BackColor = System.Drawing.SystemColors.Window
        Me.L66.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L66.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L66, CType(6, Short))
        Me.L66.Location = New System.Drawing.Point(278, 232)
        Me.L66.MaxLength = 2
        Me.L66.Name = "L66"
        Me.L66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L66.Size = New System.Drawing.Size(22, 20)
        Me.L66.TabIndex = 163
        '
        'L67
        '
        Me.L67.AcceptsReturn = True
        Me.L67.BackColor = System.Drawing.SystemColors.Window
        Me.L67.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L67.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L67, CType(7, Short))
        Me.L67.Location = New System.Drawing.Point(302, 232)
        Me.L67.MaxLength = 2
        Me.L67.Name = "L67"
        Me.L67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L67.Size = New System.Drawing.Size(22, 20)
        Me.L67.TabIndex = 164
        '
        'L68
        '
        Me.L68.AcceptsReturn = True
        Me.L68.BackColor = System.Drawing.SystemColors.Window
        Me.L68.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L68.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L68, CType(8, Short))
        Me.L68.Location = New System.Drawing.Point(326, 232)
        Me.L68.MaxLength = 2
        Me.L68.Name = "L68"
        Me.L68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L68.Size = New System.Drawing.Size(22, 20)
        Me.L68.TabIndex = 165
        '
        'L69
        '
        Me.L69.AcceptsReturn = True
        Me.L69.BackColor = System.Drawing.SystemColors.Window
        Me.L69.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L69.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L69, CType(9, Short))
        Me.L69.Location = New System.Drawing.Point(350, 232)
        Me.L69.MaxLength = 2
        Me.L69.Name = "L69"
        Me.L69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L69.Size = New System.Drawing.Size(22, 20)
        Me.L69.TabIndex = 166
        '
        'L610
        '
        Me.L610.AcceptsReturn = True
        Me.L610.BackColor = System.Drawing.SystemColors.Window
        Me.L610.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L610.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L610, CType(10, Short))
        Me.L610.Location = New System.Drawing.Point(374, 232)
        Me.L610.MaxLength = 2
        Me.L610.Name = "L610"
        Me.L610.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L610.Size = New System.Drawing.Size(22, 20)
        Me.L610.TabIndex = 167
        '
        'L611
        '
        Me.L611.AcceptsReturn = True
        Me.L611.BackColor = System.Drawing.SystemColors.Window
        Me.L611.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L611.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L611, CType(11, Short))
        Me.L611.Location = New System.Drawing.Point(398, 232)
        Me.L611.MaxLength = 2
        Me.L611.Name = "L611"
        Me.L611.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L611.Size = New System.Drawing.Size(22, 20)
        Me.L611.TabIndex = 168
        '
        'L612
        '
        Me.L612.AcceptsReturn = True
        Me.L612.BackColor = System.Drawing.SystemColors.Window
        Me.L612.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L612.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L612, CType(12, Short))
        Me.L612.Location = New System.Drawing.Point(422, 232)
        Me.L612.MaxLength = 2
        Me.L612.Name = "L612"
        Me.L612.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L612.Size = New System.Drawing.Size(22, 20)
        Me.L612.TabIndex = 169
        '
        'L613
        '
        Me.L613.AcceptsReturn = True
        Me.L613.BackColor = System.Drawing.SystemColors.Window
        Me.L613.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L613.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L613, CType(13, Short))
        Me.L613.Location = New System.Drawing.Point(446, 232)
        Me.L613.MaxLength = 2
        Me.L613.Name = "L613"
        Me.L613.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L613.Size = New System.Drawing.Size(22, 20)
        Me.L613.TabIndex = 170
        '
        'L614
        '
        Me.L614.AcceptsReturn = True
        Me.L614.BackColor = System.Drawing.SystemColors.Window
        Me.L614.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L614.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L614, CType(14, Short))
        Me.L614.Location = New System.Drawing.Point(470, 232)
        Me.L614.MaxLength = 2
        Me.L614.Name = "L614"
        Me.L614.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L614.Size = New System.Drawing.Size(22, 20)
        Me.L614.TabIndex = 171
        '
        'L615
        '
        Me.L615.AcceptsReturn = True
        Me.L615.BackColor = System.Drawing.SystemColors.Window
        Me.L615.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L615.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L615, CType(15, Short))
        Me.L615.Location = New System.Drawing.Point(494, 232)
        Me.L615.MaxLength = 2
        Me.L615.Name = "L615"
        Me.L615.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L615.Size = New System.Drawing.Size(22, 20)
        Me.L615.TabIndex = 172
        '
        'L616
        '
        Me.L616.AcceptsReturn = True
        Me.L616.BackColor = System.Drawing.SystemColors.Window
        Me.L616.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L616.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L616, CType(16, Short))
        Me.L616.Location = New System.Drawing.Point(518, 232)
        Me.L616.MaxLength = 2
        Me.L616.Name = "L616"
        Me.L616.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L616.Size = New System.Drawing.Size(22, 20)
        Me.L616.TabIndex = 173
        '
        'L617
        '
        Me.L617.AcceptsReturn = True
        Me.L617.BackColor = System.Drawing.SystemColors.Window
        Me.L617.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L617.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L617, CType(17, Short))
        Me.L617.Location = New System.Drawing.Point(542, 232)
        Me.L617.MaxLength = 2
        Me.L617.Name = "L617"
        Me.L617.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L617.Size = New System.Drawing.Size(22, 20)
        Me.L617.TabIndex = 174
        '
        'L618
        '
        Me.L618.AcceptsReturn = True
        Me.L618.BackColor = System.Drawing.SystemColors.Window
        Me.L618.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L618.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L618, CType(18, Short))
        Me.L618.Location = New System.Drawing.Point(566, 232)
        Me.L618.MaxLength = 2
        Me.L618.Name = "L618"
        Me.L618.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L618.Size = New System.Drawing.Size(22, 20)
        Me.L618.TabIndex = 175
        '
        'L619
        '
        Me.L619.AcceptsReturn = True
        Me.L619.BackColor = System.Drawing.SystemColors.Window
        Me.L619.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L619.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L619, CType(19, Short))
        Me.L619.Location = New System.Drawing.Point(590, 232)
        Me.L619.MaxLength = 2
        Me.L619.Name = "L619"
        Me.L619.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L619.Size = New System.Drawing.Size(22, 20)
        Me.L619.TabIndex = 176
        '
        'L620
        '
        Me.L620.AcceptsReturn = True
        Me.L620.BackColor = System.Drawing.SystemColors.Window
        Me.L620.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L620.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L620, CType(20, Short))
        Me.L620.Location = New System.Drawing.Point(614, 232)
        Me.L620.MaxLength = 2
        Me.L620.Name = "L620"
        Me.L620.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L620.Size = New System.Drawing.Size(22, 20)
        Me.L620.TabIndex = 177
        '
        'L621
        '
        Me.L621.AcceptsReturn = True
        Me.L621.BackColor = System.Drawing.SystemColors.Window
        Me.L621.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L621.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L621, CType(21, Short))
        Me.L621.Location = New System.Drawing.Point(638, 232)
        Me.L621.MaxLength = 2
        Me.L621.Name = "L621"
        Me.L621.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L621.Size = New System.Drawing.Size(22, 20)
        Me.L621.TabIndex = 178
        '
        'L622
        '
        Me.L622.AcceptsReturn = True
        Me.L622.BackColor = System.Drawing.SystemColors.Window
        Me.L622.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L622.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L622, CType(22, Short))
        Me.L622.Location = New System.Drawing.Point(662, 232)
        Me.L622.MaxLength = 2
        Me.L622.Name = "L622"
        Me.L622.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L622.Size = New System.Drawing.Size(22, 20)
        Me.L622.TabIndex = 179
        '
        'L623
        '
        Me.L623.AcceptsReturn = True
        Me.L623.BackColor = System.Drawing.SystemColors.Window
        Me.L623.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L623.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L623, CType(23, Short))
        Me.L623.Location = New System.Drawing.Point(686, 232)
        Me.L623.MaxLength = 2
        Me.L623.Name = "L623"
        Me.L623.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L623.Size = New System.Drawing.Size(22, 20)
        Me.L623.TabIndex = 180
        '
        'L624
        '
        Me.L624.AcceptsReturn = True
        Me.L624.BackColor = System.Drawing.SystemColors.Window
        Me.L624.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L624.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L624, CType(24, Short))
        Me.L624.Location = New System.Drawing.Point(710, 232)
        Me.L624.MaxLength = 2
        Me.L624.Name = "L624"
        Me.L624.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L624.Size = New System.Drawing.Size(22, 20)
        Me.L624.TabIndex = 181
        '
        'L625
        '
        Me.L625.AcceptsReturn = True
        Me.L625.BackColor = System.Drawing.SystemColors.Window
        Me.L625.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L625.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L625, CType(25, Short))
        Me.L625.Location = New System.Drawing.Point(734, 232)
        Me.L625.MaxLength = 2
        Me.L625.Name = "L625"
        Me.L625.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L625.Size = New System.Drawing.Size(22, 20)
        Me.L625.TabIndex = 182
        '
        'L626
        '
        Me.L626.AcceptsReturn = True
        Me.L626.BackColor = System.Drawing.SystemColors.Window
        Me.L626.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L626.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L626, CType(26, Short))
        Me.L626.Location = New System.Drawing.Point(758, 232)
        Me.L626.MaxLength = 2
        Me.L626.Name = "L626"
        Me.L626.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L626.Size = New System.Drawing.Size(22, 20)
        Me.L626.TabIndex = 183
        '
        'L627
        '
        Me.L627.AcceptsReturn = True
        Me.L627.BackColor = System.Drawing.SystemColors.Window
        Me.L627.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L627.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L627, CType(27, Short))
        Me.L627.Location = New System.Drawing.Point(782, 232)
        Me.L627.MaxLength = 2
        Me.L627.Name = "L627"
        Me.L627.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L627.Size = New System.Drawing.Size(22, 20)
        Me.L627.TabIndex = 184
        '
        'L628
        '
        Me.L628.AcceptsReturn = True
        Me.L628.BackColor = System.Drawing.SystemColors.Window
        Me.L628.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L628.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L628, CType(28, Short))
        Me.L628.Location = New System.Drawing.Point(806, 232)
        Me.L628.MaxLength = 2
        Me.L628.Name = "L628"
        Me.L628.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L628.Size = New System.Drawing.Size(22, 20)
        Me.L628.TabIndex = 185
        '
        'L629
        '
        Me.L629.AcceptsReturn = True
        Me.L629.BackColor = System.Drawing.SystemColors.Window
        Me.L629.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L629.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L629, CType(29, Short))
        Me.L629.Location = New System.Drawing.Point(830, 232)
        Me.L629.MaxLength = 2
        Me.L629.Name = "L629"
        Me.L629.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L629.Size = New System.Drawing.Size(22, 20)
        Me.L629.TabIndex = 186
        '
        'L630
        '
        Me.L630.AcceptsReturn = True
        Me.L630.BackColor = System.Drawing.SystemColors.Window
        Me.L630.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L630.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L6.SetIndex(Me.L630, CType(30, Short))
        Me.L630.Location = New System.Drawing.Point(854, 232)
        Me.L630.MaxLength = 2
        Me.L630.Name = "L630"
        Me.L630.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L630.Size = New System.Drawing.Size(22, 20)
        Me.L630.TabIndex = 187
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 256)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(127, 18)
        Me.Lbl11.TabIndex = 275
        Me.Lbl11.Text = "Άδεια (*):"
        '
        'L70
        '
        Me.L70.AcceptsReturn = True
        Me.L70.BackColor = System.Drawing.SystemColors.Window
        Me.L70.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L70.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L70, CType(0, Short))
        Me.L70.Location = New System.Drawing.Point(134, 255)
        Me.L70.MaxLength = 1
        Me.L70.Name = "L70"
        Me.L70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L70.Size = New System.Drawing.Size(22, 20)
        Me.L70.TabIndex = 188
        '
        'L71
        '
        Me.L71.AcceptsReturn = True
        Me.L71.BackColor = System.Drawing.SystemColors.Window
        Me.L71.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L71.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L71, CType(1, Short))
        Me.L71.Location = New System.Drawing.Point(158, 255)
        Me.L71.MaxLength = 1
        Me.L71.Name = "L71"
        Me.L71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L71.Size = New System.Drawing.Size(22, 20)
        Me.L71.TabIndex = 189
        '
        'L72
        '
        Me.L72.AcceptsReturn = True
        Me.L72.BackColor = System.Drawing.SystemColors.Window
        Me.L72.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L72.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L72, CType(2, Short))
        Me.L72.Location = New System.Drawing.Point(182, 255)
        Me.L72.MaxLength = 1
        Me.L72.Name = "L72"
        Me.L72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L72.Size = New System.Drawing.Size(22, 20)
        Me.L72.TabIndex = 190
        '
        'L73
        '
        Me.L73.AcceptsReturn = True
        Me.L73.BackColor = System.Drawing.SystemColors.Window
        Me.L73.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L73.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L73, CType(3, Short))
        Me.L73.Location = New System.Drawing.Point(206, 255)
        Me.L73.MaxLength = 1
        Me.L73.Name = "L73"
        Me.L73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L73.Size = New System.Drawing.Size(22, 20)
        Me.L73.TabIndex = 191
        '
        'L74
        '
        Me.L74.AcceptsReturn = True
        Me.L74.BackColor = System.Drawing.SystemColors.Window
        Me.L74.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L74.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L74, CType(4, Short))
        Me.L74.Location = New System.Drawing.Point(230, 255)
        Me.L74.MaxLength = 1
        Me.L74.Name = "L74"
        Me.L74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L74.Size = New System.Drawing.Size(22, 20)
        Me.L74.TabIndex = 192
        '
        'L75
        '
        Me.L75.AcceptsReturn = True
        Me.L75.BackColor = System.Drawing.SystemColors.Window
        Me.L75.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L75.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L75, CType(5, Short))
        Me.L75.Location = New System.Drawing.Point(254, 255)
        Me.L75.MaxLength = 1
        Me.L75.Name = "L75"
        Me.L75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L75.Size = New System.Drawing.Size(22, 20)
        Me.L75.TabIndex = 193
        '
        'L76
        '
        Me.L76.AcceptsReturn = True
        Me.L76.BackColor = System.Drawing.SystemColors.Window
        Me.L76.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L76.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L76, CType(6, Short))
        Me.L76.Location = New System.Drawing.Point(278, 255)
        Me.L76.MaxLength = 1
        Me.L76.Name = "L76"
        Me.L76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L76.Size = New System.Drawing.Size(22, 20)
        Me.L76.TabIndex = 194
        '
        'L77
        '
        Me.L77.AcceptsReturn = True
        Me.L77.BackColor = System.Drawing.SystemColors.Window
        Me.L77.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L77.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L77, CType(7, Short))
        Me.L77.Location = New System.Drawing.Point(302, 255)
        Me.L77.MaxLength = 1
        Me.L77.Name = "L77"
        Me.L77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L77.Size = New System.Drawing.Size(22, 20)
        Me.L77.TabIndex = 195
        '
        'L78
        '
        Me.L78.AcceptsReturn = True
        Me.L78.BackColor = System.Drawing.SystemColors.Window
        Me.L78.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L78.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L78, CType(8, Short))
        Me.L78.Location = New System.Drawing.Point(326, 255)
        Me.L78.MaxLength = 1
        Me.L78.Name = "L78"
        Me.L78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L78.Size = New System.Drawing.Size(22, 20)
        Me.L78.TabIndex = 196
        '
        'L79
        '
        Me.L79.AcceptsReturn = True
        Me.L79.BackColor = System.Drawing.SystemColors.Window
        Me.L79.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L79.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L79, CType(9, Short))
        Me.L79.Location = New System.Drawing.Point(350, 255)
        Me.L79.MaxLength = 1
        Me.L79.Name = "L79"
        Me.L79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L79.Size = New System.Drawing.Size(22, 20)
        Me.L79.TabIndex = 197
        '
        'L710
        '
        Me.L710.AcceptsReturn = True
        Me.L710.BackColor = System.Drawing.SystemColors.Window
        Me.L710.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L710.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L710, CType(10, Short))
        Me.L710.Location = New System.Drawing.Point(374, 255)
        Me.L710.MaxLength = 1
        Me.L710.Name = "L710"
        Me.L710.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L710.Size = New System.Drawing.Size(22, 20)
        Me.L710.TabIndex = 198
        '
        'L711
        '
        Me.L711.AcceptsReturn = True
        Me.L711.BackColor = System.Drawing.SystemColors.Window
        Me.L711.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L711.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L711, CType(11, Short))
        Me.L711.Location = New System.Drawing.Point(398, 255)
        Me.L711.MaxLength = 1
        Me.L711.Name = "L711"
        Me.L711.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L711.Size = New System.Drawing.Size(22, 20)
        Me.L711.TabIndex = 199
        '
        'L712
        '
        Me.L712.AcceptsReturn = True
        Me.L712.BackColor = System.Drawing.SystemColors.Window
        Me.L712.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L712.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L712, CType(12, Short))
        Me.L712.Location = New System.Drawing.Point(422, 255)
        Me.L712.MaxLength = 1
        Me.L712.Name = "L712"
        Me.L712.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L712.Size = New System.Drawing.Size(22, 20)
        Me.L712.TabIndex = 200
        '
        'L713
        '
        Me.L713.AcceptsReturn = True
        Me.L713.BackColor = System.Drawing.SystemColors.Window
        Me.L713.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L713.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L713, CType(13, Short))
        Me.L713.Location = New System.Drawing.Point(446, 255)
        Me.L713.MaxLength = 1
        Me.L713.Name = "L713"
        Me.L713.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L713.Size = New System.Drawing.Size(22, 20)
        Me.L713.TabIndex = 201
        '
        'L714
        '
        Me.L714.AcceptsReturn = True
        Me.L714.BackColor = System.Drawing.SystemColors.Window
        Me.L714.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L714.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L714, CType(14, Short))
        Me.L714.Location = New System.Drawing.Point(470, 255)
        Me.L714.MaxLength = 1
        Me.L714.Name = "L714"
        Me.L714.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L714.Size = New System.Drawing.Size(22, 20)
        Me.L714.TabIndex = 202
        '
        'L715
        '
        Me.L715.AcceptsReturn = True
        Me.L715.BackColor = System.Drawing.SystemColors.Window
        Me.L715.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L715.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L715, CType(15, Short))
        Me.L715.Location = New System.Drawing.Point(494, 255)
        Me.L715.MaxLength = 1
        Me.L715.Name = "L715"
        Me.L715.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L715.Size = New System.Drawing.Size(22, 20)
        Me.L715.TabIndex = 203
        '
        'L716
        '
        Me.L716.AcceptsReturn = True
        Me.L716.BackColor = System.Drawing.SystemColors.Window
        Me.L716.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L716.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L716, CType(16, Short))
        Me.L716.Location = New System.Drawing.Point(518, 255)
        Me.L716.MaxLength = 1
        Me.L716.Name = "L716"
        Me.L716.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L716.Size = New System.Drawing.Size(22, 20)
        Me.L716.TabIndex = 204
        '
        'L717
        '
        Me.L717.AcceptsReturn = True
        Me.L717.BackColor = System.Drawing.SystemColors.Window
        Me.L717.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L717.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L717, CType(17, Short))
        Me.L717.Location = New System.Drawing.Point(542, 255)
        Me.L717.MaxLength = 1
        Me.L717.Name = "L717"
        Me.L717.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L717.Size = New System.Drawing.Size(22, 20)
        Me.L717.TabIndex = 205
        '
        'L718
        '
        Me.L718.AcceptsReturn = True
        Me.L718.BackColor = System.Drawing.SystemColors.Window
        Me.L718.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L718.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L718, CType(18, Short))
        Me.L718.Location = New System.Drawing.Point(566, 255)
        Me.L718.MaxLength = 1
        Me.L718.Name = "L718"
        Me.L718.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L718.Size = New System.Drawing.Size(22, 20)
        Me.L718.TabIndex = 206
        '
        'L719
        '
        Me.L719.AcceptsReturn = True
        Me.L719.BackColor = System.Drawing.SystemColors.Window
        Me.L719.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L719.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L719, CType(19, Short))
        Me.L719.Location = New System.Drawing.Point(590, 255)
        Me.L719.MaxLength = 1
        Me.L719.Name = "L719"
        Me.L719.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L719.Size = New System.Drawing.Size(22, 20)
        Me.L719.TabIndex = 207
        '
        'L720
        '
        Me.L720.AcceptsReturn = True
        Me.L720.BackColor = System.Drawing.SystemColors.Window
        Me.L720.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L720.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L720, CType(20, Short))
        Me.L720.Location = New System.Drawing.Point(614, 255)
        Me.L720.MaxLength = 1
        Me.L720.Name = "L720"
        Me.L720.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L720.Size = New System.Drawing.Size(22, 20)
        Me.L720.TabIndex = 208
        '
        'L721
        '
        Me.L721.AcceptsReturn = True
        Me.L721.BackColor = System.Drawing.SystemColors.Window
        Me.L721.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L721.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L721, CType(21, Short))
        Me.L721.Location = New System.Drawing.Point(638, 255)
        Me.L721.MaxLength = 1
        Me.L721.Name = "L721"
        Me.L721.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L721.Size = New System.Drawing.Size(22, 20)
        Me.L721.TabIndex = 209
        '
        'L722
        '
        Me.L722.AcceptsReturn = True
        Me.L722.BackColor = System.Drawing.SystemColors.Window
        Me.L722.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L722.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L722, CType(22, Short))
        Me.L722.Location = New System.Drawing.Point(662, 255)
        Me.L722.MaxLength = 1
        Me.L722.Name = "L722"
        Me.L722.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L722.Size = New System.Drawing.Size(22, 20)
        Me.L722.TabIndex = 210
        '
        'L723
        '
        Me.L723.AcceptsReturn = True
        Me.L723.BackColor = System.Drawing.SystemColors.Window
        Me.L723.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L723.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L723, CType(23, Short))
        Me.L723.Location = New System.Drawing.Point(686, 255)
        Me.L723.MaxLength = 1
        Me.L723.Name = "L723"
        Me.L723.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L723.Size = New System.Drawing.Size(22, 20)
        Me.L723.TabIndex = 211
        '
        'L724
        '
        Me.L724.AcceptsReturn = True
        Me.L724.BackColor = System.Drawing.SystemColors.Window
        Me.L724.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L724.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L724, CType(24, Short))
        Me.L724.Location = New System.Drawing.Point(710, 255)
        Me.L724.MaxLength = 1
        Me.L724.Name = "L724"
        Me.L724.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L724.Size = New System.Drawing.Size(22, 20)
        Me.L724.TabIndex = 212
        '
        'L725
        '
        Me.L725.AcceptsReturn = True
        Me.L725.BackColor = System.Drawing.SystemColors.Window
        Me.L725.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L725.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L725, CType(25, Short))
        Me.L725.Location = New System.Drawing.Point(734, 255)
        Me.L725.MaxLength = 1
        Me.L725.Name = "L725"
        Me.L725.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L725.Size = New System.Drawing.Size(22, 20)
        Me.L725.TabIndex = 213
        '
        'L726
        '
        Me.L726.AcceptsReturn = True
        Me.L726.BackColor = System.Drawing.SystemColors.Window
        Me.L726.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L726.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L726, CType(26, Short))
        Me.L726.Location = New System.Drawing.Point(758, 255)
        Me.L726.MaxLength = 1
        Me.L726.Name = "L726"
        Me.L726.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L726.Size = New System.Drawing.Size(22, 20)
        Me.L726.TabIndex = 214
        '
        'L727
        '
        Me.L727.AcceptsReturn = True
        Me.L727.BackColor = System.Drawing.SystemColors.Window
        Me.L727.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L727.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L727, CType(27, Short))
        Me.L727.Location = New System.Drawing.Point(782, 255)
        Me.L727.MaxLength = 1
        Me.L727.Name = "L727"
        Me.L727.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L727.Size = New System.Drawing.Size(22, 20)
        Me.L727.TabIndex = 215
        '
        'L728
        '
        Me.L728.AcceptsReturn = True
        Me.L728.BackColor = System.Drawing.SystemColors.Window
        Me.L728.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L728.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L728, CType(28, Short))
        Me.L728.Location = New System.Drawing.Point(806, 255)
        Me.L728.MaxLength = 1
        Me.L728.Name = "L728"
        Me.L728.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L728.Size = New System.Drawing.Size(22, 20)
        Me.L728.TabIndex = 216
        '
        'L729
        '
        Me.L729.AcceptsReturn = True
        Me.L729.BackColor = System.Drawing.SystemColors.Window
        Me.L729.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L729.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L729, CType(29, Short))
        Me.L729.Location = New System.Drawing.Point(830, 255)
        Me.L729.MaxLength = 1
        Me.L729.Name = "L729"
        Me.L729.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L729.Size = New System.Drawing.Size(22, 20)
        Me.L729.TabIndex = 217
        '
        'L730
        '
        Me.L730.AcceptsReturn = True
        Me.L730.BackColor = System.Drawing.SystemColors.Window
        Me.L730.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L730.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L7.SetIndex(Me.L730, CType(30, Short))
        Me.L730.Location = New System.Drawing.Point(854, 255)
        Me.L730.MaxLength = 1
        Me.L730.Name = "L730"
        Me.L730.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L730.Size = New System.Drawing.Size(22, 20)
        Me.L730.TabIndex = 218
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 279)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(127, 18)
        Me.Lbl12.TabIndex = 276
        Me.Lbl12.Text = "Αργία (*):"
        '
        'L80
        '
        Me.L80.AcceptsReturn = True
        Me.L80.BackColor = System.Drawing.SystemColors.Window
        Me.L80.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L80.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L80, CType(0, Short))
        Me.L80.Location = New System.Drawing.Point(134, 278)
        Me.L80.MaxLength = 1
        Me.L80.Name = "L80"
        Me.L80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L80.Size = New System.Drawing.Size(22, 20)
        Me.L80.TabIndex = 219
        '
        'L81
        '
        Me.L81.AcceptsReturn = True
        Me.L81.BackColor = System.Drawing.SystemColors.Window
        Me.L81.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L81.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L81, CType(1, Short))
        Me.L81.Location = New System.Drawing.Point(158, 278)
        Me.L81.MaxLength = 1
        Me.L81.Name = "L81"
        Me.L81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L81.Size = New System.Drawing.Size(22, 20)
        Me.L81.TabIndex = 220
        '
        'L82
        '
        Me.L82.AcceptsReturn = True
        Me.L82.BackColor = System.Drawing.SystemColors.Window
        Me.L82.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L82.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L82, CType(2, Short))
        Me.L82.Location = New System.Drawing.Point(182, 278)
        Me.L82.MaxLength = 1
        Me.L82.Name = "L82"
        Me.L82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L82.Size = New System.Drawing.Size(22, 20)
        Me.L82.TabIndex = 221
        '
        'L83
        '
        Me.L83.AcceptsReturn = True
        Me.L83.BackColor = System.Drawing.SystemColors.Window
        Me.L83.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L83.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L83, CType(3, Short))
        Me.L83.Location = New System.Drawing.Point(206, 278)
        Me.L83.MaxLength = 1
        Me.L83.Name = "L83"
        Me.L83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L83.Size = New System.Drawing.Size(22, 20)
        Me.L83.TabIndex = 222
        '
        'L84
        '
        Me.L84.AcceptsReturn = True
        Me.L84.BackColor = System.Drawing.SystemColors.Window
        Me.L84.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L84.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L84, CType(4, Short))
        Me.L84.Location = New System.Drawing.Point(230, 278)
        Me.L84.MaxLength = 1
        Me.L84.Name = "L84"
        Me.L84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L84.Size = New System.Drawing.Size(22, 20)
        Me.L84.TabIndex = 223
        '
        'L85
        '
        Me.L85.AcceptsReturn = True
        Me.L85.BackColor = System.Drawing.SystemColors.Window
        Me.L85.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L85.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L85, CType(5, Short))
        Me.L85.Location = New System.Drawing.Point(254, 278)
        Me.L85.MaxLength = 1
        Me.L85.Name = "L85"
        Me.L85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L85.Size = New System.Drawing.Size(22, 20)
        Me.L85.TabIndex = 224
        '
        'L86
        '
        Me.L86.AcceptsReturn = True
        Me.L86.BackColor = System.Drawing.SystemColors.Window
        Me.L86.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L86.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L86, CType(6, Short))
        Me.L86.Location = New System.Drawing.Point(278, 278)
        Me.L86.MaxLength = 1
        Me.L86.Name = "L86"
        Me.L86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L86.Size = New System.Drawing.Size(22, 20)
        Me.L86.TabIndex = 225
        '
        'L87
        '
        Me.L87.AcceptsReturn = True
        Me.L87.BackColor = System.Drawing.SystemColors.Window
        Me.L87.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L87.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L87, CType(7, Short))
        Me.L87.Location = New System.Drawing.Point(302, 278)
        Me.L87.MaxLength = 1
        Me.L87.Name = "L87"
        Me.L87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L87.Size = New System.Drawing.Size(22, 20)
        Me.L87.TabIndex = 226
        '
        'L88
        '
        Me.L88.AcceptsReturn = True
        Me.L88.BackColor = System.Drawing.SystemColors.Window
        Me.L88.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L88.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L88, CType(8, Short))
        Me.L88.Location = New System.Drawing.Point(326, 278)
        Me.L88.MaxLength = 1
        Me.L88.Name = "L88"
        Me.L88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L88.Size = New System.Drawing.Size(22, 20)
        Me.L88.TabIndex = 227
        '
        'L89
        '
        Me.L89.AcceptsReturn = True
        Me.L89.BackColor = System.Drawing.SystemColors.Window
        Me.L89.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L89.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L89, CType(9, Short))
        Me.L89.Location = New System.Drawing.Point(350, 278)
        Me.L89.MaxLength = 1
        Me.L89.Name = "L89"
        Me.L89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L89.Size = New System.Drawing.Size(22, 20)
        Me.L89.TabIndex = 228
        '
        'L810
        '
        Me.L810.AcceptsReturn = True
        Me.L810.BackColor = System.Drawing.SystemColors.Window
        Me.L810.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L810.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L810, CType(10, Short))
        Me.L810.Location = New System.Drawing.Point(374, 278)
        Me.L810.MaxLength = 1
        Me.L810.Name = "L810"
        Me.L810.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L810.Size = New System.Drawing.Size(22, 20)
        Me.L810.TabIndex = 229
        '
        'L811
        '
        Me.L811.AcceptsReturn = True
        Me.L811.BackColor = System.Drawing.SystemColors.Window
        Me.L811.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L811.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L811, CType(11, Short))
        Me.L811.Location = New System.Drawing.Point(398, 278)
        Me.L811.MaxLength = 1
        Me.L811.Name = "L811"
        Me.L811.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L811.Size = New System.Drawing.Size(22, 20)
        Me.L811.TabIndex = 230
        '
        'L812
        '
        Me.L812.AcceptsReturn = True
        Me.L812.BackColor = System.Drawing.SystemColors.Window
        Me.L812.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L812.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L812, CType(12, Short))
        Me.L812.Location = New System.Drawing.Point(422, 278)
        Me.L812.MaxLength = 1
        Me.L812.Name = "L812"
        Me.L812.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L812.Size = New System.Drawing.Size(22, 20)
        Me.L812.TabIndex = 231
        '
        'L813
        '
        Me.L813.AcceptsReturn = True
        Me.L813.BackColor = System.Drawing.SystemColors.Window
        Me.L813.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L813.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L813, CType(13, Short))
        Me.L813.Location = New System.Drawing.Point(446, 278)
        Me.L813.MaxLength = 1
        Me.L813.Name = "L813"
        Me.L813.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L813.Size = New System.Drawing.Size(22, 20)
        Me.L813.TabIndex = 232
        '
        'L814
        '
        Me.L814.AcceptsReturn = True
        Me.L814.BackColor = System.Drawing.SystemColors.Window
        Me.L814.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L814.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L814, CType(14, Short))
        Me.L814.Location = New System.Drawing.Point(470, 278)
        Me.L814.MaxLength = 1
        Me.L814.Name = "L814"
        Me.L814.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L814.Size = New System.Drawing.Size(22, 20)
        Me.L814.TabIndex = 233
        '
        'L815
        '
        Me.L815.AcceptsReturn = True
        Me.L815.BackColor = System.Drawing.SystemColors.Window
        Me.L815.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L815.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L815, CType(15, Short))
        Me.L815.Location = New System.Drawing.Point(494, 278)
        Me.L815.MaxLength = 1
        Me.L815.Name = "L815"
        Me.L815.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L815.Size = New System.Drawing.Size(22, 20)
        Me.L815.TabIndex = 234
        '
        'L816
        '
        Me.L816.AcceptsReturn = True
        Me.L816.BackColor = System.Drawing.SystemColors.Window
        Me.L816.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L816.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L816, CType(16, Short))
        Me.L816.Location = New System.Drawing.Point(518, 278)
        Me.L816.MaxLength = 1
        Me.L816.Name = "L816"
        Me.L816.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L816.Size = New System.Drawing.Size(22, 20)
        Me.L816.TabIndex = 235
        '
        'L817
        '
        Me.L817.AcceptsReturn = True
        Me.L817.BackColor = System.Drawing.SystemColors.Window
        Me.L817.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L817.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L817, CType(17, Short))
        Me.L817.Location = New System.Drawing.Point(542, 278)
        Me.L817.MaxLength = 1
        Me.L817.Name = "L817"
        Me.L817.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L817.Size = New System.Drawing.Size(22, 20)
        Me.L817.TabIndex = 236
        '
        'L818
        '
        Me.L818.AcceptsReturn = True
        Me.L818.BackColor = System.Drawing.SystemColors.Window
        Me.L818.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L818.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L818, CType(18, Short))
        Me.L818.Location = New System.Drawing.Point(566, 278)
        Me.L818.MaxLength = 1
        Me.L818.Name = "L818"
        Me.L818.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L818.Size = New System.Drawing.Size(22, 20)
        Me.L818.TabIndex = 237
        '
        'L819
        '
        Me.L819.AcceptsReturn = True
        Me.L819.BackColor = System.Drawing.SystemColors.Window
        Me.L819.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L819.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L819, CType(19, Short))
        Me.L819.Location = New System.Drawing.Point(590, 278)
        Me.L819.MaxLength = 1
        Me.L819.Name = "L819"
        Me.L819.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L819.Size = New System.Drawing.Size(22, 20)
        Me.L819.TabIndex = 238
        '
        'L820
        '
        Me.L820.AcceptsReturn = True
        Me.L820.BackColor = System.Drawing.SystemColors.Window
        Me.L820.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L820.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L820, CType(20, Short))
        Me.L820.Location = New System.Drawing.Point(614, 278)
        Me.L820.MaxLength = 1
        Me.L820.Name = "L820"
        Me.L820.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L820.Size = New System.Drawing.Size(22, 20)
        Me.L820.TabIndex = 239
        '
        'L821
        '
        Me.L821.AcceptsReturn = True
        Me.L821.BackColor = System.Drawing.SystemColors.Window
        Me.L821.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L821.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L821, CType(21, Short))
        Me.L821.Location = New System.Drawing.Point(638, 278)
        Me.L821.MaxLength = 1
        Me.L821.Name = "L821"
        Me.L821.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L821.Size = New System.Drawing.Size(22, 20)
        Me.L821.TabIndex = 240
        '
        'L822
        '
        Me.L822.AcceptsReturn = True
        Me.L822.BackColor = System.Drawing.SystemColors.Window
        Me.L822.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L822.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L822, CType(22, Short))
        Me.L822.Location = New System.Drawing.Point(662, 278)
        Me.L822.MaxLength = 1
        Me.L822.Name = "L822"
        Me.L822.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L822.Size = New System.Drawing.Size(22, 20)
        Me.L822.TabIndex = 241
        '
        'L823
        '
        Me.L823.AcceptsReturn = True
        Me.L823.BackColor = System.Drawing.SystemColors.Window
        Me.L823.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L823.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L823, CType(23, Short))
        Me.L823.Location = New System.Drawing.Point(686, 278)
        Me.L823.MaxLength = 1
        Me.L823.Name = "L823"
        Me.L823.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L823.Size = New System.Drawing.Size(22, 20)
        Me.L823.TabIndex = 242
        '
        'L824
        '
        Me.L824.AcceptsReturn = True
        Me.L824.BackColor = System.Drawing.SystemColors.Window
        Me.L824.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L824.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L824, CType(24, Short))
        Me.L824.Location = New System.Drawing.Point(710, 278)
        Me.L824.MaxLength = 1
        Me.L824.Name = "L824"
        Me.L824.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L824.Size = New System.Drawing.Size(22, 20)
        Me.L824.TabIndex = 243
        '
        'L825
        '
        Me.L825.AcceptsReturn = True
        Me.L825.BackColor = System.Drawing.SystemColors.Window
        Me.L825.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L825.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L825, CType(25, Short))
        Me.L825.Location = New System.Drawing.Point(734, 278)
        Me.L825.MaxLength = 1
        Me.L825.Name = "L825"
        Me.L825.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L825.Size = New System.Drawing.Size(22, 20)
        Me.L825.TabIndex = 244
        '
        'L826
        '
        Me.L826.AcceptsReturn = True
        Me.L826.BackColor = System.Drawing.SystemColors.Window
        Me.L826.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L826.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L826, CType(26, Short))
        Me.L826.Location = New System.Drawing.Point(758, 278)
        Me.L826.MaxLength = 1
        Me.L826.Name = "L826"
        Me.L826.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L826.Size = New System.Drawing.Size(22, 20)
        Me.L826.TabIndex = 245
        '
        'L827
        '
        Me.L827.AcceptsReturn = True
        Me.L827.BackColor = System.Drawing.SystemColors.Window
        Me.L827.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L827.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L827, CType(27, Short))
        Me.L827.Location = New System.Drawing.Point(782, 278)
        Me.L827.MaxLength = 1
        Me.L827.Name = "L827"
        Me.L827.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L827.Size = New System.Drawing.Size(22, 20)
        Me.L827.TabIndex = 246
        '
        'L828
        '
        Me.L828.AcceptsReturn = True
        Me.L828.BackColor = System.Drawing.SystemColors.Window
        Me.L828.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L828.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L828, CType(28, Short))
        Me.L828.Location = New System.Drawing.Point(806, 278)
        Me.L828.MaxLength = 1
        Me.L828.Name = "L828"
        Me.L828.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L828.Size = New System.Drawing.Size(22, 20)
        Me.L828.TabIndex = 247
        '
        'L829
        '
        Me.L829.AcceptsReturn = True
        Me.L829.BackColor = System.Drawing.SystemColors.Window
        Me.L829.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L829.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L829, CType(29, Short))
        Me.L829.Location = New System.Drawing.Point(830, 278)
        Me.L829.MaxLength = 1
        Me.L829.Name = "L829"
        Me.L829.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L829.Size = New System.Drawing.Size(22, 20)
        Me.L829.TabIndex = 248
        '
        'L830
        '
        Me.L830.AcceptsReturn = True
        Me.L830.BackColor = System.Drawing.SystemColors.Window
        Me.L830.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.L830.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L8.SetIndex(Me.L830, CType(30, Short))
        Me.L830.Location = New System.Drawing.Point(854, 278)
        Me.L830.MaxLength = 1
        Me.L830.Name = "L830"
        Me.L830.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L830.Size = New System.Drawing.Size(22, 20)
        Me.L830.TabIndex = 249
        '
        'EggPlhkt
        '
        Me.EggPlhkt.BackColor = System.Drawing.SystemColors.Control
        Me.EggPlhkt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EggPlhkt.Cursor = System.Windows.Forms.Cursors.Default
        Me.EggPlhkt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EggPlhkt.Location = New System.Drawing.Point(6, 305)
        Me.EggPlhkt.Name = "EggPlhkt"
        Me.EggPlhkt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EggPlhkt.Size = New System.Drawing.Size(420, 20)
        Me.EggPlhkt.TabIndex = 256
        Me.EggPlhkt.Text = "Αποθήκευση με Επόμενος / Προηγούμενος"
        Me.EggPlhkt.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(6, 331)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(88, 24)
        Me.SaveBut.TabIndex = 277
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Αποθήκευση και έξοδος (F10)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(94, 331)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(88, 24)
        Me.DelBut.TabIndex = 278
        Me.DelBut.Text = "Διαγραφή"
        Me.ToolTip1.SetToolTip(Me.DelBut, "Διαγραφή (F1)")
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'PrevBut
        '
        Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrevBut.Location = New System.Drawing.Point(182, 331)
        Me.PrevBut.Name = "PrevBut"
        Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrevBut.Size = New System.Drawing.Size(88, 24)
        Me.PrevBut.TabIndex = 279
        Me.PrevBut.Text = "Προηγ."
        Me.ToolTip1.SetToolTip(Me.PrevBut, "Προηγούμενος εργαζόμενος (PgUp)")
        Me.PrevBut.UseVisualStyleBackColor = False
        '
        'NextBut
        '
        Me.NextBut.BackColor = System.Drawing.SystemColors.Control
        Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NextBut.Location = New System.Drawing.Point(270, 331)
        Me.NextBut.Name = "NextBut"
        Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NextBut.Size = New System.Drawing.Size(88, 24)
        Me.NextBut.TabIndex = 280
        Me.NextBut.Text = "Επόμενος"
        Me.ToolTip1.SetToolTip(Me.NextBut, "Επόμενος εργαζόμενος (PgDn)")
        Me.NextBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(358, 331)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(88, 24)
        Me.ExitBut.TabIndex = 281
        Me.ExitBut.Text = "Έξοδος"
        Me.ToolTip1.SetToolTip(Me.ExitBut, "Έξοδος (Esc)")
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.BackColor = System.Drawing.SystemColors.Control
        Me.HlpImg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.HlpImg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HlpImg.Location = New System.Drawing.Point(906, 333)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HlpImg.Size = New System.Drawing.Size(20, 20)
        Me.HlpImg.TabIndex = 282
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'QuanetiaKat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(954, 359)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Ecode)
        Me.Controls.Add(Me.Find)
        Me.Controls.Add(Me.Eepon)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.L10)
        Me.Controls.Add(Me.L11)
        Me.Controls.Add(Me.L12)
        Me.Controls.Add(Me.L13)
        Me.Controls.Add(Me.L14)
        Me.Controls.Add(Me.L15)
        Me.Controls.Add(Me.L16)
        Me.Controls.Add(Me.L17)
        Me.Controls.Add(Me.L18)
        Me.Controls.Add(Me.L19)
        Me.Controls.Add(Me.L110)
        Me.Controls.Add(Me.L111)
        Me.Controls.Add(Me.L112)
        Me.Controls.Add(Me.L113)
        Me.Controls.Add(Me.L114)
        Me.Controls.Add(Me.L115)
        Me.Controls.Add(Me.L116)
        Me.Controls.Add(Me.L117)
        Me.Controls.Add(Me.L118)
        Me.Controls.Add(Me.L119)
        Me.Controls.Add(Me.L120)
        Me.Controls.Add(Me.L121)
        Me.Controls.Add(Me.L122)
        Me.Controls.Add(Me.L123)
        Me.Controls.Add(Me.L124)
        Me.Controls.Add(Me.L125)
        Me.Controls.Add(Me.L126)
        Me.Controls.Add(Me.L127)
        Me.Controls.Add(Me.L128)
        Me.Controls.Add(Me.L129)
        Me.Controls.Add(Me.L130)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.L20)
        Me.Controls.Add(Me.L21)
        Me.Controls.Add(Me.L22)
        Me.Controls.Add(Me.L23)
        Me.Controls.Add(Me.L24)
        Me.Controls.Add(Me.L25)
        Me.Controls.Add(Me.L26)
        Me.Controls.Add(Me.L27)
        Me.Controls.Add(Me.L28)
        Me.Controls.Add(Me.L29)
        Me.Controls.Add(Me.L210)
        Me.Controls.Add(Me.L211)
        Me.Controls.Add(Me.L212)
        Me.Controls.Add(Me.L213)
        Me.Controls.Add(Me.L214)
        Me.Controls.Add(Me.L215)
        Me.Controls.Add(Me.L216)
        Me.Controls.Add(Me.L217)
        Me.Controls.Add(Me.L218)
        Me.Controls.Add(Me.L219)
        Me.Controls.Add(Me.L220)
        Me.Controls.Add(Me.L221)
        Me.Controls.Add(Me.L222)
        Me.Controls.Add(Me.L223)
        Me.Controls.Add(Me.L224)
        Me.Controls.Add(Me.L225)
        Me.Controls.Add(Me.L226)
        Me.Controls.Add(Me.L227)
        Me.Controls.Add(Me.L228)
        Me.Controls.Add(Me.L229)
        Me.Controls.Add(Me.L230)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.L30)
        Me.Controls.Add(Me.L31)
        Me.Controls.Add(Me.L32)
        Me.Controls.Add(Me.L33)
        Me.Controls.Add(Me.L34)
        Me.Controls.Add(Me.L35)
        Me.Controls.Add(Me.L36)
        Me.Controls.Add(Me.L37)
        Me.Controls.Add(Me.L38)
        Me.Controls.Add(Me.L39)
        Me.Controls.Add(Me.L310)
        Me.Controls.Add(Me.L311)
        Me.Controls.Add(Me.L312)
        Me.Controls.Add(Me.L313)
        Me.Controls.Add(Me.L314)
        Me.Controls.Add(Me.L315)
        Me.Controls.Add(Me.L316)
        Me.Controls.Add(Me.L317)
        Me.Controls.Add(Me.L318)
        Me.Controls.Add(Me.L319)
        Me.Controls.Add(Me.L320)
        Me.Controls.Add(Me.L321)
        Me.Controls.Add(Me.L322)
        Me.Controls.Add(Me.L323)
        Me.Controls.Add(Me.L324)
        Me.Controls.Add(Me.L325)
        Me.Controls.Add(Me.L326)
        Me.Controls.Add(Me.L327)
        Me.Controls.Add(Me.L328)
        Me.Controls.Add(Me.L329)
        Me.Controls.Add(Me.L330)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.L40)
        Me.Controls.Add(Me.L41)
        Me.Controls.Add(Me.L42)
        Me.Controls.Add(Me.L43)
        Me.Controls.Add(Me.L44)
        Me.Controls.Add(Me.L45)
        Me.Controls.Add(Me.L46)
        Me.Controls.Add(Me.L47)
        Me.Controls.Add(Me.L48)
        Me.Controls.Add(Me.L49)
        Me.Controls.Add(Me.L410)
        Me.Controls.Add(Me.L411)
        Me.Controls.Add(Me.L412)
        Me.Controls.Add(Me.L413)
        Me.Controls.Add(Me.L414)
        Me.Controls.Add(Me.L415)
        Me.Controls.Add(Me.L416)
        Me.Controls.Add(Me.L417)
        Me.Controls.Add(Me.L418)
        Me.Controls.Add(Me.L419)
        Me.Controls.Add(Me.L420)
        Me.Controls.Add(Me.L421)
        Me.Controls.Add(Me.L422)
        Me.Controls.Add(Me.L423)
        Me.Controls.Add(Me.L424)
        Me.Controls.Add(Me.L425)
        Me.Controls.Add(Me.L426)
        Me.Controls.Add(Me.L427)
        Me.Controls.Add(Me.L428)
        Me.Controls.Add(Me.L429)
        Me.Controls.Add(Me.L430)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.L50)
        Me.Controls.Add(Me.L51)
        Me.Controls.Add(Me.L52)
        Me.Controls.Add(Me.L53)
        Me.Controls.Add(Me.L54)
        Me.Controls.Add(Me.L55)
        Me.Controls.Add(Me.L56)
        Me.Controls.Add(Me.L57)
        Me.Controls.Add(Me.L58)
        Me.Controls.Add(Me.L59)
        Me.Controls.Add(Me.L510)
        Me.Controls.Add(Me.L511)
        Me.Controls.Add(Me.L512)
        Me.Controls.Add(Me.L513)
        Me.Controls.Add(Me.L514)
        Me.Controls.Add(Me.L515)
        Me.Controls.Add(Me.L516)
        Me.Controls.Add(Me.L517)
        Me.Controls.Add(Me.L518)
        Me.Controls.Add(Me.L519)
        Me.Controls.Add(Me.L520)
        Me.Controls.Add(Me.L521)
        Me.Controls.Add(Me.L522)
        Me.Controls.Add(Me.L523)
        Me.Controls.Add(Me.L524)
        Me.Controls.Add(Me.L525)
        Me.Controls.Add(Me.L526)
        Me.Controls.Add(Me.L527)
        Me.Controls.Add(Me.L528)
        Me.Controls.Add(Me.L529)
        Me.Controls.Add(Me.L530)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.L60)
        Me.Controls.Add(Me.L61)
        Me.Controls.Add(Me.L62)
        Me.Controls.Add(Me.L63)
        Me.Controls.Add(Me.L64)
        Me.Controls.Add(Me.L65)
        Me.Controls.Add(Me.L66)
        Me.Controls.Add(Me.L67)
        Me.Controls.Add(Me.L68)
        Me.Controls.Add(Me.L69)
        Me.Controls.Add(Me.L610)
        Me.Controls.Add(Me.L611)
        Me.Controls.Add(Me.L612)
        Me.Controls.Add(Me.L613)
        Me.Controls.Add(Me.L614)
        Me.Controls.Add(Me.L615)
        Me.Controls.Add(Me.L616)
        Me.Controls.Add(Me.L617)
        Me.Controls.Add(Me.L618)
        Me.Controls.Add(Me.L619)
        Me.Controls.Add(Me.L620)
        Me.Controls.Add(Me.L621)
        Me.Controls.Add(Me.L622)
        Me.Controls.Add(Me.L623)
        Me.Controls.Add(Me.L624)
        Me.Controls.Add(Me.L625)
        Me.Controls.Add(Me.L626)
        Me.Controls.Add(Me.L627)
        Me.Controls.Add(Me.L628)
        Me.Controls.Add(Me.L629)
        Me.Controls.Add(Me.L630)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.L70)
        Me.Controls.Add(Me.L71)
        Me.Controls.Add(Me.L72)
        Me.Controls.Add(Me.L73)
        Me.Controls.Add(Me.L74)
        Me.Controls.Add(Me.L75)
        Me.Controls.Add(Me.L76)
        Me.Controls.Add(Me.L77)
        Me.Controls.Add(Me.L78)
        Me.Controls.Add(Me.L79)
        Me.Controls.Add(Me.L710)
        Me.Controls.Add(Me.L711)
        Me.Controls.Add(Me.L712)
        Me.Controls.Add(Me.L713)
        Me.Controls.Add(Me.L714)
        Me.Controls.Add(Me.L715)
        Me.Controls.Add(Me.L716)
        Me.Controls.Add(Me.L717)
        Me.Controls.Add(Me.L718)
        Me.Controls.Add(Me.L719)
        Me.Controls.Add(Me.L720)
        Me.Controls.Add(Me.L721)
        Me.Controls.Add(Me.L722)
        Me.Controls.Add(Me.L723)
        Me.Controls.Add(Me.L724)
        Me.Controls.Add(Me.L725)
        Me.Controls.Add(Me.L726)
        Me.Controls.Add(Me.L727)
        Me.Controls.Add(Me.L728)
        Me.Controls.Add(Me.L729)
        Me.Controls.Add(Me.L730)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.L80)
        Me.Controls.Add(Me.L81)
        Me.Controls.Add(Me.L82)
        Me.Controls.Add(Me.L83)
        Me.Controls.Add(Me.L84)
        Me.Controls.Add(Me.L85)
        Me.Controls.Add(Me.L86)
        Me.Controls.Add(Me.L87)
        Me.Controls.Add(Me.L88)
        Me.Controls.Add(Me.L89)
        Me.Controls.Add(Me.L810)
        Me.Controls.Add(Me.L811)
        Me.Controls.Add(Me.L812)
        Me.Controls.Add(Me.L813)
        Me.Controls.Add(Me.L814)
        Me.Controls.Add(Me.L815)
        Me.Controls.Add(Me.L816)
        Me.Controls.Add(Me.L817)
        Me.Controls.Add(Me.L818)
        Me.Controls.Add(Me.L819)
        Me.Controls.Add(Me.L820)
        Me.Controls.Add(Me.L821)
        Me.Controls.Add(Me.L822)
        Me.Controls.Add(Me.L823)
        Me.Controls.Add(Me.L824)
        Me.Controls.Add(Me.L825)
        Me.Controls.Add(Me.L826)
        Me.Controls.Add(Me.L827)
        Me.Controls.Add(Me.L828)
        Me.Controls.Add(Me.L829)
        Me.Controls.Add(Me.L830)
        Me.Controls.Add(Me.EggPlhkt)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.DelBut)
        Me.Controls.Add(Me.PrevBut)
        Me.Controls.Add(Me.NextBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.HlpImg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "QuanetiaKat"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Πρόγραμμα Ωρών Εργασίας"
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.L8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
