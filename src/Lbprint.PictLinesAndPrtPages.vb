' Lays out, draws and prints pages of text lines held in PrtLines, both on the Pict picture box
' and on a printer. The last characters of each stored line carry markers: a digit picking the
' WinTitles field layout, a page-flow character ("^", "#", "@", "*") and a "%" or a two-digit
' count. FixZoom sizes the picture and its fonts and clears the PlstNo page-to-line table, and
' PictOneLine and PictAllLines then draw rows and the grid with the shared CurrentX/CurrentY
' cursor. PrtPages sets up the printer, picks the starting line in PrtIndex from PlstNo and the
' print mode PrtSel, then runs Print, which calls PrintPage once per page until HasMorePages is
' false.
Option Strict Off
Option Explicit On

Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sizes the picture for zoom step ZoomNo (each step ×1.25), clamps the form to the main client
    ''' area, resets the page counters and rebuilds the screen fonts and row height. Calls PictPages
    ''' only when RunSub is true, so a caller can resize without redrawing.
    ''' </summary>
    Private Sub FixZoom(ByVal RunSub As Boolean)
        If Prtlen <= 132 Then 'Αν αυτό το παράθυρο θέλει πορτραίτο
            ' Worked case: ZoomNo 0 gives 1090 high by 762 wide (2287/3 = 762.33); ZoomNo 1 gives
            ' 1362 by 953. Lines wider than 132 characters swap the two sides into landscape.
            Pict.Height = CInt(1090 * (5 / 4) ^ ZoomNo)
            Pict.Width = CInt(2287 / 3 * (5 / 4) ^ ZoomNo)
        Else
            Pict.Height = CInt(2287 / 3 * (5 / 4) ^ ZoomNo)
            Pict.Width = CInt(1090 * (5 / 4) ^ ZoomNo)
        End If

        ' The maximum is the overflow plus LargeChange, so the highest value a scrollbar can reach
        ' (Maximum − LargeChange + 1) still exposes the whole overflow.
        Oriz.Maximum = Pict.Width - Frm.Width + Oriz.LargeChange
        Vert.Maximum = Pict.Height - Frm.Height + Vert.LargeChange
        ' Only the vertical maximum is floored at 0 here.
        If Vert.Maximum < 0 Then Vert.Maximum = 0

        Me.Width = Pict.Width + Vert.Width + 10
        Me.Height = Pict.Height + Oriz.Height + 10

        ' The 20-unit reduction keeps the form inside the main window's client area.
        If Me.Width >= MainClWid Then Me.Width = MainClWid - 20
        If Me.Height >= MainClHei Then Me.Height = MainClHei - 20

        Pict.Left = 0
        Pict.Top = 0
        PictPageNo = 0
        PrtIndex = 0

        ' Fills all 10000 × 100 slots with −1, meaning "no line recorded"; PrtPages takes the
        ' first slot above −1 in a page row as that page's first line index.
        For Pg As Short = 0 To 9999
            For Ix As Short = 0 To 99
                PlstNo(Pg, Ix) = -1
            Next
        Next

        'Set ALL Font Sizes
        If PrtFontSize <> 0 And ZoomNo = 0 Then 'Αν έχει βάλει το Πόσα-15 [F9] [ ]
            PictFont(0) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Regular, Pict.Font.Unit)
            PictFont(1) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Bold, Pict.Font.Unit)
            PictFont(2) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Italic, Pict.Font.Unit)
            PictFont(3) = New Font(Pict.Font.Name, PrtFontSize, FontStyle.Underline, Pict.Font.Unit)
        Else
            ' Size follows picture width: with width 762 and Prtlen 80, (716·15)/130 = 82.6 → 82,
            ' then 10·82/80 = 10.25 → 10, then 10/1.5 ≈ 6.67.
            PictFont(0) = New Font(Pict.Font.Name, (Int(10 * Int(((Pict.Width - 46) * 15) / 130) / Prtlen) / 1.5), FontStyle.Regular, Pict.Font.Unit)
            PictFont(1) = New Font(Pict.Font.Name, (Int(10 * Int(((Pict.Width - 46) * 15) / 130) / Prtlen) / 1.5), FontStyle.Bold, Pict.Font.Unit)
            PictFont(2) = New Font(Pict.Font.Name, (Int(10 * Int(((Pict.Width - 46) * 15) / 130) / Prtlen) / 1.5), FontStyle.Italic, Pict.Font.Unit)
            PictFont(3) = New Font(Pict.Font.Name, (Int(10 * Int(((Pict.Width - 46) * 15) / 130) / Prtlen) / 1.5), FontStyle.Underline, Pict.Font.Unit)
        End If
        ' Column step is 1.3 × the point size, e.g. 6.67 points gives about 8.67 per character.
        PictChrWid = PictFont(0).SizeInPoints * 130 / 100
        If PrtPageLines <> 0 Then
            ' With a fixed number of lines per page the row height divides the picture height less
            ' 74 margin units, e.g. (1090 − 74)/60 = 16.9 → 16.
            PictChrHei = Int((Pict.Height - 74) / PrtPageLines)
        Else
            PictChrHei = PictFont(0).Height + 5
        End If

        ' When the Picthei/OldHei ratio exceeds the zoom factor, both sides are scaled by ratio ÷
        ' factor, e.g. ZoomNo 0 and ratio 1.2 turn width 762 into about 914.
        If Picthei / OldHei > (5 / 4) ^ ZoomNo Then
            Pict.Width = Pict.Width * (Picthei / OldHei) / ((5 / 4) ^ ZoomNo)
            Pict.Height = Pict.Height * (Picthei / OldHei) / ((5 / 4) ^ ZoomNo)
        End If

        ' Recomputed because the picture may have been enlarged just above.
        Oriz.Maximum = Pict.Width - Frm.Width + Oriz.LargeChange
        Vert.Maximum = Pict.Height - Frm.Height + Vert.LargeChange
        ' The page is drawn up to Pict.Width and Pict.Height (page number, rules, bottom margin),
        ' so its picture takes the zoomed size too.
        Pict.Image = New Bitmap(Pict.Image, Pict.Size)

        If RunSub Then PictPages()
    End Sub

    ''' <summary>
    ''' Draws line Ln of PrtLines at CurrentY, with a background band, its WinTitles fields and an
    ''' optional rule below, then moves CurrentY down. Bar true draws it with the fixed highlight
    ''' colours instead of the alternating row colours.
    ''' </summary>
    Private Sub PictOneLine(ByVal Ln As Integer, ByVal Bar As Boolean)
        Dim Pen As Pen, C As Short
        Dim G As Graphics = Graphics.FromImage(Pict.Image)

        ' A line whose first Prtlen characters are blank and whose marker (fourth character from
        ' the end) is "^" skips text drawing and only gets the rule further down.
        If Trim(Strings.Left(PrtLines(Ln), Prtlen)) <> "" Or Mid(PrtLines(Ln), Len(PrtLines(Ln)) - 3, 1) <> "^" Then
            'This part is THE BAR (ΓΑΛΑΖΙΟ)
            If Bar = False Then
                ' Only the first line drawn after FirstLine is set gets this treatment: it records
                ' MarkLin, scrolls to the top and clears the flag.
                If FirstLine Then
                    Brush = New SolidBrush(ColorTranslator.FromOle(QBColor(14)))
                    Pen = New Pen(ColorTranslator.FromOle(QBColor(14)))
                    MarkLin = PictLin - 1
                    Vert.Value = 0
                    FirstLine = False
                    G.FillRectangle(Brush, 23, CurrentY, Pict.Width - 46, PictChrHei)
                Else
                    ' Even and odd line indexes alternate between background colours 12 and 13;
                    ' the band spans the width with 23 units of margin on each side.
                    If Ln Mod 2 = 0 Then
                        Brush = New SolidBrush(ColorTranslator.FromOle(Param.Colors(12)))
                        Pen = New Pen(ColorTranslator.FromOle(Param.Colors(12)))
                    Else
                        Brush = New SolidBrush(ColorTranslator.FromOle(Param.Colors(13)))
                        Pen = New Pen(ColorTranslator.FromOle(Param.Colors(13)))
                    End If
                    G.FillRectangle(Brush, 23, CurrentY, Pict.Width - 46, PictChrHei)
                End If
            Else
                Brush = New SolidBrush(ColorTranslator.FromOle(QBColor(14)))
                Pen = New Pen(ColorTranslator.FromOle(QBColor(14)))
                G.FillRectangle(Brush, 23, CurrentY, Pict.Width - 46, PictChrHei)
            End If
            ' Rule along the top edge of the row band.
            G.DrawLine(Pen, 23, CurrentY, Pict.Width - 23, CurrentY)
            Pen.Dispose()
            Brush.Dispose()
            CurrentX = 23
            ' Text colour alternates between colours 5 and 6 on the same parity as the background,
            ' or uses a fixed colour for the bar.
            If Bar = False Then
                If Ln Mod 2 = 0 Then
                    Brush = New SolidBrush(ColorTranslator.FromOle(Param.Colors(5)))
                    Pen = New Pen(ColorTranslator.FromOle(Param.Colors(5)))
                Else
                    Brush = New SolidBrush(ColorTranslator.FromOle(Param.Colors(6)))
                    Pen = New Pen(ColorTranslator.FromOle(Param.Colors(6)))
                End If
            Else
                Brush = New SolidBrush(ColorTranslator.FromOle(QBColor(0)))
                Pen = New Pen(ColorTranslator.FromOle(QBColor(0)))
            End If

            ' Fifth character from the end selects the WinTitles layout row C; Val makes a
            ' non-digit 0.
            C = Val(Mid(PrtLines(Ln), Len(PrtLines(Ln)) - 4, 1))
            ' In box mode text starts one PictChSize column in from the left margin.
            If PrtBoxes = True Then CurrentX = PictChSize + 23

            ' A "%" third from the end marks the whole line as boxed.
            AllBoxes = Mid(PrtLines(Ln), Len(PrtLines(Ln)) - 2, 1) = "%"

            For J = 0 To 29
                ' Only fields with both a nonzero start and a nonzero length are drawn; up to 30
                ' per layout.
                If WinTitles.FldStart(C, J) <> 0 And WinTitles.FldLen(C, J) <> 0 Then
                    ' Attribute codes: 1 and 5 bold, 2 and 6 italic, 3 and 7 underline; codes 4
                    ' and up also mean boxed.
                    If Pict.Font.Bold <> (WinTitles.Attr(C, J) = 1) Or WinTitles.Attr(C, J) = 5 Then
                        Pict.Font = FontChangeBold(Pict.Font, WinTitles.Attr(C, J) = 1 Or WinTitles.Attr(C, J) = 5)
                    End If
                    If Pict.Font.Italic <> (WinTitles.Attr(C, J) = 2) Or WinTitles.Attr(C, J) = 6 Then
                        Pict.Font = FontChangeItalic(Pict.Font, WinTitles.Attr(C, J) = 2 Or WinTitles.Attr(C, J) = 6)
                    End If
                    If Not PrtBoxes Then
                        If Pict.Font.Underline <> (WinTitles.Attr(C, J) = 3) Or WinTitles.Attr(C, J) = 7 Then
                            Pict.Font = FontChangeUnderline(Pict.Font, WinTitles.Attr(C, J) = 3 Or WinTitles.Attr(C, J) = 7)
                        End If
                    End If

                    If (WinTitles.Attr(C, J) >= 4 Or AllBoxes) And Not PrtBoxes Then
                    End If

                    ' The font comes from PictFont indexed by Attr Mod 4, so 5 reuses the bold
                    ' font and 4 the regular one.
                    G.DrawString(Mid(PrtLines(Ln), WinTitles.FldStart(C, J), WinTitles.FldLen(C, J)) & " ", PictFont(WinTitles.Attr(C, J) Mod 4), Brush, CurrentX, CurrentY)
                    If FlLen > 132 Then
                        ' Each field advances by its length plus one separating column, e.g.
                        ' length 10 at 8.67 per column moves 95.3 − 2 = 93.3 when FlLen is 132 or
                        ' less.
                        CurrentX = CurrentX + (WinTitles.FldLen(C, J) + 1) * PictChrWid - 1
                    Else
                        CurrentX = CurrentX + (WinTitles.FldLen(C, J) + 1) * PictChrWid - 2
                    End If
                End If
            Next J

            ' Resets the picture font so the next line starts without bold, italic or underline.
            Pict.Font = FontChangeBold(Pict.Font, False)
            Pict.Font = FontChangeItalic(Pict.Font, False)
            Pict.Font = FontChangeUnderline(Pict.Font, False)
            AllBoxes = False
            Pen.Dispose()
            If PrtPageLines = 0 Then
                G.DrawString(" ", PictFont(0), Brushes.Black, CurrentX, CurrentY)
            Else
                ' In fixed-lines mode the cursor returns to the left margin before the next row.
                CurrentX = 23
            End If

            CurrentY = CurrentY + PictChrHei
        End If

        ' A "^" marker puts a full-width rule under the row and uses one more row of height.
        If Mid(PrtLines(Ln), Len(PrtLines(Ln)) - 3, 1) = "^" Then
            G.DrawLine(Pens.Black, 23, CurrentY, Pict.Width - 23, CurrentY)
            If PrtPageLines = 0 Then
                G.DrawString(" ", PictFont(0), Brushes.Black, CurrentX, CurrentY)
            Else
                CurrentX = 23
            End If

            CurrentY = CurrentY + PictChrHei

        End If
        Brush.Dispose()
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Draws the page grid: vertical column rules from WinTitles.VerLin and horizontal rules every
    ''' PictChrHei below the title area.
    ''' </summary>
    Private Sub PictAllLines()
        Dim PictLinHei As Short
        Dim aRect As Rectangle
        Dim G As Graphics = Graphics.FromImage(Pict.Image)
        ' Grid bottom is the title height plus the whole rows that fit above a 37-unit margin,
        ' e.g. height 1090, titles 100 and rows 16: 953/16 → 59 rows, bottom at 1044.
        PictLinHei = PictTitHei + Int((Pict.Height - PictTitHei - 37) / PictChrHei) * PictChrHei
        Pict.ForeColor = ColorTranslator.FromOle(Param.Colors(4)) 'SkiWin
        For I = 0 To 29
            ' Column 0 is always considered; a used column whose next entry is zero is drawn at
            ' the right edge instead of at its own position.
            If WinTitles.VerLin(I) <> 0 Or I = 0 Then
                If WinTitles.VerLin(I + 1) <> 0 Then
                    ' Column position is VerLin × PictChSize past the 23-unit margin; rules start
                    ' one row above the title bottom.
                    G.DrawLine(Pens.Black, WinTitles.VerLin(I) * PictChSize + 23, PictTitHei - PictChrHei, WinTitles.VerLin(I) * PictChSize + 23, PictLinHei)
                Else
                    G.DrawLine(Pens.Black, Pict.Width - 23, PictTitHei - PictChrHei, Pict.Width - 23, PictLinHei)
                End If
            End If
        Next I

        ' Reads entry 30, which the loop above only reaches as a "next" entry.
        If WinTitles.VerLin(30) <> 0 Then
            G.DrawLine(Pens.Black, Pict.Width - 23, PictTitHei - PictChrHei, Pict.Width - 23, PictLinHei)
        End If
        CurrentY = PictTitHei
        ' Draws at least one rule, then stops once another row would pass the client height
        ' (converted by PixelsToTwipsY) less 37.
        Do
            CurrentY = CurrentY + PictChrHei
            G.DrawLine(Pens.Black, 23, CurrentY, Pict.Width - 23, CurrentY)
            aRect = Pict.ClientRectangle
        Loop Until PixelsToTwipsY(aRect.Height) - 37 < CurrentY + PictChrHei
        G.Dispose()
    End Sub

    ''' <summary>
    ''' Prints the lines according to PrtSel (1 all, 2 this page, 3 the ApoSel–EosSel range), moving
    ''' PrtIndex to the first line to print and restoring it afterwards.
    ''' </summary>
    Private Sub PrtPages()
        Dim SaveInd As Integer, FontWid As Single
        ComDlgPrint.Document = New PrintDocument()
        ' StandardPrintController prints without a progress dialog.
        ComDlgPrint.Document.PrintController = New StandardPrintController()
        PrtPageNo = 0
        PrtHei(0) = 0
        PrtHei(1) = 0
        ' Estimates pages at 66 lines each, e.g. 4000 lines → 61 pages, and asks before printing
        ' more than 50.
        If CInt(PrtCount / 66) > 50 And PrtSel = 1 Then
            If MsgBox("Θα εκτυπωθούν περίπου " & CInt(PrtCount / 66) & " σελίδες.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
        End If
        If PrtSel = 2 And ZoomNo <> 0 Then ErrMess(83, "", "", 0)
        ' Any runtime error jumps to EndPrt, which restores PrtIndex.
        On Error GoTo EndPrt
        SaveInd = PrtIndex 'Remember original value

        ' Same 132-character landscape rule as FixZoom.
        ComDlgPrint.Document.DefaultPageSettings.Landscape = (Prtlen > 132)
        If ComDlgPrint.Document.PrinterSettings.CanDuplex And Lbprog.Duplex = 2 Then ComDlgPrint.Document.PrinterSettings.Duplex = System.Drawing.Printing.Duplex.Vertical

        ComDlgPrint.AllowSelection = True
        ComDlgPrint.AllowSomePages = False
        ComDlgPrint.Document.DefaultPageSettings.Margins.Left = 0
        ComDlgPrint.Document.DefaultPageSettings.Margins.Right = 0
        ComDlgPrint.Document.DefaultPageSettings.Margins.Top = 0
        ComDlgPrint.Document.DefaultPageSettings.Margins.Bottom = 0
        If ComDlgPrint.ShowDialog = Windows.Forms.DialogResult.OK Then
            'Set ALL Print Font Sizes (Using the Printer Font Size here)
            If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                ' Same width formula as the screen fonts but without the /1.5, using the
                ' printable-area side that lies across the paper.
                FontWid = Int(10 * Int(((ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 46) * 15) / 130) / Prtlen)
            Else
                FontWid = Int(10 * Int(((ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 46) * 15) / 130) / Prtlen)
            End If
            PrtFont(0) = New Font(Pict.Font.Name, FontWid, FontStyle.Regular, Pict.Font.Unit)
            PrtFont(1) = New Font(Pict.Font.Name, FontWid, FontStyle.Bold, Pict.Font.Unit)
            PrtFont(2) = New Font(Pict.Font.Name, FontWid, FontStyle.Italic, Pict.Font.Unit)
            PrtFont(3) = New Font(Pict.Font.Name, FontWid, FontStyle.Underline, Pict.Font.Unit)

            ' Column step for printing is SizeInPoints × 130/150, e.g. 10 points → 8.67.
            PrtChSize = PrtFont(1).SizeInPoints * 130 / 150

            ' PrtHei(0) and PrtHei(1) are the regular and bold row heights PrintPage uses when it
            ' only skips lines.
            If PrtPageLines <> 0 Then
                PrtHei(0) = (ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 74) / PrtPageLines
                PrtHei(1) = PrtHei(0)
            Else
                PrtHei(0) = PrtFont(0).Height / 1.5 + 5
                PrtHei(1) = PrtFont(1).Height / 1.5 + 5
            End If

            If PrtSel = 2 Then
                'Print Only This Page
                'ΠΑΙΖΕΙ ΚΑΜΩΣΕ ΤΡΟΥΚΑ...
            ElseIf PrtSel = 3 Then
                'Apo-Eos
                'do nothing here...
            End If

            If PrtSel = 1 Then
                PrtIndex = 0
                PrtPageNo = 0
            ElseIf PrtSel = 2 Then
                ' Page row PictPageNo − 1 in PlstNo gives the first line of the page on screen.
                PrtPageNo = PictPageNo - 1
                For I = 0 To 99
                    If PlstNo(PrtPageNo, I) > -1 Then
                        PrtIndex = PlstNo(PrtPageNo, I)
                        Exit For
                    End If
                Next
            ElseIf PrtSel = 3 Then
                ' A start page above the end page is lowered to the end page.
                If Val(ApoSel.Text) > Val(EosSel.Text) Then ApoSel.Text = EosSel.Text

                PrtPageNo = 0
                If PictPageNo < Val(ApoSel.Text) Then
                    ' Moves the screen preview forward page by page until PictPageNo reaches the
                    ' start page.
                    Do
                        PictPages()
                    Loop Until PictPageNo = Val(ApoSel.Text)
                ElseIf PictPageNo > Val(ApoSel.Text) Then
                    Do
                        ' Going back, steps PictPageNo back by two, restarts PrtIndex from that
                        ' page's first recorded line and redraws, until PictPageNo reaches the
                        ' start page.
                        PictPageNo = PictPageNo - 2
                        For I = 0 To 99
                            If PlstNo(PictPageNo, I) > -1 Then
                                PrtIndex = PlstNo(PictPageNo, I)
                                Exit For
                            End If
                        Next
                        PictPages()
                    Loop Until PictPageNo = Val(ApoSel.Text)
                End If
                ' SaveInd is retaken here so the restore at EndPrt keeps the preview on the range
                ' start rather than the old position.
                SaveInd = PrtIndex
                PrtPageNo = PictPageNo - 1
                For I = 0 To 99
                    If PlstNo(PrtPageNo, I) > -1 Then
                        PrtIndex = PlstNo(PrtPageNo, I)
                        Exit For
                    End If
                Next
            End If

            ' Print raises PrintPage for each page; removing the handler afterwards keeps repeated
            ' runs from attaching it twice.
            AddHandler ComDlgPrint.Document.PrintPage, AddressOf Me.PrintPage
            ComDlgPrint.Document.Print()
            RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf Me.PrintPage
        Else
            MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
            Pict.Focus()
            Exit Sub
        End If

EndPrt:
        ' Also reached after a normal print, since the label follows the printing branch.
        PrtIndex = SaveInd
        On Error GoTo 0
    End Sub

    ''' <summary>
    ''' Fills one printed page. PrtSel 0 prints the screen image; other modes print titles then
    ''' lines from PrtIndex until the page is full, a marker ends it or the lines run out.
    ''' </summary>
    Private Sub PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim C As Byte, s As Byte, FoundBold As Boolean, X As Short
        Dim newMargin As New Margins(0, 0, 0, 0)
        ' Margins are zero, so all offsets below are measured from the printable area's corner.
        ComDlgPrint.Document.DefaultPageSettings.Margins = newMargin
        CurrentX = 23
        CurrentY = 37
        If PrtSel = 0 Then
            'Εκτύπωση Οθόνης
            If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                ' In landscape the printable area's height and width are swapped to lay the image
                ' across the paper.
                e.Graphics.DrawImage(Pict.Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width))
            Else
                e.Graphics.DrawImage(Pict.Image, New Rectangle(0, 0, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height))
            End If
            e.HasMorePages = False
        Else
            PrtTitles(True, e)
            ' Another page is requested unless only this page is printed, the range is one page,
            ' or the next page number would pass EosSel.
            If PrtSel = 2 Or (PrtSel = 3 And Val(ApoSel.Text) = Val(EosSel.Text)) Or (PrtSel = 3 And PrtPageNo + 1 > Val(EosSel.Text)) Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

            ' The page's printable height, across the paper when it is landscape.
            Dim PageHei As Single = If(ComDlgPrint.Document.DefaultPageSettings.Landscape, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height)
            Do
                ' Stops before a row of PrtChSize would cross the 37-unit bottom margin.
                If (PageHei - 37) <= CurrentY + PrtChSize Then Exit Do
                If DoPrt Then
                    PrtOneLine(e)
                Else
                    ' When DoPrt is false nothing is drawn; the cursor only moves by the bold row
                    ' height if any field in the line's layout is bold, else by the regular
                    ' height.
                    C = Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 4, 1))
                    FoundBold = False
                    For X = 0 To 29
                        If WinTitles.FldStart(C, X) <> 0 And WinTitles.FldLen(C, X) <> 0 Then
                            If WinTitles.Attr(C, X) = 1 Or WinTitles.Attr(C, X) = 5 Then
                                FoundBold = True
                                Exit For
                            End If
                        End If
                    Next
                    CurrentY = CurrentY + PrtHei(IIf(FoundBold, 1, 0))
                End If
                Select Case Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 3, 1)
                    ' "#" forces a page break: the next page starts on the following line, and
                    ' with a range the break is the last page once it passes EosSel.
                    Case "#"
                        If PrtIndex < PrtCount - 1 Then
                            PrtIndex = PrtIndex + 1
                            If PrtSel = 3 And PrtPageNo + 1 > Val(EosSel.Text) Then e.HasMorePages = False
                            Exit Do
                        End If
                    Case "@"
                        ' "@" reprints the titles unless the cursor is still at the title height.
                        If CurrentY <> PrtTitHei Then
                            PrtTitles(False, e)
                        End If
                    Case "*"
                        ' "*" carries a two-digit row count; if that many rows don't fit, e.g.
                        ' CurrentY 1030 with 5 rows of 8.67 against 1100 − 37 = 1063, the block
                        ' moves to the next page.
                        s = Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 2, 2)
                        If PageHei - 37 < CurrentY + s * PrtChSize Then
                            PrtIndex = PrtIndex + 1
                            Exit Do
                        End If
                    Case "^"
                        If DoPrt Then
                            If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                                e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 23, CurrentY)
                            Else
                                e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 23, CurrentY)
                            End If
                            CurrentY = CurrentY + PrtChSize
                        Else
                            CurrentY = CurrentY + PrtChSize
                        End If
                End Select
                ' After the last stored line the index passes PrtCount and printing ends.
                If PrtIndex = PrtCount - 1 Then
                    PrtIndex = PrtIndex + 1
                    e.HasMorePages = False
                    Exit Do
                Else
                    PrtIndex = PrtIndex + 1
                End If
            Loop
        End If
    End Sub
End Class
