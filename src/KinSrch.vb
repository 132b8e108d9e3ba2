' Lets the user browse records from a query over Kins joined with Ergaz and Company for a chosen
' year, month and optional Apod value, fourteen rows at a time in an MSFlexGrid, pick one, or
' print reports for one. GetRecs runs the query into AdoRslt when a filter changes or the form is
' activated. FixGrd lays out the grid, and GetNext fills the rows from the current record while
' saving each row's bookmark in RecNos. The paging and scrolling methods reposition the recordset
' through those bookmarks and call GetNext again. Picking a row that holds a record writes a
' composed key into Gcode(16) and closes the form, while Escape or Exit clear Gcode(16) first. The
' Reload and Deactiv flags let PrtData show popups and reports without the form requerying or
' closing when it loses focus.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class KinSrch
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Entypa form reused by print option 3; it is recreated there if it has been disposed.
	''' </summary>
	Private Ent As New Entypa
	''' <summary>
	''' Result of the query run by GetRecs; every grid row, selection and report reads from it
	''' through bookmarks.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Scratch text for one grid row, with cells separated by tabs, built by GetNext and assigned
	''' to Grd.Clip.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Loop index shared by FixGrd and GetNext.
	''' </summary>
	Dim I As Short
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14, at index row minus 1; 0 marks an empty
	''' row, and each action that uses a row checks for it.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' When False, the next GetRecs skips the query once, so the shown page and position survive a
	''' popup or report started by PrtData.
	''' </summary>
	Dim Reload As Boolean
	''' <summary>
	''' Window slot filled by FindNextWind; 255 means no slot, and the form is then centred.
	''' </summary>
	Dim Pos As Byte
	''' <summary>
	''' Deactivate closes the form only while this is True; PrtData clears it so that losing focus
	''' to its popup or report is tolerated once.
	''' </summary>
	Dim Deactiv As Boolean
	
	
	Private Sub Apod_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.SelectedIndexChanged
		GetRecs()
	End Sub
	
	Private Sub Etos_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.SelectedIndexChanged
		GetRecs()
	End Sub
	
	Private Sub KinSrch_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
		' A deactivation with the flag False is ignored and re-arms the flag, so the next loss of
		' focus closes the form.
		If Deactiv Then
			Close()
		End If
		Deactiv = True
	End Sub
	
	Private Sub Mhnas_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mhnas.SelectedIndexChanged
		GetRecs()
	End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicking any control except a Button or a control named "Find..." brings this form to
        ' the front.
        If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub KinSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim YP As Short
        Dim ctrls As New List(Of Control)()
        ' Walks every control in tab order so that each gets the shared Click handler below.
        Dim ctrl As Control = Me.GetNextControl(Me, True)
        ctrls.Add(ctrl)
        While True
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl Is Nothing Then
                Exit While
            Else
                ctrls.Add(ctrl)
            End If
        End While
        For Each tmpControl As Control In ctrls
            AddHandler tmpControl.Click, AddressOf ForAll_Click
        Next
        
		Deactiv = True
		' Index 9 means all Apod values; GetRecs leaves out the Kapod filter for it.
		Apod.SelectedIndex = 9
        FindNextWind(False, Pos)
        If Pos = 255 Then
            Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
            Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        Else
            ' Stored slot positions are in twips and are converted to pixels here.
            Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
        End If
			
		' Year list index equals year minus 2005; for example, 2012 is index 7.
		For YP = 2005 To 2050
			Etos.Items.Add(CStr(YP))
		Next YP
		For YP = 0 To My.Application.OpenForms.Count - 1
			' If the KinDt form is open, its year and month preselect the filters; a year of 2005
			' or less selects the first entry, and month 3 selects index 2.
			If My.Application.OpenForms.Item(YP).Name = "KinDt" Then
                If Val(KinDt.Ketos.Text) > 2005 Then
                    Etos.SelectedIndex = Val(KinDt.Ketos.Text) - 2005
                Else
                    Etos.SelectedIndex = 0
                End If
				If Val(KinDt.Kmonth.Text) - 1 <= 12 Then Mhnas.SelectedIndex = Val(KinDt.Kmonth.Text) - 1
                Exit For
			End If
		Next YP
		
		' No row holds a record until GetNext runs, so every bookmark starts as the empty marker
		' 0.
		For YP = 0 To 13
			RecNos(YP) = 0
		Next YP
		
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		SrchTxt.AutoSize = False
		SrchTxt.Height = 15 * 4 / 3
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		' Toolbar items 1, 2, 3 and 5 are hidden; Tools_ButtonClick handles the remaining indexes.
		Tools.Items.Item(1).Visible = False
		Tools.Items.Item(2).Visible = False
		Tools.Items.Item(3).Visible = False
		Tools.Items.Item(5).Visible = False
		' Arms the query so the first activation fills the grid.
		Reload = True
	End Sub
	
	Private Sub KinSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		If Pos <> 255 Then
			' Clears the stored position of this form's window slot.
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
        
		Deactiv = False
		If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub KinSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		GetRecs()
	End Sub
	
	Private Sub KinSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier bits sit above 0xFFFF in KeyData, so 0 means no modifier and 2 means Ctrl only;
		' Ctrl+P therefore prints.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Select Case Shift
			Case 0
				Select Case KeyCode
					Case System.Windows.Forms.Keys.Return
						eventArgs.Handled = True
						Epilogh()
					Case System.Windows.Forms.Keys.Escape

						eventArgs.Handled = True
						Gcode(16) = ""
						Exodos()
					Case System.Windows.Forms.Keys.Up
						eventArgs.Handled = True
						' Inside the page only the selection moves; at row 1 the page scrolls back
						' one record through PrevRec instead.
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
					Case System.Windows.Forms.Keys.Down
						eventArgs.Handled = True
						' At row 14 the page scrolls forward one record and the selection stays on
						' the last row.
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
					Case System.Windows.Forms.Keys.PageUp
						eventArgs.Handled = True
						PrevPage()
					Case System.Windows.Forms.Keys.PageDown
						eventArgs.Handled = True
						NextPage()
						eventArgs.Handled = True
					Case System.Windows.Forms.Keys.F7
						PrtData()
				End Select
			Case 2
				If KeyCode = System.Windows.Forms.Keys.P Then
					PrtData()
				End If
		End Select
	End Sub
	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim button As Short = eventArgs.button

		' Right button shows a two-entry popup; PopSelected is the 1-based position of the entry
		' chosen.
		If button = 2 Then
			PopStr = "Εκτύπωση|Εξοδος|"
			LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					PrtData()
				Case 2
					Gcode(16) = ""
					Exodos()
			End Select
		End If
	End Sub
	
	Private Sub PrtData()
		' Keeps the Activated that follows the popup or report from requerying and resetting the
		' grid.
		Reload = False
		Deactiv = False
		PopStr = "Ευρετήριο|Μισθοδοτική Κατάσταση|Αποδείξεις Πληρωμών|Λογιστικό Αρθρο|Κατάσταση Πληρωμών|Κατάσταση Αποδοχών|Εξοδος|"
        LbPopUp.ShowDialog()
        ' Entry 7 is Exit, and 0 is treated the same way, so nothing is printed.
        If PopSelected = 7 Or PopSelected = 0 Then Exit Sub
		Select Case PopSelected
			Case 1
				PrtEyret()
			Case 2
                ' Every option except the index report needs a selected data row; row 0 is the
                ' header, and a row with bookmark 0 is empty.
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Fields 6, 3 and 4 hold the company code, year and month of the selected
                    ' record; the same code and month are passed as both range ends, so only that
                    ' record's company and month are covered.
                    LbEktyp.PrtMisthKat(CStr(AdoRslt.Fields(6).Value), CStr(AdoRslt.Fields(6).Value), "", "", "", "", "", "", "", CShort(AdoRslt.Fields(3).Value), CByte(AdoRslt.Fields(4).Value), CByte(AdoRslt.Fields(4).Value), "(0,1,2,3,4,5,6,7,8)", 1, True, False, False, True, False, False, False, "", 1, New String(" ", 4), New String(Chr(255), 4), New String("*", 4), True, False, False, 0, False, "")
                End If
			Case 3
                If grd.Row = 0 Then Exit Sub
                If recnos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntEmp = False
                    EntEle = False
                    EntPageNo = 1
                    EntJpg = True
                    ' Sets the shared Ent values read by the Entypa form before it is shown as an
                    ' MDI child.
                    EntSel = 2
                    EntAnt = 1
                    EntShow = True
                    EntAnal = True
                    EntChgPg = True
                    EntParat = False
                    EntTaxin = 0
                    EntKK = ""
                    EntRedSymb = False
                    EntProkat = False
                    EntPdf = False
                    EntApodEpil = "111111111"
                    entprtgen = false
                    Dim EntY As String = "", EntM As String = "", EntD As String = ""
                    FixOria(EntY, EntM, EntD, 4)
                    EntYpo = EntY & EntM & EntD
                    EntY = "" : EntM = "" : EntD = ""
                    FixOria(EntY, EntM, EntD, 10)
                    EntRst = "^" & EntY & EntM & EntD
                    ' Pads the company code to 10 characters, which assumes a code no longer than
                    ' 10.
                    EntRec = adoRslt.Fields(6).Value + New String(" ", 10 - Len(adoRslt.Fields(6).Value))
                    ENtEtos(0) = adoRslt.Fields(3).Value
                    EntApo = adoRslt.Fields(4).Value
                    ' Start and end month are the same, so the receipt covers one month.
                    EntEos = EntApo
                    If ent.IsDisposed Then ent = New Entypa
                    ent.MdiParent = Main
                    ent.Show()
                End If
            Case 4
                If grd.Row = 0 Then Exit Sub
                If Recnos(grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    LbEktyp.PrtLogArth(AdoRslt.Fields(6).Value, AdoRslt.Fields(6).Value, "", "", "", "", "", "", "", AdoRslt.Fields(3).Value, AdoRslt.Fields(4).Value, AdoRslt.Fields(4).Value, 9, True, False, True, _
                      False, False, False, "", False, "", False, "", False, False, True, False, False, False, True)
                End If
            Case 5
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    LbEktyp.PrtKartPlhr(CStr(AdoRslt.Fields(6).Value), CStr(AdoRslt.Fields(6).Value), "", CShort(AdoRslt.Fields(3).Value), CByte(AdoRslt.Fields(4).Value), CByte(AdoRslt.Fields(4).Value), "(0,1,2,3,4,5,6,7,8)", "", "", "", True, "", "", "", False, True, False, False)
                End If
            Case 6
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PrtKatApod(CStr(AdoRslt.Fields(6).Value), CStr(AdoRslt.Fields(6).Value), "", CShort(AdoRslt.Fields(3).Value), CShort(AdoRslt.Fields(3).Value), 1, 12, -1, "", "", "", "", "", "")
                End If
		End Select
		
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Typing searches only when no modifier is held, the result is not empty and the text is
		' not blank; navigation keys and Escape are left to KeyDown.
		If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		AdoRslt.MoveFirst()
		Do
			' The query is sorted by surname, so the first surname whose prefix of the typed
			' length compares greater than or equal gives the match or the place it would be:
			' typing "PA" passes "NIKAS" and stops at "PAPAS". If none qualifies, the loop reaches
			' EOF and the grid shows blank rows.
			If (Strings.Left(UCase(adoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text)) Then
				Exit Do
			End If
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
		
		GetNext()
	End Sub
	
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			' Key layout: company code and employee code each padded to 10 characters, then year,
			' a two-digit month and Kapod; for example, year 2010, month 3 and Kapod 0 end with
			' "2010030". Codes must be no longer than 10 characters.
			Gcode(16) = AdoRslt.Fields(6).Value & New String(" ", 10 - Len(AdoRslt.Fields(6).Value)) & AdoRslt.Fields(7).Value & New String(" ", 10 - Len(AdoRslt.Fields(7).Value)) & CStr(AdoRslt.Fields(3).Value) & IIf(AdoRslt.Fields(4).Value <= 9, "0", "") & CStr(AdoRslt.Fields(4).Value) & CStr(AdoRslt.Fields(5).Value)
			Exodos()
		End If
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Focus goes straight back to the search box, so typing always searches while the keys
		' still scroll the grid.
		SrchTxt.Focus()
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
		Grd.Cols = 4
		' Row 0 is the header and rows 1 to 14 hold data, matching the 14 slots of RecNos.
		Grd.Rows = 15
		' Height covers 15 rows and their grid lines, scaled by font size over 10.
		Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		
        Grd.Left = VB6.PixelsToTwipsX(0)
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Εταιρεία"
                    Grd.ColWidth(I) = 2472
                Case 1
                    Grd.Text = "Επώνυμο"
                    Grd.ColWidth(I) = 2472
                Case 2
                    Grd.Text = "Ονομα"
                    Grd.ColWidth(I) = 1030
                Case 3
                    Grd.Text = "Αποδοχές"
                    Grd.ColWidth(I) = 1854
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' Grid width is the sum of the column widths (2472+2472+1030+1854 = 7828 twips) plus
            ' one grid line per column; the form widens if the grid does not fit.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' An empty result leaves only the cleared header grid.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    ''' <summary>
    ''' Fills the 14 rows from the current record and stores their bookmarks. It leaves the
    ''' recordset after the last shown record, or at EOF.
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
                recnos(Cnt - 1) = adoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0, 1, 2
                            ' Columns 0 to 2 show company name, surname and first name, the first
                            ' three query fields; column 3 shows field 5, Kins.Kapod, formatted by
                            ' FixApod.
                            If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                        Case 3
                            LinStr = LinStr + Lbprog.FixApod(adoRslt.Fields(5).Value)
                    End Select
                    LinStr = LinStr & vbTab
                Next I
                ' Grd.Clip fills the selected cells of the row, splitting at tabs; the trailing
                ' tab is dropped so that 4 cells get 4 values.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Past EOF the row is blanked with 3 tabs, one for each boundary between the 4
                ' empty cells, and marked empty.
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
        Grd.ColSel = 3
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        ' Goes back up to 14 records from the first shown one; if the first shown is record 20,
        ' the page starts at record 6. If the first shown is record 5, BOF is hit and the page
        ' starts at record 1.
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
		' Only a full page can advance, and an EOF just past the last shown record leaves the page
		' as it is.
		If RecNos(13) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(13)
		AdoRslt.MoveNext()
		If AdoRslt.EOF Then Exit Sub
		GetNext()
	End Sub
	
    Private Sub NextRec()
        ' Scrolls one record forward by restarting GetNext at the second shown record, but only
        ' when a record exists after the last shown one.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub
	
    Private Sub PrevRec()
        ' Scrolls one record back by restarting at the record before the first shown one; at BOF
        ' it restarts at the first record, so the page stays the same.
        If (Not AdoRslt.BOF) And RecNos(0) <> 0 Then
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
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button10.Click, Button1.Click, Button9.Click, Button8.Click, Button11.Click
		Dim Butt As System.Windows.Forms.ToolStripItem = eventSender
		' The action is chosen by the button's position in the toolbar, not by its name.
		Select Case Butt.Owner.Items.IndexOf(Butt)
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
				Gcode(16) = ""
				Exodos()
		End Select
	End Sub
	
	Private Sub GetRecs()
        ' A runtime error, such as closing a recordset that is not open on the first call, makes
        ' execution continue at the next statement.
        On Error GoTo L0
        SrchTxt.Text = ""
        If Reload = True Then
            ' With Reload False the query is skipped, and the line after the block re-arms it for
            ' the next call.
            AdoRslt.Close()
            Dim SQLCom As String = "Select Company.Cepon,Ergaz.Eepon,Ergaz.Eonoma,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Ccode,Kins.Ecode " & _
                "From (Kins Inner Join Ergaz On (Kins.Ecode=Ergaz.Ecode And Kins.Ccode=Ergaz.Ccode)) Inner Join Company On Kins.Ccode = Company.Ccode Where Kins.Ketos=" & Etos.Text & " And Kins.Kmonth=" & CStr(Mhnas.SelectedIndex + 1)
            If Scomp <> "" Then
                SQLcom += " And Kins.Ccode='" & Replace(Scomp, "'", "''") & "'"
            End If
            If Apod.SelectedIndex <> 9 Then
                SQLcom += " And Kins.Kapod=" & CStr(Apod.SelectedIndex)
            End If
            SQLcom += " Order By Ergaz.Eepon,Kins.Ketos,Kins.Kmonth,Kins.Kapod"
            ' A dynamic cursor lets the paging code move backward and forward by bookmark.
            AdoRslt.Open(SQLcom, MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub
	
	Private Sub PrtEyret()
		Dim Prt As New Lbprint
		' The index report covers the whole result, not only the visible page, and reports error
		' 18 when the result is empty.
		If AdoRslt.RecordCount <= 0 Then
			ErrMess(18, "", "", 0)
			Exit Sub
		End If
		Prt.MdiParent = Main
		Prt.Show()
		Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
		AdoRslt.MoveFirst()
		' The title uses the year and month of the first record, which all rows share because of
		' the query filter.
		Prt.FixTitles("Ευρετήριο Κινήσεων Ετους/Μήνα " & CStr(AdoRslt.Fields(3).Value) & "/" & CStr(AdoRslt.Fields(4).Value), 0, False)
		Prt.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |Αποδοχές           |", 1, True)
		Prt.Initprint(110, 2, 0, 0, True, True, False, "", "Example Company", "")
		Dim LinStr As String
		Do
			LinStr = AdoRslt.Fields(6).Value & New String(" ", 47 - Len(AdoRslt.Fields(6).Value))
			LinStr = LinStr & AdoRslt.Fields(6).Value & New String(" ", 10 - Len(AdoRslt.Fields(6).Value)) & AdoRslt.Fields(7).Value & New String(" ", 10 - Len(AdoRslt.Fields(7).Value))
			' Columns are padded to fixed widths of 41, 31 and 16 characters, followed by the
			' formatted Kapod and the codes, to line up under the titles set above.
			Prt.PutLine(AdoRslt.Fields(0).Value & New String(" ", 41 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 16 - Len(AdoRslt.Fields(2).Value)) & Lbprog.FixApod(adoRslt.Fields(5).Value) & "1    " & LinStr)
            AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
		Prt.PictPages()
	End Sub
End Class
