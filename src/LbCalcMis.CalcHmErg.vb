' Computes, for one employee record, the month's paid-day count in Kin.Khmeres, the hour total in
' Kin.Khour when IypalOrom is 2, and the banded hour totals Khours(5) to Khours(7). A first pass
' turns each weekday's two start/end time pairs in Kin.Iores into tenths of an hour per clock
' band. A second pass walks the calendar days of Kin.Kmonth, counts flagged, unflagged and
' scheduled days, and spreads the banded hours by listed date, the day before one, and weekday.
' The day counts then feed branch-specific formulas capped at 25000 or 27000. KdtAsth deductions
' are then applied before CalcHmAsf runs on the result.
Option Strict Off
Option Explicit On

Partial Module LbCalcMis


    ''' <summary>
    ''' Overwrites Kin.Ipenth and Kin.Khmeres on every call, and Khour only for IypalOrom 2. KdtAsth
    ''' entries are rounded in place, and KdtAsth(0) may be lowered when Khmeres goes negative.
    ''' </summary>
    Public Sub CalcHmErg(ByRef Kin As Lbprog.Kinrec)
        Dim Eime As Byte, j As Byte, s As Byte, ss As Byte
        Dim FirstMerCount As Short, MerCount As Byte
        Dim wHrArx As Short, mHrArx As Short, wHrTel As Short, mHrTel As Short
        Dim dummy As Single, DAYS As Short, daysPaid As Short, extraDays As Short

        ' dial and dialstatus are indexed by weekday (0 Monday to 6 Sunday) and filled by
        ' FixDialTime. dial is taken off HOURS directly and divided by 10 before it leaves
        ' whole-hour Khour, so it is in tenths of an hour.
        Dim dial(6) As Single, dialstatus(6) As Boolean
        ' HOURS(weekday, band) is in tenths of an hour. Band 0 is 22:00 to midnight, and band 1 is
        ' midnight to 06:00 or time before 06:00 for early starts. Band 2 is after 06:00 next day
        ' or after 06:00 for early starts. Band 3 is what remains of the shift.
        Dim HOURS(6, 3) As Single
        ' hmerol(weekday) stays True unless a shift that day crosses midnight or the second shift
        ' starts in hour 0; the allocation below splits bands differently for such days.
        Dim hmerol(6) As Boolean

        On Error GoTo L0

        ' Ipenth needs Iplhres = 1 plus either Ifull = 1 with at most five days from Ergasimes, or
        ' Ifull = 0 with Iweek of 3 or more, and is never set for IypalOrom 2. It selects the
        ' 1200-per-day formulas and the 1.2 rounding below.
        Kin.Ipenth = ((Kin.Ifull = 1 And Kin.Iplhres = 1 And Lbprog.Ergasimes(Kin) <= 5) Or (Kin.Ifull = 0 And Kin.Iplhres = 1 And Kin.Iweek >= 3)) And Kin.IypalOrom <> 2

        FirstMerCount = 0 : DAYS = 0 : extraDays = 0 : daysPaid = 0
        Kin.Khmeres = 0

        ' Khour is only accumulated for IypalOrom 2, so it is cleared only in that case before the
        ' day loop adds to it.
        If Kin.IypalOrom = 2 Then Kin.Khour = 0
        ' Cleared under a looser guard than the one that fills them, which also needs Kapod = 0,
        ' so with Kapod set these totals end at zero.
        If Kin.IypalOrom <= 2 And Kin.IyperCalc = 1 Then
            Kin.Khours(5) = 0
            Kin.Khours(6) = 0
            Kin.Khours(7) = 0
        End If

        Dim d As Date
        Dim DiffDays As Boolean


        ' Must run before the weekday pass, which reads dial and dialstatus for every weekday.
        FixDialTime(Kin, dial, dialstatus)

        s = 0
        Do
            HOURS(CInt(s), 0) = 0
            HOURS(CInt(s), 1) = 0
            HOURS(CInt(s), 2) = 0
            HOURS(CInt(s), 3) = 0
            ' Reset per weekday; when the guard below is false all bands stay 0 and hmerol True,
            ' so the day loop adds nothing from them.
            hmerol(CInt(s)) = True
            If Kin.IypalOrom <= 2 And Kin.IyperCalc = 1 And Kin.Kapod = 0 Then
                j = 0

                Do
                    ' j takes 0 then 2, pairing Iores columns 0-1 and 2-3 as two shifts that count
                    ' only when both strings are non-blank. The hour is read from characters 1-2
                    ' and the minutes from 4-5.
                    If Trim(Kin.Iores(CInt(s), CInt(j))) <> "" And Trim(Kin.Iores(CInt(s), CInt(j + 1))) <> "" Then
                        wHrArx = Val(Mid(Kin.Iores(CInt(s), CInt(j)), 1, 2))
                        mHrArx = Val(Mid(Kin.Iores(CInt(s), CInt(j)), 4, 2))
                        wHrTel = Val(Mid(Kin.Iores(CInt(s), CInt(j + 1)), 1, 2))
                        mHrTel = Val(Mid(Kin.Iores(CInt(s), CInt(j + 1)), 4, 2))

                        If wHrArx > wHrTel Or (j = 2 And wHrArx = 0) Then
                            hmerol(CInt(s)) = False
                        End If

                        ' A shift ending on an earlier hour is taken to run past midnight; adding
                        ' 24 puts next-day hours at 24 and up, so the limits 22, 24 and 30 (06:00
                        ' next day) compare directly.
                        If wHrArx > wHrTel Then wHrTel = wHrTel + 24

                        ' Example: 20:00-02:30 gives wHrArx 20, wHrTel 26, mHrTel 30. This adds 20
                        ' to band 0, the next block adds 25 to band 1, and the total adds 65. With
                        ' dial 0, band 3 keeps 20 (20:00-22:00).
                        If wHrTel >= 22 Then
                            'NORNETO 8-22 wres
                            If wHrTel < 24 Then
                                If wHrArx >= 22 Then
                                    'ΜΙΣΘΟΣ 8
                                    HOURS(CInt(s), 0) = HOURS(CInt(s), 0) + (wHrTel - wHrArx - (mHrArx / 60)) * 10
                                Else
                                    'ΜΙΣΘΟΣ 8
                                    HOURS(CInt(s), 0) = HOURS(CInt(s), 0) + (wHrTel - 22) * 10
                                End If
                                ' End minutes are added here for ends in hours 22-23, while start
                                ' minutes are taken off only when the start is also at or after
                                ' 22.
                                HOURS(CInt(s), 0) = HOURS(CInt(s), 0) + (mHrTel / 60) * 10
                            Else
                                If wHrArx >= 22 Then
                                    'ΜΙΣΘΟΣ 8
                                    HOURS(CInt(s), 0) = HOURS(CInt(s), 0) + (24 - wHrArx - (mHrArx / 60)) * 10
                                Else
                                    'ΜΙΣΘΟΣ 8
                                    HOURS(CInt(s), 0) = HOURS(CInt(s), 0) + 20
                                End If
                                ' An end in hour 24 puts its minutes into band 1; ends beyond 24
                                ' are handled by the next block.
                                If wHrTel = 24 Then
                                    'ΜΙΣΘΟΣ 10
                                    HOURS(CInt(s), 1) = HOURS(CInt(s), 1) + (mHrTel / 60) * 10
                                End If
                            End If
                        End If

                        If wHrTel > 24 Then
                            ' Band 1 gets at most 60 tenths from this block (00:00-06:00);
                            ' anything past hour 30 goes to band 2.
                            If wHrTel < 30 Then
                                'ΜΙΣΘΟΣ 10
                                HOURS(CInt(s), 1) = HOURS(CInt(s), 1) + ((wHrTel - 24) + (mHrTel / 60)) * 10
                            Else
                                'ΜΙΣΘΟΣ 10
                                HOURS(CInt(s), 1) = HOURS(CInt(s), 1) + 60
                                'ΜΙΣΘΟΣ Υ»20
                                HOURS(CInt(s), 2) = HOURS(CInt(s), 2) + ((wHrTel - 30) + (mHrTel / 60)) * 10
                            End If
                        End If

                        ' For starts at or before 06:00, time before 06:00 goes to band 1 and time
                        ' after it to band 2. Example: 05:00-14:00 adds 10 to band 1 and 80 to
                        ' band 2, leaving band 3 at 0.
                        If wHrArx <= 6 Then
                            If wHrTel >= 6 Then
                                'ΜΙΣΘΟΣ 10
                                HOURS(CInt(s), 1) = HOURS(CInt(s), 1) + (6 - wHrArx) * 10
                                'ΜΙΣΘΟΣ Υ»20
                                HOURS(CInt(s), 2) = HOURS(CInt(s), 2) + ((wHrTel - 6) + (mHrTel / 60)) * 10
                            Else
                                'ΜΙΣΘΟΣ 10
                                HOURS(CInt(s), 1) = HOURS(CInt(s), 1) + ((wHrTel - wHrArx) + (mHrTel / 60)) * 10
                            End If
                            ' Start minutes come off band 1 only, and only when it already holds
                            ' time, so a 05:30 start trims half an hour from the pre-06:00 part.
                            If HOURS(CInt(s), 1) > 0 Then
                                HOURS(CInt(s), 1) = HOURS(CInt(s), 1) - (mHrArx / 60) * 10
                            End If
                        End If
                        'ΣΥΝΟΛΙΚΕΣ ΩΡΕΣ
                        HOURS(CInt(s), 3) = HOURS(CInt(s), 3) + ((wHrTel - wHrArx) + ((mHrTel - mHrArx) / 60)) * 10
                    End If
                    j = j + 2
                Loop Until j > 2

                ' The weekday's dial time comes off the highest non-empty band: band 2 always,
                ' band 1 or band 0 only when dialstatus is True.
                If HOURS(CInt(s), 2) <> 0 Then
                    HOURS(CInt(s), 2) = HOURS(CInt(s), 2) - dial(CInt(s))
                ElseIf HOURS(CInt(s), 1) <> 0 Then
                    HOURS(CInt(s), 1) = HOURS(CInt(s), 1) - IIf(dialstatus(CInt(s)), dial(CInt(s)), 0)
                ElseIf HOURS(CInt(s), 0) <> 0 Then
                    HOURS(CInt(s), 0) = HOURS(CInt(s), 0) - IIf(dialstatus(CInt(s)), dial(CInt(s)), 0)
                End If
                ' Band 3 becomes total minus the three bands minus dial, whatever dialstatus is,
                ' and is floored at 0.
                HOURS(CInt(s), 3) = HOURS(CInt(s), 3) - HOURS(CInt(s), 0) - HOURS(CInt(s), 1) - HOURS(CInt(s), 2) - dial(CInt(s))
                If HOURS(CInt(s), 3) < 0 Then HOURS(CInt(s), 3) = 0

            End If
            s = s + 1
        Loop Until s > 6

        ' Option Strict Off lets the string convert implicitly to a Date, which depends on the
        ' current culture reading it as day/month/year.
        d = "01/" & CStr(Kin.Kmonth) & "/" & CStr(Kin.Ketos)

        s = 0
        Do
            ' Weekday with vbMonday gives 1 for Monday to 7 for Sunday, so Eime is 0-6 and indexes
            ' the Iores, HOURS, dial and hmerol rows for this date.
            Eime = Weekday(d, vbMonday) - 1
            ' Khmerol(s) flags day s+1. A flagged day counts in DAYS if its weekday has a complete
            ' pair (And binds tighter than Or here), else in daysPaid. An unflagged day with a
            ' complete pair counts in extraDays.
            If Kin.Khmerol(CInt(s)) = 1 Then
                If Trim(Kin.Iores(Eime, 0)) <> "" And Trim(Kin.Iores(Eime, 1)) <> "" Or Trim(Kin.Iores(Eime, 2)) <> "" And Trim(Kin.Iores(Eime, 3)) <> "" Then
                    'ΩΡΕΣ ΤΟ ΜΗΝΑ
                    'καταγεγραμμενες days paid (στο φυλλο ωρες του)
                    DAYS = DAYS + 1
                    If Kin.IypalOrom = 2 Then
                        If Trim(Kin.Iores(Eime, 0)) <> "" And Trim(Kin.Iores(Eime, 1)) <> "" Then
                            wHrArx = Val(Mid(Kin.Iores(Eime, 0), 1, 2))
                            mHrArx = Val(Mid(Kin.Iores(Eime, 0), 4, 2))
                            wHrTel = Val(Mid(Kin.Iores(Eime, 1), 1, 2))
                            mHrTel = Val(Mid(Kin.Iores(Eime, 1), 4, 2))
                            If wHrArx > wHrTel Then wHrTel = wHrTel + 24
                            ' With I45 = 0 the exact span less dial/10 hours is added in
                            ' thousandths of an hour. Otherwise the span is cut to whole hours
                            ' plus one, so 7:30 counts as 8 and an exact 8:00 as 9.
                            If Kin.I45 = 0 Then
                                Kin.Khour = Kin.Khour + (((wHrTel - wHrArx) + ((mHrTel - mHrArx) / 60)) - (dial(CInt(Eime)) / 10)) * 1000
                            Else
                                Kin.Khour = Kin.Khour + (Int((wHrTel - wHrArx) + (mHrTel - mHrArx) / 60) + 1) * 1000
                            End If
                        End If

                        If Trim(Kin.Iores(Eime, 2)) <> "" And Trim(Kin.Iores(Eime, 3)) <> "" Then
                            wHrArx = Val(Mid(Kin.Iores(Eime, 2), 1, 2))
                            mHrArx = Val(Mid(Kin.Iores(Eime, 2), 4, 2))
                            wHrTel = Val(Mid(Kin.Iores(Eime, 3), 1, 2))
                            mHrTel = Val(Mid(Kin.Iores(Eime, 3), 4, 2))
                            If wHrArx > wHrTel Then wHrTel = wHrTel + 24
                            If Kin.I45 = 0 Then
                                Kin.Khour = Kin.Khour + (((wHrTel - wHrArx) + ((mHrTel - mHrArx) / 60)) * 1000)
                                ' dial in tenths times 100 equals hours times 1000, so dial comes
                                ' off the second shift only when no first shift took it.
                                If Trim(Kin.Iores(Eime, 0)) = "" And Trim(Kin.Iores(Eime, 1)) = "" Then
                                    Kin.Khour = Kin.Khour - dial(CInt(Eime)) * 100
                                End If
                            Else
                                Kin.Khour = Kin.Khour + (Int((wHrTel - wHrArx) + (mHrTel - mHrArx) / 60) + 1) * 1000
                            End If
                        End If

                    End If
                Else
                    'days paid (προβλημα με την εγγραφη του stoixeiou)
                    daysPaid = daysPaid + 1
                End If

                ' One day is 1000 here; this running value survives only where the formulas after
                ' the loop do not reassign Khmeres.
                Kin.Khmeres = Kin.Khmeres + 1000

                If Kin.IypalOrom <= 2 And Kin.IyperCalc = 1 And Kin.Kapod = 0 Then
                    DiffDays = False
                    j = 0
                    Do
                        ' KasthDt holds six from/to pairs whose first two characters are days of
                        ' the month. A day inside any pair (inclusive, non-zero start) sets
                        ' DiffDays and gets no banded hours.
                        If DateAndTime.Day(d) >= Val(Mid(Kin.KasthDt((j * 2)), 1, 2)) And Val(Mid(Kin.KasthDt((j * 2)), 1, 2)) <> 0 And DateAndTime.Day(d) <= Val(Mid(Kin.KasthDt((j * 2 + 1)), 1, 2)) Then DiffDays = True
                        j = j + 1
                    Loop Until j > 5


                    If Not DiffDays Then


                        ' A local declared inside a loop keeps its value across iterations in VB,
                        ' so flag must be reset explicitly for each day.
                        Dim flag As Boolean, lastcar As Byte
                        flag = False
                        ' Cargies entries 0-19 are scanned, or 0-29 when Idaskal is 1, and each
                        ' entry's first four characters are compared with the date as ddMM.
                        lastcar = 19 + IIf(Kin.Idaskal = 1, 10, 0)
                        j = 0
                        Do While j <= lastcar
                            'ime tk den jeperna ektos meta to proto status apeateya
                            If Format(d, "ddMM") = Mid(Lbprog.GlComp.Cargies(CInt(j)), 1, 4) Then
                                ' A matching date marks the day as handled even when IwrkArg is
                                ' not 1, so the rules below are skipped for it.
                                flag = True

                                If Kin.IwrkArg = 1 Then
                                    ' A midnight-crossing day sends band 1 to Khours(5), bands 2
                                    ' and 3 to Khours(6), and band 0 to Khours(7). Times 10, so
                                    ' Khours hold hours times 100.
                                    If hmerol(CInt(Eime)) = False Then
                                        Kin.Khours(5) = Kin.Khours(5) + HOURS(CInt(Eime), 1) * 10
                                        Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + HOURS(CInt(Eime), 3)) * 10
                                        Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 0) * 10

                                        Dim lastcar1 As Byte
                                        lastcar1 = 19 + IIf(Kin.Idaskal = 1, 10, 0)
                                        ss = 0
                                        Do While ss <= lastcar1
                                            ' Band 1 moves from Khours(5) to Khours(7) when
                                            ' tomorrow is also listed; Eime = 5 makes any Saturday
                                            ' match on the first pass.
                                            If Format(Date.FromOADate(d.ToOADate() + 1), "ddMM") = Mid(Lbprog.GlComp.Cargies(CInt(ss)), 1, 4) Or Eime = 5 Then
                                                Kin.Khours(5) = Kin.Khours(5) - HOURS(CInt(Eime), 1) * 10
                                                Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 1) * 10
                                                Exit Do
                                            End If
                                            ss = ss + 1
                                        Loop
                                    Else
                                        ' A day that stays within one date puts bands 2 and 3 into
                                        ' Khours(6) and bands 0 and 1 into Khours(7).
                                        Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + HOURS(CInt(Eime), 3)) * 10
                                        Kin.Khours(7) = Kin.Khours(7) + (HOURS(CInt(Eime), 0) + HOURS(CInt(Eime), 1)) * 10
                                    End If
                                End If

                                Exit Do
                            End If
                            j = j + 1
                        Loop

                        '8RWN SABATO KYRIAKH
                        If Not flag Then
                            Dim lastcar2 As Byte
                            lastcar2 = 19 + IIf(Kin.Idaskal = 1, 10, 0)
                            j = 0
                            Do While j <= lastcar2

                                ' Tests whether tomorrow is a listed date. flag is set only when
                                ' IwrkArg is 1, so otherwise the weekday rules still apply.
                                If Format(Date.FromOADate(d.ToOADate() + 1), "ddMM") = Mid(Lbprog.GlComp.Cargies(CInt(j)), 1, 4) Then
                                    If Kin.IwrkArg = 1 Then
                                        flag = True
                                        If hmerol(CInt(Eime)) = False Then
                                            ' On such an eve a midnight-crossing shift puts band 0
                                            ' in Khours(5) except on Sunday, where it goes to
                                            ' Khours(7); band 3 reaches Khours(6) only on Sunday.
                                            If Eime <> 6 Then
                                                Kin.Khours(5) = Kin.Khours(5) + HOURS(CInt(Eime), 0) * 10
                                            Else
                                                Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 0) * 10
                                            End If
                                            Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + IIf(Eime = 6, HOURS(CInt(Eime), 3), 0)) * 10
                                            Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 1) * 10
                                        Else
                                            If Eime = 6 Then
                                                Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + HOURS(CInt(Eime), 3)) * 10
                                                Kin.Khours(7) = Kin.Khours(7) + (HOURS(CInt(Eime), 0) + HOURS(CInt(Eime), 1)) * 10
                                            Else
                                                Kin.Khours(5) = Kin.Khours(5) + (HOURS(CInt(Eime), 0) + HOURS(CInt(Eime), 1)) * 10
                                            End If
                                        End If

                                    End If
                                    Exit Do
                                End If
                                j = j + 1
                            Loop
                        End If

                        If Not flag Then
                            ' Sunday (6) and Saturday (5) have their own splits; other weekdays
                            ' add only bands 0 and 1, to Khours(5).
                            Select Case Eime
                                Case 6
                                    If hmerol(CInt(Eime)) Then
                                        Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + HOURS(CInt(Eime), 3)) * 10
                                        Kin.Khours(7) = Kin.Khours(7) + (HOURS(CInt(Eime), 0) + HOURS(CInt(Eime), 1)) * 10
                                    Else
                                        Kin.Khours(5) = Kin.Khours(5) + HOURS(CInt(Eime), 1) * 10
                                        Kin.Khours(6) = Kin.Khours(6) + (HOURS(CInt(Eime), 2) + HOURS(CInt(Eime), 3)) * 10
                                        Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 0) * 10
                                    End If
                                Case 5

                                    ' Saturday always adds band 0 to Khours(5). Band 1 joins it on
                                    ' a same-day schedule; when the shift crosses midnight, band 1
                                    ' goes to Khours(7) and band 2 to Khours(6).
                                    Kin.Khours(5) = Kin.Khours(5) + HOURS(CInt(Eime), 0) * 10
                                    If hmerol(CInt(Eime)) Then
                                        Kin.Khours(5) = Kin.Khours(5) + HOURS(CInt(Eime), 1) * 10
                                    Else
                                        Kin.Khours(6) = Kin.Khours(6) + HOURS(CInt(Eime), 2) * 10
                                        Kin.Khours(7) = Kin.Khours(7) + HOURS(CInt(Eime), 1) * 10
                                    End If

                                Case Else
                                    Kin.Khours(5) = Kin.Khours(5) + (HOURS(CInt(Eime), 0) + HOURS(CInt(Eime), 1)) * 10
                            End Select
                        End If

                    End If
                End If
            Else
                'days paid YPALOROM=74
                If Trim(Kin.Iores(Eime, 0)) <> "" And Trim(Kin.Iores(Eime, 1)) <> "" Or Trim(Kin.Iores(Eime, 2)) <> "" And Trim(Kin.Iores(Eime, 3)) <> "" Then
                    extraDays = extraDays + 1
                End If
            End If
            ' Adding one through OADate steps a day; the loop stops at the first date of the next
            ' month or after 31 passes, so s stays day-of-month minus one.
            d = Date.FromOADate(d.ToOADate() + 1)
            If Month(d) <> Kin.Kmonth Then Exit Do
            s = s + 1
        Loop Until s > 30

        ' MaxDays is module-level state and receives the sum of all three counters.
        MaxDays = DAYS + daysPaid + extraDays

        'ΠΡΟΣΥΜΠΛΗΡΩΣΕΙΣ
        s = 0
        Do
            If Kin.Ipenth Then
                ' Under Ipenth, a value that is neither a multiple of 12 nor 130 becomes
                ' CInt(x/1.2)*1.2, e.g. 50 gives 42*1.2 = 50.4 before being stored back. Otherwise
                ' CInt's banker's rounding sends values to the nearest 10: 45 becomes 40, 55
                ' becomes 60.
                If Kin.KdtAsth(CInt(s)) Mod 12 <> 0 And Kin.KdtAsth(CInt(s)) <> 130 Then
                    Kin.KdtAsth(CInt(s)) = CInt(Kin.KdtAsth(CInt(s)) / 1.2) * 1.2
                End If
            ElseIf Kin.KdtAsth(CInt(s)) Mod 10 <> 0 Then
                Kin.KdtAsth(CInt(s)) = CInt(Kin.KdtAsth(CInt(s)) / 10) * 10
            End If
            s = s + 1
        Loop Until s > 5


        If Kin.Ipenth Then

            'khmeres MERIMNA
            If Kin.Hmeres <> 0 And Kin.Kapod = 0 Then
                ' FirstMerCount counts days flagged in Kin.Hmerol, only when Hmeres is non-zero
                ' and Kapod is 0; otherwise it stays 0.
                s = 0
                Do
                    If Kin.Hmerol(CInt(s)) = 1 Then FirstMerCount = FirstMerCount + 1
                    s = s + 1
                Loop Until s > 30
            End If

            If Kin.IypalOrom = 1 Then
                If Kin.Is4d40h Then
                    ' Applies when counted days exceed extraDays and FirstMerCount is 0 or differs
                    ' from extraDays. 5000/3.4 is about 1470.6 a day, so 17 days give exactly
                    ' 25000. Ifull and Iplhres both 1 force 25000, then extraDays beyond daysPaid
                    ' come off at that rate.
                    If DAYS + FirstMerCount + daysPaid > extraDays And ((extraDays <> FirstMerCount And FirstMerCount <> 0) Or FirstMerCount = 0) Then
                        Kin.Khmeres = (DAYS + daysPaid + extraDays) * (5000 / 3.4)
                        If Kin.Khmeres > 25000 Or (Kin.Khmeres < 25000 And Kin.Ifull = 1 And Kin.Iplhres = 1) Then Kin.Khmeres = 25000
                        If extraDays > daysPaid Then Kin.Khmeres = Kin.Khmeres - (extraDays - daysPaid) * (5000 / 3.4)
                    Else
                        Kin.Khmeres = (DAYS + daysPaid) * (5000 / 3.4)
                        ' When CountHmerol is 16 and 16 days are flagged in Khmerol or Hmerol,
                        ' Khmeres is topped up until Khmeres plus Hmeres is 25000. The pair is
                        ' then capped at 25000 with Khmeres not below 0.
                        If Lbprog.CountHmerol(Kin) = 16 Then
                            MerCount = 0
                            s = 0
                            Do
                                If Kin.Khmerol(CInt(s)) = 1 Or Kin.Hmerol(CInt(s)) = 1 Then MerCount = MerCount + 1
                                s = s + 1
                            Loop Until s > 30
                            If MerCount = 16 And Kin.Khmeres + Kin.Hmeres < 25000 Then
                                Kin.Khmeres = 25000 - Kin.Hmeres
                            End If
                            If Kin.Khmeres + Kin.Hmeres > 25000 Then
                                Kin.Khmeres = 25000 - Kin.Hmeres
                                If Kin.Khmeres < 0 Then Kin.Khmeres = 0
                            End If
                        End If
                    End If
                Else
                    ' Same test at 1200 a day: 21 days give 25200 and are cut to 25000. Full-time
                    ' records then lose only extraDays beyond daysPaid, while Ifull 0 loses every
                    ' extra day.
                    If (DAYS + FirstMerCount + daysPaid) > extraDays And ((extraDays <> FirstMerCount And FirstMerCount <> 0) Or FirstMerCount = 0) Then
                        'khmeres
                        Kin.Khmeres = (DAYS + daysPaid + extraDays) * 1200
                        'Αν εγινε καποιο λαθος με το προγραμμα
                        If Kin.Khmeres > 25000 Or (Kin.Khmeres < 25000 And Kin.Ifull = 1 And Kin.Iplhres = 1) Then Kin.Khmeres = 25000
                        'MIN 20
                        If extraDays > daysPaid And Kin.Ifull = 1 Then Kin.Khmeres = Kin.Khmeres - (extraDays - daysPaid) * 1200
                        If Kin.Ifull = 0 Then Kin.Khmeres = Kin.Khmeres - extraDays * 1200
                    Else
                        'khmeres
                        Kin.Khmeres = (DAYS + daysPaid) * 1200
                        If Kin.Ifull = 1 And Kin.Iplhres = 1 Then
                            ' Same top-up as the Is4d40h branch with 20 days instead of 16, only
                            ' for Ifull and Iplhres both 1.
                            If Lbprog.CountHmerol(Kin) = 20 Then
                                MerCount = 0
                                s = 0
                                Do
                                    If Kin.Khmerol(CInt(s)) = 1 Or Kin.Hmerol(CInt(s)) = 1 Then MerCount = MerCount + 1
                                    s = s + 1
                                Loop Until s > 30
                                If MerCount = 20 And Kin.Khmeres + Kin.Hmeres < 25000 Then
                                    Kin.Khmeres = 25000 - Kin.Hmeres
                                End If
                            End If
                            If Kin.Khmeres + Kin.Hmeres > 25000 Then
                                Kin.Khmeres = 25000 - Kin.Hmeres
                                If Kin.Khmeres < 0 Then Kin.Khmeres = 0
                            End If
                        End If
                    End If
                End If
            End If


            If Kin.IypalOrom = 0 Or Kin.IypalOrom = 6 Then
                If Kin.Is4d40h Then
                    ' Math.Round uses banker's rounding: CountHmerol 16 gives 20*1.2 = 24, while
                    ' 18 gives 22.5, then 22, then 26.4; the cap is 27. Each extra day removes
                    ' dummy/CountHmerol, so 16 with 2 extra days leaves 21, i.e. 21000.
                    dummy = Math.Round((Lbprog.CountHmerol(Kin) * 5) / 4) * 1.2
                    If dummy > 27 Then dummy = 27
                    Kin.Khmeres = Lbmodule.RoundNum(((dummy - (extraDays * dummy / Lbprog.CountHmerol(Kin))) * 1000), 0)
                Else
                    Kin.Khmeres = (DAYS + daysPaid) * 1200

                    ' The 27000 cap on Khmeres plus Hmeres is skipped when Appl.Quanetia is set.
                    If Kin.Khmeres + Kin.Hmeres > 27000 And Not Lbmodule.Appl.Quanetia Then
                        Kin.Khmeres = 27000 - Kin.Hmeres
                        If Kin.Khmeres < 0 Then Kin.Khmeres = 0
                    End If

                End If
            End If

        Else
            If Kin.IypalOrom = 1 Then
                ' Here a day is 1000. For EergTyp up to 3 with more counted days than extraDays,
                ' five-day weeks add extraDays, clamp or force 25000, then remove every extra day.
                If Kin.EergTyp <= 3 Then
                    If DAYS + daysPaid > extraDays Then
                        If Lbprog.Ergasimes(Kin) <= 5 Then
                            Kin.Khmeres = (DAYS + daysPaid + extraDays) * 1000
                            If Kin.Khmeres > 25000 Or (Kin.Khmeres < 25000 And Kin.Ifull = 1 And Kin.Iplhres = 1) Then Kin.Khmeres = 25000
                            If extraDays > 0 Then Kin.Khmeres = Kin.Khmeres - (extraDays * 1000)
                        Else
                            ' For six-day weeks, Iplhres 0 in February starts at 25000; otherwise
                            ' DAYS plus extraDays is clamped, then daysPaid minus extraDays is
                            ' added and the total capped again.
                            If Kin.Iplhres = 0 And Kin.Kmonth = 2 Then
                                Kin.Khmeres = 25000
                            Else
                                Kin.Khmeres = (DAYS + extraDays) * 1000
                            End If
                            If Kin.Khmeres > 25000 Or (Kin.Khmeres < 25000 And Kin.Ifull = 1 And Kin.Iplhres = 1) Then Kin.Khmeres = 25000
                            Kin.Khmeres = Kin.Khmeres + ((daysPaid - extraDays) * 1000)
                            If Kin.Khmeres > 25000 Then Kin.Khmeres = 25000
                        End If
                    Else
                        'khmeres
                        Kin.Khmeres = (DAYS + daysPaid) * 1000
                    End If
                    If Kin.Ifull = 1 Then
                        If Kin.Khmeres + Kin.Hmeres > 25000 Then
                            Kin.Khmeres = 25000 - Kin.Hmeres
                            If Kin.Khmeres < 0 Then Kin.Khmeres = 0
                        End If
                    End If
                Else
                    Kin.Khmeres = (DAYS + daysPaid) * 1000
                End If
                If Kin.IypalOrom = 1 And Lbprog.Ergasimes(Kin) = 6 And Kin.Iplhres = 0 And Kin.Kmonth = 2 Then
                    ' Khmeres \ 1000 is integer division, so 24000 gives 24; if that equals
                    ' CountHmerol the count becomes 25000.
                    If Lbprog.CountHmerol(Kin) = Kin.Khmeres \ 1000 Then Kin.Khmeres = 25000
                End If
            End If
        End If

        ' Each 10 units of KdtAsth removes 1000, one day at the 1000 rate; under Ipenth each 12
        ' removes 1200, matching the rounding above.
        Kin.Khmeres = Kin.Khmeres - ((Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100)
        'meiwsh ana varike asthenia an den mporei na kanei varedies meiwsi mexri mhden
        If Kin.Hmeres <> 0 And Kin.Kapod = 0 And Kin.Khmeres < 0 Then
            s = 0
            Do
                'varikes meiwsi H
                If Kin.KdtAsth(0) > Math.Abs(Kin.Khmeres / 100) Then
                    Kin.KdtAsth(0) = Kin.KdtAsth(0) + (Kin.Khmeres / 100)
                    Kin.Khmeres = 0
                    Exit Do
                End If
                s = s + 1
            Loop Until s > 6
        End If

        If Kin.IypalOrom = 2 Then
            ' Same 100 scale as for Khmeres: KhrAsth totals come off the thousandths-of-an-hour
            ' Khour.
            Kin.Khour = Kin.Khour - ((Kin.KhrAsth(0) + Kin.KhrAsth(1) + Kin.KhrAsth(2) + Kin.KhrAsth(3) + Kin.KhrAsth(4) + Kin.KhrAsth(5)) * 100)
        End If

        ' CalcHmAsf runs while Khmeres still has the KdtAsth deduction taken off.
        CalcHmAsf(Kin)

        If Kin.Koikodom = 1 Then
            ' For Koikodom 1 the deduction is added back from the current KdtAsth values, which
            ' may have been lowered above.
            Kin.Khmeres = Kin.Khmeres + ((Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100)
        End If

        On Error GoTo 0
        ' Keeps normal flow from falling into the handler.
        Exit Sub
L0:
        ' Resume Next continues after the failing statement, so an error shows a message and the
        ' calculation goes on with whatever values are set.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

End Module
