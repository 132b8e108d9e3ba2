' Writes the first and last pages of a fixed-width printed certificate through Lbprint.PutLine,
' one text row per call. Every row is an 80-character body followed by a five-character marker;
' the second argument is either empty or built from the first one or two recordset fields. The
' first-page routine reads the employer and insured-person details from the current record by
' offsets counted back from the last field, so the trailing column order of the query must match.
' It then calls InitLines_BebEisf to reset the caller's label array for the rows printed after it.
Imports ADODB
Partial Module LbEktyp
    ''' <summary>
    ''' Each value row starts with a 21-character label so values line up at column 22. Padding with
    ''' New String(" ", 80 - Len(Lin)) needs every row to stay within 80 characters, because a
    ''' negative count makes New String throw.
    ''' </summary>
    Private Sub PrtFrstPg_BebEisf(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Lin As String, ByRef Lins() As String)

        Prt.PutLine(New String(" ", 31) & "ΒΕΒΑΙΩΣΗ ΕΡΓΟΔΟΤΗ" & New String(" ", 32) & "0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' When the field ten from the end is blank or equals ΑΤΟΜΙΚΗ, the name is joined from the
        ' fields sixteen and fifteen from the end. Otherwise the single field seventeen from the
        ' end is used.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) = "" Or _
        Trim(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 16).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 15).Value
        Else
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 17).Value
        End If

        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        ' The same test decides whether this second name row carries the field fourteen from the
        ' end; in the other case it prints as 80 spaces.
        Lin = ""
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) = "" Or _
        Trim(RstRslt.Fields(RstRslt.Fields.Count - 10).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin = "                     " & RstRslt.Fields(RstRslt.Fields.Count - 14).Value
        End If

        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)
        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' Mid takes characters 5 to 14 of the registration field, so for "ABCD1234567890" it
        ' prints "1234567890".
        Lin = "ΑΡΙΘΜΟΣ ΜΗΤΡΩΟΥ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 5, 10) & "            Α.Φ.Μ. " & RstRslt.Fields(RstRslt.Fields.Count - 13).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        Prt.PutLine(New String(" ", 21) & "ΑΡΜΟΔΙΟ ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ ΕΛΕΓΧΟΥ" & New String(" ", 27) & "0    ", RstRslt.Fields(0).Value)

        ' Right keeps only the last three characters, and the next line pads back to column 22
        ' before the second label.
        Lin = "ΚΩΔΙΚΟΣ " & Microsoft.VisualBasic.Right(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 3)
        Lin = Lin & New String(" ", 21 - Len(Lin)) & "ΟΝΟΜΑΣΙΑ " & RstRslt.Fields(RstRslt.Fields.Count - 9).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine("Βεβαιώνουμε οτι:" & New String(" ", 64) & "0    ", "")
        Prt.PutLine("Ο/Η Ασφαλισμένος/η με τα κάτωθι ατομικά και ασφαλιστικά στοιχεία απασχολήθηκε   0    ", "")
        ' Left-pads to four digits with zeros, so "7" becomes "0007". This copy is not trimmed,
        ' unlike the same field on the row below, so surrounding spaces count toward the four.
        Wstr = New String("0", 4 - Len(RstRslt.Fields(RstRslt.Fields.Count - 18).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 18).Value
        Prt.PutLine("στην επιχείρηση μας και συγκεκριμένα στην Εδρα/στο Παράρτημα με Α/Α " & Wstr & "        0    ", "")
        Prt.PutLine("κατά τις μισθολογικές περιόδους που ακολουθούν.                                 0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        Lin = "ΑΡ.ΠΑΡΑΡΤ./ΚΑΔ:      "
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 18).Value)
        ' Both parts are zero-padded to four characters, giving "0007/0123" for inputs "7" and
        ' "123".
        Lin = Lin & New String("0", 4 - Len(Wstr)) & Wstr & "/"
        Wstr = Trim(RstRslt.Fields(RstRslt.Fields.Count - 23).Value)
        Lin = Lin & New String("0", 4 - Len(Wstr)) & Wstr
        Lin = Lin & New String(" ", 80 - Len(Lin))
        ' The right-hand text is field 0 padded to 47 characters, then field 0 again and field 1,
        ' each padded to 10. That makes 67 characters and requires both fields to be at most 10
        ' characters long. The same text is repeated for each insured-person row below.
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))


        Lin = "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
        ' Only the first nine characters are kept, trimmed, then zero-padded back to nine, so
        ' "12345" becomes "000012345".
        Wstr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 9))
        Lin = Lin & New String("0", 9 - Len(Wstr)) & Wstr
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))


        Lin = "Α.Μ.Κ.Α:             "
        ' Zero-padded to 11 characters without trimming, so a longer value would make the count
        ' negative.
        Wstr = RstRslt.Fields(RstRslt.Fields.Count - 7).Value
        Lin = Lin & New String("0", 11 - Len(Wstr)) & Wstr
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))


        Lin = "ΕΠΩΝΥΜΟ:             " & RstRslt.Fields(RstRslt.Fields.Count - 6).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        Lin = "ΟΝΟΜΑ:               " & RstRslt.Fields(RstRslt.Fields.Count - 5).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        Lin = "ONOMA ΠΑΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 4).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        Lin = "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        ' The birth date is read as an eight-character string split into characters 1–2, 3–4 and
        ' 5–8. For example, "01021980" prints as "01/02/1980".
        Lin = "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 1, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 3, 2) & "/" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 5, 4)
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        Lin = "Α.Φ.Μ.:              " & RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))

        Prt.PutLine(New String(" ", 80) & "0    ", "")
        ' Resets the labels only after the header rows are written, so the rows that follow start
        ' from clean labels. The caller's array must reach index 16.
        InitLines_BebEisf(Lins)
    End Sub

    ''' <summary>
    ''' Prints the closing paragraphs, the remark and the signature row, reading nothing from the
    ''' recordset.
    ''' </summary>
    Private Sub PrtLastPg_BebEisf(ByRef Prt As Lbprint)
        Prt.PutLine("Η παραπάνω βεβαίωση χορηγείται για απόδειξη της ασφάλισης στις                  0    ", "")
        Prt.PutLine("προαναφερόμενες περιόδους.                                                      0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        Prt.PutLine("ΠΑΡΑΤΗΡΗΣΗ                                                                      0    ", "")
        Prt.PutLine("Τα αναγραφόμενα στην παρούσα βεβαίωση ασφαλιστικά στοιχεία λαμβάνονται υπ' οψιν 0    ", "")
        Prt.PutLine("μέχρι την επεξεργασία της Αναλυτικής Περιοδικής Δήλωσης των συγκεκριμένων       0    ", "")
        Prt.PutLine("μισθολογικών περιόδων και την υποβολή και εκδοση από το ΙΚΑ του αντιστοίχου     0    ", "")
        Prt.PutLine("αποσπάσματος Ατομικού Λογαριασμού Ασφάλισης                                     0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        Prt.PutLine("Σημείωση:Η παρούσα θα χρησιμοποιηθεί για κάθε νόμιμη χρήση                      0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' Sdate is formatted as day/month/year. This is the only row in the file whose marker is
        ' "0#   " instead of "0    ".
        Prt.PutLine("                                       " & Format(Sdate, "dd/MM/yyyy") & "     Υπογραφή-Σφραγίδα         0#   ", "")
    End Sub

    ''' <summary>
    ''' Overwrites entries 0 to 16 with 22-character labels and leaves any higher entries as they
    ''' were. Since the array is passed in, the caller sees the new values.
    ''' </summary>
    Private Sub InitLines_BebEisf(ByRef Lins() As String)
        Lins(0) = "ΠΛΗΡΕΣ ΩΡΑΡΙΟ:        "
        Lins(1) = "ΟΛΕΣ ΕΡΓΑΣΙΜΕΣ:       "
        Lins(2) = "ΚΥΡΙΑΚΕΣ:             "
        Lins(3) = "ΚΩΔΙΚΟΣ ΕΙΔΙΚΟΤΗΤΑΣ:  "
        Lins(4) = "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:    "
        Lins(5) = "ΠΑΚΕΤΟ ΚΑΛΥΨΗΣ:       "
        Lins(6) = "ΜΙΣΘΟΛ.ΠΕΡΙΟΔΟΣ:      "
        Lins(7) = "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ.:    "
        Lins(8) = "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:     "
        Lins(9) = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:       "
        Lins(10) = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:     "
        Lins(11) = "ΗΜΕΡΟΜΙΣΘΙΟ:          "
        Lins(12) = "ΑΠΟΔΟΧΕΣ:             "
        Lins(13) = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:   "
        Lins(14) = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:    "
        Lins(15) = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:   "
        Lins(16) = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:      "
    End Sub
End Module
