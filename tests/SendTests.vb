''' <summary>
''' Electronic sending: the dividends' certificates file (YpoxrFl), and the annual
''' earnings certificates (PrtOrist), zipped by 7za and handed to the send form (InterOristRst),
''' which loads it into the portal.
''' </summary>
Public Class SendTests
    ' Μερίσματα › Αρχείο Βεβαιώσεων Αποδοχών › Ηλεκτρονική Αποστολή with the accountant's user name.
    <Fact>
    Public Sub HandsTheZipItMadeToTheSend()
        Run(Sub()
                CompanyTests.NewCompany("D01", "ΜΕΡΙΣΜΑΤΑ Α.Ε.")
                EmployeeTests.AddRow("Ypoxr", "Ccode='D01'", "Yafm='123456783'", "Yepon='ΜΕΤΟΧΟΣ'", "Yposo=100000")
                Scomp = "D01"
                ' FileTests' answers: the name DumFrm offers, then the first user name.
                FileTests.Answer("", 1)
                Forms.YpoxrFl.MdiParent = Forms.Main
                Forms.YpoxrFl.Show()
                Forms.YpoxrFl.Button2.PerformClick()
                Assert.Equal({"InterOristRst: Ηλεκτρονική Αποστολή Αποδοχών Μισθωτών/Ελευθέρων Επαγγελμάτων"}, Shown)
            End Sub)
    End Sub

    ' Οριστική Δήλωση Φόρου › Αρχείο Βεβαιώσεων Αποδοχών for 2022, Μισθωτές, sent (the printer
    ' button), after a monthly send (which leaves InterMonth at its month): the annual portal.
    <Fact>
    Public Sub SendsToTheAnnualPortalAfterAMonthlySend()
        Run(Sub()
                PayrollTests.Hire("A42", "25", "50,00")
                PayrollTests.Calculate("A42", 3)
                MisCon.Execute("Update Company Set CtaxisCode='ΛΟΓΙΣΤΗΣ',CtaxisPass='ΚΛΕΙΔΙ' Where Ccode='A42'")
                MisCon.Execute("Update Ergaz Set Efmy=1 Where Ccode='A42'")
                InterMonth = 3
                ProgramMenu(432)
                Dim P As PrtOrist = Forms.PrtOrist
                TypeInto(P, P.Ccode(0), "A42")
                TypeInto(P, P.Ccode(1), "A42")
                TypeInto(P, P.Etos, "2022")
                FileTests.Answer("", 1)
                Dim Files As Func(Of Form, Boolean) = AnswerForm, Url As String = ""
                AnswerForm = Function(D As Form)
                                 If TypeOf D Is InterOristRst Then Url = CType(D, InterOristRst).WebView.Url
                                 Return Files(D)
                             End Function
                P.Tools.Items(1).PerformClick()
                Assert.Equal("https://www1.gsis.gr/sgsisapps/apcpriv/", Url)
            End Sub)
    End Sub

    ' ΑΠΔ › Ηλεκτρονική Υποβολή for a company whose name holds a comma: the send form shows the
    ' totals of the file's first record.
    <Fact>
    Public Sub ShowsTheApdTotalsOfACompanyWithACommaInItsName()
        Run(Sub()
                PayrollTests.Hire("H4A1", "25,00", "50,00")
                PayrollTests.Calculate("H4A1", 3)
                EmployeeTests.AddRow("Ika", "Icode='0041'", "Iper='ΠΕΙΡΑΙΑ'")
                MisCon.Execute("Update Company Set CypokIka='0041',CnomMorf='Ο.Ε.',Cepon='ΠΑΠΑΣ, ΚΑΙ ΣΙΑ',CikaCode='ΧΡΗΣΤΗΣ',CikaPass='ΚΛΕΙΔΙ',Ctk='18531' Where Ccode='H4A1'")
                EmployeeTests.AddRow("KinsApd", "Ccode='H4A1'", "Ecode='1'", "Aetos=2022", "Amonth=3", "Adays=25", "Aapod=125000", "Apaket='101'")
                Scomp = "H4A1"
                ApdSel = 2
                Dim A As PrtApd = Forms.PrtApd
                A.MdiParent = Forms.Main
                A.Show()
                FileTests.Answer("")
                Dim Files As Func(Of Form, Boolean) = AnswerForm, Sums As String = ""
                AnswerForm = Function(D As Form)
                                 ' Left alone while its Load waits on the submission window, as no user can close it then.
                                 If TypeOf D Is InterApd AndAlso Application.OpenForms.OfType(Of InterApdIka)().Any() Then Return True
                                 If TypeOf D Is InterApd Then Sums = String.Join(" ", Enumerable.Range(0, 4).Select(Function(I) CType(D, InterApd).Ssum(I).Text))
                                 Return Files(D)
                             End Function
                A.Button2.PerformClick()
                Assert.Equal("25 1.250,00 0,00 1", Sums)
            End Sub)
    End Sub

    ' The same annual send, for 2022, goes on from the portal's console (where its sign-in and role
    ' pages lead) to the submission of 2022, the year the certificates are for.
    <Fact>
    Public Sub OpensTheSubmissionOfTheYearSent()
        Run(Sub()
                PayrollTests.Hire("H5Y", "25", "50,00")
                PayrollTests.Calculate("H5Y", 3)
                MisCon.Execute("Update Company Set CtaxisCode='ΛΟΓΙΣΤΗΣ',CtaxisPass='ΚΛΕΙΔΙ' Where Ccode='H5Y'")
                MisCon.Execute("Update Ergaz Set Efmy=1 Where Ccode='H5Y'")
                ProgramMenu(432)
                Dim P As PrtOrist = Forms.PrtOrist
                TypeInto(P, P.Ccode(0), "H5Y")
                TypeInto(P, P.Ccode(1), "H5Y")
                TypeInto(P, P.Etos, "2022")
                FileTests.Answer("", 1)
                Dim Files As Func(Of Form, Boolean) = AnswerForm, Url As String = "", Loads As Integer = 0
                AnswerForm = Function(D As Form)
                                 If Not TypeOf D Is InterOristRst Then Return Files(D)
                                 With CType(D, InterOristRst).WebView
                                     If .Url.Contains("displaySubmissionDetails") Then Url = .Url
                                     If Url <> "" Or Loads = 5 Then Return False
                                     Loads += 1
                                     .LoadUrl("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displayConsole.htm")
                                 End With
                                 Return True
                             End Function
                P.Tools.Items(1).PerformClick()
                Assert.Equal("https://www1.gsis.gr/sgsisapps/apcpriv/protected/displaySubmissionDetails.htm?year=2022&submissionId=apcPrivEp", Url)
            End Sub)
    End Sub

    ' Πίνακας Χρεών Οφειλέτη for a company with a user of the insurance site, then a code that no
    ' company has, then F10 (send): the site's login page is given no user, not the first company's.
    <Fact>
    Public Sub SendsNoUserOfAnotherCompany()
        Run(Sub()
                CompanyTests.NewCompany("H5A", "ΟΦΕΙΛΕΣ Α.Ε.")
                MisCon.Execute("Update Company Set CikaCode='ΧΡΗΣΤΗΣ',CikaPass='ΚΛΕΙΔΙ' Where Ccode='H5A'")
                ProgramMenu(445)
                Dim F As InterOfeiles = Forms.InterOfeiles
                ' Each code is typed and Enter pressed, which looks the company up.
                TypeInto(F, F.Ccode, "H5A")
                Press(F, Keys.Enter)
                TypeInto(F, F.Ccode, "H5X")
                Press(F, Keys.Enter)
                Assert.Equal("", F.Cepon.Text)
                Press(F, Keys.F10)
                ' The debts page leads to the site's login page.
                F.WebView.LoadUrl("https://apps.ika.gr/eAccess/login.xhtml")
                For I As Integer = 1 To 20
                    Thread.Sleep(10)
                    Application.DoEvents()
                Next
                Dim User As Object = F.WebView.GetDOMWindow().document.getElementById("j_username")
                Assert.Equal("", User.GetType().GetField("Value", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(User))
            End Sub)
    End Sub

    ' Internet Login › Υ.Ε.Κ.Α. for a company that has no CompRest row (no ΑΜΚΑ or other users
    ' of its own): the login window goes on to the site.
    <Fact>
    Public Sub LogsInForACompanyWithNoRestRow()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='H2L'", "Cepon='ΥΕΚΑ Α.Ε.'", "CikaCode='ΧΡΗΣΤΗΣ'", "CikaPass='ΚΛΕΙΔΙ'")
                Scomp = "H2L"
                PopSelected = 2
                Dim Url As String = ""
                AnswerForm = Function(D As Form)
                                 If TypeOf D Is InterMyLog Then Url = CType(D, InterMyLog).WebView0.Url
                                 Return False
                             End Function
                Try
                    Forms.InterMyLog.ShowDialog()
                Finally
                    ' Other jobs read every company with its CompRest row.
                    MisCon.Execute("Delete From Company Where Ccode='H2L'")
                End Try
                Assert.Equal("https://eservices.yeka.gr", Url)
            End Sub)
    End Sub

    ' Καταγγελία Σύμβασης (InterKatag) with notice, for an employee given notice on 15/11/2022 and
    ' dismissed on 15/01/2023: the portal's notice page is given a notice of 2 months.
    <Fact>
    Public Sub SendsTheNoticeMonthsAcrossTheYear()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='H4K'", "Cepon='ΚΑΤΑΓΓΕΛΙΑ Α.Ε.'")
                EmployeeTests.AddRow("Ypo", "Ccode='H4K'", "Ycode='0001'")
                EmployeeTests.AddRow("Ergaz", "Ccode='H4K'", "Ecode='1'", "Eypo='0001'")
                EmployeeTests.AddRow("ErgRest", "Ccode='H4K'", "Ecode='1'")
                EmployeeTests.AddRow("ErgDates", "Ccode='H4K'", "Ecode='1'", "Dpros='20200101'", "Dproyp='20221115'", "Dapol='20230115'")
                Gcode(11) = "H4K".PadRight(10) & "1"
                PopSelected = 1
                Dim Months As Object = Nothing
                Try
                    Dim K As InterKatag = Forms.InterKatag
                    K.Show()
                    ' The notices page, loaded three times: its two lists' postbacks, then the fill.
                    For Load As Integer = 1 To 3
                        K.WebBr0.Navigate("https://eservices.yeka.gr/(S(abcdefghijklmnopqrstuvwx))/Anaggelies/Anaggelies.aspx")
                        For I As Integer = 1 To 20
                            Thread.Sleep(10)
                            Application.DoEvents()
                        Next
                    Next
                    Months = K.WebBr0.Document.getElementsByName("ctl00$ctl00$ContentHolder$ContentHolder$AnaggeliesControl$AnaggeliesView$ProidopoihshMinesList").item(0).value
                Finally
                    PrintTests.Forget("H4K")
                End Try
                Assert.Equal("2", Months)
            End Sub)
    End Sub
End Class
