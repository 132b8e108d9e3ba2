''' <summary>
''' The text editor (Εκτυπώσεις › Κειμενογράφος, KeimDt): a letter merged with a company's
''' employees on the screen (KeimPrt's Οθόνη, KeimScr) and to files (Αρχείο Pdf), and a letter
''' saved and opened again; a query saved as rich text in the same form, opened again and run;
''' an employee's notes (Σχόλια) saved with the employee and shown again; the list of
''' templates (KeimenaSrch) paged on after its printout; the help editor's (HelpEdit) colour and
''' font dialogs cancelled.
''' </summary>
Public Class TextTests
    Const Letter As String = "Η εταιρεία @19 βεβαιώνει ότι ο/η @31 @32 (κωδ. @30)"

    ' Each marker and the spaces after it give way to the value (FixVar), employees in surname order.
    <Fact>
    Public Sub MergesTheLetterWithEachEmployee()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='T25'", "Cepon='ΑΛΦΑ ΕΜΠΟΡΙΚΗ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='T25'", "Ecode='0001'", "Eepon='ΠΑΠΑΔΟΠΟΥΛΟΣ'", "Eonoma='ΓΙΩΡΓΟΣ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='T25'", "Ecode='0002'", "Eepon='ΝΙΚΟΛΑΟΥ'", "Eonoma='ΜΑΡΙΑ'")
                Forms.KeimDt.MdiParent = Forms.Main : Forms.KeimDt.Show()
                Forms.KeimDt.Rkeim.Text = Letter
                Forms.KeimDt.Button3.PerformClick()
                Dim P As KeimPrt = Forms.KeimPrt
                TypeInto(P, P.Ccode(0), "T25")
                TypeInto(P, P.Ccode(1), "T25")
                P.Button1.PerformClick()
                Dim S As KeimScr = Forms.KeimScr
                Application.DoEvents()
                Assert.Equal("Η εταιρεία ΑΛΦΑ ΕΜΠΟΡΙΚΗβεβαιώνει ότι ο/η ΝΙΚΟΛΑΟΥΜΑΡΙΑ(κωδ. 0002)", S.Rkeim.Text.TrimEnd(vbLf))
                S.Button3.PerformClick()
                Assert.Equal("Η εταιρεία ΑΛΦΑ ΕΜΠΟΡΙΚΗβεβαιώνει ότι ο/η ΠΑΠΑΔΟΠΟΥΛΟΣΓΙΩΡΓΟΣ(κωδ. 0001)", S.Rkeim.Text.TrimEnd(vbLf))
                Assert.Empty(Shown)
            End Sub)
    End Sub

    ' Αρχείο Pdf: a file for each employee, the employee code after the name (Prt0001.Rtf), which
    ' the editor opens as it opens any letter; the letter's second word in bold. The code goes before
    ' the first dot of the whole path, so the file is named without its folder, as the default C:\Prt.Rtf.
    <Fact>
    Public Sub WritesTheMergedLetterToAFileForEachEmployee()
        Run(Sub()
                EmployeeTests.AddRow("Company", "Ccode='M36'", "Cepon='ΒΗΤΑ ΑΕ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='M36'", "Ecode='0001'", "Eepon='ΠΑΠΑΔΟΠΟΥΛΟΣ'", "Eonoma='ΓΙΩΡΓΟΣ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='M36'", "Ecode='0002'", "Eepon='ΝΙΚΟΛΑΟΥ'", "Eonoma='ΜΑΡΙΑ'")
                Dim F As KeimDt = Forms.KeimDt
                F.MdiParent = Forms.Main : F.Show()
                F.Rkeim.Text = Letter
                F.Rkeim.Select(2, 8) : F.Button5.PerformClick()
                F.Button3.PerformClick()
                Dim P As KeimPrt = Forms.KeimPrt
                TypeInto(P, P.Ccode(0), "M36")
                TypeInto(P, P.Ccode(1), "M36")
                StatementTests.SaveAs("Prt.Rtf", AsName:=True)
                P.Button3.PerformClick()
                For Each E As String() In {({"0001", "ΠΑΠΑΔΟΠΟΥΛΟΣΓΙΩΡΓΟΣ"}), ({"0002", "ΝΙΚΟΛΑΟΥΜΑΡΙΑ"})}
                    Dim R As New RichTextBox, Written As String = Path.Combine(ProgDir, "Prt" & E(0) & ".Rtf")
                    R.LoadFile(Written, RichTextBoxStreamType.RichText)
                    Assert.Equal("Η εταιρεία ΒΗΤΑ ΑΕβεβαιώνει ότι ο/η " & E(1) & "(κωδ. " & E(0) & ")", R.Text.TrimEnd(vbLf))
                    Assert.Equal({False, True, True, False}, {0, 2, 9, 10}.Select(Function(I) BoldAt(R, I)))
                    File.Delete(Written)
                Next
            End Sub)
    End Sub

    ' The templates' list printed with F7, then PageDown: the next page starts at the 15th template.
    <Fact>
    Public Sub PagesOnAfterPrintingTheTemplates()
        Run(Sub()
                For N As Integer = 1 To 15
                    If CInt(Scalar("Select Count(*) From Keimena Where Kcode='H1" & N.ToString("00") & "'")) = 0 Then
                        EmployeeTests.AddRow("Keimena", "Kcode='H1" & N.ToString("00") & "'", "Ktitle='ΚΕΙΜΕΝΟ H1'")
                    End If
                Next
                Dim Rs As New ADODB.Recordset
                Rs.Open("Select Kcode From Keimena Order By Kcode", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                For N As Integer = 1 To 14 : Rs.MoveNext() : Next
                Dim Fifteenth As String = Trim(Rs.Fields(0).Value)
                Rs.Close()
                Dim S As KeimenaSrch = Forms.KeimenaSrch
                S.MdiParent = Forms.Main : S.Show()
                Application.DoEvents()
                Press(S, Keys.F7)
                Press(S, Keys.PageDown)
                ' Lbprint shows message 10 in the tests' small main window (see ReportTests).
                Assert.DoesNotContain(Shown, Function(M) M.StartsWith("Unhandled"))
                S.Grd.Row = 1
                S.Grd.Col = 0
                Assert.Equal(Fifteenth, Trim(S.Grd.Text))
            End Sub)
    End Sub

    ' Άνοιγμα and Αποθήκευση, the file named in their dialogs; the letter's second word in bold.
    <Fact>
    Public Sub SavesAndOpensAGreekLetter()
        Run(Sub()
                Dim F As KeimDt = Forms.KeimDt
                FileNamed("Letter.rtf", F.ComDlgSave, F.ComDlgOpen)
                F.MdiParent = Forms.Main : F.Show()
                F.Rkeim.Text = Letter
                F.Rkeim.Select(2, 8) : F.Button5.PerformClick()
                F.Button2.PerformClick()
                F.Rkeim.Text = ""
                F.Button1.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(Letter, F.Rkeim.Text.TrimEnd(vbLf))
                Dim Bold As String = String.Concat(Letter.Select(Function(C, I) If(BoldAt(F.Rkeim, I), "B", ".")))
                Assert.Equal("..BBBBBBBB" & New String("."c, Letter.Length - 10), Bold)
            End Sub)
    End Sub

    ' The employee's notes (ErgDt's Σχόλια), written when the employee is saved and shown when it
    ' opens again; the second word in bold.
    <Fact>
    Public Sub KeepsAnEmployeesGreekNotes()
        Run(Sub()
                CompanyTests.NewCompany("R37", "ΣΗΜΕΙΩΣΕΙΣ Α.Ε.")
                EmployeeTests.AddReferences("R37")
                Scomp = "R37"
                Dim F As ErgDt = EmployeeTests.OpenEmployee(1)
                EmployeeTests.TypeEmployee(F, "1", "ΠΑΠΑΔΟΠΟΥΛΟΣ")
                F.Ekeim.Text = Letter
                F.Ekeim.Select(2, 8) : F.Ekeim.SelectionFont = New Drawing.Font(F.Ekeim.SelectionFont, Drawing.FontStyle.Bold)
                F.SaveBut.PerformClick()
                F = EmployeeTests.OpenEmployee(2, "R37", "1")
                Assert.Equal(Letter, F.Ekeim.Text.TrimEnd(vbLf))
                Assert.Equal({False, True, True, False}, {0, 2, 9, 10}.Select(Function(I) BoldAt(F.Ekeim, I)))
                F.Close()
                File.Delete(Path.Combine(ProgDir, "ErgTxt", "R371"))
            End Sub)
    End Sub

    ' Βοηθητικές › Γενικές Εργασίες › Οριζόμενες Εκτυπώσεις (SqlEkt): Αποθήκευση, Άνοιγμα, Εκτέλεση.
    <Fact>
    Public Sub SavesOpensAndRunsAGreekQuery()
        Const Query As String = "Select Eepon From Ergaz Where Ccode='T93' And Eepon='ΓΕΩΡΓΙΟΥ'"
        Run(Sub()
                EmployeeTests.AddRow("Ergaz", "Ccode='T93'", "Ecode='0001'", "Eepon='ΓΕΩΡΓΙΟΥ'")
                EmployeeTests.AddRow("Ergaz", "Ccode='T93'", "Ecode='0002'", "Eepon='ΝΙΚΟΛΑΟΥ'")
                ProgramMenu(517)
                Dim F As SqlEkt = Forms.SqlEkt
                FileNamed("Ekt.Sql", F.ComDlgSave, F.ComDlgOpen)
                F.Rsql.Text = Query
                F.Button2.PerformClick()
                F.Rsql.Text = ""
                F.Button1.PerformClick()
                Assert.Equal(Query, F.Rsql.Text.TrimEnd(vbLf))
                F.Button3.PerformClick()
                Assert.Equal({"ΓΕΩΡΓΙΟΥ"}, CType(Preview("PrtLines"), String()).Where(Function(L) L <> "").Select(Function(L) L.Split(" "c)(0)))
            End Sub)
    End Sub

    ' The help editor (HelpEdit): Χρώματα and Γραμματοσειρές cancelled leave the selection as it was,
    ' though the dialogs still hold the red and the bold font chosen before.
    <Fact>
    Public Sub CancelledColourAndFontLeaveTheHelpText()
        Run(Sub()
                Dim F As HelpEdit = Forms.HelpEdit
                F.MdiParent = Forms.Main : F.Show()
                F.Rhelp.Text = Letter
                F.ComDlgColor.Color = Drawing.Color.Red
                F.ComDlgFont.Font = New Drawing.Font(F.Rhelp.Font, Drawing.FontStyle.Bold)
                F.Rhelp.Select(2, 8)
                Dim Before As Integer = F.Rhelp.SelectionColor.ToArgb()
                F.Button7.PerformClick()
                Assert.Equal(Before, F.Rhelp.SelectionColor.ToArgb())
                F.Button3.PerformClick()
                Assert.False(BoldAt(F.Rhelp, 2))
            End Sub)
    End Sub

    ''' <summary>Whether the character at I of R is bold.</summary>
    Private Shared Function BoldAt(ByVal R As RichTextBox, ByVal I As Integer) As Boolean
        R.Select(I, 1)
        Return R.SelectionFont.Bold
    End Function

    ' Mono's file dialogs answered with the file Name typed into their file name box and their
    ' Open/Save button. They open in a new empty folder: Mono's file dialog can lock up when its
    ' button is clicked while it still makes the thumbnails of pictures.
    Private Shared Sub FileNamed(ByVal Name As String, ParamArray Dlgs() As FileDialog)
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "TextTests")
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        GlbPath = Folder & "/"
        For Each Dlg As FileDialog In Dlgs : Dlg.InitialDirectory = Folder : Next
        Dim Member = Function(Dlg As FileDialog, Field As String) GetType(FileDialog).GetField(Field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dlg)
        AnswerForm = Function(D As Form)
                         For Each Dlg As FileDialog In Dlgs
                             If Member(Dlg, "fileNameComboBox").FindForm() IsNot D Then Continue For
                             Member(Dlg, "fileNameComboBox").Text = Path.Combine(Folder, Name)
                             Member(Dlg, "openSaveButton").PerformClick()
                             Return True
                         Next
                         Return False
                     End Function
    End Sub
End Class
