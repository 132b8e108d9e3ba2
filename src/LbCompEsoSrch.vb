' Shows the Company rows from an ADO recordset as a pick list in a grid of 14 data rows, sorted by
' Ccode or Cepon, with type-ahead search in SrchTxt. Picking a row puts its first field in
' Gcode(40) and closes the form. Escape or the exit button clears Gcode(40) instead. Each
' activation or sort change reopens AdoRslt and calls FixGrd, which builds the header row and
' hands off to GetNext. GetNext fills the rows from the current cursor position and records a
' bookmark per row in RecNos. The paging and scrolling routines move the cursor back to RecNos(0)
' or step away from it, then call GetNext again.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Public Class LbCompEsoSrch
	Inherits System.Windows.Forms.Form
	
	Dim LinStr As String
	Dim I As Short
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14, so slot r-1 belongs to row r; 0 marks a
	''' row with no record.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' Sort mode: 0 orders by Ccode and 1 by Cepon. Energ_CheckStateChanged sets 2 for a moment to
	''' force a requery.
	''' </summary>
	Dim Index As Short

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks on any control are routed here by the Load handler; controls named Find* and
        ' buttons are left out.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub

    Private Sub LbCompEsoSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' GetNextControl walks the controls in tab order, nested ones included, so every control
        ' gets the shared Click handler.
        Dim List As New List(Of System.Windows.Forms.Control) ' your list
        Dim c As System.Windows.Forms.Control = GetNextControl(Me, True)  ' your form

        List.Add(c)
        Do While Not c Is Nothing
            c = GetNextControl(c, True)
            If Not c Is Nothing Then
                List.Add(c)
            End If
        Loop

        For Each ctl As Control In List
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        Left = VB6.TwipsToPixelsX(10)
        Top = VB6.TwipsToPixelsY(10)
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Toolbar items 1 to 5 are hidden; Tools_ButtonClick only acts on items 0 and 6 to 10.
        For I = 1 To 5
            Tools.Items(I).Visible = False
        Next
        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Index is set before SelectedIndex so the SelectedIndexChanged handler that fires sees
        ' them equal and returns without querying.
        Index = 1
        IdxComp.SelectedIndex = 1
    End Sub

    Private Sub LbCompEsoSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing
    End Sub

    Private Sub LbCompEsoSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        On Error GoTo L0
        If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        ' The recordset is reopened on every activation, so rows changed elsewhere show up when
        ' the form regains focus.
        Dim Qry As String = "Select Ccode,Cepon,Conoma,C41,Cbiblio,Cactive,Cface,Clockkins,CtaxisCode,CtaxisPass,Cmemo From Company Where Cactive>=" & EnergComp
        If Index = 0 Then
            Qry = Qry & " Order By Ccode"
        Else
            Qry = Qry & " Order By Cepon"
        End If
        ' A static read-only cursor keeps RecordCount and Bookmark usable for the search and
        ' paging code.
        AdoRslt.Open(Qry, EsoCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        SrchTxt.Text = ""
        FixGrd()
        Energ.CheckState = EnergComp
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
' An error while the recordset is not open is shown and ends the activation; other errors resume
' at the next statement, and for this one error number the cursor is first moved to the last
' record when rows exist.
L0:     If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        ElseIf AdoRslt.State = ADODB.ObjectStateEnum.adStateClosed Then
            MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If
        Resume Next
    End Sub

    Private Sub LbCompEsoSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier keys sit above the low 16 bits of KeyData, so any Shift, Ctrl or Alt
        ' combination gives a nonzero value and is ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Epilogh()

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(40) = ""
                    Exodos()

                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        ' On the top row the window scrolls back one record; GetNext leaves the
                        ' highlight on row 1.
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 5

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        NextRec()
                        ' GetNext resets the highlight to row 1, so it is put back on row 14 after
                        ' the window scrolls forward.
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 5

                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    PrevPage()

                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    NextPage()
            End Select
        End If
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' Prevents a requery when the choice has not changed, including the assignment made in
        ' Load.
        If Index = IdxComp.SelectedIndex Then Exit Sub
        Index = IdxComp.SelectedIndex
        AdoRslt.Close()
        Dim Qry As String = "Select Ccode,Cepon,Conoma,C41,Cbiblio,Cactive,Cface,Clockkins,CtaxisCode,CtaxisPass,Cmemo From Company Where Cactive>=" & EnergComp
        If Index = 0 Then
            Qry = Qry & " Order By Ccode"
            Lbl(0).Text = "Κωδικός:"
        Else
            Qry = Qry & " Order By Cepon"
            Lbl(0).Text = "Επωνυμία:"
        End If
        AdoRslt.Open(Qry, EsoCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        FixGrd()
        SrchTxt.Text = ""
        SrchTxt.Focus()
    End Sub

    Private Sub Energ_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Energ.CheckStateChanged
        SrchTxt.Focus()
        If Energ.CheckState = System.Windows.Forms.CheckState.Checked Then
            Energ.Text = "Ενεργείς"
        Else
            Energ.Text = "Ολες"
        End If
        If EnergComp = Energ.CheckState Then Exit Sub
        EnergComp = Energ.CheckState
        ' 2 matches no list entry, so the call below is forced to requery with the new filter
        ' value.
        Index = 2
        IdxComp_SelectedIndexChanged(IdxComp, New System.EventArgs())
    End Sub

	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modified keys, navigation keys, empty text and an empty recordset leave the current page
		' as it is.
		If (Shift <> 0) Or (AdoRslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Or (KeyCode = System.Windows.Forms.Keys.Escape) Or (KeyCode = System.Windows.Forms.Keys.Up) Or (KeyCode = System.Windows.Forms.Keys.Down) Or (KeyCode = System.Windows.Forms.Keys.PageUp) Or (KeyCode = System.Windows.Forms.Keys.PageDown) Then Exit Sub
		' Scans from the first record for the first key whose leading characters, uppercased,
		' compare at or after the typed text. This relies on the query ordering by the same
		' column. Typing "AB" over keys "AA","AC" stops at "AC". With no match the scan ends at
		' EOF and the page shows empty.
		AdoRslt.MoveFirst()
		Do 
			Select Case Index
				Case 0
					If Strings.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
				Case 1
					If Strings.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
			End Select
			AdoRslt.MoveNext()
			If AdoRslt.EOF Then Exit Do
		Loop 
		GetNext()
	End Sub

    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        ' An empty row has bookmark 0, so selecting it does nothing.
        If RecNos((Grd.Row) - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos((Grd.Row) - 1)
            Gcode(40) = AdoRslt.Fields(0).Value
            ' Any memo longer than one trimmed character is shown from its second character, at
            ' most 63 characters (positions 2 to 64).
            If Len(Trim(AdoRslt.Fields(10).Value)) > 1 Then MsgBox(Mid(AdoRslt.Fields(10).Value, 2, 63), MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exodos()
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        SrchTxt.Focus()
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
        Grd.Cols = 6
        ' One fixed header row plus 14 data rows, matching the RecNos slots.
        Grd.Rows = 15
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    ' Width comes from the field's defined size at 148 twips per character; a
                    ' 10-character field gets 1480 twips.
                    Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
                Case 1
                    Grd.Text = "Επωνυμο(ια)"
                    Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
                Case 2
                    Grd.Text = "Ονομα"
                    Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
                Case 3
                    Grd.Text = "Βιβλίo"
                    Grd.ColWidth(I) = 888
                Case 4
                    Grd.Text = "Ημ.Βιβλίου"
                    Grd.ColWidth(I) = 1480
                Case 5
                    Grd.Text = "Ενεργή"
                    Grd.ColWidth(I) = 888
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' Grid width is summed in twips over all columns, including grid lines, and then
            ' converted back to pixels.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' An empty recordset leaves only the header row.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

	Private Sub GetNext()
		Cnt = 0
		Do While Cnt <> 14
			Cnt = Cnt + 1
			Grd.Row = CShort(Cnt)
			Grd.Col = 0
			Grd.RowSel = CShort(Cnt)
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If AdoRslt.EOF = False Then
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				For I = 0 To Grd.Cols - 1
					Select Case I
						Case 0, 1, 2, 4
							If AdoRslt.Fields(I).Value <> "" Then
								If I <> 4 Then
									LinStr = LinStr & AdoRslt.Fields(I).Value
								Else
                                    ' Splits the stored text at characters 1-2, 3-4 and 5-8, so
                                    ' "12345678" is shown as "12/34/5678".
                                    If Trim(AdoRslt.Fields(I).Value) <> "" Then LinStr = LinStr & Mid(AdoRslt.Fields(I).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(I).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(I).Value, 5, 4)
								End If
							End If
						Case 3
							If AdoRslt.Fields(I).Value = 0 Then
								LinStr = LinStr & "A"
							Else
								LinStr = LinStr & "B"
							End If
						Case 5
							If AdoRslt.Fields(I).Value = 0 Then
								LinStr = LinStr & "Οχι"
							Else
								LinStr = LinStr & "Ναι"
							End If
					End Select
					LinStr = LinStr & Chr(9)
				Next I
				' The trailing tab is dropped so the tab-separated values fill exactly the six
				' columns from column 0.
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
				' Rows past EOF get five tabs, which blank all six cells.
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr & Chr(9)
				Next I
				Grd.Clip = LinStr
			End If
		Loop 
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 5
		Grd.Refresh()
	End Sub
	
	Private Sub GetPrev()
		' Goes back from the first shown record up to 14 steps. From the 30th record that reaches
		' the 16th. From the 5th the fifth step hits BOF, and MoveFirst then starts the page at
		' record 1.
		If RecNos(0) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		If AdoRslt.BOF = True Then AdoRslt.MoveFirst()
		GetNext()
	End Sub
	
	Private Sub NextPage()
		' At EOF the last page is already shown, so it stays.
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
	Private Sub NextRec()
		If AdoRslt.EOF Then Exit Sub
		' Starts one record after the current first row, which shifts the window down by one. If
		' that is EOF the page is left unchanged.
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
	Private Sub PrevRec()
		If (AdoRslt.BOF = False) And (RecNos(0) <> 0) Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			' Already at the first record, MovePrevious hits BOF, so the same page is redrawn from
			' the start.
			If AdoRslt.BOF = True Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		If AdoRslt.BOF Then Exit Sub
		GetPrev()
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Buttons are told apart by their position among the owner's items rather than by name: 0
		' selects, 6 and 9 page, 7 and 8 move one row, and 10 exits with Gcode(40) cleared.
		Select Case Button.Owner.Items.IndexOf(Button)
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
					PrevRec()
				End If
				Grd.Col = 0
				Grd.ColSel = 5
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
				Grd.ColSel = 5
			Case 9
				NextPage()
			Case 10
				Gcode(40) = ""
				Exodos()
		End Select
	End Sub
End Class
