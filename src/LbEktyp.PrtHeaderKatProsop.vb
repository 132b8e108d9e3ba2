' Prints the page header of a staff table report from the current record of RstRslt1: a centred
' title, employer and representative details side by side, and the headings of the employee
' columns. When the record's field 0 or field 40 changes, it also restarts the caller's counters
' Aa and Genos. It leaves LinNo at the number of print lines used.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp
    Private Sub PrtHeader_KatProsop(ByRef Prt As Lbprint, ByRef LinNo As Byte, ByRef RstRslt1 As ADODB.Recordset, ByRef Genos() As Short, ByRef OneFnd As Boolean, ByRef Oypo As String, ByRef Ocomp As String, ByRef Aa As Short)
        OneFnd = True
        ' Ocomp and Oypo hold fields 0 and 40 from the previous call, so the counters restart
        ' whenever either value changes and count within one pair only.
        If Ocomp <> Trim(RstRslt1.Fields(0).Value) Or Oypo <> Trim(RstRslt1.Fields(40).Value) Then
            Aa = 0
            Genos(0) = 0
            Genos(1) = 0
        End If
        Ocomp = Trim(RstRslt1.Fields(0).Value)
        Oypo = Trim(RstRslt1.Fields(40).Value)
        ' Every line is padded to 196 characters and ends with a five-character trailer. The title
        ' is centred because 77 spaces + 41 characters of text + 78 spaces = 196.
        Prt.PutLine(New String(" ", 77) & "ΠΙΝΑΚΑΣ ΠΡΟΣΩΠΙΚΟΥ (άρθρο 16 Ν.2874/2000)" & New String(" ", 78) & "0    ", "")
        Lin(0) = "Στοιχεία Επιχείρησης" & New String(" ", 84) & "Στοιχεία Υπεύθυνου Εργοδότη ή Νομίμου Εκπροσώπου"
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        ' These fields are read by offset from the end of the field list, so the query must keep
        ' its trailing columns in this order whatever comes before them.
        Lin(0) = "Επωνυμία:" & RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value
        ' The right column starts at character 104. For example, "Είδος:" plus a two-letter value
        ' is 8 characters and gets 96 spaces. Left text longer than 104, or a line longer than
        ' 196, makes New String throw for a negative count.
        Lin(0) = Lin(0) & New String(" ", 104 - VB.Len(Lin(0))) & "Ονομ/νυμο:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value)
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        Lin(0) = "Είδος:" & RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value
        Lin(0) = Lin(0) & New String(" ", 104 - VB.Len(Lin(0))) & "Πατρώνυμο:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value)
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        Lin(0) = "Δ/νση:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value)
        Lin(0) = Lin(0) & New String(" ", 104 - VB.Len(Lin(0))) & "Δ/νση Κατ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value)
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        Lin(0) = "Α.Φ.Μ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) & " " & "Δ.Ο.Υ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value)
        Lin(0) = Lin(0) & New String(" ", 104 - VB.Len(Lin(0))) & "Α.Φ.Μ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value) & " " & "Δ.Ο.Υ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value)
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        Lin(0) = "Τηλεφ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value)
        Lin(0) = Lin(0) & New String(" ", 104 - VB.Len(Lin(0))) & "Τηλεφ.:" & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value)
        Prt.PutLine(Lin(0) & New String(" ", 196 - VB.Len(Lin(0))) & "0    ", "")
        Prt.PutLine(New String(" ", 196) & "0    ", "")

        ' Only this line and the last heading line end in "0^", and they are the two double-height
        ' lines. 82 + 32 + 82 = 196 centres this title.
        Prt.PutLine(New String(" ", 82) & "ΣΤΟΙΧΕΙΑ ΑΠΑΣΧΟΛΟΥΜΕΝΩΝ ΜΙΣΘΩΤΏΝ" & New String(" ", 82) & "0^   ", "")
        Prt.PutLine("                                   Ονομα                Ημερ/νια                         Ημ.Προσλ.                                                                                                               0    ", "")
        Prt.PutLine("A/A Επώνυμο                        Πατέρα     Α.Φ.Μ.    Γέννησης Οικ. Αρ. Ειδικότητα     Ημ.Τροπ. Προυπ. Ημ/νία     Αρ.Μητρ.  A.M.K.A.    Α/Α Βιβλ.  Α/Α Αδείας           Ωρες         Αποδοχές Ωράριο   0    ", "")
        Prt.PutLine("    Ονομα                          Μητέρας    Ιδιότητα  Φύλο     Κατ. Τεκ.               Αποδοχών Ετ.Μην.αν.ΟΕΑΔ    ΙΚΑ                   Ανηλίκου   Αλλοδαπού            Διαλ/τος                       0^   ", "")
        ' Twelve lines are printed above: the title, six detail lines, one blank, the section
        ' title and three heading lines. The section title and last heading line are double
        ' height, so they use fourteen lines.
        LinNo = 14
    End Sub
End Module
