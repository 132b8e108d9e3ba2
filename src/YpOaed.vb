' A lookup form that lists every YpOaed row, ordered by OaedCode, in a two-column grid of 14 rows
' per page. The form walks a static, read-only recordset with bookmarks, and fills a page starting
' at the recordset's current position. RecNos keeps one bookmark for each visible row, and paging,
' scrolling, typed prefix search and printing all start from those bookmarks. Choosing a row puts
' its code in Gcode(34) and closes the form; Escape or exit clears Gcode(34) first. The Reload
' flag decides whether the next activation reopens the recordset and rebuilds the grid.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class YpOaed
	Inherits System.Windows.Forms.Form
	
	Private LinStr As String
	Private I As Short
    Private AdoRslt As Recordset = New RecordsetClass
    ''' <summary>
    ''' RecNos holds the bookmark of each visible grid row, where the index is the grid row minus 1
    ''' and 0 marks an empty row, so RecNos(13) is the last visible row; Cnt counts rows in the
    ''' paging loops.
    ''' </summary>
    Dim RecNos(13) As Object, Cnt As Byte
    ''' <summary>
    ''' When False, the next activation keeps the current recordset and grid as they are.
    ''' </summary>
    Dim Reload As Boolean
    
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on buttons, or on controls whose Name starts with "Find", do not reactivate the
        ' form; Name is read late-bound under Option Strict Off.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
	End Sub
	
    Private Sub YpOaed_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Win As List(Of Control) = New List(Of Control)
        ' Walks GetNextControl in tab order until it returns Nothing, so nested controls are
        ' collected too and each one gets the shared click handler.
        Dim Nxt As Control = GetNextControl(Me, True)
        Win.Add(Nxt)
        While (Nxt IsNot Nothing)
            Nxt = GetNextControl(Nxt, True)
            If Nxt IsNot Nothing Then Win.Add(Nxt)
        End While

        For Each ctl As Control In Win
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        Left = (MainClWid - Width) / 2
        Top = (MainClHei - Height) / 2
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' The button handler only acts on indexes 0, 4 and 6 to 10, so hiding items 1, 2, 3 and 5
        ' removes the ones with no action.
        Tools.Items(1).Visible = False
        Tools.Items(2).Visible = False
        Tools.Items(3).Visible = False
        Tools.Items(5).Visible = False
        ' Every slot starts at 0, which makes the grid count as empty until GetNext fills it.
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Reload = True
    End Sub

    Private Sub YpOaed_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing
    End Sub
	
    Private Sub YpOaed_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Close is skipped while the recordset is not open, as on the first activation. An error
        ' is shown, and the activation right after the message skips the reload.
        On Error GoTo L0
        If Reload Then
            If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            ' FixGrd rebuilds the grid from the first record of the freshly opened recordset.
            AdoRslt.Open("Select * From YpOaed Order By OaedCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        ' Restored here so only the activation right after printing or after an error message
        ' skips the reload.
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub
	
	Private Sub YpOaed_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by 0x10000 moves the modifier bits down to Shift=1, Control=2 and Alt=4,
        ' so the test for 2 further down means Control alone, as in Ctrl+P.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Epilogh()
			Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(34) = ""
                Exodos()
			Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' At the top row the highlight stays on row 1 and the page scrolls back one record
                ' through PrevRec; Down at row 14 scrolls forward one record in the same way.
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
        Dim lPrint As Lbprint
        lPrint = New Lbprint
        ' Reload is cleared so that the activation after the preview closes keeps the current
        ' page.
        Reload = False ' debug for preview
        Dim i As Byte
        If AdoRslt.RecordCount > 0 Then
            lPrint.MdiParent = Main
            lPrint.Show()
            lPrint.InitTitles("", "")
            AdoRslt.MoveFirst()
            Do
                ' Pads the code to 8 characters and the description to 30. For example, code "12"
                ' gets 6 spaces after it.
                lPrint.PutLine(AdoRslt.Fields(0).Value & New String(Chr(32), 8 - (Len(AdoRslt.Fields(0).Value))) & AdoRslt.Fields(1).Value & New String(Chr(32), 30 - Len(AdoRslt.Fields(1).Value)) & "1    " & "")
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The print loop leaves the cursor at EOF. Stepping past the last visible row puts it
            ' back where GetNext left it, so NextRec and NextPage go on from the shown page. If
            ' the last row is empty, the cursor stays at EOF, which matches what GetNext leaves.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            lPrint.FixTitles("Ευρετήριο Περιφερειών", 0, False)
            lPrint.FixTitles("Κωδικός|Περιγραφή                     |", 1, True)
            lPrint.Initprint(39, 2, 0.0F, 0, True, True, False, "", "Example Company Ltd", "")
            lPrint.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub
	
	Private Sub Epilogh()
		' Row 0 is the header, and a 0 bookmark marks an empty row, so neither one returns a code.
		If (Grd.Row = 0) Then Exit Sub
        If (RecNos(Grd.Row - 1) <> 0) Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(34) = AdoRslt.Fields(0).Value
            Exodos()
        End If
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Epilogh()
	End Sub
	
    Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        ' The height fits 15 rows (the header plus 14 records), scaled by the font size relative
        ' to 10 points.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To (Grd.Cols - 1)
            Grd.Col = I
            If (I = 0) Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(0) = 1036
            Else
                Grd.Text = "Περιγραφή"
                ' Allows 148 twips per character of the field's defined size; a 30-character field
                ' gives 4440 twips.
                Grd.ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148
            End If
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next
        ' BOF and EOF are both true only on an empty recordset, and then no rows are filled.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current cursor and stores each row's bookmark. Rows past EOF get
    ''' bookmark 0 and blank cells. The cursor ends just after the last record shown, or at EOF.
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
                    LinStr = LinStr + vbTab
                Next
                ' Dropping the trailing tab leaves exactly one value for each column of the
                ' selected row range.
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next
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
    ''' Moves back up to 14 records from the first visible row. If the first visible row is record
    ''' 20, the new page shows records 6 to 19; from record 5, BOF is reached, so the page starts at
    ''' record 1.
    ''' </summary>
    Private Sub GetPrev()
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until (AdoRslt.BOF Or Cnt = 14)
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub

    Private Sub NextRec()
        ' The cursor sits at EOF once the last record is on screen, so forward scrolling stops
        ' there.
        If AdoRslt.EOF Then Exit Sub
        ' Redraws starting one record after the current first row, which shifts the page down by
        ' one.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    Private Sub PrevRec()
        ' At the first record MovePrevious hits BOF, and MoveFirst then redraws the same page.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If AdoRslt.BOF Then Exit Sub
        GetPrev()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Button As ToolStripItem = eventSender
        ' The case numbers are positions in the owning ToolStrip, so reordering its items changes
        ' which action each button runs.
        Dim Index As Short = Button.Owner.Items.IndexOf(Button)
        Select Case Index
            Case 0 ' επιλογη
                Epilogh()
            Case 4 ' εκτύπωση
                PrtData()
            Case 6 ' Προηγουμενη σελίδα
                PrevPage()
            Case 7 ' Προηγούμενη εγγραφη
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
            Case 8 ' Επομενη εγγραφη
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
            Case 9 ' επομενη σελιδα
                NextPage()
            Case 10 ' exit
                Gcode(34) = ""
                Exodos()
        End Select
    End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		' Button value 2 is the right mouse button; any pop-up choice other than 1 or 2 clears the
		' code and closes.
		If eventArgs.button = 2 Then
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
            LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					Epilogh()
				Case 2
					PrtData()
				Case Else
                    Gcode(34) = ""
                    Exodos()
			End Select
		End If
	End Sub
	
    Private Sub SrchTxt_KeyUp(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' The search is skipped while a modifier is held, when the recordset is empty, when the
        ' text is blank, and for Escape or the navigation keys, which are handled elsewhere.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = Keys.Escape Or KeyCode = Keys.Up Or KeyCode = Keys.Down Or KeyCode = Keys.PageUp Or KeyCode = Keys.PageDown Then Exit Sub
        AdoRslt.MoveFirst()
        Do
            ' Because rows are sorted by code, this stops at the first code whose prefix is not
            ' below the typed text. Typing "3" over "1", "25", "31" stops at "31". If nothing
            ' qualifies, the cursor ends at EOF and the page comes out blank.
            If Microsoft.VisualBasic.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) < SrchTxt.Text Then AdoRslt.MoveNext() Else Exit Do
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub
	
    Private Sub Grd_Enter(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus is sent back to the search box so that typing always goes to the prefix search.
        SrchTxt.Focus()
    End Sub
End Class
