' Renders a report held as text lines in PrtLines, either to a printed page or to a text file. On
' the print path, PrtTitles draws the page heading and title block, PrtOneLine draws the line at
' PrtIndex field by field, and PrtAllLines draws the table grid. They share the cursor
' CurrentX/CurrentY, the page counter PrtPageNo and PrtTitHei. PrtTitHei is set by PrtTitles and
' read by PrtAllLines, so the grid depends on the titles having been laid out first. On the file
' path, ExportToFile asks for a font mode, ToFile writes every line to file number 1, and
' ExportTitlesToFile repeats the headings for each 66-line file page.
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    Private Sub PrtTitles(ByVal DoAll As Boolean, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' With PrtSel 1 or 2 every page is drawn. With PrtSel 3 a page is drawn only when its
        ' number lies within ApoSel..EosSel, counting the page about to start when DoAll. For
        ' example, PrtPageNo 4 with DoAll gives 5, which is drawn for a range of 3..6.
        DoPrt = ((PrtSel = 1 Or PrtSel = 2) Or ((PrtSel = 3) And (PrtPageNo + IIf(DoAll = True, 1, 0) >= Val(ApoSel.Text)) _
        And (PrtPageNo + IIf(DoAll = True, 1, 0) <= Val(EosSel.Text))))
        ' DoAll starts a new page, so the page counter is incremented and the cursor returns to
        ' the 23/37 top-left margin. The cursor still advances on pages that are not drawn, so
        ' skipped pages consume the same vertical space.
        If DoAll Then
            PrtPageNo = PrtPageNo + 1
            CurrentX = 23
            CurrentY = 37
            If PrtIcon <> "" Then
                If DoPrt Then _
                e.Graphics.DrawImage(Ipict.Image, New Rectangle(0, 0, Ipict.Width, Ipict.Height))
                CurrentY += Ipict.Height
            End If
            If DoPrt Then
                If PrtCode <> "" Then _
                e.Graphics.DrawString(PrtCode & " " & PrtEpon, PrtFont(1), Brushes.Black, CurrentX, CurrentY)
                If PrtDate Then
                    If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                        ' The date is centred as (page width - 46 for both margins - chars ×
                        ' PrtChSize) / 2. In landscape the Height is used as the width. With width
                        ' 800, 10 chars and PrtChSize 7 this gives (800-46-70)/2 = 342.
                        CurrentX = (ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 46 - (Len(Format(Sdate, "dd/MM/yyyy")) * PrtChSize)) / 2
                    Else
                        CurrentX = (ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 46 - (Len(Format(Sdate, "dd/MM/yyyy")) * PrtChSize)) / 2
                    End If
                    e.Graphics.DrawString(Format(Sdate, "dd/MM/yyyy"), PrtFont(1), Brushes.Black, CurrentX, CurrentY)
                End If
                If PrtPage Then
                    If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                        ' The page label is right-aligned by reserving room for the page number's
                        ' digits plus 8 characters, ending 23 units from the right edge.
                        CurrentX = ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 23 - (Len(CStr(PrtPageNo)) + 8) * PrtChSize
                    Else
                        CurrentX = ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 23 - (Len(CStr(PrtPageNo)) + 8) * PrtChSize
                    End If
                    e.Graphics.DrawString("Σελίδα:" & PrtPageNo, PrtFont(1), Brushes.Black, CurrentX, CurrentY)
                End If
                ' The heading row only consumes a line when it held code, date or page.
                If PrtCode <> "" Or PrtDate Or PrtPage Then
                    CurrentX = 23
                    CurrentY += PrtHei(0)
                End If
            Else
                CurrentY += PrtHei(0)
            End If
        End If
        If DoPrt Then
            Dim HasTitle As Boolean = False
            For I = 0 To PrtTit - 1
                ' Len is used as a Boolean here, so any non-blank title counts.
                If Len(Trim(WinTitles.Tit(I))) Then
                    HasTitle = True
                    If I = 0 Then
                        If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                            CurrentX = (ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 46 _
                            - PrtChSize * Len(Trim(WinTitles.Tit(0)))) / 2
                        Else
                            CurrentX = (ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 46 _
                            - PrtChSize * Len(Trim(WinTitles.Tit(0)))) / 2
                        End If
                    End If
                    e.Graphics.DrawString(WinTitles.Tit(I), PrtFont(1), Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 23
                    CurrentY += PrtHei(1)
                    ' A rule line and an extra row follow the first title and the last title slot.
                    If I = 0 Or I = PrtTit - 1 Then
                        If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                            e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 23, CurrentY)
                        Else
                            e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 23, CurrentY)
                        End If
                        CurrentX = 23
                        CurrentY += PrtHei(1)
                    End If
                End If
            Next I
            ' When the last title slot is blank but some title was drawn, the closing rule is
            ' drawn here instead.
            If Len(Trim(WinTitles.Tit(PrtTit - 1))) = 0 And HasTitle Then
                If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                    e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 23, CurrentY)
                Else
                    e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 23, CurrentY)
                End If
                CurrentX = 23
                CurrentY += PrtHei(1)
            End If
            ' PrtTitHei marks where the body starts and is what PrtAllLines uses to position the
            ' grid.
            PrtTitHei = CurrentY
        Else
            ' Without drawing, CurrentY is advanced by title rows so the layout stays in step.
            For I = 0 To PrtTit - 1
                If Len(Trim(WinTitles.Tit(I))) Then _
                CurrentY += PrtHei(1)
                If I = 0 Or I = PrtTit - 1 Then _
                CurrentY += PrtHei(1)
            Next I
        End If
    End Sub

    Private Sub PrtOneLine(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim LineType As Byte
        ' Each PrtLines entry carries control characters at its end. The 5th character from the
        ' end is the layout row (LineType) into the WinTitles field tables. A "%" as the 3rd
        ' character from the end requests rules for every field.
        LineType = Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 4, 1))
        CurrentX = 23
        AllBoxes = (Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 2, 1) = "%")
        For J = 0 To 29
            If WinTitles.FldStart(LineType, J) <> 0 And WinTitles.FldLen(LineType, J) <> 0 Then
                ' PrtFont(1) is changed in place, so the last field's style carries over to later
                ' drawing. Attr 1/5 gives bold, 2/6 italic and 3/7 underline; underline is left
                ' untouched while PrtBoxes is set.
                PrtFont(1) = FontChangeBold(PrtFont(1), WinTitles.Attr(LineType, J) = 1 Or WinTitles.Attr(LineType, J) = 5)
                PrtFont(1) = FontChangeItalic(PrtFont(1), WinTitles.Attr(LineType, J) = 2 Or WinTitles.Attr(LineType, J) = 6)
                If Not PrtBoxes Then _
                PrtFont(1) = FontChangeUnderline(PrtFont(1), WinTitles.Attr(LineType, J) = 3 Or WinTitles.Attr(LineType, J) = 7)
                ' An Attr of 4 or more, or the "%" marker, draws a full-width rule at the row's
                ' top.
                If (WinTitles.Attr(LineType, J) >= 4 Or AllBoxes) And Not PrtBoxes Then
                    Dim X, Y As Short
                    X = CurrentX
                    Y = CurrentY
                    If ComDlgPrint.Document.DefaultPageSettings.Landscape Then
                        e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height - 23, CurrentY)
                    Else
                        e.Graphics.DrawLine(Pens.Black, 23, CurrentY, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width - 23, CurrentY)
                    End If
                    CurrentX = X
                    CurrentY = Y
                End If
                e.Graphics.DrawString(Mid(PrtLines(PrtIndex), WinTitles.FldStart(LineType, J), WinTitles.FldLen(LineType, J)), PrtFont(1), Brushes.Black, CurrentX, CurrentY)
                ' The cursor moves past the field plus one separating column. For example, FldLen
                ' 10 with PrtChSize 7 moves it by 77.
                CurrentX += (WinTitles.FldLen(LineType, J) + 1) * PrtChSize
            End If
        Next J
        AllBoxes = False
        CurrentY += PrtHei(0)
    End Sub

    Private Sub PrtAllLines(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' The page's printable width and height, swapped when it is landscape, as in PrintPage.
        Dim PageWid As Single = If(ComDlgPrint.Document.DefaultPageSettings.Landscape, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width)
        Dim PageHei As Single = If(ComDlgPrint.Document.DefaultPageSettings.Landscape, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Width, ComDlgPrint.Document.DefaultPageSettings.PrintableArea.Height)
        ' LastY is the bottom of the last whole row above the 37 bottom margin. With PageHei
        ' 1000, PrtTitHei 200 and row height 20, Int(763/20)=38 rows gives 960.
        Dim LastY As Short = PrtTitHei + Int((PageHei - PrtTitHei - 37) / PrtHei(0)) * PrtHei(0)
        Dim Y As Single

        'Εεκάθεται το κατακόρυφο πλαίσιο
        For I = 0 To 29
            ' VerLin holds column positions in characters, and entry 0 is always drawn. When the
            ' next entry is zero, the line goes at the right edge instead. The lines run from one
            ' row above PrtTitHei, the heading row, down to LastY.
            If WinTitles.VerLin(I) <> 0 Or I = 0 Then
                If WinTitles.VerLin(I + 1) <> 0 Then
                    e.Graphics.DrawLine(Pens.Black, 23 + WinTitles.VerLin(I) * PrtChSize,
                        PrtTitHei - PrtHei(0), 23 + WinTitles.VerLin(I) * PrtChSize, LastY)
                Else
                    e.Graphics.DrawLine(Pens.Black, PageWid - 23, PrtTitHei - PrtHei(0), PageWid - 23, LastY)
                End If
            End If
        Next I
        ' The loop reads VerLin up to index 30, and a nonzero VerLin(30) also closes the right
        ' edge.
        If WinTitles.VerLin(30) <> 0 Then
            e.Graphics.DrawLine(Pens.Black, PageWid - 23, PrtTitHei - PrtHei(0), PageWid - 23, LastY)
        End If

        'Εεκάθεται το οριζόντιο πλαίσιο
        Y = PrtTitHei
        ' Do...Loop Until draws at least one line, then stops once another row would cross the
        ' bottom margin. With PageHei 1000, PrtTitHei 200 and rows of 20, the last line is at 960,
        ' matching LastY.
        Do
            Y += PrtHei(0)
            e.Graphics.DrawLine(Pens.Black, 23, Y, PageWid - 23, Y)
        Loop Until PageHei - 37 < Y + PrtHei(0)
    End Sub

    Public Sub ExportToFile()
        Dim Gram As Short
        Dim FlName As String

        On Error GoTo PrtErr

        ' Gram keeps the previous popup choice before the popup overwrites PopSelected. Because
        ' the arguments are positional, that old choice arrives in ToFile as Selected, while the
        ' new choice arrives as its Gram.
        Gram = PopSelected
        PopStr = "Γραμματοσειρά Win|Γραμματοσειρά Dos|Έξοδος|"
        Call LbPopUp.ShowDialog()
        If PopSelected = 0 Then Exit Sub 'Αν το PopSelected=0 τότε ο χρήστης εγκαταλείπει 
        If PopSelected <> 3 Then 'Αν το PopSelected=3 τότε πάλι πάμε στο κυρίως μενού 

            ' FlPageNo is reset so file page numbers restart at 1.
            FlPageNo = 0
            Call ToFile(Gram, PopSelected, FlName)
        End If
        GoTo PrtEnd

PrtErr:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
PrtEnd:
        ' File 1 is closed on both the normal path and the error path.
        FileClose(1) 'κλείνει τα ανοικτά αρχεία που αφορούν εκτύπωση 
        On Error GoTo 0
    End Sub

    Public Sub ToFile(ByVal Selected As Short, ByRef Gram As Short, ByRef FlName As String)
        ComDlgSave.Title = "Ονομα αρχείου εκτύπωσης"
        If GlbPath <> "" Then
            ComDlgSave.FileName = GlbPath & "Prt.Asc"
        Else
            ComDlgSave.FileName = My.Application.Info.DirectoryPath & "\" & "Prt.Asc"
        End If
        ' OverwritePrompt is set after the dialog, so it only affects later showings. Overwriting
        ' is confirmed below instead.
        MyResult = ComDlgSave.ShowDialog()
        ComDlgSave.OverwritePrompt = False
        If MyResult = DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.Critical)
            Exit Sub
        End If
        ' Everything up to and including the last backslash is kept in GlbPath, so the next export
        ' defaults to the same folder.
        For I = Len(ComDlgSave.FileName) To 1 Step -1
            If Mid(ComDlgSave.FileName, I, 1) = "\" Then
                GlbPath = Microsoft.VisualBasic.Left(ComDlgSave.FileName, I)
                Exit For
            End If
        Next I
        FlName = ComDlgSave.FileName
        If Dir(FlName) <> "" Then
            ' The second button, Cancel, is the default.
            If MsgBox("To αρχείο υπάρχει ήδη.", vbOKCancel + vbCritical + vbDefaultButton2, "ΠΡΟΣΟΧΗ !!!") = vbCancel Then
                Exit Sub
            End If
        End If
        FileOpen(1, FlName, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite)
        FlLinNo = 0
        PrtIndex = 0
        Do
            ' With Selected 1 the output is paginated, and full headings are written at the top of
            ' each file page.
            If Selected = 1 And FlLinNo = 0 Then _
            Call ExportTitlesToFile(True, Gram)
            ' Each line is converted by ConvToDos using the chosen mode and cut to FlLen-1
            ' characters.
            PrintLine(1, Microsoft.VisualBasic.Left(ConvToDos(PrtLines(PrtIndex), Gram), FlLen - 1))
            FlLinNo += 1
            If Selected = 1 Then
                ' The 4th character from the end is a layout marker. A "#" forces a page break. An
                ' "@" repeats the titles mid-page. A "*" keeps a block together, and a "^" adds a
                ' dashed separator.
                Select Case Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 3, 1)
                    Case "#"
                        For I = FlLinNo To 65
                            PrintLine(1, " ")
                        Next I
                        FlLinNo = 0
                    Case "@"
                        If FlLinNo Then _
                        Call ExportTitlesToFile(False, Gram)
                    Case "*"
                        If Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 2, 2)) > 63 - FlLinNo Then
                            For I = FlLinNo To 65
                                PrintLine(1, " ")
                            Next I
                            FlLinNo = 0
                        End If
                    Case "^"
                        PrintLine(1, New String("-"c, FlLen - 1))
                        FlLinNo += 1
                End Select
            End If
            If PrtIndex = PrtCount - 1 Then _
            Exit Do

            PrtIndex += 1
            ' After 63 lines, two blank lines are written and the count restarts, whether or not
            ' pagination is on.
            If FlLinNo >= 63 Then
                PrintLine(1, " ")
                PrintLine(1, " ")
                FlLinNo = 0
            End If
        Loop

        ' The last page is padded to the full page length.
        For I = FlLinNo To 65
            PrintLine(1, " ")
        Next I
        FileClose(1)
        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εξαγωγή στοιχείων")
    End Sub

    Public Sub ExportTitlesToFile(ByVal DoAll As Boolean, ByVal Gram As Short)
        Dim TmpStr As String

        If DoAll Then
            ' The heading row is built in a string of FlLen spaces, and Mid assignments overwrite
            ' it without changing its length.
            TmpStr = Space(FlLen)
            If PrtCode <> "" Then _
            Mid(TmpStr, 1, Len(PrtCode & " " & PrtEpon)) = PrtCode & " " & PrtEpon
            If PrtDate Then _
            Mid(TmpStr, (FlLen - 10) / 2, 10) = Format(Sdate, "dd/MM/yyyy")
            ' The page counter advances even when page numbers are not printed.
            FlPageNo = FlPageNo + 1
            If PrtPage Then _
            Mid(TmpStr, FlLen - (Len(CStr(FlPageNo)) + 7), Len(CStr(FlPageNo)) + 7) = "Σελίδα:" & FlPageNo
            If PrtCode <> "" Or PrtDate Or PrtPage Then
                PrintLine(1, ConvToDos(TmpStr, Gram))
                FlLinNo += 1
            End If
        End If
        For I = 0 To PrtTit - 1
            If Len(Trim(WinTitles.Tit(I))) Then
                If I = 0 Then
                    ' The first title is centred by padding half the spare width with spaces; the
                    ' other titles are written as they are.
                    TmpStr = Space((FlLen - Len(Trim(WinTitles.Tit(0)))) / 2) & Trim(WinTitles.Tit(0))
                    PrintLine(1, ConvToDos(TmpStr, Gram))
                    FlLinNo += 1
                Else
                    PrintLine(1, ConvToDos(WinTitles.Tit(I), Gram))
                    FlLinNo += 1
                End If
                If I = 0 Or I = PrtTit - 1 Then
                    ' The rule after the first and last non-blank titles is FlLen dashes long, one
                    ' more than the body separator.
                    PrintLine(1, New String("-"c, FlLen))
                    FlLinNo += 1
                End If
            End If
        Next I
    End Sub

End Class
