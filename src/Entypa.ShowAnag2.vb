' Renders the current record of RstRslt1 onto a copy of the form template held in Temp(1) and
' shows it in Pict0, with the scroll bars sized to that picture. Every value is drawn with
' DrawString at a fixed pixel position, so the template layout and these coordinates must stay in
' step. Columns are read both by absolute index and by offset from the end of the field list. The
' column at Count - 30 is a packed string whose single characters and digit pairs select which
' check mark or label is printed. Pict0.Font is replaced several times, each new size holding for
' all later text until the next change, and CntDH, GetApodoxes and CalcOrom supply the computed
' figures near the bottom of the form.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form
#Region "Methods"
    ''' <summary>
    ''' Expects RstRslt1 to be positioned on the record to print already. Each call starts again
    ''' from a fresh copy of the template, so marks drawn for an earlier record never carry over.
    ''' </summary>
    Private Sub ShowAnag2()
        ' Passed to CntDH together with Wsumma, and then handed on with Wsumma to CalcOrom for the
        ' value printed at X 730 on row 1207.
        Dim wRes As Integer
        ' Printed on row 1075 after the CntDH call; Format with "##0.00" always shows two
        ' decimals, so 12.5 appears as 12.50.
        Dim Wsumma As Single

        '-----------Kenwshs eikonas-------------
        Pict0.Image = Temp(1).Image.Clone
        '-----Enhmerwsh scrol bars analoga me thn eikona
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        ' The Maximum just set adds LargeChange - 1 because a WinForms scroll bar can only be
        ' moved to Maximum - LargeChange + 1; with a picture 1000 wide, a frame 600 wide and
        ' LargeChange 50, Maximum is 449 and the top reachable Value is 400, exactly the hidden
        ' width.
        HScroll.Minimum = 0
        ' Resetting Value to 0 shows the top-left corner of the newly drawn form.
        HScroll.Value = 0
        ' Same rule vertically: the reachable range equals the height by which the picture exceeds
        ' the frame.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' First printed row; each later block sets its own CurrentY and the values move down the
        ' page to row 1207, so all coordinates are absolute template pixels, not offsets from the
        ' previous row.
        CurrentY = 53

        ' Columns written as .Fields.Count - n are counted from the end and keep pointing at the
        ' same column when columns are added before them, while plain indexes such as 19 or 45
        ' count from the front; any change to the query's column list has to keep both sets aimed
        ' at the same data.
        With RstRslt1
            ' A Null code column skips every mark and label taken from it, here and in each later
            ' block that tests it again, while the plain text fields are still printed.
            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then

                ' Character 4 of the code column chooses between two boxes on row 53: a 1 marks X
                ' 518, and any other character, including a blank or a letter that Val reads as 0,
                ' marks X 593.
                If Val(Mid(.Fields(.Fields.Count - 30).Value, 4, 1)) = 1 Then 'Ypothesh
                    CurrentX = 518
                    ' A new Graphics is made from Pict0.Image for each string, so every draw
                    ' writes straight into the cloned bitmap rather than into the template in
                    ' Temp(1).
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido thw ypothesh
                Else
                    CurrentX = 593
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido eleytheros agwnidomenos
                End If

                ' Character 5 selects a text label; Val turns a blank, a letter or a position past
                ' the end of the string into 0, so nothing is printed, and digits 5 to 9 also
                ' print nothing because no Case matches them.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 5, 1)) = 0) Then
                    CurrentX = 724
                    ' The smaller size 3 is set only when a label follows, and the font is set
                    ' back to size 4 right after this block either way, so later rows never
                    ' inherit it.
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 3)
                    Select Case Val(Mid(.Fields(.Fields.Count - 30).Value, 5, 1))
                        Case 1 'Ekpaideysh ypif
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για επαγγελματική κατάρτηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2 'Kataktisi Metaptyxiakou tit
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("για σπουδές", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3 'kataka dhmosiou
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως υπότροφοι σε ειδικά προγράμματα", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4 'kataka idiou
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ως μελος οικογενειας υπηκοου τρίτης χώρας", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select

                End If

            End If
            ' Size 4 is applied unconditionally, undoing the size 3 that the code-column branch
            ' may have set.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentY = 147
            CurrentX = 350
            ' Field Count - 26 is printed as stored at X 350; only DBNull is skipped, so an empty
            ' string simply draws nothing visible.
            If Not IsDBNull(.Fields(.Fields.Count - 26).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 26).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 820
            ' Date fields like this one hold eight characters with the day first: characters 1-2,
            ' 3-4 and 5-8 are joined with slashes, so DDMMYYYY prints as DD/MM/YYYY, and a value
            ' made only of spaces is skipped by the Trim test.
            If Not IsDBNull(.Fields(.Fields.Count - 25).Value) Then
                If Trim(.Fields(.Fields.Count - 25).Value) <> "" Then 'hmeromhnia syndromitikis symvashs
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 25).Value, 1, 2) & "/" & Mid(.Fields(.Fields.Count - 25).Value, 3, 2) & "/" & Mid(.Fields(.Fields.Count - 25).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            ' From here the font is size 6; the repeated size-6 calls further down leave it
            ' unchanged until the label lines near row 1075.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 163
            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                ' Character 6 works like character 4 on row 163: a 1 marks X 513 and anything else
                ' marks X 593.
                If Val(Mid(.Fields(.Fields.Count - 30).Value, 6, 1)) = 1 Then 'een plires orario
                    CurrentX = 513
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido  plires orario
                Else
                    CurrentX = 593
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido meriki orario
                End If
            End If

            'hmeromhnia enarkshs classikwn syntaxiodothtikwn isovion
            CurrentX = 757

            ' Field Count - 24 is printed as stored on the same row 163, to the right of the two
            ' boxes at X 757.
            If Not IsDBNull(.Fields(.Fields.Count - 24).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 24).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            'oloklhrwsh rantevous
            CurrentY = 222
            CurrentX = 483

            ' Row 222 holds two day-first dates, field Count - 23 at X 483 and field Count - 22 at
            ' X 727.
            If Not IsDBNull(.Fields(.Fields.Count - 23).Value) Then
                If Trim(.Fields(.Fields.Count - 23).Value) <> "" Then 'hmeromhnia syndromitikis symvashs
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 23).Value, 1, 2) & "/" & Mid(.Fields(.Fields.Count - 23).Value, 3, 2) & "/" & Mid(.Fields(.Fields.Count - 23).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            CurrentX = 727

            If Not IsDBNull(.Fields(.Fields.Count - 22).Value) Then
                If Trim(.Fields(.Fields.Count - 22).Value) <> "" Then 'hmeromhnia syndromitikis terashs
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 22).Value, 1, 2) & "/" & Mid(.Fields(.Fields.Count - 22).Value, 3, 2) & "/" & Mid(.Fields(.Fields.Count - 22).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            'Eidos deldelwsis
            CurrentY = 261

            ' Field 19 is matched against 0 to 3, each putting one X in a different box of row
            ' 261; any other value matches no Case and leaves the row empty.
            Select Case .Fields(19).Value
                Case 0
                    CurrentX = 240
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido apolytos
                Case 1
                    CurrentX = 457
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido olikh
                Case 2
                    CurrentX = 677
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido meriki
                Case 3
                    CurrentX = 890
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido gia diaflisi
            End Select

            ' Row 280 takes field 45 at X 253; the next row, 325, takes fields 43 and 44 at X 230
            ' and X 567.
            CurrentY = 280
            CurrentX = 253
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(45).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'APOFASH IKA

            'STOIXEIA AITISEWS
            CurrentY = 325
            CurrentX = 230
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(43).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'SELIDA
            CurrentX = 567
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(44).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'FAKELOS

            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                ' Character 7 selects one of four labels placed at X 477 on row 390; 0, a blank or
                ' digits 5 to 9 print nothing.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 7, 1)) = 0) Then
                    CurrentY = 390
                    CurrentX = 477
                    Select Case Val(Mid(.Fields(.Fields.Count - 30).Value, 7, 1))
                        Case 1 'allos
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλος", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2 'EtapMme
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΕΤΑΠ -ΜΜΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3 'ika
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΚΑ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4 'tee
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤτΕ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If

            CurrentY = 420
            CurrentX = 277
            ' Only the first 10 characters of field 61 are printed, while field 62 beside it at X
            ' 693 is printed whole.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(61).Value, 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentX = 693
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(62).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 447
            CurrentX = 273
            ' Row 447 pairs field Count - 21 at X 273 with field 49 at X 693.
            If Not IsDBNull(.Fields(.Fields.Count - 21).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 693
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(49).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 490
            'STOIXEIA PERIOXIKHS EPITROPHS
            CurrentX = 387
            ' Fields 10 and 11 are trimmed and joined with one space on row 490; fields 13 and 12
            ' follow on row 517 at X 133 and X 387.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Trim(.Fields(10).Value) & " " & Trim(.Fields(11).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            CurrentY = 517
            CurrentX = 133
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'DIEYTHSH

            CurrentX = 387
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(12).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'POLH
            'perioxiki epitropi

            CurrentY = 570
            CurrentX = 200
            'DAKTILIOS TAYT
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentX = 480
            ' Row 570 carries field 14 at X 200, field Count - 20 at X 480 and field Count - 19 at
            ' X 767.
            If Not IsDBNull(.Fields(.Fields.Count - 20).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 20).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'EREUNA  tepe
            End If

            CurrentX = 767
            ' Size 6 is already in effect from row 163, so this call does not change how the text
            ' looks.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            If Not IsDBNull(.Fields(.Fields.Count - 19).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 19).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                ' Characters 8 and 9 are read together as one two-digit code; Val ignores blanks,
                ' so "07", " 7" and "7 " all pick Case 7, and codes 1 to 17 each print one label
                ' at X 223 on row 627, while 0 or anything above 17 prints nothing.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 8, 2)) = 0) Then
                    CurrentY = 627
                    CurrentX = 223
                    Select Case Val(Mid(.Fields(.Fields.Count - 30).Value, 8, 2))
                        Case 1 'Aei
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("AEI", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 2 'allo
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Αλλο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 3 'gymnasio
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γυμνάσιο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 4 'den pige sxolio
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δεν πηγε καθόλου σχολείο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 5 'dimotiko
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δημοτικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 6 ' didaktoriko
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Διδακτορικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 7 'enia lykeio
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Εναίο Λύκειο", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 8 'ield me pistopoihsh
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ με πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 9 'iek xwris pistopoihsh
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΙΕΚ χωρις πιστοποίηση", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 10 'mathiteia
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μαθητεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 11 'metaptyxiako
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Μεταπτυχιακό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 12 'polyklado
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Πολυκλαδικό", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 13 'tee a
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Α Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 14 'tee b
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΕ Β Κυκλου", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 15 'tei
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΙ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 16 'tel
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΛ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 17 'tes
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΤΕΣ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            CurrentY = 647
            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                ' Character 10: any nonzero digit marks X 393, while 0, a blank or a non-digit
                ' marks X 660, both on row 647.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 10, 1)) = 0) Then
                    CurrentX = 393
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'anekdotos
                Else
                    CurrentX = 660
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'xronia
                End If
            End If
            CurrentY = 673
            CurrentX = 247
            ' Field Count - 18 prints at X 247 on row 673, the same row that the two-digit code in
            ' characters 11-12 then labels at X 617.
            If Not IsDBNull(.Fields(.Fields.Count - 18).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 18).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                ' Codes 1 to 10 in characters 11-12 map to ten labels; this block and the row 703
                ' block below sit inside the Null test of the code column, so when that column is
                ' Null CurrentY stays at 673 until the signature rows reset it.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 11, 2)) = 0) Then
                    CurrentX = 617

                    Select Case Val(Mid(.Fields(.Fields.Count - 30).Value, 11, 2))
                        Case 1 'agrotika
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

                CurrentY = 703

                ' Characters 13-14 give a second two-digit code, 1 to 12, labelled at X 690 on row
                ' 703; 0 or a larger value prints nothing.
                If Not (Val(Mid(.Fields(.Fields.Count - 30).Value, 13, 2)) = 0) Then
                    CurrentX = 690

                    Select Case Val(Mid(.Fields(.Fields.Count - 30).Value, 13, 2))
                        Case 1 'allos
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
                        Case 10 'Σχολες Δραματολογικης Τεχνης  
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σχολές Δραματουργικής Τέχνης", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 11
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Σωματεία", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Case 12
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("ΦΠΣΥΥ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    End Select
                End If
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)

            '------------Hmeromhniei ypografhw--------------------
            'Hmeromhnia ypografhw
            CurrentY = 728
            CurrentX = 410
            ' Row 728 takes two day-first dates, field Count - 17 at X 410 and field Count - 16 at
            ' X 743.
            If Not IsDBNull(.Fields(.Fields.Count - 17).Value) Then
                If Trim(.Fields(.Fields.Count - 17).Value) <> "" Then 'hmeromhnia syndromitikis symvashs
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 17).Value, 1, 2) & "/" & Mid(.Fields(.Fields.Count - 17).Value, 3, 2) & "/" & Mid(.Fields(.Fields.Count - 17).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            'Hmeromhnia substitotikou ypografhw
            CurrentX = 743

            If Not IsDBNull(.Fields(.Fields.Count - 16).Value) Then
                If Trim(.Fields(.Fields.Count - 16).Value) <> "" Then 'hmeromhnia syndromitikis symvashs
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 16).Value, 1, 2) & "/" & Mid(.Fields(.Fields.Count - 16).Value, 3, 2) & "/" & Mid(.Fields(.Fields.Count - 16).Value, 5, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            'dikaioloyhw  kai apofash diovshs
            CurrentY = 750
            CurrentX = 220
            ' Row 750 prints fields Count - 15 and Count - 14 as stored, at X 220 and X 677.
            If Not IsDBNull(.Fields(.Fields.Count - 15).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentX = 677
            If Not IsDBNull(.Fields(.Fields.Count - 14).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 777
            CurrentX = 180

            ' Fields Count - 32 and Count - 31 print on consecutive rows 777 and 803, both at X
            ' 180.
            If Not IsDBNull(.Fields(.Fields.Count - 32).Value) Then
                ' parathrhsh 1
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 32).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 803
            CurrentX = 180
            If Not IsDBNull(.Fields(.Fields.Count - 31).Value) Then
                ' parathrhsh 2
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 31).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 895
            CurrentX = 223
            ' Row 895 holds field Count - 13 and, from character 15 of the code column, an X at
            ' 120 for a 1 or at 200 for anything else.
            If Not IsDBNull(.Fields(.Fields.Count - 13).Value) Then
                'dishmevsh adiorista
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If


            If Not IsDBNull(.Fields(.Fields.Count - 30).Value) Then
                If Val(Mid(.Fields(.Fields.Count - 30).Value, 15, 1)) = 1 Then
                    CurrentX = 120
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido nai
                Else
                    CurrentX = 200
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'evale 'X' sto eido xi
                End If
            End If
            'epithymw  ΕΠΙΘΥΜΩ   	2  ΝΑΙ
            '         ΝΑΙ
            '         OXI 	         

            CurrentY = 1075
            CurrentX = 47
            ' Field Count - 5 is stored year first: characters 7-8 are the day, 5-6 the month and
            ' 1-4 the year, so YYYYMMDD prints as DD/MM/YYYY, unlike the day-first fields above.
            If Not IsDBNull(.Fields(.Fields.Count - 5).Value) Then
                If Trim(.Fields(.Fields.Count - 5).Value) <> "" Then
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 5).Value, 7, 2) & "/" & Mid(.Fields(.Fields.Count - 5).Value, 5, 2) & "/" & Mid(.Fields(.Fields.Count - 5).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
            ' The same date is printed a second time on row 1075, at X 163.
            CurrentX = 163
            If Not IsDBNull(.Fields(.Fields.Count - 5).Value) Then
                If Trim(.Fields(.Fields.Count - 5).Value) <> "" Then
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(.Fields(.Fields.Count - 5).Value, 7, 2) & "/" & Mid(.Fields(.Fields.Count - 5).Value, 5, 2) & "/" & Mid(.Fields(.Fields.Count - 5).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If

            End If

            ' CntDH receives field Count - 40 and field 153 along with wRes and Wsumma; Wsumma is
            ' printed next at X 409 and both values are passed on to CalcOrom on row 1207, so this
            ' call has to stay ahead of those uses.
            Call CntDH(.Fields(.Fields.Count - 40).Value, wRes, Wsumma, .Fields(153).Value)
            CurrentX = 409
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Format(Wsumma, "##0.00"), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            '------------------LOGARIASMOS APODOXWN----------------------
            Dim eida_sel As String
            ' Field Count - 6 is read as 14 slots of 10 characters: for group I, from 0 to 6, the
            ' first slot starts at I*10+1 and the second at I*10+71, so group 6 uses characters
            ' 61-70 and 131-140. A group with any non-blank slot adds its two-letter tag, then
            ' each non-blank slot adds its two 5-character halves.
            For I = 0 To 6
                If Trim(Mid(.Fields(.Fields.Count - 6).Value, (CInt(I) * 10) + 1, 10) & Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 71), 10)) <> "" Then
                    Select Case CInt(I)
                        Case 0
                            eida_sel = eida_sel & "ΔΕ "
                        Case 1
                            eida_sel = eida_sel & "ΤΡ "
                        Case 2
                            eida_sel = eida_sel & "ΤΕ "
                        Case 3
                            eida_sel = eida_sel & "ΠΕ "
                        Case 4
                            eida_sel = eida_sel & "ΠΑ "
                        Case 5
                            eida_sel = eida_sel & "ΣΑ "
                        Case 6
                            eida_sel = eida_sel & "ΚΥ "
                    End Select
                    If Trim(Mid(.Fields(.Fields.Count - 6).Value, (CInt(I) * 10) + 1, 10)) <> "" Then
                        ' The dash is added only when the first half is non-blank, so a slot
                        ' "AAAAABBBBB" in group 1 yields "ΤΡ AAAAA-BBBBB ", while "     BBBBB"
                        ' yields just "ΤΡ BBBBB ".
                        eida_sel = eida_sel & Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 1), 5)) & IIf(Trim(Mid(.Fields(.Fields.Count - 6).Value, (CInt(I) * 10) + 1, 5)) <> "", "-", "")
                        eida_sel = eida_sel & Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 6), 5)) & " "
                    End If
                    If Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 71), 10)) <> "" Then
                        eida_sel = eida_sel & Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 71), 5)) & IIf(Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 71), 5)) <> "", "-", "")
                        eida_sel = eida_sel & Trim(Mid(.Fields(.Fields.Count - 6).Value, ((CInt(I) * 10) + 76), 5)) & " "
                    End If
                End If
            Next
            'ΗΜΕΡΟΜΗΝΙΑ ΤΟΠΟΘΕΤΗΣΗΣ ΙΔΡΥΜΑ  ΑΦΟΡΑ
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            ' CurrentY is still 1075 from the date row; subtracting 40/1.5, about 26.7, moves up,
            ' and the two later steps of 40/3, about 13.3 each, bring the third line back to about
            ' 1075, giving three stacked lines.
            CurrentY = CurrentY - 40 / 1.5
            CurrentX = 496
            ' The text is cut into pieces starting at characters 1, 46 and 92; a 100-character
            ' list prints characters 1-45, 46-91 and 92-100.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(eida_sel, 1, 45), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = CurrentY + 40 / 3
            CurrentX = 496
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(eida_sel, 46, 46), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)


            CurrentY = CurrentY + 40 / 3
            CurrentX = 496
            ' The third piece is drawn only when the text is longer than 91 characters, so Mid is
            ' never given a length below 1.
            If Len(eida_sel) > 91 Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(eida_sel, 92, Len(eida_sel) - 91), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            End If
            'ΗΜΕΡΟΜΗΝΙΑ ΤΟΠΟΘΕΤΗΣΗΣ ΙΔΡΥΜΑ  ΑΦΟΡΑ
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
            CurrentX = 749
            ' Field Count - 36 shares the third label line's row, at X 749, in size 5.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 36).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1094
            CurrentX = 49
            ' Field 58 decides the X on row 1094: any value other than 1 marks X 729 and 1 marks X
            ' 891; the same field is also passed to GetApodoxes below.
            If .Fields(58).Value <> 1 Then
                CurrentX = 729
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'meta tis mistoteles
            Else
                CurrentX = 891
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'meta th vevaiothta
            End If

            'Dekaetia syggrehs dioikhmatos 3000 eyrw 10000
            CurrentY = 1207
            CurrentX = 417
            ' Row 1207 starts with field Count - 38 at X 417.
            If Not IsDBNull(.Fields(.Fields.Count - 38).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(.Fields.Count - 38).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 573
            ' Field 92 is integer-divided by 300 with \, which drops the remainder, so 3000 prints
            ' 10 and 299 prints 0.
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(.Fields(92).Value \ 300, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'dekaetia syggrehs dioikhmatos 

            'EPOXES TOPOTHETISHS***************************************
            'BASIS YPIRESIAS 0
            Call GetApodoxes(RstRslt1, Year(Lbmodule.Sdate), 0, CByte(Month(Lbmodule.Sdate)), 0, .Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
            CurrentX = 627

            ' Work, the last argument of GetApodoxes, which is called with the year and month of
            ' Lbmodule.Sdate and field 58, is shown divided by 100 with grouping and two decimals,
            ' so 123456 becomes 1,234.56.
            Wstr = Format(Work / 100.0#, "###,##0.00")
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            'EPOXES TOPOTHETISHS***************************************

            CurrentX = 730
            'CurrentY:1207
            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CalcOrom(.Fields(0).Value, .Fields(1).Value, wRes, Wsumma, 0), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            ' After CalcOrom's result at X 730, field 91 chooses the last box of row 1207: 0 marks
            ' X 825 and any other value marks X 891.
            If .Fields(91).Value = 0 Then
                CurrentX = 825
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'oxi lepth
            Else
                CurrentX = 891
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY) 'kanonikh h melos h typikh oikogeneiaka
            End If

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentX = 47
            ' Field Count - 8 is cut to its first 50 characters and printed at X 47 in size 4, on
            ' the same row 1207.
            If Not IsDBNull(.Fields(.Fields.Count - 8).Value) Then
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Left(.Fields(.Fields.Count - 8).Value, 50), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
            End If
        End With
    End Sub
#End Region
End Class
