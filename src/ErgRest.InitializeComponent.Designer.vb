Partial Class ErgRest
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ErgTab = New System.Windows.Forms.TabControl()
        Me.ErgTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.ErgTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.ErgTabTabPage2 = New System.Windows.Forms.TabPage()
        Me.ErgTabTabPage3 = New System.Windows.Forms.TabPage()
        Me.ErgTabTabPage4 = New System.Windows.Forms.TabPage()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.PrtBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.EtypTaft = New System.Windows.Forms.ComboBox()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.EekdArxi = New System.Windows.Forms.TextBox()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.EekdDat = New System.Windows.Forms.TextBox()
        Me.Cal0 = New System.Windows.Forms.PictureBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.ElhxhDat = New System.Windows.Forms.TextBox()
        Me.Cal1 = New System.Windows.Forms.PictureBox()
        Me.EadDiam = New System.Windows.Forms.CheckBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.EadDiamTyp = New System.Windows.Forms.ComboBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.EadDiamNum = New System.Windows.Forms.TextBox()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.EadDiamDat = New System.Windows.Forms.TextBox()
        Me.Cal7 = New System.Windows.Forms.PictureBox()
        Me.EadDiamEgr = New System.Windows.Forms.CheckBox()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.EadDiamTypEgr = New System.Windows.Forms.ComboBox()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.EadDiamNumEgr = New System.Windows.Forms.TextBox()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.EadDiamDatEgr = New System.Windows.Forms.TextBox()
        Me.Cal2 = New System.Windows.Forms.PictureBox()
        Me.EadVisa = New System.Windows.Forms.CheckBox()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.EadVisaNum = New System.Windows.Forms.TextBox()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.EadVisaApo = New System.Windows.Forms.TextBox()
        Me.Cal3 = New System.Windows.Forms.PictureBox()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.EadVisaEos = New System.Windows.Forms.TextBox()
        Me.Cal4 = New System.Windows.Forms.PictureBox()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.EorgAsf = New System.Windows.Forms.ComboBox()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.EanergNum = New System.Windows.Forms.TextBox()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Efax = New System.Windows.Forms.TextBox()
        Me.Eemail = New System.Windows.Forms.TextBox()
        Me._Line_0 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line_1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line_2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line_3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me._Line_4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Eekped = New System.Windows.Forms.ComboBox()
        Me.EepagKat = New System.Windows.Forms.CheckBox()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.EantKat = New System.Windows.Forms.TextBox()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Ethemat = New System.Windows.Forms.ComboBox()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.EeidKat = New System.Windows.Forms.ComboBox()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.EantKatHour = New System.Windows.Forms.TextBox()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.EantKatEtos = New System.Windows.Forms.TextBox()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.EantKatApo = New System.Windows.Forms.TextBox()
        Me.Cal5 = New System.Windows.Forms.PictureBox()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.EantKatEos = New System.Windows.Forms.TextBox()
        Me.Cal6 = New System.Windows.Forms.PictureBox()
        Me.Eypol = New System.Windows.Forms.CheckBox()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Eallo = New System.Windows.Forms.TextBox()
        Me.Emetak = New System.Windows.Forms.CheckBox()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Etopo0 = New System.Windows.Forms.CheckBox()
        Me.Etopo1 = New System.Windows.Forms.CheckBox()
        Me.Lbl36 = New System.Windows.Forms.Label()
        Me.ProgCode = New System.Windows.Forms.TextBox()
        Me.Find11 = New System.Windows.Forms.PictureBox()
        Me.ProgPerig = New System.Windows.Forms.Label()
        Me.EepidAner = New System.Windows.Forms.CheckBox()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.OaedCode = New System.Windows.Forms.TextBox()
        Me.Find12 = New System.Windows.Forms.PictureBox()
        Me.OaedPerig = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Especial = New System.Windows.Forms.ComboBox()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.YphkCode = New System.Windows.Forms.TextBox()
        Me.Find13 = New System.Windows.Forms.PictureBox()
        Me.YphkPerig = New System.Windows.Forms.Label()
        Me._Line_5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.AddFrm2 = New System.Windows.Forms.GroupBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.PerCode = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.PerPerig = New System.Windows.Forms.Label()
        Me.Lbl33 = New System.Windows.Forms.Label()
        Me.KalCode = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.KalPerig = New System.Windows.Forms.Label()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.DimCode = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.DimPerig = New System.Windows.Forms.Label()
        Me.Lbl31 = New System.Windows.Forms.Label()
        Me.KoinCode = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.KoinPerig = New System.Windows.Forms.Label()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.PerCodeAlli = New System.Windows.Forms.TextBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.PerPerigAlli = New System.Windows.Forms.Label()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.KalCodeAlli = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.KalPerigAlli = New System.Windows.Forms.Label()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.DimCodeAlli = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.DimPerigAlli = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.KoinCodeAlli = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.KoinPerigAlli = New System.Windows.Forms.Label()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.NationCode = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.NationPerig = New System.Windows.Forms.Label()
        Me.Lbl39 = New System.Windows.Forms.Label()
        Me.XenhCode0 = New System.Windows.Forms.TextBox()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.XenhPerig0 = New System.Windows.Forms.Label()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.XenhCode1 = New System.Windows.Forms.TextBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.XenhPerig1 = New System.Windows.Forms.Label()
        Me.Lbl45 = New System.Windows.Forms.Label()
        Me.EidCode = New System.Windows.Forms.TextBox()
        Me.Find18 = New System.Windows.Forms.PictureBox()
        Me.EidPer = New System.Windows.Forms.Label()
        Me.Lbl70 = New System.Windows.Forms.Label()
        Me.EtopErg = New System.Windows.Forms.TextBox()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Efile0 = New System.Windows.Forms.TextBox()
        Me.Find14 = New System.Windows.Forms.PictureBox()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.Efile1 = New System.Windows.Forms.TextBox()
        Me.Find15 = New System.Windows.Forms.PictureBox()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.Efile2 = New System.Windows.Forms.TextBox()
        Me.Find16 = New System.Windows.Forms.PictureBox()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Efile3 = New System.Windows.Forms.TextBox()
        Me.Find17 = New System.Windows.Forms.PictureBox()
        Me.SameProg = New System.Windows.Forms.CheckBox()
        Me.Lbl46 = New System.Windows.Forms.Label()
        Me.EantCode = New System.Windows.Forms.TextBox()
        Me.Find19 = New System.Windows.Forms.PictureBox()
        Me.EantEpon = New System.Windows.Forms.Label()
        Me.Ethel = New System.Windows.Forms.CheckBox()
        Me.Lbl76 = New System.Windows.Forms.Label()
        Me.Epopt = New System.Windows.Forms.ComboBox()
        Me.Psifiaki = New System.Windows.Forms.CheckBox()
        Me.Kart = New System.Windows.Forms.CheckBox()
        Me.Lbl77 = New System.Windows.Forms.Label()
        Me.EprosTm = New System.Windows.Forms.TextBox()
        Me.Lbl78 = New System.Windows.Forms.Label()
        Me.EsymbOr = New System.Windows.Forms.TextBox()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer4 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Lbl47 = New System.Windows.Forms.Label()
        Me.ThCodProg = New System.Windows.Forms.TextBox()
        Me.Lbl48 = New System.Windows.Forms.Label()
        Me.ThCodForea = New System.Windows.Forms.TextBox()
        Me.Lbl49 = New System.Windows.Forms.Label()
        Me.ThForKat = New System.Windows.Forms.ComboBox()
        Me.ThVoucher = New System.Windows.Forms.CheckBox()
        Me.Lbl50 = New System.Windows.Forms.Label()
        Me.ThEkpKat = New System.Windows.Forms.ComboBox()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.ThProgEkp = New System.Windows.Forms.ComboBox()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.ThErgKat1 = New System.Windows.Forms.ComboBox()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.ThErgKat2 = New System.Windows.Forms.ComboBox()
        Me.Lbl54 = New System.Windows.Forms.Label()
        Me.ThKayas = New System.Windows.Forms.TextBox()
        Me.Lbl55 = New System.Windows.Forms.Label()
        Me.ThAntikEkp = New System.Windows.Forms.TextBox()
        Me.Lbl56 = New System.Windows.Forms.Label()
        Me.ThLixiEkp = New System.Windows.Forms.TextBox()
        Me.Cal8 = New System.Windows.Forms.PictureBox()
        Me.Lbl57 = New System.Windows.Forms.Label()
        Me.ThMhnAnerg = New System.Windows.Forms.TextBox()
        Me.CopyBut = New System.Windows.Forms.Button()
        Me.Lbl58 = New System.Windows.Forms.Label()
        Me.ThEpon = New System.Windows.Forms.TextBox()
        Me.Lbl59 = New System.Windows.Forms.Label()
        Me.ThAfm = New System.Windows.Forms.TextBox()
        Me.Lbl60 = New System.Windows.Forms.Label()
        Me.ThOdos = New System.Windows.Forms.TextBox()
        Me.Lbl61 = New System.Windows.Forms.Label()
        Me.ThTk = New System.Windows.Forms.TextBox()
        Me.Lbl62 = New System.Windows.Forms.Label()
        Me.ThThlef = New System.Windows.Forms.TextBox()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.ThEmail = New System.Windows.Forms.TextBox()
        Me.Lbl64 = New System.Windows.Forms.Label()
        Me.ThStart = New System.Windows.Forms.TextBox()
        Me.Cal9 = New System.Windows.Forms.PictureBox()
        Me.Lbl65 = New System.Windows.Forms.Label()
        Me.ThEnd = New System.Windows.Forms.TextBox()
        Me.Cal10 = New System.Windows.Forms.PictureBox()
        Me.Lbl66 = New System.Windows.Forms.Label()
        Me.ThIka = New System.Windows.Forms.TextBox()
        Me.Lbl67 = New System.Windows.Forms.Label()
        Me.ThOres0 = New System.Windows.Forms.TextBox()
        Me.Lbl68 = New System.Windows.Forms.Label()
        Me.ThOres1 = New System.Windows.Forms.TextBox()
        Me.Lbl69 = New System.Windows.Forms.Label()
        Me.ThDays = New System.Windows.Forms.TextBox()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.PrXora = New System.Windows.Forms.TextBox()
        Me.Find20 = New System.Windows.Forms.PictureBox()
        Me.PrXoraPerig = New System.Windows.Forms.Label()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.PrEggr = New System.Windows.Forms.TextBox()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.PrSxOnom = New System.Windows.Forms.TextBox()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.PrSxoli = New System.Windows.Forms.TextBox()
        Me.Lbl74 = New System.Windows.Forms.Label()
        Me.PrTmhma = New System.Windows.Forms.TextBox()
        Me._Line_6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Efile = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Etopo = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Line = New Norneto.LineShapeArray(Me.components)
        Me.ThOres = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.XenhCode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.XenhPerig = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.ErgTab.SuspendLayout()
        Me.ErgTabTabPage0.SuspendLayout()
        Me.ErgTabTabPage1.SuspendLayout()
        Me.ErgTabTabPage2.SuspendLayout()
        Me.ErgTabTabPage3.SuspendLayout()
        Me.ErgTabTabPage4.SuspendLayout()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AddFrm2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Efile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Etopo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ThOres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XenhCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XenhPerig, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ErgTab
        '
        Me.ErgTab.Controls.Add(Me.ErgTabTabPage0)
        Me.ErgTab.Controls.Add(Me.ErgTabTabPage1)
        Me.ErgTab.Controls.Add(Me.ErgTabTabPage2)
        Me.ErgTab.Controls.Add(Me.ErgTabTabPage3)
        Me.ErgTab.Controls.Add(Me.ErgTabTabPage4)
        Me.ErgTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.ErgTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.ErgTab.Location = New System.Drawing.Point(3, 3)
        Me.ErgTab.Multiline = True
        Me.ErgTab.Name = "ErgTab"
        Me.ErgTab.SelectedIndex = 0
        Me.ErgTab.Size = New System.Drawing.Size(776, 432)
        Me.ErgTab.TabIndex = 200
        '
        'ErgTabTabPage0
        '
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl0)
        Me.ErgTabTabPage0.Controls.Add(Me.EtypTaft)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl1)
        Me.ErgTabTabPage0.Controls.Add(Me.EekdArxi)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl2)
        Me.ErgTabTabPage0.Controls.Add(Me.EekdDat)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal0)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl3)
        Me.ErgTabTabPage0.Controls.Add(Me.ElhxhDat)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal1)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiam)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl4)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamTyp)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl5)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamNum)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl6)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamDat)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal7)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamEgr)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl7)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamTypEgr)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl8)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamNumEgr)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl9)
        Me.ErgTabTabPage0.Controls.Add(Me.EadDiamDatEgr)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal2)
        Me.ErgTabTabPage0.Controls.Add(Me.EadVisa)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl10)
        Me.ErgTabTabPage0.Controls.Add(Me.EadVisaNum)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl11)
        Me.ErgTabTabPage0.Controls.Add(Me.EadVisaApo)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal3)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl12)
        Me.ErgTabTabPage0.Controls.Add(Me.EadVisaEos)
        Me.ErgTabTabPage0.Controls.Add(Me.Cal4)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl13)
        Me.ErgTabTabPage0.Controls.Add(Me.EorgAsf)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl24)
        Me.ErgTabTabPage0.Controls.Add(Me.EanergNum)
        Me.ErgTabTabPage0.Controls.Add(Me.Lbl25)
        Me.ErgTabTabPage0.Controls.Add(Me.Efax)
        Me.ErgTabTabPage0.Controls.Add(Me.Eemail)
        Me.ErgTabTabPage0.Controls.Add(Me.ShapeContainer1)
        Me.ErgTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage0.Name = "ErgTabTabPage0"
        Me.ErgTabTabPage0.Size = New System.Drawing.Size(768, 406)
        Me.ErgTabTabPage0.TabIndex = 0
        Me.ErgTabTabPage0.Text = "Ταυτότητα - Άδειες"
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
        Me.Lbl0.Size = New System.Drawing.Size(170, 18)
        Me.Lbl0.TabIndex = 101
        Me.Lbl0.Text = "Τύπος ταυτότητας:"
        '
        'EtypTaft
        '
        Me.EtypTaft.BackColor = System.Drawing.SystemColors.Window
        Me.EtypTaft.Cursor = System.Windows.Forms.Cursors.Default
        Me.EtypTaft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EtypTaft.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtypTaft.Items.AddRange(New Object() {"", "Αδεια Διαμονής με δικ.εργασίας", "Δελτίο Αστυνομικής Ταυτότητας", "Διαβατήριο", "Ειδικό Δελτίο Ταυ/τας Ομογενούς", "Ταυτότητα Χωρών Ε.E.", "Βεβαίωση Εγγραφής Πολιτών ΕΕ", "Δελτίο Διαμ.Πολιτ.Τρίτων Χωρών", "Δελτίο Μονιμης Διαμ.Πολιτών ΕΕ", "Ειδ. Βεβαίωση Μονιμής Διαμονης", "Αδεια Διαμονής", "Βεβ.Κα/σης Αίτ.Αδειας Διαμονής", "Δελτίο Αιτούντος Ασυλο"})
        Me.EtypTaft.Location = New System.Drawing.Point(180, 6)
        Me.EtypTaft.Name = "EtypTaft"
        Me.EtypTaft.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtypTaft.Size = New System.Drawing.Size(330, 24)
        Me.EtypTaft.TabIndex = 0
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
        Me.Lbl1.Size = New System.Drawing.Size(170, 18)
        Me.Lbl1.TabIndex = 102
        Me.Lbl1.Text = "Εκδούσα αρχή:"
        '
        'EekdArxi
        '
        Me.EekdArxi.AcceptsReturn = True
        Me.EekdArxi.BackColor = System.Drawing.SystemColors.Window
        Me.EekdArxi.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EekdArxi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EekdArxi.Location = New System.Drawing.Point(180, 30)
        Me.EekdArxi.MaxLength = 20
        Me.EekdArxi.Name = "EekdArxi"
        Me.EekdArxi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EekdArxi.Size = New System.Drawing.Size(200, 20)
        Me.EekdArxi.TabIndex = 1
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(6, 55)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(170, 18)
        Me.Lbl2.TabIndex = 103
        Me.Lbl2.Text = "Ημερ. έκδοσης:"
        '
        'EekdDat
        '
        Me.EekdDat.AcceptsReturn = True
        Me.EekdDat.BackColor = System.Drawing.SystemColors.Window
        Me.EekdDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EekdDat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EekdDat.Location = New System.Drawing.Point(180, 54)
        Me.EekdDat.MaxLength = 10
        Me.EekdDat.Name = "EekdDat"
        Me.EekdDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EekdDat.Size = New System.Drawing.Size(90, 20)
        Me.EekdDat.TabIndex = 2
        '
        'Cal0
        '
        Me.Cal0.BackColor = System.Drawing.SystemColors.Control
        Me.Cal0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal0, CType(0, Short))
        Me.Cal0.Location = New System.Drawing.Point(274, 55)
        Me.Cal0.Name = "Cal0"
        Me.Cal0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal0.Size = New System.Drawing.Size(18, 18)
        Me.Cal0.TabIndex = 104
        Me.Cal0.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal0, "Ημερολόγιο")
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(396, 55)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(150, 18)
        Me.Lbl3.TabIndex = 105
        Me.Lbl3.Text = "Ημερ. λήξης:"
        '
        'ElhxhDat
        '
        Me.ElhxhDat.AcceptsReturn = True
        Me.ElhxhDat.BackColor = System.Drawing.SystemColors.Window
        Me.ElhxhDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ElhxhDat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ElhxhDat.Location = New System.Drawing.Point(550, 54)
        Me.ElhxhDat.MaxLength = 10
        Me.ElhxhDat.Name = "ElhxhDat"
        Me.ElhxhDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ElhxhDat.Size = New System.Drawing.Size(90, 20)
        Me.ElhxhDat.TabIndex = 3
        '
        'Cal1
        '
        Me.Cal1.BackColor = System.Drawing.SystemColors.Control
        Me.Cal1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal1, CType(1, Short))
        Me.Cal1.Location = New System.Drawing.Point(644, 55)
        Me.Cal1.Name = "Cal1"
        Me.Cal1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal1.Size = New System.Drawing.Size(18, 18)
        Me.Cal1.TabIndex = 106
        Me.Cal1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal1, "Ημερολόγιο")
        '
        'EadDiam
        '
        Me.EadDiam.BackColor = System.Drawing.SystemColors.Control
        Me.EadDiam.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EadDiam.Cursor = System.Windows.Forms.Cursors.Default
        Me.EadDiam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EadDiam.Location = New System.Drawing.Point(6, 86)
        Me.EadDiam.Name = "EadDiam"
        Me.EadDiam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiam.Size = New System.Drawing.Size(194, 20)
        Me.EadDiam.TabIndex = 4
        Me.EadDiam.Text = "Άδεια διαμονής"
        Me.EadDiam.UseVisualStyleBackColor = False
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(210, 87)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(60, 18)
        Me.Lbl4.TabIndex = 107
        Me.Lbl4.Text = "Λόγος:"
        '
        'EadDiamTyp
        '
        Me.EadDiamTyp.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamTyp.Cursor = System.Windows.Forms.Cursors.Default
        Me.EadDiamTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EadDiamTyp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamTyp.Items.AddRange(New Object() {"", "Για εξηρτημένη εργασία ή παροχή υπηρεσιών ή έργου", "Προσωρινή μετακίνηση για παροχή υπηρεσίας", "Για ανθρωπιστικούς λόγους", "Στελέχη εταιρειών", "Αόριστης διάρκειας", "Για δημόσιο συμφέρον", "Πνευματικοί δημιουργοί", "Αθλητές/προπονητές", "Αυτοτελής σε μέλη οικογένειας υπηκόου τρίτης χώρας", "Επί μακρόν διαμένοντος", "Οργανωμένες ομάδες τουρισμού", "Καλλιτεχνικά συγκροτήματα", "Ξένες αρχαιολογικές σχολές", "Μέλη οικογένειας Έλληνα ή πολίτη ΕΕ", "Κάτοχος καθεστώτος διεθνούς προστασίας", "Μέλος οικογένειας κατόχου διεθνούς προστασίας", "Δελτίο αιτούντος άσυλο", "Δελτίο αιτούντος διεθνή προστασία"})
        Me.EadDiamTyp.Location = New System.Drawing.Point(274, 86)
        Me.EadDiamTyp.Name = "EadDiamTyp"
        Me.EadDiamTyp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamTyp.Size = New System.Drawing.Size(486, 24)
        Me.EadDiamTyp.TabIndex = 5
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 111)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(170, 18)
        Me.Lbl5.TabIndex = 108
        Me.Lbl5.Text = "Αριθμός:"
        '
        'EadDiamNum
        '
        Me.EadDiamNum.AcceptsReturn = True
        Me.EadDiamNum.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadDiamNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamNum.Location = New System.Drawing.Point(180, 110)
        Me.EadDiamNum.MaxLength = 20
        Me.EadDiamNum.Name = "EadDiamNum"
        Me.EadDiamNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamNum.Size = New System.Drawing.Size(200, 20)
        Me.EadDiamNum.TabIndex = 6
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(396, 111)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(150, 18)
        Me.Lbl6.TabIndex = 109
        Me.Lbl6.Text = "Ημερ. λήξης:"
        '
        'EadDiamDat
        '
        Me.EadDiamDat.AcceptsReturn = True
        Me.EadDiamDat.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadDiamDat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamDat.Location = New System.Drawing.Point(550, 110)
        Me.EadDiamDat.MaxLength = 10
        Me.EadDiamDat.Name = "EadDiamDat"
        Me.EadDiamDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamDat.Size = New System.Drawing.Size(90, 20)
        Me.EadDiamDat.TabIndex = 7
        '
        'Cal7
        '
        Me.Cal7.BackColor = System.Drawing.SystemColors.Control
        Me.Cal7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal7, CType(7, Short))
        Me.Cal7.Location = New System.Drawing.Point(644, 111)
        Me.Cal7.Name = "Cal7"
        Me.Cal7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal7.Size = New System.Drawing.Size(18, 18)
        Me.Cal7.TabIndex = 110
        Me.Cal7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal7, "Ημερολόγιο")
        '
        'EadDiamEgr
        '
        Me.EadDiamEgr.BackColor = System.Drawing.SystemColors.Control
        Me.EadDiamEgr.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EadDiamEgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.EadDiamEgr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EadDiamEgr.Location = New System.Drawing.Point(6, 142)
        Me.EadDiamEgr.Name = "EadDiamEgr"
        Me.EadDiamEgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamEgr.Size = New System.Drawing.Size(194, 20)
        Me.EadDiamEgr.TabIndex = 8
        Me.EadDiamEgr.Text = "Άδεια εργασίας"
        Me.EadDiamEgr.UseVisualStyleBackColor = False
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(210, 143)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(60, 18)
        Me.Lbl7.TabIndex = 111
        Me.Lbl7.Text = "Είδος:"
        '
        'EadDiamTypEgr
        '
        Me.EadDiamTypEgr.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamTypEgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.EadDiamTypEgr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EadDiamTypEgr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamTypEgr.Items.AddRange(New Object() {"", "1", "2", "3", "4"})
        Me.EadDiamTypEgr.Location = New System.Drawing.Point(274, 142)
        Me.EadDiamTypEgr.Name = "EadDiamTypEgr"
        Me.EadDiamTypEgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamTypEgr.Size = New System.Drawing.Size(80, 24)
        Me.EadDiamTypEgr.TabIndex = 9
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(6, 167)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(170, 18)
        Me.Lbl8.TabIndex = 112
        Me.Lbl8.Text = "Αριθμός:"
        '
        'EadDiamNumEgr
        '
        Me.EadDiamNumEgr.AcceptsReturn = True
        Me.EadDiamNumEgr.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamNumEgr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadDiamNumEgr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamNumEgr.Location = New System.Drawing.Point(180, 166)
        Me.EadDiamNumEgr.MaxLength = 20
        Me.EadDiamNumEgr.Name = "EadDiamNumEgr"
        Me.EadDiamNumEgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamNumEgr.Size = New System.Drawing.Size(200, 20)
        Me.EadDiamNumEgr.TabIndex = 10
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(396, 167)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(150, 18)
        Me.Lbl9.TabIndex = 113
        Me.Lbl9.Text = "Ημερ. λήξης:"
        '
        'EadDiamDatEgr
        '
        Me.EadDiamDatEgr.AcceptsReturn = True
        Me.EadDiamDatEgr.BackColor = System.Drawing.SystemColors.Window
        Me.EadDiamDatEgr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadDiamDatEgr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadDiamDatEgr.Location = New System.Drawing.Point(550, 166)
        Me.EadDiamDatEgr.MaxLength = 10
        Me.EadDiamDatEgr.Name = "EadDiamDatEgr"
        Me.EadDiamDatEgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadDiamDatEgr.Size = New System.Drawing.Size(90, 20)
        Me.EadDiamDatEgr.TabIndex = 11
        '
        'Cal2
        '
        Me.Cal2.BackColor = System.Drawing.SystemColors.Control
        Me.Cal2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal2, CType(2, Short))
        Me.Cal2.Location = New System.Drawing.Point(644, 167)
        Me.Cal2.Name = "Cal2"
        Me.Cal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal2.Size = New System.Drawing.Size(18, 18)
        Me.Cal2.TabIndex = 114
        Me.Cal2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal2, "Ημερολόγιο")
        '
        'EadVisa
        '
        Me.EadVisa.BackColor = System.Drawing.SystemColors.Control
        Me.EadVisa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EadVisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.EadVisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EadVisa.Location = New System.Drawing.Point(6, 198)
        Me.EadVisa.Name = "EadVisa"
        Me.EadVisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadVisa.Size = New System.Drawing.Size(194, 20)
        Me.EadVisa.TabIndex = 12
        Me.EadVisa.Text = "Visa"
        Me.EadVisa.UseVisualStyleBackColor = False
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(210, 199)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(80, 18)
        Me.Lbl10.TabIndex = 115
        Me.Lbl10.Text = "Αριθμός:"
        '
        'EadVisaNum
        '
        Me.EadVisaNum.AcceptsReturn = True
        Me.EadVisaNum.BackColor = System.Drawing.SystemColors.Window
        Me.EadVisaNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadVisaNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadVisaNum.Location = New System.Drawing.Point(294, 198)
        Me.EadVisaNum.MaxLength = 20
        Me.EadVisaNum.Name = "EadVisaNum"
        Me.EadVisaNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadVisaNum.Size = New System.Drawing.Size(200, 20)
        Me.EadVisaNum.TabIndex = 13
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(6, 223)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(170, 18)
        Me.Lbl11.TabIndex = 116
        Me.Lbl11.Text = "Ισχύς από:"
        '
        'EadVisaApo
        '
        Me.EadVisaApo.AcceptsReturn = True
        Me.EadVisaApo.BackColor = System.Drawing.SystemColors.Window
        Me.EadVisaApo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadVisaApo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadVisaApo.Location = New System.Drawing.Point(180, 222)
        Me.EadVisaApo.MaxLength = 10
        Me.EadVisaApo.Name = "EadVisaApo"
        Me.EadVisaApo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadVisaApo.Size = New System.Drawing.Size(90, 20)
        Me.EadVisaApo.TabIndex = 14
        '
        'Cal3
        '
        Me.Cal3.BackColor = System.Drawing.SystemColors.Control
        Me.Cal3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal3, CType(3, Short))
        Me.Cal3.Location = New System.Drawing.Point(274, 223)
        Me.Cal3.Name = "Cal3"
        Me.Cal3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal3.Size = New System.Drawing.Size(18, 18)
        Me.Cal3.TabIndex = 117
        Me.Cal3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal3, "Ημερολόγιο")
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(396, 223)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(150, 18)
        Me.Lbl12.TabIndex = 118
        Me.Lbl12.Text = "Ισχύς έως:"
        '
        'EadVisaEos
        '
        Me.EadVisaEos.AcceptsReturn = True
        Me.EadVisaEos.BackColor = System.Drawing.SystemColors.Window
        Me.EadVisaEos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EadVisaEos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EadVisaEos.Location = New System.Drawing.Point(550, 222)
        Me.EadVisaEos.MaxLength = 10
        Me.EadVisaEos.Name = "EadVisaEos"
        Me.EadVisaEos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EadVisaEos.Size = New System.Drawing.Size(90, 20)
        Me.EadVisaEos.TabIndex = 15
        '
        'Cal4
        '
        Me.Cal4.BackColor = System.Drawing.SystemColors.Control
        Me.Cal4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal4, CType(4, Short))
        Me.Cal4.Location = New System.Drawing.Point(644, 223)
        Me.Cal4.Name = "Cal4"
        Me.Cal4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal4.Size = New System.Drawing.Size(18, 18)
        Me.Cal4.TabIndex = 119
        Me.Cal4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal4, "Ημερολόγιο")
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(6, 255)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(170, 18)
        Me.Lbl13.TabIndex = 120
        Me.Lbl13.Text = "Ασφαλιστικός φορέας:"
        '
        'EorgAsf
        '
        Me.EorgAsf.BackColor = System.Drawing.SystemColors.Window
        Me.EorgAsf.Cursor = System.Windows.Forms.Cursors.Default
        Me.EorgAsf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EorgAsf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EorgAsf.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.EorgAsf.Location = New System.Drawing.Point(180, 254)
        Me.EorgAsf.Name = "EorgAsf"
        Me.EorgAsf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EorgAsf.Size = New System.Drawing.Size(80, 24)
        Me.EorgAsf.TabIndex = 16
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(6, 287)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(170, 18)
        Me.Lbl24.TabIndex = 121
        Me.Lbl24.Text = "Δελτίο ανεργίας:"
        '
        'EanergNum
        '
        Me.EanergNum.AcceptsReturn = True
        Me.EanergNum.BackColor = System.Drawing.SystemColors.Window
        Me.EanergNum.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EanergNum.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EanergNum.Location = New System.Drawing.Point(180, 286)
        Me.EanergNum.MaxLength = 20
        Me.EanergNum.Name = "EanergNum"
        Me.EanergNum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EanergNum.Size = New System.Drawing.Size(200, 20)
        Me.EanergNum.TabIndex = 17
        '
        'Lbl25
        '
        Me.Lbl25.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl25, CType(25, Short))
        Me.Lbl25.Location = New System.Drawing.Point(6, 311)
        Me.Lbl25.Name = "Lbl25"
        Me.Lbl25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl25.Size = New System.Drawing.Size(170, 18)
        Me.Lbl25.TabIndex = 122
        Me.Lbl25.Text = "Fax / E-mail:"
        '
        'Efax
        '
        Me.Efax.AcceptsReturn = True
        Me.Efax.BackColor = System.Drawing.SystemColors.Window
        Me.Efax.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efax.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efax.Location = New System.Drawing.Point(180, 310)
        Me.Efax.MaxLength = 12
        Me.Efax.Name = "Efax"
        Me.Efax.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efax.Size = New System.Drawing.Size(120, 20)
        Me.Efax.TabIndex = 18
        '
        'Eemail
        '
        Me.Eemail.AcceptsReturn = True
        Me.Eemail.BackColor = System.Drawing.SystemColors.Window
        Me.Eemail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eemail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eemail.Location = New System.Drawing.Point(304, 310)
        Me.Eemail.MaxLength = 40
        Me.Eemail.Name = "Eemail"
        Me.Eemail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eemail.Size = New System.Drawing.Size(340, 20)
        Me.Eemail.TabIndex = 19
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line_4, Me._Line_3, Me._Line_2, Me._Line_1, Me._Line_0})
        Me.ShapeContainer1.Size = New System.Drawing.Size(768, 406)
        Me.ShapeContainer1.TabIndex = 123
        Me.ShapeContainer1.TabStop = False
        '
        '_Line_0
        '
        Me.Line.SetIndex(Me._Line_0, CType(0, Short))
        Me._Line_0.Name = "_Line_0"
        Me._Line_0.X1 = 2
        Me._Line_0.X2 = 764
        Me._Line_0.Y1 = 80
        Me._Line_0.Y2 = 80
        '
        '_Line_1
        '
        Me.Line.SetIndex(Me._Line_1, CType(1, Short))
        Me._Line_1.Name = "_Line_1"
        Me._Line_1.X1 = 2
        Me._Line_1.X2 = 764
        Me._Line_1.Y1 = 136
        Me._Line_1.Y2 = 136
        '
        '_Line_2
        '
        Me.Line.SetIndex(Me._Line_2, CType(2, Short))
        Me._Line_2.Name = "_Line_2"
        Me._Line_2.X1 = 2
        Me._Line_2.X2 = 764
        Me._Line_2.Y1 = 192
        Me._Line_2.Y2 = 192
        '
        '_Line_3
        '
        Me.Line.SetIndex(Me._Line_3, CType(3, Short))
        Me._Line_3.Name = "_Line_3"
        Me._Line_3.X1 = 2
        Me._Line_3.X2 = 764
        Me._Line_3.Y1 = 248
        Me._Line_3.Y2 = 248
        '
        '_Line_4
        '
        Me.Line.SetIndex(Me._Line_4, CType(4, Short))
        Me._Line_4.Name = "_Line_4"
        Me._Line_4.X1 = 2
        Me._Line_4.X2 = 764
        Me._Line_4.Y1 = 280
        Me._Line_4.Y2 = 280
        '
        'ErgTabTabPage1
        '
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl14)
        Me.ErgTabTabPage1.Controls.Add(Me.Eekped)
        Me.ErgTabTabPage1.Controls.Add(Me.EepagKat)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl15)
        Me.ErgTabTabPage1.Controls.Add(Me.EantKat)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl16)
        Me.ErgTabTabPage1.Controls.Add(Me.Ethemat)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl17)
        Me.ErgTabTabPage1.Controls.Add(Me.EeidKat)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl18)
        Me.ErgTabTabPage1.Controls.Add(Me.EantKatHour)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl19)
        Me.ErgTabTabPage1.Controls.Add(Me.EantKatEtos)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl20)
        Me.ErgTabTabPage1.Controls.Add(Me.EantKatApo)
        Me.ErgTabTabPage1.Controls.Add(Me.Cal5)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl21)
        Me.ErgTabTabPage1.Controls.Add(Me.EantKatEos)
        Me.ErgTabTabPage1.Controls.Add(Me.Cal6)
        Me.ErgTabTabPage1.Controls.Add(Me.Eypol)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl22)
        Me.ErgTabTabPage1.Controls.Add(Me.Eallo)
        Me.ErgTabTabPage1.Controls.Add(Me.Emetak)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl23)
        Me.ErgTabTabPage1.Controls.Add(Me.Etopo0)
        Me.ErgTabTabPage1.Controls.Add(Me.Etopo1)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl36)
        Me.ErgTabTabPage1.Controls.Add(Me.ProgCode)
        Me.ErgTabTabPage1.Controls.Add(Me.Find11)
        Me.ErgTabTabPage1.Controls.Add(Me.ProgPerig)
        Me.ErgTabTabPage1.Controls.Add(Me.EepidAner)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl35)
        Me.ErgTabTabPage1.Controls.Add(Me.OaedCode)
        Me.ErgTabTabPage1.Controls.Add(Me.Find12)
        Me.ErgTabTabPage1.Controls.Add(Me.OaedPerig)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl26)
        Me.ErgTabTabPage1.Controls.Add(Me.Especial)
        Me.ErgTabTabPage1.Controls.Add(Me.Lbl38)
        Me.ErgTabTabPage1.Controls.Add(Me.YphkCode)
        Me.ErgTabTabPage1.Controls.Add(Me.Find13)
        Me.ErgTabTabPage1.Controls.Add(Me.YphkPerig)
        Me.ErgTabTabPage1.Controls.Add(Me.ShapeContainer2)
        Me.ErgTabTabPage1.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage1.Name = "ErgTabTabPage1"
        Me.ErgTabTabPage1.Size = New System.Drawing.Size(768, 406)
        Me.ErgTabTabPage1.TabIndex = 1
        Me.ErgTabTabPage1.Text = "Εκπαίδευση"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(6, 7)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(170, 18)
        Me.Lbl14.TabIndex = 124
        Me.Lbl14.Text = "Επίπεδο εκπαίδευσης:"
        '
        'Eekped
        '
        Me.Eekped.BackColor = System.Drawing.SystemColors.Window
        Me.Eekped.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eekped.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Eekped.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eekped.Items.AddRange(New Object() {"", "ΑΕΙ", "ΑΛΛΟ", "ΓΥΜΝΑΣΙΟ", "ΔΕΝ ΠΗΓΕ ΣΧΟΛΕΙΟ", "ΔΗΜΟΤΙΚΟ", "ΔΙΔΑΚΤΟΡΙΚΟ", "ΕΝΙΑΙΟ ΛΥΚΕΙΟ", "ΙΕΚ ΜΕ ΠΙΣΤΟΠΟΙΗΣΗ", "ΙΕΚ ΧΩΡΙΣ ΠΙΣΤΟΠΟΙΗΣΗ", "ΜΑΘΗΤΕΙΑ", "ΜΕΤΑΠΤΥΧΙΑΚΟ", "ΠΟΛΥΚΛΑΔΙΚΟ", "ΤΕΕ Α ΚΥΚΛΟΥ", "ΤΕΕ Β ΚΥΚΛΟΥ", "ΤΕΙ", "ΤΕΔ", "ΤΕΣ"})
        Me.Eekped.Location = New System.Drawing.Point(180, 6)
        Me.Eekped.Name = "Eekped"
        Me.Eekped.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eekped.Size = New System.Drawing.Size(250, 24)
        Me.Eekped.TabIndex = 20
        '
        'EepagKat
        '
        Me.EepagKat.BackColor = System.Drawing.SystemColors.Control
        Me.EepagKat.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EepagKat.Cursor = System.Windows.Forms.Cursors.Default
        Me.EepagKat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EepagKat.Location = New System.Drawing.Point(6, 30)
        Me.EepagKat.Name = "EepagKat"
        Me.EepagKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepagKat.Size = New System.Drawing.Size(194, 20)
        Me.EepagKat.TabIndex = 21
        Me.EepagKat.Text = "Επαγγ. κατάρτιση"
        Me.EepagKat.UseVisualStyleBackColor = False
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(6, 55)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(170, 18)
        Me.Lbl15.TabIndex = 125
        Me.Lbl15.Text = "Ειδικ. κατάρτισης:"
        '
        'EantKat
        '
        Me.EantKat.AcceptsReturn = True
        Me.EantKat.BackColor = System.Drawing.SystemColors.Window
        Me.EantKat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantKat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantKat.Location = New System.Drawing.Point(180, 54)
        Me.EantKat.MaxLength = 30
        Me.EantKat.Name = "EantKat"
        Me.EantKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantKat.Size = New System.Drawing.Size(250, 20)
        Me.EantKat.TabIndex = 22
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(6, 79)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(170, 18)
        Me.Lbl16.TabIndex = 126
        Me.Lbl16.Text = "Θεματική ενότητα:"
        '
        'Ethemat
        '
        Me.Ethemat.BackColor = System.Drawing.SystemColors.Window
        Me.Ethemat.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ethemat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Ethemat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ethemat.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.Ethemat.Location = New System.Drawing.Point(180, 78)
        Me.Ethemat.Name = "Ethemat"
        Me.Ethemat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ethemat.Size = New System.Drawing.Size(80, 24)
        Me.Ethemat.TabIndex = 23
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl17, CType(17, Short))
        Me.Lbl17.Location = New System.Drawing.Point(396, 79)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(150, 18)
        Me.Lbl17.TabIndex = 127
        Me.Lbl17.Text = "Φορέας εκπαίδ.:"
        '
        'EeidKat
        '
        Me.EeidKat.BackColor = System.Drawing.SystemColors.Window
        Me.EeidKat.Cursor = System.Windows.Forms.Cursors.Default
        Me.EeidKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EeidKat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EeidKat.Items.AddRange(New Object() {"", "01", "02", "03", "04", "05", "06", "07", "08", "09", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.EeidKat.Location = New System.Drawing.Point(550, 78)
        Me.EeidKat.Name = "EeidKat"
        Me.EeidKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EeidKat.Size = New System.Drawing.Size(80, 24)
        Me.EeidKat.TabIndex = 24
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(6, 103)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(170, 18)
        Me.Lbl18.TabIndex = 128
        Me.Lbl18.Text = "Διάρκεια (ώρες):"
        '
        'EantKatHour
        '
        Me.EantKatHour.AcceptsReturn = True
        Me.EantKatHour.BackColor = System.Drawing.SystemColors.Window
        Me.EantKatHour.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantKatHour.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantKatHour.Location = New System.Drawing.Point(180, 102)
        Me.EantKatHour.MaxLength = 11
        Me.EantKatHour.Name = "EantKatHour"
        Me.EantKatHour.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantKatHour.Size = New System.Drawing.Size(90, 20)
        Me.EantKatHour.TabIndex = 25
        '
        'Lbl19
        '
        Me.Lbl19.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl19, CType(19, Short))
        Me.Lbl19.Location = New System.Drawing.Point(396, 103)
        Me.Lbl19.Name = "Lbl19"
        Me.Lbl19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl19.Size = New System.Drawing.Size(150, 18)
        Me.Lbl19.TabIndex = 129
        Me.Lbl19.Text = "Έτος:"
        '
        'EantKatEtos
        '
        Me.EantKatEtos.AcceptsReturn = True
        Me.EantKatEtos.BackColor = System.Drawing.SystemColors.Window
        Me.EantKatEtos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantKatEtos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantKatEtos.Location = New System.Drawing.Point(550, 102)
        Me.EantKatEtos.MaxLength = 4
        Me.EantKatEtos.Name = "EantKatEtos"
        Me.EantKatEtos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantKatEtos.Size = New System.Drawing.Size(50, 20)
        Me.EantKatEtos.TabIndex = 26
        '
        'Lbl20
        '
        Me.Lbl20.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl20, CType(20, Short))
        Me.Lbl20.Location = New System.Drawing.Point(6, 127)
        Me.Lbl20.Name = "Lbl20"
        Me.Lbl20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl20.Size = New System.Drawing.Size(170, 18)
        Me.Lbl20.TabIndex = 130
        Me.Lbl20.Text = "Κατάρτιση από:"
        '
        'EantKatApo
        '
        Me.EantKatApo.AcceptsReturn = True
        Me.EantKatApo.BackColor = System.Drawing.SystemColors.Window
        Me.EantKatApo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantKatApo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantKatApo.Location = New System.Drawing.Point(180, 126)
        Me.EantKatApo.MaxLength = 10
        Me.EantKatApo.Name = "EantKatApo"
        Me.EantKatApo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantKatApo.Size = New System.Drawing.Size(90, 20)
        Me.EantKatApo.TabIndex = 27
        '
        'Cal5
        '
        Me.Cal5.BackColor = System.Drawing.SystemColors.Control
        Me.Cal5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal5, CType(5, Short))
        Me.Cal5.Location = New System.Drawing.Point(274, 127)
        Me.Cal5.Name = "Cal5"
        Me.Cal5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal5.Size = New System.Drawing.Size(18, 18)
        Me.Cal5.TabIndex = 131
        Me.Cal5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal5, "Ημερολόγιο")
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(396, 127)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(150, 18)
        Me.Lbl21.TabIndex = 132
        Me.Lbl21.Text = "έως:"
        '
        'EantKatEos
        '
        Me.EantKatEos.AcceptsReturn = True
        Me.EantKatEos.BackColor = System.Drawing.SystemColors.Window
        Me.EantKatEos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantKatEos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantKatEos.Location = New System.Drawing.Point(550, 126)
        Me.EantKatEos.MaxLength = 10
        Me.EantKatEos.Name = "EantKatEos"
        Me.EantKatEos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantKatEos.Size = New System.Drawing.Size(90, 20)
        Me.EantKatEos.TabIndex = 28
        '
        'Cal6
        '
        Me.Cal6.BackColor = System.Drawing.SystemColors.Control
        Me.Cal6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal6, CType(6, Short))
        Me.Cal6.Location = New System.Drawing.Point(644, 127)
        Me.Cal6.Name = "Cal6"
        Me.Cal6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal6.Size = New System.Drawing.Size(18, 18)
        Me.Cal6.TabIndex = 133
        Me.Cal6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal6, "Ημερολόγιο")
        '
        'Eypol
        '
        Me.Eypol.BackColor = System.Drawing.SystemColors.Control
        Me.Eypol.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Eypol.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eypol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eypol.Location = New System.Drawing.Point(6, 150)
        Me.Eypol.Name = "Eypol"
        Me.Eypol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eypol.Size = New System.Drawing.Size(194, 20)
        Me.Eypol.TabIndex = 29
        Me.Eypol.Text = "Γνώση Η/Υ"
        Me.Eypol.UseVisualStyleBackColor = False
        '
        'Lbl22
        '
        Me.Lbl22.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl22, CType(22, Short))
        Me.Lbl22.Location = New System.Drawing.Point(396, 151)
        Me.Lbl22.Name = "Lbl22"
        Me.Lbl22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl22.Size = New System.Drawing.Size(150, 18)
        Me.Lbl22.TabIndex = 134
        Me.Lbl22.Text = "Άλλες γνώσεις:"
        '
        'Eallo
        '
        Me.Eallo.AcceptsReturn = True
        Me.Eallo.BackColor = System.Drawing.SystemColors.Window
        Me.Eallo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Eallo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Eallo.Location = New System.Drawing.Point(550, 150)
        Me.Eallo.MaxLength = 30
        Me.Eallo.Name = "Eallo"
        Me.Eallo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eallo.Size = New System.Drawing.Size(210, 20)
        Me.Eallo.TabIndex = 30
        '
        'Emetak
        '
        Me.Emetak.BackColor = System.Drawing.SystemColors.Control
        Me.Emetak.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Emetak.Cursor = System.Windows.Forms.Cursors.Default
        Me.Emetak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Emetak.Location = New System.Drawing.Point(6, 182)
        Me.Emetak.Name = "Emetak"
        Me.Emetak.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Emetak.Size = New System.Drawing.Size(194, 20)
        Me.Emetak.TabIndex = 31
        Me.Emetak.Text = "Από άλλη περιοχή"
        Me.Emetak.UseVisualStyleBackColor = False
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(6, 207)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(170, 18)
        Me.Lbl23.TabIndex = 135
        Me.Lbl23.Text = "Τοποθέτηση:"
        '
        'Etopo0
        '
        Me.Etopo0.BackColor = System.Drawing.SystemColors.Control
        Me.Etopo0.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Etopo0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Etopo0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Etopo.SetIndex(Me.Etopo0, CType(0, Short))
        Me.Etopo0.Location = New System.Drawing.Point(180, 206)
        Me.Etopo0.Name = "Etopo0"
        Me.Etopo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etopo0.Size = New System.Drawing.Size(150, 20)
        Me.Etopo0.TabIndex = 32
        Me.Etopo0.Text = "με επιστολή"
        Me.Etopo0.UseVisualStyleBackColor = False
        '
        'Etopo1
        '
        Me.Etopo1.BackColor = System.Drawing.SystemColors.Control
        Me.Etopo1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Etopo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Etopo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Etopo.SetIndex(Me.Etopo1, CType(1, Short))
        Me.Etopo1.Location = New System.Drawing.Point(396, 206)
        Me.Etopo1.Name = "Etopo1"
        Me.Etopo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Etopo1.Size = New System.Drawing.Size(150, 20)
        Me.Etopo1.TabIndex = 33
        Me.Etopo1.Text = "από ΟΑΕΔ"
        Me.Etopo1.UseVisualStyleBackColor = False
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(6, 231)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(170, 18)
        Me.Lbl36.TabIndex = 136
        Me.Lbl36.Text = "Πρόγραμμα ΟΑΕΔ:"
        '
        'ProgCode
        '
        Me.ProgCode.AcceptsReturn = True
        Me.ProgCode.BackColor = System.Drawing.SystemColors.Window
        Me.ProgCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProgCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ProgCode.Location = New System.Drawing.Point(180, 230)
        Me.ProgCode.MaxLength = 10
        Me.ProgCode.Name = "ProgCode"
        Me.ProgCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgCode.Size = New System.Drawing.Size(100, 20)
        Me.ProgCode.TabIndex = 34
        '
        'Find11
        '
        Me.Find11.BackColor = System.Drawing.SystemColors.Control
        Me.Find11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find11, CType(11, Short))
        Me.Find11.Location = New System.Drawing.Point(284, 231)
        Me.Find11.Name = "Find11"
        Me.Find11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find11.Size = New System.Drawing.Size(18, 18)
        Me.Find11.TabIndex = 137
        Me.Find11.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find11, "Αναζήτηση (F3)")
        '
        'ProgPerig
        '
        Me.ProgPerig.BackColor = System.Drawing.SystemColors.Window
        Me.ProgPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ProgPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProgPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProgPerig.Location = New System.Drawing.Point(306, 230)
        Me.ProgPerig.Name = "ProgPerig"
        Me.ProgPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgPerig.Size = New System.Drawing.Size(450, 20)
        Me.ProgPerig.TabIndex = 138
        '
        'EepidAner
        '
        Me.EepidAner.BackColor = System.Drawing.SystemColors.Control
        Me.EepidAner.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EepidAner.Cursor = System.Windows.Forms.Cursors.Default
        Me.EepidAner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EepidAner.Location = New System.Drawing.Point(6, 254)
        Me.EepidAner.Name = "EepidAner"
        Me.EepidAner.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EepidAner.Size = New System.Drawing.Size(194, 20)
        Me.EepidAner.TabIndex = 35
        Me.EepidAner.Text = "Επίδομα ανεργίας"
        Me.EepidAner.UseVisualStyleBackColor = False
        '
        'Lbl35
        '
        Me.Lbl35.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl35, CType(35, Short))
        Me.Lbl35.Location = New System.Drawing.Point(6, 279)
        Me.Lbl35.Name = "Lbl35"
        Me.Lbl35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl35.Size = New System.Drawing.Size(170, 18)
        Me.Lbl35.TabIndex = 139
        Me.Lbl35.Text = "Υπηρεσία ΟΑΕΔ:"
        '
        'OaedCode
        '
        Me.OaedCode.AcceptsReturn = True
        Me.OaedCode.BackColor = System.Drawing.SystemColors.Window
        Me.OaedCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OaedCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OaedCode.Location = New System.Drawing.Point(180, 278)
        Me.OaedCode.MaxLength = 6
        Me.OaedCode.Name = "OaedCode"
        Me.OaedCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OaedCode.Size = New System.Drawing.Size(70, 20)
        Me.OaedCode.TabIndex = 36
        '
        'Find12
        '
        Me.Find12.BackColor = System.Drawing.SystemColors.Control
        Me.Find12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find12, CType(12, Short))
        Me.Find12.Location = New System.Drawing.Point(254, 279)
        Me.Find12.Name = "Find12"
        Me.Find12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find12.Size = New System.Drawing.Size(18, 18)
        Me.Find12.TabIndex = 140
        Me.Find12.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find12, "Αναζήτηση (F3)")
        '
        'OaedPerig
        '
        Me.OaedPerig.BackColor = System.Drawing.SystemColors.Window
        Me.OaedPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.OaedPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.OaedPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OaedPerig.Location = New System.Drawing.Point(276, 278)
        Me.OaedPerig.Name = "OaedPerig"
        Me.OaedPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OaedPerig.Size = New System.Drawing.Size(480, 20)
        Me.OaedPerig.TabIndex = 141
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(6, 303)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(170, 18)
        Me.Lbl26.TabIndex = 142
        Me.Lbl26.Text = "Ειδική περίπτωση:"
        '
        'Especial
        '
        Me.Especial.BackColor = System.Drawing.SystemColors.Window
        Me.Especial.Cursor = System.Windows.Forms.Cursors.Default
        Me.Especial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Especial.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Especial.Items.AddRange(New Object() {"", "Πρακτική άσκηση", "ΙΔΣΔ", "ΙΔΕΔ"})
        Me.Especial.Location = New System.Drawing.Point(180, 302)
        Me.Especial.Name = "Especial"
        Me.Especial.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Especial.Size = New System.Drawing.Size(200, 24)
        Me.Especial.TabIndex = 37
        '
        'Lbl38
        '
        Me.Lbl38.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl38, CType(38, Short))
        Me.Lbl38.Location = New System.Drawing.Point(6, 327)
        Me.Lbl38.Name = "Lbl38"
        Me.Lbl38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl38.Size = New System.Drawing.Size(170, 18)
        Me.Lbl38.TabIndex = 143
        Me.Lbl38.Text = "Υπηκοότητα:"
        '
        'YphkCode
        '
        Me.YphkCode.AcceptsReturn = True
        Me.YphkCode.BackColor = System.Drawing.SystemColors.Window
        Me.YphkCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.YphkCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YphkCode.Location = New System.Drawing.Point(180, 326)
        Me.YphkCode.MaxLength = 4
        Me.YphkCode.Name = "YphkCode"
        Me.YphkCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YphkCode.Size = New System.Drawing.Size(50, 20)
        Me.YphkCode.TabIndex = 38
        '
        'Find13
        '
        Me.Find13.BackColor = System.Drawing.SystemColors.Control
        Me.Find13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find13, CType(13, Short))
        Me.Find13.Location = New System.Drawing.Point(234, 327)
        Me.Find13.Name = "Find13"
        Me.Find13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find13.Size = New System.Drawing.Size(18, 18)
        Me.Find13.TabIndex = 144
        Me.Find13.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find13, "Αναζήτηση (F3)")
        '
        'YphkPerig
        '
        Me.YphkPerig.BackColor = System.Drawing.SystemColors.Window
        Me.YphkPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.YphkPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.YphkPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.YphkPerig.Location = New System.Drawing.Point(256, 326)
        Me.YphkPerig.Name = "YphkPerig"
        Me.YphkPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YphkPerig.Size = New System.Drawing.Size(500, 20)
        Me.YphkPerig.TabIndex = 145
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line_5})
        Me.ShapeContainer2.Size = New System.Drawing.Size(768, 406)
        Me.ShapeContainer2.TabIndex = 146
        Me.ShapeContainer2.TabStop = False
        '
        '_Line_5
        '
        Me.Line.SetIndex(Me._Line_5, CType(5, Short))
        Me._Line_5.Name = "_Line_5"
        Me._Line_5.X1 = 2
        Me._Line_5.X2 = 764
        Me._Line_5.Y1 = 176
        Me._Line_5.Y2 = 176
        '
        'ErgTabTabPage2
        '
        Me.ErgTabTabPage2.Controls.Add(Me.AddFrm2)
        Me.ErgTabTabPage2.Controls.Add(Me.Frame2)
        Me.ErgTabTabPage2.Controls.Add(Me.Lbl39)
        Me.ErgTabTabPage2.Controls.Add(Me.XenhCode0)
        Me.ErgTabTabPage2.Controls.Add(Me.Find9)
        Me.ErgTabTabPage2.Controls.Add(Me.XenhPerig0)
        Me.ErgTabTabPage2.Controls.Add(Me.Lbl40)
        Me.ErgTabTabPage2.Controls.Add(Me.XenhCode1)
        Me.ErgTabTabPage2.Controls.Add(Me.Find10)
        Me.ErgTabTabPage2.Controls.Add(Me.XenhPerig1)
        Me.ErgTabTabPage2.Controls.Add(Me.Lbl45)
        Me.ErgTabTabPage2.Controls.Add(Me.EidCode)
        Me.ErgTabTabPage2.Controls.Add(Me.Find18)
        Me.ErgTabTabPage2.Controls.Add(Me.EidPer)
        Me.ErgTabTabPage2.Controls.Add(Me.Lbl70)
        Me.ErgTabTabPage2.Controls.Add(Me.EtopErg)
        Me.ErgTabTabPage2.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage2.Name = "ErgTabTabPage2"
        Me.ErgTabTabPage2.Size = New System.Drawing.Size(768, 406)
        Me.ErgTabTabPage2.TabIndex = 2
        Me.ErgTabTabPage2.Text = "Ασφάλιση - Ειδικότητα"
        '
        'AddFrm2
        '
        Me.AddFrm2.Controls.Add(Me.Lbl34)
        Me.AddFrm2.Controls.Add(Me.PerCode)
        Me.AddFrm2.Controls.Add(Me.Find0)
        Me.AddFrm2.Controls.Add(Me.PerPerig)
        Me.AddFrm2.Controls.Add(Me.Lbl33)
        Me.AddFrm2.Controls.Add(Me.KalCode)
        Me.AddFrm2.Controls.Add(Me.Find1)
        Me.AddFrm2.Controls.Add(Me.KalPerig)
        Me.AddFrm2.Controls.Add(Me.Lbl32)
        Me.AddFrm2.Controls.Add(Me.DimCode)
        Me.AddFrm2.Controls.Add(Me.Find2)
        Me.AddFrm2.Controls.Add(Me.DimPerig)
        Me.AddFrm2.Controls.Add(Me.Lbl31)
        Me.AddFrm2.Controls.Add(Me.KoinCode)
        Me.AddFrm2.Controls.Add(Me.Find3)
        Me.AddFrm2.Controls.Add(Me.KoinPerig)
        Me.AddFrm2.BackColor = System.Drawing.SystemColors.Control
        Me.AddFrm2.Cursor = System.Windows.Forms.Cursors.Default
        Me.AddFrm2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AddFrm2.Location = New System.Drawing.Point(6, 4)
        Me.AddFrm2.Name = "AddFrm2"
        Me.AddFrm2.Padding = New System.Windows.Forms.Padding(0)
        Me.AddFrm2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AddFrm2.Size = New System.Drawing.Size(756, 118)
        Me.AddFrm2.TabIndex = 39
        Me.AddFrm2.Text = "Ασφαλιστική κάλυψη"
        '
        'Lbl34
        '
        Me.Lbl34.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl34, CType(34, Short))
        Me.Lbl34.Location = New System.Drawing.Point(6, 19)
        Me.Lbl34.Name = "Lbl34"
        Me.Lbl34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl34.Size = New System.Drawing.Size(168, 18)
        Me.Lbl34.TabIndex = 147
        Me.Lbl34.Text = "Ιδιότητα:"
        '
        'PerCode
        '
        Me.PerCode.AcceptsReturn = True
        Me.PerCode.BackColor = System.Drawing.SystemColors.Window
        Me.PerCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PerCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PerCode.Location = New System.Drawing.Point(176, 18)
        Me.PerCode.MaxLength = 4
        Me.PerCode.Name = "PerCode"
        Me.PerCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerCode.Size = New System.Drawing.Size(50, 20)
        Me.PerCode.TabIndex = 39
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.Location = New System.Drawing.Point(230, 19)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(18, 18)
        Me.Find0.TabIndex = 148
        Me.Find0.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find0, "Αναζήτηση (F3)")
        '
        'PerPerig
        '
        Me.PerPerig.BackColor = System.Drawing.SystemColors.Window
        Me.PerPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PerPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerPerig.Location = New System.Drawing.Point(252, 18)
        Me.PerPerig.Name = "PerPerig"
        Me.PerPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerPerig.Size = New System.Drawing.Size(488, 20)
        Me.PerPerig.TabIndex = 149
        '
        'Lbl33
        '
        Me.Lbl33.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl33, CType(33, Short))
        Me.Lbl33.Location = New System.Drawing.Point(6, 43)
        Me.Lbl33.Name = "Lbl33"
        Me.Lbl33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl33.Size = New System.Drawing.Size(168, 18)
        Me.Lbl33.TabIndex = 150
        Me.Lbl33.Text = "Κάλυψη:"
        '
        'KalCode
        '
        Me.KalCode.AcceptsReturn = True
        Me.KalCode.BackColor = System.Drawing.SystemColors.Window
        Me.KalCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KalCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KalCode.Location = New System.Drawing.Point(176, 42)
        Me.KalCode.MaxLength = 4
        Me.KalCode.Name = "KalCode"
        Me.KalCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalCode.Size = New System.Drawing.Size(50, 20)
        Me.KalCode.TabIndex = 40
        '
        'Find1
        '
        Me.Find1.BackColor = System.Drawing.SystemColors.Control
        Me.Find1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find1, CType(1, Short))
        Me.Find1.Location = New System.Drawing.Point(230, 43)
        Me.Find1.Name = "Find1"
        Me.Find1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find1.Size = New System.Drawing.Size(18, 18)
        Me.Find1.TabIndex = 151
        Me.Find1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find1, "Αναζήτηση (F3)")
        '
        'KalPerig
        '
        Me.KalPerig.BackColor = System.Drawing.SystemColors.Window
        Me.KalPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KalPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.KalPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KalPerig.Location = New System.Drawing.Point(252, 42)
        Me.KalPerig.Name = "KalPerig"
        Me.KalPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalPerig.Size = New System.Drawing.Size(488, 20)
        Me.KalPerig.TabIndex = 152
        '
        'Lbl32
        '
        Me.Lbl32.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl32, CType(32, Short))
        Me.Lbl32.Location = New System.Drawing.Point(6, 67)
        Me.Lbl32.Name = "Lbl32"
        Me.Lbl32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl32.Size = New System.Drawing.Size(168, 18)
        Me.Lbl32.TabIndex = 153
        Me.Lbl32.Text = "Διάρκεια σύμβασης:"
        '
        'DimCode
        '
        Me.DimCode.AcceptsReturn = True
        Me.DimCode.BackColor = System.Drawing.SystemColors.Window
        Me.DimCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DimCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DimCode.Location = New System.Drawing.Point(176, 66)
        Me.DimCode.MaxLength = 4
        Me.DimCode.Name = "DimCode"
        Me.DimCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimCode.Size = New System.Drawing.Size(50, 20)
        Me.DimCode.TabIndex = 41
        '
        'Find2
        '
        Me.Find2.BackColor = System.Drawing.SystemColors.Control
        Me.Find2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find2, CType(2, Short))
        Me.Find2.Location = New System.Drawing.Point(230, 67)
        Me.Find2.Name = "Find2"
        Me.Find2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find2.Size = New System.Drawing.Size(18, 18)
        Me.Find2.TabIndex = 154
        Me.Find2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find2, "Αναζήτηση (F3)")
        '
        'DimPerig
        '
        Me.DimPerig.BackColor = System.Drawing.SystemColors.Window
        Me.DimPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DimPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.DimPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DimPerig.Location = New System.Drawing.Point(252, 66)
        Me.DimPerig.Name = "DimPerig"
        Me.DimPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimPerig.Size = New System.Drawing.Size(488, 20)
        Me.DimPerig.TabIndex = 155
        '
        'Lbl31
        '
        Me.Lbl31.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl31, CType(31, Short))
        Me.Lbl31.Location = New System.Drawing.Point(6, 91)
        Me.Lbl31.Name = "Lbl31"
        Me.Lbl31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl31.Size = New System.Drawing.Size(168, 18)
        Me.Lbl31.TabIndex = 156
        Me.Lbl31.Text = "Καταβολή εισφορών:"
        '
        'KoinCode
        '
        Me.KoinCode.AcceptsReturn = True
        Me.KoinCode.BackColor = System.Drawing.SystemColors.Window
        Me.KoinCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KoinCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KoinCode.Location = New System.Drawing.Point(176, 90)
        Me.KoinCode.MaxLength = 8
        Me.KoinCode.Name = "KoinCode"
        Me.KoinCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinCode.Size = New System.Drawing.Size(80, 20)
        Me.KoinCode.TabIndex = 42
        '
        'Find3
        '
        Me.Find3.BackColor = System.Drawing.SystemColors.Control
        Me.Find3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find3, CType(3, Short))
        Me.Find3.Location = New System.Drawing.Point(260, 91)
        Me.Find3.Name = "Find3"
        Me.Find3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find3.Size = New System.Drawing.Size(18, 18)
        Me.Find3.TabIndex = 157
        Me.Find3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find3, "Αναζήτηση (F3)")
        '
        'KoinPerig
        '
        Me.KoinPerig.BackColor = System.Drawing.SystemColors.Window
        Me.KoinPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KoinPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.KoinPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KoinPerig.Location = New System.Drawing.Point(282, 90)
        Me.KoinPerig.Name = "KoinPerig"
        Me.KoinPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinPerig.Size = New System.Drawing.Size(458, 20)
        Me.KoinPerig.TabIndex = 158
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Lbl30)
        Me.Frame2.Controls.Add(Me.PerCodeAlli)
        Me.Frame2.Controls.Add(Me.Find4)
        Me.Frame2.Controls.Add(Me.PerPerigAlli)
        Me.Frame2.Controls.Add(Me.Lbl29)
        Me.Frame2.Controls.Add(Me.KalCodeAlli)
        Me.Frame2.Controls.Add(Me.Find5)
        Me.Frame2.Controls.Add(Me.KalPerigAlli)
        Me.Frame2.Controls.Add(Me.Lbl28)
        Me.Frame2.Controls.Add(Me.DimCodeAlli)
        Me.Frame2.Controls.Add(Me.Find6)
        Me.Frame2.Controls.Add(Me.DimPerigAlli)
        Me.Frame2.Controls.Add(Me.Lbl27)
        Me.Frame2.Controls.Add(Me.KoinCodeAlli)
        Me.Frame2.Controls.Add(Me.Find7)
        Me.Frame2.Controls.Add(Me.KoinPerigAlli)
        Me.Frame2.Controls.Add(Me.Lbl37)
        Me.Frame2.Controls.Add(Me.NationCode)
        Me.Frame2.Controls.Add(Me.Find8)
        Me.Frame2.Controls.Add(Me.NationPerig)
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 126)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(756, 142)
        Me.Frame2.TabIndex = 43
        Me.Frame2.Text = "Στοιχεία μετακίνησης από άλλη περιοχή"
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(6, 19)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(168, 18)
        Me.Lbl30.TabIndex = 159
        Me.Lbl30.Text = "Ιδιότητα:"
        '
        'PerCodeAlli
        '
        Me.PerCodeAlli.AcceptsReturn = True
        Me.PerCodeAlli.BackColor = System.Drawing.SystemColors.Window
        Me.PerCodeAlli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PerCodeAlli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PerCodeAlli.Location = New System.Drawing.Point(176, 18)
        Me.PerCodeAlli.MaxLength = 4
        Me.PerCodeAlli.Name = "PerCodeAlli"
        Me.PerCodeAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerCodeAlli.Size = New System.Drawing.Size(50, 20)
        Me.PerCodeAlli.TabIndex = 43
        '
        'Find4
        '
        Me.Find4.BackColor = System.Drawing.SystemColors.Control
        Me.Find4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find4, CType(4, Short))
        Me.Find4.Location = New System.Drawing.Point(230, 19)
        Me.Find4.Name = "Find4"
        Me.Find4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find4.Size = New System.Drawing.Size(18, 18)
        Me.Find4.TabIndex = 160
        Me.Find4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find4, "Αναζήτηση (F3)")
        '
        'PerPerigAlli
        '
        Me.PerPerigAlli.BackColor = System.Drawing.SystemColors.Window
        Me.PerPerigAlli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PerPerigAlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.PerPerigAlli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerPerigAlli.Location = New System.Drawing.Point(252, 18)
        Me.PerPerigAlli.Name = "PerPerigAlli"
        Me.PerPerigAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PerPerigAlli.Size = New System.Drawing.Size(488, 20)
        Me.PerPerigAlli.TabIndex = 161
        '
        'Lbl29
        '
        Me.Lbl29.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl29, CType(29, Short))
        Me.Lbl29.Location = New System.Drawing.Point(6, 43)
        Me.Lbl29.Name = "Lbl29"
        Me.Lbl29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl29.Size = New System.Drawing.Size(168, 18)
        Me.Lbl29.TabIndex = 162
        Me.Lbl29.Text = "Κάλυψη:"
        '
        'KalCodeAlli
        '
        Me.KalCodeAlli.AcceptsReturn = True
        Me.KalCodeAlli.BackColor = System.Drawing.SystemColors.Window
        Me.KalCodeAlli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KalCodeAlli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KalCodeAlli.Location = New System.Drawing.Point(176, 42)
        Me.KalCodeAlli.MaxLength = 4
        Me.KalCodeAlli.Name = "KalCodeAlli"
        Me.KalCodeAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalCodeAlli.Size = New System.Drawing.Size(50, 20)
        Me.KalCodeAlli.TabIndex = 44
        '
        'Find5
        '
        Me.Find5.BackColor = System.Drawing.SystemColors.Control
        Me.Find5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find5, CType(5, Short))
        Me.Find5.Location = New System.Drawing.Point(230, 43)
        Me.Find5.Name = "Find5"
        Me.Find5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find5.Size = New System.Drawing.Size(18, 18)
        Me.Find5.TabIndex = 163
        Me.Find5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find5, "Αναζήτηση (F3)")
        '
        'KalPerigAlli
        '
        Me.KalPerigAlli.BackColor = System.Drawing.SystemColors.Window
        Me.KalPerigAlli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KalPerigAlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.KalPerigAlli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KalPerigAlli.Location = New System.Drawing.Point(252, 42)
        Me.KalPerigAlli.Name = "KalPerigAlli"
        Me.KalPerigAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KalPerigAlli.Size = New System.Drawing.Size(488, 20)
        Me.KalPerigAlli.TabIndex = 164
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(6, 67)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(168, 18)
        Me.Lbl28.TabIndex = 165
        Me.Lbl28.Text = "Διάρκεια σύμβασης:"
        '
        'DimCodeAlli
        '
        Me.DimCodeAlli.AcceptsReturn = True
        Me.DimCodeAlli.BackColor = System.Drawing.SystemColors.Window
        Me.DimCodeAlli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DimCodeAlli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DimCodeAlli.Location = New System.Drawing.Point(176, 66)
        Me.DimCodeAlli.MaxLength = 4
        Me.DimCodeAlli.Name = "DimCodeAlli"
        Me.DimCodeAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimCodeAlli.Size = New System.Drawing.Size(50, 20)
        Me.DimCodeAlli.TabIndex = 45
        '
        'Find6
        '
        Me.Find6.BackColor = System.Drawing.SystemColors.Control
        Me.Find6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find6, CType(6, Short))
        Me.Find6.Location = New System.Drawing.Point(230, 67)
        Me.Find6.Name = "Find6"
        Me.Find6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find6.Size = New System.Drawing.Size(18, 18)
        Me.Find6.TabIndex = 166
        Me.Find6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find6, "Αναζήτηση (F3)")
        '
        'DimPerigAlli
        '
        Me.DimPerigAlli.BackColor = System.Drawing.SystemColors.Window
        Me.DimPerigAlli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DimPerigAlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.DimPerigAlli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DimPerigAlli.Location = New System.Drawing.Point(252, 66)
        Me.DimPerigAlli.Name = "DimPerigAlli"
        Me.DimPerigAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DimPerigAlli.Size = New System.Drawing.Size(488, 20)
        Me.DimPerigAlli.TabIndex = 167
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(6, 91)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(168, 18)
        Me.Lbl27.TabIndex = 168
        Me.Lbl27.Text = "Καταβολή εισφορών:"
        '
        'KoinCodeAlli
        '
        Me.KoinCodeAlli.AcceptsReturn = True
        Me.KoinCodeAlli.BackColor = System.Drawing.SystemColors.Window
        Me.KoinCodeAlli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.KoinCodeAlli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.KoinCodeAlli.Location = New System.Drawing.Point(176, 90)
        Me.KoinCodeAlli.MaxLength = 8
        Me.KoinCodeAlli.Name = "KoinCodeAlli"
        Me.KoinCodeAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinCodeAlli.Size = New System.Drawing.Size(80, 20)
        Me.KoinCodeAlli.TabIndex = 46
        '
        'Find7
        '
        Me.Find7.BackColor = System.Drawing.SystemColors.Control
        Me.Find7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find7, CType(7, Short))
        Me.Find7.Location = New System.Drawing.Point(260, 91)
        Me.Find7.Name = "Find7"
        Me.Find7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find7.Size = New System.Drawing.Size(18, 18)
        Me.Find7.TabIndex = 169
        Me.Find7.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find7, "Αναζήτηση (F3)")
        '
        'KoinPerigAlli
        '
        Me.KoinPerigAlli.BackColor = System.Drawing.SystemColors.Window
        Me.KoinPerigAlli.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.KoinPerigAlli.Cursor = System.Windows.Forms.Cursors.Default
        Me.KoinPerigAlli.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KoinPerigAlli.Location = New System.Drawing.Point(282, 90)
        Me.KoinPerigAlli.Name = "KoinPerigAlli"
        Me.KoinPerigAlli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.KoinPerigAlli.Size = New System.Drawing.Size(458, 20)
        Me.KoinPerigAlli.TabIndex = 170
        '
        'Lbl37
        '
        Me.Lbl37.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl37, CType(37, Short))
        Me.Lbl37.Location = New System.Drawing.Point(6, 115)
        Me.Lbl37.Name = "Lbl37"
        Me.Lbl37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl37.Size = New System.Drawing.Size(168, 18)
        Me.Lbl37.TabIndex = 171
        Me.Lbl37.Text = "Εθνικότητα:"
        '
        'NationCode
        '
        Me.NationCode.AcceptsReturn = True
        Me.NationCode.BackColor = System.Drawing.SystemColors.Window
        Me.NationCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.NationCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.NationCode.Location = New System.Drawing.Point(176, 114)
        Me.NationCode.MaxLength = 4
        Me.NationCode.Name = "NationCode"
        Me.NationCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NationCode.Size = New System.Drawing.Size(50, 20)
        Me.NationCode.TabIndex = 47
        '
        'Find8
        '
        Me.Find8.BackColor = System.Drawing.SystemColors.Control
        Me.Find8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find8, CType(8, Short))
        Me.Find8.Location = New System.Drawing.Point(230, 115)
        Me.Find8.Name = "Find8"
        Me.Find8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find8.Size = New System.Drawing.Size(18, 18)
        Me.Find8.TabIndex = 172
        Me.Find8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find8, "Αναζήτηση (F3)")
        '
        'NationPerig
        '
        Me.NationPerig.BackColor = System.Drawing.SystemColors.Window
        Me.NationPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NationPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.NationPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NationPerig.Location = New System.Drawing.Point(252, 114)
        Me.NationPerig.Name = "NationPerig"
        Me.NationPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.NationPerig.Size = New System.Drawing.Size(488, 20)
        Me.NationPerig.TabIndex = 173
        '
        'Lbl39
        '
        Me.Lbl39.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl39, CType(39, Short))
        Me.Lbl39.Location = New System.Drawing.Point(12, 277)
        Me.Lbl39.Name = "Lbl39"
        Me.Lbl39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl39.Size = New System.Drawing.Size(168, 18)
        Me.Lbl39.TabIndex = 174
        Me.Lbl39.Text = "Ξένη γλώσσα 1:"
        '
        'XenhCode0
        '
        Me.XenhCode0.AcceptsReturn = True
        Me.XenhCode0.BackColor = System.Drawing.SystemColors.Window
        Me.XenhCode0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XenhCode0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XenhCode.SetIndex(Me.XenhCode0, CType(0, Short))
        Me.XenhCode0.Location = New System.Drawing.Point(182, 276)
        Me.XenhCode0.MaxLength = 4
        Me.XenhCode0.Name = "XenhCode0"
        Me.XenhCode0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XenhCode0.Size = New System.Drawing.Size(50, 20)
        Me.XenhCode0.TabIndex = 48
        '
        'Find9
        '
        Me.Find9.BackColor = System.Drawing.SystemColors.Control
        Me.Find9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find9, CType(9, Short))
        Me.Find9.Location = New System.Drawing.Point(236, 277)
        Me.Find9.Name = "Find9"
        Me.Find9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find9.Size = New System.Drawing.Size(18, 18)
        Me.Find9.TabIndex = 175
        Me.Find9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find9, "Αναζήτηση (F3)")
        '
        'XenhPerig0
        '
        Me.XenhPerig0.BackColor = System.Drawing.SystemColors.Window
        Me.XenhPerig0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XenhPerig0.Cursor = System.Windows.Forms.Cursors.Default
        Me.XenhPerig0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.XenhPerig.SetIndex(Me.XenhPerig0, CType(0, Short))
        Me.XenhPerig0.Location = New System.Drawing.Point(258, 276)
        Me.XenhPerig0.Name = "XenhPerig0"
        Me.XenhPerig0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XenhPerig0.Size = New System.Drawing.Size(488, 20)
        Me.XenhPerig0.TabIndex = 176
        '
        'Lbl40
        '
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(12, 301)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(168, 18)
        Me.Lbl40.TabIndex = 177
        Me.Lbl40.Text = "Ξένη γλώσσα 2:"
        '
        'XenhCode1
        '
        Me.XenhCode1.AcceptsReturn = True
        Me.XenhCode1.BackColor = System.Drawing.SystemColors.Window
        Me.XenhCode1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.XenhCode1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.XenhCode.SetIndex(Me.XenhCode1, CType(1, Short))
        Me.XenhCode1.Location = New System.Drawing.Point(182, 300)
        Me.XenhCode1.MaxLength = 4
        Me.XenhCode1.Name = "XenhCode1"
        Me.XenhCode1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XenhCode1.Size = New System.Drawing.Size(50, 20)
        Me.XenhCode1.TabIndex = 49
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(236, 301)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(18, 18)
        Me.Find10.TabIndex = 178
        Me.Find10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find10, "Αναζήτηση (F3)")
        '
        'XenhPerig1
        '
        Me.XenhPerig1.BackColor = System.Drawing.SystemColors.Window
        Me.XenhPerig1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.XenhPerig1.Cursor = System.Windows.Forms.Cursors.Default
        Me.XenhPerig1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.XenhPerig.SetIndex(Me.XenhPerig1, CType(1, Short))
        Me.XenhPerig1.Location = New System.Drawing.Point(258, 300)
        Me.XenhPerig1.Name = "XenhPerig1"
        Me.XenhPerig1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.XenhPerig1.Size = New System.Drawing.Size(488, 20)
        Me.XenhPerig1.TabIndex = 179
        '
        'Lbl45
        '
        Me.Lbl45.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl45, CType(45, Short))
        Me.Lbl45.Location = New System.Drawing.Point(12, 325)
        Me.Lbl45.Name = "Lbl45"
        Me.Lbl45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl45.Size = New System.Drawing.Size(168, 18)
        Me.Lbl45.TabIndex = 180
        Me.Lbl45.Text = "Ειδικότητα:"
        '
        'EidCode
        '
        Me.EidCode.AcceptsReturn = True
        Me.EidCode.BackColor = System.Drawing.SystemColors.Window
        Me.EidCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EidCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EidCode.Location = New System.Drawing.Point(182, 324)
        Me.EidCode.MaxLength = 6
        Me.EidCode.Name = "EidCode"
        Me.EidCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EidCode.Size = New System.Drawing.Size(70, 20)
        Me.EidCode.TabIndex = 50
        '
        'Find18
        '
        Me.Find18.BackColor = System.Drawing.SystemColors.Control
        Me.Find18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find18, CType(18, Short))
        Me.Find18.Location = New System.Drawing.Point(256, 325)
        Me.Find18.Name = "Find18"
        Me.Find18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find18.Size = New System.Drawing.Size(18, 18)
        Me.Find18.TabIndex = 181
        Me.Find18.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find18, "Αναζήτηση (F3)")
        '
        'EidPer
        '
        Me.EidPer.BackColor = System.Drawing.SystemColors.Window
        Me.EidPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EidPer.Cursor = System.Windows.Forms.Cursors.Default
        Me.EidPer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EidPer.Location = New System.Drawing.Point(278, 324)
        Me.EidPer.Name = "EidPer"
        Me.EidPer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EidPer.Size = New System.Drawing.Size(468, 20)
        Me.EidPer.TabIndex = 182
        '
        'Lbl70
        '
        Me.Lbl70.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl70, CType(70, Short))
        Me.Lbl70.Location = New System.Drawing.Point(12, 349)
        Me.Lbl70.Name = "Lbl70"
        Me.Lbl70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl70.Size = New System.Drawing.Size(168, 18)
        Me.Lbl70.TabIndex = 183
        Me.Lbl70.Text = "Παρατηρήσεις:"
        '
        'EtopErg
        '
        Me.EtopErg.AcceptsReturn = True
        Me.EtopErg.BackColor = System.Drawing.SystemColors.Window
        Me.EtopErg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EtopErg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EtopErg.Location = New System.Drawing.Point(182, 348)
        Me.EtopErg.MaxLength = 50
        Me.EtopErg.Name = "EtopErg"
        Me.EtopErg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EtopErg.Size = New System.Drawing.Size(564, 20)
        Me.EtopErg.TabIndex = 51
        '
        'ErgTabTabPage3
        '
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl41)
        Me.ErgTabTabPage3.Controls.Add(Me.Efile0)
        Me.ErgTabTabPage3.Controls.Add(Me.Find14)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl42)
        Me.ErgTabTabPage3.Controls.Add(Me.Efile1)
        Me.ErgTabTabPage3.Controls.Add(Me.Find15)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl43)
        Me.ErgTabTabPage3.Controls.Add(Me.Efile2)
        Me.ErgTabTabPage3.Controls.Add(Me.Find16)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl44)
        Me.ErgTabTabPage3.Controls.Add(Me.Efile3)
        Me.ErgTabTabPage3.Controls.Add(Me.Find17)
        Me.ErgTabTabPage3.Controls.Add(Me.SameProg)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl46)
        Me.ErgTabTabPage3.Controls.Add(Me.EantCode)
        Me.ErgTabTabPage3.Controls.Add(Me.Find19)
        Me.ErgTabTabPage3.Controls.Add(Me.EantEpon)
        Me.ErgTabTabPage3.Controls.Add(Me.Ethel)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl76)
        Me.ErgTabTabPage3.Controls.Add(Me.Epopt)
        Me.ErgTabTabPage3.Controls.Add(Me.Psifiaki)
        Me.ErgTabTabPage3.Controls.Add(Me.Kart)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl77)
        Me.ErgTabTabPage3.Controls.Add(Me.EprosTm)
        Me.ErgTabTabPage3.Controls.Add(Me.Lbl78)
        Me.ErgTabTabPage3.Controls.Add(Me.EsymbOr)
        Me.ErgTabTabPage3.Controls.Add(Me.ShapeContainer4)
        Me.ErgTabTabPage3.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage3.Name = "ErgTabTabPage3"
        Me.ErgTabTabPage3.Size = New System.Drawing.Size(768, 406)
        Me.ErgTabTabPage3.TabIndex = 3
        Me.ErgTabTabPage3.Text = "Αρχεία - Λοιπά"
        '
        'Lbl41
        '
        Me.Lbl41.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl41, CType(41, Short))
        Me.Lbl41.Location = New System.Drawing.Point(6, 7)
        Me.Lbl41.Name = "Lbl41"
        Me.Lbl41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl41.Size = New System.Drawing.Size(170, 18)
        Me.Lbl41.TabIndex = 184
        Me.Lbl41.Text = "Αρχείο αναγγελίας:"
        '
        'Efile0
        '
        Me.Efile0.AcceptsReturn = True
        Me.Efile0.BackColor = System.Drawing.SystemColors.Window
        Me.Efile0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile.SetIndex(Me.Efile0, CType(0, Short))
        Me.Efile0.Location = New System.Drawing.Point(180, 6)
        Me.Efile0.MaxLength = 50
        Me.Efile0.Name = "Efile0"
        Me.Efile0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile0.Size = New System.Drawing.Size(420, 20)
        Me.Efile0.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.Efile0, "Διπλό κλικ: άνοιγμα του αρχείου, F3: επιλογή αρχείου (pdf)")
        '
        'Find14
        '
        Me.Find14.BackColor = System.Drawing.SystemColors.Control
        Me.Find14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find14, CType(14, Short))
        Me.Find14.Location = New System.Drawing.Point(604, 7)
        Me.Find14.Name = "Find14"
        Me.Find14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find14.Size = New System.Drawing.Size(18, 18)
        Me.Find14.TabIndex = 185
        Me.Find14.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find14, "Αναζήτηση (F3)")
        '
        'Lbl42
        '
        Me.Lbl42.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl42, CType(42, Short))
        Me.Lbl42.Location = New System.Drawing.Point(6, 31)
        Me.Lbl42.Name = "Lbl42"
        Me.Lbl42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl42.Size = New System.Drawing.Size(170, 18)
        Me.Lbl42.TabIndex = 186
        Me.Lbl42.Text = "Αρχείο απόφασης:"
        '
        'Efile1
        '
        Me.Efile1.AcceptsReturn = True
        Me.Efile1.BackColor = System.Drawing.SystemColors.Window
        Me.Efile1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile.SetIndex(Me.Efile1, CType(1, Short))
        Me.Efile1.Location = New System.Drawing.Point(180, 30)
        Me.Efile1.MaxLength = 50
        Me.Efile1.Name = "Efile1"
        Me.Efile1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile1.Size = New System.Drawing.Size(420, 20)
        Me.Efile1.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.Efile1, "Διπλό κλικ: άνοιγμα του αρχείου, F3: επιλογή αρχείου (pdf)")
        '
        'Find15
        '
        Me.Find15.BackColor = System.Drawing.SystemColors.Control
        Me.Find15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find15, CType(15, Short))
        Me.Find15.Location = New System.Drawing.Point(604, 31)
        Me.Find15.Name = "Find15"
        Me.Find15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find15.Size = New System.Drawing.Size(18, 18)
        Me.Find15.TabIndex = 187
        Me.Find15.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find15, "Αναζήτηση (F3)")
        '
        'Lbl43
        '
        Me.Lbl43.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl43, CType(43, Short))
        Me.Lbl43.Location = New System.Drawing.Point(6, 55)
        Me.Lbl43.Name = "Lbl43"
        Me.Lbl43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl43.Size = New System.Drawing.Size(170, 18)
        Me.Lbl43.TabIndex = 188
        Me.Lbl43.Text = "Αρχείο αλλοδαπού:"
        '
        'Efile2
        '
        Me.Efile2.AcceptsReturn = True
        Me.Efile2.BackColor = System.Drawing.SystemColors.Window
        Me.Efile2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile.SetIndex(Me.Efile2, CType(2, Short))
        Me.Efile2.Location = New System.Drawing.Point(180, 54)
        Me.Efile2.MaxLength = 50
        Me.Efile2.Name = "Efile2"
        Me.Efile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile2.Size = New System.Drawing.Size(420, 20)
        Me.Efile2.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.Efile2, "Διπλό κλικ: άνοιγμα του αρχείου, F3: επιλογή αρχείου (pdf)")
        '
        'Find16
        '
        Me.Find16.BackColor = System.Drawing.SystemColors.Control
        Me.Find16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find16, CType(16, Short))
        Me.Find16.Location = New System.Drawing.Point(604, 55)
        Me.Find16.Name = "Find16"
        Me.Find16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find16.Size = New System.Drawing.Size(18, 18)
        Me.Find16.TabIndex = 189
        Me.Find16.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find16, "Αναζήτηση (F3)")
        '
        'Lbl44
        '
        Me.Lbl44.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl44, CType(44, Short))
        Me.Lbl44.Location = New System.Drawing.Point(6, 79)
        Me.Lbl44.Name = "Lbl44"
        Me.Lbl44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl44.Size = New System.Drawing.Size(170, 18)
        Me.Lbl44.TabIndex = 190
        Me.Lbl44.Text = "Αρχείο ανηλίκου:"
        '
        'Efile3
        '
        Me.Efile3.AcceptsReturn = True
        Me.Efile3.BackColor = System.Drawing.SystemColors.Window
        Me.Efile3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Efile3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Efile.SetIndex(Me.Efile3, CType(3, Short))
        Me.Efile3.Location = New System.Drawing.Point(180, 78)
        Me.Efile3.MaxLength = 50
        Me.Efile3.Name = "Efile3"
        Me.Efile3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Efile3.Size = New System.Drawing.Size(420, 20)
        Me.Efile3.TabIndex = 55
        Me.ToolTip1.SetToolTip(Me.Efile3, "Διπλό κλικ: άνοιγμα του αρχείου, F3: επιλογή αρχείου (pdf)")
        '
        'Find17
        '
        Me.Find17.BackColor = System.Drawing.SystemColors.Control
        Me.Find17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find17, CType(17, Short))
        Me.Find17.Location = New System.Drawing.Point(604, 79)
        Me.Find17.Name = "Find17"
        Me.Find17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find17.Size = New System.Drawing.Size(18, 18)
        Me.Find17.TabIndex = 191
        Me.Find17.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find17, "Αναζήτηση (F3)")
        '
        'SameProg
        '
        Me.SameProg.BackColor = System.Drawing.SystemColors.Control
        Me.SameProg.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SameProg.Cursor = System.Windows.Forms.Cursors.Default
        Me.SameProg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SameProg.Location = New System.Drawing.Point(6, 110)
        Me.SameProg.Name = "SameProg"
        Me.SameProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SameProg.Size = New System.Drawing.Size(400, 20)
        Me.SameProg.TabIndex = 56
        Me.SameProg.Text = "Αντικατάσταση εργαζομένου στο ίδιο πρόγραμμα"
        Me.SameProg.UseVisualStyleBackColor = False
        '
        'Lbl46
        '
        Me.Lbl46.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl46, CType(46, Short))
        Me.Lbl46.Location = New System.Drawing.Point(6, 135)
        Me.Lbl46.Name = "Lbl46"
        Me.Lbl46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl46.Size = New System.Drawing.Size(170, 18)
        Me.Lbl46.TabIndex = 192
        Me.Lbl46.Text = "Αντικαθιστούμενος:"
        '
        'EantCode
        '
        Me.EantCode.AcceptsReturn = True
        Me.EantCode.BackColor = System.Drawing.SystemColors.Window
        Me.EantCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EantCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EantCode.Location = New System.Drawing.Point(180, 134)
        Me.EantCode.MaxLength = 10
        Me.EantCode.Name = "EantCode"
        Me.EantCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantCode.Size = New System.Drawing.Size(100, 20)
        Me.EantCode.TabIndex = 57
        '
        'Find19
        '
        Me.Find19.BackColor = System.Drawing.SystemColors.Control
        Me.Find19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find19, CType(19, Short))
        Me.Find19.Location = New System.Drawing.Point(284, 135)
        Me.Find19.Name = "Find19"
        Me.Find19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find19.Size = New System.Drawing.Size(18, 18)
        Me.Find19.TabIndex = 193
        Me.Find19.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find19, "Αναζήτηση (F3)")
        '
        'EantEpon
        '
        Me.EantEpon.BackColor = System.Drawing.SystemColors.Window
        Me.EantEpon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.EantEpon.Cursor = System.Windows.Forms.Cursors.Default
        Me.EantEpon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EantEpon.Location = New System.Drawing.Point(306, 134)
        Me.EantEpon.Name = "EantEpon"
        Me.EantEpon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EantEpon.Size = New System.Drawing.Size(440, 20)
        Me.EantEpon.TabIndex = 194
        '
        'Ethel
        '
        Me.Ethel.BackColor = System.Drawing.SystemColors.Control
        Me.Ethel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Ethel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Ethel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ethel.Location = New System.Drawing.Point(6, 158)
        Me.Ethel.Name = "Ethel"
        Me.Ethel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ethel.Size = New System.Drawing.Size(194, 20)
        Me.Ethel.TabIndex = 58
        Me.Ethel.Text = "Εθελουσία"
        Me.Ethel.UseVisualStyleBackColor = False
        '
        'Lbl76
        '
        Me.Lbl76.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl76, CType(76, Short))
        Me.Lbl76.Location = New System.Drawing.Point(6, 191)
        Me.Lbl76.Name = "Lbl76"
        Me.Lbl76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl76.Size = New System.Drawing.Size(250, 18)
        Me.Lbl76.TabIndex = 195
        Me.Lbl76.Text = "Θέση ευθύνης:"
        '
        'Epopt
        '
        Me.Epopt.BackColor = System.Drawing.SystemColors.Window
        Me.Epopt.Cursor = System.Windows.Forms.Cursors.Default
        Me.Epopt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Epopt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Epopt.Items.AddRange(New Object() {"Όχι", "Διευθυντικό δικαίωμα", "Αποδοχές άνω του 6πλάσιου", "Αποδοχές άνω του 8πλάσιου"})
        Me.Epopt.Location = New System.Drawing.Point(260, 190)
        Me.Epopt.Name = "Epopt"
        Me.Epopt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Epopt.Size = New System.Drawing.Size(300, 24)
        Me.Epopt.TabIndex = 59
        '
        'Psifiaki
        '
        Me.Psifiaki.BackColor = System.Drawing.SystemColors.Control
        Me.Psifiaki.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Psifiaki.Cursor = System.Windows.Forms.Cursors.Default
        Me.Psifiaki.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Psifiaki.Location = New System.Drawing.Point(6, 214)
        Me.Psifiaki.Name = "Psifiaki"
        Me.Psifiaki.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Psifiaki.Size = New System.Drawing.Size(274, 20)
        Me.Psifiaki.TabIndex = 60
        Me.Psifiaki.Text = "Ψηφιακή οργάνωση χρόνου εργ."
        Me.Psifiaki.UseVisualStyleBackColor = False
        '
        'Kart
        '
        Me.Kart.BackColor = System.Drawing.SystemColors.Control
        Me.Kart.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Kart.Cursor = System.Windows.Forms.Cursors.Default
        Me.Kart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Kart.Location = New System.Drawing.Point(6, 238)
        Me.Kart.Name = "Kart"
        Me.Kart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Kart.Size = New System.Drawing.Size(274, 20)
        Me.Kart.TabIndex = 61
        Me.Kart.Text = "Ψηφιακή κάρτα εργασίας"
        Me.Kart.UseVisualStyleBackColor = False
        '
        'Lbl77
        '
        Me.Lbl77.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
        Me.Lbl77.Location = New System.Drawing.Point(6, 263)
        Me.Lbl77.Name = "Lbl77"
        Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl77.Size = New System.Drawing.Size(250, 18)
        Me.Lbl77.TabIndex = 196
        Me.Lbl77.Text = "Ευέλικτο ωράριο (λεπτά):"
        '
        'EprosTm
        '
        Me.EprosTm.AcceptsReturn = True
        Me.EprosTm.BackColor = System.Drawing.SystemColors.Window
        Me.EprosTm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EprosTm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EprosTm.Location = New System.Drawing.Point(260, 262)
        Me.EprosTm.MaxLength = 3
        Me.EprosTm.Name = "EprosTm"
        Me.EprosTm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EprosTm.Size = New System.Drawing.Size(50, 20)
        Me.EprosTm.TabIndex = 62
        '
        'Lbl78
        '
        Me.Lbl78.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl78.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl78.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl78, CType(78, Short))
        Me.Lbl78.Location = New System.Drawing.Point(6, 287)
        Me.Lbl78.Name = "Lbl78"
        Me.Lbl78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl78.Size = New System.Drawing.Size(250, 18)
        Me.Lbl78.TabIndex = 197
        Me.Lbl78.Text = "Ώρες πλήρους απασχόλησης:"
        '
        'EsymbOr
        '
        Me.EsymbOr.AcceptsReturn = True
        Me.EsymbOr.BackColor = System.Drawing.SystemColors.Window
        Me.EsymbOr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.EsymbOr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.EsymbOr.Location = New System.Drawing.Point(260, 286)
        Me.EsymbOr.MaxLength = 3
        Me.EsymbOr.Name = "EsymbOr"
        Me.EsymbOr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EsymbOr.Size = New System.Drawing.Size(50, 20)
        Me.EsymbOr.TabIndex = 63
        '
        'ShapeContainer4
        '
        Me.ShapeContainer4.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer4.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer4.Name = "ShapeContainer4"
        Me.ShapeContainer4.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer4.Size = New System.Drawing.Size(768, 406)
        Me.ShapeContainer4.TabIndex = 198
        Me.ShapeContainer4.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 2
        Me.LineShape2.X2 = 764
        Me.LineShape2.Y1 = 184
        Me.LineShape2.Y2 = 184
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 2
        Me.LineShape1.X2 = 764
        Me.LineShape1.Y1 = 104
        Me.LineShape1.Y2 = 104
        '
        'ErgTabTabPage4
        '
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl47)
        Me.ErgTabTabPage4.Controls.Add(Me.ThCodProg)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl48)
        Me.ErgTabTabPage4.Controls.Add(Me.ThCodForea)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl49)
        Me.ErgTabTabPage4.Controls.Add(Me.ThForKat)
        Me.ErgTabTabPage4.Controls.Add(Me.ThVoucher)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl50)
        Me.ErgTabTabPage4.Controls.Add(Me.ThEkpKat)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl51)
        Me.ErgTabTabPage4.Controls.Add(Me.ThProgEkp)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl52)
        Me.ErgTabTabPage4.Controls.Add(Me.ThErgKat1)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl53)
        Me.ErgTabTabPage4.Controls.Add(Me.ThErgKat2)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl54)
        Me.ErgTabTabPage4.Controls.Add(Me.ThKayas)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl55)
        Me.ErgTabTabPage4.Controls.Add(Me.ThAntikEkp)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl56)
        Me.ErgTabTabPage4.Controls.Add(Me.ThLixiEkp)
        Me.ErgTabTabPage4.Controls.Add(Me.Cal8)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl57)
        Me.ErgTabTabPage4.Controls.Add(Me.ThMhnAnerg)
        Me.ErgTabTabPage4.Controls.Add(Me.CopyBut)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl58)
        Me.ErgTabTabPage4.Controls.Add(Me.ThEpon)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl59)
        Me.ErgTabTabPage4.Controls.Add(Me.ThAfm)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl60)
        Me.ErgTabTabPage4.Controls.Add(Me.ThOdos)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl61)
        Me.ErgTabTabPage4.Controls.Add(Me.ThTk)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl62)
        Me.ErgTabTabPage4.Controls.Add(Me.ThThlef)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl63)
        Me.ErgTabTabPage4.Controls.Add(Me.ThEmail)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl64)
        Me.ErgTabTabPage4.Controls.Add(Me.ThStart)
        Me.ErgTabTabPage4.Controls.Add(Me.Cal9)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl65)
        Me.ErgTabTabPage4.Controls.Add(Me.ThEnd)
        Me.ErgTabTabPage4.Controls.Add(Me.Cal10)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl66)
        Me.ErgTabTabPage4.Controls.Add(Me.ThIka)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl67)
        Me.ErgTabTabPage4.Controls.Add(Me.ThOres0)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl68)
        Me.ErgTabTabPage4.Controls.Add(Me.ThOres1)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl69)
        Me.ErgTabTabPage4.Controls.Add(Me.ThDays)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl71)
        Me.ErgTabTabPage4.Controls.Add(Me.PrXora)
        Me.ErgTabTabPage4.Controls.Add(Me.Find20)
        Me.ErgTabTabPage4.Controls.Add(Me.PrXoraPerig)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl75)
        Me.ErgTabTabPage4.Controls.Add(Me.PrEggr)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl72)
        Me.ErgTabTabPage4.Controls.Add(Me.PrSxOnom)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl73)
        Me.ErgTabTabPage4.Controls.Add(Me.PrSxoli)
        Me.ErgTabTabPage4.Controls.Add(Me.Lbl74)
        Me.ErgTabTabPage4.Controls.Add(Me.PrTmhma)
        Me.ErgTabTabPage4.Controls.Add(Me.ShapeContainer3)
        Me.ErgTabTabPage4.Location = New System.Drawing.Point(4, 22)
        Me.ErgTabTabPage4.Name = "ErgTabTabPage4"
        Me.ErgTabTabPage4.Size = New System.Drawing.Size(768, 406)
        Me.ErgTabTabPage4.TabIndex = 4
        Me.ErgTabTabPage4.Text = "Voucher - Πρακτική"
        '
        'Lbl47
        '
        Me.Lbl47.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl47, CType(47, Short))
        Me.Lbl47.Location = New System.Drawing.Point(6, 7)
        Me.Lbl47.Name = "Lbl47"
        Me.Lbl47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl47.Size = New System.Drawing.Size(180, 18)
        Me.Lbl47.TabIndex = 199
        Me.Lbl47.Text = "Κωδ. προγράμματος:"
        '
        'ThCodProg
        '
        Me.ThCodProg.AcceptsReturn = True
        Me.ThCodProg.BackColor = System.Drawing.SystemColors.Window
        Me.ThCodProg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThCodProg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThCodProg.Location = New System.Drawing.Point(190, 6)
        Me.ThCodProg.MaxLength = 20
        Me.ThCodProg.Name = "ThCodProg"
        Me.ThCodProg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThCodProg.Size = New System.Drawing.Size(170, 20)
        Me.ThCodProg.TabIndex = 64
        '
        'Lbl48
        '
        Me.Lbl48.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl48, CType(48, Short))
        Me.Lbl48.Location = New System.Drawing.Point(6, 29)
        Me.Lbl48.Name = "Lbl48"
        Me.Lbl48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl48.Size = New System.Drawing.Size(180, 18)
        Me.Lbl48.TabIndex = 200
        Me.Lbl48.Text = "Κωδ. φορέα:"
        '
        'ThCodForea
        '
        Me.ThCodForea.AcceptsReturn = True
        Me.ThCodForea.BackColor = System.Drawing.SystemColors.Window
        Me.ThCodForea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThCodForea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThCodForea.Location = New System.Drawing.Point(190, 28)
        Me.ThCodForea.MaxLength = 20
        Me.ThCodForea.Name = "ThCodForea"
        Me.ThCodForea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThCodForea.Size = New System.Drawing.Size(170, 20)
        Me.ThCodForea.TabIndex = 65
        '
        'Lbl49
        '
        Me.Lbl49.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl49, CType(49, Short))
        Me.Lbl49.Location = New System.Drawing.Point(6, 51)
        Me.Lbl49.Name = "Lbl49"
        Me.Lbl49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl49.Size = New System.Drawing.Size(180, 18)
        Me.Lbl49.TabIndex = 201
        Me.Lbl49.Text = "Κατηγορία φορέα:"
        '
        'ThForKat
        '
        Me.ThForKat.BackColor = System.Drawing.SystemColors.Window
        Me.ThForKat.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThForKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThForKat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThForKat.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ThForKat.Location = New System.Drawing.Point(190, 50)
        Me.ThForKat.Name = "ThForKat"
        Me.ThForKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThForKat.Size = New System.Drawing.Size(80, 24)
        Me.ThForKat.TabIndex = 66
        '
        'ThVoucher
        '
        Me.ThVoucher.BackColor = System.Drawing.SystemColors.Control
        Me.ThVoucher.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ThVoucher.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThVoucher.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThVoucher.Location = New System.Drawing.Point(6, 72)
        Me.ThVoucher.Name = "ThVoucher"
        Me.ThVoucher.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThVoucher.Size = New System.Drawing.Size(198, 20)
        Me.ThVoucher.TabIndex = 67
        Me.ThVoucher.Text = "Voucher"
        Me.ThVoucher.UseVisualStyleBackColor = False
        '
        'Lbl50
        '
        Me.Lbl50.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl50, CType(50, Short))
        Me.Lbl50.Location = New System.Drawing.Point(6, 95)
        Me.Lbl50.Name = "Lbl50"
        Me.Lbl50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl50.Size = New System.Drawing.Size(180, 18)
        Me.Lbl50.TabIndex = 202
        Me.Lbl50.Text = "Πρακτική εκπαίδευση:"
        '
        'ThEkpKat
        '
        Me.ThEkpKat.BackColor = System.Drawing.SystemColors.Window
        Me.ThEkpKat.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThEkpKat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThEkpKat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThEkpKat.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ThEkpKat.Location = New System.Drawing.Point(190, 94)
        Me.ThEkpKat.Name = "ThEkpKat"
        Me.ThEkpKat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThEkpKat.Size = New System.Drawing.Size(80, 24)
        Me.ThEkpKat.TabIndex = 68
        '
        'Lbl51
        '
        Me.Lbl51.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl51, CType(51, Short))
        Me.Lbl51.Location = New System.Drawing.Point(6, 117)
        Me.Lbl51.Name = "Lbl51"
        Me.Lbl51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl51.Size = New System.Drawing.Size(180, 18)
        Me.Lbl51.TabIndex = 203
        Me.Lbl51.Text = "Θεωρητική εκπαίδευση:"
        '
        'ThProgEkp
        '
        Me.ThProgEkp.BackColor = System.Drawing.SystemColors.Window
        Me.ThProgEkp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThProgEkp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThProgEkp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThProgEkp.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ThProgEkp.Location = New System.Drawing.Point(190, 116)
        Me.ThProgEkp.Name = "ThProgEkp"
        Me.ThProgEkp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThProgEkp.Size = New System.Drawing.Size(80, 24)
        Me.ThProgEkp.TabIndex = 69
        '
        'Lbl52
        '
        Me.Lbl52.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl52, CType(52, Short))
        Me.Lbl52.Location = New System.Drawing.Point(6, 139)
        Me.Lbl52.Name = "Lbl52"
        Me.Lbl52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl52.Size = New System.Drawing.Size(180, 18)
        Me.Lbl52.TabIndex = 204
        Me.Lbl52.Text = "Κατάσταση μετά:"
        '
        'ThErgKat1
        '
        Me.ThErgKat1.BackColor = System.Drawing.SystemColors.Window
        Me.ThErgKat1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThErgKat1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThErgKat1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThErgKat1.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ThErgKat1.Location = New System.Drawing.Point(190, 138)
        Me.ThErgKat1.Name = "ThErgKat1"
        Me.ThErgKat1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThErgKat1.Size = New System.Drawing.Size(80, 24)
        Me.ThErgKat1.TabIndex = 70
        '
        'Lbl53
        '
        Me.Lbl53.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl53, CType(53, Short))
        Me.Lbl53.Location = New System.Drawing.Point(6, 161)
        Me.Lbl53.Name = "Lbl53"
        Me.Lbl53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl53.Size = New System.Drawing.Size(180, 18)
        Me.Lbl53.TabIndex = 205
        Me.Lbl53.Text = "Κατάσταση πριν:"
        '
        'ThErgKat2
        '
        Me.ThErgKat2.BackColor = System.Drawing.SystemColors.Window
        Me.ThErgKat2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ThErgKat2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThErgKat2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThErgKat2.Items.AddRange(New Object() {"", "1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.ThErgKat2.Location = New System.Drawing.Point(190, 160)
        Me.ThErgKat2.Name = "ThErgKat2"
        Me.ThErgKat2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThErgKat2.Size = New System.Drawing.Size(80, 24)
        Me.ThErgKat2.TabIndex = 71
        '
        'Lbl54
        '
        Me.Lbl54.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl54, CType(54, Short))
        Me.Lbl54.Location = New System.Drawing.Point(6, 183)
        Me.Lbl54.Name = "Lbl54"
        Me.Lbl54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl54.Size = New System.Drawing.Size(180, 18)
        Me.Lbl54.TabIndex = 206
        Me.Lbl54.Text = "Κ.Α.Υ.Α.Σ.:"
        '
        'ThKayas
        '
        Me.ThKayas.AcceptsReturn = True
        Me.ThKayas.BackColor = System.Drawing.SystemColors.Window
        Me.ThKayas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThKayas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThKayas.Location = New System.Drawing.Point(190, 182)
        Me.ThKayas.MaxLength = 40
        Me.ThKayas.Name = "ThKayas"
        Me.ThKayas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThKayas.Size = New System.Drawing.Size(190, 20)
        Me.ThKayas.TabIndex = 72
        '
        'Lbl55
        '
        Me.Lbl55.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl55, CType(55, Short))
        Me.Lbl55.Location = New System.Drawing.Point(6, 205)
        Me.Lbl55.Name = "Lbl55"
        Me.Lbl55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl55.Size = New System.Drawing.Size(180, 18)
        Me.Lbl55.TabIndex = 207
        Me.Lbl55.Text = "Αντικείμενο εκπαίδ.:"
        '
        'ThAntikEkp
        '
        Me.ThAntikEkp.AcceptsReturn = True
        Me.ThAntikEkp.BackColor = System.Drawing.SystemColors.Window
        Me.ThAntikEkp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThAntikEkp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThAntikEkp.Location = New System.Drawing.Point(190, 204)
        Me.ThAntikEkp.MaxLength = 50
        Me.ThAntikEkp.Name = "ThAntikEkp"
        Me.ThAntikEkp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThAntikEkp.Size = New System.Drawing.Size(190, 20)
        Me.ThAntikEkp.TabIndex = 73
        '
        'Lbl56
        '
        Me.Lbl56.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl56, CType(56, Short))
        Me.Lbl56.Location = New System.Drawing.Point(6, 227)
        Me.Lbl56.Name = "Lbl56"
        Me.Lbl56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl56.Size = New System.Drawing.Size(180, 18)
        Me.Lbl56.TabIndex = 208
        Me.Lbl56.Text = "Λήξη εκπαίδευσης:"
        '
        'ThLixiEkp
        '
        Me.ThLixiEkp.AcceptsReturn = True
        Me.ThLixiEkp.BackColor = System.Drawing.SystemColors.Window
        Me.ThLixiEkp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThLixiEkp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThLixiEkp.Location = New System.Drawing.Point(190, 226)
        Me.ThLixiEkp.MaxLength = 10
        Me.ThLixiEkp.Name = "ThLixiEkp"
        Me.ThLixiEkp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThLixiEkp.Size = New System.Drawing.Size(90, 20)
        Me.ThLixiEkp.TabIndex = 74
        '
        'Cal8
        '
        Me.Cal8.BackColor = System.Drawing.SystemColors.Control
        Me.Cal8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal8, CType(8, Short))
        Me.Cal8.Location = New System.Drawing.Point(284, 227)
        Me.Cal8.Name = "Cal8"
        Me.Cal8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal8.Size = New System.Drawing.Size(18, 18)
        Me.Cal8.TabIndex = 209
        Me.Cal8.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal8, "Ημερολόγιο")
        '
        'Lbl57
        '
        Me.Lbl57.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl57, CType(57, Short))
        Me.Lbl57.Location = New System.Drawing.Point(6, 249)
        Me.Lbl57.Name = "Lbl57"
        Me.Lbl57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl57.Size = New System.Drawing.Size(180, 18)
        Me.Lbl57.TabIndex = 210
        Me.Lbl57.Text = "Μήνες ανεργίας:"
        '
        'ThMhnAnerg
        '
        Me.ThMhnAnerg.AcceptsReturn = True
        Me.ThMhnAnerg.BackColor = System.Drawing.SystemColors.Window
        Me.ThMhnAnerg.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThMhnAnerg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThMhnAnerg.Location = New System.Drawing.Point(190, 248)
        Me.ThMhnAnerg.MaxLength = 3
        Me.ThMhnAnerg.Name = "ThMhnAnerg"
        Me.ThMhnAnerg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThMhnAnerg.Size = New System.Drawing.Size(50, 20)
        Me.ThMhnAnerg.TabIndex = 75
        '
        'CopyBut
        '
        Me.CopyBut.BackColor = System.Drawing.SystemColors.Control
        Me.CopyBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyBut.Location = New System.Drawing.Point(550, 5)
        Me.CopyBut.Name = "CopyBut"
        Me.CopyBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyBut.Size = New System.Drawing.Size(200, 22)
        Me.CopyBut.TabIndex = 211
        Me.CopyBut.Text = "Στοιχεία εταιρείας"
        Me.ToolTip1.SetToolTip(Me.CopyBut, "Αντιγραφή των στοιχείων της εταιρείας")
        Me.CopyBut.UseVisualStyleBackColor = False
        '
        'Lbl58
        '
        Me.Lbl58.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl58, CType(58, Short))
        Me.Lbl58.Location = New System.Drawing.Point(380, 29)
        Me.Lbl58.Name = "Lbl58"
        Me.Lbl58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl58.Size = New System.Drawing.Size(164, 18)
        Me.Lbl58.TabIndex = 212
        Me.Lbl58.Text = "Επωνυμία:"
        '
        'ThEpon
        '
        Me.ThEpon.AcceptsReturn = True
        Me.ThEpon.BackColor = System.Drawing.SystemColors.Window
        Me.ThEpon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThEpon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThEpon.Location = New System.Drawing.Point(550, 28)
        Me.ThEpon.MaxLength = 40
        Me.ThEpon.Name = "ThEpon"
        Me.ThEpon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThEpon.Size = New System.Drawing.Size(200, 20)
        Me.ThEpon.TabIndex = 76
        '
        'Lbl59
        '
        Me.Lbl59.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl59, CType(59, Short))
        Me.Lbl59.Location = New System.Drawing.Point(380, 51)
        Me.Lbl59.Name = "Lbl59"
        Me.Lbl59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl59.Size = New System.Drawing.Size(164, 18)
        Me.Lbl59.TabIndex = 213
        Me.Lbl59.Text = "Α.Φ.Μ.:"
        '
        'ThAfm
        '
        Me.ThAfm.AcceptsReturn = True
        Me.ThAfm.BackColor = System.Drawing.SystemColors.Window
        Me.ThAfm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThAfm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThAfm.Location = New System.Drawing.Point(550, 50)
        Me.ThAfm.MaxLength = 14
        Me.ThAfm.Name = "ThAfm"
        Me.ThAfm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThAfm.Size = New System.Drawing.Size(120, 20)
        Me.ThAfm.TabIndex = 77
        '
        'Lbl60
        '
        Me.Lbl60.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl60, CType(60, Short))
        Me.Lbl60.Location = New System.Drawing.Point(380, 73)
        Me.Lbl60.Name = "Lbl60"
        Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl60.Size = New System.Drawing.Size(164, 18)
        Me.Lbl60.TabIndex = 214
        Me.Lbl60.Text = "Διεύθυνση:"
        '
        'ThOdos
        '
        Me.ThOdos.AcceptsReturn = True
        Me.ThOdos.BackColor = System.Drawing.SystemColors.Window
        Me.ThOdos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThOdos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThOdos.Location = New System.Drawing.Point(550, 72)
        Me.ThOdos.MaxLength = 30
        Me.ThOdos.Name = "ThOdos"
        Me.ThOdos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThOdos.Size = New System.Drawing.Size(200, 20)
        Me.ThOdos.TabIndex = 78
        '
        'Lbl61
        '
        Me.Lbl61.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl61, CType(61, Short))
        Me.Lbl61.Location = New System.Drawing.Point(380, 95)
        Me.Lbl61.Name = "Lbl61"
        Me.Lbl61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl61.Size = New System.Drawing.Size(164, 18)
        Me.Lbl61.TabIndex = 215
        Me.Lbl61.Text = "Τ.Κ.:"
        '
        'ThTk
        '
        Me.ThTk.AcceptsReturn = True
        Me.ThTk.BackColor = System.Drawing.SystemColors.Window
        Me.ThTk.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThTk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThTk.Location = New System.Drawing.Point(550, 94)
        Me.ThTk.MaxLength = 5
        Me.ThTk.Name = "ThTk"
        Me.ThTk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThTk.Size = New System.Drawing.Size(60, 20)
        Me.ThTk.TabIndex = 79
        '
        'Lbl62
        '
        Me.Lbl62.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl62, CType(62, Short))
        Me.Lbl62.Location = New System.Drawing.Point(380, 117)
        Me.Lbl62.Name = "Lbl62"
        Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl62.Size = New System.Drawing.Size(164, 18)
        Me.Lbl62.TabIndex = 216
        Me.Lbl62.Text = "Τηλέφωνο:"
        '
        'ThThlef
        '
        Me.ThThlef.AcceptsReturn = True
        Me.ThThlef.BackColor = System.Drawing.SystemColors.Window
        Me.ThThlef.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThThlef.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThThlef.Location = New System.Drawing.Point(550, 116)
        Me.ThThlef.MaxLength = 12
        Me.ThThlef.Name = "ThThlef"
        Me.ThThlef.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThThlef.Size = New System.Drawing.Size(120, 20)
        Me.ThThlef.TabIndex = 80
        '
        'Lbl63
        '
        Me.Lbl63.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl63, CType(63, Short))
        Me.Lbl63.Location = New System.Drawing.Point(380, 139)
        Me.Lbl63.Name = "Lbl63"
        Me.Lbl63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl63.Size = New System.Drawing.Size(164, 18)
        Me.Lbl63.TabIndex = 217
        Me.Lbl63.Text = "E-mail:"
        '
        'ThEmail
        '
        Me.ThEmail.AcceptsReturn = True
        Me.ThEmail.BackColor = System.Drawing.SystemColors.Window
        Me.ThEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThEmail.Location = New System.Drawing.Point(550, 138)
        Me.ThEmail.MaxLength = 30
        Me.ThEmail.Name = "ThEmail"
        Me.ThEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThEmail.Size = New System.Drawing.Size(200, 20)
        Me.ThEmail.TabIndex = 81
        '
        'Lbl64
        '
        Me.Lbl64.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl64, CType(64, Short))
        Me.Lbl64.Location = New System.Drawing.Point(380, 161)
        Me.Lbl64.Name = "Lbl64"
        Me.Lbl64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl64.Size = New System.Drawing.Size(164, 18)
        Me.Lbl64.TabIndex = 218
        Me.Lbl64.Text = "Έναρξη:"
        '
        'ThStart
        '
        Me.ThStart.AcceptsReturn = True
        Me.ThStart.BackColor = System.Drawing.SystemColors.Window
        Me.ThStart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThStart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThStart.Location = New System.Drawing.Point(550, 160)
        Me.ThStart.MaxLength = 10
        Me.ThStart.Name = "ThStart"
        Me.ThStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThStart.Size = New System.Drawing.Size(90, 20)
        Me.ThStart.TabIndex = 82
        '
        'Cal9
        '
        Me.Cal9.BackColor = System.Drawing.SystemColors.Control
        Me.Cal9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal9, CType(9, Short))
        Me.Cal9.Location = New System.Drawing.Point(644, 161)
        Me.Cal9.Name = "Cal9"
        Me.Cal9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal9.Size = New System.Drawing.Size(18, 18)
        Me.Cal9.TabIndex = 219
        Me.Cal9.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal9, "Ημερολόγιο")
        '
        'Lbl65
        '
        Me.Lbl65.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl65, CType(65, Short))
        Me.Lbl65.Location = New System.Drawing.Point(380, 183)
        Me.Lbl65.Name = "Lbl65"
        Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl65.Size = New System.Drawing.Size(164, 18)
        Me.Lbl65.TabIndex = 220
        Me.Lbl65.Text = "Λήξη:"
        '
        'ThEnd
        '
        Me.ThEnd.AcceptsReturn = True
        Me.ThEnd.BackColor = System.Drawing.SystemColors.Window
        Me.ThEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThEnd.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThEnd.Location = New System.Drawing.Point(550, 182)
        Me.ThEnd.MaxLength = 10
        Me.ThEnd.Name = "ThEnd"
        Me.ThEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThEnd.Size = New System.Drawing.Size(90, 20)
        Me.ThEnd.TabIndex = 83
        '
        'Cal10
        '
        Me.Cal10.BackColor = System.Drawing.SystemColors.Control
        Me.Cal10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Cal10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Cal10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cal.SetIndex(Me.Cal10, CType(10, Short))
        Me.Cal10.Location = New System.Drawing.Point(644, 183)
        Me.Cal10.Name = "Cal10"
        Me.Cal10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cal10.Size = New System.Drawing.Size(18, 18)
        Me.Cal10.TabIndex = 221
        Me.Cal10.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Cal10, "Ημερολόγιο")
        '
        'Lbl66
        '
        Me.Lbl66.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl66, CType(66, Short))
        Me.Lbl66.Location = New System.Drawing.Point(380, 205)
        Me.Lbl66.Name = "Lbl66"
        Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl66.Size = New System.Drawing.Size(164, 18)
        Me.Lbl66.TabIndex = 222
        Me.Lbl66.Text = "Α.Μ.Ε. Ι.Κ.Α.:"
        '
        'ThIka
        '
        Me.ThIka.AcceptsReturn = True
        Me.ThIka.BackColor = System.Drawing.SystemColors.Window
        Me.ThIka.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThIka.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThIka.Location = New System.Drawing.Point(550, 204)
        Me.ThIka.MaxLength = 10
        Me.ThIka.Name = "ThIka"
        Me.ThIka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThIka.Size = New System.Drawing.Size(120, 20)
        Me.ThIka.TabIndex = 84
        '
        'Lbl67
        '
        Me.Lbl67.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
        Me.Lbl67.Location = New System.Drawing.Point(380, 227)
        Me.Lbl67.Name = "Lbl67"
        Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl67.Size = New System.Drawing.Size(164, 18)
        Me.Lbl67.TabIndex = 223
        Me.Lbl67.Text = "Ώρες θεωρίας:"
        '
        'ThOres0
        '
        Me.ThOres0.AcceptsReturn = True
        Me.ThOres0.BackColor = System.Drawing.SystemColors.Window
        Me.ThOres0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThOres0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThOres.SetIndex(Me.ThOres0, CType(0, Short))
        Me.ThOres0.Location = New System.Drawing.Point(550, 226)
        Me.ThOres0.MaxLength = 5
        Me.ThOres0.Name = "ThOres0"
        Me.ThOres0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThOres0.Size = New System.Drawing.Size(60, 20)
        Me.ThOres0.TabIndex = 85
        '
        'Lbl68
        '
        Me.Lbl68.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl68, CType(68, Short))
        Me.Lbl68.Location = New System.Drawing.Point(380, 249)
        Me.Lbl68.Name = "Lbl68"
        Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl68.Size = New System.Drawing.Size(164, 18)
        Me.Lbl68.TabIndex = 224
        Me.Lbl68.Text = "Ώρες πρακτικής:"
        '
        'ThOres1
        '
        Me.ThOres1.AcceptsReturn = True
        Me.ThOres1.BackColor = System.Drawing.SystemColors.Window
        Me.ThOres1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThOres1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThOres.SetIndex(Me.ThOres1, CType(1, Short))
        Me.ThOres1.Location = New System.Drawing.Point(550, 248)
        Me.ThOres1.MaxLength = 5
        Me.ThOres1.Name = "ThOres1"
        Me.ThOres1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThOres1.Size = New System.Drawing.Size(60, 20)
        Me.ThOres1.TabIndex = 86
        '
        'Lbl69
        '
        Me.Lbl69.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl69, CType(69, Short))
        Me.Lbl69.Location = New System.Drawing.Point(380, 271)
        Me.Lbl69.Name = "Lbl69"
        Me.Lbl69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl69.Size = New System.Drawing.Size(164, 18)
        Me.Lbl69.TabIndex = 225
        Me.Lbl69.Text = "Ημέρες ασφάλισης:"
        '
        'ThDays
        '
        Me.ThDays.AcceptsReturn = True
        Me.ThDays.BackColor = System.Drawing.SystemColors.Window
        Me.ThDays.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ThDays.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ThDays.Location = New System.Drawing.Point(550, 270)
        Me.ThDays.MaxLength = 5
        Me.ThDays.Name = "ThDays"
        Me.ThDays.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ThDays.Size = New System.Drawing.Size(60, 20)
        Me.ThDays.TabIndex = 87
        '
        'Lbl71
        '
        Me.Lbl71.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl71, CType(71, Short))
        Me.Lbl71.Location = New System.Drawing.Point(6, 279)
        Me.Lbl71.Name = "Lbl71"
        Me.Lbl71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl71.Size = New System.Drawing.Size(180, 18)
        Me.Lbl71.TabIndex = 226
        Me.Lbl71.Text = "Χώρα εκπ. ιδρύματος:"
        '
        'PrXora
        '
        Me.PrXora.AcceptsReturn = True
        Me.PrXora.BackColor = System.Drawing.SystemColors.Window
        Me.PrXora.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrXora.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrXora.Location = New System.Drawing.Point(190, 278)
        Me.PrXora.MaxLength = 4
        Me.PrXora.Name = "PrXora"
        Me.PrXora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrXora.Size = New System.Drawing.Size(50, 20)
        Me.PrXora.TabIndex = 88
        '
        'Find20
        '
        Me.Find20.BackColor = System.Drawing.SystemColors.Control
        Me.Find20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Find20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Find20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find.SetIndex(Me.Find20, CType(20, Short))
        Me.Find20.Location = New System.Drawing.Point(244, 279)
        Me.Find20.Name = "Find20"
        Me.Find20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find20.Size = New System.Drawing.Size(18, 18)
        Me.Find20.TabIndex = 227
        Me.Find20.TabStop = False
        Me.ToolTip1.SetToolTip(Me.Find20, "Αναζήτηση (F3)")
        '
        'PrXoraPerig
        '
        Me.PrXoraPerig.BackColor = System.Drawing.SystemColors.Window
        Me.PrXoraPerig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PrXoraPerig.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrXoraPerig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrXoraPerig.Location = New System.Drawing.Point(266, 278)
        Me.PrXoraPerig.Name = "PrXoraPerig"
        Me.PrXoraPerig.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrXoraPerig.Size = New System.Drawing.Size(110, 20)
        Me.PrXoraPerig.TabIndex = 228
        '
        'Lbl75
        '
        Me.Lbl75.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl75, CType(75, Short))
        Me.Lbl75.Location = New System.Drawing.Point(6, 301)
        Me.Lbl75.Name = "Lbl75"
        Me.Lbl75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl75.Size = New System.Drawing.Size(180, 18)
        Me.Lbl75.TabIndex = 229
        Me.Lbl75.Text = "Αριθμός έγκρισης:"
        '
        'PrEggr
        '
        Me.PrEggr.AcceptsReturn = True
        Me.PrEggr.BackColor = System.Drawing.SystemColors.Window
        Me.PrEggr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrEggr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrEggr.Location = New System.Drawing.Point(190, 300)
        Me.PrEggr.MaxLength = 20
        Me.PrEggr.Name = "PrEggr"
        Me.PrEggr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrEggr.Size = New System.Drawing.Size(170, 20)
        Me.PrEggr.TabIndex = 89
        '
        'Lbl72
        '
        Me.Lbl72.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
        Me.Lbl72.Location = New System.Drawing.Point(6, 323)
        Me.Lbl72.Name = "Lbl72"
        Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl72.Size = New System.Drawing.Size(180, 18)
        Me.Lbl72.TabIndex = 230
        Me.Lbl72.Text = "Εκπαιδευτικό ίδρυμα:"
        '
        'PrSxOnom
        '
        Me.PrSxOnom.AcceptsReturn = True
        Me.PrSxOnom.BackColor = System.Drawing.SystemColors.Window
        Me.PrSxOnom.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrSxOnom.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrSxOnom.Location = New System.Drawing.Point(190, 322)
        Me.PrSxOnom.MaxLength = 30
        Me.PrSxOnom.Name = "PrSxOnom"
        Me.PrSxOnom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrSxOnom.Size = New System.Drawing.Size(190, 20)
        Me.PrSxOnom.TabIndex = 90
        '
        'Lbl73
        '
        Me.Lbl73.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl73, CType(73, Short))
        Me.Lbl73.Location = New System.Drawing.Point(6, 345)
        Me.Lbl73.Name = "Lbl73"
        Me.Lbl73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl73.Size = New System.Drawing.Size(180, 18)
        Me.Lbl73.TabIndex = 231
        Me.Lbl73.Text = "Σχολή:"
        '
        'PrSxoli
        '
        Me.PrSxoli.AcceptsReturn = True
        Me.PrSxoli.BackColor = System.Drawing.SystemColors.Window
        Me.PrSxoli.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrSxoli.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrSxoli.Location = New System.Drawing.Point(190, 344)
        Me.PrSxoli.MaxLength = 30
        Me.PrSxoli.Name = "PrSxoli"
        Me.PrSxoli.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrSxoli.Size = New System.Drawing.Size(190, 20)
        Me.PrSxoli.TabIndex = 91
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(6, 367)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(180, 18)
        Me.Lbl74.TabIndex = 232
        Me.Lbl74.Text = "Τμήμα:"
        '
        'PrTmhma
        '
        Me.PrTmhma.AcceptsReturn = True
        Me.PrTmhma.BackColor = System.Drawing.SystemColors.Window
        Me.PrTmhma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PrTmhma.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PrTmhma.Location = New System.Drawing.Point(190, 366)
        Me.PrTmhma.MaxLength = 30
        Me.PrTmhma.Name = "PrTmhma"
        Me.PrTmhma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrTmhma.Size = New System.Drawing.Size(190, 20)
        Me.PrTmhma.TabIndex = 92
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me._Line_6})
        Me.ShapeContainer3.Size = New System.Drawing.Size(768, 406)
        Me.ShapeContainer3.TabIndex = 233
        Me.ShapeContainer3.TabStop = False
        '
        '_Line_6
        '
        Me.Line.SetIndex(Me._Line_6, CType(6, Short))
        Me._Line_6.Name = "_Line_6"
        Me._Line_6.X1 = 2
        Me._Line_6.X2 = 380
        Me._Line_6.Y1 = 272
        Me._Line_6.Y2 = 272
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 439)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(88, 24)
        Me.SaveBut.TabIndex = 201
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Αποθήκευση των στοιχείων (F10)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(91, 439)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(88, 24)
        Me.PrtBut.TabIndex = 202
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση της καρτέλας")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(179, 439)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(88, 24)
        Me.ExitBut.TabIndex = 203
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrintFileName = Nothing
        '
        'ErgRest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(782, 466)
        Me.Controls.Add(Me.ErgTab)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.PrtBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "ErgRest"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Λοιπά Στοιχεία Εργαζομένου"
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Efile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Etopo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ThOres, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XenhCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XenhPerig, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ErgTab.ResumeLayout(False)
        Me.ErgTabTabPage0.ResumeLayout(False)
        Me.ErgTabTabPage0.PerformLayout()
        Me.ErgTabTabPage1.ResumeLayout(False)
        Me.ErgTabTabPage1.PerformLayout()
        Me.ErgTabTabPage2.ResumeLayout(False)
        Me.ErgTabTabPage2.PerformLayout()
        Me.ErgTabTabPage3.ResumeLayout(False)
        Me.ErgTabTabPage3.PerformLayout()
        Me.ErgTabTabPage4.ResumeLayout(False)
        Me.ErgTabTabPage4.PerformLayout()
        Me.AddFrm2.ResumeLayout(False)
        Me.AddFrm2.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
