' Computes one month's payroll lines for the employee row in Rslt(0) and sends them to a printer
' or a writer. PrtErg_CalcProsMonth steps back to that row, splits and adds the Esums, Asums and
' passed-in amounts into the running Ysums, then calls GetPlhr_CalcProsMonth. That routine sums
' ErgPlhr for the same company, year, month and nine-character Eafm prefix, trims Esums and fills
' Sums. Up to four lines then go out through PrtOne or WrtOne, each with its own type code; the
' per-employee totals are then cleared and Rslt(0) moves on. Rslt(1) is a scratch recordset that
' is opened and closed around each query.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Module LbEktyp

    ''' <summary>
    ''' Rslt(0) must be on the employee row and Rslt(1) must be closed on entry, because this
    ''' routine opens Rslt(1) twice. EntSums changes only when ErgNo is 0.
    ''' </summary>
    Private Sub GetPlhr_CalcProsMonth(ByRef Rslt() As ADODB.Recordset, ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByVal Etos As Integer, ByVal Month As Byte, ByRef Esums() As Integer, ByRef Sums() As Integer)
        Dim E As Integer
        Dim O As Integer

        Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        ' Sums Pplhr for every employee of company Fields(2) whose Eafm starts with the first nine
        ' characters of Fields(11), for the given year and month. Single quotes are doubled so the
        ' values stay inside their SQL literals.
        Rslt(1).Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(Rslt(0).Fields(2).Value & "", "'", "''") & "' And Petos=" & CStr(Etos) & " And Pmon=" & CStr(Month) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Rslt(0).Fields(2).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(CStr(Rslt(0).Fields(11).Value), 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Sum returns NULL when no rows match, so the IsDBNull test keeps DBNull out of the
        ' numeric comparisons below.
        If Rslt(1).RecordCount > 0 And Not IsDBNull(Rslt(1).Fields(0).Value) Then
            If Rslt(1).Fields(0).Value > 0 Then
                If Rslt(1).Fields(0).Value > 1 Then
                    ' E is Esums(0) less the five deductions in Esums(1) to Esums(5).
                    E = Esums(0) - Esums(1) - Esums(2) - Esums(3) - Esums(4) - Esums(5)
                    O = Rslt(1).Fields(0).Value
                    If O < E Then
                        Esums(0) = Esums(0) - (E - O + RoundNum(Esums(2) * ((E - O) / E), 0) + RoundNum(Esums(3) * ((E - O) / E), 0) + RoundNum(Esums(4) * ((E - O) / E), 0) + RoundNum(Esums(5) * ((E - O) / E), 0))
                        Esums(2) = Esums(2) - RoundNum(Esums(2) * ((E - O) / E), 0)
                        Esums(3) = Esums(3) - RoundNum(Esums(3) * ((E - O) / E), 0)
                        Esums(4) = Esums(4) - RoundNum(Esums(4) * ((E - O) / E), 0)
                        Esums(5) = Esums(5) - RoundNum(Esums(5) * ((E - O) / E), 0)
                    Else
                        ' A zero E would divide by zero in the ratios, so that case sets Sums(0)
                        ' directly.
                        If E <> 0 Then
                            O = O - E
                            Sums(0) = O - E + RoundNum(Esums(2) * ((E - O) / E), 0) + RoundNum(Esums(3) * ((E - O) / E), 0) + RoundNum(Esums(4) * ((E - O) / E), 0) + RoundNum(Esums(5) * ((E - O) / E), 0)
                        Else
                            Sums(0) = O
                        End If
                    End If
                Else
                    ' A positive total of at most 1 clears Esums(0) to Esums(5) entirely.
                    Esums(0) = 0 : Esums(1) = 0 : Esums(2) = 0 : Esums(3) = 0 : Esums(4) = 0 : Esums(5) = 0
                End If
            End If
        End If
        Rslt(1).Close()

        Sums(0) = 0 : Sums(1) = 0 : Sums(2) = 0 : Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        ' Uses the same filter as the first query, but sums PproPlhr.
        Rslt(1).Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(Rslt(0).Fields(2).Value & "", "'", "''") & "' And Petos=" & CStr(Etos) & " And Pmon=" & CStr(Month) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Rslt(0).Fields(2).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(CStr(Rslt(0).Fields(11).Value), 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt(1).RecordCount > 0 And Not IsDBNull(Rslt(1).Fields(0).Value) Then
            If Rslt(1).Fields(0).Value > 0 Then
                ' CalcAllPrev gets the company code, Eafm prefix, year, 0 and the total, and fills
                ' Sums.
                CalcAllPrev(Rslt(0).Fields(2).Value, Left(Rslt(0).Fields(11).Value, 9), Etos, 0, Rslt(1).Fields(0).Value, Sums)
            End If
            ' This runs whenever the total is not NULL, even if it is not positive. Sums(3) is
            ' taken out of Sums(0), and slots 3 to 6 are zeroed.
            Sums(0) = Sums(0) - Sums(3)
            Sums(3) = 0 : Sums(4) = 0 : Sums(5) = 0 : Sums(6) = 0
        End If
        Rslt(1).Close()

        ' Only ErgNo 0 adds these amounts into EntSums cells (1,0), (3,10), (1,1) and (1,7).
        If ErgNo = 0 Then
            EntSums(1, 0) = EntSums(1, 0) + Sums(0)
            EntSums(3, 10) = EntSums(3, 10) + Sums(1)
            EntSums(1, 1) = EntSums(1, 1) + Sums(3)
            EntSums(1, 7) = EntSums(1, 7) + Sums(4)
        End If
    End Sub

    ''' <summary>
    ''' On entry Rslt(0) is one row past the employee, or at EOF. The routine steps back to the row
    ''' first and steps forward again at the end. Ysums and EntSums keep running totals across
    ''' calls.
    ''' </summary>
    Private Sub PrtErg_CalcProsMonth(ByRef Prt As Lbprint, ByRef Rslt() As ADODB.Recordset, ByRef ApodTyp As String, ByVal ErgazNo As Byte, ByVal ErgNo As Byte, ByRef EntSums(,) As Integer, ByRef Ysums() As Integer, ByRef Esums() As Integer, ByRef Osums() As Integer, ByRef Asums() As Integer, ByRef Sums() As Integer, ByVal Etos As Integer, ByVal Month As Byte, ByRef Enomos As String, ByRef Aapod As Integer, ByRef AtamEisf As Integer, ByRef Afmy As Integer, ByRef AeisfAll As Integer, ByRef Aetos As Short)
        If Rslt(0).EOF Then
            Rslt(0).MoveLast()
        Else
            Rslt(0).MovePrevious()
        End If
        ' Splits Esums(1) in proportion to Esums(6) and Esums(7) over Esums(0)+Esums(6)+Esums(7).
        ' Example: with 800, 100 and 100 and Esums(1) = 100, Esums(9) = 10, Esums(10) = 10 and
        ' Esums(1) becomes 80.
        If Esums(0) <> 0 And Esums(6) + Esums(7) <> 0 Then
            Esums(9) = RoundNum(Esums(1) * (Esums(6) / (Esums(0) + Esums(6) + Esums(7))), 0)
            Esums(10) = RoundNum(Esums(1) * (Esums(7) / (Esums(0) + Esums(6) + Esums(7))), 0)
            Esums(1) = Esums(1) - Esums(9) - Esums(10)
        End If
        ' Ysums takes Esums before GetPlhr_CalcProsMonth trims it.
        For I = 0 To 5
            Ysums(I) = Ysums(I) + Esums(I) + Asums(I)
        Next
        Ysums(0) = Ysums(0) + Esums(6) + Esums(7)
        Ysums(2) = Ysums(2) + Esums(8)

        Ysums(0) = Ysums(0) + Aapod
        Ysums(1) = Ysums(1) + AtamEisf + Esums(9) + Esums(10)
        Ysums(2) = Ysums(2) + Afmy
        Ysums(5) = Ysums(5) + AeisfAll

        ' Osums keeps a snapshot of Esums(0) to Esums(5), so any reduction made by
        ' GetPlhr_CalcProsMonth can be sent out as a separate line.
        Osums(0) = Esums(0)
        Osums(1) = Esums(1)
        Osums(2) = Esums(2)
        Osums(3) = Esums(3)
        Osums(4) = Esums(4)
        Osums(5) = Esums(5)
        GetPlhr_CalcProsMonth(Rslt, ErgNo, EntSums, Etos, Month, Esums, Sums)
        Ysums(0) = Ysums(0) + Sums(0)
        Ysums(1) = Ysums(1) + Sums(1)
        Ysums(2) = Ysums(2) + Sums(3)
        Ysums(5) = Ysums(5) + Sums(4)
        Ysums(3) = Ysums(3) + Sums(5)
        Ysums(4) = Ysums(4) + Sums(6)

        ' A main line goes out when there is any amount, or when Fields(1) reads as 9.
        If Esums(0) + Esums(6) + Esums(7) + Aapod <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
            ' Fields(4) values 3 and 5 select the second code table, and Fields(7) picks the code
            ' in it. Any unlisted Fields(7) value leaves ApodTyp as the caller passed it.
            If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then
                Select Case Rslt(0).Fields(7).Value
                    Case 1
                        ApodTyp = "01"
                    Case 2
                        ApodTyp = "04"
                    Case 3
                        ApodTyp = "05"
                    Case 4
                        ApodTyp = "08"
                    Case 5
                        ApodTyp = "09"
                    Case 6
                        ApodTyp = "10"
                    Case 7
                        ApodTyp = "11"
                    Case 8
                        ApodTyp = "16"
                    Case 9
                        ApodTyp = "03"
                    Case 10
                        ApodTyp = "56"
                    Case 11
                        ApodTyp = "57"
                End Select
            Else
                Select Case Rslt(0).Fields(7).Value
                    Case 1
                        ApodTyp = "01"
                    Case 2, 11
                        ApodTyp = "06"
                    Case 3
                        ApodTyp = "07"
                    Case 4
                        ApodTyp = "08"
                    Case 5
                        ApodTyp = "09"
                    Case 6
                        ApodTyp = "10"
                    Case 7
                        ApodTyp = "11"
                    Case 8
                        ApodTyp = "12"
                    Case 9
                        ApodTyp = "13"
                    Case 10
                        ApodTyp = "97"
                End Select
            End If

            ' ErgNo 1 prints the line; any other value writes it.
            If ErgNo = 1 Then
                PrtOne_CalcProsMonth(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne_CalcProsMonth(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If
        ' If GetPlhr_CalcProsMonth lowered Esums(0), the amount removed (snapshot minus new value)
        ' goes out as a "07" line.
        If Osums(0) <> Esums(0) Then
            Esums(0) = Osums(0) - Esums(0)
            Esums(1) = Osums(1) - Esums(1)
            Esums(2) = Osums(2) - Esums(2)
            Esums(3) = Osums(3) - Esums(3)
            Esums(4) = Osums(4) - Esums(4)
            Esums(5) = Osums(5) - Esums(5)
            ApodTyp = "07"
            If ErgNo = 1 Then
                PrtOne_CalcProsMonth(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne_CalcProsMonth(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If

        ' Esums is reused as the line buffer to send Asums out as a "37" line.
        If Asums(0) <> 0 Then
            Esums(0) = Asums(0)
            Esums(1) = Asums(1)
            Esums(2) = Asums(2)
            Esums(3) = Asums(3)
            Esums(4) = Asums(4)
            Esums(5) = Asums(5)
            ApodTyp = "37"
            If ErgNo = 1 Then
                PrtOne_CalcProsMonth(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne_CalcProsMonth(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If
        ' Esums(6) to Esums(10) keep their earlier values on this "06" line.
        If Sums(0) <> 0 Then
            Esums(0) = Sums(0)
            Esums(1) = Sums(1)
            Esums(2) = Sums(3)
            Esums(5) = Sums(4)
            Esums(3) = Sums(5)
            Esums(4) = Sums(6)
            ApodTyp = "06"
            If ErgNo = 1 Then
                PrtOne_CalcProsMonth(Prt, Rslt, Esums, ApodTyp, ErgNo, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            Else
                WrtOne_CalcProsMonth(Rslt, ErgNo, Esums, ApodTyp, Enomos, Aapod, AtamEisf, Afmy, AeisfAll, Aetos)
            End If
        End If

        ' And binds tighter than Or, so this reads (ErgNo<2 And ErgazNo<2) Or (ErgNo<>1 And
        ' ErgazNo=1).
        If ErgNo < 2 And ErgazNo < 2 Or ErgNo <> 1 And ErgazNo = 1 Then
            GetRestApod_CalcProsMonth(Prt, Rslt, EntSums, Esums, Ysums, ErgNo, ApodTyp, Etos, Month, Enomos)
        End If

        ' Clears the per-employee inputs (all of Esums(0..10) and Asums(0..5)) so the next row
        ' starts from zero.
        Aapod = 0
        AtamEisf = 0
        Afmy = 0
        AeisfAll = 0
        For I = 0 To 10
            Esums(I) = 0
            If I <= 5 Then Asums(I) = 0
        Next
        ' Leaves Rslt(0) one row past the row used here, matching the step back at the start.
        Rslt(0).MoveNext()
    End Sub
End Module
