' Database upgrade steps that bring an existing data file up to later program versions through the
' shared connection MisCon. Each routine alters a table, using Access DDL (byte, text) when
' Appl.AccSql is 0 and SQL Server DDL (tinyint, char) otherwise. It then fills the new columns,
' stamps GenParam with the database version and the last five characters of Appl.SerialNo, and
' raises Appl.PrgVer. Error -2147217900 continues at the next statement, so rerunning a step still
' sets defaults and versions. Any other error shows a message and skips the rest of the routine.
Imports ADODB

Partial Module ConvMis
    ''' <summary>
    ''' Adds ErgDates.ApolAit, then sets Emee=1 on Ergaz rows chosen from the EhmGenDt string and
    ''' EypalOrom.
    ''' </summary>
    Private Sub Conv570()

        Dim Rs(1) As ADODB.Recordset
        Rs(0) = New ADODB.Recordset

        On Error GoTo ErrRr
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgDates ADD COLUMN ApolAit byte", , CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgDates ADD ApolAit tinyint", , CommandTypeEnum.adCmdText)
        End If
        ' A keyset cursor gives a real RecordCount, so an empty table skips the loop.
        Rs(0).Open("Select Ccode,Ecode,EhmGenDt,EypalOrom From Ergaz", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
        If Rs(0).RecordCount > 0 Then
            Rs(0).MoveFirst()
            Do
                ' VB evaluates And before Or, so the test is ((digits 3-4 >= 1 And year+25 = 2019)
                ' Or year+25 > 2019) And EypalOrom <= 2, where year is characters 5-8. For
                ' example, "01011994" gives 1 and 2019 and passes, "00001994" fails, and
                ' "00001995" passes because 2020 > 2019.
                If (Val(Mid(Rs(0).Fields(2).Value, 3, 2)) >= 1 And Val(Mid(Rs(0).Fields(2).Value, 5, 4)) + 25 = 2019 Or Val(Mid(Rs(0).Fields(2).Value, 5, 4)) + 25 > 2019) And Rs(0).Fields(3).Value <= 2 Then
                    ' Apostrophes are doubled so the codes stay valid SQL literals, and & "" turns
                    ' a Null field into an empty string.
                    MisCon.Execute("Update Ergaz Set Emee=1 Where Ccode='" & Replace(Rs(0).Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Rs(0).Fields(1).Value & "", "'", "''") & "'", , CommandTypeEnum.adCmdText)
                End If
                Rs(0).MoveNext()
            Loop Until Rs(0).EOF
        End If
        Rs(0).Close()

        ' This runs after the scan, so every row is reset to 0 even when the column already
        ' existed.
        MisCon.Execute("Update ErgDates Set ApolAit=0", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.71"
        Rs = Nothing
        GoTo EndPrg
ErrRr:  'Λάθος
        ' Resume Next carries on with the statement after the failing one, for example the row
        ' scan after a failed ALTER.
        If Err.Number = -2147217900 Then      'table exists
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        End If
EndPrg:
        On Error GoTo 0

    End Sub
    ''' <summary>
    ''' For each Icode whose Tam row has Tpaket '781', copies its latest TamIst row into a new year
    ''' 2019, month 6 row with two pairs of fixed amounts.
    ''' </summary>
    Private Sub Conv573()

        Dim Rs(1) As ADODB.Recordset
        Rs(0) = New ADODB.Recordset
        Rs(1) = New ADODB.Recordset

        On Error GoTo ErrRr
        ' Grouping returns one row per Icode with its highest Ietos, so only the newest year is
        ' copied.
        Rs(0).Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket='781' Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
        If Rs(0).RecordCount > 0 Then
            Rs(0).MoveFirst()
            Do
                ' Ietos is inserted unquoted as a number, and ordering by Imonth makes the last
                ' record the latest month of that year.
                Rs(1).Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Rs(0).Fields(0).Value & "", "'", "''") & "' And Ietos=" & Rs(0).Fields(1).Value & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly, -1)
                If Rs(1).RecordCount > 0 Then
                    Rs(1).MoveLast()
                    ' Fields are read by position, so TamIst.* must return Icode, Ietos and
                    ' Imonth, then the other columns in the same order as this insert list.
                    ' Positions 9-10 and 17-18 are replaced by the fixed values.
                    MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(Rs(1).Fields(0).Value & "", "'", "''") & "',2019,6," & Rs(1).Fields(3).Value & "," & Rs(1).Fields(4).Value & "," & Rs(1).Fields(5).Value & "," & Rs(1).Fields(6).Value & "," & Rs(1).Fields(7).Value & "," & Rs(1).Fields(8).Value & ",192000,612000," & Rs(1).Fields(11).Value & "," & Rs(1).Fields(12).Value & "," & Rs(1).Fields(13).Value & "," & Rs(1).Fields(14).Value & "," & Rs(1).Fields(15).Value & "," & Rs(1).Fields(16).Value & ",192000,612000)", , CommandTypeEnum.adCmdText)
                End If
                ' Rs(1) is closed on every pass so it can be reopened for the next Icode.
                Rs(1).Close()
                Rs(0).MoveNext()
            Loop Until Rs(0).EOF
        End If
        Rs(0).Close()

        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.74"

        GoTo EndPrg
ErrRr:  'Λάθος
        If Err.Number = -2147217900 Then      'table exists
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
            ' Checking State first means only open recordsets are closed, whichever Open the
            ' failure came before or after.
            If Rs(1).State = ObjectStateEnum.adStateOpen Then Rs(1).Close()
            If Rs(0).State = ObjectStateEnum.adStateOpen Then Rs(0).Close()
        End If
EndPrg:
        On Error GoTo 0
    End Sub
''' <summary>
''' Adds EpAll and EpMax to Epi and sets every row to EpMax=0 and EpAll=1.
''' </summary>
Private Sub Conv574()

        On Error GoTo ErrRr
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Epi ADD COLUMN EpAll byte,EpMax byte", , CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Epi ADD EpAll tinyint,EpMax tinyint", , CommandTypeEnum.adCmdText)
        End If
        MisCon.Execute("Update Epi Set EpMax=0,EpAll=1", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.75"
        GoTo EndPrg
ErrRr:  'Λάθος
        If Err.Number = -2147217900 Then      'table exists
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        End If
EndPrg:
        On Error GoTo 0
    End Sub
''' <summary>
''' Adds Oik.Xhmer and the Xores1 and Xores2 columns, then gives existing rows default values.
''' </summary>
Private Sub Conv578()

        On Error GoTo ErrRr
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Oik ADD COLUMN Xhmer text(31),Xores1 text(155),Xores2 text(155)", , CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Oik ADD Xhmer char(31),Xores1 char(155),Xores2 char(155)", , CommandTypeEnum.adCmdText)
        End If
        ' The literal has 31 characters, matching the declared width of Xhmer.
        MisCon.Execute("Update Oik Set Xhmer='0000000000000000000000000000000',Xores1='',Xores2=''", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.79"
        GoTo EndPrg
ErrRr:  'Λάθος
        If Err.Number = -2147217900 Then      'table exists
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        End If
EndPrg:
        On Error GoTo 0
    End Sub
''' <summary>
''' Adds five text columns to ErgRest.
''' </summary>
Private Sub Conv579()

        On Error GoTo ErrRr
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE ErgRest Add COLUMN PrXora text(4),PrSxOnom text(30),PrSxoli text(30),PrTmhma text(30),PrEggr text(20)", , CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE ErgRest Add PrXora char(4),PrSxOnom char(30),PrSxoli char(30),PrTmhma char(30),PrEggr char(20)", , CommandTypeEnum.adCmdText)
        End If
        ' Filling them with empty strings means existing rows hold no Null in the new columns.
        MisCon.Execute("Update ErgRest Set PrXora='',PrSxOnom='',PrSxoli='',PrTmhma='',PrEggr=''", , CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'", , CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.80"
        GoTo EndPrg
ErrRr:  'Λάθος
        If Err.Number = -2147217900 Then      'table exists
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
        End If
EndPrg:
        On Error GoTo 0
    End Sub


End Module
