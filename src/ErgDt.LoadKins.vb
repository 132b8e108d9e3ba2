' Handles part of an employee form: it auto-fills an online login and insured-person search in the
' embedded browser, and it lists one employee's yearly pay records in a grid with totals. The
' browser path runs in two stages: DocumentComplete logs in once, then opens the search and starts
' Tmr, and Tmr_Tick fills the search, copies the first result row into the form's fields and
' navigates on. The pay path runs LoadKins, then FixGrd, then GetNext. They share KinRslt, RecNum
' and RecNos, and RecNos maps each grid row to a recordset bookmark so that Grd_DblClick can
' reopen that record.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form

    Private Sub WebBr_DocumentComplete(ByVal eventSender As System.Object, ByVal eventArgs As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebBr.DocumentComplete
        Dim sUrl As String = eventArgs.uRL.ToString
        ' Any failing step below shows its error text and then resumes at the next statement, so a
        ' missing element skips only that step.
        On Error GoTo DocErr
        Dim myDoc As MSHTML.HTMLDocument
        Dim myBtn As MSHTML.HTMLButtonElement
        ' Runs only while FrstPg is False, so the credentials are filled and submitted just once
        ' per session even if the login page reloads.
        If Strings.Left(sUrl, 39) = "https://apps.ika.gr/eAccess/login.xhtml" And Not FrstPg Then
            myDoc = WebBr.Document
            myDoc.getElementsByName("j_username").item(0).value = Trim(IkaCode)
            myDoc.getElementsByName("j_password").item(0).value = Trim(IkaPass)
            ' Submits the form with the first button whose id starts with "j_idt", then stops
            ' scanning.
            For I = 0 To myDoc.all.length - 1
                If myDoc.all.item(I).GetType.Name = "HTMLButtonElementClass" Then
                    myBtn = myDoc.all.item(I)
                    If Strings.Left(myBtn.id, 5) = "j_idt" Then
                        myBtn.click()
                        Exit For
                    End If
                End If
            Next
            FrstPg = True
        End If
        ' On the contracts page, clicks the search button and hands the rest to Tmr after 4000 ms,
        ' so that the search form can finish loading.
        If sUrl = "https://apps.ika.gr/eWorkContracts/faces/secure/contracts.xhtml" Then
            myDoc = WebBr.Document
            myBtn = myDoc.getElementsByName("j_idt69").item(0)
            myBtn.click()
            Application.DoEvents()
            Tmr.Interval = 4000
            Tmr.Enabled = True
        End If
        On Error GoTo 0
        Exit Sub
DocErr:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
        Application.DoEvents()
        Resume Next
    End Sub

    Private Sub Tmr_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tmr.Tick
        On Error GoTo SepErr
        ' Disabled first so each start from DocumentComplete fills the search only once; any error
        ' below jumps to the connection-problem message.
        Tmr.Enabled = False
        Dim sEar As String
        Dim myDoc As MSHTML.HTMLDocument = WebBr.Document
        Dim myLink As MSHTML.HTMLAnchorElement
        Dim myBtn As MSHTML.HTMLButtonElement
        ' PopSelected 1 searches by Eamk. Any other value first switches the filter type by
        ' opening the dropdown and sending Down then Enter, and then searches by Eafm.
        If PopSelected = 1 Then
            myDoc.getElementById("insuredLOVform:insuredLOVfilterAmka").value = Trim(Eamk.Text)
            myBtn = myDoc.getElementById("insuredLOVform:j_idt227")
            myBtn.click()
        Else
            myDoc.getElementById("insuredLOVform:insuredLOVfilterFilterType").click()
            SendKeys.SendWait("{DOWN}{ENTER}")
            Delay(2)
            ' The document is fetched again after each Delay because the page changes after each
            ' click.
            myDoc = WebBr.Document
            myDoc.getElementById("insuredLOVform:insuredLOVfilterAfm").value = Trim(Eafm.Text)
            myBtn = myDoc.getElementById("insuredLOVform:j_idt227")
            myBtn.click()
        End If
        Delay(4)
        myDoc = WebBr.Document
        ' Only the first result row is read: cell 2 is the registry number, and cells 1 and 3 to 8
        ' overwrite the matching form fields.
        sEar = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(2).innerText
        Eamk.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(1).innerText
        Eafm.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(3).innerText
        Eepon.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(4).innerText
        Eonoma.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(5).innerText
        EonomPat.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(6).innerText
        EonomMht.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(7).innerText
        EhmGenDt.Text = myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(8).innerText
        ' Cell 9 chooses EorioAsf: index 0 when it reads "ΝΕΟΣ", index 1 for any other text.
        Dim lNeos As Boolean = (myDoc.getElementById("insuredLOVform:insuredLOVtable_data").Rows(0).cells.item(9).innerText = "ΝΕΟΣ")
        EariMhtr(0).Text = sEar
        TamAriMhtr(0) = sEar
        If lNeos Then
            EorioAsf.SelectedIndex = 0
        Else
            EorioAsf.SelectedIndex = 1
        End If
        myDoc.getElementById("insuredLOVform:j_idt250").click()
        Delay(3)
        myDoc = WebBr.Document
        ' Follows the first anchor whose HTML contains "j_idt22".
        For I = 0 To myDoc.all.length - 1
            If myDoc.all.item(I).GetType.Name = "HTMLAnchorElementClass" Then
                myLink = myDoc.all.item(I)
                If Trim(myLink.outerHTML) <> "" Then
                    If InStr(1, myLink.outerHTML, "j_idt22") Then
                        myLink.click()
                        Exit For
                    End If
                End If
            End If
        Next
        ErrMess(27, "", "", 0)
        GoTo SepEnd
SepErr:
        MsgBox("Πρόβλημα με την σύνδεση. Παρακαλώ δοκιμάστε αργότερα.", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
SepEnd:
        On Error GoTo 0
    End Sub

    Private Sub ZeroProt()
        ' Clears the summary fields, all twelve Phours entries (0 to 11) and only the first four
        ' PhoursSyn entries (0 to 3).
        Phmeres.Text = "0,00"
        Pdays.Text = "0"
        Phour.Text = "0,00"
        For Rows As Byte = 0 To 11
            Phours(Rows).Text = "0,0"
            If Rows <= 3 Then
                PhoursSyn(Rows).Text = "0,00"
            End If
        Next
    End Sub

    Private Sub LoadKins()
        ' Closes any earlier result so that Open can be called again on the same recordset.
        If KinRslt.State = ADODB.ObjectStateEnum.adStateOpen Then KinRslt.Close()
        ' Year comes from Etos. The company code is characters 1 to 10 of Gcode(11) and the
        ' employee code is characters 11 to 20, with quotes doubled. A static, read-only
        ' cursor gives a RecordCount and bookmarks.
        KinRslt.Open("Select * From Kins Where Ketos=" & Val(VB6.GetItemString(Etos, Etos.SelectedIndex)) & " And Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Ketos,Kmonth,Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        RecNum = KinRslt.RecordCount
        ' RecNos gets RecNum + 1 slots, all zeroed. Zero marks a row with no record, which
        ' Grd_DblClick ignores.
        ReDim RecNos(RecNum)
        For I = 0 To RecNum
            RecNos(I) = 0
        Next
        FixGrd()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 10
        ' Row 0 is the header, so record n goes in grid row n.
        Grd.Rows = RecNum + 1
        ' Sizes the grid to about 20 rows scaled by font size over 10. With a 10-point font this
        ' is exactly 20 row heights plus grid lines.
        Grd.Height = VB6.TwipsToPixelsY(20 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Row = 0
        ' Width restarts at 0 and adds each column's twip width plus one grid line in the loop
        ' below, converting back to pixels each time.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Ετος"
                    Grd.ColWidth(I) = 560
                Case 1
                    Grd.Text = "Μήνας"
                    Grd.ColWidth(I) = 700
                Case 2
                    Grd.Text = "Αποδοχή"
                    Grd.ColWidth(I) = 2380
                Case 3
                    Grd.Text = "Ημέρες"
                    Grd.ColWidth(I) = 980
                Case 4
                    Grd.Text = "  Αποδοχές"
                    Grd.ColWidth(I) = 1400
                Case 5
                    Grd.Text = "Υπερωριες"
                    Grd.ColWidth(I) = 1260
                Case 6
                    Grd.Text = "Εξωτ.Επιδ."
                    Grd.ColWidth(I) = 1400
                Case 7
                    Grd.Text = "Κρατήσεις"
                    Grd.ColWidth(I) = 1260
                Case 8
                    Grd.Text = "   Φόροι"
                    Grd.ColWidth(I) = 1260
                Case 9
                    Grd.Text = "  Πληρωτέο"
                    Grd.ColWidth(I) = 1400
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next
        ' Widens the form when the grid would not fit in it.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' An empty result only resets the totals label. GetNext needs at least one record because
        ' its loop body runs before EOF is tested.
        If KinRslt.BOF And KinRslt.EOF Then
            Lbl(14).Text = "Σύνολα: "
        Else
            GetNext()
        End If
    End Sub

    Private Sub GetNext()
        Dim sLn As String
        Dim ASf As Integer
        Dim MisSk As Integer
        Dim AsfEt As Integer
        Dim MisEt As Integer
        Dim Ask As Integer
        Dim ErgaM As Integer
        Dim Yperv As Integer
        ' Synola holds running totals: days in thousandths, then six amounts in cents.
        Synola(0) = 0
        Synola(1) = 0
        Synola(2) = 0
        Synola(3) = 0
        Synola(4) = 0
        Synola(5) = 0
        Synola(6) = 0
        Cnt = 0
        Do
            Cnt = Cnt + 1
            ' Stops once Cnt passes the last grid row.
            If Cnt > RecNum + 1 Then
                Exit Sub
            End If
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            sLn = ""
            ' Saves the row's bookmark so that a double-click can return to this record.
            RecNos(Cnt - 1) = KinRslt.Bookmark
            ' The amounts used below come from the variables passed to CalcAdoSums for the current
            ' record.
            CalcAdoSums(KinRslt, False, MisSk, AsfEt, MisEt, Ask, ASf, ErgaM, Yperv)
            ' Builds one tab-separated line for the ten columns. Numbers are right-aligned by
            ' padding with spaces, for example Ask 123456 becomes "1234.56" with two leading
            ' spaces to fill width 9.
            For I = 0 To Grd.Cols - 1
                Select Case I
                    Case 0, 1
                        sLn = sLn & CStr(KinRslt.Fields(I + 2).Value)
                    Case 2
                        sLn = sLn & Strings.Left(FixApod(CByte(KinRslt.Fields(4).Value)), 18)
                    Case 3
                        ' Days are stored in thousandths: 25000 shows as "25.000", padded to width
                        ' 7.
                        sLn = sLn & Space(7 - Len(Format((KinRslt.Fields(5).Value / 1000), "##0.000"))) & Format((KinRslt.Fields(5).Value / 1000), "##0.000")
                    Case 4
                        sLn = sLn & Space(10 - Len(Format(((AsfEt + Yperv + MisEt) / 100), "######0.00"))) & Format((MisSk / 100), "######0.00")
                    Case 5
                        sLn = sLn & Space(9 - Len(Format((Ask / 100), "######0.00"))) & Format(Ask / 100, "######0.00")
                    Case 6
                        sLn = sLn & Space(10 - Len(Format((ASf / 100), "######0.00"))) & Format((ASf / 100), "######0.00")
                    Case 7
                        sLn = sLn & Space(9 - Len(Format((AsfEt / 100), "######0.00"))) & Format((AsfEt / 100), "######0.00")
                    Case 8
                        sLn = sLn & Space(9 - Len(Format((Yperv / 100), "######0.00"))) & Format((Yperv / 100), "######0.00")
                    Case 9
                        sLn = sLn & Space(10 - Len(Format((MisEt / 100), "######0.00"))) & Format((MisEt / 100), "######0.00")
                End Select
                sLn = sLn & vbTab
            Next
            Synola(0) = Synola(0) + KinRslt.Fields(5).Value
            Synola(1) = Synola(1) + AsfEt + Yperv + MisEt
            Synola(2) = Synola(2) + Ask
            Synola(3) = Synola(3) + ASf
            Synola(4) = Synola(4) + AsfEt
            Synola(5) = Synola(5) + Yperv
            Synola(6) = Synola(6) + MisEt
            ' Clip fills the selected range (row Cnt, columns 0 to 9) from the line after the
            ' trailing tab is removed.
            Grd.Clip = Strings.Left(sLn, Len(sLn) - 1)
            KinRslt.MoveNext()
        Loop While Not KinRslt.EOF
        ' Selects the first data row after filling.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()
        Lbl(14).Width = Grd.Width - Lbl(14).Left
        ' The totals line scales the values like the rows (days over 1000, amounts over 100) and
        ' pads each to its own width.
        Lbl(14).Text = "Συνολα: " & Space(15 - Len(Format((Synola(0) / 1000), "##0.000"))) & Format((Synola(0) / 1000), "##0.000") & " " & Space(11 - Len(Format((Synola(1) / 100), "#####0.00"))) & Format((Synola(1) / 100), "#####0.00") & " " & Space(9 - Len(Format((Synola(2) / 100), "#####0.00"))) & Format((Synola(2) / 100), "#####0.00") & " " & Space(11 - Len(Format((Synola(3) / 100), "#####0.00"))) & Format((Synola(3) / 100), "#####0.00") & " " & Space(10 - Len(Format((Synola(4) / 100), "#####0.00"))) & Format((Synola(4) / 100), "#####0.00") & " " & Space(9 - Len(Format((Synola(5) / 100), "#####0.00"))) & Format((Synola(5) / 100), "#####0.00") & " " & Space(10 - Len(Format((Synola(6) / 100), "#####0.00"))) & Format((Synola(6) / 100), "#####0.00")
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        On Error GoTo IsErr
        ' Ignores the header row and rows with no stored bookmark.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            KinRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Builds the record key: fields 0 and 1 padded to 10 characters each, then the year,
            ' the month padded to two digits (3 becomes "03"), then field 4. A field longer than
            ' 10 characters raises an error and skips to IsErr.
            Gcode(16) = KinRslt.Fields(0).Value & Space(10 - Len(KinRslt.Fields(0).Value)) & KinRslt.Fields(1).Value & Space(10 - Len(KinRslt.Fields(1).Value)) & KinRslt.Fields(2).Value & IIf(KinRslt.Fields(3).Value <= 9, "0", "") & KinRslt.Fields(3).Value & KinRslt.Fields(4).Value
            KinDt.MdiParent = Main
            KinDt.Show()
        End If
' Reached on success and on error alike, so KeyPr is set to 255 after every double-click except on
' the header row.
IsErr:
        KeyPr = 255
        On Error GoTo 0
    End Sub

    Private Sub FixCodes()
        ComCode = Trim(Ccode.Text)
        ' Replaces every "/" with "-" in place. For example "12/34/5" becomes "12-34-5". The loop
        ' ends when InStr returns 0, which equals Nothing for an integer.
        Do
            StrSrch = InStr(1, ComCode, "/")
            If StrSrch <> 0 Then Mid(ComCode, StrSrch, 1) = "-"
        Loop While StrSrch <> Nothing
        ErgCode = Trim(Ecode.Text)
        Do
            StrSrch = InStr(1, ErgCode, "/")
            If StrSrch <> 0 Then Mid(ErgCode, StrSrch, 1) = "-"
        Loop While StrSrch <> Nothing
    End Sub

    Private Sub Eown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Eown.Click
        ' Sets the caption from the check state: unchecked shows the company as owner, checked
        ' shows the employee.
        If Eown.CheckState = CheckState.Unchecked Then
            Eown.Text = "Ιδιοκτήτης Εταιρεία"
        Else
            Eown.Text = "Ιδιοκτήτης Εργαζ/νος"
        End If
    End Sub

End Class
