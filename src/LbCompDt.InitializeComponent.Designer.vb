Partial Class LbCompDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LbCompDt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.ProsBut = New System.Windows.Forms.Button
		Me.LogBut = New System.Windows.Forms.Button
		Me.SaveBut = New System.Windows.Forms.Button
		Me.CopyBut1 = New System.Windows.Forms.Button
		Me.CopyBut2 = New System.Windows.Forms.Button
		Me.CopyBut0 = New System.Windows.Forms.Button
		Me.HlpImg = New System.Windows.Forms.PictureBox
		Me.ExitBut = New System.Windows.Forms.Button
		Me.CompTab = New System.Windows.Forms.TabControl
		Me.CompTabTabPage0 = New System.Windows.Forms.TabPage
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl8 = New System.Windows.Forms.Label
		Me.Lbl9 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Lbl11 = New System.Windows.Forms.Label
		Me.Lbl12 = New System.Windows.Forms.Label
		Me.Lbl60 = New System.Windows.Forms.Label
		Me.Lbl62 = New System.Windows.Forms.Label
		Me.CtrapLekt = New System.Windows.Forms.Label
		Me.Lbl65 = New System.Windows.Forms.Label
		Me.Lbl66 = New System.Windows.Forms.Label
		Me.Lbl67 = New System.Windows.Forms.Label
		Me.Lbl68 = New System.Windows.Forms.Label
		Me.Lbl72 = New System.Windows.Forms.Label
		Me.Lbl77 = New System.Windows.Forms.Label
		Me.Cepon = New System.Windows.Forms.TextBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Codos = New System.Windows.Forms.TextBox
		Me.Cpolh = New System.Windows.Forms.TextBox
		Me.Ctk = New System.Windows.Forms.TextBox
		Me.Cthlef = New System.Windows.Forms.TextBox
		Me.Carfak = New System.Windows.Forms.TextBox
		Me.Cpateras = New System.Windows.Forms.TextBox
		Me.CnomMorf = New System.Windows.Forms.TextBox
		Me.CeidComp = New System.Windows.Forms.TextBox
		Me.Cedra = New System.Windows.Forms.TextBox
		Me.Cdoy = New System.Windows.Forms.TextBox
		Me.CafmTayf = New System.Windows.Forms.TextBox
		Me.ClogTrap0 = New System.Windows.Forms.TextBox
		Me.Cmemo = New System.Windows.Forms.TextBox
		Me.Ctrap = New System.Windows.Forms.TextBox
		Me.Find13 = New System.Windows.Forms.PictureBox
		Me.Find14 = New System.Windows.Forms.PictureBox
		Me.Ckad0 = New System.Windows.Forms.TextBox
		Me.CkadEfor0 = New System.Windows.Forms.TextBox
		Me.Find15 = New System.Windows.Forms.PictureBox
		Me.CkadEfor1 = New System.Windows.Forms.TextBox
		Me.Find17 = New System.Windows.Forms.PictureBox
		Me.CkadEfor2 = New System.Windows.Forms.TextBox
		Me.Find16 = New System.Windows.Forms.PictureBox
		Me.CergOrg = New System.Windows.Forms.TextBox
		Me.Cemail = New System.Windows.Forms.TextBox
		Me.Ckad1 = New System.Windows.Forms.TextBox
		Me.Find24 = New System.Windows.Forms.PictureBox
		Me.Camka = New System.Windows.Forms.TextBox
		Me.CompTabTabPage1 = New System.Windows.Forms.TabPage
		Me.Ypateras = New System.Windows.Forms.TextBox
		Me.Yafm = New System.Windows.Forms.TextBox
		Me.Ydoy = New System.Windows.Forms.TextBox
		Me.Ytayf = New System.Windows.Forms.TextBox
		Me.Ythlef = New System.Windows.Forms.TextBox
		Me.Ytk = New System.Windows.Forms.TextBox
		Me.Ypolh = New System.Windows.Forms.TextBox
		Me.Yodos = New System.Windows.Forms.TextBox
		Me.Yonoma = New System.Windows.Forms.TextBox
		Me.Yepon = New System.Windows.Forms.TextBox
		Me.Lbl22 = New System.Windows.Forms.Label
		Me.Lbl21 = New System.Windows.Forms.Label
		Me.Lbl20 = New System.Windows.Forms.Label
		Me.Lbl19 = New System.Windows.Forms.Label
		Me.Lbl18 = New System.Windows.Forms.Label
		Me.Lbl17 = New System.Windows.Forms.Label
		Me.Lbl16 = New System.Windows.Forms.Label
		Me.Lbl15 = New System.Windows.Forms.Label
		Me.Lbl14 = New System.Windows.Forms.Label
		Me.Lbl13 = New System.Windows.Forms.Label
		Me.CompTabTabPage2 = New System.Windows.Forms.TabPage
		Me.Cadia20 = New System.Windows.Forms.CheckBox
		Me.CdoroCalc = New System.Windows.Forms.CheckBox
		Me.CorEtos = New System.Windows.Forms.TextBox
		Me.CorMhn = New System.Windows.Forms.TextBox
		Me.ClogoHei = New System.Windows.Forms.TextBox
		Me.ClogoWid = New System.Windows.Forms.TextBox
		Me.Clogo = New System.Windows.Forms.TextBox
		Me.CapoKeim = New System.Windows.Forms.TextBox
		Me.Find12 = New System.Windows.Forms.PictureBox
		Me.Find11 = New System.Windows.Forms.PictureBox
		Me.Coraria2 = New System.Windows.Forms.TextBox
		Me.Coraria1 = New System.Windows.Forms.TextBox
		Me.Coraria0 = New System.Windows.Forms.TextBox
		Me.YesNo6 = New System.Windows.Forms.ComboBox
		Me.YesNo5 = New System.Windows.Forms.ComboBox
		Me.ClockMon = New System.Windows.Forms.TextBox
		Me.ClockEtos = New System.Windows.Forms.TextBox
		Me.YesNo3 = New System.Windows.Forms.ComboBox
		Me.YesNo4 = New System.Windows.Forms.ComboBox
		Me.YesNo0 = New System.Windows.Forms.ComboBox
		Me.YesNo2 = New System.Windows.Forms.ComboBox
		Me.YesNo1 = New System.Windows.Forms.ComboBox
		Me.Lbl119 = New System.Windows.Forms.Label
		Me.Lbl59 = New System.Windows.Forms.Label
		Me.Lbl58 = New System.Windows.Forms.Label
		Me.Lbl57 = New System.Windows.Forms.Label
		Me.Lbl56 = New System.Windows.Forms.Label
		Me.Lbl55 = New System.Windows.Forms.Label
		Me.Lbl54 = New System.Windows.Forms.Label
		Me.Lbl53 = New System.Windows.Forms.Label
		Me.Lbl26 = New System.Windows.Forms.Label
		Me.Lbl27 = New System.Windows.Forms.Label
		Me.Lbl25 = New System.Windows.Forms.Label
		Me.Lbl24 = New System.Windows.Forms.Label
		Me.Lbl23 = New System.Windows.Forms.Label
		Me.CompTabTabPage3 = New System.Windows.Forms.TabPage
		Me.Ctpte1 = New System.Windows.Forms.TextBox
		Me.CsynErg9 = New System.Windows.Forms.CheckBox
		Me.CsynErg8 = New System.Windows.Forms.CheckBox
		Me.CsynErg7 = New System.Windows.Forms.CheckBox
		Me.CsynErg6 = New System.Windows.Forms.CheckBox
		Me.CsynErg5 = New System.Windows.Forms.CheckBox
		Me.CsynErg4 = New System.Windows.Forms.CheckBox
		Me.CsynErg3 = New System.Windows.Forms.CheckBox
		Me.CsynErg2 = New System.Windows.Forms.CheckBox
		Me.CsynErg1 = New System.Windows.Forms.CheckBox
		Me.CsynErg0 = New System.Windows.Forms.CheckBox
		Me.Cal43 = New System.Windows.Forms.PictureBox
		Me.Cal42 = New System.Windows.Forms.PictureBox
		Me.CsynApo = New System.Windows.Forms.TextBox
		Me.CsynEos = New System.Windows.Forms.TextBox
		Me.Lbl78 = New System.Windows.Forms.Label
		Me.CodYeka = New System.Windows.Forms.CheckBox
		Me.LoadTpte = New System.Windows.Forms.Button
		Me.Ctpte = New System.Windows.Forms.TextBox
		Me.TsayCode = New System.Windows.Forms.TextBox
		Me.TsayPass = New System.Windows.Forms.TextBox
		Me.IkaPass = New System.Windows.Forms.TextBox
		Me.IkaCode = New System.Windows.Forms.TextBox
		Me.TamPer9 = New System.Windows.Forms.TextBox
		Me.TamPer8 = New System.Windows.Forms.TextBox
		Me.TamPer7 = New System.Windows.Forms.TextBox
		Me.TamPer6 = New System.Windows.Forms.TextBox
		Me.TamPer5 = New System.Windows.Forms.TextBox
		Me.TamPer4 = New System.Windows.Forms.TextBox
		Me.TamPer3 = New System.Windows.Forms.TextBox
		Me.TamPer2 = New System.Windows.Forms.TextBox
		Me.TamPer1 = New System.Windows.Forms.TextBox
		Me.TamPer0 = New System.Windows.Forms.TextBox
		Me.Find10 = New System.Windows.Forms.PictureBox
		Me.Mhtroo9 = New System.Windows.Forms.TextBox
		Me.TamCod9 = New System.Windows.Forms.TextBox
		Me.Find9 = New System.Windows.Forms.PictureBox
		Me.Mhtroo8 = New System.Windows.Forms.TextBox
		Me.TamCod8 = New System.Windows.Forms.TextBox
		Me.Find8 = New System.Windows.Forms.PictureBox
		Me.Mhtroo7 = New System.Windows.Forms.TextBox
		Me.TamCod7 = New System.Windows.Forms.TextBox
		Me.Find7 = New System.Windows.Forms.PictureBox
		Me.Mhtroo6 = New System.Windows.Forms.TextBox
		Me.TamCod6 = New System.Windows.Forms.TextBox
		Me.Find6 = New System.Windows.Forms.PictureBox
		Me.Mhtroo5 = New System.Windows.Forms.TextBox
		Me.TamCod5 = New System.Windows.Forms.TextBox
		Me.Find5 = New System.Windows.Forms.PictureBox
		Me.Mhtroo4 = New System.Windows.Forms.TextBox
		Me.TamCod4 = New System.Windows.Forms.TextBox
		Me.Find4 = New System.Windows.Forms.PictureBox
		Me.Mhtroo3 = New System.Windows.Forms.TextBox
		Me.TamCod3 = New System.Windows.Forms.TextBox
		Me.Find3 = New System.Windows.Forms.PictureBox
		Me.Mhtroo2 = New System.Windows.Forms.TextBox
		Me.TamCod2 = New System.Windows.Forms.TextBox
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.Mhtroo1 = New System.Windows.Forms.TextBox
		Me.TamCod1 = New System.Windows.Forms.TextBox
		Me.Mhtroo0 = New System.Windows.Forms.TextBox
		Me.TamCod0 = New System.Windows.Forms.TextBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.CypokPer = New System.Windows.Forms.TextBox
		Me.CypokIka = New System.Windows.Forms.TextBox
		Me.Lbl64 = New System.Windows.Forms.Label
		Me.Lbl50 = New System.Windows.Forms.Label
		Me.Lbl29 = New System.Windows.Forms.Label
		Me.Lbl28 = New System.Windows.Forms.Label
		Me.CompTabTabPage4 = New System.Windows.Forms.TabPage
		Me.Lbl30 = New System.Windows.Forms.Label
		Me.Lbl51 = New System.Windows.Forms.Label
		Me.Lbl52 = New System.Windows.Forms.Label
		Me.Lbl61 = New System.Windows.Forms.Label
		Me.Lbl74 = New System.Windows.Forms.Label
		Me.Lbl75 = New System.Windows.Forms.Label
		Me.Arithmos0 = New System.Windows.Forms.TextBox
		Me.Hmerom0 = New System.Windows.Forms.TextBox
		Me.Arithmos1 = New System.Windows.Forms.TextBox
		Me.Hmerom1 = New System.Windows.Forms.TextBox
		Me.Arithmos2 = New System.Windows.Forms.TextBox
		Me.Hmerom2 = New System.Windows.Forms.TextBox
		Me.Arithmos3 = New System.Windows.Forms.TextBox
		Me.Hmerom3 = New System.Windows.Forms.TextBox
		Me.Arithmos4 = New System.Windows.Forms.TextBox
		Me.Hmerom4 = New System.Windows.Forms.TextBox
		Me.Arithmos5 = New System.Windows.Forms.TextBox
		Me.Hmerom5 = New System.Windows.Forms.TextBox
		Me.Cal0 = New System.Windows.Forms.PictureBox
		Me.Cal1 = New System.Windows.Forms.PictureBox
		Me.Cal2 = New System.Windows.Forms.PictureBox
		Me.Cal3 = New System.Windows.Forms.PictureBox
		Me.Cal4 = New System.Windows.Forms.PictureBox
		Me.Cal5 = New System.Windows.Forms.PictureBox
		Me.LtaxisPass = New System.Windows.Forms.TextBox
		Me.LtaxisCode = New System.Windows.Forms.TextBox
		Me.Hmerom6 = New System.Windows.Forms.TextBox
		Me.Arithmos6 = New System.Windows.Forms.TextBox
		Me.Hmerom7 = New System.Windows.Forms.TextBox
		Me.Arithmos7 = New System.Windows.Forms.TextBox
		Me.Hmerom8 = New System.Windows.Forms.TextBox
		Me.Arithmos8 = New System.Windows.Forms.TextBox
		Me.Hmerom9 = New System.Windows.Forms.TextBox
		Me.Arithmos9 = New System.Windows.Forms.TextBox
		Me.Hmerom10 = New System.Windows.Forms.TextBox
		Me.Arithmos10 = New System.Windows.Forms.TextBox
		Me.Hmerom11 = New System.Windows.Forms.TextBox
		Me.Arithmos11 = New System.Windows.Forms.TextBox
		Me.Cal6 = New System.Windows.Forms.PictureBox
		Me.Cal7 = New System.Windows.Forms.PictureBox
		Me.Cal8 = New System.Windows.Forms.PictureBox
		Me.Cal9 = New System.Windows.Forms.PictureBox
		Me.Cal10 = New System.Windows.Forms.PictureBox
		Me.Cal11 = New System.Windows.Forms.PictureBox
		Me.Cmon = New System.Windows.Forms.CheckBox
		Me.Pros = New System.Windows.Forms.ComboBox
		Me.SepeUser = New System.Windows.Forms.TextBox
		Me.SepePass = New System.Windows.Forms.TextBox
		Me.PtaxisCode = New System.Windows.Forms.TextBox
		Me.PtaxisPass = New System.Windows.Forms.TextBox
		Me.CompTabTabPage5 = New System.Windows.Forms.TabPage
		Me.Lbl31 = New System.Windows.Forms.Label
		Me.Argies0 = New System.Windows.Forms.TextBox
		Me.Argies1 = New System.Windows.Forms.TextBox
		Me.Argies2 = New System.Windows.Forms.TextBox
		Me.Argies3 = New System.Windows.Forms.TextBox
		Me.Argies4 = New System.Windows.Forms.TextBox
		Me.Argies5 = New System.Windows.Forms.TextBox
		Me.Argies6 = New System.Windows.Forms.TextBox
		Me.Argies7 = New System.Windows.Forms.TextBox
		Me.Argies8 = New System.Windows.Forms.TextBox
		Me.Argies9 = New System.Windows.Forms.TextBox
		Me.Argies10 = New System.Windows.Forms.TextBox
		Me.Argies11 = New System.Windows.Forms.TextBox
		Me.Argies12 = New System.Windows.Forms.TextBox
		Me.Argies13 = New System.Windows.Forms.TextBox
		Me.Argies14 = New System.Windows.Forms.TextBox
		Me.Argies15 = New System.Windows.Forms.TextBox
		Me.Argies16 = New System.Windows.Forms.TextBox
		Me.Argies17 = New System.Windows.Forms.TextBox
		Me.Argies18 = New System.Windows.Forms.TextBox
		Me.Argies19 = New System.Windows.Forms.TextBox
		Me.Cal18 = New System.Windows.Forms.PictureBox
		Me.Cal19 = New System.Windows.Forms.PictureBox
		Me.Cal20 = New System.Windows.Forms.PictureBox
		Me.Cal21 = New System.Windows.Forms.PictureBox
		Me.Cal22 = New System.Windows.Forms.PictureBox
		Me.Cal23 = New System.Windows.Forms.PictureBox
		Me.Cal24 = New System.Windows.Forms.PictureBox
		Me.Cal25 = New System.Windows.Forms.PictureBox
		Me.Cal26 = New System.Windows.Forms.PictureBox
		Me.Cal27 = New System.Windows.Forms.PictureBox
		Me.Cal28 = New System.Windows.Forms.PictureBox
		Me.Cal29 = New System.Windows.Forms.PictureBox
		Me.Cal30 = New System.Windows.Forms.PictureBox
		Me.Cal31 = New System.Windows.Forms.PictureBox
		Me.Cal17 = New System.Windows.Forms.PictureBox
		Me.Cal16 = New System.Windows.Forms.PictureBox
		Me.Cal15 = New System.Windows.Forms.PictureBox
		Me.Cal14 = New System.Windows.Forms.PictureBox
		Me.Cal13 = New System.Windows.Forms.PictureBox
		Me.Cal12 = New System.Windows.Forms.PictureBox
		Me.Cal41 = New System.Windows.Forms.PictureBox
		Me.Cal40 = New System.Windows.Forms.PictureBox
		Me.Cal39 = New System.Windows.Forms.PictureBox
		Me.Cal38 = New System.Windows.Forms.PictureBox
		Me.Cal37 = New System.Windows.Forms.PictureBox
		Me.Cal36 = New System.Windows.Forms.PictureBox
		Me.Cal35 = New System.Windows.Forms.PictureBox
		Me.Cal34 = New System.Windows.Forms.PictureBox
		Me.Cal33 = New System.Windows.Forms.PictureBox
		Me.Cal32 = New System.Windows.Forms.PictureBox
		Me.Argies29 = New System.Windows.Forms.TextBox
		Me.Argies28 = New System.Windows.Forms.TextBox
		Me.Argies27 = New System.Windows.Forms.TextBox
		Me.Argies26 = New System.Windows.Forms.TextBox
		Me.Argies25 = New System.Windows.Forms.TextBox
		Me.Argies24 = New System.Windows.Forms.TextBox
		Me.Argies23 = New System.Windows.Forms.TextBox
		Me.Argies22 = New System.Windows.Forms.TextBox
		Me.Argies21 = New System.Windows.Forms.TextBox
		Me.Argies20 = New System.Windows.Forms.TextBox
		Me.CompTabTabPage6 = New System.Windows.Forms.TabPage
		Me.Thour = New System.Windows.Forms.TextBox
		Me.Tkepek = New System.Windows.Forms.TextBox
		Me.Tmemo = New System.Windows.Forms.TextBox
		Me.Tafm = New System.Windows.Forms.TextBox
		Me.Tthlef = New System.Windows.Forms.TextBox
		Me.Taddress = New System.Windows.Forms.TextBox
		Me.TeponOno = New System.Windows.Forms.TextBox
		Me.Lbl70 = New System.Windows.Forms.Label
		Me.Lbl63 = New System.Windows.Forms.Label
		Me.Lbl36 = New System.Windows.Forms.Label
		Me.Lbl35 = New System.Windows.Forms.Label
		Me.Lbl34 = New System.Windows.Forms.Label
		Me.Lbl33 = New System.Windows.Forms.Label
		Me.Lbl32 = New System.Windows.Forms.Label
		Me.CompTabTabPage7 = New System.Windows.Forms.TabPage
		Me.Ihour = New System.Windows.Forms.TextBox
		Me.Ikepek = New System.Windows.Forms.TextBox
		Me.Imemo = New System.Windows.Forms.TextBox
		Me.Iafm = New System.Windows.Forms.TextBox
		Me.Ithlef = New System.Windows.Forms.TextBox
		Me.Iaddress = New System.Windows.Forms.TextBox
		Me.IeponOno = New System.Windows.Forms.TextBox
		Me.Lbl71 = New System.Windows.Forms.Label
		Me.Lbl69 = New System.Windows.Forms.Label
		Me.Lbl41 = New System.Windows.Forms.Label
		Me.Lbl40 = New System.Windows.Forms.Label
		Me.Lbl39 = New System.Windows.Forms.Label
		Me.Lbl38 = New System.Windows.Forms.Label
		Me.Lbl37 = New System.Windows.Forms.Label
		Me.CompTabTabPage8 = New System.Windows.Forms.TabPage
		Me.YesNo7 = New System.Windows.Forms.ComboBox
		Me.Ldoy = New System.Windows.Forms.TextBox
		Me.Ladeias = New System.Windows.Forms.TextBox
		Me.Lmhtroo = New System.Windows.Forms.TextBox
		Me.Lmemo = New System.Windows.Forms.TextBox
		Me.Lafm = New System.Windows.Forms.TextBox
		Me.Lthlef = New System.Windows.Forms.TextBox
		Me.Laddress = New System.Windows.Forms.TextBox
		Me.Leponono = New System.Windows.Forms.TextBox
		Me.Lbl73 = New System.Windows.Forms.Label
		Me.Lbl49 = New System.Windows.Forms.Label
		Me.Lbl48 = New System.Windows.Forms.Label
		Me.Lbl47 = New System.Windows.Forms.Label
		Me.Lbl46 = New System.Windows.Forms.Label
		Me.Lbl45 = New System.Windows.Forms.Label
		Me.Lbl44 = New System.Windows.Forms.Label
		Me.Lbl43 = New System.Windows.Forms.Label
		Me.Lbl42 = New System.Windows.Forms.Label
		Me.CompTabTabPage9 = New System.Windows.Forms.TabPage
		Me.Find18 = New System.Windows.Forms.PictureBox
		Me.Cfile = New System.Windows.Forms.TextBox
		Me.Ckeim = New System.Windows.Forms.RichTextBox
		Me.Lbl95 = New System.Windows.Forms.Label
		Me.CompTabTabPage10 = New System.Windows.Forms.TabPage
		Me.ClogTrap4 = New System.Windows.Forms.TextBox
		Me.ClogTrap3 = New System.Windows.Forms.TextBox
		Me.ClogTrap2 = New System.Windows.Forms.TextBox
		Me.ClogTrap1 = New System.Windows.Forms.TextBox
		Me.Cid = New System.Windows.Forms.TextBox
		Me.TrapAa3 = New System.Windows.Forms.TextBox
		Me.TrapKxp3 = New System.Windows.Forms.TextBox
		Me.TrapPelCod3 = New System.Windows.Forms.TextBox
		Me.TrapAa2 = New System.Windows.Forms.TextBox
		Me.TrapKxp2 = New System.Windows.Forms.TextBox
		Me.TrapPelCod2 = New System.Windows.Forms.TextBox
		Me.TrapAa1 = New System.Windows.Forms.TextBox
		Me.TrapKxp1 = New System.Windows.Forms.TextBox
		Me.TrapPelCod1 = New System.Windows.Forms.TextBox
		Me.TrapAa0 = New System.Windows.Forms.TextBox
		Me.TrapKxp0 = New System.Windows.Forms.TextBox
		Me.TrapPelCod0 = New System.Windows.Forms.TextBox
		Me.Find23 = New System.Windows.Forms.PictureBox
		Me.Tcode4 = New System.Windows.Forms.TextBox
		Me.TkryptKey4 = New System.Windows.Forms.TextBox
		Me.Find22 = New System.Windows.Forms.PictureBox
		Me.Tcode3 = New System.Windows.Forms.TextBox
		Me.TkryptKey2 = New System.Windows.Forms.TextBox
		Me.Find21 = New System.Windows.Forms.PictureBox
		Me.Tcode2 = New System.Windows.Forms.TextBox
		Me.TkryptKey3 = New System.Windows.Forms.TextBox
		Me.Find20 = New System.Windows.Forms.PictureBox
		Me.Tcode1 = New System.Windows.Forms.TextBox
		Me.TkryptKey1 = New System.Windows.Forms.TextBox
		Me.Find19 = New System.Windows.Forms.PictureBox
		Me.Tcode0 = New System.Windows.Forms.TextBox
		Me.TkryptKey0 = New System.Windows.Forms.TextBox
		Me.Tper6 = New System.Windows.Forms.Label
		Me.Lbl76 = New System.Windows.Forms.Label
		Me.Tper5 = New System.Windows.Forms.Label
		Me.Tper4 = New System.Windows.Forms.Label
		Me.Tper3 = New System.Windows.Forms.Label
		Me.Tper2 = New System.Windows.Forms.Label
		Me.Tper1 = New System.Windows.Forms.Label
		Me.Tper0 = New System.Windows.Forms.Label
		Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
		Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
		Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.Argies = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Arithmos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Ckad = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.CkadEfor = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.ClogTrap = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.CopyBut = New Microsoft.VisualBasic.Compatibility.VB6.ButtonArray(components)
		Me.Coraria = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Hmerom = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Mhtroo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.TamCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.TamPer = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Tcode = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.TkryptKey = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Tper = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.TrapAa = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.TrapKxp = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.TrapPelCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.YesNo = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.LoadTpte1 = New System.Windows.Forms.Button
		CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTab.SuspendLayout()
		Me.CompTabTabPage0.SuspendLayout()
		CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find24, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTabTabPage1.SuspendLayout()
		Me.CompTabTabPage2.SuspendLayout()
		CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTabTabPage3.SuspendLayout()
		CType(Me.Cal43, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal42, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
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
		Me.CompTabTabPage4.SuspendLayout()
		CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal11, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTabTabPage5.SuspendLayout()
		CType(Me.Cal18, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal19, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal20, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal21, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal22, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal23, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal24, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal25, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal26, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal27, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal28, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal29, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal30, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal31, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal41, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal40, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal39, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal38, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal37, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal36, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal35, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal34, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal33, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal32, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTabTabPage6.SuspendLayout()
		Me.CompTabTabPage7.SuspendLayout()
		Me.CompTabTabPage8.SuspendLayout()
		Me.CompTabTabPage9.SuspendLayout()
		CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.CompTabTabPage10.SuspendLayout()
		CType(Me.Find23, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find22, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find21, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Argies, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Arithmos, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ckad, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CkadEfor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ClogTrap, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CopyBut, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Coraria, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Hmerom, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Mhtroo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TamCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TamPer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tcode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TkryptKey, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tper, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TrapAa, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TrapKxp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TrapPelCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.YesNo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ProsBut
		'
		Me.ProsBut.BackColor = System.Drawing.SystemColors.Control
		Me.ProsBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ProsBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ProsBut.Location = New System.Drawing.Point(175, 395)
		Me.ProsBut.Name = "ProsBut"
		Me.ProsBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ProsBut.Size = New System.Drawing.Size(82, 22)
		Me.ProsBut.TabIndex = 207
		Me.ProsBut.Text = "Προσ/νές"
		Me.ToolTip1.SetToolTip(Me.ProsBut, "Καταχώρηση λογαριασμών λογιστικής")
		Me.ProsBut.UseVisualStyleBackColor = False
		'
		'LogBut
		'
		Me.LogBut.BackColor = System.Drawing.SystemColors.Control
		Me.LogBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.LogBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LogBut.Location = New System.Drawing.Point(91, 395)
		Me.LogBut.Name = "LogBut"
		Me.LogBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LogBut.Size = New System.Drawing.Size(82, 22)
		Me.LogBut.TabIndex = 206
		Me.LogBut.Text = "Λογ/σμοί"
		Me.ToolTip1.SetToolTip(Me.LogBut, "Καταχώρηση λογαριασμών λογιστικής")
		Me.LogBut.UseVisualStyleBackColor = False
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(3, 395)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(88, 22)
		Me.SaveBut.TabIndex = 205
		Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας εταιρείας) ή Μεταβολή (καταχώριση υπάρχουσας εταιρείας)")
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'CopyBut1
		'
		Me.CopyBut1.BackColor = System.Drawing.SystemColors.Control
		Me.CopyBut1.Cursor = System.Windows.Forms.Cursors.Default
		Me.CopyBut1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CopyBut.SetIndex(Me.CopyBut1, CType(1, Short))
		Me.CopyBut1.Location = New System.Drawing.Point(3, 150)
		Me.CopyBut1.Name = "CopyBut1"
		Me.CopyBut1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CopyBut1.Size = New System.Drawing.Size(95, 22)
		Me.CopyBut1.TabIndex = 356
		Me.CopyBut1.Text = "Αντιγραφή"
		Me.ToolTip1.SetToolTip(Me.CopyBut1, "Καταχώρηση λογαριασμών λογιστικής")
		Me.CopyBut1.UseVisualStyleBackColor = False
		'
		'CopyBut2
		'
		Me.CopyBut2.BackColor = System.Drawing.SystemColors.Control
		Me.CopyBut2.Cursor = System.Windows.Forms.Cursors.Default
		Me.CopyBut2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CopyBut.SetIndex(Me.CopyBut2, CType(2, Short))
		Me.CopyBut2.Location = New System.Drawing.Point(3, 151)
		Me.CopyBut2.Name = "CopyBut2"
		Me.CopyBut2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CopyBut2.Size = New System.Drawing.Size(95, 22)
		Me.CopyBut2.TabIndex = 357
		Me.CopyBut2.Text = "Αντιγραφή"
		Me.ToolTip1.SetToolTip(Me.CopyBut2, "Καταχώρηση λογαριασμών λογιστικής")
		Me.CopyBut2.UseVisualStyleBackColor = False
		'
		'CopyBut0
		'
		Me.CopyBut0.BackColor = System.Drawing.SystemColors.Control
		Me.CopyBut0.Cursor = System.Windows.Forms.Cursors.Default
		Me.CopyBut0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CopyBut.SetIndex(Me.CopyBut0, CType(0, Short))
		Me.CopyBut0.Location = New System.Drawing.Point(3, 197)
		Me.CopyBut0.Name = "CopyBut0"
		Me.CopyBut0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CopyBut0.Size = New System.Drawing.Size(95, 22)
		Me.CopyBut0.TabIndex = 318
		Me.CopyBut0.Text = "Αντιγραφή"
		Me.ToolTip1.SetToolTip(Me.CopyBut0, "Εισαγωγή (καταχώριση νέας εταιρείας) ή Μεταβολή (καταχώριση υπάρχουσας εταιρείας)")
		Me.CopyBut0.UseVisualStyleBackColor = False
		'
		'HlpImg
		'
		Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
		Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
		Me.HlpImg.Location = New System.Drawing.Point(635, 394)
		Me.HlpImg.Name = "HlpImg"
		Me.HlpImg.Size = New System.Drawing.Size(24, 24)
		Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.HlpImg.TabIndex = 310
		Me.HlpImg.TabStop = False
		Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(257, 395)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 208
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'CompTab
		'
		Me.CompTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.CompTab.Controls.Add(Me.CompTabTabPage0)
		Me.CompTab.Controls.Add(Me.CompTabTabPage1)
		Me.CompTab.Controls.Add(Me.CompTabTabPage2)
		Me.CompTab.Controls.Add(Me.CompTabTabPage3)
		Me.CompTab.Controls.Add(Me.CompTabTabPage4)
		Me.CompTab.Controls.Add(Me.CompTabTabPage5)
		Me.CompTab.Controls.Add(Me.CompTabTabPage6)
		Me.CompTab.Controls.Add(Me.CompTabTabPage7)
		Me.CompTab.Controls.Add(Me.CompTabTabPage8)
		Me.CompTab.Controls.Add(Me.CompTabTabPage9)
		Me.CompTab.Controls.Add(Me.CompTabTabPage10)
		Me.CompTab.ItemSize = New System.Drawing.Size(42, 18)
		Me.CompTab.Location = New System.Drawing.Point(3, 3)
		Me.CompTab.Multiline = True
		Me.CompTab.Name = "CompTab"
		Me.CompTab.SelectedIndex = 0
		Me.CompTab.Size = New System.Drawing.Size(660, 394)
		Me.CompTab.TabIndex = 206
		'
		'CompTabTabPage0
		'
		Me.CompTabTabPage0.Controls.Add(Me.Lbl0)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl1)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl2)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl3)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl4)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl5)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl6)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl7)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl8)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl9)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl10)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl11)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl12)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl60)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl62)
		Me.CompTabTabPage0.Controls.Add(Me.CtrapLekt)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl65)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl66)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl67)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl68)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl72)
		Me.CompTabTabPage0.Controls.Add(Me.Lbl77)
		Me.CompTabTabPage0.Controls.Add(Me.Cepon)
		Me.CompTabTabPage0.Controls.Add(Me.Ccode)
		Me.CompTabTabPage0.Controls.Add(Me.Codos)
		Me.CompTabTabPage0.Controls.Add(Me.Cpolh)
		Me.CompTabTabPage0.Controls.Add(Me.Ctk)
		Me.CompTabTabPage0.Controls.Add(Me.Cthlef)
		Me.CompTabTabPage0.Controls.Add(Me.Carfak)
		Me.CompTabTabPage0.Controls.Add(Me.Cpateras)
		Me.CompTabTabPage0.Controls.Add(Me.CnomMorf)
		Me.CompTabTabPage0.Controls.Add(Me.CeidComp)
		Me.CompTabTabPage0.Controls.Add(Me.Cedra)
		Me.CompTabTabPage0.Controls.Add(Me.Cdoy)
		Me.CompTabTabPage0.Controls.Add(Me.CafmTayf)
		Me.CompTabTabPage0.Controls.Add(Me.ClogTrap0)
		Me.CompTabTabPage0.Controls.Add(Me.Cmemo)
		Me.CompTabTabPage0.Controls.Add(Me.Ctrap)
		Me.CompTabTabPage0.Controls.Add(Me.Find13)
		Me.CompTabTabPage0.Controls.Add(Me.Find14)
		Me.CompTabTabPage0.Controls.Add(Me.Ckad0)
		Me.CompTabTabPage0.Controls.Add(Me.CkadEfor0)
		Me.CompTabTabPage0.Controls.Add(Me.Find15)
		Me.CompTabTabPage0.Controls.Add(Me.CkadEfor1)
		Me.CompTabTabPage0.Controls.Add(Me.Find17)
		Me.CompTabTabPage0.Controls.Add(Me.CkadEfor2)
		Me.CompTabTabPage0.Controls.Add(Me.Find16)
		Me.CompTabTabPage0.Controls.Add(Me.CergOrg)
		Me.CompTabTabPage0.Controls.Add(Me.Cemail)
		Me.CompTabTabPage0.Controls.Add(Me.Ckad1)
		Me.CompTabTabPage0.Controls.Add(Me.Find24)
		Me.CompTabTabPage0.Controls.Add(Me.Camka)
		Me.CompTabTabPage0.Location = New System.Drawing.Point(4, 43)
		Me.CompTabTabPage0.Name = "CompTabTabPage0"
		Me.CompTabTabPage0.Size = New System.Drawing.Size(652, 347)
		Me.CompTabTabPage0.TabIndex = 0
		Me.CompTabTabPage0.Text = "Εταιρεία"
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
		Me.Lbl0.Size = New System.Drawing.Size(163, 18)
		Me.Lbl0.TabIndex = 207
		Me.Lbl0.Text = "Κωδικός:        *"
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
		Me.Lbl1.Size = New System.Drawing.Size(163, 18)
		Me.Lbl1.TabIndex = 208
		Me.Lbl1.Text = "Επωνυμία:       *   "
		'
		'Lbl2
		'
		Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
		Me.Lbl2.Location = New System.Drawing.Point(3, 193)
		Me.Lbl2.Name = "Lbl2"
		Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl2.Size = New System.Drawing.Size(163, 18)
		Me.Lbl2.TabIndex = 211
		Me.Lbl2.Text = "Νομική Μορφή:"
		'
		'Lbl3
		'
		Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
		Me.Lbl3.Location = New System.Drawing.Point(3, 214)
		Me.Lbl3.Name = "Lbl3"
		Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl3.Size = New System.Drawing.Size(163, 18)
		Me.Lbl3.TabIndex = 212
		Me.Lbl3.Text = "Δραστηριότητα:"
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
		Me.Lbl4.Size = New System.Drawing.Size(163, 18)
		Me.Lbl4.TabIndex = 213
		Me.Lbl4.Text = "Οδός:           *"
		'
		'Lbl5
		'
		Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
		Me.Lbl5.Location = New System.Drawing.Point(3, 67)
		Me.Lbl5.Name = "Lbl5"
		Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl5.Size = New System.Drawing.Size(163, 18)
		Me.Lbl5.TabIndex = 214
		Me.Lbl5.Text = "Πόλη:           *"
		'
		'Lbl6
		'
		Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
		Me.Lbl6.Location = New System.Drawing.Point(3, 88)
		Me.Lbl6.Name = "Lbl6"
		Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl6.Size = New System.Drawing.Size(163, 18)
		Me.Lbl6.TabIndex = 215
		Me.Lbl6.Text = "T.K.:           *"
		'
		'Lbl7
		'
		Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
		Me.Lbl7.Location = New System.Drawing.Point(3, 109)
		Me.Lbl7.Name = "Lbl7"
		Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl7.Size = New System.Drawing.Size(163, 18)
		Me.Lbl7.TabIndex = 216
		Me.Lbl7.Text = "Τηλέφωνο:"
		'
		'Lbl8
		'
		Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
		Me.Lbl8.Location = New System.Drawing.Point(3, 151)
		Me.Lbl8.Name = "Lbl8"
		Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl8.Size = New System.Drawing.Size(163, 18)
		Me.Lbl8.TabIndex = 217
		Me.Lbl8.Text = "Αριθμος Φακέλου:"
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
		Me.Lbl9.Size = New System.Drawing.Size(163, 18)
		Me.Lbl9.TabIndex = 218
		Me.Lbl9.Text = "Πατρώνυμο:"
		'
		'Lbl10
		'
		Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
		Me.Lbl10.Location = New System.Drawing.Point(3, 130)
		Me.Lbl10.Name = "Lbl10"
		Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl10.Size = New System.Drawing.Size(163, 18)
		Me.Lbl10.TabIndex = 219
		Me.Lbl10.Text = "Έδρα:"
		'
		'Lbl11
		'
		Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
		Me.Lbl11.Location = New System.Drawing.Point(3, 235)
		Me.Lbl11.Name = "Lbl11"
		Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl11.Size = New System.Drawing.Size(163, 18)
		Me.Lbl11.TabIndex = 220
		Me.Lbl11.Text = "Δ.Ο.Υ.:"
		'
		'Lbl12
		'
		Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
		Me.Lbl12.Location = New System.Drawing.Point(3, 256)
		Me.Lbl12.Name = "Lbl12"
		Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl12.Size = New System.Drawing.Size(163, 18)
		Me.Lbl12.TabIndex = 221
		Me.Lbl12.Text = "A.Φ.Μ.:         *"
		'
		'Lbl60
		'
		Me.Lbl60.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl60.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl60.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl60, CType(60, Short))
		Me.Lbl60.Location = New System.Drawing.Point(329, 257)
		Me.Lbl60.Name = "Lbl60"
		Me.Lbl60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl60.Size = New System.Drawing.Size(102, 18)
		Me.Lbl60.TabIndex = 316
		Me.Lbl60.Text = "Λογ.Τραπ.:"
		'
		'Lbl62
		'
		Me.Lbl62.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl62.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl62.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl62, CType(62, Short))
		Me.Lbl62.Location = New System.Drawing.Point(3, 277)
		Me.Lbl62.Name = "Lbl62"
		Me.Lbl62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl62.Size = New System.Drawing.Size(163, 18)
		Me.Lbl62.TabIndex = 319
		Me.Lbl62.Text = "Ειδοποίηση:         *"
		'
		'CtrapLekt
		'
		Me.CtrapLekt.BackColor = System.Drawing.SystemColors.Window
		Me.CtrapLekt.Cursor = System.Windows.Forms.Cursors.Default
		Me.CtrapLekt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CtrapLekt.Location = New System.Drawing.Point(482, 235)
		Me.CtrapLekt.Name = "CtrapLekt"
		Me.CtrapLekt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CtrapLekt.Size = New System.Drawing.Size(138, 18)
		Me.CtrapLekt.TabIndex = 324
		'
		'Lbl65
		'
		Me.Lbl65.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl65.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl65.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Lbl.SetIndex(Me.Lbl65, CType(65, Short))
		Me.Lbl65.Location = New System.Drawing.Point(329, 235)
		Me.Lbl65.Name = "Lbl65"
		Me.Lbl65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl65.Size = New System.Drawing.Size(81, 18)
		Me.Lbl65.TabIndex = 325
		Me.Lbl65.Text = "Τράπεζα:"
		'
		'Lbl66
		'
		Me.Lbl66.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl66.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl66.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl66, CType(66, Short))
		Me.Lbl66.Location = New System.Drawing.Point(332, 65)
		Me.Lbl66.Name = "Lbl66"
		Me.Lbl66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl66.Size = New System.Drawing.Size(118, 18)
		Me.Lbl66.TabIndex = 327
		Me.Lbl66.Text = "ΚΑΔ IKA/Επικ:"
		'
		'Lbl67
		'
		Me.Lbl67.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl67.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl67.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl67, CType(67, Short))
		Me.Lbl67.Location = New System.Drawing.Point(332, 87)
		Me.Lbl67.Name = "Lbl67"
		Me.Lbl67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl67.Size = New System.Drawing.Size(118, 18)
		Me.Lbl67.TabIndex = 328
		Me.Lbl67.Text = "Κ.Α.Δ. ΤΑΞΙΣ:"
		'
		'Lbl68
		'
		Me.Lbl68.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl68.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl68.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl68, CType(68, Short))
		Me.Lbl68.Location = New System.Drawing.Point(332, 193)
		Me.Lbl68.Name = "Lbl68"
		Me.Lbl68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl68.Size = New System.Drawing.Size(99, 18)
		Me.Lbl68.TabIndex = 332
		Me.Lbl68.Text = "Εργ.Οργαν:"
		'
		'Lbl72
		'
		Me.Lbl72.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl72.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl72.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl72, CType(72, Short))
		Me.Lbl72.Location = New System.Drawing.Point(332, 172)
		Me.Lbl72.Name = "Lbl72"
		Me.Lbl72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl72.Size = New System.Drawing.Size(67, 18)
		Me.Lbl72.TabIndex = 347
		Me.Lbl72.Text = "Email:"
		'
		'Lbl77
		'
		Me.Lbl77.BackColor = System.Drawing.SystemColors.Window
		Me.Lbl77.Cursor = System.Windows.Forms.Cursors.Default
		Me.Lbl77.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Lbl.SetIndex(Me.Lbl77, CType(77, Short))
		Me.Lbl77.Location = New System.Drawing.Point(332, 151)
		Me.Lbl77.Name = "Lbl77"
		Me.Lbl77.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Lbl77.Size = New System.Drawing.Size(118, 18)
		Me.Lbl77.TabIndex = 368
		Me.Lbl77.Text = "A.M.K.A.:"
		'
		'Cepon
		'
		Me.Cepon.AcceptsReturn = True
		Me.Cepon.BackColor = System.Drawing.SystemColors.Window
		Me.Cepon.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Cepon.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Cepon.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cepon.Location = New System.Drawing.Point(172, 25)
		Me.Cepon.MaxLength = 40
		Me.Cepon.Name = "Cepon"
		Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cepon.Size = New System.Drawing.Size(374, 15)
		Me.Cepon.TabIndex = 1
		'
		'Ccode
		'
		Me.Ccode.AcceptsReturn = True
		Me.Ccode.BackColor = System.Drawing.SystemColors.Window
		Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ccode.Location = New System.Drawing.Point(172, 4)
		Me.Ccode.MaxLength = 10
		Me.Ccode.Name = "Ccode"
		Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ccode.Size = New System.Drawing.Size(99, 15)
		Me.Ccode.TabIndex = 0
		'
		'Codos
		'
		Me.Codos.AcceptsReturn = True
		Me.Codos.BackColor = System.Drawing.SystemColors.Window
		Me.Codos.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Codos.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Codos.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Codos.Location = New System.Drawing.Point(172, 46)
		Me.Codos.MaxLength = 30
		Me.Codos.Name = "Codos"
		Me.Codos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Codos.Size = New System.Drawing.Size(300, 15)
		Me.Codos.TabIndex = 2
		'
		'Cpolh
		'
		Me.Cpolh.AcceptsReturn = True
		Me.Cpolh.BackColor = System.Drawing.SystemColors.Window
		Me.Cpolh.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Cpolh.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Cpolh.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cpolh.Location = New System.Drawing.Point(172, 67)
		Me.Cpolh.MaxLength = 15
		Me.Cpolh.Name = "Cpolh"
		Me.Cpolh.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cpolh.Size = New System.Drawing.Size(150, 15)
		Me.Cpolh.TabIndex = 3
		'
		'Ctk
		'
		Me.Ctk.AcceptsReturn = True
		Me.Ctk.BackColor = System.Drawing.SystemColors.Window
		Me.Ctk.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Ctk.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Ctk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Ctk.Location = New System.Drawing.Point(172, 88)
		Me.Ctk.MaxLength = 5
		Me.Ctk.Name = "Ctk"
		Me.Ctk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Ctk.Size = New System.Drawing.Size(50, 15)
		Me.Ctk.TabIndex = 6
		'
		'Cthlef
		'
		Me.Cthlef.AcceptsReturn = True
		Me.Cthlef.BackColor = System.Drawing.SystemColors.Window
		Me.Cthlef.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Cthlef.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Cthlef.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Cthlef.Location = New System.Drawing.Point(172, 109)
		Me.Cthlef.MaxLength = 12
		Me.Cthlef.Name = "Cthlef"
		Me.Cthlef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cthlef.Size = New System.Drawing.Size(120, 15)
		Me.Cthlef.TabIndex = 8
		'
		'Carfak
		'
		Me.Carfak.AcceptsReturn = True
		Me.Carfak.BackColor = System.Drawing.SystemColors.Window
		Me.Carfak.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Carfak.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Carfak.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Carfak.Location = New System.Drawing.Point(172, 151)
		Me.Carfak.MaxLength = 15
		Me.Carfak.Name = "Carfak"
		Me.Carfak.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Carfak.Size = New System.Drawing.Size(150, 15)
		Me.Carfak.TabIndex = 12
		'
		'Cpateras
		'
		Me.Cpateras.AcceptsReturn = True
		Me.Cpateras.BackColor = System.Drawing.SystemColors.Window
		Me.Cpateras.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Cpateras.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Cpateras.ForeColor = System.Drawing.SystemColors.WindowText
		InitializeComponentPart2()
		InitializeComponentPart3()
		InitializeComponentPart4()
		InitializeComponentPart5()
		InitializeComponentPart6()
	End Sub
#End Region
End Class
