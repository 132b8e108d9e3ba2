' Upgrades the program's database between versions. TransYEKA1 opens Back.Mdb in the application
' folder and copies nine lookup tables, row by row, into tables of the same name on the shared
' MisCon connection. It shows progress in Main's status bar. Conv369 calls FixOneTam_Conv369 once
' for each package code, passing a pair of percentage values; that helper appends a new TamIst
' period for every matching Tam record. Conv371 adds the EidCode column and the EidYEKA table,
' calls TransYEKA2 and stamps Appl.PrgVer.
Imports ADODB
Partial Module ConvMis

    ''' <summary>
    ''' Turns a field value into text for a single-quoted SQL literal. DBNull becomes an empty
    ''' string and each apostrophe is doubled, so O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlStr(ByVal Value As Object) As String
        If IsDBNull(Value) Then Return ""
        Return Replace(CStr(Value), "'", "''")
    End Function

    Private Sub TransYEKA1()
        Dim I As Integer
        Dim Xcon As New ADODB.Connection
        Dim Rs As New ADODB.Recordset
        ' With Resume Next at ErrTran, a statement that raises an error is skipped and execution
        ' continues at the next one. A single failed insert, such as a duplicate key, does not
        ' stop the transfer.
        On Error GoTo ErrTran
        MsgBox("Θα μεταφερθουν οι νεοι πίνακες του ΥΕΚΑ, με στοιχεία που αφορούν την εταιρεία και τους εργαζόμενους." & vbNewLine & "Η πρόοδος της μεταφοράς εμφανιζεται στην κατω μπαρα της οθόνης.", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        ' A client-side cursor gives an accurate RecordCount, which the "I/N" progress text needs.
        ' A CommandTimeout of 0 removes the time limit on commands.
        Xcon.CursorLocation = CursorLocationEnum.adUseClient
        Xcon.CommandTimeout = 0
        ' Opens the Access file Back.Mdb beside the executable through the Access ODBC driver.
        ' This connection is used only for reading; every insert goes to MisCon.
        Xcon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;" & "Driver={Driver do Microsoft Access (*.mdb)};" & "DriverId=25;"
        Xcon.Open()
        ' The RecordCount > 0 guard is needed because Do...Loop Until checks EOF only after the
        ' first pass. An empty table would otherwise read fields at EOF.
        Rs.Open("Select * From KalPer", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                ' Fields are read by position, so the source table's column order must match the
                ' listed target columns. Every value is inserted as quoted text.
                MisCon.Execute("Insert Into KalPer (PerCode,PerPer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                ' Shows text such as "Περιφέρειες 3/120". Refresh and DoEvents let the status bar
                ' repaint during a long copy.
                Main.Stbar.Items(0).Text = "Περιφέρειες " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        ' The same read-insert-report loop is repeated for each remaining table. KalPerEnot,
        ' KalDimos and KalKoin copy three columns; the others copy two.
        Rs.Open("Select * From KalPerEnot", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into KalPerEnot (KalCode,KalPer,KalSynd) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "','" & SqlStr(Rs.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Ενότητες Περ/ρειών " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If

        Rs.Close()
        Rs.Open("Select * From KalDimos", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into KalDimos (DimCode,DimPer,DimSynd) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "','" & SqlStr(Rs.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Δήμων " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs.Open("Select * From KalKoin", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into Kalkoin (KoinCode,KoinPer,KoinSynd) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "','" & SqlStr(Rs.Fields(2).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Κοινοτήτων " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs.Open("Select * From Lang", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into Lang (LanCode,LanPer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Γλώσσες " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs.Open("Select * From Nationals", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into Nationals (NatCode,NatPer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Χώρες " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs.Open("Select * From ProgOaed", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into ProgOaed (ProgCode,ProgPer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Προγραμματα ΟΑΕΔ " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Rs.Open("Select * From YpOaed", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into YpOaed (OaedCode,OaedPer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Υπηρεσίες ΟΑΕΔ " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()

        Rs.Open("Select * From YpSepe", Xcon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            I = 1
            Do
                MisCon.Execute("Insert Into YpSepe (SepeCode,SepePer) Values ('" & SqlStr(Rs.Fields(0).Value) & "','" & SqlStr(Rs.Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)
                Main.Stbar.Items(0).Text = "Υπηρεσίες ΣΕΠΕ " & CStr(I) & "/" & Rs.RecordCount
                Main.Stbar.Refresh()
                Application.DoEvents()
                I = I + 1
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Xcon.Close()
        ' Clears the progress text once all nine tables have been processed.
        Main.Stbar.Items(0).Text = ""
        Xcon = Nothing
        Rs = Nothing
        On Error GoTo 0
        Exit Sub
ErrTran:
        Resume Next
    End Sub

    ''' <summary>
    ''' Runs FixOneTam_Conv369 for each listed package code. The Posost array is reused: the helper
    ''' only reads it, so overwriting both elements before each call is enough.
    ''' </summary>
    Private Sub Conv369()
        Dim Posost(1) As Integer
        Dim PT As String
        On Error GoTo ErrTran
        ' For example, package "103" receives 12500 in both Iposost1 and Aposost1, and 21560 in
        ' both Iposost2 and Aposost2.
        PT = "103"
        Posost(0) = 12500
        Posost(1) = 21560
        FixOneTam_Conv369(PT, Posost)
        PT = "104"
        Posost(0) = 12500
        Posost(1) = 22560
        FixOneTam_Conv369(PT, Posost)
        PT = "101"
        Posost(0) = 15500
        Posost(1) = 24560
        FixOneTam_Conv369(PT, Posost)
        PT = "102"
        Posost(0) = 15500
        Posost(1) = 25560
        FixOneTam_Conv369(PT, Posost)
        PT = "107"
        Posost(0) = 14700
        Posost(1) = 22960
        FixOneTam_Conv369(PT, Posost)
        PT = "108"
        Posost(0) = 14700
        Posost(1) = 23960
        FixOneTam_Conv369(PT, Posost)
        PT = "105"
        Posost(0) = 18950
        Posost(1) = 26710
        FixOneTam_Conv369(PT, Posost)
        PT = "106"
        Posost(0) = 18950
        Posost(1) = 27710
        FixOneTam_Conv369(PT, Posost)


        PT = "127"
        Posost(0) = 5830
        Posost(1) = 8230
        FixOneTam_Conv369(PT, Posost)
        PT = "128"

        Posost(0) = 5830
        Posost(1) = 9230
        FixOneTam_Conv369(PT, Posost)
        PT = "125"
        Posost(0) = 8830
        Posost(1) = 11230
        FixOneTam_Conv369(PT, Posost)
        PT = "126"
        Posost(0) = 8830
        Posost(1) = 12230
        FixOneTam_Conv369(PT, Posost)
        PT = "111"
        Posost(0) = 9950
        Posost(1) = 17010
        FixOneTam_Conv369(PT, Posost)
        PT = "112"
        Posost(0) = 9950
        Posost(1) = 18010
        FixOneTam_Conv369(PT, Posost)
        PT = "109"
        Posost(0) = 12950
        Posost(1) = 20010
        FixOneTam_Conv369(PT, Posost)
        PT = "110"
        Posost(0) = 12950
        Posost(1) = 21010
        FixOneTam_Conv369(PT, Posost)
        PT = "113"
        Posost(0) = 12150
        Posost(1) = 18410
        FixOneTam_Conv369(PT, Posost)
        PT = "114"
        Posost(0) = 12150
        Posost(1) = 19410
        FixOneTam_Conv369(PT, Posost)
        PT = "115"
        Posost(0) = 16400
        Posost(1) = 22160
        FixOneTam_Conv369(PT, Posost)
        PT = "116"
        Posost(0) = 16400
        Posost(1) = 23160
        FixOneTam_Conv369(PT, Posost)

        PT = "781"
        Posost(0) = 18950
        Posost(1) = 60890
        FixOneTam_Conv369(PT, Posost)

        ' The version is set once all packages have been attempted. Because of Resume Next, this
        ' line is reached even if some packages raised errors.
        Appl.PrgVer = "3.70"
        Exit Sub
ErrTran:
        Resume Next
    End Sub

    ''' <summary>
    ''' Appends a July 2014 TamIst row for each Tam code of the given package under Ttameio '0001'.
    ''' The new row copies that code's latest existing row, but replaces the two percentage pairs
    ''' with Posost.
    ''' </summary>
    Private Sub FixOneTam_Conv369(ByRef Paket As String, ByRef Posost() As Integer)
        Dim Rs As New ADODB.Recordset
        Dim Rst As New ADODB.Recordset

        ' There is no Catch, so an exception (for example CStr on a DBNull field) runs Finally and
        ' returns to Conv369. Its Resume Next then moves on to the next package, and the remaining
        ' codes of this package are not processed.
        Try
        ' Tpaket is right-trimmed so that stored codes with trailing padding still equal Paket.
        Rs.Open("Select Tcode From Tam Where Ttameio='0001' And Rtrim(Tpaket)='" & Paket & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                ' Sorting by year and then month makes MoveLast land on the most recent period for
                ' this code.
                Rst.Open("Select * From TamIst Where Icode='" & SqlStr(Rs.Fields(0).Value) & "' Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rst.RecordCount > 0 Then
                    Rst.MoveLast()

                    ' Copies fields by position: 0 is Icode, 3-8 and 11-16 are carried over, and
                    ' 9-10 and 17-18 are replaced by Posost(0) and Posost(1). The year (2014) and
                    ' month (7) are fixed, and numeric values go in unquoted through CStr.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" _
                        & SqlStr(Rst.Fields(0).Value) & "',2014,7," & CStr(Rst.Fields(3).Value) & "," & CStr(Rst.Fields(4).Value) & "," & CStr(Rst.Fields(5).Value) & "," & CStr(Rst.Fields(6).Value) & "," & CStr(Rst.Fields(7).Value) & "," & CStr(Rst.Fields(8).Value) & "," _
                        & CStr(Posost(0)) & "," & CStr(Posost(1)) & "," & CStr(Rst.Fields(11).Value) & "," & CStr(Rst.Fields(12).Value) & "," & CStr(Rst.Fields(13).Value) & "," & CStr(Rst.Fields(14).Value) & "," & CStr(Rst.Fields(15).Value) & "," & CStr(Rst.Fields(16).Value) & "," _
                        & CStr(Posost(0)) & "," & CStr(Posost(1)) & ")", , CommandTypeEnum.adCmdText)
                End If
                Rst.Close()
                Rs.MoveNext()
            Loop Until Rs.EOF
        End If
        Rs.Close()
        Finally
            ' Closes whichever recordset an exception left open mid-loop. After a normal run both
            ' are already closed, so these checks do nothing.
            If Rst.State <> ObjectStateEnum.adStateClosed Then Rst.Close()
            If Rs.State <> ObjectStateEnum.adStateClosed Then Rs.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Adds EidCode to ErgRest and creates the EidYEKA table with a unique index on EidCode. It
    ''' then fills the data and stamps version 3.72.
    ''' </summary>
    Private Sub Conv371()
        Dim Rs As New ADODB.Recordset
        On Error GoTo ErrTran

        ' AccSql = 0 selects Access DDL, which uses text(n) and ADD COLUMN. Any other value uses
        ' char(n) with a plain ADD.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN EidCode text(6)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE EidYEKA (EidCode Text(6) NOT NULL ,EidPer text(180) NOT NULL)", , CommandTypeEnum.adCmdText)
            ' The unique index means EidYEKA accepts only one row per EidCode.
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON EidYEKA (EidCode ASC)", , CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgRest Add EidCode char(6)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE TABLE EidYEKA (EidCode char(6) NOT NULL ,EidPer char(180) NOT NULL)", , CommandTypeEnum.adCmdText)
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON EidYEKA (EidCode ASC)", , CommandTypeEnum.adCmdText)
        End If
        ' Sets the new column to an empty string on every existing ErgRest row. Rows are not left
        ' with the value the ALTER TABLE gave them.
        MisCon.Execute("Update ErgRest Set EidCode=''", , CommandTypeEnum.adCmdText)
        ' Runs after the schema changes above, so the new table and column already exist when
        ' TransYEKA2 is called.
        TransYEKA2()
        Appl.PrgVer = "3.72"
        Rs = Nothing
        Exit Sub
ErrTran:
        Resume Next
    End Sub
End Module
