' Adds a year 2022, month 6 row to TamIst for chosen codes, copied from each code's latest row
' with some amounts lowered, then stamps GenParam. Two passes run in order. The first covers codes
' whose Tam package is listed in IkaPak and cuts four columns by 2500. The second covers codes
' taken from Ergaz rows with EergTyp 1 and cuts four other columns by 300.
Partial Module ConvMis
    Private Sub Conv779()
        Dim MisTmp As New ADODB.Recordset
        Dim Tmp1 As New ADODB.Recordset
        On Error GoTo EndOfUpd

        ' Max(Ietos) per code lets the query below fetch only the latest year's rows, so the last
        ' row after ordering is the most recent month.
        MisTmp.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In (Select FullPak From IkaPak) Group By Icode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If MisTmp.RecordCount > 0 Then
            MisTmp.MoveFirst()
            Do
                Tmp1.Open("Select * From TamIst Where Icode='" & MisTmp.Fields(0).Value & "' And Ietos=" & MisTmp.Fields(1).Value & " Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tmp1.RecordCount > 0 Then
                    Tmp1.MoveLast()
                    ' Fields are read by position, with 1 and 2 compared as year and month;
                    ' skipping a code whose latest row is already 2022/6 stops a rerun from adding
                    ' a duplicate.
                    If Tmp1.Fields(1).Value <> 2022 Or Tmp1.Fields(2).Value <> 6 Then
                        ' A source value of 10000 at position 9 is written to Iposost1 as 7500;
                        ' the columns not cut are copied unchanged.
                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Tmp1.Fields(0).Value & "',2022,6," & Tmp1.Fields(3).Value & "," & Tmp1.Fields(4).Value & "," & Tmp1.Fields(5).Value & "," & Tmp1.Fields(6).Value & "," & Tmp1.Fields(7).Value & "," & Tmp1.Fields(8).Value & "," & Tmp1.Fields(9).Value - 2500 & "," & Tmp1.Fields(10).Value - 2500 & "," & Tmp1.Fields(11).Value & "," & Tmp1.Fields(12).Value & "," & Tmp1.Fields(13).Value & "," & Tmp1.Fields(14).Value & "," & Tmp1.Fields(15).Value & "," & Tmp1.Fields(16).Value & "," & Tmp1.Fields(17).Value - 2500 & "," & Tmp1.Fields(18).Value - 2500 & ")", , ADODB.CommandTypeEnum.adCmdText)
                    End If
                End If
                ' Tmp1 is reused for every code, so it must be closed before the next Open.
                Tmp1.Close()
                MisTmp.MoveNext()
            Loop Until MisTmp.EOF
        End If
        MisTmp.Close()

        MisTmp.Open("Select EtamCod From Ergaz Where EergTyp=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If MisTmp.RecordCount > 0 Then
            MisTmp.MoveFirst()
            Do
                ' Only the first four characters of EtamCod are matched. A code given a 2022/6 row
                ' in the first pass ends on that row here and is skipped, unless it has later
                ' periods.
                Tmp1.Open("Select * From TamIst Where Icode='" & Mid(MisTmp.Fields(0).Value, 1, 4) & "' And Ietos>=2002 Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Tmp1.RecordCount > 0 Then
                    Tmp1.MoveLast()
                    If Tmp1.Fields(1).Value <> 2022 Or Tmp1.Fields(2).Value <> 6 Then
                        ' Iconst1, Iconst2, Aconst1 and Aconst2 each drop by 300, so 1000 becomes
                        ' 700.
                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Tmp1.Fields(0).Value & "',2022,6," & Tmp1.Fields(3).Value & "," & Tmp1.Fields(4).Value & "," & Tmp1.Fields(5).Value - 300 & "," & Tmp1.Fields(6).Value - 300 & "," & Tmp1.Fields(7).Value & "," & Tmp1.Fields(8).Value & "," & Tmp1.Fields(9).Value & "," & Tmp1.Fields(10).Value & "," & Tmp1.Fields(11).Value & "," & Tmp1.Fields(12).Value & "," & Tmp1.Fields(13).Value - 300 & "," & Tmp1.Fields(14).Value - 300 & "," & Tmp1.Fields(15).Value & "," & Tmp1.Fields(16).Value & "," & Tmp1.Fields(17).Value & "," & Tmp1.Fields(18).Value & ")", , ADODB.CommandTypeEnum.adCmdText)
                    End If
                End If
                Tmp1.Close()
                MisTmp.MoveNext()
            Loop Until MisTmp.EOF
        End If
        MisTmp.Close()

        ' Runs only when both passes finish, or when every error was the one resumed below; Right
        ' keeps the last five characters of the serial number.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.80"
        GoTo e1

EndOfUpd:
        ' Error -2147217900 resumes after the failing statement, so that statement is skipped. Any
        ' other error shows its number and text, then falls through to e1, leaving GenParam and
        ' PrgVer unchanged.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
        Else
            Resume Next
        End If


e1:
        On Error GoTo 0
    End Sub

End Module
