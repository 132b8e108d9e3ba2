' Fills a scrollable page image for the current value of Pages, from 0 to 3, using a fixed layout;
' any other value leaves the picture unchanged. Each page clones a blank template from Temp into
' Pict0, resets both scrollbars to fit it, and then draws text at fixed pixel positions. The text
' comes from the current RstRslt1 row, or from queries run through RstRslt2 on MisCon, which each
' case opens and closes itself. Page 2 also writes up to four Ycode values into Wypo. Page 3 reads
' them back to number its rows, so it relies on whatever the last page-2 draw stored there.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    Private Sub ShowApogrErg()
        Dim Md, Ms, Amt As String
        ' Cnt is a Byte, but no loop lets it go past 14, so it cannot overflow.
        Dim Cnt As Byte

        ' The font size persists on Pict0 between calls, so every case sets its own starting size
        ' before drawing.
        Select Case Pages
            Case 0
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
                ' A fresh template copy is drawn on each time, so text from an earlier call or
                ' another page does not pile up.
                Pict0.Image = DirectCast(Temp(0).Image.Clone(), Image)
                ' WinForms lets the user scroll only up to Maximum - LargeChange + 1, so the
                ' highest Value equals Pict0.Width - Frame.Width. For example, an image 1200 wide
                ' in a frame 800 wide with LargeChange 100 gives Maximum 499 and a furthest scroll
                ' of 400, which lines up the right edges.
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                ' The same range rule applies vertically, using the heights.
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                CurrentY = 220
                CurrentX = 133
                ' Prints characters 2 to 4 of field 8, spread apart to fit the form boxes; "X123"
                ' becomes "1 2  3", and character 1 is never shown.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(8).Value, 2, 1) & " " & Mid(RstRslt1.Fields(8).Value, 3, 1) & "  " & Mid(RstRslt1.Fields(8).Value, 4, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 253
                CurrentX = 170
                ' The last column of RstRslt1, whatever it is, goes on this line.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 407
                ' The X mark's position depends only on whether field 1 is blank once trimmed:
                ' blank puts it at 658, otherwise at 500.
                If Trim(RstRslt1.Fields(1).Value) = "" Then
                    CurrentX = 658
                Else
                    CurrentX = 500
                End If
                Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 470
                CurrentX = 203
                If Trim(RstRslt1.Fields(1).Value) = "" Then
                    ' When field 1 is blank, field 0 is printed whole on one line.
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    ' Otherwise field 0 is split at its first space, and the part up to and
                    ' including that space goes here; "AB CD" gives "AB ". If there is no space,
                    ' InStr returns 0 and Mid with length 0 prints nothing.
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, 1, InStr(1, RstRslt1.Fields(0).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentY = 527
                CurrentX = 203
                If Trim(RstRslt1.Fields(1).Value) <> "" Then
                    ' The remainder after the first space, up to 40 characters, goes one line
                    ' lower; "AB CD" gives "CD". With no space, InStr + 1 is 1, so the first 40
                    ' characters of field 0 appear here instead.
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, InStr(1, RstRslt1.Fields(0).Value, " ") + 1, 40), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 658
                ' Field 1 is drawn at 658 whether or not it is blank, and a blank value leaves no
                ' visible mark.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 583
                CurrentX = 370
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 630
                ' Draws the first nine characters of field 3 one box each, stepping 280/15 (about
                ' 18.67) pixels, so the boxes start at 630, 648.67, 667.33 and so on.
                For I = 1 To 9
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(3).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = CurrentX + 280 / 15
                Next I
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 11)
                CurrentY = 785
                CurrentX = 220
                Md = ""
                Ms = ""
                ' Scans field 4 from its end, collecting trailing digits into Ms and stopping at
                ' the first non-digit, at which point Md takes everything up to and including it.
                ' "Main St 12" gives Md "Main St " and Ms "12". An all-digit value leaves Md
                ' empty, a value ending in a non-digit leaves Ms empty, and an empty value leaves
                ' both empty.
                For I = Len(RstRslt1.Fields(4).Value) To 1 Step -1
                    If Mid(RstRslt1.Fields(4).Value, I, 1) >= "0" And Mid(RstRslt1.Fields(4).Value, I, 1) <= "9" Then
                        Ms = Mid(RstRslt1.Fields(4).Value, I, 1) & Ms
                    Else
                        Md = Mid(RstRslt1.Fields(4).Value, 1, I)
                        Exit For
                    End If
                Next I
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Md, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 560
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Ms, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 753
                ' The five characters of field 6 are spaced into boxes, with a wider gap between
                ' the third and the fourth.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(6).Value, 1, 1) & "  " & Mid(RstRslt1.Fields(6).Value, 2, 1) & "  " & Mid(RstRslt1.Fields(6).Value, 3, 1) & "   " & Mid(RstRslt1.Fields(6).Value, 4, 1) & "  " & Mid(RstRslt1.Fields(6).Value, 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 819
                CurrentX = 220
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 849
                CurrentX = 220
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 1050
                CurrentX = 62
                ' Field 19 is read as three 12-character blocks, starting at 1, 13 and 25, one
                ' block per printed row. Only characters 1, 2, 4, 5, 7, 8, 10 and 11 of a block
                ' are shown, and the ones in between are skipped.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 1, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 2, 1) & " " & Mid(RstRslt1.Fields(19).Value, 4, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 5, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 7, 1) & " " & Mid(RstRslt1.Fields(19).Value, 8, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 10, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 11, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' The whole trimmed 12-character block is looked up in KadEfor, with single quotes
                ' doubled so that they stay inside the SQL literal.
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 1, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' When the block matches a row, KadPer1 is joined to the right-trimmed KadPer2 and
                ' printed smaller, on the same line to the right of the code. With no match,
                ' nothing more is printed on that row.
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
                    CurrentX = 293
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                RstRslt2.Close()
                ' The lookup may have shrunk the font to 9, so it is set back to 14 before the
                ' next block.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 1110
                CurrentX = 62
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 13, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 14, 1) & " " & Mid(RstRslt1.Fields(19).Value, 16, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 17, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 19, 1) & " " & Mid(RstRslt1.Fields(19).Value, 20, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 22, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 23, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' This is the second block, characters 13 to 24, looked up the same way.
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 13, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
                    CurrentX = 293
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                RstRslt2.Close()
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 1140
                CurrentX = 62
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 25, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 26, 1) & " " & Mid(RstRslt1.Fields(19).Value, 28, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 29, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 31, 1) & " " & Mid(RstRslt1.Fields(19).Value, 32, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 34, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 35, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' This is the third block, characters 25 to 36.
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 25, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 9)
                    CurrentX = 293
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                RstRslt2.Close()
            Case 1
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                Pict0.Image = DirectCast(Temp(1).Image.Clone(), Image)
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                CurrentY = 90
                CurrentX = 147
                ' Page 1 uses fields 9 to 18 of the same RstRslt1 row as page 0, all at size 14.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 637
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(10).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 130
                CurrentX = 493
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 245
                CurrentX = 147
                Md = ""
                Ms = ""
                ' Splits field 12 into Md and Ms by the same trailing-digit scan as field 4 on
                ' page 0.
                For I = Len(RstRslt1.Fields(12).Value) To 1 Step -1
                    If Mid(RstRslt1.Fields(12).Value, I, 1) >= "0" And Mid(RstRslt1.Fields(12).Value, I, 1) <= "9" Then
                        Ms = Mid(RstRslt1.Fields(12).Value, I, 1) & Ms
                    Else
                        Md = Mid(RstRslt1.Fields(12).Value, 1, I)
                        Exit For
                    End If
                Next I
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Md, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 467
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Ms, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 547
                ' The five characters of field 14 are spaced evenly, with single spaces and no
                ' wider gap.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(14).Value, 1, 1) & " " & Mid(RstRslt1.Fields(14).Value, 2, 1) & " " & Mid(RstRslt1.Fields(14).Value, 3, 1) & " " & Mid(RstRslt1.Fields(14).Value, 4, 1) & " " & Mid(RstRslt1.Fields(14).Value, 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 667
                ' Field 13 is drawn to the right of field 14, so the field order does not follow
                ' the column order.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 282
                CurrentX = 423
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(15).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 319
                CurrentX = 380
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 357
                CurrentX = 298
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(17).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 557
                ' These nine character boxes step 28 pixels, wider than the 18.67 used on page 0,
                ' starting from 557.
                For I = 1 To 9
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(18).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = CurrentX + 28
                Next I
            Case 2
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                Pict0.Image = DirectCast(Temp(2).Image.Clone(), Image)
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                Cnt = 0
                ' All four Wypo slots are cleared first, so the numbering on page 3 reflects only
                ' the rows found in this pass.
                Wypo(0) = ""
                Wypo(1) = ""
                Wypo(2) = ""
                Wypo(3) = ""
                ' A blank Lypo lists every Ypo row with Yenerg=1 for the trimmed Lrec. Otherwise
                ' only the row whose Ycode equals Lypo is listed. The rows are ordered by Ccode
                ' then Ycode, and that order fixes their numbers 1 to 4.
                If Trim(Lypo) = "" Then
                    RstRslt2.Open("Select * From Ypo Where Yenerg=1 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "' Order By Ccode,Ycode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RstRslt2.Open("Select * From Ypo Where Yenerg=1 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And Ycode='" & Replace(Lypo, "'", "''") & "' Order By Ccode,Ycode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                If RstRslt2.RecordCount > 0 Then
                    RstRslt2.MoveFirst()
                    Do While Not RstRslt2.EOF
                        Cnt = Cnt + 1
                        ' The template has room for four blocks. A fifth row ends the loop before
                        ' anything is drawn for it, leaving Cnt at 5.
                        If Cnt > 4 Then
                            Exit Do
                        End If
                        ' Field 1 of the Ypo row is kept in slot Cnt-1, which lets page 3 print
                        ' this block's number next to matching rows.
                        Wypo(Cnt - 1) = RstRslt2.Fields(1).Value
                        ' Each block is 4600/15 (about 306.67) pixels below the previous one, with
                        ' rows inside it at 1300, 2080, 2730 and 3330 divided by 15. For Cnt=2 the
                        ' first row is at (1300+4600)/15, about 393.33.
                        CurrentY = (1300 + (Cnt - 1) * 4600) / 15
                        CurrentX = 87
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(" " & Cnt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 423
                        ' Shows characters 2 to 4 of field 6, the same pattern as field 8 on page
                        ' 0.
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(6).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(6).Value, 3, 1) & "  " & Mid(RstRslt2.Fields(6).Value, 4, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = (2080 + (Cnt - 1) * 4600) / 15
                        CurrentX = 213
                        Md = ""
                        Ms = ""
                        ' Splits field 2 into Md and Ms by the trailing-digit scan.
                        For I = Len(RstRslt2.Fields(2).Value) To 1 Step -1
                            If Mid(RstRslt2.Fields(2).Value, I, 1) >= "0" And Mid(RstRslt2.Fields(2).Value, I, 1) <= "9" Then
                                Ms = Mid(RstRslt2.Fields(2).Value, I, 1) & Ms
                            Else
                                Md = Mid(RstRslt2.Fields(2).Value, 1, I)
                                Exit For
                            End If
                        Next I
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Md, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 567
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Ms, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 760
                        ' The five characters of field 4 are spaced with two blanks each.
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(4).Value, 1, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 3, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 4, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = (2730 + (Cnt - 1) * 4600) / 15
                        CurrentX = 213
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = (3330 + (Cnt - 1) * 4600) / 15
                        CurrentX = 213
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        RstRslt2.MoveNext()
                    Loop
                End If
                RstRslt2.Close()
            Case 3
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                Pict0.Image = DirectCast(Temp(3).Image.Clone(), Image)
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                ' On page 3, Cnt counts only rows that are printed, not every row read.
                Cnt = 0
                If Trim(Lypo) = "" Then
                    ' The extra last column, Pros, is the most recent Dpros from ErgDates for the
                    ' same Ccode and Ecode, among dates whose Dapol is blank or whose first six
                    ' characters are not earlier than Sdate as yyyyMM. Only Ergaz rows with
                    ' EypalOrom up to 2 are read, and a non-blank Lypo also restricts them to Eypo
                    ' = Lypo.
                    RstRslt2.Open("Select Ergaz.*,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros Desc) As Pros From Ergaz Where Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And EypalOrom<=2 Order By Ccode,Ecode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RstRslt2.Open("Select Ergaz.*,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros Desc) As Pros From Ergaz Where Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And Eypo='" & Replace(Lypo, "'", "''") & "' And EypalOrom<=2 Order By Ccode,Ecode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                If RstRslt2.RecordCount > 0 Then
                    RstRslt2.MoveFirst()
                    Do While Not RstRslt2.EOF
                        ' A row with no qualifying ErgDates entry has a null Pros, so it is
                        ' skipped without taking a number.
                        If Not IsDBNull(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value) Then
                            Cnt = Cnt + 1
                            ' Up to 13 rows fit. The fourteenth printable row stops the loop, and
                            ' each row sits 550/15 (about 36.67) pixels below the previous one,
                            ' with the first at 2650/15, about 176.67.
                            If Cnt > 13 Then
                                Exit Do
                            End If
                            CurrentY = (2650 + (Cnt - 1) * 550) / 15
                            CurrentX = 23
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(" " & Cnt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            ' Compares field 40 with each Wypo slot in turn and prints the 1-based
                            ' position of the first match, tying this row to a block on page 2. If
                            ' nothing matches, the column stays empty.
                            For I = 0 To 3
                                If Wypo(I) = RstRslt2.Fields(40).Value Then
                                    CurrentX = 67
                                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(" " & I + 1, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                                    Exit For
                                End If
                            Next I
                            CurrentX = 100
                            ' Fields 61, 3 and 5 are cut to 10, 11 and 10 characters so that they
                            ' fit their columns.
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt2.Fields(61).Value, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentX = 267
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentX = 480
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt2.Fields(3).Value, 11), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentX = 607
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt2.Fields(5).Value, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            For I = 1 To 9
                                ' The nine character boxes for field 43 sit at (10620 + I*300)/15,
                                ' which runs from 728 for I=1 to 888 for I=9 in steps of 20.
                                CurrentX = (10620 + (I * 300)) / 15
                                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(43).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            Next I
                            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)
                            CurrentX = 914
                            ' Pros is rearranged from its fixed positions as characters 7-8, 5-6
                            ' and then 1-4, at size 10; "ABCDEFGH" prints as "GH EF ABCD". The
                            ' font goes back to 14 right after.
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, 7, 2) & " " & Mid(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, 5, 2) & " " & Mid(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                            CurrentX = 1000
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(56).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            ' Year and month are taken from Sdate, and field 58 of this Ergaz row
                            ' is passed in. Work is read only after this call returns.
                            GetApodoxes(RstRslt2, Year(Sdate), 0, CByte(Month(Sdate)), 0, RstRslt2.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
                            CurrentX = 1153
                            ' Work is divided by 100 and shown with two decimals and group
                            ' separators for the current culture; 123456 becomes "1,234.56".
                            Amt = Format(Work / 100, "###,##0.00")
                            ' Left-padding to ten characters right-aligns the amounts in the
                            ' column. "1,234.56" gets two leading spaces. A string longer than ten
                            ' gives New String a negative count, which it rejects with an
                            ' exception.
                            Amt = New String(" "c, 10 - Len(Amt)) & Amt
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Amt, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        End If
                        ' Skipped rows must still advance here, or the loop would never reach EOF.
                        RstRslt2.MoveNext()
                    Loop
                End If
                RstRslt2.Close()
        End Select
    End Sub
End Class
