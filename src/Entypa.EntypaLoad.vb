' Prepares the form for one of many print layouts, chosen by the selector value Lsel taken from
' Lbprog. Every control in tab order gets its Click wired to ForAll_Click, and the Lbprog Ent*
' settings are assigned to the form's L* fields. Lsel then drives the tooltips, popup menu text,
' toolbar visibility, template images, caption and window size. After an optional email-method
' prompt, LoadData is called; when Lshow is False, LoadData is called again for each later
' 10-character slot of Lrec or Lrst and the form closes. Errors before the email prompt go to
' ErrHand, which skips error 438 and otherwise reports the error and closes the form.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    Private Sub Entypa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Holds three 4-character pieces of Lpar(0), passed to GetTameia for selectors 39 and 40.
        Dim aCtrlNm(2) As String
        ' The handler stays active up to On Error GoTo 0 below. Error 438 (object doesn't support
        ' this property or method) resumes at the next statement, so setup carries on past it.
        On Error GoTo ErrHand
        Dim controlList As New List(Of Control)
        ' GetNextControl walks the form's controls in tab order, and Nothing ends the walk. The
        ' first result is added before the loop test runs.
        Dim ctrlNext As Control = Me.GetNextControl(Me, True)
        controlList.Add(ctrlNext)
        While ctrlNext IsNot Nothing
            ctrlNext = Me.GetNextControl(ctrlNext, True)
            If ctrlNext IsNot Nothing Then
                controlList.Add(ctrlNext)
            End If
        End While
        Dim ctrlX As Control
        ' Each collected control's Click event is routed to the shared ForAll_Click handler.
        For Each ctrlX In controlList
            AddHandler ctrlX.Click, AddressOf ForAll_Click
        Next
        PrtSelected = False
        IsInitializing = True
        FixColors(Me)
        Call Kin.Initialize()
        Pict(1).Visible = False
        Pict(2).Visible = False
        Pict(3).Visible = False
        Pict(4).Visible = False
        Pict(5).Visible = False
        OneFnd = False

        ' From here on the rest of the form reads these L* fields rather than Lbprog.
        Lsel = Lbprog.EntSel
        Ljpg = Lbprog.EntJpg
        Lant = Lbprog.EntAnt
        Lshow = Lbprog.EntShow
        LchgPg = Lbprog.EntChgPg
        Lprokat = Lbprog.EntProkat
        LproNo = Lbprog.EntProNo
        Lpdf = Lbprog.EntPdf
        Lemail = Lbprog.EntEmail
        Ltaxin = Lbprog.EntTaxin
        LKK = Lbprog.EntKK
        Lanal = Lbprog.EntAnal
        Ldik = Lbprog.EntDik
        Lparat = Lbprog.EntParat
        Lrec = Lbprog.EntRec
        Lrst = Lbprog.EntRst
        Lypo = Lbprog.EntYpo
        Lprost(0) = Lbprog.EntProst(0) : Lprost(1) = Lbprog.EntProst(1)
        Lcrypt = Lbprog.EntCrypt
        Letos(0) = Lbprog.EntEtos(0) : Letos(1) = Lbprog.EntEtos(1)
        Lapo = Lbprog.EntApo
        Leos = Lbprog.EntEos
        Lapod = Lbprog.EntApod
        Loikodom = Lbprog.EntOikodom
        Lnayt = Lbprog.EntNayt
        ' These two flags always start False on load and are not taken from Lbprog.
        LpdfOk = False
        LpdfAsk = False
        LapodEpil = Lbprog.EntApodEpil
        Ldates(0) = Lbprog.EntDates(0) : Ldates(1) = Lbprog.EntDates(1)
        Ldates(2) = Lbprog.EntDates(2) : Ldates(3) = Lbprog.EntDates(3)
        Lapodoxes = Lbprog.EntApodoxes
        LredSymb = Lbprog.EntRedSymb
        Lpar(0) = Lbprog.EntPar(0) : Lpar(1) = Lbprog.EntPar(1)
        Lpar(2) = Lbprog.EntPar(2) : Lpar(3) = Lbprog.EntPar(3)
        Lpar(4) = Lbprog.EntPar(4)
        LprtGen = Lbprog.EntPrtGen
        La3 = Lbprog.EntA3
        Lele = Lbprog.EntEle
        Lemp = Lbprog.EntEmp
        LpageNo = Lbprog.EntPageNo
        Lkin = Lbprog.EntKin
        LbebTyp = Lbprog.EntBebTyp
        LaDay = Lbprog.EntAday
        LeDay = Lbprog.EntEday
        ' For selector 7 with a non-empty EntTam, the first 4 characters become Ltam and are cut
        ' from Lbprog.EntTam, so each load uses the next code. For example, "00120045" gives Ltam
        ' "0012" and leaves "0045".
        If Len(Lbprog.EntTam) <> 0 And Lbprog.EntSel = 7 Then
            Ltam = Microsoft.VisualBasic.Left(Lbprog.EntTam, 4)
            Lbprog.EntTam = Microsoft.VisualBasic.Right(Lbprog.EntTam, Len(Lbprog.EntTam) - 4)
            Leteam = Lbprog.EntEteam
        End If
        ' PDF page state is reset only when PDF output is requested.
        If Lpdf = True Then
            Pdf.Clear()
            PdfPage = 0
        End If
        ' RecCnt is the 1-based start of the current 10-character record slot in Lrec or Lrst, and
        ' the batch loops below advance it by 10.
        RecCnt = 1
        Pages = 0

        ' Buttons 1–4 always get the same suffix. Buttons 5 and 6 get a suffix picked by Lsel, and
        ' the empty cases leave their tooltips unchanged.
        Tools.Items(1).ToolTipText = Tools.Items(1).ToolTipText & " Εταιρεία"
        Tools.Items(2).ToolTipText = Tools.Items(2).ToolTipText & " Εταιρεία"
        Tools.Items(3).ToolTipText = Tools.Items(3).ToolTipText & " Εταιρεία"
        Tools.Items(4).ToolTipText = Tools.Items(4).ToolTipText & " Εταιρεία"
        Select Case Lsel
            Case 2, 5, 32, 41
                Tools.Items(5).ToolTipText = Tools.Items(5).ToolTipText & " Απόδειξη"
                Tools.Items(6).ToolTipText = Tools.Items(6).ToolTipText & " Απόδειξη"
            Case 3, 6, 7, 8, 9, 13, 19, 23, 31, 33, 34, 36, 39, 40, 42, 43, 44, 45, 46, 143
                Tools.Items(5).ToolTipText = Tools.Items(5).ToolTipText & " Σελίδα"
                Tools.Items(6).ToolTipText = Tools.Items(6).ToolTipText & " Σελίδα"
            Case 4
                Tools.Items(5).ToolTipText = Tools.Items(5).ToolTipText & " Βεβαίωση"
                Tools.Items(6).ToolTipText = Tools.Items(6).ToolTipText & " Βεβαίωση"
            Case 10
            Case 11
            Case 12
            Case 14
            Case 15
            Case 16
            Case 17
            Case 18
            Case 20
            Case 21
            Case 22
            Case 24
            Case 25
            Case 26
            Case 27
            Case 28
            Case 29
            Case 30
            Case 35
            Case 37
            Case 38
        End Select

        ' PopStr is a pipe-separated list of menu entries ending with a pipe. Selectors not listed
        ' (37, 38, 41–47, 143) keep whatever PopStr already held.
        Select Case Lsel
            Case 0, 1, 2, 3, 4, 5, 6, 8, 35, 39, 40
                PopStr = "Εκτύπωση|Πρώτη Εταιρεία|Προηγούμενη Εταιρεία|Επόμενη Εταιρεία|Τελευταία Εταιρεία|Αρχείο Pdf|Εξοδος|"
            Case 7, 9 To 34, 36, 48
                PopStr = "Εκτύπωση|Εξοδος|"
        End Select
        ' Buttons 1–4 show for the same selectors that get the longer navigation popup (0–6, 35,
        ' 39, 40). Button 6 uses button 5's set plus 48 and 143. Button 7 is hidden only for 48,
        ' and button 8 shows only for 0.
        Tools.Items(1).Visible = ((Lsel <= 6) Or (Lsel = 35) Or (Lsel = 39) Or (Lsel = 40))
        Tools.Items(2).Visible = ((Lsel <= 6) Or (Lsel = 35) Or (Lsel = 39) Or (Lsel = 40))
        Tools.Items(3).Visible = ((Lsel <= 6) Or (Lsel = 35) Or (Lsel = 39) Or (Lsel = 40))
        Tools.Items(4).Visible = ((Lsel <= 6) Or (Lsel = 35) Or (Lsel = 39) Or (Lsel = 40))
        Tools.Items(5).Visible = ((Lsel >= 2 And Lsel <= 9) Or (Lsel >= 19 And Lsel <= 29) Or (Lsel >= 31 And Lsel <= 34) Or (Lsel = 36) Or (Lsel >= 39 And Lsel <= 44) Or (Lsel = 46))
        Tools.Items(6).Visible = ((Lsel >= 2 And Lsel <= 9) Or (Lsel >= 19 And Lsel <= 29) Or (Lsel >= 31 And Lsel <= 34) Or (Lsel = 36) Or (Lsel >= 39 And Lsel <= 44) Or (Lsel = 46) Or (Lsel = 48) Or (Lsel = 143))
        Tools.Items(7).Visible = (Lsel <> 48)
        Tools.Items(8).Visible = (Lsel = 0)
        ' All three start hidden. The multi-page selector cases below turn them back on: three for
        ' 10/20, 12/22, 13/23 and 14/24, and two for 45/46.
        Pg(0).Visible = False
        Pg(1).Visible = False
        Pg(2).Visible = False
        ' Each case loads template JPEGs from the application directory into Temp slots and sets
        ' the caption. If a file is missing, Image.FromFile raises an error, which reaches ErrHand
        ' and closes the form.
        Select Case Lsel
            Case 0 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Pros.jpg") : Me.Text = "Προσωρινή Δήλωση Φόρου"
            Case 1
                ' Lkin values other than 1–3 leave Temp(0) without a template.
                Select Case Lkin
                    Case 1 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Orist.jpg")
                    Case 2 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E20.jpg")
                    Case 3 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E21.jpg")
                End Select
                Me.Text = "Οριστική Δήλωση Φορου"
            ' Temp(2) is always loaded here. Lprokat is checked first, then Lanal, then LchgPg.
            ' For example, Lprokat False, Lanal True and LchgPg True loads the ApodBig pair.
            Case 2 : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/A4Pnew.jpg")
                If Lprokat = True Then
                    If LchgPg = True Then
                        Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ProkBig.jpg")
                    Else
                        Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ProkTwo.jpg")
                    End If
                Else
                    If Lanal = False And LchgPg = False Then
                        Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodTwo.jpg")
                        Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodTwoE.jpg")
                    Else
                        If Lanal = True Then
                            Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodBig.jpg")
                            Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodBigE.jpg")
                        Else
                            If LchgPg = True Then
                                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOne.jpg")
                                Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOneE.jpg")
                            End If
                        End If
                    End If
                End If
                Me.Text = "Αποδείξεις Πληρωμών"
            Case 3
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Apol1.jpg")
                Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Apol2.jpg")
                Me.Text = "Απόδοση Φόρου Απολυομένων"
            Case 4
                ' Letos(0) is compared with 2017: that year and earlier use BebApod, later years
                ' use BebApodNew.
                If Letos(0) <= 2017 Then
                    Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebApod.jpg")
                Else
                    Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebApodNew.jpg")
                End If
                Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebRst.jpg")
                Me.Text = "Βεβαιώσεις Αποδοχών"
            Case 5
                If LchgPg = True Then
                    Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOikOne.jpg")
                Else
                    Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApodOik.jpg")
                End If
                Me.Text = "Αποδείξεις Πληρωμών Οικοδομικών Εργων"
            Case 6 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/PinPros.jpg")
                Me.Text = "Πίνακας Προσωπικού"
            Case 7, 36 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Epid.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/EpidB.jpg")
                Me.Text = "Κατάσταση Επιδοτήσεων Εισφορών"
            Case 8 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Yperor.jpg")
                Me.Text = "Eιδικό Βιβλίο Υπερωριών"
            Case 9 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/EpidHm.jpg")
                Me.Text = "Κατάσταση Επιδοτήσεων Ημερομισθίου"
            Case 10, 20
                Pg(0).Visible = True : Pg(1).Visible = True : Pg(2).Visible = True
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E71.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E72.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E73.jpg")
                Me.Text = "Βεβαίωση Απόλυσης Ορισμένου Χρόνου"
            Case 11, 21 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AtomSymb.jpg")
                Me.Text = "Γνωστοποίηση Ορων Ατομικής Σύμβασης Εργασίας"
            Case 12, 22
                Pg(0).Visible = True : Pg(1).Visible = True : Pg(2).Visible = True
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E51.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E52.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E53.jpg")
                Me.Text = "Αναγγελια Οικειοθελούς Αποχώρησης"
            Case 13, 23
                Pg(0).Visible = True : Pg(1).Visible = True : Pg(2).Visible = True
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E31.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E32.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E33.jpg")
                Me.Text = "Αναγγελία Πρόσληψης"
            Case 14, 24
                Pg(0).Visible = True : Pg(1).Visible = True : Pg(2).Visible = True
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E61.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E62.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E63.jpg")
                Me.Text = "Καταγγελία Σύμβασης Εργασίας"
            Case 18, 28 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Meriki.jpg")
                Me.Text = "Οροι ατομικής σύμβασης εργασίας μερικής απασχόλησης"
            Case 19 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogAsf1.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogAsf2.jpg")
                Me.Text = "Αίτηση Απογραφής Ασφαλισμένου"
            Case 30 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/BebNoOf.jpg")
                Me.Text = "Αίτηση για χορήγηση βεβαίωσης μη οφειλής"
            Case 31 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg1.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg2.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg3.jpg") : Temp(3).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/ApogErg4.jpg")
                Me.Text = "Αίτηση Απογραφή Εργοδότη"
            Case 32 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Quanetia.jpg")
                Me.Text = "Αποδείξεις Πληρωμών"
            Case 33 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MazPros.jpg")
                Me.Text = "Μαζική Γνωστοποίηση Προσλήψεων"
            Case 34 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MazApol.jpg")
                Me.Text = "Μαζική Γνωστοποίηση Απολύσεων"
            Case 35 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/XartOga.jpg")
                Me.Text = "Απόδοση Τελών Χαρτοσημου-ΟΓΑ"
            Case 37 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AnagSyg.jpg")
                Me.Text = "Αναγγελία Απασχόλησης Συγγενών"
            Case 38 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Epoxikot.jpg")
                Me.Text = "Βεβαίωση Εποχικότητας"
            Case 39
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Teayfe.jpg")
                Me.Text = "Αίτηση Καταβολής Εισφορών"
                ' Lpar(0) is split as characters 1–4, 5–8 and the last 4. For "AAAABBBBCCCC" this
                ' gives "AAAA", "BBBB" and "CCCC". The first character of Lpar(1) is dropped and
                ' the rest trimmed before it is passed to GetTameia.
                aCtrlNm(0) = Microsoft.VisualBasic.Left(Lpar(0), 4)
                aCtrlNm(1) = Mid(Lpar(0), 5, 4)
                aCtrlNm(2) = Microsoft.VisualBasic.Right(Lpar(0), 4)
                GetTameia(Tcod, Tpers, Tnum, Tsum, Trim(Microsoft.VisualBasic.Right(Lpar(1), Len(Lpar(1)) - 1)), aCtrlNm)
            Case 40
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/Tayfe.jpg")
                Me.Text = "Αίτηση Καταβολής Εισφορών"
                aCtrlNm(0) = Microsoft.VisualBasic.Left(Lpar(0), 4)
                aCtrlNm(1) = Mid(Lpar(0), 5, 4)
                aCtrlNm(2) = Microsoft.VisualBasic.Right(Lpar(0), 4)
                GetTameia(Tcod, Tpers, Tnum, Tsum, Trim(Microsoft.VisualBasic.Right(Lpar(1), Len(Lpar(1)) - 1)), aCtrlNm)
            ' Only the caption is set here, and no template image is loaded.
            Case 41 : Me.Text = "Αποδειξεις Πληρωμών EXAMPLE TRADING"
            Case 42 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MetErg1.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MetErg2.jpg") : Temp(2).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MetErg3.jpg") : Temp(3).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/MetErg4.jpg")
                Me.Text = "Αίτηση Μεταβολής Στοιχείων Εργοδότη"
            Case 43, 143 : Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E121Oik.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E122Oik.jpg")
                Me.Text = "Αναγγελία Απασχολουμένων Οικοδομικών Εργων"
            Case 44
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E351.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/E352.jpg")
                Me.Text = "Αναγγελία Πρακτικής Ασκησης"
            Case 45, 46
                Pg(0).Visible = True : Pg(1).Visible = True
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AtomSymb1.jpg") : Temp(1).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/AtomSymb2.jpg")
                Me.Text = "Γνωστοποίηση Ορων Ατομικής Σύμβασης Εργασίας"
            Case 47
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/OikSymb.jpg")
                Me.Text = "Σύμβαση Ορισμένου Χρόνου Οικοδόμων"
            Case 48
                Temp(0).Image = Image.FromFile(My.Application.Info.DirectoryPath & "/N105Oiko.jpg")
                Me.Text = "Υπεύθυνες Δηλώσεις"
            ' These selectors load no template and keep the caption they already had.
            Case 15
            Case 16
            Case 17
            Case 25
            Case 26
            Case 27
            Case 29
        End Select
        Me.Top = 10 : Me.Left = 10
        ' For these selectors Pict0 becomes square, its width set equal to its height.
        If Lsel = 6 Or Lsel = 7 Or Lsel = 8 Or Lsel = 9 Or Lsel = 35 Or Lsel = 36 Or Lsel = 39 Or Lsel = 40 Or Lsel = 43 Or Lsel = 143 Then Pict0.Width = Pict0.Height
        ' On an 800-pixel-wide primary screen the content size is 762.33 by 1090; otherwise it is
        ' 1250 by 700. Each side gets content plus scrollbar (and toolbar, for height) plus 16 if
        ' the main client area fits it with a 10-pixel margin on both sides; if not, it gets the
        ' client size minus both margins. For example, with MainClWid 1400 and a 17-wide VScroll,
        ' 1303 < 1400, so Width is 1283.
        If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width = 800 Then
            If MainClWid > 762.3333333333334 + VScroll.Width + 2 * Me.Left + 16 Then
                Me.Width = 762.3333333333334 + VScroll.Width + 16
            Else
                Me.Width = MainClWid - 2 * Me.Left
            End If
            If MainClHei > 1090 + HScroll.Height + Tools.Height + 2 * Me.Top + 16 Then
                Me.Height = 1090 + HScroll.Height + Tools.Height + 16
            Else
                Me.Height = MainClHei - 2 * Me.Top
            End If
        Else
            If MainClWid > 1250 + VScroll.Width + 2 * Me.Left + 16 Then
                Me.Width = 1250 + VScroll.Width + 16
            Else
                Me.Width = MainClWid - 2 * Me.Left
            End If
            If MainClHei > 700 + HScroll.Height + Tools.Height + 2 * Me.Top + 16 Then
                Me.Height = 700 + HScroll.Height + Tools.Height + 16
            Else
                Me.Height = MainClHei - Me.Top * 2
            End If
        End If
        ' This replaces the height chosen above with the picture height plus the horizontal
        ' scrollbar.
        Me.Height = Pict0.Height + HScroll.Height + 10
        ' Only the too-large case acts. A width or height at or above the main client size is cut
        ' to that size minus 20.
        If Me.Width < MainClWid Then
        Else
            Me.Width = MainClWid - 20
        End If
        If Me.Height < MainClHei Then
        Else
            Me.Height = MainClHei - 20
        End If
        Me.Focus()
        ' When Lshow is False the form stays hidden and runs as a batch print.
        Me.Visible = Lshow
        ' Duplex is offered only for the selectors that showed the page controls above, and only
        ' when the form is visible.
        PrtDuplex.Visible = ((Lsel = 10 Or (Lsel >= 12 And Lsel <= 14) Or Lsel = 20 Or (Lsel >= 22 And Lsel <= 24) Or Lsel = 45 Or Lsel = 46) And (Lshow = True))
        ' A nonzero Lemail asks for the sending method. A PopSelected of 0 or 3 clears Lemail and
        ' returns without loading data or closing the form. Any other value is kept in EmailTyp.
        If Lemail <> 0 Then
            PopStr = "SmtpMail|OutLook|Εξοδος|"
            LbPopUp.ShowDialog()
            If PopSelected = 0 Or PopSelected = 3 Then
                Lemail = 0
                Exit Sub
            End If
            EmailTyp = PopSelected
        End If
        ' From here on, errors are no longer routed to ErrHand, so a failure in the query or in
        ' LoadData is raised out of this handler.
        On Error GoTo 0
        Direction = 0
        ' For selectors 13 and 23, the query counts employees with EypalOrom <= 2 in the company
        ' whose code is the first 10 characters of Lrec. Each must have an ErgDates row with Dpros
        ' on or before Sdate and Dapol blank or on or after Sdate. Dates are compared as yyyyMMdd
        ' strings, which sort in date order, and single quotes in the code are doubled.
        If Lsel = 13 Or Lsel = 23 Then
            ErgCnt = 0
            RstRslt3.Open("Select Count(*) From Ergaz Where Ergaz.EypalOrom<=2 And Ergaz.Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "' And Exists (Select Ccode From ErgDates Where ((Ltrim(Dapol)='' Or Dapol>='" & Format(Lbmodule.Sdate, "yyyyMMdd") & "') And Dpros<='" & Format(Lbmodule.Sdate, "yyyyMMdd") & "') And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' A null count leaves ErgCnt at 0.
            If Not IsDBNull(RstRslt3.Fields(0).Value) Then ErgCnt = RstRslt3.Fields(0).Value
            RstRslt3.Close()
        End If
        ' This first call handles the record that starts at RecCnt 1.
        Call LoadData()
        ' In hidden mode, selectors below 10 or from 30 upward step through Lrec 10 characters at
        ' a time. With a 30-character Lrec, RecCnt 11 and 21 are loaded and 31 stops the loop, so
        ' LoadData runs three times in all.
        If Lshow = False And (Lsel < 10 Or Lsel >= 30) Then
            Do
                RecCnt = RecCnt + 10
                If RecCnt > Len(Lrec) Then Exit Do
                Call LoadData()
            Loop
            Me.Close()
        End If
        ' Selectors 10–29 step through Lrst instead. Only one of these two loops can run, since
        ' their Lsel ranges don't overlap.
        If Lshow = False And Lsel >= 10 And Lsel < 30 Then
            Do
                RecCnt = RecCnt + 10
                If RecCnt > Len(Lrst) Then Exit Do
                Call LoadData()
            Loop
            Me.Close()
        End If
        Exit Sub
ErrHand:
        ' Resume Next continues at the statement after the one that raised error 438.
        If Err.Number = 438 Then
            Resume Next
        End If
        ' Any other error shows its number and description, and the form is closed.
        MsgBox("Λάθος εκτύπωσης: " & Str(Err.Number) & " " & Err.Description, MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
        Me.Close()
    End Sub
End Class
