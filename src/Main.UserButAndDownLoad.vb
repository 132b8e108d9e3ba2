' Keeps a toolbar of menu shortcuts and runs the main form's online update checks. Clicks on
' either menu array run the entry, toggle its check mark in design mode, or add or remove a
' toolbar button while tools are being built. CtrlUserBut holds at most 13 buttons, each tagged
' with its menu index, and LoadUserBut and SaveUserBut move them between the toolbar and the 13
' slots of Appl.MnuIndex and Appl.MnuToolTip. IntVersionCheck, DownLoadLive and DownLoadRemote
' read version files or executables through the Windows Internet API; the first two try a primary
' server and then a mirror. NotifyUs updates a usage row in a contracts database, and FixRegistry
' writes the browser-emulation value for the executable.
Option Strict Off
Option Explicit On

Imports Microsoft.Win32

Partial Public Class Main
	Inherits System.Windows.Forms.Form

    ' Call a Menu item
    Public Sub Mnu71_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu71.Click
        ' GetIndex gives the clicked item's position in the control array, and that number is used
        ' both as the ProgramMenu code and as the button Tag.
        Dim Index As Short = Mnu71.GetIndex(eventSender)
        ' Design mode (MnuDezine) and toolbar building (BuildUserTool) replace running the entry,
        ' and both can act on the same click.
        If Not MnuDezine And Not BuildUserTool Then
            ' An empty Scomp blocks every menu action with message 37.
            If Scomp = "" Then
                Call ErrMess(37, "", "", 0)
            Else
                Call ProgramMenu(Index)
            End If
        Else
            If MnuDezine Then
                Mnu71.Item(Index).Checked = Not Mnu71.Item(Index).Checked
            End If
            If BuildUserTool Then
                Call CtrlUserBut(Index, Mnu71.Item(Index).Text)
            End If
        End If
    End Sub
    ' Call a Menu item
    Public Sub Mnu81_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mnu81.Click
        ' Same dispatch as Mnu71_Click; the index is passed on unchanged, so a button Tag records
        ' only the index, not which menu array it came from.
        Dim Index As Short = Mnu81.GetIndex(eventSender)
        If Not MnuDezine And Not BuildUserTool Then
            If Scomp = "" Then
                Call ErrMess(37, "", "", 0)
            Else
                Call ProgramMenu(Index)
            End If
        Else
            If MnuDezine Then
                Mnu81.Item(Index).Checked = Not Mnu81.Item(Index).Checked
            End If
            If BuildUserTool Then
                Call CtrlUserBut(Index, Mnu81.Item(Index).Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Toggles the toolbar button for one menu index: an existing button with that Tag may be
    ''' removed after confirmation, otherwise a new one is added unless the bar already holds 13.
    ''' </summary>
    Private Sub CtrlUserBut(ByVal Index As Short, ByVal ToolText As String)

        Dim T As ToolStrip = UserBut.UserTools
        Dim FoundMatch As Boolean = False

        ' Tags are compared as strings, so Index 7 matches Tag "7"; the loop exits right after
        ' RemoveAt because the item count has just shrunk.
        For I = 0 To UserBut.UserTools.Items.Count - 1
            If UserBut.UserTools.Items.Item(I).Tag = CStr(Index) Then
                FoundMatch = True
                If MsgBox("Η εργασία καλείται ήδη. Να διαγραφεί;", vbYesNo Or vbInformation, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then
                    UserBut.UserTools.Items.RemoveAt(I)
                    ' Removing the last button hides the bar.
                    If UserBut.UserTools.Items.Count = 0 Then
                        UserBut.Visible = False
                    End If
                    Exit For
                End If
            End If
        Next
        ' 13 equals the number of slots SaveUserBut writes. With 13 buttons and a new index,
        ' message 4 is shown and nothing is added; a found match reaches neither branch, whatever
        ' the user answered.
        If (Not (FoundMatch)) And UserBut.UserTools.Items.Count = 13 Then
            Call ErrMess(4, "", "", 0)
        Else
            If (Not (FoundMatch)) Then
                If Not (UserBut.Visible) Then
                    UserBut.Visible = True
                End If
                ' The new button is the last item, so Count - 1 addresses it when setting the
                ' tooltip and Tag.
                T.Items.Add(New ToolStripButton(ToolText))
                UserBut.UserTools.Items.Item(UserBut.UserTools.Items.Count - 1).ToolTipText = ToolText
                UserBut.UserTools.Items.Item(UserBut.UserTools.Items.Count - 1).Tag = CStr(Index)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the buttons from the 13 saved slots; a slot with index 0 counts as empty and is
    ''' skipped, so menu index 0 cannot be kept on the bar.
    ''' </summary>
    Private Sub LoadUserBut()
        Dim T As ToolStrip = UserBut.UserTools
        For I = 0 To 12
            If Appl.MnuIndex(I) <> 0 Then
                T.Items.Add(New ToolStripButton(Trim(Appl.MnuToolTip(I))))
                UserBut.UserTools.Items.Item(UserBut.UserTools.Items.Count - 1).ToolTipText = Trim(Appl.MnuToolTip(I))
                UserBut.UserTools.Items.Item(UserBut.UserTools.Items.Count - 1).Tag = CStr(Appl.MnuIndex(I))
            End If
        Next
        ' The bar is shown only when at least one slot was filled.
        UserBut.Visible = T.Items.Count > 0
    End Sub

    ''' <summary>
    ''' All 13 slots are first cleared to 30 spaces and index 0, then the buttons are copied in
    ''' order, so a removed button leaves no old slot behind.
    ''' </summary>
    Private Sub SaveUserBut()

        For I = 0 To 12
            Appl.MnuToolTip(I) = Space(30)
            Appl.MnuIndex(I) = 0
        Next

        For I = 1 To UserBut.UserTools.Items.Count
            ' LSet pads or cuts the tooltip to exactly 30 characters, and LoadUserBut trims it
            ' back; "Payroll" is stored with 23 trailing spaces.
            Appl.MnuToolTip(I - 1) = LSet(UserBut.UserTools.Items.Item(I - 1).ToolTipText, 30)
            ' Val turns the string Tag back into the stored number.
            Appl.MnuIndex(I - 1) = Val(UserBut.UserTools.Items.Item(I - 1).Tag)
        Next

        ' A False result from LoadAppl ends the program at once.
        If Not LoadAppl(False, False) Then
            End
        End If

    End Sub

    ''' <summary>
    ''' Compares local versions with version files on the update servers and returns True when the
    ''' program or the contract data is newer online. With Show_Renamed True it offers to start
    ''' liveupd.exe and ends the program on Yes.
    ''' </summary>
    Private Function IntVersionCheck(Optional ByVal Show_Renamed As Boolean = False) As Boolean

        Dim I As Integer, J As Integer, BytesRead As Integer
        Dim sBuffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(5000)
        Dim Res As String
        Dim Rs As New ADODB.Recordset

        On Error GoTo Err1

        ' The timers are switched before any network call and are not switched back in this
        ' function.
        IntTmr0.Enabled = False
        StTmr.Enabled = True

        IntVersionCheck = False
        Dim schk(1) As Boolean
        Dim sUrl As String
        Dim MaxRst As Short

        schk(0) = False
        schk(1) = False
        MaxRst = 0
        ' The highest Sver in Symb is the local data version; an empty table leaves MaxRst at 0,
        ' so any online number above 0 counts as newer.
        Rs.Open("Select Max(Sver) From Symb", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rs.Fields(0).Value) Then MaxRst = CShort(Rs.Fields(0).Value)
        Rs.Close()

        I = InternetOpen(scUserAgent, 0, vbNullString, vbNullString, 0)
        If I Then
            sUrl = "http://updates.example/norneto/mis.ver"
            Res = ""
            J = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
            If J Then
                ' Reads chunks of up to 5000 characters and appends only the bytes returned; a
                ' read of 0 bytes or of exactly 20 ends the loop, and DoEvents keeps the form
                ' responsive between reads.
                Do
                    sBuffer.Value = vbNullString
                    If InternetReadFile(J, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                        Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                    End If
                    If BytesRead = 0 Or BytesRead = 20 Then Exit Do
                    Application.DoEvents()
                Loop
            End If
            ' An empty reply or one longer than 50 characters sends the request to the mirror,
            ' after the first URL handle is closed.
            If Len(Res) = 0 Or Len(Res) > 50 Then
                sUrl = "http://mirror.example/norneto/mis.ver"
                Res = ""
                If J Then Call InternetCloseHandle(J)
                J = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
                If J Then
                    Do
                        sBuffer.Value = vbNullString
                        If InternetReadFile(J, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                            Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                        End If
                        If BytesRead = 0 Or BytesRead = 20 Then Exit Do
                        Application.DoEvents()
                    Loop
                End If
            End If
            If J Then
                Call InternetCloseHandle(J)
            End If

            ' Characters 8 to 11 of the reply are compared as text with Appl.PrgVer; if PrgVer is
            ' "0512" and those characters are "0601", the program counts as newer online.
            If Len(Res) < 50 And Appl.PrgVer < Mid(Res, 8, 4) Then
                schk(0) = True
                If Show_Renamed Then
                    If MsgBox("Yπάρχει νεώτερη έκδοση προγράμματος στο Internet." & vbCrLf & "Να γίνει η ενημέρωση;", vbYesNo Or vbInformation, scUserAgent) = MsgBoxResult.Yes Then
                        ' Shell starts the updater hidden without waiting, and End then stops this
                        ' program immediately, skipping Exit_Sub.
                        Call Shell(My.Application.Info.DirectoryPath & "\liveupd.exe", vbHide, False)
                        End
                    End If
                End If
            End If

            ' The data version reply must be exactly 13 characters long; any other length sends
            ' the request to the mirror.
            sUrl = "http://updates.example/norneto/symb.ver"
            Res = ""
            J = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
            If J Then
                Do
                    sBuffer.Value = vbNullString
                    If InternetReadFile(J, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                        Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                    End If
                    If BytesRead = 0 Or BytesRead = 13 Then Exit Do
                    Application.DoEvents()
                Loop
            End If
            If Len(Res) <> 13 Then
                sUrl = "http://mirror.example/norneto/symb.ver"
                Res = ""
                If J Then Call InternetCloseHandle(J)
                J = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
                If J Then
                    Do
                        sBuffer.Value = vbNullString
                        If InternetReadFile(J, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                            Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                        End If
                        If BytesRead = 0 Or BytesRead = 13 Then Exit Do
                        Application.DoEvents()
                    Loop
                End If
            End If
            If J Then
                Call InternetCloseHandle(J)
            End If

            ' The first four characters hold the online data version; with MaxRst 120 and a reply
            ' starting "0125", Val gives 125 and schk(1) is set.
            If (Len(Res) = 13) And (MaxRst < Val(Mid(Res, 1, 4))) Then
                schk(1) = True
                If Show_Renamed Then
                    If MsgBox("Yπάρχει νεώτερη έκδοση συμβάσεων στο Internet." & vbCrLf & "Να γίνει η ενημέρωση;", vbYesNo Or vbInformation, scUserAgent) = MsgBoxResult.Yes Then
                        Call Shell(My.Application.Info.DirectoryPath & "\liveupd.exe", vbHide, False)
                        End
                    End If
                End If
            End If
        End If

        ' The message that nothing is newer appears only when Show_Renamed is False.
        If Not (schk(0) Or schk(1)) And Not Show_Renamed Then MsgBox("Δεν υπάρχουν νεώτερα στοιχεία στο Internet.", vbInformation, scUserAgent)

        IntVersionCheck = schk(0) Or schk(1)
        GoTo Exit_Sub
' Any error shows its description and falls through into Exit_Sub, so an error raised before the
' result is set leaves it False.
Err1:
        MsgBox(Err.Description, vbCritical, "ΠΡΟΣΟΧΗ")
Exit_Sub:
        If I Then Call InternetCloseHandle(I)
        On Error GoTo 0
        Rs = Nothing
    End Function
    ' Notofy that the program runs again
    Private Sub NotifyUs()
        ' Adds one to TimesUpToDay and sets LastEntered to Sdate in the row whose SerialNum equals
        ' the last five characters of Appl.SerialNo; when no row matches, nothing is written.
        Dim Rs As ADODB.Recordset
        Dim RsCon As ADODB.Connection
        Dim Cmd As ADODB.Command
        RsCon = New ADODB.Connection
        Rs = New ADODB.Recordset
        On Error GoTo Err1
        With RsCon
            .CursorLocation = ADODB.CursorLocationEnum.adUseClient
            .ConnectionTimeout = 15
            ' The connection string comes from the "ContractsDb" entry of the application
            ' configuration.
            .ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("ContractsDb").ConnectionString
            .Open()
            ' The dmy format makes the server read the dd/MM/yyyy text built into the update
            ' below.
            .Execute("Set Dateformat dmy", , ADODB.CommandTypeEnum.adCmdText)
        End With

        Cmd = New ADODB.Command
        Cmd.ActiveConnection = RsCon
        Cmd.CommandText = "Select LastEntered, TimesUpToDay From Contracts Where SerialNum = ?"
        Cmd.Parameters.Append(Cmd.CreateParameter("SerialNum", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 5, Microsoft.VisualBasic.Right(Appl.SerialNo, 5)))

        With Rs
            ' A keyset cursor on a client-side connection provides the RecordCount tested next.
            .Open(Cmd, , ADODB.CursorTypeEnum.adOpenKeyset, 1)
            If .RecordCount > 0 Then
                Cmd = New ADODB.Command
                Cmd.ActiveConnection = RsCon
                ' The serial number is passed as a parameter, while the date and the incremented
                ' count are written into the text; a stored count of 41 becomes 42.
                Cmd.CommandText = "Update Contracts Set LastEntered='" & Format(Sdate, "dd/MM/yyyy") & "',TimesUpToDay=" & .Fields(1).Value + 1 & " Where SerialNum = ?"
                Cmd.Parameters.Append(Cmd.CreateParameter("SerialNum", ADODB.DataTypeEnum.adVarChar, ADODB.ParameterDirectionEnum.adParamInput, 5, Microsoft.VisualBasic.Right(Appl.SerialNo, 5)))
                Cmd.Execute()
            End If
            .Close()
        End With

        RsCon.Close()

        GoTo AftNe
' Every error resumes at the next line, so a failed connection or query does not raise out of this
' sub.
Err1:
        Resume Next
AftNe:
        On Error GoTo 0
        Cmd = Nothing
        Rs = Nothing
        RsCon = Nothing
    End Sub
    ''' <summary>
    ''' Replaces liveupd.exe when the date published online is later than the creation date of the
    ''' local copy.
    ''' </summary>
    Private Sub DownLoadLive()
        Dim BytesRead As Integer, I As Integer, K As Integer
        Dim sBuffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(5000)
        Dim sUrl As String
        Dim Res As String
        Dim Dte_2 As Date
        Dim File0 As Object
        Dim File1 As Object

        On Error GoTo Err1
        ' Dte_2 starts at OADate 0, so if the local file cannot be read, any valid online date is
        ' later and the download runs.
        Dte_2 = Date.FromOADate(0)
        File0 = CreateObject("Scripting.FileSystemObject")
        File1 = File0.GetFile(My.Application.Info.DirectoryPath & "\liveupd.exe")
        Dte_2 = File1.DateCreated

        File1 = Nothing
        File0 = Nothing

        I = InternetOpen(scUserAgent, 0, vbNullString, vbNullString, 0)
        If I Then
            ' Check date live update on the baee
            sUrl = "http://updates.example/norneto/liveupd.ver"
            Res = ""
            K = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
            If K Then
                Do
                    sBuffer.Value = vbNullString
                    If InternetReadFile(K, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                        Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                    End If
                    ' A read of exactly 10 bytes also ends the loop; this matches the 10
                    ' characters taken below as the date.
                    If BytesRead = 0 Or BytesRead = 10 Then Exit Do
                    Application.DoEvents()
                Loop
            End If
            If K Then Call InternetCloseHandle(K)

            ' If I found on web page a date of liveupd.exe smaller that mine do not update it
            If (Len(Res) < 15) AndAlso IsDate(Microsoft.VisualBasic.Left(Res, 10)) Then
                If CDate(Microsoft.VisualBasic.Left(Res, 10)) > Dte_2 Then
                    ' Downlod it
                    sUrl = "https://updates.example/norneto/liveupd.exe"
                    K = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
                    If K Then
                        ' The old file is deleted first because opening an existing file in Binary
                        ' mode does not shorten it, so a longer old file would keep its tail.
                        Kill(My.Application.Info.DirectoryPath & "\liveupd.exe")
                        FileOpen(1, My.Application.Info.DirectoryPath & "\liveupd.exe", OpenMode.Binary, OpenAccess.Write)
                        Do
                            sBuffer.Value = vbNullString
                            ' Each chunk is written as a string with FilePut, so the bytes go
                            ' through the ANSI code page; only a read of 0 bytes ends this loop.
                            If InternetReadFile(K, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                                Res = Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                                FilePut(1, Res)
                            End If
                            If BytesRead = 0 Then Exit Do
                            Application.DoEvents()
                        Loop
                        FileClose(1)
                    End If
                    If K Then Call InternetCloseHandle(K)
                End If
            Else
                ' The mirror path runs only when the primary reply was missing, too long or not a
                ' date, and it applies the same date test and download.
                sUrl = "http://mirror.example/norneto/liveupd.ver"
                Res = ""
                K = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
                If K Then
                    Do
                        sBuffer.Value = vbNullString
                        If InternetReadFile(K, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                            Res = Res & Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                        End If
                        If BytesRead = 0 Or BytesRead = 10 Then Exit Do
                        Application.DoEvents()
                    Loop
                End If
                If K Then Call InternetCloseHandle(K)

                If (Len(Res) < 15) AndAlso IsDate(Microsoft.VisualBasic.Left(Res, 10)) Then
                    If CDate(Microsoft.VisualBasic.Left(Res, 10)) > Dte_2 Then
                        ' Downlod it
                        sUrl = "https://mirror.example/norneto/liveupd.exe"
                        K = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
                        If K Then
                            Kill(My.Application.Info.DirectoryPath & "\liveupd.exe")
                            FileOpen(1, My.Application.Info.DirectoryPath & "\liveupd.exe", OpenMode.Binary, OpenAccess.Write)
                            Do
                                sBuffer.Value = vbNullString
                                If InternetReadFile(K, sBuffer.Value, Len(sBuffer.Value), BytesRead) Then
                                    Res = Microsoft.VisualBasic.Left(sBuffer.Value, BytesRead)
                                    FilePut(1, Res)
                                End If
                                If BytesRead = 0 Then Exit Do
                                Application.DoEvents()
                            Loop

                            FileClose(1)
                        End If
                        If K Then Call InternetCloseHandle(K)
                    End If
                End If
            End If
        End If
        GoTo Exit_Sub
Err1:
        ' Resume Next continues after any line that fails.
        Resume Next
Exit_Sub:
        If I Then Call InternetCloseHandle(I)
        On Error GoTo 0
    End Sub
    ''' <summary>
    ''' Writes the browser-emulation value for NornetoNew.exe and its vshost variant under
    ''' HKEY_LOCAL_MACHINE when the stored value differs from the one chosen for the installed
    ''' browser's major version.
    ''' </summary>
    Public Sub FixRegistry(Optional ByVal FixReg As Boolean = True)

        ' Fix cosntacts Registry so it will find allways the correct Scripts 
        Dim SwitchValue As Integer
        Dim Ver1 As String
        Dim Ver0 As String
        Dim ieVersion As String

        ' With Resume Next, a missing key or a refused write passes silently and SwitchValue keeps
        ' whatever value it has.
        On Error Resume Next

        Ver0 = "HKEY_LOCAL_MACHINE\"

        Ver1 = "Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION"
        ieVersion = Registry.LocalMachine.OpenSubKey(Ver1).GetValue("NornetoNew.exe")

        Dim ieSubVer As String = ""
        ' svcUpdateVersion is read first and Version is the fallback; the major version is the
        ' text before the first dot, so "11.0.9600" gives "11", which Case Else maps to 11001.
        Dim ieKeyVal As Object = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Internet Explorer").GetValue("svcUpdateVersion")

        If (ieKeyVal Is Nothing) Then
            ieKeyVal = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Internet Explorer").GetValue("Version")
        End If

        If (Not ieKeyVal Is Nothing) Then

            ieSubVer = ieKeyVal.ToString().Substring(0, ieKeyVal.ToString().IndexOf("."c))
            Select Case ieSubVer
                Case "7"
                    SwitchValue = 7000
                Case "8"
                    SwitchValue = 8888
                Case "9"
                    SwitchValue = 9999
                Case "10"
                    SwitchValue = 10001
                Case Else
                    ' A major version below 7 leaves SwitchValue at 0.
                    If CInt(ieSubVer) >= 11 Then
                        SwitchValue = 11001
                    End If
            End Select

        End If

        ' Nothing is written when the stored value already equals SwitchValue.
        If (Not ieVersion Is Nothing) AndAlso (CInt(ieVersion) = SwitchValue) Then
            ' DO Nothing
        Else
            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", "NornetoNew.exe", SwitchValue)
            Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION", "NornetoNew.vshost.exe", SwitchValue)
        End If

    End Sub
    ''' <summary>
    ''' Downloads A_Remote.Exe over the local copy only when that copy is at most 14,000,000 bytes;
    ''' if the file cannot be read, FilSize stays 0 and the download goes ahead.
    ''' </summary>
    Private Sub DownLoadRemote()
        Dim I As Integer, J As Integer, K As Integer
        Dim sBuffer As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(5000)
        Dim sUrl As String
        Dim Res As String
        Dim File0 As Object
        Dim File1 As Object
        Dim FilSize As Integer = 0

        On Error GoTo Err1
        File0 = CreateObject("Scripting.FileSystemObject")
        File1 = File0.GetFile(My.Application.Info.DirectoryPath & "\A_Remote.Exe")
        FilSize = File1.Size
        File1 = Nothing
        File0 = Nothing

        If FilSize > 14000000 Then GoTo Exit_Sub


        I = InternetOpen(scUserAgent, 0, vbNullString, vbNullString, 0)
        If I Then
            sUrl = "https://updates.example/esow/A_Remote.exe"
            K = InternetOpenUrl(I, sUrl, vbNullString, 0, INTERNET_FLAG_RELOAD, 0)
            If K Then
                ' As in DownLoadLive, the old file is removed first; here there is no version
                ' check and no mirror.
                Kill(My.Application.Info.DirectoryPath & "\A_Remote.Exe")
                FileOpen(1, My.Application.Info.DirectoryPath & "\A_Remote.Exe", OpenMode.Binary, OpenAccess.Write)
                Do
                    sBuffer.Value = vbNullString
                    If InternetReadFile(K, sBuffer.Value, Len(sBuffer.Value), J) Then
                        Res = Microsoft.VisualBasic.Left(sBuffer.Value, J)
                        FilePut(1, Res)
                    End If
                    ' J holds the number of bytes read, not a handle, and a read of 0 ends the
                    ' download.
                    If J = 0 Then Exit Do
                    Application.DoEvents()
                Loop
                FileClose(1)
            End If
            If K Then Call InternetCloseHandle(K)
        End If
        GoTo Exit_Sub
Err1:
        Resume Next
Exit_Sub:
        If I Then Call InternetCloseHandle(I)
        On Error GoTo 0
    End Sub

End Class
