''' <summary>
''' The Ε9 file after a pick on the work card and the work card's file after a pick in Ε9, the Ε3
''' file of a company whose accountant is one word, the rotating-shift payroll update of shifts starting at
''' 06:00 and its roster from August, the department copy, the hotel-staff programme saved
''' with F10, and the user tool bar after changes of user (Main's toolbar 13), the day sheet of
''' ΔΕΗ hours (QuanetiaKat), and the time clock's attendance list (RolEnhm) of 12-hour punches,
''' each run from its menu or button as the program opens it.
''' </summary>
Public Class ShiftTests
    ''' <summary>Company's part-time employees 1 and 2 (StatementTests.Hire) with their other data (ErgRest).</summary>
    Friend Shared Sub HirePartTime(ByVal Company As String)
        StatementTests.Hire(Company, True)
        For Each Code As String In {"1", "2"}
            EmployeeTests.AddRow("ErgRest", "Ccode='" & Company & "'", "Ecode='" & Code & "'")
        Next
    End Sub

    ''' <summary>Μαζικές Προσλήψεις Μερικής Απασχόλησης (Ε9) for the hirings of January; Pick picks employee 2 in its list.</summary>
    Friend Shared Function E9(Optional ByVal Pick As Boolean = False) As PrtMazYEKA
        ProgramMenu(254)
        Dim P As PrtMazYEKA = Forms.PrtMazYEKA
        TypeInto(P, P.HmPros(0), "01/01/2022")
        TypeInto(P, P.HmPros(1), "31/01/2022")
        If Pick Then
            P.Epilbut.PerformClick()
            Forms.Lbscroll.Lcheck.SetItemChecked(1, True)
            Press(Forms.Lbscroll, Keys.Enter)
        End If
        Return P
    End Function

    ' Κάρτα Εργασίας › Μαζική Μεταβολή Στοιχείων: employee 2 picked; then Μαζικές Προσλήψεις
    ' Μερικής Απασχόλησης, Αποστολή, for the hirings of January.
    <Fact>
    Public Sub E9AfterAWorkCardPickSendsEveryEmployee()
        Run(Sub()
                HirePartTime("Y01")
                ProgramMenu(287)
                TypeInto(Forms.PrtMazKart, Forms.PrtMazKart.Ccode, "Y01")
                Forms.PrtMazKart.Epilbut.PerformClick()
                Forms.Lbscroll.Lcheck.SetItemChecked(1, True)
                Press(Forms.Lbscroll, Keys.Enter)
                Dim P As PrtMazYEKA = E9()
                Dim Xml As String = StatementTests.SaveAs("e9.xml")
                P.Tools.Items(1).PerformClick()
                Assert.Equal(2, File.ReadAllLines(Xml).Count(Function(L) L = "<ErgazomenoiE9>"))
            End Sub)
    End Sub

    ' Μαζικές Αναγγελίες Πρόσληψης (Ε3), Αποστολή, for the hirings of January (no flags set in Eflags)
    ' of a company whose accountant (Lepon) is one word: the file is written to its end.
    <Fact>
    Public Sub E3WithAOneWordAccountantWritesTheWholeFile()
        Run(Sub()
                HirePartTime("V6C")
                MisCon.Execute("Update Company Set Lepon='ΛΟΓΙΣΤΗΣ' Where Ccode='V6C'")
                MisCon.Execute("Update ErgRest Set Eflags='" & New String(Chr(1), 21) & "' Where Ccode='V6C'")
                ProgramMenu(252)
                Dim P As PrtMazYEKA = Forms.PrtMazYEKA
                TypeInto(P, P.HmPros(0), "01/01/2022")
                TypeInto(P, P.HmPros(1), "31/01/2022")
                Dim Xml As String = StatementTests.SaveAs("e3.xml")
                P.Tools.Items(1).PerformClick()
                Dim Lines As String() = File.ReadAllLines(Xml)
                Assert.Equal(2, Lines.Count(Function(L) L = "</AnaggeliaE3>"))
                Assert.Equal("</AnaggeliesE3>", Lines.Last())
            End Sub)
    End Sub

    ' The other way round: Ε9 for January with employee 2 picked, then Κάρτα Εργασίας ›
    ' Μαζική Μεταβολή Στοιχείων, Αποστολή, with no pick of its own.
    <Fact>
    Public Sub WorkCardAfterAnE9PickSendsEveryEmployee()
        Run(Sub()
                HirePartTime("Y02")
                E9(True)
                ProgramMenu(287)
                TypeInto(Forms.PrtMazKart, Forms.PrtMazKart.Ccode, "Y02")
                Dim Xml As String = StatementTests.SaveAs("kart.xml")
                Forms.PrtMazKart.Tools.Items(1).PerformClick()
                Assert.Equal(2, File.ReadAllLines(Xml).Count(Function(L) L = "<Ergazomenos>"))
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια › Ενημέρωση Μισθοδοσίας: the shift 06:00-14:00 on 8-17 March but Saturday
    ' the 12th; of Sunday/holiday hours only Sunday the 13th's 8.
    <Fact>
    Public Sub ChargesA6OClockShiftToItsOwnDay()
        Run(Sub()
                StatementTests.Hire("K06")
                EmployeeTests.AddRow("Tmima", "Ccode='K06'", "TmCod='0001'", "TmPer='ΠΡΩΙΝΗ'", "TmeDays=5", "TmBard=1", "TmaOra1='06:00'", "TmeOra1='14:00'", "TmAuto=1", "TmEnhm=1", "TmEnerg=1")
                For Each Code As String In {"1", "2"}
                    EmployeeTests.AddRow("TmimaDet", "Ccode='K06'", "TmCod='0001'", "TmBardNo=0", "Ecode='" & Code & "'")
                Next
                For Dd As Integer = 1 To 31
                    EmployeeTests.AddRow("Kyliom1", "Ccode='K06'", "TmCod='0001'", "Kdate='202203" & Format(Dd, "00") & "'", "Kprg='" & If(Dd >= 8 And Dd <= 17 And Dd <> 12, "Α", "Ρ") & "'")
                Next
                ProgramMenu(703)
                TypeInto(Forms.EnhmTm, Forms.EnhmTm.Mon, "3")
                Shown.Clear()
                Forms.EnhmTm.Button1.PerformClick()
                Assert.Equal({"H εργασία εκτελέστηκε κανονικά."}, Shown)
                Assert.Equal({800, 800}, Enumerable.Select(Of String, Integer)({"1", "2"}, Function(E) CInt(Scalar("Select Khours07 From Kins Where Ccode='K06' And Ecode='" & E & "' And Ketos=2022 And Kmonth=3 And Kapod=0"))))
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια › Παραγωγή Προγράμματος from August: the end month proposed is December (not
    ' March, the working date's, before the start), so the department's days of August to December
    ' are written.
    <Fact>
    Public Sub BuildsARosterFromAugustToDecember()
        Run(Sub()
                CompanyTests.NewCompany("V5A", "ΒΑΡΔΙΕΣ V5A")
                Scomp = "V5A"
                EmployeeTests.AddRow("Tmima", "Ccode='V5A'", "TmCod='0001'", "TmPer='ΠΡΩΙΝΗ'", "TmcDays=5", "TmeDays=5", "TmBard=1", "TmdCom='1111100'", "TmAuto=1", "TmEnerg=1")
                ProgramMenu(701)
                Dim F As ParagTm = Forms.ParagTm
                TypeInto(F, F.Mon(0), "8")
                F.ActiveControl = F.Mon(1)
                Press(F, Keys.F10)
                Assert.Equal(153, CInt(Scalar("Select Count(*) From Kyliom1 Where Ccode='V5A' And TmCod='0001' And Kdate>='20220801' And Kdate<='20221231'")))
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια › Τμήματα Εταιρείας, copy of department Q6A (employee 1): under the code of
    ' department Q6B the insert fails and Q6B keeps no employees; under the new code Q6C the copy has
    ' employee 1.
    <Fact>
    Public Sub CopiesADepartmentsEmployeesOnlyUnderANewCode()
        Run(Sub()
                CompanyTests.NewCompany("Q6T", "ΤΜΗΜΑΤΑ Q6T")
                Scomp = "Q6T"
                EmployeeTests.AddRow("Ergaz", "Ccode='Q6T'", "Ecode='1'", "Eepon='ΒΑΡΔΙΑΣ'", "Eonoma='ΝΙΚΟΣ'")
                For Each Code As String In {"Q6A", "Q6B"}
                    EmployeeTests.AddRow("Tmima", "Ccode='Q6T'", "TmCod='" & Code & "'", "TmPer='ΤΜΗΜΑ " & Code & "'", "TmcDays=5", "TmeDays=5", "TmdCom='1111100'", "TmdErg='1111100'", "TmaOra1='06:00'", "TmeOra1='14:00'", "TmaOra2='14:00'", "TmeOra2='22:00'", "TmEnerg=1")
                Next
                EmployeeTests.AddRow("TmimaDet", "Ccode='Q6T'", "TmCod='Q6A'", "TmBardNo=0", "Ecode='1'")
                ' As TmimaSrch's copy button opens it for the row of Q6A.
                Ergasia(24) = 4
                Gcode(24) = "Q6T".PadRight(10) & "Q6A"
                Forms.TmimaDt.MdiParent = Forms.Main
                Forms.TmimaDt.Show()
                Dim F As TmimaDt = Forms.TmimaDt
                TypeInto(F, F.Tmcod, "Q6B")
                F.SaveBut.PerformClick()
                Assert.Equal(0, CInt(Scalar("Select Count(*) From TmimaDet Where Ccode='Q6T' And TmCod='Q6B'")))
                TypeInto(F, F.Tmcod, "Q6C")
                F.SaveBut.PerformClick()
                Assert.Equal("1", Trim(Scalar("Select Ecode From TmimaDet Where Ccode='Q6T' And TmCod='Q6C'")))
            End Sub)
    End Sub

    ' M.I.S. › Πρόγραμμα Εργασίας Ξενοδ/λων: "ΑΧ" typed into the first employee's programme and F10
    ' pressed there; Χ is no shift letter, so the entry is cleared before it is stored.
    <Fact>
    Public Sub SavesNoProgrammeWithAWrongLetterOnF10()
        Run(Sub()
                CompanyTests.NewCompany("Q6H", "ΞΕΝΟΔΟΧΕΙΟ Q6H")
                Scomp = "Q6H"
                EmployeeTests.AddRow("Codes", "Ccode='01Q6H'", "Cline='ΡΕΣΕΨΙΟΝ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='Q6H'", "Ecode='1'", "Eepon='ΥΠΑΛΛΗΛΟΣ'", "Eonoma='ΓΙΩΡΓΟΣ'", "Eeidik='Q6H'")
                EmployeeTests.AddRow("ErgDates", "Ccode='Q6H'", "Ecode='1'", "Dpros='20210101'")
                ProgramMenu(315)
                Dim F As XenodDt = Forms.XenodDt
                Application.DoEvents()
                F.ActiveControl = F.Coraria(0)
                F.Coraria(0).Text = "ΑΧ"
                Press(F, Keys.F10)
                Assert.Equal("", Trim(Scalar("Select ExOraria From Ergaz Where Ccode='Q6H' And Ecode='1'")))
            End Sub)
    End Sub

    ' Κυλιόμενα Ωράρια › Εκτύπωση Προγράμματος from August: the end month proposed is December (not
    ' March, the working date's, before the start), so the roster prints the days of August to
    ' December.
    <Fact>
    Public Sub PrintsARosterFromAugustToDecember()
        Run(Sub()
                CompanyTests.NewCompany("Q3T", "ΒΑΡΔΙΕΣ Q3T")
                EmployeeTests.AddRow("Ergaz", "Ccode='Q3T'", "Ecode='1'", "Eepon='ΕΠΩΝΥΜΟ'", "Eonoma='ΟΝΟΜΑ'")
                EmployeeTests.AddRow("Tmima", "Ccode='Q3T'", "TmCod='0001'", "TmPer='ΠΡΩΙΝΗ'", "TmaOra1='06:00'", "TmeOra1='14:00'", "TmEnerg=1")
                EmployeeTests.AddRow("TmimaDet", "Ccode='Q3T'", "TmCod='0001'", "TmBardNo=0", "Ecode='1'")
                EmployeeTests.AddRow("Kyliom2", "Ccode='Q3T'", "TmCod='0001'", "Ecode='1'", "Kyear=2022", "Kprg12='" & New String("Α"c, 31) & "'")
                Scomp = "Q3T"
                ProgramMenu(702)
                Dim F As PrtTm = Forms.PrtTm
                TypeInto(F, F.Mon(0), "8")
                F.ActiveControl = F.Mon(1)
                F.Button1.PerformClick()
                Dim Lines() As String = CType(Preview("PrtLines"), String())
                Assert.Contains(Lines, Function(L) L IsNot Nothing AndAlso L.Contains("Δεκέμβριος"))
                Assert.Contains(Lines, Function(L) L IsNot Nothing AndAlso L.StartsWith("ΕΠΩΝΥΜΟ ΟΝΟΜΑ") And L.Contains("Α Α Α"))
            End Sub)
    End Sub

    ''' <summary>The login (Lbenter) that Main's activation opens, answered with the password Pass.</summary>
    Friend Shared Function Login(ByVal Pass As String) As Func(Of Form, Boolean)
        Return Function(D As Form)
                   Dim L As Lbenter = TryCast(D, Lbenter)
                   If L Is Nothing Then Return False
                   L.InterEnable.Checked = False
                   TypeInto(L, L.PassFld, Pass)
                   TypeInto(L, L.DateFld, "15/03/2022")
                   L.SaveBut.PerformClick()
                   Return True
               End Function
    End Function

    ' Βοηθητικές › Δημιουργία Μπάρας Εργασίας with two jobs, kept as the exit keeps it; then, with the
    ' bar a new start has, the login and two changes of user (Αλλαγή Κωδικού), each logging in.
    <Fact>
    Public Sub TheBarHoldsItsButtonsOnceAfterChangesOfUser()
        Run(Sub()
                AnswerForm = Login("")
                Try
                    Forms.Main.Mn62516.PerformClick()
                    Forms.Main.Mn1105.PerformClick()
                    Forms.Main.Mn1106.PerformClick()
                    Forms.Main.Mn62516.PerformClick()
                    GetType(Main).GetMethod("SaveUserBut", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Forms.Main, Nothing)
                    Forms.UserBut.Close()
                    ' As at a new start, where no login has loaded the bar yet.
                    GetType(Main).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Single(Function(F) F.Name.Contains("UserButLoaded")).SetValue(Forms.Main, False)
                    For I As Integer = 1 To 3
                        Forms.Main.MainTools.Items(13).PerformClick()
                    Next
                    Assert.Equal({"Ταμεία", "Υποκαταστήματα ΙΚΑ"}, Forms.UserBut.UserTools.Items.Cast(Of ToolStripItem).Select(Function(B) B.Text))
                Finally
                    BuildUserTool = False
                    ' The login maximized Main and, ending with Dispose(), left it disabled for the
                    ' program's idle handler (EnableForms), which the harness has not, to enable.
                    Forms.Main.WindowState = FormWindowState.Normal
                    Forms.Main.Enabled = True
                    Forms.UserBut.Dispose()
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub

    ' The overtime import, of a sheet whose row for employee 2 holds a time typed as text:
    ' the sheet is refused as a whole, so employee 1's month gets no overtime from it either.
    <Fact>
    Public Sub RefusesAnOvertimeSheetWithATimeTypedAsText()
        Run(Sub()
                StatementTests.Hire("H4A3")
                MisCon.Execute("Update Ergaz Set Eafm='098765430' Where Ccode='H4A3' And Ecode='2'")
                Dim Sheet As String = Path.Combine(Path.GetTempPath(), "H4A3.xls")
                File.WriteAllText(Sheet, "ΑΦΜ" & vbTab & vbTab & "ΗΜΕΡΟΜΗΝΙΑ" & vbCrLf &
                                  "123456783" & vbTab & vbTab & "2022-03-10" & vbTab & "1" & vbTab & "0.75" & vbTab & "0.875" & vbCrLf &
                                  "'098765430" & vbTab & vbTab & "2022-03-10" & vbTab & "1" & vbTab & "'18:00" & vbTab & "0.875" & vbCrLf)
                Dim X As ImpKinXls2 = Forms.ImpKinXls2
                X.Show()
                X.XlsFile.Text = Sheet
                X.UpdBut.PerformClick()
                Assert.Equal(0, CInt(Scalar("Select Count(*) From KinsYper Where Ccode='H4A3'")))
            End Sub)
    End Sub

    ' Δευτεροβάθμιας Εκπαίδευσης/ΔΕΗ Κατάσταση (QuanetiaKat) of 3/2022 after the employee file: 8 hours on the
    ' 1st and the 3rd, then the 2nd emptied and F10 pressed in it; each day keeps its two places.
    <Fact>
    Public Sub QuanetiaKatKeepsTheDaysAfterAnEmptiedDay()
        Run(Sub()
                PayrollTests.Hire("Q4K", "25,00", "50,00")
                Scomp = "Q4K"
                ProgramMenu(750)
                Dim F As QuanetiaKat = Forms.QuanetiaKat
                Assert.Equal("1", Trim(F.Ecode.Text))
                TypeInto(F, F.L1(0), "8")
                TypeInto(F, F.L1(2), "8")
                F.ActiveControl = F.L1(1)
                F.L1(1).Text = ""
                Press(F, Keys.F10)
                Dim L1 As String = Scalar("Select L1 From Quanetia Where Ccode='Q4K' And Ecode='1' And Dyear=2022 And Dmon=3")
                Assert.Equal(" 8   8 0", Strings.Left(L1, 8))
            End Sub)
    End Sub

    ' Ρολόι › Εισαγωγή Μισθοδοσίας, Εκτυπώσεις › Προσέλευση, of a clock file with 12-hour times
    ' ("HH:mm μμ", marker PM): a punch out at 12:30 PM lists as 12:30 and one in at 12:15 AM as 00:15.
    <Fact>
    Public Sub RolEnhmListsTwelveHourPunchesAroundNoonAndMidnight()
        Run(Sub()
                HirePartTime("Q51")
                MisCon.Execute("Update Ergaz Set ErolCod=Ecode Where Ccode='Q51'")
                ' Code at 1, date (dd/mm/yyyy) at 3, time at 14 with its marker at 20; the clock's
                ' terminal number ends each line.
                Dim Clock As String = Path.Combine(Path.GetTempPath(), "q51.txt")
                File.WriteAllLines(Clock, {"1 01/03/2022 08:00 AM 1", "1 01/03/2022 12:30 PM 1", "1 02/03/2022 12:15 AM 1", "1 02/03/2022 06:00 AM 1"})
                EmployeeTests.AddRow("Import", "Iaa=1", "Iname='" & Clock & "'", "Itime=5", "I12Hour=1", "Istart01=1", "Istart02=3", "Istart03=14", "Ilen01=1", "Ilen02=10", "Ilen03=8")
                AnswerForm = Function(D As Form)
                                 If Not TypeOf D Is LbPopUp Then Return False
                                 PopSelected = 3
                                 D.DialogResult = DialogResult.OK
                                 Return True
                             End Function
                ProgramMenu(470)
                Forms.RolEnhm.Tools.Items(1).PerformClick()
                MisCon.Execute("Delete From Import Where Iaa=1")
                Dim Lines As String() = CType(Preview("PrtLines"), String())
                Assert.Contains(Lines, Function(L) L.Contains("01/03/2022 08:00   12:30"))
                Assert.Contains(Lines, Function(L) L.Contains("02/03/2022 00:15   06:00"))
            End Sub)
    End Sub
End Class
