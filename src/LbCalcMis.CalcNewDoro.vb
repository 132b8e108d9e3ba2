' Computes a person's bonus days for the period chosen by Kin.Kapod: months 1–4 for Kapod 1,
' months 5–12 otherwise, trimmed by the current month and by hire and leaving dates. CalcNewDoro
' reads the stored Kins rows of those months and turns each regular month's days into calendar-day
' equivalents. It then passes them to CalcOneMonth_CalcNewDoro, which adds that month's share to
' the running total Shmeres and writes the month's Trace line. Earlier rows of the same bonus kind
' count as already paid. Afterwards a missing final month may be extrapolated, KposMon and KposDec
' are derived from SynErg, the total is capped, hours are derived and the unpaid remainder can be
' written to Kin. Trace and SynErg are shared arrays outside these methods, and day values are
' kept in thousandths, as the trace formatting shows.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module LbCalcMis




	'************************************************************************************************************************************
    Private Sub CalcNewDoro(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByRef Shour As Integer, ByVal ShowMess As Boolean, ByVal AddMissing As Boolean, ByVal Force As Boolean, ByVal UpdKin As Boolean, ByVal EidSkop As Boolean)
        'Υπολογισμός Δώρου Εορτών
        Dim WkinR As New ADODB.Recordset
        Dim RGasm As New ADODB.Recordset
        ' AltGasm counts non-bonus rows and later serves as the divisor for extrapolating a
        ' missing month.
        Dim StartMonth, StopMonth, AltGasm As Byte
        Dim Sxes As Integer
        Dim Sel As String
        Dim Hm30 As Single
        ' Doro sums the converted month days after the latest earlier bonus row; it feeds KposMon
        ' and the extrapolation.
        Dim Doro As Integer
        Dim ChkDoro As Boolean
        Dim MissingHmeres As Integer
        Dim Wkin As Lbprog.Kinrec
        Dim Epifull As Boolean
        Dim AsthGasm As Integer
        ' Nmer is the running total of KdtAsth(0..2) days across rows, checked against the 30 and
        ' 36 day caps.
        Dim Nmer As Long
        Dim Erg, Kidoro As Integer
        ' HI(0) tallies days and HI(1) tallies hours for IypalOrom 2; their ratio turns Shmeres
        ' into Shour.
        Dim HI(1) As Integer

        ChkDoro = False
        Epifull = False
        AltGasm = 0
        Kidoro = 0
        Erg = 0
        HI(0) = 0
        HI(1) = 0
        Hm30 = 0
        Doro = 0
        Wkin.Initialize()
        'Ίσως να έχει συγχωνευτεί στα ΒΑ δώρα και να μην τα πειράζουμε!!!
        If Kin.Kapod = 1 Then
            ' The stop month never goes past Kin.Kmonth.
            StartMonth = 1
            StopMonth = 4
            If Kin.Kmonth < StopMonth Then StopMonth = Kin.Kmonth
        Else
            StartMonth = 5
            StopMonth = 12
            If Kin.Kmonth < StopMonth Then StopMonth = Kin.Kmonth
        End If
        ' The hire string is read as a year in its first four characters and a month in characters
        ' 5–6. Only with Force, and a hire in this year, does the period start at the hire month.
        If Kin.Iproslipsi(0) <> "" And Force = True And Val(Left(Kin.Iproslipsi(0), 4)) = Kin.Ketos Then StartMonth = Val(Mid(Kin.Iproslipsi(0), 5, 2))
        If Kin.Iapoxorisi(0) <> "" And Val(Left(Kin.Iapoxorisi(0), 4)) = Kin.Ketos Then
            'Ίσως να έχει αποχωρήσει με το δώρο στα κονδύλια
            If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) <= 4 And Kin.Kapod = 1 Or Val(Mid(Kin.Iapoxorisi(0), 5, 2)) >= 5 And Kin.Kapod = 2 Then
                ' This runs only when the leaving month lies inside this period (And binds before
                ' Or in the test above). It counts regular rows stored for that month, and a count
                ' of zero stops the routine, with message 129 if ShowMess.
                RGasm.Open("Select Count(*) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Val(Mid(Kin.Iapoxorisi(0), 5, 2)) & " And Kapod In (0,6,9)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' AltGasm starts from this count, so the loop's increments add to it.
                AltGasm = RGasm.Fields(0).Value
                ChkDoro = RGasm.Fields(0).Value <> 0
                RGasm.Close()
                If AltGasm = 0 Then
                    If ShowMess Then ErrMess(129, "", "", 0)
                    Exit Sub
                End If
            End If
            ' The leaving month replaces the stop month even when it is later than Kin.Kmonth; for
            ' Kapod 1 it is clipped to 4.
            StopMonth = Val(Mid(Kin.Iapoxorisi(0), 5, 2))
            If StopMonth > 4 And Kin.Kapod = 1 Then StopMonth = 4
        End If

        ' SynErg is cleared before CalcSynErg refills it month by month. The -1 marks set below
        ' flag months that are covered by an earlier bonus payment.
        For I = 0 To 11
            SynErg(I, 0) = 0
            SynErg(I, 1) = 0
        Next I
        ' The query takes regular rows (Kapod 0, 6, and 9 only with EidSkop) plus rows of this
        ' same bonus kind. Ordering by month then Kapod puts a month's 0 row before its bonus row
        ' and its 6/9 rows after it.
        Sel = "Select Kmonth,Kapod From Kins " & _
        "Where Kins.Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Kins.Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Kins.Ketos=" & Kin.Ketos & _
        " And Kins.Kmonth>=" & StartMonth & " And Kins.Kmonth<=" & StopMonth & " And Kins.Kapod In (0,6," & IIf(EidSkop, "9,", "") & _
        Kin.Kapod & ") Order By Kins.Ketos,Kins.Kmonth,Kins.Kapod"

        WkinR.Open(Sel, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If WkinR.RecordCount > 0 Then
            WkinR.MoveFirst()
            Do
                Lbprog.CalcSynErg(SynErg, Kin.Ccode, Kin.Ecode, Kin.Ketos, WkinR.Fields(0).Value)
                Wkin.Ccode = Kin.Ccode
                Wkin.Ecode = Kin.Ecode
                Wkin.Ketos = Kin.Ketos
                Wkin.Kmonth = WkinR.Fields(0).Value
                Wkin.Kapod = WkinR.Fields(1).Value
                Call Lbprog.LoadKinKin(Wkin, False, False, True, False, False, False, False, False)
                ' Every non-bonus row counts here, including the 6 and 9 rows of a month.
                If Wkin.Kapod <> Kin.Kapod Then AltGasm += 1
                MissingHmeres = 0
                If Wkin.Kapod = Kin.Kapod Then
                    ' The bonus row of the month being calculated is left out unless EidSkop is
                    ' set.
                    If Wkin.Kmonth <> Kin.Kmonth Or EidSkop Then
                        ' Kidoro and Erg accumulate days and hours already paid; they are
                        ' subtracted at the end.
                        Kidoro += Wkin.Khmeres
                        Erg += Wkin.Khour
                        ' Resetting Doro drops the months before this payment, so Doro covers only
                        ' the later months.
                        Doro = 0
                        ' For months 6–12, the -1 marks make the later rows of that month skip
                        ' Doro and drop the month from the SynErg sums.
                        If WkinR.Fields(0).Value >= 6 And WkinR.Fields(0).Value <= 12 Then SynErg(WkinR.Fields(0).Value - 1, 0) = -1 : SynErg(WkinR.Fields(0).Value - 1, 1) = -1
                    End If
                Else
                    ' ChkDoro becomes true once any regular row exists in the stop month. Staying
                    ' false is what allows the extrapolation at the end.
                    ChkDoro = Wkin.Kmonth = StopMonth Or ChkDoro
                    ' Kapod 6 rows count only when Iepox is 0 or the row is not in the stop month.
                    ' Any other row leaves MissingHmeres at 0.
                    If Wkin.Kapod = 0 Or Wkin.Kapod = 9 Or (Wkin.Kapod = 6 And (Wkin.Iepox = 0 Or Wkin.Kmonth <> StopMonth)) Then
                        Sxes = GetMaxMonthDay(Wkin.Ketos, Wkin.Kmonth)
                        ' February always uses 28 calendar days, leap years included.
                        If Wkin.Kmonth = 2 Then Sxes = 28
                        If Wkin.IypalOrom = 2 Then HI(1) += Wkin.Khour + ((Wkin.KhrAsth(3) + Wkin.KhrAsth(4) + Wkin.KhrAsth(5) + Wkin.KeggHours) * 100) : HI(0) += Wkin.Khmeres + ((Wkin.KdtAsth(3) + Wkin.KdtAsth(4) + Wkin.KdtAsth(5)) * 100)
                        AsthGasm = Wkin.Khmeres + ((Wkin.KdtAsth(3) + Wkin.KdtAsth(4) + Wkin.KdtAsth(5)) * 100)
                        ' Hm30 is the month's working-day divisor. It keeps its last value for the
                        ' IdoroDays conversion after the loop.
                        If Wkin.Iepox = 0 And Wkin.Ifull = 1 Then
                            If Wkin.IcalcType = 0 Then
                                Hm30 = CountHmerol(Wkin)
                                If Wkin.Ipenth Then
                                    ' With Ipenth the count is raised by 20% and capped at 27 for
                                    ' IypalOrom 0. For IypalOrom 1 with Ifull and Iplhres set, it
                                    ' is fixed at 25.
                                    Hm30 *= 1.2
                                    If Hm30 > 27 And Wkin.IypalOrom = 0 Then Hm30 = 27
                                    If Wkin.IypalOrom = 1 And Wkin.Ifull = 1 And Wkin.Iplhres = 1 Then Hm30 = 25
                                End If
                                If Hm30 > 25 And Wkin.IypalOrom = 1 Then Hm30 = 25
                            Else
                                ' Without IcalcType 0, fixed divisors apply: 25 for IypalOrom 1,
                                ' otherwise 26, or 24 in February.
                                If Wkin.IypalOrom = 1 Then
                                    Hm30 = 25
                                Else
                                    If Wkin.Kmonth <> 2 Then
                                        Hm30 = 26
                                    Else
                                        Hm30 = 24
                                    End If
                                End If
                            End If
                            ' An Hm30 of 0 credits the whole month.
                            If Hm30 = 0 Then
                                MissingHmeres = Sxes * 1000
                            Else
                                ' Example: Sxes 30, Hm30 26, AsthGasm 13000 and KeggHm 0 give
                                ' 30×13000/26 = 15000, or 15.000 days. Above Hm30×1000 the month
                                ' is capped at Sxes×1000, plus the KeggHm part.
                                If AsthGasm > Hm30 * 1000 Then
                                    MissingHmeres = Sxes * 1000 + ((Sxes * Wkin.KeggHm * 100) / Hm30)
                                Else
                                    MissingHmeres = ((Sxes * (AsthGasm + (Wkin.KeggHm * 100))) / Hm30)
                                End If
                            End If
                        Else
                            ' Iepox 1 rows and non-full rows use the stored days unconverted. With
                            ' Iepox 0 and Ifull other than 0 or 1, MissingHmeres stays 0.
                            If Wkin.Iepox = 1 Then MissingHmeres = AsthGasm
                            If Wkin.Iepox = 0 And Wkin.Ifull = 0 Then MissingHmeres = AsthGasm + (Wkin.KeggHm * 100)
                        End If
                    End If
                    ' The index is month−1. Months marked -1 for an earlier payment are not added
                    ' to Doro.
                    If SynErg(WkinR.Fields(0).Value - 1, 0) <> -1 Then Doro += MissingHmeres
                End If
                ' This runs after Doro is updated, so these KdtAsth(0..2) days raise only the
                ' month's share, not Doro. It applies to every row, bonus rows included, until
                ' Nmer reaches 36.
                If Epifull = False Then
                    If Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2) - Wkin.KprAsth(0) - Wkin.KprAsth(1) - Wkin.KprAsth(2) <> 0 Then
                        ' Nmer is capped at 36 days under Kin.Iepox 0 with Ipenth, otherwise at
                        ' 30, and Math.Max adds 0 past 30. Full-time days get ×7/6, e.g. Nmer 30
                        ' plus 10 new days adds (36−30)×100×7/6 = 700.
                        If Kin.Iepox = 0 And Kin.Ipenth = True Then
                            If Kin.Ifull = 1 Then
                                MissingHmeres += IIf((Nmer + Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) > 36, ((36 - Nmer) * 100) * 7 / 6, ((Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) * 100) * 7 / 6)
                            Else
                                MissingHmeres += IIf((Nmer + Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) > 36, ((36 - Nmer) * 100), ((Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) * 100))
                            End If
                        Else
                            MissingHmeres += IIf((Nmer + Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) > 30, (Math.Max(30 - Nmer, 0L) * 100), ((Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)) * 100))
                        End If
                        Nmer += Wkin.KdtAsth(0) + Wkin.KdtAsth(1) + Wkin.KdtAsth(2)
                        Epifull = Nmer >= 36
                    End If
                End If
                If Wkin.Kapod = 0 Or Wkin.Kapod = 9 Or Wkin.Kapod = 6 Then
                    ' Only regular rows reach this call. It overwrites the Trace slot and may
                    ' divide MissingHmeres by 1.2, so the header prepended next must come after it
                    ' and shows the reduced value.
                    Call CalcOneMonth_CalcNewDoro(Wkin, Kin, Shmeres, MissingHmeres, EidSkop)
                    If Wkin.Kapod = 0 Then
                        ' Slot 2×(month−1) holds the Kapod 0 row and the next odd slot holds 6/9
                        ' rows, so a later 6/9 row of the same month replaces that text. Slots 24
                        ' and 25 hold the totals.
                        Trace((Wkin.Kmonth - 1) * 2) = "Μήνας(ΤΑ):" & Wkin.Kmonth & " Ημερ.Ημ.=" & Format(MissingHmeres / 1000, "##0.000") & " " & Trace((Wkin.Kmonth - 1) * 2)
                        If Wkin.Kmonth >= 6 And Wkin.Kmonth <= 12 Then If SynErg(Wkin.Kmonth - 1, 1) <> 0 Then _
                            Trace((Wkin.Kmonth - 1) * 2) &= " Συνεργ." & SynErg(Wkin.Kmonth - 1, 0) & " Ημ." & Format(SynErg(Wkin.Kmonth - 1, 1) / 100, "##0.00") & "%"
                    Else
                        Trace(1 + (Wkin.Kmonth - 1) * 2) = "Μήνας(ΑΛ):" & Wkin.Kmonth & " Ημερ.Ημ.=" & Format(MissingHmeres / 1000, "##0.000") & " " & Trace(1 + (Wkin.Kmonth - 1) * 2)
                        If Wkin.Kmonth >= 6 And Wkin.Kmonth <= 12 Then If SynErg(Wkin.Kmonth - 1, 1) <> 0 Then _
                            Trace(1 + (Wkin.Kmonth - 1) * 2) &= " Συνεργ." & SynErg(Wkin.Kmonth - 1, 0) & " Ημ." & Format(SynErg(Wkin.Kmonth - 1, 1) / 100, "##0.00") & "%"
                    End If
                End If
                WkinR.MoveNext()
            Loop Until WkinR.EOF
        End If
        If Kin.IdoroDays <> 0 Then
            If Hm30 <> 0 Then
                ' Extra IdoroDays are converted like a month, e.g. 13 days with Hm30 26 give
                ' 13×30/26×1000 = 15000. If no Hm30 was set, 25 is used instead.
                MissingHmeres = RoundNum(((Kin.IdoroDays * 30) / Hm30) * 1000, 0)
            Else
                MissingHmeres = RoundNum((Kin.IdoroDays * 30 / 25) * 1000, 0)
            End If
            ' Wkin becomes a copy of Kin, so Kin's settings and month slot apply.
            Call Lbmodule.CopyKinData(Kin, Wkin)
            Call CalcOneMonth_CalcNewDoro(Wkin, Kin, Shmeres, MissingHmeres, EidSkop)
        End If
        WkinR.Close()
        ' The last period month is extrapolated only when the stop month had no regular row,
        ' AddMissing is set, CheckErgEnerg returns True, and the Period character is "1" (position
        ' 4 for Kapod 1, 12 for Kapod 2).
        If ChkDoro = False And Mid(Kin.Period, (Kin.Kapod - 1) * 8 + 4, 1) = "1" And AddMissing = True And CheckErgEnerg(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth) = True Then
            If Kin.Iepox = 1 Or Kin.Ifull = 0 Then
                ' Shmeres and Doro are scaled by (AltGasm+1)/AltGasm, e.g. AltGasm 3 and Shmeres
                ' 6000 give 8000. An AltGasm of 0 leaves both unchanged.
                If AltGasm <> 0 Then
                    Wkin.Kapod = 0
                    If Kin.Kapod = 1 Then
                        Trace(6) = "Μήνας(ΤΑ):4 Ημερ.Ημ.=" & Format(RoundNum(Shmeres / AltGasm, 0) / 1000, "##0.000") & " Αναγωγή " & AltGasm + 1 & "/" & AltGasm
                    Else
                        Trace(22) = "Μήνας(ΤΑ):12 Ημερ.Ημ.=" & Format(RoundNum(Shmeres / AltGasm, 0) / 1000, "##0.000") & " Αναγωγή " & AltGasm + 1 & "/" & AltGasm
                    End If
                    Shmeres = RoundNum(Shmeres * (AltGasm + 1) / AltGasm, 0)
                    Doro = RoundNum(Doro * (AltGasm + 1) / AltGasm, 0)
                End If
            Else
                ' Full-time rows get a fixed month of 30000 for Kapod 1 (April) and 31000 for
                ' Kapod 2 (December). Wkin's other fields remain from the last loaded or copied
                ' row.
                MissingHmeres = (30 + Kin.Kapod - 1) * 1000
                Doro += (30 + Kin.Kapod - 1) * 1000
                Wkin.Kapod = 0
                If Kin.Kapod = 1 Then Wkin.Kmonth = 4 Else Wkin.Kmonth = 12
                Call CalcOneMonth_CalcNewDoro(Wkin, Kin, Shmeres, MissingHmeres, EidSkop)
                If Kin.Kapod = 1 Then
                    Trace((Wkin.Kmonth - 1) * 2) = "Μήνας(ΤΑ):4 Ημερ.Ημ.=" & Format(MissingHmeres / 1000, "##0.000") & " " & Trace((Wkin.Kmonth - 1) * 2)
                Else
                    Trace((Wkin.Kmonth - 1) * 2) = "Μήνας(ΤΑ):12 Ημερ.Ημ.=" & Format(MissingHmeres / 1000, "##0.000") & " " & Trace((Wkin.Kmonth - 1) * 2)
                End If
            End If
        End If

        ' Clearing the -1 marks removes the already-paid months from the sums.
        For I = 0 To 11
            If SynErg(I, 0) = -1 Then SynErg(I, 0) = 0
            If SynErg(I, 1) = -1 Then SynErg(I, 1) = 0
        Next I
        If (SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0)) <> 0 And Doro <> 0 Then
            ' KposMon is the SynErg(,0) sum ×10000 over Doro in whole days, e.g. a sum of 3 with
            ' Doro 30000 gives 1000. KposDec averages SynErg(,1) weighted by SynErg(,0).
            Kin.KposMon = ((SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0)) * 10000) / (Doro / 1000)
            Kin.KposDec = ((SynErg(0, 0) * SynErg(0, 1)) + (SynErg(1, 0) * SynErg(1, 1)) + (SynErg(2, 0) * SynErg(2, 1)) + (SynErg(3, 0) * SynErg(3, 1)) + (SynErg(4, 0) * SynErg(4, 1)) + _
            (SynErg(5, 0) * SynErg(5, 1)) + (SynErg(6, 0) * SynErg(6, 1)) + (SynErg(7, 0) * SynErg(7, 1)) + (SynErg(8, 0) * SynErg(8, 1)) + (SynErg(9, 0) * SynErg(9, 1)) + _
            (SynErg(10, 0) * SynErg(10, 1)) + (SynErg(11, 0) * SynErg(11, 1))) / (SynErg(0, 0) + SynErg(1, 0) + SynErg(2, 0) + SynErg(3, 0) + SynErg(4, 0) + SynErg(5, 0) + SynErg(6, 0) + SynErg(7, 0) + SynErg(8, 0) + SynErg(9, 0) + SynErg(10, 0) + SynErg(11, 0))
        End If
        ' The caps are 12.500 or 25.000 days for IypalOrom 1, and 15.000 (Kapod 1) or 25.000
        ' (Kapod 2) otherwise.
        If Kin.IypalOrom = 1 Then
            If Shmeres > 12500 * Kin.Kapod Then Shmeres = 12500 * Kin.Kapod
        Else
            If Shmeres > 15000 + 10000 * (Kin.Kapod - 1) Then Shmeres = 15000 + 10000 * (Kin.Kapod - 1)
        End If
        If Kin.IypalOrom = 2 Then
            ' Shour keeps its incoming value when no days were tallied; IdoroHours is added either
            ' way.
            If HI(0) <> 0 Then Shour = RoundNum(Shmeres * (HI(1) / HI(0)), 0)
            Shour += Kin.IdoroHours
        End If
        Trace(24) = (Trace(24) & "Ημερες=" & Format(Shmeres / 1000, "##0.000")) & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(Shour / 1000, "##0.000"), "")
        Trace(25) = ("Ληφθέν Δώρο=" & Format(Kidoro / 1000, "##0.000")) & IIf(Kin.IypalOrom = 2, " Ωρες " & Format(Erg / 1000, "##0.000"), "")

        If UpdKin = True Then
            ' With EidSkop and a shortened period, a bonus row stored in a later month supplies
            ' Kidoro and Erg. Only the first row found is read.
            If EidSkop = True And ((Kin.Kapod = 1 And StopMonth < 4) Or (Kin.Kapod = 2 And StopMonth < 12)) Then
                WkinR.Open("Select Khmeres,Khour From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth>" & StopMonth & " And Kapod=" & Kin.Kapod, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If WkinR.RecordCount > 0 Then
                    Kidoro = WkinR.Fields(0).Value
                    Erg = WkinR.Fields(1).Value
                End If
                WkinR.Close()
            End If
            ' Khmeres and Khour are written only for a positive remainder; otherwise they keep
            ' their previous values.
            If Shmeres > Kidoro Then
                Kin.Khmeres = Shmeres - Kidoro
            End If
            If Shour > Erg Then
                Kin.Khour = Shour - Erg
            End If
        End If
        ' Message 30 reports that an already paid amount was subtracted.
        If ShowMess = True And UpdKin = True And Kidoro <> 0 Then
            ErrMess(30, Kin.Ccode, Kin.Ecode, Kin.Kapod)
        End If
        RGasm = Nothing
        WkinR = Nothing
    End Sub


    ''' <summary>
    ''' Adds one month's share of Whmeres to Shmeres and sets that month's Trace slot to the
    ''' increment alone.
    ''' </summary>
    Private Sub CalcOneMonth_CalcNewDoro(ByRef Wkin As Lbprog.Kinrec, ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByRef Whmeres As Integer, ByVal EidSkop As Boolean)
        'Υπολογίζει τις Ημέρες Δώρου Εορτών ανά μήνα
        Dim OldDoro As Integer

        OldDoro = Shmeres
        If Wkin.Iepox = 1 Or Wkin.Ifull = 0 Then
            ' Whmeres is ByRef, so this division also changes the caller's value.
            If Wkin.Iplhres = 1 And Wkin.Iweek >= 3 Then Whmeres = RoundNum(Whmeres / (1 + (0.2)), 0)
            If Kin.Kapod = 1 Then
                ' For example, 26000×2/13 = 4000; for Kapod 2 the share is 1/8, so 24000/8 = 3000.
                Shmeres += RoundNum((Whmeres * 2) / 13, 0)
                If Wkin.Kapod = 0 Then
                    Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (2/13) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                Else
                    Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (2/13) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                End If
            Else
                Shmeres += RoundNum(Whmeres / 8, 0)
                If Wkin.Kapod = 0 Then
                    Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (1/8) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                Else
                    Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (1/8) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                End If
            End If
        Else
            ' For example, 30000×0.125 = 3750. Any other IypalOrom adds nothing and leaves Trace
            ' untouched, and the Double sum is rounded on assignment to Integer.
            Select Case Wkin.IypalOrom
                Case 0, 2
                    If Kin.Kapod = 1 Then
                        Shmeres += Whmeres * 0.125
                    Else
                        Shmeres += Whmeres * 0.105
                    End If
                    If Kin.Kapod = 1 Then
                        If Wkin.Kapod = 0 Then
                            Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (0.125) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        Else
                            Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (0.125) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        End If
                    Else
                        If Wkin.Kapod = 0 Then
                            Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (0.105) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        Else
                            Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (0.105) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        End If
                    End If
                Case 1
                    If Kin.Kapod = 1 Then
                        ' For Kapod 2 the factor is 2/19, e.g. 19000×2/19 = 2000.
                        Shmeres += Whmeres * 12.5 / 120
                    Else
                        Shmeres += Whmeres * 2 / 19
                    End If
                    If Kin.Kapod = 1 Then
                        If Wkin.Kapod = 0 Then
                            Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (12.5/120) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        Else
                            Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (12.5/120) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        End If
                    Else
                        If Wkin.Kapod = 0 Then
                            Trace((Wkin.Kmonth - 1) * 2) = "Δώρο (2/19) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        Else
                            Trace(1 + (Wkin.Kmonth - 1) * 2) = "Δώρο (2/19) Ημ.=" & Format((Shmeres - OldDoro) / 1000, "##0.000")
                        End If
                    End If
            End Select
        End If
    End Sub


End Module
