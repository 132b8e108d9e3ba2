<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class YpoxrDt
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        MdiParent = My.Forms.Main
        My.Forms.Main.Show()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents Yfmy As System.Windows.Forms.TextBox
    Public WithEvents Yxora As System.Windows.Forms.ComboBox
    Public WithEvents YeidApod1 As System.Windows.Forms.ComboBox
    Public WithEvents Yposo11 As System.Windows.Forms.TextBox
    Public WithEvents Yposo10 As System.Windows.Forms.TextBox
    Public WithEvents Yposo9 As System.Windows.Forms.TextBox
    Public WithEvents Yposo8 As System.Windows.Forms.TextBox
    Public WithEvents Yposo7 As System.Windows.Forms.TextBox
    Public WithEvents Yposo6 As System.Windows.Forms.TextBox
    Public WithEvents Yposo5 As System.Windows.Forms.TextBox
    Public WithEvents Yposo4 As System.Windows.Forms.TextBox
    Public WithEvents Yposo3 As System.Windows.Forms.TextBox
    Public WithEvents Yposo2 As System.Windows.Forms.TextBox
    Public WithEvents Yposo1 As System.Windows.Forms.TextBox
    Public WithEvents Yposo0 As System.Windows.Forms.TextBox
    Public WithEvents Ytekna As System.Windows.Forms.TextBox
    Public WithEvents Yamka As System.Windows.Forms.TextBox
    Public WithEvents YeidApod0 As System.Windows.Forms.ComboBox
    Public WithEvents Yafm As System.Windows.Forms.TextBox
    Public WithEvents Yepon As System.Windows.Forms.TextBox
    Public WithEvents Ccode As System.Windows.Forms.TextBox
    Public WithEvents SaveBut As System.Windows.Forms.Button
    Public WithEvents ExitBut As System.Windows.Forms.Button
    Public WithEvents Lbl36 As System.Windows.Forms.Label
    Public WithEvents Lbl16 As System.Windows.Forms.Label
    Public WithEvents Lbl15 As System.Windows.Forms.Label
    Public WithEvents Lbl14 As System.Windows.Forms.Label
    Public WithEvents Lbl13 As System.Windows.Forms.Label
    Public WithEvents Lbl12 As System.Windows.Forms.Label
    Public WithEvents Lbl11 As System.Windows.Forms.Label
    Public WithEvents Lbl10 As System.Windows.Forms.Label
    Public WithEvents Lbl9 As System.Windows.Forms.Label
    Public WithEvents Lbl8 As System.Windows.Forms.Label
    Public WithEvents Lbl6 As System.Windows.Forms.Label
    Public WithEvents Lbl5 As System.Windows.Forms.Label
    Public WithEvents Lbl4 As System.Windows.Forms.Label
    Public WithEvents Lbl3 As System.Windows.Forms.Label
    Public WithEvents Lbl1 As System.Windows.Forms.Label
    Public WithEvents Lbl23 As System.Windows.Forms.Label
    Public WithEvents Lbl24 As System.Windows.Forms.Label
    Public WithEvents Lbl26 As System.Windows.Forms.Label
    Public WithEvents Lbl7 As System.Windows.Forms.Label
    Public WithEvents Lbl2 As System.Windows.Forms.Label
    Public WithEvents Cepon As System.Windows.Forms.Label
    Public WithEvents Lbl0 As System.Windows.Forms.Label
    Public WithEvents Lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    Public WithEvents YeidApod As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Public WithEvents Yposo As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.SaveBut = New System.Windows.Forms.Button()
        Me.Yfmy = New System.Windows.Forms.TextBox()
        Me.Yxora = New System.Windows.Forms.ComboBox()
        Me.YeidApod1 = New System.Windows.Forms.ComboBox()
        Me.Yposo11 = New System.Windows.Forms.TextBox()
        Me.Yposo10 = New System.Windows.Forms.TextBox()
        Me.Yposo9 = New System.Windows.Forms.TextBox()
        Me.Yposo8 = New System.Windows.Forms.TextBox()
        Me.Yposo7 = New System.Windows.Forms.TextBox()
        Me.Yposo6 = New System.Windows.Forms.TextBox()
        Me.Yposo5 = New System.Windows.Forms.TextBox()
        Me.Yposo4 = New System.Windows.Forms.TextBox()
        Me.Yposo3 = New System.Windows.Forms.TextBox()
        Me.Yposo2 = New System.Windows.Forms.TextBox()
        Me.Yposo1 = New System.Windows.Forms.TextBox()
        Me.Yposo0 = New System.Windows.Forms.TextBox()
        Me.Ytekna = New System.Windows.Forms.TextBox()
        Me.Yamka = New System.Windows.Forms.TextBox()
        Me.YeidApod0 = New System.Windows.Forms.ComboBox()
        Me.Yafm = New System.Windows.Forms.TextBox()
        Me.Yepon = New System.Windows.Forms.TextBox()
        Me.Ccode = New System.Windows.Forms.TextBox()
        Me.ExitBut = New System.Windows.Forms.Button()
        Me.Lbl36 = New System.Windows.Forms.Label()
        Me.Lbl16 = New System.Windows.Forms.Label()
        Me.Lbl15 = New System.Windows.Forms.Label()
        Me.Lbl14 = New System.Windows.Forms.Label()
        Me.Lbl13 = New System.Windows.Forms.Label()
        Me.Lbl12 = New System.Windows.Forms.Label()
        Me.Lbl11 = New System.Windows.Forms.Label()
        Me.Lbl10 = New System.Windows.Forms.Label()
        Me.Lbl9 = New System.Windows.Forms.Label()
        Me.Lbl8 = New System.Windows.Forms.Label()
        Me.Lbl6 = New System.Windows.Forms.Label()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.Lbl23 = New System.Windows.Forms.Label()
        Me.Lbl24 = New System.Windows.Forms.Label()
        Me.Lbl26 = New System.Windows.Forms.Label()
        Me.Lbl7 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Cepon = New System.Windows.Forms.Label()
        Me.Lbl0 = New System.Windows.Forms.Label()
        Me.Lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(components)
        Me.YeidApod = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(components)
        Me.YeidApod2 = New System.Windows.Forms.ComboBox()
        Me.Yposo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(components)
        Me.Lbl17 = New System.Windows.Forms.Label()
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.YeidApod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Yposo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveBut
        '
        Me.SaveBut.BackColor = System.Drawing.SystemColors.Control
        Me.SaveBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.SaveBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveBut.Location = New System.Drawing.Point(581, 182)
        Me.SaveBut.Name = "SaveBut"
        Me.SaveBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SaveBut.Size = New System.Drawing.Size(82, 22)
        Me.SaveBut.TabIndex = 21
        Me.SaveBut.Text = "Αποδοχή"
        Me.ToolTip1.SetToolTip(Me.SaveBut, "Εισαγωγή (καταχώριση νέου προμηθευτή) ή Μεταβολή (καταχώριση υπάρχοντος ρομηθευ" & _
        "τή)")
        Me.SaveBut.UseVisualStyleBackColor = False
        '
        'Yfmy
        '
        Me.Yfmy.AcceptsReturn = True
        Me.Yfmy.BackColor = System.Drawing.SystemColors.Window
        Me.Yfmy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yfmy.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yfmy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yfmy.Location = New System.Drawing.Point(162, 335)
        Me.Yfmy.MaxLength = 5
        Me.Yfmy.Name = "Yfmy"
        Me.Yfmy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yfmy.Size = New System.Drawing.Size(50, 15)
        Me.Yfmy.TabIndex = 20
        Me.Yfmy.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yxora
        '
        Me.Yxora.BackColor = System.Drawing.SystemColors.Window
        Me.Yxora.Cursor = System.Windows.Forms.Cursors.Default
        Me.Yxora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Yxora.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Yxora.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yxora.Items.AddRange(New Object() {"", "SH-ΑΓΙΑ ΕΛΕΝΗ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "LC-ΑΓΙΑ ΛΟΥΚΙΑ", "VC-ΑΓΙΟΣ ΒΙΚΕΝΤΙΟΣ", "SM-ΑΓΙΟΣ ΜΑΡΙΝΟΣ", "PM-ΑΓΙΟΣ ΠΕΤΡΟΣ ΚΑΙ ΜΙΚΕΛΟΝ", "KN-ΑΓΙΟΣ ΧΡΙΣΤΟΦΟΡΟΣ ΚΑΙ ΝΕΒΙΣ", "AO-ΑΓΚΟΛΑ", "AZ-ΑΖΕΡΜΠΑΪΤΖΑΝ", "XA-ΑΖΟΡΕΣ", "EG-ΑΙΓΥΠΤΟΣ", "ET-ΑΙΘΙΟΠΙΑ", "HT-ΑΪΤΗ", "20-ΑΚΑΘΟΡΙΣΤΟΣ", "CI-ΑΚΤΗ ΕΛΕΦΑΝΤΟΣΤΟΥ", "AL-ΑΛΒΑΝΙΑ", "DZ-ΑΛΓΕΡΙΑ", "XF-ΑΜΕΡΙΚΑΝΙΚΗ ΩΚΕΑΝΙΑ", "AI-ΑΝΓΚΟΥΙΛΑ", "AD-ΑΝΔΟΡΡΑ", "21-ΑΝΙΘΑΓΕΝΗΣ", "AG-ΑΝΤΙΓΚΟΥΑ ΚΑΙ ΜΠΑΡΜΠΟΥΝΤΑ", "AR-ΑΡΓΕΝΤΙΝΗ", "AM-ΑΡΜΕΝΙΑ", "AW-ΑΡΟΥΜΠΑ", "AU-ΑΥΣΤΡΑΛΙΑ", "XE-ΑΥΣΤΡΑΛΙΑΝΗ ΩΚΕΑΝΙΑ", "AT-ΑΥΣΤΡΙΑ", "AF-ΑΦΓΑΝΙΣΤΑΝ", "JE-ΒΑΪΛΛΑΤΟ ΤΟΥ ΤΖΕΡΣΕΫ", "VU-ΒΑΝΟΥΑΤΟΥ", "BE-ΒΕΛΓΙΟ", "VE-ΒΕΝΕΖΟΥΕΛΑ", "BM-ΒΕΡΜΟΥΔΕΣ", "VN-ΒΙΕΤΝΑΜ", "BO-ΒΟΛΙΒΙΑ", "KP-ΒΟΡΕΙΑ ΚΟΡΕΑ", "BA-ΒΟΣΝΙΑ-ΕΡΖΕΓΟΒΙΝΗ", "BG-ΒΟΥΛΓΑΡΙΑ", "BR-ΒΡΑΖΙΛΙΑ", "VG-ΒΡΕΤ. ΠΑΡΘ.", "IO-ΒΡΕΤΑΝΙΚΟ ΈΔΑΦΟΣ ΙΝΔ. ΩΚΕΑΝΟΥ", "FR-ΓΑΛΛΙΑ", "GF-ΓΑΛΛΙΚΗ ΓΟΥΙΑΝΑ", "PF-ΓΑΛΛΙΚΗ ΠΟΛΥΝΗΣΙΑ", "DE-ΓΕΡΜΑΝΙΑ", "GE-ΓΕΩΡΓΙΑ", "GI-ΓΙΒΡΑΛΤΑΡ", "GM-ΓΚΑΜΠΙΑ", "GA-ΓΚΑΜΠΟΝ", "GH-ΓΚΑΝΑ", "GP-ΓΟΥΑΔΕΛΟΥΠΗ", "GT-ΓΟΥΑΤΕΜΑΛΑ", "GY-ΓΟΥΙΑΝΑ", "GN-ΓΟΥΙΝΕΑ", "GW-ΓΟΥΙΝΕΑ ΜΠΙΣΣΑΟΥ", "GD-ΓΡΕΝΑΔΑ", "GL-ΓΡΟΙΛΑΝΔΙΑ", "DK-ΔΑΝΙΑ", "CF-ΔΗΜ. ΚΕΝΤΡΙΚΗΣ ΑΦΡΙΚΗΣ", "CZ-ΔΗΜΟΚΡΑΤΙΑ ΤΗΣ ΤΣΕΧΙΑΣ", "DO-ΔΟΜΙΝΙΚΑΝΗ ΔΗΜΟΚΡΑΤΙΑ", "WS-ΔΥΤΙΚΗ ΣΑΜΟΑ", "SV-ΕΛ ΣΑΛΒΑΔΟΡ", "CH-ΕΛΒΕΤΙΑ", "GR-ΕΛΛΑΔΑ", "AE-ΕΝΩΜΕΝΑ ΑΡΑΒΙΚΑ ΕΜΙΡΑΤΑ", "999-ΕΞΩΤΕΡΙΚΟ", "ER-ΕΡΥΘΡΑΙΑ", "EE-ΕΣΘΟΝΙΑ", "ZR-ΖΑΪΡ", "ZM-ΖΑΜΠΙΑ", "ZW-ΖΙΜΠΑΜΠΟΥΕ", "US-ΗΝΩΜΕΝΕΣ ΠΟΛ. ΤΗΣ ΑΜΕΡΙΚΗΣ", "GB-ΗΝΩΜΕΝΟ ΒΑΣΙΛΕΙΟ", "XC-ΘΕΟΥΤΑ ΚΑΙ ΜΕΛΙΛΙΑ", "JM-ΙΑΜΑΪΚΗ ( ΤΖΑΜΑΪΚΑ )", "JP-ΙΑΠΩΝΙΑ", "11-ΙΜΒΡΟΣ", "IN-ΙΝΔΙΑ", "ID-ΙΝΔΟΝΗΣΙΑ", "JO-ΙΟΡΔΑΝΙΑ", "IQ-ΙΡΑΚ", "IR-ΙΡΑΝ", "IE-ΙΡΛΑΝΔΙΑ", "GQ-ΙΣΗΜΕΡΙΝΗ ΓΟΥΙΝΕΑ", "EC-ΙΣΗΜΕΡΙΝΟΣ", "IS-ΙΣΛΑΝΔΙΑ", "ES-ΙΣΠΑΝΙΑ (ΔΕΝ ΣΥΜΠΕΡΙΛ. XB, XC)", "IL-ΙΣΡΑΗΛ", "IT-ΙΤΑΛΙΑ", "KZ-ΚΑΖΑΚΣΤΑΝ", "CM-ΚΑΜΕΡΟΥΝ", "KH-ΚΑΜΠΟΤΖΗ", "CA-ΚΑΝΑΔΑΣ", "XB-ΚΑΝΑΡΙΟΙ ΝΗΣΟΙ", "QA-ΚΑΤΑΡ", "XI-ΚΑΤΕΧΟΜΕΝΑ ΕΔΑΦΗ", "NL-ΚΑΤΩ ΧΩΡΕΣ", "KE-ΚΕΝΥΑ", "CN-ΚΙΝΑ", "KG-ΚΙΡΓΙΖΙΑ", "KI-ΚΙΡΙΜΠΑΤΙ", "CO-ΚΟΛΟΜΒΙΑ", "KM-ΚΟΜΟΡΕΣ", "CG-ΚΟΝΓΚΟ", "30-ΚΟΣΟΒΟ", "CR-ΚΟΣΤΑ ΡΙΚΑ", "CU-ΚΟΥΒΑ", "KW-ΚΟΥΒΕΙΤ", "HR-ΚΡΟΑΤΙΑ", "CY-ΚΥΠΡΟΣ", "10-ΚΩΝΣΤΑΝΤΙΝΟΥΠΟΛΙΣ", "LA-ΛΑΟΣ", "LS-ΛΕΣΟΘΟ", "LV-ΛΕΤΟΝΙΑ", "BY-ΛΕΥΚΟΡΩΣΙΑ", "LB-ΛΙΒΑΝΟΣ", "LR-ΛΙΒΕΡΙΑ", "LY-ΛΙΒΥΗ", "LT-ΛΙΘΟΥΑΝΙΑ", "LI-ΛΙΧΤΕΝΣΤΑΪΝ", "LU-ΛΟΥΞΕΜΒΟΥΡΓΟ", "YT-ΜΑΓΙΟΤ", "MG-ΜΑΔΑΓΑΣΚΑΡΗ", "MO-ΜΑΚΑΟ", "MY-ΜΑΛΑΙΣΙΑ", "MW-ΜΑΛΑΟΥΙ", "MV-ΜΑΛΔΙΒΕΣ", "ML-ΜΑΛΙ", "MT-ΜΑΛΤΑ", "MA-ΜΑΡΟΚO", "MQ-ΜΑΡΤΙΝΙΚΑ", "MU-ΜΑΥΡΙΚΙΟΣ", "MR-ΜΑΥΡΙΤΑΝΙΑ", "XM-ΜΑΥΡΟΒΟΥΝΙΟ", "MX-ΜΕΞΙΚΟ", "BU-ΜΙΑΝΜΑΡ (ΒΙΡΜΑΝΙΑ)", "13-ΜΙΚΡΑ ΑΣΙΑ", "MN-ΜΟΓΓΟΛΙΑ", "MZ-ΜΟΖΑΜΒΙΚΗ", "MD-ΜΟΛΔΑΒΙΑ", "MC-ΜΟΝΑΚΟ", "MS-ΜΟΝΤΣΕΡΑΤ", "BD-ΜΠΑΓΚΛΑΝΤΕΣ", "BB-ΜΠΑΡΜΠΑΝΤΟΣ", "BS-ΜΠΑΧΑΜΕΣ", "BH-ΜΠΑΧΡΕΙΝ", "BZ-ΜΠΕΛΙΖ", "BJ-ΜΠΕΝΙΝ", "BW-ΜΠΟΤΣΟΥΑΝΑ", "BF-ΜΠΟΥΡΚΙΝΑ ΦΑΣΟ (ΠΡΩΗΝ ΑΝΩ ΒΟΛΤ", "BI-ΜΠΟΥΡΟΥΝΤΙ", "BT-ΜΠΟΥΤΑΝ", "BN-ΜΠΡΟΥΝΕΙ", "NA-ΝΑΜΙΜΠΙΑ", "NR-ΝΑΟΥΡΟΥ", "NZ-ΝΕΑ ΖΗΛΑΝΔΙΑ", "NC-ΝΕΑ ΚΑΛΗΔΟΝΙΑ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "XG-ΝΕΟΖΗΛΑΝΔΙΚΗ ΩΚΕΑΝΙΑ", "NP-ΝΕΠΑΛ", "MP-ΝΗΣΟΙ ΒΟΡΕΙΕΣ ΜΑΡΙΑΝΕΣ", "XO-ΝΗΣΟΙ ΒΟΡΕΙΕΣ ΜΑΡΙΑΝΕΣ", "KY-ΝΗΣΟΙ ΚΑΙΜΑΝ", "MH-ΝΗΣΟΙ ΜΑΡΣΑΛ", "WF-ΝΗΣΟΙ ΟΥΩΛΙΣ ΚΑΙ ΦΟΥΤΟΥΝΑ", "SB-ΝΗΣΟΙ ΣΟΛΟΜΩΝΤΟΣ", "TC-ΝΗΣΟΙ ΤΕΡΚΣ ΚΑΙ ΚΑΙΚΟΣ", "FO-ΝΗΣΟΙ ΦΕΡΟΕ", "FK-ΝΗΣΟΙ ΦΩΚΛΑΝΤ", "NE-ΝΙΓΗΡ", "NG-ΝΙΓΗΡΙΑ", "NI-ΝΙΚΑΡΑΓΟΥΑ", "NO-ΝΟΡΒΗΓΙΑ", "ZA-ΝΟΤΙΑ ΑΦΡΙΚΗ", "KR-ΝΟΤΙΑ ΚΟΡΕΑ", "DM-ΝΤΟΜΙΝΙΚΑ", "AN-ΟΛΛΑΝΔΙΚΕΣ ΑΝΤΙΛΛΕΣ", "OM-ΟΜΑΝ", "FM-ΟΜΟΣΠ. ΚΡΑΤΩΝ ΤΗΣ ΜΙΚΡΟΝΗΣΙΑΣ", "HN-ΟΝΔΟΥΡΑ", "HU-ΟΥΓΓΑΡΙΑ", "UG-ΟΥΓΚΑΝΤΑ", "UZ-ΟΥΖΜΠΕΚΙΣΤΑΝ", "UA-ΟΥΚΡΑΝΙΑ", "UY-ΟΥΡΑΓΟΥΑΗ", "PK-ΠΑΚΙΣΤΑΝ", "PW-ΠΑΛΑΟΥ", "PA-ΠΑΝΑΜΑΣ", "PG-ΠΑΠΟΥΑΣΙΑ-ΝΕΑ ΓΟΥΙΝΕΑ", "PY-ΠΑΡΑΓΟΥΑΗ", "VI-ΠΑΡΘ. ΝΗΣ. ΤΩΝ ΗΝΩΜ. ΠΟΛΙΤΕΙΩΝ", "PE-ΠΕΡΟΥ", "PN-ΠΙΤΚΕΡΝ", "VA-ΠΟΛΗ ΤΟΥ ΒΑΤΙΚΑΝΟΥ", "XH-ΠΟΛΙΚΕΣ ΠΕΡΙΟΧΕΣ", "PL-ΠΟΛΩΝΙΑ", "PT-ΠΟΡΤΟΓΑΛΙΑ", "CV-ΠΡΑΣΙΝΟ ΑΚΡΩΤΗΡΙΟ", "XJ-ΠΡΩΗΝ ΓΙΟΥΓΚ.ΔΗΜ.ΜΑΚΕΔΟΝΙΑΣ", "RE-ΡΕΫΝΙΟΝ", "RW-ΡΟΥΑΝΤΑ", "RO-ΡΟΥΜΑΝΙΑ", "RU-ΡΩΣΙΑ", "ST-ΣΑΟ ΤΟΜΕ ΚΑΙ ΠΡΙΝΣΙΠΕ", "SA-ΣΑΟΥΔΙΚΗ ΑΡΑΒΙΑ", "SJ-ΣΒΑΛΜΠΑΡΝΤ", "SN-ΣΕΝΕΓΑΛΗ", "RS-ΣΕΡΒΙΑ", "SC-ΣΕΫΧΕΛΛΕΣ ΚΑΙ ΕΞΑΡΤΗΣΕΙΣ", "SG-ΣΙΓΚΑΠΟΥΡΗ", "SL-ΣΙΕΡΡΑ ΛΕΟΝΕ", "SK-ΣΛΟΒΑΚΙΚΗ ΔΗΜΟΚΡΑΤΙΑ", "SI-ΣΛΟΒΕΝΙΑ", "SO-ΣΟΜΑΛΙΑ", "SZ-ΣΟΥΑΖΙΛΑΝΔΗ", "SD-ΣΟΥΔΑΝ", "SE-ΣΟΥΗΔΙΑ", "SR-ΣΟΥΡΙΝΑΜ", "LK-ΣΡΙ ΛΑΝΚΑ", "SY-ΣΥΡΙΑ", "TW-ΤΑΪΒΑΝ", "TZ-ΤΑΝΖΑΝΙΑ", "TJ-ΤΑΤΖΙΚΙΣΤΑΝ", "TH-ΤΑΥΛΑΝΔΗ", "12-ΤΕΝΕΔΟΣ", "DJ-ΤΖΙΜΠΟΥΤΙ", "TG-ΤΟΓΚΟ", "TO-ΤΟΝΓΚΑ", "TV-ΤΟΥΒΑΛΟΥ", "TR-ΤΟΥΡΚΙΑ", "TM-ΤΟΥΡΚΜΕΝΙΣΤΑΝ", "TT-ΤΡΙΝΙΔΑΔ ΚΑΙ ΤΟΜΠΑΓΚΟ", "TD-ΤΣΑΝΤ", "TN-ΤΥΝΗΣΙΑ", "YE-ΥΕΜΕΝΗ", "FI-ΦΙΛΑΝΔΙΑ", "PH-ΦΙΛΙΠΠΙΝΕΣ", "FJ-ΦΙΤΖΙ", "CL-ΧΙΛΗ", "HK-ΧΟΝΓΚ ΚΟΝΓΚ"})
        Me.Yxora.Location = New System.Drawing.Point(162, 310)
        Me.Yxora.Name = "Yxora"
        Me.Yxora.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yxora.Size = New System.Drawing.Size(165, 22)
        Me.Yxora.TabIndex = 19
        '
        'YeidApod1
        '
        Me.YeidApod1.BackColor = System.Drawing.SystemColors.Window
        Me.YeidApod1.Cursor = System.Windows.Forms.Cursors.Default
        Me.YeidApod1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YeidApod1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.YeidApod1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YeidApod.SetIndex(Me.YeidApod1, CType(1, Short))
        Me.YeidApod1.Items.AddRange(New Object() {"01-Διανομή κερδών χρήσης με διπλογραφικά βιβλία (5%)", "02-Προμέρισμα και προσωρινές απολήξεις κερδών (5%)", "03-Διαμονή κερδών σε μελη ΔΣ με ποσοστό > 3% (5%)", "04-Διαμονή κερδών σε μελη ΔΣ χωρίς συμμετ. στο μετοχικό κεφάλ. (5%)", "05-Διανομή αφορολόγητων αποθεματικών (5%)", "06-Διανομή ή κεφαλ/ση κερδών παρελθουσων χρήσεων (5%)", "07-Διανομή ή κεφαλ/ση αποθεματκιών φορολογ.με ειδικό τρόπο (5%)", "08-Διανομή ή κεφαλ/ση αποθεμ. σχηματ. βάση ειδικών διατάξεων (5%)", "09-Διανομή ή κεφαλαιοποίηση κερδών σχηματ.βαση ν.4172/2013 (5%)", "10-Διανομή κερδών αλλοδαπών εταιρειών (5%)", "11-Μη διανεμ.κέρδη νομ.προσ.βαση της παρ.10 αρ.64 ν.4172/2013 (5%)", "12-Υπεραπόδοση μαθηματικών αποθεμάτων ασφαλιών ζωής (5%)", "13-Κεφαλ/ση αφορολόγητων αποθεματικών βαση αρ.71Β ν.4172/2013 (5%)", "14-Κεφαλα/ηση αφορολόγητων αποθεματικών βαση αρ.71Γ ν.4172/2013 (5%)", "16-Μερίσματα καταβληθέντα από χώρες με Σ.Α.Δ.Φ.", "98-Πληρωμές μερισμάτων βαση ΠΟΛ 1033/2014", "19-Τοκοι καταθέσεων στην ημεδαπή (15%)", "20-Τοκοι καταθέσεων στην αλλοδαπή (15%)", "21-Τόκοι ομολόγων Ελληνικού Δημοσίου (15%)", "22-Τόκοι από συμφωνίες επαναγοράς (repos) (15%)", "23-Τόκοι εταιρικών ομολογιακών δανείων (15%)", "24-Τόκοι αλλοδαπών ομολόγων (15%)", "25-Τοκοι που επιδικάζοναται με δικαστική απόφαση (15%)", "26-Τόκοι από προνομιούχες μετοχές (15%)", "27-Τόκοι δανείων (εκτός τραπεζικών) (15%)", "28-Λοιποί τόκοι (15%)", "29-Τόκοι καταβαλλόμενοι σε φορολογ.κατοίκους χωρών με Σ.Α.Δ.Φ.", "99-Πληρωμές τόκων με τις διατάξεις ΠΟΛ 1033/2014 ", "32-Δικαιώματα καταβληθέντα σε φυσικά προσωπα χωρίς επιχειρ.δραστ.(20%)", "33-Δικαιώματα καταβληθέντα σε φορολογ.κατοκους τρίτων χωρών", "34-Δικαιώματα καταβληθέντα σε φορολογ.κατοκους χωρών με Σ.Α.Δ.Φ."})
        Me.YeidApod1.Location = New System.Drawing.Point(162, 131)
        Me.YeidApod1.Name = "YeidApod1"
        Me.YeidApod1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YeidApod1.Size = New System.Drawing.Size(501, 22)
        Me.YeidApod1.TabIndex = 6
        '
        'Yposo11
        '
        Me.Yposo11.AcceptsReturn = True
        Me.Yposo11.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo11, CType(11, Short))
        Me.Yposo11.Location = New System.Drawing.Point(413, 290)
        Me.Yposo11.MaxLength = 11
        Me.Yposo11.Name = "Yposo11"
        Me.Yposo11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo11.Size = New System.Drawing.Size(109, 15)
        Me.Yposo11.TabIndex = 18
        Me.Yposo11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo10
        '
        Me.Yposo10.AcceptsReturn = True
        Me.Yposo10.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo10, CType(10, Short))
        Me.Yposo10.Location = New System.Drawing.Point(413, 269)
        Me.Yposo10.MaxLength = 11
        Me.Yposo10.Name = "Yposo10"
        Me.Yposo10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo10.Size = New System.Drawing.Size(109, 15)
        Me.Yposo10.TabIndex = 17
        Me.Yposo10.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo9
        '
        Me.Yposo9.AcceptsReturn = True
        Me.Yposo9.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo9, CType(9, Short))
        Me.Yposo9.Location = New System.Drawing.Point(413, 248)
        Me.Yposo9.MaxLength = 11
        Me.Yposo9.Name = "Yposo9"
        Me.Yposo9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo9.Size = New System.Drawing.Size(109, 15)
        Me.Yposo9.TabIndex = 16
        Me.Yposo9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo8
        '
        Me.Yposo8.AcceptsReturn = True
        Me.Yposo8.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo8, CType(8, Short))
        Me.Yposo8.Location = New System.Drawing.Point(413, 227)
        Me.Yposo8.MaxLength = 11
        Me.Yposo8.Name = "Yposo8"
        Me.Yposo8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo8.Size = New System.Drawing.Size(109, 15)
        Me.Yposo8.TabIndex = 15
        Me.Yposo8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo7
        '
        Me.Yposo7.AcceptsReturn = True
        Me.Yposo7.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo7, CType(7, Short))
        Me.Yposo7.Location = New System.Drawing.Point(413, 206)
        Me.Yposo7.MaxLength = 11
        Me.Yposo7.Name = "Yposo7"
        Me.Yposo7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo7.Size = New System.Drawing.Size(109, 15)
        Me.Yposo7.TabIndex = 14
        Me.Yposo7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo6
        '
        Me.Yposo6.AcceptsReturn = True
        Me.Yposo6.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo6, CType(6, Short))
        Me.Yposo6.Location = New System.Drawing.Point(414, 185)
        Me.Yposo6.MaxLength = 11
        Me.Yposo6.Name = "Yposo6"
        Me.Yposo6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo6.Size = New System.Drawing.Size(109, 15)
        Me.Yposo6.TabIndex = 13
        Me.Yposo6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo5
        '
        Me.Yposo5.AcceptsReturn = True
        Me.Yposo5.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo5, CType(5, Short))
        Me.Yposo5.Location = New System.Drawing.Point(161, 290)
        Me.Yposo5.MaxLength = 11
        Me.Yposo5.Name = "Yposo5"
        Me.Yposo5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo5.Size = New System.Drawing.Size(109, 15)
        Me.Yposo5.TabIndex = 12
        Me.Yposo5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo4
        '
        Me.Yposo4.AcceptsReturn = True
        Me.Yposo4.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo4, CType(4, Short))
        Me.Yposo4.Location = New System.Drawing.Point(161, 269)
        Me.Yposo4.MaxLength = 11
        Me.Yposo4.Name = "Yposo4"
        Me.Yposo4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo4.Size = New System.Drawing.Size(109, 15)
        Me.Yposo4.TabIndex = 11
        Me.Yposo4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo3
        '
        Me.Yposo3.AcceptsReturn = True
        Me.Yposo3.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo3, CType(3, Short))
        Me.Yposo3.Location = New System.Drawing.Point(161, 248)
        Me.Yposo3.MaxLength = 11
        Me.Yposo3.Name = "Yposo3"
        Me.Yposo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo3.Size = New System.Drawing.Size(109, 15)
        Me.Yposo3.TabIndex = 10
        Me.Yposo3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo2
        '
        Me.Yposo2.AcceptsReturn = True
        Me.Yposo2.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo2, CType(2, Short))
        Me.Yposo2.Location = New System.Drawing.Point(161, 227)
        Me.Yposo2.MaxLength = 11
        Me.Yposo2.Name = "Yposo2"
        Me.Yposo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo2.Size = New System.Drawing.Size(109, 15)
        Me.Yposo2.TabIndex = 9
        Me.Yposo2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo1
        '
        Me.Yposo1.AcceptsReturn = True
        Me.Yposo1.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo1, CType(1, Short))
        Me.Yposo1.Location = New System.Drawing.Point(161, 206)
        Me.Yposo1.MaxLength = 11
        Me.Yposo1.Name = "Yposo1"
        Me.Yposo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo1.Size = New System.Drawing.Size(109, 15)
        Me.Yposo1.TabIndex = 8
        Me.Yposo1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yposo0
        '
        Me.Yposo0.AcceptsReturn = True
        Me.Yposo0.BackColor = System.Drawing.SystemColors.Window
        Me.Yposo0.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yposo0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yposo0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yposo.SetIndex(Me.Yposo0, CType(0, Short))
        Me.Yposo0.Location = New System.Drawing.Point(161, 185)
        Me.Yposo0.MaxLength = 11
        Me.Yposo0.Name = "Yposo0"
        Me.Yposo0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yposo0.Size = New System.Drawing.Size(109, 15)
        Me.Yposo0.TabIndex = 7
        Me.Yposo0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ytekna
        '
        Me.Ytekna.AcceptsReturn = True
        Me.Ytekna.BackColor = System.Drawing.SystemColors.Window
        Me.Ytekna.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ytekna.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ytekna.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ytekna.Location = New System.Drawing.Point(161, 67)
        Me.Ytekna.MaxLength = 4
        Me.Ytekna.Name = "Ytekna"
        Me.Ytekna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ytekna.Size = New System.Drawing.Size(20, 15)
        Me.Ytekna.TabIndex = 3
        Me.Ytekna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Yamka
        '
        Me.Yamka.AcceptsReturn = True
        Me.Yamka.BackColor = System.Drawing.SystemColors.Window
        Me.Yamka.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yamka.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yamka.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yamka.Location = New System.Drawing.Point(161, 88)
        Me.Yamka.MaxLength = 11
        Me.Yamka.Name = "Yamka"
        Me.Yamka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yamka.Size = New System.Drawing.Size(109, 15)
        Me.Yamka.TabIndex = 4
        '
        'YeidApod0
        '
        Me.YeidApod0.BackColor = System.Drawing.SystemColors.Window
        Me.YeidApod0.Cursor = System.Windows.Forms.Cursors.Default
        Me.YeidApod0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YeidApod0.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.YeidApod0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YeidApod.SetIndex(Me.YeidApod0, CType(0, Short))
        Me.YeidApod0.Items.AddRange(New Object() {"01-Διανομή κερδών χρήσης με διπλογραφικά βιβλία (10%)", "02-Προμέρισμα και προσωρινές απολήξεις κερδών (10%)", "03-Διαμονή κερδών σε μελη ΔΣ με ποσοστό > 3% (10%)", "04-Διαμονή κερδών σε μελη ΔΣ χωρίς συμμετ. στο μετοχικό κεφάλ. (10%)", "05-Διανομή αφορολόγητων αποθεματικών (10%)", "06-Διανομή ή κεφαλ/ση κερδών παρελθουσων χρήσεων (10%)", "07-Διανομή ή κεφαλ/ση αποθεματκιών φορολογ.με ειδικό τρόπο (10%)", "08-Διανομή ή κεφαλ/ση αποθεμ. σχηματ. βάση ειδικών διατάξεων (10%)", "09-Διανομή ή κεφαλαιοποίηση κερδών σχηματ.βαση ν.4172/2013 (10%)", "10-Διανομή κερδών αλλοδαπών εταιρειών (10%)", "11-Μη διανεμ.κέρδη νομ.προσ.βαση της παρ.10 αρ.64 ν.4172/2013 (10%)", "12-Υπεραπόδοση μαθηματικών αποθεμάτων ασφαλιών ζωής (10%)", "13-Κεφαλ/ση αφορολόγητων αποθεματικών βαση αρ.71Β ν.4172/2013 (10%)", "14-Κεφαλα/ηση αφορολόγητων αποθεματικών βαση αρ.71Γ ν.4172/2013 (10%)", "16-Μερίσματα καταβληθέντα από χώρες με Σ.Α.Δ.Φ.", "98-Πληρωμές μερισμάτων βαση ΠΟΛ 1033/2014", "19-Τοκοι καταθέσεων στην ημεδαπή (15%)", "20-Τοκοι καταθέσεων στην αλλοδαπή (15%)", "21-Τόκοι ομολόγων Ελληνικού Δημοσίου (15%)", "22-Τόκοι από συμφωνίες επαναγοράς (repos) (15%)", "23-Τόκοι εταιρικών ομολογιακών δανείων (15%)", "24-Τόκοι αλλοδαπών ομολόγων (15%)", "25-Τοκοι που επιδικάζοναται με δικαστική απόφαση (15%)", "26-Τόκοι από προνομιούχες μετοχές (15%)", "27-Τόκοι δανείων (εκτός τραπεζικών) (15%)", "28-Λοιποί τόκοι (15%)", "29-Τόκοι καταβαλλόμενοι σε φορολογ.κατοίκους χωρών με Σ.Α.Δ.Φ.", "99-Πληρωμές τόκων με τις διατάξεις ΠΟΛ 1033/2014 ", "32-Δικαιώματα καταβληθέντα σε φυσικά προσωπα χωρίς επιχειρ.δραστ.(20%)", "33-Δικαιώματα καταβληθέντα σε φορολογ.κατοκους τρίτων χωρών", "34-Δικαιώματα καταβληθέντα σε φορολογ.κατοκους χωρών με Σ.Α.Δ.Φ."})
        Me.YeidApod0.Location = New System.Drawing.Point(162, 108)
        Me.YeidApod0.Name = "YeidApod0"
        Me.YeidApod0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YeidApod0.Size = New System.Drawing.Size(501, 22)
        Me.YeidApod0.TabIndex = 5
        '
        'Yafm
        '
        Me.Yafm.AcceptsReturn = True
        Me.Yafm.BackColor = System.Drawing.SystemColors.Window
        Me.Yafm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yafm.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yafm.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yafm.Location = New System.Drawing.Point(161, 46)
        Me.Yafm.MaxLength = 14
        Me.Yafm.Name = "Yafm"
        Me.Yafm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yafm.Size = New System.Drawing.Size(139, 15)
        Me.Yafm.TabIndex = 2
        '
        'Yepon
        '
        Me.Yepon.AcceptsReturn = True
        Me.Yepon.BackColor = System.Drawing.SystemColors.Window
        Me.Yepon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Yepon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Yepon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Yepon.Location = New System.Drawing.Point(161, 25)
        Me.Yepon.MaxLength = 40
        Me.Yepon.Name = "Yepon"
        Me.Yepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Yepon.Size = New System.Drawing.Size(395, 15)
        Me.Yepon.TabIndex = 1
        '
        'Ccode
        '
        Me.Ccode.AcceptsReturn = True
        Me.Ccode.BackColor = System.Drawing.SystemColors.Window
        Me.Ccode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Ccode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ccode.Enabled = False
        Me.Ccode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Ccode.Location = New System.Drawing.Point(162, 4)
        Me.Ccode.MaxLength = 10
        Me.Ccode.Name = "Ccode"
        Me.Ccode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ccode.Size = New System.Drawing.Size(99, 15)
        Me.Ccode.TabIndex = 0
        '
        'ExitBut
        '
        Me.ExitBut.BackColor = System.Drawing.SystemColors.Control
        Me.ExitBut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExitBut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExitBut.Location = New System.Drawing.Point(581, 206)
        Me.ExitBut.Name = "ExitBut"
        Me.ExitBut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExitBut.Size = New System.Drawing.Size(82, 22)
        Me.ExitBut.TabIndex = 22
        Me.ExitBut.Text = "Έξοδος"
        Me.ExitBut.UseVisualStyleBackColor = False
        '
        'Lbl36
        '
        Me.Lbl36.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lbl.SetIndex(Me.Lbl36, CType(36, Short))
        Me.Lbl36.Location = New System.Drawing.Point(3, 335)
        Me.Lbl36.Name = "Lbl36"
        Me.Lbl36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl36.Size = New System.Drawing.Size(152, 18)
        Me.Lbl36.TabIndex = 44
        Me.Lbl36.Text = "Συντ/της ΦΜΥ:"
        '
        'Lbl16
        '
        Me.Lbl16.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl16.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl16, CType(16, Short))
        Me.Lbl16.Location = New System.Drawing.Point(0, 312)
        Me.Lbl16.Name = "Lbl16"
        Me.Lbl16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl16.Size = New System.Drawing.Size(155, 18)
        Me.Lbl16.TabIndex = 43
        Me.Lbl16.Text = "Χώρα:"
        '
        'Lbl15
        '
        Me.Lbl15.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl15, CType(15, Short))
        Me.Lbl15.Location = New System.Drawing.Point(3, 133)
        Me.Lbl15.Name = "Lbl15"
        Me.Lbl15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl15.Size = New System.Drawing.Size(154, 18)
        Me.Lbl15.TabIndex = 42
        Me.Lbl15.Text = "Αποδ.Προσ.2021:*"
        '
        'Lbl14
        '
        Me.Lbl14.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl14, CType(14, Short))
        Me.Lbl14.Location = New System.Drawing.Point(275, 290)
        Me.Lbl14.Name = "Lbl14"
        Me.Lbl14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl14.Size = New System.Drawing.Size(133, 18)
        Me.Lbl14.TabIndex = 41
        Me.Lbl14.Text = "Δεκέμβριος:"
        '
        'Lbl13
        '
        Me.Lbl13.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl13, CType(13, Short))
        Me.Lbl13.Location = New System.Drawing.Point(275, 269)
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl13.Size = New System.Drawing.Size(133, 18)
        Me.Lbl13.TabIndex = 40
        Me.Lbl13.Text = "Νοέμβριος:"
        '
        'Lbl12
        '
        Me.Lbl12.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl12, CType(12, Short))
        Me.Lbl12.Location = New System.Drawing.Point(275, 248)
        Me.Lbl12.Name = "Lbl12"
        Me.Lbl12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl12.Size = New System.Drawing.Size(133, 18)
        Me.Lbl12.TabIndex = 39
        Me.Lbl12.Text = "Οκτώβριος:"
        '
        'Lbl11
        '
        Me.Lbl11.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl11, CType(11, Short))
        Me.Lbl11.Location = New System.Drawing.Point(275, 227)
        Me.Lbl11.Name = "Lbl11"
        Me.Lbl11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl11.Size = New System.Drawing.Size(133, 18)
        Me.Lbl11.TabIndex = 38
        Me.Lbl11.Text = "Σεπτέμβριος:"
        '
        'Lbl10
        '
        Me.Lbl10.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl10, CType(10, Short))
        Me.Lbl10.Location = New System.Drawing.Point(275, 206)
        Me.Lbl10.Name = "Lbl10"
        Me.Lbl10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl10.Size = New System.Drawing.Size(133, 18)
        Me.Lbl10.TabIndex = 37
        Me.Lbl10.Text = "Αύγουστος:"
        '
        'Lbl9
        '
        Me.Lbl9.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl9, CType(9, Short))
        Me.Lbl9.Location = New System.Drawing.Point(275, 185)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl9.Size = New System.Drawing.Size(133, 18)
        Me.Lbl9.TabIndex = 36
        Me.Lbl9.Text = "Ιούλιος:"
        '
        'Lbl8
        '
        Me.Lbl8.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl8, CType(8, Short))
        Me.Lbl8.Location = New System.Drawing.Point(3, 289)
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl8.Size = New System.Drawing.Size(152, 18)
        Me.Lbl8.TabIndex = 35
        Me.Lbl8.Text = "Ιούνιος:"
        '
        'Lbl6
        '
        Me.Lbl6.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl6, CType(6, Short))
        Me.Lbl6.Location = New System.Drawing.Point(3, 268)
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl6.Size = New System.Drawing.Size(152, 18)
        Me.Lbl6.TabIndex = 34
        Me.Lbl6.Text = "Μάιος:"
        '
        'Lbl5
        '
        Me.Lbl5.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl5, CType(5, Short))
        Me.Lbl5.Location = New System.Drawing.Point(3, 247)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl5.Size = New System.Drawing.Size(152, 18)
        Me.Lbl5.TabIndex = 33
        Me.Lbl5.Text = "Απρίλιος:"
        '
        'Lbl4
        '
        Me.Lbl4.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl4, CType(4, Short))
        Me.Lbl4.Location = New System.Drawing.Point(3, 226)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl4.Size = New System.Drawing.Size(152, 18)
        Me.Lbl4.TabIndex = 32
        Me.Lbl4.Text = "Μάρτιος:"
        '
        'Lbl3
        '
        Me.Lbl3.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl3, CType(3, Short))
        Me.Lbl3.Location = New System.Drawing.Point(3, 205)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl3.Size = New System.Drawing.Size(152, 18)
        Me.Lbl3.TabIndex = 31
        Me.Lbl3.Text = "Φεβρουάριος:"
        '
        'Lbl1
        '
        Me.Lbl1.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl1, CType(1, Short))
        Me.Lbl1.Location = New System.Drawing.Point(3, 184)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl1.Size = New System.Drawing.Size(152, 18)
        Me.Lbl1.TabIndex = 30
        Me.Lbl1.Text = "Ιανουάριος:          "
        '
        'Lbl23
        '
        Me.Lbl23.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl23, CType(23, Short))
        Me.Lbl23.Location = New System.Drawing.Point(3, 67)
        Me.Lbl23.Name = "Lbl23"
        Me.Lbl23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl23.Size = New System.Drawing.Size(154, 18)
        Me.Lbl23.TabIndex = 29
        Me.Lbl23.Text = "Αριθμ.Τέκνων:"
        '
        'Lbl24
        '
        Me.Lbl24.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl24, CType(24, Short))
        Me.Lbl24.Location = New System.Drawing.Point(3, 110)
        Me.Lbl24.Name = "Lbl24"
        Me.Lbl24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl24.Size = New System.Drawing.Size(154, 18)
        Me.Lbl24.TabIndex = 28
        Me.Lbl24.Text = "Αποδ.Προσ.2019:*"
        '
        'Lbl26
        '
        Me.Lbl26.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl26, CType(26, Short))
        Me.Lbl26.Location = New System.Drawing.Point(3, 88)
        Me.Lbl26.Name = "Lbl26"
        Me.Lbl26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl26.Size = New System.Drawing.Size(154, 18)
        Me.Lbl26.TabIndex = 27
        Me.Lbl26.Text = "A.M.K.A.:       *"
        '
        'Lbl7
        '
        Me.Lbl7.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl7, CType(7, Short))
        Me.Lbl7.Location = New System.Drawing.Point(3, 46)
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl7.Size = New System.Drawing.Size(154, 18)
        Me.Lbl7.TabIndex = 26
        Me.Lbl7.Text = "Α.Φ.Μ.:         * "
        '
        'Lbl2
        '
        Me.Lbl2.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl.SetIndex(Me.Lbl2, CType(2, Short))
        Me.Lbl2.Location = New System.Drawing.Point(3, 25)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl2.Size = New System.Drawing.Size(154, 18)
        Me.Lbl2.TabIndex = 25
        Me.Lbl2.Text = "Επώνυμο(ια):    *"
        '
        'Cepon
        '
        Me.Cepon.BackColor = System.Drawing.SystemColors.Window
        Me.Cepon.Cursor = System.Windows.Forms.Cursors.Default
        Me.Cepon.Enabled = False
        Me.Cepon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Cepon.Location = New System.Drawing.Point(264, 4)
        Me.Cepon.Name = "Cepon"
        Me.Cepon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Cepon.Size = New System.Drawing.Size(394, 18)
        Me.Cepon.TabIndex = 24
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
        Me.Lbl0.Size = New System.Drawing.Size(154, 18)
        Me.Lbl0.TabIndex = 23
        Me.Lbl0.Text = "Εταιρεία:       *"
        '
        'YeidApod2
        '
        Me.YeidApod2.BackColor = System.Drawing.SystemColors.Window
        Me.YeidApod2.Cursor = System.Windows.Forms.Cursors.Default
        Me.YeidApod2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.YeidApod2.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.YeidApod2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.YeidApod.SetIndex(Me.YeidApod2, CType(2, Short))
        Me.YeidApod2.Items.AddRange(New Object() {"01-Μερίσματα Ν.Π. μη εισηγμένων με διπλογραφικά βιβλία (5%)", "02-Μερίσματα Ν.Π. με απλογραφικά βιβλία", "03-Τόκοι-εκτός τραπεζικών τόκοων καταθέσεων (15%)", "04-Δικαιώματα εισπραχθέντα-δεν αφορούν επιχειρ.δραστηρ. (20%)", "05-Μερίσματα που απαλλάσσονται φόρου", "06-Τόκοι που απαλλάσσονται φορου", "07-Μερίσματα Ν.Π. εισηγμένων σε αλλοδαπά χρηματηστήρια", "08-Μερίσματα μετόχων με ποσοστό >=3% (5%)", "09-Αμοιβές μελών ΔΣ χωρίς συμμετοχή στο μετοχικό κεφάλαιο (5%)", "10-Μερίσματα πλοιοκτητριών εταιρειών", "11-Μερίσματα ημεδαπών ναυλομεσιτικών εταιρειών"})
        Me.YeidApod2.Location = New System.Drawing.Point(162, 157)
        Me.YeidApod2.Name = "YeidApod2"
        Me.YeidApod2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.YeidApod2.Size = New System.Drawing.Size(501, 22)
        Me.YeidApod2.TabIndex = 45
        '
        'Lbl17
        '
        Me.Lbl17.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl17.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lbl17.Location = New System.Drawing.Point(3, 157)
        Me.Lbl17.Name = "Lbl17"
        Me.Lbl17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lbl17.Size = New System.Drawing.Size(154, 18)
        Me.Lbl17.TabIndex = 46
        Me.Lbl17.Text = "Αποδ.Οριστ.2021:*"
        '
        'YpoxrDt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(664, 355)
        Me.Controls.Add(Me.YeidApod2)
        Me.Controls.Add(Me.Lbl17)
        Me.Controls.Add(Me.Yfmy)
        Me.Controls.Add(Me.Yxora)
        Me.Controls.Add(Me.YeidApod1)
        Me.Controls.Add(Me.Yposo11)
        Me.Controls.Add(Me.Yposo10)
        Me.Controls.Add(Me.Yposo9)
        Me.Controls.Add(Me.Yposo8)
        Me.Controls.Add(Me.Yposo7)
        Me.Controls.Add(Me.Yposo6)
        Me.Controls.Add(Me.Yposo5)
        Me.Controls.Add(Me.Yposo4)
        Me.Controls.Add(Me.Yposo3)
        Me.Controls.Add(Me.Yposo2)
        Me.Controls.Add(Me.Yposo1)
        Me.Controls.Add(Me.Yposo0)
        Me.Controls.Add(Me.Ytekna)
        Me.Controls.Add(Me.Yamka)
        Me.Controls.Add(Me.YeidApod0)
        Me.Controls.Add(Me.Yafm)
        Me.Controls.Add(Me.Yepon)
        Me.Controls.Add(Me.Ccode)
        Me.Controls.Add(Me.SaveBut)
        Me.Controls.Add(Me.ExitBut)
        Me.Controls.Add(Me.Lbl36)
        Me.Controls.Add(Me.Lbl16)
        Me.Controls.Add(Me.Lbl15)
        Me.Controls.Add(Me.Lbl14)
        Me.Controls.Add(Me.Lbl13)
        Me.Controls.Add(Me.Lbl12)
        Me.Controls.Add(Me.Lbl11)
        Me.Controls.Add(Me.Lbl10)
        Me.Controls.Add(Me.Lbl9)
        Me.Controls.Add(Me.Lbl8)
        Me.Controls.Add(Me.Lbl6)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.Lbl23)
        Me.Controls.Add(Me.Lbl24)
        Me.Controls.Add(Me.Lbl26)
        Me.Controls.Add(Me.Lbl7)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.Cepon)
        Me.Controls.Add(Me.Lbl0)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.Name = "YpoxrDt"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Διαχείριση Υπόχρεων"
        CType(Me.Lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.YeidApod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Yposo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents YeidApod2 As System.Windows.Forms.ComboBox
    Public WithEvents Lbl17 As System.Windows.Forms.Label
#End Region 
End Class
