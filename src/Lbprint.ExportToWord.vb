' Exports the buffered print lines to a new Word document and repeats headers and titles on each
' page. ExportToWord asks for a file name, starts Word, and sets margins and orientation from the
' line width FlLen. It then writes PrtLines from index 0 to PrtCount-1 in Courier New.
' ExportTitlesToWord writes the page header and title block. Both methods share the counters
' FlLinNo and FlPageNo, which ExportTitlesToWord advances as it writes. The fourth character from
' the end of each print line is a marker that controls paging.
Imports word = Microsoft.Office.Interop.Word
Partial Public Class Lbprint
    Inherits System.Windows.Forms.Form
    Public Sub ExportToWord()
        Dim Size As Byte, SizePerPage As Byte
        Dim ToSave As String
        Dim MyWord As word.Application, MyDoc As word.Document, MyRng As word.Range
        On Error GoTo MyExit
        FlPageNo = 0
        ComDlgSave.Title = "Ονομα αρχείου εκτύπωσης"
        If GlbPath <> "" Then ComDlgSave.FileName = GlbPath & "Prt.Doc" Else ComDlgSave.FileName = My.Application.Info.DirectoryPath & "\Prt.Doc"
        MyResult = ComDlgSave.ShowDialog
        ComDlgSave.OverwritePrompt = False
        If MyResult = DialogResult.Cancel Then
            MsgBox("Η ενέργεια ακυρώθηκε.", MsgBoxStyle.Critical)
        Else
            ' Scans backwards for the last backslash so GlbPath keeps the chosen folder, with its
            ' trailing backslash, as the default for the next export.
            For I = Len(ComDlgSave.FileName) To 1 Step -1
                If Mid(ComDlgSave.FileName, I, 1) = "\" Then
                    GlbPath = Microsoft.VisualBasic.Left(ComDlgSave.FileName, I)
                    Exit For
                End If
            Next
            ToSave = ComDlgSave.FileName
            MyWord = CreateObject("Word.Application")
            MyDoc = MyWord.Documents.Add()
            With MyDoc
                MyRng = .Range(0, 0)
            End With
            ' An existing file is deleted only after the user confirms; Cancel jumps straight to
            ' the cleanup at MustExit.
            If Dir(ToSave) <> "" Then
                If MsgBox("To αρχείο υπάρχει ήδη.", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ !!!") = MsgBoxResult.Cancel Then GoTo MustExit
                Kill(ToSave)
            End If
            With MyDoc.PageSetup
                .LeftMargin = 60
                .RightMargin = 60
                .TopMargin = 60
                .BottomMargin = 60
            End With
            ' Font size and lines per page come from the line width. For example, FlLen 100 is
            ' portrait: SizePerPage = Int(810/100) = 8 points and Size = Int(560/8) = 70 lines.
            ' FlLen 160 is landscape, giving 6 points and 71 lines.
            If FlLen > 132 Then  'Landscape
                MyDoc.PageSetup.Orientation = word.WdOrientation.wdOrientLandscape
                SizePerPage = Int(1110 / FlLen)
                Size = Int(430 / SizePerPage)
            Else 'Portrait
                MyDoc.PageSetup.Orientation = word.WdOrientation.wdOrientPortrait
                SizePerPage = Int(810 / FlLen)
                Size = Int(560 / SizePerPage)
            End If
            FlLinNo = 0
            ExportTitlesToWord(True, SizePerPage, MyDoc, MyRng)
            PrtIndex = 0
            Do
                ' Font name and size are set again after each insert because InsertAfter extends
                ' MyRng over the new text.
                MyRng.InsertAfter(Microsoft.VisualBasic.Left(PrtLines(PrtIndex), FlLen - 1) & vbCrLf)
                MyRng.Font.Name = "Courier New"
                MyRng.Font.Size = SizePerPage
                FlLinNo += 1
                ' A page counts as full four lines before Size, and no new header is written after
                ' the last line.
                If (FlLinNo >= (Size - 4)) And (PrtIndex < (PrtCount - 1)) Then
                    FlLinNo = 0
                    ExportTitlesToWord(True, SizePerPage, MyDoc, MyRng)
                End If
                ' The marker is the fourth character from the end. "#" forces a new page with its
                ' header. "@" repeats the titles unless the page has just started. "^" adds a
                ' dashed rule.
                Select Case Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 3, 1)
                    Case "#"
                        ExportTitlesToWord(True, SizePerPage, MyDoc, MyRng)
                        FlLinNo = 0
                    Case "@"
                        If FlLinNo <> 0 Then ExportTitlesToWord(False, SizePerPage, MyDoc, MyRng)
                    Case "*"
                        ' For "*", the two characters after the marker are read as a number. A new
                        ' page starts when that number is more than the lines left on the page.
                        If Val(Mid(PrtLines(PrtIndex), Len(PrtLines(PrtIndex)) - 2, 2)) > (Size - FlLinNo) Then
                            ExportTitlesToWord(True, SizePerPage, MyDoc, MyRng)
                            FlLinNo = 0
                        End If
                    Case "^"
                        MyRng.InsertAfter(New String("-", FlLen) & vbCrLf)
                        MyRng.Font.Name = "Courier New"
                        MyRng.Font.Size = SizePerPage
                        FlLinNo += 1
                End Select
                ' The exit test comes after the write, so PrtLines(0) is always written.
                If PrtIndex = (PrtCount - 1) Then Exit Do
                PrtIndex += 1
            Loop
            MyDoc.SaveAs(ToSave)
            MyWord.Application.Quit()
            MsgBox("Η μεταφορά ολοκληρώθηκε.", MsgBoxStyle.Information, "Εξαγωγή στοιχείων")
        End If
        GoTo MustExit
' Any runtime error, including a failed Word call, shows its description and falls through to the
' cleanup.
MyExit:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
MustExit:
        MyRng = Nothing
        MyDoc = Nothing
        MyWord = Nothing
        On Error GoTo 0
    End Sub
    Public Sub ExportTitlesToWord(ByVal DoAll As Boolean, ByVal Size As Byte, ByRef Doc As word.Document, ByRef Rng As word.Range)
        Dim LineLen As String
        If DoAll Then
            ' PageBreakBefore on the last paragraph makes the header start a new page. It is
            ' cleared afterwards so that later paragraphs do not break.
            Doc.Paragraphs.Item(Doc.Paragraphs.Count).PageBreakBefore = True
            LineLen = New String(" ", FlLen)
            If PrtCode <> "" Then Mid(LineLen, 1, Len(PrtCode & " " & PrtEpon)) = PrtCode & " " & PrtEpon
            ' The date is centred. With FlLen 80 it starts at column CInt(70/2) = 35.
            If PrtDate Then Mid(LineLen, CInt((FlLen - 10) / 2), 10) = Format(Sdate, "dd/MM/yyyy")
            FlPageNo += 1
            ' The label and number end one column before the line end. For page 12 the text is 9
            ' characters long and fills columns FlLen-9 to FlLen-1.
            If PrtPage Then Mid(LineLen, FlLen - (Len(CStr(FlPageNo)) + 7), Len(CStr(FlPageNo)) + 7) = "Σελίδα:" & CStr(FlPageNo)
            If (PrtCode <> "") Or PrtDate Or PrtPage Then
                Rng.InsertAfter(LineLen & vbCrLf)
                Rng.Font.Name = "Courier New"
                Rng.Font.Size = Size
                FlLinNo += 1
            End If
            Doc.Paragraphs.Item(Doc.Paragraphs.Count).PageBreakBefore = False
        End If
        ' Blank titles are skipped. Title 0 is centred, and it and the last title are each
        ' followed by a dashed rule. Every line written adds to FlLinNo, so the caller's page
        ' count includes the title block.
        For I = 0 To PrtTit - 1
            If Len(Trim(WinTitles.Tit(I))) Then
                If I = 0 Then
                    ' Centring pads with half the spare width. For example, FlLen 80 and a
                    ' 20-character title give 30 leading spaces.
                    LineLen = New String(" ", (FlLen - Len(Trim(WinTitles.Tit(0)))) / 2) & Trim(WinTitles.Tit(0))
                    Rng.InsertAfter(LineLen & vbCrLf)
                    Rng.Font.Name = "Courier New"
                    Rng.Font.Size = Size
                    FlLinNo += 1
                Else
                    Rng.InsertAfter(WinTitles.Tit(I) & vbCrLf)
                    Rng.Font.Name = "Courier New"
                    Rng.Font.Size = Size
                    FlLinNo += 1
                End If
                If (I = 0) Or (I = (PrtTit - 1)) Then
                    Rng.InsertAfter(New String("-", FlLen) & vbCrLf)
                    Rng.Font.Name = "Courier New"
                    Rng.Font.Size = Size
                    FlLinNo += 1
                End If
            End If
        Next
    End Sub
End Class
