' Prints employee payroll cards. For each employee row in the given recordset, it reads that
' employee's monthly payroll movements from table Kins within a year/month range and sends
' fixed-width text lines to an Lbprint window. Each movement yields an amounts line, a
' days-and-amounts line, any further allowance lines from GetEpid and a blank separator. Each
' amount printed on the first two lines is also added to one of 24 running totals, which become
' two total lines per employee. Column titles are set with FixTitles only after every line is
' sent, then Initprint and PictPages run.
Partial Module LbEktyp

    ''' <summary>
    ''' Etos1/Mon1 and Etos2/Mon2 bound the year/month range. When DoLoop is False, only the
    ''' recordset's current row is printed. A non-empty CompEpon supplies the company name, and the
    ''' recordset is then read one column to the left.
    ''' </summary>
    Public Sub PrtKartela(ByVal AdoRslt As ADODB.Recordset, _
                          ByVal DoLoop As Boolean, _
                          ByVal Etos1 As Short, _
                          ByVal Etos2 As Short, _
                          ByVal Mon1 As Byte, _
                          ByVal Mon2 As Byte, _
                          ByRef CompEpon As String)
        '    Purpose: Εκτυπώνει την Καρτέλλα Υπαλλήλου
        '----------------------------------------------------------------------------------------------------
        Dim IOprint As New Lbprint      'Για εισαγωγή οθόνης εκτύπωσης 
        ' Reopened for each employee and closed at the end of that employee's pass, because ADO
        ' refuses to open a recordset that is already open.
        Dim AdoRslt2 As New ADODB.Recordset
        Dim TmpStrD1, TmpStrD2 As String
        ' One slot per printed column: 0–12 hold the first-line columns, 13–22 the second-line
        ' columns and 23 the working days. Each slot is reset for every employee and summed in
        ' hundredths.
        Dim CmSums(23) As Integer
        ' Handed to CalcAdoSums for each movement row and read back right after it. Only slots 1,
        ' 2, 5 and 6 are printed.
        Dim EsSums(6) As Integer
        ' Shared with GetEpid and reset to 0 for every movement. The extra allowance lines are
        ' requested only while it stays below 4.
        Dim EpiPrint As Byte
        Dim OneEmpl As Byte
        ' 1 when CompEpon is given, 0 otherwise. It is subtracted from every field index, so the
        ' codes come from fields 0 and 1 instead of 1 and 2, and field 0 is never printed as the
        ' company name.
        OneEmpl = IIf(CompEpon <> "", 1, 0)
        ' An empty employee recordset prints nothing and shows message 18 instead (see the Else
        ' branch).
        If AdoRslt.RecordCount > 0 Then
            '    Εισαγωγή... Τίτλοι εκτύπωσης 
            IOprint.MdiParent = Main
            IOprint.Show()
            ' Heading texts for the hidden key columns are passed only in the multi-company case,
            ' where CompEpon is empty; otherwise both are empty strings.
            IOprint.InitTitles(IIf(CompEpon = "", "LbCompDt  ErgDt     KinDt", ""), IIf(CompEpon = "", "Εταιρεία  Εργ/μενοι Κίν.Μισθ.", ""))
            Do
                ' Totals start from zero for each employee, so each card's total lines cover that
                ' employee alone.
                For I = 0 To 23
                    CmSums(I) = 0
                Next I
                '    Αρχή Αδορίας : Διάβασε τα δεδομένα του Απασχολούμενου     
                AdoRslt2.Open("Select * From Kins Where Ccode='" & Replace(AdoRslt.Fields(1 - OneEmpl).Value & "", "'", "''") & "'" & " And Ecode='" & Replace(AdoRslt.Fields(2 - OneEmpl).Value & "", "'", "''") & "'" & " And ((Ketos=" & Etos1 & " And Kmonth>=" & Mon1 & ")" & " Or Ketos>" & Etos1 & ")" & " And Kapod In (0,1,2,3,4,5,6,7,8) " & "Order By Ccode,Ecode,Ketos,Kmonth,Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                '    Τέλος Αδορίας : Διάβασε τα δεδομένα του Απασχολούμενου     
                With AdoRslt2
                    ' The query applies only the lower bound of the range, so the upper bound is
                    ' checked here on the first row. If that row is already after Mon2/Etos2, the
                    ' employee gets no header, no lines and no totals.
                    If .RecordCount > 0 AndAlso Not (.Fields(2).Value > Etos2 Or (.Fields(2).Value = Etos2 And .Fields(3).Value > Mon2)) Then
                        ' Header line marked "1^": company name padded to 41 characters, surname
                        ' to 31 and name to 15. The second argument is built from the employee
                        ' codes.
                        IOprint.PutLine(IIf(CompEpon = "", AdoRslt.Fields(0).Value & New String(" ", 41 - Len(AdoRslt.Fields(0).Value)), CompEpon & New String(" ", 41 - Len(CompEpon))) & AdoRslt.Fields(3 - OneEmpl).Value & New String(" ", 31 - Len(AdoRslt.Fields(3 - OneEmpl).Value)) & AdoRslt.Fields(4 - OneEmpl).Value & New String(" ", 15 - Len(AdoRslt.Fields(4 - OneEmpl).Value)) & "1^   ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))
                        ' Starts from the first movement row, which the range check above has just
                        ' read.
                        .MoveFirst()
                        Do
                            ' Rows are ordered by year and month, so the first row past Mon2/Etos2
                            ' means every later row is too, and the scan stops there.
                            If .Fields(2).Value > Etos2 Or (.Fields(2).Value = Etos2 And .Fields(3).Value > Mon2) Then Exit Do
                            Call CalcAdoSums(AdoRslt2, False, EsSums(0), EsSums(1), EsSums(2), EsSums(3), EsSums(4), EsSums(5), EsSums(6))
                            '    Αρχική αποθήκευση για εκτύπωση 
                            EpiPrint = 0
                            ' Year, then the month right-aligned in two characters (month 7 gives
                            ' " 7"), then a four-character code for Kapod 0–8. That is 12
                            ' characters, matching the 12 blanks that start the total line.
                            TmpStrD2 = .Fields(2).Value & " " & IIf(.Fields(3).Value >= 10, .Fields(3).Value, " " & .Fields(3).Value) & " "
                            Select Case .Fields(4).Value
                                Case 0 : TmpStrD2 = TmpStrD2 & "TA  "
                                Case 1 : TmpStrD2 = TmpStrD2 & "ΔΠ  "
                                Case 2 : TmpStrD2 = TmpStrD2 & "ΔΧ  "
                                Case 3 : TmpStrD2 = TmpStrD2 & "ΕΑ  "
                                Case 4 : TmpStrD2 = TmpStrD2 & "ΑΑδ "
                                Case 5 : TmpStrD2 = TmpStrD2 & "ΑΑπ "
                                Case 6 : TmpStrD2 = TmpStrD2 & "ΑΛ  "
                                Case 7 : TmpStrD2 = TmpStrD2 & "ΜΛΑ "
                                Case 8 : TmpStrD2 = TmpStrD2 & "ΑΝ  "
                            End Select
                            '    Αρχική αποθήκευση για εκτύπωση 
                            TmpStrD1 = Format(.Fields(70).Value / 100, "###,##0.00")
                            CmSums(0) = CmSums(0) + .Fields(70).Value
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            ' Fields 71–75 fill five 8-wide columns and are summed into slots 1–5.
                            For I = 0 To 4
                                TmpStrD1 = Format(.Fields(I + 71).Value / 100, "###,##0.00")
                                CmSums(I + 1) = CmSums(I + 1) + .Fields(I + 71).Value
                                If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                                TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                            Next
                            ' Field 94 takes the one 10-wide column on this line, under the
                            ' Αναδρομικά heading.
                            TmpStrD1 = Format(.Fields(94).Value / 100, "###,##0.00")
                            CmSums(6) = CmSums(6) + .Fields(94).Value
                            If Len(TmpStrD1) > 10 Then TmpStrD1 = New String("*", 10)
                            TmpStrD2 = TmpStrD2 & New String(" ", 10 - Len(TmpStrD1)) & TmpStrD1 & " "
                            TmpStrD1 = Format(.Fields(150).Value / 100, "###,##0.00")
                            CmSums(7) = CmSums(7) + .Fields(150).Value
                            If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                            TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                            TmpStrD1 = Format(.Fields(83).Value / 100, "###,##0.00")
                            CmSums(8) = CmSums(8) + .Fields(83).Value
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            TmpStrD1 = Format(EsSums(1) / 100, "###,##0.00")
                            CmSums(9) = CmSums(9) + EsSums(1)
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            ' When CalcAdoSums reports a contract allowance, it is printed with
                            ' its label and summed into slot 10. Otherwise, GetEpid is given the
                            ' line and may add allowance text, totalled in slot 11.
                            If EsSums(5) <> 0 Then
                                TmpStrD2 = TmpStrD2 & "ΕΠΙΔΟΜΑΤΑ ΣΥΜΒΑΣΗΣ "
                                TmpStrD1 = Format(EsSums(5) / 100, "###,##0.00")
                                CmSums(10) = CmSums(10) + EsSums(5)
                                If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                                TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            Else
                                Call GetEpid(AdoRslt2, EpiPrint, TmpStrD2, CmSums(11))
                            End If
                            '    Αρχική αποθήκευση για εκτύπωση 
                            TmpStrD1 = Format(EsSums(2) / 100, "###,##0.00")
                            CmSums(12) = CmSums(12) + EsSums(2)
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1
                            ' The second argument joins the employee key, padding, the movement's
                            ' own Ccode and Ecode, the year, the month zero-padded to two digits
                            ' (3 becomes "03") and Kapod.
                            IOprint.PutLine(TmpStrD2 & "2    ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))) & .Fields(0).Value & New String(" ", 10 - Len(.Fields(0).Value)) & .Fields(1).Value & New String(" ", 10 - Len(.Fields(1).Value)) & .Fields(2).Value & IIf(.Fields(3).Value <= 9, "0", "") & .Fields(3).Value & .Fields(4).Value)
                            '    Αρχική αποθήκευση για εκτύπωση 
                            TmpStrD2 = New String(" ", 8)
                            ' Working days are printed left-aligned in 3 characters, or as "***"
                            ' if longer. Slot 23 gets the raw value.
                            TmpStrD1 = .Fields(7).Value
                            If Len(TmpStrD1) > 3 Then
                                TmpStrD1 = "***"
                            Else
                                TmpStrD1 = TmpStrD1 & New String(" ", 3 - Len(TmpStrD1))
                            End If
                            TmpStrD2 = TmpStrD2 & TmpStrD1 & "  "
                            CmSums(23) = CmSums(23) + .Fields(7).Value        'Ημερες_εργασίες
                            ' Fields 76–82 are summed into slots 13–19. The last one, field 82,
                            ' gets a 10-wide column matching the wider Υπ.Ν.Κ.Αρ. heading.
                            For I = 5 To 11
                                TmpStrD1 = Format(.Fields(I + 71).Value / 100, "###,##0.00")
                                CmSums(I + 8) = CmSums(I + 8) + .Fields(I + 71).Value
                                If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                                If I <> 11 Then
                                    TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                                Else
                                    TmpStrD2 = TmpStrD2 & New String(" ", 10 - Len(TmpStrD1)) & TmpStrD1 & " "
                                End If
                            Next
                            TmpStrD1 = Format(.Fields(111).Value / 100, "###,##0.00")
                            CmSums(20) = CmSums(20) + .Fields(111).Value
                            If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                            TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                            ' Field 100 is printed only when non-zero. Field 105 is printed when
                            ' non-zero, or when field 100 is zero, so at least one of them fills
                            ' the Ισολ/Πρίμ column. Both add into slot 21.
                            If .Fields(100).Value <> 0 Then
                                TmpStrD1 = Format(.Fields(100).Value / 100, "###,##0.00")
                                CmSums(21) = CmSums(21) + .Fields(100).Value
                                If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                                TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            End If
                            If .Fields(105).Value <> 0 Or .Fields(100).Value = 0 Then
                                TmpStrD1 = Format(.Fields(105).Value / 100, "###,##0.00")
                                CmSums(21) = CmSums(21) + .Fields(105).Value
                                If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                                TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            End If
                            TmpStrD1 = Format(EsSums(6) / 100, "###,##0.00")
                            CmSums(22) = CmSums(22) + EsSums(6)
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                            ' A second GetEpid call on this line, with the same EpiPrint counter
                            ' and slot 11 as the first.
                            Call GetEpid(AdoRslt2, EpiPrint, TmpStrD2, CmSums(11))
                            IOprint.PutLine(TmpStrD2 & "3    ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))) & .Fields(0).Value & New String(" ", 10 - Len(.Fields(0).Value)) & .Fields(1).Value & New String(" ", 10 - Len(.Fields(1).Value)) & .Fields(2).Value & IIf(.Fields(3).Value <= 9, "0", "") & .Fields(3).Value & .Fields(4).Value)
                            '    Αρχική αποθήκευση για εκτύπωση 
                            If EpiPrint < 4 Then
                                Do
                                    ' 107 blanks match the second line's width before its GetEpid
                                    ' call: 8+3+2, six 9-wide columns (54), one 11, then 9, 10 and
                                    ' 10. Continuation allowance text therefore lines up under
                                    ' that column.
                                    TmpStrD2 = New String(" ", 5 + 102)
                                    Call GetEpid(AdoRslt2, EpiPrint, TmpStrD2, CmSums(11))
                                    ' A line that is still blank after GetEpid is not printed, and
                                    ' it also ends the loop.
                                    If Trim(TmpStrD2) <> "" Then
                                        IOprint.PutLine(TmpStrD2 & "3    ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))) & .Fields(0).Value & New String(" ", 10 - Len(.Fields(0).Value)) & .Fields(1).Value & New String(" ", 10 - Len(.Fields(1).Value)) & .Fields(2).Value & IIf(.Fields(3).Value <= 9, "0", "") & .Fields(3).Value & .Fields(4).Value)
                                    End If
                                Loop Until Trim(TmpStrD2) = ""
                            End If
                            ' A blank 143-character line marked "3^" separates one month's block
                            ' from the next.
                            IOprint.PutLine(New String(" ", 143) & "3^   ", "")
                            .MoveNext()
                        Loop Until .EOF
                        .MoveLast()
                        TmpStrD2 = "            "
                        ' Totals use "#####0.00" with no thousands separator, so one more digit
                        ' fits in each column before asterisks replace it.
                        TmpStrD1 = Format(CmSums(0) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        For I = 1 To 5
                            TmpStrD1 = Format(CmSums(I) / 100, "#####0.00")
                            If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                            TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                        Next
                        TmpStrD1 = Format(CmSums(6) / 100, "#####0.00")
                        If Len(TmpStrD1) > 10 Then TmpStrD1 = New String("*", 10)
                        TmpStrD2 = TmpStrD2 & New String(" ", 10 - Len(TmpStrD1)) & TmpStrD1 & " "
                        TmpStrD1 = Format(CmSums(7) / 100, "#####0.00")
                        If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                        TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                        TmpStrD1 = Format(CmSums(8) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        TmpStrD1 = Format(CmSums(9) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        ' The label (19 characters) plus the 9-wide amount and a space make 29, so
                        ' the blank alternative keeps the following column in place.
                        If CmSums(10) <> 0 Then
                            TmpStrD2 = TmpStrD2 & "ΕΠΙΔΟΜΑΤΑ ΣΥΜΒΑΣΗΣ "
                            TmpStrD1 = Format(CmSums(10) / 100, "#####0.00")
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        Else
                            TmpStrD2 = TmpStrD2 & New String(" ", 29)
                        End If
                        TmpStrD1 = Format(CmSums(12) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1
                        ' Totals for the first-line columns, marked "2" like the movement amounts
                        ' lines.
                        IOprint.PutLine(TmpStrD2 & "2    ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))
                        TmpStrD2 = New String(" ", 8)
                        ' The day total becomes text by implicit conversion and follows the same
                        ' 3-character rule as the per-row days.
                        TmpStrD1 = CmSums(23)
                        If Len(TmpStrD1) > 3 Then
                            TmpStrD1 = "***"
                        Else
                            TmpStrD1 = TmpStrD1 & New String(" ", 3 - Len(TmpStrD1))
                        End If
                        TmpStrD2 = TmpStrD2 & TmpStrD1 & "  "
                        ' Slots 13–19 repeat the widths of fields 76–82, including the 10-wide
                        ' last column.
                        For I = 13 To 19
                            TmpStrD1 = Format(CmSums(I) / 100, "#####0.00")
                            If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                            If I <> 19 Then
                                TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                            Else
                                TmpStrD2 = TmpStrD2 & New String(" ", 10 - Len(TmpStrD1)) & TmpStrD1 & " "
                            End If
                        Next
                        TmpStrD1 = Format(CmSums(20) / 100, "#####0.00")
                        If Len(TmpStrD1) > 8 Then TmpStrD1 = New String("*", 8)
                        TmpStrD2 = TmpStrD2 & New String(" ", 8 - Len(TmpStrD1)) & TmpStrD1 & " "
                        TmpStrD1 = Format(CmSums(21) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        TmpStrD1 = Format(CmSums(22) / 100, "#####0.00")
                        If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                        TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        ' The GetEpid allowance total gets the same 29-character layout as the
                        ' contract allowance in the first total line.
                        If CmSums(11) <> 0 Then
                            TmpStrD2 = TmpStrD2 & "ΕΞΩΤ/ΚΑ ΕΠΙΔΟΜΑΤΑ  "
                            TmpStrD1 = Format(CmSums(11) / 100, "#####0.00")
                            If Len(TmpStrD1) > 9 Then TmpStrD1 = New String("*", 9)
                            TmpStrD2 = TmpStrD2 & New String(" ", 9 - Len(TmpStrD1)) & TmpStrD1 & " "
                        Else
                            TmpStrD2 = TmpStrD2 & New String(" ", 29)
                        End If
                        ' The final total line of each employee is marked "3#".
                        IOprint.PutLine(TmpStrD2 & "3#   ", AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 47 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(1 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)) & AdoRslt.Fields(2 - OneEmpl).Value & New String(" ", 10 - Len(AdoRslt.Fields(1 - OneEmpl).Value)))
                    End If
                    ' Closing here lets the next employee reopen the same recordset.
                    .Close()
                End With
                ' Advances only in loop mode; otherwise the condition below stops after one
                ' employee.
                If DoLoop Then AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF Or Not DoLoop
            ' The title shows the range as month/year, from Mon1/Etos1 to Mon2/Etos2.
            IOprint.FixTitles("Καρτέλλα Εργαζομένου (Από " & Mon1 & "/" & Etos1 & " Eως " & Mon2 & "/" & Etos2 & ")", 0, False)
            IOprint.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True, 1, 1, 1)
            ' These two heading rows give the column layout that the amounts and days lines above
            ' are padded to match.
            IOprint.FixTitles("Ετ/Μην |Απ |  Βασικές|Υπερ/σία| Επ.Ωρες| Υπ.1,40| Υπ.1,60|Υπ.Παραν|Αναδρομικά|  Ε.Ε.Ε.| Ασθένεια|Κρατήσεις|Επίδομα           |     Αξία|   Καθαρά|", 2, True)
            IOprint.FixTitles("       |Ασφ|  Νυχτ/νή|Κυρ.Αργ.|Ν.Κ.Αργ.|Υπερωρία| Υπ.Νυχτ| Υπ.Κ.Αρ|Υπ.Ν.Κ.Αρ.|Πρ.Δώρων|Ισολ/Πρίμ|    Φόρος|                  |         |", 3, True)
            IOprint.Initprint(146, 4, 0, 0, True, True, False, "", "Sample Company", "")
            IOprint.PictPages()
        Else
            ' Reached only when the employee recordset has no rows.
            ErrMess(18, "", "", 0)
        End If
        '    Τέλος Αδορίας : Εκτύπωση καρτέλας απασχολουμένων 
        AdoRslt2 = Nothing
    End Sub

End Module
