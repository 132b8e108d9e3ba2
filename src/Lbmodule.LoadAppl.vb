' Loads and saves the program's binary settings files, enforces the usage and demo limits, opens
' the shared database connection, and builds the code-table layouts and their selection menu.
' LoadAppl fills the Appl structure from Appl.Bt at fixed byte offsets and writes part of it back.
' SaveParam writes Param to Param.Bt. Both use file number 1, which must be free when either is
' called. GetCode and AddUsed work on the usage counters in Appl, so LoadAppl must have run first.
' Connect opens MisCon, which Demo and Disconnect rely on, and InitCodes fills Codes, which
' SelCode lists in a popup.
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports ADODB

Partial Module Lbmodule

	Public Sub SaveParam()
		On Error GoTo AccessError
		' Writes the Param arrays back to back. Each offset is the sum of the byte sizes of the
		' arrays before it, plus one. For example, with 16 colors of 4 bytes each, PassWrd starts
		' at byte 65.
		FileOpen(1, My.Application.Info.DirectoryPath & "\Param.Bt", OpenMode.Binary, OpenAccess.Write, OpenShare.Shared)
		FilePut(1, Param.Colors, 1)
		' PassWrd is written as a fixed-length string array, so its bytes match the size used in
		' the offsets of the later fields.
		FilePut(1, Param.PassWrd, Param.Colors.Length * Len(Param.Colors(0)) + 1, False, True)
		FilePut(1, Param.MnuJobs, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + 1)
		FilePut(1, Param.KinUpd, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + 1)
		FilePut(1, Param.Filler, Param.Colors.Length * Len(Param.Colors(0)) + Param.PassWrd.Length * Len(Param.PassWrd(0)) + Param.MnuJobs.Length * Len(Param.MnuJobs(0, 0)) + Param.KinUpd.Length * Len(Param.KinUpd(0)) + 1)
		GoTo AccessExit
' On any error, Resume Next skips the failing FilePut and carries on. The routine therefore always
' reaches FileClose and never reports failure to the caller.
AccessError: 
		Resume Next
AccessExit:
		FileClose(1)
	End Sub
    ''' <summary>
    ''' With RdPar True, reads Appl.Bt into Appl. Otherwise writes the runtime fields back. Returns
    ''' False only through the error handler, which shows an ErrMess code first.
    ''' </summary>
    Public Function LoadAppl(ByVal RdPar As Boolean, Optional ByRef Init As Boolean = False) As Boolean
        If RdPar Then
            With Appl
                .Initialize()
                For I = 0 To 12
                    ' Strings are preset to their record widths because a binary FileGet into a
                    ' string reads as many characters as the string already holds. An empty string
                    ' would read nothing and shift the meaning of the bytes.
                    .MnuToolTip(I) = Space(30)
                Next
                .SerialNo = Space(11)
                .PrgVer = Space(4)
                .IpAddr1 = Space(15)
                .IpAddr2 = Space(15)
                .SqlUser = Space(12)
                .SqlPass = Space(12)
                .SqlPath = Space(40)
            End With
        End If
        LoadAppl = True
        On Error GoTo Open_Err
        ' Binary mode creates a missing file, so a missing Appl.Bt shows up here as length 0.
        FileOpen(1, My.Application.Info.DirectoryPath & "\Appl.Bt", OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.Shared)
        If LOF(1) = 0 Then
            ' Raises "File not found" (53) on purpose, so an empty file takes the same ErrMess(1)
            ' path as a missing one. In write mode an empty file is left untouched and the result
            ' stays True.
            If RdPar Then Error 53
            GoTo Open_Exit
        End If
        If Not RdPar And Init Then
            ' Init clears the usage counter before it is stored at offset 18 below.
            Appl.PrgUsed = 0
            Appl.RunCod = False
        End If
        If RdPar Then
            With Appl
                ' Fixed layout, 1-based byte positions: SerialNo occupies bytes 1–11, PrgVer
                ' 28–31, IpAddr1 36–50, SqlUser 51–62, SqlPass 63–74, SqlPath 79–118 and IpAddr2
                ' 119–133. The 13 tooltips of 30 characters fill bytes 139–528, and MnuIndex ends
                ' at 554.
                FileGet(1, .SerialNo, 1, True)
                FileGet(1, .Demo, 12)
                FileGet(1, .Multi, 14)
                FileGet(1, .RunCod, 16)
                FileGet(1, .PrgUsed, 18)
                FileGet(1, .LastDate, 20)
                FileGet(1, .PrgVer, 28, True)
                FileGet(1, .UseNo, 32)
                FileGet(1, .UseFree, 33)
                FileGet(1, .AccSql, 35)
                FileGet(1, .IpAddr1, 36, True)
                FileGet(1, .SqlUser, 51, True)
                FileGet(1, .SqlPass, 63, True)
                FileGet(1, .Oikodom, 75)
                FileGet(1, .Kyliom, 77)
                FileGet(1, .SqlPath, 79, True)
                FileGet(1, .IpAddr2, 119, True)
                FileGet(1, .Quanetia, 134)
                FileGet(1, .Roloi, 136)
                FileGet(1, .QuanetiaNo, 138)
                FileGet(1, .MnuToolTip, 139, False, True)
                FileGet(1, .MnuIndex, 529)
                FileGet(1, .InterEnable, 555)
                'To pedio avto mpike stis 12/2/2008 einai allagi stin struct LbMaster kai antistoixa sto Appl.bt
                If LOF(1) = 74 Then .Oikodom = False : .Kyliom = False
                If LOF(1) = 78 Then .SqlPath = New String(CChar(" "), 40)
                If LOF(1) = 118 Then .IpAddr2 = New String(CChar(" "), 15)
                If LOF(1) = 133 Then .Quanetia = False
                If LOF(1) = 135 Then .Roloi = False
                If LOF(1) = 137 Then .QuanetiaNo = 0
                ' A 138-byte file stops before the tooltip block, so all 13 tooltips are blanked
                ' to 30 spaces and all indexes are zeroed.
                If LOF(1) = 138 Then
                    For I = 0 To 12
                        .MnuToolTip(I) = New String(CChar(" "), 30)
                        .MnuIndex(I) = 0
                    Next
                End If
                If LOF(1) = 555 Then .InterEnable = 1
            End With
        Else
            ' Write mode stores only these fields. Serial, demo, multi-user, AccSql and the flag
            ' fields keep whatever bytes the file already holds.
            FilePut(1, Appl.PrgUsed, 18)
            FilePut(1, Appl.LastDate, 20)
            FilePut(1, Appl.PrgVer, 28, True)
            FilePut(1, Appl.UseNo, 32)
            FilePut(1, Appl.IpAddr1, 36, True)
            FilePut(1, Appl.SqlUser, 51, True)
            FilePut(1, Appl.SqlPass, 63, True)
            FilePut(1, Appl.SqlPath, 79, True)
            FilePut(1, Appl.IpAddr2, 119, True)
            FilePut(1, Appl.MnuToolTip, 139, False, True)
            FilePut(1, Appl.MnuIndex, 529)
            FilePut(1, Appl.InterEnable, 555)
        End If
        GoTo Open_Exit
Open_Err: 
        LoadAppl = False
        ' Error 53 is "File not found" and 55 is "File already open", which covers file number 1
        ' still being held elsewhere.
        Select Case Err.Number
            Case 53
                Call ErrMess(1, "", "", 0)
            Case 55
                Call ErrMess(2, "", "", 0)
            Case Else
                Call ErrMess(3, "", "", 0)
        End Select
Open_Exit:
        On Error GoTo 0
        FileClose(1)
    End Function
''' <summary>
''' Needs MisCon open. In demo mode, more than 40 rows in Kins shows ErrMess(4) and returns False.
''' Outside demo mode it returns True without querying.
''' </summary>
Public Function Demo() As Boolean
	Dim Ok As Boolean
	Dim RdKins As New ADODB.Recordset
    Ok = True
    If Appl.Demo Then
        RdKins.Open("Select Count(*) From Kins", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Appl.Demo And RdKins.Fields(0).Value > 40 Then
            Call ErrMess(4, "", "", 0)
            Ok = False
        End If
        RdKins.Close()
    End If
    RdKins = Nothing

	Demo = Ok
End Function
Public Function OpenMulti() As Boolean
	On Error GoTo MultErr
	OpenMulti = True
	' MultOpened makes repeated calls return True without reopening anything.
	If MultOpened Then Exit Function
	' With Multi off, Mult.Bt is opened with a read lock as file 99 and left open. A second copy
	' trying the same open fails, shows ErrMess(32) and returns False. With Multi on, nothing is
	' opened.
	If Not Appl.Multi Then FileOpen(99, My.Application.Info.DirectoryPath & "\Mult.Bt", OpenMode.Binary, OpenAccess.Read, OpenShare.LockRead)
	MultOpened = True
	GoTo MultExit
	
MultErr: 
	Call ErrMess(32, "", "", 0)
	OpenMulti = False
	
MultExit: 
	On Error GoTo 0
End Function
Public Function GetCode(Optional ByVal Check As Boolean = False) As Boolean
	GetCode = False
    ' Returns False in demo mode and from 15 July through the end of August. In those cases the
    ' counters are not checked at all.
    If Appl.Demo Or (VB.Month(Now) = 7 And VB.Day(Now) >= 15) Or VB.Month(Now) = 8 Then
    ElseIf Not Appl.RunCod And Appl.PrgUsed > Appl.UseFree And Appl.PrgUsed <= Appl.UseFree + Appl.UseNo And Check Then 
        MsgBox("Το πρόγραμμα θα τρέξει ακόμη " & Trim(CStr(Appl.UseFree + Appl.UseNo - Appl.PrgUsed)) & " φορές χωρίς ανανέωση κωδικού.", MsgBoxStyle.Information, "Κωδικός Ασφαλείας Προγράμματος")
    Else
        ' True once PrgUsed passes UseFree + UseNo (36 in the example), or whenever RunCod is set.
        ' Inside the grace band with Check False, the result is False.
        GetCode = Appl.PrgUsed > Appl.UseFree + Appl.UseNo Or Appl.RunCod
    End If
End Function
''' <summary>
''' Counts at most one use per calendar day. Because LastDate and today are compared as ddMMyyyy
''' strings, the time of day is ignored. Demo mode and the same summer window add nothing.
''' </summary>
Public Sub AddUsed()
    If (VB.Month(Now) = 7 And VB.Day(Now) >= 15) Or VB.Month(Now) = 8 Then Exit Sub
    If Not Appl.Demo And Format(Appl.LastDate, "ddMMyyyy") <> Format(Now, "ddMMyyyy") Then
        Appl.PrgUsed = Appl.PrgUsed + 1
        Appl.LastDate = Now
    End If
End Sub
Public Function Connect() As Boolean
	Dim RdbMaster As New ADODB.Recordset 
	Dim Exist As Integer
	
	On Error GoTo SQL_Err
	Connect = True
    ' A CommandTimeout of 0 makes ADO wait without limit. The client cursor gives RecordCount a
    ' real row count for the existence check below.
    MisCon.CommandTimeout = 0
    MisCon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
    ' AccSql 0 opens the Access file MisAna.mdb in the program folder through ODBC, and 1 opens
    ' SQL Server. Any other value opens nothing and still returns True.
    Select Case Appl.AccSql
			Case 0
            MisCon.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\MisAna.mdb;" & "Driver={Driver do Microsoft Access (*.mdb)};" & "DriverId=25;"
            MisCon.Open("")
			Case 1
                ' The server name is IpAddr1 and IpAddr2 trimmed and joined. The first connection
                ' goes to master only to check whether MisAna exists.
                MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";" & "driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";" & "database=master;"
                MisCon.Open("")
                RdbMaster.Open("Select [name] From [dbo].[sysdatabases] Where [name] = 'MisAna'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                Exist = RdbMaster.RecordCount
                RdbMaster.Close()
                If Exist <= 0 Then
                    If MsgBox("Η βάση δεδομένων δεν υπάρχει στον server." & vbCrLf & "Θέλετε να δημιουργηθει;", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question, "Δημιουργία Βάσης Δεδομένων") = MsgBoxResult.Yes Then
                        MisCon.Execute("CREATE DATABASE [MisAna] COLLATE Greek_CI_AS", , ADODB.CommandTypeEnum.adCmdText)
                    End If
                End If
                ' The connection is reopened on MisAna. If the user declined to create it, this
                ' open fails and control passes to the handler below.
                MisCon.Close()
                MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";" & "driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";" & "database=MisAna;"
                MisCon.Open("")
                ' Sets the session to read date literals as day/month/year.
                MisCon.Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)
                ' RdbmsObj is shown only when the database was just found missing, after the
                ' reconnect.
                If Exist <= 0 Then RdbmsObj.ShowDialog()
		End Select
		GoTo ConnectExit

SQL_Err: 
		' A password error on the Access file retries the same statement once with Lstr as the
		' database password.
		If (InStr(1, Err.Description, "password") <> 0 Or InStr(1, Err.Description, "πρόσβασης") <> 0) And Appl.AccSql = 0 And InStr(1, MisCon.ConnectionString, "pwd=") = 0 Then 'Bad Password of MisAna base set by user
            MisCon.ConnectionString = "pwd=" & Lstr & ";" & "DBQ=" & My.Application.Info.DirectoryPath & "\MisAna.mdb;" & "Driver={Driver do Microsoft Access (*.mdb)};" & "DriverId=25;"
            Resume
        End If
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		' For SQL Server the settings dialog is shown. If ContCon comes back True, the connect is
		' retried against the database that failed, and otherwise the program ends.
		If Appl.AccSql Then 'If Sql
			MasterCode = True
			SqlParam.ShowDialog()
			SqlParam.Close()
			MasterCode = False
            If ContCon Then
                ' The retry keeps the failed target: MisAna if the failing string named it,
                ' otherwise master.
                MisCon.ConnectionString = "uid=" & Trim(Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";" & "driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";" & "database=" & IIf(InStr(1, MisCon.ConnectionString, "database=MisAna;") <> 0, "MisAna", "master") & ";"
                Resume
            End If
			End
		Else
			' For Access, the failure is reported once and the caller gets False.
			Connect = False
		End If
		
ConnectExit: 
		On Error GoTo 0
		RdbMaster = Nothing
	End Function
	Public Sub Disconnect()
        MisCon.Close()
	End Sub
	Public Sub InitCodes()
		' Twelve table definitions, each with up to 14 fields. Every slot is cleared first, so
		' unused fields read as start 0 and length 0.
		For I = 0 To 11
            Codes(I).Initialize()
        Next
        CodeSelected = -1
		For I = 0 To 11
            Codes(I).Ctitle = ""
            Codes(I).Ltitle = ""
			For J = 0 To 13
                Codes(I).FldStart(J) = 0
                Codes(I).FldLen(J) = 0
                Codes(I).FldType(J) = 0
                Codes(I).FldDec(J) = 0
			Next 
		Next 

		'Περιγραφές Εξόδων.MDB

		'Περιγραφή
		Codes(0).Ctitle = ""
        Codes(0).Ltitle = "Περιγραφή"
        Codes(0).FldStart(0) = 1
        Codes(0).FldLen(0) = 20
        Codes(0).FldType(0) = 1
        Codes(0).FldDec(0) = 0

		
		Codes(1).Ctitle = "Ειδικότητες"
        Codes(1).Ltitle = "Περιγραφή"
        Codes(1).FldStart(0) = 1
        ' A serial number ending in 51482 widens this description from 20 to 70 characters.
        Codes(1).FldLen(0) = 20 + IIf(Right(Appl.SerialNo, 5) = "51482", 50, 0)
        Codes(1).FldType(0) = 1
        Codes(1).FldDec(0) = 0

		
		'Χαρακτηριστικά Εργαζόμενων.MDB

		'Περιγραφή
		Codes(2).Ctitle = "Κατηγορίες Εργαζομένων"
        Codes(2).Ltitle = "Περιγραφή"
        Codes(2).FldStart(0) = 1
        Codes(2).FldLen(0) = 20
        Codes(2).FldType(0) = 1
        Codes(2).FldDec(0) = 0

		
		'ΕΦΚΑ.MDB
		
		'Περιγραφή
		Codes(3).Ctitle = ""
        Codes(3).Ltitle = "Περιγραφή"
        Codes(3).FldStart(0) = 1
        Codes(3).FldLen(0) = 20
        Codes(3).FldType(0) = 1
        Codes(3).FldDec(0) = 0

		
		'Οργανισμοί.MDB

		'Φορέα
		Codes(4).Ctitle = "Οργανισμοί Επιδότησης"
        ' FldStart values are 1-based column positions, and Ltitle is a header laid out to line up
        ' over them. For this entry, the description takes columns 1–15, the flags take 17, 19, 21
        ' and 23, two groups of four 3-wide numbers start at 25 and 49, and the 6-wide Plafon
        ' starts at 65.
        Codes(4).Ltitle = "Περιγραφή       ΕπΣ Π Δ|   |   |   |   |Εργ/των|   |   |   |   |Πλαφόν"
		'Descrip
        Codes(4).FldStart(0) = 1
        Codes(4).FldLen(0) = 15
        Codes(4).FldType(0) = 1
        Codes(4).FldDec(0) = 0

		'KinPer
        Codes(4).FldStart(1) = 17
        Codes(4).FldLen(1) = 1
        Codes(4).FldType(1) = 3
        Codes(4).FldDec(1) = 0

		'DikPer
        Codes(4).FldStart(2) = 19
        Codes(4).FldLen(2) = 1
        Codes(4).FldType(2) = 2
        Codes(4).FldDec(2) = 0

		'Proini
        Codes(4).FldStart(3) = 21
        Codes(4).FldLen(3) = 1
        Codes(4).FldType(3) = 3
        Codes(4).FldDec(3) = 0

		'Ypergol
		For I = 0 To 3
            ' Columns 25, 29, 33 and 37, each 3 wide with one separator.
            Codes(4).FldStart(I + 4) = 25 + I * 4
            Codes(4).FldLen(I + 4) = 3
            Codes(4).FldType(I + 4) = 2
            Codes(4).FldDec(I + 4) = 0
		Next 

		For I = 0 To 3
            ' Columns 49, 53, 57 and 61, the second group under the Ltitle header.
            Codes(4).FldStart(I + 8) = 49 + I * 4
            Codes(4).FldLen(I + 8) = 3
            Codes(4).FldType(I + 8) = 2
            Codes(4).FldDec(I + 8) = 0
        Next

        'Plafon
        Codes(4).FldStart(12) = 65
        Codes(4).FldLen(12) = 6
        Codes(4).FldType(12) = 2
        Codes(4).FldDec(12) = 0

        'EpsKep
        Codes(4).FldStart(13) = 23
        Codes(4).FldLen(13) = 1
        Codes(4).FldType(13) = 3
        Codes(4).FldDec(13) = 0

        'KedToPr.MDB

        'Περιγραφή
        Codes(5).Ctitle = "Κέντρα Κόστους"
        Codes(5).Ltitle = "Περιγραφή"
        Codes(5).FldStart(0) = 1
        Codes(5).FldLen(0) = 20
        Codes(5).FldType(0) = 1
        Codes(5).FldDec(0) = 0


        'Aposimioseis.MDB

        'Aposimioseis Ypallilon
        'Από Μήνες
        Codes(6).Ctitle = "Αποζημίωση Υπαλλήλων"
        Codes(6).Ltitle = "Από Μήνες"
        Codes(6).FldStart(0) = 1
        Codes(6).FldLen(0) = 3
        Codes(6).FldType(0) = 2
        Codes(6).FldDec(0) = 0
        'Εως Μήνες
        Codes(6).FldStart(1) = 5
        Codes(6).FldLen(1) = 3
        Codes(6).FldType(1) = 2
        Codes(6).FldDec(1) = 0

        'AposimiosisE.MDB
        'Aposimiosi Ergaton
        'Από Ημ/σθια
        Codes(7).Ctitle = "Αποζημίωση Εργατών"
        Codes(7).Ltitle = "Από Ημ/σθια"
        Codes(7).FldStart(0) = 1
        Codes(7).FldLen(0) = 3
        Codes(7).FldType(0) = 2
        Codes(7).FldDec(0) = 0
        'Εως Ημ/σθια
        Codes(7).FldStart(1) = 5
        Codes(7).FldLen(1) = 3
        Codes(7).FldType(1) = 2
        Codes(7).FldDec(1) = 0

        'Elefth.MDB
        'Epagg/mata eleutheron epaggelmation
        'TITLE
        ' ## Κωδικός Επαγγέλματος        Χαρακτηριστικό
        'END TITLE

        Codes(8).Ctitle = "Επαγγ/τα Ελευθερων Επαγγ/τιών"
        Codes(8).Ltitle = "Περιγραφή            Χαρ/Ογα"

        'eidos

        Codes(8).FldStart(0) = 1
        Codes(8).FldLen(0) = 20
        Codes(8).FldType(0) = 1
        Codes(8).FldDec(0) = 0

        'xarak
        Codes(8).FldStart(1) = 22
        Codes(8).FldLen(1) = 1
        Codes(8).FldType(1) = 3
        Codes(8).FldDec(1) = 0


        'trapez.MDB

        'trapeza
        Codes(9).Ctitle = "Τράπεζες"
        Codes(9).Ltitle = "Περιγραφή"
        Codes(9).FldStart(0) = 1
        Codes(9).FldLen(0) = 20
        Codes(9).FldType(0) = 1
        Codes(9).FldDec(0) = 0

        'Taefap.MDB

        'Tameio
        'Eidos

        Codes(10).Ctitle = "Είδος Ταμείου"
        Codes(10).Ltitle = "Περιγραφή"
        Codes(10).FldStart(0) = 1
        Codes(10).FldLen(0) = 10
        Codes(10).FldType(0) = 1
        Codes(10).FldDec(0) = 0

        'Ships.MDB

        'Ships
        'Ονομα
        Codes(11).Ctitle = "Πλοία"
        ' The four ship fields sit side by side at columns 1, 22, 33 and 42, with one gap between
        ' them.
        Codes(11).Ltitle = "Ονομα Πλοίου         ΙΜΟ        Αρ.Νηολ. Λιμενική Αρχή"
        Codes(11).FldStart(0) = 1
        Codes(11).FldLen(0) = 20
        Codes(11).FldType(0) = 1
        Codes(11).FldDec(0) = 0
        'ΙΜΟ
        Codes(11).FldStart(1) = 22
        Codes(11).FldLen(1) = 10
        Codes(11).FldType(1) = 1
        Codes(11).FldDec(1) = 0

        'Aριθ Νηολογιου
        Codes(11).FldStart(2) = 33
        Codes(11).FldLen(2) = 8
        Codes(11).FldType(2) = 1
        Codes(11).FldDec(2) = 0

        'Λιμενική Αρχική
        Codes(11).FldStart(3) = 42
        Codes(11).FldLen(3) = 20
        Codes(11).FldType(3) = 1
        Codes(11).FldDec(3) = 0

    End Sub
    Public Sub SelCode()
        Dim PopCount As Byte
        ' PopStr is a pipe-separated list of the titled entries followed by an exit entry. LbPopUp
        ' returns the choice in PopSelected, where 0 gives no selection.
        PopStr = ""
        PopCount = 0
        For I = 0 To 11
            If Codes(I).Ctitle <> "" Then
                PopStr &= Codes(I).Ctitle & "|"
                PopCount += 1
            End If
        Next
        PopStr &= "Έξοδος|"

        LbPopUp.ShowDialog()
        If PopSelected <> 0 Then
            ' Shifts the returned position by one, then by one more from 4 upward, and shifts
            ' PopCount the same way so the exit test still lines up. For example, 3 becomes 5.
            ' With ten titled entries, the exit entry returned as 11 becomes 13 while PopCount
            ' becomes 12, so CodeSelected is -1.
            PopSelected += 1
            PopCount += 1
            If PopSelected >= 4 Then
                PopSelected += 1
                PopCount += 1
            End If
            CodeSelected = PopSelected
            If PopSelected = PopCount + 1 Then CodeSelected = -1
        Else
            CodeSelected = -1
        End If
    End Sub
    Public Function Hmera(ByRef Wdate As Date) As String
        ' Monday is set as the first day, so Weekday returns 1 for Monday through 7 for Sunday.
        ' Each case returns the Greek name of that day.
        Select Case VB.Weekday(Wdate, FirstDayOfWeek.Monday)
            Case 1
                Hmera = "Δευτέρα"
            Case 2
                Hmera = "Τρίτη"
            Case 3
                Hmera = "Τετάρτη"
            Case 4
                Hmera = "Πέμπτη"
            Case 5
                Hmera = "Παρασκευή"
            Case 6
                Hmera = "Σάββατο"
            Case 7
                Hmera = "Κυριακή"
        End Select
    End Function
    Public Function Mhnas(ByRef Wdate As Date) As String
        ' Returns the Greek month name for months 1 to 12, most of them with a trailing space.
        Select Case VB.Month(Wdate)
            Case 1
                Mhnas = "Ιανουάριος "
            Case 2
                Mhnas = "Φεβρουάριος "
            Case 3
                Mhnas = "Μάρτιος"
            Case 4
                Mhnas = "Απρίλιος "
            Case 5
                Mhnas = "Μάιος "
            Case 6
                Mhnas = "Ιούνιος "
            Case 7
                Mhnas = "Ιούλιος "
            Case 8
                Mhnas = "Αύγουστος "
            Case 9
                Mhnas = "Σεπτέμβριος "
            Case 10
                Mhnas = "Οκτώβριος "
            Case 11
                Mhnas = "Νοέμβριος "
            Case 12
                Mhnas = "Δεκέμβριος "
        End Select
    End Function
End Module
