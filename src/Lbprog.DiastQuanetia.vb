' Splits the percentage rows of a Kinrec between row 0 and the other fund rows, and reads
' employment periods from the ErgEnerg table. DiastQuanetiaTakt and DiastQuanetiaDora each measure
' the time from the hire date Iproslipsi(0) to either the leave date or the end of the pay month.
' From that span they set KdehPos, then scale or zero Kposost(i, 0..3) according to
' Appl.QuanetiaNo. CheckErgEnerg, LoadEnergDates and LoadDoroDays query ErgEnerg through the
' shared MisCon connection and return results in ByRef arguments or the function value.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Partial Module Lbprog


    ''' <summary>
    ''' Changes Kin in place. If QuanetiaNo is not 1, 2 or 3, no case matches and Kin is left
    ''' unchanged.
    ''' </summary>
    Public Sub DiastQuanetiaTakt(ByRef Kin As Kinrec)
        Dim iok As Boolean = True
        ' d1 and d2 both start as Now, so when the date block is skipped their difference is about
        ' zero. QuanetiaNo 1 and 3 then take the first branch, and QuanetiaNo 2 gets m1 = 1.
        Dim d1 As Date = Now
        Dim d2 As Date = Now
        ' For QuanetiaNo 1 the split applies only when fund "0016" is present. For other QuanetiaNo values
        ' iok stays True.
        If Appl.QuanetiaNo = 1 Then
            iok = False
            For i As Byte = 0 To 11
                If Kin.Ktameio(i) = "0016" Then
                    iok = True
                    Exit For
                End If
            Next i
        End If

        If iok And Kin.Ketos < 2017 Then
            ' Builds a dd/mm/yyyy string from a yyyymmdd value, with year in characters 1-4, month
            ' in 5-6 and day in 7-8, and converts it with CDate.
            d1 = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
            ' The leave date is used only when it is present and its month equals Kmonth; its year
            ' is not compared here. Otherwise d2 is the last day of Ketos/Kmonth.
            If Kin.Iapoxorisi(0) <> "" And Kin.Kmonth = Val(Mid(Kin.Iapoxorisi(0), 5, 2)) Then
                d2 = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
            Else
                d2 = CDate(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & Kin.Kmonth & "/" & Kin.Ketos)
            End If
        End If

        Select Case Appl.QuanetiaNo
            Case 1, 3
                ' Turning the day difference back into a Date and comparing it with
                ' FromOADate(184) or FromOADate(213) is in effect a comparison of day counts.
                Select Case Date.FromOADate(d2.ToOADate - d1.ToOADate)
                    Case Is <= Date.FromOADate(184)
                        ' IeidAsf is cleared unless the first package is "210" and IeidAsf is
                        ' "14".
                        If Trim(Kin.Kpaket(0)) <> "210" Or Kin.IeidAsf <> "14" Then Kin.IeidAsf = ""

                        Kin.KdehPos = 1
                        If iok Then
                            ' Rows 1-11 are cleared, skipping row 9 and any row whose fund is
                            ' "9999". Row 0 keeps its full values, matching KdehPos = 1.
                            For i As Byte = 1 To 11
                                If i <> 9 And Kin.Ktameio(i) <> "9999" Then
                                    Kin.Kposost(i, 0) = 0
                                    Kin.Kposost(i, 1) = 0
                                    Kin.Kposost(i, 2) = 0
                                    Kin.Kposost(i, 3) = 0
                                End If
                            Next i
                        End If
                    ' Spans longer than 213 days clear row 0 and the "9999" rows, and leave the
                    ' other rows as they are.
                    Case Is > Date.FromOADate(213)
                        Kin.KdehPos = 0
                        Kin.Kposost(0, 0) = 0
                        Kin.Kposost(0, 1) = 0
                        Kin.Kposost(0, 2) = 0
                        Kin.Kposost(0, 3) = 0

                        For i As Byte = 1 To 11
                            If Kin.Ktameio(i) = "9999" Then
                                Kin.Kposost(i, 0) = 0
                                Kin.Kposost(i, 1) = 0
                                Kin.Kposost(i, 2) = 0
                                Kin.Kposost(i, 3) = 0
                            End If
                        Next i
                    ' Reached for spans above 184 and up to 213 days. KdehPos comes from the day
                    ' of the month of each date. Example: hired on the 11th with d2 on the 30th
                    ' gives (11-1)/30 = 10/30.
                    Case Else
                        Kin.KdehPos = (DateAndTime.Day(d1) - 1) / DateAndTime.Day(d2)

                        Kin.Kposost(0, 0) = RoundNum(Kin.Kposost(0, 0) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 1) = RoundNum(Kin.Kposost(0, 1) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 2) = RoundNum(Kin.Kposost(0, 2) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 3) = RoundNum(Kin.Kposost(0, 3) * Kin.KdehPos, 0)

                        ' Ordinary rows (not row 9, not "9999") get the complement 1 - KdehPos.
                        ' Row 0 and "9999" rows get KdehPos itself. The two tests never both hold
                        ' for one row. Row 9 is scaled only when its fund is "9999".
                        For i As Byte = 1 To 11
                            If i <> 9 And Kin.Ktameio(i) <> "9999" Then
                                Kin.Kposost(i, 0) = RoundNum(Kin.Kposost(i, 0) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 1) = RoundNum(Kin.Kposost(i, 1) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 2) = RoundNum(Kin.Kposost(i, 2) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 3) = RoundNum(Kin.Kposost(i, 3) * (1 - Kin.KdehPos), 0)
                            End If

                            If Kin.Ktameio(i) = "9999" Then
                                Kin.Kposost(i, 0) = RoundNum(Kin.Kposost(i, 0) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 1) = RoundNum(Kin.Kposost(i, 1) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 2) = RoundNum(Kin.Kposost(i, 2) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 3) = RoundNum(Kin.Kposost(i, 3) * Kin.KdehPos, 0)
                            End If
                        Next i
                End Select
            Case 2
                ' Counts calendar months inclusive. Example: 15 Mar 2016 to 31 Aug 2016 gives 0*12
                ' + 8 - 3 + 1 = 6, so the six-month branch applies.
                Dim m1 As Integer = (Year(d2) - Year(d1)) * 12 + Month(d2) - Month(d1) + 1

                ' Up to six months, row 0 keeps everything and rows 1-11 except row 9 are cleared,
                ' including "9999" rows. Longer spans clear only row 0.
                If m1 <= 6 Then
                    Kin.KdehPos = 1
                    For i As Byte = 1 To 11
                        If i <> 9 Then
                            Kin.Kposost(i, 0) = 0
                            Kin.Kposost(i, 1) = 0
                            Kin.Kposost(i, 2) = 0
                            Kin.Kposost(i, 3) = 0
                        End If
                    Next i
                Else
                    Kin.KdehPos = 0
                    Kin.Kposost(0, 0) = 0
                    Kin.Kposost(0, 1) = 0
                    Kin.Kposost(0, 2) = 0
                    Kin.Kposost(0, 3) = 0
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Same date measurement as DiastQuanetiaTakt, but with a 184-day cap and extra zeroing when
    ''' Kapod = 3 and IorioAsf = 1.
    ''' </summary>
    Public Sub DiastQuanetiaDora(ByRef Kin As Kinrec)
        Dim iok As Boolean = True
        Dim d1 As Date = Now
        Dim d2 As Date = Now
        If Appl.QuanetiaNo = 1 Then
            iok = False
            For i As Byte = 0 To 11
                If Kin.Ktameio(i) = "0016" Then
                    iok = True
                    Exit For
                End If
            Next i
        End If

        If iok And Kin.Ketos < 2017 Then
            d1 = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
            ' Unlike DiastQuanetiaTakt, both the month and the year of the leave date must match.
            ' An empty Iapoxorisi gives Val 0, so it takes the month-end branch unless Kmonth or
            ' Ketos is zero.
            If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos Then
                d2 = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
            Else
                d2 = CDate(GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & Kin.Kmonth & "/" & Kin.Ketos)
            End If
        End If

        Select Case Appl.QuanetiaNo
            Case 1
                ' Rows for fund "0016" are zeroed before the split below, so scaling keeps them at
                ' zero. Row 9 is left alone.
                If Kin.Kapod = 3 And Kin.IorioAsf = 1 Then
                    For i As Byte = 0 To 11
                        If Kin.Ktameio(i) = "0016" And i <> 9 Then
                            Kin.Kposost(i, 0) = 0
                            Kin.Kposost(i, 1) = 0
                            Kin.Kposost(i, 2) = 0
                            Kin.Kposost(i, 3) = 0
                        End If
                    Next i
                End If

                Select Case Date.FromOADate(d2.ToOADate - d1.ToOADate)
                    Case Is > Date.FromOADate(184)
                        ' KdehPos is 184 divided by the span in days. Example: 230 days gives 0.8,
                        ' so row 0 and "9999" rows are multiplied by 0.8 and ordinary rows by 0.2.
                        ' At 368 days every scaled row is halved.
                        Kin.KdehPos = 184 / (d2.ToOADate - d1.ToOADate)
                        Kin.Kposost(0, 0) = RoundNum(Kin.Kposost(0, 0) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 1) = RoundNum(Kin.Kposost(0, 1) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 2) = RoundNum(Kin.Kposost(0, 2) * Kin.KdehPos, 0)
                        Kin.Kposost(0, 3) = RoundNum(Kin.Kposost(0, 3) * Kin.KdehPos, 0)

                        For i As Byte = 1 To 11
                            If i <> 9 And Kin.Ktameio(i) <> "9999" Then
                                Kin.Kposost(i, 0) = RoundNum(Kin.Kposost(i, 0) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 1) = RoundNum(Kin.Kposost(i, 1) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 2) = RoundNum(Kin.Kposost(i, 2) * (1 - Kin.KdehPos), 0)
                                Kin.Kposost(i, 3) = RoundNum(Kin.Kposost(i, 3) * (1 - Kin.KdehPos), 0)
                            End If

                            If Kin.Ktameio(i) = "9999" Then
                                Kin.Kposost(i, 0) = RoundNum(Kin.Kposost(i, 0) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 1) = RoundNum(Kin.Kposost(i, 1) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 2) = RoundNum(Kin.Kposost(i, 2) * Kin.KdehPos, 0)
                                Kin.Kposost(i, 3) = RoundNum(Kin.Kposost(i, 3) * Kin.KdehPos, 0)
                            End If
                        Next i
                    ' Spans of 184 days or less give row 0 the whole amount. Other rows are
                    ' cleared only when iok is True, that is, under QuanetiaNo 1 when some row
                    ' holds fund "0016".
                    Case Else
                        Kin.KdehPos = 1
                        If iok Then
                            For i As Byte = 1 To 11
                                If i <> 9 And Kin.Ktameio(i) <> "9999" Then
                                    Kin.Kposost(i, 0) = 0
                                    Kin.Kposost(i, 1) = 0
                                    Kin.Kposost(i, 2) = 0
                                    Kin.Kposost(i, 3) = 0
                                End If
                            Next i
                        End If

                End Select
            Case 2, 3
                If Kin.Kapod = 3 And Kin.IorioAsf = 1 Then
                    For i As Byte = 0 To 11
                        ' Same zeroing as in case 1, but for fund "4000" rows.
                        If Kin.Ktameio(i) = "4000" And i <> 9 Then
                            Kin.Kposost(i, 0) = 0
                            Kin.Kposost(i, 1) = 0
                            Kin.Kposost(i, 2) = 0
                            Kin.Kposost(i, 3) = 0
                        End If
                    Next i
                End If

                ' Same inclusive month count and six-month rule as case 2 of DiastQuanetiaTakt.
                Dim m1 As Integer = (Year(d2) - Year(d1)) * 12 + Month(d2) - Month(d1) + 1
                If m1 <= 6 Then
                    Kin.KdehPos = 1
                    For i As Byte = 1 To 11
                        If i <> 9 Then
                            Kin.Kposost(i, 0) = 0
                            Kin.Kposost(i, 1) = 0
                            Kin.Kposost(i, 2) = 0
                            Kin.Kposost(i, 3) = 0
                        End If
                    Next i
                Else
                    Kin.KdehPos = 0
                    Kin.Kposost(0, 0) = 0
                    Kin.Kposost(0, 1) = 0
                    Kin.Kposost(0, 2) = 0
                    Kin.Kposost(0, 3) = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns False only when the first fetched ErgEnerg period that covers Etos/Mon starts in
    ''' that month on a day other than the 1st, or ends in that month before its last day. In all
    ''' other cases it returns True.
    ''' </summary>
    Public Function CheckErgEnerg(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Mon As Byte) As Boolean
        Dim rsD As New ADODB.Recordset
        Dim d(1) As Date

        On Error GoTo err_
        ' Set before the query so the error path also returns True.
        CheckErgEnerg = True

        ' Only rows of type 0 or 2 whose Dapenerg starts with year Etos are fetched, earliest
        ' first. The loop reads columns by position, so Fields(2) and Fields(3) follow the table's
        ' column order.
        rsD.Open("Select * From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dapenerg,4)='" & Etos & "' And (Dtype=0 Or Dtype=2) Order By Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rsD.RecordCount > 0 Then
            rsD.MoveFirst()
            Do
                d(0) = CDate(Mid(rsD.Fields(2).Value, 7, 2) & "/" & Mid(rsD.Fields(2).Value, 5, 2) & "/" & Mid(rsD.Fields(2).Value, 1, 4))
                d(1) = CDate(Mid(rsD.Fields(3).Value, 7, 2) & "/" & Mid(rsD.Fields(3).Value, 5, 2) & "/" & Mid(rsD.Fields(3).Value, 1, 4))
                ' The period covers the month when it starts in or before Etos/Mon and ends in or
                ' after it. Example: 20160310 to 20161231 covers Etos 2016, Mon 3.
                If (Year(d(0)) < Etos Or (Year(d(0)) = Etos And Month(d(0)) <= Mon)) And (Year(d(1)) > Etos Or (Year(d(1)) = Etos And Month(d(1)) >= Mon)) Then
                    ' In that example the start day is 10, not 1, so the month is only partly
                    ' covered and the function returns False.
                    If (Year(d(0)) = Etos And Month(d(0)) = Mon And VB.Day(d(0)) <> 1) Or (Year(d(1)) = Etos And Month(d(1)) = Mon And VB.Day(d(1)) <> GetMaxMonthDay(Year(d(1)), Month(d(1)))) Then Return False
                    ' Only the first covering period, in Dapenerg order, is checked.
                    Exit Do
                End If
                rsD.MoveNext()
            Loop While rsD.EOF = False
        End If

        Exit Function
err_:
        rsD.Close()
        On Error GoTo 0
        rsD = Nothing
    End Function
    ''' <summary>
    ''' Apenerg and Energ are always reset to empty. Epan is written only when a row is found;
    ''' otherwise it keeps the caller's value.
    ''' </summary>
    Public Sub LoadEnergDates(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal Month As Byte, ByRef Apenerg As String, ByRef Energ As String, ByVal Force As Boolean, ByRef Epan As Byte)
        Dim rs As New ADODB.Recordset

        Apenerg = ""
        Energ = ""
        ' The month is zero-padded so that year and month form a yyyymm prefix, for example 2016
        ' and 3 give "201603". The earliest type-0 period starting in that month wins.
        rs.Open("Select Dapenerg,Denerg,Depan From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=0 Order By Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If rs.RecordCount > 0 Then
            Apenerg = rs.Fields(0).Value
            Energ = rs.Fields(1).Value
            Epan = rs.Fields(2).Value
        End If
        rs.Close()

        ' With no period starting in the month, the search falls back to the end date Denerg. That
        ' means the same month when Force is False, or that month or any later one when Force is
        ' True, taking the earliest end.
        If Apenerg = "" Then
            If Force = False Then
                rs.Open("Select Dapenerg,Denerg,Depan From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Denerg,6)='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=0 Order By Denerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            Else
                rs.Open("Select Dapenerg,Denerg,Depan From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Denerg,6)>='" & Etos & IIf(Month <= 9, "0" & Month, CStr(Month)) & "' And Dtype=0 Order By Denerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            End If
            If rs.RecordCount > 0 Then
                Apenerg = rs.Fields(0).Value
                Energ = rs.Fields(1).Value
                Epan = rs.Fields(2).Value
            End If
            rs.Close()
        End If

        rs = Nothing
    End Sub
    ''' <summary>
    ''' Sums days and hours over type-0 periods of year Etos. DoroTyp 1 uses DpDays/DpHours for
    ''' periods starting January to April. Any other value uses DxDays/DxHours for periods ending
    ''' May to December.
    ''' </summary>
    Public Sub LoadDoroDays(ByVal Ccode As String, ByVal Ecode As String, ByVal Etos As Short, ByVal DoroTyp As Byte, ByRef DoroDays As Short, ByRef DoroHours As Short)
        Dim rs As New ADODB.Recordset

        DoroDays = 0
        If DoroTyp = 1 Then
            ' The yyyymm prefixes have a fixed width, so comparing them as text keeps month order.
            rs.Open("Select Sum(DpDays),Sum(DpHours) From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Dapenerg,6)>='" & Etos & "01' And Left(Dapenerg,6)<='" & Etos & "04' And Dtype=0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        Else
            rs.Open("Select Sum(DxDays),Sum(DxHours) From ErgEnerg Where Ccode='" & Replace(Ccode, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Left(Denerg,6)>='" & Etos & "05' And Left(Denerg,6)<='" & Etos & "12' And Dtype=0", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        End If
        ' Sum over no rows returns NULL. DoroDays then stays 0, and DoroHours is not reset, so it
        ' keeps the caller's value.
        If Not IsDBNull(rs.Fields(0).Value) Then
            DoroDays = rs.Fields(0).Value
            DoroHours = rs.Fields(1).Value
        End If
        rs.Close()

        rs = Nothing
    End Sub

End Module
