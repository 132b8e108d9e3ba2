Public Class StartTests
    <Fact>
    Public Sub MainFormTypeExists()
        Assert.NotNull(GetType(Global.Norneto.Main))
    End Sub
End Class
