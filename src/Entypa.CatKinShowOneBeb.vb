' Turns records read through ADODB recordsets into amounts and running totals for the Entypa form.
' CatKin scales an amount Eisf by a fraction worked out from the Kinrec's Kprog dates, Kmonth,
' Ketos and Kapod. GetPlhr and AddOne add one RstRslt1 row into the Sums matrix and then adjust it
' from ErgPlhr totals. ShowOneBeb clears Beb and the MinDt/MaxDt pair through ZeroBeb, then walks
' RstRslt1 in groups, calling FixDates and AddOneBeb, and hands each group to ShowEntypo. RstRslt2
' is shared as a scratch recordset: each method opens it on MisCon and closes it again, so it must
' be closed when these methods are called.
Imports Norneto.Lbmodule
Imports ADODB

Partial Public Class Entypa
    Inherits Form

    ''' <summary>
    ''' Returns 0 unless ProgCode is "0001". Otherwise it returns Eisf times a fraction Cat, passed
    ''' through RoundNum with 0. The first block handles Kapod 0 and 6 month by month. The second
    ''' block handles Kapod 1, 2 and 3 across the span from Kprog(0) to Kprog(1), and it sets the
    ''' result again when its own condition holds.
    ''' </summary>
    Private Function CatKin(ByRef Prtkin As Kinrec, ByVal Eisf As Long) As Long
        Dim Cat As Single
        CatKin = 0
        ' Joins the day of Kprog(0) with Kmonth and Ketos as day/month/year text. CDate therefore
        ' needs a culture that reads the day first, and the resulting date is then tested against
        ' the Kprog range.
        Dim MonthDt As Date = CDate(DateAndTime.Day(Prtkin.Kprog(0)) & "/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
        'If it breaks because kprog is not initialized, theu set kprog(0)=#1/1/1996# & kprog(1)=Now before the call 
        If Prtkin.ProgCode = "0001" And MonthDt >= Prtkin.Kprog(0) And MonthDt.AddDays(-1) <= Prtkin.Kprog(1) And (Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) Then
            ' Only the month that holds Kprog(1) is prorated; every earlier month in range gets
            ' Cat = 1.
            If Prtkin.Kmonth = Month(Prtkin.Kprog(1)) And Prtkin.Ketos = Year(Prtkin.Kprog(1)) Then
                If DateAndTime.Day(Prtkin.Kprog(1)) <> 1 Then
                    ' Uses the day before Kprog(1) as the index into AsfHm and divides the result
                    ' by 25; when Kprog(1) falls on the 1st, 0.04 (1/25) is used instead.
                    Cat = AsfHm(DateAndTime.Day(Prtkin.Kprog(1).AddDays(-1))) / 25
                Else
                    Cat = 0.04
                End If
                ' Multiplies Cat by Kdays, passes it through RoundNum with 0 and divides by Kdays
                ' again, so the fraction corresponds to a whole number of Kdays units.
                Cat = RoundNum(Prtkin.Kdays * Cat, 0) / Prtkin.Kdays
            Else
                Cat = 1
            End If
            CatKin = RoundNum(Eisf * Cat, 0)
        End If
        If Prtkin.ProgCode = "0001" And MonthDt >= Prtkin.Kprog(0) And (Prtkin.Ketos = Year(Prtkin.Kprog(0)) Or Prtkin.Ketos = Year(Prtkin.Kprog(1))) Then
            If Prtkin.Kapod = 1 Then
                If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                    If Month(Prtkin.Kprog(1)) > 4 Then
                        Cat = 1
                    Else
                        ' Applies when the span started in an earlier year and ends by April. For
                        ' example, with Kprog(1) = 15/03, 30/04 minus 15/03 is 46 days, 46/30/4 ≈
                        ' 0.383, so Cat ≈ 0.617.
                        Cat = 1 - ((CDate("30/04/" & Year(Prtkin.Kprog(1))).ToOADate - Prtkin.Kprog(1).ToOADate) / 30) / 4
                    End If
                Else
                    If Month(Prtkin.Kprog(0)) <= 4 And Month(Prtkin.Kprog(1)) >= 4 Then
                        Cat = (CDate("30/04/" & Year(Prtkin.Kprog(0))).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 4
                    Else
                        Cat = 0
                    End If
                End If
                CatKin = RoundNum(Eisf * Cat, 0)
            End If
            If Prtkin.Kapod = 2 Then
                If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                    If Month(Prtkin.Kprog(1)) < 5 Then
                        Cat = 0
                    Else
                        ' Counts 30-day months from 01/05 and divides by 8. For example, Kprog(1)
                        ' = 15/07 gives 75 days, 75/30/8 = 0.3125.
                        Cat = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                    End If
                Else
                    If Month(Prtkin.Kprog(0)) < 5 Then
                        If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                            Cat = 1
                        ElseIf Month(Prtkin.Kprog(1)) < 5 Then
                            Cat = 0
                        Else
                            Cat = (Prtkin.Kprog(1).ToOADate - CDate("01/05/" & Year(Prtkin.Kprog(1))).ToOADate) / 30 / 8
                        End If
                    Else
                        If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                            Cat = 1
                        Else
                            Cat = (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 8
                        End If
                    End If
                End If
                CatKin = RoundNum(Eisf * Cat, 0)
            End If
            If Prtkin.Kapod = 3 Then
                If Year(Prtkin.Kprog(0)) < Prtkin.Ketos Then
                    ' Measures from the start of the year using whole months plus a day fraction.
                    ' For example, Kprog(1) = 16/06 gives 2*(5 + 16/30)/12.5 ≈ 0.885.
                    Cat = 2 * (Month(Prtkin.Kprog(1)) - 1 + DateAndTime.Day(Prtkin.Kprog(1)) / 30) / 12.5
                Else
                    If Year(Prtkin.Kprog(1)) > Prtkin.Ketos Then
                        Cat = 1
                    Else
                        Cat = 2 * (Prtkin.Kprog(1).ToOADate - Prtkin.Kprog(0).ToOADate) / 30 / 12.5
                    End If
                End If
            End If
            ' Runs for any Kapod once the outer condition holds, using whatever Cat the earlier
            ' branches left. For Kapod 3 this is the only place the result is set.
            CatKin = RoundNum(Eisf * Cat, 0)
        End If
    End Function

    ''' <summary>
    ''' Steps back to the row the caller has just passed and adds it into Sums through AddOne. It
    ''' then corrects columns 1, 2, 3 and 6 from the Pplhr and PproPlhr totals of employees whose
    ''' Eafm starts with the same 9 characters. Finally it moves forward again, so the cursor ends
    ''' where it started.
    ''' </summary>
    Private Sub GetPlhr(ByRef ErgType As Byte, ByRef Skrat As Integer, ByRef Sapod As Integer, ByRef Sforos() As Integer, ByRef SeisfAll As Integer, ByRef Sums(,) As Integer, ByRef RstRslt2 As Recordset, ByRef Letos() As Short, ByRef Lkin As Byte, ByRef RstRslt1 As Recordset)
        Dim SSums(6) As Integer
        ' At EOF, MovePrevious has no current row to step back from, so the last row is taken
        ' instead.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If
        ' When Lkin is not 1, the caller's ErgType is used unchanged.
        If Lkin = 1 Then
            If RstRslt1.Fields(1).Value = 1 Or RstRslt1.Fields(1).Value = 4 Then
                ErgType = 0
            Else
                ErgType = 1
            End If
        End If
        AddOne(ErgType, Skrat, Sapod, Sforos, Sums)
        ' Single quotes are doubled so that the field values stay inside the SQL literals.
        RstRslt2.Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Petos=" & Letos(0) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Strings.Left(RstRslt1.Fields(117).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 And Not IsDBNull(RstRslt2.Fields(0).Value) Then
            If RstRslt2.Fields(0).Value > 0 Then
                If RstRslt2.Fields(0).Value > 1 Then
                    ' Splits the amounts by the ratio (Work - sum)/Work. For example, Sapod 1000,
                    ' Skrat 100, Sforos(0) 200, SeisfAll 100 give Work 600. A sum of 300 gives a
                    ' ratio of 0.5, so Sforos(1) = 100, Sapod = 450 and Sforos(0) = 100.
                    Work = Sapod - Skrat - Sforos(0) - SeisfAll
                    Sapod = Work - RstRslt2.Fields(0).Value + RoundNum(Sforos(0) * ((Work - RstRslt2.Fields(0).Value) / Work), 0) + RoundNum(SeisfAll * ((Work - RstRslt2.Fields(0).Value) / Work), 0)
                    Sforos(1) = RoundNum(Sforos(0) * ((Work - RstRslt2.Fields(0).Value) / Work), 0)
                    Sforos(0) = Sforos(0) - Sforos(1)
                    Sums(ErgType, 1) = Sums(ErgType, 1) - Sapod
                    Sums(ErgType, 3) = Sums(ErgType, 3) - Sforos(1)
                    Sums(ErgType, 6) = Sums(ErgType, 6) + RoundNum(Sforos(0) * (100 / (100 - PosEkp / 100)), 0)
                Else
                    ' A sum above 0 but not above 1 removes the whole row from columns 1 to 3; the
                    ' count in column 0 stays.
                    Sums(ErgType, 1) = Sums(ErgType, 1) - Sapod
                    Sums(ErgType, 2) = Sums(ErgType, 2) - Skrat
                    Sums(ErgType, 3) = Sums(ErgType, 3) - Sforos(0)
                End If
            Else
                ' Column 6 receives Sforos(0) times 100/(100 - PosEkp/100). For example, PosEkp
                ' 1500 gives a factor of 100/85.
                Sums(ErgType, 6) = Sums(ErgType, 6) + RoundNum(Sforos(0) * (100 / (100 - PosEkp / 100)), 0)
            End If
        Else
            Sums(ErgType, 6) = Sums(ErgType, 6) + RoundNum(Sforos(0) * (100 / (100 - PosEkp / 100)), 0)
        End If
        RstRslt2.Close()

        ' CalcAllPrev fills SSums, and only slots 0 to 3 are read back, so stale values must be
        ' cleared before the call.
        SSums(0) = 0
        SSums(1) = 0
        SSums(2) = 0
        SSums(3) = 0
        SSums(4) = 0
        SSums(5) = 0
        SSums(6) = 0
        RstRslt2.Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Petos=" & Letos(0) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt1.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Strings.Left(RstRslt1.Fields(117).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 And Not IsDBNull(RstRslt2.Fields(0).Value) Then
            If RstRslt2.Fields(0).Value > 0 Then
                ' SSums slots 0, 1, 2 and 3 are added to Sums columns 1, 2, 6 and 3 respectively.
                CalcAllPrev(RstRslt1.Fields(0).Value, Strings.Left(RstRslt1.Fields(117).Value, 9), Letos(0), PosEkp, RstRslt2.Fields(0).Value, SSums)
                Sums(ErgType, 1) = Sums(ErgType, 1) + SSums(0)
                Sums(ErgType, 2) = Sums(ErgType, 2) + SSums(1)
                Sums(ErgType, 6) = Sums(ErgType, 6) + SSums(2)
                Sums(ErgType, 3) = Sums(ErgType, 3) + SSums(3)
            End If
        End If
        RstRslt2.Close()
        RstRslt1.MoveNext()
    End Sub

    Private Sub AddOne(ByRef ErgType As Byte, ByRef Skrat As Integer, ByRef Sapod As Integer, ByRef Sforos() As Integer, ByRef Sums(,) As Integer)
        On Error GoTo AddOneErr
        ' Column 0 counts rows; columns 1 to 3 add up Sapod, Skrat and Sforos(0).
        Sums(ErgType, 0) = Sums(ErgType, 0) + 1
        Sums(ErgType, 1) = Sums(ErgType, 1) + Sapod
        Sums(ErgType, 2) = Sums(ErgType, 2) + Skrat
        Sums(ErgType, 3) = Sums(ErgType, 3) + Sforos(0)
        Exit Sub
' One specific error code shows message 91 and closes the form. Any other error resumes at the
' next statement, so a failed addition is skipped while the later columns still accumulate.
AddOneErr:
        If Err.Number = -2147467259 Then
            ErrMess(91, "", "", 0)
            On Error GoTo 0
            Me.Close()
        Else
            Resume Next
        End If
    End Sub

    Private Sub FixDates()
        ' Widens MinDt and MaxDt over every ErgDates row for the current Ccode and Oecode. The
        ' values are compared as text whose first four characters are the year Letos(0).
        RstRslt2.Open("Select Dpros,Dapol From ErgDates Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Ecode='" & Replace(Oecode, "'", "''") & "' Order By Ccode,Ecode,Dpros", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt2.RecordCount > 0 Then
            RstRslt2.MoveFirst()
            Do
                ' A period that starts before the year and ends in a later year, or has no end,
                ' clamps MinDt to the year's 0101 and, through the last test, MaxDt to its 1231.
                If Strings.Left(RstRslt2.Fields(0).Value, 4) < CStr(Letos(0)) And (Strings.Left(RstRslt2.Fields(1).Value, 4) >= CStr(Letos(0)) Or Trim(Strings.Left(RstRslt2.Fields(1).Value, 4)) = "") Then MinDt = Letos(0) & "0101"
                If Strings.Left(RstRslt2.Fields(0).Value, 4) = CStr(Letos(0)) And RstRslt2.Fields(0).Value < MinDt Then MinDt = RstRslt2.Fields(0).Value
                If Strings.Left(RstRslt2.Fields(1).Value, 4) = CStr(Letos(0)) And RstRslt2.Fields(1).Value > MaxDt Then MaxDt = RstRslt2.Fields(1).Value
                If Strings.Left(RstRslt2.Fields(0).Value, 4) <= CStr(Letos(0)) And (Strings.Left(RstRslt2.Fields(1).Value, 4) > CStr(Letos(0)) Or Trim(Strings.Left(RstRslt2.Fields(1).Value, 4)) = "") Then MaxDt = Letos(0) & "1231"
                RstRslt2.MoveNext()
            Loop Until RstRslt2.EOF
        End If
        RstRslt2.Close()
    End Sub

    Private Sub ZeroBeb()
        ' Chr(255) and Chr(0) act as extremes, so the first date FixDates finds replaces them.
        MinDt = Chr(255)
        MaxDt = Chr(0)
        Beb.Initialize()
        Beb.Speriod = Space(12)
        Beb.Splhr = 0
        ' The loop covers index 0 to 6. The S arrays are cleared only for 0 to 1 and the Stam
        ' arrays for 0 to 3; the A arrays and the second index of AtamEisf cover all seven.
        For I = 0 To 6
            If I <= 1 Then
                Beb.Sapod(I) = 0
                Beb.Sxart(I) = 0
                Beb.Soga(I) = 0
                Beb.Sfmy(I) = 0
                Beb.SeisfAll = 0
                Beb.SepidCod(I) = ""
                Beb.SepidPer(I) = ""
                Beb.SepidNomos(I) = ""
                Beb.SepidAxia(I, 0) = 0
                Beb.SepidAxia(I, 1) = 0
                Beb.SepidAsf(I) = 0
                Beb.SepidEisf(I) = 0
            End If
            If I <= 3 Then
                Beb.StamCod(I) = ""
                Beb.StamPer(I) = ""
                Beb.StamEisf(I, 0) = 0
                Beb.StamEisf(I, 1) = 0
            End If
            Beb.Aapod(I) = 0
            Beb.AtamEisf(0, I) = 0
            Beb.AtamEisf(1, I) = 0
            Beb.AtamEisf(2, I) = 0
            Beb.AtamEisf(3, I) = 0
            Beb.Afmy(I) = 0
            Beb.AeisfAll(I) = 0
            Beb.Aplhr(I) = 0
        Next
    End Sub

    ''' <summary>
    ''' Adds consecutive RstRslt1 rows into Beb until the group key changes or EOF is reached, then
    ''' calls ShowEntypo. On a break, the cursor is left on the first row of the next group so that
    ''' the next call starts there.
    ''' </summary>
    Private Sub ShowOneBeb()
        ZeroBeb()
        Do
            If Lkin = 1 Then
                ' And binds tighter than Or. A new 9-character prefix of field 123 breaks the
                ' group unless Oeafm is still empty. A change in field 116, with 1, 2 and 4 folded
                ' to 0, breaks it unless YpalOrom is -1.
                If Oeafm <> Strings.Left(RstRslt1.Fields(123).Value, 9) And Oeafm <> "" Or (YpalOrom <> IIf(RstRslt1.Fields(116).Value <= 2 Or RstRslt1.Fields(116).Value = 4, 0, RstRslt1.Fields(116).Value) And Not YpalOrom = -1) Then
                    ShowEntypo()
                    Exit Sub
                Else
                    Oeafm = Strings.Left(RstRslt1.Fields(123).Value, 9)
                End If
                ' FixDates runs only when the Oecode changes, so consecutive rows for the same
                ' Oecode query ErgDates once.
                If Oecode <> RstRslt1.Fields(1).Value Then
                    Oecode = RstRslt1.Fields(1).Value
                    FixDates()
                End If
                YpalOrom = IIf(RstRslt1.Fields(116).Value <= 2 Or RstRslt1.Fields(116).Value = 4, 0, RstRslt1.Fields(116).Value)
                ' A field 117 value of 5 is added through AddOneBeb(1); every other value goes
                ' through AddOneBeb(0).
                If RstRslt1.Fields(117).Value <> 5 Then
                    AddOneBeb(0)
                Else
                    AddOneBeb(1)
                End If
            Else
                ' When Lkin is not 1, each call shows a single row and does not advance the
                ' cursor.
                Oecode = RstRslt1.Fields(0).Value
                YpalOrom = RstRslt1.Fields(1).Value
                ShowEntypo()
                Exit Sub
            End If
            RstRslt1.MoveNext()
        Loop Until RstRslt1.EOF
        ' Reached at EOF, so the last group is shown too.
        ShowEntypo()
    End Sub

End Class
