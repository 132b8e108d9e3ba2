' Fills a form on a copy of a template image in Pict0, using company details from a Company query
' and then values from the current RstRslt1 record. Each value is drawn at fixed coordinates held
' in CurrentX and CurrentY. CurrentY only grows from block to block, so the order of the blocks
' sets their vertical positions. When Letos(0) and Lapo are both nonzero, Kin is loaded through
' Lbprog for that year and month, and its totals fill the later rows. Otherwise those rows come
' from RstRslt1 columns, GetApodoxes, CntDH and the Lpar texts. RstRslt2 is opened and closed
' within the call, while RstRslt1 is only read.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Draws only into Pict0.Image and never refreshes the control. The caller sees the result when
    ''' the control is next painted, and the scrollbars are set up for it here.
    ''' </summary>
    Private Sub ShowAtomSymb1()
        ' S builds the composite text lines, and it is reused for several rows. N counts the five
        ' Lpar entries, and P holds the split position inside one of them.
        Dim S As String, N As Byte, P As Short

        ' VB6.FontChangeSize returns a new font of the given size. Most calls below pass 4, which
        ' keeps the size at 4. Only the calls with 2.5, 3 and 5 change how large the text is.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        ' The template in Temp(0) is cloned, so each call draws on a fresh copy and text from an
        ' earlier call does not pile up on the template.
        Pict0.Image = Temp(0).Image.Clone

        ' A WinForms scrollbar can only reach Maximum - LargeChange + 1, so adding LargeChange - 1
        ' lets Value travel exactly over the overflow. For example, width 1000, frame 600 and
        ' LargeChange 50 give Maximum 449, so the furthest reachable Value is 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        ' Same rule as the horizontal bar, using heights. Both bars are reset to 0, so the view
        ' starts at the top-left corner of the new image.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' The company code is the first 10 characters of Lrec, trimmed. Single quotes are doubled
        ' so the value stays a single SQL literal. A keyset cursor is used because ADO returns a
        ' real RecordCount for it, which the check below needs.
        RstRslt2.Open("Select Cepon,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,CafmTayf,Cdoy,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,Yafm,Ytayf,Ydoy From Company " & _
                    "Where Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        Try
        ' With no matching company, nothing is drawn. Pict0 still shows the fresh template, and
        ' the scrollbars are already reset.
        If RstRslt2.RecordCount > 0 Then

            ' Uses the same 10-character code and the year of Sdate as the query above.
            Lbprog.LoadDtComp(Trim(Mid(Lrec, 1, 10)), Year(Sdate))

            ' Each Y step is a constant expression. For example, 4 * 8 / 6 + 20 is 25.33, so the
            ' second line starts at about 228.33.
            CurrentY = 203
            CurrentX = 213
            Dim G As Graphics = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 4 * 8 / 6 + 20
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt2.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 4 * 8 / 6 + 25
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            ' Codos, Cpolh and Ctk are joined with single spaces. Ctk is not trimmed, so any
            ' padding it holds is kept.
            G.DrawString(Trim(RstRslt2.Fields(2).Value) & " " & Trim(RstRslt2.Fields(3).Value) & " " & RstRslt2.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = CurrentY + 4 * 8 / 6 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            ' This row uses columns 6, 7 and 5, not select order. CafmTayf goes at X 213, Cdoy at
            ' 420 and Cthlef at 780.
            G.DrawString(Trim(RstRslt2.Fields(6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 420
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(7).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentX = 780
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

            ' 5 / 15 * 92 + 21 gives a step of 51.67, a larger gap than the 25.33 used between the
            ' earlier lines.
            CurrentY = CurrentY + 5 / 15 * 92 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(8).Value) & " " & Trim(RstRslt2.Fields(9).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 700
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(10).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 4 * 8 / 6 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(11).Value) & " " & Trim(RstRslt2.Fields(12).Value) & " " & RstRslt2.Fields(13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            ' 20 / 3 + 21 adds 27.67. The row below uses columns 15, 17, 16 and 14 at X 213, 402,
            ' 643 and 780.
            CurrentY = CurrentY + 20 / 3 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(15).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 402
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(17).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentX = 643
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(16).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 780
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(Trim(RstRslt2.Fields(14).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

            ' 14 / 21 * 100 + 21 adds 87.67, the largest gap so far. It separates the company
            ' block from the RstRslt1 block.
            CurrentY = CurrentY + 14 / 21 * 100 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            ' From here on, values come from RstRslt1, which must already be open and positioned
            ' on a record. It is indexed up to column 153 and up to 12 columns back from its end,
            ' so the record needs at least that many fields.
            G.DrawString(Trim(RstRslt1.Fields(2).Value) & " " & Trim(RstRslt1.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' 3.5 * 8 / 7 + 21 is exactly 25. This step recurs for several of the following rows.
            CurrentY = CurrentY + 3.5 * 8 / 7 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 533
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 753
            G = Graphics.FromImage(Me.Pict0.Image)
            ' Column 18 is read as an 8-character value. Characters 1-2, 3-4 and 5-8 are joined
            ' with slashes in that order.
            G.DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 3.5 * 8 / 7 + 21
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            ' Columns 10 to 13 are trimmed and joined with single spaces on one line.
            G.DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value) & " " & Trim(RstRslt1.Fields(12).Value) & " " & Trim(RstRslt1.Fields(13).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = CurrentY + 3.5 * 8 / 7 + 25
            CurrentX = 213
            G = Graphics.FromImage(Me.Pict0.Image)
            ' Columns 43, 44, 8 and 14 share one row at X 213, 402, 645 and 782. They are drawn
            ' without trimming.
            G.DrawString(RstRslt1.Fields(43).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentX = 402
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt1.Fields(44).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 645
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 782
            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(RstRslt1.Fields(14).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

            ' 10 / 3 * 25 adds 83.33, and the next value is indented to X 280.
            CurrentY = CurrentY + 10 / 3 * 25
            CurrentX = 280
            ' The fifth column from the end is optional. A DBNull there draws nothing, and the
            ' layout still advances.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) Then
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = CurrentY + 3.5 * 8 / 7 + 22
            CurrentX = 213
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value) Then
                ' S takes a slice of the last column, with its start and length given by
                ' Lbmodule.Codes(1). If that column is DBNull, S keeps its earlier value.
                S = Trim(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Lbmodule.Codes(1).FldStart(0), Lbmodule.Codes(1).FldLen(0)))
            End If
            ' A non-blank Ldates(0) wins over column 148 for the date appended to S. Both are
            ' split as characters 1-2, 3-4 and 5-8. The two branches put one or two spaces before
            ' the label.
            If Trim(Ldates(0)) <> "" Then
                S = S & " Ημ/νια Συμβ.:" & Mid(Ldates(0), 1, 2) & "/" & Mid(Ldates(0), 3, 2) & "/" & Mid(Ldates(0), 5, 4)
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                If Trim(RstRslt1.Fields(148).Value) <> "" Then
                    S = S & "  Ημ/νια Συμβ.:" & Mid(RstRslt1.Fields(148).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(148).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(148).Value, 5, 4)
                End If
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = CurrentY + 3.5 * 8 / 7 + 25
            CurrentX = 253
            ' The third column from the end is read as characters 1-4, 5-6 and 7-8. It is drawn in
            ' reverse order as 7-8/5-6/1-4, and only when it is non-null and non-blank.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) AndAlso Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value) <> "" Then
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentX = 720
            ' The second column from the end is drawn, in the same reversed layout, only if it is
            ' present and compares greater than or equal to the third column from the end. With
            ' both in the same 8-character layout, text order matches the order of their parts.
            ' Otherwise the fixed phrase is drawn instead.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) AndAlso Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) <> "" _
                AndAlso RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value Then
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString("Αορίστου Χρόνου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            End If

            G = Graphics.FromImage(Me.Pict0.Image)
            G.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 3.5 * 8 / 7 + 25
            CurrentX = 253
            ' A non-blank eleventh column from the end is drawn alone. When it is DBNull or blank,
            ' the 8th, 7th and 6th columns from the end are joined with spaces in its place.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value) <> "" Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) & " " & Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            ' Both Letos(0) and Lapo must be nonzero for this branch. The later checks instead
            ' test that both are zero, so a case where only one is zero takes neither mode fully.
            ' It gets the non-Kin text here and in the yes/no row, but blank amounts and the
            ' PutOrario call further down.
            If Letos(0) <> 0 And Lapo <> 0 Then
                Kin.Ccode = RstRslt1.Fields(0).Value
                Kin.Ecode = RstRslt1.Fields(1).Value
                Kin.Ketos = Letos(0)
                Kin.Kmonth = Lapo
                Kin.Kapod = 0
                ' The call must come before CalcKinSums, which works on the loaded Kin. Sapod,
                ' Kaxia, Khour, Ifull, Iplhres and Khmeres are read from it further down.
                Lbprog.LoadKinKin(Kin, False, True, True, True, False, False, False, False)
                Lbprog.CalcKinSums(Kin)
                ' 40 / 15 * 10 + 20 adds 46.67 and leaves this row empty of text.
                CurrentY = CurrentY + 40 / 15 * 10 + 20
            Else
                ' A zero in column 39 selects the two-line schedule built from the fourth column
                ' from the end. Any other value prints the single fixed word instead.
                If RstRslt1.Fields(39).Value = 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 2.5#)
                    ' At the smaller font size, -5 / 15 * 10 + 22 moves down only 18.67. The
                    ' schedule is also shifted left to X 163.
                    CurrentY = CurrentY - 5 / 15 * 10 + 22
                    CurrentX = 163
                    ' The first line holds seven labelled pairs of 5-character slices from
                    ' characters 1 to 70. Each pair is joined by a hyphen.
                    S = "ΔΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 6, 5)
                    S = S & " ΤΡ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 11, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 16, 5)
                    S = S & " ΤΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 21, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 26, 5)
                    S = S & " ΠΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 31, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 36, 5)
                    S = S & " ΠΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 41, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 46, 5)
                    S = S & " ΣΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 51, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 56, 5)
                    S = S & " ΚΥ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 61, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 66, 5)
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' The second line moves down 13 and holds characters 71 to 140 as seven more
                    ' pairs. The pairs have no labels and are padded with spaces so they fall
                    ' roughly under the first line.
                    CurrentY = CurrentY - 2 + 15
                    CurrentX = 163
                    S = "   " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 71, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 76, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 81, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 86, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 91, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 96, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 101, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 106, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 111, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 116, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 121, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 126, 5)
                    S = S & "    " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 131, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 136, 5)
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentY = CurrentY + 3.5 * 8 / 7 + 22
                    CurrentX = 167
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("Κυλιόμενο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' Returns the font to size 4 after the 2.5 used by the schedule. The fixed-word
                ' branch also passes through here.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            End If

            Dim Hmeres As Byte, Orom As Single
            ' Hmeres and Orom are assigned nowhere else in this method. The day count and rate
            ' drawn later, and the values passed to CalcOrom, depend on CntDH filling them.
            Lbprog.CntDH(RstRslt1.Fields(RstRslt1.Fields.Count - 12).Value, Hmeres, Orom, RstRslt1.Fields(153).Value)
            CurrentY = CurrentY + 3.5 * 8 / 6 + 10
            If Letos(0) = 0 And Lapo = 0 Then
                ' Column 58 picks where the amount goes: 0 goes to X 600, 1 or 5 to 313, and 2 to
                ' 830. Any other value leaves X where the schedule block put it, which is 163 or
                ' 167.
                Select Case RstRslt1.Fields(58).Value
                    Case 0
                        CurrentX = 600
                    Case 1, 5
                        CurrentX = 313
                    Case 2
                        CurrentX = 830
                End Select
                ' GetApodoxes is called for the year and month of Sdate and leaves its result in
                ' Work, in hundredths. For example, 123456 is formatted as 1,234.56, using the
                ' current culture's separators.
                Lbprog.GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
                S = Format(Work / 100, "###,##0.00")
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' Only types 0 and 1 also get the CalcOrom value at X 830. Type 2 has already used
                ' that position for the amount.
                If RstRslt1.Fields(58).Value <= 1 Then
                    CurrentX = 830
                    G = Graphics.FromImage(Me.Pict0.Image)
                    ' Kin is not reloaded in this mode, so Kin.Khmeres holds whatever an earlier
                    ' load left.
                    G.DrawString(CalcOrom(RstRslt1.Fields(0).Value, RstRslt1.Fields(1).Value, Hmeres, Orom, Kin.Khmeres), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            ' 4 * 8 / 6 + 12 adds 17.33 before the earnings row.
            CurrentY = CurrentY + 4 * 8 / 6 + 12
            CurrentX = 313
            If Letos(0) <> 0 And Lapo <> 0 Then
                ' Kin.Sapod is in hundredths like Work. It is shown after the year and month taken
                ' from Letos(0) and Lapo.
                S = Format(Kin.Sapod / 100, "###,##0.00")
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString("Αποδοχές Μήνα : " & Letos(0) & "/" & Lapo & " - " & S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 697
                If RstRslt1.Fields(58).Value <= 1 Then
                    ' Work becomes Sapod minus the twelve Kaxia amounts. For types above 1 it is
                    ' then divided by Khour / 1000, so a remainder of 150000 with Khour 40000
                    ' gives 3750.
                    Work = Kin.Sapod - Kin.Kaxia(0) - Kin.Kaxia(1) - Kin.Kaxia(2) - Kin.Kaxia(3) - Kin.Kaxia(4) - Kin.Kaxia(5) - Kin.Kaxia(6) - Kin.Kaxia(7) - Kin.Kaxia(8) - Kin.Kaxia(9) - Kin.Kaxia(10) - Kin.Kaxia(11)
                Else
                    Work = (Kin.Sapod - Kin.Kaxia(0) - Kin.Kaxia(1) - Kin.Kaxia(2) - Kin.Kaxia(3) - Kin.Kaxia(4) - Kin.Kaxia(5) - Kin.Kaxia(6) - Kin.Kaxia(7) - Kin.Kaxia(8) - Kin.Kaxia(9) - Kin.Kaxia(10) - Kin.Kaxia(11)) / (Kin.Khour / 1000)
                End If
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString("Ωρομ.: " & CalcOrom(RstRslt1.Fields(0).Value, RstRslt1.Fields(1).Value, Hmeres, Orom, Kin.Khmeres), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                G = Graphics.FromImage(Me.Pict0.Image)
                ' In the other mode, this row shows characters 171 to 230 of column 29, trimmed.
                G.DrawString(Trim(Mid(RstRslt1.Fields(29).Value, 171, 60)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            ' Size 5 stays in effect for the yes/no row. In Kin mode it is still in effect when
            ' PutOrario is called at the end.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
            If Letos(0) <> 0 And Lapo <> 0 Then
                CurrentY = CurrentY + 8 + 30
                CurrentX = 480
                ' Kin.Ifull and Kin.Iplhres are tested against 1 only. Any other value, zero
                ' included, prints the negative word.
                If Kin.Ifull = 1 Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("ΝΑΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("OXI", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 780
                If Kin.Iplhres = 1 Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("ΝΑΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("OXI", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                CurrentY = CurrentY + 8 + 30
                CurrentX = 480
                ' Columns 88 and 87 supply the same two flags in the other mode. Column 88 goes at
                ' X 480 and column 87 at X 780.
                If RstRslt1.Fields(88).Value = 1 Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("ΝΑΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("OXI", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 780
                If RstRslt1.Fields(87).Value = 1 Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("ΝΑΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("OXI", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            ' Day count and rate are printed only when both Letos(0) and Lapo are zero. Hmeres
            ' uses no decimals, and Orom uses two.
            If Letos(0) = 0 And Lapo = 0 Then
                CurrentY = CurrentY + 6 + 20
                CurrentX = 320
                S = Format(Hmeres, "##0")
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                S = Format(Orom, "##0.00")
                CurrentX = 780
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentY = CurrentY + 6 + 20
                G = Graphics.FromImage(Me.Pict0.Image)
                G.DrawString("", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            ' The 195-unit jump skips a template area that this method leaves unfilled.
            CurrentY = CurrentY + 170 + 25
            ' The break text appears only in the non-Kin mode and only for a zero in column 39,
            ' the same test that chose the fixed schedule above.
            If Letos(0) = 0 And Lapo = 0 And RstRslt1.Fields(39).Value = 0 Then
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
                CurrentX = 70
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value) <> "" Then
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString("Διάλειμμα " & RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) <> "" Then
                    ' Uses the same seven-pair, 5-character layout as the schedule's first line.
                    ' It reads only characters 1 to 70 of the ninth column from the end.
                    S = "Διάλειμμα ΔΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 1, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 6, 5)
                    S = S & " ΤΡ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 11, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 16, 5)
                    S = S & " ΤΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 21, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 26, 5)
                    S = S & " ΠΕ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 31, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 36, 5)
                    S = S & " ΠΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 41, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 46, 5)
                    S = S & " ΣΑ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 51, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 56, 5)
                    S = S & " ΚΥ " & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 61, 5) & "-" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 66, 5)
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(S, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            ' Prints the five Lpar texts at size 3, each split into at most two lines. Each line
            ' step is 4 / 3 * 9 + 5 = 17, after an initial gap of 22.
            If Letos(0) = 0 And Lapo = 0 Then
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
                CurrentY = CurrentY + 4 / 3 * 9 + 10
                For N = 0 To 4
                    ' InStr searches for the first space at or after position 100, and the text is
                    ' cut there. For example, 130 characters with a space at 105 give lines of 105
                    ' and 25 characters. Text with no such space, including anything shorter than
                    ' 100, stays whole, and no second line is drawn.
                    P = InStr(100, Lpar(N), " ")
                    If P = 0 Then
                        P = Len(Lpar(N))
                    End If
                    CurrentX = 70
                    G = Graphics.FromImage(Me.Pict0.Image)
                    G.DrawString(Microsoft.VisualBasic.Left(Lpar(N), P), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentY = CurrentY + 4 / 3 * 9 + 5
                    ' The remainder is not split again, so very long text still takes only two
                    ' lines.
                    If Trim(Microsoft.VisualBasic.Right(Lpar(N), Len(Lpar(N)) - P)) <> "" Then
                        CurrentX = 70
                        G = Graphics.FromImage(Me.Pict0.Image)
                        G.DrawString(Microsoft.VisualBasic.Right(Lpar(N), Len(Lpar(N)) - P), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = CurrentY + 4 / 3 * 9 + 5
                    End If
                Next N
            Else
                ' In Kin mode, the lower area is filled by PutOrario with 1260.
                PutOrario(1260)
            End If
        End If
        Finally
        ' The recordset is closed whether or not a company was found, and when drawing throws, so
        ' it can be opened again on the next call.
        RstRslt2.Close()
        End Try
    End Sub

End Class
