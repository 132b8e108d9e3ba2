' Totals worked and off-schedule minutes for one employee's time-clock records within a month.
' CalcMisOrario starts at ErgPos - 1 and walks the contiguous records whose code matches field
' 133. It groups them by date, pairs in/out punches and compares them with the weekday schedule in
' Oores and Oyper. Results go to the monthly arrays Eyper and EapTm, the per-day arrays Dyper and
' DapTm (indexed day minus one) and the day-flag string EdayWrk, which are cleared first and
' scaled at the end. YekaFl gates YekaBut, which opens InterMyLog with the Etos and Mon values.
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    Private Sub CalcMisOrario()
        ' If ErgOk fails, the accumulators keep whatever an earlier run left in them.
        If Not ErgOk() Then Exit Sub
        ApokTm = Val(XrApok.Text)
        ' A nonzero field 134 overrides the text box value; ApokTm is the tolerance that
        ' deviations are tested against at 51 and 59.
        If RstRslt.Fields(134).Value <> 0 Then ApokTm = RstRslt.Fields(134).Value
        For I = 0 To 30
            Dyper(I, 0) = 0 : Dyper(I, 1) = 0 : Dyper(I, 2) = 0 : Dyper(I, 3) = 0 : Dyper(I, 4) = 0 : Dyper(I, 5) = 0 : Dyper(I, 6) = 0 : DapTm(I) = 0
        Next
        Eyper(0) = 0 : Eyper(1) = 0 : Eyper(2) = 0 : Eyper(3) = 0 : Eyper(4) = 0 : Eyper(5) = 0
        ' EdayWrk gets one "0" per day of the month; positions are set to "1" at 41 and 121.
        Eyper(6) = 0 : Eyper(7) = 0 : Eyper(8) = 0 : EapTm = 0 : EdayWrk = StrDup(GetMaxMonthDay(Val(Etos.Text), Val(Mon.Text)), "0")
        I = ErgPos - 1
        Do
            If Trim(Recs(I).Code) <> Trim(RstRslt.Fields(133).Value) Then Exit Do
            ' Idate is read as yyyymmdd. With Monday as the first day, DayWeek runs from 0
            ' (Monday) to 6 (Sunday).
            DayWeek = Weekday(CDate(Mid(Recs(I).Idate, 7, 2) & "/" & Mid(Recs(I).Idate, 5, 2) & "/" & Mid(Recs(I).Idate, 1, 4)), FirstDayOfWeek.Monday) - 1
            ' Counts the records that share this code and date. For example, four punches give
            ' CntKin = 4, which is two in/out pairs.
            CntKin = 0 : For J = I To TotRecs
                If Trim(Recs(J).Code) <> Trim(RstRslt.Fields(133).Value) Or Recs(I).Idate <> Recs(J).Idate Then Exit For
                CntKin += 1
            Next
            ' An odd count leaves an unpaired punch, so no minutes are counted for that day (see
            ' 121).
            If CntKin Mod 2 = 0 Then
                ReDim DayHrs(CntKin \ 2 - 1)
                K = 0
                For J = I To I + CntKin - 1 Step 2
                    ' Itime is read as HHMM; consecutive records form the in and out of one pair.
                    DayHrs(K).InHr = Val(Mid(Recs(J).Itime, 1, 2)) : DayHrs(K).InMin = Val(Mid(Recs(J).Itime, 3, 2)) : _
                    DayHrs(K).OutHr = Val(Mid(Recs(J + 1).Itime, 1, 2)) : DayHrs(K).OutMin = Val(Mid(Recs(J + 1).Itime, 3, 2)) : K += 1
                Next
                Hr30 = False : For J = 0 To CntKin \ 2 - 1
                    ' When either schedule end hour exceeds 24, hours of 7 or less gain 24. In
                    ' 22:00 and out 06:00 become 22 and 30, giving 480 minutes.
                    If Oores(DayWeek, 1, 0) > 24 Or Oores(DayWeek, 3, 0) > 24 Then
                        Hr30 = True : If DayHrs(J).InHr <= 7 Then DayHrs(J).InHr += 24
                        If DayHrs(J).OutHr <= 7 Then DayHrs(J).OutHr += 24
                    End If
                    ' A reversed pair is swapped so that in always precedes out.
                    If DayHrs(J).InHr > DayHrs(J).OutHr Then Whrs = DayHrs(J) : DayHrs(J).InHr = Whrs.OutHr : _
                    DayHrs(J).InMin = Whrs.OutMin : DayHrs(J).OutHr = Whrs.InHr : DayHrs(J).OutMin = Whrs.InMin
                Next
                ' Compares the day's ddMM against the first 20 GlComp.Cargies entries, or 30 when
                ' field 147 is 1; Sundays always count as ArgDay.
                ArgDay = False : For J = 0 To 19 + IIf(RstRslt.Fields(147).Value = 1, 10, 0) Step 1
                    If Mid(Recs(I).Idate, 7, 2) & Mid(Recs(I).Idate, 5, 2) = Mid(GlComp.Cargies(J), 1, 4) Then ArgDay = True : Exit For
                Next : ArgDay = ArgDay Or DayWeek = 6
                If WorkDay(DayWeek) Then
                    Mid(EdayWrk, Val(Mid(Recs(I).Idate, 7, 2)), 1) = "1"
                    ' Minutes are accumulated only when one of characters 2 to 5 of field 129 is
                    ' "1"; the same test guards the non-workday branch at 92.
                    If Mid(RstRslt.Fields(129).Value, 2, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 3, 1) = "1" Or _
                    Mid(RstRslt.Fields(129).Value, 4, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 5, 1) = "1" Then
                        Dim FlWrgEis As Boolean = True : For J = 0 To CntKin \ 2 - 1
                            ' K = 0 and K = 2 select the schedule's two intervals: row K is the
                            ' start, row K + 1 the end, column 0 the hour, column 1 the minute.
                            For K = 0 To 2 Step 2
                                If (DayHrs(J).InHr < Oores(DayWeek, K, 0) Or (DayHrs(J).InHr >= Oores(DayWeek, K, 0) And _
                                DayHrs(J).InHr <= Oores(DayWeek, K + 1, 0))) And (DayHrs(J).OutHr > Oores(DayWeek, K + 1, 0) Or _
                                (DayHrs(J).OutHr >= Oores(DayWeek, K, 0) And DayHrs(J).OutHr <= Oores(DayWeek, K + 1, 0))) Then
                                    If FlWrgEis Then
                                        ' Only the first matching pair checks arrival. For
                                        ' example, a schedule of 08:00 with an in at 08:20 gives
                                        ' DiffTm = -20, passed on when 20 exceeds ApokTm.
                                        DiffTm = (Oores(DayWeek, K, 0) - DayHrs(J).InHr) * 60 + Oores(DayWeek, K, 1) - DayHrs(J).InMin
                                        If Math.Abs(DiffTm) > ApokTm Then CntNyxt1(Oores(DayWeek, K, 0), Oores(DayWeek, K, 1), DayHrs(J).InHr, DayHrs(J).InMin, True)
                                    End If : If Not J + 1 > CntKin \ 2 - 1 Then
                                        If DayHrs(J + 1).InHr >= Oores(DayWeek, K, 0) And DayHrs(J + 1).InHr <= Oores(DayWeek, K + 1, 0) Then
                                            ' The gap to the next pair is counted when that pair
                                            ' starts inside the same interval. For example, out
                                            ' 12:00 and in 12:30 add 30 to EapTm and DapTm.
                                            DiffTm = (DayHrs(J + 1).InHr - DayHrs(J).OutHr) * 60 + DayHrs(J + 1).InMin - DayHrs(J).OutMin
                                            EapTm += DiffTm : DapTm(Val(Mid(Recs(I).Idate, 7, 2)) - 1) += DiffTm
                                        End If
                                    Else
                                        ' For the last pair, the departure is compared with the
                                        ' interval end.
                                        DiffTm = (DayHrs(J).OutHr - Oores(DayWeek, K + 1, 0)) * 60 + DayHrs(J).OutMin - Oores(DayWeek, K + 1, 1)
                                        If Math.Abs(DiffTm) > ApokTm Then CntNyxt1(Oores(DayWeek, K + 1, 0), Oores(DayWeek, K + 1, 1), DayHrs(J).OutHr, DayHrs(J).OutMin, False)
                                    End If : FlWrgEis = False
                                End If : Next : DblHr = (Oores(DayWeek, 0, 0) <> 0 Or Oores(DayWeek, 1, 0) <> 0) And _
                                (Oores(DayWeek, 2, 0) <> 0 Or Oores(DayWeek, 3, 0) <> 0) : If (DayHrs(J).InHr < Oores(DayWeek, 0, 0) And _
                                DayHrs(J).OutHr < Oores(DayWeek, 0, 0) Or DayHrs(J).InHr > Oores(DayWeek, 1, 0) And _
                                DayHrs(J).OutHr > Oores(DayWeek, 1, 0)) And Not DblHr Or (DayHrs(J).InHr < Oores(DayWeek, 0, 0) And _
                                DayHrs(J).OutHr < Oores(DayWeek, 0, 0) Or DayHrs(J).InHr > Oores(DayWeek, 1, 0) And _
                                DayHrs(J).OutHr < Oores(DayWeek, 2, 0) Or DayHrs(J).InHr > Oores(DayWeek, 3, 0) And _
                                DayHrs(J).OutHr > Oores(DayWeek, 3, 0)) And DblHr Then
                                ' Reached only for a pair lying wholly outside the defined
                                ' intervals; DblHr chooses whether one or two intervals are
                                ' tested.
                                DiffTm = (DayHrs(J).OutHr - DayHrs(J).InHr) * 60 + DayHrs(J).OutMin - DayHrs(J).InMin
                                ' For serial suffix "50082", minutes beyond 240 per pair go to
                                ' Eyper(7) instead of Eyper(0).
                                If Strings.Right(Appl.SerialNo, 5) <> "50082" Or DiffTm <= 240 Then Eyper(0) += DiffTm _
                                Else Eyper(0) += 240 : Eyper(7) += DiffTm - 240
                                ' DiffNyxt is read right after CntNyxt2 and is split between
                                ' Eyper(4), or between Eyper(6) and Eyper(5) on ArgDay days.
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) += DiffTm : CntNyxt2(DayHrs(J).OutHr, DayHrs(J).OutMin, DayHrs(J).InHr, DayHrs(J).InMin)
                                If Not ArgDay Then
                                    Eyper(4) += DiffNyxt : Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 4) += DiffNyxt
                                Else
                                    Eyper(6) += DiffNyxt
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 6) += DiffNyxt
                                    Eyper(5) += DiffTm - DiffNyxt
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 5) += DiffTm - DiffNyxt
                                End If
                            End If : Next
                        If ArgDay Then
                            ' Oyper values are multiplied by 6 so they share the minute scale
                            ' before the final 10/6 factor. For example, 80 becomes 480 and then
                            ' 800.
                            Eyper(3) += (Oyper(DayWeek, 0) + Oyper(DayWeek, 1)) * 60 / 10
                            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 3) += (Oyper(DayWeek, 0) + Oyper(DayWeek, 1)) * 60 / 10
                            Eyper(2) += Oyper(DayWeek, 2) * 60 / 10
                            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 2) += Oyper(DayWeek, 2) * 60 / 10
                        Else
                            Eyper(1) += (Oyper(DayWeek, 0) + Oyper(DayWeek, 1)) * 60 / 10
                            Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 1) += (Oyper(DayWeek, 0) + Oyper(DayWeek, 1)) * 60 / 10
                        End If
                    End If
                Else
                    If Mid(RstRslt.Fields(129).Value, 2, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 3, 1) = "1" Or _
                    Mid(RstRslt.Fields(129).Value, 4, 1) = "1" Or Mid(RstRslt.Fields(129).Value, 5, 1) = "1" Then
                        ' On a non-workday, every pair is counted in full, with no schedule
                        ' comparison.
                        For J = 0 To CntKin \ 2 - 1
                            DiffTm = (DayHrs(J).OutHr - DayHrs(J).InHr) * 60 + DayHrs(J).OutMin - DayHrs(J).InMin
                            CntNyxt2(DayHrs(J).OutHr, DayHrs(J).OutMin, DayHrs(J).InHr, DayHrs(J).InMin)
                            If Not ArgDay Then
                                If Strings.Right(Appl.SerialNo, 5) <> "50082" Then
                                    Eyper(0) += DiffTm - DiffNyxt
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) += DiffTm - DiffNyxt
                                    Eyper(4) += DiffNyxt
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 4) += DiffNyxt
                                Else
                                    ' For suffix "50082", Eyper(7) takes at most 480 per pair and
                                    ' the rest goes to Eyper(8). For example, 600 splits into 480
                                    ' and 120, while Dyper receives all 600.
                                    Eyper(7) += IIf(DiffTm - DiffNyxt <= 480, DiffTm - DiffNyxt, 480)
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 0) += DiffTm - DiffNyxt
                                    Eyper(4) += DiffNyxt
                                    Eyper(8) += IIf(DiffTm - DiffNyxt > 480, DiffTm - DiffNyxt - 480, 0)
                                    Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 4) += DiffNyxt
                                End If
                            Else
                                Eyper(6) += DiffNyxt
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 6) += DiffNyxt
                                Eyper(5) += DiffTm - DiffNyxt
                                Dyper(Val(Mid(Recs(I).Idate, 7, 2)) - 1, 5) += DiffTm - DiffNyxt
                            End If
                        Next
                    End If
                End If
                ' DayHrs is rebuilt for each date group.
                Erase DayHrs
            Else
                ' For an odd punch count, the day is flagged only when character 9 of field 129 is
                ' "1".
                If Mid(RstRslt.Fields(129).Value, 9, 1) = "1" Then Mid(EdayWrk, Val(Mid(Recs(I).Idate, 7, 2)), 1) = "1"
            End If : I += CntKin
            If I > TotRecs Then Exit Do
        Loop : EapTm = RoundNum(EapTm * (10 / 6), 0) : For I = 0 To 8 : Eyper(I) = RoundNum(Eyper(I) * (10 / 6), 0) : Next
        For I = 0 To 30
            DapTm(I) = RoundNum(DapTm(I) * (10 / 6), 0)
            For J = 0 To 6
                Dyper(I, J) = RoundNum(Dyper(I, J) * (10 / 6), 0)
            Next
        Next

    End Sub

    Private Sub YekaBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YekaBut.Click
        ' Passes the Etos and Mon values through shared fields and PopSelected 21, then shows
        ' InterMyLog modally.
        PopSelected = 21 : EntEtos(0) = Val(Etos.Text) : EntApo = Val(Mon.Text) : InterMyLog.ShowDialog()
    End Sub

    Private Sub YekaFl_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YekaFl.CheckedChanged
        ' YekaBut is usable only while YekaFl is checked.
        YekaBut.Enabled = YekaFl.CheckState = CheckState.Checked
    End Sub

End Class
