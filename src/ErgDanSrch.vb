' Lists the ErgDan rows for one Ccode/Ecode pair, taken from Gcode(11), fourteen at a time in a
' flex grid, and hands a chosen row to ErgDanDt. Each activation reopens a static read-only
' recordset and refills the grid through FixGrd and GetNext. GetNext stores each shown row's
' bookmark in RecNos, so paging and row actions can reposition the cursor. Before showing
' ErgDanDt, each action sets Ergasia(15) to a mode number and Gcode(15) to a fixed-width key. The
' keyboard, toolbar and right-click menu all reach the same routines.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class ErgDanSrch
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Tab-separated text of one grid row, built in GetNext and assigned through Grd.Clip.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Loop counter shared by Load, FixGrd and GetNext; FixGrd finishes its own loop before calling
	''' GetNext, which reuses it.
	''' </summary>
	Dim I As Short
	''' <summary>
	''' Grid row being filled in GetNext (1 to 14), and the step count in GetPrev.
	''' </summary>
	Dim Cnt As Byte
	Dim AdoRslt As Recordset = New ADODB.Recordset
	''' <summary>
	''' Fourteen slots, one per data row: slot k holds the bookmark of grid row k+1, or 0 when that
	''' row is blank, so row actions index it with Grd.Row - 1.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Set False to make the next activation skip the requery, as PrtData does before its preview
	''' form takes focus.
	''' </summary>
	Dim Reload As Boolean
	
	Public Sub New()
		MyBase.New()
		InitializeComponent()
		Me.MdiParent = Main
		Main.Show()
	End Sub
	
    ''' <summary>
    ''' Mode 1 with an empty key, so ErgDanDt starts with no existing row.
    ''' </summary>
    Private Sub Eisagogh()
        Ergasia(15) = 1
        Gcode(15) = ""
        ErgDanDt.MdiParent = Main
        ErgDanDt.Show()
    End Sub

	
	''' <summary>
	''' Brings this form forward when any child control is clicked, except controls whose name
	''' starts with "Find" and buttons.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub ErgDanSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim [Handles] As New List(Of System.Windows.Forms.Control)
        ' Walks every control in tab order, nested ones included, so each gets the ForAll_Click
        ' handler.
        Dim ActCont As Control = Me.GetNextControl(Me, True)
        [Handles].Add(ActCont)
        While ActCont IsNot Nothing
            ActCont = GetNextControl(ActCont, True)
            If ActCont IsNot Nothing Then [Handles].Add(ActCont)
        End While
        For Each ctrl As Control In [Handles]
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        ' Centres the form inside the parent client area given by MainClWid and MainClHei.
        Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		Reload = True
		' Zero marks that no action has opened ErgDanDt, so FormClosing leaves it alone.
		Ergasia(15) = 0
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		' Item 0 stays hidden, and Tools_ButtonClick maps only indexes 1 to 10 to actions.
		Tools.Items.Item(0).Visible = False
	End Sub
	
	Private Sub ErgDanSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsDisposed Then Exit Sub
        ' A query that failed on activation left the recordset closed.
        If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
		' A nonzero mode means one of the actions opened ErgDanDt, so it is closed along with this
		' form.
		If Ergasia(15) <> 0 Then ErgDanDt.Close()
		AdoRslt = Nothing
	End Sub

	
	Private Sub ErgDanSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		On Error GoTo L0
		If Reload Then
			' On the first activation the recordset is not open yet, so it is closed only when
			' open.
			If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
			' Gcode(11) carries two 10-character fields: characters 1-10 are Ccode and 11-20 are
			' Ecode, each trimmed with quotes doubled. For example, "AB" and "12" each padded to
			' 10 give Ccode='AB' And Ecode='12'.
			AdoRslt.Open("Select * From ErgDan Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Daa", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			FixGrd()
		End If
		' Reset after a successful load, so a False set elsewhere skips only one activation.
		Reload = True
		On Error GoTo 0
		Exit Sub
L0: 
		' A failed query or grid fill is shown, and the activation right after the message skips
		' the reload.
		Reload = False
		MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
		Exit Sub
	End Sub
	
	Private Sub ErgDanSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData's high word holds the modifier bits, so Shift is 1 for Shift, 2 for Ctrl and 4
		' for Alt; the Ctrl+P check below relies on 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		With Grd
			If Shift = 0 Then
				Select Case KeyCode
					Case System.Windows.Forms.Keys.Escape
						eventArgs.Handled = True
						' The key is cleared before closing, so other forms reading Gcode(15) find
						' no selection.
						Gcode(15) = ""
						Call Exodos()
					Case System.Windows.Forms.Keys.Enter
						eventArgs.Handled = True
						Call Metabolh()
					' Row 0 is the header. At row 1 the window scrolls back one record through
					' PrevRec instead of moving into the header.
					Case System.Windows.Forms.Keys.Up
						eventArgs.Handled = True
						If .Row > 1 Then
							.Row = .Row - 1
							.RowSel = .Row
						Else
							.Row = 1
							.RowSel = .Row
							Call PrevRec()
						End If
						.Col = 0
						.ColSel = 4
					' At row 14 NextRec shifts the window one record forward, and the highlight
					' stays on the last row.
					Case System.Windows.Forms.Keys.Down
						eventArgs.Handled = True
						If .Row < 14 Then
							.Row = .Row + 1
							.RowSel = .Row
						Else
							Call NextRec()
							.Row = 14
							.RowSel = .Row
						End If
						.Col = 0
						.ColSel = 4
					Case System.Windows.Forms.Keys.PageUp
						eventArgs.Handled = True
						PrevPage()
					Case System.Windows.Forms.Keys.PageDown
						eventArgs.Handled = True
						NextPage()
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
				End Select
			End If
			If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then Call PrtData()
		End With
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		Metabolh()
	End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' A right click (button 2) opens the pop-up list; PopSelected is the 1-based position of
        ' the choice in PopStr.
        If eventArgs.Button = 2 Then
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
                    Gcode(15) = ""
                    Call Exodos()
            End Select
        End If
    End Sub
	
	Private Sub PrtData()
		Dim PrtObj As Lbprint = New Lbprint
		Dim TmpStr As String
		Dim LineStr As String
		' Stops the activation that follows the preview from requerying and refilling the grid.
		Reload = False
		If AdoRslt.RecordCount > 0 Then
			PrtObj.MdiParent = Main
			PrtObj.Show()
			PrtObj.InitTitles("LbCompDt  ErgDanDt", "Εταιρεία  Δάνειο")
			AdoRslt.MoveFirst()
			' The heading line pads the ErgDt text boxes to 41, 31 and 16 characters.
			PrtObj.PutLine(ErgDt.Cepon.Text & New String(" ", 41 - Len(ErgDt.Cepon.Text)) & ErgDt.Eepon.Text & New String(" ", 31 - Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & New String(" ", 16 - Len(ErgDt.Eonoma.Text)) & "1^   ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
			Do 
				TmpStr = New String(" ", 5 - Len(AdoRslt.Fields(2).Value)) & CStr(AdoRslt.Fields(2).Value) & " "
				' Amounts are stored in hundredths: 123456 formats as "1234.56" and is
				' right-padded to ten characters, while longer results print as ten asterisks.
				LineStr = Format(AdoRslt.Fields(3).Value / 100, "######0.00")
				If Len(LineStr) > 10 Then LineStr = New String("*", 10)
				LineStr = New String(" ", 10 - Len(LineStr)) & LineStr & " "
				TmpStr = TmpStr & LineStr
				LineStr = Format(AdoRslt.Fields(4).Value / 100, "######0.00")
				If Len(LineStr) > 10 Then LineStr = New String("*", 10)
				LineStr = New String(" ", 10 - Len(LineStr)) & LineStr & " "
				TmpStr = TmpStr & LineStr
				TmpStr = TmpStr & CStr(AdoRslt.Fields(5).Value) & " / " & CStr(AdoRslt.Fields(7).Value) & New String(" ", 7 - Len(CStr(AdoRslt.Fields(7).Value)))
				TmpStr = TmpStr & CStr(AdoRslt.Fields(6).Value) & " / " & CStr(AdoRslt.Fields(8).Value) & New String(" ", 5 - Len(CStr(AdoRslt.Fields(8).Value)))
				PrtObj.PutLine(TmpStr & "2    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value))
				AdoRslt.MoveNext()
				If AdoRslt.EOF Then Exit Do
			Loop 
			' The walk ends at EOF. When the last grid slot holds a bookmark, the cursor returns
			' to the record after it, which is where GetNext left it for NextPage.
			If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
			PrtObj.FixTitles("Ευρετήριο Ημερομηνιών Εργαζομένων", 0, False)
			PrtObj.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True)
			PrtObj.FixTitles("  Α/Α|      Ποσό|      Δόση|Εναρξη Δόσεων|Λήξη Δόσεων|", 2, True)
			PrtObj.Initprint(88, 3, 0, 0, True, True, False, "", "Example Company", "")
			PrtObj.PictPages()
		Else
			ErrMess(18, "", "", 0)
		End If
	End Sub
	
	Private Sub Metabolh()
        ' The header row has no record, and blank rows hold 0 in RecNos.
        If Grd.Row = 0 Then Return
        If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Ergasia(15) = 2
			' The key is Ccode padded to 10, then Ecode padded to 10, then field 2, e.g. "AB"+8
			' spaces+"12"+8 spaces+"3".
			Gcode(15) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value)
			ErgDanDt.MdiParent = Main
			ErgDanDt.Show()
		End If
	End Sub
	
	Private Sub Delete()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			' DefaultButton2 makes No the default, so pressing Enter does not confirm.
			If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Δανείου Εργαζόμενου") = MsgBoxResult.Yes Then
				AdoRslt.Bookmark = RecNos(Grd.Row - 1)
				Ergasia(15) = 3
				Gcode(15) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value)
				ErgDanDt.MdiParent = Main
				ErgDanDt.Show()
			End If
		End If
	End Sub
	
    Private Sub Exodos()
        ' Close is deferred until the current key, menu or toolbar handler returns, so it finishes
        ' on a live form.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
	
	Private Sub FixGrd()
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 5
		' One header row plus the fourteen data rows that RecNos covers.
		Grd.Rows = 15
		' Height is 15 row heights plus grid lines, scaled by the font size over 10 points.
		Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0
		Grd.Width = 0
		For I = 0 To Grd.Cols - 1
			Grd.Col = I
			Select Case I
				Case 0
					Grd.Text = "  A/A"
					Grd.set_ColWidth(I, 740)
				Case 1
					Grd.Text = "      Ποσό"
					Grd.set_ColWidth(I, 1480)
				Case 2
					Grd.Text = "      Δόση"
					Grd.set_ColWidth(I, 1480)
				Case 3
					Grd.Text = "Εναρξη Δόσεων"
					Grd.set_ColWidth(I, 1924)
				Case 4
					Grd.Text = "Λήξη Δόσεων"
					Grd.set_ColWidth(I, 1628)
			End Select
			Grd.set_ColAlignment(I, 0)
			Grd.set_FixedAlignment(I, 0)
            ' Width accumulates each column's twips plus one grid line.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        ' The form widens to fit a grid wider than its client area but never shrinks.
        If Grd.Width > ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' BOF and EOF together mean an empty result, so the grid keeps only its header.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            GetNext()
        End If
    End Sub
	
	''' <summary>
	''' Fills rows 1 to 14 from the current cursor, advancing it one record per row. Afterwards the
	''' cursor sits on the record after the last one shown, or at EOF, which NextPage and PrtData
	''' rely on. Column 0 shows field 2, columns 1 and 2 show fields 3 and 4 in hundredths, and
	''' columns 3 and 4 show fields 5/7 and 6/8.
	''' </summary>
	Private Sub GetNext()
		Cnt = 0
		Do While Cnt <> 14
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			' Clip writes across the current selection, so the whole row is selected first.
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If Not AdoRslt.EOF Then
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				For I = 0 To Grd.Cols - 1
					Select Case I
						Case 0
							LinStr = LinStr & CStr(AdoRslt.Fields(I + 2).Value)
						Case 1, 2
							Dim TmpStr As String
							TmpStr = Format(AdoRslt.Fields(I + 2).Value / 100, "######0.00")
							TmpStr = New String(" ", 10 - Len(TmpStr)) & TmpStr
							LinStr = LinStr & TmpStr
						Case 3
							LinStr = LinStr & CStr(AdoRslt.Fields(I + 2).Value) & " / " & CStr(AdoRslt.Fields(I + 4).Value)
						Case 4
							LinStr = LinStr & CStr(AdoRslt.Fields(I + 2).Value) & " / " & CStr(AdoRslt.Fields(I + 4).Value)
					End Select
					LinStr = LinStr & vbTab
				Next I
				' Drops the trailing tab so the five cells line up with the five columns.
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
                ' Rows past the end get a 0 slot and four tabs, which blank all five cells.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
				Grd.Clip = LinStr
			End If
		Loop 
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 4
		Grd.Refresh()
	End Sub
	
	''' <summary>
	''' Steps back up to 14 records from the first shown one. From record 20 it lands on 6 and shows
	''' 6 to 19. From record 5, stepping past record 1 hits BOF, MoveFirst follows, and rows 1 to 14
	''' are shown.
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
	
	Private Sub NextPage()
		' EOF here means the last refill already reached the end of the recordset.
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
	''' <summary>
	''' Shifts the window one record forward: with records 1 to 14 shown out of 20, it repositions
	''' to record 2 and shows 2 to 15.
	''' </summary>
	Private Sub NextRec()
		If AdoRslt.EOF Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
		' When the first shown record is also the last one, there is nothing to shift to and the
		' grid stays as it is.
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
	''' <summary>
	''' Shifts the window one record back; on the first page MovePrevious hits BOF, and the same
	''' page is refilled from the first record.
	''' </summary>
	Private Sub PrevRec()
		If Not AdoRslt.BOF And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		If AdoRslt.BOF Then Exit Sub
		GetPrev()
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The item's position in its toolstrip picks the action; positions with no case below do
		' nothing.
		Dim Index As Short = Button.Owner.Items.IndexOf(Button)
		With Grd
			Select Case Index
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
					PrevPage()
				Case 7
					If .Row > 1 Then
						.Row = .Row - 1
						.RowSel = .Row
					Else
						.Row = 1
						.RowSel = .Row
						Call PrevRec()
					End If
					.Col = 0
					.ColSel = 4
				Case 8
					If .Row < 14 Then
						.Row = .Row + 1
						.RowSel = .Row
					Else
						Call NextRec()
						.Row = 14
						.RowSel = .Row
					End If
					.Col = 0
					.ColSel = 4
				Case 9
					NextPage()
				Case 10
					Gcode(15) = ""
					Call Exodos()
			End Select
		End With
	End Sub
	
	Private Sub Antigrafh()
        If Grd.Row = 0 Then Return
        If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' Mode 4 with the same key layout as Metabolh and Delete.
			Ergasia(15) = 4
			Gcode(15) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value)
			ErgDanDt.MdiParent = Main
			ErgDanDt.Show()
		End If
	End Sub
End Class
