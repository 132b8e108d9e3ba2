' Sends the printed report through Outlook as plain text, an attached file, a zipped file or a
' PDF, and also collects report lines and renders them to PDF. PutLine fills the parallel PrtLines
' and PrtKeys arrays. ExportToEmailOutLook reads the company key from PrtKeys, looks up that
' company's address, asks for the format, and then calls ToFile or ExportToPdf to build the
' attachment. ExportToPdf draws each page through PictPages into Pict and embeds it as an image.
' On load, the form hooks every control's Click so that clicking the control activates the form.
Imports adodb
Imports Outlook = Microsoft.Office.Interop.Outlook

Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    Public Sub ExportToEmailOutLook()
        Dim Dirs As String
        Dim Body As Outlook.Application
        Dim OutMsg As Outlook.MailItem
        Dim Attachments As Outlook.Attachment
        Dim DosCmd, ItemAddr, ZipName As String
        Dim ZipItem, LineFld As Byte
        Dim RecSet As New Recordset
        Dim KeyVal(1) As String

        ' Determine the company (if all items come from this company)
        I = 0
        Do
            If PrtFrm(I) = "LbCompDt" Then
                LineFld = I
                For K = 0 To PrtCount - 1
                    If Trim(Mid(PrtKeys(K), (LineFld * 47) + 1, 47)) <> "" Then
                        KeyVal(0) = Trim(Mid(PrtKeys(K), (LineFld * 47) + 1, 47))
                        Exit For
                    End If
                Next K
                For K = PrtCount - 1 To 0 Step -1
                    If Trim(Mid(PrtKeys(K), (LineFld * 47) + 1, 47)) <> "" Then
                        KeyVal(1) = Trim(Mid(PrtKeys(K), (LineFld * 47) + 1, 47))
                        Exit For
                    End If
                Next K
                Exit Do
            End If
            I += 1
        Loop While I <= 9

        ' Only the first and last keys are compared, so differing keys between them go unchecked.
        If KeyVal(0) <> KeyVal(1) Then
            ErrMess(109, "", "", 0)       ' More than one different key in Outlook request
            Exit Sub
        End If
        On Error GoTo ErrLbl       ' Continue at Error label
        ' Single quotes are doubled to keep the code inside the SQL literal. The keyset cursor
        ' makes RecordCount usable.
        RecSet.Open("Select Cemail From Company Where Ccode='" & Replace(KeyVal(0), "'", "''") & "'", MisCon,
                    CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RecSet.RecordCount > 0 Then
            Body = CreateObject("Outlook.Application")
            OutMsg = Body.CreateItem(Outlook.OlItemType.olMailItem)
            ' The company's Cemail is offered as the default address. An empty reply, which
            ' includes Cancel, leaves without sending.
            ItemAddr = InputBox("Διεύθυνση αποστολής", "Αποστολή E-Mail", CStr(RecSet.Fields(0).Value))
            If ItemAddr = "" Then GoTo ExitLbl

            ' Ask for Body or Attachments
            PopStr = "Κείμενο|Συνημμένο|Συμπιεσμένο|Pdf|Έξοδος|"
            LbPopUp.ShowDialog()
            ' Choice 5 is the fifth menu entry (exit), and 0 means nothing was picked.
            If PopSelected = 5 Or PopSelected = 0 Then Exit Sub

            OutMsg.To = ItemAddr
            OutMsg.Subject = Trim(WinTitles.Tit(0))

            Select Case PopSelected
                Case 1
                    OutMsg.BodyFormat = Outlook.OlBodyFormat.olFormatPlain
                    ' Title 0 has already become the subject, so only titles 1 to PrtTit-1 go in
                    ' the body. Every line is cut to FlLen-1 characters.
                    For I = 1 To PrtTit - 1
                        OutMsg.Body = OutMsg.Body & Strings.Left(WinTitles.Tit(I), FlLen - 1) & vbCrLf
                    Next
                    OutMsg.Body = OutMsg.Body & StrDup(FlLen, "-") & vbCrLf
                    PrtIndex = 0
                    ' The loop body runs before the end test, so at least PrtLines(0) is always
                    ' added.
                    Do
                        OutMsg.Body = OutMsg.Body & Strings.Left(PrtLines(PrtIndex), FlLen - 1) & vbCrLf
                        If PrtIndex = PrtCount - 1 Then Exit Do
                        PrtIndex += 1
                        Continue Do
                    Loop
                    ' The call goes through _MailItem because on MailItem, Send clashes with the
                    ' Send event.
                    CType(OutMsg, Outlook._MailItem).Send()
                Case 2
                    ' ToFile returns the path of the written file in Dirs.
                    ToFile(1, 1, Dirs)
                    Attachments = OutMsg.Attachments.Add(Dirs, Outlook.OlAttachmentType.olByValue)
                    CType(OutMsg, Outlook._MailItem).Send()
                Case 3
                    ToFile(1, 1, Dirs)
                    ' The name is cut at the last dot of the file name, keeping the dot, so "Prt.Txt"
                    ' becomes "Prt.Zip".
                    ZipItem = InStrRev(Dirs, ".")
                    ' If the last dot comes before the last backslash, the dot belongs to a
                    ' folder, so ".Zip" is appended instead; for example, "C:\a.b\Prt" becomes
                    ' "C:\a.b\Prt.Zip". ZipItem is a Byte, so a dot position above 255 raises an
                    ' error that goes to ErrLbl.
                    If ZipItem > InStrRev(Dirs, "\") Then
                        ZipName = Strings.Left(Dirs, ZipItem) & "Zip"
                    Else
                        ZipName = Dirs & ".Zip"
                    End If

                    ' Both paths are quoted so that spaces survive. The "a" command adds Dirs to
                    ' the archive.
                    DosCmd = """" & My.Application.Info.DirectoryPath & "\7za"" a """ & ZipName & """ """ & Dirs & """"
                    ' Shell waits for 7za to finish, so the archive is complete before it is
                    ' attached.
                    Shell(DosCmd, AppWinStyle.Hide, True)

                    Attachments = OutMsg.Attachments.Add(ZipName, Outlook.OlAttachmentType.olByValue)
                    CType(OutMsg, Outlook._MailItem).Send()
                Case 4
                    ' With False, ExportToPdf re-raises its errors, so a failure jumps to ErrLbl
                    ' here and nothing is sent.
                    ExportToPdf(False)
                    Attachments = OutMsg.Attachments.Add(FlExtName, Outlook.OlAttachmentType.olByValue)
                    CType(OutMsg, Outlook._MailItem).Send()
            End Select
            CType(Body, Outlook._Application).Quit()
        Else
            ErrMess(37, "", "", 0)        ' Company record not found
        End If
        RecSet.Close()
        GoTo ExitLbl
ErrLbl:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
ExitLbl:
        ' Attachments is assigned only for choices 2 to 4.
        If PopSelected >= 2 Then Attachments = Nothing
        OutMsg = Nothing
        Body = Nothing
        On Error GoTo 0
        RecSet = Nothing
    End Sub

    Public Sub PutLine(OneLine As String, Optional Keys As String = "")
        ' Lines beyond MaxPrtLines are dropped silently. Each key is stored at the same index as
        ' its line.
        If (PrtCount + 1) > MaxPrtLines Then Exit Sub
        PrtCount += 1
        PrtLines(PrtCount - 1) = OneLine
        PrtKeys(PrtCount - 1) = Keys
        ' Pumping messages every 100 lines keeps the window responsive during long reports.
        If (PrtCount Mod 100) = 0 Then Application.DoEvents()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Controls whose names start with "Find", and all buttons, do not activate the form.
        If Strings.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub Lbprint_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim LocContrls As New List(Of Control)
        ' GetNextControl walks the tab order, nested controls included, collecting every control
        ' so that each one gets the click handler.
        Dim Cntrl As Control = Me.GetNextControl(Me, True)

        LocContrls.Add(Cntrl)
        While Cntrl IsNot Nothing
            Cntrl = Me.GetNextControl(Cntrl, True)
            If Cntrl IsNot Nothing Then LocContrls.Add(Cntrl)
        End While

        For Each Ctrl As Control In LocContrls
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next

        Top = 10
        Left = 10
        Width = 10
        Height = 10
        Pict.Width = 10
        Pict.Height = 10
        TxtLbl.Visible = False
        ApoSel.Visible = False
        EosSel.Visible = False
    End Sub

    ' ****************************************************************
    '
    '       Purpose:    To export the printing forms to Pdf
    '
    '       Created:        21 NOV 2008
    Private Sub ExportToPdf(ByVal ShowMess As Boolean)
        Dim PressOK As Boolean
        Dim PictName As String
        Dim PageNo, PicNo As Short
        Dim PdfPcPageNo As Integer

        On Error GoTo ErrLbl         ' Continue at Error label
        ' Zoom is reset to 0 so that the page images are captured at base scale.
        If ZoomNo <> 0 Then
            ZoomNo = 0
            FixZoom(True)
        End If
        FlExtName = "Prt.Pdf"
        ' FlExtName holds the default name before the file dialog, and afterwards it names the
        ' saved PDF. Returning False writes nothing.
        PressOK = GetFile("", "")
        If PressOK = False Then Exit Sub

        PictName = Replace(GlbPath, "\", "/") & "Pdf.Bmp"
        Pdf.Clear()
        ' Reports wider than 132 columns need A3.
        If Prtlen > 132 Then
            Pdf.DefaultPageSize = PDFBuilderX.TxPageSize.PageSize_A3
        Else
            Pdf.DefaultPageSize = PDFBuilderX.TxPageSize.PageSize_A4
        End If
        PageNo = 0
        PrtIndex = 0
        PictPageNo = 0
        ' Each pass draws the next page from PrtIndex into Pict, saves it as a temporary bitmap,
        ' and places it on a new PDF page scaled by 160. The loop stops once PrtIndex reaches
        ' PrtCount.
        Do
            PictPages()
            PageNo += 1
            Pdf.AddPage(PageNo)
            Pdf.ReleaseBMPHandle = False
            Pict.Image.Save(PictName, System.Drawing.Imaging.ImageFormat.Bmp)
            PicNo = Pdf.AddImageFile(PictName)
            PdfPcPageNo = Pdf.ApplyResource(PageNo, PicNo)
            Pdf.ScaleObject(PageNo, PdfPcPageNo, 160)
            If PrtIndex >= (PrtCount) Then Exit Do
        Loop                          ' Repeat the previous actions
        Pdf.SaveToFile(FlExtName)
        ' The temporary bitmap is deleted once the PDF is written.
        Kill(PictName)
        ErrMess(43, "", "", 0)       ' Message for media generation
        GoTo ExitLbl
ErrLbl:
        ' When ShowMess is False, the error goes back to the caller instead of being shown here.
        If Not ShowMess Then Err.Raise(Err.Number, Err.Source, Err.Description)
        MsgBox(Err.Description, MsgBoxStyle.Critical)
ExitLbl:
        On Error GoTo 0
    End Sub
End Class
