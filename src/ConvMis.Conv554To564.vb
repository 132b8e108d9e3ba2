' Database conversion steps, each a private Sub that runs against the shared connection MisCon.
' Some steps rewrite data row by row through ADODB recordsets. Others change the schema, using Jet
' DDL when Appl.AccSql is 0 and SQL Server DDL otherwise. Each step ends by writing DbVer and
' PrSerNo to GenParam and setting Appl.PrgVer to the version that follows it. Every step has the
' same error handler: a failing statement is reported unless its error number is -2147217900, and
' execution then resumes at the next statement. A failed statement therefore never stops the rest
' of a step.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Partial Module ConvMis
    Private Sub Conv554()
        ' Tam supplies each Tcode once. TamI is reopened for each code and closed at the end of
        ' that pass, because an ADODB recordset cannot be opened again while it is still open.
        Dim Tam, TamI As New ADODB.Recordset
        On Error GoTo xeris
        Tam.Open("Select Tcode From Tam", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' This check keeps MoveFirst off an empty recordset. Keyset cursors report
        ' RecordCount.
        If Tam.RecordCount > 0 Then
            Tam.MoveFirst()
            Do
                ' Only rows whose Iplaf1 or Iplaf2 equals 586080 are fetched. Fields are then read
                ' by position in Select * order: 0 is Icode, 1 is Ietos and 2 is Imonth.
                TamI.Open("Select * From TamIst Where Icode='" & Replace(Tam.Fields(0).Value & "", "'", "''") & "' And (Iplaf1=586080 Or Iplaf2=586080) Order By Icode,Ietos,Imonth", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If TamI.RecordCount > 0 Then
                    ' The walk starts at the latest year and month and moves backward, so rows
                    ' from 2019 month 2 onward are met before the first earlier row.
                    TamI.MoveLast()
                    Do
                        ' A row dated exactly 2019 month 2 is updated and ends the walk, so no
                        ' second 2019 month 2 row is inserted.
                        If TamI.Fields(1).Value > 2019 Or (TamI.Fields(1).Value = 2019 And TamI.Fields(2).Value >= 2) Then
                            ' The Where clause matches on code, year and month only. It therefore
                            ' also sets 650000 on rows of that period that did not have 586080.
                            MisCon.Execute("Update TamIst Set Iplaf1=650000,Iplaf2=650000,Aplaf1=650000,Aplaf2=650000 Where Icode='" & Replace(TamI.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(TamI.Fields(1).Value) & " And Imonth=" & CStr(TamI.Fields(2).Value))
                            If TamI.Fields(1).Value = 2019 And TamI.Fields(2).Value = 2 Then Exit Do
                        End If
                        If TamI.Fields(1).Value < 2019 Or (TamI.Fields(1).Value = 2019 And TamI.Fields(2).Value < 2) Then
                            ' The latest row before 2019 month 2 becomes the template for a new
                            ' 2019 month 2 row. It copies positions 3–6, 9–14 and 17–18 and writes
                            ' 650000 into the four plaf columns. For example, with rows 2018/12
                            ' and 2019/5, the walk updates 2019/5, then copies 2018/12 as 2019/2
                            ' and stops.
                            MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(TamI.Fields(0).Value & "", "'", "''") & "',2019,2," & CStr(TamI.Fields(3).Value) & "," & CStr(TamI.Fields(4).Value) & "," & CStr(TamI.Fields(5).Value) & "," & CStr(TamI.Fields(6).Value) & ",650000,650000," & CStr(TamI.Fields(9).Value) & "," & CStr(TamI.Fields(10).Value) & "," & CStr(TamI.Fields(11).Value) & "," & CStr(TamI.Fields(12).Value) & "," & CStr(TamI.Fields(13).Value) & "," & CStr(TamI.Fields(14).Value) & ",650000,650000," & CStr(TamI.Fields(17).Value) & "," & CStr(TamI.Fields(18).Value) & ")", , ADODB.CommandTypeEnum.adCmdText)
                            Exit Do
                        End If
                        TamI.MovePrevious()
                    Loop Until TamI.BOF
                End If
                TamI.Close()
                Tam.MoveNext()
            Loop Until Tam.EOF
        End If
        Tam.Close()
        ' The serial is cut to its last five characters, and single quotes are doubled so the
        ' literal stays valid SQL.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(VB.Right$(Appl.SerialNo, 5), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.55"
        Exit Sub
xeris: 'xeiristis sfalmatwn
        ' Both branches end in Resume Next. The only difference is that error -2147217900 is
        ' skipped without a message box.
        If Err.Number <> -2147217900 Then
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        On Error GoTo 0
    End Sub
    Private Sub Conv556()
        Dim Erg As New ADODB.Recordset
        On Error GoTo xeris
        Erg.Open("Select Ccode,Ecode,EhmGenDt,EypalOrom From Ergaz", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Erg.RecordCount > 0 Then
            Erg.MoveFirst()
            Do
                ' And binds tighter than Or, so the test reads ((month ≥ 1 And year + 25 = 2019)
                ' Or year + 25 > 2019) And EypalOrom ≤ 2. Here month is characters 3–4 of EhmGenDt
                ' and year is characters 5–8. For "15031994", month is 3 and 1994 + 25 = 2019, so
                ' the row is marked when EypalOrom ≤ 2. For "15031993" the year gives 2018, so the
                ' row is not marked.
                If (Val(Mid$(Erg.Fields(2).Value, 3, 2)) >= 1 And Val(Mid$(Erg.Fields(2).Value, 5, 4)) + 25 = 2019 Or Val(Mid$(Erg.Fields(2).Value, 5, 4)) + 25 > 2019) And Erg.Fields(3).Value <= 2 Then
                    MisCon.Execute("Update Ergaz Set Emee=1 Where Ccode='" & Replace(Erg.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Erg.Fields(1).Value & "", "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Erg.MoveNext()
            Loop Until Erg.EOF
        End If
        Erg.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(VB.Right$(Appl.SerialNo, 5), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.57"
        Erg = Nothing
        Exit Sub
xeris: 'xeiristis sfalmatwn
        If Err.Number <> -2147217900 Then
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        On Error GoTo 0
    End Sub
    Private Sub Conv558()
        On Error GoTo xeris
        ' The two branches add the same columns. Jet needs the COLUMN keyword and byte/long/text
        ' types, while the other branch uses tinyint/int/char.
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz Add COLUMN EapodType2 byte", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgPlhr Add COLUMN Pmon byte", , ADODB.CommandTypeEnum.adCmdText)
            ' The unique index on ErgPlhr is dropped and rebuilt with Pmon as a fourth key column.
            ' This can only happen after Pmon has been added.
            MisCon.Execute("Drop Index Idx On ErgPlhr")
            MisCon.Execute("CREATE UNIQUE INDEX Idx ON Ergplhr (Ccode ASC,Ecode ASC,Petos ASC,Pmon ASC)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ypoxr Add COLUMN Yposo2 long,Yposo3 long,Yposo4 long,Yposo5 long,Yposo6 long,Yposo7 long,Yposo8 long,Yposo9 long,Yposo10 long,Yposo11 long,Yposo12 long", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ypoxr Add COLUMN YeidApod2 byte,YxoraNo integer,YxoraStr text(2),Yfmy long", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE Ergaz Add EapodType2 tinyint", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE ErgPlhr Add Pmon tinyint", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Drop Index ErgPlhr.Ix_ErgPlhr")
            MisCon.Execute("CREATE UNIQUE INDEX [IX_ErgPlhr] ON [ErgPlhr]([Ccode],[Ecode],[Petos],[Pmon]) ON [PRIMARY]", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ypoxr Add Yposo2 int,Yposo3 int,Yposo4 int,Yposo5 int,Yposo6 int,Yposo7 int,Yposo8 int,Yposo9 int,Yposo10 int,Yposo11 int,Yposo12 int", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE Ypoxr Add YeidApod2 tinyint,YxoraNo smallint,YxoraStr char(2),Yfmy int", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' These updates fill the new columns. EapodType2 starts as a copy of EapodType, every
        ' existing ErgPlhr row gets Pmon 12, and the new Ypoxr amounts start at zero. Because the
        ' error handler resumes, the updates still run if a column already existed.
        MisCon.Execute("Update Ergaz Set EapodType2=EapodType", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ypoxr Set YeidApod2=0,YxoraNo=0,YxoraStr='',Yfmy=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update ErgPlhr Set Pmon=12", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update Ypoxr Set Yposo2=0,Yposo3=0,Yposo4=0,Yposo5=0,Yposo6=0,Yposo7=0,Yposo8=0,Yposo9=0,Yposo10=0,Yposo11=0,Yposo12=0", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(VB.Right$(Appl.SerialNo, 5), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.59"
        Exit Sub
xeris: 'xeiristis sfalmatwn
        If Err.Number <> -2147217900 Then
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        On Error GoTo 0
    End Sub
    Private Sub Conv563()
        Dim Erg As New ADODB.Recordset
        On Error GoTo xeris
        Erg.Open("Select Ccode,Ecode,EhmGenDt,EypalOrom From Ergaz", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Erg.RecordCount > 0 Then
            Erg.MoveFirst()
            Do
                ' This is the same selection as in Conv556, but it writes Emee=0. It clears the
                ' flag for exactly the rows that Conv556 set.
                If (Val(Mid$(Erg.Fields(2).Value, 3, 2)) >= 1 And Val(Mid$(Erg.Fields(2).Value, 5, 4)) + 25 = 2019 Or Val(Mid$(Erg.Fields(2).Value, 5, 4)) + 25 > 2019) And Erg.Fields(3).Value <= 2 Then
                    MisCon.Execute("Update Ergaz Set Emee=0 Where Ccode='" & Replace(Erg.Fields(0).Value & "", "'", "''") & "' And Ecode='" & Replace(Erg.Fields(1).Value & "", "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
                End If
                Erg.MoveNext()
            Loop Until Erg.EOF
        End If
        Erg.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(VB.Right$(Appl.SerialNo, 5), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        Appl.PrgVer = "5.64"
        Erg = Nothing
        Exit Sub
xeris: 'xeiristis sfalmatwn
        If Err.Number <> -2147217900 Then
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        On Error GoTo 0
    End Sub
    Private Sub Conv564()
        Dim Kin, Pit As New ADODB.Recordset
        On Error GoTo xeris
        If Appl.AccSql = 0 Then
            ' Xhmer is widened to 93 characters before the padding below, so the longer values
            ' fit.
            MisCon.Execute("ALTER TABLE KinsHmer Alter COLUMN Xhmer text(93)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE KinsHmer Add COLUMN Xmo long", , ADODB.CommandTypeEnum.adCmdText)
        Else
            MisCon.Execute("ALTER TABLE KinsHmer Alter COLUMN Xhmer char(93)", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("ALTER TABLE KinsHmer Add Xmo int", , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Appending 62 spaces lengthens each Xhmer value. For example, a 31-character value
        ' becomes 93 characters, which fills the widened column exactly.
        MisCon.Execute("Update KinsHmer Set Xmo=0,Xhmer=Xhmer+'" & Space(62) & "'", , ADODB.CommandTypeEnum.adCmdText)
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Replace(VB.Right$(Appl.SerialNo, 5), "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
        ' PrgVer moves to 5.65 after this step, so Conv564 is the last step in this group.
        Appl.PrgVer = "5.65"
        Kin = Nothing : Pit = Nothing
        Exit Sub
xeris: 'xeiristis sfalmatwn
        If Err.Number <> -2147217900 Then
            MsgBox(CStr(Err.Number) & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Resume Next
        End If
        Resume Next
        On Error GoTo 0
    End Sub
End Module
