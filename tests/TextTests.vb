''' <summary>
''' J111, the text editor (Εκτυπώσεις › Κειμενογράφος, KeimDt): a letter merged with a company's
''' employees on the screen (KeimPrt's Οθόνη, KeimScr), and a letter saved and opened again.
''' </summary>
Public Class TextTests
    Const Letter As String = "Η εταιρεία @19 βεβαιώνει ότι ο/η @31 @32 (κωδ. @30)"

    ' Each marker and the spaces after it give way to the value (FixVar), employees in surname order.
    <Fact>
    Public Sub J111MergesTheLetterWithEachEmployee()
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

    ' Άνοιγμα and Αποθήκευση, the file named in their dialogs.
    <Fact>
    Public Sub J111SavesAndOpensAGreekLetter()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), "TextTests")
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
        Directory.CreateDirectory(Folder)
        Dim Name As String = Path.Combine(Folder, "Letter.rtf")
        Run(Sub()
                Dim F As KeimDt = Forms.KeimDt
                ' Mono's file dialog: the name typed into its file name box and its Open/Save button.
                Dim Member = Function(Dlg As FileDialog, Field As String) GetType(FileDialog).GetField(Field, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dlg)
                AnswerForm = Function(D As Form)
                                 For Each Dlg As FileDialog In {F.ComDlgSave, F.ComDlgOpen}
                                     If Member(Dlg, "fileNameComboBox").FindForm() IsNot D Then Continue For
                                     Member(Dlg, "fileNameComboBox").Text = Name
                                     Member(Dlg, "openSaveButton").PerformClick()
                                     Return True
                                 Next
                                 Return False
                             End Function
                ' Both dialogs open in a folder without pictures: Mono's file dialog can lock up when
                ' its button is clicked while it still makes their thumbnails.
                GlbPath = Folder : F.ComDlgSave.InitialDirectory = Folder
                F.MdiParent = Forms.Main : F.Show()
                F.Rkeim.Text = Letter
                F.Button2.PerformClick()
                F.Rkeim.Text = ""
                F.Button1.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal(Letter, F.Rkeim.Text.TrimEnd(vbLf))
            End Sub)
    End Sub
End Class
