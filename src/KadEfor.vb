' Browses the KadEfor table in a 14-row grid and returns the chosen record's first field through
' Lbprog.Gcode(28), which is set to an empty string on exit without a choice. The recordset is
' opened on first activation and reopened when the sort order changes; FixGrd lays out the grid
' and GetNext fills it from the current cursor position. RecNos keeps the bookmark of each visible
' row, so paging, one-row scrolling and selection reposition the recordset from those bookmarks
' rather than from the grid text. Typing in SrchTxt jumps to the first record whose sort field is
' at or past the typed prefix.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class KadEfor
	
	''' <summary>
	''' Tab-separated text for one grid row, built by GetNext and pasted through Grd.Clip.
	''' </summary>
	Private LinStr As String
	
	Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
	Dim I As Short
	''' <summary>
	''' Sort order chosen in IdxKad: 0 orders by KadCode and searches field 0, any other value
	''' orders by KadPer1 and searches field 1.
	''' </summary>
	Dim Index As Short
	''' <summary>
	''' Bookmark of the record shown in each data row, indexed by grid row minus one; 0 marks a
	''' blank row, which Epilogh, GetPrev and PrevRec treat as nothing to move to.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Cnt counts rows filled or steps taken in GetNext and GetPrev; Pos is the window slot from
	''' Lbprog.FindNextWind, with 255 meaning none.
	''' </summary>
	Dim Cnt, Pos As Byte
	
	Private Sub KadEfor_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 leaves only the modifier bits (1 Shift, 2 Control, 4 Alt), so
		' 2 below means Control alone.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					Epilogh()
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					' Escape clears the returned code so Gcode(28) holds no choice when the form
					' closes.
					Lbprog.Gcode(28) = ""
					Exodos()
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					' Row 0 is the header; at the top data row the view scrolls back one record
					' instead of moving the highlight.
					If Grd.Row > 1 Then 
						Grd.Row = Grd.Row - 1
						Grd.RowSel = Grd.Row 
					Else
						Grd.Row = 1 
						Grd.RowSel = Grd.Row
						PrevRec
					End If
					Grd.Col = 0
					Grd.ColSel = 1
				Case System.Windows.Forms.Keys.Down
					eventArgs.Handled = True
					' Row 14 is the last data row; there the view scrolls forward one record and
					' the highlight stays on the bottom row.
					If Grd.Row < 14 Then 
						Grd.Row = Grd.Row + 1
						Grd.RowSel = Grd.Row 
					Else
						NextRec
						Grd.Row = 14 
						Grd.RowSel = Grd.Row
					End If
					Grd.Col = 0
					Grd.ColSel = 1
				Case System.Windows.Forms.Keys.PageUp
					eventArgs.Handled = True
					PrevPage
				Case System.Windows.Forms.Keys.PageDown
					eventArgs.Handled = True
					NextPage
				Case System.Windows.Forms.Keys.F7
					eventArgs.Handled = True
					PrtData
			End Select 
		End If 
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Clicking any control except buttons or controls whose names start with "Find" brings the
		' form to the front.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub KadEfor_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ctl As System.Windows.Forms.Control
		Dim myChildren As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
		' Walks the tab order to collect every child control so the click handler can be attached
		' to each.
		ctl = Me.GetNextControl(Me, True)
		myChildren.Add(ctl)
		While Not (ctl Is Nothing)
			ctl = Me.GetNextControl(ctl, True)
			If ctl IsNot Nothing Then myChildren.Add(ctl)
		End While
		For Each ct As System.Windows.Forms.Control In myChildren
			AddHandler ct.Click, AddressOf ForAll_Click
		Next 
		Lbprog.FindNextWind(True, Pos)
		' When FindNextWind gives slot 255 the form is centred in the main client area; otherwise
		' it takes the stored position, kept in twips.
		If Pos = 255 Then
			Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
			Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
		Else
			Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
			Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
		End If 
		Lbmodule.FixColors(Me)
		Lbmodule.LoadImages(Me,ImgLst,Tools)
		SrchTxt.AutoSize = False
		SrchTxt.Height = 18
		Tools.Items(1).Visible = False
		Tools.Items(2).Visible = False
		Tools.Items(3).Visible = False
		Tools.Items(5).Visible = False
		' Start with no bookmarks so Epilogh and GetPrev ignore all rows until the grid is filled.
		For I = 0 To 13
			RecNos(I) = 0
		Next 
		Index = 0
	End Sub
	
	Private Sub KadEfor_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Zeroes the stored position of this form's slot on close; with 255 there is no slot to
		' touch.
		If Pos <> 255 Then
			Lbprog.WinPos(0, Pos).Top = 0
			Lbprog.WinPos(0, Pos).Left = 0
		End If 
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub KadEfor_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' The recordset stays open across activations, so the table is queried only once unless
		' the sort order changes.
		If AdoRslt.State = ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
		'Select Order
		On Error GoTo L0
		If Index = 0 Then
			AdoRslt.Open("Select * From KadEfor Order By KadCode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		Else
			AdoRslt.Open("Select * From KadEfor Order By KadPer1", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
		End If
		'Fix Grid
		FixGrd
		SrchTxt.Text = ""
		' Index already equals this value, so the change handler returns at once without reopening
		' the recordset.
		IdxKad.SelectedIndex = Index
		SrchTxt.Focus
		On Error GoTo 0
		Exit Sub
		
L0: Resume Next
	End Sub
	
	


	Private Sub PrtData()
		'Print Data
        Dim Embros As Lbprint = New Lbprint
		If AdoRslt.RecordCount > 0 Then
			Embros.MdiParent = Main
			Embros.Show()
			Embros.InitTitles("", "")
			Dim CurBm As Object = Nothing
			' Remember the cursor so the visible page is back in place after the print loop walks
			' every record.
			If Not AdoRslt.EOF Then CurBm = AdoRslt.Bookmark
			AdoRslt.MoveFirst()
			Do 
			    ' Each line pads the code to 13 characters, then the second field and the first 90
			    ' characters of the third padded to 100; a code of "1234" gets 9 spaces.
			    Embros.PutLine( AdoRslt.Fields(0).Value & New String(" ", 13 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Mid(AdoRslt.Fields(2).Value, 1, 90) & New String(" ", 100-Len(AdoRslt.Fields(1).Value & Mid(AdoRslt.Fields(2).Value, 1, 90))) & "1    ", "")
			    ' Characters 91 to 190 of the third field go on a second line, indented 13 spaces
			    ' under the description column.
			    If Trim(Mid(AdoRslt.Fields(2).Value, 91, 100)) <> "" Then Embros.PutLine(New String(" ", 13) & Mid(AdoRslt.Fields(2).Value, 91, 100) & New String(" ", 100-Len(Mid(AdoRslt.Fields(2).Value, 91, 100))) & "1    ","")

				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			If Not CurBm Is Nothing Then AdoRslt.Bookmark = CurBm
			Embros.FixTitles("Ευρετήριο Κ.Α.Δ.", 0, False)
			Embros.FixTitles("Κωδικός     |Περιγραφή                                                                                           |", 1, True)
			Embros.Initprint(134, 2, 0, 0, True, True, False,"","Demo Company Ltd","")
			Embros.PictPages()
		Else
			Lbmodule.ErrMess(18,"","",0)
		End If
	End Sub
	
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		' Blank rows hold 0 and are ignored, so choosing an empty row does nothing.
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' The chosen record's first field is handed back through Lbprog.Gcode(28) before the
			' form closes.
			Lbprog.Gcode(28) = AdoRslt.Fields(0).Value
			Exodos()
		End If
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Epilogh()
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		SrchTxt.Focus()
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
		'Format Grid
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 2
		Grd.Rows = 15
		' Height is 14 rows of the header row height plus one grid line in twips, scaled by the
		' font size over 10 points.
		Grd.Height = VB6.TwipsToPixelsY(14 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0
		Grd.Width = 0
		'Set Columns
		Dim I As Short
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.set_ColWidth(0, 1776)
            Else
                Grd.Text = "Περιγραφή"
                Grd.set_ColWidth(1, 11840)
            End If
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            ' Width accumulates each column width plus one grid line so both columns fit; the form
            ' is widened below if needed.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next
		If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
		' GetNext runs only when the recordset holds at least one record.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then
			GetNext()
		End If
		SrchTxt.Focus()
	End Sub
	
	Private Sub NextPage()
		' After GetNext the cursor sits just past the last shown record, so the next page starts
		' there; at EOF the page stays.
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	''' <summary>
	''' Fills rows 1 to 14 from the current record, storing each row's bookmark and advancing; rows
	''' past the end are blanked with bookmark 0. The cursor is left after the last shown record,
	''' which NextPage and NextRec depend on.
	''' </summary>
	Private Sub GetNext()
		Cnt = 0
		Do
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If Not AdoRslt.EOF Then
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				' The second and third fields are joined into the description cell; the trailing
				' tab is cut so Clip fills exactly the two selected cells.
				LinStr = AdoRslt.Fields(0).Value + vbTab + AdoRslt.Fields(1).Value + AdoRslt.Fields(2).Value + vbTab
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
				' With two columns this adds one tab, giving two empty cells.
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr & vbTab
				Next
				Grd.Clip = LinStr
			End If
		Loop Until Cnt = 14
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 1
		Grd.Refresh()
	End Sub
	
	Private Sub GetPrev()
		If RecNos(0) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		' Steps back up to 14 records from the top row; with the top row on record 20 this lands
		' on record 6, so the new page shows records 6 to 19.
		Do Until (AdoRslt.BOF Or Cnt = 14)
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		' Near the start the loop stops at BOF, before the first record, so MoveFirst makes the
		' page begin at record 1.
		If AdoRslt.BOF Then AdoRslt.MoveFirst()
		GetNext()
	End Sub
	
	Private Sub NextRec()
		' EOF here means the last fill reached the end, so there is nothing further to scroll to.
		If Not AdoRslt.EOF Then
			' Scrolling starts from the top row's bookmark, not from the cursor that GetNext left
			' after the page.
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MoveNext()
			If Not AdoRslt.EOF Then GetNext()
		End If
	End Sub
	
	Private Sub PrevRec()
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			' Already on the first record, moving back hits BOF and the same page is redrawn from
			' record 1.
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		If Not AdoRslt.BOF Then GetPrev()
	End Sub

    Private Sub IdxKad_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxKad.SelectedIndexChanged
        If Index = IdxKad.SelectedIndex Then Exit Sub
        Index = IdxKad.SelectedIndex
        ' Reopening in the new order discards the old page; FixGrd then shows the first records of
        ' the new order.
        AdoRslt.Close()
        If Index = 0 Then
            Lbl(0).Text = "Κωδικός:"
            SrchTxt.MaxLength = 12
            AdoRslt.Open("Select * From KadEfor Order By KadCode", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Else
            Lbl(0).Text = "Περιγραφή:"
            SrchTxt.MaxLength = 10
            AdoRslt.Open("Select * From KadEfor Order By KadPer1", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        End If
        FixGrd()
        SrchTxt.Text = ""
        SrchTxt.Focus()
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modifier keys, an empty table or blank search text leave the page as it is.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
		' Navigation keys are handled by the form, so they must not restart the search.
		If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		Do Until AdoRslt.EOF
			' Stops at the first record whose sort field, upper-cased and cut to the typed length,
			' is not less than the text; typing "ab" over "AA" and "AC" stops at "AC". With no
			' match the cursor reaches EOF and GetNext blanks every row.
			If Strings.Left(UCase(AdoRslt.Fields(Index).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
			AdoRslt.MoveNext()
		Loop 
		GetNext()
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button10.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Dispatch uses the item's position on the toolbar; items 1, 2, 3 and 5 are hidden in Load
		' and have no case here.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0
				Epilogh()
			Case 4
				PrtData
			Case 6
				PrevPage
			Case 7
				If Grd.Row > 1 Then
					Grd.Row = Grd.Row - 1
					Grd.RowSel = Grd.Row 
				Else
					Grd.Row = 1 
					Grd.RowSel = Grd.Row
					PrevRec
				End If
				Grd.Col = 0
				Grd.ColSel = 1
			Case 8
				If Grd.Row < 14 Then 
					Grd.Row = Grd.Row + 1
					Grd.RowSel = Grd.Row 
				Else
					NextRec
					Grd.Row = 14 
					Grd.RowSel = Grd.Row
				End If
				Grd.Col = 0
				Grd.ColSel = 1
			Case 9
				NextPage
			Case 10
				Lbprog.Gcode(28) = ""
				Exodos()
		End Select 
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button 2 is the right mouse button; the pop-up's first entry prints and the second exits
        ' without a choice.
        If eventArgs.button = 2 Then
            Lbmodule.PopStr = "Εκτύπωση|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case Lbmodule.PopSelected
                Case 1
                    PrtData
                Case 2
                    Lbprog.Gcode(28) = ""
                    Exodos()
            End Select
        End If 
    End Sub
End Class
