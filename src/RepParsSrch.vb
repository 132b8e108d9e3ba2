' Lets the user browse, search, print and pick records of the RepPars table through a 14-row grid
' that is paged by hand over one ADO recordset. The recordset cursor is the shared state: GetNext
' fills the grid from wherever the cursor stands and leaves it after the last shown row, while
' RecNos keeps each shown row's bookmark so actions can return to the highlighted record. Keys,
' toolbar, popup menu and double click all lead to the same few actions. Insert, change, delete
' and copy pass a mode number and code to RepParsDt through Lbprog.Ergasia(22) and
' Lbprog.Gcode(22); picking a row leaves its code in Gcode(22) and closes the form.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class RepParsSrch
    Inherits System.Windows.Forms.Form

    Private LinStr As String
    Private I As Short
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' One entry per grid data row (rows 1 to 14 map to entries 0 to 13), holding that row's
    ''' bookmark, or 0 when the row is blank.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Index is the sort choice (0 orders by Pcode, 1 by Pper) and the field position searched; Cnt
    ''' counts rows or steps while paging; Pos is the saved window slot, &amp;HFF meaning none.
    ''' </summary>
    Dim Index, Cnt, Pos As Byte
    ''' <summary>
    ''' Set to False by PrtData so the next activation skips the re-query; Activated sets it back to
    ''' True each time.
    ''' </summary>
    Dim Reload As Boolean

    Private Sub Eisagogh()

        ' Mode 1 with an empty code is what RepParsDt receives for a new record; modes 2, 3 and 4
        ' are set by Metabolh, Delete and Antigrafh with the row's code.
        Lbprog.Ergasia(22) = 1
        Lbprog.Gcode(22) = ""
        RepParsDt.MdiParent = Main
        RepParsDt.Show()

    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ObjControl As Control

        ObjControl = sender
        ' Clicking any control brings this form to the front, except controls whose name starts
        ' with "Find" and buttons.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()

    End Sub


    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub RepParsSrch_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        ' Διαβάζει τις Παραμέτρους Ορισμού των εκτυπώσεων 
        ' απο το αρχείο RepPars

        Dim MyList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        Dim MyControl As System.Windows.Forms.Control

        ' Walks the whole tab order from the form itself so every nested control gets the shared
        ' click handler.
        MyControl = GetNextControl(Me, True)
        MyList.Add(MyControl)
        While MyControl IsNot Nothing
            MyControl = GetNextControl(MyControl, True)
            If MyControl IsNot Nothing Then
                MyList.Add(MyControl)
            End If
        End While

        For Each MyControl In MyList
            AddHandler MyControl.Click, AddressOf ForAll_Click
        Next

        Lbprog.FindNextWind(True, Pos)
        ' With no saved slot the form is centred in the area given by MainClWid and MainClHei;
        ' otherwise the saved twip position is converted to pixels.
        If Pos = &HFF Then
            'Κεντράρισμα φόρμας
            Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
            Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
        Else
            'Αποθηκευμένη θέση
            Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
        End If

        Lbmodule.FixColors(Me)
        Lbmodule.LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle

        ' True so the first activation opens the recordset and fills the grid.
        Reload = True

        Lbprog.Ergasia(22) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Starts sorted by Pper; Activated then pushes this value into IdxComp.
        Index = 1
    End Sub

    Private Sub RepParsSrch_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        ' Frees the saved position slot, if one was used, by zeroing it.
        If Pos <> &HFF Then
            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0
        End If

        AdoRslt.Close()
        AdoRslt = Nothing

        ' A nonzero mode means RepParsDt was opened from here, so it is closed along with this
        ' form.
        If Lbprog.Ergasia(22) Then RepParsDt.Close()
        Lbprog.Mload(22) = False

        AdoRslt = Nothing
    End Sub

    Private Sub RepParsSrch_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        On Error GoTo UnHandledErr

        ' Re-queries on every activation unless PrtData cleared Reload, so edits made in RepParsDt
        ' show up when the user comes back.
        If Reload Then
            ' Close fails when nothing is open yet; the error handler resumes at the next line, so
            ' Open still runs.
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From RepPars Order By Pcode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Else
                AdoRslt.Open("Select * From RepPars Order By Pper", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            End If
            SrchTxt.Text = ""

            ' After a change (2) or delete (3) the page is rebuilt starting at the record that was
            ' highlighted, found through its stored bookmark.
            If Lbprog.Ergasia(22) = 2 Or Lbprog.Ergasia(22) = 3 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If

            FixGrd()
        End If

        Reload = True
        ' Index already equals the value set here, so the SelectedIndexChanged handler finds
        ' nothing changed and does not reopen the recordset.
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
UnHandledErr:
        ' For this one error number the cursor is moved to the last record, if there is any, so
        ' the grid still has a start point; any other error is skipped.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next

    End Sub

    Private Sub RepParsSrch_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds the modifier flags above the low 16 bits, so dividing by &H10000 gives 1
        ' for Shift, 2 for Ctrl and 4 for Alt, summed when several are held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return ' CR Return

                    ' Enter edits the row when Mload(22) is set and otherwise picks the row and
                    ' closes; Grd_DblClick makes the same choice.
                    If Lbprog.Mload(22) Then

                        Call Metabolh()

                    Else

                        Call Epilogh()

                    End If

                Case System.Windows.Forms.Keys.Escape
                    ' Clearing the code before closing tells the caller nothing was picked.
                    Lbprog.Gcode(22) = ""
                    Call Exodos()

                Case System.Windows.Forms.Keys.Up
                    ' Moves the highlight within data rows 1 to 14; only at the top row does the
                    ' page scroll back by one record.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        ' μετακίνηση Σελίδα - προς τα πίσω,
                        ' στο σταθερό επίπεδο της επιλεγμένης οθόνης

                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        Call PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 1


                Case System.Windows.Forms.Keys.Down
                    ' At row 14 the page scrolls forward one record and the highlight stays on the
                    ' last row.
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        ' μετακίνηση Σελίδα - προς τα μπροστά,
                        ' στο σταθερό επίπεδο της επιλεγμένης οθόνης

                        Call NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 1

                Case System.Windows.Forms.Keys.PageUp ' Pageup
                    Call PrevPage()

                Case System.Windows.Forms.Keys.PageDown 'PgDn
                    Call NextPage()

                Case System.Windows.Forms.Keys.F2 ' F2
                    Call Delete()

                Case System.Windows.Forms.Keys.F4 ' F4

                    Call Metabolh()

                Case System.Windows.Forms.Keys.F5 ' F5

                    Call Antigrafh()

                Case System.Windows.Forms.Keys.F6 ' F6

                    Call Eisagogh()

                Case System.Windows.Forms.Keys.F7 ' F7
                    Call PrtData()

            End Select
        End If

        ' Shift = 2 means Ctrl alone, so Ctrl+P prints while Ctrl+Shift+P does not.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            Call PrtData()
        End If

    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button

        ' Right button only; PopSelected is the 1-based position of the chosen entry in the
        ' pipe-separated PopStr, so the cases must follow that order.
        If Button = 2 Then
            Lbmodule.PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case Lbmodule.PopSelected
                Case 1
                    Call Eisagogh()
                Case 2
                    Call Metabolh()
                Case 3
                    Call Delete()
                Case 4
                    Call PrtData()
                Case 5
                    Call Antigrafh()
                Case 6
                    Lbprog.Gcode(22) = ""
                    Call Exodos()

            End Select
        End If
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' Acts only on a real change, which keeps the assignment in Activated from reopening the
        ' recordset.
        If Index <> IdxComp.SelectedIndex Then

            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            ' The search box length follows the key: 5 characters for the code, 10 for the
            ' description.
            If Index = 0 Then
                AdoRslt.Open("Select * From RepPars Order By Pcode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 5
            Else
                AdoRslt.Open("Select * From RepPars Order By Pper", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            ' The newly opened recordset stands on its first record, so the grid starts over at
            ' the top.
            Call FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

    Private Sub PrtData()
        Dim rep As New PrtReport

        On Error GoTo ErrHand1
        Dim PrintOut As New Lbprint

        ' Keeps the activation that follows the print window from re-querying and losing the
        ' current page.
        Reload = False

        If AdoRslt.RecordCount > 0 Then
            Dim LinStr As String

            PrintOut.MdiParent = Main
            PrintOut.Show()
            PrintOut.InitTitles("RepParsDt", "Τύπος")

            AdoRslt.MoveFirst()

            Do
                ' Builds a fixed-width line: field 0 padded to 8, field 1 to 31, a 12-character
                ' word chosen by whether field 2 is 0, then field 3 padded to 64, 115 characters
                ' in all before the "1    " suffix.
                LinStr = AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & _
                         New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & _
                         IIf(AdoRslt.Fields(2).Value = 0, "Μισθοδοσίας ", "Εργαζομένων ") & AdoRslt.Fields(3).Value & New String(" ", 64 - Len(AdoRslt.Fields(3).Value))

                PrintOut.PutLine(LinStr & "1    ", AdoRslt.Fields(0).Value)

                ' Fields 4 to 7 print on their own lines only when not blank, indented 51 spaces
                ' (8 + 31 + 12) so they line up under field 3.
                For I = 1 To 4
                    If Trim(AdoRslt.Fields(I + 3).Value) <> "" Then
                        LinStr = New String(" ", 51) & AdoRslt.Fields(I + 3).Value & New String(" ", 64 - Len(AdoRslt.Fields(I + 3).Value))
                        PrintOut.PutLine(LinStr & "1    ", AdoRslt.Fields(0).Value)
                    End If
                Next

                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Printing ran the cursor to EOF; this puts it back just after the 14th shown record
            ' so NextPage keeps working. When the last row is blank, EOF was already the right
            ' place.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            PrintOut.FixTitles("Ευρετήριο Τύπων Report", 0, False)
            PrintOut.FixTitles("Κωδικός|Περιγραφή                     |Αρχείο     |Τύπος                                                           |", 1, True)

            PrintOut.Initprint(116, 2, 0, 0, True, True)
            PrintOut.PictPages()

        Else
            Lbmodule.ErrMess(18)
        End If

        On Error GoTo 0
        Exit Sub

ErrHand1:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub


    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Any modifier, navigation key, Escape, empty text or empty recordset leaves the current
        ' page as it is.
        If Shift <> 0 _
                Or AdoRslt.RecordCount <= 0 _
                Or Trim(SrchTxt.Text) = "" _
                Or KeyCode = System.Windows.Forms.Keys.Escape _
                Or KeyCode = System.Windows.Forms.Keys.Up _
                Or KeyCode = System.Windows.Forms.Keys.Down _
                Or KeyCode = System.Windows.Forms.Keys.PageUp _
                Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub


        AdoRslt.MoveFirst()

        Do
            ' Linear scan from the first record to the first one whose prefix is not less than the
            ' typed text, e.g. typing "AB" over "AA1", "AB2" stops at "AB2". Past every record it
            ' ends at EOF and the grid is blanked. The field read is the one at position Index.
            If VB.Left(AdoRslt.Fields(Index).Value, Len(SrchTxt.Text)) < SrchTxt.Text Then AdoRslt.MoveNext() Else Exit Do
        Loop Until AdoRslt.EOF

        Call GetNext()

    End Sub


    Private Sub Metabolh()
        ' Row 0 is the header row, and a 0 bookmark marks a blank row, so neither has a record to
        ' act on.
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            ' Moves the cursor to the highlighted row's record so Fields(0) reads its code.
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(22) = 2
            Lbprog.Gcode(22) = AdoRslt.Fields(0).Value
            RepParsDt.MdiParent = Main
            RepParsDt.Show()
        End If
    End Sub

    Private Sub Delete()

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then

            ' DefaultButton2 makes No the default answer, so Enter alone does not confirm the
            ' delete.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Report") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(22) = 3
                Lbprog.Gcode(22) = AdoRslt.Fields(0).Value
                RepParsDt.MdiParent = Main
                RepParsDt.Show()
            End If
        End If
    End Sub

    Private Sub Epilogh()

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then

            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' The picked code is left in Gcode(22) for the caller to read after the form closes.
            Lbprog.Gcode(22) = AdoRslt.Fields(0).Value
            Call Exodos()
        End If
    End Sub


    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus is sent back to the search box so typing always reaches the search, while the grid
        ' still reacts to mouse actions.
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Lbprog.Mload(22) Then

            Call Metabolh()

        Else

            Call Epilogh()

        End If
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        'Τακτοποίηση πλέγματος φερόντων τις γραμμές με τα στοιχεία
        '      - Πρόστιθεται σειρά επικεφαλίδων στήλης
        '      - Τοποθέτηση σειράς ενεργού κελιού δίπλα στη σειρά
        '        επικεφαλίδων
        '      - Εμφάνιση χρώματος επιλεγμένης σειράς στο πεδίο
        '        του κώδικα

        '      - Αφαίρεση δεδομένων πλεγματος εκτος απο αυτές
        '        που εμφανίζονται για την εισαγωγή πληκτρολογήματος


        Grd.Clear()

        ' One header row plus 14 data rows; the height scales the header row height plus grid line
        ' by the font size over 10 points.
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)

        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    ' Column 0 has a fixed width; column 1 allows 7.4 pixels per character of
                    ' field 1's defined size.
                    Grd.set_ColWidth(0, 97.5 * VB6.TwipsPerPixelY)
                Case 1
                    Grd.Text = "Περιγραφή"
                    Grd.set_ColWidth(1, AdoRslt.Fields(1).DefinedSize * 7.4 * VB6.TwipsPerPixelY)
            End Select
            Grd.set_ColAlignment((I), 0)
            Grd.set_FixedAlignment((I), 0)
            ' Width is built up column by column, each column's width plus one grid line.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I

        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' Fills rows from the cursor's current position, which lets Activated start the page at a
        ' stored bookmark; an empty recordset leaves the rows blank.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then Call GetNext()

    End Sub

    Private Sub GetNext()

        Cnt = 0

        ' Fills rows 1 to 14 in turn; with 3 records left, rows 1 to 3 get data and entries 3 to
        ' 13 of RecNos become 0. The cursor ends just after the last shown record, or at EOF.
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1

            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value

                    'Αφαιρεται το τελευταιο TAB 
                    LinStr = LinStr + vbTab
                Next
                ' The loop adds a tab after every field, so the last one is cut before the
                ' tab-separated text is spread across the row through Clip.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next
                Grd.Clip = LinStr
            End If
        Loop
        ' Puts the highlight back on the first data row after each refill.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()

        '' Αφού υπάρχει διαθέσιμο συμβολοσειρά με "Προηγούμενο Σελίδα" προχωρεί η 
        '' διαδικασία εμφάνισης προηγούμενης σελίδας.

        If RecNos(0) = 0 Then Exit Sub

        '     Βρίσκει την εγγραφή της πρώτης σειράς 
        '     Προχωρεί  προς την αρχή του αρχείου ( Επίπεδο Σταθερό Εμφάνισης Οθόνης )

        AdoRslt.Bookmark = RecNos(0)
        ' Steps back at most 14 records from the first shown row. From record 20 the page becomes
        ' 6 to 19; from record 5, BOF comes after 5 steps and the page restarts at record 1.
        Cnt = 0
        Do While Not (AdoRslt.BOF Or Cnt = 14)
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then AdoRslt.MoveFirst()

        Call GetNext()

    End Sub


    Private Sub NextPage()


        'Εαν η προηγούμενη κατάσταση οθόνης παρέμεινε Τέλος - Αρχείου τότε
        'αποφυγή εμφάνισης οθόνης και  επόμενο συμβάν.

        If AdoRslt.EOF Then Exit Sub

        ''    '     Αφού υπάρχει διαθέσιμο συμβολοσειρά με "Επόμενο Σελίδα" προχωρεί
        ''    '     η διαδικασία εμφάνισης επόμενης σελίδας.

        Call GetNext()

    End Sub

    Private Sub NextRec()


        'Εαν η προηγούμενη κατάσταση οθόνης παρέμεινε Τέλος - Αρχείου τότε
        'αποφυγή εμφάνισης οθόνης και  επόμενο συμβάν.

        If AdoRslt.EOF Then Exit Sub

        ' Scrolls by one: starts again from the record after the current first row, so the page
        ' shifts up one record. Cursor at EOF means the last record is already shown.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then

            Call GetNext()

        End If

    End Sub


    Private Sub PrevRec()


        '    ' Αφού υπάρχει διαθέσιμο συμβολοσειρά με "Προηγούμενο Σελίδα" προχωρεί 
        '    ' η διαδικασία εμφάνισης προηγούμενης σελίδας. 

        If Not AdoRslt.BOF And RecNos(0) <> 0 Then

            ' Scrolls back by one; on the first record MovePrevious hits BOF and the same page is
            ' simply redrawn.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()

            Call GetNext()

        End If

    End Sub


    Private Sub PrevPage()

        '' Αφού υπάρχει διαθέσιμο συμβολοσειρά με "Προηγούμενο Σελίδα" προχωρεί 
        ''' η διαδικασία εμφάνισης προηγούμενης σελίδας. 

        If AdoRslt.BOF Then Exit Sub

        Call GetPrev()

    End Sub


    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        'Clicks on the specified button cause a call to these Sub
        Dim item As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action depends on the clicked item's position in its owner's Items, so reordering
        ' the toolbar changes which action runs.
        Select Case item.Owner.Items.IndexOf(item)
            Case 0  ' Epilogh
                Call Epilogh()

            Case 1  ' Eisagogh
                Call Eisagogh()

            Case 2  ' Metabolh
                Call Metabolh()

            Case 3  ' Delete
                Call Delete()

            Case 4  ' Printout
                Call PrtData()

            Case 5  ' Antigrafh
                Call Antigrafh()

            Case 6  ' Prev Page
                Call PrevPage()

            Case 7  ' Prev Record
                ' Same single-row movement as the Up key in RepParsSrch_KeyDown.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    ' μετακίνηση Σελίδα - προς τα πίσω,
                    ' στο σταθερό επίπεδο της επιλεγμένης οθόνης

                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 1

            Case 8  ' Next Record
                ' Same single-row movement as the Down key in RepParsSrch_KeyDown.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    ' μετακίνηση Σελίδα - προς τα μπροστά,
                    ' στο σταθερό επίπεδο της επιλεγμένης οθόνης

                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 1

            Case 9  ' Next Page
                Call NextPage()

            Case 10  ' Exodos
                Lbprog.Gcode(22) = ""
                Call Exodos()

        End Select
    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 sends the highlighted record's code to RepParsDt, following the same pattern
            ' as change (2) and delete (3).
            Lbprog.Ergasia(22) = 4
            Lbprog.Gcode(22) = AdoRslt.Fields(0).Value
            RepParsDt.MdiParent = Main
            RepParsDt.Show()
        End If
    End Sub
End Class
