''' <summary>
''' Back up and restore: the whole database to a drive (BackRest), one company zipped to a
''' drive (BackRestCmp) and the vendor backup (BackAna), opened as the menus and the toolbar open
''' them. Drive C is the folder C: in the program's folder, started from there as the README says.
''' Also the obligations calendar, whose rows are found again with Rtrim(Hetos), and the move of
''' the database to a SQL Server (RdbmsObj).
''' </summary>
Public Class BackupTests
    ''' <summary>Makes drive C as the README says; the path of its folder.</summary>
    Private Shared Function DriveC() As String
        Directory.SetCurrentDirectory(ProgDir)
        Return Directory.CreateDirectory(Path.Combine(ProgDir, "C:")).FullName
    End Function

    ''' <summary>
    ''' Opens a dialog of type T with Open, as the program does (modal), and runs Body on it inside
    ''' its modal loop, where the message boxes Body leads to are answered (after Other, if given);
    ''' then closes it, and disposes of it once its loop has ended: Mono gives it the message boxes
    ''' shown over it as owned forms, whose finalizers at exit would lay it out again with its
    ''' images gone (a fatal error on the finalizer thread).
    ''' </summary>
    Private Shared Sub InDialog(Of T As Form)(ByVal Open As Action, ByVal Body As Action(Of T), Optional ByVal Other As Func(Of Form, Boolean) = Nothing)
        Dim Posted As Boolean = False
        Dim Failure As Exception = Nothing
        Dim Dialog As Form = Nothing
        AnswerForm = Function(D As Form)
                         If Not TypeOf D Is T Then Return Other IsNot Nothing AndAlso Other(D)
                         Dialog = D
                         If Not Posted Then
                             Posted = True
                             D.BeginInvoke(Sub()
                                               Try
                                                   Body(CType(D, T))
                                               Catch Ex As Exception
                                                   Failure = Ex
                                               Finally
                                                   If Not D.IsDisposed Then D.Close()
                                               End Try
                                           End Sub)
                         End If
                         Return True
                     End Function
        Open()
        If Dialog IsNot Nothing Then Dialog.Dispose()
        If Failure IsNot Nothing Then Throw New Exception(Failure.Message, Failure)
    End Sub

    <Fact>
    Public Sub RestoresTheDatabaseBackedUpToADrive()
        Run(Sub()
                Dim C As String = DriveC()
                File.Delete(Path.Combine(C, "MisAna.Mdb"))
                CompanyTests.NewCompany("B80", "ΠΑΛΙΑ ΕΠΩΝΥΜΙΑ")
                ' As ProgramMenu(501) opens it for an Access database.
                InDialog(Of BackRest)(Sub() Forms.BackRest.ShowDialog(),
                                      Sub(F)
                                          F.Disk.SelectedItem = "C"c
                                          F.Button1.PerformClick()
                                          ' Copied byte for byte (through strings, code page 1253).
                                          Assert.Equal(File.ReadAllBytes(Path.Combine(ProgDir, "MisAna.Mdb")), File.ReadAllBytes(Path.Combine(C, "MisAna.Mdb")))
                                      End Sub)
                Dim Cd As LbCompDt = CompanyTests.OpenCompany(2, "B80")
                TypeInto(Cd, Cd.Cepon, "ΝΕΑ ΕΠΩΝΥΜΙΑ")
                Cd.SaveBut.PerformClick()
                Assert.Equal("ΝΕΑ ΕΠΩΝΥΜΙΑ", Trim(Scalar("Select Cepon From Company Where Ccode='B80'")))
                InDialog(Of BackRest)(Sub() Forms.BackRest.ShowDialog(),
                                      Sub(F)
                                          F.Disk.SelectedItem = "C"c
                                          F.Button2.PerformClick()
                                      End Sub)
                Assert.Equal(1, MisCon.State)
                Assert.Equal("ΠΑΛΙΑ ΕΠΩΝΥΜΙΑ", Trim(Scalar("Select Cepon From Company Where Ccode='B80'")))
                Assert.Equal(2, Shown.Where(Function(S) S = "H εργασία εκτελέστηκε κανονικά.").Count())
                Assert.Equal(3, Shown.Count)
            End Sub)
    End Sub

    ' A backup that can't be read (another program holds it open) is not loaded, and the
    ' database stays as it was.
    <Fact>
    Public Sub KeepsTheDatabaseWhenTheBackupCannotBeRead()
        Run(Sub()
                Dim C As String = DriveC()
                CompanyTests.NewCompany("B85", "ΠΡΙΝ ΤΗ ΦΟΡΤΩΣΗ")
                InDialog(Of BackRest)(Sub() Forms.BackRest.ShowDialog(),
                                      Sub(F)
                                          F.Disk.SelectedItem = "C"c
                                          F.Button1.PerformClick()
                                          Using Held As New FileStream(Path.Combine(C, "MisAna.Mdb"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                                              F.Button2.PerformClick()
                                          End Using
                                      End Sub)
                Assert.Equal(1, MisCon.State)
                Assert.Equal("ΠΡΙΝ ΤΗ ΦΟΡΤΩΣΗ", Trim(Scalar("Select Cepon From Company Where Ccode='B85'")))
                Assert.Equal(3, Shown.Count)
                Assert.Equal("H εργασία εκτελέστηκε κανονικά.", Shown(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub RestoresACompanyZippedToADrive()
        Run(Sub()
                Dim C As String = DriveC()
                File.Delete(Path.Combine(C, "B81.zip"))
                CompanyTests.NewCompany("B81", "ΦΥΛΑΞΗ Ε.Π.Ε.")
                ' An address and a department named with an apostrophe, as Γ' and Β' are written.
                EmployeeTests.AddRow("Ergaz", "Ccode='B81'", "Ecode='0001'", "Eepon='ΠΑΠΑΔΟΠΟΥΛΟΣ'", "Eodos='Γ'' ΣΕΠΤΕΜΒΡΙΟΥ'")
                EmployeeTests.AddRow("Tmima", "Ccode='B81'", "TmCod='02'", "TmPer='ΒΑΡΔΙΑ Β'''")
                ' Its ΕΡΓΑΝΗ data: the contract kind (Esymb) and the code beside it (AmCode).
                EmployeeTests.AddRow("ErgRest", "Ccode='B81'", "Ecode='0001'", "Esymb=1", "AmCode='0052'")
                ' As ProgramMenu(502) opens it.
                Forms.BackRestCmp.MdiParent = Forms.Main : Forms.BackRestCmp.Show()
                Dim F As BackRestCmp = Forms.BackRestCmp
                TypeInto(F, F.Ccode, "B81")
                ' The user goes on to the drive: Ccode_Leave shows the company.
                F.ActiveControl = F.Disk
                Assert.Equal("ΦΥΛΑΞΗ Ε.Π.Ε.", F.Cepon.Text)
                F.Disk.SelectedItem = "C"
                F.Button1.PerformClick()
                Assert.True(File.Exists(Path.Combine(C, "B81.zip")))
                MisCon.Execute("Delete From Ergaz Where Ccode='B81'")
                MisCon.Execute("Delete From ErgRest Where Ccode='B81'")
                MisCon.Execute("Delete From Tmima Where Ccode='B81'")
                F.Button2.PerformClick()
                Assert.Equal("ΠΑΠΑΔΟΠΟΥΛΟΣ", Trim(Scalar("Select Eepon From Ergaz Where Ccode='B81' And Ecode='0001'")))
                Assert.Equal("Γ' ΣΕΠΤΕΜΒΡΙΟΥ", Trim(Scalar("Select Eodos From Ergaz Where Ccode='B81' And Ecode='0001'")))
                Assert.Equal("ΒΑΡΔΙΑ Β'", Trim(Scalar("Select TmPer From Tmima Where Ccode='B81' And TmCod='02'")))
                Assert.Equal(1, CInt(Scalar("Select Esymb From ErgRest Where Ccode='B81' And Ecode='0001'")))
                Assert.Equal("0052", Trim(Scalar("Select AmCode From ErgRest Where Ccode='B81' And Ecode='0001'")))
                Assert.Equal(2, Shown.Where(Function(S) S.StartsWith("Εγινε μεταφορά ")).Count())
                Assert.Equal(3, Shown.Count)
            End Sub)
    End Sub

    ' A company's backup holds its own rotating-schedule departments and no other company's, so
    ' loading it back brings in none of those; a load answered with Άκυρο leaves the form free to close.
    <Fact>
    Public Sub KeepsToTheCompanyAndClosesAfterACancelledLoad()
        Run(Sub()
                Dim C As String = DriveC()
                File.Delete(Path.Combine(C, "B83.zip"))
                CompanyTests.NewCompany("B83", "ΤΜΗΜΑΤΑ Α.Ε.")
                CompanyTests.NewCompany("B84", "ΑΛΛΗ Α.Ε.")
                EmployeeTests.AddRow("Tmima", "Ccode='B83'", "TmCod='01'", "TmPer='ΤΑΜΕΙΟ'")
                EmployeeTests.AddRow("Tmima", "Ccode='B84'", "TmCod='01'", "TmPer='ΑΠΟΘΗΚΗ'")
                Forms.BackRestCmp.MdiParent = Forms.Main : Forms.BackRestCmp.Show()
                Dim F As BackRestCmp = Forms.BackRestCmp
                TypeInto(F, F.Ccode, "B83")
                F.ActiveControl = F.Disk
                F.Disk.SelectedItem = "C"
                F.Button1.PerformClick()
                MisCon.Execute("Delete From Tmima Where Ccode In ('B83','B84')")
                F.Button2.PerformClick()
                Assert.Equal("ΤΑΜΕΙΟ", Trim(Scalar("Select TmPer From Tmima Where Ccode='B83'")))
                Assert.Equal(0, CInt(Scalar("Select Count(*) From Tmima Where Ccode='B84'")))
                ' The load's warning (a message box) answered with Άκυρο.
                AnswerForm = Function(D As Form)
                                 If D.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) Is Nothing Then Return False
                                 D.DialogResult = DialogResult.Cancel
                                 Return True
                             End Function
                F.Button2.PerformClick()
                F.Button3.PerformClick()
                Assert.True(F.IsDisposed)
            End Sub)
    End Sub

    ' A backup made while the backup still copied every company's rotating schedules holds
    ' another company's departments, details and schedules too; loading one company brings in
    ' its own alone.
    <Fact>
    Public Sub LoadsOnlyTheCompanysSchedulesFromAnOlderBackup()
        Run(Sub()
                Dim C As String = DriveC()
                File.Delete(Path.Combine(C, "B86.zip"))
                CompanyTests.NewCompany("B86", "ΚΥΛΙΟΜΕΝΑ Α.Ε.")
                CompanyTests.NewCompany("B87", "ΑΛΛΑ ΚΥΛΙΟΜΕΝΑ Α.Ε.")
                Forms.BackRestCmp.MdiParent = Forms.Main : Forms.BackRestCmp.Show()
                Dim F As BackRestCmp = Forms.BackRestCmp
                TypeInto(F, F.Ccode, "B86")
                F.ActiveControl = F.Disk
                F.Disk.SelectedItem = "C"
                ' The older backup: the program's B86.Mdb, with B87's rows added, zipped again.
                F.Button1.PerformClick()
                Dim Older As New ADODB.Connection
                Older.Open("DBQ=" & Path.Combine(ProgDir, "B86.Mdb"))
                For Each Table As String In {"Tmima", "TmimaDet", "Kyliom1", "Kyliom2"}
                    Dim Rs As New ADODB.Recordset
                    Rs.Open("Select * From " & Table & " Where 1=0", Older, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    Dim Vals As New List(Of String)
                    For I As Integer = 0 To Rs.Fields.Count - 1
                        Vals.Add(If(I = 0, "'B87'", If(Rs.Fields(I).Type = ADODB.DataTypeEnum.adChar Or Rs.Fields(I).Type = ADODB.DataTypeEnum.adVarWChar, "'01'", "1")))
                    Next
                    Rs.Close()
                    Older.Execute("Insert Into " & Table & " Values (" & String.Join(",", Vals) & ")")
                Next
                Older.Close()
                File.Delete(Path.Combine(C, "B86.zip"))
                Using Zip As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(Path.Combine(ProgDir, "7za"), "a C:/B86.zip B86.Mdb") With {.WorkingDirectory = ProgDir, .UseShellExecute = False, .RedirectStandardOutput = True})
                    Zip.StandardOutput.ReadToEnd()
                    Zip.WaitForExit()
                End Using
                F.Button2.PerformClick()
                For Each Table As String In {"Tmima", "TmimaDet", "Kyliom1", "Kyliom2"}
                    Assert.Equal(0, CInt(Scalar("Select Count(*) From " & Table & " Where Ccode='B87'")))
                Next
                Assert.Equal(2, Shown.Where(Function(S) S.StartsWith("Εγινε μεταφορά ")).Count())
                Assert.Equal(3, Shown.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub LeavesTheProgramConnected()
        Run(Sub()
                CompanyTests.NewCompany("B82", "ΜΕΤΑ ΤΗ ΦΥΛΑΞΗ")
                ' The message box shown while disconnected asks to wait for 7za, which runs apart.
                InDialog(Of BackAna)(Sub() Forms.Main.MainTools.Items(14).PerformClick(),
                                     Sub(F) F.Button1.PerformClick(),
                                     Function(D)
                                         For I As Integer = 1 To 300
                                             If MisCon.State = ADODB.ObjectStateEnum.adStateOpen OrElse Not Zipping() Then Exit For
                                             Thread.Sleep(100)
                                         Next
                                         Return False
                                     End Function)
                Assert.Equal(1, MisCon.State)
                ' The zip of a small database is refused (message 106) and deleted, before any upload.
                Assert.Equal(3, Shown.Count)
                Assert.StartsWith("To Backup δεν μπορεί να δημιουργηθεί.", Shown(2))
                Forms.Main.MainTools.Items(0).PerformClick()
                Dim S As LbCompSrch = Forms.LbCompSrch
                Application.DoEvents()
                S.ActiveControl = S.SrchTxt
                S.SrchTxt.Text = If(CompSrt = 1, "ΜΕΤΑ", "B82")
                Raise(S.SrchTxt, "OnKeyUp", New KeyEventArgs(Keys.A))
                S.Grd.Row = 1
                S.Grd.Col = 0
                Assert.Equal("B82", Trim(S.Grd.Text))
            End Sub)
    End Sub

    ''' <summary>Whether a 7za that the program started runs.</summary>
    Private Shared Function Zipping() As Boolean
        For Each P As Diagnostics.Process In Diagnostics.Process.GetProcessesByName("7za")
            Try
                Dim Stat() As String = File.ReadAllText("/proc/" & P.Id & "/stat").Split(" "c)
                If Stat(2) <> "Z" AndAlso Stat(3) = CStr(Diagnostics.Process.GetCurrentProcess().Id) Then Return True
            Catch Ex As IOException
            End Try
        Next
        Return False
    End Function

    ''' <summary>Opens the obligation form in Mode (1 insert, 2 change, 3 delete) for a row, as LbHmerSrch does.</summary>
    Private Shared Function OpenObligation(ByVal Mode As Byte, Optional ByVal Hdate As String = "", Optional ByVal Hetos As String = "") As LbHmerDt
        Ergasia(29) = Mode
        Gcode(29) = Hdate & Hetos & New String(" "c, 4 - Len(Hetos))
        Forms.LbHmerDt.MdiParent = Forms.Main : Forms.LbHmerDt.Show()
        Return Forms.LbHmerDt
    End Function

    ' Ημερολόγιο Υποχρεώσεων: the form finds its row by Rtrim(Hetos)='<year>', which for an
    ' obligation whose year is left empty compares '' with '    '.
    <Fact>
    Public Sub ReopensChangesAndDeletesObligationsWithAndWithoutAYear()
        Run(Sub()
                For Each Etos As String In {"", "2022"}
                    Dim F As LbHmerDt = OpenObligation(1)
                    TypeInto(F, F.Ccode, "")
                    TypeInto(F, F.Hdate, "20/03")
                    TypeInto(F, F.Hetos, Etos)
                    TypeInto(F, F.Hsxol, "ΑΠΔ")
                    F.SaveBut.PerformClick()
                    F = OpenObligation(2, "0320", Etos)
                    Assert.Equal("ΑΠΔ", F.Hsxol.Text)
                    TypeInto(F, F.Hsxol, "ΑΠΔ ΜΗΝΟΣ")
                    F.SaveBut.PerformClick()
                    Assert.Equal("ΑΠΔ ΜΗΝΟΣ", Trim(Scalar("Select Hsxol From Hmerol Where Hdate='0320' And Hetos='" & Etos & "'")))
                    OpenObligation(3, "0320", Etos).SaveBut.PerformClick()
                    Assert.Equal(0, CInt(Scalar("Select Count(*) From Hmerol Where Hdate='0320'")))
                Next
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' SQL Server with no MisAna yet: the new database that RdbmsObj builds is filled from the
    ' Access file (here the shipped one, as what other tests leave is not the job's), with a company
    ' whose name holds an apostrophe.
    <Fact>
    Public Sub MovesACompanyWithAnApostropheToTheServer()
        Run(Sub()
                Dim Live As ADODB.Connection = MisCon
                Dim Db As String = Path.Combine(ProgDir, "MisAna.Mdb")
                Dim Server As String = Path.Combine(ProgDir, "B89Server.db")
                Live.Close()
                File.Copy(Db, Db & ".B89", True)
                Restore("MisAna.Mdb")
                Live.Open()
                Try
                    CompanyTests.NewCompany("B89", "Γ' ΣΕΠΤΕΜΒΡΙΟΥ Ο.Ε.")
                    File.Create(Server).Close()
                    MisCon = New ADODB.Connection
                    MisCon.Open("driver={SQL Server};server=.;database=B89Server;")
                    ' What its ShowDialog runs, once the form is up.
                    GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.RdbmsObj, {EventArgs.Empty})
                    Assert.Empty(Shown)
                    Assert.Equal("Γ' ΣΕΠΤΕΜΒΡΙΟΥ Ο.Ε.", Trim(Scalar("Select Cepon From Company Where Ccode='B89'")))
                Finally
                    If MisCon IsNot Live Then MisCon.Close()
                    MisCon = Live
                    Live.Close()
                    File.Copy(Db & ".B89", Db, True)
                    File.Delete(Db & ".B89")
                    File.Delete(Server)
                    Live.Open()
                End Try
            End Sub)
    End Sub
End Class
