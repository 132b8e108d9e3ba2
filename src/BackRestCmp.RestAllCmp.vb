' Restores a company from its zipped backup on the chosen drive into the application folder. The
' code is checked, then the archive is extracted with 7za and opened through the Access ODBC
' driver. After a version check against MisCon, RestCmp1 to RestCmp4 run in turn, sharing TotRows
' for the final count. Running stays set until every exit path reaches L2.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

#Region "Methods"


    Private Sub RestAllCmp()
        Dim TotRows As Integer
        Dim MyDBcmp As Connection
        MyDBcmp = New Connection
        If Trim(Ccode.Text) = "" Then
            ErrMess(6, "", "", 0)
            Exit Sub
        Else
            Running = True
        End If
        If MsgBox("Η φόρτωση θα μεταφέρει ΜΟΝΟ τις νέες εγγραφές που υπάρχουν στο Backup", vbInformation + vbOKCancel, "ΠΡΟΣΟΧΗ") = vbCancel Then GoTo L2
        On Error GoTo ErrOpen
        ' Removing a leftover local copy first means the connection below can only open the
        ' freshly extracted file, never an older one.
        If Dir(My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".Mdb") <> "" Then
            Kill(My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".Mdb")
        End If
        If Dir(VB6.GetItemString(Disk, Disk.SelectedIndex) & ":\" & Trim(Ccode.Text) & ".zip") = "" Then
            ErrMess(10, "", "", 0)
            GoTo L2
        End If
        Lbl.Item(1).Text = "Αποσυμπίεση αρχείου..."
        Lbl.Item(1).Refresh()
        ChDir(My.Application.Info.DirectoryPath)
        ' Shell is called with Wait set to False, so it returns before 7za finishes; the database
        ' is opened only after DelayBack returns.
        Shell(My.Application.Info.DirectoryPath & "\7za x """ & VB6.GetItemString(Disk, Disk.SelectedIndex) & ":/" & Trim(Ccode.Text) & ".zip"" """ & Trim(Ccode.Text) & ".Mdb""", AppWinStyle.Hide, False, -1)
        DelayBack()
        MyDBcmp.CursorLocation = CursorLocationEnum.adUseClient
        MyDBcmp.ConnectionTimeout = 15
        MyDBcmp.ConnectionString = "DBQ=" & My.Application.Info.DirectoryPath & "\" & Trim(Ccode.Text) & ".mdb;Driver={Driver do Microsoft Access (*.mdb)};DriverId=25;"
        MyDBcmp.Open()
        If CheckDatabaseVer(MisCon, MyDBcmp) = False Then GoTo L1
        RestCmp1(MyDBcmp, TotRows)
        RestCmp2(MyDBcmp, TotRows)
        RestCmp3(MyDBcmp, TotRows)
        RestCmp4(MyDBcmp, TotRows)
        Lbl.Item(1).Text = ""
        ProgBar.Value = 0
        MsgBox("Εγινε μεταφορά " & TotRows & " εγγραφών", MsgBoxStyle.Information, "Φόρτωση Εταιρείας")
        GoTo L1
ErrOpen:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
L1:
        ' An error can jump here before Open succeeds, so the connection is closed only when its
        ' state shows it open.
        If (MyDBcmp.State And ObjectStateEnum.adStateOpen) <> 0 Then MyDBcmp.Close()
        MyDBcmp = Nothing
L2:
        Running = False
        On Error GoTo 0
    End Sub

#End Region

End Class
