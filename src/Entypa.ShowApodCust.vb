' Draws a customized payment-receipt (payslip) page for one employee as an in-memory bitmap shown
' in Pict0. The page is built from the current row of RstRslt1, one Ergaz-Company row fetched into
' RstRslt2 and the Kin record filled by LoadKinKin and CalcKinSums. Drawing runs top to bottom
' through class-level CurrentX/CurrentY and the loop counter I, which the method shares with the
' rest of the form. Each row is drawn and then CurrentY moves down one font height, so row order
' on the page is the order of the code. RstRslt1 must already sit on a row before the call, and
' RstRslt2 must be closed, because it is opened here and closed again at the end.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits Form

#Region "Apodeikseis Customized"


    ''' <summary>
    ''' Amounts are laid out as fixed-width text built with Space(), so columns line up by character
    ''' count, not by measured pixel widths. Space raises an error for a negative count, so every
    ''' label and formatted amount must fit the width it is padded to.
    ''' </summary>
    Private Sub ShowApodCust()

        ' One recordset serves both code-table lookups below; it is closed after each lookup so it
        ' can be opened again.
        Dim Codrs As Recordset = New RecordsetClass()
        ' Ws(0) holds the label or line being assembled and Ws(1) holds the formatted number that
        ' is padded onto it.
        Dim Ws(0 To 1) As String
        ' Accumulator for sums kept in hundredths, as the Kin amounts are; it is divided by 100
        ' only when formatted.
        Dim Wl As Integer

        ' A new page of the picture's size is made and cleared first, and the scrollbars reset to
        ' the top-left, so nothing from a previously shown slip remains.
        Pict0.Image = New Bitmap(Pict0.Width, Pict0.Height)
        Graphics.FromImage(Pict0.Image).Clear(Color.White)

        ' A WinForms scrollbar can only reach Maximum - LargeChange + 1, so this sets the
        ' reachable value to the overflow of the picture past the frame. For example, Width 1500,
        ' Frame.Width 1000 and LargeChange 10 give Maximum 509 and a furthest value of 500.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' Body text is 11-point regular; later sections switch bold on and off, and each switch
        ' must be undone before the next regular row.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 11)
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)

        ' Single quotes in both keys are doubled so they stay inside the SQL literals, and "" &
        ' turns a Null first field into an empty string. The six Company columns come last in the
        ' select list, so Fields.Count - 6 through Count - 1 reach CafmTayf, Cepon, CeidComp,
        ' Codos, Cpolh and Ctk in that order, whatever the number of Ergaz columns.
        RstRslt2.Open("Select Ergaz.*,CafmTayf,Cepon,CeidComp,Codos,Cpolh,Ctk From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(Lrec, "'", "''") & "' And Ecode='" & Replace("" & RstRslt1.Fields(0).Value, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ' With no matching row the page stays a blank white bitmap with reset scrollbars, Kin is
        ' not loaded, and RstRslt2 is still closed at the end.
        If RstRslt2.RecordCount > 0 Then

            ' The key set here tells LoadKinKin which record to load: company, employee code from
            ' the fetched row, year Letos(0), month Lapo and the code in RstRslt1's second field.
            ' Every Kin field drawn below is read after LoadKinKin and CalcKinSums, so both calls
            ' must stay ahead of the drawing.
            Kin.Ccode = Lrec
            Kin.Ecode = RstRslt2.Fields(1).Value
            Kin.Ketos = Letos(0)
            Kin.Kmonth = Lapo
            Kin.Kapod = RstRslt1.Fields(1).Value
            LoadKinKin(Kin, True, False, True, False, False, False, False, False)
            CalcKinSums(Kin)

            ' --------------------------------------- Εταιρία
            CurrentX = 3
            CurrentY = 7
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 3
            ' Count - 5 is Cepon, drawn bold as the first header line; Count - 4 follows in
            ' regular weight.
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Each row moves down one line of the font, as VB6's Print did; the cost row alone is
            ' followed on its line by the payable amount.
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 4).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            ' Count - 3, - 2 and - 1 (Codos, Cpolh, Ctk) are trimmed and joined with single spaces
            ' on one line.
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 3).Value) & " " &
                            Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 2).Value) & " " &
                            Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value),
                                                Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            ' Count - 6 is CafmTayf, shown after the fixed prefix.
            Graphics.FromImage(Pict0.Image).DrawString("Α.Φ.Μ.:" & Trim(RstRslt2.Fields(RstRslt2.Fields.Count - 6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            ' The rule is drawn at the current row. Drawing a single space leaves no mark, so the
            ' step after it simply leaves one font height of space under the rule. The same
            ' three-line pattern separates every section below.
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            ' --------------------------------------- ΑΠΟΔΕΙΞΗ ΠΛΗΡΩΜΗΣ
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 34) & "ΑΠΟΔΕΙΞΗ ΠΛΗΡΩΜΗΣ  (ΕΚΚΑΘΑΡΙΣΗΣ)", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            '  --------------------------------------- ΠΕΡΙΟΔΟΙ EK ΕΩΣ
            Wdate = CDate("01/" & Trim(Lapo) & "/" & Letos(0))
            Ws(0) = Mhnas(Wdate) & " " & Letos(0)

            CurrentX = 3
            ' Centres the title in a 100-character line: a 12-character title gets (100 - 12) / 2
            ' = 44 spaces. CInt rounds halves to even, so a 13-character title gets 43.5 rounded
            ' to 44.
            Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, CInt((100 - Len(Ws(0))) / 2)) & Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            CurrentX = 50
            ' The period line repeats the month text and year, followed by RstRslt1's second field
            ' as rendered by FixApod.
            Graphics.FromImage(Pict0.Image).DrawString("ΠΕΡΙΟΔΟΙ:" & Trim(Mhnas(Wdate)) & " " & Letos(0) & " (" & Trim(FixApod(RstRslt1.Fields(1).Value)) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            ' --------------------------------------- ΑΡΜ - ΣΣΕ
            CurrentX = 3
            ' The registry value from field 1 is padded to 25 characters, and the Kin.KsymbLekt
            ' text is cut to 44 and padded to 45, so the right-hand column starts at the same
            ' character position on each row.
            Graphics.FromImage(Pict0.Image).DrawString("ΑΡ.ΜΗΤΡΩΟΥ     :" & RstRslt2.Fields(1).Value & Space(25 - Len(RstRslt2.Fields(1).Value)) & "Σ.Σ.Ε.         :" & Strings.Left(Kin.KsymbLekt, 44) & Space(45 - Len(Strings.Left(Kin.KsymbLekt, 44))), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' --------------------------------------- ΣΥΝΟΛΟ ΑΠΟΔΟΧΩΝ ΣΣΕ
            If Kin.IergApod > Kin.Ksepidomata(0) Then
                Wl = Kin.IergApod
            Else
                Wl = Kin.Ksepidomata(0)
            End If
            I = 1
            Do Until I > 28
                If Kin.Ksposo(I - 1, 0) + Kin.Ksposo(I - 1, 1) <> 0 Then Wl = Wl + Kin.Ksepidomata(I)
                I += 1
            Loop
            ' Hundredths become currency text: 123456 gives "1,234.56", which is then left-padded
            ' with 4 spaces to 12 characters.
            Ws(1) = Format(Wl / 100, "#,###,##0.00")
            Ws(1) = Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            ' First and last name are joined, cut to 24 characters and padded to 25, so there is
            ' always at least one space before the second label.
            Graphics.FromImage(Pict0.Image).DrawString("ΟΝΟΜΑΤΕΠΩΝΥΜΟ  :" & Strings.Left(Trim(RstRslt2.Fields(2).Value) & " " & Trim(RstRslt2.Fields(3).Value), 24) & Space(25 - Len(Strings.Left(Trim(RstRslt2.Fields(2).Value) & " " & Trim(RstRslt2.Fields(3).Value), 24))) & "ΑΠΟΔΟΧΕΣ Σ.Σ.Ε.:" & Ws(1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' --------------------------------------- ΑΜΚΑ ΣΣΕ
            CurrentX = 3
            ' Field 62 is used by position, so the Ergaz column order must not change.
            Graphics.FromImage(Pict0.Image).DrawString("ΑΜΚΑ           :" & RstRslt2.Fields(62).Value & Space(25 - Len(RstRslt2.Fields(62).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Ws(0) = ""
            ' The cost-centre name is looked up under the key "05" plus the first four characters
            ' of field 21, trimmed. The shown text is the slice of Cline given by
            ' Codes(1).FldStart(0) and FldLen(0); with no matching code row the label is followed
            ' only by padding.
            Codrs.Open("Select Cline From Codes Where Ccode='05" & Replace(Trim(Mid(RstRslt2.Fields(21).Value, 1, 4)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Codrs.RecordCount > 0 Then
                Ws(0) = Mid(Codrs.Fields(0).Value, Codes(1).FldStart(0), Codes(1).FldLen(0))
            End If
            Codrs.Close()
            ' --------------------------------------- ΚΕΝΤΡΟ ΚΟΣΤΟΥΣ ΜΙΣΘΟΣ ΣΥΜΦ
            Ws(1) = Format(RstRslt2.Fields(82).Value / 100, "#,###,##0.00")
            Ws(1) = Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("ΚΕΝΤΡΟ ΚΟΣΤΟΥΣ :" & Strings.Left(Ws(0), 24) & Space(25 - Len(Strings.Left(Ws(0), 24))) & "ΜΙΣΘΟΣ ΣΥΜΦΩΝ. :" & Ws(1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' --------------------------------------- ΕΙΔΙΚΟΤΗΤΑ ΣΣΕ
            Ws(0) = ""
            ' Same lookup as above with prefix "01" and field 125; "" & turns a Null field into an
            ' empty key suffix rather than an error.
            Codrs.Open("Select Cline From Codes Where Ccode='01" & Replace("" & RstRslt2.Fields(125).Value, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Codrs.RecordCount > 0 Then
                Ws(0) = Mid(Codrs.Fields(0).Value, Codes(1).FldStart(0), Codes(1).FldLen(0))
            End If
            Codrs.Close()
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("ΕΙΔΙΚΟΤΗΤΑ     :" & Strings.Left(Ws(0), 24) & Space(25 - Len(Strings.Left(Ws(0), 24))), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            CurrentX = 3
            ' Column header for the breakdown: earnings amounts end at character 87 and deductions
            ' at character 100, matching the padding used in the rows below.
            Graphics.FromImage(Pict0.Image).DrawString("ΑΝΑΛΥΣΗ ΜΙΣΘΟΔΟΣΊΑΣ                                                            ΑΠΟΔΟΧΈΣ    ΚΡΑΤΗΣΕΙΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' --------------------------------------- ΒΑΣΙΚΟΣ ΜΙΣΘΟΣ ΣΣΕ
            Ws(0) = Format(IIf(Kin.IergApod > Kin.Ksepidomata(0), Kin.IergApod, Kin.Ksepidomata(0)) / 100, "#,###,##0.00")
            Ws(0) = Space(12 - Len(Ws(0))) & Ws(0)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("ΒΑΣΙΚΟΣ ΜΙΣΘΟΣ/ΗΜΕΡΟΜΊΣΘΙΟ" & Space(49) & Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' --------------------------------------- ΕΠΙΔΟΜΑΤΑ ΣΣΕ
            I = 1
            Do Until I > 28
                If Kin.Ksposo(I - 1, 0) + Kin.Ksposo(I - 1, 1) <> 0 Then
                    Ws(0) = Kin.KsymbEpiLekt(I) & Space(75 - Len(Kin.KsymbEpiLekt(I)))
                    Ws(1) = Format((Kin.Ksposo(I - 1, 0) + Kin.Ksposo(I - 1, 1)) / 100, "#,###,##0.00")
                    Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
                    CurrentX = 3
                    Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + Pict0.Font.Height
                End If
                I += 1
            Loop
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            '   ---------------------------------------
            '   ΕΡΓΑΣΙΑ ΜΗΝΟΣ
            Ws(0) = "ΕΡΓΑΣΙΑ ΜΗΝΟΣ                                           ΗΜΕΡΕΣ"
            ' Kin.Khmeres is held in thousandths, so 25000 shows as "25.00" days.
            Ws(1) = Format(Kin.Khmeres / 1000, "###0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1) & " "
            ' The month's work amount is Kin.Kmisthos plus the first column of all 30 Ksposo rows
            ' (0 to 29). This is a wider range than the 28 allowance rows listed above.
            Wl = Kin.Kmisthos
            I = 0
            Do Until I > 29
                Wl = Wl + Kin.Ksposo(I, 0)
                I += 1
            Loop
            Ws(1) = Format(Wl / 100, "#,####,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            '   ---------------------------------------
            '    ΑΣΘΕΝΕΙΑ
            If Kin.Kaxia3 <> 0 Then
                Ws(0) = "ΑΣΘΕΝΕΙΑ                                                ΗΜΕΡΕΣ"
                Ws(1) = Format((Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) / 10, "###0.00")
                Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1) & " "
                Wl = Kin.Kaxia3
                I = 0
                Do Until I > 29
                    Wl = Wl + Kin.Ksposo(I, 1)
                    I += 1
                Loop
                Ws(1) = Format(Wl / 100, "#,####,##0.00")
                Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
                CurrentX = 3
                Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + Pict0.Font.Height
                ' --------------------------------------- ΕΠΙΔΟΤΗΣΗ ΑΣΘΕΝΕΙΑΣ
                Ws(0) = "ΕΠΙΔΟΤΗΣΗ ΑΣΘΕΝΕΙΑΣ                                                        "
                Wl = Kin.Kepidoma
                ' The sickness subsidy is shown negated: a Kin.Kepidoma of 15000 prints as
                ' "-150.00".
                Ws(1) = Format((-1 * Wl) / 100, "#,####,##0.00")
                Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
                CurrentX = 3
                Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + Pict0.Font.Height
            End If
            '   ---------------------------------------
            '    ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ
            If Kin.KprosDoro <> 0 Then
                Ws(0) = "ΠΡΟΣΑΥΞΗΣΗ ΔΩΡΟΥ                                                           "
                Wl = Kin.KprosDoro
                Ws(1) = Format(Wl / 100, "#,####,##0.00")
                Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
                CurrentX = 3
                Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + Pict0.Font.Height
            End If
            ' ---------------------------------------
            ' ΥΠΕΡΕΡΓΑΣΙΑ/ΝΥΧΤΕΡΙΝΗ/κλπ
            For I = 0 To 7
                If Kin.Kaxia(I) <> 0 Then
                    Ws(0) = ""
                    Select Case I
                        Case 0
                            Ws(0) = "ΥΠΕΡΕΡΓΑΣΙΑ 1.20                                          ΩΡΕΣ"
                        Case 1
                            Ws(0) = "ΕΠΙΠΛΕΟΝ ΩΡΕΣ                                             ΩΡΕΣ"
                        Case 2
                            Ws(0) = "ΥΠΕΡΩΡΙΑ 1,40                                             ΩΡΕΣ"
                        Case 3
                            Ws(0) = "ΥΠΕΡΩΡΙΑ 1,60                                             ΩΡΕΣ"
                        Case 4
                            ' The label for item 4 depends on the year and month of Kin: periods
                            ' from the coded year and month onward get the first label, and
                            ' earlier ones get the other.
                            If Kin.Ketos > 2021 Or (Kin.Ketos = 2021 And Kin.Kmonth >= 10) Then
                                Ws(0) = "ΥΠΕΡΩΡΙΑ 2,20                                             ΩΡΕΣ"
                            Else
                                Ws(0) = "ΥΠΕΡΩΡΙΑ 1,80                                             ΩΡΕΣ"
                            End If
                        Case 5
                            Ws(0) = "ΝΥΧΤΕΡΙΝΑ                                                 ΩΡΕΣ"
                        Case 6
                            Ws(0) = "ΚΥΡΙΑΚΕΣ/ΑΡΓΙΕΣ                                           ΩΡΕΣ"
                        Case 7
                            Ws(0) = "ΝΥΧΤΕΡΙΝΕΣ ΚΥΡΙΑΚΕΣ/ΑΡΓΙΕΣ                                ΩΡΕΣ"
                    End Select
                    Ws(1) = Format(Kin.Khours(I) / 10, "###0.00")
                    Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1) & " "
                    Ws(1) = Format(Kin.Kaxia(I) / 100, "#,####,##0.00")
                    Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
                    CurrentX = 3
                    Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + Pict0.Font.Height
                End If
            Next
            '   ---------------------------------------
            '    BONUS
            If Kin.Kprim <> 0 Then
                ' The bonus uses a 25-wide pad after a shorter fixed label instead of the 12-wide
                ' pad used by other earnings rows.
                Ws(0) = "BONUS                                                         "
                Ws(1) = Format(Kin.Kprim / 100, "#,###,##0.00")
                Ws(0) = Ws(0) & Space(25 - Len(Ws(1))) & Ws(1)
                CurrentX = 3
                Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + Pict0.Font.Height
            End If
            ' ---------------------------------------
            'Υπόλοιπο οικειοθελούς παροχής
            Ws(0) = "ΥΠΟΛΟΙΠΟ ΟΙΚΕΙΟΘΕΛΟΥΣ ΠΑΡΟΧΗΣ                                 "
            ' The label row is drawn even when the condition is zero; only the amount is appended
            ' conditionally.
            If Kin.IepidAxia(0) <> 0 Then Ws(1) = Format(Kin.KepidAxia(0) / 100, "#,###,##0.00") : Ws(0) = Ws(0) & Space(25 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height


            '   ---------------------------------------
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            '   ΑΠΟΔΟΧΕΣ ΠΡΟΚΑΤΑΚΡΑΤΗΣΕΙΣ
            For I = 0 To 11
                If Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1) <> 0 Then
                    Ws(0) = Kin.KtamLekt(I) & Space(75 - Len(Kin.KtamLekt(I)))
                    Ws(1) = Format((Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1)) / 100, "#,###,##0.00")
                    Ws(0) = Ws(0) & Space(13) & Space(12 - Len(Ws(1))) & Ws(1)
                    CurrentX = 3
                    Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + Pict0.Font.Height
                End If
            Next
            '   ---------------------------------------
            '   ΦΟΡΟΣ
            Ws(0) = "ΦΟΡΟΣ" & Space(70)
            ' Tax is the sum of both Kfmy entries, printed in the deductions column even when it
            ' is zero.
            Ws(1) = Format((Kin.Kfmy(0) + Kin.Kfmy(1)) / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(13) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            '   ΕΙΔΙΚΗ ΕΙΣΦΟΡΑ ΑΛΛΗΛΕΓΓΥΗΣ
            Ws(0) = "ΕΙΔΙΚΗ ΕΙΣΦΟΡΑ ΑΛΛΗΛΕΓΓΥΗΣ" & Space(49)
            Ws(1) = Format(Kin.KeisfAll / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(13) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' ---------------------------------------
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            ' ΣΥΝΟΛΑ
            Ws(0) = Space(68) & "ΣΥΝΟΛΑ "
            ' The totals come from Kin.Sapod and Kin.Skrat as they stand after the CalcKinSums
            ' call above, placed under the earnings and deductions columns.
            Ws(1) = Format(Kin.Sapod / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1) & " "
            Ws(1) = Format(Kin.Skrat / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            ' ΗΜΕΡΟΜΙΣΘΙΑ ΙΚΑ
            Ws(0) = "ΗΜΕΡΟΜΙΣΘΙΑ ΙΚΑ   " & Space(12 - Len(CStr(Kin.Kdays))) & CStr(Kin.Kdays) & Space(33) & "ΠΡΟΚΑΤΑΒΟΛΗ "
            Ws(1) = Format((Kin.Kprokat(0) + Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3)) / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' ΕΡΓΟΔΟΤΙΚΗ ΕΙΣΦΟΡΑ
            Ws(0) = "ΕΡΓΟΔΟΤΙΚΗ ΕΙΣΦΟΡΑ"
            ' The employer contribution is summed over both columns of the 12 KergodAx entries. Wl
            ' is kept after this, because the cost line below reuses it.
            Wl = 0
            For I = 0 To 11
                Wl = Wl + Kin.KergodAx(I, 0) + Kin.KergodAx(I, 1)
            Next
            Ws(1) = Format(Wl / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' ΚΟΣΤΟΣ
            Ws(0) = "ΚΟΣΤΟΣ            "
            ' Cost is total earnings plus employer contribution: 120000 + 27000 hundredths prints
            ' "1,470.00".
            Ws(1) = Format((Kin.Sapod + Wl) / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1) & Space(33)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' CurrentX moves past the measured width of the cost text and CurrentY is not
            ' advanced, so the bold payable amount is drawn on the same line.
            CurrentX = CurrentX + Graphics.FromImage(Pict0.Image).MeasureString(Ws(0), Pict0.Font).Width
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            ' ΠΛΗΡΩΤΕΟ
            Ws(0) = "   ΠΛΗΡΩΤΕΟ "
            Ws(1) = Format(Kin.Splhr / 100, "#,###,##0.00")
            Ws(0) = Ws(0) & Space(12 - Len(Ws(1))) & Ws(1)
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            ' Fixed text followed by the trimmed value of field 32.
            Ws(0) = "ΤΡΑΠΕΖΑ EFG EUROBANK    ΑΡ.ΛΟΓΑΡΙΑΣΜΟΥ " & Trim(RstRslt2.Fields(32).Value)
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' Ο /Η ΛΑΒΩΝ
            Ws(0) = Space(80) & "Ο/Η ΛΑΒΩΝ"
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(Ws(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            Graphics.FromImage(Pict0.Image).DrawLine(Pens.Black, 50, CurrentY, 14210, CurrentY)
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            ' -----------------------------------------------------------------
            CurrentX = 3
            ' Fixed declaration text, one DrawString per line. Trailing spaces inside the strings
            ' add nothing visible.
            Graphics.FromImage(Pict0.Image).DrawString("ΥΠΕΥΘΥΝΗ ΔΗΛΩΣΗ ΕΡΓΑΖΟΜΕΝΟΥ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("Δηλώνω ανεπιφύλακτα ότι κατά την ανωτέρω Μισθολογική Περίοδο πραγματοποίησα τα ως άνω Ημερομίθια   ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("και τις αντίστοιχες ώρες που αναφέρονται στο παρών εκκαθαριστικό σημείωμα - απόδειξη πληρωμής γιά   ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("κανονική εργασία, Υπερωρία, Νυχτερινή Εργασία, Κυριακές ή Εορτές και Αργίες.                        ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("Με την παρούσα Εκκαθάριση και Απόδειξη Πληρωμής δέχομαι ότι εξοφλούνται οι αποδοχές μου γιά         ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("την παραπάνω Μισθολογική Περίοδο και ουδεμία άλλη αξίωση έχω ή διατηρώ απαίτηση εκ του λόγου αυτού  ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("κατά του εργοδότη μου. Η παρούσα της οποίας παρέλαβα όμοιο αντίγραφο αναγνώσθηκε και εφόσον         ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("υπόγραφεται από εμένα καθίσταται έγκυρος για οποιαδήποτε χρήση και ενώπιον παντός Πολιτικού,        ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height
            CurrentX = 3
            Graphics.FromImage(Pict0.Image).DrawString("Διοικητικού και Ποινικού Δικαστηρίου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + Pict0.Font.Height

        End If

        ' Runs on both branches, so RstRslt2 is always closed and can be opened again by the next
        ' call.
        RstRslt2.Close()
        Codrs = Nothing

    End Sub


#End Region


End Class
