' Collects one employee's worked days and hours for the year in Kin.Ketos from the Kins table,
' between a start and end month derived from Mpro, Mapo and Ypro. Each row is classified by its
' Kapod code: some codes add to PrevHm, and others add to the running totals or to a separate
' hours count. Months with no row can then be filled from the Ergaz record, or through FixMonth
' followed by proportional scaling. Partial years can also be projected to a full year. Results
' come back through the ByRef totals, CntMon, PrevHm, Kin.IsumDays, Kin.Korom and the Trace lines.
Imports ADODB

Partial Module LbCalcMis

    Private Sub FindOldDays(ByRef Kin As Lbprog.Kinrec, ByRef Thmeres1 As Integer, ByRef Thmeres2 As Integer, ByRef Thour As Integer, ByVal Kinrequest As Boolean, ByVal FullAdia As Boolean, ByRef CntMon As Single, ByRef PrevHm As Integer, ByVal ShowMess As Boolean, ByVal AddMissing As Boolean)
        Dim RsT As New Recordset, RsT1 As New Recordset
        Dim RsT2 As New Recordset, RsT3 As New Recordset
        Dim XX As Lbprog.Kinrec, Kin1 As Lbprog.Kinrec
        Dim Espan, Dummy As Integer
        Dim Mon1, Mon2 As Byte, ChkAdiaMon As Boolean, PrevPhase As Byte, Xstring As String, Prevmon As Boolean
        Dim Sums(1), THmer, Thour2 As Integer, Mon(11) As Boolean, Adiak(1) As Integer, Avg As Single
        ' RsTErg(0) and RsTErg(1) refer to the same objects as RsT1 and RsT2, so the per-row
        ' ErgDates lookups reuse two recordsets and must close them before the next row.
        Dim RsTErg() As Recordset = {RsT1, RsT2}

        XX.Initialize()
        Kin1.Initialize()
        PrevPhase = 0
        CntMon = 0
        THmer = 0
        Sums(0) = 0
        Sums(1) = 0
        PrevHm = 0
        Prevmon = True
        Thour2 = 0
        Mon1 = Mpro
        Mon2 = Mapo
        For I = 0 To 11
            Mon(I) = False
        Next
        ' The two tests are equivalent, so the month range starts at January whenever Ketos is
        ' later than Ypro.
        If Kin.Ketos - Ypro >= 1 Or Ypro < Kin.Ketos Then Mon1 = 1
        ' And binds tighter than Or. The end month defaults to 12 when Kin.Iapoxorisi(0) is empty
        ' or its first four characters exceed Ketos and FullAdia is set, or when Ketos is at least
        ' two years after Ypro. OrElse keeps CDbl from running on an empty string.
        If (Kin.Iapoxorisi(0) = "" OrElse CDbl(Left(Kin.Iapoxorisi(0), 4)) > Kin.Ketos) And FullAdia Or Kin.Ketos - Ypro >= 2 Then
            If Mon2 = 0 Then Mon2 = 12
        Else
            If Mon2 = 0 Then Mon2 = Kin.Kmonth
        End If
        ' Single quotes in the codes are doubled to keep the literal intact. Ordering by Kmonth
        ' then Kapod lets PrevPhase below detect the first row of each month.
        Xstring = "Select * From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kapod<>5 And Kmonth>=" & Mon1 & " And Kmonth<=" & Mon2 & " Order By Ketos,Kmonth,Kapod"

        RsT.Open(Xstring, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
        If (RsT.RecordCount > 0) Then
            RsT.MoveFirst()
            Do
                ' Warns at most once, through the Prevmon flag, when a row with the caller's Kapod
                ' is found in a different month.
                If Kin.Kapod = RsT(4).Value And Kin.Kmonth <> RsT(3).Value And ShowMess And Prevmon Then
                    ErrMess(30, Kin.Ccode, Kin.Ecode, Kin.Kapod)
                    Prevmon = False
                End If
                Select Case RsT(4).Value
                    Case 3
                        'Καταβολή Τέταρτου Αποζημίωσης Άρθρο 50
                        If Kin.Kapod = 3 And (Kin.Kmonth <> RsT(3).Value Or Not Kinrequest) Then
                            ' The month key is the year plus a zero-padded month, e.g. 2020 and 3
                            ' give '202003'. The last Dapol of that month is the one checked
                            ' below.
                            RsTErg(0).Open("Select Dapol From ErgDates Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Left(Dapol,6)='" & Kin.Ketos & IIf(RsT(3).Value <= 9, "0" & CStr(RsT(3).Value), CStr(RsT(3).Value)) & "' Order By Dapol", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                            ' With no Dapol in the month, or only when no Dpros follows the last
                            ' Dapol, the row's column 5 value is added to PrevHm.
                            If RsTErg(0).RecordCount <= 0 Then
                                PrevHm += RsT(5).Value
                            Else
                                RsTErg(0).MoveLast()
                                RsTErg(1).Open("Select * From ErgDates Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Left(Dpros,6)='" & Kin.Ketos & IIf(RsT(3).Value <= 9, "0" & CStr(RsT(3).Value), CStr(RsT(3).Value)) & "' And Dpros>'" & Replace(RsTErg(0).Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                                If RsTErg(1).RecordCount <= 0 Then
                                    PrevHm += RsT(5).Value
                                End If
                                RsTErg(1).Close()
                            End If
                            RsTErg(0).Close()
                        End If
                    Case 4, 7
                        ' Skipped when the row is the requested record itself (same month and
                        ' code) and Kinrequest is set.
                        If Kin.Kapod <> 3 And (Kin.Kmonth <> RsT(3).Value Or Kin.Kapod <> RsT(4).Value Or Not Kinrequest) Then
                            RsTErg(0).Open("Select Dapol From ErgDates Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Left(Dapol,6)='" & Kin.Ketos & IIf(RsT(3).Value <= 9, "0" & CStr(RsT(3).Value), CStr(RsT(3).Value)) & "' Order By Dapol", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                            If RsTErg(0).RecordCount <= 0 Then
                                If Kin.Ipenth Then
                                    ' When Ipenth is set the value is rescaled, e.g. 600 becomes
                                    ' 600/1200*1000 = 500.
                                    PrevHm += (RsT(5).Value / 1200) * 1000
                                Else
                                    PrevHm += RsT(5).Value
                                End If
                            Else
                                RsTErg(0).MoveLast()
                                ' Unlike code 3, an Dpros equal to the last Dapol also counts as a
                                ' following date, so the row is then not added.
                                RsTErg(1).Open("Select * From ErgDates Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Left(Dpros,6)='" & Kin.Ketos & IIf(RsT(3).Value <= 9, "0" & CStr(RsT(3).Value), CStr(RsT(3).Value)) & "' And Dpros>='" & Replace(RsTErg(0).Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                                If RsTErg(1).RecordCount <= 0 Then
                                    If Kin.Ipenth Then
                                        PrevHm += (RsT(5).Value / 1200) * 1000
                                    Else
                                        PrevHm += RsT(5).Value
                                    End If
                                End If
                                RsTErg(1).Close()
                            End If
                            RsTErg(0).Close()
                        End If
                    Case Else
                        ' Codes 4 and 7 are caught by the previous Case, so here only code 6
                        ' passes this test. Its second value from CalcHmAdeias is scaled by 1000
                        ' into PrevHm.
                        If Kin.Kapod <> 3 And (RsT(4).Value = 4 Or RsT(4).Value = 6 Or RsT(4).Value = 7) And (Kin.Kmonth <> RsT(3).Value Or Kin.Kapod <> RsT(4).Value Or Not Kinrequest) Then
                            Kin1.Ccode = RsT(0).Value
                            Kin1.Ecode = RsT(1).Value
                            Kin1.Ketos = RsT(2).Value
                            Kin1.Kmonth = RsT(3).Value
                            Kin1.Kapod = RsT(4).Value
                            LoadKinKin(Kin1, False, False, True, False, False, False, False, False)
                            CalcHmAdeias(Kin1, False, True, Adiak)
                            PrevHm += Adiak(1) * 1000
                        End If
                        ' Codes 0 and 6 count as worked time. Every other code in this branch only
                        ' adds its hours to THmer, which feeds the hourly rate at the end.
                        If RsT(4).Value = 0 Or RsT(4).Value = 6 Then
                            'Καταβολή Αποδοχών Αποβ.Σύμβασης Εργ.Νόμος 2738/99
                            If PrevPhase = 0 Or PrevPhase <> RsT(3).Value Then
                                'Οι αποδοχές της οριστικοποιήσης δεν χρειάζεται να παρονομαστούν    γιατί είναι για ανατροπές
                                FixMonth(Kin, RsT(2).Value, RsT(3).Value, CntMon)
                                ' Marks the month as present so the missing-month pass below skips
                                ' it. PrevPhase keeps FixMonth to one call per month.
                                Mon(RsT(3).Value - 1) = True
                                PrevPhase = RsT(3).Value
                            End If
                            ' Columns 40 to 42 and 46 to 48 are scaled by 100 before adding. Days
                            ' count toward Thmeres2 only when the row has hours.
                            Thmeres1 = Thmeres1 + RsT(5).Value + (RsT(40).Value + RsT(41).Value + RsT(42).Value) * 100
                            If RsT(6).Value + (RsT(46).Value + RsT(47).Value + RsT(48).Value) * 100 <> 0 Then
                                Thmeres2 = Thmeres2 + RsT(5).Value + (RsT(40).Value + RsT(41).Value + RsT(42).Value) * 100
                                Thour = Thour + RsT(6).Value + (RsT(46).Value + RsT(47).Value + RsT(48).Value) * 100
                            End If
                        Else
                            THmer = THmer + RsT(6).Value + (RsT(46).Value + RsT(47).Value + RsT(48).Value) * 100
                        End If
                        ' For hourly staff lacking a code, the amount from CalcAdoSums is summed
                        ' into Sums(0), and into Sums(1) when the row has hours. Amounts in
                        ' columns 85 to 89 are removed for each KepidCod found in column 26.
                        If (Kin.Kscode = "" Or Kin.Kspin = "" Or Kin.IactSymb = 0) And Kin.IypalOrom = 2 Then
                            CalcAdoSums(RsT, False, Espan, Dummy, Dummy, Dummy, Dummy, Dummy, Dummy)
                            Sums(0) += Espan
                            If RsT(6).Value + (RsT(46).Value + RsT(47).Value + RsT(48).Value) * 100 <> 0 Then Sums(1) += Espan
                            For I = 0 To 4
                                If Trim(Kin.KepidCod(I)) <> "" Then
                                    If InStr(1, RsT(26).Value, Kin.KepidCod(I)) <> 0 Then
                                        Sums(0) -= RsT(I + 85).Value
                                        If RsT(6).Value + (RsT(46).Value + RsT(47).Value + RsT(48).Value) * 100 <> 0 Then
                                            Sums(1) -= RsT(I + 85).Value
                                        End If
                                    End If
                                End If
                            Next
                        End If
                End Select
                RsT.MoveNext()
            Loop Until RsT.EOF
        End If
        RsT.Close()
        ' Totals are held in thousandths, so they are divided by 1000 for display.
        Trace(0) = "Σύνολο Ημερων=" & Format(Thmeres1 / 1000, "##0.000") & IIf(Thour <> 0, " Ημερ.Ωρομ.=" & Format(Thmeres2 / 1000, "##0.000") & " Σύνολο Ωρών=" & Format(Thour / 1000, "##0.000"), "")
        ' Keeps the hours before missing-month filling or scaling, for the rate calculation below.
        Thour2 = Thour
        ' Unlike the start, this sets the end month to 12 even when Mapo gave a nonzero month.
        If Kin.Iapoxorisi(0) = "" And FullAdia Or Kin.Ketos - Ypro >= 2 Then Mon2 = 12
        If Kin.Iepox = 0 And (Kin.Ifull = 1 Or Kin.Iweek <> 0) And CntMon <> Mon2 - Mon1 + 1 Then
            ' Adds 25 per missing month, e.g. months 1 to 12 with CntMon 9 add 75.
            If Not Kinrequest Then Kin.IsumDays += (25 * (Mon2 - Mon1 + 1 - CntMon))
            If (FullAdia Or AddMissing) And (CntMon <> 0 Or Kin.Ifull = 1) Then
                ChkAdiaMon = False
                If Kin.Ketos >= 2017 Then
                    RsT3.Open("Select * From Ergaz Where Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ccode='" & Replace(Kin.Ccode, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                    If RsT3.RecordCount > 0 Then
                        ' When these Ergaz fields allow it, missing months are filled from the
                        ' employee record through LoadKinErg on XX instead of being scaled.
                        If RsT3.Fields(88).Value = 0 And RsT3.Fields(103).Value = 0 And RsT3.Fields(89).Value <> 0 Then
                            ChkAdiaMon = True
                            For I = Mon1 To Mon2
                                If Mon(I - 1) = False Then
                                    XX.Ketos = Kin.Ketos
                                    XX.Kmonth = I
                                    LoadKinErg(XX, RsT3, True, False, False, False, False)
                                    Thmeres1 += XX.Khmeres
                                    If XX.Khour <> 0 Then
                                        Thmeres2 += XX.Khmeres
                                        Thour += XX.Khour
                                    End If
                                End If
                            Next
                        End If
                    End If
                    RsT3.Close()
                End If
                If Not ChkAdiaMon Then
                    ' Avg keeps the month count from before FixMonth runs, so the totals are
                    ' scaled by the new count over the old. For example, 40000 days over 8 months
                    ' becomes 60000 when CntMon reaches 12.
                    Avg = CntMon
                    For I = Mon1 To Mon2
                        If Mon(I - 1) = False Then FixMonth(Kin, Kin.Ketos, I, CntMon)
                    Next
                    If Kin.Ifull = 0 And Kin.Idaskal = 0 Then
                        Thmeres1 = RoundNum(Thmeres1 * CntMon / Avg, 0)
                        Thmeres2 = RoundNum(Thmeres2 * CntMon / Avg, 0)
                        Thour = RoundNum(Thour * CntMon / Avg, 0)
                    End If
                End If
            End If
        End If
        ' Hourly rate equals Sums(1) divided by the hours in whole units. For example, 1200 over
        ' 80000 thousandths (80 hours) gives 15. The code grouping here differs from the test at
        ' the top of the loop.
        If Kin.IypalOrom = 2 And (Kin.Kscode = "" And Kin.Kspin = "" Or Kin.IactSymb = 0) And Thour <> 0 And Thour2 + THmer <> 0 Then Kin.Korom = RoundNum(Sums(1) / ((Thour2 + THmer) / 1000), 0)
        ' Projects a partial year to full length. If Ketos equals Ypro with Mpro 4, the target is
        ' 9 months, so 30000 days over CntMon 6 becomes 45000 and IsumDays gains 75.
        If CntMon <> 0 And CntMon < 12 And Kin.Iapoxorisi(0) = "" And (Kin.Ifull = 0 And Kin.Iweek = 0) And FullAdia Then
            If Kin.Ketos - Ypro = 0 Then
                Thmeres1 = RoundNum((Thmeres1 * (12 - Mpro + 1)) / CntMon, 0)
                Thmeres2 = RoundNum((Thmeres2 * (12 - Mpro + 1)) / CntMon, 0)
                Thour = RoundNum((Thour * (12 - Mpro + 1)) / CntMon, 0)
                If Not Kinrequest Then Kin.IsumDays += (25 * (12 - Mpro + 1 - CntMon))
                CntMon = 12 - Mpro + 1
            Else
                Thmeres1 = RoundNum((Thmeres1 * 12) / CntMon, 0)
                Thmeres2 = RoundNum((Thmeres2 * 12) / CntMon, 0)
                Thour = RoundNum((Thour * 12) / CntMon, 0)
                If Not Kinrequest Then Kin.IsumDays += (25 * (12 - CntMon))
                CntMon = 12
            End If
        End If
        ' Shows the scaled totals only when Ifull is 0.
        If Kin.Ifull = 0 Then Trace(1) = "Αναγωγή Ημερων=" & Format(Thmeres1 / 1000, "##0.000") & IIf(Thour <> 0, " Αναγωγή Ωρών=" & Format(Thour / 1000, "##0.000"), "")
        ' The recordsets are released here. RsT2 and RsT3 are not set to Nothing.
        RsT = Nothing
        RsTErg(1) = Nothing
        RsTErg(0) = Nothing
    End Sub
End Module
