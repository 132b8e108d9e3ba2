' Prints a fixed-width, 80-column statement of earnings and contributions through Prt.PutLine,
' ending every line with a five-character code, either "0    " or "0#   ". PrtFirst_PrtNewEDOEAP
' writes the opening block: employer identity taken from the recordset's trailing fields, then the
' month's totals. PrtSyn_PrtNewEDOEAP writes one block of figures for earnings-type index K.
' PrtLast_PrtNewEDOEAP writes the signature footer, resets OneCnt and ComFnd, and restores the
' recordset position. Every line is assembled in the shared Lin and Wstr buffers, so each line
' overwrites the previous one. PrtLast_PrtNewEDOEAP expects the cursor to sit one past the group's
' last record, or at EOF.
Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

    'RstRslt: Π.χ., "SELECT * FROM Μικτές"
    'Prt: Object εκτύπωσης (BliPrint ή LPrint )
    'Prtkin: Τιμές παραμέτρων εκτύπωσης
    'Onecnt,M,K: Συνάρτηση καθορισμού σειράς εκτύπωσης (βλ. PrintImsSel)
    Private Sub PrtSyn_PrtNewEDOEAP(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef OneCnt As Byte, ByRef M As Byte, ByRef K As Byte, ByRef SynDays() As Byte, ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef Pos As Byte, ByRef GetDoro As Boolean)

        ' The common lines come first, so this block follows that output.
        PrtComErg_PrtNewEDOEAP(RstRslt, Prt, Prtkin, OneCnt, Pos, GetDoro)

        Lin = "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
        ' M picks the code set and K picks the column within it; for example M=2, K=1 appends
        ' "114". An M outside 0–3 or a K outside 0–2 leaves only the padded label.
        If M = 0 Then
            Select Case K
                Case 0
                    Lin = Lin & "001"  'Κύρια
                Case 1
                    Lin = Lin & "068"  'Επικουρική
                Case 2
                    Lin = Lin & "069"  'Συμμετοχή
            End Select
        End If
        If M = 1 Then
            Select Case K
                Case 0
                    Lin = Lin & "004"  'Κύρια (κανονική)
                Case 1
                    Lin = Lin & "119"  'Επικουρική (κανονική)
                Case 2
                    Lin = Lin & "120"  'Συμμετοχή (κανονική)
            End Select
        End If
        If M = 2 Then
            Select Case K
                Case 0
                    Lin = Lin & "003"  'Κύρια (κανονική)
                Case 1
                    Lin = Lin & "114"  'Επικουρική (κανονική)
                Case 2
                    Lin = Lin & "115"  'Συμμετοχή (κανονική)
            End Select
        End If
        If M = 3 Then
            Select Case K
                Case 0
                    Lin = Lin & "005"  'Κύρια
                Case 1
                    Lin = Lin & "070"  'Επικουρική (πλην Πλοίων)
                Case 2
                    Lin = Lin & "071"  'Συμμετοχή
            End Select
        End If
        ' Each line is padded to 80 columns before the code is appended, so Lin must not exceed 80
        ' characters, or Space receives a negative length and throws.
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΗΜΕΡΕΣ ΑΣΦΑΛΙΣΗΣ:    "
        ' The day count is converted to text and right-aligned in a 15-character column.
        Wstr = SynDays(K)
        Lin = Lin & Space(15 - Len(Wstr)) & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΗΜΕΡΟΜΙΣΘΙΟ:         "
        ' Amounts are held in hundredths, so the daily wage is earnings / days / 100. For example,
        ' 250000 over 25 days prints 100.00. When days is zero, Wstr keeps the "0" set just above.
        If SynDays(K) <> 0 Then
            Wstr = Format(SynApod(K) / SynDays(K) / 100, "###,###,##0.00")
        End If
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΑΠΟΔΟΧΕΣ:            "
        Wstr = Format(SynApod(K) / 100, "###,###,##0.00")
        ' A value wider than 15 characters is replaced by 15 asterisks, so the column stays
        ' aligned.
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
        Wstr = Format(SynErgaz(K) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
        Wstr = Format(SynErgod(K) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
        ' The total is the sum of the employee and employer contributions, computed before
        ' dividing by 100.
        Wstr = Format((SynErgaz(K) + SynErgod(K)) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΕΠΙΔΟΤ.ΑΣΦΑΛ.(ΠΟΣΟ): "
        ' A fixed literal rather than a formatted value, so it prints the same under any culture.
        Wstr = "0,00"
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΕΠΙΔΟΤΗΣΗ ΕΡΓΟΔ.(%): "
        ' Unlike the money fields, SynPos is not divided by 100: 25 prints as 25.00.
        Wstr = Format(SynPos(K), "###,###,##0.00")
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΕΠΙΔΟΤ.ΕΡΓΟΔ.(ΠΟΣΟ): "
        Wstr = Format(SynMee(K) / 100, "###,###,##0.00")
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΕΣ:     "
        ' Payable equals employee plus employer contributions, minus SynEee and SynMee, in
        ' hundredths. For example, 10000+20000−0−5000 prints 250.00.
        Wstr = Format((SynErgaz(K) + SynErgod(K) - SynEee(K) - SynMee(K)) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = Space(15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        ' The last line carries "0#   " when OneCnt is odd, including 1. For an even OneCnt,
        ' PrtLast_PrtNewEDOEAP adds that code on a blank line instead.
        If OneCnt = 1 Or (OneCnt - 1) Mod 2 = 0 Then
            Prt.PutLine(Lin & "0#   ", "")
        Else
            Prt.PutLine(Lin & "0    ", "")
        End If
    End Sub
    'RstRslt: Π.χ., "SELECT * FROM Μικτές"
    'Prt: Object εκτύπωσης (BliPrint ή LPrint )
    Private Sub PrtFirst_PrtNewEDOEAP(ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, ByRef Tdays As Integer, ByRef Tapod As Integer, ByRef Teisf As Integer)
        ' 26 spaces, the 28-character title and 26 more spaces make exactly 80 columns.
        Prt.PutLine(Space(26) & "ΑΝΑΛΥΤΙΚΗ ΚΑΤΑΣΤΑΣΗ ΑΠΟΔΟΧΩΝ" & Space(26) & "0    ", "")
        ' i is fixed at 0, so only the first case runs and the printed type is "1 Κανονική".
        Dim i As Byte = 0
        Select Case i
            Case 0 'Κανονική
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & i + 1 & " Κανονική", "")
            Case 1 'Επανυποβολή
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & i + 2 & " Επανυποβολή", "")
            Case 2 'Συμπληρωματική
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & i + 2 & " Συμπληρωματική", "")
        End Select
        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' Lines showing record data pass the current record's first field as PutLine's second
        ' argument; fixed lines pass an empty string.
        Prt.PutLine("ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ" & Space(64) & "0    ", RstRslt.Fields(0).Value)

        Lin = "ΥΠΟΒΟΛΗΣ:            000 ΚΕΝΤΡΙΚΗ ΥΠΗΡΕΣΙΑ ΕΔΟΕΑΠ"
        Lin = Lin & Space(80 - Len(Lin))
        'Θέλει μοναδικό κωδικό υποβολής δηλαδή
        'y<68 υποβολή κανονική
        '67<y<77 επανυποβολή (διόρθωση) συνηθισμένη
        '76<z<86 επανυποβολή (διόρθωση) ειδική κατ' εξαίρεση 
        '85<v<99 συμπληρωματικές
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' Employer fields are addressed by offset from the end of the field list, so the
        ' recordset's last 15 columns must keep a fixed order. A blank or "ΑΤΟΜΙΚΗ" value at
        ' Count−7 builds the name from fields Count−10 and Count−9; otherwise the last field is
        ' used.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 9).Value
        Else
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 1).Value
        End If
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)
        Lin = ""
        ' Only the blank or "ΑΤΟΜΙΚΗ" case fills this second name line, from field Count−8;
        ' otherwise the line prints empty.
        If Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 7).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin = "                     " & RstRslt.Fields(RstRslt.Fields.Count - 8).Value
        End If
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        Prt.PutLine(New String(" ", 80) & "0    ", "")

        ' Mid takes 10 characters starting at position 5 of field Count−11.
        Lin = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 5, 10) & "                  ΔΙΕΥΘΥΝΣΗ"
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        ' The prefix plus at most 13 characters is 20 long, so the padding to column 21 never goes
        ' negative before field Count−15 is appended.
        Lin = "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 12).Value, 1, 13)
        Lin = Lin & Space(21 - Len(Lin)) & RstRslt.Fields(RstRslt.Fields.Count - 15).Value
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        Lin = Space(21) & RstRslt.Fields(RstRslt.Fields.Count - 13).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 14).Value
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value)

        ' Both the start and the end of the period use Mon(0) and Etos, so the statement always
        ' covers a single month.
        Lin = Space(21) & "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text & "         ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Mon(0).Text & "/" & Etos.Text
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Prt.PutLine(New String(" ", 80) & "0    ", RstRslt.Fields(0).Value)

        Lin = "ΣΥΝΟΛΑ ΑΝΑ ΜΗΝΑ:     "
        ' The month is right-aligned in two columns: "3" becomes " 3".
        Lin = Lin & Space(2 - Len(Mon(0).Text)) & Mon(0).Text & "/" & Etos.Text & Space(8)
        Lin = Lin & "ΣΥΝΟΛΑ"
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΗΜΕΡΩΝ ΑΣΦΑΛΙΣΗΣ:   "
        ' These totals use 14-character columns, one narrower than the per-type block. Tdays
        ' prints as is, while Tapod and Teisf are in hundredths.
        Lin = Lin & Space(14 - Len(CStr(Tdays))) & Tdays & " "
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΑΠΟΔΟΧΩΝ:           "
        Wstr = Format(Tapod / 100, "###,###,##0.00")
        If Len(Wstr) > 14 Then Wstr = New String("*", 14)
        Wstr = Space(14 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

        Lin = "ΚΑΤΑΒΛ.ΕΙΣΦΟΡΩΝ:    "
        Wstr = Format(Teisf / 100, "###,###,##0.00")
        If Len(Wstr) > 14 Then Wstr = New String("*", 14)
        Wstr = Space(14 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", "")

    End Sub

    'RstRslt: Π.χ., "SELECT * FROM Μικτές"
    'Prt: Object εκτύπωσης (BliPrint ή LPrint )
    'ComFnd: Αλλάζει ομάδα και τυπώνεται το επόμενο top 
    'OneCnt: Μετρητής γραμμής
    Private Sub PrtLast_PrtNewEDOEAP(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef OneCnt As Byte, ByRef ComFnd As Boolean)
        ' The caller leaves the cursor on the first record of the next group, or at EOF. Stepping
        ' back lands on this group's last record, which requires a cursor that can move backwards.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If

        If Not (OneCnt = 1) And (OneCnt - 1) Mod 2 <> 0 Then
            Prt.PutLine(New String(" ", 80) & "0#   ", "")
        End If
        ' The common closing lines are printed from the group's last record.
        PrtCommon2_PrtNewEDOEAP(RstRslt, Prt)
        Prt.PutLine(New String(" ", 80) & "0    ", "")

        Prt.PutLine("ΗΜΕΡΟΜΗΝΙΑ                                              ΗΜΕΡΟΜΗΝΙΑ              0    ", "")
        Prt.PutLine("ΥΠΟΒΟΛΗΣ ΑΠΔ                                            ΠΑΡΑΛΑΒΗΣ ΑΠΔ           0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine("      O ΔΗΛΩΝ                                             Ο ΠΑΡΑΛΑΒΩΝ           0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        Prt.PutLine(New String(" ", 80) & "0    ", "")
        ' The footer ends with the "0#   " code.
        Prt.PutLine("(Σφραγίδα-Υπογραφή)                                    (Σφραγίδα-Υπογραφή)      0#   ", "")

        ' Clearing the flag and the counter lets the next group start fresh. MoveNext then undoes
        ' the earlier step back, returning the cursor to the next group or to EOF.
        ComFnd = False
        OneCnt = 0
        RstRslt.MoveNext()
    End Sub
End Class
