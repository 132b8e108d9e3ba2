' Prepares one month of an employee record for payroll, then totals its pay. InitMisth clears hour
' counters, builds day labels with FixHmerol and reads stored values from fixed recordset field
' positions. By IcalcType it then either derives the day calendar with CalcHmerol or copies days,
' hours and flags straight from the recordset. CalcIdays counts the days CalcHmerol marked in
' Khmerol for each employment period, CountHmerol counts scheduled weekdays alone, and CalcKinSums
' totals earnings, deductions and net pay. Every date is built as a "day/month/year" string
' converted to Date, so Kmonth and Ketos must be set first.
Partial Module Lbprog

    'Initialize misthodosia vars which are stored in DB
    Public Sub InitMisth(ByRef Kin As Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef CheckAdeia As Boolean, _
            Optional ByVal ZeroYper As Boolean = True, Optional ByVal Force As Boolean = False)
        Dim J As Byte

        ' When ZeroYper is False the 12 Khours and 4 KhoursSyn values are kept as they are.
        If ZeroYper Then
            For J = 0 To 11
                Kin.Khours(J) = 0
                If J <= 3 Then Kin.KhoursSyn(J) = 0
            Next
        End If

        'Diorthwsh kataxwrhsewn imerologioy gia ton mhna
        FixHmerol(Kin)

        ' Fields 105 and 126 are stored at one tenth of the record's scale, so a stored 22 becomes
        ' 220.
        Kin.Phmeres = RstRslt.Fields(105).Value * 10
        Kin.Pdays = RstRslt.Fields(106).Value

        'Meta ginetai get gia ola ta pedia ths DB pou aforoyn misthodosia
        If Kin.IypalOrom = 2 Then Kin.Phour = RstRslt.Fields(126).Value * 10
        'Periptvsi apodoxwn typoy 6 - properase tis parakatv entoles
        If Kin.Kapod = 6 Then Exit Sub

        ' Only types 0 and 1 are handled; any other IcalcType leaves Khmerol and the K day values
        ' untouched.
        Select Case Kin.IcalcType
            Case 0 'Typikh periptvsh --> Ypologizetai to hmerologio toy mhna
                CalcHmerol(Kin, CheckAdeia, Force)

            Case 1 'H DB periexei tis hmeres toy mhna
                Kin.Khmeres = RstRslt.Fields(105).Value * 10
                ' With CheckAdeia, Hmeres is subtracted and the result clamped at zero, e.g. 220 -
                ' 30 gives 190 and 220 - 250 gives 0.
                If CheckAdeia Then Kin.Khmeres = Kin.Khmeres - Kin.Hmeres
                If Kin.Khmeres < 0 Then Kin.Khmeres = 0

                ' With no days left, Kdays, Khours and Ktakt keep whatever they held before this
                ' call.
                If Kin.Khmeres <> 0 Then
                    Kin.Kdays = RstRslt.Fields(106).Value - Kin.Days
                    If Kin.IypalOrom = 2 Then Kin.Khour = RstRslt.Fields(126).Value * 10 - Kin.Hour
                    For J = 0 To 11
                        ' Fields 107-118 hold the 12 hours and 120-123 the 4 KhoursSyn; field 119
                        ' is a string with one digit flag per position, and a shorter or non-digit
                        ' string makes CShort fail.
                        Kin.Khours(J) = RstRslt.Fields(J + 107).Value
                        If J <= 3 Then Kin.KhoursSyn(J) = RstRslt.Fields(J + 120).Value
                        Kin.Ktakt(J) = CShort(Mid(RstRslt.Fields(119).Value, J + 1, 1))
                    Next
                    ' Runs only after all the per-month values above are loaded.
                    Call LbCalcMis.CalcHmAsf(Kin)
                End If
        End Select
    End Sub

    'Ypologismos or8ias timhs iDays - Summary of days
    Public Function CalcIdays(ByRef Kin As Kinrec) As Boolean
        ' Becomes True when any period after the first (index 1 to 9) has a start or end date.
        Dim FirstPeriod As Boolean
        Dim B As Byte, J As Byte
        Dim CurrDay As Date
        Dim E(1) As Date

        FirstPeriod = False

        For J = 0 To 9
            Kin.Idays(J) = 0

            'Default days for month
            E(0) = "01/" & Kin.Kmonth & "/" & Kin.Ketos
            ' Each period starts with the whole month as its range.
            E(1) = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & Kin.Kmonth & "/" & Kin.Ketos

            'Mono an yparxei period
            If Trim(Kin.Iproslipsi(J)) & Trim(Kin.Iapoxorisi(J)) <> "" Then
                If J > 0 Then FirstPeriod = True

                ' Dates are read as yyyymmdd; only a start or end in this same year and month
                ' narrows the range, to that day.
                If Val(Mid(Kin.Iproslipsi(J), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(J), 5, 2)) = Kin.Kmonth Then _
                        E(0) = Mid(Kin.Iproslipsi(J), 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos

                If Val(Mid(Kin.Iapoxorisi(J), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(J), 5, 2)) = Kin.Kmonth Then _
                        E(1) = Mid(Kin.Iapoxorisi(J), 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos

                CurrDay = "01/" & Kin.Kmonth & "/" & Kin.Ketos

                'Gia oles tis meres toy mhna
                For B = 0 To 30

                    ' Counts only days CalcHmerol already marked 1, so it must have run first for
                    ' the month.
                    If Kin.Khmerol(B) = 1 And _
                            (CurrDay >= E(0) And CurrDay <= E(1)) Then Kin.Idays(J) = Kin.Idays(J) + 1

                    ' Adds one day through the OLE Automation date value; the loop stops once the
                    ' month changes, so short months end early.
                    CurrDay = DateTime.FromOADate(CurrDay.ToOADate + 1)

                    'Elegxos mhna gia epomeno kyklo
                    If Month(CurrDay) <> Kin.Kmonth Then Exit For

                Next
            End If
        Next

        'Metaferoyme ta Idays wste na mhn yparxoyn kena anamesa stis periods
        For B = 0 To 8
            ' Packs non-zero counts toward the front, e.g. 5,0,7,0,3 becomes 5,7,3,0,0.
            If Kin.Idays(B) = 0 Then
                For J = B + 1 To 9
                    If Kin.Idays(J) <> 0 Then
                        Kin.Idays(B) = Kin.Idays(J)
                        Kin.Idays(J) = 0
                        Exit For
                    End If
                Next J
            End If
        Next B

        ' The Idays array itself holds the counts; the return value only reports extra periods.
        Return FirstPeriod

    End Function

    'Counts days in month and updates Khmerol array
    Public Sub CalcHmerol(ByRef Kin As Kinrec, ByVal CheckAdeia As Boolean, Optional ByVal Force As Boolean = False)
        Dim J As Byte, Z As Byte, Y As Byte
        Dim E(3) As Date
        Dim currDay As Date

        'Default days for month
        E(2) = "01/" & Kin.Kmonth & "/" & Kin.Ketos
        ' E(2) and E(3) default to the month's first and last days; deactivation (Iapenerg) and
        ' activation (Ienerg) dates in this month replace them.
        E(3) = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & Kin.Kmonth & "/" & Kin.Ketos

        'Hmera apenergopoihshs mesa ston mhna
        If Kin.Iapenerg <> "" And Left(Kin.Iapenerg, 6) = CStr(Kin.Ketos) & _
                IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, CStr(Kin.Kmonth)) Then _
            E(2) = Mid(Kin.Iapenerg, 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos

        'Hmera energopoihshs mesa ston mhna
        If Kin.Ienerg <> "" And Left(Kin.Ienerg, 6) = CStr(Kin.Ketos) & _
                IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, CStr(Kin.Kmonth)) Then _
            E(3) = Mid(Kin.Ienerg, 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos


        'Gia kathe period
        For Y = 0 To 9

            'Diasthma xronologiko
            E(0) = "01/" & Kin.Kmonth & "/" & Kin.Ketos
            ' E(0) and E(1) bound the current period and are reset for each of the 10 periods.
            E(1) = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & Kin.Kmonth & "/" & Kin.Ketos

            'Mono an yparxei period
            If Trim(Kin.Iproslipsi(Y)) & Trim(Kin.Iapoxorisi(Y)) <> "" Then

                If Val(Mid(Kin.Iproslipsi(Y), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(Y), 5, 2)) = Kin.Kmonth Then _
                        E(0) = Mid(Kin.Iproslipsi(Y), 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos

                If Val(Mid(Kin.Iapoxorisi(Y), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(Y), 5, 2)) = Kin.Kmonth Then _
                        E(1) = Mid(Kin.Iapoxorisi(Y), 7, 2) & "/" & Kin.Kmonth & "/" & Kin.Ketos

                'currDay na periexei th prwth hmera toy mhna
                currDay = "01/" & Kin.Kmonth & "/" & Kin.Ketos
                'Gia oles tis meres toy mhna
                For Z = 0 To 30
                    ' Maps the weekday to an Iores row with Monday 0 through Sunday 6.
                    Select Case Weekday(currDay)
                        Case vbSunday
                            J = 6
                        Case vbMonday
                            J = 0
                        Case vbTuesday
                            J = 1
                        Case vbWednesday
                            J = 2
                        Case vbThursday
                            J = 3
                        Case vbFriday
                            J = 4
                        Case vbSaturday
                            J = 5
                    End Select

                    ' A day qualifies when its weekday has a complete first pair (columns 0 and 1)
                    ' or second pair (2 and 3) of Iores, it falls inside the period, and either
                    ' Hmerol is 0 for it or CheckAdeia is False.
                    If ((Trim(Kin.Iores(J, 0)) <> "" And Trim(Kin.Iores(J, 1)) <> "") _
                        Or (Trim(Kin.Iores(J, 2)) <> "" And Trim(Kin.Iores(J, 3)) <> "")) _
                        And (currDay >= E(0) And currDay <= E(1)) _
                        And (Kin.Hmerol(Z) = 0 Or Not CheckAdeia) Then

                        ' Either line is enough to mark a day, and days are only ever set to 1
                        ' here, never cleared. With Iapenerg 20230310 and Ienerg 20230320 in March
                        ' 2023, days 1-9 and 21-31 are marked and 10-20 are not; Force marks every
                        ' qualifying day.
                        If currDay < E(2) Or Kin.Iapenerg = "" Or Force Then Kin.Khmerol(Z) = 1
                        If currDay > E(3) Or Kin.Ienerg = "" Or Force Then Kin.Khmerol(Z) = 1

                    End If

                    currDay = DateTime.FromOADate(currDay.ToOADate + 1)
                    If Month(currDay) <> Kin.Kmonth Then Exit For
                Next
            End If

        Next Y

        'Calculates again the hours for the month
        LbCalcMis.CalcHmErg(Kin)

    End Sub

    'Count days in month that are workdays
    Public Function CountHmerol(ByRef Kin As Kinrec) As Byte
        ' Ignores employment periods, Khmerol and leave; the result is the number of days in the
        ' month whose weekday has a complete Iores pair.
        CountHmerol = 0

        Dim J As Byte, Z As Byte
        Dim E As Date

        E = "01/" & Kin.Kmonth & "/" & Kin.Ketos

        'Gia oles tis meres toy mhna
        For Z = 0 To 30
            Select Case Weekday(E)
                Case vbSunday
                    J = 6
                Case vbMonday
                    J = 0
                Case vbTuesday
                    J = 1
                Case vbWednesday
                    J = 2
                Case vbThursday
                    J = 3
                Case vbFriday
                    J = 4
                Case vbSaturday
                    J = 5
            End Select

            If (Trim(Kin.Iores(J, 0)) <> "" And Trim(Kin.Iores(J, 1)) <> "") _
                Or (Trim(Kin.Iores(J, 2)) <> "" And Trim(Kin.Iores(J, 3)) <> "") Then CountHmerol += 1

            E = DateTime.FromOADate(E.ToOADate + 1)
            If Month(E) <> Kin.Kmonth Then Exit For
        Next

    End Function

    'Builds the day labels of the month
    Public Sub FixHmerol(ByRef Kin As Kinrec)
        Dim J As Byte, E As Date

        'Onoma ths hmeras kai hmera/mhnas
        E = "01/" & Kin.Kmonth & "/" & Kin.Ketos
        For J = 0 To 30
            ' Label is the first three characters of Hmera for the date plus day/month without
            ' leading zeros, e.g. "... 5/3" for 5 March.
            Kin.KhmLekt(J) = Left(Hmera(E), 3) & " " & DateAndTime.Day(E) & "/" & Month(E)
            E = DateTime.FromOADate(E.ToOADate + 1)
            If Month(E) <> Kin.Kmonth Then Exit For
        Next

    End Sub

    'Calculate sums on the KinRec structure
    Public Sub CalcKinSums(ByRef Kin As Kinrec)
        Dim I As Short

        ' Every total is rebuilt from zero, so repeated calls give the same result.
        Kin.Sapod = 0
        Kin.Skrat = 0
        Kin.Splhr = 0
        Kin.Syper = 0
        Kin.Sepid = 0
        Kin.SnoTakt = 0

        Kin.Sapod = Kin.Kmisthos + Kin.Kaxia3 + Kin.KprosDoro + Kin.Kanadrom + Kin.Kprim + Kin.Kisol + Kin.KepidT

        ' One loop covers the 30 Ksposo rows, the 12 Kaxia and KergazAx rows (I <= 11) and the 5
        ' KepidAxia rows (I <= 4).
        For I = 0 To 29
            Kin.Sapod = Kin.Sapod + Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
            Kin.Sepid = Kin.Sepid + Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
            If I <= 11 Then
                Kin.Sapod = Kin.Sapod + Kin.Kaxia(I)
                Kin.Syper = Kin.Syper + Kin.Kaxia(I)
                ' SnoTakt sums the amounts whose Ktakt flag is 0, using Ktakt 0-11 for Kaxia,
                ' 12-16 for KepidAxia and 17-19 for Kanadrom, Kprim and Kisol.
                If Kin.Ktakt(I) = 0 Then Kin.SnoTakt = Kin.SnoTakt + Kin.Kaxia(I)
            End If
            If I <= 11 Then Kin.Skrat = Kin.Skrat + Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1)
            If I <= 4 Then
                Kin.Sapod = Kin.Sapod + Kin.KepidAxia(I)
                Kin.Sepid = Kin.Sepid + Kin.KepidAxia(I)
                If Kin.Ktakt(I + 12) = 0 Then Kin.SnoTakt = Kin.SnoTakt + Kin.KepidAxia(I)
            End If
        Next

        If Kin.Ktakt(17) = 0 Then Kin.SnoTakt = Kin.SnoTakt + Kin.Kanadrom
        If Kin.Ktakt(18) = 0 Then Kin.SnoTakt = Kin.SnoTakt + Kin.Kprim
        If Kin.Ktakt(19) = 0 Then Kin.SnoTakt = Kin.SnoTakt + Kin.Kisol

        ' Keee is subtracted from the deductions while the other amounts are added.
        Kin.Skrat = Kin.Skrat + Kin.KergazXart + Kin.KergazOga + Kin.Kfmy(0) + Kin.Kfmy(1) - Kin.Keee + Kin.KeisfAll

        ' When Koikodom is 0 and KapodTakt plus KapodEk is non-zero, net pay starts from those two
        ' amounts; otherwise it is earnings minus deductions, loan and the four Kprokat values.
        If Kin.Koikodom = 0 And (Kin.KapodTakt + Kin.KapodEk) <> 0 Then
            Kin.Splhr = Kin.KapodTakt + Kin.KapodEk - Kin.Kfmy(0) - Kin.Kfmy(1) - Kin.KeisfAll - Kin.Kprokat(0) - Kin.Kprokat(1) - Kin.Kprokat(2) - Kin.Kprokat(3) - Kin.KergazXart - Kin.KergazOga - Kin.Kdaneio

            For I = 0 To 11
                ' KergazAx rows reduce net pay only where KtamEpag is 1, and KepidAxia is added
                ' back only where KepFmy is 0.
                If Kin.KtamEpag(I) = 1 Then Kin.Splhr = Kin.Splhr - Kin.KergazAx(I, 0) - Kin.KergazAx(I, 1)
                If I <= 4 Then
                    If Kin.KepFmy(I) = 0 Then Kin.Splhr = Kin.Splhr + Kin.KepidAxia(I)
                End If
            Next
            ' Applied after Splhr is set, so it changes the deductions total but not net pay.
            If Kin.Itsmede = 1 Then Kin.Skrat = Kin.Skrat - Kin.Kmee(0) - Kin.Kmee(1)
        Else
            Kin.Splhr = Kin.Splhr + Kin.Sapod - Kin.Skrat - Kin.Kdaneio - Kin.Kprokat(0) - Kin.Kprokat(1) - Kin.Kprokat(2) - Kin.Kprokat(3)
        End If

        ' For IypalOrom 4 up to year 2016, the first KergazAx amount moves from deductions back
        ' into net pay.
        If Kin.IypalOrom = 4 And Kin.Ketos <= 2016 Then
            Kin.Skrat = Kin.Skrat - Kin.KergazAx(0, 0)
            Kin.Splhr = Kin.Splhr + Kin.KergazAx(0, 0)
        End If

        ' The five Kexodo amounts come off net pay on both branches, as the last step.
        Kin.Splhr = Kin.Splhr - Kin.Kexodo(0) - Kin.Kexodo(1) - Kin.Kexodo(2) - Kin.Kexodo(3) - Kin.Kexodo(4)

    End Sub

End Module
