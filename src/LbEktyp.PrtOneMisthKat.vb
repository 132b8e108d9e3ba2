Option Strict Off
Option Explicit On
Partial Module LbEktyp

    ''' <summary>
    ''' Aa, Pos, Wlong and the Sums table are ByRef and are changed for the caller. Aa numbers cards
    ''' across calls. Sums column 2 is never cleared here, so it keeps growing over successive
    ''' employees. Analysh chooses one row per earnings item instead of grouped totals. Synola
    ''' suppresses printing of the card rows but still updates every sum. Gdbr = False, or field 162
    ''' equal to 1, enables the identity columns of the header. Mon and Etos pick the overtime
    ''' labels.
    ''' </summary>
    Private Sub PrtOne_MisthKat(ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt1 As ADODB.Recordset, ByVal PrtOrar As Boolean, ByVal AsfHm As Boolean,
                            ByVal Analysh As Boolean, ByVal Synola As Boolean, PrtParat As Boolean, PrtNewLin As Boolean, ByRef Sums(,) As Integer, ByRef Aa As Short, ByRef Pososto As Single,
                            ByVal Mon As Byte, ByVal Etos As Integer, ByRef Pos As Byte, ByRef Wlong As Integer, ByVal Gdbr As Boolean)
        ' Second PutLine argument: four 47-column blocks built from record fields, reused on every
        ' card row.
        Dim OstrTam As String
        Dim Kasf As Integer
        Dim StrAa As String
        ' Schedule dates: index 0 is the day cursor, 1 the first day printed, 2 the last day
        ' printed.
        Dim WOrar(2) As Date
        ' Number of schedule entries already on the current schedule line; a line is flushed at
        ' five.
        Dim Kprog As Byte
        ' Extra text appended after OstrTam on a single row; it is reset to empty before most rows
        ' so it does not leak into the next one.
        Dim Katanomh As String

        ' First builds the block that later becomes the third quarter of OstrTam. Field 0 and
        ' field 1 are each padded to 10 columns, followed by three trailing fields.
        OstrTam = RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value))
        OstrTam = OstrTam & RstRslt1.Fields(1).Value
        OstrTam = OstrTam & New String(" ", 10 - Len(RstRslt1.Fields(1).Value))
        OstrTam = OstrTam & CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value)
        ' Zero-pads the second trailing field to two digits, e.g. 7 becomes "07" while 12 stays
        ' "12".
        OstrTam = OstrTam & IIf(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value <= 9, "0", "")
        OstrTam = OstrTam & CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value)
        OstrTam = OstrTam & CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value)
        OstrTam = OstrTam & New String(" ", 47 - Len(OstrTam))
        ' Rebuilds OstrTam as four 47-column blocks: field 0 alone; fields 0 and 1; the block
        ' built just above; and field 0 with the third-from-last field. It uses the old value of
        ' OstrTam on the right-hand side, which is why the first block had to be built beforehand.
        OstrTam = RstRslt1.Fields(0).Value & New String(" ", 47 - Len(RstRslt1.Fields(0).Value)) &
                  RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) &
                  RstRslt1.Fields(1).Value & New String(" ", 10 - Len(RstRslt1.Fields(1).Value)) &
                  New String(" ", 47 - Len(RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" ", 10 - Len(RstRslt1.Fields(1).Value)))) &
                  OstrTam &
                  RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value &
                  New String(" ", 47 - Len(RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value))

        ' ============================================
        ' ΣΥΝΟΛΑ ΠΑΡΟΥΣΙΑΣ ΚΑΙ ΩΡΕΣ 
        ' ============================================
        For I = 0 To 15
            ' Clears the section and employee columns for all 16 rows. Column 2 is left untouched
            ' so it keeps accumulating across cards.
            Sums(I, 0) = 0
            Sums(I, 1) = 0
        Next I
        For I = 0 To 11
            ' Parks the Pososto-scaled total of both KposAxia columns over 12 entries in
            ' Sums(13,1). After the first totals table it is either moved into row 13 of column 0
            ' or applied to the combined totals of the sick section.
            Sums(13, 1) = Sums(13, 1) + RoundNum(((Prtkin.KposAxia(I, 0) + Prtkin.KposAxia(I, 1))) * Pososto / 100, 0)
        Next I

        '==============================================
        ' ΑΝΑ ΜΗΝΑ ΚΑΡΤΕΛΕΣ 
        '==============================================
        Aa = Aa + 1
        ' The card counter is right-aligned in three columns. Values longer than three digits are
        ' cut to their first three, so 1234 prints as "123".
        StrAa = CStr(Aa)
        If Len(StrAa) > 3 Then
            StrAa = Mid(StrAa, 1, 3)
        Else
            StrAa = New String(" ", 3 - Len(StrAa)) + StrAa
        End If
        Lin(0) = StrAa & " " & RstRslt1.Fields(1).Value & New String(" ", 11 - Len(RstRslt1.Fields(1).Value))
        ' Name and identity columns are filled only when field 162 equals 1 or Gdbr is False.
        ' Otherwise the header keeps just the counter and field 1.
        If RstRslt1.Fields(162).Value = 1 Or Gdbr = False Then
            ' Fixed widths: field 2 takes 31 columns, fields 3 and 5 take 16 each, and field 61 is
            ' split into two 10-character halves of 11 columns each.
            Lin(0) = Lin(0) & RstRslt1.Fields(2).Value & New String(" ", 31 - Len(RstRslt1.Fields(2).Value)) & RstRslt1.Fields(3).Value & New String(" ", 16 - Len(RstRslt1.Fields(3).Value)) &
                     RstRslt1.Fields(5).Value & New String(" ", 16 - Len(RstRslt1.Fields(5).Value)) & Mid(RstRslt1.Fields(61).Value, 1, 10) & New String(" ", 11 - Len(Mid(RstRslt1.Fields(61).Value, 1, 10))) &
                     Mid(RstRslt1.Fields(61).Value, 11, 10) & New String(" ", 11 - Len(Mid(RstRslt1.Fields(61).Value, 11, 10)))
            ' Without PrtNewLin, either Kparat or 40 blanks fill the same slot, followed by field
            ' 62.
            If PrtParat = True And PrtNewLin = False Then Lin(0) = Lin(0) + Prtkin.Kparat
            If PrtParat = False And PrtNewLin = False Then Lin(0) = Lin(0) + New String(" ", 40)
            If PrtNewLin = False Then
                Lin(0) = Lin(0) & " " & RstRslt1.Fields(62).Value
            Else
                ' With PrtNewLin, the slot instead shows five characters from position 171 of
                ' field 29. It adds up to ten characters of KsymbLekt after its first "-", then
                ' pads to column 152 and appends "M.K.:".
                Lin(0) = Lin(0) + "Ωρες εργασίας:" + Mid(RstRslt1.Fields(29).Value, 171, 5)
                If InStr(1, Prtkin.KsymbLekt, "-") Then Lin(0) = Lin(0) + Mid(Prtkin.KsymbLekt, InStr(1, Prtkin.KsymbLekt, "-") + 1, 10)
                Lin(0) = Lin(0) + New String(" ", 152 - Len(Lin(0))) + "M.K.:"
            End If
        End If
        ' Pads to column 157 so the 15-column value and the 10-column amount that follow end at
        ' column 182.
        Lin(0) = Lin(0) & New String(" ", 157 - Len(Lin(0)))
        Wstr = ""
        If Prtkin.Imk(0) <> 0 Then
            ' With a nonzero Imk(0), its digits are printed, dropping the final digit when Kscode
            ' is "0190": 12345 prints as "1234".
            If Prtkin.Kscode = "0190" Then
                Wstr = Left(CStr(Prtkin.Imk(0)), Len(CStr(Prtkin.Imk(0))) - 1)
            Else
                Wstr = CStr(Prtkin.Imk(0))
            End If
        Else
            ' Otherwise the first "Ω" among positions 1 to 30 of Kstype selects Ksepidomata at the
            ' matching zero-based index. That value is divided by 100 and its last character
            ' dropped. If no "Ω" is found, the column stays blank.
            For I = 1 To 30
                If Mid(Prtkin.Kstype, I, 1) = "Ω" Then
                    Wstr = Left(CStr(Prtkin.Ksepidomata(I - 1) / 100), Len(CStr(Prtkin.Ksepidomata(I - 1) / 100)) - 1)
                    Exit For
                End If
            Next I
        End If
        Wstr = Wstr & New String(" ", 15 - Len(Wstr))
        Lin(0) = Lin(0) + Wstr
        ' Kasf, passed last to GetApodoxes, is then printed as an amount in hundredths.
        GetApodoxes(RstRslt1, Prtkin.Ketos, Prtkin.Ksetos, Prtkin.Kmonth, Prtkin.Ksmon, Prtkin.IypalOrom, Prtkin.Kscode,
                     Prtkin.Kspin, Prtkin.IapolProyp, Prtkin.IkladProyp, Prtkin.IsumDays, Prtkin.Ksepid, Prtkin.Ksypol, Kasf)
        Wstr = Format(Kasf / 100, "###,##0.00")
        Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr
        Lin(0) = Lin(0) & New String(" ", 183 - Len(Lin(0)))
        ' Row tag "2" marks the header row. Each printed row is 183 columns plus a five-character
        ' tag.
        If Synola = False Then
            Prt.PutLine(Lin(0) & "2    ", OstrTam)
        End If

        ' ============================================
        ' ΕΤΗΣΙΟ ΕΠΙΔΟΜΑ ΚΑΙ ΑΔΕΙΕΣ
        ' ============================================
        Select Case Prtkin.Kapod
            ' Kapod values 0 to 11 each pick a three-character prefix for the days and hours row.
            Case 0
                Lin(0) = "ΤΑ "
            Case 1
                Lin(0) = "ΔΠ "
            Case 2
                Lin(0) = "ΔΧ "
            Case 3
                Lin(0) = "ΕΑ "
            Case 4
                Lin(0) = "ΑΔ "
            Case 5
                Lin(0) = "ΑΑ "
            Case 6
                Lin(0) = "ΑΛ "
            Case 7
                Lin(0) = "ΜΛ "
            Case 8
                Lin(0) = "ΑΝ "
            Case 9
                Lin(0) = "TΕ "
            Case 10
                Lin(0) = "ΠΕ "
            Case 11
                Lin(0) = "ΧΕ "
        End Select
        ' With AsfHm, the days column shows the days not covered by sickness. For Kdays 25, a
        ' KdtAsth total of 5 and Khmeres 2000: 25 − round(25·5/(5+20)) = 20. The sick section
        ' later shows the other 5. Here Sums(14,0) gets whole days.
        If AsfHm = True Then
            If Prtkin.Kdays <> 0 Then
                Wstr = CStr(Prtkin.Kdays - RoundNum(Prtkin.Kdays * (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) / (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5) + Prtkin.Khmeres / 100), 0))
            Else
                Wstr = "0"
            End If
            Sums(14, 0) = Sums(14, 0) + Wstr
        Else
            ' Without AsfHm, Khmeres is held in thousandths: 25000 prints "25.00", and the raw
            ' thousandths go into Sums(14,0).
            Wstr = Format(Prtkin.Khmeres / 1000, "##0.00")
            Sums(14, 0) = Sums(14, 0) + Prtkin.Khmeres
        End If
        Lin(0) = Lin(0) & New String(" ", 6 - Len(Wstr)) & Wstr & " "

        '===========================
        ' ΩΡΕΣ ΕΡΓΑΣΙΑΣ
        '===========================
        Select Case Prtkin.IypalOrom
            ' Hours depend on IypalOrom. Cases 0 and 6 scale IergHours by Khmeres/1000000, and
            ' case 1 divides by 25 times more. Both subtract Khour/1000; values of 2 and above
            ' print Khour/1000 directly. For example, IergHours 800, Khmeres 25000 and Khour 0
            ' give "20.0".
            Case 0, 6
                Wstr = Format(Prtkin.IergHours * (Prtkin.Khmeres / 1000000) - Prtkin.Khour / 1000, "####0.0")
            Case 1
                Wstr = Format(Prtkin.IergHours * (Prtkin.Khmeres / 25000000) - Prtkin.Khour / 1000, "####0.0")
            Case Is >= 2
                Wstr = Format(Prtkin.Khour / 1000, "####0.0")
        End Select
        ' Hours are summed in tenths by converting the formatted text back to a number: "20.0"
        ' adds 200.
        Sums(15, 0) = Sums(15, 0) + Wstr * 10
        Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "

        ' ============================================
        ' ΜΗΝΙΑΙΕΣ ΑΠΟΔΟΧΕΣ
        ' ============================================
        If Prtkin.Kmisthos <> 0 Then
            ' The label is 29 columns and the amount 10 plus a space, so every earnings slot is 40
            ' columns wide.
            Lin(0) = Lin(0) & "ΒΑΣΙΚΕΣ ΑΠΟΔΟΧΕΣ             "
            ' Amounts are in hundredths, scaled by Pososto percent. Kmisthos 123456 at Pososto 50
            ' gives 61728, printed "617.28".
            Wlong = RoundNum(Prtkin.Kmisthos * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + Wlong
        Else
            Lin(0) = Lin(0) + New String(" ", 39)
        End If

        ' ============================================
        ' ΤΑΜΕΙΑ-ΠΡΟΚΑΤΑΒΟΛΕΣ
        ' ============================================
        Dim K_SymbT As Byte = 0
        Dim K_SymbP As Byte = 0
        ' Pos 0 and fresh step counters start the first section. K_SymbT and K_SymbP rise as the
        ' helpers run and are compared against 11 and 3 before every later call.
        Pos = 0
        PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
        PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
        ' The helpers run before padding, so whatever they add to the row lands inside the 183
        ' columns.
        Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
        If Synola = False Then
            Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
        End If

        ' ================================================
        ' ΑΝΑΛΥΤΙΚΑ ΟΠΟΤΕ ΥΠΑΡΧΕΙ ΟΠΟΣΔΗΠΟΤΕ 
        ' ================================================
        If Analysh = True Then
            ' Indices 0–11 are overtime, 12–16 external allowances, 17 the gift increase, and
            ' 18–45 contract allowances. Overtime rows start at column 10 and add a 7-wide hours
            ' field plus a space, so their labels align with the others at column 18.
            For I = 0 To 45
                If I <= 11 Then
                    Lin(0) = New String(" ", 10)
                Else
                    Lin(0) = New String(" ", 18)
                End If
                Select Case I
                    ' ΥΠΕΡΕΡΓΑΣΙΑ/ΕΠΙΠΛΕΟΝ ΩΡΕΣ ή ΥΠΕΡΩΡΙΕΣ
                    Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11
                        If Prtkin.Kaxia(I) <> 0 Then
                            ' Overtime hours are stored in hundredths: 1250 prints "12.50".
                            Wstr = Format(Prtkin.Khours(I) / 100, "####0.00")
                            Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
                            Select Case I
                                Case 0
                                    Lin(0) = Lin(0) + "ΥΠΕΡΕΡΓΑΣΙΑ                  "
                                Case 1
                                    ' For rows 1 to 4 the label text changes with Etos and Mon,
                                    ' following the thresholds tested here, so past months print
                                    ' the label of their own period.
                                    If Etos >= 2015 Then
                                        Lin(0) = Lin(0) + "ΕΠΙΠΛΕΟΝ ΩΡΕΣ                "
                                    Else
                                        If Etos > 2010 Or (Etos = 2010 And Mon >= 8) Then
                                            Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,20                "
                                        Else
                                            Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,25                "
                                        End If
                                    End If
                                Case 2
                                    If Etos > 2010 Or (Etos = 2010 And Mon >= 8) Then
                                        Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,40                "
                                    Else
                                        Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,50                "
                                    End If
                                Case 3
                                    If Etos > 2010 Or (Etos = 2010 And Mon >= 8) Then
                                        Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,60                "
                                    Else
                                        Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,75                "
                                    End If
                                Case 4
                                    If Etos > 2010 Or (Etos = 2010 And Mon >= 8) Then
                                        If Etos > 2021 Or (Etos = 2021 And Mon >= 10) Then
                                            Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 2,20                "
                                        Else
                                            Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 1,80                "
                                        End If
                                    Else
                                        Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ 2,00                "
                                    End If
                                Case 5
                                    Lin(0) = Lin(0) + "ΝΥΧΤΕΡΙΝΕΣ                   "
                                Case 6
                                    Lin(0) = Lin(0) + "ΚΥΡΙΑΚΕΣ-ΑΡΓΙΕΣ              "
                                Case 7
                                    Lin(0) = Lin(0) + "ΝΥΧΤΕΡΙΝΕΣ ΚΥΡΙΑΚΕΣ-ΑΡΓΙΕΣ   "
                                Case 8
                                    Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ                     "
                                Case 9
                                    Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ ΝΥΧΤΕΡΙΝΗ           "
                                Case 10
                                    Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ ΚΥΡΙΑΚΕΣ-ΑΡΓΙΕΣ     "
                                Case 11
                                    Lin(0) = Lin(0) + "ΥΠΕΡΩΡΙΑ ΝΥΧΤ.ΚΥΡΙΑΚ-ΑΡΓΙΕΣ  "
                            End Select
                            Wlong = RoundNum(Prtkin.Kaxia(I) * Pososto / 100, 0)
                            Wstr = Format(Wlong / 100, "###,##0.00")
                            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                            Sums(0, 0) = Sums(0, 0) + Wlong
                        End If

                    ' KepidAxia index is I − 12, i.e. 0 to 4. Katanomh gets that allowance's code
                    ' for this row only, padded to 47 columns.
                    Case 12, 13, 14, 15, 16
                        If Prtkin.KepidAxia(I - 12) <> 0 Then
                            Lin(0) = Lin(0) & Prtkin.KepidLekt(I - 12) & New String(" ", 29 - Len(Prtkin.KepidLekt(I - 12)))
                            Wlong = RoundNum(Prtkin.KepidAxia(I - 12) * Pososto / 100, 0)
                            Wstr = Format(Wlong / 100, "###,##0.00")
                            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                            Sums(0, 0) = Sums(0, 0) + Wlong
                            Katanomh = Prtkin.KepidCod(I - 12) & New String(" ", 47 - Len(Prtkin.KepidCod(I - 12)))
                        End If

                    ' ΑΜΟΙΒΑΙΑ ΕΠΙΔΟΜΑΤΑ
                    Case 17
                        If Prtkin.KprosDoro <> 0 Then
                            Lin(0) = Lin(0) + "ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ" & New String(" ", 13)
                            Wlong = RoundNum(Prtkin.KprosDoro * Pososto / 100, 0)
                            Wstr = Format(Wlong / 100, "###,##0.00")
                            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                            Sums(0, 0) = Sums(0, 0) + Wlong
                        End If

                    ' ΕΠΙΔΟΜΑΤΑ ΣΥΜΒΑΣΗΣ
                    Case Else
                        If Mid(Prtkin.Kstype, I - 16, 1) <> "Τ" Then
                            If Prtkin.Ksposo(I - 18, 0) <> 0 Then
                                Lin(0) = Lin(0) & Mid(Prtkin.KsymbEpiLekt(I - 17), 1, 28) & New String(" ", 29 - Len(Mid(Prtkin.KsymbEpiLekt(I - 17), 1, 28)))
                                Wlong = RoundNum(Prtkin.Ksposo(I - 18, 0) * Pososto / 100, 0)
                                Wstr = Format(Wlong / 100, "###,##0.00")
                                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                                Sums(0, 0) = Sums(0, 0) + Wlong
                            End If
                        Else
                            If Prtkin.KepidT <> 0 Then
                                Lin(0) = New String(" ", 18) + "Επίδομα σε είδος" & New String(" ", 13)
                                Wlong = RoundNum(Prtkin.KepidT * Pososto / 100, 0)
                                Wstr = Format(Wlong / 100, "###,##0.00")
                                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                                ' In-kind amounts count toward gross row 0 but are taken off row
                                ' 8, since they are not paid in money.
                                Sums(0, 0) = Sums(0, 0) + Wlong
                                Sums(8, 0) = Sums(8, 0) - Wlong
                            End If
                        End If
                End Select
                ' Rows that are still blank (no amount) are skipped entirely, and the helpers are
                ' not called for them, so the twelve steps are spent only on printed rows.
                If Trim(Lin(0)) <> "" Then
                    If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                    If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                End If
                If Trim(Lin(0)) <> "" Then
                    Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                    If Synola = False Then
                        Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                    End If
                End If
                ' Cleared after each row so an allowance code appears only beside its own amount.
                Katanomh = ""
            Next I
            '
            ' ΥΠΕΡΕΡΓΑΣΙΕΣ
            '
        Else
            ' The summary branch prints one total per group. Each item is rounded before summing,
            ' matching the rounding of the per-item rows in the detailed branch.
            Katanomh = ""
            Wlong = 0
            For I = 0 To 11
                Wlong = Wlong + RoundNum(Prtkin.Kaxia(I) * Pososto / 100, 0)
            Next I
            If Wlong <> 0 Then
                Lin(0) = New String(" ", 18) + "ΣΥΝΟΛΑ ΥΠΕΡΩΡΙΩΝ             "
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
                Sums(0, 0) = Sums(0, 0) + Wlong
                If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                If Synola = False Then
                    Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                End If
            End If
            '
            ' ΣΥΝΟΛΑ ΕΞΩΤΕΡΙΚΩΝ ΕΠΙΔΟΜΑΤΩΝ
            '
            Katanomh = ""
            Wlong = 0
            For I = 0 To 4
                Wlong = Wlong + RoundNum(Prtkin.KepidAxia(I) * Pososto / 100, 0)
            Next I
            If Wlong <> 0 Then
                Lin(0) = New String(" ", 18) + "ΣΥΝΟΛΑ ΕΞΩΤΕΡΙΚΩΝ ΕΠΙΔΟΜΑΤΩΝ "
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
                Sums(0, 0) = Sums(0, 0) + Wlong
                If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                If Synola = False Then
                    Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                End If
            End If
            '
            ' ΣΥΝΟΛΑ ΕΠΙΔΟΜΑΤΩΝ ΤΗΣ ΣΥΜΒΑΣΗΣ
            '
            Katanomh = ""
            ' The contract total starts with KepidT and takes it off row 8 whether or not Kstype
            ' marks it. It then adds all 28 first-column Ksposo values.
            Wlong = RoundNum(Prtkin.KepidT * Pososto / 100, 0)
            Sums(8, 0) = Sums(8, 0) - RoundNum(Prtkin.KepidT * Pososto / 100, 0)
            For I = 0 To 27
                Wlong = Wlong + RoundNum(Prtkin.Ksposo(I, 0) * Pososto / 100, 0)
            Next I
            If Wlong <> 0 Then
                Lin(0) = New String(" ", 18) + "ΣΥΝΟΛΑ ΕΠΙΔΟΜΑΤΩΝ ΣΥΜΒΑΣΗΣ   "
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
                Sums(0, 0) = Sums(0, 0) + Wlong
                If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                If Synola = False Then
                    Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                End If
            End If

            '
            ' ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ
            '
            Katanomh = ""
            If Prtkin.KprosDoro <> 0 Then
                Lin(0) = New String(" ", 18) + "ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ" & New String(" ", 13)
                Wlong = RoundNum(Prtkin.KprosDoro * Pososto / 100, 0)
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                Sums(0, 0) = Sums(0, 0) + Wlong
                If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                If Synola = False Then
                    Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                End If
            End If
        End If

        '
        ' ΠΡΙΜ
        '
        Lin(0) = New String(" ", 18)
        If Prtkin.Kprim <> 0 Then
            Lin(0) = Lin(0) + "ΠΡΙΜ                         "
            Wlong = RoundNum(Prtkin.Kprim * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + Wlong
        Else
            Lin(0) = Lin(0) & New String(" ", 40)
        End If
        If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
        If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
        If Trim(Lin(0)) <> "" Then
            Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
            If Synola = False Then
                Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
            End If
        End If

        '
        ' ΕΠΙΔΟΜΑ ΙΣΟΛΟΓΙΣΜΟΥ
        '
        Katanomh = ""
        Lin(0) = New String(" ", 18)
        If Prtkin.Kisol <> 0 Then
            Lin(0) = Lin(0) + "ΕΠΙΔΟΜΑ ΙΣΟΛΟΓΙΣΜΟΥ          "
            Wlong = RoundNum(Prtkin.Kisol * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr + " "
            Sums(0, 0) = Sums(0, 0) + Wlong
        Else
            Lin(0) = Lin(0) & New String(" ", 40)
        End If
        If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
        If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
        If Trim(Lin(0)) <> "" Then
            Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
            If Synola = False Then
                Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
            End If
        End If
        '
        ' ΑΝΑΔΡΟΜΙΚΑ
        '
        Katanomh = ""
        Lin(0) = New String(" ", 18)
        If Prtkin.Kanadrom <> 0 Then
            Lin(0) = Lin(0) + "ΑΝΑΔΡΟΜΙΚΑ                   "
            Wlong = RoundNum(Prtkin.Kanadrom * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr + " "
            Sums(0, 0) = Sums(0, 0) + Wlong
        Else
            Lin(0) = Lin(0) + New String(" ", 40)
        End If
        If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
        If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
        If Trim(Lin(0)) <> "" Then
            Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
            If Synola = False Then
                Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
            End If
        End If

        ' ΩΡΕΣ ΔΙΕΥΘΕΤΗΣΗΣ
        '==================================
        Katanomh = ""
        If Prtkin.KdieHours <> 0 Then
            Lin(0) = New String(" ", 10)
            ' KdieHours is in hundredths but printed with one decimal.
            Wstr = Format(Prtkin.KdieHours / 100, "####0.0")
            Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
            Lin(0) = Lin(0) & "Ωρες Διευθέτησης" & New String(" ", 8) & "Αδεια Διευ/σης "
            ' Each Kadeia entry is read as day, month, year at positions 1–2, 3–4 and 5–8. Entries
            ' 0/1, 2/3 and 4/5 print as pairs joined by "-", with a space between pairs.
            If Trim(Prtkin.Kadeia(0)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(0), 1, 2) & "/" & Mid(Prtkin.Kadeia(0), 3, 2) & "/" & Mid(Prtkin.Kadeia(0), 5, 4) & "-"
            If Trim(Prtkin.Kadeia(1)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(1), 1, 2) & "/" & Mid(Prtkin.Kadeia(1), 3, 2) & "/" & Mid(Prtkin.Kadeia(1), 5, 4) & " "
            If Trim(Prtkin.Kadeia(2)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(2), 1, 2) & "/" & Mid(Prtkin.Kadeia(2), 3, 2) & "/" & Mid(Prtkin.Kadeia(2), 5, 4) & "-"
            If Trim(Prtkin.Kadeia(3)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(3), 1, 2) & "/" & Mid(Prtkin.Kadeia(3), 3, 2) & "/" & Mid(Prtkin.Kadeia(3), 5, 4) & " "
            If Trim(Prtkin.Kadeia(4)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(4), 1, 2) & "/" & Mid(Prtkin.Kadeia(4), 3, 2) & "/" & Mid(Prtkin.Kadeia(4), 5, 4) & "-"
            If Trim(Prtkin.Kadeia(5)) <> "" Then Lin(0) = Lin(0) & Mid(Prtkin.Kadeia(5), 1, 2) & "/" & Mid(Prtkin.Kadeia(5), 3, 2) & "/" & Mid(Prtkin.Kadeia(5), 5, 4) & " "
            Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
            If Synola = False Then Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
        End If

        ' ================================================
        ' ΚΕΝΗ ΓΡΑΜΜΗ ΑΝ ΕΙΝΑΙ ΛΙΓΟΤΕΡΑ ΑΠΟ 12 ΒΗΜΑΤΑ
        ' ================================================
        If K_SymbT <= 11 Then
            Katanomh = ""
            J = K_SymbT
            For I = J To 11
                Lin(0) = New String(" ", 18)
                PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                If K_SymbP <= 3 Then PrtProk_MisthKat(Prtkin, Sums, Wlong, K_SymbP, Pososto)
                If Trim(Lin(0)) <> "" Then
                    Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                    If Synola = False Then
                        Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                    End If
                End If
            Next I
        End If

        ' ΣΥΝΤΕΛΕΣΤΕΣ ΕΙΣΦΟΡΩΝ ΚΛΠ
        '==================================
        Sums(4, 0) = Sums(4, 0) + RoundNum(Prtkin.KergazXart * Pososto / 100, 0)
        Sums(5, 0) = Sums(5, 0) + RoundNum(Prtkin.KergazOga * Pososto / 100, 0)
        Sums(6, 0) = Sums(6, 0) + RoundNum((Prtkin.Kfmy(0) + Prtkin.Kfmy(1) + Prtkin.KeisfAll) * Pososto / 100, 0)
        ' Row 7 totals rows 1, 4, 5 and 6. Row 8 is gross minus row 7 with row 6 added back, so it
        ' is net of rows 1, 4 and 5 only.
        Sums(7, 0) = Sums(7, 0) + Sums(1, 0) + Sums(4, 0) + Sums(5, 0) + Sums(6, 0)
        Sums(8, 0) = Sums(8, 0) + Sums(0, 0) - Sums(7, 0) + Sums(6, 0)
        For I = 0 To 4
            ' External allowances flagged with KepEidos 1 are taken off row 8 as well.
            If Prtkin.KepEidos(I) = 1 Then
                Sums(8, 0) = Sums(8, 0) - RoundNum(Prtkin.KepidAxia(I) * Pososto / 100, 0)
            End If
        Next I
        ' Row 9 adds gross, row 2 and the scaled KergodXart + KergodOga amounts.
        Sums(9, 0) = Sums(9, 0) + Sums(0, 0) + Sums(2, 0) + RoundNum((Prtkin.KergodXart + Prtkin.KergodOga) * Pososto / 100, 0)
        Sums(11, 0) = Sums(11, 0) + RoundNum(Prtkin.Kdaneio * Pososto / 100, 0)

        '
        ' ΣΥΝΤΕΛΕΣΤΗΣ ΑΠΟΔΟΧΩΝ ΔΩΡΕΑΝ ΜΕΛΟΥΣ ΝΠΔΔ
        '
        If Prtkin.KposDec <> 0 And ((Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) And (Prtkin.Ketos = 2020 And Prtkin.Kmonth >= 6 And Prtkin.Kmonth <= 12 Or Prtkin.Ketos = 2021 And Prtkin.Kmonth <= 12 Or Prtkin.Ketos = 2022 And Prtkin.Kmonth <= 5) Or (Prtkin.Kapod >= 1 And Prtkin.Kapod <= 3)) Then
            ' With d = KposDec/10000 and m = KposMon/10000, row 12 gets net·(1−d) + net·d·(1−m).
            ' Net 100000, KposDec 2000 and KposMon 5000 give 80000 + 10000 = 90000, before rows
            ' 10, 11 and 6 are subtracted.
            Sums(12, 0) = Sums(12, 0) + Sums(8, 0) * ((10000 - Prtkin.KposDec) / 10000) + Sums(8, 0) * (Prtkin.KposDec / 10000) * ((10000 - Prtkin.KposMon) / 10000) - Sums(10, 0) - Sums(11, 0) - Sums(6, 0)                        ' Ισολ-Ανά-ΤΕΑΔΥΚΕ
        Else
            Sums(12, 0) = Sums(12, 0) + Sums(8, 0) - Sums(10, 0) - Sums(11, 0) - Sums(6, 0)                    ' Υπόλοιπο
        End If

        ' ΠΙΝΑΚΕΣ
        '==================================
        Lin(0) = ""
        Pos = 0
        ' With no sick pay, the parked KposAxia total from Sums(13,1) becomes this section's row
        ' 13 and is taken off rows 3 and 9 now. Otherwise it stays parked until the combined table
        ' after the sick section.
        If Prtkin.Kaxia3 = 0 And Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5) = 0 Then
            Sums(13, 0) = Sums(13, 1)
            Sums(13, 1) = 0
            Sums(3, 0) = Sums(3, 0) - Sums(13, 0)
            Sums(9, 0) = Sums(9, 0) - Sums(13, 0)
        End If

        ' Lin(0) is emptied just before PrtSums_MisthKat and printed right after it. Tag "3^" is
        ' used when this is the card's last table, "3" when a sick section follows.
        PrtSums_MisthKat(Sums, Pos, AsfHm)
        If Prtkin.Kaxia3 <> 0 Or Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5) <> 0 Then
            If Synola = False Then Prt.PutLine(Lin(0) & "3    ", "")
        Else
            If Synola = False Then Prt.PutLine(Lin(0) & "3^   ", "")
        End If
        ' Folds the section totals into the employee column 1 and the running column 2, then
        ' clears column 0 for the sick section.
        For I = 0 To 15
            Sums(I, 1) = Sums(I, 1) + Sums(I, 0)
            Sums(I, 2) = Sums(I, 2) + Sums(I, 0)
            Sums(I, 0) = 0
        Next I

        ' ΓΙΑ ΒΕΒΑΙΩΣΕΙΣ ΑΣΘΕΝΕΙΑΣ
        '==================================
        If Prtkin.Kaxia3 <> 0 Or Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5) <> 0 Then
            Katanomh = ""
            Lin(0) = "   "
            ' The sick days are the complement of the earlier split, 5 in the example above.
            ' Without AsfHm, the KprAsth total is held in tenths: 35 prints "3.5" and is summed as
            ' 3500 thousandths, matching the units Khmeres uses.
            If AsfHm = True Then
                Wstr = "0"
                If Prtkin.Kdays <> 0 Then Wstr = CStr(RoundNum(Prtkin.Kdays * (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) / (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5) + Prtkin.Khmeres / 100), 0))
                Sums(14, 0) = Sums(14, 0) + Wstr
            Else
                Wstr = Format((Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5)) / 10, "##0.0")
                Sums(14, 0) = Sums(14, 0) + Wstr * 1000
            End If
            Lin(0) = Lin(0) & New String(" ", 6 - Len(Wstr)) & Wstr & " "

            ' ΩΡΕΣ ΕΡΓΑΣΙΑΣ
            Select Case Prtkin.IypalOrom
                ' Same per-IypalOrom rule as the main hours, applied to the KprAsth total, or to
                ' the KhrAsth total for values 2 and above.
                Case 0, 6
                    Wstr = Format(Prtkin.IergHours * ((Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5)) / 10000), "####0.0")
                Case 1
                    Wstr = Format(Prtkin.IergHours * ((Prtkin.KprAsth(0) + Prtkin.KprAsth(1) + Prtkin.KprAsth(2) + Prtkin.KprAsth(3) + Prtkin.KprAsth(4) + Prtkin.KprAsth(5)) / 250000), "####0.0")
                Case Is >= 2
                    Wstr = Format((Prtkin.KhrAsth(0) + Prtkin.KhrAsth(1) + Prtkin.KhrAsth(2) + Prtkin.KhrAsth(3) + Prtkin.KhrAsth(4) + Prtkin.KhrAsth(5)) / 10, "####0.0")
            End Select
            Sums(15, 0) = Sums(15, 0) + Wstr * 10
            Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "

            ' ΜΙΣΘΟΣ ΑΣΘΕΝΙΑΣ
            Lin(0) = Lin(0) + "ΑΣΘΕΝΕΙΑ                     "
            ' Prints sick pay plus Kepidoma. The negative Kepidoma row below brings the net back:
            ' 50000 + 10000 printed, then −10000, leaving 50000 in row 0.
            Wlong = RoundNum((Prtkin.Kaxia3 + Prtkin.Kepidoma) * Pososto / 100, 0)
            Wstr = Format(Wlong / 100, "###,##0.00")
            Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + Wlong

            ' ΤΑΜΕΙΑ
            K_SymbT = 0
            Pos = 1
            PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)

            Lin(0) = Lin(0) & New String(" ", 183 - Len(Lin(0)))
            If Synola = False Then
                Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
            End If

            ' ====================================
            ' ΑΝΑΛΥΤΙΚΑ ΚΕΝΑ "ΣΥΝΟΛΑ ΕΠΙΔΟΜΑΤΩΝ"
            If Analysh = True Then
                For I = 0 To 27
                    Katanomh = ""
                    Lin(0) = New String(" ", 18)
                    If Prtkin.Ksposo(I, 1) <> 0 Then
                        ' Uses the second Ksposo column, with label index I + 1 matching the I −
                        ' 17/I − 18 pairing of the main section.
                        Lin(0) = Lin(0) & Mid(Prtkin.KsymbEpiLekt(I + 1), 1, 28) & New String(" ", 29 - Len(Mid(Prtkin.KsymbEpiLekt(I + 1), 1, 28)))
                        Wlong = RoundNum(Prtkin.Ksposo(I, 1) * Pososto / 100, 0)
                        Wstr = Format(Wlong / 100, "###,##0.00")
                        Lin(0) = Lin(0) & New String(" ", 10 - Len(Wstr)) & Wstr & " "
                        Sums(0, 0) = Sums(0, 0) + Wlong
                    End If
                    If Trim(Lin(0)) <> "" And K_SymbT <= 11 Then
                        PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                    End If
                    If Trim(Lin(0)) <> "" Then
                        Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                        If Synola = False Then
                            Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                        End If
                    End If
                Next I
            Else
                Katanomh = ""
                Wlong = 0
                For I = 0 To 27
                    Wlong = Wlong + RoundNum(Prtkin.Ksposo(I, 1) * Pososto / 100, 0)
                Next I
                If Wlong <> 0 Then
                    Lin(0) = New String(" ", 18) + "ΣΥΝΟΛΑ ΕΠΙΔΟΜΑΤΩΝ ΣΥΜΒΑΣΗΣ   "
                    Wstr = Format(Wlong / 100, "###,##0.00")
                    Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
                    Sums(0, 0) = Sums(0, 0) + Wlong
                    If K_SymbT <= 11 Then PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                    Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                    If Synola = False Then
                        Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                    End If
                End If
            End If
            ' ΕΠΙΔΟΤΗΣΗ ΑΣΘΕΝΕΙΑΣ
            '=====================================================================
            If Prtkin.Kepidoma <> 0 Then
                Lin(0) = New String(" ", 18) + "ΕΠΙΔΟΤΗΣΗ ΑΣΘΕΝΕΙΑΣ          "
                Wlong = RoundNum(-1 * Prtkin.Kepidoma * Pososto / 100, 0)
                Wstr = Format(Wlong / 100, "###,##0.00")
                Lin(0) = Lin(0) + New String(" ", 10 - Len(Wstr)) & Wstr & " "
                Sums(0, 0) = Sums(0, 0) + Wlong
                PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                If Synola = False Then
                    Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                End If
            End If

            '
            ' ΚΕΝΗ ΓΡΑΜΜΗ ΑΝ ΕΙΝΑΙ ΛΙΓΟΤΕΡΑ ΑΠΟ 12 ΒΗΜΑΤΑ
            '
            If K_SymbT <= 11 Then
                Katanomh = ""
                J = K_SymbT
                For I = J To 11
                    Lin(0) = New String(" ", 18)
                    PrtTam_MisthKat(Prtkin, RstRslt1, Sums, Pososto, Pos, Wlong, K_SymbT, OstrTam, Katanomh)
                    If Trim(Lin(0)) <> "" Then
                        Lin(0) = Lin(0) + New String(" ", 183 - Len(Lin(0)))
                        If Synola = False Then
                            Prt.PutLine(Lin(0) + "3    ", OstrTam & Katanomh)
                        End If
                    End If
                Next I
            End If
            ' ΣΥΝΤΕΛΕΣΤΕΣ ΕΙΣΦΟΡΩΝ ΚΛΠ
            '==================================
            Lin(0) = ""
            Pos = 0
            ' Unlike the first table, row 6 is not added back into row 8, in-kind items are not
            ' deducted, and no employer amounts are added to row 9.
            Sums(7, 0) = Sums(7, 0) + Sums(1, 0) + Sums(4, 0) + Sums(5, 0) + Sums(6, 0)
            Sums(8, 0) = Sums(8, 0) + Sums(0, 0) - Sums(7, 0)
            Sums(9, 0) = Sums(9, 0) + Sums(0, 0) + Sums(2, 0)

            '
            ' ΣΥΝΤΕΛΕΣΤΗΣ ΑΠΟΔΟΧΩΝ ΔΩΡΕΑΝ ΜΕΛΟΥΣ ΝΠΔΔ
            '
            If Prtkin.KposDec <> 0 And ((Prtkin.Kapod = 0 Or Prtkin.Kapod = 6) And (Prtkin.Ketos = 2020 And Prtkin.Kmonth >= 6 And Prtkin.Kmonth <= 12 Or Prtkin.Ketos = 2021 And Prtkin.Kmonth <= 12 Or Prtkin.Ketos = 2022 And Prtkin.Kmonth <= 5) Or (Prtkin.Kapod >= 1 And Prtkin.Kapod <= 3)) Then
                ' Same reduction as the first table, but rows 10, 11 and 6 are not subtracted
                ' here.
                Sums(12, 0) = Sums(12, 0) + Sums(8, 0) * ((10000 - Prtkin.KposDec) / 10000) + Sums(8, 0) * (Prtkin.KposDec / 10000) * ((10000 - Prtkin.KposMon) / 10000)                        ' Ισολ-Ανά-ΤΕΑΔΥΚΕ
            Else
                Sums(12, 0) = Sums(12, 0) + Sums(8, 0)                      ' Υπόλοιπο
            End If
            ' ΠΙΝΑΚΕΣ
            '==================================
            PrtSums_MisthKat(Sums, Pos, AsfHm)
            If Synola = False Then Prt.PutLine(Lin(0) & "3    ", "")
            For I = 0 To 15
                Sums(I, 1) = Sums(I, 1) + Sums(I, 0)
                Sums(I, 2) = Sums(I, 2) + Sums(I, 0)
            Next I
            ' The second table follows folding into column 1, so Pos 1 goes with the combined
            ' employee totals. The parked KposAxia amount is applied to rows 3 and 9 of columns 1
            ' and 2 and added to row 13 of column 2.
            Pos = 1
            Sums(13, 2) = Sums(13, 2) + Sums(13, 1)
            Sums(3, 1) = Sums(3, 1) - Sums(13, 1)
            Sums(9, 1) = Sums(9, 1) - Sums(13, 1)
            Sums(3, 2) = Sums(3, 2) - Sums(13, 1)
            Sums(9, 2) = Sums(9, 2) - Sums(13, 1)
            Lin(0) = ""
            PrtSums_MisthKat(Sums, Pos, AsfHm)
            If Synola = False Then Prt.PutLine(Lin(0) & "3^   ", "")
        End If

        ' Ημερήσιο πρόγραμμα
        '==========================
        If PrtOrar = True And Prtkin.Xhmer <> New String("0", 31) Then
            Wstr = ""
            Kprog = 0
            ' These dates are built as day/month/year strings, so CDate depends on a culture that
            ' reads day first.
            WOrar(0) = CDate("01/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
            WOrar(1) = CDate("01/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
            WOrar(2) = CDate(GetMaxMonthDay(Prtkin.Ketos, Prtkin.Kmonth) & "/" & Prtkin.Kmonth & "/" & Prtkin.Ketos)
            ' Iproslipsi(0) and Iapoxorisi(0) are read as year, month, day at positions 1–4, 5–6
            ' and 7–8. When they fall in the card's month, they move the first or last printed
            ' day. Mid(CStr(...), 4, 7) relies on a two-digit day and month to pick "MM/YYYY".
            If Prtkin.Kmonth = Val(Mid(Prtkin.Iproslipsi(0), 5, 2)) And Prtkin.Ketos = Val(Mid(Prtkin.Iproslipsi(0), 1, 4)) Then
                WOrar(1) = CDate(Mid(Prtkin.Iproslipsi(0), 7, 2) & "/" & Mid(CStr(WOrar(0)), 4, 7))
            End If
            If Prtkin.Kmonth = Val(Mid(Prtkin.Iapoxorisi(0), 5, 2)) And Prtkin.Ketos = Val(Mid(Prtkin.Iapoxorisi(0), 1, 4)) Then
                WOrar(2) = CDate(Mid(Prtkin.Iapoxorisi(0), 7, 2) & "/" & Mid(CStr(WOrar(0)), 4, 7))
            End If
            Wstr = ""
            Kprog = 0
            For I = 0 To 30
                ' Only days between the hiring and leaving bounds are considered. Before adding a
                ' sixth entry, the full line of five is padded, written with tag "4" and cleared.
                If WOrar(0) >= WOrar(1) And WOrar(0) <= WOrar(2) Then
                    If Kprog = 5 Then
                        Wstr = Wstr + New String(" ", 183 - Len(Wstr))
                        Prt.PutLine(Wstr + "4    ", OstrTam & Katanomh)
                        Wstr = ""
                        Kprog = 0
                    End If
                    ' A day is printed when its Xhmer flag is "1" and its Xadia flag is "0". Each
                    ' entry is a three-letter day name, a two-digit day, the unpadded month and
                    ' the four Xores values.
                    If Mid(Prtkin.Xhmer, I + 1, 1) = "1" And Mid(Prtkin.Xadia, I + 1, 1) = "0" Then
                        Wstr = Wstr + Left(Hmera(WOrar(0)), 3) & " " &
                            IIf(DateAndTime.Day(WOrar(0)) <= 9, "0" & CStr(DateAndTime.Day(WOrar(0))), CStr(DateAndTime.Day(WOrar(0)))) & "/" & Month(WOrar(0)) & " " &
                            Prtkin.Xores(I, 0) & " " & Prtkin.Xores(I, 1) & " " & Prtkin.Xores(I, 2) & " " & Prtkin.Xores(I, 3) & " "
                        Kprog = Kprog + 1
                    End If
                End If
                ' Advances the cursor one day through the OLE date value and stops when the month
                ' changes, so short months end before index 30.
                WOrar(0) = Date.FromOADate(WOrar(0).ToOADate + 1)
                If Month(WOrar(0)) <> Prtkin.Kmonth Then Exit For
            Next I
            ' Flushes a partial last line, then writes a blank line tagged "4^" to close the
            ' schedule.
            If Wstr <> "" Then
                Wstr = Wstr + New String(" ", 183 - Len(Wstr))
                Prt.PutLine(Wstr + "4    ", OstrTam & Katanomh)
            End If
            Prt.PutLine(New String(" ", 183) + "4^   ", OstrTam & Katanomh)
        End If

    End Sub

End Module
