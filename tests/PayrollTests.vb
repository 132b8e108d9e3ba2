''' <summary>
''' The mass payroll calculation (YpolMis, run with its Calculate button) on a company and a
''' daily-wage employee made through the company and employee forms, whose hiring date and pay history are typed into
''' the employee's own forms (ErgDatesDt, ErgApodDt). Also FixOria, which turns the form's company
''' range into the bounds of its query, and CalcDays, which works out the days of a bonus or leave record.
''' Also the payroll update from the ΔΕΗ day sheets (QuanetiaEnhm), and the copy of a contract's
''' lines to another month (SymbAnal), and the April 2020 recalculation for suspended employees
''' (CalcEidSkop4), and the copy of employees and their movements to another company (CopyErg).
''' </summary>
Public Class PayrollTests
    ''' <summary>
    ''' A company and its daily-wage employee 1, hired 01/01/2022, paid Wage a day from January
    ''' 2022 on the days of the employee's pattern (calculation type 1) rather than the calendar.
    ''' </summary>
    Friend Shared Sub Hire(ByVal Company As String, ByVal Days As String, ByVal Wage As String)
        CompanyTests.NewCompany(Company, "ΜΙΣΘΟΔΟΣΙΑ Α.Ε.")
        EmployeeTests.AddReferences(Company)
        Scomp = Company
        Dim F As ErgDt = EmployeeTests.OpenEmployee(1)
        EmployeeTests.TypeEmployee(F, "1", "ΜΙΣΘΩΤΟΣ")
        F.EcalcType.SelectedIndex = 1
        For I As Short = 0 To 11
            F.Pperiod(I).CheckState = CheckState.Unchecked
        Next
        TypeInto(F, F.Phmeres, Days)
        TypeInto(F, F.Pdays, Days)
        F.SaveBut.PerformClick()
        Engage(Company, "1", Wage)
    End Sub

    ''' <summary>The saved employee Code of Company hired 01/01/2022 and paid Wage a day from January 2022.</summary>
    Friend Shared Sub Engage(ByVal Company As String, ByVal Code As String, ByVal Wage As String)
        Gcode(11) = Company.PadRight(10) & Code
        Ergasia(14) = 1
        Dim D As ErgDatesDt = Forms.ErgDatesDt
        D.MdiParent = Forms.Main
        D.Show()
        TypeInto(D, D.Dpros, "01/01/2022")
        D.SaveBut.PerformClick()
        Pay(1, Wage)
    End Sub

    ''' <summary>Types a pay-history entry from month Month of 2022 for the employee in Gcode(11).</summary>
    Private Shared Sub Pay(ByVal Month As Byte, ByVal Wage As String)
        Ergasia(13) = 1
        Dim A As ErgApodDt = Forms.ErgApodDt
        A.MdiParent = Forms.Main
        A.Show()
        TypeInto(A, A.Ietos, "2022")
        TypeInto(A, A.Imon, CStr(Month))
        TypeInto(A, A.Iapod, Wage)
        TypeInto(A, A.Ihours, "8")
        TypeInto(A, A.Iorario, "0001")
        A.SaveBut.PerformClick()
    End Sub

    ''' <summary>Runs the calculation of regular pay for one company and month of 2022.</summary>
    Friend Shared Sub Calculate(ByVal Company As String, ByVal Month As Byte)
        Dim Y As YpolMis = Forms.YpolMis
        Y.Show()
        TypeInto(Y, Y.Ccode(0), Company)
        TypeInto(Y, Y.Ccode(1), Company)
        TypeInto(Y, Y.Etos, "2022")
        TypeInto(Y, Y.Mon, CStr(Month))
        Shown.Clear()
        Y.Button1.PerformClick()
        Y.Close()
    End Sub

    Private Shared Function Kins(ByVal Company As String, ByVal Column As String) As Object
        Return Scalar("Select " & Column & " From Kins Where Ccode='" & Company & "' And Ecode='1' And Ketos=2022 And Kmonth=3 And Kapod=0")
    End Function

    <Fact>
    Public Sub PaysADailyWageForTheDaysOfTheMonth()
        Run(Sub()
                Hire("P01", "25,00", "50,00")
                Calculate("P01", 3)
                Assert.Contains(Shown, Function(M) M.StartsWith("Το πρόγραμμα θα καταχωρήσει κινήσεις μισθοδοσίας για ΟΛΟΥΣ"))
                ' 25 days (in thousandths) at 50,00 a day (in cents): 25 x 5000.
                Assert.Equal(25000, CInt(Kins("P01", "Khmeres")))
                Assert.Equal(125000, CInt(Kins("P01", "Kmisthos")))
            End Sub)
    End Sub

    ' An advance below one, typed with the decimal comma, goes into the new entry.
    <Fact>
    Public Sub StoresAnAdvanceBelowOne()
        Run(Sub()
                Hire("Q72", "25,00", "50,00")
                Dim Y As YpolMis = Forms.YpolMis
                Y.Show()
                TypeInto(Y, Y.Ccode(0), "Q72")
                TypeInto(Y, Y.Ccode(1), "Q72")
                TypeInto(Y, Y.Etos, "2022")
                TypeInto(Y, Y.Mon, "3")
                TypeInto(Y, Y.Prokat, "0,50")
                Y.Button1.PerformClick()
                Y.Close()
                Assert.Equal(50, CInt(Kins("Q72", "Kprokat1")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RecalculatesAnEntryAfterARaise()
        Run(Sub()
                Hire("P02", "20,00", "50,00")
                Calculate("P02", 3)
                Assert.Equal(100000, CInt(Kins("P02", "Kmisthos")))
                Pay(3, "60,00")
                Calculate("P02", 3)
                Assert.Equal(1, CInt(Scalar("Select Count(*) From Kins Where Ccode='P02'")))
                Assert.Equal(120000, CInt(Kins("P02", "Kmisthos")))
            End Sub)
    End Sub

    <Fact>
    Public Sub LeavesAPeriodTheCompanyHasLocked()
        Run(Sub()
                Hire("P03", "25,00", "50,00")
                Dim C As LbCompDt = CompanyTests.OpenCompany(2, "P03")
                TypeInto(C, C.ClockEtos, "2022")
                TypeInto(C, C.ClockMon, "6")
                C.SaveBut.PerformClick()
                Calculate("P03", 3)
                Assert.Contains(Shown, Function(M) M.StartsWith("Δεν επιτρέπονται μεταβολές στο επιλεγμένο διάστημα."))
                Assert.Equal(0, CInt(Scalar("Select Count(*) From Kins Where Ccode='P03'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub InADemoStopsPastFortyEntries()
        Run(Sub()
                Hire("P04", "25,00", "50,00")
                For I As Integer = 1 To 41
                    EmployeeTests.AddRow("Kins", "Ccode='DEMO'", "Ecode='" & I & "'", "Ketos=2021")
                Next
                Appl.Demo = True
                Try
                    Calculate("P04", 3)
                Finally
                    Appl.Demo = False
                    MisCon.Execute("Delete From Kins Where Ccode='DEMO'")
                End Try
                Assert.Equal({"Δεν επιτρέπονται περισσότερες εγγραφές."}, Shown)
                Assert.Equal(0, CInt(Scalar("Select Count(*) From Kins Where Ccode='P04'")))
            End Sub)
    End Sub

    ''' <summary>An employee record of company H7 for CalcDays, hired 01/01/2010, with no departure.</summary>
    Private Shared Function Record(ByVal Etos As Short, ByVal Apod As Byte, ByVal Scode As String) As Lbprog.Kinrec
        Dim Kin As New Lbprog.Kinrec
        Kin.Initialize()
        Kin.Ccode = "H7A1" : Kin.Ecode = "1" : Kin.Ketos = Etos : Kin.Kmonth = 6 : Kin.Kapod = Apod : Kin.Kscode = Scode
        Kin.Iproslipsi(0) = "20100101"
        Return Kin
    End Function

    <Fact>
    Public Sub CalcDaysLeavesATeachersSpecialBonusItsType()
        Run(Sub()
                Dim Kin As Lbprog.Kinrec = Record(2022, 10, "0121")
                CalcDays(Kin, 0, 0, False, False, False, False, False, True, True, False)
                Assert.Equal(10, CInt(Kin.Kapod))
            End Sub)
    End Sub

    <Fact>
    Public Sub CalcDaysWorksOutA2017LeaveWithoutADeparture()
        Run(Sub()
                Dim Kin As Lbprog.Kinrec = Record(2017, 3, "")
                CalcDays(Kin, 0, 0, False, True, False, True, True, True, True, False)
                Assert.Empty(Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub FixOriaPadsTheBoundsToTheCodeWidth()
        Run(Sub()
                Dim Apo As String = " 12", Eos As String = "3", Msk As String = ""
                FixOria(Apo, Eos, Msk, 5)
                Assert.Equal("12   ", Apo)
                Assert.Equal("3" & New String(Chr(255), 4), Eos)
                Assert.Equal("*****", Msk)
            End Sub)
    End Sub

    <Fact>
    Public Sub FixOriaSwapsBoundsGivenInReverse()
        Run(Sub()
                Dim Apo As String = "5", Eos As String = "1", Msk As String = "*****"
                FixOria(Apo, Eos, Msk, 5)
                Assert.Equal("1" & New String(Chr(255), 4), Apo)
                Assert.Equal("5    ", Eos)
                Assert.Equal("*****", Msk)
            End Sub)
    End Sub

    <Fact>
    Public Sub FixOriaTurnsAPartialMaskIntoALikePattern()
        Run(Sub()
                Dim Apo As String = "", Eos As String = "", Msk As String = "AB***"
                FixOria(Apo, Eos, Msk, 5)
                Assert.Equal("AB%%%", Msk)
                Assert.Equal("     ", Apo)
                Assert.Equal(New String(Chr(255), 5), Eos)
            End Sub)
    End Sub

    ' The movement's expenses (KinExoda, opened by KinDt's Έξοδα): F10 saves from inside a box just emptied,
    ' which counts as 0, as it does once the box is left.
    <Fact>
    Public Sub KinExodaSavesAnEmptiedBoxAsZero()
        Run(Sub()
                Wexodo(0) = 1234
                Dim F As KinExoda = Forms.KinExoda
                F.Show()
                F.Exodo(0).Text = ""
                Press(F, Keys.F10)
                Assert.Empty(Shown)
                Assert.True(F.IsDisposed)
                Assert.Equal(0L, Wexodo(0))
            End Sub)
    End Sub

    ' The movement's overtime (KinsYper, opened by KinDt's Ημ.Υπερ.): a start time typed with its colon out
    ' of place, as 1:234, is cleared when its box is left.
    <Fact>
    Public Sub KinsYperClearsATimeWithItsColonOutOfPlace()
        Run(Sub()
                Dim F As KinsYper = Forms.KinsYper
                F.Show()
                Try
                    F.Apo(0).Text = "1:234"
                    Raise(F.Apo(0), "OnLeave", EventArgs.Empty)
                    Assert.Equal("", F.Apo(0).Text)
                Finally
                    F.Close()
                End Try
            End Sub)
    End Sub

    ' The movement of March 2022 (KinDt, from the toolbar) for a paid employee: a sick leave that
    ' began in December 2021 keeps its date.
    <Fact>
    Public Sub KinDtKeepsASickLeaveDateOfTheYearBefore()
        Run(Sub()
                Hire("H6K", "25,00", "50,00")
                Calculate("H6K", 3)
                Shown.Clear()
                Scomp = "H6K"
                Forms.Main.MainTools.Items(2).PerformClick()
                Dim F As KinDt = Forms.KinDt
                Assert.Equal("2022/3 1", F.Ketos.Text & "/" & F.Kmonth.Text & " " & F.Ecode.Text)
                ' Typed on its tab, then left for the next date as Tab leaves it.
                F.KinTab.SelectedTab = F.KinTabTabPage1
                F.ActiveControl = F.KasthDt(0)
                F.KasthDt(0).Text = "20/12/2021"
                F.ActiveControl = F.KasthDt(1)
                Assert.Empty(Shown)
                Assert.Equal("20/12/2021", F.KasthDt(0).Text)
            End Sub)
    End Sub

    ' Δευτεροβάθμιας Εκπαίδευσης/Ενημέρωση Εργαζομένων of 3/2022 from a day sheet with 8 hours on
    ' the 1st to the 27th and a sick-leave mark on the 28th to the 31st.
    <Fact>
    Public Sub QuanetiaUpdateFilesASickLeaveUpToTheMonthsEnd()
        Run(Sub()
                Hire("Q4E", "25,00", "50,00")
                EmployeeTests.AddRow("Quanetia", "Ccode='Q4E'", "Ecode='1'", "Dyear=2022", "Dmon=3",
                                     "L1='" & String.Concat(Enumerable.Repeat(" 8", 27)) & "'",
                                     "L8='" & Space(54) & String.Concat(Enumerable.Repeat(" *", 4)) & "'")
                Scomp = "Q4E"
                ProgramMenu(751)
                Shown.Clear()
                Forms.QuanetiaEnhm.Button1.PerformClick()
                Assert.Contains(Shown, Function(M) M.StartsWith("Το πρόγραμμα θα ενημερώσει τις κινήσεις μισθοδοσίας."))
                ' The period as the day sheet shows it: from 28/03/2022 to 31/03/2022.
                Assert.Equal("2803202231032022", Trim(Kins("Q4E", "KasthDt1")))
            End Sub)
    End Sub

    ' Συμβάσεις › Αναλυτικές Γραμμές, Αντιγραφή (as SymbRst's F5 opens it) of contract Q5S1's lines of
    ' 01/2022 to month 5 of 2022: the copied line is stored under 05/2022.
    <Fact>
    Public Sub SymbAnalCopiesTheLinesToASingleDigitMonth()
        Run(Sub()
                EmployeeTests.AddRow("Symb", "Scode='Q5S1'", "Spin='01'", "Setos=2022", "Smon=1", "Sper='ΣΥΜΒΑΣΗ Q5'", "Sepid01='ΘΕΣΗ'", "Sepid02='ΒΑΣΙΚΟΣ'")
                EmployeeTests.AddRow("SymbRst", "Scode='Q5S1'", "Spin='01'", "Setos=2022", "Smon=1", "Saxia01=1", "Saxia02=100000")
                Gcode(8) = "Q5S1" & "01" & "2022" & "1"
                Ergasia(8) = 4
                Forms.SymbAnal.MdiParent = Forms.Main
                Forms.SymbAnal.Show()
                Dim F As SymbAnal = Forms.SymbAnal
                F.Setos.Text = "2022"
                Raise(F.Setos, "OnLeave", EventArgs.Empty)
                F.Smon.Text = "5"
                Raise(F.Smon, "OnLeave", EventArgs.Empty)
                F.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(1, CInt(Scalar("Select Count(*) From SymbRst Where Scode='Q5S1' And Setos=2022 And Smon=5")))
            End Sub)
    End Sub

    ' Μισθοδοσία/Βοηθητικά/Ενημέρωση Συμβάσεων from drive C, whose Symb.Exe leaves the contracts
    ' file in the program's folder: contract lines whose descriptions after the first are empty
    ' (null) are taken, one as a new contract and one over a stored one.
    <Fact>
    Public Sub EnhmSymbTakesContractLinesWithEmptyDescriptions()
        Directory.SetCurrentDirectory(ProgDir)
        Directory.CreateDirectory(Path.Combine(ProgDir, "C:"))
        File.WriteAllText(Path.Combine(ProgDir, "C:", "Symb.Exe"), "")
        ' The extractor C:\Symb, which leaves the file made below as Symb.Mdb. Under Mono, Shell wants
        ' it as C:/Symb and runs the file named C:\Symb, so both are made.
        File.WriteAllText(Path.Combine(ProgDir, "C:", "Symb"), "#!/bin/sh" & vbLf & "cp SymbQ6.db Symb.Mdb" & vbLf)
        Diagnostics.Process.Start("sh", "-c ""chmod +x C:/Symb && cp C:/Symb 'C:\Symb'""").WaitForExit()
        File.Copy(Path.Combine(ProgDir, "Symb.mdb"), Path.Combine(ProgDir, "SymbQ6.db"), True)
        Dim Con As New ADODB.Connection
        Con.Open("DBQ=" & Path.Combine(ProgDir, "SymbQ6.db"))
        Con.Execute("Drop Table Symb")
        Con.Execute("Create Table Symb (Scode char(4),Spin char(2),Setos smallint,Smon tinyint,Sper char(70),Stype char(30),Swelberex tinyint," & String.Join(",", Enumerable.Range(1, 30).Select(Function(I) "Sepid" & I.ToString("00") & " char(39)")) & ",Sver smallint)")
        For Each Code As String In {"Q6S1", "Q6S2"}
            Con.Execute("Insert Into Symb (Scode,Spin,Setos,Smon,Sper,Stype,Swelberex,Sepid01,Sver) Values ('" & Code & "','01',2022,1,'ΣΥΜΒΑΣΗ " & Code & "','ΣΥΜΒΑΣΗ',0,'ΘΕΣΗ',1)")
        Next
        Con.Close()
        ' The shipped Symb.mdb, which UpdateSymb deletes as Symb.Mdb where names ignore case.
        File.Delete(Path.Combine(ProgDir, "Symb.mdb"))
        Try
            Run(Sub()
                    EmployeeTests.AddRow("Symb", "Scode='Q6S1'", "Spin='01'", "Setos=2022", "Smon=1", "Sper='ΠΑΛΙΑ'")
                    Forms.EnhmSymb.MdiParent = Forms.Main
                    Forms.EnhmSymb.Show()
                    Forms.EnhmSymb.Disk.SelectedItem = "C"c
                    Forms.EnhmSymb.Tools.Items(0).PerformClick()
                    Assert.Equal({"Η ενημέρωση έγινε με επιτυχία."}, Shown)
                    For Each Code As String In {"Q6S1", "Q6S2"}
                        Assert.Equal("ΣΥΜΒΑΣΗ " & Code, Trim(Scalar("Select Sper From Symb Where Scode='" & Code & "'")))
                        Assert.Equal("", Trim(Scalar("Select Sepid02 From Symb Where Scode='" & Code & "'")))
                    Next
                End Sub)
        Finally
            Diagnostics.Process.Start("sh", "-c ""rm -f C:/Symb 'C:\Symb'""").WaitForExit()
            File.Delete(Path.Combine(ProgDir, "SymbQ6.db"))
            File.Delete(Path.Combine(ProgDir, "C:", "Symb.Exe"))
            File.Delete(Path.Combine(ProgDir, "Symb.Mdb"))
            Restore("Symb.mdb")
        End Try
    End Sub

    ' Ταμεία › Ιστορικό (TamIstDt), Εισαγωγή: F10 saves from inside a contribution box typed with a third
    ' decimal, which is stored in cents, rounded as the box rounds it once left.
    <Fact>
    Public Sub TamIstDtSavesAnAmountTypedWithAThirdDecimal()
        Run(Sub()
                Ergasia(10) = 1
                Gcode(10) = "Q7T"
                Dim F As TamIstDt = Forms.TamIstDt
                F.Show()
                TypeInto(F, F.Ietos, "1996")
                TypeInto(F, F.Imonth, "1")
                F.ActiveControl = F.Ieisf(0)
                F.Ieisf(0).Text = "12,345"
                Press(F, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(1234, CInt(Scalar("Select Ieisf1 From TamIst Where Icode='Q7T' And Ietos=1996")))
                MisCon.Execute("Delete From TamIst Where Icode='Q7T'")
            End Sub)
    End Sub

    ' Βοηθητικές/Γενικές Παράμετροι (ParamDt), Εισαγωγή: F10 saves from inside a scale box typed with a
    ' third decimal, which is stored in cents, rounded as the box rounds it once left.
    <Fact>
    Public Sub ParamDtSavesAnAmountTypedWithAThirdDecimal()
        Run(Sub()
                Ergasia(12) = 1
                Dim F As ParamDt = Forms.ParamDt
                F.MdiParent = Forms.Main
                F.Show()
                TypeInto(F, F.Etos, "2033")
                F.ActiveControl = F.Klash(0)
                F.Klash(0).Text = "12,345"
                Press(F, Keys.F10)
                Assert.Empty(Shown)
                Assert.Equal(1234, CInt(Scalar("Select Klash01 From Params Where Etos=2033")))
                MisCon.Execute("Delete From Params Where Etos=2033")
            End Sub)
    End Sub

    ' Recalculation of March (Νέες Εγγραφές unchecked) for an employee of a fund computed on the net
    ' pay (Tcalc 1), whose analysis row holds 5,00 of the employee's share: the 5,00 stays in the total.
    <Fact>
    Public Sub RecalculationKeepsTheAnalysisShareOfANetPayFund()
        Run(Sub()
                EmployeeTests.AddRow("Tam", "Tcode='Q7N1'", "Tper='ΣΥΝΔΡΟΜΗ'", "Ttameio='Q7N1'", "TallKin=1", "Tcalc=1")
                EmployeeTests.AddRow("TamIst", "Icode='Q7N1'", "Ietos=2022", "Imonth=1", "Iposost1=10000")
                Hire("Q7N", "25,00", "50,00")
                MisCon.Execute("Update Ergaz Set EtamCod='Q7N1' Where Ccode='Q7N'")
                Calculate("Q7N", 3)
                Dim Share As Integer = CInt(Kins("Q7N", "KergazAx11"))
                Assert.NotEqual(0, Share)
                EmployeeTests.AddRow("KinsAna", "Ccode='Q7N'", "Ecode='1'", "Aetos=2022", "Amonth=3", "Yetos=2022", "Ymonth=3", "YergazAx1=500")
                Dim Y As YpolMis = Forms.YpolMis
                Y.Show()
                Y.NewEgg.CheckState = CheckState.Unchecked
                TypeInto(Y, Y.Ccode(0), "Q7N")
                TypeInto(Y, Y.Ccode(1), "Q7N")
                TypeInto(Y, Y.Etos, "2022")
                TypeInto(Y, Y.Mon, "3")
                Y.Button1.PerformClick()
                Y.Close()
                Assert.Equal(Share + 500, CInt(Kins("Q7N", "KergazAx11")))
            End Sub)
    End Sub

    ' Υπολογισμός Ειδήσεων Ημερολογίου από Μισθοδοσία of March 2020 (CalcEidSkop3) and April 2020
    ' (CalcEidSkop4) for an employee paid January to April and suspended from 20 March and from 10
    ' April, whose March pay (20 days) and Easter bonus were stored with another schedule and week (3):
    ' each is recalculated with that schedule and that week.
    <Fact>
    Public Sub SuspensionRecalculatesOnTheStoredWeek()
        Run(Sub()
                Hire("Q8E", "25,00", "50,00")
                MisCon.Execute("Update ErgDates Set Dpros='20200101' Where Ccode='Q8E'")
                MisCon.Execute("Update ErgIst Set Ietos=2020 Where Ccode='Q8E'")
                EmployeeTests.AddRow("ErgEnerg", "Ccode='Q8E'", "Ecode='1'", "Dapenerg='20200410'", "Denerg='20200430'")
                ' Regular pay of months 1 to 4 (the tens), then April's Easter bonus (kind 1).
                For Each Kind As Integer In {10, 20, 30, 40, 41}
                    Dim Y As YpolMis = Forms.YpolMis
                    Y.Show()
                    TypeInto(Y, Y.Ccode(0), "Q8E")
                    TypeInto(Y, Y.Ccode(1), "Q8E")
                    TypeInto(Y, Y.Etos, "2020")
                    TypeInto(Y, Y.Mon, CStr(Kind \ 10))
                    Y.Apod.SelectedIndex = Kind Mod 10
                    Y.Button1.PerformClick()
                    Y.Close()
                Next
                EmployeeTests.AddRow("Orario", "Ocode='Q8O'", "Oper='ΕΞΑΗΜΕΡΟ'", "Oores='" & String.Concat(Enumerable.Repeat("09:0015:40", 6)) & "'")
                MisCon.Execute("Update KinsIst Set Iorario='Q8O',Iweek=3 Where Ccode='Q8E' And (Imonth=3 Or Iapod=1)")
                MisCon.Execute("Update Kins Set Khmeres=20000 Where Ccode='Q8E' And Kmonth=3")
                EmployeeTests.AddRow("ErgEnerg", "Ccode='Q8E'", "Ecode='1'", "Dapenerg='20200320'", "Denerg='20200331'")
                Scomp = "Q8E"
                ProgramMenu(453)
                TypeInto(Forms.CalcEidSkop3, Forms.CalcEidSkop3.Ccode(0), "Q8E")
                TypeInto(Forms.CalcEidSkop3, Forms.CalcEidSkop3.Ccode(1), "Q8E")
                Forms.CalcEidSkop3.UpdBut.PerformClick()
                Assert.Equal(3, CInt(Scalar("Select Iweek From KinsIst Where Ccode='Q8E' And Ietos=2020 And Imonth=3 And Iapod=9")))
                ProgramMenu(454)
                Dim F As CalcEidSkop4 = Forms.CalcEidSkop4
                TypeInto(F, F.Ccode(0), "Q8E")
                TypeInto(F, F.Ccode(1), "Q8E")
                F.UpdBut.PerformClick()
                Assert.Equal(3, CInt(Scalar("Select Iweek From KinsIst Where Ccode='Q8E' And Ietos=2020 And Imonth=4 And Iapod=10")))
            End Sub)
    End Sub

    ' Αντιγραφή Εργαζομένων-Κινήσεων of 2022 for an employee with March's regular pay, a
    ' dismissal (kind 8) and a kind 9 movement in March, and a kind 1 movement in April with a
    ' bonus share (Kprim), and a construction project: each movement's analysis is copied under
    ' its own type, and the project with its ΙΚΑ password.
    <Fact>
    Public Sub CopyErgKeepsEachMovementsAnalysisTypeAndTheProjectsPassword()
        Run(Sub()
                Hire("J04", "25,00", "50,00")
                Calculate("J04", 3)
                CompanyTests.NewCompany("J05", "ΑΝΤΙΓΡΑΦΗ Α.Ε.")
                EmployeeTests.AddRow("Kins", "Ccode='J04'", "Ecode='1'", "Ketos=2022", "Kmonth=3", "Kapod=8")
                EmployeeTests.AddRow("Kins", "Ccode='J04'", "Ecode='1'", "Ketos=2022", "Kmonth=3", "Kapod=9")
                EmployeeTests.AddRow("Kins", "Ccode='J04'", "Ecode='1'", "Ketos=2022", "Kmonth=4", "Kapod=1", "Kprim=100")
                EmployeeTests.AddRow("KinsAna", "Ccode='J04'", "Ecode='1'", "Aetos=2022", "Amonth=3", "Atype=1", "Yetos=2022", "Ymonth=3", "YergazAx1=500")
                EmployeeTests.AddRow("KinsAna", "Ccode='J04'", "Ecode='1'", "Aetos=2022", "Amonth=4", "Atype=2", "Yetos=2022", "Ymonth=4", "YergazAx1=700")
                EmployeeTests.AddRow("Project", "Ccode='J04'", "Pcode='0001'", "Pper='ΟΙΚΟΔΟΜΗ'", "PikaCode='1234567'", "PikaPass='kodikos'")
                Dim F As CopyErg = Forms.CopyErg
                F.MdiParent = Forms.Main
                F.Show()
                TypeInto(F, F.Ccode(0), "J04")
                TypeInto(F, F.Ccode(1), "J05")
                Shown.Clear()
                F.Button1.PerformClick()
                Assert.Equal("Η αντιγραφή εκτελέστηκε κανονικά.", Shown.Last())
                Assert.Equal(500, CInt(Scalar("Select YergazAx1 From KinsAna Where Ccode='J05' And Amonth=3 And Atype=1")))
                Assert.Equal(700, CInt(Scalar("Select YergazAx1 From KinsAna Where Ccode='J05' And Amonth=4 And Atype=2")))
                Assert.Equal("kodikos", Trim(Scalar("Select PikaPass From Project Where Ccode='J05'")))
                MisCon.Execute("Delete From Project Where Ccode In ('J04','J05')")
                PrintTests.Forget("J04")
                PrintTests.Forget("J05")
            End Sub)
    End Sub
End Class
