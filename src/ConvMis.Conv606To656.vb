' Database upgrade steps that change the schema or data over the shared MisCon connection.
' Appl.AccSql picks the SQL dialect: 0 uses Access/Jet syntax (ADD COLUMN, byte, long, text), any
' other value uses tinyint/int/char. Every step ends by writing DbVer '7.94' and a PrSerNo into
' GenParam and setting Appl.PrgVer to a new value. Each step uses On Error GoTo with Resume Next,
' so a failing statement is skipped and the rest of the step still runs.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Module ConvMis
    ''' <summary>
    ''' Takes a file copy of the database when AccSql is 0, marks the first Epi row with EpBeb=0 as
    ''' EpTakt=1, then flags that code in the Ktakt string of every Kins row from 2019 on whose
    ''' KepidCod contains it.
    ''' </summary>
    Private Sub Conv606()
        Dim myDa As New Recordset
        Dim myDa4 As New Recordset
        Dim mS As String
        Dim J As Integer
        Dim K As Byte
        Dim Mn As String

        On Error GoTo Xeir
        ' The connection is closed while MisAna.Mdb is copied to MisAna.Ika, and any older
        ' MisAna.Ika is deleted first.
        If Appl.AccSql = 0 Then
            Call Disconnect()
            If Dir(My.Application.Info.DirectoryPath + "\" + "MisAna.Ika") <> "" Then Kill(My.Application.Info.DirectoryPath + "\" + "MisAna.Ika")
            FileCopy(My.Application.Info.DirectoryPath + "\" + "MisAna.Mdb", My.Application.Info.DirectoryPath + "\" + "MisAna.Ika")
            Call Connect()
        End If
        J = 0
        ' A keyset cursor makes RecordCount usable. Only the current, first record is used; there
        ' is no loop over myDa.
        myDa.Open("Select EpCode,Eptakt From Epi Where EpBeb=0", MisCon,  ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If myDa.RecordCount > 0 Then
            ' The notice appears only when the stored EpTakt was 0, but the update below runs
            ' either way.
            If myDa.Fields(1).Value = 0 Then MsgBox("Το επίδομα διανομέων ήταν ορισμένο ως μη τακτικό, ενώ έπρεπε να ήταν τακτικό. Γιά αυτό πρέπει να ξαναστείλετε τις μηνιαίες βεβαιώσεις αποδοχών ΟΛΩΝ των μηνών που το επίδομα χρησιμοποιείται.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            MisCon.Execute("Update Epi Set EpTakt=1 Where EpCode='" & myDa.Fields(0).Value & "'",  , ADODB.CommandTypeEnum.adCmdText)
            mS = "Select Ccode,Ecode,Ketos,Kmonth,Kapod,KepidCod,Ktakt From Kins Where Ketos>=2019"
            myDa4.Open(mS, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If myDa4.RecordCount > 0 Then
                Do
                    ' KepidCod is read as five 4-character slots. Slot K starts at character
                    ' K*4+1, so K=2 reads characters 9 to 12.
                    For K = 0 To 4
                        If Trim(myDa.Fields(0).Value) = Trim(Mid(myDa4.Fields(5).Value, K * 4 + 1, 4)) Then
                            Mn = myDa4.Fields(6).Value
                            ' A matching slot K sets character K+13 of Ktakt to "1": slot 2 sets
                            ' character 15. The Mid statement replaces in place and does not
                            ' change the string's length.
                            Mid(Mn, K + 13, 1) = "1"
                            ' The row is matched on Ccode, Ecode, Ketos, Kmonth and Kapod, which
                            ' are taken from the current Kins record.
                            MisCon.Execute("Update Kins Set Ktakt='" & Mn & "' Where Ccode='" & myDa4.Fields(0).Value & "' And Ecode='" & myDa4.Fields(1).Value & "' And Ketos=" & CStr(myDa4.Fields(2).Value) & " And Kmonth=" & CStr(myDa4.Fields(3).Value) & " And Kapod=" & CStr(myDa4.Fields(4).Value),  , ADODB.CommandTypeEnum.adCmdText)
                            ' Only the first matching slot is flagged for each row.
                            Exit For
                        End If
                    Next K
                    myDa4.MoveNext()
                    J = J + 1
                    ' Shows progress as rows done over the total, for example "Μισθοδοσία
                    ' 120/800".
                    Main.Stbar.Items(0).Text = "Μισθοδοσία " & J & "/" & myDa4.RecordCount
                    Main.Stbar.Refresh()
                Loop Until myDa4.EOF = True
            End If
            myDa4.Close()
        End If
        myDa.Close()
        ' Right returns the whole SerialNo when it is shorter than five characters.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Main.Stbar.Items(0).Text = ""
        Appl.PrgVer = "6.07"
        Exit Sub
Xeir:
        ' Errors with this one number are passed over silently. Any other error shows its number
        ' and description, and then execution resumes after the statement that failed.
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' For every Icode whose Tam package is in the listed Tpaket codes, copies its latest TamIst
    ''' row as a new row for year 2020, month 6.
    ''' </summary>
    Private Sub Conv618()
        Dim myDa As New Recordset
        Dim myDa5 As New Recordset

        On Error GoTo Xeir
        ' Groups by Icode so each code yields its highest Ietos.
        myDa.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In ('101','102','105','106','109','110','115','116','117','118','119','120','125','126','129','130','133','136','137','080','081','063','064','218','219','221','222') Group By Icode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If myDa.RecordCount > 0 Then
            myDa.MoveFirst()
            Do
                ' Rows of that year come back ordered by month, so after MoveLast the record is
                ' the latest month. myDa5 is closed each pass so it can be reopened for the next
                ' code.
                myDa5.Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & myDa.Fields(0).Value & "' And Ietos=" & CStr(myDa.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If myDa5.RecordCount > 0 Then
                    myDa5.MoveLast()
                    ' The fields are read by position, so the insert relies on TamIst's column
                    ' order, with fields 3 to 18 mapping onto Ieisf1 to Aposost2. Fields 9 and 17
                    ' are lowered by 4200, and fields 10 and 18 by 4800. For example, 10000 in
                    ' field 9 is written as 5800.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & myDa5.Fields(0).Value & "',2020,6," & CStr(myDa5.Fields(3).Value) & "," & CStr(myDa5.Fields(4).Value) & "," & CStr(myDa5.Fields(5).Value) & "," & CStr(myDa5.Fields(6).Value) & "," & CStr(myDa5.Fields(7).Value) & "," & CStr(myDa5.Fields(8).Value) & "," & CStr(myDa5.Fields(9).Value - 4200) & "," & CStr(myDa5.Fields(10).Value - 4800) & "," & CStr(myDa5.Fields(11).Value) & "," & CStr(myDa5.Fields(12).Value) & "," & CStr(myDa5.Fields(13).Value) & "," & CStr(myDa5.Fields(14).Value) & "," & CStr(myDa5.Fields(15).Value) & "," & CStr(myDa5.Fields(16).Value) & "," & CStr(myDa5.Fields(17).Value - 4200) & "," & CStr(myDa5.Fields(18).Value - 4800) & ")",  , ADODB.CommandTypeEnum.adCmdText)
                End If
                myDa5.Close()
                myDa.MoveNext()
            Loop Until myDa.EOF
        End If
        myDa.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.19"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' Adds ErgEnerg.Dtype and Kins.KposDec/KposMon, then sets them to 0 so that existing rows hold
    ''' 0 rather than Null.
    ''' </summary>
    Private Sub Conv625()

        On Error GoTo Xeir
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgEnerg ADD COLUMN Dtype byte",  , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Kins ADD COLUMN KposDec long,KposMon long",  , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgEnerg ADD Dtype tinyint",  , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Kins ADD KposDec int,KposMon int",  , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update ErgEnerg Set Dtype=0",  , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Kins Set KposDec=0,KposMon=0",  , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.26"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' Creates IkaPak in the main database and fills it row by row from the IkaPak table of
    ''' Back.Mdb, which sits in the application folder.
    ''' </summary>
    Private Sub Conv640()
        Dim myCon As New Connection
        Dim myDa As New Recordset

        On Error GoTo Xeir
        If Appl.AccSql = 0 Then
            MisCon.Execute("CREATE TABLE IkaPak (FullPak text(4) NOT NULL ,DecPak text(4) NOT NULL)",  , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("CREATE TABLE IkaPak (FullPak char(4) NOT NULL ,DecPak char(4) NOT NULL)",  , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' The second connection uses a client-side cursor, and a CommandTimeout of 0 means ADO
        ' waits without a time limit.
        myCon.CursorLocation = CursorLocationEnum.adUseClient
        myCon.CommandTimeout = 0
        myCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        myCon.Open()
        myDa.Open("Select * From IkaPak", myCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If myDa.RecordCount > 0 Then
            myDa.MoveFirst()
            Do
                ' One insert is sent per source row, with both values placed inside quotes.
                MisCon.Execute("Insert Into IkaPak (FullPak,DecPak) Values ('" & myDa.Fields(0).Value & "','" & myDa.Fields(1).Value & "')",  , ADODB.CommandTypeEnum.adCmdText)
                myDa.MoveNext()
            Loop Until myDa.EOF = True
        End If
        myDa.Close()
        myCon.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.41"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' Adds the 8-character columns CsynApo and CsynEos to CompRest and sets both to an empty
    ''' string for existing rows.
    ''' </summary>
    Private Sub Conv646()

        On Error GoTo Xeir
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE CompRest ADD COLUMN CsynApo text(8),CsynEos text(8)",  , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE CompRest ADD CsynApo char(8),CsynEos char(8)",  , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update CompRest Set CsynApo='',CsynEos=''",  , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.48"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' Adds ErgEnerg.Depan as a byte or tinyint column and sets it to 0 for existing rows.
    ''' </summary>
    Private Sub Conv655()

        On Error GoTo Xeir
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgEnerg ADD COLUMN Depan byte",  , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgEnerg ADD Depan tinyint",  , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update ErgEnerg Set Depan=0",  , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.56"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
    ''' <summary>
    ''' Adds Ergaz.E4690 as a byte or tinyint column and sets it to 0 for existing rows.
    ''' </summary>
    Private Sub Conv656()

        On Error GoTo Xeir
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ADD COLUMN E4690 byte",  , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Ergaz ADD E4690 tinyint",  , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update Ergaz Set E4690=0",  , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'",  , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "6.57"
        Exit Sub
Xeir:
        If Err.Number <> -2147217900 Then MsgBox(CStr(Err.Number) + "/" + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        Resume Next
    End Sub
End Module
