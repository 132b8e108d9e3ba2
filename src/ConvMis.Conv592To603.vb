' Upgrades an existing database in place. Each private Sub runs SQL against the shared connection
' MisCon, branching on Appl.AccSql where Access and SQL Server syntax differ. Each one then writes
' DbVer and the serial-number suffix into GenParam and sets Appl.PrgVer to the next program
' version. Every routine skips error code &H80040E14 with Resume Next. Any other error shows a
' message box, and in Conv598 and Conv603 execution then continues as well.
Partial Module ConvMis
#Region "Rem"
    ''' <summary>
    ''' Multiplies every stored hour value by ten in the active (Kapod=0 / Oapod=0) rows of Kins and
    ''' Oik. For Access it first backs up the database file.
    ''' </summary>
    Private Sub Conv592()
        Dim MyCount As Integer, MySql As String, Mrs As New ADODB.Recordset, MyDisc As Boolean
        On Error GoTo Error1
        ' The backup copy is only made when AccSql is 0. The connection is closed while the file
        ' is copied.
        If Appl.AccSql = 0 Then
            Disconnect()
            ' MyDisc marks the window in which the connection is closed, so the error handler
            ' knows to reconnect.
            MyDisc = True
            ' Any earlier backup is deleted first.
            If Dir(My.Application.Info.DirectoryPath & "\MisAna.Ika", FileAttribute.Normal) <> "" Then
                Kill(My.Application.Info.DirectoryPath & "\MisAna.Ika")
            End If
            FileCopy(My.Application.Info.DirectoryPath & "\MisAna.Mdb", My.Application.Info.DirectoryPath & "\MisAna.Ika")
            Connect()
            MyDisc = False
        End If

        MyCount = 0
        ' The recordset is read-only. Each row is changed by a separate UPDATE that matches its
        ' key columns. The keyset cursor supplies the RecordCount used in the progress text.
        Mrs.Open("Select Ccode,Ecode,Ketos,Kmonth,Khours01,Khours02,Khours03,Khours04,Khours05,Khours06," & _
                 "Khours07,Khours08,Khours09,Khours10,Khours11,Khours12 From Kins Where Kapod=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' Do…Loop Until runs its body once before testing EOF. This guard keeps an empty table
        ' from reading fields with no current row.
        If Mrs.RecordCount > 0 Then
            Do
                ' Each hour value is scaled by ten, so 8 is written as 80. Single quotes in the
                ' text keys are doubled, so O'B becomes O''B, which keeps the literals valid.
                MySql = "Update Kins Set " & _
                        "Khours01=" & Mrs.Fields(4).Value * 10 & ",Khours02=" & Mrs.Fields(5).Value * 10 & ",Khours03=" & Mrs.Fields(6).Value * 10 & ",Khours04=" & Mrs.Fields(7).Value * 10 & "," & _
                        "Khours05=" & Mrs.Fields(8).Value * 10 & ",Khours06=" & Mrs.Fields(9).Value * 10 & ",Khours07=" & Mrs.Fields(10).Value * 10 & ",Khours08=" & Mrs.Fields(11).Value * 10 & "," & _
                        "Khours09=" & Mrs.Fields(12).Value * 10 & ",Khours10=" & Mrs.Fields(13).Value * 10 & ",Khours11=" & Mrs.Fields(14).Value * 10 & ",Khours12=" & Mrs.Fields(15).Value * 10 & " " & _
                        "Where Ccode='" & Replace(Mrs.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Mrs.Fields(1).Value & "", "'", "''") & "' And Ketos=" & Mrs.Fields(2).Value & " And Kmonth=" & Mrs.Fields(3).Value & " And Kapod=0"
                MisCon.Execute(MySql)
                Mrs.MoveNext()
                MyCount = MyCount + 1
                ' Shows progress as the processed count over the total, for example 120/450.
                Main.Stbar.Items(0).Text = "Μισθοδοσία " & MyCount & "/" & Mrs.RecordCount
                Main.Stbar.Refresh()
                ' DoEvents lets the window repaint and respond during a long loop.
                System.Windows.Forms.Application.DoEvents()
            Loop Until Mrs.EOF
        End If
        Mrs.Close()

        MyCount = 0
        ' Same pass for Oik. Its key adds Pcode and Jcode, and it has eight hour columns instead
        ' of twelve.
        Mrs.Open("Select Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Ohours01,Ohours02,Ohours03,Ohours04,Ohours05,Ohours06," & _
                 "Ohours07,Ohours08 From Oik Where Oapod=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Mrs.RecordCount > 0 Then
            Do
                MySql = "Update Oik Set " & _
                        "Ohours01=" & Mrs.Fields(6).Value * 10 & ",Ohours02=" & Mrs.Fields(7).Value * 10 & ",Ohours03=" & Mrs.Fields(8).Value * 10 & ",Ohours04=" & Mrs.Fields(9).Value * 10 & "," & _
                        "Ohours05=" & Mrs.Fields(10).Value * 10 & ",Ohours06=" & Mrs.Fields(11).Value * 10 & ",Ohours07=" & Mrs.Fields(12).Value * 10 & ",Ohours08=" & Mrs.Fields(13).Value * 10 & " " & _
                        "Where Ccode='" & Replace(Mrs.Fields(0).Value & "", "'", "''") & "' And Pcode='" & Replace(Mrs.Fields(1).Value & "", "'", "''") & "' And Jcode='" & Replace(Mrs.Fields(2).Value & "", "'", "''") & "' And Ecode='" & Replace(Mrs.Fields(3).Value & "", "'", "''") & "' And " & _
                        "Oetos=" & Mrs.Fields(4).Value & " And Omonth=" & Mrs.Fields(5).Value & " And Oapod=0"
                MisCon.Execute(MySql)
                Mrs.MoveNext()
                MyCount = MyCount + 1
                Main.Stbar.Items(0).Text = "Οικοδομικά " & MyCount & "/" & Mrs.RecordCount
                Main.Stbar.Refresh()
                System.Windows.Forms.Application.DoEvents()
            Loop Until Mrs.EOF
        End If
        Mrs.Close()

        Main.Stbar.Items(0).Text = ""
        ' Right keeps the last five characters of the serial, so AB1234567 is stored as 34567.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Microsoft.VisualBasic.Right(Appl.SerialNo, 5) & "'")
        ' The caller can read PrgVer to tell which conversion step comes next.
        Appl.PrgVer = "5.93"
        Exit Sub
Error1:
        ' This code is skipped, and execution continues with the statement after the failing one.
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            ' Only reconnects if the failure occurred while the connection was closed for the file
            ' copy.
            If MyDisc Then Connect()
        End If
    End Sub
    Private Sub Conv593()
        On Error GoTo Error1
        ' Overwrites these two columns in every Ypoxr row, because there is no Where clause.
        MisCon.Execute("Update Ypoxr Set YeidApod2=99,YeidApod3=99")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "5.94"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub Conv594()
        On Error GoTo Error1
        ' Same pattern as Conv593, but the pair of columns differs.
        MisCon.Execute("Update Ypoxr Set YeidApod=99,YeidApod2=99")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "5.95"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub Conv596()
        On Error GoTo Error1
        ' Access DDL needs ADD COLUMN and the byte type. The SQL Server branch uses ADD and
        ' tinyint.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Epi ADD COLUMN EpBeb byte")
        Else
            MisCon.Execute("ALTER TABLE Epi ADD EpBeb tinyint")
        End If
        ' Gives every existing row a value in the new column, so no row is left NULL.
        MisCon.Execute("Update Epi Set EpBeb=1")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "5.97"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub Conv597()
        On Error GoTo Error1
        If Appl.AccSql = 0 Then
            ' Adds two columns in one statement, as text(n) for Access and char(n) for SQL Server.
            MisCon.Execute("ALTER TABLE Epi ADD COLUMN EpKae text(6),EpCod text(3)")
        Else
            MisCon.Execute("ALTER TABLE Epi ADD EpKae char(6),EpCod char(3)")
        End If
        ' Sets both new columns to empty strings in all existing rows.
        MisCon.Execute("Update Epi Set EpKae='',EpCod=''")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "5.98"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub
    Private Sub Conv598()
        On Error GoTo Error1
        If Appl.AccSql = 0 Then
            ' Adds a byte column, with tinyint on SQL Server, and then sets it to 0 in every row.
            MisCon.Execute("ALTER TABLE KinsIst ADD COLUMN IadEidSk byte")
        Else
            MisCon.Execute("ALTER TABLE KinsIst ADD IadeidSk tinyint")
        End If
        MisCon.Execute("Update KinsIst Set IadEidSk=0")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "5.99"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            ' Unlike the earlier routines, this one resumes after showing the message. The
            ' GenParam update and the PrgVer change still run.
            Resume Next
        End If
    End Sub
    Private Sub Conv603()
        On Error GoTo Error1
        ' Left(Dapenerg,6) is compared as text. Rows whose six-character prefix sorts at or after
        ' the literal have their four day and hour counters reset to zero.
        MisCon.Execute("Update ErgEnerg Set DpDays=0,DxDays=0,DpHours=0,DxHours=0 Where Left(Dapenerg,6)>='202003'")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "6.04"
        Exit Sub
Error1:
        If Err.Number = &H80040E14 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
    End Sub
#End Region
End Module
