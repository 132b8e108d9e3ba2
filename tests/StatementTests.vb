''' <summary>
''' Statements and files of the payroll: the insurance-fund statements and files
''' (PrtTam, PrtETEA) for employees paid by the payroll calculation, the contribution-subsidy statement, the
''' construction report of realised day-wages, the rotating-shift payroll update and
''' the per-user menu rights, each run from its menu entry (ProgramMenu) or form as the
''' program opens it.
''' </summary>
Public Class StatementTests
    ''' <summary>The lines a report put into the print preview (Lbprint) it opened.</summary>
    Private Shared Function Printed() As String()
        Return CType(Preview("PrtLines"), String()).Take(CInt(Preview("PrtCount"))).ToArray()
    End Function

    ''' <summary>A company and its daily-wage employees 1 and 2 (schedule 0001, Monday to Friday), hired 01/01/2022; Part makes them part-time.</summary>
    Friend Shared Sub Hire(ByVal Company As String, Optional ByVal Part As Boolean = False)
        CompanyTests.NewCompany(Company, "ΚΑΤΑΣΤΑΣΕΙΣ Α.Ε.")
        EmployeeTests.AddReferences(Company)
        Scomp = Company
        For Each Code As String In {"1", "2"}
            Dim F As ErgDt = EmployeeTests.OpenEmployee(1)
            EmployeeTests.TypeEmployee(F, Code, "ΕΡΓΑΖΟΜΕΝΟΣ " & Code, If(Code = "1", "123456783", "111111111"))
            If Part Then F.Efull.SelectedIndex = 0
            F.SaveBut.PerformClick()
            PayrollTests.Engage(Company, Code, "50,00")
        Next
    End Sub

    ''' <summary>
    ''' The company's employees 1 and 2 insured with a fund of kind Kind (3% each side) and paid for
    ''' March 2022 by the payroll calculation: 27 days, 1.350,00 and 40,50 + 40,50 of contributions each.
    ''' </summary>
    Private Shared Sub Insure(ByVal Company As String, ByVal Kind As String)
        If CInt(Scalar("Select Count(*) From Tam Where Tcode='" & Kind & "'")) = 0 Then
            EmployeeTests.AddRow("Codes", "Ccode='10" & Kind & "'", "Cline='ΤΑΜΕΙΟ " & Kind & "'")
            EmployeeTests.AddRow("Tam", "Tcode='" & Kind & "'", "Tper='ΤΑΜΕΙΟ " & Kind & "'", "Ttameio='" & Kind & "'", "TallKin=1")
            EmployeeTests.AddRow("TamIst", "Icode='" & Kind & "'", "Ietos=2022", "Imonth=1", "Iplaf1=600000", "Iplaf2=600000", "Iposost1=30000", "Iposost2=30000")
        End If
        Hire(Company)
        ' In place of fund 0900, typed in the form, which has no rates.
        MisCon.Execute("Update Ergaz Set EtamCod='" & Kind & "' Where Ccode='" & Company & "'")
        Dim Y As YpolMis = Forms.YpolMis
        Y.Show()
        TypeInto(Y, Y.Ccode(0), Company)
        TypeInto(Y, Y.Ccode(1), Company)
        TypeInto(Y, Y.Etos, "2022")
        TypeInto(Y, Y.Mon, "3")
        Y.Button1.PerformClick()
        Y.Close()
        Scomp = Company
    End Sub

    ''' <summary>Opens Κατάσταση Ασφάλισης Index (ProgramMenu) for March 2022 of the selected company.</summary>
    Private Shared Function Statement(ByVal Index As Short) As PrtTam
        ProgramMenu(Index)
        Dim P As PrtTam = Forms.PrtTam
        TypeInto(P, P.Etos, "2022")
        TypeInto(P, P.Mon(0), "3")
        Shown.Clear()
        Return P
    End Function

    ''' <summary>
    ''' Answers the output file dialog (DumFrm) with Name beside the program, as the user picks it;
    ''' with AsName, with Name alone, the program's folder being the current one (a path whose only dot
    ''' is the file's own, wherever the project lies).
    ''' </summary>
    Friend Shared Function SaveAs(ByVal Name As String, Optional ByVal AsName As Boolean = False) As String
        Dim File As String = Path.Combine(ProgDir, Name)
        IO.File.Delete(File)
        If AsName Then Directory.SetCurrentDirectory(ProgDir)
        AnswerForm = Function(D As Form)
                         If Not TypeOf D Is DumFrm Then Return False
                         FlExtName = If(AsName, Name, File)
                         D.Close()
                         Return True
                     End Function
        Return File
    End Function

    ' Εκτυπώσεις/Μισθοδοσία/Κατάσταση Ασφάλισης/Κατάσταση ΤΕΑΥΦΕ, printed for two employees: the
    ' statement heads them once and totals them once, both employees' contributions together.
    <Fact>
    Public Sub PrintsTheTeayfeStatementOfOrdinaryWages()
        Run(Sub()
                Insure("T01", "0013")
                Statement(417).Button1.PerformClick()
                Assert.Equal(1, Printed().Count(Function(L) L.StartsWith("ΕΛΛΗΝΙΚΗ ΔΗΜΟΚΡΑΤΙΑ")))
                Assert.Single(Printed(), Function(L) L.Contains("162,00"))
                Dim Lines As String() = Printed().Where(Function(L) L.Contains("ΕΡΓΑΖΟΜΕΝΟΣ")).ToArray()
                Assert.Equal(2, Lines.Length)
                Assert.All(Lines, Sub(L) Assert.Matches("1350,00 +17,36 +40,50 +23,14 +81,00", L))
            End Sub)
    End Sub

    ' Κατάσταση ΤΑΤΤΑ: one statement of the employees' contributions, then one of the employer's,
    ' each with its heading once and its rows numbered from 1.
    <Fact>
    Public Sub PrintsTheTattaStatementsOncePerCompany()
        Run(Sub()
                Insure("V8T", "0017")
                Statement(415).Button1.PerformClick()
                Dim Lines As String() = Printed()
                Assert.Equal(1, Lines.Count(Function(L) L.Contains("Κατάσταση εργατικών εισφορών")))
                Assert.Equal(1, Lines.Count(Function(L) L.Contains("Κατάσταση εργοδοτικών εισφορών")))
                Assert.Equal({"  1", "  2", "  1", "  2"}, Lines.Where(Function(L) L.Contains("ΕΡΓΑΖΟΜΕΝΟΣ")).Select(Function(L) L.Substring(0, 3)))
            End Sub)
    End Sub

    ' Κατάσταση ΤΑΙΣΥΤ for two companies: each company's statement numbers its rows from 1.
    <Fact>
    Public Sub NumbersTheTaisytRowsOfEachCompanyFrom1()
        Run(Sub()
                Insure("Q1T", "0022")
                Insure("Q1U", "0022")
                Scomp = "Q1T"
                Dim P As PrtTam = Statement(421)
                TypeInto(P, P.Ccode(1), "Q1U")
                P.Button1.PerformClick()
                Assert.Equal({"   1", "   2", "   1", "   2"}, Printed().Where(Function(L) L.Contains("ΕΡΓΑΖΟΜΕΝΟΣ")).Select(Function(L) L.Substring(0, 4)))
            End Sub)
    End Sub

    ' Κατάσταση ΤΣΑΥ: the employees' lines numbered from 1.
    <Fact>
    Public Sub NumbersTheTsayStatementsEmployees()
        Run(Sub()
                Insure("Q2A", "0008")
                Statement(424).Button1.PerformClick()
                Assert.Equal({"  1", "  2"}, Printed().Where(Function(L) L.Contains("ΕΡΓΑΖΟΜΕΝΟΣ")).Select(Function(L) L.Substring(0, 3)))
            End Sub)
    End Sub

    ' Κατάσταση ΕΔΟΕΑΠ of a fund none of the paid employees has: the no-data message, and no
    ' preview left open.
    <Fact>
    Public Sub EdoeapStatementWithoutFundLinesOpensNoPreview()
        Run(Sub()
                Insure("Q2B", "0014")
                EmployeeTests.AddRow("Codes", "Ccode='10Q2E1'", "Cline='ΤΑΜΕΙΟ Q2E1'")
                Dim P As PrtTam = Statement(423)
                TypeInto(P, P.EidTam, "Q2E1")
                P.Button1.PerformClick()
                Assert.Equal({"Δεν υπάρχουν εγγραφές."}, Shown)
                Assert.False(Application.OpenForms.OfType(Of Lbprint)().Any())
            End Sub)
    End Sub

    ' The same statement of an employee paid twice for March, ordinary pay with 100,00 of an
    ' item declared under its own type (011), then leave pay: type 001 holds both payments less
    ' that item, taken off once.
    <Fact>
    Public Sub EdoeapStatementTakesAnItemOfItsOwnTypeOffOnce()
        Run(Sub()
                Insure("Q2C", "0014")
                MisCon.Execute("Delete From Kins Where Ccode='Q2C' And Ecode='2'")
                ' The leave pay (Kapod 6), a copy of the ordinary pay.
                MisCon.Execute("Create Table Q2K As Select * From Kins Where Ccode='Q2C'")
                MisCon.Execute("Update Q2K Set Kapod=6")
                MisCon.Execute("Insert Into Kins Select * From Q2K")
                MisCon.Execute("Drop Table Q2K")
                MisCon.Execute("Update Kins Set Kaxia02=10000 Where Ccode='Q2C' And Kapod=0")
                Scomp = "Q2C"
                Dim P As PrtTam = Statement(423)
                TypeInto(P, P.EidTam, "0014")
                P.Button1.PerformClick()
                Dim Lines As String() = Printed()
                Dim At As Integer = Array.FindIndex(Lines, Function(L) L.StartsWith("ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      001"))
                Assert.StartsWith("ΑΠΟΔΟΧΕΣ:                   2.700,00", Lines(At + 3))
                Assert.StartsWith("ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:            78,21", Lines(At + 4))
            End Sub)
    End Sub

    ' The same statement for December, the Christmas bonus asked for, of an employee of programme
    ' 0001 from 01/03/2022 to 31/05/2023 paid a bonus of 1.350,00: the programme covers all of
    ' the bonus's months from May, so the whole bonus is declared as subsidised (902), none as 003.
    <Fact>
    Public Sub EdoeapStatementDeclaresAWholeChristmasBonusOfAProgrammeEndingNextYearAsSubsidised()
        Run(Sub()
                Insure("J17", "0014")
                MisCon.Execute("Delete From Kins Where Ccode='J17' And Ecode='2'")
                ' March's pay made December's Christmas bonus (Kapod 2).
                MisCon.Execute("Update Kins Set Kapod=2,Kmonth=12 Where Ccode='J17'")
                MisCon.Execute("Update Ergaz Set EstProg='01032022',EendProg='31052023' Where Ccode='J17' And Ecode='1'")
                MisCon.Execute("Delete From ErgRest Where Ccode='J17'")
                EmployeeTests.AddRow("ErgRest", "Ccode='J17'", "Ecode='1'", "ProgCode='0001'")
                Scomp = "J17"
                Dim P As PrtTam = Statement(423)
                TypeInto(P, P.Mon(0), "12")
                TypeInto(P, P.EidTam, "0014")
                Shown.Clear()
                P.Button1.PerformClick()
                Assert.Contains("Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων στην ΑΠΔ;", Shown)
                Dim Lines As String() = Printed()
                Assert.DoesNotContain(Lines, Function(L) L.StartsWith("ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      003"))
                Dim At As Integer = Array.FindIndex(Lines, Function(L) L.StartsWith("ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      902"))
                Assert.StartsWith("ΑΠΟΔΟΧΕΣ:                   1.350,00", Lines(At + 3))
                PrintTests.Forget("J17")
            End Sub)
    End Sub

    ' Αρχείο ΤΕΑ-ΕΑΠΑΕ-ΝΠΙΔ of an employee paid in March 100,00 of back pay for January with an
    ' extra amount of 5,00: January's records hold 105,00 of pay.
    <Fact>
    Public Sub TeaFileAddsABackPaysExtraAmountOnce()
        Run(Sub()
                Insure("Q2D", "0014")
                MisCon.Execute("Update Kins Set Kprim=10000 Where Ccode='Q2D' And Ecode='1'")
                EmployeeTests.AddRow("KinsAna", "Ccode='Q2D'", "Ecode='1'", "Aetos=2022", "Amonth=3", "Atype=2", "Yapod=0", "Yetos=2022", "Ymonth=1", "Ymisthos=10000", "Ysposo=500", "YergazAx1=300", "YergodAx1=300")
                Scomp = "Q2D"
                Dim F As String = SaveAs("tea.xml")
                Dim P As PrtTam = Statement(425)
                TypeInto(P, P.EidTam, "0014")
                P.Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Dim X As New Xml.XmlDocument
                X.LoadXml(File.ReadAllText(F))
                Assert.Equal({"105,00", "105,00"}, X.SelectNodes("//SalaryContributionRecord[ContributionYearMonth='2022-01']/TotalSalary").Cast(Of Xml.XmlNode)().Select(Function(N) N.InnerText))
            End Sub)
    End Sub

    ' The same fund's file (Αρχείο): each employee's lines of wages and contributions.
    <Fact>
    Public Sub WritesTheTeayfeFile()
        Run(Sub()
                Insure("T02", "0013")
                Dim F As String = SaveAs("teayfe.txt")
                Statement(417).Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.Equal(2, File.ReadAllLines(F).Count(Function(L) L.Contains("027000135000000017360000405")))
            End Sub)
    End Sub

    ' Αρχείο ΤΕΑΧ.
    <Fact>
    Public Sub WritesTheTeaxFile()
        Run(Sub()
                Insure("T03", "0014")
                Dim F As String = SaveAs("teax.txt")
                Statement(416).Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.Equal(2, File.ReadAllLines(F).Count(Function(L) L.Contains("02710001350000000405000004050")))
            End Sub)
    End Sub

    ' An error while the ΤΕΑΧ file is written (an employee whose registry numbers were never
    ' stored) is shown, and the file is closed: the next file job can open it.
    <Fact>
    Public Sub TeaxFileErrorLeavesNoFileOpen()
        Run(Sub()
                Insure("T07", "0014")
                MisCon.Execute("Update Ergaz Set EariMhtr=Null Where Ccode='T07' And Ecode='2'")
                SaveAs("teax-error.txt")
                Statement(416).Button2.PerformClick()
                Assert.Contains(Shown, Function(M) M.Contains("DBNull"))
                MisCon.Execute("Update Ergaz Set EariMhtr='1234567' Where Ccode='T07'")
                Dim F As String = SaveAs("teax-again.txt")
                Statement(416).Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.Equal(2, File.ReadAllLines(F).Length)
            End Sub)
    End Sub

    ' Αρχείο ΤΕΑΧ for two companies, the second one's first employee paid being 2, as the first
    ' one's last: each company's file, asked for under its own code, holds its own employees.
    <Fact>
    Public Sub WritesATeaxFileForEachCompany()
        Run(Sub()
                Insure("V8A", "0014")
                Insure("V8B", "0014")
                MisCon.Execute("Delete From Kins Where Ccode='V8B' And Ecode='1'")
                File.Delete(Path.Combine(ProgDir, "teax-V8A.txt")) : File.Delete(Path.Combine(ProgDir, "teax-V8B.txt"))
                AnswerForm = Function(D As Form)
                                 If Not TypeOf D Is DumFrm Then Return False
                                 FlExtName = Path.Combine(ProgDir, "teax-" & Trim(FlCcode) & ".txt")
                                 D.Close()
                                 Return True
                             End Function
                Scomp = "V8A"
                Dim P As PrtTam = Statement(416)
                TypeInto(P, P.Ccode(1), "V8B")
                P.Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε.", "Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                For Each C As String In {"V8A", "V8B"}
                    Assert.Equal(If(C = "V8A", 2, 1), File.ReadAllLines(Path.Combine(ProgDir, "teax-" & C & ".txt")).Count(Function(L) L.Contains("02710001350000000405000004050")))
                Next
            End Sub)
    End Sub

    ' Αρχείο ΤΕΑΠΕΠ: the master file _3.xml of the three it writes, for employees saved through the
    ' employee form alone (no other data in ErgRest, which the insured file reads).
    <Fact>
    Public Sub WritesAWellFormedTeapepMasterFile()
        Run(Sub()
                Insure("T04", "0035")
                Dim F As String = SaveAs("T04_202203_3.xml")
                Statement(420).Button2.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Dim X As New Xml.XmlDocument
                X.LoadXml(File.ReadAllText(F))
                Assert.Equal("SalaryContributionsMaster", X.DocumentElement.Name)
                Assert.Equal(2, X.DocumentElement.ChildNodes.Count)
            End Sub)
    End Sub

    ' Αρχείο ΤΕΑΠΕΠ for two companies with employer numbers 11111111 and 22222222 for the fund:
    ' each company's files are offered under its own number and carry it in their records.
    <Fact>
    Public Sub WritesTheTeapepFilesOfEachCompanyUnderItsEmployerNumber()
        Run(Sub()
                Insure("Q1P", "0035")
                Insure("Q1R", "0035")
                MisCon.Execute("Update Company Set Camt='003511111111' Where Ccode='Q1P'")
                MisCon.Execute("Update Company Set Camt='003522222222' Where Ccode='Q1R'")
                Dim Offered As New List(Of String)
                AnswerForm = Function(D As Form)
                                 If Not TypeOf D Is DumFrm Then Return False
                                 Offered.Add(FlExtName)
                                 FlExtName = Path.Combine(ProgDir, Path.GetFileName(FlExtName.Replace("\", "/")))
                                 File.Delete(FlExtName)
                                 D.Close()
                                 Return True
                             End Function
                Scomp = "Q1P"
                Dim P As PrtTam = Statement(420)
                TypeInto(P, P.Ccode(1), "Q1R")
                P.Button2.PerformClick()
                Assert.Equal({"C:\11111111_202203_3.xml", "C:\22222222_202203_3.xml"}, Offered)
                Dim X As New Xml.XmlDocument
                X.LoadXml(File.ReadAllText(Path.Combine(ProgDir, "22222222_202203_3.xml")))
                Assert.Equal({"22222222", "22222222"}, X.GetElementsByTagName("CompanyRegNo").Cast(Of Xml.XmlNode)().Select(Function(N) N.InnerText))
            End Sub)
    End Sub

    ' Εκτυπώσεις/Μισθοδοσία/Αρχεία ΕΤΕΑ of a ΤΕΑΧ fund, all funds picked: the file of the other
    ' funds, then the ΤΕΑΥΕΚ one.
    <Fact>
    Public Sub WritesTheEteaFiles()
        Run(Sub()
                Insure("T06", "0014")
                ProgramMenu(233)
                Dim P As PrtETEA = Forms.PrtETEA
                TypeInto(P, P.EidTam, "0014")
                ScrStr = New String("1"c, CInt(Scalar("Select Count(*) From Tam")))
                Dim F As String = SaveAs("etea.txt")
                P.TamEpil.Checked = False
                Shown.Clear()
                P.Tools.Items(1).PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.Equal(2, File.ReadAllLines(F).Count(Function(L) L.Contains("0270001350000000405000004050")))
                ' The trailer: both employees' earnings and contributions.
                Assert.Contains("00000270000" & "0000008100" & "0000008100", File.ReadAllLines(F).Last())
                F = SaveAs("teayek.txt")
                P.TamEpil.Checked = True
                Shown.Clear()
                P.Tools.Items(1).PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.Equal(2, File.ReadAllLines(F).Count(Function(L) L.Contains("027000027000001350000000405000004050")))
            End Sub)
    End Sub

    ' Εκτυπώσεις/Μισθοδοσία/Κατάσταση Επιδοτήσεων Εισφορών of the first quarter, the Christmas
    ' bonus asked for: the employees of a subsidy programme paid for March.
    <Fact>
    Public Sub ListsTheSubsidisedEmployees()
        Run(Sub()
                ' Subsidy programme (Οργανισμοί Επιδότησης) 0010: 100% of the employer's contributions
                ' on pay up to 2.000,00.
                EmployeeTests.AddRow("Codes", "Ccode='040010'", "Cline='" & "ΠΡΟΓΡΑΜΜΑ".PadRight(16) & "N 1".PadRight(32) & "100".PadRight(16) & "  2000'")
                Insure("S01", "0001")
                ' The employees' programme and its period, as the employee form keeps them; March paid again.
                MisCon.Execute("Update Ergaz Set Eepid='0010',EstProg='01012022',EendProg='31122022' Where Ccode='S01'")
                PayrollTests.Calculate("S01", 3)
                ProgramMenu(249)
                Shown.Clear()
                Forms.PrtEpidEisf.Tools.Items(0).PerformClick()
                Assert.Equal({"Να συμπεριληφθούν οι αποδοχές του Δώρου Χριστουγέννων;"}, Shown)
                ' The lines of the statement's first page (Entypa's Saa, the preview opened last): both employees.
                Dim E As Entypa = Application.OpenForms.OfType(Of Entypa)().Last()
                Assert.Equal(2, CType(GetType(Entypa).GetField("Saa", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(E), Integer())(0))
            End Sub)
    End Sub

    ' Οικοδομικά/Εκτυπώσεις/Πραγματοποιηθέντα Ημερομίσθια: two projects, the second starting with
    ' the phase the first ends on, each project's phase days under its own heading.
    <Fact>
    Public Sub PrintsEachProjectsPhasesUnderIt()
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

    ' Κυλιόμενα Ωράρια/Ενημέρωση Μισθοδοσίας: a department whose programme gives group 0 the
    ' morning shift on 1-10 March, weekend included, and rest days after.
    <Fact>
    Public Sub PaysTheDaysOfTheProgramme()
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
    Public Sub PaysTheDaysOfEachEmployeesOwnProgramme()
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

    ' Βοηθητικές/Γενικές Εργασίες/Ορισμός Μενού Χρηστών for user 1: the stored rights are ticked,
    ' a click unticks one, and leaving design mode (Exodos) stores it.
    <Fact>
    Public Sub TicksAUsersRightsAndStoresAChange()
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
End Class
