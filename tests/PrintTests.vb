''' <summary>
''' The print preview (Lbprint) that the reports open, as a new install draws it: the users'
''' settings record it takes its colours from (Param.Bt, shipped beside the program) and the page
''' of the company index, read from the preview's picture; and the pictures of the official
''' forms' preview (Entypa).
''' </summary>
Public Class PrintTests
    ' Param.Bt as shipped is read in full (not taken for an older, shorter file and rewritten):
    ' every user has every menu right and there are no passwords.
    <Fact>
    Public Sub NewInstallParamGivesEveryUserTheMenusAndNoPasswords()
        Run(Sub()
                Restore("Param.Bt")
                Dim Shipped As Byte() = File.ReadAllBytes(Path.Combine(ProgDir, "Param.Bt"))
                LoadParamKeepingMult()
                Assert.Equal(Shipped, File.ReadAllBytes(Path.Combine(ProgDir, "Param.Bt")))
                Assert.All(Param.MnuJobs.Cast(Of Byte), Sub(Right) Assert.Equal(1, CInt(Right)))
                Assert.All(Param.PassWrd, Sub(Pass) Assert.Equal("", Trim(Pass)))
                Assert.Equal("11000", Param.Filler)
            End Sub)
    End Sub

    ''' <summary>Pixels of Page between rows Top and Bottom, columns Left and Right, that are not Back.</summary>
    Private Shared Function Ink(ByVal Page As Bitmap, ByVal Back As Color, ByVal Top As Integer, ByVal Bottom As Integer, ByVal Left As Integer, ByVal Right As Integer) As Integer
        Dim Count As Integer = 0
        For Y As Integer = Top To Math.Min(Bottom, Page.Height - 1)
            For X As Integer = Left To Math.Min(Right, Page.Width - 1)
                If Page.GetPixel(X, Y).ToArgb() <> Back.ToArgb() Then Count += 1
            Next
        Next
        Return Count
    End Function

    ' The company index, printed from the company search (F7, Ευρετήριο), opens the preview
    ' on its first page: the company, date and page number, the report's title and its column
    ' headings above the rules, then the companies' lines, dark on light.
    <Fact>
    Public Sub CompanyIndexPreviewShowsTitlesHeadingsAndLines()
        Run(Sub()
                ' The MDI area that Main_Resize measures once Main_Activated has maximized Main (no
                ' window manager does that here): the preview sizes itself from it.
                Dim Area As Short() = {MainClWid, MainClHei}
                MainClWid = 1390 : MainClHei = 893
                Try
                    CompanyTests.NewCompany("I01", "ΕΥΡΕΤΗΡΙΟ ΠΡΩΤΗ Α.Ε.")
                    CompanyTests.NewCompany("I02", "ΕΥΡΕΤΗΡΙΟ ΔΕΥΤΕΡΗ Α.Ε.")
                    Forms.Main.MainTools.Items(0).PerformClick()
                    AnswerForm = Function(D As Form)
                                     If Not TypeOf D Is LbPopUp Then Return False
                                     ' Its first item, Ευρετήριο, picked (closed as the harness closes a dialog).
                                     PopSelected = 1
                                     D.DialogResult = DialogResult.OK
                                     Return True
                                 End Function
                    Press(Forms.LbCompSrch, Keys.F7)
                    Assert.Empty(Shown)
                    Dim F As Lbprint = Application.OpenForms.OfType(Of Lbprint)().Single()
                    Assert.Equal("Ευρετήριο Εταιρειών", F.Text)
                    Dim Page As New Bitmap(F.Pict.Image)
                    Dim W As Integer = F.Pict.Width
                    ' The rules drawn from margin to margin: under the title, under the headings and
                    ' under each company.
                    Dim Rules As List(Of Integer) = Enumerable.Range(37, Page.Height - 37).Where(Function(Y) Enumerable.Range(24, Page.Width - 48).All(Function(X) Page.GetPixel(X, Y).GetBrightness() < 0.3)).ToList()
                    Assert.True(Rules.Count >= 4, "rules: " & String.Join(",", Rules))
                    ' Company, date and page number on the first line, the title under them.
                    Assert.True(Ink(Page, Color.White, 37, Rules(0) - 1, 23, W \ 3) > 0, "no company")
                    Assert.True(Ink(Page, Color.White, 37, Rules(0) - 1, W \ 3, 2 * W \ 3) > 0, "no date or title")
                    Assert.True(Ink(Page, Color.White, 37, Rules(0) - 1, 2 * W \ 3, W - 24) > 0, "no page number")
                    Assert.True(Ink(Page, Color.White, Rules(0) + 1, Rules(1) - 1, 23, W - 24) > 0, "no headings")
                    ' The second company's line (the first is marked): text on a light row.
                    Dim Row As Color = Page.GetPixel(24, Rules(2) + 3)
                    Assert.True(Row.GetBrightness() > 0.8, "row colour " & Row.ToString())
                    Assert.True(Ink(Page, Row, Rules(2) + 1, Rules(3) - 1, 23, W - 24) > 0, "no text on the line")
                    ' A click in the top margin leaves no line marked; then Up, Ctrl+Up and Ctrl+Down.
                    Raise(F.Pict, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 100, 10, 0))
                    For Each Key As Keys In {Keys.Up, Keys.Control Or Keys.Up, Keys.Control Or Keys.Down}
                        Press(F, Key)
                    Next
                Finally
                    MainClWid = Area(0) : MainClHei = Area(1)
                End Try
            End Sub)
    End Sub

    ' Λογιστικό Άρθρο of March without cost centres, its Αρχείο button: the company's entry is
    ' written to the file named, not posted to the income-expenses books.
    <Fact>
    Public Sub AccountingEntryFileButtonWritesTheFile()
        Run(Sub()
                PayrollTests.Hire("I06", "25,00", "50,00")
                PayrollTests.Calculate("I06", 3)
                ProgramMenu(224)
                Dim F As PrtLogArth = Forms.PrtLogArth
                TypeInto(F, F.Ccode(0), "I06")
                TypeInto(F, F.Ccode(1), "I06")
                F.PerCost.CheckState = CheckState.Unchecked
                Dim Written As String = StatementTests.SaveAs("LogI06")
                Shown.Clear()
                F.Button3.PerformClick()
                Assert.Equal({"Η εγγραφή του αρχείου ολοκληρώθηκε."}, Shown)
                Assert.True(New FileInfo(Written).Length > 0)
            End Sub)
    End Sub

    ''' <summary>Pixels of Page between rows Top and Bottom, columns Left and Right, darker than half.</summary>
    Private Shared Function Dark(ByVal Page As Bitmap, ByVal Top As Integer, ByVal Bottom As Integer, ByVal Left As Integer, ByVal Right As Integer) As Integer
        Dim Count As Integer = 0
        For Y As Integer = Math.Max(Top, 0) To Math.Min(Bottom, Page.Height - 1)
            For X As Integer = Math.Max(Left, 0) To Math.Min(Right, Page.Width - 1)
                If Page.GetPixel(X, Y).GetBrightness() < 0.5 Then Count += 1
            Next
        Next
        Return Count
    End Function

    ''' <summary>Opens the form preview (Entypa) of form Sel for Company and its employee 1, as the employee search does.</summary>
    Private Shared Function ShowForm(ByVal Sel As Byte, ByVal Company As String) As Entypa
        EntRec = Company.PadRight(10) : EntRst = "1".PadRight(10)
        EntAnt = 1 : EntShow = True : EntProst(0) = 0 : EntProst(1) = 0
        EntSel = Sel : EntEtos(0) = 0 : EntApo = 0 : EntEos = 0 : EntAnal = False : EntChgPg = False : EntPdf = False
        Dim E As New Entypa
        E.MdiParent = Forms.Main
        E.Show()
        Return E
    End Function

    ' Οριστική Δήλωση Φόρου, Πρώτη Σελίδα, Μισθωτές Υπηρ., of the year before, which has no payment
    ' dates (the company form keeps them for the working year only): one line of yearly sums is
    ' drawn in the months' table, above the totals line (at 1049).
    <Fact>
    Public Sub FinalReturnWithoutPaymentDatesShowsTheYearlySums()
        Run(Sub()
                CompanyTests.NewCompany("I03", "ΟΡΙΣΤΙΚΗ Α.Ε.")
                EntKin = 1 : EntEmp = False
                EntRec = "I03".PadRight(10)
                EntAnt = 1 : EntShow = True : EntSel = 1
                EntProst(0) = 0 : EntProst(1) = 0
                EntEtos(0) = Year(Sdate) - 1 : EntApo = 0 : EntEos = 0 : EntAnal = False : EntChgPg = False : EntPdf = False : EntOikodom = False
                Dim E As New Entypa
                E.MdiParent = Forms.Main
                E.Show()
                Assert.Empty(Shown)
                Dim Page As New Bitmap(E.Pict0.Image)
                Assert.True(Dark(Page, 960, 1040, 105, 640) > 0, "no yearly sums line")
            End Sub)
    End Sub

    ' Custom payslip (Custom Εφαρμογές, Αποδείξεις Πληρωμών), on screen: March's slip has its rows
    ' one under another down the page, not all drawn over each other on its top line.
    <Fact>
    Public Sub CustomPayslipPrintsEachRowUnderTheLast()
        Run(Sub()
                PayrollTests.Hire("I04", "25,00", "50,00")
                PayrollTests.Calculate("I04", 3)
                Scomp = "I04"
                Dim F As Cust3 = Forms.Cust3
                F.MdiParent = Forms.Main
                F.Show()
                Shown.Clear()
                F.Button1.PerformClick()
                Assert.Empty(Shown)
                Dim E As Entypa = Application.OpenForms.OfType(Of Entypa)().Last()
                Dim Page As New Bitmap(E.Pict0.Image)
                Assert.True(Dark(Page, 100, Page.Height, 0, Page.Width) > 0, "all rows on one strip")
            End Sub)
    End Sub

    ' Αναγγελία Πρόσληψης (pages 1 and 3), Αναγγελία Οικειοθελούς Αποχώρησης and Βεβαίωση Απόλυσης
    ' Ορισμένου Χρόνου (Ε7) (page 1) of an employee, from the employee search: the company's name and
    ' its accountant's name are one word each.
    <Fact>
    Public Sub EmployeeFormsTakeOneWordNames()
        Run(Sub()
                CompanyTests.NewCompany("I05", "ΜΟΝΟΛΕΚΤΙΚΗ")
                MisCon.Execute("Update Company Set Cpateras='ΓΕΩΡΓΙΟΣ',Lepon='ΛΟΓΙΣΤΗΣ' Where Ccode='I05'")
                EmployeeTests.AddRow("Ergaz", "Ccode='I05'", "Ecode='1'", "Eepon='ΑΛΦΑ'", "Eonoma='ΓΙΩΡΓΟΣ'", "EtamCod='0900'")
                EmployeeTests.AddRow("ErgRest", "Ccode='I05'", "Ecode='1'")
                EmployeeTests.AddRow("ErgDates", "Ccode='I05'", "Ecode='1'", "Dpros='20220101'")
                ' The company's name goes on its second line, beside the father's name.
                Dim E As Entypa = ShowForm(12, "I05")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 237, 250, 313, 600) > 0, "no company on the Αποχώρηση")
                E = ShowForm(10, "I05")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 261, 274, 313, 470) > 0, "no company on the Ε7")
                E = ShowForm(13, "I05")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 250, 263, 313, 470) > 0, "no company on the Αναγγελία")
                ' Page 3: the accountant's name on the line of the representative's first name.
                ClickOn(E.Pg(2))
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 704, 718, 480, 700) > 0, "no accountant")
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Βεβαίωση Απόλυσης Ορισμένου Χρόνου (Ε7) and Αναγγελία Οικειοθελούς Αποχώρησης (Ε5), page 1,
    ' of an employee, from the employee search: the company's ΙΚΑ employer number (its Camt entry
    ' 0001) goes in the boxes right of the delivery-note marks, and on the Ε5 its tax number beside
    ' the tax office.
    <Fact>
    Public Sub EmployeeFormsDrawTheCompanyNumbersInTheirBoxes()
        Run(Sub()
                CompanyTests.NewCompany("I10", "ΑΡΙΘΜΟΙ Α.Ε.")
                MisCon.Execute("Update Company Set Camt='00011234567890' Where Ccode='I10'")
                EmployeeTests.AddRow("Ergaz", "Ccode='I10'", "Ecode='1'", "Eepon='ΑΛΦΑ'", "Eonoma='ΓΙΩΡΓΟΣ'", "EtamCod='0900'")
                EmployeeTests.AddRow("ErgRest", "Ccode='I10'", "Ecode='1'")
                EmployeeTests.AddRow("ErgDates", "Ccode='I10'", "Ecode='1'", "Dpros='20220101'")
                Dim E As Entypa = ShowForm(10, "I10")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 199, 212, 560, 840) > 0, "no ΑΜΕ on the Ε7")
                E = ShowForm(12, "I10")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 174, 187, 560, 840) > 0, "no ΑΜΕ on the Ε5")
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 303, 316, 660, 900) > 0, "no ΑΦΜ on the Ε5")
                Assert.Empty(Shown)
                Forget("I10")
            End Sub)
    End Sub

    ' Αναγγελία Πρόσληψης, page 3, of an employee in an ΟΑΕΔ programme (flag 18) whose name runs
    ' past 55 characters: the rest goes on the line under the first 55, not over them.
    <Fact>
    Public Sub AnnouncementDrawsALongProgrammeOnTwoLines()
        Run(Sub()
                CompanyTests.NewCompany("I11", "ΠΡΟΓΡΑΜΜΑ Α.Ε.")
                EmployeeTests.AddRow("ProgOAED", "ProgCode='I11'", "ProgPer='" & New String("Α"c, 55) & New String("Β"c, 40) & "'")
                EmployeeTests.AddRow("Ergaz", "Ccode='I11'", "Ecode='1'", "Eepon='ΑΛΦΑ'", "Eonoma='ΓΙΩΡΓΟΣ'", "EtamCod='0900'")
                EmployeeTests.AddRow("ErgRest", "Ccode='I11'", "Ecode='1'", "ProgCode='I11'", "Eflags='" & New String("0"c, 17) & "1000'")
                EmployeeTests.AddRow("ErgDates", "Ccode='I11'", "Ecode='1'", "Dpros='20220101'")
                Dim E As Entypa = ShowForm(13, "I11")
                ClickOn(E.Pg(2))
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 316, 330, 505, 900) > 0, "no second line")
                Assert.Empty(Shown)
                MisCon.Execute("Delete From ProgOAED Where ProgCode='I11'")
                Forget("I11")
            End Sub)
    End Sub

    ' Αίτηση Καταβολής Εισφορών (ΤΑΥΦΕ) of a company's March payroll for its fund: the amount is
    ' drawn in the size of its twin ΤΕΑΥΦΕ form, tall enough to read, not in a 2-point font.
    <Fact>
    Public Sub ContributionSlipDrawsItsAmountReadably()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='I091'", "Tper='ΤΑΥΦΕ'", "Ttameio='I091'", "TallKin=1", "Tcalc=1")
                EmployeeTests.AddRow("TamIst", "Icode='I091'", "Ietos=2022", "Imonth=1", "Iposost1=10000")
                PayrollTests.Hire("I09", "25,00", "50,00")
                MisCon.Execute("Update Ergaz Set EtamCod='I091' Where Ccode='I09'")
                PayrollTests.Calculate("I09", 3)
                Shown.Clear()
                EntRec = "I09".PadRight(10) : EntYpo = Space(4) & New String(Chr(255), 4) & "****"
                EntPar(0) = "0000ZZZZ****" : EntPar(1) = "9I091"
                EntAnt = 1 : EntShow = True : EntSel = 40 : EntEtos(0) = 2022 : EntApo = 3 : EntAnal = False : EntChgPg = False : EntPdf = False
                Dim E As New Entypa
                E.MdiParent = Forms.Main
                E.Show()
                Assert.True(Dark(New Bitmap(E.Pict0.Image), 234, 245, 373, 560) > 0, "no readable amount")
                Assert.Empty(Shown)
                Forget("I09")
                MisCon.Execute("Delete From Tam Where Tcode='I091'")
                MisCon.Execute("Delete From TamIst Where Icode='I091'")
            End Sub)
    End Sub

    ''' <summary>Opens Βεβαίωση Αποδοχών (form 4) of 2022 for Company's tax number 123456783, as the employee search does.</summary>
    Private Shared Function ShowCertificate(ByVal Company As String) As Entypa
        EntKin = 1 : EntRec = Company.PadRight(10) : EntRst = "123456783 "
        EntAnt = 1 : EntShow = True : EntSel = 4 : EntBebTyp = 0 : EntProst(0) = 0 : EntProst(1) = 0
        EntEtos(0) = 2022 : EntApo = 1 : EntEos = 12 : EntAnal = False : EntChgPg = False : EntPdf = False : EntOikodom = False
        Dim E As New Entypa
        E.MdiParent = Forms.Main
        Shown.Clear()
        E.Show()
        Assert.Empty(Shown)
        Return E
    End Function

    ''' <summary>Deletes Company and its rows, as the company form's Διαγραφή does.</summary>
    Friend Shared Sub Forget(ByVal Company As String)
        For Each Tbl As String In {"Company", "CompRest", "ProsFor", "Argies", "Logs", "Logs1", "Ypo", "Ergaz", "ErgRest", "ErgDan", "ErgDates", "ErgEnerg", "ErgPlhr", "ErgIst", "ErgAuto", "ErgAdia", "ErgRstAd", "Kins", "KinsIst", "KinsHmer", "KinsAna", "KinsApd", "KinsYper", "Ypoxr"}
            MisCon.Execute("Delete From " & Tbl & " Where Ccode='" & Company & "'")
        Next
    End Sub

    ''' <summary>The private field Name of the preview E.</summary>
    Private Shared Function Field(ByVal E As Entypa, ByVal Name As String) As Object
        Return GetType(Entypa).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(E)
    End Function

    ' Βεβαίωση Αποδοχών of 2022 for one tax number under two codes, code 1 employed from 2021 to
    ' January 2023, code 2 hired 01/02/2022: the period starts on 01/01, not on code 2's hiring.
    <Fact>
    Public Sub EarningsCertificateOfAPeriodOverTheYearStartsOnJanuaryFirst()
        Run(Sub()
                StatementTests.Hire("I07")
                PayrollTests.Calculate("I07", 3)
                MisCon.Execute("Update Ergaz Set Eafm='123456783' Where Ccode='I07'")
                MisCon.Execute("Update ErgDates Set Dpros='20210101',Dapol='20230131' Where Ccode='I07' And Ecode='1'")
                MisCon.Execute("Update ErgDates Set Dpros='20220201' Where Ccode='I07' And Ecode='2'")
                Assert.Equal("20220101", Field(ShowCertificate("I07"), "MinDt"))
                Forget("I07")
            End Sub)
    End Sub

    ' Βεβαίωση Αποδοχών of 2022 for one tax number under two codes, code 2's March movement a
    ' severance (Kapod 5) with 10,00 of ΕΕΕ: that comes off the severance's contributions, and the
    ' pay's (no fund rates, so none) stay whole.
    <Fact>
    Public Sub EarningsCertificateTakesASeverancesDeductionOffItsOwnColumn()
        Run(Sub()
                StatementTests.Hire("I08")
                PayrollTests.Calculate("I08", 3)
                MisCon.Execute("Update Ergaz Set Eafm='123456783' Where Ccode='I08'")
                MisCon.Execute("Update Kins Set Kapod=5,Keee=1000 Where Ccode='I08' And Ecode='2'")
                MisCon.Execute("Update KinsIst Set Iapod=5 Where Ccode='I08' And Ecode='2'")
                Dim StamEisf As Integer(,) = CType(Field(ShowCertificate("I08"), "Beb"), Entypa.BebeRec).StamEisf
                Assert.Equal({0, -1000}, {StamEisf(0, 0), StamEisf(0, 1)})
                Forget("I08")
            End Sub)
    End Sub
End Class
