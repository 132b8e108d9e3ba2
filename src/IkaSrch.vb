' Browses the Ika table in a 14-row grid inside the MDI main window, with incremental search, a
' choice of sort order, paging, printing and hand-off to the IkaDt detail form. The open recordset
' AdoRslt is the paging cursor. GetNext fills the grid from its current position and records each
' row's bookmark in RecNos. The paging routines either continue from where GetNext left the cursor
' or reposition it from those bookmarks before calling GetNext. Insert, change, delete and copy
' only set Lbprog.Ergasia(2) and Lbprog.Gcode(2) and show IkaDt, and the next activation of this
' form reopens the recordset; selecting a record returns its code in Lbprog.Gcode(2) and closes
' the form.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Public Class IkaSrch
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tab-separated text for one grid row, built in GetNext.
    ''' </summary>
    Private LinStr As String
    ''' <summary>
    ''' Loop counter shared by Load, FixGrd and GetNext.
    ''' </summary>
    Private I As Short
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1 to 14 (slot n holds row n+1); 0 marks an empty
    ''' row, and every action on the highlighted row reads RecNos(Grd.Row - 1).
    ''' </summary>
    Private RecNos(13) As Object
    ''' <summary>
    ''' Index is the sort choice and the IdxComp item (0 by Icode, 1 by Iper); Cnt counts rows while
    ''' paging; Pos is the window slot from FindNextWind, with 255 meaning none.
    ''' </summary>
    Private Index As Byte, Cnt As Byte, Pos As Byte
    ''' <summary>
    ''' When True, the next Activated reopens the recordset; PrtData clears it so the current page
    ''' is kept on the following activation.
    ''' </summary>
    Private Reload As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
    End Sub
    Private Sub Eisagogh()
        ' Ergasia 1 asks IkaDt for an insert; the empty Gcode means no existing record is passed.
        Lbprog.Ergasia(2) = 1
        Lbprog.Gcode(2) = ""
        IkaDt.MdiParent = Main
        IkaDt.Show()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on controls whose name starts with Find, and on buttons, are left alone; any
        ' other click activates the form, which runs the reload in Activated.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Button = False Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub IkaSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order with GetNextControl so that every control on the form gets
        ' ForAll_Click attached.
        Dim FormCntrls As New List(Of Control)
        Dim Ctrl As Control
        Ctrl = Me.GetNextControl(Me, True)
        FormCntrls.Add(Ctrl)
        Do While Ctrl IsNot Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then FormCntrls.Add(Ctrl)
        Loop
        For Each OneControl As Control In FormCntrls
            AddHandler OneControl.Click, AddressOf ForAll_Click
        Next

        ' FindNextWind returns a saved window slot in Pos; with 255 the form is centred in the
        ' main client area, otherwise the slot's position, held in twips, is converted to pixels.
        Call Lbprog.FindNextWind(True, Pos)
        If Pos = 255 Then
            Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
            Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Else
            Left = CInt(VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left))
            Top = CInt(VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top))
        End If
        FixColors(Me)
        LoadImages(Me, Me.ImgLst, Me.Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 18
        ' Reload True and Ergasia 0 make the first Activated open the recordset sorted by Iper
        ' (Index 1) with no bookmark to restore.
        Reload = True
        Lbprog.Ergasia(2) = 0
        ' All rows start empty (bookmark 0) until GetNext fills them.
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Index = 1
    End Sub
    Private Sub IkaSrch_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        ' Focus goes to the grid, whose Enter handler passes it on to SrchTxt.
        Grd.Focus()
    End Sub
    Private Sub IkaSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Close and unload form
        If Pos <> 255 Then
            ' Zeroes the saved position so the slot is free for the next window.
            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        ' A nonzero Ergasia means an IkaDt operation was requested from here, so that form is
        ' closed along with this one.
        If Lbprog.Ergasia(2) <> 0 Then
            IkaDt.Close()
        End If
        Lbprog.Mload(2) = False
        AdoRslt = Nothing
    End Sub
    Private Sub IkaSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        'Full reload of Recordset due to changes on sort field
        On Error GoTo SortErr
        ' Every error in this handler resumes at the next statement, which also lets Close pass on
        ' first activation when no recordset is open yet. With Reload set, the recordset is
        ' reopened in the current sort order so the grid shows what IkaDt changed.
        If Reload = True Then
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Ika Order By Icode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Ika Order By Iper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            ' After a change or delete, positions the reopened recordset at the bookmark of the
            ' highlighted row so FixGrd draws the page starting there; otherwise the page starts
            ' at the first record.
            If Lbprog.Ergasia(2) = 2 Or Lbprog.Ergasia(2) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
        End If
        ' Restored here so that only the single activation right after printing skips the reopen.
        Reload = True
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
SortErr:
        ' For this specific error code, and only when records exist, the cursor moves to the last
        ' record before execution continues.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next
    End Sub
    Private Sub IkaSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData holds modifier flags above bit 16, so dividing by &H10000 gives 0 with no
        ' modifier and 2 for Ctrl alone; Ctrl+P is &H20050 \ &H10000 = 2.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case Shift
            Case 0
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.Return
                        eventArgs.Handled = True
                        ' With Mload(2) set, Enter opens the highlighted record for change;
                        ' otherwise it selects the record and closes the form.
                        If Lbprog.Mload(2) Then
                            Metabolh()
                        Else
                            Epilogh()
                        End If
                    Case System.Windows.Forms.Keys.Escape
                        eventArgs.Handled = True
                        ' Gcode(2) is cleared so that leaving with Escape returns no selection.
                        Lbprog.Gcode(2) = ""
                        Exodos()
                        'Up-Down arrows, Pgup-Pgdown
                    Case System.Windows.Forms.Keys.Up
                        eventArgs.Handled = True
                        ' Above row 1 the highlight stays on row 1 and the page scrolls back one
                        ' record through PrevRec.
                        If Grd.Row > 1 Then
                            Grd.Row = Grd.Row - 1
                            Grd.RowSel = Grd.Row
                        Else
                            Grd.Row = 1
                            Grd.RowSel = Grd.Row
                            PrevRec()
                        End If
                        Grd.Col = 0
                        Grd.ColSel = 1
                    Case System.Windows.Forms.Keys.Down
                        eventArgs.Handled = True
                        ' Below row 14 the page scrolls forward one record through NextRec and the
                        ' highlight stays on the last row.
                        If Grd.Row < 14 Then
                            Grd.Row = Grd.Row + 1
                            Grd.RowSel = Grd.Row
                        Else
                            NextRec()
                            Grd.Row = 14
                            Grd.RowSel = Grd.Row
                        End If
                        Grd.Col = 0
                        Grd.ColSel = 1
                    Case System.Windows.Forms.Keys.PageUp
                        eventArgs.Handled = True
                        PrevPage()
                    Case System.Windows.Forms.Keys.PageDown
                        eventArgs.Handled = True
                        NextPage()
                    Case System.Windows.Forms.Keys.F2
                        eventArgs.Handled = True
                        Delete()
                    Case System.Windows.Forms.Keys.F4
                        eventArgs.Handled = True
                        Metabolh()
                    Case System.Windows.Forms.Keys.F5
                        eventArgs.Handled = True
                        Antigrafh()
                    Case System.Windows.Forms.Keys.F6
                        eventArgs.Handled = True
                        Eisagogh()
                    Case System.Windows.Forms.Keys.F7
                        eventArgs.Handled = True
                        PrtData()
                End Select
            Case 2
                If KeyCode = System.Windows.Forms.Keys.P Then PrtData()
        End Select
    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Only the right button (2) opens the menu; PopSelected is the 1-based position of the
        ' chosen item in the pipe-separated PopStr.
        If eventArgs.button <> 2 Then Exit Sub
        PopStr = "Εισαγωγή|" & "Μεταβολή|" & "Διαγραφή|" & "Εκτύπωση|" & "Αντιγραφή|" & "Εξοδος|"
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
                Lbprog.Gcode(2) = ""
                Exodos()
        End Select

    End Sub
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' Reopens the recordset in the new order, switches the label and search length (4 for
        ' codes, 10 for descriptions) and redraws from the first record.
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Ika Order By Icode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 4
            Else
                AdoRslt.Open("Select * From Ika Order By Iper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub
    Private Sub PrtData()
        Dim PrtGrd As Lbprint = New Lbprint()

        ' Keeps the current page when this form is next activated.
        Reload = False
        If AdoRslt.RecordCount <= 0 Then
            ErrMess(18, "", "", 0)
            Exit Sub
        End If
        PrtGrd.MdiParent = Main
        PrtGrd.Show()
        PrtGrd.InitTitles("IkaDt", "Υποκ.ΙΚΑ")
        ' Prints every record, not only the visible page, so the cursor is moved to the start here
        ' and restored afterwards.
        AdoRslt.MoveFirst()

        Do
            ' Each field is padded with spaces to a fixed width (8, 31, 31, 16, 6, 31, 13, 31,
            ' 12), so a code "12" gets 6 spaces. Fields are taken in the order 0, 1, 2, 3, 4, 7,
            ' 5, 8, 6 to line up with the column titles set below.
            PrtGrd.PutLine(CStr(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 31 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value & New String(" ", 16 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & New String(" ", 6 - Len(AdoRslt.Fields(4).Value)) & AdoRslt.Fields(7).Value & New String(" ", 31 - Len(AdoRslt.Fields(7).Value)) & AdoRslt.Fields(5).Value & New String(" ", 13 - Len(AdoRslt.Fields(5).Value)) & AdoRslt.Fields(8).Value & New String(" ", 31 - Len(AdoRslt.Fields(8).Value)) & AdoRslt.Fields(6).Value & New String(" ", 12 - Len(AdoRslt.Fields(6).Value)) & "1    "), AdoRslt.Fields(0).Value)
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        ' Puts the cursor back just past the last visible record, where GetNext left it, so
        ' NextPage still continues correctly; with row 14 empty the cursor stays at EOF, as it was
        ' before printing.
        If RecNos(13) <> 0 Then
            AdoRslt.Bookmark = RecNos(13)
            AdoRslt.MoveNext()
        End If
        PrtGrd.FixTitles("Ευρετήριο Υποκαταστημάτων ΙΚΑ", 0, False)
        PrtGrd.FixTitles("Κωδικός|Περιγραφή                     |" & "Διεύθυνση                     |Πόλη           |" & "Τ.Κ. |Επώνυμο-1                     |Τηλέφωνο-1  |" & "Επώνυμο-2                     |Τηλέφωνο-2  |", 1, True)
        PrtGrd.Initprint(179, 2, 0, 0, True, True, False, "", "Sample Company", "")

        PrtGrd.PictPages()
    End Sub
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        'Need to search for a record that matches typed characters
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
        ' Incremental search ignores modified keys, an empty table, blank text and the navigation
        ' keys that the form's KeyDown handles.
        If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or _
           KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or _
           KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        ' Scans from the first record for the first one whose field (0 when Index is 0, else 1),
        ' upper-cased and cut to the typed length, is not less than the typed text. Typing "ab"
        ' over "AA01", "AC02" stops at "AC02" because "AC" >= "AB". With no such record the cursor
        ' reaches EOF and GetNext shows an empty page.
        AdoRslt.MoveFirst()
        Do
            Select Case Index
                Case 0
                    If Strings.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                Case 1
                    If Strings.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            End Select
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub
    Private Sub Metabolh()
        Dim VkeyVal As Object

        ' Row 0 is the header and has no record; an empty row has bookmark 0 and is skipped below.
        If Grd.Row = 0 Then Exit Sub
        VkeyVal = RecNos(Grd.Row - 1)
        If VkeyVal <> 0 Then
            AdoRslt.Bookmark = VkeyVal
            ' Ergasia 2 asks IkaDt to change the record whose code is passed in Gcode(2).
            Lbprog.Ergasia(2) = 2
            Lbprog.Gcode(2) = AdoRslt.Fields(0).Value
            IkaDt.MdiParent = Main
            IkaDt.Show()
        End If
    End Sub
    Private Sub Delete()
        Dim VkeyVal As Object

        If Grd.Row = 0 Then Exit Sub
        VkeyVal = RecNos(Grd.Row - 1)
        If Not VkeyVal = 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter on the prompt does not
            ' delete.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & _
                      "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, _
                        "Διαγραφή Υποκαταστήματος ΙΚΑ") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = VkeyVal
                ' Ergasia 3 with the confirmed record's code asks IkaDt to delete it.
                Lbprog.Ergasia(2) = 3
                Lbprog.Gcode(2) = AdoRslt.Fields(0).Value
                IkaDt.MdiParent = Main
                IkaDt.Show()
            End If
        End If
    End Sub
    Private Sub Epilogh()
        Dim VkeyVal As Object

        If Grd.Row = 0 Then Exit Sub
        VkeyVal = RecNos(Grd.Row - 1)
        If Not VkeyVal = 0 Then
            AdoRslt.Bookmark = VkeyVal
            ' Selection only: the code goes back through Gcode(2) and the form closes, leaving
            ' Ergasia unchanged.
            Lbprog.Gcode(2) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Keyboard focus stays in the search box; grid movement is driven by the form's KeyDown
        ' handler.
        SrchTxt.Focus()
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Lbprog.Mload(2) Then
            Metabolh()
        Else
            Epilogh()
        End If
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        ' Height fits 15 rows (header plus 14 records): row height plus grid line in twips, scaled
        ' by font size over 10, then converted to pixels.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width is rebuilt from zero by adding each column and its grid line in the loop below.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(I) = 1036
            Else
                Grd.Text = "Περιγραφή"
                ' The description column is the field's defined size times 148 twips; a
                ' 30-character field gives 4440 twips.
                Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
            End If
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' BOF and EOF together mean an empty recordset, so no rows are filled.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            GetNext()
        End If
    End Sub
    Private Sub GetNext()
        ' Fills rows 1 to 14 from the current cursor position, storing each record's bookmark and
        ' advancing, so the cursor ends just past the last shown record; once EOF is reached, the
        ' remaining rows are blanked and given bookmark 0.
        Cnt = 0
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            ' Selecting the whole row lets the Clip assignment write every column at once from
            ' tab-separated text.
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr & vbTab
                Next I
                ' Drops the trailing tab so the text has one cell per column.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                ' Cols-1 tabs give empty text for every cell of the row.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub
    Private Sub GetPrev()
        ' Steps back from the first visible record by up to 14 records; reaching BOF means fewer
        ' earlier records exist, so the page starts at the first record. A page starting at record
        ' 20 moves to record 6; from record 5, the fifth step hits BOF and the page starts at
        ' record 1.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
    Private Sub NextPage()
        ' GetNext continues from where the last fill stopped, the record after row 14; at EOF the
        ' last page is already shown.
        If Not AdoRslt.EOF Then GetNext()
    End Sub
    Private Sub NextRec()
        ' Not EOF means records exist after row 14, so the page slides forward one record by
        ' refilling from the record after the first visible one.
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub
    Private Sub PrevRec()
        ' Slides the page back one record; when the first visible record is already the first,
        ' MovePrevious hits BOF and the same page is redrawn.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim SndBut As ToolStripItem = CType(eventSender, ToolStripItem)
        ' Buttons are told apart by their position among the toolbar items, not by their names, so
        ' reordering the items changes what each one does; positions 7 and 8 repeat the Up and
        ' Down arrow logic.
        Select Case SndBut.Owner.Items.IndexOf(SndBut)
            Case 0
                Epilogh()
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
                Grd.ColSel = 1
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
                Grd.ColSel = 1
            Case 9
                NextPage()
            Case 10
                Lbprog.Gcode(2) = ""
                Exodos()
        End Select
    End Sub
    Private Sub Antigrafh()
        Dim VkeyVal As Object
        If Grd.Row = 0 Then Exit Sub
        VkeyVal = RecNos(Grd.Row - 1)
        ' Ergasia 4 asks IkaDt to copy the highlighted record, whose code is passed in Gcode(2).
        If VkeyVal <> 0 Then
            AdoRslt.Bookmark = VkeyVal
            Lbprog.Ergasia(2) = 4
            Lbprog.Gcode(2) = AdoRslt.Fields(0).Value
            IkaDt.MdiParent = Main
            IkaDt.Show()
        End If
    End Sub
End Class
