''' <summary>
''' Backs up the program's database, packs it with Appl.Bt into a zip with the 7za tool, and uploads
''' the zip by FTP, showing progress on ProgBar. The "y" key or the first toolbar item runs
''' BackUpAna. BackUpAna takes the Access path or the SQL Server path depending on
''' Lbmodule.Appl.AccSql, rejects archives that are too small, then calls DetailedOpenFTPURL.
''' DetailedOpenFTPURL streams the file through WinINet handles that it opens and always closes.
''' BackupSql shares the MisCon connection with the rest of the program, so it must leave it open on
''' MisAna again. ErrorOut turns WinINet error codes into readable text.
''' </summary>
Public Class BackAna

    '  Constants
    Private Const INTERNET_OPEN_TYPE_PRECONFIG As Short = 0
    ''' <summary>
    ''' Binary mode keeps the zip's bytes unchanged on the way up.
    ''' </summary>
    Private Const INTERNET_FLAG_TRANSFER_BINARY = 2
    Private Const scUserAgent As String = "ViewFtp"
    Private Const GENERIC_WRITE As Int32 = &H40000000
    ''' <summary>
    ''' Used both as the FormatMessage flag and as the size of ErrorOut's fixed-length text buffer.
    ''' </summary>
    Private Const FORMAT_MESSAGE_FROM_HMODULE As Integer = 2048

    'API Declarations
    Private Declare Function InternetOpen Lib "wininet.dll" Alias "InternetOpenA" (ByVal sAgent As String, ByVal lAccessType As Integer, ByVal sProxyName As String, ByVal sProxyBypass As String, ByVal lFlags As Integer) As Integer
    Private Declare Function InternetCloseHandle Lib "wininet.dll" (ByVal hInet As Integer) As Short
    Private Declare Function FtpOpenFile Lib "wininet.dll" Alias "FtpOpenFileA" (ByVal hFile As Integer, ByVal StrUrl As String, ByVal fdwAcess As Integer, ByVal dwFlags As Integer, ByVal dwContext As Integer) As Integer
    Private Declare Function InternetConnect Lib "wininet.dll" Alias "InternetConnectA" (ByVal hInternetSession As Integer, ByVal sServerName As String, ByVal nServerPort As Short, ByVal sUsername As String, ByVal sPassword As String, ByVal lService As Integer, ByVal lFlags As Integer, ByVal lContext As Integer) As Integer
    Private Declare Function FtpPutFile Lib "wininet.dll" Alias "FtpPutFileA" (ByVal hFtpSession As Integer, ByVal lpszLocalFile As String, ByVal lpszRemoteFile As String, ByVal dwFlags As Integer, ByVal dwContext As Integer) As Boolean
    ''' <summary>
    ''' The buffer is declared as String with an ANSI entry point, so each character of the chunk
    ''' read from the zip is sent as one byte.
    ''' </summary>
    Private Declare Function InternetWriteFile Lib "wininet.dll" (ByVal hFile As Integer, ByVal sBuffer As String, ByVal lNumBytesToWrite As Integer, ByRef lNumberOfBytesWritten As Integer) As Short
    Private Declare Function InternetGetLastResponseInfo Lib "wininet.dll" Alias "InternetGetLastResponseInfoA" (ByRef lpdwError As Integer, ByVal lpszBuffer As String, ByRef lpdwBufferLength As Integer) As Boolean
    Private Declare Function FormatMessage Lib "kernel32" Alias "FormatMessageA" (ByVal dwFlags As Integer, ByVal lpSource As Integer, ByVal dwMessageId As Integer, ByVal dwLanguageId As Integer, ByVal lpBuffer As String, ByVal nSize As Integer, ByRef Arguments As Integer) As Integer
    Private Declare Function GetModuleHandle Lib "kernel32" Alias "GetModuleHandleA" (ByVal lpLibFileName As String) As Integer


    Private Sub BackAna_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Esc (27) closes the form; only lowercase "y" starts the backup.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = 27 Then Me.Dispose()
        If KeyAscii = Asc("y") Then Call BackUpAna()
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    ''' <summary>
    ''' Clicks on controls whose name starts with "Find" and on buttons are ignored; a click on any
    ''' other control brings the form to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ctl As Control
        ctl = sender
        If Strings.Left(sender.Name, 4) = "Find" Or TypeOf (sender) Is Button Then
        Else : Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Walks the tab order with GetNextControl until it returns Nothing, so every control reached
    ''' that way gets ForAll_Click attached.
    ''' </summary>
    Private Sub BackAna_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim li_CtlList As New List(Of Control)
        Dim tb As Control = Me.GetNextControl(Me, True)
        li_CtlList.Add(tb)
        While Not tb Is Nothing
            tb = Me.GetNextControl(tb, True)
            If Not tb Is Nothing Then
                li_CtlList.Add(tb)
            End If
        End While
        For Each t As Control In li_CtlList
            AddHandler t.Click, AddressOf ForAll_Click
        Next
        ' Centres the form in the main client area; for example, a client height of 800 and a form
        ' height of 400 give Top = 200.
        Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
        Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
        Call Lbmodule.FixColors(Me)

    End Sub
    Private Sub BackUpAna()
        ' Both toolbar items stay disabled while the backup runs, so it cannot be started twice or
        ' the form closed mid-run; each Exit Sub path turns them back on.
        Tools.Items(0).Enabled = False
        Tools.Items(1).Enabled = False
        ' The user must answer Yes to a confirmation; No restores the toolbar and stops.
        If MsgBox("Ζητήσατε φύλαξη των αρχείων του προγράμματος στους server της Welberex." & "To backup αυτό θα παραμείνει σε εμάς μέχρι να το ζητήσετε" & vbCrLf & "σε περίπτωση ανάγκης ή μέχρι να ζητήσετε την οριστική διαγραφή του." & vbCrLf & "ΠΡΟΣΟΣΗ !!! Η φύλαξη αυτή δεν πρέπει σε καμμία περίπτωση ναείναι το ΜΟΝΑΔΙΚΟ σας αντίγραφο ασφαλείας!!!. Για την δική σας ασφάλεια η εργασίας καταγράφει και τα στοιχεία του αιτούντος.", vbYesNo + vbCritical + vbQuestion, "ΠΡΟΣΟΧΗ") = vbNo Then
            Tools.Items(0).Enabled = True
            Tools.Items(1).Enabled = True
            Exit Sub
        End If
        ' Builds the remote name from the last 5 serial characters, "Acc" or "Sql", a two-digit
        ' month and the year. For a serial ending 12345, AccSql 0 and month 3, it becomes
        ' "/Ergasia/12345Acc03" followed by the year and ".Zip".
        Dim RemName As String = "/Ergasia/" & Strings.Right(Lbmodule.Appl.SerialNo, 5) & IIf(Lbmodule.Appl.AccSql = 0, "Acc", "Sql") & IIf(Month(Lbmodule.Sdate) <= 9, "0" & CStr(Month(Lbmodule.Sdate)), CStr(Month(Lbmodule.Sdate))) & CStr(Year(Lbmodule.Sdate)) & ".Zip"
        ' Same name as the remote file, but placed in the application folder.
        Dim CliName As String = My.Application.Info.DirectoryPath & "/" & Strings.Right(Lbmodule.Appl.SerialNo, 5) & IIf(Lbmodule.Appl.AccSql = 0, "Acc", "Sql") & IIf(Month(Lbmodule.Sdate) <= 9, "0" & CStr(Month(Lbmodule.Sdate)), CStr(Month(Lbmodule.Sdate))) & CStr(Year(Lbmodule.Sdate)) & ".Zip"
        Dim Ok As Short
        Dim Command_Renamed As String
        ' In the Access case the database is disconnected first so 7za can read MisAna.Mdb. If
        ' reconnecting afterwards fails, the program ends.
        If Lbmodule.Appl.AccSql = 0 Then
            Call Lbmodule.Disconnect()
            Command_Renamed = """" & My.Application.Info.DirectoryPath & "\7za"" a """ & CliName & """ """ & My.Application.Info.DirectoryPath & "/MisAna.Mdb"" """ & My.Application.Info.DirectoryPath & "/Appl.Bt"""
            ' Shell does not wait for 7za, so the message box that follows holds the flow until
            ' the user confirms the archiver window has closed.
            Shell(Command_Renamed, AppWinStyle.NormalFocus, False)
            MsgBox("Παρακαλώ περιμένετε μέχριxaxa να κλείσει το παράθυρο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            If Not Lbmodule.Connect() Then End
        Else
            ' In the SQL case BackupSql must first leave MisAna.Bak in the application folder; on
            ' failure the toolbar is restored and nothing is zipped.
            If BackupSql() = False Then
                Tools.Items(0).Enabled = True
                Tools.Items(1).Enabled = True
                Exit Sub
            End If
            Command_Renamed = """" & My.Application.Info.DirectoryPath & "\7za"" a """ & CliName & """ """ & My.Application.Info.DirectoryPath & "/MisAna.Bak"" """ & My.Application.Info.DirectoryPath & "/Appl.Bt"""
            Shell(Command_Renamed, AppWinStyle.NormalFocus, False)
            MsgBox("Παρακαλώ περιμένετε μέχρι να κλείσει το παράθυρο.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            ' The local .Bak is deleted once it is inside the zip.
            Kill(My.Application.Info.DirectoryPath & "\MisAna.Bak")
        End If
        ' An archive under 500000 bytes is treated as incomplete: error 106 is reported and the
        ' file is removed without upload.
        If FileLen(CliName) < 500000 Then
            Call Lbmodule.ErrMess(106, "", "", 0)
            Kill(CliName)
        Else
            ' Ok comes back as 0 only when the whole file was written.
            Call DetailedOpenFTPURL(RemName, CliName, Ok)
            If Ok = 0 Then
                MsgBox("Το Backup ειναι διαθέσιμο όποτε το χρειαστείτε.", MsgBoxStyle.Information, "Τελος αποστολής")
            Else
                MsgBox("Το backup δεν ολοκληρώθηκε. Δοκιμάστε ξανά και αν συνεχίσει το πρόβλημα μιλήστε μαζί μας", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            End If
            ' The local zip is deleted whether or not the upload succeeded.
            Kill(CliName)
            ' Records the request by loading a URL whose query carries the serial suffix, the
            ' local host name and the IP.
            WebView.LoadUrl("https://backup-vendor.example/sse/internet.php?" & "serial= " & Strings.Right(Lbmodule.Appl.SerialNo, 5) & " " & WinSock.LocalHostName & " " & WinSock.LocalIP & " - Ζήτησε φύλαξη backup στην Welberex")
        End If
        Tools.Items(0).Enabled = True
        Tools.Items(1).Enabled = True
    End Sub

    ''' <summary>
    ''' ComName is the server part of IpAddr1 &amp; IpAddr2, cut at the first backslash, so
    ''' "SRV\SQLEXPRESS" becomes "SRV". It is used to reach the server's C share for the backup
    ''' folder.
    ''' </summary>
    Friend Shared Function BackupSql() As Boolean
        On Error GoTo Breakdown
        Dim Error_number As Integer
        Dim ComName As String
        Dim ErMsg As String
        BackupSql = False
        ComName = Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2)
        If InStr(1, ComName, "\") Then
            ComName = Strings.Left(ComName, InStr(1, ComName, "\") - 1)
        End If
        If Dir("\\" & ComName & "\C\BackUp", FileAttribute.Directory) = "" Then
            If Error_number = 0 Then
                MkDir("\\" & ComName & "\C\BackUp")
            End If
        End If
        ' When reaching the share raised error 57, the handler recorded it and resumed, and a
        ' local C:\BackUp folder is used instead.
        If Error_number = 57 Then
            If Dir("C:\BackUp", FileAttribute.Directory) = "" Then
                MkDir("C:\BackUp")
            End If
        End If
        ' The connection is switched to master, where sp_addumpdevice and BACKUP DATABASE are run.
        MisCon.Close()
        MisCon.ConnectionString = "uid=" & Trim(Lbmodule.Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=master;"
        MisCon.Open()
        ' Registers logical device MisAnaBak at the server-side path. If it already exists, error
        ' -2147217900 is skipped by the handler, so later runs go on.
        MisCon.Execute("Exec sp_addumpdevice 'disk','MisAnaBak','C:\Backup\MisAna.Bak'", , ADODB.CommandTypeEnum.adCmdText)
        ' WITH INIT overwrites earlier backup sets in the file instead of appending to them.
        MisCon.Execute("Backup Database MisAna To MisAnaBak WITH INIT", , ADODB.CommandTypeEnum.adCmdText)
        ' The copy source follows the folder chosen above: the server share, or the local folder
        ' after error 57.
        If Error_number = 0 Then
            FileCopy("\\" & ComName & "\C\BackUp\MisAna.Bak", Trim(My.Application.Info.DirectoryPath & "\MisAna.Bak"))
        End If
        If Error_number = 57 Then
            FileCopy("C:\BackUp\MisAna.Bak", Trim(My.Application.Info.DirectoryPath & "\MisAna.Bak"))
        End If
        BackupSql = True
        GoTo Texo
Breakdown: 
        ' -2147217900 is ignored and 57 is remembered, both resuming at the next line. Any other
        ' error is shown and falls through to Texo with the result still False.
        Select Case Err.Number
            Case -2147217900
                Resume Next
            Case 57
                Error_number = Err.Number
                Resume Next
            Case Else
                ErMsg = Err.Description
                MsgBox(ErMsg, MsgBoxStyle.Critical)
        End Select
' Reached on success and on unhandled errors alike, so MisCon is always reopened on MisAna for the
' rest of the program.
Texo: 
        MisCon.Close()
        MisCon.ConnectionString = "uid=" & Trim(Lbmodule.Appl.SqlUser) & ";pwd=" & Trim(Appl.SqlPass) & ";driver={SQL Server};server=" & Trim(Appl.IpAddr1) & Trim(Appl.IpAddr2) & ";database=MisAna;"
        MisCon.Open()
        On Error GoTo 0
    End Function
    ''' <summary>
    ''' Ok starts at -1 and becomes 0 only after the loop writes every byte; every exit through
    ''' CloseIntStr releases the file and handles.
    ''' </summary>
    Private Sub DetailedOpenFTPURL(ByVal StrUrl As String, ByVal FileSend As String, ByRef Ok As Short)
        Dim hInternet, hFile, hSession As Integer
        Dim bRet As Boolean = True
        Dim Trans, tLen As Integer
        Dim Buffer As String
        Dim Write_AutoNumber As Integer
        On Error GoTo Erusa
        Ok = -1
        hInternet = InternetOpen(scUserAgent, INTERNET_OPEN_TYPE_PRECONFIG, vbNullString, vbNullString, 0)
        If hInternet = 0 Then
            If hFile Then InternetCloseHandle(hFile)
            Exit Sub
        End If
        ' Service 1 is FTP on port 21, with the user name and password read from the application
        ' settings.
        hSession = InternetConnect(hInternet, "203.0.113.10", 21, System.Configuration.ConfigurationManager.AppSettings("FtpUser"), System.Configuration.ConfigurationManager.AppSettings("FtpPassword"), 1, 0, 0)
        ' Failures are described through ErrorOut using the last DLL error, then cleanup runs.
        If hSession = 0 Then
            ErrorOut(Err.LastDllError)
            GoTo CloseIntStr
        End If
        hFile = FtpOpenFile(hSession, StrUrl, GENERIC_WRITE, INTERNET_FLAG_TRANSFER_BINARY, 0)
        If hFile = 0 Then
            ErrorOut(Err.LastDllError)
            GoTo CloseIntStr
        End If
        FileOpen(1, FileSend, OpenMode.Binary, OpenAccess.Read)
        ProgBar.Minimum = 0
        ProgBar.Value = 0
        ' The progress bar's range equals the file length in bytes.
        ProgBar.Maximum = LOF(1)
        Do
            ' FileGet into a String reads as many bytes as the string is long, so the buffer
            ' length sets the chunk size. A 150000-byte file is read as 65000, 65000 and 20000.
            Buffer = New String(" ", 65000)
            If Trans >= LOF(1) Then Exit Do
            If (LOF(1) - Trans) < 65000 Then Buffer = New String(" ", LOF(1) - Trans)
            FileGet(1, Buffer)
            If Len(Buffer) > 0 Then
                ' Progress and Trans advance by the bytes InternetWriteFile reports as written.
                bRet = CBool(InternetWriteFile(hFile, Buffer, Len(Buffer), Write_AutoNumber))
                ProgBar.Value = ProgBar.Value + Write_AutoNumber
                Trans = Trans + Write_AutoNumber
                ' DoEvents lets the progress bar repaint during the transfer.
                System.Windows.Forms.Application.DoEvents()
            End If
        Loop Until Trans = LOF(1)
        Ok = 0
        GoTo CloseIntStr
' On a runtime error the message is shown and Ok stays -1.
Erusa: 
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
' Closes file number 1, then releases each handle that was obtained, in the reverse order of
' opening.
CloseIntStr: 
        FileClose(1)
        If hFile Then InternetCloseHandle(hFile)
        If hSession Then InternetCloseHandle(hSession)
        If hInternet Then InternetCloseHandle(hInternet)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' FormatMessage looks up the code's text in wininet.dll, because WinINet error texts live in
    ''' that module, not in the system table.
    ''' </summary>
    Public Sub ErrorOut(ByVal dwError As Integer)
        Dim dwLen, dwInetError As Integer
        Dim sBuffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(FORMAT_MESSAGE_FROM_HMODULE)
        dwLen = FormatMessage(FORMAT_MESSAGE_FROM_HMODULE, GetModuleHandle("wininet.dll"), dwError, 0&, sBuffer.Value, 256, 0&)
        MsgBox("FtpPutFile Error Code: " & dwError & " Message: " & sBuffer.Value, MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
        ' For 12003, the extended-error code, the server's own last response is fetched into the
        ' same buffer and shown.
        If dwError = 12003 Then
            dwLen = InternetGetLastResponseInfo(dwInetError, sBuffer.Value, FORMAT_MESSAGE_FROM_HMODULE)
            MsgBox(sBuffer.Value, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
    End Sub

    ''' <summary>
    ''' The action depends on the clicked item's position in its owner: position 0 runs the backup,
    ''' position 1 closes the form.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        Dim ClickedItem As ToolStripItem = CType(eventSender, ToolStripItem)
        Select Case ClickedItem.Owner.Items.IndexOf(ClickedItem)
            Case 0
                Call BackUpAna()
            Case 1
                Me.Dispose()
        End Select
    End Sub

End Class
