' Turns a numeric menu index into the matching action of the payroll program. Most indexes open
' one form as an MDI child of Main. Some show a modal dialog, and one calls a print routine
' directly. Indexes that share a form first write a selector value into a shared variable (EntSel,
' CheckSel, TamSel, ApdSel, Oiksel and others), and only then open the form. Several entries are
' guarded first: by a company in Scomp, a confirmation box, the number of open forms, the user
' rights in Suser and MasterCode, or the last five characters of Appl.SerialNo.
Partial Module Lbmodule

    ''' <summary>
    ''' Each call runs at most one Case of the outer Select Case. An index that matches no Case
    ''' opens nothing and changes nothing.
    ''' </summary>
    Public Sub ProgramMenu(ByVal Index As Short)
        ' s holds the reply typed into the InputBox of the user check under index 511; no other
        ' Case uses it.
        Dim s As String
        Select Case Index

            Case 11                                               'Μισθοδοσία/Έρευνα Αναζήτησης
                ' Each form entry uses the same two statements: MdiParent = Main places the form
                ' inside the main window, then Show returns at once without waiting for the form
                ' to close.
                RepSrch.MdiParent = Main : RepSrch.Show()

            Case 12                                               'Μισθοδοσία/Κίνηση Υπαλλήλου
                KeimDt.MdiParent = Main : KeimDt.Show()

            Case 105
                ' The Mload flag is set before Show, so it is already True when the form loads;
                ' other search forms below use the same step with their own index into Mload.
                Mload(9) = True
                TamSrch.MdiParent = Main : TamSrch.Show() 'Μισθοδοσία/Οικονομικά Στοιχεία Εταιρειών/Προσθήκη/Τροποποιήση

            Case 106
                Mload(2) = True
                IkaSrch.MdiParent = Main : IkaSrch.Show() 'Μισθοδοσία/Ασφαλιστικά Ταμεία/Προσθήκη/Τροποποιήση

            Case 107
                ' CodeSelected must be -1 on entry; any other value means a selection is already
                ' pending, and the call leaves without opening anything.
                If CodeSelected <> -1 Then Exit Sub
                ' SelCode runs here and can change CodeSelected; the code only relies on it
                ' becoming something other than -1 when a code is chosen.
                SelCode()
                ' If CodeSelected is still -1 after SelCode, no code was chosen, and the form is
                ' not opened.
                If CodeSelected = -1 Then Exit Sub
                ' The chosen value is moved down by one before the form opens; a selection of 3 is
                ' stored as 2.
                CodeSelected = CodeSelected - 1
                Mload(1) = True
                LbCodesSrch.MdiParent = Main : LbCodesSrch.Show() 'Μισθοδοσία/Δομή Μισθοδοσίας/Κωδικοί Αποδοχών-Κρατήσεων

            Case 108
                Mload(3) = True
                EpiSrch.MdiParent = Main : EpiSrch.Show()  'Μισθοδοσία/Δομή Μισθοδοσίας/Επίπεδα

            Case 109 'Μισθοδοσία/Δομή Μισθοδοσίας/Οριζόντια Διάρθρωση
                Mload(4) = True
                OraSrch.MdiParent = Main : OraSrch.Show()

            Case 110 'Μισθοδοσία/Δομή Μισθοδοσίας/Κατηγορίες Ειδικοτήτων
                Mload(5) = True
                YpoSrch.MdiParent = Main : YpoSrch.Show()

            Case 220      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Μισθ.Καταστάσεις/Κατηγορίας Εργαζ.ΙΚΑ-ΟΑΕΕ
                PrtMisthKat.MdiParent = Main : PrtMisthKat.Show()
            Case 223      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Καταστάσεις Αποδοχών Εργαζομένων
                PrtApodixi.MdiParent = Main : PrtApodixi.Show()
            Case 224      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Αναλυτικές Μισθοδοτικές Καταστάσεις
                PrtLogArth.MdiParent = Main : PrtLogArth.Show()
            Case 228      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Κρατήσεις+Εισφορές Εργαζομένων
                PrtKartPlhr.MdiParent = Main : PrtKartPlhr.Show()
            Case 229      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Αποδείξεις Αποδοχών Εργαζομένων
                PrtApodoxes.MdiParent = Main : PrtApodoxes.Show()
            Case 231      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Ενήμερα Εργαζομένων
                PrtErgEkt.MdiParent = Main : PrtErgEkt.Show()
            Case 232      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Ετήσιες Αναλυτικές Αποδοχές-Κρατήσεις
                PrtYearAnal.MdiParent = Main : PrtYearAnal.Show()
            Case 233      'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Σύστημα Αξιολόγησης-Ε.Τ.Θ.Ε.Α
                PrtETEA.MdiParent = Main : PrtETEA.Show()
            Case 234
                PrtOraria.MdiParent = Main : PrtOraria.Show() 'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Εργαζόμενοι-Κατανομή Ωραρίου

            ' The outer Case groups every index that opens PrtEntypa. The inner Select Case tests
            ' the same Index again, only to pick the EntSel value handed to that form.
            Case 241, 245, 255, 426 To 428, 430 'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/
                Select Case Index
                    Case 426  'Εντύπων ΙΚΑ

                        ' The year of Sdate picks the selector. A date in 2019 gives Year = 2019,
                        ' which is above 2018, so EntSel = 5; a date in 2018 or earlier gives
                        ' EntSel = 0. The form opens in both cases.
                        If Year(Sdate) > 2018 Then
                            EntSel = 5
                        Else
                            EntSel = 0
                        End If

                        PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                    Case 427  'Εντύπων ΙΚΑ [Ιούλιος]

                        ' Unlike 426, this entry has no else branch. When Sdate falls in 2018 or
                        ' earlier, EntSel keeps its previous value and no form opens.
                        If Year(Sdate) > 2018 Then
                            EntSel = 6
                            PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                        End If

                    Case 428  'Εντύπων ΙΚΑ [ΝΕ]

                        ' Same year test as 427: the form opens with EntSel = 7 only for years
                        ' after 2018.
                        If Year(Sdate) > 2018 Then
                            EntSel = 7
                            PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                        End If

                    Case 241  'Αναλυτικών Καταστάσεων (ΟΓΑ)
                        ' The fixed selectors in this group are 3 for 241, 4 for 245, 35 for 255
                        ' and 1 for 430, all read through the same PrtEntypa form.
                        EntSel = 3
                        PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                    Case 245  'Εντύπων ΟΑΕΕ
                        EntSel = 4
                        PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                    Case 255  'Απόδειξης TRESPA
                        EntSel = 35
                        PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                    Case 430  'Εντύπων ΕΚΑΣ 
                        EntSel = 1
                        PrtEntypa.MdiParent = Main : PrtEntypa.Show()
                End Select

            Case 242  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Επ.Παρόντων
                PrtEpidot.MdiParent = Main : PrtEpidot.Show()
            Case 246  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Βεβαίωσης Αποδοχών
                PrtBibAd.MdiParent = Main : PrtBibAd.Show()
            Case 247  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/ΚATAΣΤ.ΠΡΟΣΟΧΩΝ
                PrtKatPros.MdiParent = Main : PrtKatPros.Show()
            Case 248  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/ΚΕΙΜΕΝΑ
                PrtKeimena.MdiParent = Main : PrtKeimena.Show()
            Case 249  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Επίδομα Εισφοράς Τέκνων
                PrtEpidEisf.MdiParent = Main : PrtEpidEisf.Show()
            Case 250  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Εμφάνιση Υπερωριών 25%-50%
                PrtYperor.MdiParent = Main : PrtYperor.Show()
            Case 251  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/ΜΙΣΘΟΛΟΓΙΚΗ ΚΑΡΤΕΛΑ
                PrtMaz.MdiParent = Main : PrtMaz.Show()

            Case 252 To 254  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/
                ' CheckSel is the offset from the first index of the range, so 252, 253 and 254
                ' give 0, 1 and 2.
                CheckSel = Index - 252
                PrtMazYEKA.MdiParent = Main : PrtMazYEKA.Show()
            Case 256  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Elektronikh Apostolh Apodoxwn
                Eap.MdiParent = Main : Eap.Show()
            Case 257  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Αναστολή Εργασίας
                AnastLeit.MdiParent = Main : AnastLeit.Show()

            Case 258 To 259  'Μισθοδοσία/Έλεγχος Ορθότητας/ΕΑΔ
                ' 258 gives CheckSel = 0 and 259 gives 1 for the same check form.
                CheckSel = Index - 258
                CheckEaAd.MdiParent = Main : CheckEaAd.Show()
            Case 260 'Μισθοδοσία/Έλεγχος Ορθότητας/ΑΝΑΔΡΟΜΙΚΑ
                CheckAnadr.MdiParent = Main : CheckAnadr.Show()
            Case 261 'Μισθοδοσία/Έλεγχος Ορθότητας Μισθοδοσίας/ΒΕΒΑΙΩΣΗ ΣΥΜΦΩΝΙΑΣ
                CheckComp.MdiParent = Main : CheckComp.Show()
            Case 262 'Μισθοδοσία/Έλεγχος Ορθότητας/ΔΙΑΦΟΡΕΣ ΑΠΟΔΟΧΩΝ
                DiffEisf.MdiParent = Main : DiffEisf.Show()
            Case 263 'Μισθοδοσία/Έλεγχος Ορθότητας/Α.ΚΑΤΑΣΤΑΣΗΣ
                AkatFrm.MdiParent = Main : AkatFrm.Show()

            Case 264 'Μισθοδοσία/Έλεγχος Ορθότητας Μισθοδοσίας/ΜΗΤΡΩΟ
                CheckDB.MdiParent = Main : CheckDB.Show()

            Case 265 'Μισθοδοσία/Έλεγχος Ορθότητας/ΕΛΕΓΧΟΣ ΣΤΟΙΧΕΙΩΝ ΕΡΓΑΖΟΜΕΝΩΝ (ΥΕΚΑ)
                CheckYEKA.MdiParent = Main : CheckYEKA.Show()

            Case 266, 268 'Μισθοδοσία/Έλεγχος Ορθότητας/ΑΝΑΜΟΡΦΩΤΙΚΑ ΤΕΛΟΥΣ-Ε.Φ.Κ.Α.
                ' Only 266 and 268 reach here, because 267 has its own Case. The subtraction
                ' therefore gives CheckSel = 0 or 2, never 1.
                CheckSel = Index - 266
                AnamApox.MdiParent = Main : AnamApox.Show()

            Case 267 'Μισθοδοσία/Έλεγχος Ορθότητας/ΑΠΟΚΟΠΤΕΣ ΜΜΕ-ΑΠΟΚΕΝΤΡΩΜΕΝΟΙ-ΑΣΠ.ΕΠΙΜΕΛΗΤΗΡΙΑ
                CheckApd.MdiParent = Main : CheckApd.Show()

            Case 269
                CheckApenerg.MdiParent = Main : CheckApenerg.Show()

            Case 270 To 271 'Μισθοδοσία/Έλεγχος Ορθότητας/ΕΚΤΥΠΩΣΗ ΓΡΑΜΜΑΤΙΩΝ ΤΕΙΤΑΠΕΠΙΦ. ΙΚΑ
                ' Written as an If rather than a subtraction, but the result matches: 270 gives 0
                ' and 271 gives 1.
                If Index = 270 Then CheckSel = 0 Else CheckSel = 1
                PrtTeait.MdiParent = Main : PrtTeait.Show()

            Case 272  'ΕΛΕΓΧΟΣ ΣΤΟΙΧΕΙΩΝ ΦΥΛΛΩΝ ΜΙΣΘΟΔΟΤΙΚΩΝ ΚΑΤΑΣΤΑΣΕΩΝ
                CheckFmy.MdiParent = Main : CheckFmy.Show()

            Case 280 To 282
                ' 280 to 282 give CheckSel 0 to 2.
                CheckSel = Index - 280
                PrtTapit.MdiParent = Main : PrtTapit.Show() 'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Ταμ.Ασφάλισης

            Case 283 'Mioθοδοσία/Στατ.Συνοπτικό Ενημερωτικό Δελτίο
                SynErg.MdiParent = Main : SynErg.Show()

            Case 284  'Μισθοδοσία/Έντυπα/Συνοπτική Καταόσταση Στατ.Δελτίου
                PrtSynErg.MdiParent = Main : PrtSynErg.Show()

            Case 285
                                 'Μισθοδοσία/Διασύνδεση με άλλα Προγράμματα/Ειδήσεις Ημερολ.με Μισθοδοσία
                If Scomp = "" Then Exit Sub
                ' The form is reached only when a company is set in Scomp; unlike 315, an empty
                ' Scomp leaves without any message.
                InterDPEidSkop.MdiParent = Main
                InterDPEidSkop.Show()

            Case 287 To 288
                ' 287 gives CheckSel = 0 and 288 gives 1.
                CheckSel = Index - 287       'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Εργαζόμενοι ΙΚΑ-ΟΑΕΕ
                PrtMazKart.MdiParent = Main : PrtMazKart.Show()

            Case 310    'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Κοστολόγηση Αποδοχών
                ' 310 and 319 share PrtKostApoz; EntSel = 0 here and 1 under 319 tell the two
                ' entries apart.
                EntSel = 0
                PrtKostApoz.MdiParent = Main : PrtKostApoz.Show()

            Case 311    'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Προϋπηρεσία
                PrtProyp.MdiParent = Main : PrtProyp.Show()

            Case 312    'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Υποχρεώσεις
                Ypoxr.MdiParent = Main : Ypoxr.Show()

            Case 313 'Μισθοδοσία/Βοηθητικά/Καθορισμός Παραγόντων Εισφορών
                KatEisf.MdiParent = Main : KatEisf.Show()

            Case 315  'Μισθοδοσία/Βοηθητικά/Ανατροπή Δεδομένων Έτους
                ' An empty Scomp means no company is selected. ErrMess is shown with code 37 and
                ' the call leaves before the form is opened. 316, 317, 318, 408 and 409 use the
                ' same guard.
                If Scomp = "" Then ErrMess(37, "", "", 0) : Exit Sub
                XenodDt.MdiParent = Main : XenodDt.Show()

            Case 316  'Μισθοδοσία/Βοηθητικά/Επαναφορά Προϋπηρεσίας
                ' A single-line If with an Else: a non-empty Scomp opens the form, and an empty
                ' one shows ErrMess 37 instead.
                If Scomp <> "" Then ProypDora.MdiParent = Main : ProypDora.Show() Else ErrMess(37, "", "", 0) : Exit Sub

            Case 317  'Μισθοδοσία/Βοηθητικά/Συγχώνευση Ετεροχρονισμένων Στοιχείων
                If Scomp = "" Then ErrMess(37, "", "", 0) : Exit Sub
                StatsErg.MdiParent = Main : StatsErg.Show()

            Case 318  'Μισθοδοσία/Βοηθητικά/Κωδικοί Αποτελεσμάτων
                ' The last five characters of Appl.SerialNo are compared with a fixed list of
                ' seven values. For any other serial nothing happens and no message is shown; a
                ' matching serial still needs a company in Scomp.
                If Right$(Appl.SerialNo, 5) = "50291" Or Right$(Appl.SerialNo, 5) = "50021" Or
                   Right$(Appl.SerialNo, 5) = "51228" Or Right$(Appl.SerialNo, 5) = "50375" Or
                   Right$(Appl.SerialNo, 5) = "51441" Or Right$(Appl.SerialNo, 5) = "50064" Or
                   Right$(Appl.SerialNo, 5) = "50196" Then
                    If Scomp = "" Then ErrMess(37, "", "", 0) : Exit Sub
                    PrtCodErg.MdiParent = Main : PrtCodErg.Show()
                End If

            Case 319  'Μισθοδοσία/Έντυπα-Εκτυπώσεις/Μισθοδοσίες/Αναλυτική Κοστολόγηση Αποδοχών
                ' EntSel = 1 selects the second use of PrtKostApoz; see 310.
                EntSel = 1
                PrtKostApoz.MdiParent = Main : PrtKostApoz.Show()

            Case 410 To 425

                ' TamSel runs from 0 for index 410 to 15 for index 425, one value per entry of the
                ' range.
                TamSel = Index - 410
                PrtTam.MdiParent = Main : PrtTam.Show()  'Μισθοδοσία/Μητρώο/Δήλωση Ασφαλισμένων/

            Case 402
                ParamSrch.MdiParent = Main : ParamSrch.Show()  'Μισθοδοσία/Εντ.Εισφορών/Υπολ.Παραμέτρων

            Case 403
                TrapDt.MdiParent = Main : TrapDt.Show()  'Μισθοδοσία/Εντ.Εισφορών/Παράμετροι Ταμείων

            Case 405
                ' DefaultButton2 makes Cancel the default button, so pressing Enter cancels. The
                ' form opens only when the reply is OK; the same pattern guards 501 to 507.
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                          "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                          vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                          "Ενημέρωση Προυπηρεσίας Εποχικών") = vbOK Then
                    EnhmProyp.MdiParent = Main : EnhmProyp.Show()
                End If

            Case 408
                If Scomp = "" Then ErrMess(37, "", "", 0) : Exit Sub
                ' ShowDialog opens the form modally, without MdiParent, so this call does not
                ' return until the dialog closes. 409 opens ImpKinXls2 the same way.
                ImpKinXls1.ShowDialog()     'Μισθοδοσία/Εντ.Εισφορών/Ενημέρωση Μητρώων/Μεμονομένη

            Case 409
                If Scomp = "" Then ErrMess(37, "", "", 0) : Exit Sub
                ImpKinXls2.ShowDialog()     'Μισθοδοσία/Εντ.Εισφορών/Ενημέρωση Μητρώων/Κυλιόμενη

            Case 453  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛΟΓΙΣΜΟΣ ΕΙΔΗΣΕΩΝ ΗΜΕΡΟΛΟΓΙΟΥ ΑΠΟ ΜΙΣΘΟΔΟΣΙΑ
                CalcEidSkop3.MdiParent = Main : CalcEidSkop3.Show()
            Case 454  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛΟΓΙΣΜΟΣ ΕΙΔΗΣΕΩΝ ΗΜΕΡΟΛΟΓΙΟΥ ΑΠΟ ΜΙΣΘΟΔΟΣΙΑ
                CalcEidSkop4.MdiParent = Main : CalcEidSkop4.Show()
            Case 455  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛΟΓΙΣΜΟΣ ΕΙΔΗΣΕΩΝ ΗΜΕΡΟΛΟΓΙΟΥ ΑΠΟ ΜΙΣΘΟΔΟΣΙΑ
                CalcEidSkop5.MdiParent = Main : CalcEidSkop5.Show()
            Case 456  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛΟΓΙΣΜΟΣ ΕΙΔΗΣΕΩΝ ΗΜΕΡΟΛΟΓΙΟΥ ΑΠΟ ΜΙΣΘΟΔΟΣΙΑ
                CalcEidSkop6.MdiParent = Main : CalcEidSkop6.Show()
            Case 457  'Μισθοδοσία/Βοηθητικά/ΔΙΑΜΟΡΦΩΣΗ ΑΝΑΔΡΟΜΙΚΗΣ ΚΑΤΑΣΤΑΣΗΣ ΕΚΤΟΣ ΕΤΟΥΣ
                CalcAdXen.MdiParent = Main : CalcAdXen.Show()
            Case 458  'Μισθοδοσία/Βοηθητικά/ΕΠΙΔΙΟΡΘΩΣΗ ΑΠΟΔΟΧΩΝ
                FixDxApozAd.MdiParent = Main : FixDxApozAd.Show()
            Case 459  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛ.ΔΙΑΦΟΡΩΝ ΑΠΟΔΟΧΩΝ ΑΠΟΡΡΟΦΗΘΕΙΣΩΝ ΕΝΣΤΑΣΕΩΝ
                CalcYpolAdEa.MdiParent = Main : CalcYpolAdEa.Show()
            Case 463  'Μισθοδοσία/Βοηθητικά/ΥΠΟΛ.ΕΙΔΗΣΕΩΝ ΗΜΕΡΟΛΟΓΙΟΥ ΑΠΟ ΜΙΣΘΟΔΟΣΙΑ
                CalcEidSkop7.MdiParent = Main : CalcEidSkop7.Show()

            Case 431 To 432
                ' This range subtracts 430, not its first index, so 431 gives OristSel = 1 and 432
                ' gives 2.
                OristSel = Index - 430
                PrtOrist.MdiParent = Main : PrtOrist.Show() 'Μισθοδοσία/Βοηθ.Καθορ.Παραμέτρων/Βοηθητικά Οριστικοποίησης

            Case 433  'Μισθοδοσία/Έλεγχος Ορθότητας Μισθοδοσίας/ΜΗΤΡΩΟ ΕΝΤΥΠΩΝ ΕΛΚΕ
                CheckFOR.MdiParent = Main : CheckFOR.Show()

            Case 440 To 442
                ' 440 to 442 give ApdSel 0 to 2.
                ApdSel = Index - 440

                'Μισθοδοσία/Ανακεφαλαιωτικές Αποδείξεις Οριστικοποίησης Μισθοδοσίας/ΑΠΟΔΕΙΞΗ ΜΜΕ,ΕΤΑΑ ΚΕΠΑ,TPESPA,ΕΤΑΑ ΤΣΜΕΔΕ,ΑΠΟΔΕΙΞΗ Δ.Θ.Ε.Σ.Π.Ε
                PrtApd.MdiParent = Main : PrtApd.Show()

            Case 443  'Μισθοδοσία/Ανακεφαλαιωτικές Αποδείξεις Οριστικοποίησης Μισθοδοσίας/Έκτυπώσεις Βεβαίωσης Είσφορας
                PrtBebEisf.MdiParent = Main : PrtBebEisf.Show()

            Case 445  'Μισθοδοσία/Διασύνδεση με άλλα Προγράμματα/Διεπαφή Οφειλών (Νέο)
                InterOfeiles.MdiParent = Main : InterOfeiles.Show()
            Case 450 To 451  'Μισθοδοσία/Ανακεφαλαιωτικές Αποδείξεις Οριστικοποίησης Μισθοδοσίας/ΑΠΟΔΕΙΞΗ ΜΜΕ,ΕΤΑΑ ΚΕΠΑ,TPESPA,ΕΤΑΑ ΤΣΜΕΔΕ,ΑΠΟΔΕΙΞΗ Δ.Θ.Ε.Σ.Π.Ε (Νέα)
                ' 450 gives TrapSel = 0 and 451 gives 1.
                TrapSel = Index - 450
                PrtTrapApod.MdiParent = Main : PrtTrapApod.Show()

            Case 452  'Μισθοδοσία/Ανακεφαλαιωτικές Αποδείξεις Οριστικοποίησης Μισθοδοσίας/ΕΞΑΓΩΓΗ ΑΡΧΕΙΩΝ ΤΡΑΠΕΖΑΣ
                WrtTrap20022.MdiParent = Main : WrtTrap20022.Show()

            Case 460 To 462

            Case 470  'Σύστημα Αξιολόγησης/Ενημέρωση Εργαζομένων
                RolEnhm.MdiParent = Main : RolEnhm.Show()

            Case 471 'Σύστημα Αξιολόγησης/ΑΞΙΟΛΟΓΗΣΗ
                RolErg.MdiParent = Main : RolErg.Show()

            Case 472  'Σύστημα Αξιολόγησης/Ενημέρωση με βάση την ΑΞΙΟΛΟΓΗΣΗ (ΕΤΗ-ΔΕΥΤΕΡΑ)
                RolImport.MdiParent = Main : RolImport.Show()

            Case 480
                ' Sets Mload(30) before the search form opens, as under 105.
                Mload(30) = True
                YpoxrSrch.MdiParent = Main : YpoxrSrch.Show() 'Μισθοδοσία/Οικονομικά/Σύσταση Πάγιας Κατάστασης Ποσοστών Κρατήσεων+Εισφορών

            Case 481
                YpoxrFl.MdiParent = Main : YpoxrFl.Show() 'Μισθοδοσία/Οικονομικά/Εκτύπωση Πάγιας Κατάστασης Ποσοστών Κρατήσεων+Εισφορών

            Case 482  'Οικονομικό/Εντυπα/Δήλωση Αναλυτικών
                ' No form is opened here; the print routine of LbEktyp is called directly, and
                ' ProgramMenu continues only after it returns.
                LbEktyp.PrtAnalytMer()

            Case 500  'Μισθοδοσία/Βοηθ.Καθορ.Παραμέτρων/Βοηθητικά/MANUAL
                Manual.ShowDialog()

            Case 501  'Μισθοδοσία/Βοηθ.Καθορ.Παραμέτρων/Φύλαξη Αρχείων με Backup
                ' The count includes every open form, Main among them. With more than four open,
                ' ErrMess 24 is shown and the call leaves before the confirmation box appears.
                If My.Application.OpenForms.Count > 4 Then ErrMess(24, "", "", 0) : Exit Sub
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                          "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                          vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                          "Φύλαξη-Φόρτωση Αρχείων") = vbOK Then
                    ' Appl.AccSql picks the backup dialog: 0 opens BackRest, and any other value
                    ' opens BackRestSql. Both are modal.
                    If Appl.AccSql = 0 Then
                        BackRest.ShowDialog()
                    Else
                        BackRestSql.ShowDialog()
                    End If
                End If

            Case 502  'Μισθοδοσία/Βοηθητικά/Φύλαξη Αρχείων Σε CD
                ' Same open-form limit as 501; after confirmation this entry opens BackRestCmp as
                ' an MDI child rather than as a dialog.
                If My.Application.OpenForms.Count > 4 Then ErrMess(24, "", "", 0) : Exit Sub
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                          "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                          vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                          "Φύλαξη-Φόρτωση Αρχείων") = vbOK Then
                    BackRestCmp.MdiParent = Main : BackRestCmp.Show()
                End If

            Case 503  'Μισθοδοσία/Βοηθητικά/Διαγραφή Έτους
                ' Without MasterCode the entry does nothing, and no confirmation box is shown.
                If MasterCode Then
                    If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                              "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                              vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                              "Διαγραφή Ετους") = vbOK Then
                        DelYear.MdiParent = Main : DelYear.Show()
                    End If
                End If

            Case 504  'Μισθοδοσία/Βοηθητικά/Ενημέρωση Συμβάσεων
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                          "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                          vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                          "Ενημέρωση Συμβάσεων") = vbOK Then
                    EnhmSymb.MdiParent = Main : EnhmSymb.Show()
                End If

            Case 505  'Μισθοδοσία/Βοηθητικά/Σύνδεση με το SQL server
                ' The connection is closed before the parameter dialog opens.
                Disconnect()
                SqlParam.ShowDialog()
                ' Close runs after the modal dialog has returned, before a new connection is
                ' tried.
                SqlParam.Close()
                ' Connect is tried once. If it returns False, End stops the whole application at
                ' once.
                If Not Connect() Then End

            Case 506  'Μισθοδοσία/Βοηθητικά/ΔιαγραφήΚινήσεων
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                          "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                          vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                          "Διαγραφή κινήσεων μισθοδοσίας") = vbOK Then
                    DelKin.MdiParent = Main : DelKin.Show()
                End If

            Case 507  'Μισθοδοσία/Βοηθητικά/ Μαζική αντιγράφή μισθοδοτούμενων
                If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf &
                     "Βεβαιωθείτε οτι ΔΕΝ υπάρχει άλλος χρήστης συνδεδεμένος στο πρόγραμμα.",
                     vbCritical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2,
                     "Μαζική αντιγραφή εργαζομένων") = MsgBoxResult.Ok Then
                    ' MsgBoxResult.Ok is the same value as the vbOK used by the other
                    ' confirmations.
                    CopyErg.MdiParent = Main : CopyErg.Show()
                End If

            Case 508   'Μισθοδοσία/Βοηθητικά/Εναλλακτικό ξεκίνημα
                EnxXrh.MdiParent = Main : EnxXrh.Show()
            Case 510   'ΑΛΛΑΓΗ ΜΗΝΑ ΚΑΙ ΕΤΟΥΣ
                ' DateDt is modal, so the title below is rebuilt only after it closes.
                DateDt.ShowDialog()
                ' The title keeps the first 25 characters of the current text, then adds the
                ' version, the serial and the first three characters of Hmera(Sdate), followed by
                ' Sdate as dd/MM/yyyy. The extra label in parentheses is added only when Val of
                ' the last five serial characters lies from 55000 to 55999; a serial ending in
                ' 55123 gets it, and one ending in 56000 does not.
                Main.Text = Left$(Main.Text, 25) & " | " & "Ver. " & Appl.PrgVer & " | " & "SN:" & Appl.SerialNo & IIf(Val(Right$(Appl.SerialNo, 5)) >= 55000 And Val(Right$(Appl.SerialNo, 5)) <= 55999, " (Εισαγωγική Εκδοση)", "") & " | " & Left$(Hmera(Sdate), 3) & " " & Format$(Sdate, "dd/MM/yyyy")
            Case 511 'ΕΛΕΓΧΟΣ ΧΡΗΣΤΩΝ
                ' The check runs only while Suser is 9 and the menus have not yet been adjusted.
                ' After a user is chosen, both conditions fail, so it cannot run twice in a row.
                If Suser = 9 And Not MnuDezine Then
Again:
                    ' The InputBox proposes 0 and is placed one sixth of the screen width and
                    ' height from the top left corner. Cancel and an empty reply both return an
                    ' empty string.
                    s = InputBox("Χρήστης:",
                                  "Επιλογή Χρήστη",
                                 0, Screen.PrimaryScreen.Bounds.Width / 6, Screen.PrimaryScreen.Bounds.Height / 6)

                    ' Only a single character from "0" to "8", or an empty reply, is accepted.
                    ' Anything else, such as "9" or "12", jumps back to Again and asks again.
                    If (Len(s) = 1 And s >= "0" And s <= "8") Or s = "" Then
                        ' Suser is assigned from the typed string, so "3" sets the user to 3.
                        If s <> "" Then Suser = s
                    Else
                        GoTo Again
                    End If
                    ' An empty reply leaves with Suser still 9 and MnuDezine still False, so the
                    ' check can be run again later.
                    If s = "" Then Exit Sub

                    ' MnuDezine is set before the menus are adjusted, which stops the check above
                    ' from running a second time.
                    MnuDezine = True
                    ' FixCtrls runs on top level menu items 1 to 8, the menus whose rights the
                    ' login applies; item 0, the logo, has no drop-down items for its Byte counters.
                    For I = 1 To 8
                        FixCtrls(Main.MainMnu.Items(I))
                    Next
                End If

            Case 512 'ΚΩΔΙΚΟΣ ΜΗΤΕΡΑΣ
                ' Lbpass opens only for user 9 or when MasterCode is set; otherwise the entry does
                ' nothing.
                If Suser = 9 Or MasterCode Then Lbpass.MdiParent = Main : Lbpass.Show()
            Case 513

            Case 520 To 522

            Case 517  'Μισθοδοσία/Εντολές/Εξαγωγή Ενημέρωσης προς Π.Α.Σ.Ο.Κ
                SqlEkt.MdiParent = Main : SqlEkt.Show()
            Case 518  'Μισθοδοσία/Εντολές/Αποστολή ΄Ε.Α.Π.'
                KenaEnt.MdiParent = Main : KenaEnt.Show()
            Case 519  'Μισθοδοσία/Εντολές/Διασύνδεση με άλλα Προγράμματα
                InterLinks.MdiParent = Main : InterLinks.Show()
            Case 523  'Μισθοδοσία/Εντολές/Αριθμομηχανή
                ' Calc is started by name only, so it must be found through the search path.
                Shell("Calc", AppWinStyle.NormalFocus)
            Case 524
                ' For this serial, PopStr lists two choices separated by "|", and LbPopUp is shown
                ' modally.
                If Right$(Appl.SerialNo, 5) = "51327" Then
                    PopStr = "Μισθοδοτική Κατάσταση|" & "Διαφορές Αποδοχών|"
                    LbPopUp.ShowDialog()
                    ' PopSelected 1 or 2 picks the form; any other value opens nothing.
                    Select Case PopSelected
                        Case 1
                            Cust1.MdiParent = Main : Cust1.Show()
                        Case 2
                            Cust2.MdiParent = Main : Cust2.Show()
                    End Select
                End If
                If Right$(Appl.SerialNo, 5) = "50040" Then
                    ' A second serial gets its own pair of choices, so the same PopSelected value
                    ' can open a different form: here 1 opens Cust2 and 2 opens Cust3.
                    PopStr = "Διαφορές Αποδοχών|" & "Αποδείξεις Πληρωμών|"
                    LbPopUp.ShowDialog()
                    Select Case PopSelected
                        Case 1
                            Cust2.MdiParent = Main : Cust2.Show()
                        Case 2
                            Cust3.MdiParent = Main : Cust3.Show()
                    End Select
                End If

                ' Each of these four checks compares the serial with a different value, so at most
                ' one of them opens a form.
                If Right(Appl.SerialNo, 5) = "29999" Then Cust4.MdiParent = Main : Cust4.Show()
                If Right(Appl.SerialNo, 5) = "50085" Then Cust5.MdiParent = Main : Cust5.Show()
                If Right(Appl.SerialNo, 5) = "51498" Then Cust6.MdiParent = Main : Cust6.Show()
                If Right(Appl.SerialNo, 5) = "50061" Then Cust7.MdiParent = Main : Cust7.Show()

            Case 601 To 604  'Οικονομικά Στοιχεία Εταιριών/Προσθήκη-Τροποποίηση Τμηματος
                ' The inner Select Case splits the 601 to 604 range; only 601 and 602 set an Mload
                ' flag before their search form.
                Select Case Index
                    Case 601
                        Mload(18) = True
                        ProSrch.MdiParent = Main : ProSrch.Show()
                    Case 602
                        Mload(17) = True
                        JobSrch.MdiParent = Main : JobSrch.Show()
                    Case 603
                        SumOik.MdiParent = Main : SumOik.Show()
                    Case 604 'Οικονομικά/Επεξεργασια+Βοηθητικά/Σύνοψη Οικονομικών στοιχείων ανα αναλυτικό κωδικό
                        SumOikAna.MdiParent = Main : SumOikAna.Show()
                End Select

            Case 607  'Οικονομικά/Εντυπα/Εκτύπωση Οικονομικών Καταστάσεων
                ' 607, 608, 611 and 612 share PrtOik, and Oiksel tells them apart: 0, 2, 3 and 1
                ' respectively.
                Oiksel = 0
                PrtOik.MdiParent = Main : PrtOik.Show()
            Case 608  'Οικονομικά/Εντυπα/Εκτύπωση Ισοζυγίων
                Oiksel = 2
                PrtOik.MdiParent = Main : PrtOik.Show()
            Case 609  'Οικονομικά/Εντυπα/Αποδείξεις Οικονομικών Αποφάσεων
                PrtOikApod.MdiParent = Main : PrtOikApod.Show()
            Case 611  'Οικονομικά/Εντυπα/Δηλώσεις
                Oiksel = 3
                PrtOik.MdiParent = Main : PrtOik.Show()
            Case 612  'Οικονομικά/Εντυπα/Ισολογισμοί
                Oiksel = 1
                PrtOik.MdiParent = Main : PrtOik.Show()

            Case 613 To 615
                ' 613 to 615 give ApdOikSel 0 to 2.
                ApdOikSel = Index - 613
                PrtOikApd.MdiParent = Main : PrtOikApd.Show() 'Οικονομικά/Εντυπα/Ανακεφαλαιωτική Απόδειξη Οικονομικών Αποφάσεων

            Case 616  'Οικονομικά/Εντυπα/Απόδειξη Οικονομικών Αποφάσεων Βεβαίωσης Είσφορας
                PrtOikBeb.MdiParent = Main : PrtOikBeb.Show()
            Case 617  'Οικονομικά/Εντυπα/Αποδείξαι Οικονομικών Αποφάσεων Ωραρίου
                PrtOikOraria.MdiParent = Main : PrtOikOraria.Show()
            Case 618  'Οικονομικά/Εντυπα/Αποδείξεις Οικονομικών Αποφάσεων Ν.105
                OikoN105.MdiParent = Main : OikoN105.Show()

            Case 701  'Παραγωγή Τμηματος/Υπολογισμός Παραγωγής
                ParagTm.MdiParent = Main : ParagTm.Show()
            Case 702  'ΕΚΤΥΠΩΣΗ ΤΜΗΜΑΤΙΚΗΣ ΠΑΡΑΓΩΓΗΣ
                PrtTm.MdiParent = Main : PrtTm.Show()
            Case 703  'ΠΑΡΑΓΩΓΗ ΑΝΑ ΑΠΟΔΟΧΗ & ΚΩΔΙΚΟ
                EnhmTm.MdiParent = Main : EnhmTm.Show()
            Case 704  'ΠΑΡΑΓΩΓΗ ΑΝΑ ΑΠΟΔΟΧΗ & ΚΩΔΙΚΟ
                MasDelTm.MdiParent = Main : MasDelTm.Show()
            Case 750  'ΕΝΤΥΠΑ - ΕΚΤΥΠΩΣΕΙΣ/ΔΕΥΤΕΡΟΒΑΘΜΙΑ ΕΚΠΑΙΔΕΥΣΗ/ΔΕΗ ΚΑΤΑΣΤΑΣΗ
                QuanetiaKat.MdiParent = Main : QuanetiaKat.Show()
            Case 751  'Δευτεροβάθμιας Εκπαίδευσης/Ενημέρωση Εργαζομένων
                QuanetiaEnhm.MdiParent = Main : QuanetiaEnhm.Show()
            Case 752  'Δευτεροβάθμιας Εκπαίδευσης/Μισθολόγιο Υποθέσεων
                QuanetiaLog.MdiParent = Main : QuanetiaLog.Show()
            Case 753  'Δευτεροβάθμιας Εκπαίδευσης/Αποδείξεις Αποδοχών
                QuanetiaApod.MdiParent = Main : QuanetiaApod.Show()
            Case 754  'Δευτεροβάθμιας Εκπαίδευσης/Παράμετροι Αποδοχών Κάθε Υπηρεσίας
                GenParDt.MdiParent = Main : GenParDt.Show()
            Case 755  'Δευτεροβάθμιας Εκπαίδευσης/Εσωτερικό Ημερολόγιο Κινήσεων Εργαζομένων
                MisEsoDt.MdiParent = Main : MisEsoDt.Show()
            Case 756  'Δευτεροβάθμιας Εκπαίδευσης/Ενημέρωση Αποδοχών ΠΥΣΔΕ-Περιφέρειας
                QuanetiaApd.MdiParent = Main : QuanetiaApd.Show()
        End Select
    End Sub

End Module
