' Builds fixed-width 170-character result lines for a report, accumulates the amounts they carry,
' and writes each line to file number 1 through PrintLine. SumOne_Analyt2011 adds one Kinrec into
' the Esums array (indexes 0 to 7) and ApalFor. FixTotal_Analyt2011 then derives Esums(3),
' Esums(4) and Esums(5), folds the group into Tsums and, when OristSel is 3, into OrSum. The Wrt
' methods format the result. Methods taking RstRslt step back one row to read the group's key
' fields and step forward again before returning, so the caller's cursor position is kept.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp
    '----------------------------------------------------------------------------------
    Private Sub WrtErg_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer, ByRef ApodTyp As String, ByRef Esums() As Integer)
        '----------------------------------------------------------------------------------
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' Header fields are read by position counted from the end of the row, so the layout
        ' depends on column order, not names. Each value is cut to its width with Mid and
        ' right-padded with spaces; for example, "AB" in a 9-wide field becomes "AB" followed by 7
        ' spaces.
        Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 3)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 10) & New String(" ", 10 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 10)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 16) & New String(" ", 16 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 16)))
        ' These two fields are padded to 5 but not cut, so a value longer than 5 characters makes
        ' the New String count negative and raises an error.
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & ApodTyp
        ' Each amount is formatted without separators and left-padded with zeros to a fixed width.
        ' For example, 4250 becomes "0000004250" and -42 becomes "0000000-42". A value wider than
        ' its field makes the padding count negative and raises an error.
        Wstr = Format(Esums(1), "#########0") : Wstr = New String("0", 10 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        Wstr = Format(Esums(3), "#######0") : Wstr = New String("0", 8 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        Wstr = Format(Esums(4), "######0") : Wstr = New String("0", 7 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        Wstr = Format(Esums(2), "########0") : Wstr = New String("0", 9 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        ' The net column is Esums(1) minus Esums(2); once FixTotal_Analyt2011 has run, Esums(2)
        ' already includes Esums(3) and Esums(4).
        Wstr = Format(Esums(1) - Esums(2), "#########0") : Wstr = New String("0", 10 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        Wstr = Format(Esums(6) + Esums(7), "########0") : Wstr = New String("0", 9 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr
        ' Among these methods only FixTotal_Analyt2011 sets Esums(5), and with DoZero true it
        ' clears Esums. It therefore has to run first with DoZero false for this column to hold
        ' the group's values.
        Wstr = Format(Esums(5) + Esums(7), "########0") : Wstr = New String("0", 9 - Len(Wstr)) & Wstr : Lin(0) = Lin(0) & Wstr & New String(" ", 6)
        Wstr = Format(Esums(0), "##0") : Wstr = New String("0", 3 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 16)
        ' With a two-character type code the fields total 166 characters, so four spaces are
        ' appended.
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        '-------------------------------------------------
        ApalFor = 0 : For I = 0 To 7 : Esums(I) = 0 : Next
        RstRslt.MoveNext()
    End Sub
    '----------------------------------------------------------------------------------
    Private Sub WrtRstErg_Analyt2011(ByRef RstErg As ADODB.Recordset, ByRef ApodTyp As String, ByRef Esums() As Integer)
        '----------------------------------------------------------------------------------
        Lin(0) = "3" & Mid(RstErg.Fields(8).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstErg.Fields(8).Value, 1, 9))) & " "
        ' Same column layout as WrtErg_Analyt2011, but the header comes from fixed positions 8, 1,
        ' 2, 3, 6, 4, 5, 7 of RstErg. This method neither moves the cursor nor clears Esums.
        Lin(0) = Lin(0) & Mid(RstErg.Fields(1).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstErg.Fields(1).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(2).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstErg.Fields(2).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(3).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstErg.Fields(3).Value, 1, 3)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(6).Value, 1, 10) & New String(" ", 10 - Len(Mid(RstErg.Fields(6).Value, 1, 10)))
        Lin(0) = Lin(0) & Mid(RstErg.Fields(4).Value, 1, 16) & New String(" ", 16 - Len(Mid(RstErg.Fields(4).Value, 1, 16)))
        Lin(0) = Lin(0) & RstErg.Fields(5).Value & New String(" ", 5 - Len(RstErg.Fields(5).Value))
        Lin(0) = Lin(0) & RstErg.Fields(7).Value & New String(" ", 5 - Len(RstErg.Fields(7).Value)) & ApodTyp
        Wstr = Format(Esums(1), "#########0") : Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        ' The 24 zeros fill the 8, 7 and 9 digit columns of Esums(3), Esums(4) and Esums(2). The
        ' second copy of Esums(1) sits in the net column, which equals Esums(1) when Esums(2) is
        ' zero.
        Lin(0) = Lin(0) & Wstr & New String("0", 24) & Wstr
        ' The 18 zeros fill the two 9-digit columns, and the 19 zeros cover the 3-digit day count
        ' plus the trailing 16 zeros.
        Lin(0) = Lin(0) & New String("0", 18) & New String(" ", 6) & New String("0", 19)
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        '-------------------------------------------------
    End Sub
    '----------------------------------------------------------------------------------
    Private Sub WrtApalForErg_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer)
        ' ------------------------------------------------------------------------------------------------
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' Same layout as WrtErg_Analyt2011, with the fixed type code "16" and ApalFor as the only
        ' amount; ApalFor is not cleared here.
        Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, 1, 9))) & " "
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 18)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 9)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 3)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 10) & New String(" ", 10 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 10)))
        Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 16) & New String(" ", 16 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 16)))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 4).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 4).Value))
        Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & New String(" ", 5 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & "16"
        Wstr = Format(ApalFor, "#########0") : Wstr = New String("0", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & Wstr & New String("0", 24) & Wstr
        Lin(0) = Lin(0) & New String("0", 18) & New String(" ", 6) & New String("0", 19)
        Lin(0) = Lin(0) & New String(" ", 170 - Len(Lin(0)))
        PrintLine(1, Lin(0))
        '------------------------------------------------------------------------------
        RstRslt.MoveNext()
    End Sub
    '-------------------------------------------------------------------------------------------------------
    Private Sub SumOne_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef ApalFor As Integer, ByRef Prtkin As Lbprog.Kinrec, ByRef Esums() As Integer, ByVal Dosum As Boolean)
        ' Days count only when Kapod is 0 or 6.
        If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Esums(0) = Esums(0) + Prtkin.Kdays
        Esums(1) = Esums(1) + Prtkin.Sapod
        ' Within the first five entries, an amount whose KepFmy flag is 0 moves out of Esums(1)
        ' into ApalFor. For example, Sapod 1000 with KepidAxia(0)=200 and KepFmy(0)=0 adds 800 to
        ' Esums(1) and 200 to ApalFor.
        For I = 0 To 11
            If I <= 4 Then
                If Prtkin.KepFmy(I) = 0 Then
                    Esums(1) = Esums(1) - Prtkin.KepidAxia(I)
                    ApalFor = ApalFor + Prtkin.KepidAxia(I)
                End If ' קיזוז מחוץ למעסיק  חייב להיות
            End If
            ' Every entry whose KtamEpag is not 1 adds both halves of KergazAx.
            If Prtkin.KtamEpag(I) <> 1 Then Esums(2) = Esums(2) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) ' 550 ביטוח בריאות
        Next
        ' Deductions are applied once per record, after the loop; Kmee is deducted only when
        ' Itsmede is 1.
        Esums(2) = Esums(2) - Prtkin.Keee - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)
        Esums(3) = Esums(3) + Prtkin.KergazXart
        Esums(4) = Esums(4) + Prtkin.KergazOga
        Esums(6) = Esums(6) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
        Esums(7) = Esums(7) + Prtkin.KeisfAll
        ' OrDim row J is Fields(3) minus one, so a value of 1 goes to row 0; a value of 0 or
        ' beyond the array bound raises an index error.
        If Dosum And OristSel = 3 Then
            J = RstRslt.Fields(3).Value - 1
            OrDim(J, 0) = OrDim(J, 0) + Prtkin.Sapod
            For I = 0 To 4
                ' Applies the same KepFmy rule as above, so OrDim(J, 0) gets the same net amount
                ' this record adds to Esums(1).
                If Prtkin.KepFmy(I) = 0 Then OrDim(J, 0) = OrDim(J, 0) - Prtkin.KepidAxia(I)
            Next
            OrDim(J, 1) = OrDim(J, 1) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
            OrDim(J, 2) = OrDim(J, 2) + Prtkin.KergazXart
            OrDim(J, 3) = OrDim(J, 3) + Prtkin.KergazOga
            OrDim(J, 4) = OrDim(J, 4) + Prtkin.KeisfAll
        End If
    End Sub
    '-------------------------------------------------------------------------------------------------------
    Private Sub FixTotal_Analyt2011(ByRef RstRslt As ADODB.Recordset, ByRef Esums() As Integer, ByRef Tsums() As Integer, ByVal Dosum As Boolean,
                                    ByVal DoZero As Boolean, ByRef ErgType As Byte, ByRef ApalFor As Integer, ByRef XarPos() As Integer, ByRef PosEkp As Integer)
        ' ------------------------------------------------------------------------------------------------
        If RstRslt.EOF Then RstRslt.MoveLast() Else RstRslt.MovePrevious()
        ' When this field is 1, the accumulated Esums(3) and Esums(4) are replaced by rates on
        ' Esums(1), with XarPos(0) in units of 1/10000. For example, Esums(1)=100000 and
        ' XarPos(0)=350 give Esums(3)=3500 and Esums(4)=700.
        If RstRslt.Fields(RstRslt.Fields.Count - 9).Value = 1 Then
            Esums(3) = RoundNum(Esums(1) * (XarPos(0) / 10000.0), 0)
            Esums(4) = RoundNum(Esums(3) / 5.0, 0)
        End If
        ' PosEkp is in hundredths of a percent, and Esums(6) is grossed up by it. For example,
        ' PosEkp=1000 divides by 0.9, so Esums(6)=9000 gives Esums(5)=10000.
        Esums(5) = RoundNum(Esums(6) * (100.0 / (100.0 - (PosEkp / 100.0))), 0)
        If Dosum And OristSel = 3 Then
            ' A value of 1 in this field selects row 0, anything else row 1; column 0 counts the
            ' groups.
            If RstRslt.Fields(RstRslt.Fields.Count - 20).Value = 1 Then ErgType = 0 Else ErgType = 1
            OrSum(ErgType, 0) = OrSum(ErgType, 0) + 1
            OrSum(ErgType, 1) = OrSum(ErgType, 1) + Esums(1)
            ' OrSum column 2 takes Esums(2) before Esums(3) and Esums(4) are added to it below, so
            ' it excludes them.
            OrSum(ErgType, 2) = OrSum(ErgType, 2) + Esums(2)
            OrSum(ErgType, 3) = OrSum(ErgType, 3) + Esums(5)
            OrSum(ErgType, 4) = OrSum(ErgType, 4) + Esums(6)
            OrSum(ErgType, 5) = OrSum(ErgType, 5) + Esums(3)
            OrSum(ErgType, 6) = OrSum(ErgType, 6) + Esums(4)
            OrSum(ErgType, 7) = OrSum(ErgType, 7) + Esums(7)
        End If
        ' After this step Esums(2) includes Esums(3) and Esums(4), and both Tsums and the printed
        ' net column see that total.
        Esums(2) = Esums(2) + Esums(3) + Esums(4)
        For I = 0 To 7
            Tsums(I) = Tsums(I) + Esums(I)
            ' With DoZero, each Esums entry is cleared after being added to Tsums. ApalFor is
            ' reset on every pass, which has the same effect as clearing it once.
            If DoZero Then
                Esums(I) = 0
                ApalFor = 0
            End If
        Next
        ' Undoes the step back at the top, so the caller's cursor is where it was.
        RstRslt.MoveNext()
    End Sub
    '-------------------------------------------------------------------------------------------------------
End Module
