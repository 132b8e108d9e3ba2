' Handles the keys, mouse clicks and toolbar buttons of a print-preview form that draws a paged
' list of records onto the Pict picture box, which scrolls inside the Frm panel under the Oriz and
' Vert scroll bars. Each page has a row table PlstNo(page - 1, row) with up to 100 rows, holding a
' record index or -1 for title, rule and blank rows, and line moves step over the -1 rows. The
' marked row is kept in MarkLin (-1 for none). Moving it redraws the old row through PictOneLine
' with False and the new row with True, at x 23 and y row * PictChrHei + 37. PictTitles writes
' each page's header rows, PictPages draws pages as PrtIndex and PictPageNo advance, and menu
' choices are read back from PopSelected after LbPopUp closes.
Option Strict Off
Option Explicit On

Imports System.Drawing.Imaging
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for every key the form sees. Plain keys and Ctrl combinations each get their own
    ''' Select, and each handled key sets Handled so the key goes no further.
    ''' </summary>
    Private Sub Lbprint_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division turns the modifier bits into small numbers. Keys.Shift (&H10000) gives
        ' 1, Keys.Control (&H20000) gives 2 and Keys.Alt (&H40000) gives 4, and combinations add
        ' up. So 0 means no modifier and 2 means Ctrl alone.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim s As Short

        'ΠΑΛΗΟΤΕΡΑ SUBS ΤΩΝ ΚΟΥΜΠΙΩΝ ΤΗΣ ΦΟΡΜΑΣ

        If Not (TypeOf Me.ActiveControl Is Windows.Forms.PictureBox) And KeyCode <> System.Windows.Forms.Keys.Return Then Exit Sub
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return moves focus back and forth between the "from" and "to" page boxes
                    ' that the page-range print choice makes visible.
                    If Me.ActiveControl.Name = "ApoSel" Then
                        If EosSel.Visible = True Then EosSel.Focus()
                    Else
                        If ApoSel.Visible Then ApoSel.Focus()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Me.Close()
                Case System.Windows.Forms.Keys.PageUp 'σελ πάνω
                    eventArgs.Handled = True
                    ' PictPageNo is the number of the page shown, counting from 1, and PictTitles
                    ' adds one when each page is drawn. Going back two therefore lands on the
                    ' previous page once it is redrawn. For example, with page 3 shown, PictPageNo
                    ' becomes 1 and the row table at index 1, which is page 2, gives the first
                    ' record to start from.
                    If PictPageNo > 1 Then
                        PictPageNo -= 2
                        I = 0
                        ' Finds the first row on the target page that holds a record and starts
                        ' drawing from it. Title rows hold -1 and are passed over.
                        Do
                            If PlstNo(PictPageNo, I) > -1 Then
                                PrtIndex = PlstNo(PictPageNo, I)
                                Exit Do
                            End If
                            I += 1
                        Loop Until I > 99
                        PictPages()
                    End If
                Case System.Windows.Forms.Keys.PageDown 'σελ κάτω
                    eventArgs.Handled = True
                    ' The next page is drawn only while PrtIndex is at most PrtCount - 1, so
                    ' paging stops after the last record.
                    If PrtIndex <= PrtCount - 1 Then PictPages()
                Case System.Windows.Forms.Keys.End 'end
                    eventArgs.Handled = True
                    ' In WinForms the highest value a user can scroll to is Maximum - LargeChange
                    ' + 1. This puts the view at the right edge.
                    Oriz.Value = Oriz.Maximum - Oriz.LargeChange + 1
                Case System.Windows.Forms.Keys.Home 'home
                    eventArgs.Handled = True
                    Oriz.Value = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Saves the marked line so the mark can be put back when no record line lies
                    ' above it. With no line marked (a click in the top margin) there is none to move.
                    s = MarkLin
                    If MarkLin = -1 Then Exit Select
                    ' The old row is repainted unmarked only when it is above row 0.
                    If MarkLin <> -1 And MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    ' Walks upward to the nearest row that holds a record. If the top is passed
                    ' without finding one, the saved row s is put back, so the mark stays where it
                    ' was.
                    Do
                        MarkLin -= 1
                        If MarkLin < 0 Then
                            MarkLin = s
                            Exit Do
                        End If
                    Loop Until PlstNo(PictPageNo - 1, MarkLin) <> -1
                    ' Converts the row to a y position on the picture. For example, with
                    ' PictChrHei 16, row 3 starts at 3 * 16 + 37 = 85.
                    CurrentY = MarkLin * PictChrHei + 37
                    ' Once scrolled, Pict.Top is negative and its absolute value is the first
                    ' visible y. The view steps up by SmallChange, never below 0, until the marked
                    ' row's top is in view. This needs each change of Vert to move Pict.
                    Do While CurrentY < Math.Abs(Pict.Top)
                        If Vert.Value - Vert.SmallChange > 0 Then
                            Vert.Value = Vert.Value - Vert.SmallChange
                        Else
                            Vert.Value = 0
                        End If
                    Loop
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    s = MarkLin
                    If MarkLin <> -1 And MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    ' Walks downward to the next record row. If it runs past the last drawn row
                    ' (PictLin - 1), it walks back up to the last row that holds a record.
                    Do
                        MarkLin += 1
                        If MarkLin > PictLin - 1 Then
                            Do
                                MarkLin -= 1
                            Loop Until PlstNo(PictPageNo - 1, MarkLin) <> -1
                            Exit Do
                        End If
                    Loop Until PlstNo(PictPageNo - 1, MarkLin) <> -1
                    CurrentY = MarkLin * PictChrHei + 37
                    ' Scrolls down until the bottom of the marked row, y + PictChrHei, fits inside
                    ' the visible height of Frm. The scroll value is capped at 1 + Maximum -
                    ' LargeChange, the highest reachable position.
                    Do While CurrentY + PictChrHei > Math.Abs(Pict.Top) + Frm.Height
                        If Vert.Value + Vert.SmallChange <= 1 + Vert.Maximum - Vert.LargeChange Then
                            Vert.Value = Vert.Value + Vert.SmallChange
                        Else
                            Vert.Value = 1 + Vert.Maximum - Vert.LargeChange
                        End If
                    Loop
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                    eventArgs.Handled = True
                Case System.Windows.Forms.Keys.Left
                    eventArgs.Handled = True
                    ' Steps the view left by SmallChange and stops at 0.
                    If Oriz.Value > Oriz.SmallChange Then
                        Oriz.Value -= Oriz.SmallChange
                    Else
                        Oriz.Value = 0
                    End If
                Case System.Windows.Forms.Keys.Right
                    eventArgs.Handled = True
                    ' Steps the view right by SmallChange and stops at the rightmost reachable
                    ' value.
                    If Not Oriz.Value + Oriz.SmallChange > Oriz.Maximum - Oriz.LargeChange + 1 Then
                        Oriz.Value = Oriz.Value + Oriz.SmallChange
                    Else
                        Oriz.Value = Oriz.Maximum - Oriz.LargeChange + 1
                    End If
                Case System.Windows.Forms.Keys.Add '+
                    eventArgs.Handled = True
                    ZoomPlus()
                Case System.Windows.Forms.Keys.Subtract '-
                    eventArgs.Handled = True
                    ZoomMinus()
                Case System.Windows.Forms.Keys.F10 'F10 = Άμεση εκτύπωση όλης της λίστας
                    eventArgs.Handled = True
                    ' PrtSel 1 is the "all pages" choice, the same as the first item of the
                    ' toolbar print menu, so F10 prints the whole list without asking.
                    PrtSel = 1
                    PrtPages()
            End Select
        End If
        If Shift = 2 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.PageUp 'ctrl-page_up
                    eventArgs.Handled = True
                    ' PictPageNo is reset to 0 because PictTitles adds one when it draws, so page
                    ' 1 is drawn starting from record 0.
                    PictPageNo = 0
                    PrtIndex = 0
                    PictPages()
                Case System.Windows.Forms.Keys.PageDown 'ctrl-page_down
                    eventArgs.Handled = True
                    ' Draws pages one after another until PrtIndex reaches the last record. Every
                    ' page in between is drawn, and the last one stays on screen.
                    If PrtIndex <= PrtCount - 1 Then
                        Do
                            PictPages()
                        Loop Until PrtIndex >= PrtCount - 1
                    End If
                Case System.Windows.Forms.Keys.Up 'up ctrl
                    eventArgs.Handled = True
                    ' Ctrl+Up scrolls the view one step first and then moves the mark so that it
                    ' stays inside the visible area.
                    If Vert.Value > Vert.SmallChange Then
                        Vert.Value = Vert.Value - Vert.SmallChange
                    Else
                        Vert.Value = 0
                    End If
                    If MarkLin = -1 Then Exit Select
                    If MarkLin <> -1 And MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    If PlstNo(PictPageNo - 1, MarkLin) > -1 Then
                        CurrentY = MarkLin * PictChrHei + 37
                        ' Row positions are in unzoomed units. Each zoom level scales them by
                        ' 1.25, so level 2 multiplies by 1.5625. If the marked row's bottom now
                        ' falls below the visible area, the mark moves up one row at a time until
                        ' it fits.
                        If (CurrentY + PictChrHei) * 1.25 ^ ZoomNo > Frm.Height + Math.Abs(Pict.Top) Then
                            Do
                                CurrentY -= PictChrHei
                                MarkLin -= 1
                            Loop Until (CurrentY + PictChrHei) * 1.25 ^ ZoomNo < Frm.Height + Math.Abs(Pict.Top)
                        End If
                        ' If the row reached is a title or blank row, the mark keeps moving up to
                        ' a record row, stopping at row 0.
                        If PlstNo(PictPageNo - 1, MarkLin) = -1 And MarkLin > 0 Then
                            Do
                                CurrentY -= PictChrHei
                                MarkLin -= 1
                            Loop Until PlstNo(PictPageNo - 1, MarkLin) <> -1 Or MarkLin = 0
                        End If
                    End If
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                Case System.Windows.Forms.Keys.Down 'down ctrl
                    eventArgs.Handled = True
                    ' Ctrl+Down scrolls one step down, capped at the highest reachable value, and
                    ' then pulls the mark down into view.
                    If Vert.Value + Vert.SmallChange <= 1 + Vert.Maximum - Vert.LargeChange Then
                        Vert.Value = Vert.Value + Vert.SmallChange
                    Else
                        Vert.Value = 1 + Vert.Maximum - Vert.LargeChange
                    End If
                    If MarkLin = -1 Then Exit Select
                    If MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        If PlstNo(PictPageNo - 1, MarkLin) <> -1 Then PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    If PlstNo(PictPageNo - 1, MarkLin) <> -1 Then
                        CurrentY = MarkLin * PictChrHei + 37
                        ' Moves the mark down until its scaled top is no longer above the first
                        ' visible y, which is the absolute value of Pict.Top.
                        Do While CurrentY * 1.25 ^ ZoomNo < Math.Abs(Pict.Top)
                            CurrentY += PictChrHei
                            MarkLin += 1
                        Loop
                        CurrentY = MarkLin * PictChrHei + 37
                        ' Skips title and blank rows below the row reached, but only while the row
                        ' is before the last drawn row.
                        If PlstNo(PictPageNo - 1, MarkLin) = -1 And MarkLin < PictLin - 1 Then
                            Do
                                CurrentY += PictChrHei
                                MarkLin += 1
                            Loop Until PlstNo(PictPageNo - 1, MarkLin) <> -1
                        End If
                    End If
                    If PlstNo(PictPageNo - 1, MarkLin) <> -1 Then PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                Case System.Windows.Forms.Keys.End 'ctrl-end
                    eventArgs.Handled = True
                    ' Scrolls to the bottom. The search below then starts at row 99, the last row
                    ' a page can hold, and walks up to the last record row.
                    Vert.Value = Vert.Maximum - Vert.LargeChange + 1
                    If MarkLin <> -1 And MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    MarkLin = 99
                    Do
                        If PlstNo(PictPageNo - 1, MarkLin) <> -1 Then Exit Do
                        MarkLin -= 1
                    Loop Until MarkLin < 0
                    CurrentY = MarkLin * PictChrHei + 37
                    ' The mark is painted only when its row lies below the header height
                    ' PictTitHei, so header rows are never shown as marked.
                    If CurrentY > PictTitHei Then PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                Case System.Windows.Forms.Keys.Home 'ctrl-home
                    eventArgs.Handled = True
                    Vert.Value = 0
                    If MarkLin <> -1 And MarkLin > 0 Then
                        CurrentX = 23
                        CurrentY = MarkLin * PictChrHei + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                    End If
                    ' Scrolls to the top and walks down from row 0 to the first row that holds a
                    ' record.
                    MarkLin = 0
                    Do
                        If PlstNo(PictPageNo - 1, MarkLin) <> -1 Then Exit Do
                        MarkLin += 1
                    Loop Until MarkLin > 99
                    CurrentY = MarkLin * PictChrHei + 37
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    Pict.Refresh()
                Case System.Windows.Forms.Keys.P 'ctrl-P
                    eventArgs.Handled = True
                    PrtSel = 1
                    PrtPages()
                Case System.Windows.Forms.Keys.Left
                Case System.Windows.Forms.Keys.Right
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Draws the page header onto Pict.Image. With DoAll True it draws the full header: icon, code
    ''' and name, date, page number and field titles. With DoAll False it draws only the field
    ''' titles. Each header row takes one row of PlstNo and stores -1 there, so line navigation
    ''' never stops on it. The marked row is cleared because a new page is being started.
    ''' </summary>
    Private Sub PictTitles(ByVal DoAll As Boolean)
        'Εδώ κάνει το draw τους τίτλους της Profoma
        'Αν DoAll =False κάνει μόνο τους τίτλους των πεδίων
        Dim G As Drawing.Graphics = Drawing.Graphics.FromImage(Pict.Image)
        Brush = New Drawing.SolidBrush(Color.Black)
        MarkLin = -1
        Pict.ForeColor = ColorTranslator.FromOle(Param.Colors(4))
        If DoAll = True Then 'Τίτλοι της Φόρμας
            ' 23 is the left margin used for every row of the page. 37 is the top edge of the
            ' first row.
            CurrentX = 23 * 1 ' Αφήνει ένα μικρό margin
            CurrentY = 37
            Pict.BackColor = ColorTranslator.FromOle(Param.Colors(11)) ' Το Πίσω χρώμα της σελίδας
            ' The icon is drawn only when PrtIcon is not empty. Drawing moves CurrentY down by the
            ' icon's height, so the text starts below it.
            If PrtIcon <> "" Then 'Αν έχει Πρόβλημα το Icon να μην προσπαθήσει να το βάλει
                G.DrawImageUnscaledAndClipped(Ipict.Image, New Rectangle(CurrentX, CurrentY, Ipict.Width, Ipict.Height))
                Pict.CreateGraphics()
                CurrentY += Ipict.Height
            End If
            ' The page counter goes up here, before anything writes to PlstNo. PictPageNo - 1 is
            ' then the row table of the page now being drawn.
            PictPageNo += 1
            If PrtCode <> "" Or PrtEpon <> "" Then G.DrawString(PrtCode + " " + PrtEpon, PictFont(1), Brush, CurrentX, CurrentY)

            If PrtDate Then
                ' Centers the date between the two 23-pixel margins, which is why 46 is taken off.
                ' For example, with width 762, a 10-character date and PictChrWid 8, x is (716 -
                ' 80) / 2 = 318.
                CurrentX = ((Pict.Width - 46) - Len(Format(Sdate, "dd/MM/yyyy")) * PictChrWid) / 2
                G.DrawString(Format(Sdate, "dd/MM/yyyy"), PictFont(1), Brush, CurrentX, CurrentY)
            End If
            If PrtPage = True Then
                ' Right-aligns the page label. The 9 covers the "Σελίδα:" prefix plus spare width.
                ' For example, page 12 with width 762 and PictChrWid 8 gives x = 762 - 23 - 11 * 8
                ' = 651. At zoom level 2 the label is pushed 8 pixels further left.
                CurrentX = Pict.Width - 23 - (Len(CStr(PictPageNo)) + 9) * PictChrWid
                If ZoomNo = 2 Then CurrentX -= 8
                G.DrawString("Σελίδα:" & CStr(PictPageNo), PictFont(1), Brush, CurrentX, CurrentY)
            End If
            FindLineHei()
            ' When the header line carried a code, a date or a page number, the line moves down
            ' one row, and that row is counted in PictLin and marked -1 in PlstNo.
            If PrtCode <> "" Or PrtDate = True Or PrtPage = True Then
                CurrentX = 23
                CurrentY += PictChrHei
                PictLin += 1
                PlstNo(PictPageNo - 1, PictLin - 1) = -1
            End If
        End If
        Dim ln As Boolean = False
        ' Title 0 is centered. The other titles start at the margin, shifted by PictChSize when
        ' PrtBoxes is set. Blank titles take no row.
        For I = 0 To PrtTit - 1
            If Len(Trim(WinTitles.Tit(I))) <> 0 Then
                ln = True
                If I = 0 Then
                    CurrentX = ((Pict.Width - 46) - PictChrWid * Len(Trim(WinTitles.Tit(0)))) / 2
                    G.DrawString(WinTitles.Tit(0), PictFont(1), Brush, CurrentX, CurrentY)
                    CurrentX = 23
                    CurrentY += PictChrHei
                Else
                    CurrentX = 23
                    If PrtBoxes = True Then CurrentX += PictChSize
                    G.DrawString(WinTitles.Tit(I), PictFont(1), Brush, CurrentX, CurrentY)
                    CurrentX = 23
                    CurrentY += PictChrHei
                End If
                PictLin += 1
                PlstNo(PictPageNo - 1, PictLin - 1) = -1
                ' A rule line and one more -1 row follow the first title and the last title slot.
                If I = 0 Or I = PrtTit - 1 Then
                    G.DrawLine(Pens.Black, 23, CurrentY, Pict.Width - 23, CurrentY)
                    CurrentX = 23
                    CurrentY += PictChrHei
                    PictLin += 1
                    PlstNo(PictPageNo - 1, PictLin - 1) = -1
                End If
            End If
        Next I
        ' If the last title slot is blank but some title was printed, the closing rule line is
        ' drawn here instead.
        If Len(Trim(WinTitles.Tit(PrtTit - 1))) = 0 And ln Then
            G.DrawLine(Pens.Black, 23, CurrentY, Pict.Width - 23, CurrentY)
            CurrentX = 23
            CurrentY += PictChrHei
            PictLin += 1
            PlstNo(PictPageNo - 1, PictLin - 1) = -1
        End If
        Pict.Font = VB6.FontChangeBold(Pict.Font, False)
        ' PictTitHei is set only after a full header. Ctrl+End uses it to avoid marking rows
        ' inside the header.
        If DoAll = True Then PictTitHei = CurrentY
        Brush.Dispose()
        G.Dispose()
    End Sub
    ''' <summary>
    ''' Runs only when PrtPageLines is 0. It draws two spaces at the current position to measure the
    ''' line height into Picthei, then puts CurrentY back so the caller's position does not change.
    ''' </summary>
    Private Sub FindLineHei()
        Brush = New Drawing.SolidBrush(Color.Black)
        If PrtPageLines = 0 Then
            Picthei = CurrentY
            Dim tempY As Integer = CurrentY
            Dim G As Drawing.Graphics = Drawing.Graphics.FromImage(Pict.Image)
            G.DrawString(" ", PictFont(0), Brush, CurrentX, CurrentY)
            Picthei = CurrentY - Picthei
            Picthei = CurrentY
            G.DrawString(" ", PictFont(0), Brush, CurrentX, CurrentY)
            Picthei = CurrentY - Picthei
            CurrentY = tempY
            G.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Sets the scroll ranges from how much Pict is larger than the visible Frm. Each Value is set
    ''' to 0 before Maximum is lowered, so Value never lies outside the new range.
    ''' </summary>
    Private Sub FixScrollBars()
        '==============================================================================
        'SCROLLBARS SUBS
        'Κάνει fix το ύψος των scollbars
        '==============================================================================
        Oriz.Minimum = 0
        Oriz.Value = 0
        Oriz.Maximum = 0

        ' Adding LargeChange makes the highest reachable value, Maximum - LargeChange + 1, one
        ' more than the overflow. For example, width 762, Frm width 600 and LargeChange 50 give
        ' Maximum 212 and a reachable limit of 163. If Pict fits, Maximum stays 0.
        If Pict.Width - Frm.Width + Oriz.LargeChange > 0 Then Oriz.Maximum = Pict.Width - Frm.Width + Oriz.LargeChange
        Oriz.LargeChange = 50
        Oriz.SmallChange = 20

        Vert.Minimum = 0
        Vert.Value = 0
        Vert.Maximum = 0

        ' The vertical range is built the same way from the height overflow. It uses
        ' Oriz.LargeChange in the sum.
        If Pict.Height - Frm.Height + Oriz.LargeChange > 0 Then Vert.Maximum = Pict.Height - Frm.Height + Oriz.LargeChange
        Vert.LargeChange = 50
        Vert.SmallChange = 20
    End Sub

    ''' <summary>
    ''' Lays out the toolbar, the Frm viewing panel and both scroll bars to fit the client area,
    ''' then rebuilds the scroll ranges.
    ''' </summary>
    Private Sub Lbprint_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        ' Nothing is laid out while the client area has no size, as when the form is minimized.
        If Me.ClientRectangle.Height = 0 Or Me.ClientRectangle.Width = 0 Then
            Exit Sub
        End If
        ' Ρυθμίζει το ύψος της φόρμας
        Frm.Top = Tools.Height + 2
        Frm.Left = 0
        ' Frm fills the space between the toolbar and the horizontal scroll bar, leaving a 3-pixel
        ' gap. Its height is set to 0 when that space is gone.
        If Me.ClientRectangle.Height - Tools.Height - Oriz.Height > 0 Then
            Frm.Height = Me.ClientRectangle.Height - Tools.Height - Oriz.Height - 3
        Else
            Frm.Height = 0
        End If
        Frm.Width = Me.ClientRectangle.Width - Vert.Width - 1
        Frm.Refresh()

        Pict.Left = 0
        Pict.Top = 0
        ' A picture still at 10 pixels on a side gets a page size. Prtlen of at most 132 gives a
        ' tall 762 x 1090 page, and anything larger gives a wide 1090 x 762 page.
        If Pict.Width = 10 Or Pict.Height = 10 Then
            If Prtlen <= 132 Then
                Pict.Height = 1090
                Pict.Width = 762
            Else
                Pict.Height = 762
                Pict.Width = 1090
            End If
        End If

        Oriz.Left = Frm.Left
        Oriz.Top = Me.ClientRectangle.Height - Oriz.Height
        Oriz.Width = Me.ClientRectangle.Width - Vert.Width

        Vert.Top = Frm.Top
        Vert.Left = Me.ClientRectangle.Width - Vert.Width + 1
        Vert.Height = Frm.Height
        FixScrollBars()
    End Sub


    ''' <summary>
    ''' A left double-click marks the record row under the pointer, much like MouseUp, and then
    ''' calls GoRecord.
    ''' </summary>
    Private Sub Pict_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Pict.MouseDoubleClick
        Dim LastI, LastMarkLin As Short
        Dim curstyle(1) As Byte
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The old mark is repainted unmarked and saved in LastMarkLin. LastMarkLin stays 0
            ' when nothing was marked, so a miss then puts the mark on row 0.
            If MarkLin <> -1 Then
                CurrentX = 23
                CurrentY = (MarkLin * PictChrHei) + 37
                PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                LastMarkLin = MarkLin
                MarkLin = -1
            End If

            ' A click in the top margin leaves no row marked and returns before GoRecord is
            ' called.
            If e.Y <= 37 Then Exit Sub
            ' Turns the click's y into a row number. Adding 0.49 before CShort rounds and
            ' subtracting 1 makes each row cover its own band. For example, with PictChrHei 16, y
            ' = 90 gives 53 / 16 + 0.49 = 3.80, which rounds to 4, so row 3. Row 3 spans 85 to
            ' 101.
            LastI = CShort((0.49 + (e.Y - 37) / PictChrHei)) - 1
            ' Only rows up to 99 exist in PlstNo. A click on a title row or beyond row 99 puts
            ' back the previous mark.
            If LastI <= 99 Then
                If PlstNo(PictPageNo - 1, LastI) > -1 Then
                    MarkLin = LastI
                    CurrentX = 23
                    CurrentY = (LastI * PictChrHei) + 37
                    PictOneLine(PlstNo(PictPageNo - 1, LastI), True)
                Else
                    MarkLin = LastMarkLin
                    CurrentX = 23
                    CurrentY = (MarkLin * PictChrHei) + 37
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                End If
            Else
                MarkLin = LastMarkLin
                CurrentX = 23
                CurrentY = (MarkLin * PictChrHei) + 37
                PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
            End If
            Pict.Refresh()
        End If
        GoRecord()
    End Sub
    Private Sub Pict_MouseUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Pict.MouseUp
        ' MouseButtons.Left is &H100000 and Right is &H200000, so the division gives 1 for the
        ' left button and 2 for the right.
        Dim Button As Short = eventArgs.Button \ &H100000
        Dim Shift As Short = Control.ModifierKeys \ &H10000
        Dim X As Single = eventArgs.X
        Dim Y As Single = eventArgs.Y

        Dim LastI As Short
        Dim curstyle(1) As Byte
        Dim LastMarkLin As Short

        If Button = 1 Then
            If MarkLin <> -1 Then
                CurrentX = 23
                CurrentY = (MarkLin * PictChrHei) + 37
                PictOneLine(PlstNo(PictPageNo - 1, MarkLin), False)
                LastMarkLin = MarkLin
                MarkLin = -1
            End If

            ' A left click moves the mark the same way a double-click does. When PrtBoxes is set,
            ' every line is then redrawn through PictAllLines.
            If Y > 37 Then
                LastI = CShort(0.49 + (Y - 37) / PictChrHei) - 1
                If LastI <= 99 Then
                    If PlstNo(PictPageNo - 1, LastI) > -1 Then
                        MarkLin = LastI
                        CurrentX = 23
                        CurrentY = (LastI * PictChrHei) + 37
                        PictOneLine(PlstNo(PictPageNo - 1, LastI), True)
                    Else
                        MarkLin = LastMarkLin
                        CurrentX = 23
                        CurrentY = (MarkLin * PictChrHei) + 37
                        PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                    End If
                Else
                    MarkLin = LastMarkLin
                    CurrentX = 23
                    CurrentY = (MarkLin * PictChrHei) + 37
                    PictOneLine(PlstNo(PictPageNo - 1, MarkLin), True)
                End If
                If PrtBoxes = True Then PictAllLines()
                Pict.Refresh()
            End If
        End If
        If Button = 2 Then
            ' The right-click menu has Print as an extra first item. The export choices are
            ' therefore brought down by one so that they use the numbering of the toolbar export
            ' menu: Asc 1, Import 2, Word 3, Excel 4, E-mail 5, Pdf 6.
            PopStr = "Εκτύπωση|Αρχείο Asc|Αρχείο Import|Word Doc|Excel Sheet|E-Mail|Αρχείο Pdf|Γέφυρες Αρχείων|Εξοδος|"
            LbPopUp.ShowDialog()

            Select Case PopSelected
                Case 1 'Εκτύπωση
                    PrtPages()
                Case 2, 3  'Αρχείο Asc και ΑρχείοImport
                    PopSelected -= 1
                    ExportToFile()
                Case 4 'Word Doc
                    PopSelected -= 1
                    ExportToWord()
                Case 5 'Excel Sheet
                    PopSelected -= 1
                    ExportToExcel()
                Case 6 'E-Mail
                    ' The E-mail choice is saved before the second menu overwrites PopSelected.
                    ' PopSelected is then set to 5, the toolbar's e-mail number, before the chosen
                    ' sender runs. Choosing the last item or closing the menu (0) stops here.
                    curstyle(0) = CByte(PopSelected)
                    PopStr = "SmtpMail|OutLook|Έξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected = 3 Or PopSelected = 0 Then
                        Exit Sub
                    Else
                        curstyle(1) = CByte(PopSelected)
                    End If
                    PopSelected = CShort(curstyle(0) - 1)

                    If curstyle(1) = 1 Then 'Κανονικό Email
                        ExportToEmailSmtp()
                    Else 'Με το Outlook
                        ExportToEmailOutLook()
                    End If
                Case 7 'PDF
                    PopSelected -= 1
                    ExportToPdf(True)
                Case 8 'Link
                    GoRecord()
                Case 0, 9  'Τέλος
                    Exit Sub
            End Select
            ' After printing or exporting, PrtIndex is taken from the last row slot of the current
            ' page and focus goes back to the picture. The link choice (8) skips this step.
            If PopSelected < 7 Then
                PrtIndex = PlstNo(PictPageNo - 1, PictLin - 1)
                Pict.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' All ten toolbar buttons share this handler. The action comes from the button's position on
    ''' its strip, counting from 1, so reordering the buttons changes what each one does.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        Select Case Button.Owner.Items.IndexOf(Button) + 1
            Case 1 'Print
                PopStr = "Ολες|Τρέχουσα|Επιλογή Σελίδων|Έξοδος|"
                LbPopUp.ShowDialog()
                ' PrtSel keeps the menu position: 1 prints all pages, 2 prints the current page,
                ' and 3 shows the from and to boxes with defaults 1 and 999 for a page range. 0
                ' (menu closed) and 4 do nothing.
                PrtSel = PopSelected

                If PopSelected = 0 Or PopSelected = 4 Then
                    Exit Sub
                Else
                    Select Case PrtSel

                        Case 1, 2
                            PrtPages()
                        Case 3
                            TxtLbl.Visible = True
                            ApoSel.Visible = True
                            ApoSel.Text = "1"
                            EosSel.Visible = True
                            EosSel.Text = "999"
                            ApoSel.Focus()

                    End Select
                End If
            Case 2 'first page
                PictPageNo = 0
                PrtIndex = 0
                PictPages()
            Case 3 'previous page
                ' Same previous-page step as PageUp: go back two, start from the first record row
                ' of the earlier page, and redraw.
                If PictPageNo > 1 Then
                    PictPageNo -= 2
                    I = 0
                    Do
                        If PlstNo(PictPageNo, I) > -1 Then
                            PrtIndex = PlstNo(PictPageNo, I)
                            Exit Do
                        End If
                        I += 1
                    Loop Until I > 99
                    PictPages()
                End If
            Case 4 'next page
                If PrtIndex <= PrtCount - 1 Then PictPages()
            Case 5 'last page
                If PrtIndex <= PrtCount - 1 Then
                    Do
                        PictPages()
                    Loop Until PrtIndex >= PrtCount - 1
                End If
            Case 6 'export
                PopStr = "Αρχείο Asc|Αρχείο Import|Word Doc|Excel Sheet|E-Mail|Αρχείο Pdf|Εξοδος|"
                LbPopUp.ShowDialog()

                ' 7 is the exit item and 0 means the menu was closed. The numbers 1 to 6 reach the
                ' exporters unchanged. Asc and Import both go to ExportToFile, which receives them
                ' through PopSelected.
                If PopSelected = 7 Or PopSelected = 0 Then
                    Exit Sub
                End If
                Select Case PopSelected
                    'arxeio ASCI
                    Case 1, 2
                        ExportToFile()
                    'WORD DOC
                    Case 3
                        ExportToWord()
                    'EXCEL SHEET
                    Case 4
                        ExportToExcel()
                    'E-MAIL
                    Case 5
                        PopStr = "SmtpMail|OutLook|Εξοδος|"
                        LbPopUp.ShowDialog()
                        If PopSelected = 3 Or PopSelected = 0 Then
                            Exit Sub
                        ElseIf PopSelected = 1 Then
                            ExportToEmailSmtp()
                        Else
                            ExportToEmailOutLook()
                        End If
                    'Pdf
                    Case 6
                        ExportToPdf(True)
                End Select
                'Ψάχνει το PrtIndex
                I = 99
                ' Rescans the current page from row 99 upward, so PrtIndex is set to the last
                ' record shown on it.
                Do
                    If PlstNo(PictPageNo - 1, I) > -1 Then
                        PrtIndex = PlstNo(PictPageNo - 1, I)
                        Exit Do
                    End If
                    I -= 1
                Loop Until I < 0
                Pict.Focus()
            Case 7 'zoom in
                ZoomPlus()
            Case 8 'zoom out
                ZoomMinus()
            Case 9 'link
                GoRecord()
            Case 10 'exit
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Zoom goes from level 0 to level 2, and each step goes through FixZoom. Picthei is stored in
    ''' OldHei when leaving level 0.
    ''' </summary>
    Private Sub ZoomPlus()
        If ZoomNo = 2 Then Exit Sub
        If ZoomNo = 0 Then OldHei = Picthei
        ZoomNo += 1
        FixZoom(True)
    End Sub
    Private Sub ZoomMinus()
        If ZoomNo = 0 Then Exit Sub
        ZoomNo -= 1
        FixZoom(True)
    End Sub
End Class
