''' <summary>
''' J109, the exit: Main's close (as Έξοδος closes it) raises its MDI children's closing, then
''' Main_FormClosing (Disconnect, AddUsed, Appl.Bt saved). Main itself is kept for the other tests:
''' its close is cancelled after Main_FormClosing, and the connection and Appl.Bt are put back. The
''' MDI children other tests left (forms made and never shown) are let go before and after, so the
''' close reaches only what this job leaves, and the tests after it get their forms made anew.
''' </summary>
Public Class ExitTests
    <Fact>
    Public Sub J109ExitsThroughMainFormClosingAfterTheEmployeeListWasClosed()
        Dim LetGo As Action = Sub() Array.ForEach(Forms.Main.MdiChildren, Sub(F) F.Dispose())
        Run(Sub()
                LetGo()
                CompanyTests.NewCompany("X01", "ΕΞΟΔΟΣ Α.Ε.")
                EmployeeTests.AddReferences("X01")
                Scomp = "X01"
                EmployeeTests.TypeEmployee(EmployeeTests.OpenEmployee(1), "1", "ΕΞΟΔΟΥ")
                Forms.ErgDt.SaveBut.PerformClick()
                ' Twice: the list, its employee opened for change and his other data, the list closed.
                For I As Integer = 1 To 2
                    Forms.Main.Mn1104.PerformClick()
                    Press(Forms.ErgSrch, Keys.F4)
                    Forms.ErgDt.RestBut.PerformClick()
                    Forms.ErgSrch.Close()
                Next
                Dim Keep As FormClosingEventHandler = Sub(S, E) E.Cancel = True
                AddHandler Forms.Main.FormClosing, Keep
                Shown.Clear()
                Try
                    Forms.Main.Close()
                    Assert.Empty(Shown)
                    Assert.Equal(0, MisCon.State)
                Finally
                    RemoveHandler Forms.Main.FormClosing, Keep
                    LetGo()
                    If MisCon.State = 0 Then Connect()
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub
End Class
