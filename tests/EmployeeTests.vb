''' <summary>
''' The employee file: the employee form (ErgDt) opened as the employee search opens it for the
''' selected company, typed into and saved; the Ergaz table read back through MisCon.
''' </summary>
Public Class EmployeeTests
    ''' <summary>
    ''' The reference rows an employee points to, as the code tables, funds, schedules and branch
    ''' forms would store them: specialty 0001, cost centre 0001, fund 0900, a Monday-to-Friday
    ''' 09:00-17:00 schedule 0001, activity 5000/123456 and the company's branch 0001.
    ''' </summary>
    Friend Shared Sub AddReferences(ByVal Company As String)
        If CInt(Scalar("Select Count(*) From Tam Where Tcode='0900'")) = 0 Then
            AddRow("Codes", "Ccode='010001'", "Cline='ΥΠΑΛΛΗΛΟΣ'")
            AddRow("Codes", "Ccode='050001'", "Cline='ΓΕΝΙΚΟ'")
            AddRow("Tam", "Tcode='0900'", "Tper='ΤΑΜΕΙΟ ΔΟΚΙΜΗΣ'", "Ttameio='0900'", "TallKin=1")
            AddRow("Orario", "Ocode='0001'", "Oper='ΠΛΗΡΕΣ'", "Oores='" & String.Concat(Enumerable.Repeat("09:0017:00", 5)) & "'")
            AddRow("Kad", "KadCode='5000'", "KadPer='ΔΟΚΙΜΗ'")
            AddRow("KadEid", "EidCode='123456'", "EidPer='ΔΟΚΙΜΗ'")
        End If
        AddRow("Ypo", "Ccode='" & Company & "'", "Ycode='0001'", "Yaddr='ΟΔΟΣ 1'", "Ymain=1", "Yenerg=1")
    End Sub

    ''' <summary>Inserts a row with the given columns and blank or zero in the others.</summary>
    Friend Shared Sub AddRow(ByVal Table As String, ByVal ParamArray Values() As String)
        Dim Given As Dictionary(Of String, String) = Values.ToDictionary(Function(V) V.Split("="c)(0), Function(V) V.Substring(V.IndexOf("="c) + 1), StringComparer.OrdinalIgnoreCase)
        Dim Rs As New ADODB.Recordset
        Rs.Open("Select * From " & Table & " Where 1=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Dim Names As New List(Of String), Vals As New List(Of String)
        For I As Integer = 0 To Rs.Fields.Count - 1
            Dim N As String = Rs.Fields(I).Name
            Names.Add(N)
            Vals.Add(If(Given.ContainsKey(N), Given(N), If(Rs.Fields(I).Type = ADODB.DataTypeEnum.adChar Or Rs.Fields(I).Type = ADODB.DataTypeEnum.adVarWChar, "''", "0")))
        Next
        Rs.Close()
        MisCon.Execute("Insert Into " & Table & " (" & String.Join(",", Names) & ") Values (" & String.Join(",", Vals) & ")")
    End Sub

    ''' <summary>Opens the employee form in Mode (1 insert, 2 change) for the selected company, as ErgSrch does.</summary>
    Friend Shared Function OpenEmployee(ByVal Mode As Byte, Optional ByVal Company As String = "", Optional ByVal Code As String = "") As ErgDt
        Ergasia(11) = Mode
        Gcode(11) = If(Code = "", "", Company.PadRight(10) & Code)
        Forms.ErgDt.MdiParent = Forms.Main
        Forms.ErgDt.Show()
        Return Forms.ErgDt
    End Function

    ''' <summary>Types a daily-wage employee of the selected company into an open employee form.</summary>
    Friend Shared Sub TypeEmployee(ByVal F As ErgDt, ByVal Code As String, ByVal Surname As String, Optional ByVal Afm As String = "123456783")
        TypeInto(F, F.Ecode, Code)
        TypeInto(F, F.Eepon, Surname)
        TypeInto(F, F.Eonoma, "ΓΙΩΡΓΟΣ")
        TypeInto(F, F.EonomPat, "ΝΙΚΟΣ")
        TypeInto(F, F.EonomMht, "ΜΑΡΙΑ")
        TypeInto(F, F.EhmGenDt, "01/01/1980")
        TypeInto(F, F.Eafm, Afm)
        TypeInto(F, F.Eamk, "01018012345")
        F.EypalOrom.SelectedIndex = 0
        TypeInto(F, F.EtamCod(0), "0900")
        TypeInto(F, F.EariMhtr(0), "1234567")
        TypeInto(F, F.Ekad, "5000")
        TypeInto(F, F.EkadEid0, "123456")
        TypeInto(F, F.Eeidik, "0001")
        TypeInto(F, F.Eorario, "0001")
        F.EapodType(0).SelectedIndex = 1
        F.EapodType(1).SelectedIndex = 1
        For I As Short = 0 To 16
            F.Eperiod(I).CheckState = CheckState.Checked
        Next
        For I As Short = 0 To 11
            F.Pperiod(I).CheckState = CheckState.Checked
        Next
    End Sub


    <Fact>
    Public Sub SavesANewEmployee()
        Run(Sub()
                CompanyTests.NewCompany("E01", "ΕΡΓΟΔΟΤΗΣ Α.Ε.")
                AddReferences("E01")
                Scomp = "E01"
                Dim F As ErgDt = OpenEmployee(1)
                TypeEmployee(F, "1", "ΠΑΠΑΔΟΠΟΥΛΟΣ")
                F.SaveBut.PerformClick()
                Assert.True(F.IsDisposed)
                ' Without hiring date and pay history the save only warns.
                Assert.Contains("O εργαζόμενος δεν εχει ιστορικό αποδοχών.", Shown)
                Assert.Contains("O εργαζόμενος δεν εχει ημερομηνία προσληψης.", Shown)
                Assert.Equal("ΠΑΠΑΔΟΠΟΥΛΟΣ", Trim(Scalar("Select Eepon From Ergaz Where Ccode='E01' And Ecode='1'")))
                Assert.Equal("123456783", Trim(Scalar("Select Eafm From Ergaz Where Ccode='E01' And Ecode='1'")))
                Assert.Equal("0900", Left(Scalar("Select EtamCod From Ergaz Where Ccode='E01' And Ecode='1'"), 4))
                Assert.Equal("0001", Trim(Scalar("Select Eypo From Ergaz Where Ccode='E01' And Ecode='1'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesATaxNumberTheCompanyHasAlready()
        Run(Sub()
                CompanyTests.NewCompany("E02", "ΕΡΓΟΔΟΤΗΣ Β Α.Ε.")
                AddReferences("E02")
                Scomp = "E02"
                TypeEmployee(OpenEmployee(1), "1", "ΠΡΩΤΟΣ")
                Forms.ErgDt.SaveBut.PerformClick()
                Dim F As ErgDt = OpenEmployee(1)
                TypeEmployee(F, "2", "ΔΕΥΤΕΡΟΣ")
                Shown.Clear()
                F.SaveBut.PerformClick()
                Assert.Contains("Ο Α.Φ.Μ. υπάρχει ήδη στην εταιρεία.", Shown)
                Assert.False(F.IsDisposed)
                Assert.Equal(1, CInt(Scalar("Select Count(*) From Ergaz Where Ccode='E02'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangesAnEmployee()
        Run(Sub()
                CompanyTests.NewCompany("E03", "ΕΡΓΟΔΟΤΗΣ Γ Α.Ε.")
                AddReferences("E03")
                Scomp = "E03"
                TypeEmployee(OpenEmployee(1), "1", "ΠΑΛΙΟ")
                Forms.ErgDt.SaveBut.PerformClick()
                Dim F As ErgDt = OpenEmployee(2, "E03", "1")
                Assert.Equal("ΠΑΛΙΟ", Trim(F.Eepon.Text))
                TypeInto(F, F.Eepon, "ΝΕΟ")
                Shown.Clear()
                F.SaveBut.PerformClick()
                Assert.DoesNotContain("H εγγραφή έχει τροποποιηθεί από άλλο χρήστη.", Shown)
                Assert.True(F.IsDisposed)
                Assert.Equal("ΝΕΟ", Trim(Scalar("Select Eepon From Ergaz Where Ccode='E03' And Ecode='1'")))
            End Sub)
    End Sub

    ' Στοιχεία Ενιαίας Αρχής Πληρωμών (ErgEap, from the employee form): the code typed beside the
    ' 16th ΚΑΕ (the right column's first row) is stored with that ΚΑΕ, in slot 15.
    <Fact>
    Public Sub StoresAPaymentCodeWithTheKaeOnItsRow()
        Run(Sub()
                CompanyTests.NewCompany("H3E1", "ΕΡΓΟΔΟΤΗΣ H3")
                Scomp = "H3E1"
                Dim F As ErgDt = OpenEmployee(1)
                TypeInto(F, F.Ecode, "1")
                F.Command1.PerformClick()
                Dim E As ErgEap = Forms.ErgEap
                E.Ekat.SelectedIndex = 0 : E.Ebathmos.SelectedIndex = 0 : E.Esymb.SelectedIndex = 0
                TypeInto(E, E.AmKae(15), "123456")
                For I As Short = 0 To 30
                    If E.AmCode(I).Top = E.AmKae(15).Top Then TypeInto(E, E.AmCode(I), "H31")
                Next
                E.SaveBut.PerformClick()
                Assert.True(E.IsDisposed)
                Assert.Equal("123456", Mid(Scalar("Select AmKae From ErgRest Where Ccode='H3E1' And Ecode='1'"), 15 * 6 + 1, 6))
                Assert.Equal("H31", Mid(Scalar("Select AmCode From ErgRest Where Ccode='H3E1' And Ecode='1'"), 15 * 3 + 1, 3))
            End Sub)
    End Sub

    ' Λοιπά στοιχεία (ErgRest, from the employee form): text with an apostrophe, in the screen's
    ' first part (e-mail, notes) and its second (school), is saved as typed with the numbers beside it.
    <Fact>
    Public Sub SavesOtherDataWithAnApostrophe()
        Run(Sub()
                CompanyTests.NewCompany("H1R1", "ΕΡΓΟΔΟΤΗΣ H1")
                AddRow("Nationals", "NatCode='H1N'", "NatPer='ΧΩΡΑ H1'")
                AddRow("EidYEKA", "EidCode='H1E001'", "EidPer='ΕΙΔΙΚΟΤΗΤΑ H1'")
                Scomp = "H1R1"
                Dim F As ErgDt = OpenEmployee(1)
                TypeInto(F, F.Ecode, "1")
                F.RestBut.PerformClick()
                Dim R As ErgRest = Forms.ErgRest
                R.EtypTaft.SelectedIndex = 3
                R.Eekped.SelectedIndex = 1
                TypeInto(R, R.YphkCode, "H1N")
                TypeInto(R, R.EidCode, "H1E001")
                TypeInto(R, R.Eemail, "o'neil@example.com")
                TypeInto(R, R.Eallo, "ΤΟΥ Κ'ΣΤΑ")
                TypeInto(R, R.EantKatEtos, "2021")
                TypeInto(R, R.PrSxoli, "ST. MARY'S")
                TypeInto(R, R.ThDays, "12")
                Shown.Clear()
                R.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.True(R.IsDisposed)
                Dim Where As String = " From ErgRest Where Ccode='H1R1' And Ecode='1'"
                Assert.Equal("o'neil@example.com", Trim(Scalar("Select Eemail" & Where)))
                Assert.Equal("ΤΟΥ Κ'ΣΤΑ", Trim(Scalar("Select Eallo" & Where)))
                Assert.Equal(2021, CInt(Scalar("Select EantKatEtos" & Where)))
                Assert.Equal("ST. MARY'S", Trim(Scalar("Select PrSxoli" & Where)))
                Assert.Equal(12, CInt(Scalar("Select ThDays" & Where)))
                Assert.Equal("H1E001", Trim(Scalar("Select EidCode" & Where)))
            End Sub)
    End Sub

    ' The same screen saved with F10 from inside the hours box (EantKatHour) emptied: its first
    ' part is saved, the hours as 0, and the screen closes with no message.
    <Fact>
    Public Sub SavesOtherDataWithTheHoursLeftBlank()
        Run(Sub()
                CompanyTests.NewCompany("J02", "ΕΡΓΟΔΟΤΗΣ J02")
                AddRow("Nationals", "NatCode='J2N'", "NatPer='ΧΩΡΑ J2'")
                AddRow("EidYEKA", "EidCode='J2E001'", "EidPer='ΕΙΔΙΚΟΤΗΤΑ J2'")
                Scomp = "J02"
                Dim F As ErgDt = OpenEmployee(1)
                TypeInto(F, F.Ecode, "1")
                F.RestBut.PerformClick()
                Dim R As ErgRest = Forms.ErgRest
                R.EtypTaft.SelectedIndex = 3
                R.Eekped.SelectedIndex = 1
                TypeInto(R, R.YphkCode, "J2N")
                TypeInto(R, R.EidCode, "J2E001")
                TypeInto(R, R.Eemail, "j02@example.com")
                R.ActiveControl = R.EantKatHour
                R.EantKatHour.Text = ""
                Shown.Clear()
                Press(R, Keys.F10)
                Assert.Empty(Shown)
                Assert.True(R.IsDisposed)
                Dim Where As String = " From ErgRest Where Ccode='J02' And Ecode='1'"
                Assert.Equal("j02@example.com", Trim(Scalar("Select Eemail" & Where)))
                Assert.Equal(0, CInt(Scalar("Select EantKatHour" & Where)))
                MisCon.Execute("Delete From Nationals Where NatCode='J2N'")
                MisCon.Execute("Delete From EidYEKA Where EidCode='J2E001'")
                PrintTests.Forget("J02")
            End Sub)
    End Sub

    ' Ημερομηνίες Αναστολής Ανεμβολίαστων (ErgEmvolDt), insert: a start date cleared before saving
    ' is refused with the form's message.
    <Fact>
    Public Sub RefusesASuspensionWithoutAStartDate()
        Run(Sub()
                Ergasia(33) = 1
                Gcode(11) = "H3E2".PadRight(10) & "1"
                Forms.ErgEmvolDt.MdiParent = Forms.Main
                Forms.ErgEmvolDt.Show()
                Dim F As ErgEmvolDt = Forms.ErgEmvolDt
                TypeInto(F, F.Dapenerg, "")
                TypeInto(F, F.Denerg, "31/03/2022")
                F.SaveBut.PerformClick()
                Assert.Equal({"Λανθασμένα ή ελλειπή στοιχεία."}, Shown)
                Assert.False(F.IsDisposed)
                Assert.Equal(0, CInt(Scalar("Select Count(*) From ErgEnerg Where Ccode='H3E2'")))
            End Sub)
    End Sub

    ' The employee's dates (ErgDatesDt, as ErgDatesSrch's Μεταβολή opens it): a leaving date another period
    ' of the employee has already is refused with message 46 and the stored one is put back.
    <Fact>
    Public Sub PutsBackALeavingDateAnotherPeriodHas()
        Run(Sub()
                AddRow("ErgDates", "Ccode='H2B1'", "Ecode='1'", "Dpros='20200101'", "Dapol='20211231'", "ApolTyp=1")
                AddRow("ErgDates", "Ccode='H2B1'", "Ecode='1'", "Dpros='20210101'", "Dapol='20210630'", "ApolTyp=1")
                Gcode(11) = "H2B1".PadRight(10) & "1"
                Gcode(14) = Gcode(11).PadRight(20) & "20210101"
                Ergasia(14) = 2
                Dim D As ErgDatesDt = Forms.ErgDatesDt
                D.MdiParent = Forms.Main
                D.Show()
                ' Typed and left with Enter, as Dapol_Leave then takes it.
                D.ActiveControl = D.Dapol
                D.Dapol.Text = "31/12/2021"
                Press(D, Keys.Enter)
                D.SaveBut.PerformClick()
                Assert.Contains("Η ημερομηνία αποχώρησης υπάρχει ήδη.", Shown)
                Assert.Equal("20210630", Trim(Scalar("Select Dapol From ErgDates Where Ccode='H2B1' And Ecode='1' And Dpros='20210101'")))
            End Sub)
    End Sub

    ' The employee's dates list (ErgDatesSrch, as ErgDt's F6 opens it): its one period deleted with
    ' Διαγραφή (F2) leaves the list empty, and Enter on its first row then opens nothing.
    <Fact>
    Public Sub DatesListEmptiedByADeleteOpensNothing()
        Run(Sub()
                AddRow("ErgDates", "Ccode='H4D1'", "Ecode='1'", "Dpros='20200101'")
                Gcode(11) = "H4D1".PadRight(10) & "1"
                Dim S As ErgDatesSrch = Forms.ErgDatesSrch
                S.MdiParent = Forms.Main
                S.Show()
                S.Grd.Row = 1
                Press(S, Keys.F2)
                Forms.ErgDatesDt.SaveBut.PerformClick()
                S.Activate()
                Assert.Equal(0, CInt(Scalar("Select Count(*) From ErgDates Where Ccode='H4D1'")))
                Shown.Clear()
                S.Grd.Row = 1
                Press(S, Keys.Enter)
                Assert.Empty(Shown)
                Assert.False(Application.OpenForms.OfType(Of ErgDatesDt)().Any())
            End Sub)
    End Sub

    ' An employee changed and saved while a required field is empty: the save is refused, and
    ' closing the form afterwards still asks about the unsaved changes.
    <Fact>
    Public Sub AsksBeforeClosingAfterARefusedSave()
        Run(Sub()
                CompanyTests.NewCompany("H2C1", "ΕΡΓΟΔΟΤΗΣ Δ Α.Ε.")
                AddReferences("H2C1")
                Scomp = "H2C1"
                TypeEmployee(OpenEmployee(1), "1", "ΠΑΛΙΟ")
                Forms.ErgDt.SaveBut.PerformClick()
                Dim F As ErgDt = OpenEmployee(2, "H2C1", "1")
                F.ActiveControl = F.Eepon
                Raise(F, "OnKeyPress", New KeyPressEventArgs("Ν"c))
                TypeInto(F, F.Eepon, "")
                F.SaveBut.PerformClick()
                Assert.False(F.IsDisposed)
                Shown.Clear()
                F.Close()
                Assert.Contains("Πιθανόν έγιναν αλλαγές στην εγγραφή.Θέλετε να κλείσετε την εργασία;", Shown)
            End Sub)
    End Sub

    ' Νέος εργαζόμενος (ErgDt): F10 saves from inside an amount box typed with a third decimal
    ' (tax reduction, ΦΜΥ tab), which is stored in cents, rounded as the box rounds it once left.
    <Fact>
    Public Sub SavesAnAmountTypedWithAThirdDecimal()
        Run(Sub()
                CompanyTests.NewCompany("H6E1", "ΕΡΓΟΔΟΤΗΣ H6")
                AddReferences("H6E1")
                Scomp = "H6E1"
                Dim F As ErgDt = OpenEmployee(1)
                TypeEmployee(F, "1", "ΔΕΚΑΔΙΚΟΣ")
                F.ActiveControl = F.EyperTekm
                F.EyperTekm.Text = "12,345"
                Shown.Clear()
                Press(F, Keys.F10)
                Assert.DoesNotContain("Η εγγραφή υπάρχει ήδη.", Shown)
                Assert.True(F.IsDisposed)
                Assert.Equal(1234, CInt(Scalar("Select EyperTekm From Ergaz Where Ccode='H6E1' And Ecode='1'")))
            End Sub)
    End Sub

    ' The employee's loans (ErgDanDt) and payables (ErgPlhrDt), Εισαγωγή: F10 saves from inside the
    ' amount box typed with a third decimal, stored in cents as the box rounds it once left.
    <Fact>
    Public Sub LoanAndPayableSaveAnAmountTypedWithAThirdDecimal()
        Run(Sub()
                Gcode(11) = "H6D".PadRight(10) & "1"
                Ergasia(15) = 1
                Dim D As ErgDanDt = Forms.ErgDanDt
                D.MdiParent = Forms.Main
                D.Show()
                TypeInto(D, D.DstEt, "2022")
                TypeInto(D, D.DstMon, "1")
                TypeInto(D, D.DendEt, "2022")
                TypeInto(D, D.DendMon, "12")
                TypeInto(D, D.Ddosh, "100")
                D.ActiveControl = D.Dposo
                D.Dposo.Text = "1200,004"
                Press(D, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(120000, CInt(Scalar("Select Dposo From ErgDan Where Ccode='H6D' And Ecode='1'")))
                Ergasia(27) = 1
                Dim P As ErgPlhrDt = Forms.ErgPlhrDt
                P.MdiParent = Forms.Main
                P.Show()
                P.ActiveControl = P.Dplhr
                P.Dplhr.Text = "1234,567"
                Press(P, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(123457, CInt(Scalar("Select Pplhr From ErgPlhr Where Ccode='H6D' And Ecode='1'")))
            End Sub)
    End Sub

    ' The employer's company (LbCompDt), branch (YpoDt) and shareholder (YpoxrDt) forms, Εισαγωγή: F10
    ' saves from inside the weekly hours box typed with a second decimal and from an amount box typed
    ' with a third, stored in tenths and cents as the boxes round them once left.
    <Fact>
    Public Sub CompanyBranchAndShareholderSaveANumberTypedWithAnExtraDecimal()
        Run(Sub()
                Dim C As LbCompDt = CompanyTests.OpenCompany(1)
                TypeInto(C, C.Ccode, "H6C")
                TypeInto(C, C.Cepon, "ΩΡΑΡΙΟ H6")
                TypeInto(C, C.CafmTayf, "099999999")
                C.ActiveControl = C.Thour
                C.Thour.Text = "37,56"
                Press(C, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(376, CInt(Scalar("Select Thour From Company Where Ccode='H6C'")))
                Ergasia(5) = 1 : Gcode(5) = ""
                Dim B As YpoDt = Forms.YpoDt
                B.MdiParent = Forms.Main
                B.Show()
                TypeInto(B, B.Ccode, "H6C")
                TypeInto(B, B.Ycode, "0001")
                TypeInto(B, B.Ypar, "ΑΘΗΝΑ")
                B.ActiveControl = B.Thour
                B.Thour.Text = "7,26"
                Press(B, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(73, CInt(Scalar("Select Thour From Ypo Where Ccode='H6C'")))
                Scomp = "H6C"
                Ergasia(31) = 1
                Dim Y As YpoxrDt = Forms.YpoxrDt
                Y.MdiParent = Forms.Main
                Y.Show()
                TypeInto(Y, Y.Yafm, "123456783")
                TypeInto(Y, Y.Yepon, "ΜΕΤΟΧΟΣ H6")
                Y.ActiveControl = Y.Yposo(0)
                Y.Yposo(0).Text = "1234,567"
                Press(Y, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(123457, CInt(Scalar("Select Yposo From Ypoxr Where Ccode='H6C'")))
            End Sub)
    End Sub
    ' Νέος εργαζόμενος (ErgDt): a fund number typed with a trailing space is stored in its own 10
    ' places, so the next fund's number keeps its first digit.
    <Fact>
    Public Sub KeepsTheNextFundNumberAfterOneTypedWithASpace()
        Run(Sub()
                CompanyTests.NewCompany("H3E5", "ΕΡΓΟΔΟΤΗΣ H3")
                AddReferences("H3E5")
                AddRow("Tam", "Tcode='H3T5'", "Tper='ΤΑΜΕΙΟ H3'", "Ttameio='H3T5'", "TallKin=1")
                Scomp = "H3E5"
                Dim F As ErgDt = OpenEmployee(1)
                TypeEmployee(F, "1", "ΤΑΜΕΙΑ")
                TypeInto(F, F.EariMhtr(0), "1234567 ")
                TypeInto(F, F.EtamCod(1), "H3T5")
                TypeInto(F, F.EariMhtr(1), "7654321")
                F.ActiveControl = F.SaveBut
                F.SaveBut.PerformClick()
                Assert.True(F.IsDisposed)
                Assert.Equal("7654321", Trim(Mid(Scalar("Select EariMhtr From Ergaz Where Ccode='H3E5' And Ecode='1'"), 11, 10)))
                MisCon.Execute("Delete From Ergaz Where Ccode='H3E5'")
                MisCon.Execute("Delete From Tam Where Tcode='H3T5'")
            End Sub)
    End Sub
    ' The employee's loans list (ErgDanSrch, F7 of the employee form) opened while the database
    ' cannot be read: the failed query is shown, and the list then closes without an error.
    <Fact>
    Public Sub LoanListShowsAFailedQueryAndCloses()
        Run(Sub()
                Gcode(11) = "J01".PadRight(10) & "1"
                Dim S As ErgDanSrch = Forms.ErgDanSrch
                Disconnect()
                Try
                    S.MdiParent = Forms.Main
                    S.Show()
                    Application.DoEvents()
                Finally
                    Connect()
                End Try
                Assert.Single(Shown)
                Shown.Clear()
                S.Close()
                Application.DoEvents()
                Assert.Empty(Shown)
                Assert.True(S.IsDisposed)
            End Sub)
    End Sub
End Class
