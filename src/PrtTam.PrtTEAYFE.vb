Option Strict Off
Option Explicit On
Imports ADODB
Partial Class PrtTam
    Inherits System.Windows.Forms.Form

    '------- PRINT  Συγκ. πίν. επιμ. ΤΑΤΤΑ
    Private Sub PrtTot_PrtTATTA(ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Ssum() As Object)

        ' Runs only when the employee total Ssum(0) or the employer total Ssum(3) is non-zero. The
        ' caller's K is passed ByRef and is overwritten by the loop below.
        If (Ssum(0) + Ssum(3)) <> 0 Then
            ' Steps back one record so the fields belong to the last record of the group: MoveLast
            ' when the cursor has already run past the end, otherwise MovePrevious. The MoveNext
            ' at the end restores the position.
            If RstRslt.EOF() Then
                RstRslt.MoveLast()
            Else
                RstRslt.MovePrevious()
            End If
            ' Every line is padded to 179 characters before the "0    " marker, so the marker
            ' always lands in the same column.
            Lin = "ΕΠΙΧΕΙΡΗΣΗ: " & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = "Α.Μ.: "
            ' The last field is read as 10 fixed blocks of 24 characters. Characters 1–4 of each
            ' block hold a fund code and characters 5–14 hold the number. For example, a match at
            ' K=2 compares characters 49–52 and takes characters 53–62.
            For K = 0 To 9
                If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 1, 4) Then
                    Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, K * 24 + 5, 10)
                    Exit For
                End If
            Next K
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")

            Lin = "ΣΥΓΚΕΝΤΡΩΤΙΚΟΣ ΠΙΝΑΚΑΣ ΕΠΙΜΕΡΟΥΣ ΕΙΣΦΟΡΩΝ ΧΡΟΝΙΚΗΣ ΠΕΡΙΟΔΟΥ "
            ' Months outside 1–12 add no name, and the year follows directly.
            Select Case Prtkin.Kmonth
                Case 1 : Lin = Lin & "Ιανουάριος   "
                Case 2 : Lin = Lin & "Φεβρουάριος  "
                Case 3 : Lin = Lin & "Μάρτιος      "
                Case 4 : Lin = Lin & "Απρίλιος     "
                Case 5 : Lin = Lin & "Μάιος        "
                Case 6 : Lin = Lin & "Ιούνιος      "
                Case 7 : Lin = Lin & "Ιούλιος      "
                Case 8 : Lin = Lin & "Αυγουστος    "
                Case 9 : Lin = Lin & "Σεπτέμβριος  "
                Case 10 : Lin = Lin & "Οκτώβριος    "
                Case 11 : Lin = Lin & "Νοέμβριος    "
                Case 12 : Lin = Lin & "Δεκέμβριος   "
            End Select
            Lin = Lin & " " & Val(Etos.Text)
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")

            Lin = "Εργατική εισφορά 10,6% = "
            ' Ssum holds amounts in hundredths, so 123456 prints as "  1,234.56". A result longer
            ' than 10 characters becomes 10 asterisks, and shorter ones are right-aligned to width
            ' 10. The same steps repeat for every amount below.
            Wstr = Format(Ssum(0) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = "      >>          3.5% = "
            Wstr = Format(Ssum(1) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = "      >>          0,67 = "
            Wstr = Format(Ssum(2) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            ' Subtotal of the three employee amounts, Ssum(0) to Ssum(2), aligned under the amount
            ' column that starts at position 26.
            Lin = New String(" ", 25)
            Wstr = Format((Ssum(0) + Ssum(1) + Ssum(2)) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")
            Lin = "Εργoδοτική εισφορά 16% = "
            Wstr = Format(Ssum(3) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = "      >>          3.5% = "
            Wstr = Format(Ssum(4) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = "      >>          0,67 = "
            Wstr = Format(Ssum(5) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Lin = New String(" ", 25)
            ' Subtotal of the three employer amounts, Ssum(3) to Ssum(5).
            Wstr = Format((Ssum(3) + Ssum(4) + Ssum(5)) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")
            Lin = "ΣΥΝΟΛΟ ΕΙΣΦΟΡΩΝ          "
            ' Grand total of all six amounts.
            Wstr = Format((Ssum(0) + Ssum(1) + Ssum(2) + Ssum(3) + Ssum(4) + Ssum(5)) / 100, "###,##0.00")
            If Len(Wstr) > 10 Then Wstr = New String("*", 10)
            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
            Lin = Lin & Wstr
            Lin = Lin & New String(" ", 179 - Len(Lin))
            Prt.PutLine(Lin & "0    ")

            Prt.PutLine(New String(" ", 40) & "Αθήνα " & Format(Sdate, "dd/MM/yyyy") & New String(" ", 123) & "0    ")
            Prt.PutLine(New String(" ", 40) & "   Η ΕΠΙΧΕΙΡΗΣΗ" & New String(" ", 124) & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")

            Prt.PutLine(New String(" ", 40) & "(Υπογραφή-Σφραγίδα)" & _
                  New String(" ", 120) & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")
            Prt.PutLine("Παρελήφθη όμοια και δισκέττα (1/1):" & _
                  New String(" ", 144) & "0    ")
            Prt.PutLine(New String(" ", 179) & "0    ")
            ' The "0#" marker closes this page, the same way ChgPage_PrtTATTA ends a page.
            Prt.PutLine("Για το ΤΑΤΤΑ" & _
                  New String(" ", 179) & "0#   ")
            ' Returns the cursor to where it was on entry: from the last record back to EOF, or to
            ' the record after the one stepped back to.
            RstRslt.MoveNext()
            ' Clearing all six sums lets the next group accumulate from zero.
            Ssum(0) = 0
            Ssum(1) = 0
            Ssum(2) = 0
            Ssum(3) = 0
            Ssum(4) = 0
            Ssum(5) = 0
        End If

    End Sub

    ''' <summary>
    ''' At 55 lines or more, ends the page with a "0#" line, calls PrtComp_PrtTATTA with the same
    ''' arguments, and sets the line counter to 1. Below 55 it does nothing.
    ''' </summary>
    Private Sub ChgPage_PrtTATTA(ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef Prtkin As Lbprog.Kinrec, ByRef Cnt As Byte)
        If LinNo >= 55 Then
            Prt.PutLine(New String(" ", 179) & "0#   ")
            PrtComp_PrtTATTA(Prt, Prtkin, Cnt, LinNo)
            LinNo = 1
        End If
    End Sub

    '------- MAIN  Συγκ. πίν. επιμ. ΤΑΤΤΑ
    Private Sub PrtTEAYFE()
        Dim RstRslt As New Recordset
        Dim Prt As New Lbprint
        Dim Prtkin As Lbprog.Kinrec
        Dim Msg As Boolean
        ' One entry per fund filled by GetTameia, 100 in all, searched by code for each record.
        Dim CodTam(99) As String, NamTam(99) As String
        Dim KatTam(99) As Byte, KatFor(99) As Integer
        Dim K As Byte, J As Byte
        Dim Days(10) As Short, Apods(10) As Integer
        Dim LineNo As Short
        Dim L As Byte
        ' Eisf is indexed by (bucket 0–10, share split 0/1, employee 0 / employer 1). Days and
        ' Apods use the same 11 buckets.
        Dim Eisf(10, 1, 1) As Integer
        Dim Eid1TS, Eid2TS As Integer
        Dim TsiX(1, 1) As Integer
        '------- Arxikopoiiseis
        Call Prtkin.Initialize()
        LineNo = 0
        Msg = False
        Eid1TS = 0 : Eid2TS = 0
        TsiX(0, 0) = 0
        TsiX(0, 1) = 0
        TsiX(1, 0) = 0
        TsiX(1, 1) = 0

        ' Zeroed once before the record loop. SumOne_PrtTEAYFE then adds onto these values from
        ' record to record.
        For I = 0 To 10
            Days(I) = 0 : Apods(I) = 0
            Eisf(I, 0, 0) = 0 : Eisf(I, 0, 1) = 0
            Eisf(I, 1, 0) = 0 : Eisf(I, 1, 1) = 0
        Next I
        Call GetTameia(CodTam, NamTam, KatTam, KatFor)

        ' Only records with OthPrg=0 and Kapod 0, 1, 2, 3, 6 or 8 for the chosen year and month
        ' are read. Those are exactly the Kapod values SumOne_PrtTEAYFE maps to a bucket.
        Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos," & _
                     "Kins.Kmonth,Kins.Kapod,Kins.Kypo," & _
                     "Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Ergaz.EariMhtr1," & _
                     "Company.CafmTayf,Ypo.Yaddr,Ypo.Ycity,Ypo.Ytk,Ypo.Ythl, " & _
                     "Company.Cepon,Company.Codos,Company.Cpolh,Company.Ctk,Company.Cthlef,Company.CeidComp,Company.Camt " & _
              "From ((Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) " & _
                    "Inner Join Company On Company.Ccode=Kins.Ccode) " & _
                    "Inner Join Ypo On Ypo.Ccode=Kins.Ccode And Ypo.Ycode=Kins.Kypo " & _
              "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) " & _
                    "And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
        ' When SqlComp is empty, filters are built from the range boxes. Otherwise SqlComp is
        ' appended as is. Single quotes are doubled so typed codes stay inside the SQL literals.
        If SqlComp = "" Then '------- DiaLOGIKa
            If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
                '------- Επιχειρήσεις
                Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"

                ' A pattern of ten asterisks means "any", so the LIKE clause is added only for
                ' other patterns. Store-unit filters apply only inside the company branch.
                If Ccode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
                End If

                If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
                    '------- Ypok. ergas.
                    Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"

                    If Ycode(2).Text <> New String("*", 4) Then
                        Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
                    End If
                End If
            End If

            ' And binds tighter than Or, so the asterisk test applies only to the E(2) term, not
            ' to the whole condition.
            If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> New String("*", 10) Then
                '------- Ergazomenoi
                Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"

                If Ecode(2).Text <> New String("*", 10) Then
                    Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
                End If
            End If
        Else
            Sql = Sql & SqlComp
        End If
        '------- apodoxes
        If Apod.SelectedIndex <> 9 Then
            ' Index 9 of Apod means no Kapod filter. Any other index is used directly as the Kapod
            ' value.
            Sql = Sql & " And Kapod=" & Apod.SelectedIndex
        End If

        '------- order by
        If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' Without store-unit totals the rows are grouped by company, Kapod and store unit.
            ' With them the store unit is left out of the order.
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
        Else
            Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
        End If
        ' A static cursor gives a usable RecordCount and allows the backward moves that
        ' PrtTot_PrtTATTA and the MoveLast below rely on.
        RstRslt.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

        '------- Εμφανιση κατασταση κινησης
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            Do
                Prtkin.Ccode = RstRslt.Fields(0).Value
                Prtkin.Ecode = RstRslt.Fields(1).Value
                Prtkin.Ketos = RstRslt.Fields(2).Value
                Prtkin.Kmonth = RstRslt.Fields(3).Value
                Prtkin.Kapod = RstRslt.Fields(4).Value
                '-------dialogi
                Call LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)

                For I = 0 To 11 '---- Sum Kratisis
                    For K = 0 To 99
                        ' A slot is processed only when its code is non-blank, equals a known fund
                        ' code, and has a non-zero contribution. A code that appears twice in
                        ' CodTam is processed twice.
                        If Prtkin.KtamCod(I) = CodTam(K) And _
                           Trim(Prtkin.KtamCod(I)) <> "" And _
                           Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
                            ' J receives the bucket chosen for the record's Kapod. Because
                            ' SumOne_PrtTEAYFE later reuses that ByRef parameter as a loop
                            ' counter, J is 11 on return.
                            Call SumOne_PrtTEAYFE(Prtkin, J, Days, Apods, L, Eisf)

                            Call PrtOne_PrtTEAYFE(Prtkin, J, Days, Apods, Eisf, Msg, Prt, RstRslt, TsiX, LineNo, Eid1TS, Eid2TS, L)
                        End If
                    Next K
                Next I

                RstRslt.MoveNext()
            Loop Until RstRslt.EOF

            ' Leaves the cursor on the last record, so PrtSums_PrtTEAYFE can read its fields.
            RstRslt.MoveLast()

            Call PrtSums_PrtTEAYFE(Prt, TsiX, Eid1TS, Eid2TS, LineNo, Prtkin, L, RstRslt)

            ' Msg is only changed through the ByRef argument of PrtOne_PrtTEAYFE. When it is set,
            ' the buffered output is laid out with a 138-column title line and shown.
            If Msg Then
                Call Prt.FixTitles(New String(" ", 137) & "|", 0, True)
                Call Prt.Initprint(138, 1, 0, 0, True, True, False, "", "", "")
                Call Prt.PictPages()
            End If
        End If
        ' Reached with Msg False both for an empty result and for records that produced no output.
        If Not Msg Then
            Call ErrMess(18)
        End If
        RstRslt.Close()
        RstRslt = Nothing
    End Sub

    Private Sub SumOne_PrtTEAYFE(ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef L As Byte, ByRef Eisf(,,) As Integer)

        Dim Eispos As Integer
        Dim J As Byte
        Dim Posost(1) As Integer

        ' Rates are scaled by 1,000,000 (16% is 160000), as the divisions by 1000000 below show.
        Posost(0) = Prtkin.Kposost(I, 0)
        Posost(1) = Prtkin.Kposost(I, 1)

        ' Any Kapod not listed here would leave K at the value the caller passed in.
        Select Case Prtkin.Kapod
            Case 0 : K = 0
            Case 1 : K = 3
            Case 2 : K = 2
            Case 3 : K = 4
            Case 6 : K = 10
            Case 8 : K = 1
        End Select

        Eispos = 0
        ' Kapod 8 takes only the Kanadrom − KanNoEisf amount (the Else branch). All other kinds
        ' split ordinary pay from the sick-leave part (KdtAsth).
        If Prtkin.Kapod <> 8 Then
            '1. apod.
            Eispos = _
                RoundNum(Prtkin.KdtAsth(0) / 10.0#, 0) + _
                RoundNum(Prtkin.KdtAsth(1) / 10.0#, 0) + _
                RoundNum(Prtkin.KdtAsth(2) / 10.0#, 0) + _
                RoundNum(Prtkin.KdtAsth(3) / 10.0#, 0) + _
                RoundNum(Prtkin.KdtAsth(4) / 10.0#, 0) + _
                RoundNum(Prtkin.KdtAsth(5) / 10.0#, 0)

            ' Each KdtAsth value is divided by 10 and rounded, so 25 and 35 give 3 and 4 days. Any
            ' such days go to bucket 5, together with the column-1 amounts.
            If Eispos <> 0 Then
                Days(5) = Days(5) + Eispos
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                For L = 0 To 28
                    ' Items whose type letter at position L+2 of Kstype is the Greek "Α" are left
                    ' out of the earnings.
                    If Mid(Prtkin.Kstype, L + 2, 1) <> "Α" Then
                        Apods(5) = Apods(5) + Prtkin.Ksposo(L, 1)
                    End If
                Next L
                ' Assigned, not added, so bucket 5 contributions reflect only the latest record.
                Eisf(5, 0, 0) = Prtkin.KergazAx(I, 1)
                Eisf(5, 0, 1) = Prtkin.KergodAx(I, 1)
            End If

            ' Only buckets 0 and 10 record days, as Kdays minus the sick-leave days.
            If K = 0 Or K = 10 Then Days(K) = Prtkin.Kdays - Eispos
            Apods(K) = Apods(K) + Prtkin.Kmisthos + Prtkin.KprosDoro
            '2. epidot.
            For L = 0 To 28
                If Mid(Prtkin.Kstype, L + 2, 1) <> "Α" Then
                    Apods(K) = Apods(K) + Prtkin.Ksposo(L, 0)
                End If
                ' Of the 29 iterations, the first 12 add Kaxia into bucket 7. The first 5 add
                ' KepidAxia into the record's bucket when KepTakt is 1, and into bucket 9
                ' otherwise.
                If L <= 11 Then Apods(7) = Apods(7) + Prtkin.Kaxia(L)
                If L <= 4 Then
                    If Prtkin.KepTakt(L) = 1 Then
                        Apods(K) = Apods(K) + Prtkin.KepidAxia(L)
                    Else
                        Apods(9) = Apods(9) + Prtkin.KepidAxia(L)
                    End If
                End If
            Next L

            Apods(6) = Apods(6) + Prtkin.Kprim
            Apods(8) = Apods(8) + Prtkin.Kisol
            Eisf(K, 0, 0) = Eisf(K, 0, 0) + Prtkin.KergazAx(I, 0)
            Eisf(K, 0, 1) = Eisf(K, 0, 1) + Prtkin.KergodAx(I, 0)

        Else
            ' Assigned rather than added, so this bucket holds only the current record's amount.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 0, 1) = Prtkin.KergodAx(I, 0)
        End If

        ' Earnings for buckets 2–5 are rebuilt from the contributions. For example, 1600 at a
        ' combined rate of 160000 gives 1600 × 1000000 / 160000 = 10000.
        If Posost(0) + Posost(1) <> 0 Then
            For K = 2 To 5
                Apods(K) = RoundNum((Eisf(K, 0, 0) + Eisf(K, 0, 1)) * (1000000.0# / (Posost(0) + Posost(1))), 0)
            Next K
        End If

        '-- anagogi eisf kata posost (eisf < apod)
        Eispos = Eisf(0, 0, 0) + Eisf(0, 0, 1) + Eisf(10, 0, 0) + Eisf(10, 0, 1)
        ' The contributions of buckets 0 and 10 form a budget that is spent over buckets 0 and
        ' 6–10, in that order. For example, with a rate of 160000 and a budget of 1000, bucket 0
        ' at 5000 costs 800 and leaves 200. Bucket 6 at 2000 would cost 320, so it is capped to
        ' 1250, costing 75 + 125, and the loop stops.
        For K = 0 To 10
            If Apods(K) <> 0 And (K = 0 Or K >= 6) Then
                ' Past the budget, earnings are cut to what the remaining contribution covers, and
                ' both shares are recomputed from the rates.
                If CDbl(Apods(K)) * (Posost(0) + Posost(1)) / 1000000.0 > Eispos Then
                    Apods(K) = RoundNum(Eispos * (1000000.0# / (Posost(0) + Posost(1))), 0)
                    Eisf(K, 0, 0) = RoundNum(Apods(K) * (Posost(0) / 1000000.0#), 0)
                    Eisf(K, 0, 1) = RoundNum(Apods(K) * (Posost(1) / 1000000.0#), 0)
                    Exit For
                Else
                    Eisf(K, 0, 0) = RoundNum(Apods(K) * (Posost(0) / 1000000.0#), 0)
                    Eisf(K, 0, 1) = RoundNum(Apods(K) * (Posost(1) / 1000000.0#), 0)
                    Eispos = Eispos - Eisf(K, 0, 0) - Eisf(K, 0, 1)
                End If
            End If
        Next K

        '------- eispra 4/8.25 arg-apod
        If Prtkin.KBarea(I) = 1 Then
            ' Moves part of each bucket's employee share from split 0 to split 1: 4/8.25 when
            ' KBarea is 1, otherwise 2/6 when IorioAsf is 1, otherwise 4/7. For example, 825
            ' becomes 425 + 400 under the 4/8.25 rule. Employer shares are not split.
            For K = 0 To 10
                Eisf(K, 1, 0) = RoundNum(Eisf(K, 0, 0) * 4 / 8.25, 0)
                Eisf(K, 0, 0) = Eisf(K, 0, 0) - Eisf(K, 1, 0)
            Next K
        Else
            If Prtkin.IorioAsf = 1 Then
                For K = 0 To 10
                    Eisf(K, 1, 0) = RoundNum(Eisf(K, 0, 0) * 2 / 6, 0)
                    Eisf(K, 0, 0) = Eisf(K, 0, 0) - Eisf(K, 1, 0)
                Next K
            Else
                For K = 0 To 10
                    Eisf(K, 1, 0) = RoundNum(Eisf(K, 0, 0) * 4 / 7, 0)
                    Eisf(K, 0, 0) = Eisf(K, 0, 0) - Eisf(K, 1, 0)
                Next K
            End If
        End If

    End Sub


End Class
