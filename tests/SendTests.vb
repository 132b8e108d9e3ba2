''' <summary>
''' Electronic sending: J44, the dividends' certificates file (YpoxrFl), and J42, the annual
''' earnings certificates (PrtOrist), zipped by 7za and handed to the send form (InterOristRst),
''' which loads it into the portal.
''' </summary>
Public Class SendTests
    ' Μερίσματα › Αρχείο Βεβαιώσεων Αποδοχών › Ηλεκτρονική Αποστολή with the accountant's user name.
    <Fact>
    Public Sub J44HandsTheZipItMadeToTheSend()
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
    ' button), after a monthly send (J41 leaves InterMonth at its month): the annual portal.
    <Fact>
    Public Sub J42SendsToTheAnnualPortalAfterAMonthlySend()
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
End Class
