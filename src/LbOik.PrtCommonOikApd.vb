' Prints the header block of a declaration form through an Lbprint object, reading every value by
' column position from the current row of an ADODB recordset. PrtCommon1_OikApd writes the
' declaration type, branch, employer name, address and work type. PrtCommon2_OikApd prints the
' page header through PrtPage_OikApd, then the identifier line and the month/year line. Both
' methods build each row in the shared Lin buffer, pad it to 80 characters and append the same
' escape sequence and four spaces.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module LbOik
    Private Sub PrtCommon1_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As Recordset, ByVal Eidos As Short)

        ' The printed code is not simply Eidos: 0 prints 1, 1 prints 3 and 2 prints 4. Any other
        ' value prints no type line.
        Select Case Eidos
            Case 0
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 1 & " Κανονική", "")
            Case 1
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 2 & " Επανυποβολή", "")
            Case 2
                Prt.PutLine("ΤΥΠΟΣ ΔΗΛΩΣΗΣ        " & Eidos + 2 & " Συμπληρωματική", "")
        End Select
        Prt.PutLine(New String(" ", 80) & "" & Chr(27) & ("0") & "    ", "")

        ' The second PutLine argument is field 0 padded to 47 columns, then field 0 again padded
        ' to 10, then field 2 padded to 10, which is 67 characters in all. New String raises an
        ' exception on a negative count, so field 0 and field 2 must each be at most 10
        ' characters.
        Prt.PutLine("ΥΠΟΚΑΤΆΣΤΗΜΑ ΙΚΑ" & New String(" ", 64) & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        ' Only the last three characters of field 24 are kept, followed by the row's final field.
        Lin = "ΥΠΟΒΟΛΗΣ:            " & Right(RstRslt(24).Value, 3) & " " & RstRslt(RstRslt.Fields.Count - 1).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        Prt.PutLine(New String(" ", 80) & "" & Chr(27) & ("0") & "    ", "")

        ' A nonblank field 29 selects employer columns 29 to 36. Otherwise the employer is read
        ' from columns counted back from the end of the row, so the query's trailing column order
        ' must stay fixed.
        If Trim(RstRslt(29).Value) <> "" Then
            ' The 21-character label plus at most 59 characters of name gives exactly 80, so the
            ' padding below never goes negative on this branch.
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & Mid(Trim(RstRslt(29).Value) & " " & Trim(RstRslt(30).Value), 1, 59)
        ElseIf Trim(RstRslt(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
            ' When the column five from the end is blank or ΑΤΟΜΙΚΗ, the name joins two columns.
            ' Any other value uses the single column eleven from the end.
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt(RstRslt.Fields.Count - 10).Value & " " & RstRslt(RstRslt.Fields.Count - 9).Value
        Else
            Lin = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt(RstRslt.Fields.Count - 11).Value
        End If
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        ' Lin is cleared first so that, when neither branch applies, an 80-space blank row is
        ' printed.
        Lin = ""
        If Trim(RstRslt(29).Value) <> "" Then
            Lin = New String(" ", 21) & RstRslt(31).Value
        ElseIf Trim(RstRslt(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
            Lin = New String(" ", 21) & RstRslt(RstRslt.Fields.Count - 8).Value
        End If
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        Prt.PutLine(New String(" ", 80) & "" & Chr(27) & ("0") & "    ", "")

        Lin = "Δ/ΝΣΗ ΕΔΡΑΣ"
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        Lin = ""
        If Trim(RstRslt(29).Value) <> "" Then
            ' In this branch the address parts print in the order 32, 34, 33.
            Lin = "ΕΡΓΟΔΟΤΗ          :  " & Trim(RstRslt(32).Value) & " " & Trim(RstRslt(34).Value) & " " & Trim(RstRslt(33).Value)
        Else
            Lin = "ΕΡΓΟΔΟΤΗ          :  " & Trim(RstRslt(RstRslt.Fields.Count() - 4).Value) & " " & Trim(RstRslt(RstRslt.Fields.Count - 3).Value) & " " & Trim(RstRslt(RstRslt.Fields.Count - 2).Value)
        End If
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        Lin = "ΕΙΔΟΣ ΕΡΓΟΥ       :  " & RstRslt(21).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

        Lin = New String(" ", 21) & RstRslt(22).Value
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", CStr(RstRslt(0).Value & New String(" ", 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(" ", 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(" ", 10 - Len(RstRslt(2).Value))))

    End Sub
    Private Sub PrtCommon2_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As Recordset, ByVal Etos As Short, ByVal Month As Byte, ByRef PageNo As Short, ByVal PageTot As Short)

        ' The page header is printed before the identifier rows, and PageNo is passed on by
        ' reference.
        Call PrtPage_OikApd(Prt, PageNo, PageTot)

        If Trim(RstRslt(29).Value) <> "" Then
            Lin = "Α.Μ.Ε.:" & RstRslt(35).Value & New String(" ", 11 - Len(RstRslt(35).Value))
        Else
            ' Characters 5 to 14 of the column six from the end, plus a space, take 11 characters.
            ' That matches the width of the padded field 35 in the other branch, so the labels
            ' after it line up.
            Lin = "Α.Μ.Ε.:" & Mid(RstRslt(RstRslt.Fields.Count - 6).Value, 5, 10) & " "
        End If

        Lin = Lin & "Α.Μ.Ο.Ε.:" & RstRslt(23).Value & New String(" ", 11 - Len(RstRslt(23).Value))
        If Trim(RstRslt(29).Value) <> "" Then
            Lin = Lin & "Α.Φ.Μ.:" & Mid(RstRslt(36).Value, 1, 13)
        Else
            Lin = Lin & "Α.Φ.Μ.:" & Mid(RstRslt(RstRslt.Fields.Count - 7).Value, 1, 13)
        End If
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", "")

        ' The 38 spaces and the 11-character label put Month at column 50. Month is not
        ' zero-padded, so month 3 prints as 3/ followed by Etos.
        Lin = New String(" ", 38) & "ΜΗΝΑΣ/ΕΤΟΣ:" & Month & "/" & Etos
        Lin = Lin & New String(" ", 80 - Len(Lin))
        Prt.PutLine(Lin & "" & Chr(27) & ("0") & "    ", "")

    End Sub
End Module
