' Upgrade steps for the MisCon database, each applying its schema or data changes and then raising
' Appl.PrgVer to the next version. Every routine shares one error pattern: errors numbered
' -2147217900 are skipped silently, others are shown in a message box, and execution resumes at
' the next statement, so a failing statement never blocks the version bump. Conv502 and Conv506
' choose Jet-style types when Appl.AccSql is 0 and SQL Server types otherwise. Conv500 and Conv507
' read a recordset row by row and write each change back with a separate UPDATE keyed by that
' row's codes.
Partial Module ConvMis
    Private Sub Conv500()
        Dim Rst As New ADODB.Recordset
        On Error GoTo Err_

        Rst.Open("Select Ccode,Cargies From Argies Where Cetos=2017", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rst.RecordCount > 0 Then
            Rst.MoveFirst()

            Do
                Dim p As Byte
                ' InStr returns the position of the first "15042017" in Cargies, or 0 when it is
                ' absent, in which case the row is left untouched.
                p = InStr(1, Rst.Fields(1).Value, "15042017")
                If p Then
                    Dim Chr As String
                    ' The Mid statement overwrites two characters in place at p, so "15042017"
                    ' becomes "16042017". Only the first occurrence changes.
                    Chr = Rst.Fields(1).Value : Mid(Chr, p, 2) = "16"
                    ' Single quotes are doubled so that values containing apostrophes still form
                    ' valid SQL. The Cetos=2017 filter limits the update to rows of the same year
                    ' that was read.
                    MisCon.Execute("Update Argies Set Cargies='" + Replace(Chr, "'", "''") + "' Where Ccode='" & Replace(Rst.Fields!Ccode.Value & "", "'", "''") & "' And Cetos=2017")

                End If
                Rst.MoveNext()
            Loop While Rst.EOF = False
        End If
        Rst.Close()

        Appl.PrgVer = "5.01"

        Rst = Nothing : Exit Sub

' After a shown error, Resume Next continues with the statement after the one that failed. The
' following line handles the silently skipped error number.
Err_:   If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
    End Sub
    Private Sub Conv502()
        On Error GoTo Err_
        MisCon.Execute("Update Tam Set TallKin=0 Where Tcode='9625'")
        If Appl.AccSql = 0 Then
            MisCon.Execute("CREATE TABLE ErgEnerg (Ccode Text(10) NOT NULL ,Ecode Text(10) NOT NULL,Dapenerg Text(8) NOT NULL,Denerg Text(8) NOT NULL,DpDays byte NOT NULL,DxDays byte NOT NULL,DpHours integer NOT NULL,DxHours integer NOT NULL)")
            ' The index on (Ccode, Ecode) is created in the same dialect as its table. The SQL
            ' Server form places it on [PRIMARY].
            MisCon.Execute("CREATE INDEX Idx ON ErgEnerg (Ccode ASC,Ecode ASC)")
        Else
            MisCon.Execute("CREATE TABLE ErgEnerg (Ccode char(10) NOT NULL ,Ecode char(10) NOT NULL,Dapenerg char(8) NOT NULL,Denerg char(8) NOT NULL,DpDays tinyint NOT NULL,DxDays tinyint NOT NULL,DpHours smallint NOT NULL,DxHours smallint NOT NULL)")
            MisCon.Execute("CREATE INDEX Idx ON ErgEnerg (Ccode ASC,Ecode ASC) ON [PRIMARY]")
        End If
        Appl.PrgVer = "5.03"
        Exit Sub
Err_:   If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
    End Sub
    Private Sub Conv506()
        On Error GoTo Err_
        If Appl.AccSql = 0 Then
            MisCon.Execute("Alter Table MisEso Add Column MisYpo text(40),EsoYpo text(40)")
        Else
            MisCon.Execute("Alter Table MisEso Add MisYpo char(40),EsoYpo char(40)")
        End If
        ' Existing rows receive empty strings in both new columns rather than keeping no value.
        MisCon.Execute("Update MisEso Set MisYpo='',EsoYpo=''")
        Appl.PrgVer = "5.07"

        Exit Sub
Err_:   If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
    End Sub
    Private Sub Conv507()
        Dim Rst As New ADODB.Recordset
        Dim Flag As String

        On Error GoTo Err_
        ' The warning appears before any fund or flag data is changed.
        MsgBox("Τα ταμεία των δικηγόρων που ειναι πλέον ενεργα είναι το 9600 και 9601, ενω τα 9606 και 9607 θα καταργηθούν. Πρεπει να ελέξετε ΟΛΟΥΣ του εργαζόμενους δικηγόρους για σωστή επιλογή των ταμείων." & _
               "Οταν βάλετε τά σωστά ταμεία στον εργαζόμενο πρέπει να τρέξετε σε κάθε παλιά κίνηση το 'Φορτ.Ταμ.' στις παραμέτους καθε κίνησης, για να φορτωθουν τα νέα ταμεία χωρίς να αλλάξει ο φόρος και η εισφορα αλληλεγύης.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")

        MisCon.Execute("Update Tam Set Tper='ΔΙΚΗΓΟΡΟΙ ΑΘΗΝΩΝ',Tpaket='063' Where Tcode='9601'")
        MisCon.Execute("Update Tam Set Tper='ΔΙΚΗΓΟΡΟΙ ΘΕΣΣ-ΠΕΙΡΑΙΑ-ΕΠΑΡ',Tpaket='064'  Where Tcode='9600'")
        MisCon.Execute("Update Tam Set Tper='--ΑΚΥΡΟ--' Where Tcode='9606'")
        MisCon.Execute("Update Tam Set Tper='--ΑΚΥΡΟ--' Where Tcode='9607'")

        Rst.Open("Select Ccode,Ecode,Eflags From ErgRest", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
        If Rst.RecordCount > 0 Then
            Rst.MoveFirst()

            Do
                Flag = Rst.Fields(2).Value
                ' Characters 1 and 3 are read with Val, incremented, and turned into the character
                ' with that code. For example, "0" becomes Chr(1), not "1". Character 2 is kept,
                ' and the last 18 characters are appended, so a 21-character flag keeps its
                ' length.
                Flag = Chr(Val(Mid(Flag, 1, 1)) + 1) & Mid(Flag, 2, 1) & Chr(Val(Mid(Flag, 3, 1)) + 1) & Right(Flag, 18)

                ' Each row is matched by its Ccode and Ecode pair.
                MisCon.Execute("Update ErgRest Set Eflags='" + Replace(Flag, "'", "''") + "' Where Ccode='" & Replace(Rst.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rst.Fields(1).Value & "", "'", "''") & "'")

                Rst.MoveNext()
            Loop While Rst.EOF = False
        End If
        Rst.Close()

        Appl.PrgVer = "5.08"

        Rst = Nothing : Exit Sub
Err_:   If Err.Number <> -2147217900 Then MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") : Resume Next
        Resume Next
    End Sub
End Module
