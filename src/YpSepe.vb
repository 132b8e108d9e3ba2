' Browses the YpSepe table, ordered by SepeCode, in a 14-row paged grid and returns the picked
' row's first field in Lbprog.Gcode(35), or an empty string when the user leaves without choosing.
' The open recordset AdoRslt and the RecNos bookmark array are the shared state: GetNext fills a
' page from the cursor's current position, and every scroll or search first moves the cursor and
' then calls it. Each activation reopens the recordset and rebuilds the grid unless Reload was
' cleared.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Public Class YpSepe
    Inherits System.Windows.Forms.Form

    Dim LinStr As String
    Dim I As Short
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1 to 14, at indices 0 to 13; 0 marks a blank
    ''' row.
    ''' </summary>
    Dim RecNos(13) As Object
    Dim Cnt As Byte
    ''' <summary>
    ''' When False, the next activation keeps the current recordset and page.
    ''' </summary>
    Dim Reload As Boolean

	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show()
	End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on any control activate the form, except controls whose name starts with Find and
        ' buttons.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Windows.Forms.Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub


	Private Sub YpSepe_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Controls As New List(Of System.Windows.Forms.Control)
        ' Walks the tab order from the form itself, so every nested control gets the click
        ' handler.
        Dim LastControl As Windows.Forms.Control = Me.GetNextControl(Me, True)
        Controls.Add(LastControl)
        While Not LastControl Is Nothing
            LastControl = Me.GetNextControl(LastControl, True)
            If Not LastControl Is Nothing Then Controls.Add(LastControl)
        End While
        For Each LastControl In Controls
            AddHandler LastControl.Click, AddressOf ForAll_Click
        Next
        ' Centres the form in the main window's client area, e.g. width 800 and form width 400
        ' give Left 200.
        Left = CInt((Lbmodule.MainClWid - Width) / 2)
        Top = CInt((Lbmodule.MainClHei - Height) / 2)

        Lbmodule.FixColors(Me)
        Lbmodule.LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 18
        ' Hidden toolbar items keep their indices, which is why Tools_ButtonClick only handles 0,
        ' 4 and 6 to 10.
        Tools.Items.Item(1).Visible = False
        Tools.Items.Item(2).Visible = False
        Tools.Items.Item(3).Visible = False
        Tools.Items.Item(5).Visible = False

        ' All-zero bookmarks make Epilogh, GetPrev and PrevRec do nothing before the first fill.
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Reload = True
    End Sub

	Private Sub YpSepe_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	Private Sub YpSepe_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
		' Close is skipped while the recordset is not open, as on the first activation. An error
		' is shown, and the activation right after the message skips the reload.
		On Error GoTo L0
        If Reload Then
			If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            AdoRslt.Open("Select * From YpSepe Order By SepeCode", Lbmodule.MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			FixGrd()
		End If
		' Reload is set back to True, so only the activation right after printing or after an
		' error message skips the refresh.
		Reload = True
		SrchTxt.Focus()
		On Error GoTo 0
		Exit Sub
L0: 
		Reload = False
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
	End Sub
	
	Private Sub YpSepe_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 leaves the modifier bits: Shift 1, Control 2, Alt 4.
		Dim ShiftKey As Short = eventArgs.KeyData \ &H10000
		
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Lbprog.Gcode(35) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' Moving up from row 1 scrolls the page back by one record and stays on row 1.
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
                ' At row 14, NextRec runs first because GetNext resets the selection to row 1; the
                ' row is then put back to 14.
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
        
        ' Only Ctrl without Shift or Alt gives 2.
        If ShiftKey = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData() 'Ctrl+P
    End Sub


	Private Sub PrtData()
		Dim PtBox As New Lbprint
		' Keeps the page in place when this form is activated again after the print window.
		Reload = False
		
		If AdoRslt.RecordCount > 0 Then
            PtBox.MdiParent = Main
            PtBox.Show()
			PtBox.InitTitles("", "")
			AdoRslt.MoveFirst()
			Do 
				' Pads the code to 8 characters and the description to 50, e.g. code "12" gets 6
				' spaces.
				PtBox.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 50 - Len(AdoRslt.Fields(1).Value)) & "1    ", "")
                
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Puts the cursor back just after the last shown row, where GetNext left it, so
            ' NextPage continues correctly; a page that isn't full already ended at EOF.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
			
			PtBox.FixTitles("Ευρετήριο Περιφερειών", 0, False)
			PtBox.FixTitles("Κωδικός|Περιγραφή                                         |", 1, True)
			PtBox.Initprint(59, 2, 0, 0, True, True, False, "", "Example Company", "")
			PtBox.PictPages()
		Else
			Lbmodule.ErrMess(18)
		End If
	End Sub
	
	Private Sub Epilogh()
		' Row 0 is the header row.
		If Grd.Row = 0 Then Exit Sub
		
		' Grid row n maps to RecNos(n - 1); blank rows select nothing.
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Lbprog.Gcode(35) = AdoRslt.Fields(0).Value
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
		' Sizes the grid for 15 rows, scaled by font size over 10.
		Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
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
				' Description width comes from the field's defined size at 148 twips per
				' character, e.g. 40 gives 5920.
				Grd.ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148
			End If
			Grd.ColAlignment(I) = 0
			Grd.FixedAlignment(I) = 0
			' Grid width grows by each column width plus one grid line.
			Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
		Next 
		
		' BOF and EOF are both true only on an empty recordset, which leaves the grid with headers
		' only.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
		Grd.Focus()
	End Sub
	
	Private Sub NextPage()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	''' <summary>
	''' Fills rows 1 to 14 from the cursor onward and leaves the cursor after the last row filled,
	''' or at EOF.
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
				' Each filled row's bookmark is stored so selection and scrolling can return to
				' it.
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				
				For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr & Chr(9)
                Next
				' Clip takes tab-separated columns, so the trailing tab is dropped.
				Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				' Rows past the end are cleared with empty columns and a zero bookmark.
				RecNos(Cnt - 1) = 0
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr & Chr(9)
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
	''' Steps back up to 14 records from the first shown row, e.g. a page starting at record 20
	''' restarts at record 6; starting at record 5, BOF is reached and the page restarts at record
	''' 1.
	''' </summary>
	Private Sub GetPrev()
		If RecNos(0) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		If AdoRslt.BOF Then AdoRslt.MoveFirst()
		GetNext()
	End Sub
	
	Private Sub NextRec()
		' EOF here means the current page already reached the last record, so there is nothing to
		' scroll to.
		If AdoRslt.EOF Then Return
		' Moves one record past the first shown row, so the page shifts down by one.
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		' Stops when the first shown row is the last record.
		If AdoRslt.EOF Then Return
		GetNext()
	End Sub
	
	Private Sub PrevRec()
		' RecNos(0) being 0 means no page has been shown yet.
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		If Not AdoRslt.BOF Then GetPrev()
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
		' Buttons are identified by their position on the toolbar, not by name.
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
                Lbprog.Gcode(35) = ""
                Exodos()
		End Select
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Select Case eventArgs.button
            ' Button 2 is the right mouse button.
            Case 2
                Lbmodule.PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
                LbPopUp.ShowDialog()

                Select Case Lbmodule.PopSelected
                    Case 1
                        Epilogh()
                    Case 2
                        PrtData()
                    ' Any other choice, including closing the popup, clears the code and exits.
                    Case Else
                        Lbprog.Gcode(35) = ""
                        Exodos()
                End Select
        End Select
	End Sub


	''' <summary>
	''' Jumps to the first record whose code, cut to the search text's length, sorts at or after the
	''' text; this relies on the SepeCode ordering. E.g. "12" over "105", "118", "123" stops at
	''' "123"; with no match the page shows blank rows.
	''' </summary>
	Private Sub SrchTxt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SrchTxt.TextChanged
		If AdoRslt.RecordCount > 0 Then
			AdoRslt.MoveFirst()
			Do While Not AdoRslt.EOF
				If VB.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
				AdoRslt.MoveNext()
			Loop 
			GetNext()
		End If
	End Sub

	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Sends focus back to the search box so typed keys keep feeding the search.
		SrchTxt.Focus()
	End Sub
End Class
