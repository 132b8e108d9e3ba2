' Writes one accounting entry for a company, for one month and one kind of lease income: a Kin
' header row plus one KinDet row for each non-zero amount held in Arth. EnhmEsoda reads the
' company's link row from MisEso over MisCon, then opens EsoCon and resolves the branch code. It
' checks that every account it will post to exists in Clog, reads ParMin, sums the amounts and
' picks the next Kaa. Only then does it insert the header and its lines. One recordset is reused
' for every query, and SqlQ doubles quotes in every value placed in SQL text.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Module LbEktyp
	
	'======================================================================================
	
	Private Sub EnhmEsoda(ByVal MisCmp As String, ByVal MisYpo As String, ByVal I As Short, ByRef Arth As LogArth, ByVal Etos As Short, ByVal Mon As Byte)
        '----------------------------------------------------------------------------------------------
        '|     E N h m E R O S I A   E S O D A   (  ap o c h o r h g h s h  )							   |
        '|                                                                                              |
        '|                                                                                              |
        '|   Δημιουργεί αρχικές εγγραφές μηνιαίας δήλωσης εσόδων για διάφορους τύπους μίσθωσης         |
        '|                                                                                              |
        '|                                                                                              |
        '| MisCmp = ΚΩΔ. ΕΤΑΙΡΕΙΑΣ            MisYpo = ΚΩΔ. ΥΠΟΚΑΤΑΣΤΗΜΑΤΟΣ-ΠΕΔΙΟΥ                      |
        '| I      = ΕΠΟΜΕΝΟΣ ΤΥΠΟΣ ΜΙΣΘΩΣΗΣ         Arth    = ΥΠΟΛΟΓΙΣΤΙΚΑ ΛΟΓΑΡΙΑΣΜΟΥ                 |
        '| Etos   = ΕΤΟΣ                      Mon     = ΜΗΝΑΣ                                           |
        '----------------------------------------------------------------------------------------------

        Dim MaxKaa As Integer, Cminetai As Integer
        ' Byte loop counter, used both to walk the ten fixed-width slots and to search them for a
        ' matching branch code.
        Dim FpaA As Byte
        ' Both are 10-element String arrays (indices 0 to 9) filled in parallel, so slot n of
        ' EsoMisYpo pairs with slot n of EsoYpoYy.
        Dim EsoMisYpo(9), EsoYpoYy(9) As String
        Dim KAA_E As String, Ypo_E As String, ParMis_E As String, ParMin_E As String, DypaDhm As String, POSOu As String
        ' Set to the last day of month Mon in year Etos; every header and line written below
        ' carries this date.
        Dim KiniDate As Date
        ' This single recordset serves every query in the routine, so each Open must be matched by
        ' a Close before the next Open, since ADO rejects Open on a recordset that is already
        ' open.
        Dim EsoRs As New ADODB.Recordset

        ' From here on, any runtime error jumps to L0, which decides whether to report and skip
        ' the statement or to retry it with a larger Kaa.
        On Error GoTo L0
        ' These start blank so the blank tests after the MisEso read and after the branch lookup
        ' can tell "not found" apart from a real value.
        KAA_E = "" : Ypo_E = "" : ParMis_E = "" : POSOu = ""

        ' Only the first MisEso row for the company is used. adOpenKeyset with
        ' adLockReadOnly gives a real RecordCount; a forward-only cursor would
        ' report -1 and break every "> 0" and "<= 0" test in this routine.
        EsoRs.Open("Select Ccode2,Pcode,ParCod,MisYpo,EsoYpo From MisEso Where Ccode1='" & SqlQ(Trim(MisCmp)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
        ' When the company has no MisEso row, the three codes stay blank and the ten slots stay
        ' unset, so the check that follows stops the routine.
        If EsoRs.RecordCount > 0 Then
            ' Fields 0 to 2 are read by position and must stay in the SELECT order Ccode2, Pcode,
            ' ParCod.
            KAA_E = Trim(EsoRs.Fields(0).Value)
            Ypo_E = Trim(EsoRs.Fields(1).Value)
            ParMis_E = Trim(EsoRs.Fields(2).Value)

            ' MisYpo and EsoYpo each hold ten 4-character codes packed end to end.
            For FpaA = 0 To 9
                ' Slot n starts at character n*4+1, so slot 2 reads characters 9 to 12. Mid
                ' returns an empty string past the end of a shorter value, so unused slots become
                ' "".
                EsoMisYpo(FpaA) = Trim(Mid(EsoRs.Fields(3).Value, FpaA * 4 + 1, 4))
                EsoYpoYy(FpaA) = Trim(Mid(EsoRs.Fields(4).Value, FpaA * 4 + 1, 4))
            Next
        End If
        ' Closed before EsoConn so the recordset is free for the queries on EsoCon.
        EsoRs.Close()

        ' All three codes are needed to build the header. If any is blank, error 111 is shown and
        ' cleanup runs; EsoDisCon at L1 is called even though EsoConn has not run yet.
        If KAA_E = "" Or Ypo_E = "" Or ParMis_E = "" Then ErrMess(111, "", "", 0) : GoTo L1
        ' EsoCon is opened only when LoadEsoAppl returns True, and every later query and insert
        ' goes through EsoCon.
        If LoadEsoAppl() Then EsoConn()

        Select Case I
            Case 0
                DypaDhm = FixApod(I)
            Case 1
                DypaDhm = "Δώρα"
            Case Else
                DypaDhm = FixApod(I + 1)
        End Select

        ' Builds a day/month/year string from GetMaxMonthDay and assigns it to a Date. With Option
        ' Strict Off this is an implicit string-to-date conversion that follows the current
        ' culture's date order. Mon 3 becomes "03", while Mon 11 stays "11".
        KiniDate = GetMaxMonthDay(Etos, Mon) & "/" & IIf(Mon <= 9, "0" & Mon, CStr(Mon)) & "/" & Etos

        ' With no branch code given, the company's first Ypo row whose Yflags begins with '1'
        ' supplies the code. Otherwise the code comes from the MisEso slots.
        If MisYpo = "" Then
            ' Ypo is queried with KAA_E, the company code taken from MisEso, rather than with
            ' MisCmp.
            EsoRs.Open("Select Ycode From Ypo Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Left(Yflags,1)='1'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            ' With several flagged rows, only the first one the query returns is used.
            If EsoRs.RecordCount > 0 Then POSOu = EsoRs.Fields(0).Value
            EsoRs.Close()
        Else
            ' Compares the untrimmed MisYpo with the trimmed slot values and takes the code paired
            ' with the first equal slot. A later duplicate slot is ignored because of Exit For.
            For FpaA = 0 To 9
                If EsoMisYpo(FpaA) = MisYpo Then POSOu = EsoYpoYy(FpaA) : Exit For
            Next FpaA
        End If

        ' Error 112 means no branch code was found by either path.
        If POSOu = "" Then ErrMess(112, "", "", 0) : GoTo L1

        '---Έλεγχος παρμέτρου ΚΕΙΜΕΝΟ με τα λογιστικά στοιχεία που αφορούν στα έσοδα
        If Arth.DypaAxia(I, 0) <> 0 Then
            ' Every check below follows one pattern: a non-zero amount requires its account code
            ' to exist in Clog for the company. All checks run before any insert, so a missing
            ' account stops the routine before a header is written.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(I)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            ' Jumping to L1 here leaves the recordset open; the state test at L1 closes it.
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Εφαρμογή ΦΠΑ
        If Arth.DypaAxia(I, 10) <> 0 Then
            ' Column 10 (VAT) always pairs with DypaLogs(10) for every I.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(10)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        'Έλεγχος παρμέτρου ΚΕΙΜΕΝΟ με τα λογιστικά στοιχεία που αφορούν στα έσοδα
        If I = 0 Then
            '---Παρακράτηση για τον ΟΓΑ
            If Arth.DypaAxia(8, 0) <> 0 Then
                ' Rows 8 and 9 are checked only for I=0 and always with column 0. Their amounts
                ' are also added to the header total and posted only when I=0.
                EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(8)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
                If EsoRs.RecordCount <= 0 Then
                    ErrMess(113, DypaDhm, "", 0)
                    GoTo L1
                End If
                EsoRs.Close()
            End If
            '---Παρακράτηση για το Εθνικό Κεντρικό Καταστηματικό
            If Arth.DypaAxia(9, 0) <> 0 Then
                ' Same pattern for row 9, with DypaLogs(9).
                EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(9)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
                If EsoRs.RecordCount <= 0 Then
                    ErrMess(113, DypaDhm, "", 0)
                    GoTo L1
                End If
                EsoRs.Close()
            End If
        End If
        '---Χαρτοσήμου μαζί με τη παρακράτηση
        If Arth.DypaAxia(I, 1) <> 0 Then
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(11)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Δημοτικός Υγειονομικός Φόρος
        If Arth.DypaAxia(I, 2) <> 0 Then
            ' Column 2 pairs with DypaLogs(12).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(12)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Τέλος Περίθαλψης ΠΡΟΝΟΙΑΣ
        If Arth.DypaAxia(I, 3) <> 0 Then
            ' Column 3 pairs with DypaLogs(13).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(13)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Τέλος Προστασίας Εργαζομένων
        If Arth.DypaAxia(I, 4) <> 0 Then
            ' Column 4 pairs with DypaLogs(14).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DypaLogs(14)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        'Έλεγχος παρμέτρου ΚΕΙΜΕΝΟ με τα λογιστικά στοιχεία που αφορούν στα δεσποζόμενα-απαλλοτριώσεις-βάρη
        If Arth.DhmAxia(I, 0) <> 0 Then
            ' The Dhm group repeats the Dypa mapping with DhmAxia and DhmLogs: column 0 uses
            ' DhmLogs(I), column 10 uses DhmLogs(10), rows 8 and 9 apply only when I=0, and
            ' columns 1 to 4 use DhmLogs(11) to DhmLogs(14).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(I)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Εφαρμογή ΦΠΑ
        If Arth.DhmAxia(I, 10) <> 0 Then
            ' Same VAT mapping as the Dypa group: DhmLogs(10) for every I.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(10)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        'Έλεγχος παρμέτρου ΚΕΙΜΕΝΟ με τα λογιστικά στοιχεία που αφορούν στα δεσποζόμενα-απαλλοτριώσεις-βάρη
        If I = 0 Then
            '---Παρακράτηση για τον ΟΓΑ
            If Arth.DhmAxia(8, 0) <> 0 Then
                ' As in the Dypa group, rows 8 and 9 of DhmAxia are checked only for I=0.
                EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(8)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
                If EsoRs.RecordCount <= 0 Then
                    ErrMess(113, DypaDhm, "", 0)
                    GoTo L1
                End If
                EsoRs.Close()
            End If
            '---Παρακράτηση για το Εθνικό Κεντρικό Καταστηματικό
            If Arth.DhmAxia(9, 0) <> 0 Then
                ' Row 9 pairs with DhmLogs(9).
                EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(9)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
                If EsoRs.RecordCount <= 0 Then
                    ErrMess(113, DypaDhm, "", 0)
                    GoTo L1
                End If
                EsoRs.Close()
            End If
        End If
        '---Χαρτοσήμου και παρακράτηση χαρτοσήμου (Υαλοταξίου)
        If Arth.DhmAxia(I, 1) <> 0 Then
            ' Column 1 pairs with DhmLogs(11).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(11)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Δημοτικός Υγειονομικός Φόρος
        If Arth.DhmAxia(I, 2) <> 0 Then
            ' Column 2 pairs with DhmLogs(12).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(12)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Τέλος Περίθαλψης ΠΡΟΝΟΙΑΣ
        If Arth.DhmAxia(I, 3) <> 0 Then
            ' Column 3 pairs with DhmLogs(13).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(13)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Τέλος Προστασίας Εργαζομένων
        If Arth.DhmAxia(I, 4) <> 0 Then
            ' Column 4 pairs with DhmLogs(14).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DhmLogs(14)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία δεδουλευμένων εξόδων
        If Arth.DempAxia(I, 0) <> 0 Then
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DempLogs(I)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία ιδιοκτήτη δεδουλευμένων εξόδων
        If Arth.DempAxia(I, 1) <> 0 Then
            ' DempLogs(1) is used for every I, so when I=1 this is the same account as the
            ' column-0 check.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DempLogs(1)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία χαρτοσήμου δεδουλευμένων εξόδων
        If Arth.DempAxia(I, 2) <> 0 Then
            ' Column 2 pairs with DempLogs(2).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DempLogs(2)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία ενοικίων-κυμαινόμενων δεδουλευμένων εξόδων
        If Arth.DempAxia(I, 3) <> 0 Then
            ' Column 3 pairs with DempLogs(3).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DempLogs(3)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία λογαριασμού απαλλοτριώσεων-βαρών δεδουλευμένων εξόδων
        If Arth.DempAxia(I, 4) <> 0 Then
            ' Column 4 pairs with DempLogs(4).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DempLogs(4)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία τρίτου δεδουλευμένων εξόδων
        If Arth.DtritAxia(I, 0) <> 0 Then
            ' The Dtrit group follows the Demp layout: DtritLogs(I) for column 0, then
            ' DtritLogs(1) to DtritLogs(4) for columns 1 to 4.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DtritLogs(I)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία ενοικίων-κυμαινόμενων τρίτου δεδουλευμένων εξόδων
        If Arth.DtritAxia(I, 1) <> 0 Then
            ' Column 1 pairs with DtritLogs(1).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DtritLogs(1)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία Παρακράτησης-Χαρτοσήμου τρίτου δεδουλευμένων εξόδων
        If Arth.DtritAxia(I, 2) <> 0 Then
            ' Column 2 pairs with DtritLogs(2).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DtritLogs(2)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία Παρακράτησης-Χαρτοσήμου τρίτου δεδουλευμένων εξόδων
        If Arth.DtritAxia(I, 3) <> 0 Then
            ' Column 3 pairs with DtritLogs(3).
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DtritLogs(3)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If
        '---Έλεγχος παρμέτρου λογιστικά στοιχεία Λογαριασμού-Απαλλοτριώσεων τρίτου δεδουλευμένων εξόδων
        If Arth.DtritAxia(I, 4) <> 0 Then
            ' This is the last account check; once it passes, every amount that will be posted has
            ' a known account.
            EsoRs.Open("Select * From Clog Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And Clcode='" & SqlQ(Arth.DtritLogs(4)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
            If EsoRs.RecordCount <= 0 Then
                ErrMess(113, DypaDhm, "", 0)
                GoTo L1
            End If
            EsoRs.Close()
        End If

        ' Matches on the trimmed company code and the ParCod from MisEso. When no Parast row
        ' matches, ParMin_E is not set here and the header's Kparast is written from that unset
        ' value.
        EsoRs.Open("Select ParMin From Parast Where Ccode='" & SqlQ(Trim(KAA_E)) & "' And ParCod='" & SqlQ(ParMis_E) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
        ' Only the first matching row's ParMin is taken.
        If EsoRs.RecordCount > 0 Then ParMin_E = Trim(EsoRs.Fields(0).Value)
        EsoRs.Close()

        ' Adds exactly the amounts that can become KinDet rows, with rows 8 and 9 included only
        ' when I=0. The header's Kaxia therefore equals the sum of the lines written below, since
        ' zero amounts add nothing and produce no line. The result is held in an Integer.
        Cminetai = Arth.DypaAxia(I, 0) + Arth.DypaAxia(I, 10) + If(I = 0, Arth.DypaAxia(8, 0) + Arth.DypaAxia(9, 0), 0) + Arth.DypaAxia(I, 1) + Arth.DypaAxia(I, 2) + Arth.DypaAxia(I, 3) + Arth.DypaAxia(I, 4) _
                   + Arth.DhmAxia(I, 0) + Arth.DhmAxia(I, 10) + If(I = 0, Arth.DhmAxia(8, 0) + Arth.DhmAxia(9, 0), 0) + Arth.DhmAxia(I, 1) + Arth.DhmAxia(I, 2) + Arth.DhmAxia(I, 3) + Arth.DhmAxia(I, 4) _
                   + Arth.DempAxia(I, 0) + Arth.DempAxia(I, 1) + Arth.DempAxia(I, 2) + Arth.DempAxia(I, 3) + Arth.DempAxia(I, 4) _
                   + Arth.DtritAxia(I, 0) + Arth.DtritAxia(I, 1) + Arth.DtritAxia(I, 2) + Arth.DtritAxia(I, 3) + Arth.DtritAxia(I, 4)

        ' Max(Kaa) is taken across all of the company's Kin rows, not per date or type.
        EsoRs.Open("Select Max(Kaa) From Kin Where Ccode='" & SqlQ(Trim(KAA_E)) & "'", EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly) 'Χ
        ' With no rows, Max returns NULL and MaxKaa keeps its default 0. Otherwise it is the
        ' largest Kaa plus one, so 41 gives 42. L0 may raise it further if an insert fails.
        If Not IsDBNull(EsoRs.Fields(0).Value) Then MaxKaa = EsoRs.Fields(0).Value + 1
        EsoRs.Close()

        ' The header is inserted before its lines, and every KinDet row reuses MaxKaa to link to
        ' it. No transaction groups the header with its lines. Kparnum is "month-type", e.g. Mon 3
        ' and I 0 give "3-1". The date is written as yyyyMMdd. adCmdText passes the text as a SQL
        ' command.
        EsoCon.Execute("Insert Into Kin (Ccode,Kaa,Kdate,Kypo,Kpp,Kaitio,KparCod,Kparast,Kparnum,Kaxia,Kfpa,KtroPlhr,Kflag,Karthro,Kxreosh,Kpistosh,KparNo,Kisot,Kcuren,Kmark,Ksended,Kseira,Keispr,Smark) " _
        & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & Format(KiniDate, "yyyyMMdd") & "','" & SqlQ(POSOu) & "','" & SqlQ(Ypo_E) & "','" & SqlQ(DypaDhm) & "','" & SqlQ(ParMis_E) & "','" & SqlQ(ParMin_E) & "','" & Mon & "-" & (I + 1) & "'," & Cminetai & ",0,0,1,'',0,0,0,100,'EUR','',0,'',0,'')", , ADODB.CommandTypeEnum.adCmdText)

        ' Each line below posts one non-zero amount to the same account that the checks above
        ' looked up in Clog, with the same date. Its remaining numeric fields are written as 0.
        If Arth.DypaAxia(I, 0) <> 0 Then
            '---Κείμενο
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(I))) & "'," & Arth.DypaAxia(I, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---ΦΠΑ
        If Arth.DypaAxia(I, 10) <> 0 Then
            ' VAT line on DypaLogs(10) with amount DypaAxia(I,10).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(10))) & "'," & Arth.DypaAxia(I, 10) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' As in the checks and the header total, rows 8 and 9 are posted only for I=0.
        If I = 0 Then
            '---Παρακράτηση για τον ΟΓΑ
            If Arth.DypaAxia(8, 0) <> 0 Then
                ' Row 8 posts DypaAxia(8,0) to DypaLogs(8).
                EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
                & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(8))) & "'," & Arth.DypaAxia(8, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
            End If
            '---Παρακράτηση για το Εθνικό Κεντρικό Καταστηματικό
            If Arth.DypaAxia(9, 0) <> 0 Then
                ' Row 9 posts DypaAxia(9,0) to DypaLogs(9).
                EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
                & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(9))) & "'," & Arth.DypaAxia(9, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
            End If
        End If
        '---Χαρτοσήμου
        If Arth.DypaAxia(I, 1) <> 0 Then
            ' Column 1 posts to DypaLogs(11).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(11))) & "'," & Arth.DypaAxia(I, 1) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Δημοτικός Υγειονομικός Φόρος
        If Arth.DypaAxia(I, 2) <> 0 Then
            ' Column 2 posts to DypaLogs(12).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(12))) & "'," & Arth.DypaAxia(I, 2) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Τέλος Περίθαλψης ΠΡΟΝΟΙΑΣ
        If Arth.DypaAxia(I, 3) <> 0 Then
            ' Column 3 posts to DypaLogs(13).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(13))) & "'," & Arth.DypaAxia(I, 3) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Τέλος Προστασίας Εργαζομένων
        If Arth.DypaAxia(I, 4) <> 0 Then
            ' Column 4 posts to DypaLogs(14).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DypaLogs(14))) & "'," & Arth.DypaAxia(I, 4) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' The Dhm lines use the same index mapping as the Dhm checks, so every account posted here
        ' has passed a Clog check.
        If Arth.DhmAxia(I, 0) <> 0 Then
            '---Κείμενο
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(I))) & "'," & Arth.DhmAxia(I, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---ΦΠΑ
        If Arth.DhmAxia(I, 10) <> 0 Then
            ' VAT line on DhmLogs(10).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(10))) & "'," & Arth.DhmAxia(I, 10) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Rows 8 and 9 of DhmAxia are posted only for I=0, matching the header sum.
        If I = 0 Then
            '---Παρακράτηση για τον ΟΓΑ
            If Arth.DhmAxia(8, 0) <> 0 Then
                ' Row 8 posts to DhmLogs(8).
                EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
                & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(8))) & "'," & Arth.DhmAxia(8, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
            End If
            '---Παρακράτηση για το Εθνικό Κεντρικό Καταστηματικό
            If Arth.DhmAxia(9, 0) <> 0 Then
                ' Row 9 posts to DhmLogs(9).
                EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
                & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(9))) & "'," & Arth.DhmAxia(9, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
            End If
        End If
        '---Χαρτοσήμου
        If Arth.DhmAxia(I, 1) <> 0 Then
            ' Column 1 posts to DhmLogs(11).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(11))) & "'," & Arth.DhmAxia(I, 1) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Δημοτικός Υγειονομικός Φόρος
        If Arth.DhmAxia(I, 2) <> 0 Then
            ' Column 2 posts to DhmLogs(12).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(12))) & "'," & Arth.DhmAxia(I, 2) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Τέλος Περίθαλψης ΠΡΟΝΟΙΑΣ
        If Arth.DhmAxia(I, 3) <> 0 Then
            ' Column 3 posts to DhmLogs(13).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(13))) & "'," & Arth.DhmAxia(I, 3) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Τέλος Προστασίας Εργαζομένων
        If Arth.DhmAxia(I, 4) <> 0 Then
            ' Column 4 posts to DhmLogs(14).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DhmLogs(14))) & "'," & Arth.DhmAxia(I, 4) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Δημιουργία εγγραφών στο αρχείο λογιστικών στοιχείων
        If Arth.DempAxia(I, 0) <> 0 Then
            '---Λογαριασμός εσόδων
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DempLogs(I))) & "'," & Arth.DempAxia(I, 0) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός πελάτη
        If Arth.DempAxia(I, 1) <> 0 Then
            ' DempLogs(1) is fixed for every I, as in its check above.
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DempLogs(1))) & "'," & Arth.DempAxia(I, 1) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός Χαρτοσήμου Δημοσίου
        If Arth.DempAxia(I, 2) <> 0 Then
            ' Column 2 posts to DempLogs(2).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DempLogs(2))) & "'," & Arth.DempAxia(I, 2) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός ενοικίων κυμαινόμενων υποχρεώσεων (μορφή Ιδιοκτήτη,χαρτοσήμου,Παρακράτησης)
        If Arth.DempAxia(I, 3) <> 0 Then
            ' Column 3 posts to DempLogs(3).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DempLogs(3))) & "'," & Arth.DempAxia(I, 3) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός απαλλοτριώσεων
        If Arth.DempAxia(I, 4) <> 0 Then
            ' Column 4 posts to DempLogs(4).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DempLogs(4))) & "'," & Arth.DempAxia(I, 4) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        '---Δημιουργία εγγραφών στο αρχείο λογιστικών στοιχείων
        If Arth.DtritAxia(I, 0) <> 0 Then
            '---Λογαριασμός Τρίτου
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DtritLogs(I))) & "'," & (Arth.DtritAxia(I, 0)) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός ενοικίων κυμαινόμενων υποχρεώσεων (μορφή Ιδιοκτήτη,χαρτοσήμου,Παρακράτησης)
        If Arth.DtritAxia(I, 1) <> 0 Then
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DtritLogs(1))) & "'," & Arth.DtritAxia(I, 1) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός  Παρακράτησης
        If Arth.DtritAxia(I, 2) <> 0 Then
            ' Column 2 posts to DtritLogs(2).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DtritLogs(2))) & "'," & Arth.DtritAxia(I, 2) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός  Χαρτοσήμου
        If Arth.DtritAxia(I, 3) <> 0 Then
            ' Column 3 posts to DtritLogs(3).
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DtritLogs(3))) & "'," & Arth.DtritAxia(I, 3) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        '---Λογαριασμός Απαλλοτριώσεων
        If Arth.DtritAxia(I, 4) <> 0 Then
            ' Column 4 posts to DtritLogs(4); this is the last line written for the entry.
            EsoCon.Execute("Insert Into KinDet (Ccode,Kaa,Klog,Kaxia,Kfpa,Xdate,Kheld,Kotax,Kduty,Kfee,Kdeduc) " _
            & "Values ('" & SqlQ(KAA_E) & "'," & Val(MaxKaa) & ",'" & SqlQ(Trim(Arth.DtritLogs(4))) & "'," & Arth.DtritAxia(I, 4) & ",0,'" & Format(KiniDate, "yyyyMMdd") & "',0,0,0,0,0)", , ADODB.CommandTypeEnum.adCmdText)
        End If

        ' Jumps past the handler so a normal finish goes straight to cleanup.
        GoTo L1

' Reached only through On Error; it returns to the code with Resume or Resume Next and never falls
' through to L1.
L0:
        ' Any error code other than this one is shown with its number and text. Resume Next then
        ' continues with the statement after the one that failed, so a failed insert is skipped
        ' and the remaining steps still run.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & " " & ErrorToString(), vbCritical + vbOKOnly, "ΠΡΟΣΟΧΗ !!!")
            Resume Next
        End If
        ' For this one error code, MaxKaa is raised by one and Resume re-runs the failing
        ' statement. A header insert is retried with the next Kaa, and lines inserted afterwards
        ' carry the new value. The retry repeats as long as the same code comes back.
        MaxKaa = MaxKaa + 1
        Resume
' Shared exit for success, for each validation failure and for the missing-data errors.
L1:
        ' Early exits from the checks leave the recordset open, so it is closed here only when it
        ' is not already closed.
        If EsoRs.State <> ADODB.ObjectStateEnum.adStateClosed Then EsoRs.Close()
        ' Called on every exit, including the exit after error 111 that occurs before EsoConn.
        EsoDisCon()
        ' Turns off the L0 handler before returning.
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value can be placed inside a '...' SQL literal; for example,
    ''' ab'c becomes ab''c. Every value taken from data passes through it before it goes into the
    ''' query text.
    ''' </summary>
    Private Function SqlQ(ByVal Txt As String) As String
        Return Replace(Txt, "'", "''")
    End Function
	
End Module
