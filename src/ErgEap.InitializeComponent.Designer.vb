Partial Class ErgEap
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.AmCode30 = New System.Windows.Forms.TextBox()
        Me.AmCode29 = New System.Windows.Forms.TextBox()
        Me.AmCode28 = New System.Windows.Forms.TextBox()
        Me.AmCode27 = New System.Windows.Forms.TextBox()
        Me.AmCode26 = New System.Windows.Forms.TextBox()
        Me.AmCode25 = New System.Windows.Forms.TextBox()
        Me.AmCode24 = New System.Windows.Forms.TextBox()
        Me.AmCode23 = New System.Windows.Forms.TextBox()
        Me.AmCode22 = New System.Windows.Forms.TextBox()
        Me.AmCode21 = New System.Windows.Forms.TextBox()
        Me.AmCode20 = New System.Windows.Forms.TextBox()
        Me.AmCode19 = New System.Windows.Forms.TextBox()
        Me.AmCode18 = New System.Windows.Forms.TextBox()
        Me.AmCode17 = New System.Windows.Forms.TextBox()
        Me.AmCode16 = New System.Windows.Forms.TextBox()
        Me.AmCode15 = New System.Windows.Forms.TextBox()
        Me.AmCode14 = New System.Windows.Forms.TextBox()
        Me.AmCode13 = New System.Windows.Forms.TextBox()
        Me.AmCode12 = New System.Windows.Forms.TextBox()
        Me.AmCode11 = New System.Windows.Forms.TextBox()
        Me.AmCode10 = New System.Windows.Forms.TextBox()
        Me.AmCode9 = New System.Windows.Forms.TextBox()
        Me.AmCode8 = New System.Windows.Forms.TextBox()
        Me.AmCode7 = New System.Windows.Forms.TextBox()
        Me.AmCode6 = New System.Windows.Forms.TextBox()
        Me.AmCode5 = New System.Windows.Forms.TextBox()
        Me.AmCode4 = New System.Windows.Forms.TextBox()
        Me.AmCode3 = New System.Windows.Forms.TextBox()
        Me.AmCode2 = New System.Windows.Forms.TextBox()
        Me.AmCode1 = New System.Windows.Forms.TextBox()
        Me.AmCode0 = New System.Windows.Forms.TextBox()
        Me.AmKae30 = New System.Windows.Forms.TextBox()
        Me.Ebic = New System.Windows.Forms.TextBox()
        Me.Esymb = New System.Windows.Forms.ComboBox()
        Me.Ebathmos = New System.Windows.Forms.ComboBox()
        Me.Ekat = New System.Windows.Forms.ComboBox()
        Me.AmKae29 = New System.Windows.Forms.TextBox()
        Me.AmKae28 = New System.Windows.Forms.TextBox()
        Me.AmKae27 = New System.Windows.Forms.TextBox()
        Me.AmKae26 = New System.Windows.Forms.TextBox()
        Me.AmKae25 = New System.Windows.Forms.TextBox()
        Me.AmKae24 = New System.Windows.Forms.TextBox()
        Me.AmKae23 = New System.Windows.Forms.TextBox()
        Me.AmKae22 = New System.Windows.Forms.TextBox()
        Me.AmKae21 = New System.Windows.Forms.TextBox()
        Me.AmKae20 = New System.Windows.Forms.TextBox()
        Me.AmKae19 = New System.Windows.Forms.TextBox()
        Me.AmKae18 = New System.Windows.Forms.TextBox()
        Me.AmKae17 = New System.Windows.Forms.TextBox()
        Me.AmKae16 = New System.Windows.Forms.TextBox()
        Me.AmKae15 = New System.Windows.Forms.TextBox()
        Me.AmKae14 = New System.Windows.Forms.TextBox()
        Me.AmKae13 = New System.Windows.Forms.TextBox()
        Me.AmKae12 = New System.Windows.Forms.TextBox()
        Me.AmKae11 = New System.Windows.Forms.TextBox()
        Me.AmKae10 = New System.Windows.Forms.TextBox()
        Me.AmKae9 = New System.Windows.Forms.TextBox()
        Me.AmKae8 = New System.Windows.Forms.TextBox()
        Me.AmKae7 = New System.Windows.Forms.TextBox()
        Me.AmKae6 = New System.Windows.Forms.TextBox()
        Me.AmKae5 = New System.Windows.Forms.TextBox()
        Me.AmKae4 = New System.Windows.Forms.TextBox()
        Me.AmKae3 = New System.Windows.Forms.TextBox()
        Me.AmKae2 = New System.Windows.Forms.TextBox()
        Me.AmKae1 = New System.Windows.Forms.TextBox()
        Me.AmKae0 = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt0 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt1 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt2 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt3 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt4 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt5 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt6 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt7 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt8 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt9 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt10 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt11 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt12 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt13 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt14 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt15 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt16 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt17 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt18 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt19 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt20 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt21 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt22 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt23 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt24 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt25 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt26 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt27 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt28 = New System.Windows.Forms.Label()
        Me.EsymbEpiLekt29 = New System.Windows.Forms.Label()
        Me.AmCode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
        Me.AmKae = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
        Me.EsymbEpiLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        CType(Me.AmCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmKae, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EsymbEpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 436)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 66
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας καρτέλα) ή Μεταβολή (καταχώριση υπάρχουσας καρτέλας)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'AmCode30
        '
        Me.AmCode30.AcceptsReturn = True
        Me.AmCode30.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode30, CType(30, Short))
        Me.AmCode30.Location = New System.Drawing.Point(385, 413)
        Me.AmCode30.MaxLength = 3
        Me.AmCode30.Name = "AmCode30"
        Me.AmCode30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode30.Size = New System.Drawing.Size(30, 15)
        Me.AmCode30.TabIndex = 65
        '
        'AmCode29
        '
        Me.AmCode29.AcceptsReturn = True
        Me.AmCode29.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode29, CType(29, Short))
        Me.AmCode29.Location = New System.Drawing.Point(778, 319)
        Me.AmCode29.MaxLength = 3
        Me.AmCode29.Name = "AmCode29"
        Me.AmCode29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode29.Size = New System.Drawing.Size(30, 15)
        Me.AmCode29.TabIndex = 59
        '
        'AmCode28
        '
        Me.AmCode28.AcceptsReturn = True
        Me.AmCode28.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode28, CType(28, Short))
        Me.AmCode28.Location = New System.Drawing.Point(778, 298)
        Me.AmCode28.MaxLength = 3
        Me.AmCode28.Name = "AmCode28"
        Me.AmCode28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode28.Size = New System.Drawing.Size(30, 15)
        Me.AmCode28.TabIndex = 57
        '
        'AmCode27
        '
        Me.AmCode27.AcceptsReturn = True
        Me.AmCode27.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode27, CType(27, Short))
        Me.AmCode27.Location = New System.Drawing.Point(778, 277)
        Me.AmCode27.MaxLength = 3
        Me.AmCode27.Name = "AmCode27"
        Me.AmCode27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode27.Size = New System.Drawing.Size(30, 15)
        Me.AmCode27.TabIndex = 55
        '
        'AmCode26
        '
        Me.AmCode26.AcceptsReturn = True
        Me.AmCode26.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode26, CType(26, Short))
        Me.AmCode26.Location = New System.Drawing.Point(778, 256)
        Me.AmCode26.MaxLength = 3
        Me.AmCode26.Name = "AmCode26"
        Me.AmCode26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode26.Size = New System.Drawing.Size(30, 15)
        Me.AmCode26.TabIndex = 53
        '
        'AmCode25
        '
        Me.AmCode25.AcceptsReturn = True
        Me.AmCode25.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode25, CType(25, Short))
        Me.AmCode25.Location = New System.Drawing.Point(778, 235)
        Me.AmCode25.MaxLength = 3
        Me.AmCode25.Name = "AmCode25"
        Me.AmCode25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode25.Size = New System.Drawing.Size(30, 15)
        Me.AmCode25.TabIndex = 51
        '
        'AmCode24
        '
        Me.AmCode24.AcceptsReturn = True
        Me.AmCode24.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode24, CType(24, Short))
        Me.AmCode24.Location = New System.Drawing.Point(778, 214)
        Me.AmCode24.MaxLength = 3
        Me.AmCode24.Name = "AmCode24"
        Me.AmCode24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode24.Size = New System.Drawing.Size(30, 15)
        Me.AmCode24.TabIndex = 49
        '
        'AmCode23
        '
        Me.AmCode23.AcceptsReturn = True
        Me.AmCode23.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode23, CType(23, Short))
        Me.AmCode23.Location = New System.Drawing.Point(778, 193)
        Me.AmCode23.MaxLength = 3
        Me.AmCode23.Name = "AmCode23"
        Me.AmCode23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode23.Size = New System.Drawing.Size(30, 15)
        Me.AmCode23.TabIndex = 47
        '
        'AmCode22
        '
        Me.AmCode22.AcceptsReturn = True
        Me.AmCode22.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode22, CType(22, Short))
        Me.AmCode22.Location = New System.Drawing.Point(778, 172)
        Me.AmCode22.MaxLength = 3
        Me.AmCode22.Name = "AmCode22"
        Me.AmCode22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode22.Size = New System.Drawing.Size(30, 15)
        Me.AmCode22.TabIndex = 45
        '
        'AmCode21
        '
        Me.AmCode21.AcceptsReturn = True
        Me.AmCode21.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode21, CType(15, Short))
        Me.AmCode21.Location = New System.Drawing.Point(778, 25)
        Me.AmCode21.MaxLength = 3
        Me.AmCode21.Name = "AmCode21"
        Me.AmCode21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode21.Size = New System.Drawing.Size(30, 15)
        Me.AmCode21.TabIndex = 31
        '
        'AmCode20
        '
        Me.AmCode20.AcceptsReturn = True
        Me.AmCode20.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode20, CType(16, Short))
        Me.AmCode20.Location = New System.Drawing.Point(778, 46)
        Me.AmCode20.MaxLength = 3
        Me.AmCode20.Name = "AmCode20"
        Me.AmCode20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode20.Size = New System.Drawing.Size(30, 15)
        Me.AmCode20.TabIndex = 33
        '
        'AmCode19
        '
        Me.AmCode19.AcceptsReturn = True
        Me.AmCode19.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode19, CType(17, Short))
        Me.AmCode19.Location = New System.Drawing.Point(778, 67)
        Me.AmCode19.MaxLength = 3
        Me.AmCode19.Name = "AmCode19"
        Me.AmCode19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode19.Size = New System.Drawing.Size(30, 15)
        Me.AmCode19.TabIndex = 35
        '
        'AmCode18
        '
        Me.AmCode18.AcceptsReturn = True
        Me.AmCode18.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode18, CType(18, Short))
        Me.AmCode18.Location = New System.Drawing.Point(778, 88)
        Me.AmCode18.MaxLength = 3
        Me.AmCode18.Name = "AmCode18"
        Me.AmCode18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode18.Size = New System.Drawing.Size(30, 15)
        Me.AmCode18.TabIndex = 37
        '
        'AmCode17
        '
        Me.AmCode17.AcceptsReturn = True
        Me.AmCode17.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode17, CType(19, Short))
        Me.AmCode17.Location = New System.Drawing.Point(778, 109)
        Me.AmCode17.MaxLength = 3
        Me.AmCode17.Name = "AmCode17"
        Me.AmCode17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode17.Size = New System.Drawing.Size(30, 15)
        Me.AmCode17.TabIndex = 39
        '
        'AmCode16
        '
        Me.AmCode16.AcceptsReturn = True
        Me.AmCode16.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode16, CType(20, Short))
        Me.AmCode16.Location = New System.Drawing.Point(778, 130)
        Me.AmCode16.MaxLength = 3
        Me.AmCode16.Name = "AmCode16"
        Me.AmCode16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode16.Size = New System.Drawing.Size(30, 15)
        Me.AmCode16.TabIndex = 41
        '
        'AmCode15
        '
        Me.AmCode15.AcceptsReturn = True
        Me.AmCode15.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode15, CType(21, Short))
        Me.AmCode15.Location = New System.Drawing.Point(778, 151)
        Me.AmCode15.MaxLength = 3
        Me.AmCode15.Name = "AmCode15"
        Me.AmCode15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode15.Size = New System.Drawing.Size(30, 15)
        Me.AmCode15.TabIndex = 43
        '
        'AmCode14
        '
        Me.AmCode14.AcceptsReturn = True
        Me.AmCode14.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode14, CType(14, Short))
        Me.AmCode14.Location = New System.Drawing.Point(366, 319)
        Me.AmCode14.MaxLength = 3
        Me.AmCode14.Name = "AmCode14"
        Me.AmCode14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode14.Size = New System.Drawing.Size(30, 15)
        Me.AmCode14.TabIndex = 29
        '
        'AmCode13
        '
        Me.AmCode13.AcceptsReturn = True
        Me.AmCode13.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode13, CType(13, Short))
        Me.AmCode13.Location = New System.Drawing.Point(366, 298)
        Me.AmCode13.MaxLength = 3
        Me.AmCode13.Name = "AmCode13"
        Me.AmCode13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode13.Size = New System.Drawing.Size(30, 15)
        Me.AmCode13.TabIndex = 27
        '
        'AmCode12
        '
        Me.AmCode12.AcceptsReturn = True
        Me.AmCode12.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode12, CType(12, Short))
        Me.AmCode12.Location = New System.Drawing.Point(366, 277)
        Me.AmCode12.MaxLength = 3
        Me.AmCode12.Name = "AmCode12"
        Me.AmCode12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode12.Size = New System.Drawing.Size(30, 15)
        Me.AmCode12.TabIndex = 25
        '
        'AmCode11
        '
        Me.AmCode11.AcceptsReturn = True
        Me.AmCode11.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode11, CType(11, Short))
        Me.AmCode11.Location = New System.Drawing.Point(366, 256)
        Me.AmCode11.MaxLength = 3
        Me.AmCode11.Name = "AmCode11"
        Me.AmCode11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode11.Size = New System.Drawing.Size(30, 15)
        Me.AmCode11.TabIndex = 23
        '
        'AmCode10
        '
        Me.AmCode10.AcceptsReturn = True
        Me.AmCode10.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode10, CType(10, Short))
        Me.AmCode10.Location = New System.Drawing.Point(366, 235)
        Me.AmCode10.MaxLength = 3
        Me.AmCode10.Name = "AmCode10"
        Me.AmCode10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode10.Size = New System.Drawing.Size(30, 15)
        Me.AmCode10.TabIndex = 21
        '
        'AmCode9
        '
        Me.AmCode9.AcceptsReturn = True
        Me.AmCode9.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode9, CType(9, Short))
        Me.AmCode9.Location = New System.Drawing.Point(366, 214)
        Me.AmCode9.MaxLength = 3
        Me.AmCode9.Name = "AmCode9"
        Me.AmCode9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode9.Size = New System.Drawing.Size(30, 15)
        Me.AmCode9.TabIndex = 19
        '
        'AmCode8
        '
        Me.AmCode8.AcceptsReturn = True
        Me.AmCode8.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode8, CType(8, Short))
        Me.AmCode8.Location = New System.Drawing.Point(366, 193)
        Me.AmCode8.MaxLength = 3
        Me.AmCode8.Name = "AmCode8"
        Me.AmCode8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode8.Size = New System.Drawing.Size(30, 15)
        Me.AmCode8.TabIndex = 17
        '
        'AmCode7
        '
        Me.AmCode7.AcceptsReturn = True
        Me.AmCode7.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode7, CType(7, Short))
        Me.AmCode7.Location = New System.Drawing.Point(366, 172)
        Me.AmCode7.MaxLength = 3
        Me.AmCode7.Name = "AmCode7"
        Me.AmCode7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode7.Size = New System.Drawing.Size(30, 15)
        Me.AmCode7.TabIndex = 15
        '
        'AmCode6
        '
        Me.AmCode6.AcceptsReturn = True
        Me.AmCode6.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode6, CType(6, Short))
        Me.AmCode6.Location = New System.Drawing.Point(366, 151)
        Me.AmCode6.MaxLength = 3
        Me.AmCode6.Name = "AmCode6"
        Me.AmCode6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode6.Size = New System.Drawing.Size(30, 15)
        Me.AmCode6.TabIndex = 13
        '
        'AmCode5
        '
        Me.AmCode5.AcceptsReturn = True
        Me.AmCode5.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode5, CType(5, Short))
        Me.AmCode5.Location = New System.Drawing.Point(366, 130)
        Me.AmCode5.MaxLength = 3
        Me.AmCode5.Name = "AmCode5"
        Me.AmCode5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode5.Size = New System.Drawing.Size(30, 15)
        Me.AmCode5.TabIndex = 11
        '
        'AmCode4
        '
        Me.AmCode4.AcceptsReturn = True
        Me.AmCode4.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode4, CType(4, Short))
        Me.AmCode4.Location = New System.Drawing.Point(366, 109)
        Me.AmCode4.MaxLength = 3
        Me.AmCode4.Name = "AmCode4"
        Me.AmCode4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode4.Size = New System.Drawing.Size(30, 15)
        Me.AmCode4.TabIndex = 9
        '
        'AmCode3
        '
        Me.AmCode3.AcceptsReturn = True
        Me.AmCode3.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode3, CType(3, Short))
        Me.AmCode3.Location = New System.Drawing.Point(366, 88)
        Me.AmCode3.MaxLength = 3
        Me.AmCode3.Name = "AmCode3"
        Me.AmCode3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode3.Size = New System.Drawing.Size(30, 15)
        Me.AmCode3.TabIndex = 7
        '
        'AmCode2
        '
        Me.AmCode2.AcceptsReturn = True
        Me.AmCode2.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode2, CType(2, Short))
        Me.AmCode2.Location = New System.Drawing.Point(366, 67)
        Me.AmCode2.MaxLength = 3
        Me.AmCode2.Name = "AmCode2"
        Me.AmCode2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode2.Size = New System.Drawing.Size(30, 15)
        Me.AmCode2.TabIndex = 5
        '
        'AmCode1
        '
        Me.AmCode1.AcceptsReturn = True
        Me.AmCode1.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode1, CType(1, Short))
        Me.AmCode1.Location = New System.Drawing.Point(366, 46)
        Me.AmCode1.MaxLength = 3
        Me.AmCode1.Name = "AmCode1"
        Me.AmCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode1.Size = New System.Drawing.Size(30, 15)
        Me.AmCode1.TabIndex = 3
        '
        'AmCode0
        '
        Me.AmCode0.AcceptsReturn = True
        Me.AmCode0.BackColor = System.Drawing.SystemColors.Window
        Me.AmCode0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmCode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmCode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmCode.SetIndex(Me.AmCode0, CType(0, Short))
        Me.AmCode0.Location = New System.Drawing.Point(366, 25)
        Me.AmCode0.MaxLength = 3
        Me.AmCode0.Name = "AmCode0"
        Me.AmCode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmCode0.Size = New System.Drawing.Size(30, 15)
        Me.AmCode0.TabIndex = 1
        '
        'AmKae30
        '
        Me.AmKae30.AcceptsReturn = True
        Me.AmKae30.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae30.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae30, CType(30, Short))
        Me.AmKae30.Location = New System.Drawing.Point(319, 413)
        Me.AmKae30.MaxLength = 6
        Me.AmKae30.Name = "AmKae30"
        Me.AmKae30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae30.Size = New System.Drawing.Size(60, 15)
        Me.AmKae30.TabIndex = 64
        '
        'Ebic
        '
        Me.Ebic.AcceptsReturn = True
        Me.Ebic.BackColor = System.Drawing.SystemColors.Window
        Me.Ebic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ebic.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ebic.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ebic.Location = New System.Drawing.Point(99, 413)
        Me.Ebic.MaxLength = 8
        Me.Ebic.Name = "Ebic"
        Me.Ebic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ebic.Size = New System.Drawing.Size(79, 15)
        Me.Ebic.TabIndex = 63
        '
        'Esymb
        '
        Me.Esymb.BackColor = System.Drawing.SystemColors.Window
        Me.Esymb.Cursor = System.Windows.Forms.Cursors.Default
        Me.Esymb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Esymb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Esymb.Items.AddRange(New Object() {"1 Μόνιμοι Υπάλληλοι Δημοσίου Δικαίου ", "2 Ιδιωτικού Δικαίου Ορισμένου Χρόνου ", "3 Ιδιωτικού Δικαίου Αορίστου Χρόνου ", "4 Σώματα Ασφαλείας (ένστολοι) ", "5 Στρατιωτικοί (ένστολοι) ", "6 Διπλωμάτες ", "7 Δικαστικοί Λειτουργοί ", "8 Μέλη ΔΕΠ ", "9 Ιατροί ΕΣΥ ", "10 Ιερείς και Λαϊκοί ",
            "11 Λειτουργοί μισθοδοτούμενοι με ειδικά μισθολόγια", "12 Ωρομίσθιοι/Ημερομίσθιοι ", "13 Μετακλητοί ", "14 Αιρετοί ", "15 Πρόεδρος, Διευθύνων Σύμβουλος, Διοικητικής, Υποδιοικητής, Μέλη ΔΣ ", "16 Επί Θητεία ", "18 Υπάλληλοι με σύμβαση έργου ", "19 Δικηγόροι με έμμισθη εντολή ", "20 Ιδιώτες μέλη επιτροπών ",
            "21 Σταζ/Μαθητεία ", "22 Αναπληρωτές ", "23 Εποχικό προσωπικό ", "24 Μέλη ΕΠ ", "25 Ερευνητές ", "26 Ιατροδικαστές ", "27 Δόκιμοι ", "28 Ειδικό Επιστημονικό Προσωπικό ", "29 Εφεδρεία ", "30 Διαθεσιμότητα (Ν.4093/12-11-2012 παρ.Ζ2) ", "31 Αργία (Ν.4093/12-11-2012 παρ.Ζ3)"})
        Me.Esymb.Location = New System.Drawing.Point(103, 385)
        Me.Esymb.Name = "Esymb"
        Me.Esymb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Esymb.Size = New System.Drawing.Size(626, 24)
        Me.Esymb.TabIndex = 62
        '
        'Ebathmos
        '
        Me.Ebathmos.BackColor = System.Drawing.SystemColors.Window
        Me.Ebathmos.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ebathmos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ebathmos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ebathmos.Items.AddRange(New Object() {"1 ΑΡΧΗΓΟΣ Γ.Ε.ΕΘ.Α", "2 ΑΡΧΗΓΟΣ Γ.Ε.Σ.", "3 ΓΕΝΙΚΟΣ ΕΠΙΘΕΩΡΗΤΗΣ ΣΤΡΑΤΟΥ ή ΔΙΟΙΚΗΤΗΣ ΠΡΩΤΗΣ ΣΤΡΑΤΙΑΣ", "4 ΑΝΤΙΣΤΡΑΤΗΓΟΣ", "5 ΥΠΟΣΤΡΑΤΗΓΟΣ", "6 ΤΑΞΙΑΡΧΟΣ", "7 ΣΥΝΤΑΓΜΑΤΑΡΧΗΣ", "8 ΑΝΤΙΣΥΝΤΑΓΜΑΤΑΡΧΗΣ", "9 ΤΑΓΜΑΤΑΡΧΗΣ", "10 ΛΟΧΑΓΟΣ",
            "11 ΥΠΟΛΟΧΑΓΟΣ", "12 ΑΝΘΥΠΟΛΟΧΑΓΟΣ", "13 ΕΦΕΔΡΟΣ ΑΝΘΥΠΟΛΟΧΑΓΟΣ", "14 ΔΟΚΙΜΟΣ ΕΦΕΔΡΟΣ ΑΞΙΩΜΑΤΙΚΟΣ", "15 ΑΝΘΥΠΑΣΠΙΣΤΗΣ", "16 ΑΡΧΙΛΟΧΙΑΣ", "17 ΕΠΙΛΟΧΙΑΣ", "18 ΛΟΧΙΑΣ", "19 ΔΕΚΑΝΕΑΣ", "20 ΜΟΝΙΜΟΣ ΣΤΡΑΤΙΩΤΗΣ",
            "21 ΑΡΧΗΓΟΣ Γ.Ε.Ν.", "22 ΑΡΧΗΓΟΣ ΣΤΟΛΟΥ", "23 ΑΝΤΙΝΑΥΑΡΧΟΣ", "24 ΥΠΟΝΑΥΑΡΧΟΣ", "25 ΑΡΧΙΠΛΟΙΑΡΧΟΣ", "26 ΠΛΟΙΑΡΧΟΣ", "27 ΑΝΤΙΠΛΟΙΑΡΧΟΣ", "28 ΠΛΩΤΑΡΧΗΣ", "29 ΥΠΟΠΛΟΙΑΡΧΟΣ", "30 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΣ",
            "31 ΣΗΜΑΙΟΦΟΡΟΣ", "32 ΑΝΘΥΠΑΣΠΙΣΤΗΣ", "33 ΑΡΧΙΚΕΛΕΥΣΤΗΣ", "34 ΕΠΙΚΕΛΕΥΣΤΗΣ", "35 ΚΕΛΕΥΣΤΗΣ", "36 ΔΙΟΠΟΣ", "37 ΝΑΥΤΗΣ", "38 ΑΡΧΗΓΟΣ Γ.Ε.Α.", "39 ΑΡΧΗΓΟΣ Τ.Α.", "40 ΑΝΤΙΠΤΕΡΑΡΧΟΣ",
            "41 ΥΠΟΠΤΕΡΑΡΧΟΣ", "42 ΤΑΞΙΑΡΧΟΣ", "43 ΣΜΗΝΑΡΧΟΣ", "44 ΑΝΤΙΣΜΗΝΑΡΧΟΣ", "45 ΕΠΙΣΜΗΝΑΓΟΣ", "46 ΣΜΗΝΑΓΟΣ", "47 ΥΠΟΣΜΗΝΑΓΟΣ", "48 ΑΝΘΥΠΟΣΜΗΝΑΓΟΣ", "49 ΑΝΘΥΠΑΣΠΙΣΤΗΣ", "50 ΑΡΧΙΣΜΗΝΙΑΣ",
            "51 ΕΠΙΣΜΗΝΙΑΣ", "52 ΣΜΗΝΙΑΣ", "53 ΥΠΟΣΜΗΝΙΑΣ", "54 ΣΜΗΝΙΤΗΣ", "55 ΑΡΧΗΓΟΣ ΕΛ.ΑΣ.", "56 ΑΡΧΗΓΟΣ ΣΤΡΑΤΙΑΣ-ΓΕΝ. ΕΠ. ΣΤΡΑΤΟΥ", "57 ΑΝΤΙΣΤΡΑΤΗΓΟΣ", "58 ΥΠΟΣΤΡΑΤΗΓΟΣ", "59 ΤΑΞΙΑΡΧΟΣ", "60 ΑΣΤΥΝΟΜΙΚΟΣ Δ/ΝΤΗΣ",
            "61 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠ/ΝΤΗΣ", "62 ΑΣΤΥΝΟΜΟΣ Α΄", "63 ΑΣΤΥΝΟΜΟΣ Β΄", "64 ΥΠΑΣΤΥΝΟΜΟΣ Α΄", "65 ΥΠΑΣΤΥΝΟΜΟΣ Β΄", "66 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ", "67 ΑΡΧΙΦΥΛΑΚΑΣ", "68 ΥΠΑΡΧΙΦΥΛΑΚΑΣ", "69 ΑΣΤΥΦΥΛΑΚΑΣ", "70 ΑΡΧΗΓΟΣ ΛΙΜΕΝΙΚΟΥ ΣΩΜΑΤΟΣ",
            "71 ΑΡΧΗΓΟΣ ΣΤΟΛΟΥ", "72 ΑΝΤΙΝΑΥΑΡΧΟΣ Λ.Σ", "73 ΥΠΟΝΑΥΑΡΧΟΣ Λ.Σ.", "74 ΑΡΧΙΠΛΟΙΑΡΧΟΣ Λ.Σ", "75 ΠΛΟΙΑΡΧΟΣ Λ.Σ.", "76 ΑΝΤΙΠΛΟΙΑΡΧΟΣ Λ.Σ", "77 ΠΛΩΤΑΡΧΗΣ Λ.Σ.", "78 ΥΠΟΠΛΟΙΑΡΧΟΣ Λ.Σ.", "79 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΣ Λ.Σ", "80 ΣΗΜΑΙΟΦΟΡΟΣ Λ.Σ.",
            "81 ΑΝΘΥΠΑΣΠΙΣΤΗΣ Λ.Σ", "82 ΑΡΧΙΚΕΛΕΥΣΤΗΣ Λ.Σ", "83 ΕΠΙΚΕΛΕΥΣΤΗΣ Λ.Σ.", "84 ΚΕΛΕΥΣΤΗΣ Λ.Σ.", "85 ΥΠΟΚΕΛΕΥΣΤΗΣ Λ.Σ.", "86 ΝΑΥΤΗΣ Λ.Σ.", "87 ΑΡΧΗΓΟΣ Π.Σ", "88 ΑΡΧΗΓΟΣ ΣΤΡΑΤΙΑΣ-ΓΕΝ. ΕΠ. ΣΤΡΑΤΟΥ", "89 ΑΝΤΙΣΤΡΑΤΗΓΟΣ Π.Σ.", "90 ΥΠΟΣΤΡΑΤΗΓΟΣ Π.Σ.",
            "91 ΑΡΧΙΠΥΡΑΡΧΟΣ Π.Σ", "92 ΠΥΡΑΡΧΟΣ Π.Σ", "93 ΑΝΤΙΠΥΡΑΡΧΟΣ Π.Σ", "94 ΕΠΙΠΥΡΑΓΟΣ Π.Σ", "95 ΠΥΡΑΓΟΣ Π.Σ", "96 ΥΠΟΠΥΡΑΓΟΣ Π.Σ", "97 ΑΝΘΥΠΟΠΥΡΑΓΟΣ Π.Σ", "98 ΠΥΡΟΝΟΜΟΣ Π.Σ", "99 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ Π.Σ", "100 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ Π.Σ",
            "101 ΠΥΡΟΣΒΕΣΤΗΣ Π.Σ", "102 ΟΠΛΙΤΗΣ", "208 Γενικός Διευθυντής", "209 Πρόεδρος Σ.τ.Ε.", "210 Πρόεδρος του Αρείου Πάγου", "211 Εισαγγελέας του Αρείου Πάγου", "212 Πρόεδρος του Ελεγκτικού Συνεδρίου", "213 Γενικός Επίτροπος της Επικράτειας του Ελεγκτικού Συνεδρίου", "214 Γενικός Επίτροπος της Επικράτειας των Τ.Δ.Δ.", "215 Αντιπρόεδρος Σ.τ.Ε.",
            "216 Αντιπρόεδρος του Αρείου Πάγου", "217 ΑΝΤΙΠΡΟΕΔΡΟΣ & ΕΠΙΤΡΟΠΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ", "218 Επίτροπος της Επικράτειας των Τ.Δ.Δ.", "219 Σύμβουλος της Επικρατείας", "220 Αρεοπαγίτης", "221 Αντεισαγγελέας του Αρείου Πάγου", "222 Σύμβουλος του Ελεγκτικού Συνεδρίου", "223 Αντεπίτροπος του Ελεγκτικού Συνεδρίου", "224 Αντεπίτροπος Επικρατείας των Τ.Δ.Δ.", "225 Πρόεδρος Εφετών",
            "226 Εισαγγελέας Εφετών", "227 Πρόεδρος Εφετών Διοικητικών Δικαστηρίων", "232 Πρόεδρος του Νομικού Συμβουλίου του Κράτους", "233 Αντιπρόεδρος του Νομικού Συμβουλίου του Κράτους", "234 Σύμβουλος του Νομικού Συμβουλίου του Κράτους", "235 Πάρεδρος του Νομικού Συμβουλίου του Κράτους", "236 ΔΙΚ/ΚΟΣ ΠΛΗΡ/ΣΙΟΣ Α ΤΑΞΗΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ", "237 ΔΙΚΑΣΤΙΚΟΣ ΠΛΗΡΕΞΟΥΣΙΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ", "238 ΔΟΚΙΜΟΣ ΔΙΚ/ΚΟΣ ΠΛΗΡ/ΣΙΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ", "239 Ιατροδικαστής Α΄ Τάξεως",
            "240 Ιατροδικαστής Β΄ Τάξεως", "241 Ιατροδικαστής Γ΄ Τάξεως", "242 Ιατροδικαστής Δ΄ Τάξεως", "258 Διευθυντής Γιατρός Εθνικού Συστήματος Υγείας", "259 Επιμελητής Α΄ Γιατρός Εθνικού Συστήματος Υγείας", "260 Επιμελητής Β΄ Γιατρός Εθνικού Συστήματος Υγείας", "261 Επιμελητής Γ΄ Γιατρός Εθνικού Συστήματος Υγείας", "262 Ειδικευόμενος Γιατρός Εθνικού Συστήματος Υγείας", "263 Πρέσβης", "264 Πάρεδρος του Συμβουλίου της Επικρατείας",
            "265 Εφέτης", "266 Αντεισαγγελέας Εφετών", "267 Πάρεδρος του Ελεγκτικού Συνεδρίου", "268 Εφέτης Διοικητικών Δικαστηρίων", "269 Πρόεδρος Πρωτοδικών", "270 Πρόεδρος Πρωτοδικών Διοικητικών Διοικητικών Δικαστηρίων", "271 Εισαγγελέας Πρωτοδικών", "272 Ειρηνοδίκης Α΄ Τάξης", "273 Πληρεξούσιος Υπουργός Α΄ Τάξεως", "274 Εμπειρογνώμονας Πρεσβευτής Σύμβουλος Α΄ Τάξεως",
            "275 Πληρεξούσιος Υπουργός Β΄ Τάξεως", "276 Νομικός Σύμβουλος", "277 Εμπειρογνώμονας Πρεσβευτής Σύμβουλος Β΄ Τάξεως", "278 Εισηγητής του Συμβουλίου της Επικρατείας", "279 Εισηγητής του Ελεγκτικού Συνεδρίου", "280 Πρωτοδίκης", "281 Αντεισαγγελέας Πρωτοδικών", "282 Πρωτοδίκης Διοικητικών Δικαστηρίων", "283 Ειρηνοδίκης Β΄ Τάξης", "284 Σύμβουλος Πρεσβείας Α΄ Τάξεως",
            "285 Αναπληρωτής Νομικός Σύμβουλος", "286 Εμπειρογνώμονας Α΄ Τάξεως", "287 Σύμβουλος Πρεσβείας Β΄ Τάξεως", "288 Εμπειρογνώμονας Β΄ Τάξεως", "289 Δόκιμος Εισηγητής του Συμβουλίου της Επικρατείας", "290 Δόκιμος Εισηγητής του Ελεγκτικού Συνεδρίου", "291 Πάρεδρος Πρωτοδικείου", "292 Πάρεδρος Εισαγγελίας", "293 Πάρεδρος Πρωτοδικείου Διοικητικών Δικαστηρίων", "294 Ειρηνοδίκης Γ΄ Τάξης",
            "295 Ειρηνοδίκης Δ΄ Τάξης", "296 Γραμματέας Πρεσβείας Α΄ Τάξεως", "297 Εισηγητής της Ειδικής Νομικής Υπηρεσίας", "298 Γραμματέας Πρεσβείας Β΄ Τάξεως", "299 Γραμματέας Πρεσβείας Γ΄ Τάξεως", "300 Ακόλουθος Πρεσβείας", "301 Αρχιεπίσκοπος της Εκκλησίας της Ελλάδας", "302 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης", "303 Αναπληρωτής Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης", "304 Μητροπολίτης της Εκκλησίας της Ελλάδας",
            "305 Τιτουλάριος Μητροπολίτης της Εκκλησίας της Ελλάδας", "306 Τιτουλάριος Επίσκοπος της Εκκλησίας της Ελλάδας", "307 Βοηθός Επίσκοπος της Εκκλησίας της Ελλάδας", "308 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου μερικής απασχόλησης", "309 Αναπληρωτής Καθηγητής μέλος ΔΕΠ Πανεπιστημίου μερικής απασχόλησης", "310 Επίκουρος Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης", "311 Επίκουρος Καθηγητής μέλος ΔΕΠ Πανεπιστημίου μερικής απασχόλησης", "312 Λέκτορας μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης", "313 Λέκτορας μέλος ΔΕΠ Πανεπιστημίου μερικής απασχόλησης", "314 Αρχιμουσικός - Εξάρχων",
            "316 Μουσικός Κορυφαίος Α΄", "317 Μουσικός Κορυφαίος Β΄", "318 Μουσικός", "319 Καθηγητής Ακαδημίας Εμπορικού Ναυτικού", "320 Επίκουρος Καθηγητής Ακαδημίας Εμπορικού Ναυτικού", "321 Επιμελητής Ακαδημίας Εμπορικού Ναυτικού", "322 Καθηγητής Ειδικών Μαθημάτων Ακαδημίας Εμπορικού Ναυτικού", "323 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΠΕ Βαθμίδας Α΄", "324 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΤΕ Βαθμίδας Α΄", "325 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΠΕ Βαθμίδας Β΄",
            "326 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΤΕ Βαθμίδας Β΄", "327 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΠΕ Βαθμίδας Γ΄", "328 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΤΕ Βαθμίδας Γ΄", "329 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΠΕ Βαθμίδας Δ΄", "330 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΤΕ Βαθμίδας Δ΄", "331 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΔΕ Βαθμίδας Α΄", "332 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΔΕ Βαθμίδας Β΄", "333 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΔΕ Βαθμίδας Γ΄", "334 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΔΕ Βαθμίδας Δ΄", "335 Μέλος ΕΤΕΠ ΑΕΙ Κατηγορίας ΔΕ Βαθμίδας Ε΄",
            "336 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης με καθήκοντα Πρύτανη", "337 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης με καθήκοντα Αντιπρύτανη", "338 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης με καθήκοντα Κοσμήτορα - Προέδρου Τμήματος", "342 Αναπληρωτής Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης με καθήκοντα Πρύτανη", "343 Αναπληρωτής Καθηγητής μέλος ΔΕΠ Πανεπιστημίου πλήρους απασχόλησης με καθήκοντα Αντιπρύτανη", "344 Αναπληρωτής Καθηγητής μέλος ΔΕΠ ΑΕΙ πλήρους απασχόλησης με καθήκοντα Κοσμήτορα - Προέδρου Τμήματος", "345 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΠΕ Βαθμίδα Α΄", "346 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΠΕ Βαθμίδα Β΄", "347 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΠΕ Βαθμίδα Γ΄", "348 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΠΕ Βαθμίδα Δ΄",
            "349 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΤΕ Βαθμίδα Α΄", "350 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΤΕ Βαθμίδα Β΄", "351 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΤΕ Βαθμίδα Γ΄", "352 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου ΙΙ ΤΕ Βαθμίδα Δ΄", "353 Καθηγητής μέλος ΕΠ ΤΕΙ πλήρους απασχόλησης", "354 Αναπληρωτής Καθηγητής μέλος ΕΠ ΤΕΙ πλήρους απασχόλησης", "355 Επίκουρος Καθηγητής μέλος ΕΠ ΤΕΙ πλήρους απασχόλησης", "356 Καθηγητής Εφαρμογών μέλος ΕΠ ΤΕΙ πλήρους απασχόλησης", "357 Μέλος Ειδικού Διδακτικού Προσωπικού ΤΕΙ", "358 Καθηγητής μέλος ΕΠ ΤΕΙ μερικής απασχόλησης",
            "359 Αναπληρωτής Καθηγητής μέλος ΕΠ ΤΕΙ μερικής απασχόλησης", "360 Επίκουρος Καθηγητής μέλος ΕΠ ΤΕΙ μερικής απασχόλησης", "361 Καθηγητής Εφαρμογών μέλος ΕΠ ΤΕΙ μερικής απασχόλησης", "362 Ερευνητής Α΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "363 Ερευνητής Β΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "364 Ερευνητής Γ΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "365 Ερευνητής Δ΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "366 Ειδικός Λειτουργικός Επιστήμονας Α΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "367 Ειδικός Λειτουργικός Επιστήμονας Β΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "368 Ειδικός Λειτουργικός Επιστήμονας Γ΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών",
            "369 Ειδικός Λειτουργικός Επιστήμονας Δ΄ σε ερευνητικό κέντρο ή ανεξάρτητο ινστιτούτο ερευνών", "370 Καθηγητής Α.Σ.ΠΑΙ.Τ.Ε. ή Ανώτερης Εκκλησιαστικής Σχολής Βαθμίδας Α΄", "371 Καθηγητής Α.Σ.ΠΑΙ.Τ.Ε. ή Ανώτερης Εκκλησιαστικής Σχολής Βαθμίδας Β΄", "372 Καθηγητής Α.Σ.ΠΑΙ.Τ.Ε. ή Ανώτερης Εκκλησιαστικής Σχολής Βαθμίδας Γ΄", "373 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής Α΄", "374 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής Β΄", "375 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής Γ΄", "376 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής Δ΄", "377 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής Ε΄", "378 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Ερευνητής ΣΤ΄",
            "379 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Συνεργάτης Α΄", "380 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Συνεργάτης Β΄", "381 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Συνεργάτης Γ΄", "382 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Συνεργάτης Δ΄", "383 Επιστημονικό Ερευνητικό Προσωπικό ΚΕΠΕ - Συνεργάτης Ε΄", "385 Σύμβουλος Παιδαγωγικού Ινστιτούτου", "386 Μόνιμος Πάρεδρος Παιδαγωγικού Ινστιτούτου", "387 Ειδικός Πάρεδρος Παιδαγωγικού Ινστιτούτου", "388 Πάρεδρος με θητεία στο Παιδαγωγικό Ινστιτούτο", "389 Εκπαιδευτικός σε οργανική θέση στην Ειδική Παιδαγωγική Ακαδημία Θεσσαλονίκης",
            "390 Μόνιμο εκπαιδευτικό προσωπικό της Χαροκόπειου Ανώτατης Σχολής Οικιακής Οικονομίας", "391 Σύμβουλος του Ινστιτούτου Τεχνολογικής Εκπαίδευσης", "392 Εισηγητής του Ινστιτούτου Τεχνολογικής Εκπαίδευσης", "393 Οδοντίατρος Εθνικού Συστήματος Υγείας", "394 Ειδικός Νομικός Σύμβουλος", "403 Γενικός Σύμβουλος Α΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "404 Σύμβουλος Α΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "405 Γενικός Σύμβουλος Β΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "406 Σύμβουλος Β΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "407 Γραμματέας Α΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών",
            "408 Γραμματέας Β΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "409 Γραμματέας Γ΄ κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "410 Ακόλουθος κλάδου Οικονομικών και Εμπορικών Υποθέσεων του Υπουργείου Εξωτερικών", "412 Αρχηγός Ελληνικής Αγροφυλακής", "413 Αγρονομικός Διευθυντής", "414 Αγρονομικός Υποδιευθυντής", "415 Αγρονόμος", "416 Αρχιφύλακας", "417 Αγροφύλακας", "418 Γενικός Διευθυντής της Βουλής των Ελλήνων",
            "419 Αναπληρωτής Γενικός Διευθυντής της Βουλής των Ελλήνων", "420 ΣΤΡΑΤΗΓΟΣ", "421 ΜΑΘΗΤΗΣ ΠΑΡΑΓΩΓΙΚΩΝ ΣΧΟΛΩΝ", "422 ΝΑΥΑΡΧΟΣ", "423 ΜΑΘΗΤΗΣ ΣΝΔ", "424 ΜΑΘΗΤΗΣ ΣΜΥΝ", "425 ΠΤΕΡΑΡΧΟΣ", "426 ΙΚΑΡΟΙ", "427 ΔΟΚΙΜΟΙ ΥΠΑΞΙΩΜΑΤΙΚΟΙ", "428 ΔΟΚΙΜΟΣ ΑΣΤΥΦΥΛΑΚΑΣ",
            "429 ΛΙΜΕΝΟΦΥΛΑΚΑΣ Λ.Σ.", "430 ΔΟΚΙΜΟΣ ΠΥΡΟΣΒΕΣΤΗΣ Π.Σ.", "431 Αναπληρωτής Διευθυντής Ε.Σ.Υ.", "432 Νομικός Σύμβουλος Α'", "433 Νομικός Σύμβουλος Β'", "434 Αρχιεπίσκοπος", "435 Μητροπολίτης ", "436 Τιτουλάριος Μητροπολίτης", "437 Τιτουλάριος Επίσκοπος ", "438 Βοηθός Επίσκοπος",
            "444 Καθηγητής μέλος ΔΕΠ Πανεπιστημίου ", "445 Αναπληρωτής Καθηγητής μέλος ΔΕΠ ", "446 Επίκουρος Καθηγητής μέλος ΔΕΠ Πανεπιστημίου", "447 Λέκτορας μέλος ΔΕΠ Πανεπιστημίου", "448 Καθηγητής μέλος ΔΕΠ με καθήκοντα Πρύτανη", "449 Καθηγητής μέλος ΔΕΠ με καθήκοντα Αντιπρύτανη", "450 Καθηγητής μέλος ΔΕΠ  με καθήκοντα Κοσμήτορα - Προέδρου Τμήματος", "451 Αναπληρωτής Καθηγητής μέλος ΔΕΠ με καθήκοντα Πρύτανη", "452 Αναπληρωτής Καθηγητής μέλος ΔΕΠ με καθήκοντα Αντιπρύτανη", "453 Αναπληρωτής Καθηγητής μέλος ΔΕΠ ΑΕΙ  με καθ.Κοσμήτορα - Προέδρου Τμήματος",
            "454 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου Ι ΠΕ Βαθμίδα Α΄", "455 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου Ι ΠΕ Βαθμίδα Β΄", "456 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου Ι ΠΕ Βαθμίδα Γ΄", "457 Μέλος ΕΕΔΙΠ ΑΕΙ κλάδου Ι ΠΕ Βαθμίδα Δ΄", "458 Καθηγητής μέλος ΕΠ ΤΕΙ ", "459 Αναπληρωτής Καθηγητής μέλος ΕΠ ΤΕΙ ", "460 Επίκουρος Καθηγητής μέλος ΕΠ ΤΕΙ ", "461 Καθηγητής Εφαρμογών μέλος ΕΠ ΤΕΙ ", "462 Ερευνητής Α΄ ", "463 Ερευνητής Β΄ ",
            "464 Ερευνητής Γ΄", "465 Ερευνητής Δ΄ ", "466 Ειδικός Λειτ. Επιστήμονας Α΄ ", "467 Ειδικός Λειτ. Επιστήμονας Β΄ ", "468 Ειδικός Λειτ. Επιστήμονας Γ΄ ", "469 Ειδικός Λειτ. Επιστήμονας Δ΄ ", "470 Καθηγητής Α.Σ.ΠΑΙ.Τ.Ε. - Βαθμίδας Α΄", "472 Καθηγητής Α.Σ.ΠΑΙ.Τ.Ε. - Βαθμίδας Γ΄", "473 Ερευνητής Α΄", "474 Ερευνητής Β΄",
            "475 Ερευνητής Γ΄", "476 Ερευνητής Δ΄", "477 Ερευνητής Ε΄", "478 Ερευνητής ΣΤ΄", "479 Συνεργάτης Α΄", "480 Συνεργάτης Β΄", "481 Συνεργάτης Γ΄", "482 Συνεργάτης Γ΄", "483 Συνεργάτης Ε΄", "484 Γενικός Σύμβουλος Α΄ Ο.Ε.Υ.",
            "485 Σύμβουλος Α΄ Ο.Ε.Υ.", "486 Γενικός Σύμβουλος Β΄ Ο.Ε.Υ.", "487 Σύμβουλος Β΄ Ο.Ε.Υ.", "488 Γραμματέας Α΄ Ο.Ε.Υ.", "489 Γραμματέας Β΄ Ο.Ε.Υ.", "490 Γραμματέας Γ΄ Ο.Ε.Υ.", "491 Ακόλουθος  Ο.Ε.Υ.", "492 Αρχιταξινόμος", "493 Ταξινόμος", "494 Επιμελητής",
            "495 Ε΄", "496 ΣΤ'", "497 Ειδικός Εισηγητής Γ' Τάξεως", "498 Ειδικός Εισηγητής Β' Τάξεως", "499 Ειδικός Εισηγητής Α' Τάξεως", "501 2/3 ΓΕΕΘΑ ", "502 2/3 ΓΕΠΣ ", "503 1/3 Αντιστρατήγου ", "504 2/3 Αντιστρατήγου ", "505 1/3 Ταξιάρχου ",
            "506 2/3 Ταξιάρχου ", "507 1/2 Αστυνοµικού Διευθυντή ", "508 2/3 Αστυνοµικού Διευθυντή ", "509 2/3 Αστυνόµου Α΄ ", "510 2/3 Αστυνόµου Β΄ ", "511 1/2 Υπαστυνόµου Α΄ ", "512 2/3 Υπαστυνόµου Α΄ ", "513 1/2 Υπαστυνόµου Β΄ ", "514 2/3 Υπαστυνόµου Β΄ ", "515 2/3 Ανθυπαστυνόµου",
            "516 2/3 Αρχιφύλακα ", "517 Δοκίµου Υπαστυνόµου ", "518 2/3 Αστυνομικού Υποδιευθυντή", "519 2/3 Υποστρατήγου", "520 ΑΡΧΙΠΛΟΗΓΟΣ ΠΕΙΡ", "521 ΑΡΧΙΠΛΟΗΓΟΣ ΕΠΑΡΧΙΑΣ", "522 ΠΛΟΗΓΟΣ ΠΕΙΡ ", "523 ΠΛΟΗΓΟΣ ΕΠΑΡΧΙΑΣ", "524 ΝΑΥΤΗΣ (Δ)", "525 ΝΑΥΤΗΣ (ΑΔ)",
            "526 ΑΡΧΙΜΗΧΑΝΟΔΗΓΟΣ", "527 ΜΗΧΑΝΟΔΗΓΟΣ (Δ)", "528 ΚΥΒΕΡΝΗΤΗΣ (Δ)", "529 ΚΥΒΕΡΝΗΤΗΣ (ΑΔ)", "530 ΞΥΛΟΥΡΓΟΣ (ΑΔ)", "531 ΗΛΕΚΤΡΟΛΟΓΟΣ", "532 ΚΛΗΡΙΚΟΙ", "533 ΥΠΟΥΡΓΟΣ", "534 ΥΦΥΠΟΥΡΓΟΣ", "535 ΓΕΝΙΚΟΣ ΓΡΑΜΜΑΤΕΑΣ",
            "536 Διευθυντής Ερευνητικού Κέντρου", "537 Διευθυντής Ινστιτούτου Ερευνητικού Κέντρου", "538 ΑΝΑΠΛΗΡΩΤΗΣ ΥΠΟΥΡΓΟΣ", "539 ΕΙΔΙΚΟΣ ΓΡΑΜΜΑΤΕΑΣ", "540 ΔΙΟΙΚΗΤΗΣ ΝΟΣΟΚΟΜΕΙΟΥ", "541 ΑΝΑΠΛΗΡΩΤΗΣ ΔΙΟΙΚΗΤΗΣ ΝΟΣΟΚΟΜΕΙΟΥ", "542 ΠΡΟΕΔΡΟΣ Ν.Π.Δ.Δ", "543 ΑΝΤΙΠΡΟΕΔΡΟΣ Ν.Π.Δ.Δ", "544 Καθηγητής Ανώτατης Εκκλησιαστικής Ακαδημίας", "545 Αναπληρωτής Καθηγητής Ανώτατης Εκκλησιαστικής Ακαδημίας",
            "546 Επίκουρος Καθηγητής Ανώτατης Εκκλησιατικής Ακαδημίας", "547 Λέκτορας Ανώτατης Εκκλησιαστικής Ακαδημίας", "548 ΣΤ0", "549 Ε0", "550 Δ0", "551 Γ0", "552 Β0", "553 Α0", "554 Ε1", "555 Δ1",
            "556 Γ1", "557 Β1", "558 Α1", "559 Ε2", "560 Δ2", "561 Γ2", "562 Β2", "563 Α2", "564 Ε3", "565 Δ3",
            "566 Γ3", "567 Β3", "568 Α3", "569 Ε4", "570 Δ4", "571 Γ4", "572 Β4", "573 Α4", "574 Ε5", "575 Δ5",
            "576 Γ5", "577 Β5", "578 Α5", "579 Δ6", "580 Γ6", "581 Β6", "582 Α6", "583 Γ7", "584 Β7", "585 Α7",
            "586 Γ8", "587 Β8", "588 Α8", "589 ΕΠΙΤΡΟΠΟΣ ΤΗΣ ΕΠΙΚΡΑΤΕΙΑΣ ΤΩΝ Τ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΓΕΝΙΚΟΥ ΕΠΙΤΡΟΠΟΥ ΕΠΙΚΡΑΤΕΙΑΣ ΤΩΝ Τ.Δ.", "590 ΑΝΤΙΠΡΟΕΔΡΟΣ ΑΡΕΙΟΥ ΠΑΓΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΠΡΟΕΔΡΟΥ ΑΡΕΙΟΥ ΠΑΓΟΥ", "591 ΕΠΙΤΡΟΠΟΣ ΕΠΙΚΡΑΤΕΙΑΣ Τ.Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΠΡΟΕΔΡΟΥ ΣΤΕ", "592 ΣΥΜΒΟΥΛΟΣ Σ.Τ.Ε. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ ΣΤΕ", "593 ΑΡΕΟΠΑΓΙΤΗΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ ΑΡΕΙΟΥ ΠΑΓΟΥ", "594 ΑΝΤΙΕΙΣΑΓΓΕΛΕΑΣ ΑΡΕΙΟΥ ΠΑΓΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ ΑΡΕΙΟΥ ΠΑΓΟΥ", "595 ΑΝΤΕΠΙΤΡΟΠΟΣ ΕΠΙΚΡΑΤΕΙΑΣ Τ.Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΕΠΙΤΡΟΠΟΥ ΕΠΙΚΡΑΤΕΙΑΣ Τ.Δ.Δ.",
            "596 ΠΡΟΕΔΡΟΣ ΕΦΕΤΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ ΑΡΕΙΟΥ ΠΑΓΟΥ", "597 ΕΙΣΑΓΓΕΛΕΑΣ ΕΦΕΤΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΑΝΤΙΠΡΟΕΔΡΟΥ ΑΡΕΙΟΥ ΠΑΓΟΥ", "598 ΠΡΟΕΔΡΟΣ ΕΦΕΤΩΝ Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΕΠΙΤΡΟΠΟΥ ΕΠΙΚΡΑΤΕΙΑΣ Τ.Δ.Δ.", "599 ΠΑΡΕΔΡΟΣ Σ.Τ.Ε. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΣΥΜΒΟΥΛΟΥ ΣΤΕ", "600 ΠΑΡΕΔΡΟΣ Σ.Τ.Ε. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΣΥΜΒΟΥΛΟΥ ΣΤΕ", "601 ΕΦΕΤΗΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΠΡΟΕΔΡΟΥ ΕΦΕΤΩΝ", "602 ΕΦΕΤΗΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΠΡΟΕΔΡΟΥ ΕΦΕΤΩΝ", "603 ΑΝΤΙΕΙΣΑΓΓΕΛΕΑΣ ΕΦΕΤΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΜΕ ΕΙΣΑΓΓΕΛΕΑ ΕΦΕΤΩΝ", "604 ΑΝΤΙΕΙΣΑΓΓΕΛΕΑΣ ΕΦΕΤΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΕΙΣΑΓΓΕΛΕΑ ΕΦΕΤΩΝ", "605 ΕΦΕΤΗΣ Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΠΡΟΕΔΡΟΥ ΕΦΕΤΩΝ Δ.Δ.",
            "606 ΕΦΕΤΗΣ Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΠΡΟΕΔΡΟΥ ΕΦΕΤΩΝ Δ.Δ.", "607 ΠΡΟΕΔΡΟΣ ΠΡΩΤΟΔΙΚΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΤΟ ΒΜ ΕΦΕΤΗ ", "608 ΠΡΟΕΔΡΟΣ ΠΡΩΤΟΔΙΚΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 90% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΕΦΕΤΗ", "609 ΕΙΣΑΓΓΕΛΕΑΣ ΠΡΩΤΟΔΙΚΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΑΝΤΙΕΙΣΑΓΓΕΛΕΑ ΕΦΕΤΩΝ", "610 ΕΙΣΑΓΓΕΛΕΑΣ ΠΡΩΤΟΔΙΚΩΝ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 90% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΑΝΤΙΕΙΣΑΓΓΕΛΕΑ ΕΦΕΤΩΝ", "611 ΠΡΟΕΔΡΟΣ ΠΡΩΤΟΔΙΚΩΝ Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΤΟ ΒΜ ΕΦΕΤΗ Δ.Δ.", "612 ΠΡΟΕΔΡΟΣ ΠΡΩΤΟΔΙΚΩΝ Δ.Δ. ΜΕ ΠΡΟΣΑΥΞΗΣΗ 90% ΤΗΣ ΔΙΑΦΟΡΑΣ ΜΕ ΒΜ ΕΦΕΤΗ Δ.Δ.", "613 ΕΙΡΗΝΟΔΙΚΗΣ Α' ΤΑΞΗΣ ΜΕ ΜΙΣΘΟ ΕΦΕΤΗ", "614 ΑΝΤΙΠΡΟΕΔΡΟΣ & ΕΠΙΤΡΟΠΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΠΡΟΕΔΡΟΥ & ΓΕΝΙΚΟΥ ΕΠΙΤΡΟΠΟΥ", "615 ΣΥΜΒΟΥΛΟΣ &ΑΝΤΕΠΙΤΡΟΠΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ & ΕΠΙΤΡΟΠΟΥ",
            "616 ΣΥΜΒΟΥΛΟΣ &ΑΝΤΕΠΙΤΡΟΠΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ", "617 ΠΑΡΕΔΡΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΣΥΜΒΟΥΛΟΥ & ΑΝΤΕΠΙΤΡΟΠΟΥ", "618 ΠΑΡΕΔΡΟΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΣΥΜΒΟΥΛΟΥ & ΑΝΤΕΠΙΤΡΟΠΟΥ", "619 ΕΙΣΗΓΗΤΗΣ ΤΟΥ ΕΛΕΓΚΤΙΚΟΥ ΣΥΝΕΔΡΙΟΥ ΜΕ ΠΡΟΣΑΥΞΗΣΗ ΠΑΡΕΔΡΟΥ ΣΥΝΟΛΟ ΑΠΟΔ & ΕΠΙΔΟΜΑΤΩΝ", "620 ΑΝΤΙΠΡΟΕΔΡΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ  ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΠΡΟΕΔΡΟΥ", "621 ΝΟΜΙΚΟΣ ΣΥΜΒΟΥΛΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 70% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΜ ΑΝΤΙΠΡΟΕΔΡΟΥ", "622 ΠΑΡΕΔΡΟΣ ΤΟΥ ΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 95% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΟΥ", "623 ΠΑΡΕΔΡΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΟΥ", "624 ΔΙΚ/ΚΟΣ ΠΛΗΡ/ΣΙΟΣ Α ΤΑΞΗΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 90% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΠΑΡΕΔΡΟΥ", "625 ΔΙΚ/ΚΟΣ ΠΛΗΡ/ΣΙΟΣ Α ΤΑΞΗΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΠΑΡΕΔΡΟΥ",
            "626 ΔΙΚΑΣΤΙΚΟΣ ΠΛΗΡΕΞΟΥΣΙΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 90% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΔΙΚΑΣΤ. ΠΛΗΡ. Α ΤΑΞΗΣ", "627 ΔΙΚΑΣΤΙΚΟΣ ΠΛΗΡΕΞΟΥΣΙΟΣ ΤΟΥ ΝΟΜΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ ΤΟΥ ΚΡΑΤΟΥΣ ΜΕ ΠΡΟΣΑΥΞΗΣΗ 50% ΤΗΣ ΔΙΑΦΟΡΑΣ ΒΑΣΙΚΟΥ ΜΙΣΘΟΥ ΔΙΚΑΣΤ. ΠΛΗΡ. Α ΤΑΞΗΣ", "628 ΥΠΟΣΤΡΑΤΗΓΟΣ-1/3 ΑΝΤΙΣΤΡΑΤΗΓΟΥ", "629 ΣΥΝΤΑΓΜΑΤΑΡΧΗΣ-2/3 ΤΑΞΙΑΡΧΟΥ", "630 ΣΥΝΤΑΓΜΑΤΑΡΧΗΣ-1/3 ΤΑΞΙΑΡΧΟΥ", "631 ΑΝΤΙΣΥΝΤΑΓΜΑΤΑΡΧΗΣ-2/3 ΣΥΝΤΑΓΜΑΤΑΡΧΗ", "632 ΑΝΤΙΣΥΝΤΑΓΜΑΤΑΡΧΗΣ-1/2 ΣΥΝΤΑΓΜΑΤΑΡΧΗ", "633 ΤΑΓΜΑΤΑΡΧΗΣ-2/3 ΑΝΤΙΣΥΝΤΑΓΜΑΤΑΡΧΗ", "634 ΛΟΧΑΓΟΣ-2/3 ΤΑΓΜΑΤΑΡΧΗ", "635 ΥΠΟΛΟΧΑΓΟΣ-2/3 ΛΟΧΑΓΟΥ",
            "636 ΑΝΘΥΠΟΛΟΧΑΓΟΣ-2/3 ΥΠΟΛΟΧΑΓΟΥ", "637 ΑΝΘΥΠΑΣΠΙΣΤΗΣ-2/3 ΑΝΘΥΠΟΛΟΧΑΓΟΥ", "638 ΑΡΧΙΛΟΧΙΑΣ-2/3 ΑΝΘΥΠΑΣΠΙΣΤΗ", "639 ΕΠΙΛΟΧΙΑΣ-2/3 ΑΡΧΙΛΟΧΙΑ", "640 ΛΟΧΙΑΣ-2/3 ΕΠΙΛΟΧΙΑ", "641 ΥΠΟΝΑΥΑΡΧΟΣ - 1/3 ΑΝΤΙΝΑΥΑΡΧΟΥ", "642ΠΛΟΙΑΡΧΟΣ - 2/3 ΑΡΧΙΠΛΟΙΑΡΧΟΥ", "643 ΠΛΟΙΑΡΧΟΣ - 1/3 ΑΡΧΙΠΛΟΙΑΡΧΟΥ", "644 ΑΝΤΙΠΛΟΙΑΡΧΟΣ - 2/3 ΠΛΟΙΑΡΧΟΥ", "645 ΑΝΤΙΠΛΟΙΑΡΧΟΣ - 1/2 ΠΛΟΙΑΡΧΟΥ",
            "646 ΠΛΩΤΑΡΧΗΣ - 2/3 ΑΝΤΙΠΛΟΙΑΡΧΟΥ", "647 ΥΠΟΠΛΟΙΑΡΧΟΣ - 2/3 ΠΛΩΤΑΡΧΗ", "648 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΣ - 2/3 ΥΠΟΠΛΟΙΑΡΧΟΥ", "649 ΣΗΜΑΙΟΦΟΡΟΣ - 2/3 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΥ", "650 ΑΝΘΥΠΑΣΠΙΣΤΗΣ - 2/3 ΣΗΜΑΙΟΦΟΡΟΥ", "651 ΑΡΧΙΚΕΛΕΥΣΤΗΣ - 2/3 ΑΝΘΥΠΑΣΠΙΣΤΗ", "652 ΕΠΙΚΕΛΕΥΣΤΗΣ - 2/3 ΑΡΧΙΚΕΛΕΥΣΤΗ", "653 ΚΕΛΕΥΣΤΗΣ - 2/3 ΕΠΙΚΕΛΕΥΣΤΗ", "654 ΝΑΥΤΗΣ (ΕΠ.ΟΠ.)", "655 ΝΑΥΤΗΣ O.B.A.",
            "656 ΕΦΕΔΡΟΣ ΣΗΜΑΙΟΦΟΡΟΣ (ΣΕΑ)", "657 ΥΠΟΠΤΕΡΑΡΧΟΣ-1/3 ΑΝΤΙΠΤΕΡΑΡΧΟΥ", "658 ΤΑΞΙΑΡΧΟΣ-2/3 ΥΠΟΠΤΕΡΑΡΧΟΥ", "659 ΣΜΗΝΑΡΧΟΣ-2/3 ΤΑΞΙΑΡΧΟΥ", "660 ΣΜΗΝΑΡΧΟΣ-1/3 ΤΑΞΙΑΡΧΟΥ", "661 ΑΝΤΙΣΜΗΝΑΡΧΟΣ-2/3 ΣΜΗΝΑΡΧΟΥ", "662 ΑΝΤΙΣΜΗΝΑΡΧΟΣ-1/2 ΣΜΗΝΑΡΧΟΥ", "663 ΕΠΙΣΜΗΝΑΓΟΣ-2/3 ΑΝΤΙΣΜΗΝΑΡΧΟΥ", "664 ΣΜΗΝΑΓΟΣ-2/3 ΕΠΙΣΜΗΝΑΓΟΥ", "665 ΥΠΟΣΜΗΝΑΓΟΣ - 2/3 ΣΜΗΝΑΓΟΥ",
            "666 ΑΝΘΥΠΟΣΜΗΝΑΓΟΣ-2/3 ΥΠΟΣΜΗΝΑΓΟΥ", "667 ΑΝΘΥΠΑΣΠΙΣΤΗΣ-2/3 ΑΝΘΥΠΟΣΜΗΝΑΓΟΥ", "668 ΑΡΧΙΣΜΗΝΙΑΣ-2/3 ΑΝΘΥΠΑΣΠΙΣΤΗ", "669 ΕΠΙΣΜΗΝΙΑΣ-2/3 ΑΡΧΙΣΜΗΝΙΑ", "670 ΣΜΗΝΙΑΣ-2/3 ΕΠΙΣΜΗΝΙΑ", "671 ΑΝΘΥΠΟΣΜΗΝΑΓΟΣ ΕΚ ΔΕΑ", "672 ΑΝΤΙΣΤΡΑΤΗΓΟΣ-ΑΡΧΗΓΟΣ ΠΥΡΟΣΒΕΣΤΙΚΟΥ ΣΩΜΑΤΟΣ          ", "673 ΥΠΟΣΤΡΑΤΗΓΟΣ-ΑΝΤΙΣΤΡΑΤΗΓΟΥ     ", "674 ΥΠΟΣΤΡΑΤΗΓΟΣ-1/3 ΑΝΤΙΣΤΡΑΤΗΓΟΥ ", "675 ΑΡΧΙΠΥΡΑΡΧΟΣ-ΑΝΤΙΣΤΡΑΤΗΓΟΥ     ",
            "676 ΑΡΧΙΠΥΡΑΡΧΟΣ-1/3 ΑΝΤΙΣΤΡΑΤΗΓΟΥ ", "677 ΑΡΧΙΠΥΡΑΡΧΟΣ-ΥΠΟΣΤΡΑΤΗΓΟΥ      ", "678 ΠΥΡΑΡΧΟΣ-ΑΝΤΙΣΤΡΑΤΗΓΟΥ         ", "679 ΠΥΡΑΡΧΟΣ-ΥΠΟΣΤΡΑΤΗΓΟΥ          ", "680 ΠΥΡΑΡΧΟΣ-2/3 ΥΠΟΣΤΡΑΤΗΓΟΥ      ", "681 ΠΥΡΑΡΧΟΣ-ΑΡΧΙΠΥΡΑΡΧΟΥ          ", "682 ΠΥΡΑΡΧΟΣ-2/3 ΑΡΧΙΠΥΡΑΡΧΟΥ      ", "683 ΑΝΤΙΠΥΡΑΡΧΟΣ-ΥΠΟΣΤΡΑΤΗΓΟΥ      ", "684 ΑΝΤΙΠΥΡΑΡΧΟΣ-ΑΡΧΙΠΥΡΑΡΧΟΥ      ", "685 ΑΝΤΙΠΥΡΑΡΧΟΣ-2/3 ΑΡΧΙΠΥΡΑΡΧΟΥ  ",
            "686 ΑΝΤΙΠΥΡΑΡΧΟΣ-1/3 ΑΡΧΙΠΥΡΑΡΧΟΥ  ", "687 ΑΝΤΙΠΥΡΑΡΧΟΣ-ΠΥΡΑΡΧΟΥ          ", "688 ΑΝΤΙΠΥΡΑΡΧΟΣ-2/3 ΠΥΡΑΡΧΟΥ      ", "689 ΕΠΙΠΥΡΑΓΟΣ-ΑΡΧΙΠΥΡΑΡΧΟΥ        ", "690 ΕΠΙΠΥΡΑΓΟΣ-2/3 ΑΡΧΙΠΥΡΑΡΧΟΥ    ", "691 ΕΠΙΠΥΡΑΓΟΣ-1/3 ΑΡΧΙΠΥΡΑΡΧΟΥ    ", "692 ΕΠΙΠΥΡΑΓΟΣ-ΠΥΡΑΡΧΟΥ            ", "693 ΕΠΙΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΡΧΟΥ        ", "694 ΕΠΙΠΥΡΑΓΟΣ-1/2 ΠΥΡΑΡΧΟΥ        ", "695 ΕΠΙΠΥΡΑΓΟΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ        ",
            "696 ΕΠΙΠΥΡΑΓΟΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ    ", "697 ΠΥΡΑΓΟΣ-2/3 ΑΡΧΙΠΥΡΑΡΧΟΥ       ", "698 ΠΥΡΑΓΟΣ-1/3 ΑΡΧΙΠΥΡΑΡΧΟΥ       ", "699 ΠΥΡΑΓΟΣ-ΠΥΡΑΡΧΟΥ               ", "700 ΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΡΧΟΥ           ", "701 ΠΥΡΑΓΟΣ-1/2 ΠΥΡΑΡΧΟΥ           ", "702 ΠΥΡΑΓΟΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ           ", "703 ΠΥΡΑΓΟΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ       ", "704 ΠΥΡΑΓΟΣ-ΕΠΙΠΥΡΑΓΟΥ             ", "705 ΠΥΡΑΓΟΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ         ",
            "706 ΥΠΟΠΥΡΑΓΟΣ-2/3 ΑΡΧΙΠΥΡΑΡΧΟΥ    ", "707 ΥΠΟΠΥΡΑΓΟΣ-1/3 ΑΡΧΙΠΥΡΑΡΧΟΥ    ", "708 ΥΠΟΠΥΡΑΓΟΣ-ΠΥΡΑΡΧΟΥ            ", "709 ΥΠΟΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΡΧΟΥ        ", "710 ΥΠΟΠΥΡΑΓΟΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ        ", "711 ΥΠΟΠΥΡΑΓΟΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ    ", "712 ΥΠΟΠΥΡΑΓΟΣ-ΕΠΙΠΥΡΑΓΟΥ          ", "713 ΥΠΟΠΥΡΑΓΟΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ      ", "714 ΥΠΟΠΥΡΑΓΟΣ-ΠΥΡΑΓΟΥ             ", "715 ΥΠΟΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΓΟΥ         ",
            "716 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-ΠΥΡΑΡΧΟΥ         ", "717 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΡΧΟΥ     ", "718 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-1/2 ΠΥΡΑΡΧΟΥ     ", "719 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-1/3 ΠΥΡΑΡΧΟΥ     ", "720 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ     ", "721 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ ", "722 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-ΕΠΙΠΥΡΑΓΟΥ       ", "723 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ   ", "724 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-ΠΥΡΑΓΟΥ          ", "725 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-2/3 ΠΥΡΑΓΟΥ      ",
            "726 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-ΥΠΟΠΥΡΑΓΟΥ       ", "727 ΑΝΘΥΠΟΠΥΡΑΓΟΣ-2/3 ΥΠΟΠΥΡΑΓΟΥ   ", "728 ΠΥΡΟΝΟΜΟΣ-ΠΥΡΑΡΧΟΥ             ", "729 ΠΥΡΟΝΟΜΟΣ-2/3 ΠΥΡΑΡΧΟΥ         ", "730 ΠΥΡΟΝΟΜΟΣ-1/2 ΠΥΡΑΡΧΟΥ         ", "731 ΠΥΡΟΝΟΜΟΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ         ", "732 ΠΥΡΟΝΟΜΟΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ     ", "733 ΠΥΡΟΝΟΜΟΣ-ΕΠΙΠΥΡΑΓΟΥ           ", "734 ΠΥΡΟΝΟΜΟΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ       ", "735 ΠΥΡΟΝΟΜΟΣ-ΠΥΡΑΓΟΥ              ",
            "736 ΠΥΡΟΝΟΜΟΣ-2/3 ΠΥΡΑΓΟΥ          ", "737 ΠΥΡΟΝΟΜΟΣ-ΥΠΟΠΥΡΑΓΟΥ           ", "738 ΠΥΡΟΝΟΜΟΣ-2/3 ΥΠΟΠΥΡΑΓΟΥ       ", "739 ΠΥΡΟΝΟΜΟΣ-ΑΝΘΥΠΟΠΥΡΑΓΟΥ        ", "740 ΠΥΡΟΝΟΜΟΣ-2/3 ΑΝΘΥΠΟΠΥΡΑΓΟΥ    ", "741 ΠΥΡΟΝΟΜΟΣ-1/2 ΑΝΘΥΠΟΠΥΡΑΓΟΥ    ", "742 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΑΡΧΟΥ   ", "743 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΠΥΡΑΡΧΟΥ   ", "744 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ   ", "745 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΤΙΠ/ΡΧΟΥ ",
            "746 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΕΠΙΠΥΡΑΓΟΥ     ", "747 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ ", "748 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΑΓΟΥ        ", "749 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΑΓΟΥ    ", "750 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΥΠΟΠΥΡΑΓΟΥ     ", "751 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΥΠΟΠΥΡΑΓΟΥ ", "752 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΑΝΘΥΠΟΠΥΡΑΓΟΥ  ", "753 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΘΥΠΟΠΥΡΑΓΟΥ", "754 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΑΝΘΥΠΟΠΥΡΑΓΟΥ", "755 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΟΝΟΜΟΥ      ",
            "756 ΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΟΝΟΜΟΥ  ", "757 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ ", "758 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΕΠΙΠΥΡΑΓΟΥ   ", "759 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ ", "760 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΑΓΟΥ      ", "761 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΑΓΟΥ  ", "762 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΥΠΟΠΥΡΑΓΟΥ   ", "763 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΥΠΟΠΥΡΑΓΟΥ ", "764 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΥΠΟΠΥΡΑΓΟΥ ", "765 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΑΝΘΥΠΟΠΥΡΑΓΟΥ",
            "766 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΘΥΠΟΠΥΡΑΓΟΥ", "767 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΑΝΘΥΠΟΠΥΡΑΓΟΥ", "768 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΟΝΟΜΟΥ    ", "769 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΟΝΟΜΟΥ", "770 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-ΑΡΧΙΠΥΡΟΣΒΕΣΤΟΥ", "771 ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΡΧΙΠΥΡΟΣΒΕΣΤΟΥ ", "772 ΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΠΥΡΑΡΧΟΥ       ", "773 ΠΥΡΟΣΒΕΣΤΗΣ-ΑΝΤΙΠΥΡΑΡΧΟΥ       ", "774 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΤΙΠΥΡΑΡΧΟΥ   ", "775 ΠΥΡΟΣΒΕΣΤΗΣ-ΕΠΙΠΥΡΑΓΟΥ         ",
            "776 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΕΠΙΠΥΡΑΓΟΥ     ", "777 ΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΑΓΟΥ            ", "778 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΑΓΟΥ        ", "779 ΠΥΡΟΣΒΕΣΤΗΣ-ΥΠΟΠΥΡΑΓΟΥ         ", "780 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΥΠΟΠΥΡΑΓΟΥ     ", "781 ΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΥΠΟΠΥΡΑΓΟΥ     ", "782 ΠΥΡΟΣΒΕΣΤΗΣ-ΑΝΘΥΠΟΠΥΡΑΓΟΥ      ", "783 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΝΘΥΠΟΠΥΡΑΓΟΥ  ", "784 ΠΥΡΟΣΒΕΣΤΗΣ-1/2 ΑΝΘΥΠΟΠΥΡΑΓΟΥ  ", "785 ΠΥΡΟΣΒΕΣΤΗΣ-ΠΥΡΟΝΟΜΟΥ          ",
            "786 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΠΥΡΟΝΟΜΟΥ      ", "787 ΠΥΡΟΣΒΕΣΤΗΣ-ΑΡΧΙΠΥΡΟΣΒΕΣΤΟΥ    ", "788 ΠΥΡΟΣΒΕΣΤΗΣ-2/3 ΑΡΧΙΠΥΡΟΣΒΕΣΤΟΥ", "789 ΠΥΡΟΣΒΕΣΤΗΣ-ΥΠΑΡΧΙΠΥΡΟΣΒΕΣΤΟΥ  ", "790 ΥΠΟΝΑΥΑΡΧΟΣ - 1/3 ΑΝΤΙΝΑΥΑΡΧΟΥ", "791 ΠΛΟΙΑΡΧΟΣ - 2/3 ΑΡΧΙΠΛΟΙΑΡΧΟΥ", "792 ΠΛΟΙΑΡΧΟΣ - 1/3 ΑΡΧΙΠΛΟΙΑΡΧΟΥ", "793 ΑΝΤΙΠΛΟΙΑΡΧΟΣ - 2/3 ΠΛΟΙΑΡΧΟΥ", "794 ΑΝΤΙΠΛΟΙΑΡΧΟΣ - 1/2 ΠΛΟΙΑΡΧΟΥ", "795 ΠΛΩΤΑΡΧΗΣ - 2/3 ΑΝΤΙΠΛΟΙΑΡΧΟΥ",
            "796 ΥΠΟΠΛΟΙΑΡΧΟΣ - 2/3 ΠΛΩΤΑΡΧΗ", "797 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΣ - 2/3 ΥΠΟΠΛΟΙΑΡΧΟΥ", "798 ΣΗΜΑΙΟΦΟΡΟΣ - 2/3 ΑΝΘΥΠΟΠΛΟΙΑΡΧΟΥ", "799 ΑΝΘΥΠΑΣΠΙΣΤΗΣ - 2/3 ΣΗΜΑΙΟΦΟΡΟΥ", "800 ΑΝΘΥΠΑΣΠΙΣΤΗΣ - 1/2 ΣΗΜΑΙΟΦΟΡΟΥ", "801 ΑΡΧΙΚΕΛΕΥΣΤΗΣ - 2/3 ΑΝΘΥΠΑΣΠΙΣΤΗ", "802 ΕΠΙΚΕΛΕΥΣΤΗΣ - 2/3 ΑΡΧΙΚΕΛΕΥΣΤΗ", "803 ΔΟΚΙΜΟΣ ΛΙΜΕΝΟΦΥΛΑΚΑΣ", "804 ΔΟΚΙΜΟΣ ΣΗΜΑΙΟΦΟΡΟΣ -15% ΣΗΜΑΙΟΦΟΡΟΥ", "805 ΔΟΚΙΜΟΣ ΥΠΑΞΙΩΜΑΤΙΚΟΣ Λ.Σ.-15% ΚΕΛΕΥΣΤΗ",
            "806 ΑΝΤΙΣΤΡΑΤΗΓΟΣ - Αρχηγός Ελληνικής αστυνομίας", "807 ΑΝΤΙΣΤΡΑΤΗΓΟΣ - Γενικού Επιθεωρητή Αστυνομίας", "808 ΥΠΟΣΤΡΑΤΗΓΟΣ - Γενικού Επιθεωρητή Αστυνομίας", "809 ΥΠΟΣΤΡΑΤΗΓΟΣ - Αντιστράτηγου", "810 ΤΑΞΙΑΡΧΟΣ - 1/3 Αντιστράτηγου", "811 ΤΑΞΙΑΡΧΟΣ - Υποστράτηγου", "812 ΑΣΤΥΝΟΜΙΚΟΣ ΔΙΕΥΘΥΝΤΗΣ - Υποστράτηγου", "813 ΑΣΤΥΝΟΜΙΚΟΣ ΔΙΕΥΘΥΝΤΗΣ - Ταξίαρχου", "814 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠΟΔΙΕΥΘΥΝΤΗΣ - Ταξίαρχου", "815 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠΟΔΙΕΥΘΥΝΤΗΣ - 2/3 Ταξίαρχου",
            "816 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠΟΔΙΕΥΘΥΝΤΗΣ - Αστυνομικού Διευθυντή", "817 ΑΣΤΥΝΟΜΟΣ Α' - 2/3 Ταξίαρχου", "818 ΑΣΤΥΝΟΜΟΣ Α' - 1/3 Ταξίαρχου", "819 ΑΣΤΥΝΟΜΟΣ Α' - Αστυνομικού Διευθυντή", "820 ΑΣΤΥΝΟΜΟΣ Α' - 2/3 Αστυνομικού Διευθυντή", "821 ΑΣΤΥΝΟΜΟΣ Α' - Αστυνομικού Υποδιευθυντή", "822 ΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνομικού Διευθυντή", "823 ΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνομικού Υποδιευθυντή", "824 ΑΣΤΥΝΟΜΟΣ Β' - 2/3 Ταξίαρχου", "825 ΑΣΤΥΝΟΜΟΣ Β' - 1/3 Ταξίαρχου",
            "826 ΑΣΤΥΝΟΜΟΣ Β' - Αστυνομικού Διευθυντή", "827 ΑΣΤΥΝΟΜΟΣ Β' - Αστυνομικού Υποδιευθυντή", "828 ΑΣΤΥΝΟΜΟΣ Β' - Αστυνόμου Α'", "829 ΑΣΤΥΝΟΜΟΣ Β' - Αστυνόμου Β'", "830 ΥΠΑΣΤΥΝΟΜΟΣ Α' - 1/3 Ταξιάρχου", "831 ΥΠΑΣΤΥΝΟΜΟΣ Α' - Αστυνομικού Διευθυντή", "832 ΥΠΑΣΤΥΝΟΜΟΣ Α' - 2/3 Αστυνομικού Διευθυντή", "833 ΥΠΑΣΤΥΝΟΜΟΣ Α' - Αστυνομικού Υποδιευθυντή", "834 ΥΠΑΣΤΥΝΟΜΟΣ Α' - 2/3 Αστυνομικού Υποδιευθυντή", "835 ΥΠΑΣΤΥΝΟΜΟΣ Α' - Αστυνόμου Α'",
            "836 ΥΠΑΣΤΥΝΟΜΟΣ Α' - 2/3 Αστυνόμου A'", "837 ΥΠΑΣΤΥΝΟΜΟΣ Α' - Αστυνόμου Β'", "838 ΥΠΑΣΤΥΝΟΜΟΣ Α' - 2/3 Αστυνόμου Β'", "839 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Ταξίαρχου", "840 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 1/3 Ταξίαρχου", "841 ΥΠΑΣΤΥΝΟΜΟΣ Β' - Αστυνομικού Διευθυντή", "842 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνομικού Διευθυντή", "843 ΥΠΑΣΤΥΝΟΜΟΣ Β' - Αστυνομικού Υποδιευθυντή", "844 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνομικού Υποδιευθυντή", "845 ΥΠΑΣΤΥΝΟΜΟΣ Β' - Αστυνόμου Α'",
            "846 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνόμου Α'", "847 ΥΠΑΣΤΥΝΟΜΟΣ Β' - Αστυνόμου Β'", "848 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Αστυνόμου Β'", "849 ΥΠΑΣΤΥΝΟΜΟΣ Β' - Υπαστυνόμου Α'", "850 ΥΠΑΣΤΥΝΟΜΟΣ Β' - 2/3 Υπαστυνόμου Α'", "851 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Αστυνομικού Διευθυντή", "852 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - 1/2 Αστυνομικού Διευθυντή", "853 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Αστυνομικού Υποδιευθυντή", "854 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Αστυνόμου Α'", "855 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Αστυνόμου Α'",
            "856 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Αστυνόμου Β'", "857 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Αστυνόμου Β'", "858 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Υπαστυνόμου Α'", "859 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Υπαστυνόμου Α'", "860ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Υπαστυνόμου Β'", "861 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Υπαστυνόμου Β'", "862 ΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Αστυνομικού Διευθυντή", "863 ΑΡΧΙΦΥΛΑΚΑΣ - Αστυνομικού Υποδιευθυντή", "864 ΑΡΧΙΦΥΛΑΚΑΣ - Αστυνόμου Α'", "865 ΑΡΧΙΦΥΛΑΚΑΣ - Αστυνόμου Β'",
            "866 ΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Αστυνόμου Β'", "867 ΑΡΧΙΦΥΛΑΚΑΣ - Υπαστυνόμου Α'", "868 ΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Α'", "869 ΑΡΧΙΦΥΛΑΚΑΣ - Υπαστυνόμου Β'", "870 ΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Β'", "871 ΑΡΧΙΦΥΛΑΚΑΣ - Ανθυπαστυνόμου", "872 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Ανθυπαστυνόμου", "873 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Αρχιφύλακα", "874 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Αστυνομικού Υποδιευθυντή", "875 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Αστυνόμου Α'",
            "876 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Αστυνόμου Β'", "877 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Υπαστυνόμου Α'", "878 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - Υπαστυνόμου Β'", "879 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Ανθυπαστυνόμου", "880 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Αρχιφύλακα", "881 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Α'", "882 ΥΠΑΡΧΙΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Β'", "883 ΑΣΤΥΦΥΛΑΚΑΣ - 1/2 Αστυνομικού Διευθυντή", "884 ΑΣΤΥΦΥΛΑΚΑΣ - Αστυνομικού Υποδιευθυντή", "885 ΑΣΤΥΦΥΛΑΚΑΣ - Αστυνόμου Α'",
            "886 ΑΣΤΥΦΥΛΑΚΑΣ - Αστυνόμου Β'", "887 ΑΣΤΥΦΥΛΑΚΑΣ - Υπαστυνόμου Α'", "888 ΑΣΤΥΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Α'", "889 ΑΣΤΥΦΥΛΑΚΑΣ - Υπαστυνόμου Β'", "890 ΑΣΤΥΦΥΛΑΚΑΣ - 2/3 Υπαστυνόμου Β'", "891 ΑΣΤΥΦΥΛΑΚΑΣ - Ανθυπαστυνόμου", "892 ΑΣΤΥΦΥΛΑΚΑΣ - 2/3 Ανθυπαστυνόμου", "893 ΑΣΤΥΦΥΛΑΚΑΣ - Αρχιφύλακα", "894 ΑΣΤΥΦΥΛΑΚΑΣ - 2/3 Αρχιφύλακα", "895 ΑΣΤΥΦΥΛΑΚΑΣ - Υπαρχιφύλακα",
            "896 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - Ανθυπαστυνόμου", "897 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - Δόκιμου Υπαστυνόμου", "898 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - Υπαστυνόμου Β'", "899 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Ανθυπαστυνόμου", "900 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Υπαστυνόμου Β'", "901 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - Αρχιφύλακας", "902 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - 2/3 Αρχιφύλακς", "903 ΔΟΚΙΜΟΣ ΥΠΑΣΤΥΝΟΜΟΣ - Υπαρχιφύλακας", "904 ΑΡΧΗΓΟΣ ΠΥΡΟΣΒΕΣΤΙΚΟΥ ΣΩΜΑΤΟΣ-ΑΡΧΗΓΟΥ ΓΕΕΘΑ               ", "905 ΑΡΧΗΓΟΣ ΠΥΡΟΣΒΕΣΤΙΚΟΥ ΣΩΜΑΤΟΣ-2/3 ΑΡΧΗΓΟΥ ΓΕΕΘΑ                     ",
            "906 ΑΝΤΙΣΤΡΑΤΗΓΟΣ-ΓΕΝΙΚΟΥ ΕΠΙΘΕΩΡΗΤΗ ΣΤΡΑΤΟΥ", "907 ΑΝΤΙΣΤΡΑΤΗΓΟΣ-2/3 ΓΕΝΙΚΟΥ ΕΠΙΘΕΩΡΗΤΗ ΣΤΡΑΤΟΥ", "908 ΥΠΟΣΤΡΑΤΗΓΟΣ-2/3 ΑΝΤΙΣΤΡΑΤΗΓΟΥ ", "909 ΑΡΧΙΠΥΡΑΡΧΟΣ-2/3 ΑΝΤΙΣΤΡΑΤΗΓΟΥ ", "910 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠΟΔΙΕΥΘΥΝΤΗΣ - 1/3 Ταξίαρχου", "911 ΑΣΤΥΝΟΜΙΚΟΣ ΥΠΟΔΙΕΥΘΥΝΤΗΣ - 2/3 Αστυνομικού Διευθυντή", "912 ΑΝΑΠΛΗΡΩΤΗΣ ΓΕΝΙΚΟΣ ΓΡΑΜΜΑΤΕΑΣ", "913 Διοικητής Αγίου Όρους", "914 Υποδιοικητής Αγίου Όρους", "915 Σπουδαστής Διπλωματικής Ακαδημίας",
            "916 ΥΠΟΣΤΡΑΤΗΓΟΣ - 1/3 Αντιστράτηγου", "917 ΤΑΞΙΑΡΧΟΣ - Αντιστράτηγου", "918 ΤΑΞΙΑΡΧΟΣ - Ταξίαρχου", "919 ΑΣΤΥΝ.  ΔΙΕΥΘΥΝΤΗ - 2/3 Ταξίαρχου", "920 ΑΝΘΥΠΑΣΤΥΝΟΜΟΣ - Ανθυπαστυνόμος", "998 Άλλος Βαθμός", "999 Χωρίς Βαθμό"})
        Me.Ebathmos.Location = New System.Drawing.Point(103, 361)
        Me.Ebathmos.Name = "Ebathmos"
        Me.Ebathmos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ebathmos.Size = New System.Drawing.Size(626, 24)
        Me.Ebathmos.TabIndex = 61
        '
        'Ekat
        '
        Me.Ekat.BackColor = System.Drawing.SystemColors.Window
        Me.Ekat.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ekat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ekat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ekat.Items.AddRange(New Object() {"ΠΕ - Πανεπιστημιακής εκπαίδευσης Ν.3205/2003 άρ. 3 §3 ", "ΤΕ - Τεχνικής εκπαίδευσης Ν.3205/2003 άρ. 3 §3 ", "ΔΕ - Δευτεροβάθμιας εκπαίδευσης Ν.3205/2003 άρ. 3 §3 ", "ΥΕ - Υποχρεωτικής εκπαίδευσης Ν.3205/2003 άρ. 3 §3 ",
            "ΠΕ6 - Πανεπιστημιακής Εκπαίδ.με πτυχίο ή δίπλωμα εξαετούς φοίτησης ", "ΠΕ5 - Πανεπιστημιακής Εκπαίδ.με πτυχίο ή δίπλωμα πενταετούς φοίτησης",
            "ΤΕ1 - Κλάδος ΤΕ-1 του εκπαιδ.προσωπικού της δευτεροβάθμιας εκπαίδευσης", "ΔΕ1 - Κλάδος ΔΕ-1 του εκπαιδ.προσωπικού της δευτεροβάθμιας εκπαίδευσης",
            "ΤΕ2 - Κλάδος ΤΕ-2 του εκπαιδ.προσωπικού της δευτεροβάθμιας εκπαίδευσης ", "ΔΕ2 - Κλάδος ΔΕ-2 του εκπαιδ.προσωπικού της δευτεροβάθμιας εκπαίδευσης ",
            "ΠΕ0 - Πανεπιστημιακής Εκπαίδ.χωρίς δίπλωμα Πανεπιστημίου", "ΤΕ0 - Τεχνολογικής Εκπαίδευσης χωρίς δίπλωμα ΤΕΙ",
            "ΔΕ3 - ΔΕ με πτυχίο μέσων τεχν. σχολών (τυπικό προσόν διορισμού)", "ΕΕ - Ειδικό επιστημονικό προσωπικό ", "ΕΘ- Ειδικών Θέσεων ", "ΑΝΕΥ-Άνευ κατηγορίας εκπαίδευσης "})
        Me.Ekat.Location = New System.Drawing.Point(103, 338)
        Me.Ekat.Name = "Ekat"
        Me.Ekat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ekat.Size = New System.Drawing.Size(626, 24)
        Me.Ekat.TabIndex = 60
        '
        'AmKae29
        '
        Me.AmKae29.AcceptsReturn = True
        Me.AmKae29.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae29.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae29, CType(29, Short))
        Me.AmKae29.Location = New System.Drawing.Point(714, 319)
        Me.AmKae29.MaxLength = 6
        Me.AmKae29.Name = "AmKae29"
        Me.AmKae29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae29.Size = New System.Drawing.Size(60, 15)
        Me.AmKae29.TabIndex = 58
        '
        'AmKae28
        '
        Me.AmKae28.AcceptsReturn = True
        Me.AmKae28.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae28.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae28, CType(28, Short))
        Me.AmKae28.Location = New System.Drawing.Point(714, 298)
        Me.AmKae28.MaxLength = 6
        Me.AmKae28.Name = "AmKae28"
        Me.AmKae28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae28.Size = New System.Drawing.Size(60, 15)
        Me.AmKae28.TabIndex = 56
        '
        'AmKae27
        '
        Me.AmKae27.AcceptsReturn = True
        Me.AmKae27.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae27.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae27, CType(27, Short))
        Me.AmKae27.Location = New System.Drawing.Point(714, 277)
        Me.AmKae27.MaxLength = 6
        Me.AmKae27.Name = "AmKae27"
        Me.AmKae27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae27.Size = New System.Drawing.Size(60, 15)
        Me.AmKae27.TabIndex = 54
        '
        'AmKae26
        '
        Me.AmKae26.AcceptsReturn = True
        Me.AmKae26.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae26.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae26, CType(26, Short))
        Me.AmKae26.Location = New System.Drawing.Point(714, 256)
        Me.AmKae26.MaxLength = 6
        Me.AmKae26.Name = "AmKae26"
        Me.AmKae26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae26.Size = New System.Drawing.Size(60, 15)
        Me.AmKae26.TabIndex = 52
        '
        'AmKae25
        '
        Me.AmKae25.AcceptsReturn = True
        Me.AmKae25.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae25.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae25, CType(25, Short))
        Me.AmKae25.Location = New System.Drawing.Point(714, 235)
        Me.AmKae25.MaxLength = 6
        Me.AmKae25.Name = "AmKae25"
        Me.AmKae25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae25.Size = New System.Drawing.Size(60, 15)
        Me.AmKae25.TabIndex = 50
        '
        'AmKae24
        '
        Me.AmKae24.AcceptsReturn = True
        Me.AmKae24.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae24.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae24, CType(24, Short))
        Me.AmKae24.Location = New System.Drawing.Point(714, 214)
        Me.AmKae24.MaxLength = 6
        Me.AmKae24.Name = "AmKae24"
        Me.AmKae24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae24.Size = New System.Drawing.Size(60, 15)
        Me.AmKae24.TabIndex = 48
        '
        'AmKae23
        '
        Me.AmKae23.AcceptsReturn = True
        Me.AmKae23.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae23.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae23, CType(23, Short))
        Me.AmKae23.Location = New System.Drawing.Point(714, 193)
        Me.AmKae23.MaxLength = 6
        Me.AmKae23.Name = "AmKae23"
        Me.AmKae23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae23.Size = New System.Drawing.Size(60, 15)
        Me.AmKae23.TabIndex = 46
        '
        'AmKae22
        '
        Me.AmKae22.AcceptsReturn = True
        Me.AmKae22.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae22.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae22, CType(22, Short))
        Me.AmKae22.Location = New System.Drawing.Point(714, 172)
        Me.AmKae22.MaxLength = 6
        Me.AmKae22.Name = "AmKae22"
        Me.AmKae22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae22.Size = New System.Drawing.Size(60, 15)
        Me.AmKae22.TabIndex = 44
        '
        'AmKae21
        '
        Me.AmKae21.AcceptsReturn = True
        Me.AmKae21.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae21.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae21, CType(21, Short))
        Me.AmKae21.Location = New System.Drawing.Point(714, 151)
        Me.AmKae21.MaxLength = 6
        Me.AmKae21.Name = "AmKae21"
        Me.AmKae21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae21.Size = New System.Drawing.Size(60, 15)
        Me.AmKae21.TabIndex = 42
        '
        'AmKae20
        '
        Me.AmKae20.AcceptsReturn = True
        Me.AmKae20.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae20.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae20, CType(20, Short))
        Me.AmKae20.Location = New System.Drawing.Point(714, 130)
        Me.AmKae20.MaxLength = 6
        Me.AmKae20.Name = "AmKae20"
        Me.AmKae20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae20.Size = New System.Drawing.Size(60, 15)
        Me.AmKae20.TabIndex = 40
        '
        'AmKae19
        '
        Me.AmKae19.AcceptsReturn = True
        Me.AmKae19.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae19.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae19, CType(19, Short))
        Me.AmKae19.Location = New System.Drawing.Point(714, 109)
        Me.AmKae19.MaxLength = 6
        Me.AmKae19.Name = "AmKae19"
        Me.AmKae19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae19.Size = New System.Drawing.Size(60, 15)
        Me.AmKae19.TabIndex = 38
        '
        'AmKae18
        '
        Me.AmKae18.AcceptsReturn = True
        Me.AmKae18.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae18.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae18, CType(18, Short))
        Me.AmKae18.Location = New System.Drawing.Point(714, 88)
        Me.AmKae18.MaxLength = 6
        Me.AmKae18.Name = "AmKae18"
        Me.AmKae18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae18.Size = New System.Drawing.Size(60, 15)
        Me.AmKae18.TabIndex = 36
        '
        'AmKae17
        '
        Me.AmKae17.AcceptsReturn = True
        Me.AmKae17.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae17.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae17, CType(17, Short))
        Me.AmKae17.Location = New System.Drawing.Point(714, 67)
        Me.AmKae17.MaxLength = 6
        Me.AmKae17.Name = "AmKae17"
        Me.AmKae17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae17.Size = New System.Drawing.Size(60, 15)
        Me.AmKae17.TabIndex = 34
        '
        'AmKae16
        '
        Me.AmKae16.AcceptsReturn = True
        Me.AmKae16.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae16.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae16, CType(16, Short))
        Me.AmKae16.Location = New System.Drawing.Point(714, 46)
        Me.AmKae16.MaxLength = 6
        Me.AmKae16.Name = "AmKae16"
        Me.AmKae16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae16.Size = New System.Drawing.Size(60, 15)
        Me.AmKae16.TabIndex = 32
        '
        'AmKae15
        '
        Me.AmKae15.AcceptsReturn = True
        Me.AmKae15.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae15.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae15, CType(15, Short))
        Me.AmKae15.Location = New System.Drawing.Point(714, 25)
        Me.AmKae15.MaxLength = 6
        Me.AmKae15.Name = "AmKae15"
        Me.AmKae15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae15.Size = New System.Drawing.Size(60, 15)
        Me.AmKae15.TabIndex = 30
        '
        'AmKae14
        '
        Me.AmKae14.AcceptsReturn = True
        Me.AmKae14.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae14, CType(14, Short))
        Me.AmKae14.Location = New System.Drawing.Point(303, 319)
        Me.AmKae14.MaxLength = 6
        Me.AmKae14.Name = "AmKae14"
        Me.AmKae14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae14.Size = New System.Drawing.Size(60, 15)
        Me.AmKae14.TabIndex = 28
        '
        'AmKae13
        '
        Me.AmKae13.AcceptsReturn = True
        Me.AmKae13.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae13, CType(13, Short))
        Me.AmKae13.Location = New System.Drawing.Point(303, 298)
        Me.AmKae13.MaxLength = 6
        Me.AmKae13.Name = "AmKae13"
        Me.AmKae13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae13.Size = New System.Drawing.Size(60, 15)
        Me.AmKae13.TabIndex = 26
        '
        'AmKae12
        '
        Me.AmKae12.AcceptsReturn = True
        Me.AmKae12.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae12, CType(12, Short))
        Me.AmKae12.Location = New System.Drawing.Point(303, 277)
        Me.AmKae12.MaxLength = 6
        Me.AmKae12.Name = "AmKae12"
        Me.AmKae12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae12.Size = New System.Drawing.Size(60, 15)
        Me.AmKae12.TabIndex = 24
        '
        'AmKae11
        '
        Me.AmKae11.AcceptsReturn = True
        Me.AmKae11.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae11, CType(11, Short))
        Me.AmKae11.Location = New System.Drawing.Point(303, 256)
        Me.AmKae11.MaxLength = 6
        Me.AmKae11.Name = "AmKae11"
        Me.AmKae11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae11.Size = New System.Drawing.Size(60, 15)
        Me.AmKae11.TabIndex = 22
        '
        'AmKae10
        '
        Me.AmKae10.AcceptsReturn = True
        Me.AmKae10.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae10, CType(10, Short))
        Me.AmKae10.Location = New System.Drawing.Point(303, 235)
        Me.AmKae10.MaxLength = 6
        Me.AmKae10.Name = "AmKae10"
        Me.AmKae10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae10.Size = New System.Drawing.Size(60, 15)
        Me.AmKae10.TabIndex = 20
        '
        'AmKae9
        '
        Me.AmKae9.AcceptsReturn = True
        Me.AmKae9.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae9, CType(9, Short))
        Me.AmKae9.Location = New System.Drawing.Point(303, 214)
        Me.AmKae9.MaxLength = 6
        Me.AmKae9.Name = "AmKae9"
        Me.AmKae9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae9.Size = New System.Drawing.Size(60, 15)
        Me.AmKae9.TabIndex = 18
        '
        'AmKae8
        '
        Me.AmKae8.AcceptsReturn = True
        Me.AmKae8.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae8, CType(8, Short))
        Me.AmKae8.Location = New System.Drawing.Point(303, 193)
        Me.AmKae8.MaxLength = 6
        Me.AmKae8.Name = "AmKae8"
        Me.AmKae8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae8.Size = New System.Drawing.Size(60, 15)
        Me.AmKae8.TabIndex = 16
        '
        'AmKae7
        '
        Me.AmKae7.AcceptsReturn = True
        Me.AmKae7.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae7, CType(7, Short))
        Me.AmKae7.Location = New System.Drawing.Point(303, 172)
        Me.AmKae7.MaxLength = 6
        Me.AmKae7.Name = "AmKae7"
        Me.AmKae7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae7.Size = New System.Drawing.Size(60, 15)
        Me.AmKae7.TabIndex = 14
        '
        'AmKae6
        '
        Me.AmKae6.AcceptsReturn = True
        Me.AmKae6.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae6, CType(6, Short))
        Me.AmKae6.Location = New System.Drawing.Point(303, 151)
        Me.AmKae6.MaxLength = 6
        Me.AmKae6.Name = "AmKae6"
        Me.AmKae6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae6.Size = New System.Drawing.Size(60, 15)
        Me.AmKae6.TabIndex = 12
        '
        'AmKae5
        '
        Me.AmKae5.AcceptsReturn = True
        Me.AmKae5.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae5, CType(5, Short))
        Me.AmKae5.Location = New System.Drawing.Point(303, 130)
        Me.AmKae5.MaxLength = 6
        Me.AmKae5.Name = "AmKae5"
        Me.AmKae5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae5.Size = New System.Drawing.Size(60, 15)
        Me.AmKae5.TabIndex = 10
        '
        'AmKae4
        '
        Me.AmKae4.AcceptsReturn = True
        Me.AmKae4.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae4, CType(4, Short))
        Me.AmKae4.Location = New System.Drawing.Point(303, 109)
        Me.AmKae4.MaxLength = 6
        Me.AmKae4.Name = "AmKae4"
        Me.AmKae4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae4.Size = New System.Drawing.Size(60, 15)
        Me.AmKae4.TabIndex = 8
        '
        'AmKae3
        '
        Me.AmKae3.AcceptsReturn = True
        Me.AmKae3.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae3, CType(3, Short))
        Me.AmKae3.Location = New System.Drawing.Point(303, 88)
        Me.AmKae3.MaxLength = 6
        Me.AmKae3.Name = "AmKae3"
        Me.AmKae3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae3.Size = New System.Drawing.Size(60, 15)
        Me.AmKae3.TabIndex = 6
        '
        'AmKae2
        '
        Me.AmKae2.AcceptsReturn = True
        Me.AmKae2.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae2, CType(2, Short))
        Me.AmKae2.Location = New System.Drawing.Point(303, 67)
        Me.AmKae2.MaxLength = 6
        Me.AmKae2.Name = "AmKae2"
        Me.AmKae2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae2.Size = New System.Drawing.Size(60, 15)
        Me.AmKae2.TabIndex = 4
        '
        'AmKae1
        '
        Me.AmKae1.AcceptsReturn = True
        Me.AmKae1.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae1, CType(1, Short))
        Me.AmKae1.Location = New System.Drawing.Point(303, 46)
        Me.AmKae1.MaxLength = 6
        Me.AmKae1.Name = "AmKae1"
        Me.AmKae1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae1.Size = New System.Drawing.Size(60, 15)
        Me.AmKae1.TabIndex = 2
        '
        'AmKae0
        '
        Me.AmKae0.AcceptsReturn = True
        Me.AmKae0.BackColor = System.Drawing.SystemColors.Window
        Me.AmKae0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AmKae0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AmKae0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AmKae.SetIndex(Me.AmKae0, CType(0, Short))
        Me.AmKae0.Location = New System.Drawing.Point(303, 25)
        Me.AmKae0.MaxLength = 6
        Me.AmKae0.Name = "AmKae0"
        Me.AmKae0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AmKae0.Size = New System.Drawing.Size(60, 15)
        Me.AmKae0.TabIndex = 0
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(87, 436)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 67
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(183, 413)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(130, 18)
        Me.Lbl5.TabIndex = 102
        Me.Lbl5.Text = "KAE Υπερωριών:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 413)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(93, 18)
        Me.Lbl4.TabIndex = 101
        Me.Lbl4.Text = "BIC:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(4, 388)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(93, 18)
        Me.Lbl3.TabIndex = 100
        Me.Lbl3.Text = "Συμβαση:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(4, 364)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(93, 18)
        Me.Lbl2.TabIndex = 99
        Me.Lbl2.Text = "Βαθμός:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 341)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(94, 18)
        Me.Lbl1.TabIndex = 98
        Me.Lbl1.Text = "Κατηγορία:"
        '
        'Lbl0
        '
        Me.Lbl0.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl0, CType(0, Short))
        Me.Lbl0.Location = New System.Drawing.Point(3, 4)
        Me.Lbl0.Name = "Lbl0"
        Me.Lbl0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl0.Size = New System.Drawing.Size(809, 18)
        Me.Lbl0.TabIndex = 97
        Me.Lbl0.Text = "Αποδοχές Σύμβασης                      ΚΑΕ   Κωδ   Αποδοχές Σύμβασης                      ΚΑΕ    Κωδ"
        '
        'EsymbEpiLekt0
        '
        Me.EsymbEpiLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt0, CType(0, Short))
        Me.EsymbEpiLekt0.Location = New System.Drawing.Point(3, 25)
        Me.EsymbEpiLekt0.Name = "EsymbEpiLekt0"
        Me.EsymbEpiLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt0.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt0.TabIndex = 96
        '
        'EsymbEpiLekt1
        '
        Me.EsymbEpiLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt1, CType(1, Short))
        Me.EsymbEpiLekt1.Location = New System.Drawing.Point(3, 46)
        Me.EsymbEpiLekt1.Name = "EsymbEpiLekt1"
        Me.EsymbEpiLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt1.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt1.TabIndex = 95
        '
        'EsymbEpiLekt2
        '
        Me.EsymbEpiLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt2, CType(2, Short))
        Me.EsymbEpiLekt2.Location = New System.Drawing.Point(3, 67)
        Me.EsymbEpiLekt2.Name = "EsymbEpiLekt2"
        Me.EsymbEpiLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt2.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt2.TabIndex = 94
        '
        'EsymbEpiLekt3
        '
        Me.EsymbEpiLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt3, CType(3, Short))
        Me.EsymbEpiLekt3.Location = New System.Drawing.Point(3, 88)
        Me.EsymbEpiLekt3.Name = "EsymbEpiLekt3"
        Me.EsymbEpiLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt3.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt3.TabIndex = 93
        '
        'EsymbEpiLekt4
        '
        Me.EsymbEpiLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt4, CType(4, Short))
        Me.EsymbEpiLekt4.Location = New System.Drawing.Point(3, 109)
        Me.EsymbEpiLekt4.Name = "EsymbEpiLekt4"
        Me.EsymbEpiLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt4.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt4.TabIndex = 92
        '
        'EsymbEpiLekt5
        '
        Me.EsymbEpiLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt5, CType(5, Short))
        Me.EsymbEpiLekt5.Location = New System.Drawing.Point(3, 130)
        Me.EsymbEpiLekt5.Name = "EsymbEpiLekt5"
        Me.EsymbEpiLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt5.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt5.TabIndex = 91
        '
        'EsymbEpiLekt6
        '
        Me.EsymbEpiLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt6, CType(6, Short))
        Me.EsymbEpiLekt6.Location = New System.Drawing.Point(3, 151)
        Me.EsymbEpiLekt6.Name = "EsymbEpiLekt6"
        Me.EsymbEpiLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt6.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt6.TabIndex = 90
        '
        'EsymbEpiLekt7
        '
        Me.EsymbEpiLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt7, CType(7, Short))
        Me.EsymbEpiLekt7.Location = New System.Drawing.Point(3, 172)
        Me.EsymbEpiLekt7.Name = "EsymbEpiLekt7"
        Me.EsymbEpiLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt7.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt7.TabIndex = 89
        '
        'EsymbEpiLekt8
        '
        Me.EsymbEpiLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt8, CType(8, Short))
        Me.EsymbEpiLekt8.Location = New System.Drawing.Point(3, 193)
        Me.EsymbEpiLekt8.Name = "EsymbEpiLekt8"
        Me.EsymbEpiLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt8.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt8.TabIndex = 88
        '
        'EsymbEpiLekt9
        '
        Me.EsymbEpiLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt9, CType(9, Short))
        Me.EsymbEpiLekt9.Location = New System.Drawing.Point(3, 214)
        Me.EsymbEpiLekt9.Name = "EsymbEpiLekt9"
        Me.EsymbEpiLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt9.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt9.TabIndex = 87
        '
        'EsymbEpiLekt10
        '
        Me.EsymbEpiLekt10.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt10, CType(10, Short))
        Me.EsymbEpiLekt10.Location = New System.Drawing.Point(3, 235)
        Me.EsymbEpiLekt10.Name = "EsymbEpiLekt10"
        Me.EsymbEpiLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt10.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt10.TabIndex = 86
        '
        'EsymbEpiLekt11
        '
        Me.EsymbEpiLekt11.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt11, CType(11, Short))
        Me.EsymbEpiLekt11.Location = New System.Drawing.Point(3, 256)
        Me.EsymbEpiLekt11.Name = "EsymbEpiLekt11"
        Me.EsymbEpiLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt11.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt11.TabIndex = 85
        '
        'EsymbEpiLekt12
        '
        Me.EsymbEpiLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt12, CType(12, Short))
        Me.EsymbEpiLekt12.Location = New System.Drawing.Point(3, 277)
        Me.EsymbEpiLekt12.Name = "EsymbEpiLekt12"
        Me.EsymbEpiLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt12.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt12.TabIndex = 84
        '
        'EsymbEpiLekt13
        '
        Me.EsymbEpiLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt13, CType(13, Short))
        Me.EsymbEpiLekt13.Location = New System.Drawing.Point(3, 298)
        Me.EsymbEpiLekt13.Name = "EsymbEpiLekt13"
        Me.EsymbEpiLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt13.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt13.TabIndex = 83
        '
        'EsymbEpiLekt14
        '
        Me.EsymbEpiLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt14, CType(14, Short))
        Me.EsymbEpiLekt14.Location = New System.Drawing.Point(3, 319)
        Me.EsymbEpiLekt14.Name = "EsymbEpiLekt14"
        Me.EsymbEpiLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt14.Size = New System.Drawing.Size(296, 18)
        Me.EsymbEpiLekt14.TabIndex = 82
        '
        'EsymbEpiLekt15
        '
        Me.EsymbEpiLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt15, CType(15, Short))
        Me.EsymbEpiLekt15.Location = New System.Drawing.Point(399, 25)
        Me.EsymbEpiLekt15.Name = "EsymbEpiLekt15"
        Me.EsymbEpiLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt15.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt15.TabIndex = 81
        '
        'EsymbEpiLekt16
        '
        Me.EsymbEpiLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt16, CType(16, Short))
        Me.EsymbEpiLekt16.Location = New System.Drawing.Point(399, 46)
        Me.EsymbEpiLekt16.Name = "EsymbEpiLekt16"
        Me.EsymbEpiLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt16.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt16.TabIndex = 80
        '
        'EsymbEpiLekt17
        '
        Me.EsymbEpiLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt17, CType(17, Short))
        Me.EsymbEpiLekt17.Location = New System.Drawing.Point(399, 67)
        Me.EsymbEpiLekt17.Name = "EsymbEpiLekt17"
        Me.EsymbEpiLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt17.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt17.TabIndex = 79
        '
        'EsymbEpiLekt18
        '
        Me.EsymbEpiLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt18, CType(18, Short))
        Me.EsymbEpiLekt18.Location = New System.Drawing.Point(399, 88)
        Me.EsymbEpiLekt18.Name = "EsymbEpiLekt18"
        Me.EsymbEpiLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt18.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt18.TabIndex = 78
        '
        'EsymbEpiLekt19
        '
        Me.EsymbEpiLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt19, CType(19, Short))
        Me.EsymbEpiLekt19.Location = New System.Drawing.Point(399, 109)
        Me.EsymbEpiLekt19.Name = "EsymbEpiLekt19"
        Me.EsymbEpiLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt19.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt19.TabIndex = 77
        '
        'EsymbEpiLekt20
        '
        Me.EsymbEpiLekt20.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt20.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt20, CType(20, Short))
        Me.EsymbEpiLekt20.Location = New System.Drawing.Point(399, 130)
        Me.EsymbEpiLekt20.Name = "EsymbEpiLekt20"
        Me.EsymbEpiLekt20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt20.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt20.TabIndex = 76
        '
        'EsymbEpiLekt21
        '
        Me.EsymbEpiLekt21.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt21.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt21, CType(21, Short))
        Me.EsymbEpiLekt21.Location = New System.Drawing.Point(399, 151)
        Me.EsymbEpiLekt21.Name = "EsymbEpiLekt21"
        Me.EsymbEpiLekt21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt21.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt21.TabIndex = 75
        '
        'EsymbEpiLekt22
        '
        Me.EsymbEpiLekt22.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt22.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt22, CType(22, Short))
        Me.EsymbEpiLekt22.Location = New System.Drawing.Point(399, 172)
        Me.EsymbEpiLekt22.Name = "EsymbEpiLekt22"
        Me.EsymbEpiLekt22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt22.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt22.TabIndex = 74
        '
        'EsymbEpiLekt23
        '
        Me.EsymbEpiLekt23.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt23.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt23, CType(23, Short))
        Me.EsymbEpiLekt23.Location = New System.Drawing.Point(399, 193)
        Me.EsymbEpiLekt23.Name = "EsymbEpiLekt23"
        Me.EsymbEpiLekt23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt23.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt23.TabIndex = 73
        '
        'EsymbEpiLekt24
        '
        Me.EsymbEpiLekt24.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt24.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt24, CType(24, Short))
        Me.EsymbEpiLekt24.Location = New System.Drawing.Point(399, 214)
        Me.EsymbEpiLekt24.Name = "EsymbEpiLekt24"
        Me.EsymbEpiLekt24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt24.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt24.TabIndex = 72
        '
        'EsymbEpiLekt25
        '
        Me.EsymbEpiLekt25.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt25.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt25, CType(25, Short))
        Me.EsymbEpiLekt25.Location = New System.Drawing.Point(399, 235)
        Me.EsymbEpiLekt25.Name = "EsymbEpiLekt25"
        Me.EsymbEpiLekt25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt25.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt25.TabIndex = 71
        '
        'EsymbEpiLekt26
        '
        Me.EsymbEpiLekt26.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt26.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt26, CType(26, Short))
        Me.EsymbEpiLekt26.Location = New System.Drawing.Point(399, 256)
        Me.EsymbEpiLekt26.Name = "EsymbEpiLekt26"
        Me.EsymbEpiLekt26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt26.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt26.TabIndex = 70
        '
        'EsymbEpiLekt27
        '
        Me.EsymbEpiLekt27.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt27.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt27, CType(27, Short))
        Me.EsymbEpiLekt27.Location = New System.Drawing.Point(399, 277)
        Me.EsymbEpiLekt27.Name = "EsymbEpiLekt27"
        Me.EsymbEpiLekt27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt27.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt27.TabIndex = 69
        '
        'EsymbEpiLekt28
        '
        Me.EsymbEpiLekt28.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt28.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt28, CType(28, Short))
        Me.EsymbEpiLekt28.Location = New System.Drawing.Point(399, 298)
        Me.EsymbEpiLekt28.Name = "EsymbEpiLekt28"
        Me.EsymbEpiLekt28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt28.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt28.TabIndex = 68
        '
        'EsymbEpiLekt29
        '
        Me.EsymbEpiLekt29.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbEpiLekt29.Cursor = System.Windows.Forms.Cursors.Default
        Me.EsymbEpiLekt29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EsymbEpiLekt.SetIndex(Me.EsymbEpiLekt29, CType(29, Short))
        Me.EsymbEpiLekt29.Location = New System.Drawing.Point(399, 319)
        Me.EsymbEpiLekt29.Name = "EsymbEpiLekt29"
        Me.EsymbEpiLekt29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbEpiLekt29.Size = New System.Drawing.Size(312, 18)
        Me.EsymbEpiLekt29.TabIndex = 67
        '
        'ErgEap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(811, 459)
        Me.Controls.Add(Me.AmCode30)
        Me.Controls.Add(Me.AmCode29)
        Me.Controls.Add(Me.AmCode28)
        Me.Controls.Add(Me.AmCode27)
        Me.Controls.Add(Me.AmCode26)
        Me.Controls.Add(Me.AmCode25)
        Me.Controls.Add(Me.AmCode24)
        Me.Controls.Add(Me.AmCode23)
        Me.Controls.Add(Me.AmCode22)
        Me.Controls.Add(Me.AmCode21)
        Me.Controls.Add(Me.AmCode20)
        Me.Controls.Add(Me.AmCode19)
        Me.Controls.Add(Me.AmCode18)
        Me.Controls.Add(Me.AmCode17)
        Me.Controls.Add(Me.AmCode16)
        Me.Controls.Add(Me.AmCode15)
        Me.Controls.Add(Me.AmCode14)
        Me.Controls.Add(Me.AmCode13)
        Me.Controls.Add(Me.AmCode12)
        Me.Controls.Add(Me.AmCode11)
        Me.Controls.Add(Me.AmCode10)
        Me.Controls.Add(Me.AmCode9)
        Me.Controls.Add(Me.AmCode8)
        Me.Controls.Add(Me.AmCode7)
        Me.Controls.Add(Me.AmCode6)
        Me.Controls.Add(Me.AmCode5)
        Me.Controls.Add(Me.AmCode4)
        Me.Controls.Add(Me.AmCode3)
        Me.Controls.Add(Me.AmCode2)
        Me.Controls.Add(Me.AmCode1)
        Me.Controls.Add(Me.AmCode0)
        Me.Controls.Add(Me.AmKae30)
        Me.Controls.Add(Me.Ebic)
        Me.Controls.Add(Me.Esymb)
        Me.Controls.Add(Me.Ebathmos)
        Me.Controls.Add(Me.Ekat)
        Me.Controls.Add(Me.AmKae29)
        Me.Controls.Add(Me.AmKae28)
        Me.Controls.Add(Me.AmKae27)
        Me.Controls.Add(Me.AmKae26)
        Me.Controls.Add(Me.AmKae25)
        Me.Controls.Add(Me.AmKae24)
        Me.Controls.Add(Me.AmKae23)
        Me.Controls.Add(Me.AmKae22)
        Me.Controls.Add(Me.AmKae21)
        Me.Controls.Add(Me.AmKae20)
        Me.Controls.Add(Me.AmKae19)
        Me.Controls.Add(Me.AmKae18)
        Me.Controls.Add(Me.AmKae17)
        Me.Controls.Add(Me.AmKae16)
        Me.Controls.Add(Me.AmKae15)
        Me.Controls.Add(Me.AmKae14)
        Me.Controls.Add(Me.AmKae13)
        Me.Controls.Add(Me.AmKae12)
        Me.Controls.Add(Me.AmKae11)
        Me.Controls.Add(Me.AmKae10)
        Me.Controls.Add(Me.AmKae9)
        Me.Controls.Add(Me.AmKae8)
        Me.Controls.Add(Me.AmKae7)
        Me.Controls.Add(Me.AmKae6)
        Me.Controls.Add(Me.AmKae5)
        Me.Controls.Add(Me.AmKae4)
        Me.Controls.Add(Me.AmKae3)
        Me.Controls.Add(Me.AmKae2)
        Me.Controls.Add(Me.AmKae1)
        Me.Controls.Add(Me.AmKae0)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl0)
        Me.Controls.Add(Me.EsymbEpiLekt0)
        Me.Controls.Add(Me.EsymbEpiLekt1)
        Me.Controls.Add(Me.EsymbEpiLekt2)
        Me.Controls.Add(Me.EsymbEpiLekt3)
        Me.Controls.Add(Me.EsymbEpiLekt4)
        Me.Controls.Add(Me.EsymbEpiLekt5)
        Me.Controls.Add(Me.EsymbEpiLekt6)
        Me.Controls.Add(Me.EsymbEpiLekt7)
        Me.Controls.Add(Me.EsymbEpiLekt8)
        Me.Controls.Add(Me.EsymbEpiLekt9)
        Me.Controls.Add(Me.EsymbEpiLekt10)
        Me.Controls.Add(Me.EsymbEpiLekt11)
        Me.Controls.Add(Me.EsymbEpiLekt12)
        Me.Controls.Add(Me.EsymbEpiLekt13)
        Me.Controls.Add(Me.EsymbEpiLekt14)
        Me.Controls.Add(Me.EsymbEpiLekt15)
        Me.Controls.Add(Me.EsymbEpiLekt16)
        Me.Controls.Add(Me.EsymbEpiLekt17)
        Me.Controls.Add(Me.EsymbEpiLekt18)
        Me.Controls.Add(Me.EsymbEpiLekt19)
        Me.Controls.Add(Me.EsymbEpiLekt20)
        Me.Controls.Add(Me.EsymbEpiLekt21)
        Me.Controls.Add(Me.EsymbEpiLekt22)
        Me.Controls.Add(Me.EsymbEpiLekt23)
        Me.Controls.Add(Me.EsymbEpiLekt24)
        Me.Controls.Add(Me.EsymbEpiLekt25)
        Me.Controls.Add(Me.EsymbEpiLekt26)
        Me.Controls.Add(Me.EsymbEpiLekt27)
        Me.Controls.Add(Me.EsymbEpiLekt28)
        Me.Controls.Add(Me.EsymbEpiLekt29)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 25)
        Me.MaximizeBox = False
        Me.Name = "ErgEap"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Στοιχεία Ενιαίας Αρχής Πληρωμών"
        CType(Me.AmCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmKae, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EsymbEpiLekt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
