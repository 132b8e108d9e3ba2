' Fills a blank form image with one company's data and shows it in a scrollable picture box. It
' copies the template from Temp(0) into Pict0 and resets both scroll bars to the top left. It then
' reads the Company row whose code is the first ten characters of Lrec, and draws text and "X"
' marks at fixed pixel positions. The sources are RstRslt2 (company), RstRslt3 (KadEfor lookups,
' then the Ypo row), RstRslt4 (Ika) and RstRslt1. RstRslt1 is only read here, so it must already
' be open on the wanted row. The font size on Pict0 changes along the way, and each change carries
' over to every later string.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub ShowAnag1()
        ' Every drawing call below passes Pict0.Font, so the size chosen here, 5, holds until a
        ' later FontChangeSize replaces it.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        ' The template is cloned, so the drawing below goes onto a copy and the image in Temp(0)
        ' stays blank for the next call.
        Pict0.Image = Temp(0).Image.Clone

        ' A user can scroll a WinForms bar only up to Maximum - LargeChange + 1, so the reachable
        ' range is exactly the width by which the picture overflows the frame. For example, a
        ' picture 900 wide in a frame 600 wide with LargeChange 10 gives Maximum 309, so scrolling
        ' stops at 300.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        ' Same rule vertically: the reachable range equals Pict0.Height minus Frame.Height.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' Opening an open recordset again raises an error.
        If RstRslt2.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt2.Close()
        ' Single quotes are doubled so the code stays inside the SQL literal. The correlated count
        ' becomes the last column, which is drawn further down. A keyset cursor gives a real
        ' RecordCount, where a forward-only cursor would report -1.
        RstRslt2.Open("Select Company.*,(Select Count(*) From Ypo Where Ypo.Ccode=Company.Ccode And Yenerg=1) From Company Where Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching company nothing is drawn, and the blank template copy is left showing.
        If RstRslt2.RecordCount > 0 Then
            ' Takes the same trimmed ten-character code that keys the query, plus the year of
            ' Sdate.
            LoadDtComp(Trim(Mid(Lrec, 1, 10)), Year(Sdate))
            CurrentY = 191
            ' Field 19 decides two things: which box gets the "X" on this row, and whether the
            ' name below is split over two lines.
            If Trim(RstRslt2.Fields(19).Value) <> "" Then
                CurrentX = 368
                Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                Temp.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 455
                Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                Temp.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            For I = 0 To 9
                If Trim(Mid(RstRslt2.Fields(22).Value, I * 24 + 1, 4)) = "0001" Then
                    For J = 0 To 9
                        ' The ten characters sit in evenly spaced boxes, for example J=0 at 566.67
                        ' and J=9 at 824.67.
                        CurrentX = (8500 + J * 430) / 15
                        Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                        Temp.DrawString(Mid(RstRslt2.Fields(22).Value, I * 24 + 5 + J, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Next
                    ' Only the first block whose code is "0001" is drawn; any later matching
                    ' blocks are ignored.
                    Exit For
                End If
            Next
            CurrentY = 217
            ' With field 19 blank, the whole of field 1 goes on one line at 217.
            If Trim(RstRslt2.Fields(19).Value) = "" Then
                CurrentX = 313
                Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                Temp.DrawString(RstRslt2.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' Field 1 is split at its first space. InStr returns 0 when there is none, so
                ' this line stays empty and the whole of field 1 goes on the line at 250.
                J = InStr(1, RstRslt2.Fields(1).Value, " ")
                CurrentX = 313
                Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                ' For "ABC DEF", InStr gives 4, so this line draws "ABC " with its trailing space.
                Temp.DrawString(Mid(RstRslt2.Fields(1).Value, 1, J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 250
                CurrentX = 313
                ' The remainder starts after the space: for "ABC DEF" this is Mid(s, 5, 3), giving
                ' "DEF".
                Temp.DrawString(Mid(RstRslt2.Fields(1).Value, J + 1, Len(RstRslt2.Fields(1).Value) - J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 480
                ' Field 19 shares the second name line, further to the right.
                Temp.DrawString(RstRslt2.Fields(19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 313
            CurrentX = 307
            Dim Temp1 As Graphics = Graphics.FromImage(Pict0.Image)
            Temp1.DrawString(RstRslt2.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            For I = 1 To 9
                ' Each of the first nine characters of field 10 gets its own box, from 666.67 for
                ' I=1 to 880 for I=9.
                CurrentX = (9600 + I * 400) / 15
                Temp1.DrawString(Mid(RstRslt2.Fields(10).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Next
            ' Only values of up to three trimmed characters are drawn; longer values leave this
            ' row empty. For example, "AB1" becomes "A  B  1", one character per box.
            If Len(Trim(RstRslt2.Fields(3).Value)) <= 3 Then
                CurrentY = 357
                CurrentX = 147
                Temp1.DrawString(Mid(RstRslt2.Fields(3).Value, 1, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 3, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 396
            CurrentX = 670
            ' The last column is the correlated Ypo count from the query. Str puts a leading space
            ' before non-negative numbers, which shifts the digits slightly right.
            Temp1.DrawString(Str(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 419
            CurrentX = 250
            Temp1.DrawString(RstRslt2.Fields(73).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 471
            ' Field 72 holds three 12-character slots. Each non-blank slot moves the row down by
            ' 26.67 before drawing, so blank slots take no space and later slots move up.
            For I = 0 To 2
                If Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 12)) <> "" Then
                    CurrentY = CurrentY + 26.666666666666668
                    CurrentX = 53
                    ' Characters 1, 2, 4 and 5 of the slot are drawn with two spaces between them;
                    ' character 3 is skipped.
                    Temp1.DrawString(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 2, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 4, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    ' The lookup key is the first five characters of the slot, trimmed and with
                    ' quotes doubled.
                    RstRslt3.Open("Select KadPer1+KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 5)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt3.RecordCount > 0 Then
                        CurrentX = 260
                        ' The text is drawn at size 4, and then size 6 is set. After the first
                        ' slot with a KadEfor match, all later text through the Ika row uses 6
                        ' instead of 5.
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                        Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                        ' Only the first 80 characters of the summed column are drawn, to keep it
                        ' on the line.
                        Temp.DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(0).Value, 80), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 6)
                    End If
                    ' RstRslt3 is closed on every pass, because it is opened again on the next
                    ' pass and for the Ypo query below.
                    RstRslt3.Close()
                    ' Only a non-blank first slot adds the extra 18. If slot 0 is filled, it lands
                    ' at 497.67 and the next filled slot at 542.33.
                    If I = 0 Then
                        CurrentY = CurrentY + 18
                    End If
                End If
            Next
            ' The Ypo row comes from RstRslt1 fields 0 and 40, not from the company record, so it
            ' follows the row RstRslt1 is on.
            RstRslt3.Open("Select * From Ypo Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ycode='" & Replace(Trim(RstRslt1.Fields(40).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                CurrentY = 703
                ' A value of 1 in field 7 marks the left box; every other value marks the right
                ' one.
                If RstRslt3.Fields(7).Value = 1 Then
                    CurrentX = 113
                    Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                    Temp.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 203
                    Dim Temp As Graphics = Graphics.FromImage(Pict0.Image)
                    Temp.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 233
                Dim Temp0 As Graphics = Graphics.FromImage(Pict0.Image)
                Temp0.DrawString(RstRslt3.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 523
                ' Characters 1 to 2 and 4 to 5 of field 20 are joined, dropping character 3;
                ' "AB-CD" becomes "ABCD".
                Temp0.DrawString(Mid(RstRslt3.Fields(20).Value, 1, 2) & Mid(RstRslt3.Fields(20).Value, 4, 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 727
                ' RstRslt4 is opened only here and closed only in the same branch, so it is always
                ' closed again before the next call.
                RstRslt4.Open("Select Iper From Ika Where Icode='" & Replace(Trim(RstRslt3.Fields(6).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt4.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 6)
                    CurrentX = 233
                    Dim Temp4 As Graphics = Graphics.FromImage(Pict0.Image)
                    Temp4.DrawString(RstRslt4.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 6)
                    CurrentX = 767
                    ' The last three characters of the untrimmed Ypo field 6, the same value used
                    ' as the Ika key, are drawn beside the Ika text.
                    Temp4.DrawString(Microsoft.VisualBasic.Right(RstRslt3.Fields(6).Value, 3), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentY = 790
                CurrentX = 183
                Dim Temp2 As Graphics = Graphics.FromImage(Pict0.Image)
                Temp2.DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 808
                CurrentX = 137
                Temp2.DrawString(RstRslt3.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 367
                Temp2.DrawString(RstRslt3.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 849
                CurrentX = 200
                Temp2.DrawString(RstRslt3.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                RstRslt4.Close()
            End If
            ' RstRslt3 is closed whether or not a Ypo row was found.
            RstRslt3.Close()
            CurrentY = 903
            CurrentX = 213
            ' RstRslt1 values are drawn in two columns, at 213 and 637, over four rows about 27
            ' apart.
            Dim TEMP3 As Graphics = Graphics.FromImage(Pict0.Image)
            TEMP3.DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            TEMP3.DrawString(RstRslt1.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 930
            CurrentX = 213
            TEMP3.DrawString(RstRslt1.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            TEMP3.DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 957
            CurrentX = 213
            TEMP3.DrawString(RstRslt1.Fields(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            TEMP3.DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 985
            CurrentX = 213
            TEMP3.DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            ' Field 18 is split 2/2/4 with slashes; "12345678" is drawn as "12/34/5678".
            TEMP3.DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1003
            ' Zero in field 20 marks the left box at 413; any other value marks the right box at
            ' 777.
            If RstRslt1.Fields(20).Value = 0 Then
                CurrentX = 413
                TEMP3.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 777
                TEMP3.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Columns near the end of RstRslt1 are counted back from Fields.Count rather than by a
            ' fixed index. A null value leaves its spot empty.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) Then
                CurrentY = 1027
                CurrentX = 213
                TEMP3.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                CurrentY = 1063
                CurrentX = 160
                ' The character code of the first character, minus one, picks one of twelve
                ' captions. A first character with code 3 gives case 2, and codes outside 2 to 13
                ' draw nothing. The field must hold at least one character here, because Asc of an
                ' empty string raises an error.
                Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 1, 1)) - 1
                    Case 1
                        TEMP3.DrawString("Αδεια Διαμονής με δικαίωμα εργασίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        TEMP3.DrawString("Δελτίο Αστυνομικής Ταυτότητας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        TEMP3.DrawString("Διαβατήριο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        TEMP3.DrawString("Ειδικό Δελτίο Ταυτότοτητας Ομογενούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        TEMP3.DrawString("Ταυτότητα Χωρών Ευρωπαικής Ενωσης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        TEMP3.DrawString("Βεβαίωση Εγγραφής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        TEMP3.DrawString("Δελτίο Διαμονής Πολιτών Τρίτων Χωρών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        TEMP3.DrawString("Δελτίο Μονιμης Διαμονής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        TEMP3.DrawString("Ειδική Βεβαίωση Μονιμής Διαμονης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        TEMP3.DrawString("Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 11
                        TEMP3.DrawString("Βεβαίωση Κατάθεσης Αίτησης για Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        TEMP3.DrawString("Δελτίο Αιτούντος Ασυλο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If
            CurrentY = 1091
            CurrentX = 263
            ' Field 8 is drawn unconditionally; only the count-relative columns on this row and
            ' the next are checked for null.
            TEMP3.DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 697
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) Then
                TEMP3.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 1119
            CurrentX = 270
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) <> "" Then
                    ' Same 2/2/4 date layout as field 18, drawn only when the value is neither
                    ' null nor blank.
                    TEMP3.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentX = 707
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) <> "" Then
                    TEMP3.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentY = 1143
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Val reads the second character as a number. "1" marks the box at 515, and
                ' anything else, including a non-digit that Val turns into 0, marks 599.
                Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 2, 1))
                    Case 1
                        CurrentX = 515
                        TEMP3.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case Else
                        CurrentX = 599
                        TEMP3.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
                ' The third character uses the same code-minus-one scheme as the first. A result
                ' of 0 skips the caption, and results outside 1 to 18 change the font but draw
                ' nothing.
                If Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1 <> 0 Then
                    CurrentX = 722
                    ' Size 3 is set here and stays in force until the reset to 4 further down.
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 3)
                    Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1
                        Case 1
                            TEMP3.DrawString("για εξηρτημένη εργασία ή ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            ' Captions too long for one line wrap onto a second line at the same
                            ' X. The drop is 13.33 in this case and 16.67 in the others.
                            CurrentY = CurrentY + 13.333333333333334
                            CurrentX = 722
                            TEMP3.DrawString("παροχη υπηρεσιών ή έργου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            TEMP3.DrawString("με σκοπό την προσωρινη μετακίνηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("για παροχή υπηρεσίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            TEMP3.DrawString("αδεια διαμονής για ανθρωπιστικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("λόγους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            TEMP3.DrawString("αδεια διαμονής ως στελέχη εταιρειών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            TEMP3.DrawString("αδεια διαμονής αόριστης διαρκειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            TEMP3.DrawString("αδεια διαμονής για δημόσιο συμφέρον", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 7
                            TEMP3.DrawString("αδεια διαμονής σε πνευματικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("δημιουργους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            TEMP3.DrawString("αδεια διαμονής σε αθλητες/προπονητές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            TEMP3.DrawString("αυτοτελης αδεια σε μελη οικογένειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("υπηκόου τριτης χωρας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            TEMP3.DrawString("αδεια διαμονής επί μακρόν διαμένοντος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            TEMP3.DrawString("αδεια διαμονής οργανωμένων ομάδων τουρισμού", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            TEMP3.DrawString("αδεια διαμονής καλλιτεχνικών συγκροτημάτων", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 13
                            TEMP3.DrawString("αδεια διαμονής ξενων αρχαιολογικών σχολών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 14
                            TEMP3.DrawString("αδεια διαμονής σε μέλη οικογενειας ελληνα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("ή πολίτη ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 15
                            TEMP3.DrawString("αδεια διαμονής ως κατοχος καθεστώτος διεθνους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 16
                            TEMP3.DrawString("αδεια διαμονής ως μέλος οικογενειας κατοχου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 16.666666666666668
                            CurrentX = 722
                            TEMP3.DrawString("διεθνους προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 17
                            TEMP3.DrawString("δελτιο αιτούντος ασύλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 18
                            TEMP3.DrawString("δελτιο αιτούντος διεθνη προστασια", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 4)
            CurrentY = 1203
            CurrentX = 349
            ' Field 50 and field 132 use fixed indexes, unlike the count-relative columns above.
            TEMP3.DrawString(RstRslt1.Fields(50).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 820
            If Trim(RstRslt1.Fields(132).Value) <> "" Then
                ' Field 132 uses the same 2/2/4 date layout, drawn only when it is not blank after
                ' trimming.
                TEMP3.DrawString(Mid(RstRslt1.Fields(132).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font(), 4)
        End If
    End Sub

End Class
