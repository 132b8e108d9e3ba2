' A lookup window that pages through the rows of the Lang table in a 14-row grid and hands the
' chosen row's first field back through Gcode(38) when it closes. The recordset is opened when the
' form activates and is read from its current cursor by GetNext, which fills the grid and records
' each row's bookmark in RecNos. All paging, scrolling and search routines move that cursor and
' then call GetNext again. The keyboard, the toolbar and the right-click menu all lead to the same
' Epilogh, PrtData and Exodos routines.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Public Class Lang
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Tab-joined text for one grid row, assigned to the grid's Clip property in GetNext.
	''' </summary>
	Dim LinStr As String
	Dim I As Short
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14 (index = row - 1); 0 marks an empty row.
	''' Index 13 therefore holds the last visible record.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' When True, the next activation re-queries and redraws the grid. PrtData clears it so that
	''' coming back from the print window keeps the current page.
	''' </summary>
	Dim Reload As Boolean

    ''' <summary>
    ''' Clicking any control whose name does not start with "Find" and which is not a Button brings
    ''' this form to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Cntrl As Control

        Cntrl = sender
        If VB.Left((sender.Name), 4) <> "Find" Then
            If Not (TypeOf sender Is System.Windows.Forms.Button) Then Call Activate()

        End If

    End Sub

	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Call Activate()
	End Sub
	
	Private Sub Lang_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)()
        Dim NextControl As Control
        Dim ctrl As Control

        ' Walks the tab-order chain from the form until GetNextControl returns Nothing, so every
        ' tab-reachable control gets the shared click handler.
        NextControl = GetNextControl(Me, forward:=True)
        ControlList.Add(NextControl)
        While Not (NextControl Is Nothing)
            NextControl = GetNextControl(NextControl, forward:=True)
            If Not NextControl Is Nothing Then
                ControlList.Add(NextControl)
            End If
        End While

        For Each ctrl In ControlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

		Left = (MainClWid - Width) / 2
		Top = (MainClHei - Height) / 2
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle


        ' Toolbar items 1, 2, 3 and 5 are hidden, so Tools_ButtonClick only ever sees indexes 0, 4
        ' and 6 to 10.
        Tools.Items(1).Visible = False
        Tools.Items(2).Visible = False
        Tools.Items(3).Visible = False
        Tools.Items(5).Visible = False
        For I = 0 To 13
			RecNos(I) = 0
		Next I
		
		Reload = True
	End Sub
	
	Private Sub Lang_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub Lang_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' On the first activation the recordset has never been opened, so Close raises an error;
		' the handler resumes at the next line and the Open still runs.
		On Error GoTo L0
		
		If Reload = True Then
			AdoRslt.Close()
			AdoRslt.Open("Select * From Lang Order By LanPer", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			Call FixGrd()
		End If
		
		Reload = True
		SrchTxt.Focus()
		
		On Error GoTo 0
		Exit Sub
L0: 
		Resume Next
	End Sub
	
	Private Sub Lang_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits sit above the low 16 bits of KeyData, so Control gives 2 and Ctrl+P
		' prints.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				Call Epilogh()
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
                ' Clearing Gcode(38) before closing tells the caller that nothing was chosen.
                Gcode(38) = ""
				Call Exodos()
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				' At the top row the grid window scrolls back one record instead of moving the
				' highlight.
				If Grd.Row > 1 Then
					Grd.Row = Grd.Row - 1
					Grd.RowSel = Grd.Row
				Else
					Grd.Row = 1
					Grd.RowSel = Grd.Row
					Call PrevRec()
				End If
				Grd.Col = 0
				Grd.ColSel = 1
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				' At row 14 the window scrolls forward one record and the highlight stays on the
				' bottom row.
				If Grd.Row < 14 Then
					Grd.Row = Grd.Row + 1
					Grd.RowSel = Grd.Row
				Else
					Call NextRec()
					Grd.Row = 14
					Grd.RowSel = Grd.Row
				End If
				Grd.Col = 0
				Grd.ColSel = 1
			Case System.Windows.Forms.Keys.PageUp
				eventArgs.Handled = True
				Call PrevPage()
			Case System.Windows.Forms.Keys.PageDown
				eventArgs.Handled = True
				Call NextPage()
			Case System.Windows.Forms.Keys.F7
				eventArgs.Handled = True
				Call PrtData()
				
		End Select
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then Call PrtData()

	End Sub
	Private Sub PrtData()
		Dim Prn As New Lbprint
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Prn.MdiParent = Main
            Prn.Show()
            Call Prn.InitTitles("", "")

            ' Walks the whole recordset, so the cursor has to be put back afterwards for paging to
            ' continue.
            AdoRslt.MoveFirst()
            Do
                ' Pads the code to 8 columns and the description to 40 to match the header widths,
                ' e.g. code "12" gets 6 spaces.
                Call Prn.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & _
                AdoRslt.Fields(1).Value & New String(" ", 40 - Len(AdoRslt.Fields(1).Value)) & "1    ", "")
                AdoRslt.MoveNext()
            Loop While AdoRslt.EOF = False
            ' Puts the cursor just past the last visible row, where GetNext left it, so NextPage
            ' and NextRec keep working. With a short last page RecNos(13) is 0 and the cursor
            ' stays at EOF.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            Call Prn.FixTitles("Ευρετήριο Περιφερειών", 0, False)
            Call Prn.FixTitles("Κωδικός|Περιγραφή                               |", 1, True)

            Call Prn.Initprint(39, 2, 0, 0, True, True, False, "", "Example Company", "")

            Call Prn.PictPages()
        Else
            Call ErrMess(18, "", "", 0)
        End If

	End Sub
	
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		' Rows with no record (bookmark 0) are ignored, so selecting a blank row does nothing.
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Gcode(38) = AdoRslt.Fields(0).Value
			Call Exodos()
		End If
	End Sub
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Call Epilogh()
	End Sub
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
		
		With Grd
			.Clear()
			.Redraw = True
			.Cols = 2
			.Rows = 15
			' Sizes the grid to 15 rows: the header plus 14 data rows.
			.Height = VB6.TwipsToPixelsY(15 * (.RowHeight(0) + .GridLineWidth * VB6.TwipsPerPixelY) * .Font.SizeInPoints / 10)
			.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
			.Left = 0
			.Row = 0
			.Width = 0
			For I = 0 To .Cols - 1
				.Col = I
				If I = 0 Then
					.Text = "Κωδικός"
					.ColWidth(0) = 1036
				Else
					.Text = "Περιγραφή"
					' Description column width is 148 twips per defined character; a 40-character
					' field gives 5920 twips.
					.ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148
				End If
                .ColAlignment(I) = 0
                .FixedAlignment(I) = 0

                ' Accumulates each column's width plus a grid line so the grid fits its columns
                ' exactly.
                .Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(.Width) + _
                        .ColWidth(I) + .GridLineWidth * VB6.TwipsPerPixelY)
            Next I
			' An empty recordset leaves only the header row filled.
			If AdoRslt.BOF And AdoRslt.EOF Then
			Else
				Call GetNext()
			End If
			
			.Focus()
		End With
	End Sub
	Private Sub NextPage()
		If AdoRslt.EOF = True Then Exit Sub
		Call GetNext()
	End Sub
	Private Sub GetNext()
		
		
		With Grd
			Cnt = 0
			' Fills rows 1 to 14 from the current cursor, advancing one record per row. Once EOF
			' is reached, the remaining rows are blanked with Cols-1 tabs.
			Do While Cnt <> 14
				Cnt = Cnt + 1
				.Row = Cnt
				.Col = 0
				.RowSel = Cnt
				.ColSel = .Cols - 1
				LinStr = ""
				If AdoRslt.EOF = False Then
					RecNos(Cnt - 1) = AdoRslt.Bookmark
					For I = 0 To .Cols - 1
						If AdoRslt.Fields(I).Value <> "" Then
							LinStr = LinStr + AdoRslt.Fields(I).Value
						End If
                        LinStr = LinStr & vbTab
                    Next I
					' Drops the trailing tab so Clip spreads the fields across exactly the
					' selected cells.
					.Clip = VB.Left(LinStr, Len(LinStr) - 1)
					AdoRslt.MoveNext()
				Else
					RecNos(Cnt - 1) = 0
					For I = 0 To .Cols - 2
                        LinStr = LinStr & vbTab
                    Next I
					.Clip = LinStr
				End If
			Loop 
			
			.Row = 1
			.Col = 0
			.RowSel = 1
			.ColSel = 1
			.Refresh()
		End With
	End Sub
	Private Sub GetPrev()
		
		
		With Grd
			' Steps back up to 14 records from the first visible one. For example, first shown 20
			' leads to 6, which displays 6 to 19; near the start it hits BOF and restarts from the
			' first record.
			If RecNos(0) = 0 Then Exit Sub
			AdoRslt.Bookmark = RecNos(0)
			Cnt = 0
			Do Until AdoRslt.BOF Or (Cnt = 14)
				Cnt = Cnt + 1
				AdoRslt.MovePrevious()
			Loop 
			If AdoRslt.BOF = True Then AdoRslt.MoveFirst()
			Call GetNext()
			
			
		End With
	End Sub
	
	Private Sub NextRec()
		
		' EOF here means the last record is already on screen, so there is nothing left to scroll
		' to.
		If AdoRslt.EOF = True Then Exit Sub
		' Restarting from the second visible record shifts the page down by one row.
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then Call GetNext()
    End Sub
	Private Sub PrevRec()
		' Starts one record before the top row; if the top row is already the first record,
		' MoveFirst redisplays the same page.
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			Call GetNext()
		End If
		
	End Sub
	
	Private Sub PrevPage()
		If AdoRslt.BOF = True Then Exit Sub
		Call GetPrev()
		
	End Sub
	
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click, Button3.Click, Button2.Click, Button11.Click, Button10.Click, Button1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click
		
		Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
		' Dispatches by the button's position in the toolbar, not by its name.
		Select Case Btn.Owner.Items.IndexOf(Btn)
			Case 0
				Call Epilogh()
			Case 4
				Call PrtData()
			Case 6
				Call PrevPage()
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
				Grd.ColSel = 1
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
				Grd.ColSel = 1
			Case 9
				Call NextPage()
			Case 10
                Gcode(38) = ""
                Call Exodos()

        End Select
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		
		If eventArgs.button = 2 Then
			' Pipe-separated menu entries; PopSelected is their 1-based index after the dialog
			' closes.
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
			LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Call Epilogh()
                Case 2
                    Call PrtData()
                Case 3
                    Gcode(38) = ""
                    Call Exodos()

            End Select
		End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		' Modifier and navigation keys are left to Lang_KeyDown, and the search is skipped when
		' the box is blank or there are no records.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		
		AdoRslt.MoveFirst()
		Do
            ' Stops at the first record whose description prefix, of the same length as the typed
            ' text, compares greater than or equal to it. If no record matches, the cursor ends at
            ' EOF and the page comes up blank.
            If VB.Left(AdoRslt.Fields(1).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
            AdoRslt.MoveNext()
		Loop While AdoRslt.EOF = False
		GetNext()
		
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Keeps keyboard focus in the search box, so typing searches while the arrow keys move the
		' grid.
		SrchTxt.Focus()
	End Sub
	
End Class
