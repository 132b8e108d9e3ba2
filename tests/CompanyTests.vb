''' <summary>
''' Company master data: the company form (LbCompDt) opened as the company search opens it,
''' typed into and saved with its Save button; the Company table read back through MisCon.
''' </summary>
Public Class CompanyTests
    ''' <summary>Opens the company form in Mode (1 insert, 2 change) for Code, as LbCompSrch does.</summary>
    Friend Shared Function OpenCompany(ByVal Mode As Byte, Optional ByVal Code As String = "") As LbCompDt
        Ergasia(0) = Mode : Gcode(0) = Code
        Forms.LbCompDt.MdiParent = Forms.Main
        Forms.LbCompDt.Show()
        Return Forms.LbCompDt
    End Function

    ''' <summary>Saves a new company through the form.</summary>
    Friend Shared Function NewCompany(ByVal Code As String, ByVal Name As String) As LbCompDt
        Dim F As LbCompDt = OpenCompany(1)
        TypeInto(F, F.Ccode, Code)
        TypeInto(F, F.Cepon, Name)
        TypeInto(F, F.CafmTayf, "099999999")
        F.SaveBut.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub SavesANewCompany()
        Run(Sub()
                Dim F As LbCompDt = NewCompany("C01", "ΔΟΚΙΜΗ Α.Ε.")
                Assert.Empty(Shown)
                Assert.True(F.IsDisposed)
                Assert.Equal("ΔΟΚΙΜΗ Α.Ε.", Trim(Scalar("Select Cepon From Company Where Ccode='C01'")))
                Assert.Equal("099999999", Trim(Scalar("Select CafmTayf From Company Where Ccode='C01'")))
                Assert.Equal(1, CInt(Scalar("Select Cactive From Company Where Ccode='C01'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesACompanyWithoutACode()
        Run(Sub()
                Dim F As LbCompDt = OpenCompany(1)
                TypeInto(F, F.Cepon, "ΧΩΡΙΣ ΚΩΔΙΚΟ")
                F.SaveBut.PerformClick()
                Assert.Equal({"Λανθασμένα ή ελλειπή στοιχεία."}, Shown)
                Assert.False(F.IsDisposed)
                Assert.Equal(0, CInt(Scalar("Select Count(*) From Company Where Cepon='ΧΩΡΙΣ ΚΩΔΙΚΟ'")))
                F.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesACodeThatExists()
        Run(Sub()
                NewCompany("C02", "ΠΡΩΤΗ")
                Dim F As LbCompDt = NewCompany("C02", "ΔΕΥΤΕΡΗ")
                Assert.Equal({"Η εγγραφή υπάρχει ήδη."}, Shown)
                Assert.False(F.IsDisposed)
                Assert.Equal("ΠΡΩΤΗ", Trim(Scalar("Select Cepon From Company Where Ccode='C02'")))
                F.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ChangesACompany()
        Run(Sub()
                NewCompany("C03", "ΠΑΛΙΟ ΟΝΟΜΑ")
                Dim F As LbCompDt = OpenCompany(2, "C03")
                Assert.Equal("ΠΑΛΙΟ ΟΝΟΜΑ", F.Cepon.Text)
                TypeInto(F, F.Cepon, "ΝΕΟ ΟΝΟΜΑ")
                F.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.Equal("ΝΕΟ ΟΝΟΜΑ", Trim(Scalar("Select Cepon From Company Where Ccode='C03'")))
            End Sub)
    End Sub

    <Fact>
    Public Sub RefusesAChangeOverAnotherUsersSave()
        Run(Sub()
                NewCompany("C04", "ΠΡΙΝ")
                Dim F As LbCompDt = OpenCompany(2, "C04")
                ' Another user saves the company after this form read it.
                MisCon.Execute("Update Company Set Cepon='ΑΛΛΟΣ',LastUpd='01/01/2020 10:00:00' Where Ccode='C04'")
                TypeInto(F, F.Cepon, "ΜΕΤΑ")
                F.SaveBut.PerformClick()
                Assert.Equal({"H εγγραφή έχει τροποποιηθεί από άλλο χρήστη."}, Shown)
                Assert.Equal("ΑΛΛΟΣ", Trim(Scalar("Select Cepon From Company Where Ccode='C04'")))
                F.Close()
            End Sub)
    End Sub

    ' The default accounting accounts (DefLogsDt, opened from the company form's accounts): a
    ' one-digit cost account typed before its cost code (0937) is stored with its zero on the left,
    ' as its own Leave pads it, and so shown again.
    <Fact>
    Public Sub StoresAOneDigitCostAccountPaddedOnTheLeft()
        Run(Sub()
                EmployeeTests.AddRow("Codes", "Ccode='050937'", "Cline='ΚΕΝΤΡΟ ΚΟΣΤΟΥΣ'")
                Forms.DefLogsDt.MdiParent = Forms.Main : Forms.DefLogsDt.Show()
                Dim F As DefLogsDt = Forms.DefLogsDt
                F.LcostLog(0).Text = "5"
                F.LcostCod(0).Text = "0937"
                F.SaveBut.PerformClick()
                Assert.Empty(Shown)
                Assert.True(F.IsDisposed)
                Forms.DefLogsDt.MdiParent = Forms.Main : Forms.DefLogsDt.Show()
                Assert.Equal("05", Forms.DefLogsDt.LcostLog(0).Text)
            End Sub)
    End Sub

    ' The company's accounting accounts (LogsDt): F10 saves them, as the save button does.
    <Fact>
    Public Sub SavesTheCompanyAccountsWithF10()
        Run(Sub()
                Ergasia(0) = 2 : Gcode(0) = "V5B"
                Forms.LogsDt.MdiParent = Forms.Main : Forms.LogsDt.Show()
                Dim F As LogsDt = Forms.LogsDt
                TypeInto(F, F.LempLog(0), "60.00")
                Press(F, Keys.F10)
                Assert.True(F.IsDisposed)
                Assert.StartsWith("60.00 ", CStr(Scalar("Select LempLogs From Logs Where Ccode='V5B'")))
            End Sub)
    End Sub

    ' Bank keys (Tcode/TkryptKey) in the second pair only: the empty first pair keeps its place, so
    ' the key comes back in the second pair when the company is opened again.
    <Fact>
    Public Sub KeepsABankKeyInItsPair()
        Run(Sub()
                EmployeeTests.AddRow("Codes", "Ccode='09H301'", "Cline='ΤΡΑΠΕΖΑ H3'")
                Dim F As LbCompDt = OpenCompany(1)
                TypeInto(F, F.Ccode, "H3C1")
                TypeInto(F, F.Cepon, "ΤΡΑΠΕΖΙΚΗ H3")
                TypeInto(F, F.CafmTayf, "099999999")
                TypeInto(F, F.Tcode(1), "H301")
                TypeInto(F, F.TkryptKey(1), "KEY123")
                F.SaveBut.PerformClick()
                F = OpenCompany(2, "H3C1")
                Assert.Equal("", F.Tcode(0).Text)
                Assert.Equal("H301", F.Tcode(1).Text)
                Assert.Equal("KEY123", F.TkryptKey(1).Text)
            End Sub)
    End Sub
End Class
