' Prints one two-column voucher for the wages, employer contributions, tax and other deductions of
' daily-paid staff held in Arth, for the row chosen by I. Amounts are held in hundredths. Items in
' the first amount column are added into Wlong(0), items in the second into Wlong(1), and both
' sums end the voucher as a totals line. When PerErg is set, the advance and payee lines are
' replaced by one line per worker. Those lines are built by walking RstRslt1 from bookmark
' RecNo(0) to RecNo(1) and handing each worker's sums in Werg to PrtErg_OikLogArth. I, J, Lin and
' Wstr are not declared in the procedure, so their values are shared with the rest of LbOik.
Imports ADODB
Partial Module LbOik

    Private Sub PrtOne_OikLogArth(ByVal Prt As Lbprint _
        , ByVal RstRslt1 As ADODB.Recordset _
        , ByRef PrtKin As Lbprog.Kinrec _
        , ByRef Arth As LogArth _
        , ByVal Oper As String _
        , ByVal RecNo() As Object _
        , ByRef Werg() As Object _
        , ByRef Wlong() As Object _
        , ByVal Oepon As String _
        , ByVal Ocomp As String _
        , ByVal Oproj As String _
        , ByVal Oerg As String _
        , ByVal PerErg As Boolean)

        ' The text is padded to 83 characters so the "1^   " marker always starts in the same
        ' column. Oepon and Oper must be at most 83 characters, since a negative count makes New
        ' String throw. The second argument, built the same way on every line up to the totals,
        ' likewise needs Ocomp and Oproj of at most 10 characters.
        Prt.PutLine(Oepon + New String(" "c, 83 - Len(Oepon)) + "1^   ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
        Prt.PutLine(Oper + New String(" "c, 83 - Len(Oper)) + "1^   ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
        ' Both sums start from zero, so they cover this voucher only; the caller reads the final
        ' sums through the same array.
        Wlong(0) = 0
        Wlong(1) = 0
        Select Case I
            Case 0
                Lin = Lbprog.FixApod(I)
            Case Else
                Lin = Lbprog.FixApod(I + 7)
        End Select
        ' The title is padded to 80 characters, so FixApod must return at most 80.
        Lin = Lin + New String(" "c, 80 - Len(Lin))
        Prt.PutLine(Lin + "1    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
        ' A zero amount tests as False, so empty items print no line. Amounts are in hundredths:
        ' 123456 formats as "1,234.56" and is right-aligned in 13 characters. A wider result, such
        ' as 10000000000 giving "100,000,000.00" (14 characters), prints as 13 asterisks but is
        ' still added in full to the sum. The 14 blanks after the amount keep it in the first
        ' column.
        If Arth.DhmAxia(I, 0) Then
            Lin = "Αμοιβές Ημ/σθιου Προσ/κού          " + Arth.DhmLogs(0) + " "
            Wstr = Format(Arth.DhmAxia(I, 0) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 0)
        End If

        If Arth.DhmAxia(I, 9) Then
            Lin = "Αμοιβές Ημ/σθιου Προσ/κού Εκτακτα  " + Arth.DhmLogs(10) + " "
            Wstr = Format(Arth.DhmAxia(I, 9) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 9)
        End If

        ' Overtime and sickness are printed only for I = 0, and they come from rows 2 and 3 of
        ' DhmAxia rather than from row I.
        If I = 0 Then
            If Arth.DhmAxia(2, 0) Then
                Lin = "Αμοιβές Ημ/σθιου Προσ/κού Υπερωρία " + Arth.DhmLogs(8) + " "
                Wstr = Format(Arth.DhmAxia(2, 0) / 100, "##,###,##0.00")
                If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
                Lin = Lin + Wstr + New String(" "c, 14)
                Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
                Wlong(0) += Arth.DhmAxia(2, 0)
            End If

            If Arth.DhmAxia(3, 0) Then
                Lin = "Αμοιβές Ημ/σθιου Προσ/κού Aσθένεια " + Arth.DhmLogs(9) + " "
                Wstr = Format(Arth.DhmAxia(3, 0) / 100, "##,###,##0.00")
                If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
                Lin = Lin + Wstr + New String(" "c, 14)
                Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
                Wlong(0) += Arth.DhmAxia(3, 0)
            End If
        End If

        If Arth.DhmAxia(I, 1) Then
            Lin = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου ΙΚΑ    " + Arth.DhmLogs(11) + " "
            Wstr = Format(Arth.DhmAxia(I, 1) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 1)
        End If

        If Arth.DhmAxia(I, 2) Then
            Lin = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου Επι/κα " + Arth.DhmLogs(12) + " "
            Wstr = Format(Arth.DhmAxia(I, 2) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 2)
        End If

        If Arth.DhmAxia(I, 3) Then
            Lin = "Εργοδ.Εισ.Ημ/σθιου Προσ/κου Λοιπών " + Arth.DhmLogs(13) + " "
            Wstr = Format(Arth.DhmAxia(I, 3) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 3)
        End If

        If Arth.DhmAxia(I, 4) Then
            Lin = "Εργ.Εισ.Ημ/σθιου Προσ/κου Χαρ/ΟΓΑ  " + Arth.DhmLogs(14) + " "
            Wstr = Format(Arth.DhmAxia(I, 4) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + Wstr + New String(" "c, 14)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(0) += Arth.DhmAxia(I, 4)
        End If

        ' Scans all 41 rows of DtamAxia in column I. Each nonzero cell gives a line with 14 blanks
        ' before the amount, placing it in the second column, and is added into Wlong(1).
        For J = 0 To 40
            If Arth.DtamAxia(J, I) Then
                ' The description is cut to 34 characters and padded to 35, so at least one blank
                ' always separates it from the code DtamLogs(J, 0).
                Lin = Mid(Arth.DtamLogs(J, 2), 1, 34)
                Lin = Lin + New String(" "c, 35 - Len(Lin)) + Arth.DtamLogs(J, 0) + " "
                Wstr = Format(Arth.DtamAxia(J, I) / 100, "##,###,##0.00")
                If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
                Lin = Lin + New String(" "c, 14) + Wstr
                Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
                Wlong(1) += Arth.DtamAxia(J, I)
            End If
        Next J

        ' Tax and stamp/OGA use the same second-column layout; column 6 is printed before column
        ' 5.
        If Arth.DhmAxia(I, 6) Then
            Lin = "Φόρος Ημ/σθιου Προσωπικού          " + Arth.DhmLogs(16) + " "
            Wstr = Format(Arth.DhmAxia(I, 6) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + New String(" "c, 14) + Wstr
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(1) += Arth.DhmAxia(I, 6)
        End If

        If Arth.DhmAxia(I, 5) Then
            Lin = "Χαρτ./ΟΓΑ Ημ/σθιου Προσωπικού      " + Arth.DhmLogs(15) + " "
            Wstr = Format(Arth.DhmAxia(I, 5) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + New String(" "c, 14) + Wstr
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(1) += Arth.DhmAxia(I, 5)
        End If

        If Arth.DhmAxia(I, 10) Then
            ' This item has no DhmLogs entry, so 16 blanks are printed in its place, and 4 more
            ' blanks follow its amount.
            Lin = "Εισφορά Αλληλεγγύης Ημ/σθ.Προσ.    " + New String(" "c, 16) + " "
            Wstr = Format(Arth.DhmAxia(I, 10) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
            Lin = Lin + New String(" "c, 14) + Wstr + New String(" "c, 4)
            Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
            Wlong(1) += Arth.DhmAxia(I, 10)
        End If

        ' Without PerErg, advances and payees come directly from columns 7 and 8 of row I; with
        ' it, they are summed per worker from the recordset below.
        If Not PerErg Then
            If Arth.DhmAxia(I, 7) Then
                Lin = "Προκαταβολές Ημ/σθιου Προσωπικού   " + Arth.DhmLogs(17) + " "
                Wstr = Format(Arth.DhmAxia(I, 7) / 100, "##,###,##0.00")
                If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
                Lin = Lin + New String(" "c, 14) + Wstr
                Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
                Wlong(1) += Arth.DhmAxia(I, 7)
            End If

            If Arth.DhmAxia(I, 8) Then
                Lin = "Δικαιούχοι Αμοιβών Ημ/σθιου Προσ.  " + Arth.DhmLogs(19) + " "
                Wstr = Format(Arth.DhmAxia(I, 8) / 100, "##,###,##0.00")
                If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
                Lin = Lin + New String(" "c, 14) + Wstr
                Prt.PutLine(Lin + "2    ", Ocomp + New String(" "c, 47 - Len(Ocomp)) + Ocomp + New String(" "c, 10 - Len(Ocomp)) + Oproj + New String(" "c, 10 - Len(Oproj)))
                Wlong(1) += Arth.DhmAxia(I, 8)
            End If
        Else
            'Ενημέρωση βοηθητικών
            'Εάν εποχικού προσωπικού τότε βρίσκει το σύνολο των εργασθέντων
            RstRslt1.Bookmark = RecNo(0)
            ' Each worker's sums restart at zero. The worker of the first record in the range sets
            ' Oerg, while Ocomp and Oproj keep the caller's values.
            Werg(0) = 0 : Werg(1) = 0
            Oerg = RstRslt1.Fields(3).Value
            Do
                ' The record belongs to the worker being summed: same company, project and worker.
                Dim SameKey As Boolean = (Ocomp = RstRslt1.Fields(0).Value) _
                    And (Oproj = RstRslt1.Fields(1).Value) _
                    And (Oerg = RstRslt1.Fields(3).Value)
                ' And binds tighter than Or, so this reads (code 0 with I = 0, or code 8 with I =
                ' 1) and the same key. VB's And and Or evaluate every operand, so all these fields
                ' are read even when the first test already fails.
                If (RstRslt1.Fields(6).Value = 0 And I = 0 _
                    Or RstRslt1.Fields(6).Value = 8 And I = 1) _
                    And SameKey Then
                    ' A matching record's seven key fields are copied into PrtKin, then the record
                    ' is loaded by LoadOikKin and summed by CalcKinSums. Its Splhr goes into
                    ' Werg(0) and its four Kprokat entries into Werg(1).
                    PrtKin.Ccode = RstRslt1.Fields(0).Value
                    PrtKin.Pcode = RstRslt1.Fields(1).Value
                    PrtKin.Jcode = RstRslt1.Fields(2).Value
                    PrtKin.Ecode = RstRslt1.Fields(3).Value
                    PrtKin.Ketos = RstRslt1.Fields(4).Value
                    PrtKin.Kmonth = RstRslt1.Fields(5).Value
                    PrtKin.Kapod = RstRslt1.Fields(6).Value
                    Lbprog.LoadOikKin(PrtKin, 0, False, True, False)
                    PrtKin.Koikodom = 1
                    Lbprog.CalcKinSums(PrtKin)
                    Werg(0) += PrtKin.Splhr
                    Werg(1) = Werg(1) + PrtKin.Kprokat(0) + PrtKin.Kprokat(1) + PrtKin.Kprokat(2) + PrtKin.Kprokat(3)
                Else
                    ' A worker is printed only when the combined sum is nonzero. The keys then
                    ' take the current record's values, and MovePrevious makes the MoveNext below
                    ' return to this record, so it is counted for the next worker instead of being
                    ' skipped.
                    If Werg(0) + Werg(1) <> 0 Then
                        PrtErg_OikLogArth(Prt, RstRslt1, Werg, Wlong, Ocomp, Oproj, Oerg)
                        If Not RstRslt1.EOF Then
                            Ocomp = RstRslt1.Fields(0).Value
                            Oproj = RstRslt1.Fields(1).Value
                            Oerg = RstRslt1.Fields(3).Value
                        End If
                        Werg(0) = 0 : Werg(1) = 0
                        RstRslt1.MovePrevious()
                    ElseIf Not SameKey Then
                        ' With nothing summed yet, a record of another company, project or worker
                        ' only resets the keys. MovePrevious again makes the same record be read
                        ' once more under the new key.
                        Ocomp = RstRslt1.Fields(0).Value
                        Oproj = RstRslt1.Fields(1).Value
                        Oerg = RstRslt1.Fields(3).Value
                        RstRslt1.MovePrevious()
                    End If
                End If
                RstRslt1.MoveNext()
                ' The walk ends at end of file, or once the bookmark passes RecNo(1), the last
                ' record of the range; this treats bookmarks as ordered numbers.
                If RstRslt1.EOF Then Exit Do
                If RstRslt1.Bookmark > RecNo(1) Then Exit Do
            Loop
            ' The last worker of the range meets no key change inside the loop, so its sums are
            ' printed here.
            If Werg(0) + Werg(1) <> 0 Then
                PrtErg_OikLogArth( _
                    Prt _
                    , RstRslt1 _
                    , Werg _
                    , Wlong _
                    , Ocomp _
                    , Oproj _
                    , Oerg _
                    )
            End If
        End If
        ' A blank 80-character line with an empty second argument separates the items from the
        ' totals.
        Prt.PutLine(New String(" "c, 80) + "1^   ", "")
        ' The label is padded to 52 characters. Both sums are then formatted like the item
        ' amounts, with one blank between them, so an overflowing total also shows as asterisks.
        Lin = "Σύνολα:" + New String(" "c, 45)
        Wstr = Format(Wlong(0) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
        Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
        Lin = Lin + Wstr + " "
        Wstr = Format(Wlong(1) / 100, "##,###,##0.00")
        If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
        Wstr = New String(" "c, 13 - Len(Wstr)) + Wstr
        Lin = Lin + Wstr
        Prt.PutLine(Lin + "2#   ", "")

    End Sub

End Module
