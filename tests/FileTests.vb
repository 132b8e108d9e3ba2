''' <summary>
''' The text files the program writes and reads with FileOpen, in the code page of Greek Windows
''' (1253), as TextFiles.FileOpen gives them under Mono: the SEPA file and its bank menu's
''' Εξοδος, the bank file, the ΑΠΔ file, the ΕΡΓΑΝΗ XML, the earnings certificates file,
''' the dividends' certificates file, the single payment authority XML, the bank layout
''' export and import, the agreement text.
''' </summary>
Public Class FileTests
    Private Shared ReadOnly Greek As Text.Encoding = Text.Encoding.GetEncoding(1253)
    ' The folder the dialogs show: one without pictures, whose thumbnails Mono's file dialog
    ' makes on a thread that a click on its button at once can deadlock.
    Private Shared ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "FileTests")

    ''' <summary>
    ''' For the current Run: answers the program's pop-up menus with Picks in turn (1 = the first
    ''' item), and its file dialogs (DumFrm's and others) with their OK button, with FileName typed
    ''' in when given, else the name the program offers (DumFrm puts it in Folder).
    ''' </summary>
    Friend Shared Sub Answer(ByVal FileName As String, ByVal ParamArray Picks() As Integer)
        Dim Left As New Queue(Of Integer)(Picks), Done As New HashSet(Of Form)
        Directory.CreateDirectory(Folder)
        GlbPath = Folder & "\"
        ' LbPopUp and DumFrm end with Dispose(), after which Mono leaves disabled the forms their
        ' ShowDialog disabled. The program's My.MyApplication enables them when idle, which this
        ' thread does not reach, so it is done here.
        Dim EnableForms As Action = Sub()
                                        For Each F As Form In Application.OpenForms
                                            F.Enabled = True
                                        Next
                                    End Sub
        AnswerForm = Function(D As Form)
                         If TypeOf D Is LbPopUp Then
                             CType(D, LbPopUp).ContMnu.Items(Left.Dequeue() - 1).PerformClick()
                             EnableForms()
                             Return True
                         End If
                         If Not TypeOf D Is DumFrm And D.GetType().Name <> "DialogForm" Then Return False
                         ' Once each, after this tick. Without a window manager nothing activates DumFrm,
                         ' whose Activated opens the dialog.
                         If Done.Add(D) Then D.BeginInvoke(Sub()
                                                               If TypeOf D Is DumFrm Then
                                                                   GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(D, {EventArgs.Empty})
                                                                   EnableForms()
                                                                   Exit Sub
                                                               End If
                                                               If FileName <> "" Then D.Controls.OfType(Of ComboBox).First(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                                               D.AcceptButton.PerformClick()
                                                           End Sub)
                         Return True
                     End Function
    End Sub

    ''' <summary>The lines of a file read in 1253, where each character is one byte.</summary>
    Private Shared Function Lines(ByVal Name As String) As String()
        Return Greek.GetString(File.ReadAllBytes(Path.Combine(Folder, Name))).Split({vbCrLf}, StringSplitOptions.None)
    End Function

    ''' <summary>A UTF-8 XML file: its byte-order mark and its text.</summary>
    Private Shared Function Utf8Xml(ByVal Name As String) As String
        Dim Bytes As Byte() = File.ReadAllBytes(Path.Combine(Folder, Name))
        Assert.Equal({&HEF, &HBB, &HBF, Asc("<")}, Bytes.Take(4).Select(Function(B) CInt(B)))
        Return Text.Encoding.UTF8.GetString(Bytes, 3, Bytes.Length - 3)
    End Function

    <Fact>
    Public Sub WritesThePiraeusFileAsUtf8Xml()
        Run(Sub()
                PayrollTests.Hire("F01", "25,00", "50,00")
                PayrollTests.Calculate("F01", 3)
                ' Bank 0002 in the company's first bank slot and for its employee.
                EmployeeTests.AddRow("Codes", "Ccode='090002'", "Cline='ΤΡΑΠΕΖΑ ΠΕΙΡΑΙΩΣ'")
                MisCon.Execute("Update Company Set Ctrap='0002',Ckrypt='0002' Where Ccode='F01'")
                MisCon.Execute("Update CompRest Set TrapPelCod='12345',TrapKxp='99' Where Ccode='F01'")
                MisCon.Execute("Update Ergaz Set Etrap='0002',EtrapLog='GR1601101250000000012300695' Where Ccode='F01'")
                Scomp = "F01"
                Dim W As WrtTrap20022 = Forms.WrtTrap20022
                W.MdiParent = Forms.Main
                W.Show()
                W.Pperiod(0).CheckState = CheckState.Checked
                Answer("", 2, 1)
                W.Button1.PerformClick()
                Assert.Contains("Η εγγραφή του αρχείου ολοκληρώθηκε.", Shown)
                Dim Xml As String = Utf8Xml("PRS_12345_220315001.Xml")
                Assert.Contains("<Nm>ΜΙΣΘΟΔΟΣΙΑ Α.Ε.</Nm>", Xml)
                Assert.Contains("<Nm>ΜΙΣΘΩΤΟΣ ΓΙΩΡΓΟΣ</Nm>", Xml)
                Assert.Contains("<Ustrd>ΤΑ 3 2022</Ustrd>", Xml)
            End Sub)
    End Sub

    ' Alpha Bank's file (Αρχείο, Εξόφληση) for an employee whose advance, 2000,00, is more than
    ' the month's pay: he is owed nothing, and a transfer's amount may not be negative.
    <Fact>
    Public Sub WritesNoNegativeTransferToTheAlphaFile()
        Run(Sub()
                PayrollTests.Hire("Q74", "25,00", "50,00")
                Dim Y As YpolMis = Forms.YpolMis
                Y.Show()
                TypeInto(Y, Y.Ccode(0), "Q74")
                TypeInto(Y, Y.Ccode(1), "Q74")
                TypeInto(Y, Y.Etos, "2022")
                TypeInto(Y, Y.Mon, "3")
                TypeInto(Y, Y.Prokat, "2000,00")
                Y.Button1.PerformClick()
                Y.Close()
                EmployeeTests.AddRow("Codes", "Ccode='090074'", "Cline='ALPHA BANK'")
                MisCon.Execute("Update Company Set Ctrap='0074',Ckrypt='0074' Where Ccode='Q74'")
                MisCon.Execute("Update CompRest Set TrapPelCod='12345',TrapKxp='99' Where Ccode='Q74'")
                MisCon.Execute("Update Ergaz Set Etrap='0074',EtrapLog='GR1601101250000000012300695' Where Ccode='Q74'")
                Scomp = "Q74"
                Dim W As WrtTrap20022 = Forms.WrtTrap20022
                W.MdiParent = Forms.Main
                W.Show()
                W.Pperiod(0).CheckState = CheckState.Checked
                Answer("", 3, 1, 1)
                W.Button1.PerformClick()
                Dim Xml As String = Utf8Xml("AMP123459920220315001_pain001.Xml")
                Assert.DoesNotContain(">-", Xml)
            End Sub)
    End Sub

    ' The SEPA file's bank menu on an install whose serial lists no ProCredit: its fifth entry, Εξοδος,
    ' leaves without writing a file.
    <Fact>
    Public Sub LeavesOnTheBankMenusExitWithoutProCredit()
        Run(Sub()
                PayrollTests.Hire("Q6P", "25,00", "50,00")
                PayrollTests.Calculate("Q6P", 3)
                EmployeeTests.AddRow("Codes", "Ccode='090066'", "Cline='ΤΡΑΠΕΖΑ Q6P'")
                MisCon.Execute("Update Company Set Ctrap='0066',Ckrypt='0066' Where Ccode='Q6P'")
                MisCon.Execute("Update CompRest Set TrapPelCod='12345',TrapKxp='99' Where Ccode='Q6P'")
                MisCon.Execute("Update Ergaz Set Etrap='0066',EtrapLog='GR1601101250000000012300695' Where Ccode='Q6P'")
                Scomp = "Q6P"
                Dim W As WrtTrap20022 = Forms.WrtTrap20022
                W.MdiParent = Forms.Main
                W.Show()
                W.Pperiod(0).CheckState = CheckState.Checked
                Answer("", 5, 1)
                Shown.Clear()
                W.Button1.PerformClick()
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Εργασίες Τραπεζών › Αρχείο Μισθοδοσίας with a layout whose header holds the sequence
    ' number, 123, in a 2-character slot, then a line of each employee's amount: the header holds
    ' the number's last two digits.
    <Fact>
    Public Sub WritesTheLastDigitsOfALongSequenceNumber()
        Run(Sub()
                PayrollTests.Hire("Q3B", "25,00", "50,00")
                PayrollTests.Calculate("Q3B", 3)
                EmployeeTests.AddRow("Codes", "Ccode='09Q3BK'", "Cline='ΤΡΑΠΕΖΑ Q3B'")
                EmployeeTests.AddRow("Trap", "Tcode='Q3BK'", "Tfile='Q3B.TXT'", "Taano=123", "Tline11='04000102'", "Tline21='12000110'")
                EmployeeTests.AddRow("Trap1", "Tcode='Q3BK'")
                MisCon.Execute("Update Ergaz Set Etrap='Q3BK' Where Ccode='Q3B'")
                Scomp = "Q3B"
                ProgramMenu(451)
                Dim T As PrtTrapApod = Forms.PrtTrapApod
                T.Pperiod(0).CheckState = CheckState.Checked
                Answer("", 1)
                File.Delete(Path.Combine(Folder, "Q3B.TXT"))
                T.Button1.PerformClick()
                Assert.Equal("23", Lines("Q3B.TXT")(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub WritesTheApdFileWithRecordsOfTheLayoutsBytes()
        Run(Sub()
                PayrollTests.Hire("F02", "25,00", "50,00")
                PayrollTests.Calculate("F02", 3)
                ' The company's ΙΚΑ branch, and the month's ΑΠΔ row that a calculation with an
                ' insurance package stores.
                EmployeeTests.AddRow("Ika", "Icode='0001'", "Iper='ΑΘΗΝΩΝ'")
                MisCon.Execute("Update Company Set CypokIka='0001' Where Ccode='F02'")
                EmployeeTests.AddRow("KinsApd", "Ccode='F02'", "Ecode='1'", "Aetos=2022", "Amonth=3", "Adays=25", "Aapod=125000", "Apaket='101'")
                Scomp = "F02"
                ApdSel = 2
                Dim A As PrtApd = Forms.PrtApd
                A.MdiParent = Forms.Main
                A.Show()
                Answer("")
                A.Button1.PerformClick()
                Assert.Contains("Η εγγραφή του αρχείου ολοκληρώθηκε.", Shown)
                Dim Csl01 As String() = Lines("CSL01")
                Assert.Equal(414, Csl01(0).Length)
                Assert.StartsWith("10101CSL01   0101001ΑΘΗΝΩΝ ", Csl01(0))
                Assert.Contains("ΜΙΣΘΩΤΟΣ    ", Csl01(1))
            End Sub)
    End Sub

    ' Οριστική Δήλωση Φόρου › Αρχείο Βεβαιώσεων Αποδοχών for 2022 of a company with no street entered:
    ' record 1 keeps the street's 16 columns, so the postcode stays at column 93.
    <Fact>
    Public Sub WritesTheCompanyRecordOfACompanyWithNoStreet()
        Run(Sub()
                PayrollTests.Hire("V2B", "25", "50,00")
                PayrollTests.Calculate("V2B", 3)
                MisCon.Execute("Update Company Set Codos='',Ctk='18531' Where Ccode='V2B'")
                MisCon.Execute("Update Ergaz Set Efmy=1 Where Ccode='V2B'")
                ProgramMenu(432)
                Dim P As PrtOrist = Forms.PrtOrist
                TypeInto(P, P.Ccode(0), "V2B")
                TypeInto(P, P.Ccode(1), "V2B")
                TypeInto(P, P.Etos, "2022")
                Answer(Path.Combine(Folder, "V2B.JL10"), 1)
                File.Delete(Path.Combine(Folder, "V2B.JL10"))
                P.Tools.Items(1).PerformClick()
                Dim Jl10 As String() = Lines("V2B.JL10")
                Assert.Equal("18531", Mid(Jl10(1), 93, 5))
            End Sub)
    End Sub

    ' Μερίσματα › Αρχείο Βεβαιώσεων Αποδοχών (YpoxrFl) for a company with a one-word name, a
    ' father's name and no street: record 1 keeps the name's 27 columns and the street's 16, so
    ' the postcode stays at column 93.
    <Fact>
    Public Sub WritesTheCompanyRecordOfAOneWordNameWithNoStreet()
        Run(Sub()
                CompanyTests.NewCompany("Q71", "ΜΕΡΙΣΜΑΤΑ")
                MisCon.Execute("Update Company Set Cpateras='ΓΕΩΡΓΙΟΣ',Codos='',Ctk='18531' Where Ccode='Q71'")
                EmployeeTests.AddRow("Ypoxr", "Ccode='Q71'", "Yafm='123456783'", "Yepon='ΜΕΤΟΧΟΣ'", "Yposo=100000")
                Scomp = "Q71"
                Answer(Path.Combine(Folder, "Q71.JL10"))
                File.Delete(Path.Combine(Folder, "Q71.JL10"))
                Forms.YpoxrFl.MdiParent = Forms.Main
                Forms.YpoxrFl.Show()
                Forms.YpoxrFl.Button1.PerformClick()
                Dim Jl10 As String() = Lines("Q71.JL10")
                Assert.Equal("18531", Mid(Jl10(1), 93, 5))
            End Sub)
    End Sub

    ' Αρχείο Ενιαίας Αρχής Πληρωμών (Eap) for March 2022 of an employee paid 1250,00 and an
    ' allowance of 100,00 with no ΚΑΕ of its own: the allowance is counted once in the gross.
    <Fact>
    Public Sub CountsAnAllowanceOnceInTheGross()
        Run(Sub()
                PayrollTests.Hire("Q73", "25,00", "50,00")
                PayrollTests.Calculate("Q73", 3)
                MisCon.Execute("Update Kins Set KepidAxia1=10000 Where Ccode='Q73'")
                EmployeeTests.AddRow("ErgRest", "Ccode='Q73'", "Ecode='1'")
                Scomp = "Q73"
                ProgramMenu(256)
                Dim E As Eap = Forms.Eap
                TypeInto(E, E.Mon, "3")
                Answer(Path.Combine(Folder, "Q73.xml"))
                File.Delete(Path.Combine(Folder, "Q73.xml"))
                E.Tools.Items(0).PerformClick()
                Assert.Contains("<gr amount=""1350.00"" kae=""0211"" code=""1""/>", Utf8Xml("Q73.xml"))
            End Sub)
    End Sub

    <Fact>
    Public Sub WritesTheWorkingStatusChangesAsUtf8Xml()
        Run(Sub()
                PayrollTests.Hire("F03", "25,00", "50,00")
                ' The employee's other details as their form stores them with nothing chosen.
                EmployeeTests.AddRow("ErgRest", "Ccode='F03'", "Ecode='1'", "Eflags='" & Chr(1) & "0" & Chr(1) & New String("0"c, 18) & "'")
                Scomp = "F03"
                CheckSel = 0
                Dim K As PrtMazKart = Forms.PrtMazKart
                K.MdiParent = Forms.Main
                K.Show()
                Answer("")
                K.Button2.PerformClick()
                Assert.Contains("Η εγγραφή του αρχείου ολοκληρώθηκε.", Shown)
                Dim Xml As String = Utf8Xml("F03.xml")
                Assert.Contains("<f_eponymo>ΜΙΣΘΩΤΟΣ</f_eponymo>", Xml)
                Assert.Contains("<f_onoma>ΓΙΩΡΓΟΣ</f_onoma>", Xml)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportsALayoutInGreekBytesAndImportsItBack()
        Run(Sub()
                EmployeeTests.AddRow("Codes", "Ccode='090012'", "Cline='ΤΡΑΠΕΖΑ ΜΙΣΘΩΝ'")
                Dim T As TrapDt = Forms.TrapDt
                T.MdiParent = Forms.Main
                T.Show()
                TypeInto(T, T.Tcode, "0012")
                TypeInto(T, T.Tfile, "ΜΙΣΘΟΙ.TXT")
                TypeInto(T, T.Tcod1(0), "1")
                TypeInto(T, T.Tst1(0), "1")
                TypeInto(T, T.Tlen1(0), "18")
                TypeInto(T, T.Tkeim1(0), "ΜΙΣΘΟΔΟΣΙΑ ΜΑΡΤΙΟΥ")
                Answer(Path.Combine(Folder, "Layout.Txt"), 2)
                T.FlBut.PerformClick()
                Dim Layout As String() = Lines("Layout.Txt")
                Assert.StartsWith("ΜΙΣΘΟΙ.TXT ", Layout(0))
                Assert.Equal("11  1    18 " & "ΜΙΣΘΟΔΟΣΙΑ ΜΑΡΤΙΟΥ".PadRight(40), Layout(1))
            End Sub)
        Run(Sub()
                Dim T As TrapDt = Forms.TrapDt
                T.MdiParent = Forms.Main
                T.Show()
                TypeInto(T, T.Tcode, "0012")
                ' The code is taken when it is left for the next field.
                T.ActiveControl = T.Tfile
                Answer(Path.Combine(Folder, "Layout.Txt"), 1)
                T.FlBut.PerformClick()
                Assert.Equal("ΜΙΣΘΟΙ.TXT", T.Tfile.Text)
                Assert.Equal("ΜΙΣΘΟΔΟΣΙΑ ΜΑΡΤΙΟΥ", T.Tkeim1(0).Text)
                Assert.Equal("18", T.Tlen1(0).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShowsAnAgreementTextSavedInGreek()
        Run(Sub()
                Dim Name As String = Path.Combine(ProgDir, "Keim2022.Asc")
                File.WriteAllBytes(Name, Greek.GetBytes("0001S" & vbCrLf & "ΣΥΜΒΑΣΗ ΕΡΓΑΣΙΑΣ ΥΠΑΛΛΗΛΩΝ" & vbCrLf & "0001E" & vbCrLf))
                Try
                    SymbEscode = "0001"
                    Forms.Keimena.MdiParent = Forms.Main
                    Forms.Keimena.Show()
                    Assert.Empty(Shown)
                    Assert.Equal("ΣΥΜΒΑΣΗ ΕΡΓΑΣΙΑΣ ΥΠΑΛΛΗΛΩΝ", Forms.Keimena.KeimTxt.Text.TrimEnd())
                Finally
                    File.Delete(Name)
                End Try
            End Sub)
    End Sub
End Class
