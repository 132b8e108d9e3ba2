' Applies a fixed set of data changes to the TamIst table for Tam codes selected by their Tpaket
' value, then records the new database version in GenParam. Each block first opens Rs over the
' matching Tam codes. For each code it either deletes a fixed period or opens Rs1 over that code's
' TamIst rows sorted by year and month and updates the newest rows. Both recordsets and the shared
' MisCon connection are reused across blocks, so each recordset must be closed before it is
' reopened. Any error jumps to the handler at the end, which resumes at the statement after the
' failure.
Imports ADODB

Partial Module ConvMis

#Region "Convs"


    Private Sub Conv788()
        Dim Rs As ADODB.Recordset
        Dim Rs1 As ADODB.Recordset

        Rs = New ADODB.Recordset
        Rs1 = New ADODB.Recordset
        ' Set after the recordsets are created, so from here on any failure goes to conv788_err
        ' and execution continues with the next statement.
        On Error GoTo conv788_err

        ' The keyset cursor makes RecordCount available, which the guard on the next line relies
        ' on.
        Rs.Open("Select Tcode From Tam Where Tpaket='154' Order By Tcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' Do...Loop While runs its body before testing EOF, so without this guard an empty result
        ' would read Fields on no record.
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                ' Removes only the year 2022, month 6 rows of each code. Quotes in the code are
                ' doubled so that it stays inside the SQL literal.
                MisCon.Execute("Delete From TamIst Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=2022 And Imonth=6", , ADODB.CommandTypeEnum.adCmdText)
                Rs.MoveNext()
            Loop While Rs.EOF = False
        End If
        Rs.Close()

        'A. ΑΝΑΠΗΡΟΙ ΣΤΡΑΤΙΩΤΙΚΟΙ
        Rs.Open("Select Tcode From Tam Where Tpaket='986' Order By Tcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                ' Sorting by Icode, Ietos, Imonth puts the latest period last, so cursor moves
                ' from the end pick periods by age.
                Rs1.Open("Select * From Tamist Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    Rs1.MoveLast()
                    ' After MoveLast, this targets the second-newest period. For example, with
                    ' rows 2022/5, 2022/6 and 2022/7, the update hits 2022/6.
                    Rs1.MovePrevious()
                    MisCon.Execute("Update TamIst Set Iconst1=4700,Iconst2=2100,Aconst1=4700,Aconst2=2100 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                End If
                ' Rs1 is closed on every pass because the next code reopens the same object.
                Rs1.Close()
                Rs.MoveNext()
            Loop While Rs.EOF = False
        End If
        Rs.Close()

        Rs.Open("Select Tcode From Tam Where Tpaket='371' Order By Tcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                Rs1.Open("Select * From Tamist Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    Rs1.MoveLast()
                    Rs1.MovePrevious()
                    ' Same second-newest-period pattern as above, but only the first constant pair
                    ' is set, to 2600.
                    MisCon.Execute("Update TamIst Set Iconst1=2600,Aconst1=2600 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                End If
                Rs1.Close()
                Rs.MoveNext()
            Loop While Rs.EOF = False
        End If
        Rs.Close()

        'M. STOMATOλογοι, αναισθησιολογοι (εκτός από εσπευδημένης ανάγκης) 2
        Rs.Open("Select Tcode From Tam Where Tpaket='3310' Order By Tcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                Rs1.Open("Select * From Tamist Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    Rs1.MoveLast()
                    ' Doubles all four percentage columns of the newest period. For example,
                    ' Iposost1 of 5 becomes 10. Each further run doubles the values again.
                    MisCon.Execute("Update TamIst Set Iposost1=Iposost1*2,Iposost2=Iposost2*2,Aposost1=Aposost1*2,Aposost2=Aposost2*2 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                    ' Steps back one row so the next statement doubles the second-newest period as
                    ' well.
                    Rs1.MovePrevious()
                    MisCon.Execute("Update TamIst Set Iposost1=Iposost1*2,Iposost2=Iposost2*2,Aposost1=Aposost1*2,Aposost2=Aposost2*2 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                End If
                Rs1.Close()
                Rs.MoveNext()
            Loop While Rs.EOF = False
        End If
        Rs.Close()

        'M. Γιατροί νεογνολόγοι (εκτός από εσπευδημένης ανάγκης) 2
        Rs.Open("Select Tcode From Tam Where Tpaket='4211' Order By Tcode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                Rs1.Open("Select * From Tamist Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs1.RecordCount > 0 Then
                    Rs1.MoveLast()
                    ' Same doubling of the newest and second-newest periods, applied to codes with
                    ' Tpaket 4211.
                    MisCon.Execute("Update TamIst Set Iposost1=Iposost1*2,Iposost2=Iposost2*2,Aposost1=Aposost1*2,Aposost2=Aposost2*2 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                    Rs1.MovePrevious()
                    MisCon.Execute("Update TamIst Set Iposost1=Iposost1*2,Iposost2=Iposost2*2,Aposost1=Aposost1*2,Aposost2=Aposost2*2 Where Icode='" & Replace(Rs.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rs1.Fields(1).Value) & " And Imonth=" & CStr(Rs1.Fields(2).Value), , ADODB.CommandTypeEnum.adCmdText)
                End If
                Rs1.Close()
                Rs.MoveNext()
            Loop While Rs.EOF = False
        End If
        Rs.Close()

        ' Stores the schema version together with the last five characters of the application
        ' serial number.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & (Right(Appl.SerialNo, 5)) & "'", , ADODB.CommandTypeEnum.adCmdText)
        ' Updates the in-memory program version held by Appl.
        Appl.PrgVer = "7.89"

        ' Keeps the normal path from falling into the error handler.
        Exit Sub

conv788_err:
        ' Errors other than this one number are shown to the user before continuing. This number
        ' continues silently.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next

    End Sub


#End Region

End Module
