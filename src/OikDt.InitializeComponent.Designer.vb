Partial Class OikDt
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OikDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ReCalcBut = New System.Windows.Forms.Button
        Me.SaveBut = New System.Windows.Forms.Button
        Me.DelBut = New System.Windows.Forms.Button
        Me.HlpImg = New System.Windows.Forms.PictureBox
        Me.OresBut = New System.Windows.Forms.Button
        Me.PrtSymb = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.OikTab = New System.Windows.Forms.TabControl
        Me.OikTabTabPage0 = New System.Windows.Forms.TabPage
        Me.Lbl28 = New System.Windows.Forms.Label
        Me.Lbl30 = New System.Windows.Forms.Label
        Me.Lbl143 = New System.Windows.Forms.Label
        Me.OepidLekt1 = New System.Windows.Forms.Label
        Me.OepidLekt0 = New System.Windows.Forms.Label
        Me.EonomPat = New System.Windows.Forms.Label
        Me.Eonoma = New System.Windows.Forms.Label
        Me.Eepon = New System.Windows.Forms.Label
        Me.Cepon = New System.Windows.Forms.Label
        Me.Lbl27 = New System.Windows.Forms.Label
        Me.Lbl24 = New System.Windows.Forms.Label
        Me.Lbl21 = New System.Windows.Forms.Label
        Me.Lbl18 = New System.Windows.Forms.Label
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl74 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl14 = New System.Windows.Forms.Label
        Me.Pper = New System.Windows.Forms.Label
        Me.Jper = New System.Windows.Forms.Label
        Me.Lbl49 = New System.Windows.Forms.Label
        Me.Oepidoma = New System.Windows.Forms.TextBox
        Me.Cal11 = New System.Windows.Forms.PictureBox
        Me.Cal10 = New System.Windows.Forms.PictureBox
        Me.Cal9 = New System.Windows.Forms.PictureBox
        Me.Cal8 = New System.Windows.Forms.PictureBox
        Me.OdtAsth0 = New System.Windows.Forms.TextBox
        Me.OasthDt0 = New System.Windows.Forms.TextBox
        Me.OasthDt1 = New System.Windows.Forms.TextBox
        Me.OflAsth0 = New System.Windows.Forms.CheckBox
        Me.OprAsth0 = New System.Windows.Forms.TextBox
        Me.OprAsth1 = New System.Windows.Forms.TextBox
        Me.OflAsth1 = New System.Windows.Forms.CheckBox
        Me.OasthDt2 = New System.Windows.Forms.TextBox
        Me.OasthDt3 = New System.Windows.Forms.TextBox
        Me.OdtAsth1 = New System.Windows.Forms.TextBox
        Me.Otakt9 = New System.Windows.Forms.CheckBox
        Me.Otakt8 = New System.Windows.Forms.CheckBox
        Me.Cal7 = New System.Windows.Forms.PictureBox
        Me.Cal6 = New System.Windows.Forms.PictureBox
        Me.Cal5 = New System.Windows.Forms.PictureBox
        Me.Cal4 = New System.Windows.Forms.PictureBox
        Me.Cal3 = New System.Windows.Forms.PictureBox
        Me.Cal2 = New System.Windows.Forms.PictureBox
        Me.Cal1 = New System.Windows.Forms.PictureBox
        Me.Cal0 = New System.Windows.Forms.PictureBox
        Me.Olockrec = New System.Windows.Forms.ComboBox
        Me.Otakt10 = New System.Windows.Forms.CheckBox
        Me.OanEndEt = New System.Windows.Forms.TextBox
        Me.OanEndMon = New System.Windows.Forms.TextBox
        Me.OanStEt = New System.Windows.Forms.TextBox
        Me.OanStMon = New System.Windows.Forms.TextBox
        Me.Oanadrom = New System.Windows.Forms.TextBox
        Me.Odiast7 = New System.Windows.Forms.TextBox
        Me.Odiast6 = New System.Windows.Forms.TextBox
        Me.Odiast5 = New System.Windows.Forms.TextBox
        Me.Odiast4 = New System.Windows.Forms.TextBox
        Me.Odiast3 = New System.Windows.Forms.TextBox
        Me.Odiast2 = New System.Windows.Forms.TextBox
        Me.Odiast1 = New System.Windows.Forms.TextBox
        Me.Odiast0 = New System.Windows.Forms.TextBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.OepidAxia1 = New System.Windows.Forms.TextBox
        Me.OepidCod1 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.OepidAxia0 = New System.Windows.Forms.TextBox
        Me.OepidCod0 = New System.Windows.Forms.TextBox
        Me.Okyriak0 = New System.Windows.Forms.TextBox
        Me.Ohours7 = New System.Windows.Forms.TextBox
        Me.Ohours6 = New System.Windows.Forms.TextBox
        Me.Ohours5 = New System.Windows.Forms.TextBox
        Me.Ohours4 = New System.Windows.Forms.TextBox
        Me.Ohours3 = New System.Windows.Forms.TextBox
        Me.Ohours2 = New System.Windows.Forms.TextBox
        Me.Ohours1 = New System.Windows.Forms.TextBox
        Me.Ohours0 = New System.Windows.Forms.TextBox
        Me.Odays = New System.Windows.Forms.TextBox
        Me.Ohmeres4 = New System.Windows.Forms.TextBox
        Me.Otakt0 = New System.Windows.Forms.CheckBox
        Me.Otakt1 = New System.Windows.Forms.CheckBox
        Me.Otakt2 = New System.Windows.Forms.CheckBox
        Me.Otakt3 = New System.Windows.Forms.CheckBox
        Me.Otakt4 = New System.Windows.Forms.CheckBox
        Me.Otakt5 = New System.Windows.Forms.CheckBox
        Me.Otakt6 = New System.Windows.Forms.CheckBox
        Me.Otakt7 = New System.Windows.Forms.CheckBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Ecode = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Omonth = New System.Windows.Forms.TextBox
        Me.Oetos = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Ccode = New System.Windows.Forms.TextBox
        Me.Pcode = New System.Windows.Forms.TextBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.Jcode = New System.Windows.Forms.TextBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.Ohmeres0 = New System.Windows.Forms.TextBox
        Me.Ohmeres1 = New System.Windows.Forms.TextBox
        Me.Ohmeres2 = New System.Windows.Forms.TextBox
        Me.Ohmeres3 = New System.Windows.Forms.TextBox
        Me.Oapol0 = New System.Windows.Forms.TextBox
        Me.Okyriak1 = New System.Windows.Forms.TextBox
        Me.Oapol1 = New System.Windows.Forms.TextBox
        Me.Okyriak2 = New System.Windows.Forms.TextBox
        Me.Oapol2 = New System.Windows.Forms.TextBox
        Me.Okyriak3 = New System.Windows.Forms.TextBox
        Me.Oapol3 = New System.Windows.Forms.TextBox
        Me.Oapod = New System.Windows.Forms.ComboBox
        Me.Oprokat0 = New System.Windows.Forms.TextBox
        Me.Oprokat1 = New System.Windows.Forms.TextBox
        Me.Oprokat2 = New System.Windows.Forms.TextBox
        Me.Oprokat3 = New System.Windows.Forms.TextBox
        Me.Oprtpro0 = New System.Windows.Forms.CheckBox
        Me.Oprtpro1 = New System.Windows.Forms.CheckBox
        Me.Oprtpro2 = New System.Windows.Forms.CheckBox
        Me.Oprtpro3 = New System.Windows.Forms.CheckBox
        Me.OikTabTabPage1 = New System.Windows.Forms.TabPage
        Me.Osfmy = New System.Windows.Forms.Label
        Me.OtamLekt1 = New System.Windows.Forms.Label
        Me.OtamLekt0 = New System.Windows.Forms.Label
        Me.OergodAx_1 = New System.Windows.Forms.Label
        Me.OergazAx_1 = New System.Windows.Forms.Label
        Me.OergodAx0 = New System.Windows.Forms.Label
        Me.OergazAx0 = New System.Windows.Forms.Label
        Me.Lbl55 = New System.Windows.Forms.Label
        Me.Lbl54 = New System.Windows.Forms.Label
        Me.Lbl53 = New System.Windows.Forms.Label
        Me.Lbl51 = New System.Windows.Forms.Label
        Me.Lbl50 = New System.Windows.Forms.Label
        Me.Lbl34 = New System.Windows.Forms.Label
        Me.Lbl47 = New System.Windows.Forms.Label
        Me.Lbl46 = New System.Windows.Forms.Label
        Me.Lbl45 = New System.Windows.Forms.Label
        Me.Lbl44 = New System.Windows.Forms.Label
        Me.Lbl43 = New System.Windows.Forms.Label
        Me.Lbl42 = New System.Windows.Forms.Label
        Me.Lbl41 = New System.Windows.Forms.Label
        Me.Lbl40 = New System.Windows.Forms.Label
        Me.Lbl35 = New System.Windows.Forms.Label
        Me.Lbl201 = New System.Windows.Forms.Label
        Me.Ofmy1 = New System.Windows.Forms.TextBox
        Me.Ofmy0 = New System.Windows.Forms.TextBox
        Me.OergodOga = New System.Windows.Forms.TextBox
        Me.OergazOga = New System.Windows.Forms.TextBox
        Me.OergodXart = New System.Windows.Forms.TextBox
        Me.OergazXart = New System.Windows.Forms.TextBox
        Me.Oaxia3 = New System.Windows.Forms.TextBox
        Me.OergodAx21 = New System.Windows.Forms.TextBox
        Me.OergodAx11 = New System.Windows.Forms.TextBox
        Me.OergazAx21 = New System.Windows.Forms.TextBox
        Me.OergazAx11 = New System.Windows.Forms.TextBox
        Me.OergodAx20 = New System.Windows.Forms.TextBox
        Me.OergodAx10 = New System.Windows.Forms.TextBox
        Me.OergazAx20 = New System.Windows.Forms.TextBox
        Me.OergazAx10 = New System.Windows.Forms.TextBox
        Me.Oaxia7 = New System.Windows.Forms.TextBox
        Me.Oaxia6 = New System.Windows.Forms.TextBox
        Me.Oaxia5 = New System.Windows.Forms.TextBox
        Me.Oaxia4 = New System.Windows.Forms.TextBox
        Me.Oaxia_3 = New System.Windows.Forms.TextBox
        Me.Oaxia2 = New System.Windows.Forms.TextBox
        Me.Oaxia1 = New System.Windows.Forms.TextBox
        Me.Oaxia0 = New System.Windows.Forms.TextBox
        Me.Omisthos = New System.Windows.Forms.TextBox
        Me.OeisfAll = New System.Windows.Forms.TextBox
        Me.OikTabTabPage2 = New System.Windows.Forms.TabPage
        Me.TaktBut = New System.Windows.Forms.Button
        Me.AsthBut = New System.Windows.Forms.Button
        Me.Oscode = New System.Windows.Forms.TextBox
        Me.Ospin = New System.Windows.Forms.TextBox
        Me.Osposo0 = New System.Windows.Forms.TextBox
        Me.Osposo1 = New System.Windows.Forms.TextBox
        Me.Osposo2 = New System.Windows.Forms.TextBox
        Me.Osposo3 = New System.Windows.Forms.TextBox
        Me.Osposo4 = New System.Windows.Forms.TextBox
        Me.Osposo5 = New System.Windows.Forms.TextBox
        Me.Osposo6 = New System.Windows.Forms.TextBox
        Me.Osposo8 = New System.Windows.Forms.TextBox
        Me.Osposo10 = New System.Windows.Forms.TextBox
        Me.Osposo11 = New System.Windows.Forms.TextBox
        Me.Osposo12 = New System.Windows.Forms.TextBox
        Me.Osposo13 = New System.Windows.Forms.TextBox
        Me.Osposo14 = New System.Windows.Forms.TextBox
        Me.Osposo15 = New System.Windows.Forms.TextBox
        Me.Osposo16 = New System.Windows.Forms.TextBox
        Me.Osposo17 = New System.Windows.Forms.TextBox
        Me.Osposo18 = New System.Windows.Forms.TextBox
        Me.Osposo19 = New System.Windows.Forms.TextBox
        Me.Osposo20 = New System.Windows.Forms.TextBox
        Me.Osposo21 = New System.Windows.Forms.TextBox
        Me.Osposo22 = New System.Windows.Forms.TextBox
        Me.Osposo23 = New System.Windows.Forms.TextBox
        Me.Osposo24 = New System.Windows.Forms.TextBox
        Me.Osposo25 = New System.Windows.Forms.TextBox
        Me.Osposo26 = New System.Windows.Forms.TextBox
        Me.Osposo27 = New System.Windows.Forms.TextBox
        Me.Osposo28 = New System.Windows.Forms.TextBox
        Me.Osposo29 = New System.Windows.Forms.TextBox
        Me.Osmon = New System.Windows.Forms.TextBox
        Me.Osetos = New System.Windows.Forms.TextBox
        Me.Osposo9 = New System.Windows.Forms.TextBox
        Me.Osposo7 = New System.Windows.Forms.TextBox
        Me.Lbl58 = New System.Windows.Forms.Label
        Me.Lbl59 = New System.Windows.Forms.Label
        Me.Lbl64 = New System.Windows.Forms.Label
        Me.OsymbLekt = New System.Windows.Forms.Label
        Me.OsymbEpiLekt14 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt13 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt12 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt11 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt10 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt9 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt8 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt7 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt6 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt5 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt4 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt3 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt2 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt1 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt0 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt29 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt28 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt27 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt26 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt25 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt24 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt23 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt22 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt21 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt20 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt19 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt18 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt17 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt16 = New System.Windows.Forms.Label
        Me.OsymbEpiLekt15 = New System.Windows.Forms.Label
        Me.OikTabTabPage3 = New System.Windows.Forms.TabPage
        Me.Lbl191 = New System.Windows.Forms.Label
        Me.Lbl117 = New System.Windows.Forms.Label
        Me.Lbl116 = New System.Windows.Forms.Label
        Me.Lbl111 = New System.Windows.Forms.Label
        Me.Lbl110 = New System.Windows.Forms.Label
        Me.Lbl109 = New System.Windows.Forms.Label
        Me.Lbl107 = New System.Windows.Forms.Label
        Me.Lbl106 = New System.Windows.Forms.Label
        Me.Lbl105 = New System.Windows.Forms.Label
        Me.Lbl103 = New System.Windows.Forms.Label
        Me.Lbl15 = New System.Windows.Forms.Label
        Me.Lbl16 = New System.Windows.Forms.Label
        Me.Lbl17 = New System.Windows.Forms.Label
        Me.Lbl20 = New System.Windows.Forms.Label
        Me.Lbl22 = New System.Windows.Forms.Label
        Me.Lbl23 = New System.Windows.Forms.Label
        Me.Lbl25 = New System.Windows.Forms.Label
        Me.Lbl26 = New System.Windows.Forms.Label
        Me.Lbl29 = New System.Windows.Forms.Label
        Me.Lbl31 = New System.Windows.Forms.Label
        Me.Lbl32 = New System.Windows.Forms.Label
        Me.Lbl33 = New System.Windows.Forms.Label
        Me.Lbl36 = New System.Windows.Forms.Label
        Me.Lbl37 = New System.Windows.Forms.Label
        Me.Lbl38 = New System.Windows.Forms.Label
        Me.Lbl39 = New System.Windows.Forms.Label
        Me.Lbl48 = New System.Windows.Forms.Label
        Me.Lbl56 = New System.Windows.Forms.Label
        Me.Lbl57 = New System.Windows.Forms.Label
        Me.Lbl60 = New System.Windows.Forms.Label
        Me.OkadEidLekt = New System.Windows.Forms.Label
        Me.Lbl115 = New System.Windows.Forms.Label
        Me.Lbl19 = New System.Windows.Forms.Label
        Me.Lbl52 = New System.Windows.Forms.Label
        Me.Lbl61 = New System.Windows.Forms.Label
        Me.AikaPer0 = New System.Windows.Forms.Label
        Me.AikaPer1 = New System.Windows.Forms.Label
        Me.AikaPer2 = New System.Windows.Forms.Label
        Me.OlockApd = New System.Windows.Forms.ComboBox
        Me.Cal15 = New System.Windows.Forms.PictureBox
        Me.Cal12 = New System.Windows.Forms.PictureBox
        Me.Aeos0 = New System.Windows.Forms.TextBox
        Me.Aapo0 = New System.Windows.Forms.TextBox
        Me.AergodAx0 = New System.Windows.Forms.TextBox
        Me.AergazAx0 = New System.Windows.Forms.TextBox
        Me.Aapod0 = New System.Windows.Forms.TextBox
        Me.Apaket0 = New System.Windows.Forms.TextBox
        Me.Ahmer0 = New System.Windows.Forms.TextBox
        Me.Adays0 = New System.Windows.Forms.TextBox
        Me.ApdType0 = New System.Windows.Forms.ComboBox
        Me.NextApd = New System.Windows.Forms.Button
        Me.PrevApd = New System.Windows.Forms.Button
        Me.ApdType1 = New System.Windows.Forms.ComboBox
        Me.Adays1 = New System.Windows.Forms.TextBox
        Me.Ahmer1 = New System.Windows.Forms.TextBox
        Me.Apaket1 = New System.Windows.Forms.TextBox
        Me.Aapod1 = New System.Windows.Forms.TextBox
        Me.AergazAx1 = New System.Windows.Forms.TextBox
        Me.AergodAx1 = New System.Windows.Forms.TextBox
        Me.Aapo1 = New System.Windows.Forms.TextBox
        Me.Aeos1 = New System.Windows.Forms.TextBox
        Me.Cal13 = New System.Windows.Forms.PictureBox
        Me.Cal16 = New System.Windows.Forms.PictureBox
        Me.ApdType2 = New System.Windows.Forms.ComboBox
        Me.Adays2 = New System.Windows.Forms.TextBox
        Me.Ahmer2 = New System.Windows.Forms.TextBox
        Me.Apaket2 = New System.Windows.Forms.TextBox
        Me.Aapod2 = New System.Windows.Forms.TextBox
        Me.AergazAx2 = New System.Windows.Forms.TextBox
        Me.AergodAx2 = New System.Windows.Forms.TextBox
        Me.Aapo2 = New System.Windows.Forms.TextBox
        Me.Cal14 = New System.Windows.Forms.PictureBox
        Me.Cal17 = New System.Windows.Forms.PictureBox
        Me.Aeos2 = New System.Windows.Forms.TextBox
        Me.Otriet = New System.Windows.Forms.TextBox
        Me.Oeidasf = New System.Windows.Forms.TextBox
        Me.OkadEid = New System.Windows.Forms.TextBox
        Me.Okad = New System.Windows.Forms.TextBox
        Me.Aika0 = New System.Windows.Forms.TextBox
        Me.Find7 = New System.Windows.Forms.PictureBox
        Me.Aika1 = New System.Windows.Forms.TextBox
        Me.Find8 = New System.Windows.Forms.PictureBox
        Me.Aika2 = New System.Windows.Forms.TextBox
        Me.Find9 = New System.Windows.Forms.PictureBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Lbl144 = New System.Windows.Forms.Label
        Me.Lbl145 = New System.Windows.Forms.Label
        Me.Lbl146 = New System.Windows.Forms.Label
        Me.Oplhroteo = New System.Windows.Forms.Label
        Me.Oapodoxes = New System.Windows.Forms.Label
        Me.Okrathseis = New System.Windows.Forms.Label
        Me.Aapo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aapod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Adays = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aeos = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.AergazAx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.AergodAx = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ahmer = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Aika = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.AikaPer = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Apaket = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.ApdType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Cal = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Oapol = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OasthDt = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oaxia = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Odiast = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OdtAsth = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OepidAxia = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OepidCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OepidLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OergazAx = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OergazAx1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OergazAx2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OergodAx = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.OergodAx1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OergodAx2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OflAsth = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Ofmy = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ohmeres = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Ohours = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Okyriak = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OprAsth = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oprokat = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Oprtpro = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Osposo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.OsymbEpiLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Otakt = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.OtamLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        CType(Me.HlpImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OikTab.SuspendLayout()
        Me.OikTabTabPage0.SuspendLayout()
        CType(Me.Cal11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OikTabTabPage1.SuspendLayout()
        Me.OikTabTabPage2.SuspendLayout()
        Me.OikTabTabPage3.SuspendLayout()
        CType(Me.Cal15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aapo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aapod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aeos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AergazAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AergodAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ahmer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Aika, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AikaPer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Apaket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApdType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oapol, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OasthDt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oaxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Odiast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OdtAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OepidAxia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OepidCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OepidLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergazAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergazAx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergazAx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergodAx, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergodAx1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OergodAx2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OflAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ofmy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ohmeres, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ohours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Okyriak, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OprAsth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oprokat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Oprtpro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Osposo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OsymbEpiLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Otakt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtamLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ReCalcBut
        '
        Me.ReCalcBut.BackColor = System.Drawing.SystemColors.Control
        Me.ReCalcBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReCalcBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReCalcBut.Location = New System.Drawing.Point(3, 385)
        Me.ReCalcBut.Name = "ReCalcBut"
        Me.ReCalcBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReCalcBut.Size = New System.Drawing.Size(88, 22)
        Me.ReCalcBut.TabIndex = 326
        Me.ReCalcBut.Text = "Επαν/σμος"
        Me.ToolTip1.SetToolTip(Me.ReCalcBut, "Επανυπολογισμός των αποτελεσμάτων")
        Me.ReCalcBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(4, 436)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 174
        Me.SaveBut.Text = "Εισαγωγή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέας κίνησης) ή Μεταβολή (καταχώριση υπάρχουσας κίνησης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.Enabled = False
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(89, 436)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(82, 22)
        Me.DelBut.TabIndex = 172
        Me.DelBut.Text = "Διαγραφή"
        Me.ToolTip1.SetToolTip(Me.DelBut, "Διαγραφή της τρέχουσας κίνησης")
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'HlpImg
        '
        Me.HlpImg.Cursor = System.Windows.Forms.Cursors.Default
        Me.HlpImg.Image = CType(resources.GetObject("HlpImg.Image"), System.Drawing.Image)
        Me.HlpImg.Location = New System.Drawing.Point(920, 435)
        Me.HlpImg.Name = "HlpImg"
        Me.HlpImg.Size = New System.Drawing.Size(24, 24)
        Me.HlpImg.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HlpImg.TabIndex = 332
        Me.HlpImg.TabStop = False
        Me.ToolTip1.SetToolTip(Me.HlpImg, "Βοήθεια")
        '
        'OresBut
        '
        Me.OresBut.BackColor = System.Drawing.SystemColors.Control
        Me.OresBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.OresBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OresBut.Location = New System.Drawing.Point(6, 382)
        Me.OresBut.Name = "OresBut"
        Me.OresBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OresBut.Size = New System.Drawing.Size(88, 22)
        Me.OresBut.TabIndex = 330
        Me.OresBut.Text = "Ωράριο"
        Me.ToolTip1.SetToolTip(Me.OresBut, "Επιλογή Ημερών Εργασίας")
        Me.OresBut.UseVisualStyleBackColor = False
        '
        'PrtSymb
        '
        Me.PrtSymb.BackColor = System.Drawing.SystemColors.Control
        Me.PrtSymb.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtSymb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtSymb.Location = New System.Drawing.Point(95, 382)
        Me.PrtSymb.Name = "PrtSymb"
        Me.PrtSymb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtSymb.Size = New System.Drawing.Size(88, 22)
        Me.PrtSymb.TabIndex = 331
        Me.PrtSymb.Text = "Σύμβαση"
        Me.ToolTip1.SetToolTip(Me.PrtSymb, "Εκτύπωση Συμβασης Εργασίας")
        Me.PrtSymb.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(173, 436)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 331
        Me.PrtBut.Text = "Εκτύπωση"
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'OikTab
        '
        Me.OikTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.OikTab.Controls.Add(Me.OikTabTabPage0)
        Me.OikTab.Controls.Add(Me.OikTabTabPage1)
        Me.OikTab.Controls.Add(Me.OikTabTabPage2)
        Me.OikTab.Controls.Add(Me.OikTabTabPage3)
        Me.OikTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.OikTab.Location = New System.Drawing.Point(3, 4)
        Me.OikTab.Name = "OikTab"
        Me.OikTab.SelectedIndex = 0
        Me.OikTab.Size = New System.Drawing.Size(960, 430)
        Me.OikTab.TabIndex = 181
        '
        'OikTabTabPage0
        '
        Me.OikTabTabPage0.Controls.Add(Me.PrtSymb)
        Me.OikTabTabPage0.Controls.Add(Me.OresBut)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl28)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl30)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl143)
        Me.OikTabTabPage0.Controls.Add(Me.OepidLekt1)
        Me.OikTabTabPage0.Controls.Add(Me.OepidLekt0)
        Me.OikTabTabPage0.Controls.Add(Me.EonomPat)
        Me.OikTabTabPage0.Controls.Add(Me.Eonoma)
        Me.OikTabTabPage0.Controls.Add(Me.Eepon)
        Me.OikTabTabPage0.Controls.Add(Me.Cepon)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl27)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl24)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl21)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl18)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl12)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl11)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl10)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl9)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl8)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl7)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl6)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl5)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl74)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl4)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl2)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl1)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl0)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl13)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl3)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl14)
        Me.OikTabTabPage0.Controls.Add(Me.Pper)
        Me.OikTabTabPage0.Controls.Add(Me.Jper)
        Me.OikTabTabPage0.Controls.Add(Me.Lbl49)
        Me.OikTabTabPage0.Controls.Add(Me.Oepidoma)
        Me.OikTabTabPage0.Controls.Add(Me.Cal11)
        Me.OikTabTabPage0.Controls.Add(Me.Cal10)
        Me.OikTabTabPage0.Controls.Add(Me.Cal9)
        Me.OikTabTabPage0.Controls.Add(Me.Cal8)
        Me.OikTabTabPage0.Controls.Add(Me.OdtAsth0)
        Me.OikTabTabPage0.Controls.Add(Me.OasthDt0)
        Me.OikTabTabPage0.Controls.Add(Me.OasthDt1)
        Me.OikTabTabPage0.Controls.Add(Me.OflAsth0)
        Me.OikTabTabPage0.Controls.Add(Me.OprAsth0)
        Me.OikTabTabPage0.Controls.Add(Me.OprAsth1)
        Me.OikTabTabPage0.Controls.Add(Me.OflAsth1)
        Me.OikTabTabPage0.Controls.Add(Me.OasthDt2)
        Me.OikTabTabPage0.Controls.Add(Me.OasthDt3)
        Me.OikTabTabPage0.Controls.Add(Me.OdtAsth1)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt9)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt8)
        Me.OikTabTabPage0.Controls.Add(Me.Cal7)
        Me.OikTabTabPage0.Controls.Add(Me.Cal6)
        Me.OikTabTabPage0.Controls.Add(Me.Cal5)
        Me.OikTabTabPage0.Controls.Add(Me.Cal4)
        Me.OikTabTabPage0.Controls.Add(Me.Cal3)
        Me.OikTabTabPage0.Controls.Add(Me.Cal2)
        Me.OikTabTabPage0.Controls.Add(Me.Cal1)
        Me.OikTabTabPage0.Controls.Add(Me.Cal0)
        Me.OikTabTabPage0.Controls.Add(Me.Olockrec)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt10)
        Me.OikTabTabPage0.Controls.Add(Me.OanEndEt)
        Me.OikTabTabPage0.Controls.Add(Me.OanEndMon)
        Me.OikTabTabPage0.Controls.Add(Me.OanStEt)
        Me.OikTabTabPage0.Controls.Add(Me.OanStMon)
        Me.OikTabTabPage0.Controls.Add(Me.Oanadrom)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast7)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast6)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast5)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast4)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast3)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast2)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast1)
        Me.OikTabTabPage0.Controls.Add(Me.Odiast0)
        Me.OikTabTabPage0.Controls.Add(Me.Find4)
        Me.OikTabTabPage0.Controls.Add(Me.OepidAxia1)
        Me.OikTabTabPage0.Controls.Add(Me.OepidCod1)
        Me.OikTabTabPage0.Controls.Add(Me.Find3)
        Me.OikTabTabPage0.Controls.Add(Me.OepidAxia0)
        Me.OikTabTabPage0.Controls.Add(Me.OepidCod0)
        Me.OikTabTabPage0.Controls.Add(Me.Okyriak0)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours7)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours6)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours5)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours4)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours3)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours2)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours1)
        Me.OikTabTabPage0.Controls.Add(Me.Ohours0)
        Me.OikTabTabPage0.Controls.Add(Me.Odays)
        Me.OikTabTabPage0.Controls.Add(Me.Ohmeres4)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt0)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt1)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt2)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt3)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt4)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt5)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt6)
        Me.OikTabTabPage0.Controls.Add(Me.Otakt7)
        Me.OikTabTabPage0.Controls.Add(Me.Find2)
        Me.OikTabTabPage0.Controls.Add(Me.Ecode)
        Me.OikTabTabPage0.Controls.Add(Me.Find1)
        Me.OikTabTabPage0.Controls.Add(Me.Omonth)
        Me.OikTabTabPage0.Controls.Add(Me.Oetos)
        Me.OikTabTabPage0.Controls.Add(Me.Find0)
        Me.OikTabTabPage0.Controls.Add(Me.Ccode)
        Me.OikTabTabPage0.Controls.Add(Me.Pcode)
        Me.OikTabTabPage0.Controls.Add(Me.Find5)
        Me.OikTabTabPage0.Controls.Add(Me.Jcode)
        Me.OikTabTabPage0.Controls.Add(Me.Find6)
        Me.OikTabTabPage0.Controls.Add(Me.Ohmeres0)
        Me.OikTabTabPage0.Controls.Add(Me.Ohmeres1)
        Me.OikTabTabPage0.Controls.Add(Me.Ohmeres2)
        Me.OikTabTabPage0.Controls.Add(Me.Ohmeres3)
        Me.OikTabTabPage0.Controls.Add(Me.Oapol0)
        Me.OikTabTabPage0.Controls.Add(Me.Okyriak1)
        Me.OikTabTabPage0.Controls.Add(Me.Oapol1)
        Me.OikTabTabPage0.Controls.Add(Me.Okyriak2)
        Me.OikTabTabPage0.Controls.Add(Me.Oapol2)
        Me.OikTabTabPage0.Controls.Add(Me.Okyriak3)
        Me.OikTabTabPage0.Controls.Add(Me.Oapol3)
        Me.OikTabTabPage0.Controls.Add(Me.Oapod)
        Me.OikTabTabPage0.Controls.Add(Me.Oprokat0)
        Me.OikTabTabPage0.Controls.Add(Me.Oprokat1)
        Me.OikTabTabPage0.Controls.Add(Me.Oprokat2)
        Me.OikTabTabPage0.Controls.Add(Me.Oprokat3)
        Me.OikTabTabPage0.Controls.Add(Me.Oprtpro0)
        Me.OikTabTabPage0.Controls.Add(Me.Oprtpro1)
        Me.OikTabTabPage0.Controls.Add(Me.Oprtpro2)
        Me.OikTabTabPage0.Controls.Add(Me.Oprtpro3)
        Me.OikTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.OikTabTabPage0.Name = "OikTabTabPage0"
        Me.OikTabTabPage0.Size = New System.Drawing.Size(952, 404)
        Me.OikTabTabPage0.TabIndex = 0
        Me.OikTabTabPage0.Text = "Μισθοδοσία"
        '
        'Lbl28
        '
        Me.Lbl28.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl28, CType(28, Short))
        Me.Lbl28.Location = New System.Drawing.Point(336, 361)
        Me.Lbl28.Name = "Lbl28"
        Me.Lbl28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl28.Size = New System.Drawing.Size(109, 18)
        Me.Lbl28.TabIndex = 186
        Me.Lbl28.Text = "Επιδ.Ασθεν.:"
        '
        'Lbl30
        '
        Me.Lbl30.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl30, CType(30, Short))
        Me.Lbl30.Location = New System.Drawing.Point(333, 277)
        Me.Lbl30.Name = "Lbl30"
        Me.Lbl30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl30.Size = New System.Drawing.Size(550, 18)
        Me.Lbl30.TabIndex = 187
        Me.Lbl30.Text = "Ασθ.>3  Ημέρες     Από             Έως                     Μισθ.Ημ.       "
        '
        'Lbl143
        '
        Me.Lbl143.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl143.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl143.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl143, CType(143, Short))
        Me.Lbl143.Location = New System.Drawing.Point(618, 23)
        Me.Lbl143.Name = "Lbl143"
        Me.Lbl143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl143.Size = New System.Drawing.Size(188, 18)
        Me.Lbl143.TabIndex = 201
        Me.Lbl143.Text = "Κλειδωμένη εγγγραφή:"
        '
        'OepidLekt1
        '
        Me.OepidLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.OepidLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OepidLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OepidLekt.SetIndex(Me.OepidLekt1, CType(1, Short))
        Me.OepidLekt1.Location = New System.Drawing.Point(402, 256)
        Me.OepidLekt1.Name = "OepidLekt1"
        Me.OepidLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OepidLekt1.Size = New System.Drawing.Size(197, 18)
        Me.OepidLekt1.TabIndex = 202
        '
        'OepidLekt0
        '
        Me.OepidLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.OepidLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OepidLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OepidLekt.SetIndex(Me.OepidLekt0, CType(0, Short))
        Me.OepidLekt0.Location = New System.Drawing.Point(402, 235)
        Me.OepidLekt0.Name = "OepidLekt0"
        Me.OepidLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OepidLekt0.Size = New System.Drawing.Size(197, 18)
        Me.OepidLekt0.TabIndex = 203
        '
        'EonomPat
        '
        Me.EonomPat.BackColor = System.Drawing.SystemColors.Window
        Me.EonomPat.Cursor = System.Windows.Forms.Cursors.Default
        Me.EonomPat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EonomPat.Location = New System.Drawing.Point(670, 88)
        Me.EonomPat.Name = "EonomPat"
        Me.EonomPat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.EonomPat.Size = New System.Drawing.Size(149, 18)
        Me.EonomPat.TabIndex = 204
        '
        'Eonoma
        '
        Me.Eonoma.BackColor = System.Drawing.SystemColors.Window
        Me.Eonoma.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eonoma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eonoma.Location = New System.Drawing.Point(519, 88)
        Me.Eonoma.Name = "Eonoma"
        Me.Eonoma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eonoma.Size = New System.Drawing.Size(148, 18)
        Me.Eonoma.TabIndex = 205
        '
        'Eepon
        '
        Me.Eepon.BackColor = System.Drawing.SystemColors.Window
        Me.Eepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Eepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Eepon.Location = New System.Drawing.Point(221, 88)
        Me.Eepon.Name = "Eepon"
        Me.Eepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Eepon.Size = New System.Drawing.Size(296, 18)
        Me.Eepon.TabIndex = 206
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(221, 25)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(395, 18)
        Me.Cepon.TabIndex = 207
        '
        'Lbl27
        '
        Me.Lbl27.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl27, CType(27, Short))
        Me.Lbl27.Location = New System.Drawing.Point(609, 361)
        Me.Lbl27.Name = "Lbl27"
        Me.Lbl27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl27.Size = New System.Drawing.Size(125, 18)
        Me.Lbl27.TabIndex = 208
        Me.Lbl27.Text = "  Από      Έως     "
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(336, 382)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(109, 18)
        Me.Lbl24.TabIndex = 209
        Me.Lbl24.Text = "Αναδρομικά:"
        '
        'Lbl21
        '
        Me.Lbl21.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl21, CType(21, Short))
        Me.Lbl21.Location = New System.Drawing.Point(3, 109)
        Me.Lbl21.Name = "Lbl21"
        Me.Lbl21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl21.Size = New System.Drawing.Size(596, 18)
        Me.Lbl21.TabIndex = 210
        Me.Lbl21.Text = "      Διάστημα Εργασίας         Ημ.Εργασ. Απολ/κές Κυριακές   Προκ/βολη"
        '
        'Lbl18
        '
        Me.Lbl18.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl18, CType(18, Short))
        Me.Lbl18.Location = New System.Drawing.Point(360, 214)
        Me.Lbl18.Name = "Lbl18"
        Me.Lbl18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl18.Size = New System.Drawing.Size(341, 18)
        Me.Lbl18.TabIndex = 211
        Me.Lbl18.Text = "Επιδόματα                             Αξία"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(3, 361)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(214, 18)
        Me.Lbl12.TabIndex = 212
        Me.Lbl12.Text = "Νυχτ/νές Κυριακες-Αργίες:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(3, 340)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(214, 18)
        Me.Lbl11.TabIndex = 213
        Me.Lbl11.Text = "Κυριακές/Αργίες:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(3, 319)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(214, 18)
        Me.Lbl10.TabIndex = 214
        Me.Lbl10.Text = "Νυχτερινές:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(3, 298)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(214, 18)
        Me.Lbl9.TabIndex = 215
        Me.Lbl9.Text = "Υπερωρία 2,00:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 277)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(214, 18)
        Me.Lbl8.TabIndex = 216
        Me.Lbl8.Text = "Υπερωρία 1,75:"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 256)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(214, 18)
        Me.Lbl7.TabIndex = 217
        Me.Lbl7.Text = "Υπερωρία 1,50:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 235)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(214, 18)
        Me.Lbl6.TabIndex = 218
        Me.Lbl6.Text = "Υπερωρία 1,25:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 214)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(214, 18)
        Me.Lbl5.TabIndex = 219
        Me.Lbl5.Text = "Υπερεργασία 1,25:"
        '
        'Lbl74
        '
        Me.Lbl74.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl74, CType(74, Short))
        Me.Lbl74.Location = New System.Drawing.Point(671, 130)
        Me.Lbl74.Name = "Lbl74"
        Me.Lbl74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl74.Size = New System.Drawing.Size(119, 18)
        Me.Lbl74.TabIndex = 220
        Me.Lbl74.Text = "Ασφαλιστικές:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(670, 109)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(120, 18)
        Me.Lbl4.TabIndex = 221
        Me.Lbl4.Text = "Μισθ/νες Ημ.:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 88)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(104, 18)
        Me.Lbl2.TabIndex = 222
        Me.Lbl2.Text = "Εργ/μενος: *"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 25)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(104, 18)
        Me.Lbl1.TabIndex = 223
        Me.Lbl1.Text = "Εταιρεία:  *"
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
        Me.Lbl0.Size = New System.Drawing.Size(104, 18)
        Me.Lbl0.TabIndex = 224
        Me.Lbl0.Text = "Έτος/Μήνας:*"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(336, 319)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(547, 18)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
	End Sub
#End Region
End Class
