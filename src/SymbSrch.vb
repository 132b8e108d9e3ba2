' Browses distinct Scode, Sper and Spin rows from table Symb whose Setos falls within ten years of
' Year(Sdate), using a static read-only ADO recordset shown fourteen rows at a time in a flex
' grid. RecNos keeps one bookmark per visible row, and every row action moves the recordset to
' that bookmark before reading Fields. Actions hand over to other forms through the shared arrays:
' a code in Ergasia(8) and the key Scode & Spin in Gcode(8). Index picks the query: 0 orders by
' Scode, 1 by Sper with a prefix seek, 2 filters Sper by the typed text. Each activation requeries
' for the current Index unless Reload was cleared.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class SymbSrch
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Tab-separated text of one row, built in GetNext and pasted through Grd.Clip.
	''' </summary>
	Dim LinStr As String
	Dim I As Short
	''' <summary>
	''' Shared by the paging and action methods; reopened in Activated, IdxComp_SelectedIndexChanged
	''' and, for Index 2, on each search keystroke.
	''' </summary>
	Dim AdoRslt As New Recordset
	''' <summary>
	''' Bookmarks for grid rows 1 to 14, where 0 marks a row with no record; paging reads RecNos(0)
	''' and RecNos(13) to find the page edges.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Query mode kept in step with IdxComp; Load starts it at 1.
	''' </summary>
	Dim Index As Short
	''' <summary>
	''' Set by the first FixGrd call so the form is centred and shown only once.
	''' </summary>
	Dim Loaded As Boolean
	Dim Cnt As Byte
	''' <summary>
	''' Cleared by actions that open another form, so the activation on return keeps the grid
	''' position; Activated sets it back to True.
	''' </summary>
	Dim Reload As Boolean
	
	''' <summary>
	''' Needs no selected row: Gcode(8) is emptied and Ergasia(8) set to 1 before SymbDt opens as an
	''' MDI child.
	''' </summary>
	Private Sub Eisagogh()
		Ergasia(8) = 1
		Gcode(8) = ""
		SymbDt.MdiParent = Main
		SymbDt.Show()
	End Sub
	
	''' <summary>
	''' Attached to every control in Load; clicks on controls whose name starts with "Find" and on
	''' Buttons do not call Activate.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		Dim ctrl As Control
		ctrl = sender
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then
            Activate()
        End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
		Activate()
	End Sub
	
	Private Sub SymbSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Ctrls As List(Of Control)
        Dim CurCtrl As Control
        Dim k As Control

        Ctrls = New List(Of Control)
        ' Walks the tab order from the form itself, collecting each control until GetNextControl
        ' returns Nothing.
        CurCtrl = Me.GetNextControl(Me, True)

        Ctrls.Add(CurCtrl)
        While Not CurCtrl Is Nothing
            CurCtrl = Me.GetNextControl(CurCtrl, True)
            If Not CurCtrl Is Nothing Then Ctrls.Add(CurCtrl)
        End While

        For Each k In Ctrls
            AddHandler k.Click, AddressOf ForAll_Click
        Next

        FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		SrchTxt.AutoSize = False
		SrchTxt.Height = 20
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		
		' Zero here means no child form was opened; FormClosing closes SymbDt and SymbRst only
		' when it is non-zero.
		Ergasia(8) = 0
		Loaded = False
		Reload = True
		Index = 1
		' All bookmarks start at 0, so paging and row actions do nothing until a page has been
		' filled.
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		' These boxes are only filled by KeimBut_Click before Keimena opens.
		Escode.Visible = False
		Espin.Visible = False
	End Sub
	
	Private Sub SymbSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
		If Ergasia(8) Then
			SymbDt.Close()
			SymbRst.Close()
		End If
		Mload(8) = False
	End Sub
	
	Private Sub SymbSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Exit Sub
		End If
        ' Any error is reported, and the activation right after the message skips the reload, as
        ' in SymbRst. On the first activation the recordset has never been opened, so Close is
        ' skipped.
        On Error GoTo L0
		' Example: with Sdate in 2020 the filter is Setos >= 2010. For Index 2 the search text has
		' single quotes doubled, so ab'c becomes ab''c inside the LIKE pattern.
		If Reload = True Then
			If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
			Select Case Index
				Case 0
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " Order By Scode,Spin", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
				Case 1
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " Order By Sper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
				Case 2
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " And Sper Like '%" & Replace(Trim(SrchTxt.Text), "'", "''") & "%' Order By Sper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			End Select 'Index
			FixGrd()
			SrchTxt.Text = ""
		End If
		
		Reload = True
		' Setting the same value does not requery, because the IdxComp handler compares it with
		' Index first.
		IdxComp.SelectedIndex = Index
		SrchTxt.Focus()
		On Error GoTo 0
		Exit Sub
' After the message is shown the form activates again, and the cleared Reload skips the query on
' that pass.
L0:
		Reload = False
		MsgBox(Err.Description, MsgBoxStyle.Exclamation)
		Exit Sub
    End Sub

    Private Sub SymbSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above the low 16 bits of KeyData: Shift gives 1, Control 2, Alt 4,
        ' so Ctrl+P yields 2 for the test at the end.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' When Mload(8) is set Return opens the row through Metabolh; otherwise it
                    ' picks the row and closes the form.
                    If Mload(8) Then
                        Metabolh()
                    Else
                        Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(8) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' At the top row the selection stays on row 1 and the page scrolls back one
                    ' record; Down mirrors this at row 14.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = 2
                Case System.Windows.Forms.Keys.Down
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
                    Grd.ColSel = 2
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    PrevPage()
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    NextPage()
                Case System.Windows.Forms.Keys.F2
                    eventArgs.Handled = True
                    Delete()
                Case System.Windows.Forms.Keys.F4
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.F5
                    eventArgs.Handled = True
                    Antigrafh()
                Case System.Windows.Forms.Keys.F6
                    eventArgs.Handled = True
                    Eisagogh()
                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    PrtData()
            End Select
        End If

        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
	End Sub

	
	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim Button As Short = eventArgs.button
        ' Button 2 is the right mouse button; PopSelected 1 to 6 follows the order of the entries
        ' in PopStr.
        If Button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Eisagogh()
                Case 2
                    Metabolh()
                Case 3
                    Delete()
                Case 4
                    PrtData()
                Case 5
                    Antigrafh()
                Case 6
                    Gcode(8) = ""
                    Exodos()
            End Select
        End If
	End Sub
	
	
	Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
		' Each mode also sets the search length: 4 characters for Scode, 10 for Sper.
		If Index <> IdxComp.SelectedIndex Then
			Index = IdxComp.SelectedIndex
			AdoRslt.Close()
			Select Case Index
				Case 0
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " Order By Scode,Spin", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					Lbl(0).Text = "Κωδικός:"
					SrchTxt.MaxLength = 4
				Case 1
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " Order By Sper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					Lbl(0).Text = "Περιγραφή:"
					SrchTxt.MaxLength = 10
				Case 2
					AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " And Sper Like '%" & Replace(Trim(SrchTxt.Text), "'", "''") & "%' Order By Sper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
					Lbl(0).Text = "Περιγραφή:"
					SrchTxt.MaxLength = 10
			End Select
			FixGrd()
			SrchTxt.Text = ""
			SrchTxt.Focus()
		End If
	End Sub
	
	
    Private Sub PrtData()
        ' Cleared so returning from the print or SymbRst window does not requery and lose the grid
        ' position.
        Reload = False
        PopStr = "Ευρετήριο|Ανάλυση|Εξοδος|"
        LbPopUp.ShowDialog()
        Select Case PopSelected

            Case 1
                PrtEyret()
            Case 2
                ' Row 0 is the header, so grid row n reads its bookmark from RecNos(n - 1).
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    Ergasia(8) = 5
                    Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(2).Value
                    SymbRst.MdiParent = Main
                    SymbRst.Show()
                End If
            Case Else
        End Select
    End Sub
	
	''' <summary>
	''' Lists every record from the first, padding Scode and Spin to 8 columns and Sper to 70; for
	''' example Scode AB12 gets four spaces. The walk leaves the cursor at EOF, which is harmless
	''' because paging repositions through bookmarks.
	''' </summary>
	Private Sub PrtEyret()
		Dim Prt As New Lbprint
		If AdoRslt.RecordCount > 0 Then
			Prt.MdiParent = Main
			Prt.Show()
			Prt.InitTitles("", "")
			AdoRslt.MoveFirst()
			Do 
				Prt.PutLine(AdoRslt.Fields(0).Value & New String(" "c, 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 8 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 70 - Len(AdoRslt.Fields(1).Value)) & "1    ", "")
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			Prt.FixTitles("Ευρετήριο Συμβάσεων", 0, False)
			Prt.FixTitles("Σύμβαση|Πίνακας|Περιγραφή                                                            |", 1, True)
			Prt.Initprint(86, 2, 0, 0, True, True, False, "", "Demo Company Ltd", "")
			Prt.PictPages()
		Else 
			' Empty recordset: reported through ErrMess code 18 and nothing is printed.
			ErrMess(18, "", "", 0)
		End If
	End Sub
	
	Private Sub KeimBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KeimBut.Click
		' Reload is cleared even when no row is chosen, so the next activation keeps the current
		' page.
		Reload = False
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Escode.Text = AdoRslt.Fields(0).Value
			Espin.Text = AdoRslt.Fields(2).Value
			SymbEscode = Escode.Text
			Keimena.MdiParent = Main
			Keimena.Show()
		End If
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		' Modified keys, navigation keys, Escape and empty text do nothing; in modes 0 and 1 an
		' empty recordset does too.
		If Shift <> 0 Or (Index <= 1 And AdoRslt.RecordCount <= 0) Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
		' Linear scan from the first record that stops at the first record whose leading
		' characters, upper-cased, compare at or after the typed text; with Scodes AA01 and AB03
		' and typed ab it stops at AB03.
		If Index <= 1 Then
			AdoRslt.MoveFirst()
			Do 
				Select Case Index
					Case 0
						If Microsoft.VisualBasic.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
					Case 1
						If Microsoft.VisualBasic.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
					Case 2
						If Microsoft.VisualBasic.Left(UCase(AdoRslt.Fields(2).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
				End Select 
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
		Else 
			' Mode 2 requeries on each keystroke so the grid holds only Sper values containing the
			' text.
			AdoRslt.Close()
			AdoRslt.Open("Select Distinct Scode,Sper,Spin From Symb Where Setos >=" & Year(Sdate) - 10 & " And Sper Like '%" & Replace(Trim(SrchTxt.Text), "'", "''") & "%' Order By Sper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		End If
		GetNext()
	End Sub
	
	''' <summary>
	''' Shows SymbRst with Ergasia(8) set to 2 and the row key in Gcode(8); blank rows with bookmark
	''' 0 are ignored.
	''' </summary>
	Private Sub Metabolh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Ergasia(8) = 2
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(2).Value
			SymbRst.MdiParent = Main
			SymbRst.Show()
		End If
	End Sub
	
	Private Sub Delete()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			' DefaultButton2 makes No the default, so Return at the prompt cancels; only Yes hands
			' the row to SymbRst with Ergasia(8) set to 3.
			If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Ολα τα στοιχεία της σύμβασης θα διαγραφούν.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Σύμβασης") = MsgBoxResult.Yes Then
				AdoRslt.Bookmark = RecNos(Grd.Row - 1)
				Ergasia(8) = 3
				Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(2).Value
				SymbRst.MdiParent = Main
				SymbRst.Show()
			End If
		End If
	End Sub
	
	
	''' <summary>
	''' Leaves the row key in Gcode(8) and closes; the Escape and exit paths clear Gcode(8) first,
	''' so an empty value means nothing was picked.
	''' </summary>
	Private Sub Epilogh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(2).Value
			Exodos()
		End If
	End Sub
	
	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Focus stays in SrchTxt so typing always drives the search while the arrow keys reach the
		' form's KeyDown.
		SrchTxt.Focus()
	End Sub
	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		If Mload(8) Then
			Metabolh()
		Else 
			Epilogh()
		End If
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 3
		' One header row plus the 14 data rows that RecNos tracks.
		Grd.Rows = 15
        ' Height is 15 times one row height plus the grid line width in twips, scaled by the font
        ' size over 10, then turned into pixels.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		
		Grd.Row = 0
		Grd.Width = 0
        
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Σύμβαση"
                    Grd.set_ColWidth(0, 1036)
                Case 1
                    Grd.Text = "Πίνακας"
                    Grd.set_ColWidth(1, 1036)
                Case 2
                    Grd.Text = "Περιγραφή"
                    Grd.set_ColWidth(2, 11840)
            End Select
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            ' Width sums the three column widths (1036 + 1036 + 11840 twips) plus one grid line
            ' each, so the form is widened when the grid does not fit.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
		
		If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
		
		If Not Loaded Then
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
			Me.Show()
			Loaded = True
		End If
		
		' An empty result clears every bookmark and leaves the grid cleared, so the row actions
		' and paging stay inert.
		If AdoRslt.BOF And AdoRslt.EOF Then
			For I = 0 To 13
				RecNos(I) = 0
			Next I
			Exit Sub
		End If
		GetNext()
	End Sub
	
	''' <summary>
	''' Fills grid rows 1 to 14 from the current recordset position. Row 0 is the header, so grid
	''' row n keeps its bookmark in RecNos(n - 1). Afterwards the cursor sits just past the last row
	''' shown.
	''' </summary>
	Private Sub GetNext()
		Cnt = 0
		Do While Cnt <> 14
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			' Cell order Scode, Spin, Sper follows the headers set in FixGrd.
			If Not AdoRslt.EOF Then
				RecNos(Cnt - 1) = AdoRslt.Bookmark
				For I = 0 To Grd.Cols - 1
					Select Case I
						Case 0
							If AdoRslt.Fields(0).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(0).Value
						Case 1
							If AdoRslt.Fields(2).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(2).Value
						Case 2
							If AdoRslt.Fields(1).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(1).Value
					End Select 'I
					LinStr = LinStr & vbTab
				Next I
				' The trailing tab is dropped so the three cells fill the selection set at the top
				' of the loop.
				Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else 
				RecNos(Cnt - 1) = 0
				For I = 0 To Grd.Cols - 2 ' Add extra VbTab
					LinStr = LinStr & vbTab
				Next I
				Grd.Clip = LinStr
			End If
		Loop 
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 2
		Grd.Refresh()
	End Sub
	
	''' <summary>
	''' Steps back up to 14 records from the top row; if the top row is record 20 the page restarts
	''' at record 6, and hitting BOF restarts it at the first record.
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
		' A 0 in the last slot means the page is already partial, so there is nothing after it; if
		' the last shown record is also the last one, the page stays as it is.
		If RecNos(13) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(13)
		AdoRslt.MoveNext()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	''' <summary>
	''' Scrolls one record only when a record exists past the last row, refilling from the second
	''' row shown.
	''' </summary>
	Private Sub NextRec()
		If RecNos(13) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(13)
		AdoRslt.MoveNext()
		If AdoRslt.EOF Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		AdoRslt.MoveNext()
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	''' <summary>
	''' Refills from one record before the top row; when the top row is the first record,
	''' MovePrevious reaches BOF and the same page is redrawn.
	''' </summary>
	Private Sub PrevRec()
		If AdoRslt.BOF = False And RecNos(0) <> 0 Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MovePrevious()
			If AdoRslt.BOF Then AdoRslt.MoveFirst()
			GetNext()
		End If
	End Sub
	
	Private Sub PrevPage()
		If AdoRslt.BOF = True Then Exit Sub
		GetPrev()
	End Sub
	
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' The action depends on the button's position within its ToolStrip, not on which handler
		' entry raised it: 0 selects, 1 to 5 match the popup actions, 6 to 9 page and step, 10
		' exits.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0
				Epilogh()
			Case 1
				Eisagogh()
			Case 2
				Metabolh()
			Case 3
				Delete()
			Case 4
                PrtData()
			Case 5
                Antigrafh()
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
                Grd.ColSel = 2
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
                Grd.ColSel = 2
            Case 9
                NextPage()
            Case 10
                Gcode(8) = ""
                Exodos()
        End Select
	End Sub
	
	''' <summary>
	''' Same handover as Metabolh, but Ergasia(8) is set to 4.
	''' </summary>
	Private Sub Antigrafh()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			Ergasia(8) = 4
            Gcode(8) = AdoRslt.Fields(0).Value & AdoRslt.Fields(2).Value
			SymbRst.MdiParent = Main
			SymbRst.Show()
		End If
	End Sub
End Class
