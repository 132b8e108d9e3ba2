''' <summary>
''' Start-up (Main_Load before the login): LoadAppl on the shipped Appl.Bt, Connect to the shipped
''' MisAna.Mdb, the login's Lbprog.LoadParam for the working year, and steps of the upgrade chain
''' that CheckConvert runs on an older database.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadApplReadsTheShippedNewInstall()
        Run(Sub()
                ' The shipped Appl.Bt is pinned as a fresh install: nothing used, no demo and no
                ' run-code flag, and loading it shows no message.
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
                ' The file is deleted outright, so the Finally must restore it and load it again;
                ' otherwise every later test would start with no Appl.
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

    ' Param.Bt missing (the start makes it empty): the users' defaults, every menu right and the
    ' default colours, rather than a record of zeros.
    <Fact>
    Public Sub LoadParamWithoutParamBtGivesEveryUserEveryMenu()
        Run(Sub()
                File.Delete(Path.Combine(ProgDir, "Param.Bt"))
                Try
                    ' With the file gone, user 0's first menu right must be 1 and colour 5 must be
                    ' 12, not the zeros of an empty record.
                    LoadParamKeepingMult()
                    Assert.Equal(1, CInt(Param.MnuJobs(0, 0)))
                    Assert.Equal(12, CInt(Param.Colors(5)))
                Finally
                    ' Both the file and the loaded Param are put back even when an assertion
                    ' fails.
                    Restore("Param.Bt")
                    LoadParamKeepingMult()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectOpensTheShippedDatabase()
        Run(Sub()
                Disconnect()
                Assert.True(Connect())
                ' MisCon.State follows ADODB's ObjectStateEnum, where 1 means open and 0 means
                ' closed.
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
                ' The database is moved rather than deleted, so the Finally can move it back and
                ' reconnect for the tests that follow.
                File.Move(Db, Db & ".away")
                Try
                    Assert.False(Connect())
                    ' Only one message is checked, not its text, because the text depends on the
                    ' database engine.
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
                ' Field 0 is skipped because the insert below supplies Etos as 2090, so the copy
                ' holds only while Etos is the first column of Params.
                Dim Cols As String = String.Join(",", Enumerable.Range(1, Rs.Fields.Count - 1).Select(Function(I) Rs.Fields(I).Name))
                Rs.Close()
                MisCon.Execute("Insert Into Params (Etos," & Cols & ") Select 2090," & Cols & " From Params Where Etos=2022")
                MisCon.Execute("Update Params Set HmAxia=4321 Where Etos=2090")

                ' With rows for 2022 and 2090, asking for 2095 gives 2090 and its HmAxia of 4321.
                ' Asking for 2089 falls back to 2022, the latest year not after it.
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
                ' No Params row is expected at or before 2000, so the load shows the
                ' undefined-parameters message instead.
                Lbprog.LoadParam(2000)
                Assert.Equal({"Αόριστες παράμετροι έτους εργασίας."}, Shown)
                ' The working year's parameters are reloaded so GlParam is as the other tests
                ' expect.
                Lbprog.LoadParam(Year(Sdate))
            End Sub)
    End Sub

    ' Runs the conversion step Name of the upgrade chain (ConvMis) as CheckConvert calls it, then puts
    ' back the program version and the GenParam serial the step stamps.
    Private Shared Sub Convert(ByVal Name As String)
        ' The step changes the program version and the GenParam serial, so both are read first and
        ' written back in the Finally.
        Dim Ver As String = Appl.PrgVer, Ser As Object = Scalar("Select PrSerNo From GenParam")
        Try
            ' The step is a private Shared method with no parameters. A misspelt Name makes
            ' GetMethod return Nothing and the call throw, but the Finally still restores both
            ' values.
            GetType(ConvMis).GetMethod(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
        Finally
            Appl.PrgVer = Ver
            MisCon.Execute("Update GenParam Set PrSerNo='" & Trim(Ser & "") & "'")
        End Try
    End Sub

    ' The upgrade to 7.03 gives a fund of package 781 last rated in January 2020 its January 2021 rates.
    <Fact>
    Public Sub UpgradeTo703RatesA781FundLastRatedInAJanuary()
        Run(Sub()
                ' Fund 9781 belongs to package 781, and its only rates are those of January 2020,
                ' so Conv702 has to produce the January 2021 row the assertions read.
                EmployeeTests.AddRow("Tam", "Tcode='9781'", "Tper='ΟΛΚ ΔΟΚΙΜΗΣ'", "Ttameio='0001'", "Tpaket='781'")
                EmployeeTests.AddRow("TamIst", "Icode='9781'", "Ietos=2020", "Imonth=1", "Iplaf1=650000", "Iplaf2=650000", "Iposost1=200000", "Iposost2=600000", "Aplaf1=650000", "Aplaf2=650000", "Aposost1=200000", "Aposost2=600000")
                Try
                    Convert("Conv702")
                    Assert.Equal(175700, CInt(Scalar("Select Iposost1 From TamIst Where Icode='9781' And Ietos=2021 And Imonth=1")))
                    Assert.Equal(582140, CInt(Scalar("Select Aposost2 From TamIst Where Icode='9781' And Ietos=2021 And Imonth=1")))
                    Assert.Empty(Shown)
                Finally
                    MisCon.Execute("Delete From TamIst Where Icode='9781'")
                    MisCon.Execute("Delete From Tam Where Tcode='9781'")
                End Try
            End Sub)
    End Sub

    ' The upgrade to 5.55 raises the ceiling of a February 2019 row, and leaves 2018's.
    <Fact>
    Public Sub UpgradeTo555RaisesTheCeilingOfAFebruary2019Row()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='9554'", "Tper='ΠΛΑΦΟΝ ΔΟΚΙΜΗΣ'", "Ttameio='0001'", "Tpaket='101'")
                ' Two rows share the same ceiling, one for January 2018 and one for February 2019,
                ' so the step can be seen to pick by year and month.
                For Each D As String() In {({"2018", "1"}), ({"2019", "2"})}
                    EmployeeTests.AddRow("TamIst", "Icode='9554'", "Ietos=" & D(0), "Imonth=" & D(1), "Iplaf1=586080", "Iplaf2=586080", "Iposost1=30000", "Iposost2=30000", "Aplaf1=586080", "Aplaf2=586080", "Aposost1=30000", "Aposost2=30000")
                Next
                Try
                    Convert("Conv554")
                    ' A count of exactly one shows the 2019 row was updated in place and not
                    ' duplicated.
                    Assert.Equal(1, CInt(Scalar("Select Count(*) From TamIst Where Icode='9554' And Ietos=2019 And Imonth=2")))
                    Assert.Equal(650000, CInt(Scalar("Select Iplaf1 From TamIst Where Icode='9554' And Ietos=2019 And Imonth=2")))
                    Assert.Equal(586080, CInt(Scalar("Select Iplaf1 From TamIst Where Icode='9554' And Ietos=2018 And Imonth=1")))
                    Assert.Empty(Shown)
                Finally
                    MisCon.Execute("Delete From TamIst Where Icode='9554'")
                    MisCon.Execute("Delete From Tam Where Tcode='9554'")
                End Try
            End Sub)
    End Sub

    ' The upgrade to 5.51 makes the 2020 parameters from 2019's, whose expense labels hold an apostrophe.
    <Fact>
    Public Sub UpgradeTo551CopiesA2019RowWithAnApostrophe()
        Run(Sub()
                ' The doubled apostrophe is SQL escaping, so the stored label holds a single
                ' apostrophe, which the step must carry into 2020 unchanged.
                EmployeeTests.AddRow("Params", "Etos=2019", "ExodLekt='ΕΞΟΔΑ Γ'' ΤΡΙΜΗΝΟΥ'", "HmAxia=3000")
                Try
                    Convert("Conv550")
                    Assert.Equal("ΕΞΟΔΑ Γ' ΤΡΙΜΗΝΟΥ", Trim(Scalar("Select ExodLekt From Params Where Etos=2020")))
                    Assert.Equal(3000, CInt(Scalar("Select HmAxia From Params Where Etos=2020")))
                    Assert.Empty(Shown)
                Finally
                    MisCon.Execute("Delete From Params Where Etos In (2019,2020)")
                End Try
            End Sub)
    End Sub
End Class

''' <summary>
''' The licence count: GetCode at the start (after the login) and AddUsed at the close. From 15 July
''' to 31 August neither counts nor locks, so each test states what the code does on the day it runs.
''' </summary>
Public Class LicenceTests
    ''' <summary>
    ''' The value is computed once, when the class is first used. It is True when the month is 7 and
    ''' the day is 15 or later, or when the month is 8; on day 14 of month 7 it is False.
    ''' </summary>
    Private Shared ReadOnly Break As Boolean = (Month(Now) = 7 And Microsoft.VisualBasic.Day(Now) >= 15) Or Month(Now) = 8

    ' Runs Body on the shipped Appl with the given counts and puts the shipped Appl back.
    Private Shared Sub WithAppl(ByVal PrgUsed As Short, ByVal Body As Action)
        Run(Sub()
                LoadAppl(True)
                ' The counts are set on the loaded Appl only; 10 + 5 sets the limit that the
                ' PrgUsed values below are measured against.
                Appl.UseFree = 10 : Appl.UseNo = 5 : Appl.PrgUsed = PrgUsed
                Try
                    Body()
                Finally
                    ' Restoring the file matters because AddUsed and the close can write Appl.Bt;
                    ' without it, later tests would see altered counts.
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ANewInstallStartsWithoutAskingForTheCode()
        Run(Sub()
                LoadAppl(True)
                ' A fresh install neither asks for the code nor warns, whatever the day.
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
                             ' With 12 used, the expected 3 runs left matches 10 + 5 − 12.
                             Assert.Equal({"Το πρόγραμμα θα τρέξει ακόμη 3 φορές χωρίς ανανέωση κωδικού."}, Shown)
                         End If
                     End Sub)
    End Sub

    <Fact>
    Public Sub WhenTheDaysAreUsedUpTheCodeIsAskedFor()
        ' At 16, one past 10 + 5, the code is asked for, except in the July–August break, when
        ' GetCode returns False.
        WithAppl(16, Sub() Assert.Equal(Not Break, GetCode(True)))
    End Sub

    <Fact>
    Public Sub ARunCodeFlagAsksForTheCodeAtOnce()
        WithAppl(0, Sub()
                        Appl.RunCod = True
                        ' The run-code flag alone asks for the code even with nothing used, this
                        ' time through GetCode(False).
                        Assert.Equal(Not Break, GetCode(False))
                    End Sub)
    End Sub

    <Fact>
    Public Sub ADemoNeverAsksForTheCode()
        WithAppl(16, Sub()
                         Appl.Demo = True
                         ' This is asserted whatever the day, so a demo stays silent even past the
                         ' limit.
                         Assert.False(GetCode(True))
                         Assert.Empty(Shown)
                     End Sub)
    End Sub

    <Fact>
    Public Sub AddUsedCountsADayOnceAndTheCloseStoresIt()
        WithAppl(3, Sub()
                        ' Setting the last date to yesterday makes the first AddUsed start a new
                        ' day; the second call on the same day must not add again.
                        Appl.LastDate = Today.AddDays(-1)
                        AddUsed()
                        AddUsed()
                        Assert.True(LoadAppl(False))
                        LoadAppl(True)
                        ' Outside the break, 3 becomes 4 and the date becomes today; inside it,
                        ' both stay as they were, so only the count is checked then.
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
                        ' A demo keeps its count of 3 even on a new day.
                        Assert.Equal(3, CInt(Appl.PrgUsed))
                    End Sub)
    End Sub
End Class
