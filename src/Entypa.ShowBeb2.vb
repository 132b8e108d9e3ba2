' Fills in a printed form image from the current record of RstRslt1. ShowBeb2 clones the blank
' form from Temp(1) into Pict0, resets the scrollbars, and then draws text and "X" marks onto that
' copy at fixed pixel positions. Most choices come from single digits or two-digit pairs inside
' one packed code field, Fields(Count - 30). Dates are rebuilt with slashes, and an amount comes
' back from Lbprog.GetApodoxes. The form-level CurrentX/CurrentY and Pict0.Font act as a running
' pen position and size. Each DrawString uses whatever values were set last, so the order of the
' assignments decides where and how large each item appears.
#Region "Imports"

Imports System.Net.Mail
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Word = Microsoft.Office.Interop.Word
Imports Microsoft.Office.Interop
Imports System.Drawing.Imaging
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Imports System.Drawing
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
#End Region

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "Methods Public"


#End Region
#Region "Methods Private"

    ''' <summary>
    ''' Expects RstRslt1 to be positioned on a record and Temp(1) to hold the blank form image.
    ''' Fields are read in two ways: by absolute index (10–14, 19, 43–45, 49, 58, 61, 62, 87, 88,
    ''' 141) and relative to the end of the field list (Count - n). The relative ones keep their
    ''' meaning only while the trailing columns stay in the same order.
    ''' </summary>
    Private Sub ShowBeb2()
        ' Late-bound Object, so the comparisons with 0–3 below are made on whatever type field 19
        ' returns.
        Dim R1 As Object
        ' Drawing goes onto a clone, so the form in Temp(1) stays blank and every call starts from
        ' an unmarked page.
        Pict0.Image = Temp(1).Image.Clone
        ' A scrollbar can only reach Maximum - LargeChange + 1, so adding LargeChange - 1 lets the
        ' scroll reach exactly the overflow. For example, with Pict0 1000 wide, Frame 800 and
        ' LargeChange 100, Maximum is 299 and the largest reachable value is 200.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        ' Starting at 0 shows the top-left of the new page after each refill.
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' Every draw below passes CurrentX/CurrentY explicitly. Each block first sets the row (Y)
        ' and then one or more columns (X).
        CurrentY = 50
        ' Fields(Count - 30) is a code string where each character position (or pair of positions)
        ' encodes one form choice. When it is DBNull, every mark and label driven by it is skipped
        ' throughout the method.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            ' The fourth character picks the column of the first mark. Val of a non-digit or a
            ' missing character gives 0, so anything but "1" lands in Case Else at X=590.
            Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 4, 1)))
                Case 1
                    CurrentX = 517
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case Else
                    CurrentX = 590
                    Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            ' The fifth character selects one of four labels. A 0 skips the block. Digits 5–9
            ' still change the font but draw nothing.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1)) <> 0 Then
                CurrentX = 724
                ' FontChangeSize returns a copy of the font at the given size. Assigning it to
                ' Pict0.Font makes that size stick for every later draw until the next change.
                Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)
                Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 5, 1)))
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("για επαγγελματική κατάρτηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("για σπουδές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Graphics.FromImage(Pict0.Image).DrawString("ως υπότροφοι σε ειδικά προγράμματα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("ως μελος οικογενειας υπηκοου τρίτης χώρας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If
        End If

        ' Set to 4 unconditionally, so the next row never depends on whether the size-3 branch
        ' above ran.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 147
        CurrentX = 350
        ' Values are passed straight to DrawString and converted to text by late binding. Only
        ' DBNull is filtered out.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = 820
        ' Empty or all-blank strings are skipped, so no stray "//" is drawn.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) Then
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value) <> "" Then
                ' The 8-character value is split as chars 1–2, 3–4 and 5–8, so "05032010" prints
                ' as "05/03/2010". A shorter value gives shorter pieces, because Mid returns only
                ' what exists.
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 6)
        CurrentY = 163
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            ' Unlike the nonzero tests elsewhere, this checks for exactly 1. A 0, 2 or any
            ' non-digit in position 6 marks the X=590 box.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 6, 1)) = 1 Then
                CurrentX = 515
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 590
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        CurrentX = 757
        ' Drawn on the same row (Y=163) as the mark above, further right.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        CurrentY = 207
        CurrentX = 493
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) Then
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        CurrentX = 727
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) Then
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        CurrentY = 243
        ' Field 19 chooses one of four boxes on row 243: 0→240, 1→457, 2→677, 3→890. Any other
        ' value leaves the row unmarked.
        R1 = RstRslt1.Fields(19).Value
        If R1 = 0 Then
            CurrentX = 240
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ElseIf R1 = 1 Then
            CurrentX = 457
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ElseIf R1 = 2 Then
            CurrentX = 677
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ElseIf R1 = 3 Then
            CurrentX = 890
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        CurrentY = 265

        CurrentX = 253
        ' Absolute-index fields 45, 43 and 44 fill rows 265 and 313.
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(45).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 313
        CurrentX = 227
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(43).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 567
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(44).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1)) <> 0 Then
                CurrentY = 380
                CurrentX = 477
                Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 7, 1)))
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("ΕΤΑΠ -ΜΜΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Graphics.FromImage(Pict0.Image).DrawString("ΙΚΑ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("ΤτΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                End Select
            End If
        End If
        CurrentY = 413
        CurrentX = 277
        ' Only the first 10 characters of field 61 are printed.
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(61).Value, 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 693
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(62).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 443
        CurrentX = 273
        ' On row 443 the end-relative field sits left at X=273 and field 49 sits right at X=693.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = 693
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(49).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = 482
        CurrentX = 387
        ' Fields 10 and 11 are trimmed and joined with one space so they print as a single run of
        ' text.
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 510
        CurrentX = 133
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 387
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(12).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        CurrentY = 567
        CurrentX = 200
        ' Row 567 holds three values at X=200, 480 and 767.
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(14).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 480
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = 767
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 5)
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            ' Characters 8–9 form a two-digit code. "07" gives Val 7 and the seventh label, "Εναίο
            ' Λύκειο". Codes 18–99 draw nothing, and "00" skips the block.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2)) <> 0 Then
                CurrentY = 620
                CurrentX = 223
                Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 8, 2)))
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("AEI", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("Αλλο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Graphics.FromImage(Pict0.Image).DrawString("Γυμνάσιο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("Δεν πηγε καθόλου σχολείο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        Graphics.FromImage(Pict0.Image).DrawString("Δημοτικό", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        Graphics.FromImage(Pict0.Image).DrawString("Διδακτορικό", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        Graphics.FromImage(Pict0.Image).DrawString("Εναίο Λύκειο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ με πιστοποίηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ χωρις πιστοποίηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        Graphics.FromImage(Pict0.Image).DrawString("Μαθητεία", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 11
                        Graphics.FromImage(Pict0.Image).DrawString("Μεταπτυχιακό", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        Graphics.FromImage(Pict0.Image).DrawString("Πολυκλαδικό", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 13
                        Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Α Κυκλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 14
                        Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Β Κυκλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 15
                        Graphics.FromImage(Pict0.Image).DrawString("ΤΕΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 16
                        Graphics.FromImage(Pict0.Image).DrawString("ΤΕΛ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 17
                        Graphics.FromImage(Pict0.Image).DrawString("ΤΕΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If
        End If


        ' Back to size 6 for the marks on row 639 and the value on row 668.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 6)
        CurrentY = 639
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            ' Any nonzero tenth character marks X=393. A zero or non-digit marks X=660.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 10, 1)) <> 0 Then
                CurrentX = 393
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 660
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If

        CurrentY = 668
        CurrentX = 247
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' Size 4 for the longer labels on rows 668 and 697, which share the row with the size-6
        ' value at X=247.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then
            ' Characters 11–12 form a two-digit code for one of ten labels. Values above 10 draw
            ' nothing.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2)) <> 0 Then
                CurrentX = 617
                Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 11, 2)))
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("Αγροτικά", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("ΜΜΕ,Πολιτισμός,Αθλητισμός,Επικοινωνία", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Graphics.FromImage(Pict0.Image).DrawString("Οικονομία,Διοίκηση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("Περιβάλλον", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        Graphics.FromImage(Pict0.Image).DrawString("Πληροφορική", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        Graphics.FromImage(Pict0.Image).DrawString("Πράσινα Επαγγελματα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        Graphics.FromImage(Pict0.Image).DrawString("Προκαταρτιση", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        Graphics.FromImage(Pict0.Image).DrawString("Τεχνικά,Μεταφορές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        Graphics.FromImage(Pict0.Image).DrawString("Τουρισμός,Παροχη Υπηρεσιών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        Graphics.FromImage(Pict0.Image).DrawString("Υγεια,Προνοια", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If

            ' This test sits inside the outer DBNull check but outside the one above, so it runs
            ' whenever the code string exists. Characters 13–14 select one of twelve labels; a
            ' zero or a value above 12 skips it.
            CurrentY = 697
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2)) <> 0 Then
                CurrentX = 690
                Select Case (Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 13, 2)))
                    Case 1
                        Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 2
                        Graphics.FromImage(Pict0.Image).DrawString("Επαγγελματικές Ενώσεις", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 3
                        Graphics.FromImage(Pict0.Image).DrawString("Επιχειρήσεις", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 4
                        Graphics.FromImage(Pict0.Image).DrawString("Ιδρυμα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 5
                        Graphics.FromImage(Pict0.Image).DrawString("ΚΕΚ Πιστοποιημένα", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 6
                        Graphics.FromImage(Pict0.Image).DrawString("Κεντρο-Εργαστήρι Ελευθέρων Σπουδών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 7
                        Graphics.FromImage(Pict0.Image).DrawString("ΜΚΟ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 8
                        Graphics.FromImage(Pict0.Image).DrawString("ΟΑΕΔ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 9
                        Graphics.FromImage(Pict0.Image).DrawString("Συνδικαλιστικές Οργανώσεις", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 10
                        Graphics.FromImage(Pict0.Image).DrawString("Σχολές Δραματουργικής Τέχνης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 11
                        Graphics.FromImage(Pict0.Image).DrawString("Σωματεία", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Case 12
                        Graphics.FromImage(Pict0.Image).DrawString("ΦΠΣΥΥ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End Select
            End If
        End If
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 6)
        CurrentY = 720
        CurrentX = 410
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) Then
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
        End If
        CurrentX = 743
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) Then
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value) <> "" Then
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

        End If
        CurrentY = 741
        CurrentX = 220
        ' Row 741 holds two plain values at X=220 and X=677.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 15).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = 677
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        CurrentY = 767
        CurrentX = 180
        ' Fields Count - 32 and Count - 31 print on consecutive rows at the same column.
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        CurrentY = 794
        CurrentX = 180
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If


        CurrentY = 891
        CurrentX = 223
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then

            ' The fifteenth character: exactly 1 marks X=121, and anything else marks X=200.
            If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 15, 1)) = 1 Then
                CurrentX = 121
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 200
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

        End If
        CurrentY = 945
        CurrentX = 49
        ' Field 58 decides the row-945 box: 1 marks X=888 and any other value marks X=693. The
        ' same field is also passed to GetApodoxes below.
        If RstRslt1.Fields(58).Value <> 1 Then

            CurrentX = 693
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            CurrentX = 888
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        End If

        CurrentY = 967
        ' The column order is reversed here compared with the row above: 0 marks the right box
        ' (888) and nonzero marks the left (688).
        If RstRslt1.Fields(141).Value = 0 Then

            CurrentX = 888
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            CurrentX = 688
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        End If
        CurrentY = 1020
        ' Three outcomes: both fields 1 → X=557; otherwise field 87 = 0 → X=658; otherwise →
        ' X=885. For example, 87=1 with 88=0 falls to X=885. Because the And is not short-circuit,
        ' both fields are always read.
        If RstRslt1.Fields(87).Value = 1 And RstRslt1.Fields(88).Value = 1 Then
            CurrentX = 557
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        Else
            If RstRslt1.Fields(87).Value = 0 Then
                CurrentX = 658
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 885
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

        End If

        ' Size 4 for row 1041.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 1041
        CurrentX = 290
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

        CurrentX = 796
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        ' Size 6 for the amount and the dates that follow.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 6)
        ' The period passed is the year and month of Lbmodule.Sdate, together with field 58. Work,
        ' the last argument, is the value formatted right after this call.
        Lbprog.GetApodoxes(RstRslt1, Year(Lbmodule.Sdate), 0, Month(Lbmodule.Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
        CurrentY = 1059
        CurrentX = 700
        ' Work is treated as hundredths, so 123456 becomes 1234.56. Group and decimal separators
        ' follow the current culture; a Greek culture shows "1.234,56".
        Wstr = Format(Work / 100, "###,##0.00")
        Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 1081
        CurrentX = 250
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) Then
            ' These dates are stored year-first, unlike the earlier ones. Chars 7–8, 5–6 and 1–4
            ' reorder "20100305" into "05/03/2010".
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentX = 753
        If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value) Then
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        CurrentY = 1101
        CurrentX = 317
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 717
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)


        ' Size 4 fits the long joined text on the last two rows.
        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
        CurrentY = 1117
        CurrentX = 177
        ' Lpar(0) to Lpar(4) are trimmed and joined with single spaces. The first 100 characters
        ' go on row 1117.
        Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 100), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = 1129
        CurrentX = 177

        ' Mid from position 101 prints the next 100 characters on row 1129. A 150-character join
        ' splits 100/50, and a join of 100 or fewer characters leaves this row empty. Anything
        ' past 200 characters is not drawn.
        Graphics.FromImage(Pict0.Image).DrawString(Mid(Trim(Lpar(0)) & " " & Trim(Lpar(1)) & " " & Trim(Lpar(2)) & " " & Trim(Lpar(3)) & " " & Trim(Lpar(4)), 101, 100), Pict0.Font, Brushes.Black, CurrentX, CurrentY)



    End Sub

#End Region
End Class
