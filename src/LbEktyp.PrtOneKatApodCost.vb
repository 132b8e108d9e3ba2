' Calls PrtKatApodOne, prints Lin(0) and Lin(1), prints one line for each filled Epi entry with
' its EpiAx amount, then adds the block's totals into Sums and Kk column 1 and clears the
' per-block arrays.
Imports ADODB
Partial Module LbEktyp
    Private Sub PrtOne_KatApodCost(ByRef Prt As Lbprint, ByRef Sums(,) As Integer, ByRef Epi(,) As String, ByRef EpiAx() As Integer, ByRef Kk(,) As Integer, ByVal Keys As String, ByVal OergEpon As String, ByRef Aa As Short)
        PrtKatApodOne(Sums, Epi, EpiAx, 0, OergEpon, Aa, True)
        Prt.PutLine(Lin(0) & "3    ", Keys)
        Prt.PutLine(Lin(1) & "3    ", Keys)
        For I = 1 To 99
            If Epi(I, 0) = "" Then Continue For
            Lin(0) = New String(" "c, 136) & Trim(Epi(I, 1)) & New String(" "c, 21 - Len(Trim(Epi(I, 1))))
            ' EpiAx is divided by 100, so 123456 prints as "1,234.56".
            Wstr = Format(EpiAx(I) / 100, "###,##0.00")
            ' A result over 10 characters becomes asterisks, which keeps the column width fixed.
            If Len(Wstr) > 10 Then Wstr = New String("*"c, 10)
            Lin(0) = Lin(0) & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & New String(" "c, 12)
            Prt.PutLine(Lin(0) & "3    ", Keys)
        Next I
        For I = 0 To 99
            If I <= 19 Then Sums(I, 1) += Sums(I, 0) : Kk(I, 1) += Sums(I, 0)
            ' All 100 EpiAx amounts are also added into row 19.
            Sums(19, 1) += EpiAx(I) : Kk(19, 1) += EpiAx(I)
            If I <= 19 Then Sums(I, 0) = 0
            ' Clearing these arrays means the next block starts empty.
            Epi(I, 0) = "" : Epi(I, 1) = "" : EpiAx(I) = 0
        Next I
    End Sub
End Module
