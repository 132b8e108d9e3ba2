Partial Public Class TmimaErg

    ''' <summary>
    ''' Shows the ten rows of page PageNo for shift KylBard from Kyliom, the reverse of SaveDets:
    ''' slot PageNo * 10 + row. The row label carries the name (25 characters, as SaveDets keeps
    ''' it) followed by last month's days under the header's first part, and the box holds this
    ''' month's days.
    ''' </summary>
    Private Sub LoadDets()
        Dim i As Byte

        For i = 0 To 9
            Ecode(i).Text = Trim(Kyliom(KylBard, (PageNo * 10) + i).Ecode)
            If Trim(Kyliom(KylBard, (PageNo * 10) + i).Ecode) = "" Then
                Lbl(i + 3).Text = ""
            Else
                Lbl(i + 3).Text = Kyliom(KylBard, (PageNo * 10) + i).Eergaz & " " & Kyliom(KylBard, (PageNo * 10) + i).Eodays
            End If
            Coraria(i).Text = Kyliom(KylBard, (PageNo * 10) + i).Endays
        Next i
    End Sub

End Class
