' A search form that opens a keyset, read-only ADO recordset of Pro rows whose Ccode equals the
' text of MisEsoDt.Ccode2, sorted by one of three columns chosen in IdxComp, and shows it in Grd
' fourteen rows at a time. RecNos keeps the bookmark of each visible row, so paging, row stepping
' and selection reposition Rslt from those bookmarks rather than from wherever the cursor was
' left. Typing in SrchTxt scans from the first record to the first whose sort column is at or past
' the typed text, and redraws the page from there. Choosing a row writes two of its fields into
' Gcode(41) and closes the form; Escape or the exit button clears Gcode(41) first.
Imports System.Collections.Generic
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class ProEsoSrch
	
	''' <summary>
	''' Shared by every method; after GetNext its cursor sits just past the last visible row, which
	''' NextPage and NextRec rely on.
	''' </summary>
	Private Rslt As New Recordset
	Private LinStr As String,I As Short
    ''' <summary>
    ''' Fourteen slots, index 0 to 13, matching grid rows 1 to 14; a slot holding 0 marks an empty
    ''' row, which Epilogh, GetPrev and PrevRec test for.
    ''' </summary>
    Private RecNos(13) As Object
    Private Cnt As Byte
    ''' <summary>
    ''' 0, 1 or 2, mirroring IdxComp.SelectedIndex; it picks both the ORDER BY column and the field
    ''' SrchTxt_KeyUp searches.
    ''' </summary>
    Private Index As Short
    ''' <summary>
    ''' Activated reopens the recordset only while this is True; it is set True on load and again at
    ''' the end of each activation.
    ''' </summary>
    Private Reload As Boolean

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cntrl As Control
        cntrl = sender
        ' Clicks on any control except Buttons and controls whose names start with Find bring this
        ' form to the front.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub ProEsoSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctlrs As New List(Of Control)
        Dim curctrl As Control
        ' GetNextControl with forward True walks the tab order through nested controls, so every
        ' control gets the shared click handler.
        curctrl = Me.GetNextControl(Me, True)
        Ctlrs.Add(curctrl)
        While Not curctrl Is Nothing
            curctrl = Me.GetNextControl(curctrl, True)
            If Not curctrl Is Nothing Then
                Ctlrs.Add(curctrl)
            End If
        End While
        For Each Cntrl As Control In Ctlrs
            AddHandler Cntrl.Click, AddressOf ForAll_Click
        Next
        Me.Left = VB6.TwipsToPixelsX(10)
        Me.Top = VB6.TwipsToPixelsY(10)
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Index is set before IdxComp so the SelectedIndexChanged event sees no change and does
        ' not open the recordset; Activated opens it instead.
        Index = 0
        IdxComp.SelectedIndex = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Reload = True
    End Sub

    Private Sub ProEsoSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Rslt.Close()
        Rslt = Nothing
    End Sub

    Private Sub ProEsoSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' On failure the handler below runs, then Resume Next continues with the statement after
        ' the one that failed.
        On Error GoTo L0
        Dim SrtStr As String
        If Reload Then
            Rslt.Close()
            ' Single quotes are doubled so the Ccode text stays inside the SQL string literal.
            SrtStr = "Select * From Pro Where Ccode='" & Replace(MisEsoDt.Ccode2.Text, "'", "''") & "' "
            Select Case Index
                Case 0
                    SrtStr = SrtStr & "Order By Pname1"
                    Lbl(0).Text = "Επωνυμία:"
                Case 1
                    SrtStr = SrtStr & "Order By Pafm"
                    Lbl(0).Text = "Α.Φ.Μ.:"
                Case 2
                    SrtStr = SrtStr & "Order By Ccode,Pcode"
                    Lbl(0).Text = "Κωδικός:"
            End Select
            ' A keyset cursor supplies the RecordCount, bookmarks and MovePrevious that the paging
            ' methods need.
            Rslt.Open(SrtStr, EsoCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            SrchTxt.Text = ""
            Call FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' Only for this error code, and only when the recordset has rows, the cursor is moved to
        ' the last record before resuming.
        If Err.Number = -2147217906 Then
            If Rslt.RecordCount > 0 Then Call Rslt.MoveLast()
        End If
        Resume Next
    End Sub
	
    Private Sub ProEsoSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Call Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(41) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' Row 1 is the top data row; stepping up from it scrolls the window back one
                ' record through PrevRec instead of moving the highlight.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' At row 14 NextRec scrolls forward one record; GetNext leaves row 1 selected, so
                ' the highlight is put back on row 14 afterwards.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                Call PrevPage()
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                Call NextPage()
        End Select
    End Sub

    Private Sub Epilogh()
        ' Row 0 is the header row and holds no record.
        If Grd.Row = 0 Then Exit Sub
        ' Grid row r maps to RecNos(r - 1); a 0 there is an empty row, so nothing is chosen.
        If RecNos(Grd.Row - 1) <> 0 Then
            Rslt.Bookmark = RecNos(Grd.Row - 1)
            ' Fields(0) is padded with spaces to 10 characters before Fields(1) is appended, so a
            ' 3-character value gets 7 spaces.
            Gcode(41) = Rslt.Fields(0).Value & Space(10 - Len(Rslt.Fields(0).Value)) & Rslt.Fields(1).Value
            Call Exodos()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Call Epilogh()
    End Sub
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus is returned to SrchTxt so typing keeps feeding the search while the grid only
        ' displays.
        SrchTxt.Focus()
    End Sub
	
	Private Sub Exodos()
        Me.Close()
	End Sub
	
	Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 3
        Grd.Rows = 15
        ' Height covers 15 rows, the header plus fourteen data rows, each row height plus one grid
        ' line, scaled by the font size over 10.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    ' Column widths are field DefinedSize times 148 twips; a DefinedSize of 10
                    ' gives 1480 twips.
                    Grd.ColWidth(I) = Rslt.Fields(1).DefinedSize * 148
                Case 1
                    Grd.Text = "Επωνυμία"
                    Grd.ColWidth(I) = (Rslt.Fields(2).DefinedSize + Rslt.Fields(3).DefinedSize) * 148
                Case 2
                    Grd.Text = "Α.Φ.Μ."
                    Grd.ColWidth(I) = Rslt.Fields(8).DefinedSize * 148
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' The grid width grows column by column so it fits all three columns exactly.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        If ((Grd.Width > Me.ClientRectangle.Width)) Then Me.Width = Grd.Width + 20
        ' BOF and EOF together mean an empty recordset, so the data rows stay blank; otherwise the
        ' first page is filled from the record just opened.
        If Not (Rslt.BOF And Rslt.EOF) Then Call GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        ' EOF here means the last record is already on screen, so there is no further page.
        If Rslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub GetNext()
        Cnt = 0
        ' Fills rows 1 to 14 from the current record onward, storing each bookmark; once EOF is
        ' reached the rest of the rows are blanked and their RecNos set to 0.
        While Cnt <> 14
            Cnt = Cnt + 1
            Grd.Row = Cnt : Grd.Col = 0 : Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1 : LinStr = ""
            If Not Rslt.EOF Then
                RecNos(Cnt - 1) = Rslt.Bookmark
                If Rslt.Fields(1).Value <> "" Then LinStr = LinStr & Rslt.Fields(1).Value
                LinStr = LinStr & Chr(9)
                ' The second column joins Fields(2) and Fields(3) with no separator, and only when
                ' Fields(2) is not empty.
                If Rslt.Fields(2).Value <> "" Then LinStr = LinStr & Rslt.Fields(2).Value & Rslt.Fields(3).Value
                LinStr = LinStr & Chr(9)
                If Rslt.Fields(8).Value <> "" Then LinStr = LinStr & Rslt.Fields(8).Value
                LinStr = LinStr & Chr(9)
                ' Clip spreads tab-separated text across the selected cells, so the final tab is
                ' dropped to leave exactly three values.
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1) : Rslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                ' Cols - 1 tabs, two here, make three empty cells.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next I
                Grd.Clip = LinStr
            End If
        End While
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()
	End Sub

    Private Sub GetPrev()
        ' Steps back up to 14 records from the first visible one; from record 20 the page starts
        ' at record 6, while from record 5 BOF is hit and MoveFirst starts it at record 1.
        If RecNos(0) = 0 Then Exit Sub
        Rslt.Bookmark = RecNos(0)
        Cnt = 0
        While Not (Rslt.BOF Or (Cnt = 14))
            Cnt = Cnt + 1
            Rslt.MovePrevious()
        End While
        If Rslt.BOF Then Rslt.MoveFirst()
        Call GetNext()
    End Sub

    Private Sub NextRec()
        ' Once the last record is visible GetNext has left Rslt at EOF, so scrolling stops there.
        If Rslt.EOF Then Exit Sub
        Rslt.Bookmark = RecNos(0)
        Rslt.MoveNext()
        If Rslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub PrevRec()
        ' Scrolls back one record; at the first record MovePrevious hits BOF, MoveFirst restores
        ' it and the page is redrawn unchanged.
        If Not Rslt.BOF And RecNos(0) <> 0 Then
            Rslt.Bookmark = RecNos(0)
            Rslt.MovePrevious()
            If Rslt.BOF Then Rslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Rslt.BOF Then Exit Sub
        Call GetPrev()
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            Rslt.Close()
            Dim SrtStr As String = "Select * From Pro Where Pro.Ccode='" & Replace(MisEsoDt.Ccode2.Text, "'", "''") & "' "
            Select Case Index
                Case 0
                    SrtStr = SrtStr & "Order By Pro.Pname1"
                    Lbl(0).Text = "Επωνυμία:"
                    SrchTxt.MaxLength = 10
                Case 1
                    SrtStr = SrtStr & "Order By Pro.Pafm"
                    Lbl(0).Text = "Α.Φ.Μ.:"
                    SrchTxt.MaxLength = 14
                Case 2
                    SrtStr = SrtStr & "Order By Pro.Ccode,Pro.Pcode"
                    Lbl(0).Text = "Κωδικός:"
                    SrchTxt.MaxLength = 10
            End Select
            ' Opened before FixGrd, which reads field sizes from Rslt to size the columns.
            Rslt.Open(SrtStr, EsoCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            Call FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub
	
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit above the low 16 bits of KeyData, so any held Shift, Ctrl or Alt gives
        ' a nonzero value and skips the search.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Navigation keys are left to the form's KeyDown handler so they do not restart the scan
        ' and undo paging.
        If (Shift <> 0) Or (Rslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Or (KeyCode = System.Windows.Forms.Keys.Escape) Or (KeyCode = System.Windows.Forms.Keys.Up) Or (KeyCode = System.Windows.Forms.Keys.Down) Or (KeyCode = System.Windows.Forms.Keys.PageUp) Or (KeyCode = System.Windows.Forms.Keys.PageDown) Then Exit Sub
        Dim Idx As Short
        Select Case Index
            ' The field searched matches the current sort order, so the scan stops at the first
            ' record sorting at or after the typed text.
            Case 0 : Idx = 2
            Case 1 : Idx = 8
            Case 2 : Idx = 1
        End Select
        If Not (Rslt.RecordCount > 0) Then Exit Sub
        Rslt.MoveFirst()
        Do
            ' Only the first Len(SrchTxt.Text) characters are compared, uppercased; if no record
            ' qualifies the loop ends at EOF and the page comes up blank.
            If Microsoft.VisualBasic.Left(UCase(Rslt.Fields(Idx).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            Rslt.MoveNext()
        Loop While Not Rslt.EOF
        Call GetNext()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button11.Click, Button1.Click
        Dim Btn As ToolStripItem = eventSender

        ' Buttons are told apart by their position in the tool strip: 0 selects, 6 and 9 page, 7
        ' and 8 step a row, 10 exits; other positions do nothing.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0
                Epilogh()
            Case 6
                PrevPage()
            Case 7
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 8
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 9
                Call NextPage()
            Case 10
                Gcode(41) = ""
                Call Exodos()
        End Select
    End Sub
End Class
