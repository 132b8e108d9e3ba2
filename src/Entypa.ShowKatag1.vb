' Fills a form image for one company and one person. The blank template in Temp(0) is cloned into
' Pict0, the scroll bars are reset to fit it, and values are drawn at fixed pixel positions. Data
' comes from three places: a Company row found through the first ten characters of Lrec, RstRslt1
' (which the caller must already have on a current row), and lookups in KadEfor, Ypo, KalKoin and
' Ika run through RstRslt3 and RstRslt4 on MisCon. CurrentX and CurrentY carry the drawing
' position from one step to the next. Pict0.Font changes size along the way, so the order of the
' steps decides both where each value lands and how large it is.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    Private Sub ShowKatag1()
        ' Every draw uses Pict0.Font, so this starting size of 5 holds until a later step changes
        ' it. FontChangeSize returns a new Font rather than altering the old one.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5.0!)
        ' Drawing goes onto a clone, so the template in Temp(0) stays blank for the next call.
        ' Each Graphics.FromImage below draws into this clone.
        Pict0.Image = DirectCast(Temp(0).Image.Clone(), Image)
        ' Setting Maximum to the overflow plus LargeChange - 1 makes the highest value a user can
        ' scroll to equal the overflow. With Pict0 900 wide, Frame 600 and LargeChange 50, Maximum
        ' is 349 and the top reachable Value is 300.
        HScroll.Maximum = Me.Pict0.Width - Me.Frame.Width + Me.HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        ' The same rule applies for height. Both bars start at 0 so the view opens at the top-left
        ' corner.
        VScroll.Maximum = Me.Pict0.Height - Me.Frame.Height + Me.VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' Opening a recordset that is still open raises an error.
        If RstRslt2.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt2.Close()
        ' The company code is the first ten characters of Lrec, trimmed, with quotes doubled for
        ' the SQL literal. The unnamed subquery column counts that company's Ypo rows with
        ' Yenerg=1 and is the last field, read further down at the Fields.Count - 1 index.
        RstRslt2.Open("Select Company.*,(Select Count(*) From Ypo Where Ypo.Ccode=Company.Ccode And Yenerg=1) From Company Where Ccode='" & Replace(Trim(Mid(Lrec, 1, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching company nothing is drawn, and the picture stays the blank template with
        ' reset scroll bars.
        If RstRslt2.RecordCount > 0 Then
            ' Called with the same company code and the year of Sdate before any drawing.
            Lbprog.LoadDtComp(Trim(Mid(Lrec, 1, 10)), Year(Sdate))
            ' A nonblank field 19 puts the mark at X 373 and a blank one at X 461, both on the row
            ' at Y 191.
            CurrentY = 191
            If Trim(RstRslt2.Fields(19).Value) <> "" Then
                CurrentX = 373
                Dim grx4 As Graphics = Graphics.FromImage(Pict0.Image)
                grx4.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 461
                Dim grx4 As Graphics = Graphics.FromImage(Pict0.Image)
                grx4.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Field 22 is read as ten 24-character slots. The first slot whose first four
            ' characters trim to 0001 has its next ten characters drawn one per box, and Exit For
            ' stops there, so later matches are ignored. For slot I=2 the tag is characters 49 to
            ' 52 and the drawn characters are 53 to 62. Box X runs from 8500/15 ≈ 566.7 for J=0 to
            ' 12370/15 ≈ 824.7 for J=9, about 28.7 apart.
            For I = 0 To 9
                If Trim(Mid(RstRslt2.Fields(22).Value, (I * 24) + 1, 4)) = "0001" Then
                    For J = 0 To 9
                        CurrentX = ((8500 + (J * 430)) / 15)
                        Dim grx4 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx4.DrawString(Mid(RstRslt2.Fields(22).Value, (I * 24) + 5 + J, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Next J
                    Exit For
                End If
            Next I
            ' The row at Y 213 holds field 1 whole when field 19 is blank, otherwise only the part
            ' up to its first space.
            CurrentY = 213
            If Trim(RstRslt2.Fields(19).Value) = "" Then
                CurrentX = 313
                Dim grx4 As Graphics = Graphics.FromImage(Pict0.Image)
                grx4.DrawString(RstRslt2.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' The text up to the first space is drawn on this line, and the rest plus field
                ' 19 go on the line at 253. With no space J is 0 and all of field 1 goes there.
                J = InStr(1, RstRslt2.Fields(1).Value, " ")
                CurrentX = 313
                Dim grx4 As Graphics = Graphics.FromImage(Pict0.Image)
                grx4.DrawString(Mid(RstRslt2.Fields(1).Value, 1, J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 253
                CurrentX = 313
                grx4 = Graphics.FromImage(Pict0.Image)
                ' J is the position of the first space, so this takes what follows it. For "AB
                ' CD", J is 3: the row at Y 213 gets "AB " and this row gets "CD".
                grx4.DrawString(Mid(RstRslt2.Fields(1).Value, J + 1, Len(RstRslt2.Fields(1).Value) - J), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 673
                grx4 = Graphics.FromImage(Pict0.Image)
                ' Field 19 goes on the same row at Y 253, to the right of the remainder of field
                ' 1.
                grx4.DrawString(RstRslt2.Fields(19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 317
            CurrentX = 317
            Dim grx As Graphics = Graphics.FromImage(Pict0.Image)
            ' Field 11 is drawn at X 317. Then the first nine characters of field 10 go one per
            ' box, from (9600+400)/15 ≈ 666.7 to (9600+3600)/15 = 880, about 26.7 apart.
            ' Characters past the end of the field come back from Mid as empty strings.
            grx.DrawString(RstRslt2.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            For I = 1 To 9
                CurrentX = ((9600 + (I * 400)) / 15)
                Dim grx2 As Graphics = Graphics.FromImage(Pict0.Image)
                grx2.DrawString(Mid(RstRslt2.Fields(10).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Next I
            ' Field 3 is drawn only when its trimmed length is 3 or less. Its first three
            ' characters are placed two spaces apart, so ABC is drawn as "A  B  C".
            If Len(Trim(RstRslt2.Fields(3).Value)) <= 3 Then
                CurrentY = 353
                CurrentX = 147
                Dim grx1 As Graphics = Graphics.FromImage(Pict0.Image)
                grx1.DrawString(Mid(RstRslt2.Fields(3).Value, 1, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(3).Value, 3, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 396
            CurrentX = 670
            Dim grx3 As Graphics = Graphics.FromImage(Pict0.Image)
            ' This is the Ypo count from the subquery. Str puts a leading space before a
            ' non-negative number, so 4 is drawn as " 4".
            grx3.DrawString(Str(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 250
            grx3 = Graphics.FromImage(Pict0.Image)
            ' Field 73 shares the row at Y 396 with the count.
            grx3.DrawString(RstRslt2.Fields(73).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Field 72 holds up to three 12-character slots. Each nonblank slot moves Y down 74/3
            ' ≈ 24.7 before drawing, and after slot 0 Y moves a further 62/3 ≈ 20.7. With all
            ' three slots filled they land at about 497.7, 543 and 567.7. A blank slot is skipped
            ' without moving Y, which pulls later slots up, and a blank slot 0 also drops the
            ' extra gap.
            CurrentY = 473
            For I = 0 To 2
                If Trim(Mid(RstRslt2.Fields(72).Value, (12 * I) + 1, 12)) <> "" Then
                    CurrentY = CurrentY + (74 / 3)
                    CurrentX = 53
                    grx = Graphics.FromImage(Pict0.Image)
                    ' Characters 1, 2, 4 and 5 of the slot are spaced out and character 3 is
                    ' skipped. The lookup below uses the first five characters, trimmed.
                    grx.DrawString(Mid(RstRslt2.Fields(72).Value, (12 * I) + 1, 1) & "  " & Mid(RstRslt2.Fields(72).Value, (12 * I) + 2, 1) & "  " & Mid(RstRslt2.Fields(72).Value, (12 * I) + 4, 1) & "  " & Mid(RstRslt2.Fields(72).Value, (12 * I) + 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' RstRslt3 is opened and closed on each pass, so it must be closed when this
                    ' method starts. Unlike RstRslt2, its state is not checked before Open.
                    RstRslt3.Open("Select KadPer1+KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt2.Fields(72).Value, (12 * I) + 1, 5)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt3.RecordCount > 0 Then
                        CurrentX = 260
                        ' The looked-up text, cut to 80 characters, is drawn at size 5, and the
                        ' font is then set to 6. Once any slot matches, every later draw up to the
                        ' permit text uses size 6 instead of the starting 5.
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5.0!)
                        grx = Graphics.FromImage(Pict0.Image)
                        grx.DrawString(Strings.Left(RstRslt3.Fields(0).Value, 80), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6.0!)
                    End If
                    RstRslt3.Close()
                    If I = 0 Then
                        CurrentY = CurrentY + (62 / 3)
                    End If
                End If
            Next I
            ' Reads the Ypo row for the person in RstRslt1, matched on its fields 0 and 40. The
            ' subquery adds KoinPer from KalKoin as the last column. Only the first returned row
            ' is drawn.
            RstRslt3.Open("Select Ypo.*,(Select KoinPer From KalKoin Where KalKoin.KoinSynd=Ypo.DimCode And KalKoin.KoinCode=Ypo.KoinCode) From Ypo Where Ccode='" & Replace(Trim(RstRslt1.Fields(0).Value), "'", "''") & "' And Ycode='" & Replace(Trim(RstRslt1.Fields(40).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                CurrentY = 706
                ' Field 7 equal to 1 marks X 117; any other value marks X 203.
                If RstRslt3.Fields(7).Value = 1 Then
                    CurrentX = 117
                    Dim grx5 As Graphics = Graphics.FromImage(Pict0.Image)
                    grx5.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 203
                    Dim grx5 As Graphics = Graphics.FromImage(Pict0.Image)
                    grx5.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 233
                Dim grx6 As Graphics = Graphics.FromImage(Pict0.Image)
                grx6.DrawString(RstRslt3.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)           'ΑΦΜ 1
                CurrentX = 523
                grx6 = Graphics.FromImage(Pict0.Image)
                ' Characters 1-2 and 4-5 of field 20 are joined and character 3 is dropped, so
                ' AB-CD is drawn as ABCD.
                grx6.DrawString(Mid(RstRslt3.Fields(20).Value, 1, 2) & Mid(RstRslt3.Fields(20).Value, 4, 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)           'Δ.Ο.Υ.  1
                CurrentY = 728
                ' RstRslt4 is only opened here and is closed before the Ypo block ends, so it too
                ' must be closed on entry.
                RstRslt4.Open("Select Iper From Ika Where Icode='" & Replace(Trim(RstRslt3.Fields(6).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If RstRslt4.RecordCount > 0 Then
                    ' The size is set to 6 whether or not an earlier lookup already did so. This
                    ' means the Ika text never uses the starting size 5.
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6.0!)
                    CurrentX = 233
                    Dim grx7 As Graphics = Graphics.FromImage(Pict0.Image)
                    grx7.DrawString(RstRslt4.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)           'Ταμ.Ασφαλείας
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6.0!)
                    CurrentX = 767
                    grx7 = Graphics.FromImage(Pict0.Image)
                    ' The last three characters of the same field 6 used for the Ika lookup go at
                    ' the right end of the row.
                    grx7.DrawString(Strings.Right(RstRslt3.Fields(6).Value, 3), Pict0.Font, Brushes.Black, CurrentX, CurrentY)     'Ταμ.Ασφαλείας
                End If
                CurrentY = 787
                CurrentX = 183
                Dim grx8 As Graphics = Graphics.FromImage(Pict0.Image)
                ' Ypo fields 2, 4, 3 and 5 fill the rows from Y 787 to 850, with field 3 placed
                ' beside field 4 on the row at Y 807.
                grx8.DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)               'ΚΛΑΔΟΣ 1
                CurrentY = 807
                CurrentX = 137
                Dim grx9 As Graphics = Graphics.FromImage(Pict0.Image)
                grx9.DrawString(RstRslt3.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)               'ΕΙΔΙΚΟΤΗΤΑ 1
                CurrentX = 367
                Dim grx10 As Graphics = Graphics.FromImage(Pict0.Image)
                grx10.DrawString(RstRslt3.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)               'ΕΙΔ. 1
                CurrentY = 827
                CurrentX = 303
                Dim grx11 As Graphics = Graphics.FromImage(Pict0.Image)
                ' This is the KoinPer subquery column, read by position as the last field.
                grx11.DrawString(RstRslt3.Fields(RstRslt3.Fields.Count - 1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)  'ΚΩΔ. ΕΙΔ. Ε.Φ.Κ.Α.
                CurrentY = 850
                CurrentX = 200
                Dim grx12 As Graphics = Graphics.FromImage(Pict0.Image)
                grx12.DrawString(RstRslt3.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)               'ΜΕΡΙΔΙΟ
                RstRslt4.Close()
            End If
            ' Closed whether or not a Ypo row was found, which leaves RstRslt3 closed for the next
            ' call.
            RstRslt3.Close()
            ' From here on the code reads RstRslt1 only, at fixed field indexes and at offsets
            ' from Fields.Count. Adding columns at the end of its source moves what the Count
            ' offsets reach, and inserting columns earlier moves what the fixed indexes reach.
            CurrentY = 904
            CurrentX = 213
            Dim grx13 As Graphics = Graphics.FromImage(Pict0.Image)
            ' Person details from RstRslt1 fields 2 to 7 and 9 fill a two-column block, with the
            ' left column at X 213 and the right at X 637, in rows about 20 apart starting at Y
            ' 904.
            grx13.DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΦΟΡΕΑΣ Α.Τ.
            CurrentX = 637
            Dim grx14 As Graphics = Graphics.FromImage(Pict0.Image)
            grx14.DrawString(RstRslt1.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΑΡΙΘ. Α.Τ.
            CurrentY = 924
            CurrentX = 213
            Dim grx15 As Graphics = Graphics.FromImage(Pict0.Image)
            grx15.DrawString(RstRslt1.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΟΝΟΜΑ
            CurrentX = 637
            Dim grx16 As Graphics = Graphics.FromImage(Pict0.Image)
            grx16.DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΠΑΤΡΩΝΥΜΟ
            CurrentY = 945
            CurrentX = 213
            Dim grx17 As Graphics = Graphics.FromImage(Pict0.Image)
            grx17.DrawString(RstRslt1.Fields(6).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΜΗΤΡΩΝΥΜΟ
            CurrentX = 637
            Dim grx18 As Graphics = Graphics.FromImage(Pict0.Image)
            grx18.DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΦΥΛΟ
            CurrentY = 965
            CurrentX = 213
            Dim grx19 As Graphics = Graphics.FromImage(Pict0.Image)
            grx19.DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ΙΘΑΓ. ΚΡΑΤΟΣ
            CurrentX = 637
            Dim grx20 As Graphics = Graphics.FromImage(Pict0.Image)
            ' An eight-character value is split 2/2/4 with slashes, so 01021990 becomes
            ' 01/02/1990. The later date fields use the same split.
            grx20.DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)        'Ημ/νια γεν.
            CurrentY = 983
            ' Field 20 equal to 0 marks X 412; any other value marks X 777.
            If RstRslt1.Fields(20).Value = 0 Then
                CurrentX = 412
                Dim grx21 As Graphics = Graphics.FromImage(Pict0.Image)
                grx21.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 777
                Dim grx21 As Graphics = Graphics.FromImage(Pict0.Image)
                grx21.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Optional fields are checked with IsDBNull first because converting DBNull to the
            ' String that DrawString takes raises an error.
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value) = False Then
                CurrentY = 1005
                CurrentX = 213
                Dim grx23 As Graphics = Graphics.FromImage(Pict0.Image)
                grx23.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)           'ΔΗΜΟΣ
            End If
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) = False Then
                CurrentY = 1045
                CurrentX = 160
                ' The code of the first character minus one picks the document text, so a
                ' character with code 4 gives case 3. Values outside 1 to 12 draw nothing. Asc
                ' raises an error on an empty string, so a non-null value here needs at least one
                ' character.
                Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 1, 1)) - 1
                    Case 1
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Αδεια Διαμονής με δικαίωμα εργασίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Δελτίο Αστυνομικής Ταυτότητας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Διαβατήριο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Ειδικό Δελτίο Ταυτότοτητας Ομογενούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Ταυτότητα Χωρών Ευρωπαικής Ενωσης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Βεβαίωση Εγγραφής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Δελτίο Διαμονής Πολιτών Τρίτων Χωρών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Δελτίο Μονιμης Διαμονής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Ειδική Βεβαίωση Μονιμής Διαμονης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 11
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Βεβαίωση Κατάθεσης Αίτησης για Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        Dim grx36 As Graphics = Graphics.FromImage(Pict0.Image)
                        grx36.DrawString("Δελτίο Αιτούντος Ασυλο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If
            ' The row at Y 1066 holds field 8 at X 261 and, when not null, the Count - 29 field at
            ' X 697, drawn as stored without the 2/2/4 split.
            CurrentY = 1066
            CurrentX = 261
            Dim grx22 As Graphics = Graphics.FromImage(Pict0.Image)
            grx22.DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)                 'ARM
            CurrentX = 697
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value) = False Then
                grx22 = Graphics.FromImage(Pict0.Image)
                grx22.DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 29).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'ΗΜΕΡ. ΕΝΑΡΞΗΣ
            End If
            ' The Count - 28 and Count - 27 fields are drawn only when non-null and nonblank, each
            ' split 2/2/4 with slashes.
            CurrentY = 1091
            CurrentX = 270
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) = False Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value) <> "" Then
                    grx22 = Graphics.FromImage(Pict0.Image)
                    grx22.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)  'ΗΜΕΡ. ΛΗΞΗΣ
                End If
            End If
            CurrentX = 707
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) = False Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) <> "" Then
                    grx22 = Graphics.FromImage(Pict0.Image)
                    grx22.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)  'ΗΜΕΡ. ΛΗΞΗΣ
                End If
            End If
            ' This reads the same Count - 30 field as the document type. Its second character,
            ' read with Val, marks X 519 when it is 1 and X 595 otherwise, so a missing or
            ' non-digit character falls to 595.
            CurrentY = 1115
            If IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) = False Then
                If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 2, 1)) = 1 Then
                    CurrentX = 519
                    Dim grx26 As Graphics = Graphics.FromImage(Pict0.Image)
                    grx26.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 595
                    Dim grx26 As Graphics = Graphics.FromImage(Pict0.Image)
                    grx26.DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' The code of the third character minus one picks a text drawn at size 4; zero
                ' draws nothing, as do values above 18. Two-line texts move Y down 50/3 ≈ 16.7 for
                ' their second line, and the next row sets Y directly. A value shorter than three
                ' characters makes Asc raise an error.
                If Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1 <> 0 Then
                    CurrentX = 722
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4.0!)
                    Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 3, 1)) - 1
                        Case 1
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("για εξηρτημένη εργασία ή ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("παροχη υπηρεσιών ή έργου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("με σκοπό την προσωρινη μετακίνηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("για παροχή υπηρεσίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής για ανθρωπιστικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("λόγους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής ως στελέχη εταιρειών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής αόριστης διαρκειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής για δημόσιο συμφέρον", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 7
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής σε πνευματικούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("δημιουργους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής σε αθλητες/προπονητές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αυτοτελης αδεια σε μελη οικογένειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("υπηκόου τριτης χωρας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής επί μακρόν διαμένοντος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής οργανωμένων ομάδων τουρισμού", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής καλλιτεχνικών συγκροτημάτων", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 13
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής ξενων αρχαιολογικών σχολών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 14
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής σε μέλη οικογενειας ελληνα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("ή πολίτη ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 15
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής ως κατοχος καθεστώτος διεθνους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 16
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("αδεια διαμονής ως μέλος οικογενειας κατοχου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            CurrentY = CurrentY + 50 / 3
                            CurrentX = 722
                            grx35 = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("διεθνους προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 17
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("δελτιο αιτούντος ασύλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Case 18
                            Dim grx35 As Graphics = Graphics.FromImage(Pict0.Image)
                            grx35.DrawString("δελτιο αιτούντος διεθνη προστασια", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            ' Restores size 6 after the size-4 permit text, so the last row is drawn at the same
            ' size as the rows before it.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6.0!)
            CurrentY = 1190
            CurrentX = 349
            Dim grx28 As Graphics = Graphics.FromImage(Pict0.Image)
            grx28.DrawString(RstRslt1.Fields(50).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)               'Πόλη Χώρας Εγκατάστασης
            CurrentX = 820
            ' Field 132 is checked only for blank, then split 2/2/4 like the other dates.
            If Trim(RstRslt1.Fields(132).Value) <> "" Then
                grx28 = Graphics.FromImage(Pict0.Image)
                grx28.DrawString(Mid(RstRslt1.Fields(132).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' Leaves Pict0.Font at size 6 when a company was found. When no company matched, the
            ' font keeps the size 5 set at the start.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6.0!)
        End If
    End Sub

End Class
