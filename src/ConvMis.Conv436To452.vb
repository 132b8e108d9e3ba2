' Database upgrade steps, one per program version, each ending by setting Appl.PrgVer to the next
' version string. Each step branches on Appl.AccSql. The value 0 gets Access/Jet DDL (text, long,
' byte), and any other value gets SQL Server style DDL (char, int, tinyint, clustered constraint).
' All statements run through the shared MisCon connection. Conv449 and Conv452 also walk
' recordsets and call per-package helpers that rewrite TamIst rates. Conv449 creates the 2016
' month-6 TamIst rows that its helper rates, Conv450 moves to month 7 and Conv451 moves back, so
' the order in which the steps run matters.
Imports ADODB
Partial Module ConvMis
    ''' <summary>
    ''' Adds ExodLekt to Params, five Exodo columns to KinsIst, widens two Logs columns to 176
    ''' characters and creates Logs1 keyed on Ccode. On Access the index Idx is not unique, while
    ''' the other branch adds a unique clustered constraint, so duplicate Ccode rows are rejected
    ''' only there.
    ''' </summary>
    Private Sub Conv436()   'ΣΧΟΛΕΙΟ ΜΕ ΑΝΑΡΙΤΗΡΙΑ
        On Error GoTo Err_Conv436
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Params ADD COLUMN ExodLekt text(100)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE KinsIst ADD COLUMN Exodo1 long,Exodo2 long,Exodo3 long,Exodo4 long,Exodo5 long", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Logs ALTER COLUMN LypaLogs2 text(176)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Logs ALTER COLUMN LhmLogs2 text(176)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Logs1 (Ccode Text(10) NOT NULL ,Lexodo text(160) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE INDEX Idx ON Logs1 (Ccode ASC)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Params ADD ExodLekt char(100)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE KinsIst ADD Exodo1 int,Exodo2 int,Exodo3 int,Exodo4 int,Exodo5 int", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Logs Alter Column LypaLogs2 char(176)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Logs Alter Column LhmLogs2 char(176)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE Logs1 (Ccode char(10) NOT NULL ,Lexodo char(160) NOT NULL)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Logs1 WITH NOCHECK ADD CONSTRAINT [IX_Logs1] UNIQUE CLUSTERED (Ccode) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Runs after either branch so the new columns hold '' and 0 on existing rows instead of
        ' Null.
        MisCon.Execute("Update Params Set ExodLekt=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update KinsIst Set Exodo1=0,Exodo2=0,Exodo3=0,Exodo4=0,Exodo5=0", , ADODB.CommandTypeEnum.adCmdText)
        ' Reached only when every statement either succeeded or raised the skipped error number.
        Appl.PrgVer = "4.37"
        Exit Sub
Err_Conv436:
        ' Error -2147217900 is skipped and the next statement runs; any other error is shown, then
        ' the sub ends without setting PrgVer.
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
        Exit Sub
    End Sub
    ''' <summary>
    ''' Widens Ergaz.Eperiod to 17 characters on either database type.
    ''' </summary>
    Private Sub Conv437()   'ΕΓΓΡΑΦΗ ΧΡΟΝΙΚΟΥ ΔΙΑΣΤΗΜΑΤΟΣ
        On Error GoTo Err_Conv437
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ALTER COLUMN Eperiod text(17)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Ergaz Alter Column Eperiod char(17)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        Appl.PrgVer = "4.38"
        Exit Sub
Err_Conv437:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    ''' <summary>
    ''' Creates KinsHmer; the unique index on Ccode, Ecode, Xetos and Xmonth allows one row per code
    ''' pair per year and month.
    ''' </summary>
    Private Sub Conv442()    'ΗΜΕΡΟΛΟΓΙΟ ΕΙΣΠΡΑΞΕΩΝ ΤΟΚΩΝ
        On Error GoTo Err_Conv442
        If Appl.AccSql = 0 Then
            MisCon.Execute("CREATE TABLE KinsHmer (Ccode Text(10) NOT NULL ,Ecode Text(10) NOT NULL,Xetos int NOT NULL,Xmonth byte NOT NULL,Xhmer Text(31),Xores1 Text(155),Xores2 Text(155),Xores3 Text(155),Xores4 Text(155))", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE Unique INDEX Idx ON KinsHmer (Ccode ASC,Ecode ASC,Xetos ASC,Xmonth ASC)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("CREATE TABLE KinsHmer (Ccode Char(10) NOT NULL ,Ecode Char(10) NOT NULL,Xetos smallint NOT NULL,Xmonth tinyint NOT NULL,Xhmer Char(31),Xores1 Char(155),Xores2 Char(155),Xores3 Char(155),Xores4 Char(155))", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE Unique INDEX IX_KinsHmer ON KinsHmer(Ccode,Ecode,Xetos,Xmonth)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        Appl.PrgVer = "4.43"
        Exit Sub
Err_Conv442:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    ''' <summary>
    ''' Adds Tasf to Tam and sets it to 1 on every row, and resets Eekath to 0 on every Ergaz row.
    ''' It also writes bracket limits and amounts only to the Params row whose Etos is 2016, leaving
    ''' other years untouched.
    ''' </summary>
    Private Sub Conv446()   'ΒΕΒΑΙΩΣΗ ΑΣΦΑΛΙΣΤΙΚΗΣ ΙΚΑΝΟΤΗΤΑΣ
        On Error GoTo Err_Conv446
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Tam ADD COLUMN Tasf byte", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Tam ADD Tasf tinyint", , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update Tam Set Tasf=1", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ergaz Set Eekath=0", , ADODB.CommandTypeEnum.adCmdText)
        '2016
        MisCon.Execute("Update Params Set Klimaka1=0,Klimaka2=2000000,Klimaka3=3000000,Klimaka4=4000000,Klimaka5=0,Klimaka6=0,Klimaka7=0,Klimaka8=0,KlimSyn1=2200,KlimSyn2=2900,KlimSyn3=3700,KlimSyn4=4500,KlimSyn5=0,KlimSyn6=0,KlimSyn7=0,KlimSyn8=0 Where Etos=2016", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.47"
        Exit Sub
Err_Conv446:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    Private Sub Conv449()   'ΔΙΟΡΘΩΣΗ ΠΑΛΙΩΝ Η + ΝΕΟ ΕΤΟΣ
        ' Posost holds two rates: element 0 goes to Iposost1 and Aposost1, element 1 to Iposost2
        ' and Aposost2.
        Dim Rslt0 As New Recordset, Rslt1 As New Recordset, Paket As String, Posost(1) As Integer
        On Error GoTo Err_Conv449
        ' Clearing 2016 first means a rerun does not duplicate the copied rows, and Max(Ietos)
        ' below then finds the latest remaining year per code.
        MisCon.Execute("Delete From TamIst Where Ietos=2016", , ADODB.CommandTypeEnum.adCmdText)
        ' Grouping gives one row per Icode with its latest year, limited to codes of fund '0001'
        ' or with either of the two listed Iplaf1 values.
        Rslt0.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Ttameio='0001' Or Iplaf1=554355 Or Iplaf1=554680 Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt0.RecordCount > 0 Then
            Rslt0.MoveFirst()
            Do
                ' Ordering by month makes MoveLast land on the last month of that year, which
                ' serves as the template row.
                Rslt1.Open("Select * From TamIst Where Icode='" & Replace(Rslt0.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(Rslt0.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rslt1.RecordCount > 0 Then
                    Rslt1.MoveLast()
                    ' Fields are copied by ordinal position, so TamIst must keep the column order
                    ' Icode, Ietos, Imonth, Ieisf1 onward. For example, field 3 feeds Ieisf1.
                    ' Positions 7, 8, 15 and 16 (the Iplaf and Aplaf columns) are replaced with
                    ' 586080, and the copy is stored as 2016 month 6.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(Rslt1.Fields(0).Value & "", "'", "''") & "',2016,6," & CStr(Rslt1.Fields(3).Value) & "," & CStr(Rslt1.Fields(4).Value) & "," & CStr(Rslt1.Fields(5).Value) & "," & CStr(Rslt1.Fields(6).Value) & ",586080,586080," & CStr(Rslt1.Fields(9).Value) & "," & CStr(Rslt1.Fields(10).Value) & "," & CStr(Rslt1.Fields(11).Value) & "," & CStr(Rslt1.Fields(12).Value) & "," & CStr(Rslt1.Fields(13).Value) & "," & CStr(Rslt1.Fields(14).Value) & ",586080,586080," & CStr(Rslt1.Fields(17).Value) & "," & CStr(Rslt1.Fields(18).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Rslt1.Close()
                Rslt0.MoveNext()
            Loop Until Rslt0.EOF
        End If
        Rslt0.Close()
        ' Each call rates one package: for "101" the 2016 month-6 rows get Iposost1=Aposost1=16000
        ' and Iposost2=Aposost2=25060. Rslt0 and Rslt1 are passed in closed and reused; the helper
        ' opens and closes them itself.
        Paket = "101" : Posost(0) = 16000 : Posost(1) = 25060 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "102" : Posost(0) = 16000 : Posost(1) = 26060 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "105" : Posost(0) = 19450 : Posost(1) = 27210 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "106" : Posost(0) = 19450 : Posost(1) = 28210 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "109" : Posost(0) = 13450 : Posost(1) = 20510 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "110" : Posost(0) = 13450 : Posost(1) = 21510 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "115" : Posost(0) = 16900 : Posost(1) = 22660 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "116" : Posost(0) = 16900 : Posost(1) = 23660 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "117" : Posost(0) = 13850 : Posost(1) = 20760 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "118" : Posost(0) = 13850 : Posost(1) = 21760 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "119" : Posost(0) = 17300 : Posost(1) = 22910 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "120" : Posost(0) = 17300 : Posost(1) = 23910 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "125" : Posost(0) = 9330 : Posost(1) = 11730 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "126" : Posost(0) = 9330 : Posost(1) = 12730 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "129" : Posost(0) = 7180 : Posost(1) = 7430 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "130" : Posost(0) = 7180 : Posost(1) = 8430 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "133" : Posost(0) = 6780 : Posost(1) = 7180 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "136" : Posost(0) = 6050 : Posost(1) = 8050 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Paket = "137" : Posost(0) = 6050 : Posost(1) = 9050 : FixOneTam_Conv449(Rslt0, Rslt1, Paket, Posost)
        Appl.PrgVer = "4.50"
        Exit Sub
Err_Conv449:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    ''' <summary>
    ''' Finds fund-0001 Tam codes whose package matches Paket, and writes both rate pairs into each
    ''' code's 2016 month-6 TamIst row. It has no handler of its own, so errors here reach Conv449's
    ''' handler.
    ''' </summary>
    Private Sub FixOneTam_Conv449(ByRef Rslt0 As Recordset, ByRef Rslt1 As Recordset, ByRef Paket As String, ByRef Posost() As Integer)
        ' Rtrim lets space-padded Tpaket values match the short package code.
        Rslt0.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='" & Replace(Paket, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt0.RecordCount > 0 Then
            Rslt0.MoveFirst()
            Do
                Rslt1.Open("Select * From TamIst Where Icode='" & Replace(Rslt0.Fields(0).Value & "", "'", "''") & "' And Ietos=2016 And Imonth=6", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' Only codes that have a 2016 month-6 row are updated; codes missing the copy from
                ' Conv449 are passed over.
                If Rslt1.RecordCount > 0 Then MisCon.Execute("Update TamIst Set Iposost1=" & Posost(0) & ",Iposost2=" & Posost(1) & ",Aposost1=" & Posost(0) & ",Aposost2=" & Posost(1) & " Where Icode='" & Replace(Rslt1.Fields(0).Value & "", "'", "''") & "' And Ietos=2016 and Imonth=6")
                Rslt1.Close()
                Rslt0.MoveNext()
            Loop Until Rslt0.EOF
        End If
        Rslt0.Close()
    End Sub
    ''' <summary>
    ''' Moves fund-0001 2016 rows from month 6 to month 7 and sets Echild to 1 on every Ergaz row.
    ''' </summary>
    Private Sub Conv450() 'ΑΛΛΑΓΗ ΜΗΝΟΣ ΤΑΜΕΙΟΥ
        On Error GoTo Err_Conv450
        MisCon.Execute("Update TamIst Set Imonth=7 Where Ietos=2016 And Imonth=6 And Icode In (Select Tcode From Tam Where Ttameio='0001')", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ergaz Set Echild=1", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.51"
        Exit Sub
Err_Conv450:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    ''' <summary>
    ''' Reverses only the month move of Conv450; Echild stays 1.
    ''' </summary>
    Private Sub Conv451() 'ΕΠΑΝΑΦΟΡΑ ΑΛΛΑΓΗΣ ΜΗΝΟΣ ΤΑΜΕΙΟΥ
        On Error GoTo Err_Conv451
        MisCon.Execute("Update TamIst Set Imonth=6 Where Ietos=2016 And Imonth=7 And Icode In (Select Tcode From Tam Where Ttameio='0001')", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "4.52"
        Exit Sub
Err_Conv451:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
    End Sub
    ''' <summary>
    ''' After TransKadEid and a notice, opens Back.Mdb in the application folder on its own
    ''' connection and reads Dn_Kpk. Each row's package code and two rates are passed to
    ''' FixOneTam_Conv452, and progress is shown on the status bar.
    ''' </summary>
    Private Sub Conv452() 'ΔΙΟΡΘΩΣΗ ΑΣΦΑΛΙΣΤΙΚΗΣ ΙΚΑΝΟΤΗΤΑΣ
        Dim Cn2 As New Connection, Rslt0 As New Recordset, Rslt1 As New Recordset, Tam As String, Posost(1) As Integer, Num As Integer
        On Error GoTo Err_Conv452
        TransKadEid()
        MsgBox("Θα ενημερωθουν τα νέα ποσοστά του ΙΚΑ." & vbNewLine & "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης." & vbNewLine, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' A client-side cursor gives an accurate RecordCount for the loop test and the progress
        ' total; a CommandTimeout of 0 disables the timeout.
        Cn2.CursorLocation = CursorLocationEnum.adUseClient : Cn2.CommandTimeout = 0
        Cn2.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;" : Cn2.Open()
        Rslt0.Open("Select * From Dn_Kpk", Cn2, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rslt0.RecordCount > 0 Then
            Rslt0.MoveFirst() : Num = 1
            Do
                Tam = Trim(Rslt0.Fields(0).Value)
                ' Dn_Kpk stores rates ten times larger: 160000 becomes 16000. The quotient is
                ' rounded into Integer, so a stored value above 327674 overflows and goes to the
                ' error handler.
                Posost(0) = Rslt0.Fields(1).Value / 10 : Posost(1) = Rslt0.Fields(2).Value / 10
                FixOneTam_Conv452(Tam, Posost)
                ' Shows "Πακέτο n/total". DoEvents lets the bar repaint during the long loop.
                Main.Stbar.Items.Item(0).Text = "Πακέτο " & CStr(Num) & "/" & CStr(Rslt0.RecordCount)
                Main.Stbar.Refresh() : Application.DoEvents() : Num += 1
                Rslt0.MoveNext()
            Loop Until Rslt0.EOF
        End If
        ' PrgVer is set only after every Dn_Kpk row has been processed.
        Rslt0.Close() : Main.Stbar.Items.Item(0).Text = ""
        Appl.PrgVer = "4.53"
        Cn2.Close()
        Cn2 = Nothing : Rslt0 = Nothing : Rslt1 = Nothing
        Exit Sub
Err_Conv452:
        ' Error -2147217900 is skipped with Resume Next; any other error is shown and the sub ends
        ' without setting PrgVer, so the update runs again next time.
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") Else Resume Next
        ' After a reported error this clears the progress text and closes the second connection if
        ' it is still open.
        Main.Stbar.Items.Item(0).Text = ""
        If Cn2.State <> ObjectStateEnum.adStateClosed Then Cn2.Close()
    End Sub
End Module
