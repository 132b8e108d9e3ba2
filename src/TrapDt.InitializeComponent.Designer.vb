Partial Class TrapDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrapDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.FlBut = New System.Windows.Forms.Button
        Me.PrtBut = New System.Windows.Forms.Button
        Me.DelBut = New System.Windows.Forms.Button
        Me.SaveBut = New System.Windows.Forms.Button
        Me.ComDlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.ComDlgPrint = New System.Windows.Forms.PrintDialog
        Me.TrapTab = New System.Windows.Forms.TabControl
        Me.TrapTabTabPage0 = New System.Windows.Forms.TabPage
        Me.Tkryp = New System.Windows.Forms.TextBox
        Me.Find76 = New System.Windows.Forms.PictureBox
        Me.TrapFrm = New System.Windows.Forms.GroupBox
        Me.Tleit0 = New System.Windows.Forms.ComboBox
        Me.Tleit1 = New System.Windows.Forms.ComboBox
        Me.Tleit2 = New System.Windows.Forms.ComboBox
        Me.Tleit3 = New System.Windows.Forms.ComboBox
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.TaaNo = New System.Windows.Forms.TextBox
        Me.Tfile = New System.Windows.Forms.TextBox
        Me.Find0 = New System.Windows.Forms.PictureBox
        Me.Tcode = New System.Windows.Forms.TextBox
        Me.Lbl12 = New System.Windows.Forms.Label
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.Tper = New System.Windows.Forms.Label
        Me.Lbl0 = New System.Windows.Forms.Label
        Me.TrapTabTabPage1 = New System.Windows.Forms.TabPage
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.Tper10 = New System.Windows.Forms.Label
        Me.Tper11 = New System.Windows.Forms.Label
        Me.Tper12 = New System.Windows.Forms.Label
        Me.Tper13 = New System.Windows.Forms.Label
        Me.Tper14 = New System.Windows.Forms.Label
        Me.Tper15 = New System.Windows.Forms.Label
        Me.Tper16 = New System.Windows.Forms.Label
        Me.Tper17 = New System.Windows.Forms.Label
        Me.Tper18 = New System.Windows.Forms.Label
        Me.Tper19 = New System.Windows.Forms.Label
        Me.Tper110 = New System.Windows.Forms.Label
        Me.Tper111 = New System.Windows.Forms.Label
        Me.Tper112 = New System.Windows.Forms.Label
        Me.Tper113 = New System.Windows.Forms.Label
        Me.Tper114 = New System.Windows.Forms.Label
        Me.Tcod10 = New System.Windows.Forms.TextBox
        Me.Find1 = New System.Windows.Forms.PictureBox
        Me.Tst10 = New System.Windows.Forms.TextBox
        Me.Tlen10 = New System.Windows.Forms.TextBox
        Me.Tkeim10 = New System.Windows.Forms.TextBox
        Me.Tcod11 = New System.Windows.Forms.TextBox
        Me.Find2 = New System.Windows.Forms.PictureBox
        Me.Tst11 = New System.Windows.Forms.TextBox
        Me.Tlen11 = New System.Windows.Forms.TextBox
        Me.Tkeim11 = New System.Windows.Forms.TextBox
        Me.Tcod12 = New System.Windows.Forms.TextBox
        Me.Find3 = New System.Windows.Forms.PictureBox
        Me.Tst12 = New System.Windows.Forms.TextBox
        Me.Tlen12 = New System.Windows.Forms.TextBox
        Me.Tkeim12 = New System.Windows.Forms.TextBox
        Me.Tcod13 = New System.Windows.Forms.TextBox
        Me.Find4 = New System.Windows.Forms.PictureBox
        Me.Tst13 = New System.Windows.Forms.TextBox
        Me.Tlen13 = New System.Windows.Forms.TextBox
        Me.Tkeim13 = New System.Windows.Forms.TextBox
        Me.Tcod14 = New System.Windows.Forms.TextBox
        Me.Find5 = New System.Windows.Forms.PictureBox
        Me.Tst14 = New System.Windows.Forms.TextBox
        Me.Tlen14 = New System.Windows.Forms.TextBox
        Me.Tkeim14 = New System.Windows.Forms.TextBox
        Me.Tcod15 = New System.Windows.Forms.TextBox
        Me.Find6 = New System.Windows.Forms.PictureBox
        Me.Tst15 = New System.Windows.Forms.TextBox
        Me.Tlen15 = New System.Windows.Forms.TextBox
        Me.Tkeim15 = New System.Windows.Forms.TextBox
        Me.Tcod16 = New System.Windows.Forms.TextBox
        Me.Find7 = New System.Windows.Forms.PictureBox
        Me.Tst16 = New System.Windows.Forms.TextBox
        Me.Tlen16 = New System.Windows.Forms.TextBox
        Me.Tkeim16 = New System.Windows.Forms.TextBox
        Me.Tcod17 = New System.Windows.Forms.TextBox
        Me.Find8 = New System.Windows.Forms.PictureBox
        Me.Tst17 = New System.Windows.Forms.TextBox
        Me.Tlen17 = New System.Windows.Forms.TextBox
        Me.Tkeim17 = New System.Windows.Forms.TextBox
        Me.Tcod18 = New System.Windows.Forms.TextBox
        Me.Find9 = New System.Windows.Forms.PictureBox
        Me.Tst18 = New System.Windows.Forms.TextBox
        Me.Tlen18 = New System.Windows.Forms.TextBox
        Me.Tkeim18 = New System.Windows.Forms.TextBox
        Me.Tcod19 = New System.Windows.Forms.TextBox
        Me.Find10 = New System.Windows.Forms.PictureBox
        Me.Tst19 = New System.Windows.Forms.TextBox
        Me.Tlen19 = New System.Windows.Forms.TextBox
        Me.Tkeim19 = New System.Windows.Forms.TextBox
        Me.Tkeim110 = New System.Windows.Forms.TextBox
        Me.Tlen110 = New System.Windows.Forms.TextBox
        Me.Tst110 = New System.Windows.Forms.TextBox
        Me.Find11 = New System.Windows.Forms.PictureBox
        Me.Tcod110 = New System.Windows.Forms.TextBox
        Me.Tkeim111 = New System.Windows.Forms.TextBox
        Me.Tlen111 = New System.Windows.Forms.TextBox
        Me.Tst111 = New System.Windows.Forms.TextBox
        Me.Find12 = New System.Windows.Forms.PictureBox
        Me.Tcod111 = New System.Windows.Forms.TextBox
        Me.Tkeim112 = New System.Windows.Forms.TextBox
        Me.Tlen112 = New System.Windows.Forms.TextBox
        Me.Tst112 = New System.Windows.Forms.TextBox
        Me.Find13 = New System.Windows.Forms.PictureBox
        Me.Tcod112 = New System.Windows.Forms.TextBox
        Me.Tkeim113 = New System.Windows.Forms.TextBox
        Me.Tlen113 = New System.Windows.Forms.TextBox
        Me.Tst113 = New System.Windows.Forms.TextBox
        Me.Find14 = New System.Windows.Forms.PictureBox
        Me.Tcod113 = New System.Windows.Forms.TextBox
        Me.Tkeim114 = New System.Windows.Forms.TextBox
        Me.Tlen114 = New System.Windows.Forms.TextBox
        Me.Tst114 = New System.Windows.Forms.TextBox
        Me.Find15 = New System.Windows.Forms.PictureBox
        Me.Tcod114 = New System.Windows.Forms.TextBox
        Me.TrapTabTabPage2 = New System.Windows.Forms.TabPage
        Me.Lb8 = New System.Windows.Forms.Label
        Me.Tper20 = New System.Windows.Forms.Label
        Me.Tper21 = New System.Windows.Forms.Label
        Me.Tper22 = New System.Windows.Forms.Label
        Me.Tper23 = New System.Windows.Forms.Label
        Me.Tper24 = New System.Windows.Forms.Label
        Me.Tper25 = New System.Windows.Forms.Label
        Me.Tper26 = New System.Windows.Forms.Label
        Me.Tper27 = New System.Windows.Forms.Label
        Me.Tper28 = New System.Windows.Forms.Label
        Me.Tper29 = New System.Windows.Forms.Label
        Me.Tper210 = New System.Windows.Forms.Label
        Me.Tper211 = New System.Windows.Forms.Label
        Me.Tper212 = New System.Windows.Forms.Label
        Me.Tper213 = New System.Windows.Forms.Label
        Me.Tper214 = New System.Windows.Forms.Label
        Me.Tkeim20 = New System.Windows.Forms.TextBox
        Me.Tlen20 = New System.Windows.Forms.TextBox
        Me.Tst20 = New System.Windows.Forms.TextBox
        Me.Find16 = New System.Windows.Forms.PictureBox
        Me.Tcod20 = New System.Windows.Forms.TextBox
        Me.Tkeim21 = New System.Windows.Forms.TextBox
        Me.Tlen21 = New System.Windows.Forms.TextBox
        Me.Tst21 = New System.Windows.Forms.TextBox
        Me.Find17 = New System.Windows.Forms.PictureBox
        Me.Tcod21 = New System.Windows.Forms.TextBox
        Me.Tkeim22 = New System.Windows.Forms.TextBox
        Me.Tlen22 = New System.Windows.Forms.TextBox
        Me.Tst22 = New System.Windows.Forms.TextBox
        Me.Find18 = New System.Windows.Forms.PictureBox
        Me.Tcod22 = New System.Windows.Forms.TextBox
        Me.Tkeim23 = New System.Windows.Forms.TextBox
        Me.Tlen23 = New System.Windows.Forms.TextBox
        Me.Tst23 = New System.Windows.Forms.TextBox
        Me.Find19 = New System.Windows.Forms.PictureBox
        Me.Tcod23 = New System.Windows.Forms.TextBox
        Me.Tkeim24 = New System.Windows.Forms.TextBox
        Me.Tlen24 = New System.Windows.Forms.TextBox
        Me.Tst24 = New System.Windows.Forms.TextBox
        Me.Find20 = New System.Windows.Forms.PictureBox
        Me.Tcod24 = New System.Windows.Forms.TextBox
        Me.Tkeim25 = New System.Windows.Forms.TextBox
        Me.Tlen25 = New System.Windows.Forms.TextBox
        Me.Tst25 = New System.Windows.Forms.TextBox
        Me.Find21 = New System.Windows.Forms.PictureBox
        Me.Tcod25 = New System.Windows.Forms.TextBox
        Me.Tkeim26 = New System.Windows.Forms.TextBox
        Me.Tlen26 = New System.Windows.Forms.TextBox
        Me.Tst26 = New System.Windows.Forms.TextBox
        Me.Find22 = New System.Windows.Forms.PictureBox
        Me.Tcod26 = New System.Windows.Forms.TextBox
        Me.Tkeim27 = New System.Windows.Forms.TextBox
        Me.Tlen27 = New System.Windows.Forms.TextBox
        Me.Tst27 = New System.Windows.Forms.TextBox
        Me.Find23 = New System.Windows.Forms.PictureBox
        Me.Tcod27 = New System.Windows.Forms.TextBox
        Me.Tkeim28 = New System.Windows.Forms.TextBox
        Me.Tlen28 = New System.Windows.Forms.TextBox
        Me.Tst28 = New System.Windows.Forms.TextBox
        Me.Find24 = New System.Windows.Forms.PictureBox
        Me.Tcod28 = New System.Windows.Forms.TextBox
        Me.Tkeim29 = New System.Windows.Forms.TextBox
        Me.Tlen29 = New System.Windows.Forms.TextBox
        Me.Tst29 = New System.Windows.Forms.TextBox
        Me.Find25 = New System.Windows.Forms.PictureBox
        Me.Tcod29 = New System.Windows.Forms.TextBox
        Me.Tcod210 = New System.Windows.Forms.TextBox
        Me.Find26 = New System.Windows.Forms.PictureBox
        Me.Tst210 = New System.Windows.Forms.TextBox
        Me.Tlen210 = New System.Windows.Forms.TextBox
        Me.Tkeim210 = New System.Windows.Forms.TextBox
        Me.Tcod211 = New System.Windows.Forms.TextBox
        Me.Find27 = New System.Windows.Forms.PictureBox
        Me.Tst211 = New System.Windows.Forms.TextBox
        Me.Tlen211 = New System.Windows.Forms.TextBox
        Me.Tkeim211 = New System.Windows.Forms.TextBox
        Me.Tcod212 = New System.Windows.Forms.TextBox
        Me.Find28 = New System.Windows.Forms.PictureBox
        Me.Tst212 = New System.Windows.Forms.TextBox
        Me.Tlen212 = New System.Windows.Forms.TextBox
        Me.Tkeim212 = New System.Windows.Forms.TextBox
        Me.Tcod213 = New System.Windows.Forms.TextBox
        Me.Find29 = New System.Windows.Forms.PictureBox
        Me.Tst213 = New System.Windows.Forms.TextBox
        Me.Tlen213 = New System.Windows.Forms.TextBox
        Me.Tkeim213 = New System.Windows.Forms.TextBox
        Me.Tcod214 = New System.Windows.Forms.TextBox
        Me.Find30 = New System.Windows.Forms.PictureBox
        Me.Tst214 = New System.Windows.Forms.TextBox
        Me.Tlen214 = New System.Windows.Forms.TextBox
        Me.Tkeim214 = New System.Windows.Forms.TextBox
        Me.TrapTabTabPage3 = New System.Windows.Forms.TabPage
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.Tper30 = New System.Windows.Forms.Label
        Me.Tper31 = New System.Windows.Forms.Label
        Me.Tper32 = New System.Windows.Forms.Label
        Me.Tper33 = New System.Windows.Forms.Label
        Me.Tper34 = New System.Windows.Forms.Label
        Me.Tper35 = New System.Windows.Forms.Label
        Me.Tper36 = New System.Windows.Forms.Label
        Me.Tper37 = New System.Windows.Forms.Label
        Me.Tper38 = New System.Windows.Forms.Label
        Me.Tper39 = New System.Windows.Forms.Label
        Me.Tper310 = New System.Windows.Forms.Label
        Me.Tper311 = New System.Windows.Forms.Label
        Me.Tper312 = New System.Windows.Forms.Label
        Me.Tper313 = New System.Windows.Forms.Label
        Me.Tper314 = New System.Windows.Forms.Label
        Me.Tkeim30 = New System.Windows.Forms.TextBox
        Me.Tlen30 = New System.Windows.Forms.TextBox
        Me.Tst30 = New System.Windows.Forms.TextBox
        Me.Find31 = New System.Windows.Forms.PictureBox
        Me.Tcod30 = New System.Windows.Forms.TextBox
        Me.Tkeim31 = New System.Windows.Forms.TextBox
        Me.Tlen31 = New System.Windows.Forms.TextBox
        Me.Tst31 = New System.Windows.Forms.TextBox
        Me.Find32 = New System.Windows.Forms.PictureBox
        Me.Tcod31 = New System.Windows.Forms.TextBox
        Me.Tkeim32 = New System.Windows.Forms.TextBox
        Me.Tlen32 = New System.Windows.Forms.TextBox
        Me.Tst32 = New System.Windows.Forms.TextBox
        Me.Find33 = New System.Windows.Forms.PictureBox
        Me.Tcod32 = New System.Windows.Forms.TextBox
        Me.Tkeim33 = New System.Windows.Forms.TextBox
        Me.Tlen33 = New System.Windows.Forms.TextBox
        Me.Tst33 = New System.Windows.Forms.TextBox
        Me.Find34 = New System.Windows.Forms.PictureBox
        Me.Tcod33 = New System.Windows.Forms.TextBox
        Me.Tkeim34 = New System.Windows.Forms.TextBox
        Me.Tlen34 = New System.Windows.Forms.TextBox
        Me.Tst34 = New System.Windows.Forms.TextBox
        Me.Find35 = New System.Windows.Forms.PictureBox
        Me.Tcod34 = New System.Windows.Forms.TextBox
        Me.Tkeim35 = New System.Windows.Forms.TextBox
        Me.Tlen35 = New System.Windows.Forms.TextBox
        Me.Tst35 = New System.Windows.Forms.TextBox
        Me.Find36 = New System.Windows.Forms.PictureBox
        Me.Tcod35 = New System.Windows.Forms.TextBox
        Me.Tkeim36 = New System.Windows.Forms.TextBox
        Me.Tlen36 = New System.Windows.Forms.TextBox
        Me.Tst36 = New System.Windows.Forms.TextBox
        Me.Find37 = New System.Windows.Forms.PictureBox
        Me.Tcod36 = New System.Windows.Forms.TextBox
        Me.Tkeim37 = New System.Windows.Forms.TextBox
        Me.Tlen37 = New System.Windows.Forms.TextBox
        Me.Tst37 = New System.Windows.Forms.TextBox
        Me.Find38 = New System.Windows.Forms.PictureBox
        Me.Tcod37 = New System.Windows.Forms.TextBox
        Me.Tkeim38 = New System.Windows.Forms.TextBox
        Me.Tlen38 = New System.Windows.Forms.TextBox
        Me.Tst38 = New System.Windows.Forms.TextBox
        Me.Find39 = New System.Windows.Forms.PictureBox
        Me.Tcod38 = New System.Windows.Forms.TextBox
        Me.Tkeim39 = New System.Windows.Forms.TextBox
        Me.Tlen39 = New System.Windows.Forms.TextBox
        Me.Tst39 = New System.Windows.Forms.TextBox
        Me.Find40 = New System.Windows.Forms.PictureBox
        Me.Tcod39 = New System.Windows.Forms.TextBox
        Me.Tcod310 = New System.Windows.Forms.TextBox
        Me.Find41 = New System.Windows.Forms.PictureBox
        Me.Tst310 = New System.Windows.Forms.TextBox
        Me.Tlen310 = New System.Windows.Forms.TextBox
        Me.Tkeim310 = New System.Windows.Forms.TextBox
        Me.Tcod311 = New System.Windows.Forms.TextBox
        Me.Find42 = New System.Windows.Forms.PictureBox
        Me.Tst311 = New System.Windows.Forms.TextBox
        Me.Tlen311 = New System.Windows.Forms.TextBox
        Me.Tkeim311 = New System.Windows.Forms.TextBox
        Me.Tcod312 = New System.Windows.Forms.TextBox
        Me.Find43 = New System.Windows.Forms.PictureBox
        Me.Tst312 = New System.Windows.Forms.TextBox
        Me.Tlen312 = New System.Windows.Forms.TextBox
        Me.Tkeim312 = New System.Windows.Forms.TextBox
        Me.Tcod313 = New System.Windows.Forms.TextBox
        Me.Find44 = New System.Windows.Forms.PictureBox
        Me.Tst313 = New System.Windows.Forms.TextBox
        Me.Tlen313 = New System.Windows.Forms.TextBox
        Me.Tkeim313 = New System.Windows.Forms.TextBox
        Me.Tcod314 = New System.Windows.Forms.TextBox
        Me.Find45 = New System.Windows.Forms.PictureBox
        Me.Tst314 = New System.Windows.Forms.TextBox
        Me.Tlen314 = New System.Windows.Forms.TextBox
        Me.Tkeim314 = New System.Windows.Forms.TextBox
        Me.TrapTabTabPage4 = New System.Windows.Forms.TabPage
        Me.Lbl10 = New System.Windows.Forms.Label
        Me.Tper40 = New System.Windows.Forms.Label
        Me.Tper41 = New System.Windows.Forms.Label
        Me.Tper42 = New System.Windows.Forms.Label
        Me.Tper43 = New System.Windows.Forms.Label
        Me.Tper44 = New System.Windows.Forms.Label
        Me.Tper45 = New System.Windows.Forms.Label
        Me.Tper46 = New System.Windows.Forms.Label
        Me.Tper47 = New System.Windows.Forms.Label
        Me.Tper48 = New System.Windows.Forms.Label
        Me.Tper49 = New System.Windows.Forms.Label
        Me.Tper410 = New System.Windows.Forms.Label
        Me.Tper411 = New System.Windows.Forms.Label
        Me.Tper412 = New System.Windows.Forms.Label
        Me.Tper413 = New System.Windows.Forms.Label
        Me.Tper414 = New System.Windows.Forms.Label
        Me.Tkeim40 = New System.Windows.Forms.TextBox
        Me.Tlen40 = New System.Windows.Forms.TextBox
        Me.Tst40 = New System.Windows.Forms.TextBox
        Me.Find46 = New System.Windows.Forms.PictureBox
        Me.Tcod40 = New System.Windows.Forms.TextBox
        Me.Tkeim41 = New System.Windows.Forms.TextBox
        Me.Tlen41 = New System.Windows.Forms.TextBox
        Me.Tst41 = New System.Windows.Forms.TextBox
        Me.Find47 = New System.Windows.Forms.PictureBox
        Me.Tcod41 = New System.Windows.Forms.TextBox
        Me.Tkeim42 = New System.Windows.Forms.TextBox
        Me.Tlen42 = New System.Windows.Forms.TextBox
        Me.Tst42 = New System.Windows.Forms.TextBox
        Me.Find48 = New System.Windows.Forms.PictureBox
        Me.Tcod42 = New System.Windows.Forms.TextBox
        Me.Tkeim43 = New System.Windows.Forms.TextBox
        Me.Tlen43 = New System.Windows.Forms.TextBox
        Me.Tst43 = New System.Windows.Forms.TextBox
        Me.Find49 = New System.Windows.Forms.PictureBox
        Me.Tcod43 = New System.Windows.Forms.TextBox
        Me.Tkeim44 = New System.Windows.Forms.TextBox
        Me.Tlen44 = New System.Windows.Forms.TextBox
        Me.Tst44 = New System.Windows.Forms.TextBox
        Me.Find50 = New System.Windows.Forms.PictureBox
        Me.Tcod44 = New System.Windows.Forms.TextBox
        Me.Tkeim45 = New System.Windows.Forms.TextBox
        Me.Tlen45 = New System.Windows.Forms.TextBox
        Me.Tst45 = New System.Windows.Forms.TextBox
        Me.Find51 = New System.Windows.Forms.PictureBox
        Me.Tcod45 = New System.Windows.Forms.TextBox
        Me.Tkeim46 = New System.Windows.Forms.TextBox
        Me.Tlen46 = New System.Windows.Forms.TextBox
        Me.Tst46 = New System.Windows.Forms.TextBox
        Me.Find52 = New System.Windows.Forms.PictureBox
        Me.Tcod46 = New System.Windows.Forms.TextBox
        Me.Tkeim47 = New System.Windows.Forms.TextBox
        Me.Tlen47 = New System.Windows.Forms.TextBox
        Me.Tst47 = New System.Windows.Forms.TextBox
        Me.Find53 = New System.Windows.Forms.PictureBox
        Me.Tcod47 = New System.Windows.Forms.TextBox
        Me.Tkeim48 = New System.Windows.Forms.TextBox
        Me.Tlen48 = New System.Windows.Forms.TextBox
        Me.Tst48 = New System.Windows.Forms.TextBox
        Me.Find54 = New System.Windows.Forms.PictureBox
        Me.Tcod48 = New System.Windows.Forms.TextBox
        Me.Tkeim49 = New System.Windows.Forms.TextBox
        Me.Tlen49 = New System.Windows.Forms.TextBox
        Me.Tst49 = New System.Windows.Forms.TextBox
        Me.Find55 = New System.Windows.Forms.PictureBox
        Me.Tcod49 = New System.Windows.Forms.TextBox
        Me.Tcod410 = New System.Windows.Forms.TextBox
        Me.Find56 = New System.Windows.Forms.PictureBox
        Me.Tst410 = New System.Windows.Forms.TextBox
        Me.Tlen410 = New System.Windows.Forms.TextBox
        Me.Tkeim410 = New System.Windows.Forms.TextBox
        Me.Tcod411 = New System.Windows.Forms.TextBox
        Me.Find57 = New System.Windows.Forms.PictureBox
        Me.Tst411 = New System.Windows.Forms.TextBox
        Me.Tlen411 = New System.Windows.Forms.TextBox
        Me.Tkeim411 = New System.Windows.Forms.TextBox
        Me.Tcod412 = New System.Windows.Forms.TextBox
        Me.Find58 = New System.Windows.Forms.PictureBox
        Me.Tst412 = New System.Windows.Forms.TextBox
        Me.Tlen412 = New System.Windows.Forms.TextBox
        Me.Tkeim412 = New System.Windows.Forms.TextBox
        Me.Tcod413 = New System.Windows.Forms.TextBox
        Me.Find59 = New System.Windows.Forms.PictureBox
        Me.Tst413 = New System.Windows.Forms.TextBox
        Me.Tlen413 = New System.Windows.Forms.TextBox
        Me.Tkeim413 = New System.Windows.Forms.TextBox
        Me.Tcod414 = New System.Windows.Forms.TextBox
        Me.Find60 = New System.Windows.Forms.PictureBox
        Me.Tst414 = New System.Windows.Forms.TextBox
        Me.Tlen414 = New System.Windows.Forms.TextBox
        Me.Tkeim414 = New System.Windows.Forms.TextBox
        Me.TrapTabTabPage5 = New System.Windows.Forms.TabPage
        Me.Lbl11 = New System.Windows.Forms.Label
        Me.Tper50 = New System.Windows.Forms.Label
        Me.Tper51 = New System.Windows.Forms.Label
        Me.Tper52 = New System.Windows.Forms.Label
        Me.Tper53 = New System.Windows.Forms.Label
        Me.Tper54 = New System.Windows.Forms.Label
        Me.Tper55 = New System.Windows.Forms.Label
        Me.Tper56 = New System.Windows.Forms.Label
        Me.Tper57 = New System.Windows.Forms.Label
        Me.Tper58 = New System.Windows.Forms.Label
        Me.Tper59 = New System.Windows.Forms.Label
        Me.Tper510 = New System.Windows.Forms.Label
        Me.Tper511 = New System.Windows.Forms.Label
        Me.Tper512 = New System.Windows.Forms.Label
        Me.Tper513 = New System.Windows.Forms.Label
        Me.Tper514 = New System.Windows.Forms.Label
        Me.Tkeim50 = New System.Windows.Forms.TextBox
        Me.Tlen50 = New System.Windows.Forms.TextBox
        Me.Tst50 = New System.Windows.Forms.TextBox
        Me.Find61 = New System.Windows.Forms.PictureBox
        Me.Tcod50 = New System.Windows.Forms.TextBox
        Me.Tkeim51 = New System.Windows.Forms.TextBox
        Me.Tlen51 = New System.Windows.Forms.TextBox
        Me.Tst51 = New System.Windows.Forms.TextBox
        Me.Find62 = New System.Windows.Forms.PictureBox
        Me.Tcod51 = New System.Windows.Forms.TextBox
        Me.Tkeim52 = New System.Windows.Forms.TextBox
        Me.Tlen52 = New System.Windows.Forms.TextBox
        Me.Tst52 = New System.Windows.Forms.TextBox
        Me.Find63 = New System.Windows.Forms.PictureBox
        Me.Tcod52 = New System.Windows.Forms.TextBox
        Me.Tkeim53 = New System.Windows.Forms.TextBox
        Me.Tlen53 = New System.Windows.Forms.TextBox
        Me.Tst53 = New System.Windows.Forms.TextBox
        Me.Find64 = New System.Windows.Forms.PictureBox
        Me.Tcod53 = New System.Windows.Forms.TextBox
        Me.Tkeim54 = New System.Windows.Forms.TextBox
        Me.Tlen54 = New System.Windows.Forms.TextBox
        Me.Tst54 = New System.Windows.Forms.TextBox
        Me.Find65 = New System.Windows.Forms.PictureBox
        Me.Tcod54 = New System.Windows.Forms.TextBox
        Me.Tkeim55 = New System.Windows.Forms.TextBox
        Me.Tlen55 = New System.Windows.Forms.TextBox
        Me.Tst55 = New System.Windows.Forms.TextBox
        Me.Find66 = New System.Windows.Forms.PictureBox
        Me.Tcod55 = New System.Windows.Forms.TextBox
        Me.Tkeim56 = New System.Windows.Forms.TextBox
        Me.Tlen56 = New System.Windows.Forms.TextBox
        Me.Tst56 = New System.Windows.Forms.TextBox
        Me.Find67 = New System.Windows.Forms.PictureBox
        Me.Tcod56 = New System.Windows.Forms.TextBox
        Me.Tkeim57 = New System.Windows.Forms.TextBox
        Me.Tlen57 = New System.Windows.Forms.TextBox
        Me.Tst57 = New System.Windows.Forms.TextBox
        Me.Find68 = New System.Windows.Forms.PictureBox
        Me.Tcod57 = New System.Windows.Forms.TextBox
        Me.Tkeim58 = New System.Windows.Forms.TextBox
        Me.Tlen58 = New System.Windows.Forms.TextBox
        Me.Tst58 = New System.Windows.Forms.TextBox
        Me.Find69 = New System.Windows.Forms.PictureBox
        Me.Tcod58 = New System.Windows.Forms.TextBox
        Me.Tkeim59 = New System.Windows.Forms.TextBox
        Me.Tlen59 = New System.Windows.Forms.TextBox
        Me.Tst59 = New System.Windows.Forms.TextBox
        Me.Find70 = New System.Windows.Forms.PictureBox
        Me.Tcod59 = New System.Windows.Forms.TextBox
        Me.Tcod510 = New System.Windows.Forms.TextBox
        Me.Find71 = New System.Windows.Forms.PictureBox
        Me.Tst510 = New System.Windows.Forms.TextBox
        Me.Tlen510 = New System.Windows.Forms.TextBox
        Me.Tkeim510 = New System.Windows.Forms.TextBox
        Me.Tcod511 = New System.Windows.Forms.TextBox
        Me.Find72 = New System.Windows.Forms.PictureBox
        Me.Tst511 = New System.Windows.Forms.TextBox
        Me.Tlen511 = New System.Windows.Forms.TextBox
        Me.Tkeim511 = New System.Windows.Forms.TextBox
        Me.Tcod512 = New System.Windows.Forms.TextBox
        Me.Find73 = New System.Windows.Forms.PictureBox
        Me.Tst512 = New System.Windows.Forms.TextBox
        Me.Tlen512 = New System.Windows.Forms.TextBox
        Me.Tkeim512 = New System.Windows.Forms.TextBox
        Me.Tcod513 = New System.Windows.Forms.TextBox
        Me.Find74 = New System.Windows.Forms.PictureBox
        Me.Tst513 = New System.Windows.Forms.TextBox
        Me.Tlen513 = New System.Windows.Forms.TextBox
        Me.Tkeim513 = New System.Windows.Forms.TextBox
        Me.Tcod514 = New System.Windows.Forms.TextBox
        Me.Find75 = New System.Windows.Forms.PictureBox
        Me.Tst514 = New System.Windows.Forms.TextBox
        Me.Tlen514 = New System.Windows.Forms.TextBox
        Me.Tkeim514 = New System.Windows.Forms.TextBox
        Me.ExitBut = New System.Windows.Forms.Button
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tcod1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tcod2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tcod3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tcod4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tcod5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tkeim1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tkeim2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tkeim3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tkeim4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tkeim5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tleit = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Tlen1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tlen2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tlen3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tlen4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tlen5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tper1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tper2 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tper3 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tper4 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tper5 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Tst1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tst2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tst3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tst4 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Tst5 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.TrapTab.SuspendLayout()
        Me.TrapTabTabPage0.SuspendLayout()
        CType(Me.Find76, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapFrm.SuspendLayout()
        CType(Me.Find0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapTabTabPage1.SuspendLayout()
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
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapTabTabPage2.SuspendLayout()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapTabTabPage3.SuspendLayout()
        CType(Me.Find31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find45, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapTabTabPage4.SuspendLayout()
        CType(Me.Find46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find58, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find59, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find60, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TrapTabTabPage5.SuspendLayout()
        CType(Me.Find61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find69, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find70, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find71, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find72, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find73, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find74, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find75, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tcod1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tcod2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tcod3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tcod4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tcod5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tkeim1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tkeim2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tkeim3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tkeim4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tkeim5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tleit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tlen1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tlen2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tlen3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tlen4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tlen5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tper1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tper2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tper3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tper4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tper5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tst1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tst2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tst3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tst4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tst5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlBut
        '
        Me.FlBut.BackColor = System.Drawing.SystemColors.Control
        Me.FlBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.FlBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FlBut.Location = New System.Drawing.Point(263, 372)
        Me.FlBut.Name = "FlBut"
        Me.FlBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlBut.Size = New System.Drawing.Size(82, 22)
        Me.FlBut.TabIndex = 311
        Me.FlBut.Text = "Αρχείο"
        Me.ToolTip1.SetToolTip(Me.FlBut, "Εκτύπωση Οθόνης")
        Me.FlBut.UseVisualStyleBackColor = False
        '
        'PrtBut
        '
        Me.PrtBut.BackColor = System.Drawing.SystemColors.Control
        Me.PrtBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.PrtBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrtBut.Location = New System.Drawing.Point(175, 372)
        Me.PrtBut.Name = "PrtBut"
        Me.PrtBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PrtBut.Size = New System.Drawing.Size(82, 22)
        Me.PrtBut.TabIndex = 310
        Me.PrtBut.Text = "Εκτύπωση"
        Me.ToolTip1.SetToolTip(Me.PrtBut, "Εκτύπωση Οθόνης")
        Me.PrtBut.UseVisualStyleBackColor = False
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(87, 372)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(82, 22)
        Me.DelBut.TabIndex = 309
        Me.DelBut.Text = "Διαγραφή"
        Me.ToolTip1.SetToolTip(Me.DelBut, "Διαγραφή γραμμογράφησης")
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 372)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 308
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου γραμμογράφησης) ή Μεταβολή (καταχώριση υπάρχουσας γραμμ" & _
                "ογράφησης)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'TrapTab
        '
        Me.TrapTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage0)
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage1)
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage2)
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage3)
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage4)
        Me.TrapTab.Controls.Add(Me.TrapTabTabPage5)
        Me.TrapTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.TrapTab.Location = New System.Drawing.Point(3, 4)
        Me.TrapTab.Name = "TrapTab"
        Me.TrapTab.SelectedIndex = 1
        Me.TrapTab.Size = New System.Drawing.Size(690, 366)
        Me.TrapTab.TabIndex = 313
        '
        'TrapTabTabPage0
        '
        Me.TrapTabTabPage0.Controls.Add(Me.Tkryp)
        Me.TrapTabTabPage0.Controls.Add(Me.Find76)
        Me.TrapTabTabPage0.Controls.Add(Me.TrapFrm)
        Me.TrapTabTabPage0.Controls.Add(Me.TaaNo)
        Me.TrapTabTabPage0.Controls.Add(Me.Tfile)
        Me.TrapTabTabPage0.Controls.Add(Me.Find0)
        Me.TrapTabTabPage0.Controls.Add(Me.Tcode)
        Me.TrapTabTabPage0.Controls.Add(Me.Lbl12)
        Me.TrapTabTabPage0.Controls.Add(Me.Lbl2)
        Me.TrapTabTabPage0.Controls.Add(Me.Lbl1)
        Me.TrapTabTabPage0.Controls.Add(Me.Tper)
        Me.TrapTabTabPage0.Controls.Add(Me.Lbl0)
        Me.TrapTabTabPage0.Location = New System.Drawing.Point(4, 22)
        Me.TrapTabTabPage0.Name = "TrapTabTabPage0"
        Me.TrapTabTabPage0.Size = New System.Drawing.Size(689, 347)
        Me.TrapTabTabPage0.TabIndex = 0
        Me.TrapTabTabPage0.Text = "Τράπεζα"
        '
        'Tkryp
        '
        Me.Tkryp.AcceptsReturn = True
        Me.Tkryp.BackColor = System.Drawing.SystemColors.Window
        Me.Tkryp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tkryp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tkryp.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Tkryp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tkryp.Location = New System.Drawing.Point(172, 196)
        Me.Tkryp.MaxLength = 60
        Me.Tkryp.Name = "Tkryp"
        Me.Tkryp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tkryp.Size = New System.Drawing.Size(500, 13)
        Me.Tkryp.TabIndex = 7
        '
        'Find76
        '
        Me.Find76.BackColor = System.Drawing.SystemColors.Control
        Me.Find76.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find76.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find76.Image = CType(resources.GetObject("Find76.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find76, CType(76, Short))
        Me.Find76.Location = New System.Drawing.Point(151, 196)
        Me.Find76.Name = "Find76"
        Me.Find76.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find76.Size = New System.Drawing.Size(16, 16)
        Me.Find76.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find76.TabIndex = 429
        Me.Find76.TabStop = False
        '
        'TrapFrm
        '
        Me.TrapFrm.BackColor = System.Drawing.SystemColors.Control
        Me.TrapFrm.Controls.Add(Me.Tleit0)
        Me.TrapFrm.Controls.Add(Me.Tleit1)
        Me.TrapFrm.Controls.Add(Me.Tleit2)
        Me.TrapFrm.Controls.Add(Me.Tleit3)
        Me.TrapFrm.Controls.Add(Me.Lbl3)
        Me.TrapFrm.Controls.Add(Me.Lbl4)
        Me.TrapFrm.Controls.Add(Me.Lbl5)
        Me.TrapFrm.Controls.Add(Me.Lbl6)
        Me.TrapFrm.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TrapFrm.Location = New System.Drawing.Point(6, 70)
        Me.TrapFrm.Name = "TrapFrm"
        Me.TrapFrm.Padding = New System.Windows.Forms.Padding(0)
        Me.TrapFrm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TrapFrm.Size = New System.Drawing.Size(403, 123)
        Me.TrapFrm.TabIndex = 319
        Me.TrapFrm.TabStop = False
        Me.TrapFrm.Text = "Λειτουργία"
        '
        'Tleit0
        '
        Me.Tleit0.BackColor = System.Drawing.SystemColors.Window
        Me.Tleit0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tleit0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tleit0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tleit.SetIndex(Me.Tleit0, CType(0, Short))
        Me.Tleit0.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.Tleit0.Location = New System.Drawing.Point(345, 15)
        Me.Tleit0.Name = "Tleit0"
        Me.Tleit0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tleit0.Size = New System.Drawing.Size(54, 24)
        Me.Tleit0.TabIndex = 3
        '
        'Tleit1
        '
        Me.Tleit1.BackColor = System.Drawing.SystemColors.Window
        Me.Tleit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tleit1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tleit1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tleit.SetIndex(Me.Tleit1, CType(1, Short))
        Me.Tleit1.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.Tleit1.Location = New System.Drawing.Point(345, 42)
        Me.Tleit1.Name = "Tleit1"
        Me.Tleit1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tleit1.Size = New System.Drawing.Size(54, 24)
        Me.Tleit1.TabIndex = 4
        '
        'Tleit2
        '
        Me.Tleit2.BackColor = System.Drawing.SystemColors.Window
        Me.Tleit2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tleit2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tleit2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tleit.SetIndex(Me.Tleit2, CType(2, Short))
        Me.Tleit2.Items.AddRange(New Object() {"Οχι", "Ναι"})
        Me.Tleit2.Location = New System.Drawing.Point(345, 69)
        Me.Tleit2.Name = "Tleit2"
        Me.Tleit2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tleit2.Size = New System.Drawing.Size(54, 24)
        Me.Tleit2.TabIndex = 5
        '
        'Tleit3
        '
        Me.Tleit3.BackColor = System.Drawing.SystemColors.Window
        Me.Tleit3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tleit3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Tleit3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tleit.SetIndex(Me.Tleit3, CType(3, Short))
        Me.Tleit3.Items.AddRange(New Object() {" ", ",", "."})
        Me.Tleit3.Location = New System.Drawing.Point(345, 96)
        Me.Tleit3.Name = "Tleit3"
        Me.Tleit3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tleit3.Size = New System.Drawing.Size(54, 24)
        Me.Tleit3.TabIndex = 6
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(6, 18)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(334, 18)
        Me.Lbl3.TabIndex = 323
        Me.Lbl3.Text = "Αύξηση Α/Α Ταινίας:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(6, 45)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(334, 18)
        Me.Lbl4.TabIndex = 322
        Me.Lbl4.Text = "Windows Γραμματοσειρά:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(6, 72)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(334, 18)
        Me.Lbl5.TabIndex = 321
        Me.Lbl5.Text = "Χωρισμός πεδίων με TAB:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(6, 99)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(334, 18)
        Me.Lbl6.TabIndex = 320
        Me.Lbl6.Text = "Χαρακτήρας δεκαδικών:"
        '
        'TaaNo
        '
        Me.TaaNo.AcceptsReturn = True
        Me.TaaNo.BackColor = System.Drawing.SystemColors.Window
        Me.TaaNo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TaaNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TaaNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TaaNo.Location = New System.Drawing.Point(166, 46)
        Me.TaaNo.MaxLength = 5
        Me.TaaNo.Name = "TaaNo"
        Me.TaaNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TaaNo.Size = New System.Drawing.Size(50, 15)
        Me.TaaNo.TabIndex = 2
        Me.TaaNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Tfile
        '
        Me.Tfile.AcceptsReturn = True
        Me.Tfile.BackColor = System.Drawing.SystemColors.Window
        Me.Tfile.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tfile.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tfile.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tfile.Location = New System.Drawing.Point(166, 25)
        Me.Tfile.MaxLength = 20
        Me.Tfile.Name = "Tfile"
        Me.Tfile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tfile.Size = New System.Drawing.Size(198, 15)
        Me.Tfile.TabIndex = 1
        '
        'Find0
        '
        Me.Find0.BackColor = System.Drawing.SystemColors.Control
        Me.Find0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find0.Image = CType(resources.GetObject("Find0.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find0, CType(0, Short))
        Me.Find0.InitialImage = CType(resources.GetObject("Find0.InitialImage"), System.Drawing.Image)
        Me.Find0.Location = New System.Drawing.Point(144, 4)
        Me.Find0.Name = "Find0"
        Me.Find0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find0.Size = New System.Drawing.Size(16, 16)
        Me.Find0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find0.TabIndex = 314
        Me.Find0.TabStop = False
        '
        'Tcode
        '
        Me.Tcode.AcceptsReturn = True
        Me.Tcode.BackColor = System.Drawing.SystemColors.Window
        Me.Tcode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Tcode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tcode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tcode.Location = New System.Drawing.Point(166, 4)
        Me.Tcode.MaxLength = 4
        Me.Tcode.Name = "Tcode"
        Me.Tcode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tcode.Size = New System.Drawing.Size(40, 15)
        Me.Tcode.TabIndex = 0
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(6, 196)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(142, 18)
        Me.Lbl12.TabIndex = 430
        Me.Lbl12.Text = "Προγρ.Κρυπτογ.:"
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 46)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(134, 18)
        Me.Lbl2.TabIndex = 318
        Me.Lbl2.Text = "Α/Α Ταινίας:"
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
        Me.Lbl1.Size = New System.Drawing.Size(134, 18)
        Me.Lbl1.TabIndex = 317
        Me.Lbl1.Text = "Όνομα Αρχείου:*"
        '
        'Tper
        '
        Me.Tper.BackColor = System.Drawing.SystemColors.HighlightText
        Me.Tper.Cursor = System.Windows.Forms.Cursors.Default
        Me.Tper.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Tper.Location = New System.Drawing.Point(209, 4)
        Me.Tper.Name = "Tper"
        Me.Tper.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tper.Size = New System.Drawing.Size(197, 18)
        Me.Tper.TabIndex = 316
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
        Me.Lbl0.Size = New System.Drawing.Size(134, 18)
        Me.Lbl0.TabIndex = 315
        Me.Lbl0.Text = "Κωδικός:      *"
        '
        'TrapTabTabPage1
        '
        Me.TrapTabTabPage1.Controls.Add(Me.Lbl7)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper10)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper11)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper12)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper13)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper14)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper15)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper16)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper17)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper18)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper19)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper110)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper111)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper112)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper113)
        Me.TrapTabTabPage1.Controls.Add(Me.Tper114)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod10)
        Me.TrapTabTabPage1.Controls.Add(Me.Find1)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst10)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen10)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim10)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod11)
        Me.TrapTabTabPage1.Controls.Add(Me.Find2)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst11)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen11)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim11)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod12)
        Me.TrapTabTabPage1.Controls.Add(Me.Find3)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst12)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen12)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim12)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod13)
        Me.TrapTabTabPage1.Controls.Add(Me.Find4)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst13)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen13)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim13)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod14)
        Me.TrapTabTabPage1.Controls.Add(Me.Find5)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst14)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen14)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim14)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod15)
        Me.TrapTabTabPage1.Controls.Add(Me.Find6)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst15)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen15)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim15)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod16)
        Me.TrapTabTabPage1.Controls.Add(Me.Find7)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst16)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen16)
        Me.TrapTabTabPage1.Controls.Add(Me.Tkeim16)
        Me.TrapTabTabPage1.Controls.Add(Me.Tcod17)
        Me.TrapTabTabPage1.Controls.Add(Me.Find8)
        Me.TrapTabTabPage1.Controls.Add(Me.Tst17)
        Me.TrapTabTabPage1.Controls.Add(Me.Tlen17)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
#End Region
End Class
