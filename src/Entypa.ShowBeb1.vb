' Fills a form image for one employee by cloning the blank Temp(0) picture into Pict0 and drawing
' text and "X" marks at fixed positions with DrawString. The data comes from three places in turn.
' RstRslt2 holds the company row plus a count of its Ypo rows with Yenerg=1. RstRslt3 and RstRslt4
' are used for lookups on the field 72 slots and the branch row, and RstRslt1 already holds the
' employee row. Every draw takes its position from the shared CurrentX and CurrentY, so each one
' is set just before the text it places. The recordsets are shared form state that must be closed
' before they are opened again, and the font size moves between 5 and 4 along the way.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Draws the company, branch and employee data onto a copy of the Temp(0) form image. Lrec must
    ''' carry the company code in its first 10 characters and RstRslt1 must hold the employee row.
    ''' Nothing past the scroll setup is drawn when the company is not found.
    ''' </summary>
    Private Sub ShowBeb1()
        ' When the company is found, the method ends at size 4, so setting size 5 here makes each
        ' call begin at the same size.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        ' The image is cloned so drawing never marks the Temp(0) template, and each call starts
        ' from a blank form.
        Pict0.Image = Temp(0).Image.Clone
        ' A WinForms scrollbar's Value can reach only Maximum - LargeChange + 1, so adding
        ' LargeChange - 1 lets it scroll exactly the overflow. For example, a 1200-wide picture in
        ' an 800-wide frame with LargeChange 100 gives Maximum 1499 and a top Value of 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        ' Minimum and Value are set after Maximum so both bars return to the top-left on every
        ' call, and any earlier scroll position is dropped.
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        '------------Εταιρια-------------------------------------------------------------
        If RstRslt2.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt2.Close()

        ' Single quotes are doubled before the code goes into the literal, so O'B is sent as
        ' 'O''B'. The unnamed subquery column is the last field and is read later as Fields.Count
        ' - 1. A keyset cursor is used so that RecordCount below gives the real row count rather
        ' than -1.
        RstRslt2.Open("Select Company.*,(Select Count(*) From Ypo Where Ypo.Ccode=Company.Ccode And Yenerg=1) From Company Where Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' When no company row matches, the picture shows only the blank template.
        If RstRslt2.RecordCount > 0 Then
            ' Called with the same trimmed code and the year of Sdate before anything is drawn.
            Lbprog.LoadDtComp(Trim(Mid(Lrec, 1, 10)), Year(Sdate))

            CurrentY = 199

            ' A non-empty field 19 marks the box at 373 instead of 461. It also makes field 1
            ' split over two lines below.
            If Trim(RstRslt2.Fields(19).Value) <> "" Then
                ' Both branches draw the same mark on row 199, and only the x position differs.
                CurrentX = 373
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 461

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            ' Field 22 holds up to ten 24-character entries, each starting with a 4-character
            ' code. Only the first entry coded "0001" is used, and its next ten characters are
            ' drawn one per box. For I = 2 the code is at 49-52 and the characters at 53-62.
            For I = 0 To 9
                ' Mid past the end of the value returns an empty string, so a field holding fewer
                ' than ten entries simply never matches on the missing ones.
                If Trim(Mid(RstRslt2.Fields(22).Value, I * 24 + 1, 4)) = "0001" Then
                    For J = 0 To 9
                        ' The boxes are 430/15 ≈ 28.67 apart: J = 0 gives 566.67 and J = 9 gives
                        ' 824.67.
                        CurrentX = (8500 + J * 430) / 15

                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(22).Value, I * 24 + 5 + J, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Next
                    ' Exit For stops at the first "0001" entry, so a later entry with the same
                    ' code is never drawn. When there is no such entry, the ten boxes stay empty.
                    Exit For
                End If
            Next

            CurrentY = 221

            ' This test is the inverse of the mark test above, so the mark position and the name
            ' layout always agree.
            If Trim(RstRslt2.Fields(19).Value) = "" Then

                CurrentX = 313

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(1).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                ' Field 1 is split at its first space. "AB CD EF" draws "AB" on row 221 and "CD
                ' EF" on row 261 beside field 19; a name with no space goes whole on row 261.
                J = InStr(1, RstRslt2.Fields(1).Value, " ")

                CurrentX = 313

                ' Length J keeps the space itself, so "AB CD EF" draws "AB " (J = 3). With no
                ' space J is 0 and Mid returns an empty string.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(1).Value, 1, J), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                CurrentY = 261

                CurrentX = 313

                ' Starting at J + 1 with length Len - J takes everything after the space. For "AB
                ' CD EF" that is characters 4 to 8, which is "CD EF".
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(1).Value, J + 1, Len(RstRslt2.Fields(1).Value) - J), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


                CurrentX = 673

                ' Field 19 shares row 261 with the second half of the name, so the two move
                ' together if that row changes.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(19).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 329
            ' Field 11 and the nine boxes of field 10 share row 329.
            CurrentX = 317

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(11).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            For I = 1 To 9

                ' Draws characters 1-9 of field 10 one per box, about 26.67 apart. I = 1 gives
                ' 666.67 and I = 9 gives 880.
                CurrentX = (9600 + I * 400) / 15

                ' A value shorter than nine characters leaves the remaining boxes blank, because
                ' Mid past the end returns an empty string.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(10).Value, I, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Next


            ' Field 3 is drawn only when it fits the three boxes, with each character padded by
            ' two spaces to sit in its own box.
            If Len(Trim(RstRslt2.Fields(3).Value)) <= 3 Then

                CurrentY = 369
                CurrentX = 147

                ' The length test trims but Mid does not, so leading spaces count as characters
                ' here. " AB" passes the test and draws a blank first box, then "A" and "B".
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(3).Value, 1, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 3, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 408
            CurrentX = 670

            ' Str puts a leading space before a non-negative number, so a count of 5 is drawn as "
            ' 5".
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Str(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 435
            CurrentX = 250

            ' Field 73 is drawn whole on row 435 with no formatting.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(73).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            ' Field 72 holds three 12-character slots. Blank slots are skipped and take no
            ' vertical space, so filled slots always stack from the top.
            CurrentY = 500

            ' CurrentY starts at 500 and only grows inside the loop, so the first filled slot
            ' lands at 524.67.
            For I = 0 To 2

                If Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 12)) <> "" Then
                    ' Each filled slot moves the row down by 370/15 ≈ 24.67 before its text is
                    ' drawn, not after.
                    CurrentY = CurrentY + 370 / 15

                    CurrentX = 53

                    ' Only characters 1, 2, 4 and 5 of the slot are drawn, spaced into separate
                    ' boxes, while the lookup below uses the first five. For slot I = 1 that is
                    ' characters 13, 14, 16 and 17.
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 2, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 4, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 5, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                    ' RstRslt3 is opened once per filled slot and closed right after its lookup,
                    ' so it is free again for the branch query after the loop. Quotes in the code
                    ' are doubled as in the company query.
                    RstRslt3.Open("Select KadPer1+KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 5)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                    ' When no KadCode matches, the slot's code is still drawn and only the
                    ' description is left out.
                    If RstRslt3.RecordCount > 0 Then

                        CurrentX = 260
                        ' The description is drawn at size 4 and cut to 80 characters. The font
                        ' goes back to 5 right after so the remaining slots use the normal size.
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                        ' Left returns the whole value when it is shorter than 80 characters, so
                        ' short descriptions are drawn in full.
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(0).Value, 80), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    End If

                    RstRslt3.Close()


                    ' The extra 14 comes only after the first slot. With all three filled, the
                    ' rows land at 524.67, 563.33 and 588, and with slot 0 blank there is no gap.
                    If I = 0 Then
                        CurrentY = CurrentY + 14
                    End If

                End If

            Next

            ' The branch row is looked up by the employee's own company code (field 0) and Ycode
            ' (field 40), not by the code taken from Lrec.
            RstRslt3.Open("Select * From Ypo Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ycode='" & Replace(Trim(RstRslt1.Fields(40).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            ' When no branch row matches, the whole branch block is skipped, but RstRslt3 is still
            ' closed after it.
            If RstRslt3.RecordCount > 0 Then

                CurrentY = 729

                ' Only the value 1 marks the box at 117. Any other value, including 0, marks the
                ' box at 203.
                If RstRslt3.Fields(7).Value = 1 Then
                    CurrentX = 117

                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 203

                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentX = 233

                ' Field 8 of the branch row is drawn as stored on the same row as the mark.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                CurrentX = 523

                ' Characters 1-2 and 4-5 of field 20 are joined and the third is dropped, so
                ' "ab?cd" is drawn as "abcd".
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt3.Fields(20).Value, 1, 2) & Mid(RstRslt3.Fields(20).Value, 4, 2), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                ' Iper and the end of field 6 share row 752, and nothing is drawn there when the
                ' Ika lookup finds no row.
                CurrentY = 752

                ' RstRslt4 is opened and closed only inside this branch, so it is closed whether
                ' or not Iper is found.
                RstRslt4.Open("Select Iper From Ika Where Icode='" & Replace(Trim(RstRslt3.Fields(6).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                If RstRslt4.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    CurrentX = 233

                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt4.Fields(0).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    CurrentX = 767


                    ' Right works on the untrimmed field, so "00123" draws "123", and any trailing
                    ' spaces in the value count among the three characters.
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Right(RstRslt3.Fields(6).Value, 3), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If

                ' Fields 2, 4, 3 and 5 of the branch row follow on rows 810, 831 and 877, each
                ' drawn as stored.
                CurrentY = 810

                CurrentX = 183

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(2).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                CurrentY = 831

                CurrentX = 137

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


                CurrentX = 367

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                CurrentY = 877

                CurrentX = 200

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                RstRslt4.Close()
            End If

            ' RstRslt3 is closed here after both outcomes of the branch lookup, so it is closed
            ' when the method ends.
            RstRslt3.Close()

            ' Employee fields 2 to 7 and 9 fill a two-column block, with the left column at x 213,
            ' the right column at x 637 and rows about 20 apart. Field 8 is drawn further down,
            ' beside the document details.
            CurrentY = 931

            CurrentX = 213

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 637

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 951

            CurrentX = 213

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(4).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 637

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 972
            CurrentX = 213

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(6).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 637

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(7).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 992
            CurrentX = 213

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 637

            ' Inserts slashes after characters 2 and 4 of the 8-character value, so "01022000"
            ' becomes "01/02/2000".
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1012

            ' A value of 0 marks the box at 415, and any other number marks the box at 780.
            If RstRslt1.Fields(20).Value = 0 Then
                CurrentX = 415

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 780

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            ' Fields counted from the end (Count - 9, -27, -28, -29, -30) depend on how many
            ' columns RstRslt1 has. Adding or removing a column anywhere shifts all of them, so
            ' the select that fills RstRslt1 and these offsets must change together.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) Then
                CurrentY = 1032

                CurrentX = 213

                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If


            ' The field at Count - 30 packs three codes into its first three characters. The first
            ' picks the label below, the second picks a box and the third picks a second label.
            ' Each code is the character's Asc value minus one.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                CurrentY = 1072
                CurrentX = 160

                ' A first character of Chr(4) gives 4 - 1 = 3 and selects the third label. Values
                ' outside 1 to 12, such as Chr(1) giving 0, match no Case and draw nothing.
                Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 1, 1)) - 1
                    Case 1
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής με δικαίωμα εργασίας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αστυνομικής Ταυτότητας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Διαβατήριο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ειδικό Δελτίο Ταυτότοτητας Ομογενούς", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ταυτότητα Χωρών Ευρωπαικής Ενωσης", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Εγγραφής Πολιτών ΕΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Διαμονής Πολιτών Τρίτων Χωρών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Μονιμης Διαμονής Πολιτών ΕΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ειδική Βεβαίωση Μονιμής Διαμονης", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 11
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Κατάθεσης Αίτησης για Αδεια Διαμονής", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αιτούντος Ασυλο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End Select
            End If

            ' Field 8 of the employee row and the field at Count - 29 share row 1093.
            CurrentY = 1093

            CurrentX = 261

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 697

            ' This value is drawn as stored, without the slash formatting used for the values on
            ' the next row.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1117

            CurrentX = 270

            ' DBNull is tested before Trim, and a blank value draws nothing rather than a bare
            ' "//".
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) Then
                ' Uses the same two-two-four split as field 18 above, so an eight-character value
                ' gains slashes after characters 2 and 4.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentX = 707

            ' The field at Count - 27 is formatted the same way and shares row 1117 with the one
            ' before it, at x 707.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If


            CurrentY = 1141
            ' The same packed field is tested again, so the box and the second label are drawn
            ' only when it is not DBNull.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' A second character of "1" marks the box at 515, and anything else, including a
                ' non-digit, marks 587.
                If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 2, 1)) = 1 Then
                    CurrentX = 515

                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 587

                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If


                ' A third character of Chr(1) gives 0 and skips both the label and the font
                ' change. Codes 1 to 18 draw their label at size 4 starting at x 722.
                If Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1 <> 0 Then
                    CurrentX = 722
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

                    Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για εξηρτημένη εργασία ή ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            ' Two-line labels step down 250/15 ≈ 16.67, so the second line of a
                            ' label on row 1141 lands at about 1157.67.
                            CurrentY = CurrentY + 250 / 15

                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("παροχη υπηρεσιών ή έργου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("με σκοπό την προσωρινη μετακίνηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


                            CurrentY = CurrentY + 250 / 15


                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για παροχή υπηρεσίας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για ανθρωπιστικούς", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


                            CurrentY = CurrentY + 250 / 15


                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("λόγους", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως στελέχη εταιρειών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής αόριστης διαρκειας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για δημόσιο συμφέρον", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 7
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε πνευματικούς", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            CurrentY = CurrentY + 250 / 15

                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("δημιουργους", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 8
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε αθλητες/προπονητές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αυτοτελης αδεια σε μελη οικογένειας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            CurrentY = CurrentY + 250 / 15


                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("υπηκόου τριτης χωρας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 10
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής επί μακρόν διαμένοντος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής οργανωμένων ομάδων τουρισμού", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής καλλιτεχνικών συγκροτημάτων", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 13
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ξενων αρχαιολογικών σχολών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 14
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε μέλη οικογενειας ελληνα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            CurrentY = CurrentY + 250 / 15

                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ή πολίτη ΕΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 15
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως κατοχος καθεστώτος διεθνους", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            CurrentY = CurrentY + 250 / 15


                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("προστασιας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 16
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως μέλος οικογενειας κατοχου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                            CurrentY = CurrentY + 250 / 15

                            CurrentX = 722

                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("διεθνους προστασιας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 17
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος ασύλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 18
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος διεθνη προστασια", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If

            ' Everything from here on is drawn at size 4, whichever permit branch ran above.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

            ' Rows from here on are set absolutely, so the extra line of a two-line label never
            ' pushes them down.
            CurrentY = 1203

            CurrentX = 349

            ' Field 50 is drawn as stored at size 4.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(50).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 820

            ' Field 132 gets the same two-two-four split, and a blank value draws nothing.
            If Trim(RstRslt1.Fields(132).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(132).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


            ' The font is left at size 4 when the method returns, and the size 5 reset at the top
            ' undoes this on the next call.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

        End If

    End Sub


End Class
