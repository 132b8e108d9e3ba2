Public Class StatementTests
    ''' <summary>The lines a report put into the print preview (Lbprint) it opened.</summary>
    Private Shared Function Printed() As String()
        Dim L As Lbprint = Application.OpenForms.OfType(Of Lbprint)().Single()
        Dim Field = Function(Name As String) GetType(Lbprint).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(L)
        Return CType(Field("PrtLines"), String()).Take(CInt(Field("PrtCount"))).ToArray()
    End Function

    ' Οικοδομικά/Εκτυπώσεις/Πραγματοποιηθέντα Ημερομίσθια: two projects sharing phase 0001, each
    ' line of phase days under its own project.
    <Fact>
    Public Sub J72PrintsEachProjectsPhasesUnderIt()
        Run(Sub()
                CompanyTests.NewCompany("O01", "ΟΙΚΟΔΟΜΙΚΗ Α.Ε.")
                EmployeeTests.AddRow("Jobs", "Jcode='0001'", "Jper='ΘΕΜΕΛΙΑ'")
                EmployeeTests.AddRow("Jobs", "Jcode='0002'", "Jper='ΣΚΕΛΕΤΟΣ'")
                EmployeeTests.AddRow("Project", "Ccode='O01'", "Pcode='1001'", "Pper='ΠΟΛΥΚΑΤΟΙΚΙΑ Α'", "Faseis='00020001'", "Fensima0=50", "Fensima1=100")
                EmployeeTests.AddRow("Project", "Ccode='O01'", "Pcode='1002'", "Pper='ΠΟΛΥΚΑΤΟΙΚΙΑ Β'", "Faseis='0002'", "Fensima0=80")
                EmployeeTests.AddRow("Oik", "Ccode='O01'", "Pcode='1001'", "Jcode='0001'", "Ecode='1'", "Oetos=2022", "Omonth=3", "Odays=20")
                EmployeeTests.AddRow("Oik", "Ccode='O01'", "Pcode='1001'", "Jcode='0002'", "Ecode='1'", "Oetos=2022", "Omonth=3", "Odays=5")
                EmployeeTests.AddRow("Oik", "Ccode='O01'", "Pcode='1002'", "Jcode='0002'", "Ecode='2'", "Oetos=2022", "Omonth=3", "Odays=30")
                Scomp = "O01"
                ProgramMenu(612)
                Forms.PrtOik.Button1.PerformClick()
                ' Each project's heading, then its ten phase slots: done, planned, left.
                Dim Lines As String() = Printed()
                Assert.Equal(22, Lines.Length)
                Assert.StartsWith("ΟΙΚΟΔΟΜΙΚΗ Α.Ε.", Lines(0))
                Assert.Contains("ΠΟΛΥΚΑΤΟΙΚΙΑ Α", Lines(0))
                Assert.Equal("ΣΚΕΛΕΤΟΣ".PadRight(41) & "          5          50      45", Lines(1).Substring(0, 72))
                Assert.Equal("ΘΕΜΕΛΙΑ".PadRight(41) & "         20         100      80", Lines(2).Substring(0, 72))
                Assert.Contains("ΠΟΛΥΚΑΤΟΙΚΙΑ Β", Lines(11))
                Assert.Equal("ΣΚΕΛΕΤΟΣ".PadRight(41) & "         30          80      50", Lines(12).Substring(0, 72))
            End Sub)
    End Sub

    ''' <summary>A company and its daily-wage employees 1 and 2 (schedule 0001, Monday to Friday), hired 01/01/2022.</summary>
    Private Shared Sub Hire(ByVal Company As String)
        CompanyTests.NewCompany(Company, "ΚΑΤΑΣΤΑΣΕΙΣ Α.Ε.")
        EmployeeTests.AddReferences(Company)
        Scomp = Company
        For Each Code As String In {"1", "2"}
            Dim F As ErgDt = EmployeeTests.OpenEmployee(1)
            EmployeeTests.TypeEmployee(F, Code, "ΕΡΓΑΖΟΜΕΝΟΣ " & Code, If(Code = "1", "123456783", "111111111"))
            F.SaveBut.PerformClick()
            Gcode(11) = Company.PadRight(10) & Code
            Ergasia(14) = 1
            Dim D As ErgDatesDt = Forms.ErgDatesDt
            D.MdiParent = Forms.Main : D.Show()
            TypeInto(D, D.Dpros, "01/01/2022")
            D.SaveBut.PerformClick()
            Ergasia(13) = 1
            Dim A As ErgApodDt = Forms.ErgApodDt
            A.MdiParent = Forms.Main : A.Show()
            TypeInto(A, A.Ietos, "2022")
            TypeInto(A, A.Imon, "1")
            TypeInto(A, A.Iapod, "50,00")
            TypeInto(A, A.Ihours, "8")
            TypeInto(A, A.Iorario, "0001")
            A.SaveBut.PerformClick()
        Next
    End Sub

    ' Βοηθητικές/Γενικές Εργασίες/Ορισμός Μενού Χρηστών for user 1: the stored rights are ticked,
    ' a click unticks one, and leaving design mode (Exodos) stores it.
    <Fact>
    Public Sub J87TicksAUsersRightsAndStoresAChange()
        Run(Sub()
                Param.MnuJobs(1, 101) = 1 : Param.MnuJobs(1, 102) = 0
                AnswerForm = Function(D As Form)
                                 If D.Text <> "Επιλογή Χρήστη" Then Return False
                                 D.Controls.OfType(Of TextBox)().Single().Text = "1"
                                 D.Controls.OfType(Of Button)().First(Function(B) B.Text = "OK").PerformClick()
                                 Return True
                             End Function
                Try
                    ProgramMenu(511)
                    Assert.Empty(Shown)
                    Assert.True(Forms.Main.Mn1101.Checked)
                    Assert.False(Forms.Main.Mn1102.Checked)
                    Forms.Main.Mn1101.PerformClick()
                    Forms.Main.Exodos()
                    Assert.Equal({"Επιβεβαίωση καταχώρησης δικαιωμάτων"}, Shown)
                    Assert.Equal(0, Param.MnuJobs(1, 101))
                    Assert.Equal(9, CInt(Suser))
                Finally
                    MnuDezine = False : Suser = 9
                End Try
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια/Ενημέρωση Μισθοδοσίας: a department whose programme gives group 0 the
    ' morning shift on 1-10 March, weekend included, and rest days after.
    <Fact>
    Public Sub J76PaysTheDaysOfTheProgramme()
        Run(Sub()
                Hire("K01")
                EmployeeTests.AddRow("Tmima", "Ccode='K01'", "TmCod='0001'", "TmPer='ΒΑΡΔΙΕΣ'", "TmeDays=5", "TmBard=1", "TmaOra1='08:00'", "TmeOra1='16:00'", "TmAuto=1", "TmEnhm=1", "TmEnerg=1")
                For Each Code As String In {"1", "2"}
                    EmployeeTests.AddRow("TmimaDet", "Ccode='K01'", "TmCod='0001'", "TmBardNo=0", "Ecode='" & Code & "'")
                Next
                For Dd As Integer = 1 To 31
                    EmployeeTests.AddRow("Kyliom1", "Ccode='K01'", "TmCod='0001'", "Kdate='202203" & Format(Dd, "00") & "'", "Kprg='" & If(Dd <= 10, "Α", "Ρ") & "'")
                Next
                Dim T As EnhmTm = Forms.EnhmTm
                T.MdiParent = Forms.Main : T.Show()
                TypeInto(T, T.Mon, "3")
                Shown.Clear()
                T.Button1.PerformClick()
                Assert.Equal({"H εργασία εκτελέστηκε κανονικά."}, Shown)
                ' Ten days at 1,2 days each (thousandths), the unit of a daily-wage employee's week of six.
                Assert.Equal({12000, 12000}, Enumerable.Select(Of String, Integer)({"1", "2"}, Function(E) CInt(Scalar("Select Khmeres From Kins Where Ccode='K01' And Ecode='" & E & "' And Ketos=2022 And Kmonth=3 And Kapod=0"))))
            End Sub)
    End Sub

    ' The same for a department without automatic programme: each employee's own month string.
    <Fact>
    Public Sub J76PaysTheDaysOfEachEmployeesOwnProgramme()
        Run(Sub()
                Hire("K02")
                EmployeeTests.AddRow("Tmima", "Ccode='K02'", "TmCod='0001'", "TmPer='ΕΛΕΥΘΕΡΟ'", "TmeDays=5", "TmBard=1", "TmaOra1='08:00'", "TmeOra1='16:00'", "TmAuto=0", "TmEnhm=1", "TmEnerg=1")
                For Each Code As String In {"1", "2"}
                    EmployeeTests.AddRow("TmimaDet", "Ccode='K02'", "TmCod='0001'", "TmBardNo=0", "Ecode='" & Code & "'")
                    EmployeeTests.AddRow("Kyliom2", "Ccode='K02'", "TmCod='0001'", "Ecode='" & Code & "'", "Kyear=2022", "Kprg03='" & New String("Α"c, If(Code = "1", 10, 5)) & "'")
                Next
                Dim T As EnhmTm = Forms.EnhmTm
                T.MdiParent = Forms.Main : T.Show()
                TypeInto(T, T.Mon, "3")
                Shown.Clear()
                T.Button1.PerformClick()
                Assert.Equal({"H εργασία εκτελέστηκε κανονικά."}, Shown)
                Assert.Equal({12000, 6000}, Enumerable.Select(Of String, Integer)({"1", "2"}, Function(E) CInt(Scalar("Select Khmeres From Kins Where Ccode='K02' And Ecode='" & E & "' And Ketos=2022 And Kmonth=3 And Kapod=0"))))
            End Sub)
    End Sub
End Class
