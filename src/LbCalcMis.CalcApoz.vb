' Works out the severance entitlement for one employee record: CalcApoz counts service days
' through SumWorkDays, turns them into months, looks up a day allowance in a Codes table, then
' caps, halves or scales it and writes the result into Khmeres and Khour. SumWorkDays has to run
' before the cap is checked, because it sets the module-level MaxApol that CalcApoz reads;
' CalcApoz also resets CstMon. When the record is switched from type 2 to the employee scale,
' KmoMisth is rebuilt from at most three earlier months of Kins rows. CalcMaxSymb runs last and
' fills MaxSymbApod for the pay period.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module LbCalcMis

    ''' <summary>
    ''' Shmeres and Shour are both input and output: if service is too short for a table lookup, the
    ''' Shmeres passed in is kept, and for type 2 it is then scaled into Shour.
    ''' </summary>
    Private Sub CalcApoz(ByRef Kin As Kinrec, ByRef Shmeres As Integer, ByRef Shour As Integer, ByVal ShowMess As Boolean)
        Dim Rs As New ADODB.Recordset
        Dim Kin1 As Kinrec

        Kin1.Initialize()
        Dim Ektos As Boolean
        Dim Day As Integer, Days As Integer
        Dim Ls As Single
        Dim CalcS As String
        Dim Warning As Boolean
        Dim Kx As Boolean
        Dim AskForThePast2022 As Boolean

        Dim Acod As Byte
        Dim IypalOrom As Byte

        Ektos = (Kin.Ketos >= 2022)

        ' The original type is kept here because Kin.IypalOrom may be switched to 1 below, and the
        ' part-time scaling further down tests this saved value.
        IypalOrom = Kin.IypalOrom

        If Kin.IypalOrom = 2 Then
            'απολυμένοι μόνιμοι
            ZeroKinRec(Kin1, False)
            ' Before 2022 the switch needs a Yes from the user; with ShowMess False,
            ' AskForThePast2022 stays False and the record keeps type 2.
            If Not Ektos And ShowMess Then AskForThePast2022 = MsgBox("Απόλυση με την κλίμακα τών υπαλλήλων;", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes
            If Ektos Or AskForThePast2022 Then
                Kin.IypalOrom = 1
                Kin.IactSymb = 0
                ' 1
                Ls = 0
                ' 2
                CalcS = "Select Ccode,Ecode,Ketos,Kmonth,Kapod From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos>=" & Kin.Ketos - 1 & " And Kapod In (0,6) Order By Ketos,Kmonth"
                Rs.Open(CalcS, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Rs.MoveLast()
                    ' The records for the month being paid are skipped, so only earlier months feed
                    ' the average.
                    Do While Not Rs.BOF
                        If Rs.Fields(2).Value = Kin.Ketos And Rs.Fields(3).Value = Kin.Kmonth Then Rs.MovePrevious() Else Exit Do
                    Loop
                    If Not Rs.BOF Then
                        ' 3
                        Do
                            ' 4
                            If Kin1.Kmonth <> Rs.Fields(3).Value Then Ls = Ls + 1
                            ' Ls counts distinct months while walking backwards, and consecutive
                            ' rows of the same month add to the same month's total.
                            If Ls < 4 Then
                                ' 5
                                Kin1.Ccode = Rs.Fields(0).Value
                                Kin1.Ecode = Rs.Fields(1).Value
                                Kin1.Ketos = Rs.Fields(2).Value
                                Kin1.Kmonth = Rs.Fields(3).Value
                                Kin1.Kapod = Rs.Fields(4).Value
                                ' 6
                                LoadKinKin(Kin1, False, False, True, False, False, False, False, False)
                                CalcKinSums(Kin1)
                                ' 7
                                Kin.KmoMisth = Kin.KmoMisth + Kin1.Sapod - Kin1.Syper
                            Else
                                Exit Do
                            End If
                            Rs.MovePrevious()
                        Loop While Not Rs.BOF
                        ' Example: walking back from month 9 through rows for months 9, 8, 8, 7
                        ' and 6 gives Ls 1, 2, 2, 3, 4; the month-6 row stops the loop, so four
                        ' rows are summed and divided by 3. If rows run out at Ls 2, the divisor
                        ' is 2.
                        Kin.KmoMisth = Kin.KmoMisth / IIf(Ls = 4, Ls - 1, Ls)
                    End If
                End If
                Rs.Close()
            End If
        End If
        Warning = Kin.Iproidop(0) <> "" And (Kin.IypalOrom = 1 Or Ektos)
        CstMon = 0
        Days = SumWorkDays(Kin)
        ' More than a full year is needed: 366 days, or 367 when Ketos is divisible by 4. Days are
        ' then turned into months, for example 730 × 12 / 365 = 24.
        If Days >= 365 + IIf(Kin.Ketos Mod 4 = 0, 1, 0) + 1 Then
            ' 8
            Ls = Days * 12 / 365
            ' 9
            If (Kin.IypalOrom <> 1 Or Kin.IapolTyp = 1) And Not Ektos Then
                ' 10 Παύσεις από οποιαδήποτε αιτία
                Acod = 7
                ' Table 07 is used before 2022 unless the record is of type 1 with IapolTyp other
                ' than 1; all other cases use table 06 together with the notice question.
                CalcS = "Select Cline From Codes Where Left(Ccode,2)='07' Order By Ccode"
            Else
                ' 11 Προειδοποίηση
                If ShowMess Then
                    If Not Warning And (Kin.IypalOrom = 1 Or Ektos) Then
                        Warning = MsgBox("Υπήρξε προειδοποίηση;", MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes
                    End If
                End If
                Acod = 6
                CalcS = "Select Cline From Codes Where Left(Ccode,2)='06' Order By Ccode"
            End If
            ' 12
            Rs.Open(CalcS, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Rs.MoveFirst()
                ' Lines are read in code order, and the first line whose threshold in field 0 is
                ' above Ls ends the scan. The previous line's field 1, times 1000, is the
                ' allowance. With thresholds 12, 24 and 36 and Ls at 30, the 24 line is used.
                Do
                    ' 13
                    If Ls < Val(Mid$(Rs.Fields(0).Value, Codes(Acod).FldStart(0), Codes(Acod).FldLen(0))) Then
                        ' 14
                        Rs.MovePrevious()
                        ' When Ls is below the first threshold there is no previous line, and
                        ' Shmeres keeps its incoming value.
                        If Not Rs.BOF Then
                            ' 15
                            Shmeres = Val(Mid$(Rs.Fields(0).Value, Codes(Acod).FldStart(1), Codes(Acod).FldLen(1))) * 1000
                        End If
                        Exit Do
                    Else
                        Rs.MoveNext()
                        ' If Ls reaches or passes every threshold, the last line applies.
                        If Rs.EOF Then
                            Rs.MoveLast()
                            Shmeres = Val(Mid$(Rs.Fields(0).Value, Codes(Acod).FldStart(1), Codes(Acod).FldLen(1))) * 1000
                            Exit Do
                        End If
                    End If
                    ' Kx is never set to True, so the loop ends only through its Exit Do branches.
                    Kx = False
                Loop Until Kx
            End If
            Rs.Close()
        End If
        If Kin.IypalOrom <= 1 And Kin.IapolTyp = 0 Then
            ' 16 Πειθαρχική απόλυση
            If Shmeres > MaxApol Then
                ' 17 Μη αιτιολογημένη
                If MaxApol <> 0 Then
                    Shmeres = MaxApol
                Else
                    ' When SumWorkDays has cleared MaxApol for long service, nothing is capped;
                    ' instead the part above 12000 is kept in CstMon, so 15000 gives 3000.
                    CstMon = Shmeres - 12000
                End If
            End If
        End If
        ' 18
        If Warning Then
            ' A notice halves both amounts, so 9000 becomes 4500.
            CstMon = RoundNum(CstMon / 2, 0)
            Shmeres = RoundNum(Shmeres / 2, 0)
        End If
        ' Part-time staff are scaled to a five-day week, so 6000 with Iweek 3 gives 3600. Records
        ' that came in as type 2 are skipped even if they were switched to 1.
        If Kin.Ifull = 0 And Kin.Iweek <> 0 And Not IypalOrom = 2 Then
            ' 19
            Shmeres = RoundNum((Shmeres * Kin.Iweek) / 5, 0)
        End If
        If Kin.IypalOrom = 2 Then
            ' 20
            CalcS = "Select Sum(Khmeres+Kdtasth4+KdtAsth5+KdtAsth6),Sum(Khour+Khrasth4+KhrAsth5+KhrAsth6) From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" & Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kapod In (0,6)"
            Rs.Open(CalcS, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                If Not IsDBNull(Rs.Fields(0).Value) And Not IsDBNull(Rs.Fields(1).Value) Then
                    ' Hours follow the year's hours-per-day ratio: 1600 hours over 200 days, with
                    ' Shmeres 6000, gives 1600 × 30 = 48000.
                    Shour = RoundNum(Rs.Fields(1).Value * (Shmeres / Rs.Fields(0).Value), 0)
                End If
            End If
            Rs.Close()
        End If
        CalcMaxSymb(Kin)
        Kin.Khmeres = Shmeres
        Kin.Khour = Shour
    End Sub

    ''' <summary>
    ''' Finds the SymbRst row in force for the pay year and month and derives MaxSymbApod from its
    ''' sixth column.
    ''' </summary>
    Private Sub CalcMaxSymb(ByRef Kin As Kinrec)
        Dim Rs As New ADODB.Recordset

        ' A period already stored in Kpetos and Kpmon is queried directly; otherwise every row up
        ' to Ketos is read and searched from the newest one.
        If Kin.Kpetos <> 0 And Kin.Kpmon <> 0 Then
            Rs.Open("Select * From SymbRst Where Scode='0001' And Spin='04' And Saxia01=0 And Setos=" & Kin.Kpetos & " And Smon=" & Kin.Kpmon, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        Else
            Rs.Open("Select * From SymbRst Where Scode='0001' And Spin='04' And Saxia01=0 And Setos<=" & Kin.Ketos & " Order By Scode,Spin,Setos,Smon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        End If
        If Rs.RecordCount > 0 Then
            Rs.MoveLast()
            Do
                ' A row qualifies when its year is earlier than Ketos or its month is no later
                ' than Kmonth.
                If Rs.Fields(2).Value < Kin.Ketos Or Rs.Fields(3).Value <= Kin.Kmonth Then
                    Exit Do
                End If
                Rs.MovePrevious()
            Loop While Not Rs.BOF
        End If
        ' On an empty recordset BOF is true, so MaxSymbApod and the stored period are left as they
        ' were.
        If Not Rs.BOF Then
            Dim Mx As Integer
            ' The divisor is 5, plus the fourth character of the year column as a digit, plus the
            ' month, plus one. For a year ending in 3 and month 4, that gives 1 + 4 + 3 + 4 = 12,
            ' so the divisor is 13.
            Mx = Val("0001") + Val("04") + Val(Mid$(Rs.Fields(2).Value, 4, 1)) + Rs.Fields(3).Value
            MaxSymbApod = Rs.Fields(5).Value / (Mx + 1)
            MaxSymbApod = MaxSymbApod * 8 * 30
            ' The period found is saved in the record, so later calls take the direct query.
            Kin.Kpetos = Rs.Fields(2).Value
            Kin.Kpmon = Rs.Fields(3).Value
        End If
        Rs.Close()
        Rs = Nothing
    End Sub

    ''' <summary>
    ''' Returns the days of service and sets MaxApol as a side effect, which CalcApoz reads right
    ''' after the call.
    ''' </summary>
    Private Function SumWorkDays(ByRef Kin As Kinrec) As Integer
        Dim StartSl As Date, EndSl As Date
        Dim Days As Integer
        Dim Found As Boolean
        Dim Idx As Short

        ' 0
        Days = 0
        ' 1
        MaxApol = 0
        ' 2
        If Kin.IypalOrom <= 1 And Kin.IapolTyp = 0 Then
            ' 3 Πειθαρχική απόλυση
            MaxApol = 12000
        End If
        ' 4 Πρώτη σελίδα
        StartSl = Mid$(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4)
        ' 5
        For Idx = 9 To 0 Step -1
            ' Only the highest slot with a hiring date is looked at. Its end date is the notice
            ' date for type 1 records that have one, otherwise the leaving date; dates are stored
            ' as yyyymmdd and turned into dd/mm/yyyy text.
            If Kin.Iproslipsi(Idx) <> "" Then
                ' 6
                If Kin.Iapoxorisi(Idx) <> "" Then
                    ' 7
                    If Kin.IypalOrom = 1 And Kin.Iproidop(Idx) <> "" Then
                        EndSl = Mid$(Kin.Iproidop(Idx), 7, 2) & "/" & Mid(Kin.Iproidop(Idx), 5, 2) & "/" & Mid(Kin.Iproidop(Idx), 1, 4)
                    Else
                        EndSl = Mid$(Kin.Iapoxorisi(Idx), 7, 2) & "/" & Mid(Kin.Iapoxorisi(Idx), 5, 2) & "/" & Mid(Kin.Iapoxorisi(Idx), 1, 4)
                    End If
                    StartSl = Mid$(Kin.Iproslipsi(Idx), 7, 2) & "/" & Mid(Kin.Iproslipsi(Idx), 5, 2) & "/" & Mid(Kin.Iproslipsi(Idx), 1, 4)
                    Found = True
                End If
                Exit For
            End If
        Next Idx
        ' If the latest slot has no leaving date, service runs to the last day of the pay month,
        ' and StartSl stays on the first slot's hiring date.
        If Not Found Then
            EndSl = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & "/" & Kin.Ketos
        End If
        ' 9
        If IsDate(StartSl) And IsDate(EndSl) Then
            ' 10
            Days = EndSl.ToOADate() - StartSl.ToOADate() + 1 - CntDisek(StartSl, EndSl)
            ' 11
            ' 12
            If Kin.IypalOrom <= 1 Or Kin.Ketos >= 2022 Then
                ' The count is inclusive of both ends, less CntDisek over the same span. When
                ' service crosses ApolDat with more than 6205 days (17 × 365) before it, only the
                ' days up to ApolDat count, and the 12000 cap is lifted.
                If StartSl < CDate(ApolDat) And EndSl >= CDate(ApolDat) Then
                    ' 13
                    If CDate(ApolDat).ToOADate() - StartSl.ToOADate() > 365 * 17 Then
                        Days = CDate(ApolDat).ToOADate() - StartSl.ToOADate()
                        MaxApol = 0
                    End If
                End If
            End If
        End If
        Return Days
    End Function

End Module
