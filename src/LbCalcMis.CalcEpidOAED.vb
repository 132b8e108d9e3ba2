' Computes, for the monthly record passed in Kin, the amounts written into Kin.KposAxia and the
' per-line Amee and Apos values. It does this by splitting the record's base between two
' percentage pairs taken from Kin.KposEpid. The split share Asfs and the factor AsfD come from one
' of four branches chosen by Kin.Kapod. For 0 or 6 the branch works by day within the Kprog range
' and also loads the record of the same month with the other of those two Kapod values into
' Kinmon. For 1, 2 and 3 the branch works on a fixed window of the year. The resulting amount is
' limited by a ceiling, spread over the twelve slots, then over the line rows, with straddling
' rows split into a free row, and finally reconciled.
Partial Module LbCalcMis
    ''' <summary>
    ''' Kin is changed in place: KepidDays, KposAxia, KposUsed and the line arrays are rewritten.
    ''' ShowMess only gates the ErrMess calls for messages 65 and 62; the calculation does not
    ''' depend on it.
    ''' </summary>
    Public Sub CalcEpidOAED(ByRef Kin As Lbprog.Kinrec, ByVal ShowMess As Boolean)
        Dim A As Byte
        ' Asfs is the share of the amount that goes to the first part, with 1 meaning no split. B
        ' carries a day value or ratio for the full-time path and is later reused as a line's day
        ' count. AsfD starts at 1, and in the full-time 0/6 path it decides whether the
        ' counterpart's amounts are subtracted.
        Dim B As Single, Asfs As Single
        Dim AKatanom As New ADODB.Recordset
        ' KatEpid row 0 holds the two percentages, columns 0 and 1 taken from KposEpid rows 0 and
        ' 1, applied to part 0. Row 1 holds those applied to part 1. A row left at zero adds
        ' nothing in the slot loop.
        Dim KatEpid(1, 1) As Byte, DayEpid As Single, BaseMisAxia(1) As Integer
        ' BaseMisAxia(0) and BaseMisAxia(1) are the two parts spread with KatEpid rows 0 and 1.
        ' BaseMisTot is the base of Kin and Mis the base of Kinmon.
        Dim BaseMisTot As Integer, Mis As Integer, KTakt(11) As Boolean
        Dim PrPer(3) As Date
        Dim DPer(1) As Integer, AsfD As Single, DayB As Byte
        ' KinsDays is reused: first as a day count derived from the ceiling for Iplhres 0, later
        ' as this record's share of its base in the full-time path.
        Dim KinsDays As Integer, KinsMeres As Integer, ManaPer As Short
        ' kepidBool is set only in the later-year anniversary month on the full-time path. It
        ' enables the extra caps on part 1 further down.
        Dim kepidBool As Boolean, EpidbMousa As Single


        ' Records with a Kapod other than 0 or 6 are processed only when KepidDora is nonzero. For
        ' Kapod 0 and 6 this check never exits.
        If Kin.KepidDora = 0 And Kin.Kapod <> 0 And Kin.Kapod <> 6 Then Exit Sub
        ' From here on, a runtime error jumps to ErrResume, which resumes at the statement after
        ' the failing one. The target of the failing statement keeps the value it had before.
        On Error GoTo ErrResume
        Dim Kinmon As New Lbprog.Kinrec
        Kinmon.Initialize()

        Dim IGIA As Integer
        Dim IGIAi As Integer
        Dim Mina As Short
        Dim IYpol As Long, IYpolp As Long

        ' IGIA totals all 24 KposAxia cells as they arrive. After recalculation IGIAi holds the
        ' new total, and the two are compared to decide message 65.
        IGIA = 0 : IGIAi = 0
        For I = 0 To 11
            IGIA = IGIA + Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
        Next I

        KatEpid(0, 0) = 0 : KatEpid(0, 1) = 0 : KatEpid(1, 0) = 0 : KatEpid(1, 1) = 0
        Asfs = 1 : AsfD = 1 : B = 1 : kepidBool = False
        ' For Kapod 0/6 with Iplhres 0, CntDH is called with Iorario, A, DayEpid and I45, and
        ' EpidbMousa is then taken as DayEpid / A. It later multiplies the day-based ceiling.
        If Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then CntDH(Kin.Iorario, A, DayEpid, Kin.I45) : EpidbMousa = DayEpid / A
        ZeroKinRec(Kinmon, False)
        ' Έξοδος αν το έτος και ο μήνας του ΚΙΝ δεν ανήκουν στο διάστημα προγράμματος.
        If Not ((Kin.Ketos > Year(Kin.Kprog(0)) Or Kin.Ketos = Year(Kin.Kprog(0)) And Kin.Kmonth >= Month(Kin.Kprog(0))) And (Kin.Ketos < Year(Kin.Kprog(1)) Or Kin.Ketos = Year(Kin.Kprog(1)) And Kin.Kmonth <= Month(Kin.Kprog(1)))) And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then Exit Sub

        ' Kinmon is loaded with the same Ccode, Ecode, year and month but the opposite Kapod (0
        ' paired with 6), so the two records together cover the month. Kin.KepidDays starts at the
        ' full Kdays and is lowered only by the cases below.
        If Kin.Kapod = 0 Or Kin.Kapod = 6 Then
            Kinmon.Ccode = Kin.Ccode
            Kinmon.Ecode = Kin.Ecode
            Kinmon.Ketos = Kin.Ketos
            Kinmon.Kmonth = Kin.Kmonth
            If Kin.Kapod = 0 Then
                Kinmon.Kapod = 6
            Else
                Kinmon.Kapod = 0
            End If
            LoadKinKin(Kinmon, False, True, False, False, False, False, False, False)
            Kin.KepidDays = Kin.Kdays
            ' Mina runs over the program years, but only the year equal to Ketos does any work,
            ' and the loop exits after it.
            For Mina = Year(Kin.Kprog(0)) To Year(Kin.Kprog(1))
                If Kin.Ketos = Mina Then
                    ' A month before the program's start month can only reach this point in a
                    ' later program year, because such months of the start year were rejected
                    ' above. The percentages therefore come from the previous program year, index
                    ' Ketos - start year - 1.
                    If Kin.Kmonth < Month(Kin.Kprog(0)) Then
                        ' Θέση εισαγωγής του ΚΙΝ ως πλαίσιο αντίστοιχης θέσης του προηγούμενου.
                        KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        ' Iapoxorisi(0) and Iproslipsi(0) are read as yyyyMMdd text: characters
                        ' 1-4 are the year, 5-6 the month and 7-8 the day, compared through Val. A
                        ' departure in this month sets AsfD = Kdays/25 for part-time (20 days give
                        ' 0.8). Full-time, with a ProgCode other than "0001", looks up AsfHm at
                        ' departure day - 1, so day 11 gives index 10.
                        If (Trim(Kin.Iapoxorisi(0)) <> "") And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 And Kin.ProgCode <> "0001" Then
                                '  Υπολογισμός σε ολίγων ημερών μήνες.
                                If AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2)) - 1) > Kin.Kdays + Kinmon.Kdays Then
                                    ' When the looked-up value exceeds the days of both records
                                    ' together, the month is not cut by days: KepidDays stays at
                                    ' Kdays and only AsfD is scaled.
                                    Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                Else
                                    ' Otherwise the looked-up value becomes B and KepidDays, and
                                    ' Asfs = B/25. A value of 25 gives Asfs 1, and B is then set
                                    ' to 1 so the later full-time step (BaseMisTot × B) takes the
                                    ' whole base.
                                    B = AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2)) - 1)
                                    Kin.KepidDays = B : Asfs = B / 25
                                    If Asfs = 1 Then B = 1
                                End If
                            End If
                        End If
                        ' A hire in this month counts from the hiring day to day 30: hired on day
                        ' 11 gives AsfHm(30 - 10) = AsfHm(20). The same part-time and full-time
                        ' rules apply, and a later matching test overwrites what an earlier one
                        ' set.
                        If Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 And Kin.ProgCode <> "0001" Then
                                '  Υπολογισμός σε ολίγων ημερών μήνες.
                                If AsfHm(30 - (Val(Mid(Kin.Iproslipsi(0), 7, 2)) - 1)) > Kin.Kdays + Kinmon.Kdays Then
                                    Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                Else
                                    B = AsfHm(30 - (Val(Mid(Kin.Iproslipsi(0), 7, 2)) - 1))
                                    Kin.KepidDays = B : Asfs = B / 25
                                    If Asfs = 1 Then B = 1
                                End If
                            End If
                        End If
                        ' The final month of a program shorter than 365 days, measured here by OA
                        ' date difference, is cut at the program's end day using AsfHm(end day -
                        ' 1).
                        If Kin.Ketos = Year(Kin.Kprog(1)) And Kin.Kmonth = Month(Kin.Kprog(1)) And Kin.Kprog(1).ToOADate - Kin.Kprog(0).ToOADate < 365 Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 Or Kin.Iplhres = 0 Then   ' Υπολογισμός αναλόγως ημερών τελικού μήνα.
                                If AsfHm(DateAndTime.Day(Kin.Kprog(1)) - 1) > Kin.Kdays + Kinmon.Kdays Then
                                    Kin.KepidDays = Kin.Kdays
                                    If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Month(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(1)) Then AsfD = 1 Else AsfD = Kin.Kdays / 25
                                Else
                                    ' The two records share the looked-up value: Kinmon.KepidDays
                                    ' is taken out of B. Asfs is then B / Kdays when the departure
                                    ' is in this month, otherwise (B + Kinmon.KepidDays) / (Kdays
                                    ' + Kinmon.Kdays). A zero B gives Asfs 0.
                                    B = AsfHm(DateAndTime.Day(Kin.Kprog(1)) - 1) - Kinmon.KepidDays
                                    ' If the shared value totals 25, the program ends on the last
                                    ' day of its month, and IypalOrom is 0, then B becomes the
                                    ' full Kdays.
                                    If B + Kinmon.KepidDays = 25 And DateAndTime.Day(Kin.Kprog(1)) = GetMaxMonthDay(Year(Kin.Kprog(1)), Month(Kin.Kprog(1))) And Kin.IypalOrom = 0 Then B = Kin.Kdays
                                    Kin.KepidDays = B
                                    If Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                                        If Kin.Kdays <> 0 Then
                                            Asfs = B / Kin.Kdays
                                        End If
                                    Else
                                        If B <> 0 Then Asfs = (B + Kinmon.KepidDays) / (Kin.Kdays + Kinmon.Kdays) Else Asfs = 0
                                    End If
                                    If Asfs = 1 Then B = 1
                                End If
                            End If
                        End If
                    End If
                    ' Months after the start month belong to the current program year, index Ketos
                    ' - start year. Departure, hire and short-program end are handled as in the
                    ' previous case.
                    If Kin.Kmonth > Month(Kin.Kprog(0)) Then
                        KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                        KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                        ' Έλλεγχος τελευταίας ημέρας εργασίας.
                        If Trim(Kin.Iapoxorisi(0)) <> "" And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 And Kin.ProgCode <> "0001" Then
                                '  Υπολογισμός σε ολίγων ημερών μήνες.
                                If AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2)) - 1) > Kin.Kdays + Kinmon.Kdays Then
                                    Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                Else
                                    B = AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2)) - 1)
                                    Kin.KepidDays = B : Asfs = B / 25
                                    If Asfs = 1 Then B = 1
                                End If
                            End If
                        End If
                        If Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 And Kin.ProgCode <> "0001" Then
                                '  Υπολογισμός σε ολίγων ημερών μήνες.
                                If AsfHm(30 - (Val(Mid(Kin.Iproslipsi(0), 7, 2)) - 1)) > Kin.Kdays + Kinmon.Kdays Then
                                    Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                Else
                                    B = AsfHm(30 - (Val(Mid(Kin.Iproslipsi(0), 7, 2)) - 1))
                                    Kin.KepidDays = B : Asfs = B / 25
                                    If Asfs = 1 Then B = 1
                                End If
                            End If
                        End If
                        ' Here the program length is measured in whole days through Subtract. A
                        ' departure exactly on the program end date, compared as yyyyMMdd text,
                        ' leaves Asfs at 1.
                        If Kin.Ketos = Year(Kin.Kprog(1)) And Kin.Kmonth = Month(Kin.Kprog(1)) And Kin.Kprog(1).Subtract(Kin.Kprog(0)).Days < 365 Then
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                            If Kin.Iplhres = 1 And Kin.Ifull = 1 Or Kin.Iplhres = 0 Then   ' Υπολογισμός αναλόγως ημερών τελικού μήνα.
                                ' Έλλεγχος τελευταίας ημέρας εργασίας.
                                If Kin.Iapoxorisi(0) = Format(Kin.Kprog(1), "yyyyMMdd") Then
                                    Asfs = 1
                                Else
                                    If AsfHm(DateAndTime.Day(Kin.Kprog(1)) - 1) > Kin.Kdays + Kinmon.Kdays Then
                                        Kin.KepidDays = Kin.Kdays
                                        If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Month(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(1)) Then AsfD = 1 Else AsfD = Kin.Kdays / 25
                                    Else
                                        B = AsfHm(DateAndTime.Day(Kin.Kprog(1)) - 1) - Kinmon.KepidDays
                                        Kin.KepidDays = B
                                        ' The departure is compared with the program end month and
                                        ' year rather than with Ketos and Kmonth. Inside this
                                        ' branch these are the same month, so the outcome matches
                                        ' the earlier case.
                                        If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Month(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(1)) Then
                                            If Kin.Kdays <> 0 Then
                                                Asfs = B / Kin.Kdays
                                            End If
                                        Else
                                            If B <> 0 Then Asfs = (B + Kinmon.KepidDays) / (Kin.Kdays + Kinmon.Kdays) Else Asfs = 0
                                        End If
                                        If Asfs = 1 Then B = 1
                                    End If
                                End If
                            End If
                        End If
                    End If
                    ' In the start month of the start year, the month is cut at the program start
                    ' day. In a later year it is the anniversary month and can straddle two
                    ' program years.
                    If Kin.Kmonth = Month(Kin.Kprog(0)) Then
                        If Kin.Ketos = Year(Kin.Kprog(0)) Then
                            KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                            KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            ' This branch is taken when the hire precedes the program start, by
                            ' year, by month, or by day within the start month. The cut is then
                            ' set by the program start rather than by the hire.
                            If Val(Mid(Kin.Iproslipsi(0), 1, 4)) < Year(Kin.Kprog(0)) Or Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Year(Kin.Kprog(0)) And Val(Mid(Kin.Iproslipsi(0), 5, 2)) < Month(Kin.Kprog(0)) Or Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Year(Kin.Kprog(0)) And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Month(Kin.Kprog(0)) And Val(Mid(Kin.Iproslipsi(0), 7, 2)) < DateAndTime.Day(Kin.Kprog(0)) Then
                                If Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(0)) And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Month(Kin.Kprog(0)) Then
                                    If (DateAndTime.Day(Kin.Kprog(0)) - 1) < Val(Mid(Kin.Iapoxorisi(0), 7, 2)) Then
                                        If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                                            ' Full-time with a departure after the start day looks
                                            ' up AsfHm(departure day - start day). It uses the
                                            ' value only when it does not exceed both records'
                                            ' days and ProgCode is not "0001"; otherwise KepidDays
                                            ' = Kdays and AsfD = Kdays/25.
                                            If AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2)) - DateAndTime.Day(Kin.Kprog(0))) <= Kin.Kdays + Kinmon.Kdays And Kin.ProgCode <> "0001" Then
                                                B = AsfHm(Val(Mid(Kin.Iapoxorisi(0), 7, 2) - DateAndTime.Day(Kin.Kprog(0)))) : Kin.KepidDays = B : Asfs = B / 25
                                                If Asfs = 1 Then B = 1
                                            Else
                                                Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                            End If
                                        Else
                                            ' Without full-time, the share runs from the start day
                                            ' to the departure: Asfs = 1 - (start day - 1) /
                                            ' departure day. Start day 11 and departure day 20
                                            ' give 1 - 10/20 = 0.5.
                                            Asfs = (DateAndTime.Day(Kin.Kprog(0)) - 1) / Val(Mid(Kin.Iapoxorisi(0), 7, 2))
                                            Asfs = 1 - Asfs
                                        End If
                                    End If
                                Else
                                    If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                                        ' Day 31 counts as 30 to keep a 30-day month. If the
                                        ' program also ends in this month, DPer(0) grows by the
                                        ' days cut off at the end. Start day 5 and end day 20 give
                                        ' 30 + 5 - 20 - 1 = 14, so AsfHm(16) is used, matching the
                                        ' 16 days from 5 to 20.
                                        If DateAndTime.Day(Kin.Kprog(0)) = 31 Then DPer(0) = 30 Else DPer(0) = DateAndTime.Day(Kin.Kprog(0))
                                        If Kin.Kmonth = Month(Kin.Kprog(1)) And Kin.Ketos = Year(Kin.Kprog(1)) Then DPer(0) = 30 + DPer(0) - DateAndTime.Day(Kin.Kprog(1)) - 1
                                        If AsfHm(30 - DPer(0)) <= Kin.Kdays + Kinmon.Kdays And Kin.ProgCode <> "0001" Then
                                            B = AsfHm(30 - DPer(0)) : Kin.KepidDays = B : Asfs = B / 25
                                            If Asfs = 1 Then B = 1
                                        Else
                                            Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                        End If
                                    Else
                                        ' Without full-time, Asfs is the share of the calendar
                                        ' month from the start day on: start day 16 in a 30-day
                                        ' month gives 1 - 15/30 = 0.5.
                                        Asfs = (DateAndTime.Day(Kin.Kprog(0)) - 1) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                                        Asfs = 1 - Asfs
                                    End If
                                End If
                            Else
                                ' The hire falls on or after the program start, so the cut is at
                                ' the hiring day. Hired on day 11 gives AsfHm(30 - 11 + 1) =
                                ' AsfHm(20), with day 31 counting as 30.
                                If Kin.Iplhres = 1 And Kin.Ifull = 0 Then AsfD = Kin.Kdays / 25
                                If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                                    If Val(Mid(Kin.Iproslipsi(0), 7, 2)) = 31 Then DPer(0) = 30 Else DPer(0) = Val(Mid(Kin.Iproslipsi(0), 7, 2))
                                    If AsfHm(30 - DPer(0) + 1) <= Kin.Kdays + Kinmon.Kdays And Kin.ProgCode <> "0001" Then
                                        B = AsfHm(30 - DPer(0) + 1) : Kin.KepidDays = B : Asfs = B / 25
                                        If Asfs = 1 Then B = 1
                                    Else
                                        Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                    End If
                                End If
                            End If
                        Else
                            ' In the anniversary month of a later year, part 0 uses the previous
                            ' program year's percentages. The exception is a program starting on
                            ' day 1, where the whole month belongs to the new program year.
                            If DateAndTime.Day(Kin.Kprog(0)) <> 1 Then
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                            Else
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            End If
                            ' When this is not also the program's final month and the start day is
                            ' not 1, the month is split. KatEpid row 1 gets the new year's
                            ' percentages, and Asfs is the share before the anniversary: start day
                            ' 11 in a 30-day month gives 10/30 ≈ 0.333. Full-time instead uses
                            ' AsfHm(start day - 2) and sets kepidBool.
                            If Kin.Ketos <> Year(Kin.Kprog(1)) Or Kin.Kmonth <> Month(Kin.Kprog(1)) Then
                                If DateAndTime.Day(Kin.Kprog(0)) <> 1 Then
                                    KatEpid(1, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                    KatEpid(1, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                                    If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                                        If AsfHm(DateAndTime.Day(Kin.Kprog(0)) - 2) <= Kin.Kdays + Kinmon.Kdays And Kin.ProgCode <> "0001" Then
                                            B = AsfHm(DateAndTime.Day(Kin.Kprog(0)) - 2) : kepidBool = True : Kin.KepidDays = B : Asfs = B / 25
                                            If Asfs = 1 Then B = 1
                                        Else
                                            Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                        End If
                                    Else
                                        Asfs = (DateAndTime.Day(Kin.Kprog(0)) - 1) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                                    End If
                                End If
                            End If
                            ' In the program's end year, with no departure or one after the
                            ' program end, the month is cut at the end day. Without full-time,
                            ' Asfs = end day / days in month. Full-time counts from a hire in this
                            ' month (DayB, otherwise 0), so end day 10 with no hire gives
                            ' AsfHm(9).
                            If Kin.Ketos = Year(Kin.Kprog(1)) And (Trim(Kin.Iapoxorisi(0)) = "" Or Val(Mid(Kin.Iapoxorisi(0), 1, 4)) > Year(Kin.Kprog(1)) Or Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) > Month(Kin.Kprog(1)) Or Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Year(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Month(Kin.Kprog(1)) And Val(Mid(Kin.Iapoxorisi(0), 7, 2)) > DateAndTime.Day(Kin.Kprog(1))) Then
                                If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                                    DayB = 0
                                    If Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth Then DayB = Val(Mid(Kin.Iproslipsi(0), 7, 2))
                                    If AsfHm(DateAndTime.Day(Kin.Kprog(1)) - DayB - 1) <= Kin.Kdays + Kinmon.Kdays And Kin.ProgCode <> "0001" Then
                                        B = AsfHm(DateAndTime.Day(Kin.Kprog(1)) - DayB - 1) : Kin.KepidDays = B : Asfs = B / 25
                                        If Asfs = 1 Then B = 1
                                    Else
                                        Kin.KepidDays = Kin.Kdays : AsfD = Kin.Kdays / 25
                                    End If
                                Else
                                    Asfs = DateAndTime.Day(Kin.Kprog(1)) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                                End If
                            End If
                        End If
                    End If
                    Exit For
                End If
            Next Mina
        End If

        ' Kapod 1 works on a window from day 1 of month 1 to day 30 of month 4 of Ketos. A record
        ' whose program does not reach that window leaves here.
        If Kin.Kapod = 1 Then
            ' # # # # # # # # # # - 1/1 - έως - 30/4 - # # # # # # # # # #
            ' Έξοδος αν το έτος και ο μήνας του ΚΙΝ δεν ανήκουν στο διάστημα προγράμματος.
            If Not ((Year(Kin.Kprog(0)) < Kin.Ketos Or Year(Kin.Kprog(0)) = Kin.Ketos And Month(Kin.Kprog(0)) <= 4) And (Year(Kin.Kprog(1)) > Kin.Ketos Or Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) >= 1)) Then Exit Sub
            ' The window strings are built day/month/year and read by CDate under the current
            ' culture, so day-first parsing is assumed. A hire or departure inside the window
            ' narrows it.
            PrPer(0) = CDate("01/01/" & Kin.Ketos) : PrPer(1) = CDate("30/04/" & Kin.Ketos)
            If Trim(Kin.Iproslipsi(0)) <> "" Then
                If CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) <= PrPer(1) Then PrPer(0) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
            End If
            If Trim(Kin.Iapoxorisi(0)) <> "" Then
                If CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) <= PrPer(1) Then PrPer(1) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
            End If
            ' If the narrowed window starts after the program end, control jumps to LEnd and Kin's
            ' amounts are left as they arrived.
            If PrPer(0) > Kin.Kprog(1) Then GoTo LEnd
            IYpol = 0 : IYpolp = 0
            ' Two sums of Khmeres over months 1 to 4 of the same year and Ccode/Ecode are read:
            ' Kapod 0 or 6 into IYpol, Kapod 9 into IYpolp. Single quotes in the codes are doubled
            ' to keep them inside the SQL literal, and a NULL sum leaves 0.
            AKatanom.Open("Select Sum(Khmeres) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth<=4 And Kapod In (0,6)", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AKatanom.RecordCount > 0 Then
                If Not IsDBNull(AKatanom.Fields(0).Value) Then IYpol = AKatanom.Fields(0).Value
            End If
            AKatanom.Close()
            AKatanom.Open("Select Sum(Khmeres) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth<=4 And Kapod=9", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If AKatanom.RecordCount > 0 Then
                If Not IsDBNull(AKatanom.Fields(0).Value) Then IYpolp = AKatanom.Fields(0).Value
            End If
            AKatanom.Close()
            ' ManaPer is the rounded part of 120 matching the Kapod 9 share: IYpol 90 and IYpolp
            ' 30 give 120 × 30/120 = 30. It is taken out of each day count below and out of the
            ' 120 divisor for IypalOrom 1.
            ManaPer = RoundNum(120 * (IYpolp / (IYpol + IYpolp)), 0)

            ' The day counts below include both ends (+1). In the start year, a window start moved
            ' by a hire on or after the program start produces AsfD. Otherwise Asfs runs from the
            ' program start to the window end: IypalOrom 0, 60 days and ManaPer 0 give 60/120 =
            ' 0.5.
            Select Case Kin.Ketos
                Case Year(Kin.Kprog(0))
                    If PrPer(0) <> CDate("01/01/" & Kin.Ketos) And Kin.Kprog(0) <= PrPer(0) Then
                        If Kin.IypalOrom = 1 Then AsfD = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1 - ManaPer) * 12.5) / (120 - ManaPer) Else AsfD = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1 - ManaPer) / 8)
                    Else
                        If Kin.IypalOrom = 1 Then Asfs = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1 - ManaPer) * (12.5 / (120 - ManaPer))) / IIf(Kin.ProgCode = "0001", 12.5, 15) Else Asfs = (PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1 - ManaPer) / 120
                    End If
                    ' Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του έτους (π.χ 1/1/2003-29/2/2003).
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                ' In the end year the span runs from the window start to the program end. A
                ' program ending after month 4 gives no share and sets ManaPer to 0, so Asfs stays
                ' 1. The percentages come from the previous program year.
                Case Year(Kin.Kprog(1))
                    If PrPer(1) <> CDate("30/04/" & Kin.Ketos) And Kin.Kprog(1) >= PrPer(1) Then
                        If Kin.IypalOrom = 1 Then AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) * 12.5) / (120 - ManaPer) Else AsfD = (PrPer(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) / 8
                    Else
                        If Month(Kin.Kprog(1)) <= 4 Then
                            If Kin.IypalOrom = 1 Then Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) * (12.5 / (120 - ManaPer))) / IIf(Kin.ProgCode = "0001", 12.5, 15) Else Asfs = (Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) / 120
                        Else
                            ManaPer = 0
                        End If
                    End If
                    ' Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του προηγούμενου έτους
                    ' (π.χ Ισχύς 1/5/2003-30/4/2004) δηλαδή αυτό που έχει τελικό έτος
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                ' In a middle year, a window cut by departure gives AsfD. Otherwise, when the
                ' program starts in month 4 or earlier, Asfs is the window part before the start
                ' anniversary carried into Ketos, clamped at 0. A share strictly between 0 and 1
                ' splits the window between the previous and the current program year.
                Case Else
                    If PrPer(1) <> CDate("30/04/" & Kin.Ketos) Then
                        If Kin.IypalOrom = 1 Then AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) * (12.5 / (120 - ManaPer))) Else AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate + 1 - ManaPer) / 8)
                        KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1) : KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                    Else
                        If Month(Kin.Kprog(0)) <= 4 Then
                            If Kin.IypalOrom = 1 Then
                                Asfs = ((CDate(Format(Kin.Kprog(0), "dd/MM/") & Kin.Ketos).ToOADate - PrPer(0).ToOADate - 1 - ManaPer) * (12.5 / (120 - ManaPer))) / 15
                            Else
                                Asfs = ((CDate(Format(Kin.Kprog(0), "dd/MM/") & Kin.Ketos).ToOADate - PrPer(0).ToOADate - 1 - ManaPer) / 120)
                            End If
                            If Asfs < 0 Then Asfs = 0
                            If Asfs > 0 And Asfs < 1 Then
                                '  Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του προηγούμενου έτους
                                '  (π.χ Ισχύς 1/5/2003-30/4/2004) δηλαδή αυτό που έχει τελικό έτος.
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                                KatEpid(1, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                KatEpid(1, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            Else
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            End If
                        Else
                            KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                            KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        End If
                    End If
                    ' A zero share in a middle year means no split, so Asfs becomes 1.
                    If Asfs = 0 Then Asfs = 1
            End Select

            ' AsfD is divided by 25 unless it is exactly 1, then capped at 0.5 for IypalOrom 1 and
            ' 0.6 otherwise. For example, 60 days with IypalOrom 0 and ManaPer 0 give 60/8 = 7.5
            ' and then 0.3.
            If AsfD <> 1 Then AsfD = AsfD / 25
            If Kin.IypalOrom = 1 Then
                If AsfD > 0.5 Then AsfD = 0.5
            Else
                If AsfD > 0.6 Then AsfD = 0.6
            End If
        End If

        ' Kapod 2 works on the window from day 1 of month 5 to day 31 of month 12. Spans become
        ' factors through ×2/475, so 95 days give 190/475 = 0.4, and both factors are capped at 1
        ' at the end.
        If Kin.Kapod = 2 Then
            ' # # # # # # # # # # - 1/5 - έως - 31/12 - # # # # # # # # # #
            ' Έξοδος αν το έτος και ο μήνας του ΚΙΝ δεν ανήκουν στο διάστημα προγράμματος.
            If Not ((Year(Kin.Kprog(0)) < Kin.Ketos Or Year(Kin.Kprog(0)) = Kin.Ketos And Month(Kin.Kprog(0)) <= 12) And (Year(Kin.Kprog(1)) > Kin.Ketos Or Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) >= 5)) Then Exit Sub
            PrPer(0) = CDate("01/05/" & Kin.Ketos) : PrPer(1) = CDate("31/12/" & Kin.Ketos)
            If Trim(Kin.Iproslipsi(0)) <> "" Then
                If CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) <= PrPer(1) Then PrPer(0) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
            End If
            If Trim(Kin.Iapoxorisi(0)) <> "" Then
                If CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) <= PrPer(1) Then PrPer(1) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
            End If

            Select Case Kin.Ketos
                Case Year(Kin.Kprog(0))
                    ' A program starting in month 5 or later starts inside the window, so the span
                    ' begins at the program start. With ProgCode "0001" it instead runs from the
                    ' window start to the program end.
                    If Month(Kin.Kprog(0)) >= 5 Then
                        If PrPer(0) <> CDate("01/05/" & Kin.Ketos) And Kin.Kprog(0) <= PrPer(0) And Kin.ProgCode <> "0001" Then
                            AsfD = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / 475
                        Else
                            If Kin.ProgCode <> "0001" Then Asfs = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / 475 Else Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475
                        End If
                    Else
                        ' A program starting before month 5 covers the window start. A departure
                        ' inside the window gives AsfD for other codes and Asfs for "0001". A full
                        ' window with another code leaves both factors at 1.
                        If PrPer(1) <> CDate("31/12/" & Kin.Ketos) Then
                            If Kin.ProgCode = "0001" Then Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475 Else AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate) * 2) / 475
                        Else
                            If Kin.ProgCode = "0001" Then
                                If PrPer(0) < Kin.Kprog(1) Then
                                    Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475
                                Else
                                    If Month(Kin.Kprog(0)) >= 5 Then
                                        Asfs = ((Kin.Kprog(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / 475
                                    Else
                                        Asfs = ((Kin.Kprog(1).ToOADate - CDate("01/05/" & Kin.Ketos).ToOADate + 1) * 2) / 475
                                    End If
                                End If
                            End If
                        End If
                    End If
                    '  Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του έτους (π.χ 1/1/2003-29/2/2003).
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                ' In the end year the span runs from the window start to the program end, or to
                ' the departure when that cuts the window first. The percentages come from the
                ' previous program year.
                Case Year(Kin.Kprog(1))
                    If PrPer(1) <> CDate("31/12/" & Kin.Ketos) And Kin.Kprog(1) >= PrPer(1) Then
                        AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475
                    Else
                        Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475
                    End If
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                Case Else
                    If PrPer(1) <> CDate("31/12/" & Kin.Ketos) Then
                        AsfD = ((PrPer(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / 475
                        If Month(Kin.Kprog(0)) >= 5 Then
                            KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                            KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        Else
                            KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                            KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                        End If
                    Else
                        ' In a middle year with an uncut window, Asfs is the part before the start
                        ' anniversary, and a share strictly between 0 and 1 splits the window
                        ' between two program years. A zero share later becomes 1.
                        If Month(Kin.Kprog(0)) >= 5 Then
                            Asfs = ((CDate(Format(Kin.Kprog(0), "dd/MM/") & Kin.Ketos).ToOADate - PrPer(0).ToOADate - 1) * 2) / 475
                            If Asfs < 0 Then Asfs = 0
                            If Asfs > 0 And Asfs < 1 Then
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                                KatEpid(1, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                KatEpid(1, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            Else
                                KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                                KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                            End If
                        Else
                            KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                            KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                        End If
                    End If
                    If Asfs = 0 Then Asfs = 1
            End Select
            If AsfD > 1 Then AsfD = 1
            If Asfs > 1 Then Asfs = 1
        End If

        ' Kapod 3 works on the whole of Ketos. Spans become factors through ×2/(30 × 12.5) = /375
        ' for IypalOrom 1 or /390 otherwise, so 150 days with IypalOrom 1 give 300/375 = 0.8.
        If Kin.Kapod = 3 Then
            ' # # # # # # # # # # - 1/1 - έως - 31/12 - # # # # # # # # # #
            ' Έξοδος αν το έτος και ο μήνας του ΚΙΝ δεν ανήκουν στο διάστημα προγράμματος.
            If Not ((Year(Kin.Kprog(0)) < Kin.Ketos Or Year(Kin.Kprog(0)) = Kin.Ketos And Month(Kin.Kprog(0)) <= Kin.Kmonth) And Year(Kin.Kprog(1)) >= Kin.Ketos) Then Exit Sub
            PrPer(0) = CDate("01/01/" & Kin.Ketos) : PrPer(1) = CDate("31/12/" & Kin.Ketos)
            If Trim(Kin.Iproslipsi(0)) <> "" Then
                If CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)) <= PrPer(1) Then PrPer(0) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
            End If
            If Trim(Kin.Iapoxorisi(0)) <> "" Then
                If CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) >= PrPer(0) And CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4)) <= PrPer(1) Then PrPer(1) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
            End If

            Select Case Kin.Ketos
                Case Year(Kin.Kprog(0))
                    If PrPer(0) <> CDate("01/01/" & Kin.Ketos) And Kin.Kprog(0) <= PrPer(0) Then
                        AsfD = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / (30 * IIf(Kin.IypalOrom = 1, 12.5, 13))
                        If AsfD > 1 Then AsfD = 1
                    Else
                        If Kin.ProgCode <> "0001" Then
                            Asfs = ((PrPer(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / (30 * IIf(Kin.IypalOrom = 1, 12.5, 13))
                            If Asfs > 1 Then Asfs = 1
                        Else
                            Asfs = ((Kin.Kprog(1).ToOADate - Kin.Kprog(0).ToOADate + 1) * 2) / (30 * IIf(Kin.IypalOrom = 1, 12.5, 13))
                            If Asfs > 1 Then Asfs = 1
                        End If
                    End If
                    ' Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του έτους (π.χ 1/1/2003-29/2/2003).
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                Case Year(Kin.Kprog(1))
                    If PrPer(1) <> CDate("31/12/" & Kin.Ketos) And Kin.ProgCode <> "0001" Then
                        ' When a departure cuts the end-year window, the divisor uses Khmeres/1000
                        ' in place of 12.5 or 13: Khmeres 10000 gives 30 × 10 = 300.
                        AsfD = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / (30 * (Kin.Khmeres / 1000))
                        If AsfD > 1 Then AsfD = 1
                    Else
                        If PrPer(1) <> CDate("31/12/" & Kin.Ketos) Then Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / (30 * (Kin.Khmeres / 1000)) Else Asfs = ((Kin.Kprog(1).ToOADate - PrPer(0).ToOADate + 1) * 2) / (30 * IIf(Kin.IypalOrom = 1, 12.5, 13))
                        ' A negative share ends the procedure here, before any amounts of Kin have
                        ' been cleared or rewritten.
                        If Asfs < 0 Then Exit Sub
                        If Asfs > 1 Then Asfs = 1
                    End If
                    ' Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του προηγούμενου έτους
                    ' (π.χ Ισχύς 1/1/2003-31/12/2003) δηλαδή αυτό που έχει τελικό έτος.
                    KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                    KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                Case Else
                    ' In a middle year, Asfs is the part of the year before the start anniversary
                    ' in Ketos, clamped to 0–1, and is taken only when the anniversary precedes
                    ' the window end. A share strictly between 0 and 1 splits the year; any other
                    ' value sets Asfs to 1 with the previous program year's percentages.
                    If CDate(Format(Kin.Kprog(0), "dd/MM/") & Kin.Ketos) < PrPer(1) Then
                        Asfs = ((CDate(Format(Kin.Kprog(0), "dd/MM/") & Kin.Ketos).ToOADate - PrPer(0).ToOADate - 1) * 2) / (30 * IIf(Kin.IypalOrom = 1, 12.5, 13))
                        If Asfs < 0 Then Asfs = 0
                        If Asfs > 1 Then Asfs = 1
                    End If
                    If Asfs > 0 And Asfs < 1 Then
                        '  Υπολογισμός της αρχικής θέσης επιστροφής για ημέρες του προηγούμενου έτους
                        '  (π.χ Ισχύς 1/1/2003-31/12/2003) δηλαδή αυτό που έχει τελικό έτος.
                        KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        KatEpid(1, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)))
                        KatEpid(1, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)))
                    Else
                        KatEpid(0, 0) = Kin.KposEpid(0, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        KatEpid(0, 1) = Kin.KposEpid(1, Kin.Ketos - Year(Kin.Kprog(0)) - 1)
                        Asfs = 1
                    End If
            End Select
            ' AsfD for Kapod 3 is finally scaled by 0.5 for IypalOrom 1 and 0.52 otherwise.
            AsfD = AsfD * IIf(Kin.IypalOrom = 1, 0.5, 0.52)
        End If

        ' For a split 0/6 month with days, the share is rounded to whole days of both records: 26
        ' combined days and Asfs 0.4 give round(10.4) = 10, so Asfs becomes 10/26 ≈ 0.385.
        ' Full-time instead removes the counterpart's KepidDays from B and from KepidDays, and
        ' turns B into a fraction of Kdays.
        If Asfs <> 0 And Asfs <> 1 And Kin.Kdays <> 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
            If Kin.Iplhres = 1 And Kin.Ifull = 1 Then B = (B - Kinmon.KepidDays) / (Kin.Kdays) : Kin.KepidDays = Kin.KepidDays - Kinmon.KepidDays Else Asfs = RoundNum((Kin.Kdays + Kinmon.Kdays) * Asfs, 0) / (Kin.Kdays + Kinmon.Kdays)
        End If

        ' With IeisfTekm 0, BaseMisTot adds the pay fields, the first five KepidAxia whose
        ' Ktakt(12+i) and KepAsf flags are 1, all 30 Ksposo pairs, and Kaxia 0, 1, 5, 6 and 7.
        ' Otherwise it adds Aapod of the line rows with Atype 0, 1, 2, 3, 5, 6 or 10 and Aepik 0.
        If Kin.IeisfTekm = 0 Then
            BaseMisTot = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma + Kin.KprosDoro + Kin.Kanadrom - Kin.KapiAxia + Kin.KepidT
            For I = 0 To 29
                If I <= 4 Then
                    If Kin.Ktakt(I + 12) = 1 And Kin.KepAsf(I) = 1 Then
                        BaseMisTot = BaseMisTot + Kin.KepidAxia(I)
                    End If
                End If
                BaseMisTot = BaseMisTot + Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
            Next I
            BaseMisTot = BaseMisTot + Kin.Kaxia(0) + Kin.Kaxia(1) + Kin.Kaxia(5) + Kin.Kaxia(6) + Kin.Kaxia(7)
        Else
            BaseMisTot = 0
            For I = 0 To 59
                If (Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10) And Kin.Aepik(I) = 0 Then
                    BaseMisTot = BaseMisTot + Kin.Aapod(I)
                End If
            Next I
        End If
        ' Mis is the same sum taken over Kinmon.
        If Kin.IeisfTekm = 0 Then
            Mis = Kinmon.Kmisthos + Kinmon.Kaxia3 + Kinmon.Kepidoma + Kinmon.KprosDoro + Kinmon.Kanadrom - Kinmon.KapiAxia + Kinmon.KepidT
            For I = 0 To 29
                If I <= 4 Then
                    If Kinmon.Ktakt(I + 12) = 1 And Kinmon.KepAsf(I) = 1 Then
                        Mis = Mis + Kinmon.KepidAxia(I)
                    End If
                End If
                Mis = Mis + Kinmon.Ksposo(I, 0) + Kinmon.Ksposo(I, 1)
            Next I
            Mis = Mis + Kinmon.Kaxia(0) + Kinmon.Kaxia(1) + Kinmon.Kaxia(5) + Kinmon.Kaxia(6) + Kinmon.Kaxia(7)
        Else
            Mis = 0
            For I = 0 To 59
                If (Kinmon.Atype(I) = 0 Or Kinmon.Atype(I) = 1 Or Kinmon.Atype(I) = 2 Or Kinmon.Atype(I) = 3 Or Kinmon.Atype(I) = 5 Or Kinmon.Atype(I) = 6 Or Kinmon.Atype(I) = 10) And Kinmon.Aepik(I) = 0 Then
                    Mis = Mis + Kinmon.Aapod(I)
                End If
            Next I
        End If
        BaseMisAxia(0) = 0 : BaseMisAxia(1) = 0
        ' The ceiling is scaled by Asfs. With KposPlafon 0 or -100 it comes from Kethsymb,
        ' multiplied by 30 for Ikad 5511/5512 (unless -100) or for 6330/6331 with KuseSymb 2. Any
        ' other KposPlafon is used directly. IeidAsf "40" then takes it to 80%.
        If Kin.KposPlafon = 0 Or Kin.KposPlafon = -100 Then
            If (Kin.Ikad = "5511" Or Kin.Ikad = "5512") And Kin.KposPlafon <> -100 Or (Kin.Ikad = "6330" Or Kin.Ikad = "6331") And Kin.KuseSymb = 2 Then
                BaseMisAxia(0) = CInt(Kin.Kethsymb * 30 * Asfs)
            Else
                BaseMisAxia(0) = CInt(Kin.Kethsymb * Asfs)
            End If
        Else
            BaseMisAxia(0) = CInt(Kin.KposPlafon * Asfs)
        End If
        If Kin.IeidAsf = "40" Then
            BaseMisAxia(0) = BaseMisAxia(0) * 0.8
        End If

        ' For Iplhres 0 in 0/6, the ceiling is rebuilt from days: KinsDays = round(ceiling /
        ' 166.667), times the combined days capped at 22, times EpidbMousa. A ceiling of 3000
        ' gives 18, and 25 combined days count as 22.
        If Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
            KinsDays = RoundNum(BaseMisAxia(0) / 166.667, 0)
            BaseMisAxia(0) = KinsDays * IIf((Kin.Kdays + Kinmon.Kdays) <= 22, Kin.Kdays + Kinmon.Kdays, 22) * EpidbMousa
        End If
        ' All 24 KposAxia cells are cleared before being rebuilt. KposUsed keeps the column 1
        ' percentages of both KatEpid rows.
        For I = 0 To 11
            Kin.KposAxia(I, 0) = 0 : Kin.KposAxia(I, 1) = 0
        Next I
        Kin.KposUsed(0) = KatEpid(0, 1) : Kin.KposUsed(1) = KatEpid(1, 1)
        ' Outside the full-time 0/6 path, a split share is scaled up when Khmeres/1000 is below
        ' the branch's threshold. Kapod 2 with Khmeres 20000 and Asfs 0.4 gives 0.4 × 25/20 = 0.5,
        ' capped at 1. For Kapod 2, a program ending on the window end sets the share to 1.
        If Kin.Iplhres <> 1 Or Kin.Ifull <> 1 Or Kin.Kapod <> 0 And Kin.Kapod <> 6 Then
            If Kin.Khmeres <> 0 And Asfs <> 1 Then
                If Kin.Kapod = 1 And Kin.Khmeres / 1000 < 12.5 And Kin.IypalOrom = 1 Then Asfs = (Asfs * 12.5) / (Kin.Khmeres / 1000)
                If Kin.Kapod = 1 And Kin.Khmeres / 1000 < 15 And Kin.IypalOrom <> 1 Then Asfs = (Asfs * 15) / (Kin.Khmeres / 1000)
                If Kin.Kapod = 2 And Kin.Khmeres / 1000 < 25 Then Asfs = (Asfs * 25) / (Kin.Khmeres / 1000) : If Kin.Kprog(1) = PrPer(1) Then Asfs = 1
                If Kin.Kapod = 3 And Kin.Khmeres / 1000 < 12.5 Then Asfs = (Asfs * IIf(Kin.IypalOrom = 1, 12.5, 13)) / (Kin.Khmeres / 1000)
                If Asfs > 1 Then Asfs = 1
            End If
            ' If both bases fit under the ceiling, the ceiling becomes their sum and KposAxia
            ' starts from the counterpart's amounts negated, so only the difference lands on this
            ' record. A zero share skips that seeding.
            If BaseMisTot + Mis <= BaseMisAxia(0) Then
                BaseMisAxia(0) = BaseMisTot + Mis
                If Asfs <> 0 Then
                    For I = 0 To 11
                        Kin.KposAxia(I, 0) = Kinmon.KposAxia(I, 0) * (-1) : Kin.KposAxia(I, 1) = Kinmon.KposAxia(I, 1) * (-1)
                    Next I
                End If
            Else
                ' Above the ceiling, Iplhres 0 limits the two KepidDays to 22 together (15 and 10
                ' give 12 for this record) and rebuilds the ceiling as KinsDays × KepidDays ×
                ' EpidbMousa. Part-time still subtracts the counterpart's amounts.
                If Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
                    If Kin.KepidDays + Kinmon.KepidDays > 22 Then Kin.KepidDays = Kin.KepidDays + (22 - Kin.KepidDays - Kinmon.KepidDays)
                    BaseMisAxia(0) = KinsDays * Kin.KepidDays * EpidbMousa
                End If
                If Kin.Iplhres = 1 And Kin.Ifull = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
                    For I = 0 To 11
                        Kin.KposAxia(I, 0) = Kinmon.KposAxia(I, 0) * (-1) : Kin.KposAxia(I, 1) = Kinmon.KposAxia(I, 1) * (-1)
                    Next I
                End If
            End If
        End If
        ' A split month divides the amount: part 1 = round(amount × (1 - Asfs)) and part 0 keeps
        ' the rest, so 1000 with Asfs 0.3 gives 700 and 300. ProgCode "0001" outside 0/6 first
        ' caps the amount at BaseMisTot. With kepidBool, part 1 is also capped at amount ×
        ' (combined days - counterpart KepidDays - Kdays × B) / 25.
        If Asfs <> 1 Then
            If Kin.ProgCode = "0001" And Kin.Kapod <> 0 And Kin.Kapod <> 6 Then If BaseMisAxia(0) > BaseMisTot Then BaseMisAxia(0) = BaseMisTot
            BaseMisAxia(1) = RoundNum(BaseMisAxia(0) * (1 - Asfs), 0)
            BaseMisAxia(0) = BaseMisAxia(0) - BaseMisAxia(1)
            If Kin.Iplhres = 1 And Kin.Ifull = 1 And kepidBool Then
                If BaseMisAxia(1) > RoundNum(((BaseMisAxia(0) + BaseMisAxia(1)) * (Kin.Kdays + Kinmon.Kdays - Kinmon.KepidDays - Kin.Kdays * B)) / 25, 0) Then
                    BaseMisAxia(1) = RoundNum(((BaseMisAxia(0) + BaseMisAxia(1)) * (Kin.Kdays + Kinmon.Kdays - Kinmon.KepidDays - Kin.Kdays * B)) / 25, 0)
                End If
            End If
        End If
        ' Full-time 0/6 compares this record's share of its base (BaseMisTot × B) plus the
        ' counterpart's share (Mis × its KepidDays / Kdays, skipped for "0001") with part 0. If
        ' they fit, part 0 becomes this record's share, capped at Kplaf(0, 0); if not, the
        ' counterpart's amounts are subtracted only while AsfD is still 1.
        If Kin.Iplhres = 1 And Kin.Ifull = 1 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
            KinsMeres = 0 : KinsDays = 0
            KinsDays = CInt(BaseMisTot * B)
            If Kinmon.Kdays <> 0 And Kin.ProgCode <> "0001" Then KinsMeres = CInt(Mis * (Kinmon.KepidDays / Kinmon.Kdays))
            If KinsDays + KinsMeres <= BaseMisAxia(0) Then
                BaseMisAxia(0) = KinsDays
                If BaseMisAxia(0) > Kin.Kplaf(0, 0) Then BaseMisAxia(0) = Kin.Kplaf(0, 0)
            Else
                If AsfD = 1 Then
                    For I = 0 To 11
                        Kin.KposAxia(I, 0) = Kinmon.KposAxia(I, 0) * (-1) : Kin.KposAxia(I, 1) = Kinmon.KposAxia(I, 1) * (-1)
                    Next I
                End If
            End If
            ' With kepidBool, part 1 repeats the same test using the remaining fractions 1 - B for
            ' this record and (Kdays - KepidDays) / Kdays for the counterpart.
            If kepidBool Then
                KinsDays = 0 : KinsMeres = 0
                KinsDays = CInt(BaseMisTot * (1 - B))
                If Kinmon.Kdays <> 0 Then KinsMeres = CInt(Mis * ((Kinmon.Kdays - Kinmon.KepidDays) / Kinmon.Kdays))
                If KinsDays + KinsMeres <= BaseMisAxia(1) Then BaseMisAxia(1) = KinsDays
            End If
        End If

        ' Asfs is reset for the line split below. Full-time uses B. Otherwise, when the base is
        ' below both parts and the counterpart has days, Asfs becomes part 0 less the
        ' counterpart's day share of Mis, over BaseMisTot, floored at 0.
        If Asfs <> 1 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
            If Kin.Iplhres = 1 And Kin.Ifull = 1 Then
                Asfs = B
            Else
                If BaseMisTot < BaseMisAxia(0) + BaseMisAxia(1) And Kinmon.Kdays <> 0 Then
                    Asfs = (BaseMisAxia(0) - (Mis * Kinmon.KepidDays) / Kinmon.Kdays) / BaseMisTot
                    If Asfs <= 0 Then Asfs = 0
                End If
            End If
        End If
        ' A slot is filled when its Kpaket lies outside the text range "023"–"042" (or Ketos is at
        ' or past the year in the test) and is not "047". Either Ktameio must be "0001", or the
        ' epik/epag flags and KhasEpid must allow it. Kposost is read in millionths and KatEpid in
        ' hundredths: part 1000, Kposost 100000 and KatEpid 50 give 1000 × 0.1 × 0.5 = 50.
        For I = 0 To 11
            If (Kin.Kpaket(I) < "023" Or Kin.Kpaket(I) > "042" Or Kin.Ketos >= 2017) And Kin.Kpaket(I) <> "047" Then
                If Kin.Ktameio(I) = "0001" And (Kin.KtamEpik(I) = 0 Or Kin.ProgCode = "0001") Or Kin.KtamEpag(I) <> 1 And Kin.KtamEpik(I) = 1 And Kin.Ikad <> "5511" And Kin.Ikad <> "5512" And Kin.KhasEpid = 1 Then
                    Kin.KposAxia(I, 0) = Kin.KposAxia(I, 0) + RoundNum((BaseMisAxia(0) * (Kin.Kposost(I, 0) / 1000000)) * (KatEpid(0, 0) / 100), 0) + RoundNum((BaseMisAxia(0) * (Kin.Kposost(I, 1) / 1000000)) * (KatEpid(0, 1) / 100), 0)
                    ' For EergTyp 1 to 3 with Kapod 0 or at least 4, the Kconst pair is added to
                    ' column 0 only if the result stays within the slot's summed Kergaz and Kergod
                    ' values.
                    If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then
                        If Kin.KposAxia(I, 0) + Kin.Kconst(I, 0) + Kin.Kconst(I, 1) <= Kin.KergazAx(I, 0) + Kin.KergodAx(I, 0) + Kin.KergazAx(I, 1) + Kin.KergodAx(I, 1) Then
                            Kin.KposAxia(I, 0) = Kin.KposAxia(I, 0) + Kin.Kconst(I, 0) + Kin.Kconst(I, 1)
                        End If
                    End If
                    ' Column 1 applies part 1 with the KatEpid row 1 percentages; while row 1 is
                    ' zero it adds nothing.
                    Kin.KposAxia(I, 1) = Kin.KposAxia(I, 1) + RoundNum((BaseMisAxia(1) * (Kin.Kposost(I, 0) / 1000000)) * (KatEpid(1, 0) / 100), 0) + RoundNum((BaseMisAxia(1) * (Kin.Kposost(I, 1) / 1000000)) * (KatEpid(1, 1) / 100), 0)
                End If
            End If
        Next I

        'Σύγκριση σύνολου ασφάλισης πριν και μετά τον υπολογισμό
        For I = 0 To 11
            IGIAi = IGIAi + Kin.KposAxia(I, 0) + Kin.KposAxia(I, 1)
        Next I
        ' Only for periods up to the year and month in the test, and only when Ergasia(16) is 2,
        ' does a changed total raise message 65.
        If Kin.Ketos <= 2010 Or (Kin.Ketos = 2011 And Kin.Kmonth <= 2) Then
            If IGIA <> IGIAi And Ergasia(16) = 2 Then If ShowMess Then ErrMess(65, Kin.Ccode, Kin.Ecode, 0)
        End If
        ' Apo and Kath start at the first line row with Atype -1. Rows before it are processed,
        ' and split-off remainders are written from Apo on. If no such row exists both stay 0 and
        ' the line loop does not run.
        Dim Apo As Byte, Kath As Byte : Apo = 0 : Kath = 0
        For I = 0 To 59
            If Kin.Atype(I) = -1 Then Apo = I : Kath = I : Exit For
        Next I
        ' KTakt(J) marks that slot J's Kconst pair has not yet been added to a line's Amee, so the
        ' pair is added once per slot.
        For J = 0 To 11
            KTakt(J) = True
        Next J
        ' When the month is unsplit and the ceiling equals both bases, the counterpart's part is
        ' dropped. In a split month, unless the code is "0001", its day share of Mis is removed,
        ' so part 0 matches this record's lines.
        If Asfs = 1 And BaseMisAxia(0) = BaseMisTot + Mis Then BaseMisAxia(0) = BaseMisTot
        If Asfs <> 1 And Kinmon.Kdays <> 0 And Kin.ProgCode <> "0001" Then BaseMisAxia(0) = BaseMisAxia(0) - (Mis * Kinmon.KepidDays) / Kinmon.Kdays
        For I = 0 To Kath - 1
            ' Line rows use the same package exclusions as the slots plus "025". ProgCode "0001"
            ' also admits Atype 4 and 8.
            If (Kin.Apaket(I) < "023" Or Kin.Apaket(I) > "042" Or Kin.Ketos >= 2017) And Kin.Apaket(I) <> "025" And Kin.Apaket(I) <> "047" Then
                If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Or Kin.ProgCode = "0001" And (Kin.Atype(I) = 4 Or Kin.Atype(I) = 8) Then
                    B = Kin.Adays(I)
                    If Not B = RoundNum(B * Asfs, 0) And (RoundNum(B * Asfs, 0) <> 0) Or (Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 8) And Asfs <> 1 Then
                        Kin.Atype(Apo) = Kin.Atype(I) : Kin.Ahmer(Apo) = Kin.Ahmer(I) : Kin.Apaket(Apo) = Kin.Apaket(I) : Kin.Aepik(Apo) = Kin.Aepik(I) : Kin.Aapo(Apo) = Kin.Aapo(I) : Kin.Aeos(Apo) = Kin.Aeos(I)
                        Kin.Adays(Apo) = Kin.Adays(I) : Kin.Aapod(Apo) = Kin.Aapod(I) : Kin.AergazAx(Apo) = Kin.AergazAx(I) : Kin.AergodAx(Apo) = Kin.AergodAx(I) : Kin.Aeee(Apo) = Kin.Aeee(I)
                        Kin.Adays(I) = RoundNum(Kin.Adays(I) * Asfs, 0) : Kin.Aapod(I) = RoundNum(Kin.Aapod(I) * Asfs, 0)
                        If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And I = 0 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then
                            Kin.AergazAx(I) = RoundNum((Kin.AergazAx(I) - Kin.Kconst(I, 0)) * Asfs, 0) + Kin.Kconst(I, 0) : Kin.AergodAx(I) = RoundNum((Kin.AergodAx(I) - Kin.Kconst(I, 1)) * Asfs, 0) + Kin.Kconst(I, 1)
                        Else
                            Kin.AergazAx(I) = RoundNum(Kin.AergazAx(I) * Asfs, 0) : Kin.AergodAx(I) = RoundNum(Kin.AergodAx(I) * Asfs, 0)
                        End If
                        Kin.Aeee(I) = RoundNum(Kin.Aeee(I) * Asfs, 0)
                    End If
                    For J = 0 To 11
                        ' A row's Amee is its proportion of slot J's column 0, KposAxia(J, 0) ×
                        ' Aapod / part 0; for example 50 × 300/1000 = 15. Only the first matching
                        ' slot is used, and nothing is set when part 0 is zero or below Aapod. For
                        ' EergTyp 1 to 3, Kconst is removed before the proportion and given to the
                        ' slot's first row.
                        If (Kin.Kpaket(J) = Kin.Apaket(I) Or Kin.Dpaket(J) = Kin.Apaket(I) And Kin.EergTyp >= 1 And Kin.EergTyp <= 3) And BaseMisAxia(0) <> 0 And Kin.Aapod(I) <= BaseMisAxia(0) Then
                            If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then Kin.KposAxia(J, 0) = Kin.KposAxia(J, 0) - Kin.Kconst(J, 0) - Kin.Kconst(J, 1)
                            Kin.Amee(I) = RoundNum(Kin.KposAxia(J, 0) * (Kin.Aapod(I) / BaseMisAxia(0)), 0)
                            If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then
                                If KTakt(J) = True Then Kin.Amee(I) = Kin.Amee(I) + Kin.Kconst(J, 0) + Kin.Kconst(J, 1)
                                Kin.KposAxia(J, 0) = Kin.KposAxia(J, 0) + Kin.Kconst(J, 0) + Kin.Kconst(J, 1)
                                KTakt(J) = False
                            End If
                            Exit For
                        End If
                    Next J
                    ' Apos takes the first nonzero percentage of KatEpid row 0, or of row 1 when
                    ' only part 1 carries an amount.
                    If BaseMisAxia(0) = 0 And BaseMisAxia(1) <> 0 Then
                        If KatEpid(1, 0) <> 0 Then Kin.Apos(I) = KatEpid(1, 0) Else Kin.Apos(I) = KatEpid(1, 1)
                    Else
                        If KatEpid(0, 0) <> 0 Then Kin.Apos(I) = KatEpid(0, 0) Else Kin.Apos(I) = KatEpid(0, 1)
                    End If
                    ' The copy at Apo becomes the remainder, original minus scaled, so 15 of the
                    ' 25 days. It gets its Amee from column 1 in proportion to part 1, row 1's
                    ' percentage in Apos, and Dpaket for EergTyp 1 to 3, then Apo advances. The
                    ' test repeats the earlier one with the saved count B, so it gives the same
                    ' answer.
                    If Not B = RoundNum(B * Asfs, 0) And (RoundNum(B * Asfs, 0) <> 0) Or (Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 8) And Asfs <> 1 Then
                        Kin.Adays(Apo) = Kin.Adays(Apo) - Kin.Adays(I) : Kin.Aapod(Apo) = Kin.Aapod(Apo) - Kin.Aapod(I) : Kin.AergazAx(Apo) = Kin.AergazAx(Apo) - Kin.AergazAx(I) : Kin.AergodAx(Apo) = Kin.AergodAx(Apo) - Kin.AergodAx(I) : Kin.Aeee(Apo) = Kin.Aeee(Apo) - Kin.Aeee(I)
                        For J = 0 To 11
                            If Kin.Kpaket(J) = Kin.Apaket(Apo) Or Kin.Dpaket(J) = Kin.Apaket(Apo) And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 Then
                                If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then Kin.KposAxia(J, 0) = Kin.KposAxia(J, 0) - Kin.Kconst(J, 0) - Kin.Kconst(J, 1)
                                Kin.Amee(Apo) = RoundNum(Kin.KposAxia(J, 1) * (Kin.Aapod(Apo) / BaseMisAxia(1)), 0)
                                If Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And (Kin.Kapod = 0 Or Kin.Kapod >= 4) Then Kin.KposAxia(J, 0) = Kin.KposAxia(J, 0) + Kin.Kconst(J, 0) + Kin.Kconst(J, 1) : Kin.Apaket(Apo) = Kin.Dpaket(J)
                                Exit For
                            End If
                        Next J
                        If KatEpid(1, 0) <> 0 Then Kin.Apos(Apo) = KatEpid(1, 0) Else Kin.Apos(Apo) = KatEpid(1, 1)
                        Apo = Apo + 1
                    End If
                End If
            End If
        Next I
        'Στην περίπτωση που σημειωθεί διαφορά διαβάζω το πρόγραμμα ξανά για να προστεθεί ότι υπολείπεται.
        For J = 0 To 11
            ' Rounding can leave a slot's line Amee total off its KposAxia total. The gap goes to
            ' the last matching row, scanning down from row 59, whose Aergaz + Aergod can hold it:
            ' a total of 98 against 100 adds 2 there.
            B = 0
            For I = 0 To 59
                If Kin.Kpaket(J) = Kin.Apaket(I) Or Kin.Dpaket(J) = Kin.Apaket(I) And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 Then
                    If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Or Kin.ProgCode = "0001" And (Kin.Atype(I) = 4 Or Kin.Atype(I) = 8) Then
                        B = B + Kin.Amee(I)
                    End If
                End If
            Next I
            If B <> Kin.KposAxia(J, 0) + Kin.KposAxia(J, 1) Then
                For I = 59 To 0 Step -1
                    If Kin.Kpaket(J) = Kin.Apaket(I) Or Kin.Dpaket(J) = Kin.Apaket(I) And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 Then
                        If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Or Kin.ProgCode = "0001" And (Kin.Atype(I) = 4 Or Kin.Atype(I) = 8) Then
                            If Kin.AergazAx(I) + Kin.AergodAx(I) >= Kin.Amee(I) + Kin.KposAxia(J, 0) + Kin.KposAxia(J, 1) - B Then
                                Kin.Amee(I) = Kin.Amee(I) + Kin.KposAxia(J, 0) + Kin.KposAxia(J, 1) - B
                                Exit For
                            End If
                        End If
                    End If
                Next I
            End If
        Next J
        'Έλεγχος άν τηρέιται η διαφορά των +-5 στην πόρεια των ασφαλιστικών 
        For I = 0 To 59
            ' An Amee within 5 of its row's cap is set equal to it. The cap is Aergaz + Aergod
            ' when either KatEpid column 0 value is nonzero, otherwise Aergod alone.
            If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Or Kin.ProgCode = "0001" And (Kin.Atype(I) = 4 Or Kin.Atype(I) = 8) Then
                If Math.Abs(Kin.Amee(I) - Kin.AergazAx(I) - Kin.AergodAx(I)) <= 5 And KatEpid(0, 0) + KatEpid(1, 0) <> 0 Or Math.Abs(Kin.Amee(I) - Kin.AergodAx(I)) <= 5 And KatEpid(0, 0) + KatEpid(1, 0) = 0 Then
                    If KatEpid(0, 0) + KatEpid(1, 0) <> 0 Then Kin.Amee(I) = Kin.AergazAx(I) + Kin.AergodAx(I) Else Kin.Amee(I) = Kin.AergodAx(I)
                End If
            End If
        Next I
        ' After those adjustments, a named slot whose nonzero line total differs has KposAxia
        ' brought in line. Column 0 absorbs the difference when it is nonzero; otherwise column 1
        ' takes the whole total.
        For J = 0 To 11
            'Διαφορά στην 2η περίπτωση αξίας
            If Trim(Kin.Kpaket(J)) <> "" Then
                B = 0
                For I = 0 To 59
                    If Kin.Kpaket(J) = Kin.Apaket(I) Or Kin.Dpaket(J) = Kin.Apaket(I) And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 Then
                        If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Or Kin.ProgCode = "0001" And (Kin.Atype(I) = 4 Or Kin.Atype(I) = 8) Then
                            B = B + Kin.Amee(I)
                        End If
                    End If
                Next I
                If B <> Kin.KposAxia(J, 0) + Kin.KposAxia(J, 1) And B <> 0 Then
                    If Kin.KposAxia(J, 0) <> 0 Then
                        Kin.KposAxia(J, 0) = B - Kin.KposAxia(J, 1)
                    Else
                        Kin.KposAxia(J, 1) = B
                    End If
                End If
            End If
        Next J

        ' Any row whose Amee still exceeds its cap, by the same rule, raises message 62 when
        ' ShowMess is set. Atype 4 and 8 are not checked here.
        For I = 0 To 59
            If Kin.Atype(I) = 0 Or Kin.Atype(I) = 1 Or Kin.Atype(I) = 2 Or Kin.Atype(I) = 3 Or Kin.Atype(I) = 5 Or Kin.Atype(I) = 6 Or Kin.Atype(I) = 10 Then
                If Kin.Amee(I) > Kin.AergazAx(I) + Kin.AergodAx(I) And KatEpid(0, 0) + KatEpid(1, 0) <> 0 Or Kin.Amee(I) > Kin.AergodAx(I) And KatEpid(0, 0) + KatEpid(1, 0) = 0 Then
                    If ShowMess Then ErrMess(62, Kin.Ccode, Kin.Ecode, 0)
                End If
            End If
        Next I

        On Error GoTo 0
        Exit Sub
ErrResume:
        Resume Next
' Target of the early jump in the Kapod 1 branch; it only switches error handling off before the
' procedure ends.
LEnd:
        On Error GoTo 0
    End Sub
End Module
