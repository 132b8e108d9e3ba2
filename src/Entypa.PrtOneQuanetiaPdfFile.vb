' Draws report content onto the Pict0 bitmap and turns such bitmaps into a multi-page PDF.
' PrtOne_ShowApodQuanetia writes a column of labels from Logs, with amounts from Ltot, onto
' Pict0's image. PdfFile picks the output name and page size from Lsel, calls the matching Show
' routines to repaint Pict0, and then saves each painted image to one bitmap file and adds it as a
' scaled page. Form-level state links the steps: Lsel selects the document, Pages and ApodNo tell
' the Show routines which page to draw, and PdfPage counts pages in Pdf until SaveToFile.
#Region "Imports"

Imports ADODB
Imports System.Drawing.Imaging
Imports PDFBuilderX
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

#End Region

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

#Region "Members"

#End Region

#Region "ShowApod"

    ''' <summary>
    ''' Draws rows 0 to 16 and row 19 of an amounts table, then six fixed rows for entries 19 and 23
    ''' to 27, all in a 10-point font. Ltot holds amounts in hundredths, and both Ltot and Logs need
    ''' at least 28 entries. CurrentX, CurrentY and Wstr are ByRef, so the caller sees the last
    ''' values, which are 1233, 853 and the formatted Ltot(27).
    ''' </summary>
    Private Sub PrtOne_ShowApodQuanetia(ByRef CurrentX As Short, ByRef CurrentY As Short,
                                   ByRef Wstr As String, ByRef Logs() As String,
                                   ByRef RstRslt1 As Recordset, ByRef Ltot() As Integer)
        Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)
        ' Indices 17 and 18 are skipped and are never drawn in this loop.
        For I As Byte = 0 To 19
            If ((I <> 17) And (I <> 18)) Then
                ' Row 19 moves up into the slot of row 17, so the rows stay evenly spaced 288/15 =
                ' 19.2 apart. For I = 0, Y is 6560/15 ≈ 437. For I = 19, Y is (6560 + 17*288)/15 =
                ' 11456/15 ≈ 764, rounded when it is stored in the Short.
                CurrentY = (6560 + IIf(I >= 19, I - 2, I) * 288) / 15
                If I = 0 Then
                    CurrentX = 975
                    ' Field 130 of the current RstRslt1 record is printed on the first row only,
                    ' to the right of the label position.
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(130).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
                ' Clearing Wstr means a row whose checked totals are all zero prints ten blanks in
                ' the amount column.
                Wstr = ""
                Select Case I
                    Case 0
                        CurrentX = 867
                        ' Entries 0, 20 and 21 share row 0. Each nonzero one draws its label at
                        ' the same position, and Wstr keeps the amount of the last nonzero one
                        ' checked.
                        If Not Ltot(0) = 0 Then
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(0), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Wstr = Format(Ltot(0) / 100, "###,##0.00")
                        End If
                        If Not Ltot(20) = 0 Then
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(20), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Wstr = Format(Ltot(20) / 100, "###,##0.00")
                        End If
                        If Not Ltot(21) = 0 Then
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(21), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Wstr = Format(Ltot(21) / 100, "###,##0.00")
                        End If
                    Case 1
                        CurrentX = 867
                        If Not Ltot(1) = 0 Then
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(1), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Wstr = Format(Ltot(1) / 100, "###,##0.00")
                        End If
                        ' Entries 1 and 22 share row 1 in the same way.
                        If Not Ltot(22) = 0 Then
                            Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(22), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                            Wstr = Format(Ltot(22) / 100, "###,##0.00")
                        End If
                    Case Else
                        CurrentX = 867
                        ' Rows 2 to 16 and row 19 are printed even when their total is zero, so a
                        ' zero shows as 0.00.
                        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(I), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                        Wstr = Format(Ltot(I) / 100, "###,##0.00")
                End Select
                CurrentX = 1127
                ' Pads the amount to 10 characters so the figures line up on the right, e.g. Ltot
                ' = 123450 gives "1,234.50" (8 characters) plus 2 spaces. An amount of
                ' 1,000,000.00 or more is 12 characters or longer and is printed without padding.
                Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                ' Rows 8 to 16 and row 19 get a minus sign after the amount, while rows 0 to 7 do
                ' not.
                If I > 7 Then
                    CurrentX = 1233
                    Drawing.Graphics.FromImage(Pict0.Image).DrawString("-", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
                End If
            End If
        Next I

        ' Entry 19 is printed again here, as an amount with no label, below its labelled row at Y
        ' ≈ 764.
        CurrentY = 781
        Wstr = Format(Ltot(19) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        ' Entries 23 to 27 sit at fixed Y positions outside the loop. Entries 23, 24, 26 and 27
        ' carry a minus sign and entry 25 does not.
        CurrentY = 800
        CurrentX = 867
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(23), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Wstr = Format(Ltot(23) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 1233
        Drawing.Graphics.FromImage(Pict0.Image).DrawString("-", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 813
        CurrentX = 867
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(24), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Wstr = Format(Ltot(24) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 1233
        Drawing.Graphics.FromImage(Pict0.Image).DrawString("-", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 827
        CurrentX = 867
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(25), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Wstr = Format(Ltot(25) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 840
        CurrentX = 867
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(26), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Wstr = Format(Ltot(26) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 1233
        Drawing.Graphics.FromImage(Pict0.Image).DrawString("-", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)

        CurrentY = 853
        CurrentX = 867
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Logs(27), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        Wstr = Format(Ltot(27) / 100, "###,##0.00")
        CurrentX = 1127
        Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr.PadLeft(10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
        CurrentX = 1233
        Drawing.Graphics.FromImage(Pict0.Image).DrawString("-", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
    End Sub

#End Region

#Region "PdfFile"

    ' Δημιουργία Pdf αρχείου
    Private Sub PdfFile()
        ' Every page passes through this one bitmap path, built from GlbPath with backslashes
        ' turned into forward slashes. Each save overwrites the previous image, so each image must
        ' be added to Pdf before the next save.
        Dim NameBmp As String = Replace(GlbPath, "\", "/") & "Pdf.Bmp"

        ' Any runtime error from here on jumps to PdfFileErr, which shows the message and ends
        ' without saving.
        On Error GoTo PdfFileErr
        ' The file name is the trimmed 10 characters at position RecCnt, placed in the root of
        ' drive C:. It comes from Lrst for selections 10 to 29 and from Lrec otherwise.
        If Lsel >= 10 And Lsel < 30 Then
            FlExtName = "C:\" + Trim(Mid(Lrst, RecCnt, 10)) + ".pdf"
        Else
            FlExtName = "C:\" + Trim(Mid(Lrec, RecCnt, 10)) + ".pdf"
        End If
        ' When GetFile returns False, the routine ends before Pdf is cleared or anything is
        ' written.
        If Not GetFile("", "") Then
            Exit Sub
        Else
            Pdf.Clear()
            PdfPage = 1
            ' And binds tighter than Or, so terms such as Lsel = 3 And Pages = 0 are tested as
            ' pairs. Selections not listed, such as 6, 39, 40, 43 and 143, get A3.
            If Lsel <= 2 Or Lsel = 3 And Pages = 0 Or Lsel = 4 And YpalOrom <> 0 Or
                Lsel = 5 Or Lsel >= 10 And Lsel <= 14 Or Lsel = 18 Or Lsel = 19 Or
                Lsel >= 20 And Lsel <= 24 Or Lsel = 28 Or Lsel = 44 Or Lsel = 30 Or
                Lsel = 33 Or Lsel = 34 Or Lsel = 38 Or Lsel = 31 Or Lsel = 41 Or
                Lsel = 42 Or Lsel = 45 Or Lsel = 46 Or Lsel = 47 Then
                Pdf.DefaultPageSize = TxPageSize.PageSize_A4
            Else
                Pdf.DefaultPageSize = TxPageSize.PageSize_A3
            End If
        End If

        If Lsel = 43 Then
            ' Selection 43 starts from the record whose bookmark is RecNos(0) and paints its first
            ' page before the page loop below.
            RecPg = 0 : RstRslt1.Bookmark = RecNos(RecPg)
            ShowApogrApasx()
        End If

        ' Εκτύπωση Ενδειξης Εμφάνισης Δελτίου Παραστατικού - Απασχόλησης
        If Lsel = 143 Then
            ' The counters are reset and RstRslt1 is moved to its first record before
            ' ShowDeltApasx paints.
            ErgCnt = 0 : Wdate = Nothing : RstRslt1.MoveFirst()
            ShowDeltApasx()
        End If

        ' For these selections the first of three pages (Pages = 0) is painted now, and pages 1
        ' and 2 follow further down.
        If Lsel = 10 Or Lsel >= 12 And Lsel <= 14 Or Lsel = 20 Or Lsel >= 22 And Lsel <= 24 Then
            Pages = 0
            If Lsel = 10 Or Lsel = 20 Then ShowBebeosh()
            If Lsel = 12 Or Lsel = 22 Then ShowOikApox()
            If Lsel = 13 Or Lsel = 23 Then ShowAnagelia()
            If Lsel = 14 Or Lsel = 24 Then ShowKatagelia()
        End If

        ' Each selection except 6, 39, 40, 43 and 143 captures Pict0 as page 1 here. For
        ' selections not repainted above, page 1 is whatever Pict0 already shows.
        If Lsel <> 6 And Lsel <> 39 And Lsel <> 40 And Lsel <> 43 And Lsel <> 143 Then

            If Lsel = 19 Or Lsel = 44 Then Pages = 0 : ShowEntypo()

            Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
            Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
            PdfImgNo = Pdf.AddImageFile(NameBmp)
            Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
            ' The image is scaled by 0.85 times the bitmap's horizontal resolution, for example
            ' 0.85 * 96 = 81.6 for a 96-dpi bitmap.
            Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)

            ' Selections 19 and 44 give two pages, painted with Pages = 0 and then Pages = 1.
            If Lsel = 19 Or Lsel = 44 Then
                PdfPage = PdfPage + 1 : Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
                Pages = 1 : ShowEntypo()
                Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                PdfImgNo = Pdf.AddImageFile(NameBmp)
                Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
            End If

        End If

        ' These selections add pages 2 and 3, painted with Pages = 1 and 2, for three pages in
        ' all.
        If Lsel = 10 Or Lsel >= 12 And Lsel <= 14 Or Lsel = 20 Or Lsel >= 22 And Lsel <= 24 Then
            Pages = 1
            While Pages <= 2
                PdfPage = PdfPage + 1 : Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
                If Lsel = 10 Or Lsel = 20 Then ShowBebeosh()
                If Lsel = 12 Or Lsel = 22 Then ShowOikApox()
                If Lsel = 13 Or Lsel = 23 Then ShowAnagelia()
                If Lsel = 14 Or Lsel = 24 Then ShowKatagelia()
                Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                PdfImgNo = Pdf.AddImageFile(NameBmp)
                Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                Pages += 1
            End While
        End If

        If Lsel = 6 Or Lsel = 43 Or Lsel = 143 Then
            ' The EOF test comes after the capture, so the last painted page is kept, and a
            ' recordset already at EOF still yields one page. Nothing else in this loop moves
            ' RstRslt1, so the loop ends only once NextPage leaves it at EOF.
            Do
                Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
                Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                PdfImgNo = Pdf.AddImageFile(NameBmp)
                Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                If RstRslt1.EOF Then Exit Do
                PdfPage = PdfPage + 1 : NextPage()
            Loop
        End If

        ' Εκτύπωση Καρτέλας Απόδοσης ΓΣΕΒΕΕ
        If Lsel = 39 Or Lsel = 40 Then
            ' Up to five cards are made, one for each nonzero ApodSums entry, starting at page 1.
            ' PdfPage advances only after a page is added, so skipped entries leave no gap. If all
            ' five sums are zero, no page is added and the document is still saved.
            ApodNo = 0
            While ApodNo <= 4

                If ApodSums(ApodNo) <> 0 Then
                    ShowEntypo()
                    Pdf.AddPage(PdfPage)
                    Pdf.ReleaseBMPHandle = False
                    Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                    PdfImgNo = Pdf.AddImageFile(NameBmp)
                    Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                    Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                    PdfPage = PdfPage + 1
                End If
                ApodNo += 1
            End While
        End If

        ' Selections 31 and 42 already hold page 1 from above, and pages 2 to 4 are painted here
        ' with Pages = 0 to 2.
        If Lsel = 31 Or Lsel = 42 Then
            Pages = 0
            While Pages <= 2
                PdfPage = PdfPage + 1 : Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
                ShowEntypo()
                Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                PdfImgNo = Pdf.AddImageFile(NameBmp)
                Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                Pages += 1
            End While
            Pages = 3
            While Pages <= 6
                ' Before the first of the last four pages, RstRslt3 is rewound if it is open.
                If Pages = 3 Then If RstRslt3.State = ADODB.ObjectStateEnum.adStateOpen Then RstRslt3.MoveFirst()
                ' The comparison gives True (-1) or False (0), and the minus turns it into 1 or 0.
                ' So the size becomes 1 when it was A3 and 0 otherwise, and this happens on each
                ' of the four passes.
                Pdf.DefaultPageSize = -(Pdf.DefaultPageSize = TxPageSize.PageSize_A3)
                PdfPage = PdfPage + 1 : Pdf.AddPage(PdfPage) : Pdf.ReleaseBMPHandle = False
                ShowEntypo()
                ' A page is added and painted on every pass. Its image is placed only when that
                ' pass's entry from RecNos(0) to RecNos(3) is nonzero; otherwise the page has no
                ' image.
                If RecNos(Pages - 3) <> 0 Then
                    Pict0.Image.Save(NameBmp, ImageFormat.Bmp)
                    PdfImgNo = Pdf.AddImageFile(NameBmp)
                    Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                    Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                End If
                Pages += 1
            End While
        End If

        ' The file is written only here, after every branch has added its pages, and ErrMess then
        ' reports with message number 43.
        Pdf.SaveToFile(FlExtName)
        ErrMess(43, "", "", 0)
        Exit Sub

PdfFileErr:
        ' The title is Greek for saving the PDF, and On Error GoTo 0 drops the handler as the
        ' routine ends.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Αποθήκευση Pdf")
        On Error GoTo 0

    End Sub

#End Region

End Class
