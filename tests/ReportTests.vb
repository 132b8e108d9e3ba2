''' <summary>
''' Reports shown in Lbprint: the movement index (PrtOik) and the payroll register (PrtMisthKat)
''' with their code ranges left empty, which FixOria turns into bounds that must take in codes
''' beginning with a Greek or Latin letter; and the movement index, CalcAdXen and PrtSynErg printed
''' with the focus in a code field, whose Leave runs while the report holds the form's recordset
''' open, as Lbprint takes the focus.
''' Also the tax differences (CheckFOR) over companies whose employees share a code, and the
''' ΥΕΚΑ deadlines (CheckYEKA) with the search key pressed in the date, and the earnings statement
''' (PrtKatApod) over a period across the year end, the detailed ΠΥΣΔΕ declaration (QuanetiaApd),
''' a report definition (RepYpDt) entered under a code already saved, and the yearly analysis
''' (PrtYearAnal) printed twice for a year without payroll, and the leave file (PrtBibAd) of a
''' company with two branches.
''' </summary>
Public Class ReportTests
    ''' <summary>A company saved through the company form with employee 1, as the reports below read them.</summary>
    Private Shared Sub AddCompany(ByVal Code As String)
        CompanyTests.NewCompany(Code, "ΕΚΤΥΠΩΣΗ " & Code)
        EmployeeTests.AddRow("Ergaz", "Ccode='" & Code & "'", "Ecode='1'", "Eepon='ΕΠΩΝΥΜΟ'", "Eonoma='ΟΝΟΜΑ'", "Eplhres=1", "Efull=1")
    End Sub

    ''' <summary>A construction project P1 of the company with one movement of employee 1 in 3/2022.</summary>
    Private Shared Sub AddMovement(ByVal Code As String)
        AddCompany(Code)
        EmployeeTests.AddRow("Project", "Ccode='" & Code & "'", "Pcode='P1'", "Pper='ΕΡΓΟ " & Code & "'")
        EmployeeTests.AddRow("Oik", "Ccode='" & Code & "'", "Pcode='P1'", "Ecode='1'", "Oetos=2022", "Omonth=3", "Odays=5")
    End Sub

    ''' <summary>The lines (PrtLines) or their keys (PrtKeys) put in the report's Lbprint.</summary>
    Private Shared Function Report(ByVal Field As String) As String()
        Return CType(Preview(Field), String()).Where(Function(L) L <> "").ToArray()
    End Function

    ''' <summary>The company codes that begin the keys of the report's lines.</summary>
    Private Shared Function Printed() As List(Of String)
        Return Report("PrtKeys").Select(Function(K) Trim(Strings.Left(K, 10))).Distinct().ToList()
    End Function

    ''' <summary>
    ''' No exception was let out. Lbprint itself shows message 10 in the tests' small main window,
    ''' where Initprint's font size comes out below zero.
    ''' </summary>
    Private Shared Sub NoneUnhandled()
        Assert.DoesNotContain(Shown, Function(M) M.StartsWith("Unhandled"))
    End Sub

    ' Οικοδομικά/Εκτυπώσεις/Ευρετήριο Κινήσεων with every range empty.
    <Fact>
    Public Sub MovementIndexListsCompaniesCodedWithLettersAndDigits()
        Run(Sub()
                AddMovement("Ω72") : AddMovement("K72") : AddMovement("7272")
                Scomp = ""
                ProgramMenu(607)
                Forms.PrtOik.Button1.PerformClick()
                NoneUnhandled()
                Dim Codes As List(Of String) = Printed()
                Assert.Contains("Ω72", Codes)
                Assert.Contains("K72", Codes)
                Assert.Contains("7272", Codes)
            End Sub)
    End Sub

    ' Μισθοδοσία/Εκτυπώσεις/Μισθοδοτική Κατάσταση of 3/2022 with every range empty, after the payroll calculation.
    <Fact>
    Public Sub PayrollRegisterListsCompaniesCodedWithLettersAndDigits()
        Run(Sub()
                PayrollTests.Hire("Ω21", "25,00", "50,00")
                PayrollTests.Calculate("Ω21", 3)
                PayrollTests.Hire("2121", "25,00", "50,00")
                PayrollTests.Calculate("2121", 3)
                Scomp = ""
                ProgramMenu(220)
                Shown.Clear()
                Forms.PrtMisthKat.Button1.PerformClick()
                NoneUnhandled()
                Dim Codes As List(Of String) = Printed()
                Assert.Contains("Ω21", Codes)
                Assert.Contains("2121", Codes)
                ' Empty ranges are the defaults: the report keeps its order by name and is not split
                ' by the codes of Codes, as a branch range given would (Taxin 2).
                Assert.StartsWith("ΜΙΣΘΟΔΟΣΙΑ Α.Ε.", Report("PrtLines")(0))
            End Sub)
    End Sub

    ' The payroll register of one company without the analysis: the gift increase of an entry gets its own line.
    <Fact>
    Public Sub SummaryPrintsTheGiftIncrease()
        Run(Sub()
                PayrollTests.Hire("V1A", "25,00", "50,00")
                PayrollTests.Calculate("V1A", 3)
                MisCon.Execute("Update Kins Set KprosDoro=12345 Where Ccode='V1A'")
                Scomp = "V1A"
                ProgramMenu(220)
                Forms.PrtMisthKat.Analysh.CheckState = CheckState.Unchecked
                Shown.Clear()
                Forms.PrtMisthKat.Button1.PerformClick()
                NoneUnhandled()
                Assert.Single(Report("PrtLines").Where(Function(L) L.Contains("ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ") And L.Contains("123,45")))
            End Sub)
    End Sub

    ' Μισθοδοσία/Εκτυπώσεις/Κατάσταση Αποδοχών (PrtKatApod) from 11/2022 to 2/2023: the December
    ' movement lies inside the period, whose months run across the year end.
    <Fact>
    Public Sub ListsAPeriodAcrossTheYearEnd()
        Run(Sub()
                AddCompany("V2A")
                EmployeeTests.AddRow("Kins", "Ccode='V2A'", "Ecode='1'", "Ketos=2022", "Kmonth=12", "Kapod=0")
                EmployeeTests.AddRow("KinsIst", "Ccode='V2A'", "Ecode='1'", "Ietos=2022", "Imonth=12", "Iapod=0", "IergMonth=10")
                LbEktyp.PrtKatApod("V2A", "V2A", New String("*"c, 10), 2022, 2023, 11, 2, -1, "", "", New String("*"c, 4), "1", "1", New String("*"c, 10))
                NoneUnhandled()
                Assert.Contains(Report("PrtLines"), Function(L) L.Contains("ΕΠΩΝΥΜΟ"))
            End Sub)
    End Sub

    ' The movement index printed with the focus left in a project code just typed.
    <Fact>
    Public Sub PrintsWithTheFocusInAProjectCode()
        Run(Sub()
                AddMovement("L72")
                Scomp = "L72"
                ProgramMenu(607)
                Dim F As PrtOik = Forms.PrtOik
                F.ActiveControl = F.Pcode(0)
                F.Pcode(0).Text = "P1"
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.Equal({"L72"}, Printed())
            End Sub)
    End Sub

    ' The movement index over two companies whose projects share the code P1: each company's heading names its project.
    <Fact>
    Public Sub HeadsEachCompanyWithItsProject()
        Run(Sub()
                AddMovement("V7A") : AddMovement("V7B")
                Scomp = ""
                ProgramMenu(607)
                Dim F As PrtOik = Forms.PrtOik
                F.Ccode(0).Text = "V7A"
                F.Ccode(1).Text = "V7B"
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.Contains("ΕΡΓΟ V7B", Report("PrtLines").Single(Function(L) L.StartsWith("ΕΚΤΥΠΩΣΗ V7B")))
            End Sub)
    End Sub

    ' Εκτυπώσεις/Μισθοδοσία/Εκτύπωση Μηνιαίων Ωραρίων printed with the from-date left empty.
    <Fact>
    Public Sub PrintsNothingWithAnEmptyDate()
        Run(Sub()
                Scomp = ""
                ProgramMenu(234)
                Dim F As PrtOraria = Forms.PrtOraria
                F.Hmer(0).Text = ""
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.False(Application.OpenForms.OfType(Of Lbprint)().Any())
            End Sub)
    End Sub

    ' Εκτυπώσεις/Μισθοδοσία/Ετήσια Ανάλυση Αποδοχών of a year without payroll, printed twice:
    ' message 18 each time.
    <Fact>
    Public Sub PrintsAYearWithoutPayrollTwice()
        Run(Sub()
                Scomp = ""
                ProgramMenu(232)
                Dim F As PrtYearAnal = Forms.PrtYearAnal
                F.Etos.Text = "1999"
                F.Button1.PerformClick()
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.Equal({"Δεν υπάρχουν εγγραφές.", "Δεν υπάρχουν εγγραφές."}, Shown)
            End Sub)
    End Sub

    ' The construction Μισθοδοτική Κατάσταση of an employee with one earnings item (overtime) and an advance in
    ' the fourth slot, more advances than lines: the advance gets a line of its own and is summed
    ' for the employee and the project.
    <Fact>
    Public Sub PayrollRegisterListsAnAdvanceLeftOver()
        Run(Sub()
                AddMovement("V3A")
                MisCon.Execute("Update Oik Set Ohmeres1=5000,Oaxia01=10000,Oprokat4=5000 Where Ccode='V3A'")
                Scomp = "V3A"
                ProgramMenu(608)
                Forms.PrtOik.Button1.PerformClick()
                NoneUnhandled()
                Assert.Equal(3, Report("PrtLines").Count(Function(L) Trim(Mid(L, 152, 8)) = "50,00"))
            End Sub)
    End Sub

    ' Βοηθητικές/Υπολ/μος Αποζημίωσης Αδείας Ξενοδ/λων printed with the focus in the company code.
    <Fact>
    Public Sub LeaveCompensationPrintsWithTheFocusInTheCompanyCode()
        Run(Sub()
                AddCompany("101")
                EmployeeTests.AddRow("ErgEnerg", "Ccode='101'", "Ecode='1'", "Dapenerg='20200601'", "Denerg='20200731'")
                Scomp = ""
                ProgramMenu(457)
                Dim F As CalcAdXen = Forms.CalcAdXen
                F.ActiveControl = F.Ccode
                F.Ccode.Text = "101"
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.Equal({"101"}, Printed())
                ' The Leave ran its own lookup while the report was shown.
                Assert.Equal("ΕΚΤΥΠΩΣΗ 101", Trim(F.Cepon.Text))
            End Sub)
    End Sub

    ' Εκτυπώσεις/Έντυπα/Δήλωση Συν-Εργασία, phase B, printed with the focus in the company code.
    <Fact>
    Public Sub CoWorkingDeclarationPrintsWithTheFocusInTheCompanyCode()
        Run(Sub()
                AddCompany("52")
                EmployeeTests.AddRow("ErgDates", "Ccode='52'", "Ecode='1'", "Dpros='20210101'")
                EmployeeTests.AddRow("ErgEnerg", "Ccode='52'", "Ecode='1'", "Dapenerg='20220301'", "Denerg='20220331'", "Dtype=1")
                Scomp = "52"
                ProgramMenu(284)
                Dim F As PrtSynErg = Forms.PrtSynErg
                F.Fash.SelectedIndex = 1
                F.ActiveControl = F.Ccode
                F.Button1.PerformClick()
                NoneUnhandled()
                Assert.Equal({"52"}, Printed())
            End Sub)
    End Sub

    ' Οριστική Δήλωση/Διαφορές Φόρου (CheckFOR) over two companies whose employees share the code 1:
    ' each one's withheld tax is checked on its own, one line each against a computed tax of 0.
    <Fact>
    Public Sub ChecksEachCompanysEmployeeApart()
        Run(Sub()
                For Each C As String In {"F421", "F422"}
                    AddCompany(C)
                    MisCon.Execute("Update Ergaz Set Eekath=1 Where Ccode='" & C & "'")
                    EmployeeTests.AddRow("Kins", "Ccode='" & C & "'", "Ecode='1'", "Ketos=2015", "Kmonth=1", "Kapod=0", "Kfmy1=" & IIf(C = "F421", 1000, 2000))
                    EmployeeTests.AddRow("KinsIst", "Ccode='" & C & "'", "Ecode='1'", "Ietos=2015", "Imonth=1", "Iapod=0", "IergMonth=10")
                Next
                Scomp = ""
                ProgramMenu(433)
                Dim F As CheckFOR = Forms.CheckFOR
                TypeInto(F, F.Ccode(0), "F421")
                TypeInto(F, F.Ccode(1), "F422")
                Press(F, Keys.F10)
                NoneUnhandled()
                Assert.Single(Report("PrtLines").Where(Function(L) L.Contains("-10,00")))
                Assert.Single(Report("PrtLines").Where(Function(L) L.Contains("-20,00")))
            End Sub)
    End Sub

    ' Οριστική Δήλωση/Αναλυτική Κατάσταση Μισθωτών (PrtAnalytMisth) of two companies whose
    ' employees have no payroll in the year, only a company car: each is counted once.
    <Fact>
    Public Sub ListsAnEmployeeWithoutPayrollOnce()
        Run(Sub()
                For Each C As String In {"V1B", "V1C"}
                    AddCompany(C)
                    MisCon.Execute("Update Ergaz Set Efmy=1,Eafm='123456783' Where Ccode='" & C & "'")
                    EmployeeTests.AddRow("ErgAuto", "Ccode='" & C & "'", "Ecode='1'", "AutDat1='01012022'", "AutEisod=50000")
                Next
                LbEktyp.PrtAnalytMisth("V1B", "V1C", "", 2022, False, "")
                NoneUnhandled()
                ' Each company's totals count its one employee.
                Dim Totals As String() = Report("PrtLines").Where(Function(L) L.StartsWith("Γενικά Σύνολα")).ToArray()
                Assert.Equal(2, Totals.Length)
                Assert.All(Totals, Sub(L) Assert.StartsWith("Γενικά Σύνολα (   1)", L))
            End Sub)
    End Sub

    ' Ελέγχου/Προθεσμίες ΥΕΚΑ (CheckYEKA): the search key in the reference date opens no search.
    <Fact>
    Public Sub SearchKeyInTheDateFieldDoesNothing()
        Run(Sub()
                Scomp = ""
                ProgramMenu(265)
                Dim F As CheckYEKA = Forms.CheckYEKA
                F.ActiveControl = F.DtAnaf
                Press(F, Keys.F3)
                NoneUnhandled()
                Assert.False(Application.OpenForms.OfType(Of LbCompSrch)().Any())
            End Sub)
    End Sub

    ' Υπολογιζόμενα Reports, Εισαγωγή (RepYpDt) under the code of a report already saved: message 7,
    ' and that report keeps its columns.
    <Fact>
    Public Sub RepYpDtKeepsTheColumnsOfTheReportWhoseCodeIsEnteredAgain()
        Run(Sub()
                EmployeeTests.AddRow("Rep", "Rcode='Q4R'", "Rper='ΚΑΤΑΣΤΑΣΗ Q4'", "Rtit='ΚΑΤΑΣΤΑΣΗ Q4'")
                EmployeeTests.AddRow("RepDet", "Rcode='Q4R'", "Rline=1", "RfileNo=1", "RfldNo=1", "RfldTit='ΚΩΔΙΚΟΣ'", "RfldLen=10")
                Ergasia(20) = 1 : Gcode(20) = ""
                Forms.RepYpDt.MdiParent = Forms.Main : Forms.RepYpDt.Show()
                Dim F As RepYpDt = Forms.RepYpDt
                TypeInto(F, F.Rcode, "Q4R")
                TypeInto(F, F.Rper, "ΑΛΛΗ ΚΑΤΑΣΤΑΣΗ")
                F.ActiveControl = F.Rfile
                F.Rfile.SelectedIndex = 0
                F.ActiveControl = Nothing
                TypeInto(F, F.Rtit, "ΑΛΛΗ ΚΑΤΑΣΤΑΣΗ")
                Shown.Clear()
                F.SaveBut.PerformClick()
                Assert.Equal({"Η εγγραφή υπάρχει ήδη."}, Shown)
                Assert.Equal(1, CInt(Scalar("Select Count(*) From RepDet Where Rcode='Q4R'")))
            End Sub)
    End Sub

    ' Δευτεροβάθμιας Εκπαίδευσης/Ενημέρωση Αποδοχών ΠΥΣΔΕ (QuanetiaApd) of 3/2022 on the screen,
    ' Αναλυτική, after the payroll calculation.
    <Fact>
    Public Sub QuanetiaApdPrintsTheDetailedDeclaration()
        Run(Sub()
                PayrollTests.Hire("Q4A", "25,00", "50,00")
                PayrollTests.Calculate("Q4A", 3)
                EmployeeTests.AddRow("Ika", "Icode='Q4IK'", "Iper='ΠΕΙΡΑΙΑ'")
                MisCon.Execute("Update Company Set CypokIka='Q4IK' Where Ccode='Q4A'")
                Scomp = "Q4A"
                ProgramMenu(756)
                FileTests.Answer("", 2)
                Shown.Clear()
                Forms.QuanetiaApd.Button1.PerformClick()
                NoneUnhandled()
                ' Only Lbprint's own message 10 (see NoneUnhandled), no error of the report.
                Assert.All(Shown, Sub(M) Assert.Equal("To αρχείο δεν υπάρχει.", M))
                Assert.Contains(Report("PrtLines"), Function(L) L.Contains("ΑΝΑΛΥΤΙΚΗ ΚΑΤΑΣΤΑΣΗ ΑΠΟΔΟΧΩΝ"))
            End Sub)
    End Sub

    ' Βεβαίωσης Αποδοχών (PrtBibAd), Δημιουργία Αρχείου of 2022 for a company of two branches: the
    ' employee of the first has no leave or leave allowance, the one of the second has both; the
    ' warning before the upload screen is shown.
    <Fact>
    Public Sub LeaveFileWarnsOfAnEarlierBranchsEmployeeWithoutLeave()
        Run(Sub()
                StatementTests.Hire("V4B")
                MisCon.Execute("Update Company Set CkadEfor='50.00',Yafm='123456783' Where Ccode='V4B'")
                MisCon.Execute("Update Ergaz Set Eypo='0002' Where Ccode='V4B' And Ecode='2'")
                EmployeeTests.AddRow("Ypo", "Ccode='V4B'", "Ycode='0002'")
                MisCon.Execute("Update Ypo Set Ypar=Ycode,SepeCode='0100',YkadEfor='50.00',KoinCode='0101' Where Ccode='V4B'")
                For Each K As String() In {({"1", "1", "0", "0", "0"}), ({"2", "1", "0", "0", "0"}), ({"2", "6", "3", "0", "10000"}), ({"2", "12", "4", "5000", "20000"})}
                    EmployeeTests.AddRow("Kins", "Ccode='V4B'", "Ecode='" & K(0) & "'", "Ketos=2022", "Kmonth=" & K(1), "Kapod=" & K(2), "Khmeres=" & K(3), "Kmisthos=" & K(4))
                    EmployeeTests.AddRow("KinsIst", "Ccode='V4B'", "Ecode='" & K(0) & "'", "Ietos=2022", "Imonth=" & K(1), "Iapod=" & K(2), "IergMonth=10")
                Next
                Scomp = "V4B"
                ProgramMenu(246)
                FileTests.Answer("", 1)
                Shown.Clear()
                Forms.PrtBibAd.Tools.Items(1).PerformClick()
                NoneUnhandled()
                Assert.Contains(Shown, Function(M) M.StartsWith("Δεν έχουν ΟΛΟΙ οι εργαζόμενοι στοιχεία αδειών"))
            End Sub)
    End Sub
End Class
