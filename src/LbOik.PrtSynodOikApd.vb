' Prints an 80-column cover sheet for a building project's contribution return submitted on disc
' or CD, one line at a time through Prt. Employer details come from one row of RstRslt, and day,
' earnings and contribution totals come from Sums. Each printed line is padded to 80 characters
' and then given a trailing marker; some lines also pass a second string built from fields 0 and
' 2. The recordset is stepped back one row before printing and forward again at the end, so the
' caller's position is restored. LogArth holds four arrays that Initialize sizes.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module LbOik

    Private Sub PrtSynod_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As Recordset, ByVal Etos As Short, ByVal Month As Byte, ByVal Sums() As Integer, ByVal Serg As Integer, ByVal Eidos As Short)
        ' The row printed is the one before the current position; at EOF this is the last row.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Prt.PutLine(Space(18) & "ΣΥΝΟΔΕΥΤΙΚΟ ΕΝΤΥΠΟ Α.Π.Δ. ΟΙΚΟΔΟΜΙΚΟΥ ΕΡΓΟΥ" & Space(19) & "0     ")
        Prt.PutLine(Space(15) & "ΥΠΟΒΑΛΛΟΜΕΝΗΣ ΣΕ ΗΛΕΚΤΡΟΝΙΚΗ ΜΟΡΦΗ (Δισκέτα ή CD)" & Space(16) & "0     ")
        Prt.PutLine(Space(80) & "0    ")
        Call PrtCommon1_OikApd(Prt, RstRslt, Eidos)
        Prt.PutLine(Space(80) & "0    ")
        ' When field 29 is non-blank, the registration and tax numbers come from fields 35 and 36.
        ' Otherwise they are counted back from the end of the field list, so that branch depends
        ' on the field count.
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Lin = "Α.Μ.Ε.:" & RstRslt.Fields(35).Value & Space(11 - VB.Len(RstRslt.Fields(35).Value))
        Else
            ' Mid takes characters 5 to 14 of that field.
            Lin = "Α.Μ.Ε.:" & VB.Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 5, 10) & " "
        End If
        Lin = Lin & "   Α.Μ.Ο.Ε.:" & RstRslt.Fields(23).Value & Space(11 - VB.Len(RstRslt.Fields(23).Value))
        If Trim(RstRslt.Fields(29).Value) <> "" Then
            Lin = Lin & "Α.Φ.Μ.:" & Mid(RstRslt.Fields(36).Value, 1, 13)
        Else
            Lin = Lin & "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 1, 13)
        End If
        ' Pads to 80 columns before the marker, so a 60-character line gets 20 spaces.
        Lin = Lin & Space(80 - Len(Lin))
        ' The second string is field 0 padded to 47, field 0 again padded to 10, and field 2
        ' padded to 10, which makes 67 characters when the values fit.
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & Space(10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(Space(80) & "0    ")
        Lin = "ΔΙΕΥΘΥΝΣΗ:           " & RstRslt.Fields(26).Value
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & Space(10 - Len(RstRslt.Fields(2).Value)))
        Lin = Space(21) & RstRslt.Fields(28).Value & " " & RstRslt.Fields(27).Value
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & Space(10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(Space(80) & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & Space(10 - Len(RstRslt.Fields(2).Value)))
        ' Months 1 to 9 get a leading space so the month is always two characters wide, for
        ' example " 3".
        Prt.PutLine("ΜΗΝΑΣ/ΕΤΟΣ           " & IIf(Month <= 9, " " & Month, Month) & "/" & Etos & Space(53) & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(2).Value & Space(10 - Len(RstRslt.Fields(2).Value)))
        Prt.PutLine(Space(80) & "0    ")
        Lin = "ΣΥΝΟΛΟ ΗΜΕΡΩΝ:       "
        ' Right-aligns the day total in 14 columns, so 250 gets 11 spaces.
        Lin = Lin & Space(14 - VB.Len(CStr(Sums(0)))) & Sums(0) & " "
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        Lin = "ΣΥΝΟΛΟ ΑΠΟΔΟΧΩΝ:     "
        ' Sums holds amounts in hundredths, so 123456 prints as "1,234.56".
        Wstr = VB.Format(Sums(1) / 100, "###,###,##0.00")
        ' Output longer than 14 characters becomes 14 asterisks, which keeps the column width
        ' fixed.
        If VB.Len(Wstr) > 14 Then Wstr = New String("*", 14)
        Wstr = Space(14 - VB.Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        Lin = "ΣΥΝΟΛΟ ΕΙΣΦΟΡΩΝ:     "
        Wstr = VB.Format(Sums(2) / 100, "###,###,##0.00")
        If VB.Len(Wstr) > 14 Then Wstr = New String("*", 14)
        Wstr = Space(14 - VB.Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & Space(80 - Len(Lin))
        Prt.PutLine(Lin & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        Prt.PutLine("Δηλώνω υπεύθυνα, οτι τα αναγραφόμενα συγκεντρωτικά στοιχεία του παρόντος εντύπου0    ")
        Prt.PutLine("περιέχονται στο υποβαλλόμενο ηλεκτρονικό μέσο.                                  0    ")
        Prt.PutLine(Space(80) & "0    ")
        Prt.PutLine("Ο ΔΗΛΩΝ ΕΡΓΟΔΟΤΗΣ                                                  Ο ΠΑΡΑΛΑΒΩΝ  0    ")
        Prt.PutLine(Space(80) & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        Prt.PutLine(Space(80) & "0    ")
        ' The last two lines end with "0#" instead of "0".
        Prt.PutLine("Ημερομηνία Υποβολής" & Space(61) & "0#   ")
        Lin = "Αριθμός Μισθωτών     " & Serg
        Prt.PutLine(Lin & Space(80 - Len(Lin)) & "0#   ")
        ' Undoes the earlier step: after MoveLast this returns to EOF, and after MovePrevious it
        ' returns to the caller's row.
        If Not RstRslt.EOF Then RstRslt.MoveNext()
    End Sub

    ''' <summary>
    ''' The array fields of a Structure start as Nothing, so Initialize must run before any
    ''' indexing. It gives DhmLogs 20 slots, DhmAxia 4×11, DtamLogs 41×3 and DtamAxia 41×2.
    ''' </summary>
    Public Structure LogArth
        Dim DhmLogs() As String
        Dim DhmAxia(,) As Integer
        Dim DtamLogs(,) As String
        Dim DtamAxia(,) As Integer
        Public Sub Initialize()
            ReDim DhmLogs(19)
            ReDim DhmAxia(3, 10)
            ReDim DtamLogs(40, 2)
            ReDim DtamAxia(40, 1)
        End Sub
    End Structure

End Module
