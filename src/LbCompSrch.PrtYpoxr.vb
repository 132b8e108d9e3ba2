' Prints one company's obligations report in an Lbprint window, in two sections. The first section
' holds unsettled obligations from row 0 of Xreh/XrehAx, and the second holds settled ones from
' row 1. Each entry with a non-zero amount becomes a fixed-width line; entries whose text is not a
' date also take the next Taytot value in order. Titles are fixed after all lines are queued, and
' then Initprint and PictPages lay out the pages.
Imports ADODB

Partial Public Class LbCompSrch
    Inherits System.Windows.Forms.Form

    Private Sub PrtYpoxr()
        Dim ss As String
        Dim qq As Short
        ' kk counts only non-date entries, so it indexes Taytot separately from qq; it is reset
        ' before the second section.
        Dim kk As Short = 0
        'Initialize the print object
        Dim Pr As New Norneto.Lbprint

        Pr.MdiParent = Main
        Pr.Show()
        Pr.InitTitles("LbCompDt", "Εταιρεία")
        Pr.PutLine(AdoRslt.Fields(1).Value & New String(" "c, 41 - Len(AdoRslt.Fields(1).Value)) & "Οφειλές εκτός ρύθμισης" & New String(" "c, 35) & "1    ", AdoRslt.Fields(0).Value)
        Pr.PutLine(New String(" "c, 98) & "2^   ")
        qq = 0
        Do While qq <= 199
            ' Zero amounts are skipped entirely, so neither their line nor a kk increment occurs.
            If XrehAx(0, qq) = 0 Then GoTo ZZ1
            If IsDate(Xreh(0, qq)) = False Then Pr.PutLine(New String(" "c, 98) & "1    ")
            ' Text is cut to 51 characters and padded to 52; the amount is right-aligned in 12
            ' columns, so 1234.5 formats to "1,234.50" after four spaces.
            ss = Microsoft.VisualBasic.Left(Xreh(0, qq), 51) & New String(" "c, 52 - Len(Microsoft.VisualBasic.Left(Xreh(0, qq), 51)))
            ss = ss & New String(" "c, 12 - Len(Format(XrehAx(0, qq), "#,###,###.00"))) & Format(XrehAx(0, qq), "#,###,###.00") & " " & IIf(IsDate(Xreh(0, qq)) = False, Taytot(0, kk) & New String(" "c, 33 - Len(Taytot(0, kk))), New String(" "c, 33))
            If IsDate(Xreh(0, qq)) = False Then kk = kk + 1
            ' The suffix depends on whether the next entry is a non-date row; the qq < 199 test
            ' keeps qq + 1 inside 0 to 199.
            If qq < 199 Then
                If IsDate(Xreh(0, qq + 1)) = False Then
                    Pr.PutLine(ss & "2^   ")
                Else
                    Pr.PutLine(ss & "2    ")
                End If
            Else
                Pr.PutLine(ss & "2    ")
            End If
ZZ1:
            qq = qq + 1
        Loop
        kk = 0
        Pr.PutLine(New String(" "c, 98) & "1    ")
        Pr.PutLine(AdoRslt.Fields(1).Value & New String(" "c, 41 - Len(AdoRslt.Fields(1).Value)) & "Ρυθμισμένες οφειλές" & New String(" "c, 39) & "1    ")
        Pr.PutLine(New String(" "c, 98) & "2^   ")
        qq = 0
        Do While qq <= 199
            If XrehAx(1, qq) = 0 Then GoTo ZZ2
            If IsDate(Xreh(1, qq)) = False Then Pr.PutLine(New String(" "c, 98) & "1    ")
            ss = Microsoft.VisualBasic.Left(Xreh(1, qq), 51) & New String(" "c, 52 - Len(Microsoft.VisualBasic.Left(Xreh(1, qq), 51)))
            ss = ss & New String(" "c, 12 - Len(Format(XrehAx(1, qq), "#,###,###.00"))) & Format(XrehAx(1, qq), "#,###,###.00") & " " & IIf(IsDate(Xreh(1, qq)) = False, Taytot(1, kk) & New String(" "c, 33 - Len(Taytot(1, kk))), New String(" "c, 33))
            If IsDate(Xreh(1, qq)) = False Then kk = kk + 1
            ' AndAlso skips the lookahead at qq = 199.
            If qq < 199 AndAlso IsDate(Xreh(1, qq + 1)) = False Then
                Pr.PutLine(ss & "2^   ")
            Else
                Pr.PutLine(ss & "2    ")
            End If
ZZ2:
            qq = qq + 1
        Loop
        Pr.FixTitles("Αναλυτική Κατάσταση Υποχρεώσεων", 0)
        Pr.FixTitles("Εταιρεία                                                                                         |", 1, True, 1)
        Pr.FixTitles("Είδος Υποχρέωσης/Ημερομηνία                        |        Ποσό|Ταυτότητα Πληρωμής              |", 2, True)
        ' 98 matches the body width used for every line above.
        Pr.Initprint(98, 3)
        Pr.PictPages()
    End Sub
End Class
