' Lists one employee's leave records from the ErgAdia table in a flex grid, fourteen rows at a
' time. The company and employee codes come from the first and second ten characters of
' Lbprog.Gcode(11). RecNos keeps a bookmark for each shown row, and the paging routines position
' the shared ADO cursor from those bookmarks before refilling the grid through GetNext, which
' leaves the cursor just after the last shown record. Insert, change, delete and copy open
' ErgAdiaDt with a mode of 1 to 4 in Lbprog.Ergasia(26) and the selected record's key in
' Lbprog.Gcode(26); the next activation of this form then requeries unless printing cleared
' Reload. IdxComp chooses between ordering by Adate and by AdType then Adate.
Imports Microsoft.VisualBasic.Compatibility

Public Class ErgAdiaSrch
    ''' <summary>
    ''' Tab-separated text of the grid row that GetNext is building; its cells are written in one
    ''' step through Grd.Clip.
    ''' </summary>
    Dim LinStr As String
    Dim I As Short      'General Purpose vars
    Dim Index As Byte
    Dim Cnt As Byte
    ''' <summary>
    ''' The one recordset used by every routine here. Its cursor position is part of the paging
    ''' state, so any routine that moves it must leave it where GetNext expects to continue.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Indexes 0 to 13 hold the bookmarks for grid rows 1 to 14. A 0 marks an empty row, and every
    ''' action checks for it before moving to a bookmark.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' PrtData clears this flag so the page is kept when the print window closes and this form is
    ''' activated again. Activated sets it back to True every time.
    ''' </summary>
    Dim Reload As Boolean    'If True then reload data at activate


    ''' <summary>
    ''' Mode 1 with an empty key tells ErgAdiaDt to start a new record rather than load an existing
    ''' one.
    ''' </summary>
    Private Sub Eisagogh()
        Lbprog.Ergasia(26) = 1
        Lbprog.Gcode(26) = ""
        ErgAdiaDt.MdiParent = Main
        ErgAdiaDt.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Sender's Name is read late-bound. Clicks on buttons and on controls whose names start
        ' with Find are left alone, and any other click brings this MDI child to the front.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub ErgAdiaSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim AllCntrl As New List(Of System.Windows.Forms.Control)


        ' Creates a list of all controls on your form
        Dim Ctrl = GetNextControl(Me, True)
        AllCntrl.Add(Ctrl)
        While Ctrl IsNot Nothing
            Ctrl = GetNextControl(Ctrl, True)
            If Ctrl IsNot Nothing Then AllCntrl.Add(Ctrl)
        End While

        ' Place here the event handler(s) for all controls, form & toolbars....
        For Each C In AllCntrl
            AddHandler C.Click, AddressOf ForAll_Click
        Next

        ' Centres the form in the main client area; for example, a 600-wide form in an 800-wide
        ' area gets Left = 100.
        Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
        Me.Top = (Lbmodule.MainClHei - Me.Height) / 2

        Lbmodule.FixColors(Me)
        Lbmodule.LoadImages(Me, ImgLst, Tools)

        ' Makes the first Activated event run the query and fill the grid.
        Reload = True

        ' Zero means no detail window has been opened from here, so FormClosing does not try to
        ' close ErgAdiaDt.
        Lbprog.Ergasia(26) = 0
        Index = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next I

        ' The hidden item stays in the strip at position 0, so the positions 1 to 10 that
        ' Tools_ButtonClick switches on stay unchanged.
        Tools.Items(0).Visible = False

    End Sub

    Private Sub ErgAdiaSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Skips cleanup when the form is already disposed, so the recordset is not closed twice.
        If IsDisposed Then Exit Sub
        AdoRslt.Close()
        AdoRslt = Nothing
        ' Any of the four actions sets a nonzero mode, and the detail window opened with it is
        ' closed together with this form.
        If Lbprog.Ergasia(26) <> 0 Then
            ErgAdiaDt.Close()
        End If
    End Sub

    Private Sub ErgAdiaSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' An error on Close resumes at the next statement. This covers Close on the very first
        ' activation, when the recordset has not been opened yet. An error while loading is shown
        ' and the load is tried again at the next activation.
        On Error GoTo L0

        ' Reloading after ErgAdiaDt closes shows its changes, but the grid restarts from the first
        ' page.
        If Reload = True Then
            AdoRslt.Close()
            On Error GoTo L1

            ' Index 0 orders by Adate only; any other choice groups by AdType first. The two codes
            ' are trimmed and quotes are doubled before being placed in the SQL text.
            If Index = 0 Then
                AdoRslt.Open("Select * From ErgAdia Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Adate", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                AdoRslt.Open("Select * From ErgAdia Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,AdType,Adate", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            FixGrd()
            On Error GoTo L0
        End If
        ' Re-arms the reload after a skipped one, so only the single activation that follows
        ' printing keeps the page.
        Reload = True

        ' Index already equals the stored value, so the SelectedIndexChanged handler sees no
        ' change and does not requery a second time.
        IdxComp.SelectedIndex = Index
        Grd.Focus()

        On Error GoTo 0
        Exit Sub

L0:
        Resume Next

L1:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Exit Sub

    End Sub

    Private Sub ErgAdiaSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData's modifier bits sit above the key code, so dividing by &H10000 gives 1 for
        ' Shift, 2 for Ctrl and 4 for Alt, summed. Shift = 2 therefore means Ctrl alone.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode

                Case Keys.Escape
                    eventArgs.Handled = True
                    Lbprog.Gcode(26) = ""
                    Exodos()

                Case Keys.Return
                    eventArgs.Handled = True
                    Metabolh()

                Case Keys.Up
                    eventArgs.Handled = True
                    ' On row 1, pressing Up keeps the highlight there and slides the page back by
                    ' one record, not a full page.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1

                Case Keys.Down
                    eventArgs.Handled = True
                    ' On row 14, pressing Down slides the page forward by one record. NextRec does
                    ' nothing when no record follows the page.
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1

                Case Keys.PageUp
                    eventArgs.Handled = True
                    PrevPage()

                Case Keys.PageDown
                    eventArgs.Handled = True
                    NextPage()

                Case Keys.F2
                    eventArgs.Handled = True
                    Delete()

                Case Keys.F4
                    eventArgs.Handled = True
                    Metabolh()

                Case Keys.F5
                    eventArgs.Handled = True
                    Antigrafh()

                Case Keys.F6
                    eventArgs.Handled = True
                    Eisagogh()

                Case Keys.F7
                    eventArgs.Handled = True
                    PrtData()

            End Select
        End If
        ' Ctrl+P prints, just like F7.
        If Shift = 2 And KeyCode = Keys.P Then
            PrtData()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Metabolh()
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button

        ' Button value 2 is the right mouse button. The number read back from PopSelected follows
        ' the order of the entries in PopStr, starting at 1.
        If Button = 2 Then
            'Popup Edit
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Eisagogh()

                Case 2
                    Metabolh()

                Case 3
                    Delete()

                Case 4
                    PrtData()

                Case 5
                    Antigrafh()

                Case 6
                    Lbprog.Gcode(26) = ""
                    Exodos()

            End Select
        End If
    End Sub

    Private Sub PrtData()
        Dim ThsForm As New Lbprint
        Dim Temp As String

        ' Cleared even when there is nothing to print, so the next activation still keeps the
        ' current page.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            ThsForm.MdiParent = Main
            ThsForm.Show()
            ThsForm.InitTitles("LbCompDt", "Εταιρεία")

            ' The header fields are padded to widths of 41, 31 and 16. The padding assumes each
            ' text fits within its width.
            Temp = ErgDt.Cepon.Text & Space(41 - Len(ErgDt.Cepon.Text)) & ErgDt.Eepon.Text & Space(31 - Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & Space(16 - Len(ErgDt.Eonoma.Text))


            ' Printing walks the whole recordset and leaves it at EOF. Afterwards the cursor is
            ' put back just after the last shown record, where NextPage resumes.
            AdoRslt.MoveFirst()

            Do
                ' Every label is exactly 21 characters wide, so the date columns line up. A code
                ' outside 0 to 31 adds no text and shifts the rest of that line left.
                Select Case AdoRslt.Fields(2).Value
                    Case 0
                        Temp = Temp & "Συνδικαλιστική Αδεια "
                    Case 1
                        Temp = Temp & "Γονική Αδεια         "
                    Case 2
                        Temp = Temp & "Αδεια Γάμου          "
                    Case 3
                        Temp = Temp & "Εκλογική Αδεια       "
                    Case 4
                        Temp = Temp & "Φοιτητική Αδεια      "
                    Case 5
                        Temp = Temp & "Αδεια Θανάτου Συγγ.  "
                    Case 6
                        Temp = Temp & "Αδεα Aids            "
                    Case 7
                        Temp = Temp & "Αδεια Ασθενειας Συγγ."
                    Case 8
                        Temp = Temp & "Αδεια Φροντ. Παιδιού "
                    Case 9
                        Temp = Temp & "Αδεια Αιμοκάθαρσης   "
                    Case 10
                        Temp = Temp & "Αδικαιολόγητη Απουσία"
                    Case 11
                        Temp = Temp & "Γέννηση Τεκνου       "
                    Case 12
                        Temp = Temp & "Σχολική Παρακολ/θηση "
                    Case 13
                        Temp = Temp & "Αδεια Πατρότητας     "
                    Case 14
                        Temp = Temp & "Αδεια Φροντιστή      "
                    Case 15
                        Temp = Temp & "Απουσία Ανωτέρας Βίας"
                    Case 16
                        Temp = Temp & "Ιατρικ.Υπ/νης Αν/γής "
                    Case 17
                        Temp = Temp & "Αδεια Μον/κής Οικογ. "
                    Case 18
                        Temp = Temp & "Αιμοδοτκή Αδεια      "
                    Case 19
                        Temp = Temp & "Αδεια Εξετάσεων      "
                    Case 20
                        Temp = Temp & "Αδεια Ανευ Αποδοχών  "
                    Case 21
                        Temp = Temp & "Αδεια Μητρότητας     "
                    Case 22
                        Temp = Temp & "Προστασίας Μητρ/τας  "
                    Case 23
                        Temp = Temp & "Προγ/τικος Ελέγχος   "
                    Case 24
                        Temp = Temp & "Αδ.Νοσημάτων Παιδιών "
                    Case 25
                        Temp = Temp & "Αδ.Νοσηλείας Παιδιών "
                    Case 26
                        Temp = Temp & "Αδ.Ασθενείας Παιδιού "
                    Case 27
                        Temp = Temp & "Απ. Κινδ. ή Παρ/σης  "
                    Case 28
                        Temp = Temp & "Αδεια Ασθενείας      "
                    Case 29
                        Temp = Temp & "Αδεια Απουσίας ΑΜΕΑ  "
                    Case 30
                        Temp = Temp & "Αδεια Ανηλίκ. Σπουδ. "
                    Case 31
                        Temp = Temp & "Ευέλ.Ρυθμίσεις Εργ.  "
                End Select
                ' The stored value is rearranged as characters 7–8, then 5–6, then 1–4, separated
                ' by slashes. The result is followed by a space, giving an 11-character column.
                Temp = Temp & Mid(AdoRslt.Fields(3).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 1, 4) & " "
                Temp = Temp & Mid(AdoRslt.Fields(4).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 1, 4) & " "
                ' Right-aligns the day count in a six-character field; for example, 12 becomes
                ' four spaces followed by 12.
                Temp = Temp & Space(6 - Len(CStr(AdoRslt.Fields(5).Value))) & CStr(AdoRslt.Fields(5).Value)

                ThsForm.PutLine(Temp & "1    ", CStr(AdoRslt.Fields(0).Value))
                AdoRslt.MoveNext()
                ' 88 spaces equals 41 + 31 + 16, so later lines leave the company and name columns
                ' blank and start at the leave-type column.
                Temp = Space(88)
            Loop While (AdoRslt.EOF = 0)

            ' A full page means the cursor should sit after row 14, so it is put back there. With
            ' a shorter page, GetNext had already ended at EOF, which is where printing leaves the
            ' cursor.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            ThsForm.FixTitles("Ευρετήριο Λοιπών Αδειών Εργαζομένων", 0)

            ThsForm.FixTitles("Εταιρεία                                |" & "Επώνυμο                       |" & "Ονομα          |" & "Τυπος Αδειας        |" & "  Εναρξη  |" & "   Λήξη   |" & "Ημέρες|", 1, 1)

            ThsForm.Initprint(138, 2, 0, 0, True, True, False, "", "Demo Company Ltd", "")
            ThsForm.PictPages()
        Else
            Lbmodule.ErrMess(18, "", "", 0)
        End If


    End Sub

    Private Sub Metabolh()

        ' Row 0 is the header. A zero bookmark means the selected row is empty, and nothing opens.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(26) = 2
            ' Builds the key as Fields(0) padded to 10, Fields(1) padded to 10, the type as two
            ' digits, then Fields(3). For example, type 7 becomes "07" and type 12 stays "12", so
            ' the key always has a fixed layout.
            Lbprog.Gcode(26) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & IIf(AdoRslt.Fields(2).Value <= 9, "0" & AdoRslt.Fields(2).Value, AdoRslt.Fields(2).Value) & AdoRslt.Fields(3).Value
            ErgAdiaDt.MdiParent = Main
            ErgAdiaDt.Show()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The second button, No, is the default, so pressing Enter does not confirm. The
            ' record is not removed here; ErgAdiaDt is opened in mode 3 with the record's key.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Ημερομηνιών") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(26) = 3
                Lbprog.Gcode(26) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & IIf(AdoRslt.Fields(2).Value <= 9, "0" & AdoRslt.Fields(2).Value, AdoRslt.Fields(2).Value) & AdoRslt.Fields(3).Value
                ErgAdiaDt.MdiParent = Main
                ErgAdiaDt.Show()
            End If
        End If
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        Grd.Rows = 15
        ' Makes the grid tall enough for 15 rows (header plus 14) of header-row height plus grid
        ' lines, scaled by the font size over 10. The value is computed in twips and converted to
        ' pixels.
        Grd.Height = VB6.TwipsToPixelsY(15 * ((Grd.RowHeight(0)) + (Grd.GridLineWidth * VB6.TwipsPerPixelY)) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        'Moves cursor to top left, to avoid grid scrolling bug
        Grd.Row = 0
        ' Width starts at 0 and each pass adds its column's width plus one grid line. The four
        ' columns total 2960 + 1480 + 1480 + 888 = 6808 twips before the grid lines.
        Grd.Width = 0

        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Τύπος Αδειας"
                    Grd.ColWidth(I) = 2960
                Case 1
                    Grd.Text = "Εναρξη"
                    Grd.ColWidth(I) = 1480
                Case 2
                    Grd.Text = "Λήξη"
                    Grd.ColWidth(I) = 1480
                Case 3
                    Grd.Text = "Ημέρες"
                    Grd.ColWidth(I) = 888
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY))
        Next I

        ' Widens the form to the grid width plus 20 when the columns do not fit its client area.
        ' The form is never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If

        ' An empty result leaves only the header row. Every RecNos entry is cleared first, so
        ' after a requery to an empty set no earlier bookmark remains.
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        ' With BOF and EOF both true the query returned no rows, and GetNext is not called.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub

        GetNext()
    End Sub

    Private Sub GetNext()
        Cnt = 0
        ' Fills rows 1 to 14 in order from the current cursor position. Once EOF is reached, the
        ' remaining rows are blanked.
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If AdoRslt.EOF = 0 Then
                ' The bookmark is saved before MoveNext, so it points at the record now shown on
                ' row Cnt.
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1

                    If I = 0 Then
                        Select Case AdoRslt.Fields(2).Value
                            Case 0
                                LinStr = LinStr & "Συνδικαλιστική Αδεια "
                            Case 1
                                LinStr = LinStr & "Γονική Αδεια         "
                            Case 2
                                LinStr = LinStr & "Αδεια Γάμου          "
                            Case 3
                                LinStr = LinStr & "Εκλογική Αδεια       "
                            Case 4
                                LinStr = LinStr & "Φοιτητική Αδεια      "
                            Case 5
                                LinStr = LinStr & "Αδεια Θανάτου Συγγ.  "
                            Case 6
                                LinStr = LinStr & "Αδεα Aids            "
                            Case 7
                                LinStr = LinStr & "Αδεια Ασθενειας Συγγ."
                            Case 8
                                LinStr = LinStr & "Αδεια Φροντ. Παιδιού "
                            Case 9
                                LinStr = LinStr & "Αδεια Αιμοκάθαρσης   "
                            Case 10
                                LinStr = LinStr & "Αδικαιολόγητη Απουσία"
                            Case 11
                                LinStr = LinStr & "Γέννηση Τεκνου       "
                            Case 12
                                LinStr = LinStr & "Σχολική Παρακολ/θηση "
                            Case 13
                                LinStr = LinStr & "Αδεια Πατρότητας (14 μέρες)"
                            Case 14
                                LinStr = LinStr & "Αδεια Φροντιστή (5 μέρες)"
                            Case 15
                                LinStr = LinStr & "Απουσία λόγω Ανωτέρας Βίας (2 μέρες)"
                            Case 16
                                LinStr = LinStr & "Ιατρικώς Υποβοη/νης Αναπαραγωγής (7 μέρες)"
                            Case 17
                                LinStr = LinStr & "Αδεια Μονογονεικής Οικογένειας (6 ή 8 μέρες)"
                            Case 18
                                LinStr = LinStr & "Αιμοδοτκή Αδεια"
                            Case 19
                                LinStr = LinStr & "Αδεια Εξετάσεων"
                            Case 20
                                LinStr = LinStr & "Αδεια Ανευ Αποδοχών"
                            Case 21
                                LinStr = LinStr & "Αδεια Μητρότητας"
                            Case 22
                                LinStr = LinStr & "Ειδική Παροχή Προστασίας Μητρότητας"
                            Case 23
                                LinStr = LinStr & "Αδεια Εξετάσεων Προγεννετικού Ελέγχου"
                            Case 24
                                LinStr = LinStr & "Αδεια Σοβαρών Νοσημάτων Παιδιών"
                            Case 25
                                LinStr = LinStr & "Αδεια Νοσηλείας Παιδιών"
                            Case 26
                                LinStr = LinStr & "Αδεια Ασθενείας Παιδιού ή Εξαρτόμενου Μέλους"
                            Case 27
                                LinStr = LinStr & "Απουσία λόγω Κινδύνου ή Παρενόχλησης"
                            Case 28
                                LinStr = LinStr & "Αδεια Ασθενείας(κώλυμα παροχής εργασίας)"
                            Case 29
                                LinStr = LinStr & "Αδεια Απουσίας ΑΜΕΑ"
                            Case 30
                                LinStr = LinStr & "Αδεια Ανηλίκων Σπουδαστών"
                            Case 31
                                LinStr = LinStr & "Ευέλικτες Ρυθμίσεις Εργασίας"
                        End Select
                    End If
                    If (I = 1) Or (I = 2) Then
                        ' A blank date leaves its cell empty instead of producing stray slashes.
                        If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then
                            LinStr = LinStr & Mid(AdoRslt.Fields(I + 2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 1, 4)
                        End If
                    End If

                    If I = 3 Then
                        LinStr = LinStr & CStr(AdoRslt.Fields(5).Value)
                    End If

                    LinStr = LinStr & Chr(9)
                Next I

                ' Removes the tab added after the last column, so Clip gets exactly four cells for
                ' the four-column selection.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Three tabs give four empty cells, which clears any text left over from the
                ' previous page.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next I

                Grd.Clip = LinStr
            End If
        Loop

        ' Puts the selection back on the first data row with the full row highlighted.
        Grd.Row = 1   'These lines are added to reposition the
        Grd.Col = 0   'Selected line at the top-left of Grd
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()

    End Sub

    Private Sub GetPrev()
        Dim Obj As Object

        'Retreat to first record on current page
        'and then retreat to previous page
        Obj = RecNos(0)

        ' A zero first bookmark means the grid is empty, so there is nothing to page back from.
        If Obj = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)

        'Retreat 14 records from current record
        Cnt = 0
        ' Steps back at most 14 records from the current top row. For example, with the top row at
        ' record 20 the new page starts at record 6; with the top at record 5 the fifth step hits
        ' BOF and MoveFirst starts the page at record 1.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If

        GetNext()

    End Sub

    Private Sub NextPage()
        ' EOF here means the current page already reached the end of the records.
        If AdoRslt.EOF Then
            Exit Sub
        Else
            GetNext()
        End If
    End Sub

    Private Sub NextRec()
        If AdoRslt.EOF Then
            Exit Sub
        Else
            ' Moving to the top row's bookmark and then one step forward makes GetNext show the
            ' page shifted down by one record.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If AdoRslt.EOF Then
                Exit Sub
            Else
                GetNext()
            End If
        End If

    End Sub

    Private Sub PrevRec()
        ' Needs a nonempty page. When the top row is already the first record, MovePrevious hits
        ' BOF and MoveFirst refills the same page.
        If AdoRslt.BOF = False And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then
                AdoRslt.MoveFirst()
            End If
            GetNext()
        End If

    End Sub

    Private Sub PrevPage()
        If AdoRslt.BOF Then
            Exit Sub
        Else
            GetPrev()
        End If
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' Requeries only when the choice really changes. This keeps Activated's own assignment of
        ' SelectedIndex from reloading the data.
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()

            If Index = 0 Then
                AdoRslt.Open("Select * From ErgAdia Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Adate", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                AdoRslt.Open("Select * From ErgAdia Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,AdType,Adate", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If

            FixGrd()
            Grd.Focus()
        End If
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender

        ' The item's position in its owning strip selects the action. Positions outside 1 to 10,
        ' including the hidden item 0, do nothing.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 1
                Eisagogh()

            Case 2
                Metabolh()

            Case 3
                Delete()

            Case 4
                PrtData()

            Case 5
                Antigrafh()

            Case 6
                PrevPage()

            Case 7
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1

            Case 8
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1

            Case 9
                NextPage()

            Case 10
                Lbprog.Gcode(26) = ""
                Exodos()

        End Select
    End Sub

    ''' <summary>
    ''' Mode 4 opens ErgAdiaDt on the selected record's key, built with the same layout as for
    ''' change and delete.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(26) = 4
            Lbprog.Gcode(26) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & IIf(AdoRslt.Fields(2).Value <= 9, "0" & AdoRslt.Fields(2).Value, AdoRslt.Fields(2).Value) & AdoRslt.Fields(3).Value
            ErgAdiaDt.MdiParent = Main
            ErgAdiaDt.Show()
        End If
    End Sub

End Class
