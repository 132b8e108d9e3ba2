''' <summary>
''' Jobs that ended in a wrong result: the new year of parameters, the employees'
''' payable amounts list, the payslips mailed through Outlook, the work card's and the
''' suspension's employee lists, and the transfer of construction movements into payroll; the payslips summary's employment relation.
''' </summary>
Public Class SlipTests
    ''' <summary>An employee of Company with the rows the lists below read, as AddRow stores them.</summary>
    Private Shared Sub AddEmployee(ByVal Company As String, ByVal Code As String, ByVal Surname As String, ByVal Dapol As String)
        EmployeeTests.AddRow("Ergaz", "Ccode='" & Company & "'", "Ecode='" & Code & "'", "Eepon='" & Surname & "'", "Eonoma='ΓΙΩΡΓΟΣ'", "EtamCod='0900'")
        EmployeeTests.AddRow("ErgRest", "Ccode='" & Company & "'", "Ecode='" & Code & "'")
        EmployeeTests.AddRow("ErgDates", "Ccode='" & Company & "'", "Ecode='" & Code & "'", "Dpros='20210101'", "Dapol='" & Dapol & "'")
    End Sub

    ' Βοηθητικές/Γενικές Παράμετροι, Εισαγωγή: a year with no row yet, all fields left as given.
    <Fact>
    Public Sub InsertsTheParametersOfANewYear()
        Run(Sub()
                Ergasia(12) = 1
                Dim F As ParamDt = Forms.ParamDt
                F.MdiParent = Forms.Main
                F.Show()
                TypeInto(F, F.Etos, "2031")
                F.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.True(F.IsDisposed)
                Assert.Equal(0, CInt(Scalar("Select Port From Params Where Etos=2031")))
                MisCon.Execute("Delete From Params Where Etos=2031")
            End Sub)
    End Sub

    ' Εργαζόμενοι, Πληρωτέες Αποδοχές: the list of a saved employee, opened from the employee form.
    <Fact>
    Public Sub ListsTheEmployeesPayableAmounts()
        Run(Sub()
                CompanyTests.NewCompany("SL2", "ΠΛΗΡΩΤΕΕΣ Α.Ε.")
                EmployeeTests.AddReferences("SL2")
                Scomp = "SL2"
                EmployeeTests.TypeEmployee(EmployeeTests.OpenEmployee(1), "1", "ΠΛΗΡΩΤΕΟΣ")
                Forms.ErgDt.SaveBut.PerformClick()
                EmployeeTests.AddRow("ErgPlhr", "Ccode='SL2'", "Ecode='1'", "Petos=2022", "Pplhr=123456", "Pmon=1")
                ClickOn(EmployeeTests.OpenEmployee(2, "SL2", "1").ErgPlhr)
                Dim S As ErgPlhrSrch = Forms.ErgPlhrSrch
                Application.DoEvents()
                S.Grd.Row = 1
                S.Grd.Col = 0
                Assert.Equal("2022", S.Grd.Text)
                S.Grd.Col = 2
                Assert.Equal("1.234,56", Trim(S.Grd.Text))
                ' Εισαγωγή opens the entry form; the list then closes.
                Press(S, Keys.F6)
                Assert.True(Forms.ErgPlhrDt.Visible)
                S.Close()
                Assert.True(S.IsDisposed)
            End Sub)
    End Sub

    ' Αποδείξεις Πληρωμών, Αρχείο Pdf › Αποστολή Email Εργ/μενων › OutLook: March's payslip mailed
    ' to the employee, with no SMTP sender set (Outlook uses none).
    <Fact>
    Public Sub MailsThePayslipThroughOutlook()
        Run(Sub()
                PayrollTests.Hire("SL3", "25,00", "50,00")
                PayrollTests.Calculate("SL3", 3)
                EmployeeTests.AddRow("ErgRest", "Ccode='SL3'", "Ecode='1'", "Eemail='ergazomenos@example.com'")
                Dim Outbox As String = Path.Combine(ProgDir, "Outbox")
                If Directory.Exists(Outbox) Then Directory.Delete(Outbox, True)
                ' The three menus: Αποστολή Email Εργ/μενων, Εξωφλητική, OutLook. Each is picked and closed
                ' with a DialogResult, so the forms ShowDialog disabled are enabled again.
                AnswerForm = Function(D As Form)
                                 If Not TypeOf D Is LbPopUp Then Return False
                                 PopSelected = If(PopStr.StartsWith("Αρχείο"), 3, If(PopStr.StartsWith("Smtp"), 2, 1))
                                 D.DialogResult = DialogResult.OK
                                 Return True
                             End Function
                Scomp = "SL3"
                Forms.PrtApodixi.Show()
                Shown.Clear()
                Forms.PrtApodixi.Button3.PerformClick()
                Application.DoEvents()
                Assert.Equal({"H εργασία εκτελέστηκε κανονικά."}, Shown)
                Dim Mail As String = File.ReadAllText(Directory.GetFiles(Outbox, "*.txt").Single())
                Assert.StartsWith("To: ergazomenos@example.com", Mail)
                Assert.Contains("Attachment: ", Mail)
                ' The mail choice stays for the next caller of Entypa that sets none (the contribution-subsidy statement).
                EntEmail = 0
            End Sub)
    End Sub

    ' Αποδείξεις Πληρωμών, Συγκεντρωτική, on screen: a salaried employee's (EypalOrom 1) employment
    ' relation is printed.
    <Fact>
    Public Sub SummaryPrintsASalariedEmploymentRelation()
        Run(Sub()
                PayrollTests.Hire("V6B", "25,00", "50,00")
                PayrollTests.Calculate("V6B", 3)
                MisCon.Execute("Update Ergaz Set EypalOrom=1 Where Ccode='V6B'")
                Scomp = "V6B"
                Dim F As PrtApodixi = Forms.PrtApodixi
                F.Show()
                F.SygPrt.Checked = True
                F.Button1.PerformClick()
                Assert.Contains(CType(Preview("PrtLines"), String()), Function(L) L IsNot Nothing AndAlso L.Contains("Εργασιακή Σχέση Υπαλληλος"))
            End Sub)
    End Sub

    ' Κάρτα Εργασίας, Μαζική Μεταβολή, Επιλογή: the company's employees offered for the file.
    <Fact>
    Public Sub OffersTheCompanysEmployees()
        Run(Sub()
                CompanyTests.NewCompany("SL4", "ΚΑΡΤΑ Α.Ε.")
                AddEmployee("SL4", "1", "ΑΛΦΑ", "")
                AddEmployee("SL4", "2", "ΒΗΤΑ", "")
                CheckSel = 0
                Scomp = "SL4"
                Forms.PrtMazKart.Show()
                Forms.PrtMazKart.Epilbut.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal({"ΑΛΦΑ ΓΙΩΡΓΟΣ", "ΒΗΤΑ ΓΙΩΡΓΟΣ"}, Forms.Lbscroll.Lcheck.Items.Cast(Of String)())
            End Sub)
    End Sub

    ' Δήλωση Αναστολής Δραστηριότητας, Επιλογή: an employee who left before the working month
    ' (03/2022) is not offered.
    <Fact>
    Public Sub OffersOnlyTheEmployeesStillEmployed()
        Run(Sub()
                CompanyTests.NewCompany("SL5", "ΑΝΑΣΤΟΛΗ Α.Ε.")
                AddEmployee("SL5", "1", "ΕΡΓΑΖΕΤΑΙ", "")
                AddEmployee("SL5", "2", "ΕΦΥΓΕ", "20220110")
                AddEmployee("SL5", "3", "ΦΕΥΓΕΙ", "20220331")
                Scomp = "SL5"
                Forms.AnastLeit.Show()
                Forms.AnastLeit.EpilBut.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal({"ΕΡΓΑΖΕΤΑΙ ΓΙΩΡΓΟΣ", "ΦΕΥΓΕΙ ΓΙΩΡΓΟΣ"}, Forms.Lbscroll.Lcheck.Items.Cast(Of String)())
            End Sub)
    End Sub

    ' Οικοδομικά/Ενημέρωση Μισθοδοσίας: employee 1 already has a payroll row for 03/2022, so only
    ' employee 2's construction days are written.
    <Fact>
    Public Sub GoesOnPastAnEmployeeWhosePayrollExists()
        Run(Sub()
                CompanyTests.NewCompany("SL6", "ΟΙΚΟΔΟΜΙΚΗ Α.Ε.")
                Dim C As LbCompDt = CompanyTests.OpenCompany(2, "SL6")
                C.YesNo(2).SelectedIndex = 1
                C.SaveBut.PerformClick()
                EmployeeTests.AddReferences("SL6")
                Scomp = "SL6"
                For Each Code As String In {"1", "2"}
                    Dim F As ErgDt = EmployeeTests.OpenEmployee(1)
                    EmployeeTests.TypeEmployee(F, Code, "ΟΙΚΟΔΟΜΟΣ", If(Code = "1", "123456783", "111111114"))
                    F.Eoikodom.SelectedIndex = 1
                    F.SaveBut.PerformClick()
                    EmployeeTests.AddRow("Oik", "Ccode='SL6'", "Pcode='0001'", "Jcode='0001'", "Ecode='" & Code & "'", "Oetos=2022", "Omonth=3", "Odays=10", "Ohmeres1=10000", "Otakt='11111111111'", "OtamCod='0900'")
                Next
                EmployeeTests.AddRow("Kins", "Ccode='SL6'", "Ecode='1'", "Ketos=2022", "Kmonth=3", "Kypo='0001'")
                ' Were the same insert retried, the row is taken away at the second message, so the run ends.
                AnswerForm = Function(D As Form)
                                 If Shown.Where(Function(M) M = "Η εγγραφή υπάρχει ήδη.").Count() = 2 Then MisCon.Execute("Delete From Kins Where Ccode='SL6' And Ecode='1'")
                                 Return False
                             End Function
                Forms.SumOik.Show()
                Shown.Clear()
                Forms.SumOik.Button1.PerformClick()
                Assert.Equal({"Η εγγραφή υπάρχει ήδη.", "Η ενημέρωση έγινε με επιτυχία."}, Shown.Skip(1))
                Assert.Equal(0, CInt(Scalar("Select Koikodom From Kins Where Ccode='SL6' And Ecode='1'")))
                Assert.Equal(1, CInt(Scalar("Select Koikodom From Kins Where Ccode='SL6' And Ecode='2'")))
            End Sub)
    End Sub
End Class
