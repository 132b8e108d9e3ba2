' Totals the AutEisod amounts in ErgAuto for one month and year, per employee of the company whose
' code is in field 2 of the current Rslt(0) row, and routes each nonzero total by ErgNo. ErgNo 0
' only adds to EntSums(1,0). ErgNo 1 adds to Ysums(0) and sends a report line to Prt. Higher ErgNo
' values lead to fixed-width file records. GetRstApod_CalcProsMonth steps Rslt(0) back one row
' first and forward one row last, so the caller's cursor ends where it started;
' GetRestApod_CalcProsMonth reads the employee code from field 3 and hands output to
' PrtOne_CalcProsMonth or WrtOne_CalcProsMonth.
Imports ADODB
Partial Module LbEktyp
	
    Public Eafm As String

    Private Sub GetRstApod_CalcProsMonth(ByRef Prt As Lbprint, ByRef Rslt() As ADODB.Recordset, ByRef EntSums(,) As Integer, ByRef Ysums() As Integer, ByVal ErgNo As Byte, _
                                    ByVal ErgazNo As String, ByVal Etos As Integer, ByVal Month As Byte)

        Dim Rst As New ADODB.Recordset
        Dim Rst1 As New ADODB.Recordset

        ' The caller's cursor is already one row past the wanted row, or at EOF after the last
        ' one, so step back; the MoveNext at the end restores the position.
        If Rslt(0).EOF = True Then
            Rslt(0).MoveLast()
        Else
            Rslt(0).MovePrevious()
        End If

        ' Doubling single quotes keeps a quote inside the code from ending the SQL string literal;
        ' only employees with EypalOrom 3 or 5 are scanned.
        Rst1.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eafm,Eamk,Etekna From Ergaz Where Ccode='" & Replace(Trim(Rslt(0).Fields(2).Value), "'", "''") & "' And EypalOrom In (3,5)", _
        MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        If Rst1.RecordCount > 0 Then
            Do

                ' AccSql 0 selects Access syntax (Mid); any other value uses Substring. Both
                ' filters are otherwise the same.
                If Appl.AccSql = 0 Then
                    ' Month is zero-padded to two characters, so Month 3 becomes "03", and the
                    ' two-digit string comparison orders months correctly. A row matches when the
                    ' year is the last four characters of AutDat1 and the month lies between
                    ' characters 3-4 of AutDat1 and of AutDat2.
                    Rst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(Rslt(0).Fields(2).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rst1.Fields(0).Value), "'", "''") & _
                    "' And Right(AutDat1,4)='" & Etos & "' And Mid(AutDat1,3,2)<='" & New String("0", 2 - Len(CStr(Month))) & Month & "' And Mid(AutDat2,3,2)>='" & New String("0", 2 - Len(CStr(Month))) & Month & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    Rst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(Rslt(0).Fields(2).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rst1.Fields(0).Value), "'", "''") & _
                    "' And Right(AutDat1,4)='" & Etos & "' And Substring(AutDat1,3,2)<='" & New String("0", 2 - Len(CStr(Month))) & Month & "' And Substring(AutDat2,3,2)>='" & New String("0", 2 - Len(CStr(Month))) & Month & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If

                ' A sum over no matching rows is DBNull, and a zero sum is skipped the same way,
                ' so employees without amounts produce no output.
                If IsDBNull(Rst.Fields(0).Value) = False Then
                    If Rst.Fields(0).Value <> 0 Then
                        If ErgNo = 0 Then EntSums(1, 0) += Rst.Fields(0).Value
                        If ErgNo = 1 Then

                            Ysums(0) += Rst.Fields(0).Value

                            ' Fixed columns are built by right-padding with spaces; a field longer
                            ' than its width gives New String a negative count, which throws.
                            Lin(0) = CStr(Rst1.Fields(0).Value & New String(" ", 11 - Len(Rst1.Fields(0).Value)))

                            Lin(0) = Lin(0) & Left(Rst1.Fields(1).Value, 25) & New String(" ", 26 - Len(Left(Rst1.Fields(1).Value, 25)))

                            Lin(0) = Lin(0) & Left(Rst1.Fields(2).Value, 10) & New String(" ", 11 - Len(Left(Rst1.Fields(2).Value, 10)))

                            Lin(0) = Lin(0) & Mid(Rst1.Fields(4).Value, 1, 9) & New String(" ", 10 - Len(Mid(Rst1.Fields(4).Value, 1, 9)))

                            ' Amounts are stored in hundredths, so 123456 formats as 1234.56.
                            ' Anything wider than 10 characters is shown as asterisks so the
                            ' column width holds.
                            Wstr = Format(Rst.Fields(0).Value / 100, "######0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If

                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr & "      0,00 "

                            Wstr = Format(Rst.Fields(0).Value / 100, "#####0.00")
                            If Len(Wstr) > 10 Then
                                Wstr = New String("*", 10)
                            End If

                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr

                            Lin(0) = Lin(0) & Wstr & "      0,00      0,00      0,00 15 "
                            ' The second argument repeats the company code and adds field 3, each
                            ' padded to its own width.
                            Prt.PutLine(Lin(0) & "2    ", CStr(Rslt(0).Fields(2).Value & New String(" ", 47 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(2).Value & _
                            New String(" ", 10 - Len(Rslt(0).Fields(2).Value)) & Rslt(0).Fields(3).Value & New String(" ", 10 - Len(Rslt(0).Fields(3).Value))))
                        End If

                        ' VB's And does not short-circuit, so CDbl(ErgazNo) runs for every ErgNo
                        ' value and needs a numeric string.
                        If ErgNo >= 2 And CDbl(ErgazNo) = 1 Then
                            Lin(0) = "3" & Mid(Rst1.Fields(4).Value, 1, 9) & New String(" ", 9 - Len(Mid(Rst1.Fields(4).Value, 1, 9))) & " "
                            Lin(0) = Lin(0) & Left(Rst1.Fields(1).Value, 18) & New String(" ", 18 - Len(Left(Rst1.Fields(1).Value, 18)))
                            Lin(0) = Lin(0) & Left(Rst1.Fields(2).Value, 9) & New String(" ", 9 - Len(Left(Rst1.Fields(2).Value, 9)))
                            Lin(0) = Lin(0) & Left(Rst1.Fields(3).Value, 3) & New String(" ", 3 - Len(Left(Rst1.Fields(3).Value, 3)))
                            Lin(0) = Lin(0) & Rst1.Fields(5).Value & New String(" ", 11 - Len(Rst1.Fields(5).Value))
                            ' Etekna is zero-padded to two digits, so 3 becomes "03".
                            Lin(0) = Lin(0) & New String("0", 2 - Len(CStr(Rst1.Fields(6).Value))) & Rst1.Fields(6).Value
                            Lin(0) = Lin(0) & "15"
                            ' This record uses the unscaled sum, zero-padded to 11 digits, so
                            ' 123456 becomes "00000123456".
                            Wstr = Format(Rst.Fields(0).Value, "#########0")
                            Wstr = New String("0", 11 - Len(Wstr)) & Wstr
                            Lin(0) = Lin(0) & Wstr
                            Lin(0) = Lin(0) & New String("0", 10)
                            Lin(0) = Lin(0) & Wstr & "0  0000000"
                            Lin(0) = Lin(0) & New String("0", 10)
                            Lin(0) = Lin(0) & New String("0", 10)
                            Lin(0) = Lin(0) & New String("0", 9)
                            Lin(0) = Lin(0) & New String("0", 8)
                            Lin(0) = Lin(0) & "0000"
                            ' Space-pads the record to exactly 148 characters before it is written
                            ' to file number 1.
                            Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
                            PrintLine(1, Lin(0))
                        End If
                    End If
                End If

                ' Rst is reopened for each employee, so it has to be closed before the next Open.
                Rst.Close()
                Rst1.MoveNext()

            Loop Until Rst1.EOF

        End If

        Rst1.Close()
        Rst1 = Nothing
        Rst = Nothing

        Rslt(0).MoveNext()

    End Sub

    ''' <summary>
    ''' Handles the single employee code in Rslt(0) field 3 and does not move the cursor. Any ErgNo
    ''' other than 1, including 0, goes to WrtOne_CalcProsMonth.
    ''' </summary>
    Private Sub GetRestApod_CalcProsMonth(ByRef Prt As Lbprint, ByRef Rslt() As ADODB.Recordset, ByRef EntSums(,) As Integer, ByRef Esums() As Integer, ByRef Ysums() As Integer, ByVal ErgNo As Byte, _
                                    ByVal ApodTyp As String, ByVal Etos As Integer, ByVal Month As Byte, ByRef Enomos As String)

        Dim Rst As New ADODB.Recordset

        ' Esums is cleared first, so a zero or null sum leaves no total from an earlier call.
        Esums(0) = 0
        Esums(1) = 0
        Esums(2) = 0
        Esums(3) = 0
        Esums(4) = 0
        Esums(5) = 0

        If Appl.AccSql = 0 Then
            ' Concatenating with "" turns a DBNull employee code into an empty string before the
            ' quotes are doubled.
            Rst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(Rslt(0).Fields(2).Value), "'", "''") & "' And Right(AutDat1,4)='" & Etos & "' And Mid(AutDat1,3,2)<='" & _
            New String("0", 2 - Len(CStr(Month))) & Month & "' And Mid(AutDat2,3,2)>='" & New String("0", 2 - Len(CStr(Month))) & Month & "' And Ecode='" & Replace(Rslt(0).Fields(3).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        Else
            Rst.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(Rslt(0).Fields(2).Value), "'", "''") & "' And Right(AutDat1,4)='" & Etos & "' And SubString(AutDat1,3,2)<='" & _
            New String("0", 2 - Len(CStr(Month))) & Month & "' And SubString(AutDat2,3,2)>='" & New String("0", 2 - Len(CStr(Month))) & Month & "' And Ecode='" & Replace(Rslt(0).Fields(3).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        End If

        If IsDBNull(Rst.Fields(0).Value) = False Then
            If Rst.Fields(0).Value <> 0 Then

                Esums(0) = Rst.Fields(0).Value
                Ysums(0) += Rst.Fields(0).Value

                If ErgNo = 0 Then EntSums(1, 0) += Rst.Fields(0).Value

                ' ApodTyp is passed ByVal, so setting it to "15" affects only the calls below, not
                ' the caller.
                ApodTyp = "15"
                If ErgNo = 1 Then
                    PrtOne_CalcProsMonth(Prt, Rslt, Esums, ApodTyp, ErgNo, 0, 0, 0, 0, 0)
                Else
                    WrtOne_CalcProsMonth(Rslt, ErgNo, Esums, ApodTyp, Enomos, 0, 0, 0, 0, 0)
                End If

            End If
        End If

        Rst.Close()
        Rst = Nothing

    End Sub

End Module
