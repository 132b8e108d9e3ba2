Partial Module LbEktyp

    ''' <summary>
    ''' Called by PrtArthro_LogArth before a group's entry is printed. The caller passes the
    ''' branch's 2-digit account part Ylog (Olog) and, per cost centre, the centre's code (Okost,
    ''' the last 4 characters of its Codes '05' code) and its position KostNo (1, 5, 9 or 13) in
    ''' the employee's EcostCod; the company's Logs row, loaded afresh by LoadLogs_LogArth for each
    ''' company, branch and cost centre, holds for up to 20 centres their code (DcostLogs(J, 1),
    ''' LcostCod) and 2-digit account part (DcostLogs(J, 0), LcostLogs).
    ''' Here the part of the group is chosen: the cost centre's with PerCost, else the branch's
    ''' with PerYpo. Where that part goes inside the 16-character account codes is shown by no
    ''' file, so the accounts are left as loaded.
    ''' </summary>
    Private Sub FixLogs(ByRef KostNo As Byte, ByRef Arth As LogArth, ByRef Okost As String, ByRef Olog As String, ByVal PerYpo As Boolean, ByVal PerCost As Boolean)
        Dim Part As String
        Dim J As Short

        Part = ""
        If PerYpo Then Part = Trim(Olog)
        If PerCost And KostNo <> 0 Then
            For J = 0 To 19
                If Trim(Arth.DcostLogs(J, 1)) <> "" And Trim(Arth.DcostLogs(J, 1)) = Trim(Okost) Then
                    Part = Trim(Arth.DcostLogs(J, 0))
                    Exit For
                End If
            Next
        End If
    End Sub

End Module
