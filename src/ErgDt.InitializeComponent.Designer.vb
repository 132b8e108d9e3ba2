Partial Public Class ErgDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErgDt))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.PrtBut = New System.Windows.Forms.Button
		Me.KodBut = New System.Windows.Forms.Button
		Me.KathBut = New System.Windows.Forms.Button
		Me.MiktaBut = New System.Windows.Forms.Button
		Me.DanBut = New System.Windows.Forms.Button
		Me.DatesBut = New System.Windows.Forms.Button
		Me.ApodBut = New System.Windows.Forms.Button
		Me.SaveBut = New System.Windows.Forms.Button
		Me.NextBut = New System.Windows.Forms.Button
		Me.PrevBut = New System.Windows.Forms.Button
		Me.RestBut = New System.Windows.Forms.Button
		Me.Command1 = New System.Windows.Forms.Button
		Me.IntAm = New System.Windows.Forms.Button
		Me.TamBut = New System.Windows.Forms.Button
		Me.HlpImg = New System.Windows.Forms.PictureBox
		Me.Tmr = New System.Windows.Forms.Timer(components)
		Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
		Me.ComDlgPrint = New System.Windows.Forms.PrintDialog
		Me.ExitBut = New System.Windows.Forms.Button
		Me.ErgTab = New System.Windows.Forms.TabControl
		Me.ErgTabTabPage0 = New System.Windows.Forms.TabPage
		Me.EergTyp = New System.Windows.Forms.ComboBox
		Me.Lbl128 = New System.Windows.Forms.Label
		Me.Lbl17 = New System.Windows.Forms.Label
		Me.Lbl16 = New System.Windows.Forms.Label
		Me.Lbl13 = New System.Windows.Forms.Label
		Me.Lbl12 = New System.Windows.Forms.Label
		Me.Lbl11 = New System.Windows.Forms.Label
		Me.Lbl10 = New System.Windows.Forms.Label
		Me.Lbl9 = New System.Windows.Forms.Label
		Me.Lbl8 = New System.Windows.Forms.Label
		Me.Lbl7 = New System.Windows.Forms.Label
		Me.Lbl6 = New System.Windows.Forms.Label
		Me.Lbl5 = New System.Windows.Forms.Label
		Me.Lbl4 = New System.Windows.Forms.Label
		Me.Lbl3 = New System.Windows.Forms.Label
		Me.Lbl2 = New System.Windows.Forms.Label
		Me.Lbl1 = New System.Windows.Forms.Label
		Me.Lbl0 = New System.Windows.Forms.Label
		Me.Lbl32 = New System.Windows.Forms.Label
		Me.Lbl33 = New System.Windows.Forms.Label
		Me.Lbl34 = New System.Windows.Forms.Label
		Me.Lbl35 = New System.Windows.Forms.Label
		Me.Lbl37 = New System.Windows.Forms.Label
		Me.Lbl38 = New System.Windows.Forms.Label
		Me.Lbl39 = New System.Windows.Forms.Label
		Me.Lbl42 = New System.Windows.Forms.Label
		Me.Lbl94 = New System.Windows.Forms.Label
		Me.Foto = New System.Windows.Forms.PictureBox
		Me.Cepon = New System.Windows.Forms.Label
		Me.EepagLekt = New System.Windows.Forms.Label
		Me.Lbl107 = New System.Windows.Forms.Label
		Me.Lbl15 = New System.Windows.Forms.Label
		Me.Egenos = New System.Windows.Forms.ComboBox
		Me.EoikoKat = New System.Windows.Forms.ComboBox
		Me.Find0 = New System.Windows.Forms.PictureBox
		Me.Cal0 = New System.Windows.Forms.PictureBox
		Me.EhmGenDt = New System.Windows.Forms.TextBox
		Me.Ethl2 = New System.Windows.Forms.TextBox
		Me.Ethl1 = New System.Windows.Forms.TextBox
		Me.Etk = New System.Windows.Forms.TextBox
		Me.Epolh = New System.Windows.Forms.TextBox
		Me.Earith = New System.Windows.Forms.TextBox
		Me.Eodos = New System.Windows.Forms.TextBox
		Me.EtoposGen = New System.Windows.Forms.TextBox
		Me.Etaft = New System.Windows.Forms.TextBox
		Me.EonomMht = New System.Windows.Forms.TextBox
		Me.EonomPat = New System.Windows.Forms.TextBox
		Me.EeponPat = New System.Windows.Forms.TextBox
		Me.EeponMht = New System.Windows.Forms.TextBox
		Me.Eonoma = New System.Windows.Forms.TextBox
		Me.Eepon = New System.Windows.Forms.TextBox
		Me.Ecode = New System.Windows.Forms.TextBox
		Me.Ccode = New System.Windows.Forms.TextBox
		Me.Eafm = New System.Windows.Forms.TextBox
		Me.Edoy = New System.Windows.Forms.TextBox
		Me.Etekna = New System.Windows.Forms.TextBox
		Me.Echild = New System.Windows.Forms.ComboBox
		Me.EaaOaed = New System.Windows.Forms.TextBox
		Me.EaaAnhl = New System.Windows.Forms.TextBox
		Me.EaaAlod = New System.Windows.Forms.TextBox
		Me.Eepag = New System.Windows.Forms.TextBox
		Me.Find20 = New System.Windows.Forms.PictureBox
		Me.Efoto = New System.Windows.Forms.TextBox
		Me.Find29 = New System.Windows.Forms.PictureBox
		Me.Cal3 = New System.Windows.Forms.PictureBox
		Me.EdtAlod = New System.Windows.Forms.TextBox
		Me.Cal4 = New System.Windows.Forms.PictureBox
		Me.EuseKlash = New System.Windows.Forms.ComboBox
		Me.ErgTabTabPage1 = New System.Windows.Forms.TabPage
		Me.Eown = New System.Windows.Forms.CheckBox
		Me.Lbl131 = New System.Windows.Forms.Label
		Me.Emoto = New System.Windows.Forms.TextBox
		Me.E4690 = New System.Windows.Forms.CheckBox
		Me.Lbl31 = New System.Windows.Forms.Label
		Me.Lbl30 = New System.Windows.Forms.Label
		Me.Lbl29 = New System.Windows.Forms.Label
		Me.Lbl28 = New System.Windows.Forms.Label
		Me.Lbl27 = New System.Windows.Forms.Label
		Me.Lbl26 = New System.Windows.Forms.Label
		Me.Lbl25 = New System.Windows.Forms.Label
		Me.Lbl24 = New System.Windows.Forms.Label
		Me.Lbl23 = New System.Windows.Forms.Label
		Me.Lbl22 = New System.Windows.Forms.Label
		Me.Lbl21 = New System.Windows.Forms.Label
		Me.Lbl20 = New System.Windows.Forms.Label
		Me.Lbl19 = New System.Windows.Forms.Label
		Me.Lbl18 = New System.Windows.Forms.Label
		Me.Lbl43 = New System.Windows.Forms.Label
		Me.Lbl59 = New System.Windows.Forms.Label
		Me.Lbl98 = New System.Windows.Forms.Label
		Me.EypoLekt = New System.Windows.Forms.Label
		Me.EcostLekt0 = New System.Windows.Forms.Label
		Me.EcostLekt1 = New System.Windows.Forms.Label
		Me.EcostLekt2 = New System.Windows.Forms.Label
		Me.EcostLekt3 = New System.Windows.Forms.Label
		Me.EkathgLekt = New System.Windows.Forms.Label
		Me.EtrapLekt = New System.Windows.Forms.Label
		Me.EorarioLekt = New System.Windows.Forms.Label
		Me.EeidikLekt = New System.Windows.Forms.Label
		Me.Lbl105 = New System.Windows.Forms.Label
		Me.Lbl113 = New System.Windows.Forms.Label
		Me.Lbl114 = New System.Windows.Forms.Label
		Me.Lbl115 = New System.Windows.Forms.Label
		Me.Lbl116 = New System.Windows.Forms.Label
		Me.Lbl117 = New System.Windows.Forms.Label
		Me.Lbl118 = New System.Windows.Forms.Label
		Me.Lbl119 = New System.Windows.Forms.Label
		Me.Lbl121 = New System.Windows.Forms.Label
		Me.Lbl122 = New System.Windows.Forms.Label
		Me.Lbl124 = New System.Windows.Forms.Label
		Me.EwarnMon = New System.Windows.Forms.TextBox
		Me.Ewarn = New System.Windows.Forms.TextBox
		Me.EwarnDt = New System.Windows.Forms.TextBox
		Me.Cal1 = New System.Windows.Forms.PictureBox
		Me.Find9 = New System.Windows.Forms.PictureBox
		Me.Eypo = New System.Windows.Forms.TextBox
		Me.Ekyliom = New System.Windows.Forms.ComboBox
		Me.Etriet = New System.Windows.Forms.TextBox
		Me.Eoikodom = New System.Windows.Forms.ComboBox
		Me.ElogDan = New System.Windows.Forms.TextBox
		Me.ElogProk = New System.Windows.Forms.TextBox
		Me.ElogPlhr = New System.Windows.Forms.TextBox
		Me.EtrapLog = New System.Windows.Forms.TextBox
		Me.EtrapYpo = New System.Windows.Forms.TextBox
		Me.Find8 = New System.Windows.Forms.PictureBox
		Me.Etrap = New System.Windows.Forms.TextBox
		Me.Find7 = New System.Windows.Forms.PictureBox
		Me.Ekathg = New System.Windows.Forms.TextBox
		Me.EcostPos2 = New System.Windows.Forms.TextBox
		Me.EcostPos1 = New System.Windows.Forms.TextBox
		Me.EcostPos0 = New System.Windows.Forms.TextBox
		Me.EcostPos3 = New System.Windows.Forms.TextBox
		Me.EcostCod3 = New System.Windows.Forms.TextBox
		Me.Find6 = New System.Windows.Forms.PictureBox
		Me.EcostCod2 = New System.Windows.Forms.TextBox
		Me.Find5 = New System.Windows.Forms.PictureBox
		Me.EcostCod1 = New System.Windows.Forms.TextBox
		Me.Find4 = New System.Windows.Forms.PictureBox
		Me.EcostCod0 = New System.Windows.Forms.TextBox
		Me.Find3 = New System.Windows.Forms.PictureBox
		Me.Eorario = New System.Windows.Forms.TextBox
		Me.Find21 = New System.Windows.Forms.PictureBox
		Me.Eprokat = New System.Windows.Forms.TextBox
		Me.Esxolia0 = New System.Windows.Forms.TextBox
		Me.Esxolia1 = New System.Windows.Forms.TextBox
		Me.Esxolia2 = New System.Windows.Forms.TextBox
		Me.Eeidik = New System.Windows.Forms.TextBox
		Me.Find32 = New System.Windows.Forms.PictureBox
		Me.Eentoli = New System.Windows.Forms.TextBox
		Me.Eapd = New System.Windows.Forms.ComboBox
		Me.Efmy = New System.Windows.Forms.ComboBox
		Me.ErgAuto = New System.Windows.Forms.Button
		Me.Efor = New System.Windows.Forms.ComboBox
		Me.Eorism = New System.Windows.Forms.ComboBox
		Me.Efile1 = New System.Windows.Forms.TextBox
		Me.Find16 = New System.Windows.Forms.PictureBox
		Me.Find17 = New System.Windows.Forms.PictureBox
		Me.Efile2 = New System.Windows.Forms.TextBox
		Me.ErgAdeies = New System.Windows.Forms.Button
		Me.EeisfAll = New System.Windows.Forms.ComboBox
		Me.EorMhn = New System.Windows.Forms.TextBox
		Me.EorEtos = New System.Windows.Forms.TextBox
		Me.ErgPlhr = New System.Windows.Forms.Button
		Me.Cal7 = New System.Windows.Forms.PictureBox
		Me.EergStart = New System.Windows.Forms.TextBox
		Me.ErgRent = New System.Windows.Forms.Button
		Me.Eaitia = New System.Windows.Forms.ComboBox
		Me.EwrkArg = New System.Windows.Forms.CheckBox
		Me.Exart = New System.Windows.Forms.ComboBox
		Me.ErgTabTabPage2 = New System.Windows.Forms.TabPage
		Me.Lbl132 = New System.Windows.Forms.Label
		Me.Find35 = New System.Windows.Forms.PictureBox
		Me.TeKad = New System.Windows.Forms.TextBox
		Me.Find36 = New System.Windows.Forms.PictureBox
		Me.TeKadEid = New System.Windows.Forms.TextBox
		Me.TeKadEidLekt = New System.Windows.Forms.Label
		Me.EsynErg = New System.Windows.Forms.CheckBox
		Me.Find34 = New System.Windows.Forms.PictureBox
		Me.EkadEid2 = New System.Windows.Forms.TextBox
		Me.EkadEidLekt2 = New System.Windows.Forms.Label
		Me.Find1 = New System.Windows.Forms.PictureBox
		Me.EkadEid1 = New System.Windows.Forms.TextBox
		Me.EkadEidLekt1 = New System.Windows.Forms.Label
		Me.WebBr = New AxSHDocVw.AxWebBrowser
		Me.Egdbr = New System.Windows.Forms.CheckBox
		Me.E45 = New System.Windows.Forms.ComboBox
		Me.EsyntFmy = New System.Windows.Forms.TextBox
		Me.Edaskal = New System.Windows.Forms.ComboBox
		Me.Etsmede = New System.Windows.Forms.ComboBox
		Me.Find33 = New System.Windows.Forms.PictureBox
		Me.EapolTyp = New System.Windows.Forms.ComboBox
		Me.Eprosayx = New System.Windows.Forms.ComboBox
		Me.Emee = New System.Windows.Forms.ComboBox
		Me.Eeee = New System.Windows.Forms.ComboBox
		Me.Eepox = New System.Windows.Forms.ComboBox
		Me.EamoibTekm = New System.Windows.Forms.ComboBox
		Me.EeisfTekm = New System.Windows.Forms.ComboBox
		Me.EorioAsf = New System.Windows.Forms.ComboBox
		Me.EyperCalc = New System.Windows.Forms.ComboBox
		Me.EypalOrom = New System.Windows.Forms.ComboBox
		Me.Eekath = New System.Windows.Forms.ComboBox
		Me.Eplhres = New System.Windows.Forms.ComboBox
		Me.Efull = New System.Windows.Forms.ComboBox
		Me.Eweek = New System.Windows.Forms.ComboBox
		Me.Ehours = New System.Windows.Forms.ComboBox
		Me.EyperTekm = New System.Windows.Forms.TextBox
		Me.Find27 = New System.Windows.Forms.PictureBox
		Me.EapolProyp = New System.Windows.Forms.TextBox
		Me.EgenProyp = New System.Windows.Forms.TextBox
		Me.EasfKlash = New System.Windows.Forms.TextBox
		Me.Eamk = New System.Windows.Forms.TextBox
		Me.EeidAsf = New System.Windows.Forms.TextBox
		Me.EasfHm = New System.Windows.Forms.TextBox
		Me.EepidPoso4 = New System.Windows.Forms.TextBox
		Me.Find26 = New System.Windows.Forms.PictureBox
		Me.EepidCod4 = New System.Windows.Forms.TextBox
		Me.EepidPoso3 = New System.Windows.Forms.TextBox
		Me.Find25 = New System.Windows.Forms.PictureBox
		Me.EepidCod3 = New System.Windows.Forms.TextBox
		Me.EepidPoso2 = New System.Windows.Forms.TextBox
		Me.Find24 = New System.Windows.Forms.PictureBox
		Me.EepidCod2 = New System.Windows.Forms.TextBox
		Me.EepidPoso1 = New System.Windows.Forms.TextBox
		Me.Find23 = New System.Windows.Forms.PictureBox
		Me.EepidCod1 = New System.Windows.Forms.TextBox
		Me.EepidPoso0 = New System.Windows.Forms.TextBox
		Me.Find22 = New System.Windows.Forms.PictureBox
		Me.EepidCod0 = New System.Windows.Forms.TextBox
		Me.EtamCod0 = New System.Windows.Forms.TextBox
		Me.Find10 = New System.Windows.Forms.PictureBox
		Me.EariMhtr0 = New System.Windows.Forms.TextBox
		Me.EtamCod1 = New System.Windows.Forms.TextBox
		Me.Find11 = New System.Windows.Forms.PictureBox
		Me.EariMhtr1 = New System.Windows.Forms.TextBox
		Me.EtamCod2 = New System.Windows.Forms.TextBox
		Me.Find12 = New System.Windows.Forms.PictureBox
		Me.EariMhtr2 = New System.Windows.Forms.TextBox
		Me.EtamCod3 = New System.Windows.Forms.TextBox
		Me.Find13 = New System.Windows.Forms.PictureBox
		Me.EariMhtr3 = New System.Windows.Forms.TextBox
		Me.EtamCod4 = New System.Windows.Forms.TextBox
		Me.Find14 = New System.Windows.Forms.PictureBox
		Me.EariMhtr4 = New System.Windows.Forms.TextBox
		Me.EtamCod5 = New System.Windows.Forms.TextBox
		Me.Find15 = New System.Windows.Forms.PictureBox
		Me.EariMhtr5 = New System.Windows.Forms.TextBox
		Me.Find18 = New System.Windows.Forms.PictureBox
		Me.Ekad = New System.Windows.Forms.TextBox
		Me.Find19 = New System.Windows.Forms.PictureBox
		Me.EkadEid0 = New System.Windows.Forms.TextBox
		Me.Lbl125 = New System.Windows.Forms.Label
		Me.Lbl36 = New System.Windows.Forms.Label
		Me.Lbl120 = New System.Windows.Forms.Label
		Me.Lbl106 = New System.Windows.Forms.Label
		Me.Lbl104 = New System.Windows.Forms.Label
		Me.Eklash = New System.Windows.Forms.Label
		Me.EkadEidLekt0 = New System.Windows.Forms.Label
		Me.EepidLekt4 = New System.Windows.Forms.Label
		Me.EepidLekt3 = New System.Windows.Forms.Label
		Me.EepidLekt2 = New System.Windows.Forms.Label
		Me.EepidLekt1 = New System.Windows.Forms.Label
		Me.EepidLekt0 = New System.Windows.Forms.Label
		Me.EtamLekt5 = New System.Windows.Forms.Label
		Me.EtamLekt4 = New System.Windows.Forms.Label
		Me.EtamLekt3 = New System.Windows.Forms.Label
		Me.EtamLekt2 = New System.Windows.Forms.Label
		Me.EtamLekt1 = New System.Windows.Forms.Label
		Me.EtamLekt0 = New System.Windows.Forms.Label
		Me.Lbl97 = New System.Windows.Forms.Label
		Me.Lbl65 = New System.Windows.Forms.Label
		Me.Lbl64 = New System.Windows.Forms.Label
		Me.Lbl63 = New System.Windows.Forms.Label
		Me.Lbl62 = New System.Windows.Forms.Label
		Me.Lbl61 = New System.Windows.Forms.Label
		Me.Lbl60 = New System.Windows.Forms.Label
		Me.Lbl58 = New System.Windows.Forms.Label
		Me.Lbl57 = New System.Windows.Forms.Label
		Me.Lbl56 = New System.Windows.Forms.Label
		Me.Lbl55 = New System.Windows.Forms.Label
		Me.Lbl54 = New System.Windows.Forms.Label
		Me.Lbl53 = New System.Windows.Forms.Label
		Me.Lbl40 = New System.Windows.Forms.Label
		Me.Lbl41 = New System.Windows.Forms.Label
		Me.Lbl44 = New System.Windows.Forms.Label
		Me.Lbl45 = New System.Windows.Forms.Label
		Me.Lbl46 = New System.Windows.Forms.Label
		Me.Lbl47 = New System.Windows.Forms.Label
		Me.Lbl48 = New System.Windows.Forms.Label
		Me.Lbl49 = New System.Windows.Forms.Label
		Me.Lbl50 = New System.Windows.Forms.Label
		Me.Lbl51 = New System.Windows.Forms.Label
		Me.Lbl52 = New System.Windows.Forms.Label
		Me.EidEdoeap = New System.Windows.Forms.TextBox
		Me.ErgTabTabPage3 = New System.Windows.Forms.TabPage
		Me.Eplafon = New System.Windows.Forms.TextBox
		Me.ApodFrm3 = New System.Windows.Forms.GroupBox
		Me.Exora = New System.Windows.Forms.ComboBox
		Me.Lbl130 = New System.Windows.Forms.Label
		Me.Find2 = New System.Windows.Forms.PictureBox
		Me.Eship = New System.Windows.Forms.TextBox
		Me.EshipLekt = New System.Windows.Forms.Label
		Me.Lbl129 = New System.Windows.Forms.Label
		Me.EendProg = New System.Windows.Forms.TextBox
		Me.Cal6 = New System.Windows.Forms.PictureBox
		Me.EstProg = New System.Windows.Forms.TextBox
		Me.Cal5 = New System.Windows.Forms.PictureBox
		Me.Eergo3 = New System.Windows.Forms.TextBox
		Me.Eergz3 = New System.Windows.Forms.TextBox
		Me.Eergo2 = New System.Windows.Forms.TextBox
		Me.Eergz2 = New System.Windows.Forms.TextBox
		Me.Eergo1 = New System.Windows.Forms.TextBox
		Me.Eergz1 = New System.Windows.Forms.TextBox
		Me.Eergo0 = New System.Windows.Forms.TextBox
		Me.Eergz0 = New System.Windows.Forms.TextBox
		Me.Emax = New System.Windows.Forms.TextBox
		Me.Emin = New System.Windows.Forms.TextBox
		Me.EendMhn = New System.Windows.Forms.TextBox
		Me.EstMhn = New System.Windows.Forms.TextBox
		Me.EendEt = New System.Windows.Forms.TextBox
		Me.EstEt = New System.Windows.Forms.TextBox
		Me.EepidAxia = New System.Windows.Forms.TextBox
		Me.Find28 = New System.Windows.Forms.PictureBox
		Me.Eepid = New System.Windows.Forms.TextBox
		Me.Lbl112 = New System.Windows.Forms.Label
		Me.Lbl111 = New System.Windows.Forms.Label
		Me.Lbl110 = New System.Windows.Forms.Label
		Me.Lbl109 = New System.Windows.Forms.Label
		Me.Lbl108 = New System.Windows.Forms.Label
		Me.EepiLekt = New System.Windows.Forms.Label
		Me.Lbl70 = New System.Windows.Forms.Label
		Me.Lbl69 = New System.Windows.Forms.Label
		Me.Lbl68 = New System.Windows.Forms.Label
		Me.Lbl67 = New System.Windows.Forms.Label
		Me.Lbl66 = New System.Windows.Forms.Label
		Me.ErgTabTabPage4 = New System.Windows.Forms.TabPage
		Me.Lbl78 = New System.Windows.Forms.Label
		Me.Lbl79 = New System.Windows.Forms.Label
		Me.Lbl80 = New System.Windows.Forms.Label
		Me.Lbl81 = New System.Windows.Forms.Label
		Me.Lbl82 = New System.Windows.Forms.Label
		Me.Lbl83 = New System.Windows.Forms.Label
		Me.Lbl84 = New System.Windows.Forms.Label
		Me.Lbl71 = New System.Windows.Forms.Label
		Me.EsymbLekt = New System.Windows.Forms.Label
		Me.EsymbEpiLekt0 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt1 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt2 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt3 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt4 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt5 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt6 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt7 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt8 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt9 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt10 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt11 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt12 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt13 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt14 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt15 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt16 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt17 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt18 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt19 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt20 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt21 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt22 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt23 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt24 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt25 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt26 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt27 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt28 = New System.Windows.Forms.Label
		Me.EsymbEpiLekt29 = New System.Windows.Forms.Label
		Me.Lbl100 = New System.Windows.Forms.Label
		Me.Lbl101 = New System.Windows.Forms.Label
		Me.Lbl102 = New System.Windows.Forms.Label
		Me.Lbl103 = New System.Windows.Forms.Label
		Me.EsEpid0 = New System.Windows.Forms.CheckBox
		Me.EsYpol3 = New System.Windows.Forms.CheckBox
		Me.EsEpid3 = New System.Windows.Forms.CheckBox
		Me.EsYpol4 = New System.Windows.Forms.CheckBox
		Me.EsEpid4 = New System.Windows.Forms.CheckBox
		Me.EsYpol5 = New System.Windows.Forms.CheckBox
		Me.Emk = New System.Windows.Forms.TextBox
		Me.Espin = New System.Windows.Forms.TextBox
		Me.Find30 = New System.Windows.Forms.PictureBox
		Me.Escode = New System.Windows.Forms.TextBox
		Me.EsymbStart = New System.Windows.Forms.TextBox
		Me.EactSymb = New System.Windows.Forms.ComboBox
		Me.EkladProyp = New System.Windows.Forms.TextBox
		Me.EsYpol0 = New System.Windows.Forms.CheckBox
		Me.EsEpid1 = New System.Windows.Forms.CheckBox
		Me.EsYpol1 = New System.Windows.Forms.CheckBox
		Me.EsEpid2 = New System.Windows.Forms.CheckBox
		Me.EsYpol2 = New System.Windows.Forms.CheckBox
		Me.EsEpid5 = New System.Windows.Forms.CheckBox
		Me.EsYpol6 = New System.Windows.Forms.CheckBox
		Me.EsEpid6 = New System.Windows.Forms.CheckBox
		Me.EsYpol7 = New System.Windows.Forms.CheckBox
		Me.EsEpid7 = New System.Windows.Forms.CheckBox
		Me.EsYpol8 = New System.Windows.Forms.CheckBox
		Me.EsEpid8 = New System.Windows.Forms.CheckBox
		Me.EsYpol9 = New System.Windows.Forms.CheckBox
		Me.EsEpid9 = New System.Windows.Forms.CheckBox
		Me.EsYpol10 = New System.Windows.Forms.CheckBox
		Me.EsEpid10 = New System.Windows.Forms.CheckBox
		Me.EsYpol11 = New System.Windows.Forms.CheckBox
		Me.EsEpid11 = New System.Windows.Forms.CheckBox
		Me.EsYpol12 = New System.Windows.Forms.CheckBox
		Me.EsEpid12 = New System.Windows.Forms.CheckBox
		Me.EsYpol13 = New System.Windows.Forms.CheckBox
		Me.EsEpid13 = New System.Windows.Forms.CheckBox
		Me.EsYpol14 = New System.Windows.Forms.CheckBox
		Me.EsEpid14 = New System.Windows.Forms.CheckBox
		Me.EsYpol15 = New System.Windows.Forms.CheckBox
		Me.EsEpid15 = New System.Windows.Forms.CheckBox
		Me.EsYpol16 = New System.Windows.Forms.CheckBox
		Me.EsEpid16 = New System.Windows.Forms.CheckBox
		Me.EsYpol17 = New System.Windows.Forms.CheckBox
		Me.EsEpid17 = New System.Windows.Forms.CheckBox
		Me.EsYpol18 = New System.Windows.Forms.CheckBox
		Me.EsEpid18 = New System.Windows.Forms.CheckBox
		Me.EsYpol19 = New System.Windows.Forms.CheckBox
		Me.EsEpid19 = New System.Windows.Forms.CheckBox
		Me.EsYpol20 = New System.Windows.Forms.CheckBox
		Me.EsEpid20 = New System.Windows.Forms.CheckBox
		Me.EsYpol21 = New System.Windows.Forms.CheckBox
		Me.EsEpid21 = New System.Windows.Forms.CheckBox
		Me.EsYpol22 = New System.Windows.Forms.CheckBox
		Me.EsEpid22 = New System.Windows.Forms.CheckBox
		Me.EsYpol23 = New System.Windows.Forms.CheckBox
		Me.EsEpid23 = New System.Windows.Forms.CheckBox
		Me.EsYpol24 = New System.Windows.Forms.CheckBox
		Me.EsEpid24 = New System.Windows.Forms.CheckBox
		Me.EsYpol25 = New System.Windows.Forms.CheckBox
		Me.EsEpid25 = New System.Windows.Forms.CheckBox
		Me.EsYpol26 = New System.Windows.Forms.CheckBox
		Me.EsEpid26 = New System.Windows.Forms.CheckBox
		Me.EsYpol27 = New System.Windows.Forms.CheckBox
		Me.EsEpid27 = New System.Windows.Forms.CheckBox
		Me.EsYpol28 = New System.Windows.Forms.CheckBox
		Me.EsEpid28 = New System.Windows.Forms.CheckBox
		Me.EsYpol29 = New System.Windows.Forms.CheckBox
		Me.EsEpid29 = New System.Windows.Forms.CheckBox
		Me.EsumDays = New System.Windows.Forms.TextBox
		Me.Cal2 = New System.Windows.Forms.PictureBox
		Me.KeimBut = New System.Windows.Forms.Button
		Me.AnalBut = New System.Windows.Forms.Button
		Me.SymbBut = New System.Windows.Forms.Button
		Me.ErgTabTabPage5 = New System.Windows.Forms.TabPage
		Me.EapodType1 = New System.Windows.Forms.ComboBox
		Me.Eperiod16 = New System.Windows.Forms.CheckBox
		Me.EapodType0 = New System.Windows.Forms.ComboBox
		Me.Phour = New System.Windows.Forms.TextBox
		Me.Ptakt11 = New System.Windows.Forms.CheckBox
		Me.Ptakt10 = New System.Windows.Forms.CheckBox
		Me.Ptakt9 = New System.Windows.Forms.CheckBox
		Me.Ptakt8 = New System.Windows.Forms.CheckBox
		Me.Ptakt7 = New System.Windows.Forms.CheckBox
		Me.Ptakt6 = New System.Windows.Forms.CheckBox
		Me.Ptakt5 = New System.Windows.Forms.CheckBox
		Me.Ptakt4 = New System.Windows.Forms.CheckBox
		Me.Ptakt3 = New System.Windows.Forms.CheckBox
		Me.Ptakt2 = New System.Windows.Forms.CheckBox
		Me.Ptakt1 = New System.Windows.Forms.CheckBox
		Me.Ptakt0 = New System.Windows.Forms.CheckBox
		Me.Phmeres = New System.Windows.Forms.TextBox
		Me.Pdays = New System.Windows.Forms.TextBox
		Me.Phours0 = New System.Windows.Forms.TextBox
		Me.Phours1 = New System.Windows.Forms.TextBox
		Me.Phours2 = New System.Windows.Forms.TextBox
		Me.Phours3 = New System.Windows.Forms.TextBox
		Me.Phours4 = New System.Windows.Forms.TextBox
		Me.Phours5 = New System.Windows.Forms.TextBox
		Me.Phours6 = New System.Windows.Forms.TextBox
		Me.Phours7 = New System.Windows.Forms.TextBox
		Me.Phours8 = New System.Windows.Forms.TextBox
		Me.Phours9 = New System.Windows.Forms.TextBox
		Me.Phours10 = New System.Windows.Forms.TextBox
		Me.Phours11 = New System.Windows.Forms.TextBox
		Me.PhoursSyn0 = New System.Windows.Forms.TextBox
		Me.PhoursSyn1 = New System.Windows.Forms.TextBox
		Me.PhoursSyn2 = New System.Windows.Forms.TextBox
		Me.PhoursSyn3 = New System.Windows.Forms.TextBox
		Me.Pperiod11 = New System.Windows.Forms.CheckBox
		Me.Pperiod10 = New System.Windows.Forms.CheckBox
		Me.Pperiod9 = New System.Windows.Forms.CheckBox
		Me.Pperiod8 = New System.Windows.Forms.CheckBox
		Me.Pperiod7 = New System.Windows.Forms.CheckBox
		Me.Pperiod6 = New System.Windows.Forms.CheckBox
		Me.Pperiod5 = New System.Windows.Forms.CheckBox
		Me.Pperiod4 = New System.Windows.Forms.CheckBox
		Me.Pperiod3 = New System.Windows.Forms.CheckBox
		Me.Pperiod2 = New System.Windows.Forms.CheckBox
		Me.Pperiod1 = New System.Windows.Forms.CheckBox
		Me.Eperiod0 = New System.Windows.Forms.CheckBox
		Me.Pperiod0 = New System.Windows.Forms.CheckBox
		Me.Eperiod1 = New System.Windows.Forms.CheckBox
		Me.Eperiod2 = New System.Windows.Forms.CheckBox
		Me.Eperiod3 = New System.Windows.Forms.CheckBox
		Me.Eperiod4 = New System.Windows.Forms.CheckBox
		Me.Eperiod5 = New System.Windows.Forms.CheckBox
		Me.Eperiod6 = New System.Windows.Forms.CheckBox
		Me.Eperiod7 = New System.Windows.Forms.CheckBox
		Me.Eperiod8 = New System.Windows.Forms.CheckBox
		Me.Eperiod9 = New System.Windows.Forms.CheckBox
		Me.Eperiod10 = New System.Windows.Forms.CheckBox
		Me.Eperiod11 = New System.Windows.Forms.CheckBox
		Me.Eperiod12 = New System.Windows.Forms.CheckBox
		Me.Eperiod13 = New System.Windows.Forms.CheckBox
		Me.Eperiod14 = New System.Windows.Forms.CheckBox
		Me.Eperiod15 = New System.Windows.Forms.CheckBox
		Me.EcalcType = New System.Windows.Forms.ComboBox
		Me.Lbl126 = New System.Windows.Forms.Label
		Me.Lbl123 = New System.Windows.Forms.Label
		Me.Lbl99 = New System.Windows.Forms.Label
		Me.Lbl73 = New System.Windows.Forms.Label
		Me.Lbl74 = New System.Windows.Forms.Label
		Me.Lbl75 = New System.Windows.Forms.Label
		Me.Lbl76 = New System.Windows.Forms.Label
		Me.Lbl77 = New System.Windows.Forms.Label
		Me.Lbl85 = New System.Windows.Forms.Label
		Me.Lbl86 = New System.Windows.Forms.Label
		Me.Lbl87 = New System.Windows.Forms.Label
		Me.Lbl88 = New System.Windows.Forms.Label
		Me.Lbl89 = New System.Windows.Forms.Label
		Me.Lbl90 = New System.Windows.Forms.Label
		Me.Lbl91 = New System.Windows.Forms.Label
		Me.Lbl92 = New System.Windows.Forms.Label
		Me.Lbl93 = New System.Windows.Forms.Label
		Me.Lbl96 = New System.Windows.Forms.Label
		Me.Lbl72 = New System.Windows.Forms.Label
		Me.ErgTabTabPage6 = New System.Windows.Forms.TabPage
		Me.Evitae = New System.Windows.Forms.TextBox
		Me.Find31 = New System.Windows.Forms.PictureBox
		Me.Vitae = New System.Windows.Forms.RichTextBox
		Me.Lbl95 = New System.Windows.Forms.Label
		Me.ErgTabTabPage7 = New System.Windows.Forms.TabPage
		Me.Lbl127 = New System.Windows.Forms.Label
		Me.Lbl14 = New System.Windows.Forms.Label
		Me.Grd = New AxMSFlexGridLib.AxMSFlexGrid
		Me.Etos = New System.Windows.Forms.ComboBox
		Me.ErgTabTabPage8 = New System.Windows.Forms.TabPage
		Me.Ekeim = New System.Windows.Forms.RichTextBox
		Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.EapodType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
		Me.EariMhtr = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EcostCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EcostLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.EcostPos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EepidCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EepidLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.EepidPoso = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Eergo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Eergz = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Eperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.EsEpid = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.EsYpol = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Esxolia = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EsymbEpiLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.EtamCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.EtamLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(components)
		Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
		Me.Phours = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.PhoursSyn = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
		Me.Pperiod = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.Ptakt = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(components)
		Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(components)
		CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTab.SuspendLayout()
		Me.ErgTabTabPage0.SuspendLayout()
		CType(Me.Foto, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find29, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage1.SuspendLayout()
		CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find21, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find32, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal7, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage2.SuspendLayout()
		CType(Me.Find35, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find36, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find34, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.WebBr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find33, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find27, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find26, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find25, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find24, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find23, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find22, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage3.SuspendLayout()
		Me.ApodFrm3.SuspendLayout()
		CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find28, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage4.SuspendLayout()
		CType(Me.Find30, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage5.SuspendLayout()
		Me.ErgTabTabPage6.SuspendLayout()
		CType(Me.Find31, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage7.SuspendLayout()
		CType(Me.Grd, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgTabTabPage8.SuspendLayout()
		CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EapodType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EariMhtr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EcostCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EcostLekt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EcostPos, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EepidCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EepidLekt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EepidPoso, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eergo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eergz, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Eperiod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EsEpid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EsYpol, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Esxolia, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EsymbEpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EtamCod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.EtamLekt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Phours, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PhoursSyn, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Pperiod, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Ptakt, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PrtBut
		'
		Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrtBut.Location = New System.Drawing.Point(591, 548)
		Me.PrtBut.Name = "PrtBut"
		Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrtBut.Size = New System.Drawing.Size(82, 22)
		Me.PrtBut.TabIndex = 484
		Me.PrtBut.Text = "Εκτύπωση"
		Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση Οθόνης")
		Me.PrtBut.UseVisualStyleBackColor = False
		'
		'KodBut
		'
		Me.KodBut.BackColor = System.Drawing.SystemColors.Control
		Me.KodBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.KodBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KodBut.Location = New System.Drawing.Point(509, 548)
		Me.KodBut.Name = "KodBut"
		Me.KodBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KodBut.Size = New System.Drawing.Size(82, 22)
		Me.KodBut.TabIndex = 474
		Me.KodBut.Text = "Κωδικός"
		Me.ToolTip1.SetToolTip(Me.KodBut, "Νέος Κωδικός Εργαζόμενου")
		Me.KodBut.UseVisualStyleBackColor = False
		'
		'KathBut
		'
		Me.KathBut.BackColor = System.Drawing.SystemColors.Control
		Me.KathBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.KathBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.KathBut.Location = New System.Drawing.Point(427, 548)
		Me.KathBut.Name = "KathBut"
		Me.KathBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.KathBut.Size = New System.Drawing.Size(82, 22)
		Me.KathBut.TabIndex = 469
		Me.KathBut.Text = "Καθαρά"
		Me.ToolTip1.SetToolTip(Me.KathBut, "Υπολογισμός Καθαρών από Μικτές Αποδοχές")
		Me.KathBut.UseVisualStyleBackColor = False
		'
		'MiktaBut
		'
		Me.MiktaBut.BackColor = System.Drawing.SystemColors.Control
		Me.MiktaBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.MiktaBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MiktaBut.Location = New System.Drawing.Point(345, 548)
		Me.MiktaBut.Name = "MiktaBut"
		Me.MiktaBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MiktaBut.Size = New System.Drawing.Size(82, 22)
		Me.MiktaBut.TabIndex = 278
		Me.MiktaBut.Text = "Μικτά"
		Me.ToolTip1.SetToolTip(Me.MiktaBut, "Υπολογισμός Μικτών Αποδοχών από Καθαρές")
		Me.MiktaBut.UseVisualStyleBackColor = False
		'
		'DanBut
		'
		Me.DanBut.BackColor = System.Drawing.SystemColors.Control
		Me.DanBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.DanBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DanBut.Location = New System.Drawing.Point(263, 548)
		Me.DanBut.Name = "DanBut"
		Me.DanBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DanBut.Size = New System.Drawing.Size(82, 22)
		Me.DanBut.TabIndex = 277
		Me.DanBut.Text = "Δάνεια"
		Me.ToolTip1.SetToolTip(Me.DanBut, "Διαχείριση Δανείων Εργαζόμενου")
		Me.DanBut.UseVisualStyleBackColor = False
		'
		'DatesBut
		'
		Me.DatesBut.BackColor = System.Drawing.SystemColors.Control
		Me.DatesBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.DatesBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DatesBut.Location = New System.Drawing.Point(175, 548)
		Me.DatesBut.Name = "DatesBut"
		Me.DatesBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DatesBut.Size = New System.Drawing.Size(88, 22)
		Me.DatesBut.TabIndex = 276
		Me.DatesBut.Text = "Ημερ/νίες"
		Me.ToolTip1.SetToolTip(Me.DatesBut, "Διαχείριση Ημερομηνιών Πρόσληψης - Αποχώρησης Εργαζόμενου")
		Me.DatesBut.UseVisualStyleBackColor = False
		'
		'ApodBut
		'
		Me.ApodBut.BackColor = System.Drawing.SystemColors.Control
		Me.ApodBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ApodBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ApodBut.Location = New System.Drawing.Point(93, 548)
		Me.ApodBut.Name = "ApodBut"
		Me.ApodBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ApodBut.Size = New System.Drawing.Size(82, 22)
		Me.ApodBut.TabIndex = 275
		Me.ApodBut.Text = "Αποδοχές"
		Me.ToolTip1.SetToolTip(Me.ApodBut, "Διαχείριση Ιστορικού Αποδοχών Εργαζόμενου")
		Me.ApodBut.UseVisualStyleBackColor = False
		'
		'SaveBut
		'
		Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
		Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SaveBut.Location = New System.Drawing.Point(6, 548)
		Me.SaveBut.Name = "SaveBut"
		Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SaveBut.Size = New System.Drawing.Size(88, 22)
		Me.SaveBut.TabIndex = 274
		Me.SaveBut.Text = "Αποδοχή"
		Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας καρτέλα) ή Μεταβολή (καταχώριση υπάρχουσας καρτέλας)")
		Me.SaveBut.UseVisualStyleBackColor = False
		'
		'NextBut
		'
		Me.NextBut.BackColor = System.Drawing.SystemColors.Control
		Me.NextBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.NextBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.NextBut.Location = New System.Drawing.Point(2, 399)
		Me.NextBut.Name = "NextBut"
		Me.NextBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.NextBut.Size = New System.Drawing.Size(95, 22)
		Me.NextBut.TabIndex = 480
		Me.NextBut.Text = "Επόμενος"
		Me.ToolTip1.SetToolTip(Me.NextBut, "Επόμενος Εργαζόμενος")
		Me.NextBut.UseVisualStyleBackColor = False
		'
		'PrevBut
		'
		Me.PrevBut.BackColor = System.Drawing.SystemColors.Control
		Me.PrevBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.PrevBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PrevBut.Location = New System.Drawing.Point(2, 378)
		Me.PrevBut.Name = "PrevBut"
		Me.PrevBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PrevBut.Size = New System.Drawing.Size(95, 22)
		Me.PrevBut.TabIndex = 481
		Me.PrevBut.Text = "Προ/μενος"
		Me.ToolTip1.SetToolTip(Me.PrevBut, "Προηγούμενος Εργαζόμενος")
		Me.PrevBut.UseVisualStyleBackColor = False
		'
		'RestBut
		'
		Me.RestBut.BackColor = System.Drawing.SystemColors.Control
		Me.RestBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.RestBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RestBut.Location = New System.Drawing.Point(2, 357)
		Me.RestBut.Name = "RestBut"
		Me.RestBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RestBut.Size = New System.Drawing.Size(95, 22)
		Me.RestBut.TabIndex = 507
		Me.RestBut.Text = "Ηλεκτ.Στ."
		Me.ToolTip1.SetToolTip(Me.RestBut, "Στοιχέια Ηλεκτρονικής Αποστολής")
		Me.RestBut.UseVisualStyleBackColor = False
		'
		'Command1
		'
		Me.Command1.BackColor = System.Drawing.SystemColors.Control
		Me.Command1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Command1.Location = New System.Drawing.Point(3, 336)
		Me.Command1.Name = "Command1"
		Me.Command1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Command1.Size = New System.Drawing.Size(95, 22)
		Me.Command1.TabIndex = 519
		Me.Command1.Text = "Ε.Α.Π."
		Me.ToolTip1.SetToolTip(Me.Command1, "Στοιχέια Ηλεκτρονικής Αποστολής")
		Me.Command1.UseVisualStyleBackColor = False
		'
		'IntAm
		'
		Me.IntAm.BackColor = System.Drawing.SystemColors.Control
		Me.IntAm.Cursor = System.Windows.Forms.Cursors.Default
		Me.IntAm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.IntAm.Location = New System.Drawing.Point(399, 293)
		Me.IntAm.Name = "IntAm"
		Me.IntAm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.IntAm.Size = New System.Drawing.Size(82, 22)
		Me.IntAm.TabIndex = 518
		Me.IntAm.Text = "ΑΜΑ-ΙΚΑ"
		Me.ToolTip1.SetToolTip(Me.IntAm, "Δυνατότητα αντιγραφής στοιχείων εργαζόμενου από το ΙΚΑ με χρήση του ΑΜΚΑ ή ΑΦΜ")
		Me.IntAm.UseVisualStyleBackColor = False
		'
		'TamBut
		'
		Me.TamBut.BackColor = System.Drawing.SystemColors.Control
		Me.TamBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.TamBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TamBut.Location = New System.Drawing.Point(379, 151)
		Me.TamBut.Name = "TamBut"
		Me.TamBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TamBut.Size = New System.Drawing.Size(94, 24)
		Me.TamBut.TabIndex = 478
		Me.TamBut.Text = "Προσθ.Ταμ"
		Me.ToolTip1.SetToolTip(Me.TamBut, "Εισαγωγή (καταχώριση νέας καρτέλα) ή Μεταβολή (καταχώριση υπάρχουσας καρτέλας)")
		Me.TamBut.UseVisualStyleBackColor = False
		'
		'HlpImg
		'
		Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
		Me.HlpImg.Location = New System.Drawing.Point(867, 503)
		Me.HlpImg.Name = "HlpImg"
		Me.HlpImg.Size = New System.Drawing.Size(24, 24)
		Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.HlpImg.TabIndex = 485
		Me.HlpImg.TabStop = False
		Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
		'
		'Tmr
		'
		Me.Tmr.Interval = 1
		'
		'ExitBut
		'
		Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
		Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
		Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ExitBut.Location = New System.Drawing.Point(673, 548)
		Me.ExitBut.Name = "ExitBut"
		Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ExitBut.Size = New System.Drawing.Size(82, 22)
		Me.ExitBut.TabIndex = 279
		Me.ExitBut.Text = "Έξοδος"
		Me.ExitBut.UseVisualStyleBackColor = False
		'
		'ErgTab
		'
		Me.ErgTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage0)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage1)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage2)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage3)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage4)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage5)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage6)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage7)
		Me.ErgTab.Controls.Add(Me.ErgTabTabPage8)
		Me.ErgTab.ItemSize = New System.Drawing.Size(42, 18)
		Me.ErgTab.Location = New System.Drawing.Point(3, 4)
		Me.ErgTab.Name = "ErgTab"
		Me.ErgTab.SelectedIndex = 1
		Me.ErgTab.Size = New System.Drawing.Size(892, 543)
		Me.ErgTab.TabIndex = 545
		Me.ErgTab.TabStop = False
		'
		'ErgTabTabPage0
		'
		Me.ErgTabTabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.ErgTabTabPage0.Controls.Add(Me.EergTyp)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl128)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl17)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl16)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl13)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl12)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl11)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl10)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl9)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl8)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl7)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl6)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl5)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl4)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl3)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl2)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl1)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl0)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl32)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl33)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl34)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl35)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl37)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl38)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl39)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl42)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl94)
		Me.ErgTabTabPage0.Controls.Add(Me.Foto)
		Me.ErgTabTabPage0.Controls.Add(Me.Cepon)
		Me.ErgTabTabPage0.Controls.Add(Me.EepagLekt)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl107)
		Me.ErgTabTabPage0.Controls.Add(Me.Lbl15)
		Me.ErgTabTabPage0.Controls.Add(Me.Egenos)
		Me.ErgTabTabPage0.Controls.Add(Me.EoikoKat)
		Me.ErgTabTabPage0.Controls.Add(Me.Find0)
		Me.ErgTabTabPage0.Controls.Add(Me.Cal0)
		Me.ErgTabTabPage0.Controls.Add(Me.EhmGenDt)
		Me.ErgTabTabPage0.Controls.Add(Me.Ethl2)
		Me.ErgTabTabPage0.Controls.Add(Me.Ethl1)
		Me.ErgTabTabPage0.Controls.Add(Me.Etk)
		Me.ErgTabTabPage0.Controls.Add(Me.Epolh)
		Me.ErgTabTabPage0.Controls.Add(Me.Earith)
		Me.ErgTabTabPage0.Controls.Add(Me.Eodos)
		Me.ErgTabTabPage0.Controls.Add(Me.EtoposGen)
		Me.ErgTabTabPage0.Controls.Add(Me.Etaft)
		Me.ErgTabTabPage0.Controls.Add(Me.EonomMht)
		Me.ErgTabTabPage0.Controls.Add(Me.EonomPat)
		Me.ErgTabTabPage0.Controls.Add(Me.EeponPat)
		Me.ErgTabTabPage0.Controls.Add(Me.EeponMht)
		Me.ErgTabTabPage0.Controls.Add(Me.Eonoma)
		Me.ErgTabTabPage0.Controls.Add(Me.Eepon)
		Me.ErgTabTabPage0.Controls.Add(Me.Ecode)
		Me.ErgTabTabPage0.Controls.Add(Me.Ccode)
		Me.ErgTabTabPage0.Controls.Add(Me.Eafm)
		Me.ErgTabTabPage0.Controls.Add(Me.Edoy)
		Me.ErgTabTabPage0.Controls.Add(Me.Etekna)
		Me.ErgTabTabPage0.Controls.Add(Me.Echild)
		Me.ErgTabTabPage0.Controls.Add(Me.EaaOaed)
		Me.ErgTabTabPage0.Controls.Add(Me.EaaAnhl)
		Me.ErgTabTabPage0.Controls.Add(Me.EaaAlod)
		Me.ErgTabTabPage0.Controls.Add(Me.Eepag)
		Me.ErgTabTabPage0.Controls.Add(Me.Find20)
		Me.ErgTabTabPage0.Controls.Add(Me.Efoto)
		Me.ErgTabTabPage0.Controls.Add(Me.Find29)
		Me.ErgTabTabPage0.Controls.Add(Me.Cal3)
		Me.ErgTabTabPage0.Controls.Add(Me.NextBut)
		Me.ErgTabTabPage0.Controls.Add(Me.PrevBut)
		Me.InitializeComponentPart2()
		Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub
#End Region
End Class
