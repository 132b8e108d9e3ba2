Partial Class LogsDt
    Inherits System.Windows.Forms.Form
#Region "Code παραγόμενος από το Σχεδιαστή Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LogsDt))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.DelBut = New System.Windows.Forms.Button()
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.DefBut = New System.Windows.Forms.Button()
        Me.CopyBut = New System.Windows.Forms.Button()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.LogsTab = New System.Windows.Forms.TabControl()
        Me.LogsTabTabPage0 = New System.Windows.Forms.TabPage()
        Me.LtamLekt0 = New System.Windows.Forms.Label()
        Me.Lbl40 = New System.Windows.Forms.Label()
        Me.LtamLekt1 = New System.Windows.Forms.Label()
        Me.LtamLekt2 = New System.Windows.Forms.Label()
        Me.LtamLekt3 = New System.Windows.Forms.Label()
        Me.LtamLekt4 = New System.Windows.Forms.Label()
        Me.LtamLekt5 = New System.Windows.Forms.Label()
        Me.LtamLekt6 = New System.Windows.Forms.Label()
        Me.LtamLekt7 = New System.Windows.Forms.Label()
        Me.LtamLekt8 = New System.Windows.Forms.Label()
        Me.LtamLekt9 = New System.Windows.Forms.Label()
        Me.LtamLekt10 = New System.Windows.Forms.Label()
        Me.LtamLekt11 = New System.Windows.Forms.Label()
        Me.LtamLekt12 = New System.Windows.Forms.Label()
        Me.LtamLekt13 = New System.Windows.Forms.Label()
        Me.LtamLekt14 = New System.Windows.Forms.Label()
        Me.LtamLekt15 = New System.Windows.Forms.Label()
        Me.LtamLekt16 = New System.Windows.Forms.Label()
        Me.LtamLekt17 = New System.Windows.Forms.Label()
        Me.LtamLekt18 = New System.Windows.Forms.Label()
        Me.LtamLekt19 = New System.Windows.Forms.Label()
        Me.LtamCod0 = New System.Windows.Forms.TextBox()
        Me.Find10 = New System.Windows.Forms.PictureBox()
        Me.LtamLog0 = New System.Windows.Forms.TextBox()
        Me.LtamCod1 = New System.Windows.Forms.TextBox()
        Me.Find0 = New System.Windows.Forms.PictureBox()
        Me.LtamLog1 = New System.Windows.Forms.TextBox()
        Me.LtamCod2 = New System.Windows.Forms.TextBox()
        Me.Find1 = New System.Windows.Forms.PictureBox()
        Me.LtamLog2 = New System.Windows.Forms.TextBox()
        Me.LtamCod3 = New System.Windows.Forms.TextBox()
        Me.Find2 = New System.Windows.Forms.PictureBox()
        Me.LtamLog3 = New System.Windows.Forms.TextBox()
        Me.LtamCod4 = New System.Windows.Forms.TextBox()
        Me.Find3 = New System.Windows.Forms.PictureBox()
        Me.LtamLog4 = New System.Windows.Forms.TextBox()
        Me.LtamCod5 = New System.Windows.Forms.TextBox()
        Me.Find4 = New System.Windows.Forms.PictureBox()
        Me.LtamLog5 = New System.Windows.Forms.TextBox()
        Me.LtamCod6 = New System.Windows.Forms.TextBox()
        Me.Find5 = New System.Windows.Forms.PictureBox()
        Me.LtamLog6 = New System.Windows.Forms.TextBox()
        Me.LtamCod7 = New System.Windows.Forms.TextBox()
        Me.Find6 = New System.Windows.Forms.PictureBox()
        Me.LtamLog7 = New System.Windows.Forms.TextBox()
        Me.LtamCod8 = New System.Windows.Forms.TextBox()
        Me.Find7 = New System.Windows.Forms.PictureBox()
        Me.LtamLog8 = New System.Windows.Forms.TextBox()
        Me.LtamCod9 = New System.Windows.Forms.TextBox()
        Me.Find8 = New System.Windows.Forms.PictureBox()
        Me.LtamLog9 = New System.Windows.Forms.TextBox()
        Me.LtamLog10 = New System.Windows.Forms.TextBox()
        Me.Find9 = New System.Windows.Forms.PictureBox()
        Me.LtamCod10 = New System.Windows.Forms.TextBox()
        Me.LtamLog11 = New System.Windows.Forms.TextBox()
        Me.Find11 = New System.Windows.Forms.PictureBox()
        Me.LtamCod11 = New System.Windows.Forms.TextBox()
        Me.LtamLog12 = New System.Windows.Forms.TextBox()
        Me.Find12 = New System.Windows.Forms.PictureBox()
        Me.LtamCod12 = New System.Windows.Forms.TextBox()
        Me.LtamLog13 = New System.Windows.Forms.TextBox()
        Me.Find13 = New System.Windows.Forms.PictureBox()
        Me.LtamCod13 = New System.Windows.Forms.TextBox()
        Me.LtamLog14 = New System.Windows.Forms.TextBox()
        Me.Find14 = New System.Windows.Forms.PictureBox()
        Me.LtamCod14 = New System.Windows.Forms.TextBox()
        Me.LtamLog15 = New System.Windows.Forms.TextBox()
        Me.Find15 = New System.Windows.Forms.PictureBox()
        Me.LtamCod15 = New System.Windows.Forms.TextBox()
        Me.LtamLog16 = New System.Windows.Forms.TextBox()
        Me.Find16 = New System.Windows.Forms.PictureBox()
        Me.LtamCod16 = New System.Windows.Forms.TextBox()
        Me.LtamLog17 = New System.Windows.Forms.TextBox()
        Me.Find17 = New System.Windows.Forms.PictureBox()
        Me.LtamCod17 = New System.Windows.Forms.TextBox()
        Me.LtamLog18 = New System.Windows.Forms.TextBox()
        Me.Find18 = New System.Windows.Forms.PictureBox()
        Me.LtamCod18 = New System.Windows.Forms.TextBox()
        Me.LtamLog19 = New System.Windows.Forms.TextBox()
        Me.Find19 = New System.Windows.Forms.PictureBox()
        Me.LtamCod19 = New System.Windows.Forms.TextBox()
        Me.LogsTabTabPage1 = New System.Windows.Forms.TabPage()
        Me.LcostLekt0 = New System.Windows.Forms.Label()
        Me.Lbl18 = New System.Windows.Forms.Label()
        Me.LcostLekt1 = New System.Windows.Forms.Label()
        Me.LcostLekt2 = New System.Windows.Forms.Label()
        Me.LcostLekt3 = New System.Windows.Forms.Label()
        Me.LcostLekt4 = New System.Windows.Forms.Label()
        Me.LcostLekt5 = New System.Windows.Forms.Label()
        Me.LcostLekt6 = New System.Windows.Forms.Label()
        Me.LcostLekt7 = New System.Windows.Forms.Label()
        Me.LcostLekt8 = New System.Windows.Forms.Label()
        Me.LcostLekt9 = New System.Windows.Forms.Label()
        Me.LcostLekt10 = New System.Windows.Forms.Label()
        Me.LcostLekt11 = New System.Windows.Forms.Label()
        Me.LcostLekt12 = New System.Windows.Forms.Label()
        Me.LcostLekt13 = New System.Windows.Forms.Label()
        Me.LcostLekt14 = New System.Windows.Forms.Label()
        Me.LcostLekt15 = New System.Windows.Forms.Label()
        Me.LcostLekt16 = New System.Windows.Forms.Label()
        Me.LcostLekt17 = New System.Windows.Forms.Label()
        Me.LcostLekt18 = New System.Windows.Forms.Label()
        Me.LcostLekt19 = New System.Windows.Forms.Label()
        Me.Find20 = New System.Windows.Forms.PictureBox()
        Me.LcostCod0 = New System.Windows.Forms.TextBox()
        Me.LcostLog0 = New System.Windows.Forms.TextBox()
        Me.LcostLog1 = New System.Windows.Forms.TextBox()
        Me.LcostCod1 = New System.Windows.Forms.TextBox()
        Me.Find21 = New System.Windows.Forms.PictureBox()
        Me.LcostLog2 = New System.Windows.Forms.TextBox()
        Me.LcostCod2 = New System.Windows.Forms.TextBox()
        Me.Find22 = New System.Windows.Forms.PictureBox()
        Me.LcostLog3 = New System.Windows.Forms.TextBox()
        Me.LcostCod3 = New System.Windows.Forms.TextBox()
        Me.Find23 = New System.Windows.Forms.PictureBox()
        Me.LcostLog4 = New System.Windows.Forms.TextBox()
        Me.LcostCod4 = New System.Windows.Forms.TextBox()
        Me.Find24 = New System.Windows.Forms.PictureBox()
        Me.LcostLog5 = New System.Windows.Forms.TextBox()
        Me.LcostCod5 = New System.Windows.Forms.TextBox()
        Me.Find25 = New System.Windows.Forms.PictureBox()
        Me.LcostLog6 = New System.Windows.Forms.TextBox()
        Me.LcostCod6 = New System.Windows.Forms.TextBox()
        Me.Find26 = New System.Windows.Forms.PictureBox()
        Me.LcostLog7 = New System.Windows.Forms.TextBox()
        Me.LcostCod7 = New System.Windows.Forms.TextBox()
        Me.Find27 = New System.Windows.Forms.PictureBox()
        Me.LcostLog8 = New System.Windows.Forms.TextBox()
        Me.LcostCod8 = New System.Windows.Forms.TextBox()
        Me.Find28 = New System.Windows.Forms.PictureBox()
        Me.LcostLog9 = New System.Windows.Forms.TextBox()
        Me.LcostCod9 = New System.Windows.Forms.TextBox()
        Me.Find29 = New System.Windows.Forms.PictureBox()
        Me.LcostCod10 = New System.Windows.Forms.TextBox()
        Me.LcostLog10 = New System.Windows.Forms.TextBox()
        Me.LcostCod11 = New System.Windows.Forms.TextBox()
        Me.LcostLog11 = New System.Windows.Forms.TextBox()
        Me.LcostCod12 = New System.Windows.Forms.TextBox()
        Me.LcostLog12 = New System.Windows.Forms.TextBox()
        Me.LcostCod13 = New System.Windows.Forms.TextBox()
        Me.LcostLog13 = New System.Windows.Forms.TextBox()
        Me.LcostCod14 = New System.Windows.Forms.TextBox()
        Me.LcostLog14 = New System.Windows.Forms.TextBox()
        Me.LcostCod15 = New System.Windows.Forms.TextBox()
        Me.LcostLog15 = New System.Windows.Forms.TextBox()
        Me.LcostCod16 = New System.Windows.Forms.TextBox()
        Me.LcostLog16 = New System.Windows.Forms.TextBox()
        Me.LcostCod17 = New System.Windows.Forms.TextBox()
        Me.LcostLog17 = New System.Windows.Forms.TextBox()
        Me.LcostCod18 = New System.Windows.Forms.TextBox()
        Me.LcostLog18 = New System.Windows.Forms.TextBox()
        Me.LcostCod19 = New System.Windows.Forms.TextBox()
        Me.LcostLog19 = New System.Windows.Forms.TextBox()
        Me.Find30 = New System.Windows.Forms.PictureBox()
        Me.Find31 = New System.Windows.Forms.PictureBox()
        Me.Find32 = New System.Windows.Forms.PictureBox()
        Me.Find33 = New System.Windows.Forms.PictureBox()
        Me.Find34 = New System.Windows.Forms.PictureBox()
        Me.Find35 = New System.Windows.Forms.PictureBox()
        Me.Find36 = New System.Windows.Forms.PictureBox()
        Me.Find37 = New System.Windows.Forms.PictureBox()
        Me.Find38 = New System.Windows.Forms.PictureBox()
        Me.Find39 = New System.Windows.Forms.PictureBox()
        Me.LogsTabTabPage2 = New System.Windows.Forms.TabPage()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl17 = New System.Windows.Forms.Label()
        Me.Lbl19 = New System.Windows.Forms.Label()
        Me.Lbl20 = New System.Windows.Forms.Label()
        Me.Lbl73 = New System.Windows.Forms.Label()
        Me.Lbl76 = New System.Windows.Forms.Label()
        Me.LhmLogs10 = New System.Windows.Forms.TextBox()
        Me.LhmLogs11 = New System.Windows.Forms.TextBox()
        Me.LhmLogs12 = New System.Windows.Forms.TextBox()
        Me.LhmLogs13 = New System.Windows.Forms.TextBox()
        Me.LhmLogs14 = New System.Windows.Forms.TextBox()
        Me.LhmLogs15 = New System.Windows.Forms.TextBox()
        Me.LhmLogs16 = New System.Windows.Forms.TextBox()
        Me.LhmLogs17 = New System.Windows.Forms.TextBox()
        Me.LhmLogs18 = New System.Windows.Forms.TextBox()
        Me.LhmLogs19 = New System.Windows.Forms.TextBox()
        Me.LhmLogs110 = New System.Windows.Forms.TextBox()
        Me.LhmLogs20 = New System.Windows.Forms.TextBox()
        Me.LhmLogs21 = New System.Windows.Forms.TextBox()
        Me.LhmLogs22 = New System.Windows.Forms.TextBox()
        Me.LhmLogs23 = New System.Windows.Forms.TextBox()
        Me.LhmLogs24 = New System.Windows.Forms.TextBox()
        Me.LhmLogs25 = New System.Windows.Forms.TextBox()
        Me.LhmLogs26 = New System.Windows.Forms.TextBox()
        Me.LhmLogs27 = New System.Windows.Forms.TextBox()
        Me.LhmLogs28 = New System.Windows.Forms.TextBox()
        Me.LhmLogs29 = New System.Windows.Forms.TextBox()
        Me.LhmLogs210 = New System.Windows.Forms.TextBox()
        Me.LogsTabTabPage3 = New System.Windows.Forms.TabPage()
        Me.LypaLogs210 = New System.Windows.Forms.TextBox()
        Me.LypaLogs29 = New System.Windows.Forms.TextBox()
        Me.LypaLogs28 = New System.Windows.Forms.TextBox()
        Me.LypaLogs27 = New System.Windows.Forms.TextBox()
        Me.LypaLogs26 = New System.Windows.Forms.TextBox()
        Me.LypaLogs25 = New System.Windows.Forms.TextBox()
        Me.LypaLogs24 = New System.Windows.Forms.TextBox()
        Me.LypaLogs23 = New System.Windows.Forms.TextBox()
        Me.LypaLogs22 = New System.Windows.Forms.TextBox()
        Me.LypaLogs21 = New System.Windows.Forms.TextBox()
        Me.LypaLogs20 = New System.Windows.Forms.TextBox()
        Me.LypaLogs110 = New System.Windows.Forms.TextBox()
        Me.LypaLogs19 = New System.Windows.Forms.TextBox()
        Me.LypaLogs18 = New System.Windows.Forms.TextBox()
        Me.LypaLogs17 = New System.Windows.Forms.TextBox()
        Me.LypaLogs16 = New System.Windows.Forms.TextBox()
        Me.LypaLogs15 = New System.Windows.Forms.TextBox()
        Me.LypaLogs14 = New System.Windows.Forms.TextBox()
        Me.LypaLogs13 = New System.Windows.Forms.TextBox()
        Me.LypaLogs12 = New System.Windows.Forms.TextBox()
        Me.LypaLogs11 = New System.Windows.Forms.TextBox()
        Me.LypaLogs10 = New System.Windows.Forms.TextBox()
        Me.Lbl75 = New System.Windows.Forms.Label()
        Me.Lbl74 = New System.Windows.Forms.Label()
        Me.Lbl41 = New System.Windows.Forms.Label()
        Me.Lbl39 = New System.Windows.Forms.Label()
        Me.Lbl38 = New System.Windows.Forms.Label()
        Me.Lbl37 = New System.Windows.Forms.Label()
        Me.Lbl36 = New System.Windows.Forms.Label()
        Me.Lbl35 = New System.Windows.Forms.Label()
        Me.Lbl34 = New System.Windows.Forms.Label()
        Me.Lbl33 = New System.Windows.Forms.Label()
        Me.Lbl32 = New System.Windows.Forms.Label()
        Me.Lbl31 = New System.Windows.Forms.Label()
        Me.Lbl30 = New System.Windows.Forms.Label()
        Me.Lbl29 = New System.Windows.Forms.Label()
        Me.Lbl28 = New System.Windows.Forms.Label()
        Me.Lbl27 = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl25 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl22 = New System.Windows.Forms.Label()
        Me.Lbl21 = New System.Windows.Forms.Label()
        Me.LogsTabTabPage4 = New System.Windows.Forms.TabPage()
        Me.LepagLog28 = New System.Windows.Forms.TextBox()
        Me.LepagLog27 = New System.Windows.Forms.TextBox()
        Me.LepagLog26 = New System.Windows.Forms.TextBox()
        Me.LepagLog25 = New System.Windows.Forms.TextBox()
        Me.LepagLog24 = New System.Windows.Forms.TextBox()
        Me.LepagLog23 = New System.Windows.Forms.TextBox()
        Me.LepagLog22 = New System.Windows.Forms.TextBox()
        Me.LepagLog21 = New System.Windows.Forms.TextBox()
        Me.LepagLog20 = New System.Windows.Forms.TextBox()
        Me.LepagCod9 = New System.Windows.Forms.TextBox()
        Me.Find49 = New System.Windows.Forms.PictureBox()
        Me.LepagCod8 = New System.Windows.Forms.TextBox()
        Me.LepagLog18 = New System.Windows.Forms.TextBox()
        Me.Find48 = New System.Windows.Forms.PictureBox()
        Me.LepagCod7 = New System.Windows.Forms.TextBox()
        Me.LepagLog17 = New System.Windows.Forms.TextBox()
        Me.Find47 = New System.Windows.Forms.PictureBox()
        Me.LepagCod6 = New System.Windows.Forms.TextBox()
        Me.LepagLog16 = New System.Windows.Forms.TextBox()
        Me.Find46 = New System.Windows.Forms.PictureBox()
        Me.LepagCod5 = New System.Windows.Forms.TextBox()
        Me.LepagLog15 = New System.Windows.Forms.TextBox()
        Me.Find45 = New System.Windows.Forms.PictureBox()
        Me.LepagCod4 = New System.Windows.Forms.TextBox()
        Me.LepagLog14 = New System.Windows.Forms.TextBox()
        Me.Find44 = New System.Windows.Forms.PictureBox()
        Me.LepagCod3 = New System.Windows.Forms.TextBox()
        Me.LepagLog13 = New System.Windows.Forms.TextBox()
        Me.Find43 = New System.Windows.Forms.PictureBox()
        Me.LepagCod2 = New System.Windows.Forms.TextBox()
        Me.LepagLog12 = New System.Windows.Forms.TextBox()
        Me.Find42 = New System.Windows.Forms.PictureBox()
        Me.LepagCod1 = New System.Windows.Forms.TextBox()
        Me.LepagLog11 = New System.Windows.Forms.TextBox()
        Me.Find41 = New System.Windows.Forms.PictureBox()
        Me.LepagCod0 = New System.Windows.Forms.TextBox()
        Me.LepagLog10 = New System.Windows.Forms.TextBox()
        Me.Find40 = New System.Windows.Forms.PictureBox()
        Me.LepagLog19 = New System.Windows.Forms.TextBox()
        Me.Lbl51 = New System.Windows.Forms.Label()
        Me.Lbl50 = New System.Windows.Forms.Label()
        Me.Lbl49 = New System.Windows.Forms.Label()
        Me.Lbl48 = New System.Windows.Forms.Label()
        Me.Lbl47 = New System.Windows.Forms.Label()
        Me.Lbl46 = New System.Windows.Forms.Label()
        Me.Lbl45 = New System.Windows.Forms.Label()
        Me.Lbl44 = New System.Windows.Forms.Label()
        Me.Lbl43 = New System.Windows.Forms.Label()
        Me.LepagLekt8 = New System.Windows.Forms.Label()
        Me.LepagLekt7 = New System.Windows.Forms.Label()
        Me.LepagLekt6 = New System.Windows.Forms.Label()
        Me.LepagLekt5 = New System.Windows.Forms.Label()
        Me.LepagLekt4 = New System.Windows.Forms.Label()
        Me.LepagLekt3 = New System.Windows.Forms.Label()
        Me.LepagLekt2 = New System.Windows.Forms.Label()
        Me.LepagLekt1 = New System.Windows.Forms.Label()
        Me.LepagLekt0 = New System.Windows.Forms.Label()
        Me.LepagLekt9 = New System.Windows.Forms.Label()
        Me.Lbl42 = New System.Windows.Forms.Label()
        Me.LogsTabTabPage5 = New System.Windows.Forms.TabPage()
        Me.Lbl52 = New System.Windows.Forms.Label()
        Me.Lbl53 = New System.Windows.Forms.Label()
        Me.Lbl54 = New System.Windows.Forms.Label()
        Me.Lbl55 = New System.Windows.Forms.Label()
        Me.Lbl56 = New System.Windows.Forms.Label()
        Me.Lbl57 = New System.Windows.Forms.Label()
        Me.Lbl58 = New System.Windows.Forms.Label()
        Me.Lbl59 = New System.Windows.Forms.Label()
        Me.Lbl60 = New System.Windows.Forms.Label()
        Me.Lbl61 = New System.Windows.Forms.Label()
        Me.Lbl82 = New System.Windows.Forms.Label()
        Me.LempLog0 = New System.Windows.Forms.TextBox()
        Me.LempLog1 = New System.Windows.Forms.TextBox()
        Me.LempLog2 = New System.Windows.Forms.TextBox()
        Me.LempLog3 = New System.Windows.Forms.TextBox()
        Me.LempLog4 = New System.Windows.Forms.TextBox()
        Me.LempLog5 = New System.Windows.Forms.TextBox()
        Me.LempLog6 = New System.Windows.Forms.TextBox()
        Me.LempLog7 = New System.Windows.Forms.TextBox()
        Me.LempLog8 = New System.Windows.Forms.TextBox()
        Me.LempLog9 = New System.Windows.Forms.TextBox()
        Me.LempLog10 = New System.Windows.Forms.TextBox()
        Me.LogsTabTabPage6 = New System.Windows.Forms.TabPage()
        Me.LtritLog8 = New System.Windows.Forms.TextBox()
        Me.LtritLog7 = New System.Windows.Forms.TextBox()
        Me.LtritLog6 = New System.Windows.Forms.TextBox()
        Me.LtritLog5 = New System.Windows.Forms.TextBox()
        Me.LtritLog4 = New System.Windows.Forms.TextBox()
        Me.LtritLog3 = New System.Windows.Forms.TextBox()
        Me.LtritLog2 = New System.Windows.Forms.TextBox()
        Me.LtritLog1 = New System.Windows.Forms.TextBox()
        Me.LtritLog0 = New System.Windows.Forms.TextBox()
        Me.LtritLog9 = New System.Windows.Forms.TextBox()
        Me.Lbl71 = New System.Windows.Forms.Label()
        Me.Lbl70 = New System.Windows.Forms.Label()
        Me.Lbl69 = New System.Windows.Forms.Label()
        Me.Lbl68 = New System.Windows.Forms.Label()
        Me.Lbl67 = New System.Windows.Forms.Label()
        Me.Lbl66 = New System.Windows.Forms.Label()
        Me.Lbl65 = New System.Windows.Forms.Label()
        Me.Lbl64 = New System.Windows.Forms.Label()
        Me.Lbl63 = New System.Windows.Forms.Label()
        Me.Lbl62 = New System.Windows.Forms.Label()
        Me.LogsTabTabPage7 = New System.Windows.Forms.TabPage()
        Me.LtamLekt20 = New System.Windows.Forms.Label()
        Me.Lbl72 = New System.Windows.Forms.Label()
        Me.LtamLekt21 = New System.Windows.Forms.Label()
        Me.LtamLekt22 = New System.Windows.Forms.Label()
        Me.LtamLekt23 = New System.Windows.Forms.Label()
        Me.LtamLekt24 = New System.Windows.Forms.Label()
        Me.LtamLekt25 = New System.Windows.Forms.Label()
        Me.LtamLekt26 = New System.Windows.Forms.Label()
        Me.LtamLekt27 = New System.Windows.Forms.Label()
        Me.LtamLekt28 = New System.Windows.Forms.Label()
        Me.LtamLekt29 = New System.Windows.Forms.Label()
        Me.LtamLekt30 = New System.Windows.Forms.Label()
        Me.LtamLekt31 = New System.Windows.Forms.Label()
        Me.LtamLekt32 = New System.Windows.Forms.Label()
        Me.LtamLekt33 = New System.Windows.Forms.Label()
        Me.LtamLekt34 = New System.Windows.Forms.Label()
        Me.LtamLekt35 = New System.Windows.Forms.Label()
        Me.LtamLekt36 = New System.Windows.Forms.Label()
        Me.LtamLekt37 = New System.Windows.Forms.Label()
        Me.LtamLekt38 = New System.Windows.Forms.Label()
        Me.LtamLekt39 = New System.Windows.Forms.Label()
        Me.LtamCod20 = New System.Windows.Forms.TextBox()
        Me.Find50 = New System.Windows.Forms.PictureBox()
        Me.LtamLog20 = New System.Windows.Forms.TextBox()
        Me.LtamCod21 = New System.Windows.Forms.TextBox()
        Me.Find51 = New System.Windows.Forms.PictureBox()
        Me.LtamLog21 = New System.Windows.Forms.TextBox()
        Me.LtamCod22 = New System.Windows.Forms.TextBox()
        Me.Find52 = New System.Windows.Forms.PictureBox()
        Me.LtamLog22 = New System.Windows.Forms.TextBox()
        Me.LtamCod23 = New System.Windows.Forms.TextBox()
        Me.Find53 = New System.Windows.Forms.PictureBox()
        Me.LtamLog23 = New System.Windows.Forms.TextBox()
        Me.LtamCod24 = New System.Windows.Forms.TextBox()
        Me.Find54 = New System.Windows.Forms.PictureBox()
        Me.LtamLog24 = New System.Windows.Forms.TextBox()
        Me.LtamCod25 = New System.Windows.Forms.TextBox()
        Me.Find55 = New System.Windows.Forms.PictureBox()
        Me.LtamLog25 = New System.Windows.Forms.TextBox()
        Me.LtamCod26 = New System.Windows.Forms.TextBox()
        Me.Find56 = New System.Windows.Forms.PictureBox()
        Me.LtamLog26 = New System.Windows.Forms.TextBox()
        Me.LtamCod27 = New System.Windows.Forms.TextBox()
        Me.Find57 = New System.Windows.Forms.PictureBox()
        Me.LtamLog27 = New System.Windows.Forms.TextBox()
        Me.LtamCod28 = New System.Windows.Forms.TextBox()
        Me.Find58 = New System.Windows.Forms.PictureBox()
        Me.LtamLog28 = New System.Windows.Forms.TextBox()
        Me.LtamCod29 = New System.Windows.Forms.TextBox()
        Me.Find59 = New System.Windows.Forms.PictureBox()
        Me.LtamLog29 = New System.Windows.Forms.TextBox()
        Me.LtamCod30 = New System.Windows.Forms.TextBox()
        Me.Find60 = New System.Windows.Forms.PictureBox()
        Me.LtamLog30 = New System.Windows.Forms.TextBox()
        Me.LtamCod31 = New System.Windows.Forms.TextBox()
        Me.Find61 = New System.Windows.Forms.PictureBox()
        Me.LtamLog31 = New System.Windows.Forms.TextBox()
        Me.LtamCod32 = New System.Windows.Forms.TextBox()
        Me.Find62 = New System.Windows.Forms.PictureBox()
        Me.LtamLog32 = New System.Windows.Forms.TextBox()
        Me.LtamCod33 = New System.Windows.Forms.TextBox()
        Me.Find63 = New System.Windows.Forms.PictureBox()
        Me.LtamLog33 = New System.Windows.Forms.TextBox()
        Me.LtamCod34 = New System.Windows.Forms.TextBox()
        Me.Find64 = New System.Windows.Forms.PictureBox()
        Me.LtamLog34 = New System.Windows.Forms.TextBox()
        Me.LtamCod35 = New System.Windows.Forms.TextBox()
        Me.Find65 = New System.Windows.Forms.PictureBox()
        Me.LtamLog35 = New System.Windows.Forms.TextBox()
        Me.LtamCod36 = New System.Windows.Forms.TextBox()
        Me.Find66 = New System.Windows.Forms.PictureBox()
        Me.LtamLog36 = New System.Windows.Forms.TextBox()
        Me.LtamCod37 = New System.Windows.Forms.TextBox()
        Me.Find67 = New System.Windows.Forms.PictureBox()
        Me.LtamLog37 = New System.Windows.Forms.TextBox()
        Me.LtamCod38 = New System.Windows.Forms.TextBox()
        Me.Find68 = New System.Windows.Forms.PictureBox()
        Me.LtamLog38 = New System.Windows.Forms.TextBox()
        Me.LtamCod39 = New System.Windows.Forms.TextBox()
        Me.Find69 = New System.Windows.Forms.PictureBox()
        Me.LtamLog39 = New System.Windows.Forms.TextBox()
        Me.LogsTabTabPage8 = New System.Windows.Forms.TabPage()
        Me.Lbl81 = New System.Windows.Forms.Label()
        Me.Lbl80 = New System.Windows.Forms.Label()
        Me.Lbl79 = New System.Windows.Forms.Label()
        Me.Lbl78 = New System.Windows.Forms.Label()
        Me.Lbl77 = New System.Windows.Forms.Label()
        Me.Lexodo4 = New System.Windows.Forms.TextBox()
        Me.Lexodo3 = New System.Windows.Forms.TextBox()
        Me.Lexodo2 = New System.Windows.Forms.TextBox()
        Me.Lexodo1 = New System.Windows.Forms.TextBox()
        Me.Lexodo0 = New System.Windows.Forms.TextBox()
        Me.Find = New Microsoft.VisualBasic.Compatibility.VB6.PictureBoxArray(Me.components)
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LcostCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LcostLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LcostLog = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LempLog = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LepagCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LepagLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LepagLog1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LepagLog2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Lexodo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LhmLogs1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LhmLogs2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LtamCod = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LtamLekt = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.LtamLog = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LtritLog = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LypaLogs1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LypaLogs2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.LogsTab.SuspendLayout()
        Me.LogsTabTabPage0.SuspendLayout()
        CType(Me.Find10, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Find11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find19, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogsTabTabPage1.SuspendLayout()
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
        CType(Me.Find31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogsTabTabPage2.SuspendLayout()
        Me.LogsTabTabPage3.SuspendLayout()
        Me.LogsTabTabPage4.SuspendLayout()
        CType(Me.Find49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find40, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogsTabTabPage5.SuspendLayout()
        Me.LogsTabTabPage6.SuspendLayout()
        Me.LogsTabTabPage7.SuspendLayout()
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
        CType(Me.Find61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find62, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find67, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find68, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Find69, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LogsTabTabPage8.SuspendLayout()
        CType(Me.Find, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LcostCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LcostLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LcostLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LempLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LepagCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LepagLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LepagLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LepagLog2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lexodo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LhmLogs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LhmLogs2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LtamCod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LtamLekt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LtamLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LtritLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LypaLogs1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LypaLogs2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DelBut
        '
        Me.DelBut.BackColor = System.Drawing.SystemColors.Control
        Me.DelBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DelBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DelBut.Location = New System.Drawing.Point(86, 512)
        Me.DelBut.Name = "DelBut"
        Me.DelBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DelBut.Size = New System.Drawing.Size(82, 22)
        Me.DelBut.TabIndex = 220
        Me.DelBut.Text = "Διαγραφή"
        Me.ToolTip1.SetToolTip(Me.DelBut, "Διαγραφή λογαριασμών")
        Me.DelBut.UseVisualStyleBackColor = False
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(3, 512)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 219
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέων λογαριασμών) ή Μεταβολή (καταχώριση υπάρχουσών λογαριασ" & _
        "μών)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'DefBut
        '
        Me.DefBut.BackColor = System.Drawing.SystemColors.Control
        Me.DefBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.DefBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DefBut.Location = New System.Drawing.Point(258, 512)
        Me.DefBut.Name = "DefBut"
        Me.DefBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DefBut.Size = New System.Drawing.Size(82, 22)
        Me.DefBut.TabIndex = 222
        Me.DefBut.Text = "Default"
        Me.DefBut.UseVisualStyleBackColor = False
        '
        'CopyBut
        '
        Me.CopyBut.BackColor = System.Drawing.SystemColors.Control
        Me.CopyBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.CopyBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyBut.Location = New System.Drawing.Point(168, 512)
        Me.CopyBut.Name = "CopyBut"
        Me.CopyBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CopyBut.Size = New System.Drawing.Size(90, 22)
        Me.CopyBut.TabIndex = 221
        Me.CopyBut.Text = "Αντιγραφή"
        Me.CopyBut.UseVisualStyleBackColor = False
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(340, 512)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 223
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'LogsTab
        '
        Me.LogsTab.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage0)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage1)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage2)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage3)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage4)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage5)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage6)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage7)
        Me.LogsTab.Controls.Add(Me.LogsTabTabPage8)
        Me.LogsTab.ItemSize = New System.Drawing.Size(42, 18)
        Me.LogsTab.Location = New System.Drawing.Point(3, 3)
        Me.LogsTab.Multiline = True
        Me.LogsTab.Name = "LogsTab"
        Me.LogsTab.SelectedIndex = 5
        Me.LogsTab.Size = New System.Drawing.Size(537, 512)
        Me.LogsTab.TabIndex = 222
        '
        'LogsTabTabPage0
        '
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt0)
        Me.LogsTabTabPage0.Controls.Add(Me.Lbl40)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt1)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt2)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt3)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt4)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt5)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt6)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt7)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt8)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt9)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt10)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt11)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt12)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt13)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt14)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt15)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt16)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt17)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt18)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLekt19)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod0)
        Me.LogsTabTabPage0.Controls.Add(Me.Find10)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog0)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod1)
        Me.LogsTabTabPage0.Controls.Add(Me.Find0)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog1)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod2)
        Me.LogsTabTabPage0.Controls.Add(Me.Find1)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog2)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod3)
        Me.LogsTabTabPage0.Controls.Add(Me.Find2)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog3)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod4)
        Me.LogsTabTabPage0.Controls.Add(Me.Find3)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog4)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod5)
        Me.LogsTabTabPage0.Controls.Add(Me.Find4)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog5)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod6)
        Me.LogsTabTabPage0.Controls.Add(Me.Find5)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog6)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod7)
        Me.LogsTabTabPage0.Controls.Add(Me.Find6)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog7)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod8)
        Me.LogsTabTabPage0.Controls.Add(Me.Find7)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog8)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod9)
        Me.LogsTabTabPage0.Controls.Add(Me.Find8)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog9)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog10)
        Me.LogsTabTabPage0.Controls.Add(Me.Find9)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod10)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog11)
        Me.LogsTabTabPage0.Controls.Add(Me.Find11)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod11)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog12)
        Me.LogsTabTabPage0.Controls.Add(Me.Find12)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod12)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog13)
        Me.LogsTabTabPage0.Controls.Add(Me.Find13)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod13)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog14)
        Me.LogsTabTabPage0.Controls.Add(Me.Find14)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod14)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog15)
        Me.LogsTabTabPage0.Controls.Add(Me.Find15)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod15)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog16)
        Me.LogsTabTabPage0.Controls.Add(Me.Find16)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod16)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog17)
        Me.LogsTabTabPage0.Controls.Add(Me.Find17)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod17)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog18)
        Me.LogsTabTabPage0.Controls.Add(Me.Find18)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod18)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamLog19)
        Me.LogsTabTabPage0.Controls.Add(Me.Find19)
        Me.LogsTabTabPage0.Controls.Add(Me.LtamCod19)
        Me.LogsTabTabPage0.Location = New System.Drawing.Point(4, 43)
        Me.LogsTabTabPage0.Name = "LogsTabTabPage0"
        Me.LogsTabTabPage0.Size = New System.Drawing.Size(529, 474)
        Me.LogsTabTabPage0.TabIndex = 0
        Me.LogsTabTabPage0.Text = "Ταμείων 1"
        '
        'LtamLekt0
        '
        Me.LtamLekt0.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt0, CType(0, Short))
        Me.LtamLekt0.Location = New System.Drawing.Point(66, 25)
        Me.LtamLekt0.Name = "LtamLekt0"
        Me.LtamLekt0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt0.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt0.TabIndex = 224
        '
        'Lbl40
        '
        Me.Lbl40.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl40, CType(40, Short))
        Me.Lbl40.Location = New System.Drawing.Point(3, 4)
        Me.Lbl40.Name = "Lbl40"
        Me.Lbl40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl40.Size = New System.Drawing.Size(521, 18)
        Me.Lbl40.TabIndex = 225
        Me.Lbl40.Text = "   Ταμεία                                     Λογαριασμός"
        '
        'LtamLekt1
        '
        Me.LtamLekt1.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt1, CType(1, Short))
        Me.LtamLekt1.Location = New System.Drawing.Point(66, 46)
        Me.LtamLekt1.Name = "LtamLekt1"
        Me.LtamLekt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt1.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt1.TabIndex = 227
        '
        'LtamLekt2
        '
        Me.LtamLekt2.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt2, CType(2, Short))
        Me.LtamLekt2.Location = New System.Drawing.Point(66, 67)
        Me.LtamLekt2.Name = "LtamLekt2"
        Me.LtamLekt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt2.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt2.TabIndex = 229
        '
        'LtamLekt3
        '
        Me.LtamLekt3.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt3, CType(3, Short))
        Me.LtamLekt3.Location = New System.Drawing.Point(66, 88)
        Me.LtamLekt3.Name = "LtamLekt3"
        Me.LtamLekt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt3.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt3.TabIndex = 231
        '
        'LtamLekt4
        '
        Me.LtamLekt4.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt4, CType(4, Short))
        Me.LtamLekt4.Location = New System.Drawing.Point(66, 109)
        Me.LtamLekt4.Name = "LtamLekt4"
        Me.LtamLekt4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt4.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt4.TabIndex = 233
        '
        'LtamLekt5
        '
        Me.LtamLekt5.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt5, CType(5, Short))
        Me.LtamLekt5.Location = New System.Drawing.Point(66, 130)
        Me.LtamLekt5.Name = "LtamLekt5"
        Me.LtamLekt5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt5.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt5.TabIndex = 235
        '
        'LtamLekt6
        '
        Me.LtamLekt6.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt6, CType(6, Short))
        Me.LtamLekt6.Location = New System.Drawing.Point(66, 151)
        Me.LtamLekt6.Name = "LtamLekt6"
        Me.LtamLekt6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt6.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt6.TabIndex = 237
        '
        'LtamLekt7
        '
        Me.LtamLekt7.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt7, CType(7, Short))
        Me.LtamLekt7.Location = New System.Drawing.Point(66, 172)
        Me.LtamLekt7.Name = "LtamLekt7"
        Me.LtamLekt7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt7.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt7.TabIndex = 239
        '
        'LtamLekt8
        '
        Me.LtamLekt8.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt8.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt8, CType(8, Short))
        Me.LtamLekt8.Location = New System.Drawing.Point(66, 193)
        Me.LtamLekt8.Name = "LtamLekt8"
        Me.LtamLekt8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt8.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt8.TabIndex = 241
        '
        'LtamLekt9
        '
        Me.LtamLekt9.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt9.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt9, CType(9, Short))
        Me.LtamLekt9.Location = New System.Drawing.Point(66, 214)
        Me.LtamLekt9.Name = "LtamLekt9"
        Me.LtamLekt9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt9.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt9.TabIndex = 243
        '
        'LtamLekt10
        '
        Me.LtamLekt10.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt10.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt10, CType(10, Short))
        Me.LtamLekt10.Location = New System.Drawing.Point(66, 235)
        Me.LtamLekt10.Name = "LtamLekt10"
        Me.LtamLekt10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt10.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt10.TabIndex = 245
        '
        'LtamLekt11
        '
        Me.LtamLekt11.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt11.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt11, CType(11, Short))
        Me.LtamLekt11.Location = New System.Drawing.Point(66, 256)
        Me.LtamLekt11.Name = "LtamLekt11"
        Me.LtamLekt11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt11.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt11.TabIndex = 247
        '
        'LtamLekt12
        '
        Me.LtamLekt12.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt12.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt12, CType(12, Short))
        Me.LtamLekt12.Location = New System.Drawing.Point(66, 277)
        Me.LtamLekt12.Name = "LtamLekt12"
        Me.LtamLekt12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt12.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt12.TabIndex = 249
        '
        'LtamLekt13
        '
        Me.LtamLekt13.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt13.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt13, CType(13, Short))
        Me.LtamLekt13.Location = New System.Drawing.Point(66, 298)
        Me.LtamLekt13.Name = "LtamLekt13"
        Me.LtamLekt13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt13.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt13.TabIndex = 251
        '
        'LtamLekt14
        '
        Me.LtamLekt14.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt14.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt14, CType(14, Short))
        Me.LtamLekt14.Location = New System.Drawing.Point(66, 319)
        Me.LtamLekt14.Name = "LtamLekt14"
        Me.LtamLekt14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt14.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt14.TabIndex = 253
        '
        'LtamLekt15
        '
        Me.LtamLekt15.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt15.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt15, CType(15, Short))
        Me.LtamLekt15.Location = New System.Drawing.Point(66, 340)
        Me.LtamLekt15.Name = "LtamLekt15"
        Me.LtamLekt15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt15.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt15.TabIndex = 255
        '
        'LtamLekt16
        '
        Me.LtamLekt16.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt16.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt16, CType(16, Short))
        Me.LtamLekt16.Location = New System.Drawing.Point(66, 361)
        Me.LtamLekt16.Name = "LtamLekt16"
        Me.LtamLekt16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt16.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt16.TabIndex = 257
        '
        'LtamLekt17
        '
        Me.LtamLekt17.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt17.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt17, CType(17, Short))
        Me.LtamLekt17.Location = New System.Drawing.Point(66, 382)
        Me.LtamLekt17.Name = "LtamLekt17"
        Me.LtamLekt17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt17.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt17.TabIndex = 259
        '
        'LtamLekt18
        '
        Me.LtamLekt18.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt18.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt18, CType(18, Short))
        Me.LtamLekt18.Location = New System.Drawing.Point(66, 403)
        Me.LtamLekt18.Name = "LtamLekt18"
        Me.LtamLekt18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt18.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt18.TabIndex = 261
        '
        'LtamLekt19
        '
        Me.LtamLekt19.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLekt19.Cursor = System.Windows.Forms.Cursors.Default
        Me.LtamLekt19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LtamLekt.SetIndex(Me.LtamLekt19, CType(19, Short))
        Me.LtamLekt19.Location = New System.Drawing.Point(66, 424)
        Me.LtamLekt19.Name = "LtamLekt19"
        Me.LtamLekt19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamLekt19.Size = New System.Drawing.Size(296, 18)
        Me.LtamLekt19.TabIndex = 263
        '
        'LtamCod0
        '
        Me.LtamCod0.AcceptsReturn = True
        Me.LtamCod0.BackColor = System.Drawing.SystemColors.Window
        Me.LtamCod0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamCod0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamCod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamCod.SetIndex(Me.LtamCod0, CType(0, Short))
        Me.LtamCod0.Location = New System.Drawing.Point(24, 25)
        Me.LtamCod0.MaxLength = 4
        Me.LtamCod0.Name = "LtamCod0"
        Me.LtamCod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LtamCod0.Size = New System.Drawing.Size(40, 15)
        Me.LtamCod0.TabIndex = 0
        '
        'Find10
        '
        Me.Find10.BackColor = System.Drawing.SystemColors.Control
        Me.Find10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Find10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Find10.Image = CType(resources.GetObject("Find10.Image"), System.Drawing.Image)
        Me.Find.SetIndex(Me.Find10, CType(10, Short))
        Me.Find10.Location = New System.Drawing.Point(3, 235)
        Me.Find10.Name = "Find10"
        Me.Find10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Find10.Size = New System.Drawing.Size(16, 16)
        Me.Find10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Find10.TabIndex = 223
        Me.Find10.TabStop = False
        '
        'LtamLog0
        '
        Me.LtamLog0.AcceptsReturn = True
        Me.LtamLog0.BackColor = System.Drawing.SystemColors.Window
        Me.LtamLog0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LtamLog0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.LtamLog0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LtamLog.SetIndex(Me.LtamLog0, CType(0, Short))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
#End Region 
End Class
