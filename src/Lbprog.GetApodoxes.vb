' Works out a per-unit earnings figure for one record and month, counts weekly working days and
' hours from a fixed-width schedule string, and seeds starting rows in two tables. GetApodoxes
' first recalculates the current row through LoadKinErg, InitMisth, LoadKinSymb and CalcMis. If
' that yields zero, it falls back to stored Kins rows. CntDH reads a schedule from Orario and
' passes its columns to CntDaysHours. All queries use the shared MisCon connection and build SQL
' text with single quotes doubled.
Option Strict Off
Option Explicit On

Partial Module Lbprog
	
    ''' <summary>
    ''' Apodoxes is the only output and starts at 0. The recalculation branch runs only when the
    ''' loaded IypalOrom equals MistTyp. MistTyp 0 divides the total by Khmeres/1000 and MistTyp 2
    ''' by Khour/1000. Any other MistTyp leaves the total undivided.
    ''' </summary>
    Public Sub GetApodoxes(ByRef AdoRslt As ADODB.Recordset, ByVal Ketos As Short, ByVal Ksetos As Short, ByVal Kmon As Byte, ByVal Ksmon As Byte, ByVal MistTyp As Byte, ByVal Kscode As String, ByVal Kspin As String, ByVal ApolProyp As Short, ByVal KladProyp As Short, ByVal SumDays As Short, ByVal Ksepid As String, ByVal Ksypol As String, ByRef Apodoxes As Integer)
        Dim K, J As Integer
        Dim Sapod As Integer
        Dim AdoMis, AdoEpi As ADODB.Recordset
        Dim Kin As Kinrec

        AdoMis = New ADODB.Recordset
        AdoEpi = New ADODB.Recordset

        Apodoxes = 0

        ' Both records are reset before LoadKinErg fills Kin from AdoRslt, so values left from an
        ' earlier call cannot carry into this calculation.
        Kin.Initialize()
        GlComp.Initialize()

        Kin.Ketos = Ketos
        Kin.Kmonth = Kmon
        Kin.Kapod = 0

        LoadKinErg(Kin, AdoRslt, True, False, False, False, True)

        If Kin.IypalOrom = MistTyp Then

            'Αδειασμα Επ
            For J = 0 To 4
                ' Slots with KepTakt 0 get an empty code, so the Epi lookup further down skips
                ' them and never subtracts their value.
                If Kin.KepTakt(J) = 0 Then
                    Kin.KepidCod(J) = ""
                    Kin.KepidAxia(J) = 0
                End If
            Next J

            ' Iproslipsi(0) is read as year in chars 1-4, month in 5-6 and day in 7-8. When it
            ' falls in the month being computed, the day is forced to 01 and InitMisth reruns if
            ' IcalcType is 0 or 1.
            If Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth Then
                Mid(Kin.Iproslipsi(0), 7, 2) = "01"
                If Kin.IcalcType <= 1 Then InitMisth(Kin, AdoRslt, False, True, True)
            End If

            If Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos And Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth Then
                ' GetMaxMonthDay supplies the last day of the month, which is written over chars
                ' 7-8.
                Mid(Kin.Iapoxorisi(0), 7, 2) = CStr(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth))
                If Kin.IcalcType <= 1 Then InitMisth(Kin, AdoRslt, False, True, True)
            End If

            If Kin.Koikodom = 1 Then InitMisth(Kin, AdoRslt, False, True, True)

            ' Overrides apply only when both year and month are nonzero. Code fields are copied
            ' only if Kscode is not blank, and the three counts only if their sum is nonzero.
            ' LoadKinSymb then reloads with those values.
            If Ksetos <> 0 And Ksmon <> 0 Then
                Kin.Ksetos = Ksetos
                Kin.Ksmon = Ksmon
                If Trim(Kscode) <> "" Then
                    Kin.Kscode = Kscode
                    Kin.Kspin = Kspin
                    Kin.Ksepid = Ksepid
                    Kin.Ksypol = Ksypol
                End If

                If ApolProyp + KladProyp + SumDays <> 0 Then
                    Kin.IapolProyp = ApolProyp
                    Kin.IkladProyp = KladProyp
                    Kin.IsumDays = SumDays
                End If
                LoadKinSymb(Kin, False, False, True, False)
            End If


            Call CalcMis(Kin, 1, False, False, False)

            ' CalcMis must run first, because Sapod, Syper and Kprim are read from its results.
            Apodoxes = Kin.Sapod - Kin.Syper - Kin.Kprim

            For J = 0 To 4
                If Kin.KepidCod(J) <> "" Then
                    ' A slot's value is subtracted only when its code exists in Epi and its EpBeb
                    ' is 0. AdoEpi is closed each pass so it can be reopened for the next code.
                    AdoEpi.Open("Select EpBeb From Epi Where Epcode='" & Replace(Kin.KepidCod(J), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If AdoEpi.RecordCount > 0 Then
                        If AdoEpi.Fields(0).Value = 0 Then
                            Apodoxes = Apodoxes - Kin.KepidAxia(J)
                        End If
                    End If
                    AdoEpi.Close()
                End If
            Next J

            ' Example: Apodoxes 50000 and Khmeres 25000 give 50000 / 25 = 2000.
            If MistTyp = 0 And Kin.Khmeres <> 0 Then Apodoxes = RoundNum(Apodoxes / (Kin.Khmeres / 1000), 0)

            If MistTyp = 2 And Kin.Khour <> 0 Then Apodoxes = RoundNum(Apodoxes / (Kin.Khour / 1000), 0)

        End If

        ' This fallback runs when the branch above was skipped or its result came out exactly
        ' zero. It loads rows with Kapod=0 for Ketos-1 and Ketos, in year then month order.
        If Apodoxes = 0 Then
            AdoMis.Open("Select * From Kins Where Ccode='" & Replace(Trim(AdoRslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(AdoRslt.Fields(1).Value), "'", "''") & "' And Ketos>=" & Ketos - 1 & " And Ketos<=" & Ketos & " And Kapod=0 Order By Ketos,Kins.Kmonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If AdoMis.RecordCount > 0 Then
                AdoMis.MoveFirst()
                Do
                    ' Fields 2 and 3 are matched against Ketos and Kmon. If no row matches, the
                    ' cursor ends up on the last row, the latest month loaded.
                    If AdoMis.Fields(2).Value = Ketos And AdoMis.Fields(3).Value = Kmon Then Exit Do
                    AdoMis.MoveNext()
                Loop While Not AdoMis.EOF
                If AdoMis.EOF Then AdoMis.MoveLast()

                ' CalcAdoSums writes Apodoxes and Sapod. K only receives outputs that are thrown
                ' away.
                Call CalcAdoSums(AdoMis, False, Apodoxes, K, K, Sapod, K, K, K)

                Apodoxes = Apodoxes - Sapod - AdoMis.Fields(100).Value

                For J = 0 To 4
                    ' Field 26 holds five 4-char codes, with slot J starting at char J*4+1. The
                    ' matching value sits in field J+85.
                    If Trim(Mid(AdoMis.Fields(26).Value, J * 4 + 1, 4)) <> "" Then
                        AdoEpi.Open("Select EpBeb From Epi Where Epcode='" & Replace(Trim(Mid(AdoMis.Fields(26).Value, J * 4 + 1, 4)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If AdoEpi.RecordCount > 0 Then
                            If AdoEpi.Fields(0).Value = 0 Then
                                Apodoxes = Apodoxes - AdoMis.Fields(J + 85).Value
                            End If
                        End If
                        AdoEpi.Close()
                    End If
                Next J

                ' The divisor is field 5 plus 100 times the sum of fields 49-54, then divided by
                ' 1000. For example, 20000 + 100*50 = 25000 gives a divisor of 25. MistTyp 2 uses
                ' field 6 and fields 43-48 the same way.
                If MistTyp = 0 And AdoMis.Fields(5).Value + ((AdoMis.Fields(49).Value + AdoMis.Fields(50).Value + AdoMis.Fields(51).Value + AdoMis.Fields(52).Value + AdoMis.Fields(53).Value + AdoMis.Fields(54).Value) * 100) <> 0 Then Apodoxes = RoundNum(Apodoxes / ((AdoMis.Fields(5).Value + ((AdoMis.Fields(49).Value + AdoMis.Fields(50).Value + AdoMis.Fields(51).Value + AdoMis.Fields(52).Value + AdoMis.Fields(53).Value + AdoMis.Fields(54).Value) * 100)) / 1000), 0)

                If MistTyp = 2 And AdoMis.Fields(6).Value + ((AdoMis.Fields(43).Value + AdoMis.Fields(44).Value + AdoMis.Fields(45).Value + AdoMis.Fields(46).Value + AdoMis.Fields(47).Value + AdoMis.Fields(48).Value) * 100) <> 0 Then Apodoxes = RoundNum(Apodoxes / ((AdoMis.Fields(6).Value + ((AdoMis.Fields(43).Value + AdoMis.Fields(44).Value + AdoMis.Fields(45).Value + AdoMis.Fields(46).Value + AdoMis.Fields(47).Value + AdoMis.Fields(48).Value) * 100)) / 1000), 0)
            End If
            AdoMis.Close()
        End If

        AdoEpi = Nothing
        AdoMis = Nothing

    End Sub

    ''' <summary>
    ''' Outputs are zeroed first, so an unknown Ocode returns 0 days and 0 hours. OdialIncl is true
    ''' only when the fourth column equals 1.
    ''' </summary>
    Public Sub CntDH(ByVal Ocode As String, ByRef Sdays As Byte, ByRef Shours As Single, ByVal H45 As Byte)

        Dim AdoRslt As ADODB.Recordset
        AdoRslt = New ADODB.Recordset

        Sdays = 0
        Shours = 0

        AdoRslt.Open("Select Oores,OdialOres,Odial,OdialIncl From Orario Where Ocode='" & Replace(Ocode, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If AdoRslt.RecordCount > 0 Then Call CntDaysHours(Sdays, Shours, AdoRslt.Fields(0).Value, H45, Trim(AdoRslt.Fields(1).Value), Trim(AdoRslt.Fields(2).Value), AdoRslt.Fields(3).Value = 1)

        AdoRslt.Close()

        AdoRslt = Nothing

    End Sub

    ''' <summary>
    ''' Ores holds seven 10-char day entries per schedule, with the second schedule starting at char
    ''' 71. Each entry is two 5-char times, with hours in chars 1-2 and minutes in 4-5. A day counts
    ''' if either schedule has both times filled.
    ''' </summary>
    Public Sub CntDaysHours(ByRef Sdays As Byte, ByRef Shour As Single, ByVal Ores As String, ByVal H45 As Byte, ByVal OdialH As String, ByVal Odial As String, ByVal OdialIncl As Boolean)

        Dim Diava() As Single
        Dim I As Byte
        Dim E1, E2, E3, E4 As Short

        ReDim Diava(1)
        Sdays = 0
        Shour = 0

        'Μείον Διάλειμμα
        Diava(0) = 0
        Diava(1) = 0
        ' The common break in Odial has hours at chars 1-2 and 7-8 and minutes at 4-5 and 10-11.
        ' It is subtracted once for every counted day.
        If OdialIncl And Trim(Odial) <> "" Then
            E1 = Val(Mid(Odial, 1, 2))
            E2 = Val(Mid(Odial, 4, 2))
            E3 = Val(Mid(Odial, 7, 2))
            E4 = Val(Mid(Odial, 10, 2))
            If E1 > E3 Then E3 = E3 + 24
            Diava(0) = E3 - E1 + ((E4 - E2) / 60)
        End If

        For I = 0 To 6
            If (Trim(Mid(Ores, I * 10 + 1, 5)) <> "" And Trim(Mid(Ores, I * 10 + 6, 5)) <> "") Or (Trim(Mid(Ores, I * 10 + 71, 5)) <> "" And Trim(Mid(Ores, I * 10 + 76, 5)) <> "") Then
                Sdays = Sdays + 1
                If Trim(Mid(Ores, I * 10 + 1, 5)) <> "" And Trim(Mid(Ores, I * 10 + 6, 5)) <> "" Then
                    E1 = Val(Mid(Ores, I * 10 + 1, 2))
                    E2 = Val(Mid(Ores, I * 10 + 4, 2))
                    E3 = Val(Mid(Ores, I * 10 + 6, 2))
                    E4 = Val(Mid(Ores, I * 10 + 9, 2))
                    ' An end before the start is treated as crossing midnight, so 22:00-06:00
                    ' gives 30-22 = 8 hours.
                    If E3 < E1 Then E3 = E3 + 24
                    ' With H45 nonzero, a span becomes its whole hours plus one. For example,
                    ' 09:00-17:30 gives Int(8.5)+1 = 9, and 09:00-17:00 also gives 9.
                    If H45 = 0 Then
                        Shour = Shour + (E3 - E1) + ((E4 - E2) / 60)
                    Else
                        Shour = Shour + Int((E3 - E1) + ((E4 - E2) / 60)) + 1
                    End If
                End If
                'Ώρες 2ου Ωραρίου
                If Trim(Mid(Ores, I * 10 + 71, 5)) <> "" And Trim(Mid(Ores, I * 10 + 76, 5)) <> "" Then
                    E1 = Val(Mid(Ores, I * 10 + 71, 2))
                    E2 = Val(Mid(Ores, I * 10 + 74, 2))
                    E3 = Val(Mid(Ores, I * 10 + 76, 2))
                    E4 = Val(Mid(Ores, I * 10 + 79, 2))
                    If E3 < E1 Then E3 = E3 + 24
                    If H45 = 0 Then
                        Shour = Shour + (E3 - E1) + ((E4 - E2) / 60)
                    Else
                        Shour = Shour + Int((E3 - E1) + ((E4 - E2) / 60)) + 1
                    End If
                End If
                'Μειον Διάλειμμα
                Diava(1) = 0
                ' The per-day break uses the same 10-char layout in OdialH and counts only when
                ' OdialIncl is set. Diava(1) is reset each day so one day's break never carries
                ' over.
                If Trim(Mid(OdialH, I * 10 + 1, 5)) <> "" And Trim(Mid(OdialH, I * 10 + 6, 5)) <> "" And OdialIncl Then
                    E1 = Val(Mid(OdialH, I * 10 + 1, 2))
                    E2 = Val(Mid(OdialH, I * 10 + 4, 2))
                    E3 = Val(Mid(OdialH, I * 10 + 6, 2))
                    E4 = Val(Mid(OdialH, I * 10 + 9, 2))
                    If E1 > E3 Then E3 = E3 + 24
                    Diava(1) = E3 - E1 + ((E4 - E2) / 60)
                End If

                ' Example: 09:00-17:30 with H45 0 gives 8.5, and a 0.5-hour break leaves 8.
                Shour = Shour - Diava(0) - Diava(1)

            End If
        Next I

    End Sub

    ''' <summary>
    ''' Inserts one row into Kins with Ksympl 0 and one into KinsIst with Itsmede 0. Both rows use
    ''' the same Ccode, Ecode, year, month and Kapod from Kin.
    ''' </summary>
    Public Sub InsertBasics(ByRef Kin As Kinrec)

        Dim Squer As String
        Squer = "Insert Into Kins (Ccode,Ecode,Ketos,Kmonth,Kapod,Ksympl) Values ('" & Replace(Kin.Ccode, "'", "''") & "','" & Replace(Kin.Ecode, "'", "''") & "'," & Kin.Ketos & "," & Kin.Kmonth & "," & Kin.Kapod & ",0)"
        MisCon.Execute(Squer, , ADODB.CommandTypeEnum.adCmdText)

        Squer = "Insert Into KinsIst (Ccode,Ecode,Ietos,Imonth,Iapod,Itsmede) Values ('" & Replace(Kin.Ccode, "'", "''") & "','" & Replace(Kin.Ecode, "'", "''") & "'," & Kin.Ketos & "," & Kin.Kmonth & "," & Kin.Kapod & ",0)"
        MisCon.Execute(Squer, , ADODB.CommandTypeEnum.adCmdText)
    End Sub

End Module
