' Shows the KalDimos rows whose DimSynd matches Gcode(31) as pages of 14 in a two-column flex
' grid, with row 0 holding the column titles. The recordset stays open while the form lives.
' RecNos keeps the bookmark of the record on each grid row, and the paging routines place the
' cursor, either where GetNext left it or from those bookmarks, then call GetNext to refill the
' page. Choosing a row copies its first field into Gcode(32) and closes the form, while the exit
' paths clear Gcode(32) first. Activated requeries every time unless printing cleared Reload.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class KalDimos
  Private LinStr As String
  Private I As Short
  Dim AdoRslt As New ADODB.Recordset
  ''' <summary>
  ''' Bookmark of the record on each data row, at index grid row minus 1. A 0 marks a blank row past
  ''' the end of the data.
  ''' </summary>
  Dim RecNos(13) As Object
  Dim Cnt As Byte
  ''' <summary>
  ''' PrtData clears this so that the next Activated keeps the current page instead of requerying,
  ''' and Activated sets it back to True afterwards.
  ''' </summary>
  Dim Reload As Boolean
  Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on a Button, or on a control whose name starts with Find, do not call Activate.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Button = False Then Me.Activate()
    End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
    Private Sub KalDimos_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Walks the tab order starting from the form, so nested controls are collected too and
        ' each one gets the shared click handler.
        Dim AllCtls As New List(Of Control)
        Dim Ctl As Control = Me.GetNextControl(Me, True)
        AllCtls.Add(Ctl)
        While Ctl IsNot Nothing
            Ctl = Me.GetNextControl(Ctl, True)
            If Ctl IsNot Nothing Then AllCtls.Add(Ctl)
        End While
        For Each Itm As Control In AllCtls
            AddHandler Itm.Click, AddressOf ForAll_Click
        Next

        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Only toolbar items 0, 4 and 6 to 10 are acted on in Tools_ButtonClick.
        Tools.Items.Item(1).Visible = False
        Tools.Items.Item(2).Visible = False
        Tools.Items.Item(3).Visible = False
        Tools.Items.Item(5).Visible = False
        ' Starts every row as blank, so no stale bookmark is used before the first fill.
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Reload = True
    End Sub
	
	Private Sub KalDimos_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub KalDimos_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' On the first activation AdoRslt is not yet open, so Close raises an error, and Resume
		' Next steps over it; any other error in this block is stepped over the same way.
		On Error GoTo L0
		If Reload Then
			AdoRslt.Close()
			Dim Cmd As New ADODB.Command
			Cmd.ActiveConnection = MisCon
			Cmd.CommandText = "Select * From KalDimos Where DimSynd=? Order By DimCode"
			' Appending an empty string turns a Nothing code into "" before it is bound.
			Cmd.Parameters.Append(Cmd.CreateParameter("DimSynd", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, Gcode(31) & ""))
			' Static cursor, read only: RecordCount, bookmarks and MovePrevious all depend
			' on it.
			AdoRslt.Open(Cmd, , ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			FixGrd()
		End If
		Reload = True
		SrchTxt.Focus()
		On Error GoTo 0
		Exit Sub
L0:
		Resume Next
	End Sub
	
	Private Sub KalDimos_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing by &H10000 leaves only the modifier bits (Shift 1, Control 2, Alt 4), so Shift
		' = 2 below means Ctrl alone with P.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Epilogh()
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Gcode(32) = "" 
				Exodos()
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				' Row 1 is the top data row; going above it scrolls back one record instead of
				' selecting the title row.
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
				' Row 14 is the last data row; going past it scrolls forward one record and keeps
				' the highlight on row 14.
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
            Case System.Windows.Forms.Keys.F7  'Εκτύπωση
                eventArgs.Handled = True
                PrtData()
		End Select
		
		If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub
    ''' <summary>
    ''' Prints every record, not only the visible page, padding the code to 8 and the description to
    ''' 40 characters; for example, a 3-character code gets 5 spaces.
    ''' </summary>
    Private Sub PrtData()
        Dim Prt As New Lbprint
        ' The print window takes activation away, so this stops the return to this form from
        ' reloading and resetting the page.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("", "")
            AdoRslt.MoveFirst()
            Do
                Prt.PutLine(AdoRslt.Fields(0).Value & New String(" "c, 8 - Len(AdoRslt.Fields(0).Value)) & _
                  AdoRslt.Fields(1).Value & New String(" "c, 40 - Len(AdoRslt.Fields(1).Value)) & "1    ", "")
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Puts the cursor back just past the last row shown, as GetNext left it.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            Prt.FixTitles("Ευρετήριο Περιφερειών Ενοτήτων", 0, False)
            Prt.FixTitles("Κωδικός|Περιγραφή                               |", 1, True)
            Prt.Initprint(49, 2, 0, 0, True, True, False, "", "Demo Company SA", "")
            Prt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
	End Sub
	
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        ' A 0 bookmark is a blank row after the data, which cannot be chosen.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(32) = AdoRslt.Fields(0).Value 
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
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = (0)
		Grd.Row = 0
		Grd.Width = VB6.TwipsToPixelsX(0)
		For I = 0 To Grd.Cols - 1
			Grd.Col = I
			If I = 0 Then
				Grd.Text = "Κωδικός" 
                Grd.ColWidth(0) = 1036
            Else
                Grd.Text = "Περιγραφή" 
                ' The width follows the field's defined size at 148 twips per character; for
                ' example, a 50-character field gives 7400.
                Grd.ColWidth(1) = 148 * AdoRslt.Fields(1).DefinedSize
            End If
			Grd.ColAlignment(I) = 0
			Grd.FixedAlignment(I) = 0
            ' Grows the grid width by each column's width plus one grid line.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
		Next I
		'If means that grid will be populated if and only if Dimoi table is populated
        If (AdoRslt.BOF = True) And (AdoRslt.EOF = True) Then
        Else
            ' On an empty result the grid keeps only its titles.
            Call GetNext()
        End If
		Grd.Focus()
		
	End Sub
	
	Private Sub NextPage()
		' GetNext leaves the cursor just after the last row shown, so filling again from there
		' gives the next page.
		If Not AdoRslt.EOF Then GetNext()
    End Sub
	''' <summary>
	''' Fills rows 1 to 14 from the current cursor position, joining the fields with tabs and
	''' writing them through Clip over the selected row. Rows past the last record are blanked and
	''' get bookmark 0, and the cursor ends after the last record shown or at EOF.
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
                    ' An empty field adds nothing, but its tab still keeps the columns aligned,
                    ' and the trailing tab is cut off before the assignment.
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr + Chr(9)
                Next I
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + Chr(9)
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
		' Steps back up to 14 records from the top row. For example, a top at record 20 lands on
		' record 6, while from record 5 it reaches BOF and restarts at record 1.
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
		' EOF here is where GetNext stopped, so once the page shows the last record, no further
		' scroll happens.
		If AdoRslt.EOF = True Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then
            GetNext()
        End If
		
	End Sub
	
	Private Sub PrevRec()
		' Refills from one record above the current top row; at the first record, MovePrevious
		' reaches BOF and MoveFirst keeps the same page.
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
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Buttons are told apart by their position in the toolbar, so reordering the Tools items
		' changes which action runs.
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
                Gcode(32) = "" 
                Exodos()
        End Select
    End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim Button As Short = eventArgs.button
		' Only the right mouse button opens the popup; PopSelected numbers the PopStr entries from
		' 1 in order.
		If Button = 2 Then
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|" 
			LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					Epilogh()
				Case 2
					PrtData()
                Case 3
                    Gcode(32) = ""
                    Exodos()
            End Select
		End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' A modifier key, Escape, the paging keys, blank text or an empty recordset never trigger
        ' a search.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or _
            KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then
            Exit Sub
        End If
		AdoRslt.MoveFirst()
		Do
            ' Compares the upper-cased first Len(text) characters of each code with the text,
            ' stopping at the first one that is not less; if none qualifies, the cursor ends at
            ' EOF and GetNext shows a blank page.
            If Strings.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
		Call GetNext()
    End Sub
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Focus that enters the grid goes back to SrchTxt, so typing always feeds the search.
        SrchTxt.Focus()
    End Sub
End Class
