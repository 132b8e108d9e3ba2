' Shows the rows of the ProgOAED table, ordered by ProgCode, as a 14-line page of a two-column
' grid and lets the user pick one. The chosen code is left in Gcode(36) before the form closes,
' and an empty value means no choice. A static read-only recordset is the shared cursor: the
' paging methods move it, GetNext fills the grid from wherever it stands, and RecNos keeps each
' shown row's bookmark so a grid row can be turned back into a record. Keys, toolbar buttons, the
' right-click menu and the search box all lead to the same paging, selecting, printing and closing
' methods, while Reload decides whether the next activation queries again.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Public Class ProgOAED
    Dim LinStr As String
    Dim I As Short
    Dim AdoRslt As New Recordset
    ''' <summary>
    ''' Bookmark of the record on each grid row 1 to 14 (index is row minus 1); 0 marks a blank row
    ''' past the end, and RecNos(0) is where the paging methods restart from.
    ''' </summary>
    Dim RecNos(13) As Object
    Dim Cnt As Byte
    ''' <summary>
    ''' True makes the next activation requery and rebuild the grid; printing and a failed query
    ''' clear it so the activation that follows them keeps the current page.
    ''' </summary>
    Dim Reload As Boolean

    Private Sub ForAll_Click(sender As System.Object, e As System.EventArgs)
        ' A click on any control other than a Button, or one whose name starts with "Find", brings
        ' the form forward.
        If (VB.Left(CType(sender.Name, String), 4) <> "Find" And TypeOf sender IsNot Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub ProgOAED_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks every control in tab order, nested ones included, and hooks each Click to
        ' ForAll_Click so a click anywhere activates this form.
        Dim ctrlList As List(Of Control) = New List(Of Control)
        Dim ctrl As Control = Me.GetNextControl(Me, True)

        ctrlList.Add(ctrl)
        While ctrl IsNot Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then ctrlList.Add(ctrl)
        End While
        For Each ctrl In ctrlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        With SrchTxt
            .AutoSize = False
            .Height = 20
            .BorderStyle = BorderStyle.FixedSingle
        End With
        ' Items 1, 2, 3 and 5 are hidden because Tools_ButtonClick gives them no action.
        Tools.Items(1).Visible = False
        Tools.Items(2).Visible = False
        Tools.Items(3).Visible = False
        Tools.Items(5).Visible = False
        ' Zero bookmarks mark every row empty until the first GetNext.
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Reload = True
    End Sub

    Private Sub ProgOAED_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
    End Sub

    Private Sub ProgOAED_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Errors here are reported once; the recordset is closed only when open, as it is not yet
        ' on the first activation.
        On Error GoTo activatedErr
        If Reload Then
            If AdoRslt.State = ObjectStateEnum.adStateOpen Then AdoRslt.Close()
            AdoRslt.Open("Select * From ProgOAED Order By ProgCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        ' Setting it back here makes every later activation, such as a return from another window,
        ' reload the list.
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
activatedErr:
        ' The message's own close activates the form again; Reload False keeps that activation
        ' from querying again, and the one after it retries.
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Sub
    End Sub

    Private Sub ProgOAED_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier flags, so 2 is Control and the check at
        ' the end catches Ctrl+P.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                ' Clearing the shared code slot tells the caller nothing was chosen.
                Gcode(36) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' Moving above row 1 scrolls the page back one record instead of selecting the
                ' header row 0.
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
                ' Past row 14 the page scrolls one record forward and the selection stays on the
                ' last row.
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

        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub

    Private Sub PrtData()
        Dim PrgPrint As New Lbprint

        ' The preview form takes activation away from this one; keeping Reload False stops the
        ' next activation from requerying and losing the current page.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            With PrgPrint
                .MdiParent = Main
                .Show()
                .InitTitles("", "")
                AdoRslt.MoveFirst()
                Do
                    ' Each line is the code padded to 10 characters, the description cut or padded
                    ' to 100 characters, then a fixed "1    " column.
                    .PutLine(AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & VB.Left(CType(AdoRslt.Fields(1).Value, String), 100) & New String(" "c, 100 - Len(VB.Left(CType(AdoRslt.Fields(1).Value, String), 100))) & "1    ", "")
                    AdoRslt.MoveNext()
                Loop Until AdoRslt.EOF
                ' Printing walks the cursor to EOF, so it is put back just after the last shown
                ' row, where GetNext left it, and NextPage continues correctly; if row 14 is blank
                ' the cursor stays at EOF, which is also where GetNext left it.
                If RecNos(13) <> 0 Then
                    AdoRslt.Bookmark = RecNos(13)
                    AdoRslt.MoveNext()
                End If
                .FixTitles("Ευρετήριο Περιφερειών", 0)
                .FixTitles("Κωδικός  |Περιγραφή                                                                                           |", 1, True)
                .Initprint(111, 2, 0.0#, 0, True, True, False, "", "Example Trading Co", "")
                .PictPages()
            End With
        Else
            ErrMess(18)
        End If
    End Sub

    Private Sub Epilogh()
        ' Row 0 is the header; grid row r is looked up in RecNos(r - 1), and a blank row (bookmark
        ' 0) does nothing.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(36) = CStr(AdoRslt.Fields(0).Value)
            Exodos()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Epilogh()
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        ' Fifteen rows are the fixed header plus 14 data rows; the height covers 15 row heights
        ' and grid lines, scaled by the font size.
        Grd.Rows = 15
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width starts at 0 and grows by each column's width plus a grid line, so the grid fits
        ' its two columns exactly.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(0) = 1480
            Else
                Grd.Text = "Περιγραφή"
                Grd.ColWidth(1) = 13320
            End If
            Grd.ColAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            Grd.FixedAlignment(I) = MSFlexGridLib.AlignmentSettings.flexAlignLeftTop
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        ' BOF and EOF together mean the query returned no rows, so the grid keeps only its
        ' headers.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        ' EOF here means the shown page already reached the last record, so there is no next page.
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current record onward and leaves the cursor on the record after
    ''' the last shown one, or at EOF. Filled rows join the two fields with a tab for Clip and drop
    ''' the trailing tab; rows past the end get a single tab and bookmark 0.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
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
                    LinStr = LinStr + Chr(9)
                Next I
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + Chr(9)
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

    ''' <summary>
    ''' Steps back up to 14 records from the top shown row and refills from there. If the top row is
    ''' the 20th record, 14 steps reach the 6th and the rows show 6 to 19; from the 5th, the fifth
    ''' step hits BOF, MoveFirst goes to the 1st and the rows show 1 to 14.
    ''' </summary>
    Private Sub GetPrev()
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

    Private Sub NextRec()
        ' Scrolls by restarting the page at the second shown record; EOF means the last record is
        ' already on the page, so nothing scrolls.
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    Private Sub PrevRec()
        ' At the first record the step back hits BOF, and MoveFirst refills the same page
        ' unchanged.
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

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim ToolStripItem As ToolStripItem = CType(eventSender, ToolStripItem)
        ' The item's toolbar position picks the action, matching the keys: 0 Enter, 4 print, 6
        ' PageUp, 7 Up, 8 Down, 9 PageDown, 10 Escape.
        Select Case ToolStripItem.Owner.Items.IndexOf(ToolStripItem)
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
                Gcode(36) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' The right button shows the pipe-separated menu, and PopSelected is the 1-based position
        ' of the chosen item.
        If eventArgs.button = 2 Then
            PopStr = "Επιλογή|" & "Εκτύπωση|" & "Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Epilogh()
                Case 2
                    PrtData()
                Case 3
                    Gcode(36) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Modifier chords, Escape and navigation keys are left to the form's KeyDown, and an empty
        ' list or blank text leaves the page as is.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or _
            KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or _
            KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub

        ' Because rows are ordered by ProgCode, the first code whose leading characters compare at
        ' or above the typed text starts the page. With codes 10, 20, 35 and text "3" the loop
        ' stops at 35; with text "9" it reaches EOF and the page shows blank rows.
        AdoRslt.MoveFirst()

        Do
            If VB.Left(CType(AdoRslt.Fields(0).Value, String), Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' The grid never keeps focus, so typed characters keep going to the search box.
        SrchTxt.Focus()
    End Sub
End Class
