' Lays out the printed pages of a periodic declaration for a construction project:
' PrtFrstPg_OikApd writes the opening page's header block and totals, PrtLastPg_OikApd writes the
' closing page's statement and signature area, and PrtPage_OikApd writes the page counter. Each
' output line is text padded to 80 columns plus a short suffix passed to Lbprint.PutLine. PageNo
' is passed ByRef and shared across calls so numbering runs on, and the recordset cursor is read
' at its current row. Lin and Wstr are module-scope scratch strings reused by every procedure.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module LbOik

    Private Sub PrtFrstPg_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As Recordset, ByVal Etos As Short, ByVal Month As Byte, ByVal Sums() As Integer, ByRef PageNo As Short, ByVal PageTot As Short, ByVal Eidos As Short)

        ' The page counter must come first because PrtPage_OikApd increments PageNo, so the first
        ' call prints page 1 with the title.
        PrtPage_OikApd(Prt, PageNo, PageTot)
        PrtCommon1_OikApd(Prt, RstRslt, Eidos)

        ' A non-empty field 29 selects fields 35 and 36 for the two identifiers; otherwise they
        ' come from the sixth- and seventh-last fields, so the column layout must keep those
        ' positions.
        If Trim(CStr(RstRslt.Fields(29).Value)) <> "" Then
            Lin = "Α.Μ.Ε.:" & RstRslt.Fields(35).Value & "                  " & "ΔΙΕΥΘΥΝΣΗ"
        Else
            ' Mid takes up to 10 characters starting at character 5 of that field.
            Lin = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 10) & "                  " & "ΔΙΕΥΘΥΝΣΗ"
        End If
        ' Every label is padded to exactly 80 columns before the suffix, so Lin must not exceed 80
        ' characters or New String gets a negative count.
        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        ' The second argument repeats fields 0, 0 and 2 left-aligned in widths 47, 10 and 10; the
        ' same argument is sent with each of the four header lines.
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(2).Value)))

        Lin = "Α.Μ.Ο.Ε.:" & RstRslt.Fields(23).Value
        ' Column 21 is where the second item starts; a label longer than 21 characters would make
        ' the pad count negative.
        Lin = Lin & New String(CChar(" "), 21 - Len(Lin)) & Trim(CStr(RstRslt.Fields(26).Value))
        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(2).Value)))

        If Trim(CStr(RstRslt.Fields(29).Value)) <> "" Then
            Lin = "Α.Φ.Μ.:" & VB.Left(RstRslt.Fields(36).Value, 13)
        Else
            Lin = "Α.Φ.Μ.:" & VB.Left(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 13)
        End If
        Lin = Lin & New String(CChar(" "), 21 - Len(Lin)) & Trim(CStr(RstRslt.Fields(28).Value)) & " " & Trim(CStr(RstRslt.Fields(27).Value))
        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(2).Value)))

        Lin = New String(CChar(" "), 21) & "ΜΗΝΑΣ/ΕΤΟΣ:" & CStr(Month) & "/" & CStr(Etos)
        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(CChar(" "), 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(RstRslt.Fields(2).Value)))

        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")

        'Σύνολα ΑΠΔ
        Lin = New String(CChar(" "), 32)
        Lin = Lin & "ΣΥΝΟΛΑ ΑΠΔ"
        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "ΑΠΟΔΟΧΩΝ: "
        ' Sums holds whole hundredths, so Sums(1) = 123456789 formats as "1,234,567.89" (12
        ' characters), right-aligned in 14.
        Wstr = Format(Sums(1) / 100, "###,###,##0.00")
        ' A formatted amount wider than 14 characters is replaced by 14 asterisks so the columns
        ' after it keep their places.
        If Len(Wstr) > 14 Then Wstr = New String(CChar("*"), 14)
        Wstr = New String(CChar(" "), 14 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr

        ' Sums(0) is a plain count, right-aligned in 14 columns without thousands separators or an
        ' overflow check.
        Lin = Lin & "ΗΜ.ΑΠΑΣΧΟΛΗΣΗΣ: " & New String(CChar(" "), 14 - Len(CStr(Sums(0)))) & CStr(Sums(0))

        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
        Lin = "ΕΙΣΦΟΡΩΝ: "
        Wstr = Format(Sums(2) / 100, "###,###,##0.00")
        If Len(Wstr) > 14 Then Wstr = New String(CChar("*"), 14)
        Wstr = New String(CChar(" "), 14 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr

        Lin = Lin & New String(CChar(" "), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")
    End Sub

    Private Sub PrtLastPg_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As Recordset, ByRef OneCnt As Byte, ByVal Etos As Short, ByVal Month As Byte, ByRef PageNo As Short, ByVal PageTot As Short)

        ' Steps the cursor back onto the last row already processed so PrtCommon2_OikApd reads it;
        ' at EOF that row is the last one.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        ' Only when OneCnt is 1 is an extra blank line emitted, carrying the "0#   " suffix
        ' instead of "0    ".
        If OneCnt = 1 Then Prt.PutLine(New String(CChar(" "), 80) & "0#   ", "")
        PrtCommon2_OikApd(Prt, RstRslt, Etos, Month, PageNo, PageTot)

        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")

        Prt.PutLine("ΔΙΑΚΟΠΗ ΟΙΚΟΔΟΜΙΚΩΝ ΕΡΓΑΣΙΩΝ (Συμπληρώνεται μόνο όταν ο τύπος δήλωσης είναι 02: " & "0    ", "")
        Prt.PutLine("Εκτακτη)                                                                        " & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine("Δηλώνω υπεύθυνα και με γνωση των συνεπειών του Ν.1599/86 ότι από   /  /         " & "0    ", "")
        Prt.PutLine("διακόπησαν οι οικοδομικές εργασίες του προαναφερόμενου εργου και οτι σε         " & "0    ", "")
        Prt.PutLine("περίπτωση επανέναρξης αυτή θα γνωστοποιηθεί στο ΙΚΑ με υποβολή Αναλυτικής       " & "0    ", "")
        Prt.PutLine("Περιοδικής Δήλωσης                                                              " & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine("ΗΜΕΡΟΜΗΝΙΑ                                              ΗΜΕΡΟΜΗΝΙΑ              " & "0    ", "")
        Prt.PutLine("ΥΠΟΒΟΛΗΣ ΑΠΔ                                            ΠΑΡΑΛΑΒΗΣ ΑΠΔ           " & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine("      O ΔΗΛΩΝ                                             Ο ΠΑΡΑΛΑΒΩΝ           " & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        ' The closing line also carries the "0#   " suffix.
        Prt.PutLine("(Σφραγίδα-Υπογραφή)                                    (Σφραγίδα-Υπογραφή)      " & "0#   ", "")

        ' Moves forward again so the caller's cursor returns to where it was, including back to
        ' EOF after MoveLast.
        If Not RstRslt.EOF Then RstRslt.MoveNext()

    End Sub

    Private Sub PrtPage_OikApd(ByVal Prt As Lbprint, ByRef PageNo As Short, ByVal PageTot As Short)

        ' Incremented before printing, so the caller's PageNo ends up holding the page just
        ' printed.
        PageNo = PageNo + 1
        If PageNo = 1 Then
            ' Page and total are right-aligned in 5 columns, e.g. PageNo 7 becomes "    7"; this
            ' suffix is "0" followed by five spaces.
            Prt.PutLine("      ΑΝΑΛΥΤΙΚΗ ΠΕΡΙΟΔΙΚΗ ΔΗΛΩΣΗ ΟΙΚΟΔΟΜΟΤΕΧΝΙΚΟΥ ΕΡΓΟΥ   " & "Σελίδα " & New String(CChar(" "), 5 - Len(CStr(PageNo))) & CStr(PageNo) & " από " & New String(CChar(" "), 5 - Len(CStr(PageTot))) & CStr(PageTot) & "0     ", "")
            Prt.PutLine(New String(CChar(" "), 80) & "0    ", "")
        Else
            ' Later pages print only the counter, starting at column 58, with no title or blank
            ' line.
            Prt.PutLine(New String(CChar(" "), 58) & "Σελίδα " & New String(CChar(" "), 5 - Len(CStr(PageNo))) & CStr(PageNo) & " από " & New String(CChar(" "), 5 - Len(CStr(PageTot))) & CStr(PageTot) & "0     ", "")
        End If

    End Sub

End Module
