' Renders report pages onto Pict0's image by cloning a template bitmap from Temp(0) and drawing
' text at fixed pixel positions, with the form's CurrentX/CurrentY as a shared pen position across
' all methods. ShowYperor looks up one Company row, has PrtHeader_ShowYperor draw it, then calls
' PrtOne_ShowYperor for up to 19 rows of the shared RstRslt1 recordset, leaving the cursor where
' the next page should start. ShowMazPros draws up to 25 date-filtered rows of RstRslt1 per page
' and records where each page began in RecNos. PrtSums_ShowEpidHm draws the per-page totals held
' in Sepid, Sdays and Sapod at index RecPg, plus a worded total once RstRslt1 is exhausted.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws one totals line at Y 683 from the three columns (0 to 2) of Sepid, Sdays and Sapod for
    ''' page RecPg; money arrays are held in hundredths and divided by 100, day counts are drawn as
    ''' whole numbers. The text goes into the shared Wstr, not the local Wstra, which only receives
    ''' the worded total.
    ''' </summary>
    Private Sub PrtSums_ShowEpidHm()
        Dim Wstra As String

        CurrentY = 683
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 440
        ' Grand total of the three Sepid columns, right-aligned in 10 characters: for example
        ' 12345 + 0 + 0 gives "123.45", padded with four leading spaces to "    123.45".
        Wstr = Trim(Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2)) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        Dim G As Graphics = Graphics.FromImage(Pict0.Image)
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 591
        ' Day counts are right-aligned in 3 characters, so 7 becomes "  7".
        Wstr = Trim(Format(Sdays(RecPg, 0), "##0"))
        Wstr = Space(3 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 623
        Wstr = Trim(Format(Sdays(RecPg, 1), "##0"))
        Wstr = Space(3 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 656
        Wstr = Trim(Format(Sdays(RecPg, 2), "##0"))
        Wstr = Space(3 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' The remaining nine amount columns and the worded total use size 3, so more columns fit
        ' between X 668 and X 923.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
        CurrentX = 668
        Wstr = Trim(Format(Sapod(RecPg, 0) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 709
        Wstr = Trim(Format(Sapod(RecPg, 1) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 745
        Wstr = Trim(Format(Sapod(RecPg, 2) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 780
        Wstr = Trim(Format(Sepid(RecPg, 0) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 821
        Wstr = Trim(Format(Sepid(RecPg, 1) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 859
        Wstr = Trim(Format(Sepid(RecPg, 2) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Same grand total as the one drawn at X 440, repeated in the last column.
        CurrentX = 923
        Wstr = Trim(Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2)) / 100, "#####0.00"))
        Wstr = Space(10 - Len(Wstr)) + Wstr
        G.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' RstRslt1 at EOF means no rows remain after this page, so the worded total appears only
        ' under the final page.
        If RstRslt1.EOF Then
            ' Olografos is given the raw sum in hundredths, not the divided value, and fills
            ' Wstra, which is drawn below.
            Call Olografos(Wstra, Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2))
            CurrentY = 703
            If Len(Wstra) <= 50 Then
                CurrentX = 300
                G.DrawString(Wstra, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' Text over 50 characters is split at the last space at or before position 50:
                ' with a space at position 46, characters 1 to 45 go on the line at Y 703 and
                ' everything after the space goes on the line at Y 723. If no space is found in
                ' positions 2 to 50, the loop ends without drawing.
                I = 50
                Do While I > 1
                    If Mid(Wstra, I, 1) = " " Then
                        CurrentX = 300
                        G.DrawString(Strings.Left(Wstra, I - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = 723
                        CurrentX = 300
                        G.DrawString(Strings.Right(Wstra, Len(Wstra) - I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Exit Do
                    End If
                    I = I - 1
                Loop
            End If
        End If
        ' G is the one Graphics this method opens on Pict0.Image, and it is released here after
        ' the last draw.
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Builds one page of the report: it clones the template, resets scrolling, and draws the
    ''' company header plus rows from RstRslt1. RstRslt1 must already be on a record, since the loop
    ''' reads fields before it checks EOF.
    ''' </summary>
    Private Sub ShowYperor()
        Pict0.Image = Temp(0).Image.Clone
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
        ' With Pict0.Width 1200, Frame.Width 800 and LargeChange 100, Maximum becomes 499. Because
        ' a WinForms scrollbar only reaches Maximum − LargeChange + 1, the farthest scroll is 400,
        ' which is exactly the hidden width.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' The company code is the trimmed 10 characters of Lrec starting at RecCnt; single quotes
        ' are doubled so the value stays one SQL literal.
        Sql = "Select Cepon,CeidComp,CafmTayf,Cdoy,Cthlef,Codos,Cpolh,Ctk,Camt,Yepon,Yonoma,Cedra From Company Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "'"
        ' A keyset cursor is used so that RecordCount returns a real count for the test below.
        RstRslt3.Open(Sql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt3.RecordCount > 0 Then
            Call PrtHeader_ShowYperor()
            ' PrtOne_ShowYperor increments Recs through ByRef, so a page holds at most 19 rows.
            ' RstRslt1 is advanced after each row, leaving it on the first row of the next page or
            ' at EOF.
            Dim Recs As Byte = 0
            Do
                Call PrtOne_ShowYperor(Recs)
                RstRslt1.MoveNext()
            Loop Until Recs = 19 Or RstRslt1.EOF
        End If
        Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
        ' RstRslt3 is closed even when no company matched, so the next call can reopen it.
        RstRslt3.Close()
    End Sub

    ''' <summary>
    ''' Draws the company header in two columns at X 130 and X 713 over four lines from Y 130 to
    ''' 170. Field indexes follow the SELECT list order, where 0 is Cepon and 11 is Cedra.
    ''' </summary>
    Private Sub PrtHeader_ShowYperor()
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentY = 130
        CurrentX = 130
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 713
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt3.Fields(8).Value, 5, 20), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 143
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 130
        ' Fields 5, 6, 7 and 4 (Codos, Cpolh, Ctk, Cthlef) are trimmed and joined with single
        ' spaces on one line.
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(5).Value) & " " & Trim(RstRslt3.Fields(6).Value) & " " & Trim(RstRslt3.Fields(7).Value) & " " & Trim(RstRslt3.Fields(4).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 713
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 157
        CurrentX = 130
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(2).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 713
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(9).Value) & " " & Trim(RstRslt3.Fields(10).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 170
        CurrentX = 130
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 713
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ' Sets the starting Y for the detail rows; each PrtOne_ShowYperor call advances from here
        ' before drawing.
        CurrentY = 249
    End Sub
    ''' <summary>
    ''' Draws one detail row as two text lines from the current RstRslt1 record and counts it in
    ''' Recs. The last four fields are addressed from the end of the field list, so they keep
    ''' working whatever columns come before them.
    ''' </summary>
    Private Sub PrtOne_ShowYperor(ByRef Recs As Byte)
        Dim Aday As Date

        Recs = Recs + 1
        ' Adds 2 pixels before rows 6, 12 and 18 to line up with the template's row groups.
        If (Recs Mod 6) = 0 Then
            CurrentY += 2
        End If
        ' Fields 4, 3 and 2 are joined with slashes and converted to a Date using the current
        ' culture's parsing rules.
        Aday = CStr(RstRslt1.Fields(4).Value) & "/" & CStr(RstRslt1.Fields(3).Value) & "/" & CStr(RstRslt1.Fields(2).Value)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        ' Each row advances 82/3 pixels; the second line's 28/3 offset is undone at the end, so
        ' rows do not drift.
        CurrentY += 82 / 3
        CurrentX = 47
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 257
        Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 12), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 374
        ' The last field holds 10-character slots, one per weekday, with Monday as day 1. Each
        ' slot is two 5-character parts. For a Wednesday, Weekday gives 3, so the offset is 21:
        ' characters 21–25 and 26–30 go here, and 91–95 and 96–100 (offset +70) go on the second
        ' line.
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, (Weekday(Aday, FirstDayOfWeek.Monday) - 1) * 10 + 1, 5) & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, (Weekday(Aday, FirstDayOfWeek.Monday) - 1) * 10 + 6, 5), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 491
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(8).Value) & " " & Trim(RstRslt1.Fields(9).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 595
        Graphics.FromImage(Pict0.Image).DrawString(Format(Aday, "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 707
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(6).Value) & "    " & Trim(RstRslt1.Fields(7).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 837
        ' Field 5 is a code from 1 to 8 whose label is split across two lines. Codes 3 and 8 have
        ' no second part, and any other value leaves the column empty.
        Select Case RstRslt1.Fields(5).Value
            Case 1
                Graphics.FromImage(Pict0.Image).DrawString("Προληψη ατυχημάτων-Αποκατάσ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2
                Graphics.FromImage(Pict0.Image).DrawString("Επείγουσες περιοδικές εργασ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 3
                Graphics.FromImage(Pict0.Image).DrawString("Εξαιρετική σώρευση εργασίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4
                Graphics.FromImage(Pict0.Image).DrawString("Προπ/στικές ή συμπληρωματικ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 5
                Graphics.FromImage(Pict0.Image).DrawString("Αναπλ/ση ωρών λόγω αιφν.αιτ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 6
                Graphics.FromImage(Pict0.Image).DrawString("Αναπλ/ση ωρών λόγω επισήμων", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 7
                Graphics.FromImage(Pict0.Image).DrawString("Αναπλ/ση λόγω καιρικών συνθ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 8
                Graphics.FromImage(Pict0.Image).DrawString("Αλλαγή Ωραρίου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select
        ' A non-blank field 10 is drawn as 2/2/4 characters with slashes, so "abcdefgh" becomes
        ' "ab/cd/efgh".
        If Trim(RstRslt1.Fields(10).Value) <> "" Then
            CurrentX = 1049
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(10).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(10).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(10).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentY += 28 / 3
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 257
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 13, 8), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 374
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, (Weekday(Aday, FirstDayOfWeek.Monday) - 1) * 10 + 71, 5) & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, (Weekday(Aday, FirstDayOfWeek.Monday) - 1) * 10 + 76, 5), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        CurrentX = 837
        Select Case RstRslt1.Fields(5).Value
            Case 1
                Graphics.FromImage(Pict0.Image).DrawString("ταση ζημιών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 2
                Graphics.FromImage(Pict0.Image).DrawString("ες", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 4
                Graphics.FromImage(Pict0.Image).DrawString("ές εργασίες", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 5
                Graphics.FromImage(Pict0.Image).DrawString("ιών ή ανωτ.βίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 6
                Graphics.FromImage(Pict0.Image).DrawString("αργιών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Case 7
                Graphics.FromImage(Pict0.Image).DrawString("ηκών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End Select
        ' Returns to the row's first line so the next call's 82/3 advance is measured from it.
        CurrentY -= 28 / 3
    End Sub

    ''' <summary>
    ''' Draws one page of RstRslt1 rows whose field 2 lies between Ldates(0) and Ldates(1), then
    ''' leaves the cursor on the first unread record. RecPg is incremented here, and RecCnt, which
    ''' ShowYperor uses as a position in Lrec, is reset to count rows on this page.
    ''' </summary>
    Private Sub ShowMazPros()
        Pict0.Image = Temp(0).Image.Clone
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
        CurrentY = 423
        RecCnt = 0
        RecPg = RecPg + 1
        ' Stores the bookmark of the record this page starts at, under the new page number.
        ' RstRslt1 must not be at EOF on entry.
        RecNos(RecPg) = RstRslt1.Bookmark
        Do
            ' Out-of-range records are skipped without counting toward the page; the comparison is
            ' inclusive at both ends.
            If (RstRslt1.Fields(2).Value >= Ldates(0)) And (RstRslt1.Fields(2).Value <= Ldates(1)) Then
                CurrentY = CurrentY + 44 / 3 + 12
                CurrentX = 100
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 377
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 713
                ' Field 2 is reordered from characters 1–4, 5–6 and 7–8 into 7–8/5–6/1–4, so
                ' "abcdefgh" is drawn as "gh/ef/abcd".
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(2).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(2).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(2).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' The test runs before RecCnt is incremented, so the extra 4/3 pixels follow the
                ' 1st, 11th and 21st drawn rows.
                If (RecCnt Mod 10) = 0 Then
                    CurrentY = CurrentY + 4 / 3
                End If
                ' The 25th drawn row (RecCnt 24) ends the page. The cursor moves past that row
                ' first, so the next page starts with the following record.
                If RecCnt = 24 Then
                    RstRslt1.MoveNext()
                    Exit Do
                End If
                RecCnt = RecCnt + 1
            End If
            RstRslt1.MoveNext()
        Loop Until RstRslt1.EOF
    End Sub

End Class
