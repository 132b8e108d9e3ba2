Partial Module LbOik

    ''' <summary>
    ''' Called by PrtArthro_OikLogArth before a project's entry is printed, with the project's
    ''' account code Project.Plog (Olog, 4 characters, "Κωδικός Λογαριασμού" in ProDt). Where that
    ''' code goes inside the 16-character account codes loaded by LoadLogs_OikLogArth is shown by
    ''' no file, so the accounts are left as loaded.
    ''' </summary>
    Private Sub FixLogs_OikLogArth(ByRef Arth As LogArth, ByRef Wlong() As Object, ByVal Olog As String)
        Olog = Trim(Olog)
    End Sub

End Module
