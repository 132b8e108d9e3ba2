' Holds database conversion steps that each change the schema or seed data through MisCon, then
' set GenParam's DbVer to 7.94 and PrSerNo to the last five characters of Appl.SerialNo, and move
' Appl.PrgVer to the next program version. Three of the steps look up each Tam code's latest
' TamIst year, find its last month, and insert or adjust a January 2021 row for that code. Every
' step handles errors the same way. Error -2147217900 resumes at the next statement. Any other
' error shows a message and, except in Conv692, jumps past the version update.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Partial Module ConvMis
    ''' <summary>
    ''' Adds Emoto and Eown to Ergaz, using the type names each engine accepts (the Access syntax
    ''' when Appl.AccSql is 0), and fills every existing row. It then gives each Tam code whose
    ''' Tpaket is listed in IkaPak.FullPak a January 2021 TamIst row.
    ''' </summary>
    Private Sub Conv690() 'Προσθήκη πεδίου Eown στον Ergaz
        Dim MyRec As New Recordset
        Dim TamRec As New Recordset
        On Error GoTo ErrExit
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ADD COLUMN Emoto text(7),Eown byte")
        Else
            MisCon.Execute("ALTER TABLE Ergaz ADD Emoto char(7),Eown tinyint")
        End If
        ' Runs after the ALTER even when the ALTER raised the resumed error code, so every row
        ' still gets an empty Emoto and an Eown of 1.
        MisCon.Execute("Update Ergaz Set Emoto='',Eown=1")
        ' Returns one row per Icode with its highest Ietos, counting only TamIst rows whose Tam
        ' record has a Tpaket listed in IkaPak.
        MyRec.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket In (Select FullPak From Ikapak) Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If MyRec.RecordCount > 0 Then
            MyRec.MoveFirst()
            Do
                ' Loads every month of that code's latest year in Imonth order, so MoveLast below
                ' lands on the latest month; quotes in Icode are doubled for the SQL literal.
                TamRec.Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(MyRec.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(MyRec.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If TamRec.RecordCount > 0 Then
                    TamRec.MoveLast()
                    ' The insert runs unless the latest row is already January 2021, so a rerun
                    ' adds no second January 2021 row.
                    If Not (TamRec.Fields(1).Value = 2021 And TamRec.Fields(2).Value = 1) Then 'Εγγραφή για Ιανουάριο 2021 (αρχικά υπόλοιπα)
                        ' The new row copies columns 3 to 18 of the latest row by position, so
                        ' TamIst.* must list Ieisf1 through Aposost2 in the insert's order right
                        ' after Icode, Ietos and Imonth. The two posost pairs are reduced by 12100
                        ' and 17900; for example, an Iposost1 of 20000 becomes 7900.
                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(TamRec.Fields(0).Value & "", "'", "''") & "',2021,1," & CStr(TamRec.Fields(3).Value) & "," & CStr(TamRec.Fields(4).Value) & "," & CStr(TamRec.Fields(5).Value) & "," & CStr(TamRec.Fields(6).Value) & "," & CStr(TamRec.Fields(7).Value) & "," & CStr(TamRec.Fields(8).Value) & "," & CStr(TamRec.Fields(9).Value - 12100) & "," & CStr(TamRec.Fields(10).Value - 17900) & "," & CStr(TamRec.Fields(11).Value) & "," & CStr(TamRec.Fields(12).Value) & "," & CStr(TamRec.Fields(13).Value) & "," & CStr(TamRec.Fields(14).Value) & "," & CStr(TamRec.Fields(15).Value) & "," & CStr(TamRec.Fields(16).Value) & "," & CStr(TamRec.Fields(17).Value - 12100) & "," & CStr(TamRec.Fields(18).Value - 17900) & ")")
                    End If
                End If
                TamRec.Close()
                MyRec.MoveNext()
            Loop Until MyRec.EOF
        End If
        MyRec.Close()
        ' Reached only when no unresumed error occurred. DbVer stays 7.94 across all these steps
        ' while PrgVer advances.
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "6.91"
        GoTo endy
ErrExit:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            ' After the message the recordsets are closed and control falls through to endy, so
            ' the version update is skipped.
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            If TamRec.State = ObjectStateEnum.adStateOpen Then TamRec.Close()
            If MyRec.State = ObjectStateEnum.adStateOpen Then MyRec.Close()
        End If
endy:
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Adds Cadia20 to Company and sets it to 0 on every row.
    ''' </summary>
    Private Sub Conv692() 'Προσθήκη πεδίου Cadia20 στο Company
        On Error GoTo ErrExit
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Company ADD COLUMN Cadia20 byte")
        Else
            MisCon.Execute("ALTER TABLE Company ADD Cadia20 tinyint")
        End If
        MisCon.Execute("Update Company Set Cadia20=0")
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "6.93"
        GoTo endy
ErrExit:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            ' Unlike the other steps, any error resumes at the next statement, so GenParam and
            ' PrgVer are updated even after a failure.
            Resume Next
        End If
endy:
        On Error GoTo 0
    End Sub
    Private Sub Conv702() 'Μεταβίβαση αρχικών υπολοίπων για τον ΟΛΚ
        Dim MyRec As New Recordset
        Dim TamRec As New Recordset
        On Error GoTo ErrExit
        ' Uses the same latest-year query as Conv690, but limited to Tam codes whose Tpaket is
        ' '781'.
        MyRec.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket='781' Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If MyRec.RecordCount > 0 Then
            MyRec.MoveFirst()
            Do
                TamRec.Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(MyRec.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(MyRec.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If TamRec.RecordCount > 0 Then
                    TamRec.MoveLast()
                    If Not (TamRec.Fields(1).Value = 2021 And TamRec.Fields(2).Value = 1) Then 'Εγγραφή για Ιανουάριο 2021 (αρχικά υπόλοιπα)
                        ' Copies columns 3 to 8 and 11 to 16 by position. Both posost pairs get
                        ' the fixed values 175700 and 582140 instead of values derived from the
                        ' latest row.
                        MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) Values ('" & Replace(TamRec.Fields(0).Value & "", "'", "''") & "',2021,1," & CStr(TamRec.Fields(3).Value) & "," & CStr(TamRec.Fields(4).Value) & "," & CStr(TamRec.Fields(5).Value) & "," & CStr(TamRec.Fields(6).Value) & "," & CStr(TamRec.Fields(7).Value) & "," & CStr(TamRec.Fields(8).Value) & "," & CStr(175700) & "," & CStr(582140) & "," & CStr(TamRec.Fields(11).Value) & "," & CStr(TamRec.Fields(12).Value) & "," & CStr(TamRec.Fields(13).Value) & "," & CStr(TamRec.Fields(14).Value) & "," & CStr(TamRec.Fields(15).Value) & "," & CStr(TamRec.Fields(16).Value) & "," & CStr(175700) & "," & CStr(582140) & ")")
                    End If
                End If
                TamRec.Close()
                MyRec.MoveNext()
            Loop Until MyRec.EOF
        End If
        MyRec.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "7.03"
        GoTo endy
ErrExit:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            If TamRec.State = ObjectStateEnum.adStateOpen Then TamRec.Close()
            If MyRec.State = ObjectStateEnum.adStateOpen Then MyRec.Close()
        End If
endy:
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Widens Ergaz.DkadEid to 12 characters and replaces IkaPak's contents with the IkaPak table
    ''' of Back.Mdb in the program's folder.
    ''' </summary>
    Private Sub Conv703() 'Μεταβίβαση των καταχωρήσεων του IkaPak στην NorneTo
        Dim BackCon As New Connection
        Dim BakRec As New Recordset
        On Error GoTo ErrExit
        If Appl.AccSql = 0 Then
            MisCon.Execute("ALTER TABLE Ergaz ALTER COLUMN DkadEid text(12)")
        Else
            MisCon.Execute("ALTER TABLE Ergaz ALTER COLUMN DkadEid char(12)")
        End If
        ' The delete runs before Back.Mdb is opened. An error while opening or reading it
        ' therefore leaves IkaPak holding only the rows copied so far.
        MisCon.Execute("Delete From IkaPak")
        With BackCon
            .CursorLocation = CursorLocationEnum.adUseClient
            ' A CommandTimeout of 0 lets ADO wait on a command without limit.
            .CommandTimeout = 0
            .ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\Back.Mdb;" & "Driver={Driver do Microsoft Access (*.mdb)};" & "DriverId=25;"
            .Open()
        End With
        BakRec.Open("Select * From IkaPak", BackCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If BakRec.RecordCount > 0 Then
            BakRec.MoveFirst()
            Do
                ' The first two columns of each backup row become FullPak and DecPak. A Null value
                ' becomes an empty string through the & concatenation.
                MisCon.Execute("Insert Into IkaPak (FullPak,DecPak) Values ('" & Replace(BakRec.Fields(0).Value & "", "'", "''") & "','" & Replace(BakRec.Fields(1).Value & "", "'", "''") & "')")
                BakRec.MoveNext()
            Loop Until BakRec.EOF
        End If
        BakRec.Close()
        BackCon.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "7.04"
        GoTo endy
ErrExit:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            If BakRec.State = ObjectStateEnum.adStateOpen Then BakRec.Close()
            If BackCon.State = ObjectStateEnum.adStateOpen Then BackCon.Close()
        End If
endy:
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Sets both Iposost2 and Aposost2 to 583640 on the January 2021 row of each Tpaket '781' code
    ''' whose latest row is that month. A row inserted by Conv702 with 582140 therefore rises by
    ''' 1500.
    ''' </summary>
    Private Sub Conv706() 'Διόρθωση "Ανεστάλησαν περίοδοι απασχόλησης ως προς τις εισφορές εργαζομένων"
        Dim MyRec As New Recordset
        Dim TamRec As New Recordset
        On Error GoTo ErrExit
        MyRec.Open("Select Icode,Max(Ietos) From Tamist Inner Join Tam On TamIst.Icode=Tam.Tcode Where Tpaket='781' Group By Icode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If MyRec.RecordCount > 0 Then
            MyRec.MoveFirst()
            Do
                TamRec.Open("Select TamIst.*,Tpaket From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(MyRec.Fields(0).Value & "", "'", "''") & "' And Ietos=" & CStr(MyRec.Fields(1).Value) & " Order By Icode,Ietos,Imonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If TamRec.RecordCount > 0 Then
                    TamRec.MoveLast()
                    ' This condition is the reverse of Conv702's: codes whose latest row is any
                    ' other month are left unchanged.
                    If TamRec.Fields(1).Value = 2021 And TamRec.Fields(2).Value = 1 Then 'Εγγραφή για Ιανουάριο 2021 (αρχικά υπόλοιπα)
                        ' Updates by key instead of through TamRec, because that recordset was
                        ' opened with adLockReadOnly.
                        MisCon.Execute("Update TamIst Set Iposost2=583640,Aposost2=583640 Where Icode='" & Replace(TamRec.Fields(0).Value & "", "'", "''") & "' And Ietos=2021 And Imonth=1")
                    End If
                End If
                TamRec.Close()
                MyRec.MoveNext()
            Loop Until MyRec.EOF
        End If
        MyRec.Close()
        MisCon.Execute("Update GenParam Set DbVer='7.94',PrSerNo='" & Right(Appl.SerialNo, 5) & "'")
        Appl.PrgVer = "7.07"
        GoTo endy
ErrExit:
        If Err.Number = -2147217900 Then
            Resume Next
        Else
            MsgBox(Err.Number & "/" & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            If TamRec.State = ObjectStateEnum.adStateOpen Then TamRec.Close()
            If MyRec.State = ObjectStateEnum.adStateOpen Then MyRec.Close()
        End If
endy:
        On Error GoTo 0
    End Sub
End Module
