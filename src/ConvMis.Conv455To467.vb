' Upgrades the database schema and data one step at a time. Each Conv routine changes tables
' through the shared MisCon connection, then sets Appl.PrgVer to the next version string.
' Appl.AccSql chooses between two DDL dialects: ADD COLUMN with text and Integer types, or ADD
' with char and smallint types. Conv466 alters and fills CompRest, which Conv463 creates and seeds
' with one row per Company code, so Conv463 must run first. TamIst rows are read with Select * and
' copied by field ordinal, so the inserts depend on the table's column order.
Partial Module ConvMis
    ''' <summary>
    ''' Field ordinals match the Insert column list: 0 Icode, 1 Ietos, 2 Imonth, 3 to 8 copied, 9
    ''' and 10 Iposost1/2, 11 to 16 copied, 17 and 18 Aposost1/2. Posost needs at least two
    ''' elements: Posost(0) fills both Iposost1 and Aposost1, and Posost(1) fills both Iposost2 and
    ''' Aposost2. There is no error handler here, so a failing query propagates to the caller.
    ''' </summary>
    Private Sub FixOneTam_Conv452(ByRef Paket As String, ByRef Posost() As Integer)
        Dim RsTam As New ADODB.Recordset
        Dim RsTamIst As New ADODB.Recordset

        ' A keyset, read-only cursor is used so that RecordCount returns a real count. The Do loop below runs at least once, so it is entered only when rows exist.
        RsTam.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='" & Replace(Paket, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTam.RecordCount > 0 Then
            RsTam.MoveFirst()
            Do
                ' Apostrophes in the code are doubled so the value stays inside one SQL string
                ' literal.
                RsTamIst.Open("Select * From TamIst Where Icode='" & Replace(RsTam.Fields(0).Value & "", "'", "''") & "' Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RsTamIst.RecordCount > 0 Then
                    ' Because of the Order By, MoveLast lands on the code's latest year and month,
                    ' and only that row is compared with 2016/6.
                    RsTamIst.MoveLast()
                    ' When the latest row is not 2016/6, a 2016/6 row is built from it. For
                    ' example, latest 2016/5 with Posost {10,20} gives a 2016/6 row with the same
                    ' amounts and Iposost1=10, Iposost2=20, Aposost1=10, Aposost2=20.
                    If Not (RsTamIst.Fields(1).Value = 2016 And RsTamIst.Fields(2).Value = 6) Then

                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(RsTamIst.Fields(0).Value & "", "'", "''") & "',2016,6," & CStr(RsTamIst.Fields(3).Value) & "," & CStr(RsTamIst.Fields(4).Value) & "," & CStr(RsTamIst.Fields(5).Value) & "," & CStr(RsTamIst.Fields(6).Value) & "," & CStr(RsTamIst.Fields(7).Value) & "," & CStr(RsTamIst.Fields(8).Value) & "," & Posost(0) & "," & Posost(1) & "," & CStr(RsTamIst.Fields(11).Value) & "," & CStr(RsTamIst.Fields(12).Value) & "," & CStr(RsTamIst.Fields(13).Value) & "," & CStr(RsTamIst.Fields(14).Value) & "," & CStr(RsTamIst.Fields(15).Value) & "," & CStr(RsTamIst.Fields(16).Value) & "," & Posost(0) & "," & Posost(1) & ")", Options:=ADODB.CommandTypeEnum.adCmdText)

                    Else
                        ' The latest row is already 2016/6, so only its four Posost-derived
                        ' columns are overwritten and its other amounts stay.
                        MisCon.Execute("Update TamIst Set Iposost1=" & Posost(0) & ",Iposost2=" & Posost(1) & ",Aposost1=" & Posost(0) & ",Aposost2=" & Posost(1) & " Where Icode='" & Replace(RsTam.Fields(0).Value & "", "'", "''") & "' And Ietos=2016 And Imonth=6")

                    End If
                End If
                ' Closing here lets the same Recordset object be reopened for the next code.
                RsTamIst.Close()
                RsTam.MoveNext()
            Loop Until RsTam.EOF
        End If
        RsTam.Close()
    End Sub

    ''' <summary>
    ''' Changes Iplaf1/2 and Aplaf1/2 from 586080 to 554355, but only on '0001' rows whose Iplaf1
    ''' and Iplaf2 both hold 586080. Under Resume Next every error is skipped and PrgVer still
    ''' advances.
    ''' </summary>
    Private Sub Conv455()
        On Error GoTo ErrHand
        MisCon.Execute("Update TamIst Set Iplaf1=554355,Iplaf2=554355,Aplaf1=554355,Aplaf2=554355 Where Iplaf1=586080 And Iplaf2=586080 And Icode In (Select Tcode From Tam Where Ttameio='0001')", Options:=ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.56"
        Exit Sub
ErrHand:
        Resume Next
    End Sub

    ''' <summary>
    ''' Adds a 30-character Ctpte column to Company, with the type spelling chosen by Appl.AccSql.
    ''' </summary>
    Private Sub Conv456()
        On Error GoTo ErrHand
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Company ADD COLUMN Ctpte text(30)", Options:=ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Company ADD Ctpte char(30)", Options:=ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Existing rows get an empty string rather than Null in the new column.
        MisCon.Execute("Update Company Set Ctpte=''", Options:=ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.57"
        Exit Sub
ErrHand:
        ' Error -2147217900 is resumed silently, and any other error is first shown in a message
        ' box. Both paths continue with the next statement, so the version is set even when a step
        ' failed.
        If Err().Number <> -2147217900 Then
            MsgBox(Err().Number & "/" & Err().Description, vbCritical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
    End Sub

    Private Sub Conv461()
        On Error GoTo ErrHand
        ' Both branches run the same statement.
        If Appl.AccSql = 0 Then
            ' Puts '0' in front of Lmemo and keeps its first 29 characters, so the result is at
            ' most 30 characters. For example, 'ABC' becomes '0ABC'.
            MisCon.Execute("Update Company Set Lmemo='" & "0" & "' + Left(Lmemo,29)", Options:=ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("Update Company Set Lmemo='" & "0" & "' + Left(Lmemo,29)", Options:=ADODB.CommandTypeEnum.adCmdText)
        End If
        Appl.PrgVer = "4.62"
        Exit Sub
ErrHand:
        If Err().Number <> -2147217900 Then
            MsgBox(Err().Number & "/" & Err().Description, vbCritical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
    End Sub

    Private Sub Conv463()
        Dim RsTam As New ADODB.Recordset
        Dim RsTamIst As New ADODB.Recordset

        On Error GoTo ErrHand
        ' Groups the TamIst rows of '0001' codes so that Fields(1) holds each code's latest year.
        RsTam.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Ttameio='0001' Group By Icode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTam.RecordCount > 0 Then
            RsTam.MoveFirst()
            Do
                RsTamIst.Open("Select * From TamIst Where Icode='" & Replace(RsTam.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(RsTam.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RsTamIst.RecordCount > 0 Then
                    ' The last row of that year, the one with the highest Imonth, is the template
                    ' for the January 2017 row.
                    RsTamIst.MoveLast()
                    ' Copies the template's values except the Iplaf and Aplaf pairs, which are set
                    ' to 586080. For example, a code whose latest row is 2016/12 gets a 2017/1
                    ' row.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(RsTamIst.Fields(0).Value & "", "'", "''") & "',2017,1," & CStr(RsTamIst.Fields(3).Value) & "," & CStr(RsTamIst.Fields(4).Value) & "," & CStr(RsTamIst.Fields(5).Value) & "," & CStr(RsTamIst.Fields(6).Value) & ",586080,586080," & CStr(RsTamIst.Fields(9).Value) & "," & CStr(RsTamIst.Fields(10).Value) & "," & CStr(RsTamIst.Fields(11).Value) & "," & CStr(RsTamIst.Fields(12).Value) & "," & CStr(RsTamIst.Fields(13).Value) & "," & CStr(RsTamIst.Fields(14).Value) & ",586080,586080," & CStr(RsTamIst.Fields(17).Value) & "," & CStr(RsTamIst.Fields(18).Value) & ")", Options:=ADODB.CommandTypeEnum.adCmdText)
                End If
                RsTamIst.Close()
                RsTam.MoveNext()
            Loop Until RsTam.EOF
        End If
        RsTam.Close()
        If Appl.AccSql = 0 Then
            MisCon.Execute("CREATE TABLE CompRest (Ccode Text(10) NOT NULL,SepeUser Text(30) NULL,SepePass Text(30))", Options:=ADODB.CommandTypeEnum.adCmdText)
            ' The unique index allows only one CompRest row per Ccode.
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON CompRest (Ccode ASC)", Options:=ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("CREATE TABLE CompRest (Ccode char(10) NOT NULL,SepeUser char(30) NULL,SepePass char(30) Null)", Options:=ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON CompRest (Ccode ASC)", Options:=ADODB.CommandTypeEnum.adCmdText)
        End If
        ' RsTam was closed above and is reused here to seed one CompRest row per Company code,
        ' with empty SepeUser and SepePass.
        RsTam.Open("Select Ccode From Company", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTam.RecordCount > 0 Then
            RsTam.MoveFirst()
            Do
                MisCon.Execute("Insert Into CompRest (Ccode,SepeUser,SepePass) Values ('" & Replace(RsTam.Fields(0).Value & "", "'", "''") & "','','')", Options:=ADODB.CommandTypeEnum.adCmdText)
                RsTam.MoveNext()
            Loop Until RsTam.EOF
        End If
        RsTam.Close()
        Appl.PrgVer = "4.64"
        Exit Sub
ErrHand:
        If Err().Number <> -2147217900 Then
            MsgBox(Err().Number & "/" & Err().Description, vbCritical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
    End Sub

    Private Sub Conv466()
        Dim RsTam As New ADODB.Recordset

        On Error GoTo ErrHand
        If Appl.AccSql = 0 Then
            ' The Access dialect adds both columns in one ALTER, while the other branch adds them
            ' as char and nullable smallint.
            MisCon.Execute("ALTER TABLE CompRest ADD COLUMN PtaxisCode text(20),PtaxisPass text(20)", Options:=ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest ADD COLUMN ThOres Integer,ThDays Integer", Options:=ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE CompRest ADD PtaxisCode char(20),PtaxisPass char(20)", Options:=ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgRest ADD ThOres smallint Null,ThDays smallint Null", Options:=ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Gives existing rows '' and 0 instead of Null before the copy below fills in the taxis
        ' values.
        MisCon.Execute("Update CompRest Set PtaxisCode='',PtaxisPass=''", Options:=ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update ErgRest Set ThOres=0,ThDays=0", Options:=ADODB.CommandTypeEnum.adCmdText)
        RsTam.Open("Select CtaxisCode,CtaxisPass,Ccode From Company", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RsTam.RecordCount > 0 Then
            RsTam.MoveFirst()
            Do
                ' Copies each Company's CtaxisCode and CtaxisPass into its CompRest row, and Null
                ' values become empty strings through the & "" concatenation. A Company code with
                ' no CompRest row updates nothing.
                MisCon.Execute("Update CompRest Set PtaxisCode='" & Replace(RsTam.Fields(0).Value & "", "'", "''") & "',PtaxisPass='" & Replace(RsTam.Fields(1).Value & "", "'", "''") & "' Where Ccode='" & Replace(RsTam.Fields(2).Value & "", "'", "''") & "'", Options:=ADODB.CommandTypeEnum.adCmdText)
                RsTam.MoveNext()
            Loop Until RsTam.EOF
        End If
        RsTam.Close()
        Appl.PrgVer = "4.67"
        ' Releases the Recordset reference once the loop has finished.
        RsTam = Nothing
        Exit Sub
ErrHand:
        If Err().Number <> -2147217900 Then
            MsgBox(Err().Number & "/" & Err().Description, vbCritical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
    End Sub

    Private Sub Conv467()
        Dim RsTam As New ADODB.Recordset

        On Error GoTo ErrHand
        If Appl.AccSql = 0 Then
            ' Adds ThOres1 next to the ThOres and ThDays columns that Conv466 creates, then sets
            ' it to 0 on every existing row.
            MisCon.Execute("ALTER TABLE ErgRest ADD COLUMN ThOres1 Integer", Options:=ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgRest ADD ThOres1 smallint Null", Options:=ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update ErgRest Set ThOres1=0", Options:=ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.68"
        RsTam = Nothing
        Exit Sub
ErrHand:
        If Err().Number <> -2147217900 Then
            MsgBox(Err().Number & "/" & Err().Description, vbCritical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
    End Sub

End Module
