' Shows a read-only list of KadEidRel rows joined with KadEid for the code held in Gcode(6),
' fourteen records per screen in a flex grid. Choosing a row closes the form with that row's
' second field in Gcode(7); leaving without a choice clears Gcode(7). Each activation reopens
' AdoRslt unless Reload was cleared, and FixGrd builds the headers and fills the first page
' through GetNext. Every paging routine moves the cursor and calls GetNext again, and GetNext
' keeps RecNos up to date for Epilogh and the paging code. Keys, toolbar buttons and a right-click
' menu all lead to the same routines.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Public Class KadEidRel
	Inherits System.Windows.Forms.Form
	Dim LinStr As String
	Dim I As Short
	Private AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Holds one bookmark per grid data row: grid row N maps to RecNos(N - 1), and 0 marks an empty
	''' row.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' Cleared before showing the print form or the popup, so the next activation does not requery
	''' and reset the page; Activated then sets it back to True.
	''' </summary>
	Dim Reload As Boolean
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		Dim ClickedOne As System.Windows.Forms.Control
		ClickedOne = CType(sender, System.Windows.Forms.Control)
		' A click on any control other than a button or a control whose name starts with "Find"
		' activates the form.
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Me.Activate()
		End If
	End Sub
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	Private Sub KadEidRel_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Controls As New List(Of Control)
		Dim NexCont As Control
		' Walks every control in tab order, nested ones included, so each gets ForAll_Click wired
		' to its Click event.
		NexCont = Me.GetNextControl(Me, True)
		Controls.Add(NexCont)
		Do Until NexCont Is Nothing
			NexCont = Me.GetNextControl(NexCont, True)
			If Not NexCont Is Nothing Then Controls.Add(NexCont)
		Loop
		
		For Each ctl As Control In Controls
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next
		
		' The form is 12000 twips wide and centred in the MainClWid by MainClHei area.
		Me.Width = VB6.TwipsToPixelsX(12000)
		Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2
		Hscr.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.ClientRectangle.Width) - VB6.PixelsToTwipsX(Hscr.Left) - 45)
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		SrchTxt.AutoSize = False
		SrchTxt.Height = 18
		' Tools_ButtonClick only acts on item indexes 0, 4 and 6 to 10, so items 1, 2, 3 and 5 are
		' hidden.
		Tools.Items(1).Visible = False
		Tools.Items(2).Visible = False
		Tools.Items(3).Visible = False
		Tools.Items(5).Visible = False
		' Reload starts True so the first activation opens the recordset, and RecNos starts at
		' zero, meaning no row holds a record.
		Reload = True
		For I = 0 To 13
			RecNos(I) = 0
		Next 
	End Sub
	
	Private Sub KadEidRel_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub KadEidRel_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' Errors skip to the next statement, such as closing AdoRslt before its first Open.
		On Error GoTo Errhand
		If Reload Then
			AdoRslt.Close()
			' Single quotes in Gcode(6) are doubled inside the SQL literal. The static cursor
			' allows the bookmarks and the MovePrevious calls that paging uses.
			AdoRslt.Open("Select KadEidRel.*,KadEid.EidPer From KadEidRel Inner Join KadEid On KadEidRel.EidCode=KadEid.EidCode Where KadEidRel.Kadcode='" & Replace(Gcode(6), "'", "''") & "' Order By KadEidRel.KadCode,KadEidRel.EidCode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			FixGrd()
		End If
		Reload = True
		SrchTxt.Focus()
		On Error GoTo 0
		Exit Sub
Errhand:
		Resume Next
	End Sub
	
	Private Sub KadEidRel_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits divide down to 1 for Shift, 2 for Ctrl and 4 for Alt, so the Ctrl+P
		' test below ignores Ctrl+Shift+P, which gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If KeyCode = System.Windows.Forms.Keys.Enter Then
			eventArgs.Handled = True
			Epilogh()
		ElseIf KeyCode = System.Windows.Forms.Keys.Escape Then 
			eventArgs.Handled = True
			Gcode(7) = ""
			Exodos()
		ElseIf KeyCode = System.Windows.Forms.Keys.Up Then 
			eventArgs.Handled = True
			' Up on the first data row stays there and scrolls back one record through PrevRec;
			' Down on row 14 scrolls forward through NextRec.
			If Grd.Row > 1 Then
				Grd.Row = Grd.Row - 1
				Grd.RowSel = Grd.Row
			Else
				Grd.Row = 1
				Grd.RowSel = Grd.Row
				PrevRec()
			End If
			Grd.Col = 0
			Grd.ColSel = 3
		ElseIf KeyCode = System.Windows.Forms.Keys.Down Then 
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
			Grd.ColSel = 3
		ElseIf KeyCode = System.Windows.Forms.Keys.PageUp Then 
			eventArgs.Handled = True
			eventArgs.Handled = True
			PrevPage()
		ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then 
			eventArgs.Handled = True
			NextPage()
		ElseIf KeyCode = System.Windows.Forms.Keys.F7 Then 
			eventArgs.Handled = True
			PrtData()
		End If
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
	End Sub
	
	Private Sub PrtData()
		Dim PrtScr As Lbprint
		Dim I As Byte
		PrtScr = New Lbprint
		Reload = False
		If AdoRslt.RecordCount > 0 Then
			PrtScr.MdiParent = Main
			PrtScr.Show()
			PrtScr.InitTitles("", "")
			AdoRslt.MoveFirst()
			Do
				' Fields 0, 1 and 2 are padded to 7, 9 and 7 columns, then the first 50 characters
				' of field 3 are padded to 50.
				PrtScr.PutLine(AdoRslt.Fields(0).Value & New String(" ", 7 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 9 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 7 - Len(AdoRslt.Fields(2).Value)) & Mid(AdoRslt.Fields(3).Value, 1, 50) & New String(" ", 50 - Len(Mid(AdoRslt.Fields(3).Value, 1, 50))) & "1    ", "")
				' Further 50-character chunks of field 3 print on their own lines, indented 23
				' columns (7+9+7); for example, I = 2 prints characters 101 to 150.
				For I = 1 To 4
					If Trim(Mid(AdoRslt.Fields(3).Value, (I * 50) + 1, 50)) <> "" Then
						PrtScr.PutLine(New String(" ", 23) & Mid(AdoRslt.Fields(3).Value, (I * 50) + 1, 50) & New String(" ", 50 - Len(Mid(AdoRslt.Fields(3).Value, (I * 50) + 1, 50))) & "1    ", "")
					End If
				Next 
				AdoRslt.MoveNext()
			Loop While Not AdoRslt.EOF
			' The print loop leaves the cursor at EOF. If row 14 holds a record, the cursor goes
			' back to just past it, so NextPage goes on from the page on screen.
			If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
			PrtScr.FixTitles("Ευρετήριο Κ.Α.Δ.-Ειδικοτήτων",  , False)
			PrtScr.FixTitles("Κ.Α.Δ.|Ειδ/τητα|Πακέτο|Περιγραφή                                         |", 1, True)
			PrtScr.Initprint((74), (2))
			PrtScr.PictPages()
		Else
			ErrMess((18))
		End If
	End Sub
	
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		' Row 0 is the header, and a zero bookmark is an empty row; neither selects anything.
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Gcode(7) = AdoRslt.Fields(1).Value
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
		Grd.Cols = 4
		' One header row plus 14 data rows, matching the RecNos entries.
		Grd.Rows = 15
		Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0
		Grd.Width = 0
		For I = 0 To Grd.Cols - 1
			Grd.Col = I
			Select Case I
				Case 0
					Grd.Text = "Κ.Α.Δ."
					Grd.set_ColWidth(0, 1036)
				Case 1
					Grd.Text = "Ειδ/τητα"
					Grd.set_ColWidth(1, 1184)
				Case 2
					Grd.Text = "Πακέτο"
					Grd.set_ColWidth(2, 888)
				Case 3
					Grd.Text = "Περιγραφή"
					' The description column is 148 twips for each character of the field's
					' defined size.
					Grd.set_ColWidth(3, AdoRslt.Fields(3).DefinedSize * 148)
			End Select
			Grd.set_ColAlignment(I, 0)
			Grd.set_FixedAlignment(I, 0)
			Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
		Next 
		' On an empty recordset the grid keeps only its headers and RecNos stays all zero.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then
			GetNext()
		End If
		Grd.Focus()
		Hscr.Maximum = Grd.Width - Me.ClientRectangle.Width
		Hscr.LargeChange = Hscr.Maximum / 10
		Hscr.SmallChange = Hscr.LargeChange
		' A scrollbar's Value can only reach Maximum - LargeChange + 1. For a grid 700 pixels
		' wider than the client area, LargeChange is 70 and Maximum becomes 769, so Value can
		' still reach 700.
		Hscr.Maximum = Hscr.Maximum + Hscr.LargeChange - 1
	End Sub
	
	Private Sub NextPage()
		If Not AdoRslt.EOF Then
			GetNext()
		End If
	End Sub
	
	''' <summary>
	''' Fills rows 1 to 14 from the current cursor, advancing past each record shown, so afterwards
	''' the cursor sits just after the last shown record or at EOF.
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
				' Αποθηκεύση του RecordNumber και Συμπλήρωση θέσης του Grid
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				For I = 0 To Grd.Cols - 1
					' Only values that compare unequal to "" are appended, and a tab follows every
					' field, so the cells stay aligned.
					If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
					LinStr = LinStr & vbTab
				Next 
				' The trailing tab is dropped, and Clip spreads the tab-separated text across the
				' row selected above.
				Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
				' Μετακίνηση στο Επόμενο Record
				AdoRslt.MoveNext()
			Else
				' Συμπλήρωση θέσης του Grid
				RecNos(Cnt - 1) = 0
				' Cols - 2 tabs give four empty cells for a row past EOF.
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr & vbTab
				Next 
				Grd.Clip = LinStr
			End If
		Loop 
		' Σελιδοποίηση
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 3
		Grd.Refresh()
	End Sub
	
	''' <summary>
	''' Moves back up to 14 records from the first visible one. If the first visible record is the
	''' fifth, four moves reach the first record and the fifth hits BOF, so MoveFirst makes the page
	''' start at record one.
	''' </summary>
	Private Sub GetPrev()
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
	
	''' <summary>
	''' After GetNext the cursor is past the last shown row, so EOF here means the last record is
	''' already shown; otherwise the page restarts one record after its first row.
	''' </summary>
	Private Sub NextRec()
		If AdoRslt.EOF Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
	Private Sub PrevRec()
		If AdoRslt.BOF Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		' Steps back one record from the first visible row; at BOF the page stays at the first
		' record.
		AdoRslt.MovePrevious()
		If AdoRslt.BOF Then AdoRslt.MoveFirst()
		GetNext()
	End Sub
	
	Private Sub PrevPage()
		If AdoRslt.BOF Then Exit Sub
		GetPrev()
	End Sub
	
	Private Sub Hscr_ValueChanged(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Hscr.ValueChanged
		' The grid slides left by the scrollbar value, which shows the columns wider than the
		' form.
		Grd.Left = Hscr.Value * -1
	End Sub
	
	Private Sub Hscr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Hscr.Enter
		SrchTxt.Focus()
	End Sub
	
	Private Sub Hscr_Scroll(ByVal eventSender As System.Object, ByVal e As System.EventArgs) Handles Hscr.Scroll
		Grd.Left = Hscr.Value * -1
	End Sub
	
	''' <summary>
	''' Buttons are told apart by their index on the toolbar; 7 and 8 repeat the Up and Down key
	''' handling.
	''' </summary>
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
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
				Grd.ColSel = 3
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
				Grd.ColSel = 3
			Case 9
				NextPage()
			Case 10
				Gcode(7) = ""
				Exodos()
		End Select
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim Button As Short = eventArgs.button
		' Button 2 is the right mouse button. PopSelected 1 to 3 follows the order of the entries
		' in PopStr.
		If Button = 2 Then
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
			Reload = False
			LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					Epilogh()
				Case 2
					PrtData()
				Case 3
					Gcode(7) = ""
					Exodos()
			End Select
		End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modifier keys, empty text, Escape and the navigation keys do not start a search.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		' Scans from the first record for the first whose second field, cut to the length of the
		' typed text, compares at or above it. If none does, the cursor ends at EOF and GetNext
		' shows an empty page.
		Do
			If Microsoft.VisualBasic.Left(AdoRslt.Fields(1).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
		GetNext()
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Focus is sent back to SrchTxt, so typing always feeds the search.
		SrchTxt.Focus()
	End Sub

End Class
