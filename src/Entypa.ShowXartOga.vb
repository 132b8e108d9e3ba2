' Draws three report pages on the Entypa form. Each one copies the blank template image in Temp(0)
' into Pict0, resets the scroll bars to fit it, and writes record text onto the copy at fixed
' positions. ShowMazApol lists up to 25 RstRslt1 rows whose field 2 falls inside the Ldates range.
' ShowXartOga looks up one Company row by a code cut from Lrec and prints it with the amounts held
' in Sums. ShowAnagSyg prints the fields of the current RstRslt1 record. All three share CurrentX,
' CurrentY and the Pict0 font, so each sets them before drawing.
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub ShowMazApol()

        ' Drawing goes onto a clone, so Temp(0) stays blank and every page starts from an unmarked
        ' template.
        Pict0.Image = Temp(0).Image.Clone

        ' A scroll bar can only reach Maximum - LargeChange + 1, so adding LargeChange - 1 lets it
        ' reach exactly the overflow. With Pict0 1200 wide, Frame 800 and LargeChange 100, Maximum
        ' is 499 and the furthest value is 400.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        'VScroll
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        'Set font size
        Pict0.Font = Support.FontChangeSize(Pict0.Font, 8)

        ' Rows start below the template header, and Y is advanced before each row, so the first
        ' row lands at CInt(423 + 14.67) + 12 = 450.
        CurrentY = 423
        RecCnt = 0

        ' RecNos(RecPg) keeps the bookmark of the record this page starts from, one entry per page
        ' shown so far.
        RecPg = RecPg + 1
        RecNos(RecPg) = RstRslt1.Bookmark
        ' The body runs before the EOF test, so RstRslt1 must be on a record when this is called.
        Do
            If Not IsDBNull(RstRslt1.Fields(2).Value) Then
                ' Rows with a null field 2 or a value outside Ldates(0)..Ldates(1) (both ends
                ' included) are passed over without drawing or counting.
                If RstRslt1.Fields(2).Value >= Ldates(0) And RstRslt1.Fields(2).Value <= Ldates(1) Then
                    ' Each drawn row moves down about 26 to 27 units: 14.67 is added, the sum is
                    ' rounded, then 12 is added.
                    CurrentY = CInt(CurrentY + 44 / 3) + 12
                    CurrentX = 100
                    Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 377
                    Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 713
                    ' Field 2 is rearranged as characters 7-8, 5-6 and 1-4, so "12345678" prints
                    ' as "78/56/1234".
                    Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(2).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(2).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(2).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    ' After rows 0, 10 and 20 an extra 4/3 is added, leaving a small gap between
                    ' groups of ten.
                    If RecCnt Mod 10 = 0 Then
                        CurrentY = CurrentY + 4 / 3
                    End If
                    ' RecCnt is 24 on the 25th drawn row. Moving past it before leaving puts the
                    ' recordset on the next record for the following page.
                    If RecCnt = 24 Then
                        RstRslt1.MoveNext()
                        Exit Do
                    End If
                    RecCnt = RecCnt + 1
                End If
            End If
            RstRslt1.MoveNext()
        Loop Until RstRslt1.EOF

    End Sub

    ''' <summary>
    ''' Prints one Company row found by a 10-character code taken from Lrec at position RecCnt, plus
    ''' the Sums amounts in two identical blocks and Lolog near the bottom.
    ''' </summary>
    Private Sub ShowXartOga()

        Dim Ltemp As String
        Dim Lolog As String

        Pict0.Image = Temp(0).Image.Clone

        'HScroll
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        'VScroll
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' The code is trimmed and its single quotes are doubled so it stays inside the SQL string
        ' literal. The keyset cursor gives a usable RecordCount for the test below.
        RstRslt2.Open("Select Cdoy,CafmTayf,Cepon,Ceidcomp,Codos,Cpolh,Ctk,Cthlef " & _
               "From Company Where Company.Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "'", Lbmodule.MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

        ' Nothing is drawn when the code matches no company, and the page keeps only the template.
        If RstRslt2.RecordCount > 0 Then
            'Set font size
            Pict0.Font = Support.FontChangeSize(Pict0.Font, 6)
            CurrentY = 43
            CurrentX = 1080
            Graphics.FromImage(Pict0.Image).DrawString(Letos(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 53
            CurrentX = 187
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 63
            CurrentX = 1080
            Graphics.FromImage(Pict0.Image).DrawString(Leos / 3, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 130
            CurrentX = 520
            'Set font size
            Pict0.Font = Support.FontChangeSize(Pict0.Font, 10)
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 165
            CurrentX = 520
            'Set font size
            Pict0.Font = Support.FontChangeSize(Pict0.Font, 6)
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 184
            CurrentX = 520
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 204
            CurrentX = 520
            Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(4).Value) & " " & Trim(RstRslt2.Fields(5).Value) & " " & Trim(RstRslt2.Fields(6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = 222
            CurrentX = 520
            Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Set font size
            Pict0.Font = Support.FontChangeSize(Pict0.Font, 6)

            'Corp
            CurrentY = 380
            ' Sums holds hundredths, so dividing by 100 before formatting gives two decimals. For
            ' example, 123456 becomes "1,234.56".
            Ltemp = Support.Format((Sums(0, 0) / 100), "#,###,##0.00")
            ' Left-padding to 12 characters lines the figures up at their right edge. "1,234.56"
            ' is 8 characters and gets 4 leading spaces.
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 509
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The same Sums(0, 0) text is drawn in a second column.
            CurrentX = 697
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Ltemp = Support.Format((Sums(0, 1) / 100), "#,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 793
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            Ltemp = Support.Format((Sums(0, 2) / 100), "#,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 883
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The last column is the combined Sums(0, 1) + Sums(0, 2), divided by 100 and
            ' formatted like the others.
            Ltemp = Support.Format(((Sums(0, 1) + Sums(0, 2)) / 100), "##,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 979
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            'Acc
            CurrentY = 437
            ' The block at Y 437 repeats the same four values and columns as the one at Y 380.
            Ltemp = Support.Format((Sums(0, 0) / 100), "#,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 509
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 697
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Ltemp = Support.Format((Sums(0, 1) / 100), "#,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 793
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            Ltemp = Support.Format((Sums(0, 2) / 100), "#,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 883
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Ltemp = Support.Format(((Sums(0, 1) + Sums(0, 2)) / 100), "##,###,##0.00")
            Ltemp = Space(12 - Len(Ltemp)) & Ltemp
            CurrentX = 979
            Graphics.FromImage(Pict0.Image).DrawString(Ltemp, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Olografos is given Lolog and the combined total without the divide by 100 used
            ' above. Lolog is then drawn at (520, 671).
            Lbmodule.Olografos(Lolog, Sums(0, 1) + Sums(0, 2))
            'Set font size
            Pict0.Font = Support.FontChangeSize(Pict0.Font, 6)
            'Total
            CurrentY = 671
            CurrentX = 520
            Graphics.FromImage(Pict0.Image).DrawString(Lolog, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' The recordset is closed whether or not a row was found, so the next call can open it
        ' again.
        RstRslt2.Close()

    End Sub

    ''' <summary>
    ''' Prints the fields of the record RstRslt1 is on now. Y moves by offsets relative to the
    ''' previous line rather than absolute positions.
    ''' </summary>
    Private Sub ShowAnagSyg()

        'Set font size
        Pict0.Font = Support.FontChangeSize(Pict0.Font, 6)

        ' The font is set before the clone because the clone does not touch Pict0.Font.
        Pict0.Image = Temp(0).Image.Clone

        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0

        'VScroll
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        CurrentY = 343
        CurrentX = 93
        Graphics.FromImage(Pict0.Image).DrawString(Trim(Mid(RstRslt1.Fields(7).Value, 5, 20)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        ' The right-hand value of each pair sits higher than the left one. From 343 it moves up
        ' 100/6 ≈ 16.7, to about 326.
        CurrentY = CurrentY - 100 / 6
        CurrentX = 277
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Each new pair steps down from the raised right-hand line, so 60 is added to about 326,
        ' landing near 386.
        CurrentY = CurrentY + 360 / 6
        CurrentX = 93
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY - 100 / 6
        CurrentX = 277
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(10).Value) & " " & Trim(RstRslt1.Fields(11).Value) & " " & Trim(RstRslt1.Fields(12).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 380 / 6
        CurrentX = 93
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY - 120 / 6
        CurrentX = 277
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(14).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 700
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(15).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 420 / 6
        CurrentX = 53
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 390
        Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt1.Fields(17).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 292 / 6
        CurrentX = 53
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(18).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 348 / 6
        CurrentX = 383
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(19).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 200 / 6
        CurrentX = 53
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(20).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentY = CurrentY + 260 / 6
        CurrentX = 53
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(21).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 390
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 617
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        'Set font size
        Pict0.Font = Support.FontChangeSize(Pict0.Font, 4)

        ' The bottom block uses size 4 and starts 180 below the last row. Fields 0 to 5 are drawn
        ' on one line.
        CurrentY = CurrentY + 1080 / 6
        CurrentX = 50
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 158
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 267
        Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 420
        Graphics.FromImage(Pict0.Image).DrawString(Trim(Mid(RstRslt1.Fields(3).Value, 1, 10)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 635
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(4).Value, 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 737
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(5).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(5).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(5).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentY = CurrentY + 80 / 6

        CurrentX = 635
        Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(4).Value, 11, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        CurrentX = 737
        ' Field 6 is drawn only when not blank, so an empty value leaves the space clear instead
        ' of printing "//".
        If Trim(RstRslt1.Fields(6).Value) <> "" Then
            Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(6).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(6).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(6).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If

    End Sub


End Class
