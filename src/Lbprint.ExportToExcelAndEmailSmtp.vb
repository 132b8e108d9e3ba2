' Exports the current report, held in the shared PrtLines, PrtKeys and WinTitles arrays, either to
' an Excel workbook through COM automation or as an e-mail attachment sent by an external SmtpMail
' program. ExportToExcel asks for a file name, writes the title rows first and then each detail
' line cut into cells by the FldStart/FldLen tables, and saves the workbook. ExportToEmailSmtp
' checks that the report covers one company and reads that company's address. It builds the
' attachment with ToFile, 7za or ExportToPdf and then launches SmtpMail. Both methods route
' success and errors to an Exitp label that releases what they opened.
Imports System.Globalization
Imports System.Threading
Imports System.Runtime.InteropServices
Imports ADODB
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form

    Public Sub ExportToExcel()

        ' Cc counts the title rows written; Col is the WinTitles layout index read from each
        ' detail line. Both are Byte, so a value above 255 raises an error that goes to ErrHandl.
        Dim Col, Cc As Byte
        Dim FlExtName As String
        Dim Selex As Excel.Application
        Dim XlSheet As Excel.Workbook
        Dim XlWksht As Excel.Worksheet

        On Error GoTo ErrHandl

        ' The el-GR culture also makes IsNumeric and CDbl below read the comma as the decimal
        ' separator.
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture("el-GR") ' Αποφυγή προβλημάτων με την Ημερομηνία

        Me.ComDlgSave.Title = "Ονομα αρχείου εκτύπωσης"
        If GlbPath <> "" Then
            Me.ComDlgSave.FileName = GlbPath & "Prt.Xls"
        Else
            Me.ComDlgSave.FileName = My.Application.Info.DirectoryPath & "\Prt.Xls"
        End If
        MyResult = Me.ComDlgSave.ShowDialog() ' Εμφάνιση Dialog.
        ' This is set only after the dialog has closed, so it affects later showings; the
        ' overwrite question for this save is asked below with Dir.
        Me.ComDlgSave.OverwritePrompt = False
        If MyResult = DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.Critical)
            GoTo Exitp
        End If

        ' Scans backwards for the last backslash so GlbPath keeps the chosen folder, with its
        ' trailing backslash, as the next default; "C:\Rep\Prt.Xls" gives "C:\Rep\". If there is
        ' no backslash, GlbPath stays unchanged.
        I = Len(Me.ComDlgSave.FileName)
        While I >= 1
            If Mid(ComDlgSave.FileName, I, 1) = "\" Then
                GlbPath = Microsoft.VisualBasic.Left(ComDlgSave.FileName, I)
                Exit While
            End If
            I = I - 1
        End While

        FlExtName = ComDlgSave.FileName

        ' Excel is started before the existence check, so a cancel at that check still passes
        ' through Exitp, which quits it.
        Selex = CreateObject("Excel.Application")
        XlSheet = Selex.Workbooks.Add
        XlWksht = XlSheet.ActiveSheet

        If Dir(FlExtName) <> "" Then
            If MsgBox("To αρχείο υπάρχει ήδη.", MsgBoxStyle.OkCancel + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ !!!") = MsgBoxResult.Cancel Then
                GoTo Exitp
            End If
            Kill(FlExtName)
        End If
        Selex.ErrorCheckingOptions.NumberAsText = True
        XlWksht.Cells.HorizontalAlignment = Excel.Constants.xlLeft
        ' All cells default to text so titles and non-numeric fields keep their exact characters;
        ' numeric detail cells get their own format below.
        XlWksht.Cells.NumberFormat = "@"
        Cc = 0    'Τυπώνουμε τους τίτλους
        ' Only titles that are non-blank and flagged in Ekt get a row. Each is split into up to 30
        ' columns using the start and length pairs of its own layout.
        For I = 0 To PrtTit - 1
            If Len(Trim(WinTitles.Tit(I))) <> 0 And WinTitles.Ekt(I) Then
                Cc = Cc + 1
                For J = 0 To 29
                    If WinTitles.FldStart(I, J) <> 0 And WinTitles.FldLen(I, J) <> 0 Then
                        XlWksht.Cells(Cc, J + 1).Font.ColorIndex = 3
                        XlWksht.Cells(Cc, J + 1).Font.Bold = True
                        XlWksht.Cells(Cc, J + 1).Font.Name = "Courier New"
                        XlWksht.Cells(Cc, J + 1).Font.Size = 10
                        XlWksht.Cells(Cc, J + 1).Value = Mid(WinTitles.Tit(I), WinTitles.FldStart(I, J), WinTitles.FldLen(I, J))
                    End If
                Next J
            End If
        Next I

        'Now print the detail lines
        PrtIndex = 0
        Do Until False
            ' The layout index is the fifth character from the end of the line; for a 60-character
            ' line that is Mid(line, 56, 1). Val of a non-digit gives 0.
            Col = Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 4, 1))
            'Εδώ αρχίζει να παίρνει κάθε γραμμή στοιχεία για εκτύπωση
            For J = 0 To 29
                If WinTitles.FldStart(Col, J) <> 0 And WinTitles.FldLen(Col, J) <> 0 Then
                    ' Attr codes 1 and 5 mean bold, 2 and 6 italic, 3 and 7 underline; any other
                    ' code leaves the font plain.
                    XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Font.Bold = (WinTitles.Attr(Col, J) = 1 Or WinTitles.Attr(Col, J) = 5)
                    XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Font.Italic = (WinTitles.Attr(Col, J) = 2 Or WinTitles.Attr(Col, J) = 6)
                    XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Font.Underline = (WinTitles.Attr(Col, J) = 3 Or WinTitles.Attr(Col, J) = 7)
                    XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Font.Name = "Courier New"
                    XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Font.Size = 10
                    ' A field becomes a number only if IsNumeric accepts it and it has a comma or
                    ' is at most 5 characters trimmed. "12,50" is stored as 12.5 with two
                    ' decimals, and "42" as 42, while a comma-free "1234567" stays text.
                    If IsNumeric(Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J))) And ((InStr(1, Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J)), ",") <> 0) Or (Len(Trim(Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J)))) <= 5)) Then
                        XlWksht.Cells(PrtIndex + Cc + 1, J + 1).HorizontalAlignment = Excel.Constants.xlRight
                        If InStr(1, Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J)), ",") Then
                            XlWksht.Cells(PrtIndex + Cc + 1, J + 1).NumberFormat = "#,###,##0.00"
                        Else
                            XlWksht.Cells(PrtIndex + Cc + 1, J + 1).NumberFormat = "####0"
                        End If
                        XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Value = CDbl(Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J)))
                    Else
                        XlWksht.Cells(PrtIndex + Cc + 1, J + 1).Value = Mid(PrtLines(PrtIndex), WinTitles.FldStart(Col, J), WinTitles.FldLen(Col, J))
                    End If
                End If
            Next J
            'Για όσες γραμμές επαναλαμβάνονται
            If PrtIndex = PrtCount - 1 Then
                Exit Do
            Else
                PrtIndex = PrtIndex + 1
            End If
        Loop
        ' Only columns B to Z are fitted; column A keeps its width.
        XlWksht.Columns("B:Z").AutoFit()
        XlWksht.SaveAs(FlExtName)
        XlSheet.Close()
        Selex.Application.Quit()
        Selex = Nothing
        MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εξαγωγή στοιχείων")
        GoTo Exitp
ErrHandl:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
' After a successful save Selex is already Nothing, so this cleanup only acts when an error or a
' cancel left Excel open; it then closes the workbook without saving.
Exitp:
        ' GoTo -1 ends a handled error, so On Error Resume Next can skip a failing close.
        On Error GoTo -1
        On Error Resume Next
        If Selex IsNot Nothing Then
            If XlSheet IsNot Nothing Then XlSheet.Close(False)
            Selex.Quit()
        End If
        XlWksht = Nothing
        XlSheet = Nothing
        Selex = Nothing
        On Error GoTo 0
    End Sub


    ''' <summary>
    ''' Sends the report to one company's stored address, after the user confirms the address and
    ''' picks plain, zipped or PDF attachment.
    ''' </summary>
    Public Sub ExportToEmailSmtp()

        Dim Cmd1Fle, TFile As String
        Dim Cmd1Str As String
        Dim TFileExt As String
        Dim CompName(1) As String
        Dim Rs As New ADODB.Recordset
        Dim TEmail As String
        Dim KeyFrom As Byte
        Dim TDot As Byte

        ' An SMTP server and the user's own address are both needed to build the mailer command
        ' line.
        If GlParam.Smtp = "" Or GlParam.Uemail = "" Then
            ErrMess(17, "", "", 0)
            Exit Sub
        End If

        ' Finds which of the ten print forms is LbCompDt. In each PrtKeys entry its key occupies
        ' 47 characters starting at KeyFrom*47+1, so KeyFrom 2 reads characters 95 to 141.
        For I = 0 To 9
            If PrtFrm(I) = "LbCompDt" Then
                KeyFrom = I
                For K = 0 To PrtCount - 1
                    If Trim(Mid(PrtKeys(K), KeyFrom * 47 + 1, 47)) <> "" Then
                        CompName(0) = Trim(Mid(PrtKeys(K), KeyFrom * 47 + 1, 47))
                        Exit For
                    End If
                Next K
                For K = PrtCount - 1 To 0 Step -1
                    If Trim(Mid(PrtKeys(K), KeyFrom * 47 + 1, 47)) <> "" Then
                        CompName(1) = Trim(Mid(PrtKeys(K), KeyFrom * 47 + 1, 47))
                        Exit For
                    End If
                Next K
                Exit For
            End If
        Next I

        ' The first and last non-blank company keys differ only when the report spans more than
        ' one company, which has no single recipient.
        If CompName(0) <> CompName(1) Then
            ErrMess(109, "", "", 0)
            Exit Sub
        End If

        On Error GoTo ErrHand
        ' Doubling quotes keeps the company code inside the SQL string literal.
        Rs.Open("Select Cemail From Company Where Ccode='" & Replace(CompName(0), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Rs.RecordCount > 0 Then
            ' The stored address is the default; an emptied box or Cancel ends without sending.
            TEmail = InputBox("Διεύθυνση αποστολής", "Αποστολή E-Mail", Rs.Fields(0).Value)
            If TEmail = "" Then
                GoTo Exitp
            End If
            PopStr = "Συνημμένο|Συμπιεσμένο|Pdf|Έξοδος|"
            LbPopUp.ShowDialog()
            ' 0 and 4 (Έξοδος) end without sending; 1 to 3 follow the menu order in PopStr.
            If PopSelected = 4 Or PopSelected = 0 Then GoTo Exitp
            Select Case PopSelected
                Case 1
                    ToFile(1, 1, TFile)
                    Cmd1Fle = TFile
                Case 2
                    ToFile(1, 1, TFile)
                    ' The extension is replaced only when the last dot comes after the last
                    ' backslash: "C:\T\Rep.txt" gives "C:\T\Rep.Zip", while a dot only in a folder
                    ' name appends ".Zip".
                    TDot = InStrRev(TFile, ".")
                    If TDot > InStrRev(TFile, "\") Then
                        Cmd1Fle = Microsoft.VisualBasic.Left(TFile, TDot) & "Zip"
                    Else
                        Cmd1Fle = TFile & ".Zip"
                    End If
                    ' Both paths are quoted so names with spaces stay single arguments to 7za.
                    Cmd1Str = My.Application.Info.DirectoryPath & "\7za a " & Chr(34) & Cmd1Fle & Chr(34) & " " & Chr(34) & TFile & Chr(34)
                    Shell(Cmd1Str, AppWinStyle.Hide, True)
                    ' Shell waits for 7za to finish the archive before it is attached.
                Case 3
                    ExportToPdf(False)
                    Cmd1Fle = FlExtName
            End Select
            If Cmd1Fle <> "" Then
                ' Quotes and spaces are stripped from the address so it stays one argument. The
                ' sender is added as a second To, and user, password and port are passed only when
                ' set.
                TFileExt = My.Application.Info.DirectoryPath & "\SmtpMail From=" & GlParam.Uemail _
                        & " To=" & Replace(Replace(TEmail, Chr(34), ""), " ", "") _
                        & " To=" & GlParam.Uemail _
                        & " Body=" & Chr(34) & Trim(WinTitles.Tit(0)) & Chr(34) _
                        & " Subject=" & Chr(34) & Trim(WinTitles.Tit(0)) & Chr(34) _
                        & " Attachment=" & Chr(34) & Cmd1Fle & Chr(34) _
                        & " Server=" & Chr(34) & GlParam.Smtp & Chr(34) _
                        & IIf(Trim(GlParam.Usr) <> "", " user=" & GlParam.Usr, "") _
                        & IIf(Trim(GlParam.Pws) <> "", " password=" & GlParam.Pws, "") _
                        & IIf(GlParam.Port <> Nothing, " port=" & GlParam.Port, "") & " " _
                        & GlParam.Asfal & " License=LICENSE_KEY Gui"
                ' This Shell does not wait, so the method returns while the mailer is still
                ' running.
                Shell(TFileExt, AppWinStyle.NormalFocus)
            End If
        Else
            ErrMess(37, "", "", 0)
        End If
        GoTo Exitp
ErrHand:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
Exitp:
        On Error GoTo 0
        ' The recordset is closed only when open, because an error before or during Open leaves it
        ' closed.
        If Rs.State <> ObjectStateEnum.adStateClosed Then Rs.Close()
        Rs = Nothing
    End Sub

    End Class
