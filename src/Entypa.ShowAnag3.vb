' Fills in a form page for display: it copies a template image into Pict0, resets the scrollbars
' to the top-left, then draws "X" marks and text at fixed pixel positions chosen from the current
' rows of RstRslt1 and RstRslt2. Fields are read by position; several RstRslt1 positions count
' back from the end of its field list, so they depend on the recordset's column count. Both
' recordsets must already be on a row. The font size is changed between sections (6 for marks, 4
' for free text, 5 for the last block), so the order of the font changes matters.
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub ShowAnag3()

            ' Drawing goes onto a clone, so the template in Temp(2) stays unmarked and each call
            ' starts from a blank page.
            Pict0.Image = Temp(2).Image.Clone

            ' In WinForms the highest value the user can reach is Maximum - LargeChange + 1, so
            ' the reachable range equals the overhang; e.g. widths 1000 and 600 with LargeChange
            ' 50 give Maximum 449 and a reachable 400.
            HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
            HScroll.Minimum = 0

            HScroll.Value = 0

            VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
            VScroll.Minimum = 0

            VScroll.Value = 0

            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            ' Both fields must be non-null and the Count-4 value must be >= the Count-5 value to
            ' mark position 185 and print both values; any other case marks position 92.
            CurrentY = 120 : If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value) And Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value) Then
                If RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value >= RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value Then
                    CurrentX = 185 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' Characters 7-8, 5-6 and 1-4 are reordered with slashes, so "ABCDEFGH" is
                    ' drawn as "GH/EF/ABCD".
                    CurrentX = 240 : Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 373 : Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 92 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                End If
            Else
                CurrentX = 92 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If

            ' Both fields equal to 1 marks 572; otherwise field 87 = 0 marks 717, and every other
            ' case, such as 87 = 1 with 88 = 0, marks 832.
            If RstRslt1.Fields(87).Value = 1 And RstRslt1.Fields(88).Value = 1 Then
                CurrentX = 572 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                If RstRslt1.Fields(87).Value = 0 Then
                    CurrentX = 717 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 832 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If

            ' Single characters of this field act as flags (16 here, then 17, 18 and 19); Val
            ' gives 0 for any character but "1", including a string too short to reach it, so
            ' those cases pick the second position.
            CurrentY = 197 : If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then ' QUESITO 2
                If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 16, 1)) = 1 Then
                    CurrentX = 148 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    CurrentX = 272 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
            End If

                ' When this field is null, nothing is drawn at heights 265 to 353.
                CurrentY = 265 : If Not IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value) Then

                    If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 17, 1)) = 1 Then
                        CurrentX = 85 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        CurrentX = 152 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If

                    CurrentY = 303 : If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 18, 1)) = 1 Then
                        CurrentX = 89 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        ' The smaller size 4 holds only for the text drawn in this branch; the
                        ' next two draws at size 4 rely on it.
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                        ' The text is drawn in 55-character pieces, the second under the first, and
                        ' characters beyond 110 are never drawn.
                        CurrentX = 505 : Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 1, 55), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        ' 250 / 15 is about 16.67, the step down to the second text line.
                        CurrentY = CurrentY + 250 / 15 : CurrentX = 505 : Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 34).Value, 56, 55), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        CurrentX = 153 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If

                    ' The font goes back to 6 here because the branch above may have left it at 4,
                    ' and the next mark must match the others.
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
                    CurrentY = 353 : If Val(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 30).Value, 19, 1)) = 1 Then
                        CurrentX = 89 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 4)
                        ' In this branch the Count-33 and Count-35 values are drawn side by side
                        ' on the same line as the mark.
                        CurrentX = 305 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 33).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 800 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 35).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        CurrentX = 157 : Graphics.FromImage(Pict0.Image).DrawString("X", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                End If ' QUESITO 2

            ' Every draw from here to the end uses size 5.
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 5)
            CurrentY = 667 : CurrentX = 267 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) ' QUESITO 3
            ' This takes the text up to the first space. With no space, InStr gives 0 and nothing
            ' is drawn here; the whole value goes on the line below.
            CurrentX = 480 : Graphics.FromImage(Pict0.Image).DrawString(Strings.Left(RstRslt2.Fields(43).Value, InStr(1, RstRslt2.Fields(43).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 704 : CurrentX = 267 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) ' QUESITO 4
            ' Len minus the first-space position keeps only the text after that space, so "AB CD"
            ' draws "AB " on the line above and "CD" here; with no space, the whole value is drawn
            ' here.
            CurrentX = 480 : Graphics.FromImage(Pict0.Image).DrawString(Strings.Right(RstRslt2.Fields(43).Value, Len(RstRslt2.Fields(43).Value) - InStr(1, RstRslt2.Fields(43).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Fields 30 and 44 share one line at the same two columns used above.
            CurrentY = 800 : CurrentX = 267 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(30).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) ' QUESITO 5
            CurrentX = 480 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(44).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Only column 480 is filled on this last line.
            CurrentY = 858 : CurrentX = 480 : Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(46).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) ' QUESITO 6


    End Sub

End Class
