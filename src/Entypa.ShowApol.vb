' Renders one sheet of a printed form onto the picture box Pict0 by drawing text at fixed
' coordinates on a copy of a template image. The Pages field picks the sheet. The first sheet
' (Pages = 0) shows company details read from the Company table through MisCon, plus a summary
' grid built from the Sums array and from surcharges derived from the Lprost rates. Any later
' sheet lists up to 14 records from the already open RstRslt1 with running totals kept in Dimina.
' Amounts are held in hundredths and are divided by 100 only for display, and CurrentY carries the
' vertical position from each drawn line to the next.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Imports Microsoft.Office.Interop

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Draws on a clone of Temp(0) or Temp(1), so the templates themselves stay unmarked and each
    ''' call starts from a blank sheet.
    ''' </summary>
    Private Sub ShowApol()

        If Pages = 0 Then 'Prwto Fyllo
            Pict0.Image = Temp(0).Image.Clone '| Load Picture From File

            ' WinForms lets a scrollbar's Value reach only Maximum - LargeChange + 1, so this
            ' Maximum makes the last reachable Value equal the overflow of the picture past the
            ' frame. For example, Pict0.Width 1200, Frame.Width 800 and LargeChange 10 give
            ' Maximum 409 and a reachable Value of 400.
            HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
            HScroll.Minimum = 0
            HScroll.Value = 0
            HScroll.Minimum = 0
            HScroll.Value = 0
            VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
            VScroll.Minimum = 0
            VScroll.Value = 0
            VScroll.Minimum = 0
            VScroll.Value = 0
            ' Single quotes are doubled so the company code, taken as 10 characters of Lrec from
            ' RecCnt, stays one literal. A keyset cursor
            ' is what gives RecordCount a real count.
            RstRslt2.Open("Select Cdoy,CafmTayf,Carfak,Cepon,Cpateras,Ceidcomp,Codos,Cpolh,Ctk,Cthlef From Company Where Ccode='" & Replace(VB.Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            ' With no matching company row, only the blank template is shown, but the recordset is
            ' still closed below.
            If RstRslt2.RecordCount > 0 Then
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                CurrentY = 106
                CurrentX = 357
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = CurrentY + 8 + 15
                CurrentX = 233

                Graphics.FromImage(Pict0.Image).DrawString(Letos(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' The next field starts at 233 + 606.67 = 839.67 on the same line.
                CurrentX = CurrentX + 606 + 0.6666666666666666#
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 9.333333333333334 + 17
                CurrentX = 150
                ' Lapo is followed by ten spaces and the last two characters of Letos(0).
                Graphics.FromImage(Pict0.Image).DrawString(Lapo & "          " & VB.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 145.33333333333334 + 15
                CurrentX = 310
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 703
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 7.333333333333333 + 20
                CurrentX = 607
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                CurrentY = CurrentY + 9.333333333333334 + 13
                CurrentX = 287
                ' Fields 6, 7 and 8 are trimmed and joined with single spaces into one line.
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(6).Value) & " " & VB.Trim(RstRslt2.Fields(7).Value) & " " & VB.Trim(RstRslt2.Fields(8).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                CurrentX = 680
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 8 + 13
                CurrentX = 680
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


                CurrentY = CurrentY + 66.66666666666667 + 80
                ' Three grid rows, 30 units apart. A row whose count Sums(I, 0) is zero is left
                ' blank, but Y still advances, so each row keeps its fixed place on the template.
                For I = 0 To 2
                    If Sums(I, 0) <> 0 Then
                        CurrentX = 177
                        ' Each value is right-padded to a fixed character width. A formatted
                        ' string longer than that width makes the space count negative, and New
                        ' String then throws.
                        Wstr = VB.Trim(VB.Format(Sums(I, 0), "#####0"))
                        Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        If Sums(I, 1) <> 0 Then
                            CurrentX = 230
                            ' Sums values are in hundredths. For example, 123456 becomes
                            ' "1,234.56" (8 characters) and gets 5 leading spaces to fill 13.
                            Wstr = VB.Trim(VB.Format(Sums(I, 1) / 100, "##,###,##0.00"))
                            Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        If Sums(I, 2) <> 0 Then
                            CurrentX = 340
                            Wstr = VB.Trim(VB.Format(Sums(I, 2) / 100, "##,###,##0.00"))
                            Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        ' The difference column is gated on column 1 being nonzero, not on the
                        ' difference itself. For example, Sums(I, 1) = 50000 and Sums(I, 2) =
                        ' 12000 print 380.00.
                        If Sums(I, 1) <> 0 Then
                            CurrentX = 450
                            Wstr = VB.Trim(VB.Format((Sums(I, 1) - Sums(I, 2)) / 100, "##,###,##0.00"))
                            Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        If Sums(I, 3) <> 0 Then
                            CurrentX = 557
                            Wstr = VB.Trim(VB.Format(Sums(I, 3) / 100, "##,###,##0.00"))
                            Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        If Sums(I, 4) <> 0 Then
                            CurrentX = 690
                            Wstr = VB.Trim(VB.Format(Sums(I, 4) / 100, "###,##0.00"))
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        If Sums(I, 5) <> 0 Then
                            CurrentX = 807
                            Wstr = VB.Trim(VB.Format(Sums(I, 5) / 100, "###,##0.00"))
                            Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If

                    End If
                    CurrentY = CurrentY + 30
                Next I

                ' The totals row prints count, column 1, column 2 and their difference even when
                ' they are zero. Columns 3 to 5 are printed only when their sum is nonzero.
                CurrentY = CurrentY + 3.3333333333333335
                CurrentX = 177
                Wstr = VB.Trim(VB.Format(Sums(0, 0) + Sums(1, 0) + Sums(2, 0), "#####0"))

                Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 230
                Wstr = VB.Trim(VB.Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1)) / 100, "##,###,##0.00"))

                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 340
                Wstr = VB.Trim(VB.Format((Sums(0, 2) + Sums(1, 2) + Sums(2, 2)) / 100, "##,###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 450
                Wstr = VB.Trim(VB.Format((Sums(0, 1) + Sums(1, 1) + Sums(2, 1) - Sums(0, 2) - Sums(1, 2) - Sums(2, 2)) / 100, "##,###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                If Sums(0, 3) + Sums(1, 3) + Sums(2, 3) <> 0 Then
                    CurrentX = 557
                    Wstr = VB.Trim(VB.Format((Sums(0, 3) + Sums(1, 3) + Sums(2, 3)) / 100, "##,###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If (Sums(0, 4) + Sums(1, 4) + Sums(2, 4)) <> 0 Then
                    CurrentX = 690
                    Wstr = VB.Trim(VB.Format((Sums(0, 4) + Sums(1, 4) + Sums(2, 4)) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(0, 5) + Sums(1, 5) + Sums(2, 5) <> 0 Then
                    CurrentX = 807
                    Wstr = VB.Trim(VB.Format((Sums(0, 5) + Sums(1, 5) + Sums(2, 5)) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentY = CurrentY + 22.666666666666668
                ' Totals are reset so that a zero rate leaves them 0, and the column sums and the
                ' grand total below then add nothing for that rate.
                Total(0) = 0
                Total(1) = 0
                Total(2) = 0
                ' Lprost values are percentages in hundredths. For example, 2300 prints as 23.00
                ' and multiplies by 0.23, so a column 3 sum of 100000 (1000.00) gives Total(0) =
                ' 23000 (230.00).
                If Lprost(0) <> 0 Then 'FPA
                    CurrentX = 230
                    Wstr = VB.Trim(VB.Format(Lprost(0) / 100, "##0.00"))
                    Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' This nudge of 6.67 plus the 16 added after drawing equals the 22.67 of the
                    ' Else branch, so the next line lands at the same Y whether or not a rate is
                    ' set.
                    CurrentY = CurrentY + 6.666666666666667
                    CurrentX = 557
                    ' The product passes through RoundNum with 0 before being stored, in the same
                    ' hundredths units as Sums.
                    Total(0) = RoundNum((Sums(0, 3) + Sums(1, 3) + Sums(2, 3)) * (Lprost(0) / 10000), 0)
                    Wstr = VB.Trim(VB.Format(Total(0) / 100, "##,###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + 16
                Else
                    CurrentY = CurrentY + 22.666666666666668
                End If

                CurrentY = CurrentY + 6.666666666666667
                ' One rate, Lprost(1), drives two surcharges: Total(1) on column 4 and Total(2) on
                ' column 5. Each is printed only when its result is nonzero.
                If Lprost(1) <> 0 Then 'Foros
                    CurrentX = 230
                    Wstr = VB.Trim(VB.Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + 6.666666666666667
                    CurrentX = 690
                    Total(1) = RoundNum((Sums(0, 4) + Sums(1, 4) + Sums(2, 4)) * (Lprost(1) / 10000), 0)
                    If Total(1) <> 0 Then
                        Wstr = VB.Trim(VB.Format(Total(1) / 100, "###,##0.00"))
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                    CurrentX = 807
                    Total(2) = RoundNum((Sums(0, 5) + Sums(1, 5) + Sums(2, 5)) * (Lprost(1) / 10000), 0)
                    If Total(2) <> 0 Then
                        Wstr = VB.Trim(VB.Format(Total(2) / 100, "###,##0.00"))
                        Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                    CurrentY = CurrentY + 16
                Else
                    CurrentY = CurrentY + 22.666666666666668
                End If
                CurrentY = CurrentY + 16

                ' Each column sum is printed with its own surcharge added. Column 3 takes
                ' Total(0), column 4 takes Total(1) and column 5 takes Total(2).
                If (Sums(0, 3) + Sums(1, 3) + Sums(2, 3)) <> 0 Then
                    CurrentX = 557
                    Wstr = VB.Trim(VB.Format((Sums(0, 3) + Sums(1, 3) + Sums(2, 3) + Total(0)) / 100, "##,###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If (Sums(0, 4) + Sums(1, 4) + Sums(2, 4)) <> 0 Then
                    CurrentX = 690
                    Wstr = VB.Trim(VB.Format((Sums(0, 4) + Sums(1, 4) + Sums(2, 4) + Total(1)) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(0, 5) + Sums(1, 5) + Sums(2, 5) <> 0 Then
                    CurrentX = 807
                    Wstr = VB.Trim(VB.Format((Sums(0, 5) + Sums(1, 5) + Sums(2, 5) + Total(2)) / 100, "###,##0.00"))
                    Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentY = CurrentY + 31.333333333333332
                ' Total(1) and Total(2) are repeated in column 557 on separate lines, each drawn
                ' only when nonzero, with Y advancing either way.
                If Total(1) <> 0 Then
                    CurrentX = 557
                    Wstr = VB.Trim(VB.Format(Total(1) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentY = CurrentY + 31.333333333333332
                If Total(2) <> 0 Then
                    CurrentX = 557
                    Wstr = VB.Trim(VB.Format(Total(2) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' Grand total: columns 3, 4 and 5 across all three rows plus all three surcharges,
                ' always printed.
                CurrentY = CurrentY + 33.333333333333336
                CurrentX = 557
                Wstr = VB.Trim(VB.Format((Sums(0, 3) + Sums(1, 3) + Sums(2, 3) + Sums(0, 4) + Sums(1, 4) + Sums(2, 4) + Sums(0, 5) + Sums(1, 5) + Sums(2, 5) + Total(0) + Total(1) + Total(2)) / 100, "##,###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            ' The recordset is closed on both the found and not-found paths. An ADODB Recordset
            ' that is still open cannot be opened again on the next call.
            RstRslt2.Close()

        Else
            Pict0.Image = Temp(1).Image.Clone '| Load Picture From File

            HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
            HScroll.Minimum = 0
            HScroll.Value = 0
            HScroll.Minimum = 0
            HScroll.Value = 0
            VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
            VScroll.Minimum = 0
            VScroll.Value = 0
            VScroll.Minimum = 0
            VScroll.Value = 0
            ' Recno counts the records drawn on this sheet, and Dimina(1, 0..5) holds the sheet
            ' totals. Both start from zero on every later sheet.
            Recno = 0
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
            CurrentY = 213
            Dimina(1, 0) = 0
            Dimina(1, 1) = 0
            Dimina(1, 2) = 0
            Dimina(1, 3) = 0
            Dimina(1, 4) = 0
            Dimina(1, 5) = 0
            ' Each pass draws the record RstRslt1 is positioned on. The first pass runs before any
            ' EOF check, so the recordset must be on a record when this branch is entered.
            Do
                AddOneApol() 'To DOCUMENTS

                ' After AddOneApol, the values read from Dimina(0, 0..5) are added into the sheet
                ' totals. Index 0 is summed too, though only 1 to 5 are printed.
                For I = 0 To 5   'Teleytaia line
                    Dimina(1, I) = Dimina(1, I) + Dimina(0, I)
                Next I
                CurrentX = 70
                ' Each record takes two text lines built from RstRslt1 fields 76 to 82: two
                ' columns at X 70 and X 390, 12 units apart.
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(76).Value) & " " & VB.Trim(RstRslt1.Fields(77).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 390
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(79).Value) & " " & VB.Trim(RstRslt1.Fields(80).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 12
                CurrentX = 70
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(78).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 390
                Graphics.FromImage(Pict0.Image).DrawString(VB.Trim(RstRslt1.Fields(81).Value) & " " & VB.Trim(RstRslt1.Fields(82).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 583
                ' Amount columns for the record, in hundredths. The column at 810 is Dimina(0, 1)
                ' minus Dimina(0, 2).
                Wstr = VB.Trim(VB.Format(Dimina(0, 1) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 703
                Wstr = VB.Trim(VB.Format(Dimina(0, 2) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 810
                Wstr = VB.Trim(VB.Format((Dimina(0, 1) - Dimina(0, 2)) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 903
                Wstr = VB.Trim(VB.Format(Dimina(0, 3) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 990
                Wstr = VB.Trim(VB.Format(Dimina(0, 4) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 1080
                Wstr = VB.Trim(VB.Format(Dimina(0, 5) / 100, "###,##0.00"))
                Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' Each record advances Y by 12 + 13.33 + 20 = 45.33 in total. That step is the
                ' same as 680 / 15 used below.
                CurrentY = CurrentY + 13.333333333333334 + 20

                ' EOF is tested only after moving, so the last record is drawn before the loop
                ' stops.
                RstRslt1.MoveNext()

                Recno = Recno + 1
                ' A sheet ends either when records run out or after 14 rows.
                If RstRslt1.EOF Or Recno = 14 Then
                    ' Skips the space of the unused rows so the totals line always lands at the
                    ' same Y. For example, Recno = 10 adds 680 * 4 / 15 = 181.33, which is four
                    ' rows of 45.33.
                    If Recno <> 14 Then CurrentY = CurrentY + 680 * (14 - Recno) / 15
                    CurrentY = CurrentY + 20
                    ' Sheet totals are drawn slightly right of the row columns (590, 707 and 817
                    ' against 583, 703 and 810). The column at 817 again shows column 1 minus
                    ' column 2.
                    CurrentX = 590
                    Wstr = VB.Trim(VB.Format(Dimina(1, 1) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 707
                    Wstr = VB.Trim(VB.Format(Dimina(1, 2) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 817
                    Wstr = VB.Trim(VB.Format((Dimina(1, 1) - Dimina(1, 2)) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 903
                    Wstr = VB.Trim(VB.Format(Dimina(1, 3) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 990
                    Wstr = VB.Trim(VB.Format(Dimina(1, 4) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 1080
                    Wstr = VB.Trim(VB.Format(Dimina(1, 5) / 100, "###,##0.00"))
                    Wstr = New String(" ", 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    ' The only way out of the loop. It leaves RstRslt1 on the first record not yet
                    ' drawn, or at EOF.
                    Exit Do
                End If

            Loop
        End If


    End Sub


End Class
