Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Module LbOik
    Public OikIcode As String 'Επιλεγμένος κωδικός εταιρείας
    Public OikCcode As String 'Κωδικος Ανάθεσης Οικοδ.Εργου
    Public OikIpass As String 'Μυστικός κωδικός
    Public OikApd As Boolean 'ο χρήστης έχει παγώσει το Οικ.εργο
    Public OikAmoe As String 'Υποκαταστημα Οικ.εργου
    Dim I, J As Short
    ''' <summary>
    ''' Appending "" turns a Nothing value into an empty string; doubling each single quote lets the
    ''' value sit inside a quoted SQL literal.
    ''' </summary>
    Private Function SqlQuote(ByVal Value As Object) As String
        Return Replace(Value & "", "'", "''")
    End Function
    ''' <summary>
    ''' Fields are read by ordinal, so the caller's query must return its columns in exactly this
    ''' order. Amounts are summed, while codes and single-valued fields are overwritten, so the last
    ''' row added decides them.
    ''' </summary>
    Public Sub AddOikKin(ByRef Kin As Kinrec, ByRef RstRslt As Recordset) 'Αυξηση καταχωρησεων
        Dim I, J As Short
        ' Start and end periods are tracked only for Kapod 8. A zero in Kin means the bound is
        ' unset, so the first row sets it and later rows only widen the range; for example, a
        ' start year of 2021 becomes 2020 when a row starts in 2020.
        If Kin.Kapod = 8 Then
            Kin.Kanadrom += RstRslt(53).Value 'Αναδρομ
            If Kin.KanEt(0) > RstRslt(54).Value Or Kin.KanEt(0) = 0 Then Kin.KanEt(0) = RstRslt(54).Value 'Ετος Ενάρξης
            If Kin.KanEt(1) < RstRslt(55).Value Or Kin.KanEt(1) = 0 Then Kin.KanEt(1) = RstRslt(55).Value 'Ετος Ληξης
            If Kin.KanMon(0) > RstRslt(56).Value Or Kin.KanMon(0) = 0 Then Kin.KanMon(0) = RstRslt(56).Value 'Μήνας Ενάρξης
            If Kin.KanMon(1) < RstRslt(57).Value Or Kin.KanMon(1) = 0 Then Kin.KanMon(1) = RstRslt(57).Value 'Μήνας Ληξης
        End If
        Kin.Khmeres += RstRslt(76).Value + RstRslt(77).Value + RstRslt(78).Value + RstRslt(79).Value 'Ημερ.Εντος
        Kin.Kdays += RstRslt(7).Value 'Μερες Εργασ
        Kin.Kkyriak += RstRslt(8).Value + RstRslt(9).Value + RstRslt(10).Value + RstRslt(11).Value 'Αργ-κυρ
        ' Column 24 carries one digit per position, and positions 1 to 11 fill Ktakt(0) to
        ' Ktakt(10); a missing or non-digit character gives Val 0.
        For I = 0 To 10
            Kin.Ktakt(I) = Val(Mid(RstRslt(24).Value, I + 1, 1)) 'Τακτ.εισφ.
        Next
        ' Hours come from columns 16 to 23 and values from columns 41 to 48, one per category.
        For I = 0 To 7
            Kin.Khours(I) += RstRslt(I + 16).Value 'Ωρ.εργ. 
            Kin.Kaxia(I) += RstRslt(I + 41).Value 'Αξια Κατηγ.εργοδοτ
        Next
        For I = 0 To 3
            Kin.Kprokat(I) += RstRslt(I + 147).Value 'Προκαταβολές
        Next
        '---- Επιδόματα
        For I = 0 To 1
            ' Each of the two 4-character codes in column 25 goes to the slot already holding the
            ' same code, or else to the first empty slot, and its amount from column 51 or 52 is
            ' added there. When all five slots hold other codes, that amount is not added.
            For J = 0 To 4
                If Kin.KepidCod(J) = Trim(Mid(RstRslt(25).Value, I * 4 + 1, 4)) Or Kin.KepidCod(J) = "" Then
                    Kin.KepidCod(J) = Trim(Mid(RstRslt(25).Value, I * 4 + 1, 4))
                    Kin.KepidAxia(J) += RstRslt(51 + I).Value
                    Exit For
                End If
            Next
            '------ Ποσοστωση ΕΕΕ
            Kin.KergazAx(I, 0) += RstRslt(58 + I).Value 'Αξια εργαζ
            Kin.KergazAx(I, 1) += RstRslt(62 + I).Value 'Αξ.εισφ.ΕΕΕ
            Kin.KergodAx(I, 0) += RstRslt(60 + I).Value 'Αξ.εργοδ
            Kin.KergodAx(I, 1) += RstRslt(64 + I).Value 'Αξ.εισφ.ΕΕΕ
            Kin.Kfmy(I) += RstRslt(70 + I).Value 'Ασφ.πληρ.
        Next
        ' Columns 82 to 111 and 112 to 141 give thirty employer and employee pairs.
        For I = 0 To 29
            Kin.Ksposo(I, 0) += RstRslt(82 + I).Value 'Δαπ.εργοδ.
            Kin.Ksposo(I, 1) += RstRslt(112 + I).Value 'Κραψ.εργαζ.
        Next
        ' Column 26 holds two 4-character fund codes side by side.
        Kin.KtamCod(0) = Trim(Mid(RstRslt(26).Value, 1, 4)) 'Ταμεια
        Kin.KtamCod(1) = Trim(Mid(RstRslt(26).Value, 5, 4)) 'Ταμεια
        Kin.Kscode = Trim(RstRslt(27).Value) 'Καθεστως απσ.
        Kin.Kspin = Trim(RstRslt(28).Value) 'ΑΛΣ
        Kin.Ksepid = RstRslt(29).Value 'Επαγγελ.ασφαλ.
        Kin.Ksypol = RstRslt(30).Value 'Υπολογισιμο εξοφλησης
        Kin.Ksetos = RstRslt(31).Value 'Ετος ληξης σντ
        Kin.Ksmon = RstRslt(32).Value 'Μηνας ληξης σντ
        '-----Αλλιώς
        Kin.KeisfAll += RstRslt(153).Value
        '--- ασθενειες
        For I = 0 To 2
            ' The row fills the first of slots 0 to 2 whose day count is still zero, and only when
            ' its own count in column 33 is nonzero. Column 37 packs two 8-character dates, so
            ' slot 1 stores them at KasthDt(2) and KasthDt(3). Once all three slots are used, the
            ' row's illness is not recorded.
            If Kin.KdtAsth(I) = 0 And RstRslt(33).Value <> 0 Then
                Kin.KdtAsth(I) = RstRslt(33).Value
                Kin.KprAsth(I) = RstRslt(35).Value
                Kin.KasthDt(I * 2) = Mid(RstRslt(37).Value, 1, 8)
                Kin.KasthDt(I * 2 + 1) = Mid(RstRslt(37).Value, 9, 8)
                Kin.KflAsth(I) = Val(Mid(RstRslt(39).Value, 1, 1))
                Exit For
            End If
        Next
        ' The second group works the same way, using columns 34, 36 and 38, the second flag digit
        ' of column 39, and dates at KasthDt(6) to KasthDt(11).
        For I = 3 To 5
            If Kin.KdtAsth(I) = 0 And RstRslt(34).Value <> 0 Then
                Kin.KdtAsth(I) = RstRslt(34).Value
                Kin.KprAsth(I) = RstRslt(36).Value
                Kin.KasthDt(I * 2) = Mid(RstRslt(38).Value, 1, 8)
                Kin.KasthDt(I * 2 + 1) = Mid(RstRslt(38).Value, 9, 8)
                Kin.KflAsth(I) = Val(Mid(RstRslt(39).Value, 2, 1))
                Exit For
            End If
        Next
        Kin.Kmisthos += RstRslt(40).Value
        Kin.Kaxia3 += RstRslt(49).Value
        Kin.Kepidoma += RstRslt(50).Value
        Kin.KergazXart += RstRslt(66).Value
        Kin.KergazOga += RstRslt(67).Value
        Kin.KergodXart += RstRslt(68).Value
        Kin.KergodOga += RstRslt(69).Value
    End Sub
    ''' <summary>
    ''' A and E values are inclusive lower and upper code bounds, and M values are Like patterns
    ''' that are skipped when empty or ten asterisks. The period filter applies only when both Etos
    ''' and Mon are nonzero.
    ''' </summary>
    Public Sub PrtOikSumHmer(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Aproj As String, ByVal Eproj As String, ByVal Mproj As String, ByVal Aergaz As String, ByVal Eergaz As String, ByVal Mergaz As String, ByVal Etos As Integer, ByVal Mon As Byte)
        Dim Comp, Proj, Asql, Kod, S As String
        Dim Ht As Lbprint = New Lbprint
        Dim RstHmer As Recordset = New Recordset
        Dim Rst As Recordset = New Recordset
        Dim Astr As String
        Dim Lpers(9) As String
        Dim Hmery(9, 1) As Integer
        Comp = ""
        Proj = ""
        S = ""
        Kod = ""
        ' Rows with Oapod 8 are left out. Ordering by company, project and phase keeps each
        ' project's rows together, which the control breaks below depend on.
        Asql = "Select Ccode,Pcode,Jcode,Sum(Odays) From Oik Where Oik.Oapod<>8 And Ccode>='" & SqlQuote(Acomp) & "' " & _
               "And Ccode<='" & SqlQuote(Ecomp) & "' And Pcode>='" & SqlQuote(Aproj) & "' And Pcode<='" & SqlQuote(Eproj) & "'"
        If Etos <> 0 And Mon <> 0 Then
            Asql = Asql & " And Oetos=" & Etos & " And Omonth=" & Mon
        End If
        ' The employee range is added when at least one of its two bounds is non-empty.
        If Aergaz & Eergaz <> "" Then
            Asql = Asql & " And Ecode>='" & SqlQuote(Aergaz) & "' And Ecode<='" & SqlQuote(Eergaz) & "'"
        End If
        If Mcomp <> New String("*"c, 10) And Mcomp <> "" Then
            Asql = Asql & " And Ccode Like '" & SqlQuote(Mcomp) & "'"
        End If
        If Mproj <> New String("*"c, 10) And Mproj <> "" Then
            Asql = Asql & " And Pcode Like '" & SqlQuote(Mproj) & "'"
        End If
        If Mergaz <> New String("*"c, 10) And Mergaz <> "" Then
            Asql = Asql & " And Ecode Like '" & SqlQuote(Mergaz) & "'"
        End If
        Asql = Asql & " Group By Ccode,Pcode,Jcode Order By Ccode,Pcode,Jcode"
        ' With a keyset cursor RecordCount is known up front; when no rows match, ErrMess 18 is
        ' shown and no form opens.
        RstHmer.Open(Asql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstHmer.RecordCount > 0 Then
            Ht.MdiParent = Main
            Ht.Show()
            Ht.InitTitles("LbCompDt  ProDt     JobDt", "Εταιρεία  Οικ.Εργο  Φάση")
            RstHmer.MoveFirst()
            Do
                ' A change of company or project starts a new heading. Only a company change looks
                ' up and prints the Cepon name, padded to 41 columns; otherwise the prefix is 41
                ' blanks.
                If Comp <> RstHmer(0).Value Or Proj <> RstHmer(1).Value Then
                    If Comp <> RstHmer(0).Value Then
                        If Comp <> "" Then
                            ' Each company after the first is preceded by this separator line.
                            Ht.PutLine((New String(" "c, 92)) & "1#   ", "")
                        End If
                        Rst.Open("Select Cepon From Company Where Ccode='" & SqlQuote(RstHmer(0).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        If Rst.RecordCount > 0 Then
                            Lin = Rst(0).Value & (New String(" "c, 41 - Len(Rst(0).Value)))
                        Else : Lin = New String(" "c, 41)
                        End If
                        Rst.Close()
                    Else
                        Lin = New String(" "c, 41)
                    End If
                    '----
                    If Proj <> RstHmer(1).Value Or Comp <> RstHmer(0).Value Then
                        ' Pper is padded to 51 columns, Faseis packs up to ten 4-character phase
                        ' codes, and Fensima0 to Fensima9 give planned days. The arrays are
                        ' cleared first, so a project that is not found shows zeros and blank
                        ' names.
                        Rst.Open("Select Pper,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9 From Project Where Ccode='" & SqlQuote(RstHmer(0).Value) & "' And Pcode='" & SqlQuote(RstHmer(1).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                        Kod = "" : S = ""
                        For I = 0 To 9
                            Hmery(I, 0) = 0
                            Hmery(I, 1) = 0
                            Lpers(I) = ""
                        Next
                        If Rst.RecordCount > 0 Then
                            Lin = Lin & Rst(0).Value & (New String(" "c, 51 - Len(Rst(0).Value)))
                            Kod = Rst(1).Value
                            For I = 0 To 9
                                Hmery(I, 0) = Rst(2 + I).Value
                            Next
                        End If
                        Rst.Close()
                        For I = 0 To 9
                            ' Every 4-character slot of Kod is looked up in Jobs, including empty
                            ' ones, whose name then stays blank.
                            Rst.Open("Select Jper From Jobs Where Jcode='" & SqlQuote(Mid(Kod, I * 4 + 1, 4)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            If Rst.RecordCount > 0 Then Lpers(I) = Rst(0).Value
                            Rst.Close()
                        Next
                    End If
                    Ht.PutLine((Lin) & New String(" "c, 92 - Len(Lin)) & "1^   ", RstHmer(0).Value & New String(" "c, 47 - Len(RstHmer(0).Value)) & RstHmer(0).Value & New String(" "c, 10 - Len(RstHmer(0).Value)) & RstHmer(1).Value & New String(" "c, 10 - Len(RstHmer(1).Value)))
                    Comp = RstHmer(0).Value
                    Proj = RstHmer(1).Value
                End If
                ' Actual days land in the slot whose phase code matches Jcode, so a phase missing
                ' from Faseis never appears. S is cleared at each heading, which makes the first
                ' phase of a project always compare as new.
                If S <> RstHmer(2).Value Then
                    S = RstHmer(2).Value
                    For I = 0 To 9
                        If Trim(S) = Trim(Mid(Kod, I * 4 + 1, 4)) Then Hmery(I, 1) = RstHmer(3).Value
                    Next
                End If
                RstHmer.MoveNext()
                ' A project's phase lines follow its own heading line, once its last row is read.
                If Not RstHmer.EOF Then If Comp = RstHmer(0).Value And Proj = RstHmer(1).Value Then Continue Do
                ' All ten slots print: actual and planned right-aligned to 11 columns, then the
                ' difference to 7, after the phase name padded to 41. For example, planned 120
                ' with actual 95 gives 95, 120 and 25. A zero prints as blanks because the #
                ' placeholders show no digit for it.
                For I = 0 To 9
                    Astr = Format(Hmery(I, 1), "###,###,###")
                    If Len(Astr) < 11 Then Astr = New String(" "c, 11 - Len(Astr)) & Astr
                    Lin = Astr & " "
                    Astr = Format(Hmery(I, 0), "###,###,###")
                    If Len(Astr) < 11 Then Astr = New String(" "c, 11 - Len(Astr)) & Astr
                    Lin = Lin & Astr & " "
                    Astr = Format(Hmery(I, 0) - Hmery(I, 1), "###,###,###")
                    If Len(Astr) < 7 Then Astr = New String(" "c, 7 - Len(Astr)) & Astr
                    Lin = Lin & Astr
                    Lin = Lpers(I) & New String(" "c, 41 - Len(Lpers(I))) & Lin
                    Ht.PutLine((Lin) & New String(" "c, 92 - Len(Lin)) & "2    ", "")
                Next
            Loop Until RstHmer.EOF
            ' Titles are fixed only after all lines exist; Initprint gets 92, the line width
            ' padded to throughout, and 3, the number of title rows set here.
            Ht.FixTitles("Πραγματοποιηθέντα Ημερομίσθια / Φάση", 0, False)
            Ht.FixTitles("Εταιρεία                                |Οικοδομικό Εργο                                   |", 1, True)
            Ht.FixTitles("Φάση                                    |Πραγμ.Ημερ.|Προβλ.Ημερ.|                          |", 2, True)
            Ht.Initprint(92, 3)
            Ht.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        ' Rst was closed after each lookup, so only RstHmer still needs closing.
        RstHmer.Close()
        RstHmer = Nothing
        Rst = Nothing
    End Sub
End Module
