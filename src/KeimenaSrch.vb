' Shows the Keimena table as a paged grid of 14 data rows on an MDI child form, lets the user jump
' to a record by typing a code prefix, and returns the chosen record's code in Gcode(42). RecNos
' links each grid row to a recordset bookmark. GetNext fills a page starting at the current
' record, and the scroll routines move the recordset before calling it. Insert, change, delete and
' copy store a mode in Ergasia(30) and open KeimenaDt. When this form is activated again it
' requeries and redraws, unless printing has cleared Reload.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class KeimenaSrch
	Inherits System.Windows.Forms.Form
	
	'---------------------------------------------------
	'TITLE: Ευρετήριο κειμένων
	'---------------------------------------------------
	'DESCRIPTION: Choose text
	'
	'PARAMETERS: None
	'---------------------------------------------------
	Dim LinStr As String
	Dim I As Short
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Holds the bookmark of the record in each data row, indexed by grid row minus 1. A value of 0
	''' marks an empty row, and every row command checks for it before moving the recordset.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	Dim Pos As Byte
	''' <summary>
	''' When True, the next Activated event requeries and redraws. PrtData clears it so that
	''' returning from the print form keeps the current page.
	''' </summary>
	Dim Reload As Boolean
	
	Private Sub Eisagogh()
		
		' Mode 1 with an empty Gcode(42) tells KeimenaDt that no existing record is selected.
		Ergasia(30) = 1
		Gcode(42) = ""
		KeimenaDt.MdiParent = Main
		KeimenaDt.Show()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		
		' Clicking any control brings this MDI child forward, except for controls whose name
		' starts with "Find" and for buttons.
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
		
		Me.Activate()
	End Sub
	
	Private Sub KeimenaSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim objnewMenulist As List(Of Control)
		Dim objnewMenuItem As Control
		
		'Κάνε ένα Click event για κάθε control ώστε να ενεργοποιεί τη φόρμα
		objnewMenulist = New List(Of Control)
		' Walks the controls in tab order with GetNextControl until it returns Nothing, so that
		' every control reached gets the click handler.
		objnewMenuItem = GetNextControl(Me, True)
		objnewMenulist.Add(objnewMenuItem)
		
		Do While Not (objnewMenuItem Is Nothing)
			
			objnewMenuItem = GetNextControl(objnewMenuItem, True)
			
			If Not objnewMenuItem Is Nothing Then
				objnewMenulist.Add(objnewMenuItem)
			End If
			
		Loop 
		For Each objnewMenuItem In objnewMenulist
			AddHandler objnewMenuItem.Click, AddressOf ForAll_Click
		Next objnewMenuItem
		Call FindNextWind(True, Pos)
        ' Centres the form inside the main window's client area.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
		SrchTxt.Height = 20
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Reload = True
		' Mode 0 means KeimenaDt has not been opened from here, so FormClosing leaves it alone.
		Ergasia(30) = False
		
		For I = 0 To 13
			RecNos(I) = 0
		Next I
	End Sub
	
	Private Sub KeimenaSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		AdoRslt.Close()
		AdoRslt = Nothing
		
		' Any nonzero mode means this form opened KeimenaDt, so that form is closed together with
		' this one.
		If Ergasia(30) Then
			KeimenaDt.Close()
		End If
	End Sub
	
	Private Sub KeimenaSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		On Error GoTo L0
		If Reload Then
			AdoRslt.Close()
			' The static, read-only cursor sorted by Kcode supports the bookmarks, the backward
			' moves and the prefix scan that the paging depends on.
			AdoRslt.Open(("Select * From Keimena Order By Kcode"), MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            SrchTxt.Text = ""
			' After a change or delete, the recordset is positioned at the bookmark saved for the
			' selected row, so FixGrd redraws the page starting from that record.
			If Ergasia(30) = 2 Or Ergasia(30) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Call FixGrd()
		End If
		Reload = True
		SrchTxt.Focus()
		
		On Error GoTo 0
		
		Exit Sub
L0: 
		' For this one error number, a non-empty recordset is moved to its last record and
		' execution resumes at the next statement. Any other error is skipped in the same way.
		If Err.Number = -2147217906 Then
			If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
		End If
		
		Resume Next
	End Sub
	
	Private Sub KeimenaSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Integer = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves only the modifier bits: 1 for Shift, 2 for Ctrl and 4
		' for Alt. The value 2 on its own therefore means Ctrl.
		Dim Shift As Integer = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Enter
					eventArgs.Handled = True
					Call Epilogh()
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Gcode(42) = ""
					Call Exodos()
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					' Moving above row 1 keeps the highlight on row 1 and scrolls the page back by
					' one record.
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
					' Moving below row 14 scrolls the page forward by one record and keeps the
					' highlight on the last row.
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
				Case System.Windows.Forms.Keys.F2
					eventArgs.Handled = True
					Call Delete()
				Case System.Windows.Forms.Keys.F4
					eventArgs.Handled = True
					Call Metabolh()
				Case System.Windows.Forms.Keys.F5
					eventArgs.Handled = True
					Call Antigrafh()
				Case System.Windows.Forms.Keys.F6
					eventArgs.Handled = True
					Call Eisagogh()
				Case System.Windows.Forms.Keys.F7
					eventArgs.Handled = True
					Call PrtData()
				Case Else
			End Select
		End If
		
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
			Call PrtData()
		End If
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim Button As Short = eventArgs.Button
		
		' Button 2 is the right mouse button. PopSelected is the 1-based position of the chosen
		' entry in PopStr, so the order of the Case branches must match that string.
		If Button = 2 Then
			
			PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
			LbPopUp.ShowDialog()
			
			Select Case PopSelected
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
					Gcode(42) = ""
					Call Exodos()
			End Select
		End If
	End Sub
	
	Private Sub PrtData()
		Dim Prt As Lbprint
		
		Prt = New Lbprint
		Reload = False
		
		If (AdoRslt.RecordCount > 0) Then
			Prt.MdiParent = Main
			Prt.Show()
			Call Prt.InitTitles("KeimenaDt", "Κείμενο")
			
			AdoRslt.MoveFirst()
			
			Do
				' Each record prints a header line: the code padded to 8 characters, the title
				' padded to 31, then marker "1    ". The record's code is passed along with the
				' line.
				Call Prt.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & "1    ", AdoRslt.Fields(0).Value)
				For I = 0 To 4
					' The five text fields, columns 2 to 6, each print on their own line, indented
					' 8 and padded to 220, with marker "2    ".
					Call Prt.PutLine(New String(" ", 8) & AdoRslt.Fields(I + 2).Value & New String(" ", 220 - Len(AdoRslt.Fields(I + 2).Value)) & "2    ", AdoRslt.Fields(0).Value)
				Next I
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			' Moves the cursor to just after the last visible row, which is where GetNext leaves
			' it, so paging continues correctly. If row 14 is empty, the cursor stays at EOF,
			' which also matches that state.
			If RecNos(13) <> 0 Then
				AdoRslt.Bookmark = RecNos(13)
				AdoRslt.MoveNext()
			End If
			Call Prt.FixTitles("Ευρετήριο Κειμένων", 0, False)
			Call Prt.FixTitles("Κωδικός|Τίτλος                        |", 1, True)
			Call Prt.FixTitles("       |Κείμενο                                                                                                                                                                                                                     |", 2, True)
            Call Prt.Initprint(229, 3, 0, 0, True, True, False, "", "Example Company", "")
            Call Prt.PictPages()
        Else
            Call ErrMess(18, "", "", 0)
		End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Integer = eventArgs.KeyCode
		Dim Shift As Integer = eventArgs.KeyData \ &H10000
		
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then
			Exit Sub
		End If
		
		AdoRslt.MoveFirst()
		
		Do
			' Because the rows are sorted, the scan stops at the first record whose uppercased
			' first field, cut to the typed length, is not below the typed text. For example,
			' typing "ab" against codes AA1, AB2, AC3 stops at AB2. If nothing matches, the cursor
			' reaches EOF and the page comes up empty.
			If Not (Microsoft.VisualBasic.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) < UCase(SrchTxt.Text)) Then Exit Do
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
		Call GetNext()
	End Sub
	
	Private Sub Metabolh()
		
		' Row 0 is the fixed header row.
		If Grd.Row = 0 Then Exit Sub
		
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Ergasia(30) = 2
			Gcode(42) = AdoRslt.Fields(0).Value
			KeimenaDt.MdiParent = Main
			KeimenaDt.Show()
		End If
	End Sub
	
	Private Sub Delete()
		
		If Grd.Row = 0 Then Exit Sub
		
		If RecNos(Grd.Row - 1) <> 0 Then
            ' Nothing is deleted here. After confirmation, KeimenaDt opens in mode 3 with the
            ' selected code.
            If (MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", (MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2), "Διαγραφή Ωραρίου") = MsgBoxResult.Yes) Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(30) = 3
                Gcode(42) = AdoRslt.Fields(0).Value
                KeimenaDt.MdiParent = Main
                KeimenaDt.Show()
            End If
		End If
	End Sub
	
	Private Sub Epilogh()
		
		If Grd.Row = 0 Then Exit Sub
		
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' Puts the selected code in Gcode(42) for the caller and closes the form. Exits
			' without a selection clear it instead.
			Gcode(42) = AdoRslt.Fields(0).Value
			Call Exodos()
		End If
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		
		' Keeps the keyboard focus in the search box, so typing always searches and the form's key
		' handling still applies.
		SrchTxt.Focus()
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		
		Call Epilogh()
	End Sub
	
	Private Sub Exodos()
		
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
		
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 2
		' One header row plus 14 data rows, matching the 14 entries in RecNos.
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
					Grd.Text = "Κωδικός"
					Grd.set_ColWidth(I, 1036)
				Case 1
					Grd.Text = "Τίτλος"
					' The title column is sized at 148 twips for each character of the field's
					' defined size.
					Grd.set_ColWidth(I, AdoRslt.Fields(I).DefinedSize * 148)
			End Select
			Grd.set_ColAlignment(I, 0)
			Grd.set_FixedAlignment(I, 0)
			' The grid's width is built up column by column, and the form is widened below if the
			' grid does not fit.
			Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
		Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' BOF and EOF together mean an empty recordset, which leaves the grid blank and no row
        ' bookmarks.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            Call GetNext()
        Else
            For I = 0 To 13
                RecNos(I) = 0
            Next
        End If
    End Sub
	
	Private Sub GetNext()
		
		Cnt = 0
		
		' Fills rows 1 to 14 from the current record. Each row stores its bookmark and advances
		' the cursor, so the cursor ends just past the last row shown.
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
					' Empty fields add nothing, but the tab is still added so the columns stay
					' aligned. The last tab is removed before the row is assigned to Clip.
					If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
					LinStr = LinStr & vbTab
				Next I
				Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
				' Rows past the end are filled with Cols-1 tabs, which blanks their cells, and
				' their bookmark is set to 0.
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr & vbTab
				Next I
				Grd.Clip = LinStr
			End If
		Loop 
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = Grd.Cols - 1
		Grd.Refresh()
	End Sub
	
	Private Sub GetPrev()
		
		If RecNos(0) = 0 Then Exit Sub
		
		AdoRslt.Bookmark = RecNos(0)
		
		Cnt = 0
		
		' Steps back up to 14 records from the first visible row. For example, if the first row
		' shows record 20, the new page starts at record 6. If it shows record 5, the cursor hits
		' BOF and MoveFirst starts the page at record 1.
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		
		If AdoRslt.BOF Then AdoRslt.MoveFirst()
		Call GetNext()
	End Sub
	
	Private Sub NextPage()
		
		' EOF means the previous fill already reached the last record, so there is no further
		' page.
		If AdoRslt.EOF Then Exit Sub
		Call GetNext()
	End Sub
	
	Private Sub NextRec()
		
		If AdoRslt.EOF Then Exit Sub
		' Scrolls by one record: it returns to the first visible record, steps one forward and
		' refills. At EOF the current page is kept.
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		If AdoRslt.EOF Then Exit Sub
		Call GetNext()
	End Sub
	
	Private Sub PrevRec()
		
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			Call GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		
		If AdoRslt.BOF Then Exit Sub
		Call GetPrev()
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
		
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The action depends on the button's 1-based position among its toolbar's items, so
		' reordering the toolbar changes which command each button runs.
		Select Case Button.Owner.Items.IndexOf(Button) + 1
			Case 1
				Call Epilogh()
			Case 2
				Call Eisagogh()
			Case 3
				Call Metabolh()
			Case 4
				Call Delete()
			Case 5
				Call PrtData()
			Case 6
				Call Antigrafh()
			Case 7
				Call PrevPage()
			Case 8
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
				
			Case 9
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
				
			Case 10
				Call NextPage()
			Case 11
                Gcode(42) = ""
                Call Exodos()
            Case Else
		End Select
	End Sub
	
	Private Sub Antigrafh()
		
		If Grd.Row = 0 Then Exit Sub
		
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' Mode 4 opens KeimenaDt with the selected record's code, the same way as a change.
			Ergasia(30) = 4
			Gcode(42) = AdoRslt.Fields(0).Value
			KeimenaDt.MdiParent = Main
			KeimenaDt.Show()
		End If
    End Sub
End Class
