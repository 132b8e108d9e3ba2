' Backs up and restores the program's MisAna.Mdb database by copying it in binary chunks between
' the application directory and the root of a drive chosen in the Disk list. Choosing a drive
' records its usable space in DskFree, which BackFile checks before copying. BackFile and RestFile
' share the same 32768-byte read/write loop and progress bar, and both disable the toolbar and key
' preview through FixCtrls while they run. Toolbar buttons, the F10 popup and the keyboard all
' lead to the same three actions. Load calls Disconnect and lists drives, and FormClosing calls
' Connect.
Option Explicit On

Imports ADODB
Imports System.ComponentModel

Partial Public Class BackRest
    ''' <summary>
    ''' Late-bound Scripting.FileSystemObject, created in Load and released in FormClosing; used for
    ''' drive queries and for file existence, size and deletion.
    ''' </summary>
    Dim FlSys
    ''' <summary>
    ''' Bytes a backup may use on the selected drive: free space plus the size of any MisAna.Mdb
    ''' already there, because BackFile deletes that file before writing.
    ''' </summary>
    Dim DskFree As Long
    Dim KeyPr As Short
    Dim FldCnt As Short
    ''' <summary>
    ''' False while the Disk list is dropped down, so Up and Down move within the list instead of
    ''' moving focus between fields.
    ''' </summary>
    Dim KeysEnable As Boolean


    ''' <summary>
    ''' Disabling the three toolbar items and KeyPreview during a copy keeps buttons, F10 and Esc
    ''' from starting another action before the file numbers are closed.
    ''' </summary>
    Private Sub FixCtrls(ByVal OnOff As Boolean)
        Tools.Items(0).Enabled = OnOff
        Tools.Items(1).Enabled = OnOff
        Tools.Items(2).Enabled = OnOff
        Me.KeyPreview = OnOff
        Refresh()
    End Sub

    Private Sub BackFile()
        Dim RetBts As String
        Dim RecPsn As Integer, FilPsn As Integer
        Dim FlBts As Integer
        If Disk.SelectedIndex = -1 Then Exit Sub

        On Error GoTo L0
        ' Equality also refuses, so a drive whose free space exactly matches the database size is
        ' rejected.
        If DskFree <= FileLen(My.Application.Info.DirectoryPath & "\MisAna.Mdb") Then
            ErrMess(26, "", "", 0)
            GoTo L1
        End If

        FixCtrls(False)
        ' In Binary mode, writing into an existing file does not shorten it, so an older, longer
        ' backup would keep its extra bytes at the end unless it is deleted first.
        If FlSys.FileExists(Trim(Disk.SelectedItem) & ":\MisAna.Mdb") Then
            FlSys.DeleteFile(Trim(Disk.SelectedItem) & ":\MisAna.Mdb", True)
        End If

        RecPsn = 1
        FilPsn = 1
        ' FileGet into a String reads as many bytes as the string holds, so this buffer sets the
        ' chunk size to 32768.
        RetBts = Space(32768)
        FlBts = FileLen(My.Application.Info.DirectoryPath & "\MisAna.Mdb")
        ProgBar.Maximum = FlBts
        FileOpen(1, My.Application.Info.DirectoryPath & "\MisAna.Mdb", OpenMode.Binary, OpenAccess.Read, OpenShare.LockReadWrite)
        FileOpen(2, Trim(Disk.SelectedItem) & ":\MisAna.Mdb", OpenMode.Binary, OpenAccess.Write, OpenShare.LockReadWrite)
Ag01:
        FileGet(1, RetBts, RecPsn)
        ' For a 70000-byte file, FlBts goes 70000, 37232, 4464; the third chunk is cut to 4464
        ' bytes at position 65537 and the loop stops at 0.
        If FlBts >= Len(RetBts) Then
            FilePut(2, RetBts, FilPsn)
            FlBts -= Len(RetBts)
        Else        'Last record
            RetBts = Strings.Left(RetBts, FlBts)
            FilePut(2, RetBts, FilPsn)
            FlBts = 0
        End If
        RecPsn += Len(RetBts)
        FilPsn += Len(RetBts)
        ' The increments add up to exactly the file size set as Maximum, because the last chunk is
        ' trimmed first.
        ProgBar.Value += Len(RetBts)
        If FlBts <> 0 Then GoTo Ag01
        FileClose(2)
        FileClose(1)
        ErrMess(27, "", "", 0)
        ProgBar.Value = 0

        GoTo L1
L0:
        FileClose(2)
        FileClose(1)
        ProgBar.Value = 0
        ' Error 70 is permission denied; here it closes the form after the message, while other
        ' errors only show their description.
        If Err.Number = 70 Then
            ErrMess(29, "", "", 0)
            Me.Dispose()
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
L1:
        FixCtrls(True)
        On Error GoTo 0
    End Sub

    Private Sub RestFile()
        Dim RetBts As String
        Dim RecPsn As Integer, FilPsn As Integer
        Dim FlBts As Integer
        If Disk.SelectedIndex = -1 Then Exit Sub

        On Error GoTo L0
        If Not FlSys.FileExists(Trim(Disk.SelectedItem) & ":\MisAna.Mdb") Then
            ErrMess(28, "", "", 0)
            GoTo L1
        End If

        If MsgBox("ΠΡΟΣΟΧΗ!!!" & vbCrLf _
        & "To αρχείο του προγράμματος θα αντικατασταθεί από το BackUp αρχείο.", _
        MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Φόρτωση Αρχείου") = MsgBoxResult.No Then
            GoTo L1
        End If

        FixCtrls(False)
        ' The backup is copied to MisAna.Tmp, which replaces MisAna.Mdb only once it is whole, so a
        ' backup that can't be read to its end leaves the database as it was.
        If FlSys.FileExists(My.Application.Info.DirectoryPath & "\MisAna.Tmp") Then
            FlSys.DeleteFile(My.Application.Info.DirectoryPath & "\MisAna.Tmp", True)
        End If

        RecPsn = 1
        FilPsn = 1
        RetBts = Space(32768)
        ' The size comes from the backup on the drive, not from the local database, because this
        ' loop reads the drive file.
        FlBts = FlSys.GetFile(Trim(Disk.SelectedItem) & ":\MisAna.Mdb").Size
        ProgBar.Maximum = FlBts
        FileOpen(1, My.Application.Info.DirectoryPath & "\MisAna.Tmp", OpenMode.Binary, OpenAccess.Write, OpenShare.LockReadWrite)
        FileOpen(2, Trim(Disk.SelectedItem) & ":\MisAna.Mdb", OpenMode.Binary, OpenAccess.Read, OpenShare.LockReadWrite)
Ag01:
        FileGet(2, RetBts, RecPsn)
        If FlBts >= Len(RetBts) Then
            FilePut(1, RetBts, FilPsn)
            FlBts -= Len(RetBts)
        Else        'Last record
            RetBts = Strings.Left(RetBts, FlBts)
            FilePut(1, RetBts, FilPsn)
            FlBts = 0
        End If
        RecPsn += Len(RetBts)
        FilPsn += Len(RetBts)
        ProgBar.Value += Len(RetBts)
        If FlBts <> 0 Then GoTo Ag01
        FileClose(2)
        FileClose(1)
        ' Overwrite is True, so the running database is replaced only after both files are closed.
        My.Computer.FileSystem.MoveFile(My.Application.Info.DirectoryPath & "\MisAna.Tmp", My.Application.Info.DirectoryPath & "\MisAna.Mdb", True)
        ErrMess(27, "", "", 0)
        ProgBar.Value = 0

        GoTo L1
L0:
        FileClose(2)
        FileClose(1)
        ProgBar.Value = 0
        If Err.Number = 70 Then
            ErrMess(29, "", "", 0)
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        End If
L1:
        FixCtrls(True)
        On Error GoTo 0
    End Sub

    Private Sub Exodos()
        Me.Dispose()
    End Sub

    Private Sub Disk_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Disk.SelectedIndexChanged
        Dim TmpDrv
        If Disk.SelectedIndex = -1 Then Exit Sub
        DskFree = 0
        TmpDrv = FlSys.GetDrive(Trim(Disk.SelectedItem))
        ' Drive type 4 is the FileSystemObject CD-ROM type, so read-only disc drives and drives
        ' that are not ready are rejected and the selection is cleared.
        If TmpDrv.IsReady And TmpDrv.DriveType <> 4 Then
            If FlSys.FileExists(Trim(Disk.SelectedItem) & ":\MisAna.Mdb") Then
                DskFree = FlSys.GetFile(Trim(Disk.SelectedItem) & ":\MisAna.Mdb").Size
            End If
            ' For example, 5,000,000 free bytes plus a 2,000,000-byte old backup gives DskFree
            ' 7,000,000, though FreeSize still shows 5,000,000.
            DskFree += TmpDrv.FreeSpace
            DiskSize.Text = Format(TmpDrv.TotalSize, "##,###,###,##0")
            FreeSize.Text = Format(TmpDrv.FreeSpace, "##,###,###,##0")
        Else
            ErrMess(25, "", "", 0)
            Disk.SelectedIndex = -1
            DiskSize.Text = ""
            FreeSize.Text = ""
        End If
        TmpDrv = Nothing
    End Sub

    Private Sub Disk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Disk.Leave
        KeysEnable = True
    End Sub

    Private Sub Disk_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Disk.DropDown
        KeysEnable = False
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The form is activated on a click unless the control's name starts with "Find" or the
        ' control is a Button.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub BackRest_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim Letter As Short
        Dim TmpDrv As String
        Dim AllCtrls As List(Of Control) = New List(Of Control)()
        Dim tmpCtrl As Control = MyBase.GetNextControl(Me, True)

        ' Controls are gathered in tab order through GetNextControl, including nested ones, and
        ' each one gets the shared click handler.
        AllCtrls.Add(tmpCtrl)
        While Not tmpCtrl Is Nothing
            tmpCtrl = Me.GetNextControl(tmpCtrl, True)
            If Not tmpCtrl Is Nothing Then AllCtrls.Add(tmpCtrl)
        End While
        Dim CurCtrl As Control
        For Each CurCtrl In AllCtrls
            AddHandler CurCtrl.Click, AddressOf ForAll_Click
        Next CurCtrl

        ' Disconnect runs before any copy can start; FormClosing calls Connect to reverse it.
        Disconnect()
        FlSys = CreateObject("Scripting.FileSystemObject")
        CountCtrls(Me, FldCnt)
        FixColors(Me)
        ' The form is centred within the area sized by MainClWid and MainClHei.
        Left = (MainClWid - Me.Width) / 2
        Top = (MainClHei - Me.Height) / 2

        ' Only drives C to Z are offered, so A and B never appear in the list.
        For Letter = Asc("C") To Asc("Z")
            TmpDrv = Chr(Letter)
            If FlSys.DriveExists(TmpDrv) Then Disk.Items.Add(Chr(Letter))
        Next Letter
        Disk.SelectedIndex = -1

        FileName.Text = My.Application.Info.DirectoryPath & "\MisAna.Mdb"
        FileSize.Text = Format(FileLen(My.Application.Info.DirectoryPath & "\MisAna.Mdb"), "####,###,##0")

        ProgBar.Minimum = 0
        ProgBar.Value = 0
    End Sub

    Private Sub BackRest_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The key code is kept and reset to 0 for every key this form handles, and the result is
        ' stored in KeyPr.
        Dim eventReturnValue As Short = eventArgs.KeyCode
        Select Case eventReturnValue
            Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Enter '*** ENTER
                eventArgs.Handled = True
                ' Enter always moves to the next field and turns KeysEnable back on, so arrow
                ' navigation returns after a dropdown choice.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                eventReturnValue = 0
                KeysEnable = True
            Case System.Windows.Forms.Keys.Down '*** DOWN
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    eventReturnValue = 0
                End If

            Case System.Windows.Forms.Keys.Up '*** UP
                If KeysEnable Then
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    eventReturnValue = 0
                End If

            Case System.Windows.Forms.Keys.Escape '*** ESC
                eventArgs.Handled = True
                Exodos()

            Case System.Windows.Forms.Keys.F10 '*** F10
                eventArgs.Handled = True
                ' Entries are separated by "|", and PopSelected numbers them from 1 in this order,
                ' matching the Case values below.
                PopStr = "Φύλαξη|Φόρτωση|Εξοδος|"
                LbPopUp.ShowDialog()
                Select Case PopSelected
                    Case 1
                        BackFile()
                    Case 2
                        RestFile()
                    Case 3
                        Exodos()
                End Select
                eventReturnValue = 0
        End Select
        KeyPr = eventReturnValue
    End Sub

    Private Sub BackRest_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FlSys = Nothing
        ' If reconnecting fails, End stops the whole application instead of returning to a program
        ' with no connection.
        If Not Connect() Then End
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        ' The position of the clicked item in Tools.Items chooses the action, so reordering
        ' toolbar items changes what each button does.
        Dim Index As Integer = Tools.Items.IndexOf(eventSender)
        Select Case Index
            Case 0
                BackFile()
            Case 1
                RestFile()
            Case 2
                Exodos()
        End Select
    End Sub
End Class
