' Brings an older database, reached through MisCon, up to date in separate steps, each ending by
' writing DbVer and PrSerNo to GenParam and setting Appl.PrgVer. Conv709 replaces the rows of
' IkaPak with those read from Back.Mdb beside the executable. The other steps add columns and fill
' existing rows with defaults. Appl.AccSql chooses which SQL dialect the column statements use.
' Error -2147217900 is resumed past, so a failing statement does not stop the step.
Partial Module ConvMis


    Private Sub Conv709()

        Dim AccCon As New ADODB.Connection
        Dim Rs As New ADODB.Recordset

        On Error GoTo conv709_err

        ' Emptying IkaPak first means the table ends up holding exactly the backup's rows, even if
        ' the step runs again.
        MisCon.Execute("Delete From IkaPak", , ADODB.CommandTypeEnum.adCmdText)
        ' A client cursor makes RecordCount report the real row count, which the empty-table check
        ' relies on.
        AccCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        AccCon.CommandTimeout = 0
        AccCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        AccCon.Open()
        Rs.Open("Select * From IkaPak", AccCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            Rs.MoveFirst()
            Do
                ' Appending "" turns a Null field into an empty string. Doubling single quotes
                ' keeps the text inside its literal, so ab'c is written as 'ab''c'.
                MisCon.Execute("Insert Into IkaPak (FullPak,DecPak) Values ('" & Replace(Rs.Fields(0).Value & "", "'", "''") & "','" & Replace(Rs.Fields(1).Value & "", "'", "''") & "')", , ADODB.CommandTypeEnum.adCmdText)
                Rs.MoveNext()
            Loop While Not Rs.EOF
        End If
        Rs.Close()
        AccCon.Close()
        ' Right keeps the last five characters of the serial, so ABC1234567 stores 34567.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.10"
        Exit Sub

conv709_err:
        ' Any other error ends the step before GenParam is updated. The handler shows the error
        ' and closes whatever is still open.
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            If (Rs.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Rs.Close()
            If (AccCon.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then AccCon.Close()
        End If
    End Sub
    Private Sub Conv715()
        On Error GoTo conv715_err
        ' An AccSql of 0 uses the ADD COLUMN and text(n) form; any other value uses the plain ADD
        ' form with char(n).
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ypo Add COLUMN Ykad text(8)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Ypo Add Ykad char(8)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Existing rows get an empty string in the new column instead of Null.
        MisCon.Execute("Update Ypo Set Ykad=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.16"
        Exit Sub

conv715_err:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub Conv724()
        On Error GoTo conv724_err
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ypo Add COLUMN Tlhxh text(8),Ilhxh text(8)", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Ypo Add Tlhxh char(8),Ilhxh char(8)", , ADODB.CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update Ypo Set Tlhxh='',Ilhxh=''", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.25"
        Exit Sub

conv724_err:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If

    End Sub

    Private Sub Conv734()
        On Error GoTo conv734_err
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Company Add COLUMN CsynErg text(10)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ergaz Add COLUMN EsynErg byte", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Company Add CsynErg char(10)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ergaz Add EsynErg tinyint", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Every existing Company and Ergaz row receives these defaults.
        MisCon.Execute("Update Company Set CsynErg='1111111111'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ergaz Set EsynErg=1", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "7.35"
        Exit Sub
conv734_err:
        ' Unlike the other steps, every error is resumed here, so the GenParam update still runs
        ' after a failed ALTER.
        Resume Next
    End Sub


End Module
