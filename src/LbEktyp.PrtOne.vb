' Prints one insurance record of a contribution listing as a column of labelled lines, each padded
' to 80 characters and sent to Prt.PutLine with "0" and four spaces appended. PrtOne first reads
' the employee's program code and dates from ErgRest. It then applies at most one of three
' employer-subsidy cases, which set Emee and Epos and, when FixSums is true, take the subsidised
' amount off Sums and one Skata bucket. With FixSums true nothing is printed, and only the totals
' and ByRef outputs change. Branch, specialty, insurance-case and earnings-type codes come from
' FixKad, FixCodEid, FixEidAsf and FixCodKin, and every line is built in the shared Lin(0) and
' Wstr buffers.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module LbEktyp
    ''' <summary>
    ''' RstRslt must be positioned on the record to print. Many columns are read by offset from
    ''' Fields.Count, so the column layout of the calling query fixes what each offset means.
    ''' Outputs go back through OneCnt, CodEid, Eidasf, Emee, Epos, Sums and Skata.
    ''' </summary>
    Private Sub PrtOne(ByRef RstRslt As Recordset, ByRef Prt As Lbprint, ByRef Etos As Short, ByRef Emon As Byte, ByRef EapoDt As String, ByRef EeosDt As String, ByRef Eapod As Integer, ByRef EergazAx As Integer, ByRef EergodAx As Integer, ByRef OneCnt As Short, ByRef EpikTamOnly As Byte, ByRef Keys As String, ByRef Ekyriak As Byte, ByRef CodEid As String, ByRef Eidasf As String, ByRef MetafDoro As Boolean, ByRef Edays As Integer, ByRef Eeee As Integer, ByRef Epos As Byte, ByRef Emee As Integer, ByRef Eidos As Short, ByVal FixSums As Boolean, ByRef Sums As Integer, ByRef Skata() As Integer, ByVal PrtTeka As Boolean)
        Dim Rst3, Rst5 As Recordset
        Dim Pos1 As Short
        Dim TestDt(1) As String
        Dim TestPos As Byte
        Dim Tdate(1) As Date
        Dim DwrNewStr As String

        Rst3 = New Recordset
        Rst5 = New Recordset

        ' TestPos 0 and an empty DwrNewStr are the defaults kept when LoadEnergDates is not called
        ' or no ErgRest row exists.
        TestPos = 0
        DwrNewStr = ""
        ' OADate 0 is 30 December 1899, so a blank start or end date reads as year 1899. In the
        ' check further down, a blank start therefore never counts as starting after the period,
        ' and a blank end always counts as ending before it.
        Tdate(0) = Date.FromOADate(0)
        Tdate(1) = Date.FromOADate(0)

        'Αν δεν είναι μόνιμος ελέγχω αν ξέρω ήδη την υψηλότερη ειδικότητα
        Rst3.Open("Select ProgCode,EstProg,EendProg From ErgRest Inner Join Ergaz On ErgRest.Ccode=Ergaz.Ccode And ErgRest.Ecode=Ergaz.Ecode Where ErgRest.Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And ErgRest.Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Only the first matching row is read; with none, DwrNewStr stays empty and both dates
        ' keep their blank default.
        If Rst3.RecordCount > 0 Then
            DwrNewStr = Trim(Rst3.Fields(0).Value)
            If Trim(Rst3.Fields(1).Value) <> "" Then
                ' EstProg and EendProg hold ddmmyyyy text, e.g. "15062020" becomes "15/06/2020"
                ' before CDate reads it in the current culture's date order.
                Tdate(0) = CDate(Mid(Rst3.Fields(1).Value, 1, 2) & "/" & Mid(Rst3.Fields(1).Value, 3, 2) & "/" & Mid(Rst3.Fields(1).Value, 5, 4))
            End If
            If Trim(Rst3.Fields(2).Value) <> "" Then
                Tdate(1) = CDate(Mid(Rst3.Fields(2).Value, 1, 2) & "/" & Mid(Rst3.Fields(2).Value, 3, 2) & "/" & Mid(Rst3.Fields(2).Value, 5, 4))
            End If
        End If
        Rst3.Close()

        'ΕΦΑΠΑΞ ΠΑΚΕΤΟ 65 / ΕΙΔΙΚΗ ΑΔΕΙΑ (ΤΟ ΜΕΡΟΣ ΤΟΥ ΜΗΝΑ ΠΟΥ ΕΙΜΑΙ ΣΕ ΑΔΕΙΑ)
        If RstRslt.Fields(2).Value = 2020 And RstRslt.Fields(3).Value >= 6 And RstRslt.Fields(3).Value <= 10 And Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
            ' The outer test limits this case to 2020 months 6 to 10 outside packages 025 and 047.
            ' TestPos is filled by LoadEnergDates, and its value later separates this case from
            ' the third one and drives the 74 code override.
            If RstRslt.Fields(4).Value = 9 Then
                LoadEnergDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, RstRslt.Fields(2).Value, RstRslt.Fields(3).Value, TestDt(0), TestDt(1), True, TestPos)

                ' Only TestPos = 1 triggers the full subsidy; any other value leaves totals, Emee
                ' and Epos unchanged.
                If TestPos = 1 Then
                    'Αν είναι πρώτο πακέτο και Δεν Υπάρχει μέσα στο χρόνο της εκτύπωσης
                    'Ορίζω το ημερομίσθιο ισόποσο με τις αποδοχές
                    'Επίσης πρέπει να αφαιρεθούν οι όποιες εισφορές υπήρχαν
                    If FixSums Then
                        ' The whole contribution, employee plus employer, is taken off the totals;
                        ' since Fields(4) is 9 in this branch, the bucket reduced is Skata(0).
                        Sums = Sums - EergazAx - EergodAx
                        If (RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3) Or (RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11) Then
                            Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) = Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) - EergazAx - EergodAx
                        Else
                            Skata(0) = Skata(0) - EergazAx - EergodAx
                        End If
                    End If
                    ' Emee carries the subsidised amount to the subsidy lines below and Epos the
                    ' percentage, here the full 100.
                    Emee = EergazAx + EergodAx
                    Epos = 100
                End If
            End If
        End If

        'ΠΡΙΝ ΤΗΝ 10ΗΜΕΡΗ ΕΧΟΥΜΕ ΧΡΕΩΣΗ ΑΝΑΔΡΟΜΙΚΗ ΤΟΥ ΕΡΓΟΔΟΤΗ
        If RstRslt.Fields(4).Value = 0 And Emon >= 6 And Emon <= 9 And Etos = 2020 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1 Then
            If FixSums Then
                Sums = Sums - EergodAx
                If (RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3) Or (RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11) Then
                    Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) = Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) - EergodAx
                Else
                    Skata(0) = Skata(0) - EergodAx
                End If
            End If
            Emee = EergodAx
            Epos = 100
        End If

        'ΑΝ ΥΠΑΡΧΕΙ ΧΡΕΩΣΗ ΜΕΣΑ ΣΤΟΝ ΧΡΟΝΟ ΤΗΣ ΕΚΤΥΠΩΣΗΣ ΚΑΙ ΤΗΝ ΚΡΑΤΩ ΜΑΖΙ ΤΗΣ ΤΩΡΑ
        'ΠΡΟΣΟΧΗ ΤΟ ΠΟΣΟ ΜΟΥ ΜΠΑΙΝΕΙ ΑΠΟΚΛΕΙΣΤΙΚΑ ΣΤΟ ΕΡΓΟΔΟΤΗ
        '1 ΑΝ ΔΕΝ ΠΑΩ ΜΕ ΕΦΑΠΑΞ ΠΑΚΕΤΟ 65 ΕΠΟΜΕΝΩΣ >ΑΔΕΙΑ
        '2 ΠΟΥ ΔΕΝ ΠΡΕΠΕΙ ΝΑ ΕΙΜΑΙ ΣΕ ΑΔΕΙΑ
        '3 ΠΟΥ ΔΕΝ ΤΡΕΧΕΙ
        '4 ΔΕΝ ΠΡΕΠΕΙ ΝΑ ΕΙΜΑΙ ΠΡΩΤΟ ΠΑΚΕΤΟ
        'ΟΜΩΣ ΜΕΣΑ ΣΤΑ 0 ΜΕ 7 ΠΟΥ ΞΕΡΩ ΟΤΙ ΠΡΕΠΕΙ ΝΑ ΜΗΝ ΕΚΤΥΠΩΣΩ ΤΗΝ ΤΕΚΑ 
        If InSynPeriod(RstRslt.Fields(2).Value, RstRslt.Fields(3).Value) And TestPos = 0 And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 0 And RstRslt.Fields(RstRslt.Fields.Count - 46).Value = 1 And RstRslt.Fields(5).Value <> 5 Then
            ' For program "0001" the employer charge is lowered only when the period month lies
            ' outside the program's Tdate(0) to Tdate(1); inside it the charge is kept.
            If DwrNewStr <> "0001" Or (DwrNewStr = "0001" And (Year(Tdate(0)) > RstRslt.Fields(2).Value Or (Year(Tdate(0)) = RstRslt.Fields(2).Value And Month(Tdate(0)) > RstRslt.Fields(3).Value) Or Year(Tdate(1)) < RstRslt.Fields(2).Value Or (Year(Tdate(1)) = RstRslt.Fields(2).Value And Month(Tdate(1)) < RstRslt.Fields(3).Value))) Then
                ' The third case needs InSynPeriod to accept the record's year and month, TestPos
                ' 0, the Count-42 flag 0, Count-46 equal to 1 and Fields(5) not 5, so at most one
                ' of the three cases changes Emee and Epos.
                If FixSums Then
                    Sums = Sums - EergodAx
                    ' Skata buckets: Fields(4) 1 to 3 maps to index 1 to 3, and 10 and 11 map to 1
                    ' and 2 by subtracting 9; anything else goes to 0. For example, Fields(4) = 11
                    ' reduces Skata(2).
                    If (RstRslt.Fields(4).Value >= 1 And RstRslt.Fields(4).Value <= 3) Or (RstRslt.Fields(4).Value >= 10 And RstRslt.Fields(4).Value <= 11) Then
                        Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) = Skata(CInt(IIf(RstRslt.Fields(4).Value >= 10, RstRslt.Fields(4).Value - 9, RstRslt.Fields(4).Value))) - EergodAx
                    Else
                        Skata(0) = Skata(0) - EergodAx
                    End If
                End If
                ' When none of the three cases applies, Emee and Epos keep the values the caller
                ' passed, and those feed the subsidy lines below.
                Emee = EergodAx
                Epos = 100
            End If
        End If

        ' For package 1720 in February 2014, SumPak1720 is handed the date, earnings and
        ' contribution values before any of them are printed.
        If Trim(RstRslt.Fields(14).Value) = "1720" And Etos = 2014 And Emon = 2 Then SumPak1720(EapoDt, EeosDt, Eapod, EergazAx, EergodAx, RstRslt)

        ' OneCnt counts the record even when FixSums suppresses printing.
        OneCnt = OneCnt + 1
        ' A blank leading line, passed an empty key instead of Keys.
        If Not FixSums Then Prt.PutLine(New String(" ", 80) & "0" & "    ", "")

        '* ΑΡΙΘΜΟΣ ΚΑΡΤΕΛΑΣ
        Lin(0) = "ΑΡ.ΠΑΡΑΡΤ./ΚΑΔ:      "
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 21).Value)
        ' The branch number is zero-padded to 4 digits, e.g. "12" prints as "0012/". A value
        ' longer than 4 characters makes the pad count negative, and New String raises an error.
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr & "/"

        'ΚΑΔ
        If Appl.Quanetia Then
            ' Under Appl.Quanetia, packages 135, 242 and 2135 whose Count-26 code is 4012 or 5530
            ' print 4013. The 2016 month 6 record with Eidos 2 prints 0010 in both sub-branches.
            If (Trim(RstRslt.Fields(14).Value) = "135" Or Trim(RstRslt.Fields(14).Value) = "242" Or Trim(RstRslt.Fields(14).Value) = "2135") And (Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "4012" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) = "5530") Then
                If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
                    Wstr = "0010"
                Else
                    Wstr = "4013"
                End If
            Else
                If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
                    Wstr = "0010"
                Else
                    ' Otherwise Fields(15) chooses the source: 0 takes Count-26 as is, and any
                    ' other value takes characters 5 to 8 of Count-33.
                    If RstRslt.Fields(15).Value = 0 Then
                        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value)
                    Else
                        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4))
                    End If
                End If
            End If
        Else
            'ΤΡΕΧΟΝ ΕΤΟΣ <> 2016
            If EpikTamOnly <> 1 And (RstRslt.Fields(2).Value <> 2016 Or RstRslt.Fields(3).Value <> 6 Or Eidos <> 2) Then
                'ΓΙΑ ΠΑΡΑΓΟΥΣ ΤΑΜΕΙΟΥ ΜΕ ΤΡΕΧΩΝ ΤΑΜΕΙΟ ΕΚΤΟΣ ΣΧΕΔΙΟΥ ΑΞΙΑΣ ΔΕΝ ΔΕΙΧΝΩ ΤΟΝ ΚΑΔ
                'ΣΚΟΠΟΣ ΝΑ ΜΗΝ ΔΗΜΙΟΥΡΓΟΥΝΤΑΙ ΛΑΘΗ ΣΕ ΠΕΡΙΠΤΩΣΗ ΑΛΛΑΓΗΣ ΤΑΜΕΙΟΥ ΜΕΣΗ ΤΟΥ ΜΗΝΑ ΜΕΣΑ ΣΤΗΝ ΠΕΡΙΟΔΟ
                FixKad(RstRslt, "", Wstr)
            Else
                ' 0010 is used when EpikTamOnly is 1 or for the 2016 month 6 Eidos 2 record; every
                ' other record gets its code through FixKad.
                Wstr = "0010"
            End If
        End If
        Lin(0) = Lin(0) & New String("0", 4 - Len(Wstr)) & Wstr
        ' Every line is padded to column 80, and PutLine then receives it with "0" and four spaces
        ' appended. Label plus value must fit in 80 characters, or the negative pad count raises
        ' an error.
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΑΡΙΘΜΟΣ ΜΗΤΡΩΟΥ
        Lin(0) = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
        ' The registry number joins up to 10 characters of Count-14 and up to 5 of Count-36, cuts
        ' it at the first "*" and zero-pads it to 15. For example, "12345" and "678*9" give
        ' "12345678*9", Pos1 is 9, and "12345678" prints as "000000012345678".
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 10)) & Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 36).Value, 1, 5))
        Pos1 = InStr(1, Wstr, "*")
        ' InStr returns 0 when there is no "*", which leaves Wstr whole.
        If Pos1 Then Wstr = Left(Wstr, Pos1 - 1)
        Lin(0) = Lin(0) & New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* – Μ Κ Α Α
        Lin(0) = "Α.Μ.Κ.Α:             "
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
        ' AMKA is zero-padded to 11 digits.
        Lin(0) = Lin(0) & New String("0", 11 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΠΩΝΥΜΟ
        Lin(0) = "ΕΠΩΝΥΜΟ:             " & RstRslt.Fields(RstRslt.Fields.Count - 20).Value
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΟΝΟΜΑ
        Lin(0) = "ΟΝΟΜΑ:               " & RstRslt.Fields(RstRslt.Fields.Count - 19).Value
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΟΝΟΜΑ ΠΑΤΡΟΣ
        Lin(0) = "ONOMA ΠΑΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 18).Value
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΟΝΟΜΑ ΜΗΤΡΟΣ
        Lin(0) = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 17).Value
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΗΜΕΡ. ΓΕΝΝΗΣΗΣ
        Lin(0) = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 16).Value, 5, 4)
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΑΦΜ
        Lin(0) = "Α.Φ.Μ.:              " & Left(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 9)
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΠΛΗΡΕΣ ΩΡΑΡΙΟ
        Lin(0) = "ΠΛΗΡΕΣ ΩΡΑΡΙΟ:       " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 23).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΟΛΕΣ ΟΙ ΕΡΓΑΣΙΜΕΣ
        Lin(0) = "ΟΛΕΣ ΟΙ ΕΡΓΑΣΙΜΕΣ:   " & IIf(RstRslt.Fields(RstRslt.Fields.Count - 22).Value = 0, "ΟΧΙ", "ΝΑΙ")
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΚΥΡΙΑΚΕΣ
        Lin(0) = "ΚΥΡΙΑΚΕΣ:        :   " & Ekyriak
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΠΑΚΕΤΟ ΜΕΤΑΘΕΣΗΣ ΩΡΑΡΙΟ
        Dim Etam As Short = -1
        Dim TamiouTh03 As String = "993"
        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            For I = 0 To 11
                ' Count-34 holds up to twelve 4-character fund codes; slot I = 2, for example,
                ' reads characters 9 to 12. Blank slots are skipped, and the scan stops at the
                ' first code that has a Tam row for this package.
                If Trim(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, I * 4 + 1, 4)) <> "" Then
                    Rst5.Open("Select Tbarea From Tam Where Tcode='" & Replace(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 34).Value, I * 4 + 1, 4), "'", "''") & "' And Tpaket='" & Replace(RstRslt.Fields(14).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rst5.RecordCount > 0 Then Etam = Rst5.Fields(0).Value
                    Rst5.Close()
                    If Etam <> -1 Then Exit For
                End If
            Next
        End If
        If Etam = -1 Then Etam = 0
        ' In the 2016 month 6 Eidos 2 case, the specialty and coverage package come from Etam: 0
        ' gives 000203 with 993, and any other Tbarea gives 000204 with 994. All other records get
        ' CodEid from FixCodEid.
        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            If Etam = 0 Then
                CodEid = "000203"
                TamiouTh03 = "993"
            Else
                CodEid = "000204"
                TamiouTh03 = "994"
            End If
        Else
            FixCodEid(RstRslt, "", CodEid)
        End If

        '* ΚΩΔΙΚΟΣ ΕΙΔΙΚΟΤΗΤΑΣ
        If EpikTamOnly <> 1 Then
            ' Package 499 prints the first 6 characters of Count-43, and 2190 prints characters 7
            ' to 12, instead of CodEid. With EpikTamOnly = 1 the code is fixed: 000198 for package
            ' 991 and 000199 otherwise.
            If Trim(RstRslt.Fields(14).Value) = "499" Then
                Lin(0) = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & Trim(Left(RstRslt.Fields(RstRslt.Fields.Count - 43).Value, 6))
            ElseIf Trim(RstRslt.Fields(14).Value) = "2190" Then
                Lin(0) = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & Trim(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 43).Value, 7, 6))
            Else
                Lin(0) = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & CodEid
            End If
        Else
            Lin(0) = "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & IIf(Trim(RstRslt.Fields(14).Value) = "991", "000198", "000199")
        End If
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΙΔΟΣ ΠΕΡΙΠΤΩΣΗΣ ΑΣΦ
        FixEidAsf(RstRslt, Eidasf, CodEid)
        ' FixEidAsf runs whether or not FixSums is set, so Eidasf is refreshed for the caller
        ' either way. The value is printed only when Fields(15) is 0, or is 1 with Eidasf outside
        ' 09, 22, 43 and 52. Even then it is blank for EpikTamOnly = 1 or package 4172, and the
        ' 2016 month 6 Eidos 2 record never shows it.
        Lin(0) = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:   "
        If Not (RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2) Then
            If RstRslt.Fields(15).Value = 0 Or ((Eidasf <> "09" And Eidasf <> "22" And Eidasf <> "43" And Eidasf <> "52") And RstRslt.Fields(15).Value = 1) Then
                Lin(0) = Lin(0) & IIf(EpikTamOnly <> 1, IIf(Trim(RstRslt.Fields(14).Value) <> "4172", Eidasf, ""), "")
            End If
        End If
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΦΟΡΕΑΣ ΚΑΛΥΨΗΣ ΑΣΦΑΛΙΣΗΣ
        If RstRslt.Fields(2).Value = 2016 And RstRslt.Fields(3).Value = 6 And Eidos = 2 Then
            Lin(0) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & TamiouTh03
        Else
            ' A trailing dot is dropped by keeping the first 3 characters, e.g. "025." prints as
            ' "025"; other codes print unchanged and untrimmed.
            Lin(0) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:      " & IIf(Right(RstRslt.Fields(14).Value, 1) = ".", Left(RstRslt.Fields(14).Value, 3), RstRslt.Fields(14).Value)
        End If
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΜΙΣΘΟΛΟΓΙΚΗ ΠΕΡΙΟΔΟΣ
        If MetafDoro And (RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 10 Or RstRslt.Fields(4).Value = 11) Then
            If RstRslt.Fields(4).Value = 1 Or RstRslt.Fields(4).Value = 10 Then
                If RstRslt.Fields(3).Value = 4 Then
                    Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     5/" & RstRslt.Fields(2).Value
                Else
                    Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
                End If
            End If
            If RstRslt.Fields(4).Value = 2 Or RstRslt.Fields(4).Value = 11 Then
                If RstRslt.Fields(3).Value = 12 Then
                    Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     1/" & Etos
                Else
                    Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
                End If
            End If
        Else
            Lin(0) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:     " & RstRslt.Fields(3).Value & "/" & RstRslt.Fields(2).Value
        End If
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΑΠΟ ΗΜΕΡ. ΑΠΑΣΧ
        Lin(0) = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        ' An empty start or end date leaves the value blank; otherwise the ddmmyyyy text is shown
        ' as dd/mm/yyyy.
        If Trim(EapoDt) <> "" Then Lin(0) = Lin(0) & Mid(EapoDt, 1, 2) & "/" & Mid(EapoDt, 3, 2) & "/" & Mid(EapoDt, 5, 4)
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΩΣ ΗΜΕΡ. ΑΠΑΣΧ
        Lin(0) = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        If Trim(EeosDt) <> "" Then Lin(0) = Lin(0) & Mid(EeosDt, 1, 2) & "/" & Mid(EeosDt, 3, 2) & "/" & Mid(EeosDt, 5, 4)
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ
        Lin(0) = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
        ' Fields(5) picks a default two-digit earnings code, which FixCodKin may replace using
        ' Eapod, DwrNewStr and the program dates. Two-digit results get a leading zero, e.g. "74"
        ' prints as "074". A Fields(5) value outside 0 to 13 appends nothing after the label.
        Select Case RstRslt.Fields(5).Value
            Case 0
                ' The tests on characters 5 to 8 of Count-33 and Count-45 compare strings, so any
                ' code sorting at or below "0026", including a blank one, takes this branch.
                If RstRslt.Fields(15).Value = 0 Or Trim$(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 33).Value, 5, 4)) <= "0026" Or Trim$(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 45).Value, 5, 4)) <= "0026" Or Trim(RstRslt.Fields(14).Value) = "4169" Or Trim(RstRslt.Fields(14).Value) = "4161" Or Trim(RstRslt.Fields(14).Value) = "4162" Or Trim(RstRslt.Fields(14).Value) = "4163" Or Trim(RstRslt.Fields(14).Value) = "4164" Or Trim(RstRslt.Fields(14).Value) = "4165" Or Trim(RstRslt.Fields(14).Value) = "4166" Or Trim(RstRslt.Fields(14).Value) = "4167" Or Trim(RstRslt.Fields(14).Value) = "4168" Or Trim(RstRslt.Fields(14).Value) = "565" Or Trim(RstRslt.Fields(14).Value) = "587" Or Trim(RstRslt.Fields(14).Value) = "561" Or Trim(RstRslt.Fields(14).Value) = "571" Or Trim(RstRslt.Fields(14).Value) = "586" Or Trim(RstRslt.Fields(14).Value) = "589" Or Trim(RstRslt.Fields(14).Value) = "590" Or Trim(RstRslt.Fields(14).Value) = "591" Then 'ΠΑΡΟΧΗ ΕΡΓΑΣΙΑΣ 
                    Dim TempKin As String = "01"
                    FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)

                    ' A record with TestPos = 1 turns the regular codes 01 and 18 into 74. The
                    ' 2020 June to September rule runs afterwards, so 76 wins when both apply.
                    If TestPos = 1 And (TempKin = "01" Or TempKin = "18") Then TempKin = "74"

                    If (Emon >= 6 And Emon <= 9 And Etos = 2020) And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1 And Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
                        TempKin = "76"
                    End If

                    Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
                Else
                    ' Records failing the tests above print 015, or 020 for package 242 under
                    ' Appl.Quanetia, and print 014 whenever EpikTamOnly is not 0.
                    If EpikTamOnly = 0 Then
                        If Appl.Quanetia And Trim(RstRslt.Fields(14).Value) = "242" Then
                            Lin(0) = Lin(0) & "020"
                        Else
                            Lin(0) = Lin(0) & "015"
                        End If
                    Else
                        Lin(0) = Lin(0) & "014"
                    End If
                End If
            Case 1
                Dim TempKin As String = "04"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 2
                Dim TempKin As String = "03"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 3
                Dim TempKin As String = "05"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 4
                Dim TempKin As String = "06"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 5
                Dim TempKin As String = "07"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 6
                If EpikTamOnly <> 1 Then
                    Dim TempKin As String = "08"
                    FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                    Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
                Else
                    Lin(0) = Lin(0) & "014"
                End If
            Case 7
                Dim TempKin As String
                ' Type 7 starts from 09 when Eapod is nonzero and from 17 when earnings are zero.
                If Eapod Then TempKin = "09" Else TempKin = "17"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 8
                Dim TempKin As String = "10"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 9
                Dim TempKin As String = "11"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 10
                If EpikTamOnly <> 1 Then
                    Dim TempKin As String = "13"
                    FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)

                    ' Type 10 gets the same 74 and 76 overrides as type 0.
                    If TestPos = 1 And (TempKin = "01" Or TempKin = "18") Then TempKin = "74"

                    If (Emon >= 6 And Emon <= 9 And Etos = 2020) And RstRslt.Fields(RstRslt.Fields.Count - 42).Value = 1 And Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
                        TempKin = "76"
                    End If

                    Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
                Else
                    Lin(0) = Lin(0) & "014"
                End If
            Case 11
                Dim TempKin As String = "14"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)

            Case 12
                Dim TempKin As String = "16"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
            Case 13
                Dim TempKin As String = "12"
                FixCodKin(RstRslt, TempKin, Eapod, DwrNewStr, Tdate)
                Lin(0) = Lin(0) & IIf(Len(TempKin) = 2, "0" & TempKin, TempKin)
        End Select
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ
        Lin(0) = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
        ' Days print as 0 when EpikTamOnly is 1, for packages 025, 071, 2356 and 047, for a
        ' Count-26 code of 0835, or when Count-37 is 4 and PrtTeka is set. Otherwise Edays is
        ' right-aligned in 15 columns.
        If (EpikTamOnly <> 1) And (Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "071" And Trim(RstRslt.Fields(14).Value) <> "2356" And Trim(RstRslt.Fields(14).Value) <> "047" And Trim(RstRslt.Fields(RstRslt.Fields.Count - 26).Value) <> "0835") And (RstRslt.Fields(RstRslt.Fields.Count - 37).Value <> 4 Or Not PrtTeka) Then
            Wstr = CStr(Edays)
        Else : Wstr = "0"
        End If
        Lin(0) = Lin(0) & New String(" ", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΗΜΕΡΟΜΙΣΘΙΟ
        Lin(0) = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
        ' Amounts are held in cents and divided by 100, e.g. 123456 formats as 1,234.56, with
        ' separators from the current culture. A result longer than 15 characters becomes 15
        ' asterisks, and each amount is right-aligned in 15 columns plus one space.
        Wstr = Format(RstRslt.Fields(7).Value / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΑΠΟΔΟΧΕΣ
        Lin(0) = "ΑΠΟΔΟΧΕΣ:            "
        ' Packages 025 and 047 print earnings as the fixed text 0,00.
        If Trim(RstRslt.Fields(14).Value) <> "025" And Trim(RstRslt.Fields(14).Value) <> "047" Then
            Wstr = Format(Eapod / 100, "###,###,##0.00")
        Else : Wstr = "0,00"
        End If
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΗΣ
        Lin(0) = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
        Wstr = Format(EergazAx / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΙΣΦΟΡΕΣ ΕΡΓΟΔ.
        Lin(0) = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
        ' Only package 025 shows the employer share as 0,00 here; the total line below still adds
        ' the raw EergazAx and EergodAx for every package.
        If Trim(RstRslt.Fields(14).Value) <> "025" Then
            Wstr = Format(EergodAx / 100, "###,###,##0.00")
        Else : Wstr = "0,00"
        End If
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΣΥΝΟΛΙΚΕΣ ΕΙΣΦ.
        Lin(0) = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
        Wstr = Format((EergazAx + EergodAx) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΠΙΔΟΤ.ΑΣΦΑΛ.
        Lin(0) = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
        Wstr = Format(Eeee / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔΟΤΗ (%)
        Lin(0) = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
        Wstr = "0,00"
        ' With EpikTamOnly = 1 the percentage stays 0,00. Otherwise it is 6,66 when a subsidy
        ' amount exists, Count-32 is 0, the year is 2019 or later and Count-38 is 1. Failing that,
        ' Epos is shown only when Emee is nonzero; e.g. Epos 100 gives 100.00.
        If EpikTamOnly <> 1 Then
            If Emee <> 0 And RstRslt.Fields(RstRslt.Fields.Count - 32).Value = 0 And RstRslt.Fields(2).Value >= 2019 And RstRslt.Fields(2).Value >= 2019 And RstRslt.Fields(RstRslt.Fields.Count - 38).Value = 1 Then
                Wstr = "6,66"
            Else
                If Emee <> 0 Then Wstr = Format(Epos, "##0.00")
            End If
        End If
        ' Epos is a Byte, so the formatted percentage has at most 6 characters and the 15-column
        ' pad cannot go negative.
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΕΠΙΔΟΤ.ΕΡΓΟΔΟΤΗ
        Lin(0) = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
        Wstr = Format(Emee / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
        If Not FixSums Then Prt.PutLine(Lin(0) & "0" & "    ", Keys)

        '* ΔΙΑΦΟΡΕΣ
        Lin(0) = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
        ' Payable contributions are the total minus both subsidies, e.g. 5000 + 8000 - 0 - 8000 =
        ' 5000 cents, shown as 50.00. A subsidy larger than the total gives a negative figure.
        Wstr = Format((EergazAx + EergodAx - Eeee - Emee) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(" ", 15 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 80 - Len(Lin(0)))
    End Sub
End Module
