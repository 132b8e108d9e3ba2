''' <summary>
''' Electronic sending: J44, the dividends' certificates file (YpoxrFl) zipped by 7za and handed to
''' the send form (InterOristRst), which loads it into the portal.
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
End Class
