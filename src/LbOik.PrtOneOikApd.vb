' Prints one record of the result recordset as a fixed block of labelled lines through
' Lbprint.PutLine. Each line is padded to 80 columns and followed by a five-character marker.
' Every line is sent with the same key string S, built from the record's first seven fields.
' Values come either from fixed column indexes or from positions counted back from Fields.Count,
' so the recordset's column layout must match both. OneCnt and PageNo, shared with the caller,
' decide whether the last line gets the "0#   " marker and whether PrtCommon2_OikApd runs.
Imports ADODB
Partial Module LbOik
    ''' <summary>
    ''' Module-level scratch buffers shared by the module's procedures, so they keep their contents
    ''' between calls; every row below assigns Lin afresh before appending to it.
    ''' </summary>
    Dim Lin$
    Dim Wstr$
    ''' <summary>
    ''' OneCnt is incremented here once per record and reset to 0 when the page's record count is
    ''' reached; PageNo and PageTot are only read here and passed on.
    ''' </summary>
    Private Sub PrtOne_OikApd(ByVal Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, ByRef OneCnt As Byte, ByRef PageNo As Short,
            ByVal PageTot As Short, ByVal Etos As Short, ByVal Month As Byte, ByVal PrtTeka As Boolean)
        Dim S As String, XronAg As Byte
        ' Builds the key from fields 0-6. Text values are right-padded with spaces to 10 or 47
        ' columns, and a 47-column segment holding two 10-column values gets 27 more spaces. Field
        ' 5 gets a leading zero when it is 9 or less, so 7 becomes "07". A value wider than its
        ' column gives New String a negative count, which throws ArgumentOutOfRangeException.
        S = RstRslt(0).Value & New String(Chr(32), 47 - Len(RstRslt(0).Value)) & RstRslt(0).Value & New String(Chr(32), 10 - Len(RstRslt(0).Value)) & _
           RstRslt(2).Value & New String(Chr(32), 10 - Len(RstRslt(2).Value)) & New String(Chr(32), 47 - Len(RstRslt(0).Value & New String(Chr(32), 10 - Len(RstRslt(0).Value)) & RstRslt(2).Value & New String(Chr(32), 10 - Len(RstRslt(2).Value)))) & _
           RstRslt(3).Value & New String(Chr(32), 47 - Len(RstRslt(3).Value)) & RstRslt(0).Value & New String(Chr(32), 10 - Len(RstRslt(0).Value)) & _
           RstRslt(1).Value & New String(Chr(32), 10 - Len(RstRslt(1).Value)) & New String(Chr(32), 47 - Len(RstRslt(0).Value & New String(Chr(32), 10 - Len(RstRslt(0).Value)) & RstRslt(1).Value & New String(Chr(32), 10 - Len(RstRslt(1).Value)))) & RstRslt(0).Value & New String(Chr(32), 10 - Len(RstRslt(0).Value)) & _
           RstRslt(2).Value & New String(Chr(32), 10 - Len(RstRslt(2).Value)) & RstRslt(3).Value & New String(Chr(32), 10 - Len(RstRslt(3).Value)) & _
           RstRslt(1).Value & New String(Chr(32), 10 - Len(RstRslt(1).Value)) & CStr(RstRslt(4).Value) & IIf(RstRslt(5).Value <= 9, "0", "") & CStr(RstRslt(5).Value) & CStr(RstRslt(6).Value)
        ' Finds which of fields 61-64 equals fields 14 and 15 concatenated. XronAg keeps its
        ' default 0 when none matches, and it later selects fields 53+XronAg and 57+XronAg.
        For I = 0 To 3
            If RstRslt(14).Value & RstRslt(15).Value = RstRslt(I + 61).Value Then XronAg = I : Exit For
        Next I
        OneCnt = OneCnt + 1
        ' A blank 80-column line opens the block, carrying the same key and marker as the rows
        ' after it.
        Prt.PutLine(New String(Chr(32), 80) & "0    ", S)
        'Row 22
        Lin = "21 " & "ΥΠΟΚΑΤΑΣΤΗΜΑ ΙΚΑ :   " & IIf(Trim(RstRslt(16).Value) = "", Right(RstRslt(24).Value, 3), Right(RstRslt(16).Value, 3))
        ' Pads to exactly 80 columns so the marker always starts at column 81; a line already
        ' longer than 80 throws, as with the key.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 23
        Lin = "   " & "ΕΚΤΕΛΕΣΗΣ ΕΡΓΟΥ"
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 24
        Lin = "22 " & "ΑΡΙΘΜ.ΜΗΤΡΩΟΥ.ΑΣΦ:   "
        ' Takes the first 9 characters, cuts at the first asterisk and left-pads with zeros to 9,
        ' so "12345*AB" gives "12345" and prints as "000012345".
        Wstr = Trim(Mid(RstRslt(RstRslt.Fields.Count - 14).Value, 1, 9))
        Dim PosStar As Byte
        PosStar = InStr(1, Wstr, "*")
        ' InStr returns 0 when there is no asterisk, which the If treats as False.
        If PosStar Then Wstr = Left(Wstr, PosStar - 1)
        Lin = Lin & New String(Chr(48), 9 - Len(Wstr)) & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 25
        Lin = "23 " & "Α.Μ.Κ.Α:             "
        Wstr = Trim(RstRslt(RstRslt.Fields.Count - 13).Value)
        ' Zero-padded on the left to 11 characters.
        Lin = Lin & New String(Chr(48), 11 - Len(Wstr)) & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 26
        Lin = "24 " & "ΕΠΩΝΥΜΟ:             " & RstRslt(RstRslt.Fields.Count - 20).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 27
        Lin = "25 " & "ΟΝΟΜΑ:               " & RstRslt(RstRslt.Fields.Count - 19).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 28
        Lin = "26 " & "ONOMA ΠΑΤΡΟΣ:        " & RstRslt(RstRslt.Fields.Count - 18).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 29
        Lin = "27 " & "ΟΝΟΜΑ ΜΗΤΡΟΣ:        " & RstRslt(RstRslt.Fields.Count - 17).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 30
        Lin = "28 " & "ΗΜ/ΝΙΑ ΓΕΝΝΗΣΗΣ:     " & Mid(RstRslt(RstRslt.Fields.Count - 16).Value, 1, 2) & "/" & _
              Mid(RstRslt(RstRslt.Fields.Count - 16).Value, 3, 2) & "/" & Mid(RstRslt(RstRslt.Fields.Count - 16).Value, 5, 4)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 31
        Lin = "29 " & "Α.Φ.Μ.:              " & Left(RstRslt(RstRslt.Fields.Count - 15).Value, 9)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 32
        Lin = "30 " & "ΑΓΑΜΟΣ/ΕΓΓΑΜΟΣ       " & IIf(RstRslt(RstRslt.Fields.Count - 12).Value = 0, "ΕΓΓΑΜΟΣ", "ΑΓΑΜΟΣ")
        ' The preceding line prints ΕΓΓΑΜΟΣ when the column at Count-12 is 0 and ΑΓΑΜΟΣ for any
        ' other value.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 33
        Lin = "31 " & "ΑΡΙΘΜΟΣ ΤΡΙΕΤΙΩΝ     " & CStr(RstRslt(50).Value)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 34
        Lin = "32 " & "ΚΥΡΙΑΚΕΣ:            " & IIf(RstRslt(7).Value = 0, CStr(RstRslt(XronAg + 53).Value), "0")
        ' Field 53+XronAg is printed only when field 7 is 0; any other field 7 value prints "0".
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 35
        Lin = "33 " & "ΚΩΔΙΚΌΣ ΕΙΔΙΚΟΤΗΤΑΣ: " & IIf(Trim(RstRslt(13).Value) = "4162", Mid(RstRslt(RstRslt.Fields.Count - 21).Value, 5, 6), RstRslt(52).Value)
        ' When trimmed field 13 is "4162", the code printed is the six characters from position 5
        ' of the column at Count-21; otherwise it is field 52.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 36
        Lin = "34 " & "ΕΙΔ.ΠΕΡΙΠΤ.ΑΣΦΑΛ.:   " & IIf(PrtTeka, "", New String(Chr(48), 2 - Len(Trim(RstRslt(51).Value))) & Trim(RstRslt(51).Value))
        ' With PrtTeka set the value is left blank; otherwise field 51 is trimmed and zero-padded
        ' to two digits.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 37
        Lin = "35 " & "ΠΑΚΕΤΟ ΚΛΑΥΨΗΣ:      " & RstRslt(13).Value
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 38
        Lin = "36 " & "ΑΠΟ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        ' Dates are stored as eight characters and split 2/2/4, as the birth date is above, so
        ' "05031990" prints as "05/03/1990"; a blank value leaves the field empty.
        If Trim(RstRslt(14).Value) <> "" Then Lin = Lin & Mid(RstRslt(14).Value, 1, 2) & "/" & Mid(RstRslt(14).Value, 3, 2) & "/" & Mid(RstRslt(14).Value, 5, 4)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 39
        Lin = "37 " & "ΕΩΣ ΗΜ/ΝΙΑ ΑΠΑΣΧ:    "
        If Trim(RstRslt(15).Value) <> "" Then Lin = Lin & Mid(RstRslt(15).Value, 1, 2) & "/" & Mid(RstRslt(15).Value, 3, 2) & "/" & Mid(RstRslt(15).Value, 5, 4)
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 40
        Lin = "38 " & "ΤΥΠΟΣ ΑΠΟΔΟΧΩΝ:      "
        ' After the leading "0", field 7 maps 0, 6, 7, 9 and 11 to "01", "08", "09", "11" and
        ' "14"; any other value leaves only "0".
        Lin = Lin & "0"
        Select Case RstRslt(7).Value
            Case 0
                Lin = Lin & "01"
            Case 6
                Lin = Lin & "08"
            Case 7
                Lin = Lin & "09"
            Case 9
                Lin = Lin & "11"
            Case 11
                Lin = Lin & "14"
        End Select
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 41
        Lin = "39 " & "ΗΜΕΡΕΣ ΑΠΑΣΧΟΛΗΣΗΣ:  "
        Wstr = RstRslt(8).Value
        ' Right-aligns field 8 in a 15-column area.
        Lin = Lin & New String(Chr(32), 15 - Len(Wstr)) & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 42
        Lin = "40 " & "ΗΜΕΡΟΜΙΣΘΙΟ:         "
        If RstRslt(7).Value = 0 Then
            ' Amounts are stored in hundredths, so 123456 formats as 1,234.56 with current-culture
            ' separators; a non-zero field 7 prints "0" instead.
            Wstr = Format(RstRslt(9).Value / 100, "###,###,##0.00")
        Else
            Wstr = "0"
        End If
        ' An amount wider than 15 characters becomes 15 asterisks so the padding count below never
        ' goes negative; the value is then right-aligned in 15 columns plus one trailing space.
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Chr(32), 15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 43
        Lin = "41 " & "ΑΠΟΔΟΧΕΣ:            "
        Wstr = Format(RstRslt(10).Value / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Chr(32), 15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 44
        Lin = "42 " & "ΚΑΤΑΣΚ. ΦΑΣΗ ή       "
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 45
        Lin = "   " & "ΕΡΓΑΣ.ΔΗΜΟΣΙΟΥ:      " & IIf((RstRslt(7).Value <> 7), RstRslt(3).Value, "")
        ' Field 3 is printed unless field 7 is 7.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 46
        Lin = "43 " & "ΗΜ.ΑΠΟΛΟΓΙΣΤΙΚΩΝ :   " & IIf(RstRslt(7).Value = 0, CStr(RstRslt(XronAg + 57).Value), "0")
        ' The preceding line uses field 57+XronAg under the same field 7 = 0 rule as field
        ' 53+XronAg above.
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 47
        Lin = "44 " & "ΕΙΣΦΟΡΕΣ ΑΣΦΑΛΙΣΜ.:  "
        Wstr = Format(RstRslt(11).Value / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Chr(32), 15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 48
        Lin = "45 " & "ΕΙΣΦΟΡΕΣ ΕΡΓΟΔΟΤΗ:   "
        Wstr = Format(RstRslt(12).Value / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Chr(32), 15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        Prt.PutLine(Lin & "0    ", S)
        'Row 49
        Lin = "46 " & "ΣΥΝΟΛΙΚΕΣ ΕΙΣΦΟΡΕΣ:  "
        ' Fields 11 and 12 are added before dividing by 100, so the total is formatted once rather
        ' than built from two rounded values.
        Wstr = Format((RstRslt(11).Value + RstRslt(12).Value) / 100, "###,###,##0.00")
        If Len(Wstr) > 15 Then Wstr = New String("*", 15)
        Wstr = New String(Chr(32), 15 - Len(Wstr)) & Wstr & " "
        Lin = Lin & Wstr
        Lin = Lin & New String(Chr(32), 80 - Len(Lin))
        ' The first page takes one record and later pages take two. On page 2 the first record
        ' leaves OneCnt at 1 and prints "0    ", while the second brings it to 2, resets it and
        ' prints "0#   ".
        If (PageNo = 1 And OneCnt = 1) Or OneCnt = 2 Then
            OneCnt = 0
            Prt.PutLine(Lin & "0#   ", S)
            ' Skipped when PageNo + 1 equals PageTot; this procedure never changes PageNo itself.
            If PageNo + 1 <> PageTot Then PrtCommon2_OikApd(Prt, RstRslt, Etos, Month, PageNo, PageTot)
        Else
            Prt.PutLine(Lin & "0    ", S)
        End If
    End Sub

End Module
