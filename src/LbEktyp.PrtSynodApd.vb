Option Strict Off
Option Explicit On
Partial Module LbEktyp
	'=========================================================================================

    '=========================================================================================
    Private Sub PrtSynod_Apd(ByRef Prt As Lbprint, ByVal RstRslt As ADODB.Recordset, ByVal PrtAll As Boolean, ByVal Etos As Integer, ByVal Amon As Byte, ByVal Emon As Byte, ByRef Sums(,) As Integer, ByRef Skata() As Integer, ByRef Sdays() As Integer, ByRef Sapod() As Integer, ByRef Kerg As Integer, ByRef Serg As Integer, ByRef Seisf As Integer, ByVal Eidos As Integer, ByVal PrtEidSkop As Boolean, ByVal PrtTeka As Boolean)
        Dim RstKins As New ADODB.Recordset
        ' The caller leaves the cursor one record past the employer being printed, so this steps
        ' back to that employer. When the cursor is at EOF, MovePrevious would fail, so MoveLast
        ' is used instead.
        If RstRslt.EOF Then
            RstRslt.MoveLast()
        Else
            RstRslt.MovePrevious()
        End If
        Prt.PutLine(New String(" "c, 27) & "ΣΥΝΟΔΕΥΤΙΚΟ ΕΝΤΥΠΟ Α.Π.Δ." & New String(" "c, 28) & "0     ", "")
        Prt.PutLine(New String(" "c, 15) & "ΥΠΟΒΑΛΛΟΜΕΝΗΣ ΣΕ ΗΛΕΚΤΡΟΝΙΚΗ ΜΟΡΦΗ (Δισκέτα ή CD)" & New String(" "c, 16) & "0     ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        PrtCommon1_Apd(Prt, RstRslt, Eidos, PrtTeka)
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        ' Takes ten characters starting at the fifth character of the seventh field from the end.
        Lin(0) = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 10)
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
        Lin(0) = "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 13)
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Lin(0) = "ΔΙΕΥΘΥΝΣΗ:           " & RstRslt.Fields(RstRslt.Fields.Count - 4).Value
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
        Lin(0) = New String(" "c, 21) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 3).Value
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        ' Months below 10 get a leading space so the value stays two characters wide, e.g. Amon=5
        ' gives " 5".
        Prt.PutLine("ΑΠΟ ΜΗΝΑ/ΕΤΟΣ       " & CStr(IIf(Amon <= 9, " " & Amon, CStr(Amon))) & "/" & CStr(Etos) & New String(" "c, 53) & "0    ", RstRslt.Fields(0).Value)
        Prt.PutLine("ΕΩΣ ΜΗΝΑ/ΕΤΟΣ       " & CStr(IIf(Emon <= 9, " " & Emon, CStr(Emon))) & "/" & CStr(Etos) & New String(" "c, 53) & "0    ", RstRslt.Fields(0).Value)
        Prt.PutLine(New String(" "c, 36) & "ΗΜΕΡΩΝ        ΑΠΟΔΟΧΩΝ      ΚΑTΑΒΛΗΘΕΙΣΩΝ   0    ", "")
        Prt.PutLine(New String(" "c, 36) & "ΑΣΦΑΛΙΣΗΣ                   ΕΙΣΦΟΡΩΝ        0    ", "")
        For I = Amon To Emon
            Lin(0) = "ΣΥΝΟΛΑ ΑΝΑ ΜΗΝΑ     " & IIf(I <= 9, " " & CStr(I), CStr(I)) & "/" & Etos & "      "
            Lin(0) = Lin(0) & New String(" "c, 14 - Len(CStr(Sums(I - Amon, 0)))) & CStr(Sums(I - Amon, 0)) & " "
            Wstr = Format(Sums(I - Amon, 1) / 100, "###,###,##0.00")
            If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
            Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Wstr = Format(Sums(I - Amon, 2) / 100, "###,###,##0.00")
            If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
            Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
            Prt.PutLine(Lin(0) & "0    ", "")
        Next
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Lin(0) = New String(" "c, 21) & "ΣΥΝΟΛΑ      "
        ' The grand totals always add rows 0 to 2, whatever the month range. Sums therefore needs
        ' at least three rows, and a three-month range such as 4 to 6 fills exactly those rows.
        Lin(0) = Lin(0) & New String(" "c, 14 - Len(CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)))) & CStr(Sums(0, 0) + Sums(1, 0) + Sums(2, 0)) & " "
        Wstr = Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1)) / 100, "###,###,##0.00")
        If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
        Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Wstr = Format((Sums(0, 2) + Sums(1, 2) + Sums(2, 2)) / 100, "###,###,##0.00")
        If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
        Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
        Lin(0) = Lin(0) & Wstr
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        ' The camp section appears only for a range starting in August and only when PrtTeka is
        ' False.
        If Amon = 8 And PrtTeka = False Then
            If ApdSel = 1 And PrtEidSkop = False Then
                Dim CmdKins As New ADODB.Command
                CmdKins.ActiveConnection = MisCon
                ' Counts the distinct employees of this employer who, in August of Etos, have only
                ' Kapod 9 entries and none under the other listed codes. Both placeholders receive
                ' the same Fields(0) value because the subquery repeats the employer filter.
                CmdKins.CommandText = "Select Distinct Ecode From Kins Where Ccode=? And Ketos=" & CStr(Etos) & " And Kmonth=8 And Kapod=9 And (Ecode Not In (Select Ecode From Kins Where Ccode=? And Ketos=" & CStr(Etos) & " And Kmonth=8 And Kapod In (0,1,2,3,4,5,6,7,8,10,11)))"
                CmdKins.Parameters.Append(CmdKins.CreateParameter("Ccode1", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(0).Value))
                CmdKins.Parameters.Append(CmdKins.CreateParameter("Ccode2", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, RstRslt.Fields(0).Value))
                ' A static cursor is used because ADO reports a real RecordCount for it, while a
                ' forward-only cursor returns -1.
                RstKins.Open(CmdKins, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Kerg = Kerg + RstKins.RecordCount
                RstKins.Close()
            End If
            Lin(0) = New String(" "c, 7) & "Σύνολο κατασκηνώσεων"
            Lin(0) = Lin(0) & New String(" "c, 36)
            ' Each counted person is worth 20 whole units, and the value is not divided by 100.
            ' For example, Kerg=3 prints "60.00".
            Wstr = Format(Kerg * 20, "###,###,##0.00")
            If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
            Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
            Prt.PutLine(Lin(0) & "0    ", "")
            Prt.PutLine(New String(" "c, 80) & "0    ", "")
        End If
        Prt.PutLine("Δηλώνω υπεύθυνα, οτι τα αναγραφόμενα συγκεντρωτικά στοιχεία του παρόντος εντύπου0    ", "")
        Prt.PutLine("περιέχονται στο υποβαλλόμενο ηλεκτρονικό μέσο.                                  0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Prt.PutLine("Ο ΔΗΛΩΝ ΕΡΓΟΔΟΤΗΣ                                                  Ο ΠΑΡΑΛΑΒΩΝ  0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Prt.PutLine("Ημερομηνία Υποβολής" & New String(" "c, 61) & "0#   ", "")
        ' The breakdown runs after the camp section, so it reuses the Kerg that may have just been
        ' increased.
        If PrtAll Then
            ' A blank or "ΑΤΟΜΙΚΗ" value in the fifth field from the end selects the two name
            ' fields joined by a space. Any other value uses the single name field twelfth from
            ' the end.
            If Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "" Or Trim(RstRslt.Fields(RstRslt.Fields.Count - 5).Value) = "ΑΤΟΜΙΚΗ" Then
                Lin(0) = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 11).Value & " " & RstRslt.Fields(RstRslt.Fields.Count - 10).Value
            Else
                Lin(0) = "ΕΠΩΝΥΜΙΑ ΕΡΓΟΔΟΤΗ:   " & RstRslt.Fields(RstRslt.Fields.Count - 12).Value
            End If
            Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
            Prt.PutLine(Lin(0) & "0    ", "")
            Prt.PutLine(New String(" "c, 80) & "0    ", "")
            Prt.PutLine("ΑΝΑΛΥΣΗ ΕΙΣΦΟΡΩΝ / ΤΥΠΟ ΑΠΟΔΟΧΩΝ" & New String(" "c, 48) & "0    ", "")
            Prt.PutLine(New String(" "c, 80) & "0    ", "")
            ' Seisf is in cents. The camp total is added under the same August and PrtTeka
            ' condition as above.
            Lin(0) = "Αριθμός Μισθωτών:" & Serg & " Συνολο επιδοτήσεων:" & Format(Seisf / 100, "###,##0.00") & IIf(Amon = 8 And PrtTeka = False, " Σύνολο κατασκηνώσεων:" & Format(Kerg * 20, "###,##0.00"), "")
            Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
            Prt.PutLine(Lin(0) & "0    ", "")
            Prt.PutLine(New String(" "c, 80) & "0    ", "")
            Prt.PutLine("Είδος Αποδοχών        Τύπος Αποδοχών     Συν.Ημερών   Συν.Αποδοχών  Συν.Εισφορών0^   ", "")
            For I = 0 To 3
                ' Index 0 to 3 maps to regular pay and three bonus or allowance types with their
                ' code numbers. A type is listed only when its earnings are non-zero, yet its days
                ' and contributions still enter the totals below.
                If Sapod(I) <> 0 Then
                    Select Case I
                        Case 0
                            Lin(0) = "Τακτικές              01                   "
                        Case 1
                            Lin(0) = "Δώρο Πάσχα            04                   "
                        Case 2
                            Lin(0) = "Δώρο Χριστουγέννων    03                   "
                        Case 3
                            Lin(0) = "Επίδομα Αδειας        05                   "
                    End Select
                    ' Days use a 7-character column and contributions a 13-character column;
                    ' overflow shows as asterisks just as in the 14-character earnings column.
                    Wstr = Format(Sdays(I), "###,##0")
                    If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
                    Wstr = New String(" "c, 7 - Len(Wstr)) & Wstr & " "
                    Lin(0) = Lin(0) & Wstr
                    Wstr = Format(Sapod(I) / 100, "###,###,##0.00")
                    If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
                    Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
                    Lin(0) = Lin(0) & Wstr
                    Wstr = Format(Skata(I) / 100, "##,###,##0.00")
                    If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr & " "
                    Lin(0) = Lin(0) & Wstr
                    Prt.PutLine(Lin(0) & "0    ", "")
                End If
            Next
            Prt.PutLine(New String(" "c, 80) & "0^   ", "")
            Lin(0) = "                      Σύνολα               "
            Wstr = Format((Sdays(0) + Sdays(1) + Sdays(2) + Sdays(3)), "###,##0")
            If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
            Wstr = New String(" "c, 7 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Wstr = Format((Sapod(0) + Sapod(1) + Sapod(2) + Sapod(3)) / 100, "###,###,##0.00")
            If Len(Wstr) > 14 Then Wstr = New String("*"c, 14)
            Wstr = New String(" "c, 14 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Wstr = Format((Skata(0) + Skata(1) + Skata(2) + Skata(3)) / 100, "##,###,##0.00")
            If Len(Wstr) > 13 Then Wstr = New String("*"c, 13)
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & Wstr
            Prt.PutLine(Lin(0) & "0#   ", "")
        End If
        ' Moves the cursor forward again to where the caller left it, undoing the step back made
        ' at the start.
        If Not RstRslt.EOF Then RstRslt.MoveNext()
        RstKins = Nothing
    End Sub
    '=========================================================================================
    Private Sub PrtPage(ByRef Prt As Lbprint, ByRef PageNo As Integer, ByRef PageTot As Integer)
        ' PageNo is ByRef and is incremented before printing, so the first call prints page 1.
        PageNo = PageNo + 1
        If PageNo = 1 Then
            ' Only the first page carries the title and a blank line after it. Page numbers are
            ' right-aligned in five characters, e.g. PageNo=3 with PageTot=12 prints "    3 από
            ' 12".
            Prt.PutLine(New String(" "c, 21) & "ΑΝΑΛΥΤΙΚΗ ΠΕΡΙΟΔΙΚΗ ΔΗΛΩΣΗ" & New String(" "c, 11) & "Σελίδα " & New String(" "c, 5 - Len(CStr(PageNo))) & CStr(PageNo) & " από " & New String(" "c, 5 - Len(CStr(PageTot))) & CStr(PageTot) & "0     ", "")
            Prt.PutLine(New String(" "c, 80) & "0    ", "")
        Else
            Prt.PutLine(New String(" "c, 58) & "Σελίδα " & New String(" "c, 5 - Len(CStr(PageNo))) & CStr(PageNo) & " από " & New String(" "c, 5 - Len(CStr(PageTot))) & CStr(PageTot) & "0     ", "")
        End If
    End Sub
    '=========================================================================================
    Private Sub PrtCommon2(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByVal Amon As Byte, ByVal Emon As Byte, ByVal Etos As Integer, ByRef PageNo As Integer, ByRef PageTot As Integer)
        ' Starts each page of the detailed listing with the page counter, then the employer
        ' identifiers on one line, tagged with Fields(0) like the cover form.
        PrtPage(Prt, PageNo, PageTot)
        Lin(0) = "Α.Μ.Ε.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 7).Value, 5, 10) & " "
        Lin(0) = Lin(0) & "Α.Φ.Μ.:" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 8).Value, 1, 13)
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", RstRslt.Fields(0).Value)
        ' Unlike the cover form, months are not padded here, so the width of this line varies with
        ' one- or two-digit months.
        Lin(0) = "ΑΠΟ ΜΗΝΑ/ΕΤΟΣ:" & Amon & "/" & Etos & " ΕΩΣ ΜΗΝΑ/ΕΤΟΣ:" & Emon & "/" & Etos
        Lin(0) = Lin(0) & New String(" "c, 80 - Len(Lin(0)))
        Prt.PutLine(Lin(0) & "0    ", "")
    End Sub
    '=========================================================================================
End Module
