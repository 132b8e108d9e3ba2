' Upgrades the database for two program versions, each step running against the open MisCon
' connection. Each Sub uses Access-style DDL when Appl.AccSql is 0 and tinyint/char syntax
' otherwise. Conv671 reloads IkaPak from Back.Mdb in the program folder, adds columns to Ergaz and
' Tam, and stamps GenParam. Conv672 adds two more Ergaz columns. Each ends by setting Appl.PrgVer
' to the version it leads to.
Partial Module ConvMis

    Private Sub Conv671()
        Dim MisCon2 As New ADODB.Connection
        Dim rs2 As New ADODB.Recordset
        On Error GoTo ErrorHandler
        '*************************************************
        MisCon.Execute("Delete From IkaPak")
        ' The client cursor gives a usable RecordCount for the empty check below.
        MisCon2.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        MisCon2.CommandTimeout = 0
        MisCon2.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;" & "Driver={Driver do Microsoft Access (*.mdb)};" & "DriverId=25;"
        MisCon2.Open()
        rs2.Open("Select * From IkaPak", MisCon2, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Do...Loop While runs its body once before testing, so this guard keeps an empty
        ' recordset from being read.
        If rs2.RecordCount > 0 Then
            rs2.MoveFirst()
            Do
                ' Appending "" turns Null fields into empty strings, and doubling quotes keeps the
                ' literal intact: d'x is sent as d''x.
                MisCon.Execute("Insert Into IkaPak (FullPak,DecPak) Values ('" & Replace(rs2.Fields(0).Value & "", "'", "''") & "','" & Replace(rs2.Fields(1).Value & "", "'", "''") & "')")
                rs2.MoveNext()
            Loop While rs2.EOF = False
        End If
        rs2.Close()
        MisCon2.Close()

        '*************************************************
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ADD COLUMN EergTyp byte")
            MisCon.Execute("ALTER TABLE Ergaz ADD COLUMN DkadEid text(6)")
            MisCon.Execute("ALTER TABLE Tam ADD COLUMN Dpaket text(4)")
        Else
            MisCon.Execute("ALTER TABLE Ergaz ADD EergTyp tinyint")
            MisCon.Execute("ALTER TABLE Ergaz ADD DkadEid char(6)")
            MisCon.Execute("ALTER TABLE Tam ADD Dpaket char(4)")
        End If

        ' The new columns start as Null, so existing rows get explicit blank or zero values.
        MisCon.Execute("Update Ergaz Set EergTyp=0,DkadEid=''")
        MisCon.Execute("Update Tam Set Dpaket=''")

        ' Right keeps the last five characters of the serial, e.g. "AB1234567" gives "34567".
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "6.72"
        GoTo ExitProc
        '*************************************************
ErrorHandler:
        ' Error -2147217900 resumes silently and any other shows its number and text first. Both
        ' paths continue at the next statement, so one failing step does not stop the later ones.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        '*************************************************
ExitProc:
        On Error GoTo 0
    End Sub

    Private Sub Conv672()
        Dim MisCon2 As New ADODB.Connection
        Dim rs2 As New ADODB.Recordset
        On Error GoTo ErrorHandler
        '*************************************************
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ADD COLUMN Eship text(4), Exora text(2)")
        Else
            MisCon.Execute("ALTER TABLE Ergaz ADD Eship char(4), Exora char(2)")
        End If

        ' Existing rows get blanks instead of Null in the two new columns.
        MisCon.Execute("Update Ergaz Set Eship='',Exora=''")

        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(Right(Appl.SerialNo, 5), "'", "''") & "'")
        Appl.PrgVer = "6.73"
        GoTo ExitProc
        '*************************************************
ErrorHandler:
        ' Same handling as in Conv671: every error resumes at the next statement, and only this
        ' number skips the message.
        If Err.Number <> -2147217900 Then
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        '*************************************************
ExitProc:
        On Error GoTo 0
    End Sub

End Module
