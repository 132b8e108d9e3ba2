' Copies figures from the Tameia table of Back.Mdb, in the application folder, into TamIst through
' the MisCon connection, then sets fixed June 2022 TamIst rows for package '986' and updates the
' version fields in GenParam. Each Tameia row names a package, which selects its Tam codes. Each
' code gets a TamIst row for the Tameia row's year and month, which is updated or inserted. Trs
' and RsIst are reused, so each Open is paired with a Close before the next one. Every error
' resumes at the next statement.
Imports ADODB

Partial Module ConvMis


    '7.88
    Private Sub Conv787()
        Dim DbCon As New ADODB.Connection
        Dim RsMis As New ADODB.Recordset
        Dim Trs As New ADODB.Recordset
        Dim RsIst As New ADODB.Recordset
        Dim MicPaket As String
        Dim MyInd As Integer


        On Error GoTo Errors
        ' A client-side cursor gives RecordCount the real row count, which the RecordCount > 0
        ' checks below rely on. A timeout of 0 sets no time limit.
        DbCon.CursorLocation = CursorLocationEnum.adUseClient
        DbCon.CommandTimeout = 0
        DbCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;" & _
                                 "Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        DbCon.Open()

        'UPDATE TAMIST TABLE
        RsMis.Open("Select * From Tameia", DbCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsMis.RecordCount > 0 Then
            RsMis.MoveFirst()
            Do
                ' The package is the text before the first dash, trimmed. For "123 - Xyz", InStr
                ' gives 5, Mid takes 4 characters and Trim gives "123". With no dash, the whole
                ' value is trimmed.
                MyInd = InStr(1, RsMis.Fields(0).Value, "-")
                MicPaket = Trim(Mid(RsMis.Fields(0).Value, 1, IIf(MyInd > 0, MyInd - 1, Len(RsMis.Fields(0).Value))))
                ' Trs is opened once per Tameia row and closed further down even when it is empty,
                ' so it can be reopened on the next pass.
                Trs.Open("Select * From Tam Where Tpaket='" & Replace(MicPaket, "'", "''") & "' Order By Tcode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If Trs.RecordCount > 0 Then
                    Trs.MoveFirst()
                    Do
                        ' The period comes from the date in Tameia field 1. For 15 March 2022 the
                        ' query uses Ietos=2022 and Imonth=3.
                        RsIst.Open("Select * From TamIst Where Icode='" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "' And Ietos=" & Year(RsMis.Fields(1).Value) & " And Imonth=" & Month(RsMis.Fields(1).Value), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                        If RsIst.RecordCount > 0 Then
                            ' The check compares against the Tam row, not the stored TamIst
                            ' values: Tameia field 2 with Tam field 9, 3 with 10, 4 with 5, and 5
                            ' with 6. The update runs only if a pair differs.
                            If RsMis.Fields(2).Value <> Trs.Fields(9).Value Or RsMis.Fields(3).Value <> Trs.Fields(10).Value Or RsMis.Fields(4).Value <> Trs.Fields(5).Value Or RsMis.Fields(5).Value <> Trs.Fields(6).Value Then
                                MisCon.Execute("Update TamIst Set Iposost1=" & RsMis.Fields(2).Value & ",Iposost2=" & RsMis.Fields(3).Value & ",Aposost1=" & RsMis.Fields(2).Value & ",Aposost2=" & RsMis.Fields(3).Value & _
                                               ",Iconst1=" & RsMis.Fields(4).Value & ",Iconst2=" & RsMis.Fields(5).Value & ",Aconst1=" & RsMis.Fields(4).Value & ",Aconst2=" & RsMis.Fields(5).Value & " Where Icode='" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "' And Ietos=" & Year(RsMis.Fields(1).Value) & " And Imonth=" & Month(RsMis.Fields(1).Value))
                            End If
                        Else
                            'Insert Record('TamIst') 
                            MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " & _
                                           "Values ('" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "'," & Year(RsMis.Fields(1).Value) & "," & Month(RsMis.Fields(1).Value) & ",0,0," & RsMis.Fields(4).Value & "," & RsMis.Fields(5).Value & ",650000,650000," & RsMis.Fields(2).Value & "," & RsMis.Fields(3).Value & ",0,0," & RsMis.Fields(4).Value & "," & RsMis.Fields(5).Value & ",650000,650000," & RsMis.Fields(2).Value & "," & RsMis.Fields(3).Value & ")")
                        End If
                        ' RsIst must be closed before it is opened again for the next code.
                        RsIst.Close()
                        Trs.MoveNext()
                    Loop Until Trs.EOF
                End If
                Trs.Close()
                RsMis.MoveNext()
            Loop Until RsMis.EOF
        End If
        RsMis.Close()
        DbCon.Close()

        ' Only RsMis and DbCon are released here. Trs and RsIst are used again below on MisCon.
        RsMis = Nothing
        DbCon = Nothing


        'TAMIST 081  02-2022
        Trs.Open("Select * From Tam Where Tpaket='986' Order By Tcode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Trs.RecordCount > 0 Then
            Trs.MoveFirst()
            Do
                ' Top 1 means this loop runs at most once per code. Like '%code%' matches the code
                ' anywhere inside EtamCod.
                RsIst.Open("Select Top 1 * From Ergaz Where EkadEid='000494' And EergTyp=2 And EtamCod Like '%" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "%'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RsIst.RecordCount > 0 Then
                    Do
                        ' The delete comes before the insert, so a rerun replaces the June 2022
                        ' row for this code instead of adding to it.
                        MisCon.Execute("Delete From TamIst Where Icode='" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "' And Ietos=2022 And Imonth=6")
                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " & _
                                       "Values ('" & Replace(CStr(Trs.Fields(0).Value), "'", "''") & "',2022,6,0,0,4550,1950,650000,650000,108700,192900,0,0,4550,1950,650000,650000,108700,192900)")
                        RsIst.MoveNext()
                    Loop Until RsIst.EOF
                End If
                RsIst.Close()
                Trs.MoveNext()
            Loop Until Trs.EOF
        End If
        Trs.Close()

        'ΑΥΞΗΣΗ ΕΚΔΟΣΗΣ ΕΦΑΡΜΟΓΗΣ
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Microsoft.VisualBasic.Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "7.88"

        Exit Sub
Errors:
        ' Both branches resume at the statement after the one that failed. Only codes other than
        ' the one tested here show a message first.
        If Err.Number <> -2147217900 Then 'duplicate value
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        Else
            Resume Next
        End If

    End Sub


End Module
