Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Public Class RolEnhm
    Inherits System.Windows.Forms.Form

    Private Sub FixMisth()

        Dim RsTmp As New Recordset
        Dim Wd1(2) As Integer
        Dim Wtemp1 As Integer
        Dim Wtemp2 As Integer
        Dim HmerArgi As String
        Dim EksYper(1) As Single
        Dim WeekWrk As String
        Dim Wmon As Byte
        Dim Asthdays As Byte
        Dim MaxDay As Byte
        Dim AsthCnt(1) As Byte
        Dim LongAsth As Boolean
        Dim AsthTct As Short

        ' This stage runs when no record exists yet (TaktExist false) or when TropOld forces a
        ' rebuild.
        If Not TaktExist Or TropOld.CheckState = CheckState.Checked Then
            OneFnd = True
            Kin.Ketos = Val(Etos.Text)
            Kin.Kmonth = Val(Mon.Text)
            Kin.Kapod = 0
            LoadKinErg(Kin, RstRslt, True, False, True, True, False)
            Kin.IyperCalc = 0
            CalcHmerol(Kin, True, False)
            For I = 1 To Len(EdayWrk)
                If (Kin.Iplhres = 0 Or Kin.Ifull = 0) And Kin.Khmerol(I - 1) = 1 Then
                    ' With Monday as the first day, Weekday minus 1 yields 0 for Monday through 6
                    ' for Sunday. Values 0 to 4 are therefore Monday to Friday. The date string is
                    ' built as day/month/year.
                    DayWeek = Weekday(CDate(I & "/" & Val(Mon.Text) & "/" & Val(Etos.Text)), FirstDayOfWeek.Monday) - 1
                    If DayWeek <= 4 Then
                        EksYper(1) += 80
                    End If
                    EksYper(0) = EksYper(0) + Oyper(DayWeek, 0) + Oyper(DayWeek, 1) + Oyper(DayWeek, 2)
                End If
                If Kin.Khmerol(I - 1) = 1 And Mid(EdayWrk, I, 1) = "0" Then
                    ' Scans the first 20 entries of GlComp.Cargies, or 30 when field 147 is 1.
                    ' Each entry's first four characters are a DDMM key. For example, day 5 of
                    ' month 3 gives "0503", and a match flags that day as 1 in EdayWrk.
                    For J = 0 To 19 + IIf(RstRslt.Fields(147).Value = 1, 10, 0)

                        If IIf(I <= 9, "0" & I, CStr(I)) & IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) = Mid(GlComp.Cargies(J), 1, 4) Then
                            Mid(EdayWrk, I, 1) = "1"
                            Exit For
                        End If
                    Next J
                End If
            Next I

            ' For every serial whose last five characters differ from this value, HmerArgi saves
            ' the old Khmerol flags as a string. Khmerol is then replaced by the EdayWrk flags
            ' before CalcHmErg. The run scan below compares the two.
            If VB.Right(Appl.SerialNo, 5) <> "50082" Then

                HmerArgi = ""

                For I = 1 To Len(EdayWrk)

                    HmerArgi = HmerArgi & Kin.Khmerol(I - 1)

                    If Mid(EdayWrk, I, 1) = "1" Then
                        Kin.Khmerol(I - 1) = 1
                    Else
                        Kin.Khmerol(I - 1) = 0
                    End If

                Next I

                CalcHmErg(Kin)

            End If

            CalcHmAsf(Kin)

            If Mid(RstRslt.Fields(129).Value, 2, 1) = "1" Then
                ' Moves the gap between EksYper(1) and EksYper(0) out of Eyper(0), taking no more
                ' than Eyper(0) holds. For example, a gap of 10 with Eyper(0)=25 leaves 15 and
                ' sets Khours(0) to 10/1.25=8.
                If EksYper(1) > EksYper(0) And Eyper(0) > 0 Then
                    If Eyper(0) > EksYper(1) - EksYper(0) Then
                        Eyper(0) = Eyper(0) - (EksYper(1) - EksYper(0))
                        Kin.Khours(0) = (EksYper(1) - EksYper(0)) / 1.25
                    Else
                        Kin.Khours(0) = Eyper(0) / 1.25
                        Eyper(0) = 0
                    End If
                End If
                If Mid(RstRslt.Fields(129).Value, 4, 1) = "1" Then
                    ' EapTm and Eyper(0) cancel each other: the smaller is subtracted from the
                    ' larger and then zeroed. For example, EapTm 12 and Eyper(0) 5 give EapTm 7
                    ' and Eyper(0) 0.
                    If EapTm > Eyper(0) Then
                        EapTm -= Eyper(0)
                        Eyper(0) = 0
                    Else
                        Eyper(0) = Eyper(0) - EapTm
                        EapTm = 0
                    End If
                End If
                If Eyper(0) > 0 Then
                    ' Khours(0) is capped at GlParam.Yper(0)*10. For example, Yper(0)=2 with
                    ' Eyper(0)=30 gives Khours(0)=20 and leaves 10 for the tiers below.
                    If Eyper(0) > GlParam.Yper(0) * 10 Then
                        Kin.Khours(0) = GlParam.Yper(0) * 10
                        Eyper(0) = Eyper(0) - GlParam.Yper(0) * 10
                    Else
                        Kin.Khours(0) = Eyper(0)
                        Eyper(0) = 0
                    End If
                End If
                If Eyper(0) > 0 Then
                    Wd1(0) = 0
                    Wd1(1) = 0
                    Wd1(2) = 0
                    ' Sums slots 02 to 04 over this employee's earlier months of the same year.
                    ' Quotes are doubled so that the codes stay valid SQL literals. A SUM over no
                    ' rows returns NULL, so each Wd1 entry stays 0 in that case.
                    RsTmp.Open("Select Sum(Khours02),Sum(Khours03),Sum(Khours04) From Kins" &
                               " Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") &
                               "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") &
                               "' And Ketos=" & Val(Etos.Text) & " And Kmonth<" & Val(Mon.Text),
                               MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly, -1)
                    If RsTmp.RecordCount > 0 Then
                        If Not IsDBNull(RsTmp.Fields(0).Value) Then Wd1(0) = RsTmp.Fields(0).Value
                        If Not IsDBNull(RsTmp.Fields(1).Value) Then Wd1(1) = RsTmp.Fields(1).Value
                        If Not IsDBNull(RsTmp.Fields(2).Value) Then Wd1(2) = RsTmp.Fields(2).Value
                    End If
                    RsTmp.Close()
                    ' Fills tiers 1 to 3, or only 1 and 2 for the matching serial, in order. Each
                    ' tier is filled up to its cap of GlParam.Yper(I)*10, minus what earlier
                    ' months already used. A tier with a zero Yper, or one that is already full,
                    ' is skipped. The loop stops once the remainder fits. For example, with cap 50
                    ' and Wd1 40, only 10 is added.
                    For I = 1 To 3 - IIf(VB.Right(Appl.SerialNo, 5) = "50082", 1, 0)
                        If GlParam.Yper(I) <> 0 Then
                            If Wd1(I - 1) < GlParam.Yper(I) * 10 Then
                                If Wd1(I - 1) + Eyper(0) > GlParam.Yper(I) * 10 Then
                                    Kin.Khours(I) += GlParam.Yper(I) * 10 - Wd1(I - 1)
                                    Eyper(0) = Eyper(0) - Kin.Khours(I)
                                Else
                                    Kin.Khours(I) += Eyper(0)
                                    Eyper(0) = 0
                                    Exit For
                                End If
                            End If
                        End If
                    Next I
                    ' Anything left after all tiers goes to Khours(4).
                    If Eyper(0) > 0 Then Kin.Khours(4) += Eyper(0)
                End If
                If Eyper(8) > 0 Then
                    Kin.Khours(4) += Eyper(8)
                End If
                ' Each remaining Eyper slot is copied to its own Khours slot together with a fixed
                ' KhoursSyn value.
                If Eyper(7) > 0 Then
                    Kin.Khours(8) = Eyper(7)
                    Kin.KhoursSyn(0) = 130
                End If
                If Eyper(4) > 0 Then
                    Kin.Khours(9) = Eyper(4)
                    Kin.KhoursSyn(1) = 125
                End If
                If Eyper(5) > 0 Then
                    Kin.Khours(10) = Eyper(5)
                    Kin.KhoursSyn(2) = 150
                End If
                If Eyper(6) > 0 Then
                    Kin.Khours(11) = Eyper(6)
                    Kin.KhoursSyn(3) = 175
                End If
            End If

            If Mid(RstRslt.Fields(129).Value, 5, 1) = "1" Then
                Kin.Khour = EapTm * 10
            End If

            If Mid(RstRslt.Fields(129).Value, 3, 1) = "1" Then
                Kin.Khours(5) = Eyper(1)
                Kin.Khours(6) = Eyper(2)
                Kin.Khours(7) = Eyper(3)
            End If

            ' A run opens on a day that HmerArgi flagged 1 but EdayWrk now flags 0. That day's
            ' Khmerol is restored and counted in Asthdays. Later days that are 0 in both strings
            ' extend the run without being counted. WeekWrk keeps the run's start as DDMM plus the
            ' year of Sdate.
            If Mid(RstRslt.Fields(129).Value, 7, 1) = "1" Then
                Asthdays = 0
                WeekWrk = ""
                AsthCnt(0) = 0
                AsthCnt(1) = 3
                LongAsth = False
                For I = 1 To Len(EdayWrk)
                    If (Mid(HmerArgi, I, 1) = "1" And Mid(EdayWrk, I, 1) = "0") Or
                        (Mid(HmerArgi, I, 1) = "0" And Mid(EdayWrk, I, 1) = "0" And Asthdays <> 0) Then
                        If Mid(HmerArgi, I, 1) = "1" And Mid(EdayWrk, I, 1) = "0" Then
                            Kin.Khmerol(I - 1) = 1
                            Asthdays += 1
                        End If
                        If WeekWrk = "" Then WeekWrk = IIf(I <= 9, "0" & I, CStr(I)) &
                                IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) & Year(Sdate)
                    End If
                    ' A day flagged 1 in both strings ends the open run. The exception is a day
                    ' listed among the first 30 Cargies entries, which the run spans instead.
                    If Mid(HmerArgi, I, 1) = "1" And Mid(EdayWrk, I, 1) = "1" And Asthdays <> 0 Then
                        ArgDay = False
                        For J = 0 To 29
                            If IIf(I <= 9, "0" & I, CStr(I)) &
                                IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) = Mid(GlComp.Cargies(J), 1, 4) Then
                                ArgDay = True
                                Exit For
                            End If
                        Next J
                        If Not ArgDay Then

                            FixAsth(WeekWrk, Asthdays, AsthTct, Wmon, MaxDay, RsTmp, LongAsth, AsthCnt)

                        End If
                    End If
                Next I
                I -= 1
                If Asthdays <> 0 Then

                    FixAsth(WeekWrk, Asthdays, AsthTct, Wmon, MaxDay, RsTmp, LongAsth, AsthCnt)


                End If
            End If

            CalcMis(Kin, 1, False, True, False)
            CalcKinSums(Kin)
            ' The record is saved only when Khmeres, Sapod or Skrat is nonzero. InsertBasics
            ' creates the base row only when none existed.
            If Kin.Khmeres <> 0 Or Kin.Sapod <> 0 Or Kin.Skrat <> 0 Then
                If Not TaktExist Then
                    InsertBasics(Kin)
                End If
                UpdateKins(Kin)
                UpdateKinsIst(Kin)
                UpdateKinsApd(Kin)
            End If
        End If

        If Not AdExist Or TropOld.CheckState = CheckState.Checked Then
            ' This second record uses Kapod 6 and needs flag position 6. Its days come from
            ' CalcDays, with Wtemp1 and Wtemp2 receiving outputs.
            If Mid(RstRslt.Fields(129).Value, 6, 1) = "1" Then
                OneFnd = True
                Kin.Ketos = Val(Etos.Text)
                Kin.Kmonth = Val(Mon.Text)
                Kin.Kapod = 6
                LoadKinErg(Kin, RstRslt, True, False, True, True, False)
                CalcDays(Kin, Wtemp1, Wtemp2, False, False, True, False, False, True, True, False)
                If Kin.Khmeres <> 0 Then
                    CalcHmAsf(Kin)
                    CalcMis(Kin, 1, False, True, False)
                    CalcKinSums(Kin)
                    If Not AdExist Then
                        InsertBasics(Kin)
                    End If
                    UpdateKins(Kin)
                    UpdateKinsIst(Kin)
                    UpdateKinsApd(Kin)
                End If
            End If
        End If

        RsTmp = Nothing

    End Sub

    Private Sub FixAsth(ByRef Wdate As String, ByRef Asthdays As Byte, ByRef Wyear As Short, ByRef Wmon As Byte,
                        ByRef MaxDay As Byte, ByRef Rslt As Recordset, ByRef LongAsth As Boolean, ByRef AsthCnt() As Byte)

        ' A run of at most 3 days that starts on day 1 may continue the previous month. For
        ' example, when Mon is 1, the code looks at month 12 of the previous year. The run counts
        ' as long if characters 9 and 10 of any of that month's three KasthDt fields equal the
        ' month's last day.
        If Val(VB.Left(Wdate, 2)) = 1 And Asthdays <= 3 Then
            Wyear = IIf(Val(Mon.Text) = 1, Val(Etos.Text) - 1, Val(Etos.Text))
            Wmon = IIf(Val(Mon.Text) = 1, 12, Val(Mon.Text) - 1)
            MaxDay = GetMaxMonthDay(Wyear, Wmon)
            Rslt.Open("Select KasthDt1,KasthDt2,KasthDt3 From Kins" &
                      " Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") &
                      "' And Ecode='" & Replace(RstRslt.Fields(1).Value & "", "'", "''") &
                      "' And Ketos=" & Wyear & " And Kmonth=" & Wmon & " And Kapod=0",
                      MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
            If Rslt.RecordCount > 0 Then
                ' If no previous-month row is found, LongAsth keeps the value passed in.
                LongAsth = Val(Mid(Rslt.Fields(0).Value, 9, 2)) = MaxDay Or
                    Val(Mid(Rslt.Fields(1).Value, 9, 2)) = MaxDay Or
                    Val(Mid(Rslt.Fields(2).Value, 9, 2)) = MaxDay
            End If
            Rslt.Close()
        End If
        ' Long runs fill slot pairs 0 to 2 (KasthDt indices 0 to 5), and short runs fill pairs 3
        ' to 5 (indices 6 to 11), with AsthCnt counting each group. Once a group is full, further
        ' runs are not stored. The start date goes at the even index and the end date at the odd
        ' index. The end date is built from I, Mon and Etos.
        If Asthdays > 3 Or LongAsth Then
            If AsthCnt(0) <= 2 Then
                Kin.KasthDt(AsthCnt(0) * 2) = Wdate
                Kin.KasthDt(AsthCnt(0) * 2 + 1) = IIf(I <= 9, "0" & I, CStr(I)) &
                    IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) & Val(Etos.Text)
                CalcHmAsth(Kin, AsthCnt(0) * 2, True)
                AsthCnt(0) += 1
            End If
        Else
            If AsthCnt(1) <= 5 Then
                Kin.KasthDt(AsthCnt(1) * 2) = Wdate
                Kin.KasthDt(AsthCnt(1) * 2 + 1) = IIf(I <= 9, "0" & I, CStr(I)) &
                    IIf(Val(Mon.Text) <= 9, "0" & Val(Mon.Text), CStr(Val(Mon.Text))) & Val(Etos.Text)
                CalcHmAsth(Kin, AsthCnt(1) * 2, True)
                AsthCnt(1) += 1
            End If
        End If
        ' The totals are recomputed after every closed run. Wdate, Asthdays and LongAsth are then
        ' reset through ByRef for the caller's next run.
        CalcHmErg(Kin)
        Asthdays = 0
        Wdate = ""
        LongAsth = False

    End Sub

End Class
