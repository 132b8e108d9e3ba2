' Shows the Jobs table as a paged, searchable list in a grid with 14 data rows, and passes a
' chosen record either to the JobDt form or back through Gcode(17). AdoRslt holds a static,
' read-only recordset ordered by Jcode or Jper, depending on Index. GetNext fills the grid from
' the current cursor position and saves each row's bookmark in RecNos, which every row-based
' action reads back. The paging helpers move the cursor relative to RecNos(0) and call GetNext
' again. Ergasia(17) is set to a different value before each JobDt.Show call, and it is checked
' again on activation and on close.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Partial Public Class JobSrch
    Inherits System.Windows.Forms.Form
    Dim LinStr As String
    Dim I As Short
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Holds one bookmark per grid data row: slot n is the record shown on grid row n+1, and 0
    ''' marks an empty row. The row actions and the paging helpers rely on this 0 test.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' 0 orders and searches by Jcode (field 0); 1 orders and searches by Jper (field 1).
    ''' </summary>
    Dim Index As Byte
    Dim Cnt As Byte
    ''' <summary>
    ''' Slot in WinPos returned by FindNextWind. 255 means there is no slot, so the form is centred
    ''' and nothing is cleared on close.
    ''' </summary>
    Dim Pos As Byte
    ''' <summary>
    ''' When True, the next activation reopens the recordset and refills the grid from the first
    ''' record. PrtData clears it so that returning from the print form keeps the current page.
    ''' </summary>
    Dim Reload As Boolean

    Private Sub Eisagogh()
        ' Ergasia(17) is set to 1 and Gcode(17) is cleared, unlike the other JobDt actions, which
        ' pass the selected row's code.
        Ergasia(17) = 1
        Gcode(17) = ""
        JobDt.MdiParent = Main
        JobDt.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Clicks on any control other than buttons and controls whose names start with Find
        ' re-activate the form, which runs JobSrch_Activated.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

    Private Sub JobSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the controls in tab order with GetNextControl so that each one gets the shared
        ' ForAll_Click handler.
        Dim ctlList As New List(Of Control)
        Dim c As Control = Me.GetNextControl(Me, True)
        ctlList.Add(c)
        While Not c Is Nothing
            c = Me.GetNextControl(c, True)
            If Not c Is Nothing Then
                ctlList.Add(c)
            End If
        End While
        For Each ct As Control In ctlList
            AddHandler ct.Click, AddressOf ForAll_Click
        Next
        Call FindNextWind(True, Pos)
        ' Pos = 255 centres the form in the main client area; otherwise the stored position is in
        ' twips, hence the conversion.
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 18
        Reload = True
        ' 0 means no JobDt action is pending; the closing handler checks this before closing
        ' JobDt.
        Ergasia(17) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Index starts at 1, so the first activation opens the Jper order and sets IdxComp to
        ' match.
        Index = 1
    End Sub

    Private Sub JobSrch_Closing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Zeroes the stored position of this form's WinPos slot when it has one.
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        Call AdoRslt.Close()
        If Ergasia(17) <> 0 Then
            JobDt.Close()
        End If
        Mload(17) = False
        AdoRslt = Nothing
    End Sub

    Private Sub JobSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Any error below jumps to L0, and Resume Next then continues with the statement after the
        ' one that failed.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Jobs Order By Jcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Jobs Order By Jper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            ' After a JobDt action of 2 or 3, the cursor is moved to the bookmark saved for the
            ' highlighted grid row, so FixGrd refills the page starting at that record instead of
            ' the first one.
            If Ergasia(17) = 2 Or Ergasia(17) = 3 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            FixGrd()
            ' This sets the combo to the value Index already holds, so
            ' IdxComp_SelectedIndexChanged returns without reopening the recordset.
            IdxComp.SelectedIndex = Index
        End If
        ' Reset here so that only the single activation after PrtData skips the reload.
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' Only this error number gets extra handling, which moves the cursor to the last record
        ' when there are any. Every error then resumes at the next statement.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub
    Private Sub JobSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the modifier flags above the low 16 bits, so this gives 1 for Shift, 2
        ' for Control and 4 for Alt, summed when combined. For example, Ctrl+P gives 2, and the
        ' check below prints.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Enter and double-click choose the same way: Metabolh when Mload(17) is True,
                    ' Epilogh otherwise.
                    If Mload(17) Then
                        Metabolh()
                    Else
                        Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ' Clearing Gcode(17) first means that closing with Escape leaves no code
                    ' behind, unlike Epilogh.
                    Gcode(17) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Up
                    ' Arrow keys are left to a focused combo box so its selection can still
                    ' change.
                    If Not TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                        eventArgs.Handled = True
                        ' At the top data row the highlight stays on row 1, and the page scrolls
                        ' back by one record instead.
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
                    End If

                Case System.Windows.Forms.Keys.Down
                    If Not TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                        eventArgs.Handled = True
                        ' At row 14 the page scrolls forward by one record. Row is then set back
                        ' to 14 because GetNext leaves row 1 selected.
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
                    End If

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
        End If
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim button As Short = eventArgs.button
        ' Button 2 is the right mouse button. PopSelected numbers the pipe-separated PopStr
        ' entries from 1, in order.
        If button = 2 Then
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
                    Gcode(17) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' Only a real change reopens the recordset in the other order and refills the grid from
        ' its first record. The label and MaxLength follow the key: 4 characters for the code and
        ' 10 for the description.
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Jobs Order By Jcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 4
            Else
                AdoRslt.Open("Select * From Jobs Order By Jper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

    Private Sub PrtData()
        Dim Prt As New Lbprint
        ' Stops the next activation from reloading and resetting the grid when focus returns from
        ' the print form.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("JobDt", "Φάση")
            AdoRslt.MoveFirst()
            Do
                ' Each line is the code padded to 8 characters, the description padded to 40, then
                ' a literal 1 column. The code is also passed as the second argument.
                Prt.PutLine(AdoRslt.Fields(0).Value & New String(CChar(" "), 8 - Len((AdoRslt.Fields(0).Value))) & AdoRslt.Fields(1).Value & New String(CChar(" "), 40 - Len((AdoRslt.Fields(1).Value))) & "1    ", AdoRslt.Fields(0).Value)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The print loop leaves the cursor at EOF. When the page is full, the cursor is moved
            ' to just past the last shown record, which is where GetNext left it, so NextPage
            ' still continues correctly. With a partial page, GetNext had already left it at EOF.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            Prt.FixTitles("Ευρετήριο Οικοδομικών Φάσεων", 0, False)
            Prt.FixTitles("Κωδικός|Περιγραφή                               |", 1, True)
            Prt.Initprint(49, 2, 0, 0, True, True, False, "", "Example Co", "")
            Prt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' No search is run for a modifier key, an empty recordset, blank text, or the keys the
        ' form uses for paging and closing.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then
            Exit Sub
        End If
        ' Scans from the first record for the first one whose upper-cased prefix, as long as the
        ' typed text, sorts at or after that text. Given the Order By, this is the first match or
        ' the next key after it. For example, typing ab over codes AA01 and AB02 stops at AB02,
        ' since AB >= AB. With no hit, the cursor ends at EOF and the grid shows empty rows.
        AdoRslt.MoveFirst()
        Do
            Select Case Index
                Case 0
                    If VB.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then
                        Exit Do
                    End If
                Case 1
                    If VB.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then
                        Exit Do
                    End If
            End Select
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub
    Private Sub Metabolh()
        ' Row 0 is the header, and a RecNos value of 0 marks an empty row; both cases do nothing.
        ' Delete, Epilogh and Antigrafh use the same guards.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Positions the cursor on the row's record and passes its code in Gcode(17), with
            ' Ergasia(17) = 2, before showing JobDt.
            Ergasia(17) = 2
            Gcode(17) = AdoRslt.Fields(0).Value
            JobDt.MdiParent = Main
            JobDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The default button is No, so pressing Enter on the prompt does not confirm. On Yes,
            ' JobDt is shown with Ergasia(17) = 3 and the row's code.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Επιδόματος") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(17) = 3
                Gcode(17) = AdoRslt.Fields(0).Value
                JobDt.MdiParent = Main
                JobDt.Show()
            End If
        End If
    End Sub
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Returns the row's code in Gcode(17) and closes the form, leaving Ergasia(17)
            ' unchanged.
            Gcode(17) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Sends focus back to the search box so that typing always reaches the KeyUp search.
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Mload(17) Then
            Metabolh()
        Else
            Epilogh()
        End If
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        ' Rebuilds the grid as a header row plus 14 data rows and sizes it to fit.
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        ' The height is 15 rows of row-0 height plus one grid line each, scaled by the font size
        ' over 10. For example, a 240-twip row, a 1-pixel line at 15 twips per pixel and a 10 pt
        ' font give 15 * 255 * 10 / 10 = 3825 twips.
        Grd.Height = VB6.TwipsToPixelsY((15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints) / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width starts at 0, and each pass of the loop adds one column's width plus one grid line.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    Grd.set_ColWidth(I, 1036)
                Case 1
                    Grd.Text = "Περιγραφή"
                    ' The description column gets 148 twips per character of the field's defined
                    ' size, so 40 characters give 5920 twips. The code column has a fixed width of
                    ' 1036.
                    Grd.set_ColWidth(I, AdoRslt.Fields(I).DefinedSize * 148)
            End Select
            Grd.set_ColAlignment(I, MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
            Grd.set_FixedAlignment(I, MSFlexGridLib.AlignmentSettings.flexAlignLeftTop)
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next
        ' Widens the form when the grid does not fit, but never narrows it.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' GetNext runs only when there are records. It starts from wherever the caller left the
        ' cursor.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            GetNext()
        End If
    End Sub

    ''' <summary>
    ''' Fills grid rows 1 to 14 from the current cursor position, storing each record's bookmark in
    ''' RecNos(row - 1) and moving forward. Rows past EOF get only tabs and a 0 bookmark. The cursor
    ''' ends just after the last shown record, or at EOF, and NextPage continues from there.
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
            If AdoRslt.EOF Then
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next
                Grd.Clip = LinStr
            Else
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    ' Empty values are skipped, but their tab is still added so the columns stay
                    ' aligned. The trailing tab is cut before the line is assigned to Clip.
                    If AdoRslt.Fields(I).Value <> "" Then
                        LinStr = LinStr + AdoRslt.Fields(I).Value
                    End If
                    LinStr = LinStr & vbTab
                Next
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            End If
        Loop
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        ' Steps back up to 14 records from the top shown record and refills from there; reaching
        ' BOF restarts at the first record. For example, with the 5th record on top, four steps
        ' reach the first record and the fifth hits BOF, so the page starts at record 1.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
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
        If Not AdoRslt.EOF Then
            GetNext()
        End If
    End Sub

    Private Sub NextRec()
        ' Scrolls forward by one record, starting from the record after the top shown one. It does
        ' nothing when GetNext already reached EOF, meaning the last page is on screen.
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then
                GetNext()
            End If
        End If
    End Sub

    Private Sub PrevRec()
        ' Scrolls back by one record from the top shown one, stopping at the first record, then
        ' refills the grid.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then
                AdoRslt.MoveFirst()
            End If
            GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then
            GetPrev()
        End If
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The button's position among its toolstrip's items chooses the action, so reordering the
        ' items changes what each button does. Cases 7 and 8 repeat the Up and Down key handling.
        Select Case Button.Owner.Items.IndexOf(Button)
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
                Gcode(17) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Same as Metabolh, but with Ergasia(17) = 4.
            Ergasia(17) = 4
            Gcode(17) = AdoRslt.Fields(0).Value
            JobDt.MdiParent = Main
            JobDt.Show()
        End If
    End Sub

End Class
