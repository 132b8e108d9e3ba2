' Lists rows of the Ypoxr table, each joined to its company's Cepon field, in a 14-row grid that
' pages through an ADO keyset recordset. The recordset's cursor and the RecNos bookmark array
' together track which records are on screen. GetNext fills the grid from the cursor, and every
' paging routine first moves the cursor and then calls GetNext. Keys, toolbar buttons and a
' right-click popup all go through the same handlers. These either return the chosen row's key
' through Gcode(43) and close, or open YpoxrDt in the mode set in Ergasia(31), after which the
' next activation re-queries so the list reflects the changes.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Public Class YpoxrSrch
    Private LinStr As String
    Private I As Short
    ''' <summary>
    ''' Opened by Activated and by IdxComp_SelectedIndexChanged. Between calls its cursor is left
    ''' just past the last row shown in the grid, or at EOF, and NextPage/NextRec rely on that
    ''' position.
    ''' </summary>
    Private AdoRslt As Recordset = New Recordset
    ''' <summary>
    ''' Bookmarks of the records in grid rows 1 to 14, stored at index row - 1. A value of 0 marks a
    ''' grid row with no record, and every action on the selected row checks for it first.
    ''' </summary>
    Private RecNos(13) As Object
    ''' <summary>
    ''' Sort choice kept in step with IdxComp: 0 orders by Yepon, 1 by Yafm. It also selects the
    ''' field that the incremental search compares against.
    ''' </summary>
    Private Index As Short
    Private Cnt As Byte
    ''' <summary>
    ''' Set by FindNextWind; 255 means no saved position was found, and the form is then centred
    ''' instead.
    ''' </summary>
    Private Pos As Byte
    ''' <summary>
    ''' When False, the next Activated event skips the re-query once and then sets the flag back to
    ''' True.
    ''' </summary>
    Private Reload As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The form attaches itself to Main as an MDI child as soon as it is constructed.
        MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Eisagogh()
        ' Mode 1 with an empty Gcode(43) opens YpoxrDt with no record preselected.
        Ergasia(31) = 1
        Gcode(43) = ""
        YpoxrDt.MdiParent = Main
        YpoxrDt.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim C As Control
        C = CType(sender, Control)
        ' Clicking any control activates this MDI child, except controls whose names start with
        ' "Find" and buttons.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then
            Activate()
        End If
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub YpoxrSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctrls As New List(Of Control)
        Dim Ctl, Ctlx As Control
        '# Creates link to all necessary windows controls
        Ctl = Me.GetNextControl(Me, True)
        Ctrls.Add(Ctl)
        ' Walks the tab order from the form until GetNextControl returns Nothing, so every nested
        ' control is collected, not just the direct children.
        Do Until Ctl Is Nothing
            Ctlx = Me.GetNextControl(Ctl, True)
            If Ctlx IsNot Nothing Then
                Ctrls.Add(Ctlx)
            End If
            Ctl = Ctlx
        Loop
        '# Adds click event to every control
        For Each Ctl In Ctrls
            AddHandler Ctl.Click, AddressOf ForAll_Click
        Next
        ' Pos comes back by reference from FindNextWind and decides below where the form is
        ' placed.
        FindNextWind(True, Pos)
        If Pos <> 255 Then
            Left = CInt(TwipsToPixelsX(WinPos(0, Pos).Left))
            Top = CInt(TwipsToPixelsY(WinPos(0, Pos).Top))
        Else
            ' Centres the form in Main's client area, e.g. (800 - 400) / 2 = 200 for Left.
            Left = CInt((MainClWid - Width) / 2)
            Top = CInt((MainClHei - Height) / 2)
        End If
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        '# Chop height
        SrchTxt.AutoSize = False
        ' With AutoSize off, the text box can be fixed at 20 pixels high.
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        '# Sets listing to name
        IdxComp.SelectedIndex = 0
        '# Allows reload
        Reload = True
        ' Mode 0 means no YpoxrDt action is pending, so the closing handler will not close
        ' YpoxrDt.
        Ergasia(31) = 0
        '! Set previous records equal to zero.
        For I = 0 To 13
            ' Every grid row starts empty (0), so row actions do nothing until GetNext fills in
            ' bookmarks.
            RecNos(I) = 0
        Next
        '! Set current index.
        Index = 0
    End Sub
    Private Sub YpoxrSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) _
            Handles Me.FormClosing
        '! Save form position
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        AdoRslt = Nothing
        If Ergasia(31) <> 0 Then
            YpoxrDt.Close()
        End If
        Mload(30) = False
    End Sub
    Private Sub YpoxrSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A minimized form is not re-queried and does not take focus.
        If WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        On Error GoTo L0
        ' The form re-queries on every activation, including when YpoxrDt closes, except right
        ' after PrtData has cleared Reload.
        If Reload Then
            '# Close recordset
            AdoRslt.Close()
            '# Creates sql statement according to selection criteria
            Dim Strsql As String
            Strsql = "Select Ypoxr.*,Company.Cepon From Ypoxr Inner Join Company On Ypoxr.Ccode = Company.Ccode "
            If Scomp <> "" Then
                ' Single quotes in Scomp are doubled so the value stays one SQL literal, e.g.
                ' O'Neil becomes O''Neil.
                Strsql = Strsql & "Where Ypoxr.Ccode='" & Replace(Scomp, "'", "''") & "' "
            End If
            '# Choose sort method
            If Index = 0 Then
                Strsql = Strsql & "Order By Ypoxr.Yepon"
                Lbl.Item(0).Text = "Επώνυμο:"
            Else
                Strsql = Strsql & "Order By Ypoxr.Yafm"
                Lbl.Item(0).Text = "Α.Φ.Μ.:"
            End If
            '# Open recordset
            AdoRslt.Open(Strsql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            ' Clearing the search text also fires no search, because SrchTxt_KeyUp only reacts to
            ' key releases.
            SrchTxt.Text = ""

            ' After an edit or delete (modes 2 and 3), this tries to put the cursor back on the
            ' selected row before FixGrd redraws the grid.
            If Ergasia(31) = 2 Or Ergasia(31) = 3 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            FixGrd()
        End If
        ' Setting SelectedIndex to the unchanged Index does not re-query, because
        ' IdxComp_SelectedIndexChanged returns early when the two match.
        Reload = True
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' For this one error code the cursor moves to the last record if any exist. Every error
        ' then resumes at the following statement, so activation always continues to FixGrd and
        ' the focus calls.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub
    Private Sub YpoxrSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits: 1 = Shift, 2 = Ctrl, 4 = Alt, so 2
        ' means Ctrl alone.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            ' Mload(30) decides whether Enter opens the row for editing (Metabolh) or returns its
            ' key and closes (Epilogh). Double-clicking follows the same rule.
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                If Mload(30) Then
                    Metabolh()
                Else
                    Epilogh()
                End If
            Case System.Windows.Forms.Keys.Escape
                Gcode(43) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' At the top row the grid scrolls back one record instead of moving. PrevRec
                ' redraws through GetNext, which selects row 1 again.
                If Grd.Row > 1 Then
                    Grd.Row -= 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' At row 14 the grid scrolls forward one record. Row 14 is then reselected,
                ' because GetNext always leaves row 1 selected.
                If Grd.Row < 14 Then
                    Grd.Row += 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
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
        ' Ctrl+P prints just as F7 does.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub
    '# Procedure for printing data
    Private Sub PrtData()
        ' PrtData shows another window, which reactivates this form when it closes. Reload is
        ' cleared so that activation does not re-query and reset the grid; it is restored on the
        ' early exit below and otherwise by Activated.
        Dim Lb As New Lbprint
        Dim Strline, Tst As String
        Dim nyp_typos As Object
        '# Dont allow "find nexts" in grid
        Reload = False
        '# Check for records
        If AdoRslt.RecordCount <= 0 Then
            Call ErrMess(18, "", "", 0)
            Reload = True
            Exit Sub
        End If
        Lb.MdiParent = Main
        Lb.Show()
        Lb.InitTitles("LbCompDt" & vbTab & "YpoxrDt", "Εταιρεία" & vbTab & "Υπόχρεος")
        AdoRslt.MoveFirst()
        ' Each print line pads the company to 41 characters, field 1 to 15, field 2 to 31, field 3
        ' to 6 and field 4 to 12. A 21-character type label and a 10-character amount follow,
        ' giving 136 characters before the trailing "1".
        Do
            '# Build print line.
            Strline = CStr(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value & Space(41 - Len(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value)) & AdoRslt.Fields(1).Value & Space(15 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(31 - Len(AdoRslt.Fields(2).Value)) & CStr(AdoRslt.Fields(3).Value) & Space(6 - Len(CStr(AdoRslt.Fields(3).Value))) & AdoRslt.Fields(4).Value & Space(12 - Len(AdoRslt.Fields(4).Value)))
            nyp_typos = AdoRslt.Fields(5).Value
            '           0 - Τόκοι
            If nyp_typos = 0 Then
                ' Each type label is padded with trailing spaces to 21 characters so the amount
                ' column lines up.
                Strline = Strline & "Τόκοι                "
                '           1 - Δικαιώματα
            ElseIf nyp_typos = 1 Then
                Strline = Strline & "Δικαιώματα           "
                '           2 - Μερίσμ.διπλ/κά βιβλ.
            ElseIf nyp_typos = 2 Then
                Strline = Strline & "Μερίσμ.διπλ/κά βιβλ. "
                '           3 - Κέρδη απλογρ.βιβλ.
            ElseIf nyp_typos = 3 Then
                Strline = Strline & "Κέρδη απλογρ.βιβλ.   "
            End If
            '         Έμφανιση Ποσού
            Tst = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00")
            ' The amount is stored in hundredths: 123456 prints as "  1,234.56". A value too wide
            ' for 10 characters, e.g. "12,345,678.90", is printed as ten asterisks.
            If Len(Tst) > 10 Then
                Tst = StrDup(10, "*")
            Else
                Tst = Space(10 - Len(Tst)) & Tst
            End If
            Strline = Strline & Tst
            ' The second argument is built from field 0, padded to 47 characters, then field 0
            ' again padded to 10, then field 1 padded to 14.
            Lb.PutLine(Strline & "1" & vbTab & vbTab, CStr(AdoRslt.Fields(0).Value & Space(47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(14 - Len(AdoRslt.Fields(1).Value))))
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        ' The print loop leaves the cursor at EOF. When the page is full, this moves it back to
        ' just after the last shown row, where GetNext had left it. When the page is not full, EOF
        ' already matches that position.
        If RecNos(13) <> 0 Then
            AdoRslt.Bookmark = RecNos(13)
            AdoRslt.MoveNext()
        End If
        Lb.FixTitles("Ευρετήριο Υπόχρεων", 0, False)
        Lb.FixTitles("Εταιρεία                                |Α.Φ.Μ.        |Επώνυμο                       |Τέκνα|Α.Μ.Κ.Α.   |Είδος Αμοιβής       |      Ποσό|", 1, True)
        ' 137 matches the 136-character line plus the appended "1".
        Lb.Initprint(137, 2, 0, 0, True, True, False, "", "Contoso Ltd", "")
        Lb.PictPages()
    End Sub
    Private Sub Metabolh()
        If Grd.Row = 0 Then
            Exit Sub
        End If
        ' The selected row's bookmark is restored before its key is read, because the cursor
        ' normally sits after the page.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(31) = 2
            ' The key is field 0 padded to 10 characters followed by field 1, e.g. "A12" plus 7
            ' spaces plus the Yafm value. Metabolh, Delete, Epilogh and Antigrafh all build
            ' Gcode(43) in this same form.
            Gcode(43) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            YpoxrDt.MdiParent = Main
            YpoxrDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then
            Exit Sub
        End If
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The default button is No, so pressing Enter in the prompt does not delete. On Yes,
            ' YpoxrDt is opened in mode 3 with the row's key.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Πελάτη") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(31) = 3
                Gcode(43) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
                YpoxrDt.MdiParent = Main
                YpoxrDt.Show()
            End If
        End If
    End Sub
    Private Sub Epilogh()
        If Grd.Row = 0 Then
            Exit Sub
        End If
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' The key is handed back through Gcode(43) and the form closes. Escape and Exit clear
            ' Gcode(43) instead, so a caller can tell a choice from a cancel.
            Gcode(43) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            Call Exodos()
        End If
    End Sub
    Private Sub Grd_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Grd.Enter
        ' Focus is kept in the search box so typing always searches, while the form's KeyDown
        ' handler still drives the grid.
        SrchTxt.Focus()
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        ' Uses the same Mload(30) rule as the Enter key.
        If Mload(30) Then
            Metabolh()
        Else
            Epilogh()
        End If
    End Sub
    Private Sub Exodos()
        Close()
    End Sub
    Private Sub FixGrd()
        ' The grid layout is rebuilt after every re-query, because column widths depend on the
        ' opened fields' defined sizes.
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 3
        Grd.Rows = 15
        ' The height covers 15 rows (a header plus 14 data rows), each the header row height plus
        ' one grid line, scaled by the font size relative to 10 points.
        Grd.Height = CInt(TwipsToPixelsY((Grd.RowHeight(0) + Grd.GridLineWidth * TwipsPerPixelY) * 15 * (Grd.Font.SizeInPoints / 10)))
        Grd.Top = CInt(TwipsToPixelsY(PixelsToTwipsY(Tools.Height) + 20))
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Εταιρεία"
                    ' Column widths are in twips. The company column is fixed at 4440; the other
                    ' two allow 148 twips per defined character of their field.
                    Grd.ColWidth(I) = 74 * 60
                Case 1
                    Grd.Text = "Επώνυμο"
                    Grd.ColWidth(I) = AdoRslt.Fields(2).DefinedSize * 148
                Case 2
                    Grd.Text = "Α.Φ.Μ."
                    Grd.ColWidth(I) = AdoRslt.Fields(1).DefinedSize * 148
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            '     Calculates grid width
            Grd.Width = CInt(TwipsToPixelsX(PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * TwipsPerPixelY))
        Next
        ' The form is widened only when the summed column widths exceed its client area; it is
        ' never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' BOF and EOF both true means an empty result, and the grid then stays blank.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            Call GetNext()
        End If
        Grd.Focus()
    End Sub
    Private Sub NextPage()
        If Not AdoRslt.EOF Then
            GetNext()
        End If
    End Sub
    Private Sub GetNext()
        ' Fills grid rows 1 to 14 from the current cursor, advancing it once per row, and saves
        ' each row's bookmark in RecNos. It leaves the cursor after the last shown record, or at
        ' EOF.
        Cnt = 0
        While Cnt <> 14
            Cnt += 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                ' RecNos(Cnt - 1) pairs grid row Cnt with its bookmark, so grid row 1 uses
                ' RecNos(0).
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                If AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value <> "" Then
                    LinStr = LinStr & AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value
                End If
                LinStr = LinStr & Chr(9)
                If AdoRslt.Fields(2).Value <> "" Then
                    LinStr = LinStr & AdoRslt.Fields(2).Value
                End If
                LinStr = LinStr & Chr(9)
                If AdoRslt.Fields(1).Value <> "" Then
                    LinStr = LinStr & AdoRslt.Fields(1).Value
                End If
                LinStr = LinStr & Chr(9)
                ' Clip fills the selected row from tab-separated text. The trailing tab is dropped
                ' so exactly three cells are written: company, field 2, field 1.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Past EOF the row is blanked with two tabs (three empty cells) and marked with a
                ' 0 bookmark.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next
                Grd.Clip = LinStr
            End If
        End While
        ' Every refill ends with row 1 selected across all columns.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()
    End Sub
    Private Sub GetPrev()
        ' A 0 in the first slot means the page is empty, so there is nothing to page back from.
        If RecNos(0) = 0 Then
            Exit Sub
        End If
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Steps back up to 14 records from the first shown row. If the first shown record is the
        ' 20th, the page becomes records 6 to 19. If it is the 5th, BOF is reached after 5 steps
        ' and the cursor returns to the first record.
        Do While Not (AdoRslt.BOF Or Cnt = 14)
            Cnt += 1
            AdoRslt.MovePrevious()
        Loop
        ' Running past the start leaves the cursor on BOF, which GetNext cannot read, so it is
        ' reset to the first record.
        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If
        Call GetNext()
    End Sub
    Private Sub NextRec()
        ' EOF here means the page already reaches the last record, so scrolling down stops instead
        ' of scrolling past the end.
        If Not AdoRslt.EOF Then
            ' Scrolling by one restarts from the record after the current first row and refills
            ' all 14 rows.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then
                Call GetNext()
            End If
        End If
    End Sub
    Private Sub PrevRec()
        ' At the first record, MovePrevious reaches BOF and MoveFirst redraws the same page
        ' unchanged.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then
                AdoRslt.MoveFirst()
            End If
            Call GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If Not AdoRslt.BOF Then
            Call GetPrev()
        End If
    End Sub
    Private Sub Antigrafh()
        If Grd.Row = 0 Then
            Exit Sub
        End If
        If RecNos(Grd.Row - 1) <> 0 Then
            ' Choices 1 and 2 map to modes 4 and 5 (3 + PopSelected). Choice 3 and a dismissed
            ' popup (0) do nothing.
            PopStr = "Ιδια Εταιρεία" & Chr(124) & "Νέα Εταιρεία" & Chr(124) & "Εξοδος" & Chr(124)
            LbPopUp.ShowDialog()
            If PopSelected = 3 Or PopSelected = 0 Then
                Exit Sub
            End If
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(31) = CByte(3 + PopSelected)
            Gcode(43) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            YpoxrDt.MdiParent = Main
            YpoxrDt.Show()
        End If
    End Sub
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        '# Only allow SelectedIndexChanged when index is actually changed
        If Index = IdxComp.SelectedIndex Then
            ' Activated assigns SelectedIndex on every activation, and this check stops that from
            ' re-querying twice.
            Exit Sub
        End If
        '# Set new index
        Index = CShort(IdxComp.SelectedIndex)
        ' The query is rebuilt with the new ORDER BY, because the incremental search relies on the
        ' records being sorted by the searched field.
        AdoRslt.Close()
        Dim Strsql As String
        Strsql = "Select Ypoxr.*,Company.Cepon From Ypoxr Inner Join Company On Ypoxr.Ccode = Company.Ccode "
        If Scomp <> "" Then
            Strsql = Strsql & "Where Ypoxr.Ccode='" & Replace(Scomp, "'", "''") & "' "
        End If
        Select Case Index
            Case 0
                Strsql = Strsql & "Order By Ypoxr.Yepon"
                Lbl.Item(0).Text = "Επωνυμία:"
                ' The search box length follows the searched field: 10 characters for the name
                ' sort, 14 for Yafm.
                SrchTxt.MaxLength = 10
            Case 1
                Strsql = Strsql & "Order By Ypoxr.Yafm"
                Lbl.Item(0).Text = "Α.Φ.Μ.:"
                SrchTxt.MaxLength = 14
        End Select
        AdoRslt.Open(Strsql, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        FixGrd()
        SrchTxt.Text = ""
        SrchTxt.Focus()
    End Sub

    Private Sub SrchTxt_KeyUp(eventSender As Object, eventArgs As KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Navigation keys, Escape, keys with modifiers, an empty text box and an empty recordset
        ' are ignored, so only typing triggers a search.
        If (Shift <> 0) Or (AdoRslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Or (KeyCode = System.Windows.Forms.Keys.Escape) Or (KeyCode = System.Windows.Forms.Keys.Up) Or (KeyCode = System.Windows.Forms.Keys.Down) Or (KeyCode = System.Windows.Forms.Keys.PageUp) Or (KeyCode = System.Windows.Forms.Keys.PageDown) Then
            Exit Sub
        End If
        Dim Field As Short
        ' Field 2 is searched in the name order and field 1 in the Yafm order, matching the ORDER
        ' BY used for each Index value.
        Select Case Index
            Case 0
                Field = 2
            Case 1
                Field = 1
        End Select
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveFirst()
            Do Until AdoRslt.EOF
                ' A linear scan from the first record stops at the first value whose leading
                ' characters, uppercased, sort at or after the typed text. For example, typing
                ' "pa" stops at the first value starting with "PA" or later. If nothing matches,
                ' the scan ends at EOF.
                If VB.Left(UCase(AdoRslt.Fields(Field).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then
                    Exit Do
                End If
                AdoRslt.MoveNext()
            Loop
            ' The page is redrawn starting at the matched record, or blank when the scan reached
            ' EOF.
            GetNext()
        End If
    End Sub

    Private Sub Tools_ButtonClick(eventSender As Object, eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim tsbItem As System.Windows.Forms.ToolStripItem = eventSender
        '# Which button was presssed ?
        Select Case tsbItem.Owner.Items.IndexOf(tsbItem)
            ' The button's position in its owning toolstrip, not its name, selects the action, so
            ' reordering the buttons changes what each one does.
            Case 0
                Call Epilogh()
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
                Call PrevPage()
                '    PREVIOUS RECORD
            Case 7
                ' Same one-row scrolling as the Up and Down keys in the form's KeyDown handler.
                If Grd.Row > 1 Then
                    Grd.Row -= 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
                '     NEXT RECORD
            Case 8
                If Grd.Row < 14 Then
                    Grd.Row += 1
                    Grd.RowSel = Grd.Row
                Else
                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
                '     NEXT PAGE
            Case 9
                Call NextPage()
                '     EXIT
            Case 10
                Gcode(43) = ""
                Call Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(eventSender As Object, eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        '# Set "Ergasia" depending on PopUp option selected
        If eventArgs.button = 2 Then
            ' Only a right-click (button 2) opens this menu. Its choices 1 to 5 map to the same
            ' actions as F6, F4, F2, F7 and F5.
            PopStr = "Εισαγωγή" & Chr(124) & "Μεταβολή" & Chr(124) & "Διαγραφή" & Chr(124) & "Εκτύπωση" & Chr(124) & "Αντιγραφή" & Chr(124) & "Εξοδος" & Chr(124)
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1  'Insert
                    Eisagogh()
                Case 2  'Edit
                    Metabolh()
                Case 3
                    Delete()
                Case 4
                    Call PrtData()
                Case 5
                    Call Antigrafh()
                ' 0 means the popup was dismissed, so nothing happens.
                Case 0
                ' Any other choice, i.e. the last item, clears Gcode(43) and closes the form as a
                ' cancel.
                Case Else  ' Quit
                    Gcode(43) = ""
                    Call Exodos()
            End Select
        End If
    End Sub
End Class
