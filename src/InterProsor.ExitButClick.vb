' Closes the form when its exit button is clicked.
Partial Class InterProsor

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

End Class
