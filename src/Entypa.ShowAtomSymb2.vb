' Renders the filled-in cover page of an individual contract as an image. The template for the
' current page is copied into Pict0 and the scroll bars are reset. For any page other than 1,
' company data and contract data are then drawn as text at fixed pixel positions. Company columns
' come from a query on RstRslt2, keyed by the first ten characters of Lrec. Contract columns come
' from RstRslt1, which must already be open on the wanted row; many of its fields are addressed
' relative to Fields.Count. CurrentY accumulates from block to block, so adding or removing a step
' shifts every line drawn after it.
Imports Microsoft.VisualBasic.Compatibility.VB6.Support

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
#Region "Δ Η Λ Ω Σ Ε Ι Σ   Ξ Ε Ν Η Σ   Μ Ο Ρ Φ Η Σ"


#Region "Τυπώνει Την Εξωφυλλο Ατομικού Συμβολαίου"
    ''' <summary>
    ''' Draws on a clone of Temp(Pages).Image, so the stored template stays blank and can be reused
    ''' on the next call.
    ''' </summary>
    Private Sub ShowAtomSymb2()
        Pict0.Image = CType(Temp(Pages).Image.Clone, System.Drawing.Image)
        ' A WinForms scroll bar only reaches Maximum - LargeChange + 1 by user input. This setting
        ' makes that limit exactly Pict0.Width - Frame.Width, the offset that brings the image's
        ' right edge into the frame. The vertical bar below follows the same rule.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' Page 1 is shown as the bare template, with no data drawn and no query run.
        If Pages = 1 Then
            Exit Sub
        End If
        ' Doubling single quotes keeps the company code inside the SQL string literal. The keyset
        ' cursor is what makes RecordCount a real count for the test below; a forward-only cursor
        ' would report -1.
        RstRslt2.Open("Select Cepon,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,CafmTayf,Cdoy,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk" _
                   + ",Ythlef,Yafm,Ytayf,Ydoy From Company Where Ccode='" + Replace(Trim$(Mid$(Lrec, 1, 10)), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' The Finally closes RstRslt2 on every path. This includes no matching company and an
        ' exception while drawing, so the next call's Open does not find the recordset still open.
        Try
        If RstRslt2.RecordCount > 0 Then
            ' All positions that follow are pixels on the template image. Each block resets the
            ' font through FontChangeSize before drawing.
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            'Γραψει τις Απαραίτητες Πληροφοριες Για το Συμβολαιο
            Lbprog.LoadDtComp(Trim$(Mid$(Lrec, 1, 10)), Year(Sdate))
            Dim Ttyp As String
            Dim Tsddx As Byte
            Dim Tbddx As Single
            ' Draws Cepon, the first selected column.
            CurrentY = 155 : CurrentX = 213
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' Vertical steps are CInt(CurrentY + n*20/15) plus a fixed gap. For example, 155 +
            ' 26*20/15 = 189.67, which CInt rounds to 190, and adding 20 gives 210.
            CurrentY = CInt(CurrentY + (26 * 20 / 15)) + 20 : CurrentX = 213
            ' Joins Codos, Cpolh and Ctk, in the order they appear in the select list.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt2.Fields(2).Value) + " " + Trim$(RstRslt2.Fields(3).Value) + " " & RstRslt2.Fields(4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (4 * 20 / 15)) + 20 : CurrentX = 293
            ' Fields 8 and 9 are Yepon and Yonoma.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt2.Fields(8).Value) + " " + Trim$(RstRslt2.Fields(9).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (50 * 20 / 15)) + 15 : CurrentX = 213
            ' From here on, the values come from RstRslt1, not from the company query.
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value & " " & Trim$(RstRslt1.Fields(3).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 700
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + (37.5 * 20 / 15)) : CurrentX = 280
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt1.Fields(10).Value) + " " + Trim$(RstRslt1.Fields(11).Value) + " " + Trim$(RstRslt1.Fields(12).Value) + " " + Trim$(RstRslt1.Fields(13).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (8.5 * 20 / 15)) + 20 : CurrentX = 310
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            'ΗΜ.ΕΝΑΡΞΗΣ
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (59 * 20 / 15)) : CurrentX = 280
            ' Fields.Count-2 holds the end date and Fields.Count-3 the start date. When an end
            ' date exists and is not earlier than the start date, the mark goes at x 449;
            ' otherwise it goes at x 633. The comparison works on the raw field values.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) AndAlso Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" _
                     AndAlso RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                CurrentX = 449
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 633
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CInt(CurrentY + (20.5 * 20 / 15)) : CurrentX = 467
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) AndAlso Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) <> "" Then
                ' Reorders a YYYYMMDD value into DD/MM/YYYY using characters 7-8, 5-6 and 1-4.
                Graphics.FromImage(Pict0.Image).DrawString(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 7, 2) + "/" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 5, 2) + "/" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            'ΗΜ. ΤΡΟΠ.ΣΥΜΒΑΣΗΣ
            If Not IsDBNull(RstRslt1.Fields(148).Value) AndAlso Trim$(RstRslt1.Fields(148).Value) <> "" Then
                CurrentX = 620
                Graphics.FromImage(Pict0.Image).DrawString("Ημ.Τροπ.Συμβ.:" + Mid$(RstRslt1.Fields(148).Value, 1, 2) + "/" + Mid$(RstRslt1.Fields(148).Value, 3, 2) + "/" _
                           + Mid$(RstRslt1.Fields(148).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            'ΗΜ. ΛΗΞΗΣ
            CurrentY = CInt(CurrentY + (20.5 * 20 / 15)) : CurrentX = 467
            ' Uses the same test as the mark above, so the printed end date and the mark position
            ' always agree. When the test fails, the text "Αορίστου Χρόνου" is printed instead of
            ' a date.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) AndAlso Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" _
                     AndAlso RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 7, 2) + "/" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 5, 2) + "/" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString("Αορίστου Χρόνου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            Graphics.FromImage(Pict0.Image).DrawString("", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' The two numbers drawn next are the values of Tsddx and Tbddx as passed to CntDH.
            ' Nothing else in this method assigns to them.
            Lbprog.CntDH(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value, Tsddx, Tbddx, RstRslt1.Fields(153).Value)

            CurrentY = CInt(CurrentY + (24.5 * 20 / 15)) + 20 : CurrentX = 370
            ' When field 39 is 0, the Tsddx figure is printed. Any other value prints a fixed note
            ' instead. The same flag also blanks out the schedule rows further down.
            If RstRslt1.Fields(39).Value = 0 Then
                Ttyp = Format$(Tsddx, "##0")
            Else
                Ttyp = "5 ή 6 ΑΝΑΛΟΓΑ ΜΕ ΤΟ ΚΑΤ. ΠΡΟΓΡΑΜΜΑ ΕΠΙΘΕΡΩΡΗΣΗΣ"
            End If
            Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = CInt(CurrentY + (5 * 20 / 15)) + 20 : CurrentX = 370
            ' Tbddx is printed with two decimals, so for example 6.5 becomes "6.50".
            Ttyp = Format$(Tbddx, "##0.00")
            Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = FontChangeSize(Pict0.Font, 2.6)
            CurrentY = CInt(CurrentY + (32.5 * 20 / 15)) + 20 : CurrentX = 127
            ' Fields.Count-4 is read as fixed 5-character slots, holding a start and an end for
            ' each of seven day labels. Day k, counting from 0, uses characters 10k+1 and 10k+6.
            ' For example, ΤΕ with k=2 reads from 21 and 26. This first row uses characters 1-70.
            Ttyp = "ΔΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 6, 5)
            Ttyp &= " ΤΡ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 11, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 16, 5)
            Ttyp &= " ΤΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 21, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 26, 5)
            Ttyp &= " ΠΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 31, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 36, 5)
            Ttyp &= " ΠΑ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 41, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 46, 5)
            Ttyp &= " ΣΑ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 51, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 56, 5)
            Ttyp &= " ΚΥ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 61, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 66, 5)
            ' When field 39 is non-zero, a single space is drawn instead, so the row stays empty.
            If RstRslt1.Fields(39).Value = 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CInt(CurrentY + (15 * 20 / 15)) + 15 : CurrentX = 120
            ' The second row reads characters 71-140 with the same 10-character step per day and
            ' in the same day order. The day labels are replaced by spaces so the values line up
            ' under the first row.
            Ttyp = "   " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 71, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 76, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 81, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 86, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 91, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 96, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 101, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 106, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 111, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 116, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 121, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 126, 5)
            Ttyp &= "    " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 131, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 136, 5)
            If RstRslt1.Fields(39).Value = 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = FontChangeSize(Pict0.Font, 2.6)
            CurrentY = CInt(CurrentY + (15 * 20 / 15)) + 30 : CurrentX = 120
            ' Prints the break description only when Fields.Count-10 is not blank.
            If Not Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value) = "" Then
                Graphics.FromImage(Pict0.Image).DrawString("Διάλειμμα " & RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            If Not Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) = "" Then
                ' The break schedule in Fields.Count-9 uses the same 10-character-per-day layout
                ' as the working hours. Only the last two days' slots are trimmed.
                Ttyp = "Διάλ. ΔΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 1, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 6, 5)
                Ttyp &= " ΤΡ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 11, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 16, 5)
                Ttyp &= " ΤΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 21, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 26, 5)
                Ttyp &= " ΠΕ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 31, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 36, 5)
                Ttyp &= " ΠΑ " + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 41, 5) + "-" + Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 46, 5)
                Ttyp &= " ΣΑ " + Trim$(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 51, 5)) + "-" + Trim$(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 56, 5))
                Ttyp &= " ΚΥ " + Trim$(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 61, 5)) + "-" + Trim$(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 66, 5))
                If RstRslt1.Fields(39).Value = 0 Then
                    Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    Graphics.FromImage(Pict0.Image).DrawString(" ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (22.5 * 20 / 15)) : CurrentX = 380
            ' Prefers the trimmed Fields.Count-11 text. When that field is null or blank, it falls
            ' back to Fields.Count-8, -7 and -6 joined by spaces. Both fallback branches draw the
            ' same text.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) Then
                If Not Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) = "" Then
                    Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) + " " + Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) _
                               + " " + Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) + " " + Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) _
                                    + " " + Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (25 * 20 / 15)) + 20 : CurrentX = 380
            ' Prints the last column of RstRslt1.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = FontChangeSize(Pict0.Font, 4)
            CurrentY = CInt(CurrentY + (11 * 20 / 15)) + 20 : CurrentX = 247
            ' The amount drawn below is the value of Work after this call. It is passed with the
            ' year and month of Sdate and field 58.
            Lbprog.GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
            ' Work is treated as hundredths. For example, 123456 prints as 1,234.56, using the
            ' current culture's separators.
            Ttyp = Format$(Work / 100, "###,##0.00")
            Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + (25 * 20 / 15)) : CurrentX = 322
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value) Then
                ' Characters 8-9 of Fields.Count-13 select the education label. For example, "07"
                ' gives 7, which maps to "Ενιαίο Λύκειο". Val returns 0 for non-numeric text, so
                ' that case, like any code outside 1-19, prints an empty string. A null field
                ' skips this line entirely.
                Select Case Val(Mid$(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value, 8, 2))
                    Case 1
                        Ttyp = "AEI"
                    Case 2
                        Ttyp = "Αλλο"
                    Case 3
                        Ttyp = "Γυμνάσιο"
                    Case 4
                        Ttyp = "Δεν πηγε καθόλου σχολείο"
                    Case 5
                        Ttyp = "Δημοτικό"
                    Case 6
                        Ttyp = "Διδακτορικό"
                    Case 7
                        Ttyp = "Ενιαίο Λύκειο"
                    Case 8
                        Ttyp = "ΙΕΚ με πιστοποίηση"
                    Case 9
                        Ttyp = "ΙΕΚ χωρις πιστοποίηση"
                    Case 10
                        Ttyp = "Μαθητεία"
                    Case 11
                        Ttyp = "Μεταπτυχιακό"
                    Case 12
                        Ttyp = "Πολυκλαδικό"
                    Case 13
                        Ttyp = "ΤΕΕ Α Κυκλου"
                    Case 14
                        Ttyp = "ΤΕΕ Β Κυκλου"
                    Case 15
                        Ttyp = "ΤΕΙ"
                    Case 16
                        Ttyp = "ΤΕΛ"
                    Case 17
                        Ttyp = "ΤΕΣ"
                    Case 18
                        Ttyp = "ΔΙΕΚ"
                    Case 19
                        Ttyp = "ΙΙΕΚ"
                    Case Else
                        Ttyp = ""
                End Select
                Graphics.FromImage(Pict0.Image).DrawString(Ttyp, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        Finally
        RstRslt2.Close()
        End Try
    End Sub
#End Region


#End Region
End Class
