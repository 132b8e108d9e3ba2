' Shows a pop-up menu of report and form choices for the record selected in the grid, then hands
' the choice to printing routines or to new MDI child forms. Every choice is read back through the
' shared PopStr/PopSelected pair: PopStr is set to a pipe-separated list, LbPopUp is shown
' modally, and PopSelected then holds the chosen position. Nested menus reuse the same pair. Most
' branches first map the grid row to a recordset bookmark through RecNos, so AdoRslt sits on the
' chosen record before its fields are read. Branches that open an Entypa fill the shared Ent*
' fields first and then show the form inside Main.
Imports ADODB

Partial Public Class LbCompSrch
    Inherits Form

    ''' <summary>
    ''' Returns nothing; every path ends at an Exit Sub or at ExitPrtData, so its effects are the
    ''' shared fields it sets and the forms or reports it starts.
    ''' </summary>
    Private Sub PrtData()

        ' One local per branch that builds an Entypa; each gets a new instance only in the branch
        ' that uses it.
        Dim aa As Entypa, bb As Entypa, cc As Entypa, ee As Entypa
        Dim ff As Entypa, gg As Entypa, hh As Entypa, ii As Entypa
        ' Dates holds the start and end month for the APD call and Par its three string arguments;
        ' Byte is enough since Month returns 1 to 12.
        Dim Dates(1) As Byte, Par(2) As String

        ' From here on, a runtime error jumps to EndPrtData, which reports it and leaves the sub,
        ' so a failed step stops the rest of its branch.
        On Error GoTo EndPrtData

        ' Cleared before the menu, so it is False on every path out of this sub, including when
        ' the menu returns 0.
        Reload = False

        ' Positions in this list, counting from 1, are the PopSelected values matched below: the
        ' 21st item, the exit entry, maps to Case 21, and the trailing pipe closes the last item.
        PopStr = "Ευρετήριο|Προσωρινή Φόρου|Οριστική Φόρου|Αναλυτική Περιοδική Δήλωση|Απόδοση Φόρου Απολυομένων|Βιβλίο Αδειών|Πίνακας Προσωπικού|Βεβαιώσεις Αποδοχών|Ανάλυση Κόστους|Ωρες Διευθέτησης|Κατάσταση Επιδοτήσεων Ημ/σθίου|Αίτηση Βεβαίωσης Μη Οφειλής|Αίτηση Απογραφής Εργοδότη|Ασφαλιστική Ενημερότητα|Εργαζόμενοι Ορισμένου Εργου|Εργατικό Δυναμικό Εταιρείας|Βεβαίωση Εποχικότητας|Ετήσιες Μονάδες Εργασίας|Αναλυτική Κατάσταση Υποχρεώσεων|Αίτηση Μεταβολής Στοιχείων|Εξοδος|"
        LbPopUp.ShowDialog()

        ' A result of 0 leaves before any branch runs.
        If PopSelected = 0 Then Exit Sub
        Select Case PopSelected

            Case 1
                PrtEyret()

            Case 2 'Προσωρινή Φορώυ
                ' Row 0 is rejected and row n is read from RecNos(n - 1), so grid rows and RecNos
                ' entries are offset by one; a stored 0 means the row has no record and the branch
                ' does nothing.
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ' Positions AdoRslt on the row's record so that Fields(0) below reads that
                    ' record.
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    ' Pads the trimmed code to ten characters, e.g. "A12" gets seven spaces; a
                    ' code longer than ten gives a negative count, which raises an error that
                    ' EndPrtData reports.
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 0
                    EntProst(0) = 0 : EntProst(1) = 0 : EntAnal = False : EntChgPg = False : EntPdf = False
                    ' EntEos gets the month of Sdate here while EntApo stays 0.
                    EntEtos(0) = Year(Sdate) : EntApo = 0 : EntEos = Month(Sdate)
                    aa = New Entypa
                    ' Setting MdiParent opens the form as a child window of Main; Show returns at
                    ' once, so PrtData ends while the form stays open.
                    aa.MdiParent = Main
                    aa.Show()
                End If

            Case 3 'Οριστική φορώυ
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ' From here PopSelected holds the submenu choice, not the main menu one, and
                    ' the inner Select Case works on that value.
                    If PopSelected = 3 Then
                        PopStr = "Πρώτη Σελίδα|Αναλυτικός Πίνακας|Αρχείο Οριστικής|Ηλεκτρονική Υποβολή|Εξοδος|"
                        LbPopUp.ShowDialog()
                    End If
                    ' The bookmark is set after the submenu, so AdoRslt points at the row's record
                    ' for all four actions.
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    If PopSelected = 0 Then Exit Sub
                    Select Case PopSelected
                        Case 1 'Πρώτη σελida
                            PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Αμοιβές ΔΣ|Εξοδος|"
                            LbPopUp.ShowDialog()
                            ' 0 and 4, the exit entry, leave; 1 to 3 are stored in EntKin as the
                            ' chosen category.
                            If PopSelected = 0 Or PopSelected = 4 Then Exit Sub
                            EntKin = PopSelected
                            EntEmp = False
                            EntRec = Trim(AdoRslt.Fields(0).Value)
                            EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                            EntAnt = 1
                            EntShow = True
                            EntSel = 1
                            EntProst(0) = 0 : EntProst(1) = 0
                            EntEtos(0) = Year(Sdate) : EntApo = 0 : EntEos = 0 : EntAnal = False : EntChgPg = False : EntPdf = False : EntOikodom = False
                            bb = New Entypa
                            bb.MdiParent = Main
                            bb.Show()
                        Case 2  'Aναλυτικος
                            PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Εξοδος|"
                            LbPopUp.ShowDialog()
                            If PopSelected = 3 Then Exit Sub
                            If PopSelected <> 0 Then
                                ' Choice 1 calls PrtAnalytMisth and 2 calls PrtAnalytRst, each
                                ' with the record's code as both of its first two arguments and
                                ' the year of Sdate.
                                If PopSelected = 1 Then PrtAnalytMisth(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), False, "") Else PrtAnalytRst(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), "")
                            End If
                        Case 3, 4 'Αρχείο οριστικής, Ηλεκτρονική υποβολή
                            ' OristSel is the submenu choice minus 1: 2 for the file and 3 for the
                            ' electronic submission.
                            SumDims = True : OristSel = PopSelected - 1
                            ' The file is produced for any year, the electronic submission only
                            ' from 2012; e.g. choice 4 with Sdate in 2011 gives OristSel 3, the
                            ' test fails and nothing happens.
                            If (OristSel = 3 And Year(Sdate) >= 2012) Or OristSel = 2 Then
                                ' The year of Sdate picks the writer; years up to 2011 reach here
                                ' only with OristSel 2 and get no further submenu.
                                Select Case Year(Sdate)
                                    Case Is <= 2011
                                        WrtAnalyt2011(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), False, "", False)
                                    Case 2012, 2013
                                        ' For 2012 and 2013 the submenu has three categories and
                                        ' its exit is 4; the chosen number goes to WrtAnalyt2012
                                        ' as its last argument.
                                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Αμοιβές ΔΣ|Εξοδος|"
                                        LbPopUp.ShowDialog()
                                        If PopSelected = 4 Then Exit Sub
                                        If PopSelected <> 0 Then WrtAnalyt2012(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), False, "", True, PopSelected)
                                    Case 2014
                                        ' From 2014 on there are two categories and the exit is 3;
                                        ' 2014 and 2015 onward call different writers, the latter
                                        ' with two more True arguments.
                                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Εξοδος|"
                                        LbPopUp.ShowDialog()
                                        If PopSelected = 3 Then Exit Sub
                                        If PopSelected <> 0 Then WrtAnalyt2014(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), False, "", True, PopSelected)
                                    Case Is >= 2015
                                        PopStr = "Μισθωτές Υπηρ.|Ελεύθερα Επαγγ.|Εξοδος|"
                                        LbPopUp.ShowDialog()
                                        If PopSelected = 3 Then Exit Sub
                                        If PopSelected <> 0 Then WrtAnalyt2015(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, "", Year(Sdate), False, "", True, PopSelected, True, True)
                                End Select
                            End If
                        Case 5 'exodos
                            Exit Sub
                    End Select
                End If
            Case 4    'ΑΠΔ

                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ' ApdSel below is this choice minus 1, so the four actions map to 0 to 3,
                    ' while 5, the exit entry, skips the print.
                    PopStr = "Αναλυτική Δήλωση|Συνοδευτικό Εντυπο|Αρχείο ΑΠΔ|Ηλεκτρονική Υποβολή|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 0 Then Exit Sub
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)

                    ' Both ends of the month range are the month of Sdate, so one month is
                    ' covered; e.g. March gives 3 and 3.
                    Dates(0) = Month(Sdate) : Dates(1) = Month(Sdate)

                    If PopSelected <> 5 Then
                        ApdSel = PopSelected - 1
                        ' Par(0) starts as the default list, and Par(1) and Par(2) stay empty for
                        ' both calls below.
                        Par(0) = "0,1,2,3,6,8" : Par(1) = "" : Par(2) = ""
                        ' From December 2015 onward the list depends on the month: April drops 1,
                        ' giving "0,2,3,6,8", December drops 2, giving "0,1,3,6,8", and other
                        ' months keep the default; this call also passes True where the older call
                        ' passes False as its nineteenth argument.
                        If Year(Sdate) >= 2016 Or (Year(Sdate) = 2015 And Month(Sdate) = 12) Then
                            If Month(Sdate) = 4 Then Par(0) = "0,2,3,6,8"
                            If Month(Sdate) = 12 Then Par(0) = "0,1,3,6,8"
                            LbEktyp.PrtApd(AdoRslt.Fields(0).Value, "", "", "", "", "", "", Year(Sdate), Dates(0), Dates(1), 0, Par, True, "", 1, False, 0, False, True, False, False, False)
                        Else
                            LbEktyp.PrtApd(AdoRslt.Fields(0).Value, "", "", "", "", "", "", Year(Sdate), Dates(0), Dates(1), 0, Par, True, "", 1, False, 0, False, False, False, False, False)
                        End If
                    End If
                End If

            Case 5 'Απόδοση Φόρου Απολυομένων
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    ' EntSel is 3 and EntEos 0 here, while the rest of the setup matches Case 2.
                    EntSel = 3
                    EntProst(0) = 0 : EntProst(1) = 0
                    EntEtos(0) = Year(Sdate) : EntApo = 0 : EntEos = 0 : EntAnal = False : EntChgPg = False : EntPdf = False
                    cc = New Entypa
                    cc.MdiParent = Main
                    cc.Show()
                End If
            Case 6 'Βιβλίο Αδειών
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Passes ten asterisks as the third argument and months 1 to 12 of the year of
                    ' Sdate.
                    PrtBibl(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, New String("*"c, 10), "", "", "", "", "", "", Year(Sdate), 1, 12, "", False, False)
                End If
            Case 7
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PopStr = "Απλή Εκτύπωση|Φωτογραφική Εκτύπωση|Έξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 0 Then Exit Sub
                    If PopSelected <> 3 Then
                        If PopSelected = 1 Then
                            ' Simple print: the date goes as yyyyMMdd, e.g. 30 April 2016 becomes
                            ' "20160430".
                            PrtKatProsop(AdoRslt.Fields(0).Value, AdoRslt.Fields(0).Value, New String("*"c, 10), "", "", "", "", "", "", "", "", Format(Sdate, "yyyyMMdd"), "", "", True, "", False, False, False, "", False, 0, True)
                        Else
                            EntSel = 6 : EntA3 = False : EntAnt = 1 : EntShow = True : EntPdf = False
                            EntEtos(0) = Year(Sdate) : EntApo = 0 : EntEos = 0 : EntAnal = False : EntChgPg = False
                            EntProst(0) = 0 : EntProst(1) = 0
                            ' Unlike the other branches this pads the untrimmed field, so any
                            ' trailing spaces in the value count toward the ten characters.
                            EntRec = AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value))
                            ' EntDates, EntPar, EntA3 and EntApodoxes are set only in this branch.
                            EntYpo = "" : EntRst = "" : EntDates(0) = "" : EntDates(1) = "" : EntApodoxes = True
                            EntPar(0) = "" : EntPar(1) = ""
                            ee = New Entypa
                            ee.MdiParent = Main
                            ee.Show()
                        End If
                    End If
                End If

            Case 8 'Βεβαιώσεις Αποδοχών
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PopStr = "Μισθοδοτηθέντων|Τεκμαρτό Αυτοκινήτων|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 0 Then Exit Sub
                    ' 3 is the exit entry; 1 or 2 is stored in EntKin below.
                    If PopSelected = 3 Then Exit Sub
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 4
                    EntBebTyp = 0
                    EntProst(0) = 0 : EntProst(1) = 0
                    ' Unlike Cases 2 and 5, the month range here is the whole year, 1 to 12.
                    EntEtos(0) = Year(Sdate) : EntApo = 1 : EntEos = 12 : EntAnal = False : EntChgPg = False : EntPdf = False : EntRst = ""
                    EntKin = PopSelected
                    ff = New Entypa
                    ff.MdiParent = Main
                    ff.Show()
                End If
            Case 9 'ANALYSH KOSTOUS
                ' Like Cases 1, 10, 16, 18 and 19, this calls a routine without checking the grid
                ' row or positioning AdoRslt.
                PrtKostos()
            Case 10
                PrtDieyth()
            Case 11
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Maps the month of Sdate to its calendar quarter, e.g. May gives EntApo 4 and
                    ' EntEos 6; CByte turns each string literal into a Byte.
                    Select Case Month(Sdate)
                        Case 1, 2, 3
                            EntApo = CByte("1") : EntEos = CByte("3")
                        Case 4, 5, 6
                            EntApo = CByte("4") : EntEos = CByte("6")
                        Case 7, 8, 9
                            EntApo = CByte("7") : EntEos = CByte("9")
                        Case 10, 11, 12
                            EntApo = CByte("10") : EntEos = CByte("12")
                    End Select
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    ' EntRst gets the fixed value "0001" only in this branch; other branches clear
                    ' it or leave it as it was.
                    EntRst = "0001"
                    EntEtos(0) = Year(Sdate) : EntSel = 9 : EntShow = True : EntAnt = 1 : EntPdf = False
                    gg = New Entypa
                    gg.MdiParent = Main
                    gg.Show()
                End If
            Case 12
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 30
                    EntProst(0) = 0 : EntProst(1) = 0
                    EntEtos(0) = Year(Sdate) : EntApo = 1 : EntEos = 12
                    EntAnal = False : EntChgPg = False : EntPdf = False : EntRst = ""
                    hh = New Entypa
                    hh.MdiParent = Main
                    hh.Show()
                End If
            Case 13 'Αίτηση Απογραφής Εργοδότη
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 31
                    EntProst(0) = 0 : EntProst(1) = 0
                    EntEtos(0) = Year(Sdate)
                    EntApo = 1 : EntEos = 12
                    EntAnal = False : EntChgPg = False : EntPdf = False : EntRst = "" : EntYpo = ""
                    ' ApogrYpo is shown through its default form instance rather than a new one;
                    ' Cases 13 and 20 share it and differ only in EntSel, 31 or 42.
                    ApogrYpo.MdiParent = Main
                    ApogrYpo.Show()
                End If

            Case 14 'Aσφαλιστικη ενημερότητα
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Fields 2 and 3 of the record are copied to WikaCode and WikaPass before
                    ' IntAsfEnhm opens modally, so they hold this record's values while that
                    ' dialog runs.
                    WikaCode = AdoRslt.Fields(2).Value
                    WikaPass = AdoRslt.Fields(3).Value
                    IntAsfEnhm.ShowDialog()
                End If
            Case 15 'Εργαζόμενοι Ορισμένου Εργου
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Only the record's code from Fields(0) is passed.
                    PrtOrism(AdoRslt.Fields(0).Value)
                End If
            Case 16
                PrtDynam()
            Case 17    ' Epoxikotita
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    ' EntSel 38 goes with EntApo and EntEos both 0, leaving the month range unset.
                    EntSel = 38
                    EntProst(0) = 0 : EntProst(1) = 0
                    EntEtos(0) = Year(Sdate)
                    EntApo = 0 : EntEos = 0
                    EntAnal = False : EntChgPg = False : EntPdf = False : EntRst = ""
                    ii = New Entypa
                    ii.MdiParent = Main
                    ii.Show()
                End If
            Case 18
                PrtEME()
            Case 19
                GetYpoxr()
            Case 20 'Αίτηση Μεταβολής στοιχείων
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = Trim(AdoRslt.Fields(0).Value)
                    EntRec = EntRec & New String(" "c, 10 - Len(Trim(AdoRslt.Fields(0).Value)))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 42
                    EntProst(0) = 0 : EntProst(1) = 0
                    EntEtos(0) = Year(Sdate)
                    EntApo = 1 : EntEos = 12
                    EntAnal = False : EntChgPg = False : EntPdf = False : EntRst = "" : EntYpo = ""
                    ApogrYpo.MdiParent = Main
                    ApogrYpo.Show()
                End If
            Case 21
                ' The exit entry leaves directly; any value above 21 matches no case and reaches
                ' the same end.
                Exit Sub
        End Select
        ' Jumps past the handler so the normal path never reaches Resume, which raises its
        ' own error when no error is active.
        GoTo ExitPrtData
EndPrtData:
        ' Resume ExitPrtData also clears the error state before continuing at the exit label, so
        ' no error reaches the caller.
        MsgBox(Err.Description)
        Resume ExitPrtData
ExitPrtData:
        ' Switches the error handler off before the sub returns.
        On Error GoTo 0
    End Sub

End Class
