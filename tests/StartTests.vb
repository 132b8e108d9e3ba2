''' <summary>
''' Start-up (Main_Load before the login): LoadAppl on the shipped Appl.Bt, Connect to the shipped
''' MisAna.Mdb, and the login's Lbprog.LoadParam for the working year.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadApplReadsTheShippedNewInstall()
        Run(Sub()
                Assert.True(LoadAppl(True))
                Assert.Equal("7.94", Appl.PrgVer)
                Assert.Equal(0, CInt(Appl.AccSql))
                Assert.Equal(0, CInt(Appl.PrgUsed))
                Assert.False(Appl.Demo)
                Assert.False(Appl.RunCod)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadApplWithoutApplBtSaysTheSystemFileIsMissing()
        Run(Sub()
                File.Delete(Path.Combine(ProgDir, "Appl.Bt"))
                Try
                    Assert.False(LoadAppl(True))
                    Assert.Equal({"To αρχείο συστήματος δεν υπάρχει."}, Shown)
                Finally
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectOpensTheShippedDatabase()
        Run(Sub()
                Disconnect()
                Assert.True(Connect())
                Assert.Equal(1, MisCon.State)
                Assert.Equal("7.94", Trim(Scalar("Select DbVer From GenParam")))
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectWithoutTheDatabaseShowsTheErrorAndFails()
        Run(Sub()
                Dim Db As String = Path.Combine(ProgDir, "MisAna.Mdb")
                Disconnect()
                File.Move(Db, Db & ".away")
                Try
                    Assert.False(Connect())
                    Assert.Single(Shown)
                    Assert.Equal(0, MisCon.State)
                Finally
                    File.Move(Db & ".away", Db)
                    Connect()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadParamTakesTheLatestYearNotAfterTheOneAsked()
        Run(Sub()
                ' A copy of the shipped 2022 row for 2090, with its own day value.
                Dim Rs As New ADODB.Recordset
                Rs.Open("Select * From Params Where Etos=2022", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                Dim Cols As String = String.Join(",", Enumerable.Range(1, Rs.Fields.Count - 1).Select(Function(I) Rs.Fields(I).Name))
                Rs.Close()
                MisCon.Execute("Insert Into Params (Etos," & Cols & ") Select 2090," & Cols & " From Params Where Etos=2022")
                MisCon.Execute("Update Params Set HmAxia=4321 Where Etos=2090")

                Lbprog.LoadParam(2095)
                Assert.Equal(2090, CInt(GlParam.Etos))
                Assert.Equal(4321, CInt(GlParam.HmAxia))
                Lbprog.LoadParam(2089)
                Assert.Equal(2022, CInt(GlParam.Etos))
                Assert.Empty(Shown)
                MisCon.Execute("Delete From Params Where Etos=2090")
            End Sub)
    End Sub

    <Fact>
    Public Sub LoadParamWithoutAYearSaysTheParametersAreUndefined()
        Run(Sub()
                Lbprog.LoadParam(2000)
                Assert.Equal({"Αόριστες παράμετροι έτους εργασίας."}, Shown)
                Lbprog.LoadParam(Year(Sdate))
            End Sub)
    End Sub
End Class

''' <summary>
''' The licence count: GetCode at the start (after the login) and AddUsed at the close. From 15 July
''' to 31 August neither counts nor locks, so each test states what the code does on the day it runs.
''' </summary>
Public Class LicenceTests
    Private Shared ReadOnly Break As Boolean = (Month(Now) = 7 And Microsoft.VisualBasic.Day(Now) >= 15) Or Month(Now) = 8

    ' Runs Body on the shipped Appl with the given counts and puts the shipped Appl back.
    Private Shared Sub WithAppl(ByVal PrgUsed As Short, ByVal Body As Action)
        Run(Sub()
                LoadAppl(True)
                Appl.UseFree = 10 : Appl.UseNo = 5 : Appl.PrgUsed = PrgUsed
                Try
                    Body()
                Finally
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ANewInstallStartsWithoutAskingForTheCode()
        Run(Sub()
                LoadAppl(True)
                Assert.False(GetCode(True))
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub AfterTheFreeDaysTheStartWarnsHowManyRunsAreLeft()
        WithAppl(12, Sub()
                         Assert.False(GetCode(True))
                         If Break Then
                             Assert.Empty(Shown)
                         Else
                             Assert.Equal({"Το πρόγραμμα θα τρέξει ακόμη 3 φορές χωρίς ανανέωση κωδικού."}, Shown)
                         End If
                     End Sub)
    End Sub

    <Fact>
    Public Sub WhenTheDaysAreUsedUpTheCodeIsAskedFor()
        WithAppl(16, Sub() Assert.Equal(Not Break, GetCode(True)))
    End Sub

    <Fact>
    Public Sub ARunCodeFlagAsksForTheCodeAtOnce()
        WithAppl(0, Sub()
                        Appl.RunCod = True
                        Assert.Equal(Not Break, GetCode(False))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ADemoNeverAsksForTheCode()
        WithAppl(16, Sub()
                         Appl.Demo = True
                         Assert.False(GetCode(True))
                         Assert.Empty(Shown)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddUsedCountsADayOnceAndTheCloseStoresIt()
        WithAppl(3, Sub()
                        Appl.LastDate = Today.AddDays(-1)
                        AddUsed()
                        AddUsed()
                        Assert.True(LoadAppl(False))
                        LoadAppl(True)
                        Assert.Equal(If(Break, 3, 4), CInt(Appl.PrgUsed))
                        If Not Break Then Assert.Equal(Today, Appl.LastDate.Date)
                    End Sub)
    End Sub

    <Fact>
    Public Sub AddUsedDoesNotCountADemo()
        WithAppl(3, Sub()
                        Appl.Demo = True
                        Appl.LastDate = Today.AddDays(-1)
                        AddUsed()
                        Assert.Equal(3, CInt(Appl.PrgUsed))
                    End Sub)
    End Sub
End Class
