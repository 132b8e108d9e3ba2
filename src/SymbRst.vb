' Lists rows of the Symb table in a fixed 14-row grid, where the user can page through them,
' search by code, pick one, open it for change, deletion or copying, or print an index or one
' record's detail. AdoRslt is reopened on every activation unless Reload was cleared, and FixGrd
' then GetNext paint the grid from it. RecNos keeps the bookmark of the record on each grid row,
' so every action and paging step starts from a bookmark rather than from the grid text. SymbSel
' picks the mode: 1 filters by the code in Gcode(8) and passes a chosen record to SymbDt, while
' any other value lists all recent rows and passes work to SymbAnal, with Ergasia(8) set to the
' operation. The chosen record's key goes back through Gcode(8), which is cleared when the user
' leaves without choosing.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports ADODB
Public Class SymbRst
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shared buffer in which GetNext builds one grid row as tab-separated cells.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Shared loop counter for Load, FixGrd, GetNext and the print routines, so a loop over it must
	''' not call another routine that also loops over it.
	''' </summary>
	Dim I As Short
	
	
	Dim AdoRslt As Recordset = New Recordset
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14, stored at index row minus 1. A value of
	''' 0 marks an empty row, and every action checks for it before moving to the bookmark.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Count of grid rows filled so far by GetNext, and of steps taken back by GetPrev.
	''' </summary>
	Dim Cnt As Byte
	Dim Index As Byte
    ''' <summary>
    ''' Set once the form has been centred, so later reloads keep any position the user gave it.
    ''' </summary>
    Dim Loaded As Boolean
	Dim Pos As Byte
	''' <summary>
	''' When False, the next activation keeps the current recordset and grid. The print routines and
	''' the error handler clear it, and every activation sets it back to True.
	''' </summary>
	Dim Reload As Boolean
	
	''' <summary>
	''' Wired to every control by the Load handler, so a click anywhere on the form brings it
	''' forward.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim ControlDum As Control
        ControlDum = CType(sender, Control)
        ' Buttons and controls whose names start with "Find" are left out; the name is read
        ' late-bound, which Option Strict Off allows.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
	
	Private Sub SymbRst_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As New List(Of Control)
        Dim ctl As Control

        ' Walks the tab order from the form itself, which also reaches controls nested inside
        ' containers, and collects each one for the Click wiring below.
        ctl = MyBase.GetNextControl(Me, True)
        ControlList.Add(ctl)
        While Not ctl Is Nothing
            ctl = MyBase.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then ControlList.Add(ctl)
        End While

        For Each ActiveControl As Control In ControlList
            AddHandler ActiveControl.Click, AddressOf Me.ForAll_Click
        Next

        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 18
		Loaded = False
		If SymbSel = 1 Then
			' In selection mode the form is shortened by the search box height plus 90 twips,
			' measured in twips and converted back to pixels.
			Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - VB6.PixelsToTwipsY(SrchTxt.Height) - 90)
            ' Selection mode shows only the choose button, and hides even that when Ergasia(8) is
            ' 5; the other mode hides choose and the unused item 1.
            Tools.Items(0).Visible = (Ergasia(8) <> 5)
            Tools.Items(1).Visible = False
            Tools.Items(2).Visible = False
            Tools.Items(3).Visible = False
            Tools.Items(5).Visible = False
        Else
            Tools.Items(0).Visible = False
            Tools.Items(1).Visible = False
		End If
		' Forces the first activation to open the recordset, and starts with every grid row marked
		' empty.
		Reload = True
		For I = 0 To 13
			RecNos(I) = 0
		Next I
	End Sub
	
	''' <summary>
	''' Releases the recordset and closes whichever companion form this mode may have opened.
	''' </summary>
	Private Sub SymbRst_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
		If SymbSel = 1 Then
			SymbDt.Close()
		Else
			SymbAnal.Close()
		End If
	End Sub
	
	Private Sub SymbRst_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Any error is reported, and the activation right after the message skips the reload, as
        ' in KadSrch. On the first activation the recordset has never been opened, so Close is
        ' skipped.
        On Error GoTo L0
        If Reload Then
			If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
			If SymbSel = 1 Then
				' In selection mode the filter takes Scode from the first 4 characters of Gcode(8)
				' and Spin from characters 5 and 6, with quotes doubled for the SQL literal. Only
				' years from ten before Sdate's year onward are listed, in key order, as paging
				' relies on that order.
				AdoRslt.Open("Select * From Symb Where Scode='" & Replace(VB.Mid(Gcode(8), 1, 4), "'", "''") & "' And Spin='" & Replace(VB.Mid(Gcode(8), 5, 2), "'", "''") & "' And Setos >=" & CStr(Year(Sdate) - 10) & " Order By Scode,Spin,Setos,Smon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			Else
				AdoRslt.Open("Select * From Symb Where Setos >=" & CStr(Year(Sdate) - 10) & " Order By Scode,Spin,Setos,Smon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			End If

            ' FixGrd rebuilds the empty grid and then fills it from the first record of the fresh
            ' recordset.
            FixGrd()
			SrchTxt.Text = ""
		End If
        Reload = True
        On Error GoTo 0
        Exit Sub
L0:
        ' An error leaves Reload False, so the activation that follows the message box does not
        ' retry the failing query straight away.
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
        Exit Sub
    End Sub
	
	Private Sub SymbRst_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, so Shift is 1, Ctrl is 2 and Alt is 4; the
        ' plain-key commands run only when no modifier is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return ' Εγγραφή
                    eventArgs.Handled = True
                    Epilogh()
				Case System.Windows.Forms.Keys.Escape ' Έξοδος
                    eventArgs.Handled = True
                    ' Emptying Gcode(8) tells the caller that nothing was chosen.
                    Gcode(8) = ""
					Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Above row 1 only the highlight moves; on row 1 the highlight stays and the
                    ' page scrolls back one record through PrevRec.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 4

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        ' NextRec redraws from the second record shown, and GetNext leaves the
                        ' highlight on row 1, so it is put back on row 14 afterwards.
                        NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 4

                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    PrevPage()
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    NextPage()
                Case System.Windows.Forms.Keys.F2
                    eventArgs.Handled = True
                    ' Maintenance keys work only outside selection mode, matching the toolbar
                    ' buttons hidden in Load.
                    If SymbSel <> 1 Then Delete()
                Case System.Windows.Forms.Keys.F4
                    eventArgs.Handled = True
                    If SymbSel <> 1 Then Metabolh()
                Case System.Windows.Forms.Keys.F5
                    eventArgs.Handled = True
                    If SymbSel <> 1 Then Antigrafh()
                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    PrtData()
            End Select

		End If
		' Ctrl+P prints whatever the mode; a Shift of 2 means Ctrl alone.
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then ' Πρινθ
			PrtData()
		End If
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        ' A right-button release opens the popup menu. PopSelected counts the entries from 1 in
        ' the order given in PopStr, and any other answer, including a cancelled menu, is treated
        ' as exit.
        If Button = 2 Then
			If SymbSel = 2 Then
				PopStr = "Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
				LbPopUp.ShowDialog()
				Select Case PopSelected
					Case 1
						Metabolh()
					Case 2
						Delete()
					Case 3
						PrtData()
					Case 4
						Antigrafh()
					Case Else
						Gcode(8) = ""
						Exodos()
				End Select
			Else
				PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
				LbPopUp.ShowDialog()
				Select Case PopSelected
					Case 1
						Epilogh()
					Case 2
						PrtData()
					Case Else
						Gcode(8) = ""
						Exodos()
				End Select
			End If
		End If
	End Sub
	
	Private Sub Epilogh()
		' Row 0 is the header. Choosing is only for selection mode, as the maintenance mode has no
		' target form for it.
		If Grd.Row = 0 Or SymbSel = 2 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' Records flagged 1 in field 6 are refused with error 14, unless Ergasia(8) is 4.
			If AdoRslt.Fields(6).Value = 1 And Ergasia(8) <> 4 Then ErrMess(14, "", "", 0) : Exit Sub
			' The key is the four key fields joined without separators or padding, for example
			' "AB12", "01", 2021 and 3 give "AB120120213".
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)
            SymbDt.MdiParent = Main
            SymbDt.Show()
		End If
	End Sub
	
	Private Sub Metabolh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			If AdoRslt.Fields(6).Value = 1 Then ErrMess(14, "", "", 0) : Exit Sub
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)
			' Ergasia(8) tells SymbAnal which operation to run: 2 here, 3 for deletion and 4 for
			' copying. Records flagged 1 in field 6 are refused for all three.
			Ergasia(8) = 2
			SymbAnal.MdiParent = Main
			SymbAnal.Show()
		End If
	End Sub
	
	Private Sub Delete()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			If AdoRslt.Fields(6).Value = 1 Then ErrMess(14, "", "", 0) : Exit Sub
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)
			Ergasia(8) = 3
			SymbAnal.MdiParent = Main
			SymbAnal.Show()
		End If
	End Sub
	
	Private Sub Antigrafh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			If AdoRslt.Fields(6).Value = 1 Then ErrMess(14, "", "", 0) : Exit Sub
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(3).Value)
			Ergasia(8) = 4
			SymbAnal.MdiParent = Main
			SymbAnal.Show()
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
		Grd.Cols = 5
        Grd.Rows = 15
        ' Fits exactly 15 rows, the header plus 14 records: each row's twips height plus one grid
        ' line, scaled by the font size against 10 points, then converted to pixels.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        ' The grid width starts at 0 and grows by each column's twips width plus a grid line, so
        ' the five headed columns set its final width (13764 twips plus lines).
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Σύμβαση"
                    Grd.ColWidth(0) = 1036
                Case 1
                    Grd.Text = "Πίνακας"
                    Grd.ColWidth(1) = 1036
                Case 2
                    Grd.Text = "Ετος"
                    Grd.ColWidth(2) = 592
                Case 3
                    Grd.Text = "Μήνας"
                    Grd.ColWidth(3) = 740
                Case 4
                    Grd.Text = "Περιγραφή"
                    Grd.ColWidth(4) = 10360
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        ' The form widens only when the grid would overflow it; it is never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        If Not Loaded Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
            Loaded = True
        End If
        ' An empty recordset is both BOF and EOF, so no rows are drawn and every row is marked
        ' empty.
        If Not AdoRslt.BOF And Not AdoRslt.EOF Then
            GetNext()
        Else
            For I = 0 To 13
                RecNos(I) = 0
            Next I
        End If
    End Sub
	
	Private Sub GetNext()
		' Εμφανιση συμβασεων
		Cnt = 0
		' Fills rows 1 to 14 starting at the current record. Afterwards the recordset sits just
		' past the last record shown, or at EOF.
		While Cnt <> 14
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If Not AdoRslt.EOF Then
				' The bookmark is stored before MoveNext, so each row can later return to its own
				' record.
				RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0
                            If AdoRslt.Fields(0).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(0).Value
                        Case 1
                            If AdoRslt.Fields(1).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(1).Value
                        Case 2
                            ' Zero years and months, like empty texts, leave the cell blank.
                            If AdoRslt.Fields(2).Value <> 0 Then LinStr = LinStr + CStr(AdoRslt.Fields(2).Value)
                        Case 3
                            If AdoRslt.Fields(3).Value <> 0 Then LinStr = LinStr + CStr(AdoRslt.Fields(3).Value)
                        Case 4
                            If AdoRslt.Fields(4).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(4).Value
                    End Select
                    LinStr = LinStr + vbTab
				Next I
				
				' Clip spreads the tab-separated text over the selected cells of the row; the
				' trailing tab is dropped so that exactly five cells are written.
				Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)

                AdoRslt.MoveNext()
			Else
				' Rows past EOF get 0 and four tabs, which blank all five cells left over from an
				' earlier page.
				RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next I
                Grd.Clip = LinStr
			End If
        End While
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 4
        Grd.Refresh()
    End Sub
	
	Private Sub GetPrev()
		' Εμφανιση συμβασεων

        If RecNos(0) = 0 Then Exit Sub
		' Steps back up to 14 records from the first shown. Starting at record 20, it lands on
		' record 6 and shows records 6 to 19; starting at record 5, the fifth step reaches BOF and
		' MoveFirst shows from record 1.
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
	
	Private Sub NextPage()
		' A 0 in the last slot means the page was not full, so there is nothing after it.
		If RecNos(13) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(13)
		AdoRslt.MoveNext()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	Private Sub NextRec()
		If RecNos(13) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(13)
		AdoRslt.MoveNext()
		' Scrolls only when a record exists after the last one shown, so the last page never
		' scrolls into blank rows.
		If AdoRslt.EOF Then Exit Sub
		' Scrolls by one record by redrawing from the one after the first shown.
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	Private Sub PrevRec()
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            ' Already on the first record, MovePrevious reaches BOF and MoveFirst redraws the same
            ' page.
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
	
	Private Sub PrevPage()
		If Not AdoRslt.BOF Then GetPrev()
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Searching is skipped for modified keys, an empty recordset or blank text; the navigation
        ' keys listed next are skipped too, so they do not restart the search.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
		If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		While Not AdoRslt.EOF
            ' Stops at the first code whose upper-cased prefix, as long as the typed text, is not
            ' smaller than it. With "12" typed over "0900", "1100" and "1250" it stops at "1250".
            ' This relies on the Scode ordering of the query.
            If VB.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit While
            AdoRslt.MoveNext()
        End While
        ' With no match the recordset is at EOF, and GetNext blanks every row.
        GetNext()
    End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The command is taken from the clicked item's position among the toolbar items, so the
        ' Case numbers follow the toolbar order.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 ' Επιλογή
                Epilogh()

            Case 2 ' Μεταβολή
                Metabolh()

            Case 3 ' Διαγραφή
                Delete()

            Case 4 ' Εκτύπωση
                PrtData()

            Case 5 ' Αντιγραφή
                Antigrafh()

            Case 6 ' Προηγούμενη Σελίδα
                PrevPage()

            Case 7 ' Προηγούμενη Εγγραφή
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 4

            Case 8 ' Επόμενη Εγγραφή
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 4

            Case 9 ' Επόμενη Σελίδα
                NextPage()

            Case 10 ' Έξοδος
                Gcode(8) = ""
                Exodos()

        End Select
 
    End Sub

    Private Sub PrtData()

        PopStr = "Ευρετήριο Συμβάσεων|Εκτύπωση Επιλεγμένης|Εξοδος|"
        LbPopUp.ShowDialog()

        ' Any answer other than 1 or 2 prints nothing.
        If PopSelected = 1 Then ' Ευρετήριο Συμβάσεων
            PrtRst()
        End If
        If PopSelected = 2 Then ' Εκτύπωση Επιλεγμένης Σύμβασης
            PrtAnal()
        End If

    End Sub
	
	Private Sub PrtRst()
		Dim LinStr As String
		Dim PrtForm As Lbprint
		PrtForm = New Lbprint
		
		' Stops the return from the print form from reloading, so the grid keeps its page. The
		' bookmarks stay usable even though the loop below leaves the recordset at EOF.
		Reload = False
		If AdoRslt.RecordCount > 0 Then
            PrtForm.MdiParent = Main
            PrtForm.Show()
            PrtForm.InitTitles("", "")
            AdoRslt.MoveFirst()
			While Not AdoRslt.EOF
                ' Record line: Scode and Spin padded to 8 characters, year, month padded to 6,
                ' description padded to 70, then the tag "1    ". Item lines below carry "2    "
                ' instead.
                PrtForm.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 8 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & " " & CStr(AdoRslt.Fields(3).Value) & New String(" ", 6 - Len(CStr(AdoRslt.Fields(3).Value))) & AdoRslt.Fields(4).Value & New String(" ", 70 - Len(AdoRslt.Fields(4).Value)) & "1    ", "")
                ' Walks fields 7 to 36 in pairs, two items per line, 15 lines at most per record.
                For I = 7 To 35 Step 2
                    LinStr = ""
                    ' Each item is padded to 40 characters and followed by its character from
                    ' field 5: field 7 takes position 1, field 8 position 2, and so on.
                    LinStr = New String(" ", 8) & AdoRslt.Fields(I).Value & New String(" ", 40 - Len(AdoRslt.Fields(I).Value)) & Mid(AdoRslt.Fields(5).Value, I - 6, 1) & " " & AdoRslt.Fields(I + 1).Value & New String(" ", 40 - Len(AdoRslt.Fields(I + 1).Value)) & Mid(AdoRslt.Fields(5).Value, I - 5, 1) & " "
                    ' Lines where both items and both characters are blank are not printed.
                    If Trim(LinStr) <> "" Then
                        PrtForm.PutLine(LinStr & "2    ", "")
                    End If
                Next I
                AdoRslt.MoveNext()
            End While
            PrtForm.FixTitles("Ευρετήριο Συμβάσεων / Επιδομάτων", 0, False)
            PrtForm.FixTitles("Σύμβαση|Πίνακας|Ετος|Μήνας|Περιγραφή                                                            |", 1, True)
            PrtForm.FixTitles("       |Επιδόματα Σύμβασης / Τρόπος Υπολογισμού                                             |", 2, True)
            PrtForm.Initprint(97, 3, 0, 0, True, True, False, "", "Example Software", "")
            PrtForm.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If

    End Sub

    Private Sub PrtAnal()

        Dim Anal As Recordset = New Recordset
        Dim PrtForm As Lbprint = New Lbprint
        Dim LinStr As String
        Dim TempStr(2) As String
        Dim TempVal As Short
        Dim AxiesDat(29, 2) As String

        ' Stops the reload on return, as in PrtRst; it is cleared before the row check, so it also
        ' applies when nothing is printed.
        Reload = False
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            ' Numeric values of Scode and Spin plus the year's fourth digit plus the month. For
            ' example "10", "2", 2023 and 5 give 10+2+3+5=20. It is used below as a base divisor.
            Dim OikPr As Integer = Val(AdoRslt.Fields(0).Value) + Val(AdoRslt.Fields(1).Value) + Val(Mid(AdoRslt.Fields(2).Value, 4, 1)) + AdoRslt.Fields(3).Value

            ' A keyset cursor is opened so that RecordCount gives the real row count for the check
            ' below.
            Anal.Open("Select * From SymbRst Where Scode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Spin='" & Replace(AdoRslt.Fields(1).Value & "", "'", "''") & "' And Setos=" & CStr(AdoRslt.Fields(2).Value) & " And Smon=" & CStr(AdoRslt.Fields(3).Value) & " Order By Scode,Spin,Setos,Smon,Saxia01", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Anal.RecordCount > 0 Then
                PrtForm.MdiParent = Main
                PrtForm.Show()
                PrtForm.InitTitles("", "")

                ' Splits each of fields 7 to 36 into three 13-character pieces, which become three
                ' header lines for that column, and the column is printed only if any piece is
                ' non-blank.
                For I = 7 To 36
                    AxiesDat(I - 7, 0) = Mid(AdoRslt.Fields(I).Value, 1, 13)
                    AxiesDat(I - 7, 1) = Mid(AdoRslt.Fields(I).Value, 14, 13)
                    AxiesDat(I - 7, 2) = Mid(AdoRslt.Fields(I).Value, 27, 13)
                Next I

                Anal.MoveFirst()
                ' Header line for the record, with the month right-aligned in 5 characters and the
                ' description taken from the Symb row.
                PrtForm.PutLine(Anal.Fields(0).Value & New String(" ", 8 - Len(Anal.Fields(0).Value)) & Anal.Fields(1).Value & New String(" ", 8 - Len(Anal.Fields(1).Value)) & CStr(Anal.Fields(2).Value) & " " & New String(" ", 5 - Len(CStr(Anal.Fields(3).Value))) & CStr(Anal.Fields(3).Value) & " " & Trim(AdoRslt.Fields(4).Value) & New String(" ", 70 - Len(Trim(AdoRslt.Fields(4).Value))) & "1    ", "")
                Dim Poso As Integer
                While Not Anal.EOF
                    TempStr(0) = ""
                    For I = 4 To 33
                        If Trim(AxiesDat(I - 4, 0) + AxiesDat(I - 4, 1) + AxiesDat(I - 4, 2)) = "" Then Continue For
                        If I = 4 Then
                            ' The first column is printed as a whole number; the others as amounts
                            ' in hundredths, so 123456 prints as 1234.56. Each value is
                            ' right-aligned in 9 characters, and one that would need more than 9
                            ' shows 9 asterisks.
                            LinStr = Format(Anal.Fields(4).Value, "########0")
                            If Len(LinStr) > 9 Then LinStr = New String("*", 9)
                            TempStr(0) = New String(" ", 9 - Len(LinStr)) & LinStr & " "
                        Else
                            Poso = Anal.Fields(I).Value
                            ' For records flagged 1, each amount is divided by OikPr plus its
                            ' column offset: with OikPr 20, column 5 divides by 21. Storing into
                            ' an Integer rounds, so 1000/21 becomes 48.
                            If AdoRslt.Fields(6).Value = 1 Then Poso = Poso / (OikPr + I - 4)
                            LinStr = Format(Poso / 100, "#####0.00")
                            If Len(LinStr) > 9 Then LinStr = New String("*", 9)
                            TempStr(0) = TempStr(0) & New String(" ", 9 - Len(LinStr)) & LinStr & " "
                        End If
                    Next I
                    TempStr(0) = TempStr(0) & "4    "
                    PrtForm.PutLine(TempStr(0), "")
                    Anal.MoveNext()
                End While

                TempStr(0) = ""
                TempStr(1) = ""
                TempStr(2) = ""
                For I = 0 To 29
                    If Trim(AxiesDat(I, 0) + AxiesDat(I, 1) + AxiesDat(I, 2)) <> "" Then
                        TempStr(0) = TempStr(0) & Mid(AxiesDat(I, 0), 1, 9) & " "
                        TempStr(1) = TempStr(1) & Mid(AxiesDat(I, 1), 1, 9) & " "
                        TempStr(2) = TempStr(2) & Mid(AxiesDat(I, 2), 1, 9) & "|"
                        ' Each printed column takes 10 characters, so TempVal is the line width: 5
                        ' columns give 50, which is raised to the minimum of 86, while 12 columns
                        ' give 120.
                        TempVal = TempVal + 10
                    End If
                Next I
                If TempVal < 86 Then
                    TempVal = 86
                End If

                PrtForm.FixTitles("Ευρετήριο Συμβάσεων / Επιδομάτων", 0, False)
                PrtForm.FixTitles("Σύμβαση|Πίνακας|Ετος|Μήνας|Περιγραφή                                                            |", 1, True)
                ' The three header lines carry the first 9 characters of each piece, with the
                ' third line's columns separated by "|".
                PrtForm.FixTitles(TempStr(0), 2, False)
                PrtForm.FixTitles(TempStr(1), 3, False)
                PrtForm.FixTitles(TempStr(2), 4, True)
                PrtForm.Initprint(CShort(TempVal), 5, 0, 0, True, True, False, "", "Example Software", "")
                PrtForm.PictPages()
            Else
                ErrMess(18, "", "", 0)
            End If
            Anal.Close()
            Anal = Nothing
        End If

    End Sub
End Class
