Partial Class ParamDt
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EpiTab = New System.Windows.Forms.TabControl()
        Me.EpiTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.EpiTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.EpiTabTabPage2 = New System.Windows.Forms.TabPage()
        Me.EpiTabTabPage3 = New System.Windows.Forms.TabPage()
        Me.EpiTabTabPage4 = New System.Windows.Forms.TabPage()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.CopyLock = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Etos = New System.Windows.Forms.TextBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Klimaka0 = New System.Windows.Forms.TextBox()
        Me.KlimSyn0 = New System.Windows.Forms.TextBox()
        Me.Klimaka1 = New System.Windows.Forms.TextBox()
        Me.KlimSyn1 = New System.Windows.Forms.TextBox()
        Me.Klimaka2 = New System.Windows.Forms.TextBox()
        Me.KlimSyn2 = New System.Windows.Forms.TextBox()
        Me.Klimaka3 = New System.Windows.Forms.TextBox()
        Me.KlimSyn3 = New System.Windows.Forms.TextBox()
        Me.Klimaka4 = New System.Windows.Forms.TextBox()
        Me.KlimSyn4 = New System.Windows.Forms.TextBox()
        Me.Klimaka5 = New System.Windows.Forms.TextBox()
        Me.KlimSyn5 = New System.Windows.Forms.TextBox()
        Me.Klimaka6 = New System.Windows.Forms.TextBox()
        Me.KlimSyn6 = New System.Windows.Forms.TextBox()
        Me.Klimaka7 = New System.Windows.Forms.TextBox()
        Me.KlimSyn7 = New System.Windows.Forms.TextBox()
        Me.Klimaka8 = New System.Windows.Forms.TextBox()
        Me.KlimSyn8 = New System.Windows.Forms.TextBox()
        Me.Klimaka9 = New System.Windows.Forms.TextBox()
        Me.KlimSyn9 = New System.Windows.Forms.TextBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.PosFor = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.PosEkp = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Tekna0 = New System.Windows.Forms.TextBox()
        Me.Tekna1 = New System.Windows.Forms.TextBox()
        Me.Tekna2 = New System.Windows.Forms.TextBox()
        Me.Tekna3 = New System.Windows.Forms.TextBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl54 = New System.Windows.Forms.Label()
        Me.Lbl55 = New System.Windows.Forms.Label()
        Me.ApalFor0 = New System.Windows.Forms.TextBox()
        Me.ApalPos0 = New System.Windows.Forms.TextBox()
        Me.ApalFor1 = New System.Windows.Forms.TextBox()
        Me.ApalPos1 = New System.Windows.Forms.TextBox()
        Me.ApalFor2 = New System.Windows.Forms.TextBox()
        Me.ApalPos2 = New System.Windows.Forms.TextBox()
        Me.ApalFor3 = New System.Windows.Forms.TextBox()
        Me.ApalPos3 = New System.Windows.Forms.TextBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Klash0 = New System.Windows.Forms.TextBox()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Klash1 = New System.Windows.Forms.TextBox()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Klash2 = New System.Windows.Forms.TextBox()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Klash3 = New System.Windows.Forms.TextBox()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Klash4 = New System.Windows.Forms.TextBox()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Klash5 = New System.Windows.Forms.TextBox()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Klash6 = New System.Windows.Forms.TextBox()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Klash7 = New System.Windows.Forms.TextBox()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Klash8 = New System.Windows.Forms.TextBox()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.Klash9 = New System.Windows.Forms.TextBox()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Klash10 = New System.Windows.Forms.TextBox()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Klash11 = New System.Windows.Forms.TextBox()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.Klash12 = New System.Windows.Forms.TextBox()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Klash13 = New System.Windows.Forms.TextBox()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Klash14 = New System.Windows.Forms.TextBox()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Klash15 = New System.Windows.Forms.TextBox()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Klash16 = New System.Windows.Forms.TextBox()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Klash17 = New System.Windows.Forms.TextBox()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Klash18 = New System.Windows.Forms.TextBox()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.Klash19 = New System.Windows.Forms.TextBox()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.Klash20 = New System.Windows.Forms.TextBox()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.Klash21 = New System.Windows.Forms.TextBox()
        Me.Lbl31 = New System.Windows.Forms.Label()
        Me.Klash22 = New System.Windows.Forms.TextBox()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.Klash23 = New System.Windows.Forms.TextBox()
        Me.Lbl33 = New System.Windows.Forms.Label()
        Me.Klash24 = New System.Windows.Forms.TextBox()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.Klash25 = New System.Windows.Forms.TextBox()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.Klash26 = New System.Windows.Forms.TextBox()
        Me.Lbl36 = New System.Windows.Forms.Label()
        Me.Klash27 = New System.Windows.Forms.TextBox()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.Klash28 = New System.Windows.Forms.TextBox()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.Klash29 = New System.Windows.Forms.TextBox()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Klashmon = New System.Windows.Forms.TextBox()
        Me.Lbl56 = New System.Windows.Forms.Label()
        Me.Klash30 = New System.Windows.Forms.TextBox()
        Me.Lbl57 = New System.Windows.Forms.Label()
        Me.Klash31 = New System.Windows.Forms.TextBox()
        Me.Lbl58 = New System.Windows.Forms.Label()
        Me.Klash32 = New System.Windows.Forms.TextBox()
        Me.Lbl59 = New System.Windows.Forms.Label()
        Me.Klash33 = New System.Windows.Forms.TextBox()
        Me.Lbl60 = New System.Windows.Forms.Label()
        Me.Klash34 = New System.Windows.Forms.TextBox()
        Me.Lbl61 = New System.Windows.Forms.Label()
        Me.Klash35 = New System.Windows.Forms.TextBox()
        Me.Lbl62 = New System.Windows.Forms.Label()
        Me.Klash36 = New System.Windows.Forms.TextBox()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.Klash37 = New System.Windows.Forms.TextBox()
        Me.Lbl64 = New System.Windows.Forms.Label()
        Me.Klash38 = New System.Windows.Forms.TextBox()
        Me.Lbl65 = New System.Windows.Forms.Label()
        Me.Klash39 = New System.Windows.Forms.TextBox()
        Me.Lbl66 = New System.Windows.Forms.Label()
        Me.Klash40 = New System.Windows.Forms.TextBox()
        Me.Lbl67 = New System.Windows.Forms.Label()
        Me.Klash41 = New System.Windows.Forms.TextBox()
        Me.Lbl68 = New System.Windows.Forms.Label()
        Me.Klash42 = New System.Windows.Forms.TextBox()
        Me.Lbl69 = New System.Windows.Forms.Label()
        Me.Klash43 = New System.Windows.Forms.TextBox()
        Me.Lbl70 = New System.Windows.Forms.Label()
        Me.Klash44 = New System.Windows.Forms.TextBox()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.Klash45 = New System.Windows.Forms.TextBox()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.Klash46 = New System.Windows.Forms.TextBox()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.Klash47 = New System.Windows.Forms.TextBox()
        Me.Lbl74 = New System.Windows.Forms.Label()
        Me.Klash48 = New System.Windows.Forms.TextBox()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.Klash49 = New System.Windows.Forms.TextBox()
        Me.Lbl76 = New System.Windows.Forms.Label()
        Me.Klash50 = New System.Windows.Forms.TextBox()
        Me.Lbl77 = New System.Windows.Forms.Label()
        Me.Klash51 = New System.Windows.Forms.TextBox()
        Me.Lbl78 = New System.Windows.Forms.Label()
        Me.Klash52 = New System.Windows.Forms.TextBox()
        Me.Lbl79 = New System.Windows.Forms.Label()
        Me.Klash53 = New System.Windows.Forms.TextBox()
        Me.Lbl80 = New System.Windows.Forms.Label()
        Me.Klash54 = New System.Windows.Forms.TextBox()
        Me.Lbl81 = New System.Windows.Forms.Label()
        Me.Klash55 = New System.Windows.Forms.TextBox()
        Me.Lbl82 = New System.Windows.Forms.Label()
        Me.Klash56 = New System.Windows.Forms.TextBox()
        Me.Lbl83 = New System.Windows.Forms.Label()
        Me.Klash57 = New System.Windows.Forms.TextBox()
        Me.Lbl84 = New System.Windows.Forms.Label()
        Me.Klash58 = New System.Windows.Forms.TextBox()
        Me.Klash59 = New System.Windows.Forms.TextBox()
        Me.Lbl39 = New System.Windows.Forms.Label()
        Me.HmAxia = New System.Windows.Forms.TextBox()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.HmPos = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Lbl45 = New System.Windows.Forms.Label()
        Me.Eee0 = New System.Windows.Forms.TextBox()
        Me.Eee1 = New System.Windows.Forms.TextBox()
        Me.Eee2 = New System.Windows.Forms.TextBox()
        Me.Lbl46 = New System.Windows.Forms.Label()
        Me.Eee3 = New System.Windows.Forms.TextBox()
        Me.Eee4 = New System.Windows.Forms.TextBox()
        Me.Eee5 = New System.Windows.Forms.TextBox()
        Me.Lbl47 = New System.Windows.Forms.Label()
        Me.Eee6 = New System.Windows.Forms.TextBox()
        Me.Eee7 = New System.Windows.Forms.TextBox()
        Me.Eee8 = New System.Windows.Forms.TextBox()
        Me.Lbl48 = New System.Windows.Forms.Label()
        Me.Eee9 = New System.Windows.Forms.TextBox()
        Me.Eee10 = New System.Windows.Forms.TextBox()
        Me.Eee11 = New System.Windows.Forms.TextBox()
        Me.Lbl49 = New System.Windows.Forms.Label()
        Me.EEEmon = New System.Windows.Forms.TextBox()
        Me.Lbl50 = New System.Windows.Forms.Label()
        Me.XarPos0 = New System.Windows.Forms.TextBox()
        Me.XarPos1 = New System.Windows.Forms.TextBox()
        Me.XarPos2 = New System.Windows.Forms.TextBox()
        Me.Lbl92 = New System.Windows.Forms.Label()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.RedMisth = New System.Windows.Forms.TextBox()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.RedEis = New System.Windows.Forms.TextBox()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.RedEtos = New System.Windows.Forms.TextBox()
        Me.Lbl93 = New System.Windows.Forms.Label()
        Me.Lbl85 = New System.Windows.Forms.Label()
        Me.LockEtos = New System.Windows.Forms.TextBox()
        Me.Lbl86 = New System.Windows.Forms.Label()
        Me.LockMon = New System.Windows.Forms.TextBox()
        Me.Lbl87 = New System.Windows.Forms.Label()
        Me.Lbl88 = New System.Windows.Forms.Label()
        Me.Lbl89 = New System.Windows.Forms.Label()
        Me.Lbl90 = New System.Windows.Forms.Label()
        Me.Lbl91 = New System.Windows.Forms.Label()
        Me.Yper0 = New System.Windows.Forms.TextBox()
        Me.Yper1 = New System.Windows.Forms.TextBox()
        Me.Yper2 = New System.Windows.Forms.TextBox()
        Me.Yper3 = New System.Windows.Forms.TextBox()
        Me.Lbl94 = New System.Windows.Forms.Label()
        Me.Exodo0 = New System.Windows.Forms.TextBox()
        Me.Lbl95 = New System.Windows.Forms.Label()
        Me.Exodo1 = New System.Windows.Forms.TextBox()
        Me.Lbl96 = New System.Windows.Forms.Label()
        Me.Exodo2 = New System.Windows.Forms.TextBox()
        Me.Lbl97 = New System.Windows.Forms.Label()
        Me.Exodo3 = New System.Windows.Forms.TextBox()
        Me.Lbl98 = New System.Windows.Forms.Label()
        Me.Exodo4 = New System.Windows.Forms.TextBox()
        Me.Lbl99 = New System.Windows.Forms.Label()
        Me.Smtp = New System.Windows.Forms.TextBox()
        Me.Lbl100 = New System.Windows.Forms.Label()
        Me.Uemail = New System.Windows.Forms.TextBox()
        Me.Lbl101 = New System.Windows.Forms.Label()
        Me.Usr = New System.Windows.Forms.TextBox()
        Me.Lbl102 = New System.Windows.Forms.Label()
        Me.Pws = New System.Windows.Forms.TextBox()
        Me.Lbl103 = New System.Windows.Forms.Label()
        Me.Port = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Asfal = New System.Windows.Forms.TextBox()
        Me.ApalFor = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ApalPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Eee = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Exodo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Klash = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.KlimSyn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Klimaka = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tekna = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.XarPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Yper = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.EpiTab.SuspendLayout()
        Me.EpiTabTabPage0.SuspendLayout()
        Me.EpiTabTabPage1.SuspendLayout()
        Me.EpiTabTabPage2.SuspendLayout()
        Me.EpiTabTabPage3.SuspendLayout()
        Me.EpiTabTabPage4.SuspendLayout()
        CType(Me.ApalFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApalPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Eee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Exodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Klash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KlimSyn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Klimaka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tekna, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XarPos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EpiTab
        '
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage0)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage1)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage2)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage3)
        Me.EpiTab.Controls.Add(Me.EpiTabTabPage4)
        Me.EpiTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.EpiTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.EpiTab.Location = New System.Drawing.Point(3, 3)
        Me.EpiTab.Multiline = True
        Me.EpiTab.Name = "EpiTab"
        Me.EpiTab.SelectedIndex = 0
        Me.EpiTab.Size = New System.Drawing.Size(696, 428)
        Me.EpiTab.TabIndex = 250
        '
        'EpiTabTabPage0
        '
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl0)
        Me.EpiTabTabPage0.Controls.Add(Me.Etos)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl1)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl2)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl3)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka0)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn0)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka1)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn1)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka2)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn2)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka3)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn3)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka4)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn4)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka5)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn5)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka6)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn6)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka7)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn7)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka8)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn8)
        Me.EpiTabTabPage0.Controls.Add(Me.Klimaka9)
        Me.EpiTabTabPage0.Controls.Add(Me.KlimSyn9)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl4)
        Me.EpiTabTabPage0.Controls.Add(Me.PosFor)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl5)
        Me.EpiTabTabPage0.Controls.Add(Me.PosEkp)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl6)
        Me.EpiTabTabPage0.Controls.Add(Me.Tekna0)
        Me.EpiTabTabPage0.Controls.Add(Me.Tekna1)
        Me.EpiTabTabPage0.Controls.Add(Me.Tekna2)
        Me.EpiTabTabPage0.Controls.Add(Me.Tekna3)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl7)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl54)
        Me.EpiTabTabPage0.Controls.Add(Me.Lbl55)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalFor0)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalPos0)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalFor1)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalPos1)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalFor2)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalPos2)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalFor3)
        Me.EpiTabTabPage0.Controls.Add(Me.ApalPos3)
        Me.EpiTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage0.Name = "EpiTabTabPage0"
        Me.EpiTabTabPage0.Size = New System.Drawing.Size(688, 400)
        Me.EpiTabTabPage0.TabIndex = 0
        Me.EpiTabTabPage0.Text = "Φορολογία"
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
        Me.Lbl0.TabIndex = 141
        Me.Lbl0.Text = "Έτος:"
        '
        'Etos
        '
        Me.Etos.AcceptsReturn = True
        Me.Etos.BackColor = System.Drawing.SystemColors.Window
        Me.Etos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Etos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Etos.Location = New System.Drawing.Point(130, 6)
        Me.Etos.MaxLength = 4
        Me.Etos.Name = "Etos"
        Me.Etos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etos.Size = New System.Drawing.Size(50, 20)
        Me.Etos.TabIndex = 0
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(6, 37)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(300, 18)
        Me.Lbl1.TabIndex = 142
        Me.Lbl1.Text = "Φορολογική κλίμακα"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(6, 61)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(150, 18)
        Me.Lbl2.TabIndex = 143
        Me.Lbl2.Text = "Ποσό κλιμακίου"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(170, 61)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(130, 18)
        Me.Lbl3.TabIndex = 144
        Me.Lbl3.Text = "Συντελεστής %"
        '
        'Klimaka0
        '
        Me.Klimaka0.AcceptsReturn = True
        Me.Klimaka0.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka0, CType(0, Short))
        Me.Klimaka0.Location = New System.Drawing.Point(6, 84)
        Me.Klimaka0.MaxLength = 12
        Me.Klimaka0.Name = "Klimaka0"
        Me.Klimaka0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka0.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka0.TabIndex = 1
        '
        'KlimSyn0
        '
        Me.KlimSyn0.AcceptsReturn = True
        Me.KlimSyn0.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn0, CType(0, Short))
        Me.KlimSyn0.Location = New System.Drawing.Point(170, 84)
        Me.KlimSyn0.MaxLength = 6
        Me.KlimSyn0.Name = "KlimSyn0"
        Me.KlimSyn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn0.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn0.TabIndex = 2
        '
        'Klimaka1
        '
        Me.Klimaka1.AcceptsReturn = True
        Me.Klimaka1.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka1, CType(1, Short))
        Me.Klimaka1.Location = New System.Drawing.Point(6, 108)
        Me.Klimaka1.MaxLength = 12
        Me.Klimaka1.Name = "Klimaka1"
        Me.Klimaka1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka1.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka1.TabIndex = 3
        '
        'KlimSyn1
        '
        Me.KlimSyn1.AcceptsReturn = True
        Me.KlimSyn1.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn1, CType(1, Short))
        Me.KlimSyn1.Location = New System.Drawing.Point(170, 108)
        Me.KlimSyn1.MaxLength = 6
        Me.KlimSyn1.Name = "KlimSyn1"
        Me.KlimSyn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn1.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn1.TabIndex = 4
        '
        'Klimaka2
        '
        Me.Klimaka2.AcceptsReturn = True
        Me.Klimaka2.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka2, CType(2, Short))
        Me.Klimaka2.Location = New System.Drawing.Point(6, 132)
        Me.Klimaka2.MaxLength = 12
        Me.Klimaka2.Name = "Klimaka2"
        Me.Klimaka2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka2.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka2.TabIndex = 5
        '
        'KlimSyn2
        '
        Me.KlimSyn2.AcceptsReturn = True
        Me.KlimSyn2.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn2, CType(2, Short))
        Me.KlimSyn2.Location = New System.Drawing.Point(170, 132)
        Me.KlimSyn2.MaxLength = 6
        Me.KlimSyn2.Name = "KlimSyn2"
        Me.KlimSyn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn2.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn2.TabIndex = 6
        '
        'Klimaka3
        '
        Me.Klimaka3.AcceptsReturn = True
        Me.Klimaka3.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka3, CType(3, Short))
        Me.Klimaka3.Location = New System.Drawing.Point(6, 156)
        Me.Klimaka3.MaxLength = 12
        Me.Klimaka3.Name = "Klimaka3"
        Me.Klimaka3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka3.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka3.TabIndex = 7
        '
        'KlimSyn3
        '
        Me.KlimSyn3.AcceptsReturn = True
        Me.KlimSyn3.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn3, CType(3, Short))
        Me.KlimSyn3.Location = New System.Drawing.Point(170, 156)
        Me.KlimSyn3.MaxLength = 6
        Me.KlimSyn3.Name = "KlimSyn3"
        Me.KlimSyn3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn3.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn3.TabIndex = 8
        '
        'Klimaka4
        '
        Me.Klimaka4.AcceptsReturn = True
        Me.Klimaka4.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka4, CType(4, Short))
        Me.Klimaka4.Location = New System.Drawing.Point(6, 180)
        Me.Klimaka4.MaxLength = 12
        Me.Klimaka4.Name = "Klimaka4"
        Me.Klimaka4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka4.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka4.TabIndex = 9
        '
        'KlimSyn4
        '
        Me.KlimSyn4.AcceptsReturn = True
        Me.KlimSyn4.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn4, CType(4, Short))
        Me.KlimSyn4.Location = New System.Drawing.Point(170, 180)
        Me.KlimSyn4.MaxLength = 6
        Me.KlimSyn4.Name = "KlimSyn4"
        Me.KlimSyn4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn4.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn4.TabIndex = 10
        '
        'Klimaka5
        '
        Me.Klimaka5.AcceptsReturn = True
        Me.Klimaka5.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka5, CType(5, Short))
        Me.Klimaka5.Location = New System.Drawing.Point(6, 204)
        Me.Klimaka5.MaxLength = 12
        Me.Klimaka5.Name = "Klimaka5"
        Me.Klimaka5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka5.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka5.TabIndex = 11
        '
        'KlimSyn5
        '
        Me.KlimSyn5.AcceptsReturn = True
        Me.KlimSyn5.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn5, CType(5, Short))
        Me.KlimSyn5.Location = New System.Drawing.Point(170, 204)
        Me.KlimSyn5.MaxLength = 6
        Me.KlimSyn5.Name = "KlimSyn5"
        Me.KlimSyn5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn5.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn5.TabIndex = 12
        '
        'Klimaka6
        '
        Me.Klimaka6.AcceptsReturn = True
        Me.Klimaka6.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka6, CType(6, Short))
        Me.Klimaka6.Location = New System.Drawing.Point(6, 228)
        Me.Klimaka6.MaxLength = 12
        Me.Klimaka6.Name = "Klimaka6"
        Me.Klimaka6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka6.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka6.TabIndex = 13
        '
        'KlimSyn6
        '
        Me.KlimSyn6.AcceptsReturn = True
        Me.KlimSyn6.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn6, CType(6, Short))
        Me.KlimSyn6.Location = New System.Drawing.Point(170, 228)
        Me.KlimSyn6.MaxLength = 6
        Me.KlimSyn6.Name = "KlimSyn6"
        Me.KlimSyn6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn6.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn6.TabIndex = 14
        '
        'Klimaka7
        '
        Me.Klimaka7.AcceptsReturn = True
        Me.Klimaka7.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka7, CType(7, Short))
        Me.Klimaka7.Location = New System.Drawing.Point(6, 252)
        Me.Klimaka7.MaxLength = 12
        Me.Klimaka7.Name = "Klimaka7"
        Me.Klimaka7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka7.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka7.TabIndex = 15
        '
        'KlimSyn7
        '
        Me.KlimSyn7.AcceptsReturn = True
        Me.KlimSyn7.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn7, CType(7, Short))
        Me.KlimSyn7.Location = New System.Drawing.Point(170, 252)
        Me.KlimSyn7.MaxLength = 6
        Me.KlimSyn7.Name = "KlimSyn7"
        Me.KlimSyn7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn7.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn7.TabIndex = 16
        '
        'Klimaka8
        '
        Me.Klimaka8.AcceptsReturn = True
        Me.Klimaka8.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka8, CType(8, Short))
        Me.Klimaka8.Location = New System.Drawing.Point(6, 276)
        Me.Klimaka8.MaxLength = 12
        Me.Klimaka8.Name = "Klimaka8"
        Me.Klimaka8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka8.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka8.TabIndex = 17
        '
        'KlimSyn8
        '
        Me.KlimSyn8.AcceptsReturn = True
        Me.KlimSyn8.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn8, CType(8, Short))
        Me.KlimSyn8.Location = New System.Drawing.Point(170, 276)
        Me.KlimSyn8.MaxLength = 6
        Me.KlimSyn8.Name = "KlimSyn8"
        Me.KlimSyn8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn8.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn8.TabIndex = 18
        '
        'Klimaka9
        '
        Me.Klimaka9.AcceptsReturn = True
        Me.Klimaka9.BackColor = System.Drawing.SystemColors.Window
        Me.Klimaka9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klimaka9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klimaka.SetIndex(Me.Klimaka9, CType(9, Short))
        Me.Klimaka9.Location = New System.Drawing.Point(6, 300)
        Me.Klimaka9.MaxLength = 12
        Me.Klimaka9.Name = "Klimaka9"
        Me.Klimaka9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klimaka9.Size = New System.Drawing.Size(150, 20)
        Me.Klimaka9.TabIndex = 19
        '
        'KlimSyn9
        '
        Me.KlimSyn9.AcceptsReturn = True
        Me.KlimSyn9.BackColor = System.Drawing.SystemColors.Window
        Me.KlimSyn9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KlimSyn9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KlimSyn.SetIndex(Me.KlimSyn9, CType(9, Short))
        Me.KlimSyn9.Location = New System.Drawing.Point(170, 300)
        Me.KlimSyn9.MaxLength = 6
        Me.KlimSyn9.Name = "KlimSyn9"
        Me.KlimSyn9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KlimSyn9.Size = New System.Drawing.Size(80, 20)
        Me.KlimSyn9.TabIndex = 20
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(330, 37)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(200, 18)
        Me.Lbl4.TabIndex = 145
        Me.Lbl4.Text = "Ποσοστό φόρου:"
        '
        'PosFor
        '
        Me.PosFor.AcceptsReturn = True
        Me.PosFor.BackColor = System.Drawing.SystemColors.Window
        Me.PosFor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PosFor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PosFor.Location = New System.Drawing.Point(540, 36)
        Me.PosFor.MaxLength = 8
        Me.PosFor.Name = "PosFor"
        Me.PosFor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PosFor.Size = New System.Drawing.Size(90, 20)
        Me.PosFor.TabIndex = 21
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(330, 61)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(200, 18)
        Me.Lbl5.TabIndex = 146
        Me.Lbl5.Text = "Ποσοστό έκπτωσης:"
        '
        'PosEkp
        '
        Me.PosEkp.AcceptsReturn = True
        Me.PosEkp.BackColor = System.Drawing.SystemColors.Window
        Me.PosEkp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PosEkp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PosEkp.Location = New System.Drawing.Point(540, 60)
        Me.PosEkp.MaxLength = 8
        Me.PosEkp.Name = "PosEkp"
        Me.PosEkp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PosEkp.Size = New System.Drawing.Size(90, 20)
        Me.PosEkp.TabIndex = 22
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(330, 91)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(340, 18)
        Me.Lbl6.TabIndex = 147
        Me.Lbl6.Text = "Τέκνα (0, 1, 2, 3 και άνω)"
        '
        'Tekna0
        '
        Me.Tekna0.AcceptsReturn = True
        Me.Tekna0.BackColor = System.Drawing.SystemColors.Window
        Me.Tekna0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tekna0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tekna.SetIndex(Me.Tekna0, CType(0, Short))
        Me.Tekna0.Location = New System.Drawing.Point(330, 114)
        Me.Tekna0.MaxLength = 10
        Me.Tekna0.Name = "Tekna0"
        Me.Tekna0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tekna0.Size = New System.Drawing.Size(80, 20)
        Me.Tekna0.TabIndex = 23
        '
        'Tekna1
        '
        Me.Tekna1.AcceptsReturn = True
        Me.Tekna1.BackColor = System.Drawing.SystemColors.Window
        Me.Tekna1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tekna1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tekna.SetIndex(Me.Tekna1, CType(1, Short))
        Me.Tekna1.Location = New System.Drawing.Point(416, 114)
        Me.Tekna1.MaxLength = 10
        Me.Tekna1.Name = "Tekna1"
        Me.Tekna1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tekna1.Size = New System.Drawing.Size(80, 20)
        Me.Tekna1.TabIndex = 24
        '
        'Tekna2
        '
        Me.Tekna2.AcceptsReturn = True
        Me.Tekna2.BackColor = System.Drawing.SystemColors.Window
        Me.Tekna2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tekna2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tekna.SetIndex(Me.Tekna2, CType(2, Short))
        Me.Tekna2.Location = New System.Drawing.Point(502, 114)
        Me.Tekna2.MaxLength = 10
        Me.Tekna2.Name = "Tekna2"
        Me.Tekna2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tekna2.Size = New System.Drawing.Size(80, 20)
        Me.Tekna2.TabIndex = 25
        '
        'Tekna3
        '
        Me.Tekna3.AcceptsReturn = True
        Me.Tekna3.BackColor = System.Drawing.SystemColors.Window
        Me.Tekna3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tekna3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tekna.SetIndex(Me.Tekna3, CType(3, Short))
        Me.Tekna3.Location = New System.Drawing.Point(588, 114)
        Me.Tekna3.MaxLength = 10
        Me.Tekna3.Name = "Tekna3"
        Me.Tekna3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tekna3.Size = New System.Drawing.Size(80, 20)
        Me.Tekna3.TabIndex = 26
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(330, 145)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(340, 18)
        Me.Lbl7.TabIndex = 148
        Me.Lbl7.Text = "Απαλλαγές"
        '
        'Lbl54
        '
        Me.Lbl54.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl54, CType(54, Short))
        Me.Lbl54.Location = New System.Drawing.Point(330, 169)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl54.Size = New System.Drawing.Size(150, 18)
        Me.Lbl54.TabIndex = 149
        Me.Lbl54.Text = "Ποσό"
        '
        'Lbl55
        '
        Me.Lbl55.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl55, CType(55, Short))
        Me.Lbl55.Location = New System.Drawing.Point(490, 169)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl55.Size = New System.Drawing.Size(150, 18)
        Me.Lbl55.TabIndex = 150
        Me.Lbl55.Text = "Ποσοστό %"
        '
        'ApalFor0
        '
        Me.ApalFor0.AcceptsReturn = True
        Me.ApalFor0.BackColor = System.Drawing.SystemColors.Window
        Me.ApalFor0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalFor0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalFor.SetIndex(Me.ApalFor0, CType(0, Short))
        Me.ApalFor0.Location = New System.Drawing.Point(330, 192)
        Me.ApalFor0.MaxLength = 12
        Me.ApalFor0.Name = "ApalFor0"
        Me.ApalFor0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalFor0.Size = New System.Drawing.Size(150, 20)
        Me.ApalFor0.TabIndex = 27
        '
        'ApalPos0
        '
        Me.ApalPos0.AcceptsReturn = True
        Me.ApalPos0.BackColor = System.Drawing.SystemColors.Window
        Me.ApalPos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalPos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalPos.SetIndex(Me.ApalPos0, CType(0, Short))
        Me.ApalPos0.Location = New System.Drawing.Point(490, 192)
        Me.ApalPos0.MaxLength = 6
        Me.ApalPos0.Name = "ApalPos0"
        Me.ApalPos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalPos0.Size = New System.Drawing.Size(80, 20)
        Me.ApalPos0.TabIndex = 28
        '
        'ApalFor1
        '
        Me.ApalFor1.AcceptsReturn = True
        Me.ApalFor1.BackColor = System.Drawing.SystemColors.Window
        Me.ApalFor1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalFor1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalFor.SetIndex(Me.ApalFor1, CType(1, Short))
        Me.ApalFor1.Location = New System.Drawing.Point(330, 216)
        Me.ApalFor1.MaxLength = 12
        Me.ApalFor1.Name = "ApalFor1"
        Me.ApalFor1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalFor1.Size = New System.Drawing.Size(150, 20)
        Me.ApalFor1.TabIndex = 29
        '
        'ApalPos1
        '
        Me.ApalPos1.AcceptsReturn = True
        Me.ApalPos1.BackColor = System.Drawing.SystemColors.Window
        Me.ApalPos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalPos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalPos.SetIndex(Me.ApalPos1, CType(1, Short))
        Me.ApalPos1.Location = New System.Drawing.Point(490, 216)
        Me.ApalPos1.MaxLength = 6
        Me.ApalPos1.Name = "ApalPos1"
        Me.ApalPos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalPos1.Size = New System.Drawing.Size(80, 20)
        Me.ApalPos1.TabIndex = 30
        '
        'ApalFor2
        '
        Me.ApalFor2.AcceptsReturn = True
        Me.ApalFor2.BackColor = System.Drawing.SystemColors.Window
        Me.ApalFor2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalFor2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalFor.SetIndex(Me.ApalFor2, CType(2, Short))
        Me.ApalFor2.Location = New System.Drawing.Point(330, 240)
        Me.ApalFor2.MaxLength = 12
        Me.ApalFor2.Name = "ApalFor2"
        Me.ApalFor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalFor2.Size = New System.Drawing.Size(150, 20)
        Me.ApalFor2.TabIndex = 31
        '
        'ApalPos2
        '
        Me.ApalPos2.AcceptsReturn = True
        Me.ApalPos2.BackColor = System.Drawing.SystemColors.Window
        Me.ApalPos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalPos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalPos.SetIndex(Me.ApalPos2, CType(2, Short))
        Me.ApalPos2.Location = New System.Drawing.Point(490, 240)
        Me.ApalPos2.MaxLength = 6
        Me.ApalPos2.Name = "ApalPos2"
        Me.ApalPos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalPos2.Size = New System.Drawing.Size(80, 20)
        Me.ApalPos2.TabIndex = 32
        '
        'ApalFor3
        '
        Me.ApalFor3.AcceptsReturn = True
        Me.ApalFor3.BackColor = System.Drawing.SystemColors.Window
        Me.ApalFor3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalFor3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalFor.SetIndex(Me.ApalFor3, CType(3, Short))
        Me.ApalFor3.Location = New System.Drawing.Point(330, 264)
        Me.ApalFor3.MaxLength = 12
        Me.ApalFor3.Name = "ApalFor3"
        Me.ApalFor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalFor3.Size = New System.Drawing.Size(150, 20)
        Me.ApalFor3.TabIndex = 33
        '
        'ApalPos3
        '
        Me.ApalPos3.AcceptsReturn = True
        Me.ApalPos3.BackColor = System.Drawing.SystemColors.Window
        Me.ApalPos3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ApalPos3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ApalPos.SetIndex(Me.ApalPos3, CType(3, Short))
        Me.ApalPos3.Location = New System.Drawing.Point(490, 264)
        Me.ApalPos3.MaxLength = 6
        Me.ApalPos3.Name = "ApalPos3"
        Me.ApalPos3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ApalPos3.Size = New System.Drawing.Size(80, 20)
        Me.ApalPos3.TabIndex = 34
        '
        'EpiTabTabPage1
        '
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl8)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash0)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl10)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash1)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl11)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash2)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl12)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash3)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl13)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash4)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl14)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash5)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl15)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash6)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl16)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash7)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl17)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash8)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl18)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash9)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl19)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash10)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl20)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash11)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl21)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash12)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl22)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash13)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl23)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash14)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl24)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash15)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl25)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash16)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl26)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash17)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl27)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash18)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl28)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash19)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl29)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash20)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl30)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash21)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl31)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash22)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl32)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash23)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl33)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash24)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl34)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash25)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl35)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash26)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl36)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash27)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl37)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash28)
        Me.EpiTabTabPage1.Controls.Add(Me.Lbl38)
        Me.EpiTabTabPage1.Controls.Add(Me.Klash29)
        Me.EpiTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage1.Name = "EpiTabTabPage1"
        Me.EpiTabTabPage1.Size = New System.Drawing.Size(688, 400)
        Me.EpiTabTabPage1.TabIndex = 1
        Me.EpiTabTabPage1.Text = "Ασφ. κλάσεις Α"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 7)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(100, 18)
        Me.Lbl8.TabIndex = 151
        Me.Lbl8.Text = "Κλάση 1:"
        '
        'Klash0
        '
        Me.Klash0.AcceptsReturn = True
        Me.Klash0.BackColor = System.Drawing.SystemColors.Window
        Me.Klash0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash0, CType(0, Short))
        Me.Klash0.Location = New System.Drawing.Point(110, 6)
        Me.Klash0.MaxLength = 12
        Me.Klash0.Name = "Klash0"
        Me.Klash0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash0.Size = New System.Drawing.Size(110, 20)
        Me.Klash0.TabIndex = 35
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(6, 31)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(100, 18)
        Me.Lbl10.TabIndex = 152
        Me.Lbl10.Text = "Κλάση 2:"
        '
        'Klash1
        '
        Me.Klash1.AcceptsReturn = True
        Me.Klash1.BackColor = System.Drawing.SystemColors.Window
        Me.Klash1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash1, CType(1, Short))
        Me.Klash1.Location = New System.Drawing.Point(110, 30)
        Me.Klash1.MaxLength = 12
        Me.Klash1.Name = "Klash1"
        Me.Klash1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash1.Size = New System.Drawing.Size(110, 20)
        Me.Klash1.TabIndex = 36
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 55)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(100, 18)
        Me.Lbl11.TabIndex = 153
        Me.Lbl11.Text = "Κλάση 3:"
        '
        'Klash2
        '
        Me.Klash2.AcceptsReturn = True
        Me.Klash2.BackColor = System.Drawing.SystemColors.Window
        Me.Klash2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash2, CType(2, Short))
        Me.Klash2.Location = New System.Drawing.Point(110, 54)
        Me.Klash2.MaxLength = 12
        Me.Klash2.Name = "Klash2"
        Me.Klash2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash2.Size = New System.Drawing.Size(110, 20)
        Me.Klash2.TabIndex = 37
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 79)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(100, 18)
        Me.Lbl12.TabIndex = 154
        Me.Lbl12.Text = "Κλάση 4:"
        '
        'Klash3
        '
        Me.Klash3.AcceptsReturn = True
        Me.Klash3.BackColor = System.Drawing.SystemColors.Window
        Me.Klash3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash3, CType(3, Short))
        Me.Klash3.Location = New System.Drawing.Point(110, 78)
        Me.Klash3.MaxLength = 12
        Me.Klash3.Name = "Klash3"
        Me.Klash3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash3.Size = New System.Drawing.Size(110, 20)
        Me.Klash3.TabIndex = 38
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 103)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(100, 18)
        Me.Lbl13.TabIndex = 155
        Me.Lbl13.Text = "Κλάση 5:"
        '
        'Klash4
        '
        Me.Klash4.AcceptsReturn = True
        Me.Klash4.BackColor = System.Drawing.SystemColors.Window
        Me.Klash4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash4, CType(4, Short))
        Me.Klash4.Location = New System.Drawing.Point(110, 102)
        Me.Klash4.MaxLength = 12
        Me.Klash4.Name = "Klash4"
        Me.Klash4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash4.Size = New System.Drawing.Size(110, 20)
        Me.Klash4.TabIndex = 39
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(6, 127)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(100, 18)
        Me.Lbl14.TabIndex = 156
        Me.Lbl14.Text = "Κλάση 6:"
        '
        'Klash5
        '
        Me.Klash5.AcceptsReturn = True
        Me.Klash5.BackColor = System.Drawing.SystemColors.Window
        Me.Klash5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash5, CType(5, Short))
        Me.Klash5.Location = New System.Drawing.Point(110, 126)
        Me.Klash5.MaxLength = 12
        Me.Klash5.Name = "Klash5"
        Me.Klash5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash5.Size = New System.Drawing.Size(110, 20)
        Me.Klash5.TabIndex = 40
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 151)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(100, 18)
        Me.Lbl15.TabIndex = 157
        Me.Lbl15.Text = "Κλάση 7:"
        '
        'Klash6
        '
        Me.Klash6.AcceptsReturn = True
        Me.Klash6.BackColor = System.Drawing.SystemColors.Window
        Me.Klash6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash6, CType(6, Short))
        Me.Klash6.Location = New System.Drawing.Point(110, 150)
        Me.Klash6.MaxLength = 12
        Me.Klash6.Name = "Klash6"
        Me.Klash6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash6.Size = New System.Drawing.Size(110, 20)
        Me.Klash6.TabIndex = 41
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(6, 175)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(100, 18)
        Me.Lbl16.TabIndex = 158
        Me.Lbl16.Text = "Κλάση 8:"
        '
        'Klash7
        '
        Me.Klash7.AcceptsReturn = True
        Me.Klash7.BackColor = System.Drawing.SystemColors.Window
        Me.Klash7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash7, CType(7, Short))
        Me.Klash7.Location = New System.Drawing.Point(110, 174)
        Me.Klash7.MaxLength = 12
        Me.Klash7.Name = "Klash7"
        Me.Klash7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash7.Size = New System.Drawing.Size(110, 20)
        Me.Klash7.TabIndex = 42
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(6, 199)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(100, 18)
        Me.Lbl17.TabIndex = 159
        Me.Lbl17.Text = "Κλάση 9:"
        '
        'Klash8
        '
        Me.Klash8.AcceptsReturn = True
        Me.Klash8.BackColor = System.Drawing.SystemColors.Window
        Me.Klash8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash8, CType(8, Short))
        Me.Klash8.Location = New System.Drawing.Point(110, 198)
        Me.Klash8.MaxLength = 12
        Me.Klash8.Name = "Klash8"
        Me.Klash8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash8.Size = New System.Drawing.Size(110, 20)
        Me.Klash8.TabIndex = 43
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(6, 223)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(100, 18)
        Me.Lbl18.TabIndex = 160
        Me.Lbl18.Text = "Κλάση 10:"
        '
        'Klash9
        '
        Me.Klash9.AcceptsReturn = True
        Me.Klash9.BackColor = System.Drawing.SystemColors.Window
        Me.Klash9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash9, CType(9, Short))
        Me.Klash9.Location = New System.Drawing.Point(110, 222)
        Me.Klash9.MaxLength = 12
        Me.Klash9.Name = "Klash9"
        Me.Klash9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash9.Size = New System.Drawing.Size(110, 20)
        Me.Klash9.TabIndex = 44
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(234, 7)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(100, 18)
        Me.Lbl19.TabIndex = 161
        Me.Lbl19.Text = "Κλάση 11:"
        '
        'Klash10
        '
        Me.Klash10.AcceptsReturn = True
        Me.Klash10.BackColor = System.Drawing.SystemColors.Window
        Me.Klash10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash10, CType(10, Short))
        Me.Klash10.Location = New System.Drawing.Point(338, 6)
        Me.Klash10.MaxLength = 12
        Me.Klash10.Name = "Klash10"
        Me.Klash10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash10.Size = New System.Drawing.Size(110, 20)
        Me.Klash10.TabIndex = 45
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(234, 31)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(100, 18)
        Me.Lbl20.TabIndex = 162
        Me.Lbl20.Text = "Κλάση 12:"
        '
        'Klash11
        '
        Me.Klash11.AcceptsReturn = True
        Me.Klash11.BackColor = System.Drawing.SystemColors.Window
        Me.Klash11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash11, CType(11, Short))
        Me.Klash11.Location = New System.Drawing.Point(338, 30)
        Me.Klash11.MaxLength = 12
        Me.Klash11.Name = "Klash11"
        Me.Klash11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash11.Size = New System.Drawing.Size(110, 20)
        Me.Klash11.TabIndex = 46
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(234, 55)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(100, 18)
        Me.Lbl21.TabIndex = 163
        Me.Lbl21.Text = "Κλάση 13:"
        '
        'Klash12
        '
        Me.Klash12.AcceptsReturn = True
        Me.Klash12.BackColor = System.Drawing.SystemColors.Window
        Me.Klash12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash12, CType(12, Short))
        Me.Klash12.Location = New System.Drawing.Point(338, 54)
        Me.Klash12.MaxLength = 12
        Me.Klash12.Name = "Klash12"
        Me.Klash12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash12.Size = New System.Drawing.Size(110, 20)
        Me.Klash12.TabIndex = 47
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(234, 79)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(100, 18)
        Me.Lbl22.TabIndex = 164
        Me.Lbl22.Text = "Κλάση 14:"
        '
        'Klash13
        '
        Me.Klash13.AcceptsReturn = True
        Me.Klash13.BackColor = System.Drawing.SystemColors.Window
        Me.Klash13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash13, CType(13, Short))
        Me.Klash13.Location = New System.Drawing.Point(338, 78)
        Me.Klash13.MaxLength = 12
        Me.Klash13.Name = "Klash13"
        Me.Klash13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash13.Size = New System.Drawing.Size(110, 20)
        Me.Klash13.TabIndex = 48
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(234, 103)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(100, 18)
        Me.Lbl23.TabIndex = 165
        Me.Lbl23.Text = "Κλάση 15:"
        '
        'Klash14
        '
        Me.Klash14.AcceptsReturn = True
        Me.Klash14.BackColor = System.Drawing.SystemColors.Window
        Me.Klash14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash14, CType(14, Short))
        Me.Klash14.Location = New System.Drawing.Point(338, 102)
        Me.Klash14.MaxLength = 12
        Me.Klash14.Name = "Klash14"
        Me.Klash14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash14.Size = New System.Drawing.Size(110, 20)
        Me.Klash14.TabIndex = 49
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(234, 127)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(100, 18)
        Me.Lbl24.TabIndex = 166
        Me.Lbl24.Text = "Κλάση 16:"
        '
        'Klash15
        '
        Me.Klash15.AcceptsReturn = True
        Me.Klash15.BackColor = System.Drawing.SystemColors.Window
        Me.Klash15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash15, CType(15, Short))
        Me.Klash15.Location = New System.Drawing.Point(338, 126)
        Me.Klash15.MaxLength = 12
        Me.Klash15.Name = "Klash15"
        Me.Klash15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash15.Size = New System.Drawing.Size(110, 20)
        Me.Klash15.TabIndex = 50
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(234, 151)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(100, 18)
        Me.Lbl25.TabIndex = 167
        Me.Lbl25.Text = "Κλάση 17:"
        '
        'Klash16
        '
        Me.Klash16.AcceptsReturn = True
        Me.Klash16.BackColor = System.Drawing.SystemColors.Window
        Me.Klash16.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash16, CType(16, Short))
        Me.Klash16.Location = New System.Drawing.Point(338, 150)
        Me.Klash16.MaxLength = 12
        Me.Klash16.Name = "Klash16"
        Me.Klash16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash16.Size = New System.Drawing.Size(110, 20)
        Me.Klash16.TabIndex = 51
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(234, 175)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(100, 18)
        Me.Lbl26.TabIndex = 168
        Me.Lbl26.Text = "Κλάση 18:"
        '
        'Klash17
        '
        Me.Klash17.AcceptsReturn = True
        Me.Klash17.BackColor = System.Drawing.SystemColors.Window
        Me.Klash17.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash17, CType(17, Short))
        Me.Klash17.Location = New System.Drawing.Point(338, 174)
        Me.Klash17.MaxLength = 12
        Me.Klash17.Name = "Klash17"
        Me.Klash17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash17.Size = New System.Drawing.Size(110, 20)
        Me.Klash17.TabIndex = 52
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(234, 199)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(100, 18)
        Me.Lbl27.TabIndex = 169
        Me.Lbl27.Text = "Κλάση 19:"
        '
        'Klash18
        '
        Me.Klash18.AcceptsReturn = True
        Me.Klash18.BackColor = System.Drawing.SystemColors.Window
        Me.Klash18.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash18, CType(18, Short))
        Me.Klash18.Location = New System.Drawing.Point(338, 198)
        Me.Klash18.MaxLength = 12
        Me.Klash18.Name = "Klash18"
        Me.Klash18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash18.Size = New System.Drawing.Size(110, 20)
        Me.Klash18.TabIndex = 53
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(234, 223)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(100, 18)
        Me.Lbl28.TabIndex = 170
        Me.Lbl28.Text = "Κλάση 20:"
        '
        'Klash19
        '
        Me.Klash19.AcceptsReturn = True
        Me.Klash19.BackColor = System.Drawing.SystemColors.Window
        Me.Klash19.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash19, CType(19, Short))
        Me.Klash19.Location = New System.Drawing.Point(338, 222)
        Me.Klash19.MaxLength = 12
        Me.Klash19.Name = "Klash19"
        Me.Klash19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash19.Size = New System.Drawing.Size(110, 20)
        Me.Klash19.TabIndex = 54
        '
        'Lbl29
        '
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(462, 7)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(100, 18)
        Me.Lbl29.TabIndex = 171
        Me.Lbl29.Text = "Κλάση 21:"
        '
        'Klash20
        '
        Me.Klash20.AcceptsReturn = True
        Me.Klash20.BackColor = System.Drawing.SystemColors.Window
        Me.Klash20.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash20, CType(20, Short))
        Me.Klash20.Location = New System.Drawing.Point(566, 6)
        Me.Klash20.MaxLength = 12
        Me.Klash20.Name = "Klash20"
        Me.Klash20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash20.Size = New System.Drawing.Size(110, 20)
        Me.Klash20.TabIndex = 55
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(462, 31)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(100, 18)
        Me.Lbl30.TabIndex = 172
        Me.Lbl30.Text = "Κλάση 22:"
        '
        'Klash21
        '
        Me.Klash21.AcceptsReturn = True
        Me.Klash21.BackColor = System.Drawing.SystemColors.Window
        Me.Klash21.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash21, CType(21, Short))
        Me.Klash21.Location = New System.Drawing.Point(566, 30)
        Me.Klash21.MaxLength = 12
        Me.Klash21.Name = "Klash21"
        Me.Klash21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash21.Size = New System.Drawing.Size(110, 20)
        Me.Klash21.TabIndex = 56
        '
        'Lbl31
        '
        Me.Lbl31.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
        Me.Lbl31.Location = New System.Drawing.Point(462, 55)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl31.Size = New System.Drawing.Size(100, 18)
        Me.Lbl31.TabIndex = 173
        Me.Lbl31.Text = "Κλάση 23:"
        '
        'Klash22
        '
        Me.Klash22.AcceptsReturn = True
        Me.Klash22.BackColor = System.Drawing.SystemColors.Window
        Me.Klash22.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash22, CType(22, Short))
        Me.Klash22.Location = New System.Drawing.Point(566, 54)
        Me.Klash22.MaxLength = 12
        Me.Klash22.Name = "Klash22"
        Me.Klash22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash22.Size = New System.Drawing.Size(110, 20)
        Me.Klash22.TabIndex = 57
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(462, 79)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(100, 18)
        Me.Lbl32.TabIndex = 174
        Me.Lbl32.Text = "Κλάση 24:"
        '
        'Klash23
        '
        Me.Klash23.AcceptsReturn = True
        Me.Klash23.BackColor = System.Drawing.SystemColors.Window
        Me.Klash23.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash23, CType(23, Short))
        Me.Klash23.Location = New System.Drawing.Point(566, 78)
        Me.Klash23.MaxLength = 12
        Me.Klash23.Name = "Klash23"
        Me.Klash23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash23.Size = New System.Drawing.Size(110, 20)
        Me.Klash23.TabIndex = 58
        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(462, 103)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(100, 18)
        Me.Lbl33.TabIndex = 175
        Me.Lbl33.Text = "Κλάση 25:"
        '
        'Klash24
        '
        Me.Klash24.AcceptsReturn = True
        Me.Klash24.BackColor = System.Drawing.SystemColors.Window
        Me.Klash24.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash24, CType(24, Short))
        Me.Klash24.Location = New System.Drawing.Point(566, 102)
        Me.Klash24.MaxLength = 12
        Me.Klash24.Name = "Klash24"
        Me.Klash24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash24.Size = New System.Drawing.Size(110, 20)
        Me.Klash24.TabIndex = 59
        '
        'Lbl34
        '
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(462, 127)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(100, 18)
        Me.Lbl34.TabIndex = 176
        Me.Lbl34.Text = "Κλάση 26:"
        '
        'Klash25
        '
        Me.Klash25.AcceptsReturn = True
        Me.Klash25.BackColor = System.Drawing.SystemColors.Window
        Me.Klash25.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash25, CType(25, Short))
        Me.Klash25.Location = New System.Drawing.Point(566, 126)
        Me.Klash25.MaxLength = 12
        Me.Klash25.Name = "Klash25"
        Me.Klash25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash25.Size = New System.Drawing.Size(110, 20)
        Me.Klash25.TabIndex = 60
        '
        'Lbl35
        '
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(462, 151)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(100, 18)
        Me.Lbl35.TabIndex = 177
        Me.Lbl35.Text = "Κλάση 27:"
        '
        'Klash26
        '
        Me.Klash26.AcceptsReturn = True
        Me.Klash26.BackColor = System.Drawing.SystemColors.Window
        Me.Klash26.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash26, CType(26, Short))
        Me.Klash26.Location = New System.Drawing.Point(566, 150)
        Me.Klash26.MaxLength = 12
        Me.Klash26.Name = "Klash26"
        Me.Klash26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash26.Size = New System.Drawing.Size(110, 20)
        Me.Klash26.TabIndex = 61
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(462, 175)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(100, 18)
        Me.Lbl36.TabIndex = 178
        Me.Lbl36.Text = "Κλάση 28:"
        '
        'Klash27
        '
        Me.Klash27.AcceptsReturn = True
        Me.Klash27.BackColor = System.Drawing.SystemColors.Window
        Me.Klash27.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash27, CType(27, Short))
        Me.Klash27.Location = New System.Drawing.Point(566, 174)
        Me.Klash27.MaxLength = 12
        Me.Klash27.Name = "Klash27"
        Me.Klash27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash27.Size = New System.Drawing.Size(110, 20)
        Me.Klash27.TabIndex = 62
        '
        'Lbl37
        '
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(462, 199)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(100, 18)
        Me.Lbl37.TabIndex = 179
        Me.Lbl37.Text = "Κλάση 29:"
        '
        'Klash28
        '
        Me.Klash28.AcceptsReturn = True
        Me.Klash28.BackColor = System.Drawing.SystemColors.Window
        Me.Klash28.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash28, CType(28, Short))
        Me.Klash28.Location = New System.Drawing.Point(566, 198)
        Me.Klash28.MaxLength = 12
        Me.Klash28.Name = "Klash28"
        Me.Klash28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash28.Size = New System.Drawing.Size(110, 20)
        Me.Klash28.TabIndex = 63
        '
        'Lbl38
        '
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(462, 223)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(100, 18)
        Me.Lbl38.TabIndex = 180
        Me.Lbl38.Text = "Κλάση 30:"
        '
        'Klash29
        '
        Me.Klash29.AcceptsReturn = True
        Me.Klash29.BackColor = System.Drawing.SystemColors.Window
        Me.Klash29.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash29, CType(29, Short))
        Me.Klash29.Location = New System.Drawing.Point(566, 222)
        Me.Klash29.MaxLength = 12
        Me.Klash29.Name = "Klash29"
        Me.Klash29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash29.Size = New System.Drawing.Size(110, 20)
        Me.Klash29.TabIndex = 64
        '
        'EpiTabTabPage2
        '
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl9)
        Me.EpiTabTabPage2.Controls.Add(Me.Klashmon)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl56)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash30)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl57)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash31)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl58)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash32)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl59)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash33)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl60)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash34)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl61)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash35)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl62)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash36)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl63)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash37)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl64)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash38)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl65)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash39)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl66)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash40)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl67)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash41)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl68)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash42)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl69)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash43)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl70)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash44)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl71)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash45)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl72)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash46)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl73)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash47)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl74)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash48)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl75)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash49)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl76)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash50)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl77)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash51)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl78)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash52)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl79)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash53)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl80)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash54)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl81)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash55)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl82)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash56)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl83)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash57)
        Me.EpiTabTabPage2.Controls.Add(Me.Lbl84)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash58)
        Me.EpiTabTabPage2.Controls.Add(Me.Klash59)
        Me.EpiTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage2.Name = "EpiTabTabPage2"
        Me.EpiTabTabPage2.Size = New System.Drawing.Size(688, 400)
        Me.EpiTabTabPage2.TabIndex = 2
        Me.EpiTabTabPage2.Text = "Ασφ. κλάσεις Β"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(6, 7)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(200, 18)
        Me.Lbl9.TabIndex = 181
        Me.Lbl9.Text = "Ισχύουν από τον μήνα:"
        '
        'Klashmon
        '
        Me.Klashmon.AcceptsReturn = True
        Me.Klashmon.BackColor = System.Drawing.SystemColors.Window
        Me.Klashmon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klashmon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klashmon.Location = New System.Drawing.Point(210, 6)
        Me.Klashmon.MaxLength = 2
        Me.Klashmon.Name = "Klashmon"
        Me.Klashmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klashmon.Size = New System.Drawing.Size(40, 20)
        Me.Klashmon.TabIndex = 95
        '
        'Lbl56
        '
        Me.Lbl56.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl56, CType(56, Short))
        Me.Lbl56.Location = New System.Drawing.Point(6, 41)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl56.Size = New System.Drawing.Size(100, 18)
        Me.Lbl56.TabIndex = 182
        Me.Lbl56.Text = "Κλάση 1:"
        '
        'Klash30
        '
        Me.Klash30.AcceptsReturn = True
        Me.Klash30.BackColor = System.Drawing.SystemColors.Window
        Me.Klash30.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash30.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash30, CType(30, Short))
        Me.Klash30.Location = New System.Drawing.Point(110, 40)
        Me.Klash30.MaxLength = 12
        Me.Klash30.Name = "Klash30"
        Me.Klash30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash30.Size = New System.Drawing.Size(110, 20)
        Me.Klash30.TabIndex = 65
        '
        'Lbl57
        '
        Me.Lbl57.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl57, CType(57, Short))
        Me.Lbl57.Location = New System.Drawing.Point(6, 65)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl57.Size = New System.Drawing.Size(100, 18)
        Me.Lbl57.TabIndex = 183
        Me.Lbl57.Text = "Κλάση 2:"
        '
        'Klash31
        '
        Me.Klash31.AcceptsReturn = True
        Me.Klash31.BackColor = System.Drawing.SystemColors.Window
        Me.Klash31.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash31, CType(31, Short))
        Me.Klash31.Location = New System.Drawing.Point(110, 64)
        Me.Klash31.MaxLength = 12
        Me.Klash31.Name = "Klash31"
        Me.Klash31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash31.Size = New System.Drawing.Size(110, 20)
        Me.Klash31.TabIndex = 66
        '
        'Lbl58
        '
        Me.Lbl58.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl58, CType(58, Short))
        Me.Lbl58.Location = New System.Drawing.Point(6, 89)
        Me.Lbl58.Name = "Lbl58"
        Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl58.Size = New System.Drawing.Size(100, 18)
        Me.Lbl58.TabIndex = 184
        Me.Lbl58.Text = "Κλάση 3:"
        '
        'Klash32
        '
        Me.Klash32.AcceptsReturn = True
        Me.Klash32.BackColor = System.Drawing.SystemColors.Window
        Me.Klash32.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash32, CType(32, Short))
        Me.Klash32.Location = New System.Drawing.Point(110, 88)
        Me.Klash32.MaxLength = 12
        Me.Klash32.Name = "Klash32"
        Me.Klash32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash32.Size = New System.Drawing.Size(110, 20)
        Me.Klash32.TabIndex = 67
        '
        'Lbl59
        '
        Me.Lbl59.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl59, CType(59, Short))
        Me.Lbl59.Location = New System.Drawing.Point(6, 113)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl59.Size = New System.Drawing.Size(100, 18)
        Me.Lbl59.TabIndex = 185
        Me.Lbl59.Text = "Κλάση 4:"
        '
        'Klash33
        '
        Me.Klash33.AcceptsReturn = True
        Me.Klash33.BackColor = System.Drawing.SystemColors.Window
        Me.Klash33.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash33, CType(33, Short))
        Me.Klash33.Location = New System.Drawing.Point(110, 112)
        Me.Klash33.MaxLength = 12
        Me.Klash33.Name = "Klash33"
        Me.Klash33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash33.Size = New System.Drawing.Size(110, 20)
        Me.Klash33.TabIndex = 68
        '
        'Lbl60
        '
        Me.Lbl60.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl60, CType(60, Short))
        Me.Lbl60.Location = New System.Drawing.Point(6, 137)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl60.Size = New System.Drawing.Size(100, 18)
        Me.Lbl60.TabIndex = 186
        Me.Lbl60.Text = "Κλάση 5:"
        '
        'Klash34
        '
        Me.Klash34.AcceptsReturn = True
        Me.Klash34.BackColor = System.Drawing.SystemColors.Window
        Me.Klash34.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash34, CType(34, Short))
        Me.Klash34.Location = New System.Drawing.Point(110, 136)
        Me.Klash34.MaxLength = 12
        Me.Klash34.Name = "Klash34"
        Me.Klash34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash34.Size = New System.Drawing.Size(110, 20)
        Me.Klash34.TabIndex = 69
        '
        'Lbl61
        '
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(6, 161)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(100, 18)
        Me.Lbl61.TabIndex = 187
        Me.Lbl61.Text = "Κλάση 6:"
        '
        'Klash35
        '
        Me.Klash35.AcceptsReturn = True
        Me.Klash35.BackColor = System.Drawing.SystemColors.Window
        Me.Klash35.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash35, CType(35, Short))
        Me.Klash35.Location = New System.Drawing.Point(110, 160)
        Me.Klash35.MaxLength = 12
        Me.Klash35.Name = "Klash35"
        Me.Klash35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash35.Size = New System.Drawing.Size(110, 20)
        Me.Klash35.TabIndex = 70
        '
        'Lbl62
        '
        Me.Lbl62.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl62, CType(62, Short))
        Me.Lbl62.Location = New System.Drawing.Point(6, 185)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl62.Size = New System.Drawing.Size(100, 18)
        Me.Lbl62.TabIndex = 188
        Me.Lbl62.Text = "Κλάση 7:"
        '
        'Klash36
        '
        Me.Klash36.AcceptsReturn = True
        Me.Klash36.BackColor = System.Drawing.SystemColors.Window
        Me.Klash36.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash36, CType(36, Short))
        Me.Klash36.Location = New System.Drawing.Point(110, 184)
        Me.Klash36.MaxLength = 12
        Me.Klash36.Name = "Klash36"
        Me.Klash36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash36.Size = New System.Drawing.Size(110, 20)
        Me.Klash36.TabIndex = 71
        '
        'Lbl63
        '
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(6, 209)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(100, 18)
        Me.Lbl63.TabIndex = 189
        Me.Lbl63.Text = "Κλάση 8:"
        '
        'Klash37
        '
        Me.Klash37.AcceptsReturn = True
        Me.Klash37.BackColor = System.Drawing.SystemColors.Window
        Me.Klash37.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash37, CType(37, Short))
        Me.Klash37.Location = New System.Drawing.Point(110, 208)
        Me.Klash37.MaxLength = 12
        Me.Klash37.Name = "Klash37"
        Me.Klash37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash37.Size = New System.Drawing.Size(110, 20)
        Me.Klash37.TabIndex = 72
        '
        'Lbl64
        '
        Me.Lbl64.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl64, CType(64, Short))
        Me.Lbl64.Location = New System.Drawing.Point(6, 233)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl64.Size = New System.Drawing.Size(100, 18)
        Me.Lbl64.TabIndex = 190
        Me.Lbl64.Text = "Κλάση 9:"
        '
        'Klash38
        '
        Me.Klash38.AcceptsReturn = True
        Me.Klash38.BackColor = System.Drawing.SystemColors.Window
        Me.Klash38.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash38, CType(38, Short))
        Me.Klash38.Location = New System.Drawing.Point(110, 232)
        Me.Klash38.MaxLength = 12
        Me.Klash38.Name = "Klash38"
        Me.Klash38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash38.Size = New System.Drawing.Size(110, 20)
        Me.Klash38.TabIndex = 73
        '
        'Lbl65
        '
        Me.Lbl65.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl65, CType(65, Short))
        Me.Lbl65.Location = New System.Drawing.Point(6, 257)
        Me.Lbl65.Name = "Lbl65"
        Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl65.Size = New System.Drawing.Size(100, 18)
        Me.Lbl65.TabIndex = 191
        Me.Lbl65.Text = "Κλάση 10:"
        '
        'Klash39
        '
        Me.Klash39.AcceptsReturn = True
        Me.Klash39.BackColor = System.Drawing.SystemColors.Window
        Me.Klash39.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash39, CType(39, Short))
        Me.Klash39.Location = New System.Drawing.Point(110, 256)
        Me.Klash39.MaxLength = 12
        Me.Klash39.Name = "Klash39"
        Me.Klash39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash39.Size = New System.Drawing.Size(110, 20)
        Me.Klash39.TabIndex = 74
        '
        'Lbl66
        '
        Me.Lbl66.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl66, CType(66, Short))
        Me.Lbl66.Location = New System.Drawing.Point(234, 41)
        Me.Lbl66.Name = "Lbl66"
        Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl66.Size = New System.Drawing.Size(100, 18)
        Me.Lbl66.TabIndex = 192
        Me.Lbl66.Text = "Κλάση 11:"
        '
        'Klash40
        '
        Me.Klash40.AcceptsReturn = True
        Me.Klash40.BackColor = System.Drawing.SystemColors.Window
        Me.Klash40.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash40, CType(40, Short))
        Me.Klash40.Location = New System.Drawing.Point(338, 40)
        Me.Klash40.MaxLength = 12
        Me.Klash40.Name = "Klash40"
        Me.Klash40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash40.Size = New System.Drawing.Size(110, 20)
        Me.Klash40.TabIndex = 75
        '
        'Lbl67
        '
        Me.Lbl67.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
        Me.Lbl67.Location = New System.Drawing.Point(234, 65)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl67.Size = New System.Drawing.Size(100, 18)
        Me.Lbl67.TabIndex = 193
        Me.Lbl67.Text = "Κλάση 12:"
        '
        'Klash41
        '
        Me.Klash41.AcceptsReturn = True
        Me.Klash41.BackColor = System.Drawing.SystemColors.Window
        Me.Klash41.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash41.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash41, CType(41, Short))
        Me.Klash41.Location = New System.Drawing.Point(338, 64)
        Me.Klash41.MaxLength = 12
        Me.Klash41.Name = "Klash41"
        Me.Klash41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash41.Size = New System.Drawing.Size(110, 20)
        Me.Klash41.TabIndex = 76
        '
        'Lbl68
        '
        Me.Lbl68.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl68, CType(68, Short))
        Me.Lbl68.Location = New System.Drawing.Point(234, 89)
        Me.Lbl68.Name = "Lbl68"
        Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl68.Size = New System.Drawing.Size(100, 18)
        Me.Lbl68.TabIndex = 194
        Me.Lbl68.Text = "Κλάση 13:"
        '
        'Klash42
        '
        Me.Klash42.AcceptsReturn = True
        Me.Klash42.BackColor = System.Drawing.SystemColors.Window
        Me.Klash42.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash42.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash42, CType(42, Short))
        Me.Klash42.Location = New System.Drawing.Point(338, 88)
        Me.Klash42.MaxLength = 12
        Me.Klash42.Name = "Klash42"
        Me.Klash42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash42.Size = New System.Drawing.Size(110, 20)
        Me.Klash42.TabIndex = 77
        '
        'Lbl69
        '
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(234, 113)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(100, 18)
        Me.Lbl69.TabIndex = 195
        Me.Lbl69.Text = "Κλάση 14:"
        '
        'Klash43
        '
        Me.Klash43.AcceptsReturn = True
        Me.Klash43.BackColor = System.Drawing.SystemColors.Window
        Me.Klash43.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash43.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash43, CType(43, Short))
        Me.Klash43.Location = New System.Drawing.Point(338, 112)
        Me.Klash43.MaxLength = 12
        Me.Klash43.Name = "Klash43"
        Me.Klash43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash43.Size = New System.Drawing.Size(110, 20)
        Me.Klash43.TabIndex = 78
        '
        'Lbl70
        '
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(234, 137)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(100, 18)
        Me.Lbl70.TabIndex = 196
        Me.Lbl70.Text = "Κλάση 15:"
        '
        'Klash44
        '
        Me.Klash44.AcceptsReturn = True
        Me.Klash44.BackColor = System.Drawing.SystemColors.Window
        Me.Klash44.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash44.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash44, CType(44, Short))
        Me.Klash44.Location = New System.Drawing.Point(338, 136)
        Me.Klash44.MaxLength = 12
        Me.Klash44.Name = "Klash44"
        Me.Klash44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash44.Size = New System.Drawing.Size(110, 20)
        Me.Klash44.TabIndex = 79
        '
        'Lbl71
        '
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(234, 161)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(100, 18)
        Me.Lbl71.TabIndex = 197
        Me.Lbl71.Text = "Κλάση 16:"
        '
        'Klash45
        '
        Me.Klash45.AcceptsReturn = True
        Me.Klash45.BackColor = System.Drawing.SystemColors.Window
        Me.Klash45.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash45.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash45, CType(45, Short))
        Me.Klash45.Location = New System.Drawing.Point(338, 160)
        Me.Klash45.MaxLength = 12
        Me.Klash45.Name = "Klash45"
        Me.Klash45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash45.Size = New System.Drawing.Size(110, 20)
        Me.Klash45.TabIndex = 80
        '
        'Lbl72
        '
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(234, 185)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(100, 18)
        Me.Lbl72.TabIndex = 198
        Me.Lbl72.Text = "Κλάση 17:"
        '
        'Klash46
        '
        Me.Klash46.AcceptsReturn = True
        Me.Klash46.BackColor = System.Drawing.SystemColors.Window
        Me.Klash46.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash46.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash46, CType(46, Short))
        Me.Klash46.Location = New System.Drawing.Point(338, 184)
        Me.Klash46.MaxLength = 12
        Me.Klash46.Name = "Klash46"
        Me.Klash46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash46.Size = New System.Drawing.Size(110, 20)
        Me.Klash46.TabIndex = 81
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(234, 209)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(100, 18)
        Me.Lbl73.TabIndex = 199
        Me.Lbl73.Text = "Κλάση 18:"
        '
        'Klash47
        '
        Me.Klash47.AcceptsReturn = True
        Me.Klash47.BackColor = System.Drawing.SystemColors.Window
        Me.Klash47.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash47.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash47, CType(47, Short))
        Me.Klash47.Location = New System.Drawing.Point(338, 208)
        Me.Klash47.MaxLength = 12
        Me.Klash47.Name = "Klash47"
        Me.Klash47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash47.Size = New System.Drawing.Size(110, 20)
        Me.Klash47.TabIndex = 82
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(234, 233)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(100, 18)
        Me.Lbl74.TabIndex = 200
        Me.Lbl74.Text = "Κλάση 19:"
        '
        'Klash48
        '
        Me.Klash48.AcceptsReturn = True
        Me.Klash48.BackColor = System.Drawing.SystemColors.Window
        Me.Klash48.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash48.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash48, CType(48, Short))
        Me.Klash48.Location = New System.Drawing.Point(338, 232)
        Me.Klash48.MaxLength = 12
        Me.Klash48.Name = "Klash48"
        Me.Klash48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash48.Size = New System.Drawing.Size(110, 20)
        Me.Klash48.TabIndex = 83
        '
        'Lbl75
        '
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(234, 257)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(100, 18)
        Me.Lbl75.TabIndex = 201
        Me.Lbl75.Text = "Κλάση 20:"
        '
        'Klash49
        '
        Me.Klash49.AcceptsReturn = True
        Me.Klash49.BackColor = System.Drawing.SystemColors.Window
        Me.Klash49.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash49.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash49, CType(49, Short))
        Me.Klash49.Location = New System.Drawing.Point(338, 256)
        Me.Klash49.MaxLength = 12
        Me.Klash49.Name = "Klash49"
        Me.Klash49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash49.Size = New System.Drawing.Size(110, 20)
        Me.Klash49.TabIndex = 84
        '
        'Lbl76
        '
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(462, 41)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(100, 18)
        Me.Lbl76.TabIndex = 202
        Me.Lbl76.Text = "Κλάση 21:"
        '
        'Klash50
        '
        Me.Klash50.AcceptsReturn = True
        Me.Klash50.BackColor = System.Drawing.SystemColors.Window
        Me.Klash50.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash50.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash50, CType(50, Short))
        Me.Klash50.Location = New System.Drawing.Point(566, 40)
        Me.Klash50.MaxLength = 12
        Me.Klash50.Name = "Klash50"
        Me.Klash50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash50.Size = New System.Drawing.Size(110, 20)
        Me.Klash50.TabIndex = 85
        '
        'Lbl77
        '
        Me.Lbl77.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
        Me.Lbl77.Location = New System.Drawing.Point(462, 65)
        Me.Lbl77.Name = "Lbl77"
        Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl77.Size = New System.Drawing.Size(100, 18)
        Me.Lbl77.TabIndex = 203
        Me.Lbl77.Text = "Κλάση 22:"
        '
        'Klash51
        '
        Me.Klash51.AcceptsReturn = True
        Me.Klash51.BackColor = System.Drawing.SystemColors.Window
        Me.Klash51.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash51.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash51, CType(51, Short))
        Me.Klash51.Location = New System.Drawing.Point(566, 64)
        Me.Klash51.MaxLength = 12
        Me.Klash51.Name = "Klash51"
        Me.Klash51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash51.Size = New System.Drawing.Size(110, 20)
        Me.Klash51.TabIndex = 86
        '
        'Lbl78
        '
        Me.Lbl78.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl78, CType(78, Short))
        Me.Lbl78.Location = New System.Drawing.Point(462, 89)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(100, 18)
        Me.Lbl78.TabIndex = 204
        Me.Lbl78.Text = "Κλάση 23:"
        '
        'Klash52
        '
        Me.Klash52.AcceptsReturn = True
        Me.Klash52.BackColor = System.Drawing.SystemColors.Window
        Me.Klash52.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash52.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash52, CType(52, Short))
        Me.Klash52.Location = New System.Drawing.Point(566, 88)
        Me.Klash52.MaxLength = 12
        Me.Klash52.Name = "Klash52"
        Me.Klash52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash52.Size = New System.Drawing.Size(110, 20)
        Me.Klash52.TabIndex = 87
        '
        'Lbl79
        '
        Me.Lbl79.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl79.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl79.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl79, CType(79, Short))
        Me.Lbl79.Location = New System.Drawing.Point(462, 113)
        Me.Lbl79.Name = "Lbl79"
        Me.Lbl79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl79.Size = New System.Drawing.Size(100, 18)
        Me.Lbl79.TabIndex = 205
        Me.Lbl79.Text = "Κλάση 24:"
        '
        'Klash53
        '
        Me.Klash53.AcceptsReturn = True
        Me.Klash53.BackColor = System.Drawing.SystemColors.Window
        Me.Klash53.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash53.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash53, CType(53, Short))
        Me.Klash53.Location = New System.Drawing.Point(566, 112)
        Me.Klash53.MaxLength = 12
        Me.Klash53.Name = "Klash53"
        Me.Klash53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash53.Size = New System.Drawing.Size(110, 20)
        Me.Klash53.TabIndex = 88
        '
        'Lbl80
        '
        Me.Lbl80.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl80.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl80.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl80, CType(80, Short))
        Me.Lbl80.Location = New System.Drawing.Point(462, 137)
        Me.Lbl80.Name = "Lbl80"
        Me.Lbl80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl80.Size = New System.Drawing.Size(100, 18)
        Me.Lbl80.TabIndex = 206
        Me.Lbl80.Text = "Κλάση 25:"
        '
        'Klash54
        '
        Me.Klash54.AcceptsReturn = True
        Me.Klash54.BackColor = System.Drawing.SystemColors.Window
        Me.Klash54.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash54.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash54, CType(54, Short))
        Me.Klash54.Location = New System.Drawing.Point(566, 136)
        Me.Klash54.MaxLength = 12
        Me.Klash54.Name = "Klash54"
        Me.Klash54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash54.Size = New System.Drawing.Size(110, 20)
        Me.Klash54.TabIndex = 89
        '
        'Lbl81
        '
        Me.Lbl81.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl81.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl81.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl81, CType(81, Short))
        Me.Lbl81.Location = New System.Drawing.Point(462, 161)
        Me.Lbl81.Name = "Lbl81"
        Me.Lbl81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl81.Size = New System.Drawing.Size(100, 18)
        Me.Lbl81.TabIndex = 207
        Me.Lbl81.Text = "Κλάση 26:"
        '
        'Klash55
        '
        Me.Klash55.AcceptsReturn = True
        Me.Klash55.BackColor = System.Drawing.SystemColors.Window
        Me.Klash55.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash55.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash55, CType(55, Short))
        Me.Klash55.Location = New System.Drawing.Point(566, 160)
        Me.Klash55.MaxLength = 12
        Me.Klash55.Name = "Klash55"
        Me.Klash55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash55.Size = New System.Drawing.Size(110, 20)
        Me.Klash55.TabIndex = 90
        '
        'Lbl82
        '
        Me.Lbl82.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl82, CType(82, Short))
        Me.Lbl82.Location = New System.Drawing.Point(462, 185)
        Me.Lbl82.Name = "Lbl82"
        Me.Lbl82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl82.Size = New System.Drawing.Size(100, 18)
        Me.Lbl82.TabIndex = 208
        Me.Lbl82.Text = "Κλάση 27:"
        '
        'Klash56
        '
        Me.Klash56.AcceptsReturn = True
        Me.Klash56.BackColor = System.Drawing.SystemColors.Window
        Me.Klash56.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash56.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash56, CType(56, Short))
        Me.Klash56.Location = New System.Drawing.Point(566, 184)
        Me.Klash56.MaxLength = 12
        Me.Klash56.Name = "Klash56"
        Me.Klash56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash56.Size = New System.Drawing.Size(110, 20)
        Me.Klash56.TabIndex = 91
        '
        'Lbl83
        '
        Me.Lbl83.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl83, CType(83, Short))
        Me.Lbl83.Location = New System.Drawing.Point(462, 209)
        Me.Lbl83.Name = "Lbl83"
        Me.Lbl83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl83.Size = New System.Drawing.Size(100, 18)
        Me.Lbl83.TabIndex = 209
        Me.Lbl83.Text = "Κλάση 28:"
        '
        'Klash57
        '
        Me.Klash57.AcceptsReturn = True
        Me.Klash57.BackColor = System.Drawing.SystemColors.Window
        Me.Klash57.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash57.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash57, CType(57, Short))
        Me.Klash57.Location = New System.Drawing.Point(566, 208)
        Me.Klash57.MaxLength = 12
        Me.Klash57.Name = "Klash57"
        Me.Klash57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash57.Size = New System.Drawing.Size(110, 20)
        Me.Klash57.TabIndex = 92
        '
        'Lbl84
        '
        Me.Lbl84.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl84, CType(84, Short))
        Me.Lbl84.Location = New System.Drawing.Point(462, 233)
        Me.Lbl84.Name = "Lbl84"
        Me.Lbl84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl84.Size = New System.Drawing.Size(100, 18)
        Me.Lbl84.TabIndex = 210
        Me.Lbl84.Text = "Κλάση 29:"
        '
        'Klash58
        '
        Me.Klash58.AcceptsReturn = True
        Me.Klash58.BackColor = System.Drawing.SystemColors.Window
        Me.Klash58.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash58.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash58, CType(58, Short))
        Me.Klash58.Location = New System.Drawing.Point(566, 232)
        Me.Klash58.MaxLength = 12
        Me.Klash58.Name = "Klash58"
        Me.Klash58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash58.Size = New System.Drawing.Size(110, 20)
        Me.Klash58.TabIndex = 93
        '
        'Klash59
        '
        Me.Klash59.AcceptsReturn = True
        Me.Klash59.BackColor = System.Drawing.SystemColors.Window
        Me.Klash59.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Klash59.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Klash.SetIndex(Me.Klash59, CType(59, Short))
        Me.Klash59.Location = New System.Drawing.Point(566, 256)
        Me.Klash59.MaxLength = 12
        Me.Klash59.Name = "Klash59"
        Me.Klash59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Klash59.Size = New System.Drawing.Size(110, 20)
        Me.Klash59.TabIndex = 94
        '
        'EpiTabTabPage3
        '
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl39)
        Me.EpiTabTabPage3.Controls.Add(Me.HmAxia)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl40)
        Me.EpiTabTabPage3.Controls.Add(Me.HmPos)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl41)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl42)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl43)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl44)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl45)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee0)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee1)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee2)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl46)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee3)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee4)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee5)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl47)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee6)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee7)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee8)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl48)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee9)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee10)
        Me.EpiTabTabPage3.Controls.Add(Me.Eee11)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl49)
        Me.EpiTabTabPage3.Controls.Add(Me.EEEmon)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl50)
        Me.EpiTabTabPage3.Controls.Add(Me.XarPos0)
        Me.EpiTabTabPage3.Controls.Add(Me.XarPos1)
        Me.EpiTabTabPage3.Controls.Add(Me.XarPos2)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl92)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl51)
        Me.EpiTabTabPage3.Controls.Add(Me.RedMisth)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl52)
        Me.EpiTabTabPage3.Controls.Add(Me.RedEis)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl53)
        Me.EpiTabTabPage3.Controls.Add(Me.RedEtos)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl93)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl85)
        Me.EpiTabTabPage3.Controls.Add(Me.LockEtos)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl86)
        Me.EpiTabTabPage3.Controls.Add(Me.LockMon)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl87)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl88)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl89)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl90)
        Me.EpiTabTabPage3.Controls.Add(Me.Lbl91)
        Me.EpiTabTabPage3.Controls.Add(Me.Yper0)
        Me.EpiTabTabPage3.Controls.Add(Me.Yper1)
        Me.EpiTabTabPage3.Controls.Add(Me.Yper2)
        Me.EpiTabTabPage3.Controls.Add(Me.Yper3)
        Me.EpiTabTabPage3.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage3.Name = "EpiTabTabPage3"
        Me.EpiTabTabPage3.Size = New System.Drawing.Size(688, 400)
        Me.EpiTabTabPage3.TabIndex = 3
        Me.EpiTabTabPage3.Text = "Λοιπές παράμετροι"
        '
        'Lbl39
        '
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(6, 7)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(200, 18)
        Me.Lbl39.TabIndex = 211
        Me.Lbl39.Text = "Ημερομίσθιο, αξία:"
        '
        'HmAxia
        '
        Me.HmAxia.AcceptsReturn = True
        Me.HmAxia.BackColor = System.Drawing.SystemColors.Window
        Me.HmAxia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmAxia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmAxia.Location = New System.Drawing.Point(210, 6)
        Me.HmAxia.MaxLength = 10
        Me.HmAxia.Name = "HmAxia"
        Me.HmAxia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmAxia.Size = New System.Drawing.Size(90, 20)
        Me.HmAxia.TabIndex = 96
        '
        'Lbl40
        '
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(330, 7)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(120, 18)
        Me.Lbl40.TabIndex = 212
        Me.Lbl40.Text = "ποσοστό %:"
        '
        'HmPos
        '
        Me.HmPos.AcceptsReturn = True
        Me.HmPos.BackColor = System.Drawing.SystemColors.Window
        Me.HmPos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.HmPos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.HmPos.Location = New System.Drawing.Point(454, 6)
        Me.HmPos.MaxLength = 6
        Me.HmPos.Name = "HmPos"
        Me.HmPos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.HmPos.Size = New System.Drawing.Size(80, 20)
        Me.HmPos.TabIndex = 97
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(6, 34)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(400, 18)
        Me.Lbl41.TabIndex = 213
        Me.Lbl41.Text = "Ειδική εισφορά αλληλεγγύης"
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(110, 57)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(90, 18)
        Me.Lbl42.TabIndex = 214
        Me.Lbl42.Text = "Α"
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(210, 57)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(90, 18)
        Me.Lbl43.TabIndex = 215
        Me.Lbl43.Text = "Β"
        '
        'Lbl44
        '
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl44, CType(44, Short))
        Me.Lbl44.Location = New System.Drawing.Point(310, 57)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(90, 18)
        Me.Lbl44.TabIndex = 216
        Me.Lbl44.Text = "Γ"
        '
        'Lbl45
        '
        Me.Lbl45.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl45, CType(45, Short))
        Me.Lbl45.Location = New System.Drawing.Point(6, 80)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl45.Size = New System.Drawing.Size(100, 18)
        Me.Lbl45.TabIndex = 217
        Me.Lbl45.Text = "1:"
        '
        'Eee0
        '
        Me.Eee0.AcceptsReturn = True
        Me.Eee0.BackColor = System.Drawing.SystemColors.Window
        Me.Eee0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee0, CType(0, Short))
        Me.Eee0.Location = New System.Drawing.Point(110, 79)
        Me.Eee0.MaxLength = 6
        Me.Eee0.Name = "Eee0"
        Me.Eee0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee0.Size = New System.Drawing.Size(90, 20)
        Me.Eee0.TabIndex = 98
        '
        'Eee1
        '
        Me.Eee1.AcceptsReturn = True
        Me.Eee1.BackColor = System.Drawing.SystemColors.Window
        Me.Eee1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee1, CType(1, Short))
        Me.Eee1.Location = New System.Drawing.Point(210, 79)
        Me.Eee1.MaxLength = 6
        Me.Eee1.Name = "Eee1"
        Me.Eee1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee1.Size = New System.Drawing.Size(90, 20)
        Me.Eee1.TabIndex = 99
        '
        'Eee2
        '
        Me.Eee2.AcceptsReturn = True
        Me.Eee2.BackColor = System.Drawing.SystemColors.Window
        Me.Eee2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee2, CType(2, Short))
        Me.Eee2.Location = New System.Drawing.Point(310, 79)
        Me.Eee2.MaxLength = 6
        Me.Eee2.Name = "Eee2"
        Me.Eee2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee2.Size = New System.Drawing.Size(90, 20)
        Me.Eee2.TabIndex = 100
        '
        'Lbl46
        '
        Me.Lbl46.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl46, CType(46, Short))
        Me.Lbl46.Location = New System.Drawing.Point(6, 103)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl46.Size = New System.Drawing.Size(100, 18)
        Me.Lbl46.TabIndex = 218
        Me.Lbl46.Text = "2:"
        '
        'Eee3
        '
        Me.Eee3.AcceptsReturn = True
        Me.Eee3.BackColor = System.Drawing.SystemColors.Window
        Me.Eee3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee3, CType(3, Short))
        Me.Eee3.Location = New System.Drawing.Point(110, 102)
        Me.Eee3.MaxLength = 6
        Me.Eee3.Name = "Eee3"
        Me.Eee3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee3.Size = New System.Drawing.Size(90, 20)
        Me.Eee3.TabIndex = 101
        '
        'Eee4
        '
        Me.Eee4.AcceptsReturn = True
        Me.Eee4.BackColor = System.Drawing.SystemColors.Window
        Me.Eee4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee4, CType(4, Short))
        Me.Eee4.Location = New System.Drawing.Point(210, 102)
        Me.Eee4.MaxLength = 6
        Me.Eee4.Name = "Eee4"
        Me.Eee4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee4.Size = New System.Drawing.Size(90, 20)
        Me.Eee4.TabIndex = 102
        '
        'Eee5
        '
        Me.Eee5.AcceptsReturn = True
        Me.Eee5.BackColor = System.Drawing.SystemColors.Window
        Me.Eee5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee5, CType(5, Short))
        Me.Eee5.Location = New System.Drawing.Point(310, 102)
        Me.Eee5.MaxLength = 6
        Me.Eee5.Name = "Eee5"
        Me.Eee5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee5.Size = New System.Drawing.Size(90, 20)
        Me.Eee5.TabIndex = 103
        '
        'Lbl47
        '
        Me.Lbl47.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl47, CType(47, Short))
        Me.Lbl47.Location = New System.Drawing.Point(6, 126)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl47.Size = New System.Drawing.Size(100, 18)
        Me.Lbl47.TabIndex = 219
        Me.Lbl47.Text = "3:"
        '
        'Eee6
        '
        Me.Eee6.AcceptsReturn = True
        Me.Eee6.BackColor = System.Drawing.SystemColors.Window
        Me.Eee6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee6, CType(6, Short))
        Me.Eee6.Location = New System.Drawing.Point(110, 125)
        Me.Eee6.MaxLength = 6
        Me.Eee6.Name = "Eee6"
        Me.Eee6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee6.Size = New System.Drawing.Size(90, 20)
        Me.Eee6.TabIndex = 104
        '
        'Eee7
        '
        Me.Eee7.AcceptsReturn = True
        Me.Eee7.BackColor = System.Drawing.SystemColors.Window
        Me.Eee7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee7, CType(7, Short))
        Me.Eee7.Location = New System.Drawing.Point(210, 125)
        Me.Eee7.MaxLength = 6
        Me.Eee7.Name = "Eee7"
        Me.Eee7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee7.Size = New System.Drawing.Size(90, 20)
        Me.Eee7.TabIndex = 105
        '
        'Eee8
        '
        Me.Eee8.AcceptsReturn = True
        Me.Eee8.BackColor = System.Drawing.SystemColors.Window
        Me.Eee8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee8, CType(8, Short))
        Me.Eee8.Location = New System.Drawing.Point(310, 125)
        Me.Eee8.MaxLength = 6
        Me.Eee8.Name = "Eee8"
        Me.Eee8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee8.Size = New System.Drawing.Size(90, 20)
        Me.Eee8.TabIndex = 106
        '
        'Lbl48
        '
        Me.Lbl48.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl48, CType(48, Short))
        Me.Lbl48.Location = New System.Drawing.Point(6, 149)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl48.Size = New System.Drawing.Size(100, 18)
        Me.Lbl48.TabIndex = 220
        Me.Lbl48.Text = "4:"
        '
        'Eee9
        '
        Me.Eee9.AcceptsReturn = True
        Me.Eee9.BackColor = System.Drawing.SystemColors.Window
        Me.Eee9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee9, CType(9, Short))
        Me.Eee9.Location = New System.Drawing.Point(110, 148)
        Me.Eee9.MaxLength = 6
        Me.Eee9.Name = "Eee9"
        Me.Eee9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee9.Size = New System.Drawing.Size(90, 20)
        Me.Eee9.TabIndex = 107
        '
        'Eee10
        '
        Me.Eee10.AcceptsReturn = True
        Me.Eee10.BackColor = System.Drawing.SystemColors.Window
        Me.Eee10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee10, CType(10, Short))
        Me.Eee10.Location = New System.Drawing.Point(210, 148)
        Me.Eee10.MaxLength = 6
        Me.Eee10.Name = "Eee10"
        Me.Eee10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee10.Size = New System.Drawing.Size(90, 20)
        Me.Eee10.TabIndex = 108
        '
        'Eee11
        '
        Me.Eee11.AcceptsReturn = True
        Me.Eee11.BackColor = System.Drawing.SystemColors.Window
        Me.Eee11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eee11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eee.SetIndex(Me.Eee11, CType(11, Short))
        Me.Eee11.Location = New System.Drawing.Point(310, 148)
        Me.Eee11.MaxLength = 6
        Me.Eee11.Name = "Eee11"
        Me.Eee11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eee11.Size = New System.Drawing.Size(90, 20)
        Me.Eee11.TabIndex = 109
        '
        'Lbl49
        '
        Me.Lbl49.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl49, CType(49, Short))
        Me.Lbl49.Location = New System.Drawing.Point(6, 172)
        Me.Lbl49.Name = "Lbl49"
        Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl49.Size = New System.Drawing.Size(200, 18)
        Me.Lbl49.TabIndex = 221
        Me.Lbl49.Text = "Από τον μήνα:"
        '
        'EEEmon
        '
        Me.EEEmon.AcceptsReturn = True
        Me.EEEmon.BackColor = System.Drawing.SystemColors.Window
        Me.EEEmon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EEEmon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EEEmon.Location = New System.Drawing.Point(210, 171)
        Me.EEEmon.MaxLength = 2
        Me.EEEmon.Name = "EEEmon"
        Me.EEEmon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EEEmon.Size = New System.Drawing.Size(40, 20)
        Me.EEEmon.TabIndex = 110
        '
        'Lbl50
        '
        Me.Lbl50.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl50, CType(50, Short))
        Me.Lbl50.Location = New System.Drawing.Point(6, 199)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl50.Size = New System.Drawing.Size(200, 18)
        Me.Lbl50.TabIndex = 222
        Me.Lbl50.Text = "Χαρτόσημο %:"
        '
        'XarPos0
        '
        Me.XarPos0.AcceptsReturn = True
        Me.XarPos0.BackColor = System.Drawing.SystemColors.Window
        Me.XarPos0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XarPos0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XarPos.SetIndex(Me.XarPos0, CType(0, Short))
        Me.XarPos0.Location = New System.Drawing.Point(210, 198)
        Me.XarPos0.MaxLength = 6
        Me.XarPos0.Name = "XarPos0"
        Me.XarPos0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XarPos0.Size = New System.Drawing.Size(80, 20)
        Me.XarPos0.TabIndex = 111
        '
        'XarPos1
        '
        Me.XarPos1.AcceptsReturn = True
        Me.XarPos1.BackColor = System.Drawing.SystemColors.Window
        Me.XarPos1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XarPos1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XarPos.SetIndex(Me.XarPos1, CType(1, Short))
        Me.XarPos1.Location = New System.Drawing.Point(296, 198)
        Me.XarPos1.MaxLength = 6
        Me.XarPos1.Name = "XarPos1"
        Me.XarPos1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XarPos1.Size = New System.Drawing.Size(80, 20)
        Me.XarPos1.TabIndex = 112
        '
        'XarPos2
        '
        Me.XarPos2.AcceptsReturn = True
        Me.XarPos2.BackColor = System.Drawing.SystemColors.Window
        Me.XarPos2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XarPos2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XarPos.SetIndex(Me.XarPos2, CType(2, Short))
        Me.XarPos2.Location = New System.Drawing.Point(382, 198)
        Me.XarPos2.MaxLength = 6
        Me.XarPos2.Name = "XarPos2"
        Me.XarPos2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XarPos2.Size = New System.Drawing.Size(80, 20)
        Me.XarPos2.TabIndex = 113
        '
        'Lbl92
        '
        Me.Lbl92.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl92.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl92.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl92, CType(92, Short))
        Me.Lbl92.Location = New System.Drawing.Point(6, 226)
        Me.Lbl92.Name = "Lbl92"
        Me.Lbl92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl92.Size = New System.Drawing.Size(400, 18)
        Me.Lbl92.TabIndex = 223
        Me.Lbl92.Text = "Μείωση εισφορών"
        '
        'Lbl51
        '
        Me.Lbl51.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl51, CType(51, Short))
        Me.Lbl51.Location = New System.Drawing.Point(6, 249)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl51.Size = New System.Drawing.Size(200, 18)
        Me.Lbl51.TabIndex = 224
        Me.Lbl51.Text = "Μισθός έως:"
        '
        'RedMisth
        '
        Me.RedMisth.AcceptsReturn = True
        Me.RedMisth.BackColor = System.Drawing.SystemColors.Window
        Me.RedMisth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RedMisth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RedMisth.Location = New System.Drawing.Point(210, 248)
        Me.RedMisth.MaxLength = 10
        Me.RedMisth.Name = "RedMisth"
        Me.RedMisth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RedMisth.Size = New System.Drawing.Size(90, 20)
        Me.RedMisth.TabIndex = 114
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl52, CType(52, Short))
        Me.Lbl52.Location = New System.Drawing.Point(330, 249)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl52.Size = New System.Drawing.Size(120, 18)
        Me.Lbl52.TabIndex = 225
        Me.Lbl52.Text = "ποσοστό %:"
        '
        'RedEis
        '
        Me.RedEis.AcceptsReturn = True
        Me.RedEis.BackColor = System.Drawing.SystemColors.Window
        Me.RedEis.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RedEis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RedEis.Location = New System.Drawing.Point(454, 248)
        Me.RedEis.MaxLength = 6
        Me.RedEis.Name = "RedEis"
        Me.RedEis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RedEis.Size = New System.Drawing.Size(80, 20)
        Me.RedEis.TabIndex = 115
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl53, CType(53, Short))
        Me.Lbl53.Location = New System.Drawing.Point(6, 272)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl53.Size = New System.Drawing.Size(200, 18)
        Me.Lbl53.TabIndex = 226
        Me.Lbl53.Text = "Έτος:"
        '
        'RedEtos
        '
        Me.RedEtos.AcceptsReturn = True
        Me.RedEtos.BackColor = System.Drawing.SystemColors.Window
        Me.RedEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.RedEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.RedEtos.Location = New System.Drawing.Point(210, 271)
        Me.RedEtos.MaxLength = 4
        Me.RedEtos.Name = "RedEtos"
        Me.RedEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RedEtos.Size = New System.Drawing.Size(50, 20)
        Me.RedEtos.TabIndex = 116
        '
        'Lbl93
        '
        Me.Lbl93.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl93, CType(93, Short))
        Me.Lbl93.Location = New System.Drawing.Point(6, 299)
        Me.Lbl93.Name = "Lbl93"
        Me.Lbl93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl93.Size = New System.Drawing.Size(400, 18)
        Me.Lbl93.TabIndex = 227
        Me.Lbl93.Text = "Κλείδωμα περιόδου"
        '
        'Lbl85
        '
        Me.Lbl85.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl85, CType(85, Short))
        Me.Lbl85.Location = New System.Drawing.Point(6, 322)
        Me.Lbl85.Name = "Lbl85"
        Me.Lbl85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl85.Size = New System.Drawing.Size(200, 18)
        Me.Lbl85.TabIndex = 228
        Me.Lbl85.Text = "Έτος:"
        '
        'LockEtos
        '
        Me.LockEtos.AcceptsReturn = True
        Me.LockEtos.BackColor = System.Drawing.SystemColors.Window
        Me.LockEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LockEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LockEtos.Location = New System.Drawing.Point(210, 321)
        Me.LockEtos.MaxLength = 4
        Me.LockEtos.Name = "LockEtos"
        Me.LockEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LockEtos.Size = New System.Drawing.Size(50, 20)
        Me.LockEtos.TabIndex = 117
        '
        'Lbl86
        '
        Me.Lbl86.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl86, CType(86, Short))
        Me.Lbl86.Location = New System.Drawing.Point(330, 322)
        Me.Lbl86.Name = "Lbl86"
        Me.Lbl86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl86.Size = New System.Drawing.Size(120, 18)
        Me.Lbl86.TabIndex = 229
        Me.Lbl86.Text = "Μήνας:"
        '
        'LockMon
        '
        Me.LockMon.AcceptsReturn = True
        Me.LockMon.BackColor = System.Drawing.SystemColors.Window
        Me.LockMon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LockMon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LockMon.Location = New System.Drawing.Point(454, 321)
        Me.LockMon.MaxLength = 2
        Me.LockMon.Name = "LockMon"
        Me.LockMon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LockMon.Size = New System.Drawing.Size(40, 20)
        Me.LockMon.TabIndex = 118
        '
        'Lbl87
        '
        Me.Lbl87.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl87, CType(87, Short))
        Me.Lbl87.Location = New System.Drawing.Point(6, 349)
        Me.Lbl87.Name = "Lbl87"
        Me.Lbl87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl87.Size = New System.Drawing.Size(200, 18)
        Me.Lbl87.TabIndex = 230
        Me.Lbl87.Text = "Υπερωρίες %:"
        '
        'Lbl88
        '
        Me.Lbl88.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl88.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl88.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl88, CType(88, Short))
        Me.Lbl88.Location = New System.Drawing.Point(210, 349)
        Me.Lbl88.Name = "Lbl88"
        Me.Lbl88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl88.Size = New System.Drawing.Size(80, 18)
        Me.Lbl88.TabIndex = 231
        Me.Lbl88.Text = "1"
        '
        'Lbl89
        '
        Me.Lbl89.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl89.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl89.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl89, CType(89, Short))
        Me.Lbl89.Location = New System.Drawing.Point(296, 349)
        Me.Lbl89.Name = "Lbl89"
        Me.Lbl89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl89.Size = New System.Drawing.Size(80, 18)
        Me.Lbl89.TabIndex = 232
        Me.Lbl89.Text = "2"
        '
        'Lbl90
        '
        Me.Lbl90.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl90.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl90.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl90, CType(90, Short))
        Me.Lbl90.Location = New System.Drawing.Point(382, 349)
        Me.Lbl90.Name = "Lbl90"
        Me.Lbl90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl90.Size = New System.Drawing.Size(80, 18)
        Me.Lbl90.TabIndex = 233
        Me.Lbl90.Text = "3"
        '
        'Lbl91
        '
        Me.Lbl91.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl91.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl91.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl91, CType(91, Short))
        Me.Lbl91.Location = New System.Drawing.Point(468, 349)
        Me.Lbl91.Name = "Lbl91"
        Me.Lbl91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl91.Size = New System.Drawing.Size(80, 18)
        Me.Lbl91.TabIndex = 234
        Me.Lbl91.Text = "4"
        '
        'Yper0
        '
        Me.Yper0.AcceptsReturn = True
        Me.Yper0.BackColor = System.Drawing.SystemColors.Window
        Me.Yper0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yper0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yper.SetIndex(Me.Yper0, CType(0, Short))
        Me.Yper0.Location = New System.Drawing.Point(210, 371)
        Me.Yper0.MaxLength = 4
        Me.Yper0.Name = "Yper0"
        Me.Yper0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yper0.Size = New System.Drawing.Size(80, 20)
        Me.Yper0.TabIndex = 119
        '
        'Yper1
        '
        Me.Yper1.AcceptsReturn = True
        Me.Yper1.BackColor = System.Drawing.SystemColors.Window
        Me.Yper1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yper1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yper.SetIndex(Me.Yper1, CType(1, Short))
        Me.Yper1.Location = New System.Drawing.Point(296, 371)
        Me.Yper1.MaxLength = 4
        Me.Yper1.Name = "Yper1"
        Me.Yper1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yper1.Size = New System.Drawing.Size(80, 20)
        Me.Yper1.TabIndex = 120
        '
        'Yper2
        '
        Me.Yper2.AcceptsReturn = True
        Me.Yper2.BackColor = System.Drawing.SystemColors.Window
        Me.Yper2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yper2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yper.SetIndex(Me.Yper2, CType(2, Short))
        Me.Yper2.Location = New System.Drawing.Point(382, 371)
        Me.Yper2.MaxLength = 4
        Me.Yper2.Name = "Yper2"
        Me.Yper2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yper2.Size = New System.Drawing.Size(80, 20)
        Me.Yper2.TabIndex = 121
        '
        'Yper3
        '
        Me.Yper3.AcceptsReturn = True
        Me.Yper3.BackColor = System.Drawing.SystemColors.Window
        Me.Yper3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yper3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yper.SetIndex(Me.Yper3, CType(3, Short))
        Me.Yper3.Location = New System.Drawing.Point(468, 371)
        Me.Yper3.MaxLength = 4
        Me.Yper3.Name = "Yper3"
        Me.Yper3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yper3.Size = New System.Drawing.Size(80, 20)
        Me.Yper3.TabIndex = 122
        '
        'EpiTabTabPage4
        '
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl94)
        Me.EpiTabTabPage4.Controls.Add(Me.Exodo0)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl95)
        Me.EpiTabTabPage4.Controls.Add(Me.Exodo1)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl96)
        Me.EpiTabTabPage4.Controls.Add(Me.Exodo2)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl97)
        Me.EpiTabTabPage4.Controls.Add(Me.Exodo3)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl98)
        Me.EpiTabTabPage4.Controls.Add(Me.Exodo4)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl99)
        Me.EpiTabTabPage4.Controls.Add(Me.Smtp)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl100)
        Me.EpiTabTabPage4.Controls.Add(Me.Uemail)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl101)
        Me.EpiTabTabPage4.Controls.Add(Me.Usr)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl102)
        Me.EpiTabTabPage4.Controls.Add(Me.Pws)
        Me.EpiTabTabPage4.Controls.Add(Me.Lbl103)
        Me.EpiTabTabPage4.Controls.Add(Me.Port)
        Me.EpiTabTabPage4.Controls.Add(Me.Label1)
        Me.EpiTabTabPage4.Controls.Add(Me.Asfal)
        Me.EpiTabTabPage4.Location = New System.Drawing.Point(4, 22)
        Me.EpiTabTabPage4.Name = "EpiTabTabPage4"
        Me.EpiTabTabPage4.Size = New System.Drawing.Size(688, 400)
        Me.EpiTabTabPage4.TabIndex = 4
        Me.EpiTabTabPage4.Text = "Εξοδα - E-mail"
        '
        'Lbl94
        '
        Me.Lbl94.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl94.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl94.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl94, CType(94, Short))
        Me.Lbl94.Location = New System.Drawing.Point(6, 7)
        Me.Lbl94.Name = "Lbl94"
        Me.Lbl94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl94.Size = New System.Drawing.Size(200, 18)
        Me.Lbl94.TabIndex = 235
        Me.Lbl94.Text = "Λεκτικό εξόδων 1:"
        '
        'Exodo0
        '
        Me.Exodo0.AcceptsReturn = True
        Me.Exodo0.BackColor = System.Drawing.SystemColors.Window
        Me.Exodo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Exodo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exodo.SetIndex(Me.Exodo0, CType(0, Short))
        Me.Exodo0.Location = New System.Drawing.Point(210, 6)
        Me.Exodo0.MaxLength = 20
        Me.Exodo0.Name = "Exodo0"
        Me.Exodo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exodo0.Size = New System.Drawing.Size(180, 20)
        Me.Exodo0.TabIndex = 123
        '
        'Lbl95
        '
        Me.Lbl95.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl95.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl95.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl95, CType(95, Short))
        Me.Lbl95.Location = New System.Drawing.Point(6, 31)
        Me.Lbl95.Name = "Lbl95"
        Me.Lbl95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl95.Size = New System.Drawing.Size(200, 18)
        Me.Lbl95.TabIndex = 236
        Me.Lbl95.Text = "Λεκτικό εξόδων 2:"
        '
        'Exodo1
        '
        Me.Exodo1.AcceptsReturn = True
        Me.Exodo1.BackColor = System.Drawing.SystemColors.Window
        Me.Exodo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Exodo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exodo.SetIndex(Me.Exodo1, CType(1, Short))
        Me.Exodo1.Location = New System.Drawing.Point(210, 30)
        Me.Exodo1.MaxLength = 20
        Me.Exodo1.Name = "Exodo1"
        Me.Exodo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exodo1.Size = New System.Drawing.Size(180, 20)
        Me.Exodo1.TabIndex = 124
        '
        'Lbl96
        '
        Me.Lbl96.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl96.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl96, CType(96, Short))
        Me.Lbl96.Location = New System.Drawing.Point(6, 55)
        Me.Lbl96.Name = "Lbl96"
        Me.Lbl96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl96.Size = New System.Drawing.Size(200, 18)
        Me.Lbl96.TabIndex = 237
        Me.Lbl96.Text = "Λεκτικό εξόδων 3:"
        '
        'Exodo2
        '
        Me.Exodo2.AcceptsReturn = True
        Me.Exodo2.BackColor = System.Drawing.SystemColors.Window
        Me.Exodo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Exodo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exodo.SetIndex(Me.Exodo2, CType(2, Short))
        Me.Exodo2.Location = New System.Drawing.Point(210, 54)
        Me.Exodo2.MaxLength = 20
        Me.Exodo2.Name = "Exodo2"
        Me.Exodo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exodo2.Size = New System.Drawing.Size(180, 20)
        Me.Exodo2.TabIndex = 125
        '
        'Lbl97
        '
        Me.Lbl97.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl97.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl97, CType(97, Short))
        Me.Lbl97.Location = New System.Drawing.Point(6, 79)
        Me.Lbl97.Name = "Lbl97"
        Me.Lbl97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl97.Size = New System.Drawing.Size(200, 18)
        Me.Lbl97.TabIndex = 238
        Me.Lbl97.Text = "Λεκτικό εξόδων 4:"
        '
        'Exodo3
        '
        Me.Exodo3.AcceptsReturn = True
        Me.Exodo3.BackColor = System.Drawing.SystemColors.Window
        Me.Exodo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Exodo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exodo.SetIndex(Me.Exodo3, CType(3, Short))
        Me.Exodo3.Location = New System.Drawing.Point(210, 78)
        Me.Exodo3.MaxLength = 20
        Me.Exodo3.Name = "Exodo3"
        Me.Exodo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exodo3.Size = New System.Drawing.Size(180, 20)
        Me.Exodo3.TabIndex = 126
        '
        'Lbl98
        '
        Me.Lbl98.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl98.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl98.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl98, CType(98, Short))
        Me.Lbl98.Location = New System.Drawing.Point(6, 103)
        Me.Lbl98.Name = "Lbl98"
        Me.Lbl98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl98.Size = New System.Drawing.Size(200, 18)
        Me.Lbl98.TabIndex = 239
        Me.Lbl98.Text = "Λεκτικό εξόδων 5:"
        '
        'Exodo4
        '
        Me.Exodo4.AcceptsReturn = True
        Me.Exodo4.BackColor = System.Drawing.SystemColors.Window
        Me.Exodo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Exodo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Exodo.SetIndex(Me.Exodo4, CType(4, Short))
        Me.Exodo4.Location = New System.Drawing.Point(210, 102)
        Me.Exodo4.MaxLength = 20
        Me.Exodo4.Name = "Exodo4"
        Me.Exodo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exodo4.Size = New System.Drawing.Size(180, 20)
        Me.Exodo4.TabIndex = 127
        '
        'Lbl99
        '
        Me.Lbl99.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl99.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl99.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl99, CType(99, Short))
        Me.Lbl99.Location = New System.Drawing.Point(6, 133)
        Me.Lbl99.Name = "Lbl99"
        Me.Lbl99.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl99.Size = New System.Drawing.Size(200, 18)
        Me.Lbl99.TabIndex = 240
        Me.Lbl99.Text = "Διακομιστής SMTP:"
        '
        'Smtp
        '
        Me.Smtp.AcceptsReturn = True
        Me.Smtp.BackColor = System.Drawing.SystemColors.Window
        Me.Smtp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Smtp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Smtp.Location = New System.Drawing.Point(210, 132)
        Me.Smtp.MaxLength = 40
        Me.Smtp.Name = "Smtp"
        Me.Smtp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Smtp.Size = New System.Drawing.Size(330, 20)
        Me.Smtp.TabIndex = 128
        '
        'Lbl100
        '
        Me.Lbl100.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl100.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl100.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl100, CType(100, Short))
        Me.Lbl100.Location = New System.Drawing.Point(6, 157)
        Me.Lbl100.Name = "Lbl100"
        Me.Lbl100.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl100.Size = New System.Drawing.Size(200, 18)
        Me.Lbl100.TabIndex = 241
        Me.Lbl100.Text = "E-mail:"
        '
        'Uemail
        '
        Me.Uemail.AcceptsReturn = True
        Me.Uemail.BackColor = System.Drawing.SystemColors.Window
        Me.Uemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Uemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Uemail.Location = New System.Drawing.Point(210, 156)
        Me.Uemail.MaxLength = 40
        Me.Uemail.Name = "Uemail"
        Me.Uemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Uemail.Size = New System.Drawing.Size(330, 20)
        Me.Uemail.TabIndex = 129
        '
        'Lbl101
        '
        Me.Lbl101.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl101.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl101.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl101, CType(101, Short))
        Me.Lbl101.Location = New System.Drawing.Point(6, 181)
        Me.Lbl101.Name = "Lbl101"
        Me.Lbl101.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl101.Size = New System.Drawing.Size(200, 18)
        Me.Lbl101.TabIndex = 242
        Me.Lbl101.Text = "Χρήστης:"
        '
        'Usr
        '
        Me.Usr.AcceptsReturn = True
        Me.Usr.BackColor = System.Drawing.SystemColors.Window
        Me.Usr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Usr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Usr.Location = New System.Drawing.Point(210, 180)
        Me.Usr.MaxLength = 40
        Me.Usr.Name = "Usr"
        Me.Usr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Usr.Size = New System.Drawing.Size(330, 20)
        Me.Usr.TabIndex = 130
        '
        'Lbl102
        '
        Me.Lbl102.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl102.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl102.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl102, CType(102, Short))
        Me.Lbl102.Location = New System.Drawing.Point(6, 205)
        Me.Lbl102.Name = "Lbl102"
        Me.Lbl102.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl102.Size = New System.Drawing.Size(200, 18)
        Me.Lbl102.TabIndex = 243
        Me.Lbl102.Text = "Κωδικός:"
        '
        'Pws
        '
        Me.Pws.AcceptsReturn = True
        Me.Pws.BackColor = System.Drawing.SystemColors.Window
        Me.Pws.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Pws.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Pws.Location = New System.Drawing.Point(210, 204)
        Me.Pws.MaxLength = 40
        Me.Pws.Name = "Pws"
        Me.Pws.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Pws.Size = New System.Drawing.Size(330, 20)
        Me.Pws.TabIndex = 131
        '
        'Lbl103
        '
        Me.Lbl103.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl103, CType(103, Short))
        Me.Lbl103.Location = New System.Drawing.Point(6, 229)
        Me.Lbl103.Name = "Lbl103"
        Me.Lbl103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl103.Size = New System.Drawing.Size(200, 18)
        Me.Lbl103.TabIndex = 244
        Me.Lbl103.Text = "Θύρα:"
        '
        'Port
        '
        Me.Port.AcceptsReturn = True
        Me.Port.BackColor = System.Drawing.SystemColors.Window
        Me.Port.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Port.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Port.Location = New System.Drawing.Point(210, 228)
        Me.Port.MaxLength = 5
        Me.Port.Name = "Port"
        Me.Port.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Port.Size = New System.Drawing.Size(60, 20)
        Me.Port.TabIndex = 132
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 253)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(200, 18)
        Me.Label1.TabIndex = 245
        Me.Label1.Text = "Ασφάλεια (SSL/TLS):"
        '
        'Asfal
        '
        Me.Asfal.AcceptsReturn = True
        Me.Asfal.BackColor = System.Drawing.SystemColors.Window
        Me.Asfal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Asfal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Asfal.Location = New System.Drawing.Point(210, 252)
        Me.Asfal.MaxLength = 3
        Me.Asfal.Name = "Asfal"
        Me.Asfal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Asfal.Size = New System.Drawing.Size(50, 20)
        Me.Asfal.TabIndex = 133
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 434)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(88, 24)
        Me.SaveBut.TabIndex = 251
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Αποθήκευση (F10)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'CopyLock
        '
        Me.CopyLock.BackColor = System.Drawing.SystemColors.Control
        Me.CopyLock.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyLock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyLock.Location = New System.Drawing.Point(91, 434)
        Me.CopyLock.Name = "CopyLock"
        Me.CopyLock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyLock.Size = New System.Drawing.Size(200, 24)
        Me.CopyLock.TabIndex = 252
        Me.CopyLock.Text = "Κλείδωμα σε όλες"
        Me.ToolTip1.SetToolTip(Me.CopyLock, "Αντιγραφή του έτους/μήνα κλειδώματος σε όλες τις εταιρείες")
        Me.CopyLock.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(291, 434)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(88, 24)
        Me.ExitBut.TabIndex = 253
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'ParamDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(702, 460)
        Me.Controls.Add(Me.EpiTab)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.CopyLock)
        Me.Controls.Add(Me.ExitBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "ParamDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Παράμετροι"
        CType(Me.ApalFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApalPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Eee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Exodo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Klash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KlimSyn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Klimaka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tekna, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XarPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EpiTab.ResumeLayout(False)
        Me.EpiTabTabPage0.ResumeLayout(False)
        Me.EpiTabTabPage0.PerformLayout()
        Me.EpiTabTabPage1.ResumeLayout(False)
        Me.EpiTabTabPage1.PerformLayout()
        Me.EpiTabTabPage2.ResumeLayout(False)
        Me.EpiTabTabPage2.PerformLayout()
        Me.EpiTabTabPage3.ResumeLayout(False)
        Me.EpiTabTabPage3.PerformLayout()
        Me.EpiTabTabPage4.ResumeLayout(False)
        Me.EpiTabTabPage4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
