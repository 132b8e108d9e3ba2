' Writes a fixed-width report to file number 1, using the shared buffers Lin(0) and Wstr, where
' every record is padded with spaces to 148 characters. SumOne_Analyt2015 adds one record's
' amounts into the Esums matrix: column 0 holds counted amounts and column 1 holds amounts kept
' only when PrtZero is set. FixTotal_Analyt2015 folds both columns into the running Tsums array.
' WrtTotal_Analyt2015 then emits the "0", "1" and "2" records and clears Tsums. The two GetR…
' routines fetch yearly ErgAuto sums and pass them through the same totalling and writing path.
' Each routine that takes RstRslt steps back one row, or to the last row at EOF, and moves forward
' again before returning, so callers keep their cursor position.
Imports ADODB
Partial Module LbEktyp


    Private Sub WrtRstErg_Analyt2015(ByRef RstErg As Recordset, ByRef Esums(,) As Integer, ByVal ApodTyp As String)
        ' Column order matches the Ergaz query in GetRstApod_Analyt2015. Columns 6, 1, 2 and 3 are
        ' cut to 9, 18, 9 and 3 characters and space-padded. Column 4 is padded but not cut, so it
        ' must fit in 11 characters. Column 5 is zero-padded to 2 digits.
        Lin(0) = "3" & Mid(RstErg.Fields(6).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstErg.Fields(6).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid(RstErg.Fields(1).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstErg.Fields(1).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(2).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstErg.Fields(2).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(3).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstErg.Fields(3).Value, 1, 3)))
        Lin(0) = Lin(0) & RstErg.Fields(4).Value & New String(" ", 11 - Len(RstErg.Fields(4).Value))
        Lin(0) = Lin(0) & New String("0", 2 - Len(RstErg.Fields(5).Value)) & RstErg.Fields(5).Value & ApodTyp
        ' The amount goes out twice as 11 zero-padded digits with ten zeros between the copies.
        ' For example, 1234 becomes "00000001234".
        Wstr = Format(Esums(1, 0), "#########0")
        Wstr = New String("0", 11 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 10) & Wstr
        Lin(0) = Lin(0) & New String("0", 51)
        Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
        PrintLine(1, Lin(0))
    End Sub
    '05/08/2015

    Private Sub SumOne_Analyt2015(ByRef RstRslt As Recordset, ByRef PrtKin As Kinrec, ByVal ErgEpil As Byte, ByRef Esums(,) As Integer, ByRef EpidNoFor As Integer, ByRef Nomos As String, ByVal PrtZero As Boolean, ByVal MetAll As Boolean)
        Dim Rst0 As New Recordset

        ' Cleared on entry so that Nomos only reflects the entitlement codes of this record.
        Nomos = ""    '06/02/2018
        ' A record counts into column 0 when ErgEpil is 1 or its two Kfmy values are not both
        ' zero. Any other record reaches column 1, and only when PrtZero is set.
        If ErgEpil = 1 Or PrtKin.Kfmy(0) + PrtKin.Kfmy(1) <> 0 Then
            ' Unless ErgEpil is 1 or MetAll is set, the row's field Count-7 must be 2 or 14.
            If ErgEpil = 1 Or (RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 2 Or RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 14 Or MetAll) Then
                '24/02/2014 STONA xwro 14 kai kena
                If PrtKin.Kapod = 0 Or PrtKin.Kapod = 6 Then Esums(0, 0) += PrtKin.Kdays
                Esums(1, 0) += PrtKin.Sapod
                For I = 0 To 11
                    If I <= 4 Then
                        ' This applies only to the first five slots, and only where the serial
                        ' number ends in one of the three listed values. A slot with KepFmy 0
                        ' moves its value out of Esums(1, 0) into EpidNoFor, and
                        ' FixTotal_Analyt2015 later adds EpidNoFor back to Tsums(1). For example,
                        ' Sapod 1000 with one such slot of 200 leaves 800 here and 200 in
                        ' EpidNoFor.
                        If PrtKin.KepFmy(I) = 0 And (Right(Appl.SerialNo, 5) = "50358" Or Right(Appl.SerialNo, 5) = "50222" Or Right(Appl.SerialNo, 5) = "51309") Then
                            Esums(1, 0) -= PrtKin.KepidAxia(I)
                            EpidNoFor += PrtKin.KepidAxia(I)
                            ' Rst0 is reopened for each matching slot. Nomos ends up holding the
                            ' EpNomos of the last slot whose code is found.
                            Rst0.Open("Select EpNomos From Epi Where Epcode='" & Replace(PrtKin.KepidCod(I), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                            If Rst0.RecordCount > 0 Then Nomos = Rst0.Fields(0).Value
                            Rst0.Close()
                        End If
                    End If
                    If PrtKin.KtamEpag(I) <> 1 And ErgEpil = 1 Then Esums(2, 0) += PrtKin.KergazAx(I, 0) + PrtKin.KergazAx(I, 1)
                Next
                ' These deductions run whenever the inner condition holds, even when ErgEpil is
                ' not 1 and the loop added nothing to row 2.
                Esums(2, 0) = Esums(2, 0) - PrtKin.Keee - IIf(PrtKin.Itsmede = 1, PrtKin.Kmee(0) + PrtKin.Kmee(1), 0)
                Esums(4, 0) += PrtKin.Kfmy(0) + PrtKin.Kfmy(1)
                Esums(5, 0) += PrtKin.KeisfAll
                Esums(6, 0) += PrtKin.KergazXart
                Esums(7, 0) += PrtKin.KergazOga
            End If
        Else
            If PrtZero Then
                Esums(1, 1) += PrtKin.Sapod
                Esums(5, 1) += PrtKin.KeisfAll
                Esums(6, 1) += PrtKin.KergazXart
                Esums(7, 1) += PrtKin.KergazOga
            End If
        End If
    End Sub
    '19/03/2014


    Private Sub FixTotal_Analyt2015(ByRef RstRslt As Recordset, ByVal ErgEpil As Byte, ByVal Dozero As Boolean, ByRef Tsums() As Integer, ByRef Esums(,) As Integer, ByRef EpidNoFor As Integer)
        ' Nothing in between reads RstRslt, so stepping back here and the MoveNext at the end
        ' leave the cursor where it began.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' For ErgEpil 2, row 3 takes row 4's value before the rows are added to Tsums.
        If ErgEpil = 2 Then Esums(3, 0) = Esums(4, 0)
        Tsums(1) += EpidNoFor
        For I = 0 To 7
            ' Each row's two columns are added together. For example, with row 1 holding 500 and
            ' 100 and EpidNoFor 50, Tsums(1) grows by 650.
            Tsums(I) += Esums(I, 0) + Esums(I, 1)
            If Dozero Then
                Esums(I, 0) = 0
                Esums(I, 1) = 0
                EpidNoFor = 0
            End If
        Next
        RstRslt.MoveNext()
    End Sub


    Private Sub WrtTotal_Analyt2015(ByRef RstRslt As Recordset, ByVal Etos As Integer, ByVal ErgEpil As Byte, ByRef Tsums() As Integer)
        ' Reads the row just before the cursor, which is the last row of the group already passed.
        ' The MoveNext after the "2" record returns the cursor to where it was.
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' The header record carries the date Sdate as yyyyMMdd followed by the year Etos.
        Lin(0) = "0JL10    " & Format(Sdate, "yyyyMMdd") & Etos
        Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        Lin(0) = "1" & Etos
        ' With a blank field Count-14, the name goes out whole with flag "0". Otherwise it is
        ' split at its last space into 18 + 9 characters with flag "1". If there is no space,
        ' the name fills the 18 and the 9 are blank.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 14).Value) = "" Then
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & New String(" ", 12) & "0"
        Else
            Dim Len1 As Short = Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 15).Value))
            For I = Len1 To 1 Step -1
                If Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 15).Value), I, 1) = " " Then
                    ' For example, "ABC DEF" has its last space at 4. The first part "ABC " is
                    ' padded to 18 and "DEF" to 9.
                    If I < 18 Then
                        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, I)))
                    Else
                        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18)
                    End If
                    Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, I + 1, 9)))
                    Exit For
                End If
            Next
            If I = 0 Then Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 15).Value, 1, 18))) & New String(" ", 9)
            ' This keeps both branches the same width: the 12 blanks in the first branch stand for
            ' these 9 and 3 characters.
            Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 14).Value, 1, 3))) & "1"
        End If

        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 13).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16) & New String(" ", 16 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 16)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10) & New String(" ", 10 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 10).Value, 1, 10)))
        ' Must be emptied first because the digit scan below prepends to Wstr.
        Wstr = ""  '13/11/2014
        ' Trailing digits go into a 5-wide field and the text before them into 16. For example,
        ' "MAIN ST 12" gives "MAIN ST " and "12". An all-digit value leaves the 16 blank.
        Dim Len0 As Short = Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value))
        For I = Len0 To 1 Step -1
            If Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) >= "0" And Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) <= "9" Then
                Wstr = Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), I, 1) & Wstr
            Else
                If I > 16 Then
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, 16)
                Else
                    Lin(0) = Lin(0) & Mid(Trim(RstRslt.Fields(RstRslt.Fields.Count - 11).Value), 1, I) & New String(" ", 16 - I)
                End If
                Exit For
            End If
        Next
        If I = 0 Then Lin(0) = Lin(0) & New String(" ", 16)
        ' The trailing digits, and field Count-9 on the next line, must each fit in 5 characters.
        Lin(0) = Lin(0) & Wstr & New String(" ", 5 - Len(Wstr))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 9).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 9).Value))

        Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        ' The totals record holds Tsums 1 and 2, then their difference, at 16 digits each. Tsums 3
        ' to 5 follow at 15 digits, Tsums 6 at 14 and Tsums 7 at 13, all zero-padded. For example,
        ' 1000 and 300 give a difference of "0000000000000700".
        Lin(0) = "2"
        Wstr = Format(Tsums(1), "##############0")
        Wstr = New String("0", 16 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(2), "##############0")
        Wstr = New String("0", 16 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(1) - Tsums(2), "##############0")
        Wstr = New String("0", 16 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        ' The row-3 total is printed only for ErgEpil 1. Any other mode writes zeros.
        Wstr = Format(IIf(ErgEpil = 1, Tsums(3), 0), "#############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(4), "#############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(5), "#############0")
        Wstr = New String("0", 15 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(6), "############0")
        Wstr = New String("0", 14 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr
        Wstr = Format(Tsums(7), "###########0")
        Wstr = New String("0", 13 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr

        Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        RstRslt.MoveNext()
        ' All eight totals are cleared, including Tsums(0), which is never printed.
        For I = 0 To 7
            Tsums(I) = 0
        Next
    End Sub
    '22/02/2014


    Private Sub GetRestApod_Analyt2015(ByRef RstRslt As Recordset, ByVal DoZero As Boolean, ByRef Esums(,) As Integer, ByRef Tsums() As Integer, ByRef Sums() As Integer, ByVal Etos As Integer, ByRef EpidNoFor As Integer, ByVal ErgEpil As Byte, ByRef Nomos As String, ByRef ApodTyp As String)
        ' Totals the year's AutEisod for the preceding row's company and passes a nonzero sum
        ' through FixTotal_Analyt2015. Unless DoZero is set, it then writes the row with
        ' WrtErg_Analyt2015.
        Dim Rst0 As New Recordset


        Esums(1, 0) = 0
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' The year is matched on the last four characters of AutDat1. Employees are matched by the
        ' first 9 characters of Eafm against the row's field Count-3.
        Rst0.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value, "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ' SUM over no matching rows returns NULL, which leaves Esums(1, 0) at the zero set above.
        If Not IsDBNull(Rst0.Fields(0).Value) Then
            If Rst0.Fields(0).Value <> 0 Then Esums(1, 0) = Rst0.Fields(0).Value
        End If
        Rst0.Close()
    
        If Esums(1, 0) <> 0 Then
            ' FixTotal_Analyt2015 steps back and forward by itself, so the cursor is still on the
            ' preceding row when the writer reads it.
            FixTotal_Analyt2015(RstRslt, ErgEpil, DoZero, Tsums, Esums, EpidNoFor)
            If Not DoZero Then WrtErg_Analyt2015(RstRslt, Esums, Sums, EpidNoFor, Nomos, ApodTyp, ErgEpil)
        End If
        Rst0 = Nothing
        RstRslt.MoveNext()
    End Sub
    '13/11/2014
    '30/06/2014
    '05/08/2015

    Private Sub GetRstApod_Analyt2015(ByRef RstRslt As Recordset, ByVal DoZero As Boolean, ByRef Esums(,) As Integer, ByRef Tsums() As Integer, ByRef EpidNoFor As Integer, ByVal Etos As Integer, ByRef ApodTyp As String, ByVal ErgEpil As Byte)
        ' For each employee of the preceding row's company with EypalOrom 3 or 5, sums that
        ' employee's AutEisod for the year. Each nonzero sum is totalled, and unless DoZero is set
        ' it is written as a "3" record.
        Dim Rst0 As New Recordset
        Dim Rst1 As New Recordset

        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' The column order fixes the field indices that WrtRstErg_Analyt2015 reads.
        Rst1.Open("Select Ecode,Eepon,Eonoma,EonomPat,Eamk,Etekna,Eafm From Ergaz Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And EypalOrom In (3,5)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Do…Loop Until runs its body before testing EOF, so an empty result must be skipped here.
        If Rst1.RecordCount > 0 Then
            Do
                Rst0.Open("Select Sum(AutEisod) From ErgAuto Where Ccode='" & Replace(Trim(RstRslt.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(Trim(Rst1.Fields(0).Value), "'", "''") & "' And Right(AutDat1,4)=" & Etos, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Not IsDBNull(Rst0.Fields(0).Value) Then
                    If Rst0.Fields(0).Value <> 0 Then
                        ' Overwritten for each employee. Rows whose sum is zero or NULL leave it
                        ' untouched and are neither totalled nor written.
                        Esums(1, 0) = Rst0.Fields(0).Value
                        FixTotal_Analyt2015(RstRslt, ErgEpil, DoZero, Tsums, Esums, EpidNoFor)
                        If Not DoZero Then WrtRstErg_Analyt2015(Rst1, Esums, ApodTyp)
                    End If
                End If
                Rst0.Close()
                Rst1.MoveNext()
            Loop Until Rst1.EOF
        End If
        Rst1.Close()
        Rst1 = Nothing
        Rst0 = Nothing
        ' Undoes the step back at the start, so the caller's cursor is unchanged.
        RstRslt.MoveNext()
    End Sub
    '05/12/2014
    '06/02/2014



End Module
