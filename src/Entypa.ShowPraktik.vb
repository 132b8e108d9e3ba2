' Renders a filled-in preview of one of two form pages. It copies the blank template image for the
' current page, resets the scroll bars to fit the copy, and draws the current record's values onto
' the copy at fixed pixel positions. Values come from the open recordset RstRslt1, read either by
' absolute column index or by offset back from its last column. Code columns are turned into text
' through short single-row lookups run with RstRslt3 over MisCon, and RstRslt3 is closed after
' each one so it can be reopened for the next. CurrentX and CurrentY hold the position for the
' next DrawString, and the font size set on Pict0 carries over from one draw to the next.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits Form

    ''' <summary>
    ''' Pages equal to zero draws the first page's layout and any other value draws the second.
    ''' RstRslt1 must already be positioned on the record to show, and on the second page it needs
    ''' at least 154 columns because Fields(153) is read.
    ''' </summary>
    Private Sub ShowPraktik()
        ' Resets the size to 8 on every call, since the second page shrinks the font to 4 and that
        ' size would otherwise carry into the next preview.
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
        ' Drawing goes onto a clone, so the template in Temp stays blank and showing the same page
        ' again starts from an empty form.
        Pict0.Image = Temp(Pages).Image.Clone
        ' A scroll bar's highest reachable value is Maximum - LargeChange + 1, so this makes the
        ' reachable range end exactly at Pict0.Width - Frame.Width. For example, a width of 1000,
        ' a frame of 600 and a LargeChange of 10 give Maximum 409, and scrolling stops at 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        ' Uses the same formula as the horizontal bar, with heights, so the bottom edge of the
        ' image lines up with the bottom of the frame.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' Both are filled only on the second page, through the Lbprog.CntDH call, and only Apo is
        ' drawn.
        Dim Dai As Byte
        Dim Apo As Single
        If Pages = 0 Then
            '*** Πρακτικό 1
            CurrentY = 177
            CurrentX = 320
            ' Looks up the description for the code in column Count-21. Doubling each single quote
            ' keeps a code that contains an apostrophe inside the SQL literal. The code itself is
            ' printed further right at X 867.
            RstRslt3.Open("Select OaedPer From YpOaed Where OaedCode='" & Replace(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            ' adOpenKeyset and adLockReadOnly give a real
            ' RecordCount; with no matching row the description is left blank.
            If RstRslt3.RecordCount > 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentX = 867
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 21).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 201
            CurrentX = 320
            ' Follows the same lookup-then-code pattern as the row above, here for column
            ' Count-20.
            RstRslt3.Open("Select SepePer From YpSepe Where SepeCode='" & Replace(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentX = 867
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 20).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 303
            ' A blank column Count-7 puts the tick in the box at X 481, and any other value puts
            ' it in the box at X 396. The same test then decides how column Count-8 is split over
            ' the next two lines.
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) = "" Then
                CurrentX = 481
            Else
                CurrentX = 396
            End If
            Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 593
            ' Prints up to 20 characters that follow the first "0001" in column Count-6. For
            ' example, "AB0001XYZ" has "0001" at position 3, so printing starts at 7 and gives
            ' "XYZ". If "0001" is absent, InStr returns 0 and printing starts at the fourth
            ' character.
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, "0001") + 4, 20), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 329
            CurrentX = 320
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) = "" Then
                ' When column Count-7 is blank, the whole of column Count-8 fits on this line and
                ' nothing is printed on the next.
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                ' The first word goes on this line and the rest on the next. Without a space
                ' this line stays empty and the whole of field Count-8 goes on the next.
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 1, InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = 351
            CurrentX = 320
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value) <> "" Then
                ' Prints the part after the first space. With "AB CD", InStr gives 3, so Mid
                ' starts at 4 for 5 - 3 = 2 characters and prints "CD". With no space, InStr gives
                ' 0 and the whole text is printed.
                Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, " ") + 1, Len(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value) - InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 720
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 396
            CurrentX = 320
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 720
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 440
            CurrentX = 320
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 484
            CurrentX = 720
            ' Count(*) always returns one row, so the IsDBNull test below only guards the
            ' conversion. The count covers the Ypo rows for the company in Lrec that have
            ' Yenerg=1.
            RstRslt3.Open("Select Count(*) From Ypo Where Yenerg=1 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Not IsDBNull(RstRslt3.Fields(0).Value) Then Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            RstRslt3.Close()
            CurrentY = 509
            CurrentX = 273
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 596
            For I = 0 To (30 / 12)
                If Trim(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, I * 12 + 1, 12)) <> "" Then
                    ' CurrentY grows only for slots that get printed, so each row's position
                    ' depends on the slots before it. With all three filled, the rows land at
                    ' 596+0+20=616, then CInt(616+680/15)=661, plus 20 gives 681, then
                    ' 681+24+20=725. If slot 0 is blank, slot 1 lands at 641+20=661.
                    CurrentY = CInt(CurrentY + ((I * 180 + IIf(I = 1, 500, 0)) / 15)) + 20
                    CurrentX = 37
                    Graphics.FromImage(Pict0.Image).DrawString(Trim(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, I * 12 + 1, 12)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 264
                    ' Looks up the description for the code in this slot; the text is cut to 100
                    ' characters before it is drawn.
                    RstRslt3.Open("Select KadPer1+Kadper2 From KadEfor Where KadCode='" & Replace(Trim(Trim(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, I * 12 + 1, 12))), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt3.RecordCount > 0 Then
                        Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(0).Value, 100), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    End If
                    RstRslt3.Close()
                End If


            Next
            CurrentY = 813
            CurrentX = 114
            ' The value 1 ticks the first box. Otherwise, 12 leading spaces push the same "X"
            ' right into the second box at the same X.
            If RstRslt1.Fields(RstRslt1.Fields.Count - 19).Value = 1 Then
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 12) & "X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 233
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 18).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 550
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 17).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 813
            ' Counts the company's Ergaz rows with EypalOrom at most 2 that have at least one
            ' ErgDates row with a blank Dapol or a Dapol whose first six characters are on or
            ' after Sdate as "yyyyMM". This string comparison follows the calendar only when Dapol
            ' starts with the year and then the month.
            RstRslt3.Open("Select Count(*) From Ergaz Where EypalOrom<=2 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) ", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Not IsDBNull(RstRslt3.Fields(0).Value) Then Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            RstRslt3.Close()
            CurrentY = 833
            CurrentX = 233
            ' The description is drawn at X 233 and the raw code from column Count-16 at X 813 on
            ' the same line.
            RstRslt3.Open("Select Iper From Ika Where Icode='" & Replace(Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentX = 813
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 903
            CurrentX = 186
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 14).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 927
            CurrentX = 139
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 380
            ' Both key columns are joined with "" so that a Null becomes an empty key rather than
            ' a conversion error.
            RstRslt3.Open("Select DimPer From KalDimos Where DimSynd='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 11).Value & "", "'", "''") & "' And DimCode='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentY = 947
            CurrentX = 303
            ' This lookup uses column Count-10 as its first key, the same column that served as
            ' the second key just above, so the two results form a two-level chain.
            RstRslt3.Open("Select KoinPer From KalKoin Where KoinSynd='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value & "", "'", "''") & "' And KoinCode='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentY = 973
            CurrentX = 203
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 22).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 737
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1037
            CurrentX = 227
            ' From here the page reads columns by absolute index from the start of the row, while
            ' the earlier part counted back from the last column.
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 687
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1057
            CurrentX = 227
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 687
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1097
            CurrentX = 227
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 687
            ' Column 18 is taken as eight characters in day, month, year order and printed with
            ' slashes. For example, "12345678" is printed as "12/34/5678". A blank value prints
            ' nothing.
            If Trim(RstRslt1.Fields(18).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(18).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(18).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1121
            CurrentX = 161
            ' A zero in column 20 prints the first label, and any other value prints the second.
            Graphics.FromImage(Pict0.Image).DrawString(IIf(RstRslt1.Fields(20).Value = 0, "ΑΡΡΕΝ", "ΘΗΛΥ"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 547
            RstRslt3.Open("Select NatPer From Nationals Where NatCode='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 24).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            RstRslt3.Close()
            CurrentY = 1164
            CurrentX = 147
            ' The character code of the first character of column Count-25, minus one, picks the
            ' label. Only codes 2 through 13 print anything. The column must not be empty, because
            ' Asc needs a character.
            Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 1, 1)) - 1
                Case 1 : Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής με δικαίωμα εργασίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 2 : Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αστυνομικής Ταυτότητας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 3 : Graphics.FromImage(Pict0.Image).DrawString("Διαβατήριο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 4 : Graphics.FromImage(Pict0.Image).DrawString("Ειδικό Δελτίο Ταυτότοτητας Ομογενούς", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 5 : Graphics.FromImage(Pict0.Image).DrawString("Ταυτότητα Χωρών Ευρωπαικής Ενωσης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 6 : Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Εγγραφής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 7 : Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Διαμονής Πολιτών Τρίτων Χωρών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 8 : Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Μονιμης Διαμονής Πολιτών ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 9 : Graphics.FromImage(Pict0.Image).DrawString("Ειδική Βεβαίωση Μονιμής Διαμονης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 10 : Graphics.FromImage(Pict0.Image).DrawString("Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 11 : Graphics.FromImage(Pict0.Image).DrawString("Βεβαίωση Κατάθεσης Αίτησης για Αδεια Διαμονής", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 12 : Graphics.FromImage(Pict0.Image).DrawString("Δελτίο Αιτούντος Ασυλο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            CurrentX = 693
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1200
            CurrentX = 194
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 28).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 635
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 27).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 860
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 26).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1242
            CurrentX = 557
            ' A "1" as the second character of column Count-25 ticks the box at X 557; otherwise,
            ' ten spaces move the "X" into the box beside it.
            If Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 2, 1) = "1" Then
                Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                Graphics.FromImage(Pict0.Image).DrawString("          X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentX = 783
            ' Follows the same rule as the first character, but for the third character: codes 2
            ' through 19 select one of the 18 texts, and any other code prints nothing.
            Select Case Asc(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 3, 1)) - 1
                Case 1 : Graphics.FromImage(Pict0.Image).DrawString("για εξηρτημένη εργασία ή παροχη υπηρεσιών ή έργου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 2 : Graphics.FromImage(Pict0.Image).DrawString("με σκοπό την προσωρινη μετακίνηση για παροχή υπηρεσίας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 3 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για ανθρωπιστικούς λόγους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 4 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως στελέχη εταιρειών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 5 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής αόριστης διαρκειας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 6 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής για δημόσιο συμφέρον", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 7 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε πνευματικούς δημιουργους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 8 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε αθλητες/προπονητές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 9 : Graphics.FromImage(Pict0.Image).DrawString("αυτοτελης αδεια σε μελη οικογένειας υπηκόου τριτης χωρας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 10 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής επί μακρόν διαμένοντος", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 11 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής οργανωμένων ομάδων τουρισμού", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 12 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής καλλιτεχνικών συγκροτημάτων", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 13 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ξενων αρχαιολογικών σχολών", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 14 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής σε μέλη οικογενειας ελληνα ή πολίτη ΕΕ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 15 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως κατοχος καθεστώτος διεθνους προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 16 : Graphics.FromImage(Pict0.Image).DrawString("αδεια διαμονής ως μέλος οικογενειας κατοχου διεθνους προστασιας", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 17 : Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος ασύλου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 18 : Graphics.FromImage(Pict0.Image).DrawString("δελτιο αιτούντος διεθνη προστασια", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            CurrentY = 1263
            CurrentX = 400
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(50).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 827
            ' Uses the same two-two-four digit split into a dated form as the other date columns,
            ' here for column 132.
            If Trim(RstRslt1.Fields(132).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(132).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(132).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Else
            CurrentY = 137
            CurrentX = 343
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(49).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 159
            CurrentX = 277
            ' Only the values 0 to 3 in column 19 print a label; any other value leaves the space
            ' empty.
            Select Case RstRslt1.Fields(19).Value
                Case 0 : Graphics.FromImage(Pict0.Image).DrawString("ΕΓΓΑΜΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 1 : Graphics.FromImage(Pict0.Image).DrawString("ΑΓΑΜΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 2 : Graphics.FromImage(Pict0.Image).DrawString("ΔΙΑΖΕΥΓΜΕΝΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 3 : Graphics.FromImage(Pict0.Image).DrawString("ΧΗΡΟΣ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            CurrentX = 867
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(45).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 205
            CurrentX = 237
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(43).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 600
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(44).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 251
            CurrentX = 343
            ' Only the first 10 characters of column 61 are printed, with spaces trimmed.
            Graphics.FromImage(Pict0.Image).DrawString(Trim(Mid(RstRslt1.Fields(61).Value, 1, 10)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentX = 733
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(62).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 295
            CurrentX = 203
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(14).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 667
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 31).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 373
            CurrentX = 223
            ' Val reads characters 8 and 9 of column Count-25 as a number, so "01" and "1 " both
            ' give 1. Only 1, 18 and 19 print a label.
            Select Case Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 25).Value, 8, 2))
                Case 1 : Graphics.FromImage(Pict0.Image).DrawString("ΑΕΙ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 18 : Graphics.FromImage(Pict0.Image).DrawString("ΔΙΕΚ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Case 19 : Graphics.FromImage(Pict0.Image).DrawString("ΙΙΕΚ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End Select
            CurrentY = 413
            CurrentX = 223
            ' This is the same lookup as on the first page, but keyed by column Count-46 instead
            ' of Count-24.
            RstRslt3.Open("Select NatPer From Nationals Where NatCode='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 46).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            RstRslt3.Close()
            CurrentX = 721
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 45).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 441
            CurrentX = 147
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 44).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 677
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 43).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 461
            CurrentX = 333
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 42).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 633
            CurrentX = 43
            ' Sdate is printed twice, at X 43 and at X 167.
            Graphics.FromImage(Pict0.Image).DrawString(Format(Sdate, "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 167
            Graphics.FromImage(Pict0.Image).DrawString(Format(Sdate, "dd/MM/yyyy"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Apo is drawn straight after this call, so the figure shown is whatever the call
            ' leaves in it. The code in column 65 is also the key for the Orario lookup below.
            Lbprog.CntDH(RstRslt1.Fields(65).Value, Dai, Apo, RstRslt1.Fields(153).Value)
            CurrentX = 500
            Graphics.FromImage(Pict0.Image).DrawString(Apo, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Oores is read as fourteen 5-character pieces paired into seven from-to ranges. The
            ' first 40 characters fill the line at Y 629 and the next 30 fill the line at Y 637.
            ' For example, an Oores that starts "08:0016:00" prints "ΔΕ 08:00-16:00" first.
            RstRslt3.Open("Select Oores,odial From Orario Where Ocode='" & Replace(Trim(RstRslt1.Fields(65).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then
                ' The smaller size is needed to fit seven ranges on two short lines. It stays in
                ' force for the rest of this page whether or not a row was found, because it is
                ' set again at the next lookup.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                CurrentY = 629
                CurrentX = 552
                Wstr = "ΔΕ " & Mid(RstRslt3.Fields(0).Value, 1, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 6, 5)
                Wstr = Wstr & " ΤΡ " & Mid(RstRslt3.Fields(0).Value, 11, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 16, 5)
                Wstr = Wstr & " ΤΕ " & Mid(RstRslt3.Fields(0).Value, 21, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 26, 5)
                Wstr = Wstr & " ΠΕ " & Mid(RstRslt3.Fields(0).Value, 31, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 36, 5)
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = 637
                CurrentX = 552
                Wstr = "ΠΑ " & Mid(RstRslt3.Fields(0).Value, 41, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 46, 5)
                Wstr = Wstr & " ΣΑ " & Mid(RstRslt3.Fields(0).Value, 51, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 56, 5)
                Wstr = Wstr & " ΚΥ " & Mid(RstRslt3.Fields(0).Value, 61, 5) & "-" & Mid(RstRslt3.Fields(0).Value, 66, 5)
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                CurrentY = 633
                CurrentX = 867
                Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If
            RstRslt3.Close()
            CurrentY = 714
            CurrentX = 37
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            ' The description is cut to 50 characters; the raw code from column Count-32 follows
            ' at X 393.
            RstRslt3.Open("Select EidPer From EidYEKA Where EidCode='" & Replace(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt3.RecordCount > 0 Then Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(0).Value, 50), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            RstRslt3.Close()
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
            CurrentX = 393
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 32).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Work is drawn after this call, so the call supplies it for the year and month of
            ' Sdate and the value in column 58.
            Lbprog.GetApodoxes(RstRslt1, Year(Sdate), 0, Month(Sdate), 0, RstRslt1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
            CurrentX = 533
            ' Work is divided by 100 before formatting, so 123456 is printed as 1,234.56. Because
            ' "#" drops a leading zero, 50 is printed as .50, and the separators follow the
            ' current culture.
            Graphics.FromImage(Pict0.Image).DrawString(Format(Work / 100, "#,###.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 687
            ' Columns Count-34 and Count-33 use the same eight-digit date split as the first page
            ' and are skipped when blank.
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentX = 833
            If Trim(RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value) <> "" Then Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 750
            CurrentX = 880
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 35).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1051
            CurrentX = 433
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 41).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 667
            ' Column Count-38 is split at its first space. Left keeps the first word with its
            ' trailing space here, and Right keeps the rest two rows down. For "AB CD", InStr is
            ' 3, giving "AB " and "CD". With no space, this row is empty and the whole text goes
            ' below.
            Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1097
            CurrentX = 433
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 40).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 667
            Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Right(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, Len(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value) - InStr(RstRslt1.Fields(RstRslt1.Fields.Count - 38).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 1187
            CurrentX = 433
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 39).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 667
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 37).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 1233
            CurrentX = 667
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 36).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

    End Sub
End Class
