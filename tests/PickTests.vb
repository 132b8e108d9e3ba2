''' <summary>
''' The program's pick forms reaching their callers: the pick list (Lbscroll) and the codes search on
''' TrapDt's F3, the calendar (Lbcalendar) on ErgDatesDt's and the work card's date pictures, the company search
''' (LbCompSrch) and fund history (TamIstSrch) grids, and the time clock's payroll update (RolEnhm)
''' left free of a pick made in Ε9; the codes' change form (LbCodesDt) as the codes search's Μεταβολή
''' opens it.
''' </summary>
Public Class PickTests
    ' Μισθοδοσία/Εντ.Εισφορών/Παράμετροι Ταμείων: bank 0001's file layout, field picked with F3.
    <Fact>
    Public Sub TrapDtTakesTheFieldPickedFromTheList()
        Run(Sub()
                If CInt(Scalar("Select Count(*) From Codes Where Ccode='090001'")) = 0 Then
                    EmployeeTests.AddRow("Codes", "Ccode='090001'", "Cline='ΤΡΑΠΕΖΑ ΔΟΚΙΜΗΣ'")
                End If
                Forms.TrapDt.MdiParent = Forms.Main : Forms.TrapDt.Show()
                Dim F As TrapDt = Forms.TrapDt
                F.ActiveControl = F.Tcode
                F.Tcode.Text = "0001"
                Press(F, Keys.Enter)
                Press(F, Keys.PageDown)
                Assert.Same(F.Tcod1(0), F.ActiveControl)
                Press(F, Keys.F3)
                Dim L As Lbscroll = Forms.Lbscroll
                Assert.True(L.Visible)
                ' The third row, Μήνας.
                L.Lscroll.SelectedIndex = 2
                Press(L, Keys.Enter)
                Assert.True(L.IsDisposed)
                Application.DoEvents()
                Assert.Empty(Shown)
                ' TrapDt_Activated writes "03" and moves on to Tst1, whose Tcod1_Leave makes it "3".
                Assert.Same(F.Tst1(0), F.ActiveControl)
                Assert.Equal("3", F.Tcod1(0).Text)
                Assert.Equal("Μήνας", F.Tper1(0).Text)
            End Sub)
    End Sub

    ' The same form's bank code picked with F3 in the codes search (another MDI child): on return
    ' TrapDt_Activated reads its ActiveControl, which Mono clears while the search is active.
    <Fact>
    Public Sub TrapDtTakesTheBankPickedInTheCodesSearch()
        Run(Sub()
                If CInt(Scalar("Select Count(*) From Codes Where Ccode='090001'")) = 0 Then
                    EmployeeTests.AddRow("Codes", "Ccode='090001'", "Cline='ΤΡΑΠΕΖΑ ΔΟΚΙΜΗΣ'")
                End If
                Forms.TrapDt.MdiParent = Forms.Main : Forms.TrapDt.Show()
                Dim F As TrapDt = Forms.TrapDt
                F.ActiveControl = F.Tcode
                Press(F, Keys.F3)
                Dim S As LbCodesSrch = Forms.LbCodesSrch
                Assert.True(S.Visible)
                ' Other tests add banks of their own: the row of bank 0001 is picked.
                S.Grd.Col = 0
                S.Grd.Row = Enumerable.Range(1, 14).First(Function(R)
                                                              S.Grd.Row = R
                                                              Return S.Grd.Text = "090001"
                                                          End Function)
                Press(S, Keys.Enter)
                Assert.True(S.IsDisposed)
                Application.DoEvents()
                Assert.Empty(Shown)
                Assert.Equal("0001", F.Tcode.Text)
                Assert.Same(F.Tfile, F.ActiveControl)
            End Sub)
    End Sub

    ' Κύριες Εργασίες › Πίνακες: an Ειδικότητες code (table 0, never checked for use) opened for change.
    <Fact>
    Public Sub LbCodesDtOpensATableZeroCodeWithoutAnError()
        Run(Sub()
                If CInt(Scalar("Select Count(*) From Codes Where Ccode='00H1A1'")) = 0 Then
                    EmployeeTests.AddRow("Codes", "Ccode='00H1A1'", "Cline='ΕΙΔΙΚΟΤΗΤΑ H1'")
                End If
                CodeSelected = 0 : Ergasia(1) = 2 : Gcode(1) = "00H1A1"
                Forms.LbCodesDt.MdiParent = Forms.Main : Forms.LbCodesDt.Show()
                Application.DoEvents()
                Assert.Empty(Shown)
                Assert.Equal("ΕΙΔΙΚΟΤΗΤΑ H1", Trim(Forms.LbCodesDt.GenFld.Text))
                Assert.True(Forms.LbCodesDt.SaveBut.Enabled)
            End Sub)
    End Sub

    ''' <summary>Answers the calendar (Lbcalendar) the program opens with 20/03/2022, as its Επιλογή picks it.</summary>
    Private Shared Sub PickInCalendar()
        AnswerForm = Function(D As Form)
                         Dim C As Lbcalendar = TryCast(D, Lbcalendar)
                         If C Is Nothing Then Return False
                         C.MonthView.SetDate(#3/20/2022#)
                         C.EpilBut.PerformClick()
                         Return True
                     End Function
    End Sub

    ' Εργαζόμενοι/Ημερομηνίες: a new row's hiring date picked in the calendar.
    <Fact>
    Public Sub ErgDatesDtTakesTheDatePickedInTheCalendar()
        Run(Sub()
                PickInCalendar()
                ' As ErgDatesSrch's Εισαγωγή opens it.
                Ergasia(14) = 1 : Gcode(14) = ""
                Forms.ErgDatesDt.MdiParent = Forms.Main : Forms.ErgDatesDt.Show()
                Dim F As ErgDatesDt = Forms.ErgDatesDt
                ClickOn(F.Cal0)
                Assert.Empty(Shown)
                Assert.Equal("20/03/2022", F.Dpros.Text)
            End Sub)
    End Sub

    ' Κάρτα Εργασίας › Οργάνωση Χρόνου Εργασίας: the end date picked in the calendar of its second picture.
    <Fact>
    Public Sub PrtMazKartTakesTheEndDatePickedInTheCalendar()
        Run(Sub()
                PickInCalendar()
                ProgramMenu(288)
                ClickOn(Forms.PrtMazKart.Cal1)
                Assert.Empty(Shown)
                Assert.Equal("20/03/2022", Forms.PrtMazKart.Dats1.Text)
            End Sub)
    End Sub

    ' Μισθοδοσία/Βοηθητικά, Υπολογισμός Ειδήσεων Ημερολογίου από Μισθοδοσία (CalcEidSkop6, 7): the
    ' search picture beside a company code opens the company search.
    <Fact>
    Public Sub CalcEidSkopSearchPictureOpensTheCompanySearch()
        Run(Sub()
                ProgramMenu(456)
                ClickOn(Forms.CalcEidSkop6.Find0)
                Assert.True(Application.OpenForms.OfType(Of LbCompSrch)().Any())
                Forms.LbCompSrch.Close()
                ProgramMenu(463)
                ClickOn(Forms.CalcEidSkop7.Find1)
                Assert.True(Application.OpenForms.OfType(Of LbCompSrch)().Any())
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Εταιρείες: the search opened from the main toolbar finds a saved company.
    <Fact>
    Public Sub LbCompSrchListsASavedCompany()
        Run(Sub()
                CompanyTests.NewCompany("C20", "ΑΝΑΖΗΤΗΣΗ Ε.Π.Ε.")
                Forms.Main.MainTools.Items(0).PerformClick()
                Dim S As LbCompSrch = Forms.LbCompSrch
                Application.DoEvents()
                ' Typed into the search box: the last key's KeyUp moves the page to the first match.
                S.ActiveControl = S.SrchTxt
                S.SrchTxt.Text = If(CompSrt = 1, "ΑΝΑΖ", "C20")
                Raise(S.SrchTxt, "OnKeyUp", New KeyEventArgs(Keys.A))
                Assert.Empty(Shown)
                S.Grd.Row = 1
                S.Grd.Col = 0
                Assert.Equal("C20", Trim(S.Grd.Text))
                S.Grd.Col = 1
                Assert.Equal("ΑΝΑΖΗΤΗΣΗ Ε.Π.Ε.", Trim(S.Grd.Text))
                S.Grd.Col = 3
                Assert.Equal("Ναι", S.Grd.Text)
            End Sub)
    End Sub

    ' Ταμεία › Ιστορικό, as TamDt's button opens it: a fund whose drachma amount of January 1995 is
    ' 100.000,00 lists that month and the next.
    <Fact>
    Public Sub TamIstSrchListsADrachmaAmountOf100000()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='Q6Y'", "Tper='ΤΑΜΕΙΟ Q6Y'", "Ttameio='0001'")
                EmployeeTests.AddRow("TamIst", "Icode='Q6Y'", "Ietos=1995", "Imonth=1", "Ieisf1=10000000")
                EmployeeTests.AddRow("TamIst", "Icode='Q6Y'", "Ietos=1995", "Imonth=2")
                Gcode(9) = "Q6Y"
                Forms.TamIstSrch.MdiParent = Forms.Main
                Forms.TamIstSrch.Show()
                Application.DoEvents()
                Dim S As TamIstSrch = Forms.TamIstSrch
                S.Grd.Col = 1
                S.Grd.Row = 1
                Assert.Equal("1", S.Grd.Text)
                S.Grd.Row = 2
                Assert.Equal("2", S.Grd.Text)
            End Sub)
    End Sub

    ' The same list after its only month is deleted there: Μεταβολή on the empty list opens nothing.
    <Fact>
    Public Sub TamIstSrchChangesNothingOnceItsOnlyMonthIsDeleted()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='Q6V'", "Tper='ΤΑΜΕΙΟ Q6V'", "Ttameio='0001'")
                EmployeeTests.AddRow("TamIst", "Icode='Q6V'", "Ietos=1995", "Imonth=1")
                Gcode(9) = "Q6V"
                Forms.TamIstSrch.MdiParent = Forms.Main
                Forms.TamIstSrch.Show()
                Application.DoEvents()
                Dim S As TamIstSrch = Forms.TamIstSrch
                S.Grd.Row = 1
                S.Tools.Items(3).PerformClick()
                Forms.TamIstDt.SaveBut.PerformClick()
                Assert.Equal(0, CInt(Scalar("Select Count(*) From TamIst Where Icode='Q6V'")))
                ' Back to the list, as closing TamIstDt activates it.
                GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S, {EventArgs.Empty})
                Shown.Clear()
                S.Grd.Row = 1
                S.Tools.Items(2).PerformClick()
                Assert.Empty(Shown)
                Assert.DoesNotContain("TamIstDt", Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name))
            End Sub)
    End Sub

    ' The same list's Αντιγραφή saved with the new year typed and the month left blank: the error
    ' is shown and the copy's form stays open with the year typed, as nothing was saved.
    <Fact>
    Public Sub TamIstDtStaysOpenWhenACopyFails()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='J1T'", "Tper='ΤΑΜΕΙΟ J1T'", "Ttameio='0001'")
                EmployeeTests.AddRow("TamIst", "Icode='J1T'", "Ietos=1995", "Imonth=1", "Ieisf1=1234")
                Gcode(9) = "J1T"
                Forms.TamIstSrch.MdiParent = Forms.Main
                Forms.TamIstSrch.Show()
                Application.DoEvents()
                Dim S As TamIstSrch = Forms.TamIstSrch
                S.Grd.Row = 1
                Press(S, Keys.F5)
                Dim F As TamIstDt = Forms.TamIstDt
                TypeInto(F, F.Ietos, "1996")
                F.ActiveControl = F.Imonth
                Shown.Clear()
                Press(F, Keys.F10)
                Assert.Single(Shown)
                Assert.False(F.IsDisposed)
                Assert.Equal("1996", F.Ietos.Text)
                Assert.Equal(1, CInt(Scalar("Select Count(*) From TamIst Where Icode='J1T'")))
                MisCon.Execute("Delete From TamIst Where Icode='J1T'")
                MisCon.Execute("Delete From Tam Where Tcode='J1T'")
            End Sub)
    End Sub

    ' Ρολόι › Εισαγωγή Μισθοδοσίας, Ενημέρωση with no pick of its own, after Ε9 for January with
    ' employee 2 picked: both fixed-pay employees (Eroloi flag 1) punched in March.
    <Fact>
    Public Sub RolEnhmAfterAnE9PickUpdatesEveryEmployee()
        Run(Sub()
                ShiftTests.HirePartTime("P37")
                MisCon.Execute("Update Ergaz Set Eroloi='1',ErolCod=Ecode Where Ccode='P37'")
                ' The clock file's layout: code at 1, date (dd/mm/yyyy) at 3, time (hh:mm) at 14.
                Dim Clock As String = Path.Combine(Path.GetTempPath(), "p37.txt")
                File.WriteAllLines(Clock, {"1 01/03/2022 08:00", "2 01/03/2022 08:00"})
                EmployeeTests.AddRow("Import", "Iaa=1", "Iname='" & Clock & "'", "Istart01=1", "Istart02=3", "Istart03=14", "Ilen01=1", "Ilen02=10", "Ilen03=5")
                ShiftTests.E9(True)
                ProgramMenu(470)
                Forms.RolEnhm.Tools.Items(0).PerformClick()
                MisCon.Execute("Delete From Import Where Iaa=1")
                Assert.Equal(2, CInt(Scalar("Select Count(*) From Kins Where Ccode='P37' And Ketos=2022 And Kmonth=3 And Kapod=0")))
            End Sub)
    End Sub

    ' Εργαζόμενοι/Υποκαταστήματα › Περιφέρεια: the regions list (KalPer) printed from its toolbar,
    ' then paged on: the next page starts with the 15th region.
    <Fact>
    Public Sub KalPerPagesOnAfterPrinting()
        Run(Sub()
                For I As Integer = 1 To 15
                    If CInt(Scalar("Select Count(*) From KalPer Where PerCode='H6" & I.ToString("00") & "'")) = 0 Then
                        EmployeeTests.AddRow("KalPer", "PerCode='H6" & I.ToString("00") & "'", "PerPer='ΠΕΡΙΦΕΡΕΙΑ " & I & "'")
                    End If
                Next
                Dim Rs As New ADODB.Recordset
                Rs.Open("Select PerCode From KalPer Order By PerCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                For I As Integer = 1 To 14 : Rs.MoveNext() : Next
                Dim Fifteenth As String = Trim(Rs.Fields(0).Value)
                Rs.Close()
                ' The MDI area the preview sizes itself from, as PrintTests sets it.
                Dim Area As Short() = {MainClWid, MainClHei}
                MainClWid = 1390 : MainClHei = 893
                Try
                    Forms.KalPer.MdiParent = Forms.Main : Forms.KalPer.Show()
                    Dim F As KalPer = Forms.KalPer
                    Application.DoEvents()
                    ' Εκτύπωση, then Επόμενη Σελίδα.
                    F.Tools.Items(4).PerformClick()
                    F.Tools.Items(9).PerformClick()
                    Assert.Empty(Shown)
                    F.Grd.Row = 1
                    F.Grd.Col = 0
                    Assert.Equal(Fifteenth, Trim(F.Grd.Text))
                Finally
                    MainClWid = Area(0) : MainClHei = Area(1)
                End Try
            End Sub)
    End Sub

    ' An allowance (EpiDt, computed type): an allowance picked with F3 in the allowances search
    ' fills the field once; when the form is activated again before a key is pressed, the field
    ' focus moved to keeps what it had.
    <Fact>
    Public Sub EpiDtTakesThePickedAllowanceOnce()
        Run(Sub()
                If CInt(Scalar("Select Count(*) From Epi Where Epcode='H2E1'")) = 0 Then
                    EmployeeTests.AddRow("Epi", "Epcode='H2E1'", "Epper='ΕΠΙΔΟΜΑ Η2'", "Epnomos=' '", "Epvar=' '", "Epepi=' '")
                End If
                Ergasia(3) = 1 : Gcode(3) = ""
                Forms.EpiDt.MdiParent = Forms.Main : Forms.EpiDt.Show()
                Dim F As EpiDt = Forms.EpiDt
                F.EpType.SelectedIndex = 2
                F.EpiTab.SelectedIndex = 2
                F.ActiveControl = F.Epepi(0)
                Press(F, Keys.F3)
                Dim S As EpiSrch = Application.OpenForms.OfType(Of EpiSrch)().Single()
                Application.DoEvents()
                ' Typed into the search box: the last key's KeyUp moves the page to the first match.
                S.ActiveControl = S.SrchTxt
                S.SrchTxt.Text = "ΕΠΙΔΟΜΑ Η2"
                Raise(S.SrchTxt, "OnKeyUp", New KeyEventArgs(Keys.A))
                S.Grd.Row = 1
                Press(S, Keys.Enter)
                Assert.True(S.IsDisposed)
                Application.DoEvents()
                Assert.Empty(Shown)
                Assert.Equal("H2E1", F.Epepi(0).Text)
                Assert.Same(F.Epepi(1), F.ActiveControl)
                ' As when the user comes back to the form from another window.
                GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(F, {EventArgs.Empty})
                Assert.Equal("", F.Epepi(1).Text)
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια › Τμήματα Εταιρείας: a department typed into the search box by its
    ' description, then by its code, starts the page.
    <Fact>
    Public Sub TmimaSrchFindsADepartmentByDescriptionAndByCode()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='H2T'", "Cepon='ΤΜΗΜΑΤΑ Α.Ε.'")
                EmployeeTests.AddRow("Tmima", "Ccode='H2T'", "TmCod='01'", "TmPer='ΑΠΟΘΗΚΗ'")
                EmployeeTests.AddRow("Tmima", "Ccode='H2T'", "TmCod='02'", "TmPer='ΚΟΥΖΙΝΑ'")
                EmployeeTests.AddRow("Tmima", "Ccode='H2T'", "TmCod='03'", "TmPer='ΤΑΜΕΙΟ'")
                Scomp = "H2T"
                Forms.TmimaSrch.MdiParent = Forms.Main : Forms.TmimaSrch.Show()
                Dim S As TmimaSrch = Forms.TmimaSrch
                Application.DoEvents()
                S.SrchTxt.Text = "ΚΟΥ"
                Raise(S.SrchTxt, "OnKeyUp", New KeyEventArgs(Keys.Y))
                S.Grd.Row = 1 : S.Grd.Col = 1
                Assert.Equal("02", Trim(S.Grd.Text))
                S.IdxComp.SelectedIndex = 0
                S.SrchTxt.Text = "03"
                Raise(S.SrchTxt, "OnKeyUp", New KeyEventArgs(Keys.D3))
                S.Grd.Row = 1 : S.Grd.Col = 1
                Assert.Equal("03", Trim(S.Grd.Text))
                MisCon.Execute("Delete From Tmima Where Ccode='H2T'")
                MisCon.Execute("Delete From Company Where Ccode='H2T'")
            End Sub)
    End Sub

    ' Μερίσματα › Διαχείριση Υπόχρεων: a shareholder copied (the search's Αντιγραφή, Ιδια Εταιρεία)
    ' and saved under a new tax number keeps the name and amounts of the one copied.
    <Fact>
    Public Sub YpoxrDtCopiesTheShareholderTheSearchCopies()
        Run(Sub()
                CompanyTests.NewCompany("H2Y", "ΜΕΡΙΣΜΑΤΑ Β.Ε.")
                EmployeeTests.AddRow("Ypoxr", "Ccode='H2Y'", "Yafm='123456783'", "Yepon='ΜΕΤΟΧΟΣ'", "Yposo=100000")
                Scomp = "H2Y"
                Ergasia(31) = 4 : Gcode(43) = "H2Y       123456783"
                Forms.YpoxrDt.MdiParent = Forms.Main : Forms.YpoxrDt.Show()
                Dim F As YpoxrDt = Forms.YpoxrDt
                Assert.Equal("ΜΕΤΟΧΟΣ", F.Yepon.Text)
                TypeInto(F, F.Yafm, "111111114")
                F.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(100000, CInt(Scalar("Select Yposo From Ypoxr Where Ccode='H2Y' And Yafm='111111114'")))
            End Sub)
    End Sub
    ' Κυλιόμενα Ωράρια › Τμήματα Εταιρείας: its one department deleted with Διαγραφή (F2) leaves the
    ' list empty, and F4 on its first row then opens nothing.
    <Fact>
    Public Sub TmimaSrchEmptiedByADeleteOpensNothing()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='H3T'", "Cepon='ΤΜΗΜΑΤΑ H3'")
                EmployeeTests.AddRow("Tmima", "Ccode='H3T'", "TmCod='01'", "TmPer='ΑΠΟΘΗΚΗ'")
                Scomp = "H3T"
                Forms.TmimaSrch.MdiParent = Forms.Main : Forms.TmimaSrch.Show()
                Dim S As TmimaSrch = Forms.TmimaSrch
                Application.DoEvents()
                S.Grd.Row = 1
                Press(S, Keys.F2)
                Forms.TmimaDt.SaveBut.PerformClick()
                S.Activate()
                Application.DoEvents()
                Assert.Equal(0, CInt(Scalar("Select Count(*) From Tmima Where Ccode='H3T'")))
                Shown.Clear()
                S.Grd.Row = 1
                Press(S, Keys.F4)
                Assert.Empty(Shown)
                Assert.False(Application.OpenForms.OfType(Of TmimaDt)().Any())
                MisCon.Execute("Delete From Company Where Ccode='H3T'")
            End Sub)
    End Sub

    ' Μερίσματα › Διαχείριση Υπόχρεων: a shareholder whose income type is stored as 99 (none, as the
    ' data conversion sets it) opens for change with no error and the list unselected.
    <Fact>
    Public Sub YpoxrDtOpensAShareholderWithNoIncomeType()
        Run(Sub()
                CompanyTests.NewCompany("H3Y", "ΜΕΡΙΣΜΑΤΑ H3")
                EmployeeTests.AddRow("Ypoxr", "Ccode='H3Y'", "Yafm='123456783'", "Yepon='ΜΕΤΟΧΟΣ'", "YeidApod=99", "YeidApod2=99")
                Scomp = "H3Y"
                Ergasia(31) = 2 : Gcode(43) = "H3Y       123456783"
                Forms.YpoxrDt.MdiParent = Forms.Main : Forms.YpoxrDt.Show()
                Dim F As YpoxrDt = Forms.YpoxrDt
                Assert.Empty(Shown)
                Assert.Equal(-1, F.YeidApod(0).SelectedIndex)
                Assert.Equal("ΜΕΤΟΧΟΣ", F.Yepon.Text)
                MisCon.Execute("Delete From Ypoxr Where Ccode='H3Y'")
            End Sub)
    End Sub
End Class
