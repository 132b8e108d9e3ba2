' Splits the hours recorded for each day over six seven-day weeks into daily overtime in two
' tiers, weekly overwork, extra hours and absence. The totals accumulate in ByRef arguments, and
' summary text is appended to Lbprog.Wlins. CalcYper walks each week day by day, then checks the
' week total against a 40-hour ceiling and against the expected hours of the week's checked days.
' When FixYper is set, it passes each overtime or overwork slice to EnhmKinYper. EnhmKinYper
' converts those slices to minutes and uses CalcHM1 to turn them into clock ranges, stored at slot
' EnhmPos of the Lbprog arrays before EnhmPos advances.
Option Strict Off
Option Explicit On
Partial Public Class KinsHmer2
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Zyper, ZyperErg, Zepipl and Zapus are only added to or subtracted from, so their starting
    ''' values carry into the results. Wdate(0) must hold the day before the first grid day, because
    ''' it is advanced before each day is examined. CalcErg is set False and the routine returns
    ''' early when overwork falls on a leave or sickness day.
    ''' </summary>
    Private Sub CalcYper(ByRef Wdate() As Date, ByRef PenthErg As Boolean, ByVal FixYper As Boolean, ByRef Zyper() As Single, ByRef Xplhres As Byte, ByRef ZyperErg As Byte, ByRef Zepipl As Single, ByRef Zapus As Single, ByRef EnhmYper() As Single, ByRef Xfull As Byte, ByRef CalcErg As Boolean, ByRef EnhmOra() As String)

        Dim I, L1, L2, Natol As Byte
        Dim CarryWeek As Boolean
        Dim J As Short
        ' WeekHour(0) is the raw week total and WeekHour(1) the total after overtime and extra
        ' hours are removed. WeekHour(2) is a copy of WeekHour(1) adjusted for absence and extra
        ' hours in the weeks starting at day 22 or later.
        Dim WeekHour(2) As Single
        ' Wyper(0) is the week's overwork still to be placed on days, and Wyper(1) is the slice
        ' placed on the current day. The array reaches EnhmKinYper as EnhmYperErg.
        Dim Wyper(1) As Single

        I = 0
        WeekHour(0) = 0
        WeekHour(1) = 0
        WeekHour(2) = 0
        Natol = 0
        Const Alfa As Byte = 1
        ' L1 takes the values 1, 8, 15, 22, 29 and 36. A week's days are indexes L1-1 to L1+5,
        ' giving 42 days in all.
        For L1 = Alfa To 42 Step 7
            L2 = 0
            ' Sums the CheckState values of the week's seven day boxes: a checked box adds 1 and
            ' an indeterminate box adds 2.
            Natol = Xhmer(L1 - 1).CheckState + Xhmer(L1).CheckState + Xhmer(L1 + 1).CheckState + Xhmer(L1 + 2).CheckState + Xhmer(L1 + 3).CheckState + Xhmer(L1 + 4).CheckState + Xhmer(L1 + 5).CheckState
            ' Applies only to the first week, when the computed date is not a Monday and
            ' WlstWeekHours(0) is nonzero. The week then continues one whose hours were stored
            ' scaled by 10000; the matching value is written at the end of the loop.
            If L1 = 1 And Weekday(Date.FromOADate(Wdate(0).ToOADate + DatPos + 1), FirstDayOfWeek.Monday) <> 1 And Lbprog.WlstWeekHours(0) <> 0 And KinDt.IypalOrom.SelectedIndex <> 2 Then
                WeekHour(0) = Lbprog.WlstWeekHours(0) / 10000
                CarryWeek = True
                For J = L1 To L1 + 6
                    If Xhmer(J - 1).Enabled Then WeekHour(0) = WeekHour(0) + Xhours(J - 1, 0)
                Next
                ' Expected hours count at most 5 days when PenthErg is set. For example, Natol 6
                ' and Wmo 8 give 40, so a carried total of 36 sets LstWeekDiff to 4.
                If WeekHour(0) < IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo Then LstWeekDiff = IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo - WeekHour(0)
            Else
                CarryWeek = False
                WeekHour(0) = Xhours(L1 - 1, 0) + Xhours(L1, 0) + Xhours(L1 + 1, 0) + Xhours(L1 + 2, 0) + Xhours(L1 + 3, 0) + Xhours(L1 + 4, 0) + Xhours(L1 + 5, 0)
            End If
            WeekHour(1) = WeekHour(0)
            For J = L1 To L1 + 6
                ' Advanced before the check so that Wdate(0) holds the current day when it is
                ' written to Wlins or Lbprog.Wday.
                Wdate(0) = Date.FromOADate(Wdate(0).ToOADate + 1)
                ' The daily limit is 9 hours with PenthErg and 8 otherwise; only hours above it
                ' count as overtime.
                If Xhours(J - 1, 0) > IIf(PenthErg, 9, 8) Then
                    ' Up to two excess hours go to tier one (Zyper(0), Xhours column 4) and the
                    ' rest to tier two (Zyper(1), column 5). For example, 12 hours against a limit
                    ' of 8 splits as 2 and 2. The per-day columns are filled even for disabled
                    ' days.
                    If (Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)) <= 2 Then
                        If Xhmer(J - 1).Enabled Then Zyper(0) = Zyper(0) + Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        EnhmYper(0) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        Xhours(J - 1, 4) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8)
                        EnhmYper(1) = 0
                        Xhours(J - 1, 5) = 0
                    Else
                        If Xhmer(J - 1).Enabled Then
                            Zyper(0) = Zyper(0) + 2
                            EnhmYper(0) = 2
                        End If
                        Xhours(J - 1, 4) = 2
                        If Xhmer(J - 1).Enabled Then Zyper(1) = Zyper(1) + Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                        EnhmYper(1) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                        Xhours(J - 1, 5) = Xhours(J - 1, 0) - IIf(PenthErg, 9, 8) - 2
                    End If
                    If Xhmer(J - 1).Enabled Then
                        If L1 <= 30 Then Lbprog.Wlins(I) = Lbprog.Wlins(I) & Format(Wdate(0), "dd/MM/yyyy") & " Υπερωρία : " & Format(Xhours(J - 1, 0) - IIf(PenthErg, 9, 8), "##0.00")
                        I = I + 1
                        ' Clock ranges are recorded only when FixYper is set and the day has
                        ' overtime in either tier.
                        If FixYper And Xhours(J - 1, 4) + Xhours(J - 1, 5) <> 0 Then EnhmKinYper(EnhmYper, EnhmOra, Wdate, J, Wyper)
                    End If
                    ' In a carried week, disabled days were left out of WeekHour(0), so their
                    ' overtime is not subtracted here.
                    If Xhmer(J - 1).Enabled Or Not CarryWeek Then WeekHour(1) = WeekHour(1) - (Xhours(J - 1, 0) - IIf(PenthErg, 9, 8))
                End If
            Next J
            ' For week one, the overtime just counted is added to the shortfall carried in
            ' LstWeekDiff.
            If L1 = 1 Then LstWeekDiff = LstWeekDiff + Zyper(0) + Zyper(1)
            ' With both flags at 1, days worked beyond the number of scheduled days become extra
            ' hours. For example, with 5 days scheduled and 6 worked, the first worked day that
            ' has no Lbprog.Whours moves its hours to Zepipl and lowers Natol and Xdays(0) by one.
            If Xplhres = 1 And Xfull = 1 And KinDt.IypalOrom.SelectedIndex <> 2 Then
                Dim APahr(1) As Byte
                APahr(0) = 0
                APahr(1) = 0
                For J = L1 To L1 + 6
                    If Lbprog.Whours(J - 1) <> 0 Then APahr(0) = APahr(0) + 1
                    If Xhours(J - 1, 0) <> 0 Then APahr(1) = APahr(1) + 1
                Next
                If APahr(0) < APahr(1) Then
                    ' L2 keeps the count of surplus days. A nonzero L2 later limits overwork
                    ' placement to scheduled days.
                    L2 = APahr(1) - APahr(0)
                    For J = L1 To L1 + 6
                        If Lbprog.Whours(J - 1) = 0 And Xhours(J - 1, 0) <> 0 Then
                            Zepipl = Zepipl + Xhours(J - 1, 0)
                            WeekHour(1) = WeekHour(1) - Xhours(J - 1, 0)
                            Natol = Natol - 1
                            Xdays(0) = Xdays(0) - 1
                            If L1 <= 30 Then Lbprog.Wlins(I) = Lbprog.Wlins(I) & "Επιπλεον Ωρες Εβδ. " & Int(L1 / 7) + 1 & ": " & Format(Xhours(J - 1, 0), "##0.00")
                            I = I + 1
                            APahr(1) = APahr(1) - 1
                            If APahr(0) = APahr(1) Then Exit For
                        End If
                    Next J
                End If
            End If

            ' Week hours above 40 count as overwork, capped at 5 with PenthErg and 8 otherwise.
            ' For example, 47 hours with PenthErg gives 5, and the other 2 leave the week when
            ' WeekHour(1) is reset to 40.
            If WeekHour(1) > 40 Then
                ZyperErg = ZyperErg + IIf(PenthErg, IIf(WeekHour(1) - 40 > 5, 5, WeekHour(1) - 40), IIf(WeekHour(1) - 40 > 8, 8, WeekHour(1) - 40))
                Wyper(0) = IIf(PenthErg, IIf(WeekHour(1) - 40 > 5, 5, WeekHour(1) - 40), IIf(WeekHour(1) - 40 > 8, 8, WeekHour(1) - 40))
                If L1 <= 30 Then Lbprog.Wlins(I) = Lbprog.Wlins(I) & "Υπερεργασια Εβδ. " & Int(L1 / 7) + 1 & ": " & Format(IIf(PenthErg, IIf(WeekHour(1) - 40 > 5, 5, WeekHour(1) - 40), IIf(WeekHour(1) - 40 > 8, 8, WeekHour(1) - 40)), "##0.00")
                I = I + 1
                If FixYper Then
                    ' Wdate(0) now holds the week's last day, so Wdate(1) starts there and steps
                    ' back one day for each J.
                    Wdate(1) = Wdate(0)
                    For J = L1 + 6 To L1 Step -1
                        ' Walks backwards from the last day. A day qualifies when it is checked,
                        ' enabled and worked longer than its schedule plus its overtime.
                        If (Lbprog.Whours(J - 1) <> 0 Or L2 = 0) And Xhmer(J - 1).CheckState = CheckState.Checked And Xhmer(J - 1).Enabled And Lbprog.Whours(J - 1) < Xhours(J - 1, 0) - Xhours(J - 1, 4) - Xhours(J - 1, 5) Then
                            Wyper(1) = Xhours(J - 1, 0) - Lbprog.Whours(J - 1) - Xhours(J - 1, 4) - Xhours(J - 1, 5)
                            If Wyper(1) < 0 Then Wyper(1) = 0
                            ' The day's surplus is reduced by Xmo when it is at least Xmo, then
                            ' capped at 1 hour. Rounding to 6 places keeps float noise out of the
                            ' comparison.
                            If Math.Round(Wyper(1), 6) >= Math.Round(CDbl(Xmo.Text), 6) Then Wyper(1) = Wyper(1) - Xmo.Text
                            If Wyper(1) > 1 Then Wyper(1) = 1
                            ' Takes the slice out of the remaining overwork. If less remains than
                            ' the slice, the slice shrinks to the remainder and the remainder
                            ' becomes zero.
                            If Wyper(0) >= Wyper(1) Then
                                Wyper(0) = Wyper(0) - Wyper(1)
                            Else
                                Wyper(1) = Wyper(0)
                                Wyper(0) = 0
                            End If
                            If Wyper(1) <> 0 Then
                                If Xadia(J - 1).CheckState = CheckState.Checked Or Xasth(J - 1).CheckState = CheckState.Checked Then
                                    MsgBox("Υπάρχει υπερεργασία σε ημέρα άδειας ή ασθένειας. (" & Format(Wdate(1), "dd/MM/yyyy") & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                                    CalcErg = False
                                    Exit Sub
                                End If
                                EnhmKinYper(EnhmYper, EnhmOra, Wdate, J, Wyper)
                            End If
                            If Wyper(0) = 0 Then
                                Exit For
                            End If
                        End If
                        Wdate(1) = Date.FromOADate(Wdate(1).ToOADate - 1)
                    Next J
                    ' Overwork that found no qualifying day moves from ZyperErg to Zepipl.
                    If Wyper(0) > 0 Then
                        ZyperErg = ZyperErg - Wyper(0)
                        Zepipl = Zepipl + Wyper(0)
                    End If
                End If
                WeekHour(1) = 40
            End If

            WeekHour(2) = WeekHour(1)
            ' Absence is the shortfall below expected hours. Week one then subtracts LstWeekDiff,
            ' which can leave Zapus negative until the clamp after the loop.
            If WeekHour(1) < IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo And KinDt.IypalOrom.SelectedIndex <> 2 Then
                Zapus = Zapus + IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo - WeekHour(1)
                If L1 = 1 Then Zapus = Zapus - LstWeekDiff
                If L1 >= 22 Then WeekHour(2) = WeekHour(2) + IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo - WeekHour(1)
                If L1 <= 30 Then Lbprog.Wlins(I) = Lbprog.Wlins(I) & "Απουσία Εβδ. " & Int(L1 / 7) + 1 & ": " & Format(IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo - WeekHour(1), "##0.00")
                I = I + 1
            End If

            ' Runs only when the surplus-day handling above did not; hours above Natol × Wmo count
            ' as extra, with no 5-day cap.
            If Xplhres = 0 Or Xfull = 0 Then
                If WeekHour(1) > Natol * Lbprog.Wmo Then
                    Zepipl = Zepipl + WeekHour(1) - (Natol * Lbprog.Wmo)
                    If L1 = 1 Then
                        Zepipl = Zepipl - LstWeekDiff
                        If Zepipl < 0 Then Zepipl = 0
                    End If
                    If Zepipl <> 0 Then
                        If L1 <= 30 Then Lbprog.Wlins(I) = Lbprog.Wlins(I) & "Επιπλεον Ωρες Εβδ. " & Int(L1 / 7) + 1 & ": " & Format(WeekHour(1) - (Natol * Lbprog.Wmo), "##0.00")
                        I = I + 1
                    End If
                    If L1 >= 22 Then WeekHour(2) = WeekHour(2) - (WeekHour(1) - (Natol * Lbprog.Wmo))
                End If
            End If
            ' Each qualifying week from day 22 on overwrites WlstWeekHours(1), so the last one
            ' wins. It stores expected hours × 10000 only when Xdays(0) + Xdays(1) reaches 25
            ' (index 1) or 27 (otherwise), and 0 if not.
            If L1 >= 22 And KinDt.IypalOrom.SelectedIndex <> 2 And (Xhmer(L1 - 1).Enabled Or Xhmer(L1).Enabled Or Xhmer(L1 + 1).Enabled Or Xhmer(L1 + 2).Enabled Or Xhmer(L1 + 3).Enabled Or Xhmer(L1 + 4).Enabled Or Xhmer(L1 + 5).Enabled) Then
                For J = L1 To L1 + 6
                    ' Checked but disabled days are dropped from the expected day count.
                    If Not Xhmer(J - 1).Enabled And Xhmer(J - 1).CheckState = CheckState.Checked Then Natol = Natol - 1
                Next J
                If (KinDt.IypalOrom.SelectedIndex = 1 And Xdays(0) + Xdays(1) >= 25) Or (KinDt.IypalOrom.SelectedIndex <> 1 And Xdays(0) + Xdays(1) >= 27) Then
                    Lbprog.WlstWeekHours(1) = IIf(PenthErg And Natol > 5, 5, Natol) * Lbprog.Wmo * 10000
                Else
                    Lbprog.WlstWeekHours(1) = 0
                End If
            End If
        Next L1
        ' Removes any negative result left by the LstWeekDiff subtraction.
        If Zapus < 0 Then Zapus = 0
    End Sub

    ''' <summary>
    ''' Amounts arrive in hours and are converted to minutes; CalcHM1 zeroes each amount it uses.
    ''' EnhmOra(0) and EnhmOra(1) start from the day's Xora2 and Xora4 texts and move earlier as
    ''' slices are cut from them. Each call uses one EnhmPos slot.
    ''' </summary>
    Private Sub EnhmKinYper(ByRef EnhmYper() As Single, ByRef EnhmOra() As String, ByRef Wdate() As Date, ByRef J As Short, ByRef EnhmYperErg() As Single)
        Lbprog.WopenWin = True
        EnhmOra(0) = Xora2(J - 1).Text
        EnhmOra(1) = Xora4(J - 1).Text

        Dim L1, L2, M, H As Byte

        ' Tier-two minutes are cut from the end time without being recorded, so the tier-one range
        ' ends where tier two begins. For example, an end of "20:00" with 1 hour of tier two
        ' becomes "19:00".
        If EnhmYper(1) <> 0 Then
            EnhmYper(1) = Math.Round(EnhmYper(1) * 60, 0)
            If Trim(EnhmOra(1)) <> "" Then
                L1 = 1 : L2 = 1
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                ' Pads to two digits: H 7 and M 5 give "07:05".
                EnhmOra(1) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If
            ' Used only when EnhmOra(1) is blank, since CalcHM1 zeroes EnhmYper(1) once it is
            ' consumed.
            If Trim(EnhmOra(0)) <> "" And EnhmYper(1) <> 0 Then
                L1 = 0 : L2 = 1
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                EnhmOra(0) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
            End If
        End If

        ' Type 3 is set on every call, even when no range is recorded.
        Lbprog.Wtypes(EnhmPos) = 3
        If Math.Round(EnhmYper(0) * 60, 0) > 0 Then
            Lbprog.Wday(EnhmPos) = DateAndTime.Day(Wdate(0))
            EnhmYper(0) = Math.Round(EnhmYper(0) * 60, 0)
            ' The range runs from the end time minus the tier-one minutes up to the end time. If
            ' the new start equals Xora3, EnhmOra(1) is cleared so that later cuts use EnhmOra(0).
            If Trim(EnhmOra(1)) <> "" Then
                Lbprog.Wyeos(EnhmPos) = EnhmOra(1)
                L1 = 1 : L2 = 0
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                Lbprog.Wyapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                If Xora3(J - 1).Text = Lbprog.Wyapo(EnhmPos) Then EnhmOra(1) = "" Else EnhmOra(1) = Lbprog.Wyapo(EnhmPos)
            End If
            If Trim(EnhmOra(0)) <> "" And EnhmYper(0) <> 0 Then
                Lbprog.Wyeos(EnhmPos) = EnhmOra(0)
                L1 = 0 : L2 = 0
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                Lbprog.Wyapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                EnhmOra(0) = Lbprog.Wyapo(EnhmPos)
            End If
            ' CalcHM1 can return hour 24, which is stored as "00".
            If Microsoft.VisualBasic.Left(Lbprog.Wyapo(EnhmPos), 2) = "24" Then Mid(Lbprog.Wyapo(EnhmPos), 1, 2) = "00"
            If Microsoft.VisualBasic.Left(Lbprog.Wyeos(EnhmPos), 2) = "24" Then Mid(Lbprog.Wyeos(EnhmPos), 1, 2) = "00"
        End If

        ' The overwork slice is dated Wdate(1) and stored in the Wo fields, cut back from the
        ' current end time the same way.
        If Math.Round(EnhmYperErg(1) * 60, 0) > 0 Then
            Lbprog.Wday(EnhmPos) = DateAndTime.Day(Wdate(1))
            EnhmYperErg(1) = Math.Round(EnhmYperErg(1) * 60, 0)
            If Trim(EnhmOra(1)) <> "" Then
                ' CalcHM2 is called only if the day had overtime in either tier.
                If Xhours(J - 1, 4) + Xhours(J - 1, 5) <> 0 Then CalcHM2(EnhmOra, J, L1, M, H)
                Lbprog.Woeos(EnhmPos) = EnhmOra(1)
                L1 = 1 : L2 = 0
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                Lbprog.Woapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                If Xora3(J - 1).Text = Lbprog.Woapo(EnhmPos) Then EnhmOra(1) = "" Else EnhmOra(1) = Lbprog.Woapo(EnhmPos)
            End If
            If Trim(EnhmOra(0)) <> "" And EnhmYperErg(1) <> 0 Then
                If Xhours(J - 1, 4) <> 0 Then CalcHM2(EnhmOra, J, L1, M, H)
                Lbprog.Woeos(EnhmPos) = EnhmOra(0)
                L1 = 0 : L2 = 0
                CalcHM1(EnhmYper, EnhmOra, L1, L2, EnhmYperErg, M, H)
                Lbprog.Woapo(EnhmPos) = New String("0", 2 - Len(CStr(H))) & H & ":" & New String("0", 2 - Len(CStr(M))) & M
                EnhmOra(0) = Lbprog.Woapo(EnhmPos)
            End If
            If Microsoft.VisualBasic.Left(Lbprog.Woapo(EnhmPos), 2) = "24" Then Mid(Lbprog.Woapo(EnhmPos), 1, 2) = "00"
            If Microsoft.VisualBasic.Left(Lbprog.Woeos(EnhmPos), 2) = "24" Then Mid(Lbprog.Woeos(EnhmPos), 1, 2) = "00"
        End If
        ' Advances even when nothing was recorded, so each call takes a slot.
        EnhmPos = EnhmPos + 1
    End Sub

    Private Sub CalcHM1(ByRef EnhmYper() As Single, ByRef EnhmOra() As String, ByRef L1 As Byte, ByRef L2 As Byte, ByRef EnhmYperErg() As Single, ByRef M As Byte, ByRef H As Byte)
        ' Expects "HH:MM" text. Hour "00" is read as 24 so that subtracting from midnight stays
        ' positive; for example, "00:30" becomes 1470 minutes.
        Dim Diaf As Short = IIf(Val(Mid(EnhmOra(L1), 1, 2)) = 0, 24, Val(Mid(EnhmOra(L1), 1, 2))) * 60 + Val(Mid(EnhmOra(L1), 4, 2))

        ' Subtracts EnhmYper(L2) when it is nonzero, and otherwise EnhmYperErg(1). Whichever
        ' amount is used is zeroed so that it is not subtracted twice.
        If EnhmYper(L2) <> 0 Then
            Diaf = Diaf - EnhmYper(L2)
            EnhmYper(L2) = 0
        Else
            Diaf = Diaf - EnhmYperErg(1)
            EnhmYperErg(1) = 0
        End If
        ' Wraps into the previous day: "01:00" minus 90 minutes gives -30, then 1410, which is
        ' 23:30.
        If Diaf < 0 Then Diaf = 1440 + Diaf
        ' Results of 1440 or more give H = 24, which the callers rewrite as "00".
        H = Int(Diaf / 60)
        M = Diaf Mod 60
    End Sub

End Class
