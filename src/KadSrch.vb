' Lists the rows of table Kad, ordered by KadCode, in a flex grid with a header and 14 data rows,
' and pages through them with an ADO recordset. GetNext fills the grid from the current record and
' saves each shown record's bookmark in RecNos, and every paging routine first moves the recordset
' relative to RecNos(0). Choosing a row puts that record's first field in Gcode(6) and closes the
' form, while every exit path clears Gcode(6). Each activation reopens the recordset and rebuilds
' the grid unless Reload was cleared. Typing in SrchTxt jumps to the first code at or after the
' typed prefix.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class KadSrch
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Buffer for one grid row that GetNext builds as tab-separated field text.
	''' </summary>
	Private LinStr As String
	Private I As Short
	Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
	''' <summary>
	''' Fourteen slots, where slot k holds the bookmark of the record shown in grid row k+1, and 0
	''' marks an empty row.
	''' </summary>
	Private RecNos(13) As Object
	Private Cnt As Byte
	Private Reload As Boolean
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Activate is skipped when the sender is a Button or its name starts with "Find"; every
		' other control click calls it.
		If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender IsNot System.Windows.Forms.Button Then Activate()
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Activate()
	End Sub
	' Φόρτωση πρώτης φόρμας
	' =====================
	Private Sub KadSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Walks the form's tab order with GetNextControl so that each collected control's Click is
		' routed to ForAll_Click.
		Dim colFrmControls As New List(Of System.Windows.Forms.Control)
		Dim NewControl, lctrl As System.Windows.Forms.Control
		NewControl = Me.GetNextControl(Me, True)
		colFrmControls.Add(NewControl)
		While Not NewControl Is Nothing
			NewControl = Me.GetNextControl(NewControl, True)
			If Not NewControl Is Nothing Then colFrmControls.Add(NewControl)
		End While
		For Each lctrl In colFrmControls
			AddHandler lctrl.Click, AddressOf ForAll_Click
		Next
		Width = VB6.TwipsToPixelsX(12000)
		' Centres the 12000-twip-wide form inside the area given by MainClWid and MainClHei.
		Left = (MainClWid - Width) / 2
		Top = (MainClHei - Height) / 2
		' Stretches the scrollbar to the client's right edge, less a 45-twip margin.
		Hscr.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - VB6.PixelsToTwipsX(Hscr.Left) - 45)
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		SrchTxt.AutoSize = False
		SrchTxt.Height = 20
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		' Hides toolbar items 1, 2, 3 and 5, so only indexes 0, 4 and 6 to 10 reach
		' Tools_ButtonClick.
		Tools.Items(1).Visible = False
		Tools.Items(2).Visible = False
		Tools.Items(3).Visible = False
		Tools.Items(5).Visible = False
		' Set so that the first Activated event opens the recordset and builds the grid.
		Reload = True
		For I = 0 To 13
			RecNos(I) = 0
		Next 
	End Sub
	' Κλείσιμο φόρμας
	' ===============
	Private Sub KadSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	'UPGRADE_WARNING: Event Form.Activate may fire when form is initialized.
	Private Sub KadSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		On Error GoTo L0
		' On the first activation the recordset is not open yet, so it is closed only when it is
		' open.
		If Reload Then
			If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
			' Reopening on each activation picks up table changes, and FixGrd then shows the first
			' page.
			AdoRslt.Open("Select * From Kad Order By KadCode", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
			FixGrd()
		End If
		' This is re-armed on every activation, so only the one activation right after printing
		' or an error message skips the reload.
		Reload = True
		SrchTxt.Focus()
		On Error GoTo 0
		Exit Sub
L0:
		Reload = False
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
		Exit Sub
	End Sub
	' Χειρισμός πληκτρολογίων
	' ======================'
	Private Sub KadSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits of KeyData shifted down give Shift=1, Ctrl=2 and Alt=4, so Ctrl+P
		' yields 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				Epilogh()
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Gcode(6) = ""
				Exodos()
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				' At the top row the cursor stays on row 1 and PrevRec scrolls the window back by
				' one record; Col 0 to ColSel 1 highlights the whole row.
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
				' At row 14 the cursor stays there and NextRec scrolls the window forward by one
				' record.
				If Grd.Row < CType(14, Short) Then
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
		' Ctrl+P is tested outside the Select because P has no case there.
		If (Shift = 2) And (KeyCode = System.Windows.Forms.Keys.P) Then
			PrtData()
		End If
	End Sub
	'----------------------------------------------------------------
	'ΕΚΤΥΠΩΣΗ ΕΥΡΕΤΗΡΙΟΥ
	'----------------------------------------------------------------
	Private Sub PrtData()
		Dim I As Byte
		Dim ObjPrint As New Lbprint
		Reload = False
		If AdoRslt.RecordCount > 0 Then
			ObjPrint.MdiParent = Main
			ObjPrint.Show()
			ObjPrint.InitTitles("", "")
			AdoRslt.MoveFirst()
			Do 
				' Each record prints the code padded to 8 characters, then the first 50
				' description characters padded to 50, then "1    ". For example, code "12" is
				' followed by 6 spaces.
				ObjPrint.PutLine(AdoRslt.Fields(0).Value & New String(" "c, 8 - Len(AdoRslt.Fields(0).Value)) & Mid(AdoRslt.Fields(1).Value, 1, 50) & New String(" "c, 50 - Len(Mid(AdoRslt.Fields(1).Value, 1, 50))) & "1    ", "")
				' Prints description characters 51–100 up to 201–250 as indented continuation
				' lines; for I=4 the slice starts at 201, and blank slices are skipped.
				For I = 1 To 4
					If Trim(Mid(AdoRslt.Fields(1).Value, I * 50 + 1, 50)) <> "" Then
						ObjPrint.PutLine(New String(" "c, 8) & Mid(AdoRslt.Fields(1).Value, I * 50 + 1, 50) & New String(" "c, 50 - Len(Mid(AdoRslt.Fields(1).Value, I * 50 + 1, 50))) & "1    ", "")
					End If
				Next I
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			' The print loop ends at EOF. When the page is full, this restores the position just
			' after row 14, where GetNext leaves it. A page that is not full already ended at EOF.
			If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
			ObjPrint.FixTitles("Ευρετήριο Κ.Α.Δ.", 0, False)
			ObjPrint.FixTitles("Κωδικός|Περιγραφή                                         |", 1, True)
			ObjPrint.Initprint(59, 2)
			ObjPrint.PictPages()
		Else
			ErrMess(18)
		End If
	End Sub
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		' Grid row r maps to RecNos(r-1), so row 3 uses RecNos(2), and a blank row (0) selects
		' nothing.
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Gcode(6) = AdoRslt.Fields(0).Value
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
		Grd.Rows = 15
		' Sizes the grid to 15 rows of header height plus grid line, scaled by font size over 10.
		Grd.Height = VB6.TwipsToPixelsY(15 * ((Grd.RowHeight(0) + (Grd.GridLineWidth * VB6.TwipsPerPixelY)) * Grd.Font.SizeInPoints / 10))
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
				' Gives the description column 148 twips per defined character, so a 250-character
				' field gets 37000 twips.
				Grd.ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148
			End If
			Grd.ColAlignment(I) = 0
			Grd.FixedAlignment(I) = 0
			' Grid width accumulates each column width plus one grid line, in twips, then converts
			' back to pixels.
			Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY))
		Next 
		For I = 0 To 13 : RecNos(I) = 0 : Next I
		' An empty recordset has both BOF and EOF set, so the grid keeps only its header.
		If Not AdoRslt.BOF And Not AdoRslt.EOF Then GetNext()
		Grd.Focus()
		' The range is how far the grid overhangs the form. The scrollbar's reachable top is
		' Maximum−LargeChange+1, so adding LargeChange−1 lets Value reach the full overhang. For
		' example, 1000 gives LargeChange 100, Maximum 1099 and top value 1000.
		Hscr.Maximum = Grd.Width - Me.ClientRectangle.Width
		Hscr.LargeChange = Hscr.Maximum / 10
		Hscr.SmallChange = Hscr.LargeChange
		Hscr.Maximum = Hscr.Maximum + Hscr.LargeChange - 1
	End Sub
	Private Sub NextPage()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	''' <summary>
	''' Fills rows 1–14 from the current record onward and leaves the recordset after the last shown
	''' record, or at EOF. Rows past EOF are blanked and get bookmark 0.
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
				Next I
				' Each field is followed by a tab, and the trailing one is dropped so Clip fills
				' exactly the selected cells.
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
				' Blank rows get Cols−1 tabs, which is one tab for two columns and so two empty
				' cells.
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr + vbTab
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
		' An empty page has no anchor, so there is nothing to page back from.
		If RecNos(0) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		' Steps back up to 14 records from the top shown record. For example, a top record at
		' position 20 moves to 6. A top at position 10 hits BOF, so MoveFirst shows records 1–14.
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		If AdoRslt.BOF Then AdoRslt.MoveFirst()
		GetNext()
	End Sub
	Private Sub NextRec()
		' After a full page the recordset sits past row 14, so EOF here means the last record is
		' already visible and nothing scrolls.
		If Not AdoRslt.EOF Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MoveNext()
			If Not AdoRslt.EOF Then GetNext()
		End If
	End Sub
	Private Sub PrevRec()
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			' At the first record MovePrevious reaches BOF, so the same page is redrawn.
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	Private Sub PrevPage()
		If Not AdoRslt.BOF Then GetPrev()
	End Sub
	Private Sub Hscr_ValueChanged(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Hscr.ValueChanged
		' Scrolls the grid horizontally by shifting it left by the scroll value.
		Grd.Left = Hscr.Value * (-1)
	End Sub
	Private Sub Hscr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hscr.Enter
		SrchTxt.Focus()
	End Sub
	Private Sub Hscr_Scroll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Hscr.Scroll
		Grd.Left = Hscr.Value * (-1)
	End Sub
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The toolbar index chooses the action, mirroring KeyDown: 0 selects, 4 prints, 6 and 9
		' page, 7 and 8 move one row, and 10 exits.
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
				If Grd.Row < CType(14, Short) Then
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
				Gcode(6) = ""
				Exodos()
		End Select
	End Sub
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		' On a right button release, the popup's result cases follow the order of the entries in
		' PopStr.
		If eventArgs.button = 2 Then
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
			LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					Epilogh()
				Case 2
					PrtData()
				Case 3
					Gcode(6) = ""
					Exodos()
			End Select
		End If
	End Sub
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modifier and navigation keys, blank text and an empty recordset leave the current page
		' as it is.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		Do 
			' Scans from the first record for the first code whose leading characters are at least
			' the typed text. With "12" and codes 105, 118 and 120, it stops at 120. If no code
			' qualifies, it ends at EOF and shows an empty page.
			If Strings.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
		GetNext()
	End Sub
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Grid focus is sent back to the search box so typing keeps driving the search.
		SrchTxt.Focus()
	End Sub
End Class
