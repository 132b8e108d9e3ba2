' Shows the KalKoin rows whose KoinSynd equals Gcode(32) as 14-row pages in a flex grid, with
' paging, one-row scrolling, incremental search by code, printing, and choosing a row. Choosing a
' row writes its first field into Gcode(33) and closes the form, while Escape or Exit clears
' Gcode(33) first. Load zeroes the bookmark table and sets Reload. Each activation then reopens
' the recordset and FixGrd rebuilds the grid. Every navigation call repositions the shared AdoRslt
' cursor, usually from RecNos(0), and lets GetNext refill the page and the bookmarks.
Partial Public Class KalKoin
	Inherits System.Windows.Forms.Form
	
	Dim LinStr As String
	Dim I As Short
    Dim AdoRslt As ADODB.Recordset
	''' <summary>
	''' One bookmark per grid data row, so grid row N uses index N-1. A value of 0 marks an empty
	''' row that cannot be chosen.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' When False, the next activation skips the requery. PrtData clears it so that coming back
	''' from the print window keeps the current page.
	''' </summary>
	Dim Reload As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        AdoRslt = New ADODB.Recordset

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Set initial frmMDIForm property to allow the MDI Child Form
        'to open as a MDI Child Form of the correct parent form
        MdiParent = Main

        Main.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim TempControl As Control
        TempControl = CType(sender, Control)


        ' Clicks on any control except Buttons and controls named "Find…" bring this MDI child to
        ' the front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then

            Me.Activate()

        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
	
	Private Sub KalKoin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
        ' Walks the whole tab order with GetNextControl, which also reaches nested controls, so
        ' that each one gets the ForAll_Click handler.
        Dim TempControls As New List(Of Control)
        Dim MainControl As Control
        MainControl = GetNextControl(Me, True)
        TempControls.Add(MainControl)

        While MainControl IsNot Nothing
            MainControl = GetNextControl(MainControl, True)

            If MainControl IsNot Nothing Then
                TempControls.Add(MainControl)
            End If
        End While

        For Each TempControl As Control In TempControls
            AddHandler TempControl.Click, AddressOf ForAll_Click
        Next

		' Centres the form in the main window's client area.
		Left = CInt((Lbmodule.MainClWid - Width) / 2)
		Top = CInt((Lbmodule.MainClHei - Height) / 2)
		Lbmodule.FixColors(Me)

        Lbmodule.LoadImages(Me, ImgLst, Tools)

		SrchTxt.AutoSize = False
		SrchTxt.Height = 20
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		' Hides toolbar items 1, 2, 3 and 5, which leaves indices 0, 4 and 6–10 for
		' Tools_ButtonClick.
		Tools.Items(1).Visible = False
		Tools.Items(2).Visible = False
		Tools.Items(3).Visible = False
		Tools.Items(5).Visible = False
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		Reload = True
	End Sub
	
	Private Sub KalKoin_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
	End Sub
	
	Private Sub KalKoin_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' Errors are resumed past. For example, the first Close runs on a recordset that was never
        ' opened.
        On Error GoTo L0

        If Reload Then
            AdoRslt.Close()
            ' Doubling the single quotes keeps Gcode(32) inside the SQL literal. The ORDER BY on
            ' KoinCode is what the prefix search in SrchTxt_KeyUp depends on.
            AdoRslt.Open("Select * From KalKoin Where KoinSynd='" + Replace(Gcode(32), "'", "''") + "' Order By KoinCode", _
                          MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)

            FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()

        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub
	
	Private Sub KalKoin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 leaves the modifier bits: 1 for Shift, 2 for Ctrl, 4 for Alt.
		' So the test for 2 below means Ctrl alone, and Ctrl+P prints.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Epilogh()
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Gcode(33) = ""
				Exodos()
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				' Up on the first data row scrolls the page back by one record instead of moving
				' the selection.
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
				' Down on row 14, the last data row, scrolls the page forward by one record.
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
        Dim P As New Lbprint
		Reload = False
		
		' Walks the whole recordset, so this moves the cursor that the grid depends on.
		If AdoRslt.RecordCount > 0 Then
			
			P.MdiParent = Main
			P.Show()
			P.InitTitles("", "")
			
			AdoRslt.MoveFirst()
			Do
                ' Pads the code to 8 characters and cuts or pads the description to 60. A code of
                ' "12" becomes "12" followed by six spaces.
                P.PutLine(AdoRslt.Fields(0).Value & New String(CChar(" "), 8 - Len(AdoRslt.Fields(0).Value)) & Mid(AdoRslt.Fields(1).Value, 1, 60) & New String(CChar(" "), 60 - Len(Mid(AdoRslt.Fields(1).Value, 1, 60))) & "1    ", "")
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			' Puts the cursor back after the last record shown, where GetNext left it.
			If RecNos(13) <> 0 Then
				AdoRslt.Bookmark = RecNos(13)
				AdoRslt.MoveNext()
			End If
			
			P.FixTitles("Ευρετήριο Περιφερειών Ενοτήτων", 0, False)
			P.FixTitles("Κωδικός |Περιγραφή                                                  |", 1, True)
			P.Initprint(70, 2, 0, 0, True, True, False, "", "Example Company", "")
			P.PictPages()
		Else
			Lbmodule.ErrMess(18, "", "", 0)
		End If 
	End Sub
	
	Private Sub Epilogh()
		' Row 0 is the header.
		If Grd.Row = 0 Then Exit Sub
		
		' A 0 bookmark means the row is blank padding past the end of the data, so nothing is
		' chosen.
		If RecNos(Grd.Row - 1) <> 0 Then 
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Gcode(33) = AdoRslt.Fields(0).Value
			Exodos()
		End If 
		
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Epilogh()
	End Sub
	
	Private Sub Exodos()
		Close()
	End Sub
	
	Private Sub FixGrd()
        Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 2
		' One header row plus 14 data rows, which matches RecNos(0 To 13).
		Grd.Rows = 15
		Grd.Height = VB6.TwipsToPixelsY(Grd.Rows * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0
		Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(0) = 1184
            Else
                Grd.Text = "Περιγραφή"
                Grd.ColWidth(1) = 8880
            End If
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' Width starts at 0 and grows by each column width in twips plus one grid line. This
            ' gives 1184 plus 8880 plus two lines.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
		Next I
		' BOF and EOF both true means the query returned no rows, so the grid is left empty.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        Grd.Focus()
    End Sub
	
	Private Sub NextPage()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	''' <summary>
	''' Fills rows 1 to 14 starting at the current cursor position. Each row is a tab-joined line
	''' with its last tab removed, and the row's bookmark is stored. Once EOF is reached, the
	''' remaining rows get a tab-only clip and a 0 bookmark. The cursor is left just after the last
	''' record shown.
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
                    ' Empty fields are skipped, but their tab is still added so the columns stay
                    ' aligned.
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + (AdoRslt.Fields(I).Value)
                    LinStr = LinStr + Chr(9) '9 is Tab char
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
	
	''' <summary>
	''' Steps back up to 14 records from the first one shown. If the first shown is record 20, the
	''' new page is records 6–19. If it is record 5, BOF is reached, MoveFirst runs, and the page is
	''' records 1–14.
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
		' After GetNext has run to the end of the data, the cursor sits at EOF, so no further
		' scrolling happens.
		If Not AdoRslt.EOF Then
            ' Starts from the top visible record and moves one forward. This drops the top row and
            ' pulls in one new row at the bottom.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
		
	End Sub
	
	Private Sub PrevRec()
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            ' Reaching BOF means the first record is already at the top, so the same page is
            ' redrawn.
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
		End If
		
	End Sub
	
	Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action depends on the item's position in its owner strip. Cases 7 and 8 repeat the
        ' Up and Down key logic.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 'Επιλογή
                Epilogh()
            Case 4 'Εκτύπωση
                PrtData()
            Case 6 ' Proigoumenh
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

            Case 9 'Epomenh
                NextPage()
            Case 10 'Exodos
                Gcode(33) = ""
                Exodos()
        End Select
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		' Button 2 is the right mouse button. PopSelected is the 1-based position of the chosen
		' entry in PopStr.
		If eventArgs.button = 2 Then
			'PopUp
			PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Epilogh()
                Case 2
                    PrtData()
                Case 3
                    Gcode(33) = ""
                    Exodos()
            End Select
        End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modified keys, an empty result set and a blank search box all skip the search.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
		
		If KeyCode = System.Windows.Forms.Keys.Escape Then Exit Sub
		If KeyCode = System.Windows.Forms.Keys.Up Then Exit Sub
		If KeyCode = System.Windows.Forms.Keys.Down Then Exit Sub
		If KeyCode = System.Windows.Forms.Keys.PageUp Then Exit Sub
		If KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		
		' Finds the first record whose code prefix, cut to the typed length, is not less than the
		' typed text. Typing "3" over the codes "1", "25", "31" stops at "31". If no code
		' qualifies, EOF leaves a blank page with every bookmark set to 0.
		AdoRslt.MoveFirst()
		Do
			If (Strings.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) < SrchTxt.Text) Then
                AdoRslt.MoveNext()
            Else
                Exit Do
            End If
		Loop Until AdoRslt.EOF
		GetNext()
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Sends focus back to the search box, so typing always searches. Arrow and page keys are
		' handled by the form's KeyDown.
		SrchTxt.Focus()
	End Sub
End Class
