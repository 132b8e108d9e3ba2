Public Class StatementTests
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
