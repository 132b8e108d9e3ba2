' Fills in a fixed-layout form image for one company and shows it in Pict0. A blank copy of
' Temp(0)'s image goes into Pict0, the scrollbars are reset to span it, and text and X marks are
' drawn onto that bitmap at absolute pixel positions. The data comes from a Company row keyed by
' the first ten characters of Lrec, from lookups in KadEfor, Ypo and Ika, and from the record
' already current in RstRslt1, which this code reads but never opens or moves. CurrentX and
' CurrentY hold the shared drawing position: each block sets them before it draws, and only the
' loops and the two-line texts move CurrentY on from its last value. Pict0.Font is switched
' between sizes 5, 4 and 3 as blocks need, and each size carries over into the blocks after it.
Imports System.Object
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports System.Drawing.Font
Imports System.Drawing.Brush
Imports System.Drawing.Color
Imports System.Drawing.Bitmap
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Public Class Entypa
    Inherits Form

#Region "some code"
    ''' <summary>
    ''' Preconditions: MisCon must be usable and RstRslt1 must be open on the wanted record.
    ''' RstRslt3 and RstRslt4 are opened without a state check, so they must be closed on entry; ADO
    ''' raises an error when Open is called on a recordset that is already open. RstRslt2 is the
    ''' only recordset this sub closes first when it is open.
    ''' </summary>
    Private Sub ShowApox1()
        ' Every draw in this sub goes onto a clone of Temp(0)'s image, so the template itself
        ' stays blank and each call starts from an empty form. The size-5 font set here is the
        ' default that later blocks return to.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
        Pict0.Image = Temp(0).Image.Clone()
        ' A WinForms scrollbar can reach at most Maximum - LargeChange + 1, so adding LargeChange
        ' - 1 makes the highest reachable Value equal to the hidden overflow. For example, Pict0
        ' 1200 wide, Frame 800 wide and LargeChange 100 give Maximum 499, and the largest
        ' reachable Value is 400, which scrolls exactly to the right edge.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        ' The same rule applies to the vertical bar: the highest reachable Value equals
        ' Pict0.Height - Frame.Height.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' RstRslt2 stays open after this sub returns, so a previous call can leave it open.
        ' Closing it here lets it be opened again with the new query.
        If RstRslt2.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt2.Close()
        ' The correlated subquery appends one last column holding the number of Ypo rows for this
        ' company with Yenerg = 1, and that column is printed further down. Doubling single quotes
        ' keeps a quote inside the code from ending the SQL literal. A keyset cursor gives a
        ' usable RecordCount for the test that follows.
        RstRslt2.Open("Select Company.*,(Select Count(*) From Ypo Where Ypo.Ccode=Company.Ccode And Yenerg=1) From Company Where Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        ' With no matching company, nothing is drawn, and Pict0 shows the blank template with the
        ' scrollbars reset.
        If RstRslt2.RecordCount > 0 Then
            ' This is called before any drawing, with the trimmed company code and the year of
            ' Lbmodule.Sdate.
            Lbprog.LoadDtComp(Trim(Mid(Lrec, 1, 10)), Year(Lbmodule.Sdate))
            ' Every block below sets its own absolute row, so moving a block does not shift the
            ' others. Only the field 72 loop and the two-line reason texts advance CurrentY from
            ' its previous value.
            CurrentY = 174
            ' A non-blank field 19 puts the mark at x 370 and a blank one at x 458. The same test
            ' later picks the one-row or two-row name layout.
            If Trim(RstRslt2.Fields(19).Value) <> "" Then
                CurrentX = 370   ' ΔΕΛΤΙΟ ΑΠΟΣΤΟΛΗΣ (ΝΑΙ)
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 458 ' ΔΕΛΤΙΟ ΑΠΟΣΤΟΛΗΣ (ΟΧΙ)
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Field 22 is read as up to ten 24-character records, each starting with a 4-character
            ' code. The first record whose code is "0001" has its next ten characters drawn one
            ' per box, and Exit For stops the search there. For example, a match at I = 2 reads
            ' its code from positions 49-52 and draws positions 53-62. When no record matches,
            ' this row stays empty.
            For I = 0 To 9
                If Trim(Mid(RstRslt2.Fields(22).Value, I * 24 + 1, 4)) = "0001" Then
                    For J = 0 To 9
                        ' Boxes step by 430/15 ≈ 28.67 pixels: J = 0 lands at 566.67 and J = 9 at
                        ' (8500 + 3870)/15 ≈ 824.67.
                        CurrentX = (8500 + J * 430) / 15
                        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(22).Value, I * 24 + 5 + J, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Next J
                    Exit For
                End If
            Next I

            CurrentY = 193
            ' When field 19 is blank, the whole name goes on row 193 and no name text is drawn on
            ' row 237.
            If Trim(RstRslt2.Fields(19).Value) = "" Then
                CurrentX = 313    ' ΕΠΩΝΥΜΙΑ
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' The name is split at its first space: the part up to it goes on row 193, the
                ' rest on row 237. A name with no space gives J = 0, so row 193 stays empty and
                ' the whole name goes on row 237.
                J = InStr(1, RstRslt2.Fields(1).Value, " ")
                CurrentX = 310
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(1).Value, 1, J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 237
                CurrentX = 313
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(1).Value, J + 1, Len(RstRslt2.Fields(1).Value) - J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                ' Field 19 sits at the right end of row 237, because CurrentY is still 237 from
                ' the second part of the name.
                CurrentX = 673
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Field 11 goes first, followed by the first nine characters of field 10, one per box.
            CurrentY = 303
            CurrentX = 317
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            For I = 1 To 9
                ' I = 1 gives (9600 + 400)/15 ≈ 666.67 and I = 9 gives 880, so the boxes are about
                ' 26.67 pixels apart. Characters past the ninth are not drawn.
                CurrentX = (9600 + I * 400) / 15
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(10).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Next I

            ' Field 3 is printed only when its trimmed length is 3 or less, as its first three
            ' characters separated by two spaces. A longer value leaves row 343 blank.
            If Not Len(Trim(RstRslt2.Fields(3).Value)) > 3 Then
                CurrentY = 343
                CurrentX = 147
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(3).Value, 1, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 3, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 383
            CurrentX = 670
            ' The last column is the Ypo count added by the subquery. Str puts a leading space
            ' before a non-negative number, so the digits start one space right of x 670.
            Graphics.FromImage(Pict0.Image).DrawString(Str(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 409
            CurrentX = 250
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(73).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Field 72 is read as three 12-character slots. Each non-blank slot moves CurrentY
            ' down by 296/12 ≈ 24.67 before it draws, so blank slots leave no gap. The line shows
            ' characters 1, 2, 4 and 5 of the slot, spaced apart, and skips character 3.
            CurrentY = 473
            For I = 0 To 2
                If Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 12)) <> "" Then
                    CurrentY = CurrentY + 296 / 12
                    CurrentX = 53
                    Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 2, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 4, 1) & "  " & Mid(RstRslt2.Fields(72).Value, 12 * I + 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    ' The first five characters of the slot are the KadEfor key. The result is
                    ' drawn at x 260 in size 4, cut to 80 characters, and the font then goes back
                    ' to size 5. RstRslt3 is closed on every pass so the next slot can open it
                    ' again.
                    RstRslt3.Open("Select KadPer1+KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt2.Fields(72).Value, 12 * I + 1, 5)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                    If RstRslt3.RecordCount > 0 Then
                        CurrentX = 260
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                        Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt3.Fields(0).Value, 80), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    End If
                    RstRslt3.Close()
                    ' The extra 18 applies only after slot 0 has printed. For example, with slots
                    ' 0 and 1 both filled, slot 0 is drawn at 497.67, moves to 515.67, and slot 1
                    ' is drawn at 540.33.
                    If I = 0 Then CurrentY = CurrentY + 18
                End If
            Next I

            ' The Ypo row is chosen by RstRslt1's field 0 as the company code and field 40 as
            ' Ycode, not by Lrec. The whole Ypo block is skipped when no row matches.
            RstRslt3.Open("Select * From Ypo Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ycode='" & Replace(Trim(RstRslt1.Fields(40).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)

            If RstRslt3.RecordCount > 0 Then
                CurrentY = 690
                ' When field 7 equals 1 the mark goes at x 113; any other value puts it at x 200.
                If RstRslt3.Fields(7).Value = 1 Then
                    CurrentX = 113
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 200
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 233
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 523
                ' Characters 1-2 and 4-5 of field 20 are joined, dropping the third character; for
                ' example "12x34" prints as "1234".
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt3.Fields(20).Value, 1, 2) & Mid(RstRslt3.Fields(20).Value, 4, 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 719
                ' RstRslt4 is opened and closed only inside this Ypo branch, so it is always
                ' closed again before the sub ends. The Iper text and the last three characters of
                ' the Ika code share row 719 and are drawn only when the Ika row exists.
                RstRslt4.Open("Select Iper From Ika Where Icode='" & Replace(Trim(RstRslt3.Fields(6).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
                If RstRslt4.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    CurrentX = 233
                    Graphics.FromImage(Pict0.Image).DrawString(RstRslt4.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
                    CurrentX = 767
                    Graphics.FromImage(Pict0.Image).DrawString(Strings.Right(RstRslt3.Fields(6).Value, 3), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentY = 779
                CurrentX = 183
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 798
                CurrentX = 137
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 367
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 842
                CurrentX = 200
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                RstRslt4.Close()
            End If
            ' RstRslt3 is closed whether or not a Ypo row was found, because it was opened
            ' unconditionally above.
            RstRslt3.Close()

            ' RstRslt1's fields 2 to 9 fill four rows in two columns, at x 213 and x 637.
            CurrentY = 900
            CurrentX = 213
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 920
            CurrentX = 213
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 941
            CurrentX = 213
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 968
            CurrentX = 213
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 637
            ' Field 18 is split as characters 1-2, 3-4 and 5-8 with slashes between them; for
            ' example "12345678" prints as "12/34/5678". The same pattern is used for the later
            ' fields Count-28, Count-27 and 132.
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 986
            ' When field 20 is 0 the mark goes at x 415; any other value puts it at x 780.
            If RstRslt1.Fields(20).Value = 0 Then
                CurrentX = 415
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 780
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            ' These indexes count back from RstRslt1's last column, so they depend on how many
            ' columns its query returns. Each one is checked for DBNull before it is drawn.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) Then
                CurrentY = 1007
                CurrentX = 213
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                CurrentY = 1047
                CurrentX = 160
                ' The character code of the field's first character, minus one, selects the
                ' document-type text. For example, a first character with code 4 selects Case 3.
                ' Any result outside 1 to 12 draws nothing on row 1047.
                Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 1, 1)) - 1
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής με δικαίωμα εργασίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2  'ΕΘΝΙΚΗ ΤΑΥΤΟΤΗΤΑ
                        Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αστυνομικής Ταυτότητας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3  'ΔΙΑΒΑΤΗΡΙΟ
                        Graphics.FromImage(Pict0.Image).DrawString("Διαβατήριο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("Ειδικό Δελτίο Ταυτότοτητας Ομογενούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5  'Ταυτότητα χωρών ε.ε.
                        Graphics.FromImage(Pict0.Image).DrawString("Ταυτότητα Χωρών Ευρωπαικής Ενωσης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6  'ΠΙΣΤΟΠΟΙΗΤΙΚΟ ΕΓΓΡΑΦΗΣ ΠΟΛΙΤΩΝ Ε.Ε.
                        Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Εγγραφής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΠΟΛΙΤΩΝ ΤΡΙΤΩΝ
                        Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Διαμονής Πολιτών Τρίτων Χωρών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8  'ΔΕΛΤΙΟ ΜΟΝΙΜΗΣ ΔΙΑΜΟΝΗΣ ΠΟΛΙΤΩΝ ΕΕ
                        Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Μονιμης Διαμονής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9  'ΑΔΕΙΑ ΜΟΝΙΜΗΣ ΔΙΑΜΟΝΗΣ
                        Graphics.FromImage(Pict0.Image).DrawString("Ειδική Βεβαίωση Μονιμής Διαμονης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10  'ΑΔΕΙΑ ΜΕΤΑΒΑΤΙΚΗΣ ΔΙΑΜΟΝΗΣ (ΑΣΥΛΟ, ΝΟΜΙΜΟΠΟΙΗΣΗ)
                        Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 11  'ΒΕΒΑΙΩΣΗ ΚΑΤΑΘΕΣΗΣ ΑΙΤΗΣΗΣ
                        Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Κατάθεσης Αίτησης για Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αιτούντος Ασυλο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If

            CurrentY = 1075
            CurrentX = 263
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 697
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 1103
            CurrentX = 270
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) <> "" Then
                    Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentX = 707
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) <> "" Then
                    Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentY = 1127
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' The second character of the same field decides the mark: Val of 1 puts it at x
                ' 515, and anything else, including a non-digit, puts it at x 585.
                If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 2, 1)) = 1 Then
                    CurrentX = 515      ' Ε' ή Γ'
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 585      ' Α' ή Β'
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                ' The third character's code minus one picks the reason text, and 0 means no text.
                ' The font drops to size 3 here and stays there until the last row resets it.
                ' Two-line texts move down 250/15 ≈ 16.67 pixels for their second line. Values
                ' above 18 draw nothing.
                If Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1 <> 0 Then
                    CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
                    Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1
                        Case 1
                            Graphics.FromImage(Pict0.Image).DrawString("για εξηρτημένη εργασία ή ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("παροχη υπηρεσιών ή έργου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            Graphics.FromImage(Pict0.Image).DrawString("με σκοπό την προσωρινη μετακίνηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("για παροχή υπηρεσίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για ανθρωπιστικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("λόγους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως στελέχη εταιρειών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής αόριστης διαρκειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για δημόσιο συμφέρον", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 7
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε πνευματικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("δημιουργους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε αθλητες/προπονητές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            Graphics.FromImage(Pict0.Image).DrawString("αυτοτελης αδεια σε μελη οικογένειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("υπηκόου τριτης χωρας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής επί μακρόν διαμένοντος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής οργανωμένων ομάδων τουρισμού", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 12  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΚΑΛΛΙΤΕΧΝΙΚΩΝ ΣΥΓΚΡΟΤΗΜΑΤΩΝ
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής καλλιτεχνικών συγκροτημάτων", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 13  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΕΝΟΣ ΞΕΝΩΝ ΑΡΧΑΙΟΛΟΓΙΚΩΝ ΣΧΟΛΩΝ ΣΤΗΝ ΕΛΛΑΔΑ
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ξενων αρχαιολογικών σχολών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 14  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΣΕ ΓΟΝΙΣ Σ' ΕΛΛΗΝΕΣ ΚΑΙ ΚΟΙΝΟΤΙΚΟΥΣ ΠΟΛΙΤΕΣ ΚΑΙ ΤΑ ΤΕΚΝΑ ΤΟΥΣ
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε μέλη οικογενειας ελληνα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("ή πολίτη ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 15  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΚΑΤΟΧΩΝ ΚΑΘΕΣΤΩΤΟΣ ΔΙΕΘΝΟΥΣ ΠΡΟΣΤΑΣΙΑΣ
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως κατοχος καθεστώτος διεθνους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 16  'ΑΔΕΙΑ ΔΙΑΜΟΝΗΣ ΜΕΛΩΝ ΟΙΚΟΓΕΝΕΙΑΣ ΚΑΤΟΧΩΝ ΚΑΘΕΣΤΩΤΟΣ ΔΙΕΘΝΟΥΣ ΠΡΟΣΤΑΣΙΑΣ
                            Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως μέλος οικογενειας κατοχου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 250 / 15
                            CurrentX = 722  ' Τροποποίηση στο λόγο παραμονής
                            Graphics.FromImage(Pict0.Image).DrawString("διεθνους προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 17  'ΔΕΛΤΙΟ ΑΙΤΟΥΝΤΟΣ ΑΣΥΛΟ
                            Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος ασύλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 18
                            Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος διεθνη προστασια", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            ' The last row is drawn in size 4 whatever size the reason block left behind. Field
            ' 132 is printed only when it is non-blank.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = 1202
            CurrentX = 349
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(50).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 820
            If Trim(RstRslt1.Fields(132).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(132).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
        End If
    End Sub
#End Region
End Class
