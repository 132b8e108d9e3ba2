' Builds one scrollable page image of a form and works out a formatted rate for an employee code.
' ShowDeltApasx2 draws header values from the current row of the shared RstRslt1 onto a copy of
' the template image. It then draws up to twelve detail rows, advancing RstRslt1 and the shared
' ErgCnt counter, and finishes with footer names taken from the first row. CalcOrom reads the
' shared Work and Sdate values, writes both Work and Wstr, and returns Wstr. The two scroll
' handlers pass finished scrolls on to the ValueChanged handlers.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the latest ErgIst row whose year and month are not after Sdate's, then divides the
    ''' shared Work by that row's Fields(5) (scaled by 1000) according to the mode in
    ''' RstRslt1.Fields(58). Returns an empty string when no row qualifies or the mode is not 0, 1
    ''' or 2.
    ''' </summary>
    Private Function CalcOrom(ByVal Code As String, ByVal Ecode As String, ByVal Sdays As Integer, ByVal Shour As Single, ByVal Hmeres As Integer) As String
        Dim RstFin1 As New ADODB.Recordset
        Wstr = ""
        ' The result is sorted ascending by year (Ietos) then month (Imon), so walking back from
        ' the last row meets the most recent entry first.
        RstFin1.Open("Select * From ErgIst Where Ccode='" & Replace(Code, "'", "''") & "' And Ecode='" & Replace(Ecode, "'", "''") & "' And Ietos<=" & Year(Sdate) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstFin1.RecordCount > 0 Then
            ' Walks backward and stops at the first row dated on or before Sdate's month. A year
            ' equal to Sdate's with a later month is skipped, and so is the row before it in the
            ' same year.
            RstFin1.MoveLast()
            Do
                If (Year(Sdate) = RstFin1.Fields(2).Value And Month(Sdate) >= RstFin1.Fields(3).Value) _
                Or (Year(Sdate) > RstFin1.Fields(2).Value) Then
                    Select Case RstRslt1.Fields(58).Value
                        Case 0
                            ' When this condition holds, Work is overwritten in the shared field,
                            ' not just locally: Work 60000 gives 60000/120 = 500, times 100 =
                            ' 50000. Sdays = 6 alone prevents the change.
                            If RstRslt1.Fields(103).Value = 0 And RstRslt1.Fields(68).Value = 0 And Sdays <> 6 And _
                            (RstRslt1.Fields(87).Value = 0 Or (RstRslt1.Fields(87).Value = 1 And RstRslt1.Fields(88).Value = 0 And RstRslt1.Fields(89).Value <= 2)) Then Work = CInt(Math.Round(Work / 120, 2) * 100)
                            If Hmeres <> 0 Then
                                ' Hmeres is a further divisor in thousandths. With Work 50000,
                                ' Fields(5) 2000 and Hmeres 500, the calculation is
                                ' 50000/(2*0.5)/100, which gives "500.00". When Hmeres is 0, the
                                ' plain branch below is used, avoiding division by zero.
                                Wstr = Format((Work / (RstFin1.Fields(5).Value / 1000 * (Hmeres / 1000))) / 100, "###0.00")
                            Else
                                Wstr = Format((Work / (RstFin1.Fields(5).Value / 1000)) / 100, "###0.00")
                            End If
                        Case 1
                            ' Fields(89) must be non-zero here because it is the divisor in
                            ' 5/Fields(89). With Fields(89) = 5, this reduces to the same formula
                            ' as the plain branch.
                            If RstRslt1.Fields(89).Value <> 0 And RstRslt1.Fields(105).Value < 2500 Then
                                Wstr = Format((Work * (5 / RstRslt1.Fields(89).Value) / (RstFin1.Fields(5).Value / 1000)) / 100, "###0.00")
                            Else
                                If RstRslt1.Fields(88).Value = 1 And RstRslt1.Fields(87).Value = 1 Then
                                    ' Shour is scaled by ten, passed through RoundNum and scaled
                                    ' back before being multiplied by 416.6. Work is not divided
                                    ' by 100 on this branch.
                                    Wstr = Format(Work / (RoundNum(Shour * 10, 0) / 10 * 416.6), "###0.00")
                                Else
                                    Wstr = Format((Work / (RstFin1.Fields(5).Value / 1000)) / 100, "###0.00")
                                End If
                            End If
                        Case 2
                            ' In this mode, Work is shown as is, in hundredths, with no rate row
                            ' applied.
                            Wstr = Format(Work / 100, "###0.00")
                    End Select
                    ' The first qualifying row settles the result, so older rows are never
                    ' considered.
                    Exit Do
                End If
                RstFin1.MovePrevious()
            Loop Until RstFin1.BOF
        End If
        ' The value is assigned before the recordset is closed. Wstr remains the shared field, so
        ' callers also see the result there.
        CalcOrom = Wstr
        RstFin1.Close()
        RstFin1 = Nothing
    End Function

    ''' <summary>
    ''' Only the EndScroll event is forwarded, so the picture moves once when the user releases the
    ''' bar rather than on every intermediate step.
    ''' </summary>
    Private Sub HScroll_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles HScroll.Scroll
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                Call HScroll_ValueChanged(eventSender, eventArgs)
        End Select
    End Sub

    Private Sub VScroll_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles VScroll.Scroll
        Select Case eventArgs.Type
            Case System.Windows.Forms.ScrollEventType.EndScroll
                Call VScroll_ValueChanged(eventSender, eventArgs)
        End Select
    End Sub

    ''' <summary>
    ''' Each call draws one page. ErgCnt is not reset here, so the detail loop stops at the next
    ''' multiple of twelve or at the end of RstRslt1. A following call then continues with the next
    ''' rows.
    ''' </summary>
    Private Sub ShowDeltApasx2()
        Dim RstAp1 As New ADODB.Recordset
        Dim fnom1, fnom2, fnom3 As String

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
        ' The template in Temp(0) is cloned so that drawing never alters it. The previous page
        ' image is disposed unless it is the template itself, which later pages still need.
        Dim OldImg As System.Drawing.Image = Pict0.Image
        Pict0.Image = CType(Temp.Item(0).Image.Clone(), System.Drawing.Image)
        If OldImg IsNot Nothing AndAlso OldImg IsNot Temp.Item(0).Image Then OldImg.Dispose()
        ' The footer names are captured now because the detail loop below moves RstRslt1 off this
        ' row.
        fnom1 = RstRslt1.Fields(25).Value
        fnom2 = RstRslt1.Fields(26).Value
        fnom3 = RstRslt1.Fields(27).Value

        ' A WinForms scroll bar can only reach Maximum - LargeChange + 1. This setting therefore
        ' makes the furthest position equal to how far the picture is wider than the frame. The
        ' vertical bar below follows the same rule.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        'set initial position
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        'set initial position
        VScroll.Value = 0

        'print custom data
        CurrentY = 133
        CurrentX = 320
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(RstRslt1.Fields(8).Value & Space(32) & RstRslt1.Fields(7).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 172
        CurrentX = 790
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            ' Spreads the first ten characters of Fields(18) with three spaces between each, so
            ' they line up with the printed boxes. If the value is shorter, Mid returns empty
            ' strings for the missing positions.
            .DrawString(Mid(RstRslt1.Fields(18).Value, 1, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 2, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 3, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 4, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 5, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 6, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 7, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 8, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 9, 1) & "   " & Mid(RstRslt1.Fields(18).Value, 10, 1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 188
        CurrentX = 240
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(RstRslt1.Fields(3).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 204
        CurrentX = 240
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(Strings.Left(RstRslt1.Fields(19).Value, 72) & Space(23) & RstRslt1.Fields(6).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 233
        CurrentX = 450
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(RstRslt1.Fields(20).Value & Space(40) & RstRslt1.Fields(21).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 248
        CurrentX = 263

        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(Trim(RstRslt1.Fields(22).Value) & " " & Trim(RstRslt1.Fields(23).Value) & " " & Trim(RstRslt1.Fields(24).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 264
        CurrentX = 240
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(Trim(RstRslt1.Fields(4).Value) & Space(92) & RstRslt1.Fields(5).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With

        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 7)
        CurrentY = 410
        ' The detail rows start at y = 410 and move down 23.333 pixels each. Twelve rows therefore
        ' fill about 280 pixels, ending before the footer at 753.
        Do
            ' ErgCnt is also the line number printed in the first column, so numbering continues
            ' across pages.
            ErgCnt = ErgCnt + 1
            CurrentX = 93
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(ErgCnt, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 110
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(9).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 164
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(10).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 229
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(Mid(RstRslt1.Fields(11).Value, 1, 15), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 296
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(12).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 369
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(13).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 436
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(14).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 503
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(15).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With

            If Trim(RstRslt1.Fields(16).Value) <> "" Then
                CurrentX = 616
                With System.Drawing.Graphics.FromImage(Pict0.Image)
                    ' Reorders an eight-character value from its 1-4, 5-6 and 7-8 parts into
                    ' 7-8/5-6/1-4. For example, 12345678 becomes 78/56/1234. Blank values are
                    ' skipped entirely.
                    .DrawString(Mid(RstRslt1.Fields(16).Value, 7, 2) & "/" & Mid(RstRslt1.Fields(16).Value, 5, 2) & "/" & Mid(RstRslt1.Fields(16).Value, 1, 4), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    .Dispose()
                End With
            End If
            CurrentX = 699
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(RstRslt1.Fields(17).Value, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            ' Looks up the Ergaz row for Lrec and this row's Fields(28). Appending "" turns a Null
            ' field into an empty string before Replace runs.
            RstAp1.Open("Select * From Ergaz Where Ccode='" & Replace(Lrec, "'", "''") & "' And Ecode='" & Replace(RstRslt1.Fields(28).Value & "", "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstAp1.RecordCount > 0 Then
                ' Characters 7-10 and 4-5 of Ldates(0) are passed as numbers, and the result comes
                ' back in the shared Work field.
                GetApodoxes(RstAp1, Val(Mid(Ldates(0), 7, 4)), 0, Val(Mid(Ldates(0), 4, 2)), 0, RstAp1.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
                ' Work is held in hundredths. For example, 123456 is shown as "1,234.56". The
                ' amount is drawn only when a matching Ergaz row exists.
                Wstr = Format(Work / 100, "###,##0.00")
                CurrentX = 840
                With System.Drawing.Graphics.FromImage(Pict0.Image)
                    .DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                    .Dispose()
                End With
            End If
            RstAp1.Close()
            CurrentX = 919
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                .DrawString(Ldates(0), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentX = 1007
            With System.Drawing.Graphics.FromImage(Pict0.Image)
                ' The first two characters of Ldates(0) choose a five-character slice from
                ' Fields(1) and Fields(2). For example, "03" gives (3-1)*5+1, so characters 11-15
                ' are used.
                .DrawString(Mid(RstRslt1.Fields(1).Value, (Val(Mid(Ldates(0), 1, 2)) - 1) * 5 + 1, 5) & " " & Mid(RstRslt1.Fields(2).Value, (Val(Mid(Ldates(0), 1, 2)) - 1) * 5 + 1, 5), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                .Dispose()
            End With
            CurrentY = CurrentY + 23.333333333333332R
            ' Moving to the next row is what ends the loop at EOF. When the loop instead ends on a
            ' twelfth row, RstRslt1 is left on the first row of the next page.
            RstRslt1.MoveNext()
        Loop Until ErgCnt Mod 12 = 0 Or RstRslt1.EOF
        'close remaining form
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
        CurrentY = 753
        CurrentX = 180
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            ' The footer uses the values saved before the loop, so it shows the page's first row
            ' even though RstRslt1 has since moved on.
            .DrawString(Trim(fnom1) & Space(33) & fnom2, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
        CurrentY = 787
        CurrentX = 180
        With System.Drawing.Graphics.FromImage(Pict0.Image)
            .DrawString(Trim(fnom3), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        End With
    End Sub
End Class
