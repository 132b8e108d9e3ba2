' Writes the fixed-width 140-character lines of a yearly per-employee analytical report to file
' number 1, reading identity data from ADODB recordsets and amounts from Kinrec movement records.
' SumOne_Analyt2014 adds each record into the two-column Esums array, FixTotal_Analyt2014 rolls
' both columns into the yearly Tsums and can clear them, and WrtTotal_Analyt2014 writes the
' header, identity and totals lines and then clears Tsums. The "3" detail lines come from
' WrtRstErg_Analyt2014 and WrtApalForErg_Analyt2014. Each routine that takes RstRslt steps back
' one row to read the row last passed (the last row at EOF) and ends with MoveNext. All of them
' build text in the shared module buffers Lin(0) and Wstr.
Imports ADODB


Partial Module LbEktyp

    ''' <summary>
    ''' Builds one "3" detail line from the current row of RstErg and the column-0 amount Esums(1,
    ''' 0), without moving the cursor.
    ''' </summary>
    Private Sub WrtRstErg_Analyt2014(ByRef RstErg As ADODB.Recordset, ByRef Esums(,) As Integer, ByVal ApodTyp As String)
        'Εγγραφη που συνοψιζει το Αντικειμενο και τα Αποδοχα του Ερευνόμενου Εργαζόμενου
        'Εμφανιζει ανα Μ.Ε.Ε. τα Επιδόματα κτλ στο αντικειμενο.
        Lin(0) = "3" & Mid$(RstErg.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid$(RstErg.Fields(6).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid$(RstErg.Fields(1).Value, 1, 18) & New String(" ", 18 - Len(Mid$(RstErg.Fields(1).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid$(RstErg.Fields(2).Value, 1, 9) & New String(" ", 9 - Len(Mid$(RstErg.Fields(2).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid$(RstErg.Fields(3).Value, 1, 3) & New String(" ", 3 - Len(Mid$(RstErg.Fields(3).Value, 1, 3)))
        ' Field 4 is padded but not cut, so it must be at most 11 characters, because a longer
        ' value gives New String a negative count, which it rejects.
        Lin(0) = Lin(0) & RstErg.Fields(4).Value & New String(" ", 11 - Len(RstErg.Fields(4).Value))
        ' The two-character field is left-padded with zeros ("7" becomes "07") and is followed
        ' directly by the type code passed in ApodTyp.
        Lin(0) = Lin(0) & New String("0", 2 - Len(RstErg.Fields(5).Value)) & RstErg.Fields(5).Value & ApodTyp
        ' The amount becomes ten zero-padded digits (1234 gives "0000001234") and is written twice
        ' with nine zeros between the two copies.
        Wstr = Format(Esums(1, 0), "#########0")
        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 9) & Wstr
        Lin(0) = Lin(0) & New String("0", 46)
        ' The line is padded with spaces to exactly 140 characters, so everything written before
        ' this point must fit in 140.
        Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
        PrintLine(1, Lin(0))
    End Sub

    ''' <summary>
    ''' Writes a "3" line of the same layout for the amount gathered in ApalFor, with the identity
    ''' fields taken from the row before the cursor and counted back from the last field.
    ''' </summary>
    Private Sub WrtApalForErg_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByVal ApalFor As Integer)
        'Συνοψιζει σε μια γραμμη που εμφανιζεται πριν απο την Συσπ τα Απαλλ.Αποδ. στο ΕΤΟΣ Ανακ.ΤΕΛΕΥΤΑΙΑΣ ΚΙΝΗΣΗΣ
        If RstRslt.EOF Then RstRslt.MoveLast() _
            Else RstRslt.MovePrevious()
        Lin(0) = "3" & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
        ' The type code here is always "19" instead of a value passed in.
        Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & "19"
        Wstr = Format(ApalFor, "#########0")
        Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 9) & Wstr
        Lin(0) = Lin(0) & New String("0", 46)
        Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        ' Moving forward again puts the cursor back where it was, or back at EOF when it started
        ' there.
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Adds one movement record into Esums, where rows 0 to 7 are amount kinds, column 0 holds
    ''' records that pass the test below and column 1 holds the rest.
    ''' </summary>
    Private Sub SumOne_Analyt2014(ByRef Prtkin As Kinrec, ByRef Esums(,) As Integer, ByRef ApalFor As Integer, ByVal DoZero As Boolean, ByVal ErgEpil As Byte)
        ' A record counts in column 0 when ErgEpil is 1 or its two Kfmy amounts do not sum to
        ' zero.
        If ErgEpil = 1 Or (Prtkin.Kfmy(0) + Prtkin.Kfmy(1)) <> 0 Then
            ' Days are counted only for records whose Kapod is 0 or 6.
            If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Esums(0, 0) += Prtkin.Kdays
            Esums(1, 0) += Prtkin.Sapod
            For I = 0 To 11
                If I <= 4 Then
                    ' Only slots 0 to 4 are checked here. With DoZero false, a slot whose KepFmy
                    ' is 0 moves its KepidAxia amount out of row 1 and into ApalFor, and with
                    ' DoZero true nothing is moved.
                    If Prtkin.KepFmy(I) = 0 And (Not DoZero) Then
                        Esums(1, 0) -= Prtkin.KepidAxia(I)
                        ApalFor += Prtkin.KepidAxia(I)
                    End If
                End If
                ' All 12 slots are added into row 2 except those whose KtamEpag is 1.
                If Prtkin.KtamEpag(I) <> 1 Then
                    Esums(2, 0) += (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1))
                End If
            Next I
            ' The Keee and, when Itsmede is 1, Kmee deductions are taken off the running row-2
            ' total once for each record.
            Esums(2, 0) = Esums(2, 0) - Prtkin.Keee - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)
            Esums(4, 0) += Prtkin.Kfmy(0) + Prtkin.Kfmy(1) 'Πραγματικές εισφορές ΙΚΑ Γράφουμε τα "Πραγματικά ;ΙΚΑ" εκείνης της περιόδου που δεν έχει ανακληθεί.
            Esums(5, 0) += Prtkin.KeisfAll
            Esums(6, 0) += Prtkin.KergazXart
            Esums(7, 0) += Prtkin.KergazOga
        Else 'Για τα Απαλλ. Αποδ. (Εποχικοί) που αντιστοιχούν στην ανάκληση του ΙΔΙΟΥ ΓΙΑΤΡΟΥ απο τις Σ.Π.κτλ
            ' Column 1 gets only rows 1, 5, 6 and 7, so days and rows 2 to 4 stay untouched for
            ' these records.
            Esums(1, 1) += Prtkin.Sapod
            Esums(5, 1) += Prtkin.KeisfAll
            Esums(6, 1) += Prtkin.KergazXart
            Esums(7, 1) += Prtkin.KergazOga
        End If
    End Sub

    ''' <summary>
    ''' Rolls both Esums columns into Tsums, which is an array, so the caller sees the additions
    ''' even though it is passed ByVal.
    ''' </summary>
    Private Sub FixTotal_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByVal Tsums() As Integer, ByRef ApalFor As Integer, ByVal DoZero As Boolean, ByVal ErgEpil As Byte)
        If RstRslt.EOF Then RstRslt.MoveLast() _
            Else RstRslt.MovePrevious()
        ' With ErgEpil 2, row 3 takes the value of row 4 before summing.
        If ErgEpil = 2 Then Esums(3, 0) = Esums(4, 0)
        For I = 0 To 7
            ' Tsums gets each row's column 0 plus column 1, for example 500 and 120 add 620.
            Tsums(I) += Esums(I, 0) + Esums(I, 1)
            If DoZero Then
                Esums(I, 0) = 0
                Esums(I, 1) = 0
                ' When DoZero is set both columns and ApalFor are cleared, so the next group
                ' starts from zero.
                ApalFor = 0
            End If
        Next I
        RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' Writes the "0" header, the "1" identity and the "2" totals lines for year Etos from the row
    ''' before the cursor, then clears Tsums.
    ''' </summary>
    Private Sub WrtTotal_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByRef Tsums() As Integer, ByVal Etos As Short)
        'Γραφει την Γραμμη του Εργαζόμενου με το Συνολο Ανα Ετος.
        If RstRslt.EOF Then RstRslt.MoveLast() _
        Else RstRslt.MovePrevious()

        ' The header holds the fixed code, Sdate as yyyyMMdd and the year.
        Lin(0) = "0JL10    " & Format$(Sdate, "yyyyMMdd") & CStr(Etos)
        Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
        PrintLine(1, Lin(0))

        Lin(0) = "1" & CStr(Etos)
        Dim Slen As Short
        ' When field Count-14 is blank, the name fills 18 characters and 12 spaces take the place
        ' of the 9-character name part and the 3-character field, with flag "0" in place of "1".
        If Trim$(RstRslt.Fields(RstRslt.Fields.Count - 14).Value) = "" Then
            Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & New String(" ", 18 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & New String(" ", 12) & "0"
        Else
            Slen = Len(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value))
            ' The name is split at its last space: "AAAA BBB" gives "AAAA " padded to 18 and "BBB"
            ' padded to 9. With no space, the name fills the 18 and the 9 are blank.
            For I = Slen To 1 Step -1
                If Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value), I, 1) = " " Then
                    If I < 18 Then
                        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I) & New String(" ", 18 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I)))
                    Else
                        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18)
                    End If
                    Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9) & New String(" ", 9 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9)))
                    Exit For
                End If
            Next I
            If I = 0 Then Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & New String(" ", 18 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & New String(" ", 9)
            Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3) & New String(" ", 3 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3))) & "1"
        End If

        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9) & New String(" ", 9 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16) & New String(" ", 16 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16)))
        Lin(0) = Lin(0) & Mid$(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10) & New String(" ", 10 - Len(Mid$(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10)))
        Wstr = ""
        ' Trailing digits of field Count-11 are split off from the text before them: "ODOS 12"
        ' gives "ODOS " padded to 16 followed by "12" padded to 5.
        For I = Len(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value)) To 1 Step -1
            If Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) >= "0" And Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) <= "9" Then
                Wstr = Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) & Wstr
            Else
                If I > 16 Then
                    Lin(0) = Lin(0) & Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, 16)
                Else
                    Lin(0) = Lin(0) & Mid$(Trim$(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, I) & New String(" ", 16 - I)
                End If
                Exit For
            End If
        Next I
        If I = 0 Then Lin(0) = Lin(0) & New String(" ", 16)
        Lin(0) = Lin(0) & Wstr & New String(" ", 5 - Len(Wstr))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))
        Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        ' The totals line holds Tsums 1 and 2 and their difference in 15 digits each, Tsums 3 to 5
        ' in 14, Tsums 6 in 13 and Tsums 7 in 12, and Tsums(0) is not written. For example, 9000
        ' and 2500 give a difference of 6500.
        Lin(0) = "2"
        Wstr = Format$(Tsums(1), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(2), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(1) - Tsums(2), "##############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(3), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(4), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(5), "#############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(6), "############0")
        Wstr = New String("0", 13 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format$(Tsums(7), "###########0")
        Wstr = New String("0", 12 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        RstRslt.MoveNext()
        ' Clearing Tsums here starts the next year's totals from zero.
        For I = 0 To 7
            Tsums(I) = 0
        Next I
    End Sub

    ''' <summary>
    ''' Replaces Esums(1, 0) with the year's ErgAuto total for the employee on the row before the
    ''' cursor and, when that total is non-zero, rolls it into Tsums.
    ''' </summary>
    Private Sub GetRestApod_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByVal DoZero As Boolean, ByRef Sums() As Integer, ByRef Tsums() As Integer, ByVal Etos As Short, ByRef ApalFor As Integer, ByVal ErgEpil As Byte, ByVal ApodTyp As String)
        'Παλαιότερα εδώ έπαιρνα τις υπολ. αποδοχές, 1ης Γραμμής, καθώς και τα αντίστοιχα στην 2η Γραμμή εποχικών υπολ. αποδοχών.
        'Τροποποιήθηκε ώστε να παίρνει μόνο τα εποχικά, ΕΠΕΙΔΗ πλέον οι 1ης γραμμής αποδοχές διαβάζονται απευθείας από την Ergaz (βλ. Getkin()...
        '...απο File lb.Mis.prg ( Kinprt.prg ) )
        'Οι Υπολογισθείσες Αποδοχές που δεν έχουν ανακληθεί : Aντιστοιχούν στην Ανακληθέντα ιατρό.
        Dim R2Errg As ADODB.Recordset

        R2Errg = New ADODB.Recordset()
        ' Any amount that SumOne_Analyt2014 already gathered in Esums(1, 0) is discarded here.
        Esums(1, 0) = 0
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Sums AutEisod for the Ccode of field 0, rows whose AutDat1 ends in the year, and Ecodes
        ' in Ergaz whose first nine Eafm characters match field Count-3, with single quotes
        ' doubled inside the literals.
        R2Errg.Open("Select Sum(AutEisod) From ErgAuto" & " Where Ccode='" & Replace(Trim$(RstRslt.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & CStr(Etos) & " And Ecode In" & " (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value, "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, )
        ' With no matching rows, Sum returns NULL and the amount stays 0.
        If Not IsDBNull(R2Errg.Fields(0).Value) Then If R2Errg.Fields(0).Value <> 0 Then Esums(1, 0) = R2Errg.Fields(0).Value
        R2Errg.Close()
        ' A zero amount writes nothing and leaves Tsums unchanged.
        If Esums(1, 0) <> 0 Then
            FixTotal_Analyt2014(RstRslt, Esums, Tsums, ApalFor, DoZero, ErgEpil)
            If Not DoZero Then WrtErg_Analyt2014(RstRslt, Esums, Sums, ErgEpil, ApalFor, ApodTyp)
        End If
        R2Errg = Nothing
        ' This MoveNext undoes the step back taken above.
        RstRslt.MoveNext()
    End Sub

End Module
