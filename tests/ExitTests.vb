''' <summary>
''' The exit: Main's close (as Έξοδος closes it) raises its MDI children's closing, then
''' Main_FormClosing (Disconnect, AddUsed, Appl.Bt saved). Main itself is kept for the other tests:
''' its close is cancelled after Main_FormClosing, and the connection and Appl.Bt are put back. The
''' MDI children other tests left (forms made and never shown) are let go before and after, so the
''' close reaches only what this job leaves, and the tests after it get their forms made anew.
''' </summary>
Public Class ExitTests
    <Fact>
    Public Sub ExitsThroughMainFormClosingWithAnEmployeeOpenFromTheList()
        Dim LetGo As Action = Sub() Array.ForEach(Forms.Main.MdiChildren, Sub(F) F.Dispose())
        Run(Sub()
                LetGo()
                StatementTests.Hire("X01")
                ' Twice: the list, its employee opened for change and his other data. The list is closed
                ' the first time and left open the second, with the searches the employee opens and an
                ' entry's form from each that ErgSrch's closing closes.
                For I As Integer = 1 To 2
                    Forms.Main.Mn1104.PerformClick()
                    Press(Forms.ErgSrch, Keys.F4)
                    Forms.ErgDt.RestBut.PerformClick()
                    If I = 1 Then Forms.ErgSrch.Close()
                Next
                ClickOn(Forms.ErgDt.ErgAdeies)
                ClickOn(Forms.ErgDt.ErgAuto)
                For Each Key As Keys In {Keys.F5, Keys.F6, Keys.F7}
                    Press(Forms.ErgDt, Key)
                Next
                Press(Forms.ErgApodSrch, Keys.F6)
                Press(Forms.ErgDatesSrch, Keys.F4)
                Press(Forms.ErgDanSrch, Keys.F6)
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
                    If MisCon.State = ADODB.ObjectStateEnum.adStateClosed Then Connect()
                    Restore("Appl.Bt")
                    LoadAppl(True)
                End Try
            End Sub)
    End Sub
End Class
