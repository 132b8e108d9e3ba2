' Fills in a scanned form image for the record currently selected in RstRslt1 and shows it in
' Pict0. ShowApox2 copies the blank template from Temp(1) and resets both scroll bars to the
' top-left. It then draws each value at a fixed pixel position, either as record text, as a fixed
' caption picked by a code, or as an "X" in one of several boxes. Many columns are found by
' counting back from the end of the field list (Fields.Count - n) and others by absolute index, so
' both ends of the recordset's column order must stay fixed. A packed code string in field
' Fields.Count - 30 drives most box and caption choices by character position. Near the end
' GetApodoxes fills Work, which is printed as an amount.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
    Private Sub ShowApox2()
        ' Drawing goes onto the clone held by Pict0, so the template in Temp(1) stays blank and
        ' can be reused for the next record.
        Pict0.Image = Temp(1).Image.Clone

        ' The highest Value a user can reach is Maximum - LargeChange + 1, so this lets the
        ' picture scroll until its right edge meets the frame's right edge. For example, width
        ' 1000, frame 600 and LargeChange 50 give Maximum 449 and a top Value of 400, which is
        ' exactly 1000 - 600.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        ' Value is reset after the range is set so each newly drawn record opens at the top-left
        ' corner, and so it stays inside the new range.
        HScroll.Value = 0
        ' The vertical bar uses the same range formula, based on the picture and frame heights.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        With Pict0
            ' CurrentX and CurrentY hold the position for the next DrawString. Each block below
            ' sets them before it draws, so a block's output does not depend on which branch the
            ' block before it took.
            CurrentY = 33
            ' Field Fields.Count - 30 is a string of code digits read by position with Mid. Every
            ' block that reads it first checks it for DBNull, so a null code string leaves all of
            ' those boxes and captions empty.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then

                ' Character 4 equal to 1 marks the box at 518; any other character marks the box
                ' at 593. Val returns 0 for a blank or non-digit character, and Mid returns ""
                ' when the string is too short, so a short code string also lands on 593.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 4, 1)) = 1 Then
                    CurrentX = 518
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 593
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
                ' Character 5 chooses one of four fixed captions. Digits 5 to 9 pass this test but
                ' match no Case, so nothing is drawn, although the font has already shrunk to size
                ' 3.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1)) <> 0 Then
                    CurrentX = 724
                    ' FontChangeSize returns a font of the new size and it is stored back on
                    ' Pict0, so the size carries over to every later draw until the next change.
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
                    Select Case Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1))
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για επαγγελματική κατάρτηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για σπουδές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως υπότροφοι σε ειδικά προγράμματα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως μελος οικογενειας υπηκοου τρίτης χώρας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            ' Size 4 is set whether or not the size-3 caption branch ran, so the fields that
            ' follow always start from the same size.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = 127
            CurrentX = 350
            ' Text fields from the end of the column list are drawn as they are, and only when not
            ' null.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 820
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) Then
                ' The stored value is split into characters 1-2, 3-4 and 5-8 joined by slashes, so
                ' "12345678" prints as "12/34/5678". Blank or whitespace-only values are skipped
                ' by the Trim test. A shorter value prints shorter pieces without error, because
                ' Mid clamps to the string's length.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 1, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 3, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            ' Size 5 covers the next row of boxes and the text beside it.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
            CurrentY = 147
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Character 6 follows the same two-box rule as character 4, with the first box one
                ' pixel to the left at 517.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 6, 1)) = 1 Then
                    CurrentX = 517
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 593
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentX = 757
            ' Field Fields.Count - 24 shares the row at y 147 with the character-6 box.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' κατοικιας  αριθμ   Ταχυδρομικ  Ταχυδr  xωρα   τηλ  τηλ εργα κινητο  Φ-@ XPIMAT.erg έναρξη       λήξη
            CurrentY = 202
            CurrentX = 493
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) Then
                ' This uses the same slash formatting and blank skip as the date at 820, here for
                ' field Fields.Count - 23.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 1, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 3, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 727
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) Then
                ' Field Fields.Count - 22 is formatted the same way, to the right on the same row.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 1, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 3, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 241
            ' Field 19 is read by absolute index. Values 0 to 3 mark one of four boxes spaced
            ' about 215 pixels apart, and any other value marks none.
            Select Case RstRslt1.Fields(19).Value
                Case 0
                    CurrentX = 240
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Case 1
                    CurrentX = 457
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Case 2
                    CurrentX = 677
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Case 3
                    CurrentX = 890
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End Select
            CurrentY = 260
            CurrentX = 253
            ' Fields 45, 43 and 44 are drawn without a null check. With Option Strict Off, each
            ' Value is converted to a string implicitly when passed to DrawString.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(45).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 302
            CurrentX = 227
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(43).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 567
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(44).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Character 7 picks one of four captions at 477,370. As with character 5, digits
                ' above 4 draw nothing.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1)) <> 0 Then
                    CurrentY = 370
                    CurrentX = 477
                    Select Case Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1))
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΤΑΠ -ΜΜΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΚΑ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤτΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            CurrentY = 403
            CurrentX = 277
            ' Only the first 10 characters of field 61 are printed, which keeps long values inside
            ' their space on the form.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(61).Value, 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 693
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(62).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 429
            CurrentX = 273
            ' Field Fields.Count - 21 is the only value on this row with a null check. Field 49
            ' beside it is drawn unchecked.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 693
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(49).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 470
            CurrentX = 387
            ' Fields 10 and 11 are trimmed and joined by one space, so trailing padding in either
            ' does not widen the gap.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 497
            CurrentX = 133
            ' Field 13 goes in the left column and field 12 in the right column of the same row,
            ' the reverse of their index order.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 387

            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(12).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 545
            CurrentX = 200
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 480
            ' Field Fields.Count - 20 is drawn at size 5, but the field after it is drawn only
            ' after the switch to size 6.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 767
            ' Size 6 set here also applies to the education caption block below.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Characters 8 and 9 form a two-digit code, so Val("07") gives 7 and Val("12")
                ' gives 12. Codes 1 to 17 map to captions. A blank pair or a value from 18 to 99
                ' draws nothing.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2)) <> 0 Then
                    CurrentY = 600
                    CurrentX = 223
                    Select Case Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2))
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("AEI", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γυμνάσιο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δεν πηγε καθόλου σχολείο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δημοτικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Διδακτορικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 7
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Εναίο Λύκειο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ με πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ χωρις πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μαθητεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μεταπτυχιακό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πολυκλαδικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 13
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Α Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 14
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Β Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 15
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΙ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 16
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΛ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 17
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 617
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Unlike the character-4 and character-6 boxes, any nonzero digit here picks the
                ' first box at 393. Only 0, a blank or a non-digit picks 660.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 10, 1)) <> 0 Then
                    CurrentX = 393
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 660
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentY = 649
            CurrentX = 247
            ' Field Fields.Count - 18 is drawn at size 6. The font then drops to size 4 for the
            ' caption that shares this row at y 649.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Characters 11 and 12 are a two-digit code for one of ten captions. Values 11 to
                ' 99 draw nothing.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2)) <> 0 Then
                    CurrentX = 617
                    Select Case Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2))
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αγροτικά", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΜΜΕ,Πολιτισμός,Αθλητισμός,Επικοινωνία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Οικονομία,Διοίκηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Περιβάλλον", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πληροφορική", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πράσινα Επαγγελματα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 7
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Προκαταρτιση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Τεχνικά,Μεταφορές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Τουρισμός,Παροχη Υπηρεσιών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Υγεια,Προνοια", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
                ' The row moves to 679 only inside the non-null block. When the code string is
                ' null, nothing more in this block is drawn, and the next block sets its own row.
                CurrentY = 679
                ' Characters 13 and 14 are a two-digit code for one of twelve captions at 690,679.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2)) <> 0 Then
                    CurrentX = 690
                    Select Case Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2))
                        Case 1
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Επαγγελματικές Ενώσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Επιχειρήσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Ιδρυμα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 5
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΚΕΚ Πιστοποιημένα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 6
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Κεντρο-Εργαστήρι Ελευθέρων Σπουδών", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

                        Case 7
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΜΚΟ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 8
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΟΑΕΔ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 9
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Συνδικαλιστικές Οργανώσεις", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 10
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σχολές Δραματουργικής Τέχνης", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σωματεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΦΠΣΥΥ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            ' Size 6 returns for the date and text rows that follow.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 703
            CurrentX = 410
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) Then
                ' Fields Fields.Count - 17 and Fields.Count - 16 use the same characters 1-2 / 3-4
                ' / 5-8 split as the earlier dates.
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 1, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 3, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 743
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) Then
                If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) <> "" Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 1, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 3, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 723
            CurrentX = 220
            ' Fields Fields.Count - 15 and Fields.Count - 14 share the row at y 723, and each has
            ' its own null check.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 677
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 750
            CurrentX = 180
            ' The two fields counted furthest back among the checked text fields, Fields.Count -
            ' 32 and Fields.Count - 31, go on two separate rows at x 180.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 777
            CurrentX = 180
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 874
            CurrentX = 223
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
                ' Character 15 equal to 1 marks the box at 120, and anything else marks the box at
                ' 203. Both branches set their own x.
                If Val(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 15, 1)) = 1 Then
                    CurrentX = 120
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 203
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            CurrentY = 929
            CurrentX = 49
            ' Field 58 equal to 1 marks the box at 888, and any other value marks 693. The same
            ' field is passed to GetApodoxes below.
            If RstRslt1.Fields(58).Value <> 1 Then
                CurrentX = 693
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 888
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            ' This block may draw near the top of the image at y 9, even though it comes after the
            ' lower rows.
            CurrentY = 9
            ' And evaluates all three tests even when an earlier one fails. The block needs both
            ' Fields.Count - 4 and Fields.Count - 5 non-null and field 141 equal to 1.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) And Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) And RstRslt1.Fields(141).Value = 1 Then
                ' The comparison is late-bound under Option Strict Off. When the values hold date
                ' digits year-first at a fixed width, as the Mid positions below read them, a text
                ' comparison orders them by time.
                If RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value Then
                    CurrentX = 542
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 623
                    ' These values are read as characters 7-8, 5-6, then 1-4, so "12345678" prints
                    ' as "78/56/1234". This is the reverse order from the dates drawn earlier in
                    ' the method.
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 7, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 5, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 787
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else

                    ' When Fields.Count - 4 sorts before Fields.Count - 5, only a box at 189,971
                    ' is marked. Failing the outer test marks 189,975 instead, four pixels lower.
                    CurrentY = 971
                    CurrentX = 189
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            Else
                CurrentY = 975
                CurrentX = 189
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 991
            ' Both 87 and 88 equal to 1 mark 557. Otherwise 87 equal to 0 marks 657, and any other
            ' case marks 888. For example, 87 = 1 and 88 = 0 mark 888.
            If RstRslt1.Fields(87).Value = 1 And RstRslt1.Fields(88).Value = 1 Then
                CurrentX = 557
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Else
                If RstRslt1.Fields(87).Value = 0 Then
                    CurrentX = 657
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 888
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = 1015
            CurrentX = 290
            ' Field Fields.Count - 8 is null-checked. Field Fields.Count - 38 on the same row is
            ' drawn unchecked at 796.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 796
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)

            CurrentY = 1033
            CurrentX = 317
            ' The same pair as the block at y 9 is printed again, here each with its own null
            ' check. One date can therefore appear even when the other is missing.
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 7, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 5, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 720
            If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) Then System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & VB.Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' Year and month come from Sdate, and the record's field 58 is passed through. Work is
            ' read right after the call, so the amount printed is whatever value the call leaves
            ' in Work.
            Call GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
            CurrentY = 1050
            CurrentX = 627
            ' Work is divided by 100 and shown with thousands grouping and two decimals. For
            ' example, 1234567 becomes "12,345.67" and 5 becomes "0.05". The separators follow the
            ' current culture's Format rules.
            Wstr = Format(Work / 100, "###,##0.00")

            ' The amount is drawn at size 6, before the font returns to size 4 for the closing
            ' lines.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)

            CurrentY = 1070
            CurrentX = 169
            ' Lpar(0) to Lpar(4) are trimmed and joined with single spaces, and the first 100
            ' characters go on this row. The same expression is built again below, so both copies
            ' must stay identical for the split to line up.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Left(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 100), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1082
            CurrentX = 169
            ' Characters 101 to 200 go on the second row, and any text past 200 is not drawn. When
            ' the joined text is 100 characters or shorter, Mid returns "" and this row stays
            ' empty.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 101, 100), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        End With
    End Sub
 
End Class
