' Lists the KalPerEnot rows whose KalSynd equals Gcode(30), ordered by KalCode, in a grid with one
' header row and 14 data rows, and hands the chosen code back through Gcode(31). Each activation
' reopens a static read-only recordset, and FixGrd lays out the grid. GetNext then fills one page
' from the recordset's current position and stores each row's bookmark in RecNos. Keys, toolbar
' buttons and the context menu all scroll by moving the recordset relative to RecNos(0) and
' refilling the page. Choosing a row puts its first field in Gcode(31) and closes the form, while
' Escape or Exit clears Gcode(31) before closing.
Imports ADODB
Public Class KalPerEnot
    Inherits System.Windows.Forms.Form
    Dim LinStr As String
    Dim I As Short 'Local Record Counter
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmark of the record shown in each data row, where grid row r uses index r-1; 0 marks a
    ''' blank row past the end of the recordset.
    ''' </summary>
    Dim RecNos(13) As Object
    Dim Cnt As Byte 'Local Grid Row Counter
    ''' <summary>
    ''' Left True by Load and by each activation; PrtData clears it so the next activation keeps the
    ''' current recordset and page instead of requerying.
    ''' </summary>
    Dim Reload As Boolean
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        With CType(sender, Control)
            ' Clicking any control, except those whose names start with "Find" and buttons,
            ' activates the form again.
            If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
                Activate()
            End If
        End With
    End Sub

    Private Sub Frm_Click(sender As Object, e As EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub KalPerEnot_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlX As Control
        Dim Ctrls As New List(Of Control)()
        ' Gathers every control in tab order by chaining GetNextControl from the form until it
        ' returns Nothing, so each one gets the shared click handler.
        ControlX = GetNextControl(Me, True)
        Ctrls.Add(ControlX)
        Dim ctrl As Control = ControlX
        While ctrl IsNot Nothing
            ctrl = GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then
                Ctrls.Add(ctrl)
            End If
        End While
        For Each ControlX In Ctrls
            AddHandler ControlX.Click, New System.EventHandler(AddressOf ForAll_Click)
        Next
        ' Centres the form inside the area given by MainClWid and MainClHei.
        Left = CInt((MainClWid - Me.Width) / 2)
        Top = CInt((MainClHei - Me.Height) / 2)
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Hides toolbar items 1, 2, 3 and 5; the remaining indices are the ones Tools_ButtonClick
        ' acts on.
        Tools.Items.Item(1).Visible = False
        Tools.Items.Item(2).Visible = False
        Tools.Items.Item(3).Visible = False
        Tools.Items.Item(5).Visible = False
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Reload = True
    End Sub

    Private Sub KalPerEnot_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing
    End Sub

    Private Sub KalPerEnot_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Main.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Any error resumes at the next statement, so closing a recordset that was never opened,
        ' on the first activation, is passed over.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            ' Single quotes in Gcode(30) are doubled so the value stays inside the SQL literal,
            ' e.g. O'K becomes O''K.
            AdoRslt.Open("Select * From KalPerEnot Where KalSynd='" & Replace(Gcode(30), "'", "''") & "' Order By KalCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub

    Private Sub KalPerEnot_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Keys.Shift, Control and Alt are &H10000, &H20000 and &H40000, so this division gives 1,
        ' 2 and 4 for them; Ctrl+P therefore yields 2 below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(31) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' Up on the first data row scrolls the window back one record through PrevRec
                ' instead of leaving the grid.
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
                ' Row 14 is the last data row; Down there scrolls the window forward one record.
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
            Case System.Windows.Forms.Keys.F7
                eventArgs.Handled = True
                PrtData()
        End Select
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub
    Private Sub PrtData()
        Dim L As Lbprint = New Lbprint
        ' Stops the requery when focus comes back from the print window, so the page the user was
        ' on survives.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            L.MdiParent = Main
            L.Show()
            L.InitTitles("", "")
            Dim Pos As Object = Nothing
            ' The bookmark is saved and restored so printing leaves the recordset where the page
            ' left it; if it was at EOF, Pos stays Nothing and the loop leaves it at EOF again.
            If Not AdoRslt.EOF Then Pos = AdoRslt.Bookmark
            AdoRslt.MoveFirst()
            Do
                ' Pads the code to 8 characters and the description to 30, e.g. code "12" gets 6
                ' trailing spaces.
                L.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 30 - Len(AdoRslt.Fields(1).Value)) & "1    ", "")
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            If Pos IsNot Nothing Then AdoRslt.Bookmark = Pos
            L.FixTitles("Ευρετήριο Περιφερειών Ενοτήτων", 0, False)
            L.FixTitles("Κωδικός|Περιγραφή                     |", 1, True)
            L.Initprint(39, 2, 0, 0, True, True, False, "", "Example Company Ltd", "")
            L.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        ' Row 0 is the header; a row whose bookmark is 0 is blank, so nothing is chosen.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(31) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Epilogh()
    End Sub
    Private Sub Exodos()
        Close()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        ' Sizes the grid for 15 rows from the header row height plus a grid line, scaled by the
        ' font size over 10.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(0) = 1036
            Else
                Grd.Text = "Περιγραφή"
                ' Description width follows the field's defined size at 148 twips per character,
                ' e.g. 30 characters give 4440 twips.
                Grd.ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148
            End If
            Grd.ColAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            Grd.FixedAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            ' The grid width grows by each column's width plus one grid line, so it ends as the
            ' sum over both columns.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(Me.I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next
        ' BOF and EOF together mean the query returned no records, so the rows are left empty.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current record onward and leaves the cursor on the record after
    ''' the last one shown, or at EOF.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        While Not Cnt = 14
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
                    LinStr += vbTab
                Next
                ' Drops the trailing tab so the tab-separated text fits the two selected cells.
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Rows past EOF get bookmark 0 and blank cells, so a short last page shows no
                ' stale data.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr += vbTab
                Next
                Grd.Clip = LinStr
            End If
        End While
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        ' Moves back up to 14 records from the first record shown. If that is the 20th record, the
        ' new page starts at the 6th; if it is the 5th, BOF is hit and MoveFirst restarts at the
        ' 1st.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        While Not (AdoRslt.BOF Or Cnt = 14)
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        End While
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub

    Private Sub NextRec()
        'Move Pointer to next record
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        'Move Pointer to Previous record
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            ' On the first record MovePrevious reaches BOF, so MoveFirst redraws the same page.
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The clicked item's position in its toolbar picks the action: 0 select, 4 print, 6 to 9
        ' paging and row moves matching the keys, 10 exit with Gcode(31) cleared.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                Epilogh()
            Case 4
                PrtData()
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
                Gcode(31) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        If eventArgs.Button = VB6.MouseButtonConstants.RightButton Then
            ' PopStr holds the pipe-separated menu entries, and PopSelected returns the chosen
            ' entry's 1-based position.
            PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Epilogh()
                Case 2
                    PrtData()
                Case 3
                    Gcode(31) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Keys with modifiers, navigation keys, Escape, an empty recordset or blank search text
        ' leave the page unchanged.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        AdoRslt.MoveFirst()
        Do
            ' Scans from the first record to the first code whose leading characters compare at or
            ' above the typed text. With codes ordered, typing "12" against 10, 11, 125 stops at
            ' 125; if no code qualifies, EOF gives a blank page.
            If Microsoft.VisualBasic.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus goes back to the search box, so typing always searches while the form's key
        ' handler does the navigation.
        SrchTxt.Focus()
    End Sub


End Class
