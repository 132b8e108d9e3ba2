Partial Module LbEktyp

    ''' <summary>
    ''' EntSums and Ysums are updated in place for the caller. Rows whose month amount is zero are
    ''' skipped entirely. Amounts are in hundredths, as the division by 100 in the printed columns
    ''' shows.
    ''' </summary>
    Private Sub GetMerApod_CalcProsMonth(ByRef Prt As Lbprint, ByVal Ccode As String, ByRef EntSums(,) As Integer, ByRef Ysums() As Integer, ByVal ErgNo As Byte, ByVal ErgazNo As String, ByVal Etos As Integer, ByVal Month As Byte)
        Dim RstErg As New ADODB.Recordset

        Dim SiaNo As Object, PosStr As Byte, Wpro As Integer

        ' Quotes in Ccode are doubled before it goes into the SQL text. A keyset cursor is used so
        ' that RecordCount gives the row count for the empty check below.
        RstErg.Open("Select * From Ypoxr Where Ccode='" & Replace(Ccode, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no rows the routine returns before the Do loop, which reads the current row before
        ' it tests EOF.
        If RstErg.RecordCount <= 0 Then
            RstErg.Close()
            RstErg = Nothing
            Exit Sub
        End If

        Do
            If RstErg.Fields(Month + 5).Value <> 0 Then
                Wpro = 0
                SiaNo = IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value)
                ' Category 0–13 gives 10% up to 2019 and 5% after, 16–28 gives 15%, 32–33 gives
                ' 20%, and any other category leaves Wpro at 0. Example: amount 12345, category 5,
                ' year 2021 gives 12345*5/100 = 617.25, which RoundNum rounds to zero decimals.
                If SiaNo >= 0 AndAlso SiaNo <= 13 Then
                    If Etos <= 2019 Then
                        Wpro = RoundNum(RstErg.Fields(Month + 5).Value * 10 / 100, 0)
                    Else
                        Wpro = RoundNum(RstErg.Fields(Month + 5).Value * 5 / 100, 0)
                    End If
                Else
                    If SiaNo >= 16 AndAlso SiaNo <= 28 Then
                        Wpro = RoundNum(RstErg.Fields(Month + 5).Value * 15 / 100, 0)
                    Else
                        If SiaNo = 32 OrElse SiaNo = 33 Then
                            Wpro = RoundNum(RstErg.Fields(Month + 5).Value * 20 / 100, 0)
                        End If
                    End If
                End If
                ' ErgNo 0 only accumulates into row 3 of EntSums, with the amount in column 0 and
                ' the withholding in column 1.
                If ErgNo = 0 And (ErgazNo = 0 Or ErgazNo = 3) Then
                    EntSums(3, 0) += RstErg.Fields(Month + 5).Value
                    EntSums(3, 1) += Wpro
                End If
                ' ErgNo 1 adds to Ysums and prints one report line per row.
                If ErgNo = 1 And (ErgazNo = 0 Or ErgazNo = 3) Then
                    Ysums(0) += RstErg.Fields(Month + 5).Value
                    Ysums(2) += Wpro
                    Lin(0) = Space(11)
                    PosStr = InStr(1, RstErg.Fields(2).Value, " ")
                    If PosStr <> 0 Then
                        ' The text before the first space is cut to 25 characters and padded to a
                        ' 26-wide column. The rest, if 10 characters or fewer, is padded to 11;
                        ' otherwise its first 10 characters and a space are used, so that column
                        ' stays 11 wide.
                        Lin(0) += Left(Left(RstErg.Fields(2).Value, PosStr - 1), 25) + Space(26 - Len(Left(Left(RstErg.Fields(2).Value, PosStr - 1), 25)))
                        If Len(RstErg.Fields(2).Value) - PosStr <= 10 Then
                            Lin(0) += Right(RstErg.Fields(2).Value, Len(RstErg.Fields(2).Value) - PosStr) + Space(11 - Len(Right(RstErg.Fields(2).Value, Len(RstErg.Fields(2).Value) - PosStr)))
                        Else
                            Lin(0) += Mid(RstErg.Fields(2).Value, PosStr + 1, 10) & " "
                        End If
                    Else
                        ' With no space, the whole value fills the 26-wide column and the second
                        ' column is left blank.
                        Lin(0) += Left(RstErg.Fields(2).Value, 25) + Space(26 - Len(Left(RstErg.Fields(2).Value, 25)))
                        Lin(0) += Space(11)
                    End If
                    Lin(0) += Mid(RstErg.Fields(1).Value, 1, 9) + Space(10 - Len(Mid(RstErg.Fields(1).Value, 1, 9)))
                    Wstr = Format(RstErg.Fields(Month + 5).Value / 100, "######0.00")
                    ' A value longer than 10 characters is shown as ten asterisks so the columns
                    ' stay aligned.
                    If Len(Wstr) > 10 Then Wstr = StrDup(10, "*")
                    Wstr = Space(10 - Len(Wstr)) + Wstr
                    Lin(0) += Wstr + "      0,00 "
                    Wstr = Format(RstErg.Fields(Month + 5).Value / 100, "#####0.00")
                    If Len(Wstr) > 10 Then Wstr = StrDup(10, "*")
                    Wstr = Space(10 - Len(Wstr)) + Wstr
                    Lin(0) += Wstr
                    Wstr = Format(Wpro / 100, "######0.00")
                    If Len(Wstr) > 10 Then Wstr = StrDup(10, "*")
                    Wstr = Space(10 - Len(Wstr)) + Wstr
                    Lin(0) += Wstr + "      0,00      0,00 "
                    ' Appends the category code after the withholding columns and before the
                    ' trailing marker.
                    FixMerApod_CalcProsMonth(RstErg, Etos)
                    Prt.PutLine(Lin(0) & "2    ", "")
                End If
                ' Builds a 148-character fixed-width record and writes it to file number 1, which
                ' must already be open.
                If ErgNo >= 2 And ErgazNo = 3 Then
                    ' The record starts with type "3", then column 1 cut and padded to 9
                    ' characters, then a separator space.
                    Lin(0) = "3" + Mid(RstErg.Fields(1).Value, 1, 9) + Space(9 - Len(Mid(RstErg.Fields(1).Value, 1, 9))) + " "
                    PosStr = InStr(1, RstErg.Fields(2).Value, " ")
                    If PosStr <> 0 Then
                        Lin(0) += Left(Left(RstErg.Fields(2).Value, PosStr - 1), 18) + Space(18 - Len(Left(Left(RstErg.Fields(2).Value, PosStr - 1), 18)))
                        Lin(0) += Mid(Right(RstErg.Fields(2).Value, Len(RstErg.Fields(2).Value) - PosStr), 1, 9) + Space(9 - Len(Mid(Right(RstErg.Fields(2).Value, Len(RstErg.Fields(2).Value) - PosStr), 1, 9)))
                    Else
                        Lin(0) += Left(RstErg.Fields(2).Value, 18) + Space(18 - Len(Left(RstErg.Fields(2).Value, 18)))
                        Lin(0) += Space(9)
                    End If
                    Lin(0) += "   "
                    Lin(0) = Lin(0) & RstErg.Fields(4).Value & Space(11 - Len(RstErg.Fields(4).Value))
                    ' Column 3 is zero-padded to two digits, so 7 becomes "07".
                    Lin(0) += StrDup(2 - Len(CStr(RstErg.Fields(3).Value)), "0") + CStr(RstErg.Fields(3).Value)
                    FixMerApod_CalcProsMonth(RstErg, Etos)
                    Wstr = Format(RstErg.Fields(Month + 5).Value, "#########0")
                    ' The amount is zero-padded to 11 digits, so 12345 becomes "00000012345". Wpro
                    ' below is padded to 10.
                    Wstr = StrDup(11 - Len(Wstr), "0") + Wstr
                    Lin(0) += Wstr
                    Lin(0) += StrDup(10, "0")
                    Lin(0) += Wstr
                    Lin(0) += "0  " + "0000000"
                    Wstr = Format(Wpro, "#########0")
                    Wstr = StrDup(10 - Len(Wstr), "0") + Wstr
                    Lin(0) += Wstr
                    Lin(0) += StrDup(10, "0")
                    Lin(0) += StrDup(9, "0")
                    Lin(0) += StrDup(8, "0")
                    Lin(0) += "0000"
                    ' Pads the record with spaces to exactly 148 characters.
                    Lin(0) += Space(148 - Len(Lin(0)))
                    PrintLine(1, Lin(0))
                End If
            End If
            RstErg.MoveNext()
        Loop Until RstErg.EOF

        RstErg.Close()
        RstErg = Nothing
    End Sub

    ''' <summary>
    ''' Appends the row's category code to Lin(0), using the same year rule for choosing column 5 or
    ''' 18. A category outside every listed range appends nothing.
    ''' </summary>
    Private Sub FixMerApod_CalcProsMonth(ByRef RstErg As ADODB.Recordset, ByVal Etos As Short)
        Dim SiaNo

        SiaNo = IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value)
        ' Category 0–13 becomes category+1 zero-padded to two digits (4 becomes "05"). 14 becomes
        ' "16", 15 becomes "98", 16–26 becomes category+3 (20 becomes "23"), 27 becomes "99", and
        ' 28–30 becomes category+4 (28 becomes "32").
        If SiaNo >= 0 AndAlso SiaNo <= 13 Then
            Lin(0) += StrDup(2 - Len(CStr(IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value) + 1)), "0") + CStr(IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value) + 1)
        Else
            If SiaNo = 14 Then
                Lin(0) += "16"
            Else
                If SiaNo = 15 Then
                    Lin(0) += "98"
                Else
                    If SiaNo >= 16 AndAlso SiaNo <= 26 Then
                        Lin(0) += CStr(IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value) + 3)
                    Else
                        If SiaNo = 27 Then
                            Lin(0) += "99"
                        End If
                        If SiaNo >= 28 AndAlso SiaNo <= 30 Then
                            Lin(0) += CStr(IIf(Etos < 2020, RstErg.Fields(5).Value, RstErg.Fields(18).Value) + 4)
                        End If
                    End If
                End If
            End If
        End If
    End Sub
End Module
