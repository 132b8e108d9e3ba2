Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
    Inherits Form

    Private Sub ShowOristMisth()
        ' Sum0 keeps running totals over all twelve Dimina rows, while Sum keeps only the subtotal
        ' since the last printed monthly line; both use columns 0, 1 and 4 of Dimina.
        Dim Sum0(2) As Integer
        Dim Sum(2) As Integer

        ' The template is cloned so that drawing marks only Pict0's copy; Temp(0) stays blank for
        ' the next call.
        Pict0.Image = Temp(0).Image.Clone
        ' A scrollbar can only reach Maximum - LargeChange + 1, so this scrolls exactly by the
        ' overflow: width 1000, frame 600, LargeChange 50 gives Maximum 449 and a reachable Value
        ' of 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' Every later read uses field index, not name, so this column order is binding: the two
        ' subqueries become index 19 (Dats) and the last index, 28 (Arth). Quotes in the code are
        ' doubled before it is placed in the SQL text.
        RstRslt2.Open("Select Cdoy,CafmTayf,Carfak,Cepon,Cpateras,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,CxarOga,Cstrogg,(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=0) As Dats,Yafm,Lepon,Lodos,Lafm,Ldoy,Lmhtroo,Ladeias,Cmon,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=0) As Arth From Company Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' If no company matches, nothing is drawn, but RstRslt2 is still closed below.
        If RstRslt2.RecordCount > 0 Then
            ' The 36 columns are six groups of five fields at I*5 to I*5+4, then six PypEisfAll
            ' fields at 30 to 35; the fifth field of each group is never read.
            RstRslt3.Open("Select PypAm1,PypFo1,PypXa1,PypOg1,PypOgF1,PypAm2,PypFo2,PypXa2,PypOg2,PypOgF2,PypAm3,PypFo3,PypXa3,PypOg3,PypOgF3,PypAm4,PypFo4,PypXa4,PypOg4,PypOgF4,PypAm5,PypFo5,PypXa5,PypOg5,PypOgF5,PypAm6,PypFo6,PypXa6,PypOg6,PypOgF6,PypEisfAll1,PypEisfAll2,PypEisfAll3,PypEisfAll4,PypEisfAll5,PypEisfAll6 From Argies Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Cetos=" & Letos(0), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                For I = 0 To 5
                    Dimina(I * 2 + 1, 0) += RstRslt3.Fields(I * 5).Value
                    Dimina(I * 2 + 1, 1) += RstRslt3.Fields(I * 5 + 1).Value + RstRslt3.Fields(I + 30).Value
                    Dimina(I * 2 + 1, 2) += RstRslt3.Fields(I * 5 + 2).Value
                    Dimina(I * 2 + 1, 3) += RstRslt3.Fields(I * 5 + 3).Value
                    Dimina(I * 2 + 1, 4) += RstRslt3.Fields(I + 30).Value
                Next
            End If
            RstRslt3.Close()
            ' FontChangeSize returns a new font at size 6, and all text below is drawn in it.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 78
            CurrentX = 225
            ' Positions are absolute pixels on the template. Fractional steps are rounded with
            ' CInt before the fixed gap is added, so for example 78 becomes 78 + 16 + 15 = 109.
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 16.0) + 15
            CurrentX = 150
            ' The year is printed as Letos(0) plus one, and the line below shows its last two
            ' characters twice.
            Graphics.FromImage(Pict0.Image).DrawString(Letos(0) + 1, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = CurrentX + 626.6666666666666
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 16.0) + 17
            CurrentX = 187
            Graphics.FromImage(Pict0.Image).DrawString(Strings.Right(Letos(0), 2) & "            " & Strings.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 52.0) + 15
            CurrentX = 263
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 783
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 16.0) + 15
            CurrentX = 203
            ' Only the first 29 characters fit in this box.
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(5).Value, 1, 29), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 593
            ' Fields 6, 7 and 8 are trimmed and joined with single spaces on one line; the same
            ' pattern repeats for fields 13 to 15.
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(6).Value) & " " & Trim(RstRslt2.Fields(7).Value) & " " & Trim(RstRslt2.Fields(8).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 16.0) + 17
            CurrentX = 547
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 810
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 14.666666666666666) + 17
            CurrentX = 260
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(10).Value) & " " & Trim(RstRslt2.Fields(11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 777
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(12).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 16.0) + 18
            CurrentX = 163
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(13).Value) & " " & Trim(RstRslt2.Fields(14).Value) & " " & Trim(RstRslt2.Fields(15).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 807
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 6.666666666666667) + 15
            CurrentX = 770
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(20).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The jump skips a part of the form that has no data, down to the first Sums row.
            CurrentY = CurrentY + 156.66666666666666
            ' Rows 0 and 1 of Sums are drawn only when their column 0 count is nonzero. A skipped
            ' row still takes its vertical space, so row 1 always lands on the same line.
            For I = 0 To 1
                If Sums(I, 0) <> 0 Then
                    CurrentX = 147
                    Wstr = Trim(Format(Sums(I, 0), "#####0"))
                    Wstr = New String(Chr(32), 6 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    If Sums(I, 1) <> 0 Then
                        CurrentX = 215
                        Wstr = Trim(Format(Sums(I, 1) / 100, "##,###,##0.00"))
                        ' Amounts are whole hundredths. For example 123456 formats as "1,234.56"
                        ' (8 characters) and gets 5 leading spaces to reach 13. The padding
                        ' requires the formatted text to be at most 13 characters.
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                    If Sums(I, 2) <> 0 Then
                        CurrentX = 307
                        Wstr = Trim(Format(Sums(I, 2) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                    If Sums(I, 1) <> 0 Then
                        CurrentX = 468
                        ' This column is column 1 minus column 2, shown only when column 1 is
                        ' nonzero.
                        Wstr = Trim(Format((Sums(I, 1) - Sums(I, 2)) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                    ' Both the 636 column (Sums column 6) and the 800 column (column 3) depend on
                    ' column 3 being nonzero.
                    If Sums(I, 3) <> 0 Then
                        CurrentX = 636
                        Wstr = Trim(Format(Sums(I, 6) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 800
                        Wstr = Trim(Format(Sums(I, 3) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                End If

                CurrentY = CurrentY + 26.666666666666668
            Next

            ' The total line is drawn unconditionally, so zero totals print as "0" and "0.00".
            CurrentY = CurrentY + 20
            CurrentX = 147
            Wstr = Trim(Format(Sums(0, 0) + Sums(1, 0), "#####0"))
            Wstr = New String(Chr(32), 6 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 215
            Wstr = Trim(Format((Sums(0, 1) + Sums(1, 1)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 307
            Wstr = Trim(Format((Sums(0, 2) + Sums(1, 2)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 468
            Wstr = Trim(Format((Sums(0, 1) + Sums(1, 1) - Sums(0, 2) - Sums(1, 2)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 636
            Wstr = Trim(Format((Sums(0, 6) + Sums(1, 6)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 800
            Wstr = Trim(Format((Sums(0, 3) + Sums(1, 3)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = CInt(CurrentY + 20.0) + 8
            CurrentX = 800
            ' This sums column 1 of all twelve Dimina rows, the even rows filled elsewhere as well
            ' as the odd rows filled above.
            Wstr = Trim(Format((Dimina(0, 1) + Dimina(1, 1) + Dimina(2, 1) + Dimina(3, 1) + Dimina(4, 1) + Dimina(5, 1) + Dimina(6, 1) + Dimina(7, 1) + Dimina(8, 1) + Dimina(9, 1) + Dimina(10, 1) + Dimina(11, 1)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            Sum0(0) = 0
            Sum0(1) = 0
            Sum0(2) = 0
            Sum(0) = 0
            Sum(1) = 0
            Sum(2) = 0

            ' The monthly layout is used when at least one of Dats or Arth is non-null; the
            ' single-total layout is used only when both are null.
            If Not (IsDBNull(RstRslt2.Fields(19).Value) And IsDBNull(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value)) Then
                CurrentY = CurrentY + 33.333333333333336
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
                For I = 0 To 11
                    Sum0(0) = Sum0(0) + Dimina(I, 0)
                    Sum0(1) = Sum0(1) + Dimina(I, 1)
                    Sum0(2) = Sum0(2) + Dimina(I, 4)
                    Sum(0) = Sum(0) + Dimina(I, 0)
                    Sum(1) = Sum(1) + Dimina(I, 1)
                    Sum(2) = Sum(2) + Dimina(I, 4)
                    ' Arth holds twelve 12-character slices, one per row. A nonzero slice ends a
                    ' period and prints the subtotal in Sum, which is then cleared. Row 11 always
                    ' prints, so any rest left after the last nonzero slice still appears.
                    If Val(Mid(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, (I * 12 + 1), 12)) <> 0 Or I = 11 Then
                        CurrentX = 105
                        Wstr = Trim(Format(Sum(0) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 225
                        Wstr = Trim(Format(Sum(1) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 402
                        Wstr = Trim(Format(Sum(2) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 520
                        ' The 520 column is column 1 plus column 4; since column 1 already
                        ' includes EisfAll for odd rows, those amounts count twice here.
                        Wstr = Trim(Format((Sum(1) + Sum(2)) / 100, "##,###,##0.00"))
                        Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 673
                        ' Dats holds 8 characters per row, printed as 2/2/4 characters split by
                        ' slashes next to that row's Arth slice.
                        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, (I * 12 + 1), 12) & "        " & Mid(RstRslt2.Fields(19).Value, (I * 8 + 1), 2) & "/" & Mid(RstRslt2.Fields(19).Value, (I * 8 + 3), 2) & "/" & Mid(RstRslt2.Fields(19).Value, (I * 8 + 5), 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Sum(0) = 0
                        Sum(1) = 0
                        Sum(2) = 0
                    End If
                    ' The row step applies to every row, printed or not, so each row keeps a fixed
                    ' line; after row 9 an extra 4 pixels are added.
                    CurrentY = CInt(CurrentY + 13.333333333333334) + 20
                    If I = 9 Then CurrentY = CurrentY + 4
                Next
            Else

                ' Without per-row data, the method moves to the line after the twelve rows and
                ' prints only the overall totals, which Sum0 gathers here.
                CurrentY = CurrentY + 5784 / 15
                For I = 0 To 11
                    Sum0(0) = Sum0(0) + Dimina(I, 0)
                    Sum0(1) = Sum0(1) + Dimina(I, 1)
                    Sum0(2) = Sum0(2) + Dimina(I, 4)
                Next
                CurrentX = 105
                Wstr = Trim(Format(Sum0(0) / 100, "##,###,##0.00"))
                Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 225
                Wstr = Trim(Format(Sum0(1) / 100, "##,###,##0.00"))
                Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 402
                Wstr = Trim(Format(Sum0(2) / 100, "##,###,##0.00"))
                Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 520
                Wstr = Trim(Format((Sum0(1) + Sum0(2)) / 100, "##,###,##0.00"))
                Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 1049
            CurrentX = 105
            Wstr = Trim(Format(Sum0(0) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 225
            Wstr = Trim(Format(Sum0(1) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 402
            Wstr = Trim(Format(Sum0(2) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 520
            Wstr = Trim(Format((Sum0(1) + Sum0(2)) / 100, "##,###,##0.00"))
            Wstr = New String(Chr(32), 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = CInt(CurrentY + 30.0) + 15
            CurrentX = 80
            If Trim(RstRslt2.Fields(21).Value) <> "" Then
                I = InStr(1, RstRslt2.Fields(21).Value, " ")
                ' Without a space, the whole value goes on the first line, and Mid from Len+2
                ' leaves the second line empty.
                If I = 0 Then I = Len(RstRslt2.Fields(21).Value) + 1
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(21).Value, 1, I - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' A blank field still draws a single space so that the layout steps stay the same.
                Graphics.FromImage(Pict0.Image).DrawString(Chr(32), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CInt(CurrentY - 1.3333333333333333) + 18
            CurrentX = 80
            If Trim(RstRslt2.Fields(21).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(21).Value, I + 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString(Chr(32), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CInt(CurrentY + 1.3333333333333333) + 17
            CurrentX = 80
            ' Fields 22 to 26 follow on fixed lines, each with its own left offset.
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(22).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 2.6666666666666665) + 17
            CurrentX = 80
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 0.6666666666666666) + 17
            CurrentX = 133
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 1.3333333333333333) + 18
            CurrentX = 207
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(25).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CInt(CurrentY + 2.0) + 12
            CurrentX = 143
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(26).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' The recordset is closed in both cases, so the next call can open it again.
        RstRslt2.Close()
    End Sub
End Class
