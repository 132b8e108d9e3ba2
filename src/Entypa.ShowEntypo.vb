' Each call renders one report page into Pict0 by picking a drawing routine from Lsel, then either
' prints it through PrtEnt or, in PDF mode, saves the bitmap to a file and places it as a page
' image in the Pdf object. In PDF mode it can also send the finished file by mail for each
' employee. PrtEnt sets orientation and paper, gathers multi-page forms into the Pict array and
' prints through ComDlgPrint. The routines share form-level state rather than parameters: Lsel,
' Pages, J, Work, PdfPage and the current row of RstRslt1, so the order in which they move that
' row matters. QuoteArg prepares an address for the mail command line.
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Lshow means preview only, Lpdf means PDF output, and when both are False the drawn page goes
    ''' to the printer.
    ''' </summary>
    Private Sub ShowEntypo()
        Dim Lmb, Bw As Boolean
        ' One bitmap file is rewritten for every PDF page and deleted once the PDF loop ends.
        Dim FlPdf As String = Replace(GlbPath, "\", "/") & "Pdf.Bmp"

        If Lshow Then Pict0.Focus()
        Select Case Lsel
            Case 0 ' Προκαταβολές
                ShowPros()
            Case 1 ' Οριστικό λογιστικό
                If Lkin = 1 Then
                    ShowOristMisth()
                Else
                    ShowOristRst()
                End If
            Case 2 ' Αποδείξεις Πληρωμής
                ' Temp(2) is given Pict0's size before any receipt is drawn.
                Temp(2).Height = Pict0.Height
                Temp(2).Width = Pict0.Width
                LoadApodDt()
                ' In two-up mode a call draws the current row into slot 1, advances RstRslt1 and
                ' fills slot 2 only if a row remains, so it uses up to two rows. LoadApodDt has to
                ' run again before each slot.
                If Lprokat Then
                    If LchgPg Then
                        PrtApodOne()
                    Else
                        PrtApodTwo(1)
                        RstRslt1.MoveNext()
                        If Not RstRslt1.EOF Then
                            LoadApodDt()
                            PrtApodTwo(2)
                        End If
                    End If
                Else
                    ' Lanal is tested before LchgPg, so when both are set the large layout is
                    ' drawn.
                    If Not (Lanal Or LchgPg) Then
                        PrtApodTwo(1)
                        RstRslt1.MoveNext()
                        If Not RstRslt1.EOF Then
                            LoadApodDt()
                            PrtApodTwo(2)
                        End If
                    Else
                        If Lanal Then
                            PrtApodBig()
                        ElseIf LchgPg Then
                            PrtApodOne()
                        End If
                    End If
                End If
            Case 3
                ShowApol()
            Case 4 ' Βεβαιώσεις Αποδοχών Εργαζομένου
                ShowBebApod()
            Case 5
                ' FullPage is set back to True only on the two-up path. After PrtApodOne it stays
                ' False.
                FullPage = False
                SumOik()
                If LchgPg Then
                    PrtApodOne()
                Else
                    PrtApodTwo(1)
                    RstRslt1.MoveNext()
                    If Not RstRslt1.EOF Then
                        SumOik()
                        PrtApodTwo(2)
                    End If
                    FullPage = True
                End If
            Case 6 ' Πίνακας Προκαταβολών
                ShowPinPros()
            Case 7 ' Έκθεση Επίδ Εισφορου
                ShowEpidEisf()
            Case 8 ' Έκθεση Υπερωριών

                ShowYperor()
            Case 9

                ShowEpidHm()
            Case 10, 20
                ShowBebeosh()
            Case 11, 21 ' Ατομικό Δελτίο Αποδοχών
                ShowAtomSymb1()
            Case 12, 22
                ShowOikApox()
            Case 13, 23
                ShowAnagelia()
            Case 14, 24
                ShowKatagelia()
            Case 18, 28
                ShowMerSymb()
            Case 19
                ShowApogErg()
            Case 30
                ShowBebMhOf()
            Case 31
                ShowApogrErg()
            Case 32
                ShowApodQuanetia()
            Case 33
                ShowMazPros()
            Case 34
                ShowMazApol()
            Case 35
                ShowXartOga()
            Case 36
                ShowEpidKostos()
            Case 37
                ShowAnagSyg()
            Case 38
                ShowEpoxikot()
            Case 39
                ShowTeayfe()
            Case 40
                ShowTayfe()
            Case 41
                ShowApodCust()
            Case 42
                ShowMetabErg()
            Case 43
                ShowApogrApasx()
            Case 143
                ShowDeltApasx()
            Case 44
                ShowPraktik()
            Case 45, 46
                ShowAtomSymb2()
            Case 47
                ShowOikSymb()
            Case 48

                ShowOikN105()
            ' These selections draw nothing, so Pict0 keeps the image it already had.
            Case 15
            Case 16
            Case 17
            Case 25
            Case 26
            Case 27
            Case 29
        End Select

        If Not Lshow And Not Lpdf Then PrtEnt()
        If Lpdf Then
            Do
                PdfPage += 1
                ' And binds tighter than Or, so "Lsel = 3 And Pages = 0" is one term. For example,
                ' Lsel 3 with Pages 1 gets A3, and Lsel 31 gets A4 only while Pages is 3 or less.
                If Lsel <= 2 Or Lsel = 3 And Pages = 0 Or Lsel = 4 And YpalOrom <> 0 _
                   Or Lsel = 5 Or (Lsel >= 10 And Lsel <= 14) Or Lsel = 18 Or Lsel = 19 _
                   Or (Lsel >= 20 And Lsel <= 24) Or Lsel = 28 Or Lsel = 44 _
                   Or Lsel = 30 Or (Lsel = 31 And Pages <= 3) Or Lsel = 33 _
                   Or Lsel = 34 Or Lsel = 41 Or Lsel = 42 Or Lsel = 46 Then
                    Pdf.DefaultPageSize = PDFBuilderX.TxPageSize.PageSize_A4
                Else
                    Pdf.DefaultPageSize = PDFBuilderX.TxPageSize.PageSize_A3
                End If
                Pdf.AddPage(PdfPage)
                ' The bitmap is saved, added as an image resource and applied to the page, and
                ' Work then holds the returned object for scaling. At 96 dpi the scale argument is
                ' 0.85 * 96 = 81.6.
                Pdf.ReleaseBMPHandle = False
                Pict0.Image.Save(FlPdf, System.Drawing.Imaging.ImageFormat.Bmp)
                PdfImgNo = Pdf.AddImageFile(FlPdf)
                Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                ' For Lsel 46 the form is drawn again with Pages = 1, and that image is added
                ' after the first one.
                If Lsel = 46 Then
                    Pages = 1
                    ShowAtomSymb2()
                    Pdf.AddPage(PdfPage)
                    Pdf.ReleaseBMPHandle = False
                    Pict0.Image.Save(FlPdf, System.Drawing.Imaging.ImageFormat.Bmp)
                    PdfImgNo = Pdf.AddImageFile(FlPdf)
                    Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                    Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                End If

                ' Pages starts at 1 and the loop runs for Pages 1 and 2, so two more pages follow
                ' the first. That makes three pages, the same count PrtEnt gathers in Pict(1) to
                ' Pict(3).
                If Lsel = 10 Or (Lsel >= 12 And Lsel <= 14) Or Lsel = 20 Or (Lsel >= 22 And Lsel <= 24) Then
                    Pages = 1
                    Do
                        PdfPage += 1
                        Pdf.AddPage(PdfPage)
                        Pdf.ReleaseBMPHandle = False
                        If Lsel = 10 Or Lsel = 20 Then ShowBebeosh()
                        If Lsel = 12 Or Lsel = 22 Then ShowOikApox()
                        If Lsel = 13 Or Lsel = 23 Then ShowAnagelia()
                        If Lsel = 14 Or Lsel = 24 Then ShowKatagelia()
                        Pict0.Image.Save(FlPdf, System.Drawing.Imaging.ImageFormat.Bmp)
                        PdfImgNo = Pdf.AddImageFile(FlPdf)
                        Work = Pdf.ApplyResource(PdfPage, PdfImgNo)
                        Pdf.ScaleObject(PdfPage, Work, 0.85 * Pict0.Image.HorizontalResolution)
                        Pages += 1
                    Loop Until Pages > 2
                End If

                If (Lsel = 2 Or Lsel = 4 Or Lsel = 41) And Lemail = 2 Then
                    ' SMTP mode needs both a server and a sender address. Without them an error is
                    ' shown and the routine returns at once.
                    If EmailTyp = 1 And (GlParam.Smtp = "" Or GlParam.Uemail = "") Then
                        ErrMess(17, "", "", 0)
                        Exit Sub
                    End If
                    ' For Lsel 4 the drawing routine has already moved past the employee, so the
                    ' row is stepped back one (or to the last row at EOF) to read its codes. The
                    ' MoveNext after the mail step restores the position.
                    If Lsel = 4 Then
                        If Not RstRslt1.EOF Then
                            RstRslt1.MovePrevious()
                        Else
                            RstRslt1.MoveLast()
                        End If
                    End If

                    FlExtName = My.Application.Info.DirectoryPath & "\" & Trim(CStr(RstRslt1.Fields(0).Value)) _
                    & CStr(RstRslt1.Fields(1).Value) & ".pdf"
                    Pdf.SaveToFile(FlExtName)
                    ' For Lsel 41 Ccode comes from Lrec and Ecode from Fields(0). Otherwise
                    ' Fields(0) and Fields(1) supply the two codes.
                    If Lsel = 41 Then
                        RstRslt2.Open("Select Eemail From ErgRest Where Ccode='" & Replace(Lrec, "'", "''") & "' And Ecode='" & Replace(CStr(RstRslt1.Fields(0).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    Else
                        RstRslt2.Open("Select Eemail From ErgRest Where Ccode='" & Replace(CStr(RstRslt1.Fields(0).Value), "'", "''") & "' And Ecode='" & Replace(CStr(RstRslt1.Fields(1).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    End If
                    ' Nothing is sent unless a row exists and its address is not blank. Only Lsel
                    ' 2 with Lcrypt set calls CryptPdf before sending.
                    If RstRslt2.RecordCount > 0 Then
                        If Trim(CStr(RstRslt2.Fields(0).Value)) <> "" Then
                            If Lcrypt And Lsel = 2 Then CryptPdf()
                            If EmailTyp = 1 Then
                                Wstr = "Καλημέρα σας. Σας αποστέλλω τις αποδείξεις πληρωμών του μήνα. Ευχαριστώ"
                                ' The sender is also given as a second To, so a copy goes back to
                                ' the sender. The body is FlEmail or a default text for Lsel 2,
                                ' Wstr for Lsel 41 and a fixed text otherwise. The user, password
                                ' and port switches are added only when they have a value.
                                DosStr = My.Application.Info.DirectoryPath & "\SmtpMail From=" _
                                      & GlParam.Uemail & " To=" & QuoteArg(Trim(CStr(RstRslt2.Fields(0).Value))) & " To=" & GlParam.Uemail _
                                      & " Body=" & Chr(34) & IIf(Lsel = 2, IIf(FlEmail = "", "Αποδειξη Πληρωμής", FlEmail), IIf(Lsel = 41, Wstr, "Βεβαίωση Αποδοχών")) _
                                      & Chr(34) & " Subject=" & Chr(34) & IIf(Lsel = 2 Or Lsel = 41, "Αποδειξη Πληρωμής", "Βεβαίωση Αποδοχών") & Chr(34) & " Attachment=" & Chr(34) & FlExtName _
                                      & Chr(34) & " Server=" & Chr(34) & GlParam.Smtp & Chr(34) & IIf(Trim(GlParam.Usr) <> "", " user=" & GlParam.Usr, "") _
                                      & IIf(Trim(GlParam.Pws) <> "", " password=" & GlParam.Pws, "") & IIf(GlParam.Port <> 0, " port=" & GlParam.Port, "") & " " _
                                      & GlParam.Asfal & " License=YOUR_SMTPMAIL_LICENSE_KEY"
                                Shell(DosStr, vbNormalFocus)
                            Else
                                ' The mail client is created late-bound, one mail item is sent
                                ' with the PDF attached, and the application is then closed and
                                ' its references released.
                                Email = CreateObject("Outlook.Application")
                                Item = Email.CreateItem(0) ' Creates mail Item
                                Item.To = CStr(RstRslt2.Fields(0).Value)
                                Item.BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                                Item.Body = FlEmail
                                If Lsel <> 4 Then
                                    Item.Subject = Trim("Αποδειξη Πληρωμής")
                                Else
                                    Item.Subject = Trim("Βεβαιώσεις Αποδοχών")
                                End If
                                Attach = Item.Attachments.Add(FlExtName, Outlook.OlAttachmentType.olByValue)
                                CType(Item, Outlook._MailItem).Send()
                                CType(Email, Outlook._Application).Quit()
                                Attach = Nothing
                                Item = Nothing
                                Email = Nothing
                            End If
                        End If
                    End If
                    If Lsel = 4 Then RstRslt1.MoveNext()
                    RstRslt2.Close()
                    ' The Pdf object is cleared and PdfPage reset, so each employee gets a file
                    ' holding only their own pages.
                    Pdf.Clear()
                    PdfPage = 0
                    If Lsel = 2 Then PrtApodixi.ProgBar.Value = PrtApodixi.ProgBar.Value + 1
                    Delay(5)
                End If

                ' Only Lsel 6 goes round again, and only while RstRslt1 has rows. Every other
                ' selection makes one pass per call.
                NextPage()
                If RstRslt1.EOF Then Exit Do
                If Lsel <> 6 Then Exit Do
                Bw = False
            Loop
            Kill(FlPdf)
        End If

    End Sub

    ''' <summary>
    ''' Embedded double quotes and trailing backslashes are removed before the value is wrapped in
    ''' quotes. A trailing backslash would escape the closing quote under the usual Windows
    ''' command-line parsing. For example, a"b\ becomes "ab".
    ''' </summary>
    Private Function QuoteArg(ByVal Value As String) As String
        Return Chr(34) & Replace(Value, Chr(34), "").TrimEnd("\"c) & Chr(34)
    End Function

    Private Sub PrtEnt()
        ' Error 438 (object does not support the property or method) resumes at the next
        ' statement, and any other error shows its description.
        On Error GoTo L3

        ' FixPrinter runs only when no printer has been chosen yet, and if the user still picks
        ' none, nothing is printed.
        If Not PrtSelected Then
            FixPrinter()
            If PrtSelected = False Then Exit Sub
        End If
        ' Duplex applies only to the three-page forms and only when the checkbox is ticked.
        If (Lsel = 10 Or (Lsel >= 12 And Lsel <= 14) Or Lsel = 20 _
             Or (Lsel >= 22 And Lsel <= 24)) And PrtDuplex.CheckState = CheckState.Checked Then _
             ComDlgPrint.Document.PrinterSettings.Duplex = Drawing.Printing.Duplex.Vertical

        If (Lsel = 6 Or Lsel = 7 Or Lsel = 36) And La3 Then
            Printer.PaperSize = 8
            For Each Ps As Drawing.Printing.PaperSize In ComDlgPrint.Document.PrinterSettings.PaperSizes
                ' Every A3 entry that matches is assigned in turn, so the last one in the list
                ' wins.
                If Ps.Kind = Drawing.Printing.PaperKind.A3 Then ComDlgPrint.Document.DefaultPageSettings.PaperSize = Ps
            Next
        End If
        Do
            ' This portrait list is not the PDF A4 list: it adds 37, 38, 45 and 48, and takes 31
            ' without the Pages limit.
            If Lsel <= 2 Or Lsel = 3 And Pages = 0 Or Lsel = 4 And YpalOrom <> 0 _
               Or Lsel = 5 Or (Lsel >= 10 And Lsel <= 14) Or Lsel = 18 Or Lsel = 19 _
               Or (Lsel >= 20 And Lsel <= 24) Or Lsel = 28 Or Lsel = 44 _
               Or Lsel = 30 Or Lsel = 31 Or Lsel = 33 Or Lsel = 34 _
               Or Lsel = 37 Or Lsel = 38 Or Lsel = 41 Or Lsel = 42 Or Lsel = 45 _
               Or Lsel = 46 Or Lsel = 48 Then
                ComDlgPrint.Document.DefaultPageSettings.Landscape = False
            Else
                ComDlgPrint.Document.DefaultPageSettings.Landscape = True
            End If

            Select Case Lsel ' ******************************************************

                ' The form is drawn for Pages 0, 1 and 2 into Pict(1) to Pict(3) before a single
                ' print job.
                Case 10, 12 To 14, 20, 22 To 24
                    Pages = 0
                    Do
                        If Lsel = 10 Or Lsel = 20 Then ShowBebeosh()
                        If Lsel = 12 Or Lsel = 22 Then ShowOikApox()
                        If Lsel = 13 Or Lsel = 23 Then ShowAnagelia()
                        If Lsel = 14 Or Lsel = 24 Then ShowKatagelia()
                        Pict(Pages + 1).Image = Pict(0).Image
                        Pages += 1
                    Loop Until Pages > 2
                    J = -1
                    ' The handler is attached just before Print and removed right after. If it
                    ' were left attached, the next call would add it a second time and each page
                    ' event would run twice.
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage

                Case 19, 44
                    Pages = 0
                    Do
                        ShowEntypo()
                        Pict(Pages + 1).Image = Pict(0).Image
                        Pages += 1
                    Loop Until Pages > 1
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage

                ' Three portrait pages print as one job, then a fourth is drawn with Pages 3 and J
                ' 2 and printed on its own in landscape.
                Case 31, 42
                    Pages = 0
                    Do
                        ShowEntypo()
                        Pict(Pages + 1).Image = Pict(0).Image
                        Pages += 1
                    Loop Until Pages > 2
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage

                    Pages = 3
                    J = 2
                    ShowEntypo()
                    Pict(Pages + 1).Image = Pict(0).Image
                    ComDlgPrint.Document.DefaultPageSettings.Landscape = True
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage

                Case 39, 40

                    ' Five slots, ApodNo 0 to 4, are checked. Only slots with a nonzero ApodSums
                    ' are drawn, and the others are not redrawn.
                    ApodNo = 0
                    Do
                        If ApodSums(ApodNo) <> 0 Then
                            ShowEntypo()
                            ComDlgPrint.Document.DefaultPageSettings.Landscape = True
                            Pict(ApodNo + 1).Image = Pict(0).Image
                        End If
                        ApodNo += 1
                    Loop Until ApodNo > 4
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage

                Case 43

                    RecPg = 0
                    ' Printing for Lsel 43 starts from the row bookmarked in RecNos(0).
                    RstRslt1.Bookmark = RecNos(RecPg)
                    ShowApogrApasx()
                    Pict0.Image = Pict0.Image
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    If RstRslt1.EOF Then Exit Do
                    NextPage()

                Case 143

                    ' The row counter and Wdate are reset and RstRslt1 is rewound, so the page is
                    ' drawn from the first row.
                    ErgCnt = 0
                    Wdate = DateTime.FromOADate(0)
                    RstRslt1.MoveFirst()
                    ShowDeltApasx()
                    Pict0.Image = Pict0.Image
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    If RstRslt1.EOF Then Exit Do
                    NextPage()

                Case 6, 7, 36

                    Pict0.Image = Pict0.Image
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    If RstRslt1.EOF Then Exit Do
                    NextPage()


                Case 8 ' Έκθεση Υπερωριών
                    ComDlgPrint.Document.DefaultPageSettings.Landscape = True
                    Pict0.Image = Pict0.Image
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    If RstRslt1.EOF Then Exit Do
                    NextPage()
                Case Else

                    Pict0.Image = Pict0.Image
                    J = -1
                    AddHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    ComDlgPrint.Document.Print()
                    RemoveHandler ComDlgPrint.Document.PrintPage, AddressOf PrintPage
                    If RstRslt1.EOF Then Exit Do
                    NextPage()
            End Select  ' ******************************************************
            ' Lsel 6, 7 and 36 print page after page until RstRslt1 reaches EOF. Every other
            ' selection stops after one job.
            If Lsel <> 6 And Lsel <> 7 And Lsel <> 36 Then Exit Do
            Dim Lstr As Boolean = False
        Loop
        Pict0.Focus()
        Exit Sub
L3:
        If Err.Number = 438 Then Resume Next
        MsgBox(Err.Description)
        On Error GoTo 0

    End Sub

End Class
