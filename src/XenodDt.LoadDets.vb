Partial Public Class XenodDt

    ''' <summary>
    ''' Shows page PageNo, 20 employees from Ergs(PageNo * 20), the reverse of SaveDets. Each label
    ''' row (Lbl(3) to Lbl(22)) holds the name laid out as PrtData prints it, 31 columns, followed by
    ''' the specialty's description cut from its Codes line at the Codes(1) positions. Rows past the
    ''' last employee are emptied, so Coraria_Leave keeps them empty.
    ''' </summary>
    Private Sub LoadDets()
        Dim Stmp As String
        For I = 0 To 19
            If PageNo * 20 + I <= Recno Then
                Stmp = Trim(Ergs(PageNo * 20 + I).Eepon) & " " & Trim(Ergs(PageNo * 20 + I).Eonoma)
                If Len(Stmp) > 30 Then
                    Stmp = Strings.Left(Stmp, 30) & " "
                Else
                    Stmp = Stmp & New String(" ", 31 - Len(Stmp))
                End If
                Lbl(I + 3).Text = Stmp & Trim(Mid(Ergs(PageNo * 20 + I).Eeidik & "", Codes(1).FldStart(0), Codes(1).FldLen(0)))
                Coraria(I).Text = Ergs(PageNo * 20 + I).Eoraria
            Else
                Lbl(I + 3).Text = ""
                Coraria(I).Text = ""
            End If
        Next
    End Sub

End Class
