' Lists the Epi table as a paged lookup: a static, read-only ADO recordset sorted by code or by
' description feeds a 14-row flex grid one page at a time, and RecNos keeps the bookmark of each
' shown record so a selected grid row can be mapped back to its record. Typing in SrchTxt jumps to
' the first record at or after the typed prefix and repaints the page from there. Keys, toolbar
' buttons, the right-click menu and double-click all lead to the same handlers. These either
' return the chosen code in Gcode(3) and close, or set Ergasia(3) to a mode number and show EpiDt.
' Load saves Ergasia(3) in ErgEpi and zeroes it, each activation reopens the recordset unless
' Reload was cleared, and FormClosing puts ErgEpi back.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class EpiSrch
    ''' <summary>
    ''' Scratch text for one grid row, built by GetNext as tab-separated cell values.
    ''' </summary>
    Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' Shared cursor for all paging helpers; after GetNext it sits just past the last record shown,
    ''' which NextPage relies on.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' One slot per grid data row: slot n holds the bookmark of the record in grid row n+1, and 0
    ''' marks a row left blank past the end of the data.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Index 0 sorts and searches by Epcode, 1 by Epper; Pos is the window slot used for placement,
    ''' 255 meaning no slot.
    ''' </summary>
    Dim Index, Cnt, Pos As Byte
    ''' <summary>
    ''' When False, the next activation keeps the open recordset and the current page instead of
    ''' reopening; PrtData clears it before showing its print window.
    ''' </summary>
    Dim Reload As Boolean
    ''' <summary>
    ''' Mode 1 with an empty code, then shows EpiDt.
    ''' </summary>
    Private Sub Eisagogh()
        Ergasia(3) = 1
        Gcode(3) = ""
        EpiDt.MdiParent = Main
        EpiDt.Show()
    End Sub
    ''' <summary>
    ''' Clicks on child controls activate this form, except on buttons and on controls whose name
    ''' starts with "Find".
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim All As Control
        All = CType(sender, Control)
        If Strings.Left(CStr(sender.Name), 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

	Private Sub EpiSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim Cont As Control
		Dim List As New List(Of Control)
        Dim Ctrl As Control

        'Add all controls from Control hierarchy to list
        Cont = Me.GetNextControl(Me, True)
        List.Add(Cont)
        While Not Cont Is Nothing
            Cont = Me.GetNextControl(Cont, True)
            If Not Cont Is Nothing Then List.Add(Cont)
        End While

        'Attach Click event handler to each control
        For Each Ctrl In List
            AddHandler Ctrl.Click, AddressOf ForAll_Click 
        Next Ctrl

        ' With no slot (255) the form is centred in the main client area; otherwise it takes the
        ' stored position, kept in twips and converted to pixels.
        FindNextWind(True, Pos)
        If Pos = 255 Then
            Left = CInt((MainClWid - Width) / 2)
            Top = CInt((MainClHei - Height) / 2)
        Else
            Left = CInt(VB6.TwipsToPixelsX(WinPos(0, Pos).Left))
            Top = CInt(VB6.TwipsToPixelsY(WinPos(0, Pos).Top))
        End If
		FixColors(Me)
		LoadImages(Me, ImgLst, Tools)
		' Hides toolbar items 1 to 5, which Tools_ButtonClick maps to insert, change, delete,
		' print and copy, so only selection, paging and exit remain.
		If EpiLoaded Then 
			Tools.Items.Item(1).Visible = False
			Tools.Items.Item(2).Visible = False
			Tools.Items.Item(3).Visible = False
			Tools.Items.Item(4).Visible = False
			Tools.Items.Item(5).Visible = False
		End If
		SrchTxt.AutoSize = False
		SrchTxt.Height = 18
		' Reload is True so the first activation opens the recordset; the incoming Ergasia(3) is
		' kept in ErgEpi and given back on closing.
		Reload = True
		ErgEpi = Ergasia(3)
		Ergasia(3) = 0
		For I = 0 To 13
			RecNos(I) = 0
		Next I
		' Starts in description order; Activated later sets IdxComp to this same index, so
		' SelectedIndexChanged does not reopen the recordset.
		Index = 1
	End Sub

	Private Sub EpiSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' Clears the stored position so the slot is free for another window.
		If Pos <> 255 Then 
			WinPos(0, Pos).Top = 0
			WinPos(0, Pos).Left = 0
		End If
		AdoRslt.Close()
		If Ergasia(3) <> 0 And Not EpiLoaded Then EpiDt.Close()
		' Puts back the value saved at load and clears Mload(3) and EpiLoaded, unless the form was
		' opened as a lookup, in which case Mload(3) is left alone.
		Ergasia(3) = ErgEpi
		If Not EpiLoaded Then Mload(3) = False
		EpiLoaded = False
        AdoRslt = Nothing
    End Sub

    Private Sub EpiSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' A minimized form skips the reload and focus change.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        On Error GoTo L0
        ' Reopening on each activation lets changes made in EpiDt appear in the list.
        If Reload Then
            ' On the first activation the recordset is not open yet, so Close fails and is skipped.
            On Error Resume Next
            AdoRslt.Close()
            On Error GoTo L0
            If Index = 0 Then
                AdoRslt.Open("Select * From Epi Order By Epcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Epi Order By Epper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            ' After a change (2) or delete (3), the cursor is placed on the record under the
            ' selected row, so FixGrd, which fills from the cursor, starts the page with that
            ' record.
            If Ergasia(3) = 2 Or Ergasia(3) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
            IdxComp.SelectedIndex = Index
        End If
        ' Re-arms reloading, which undoes the False that PrtData sets.
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' For this error the cursor is moved to the last record when there are any records, and
        ' execution then continues with the next statement. Any other error is shown.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        Else
            MsgBox(Err.Description, MsgBoxStyle.Critical)
            Exit Sub
        End If
        Resume Next
    End Sub

	Private Sub EpiSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing by 65536 leaves the modifier bits: Shift gives 1, Ctrl 2, Alt 4. Ctrl+P has
		' KeyData 0x20050, and 0x20050 \ 65536 = 2.
		Dim Shift As Short = eventArgs.KeyData \ 65536
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					' Enter selects when the form is a lookup or when Mload(3) is False; otherwise
					' it opens the highlighted record for change.
					If EpiLoaded Then
						Epilogh()
					Else
						If Mload(3) Then
							Metabolh()
						Else
							Epilogh()
						End If
					End If
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Gcode(3) = ""
					Exodos()
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					' Up moves within the page; at row 1 it scrolls back by one record through
					' PrevRec. Col 0 to ColSel 2 highlights the whole row.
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
					' Row 14 is the last data row; going down past it scrolls forward by one
					' record.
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
                Case System.Windows.Forms.Keys.F2 'F2
                    eventArgs.Handled = True
                    If Not EpiLoaded Then Delete()
				Case System.Windows.Forms.Keys.F4
					eventArgs.Handled = True
					If Not EpiLoaded Then Metabolh()
				Case System.Windows.Forms.Keys.F5
					eventArgs.Handled = True
					If Not EpiLoaded Then Antigrafh()
				Case System.Windows.Forms.Keys.F6
					eventArgs.Handled = True
					If Not EpiLoaded Then Eisagogh()
				Case System.Windows.Forms.Keys.F7
					eventArgs.Handled = True
					If Not EpiLoaded Then PrtData()
			End Select
		End If
		' Ctrl+P prints even in lookup mode, where F7 is blocked.
		If Shift = 2 And KeyCode = Asc("P") Then PrtData()
	End Sub

	Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
		Dim Button As Short = eventArgs.button
		
		' Right button only; PopSelected is the 1-based position of the chosen item in PopStr.
		If Button = 2 Then
			PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
			LbPopUp.ShowDialog()
			Select Case PopSelected
				Case 1
					If Not EpiLoaded Then Eisagogh()
				Case 2
					If Not EpiLoaded Then Metabolh()
				Case 3
					If Not EpiLoaded Then Delete()
				Case 4
					PrtData()
				Case 5
					If Not EpiLoaded Then Antigrafh()
				Case 6
					Gcode(3) = ""
					Exodos()
			End Select
		End If
	End Sub
	
	Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        
        ' Only a real change reopens, so setting the combo to the current index does nothing.
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Epi Order By Epcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                ' The search box length follows the key: 4 characters for codes, 10 for
                ' descriptions.
                SrchTxt.MaxLength = 4
            Else
                AdoRslt.Open("Select * From Epi Order By Epper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

    Private Sub PrtData()
        Dim Lp As New Lbprint
        Dim AdoRslt2 As New ADODB.Recordset
        Dim LinStr, TmpStr As String
        Dim SavBm As Object = Nothing
        ' Keeps the current page when the form is activated again after the print window.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Lp.MdiParent = Main
            Lp.Show()
            Lp.InitTitles("EpiDt", "Επίδομα")
            ' A bookmark exists only while the cursor is on a record; SavBm stays Nothing
            ' otherwise.
            If Not AdoRslt.EOF And Not AdoRslt.BOF Then SavBm = AdoRslt.Bookmark
            AdoRslt.MoveFirst()
            Do
                ' Fixed-width columns: code padded to 8, description to 21 and field 2 to 22. Each
                ' line ends with a five-character tag whose digit matches the FixTitles row that
                ' heads that layout.
                Lp.PutLine(AdoRslt.Fields(0).Value & New String(" "c, 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 21 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 22 - Len(AdoRslt.Fields(2).Value)) & "1    ", AdoRslt.Fields(0).Value)
                ' Flag fields 3 to 7 print as "Οχι" when 0 and "Ναι" for any other value.
                Lp.PutLine(New String(" "c, 8) & IIf(AdoRslt.Fields(3).Value = 0, "Οχι", "Ναι") & New String(" "c, 14) & IIf(AdoRslt.Fields(4).Value = 0, "Οχι", "Ναι") & New String(" "c, 3) & IIf(AdoRslt.Fields(5).Value = 0, "Οχι", "Ναι") & New String(" "c, 15) & IIf(AdoRslt.Fields(6).Value = 0, "Οχι", "Ναι") & New String(" "c, 11) & IIf(AdoRslt.Fields(7).Value = 0, "Οχι", "Ναι") & New String(" "c, 16) & "2    ", AdoRslt.Fields(0).Value)
                LinStr = New String(" "c, 8)
                Select Case AdoRslt.Fields(8).Value
                    Case 0 : LinStr = LinStr & "Σταθερό      "
                    Case 1 : LinStr = LinStr & "Χρηματικό    "
                    Case 2 : LinStr = LinStr & "Υπολογιστικό "
                    Case 3 : LinStr = LinStr & "ΜΑΧ αποδοχές "
                    Case 4 : LinStr = LinStr & "Ωρομίσθιο    "
                End Select
                ' Field 11 holds hundredths: 123456 prints as "1,234.56". Text longer than 10
                ' characters becomes asterisks, and the value is right-aligned in 10.
                TmpStr = Format(AdoRslt.Fields(11).Value / 100, "###,##0.00")
                If Len(TmpStr) > 10 Then TmpStr = New String("*"c, 10)
                TmpStr = New String(" "c, 10 - Len(TmpStr)) & TmpStr
                LinStr = LinStr & TmpStr
                ' Field 12 is also in hundredths, in a 7-wide column: 1550 prints as "  15.50".
                TmpStr = Format(AdoRslt.Fields(12).Value / 100, "##0.00")
                If Len(TmpStr) > 7 Then TmpStr = New String("*"c, 7)
                TmpStr = New String(" "c, 7 - Len(TmpStr)) & TmpStr
                LinStr = LinStr & " " & TmpStr & " "
                ' Only type 2 has variable/allowance pairs; every other type pads the line and
                ' ends the record with the caret tag.
                If AdoRslt.Fields(8).Value <> 2 Then
                    LinStr = LinStr & New String(" "c, 42)
                    Lp.PutLine(LinStr & "3^   ", AdoRslt.Fields(0).Value)
                Else
                    ' Fields 9 and 10 pack five pairs: a 2-character variable id at I*2+1 and a
                    ' 4-character code at I*4+1. For I=2 these are characters 5–6 and 9–12.
                    For I = 0 To 4
                        ' After a line is printed LinStr is emptied, so the next pair starts with
                        ' 40 blanks, the width of the prefix 8+13+10+1+7+1, and lines up under the
                        ' first pair.
                        If Trim(LinStr) = "" Then LinStr = New String(" "c, 40)
                        LinStr = LinStr & GetVarLekt(Mid(AdoRslt.Fields(9).Value, I * 2 + 1, 2))
                        TmpStr = Trim(Mid(AdoRslt.Fields(10).Value, I * 4 + 1, 4))
                        If TmpStr <> "" Then
                            ' Looks up the description of the referenced code, with quotes doubled
                            ' for the SQL literal.
                            AdoRslt2.Open("Select Epper From Epi Where Epcode='" & Replace(TmpStr, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                            If AdoRslt2.RecordCount > 0 Then
                                LinStr = LinStr & AdoRslt2.Fields(0).Value & New String(" "c, 21 - Len(AdoRslt2.Fields(0).Value))
                            Else
                                LinStr = LinStr & New String(" "c, 21)
                            End If
                            AdoRslt2.Close()
                        Else
                            LinStr = LinStr & New String(" "c, 21)
                        End If
                        ' A pair with blank id and code yields only spaces on a continuation line
                        ' and is not printed.
                        If Trim(LinStr) <> "" Then
                            If I < 4 Then
                                ' Looks ahead at the next pair; when it is blank, this line gets
                                ' the caret tag instead.
                                If Trim(Mid(AdoRslt.Fields(9).Value, I * 2 + 3, 2) & Mid(AdoRslt.Fields(10).Value, I * 4 + 5, 4)) <> "" Then
                                    Lp.PutLine(LinStr & "3    ", AdoRslt.Fields(0).Value)
                                Else
                                    Lp.PutLine(LinStr & "3^   ", AdoRslt.Fields(0).Value)
                                End If
                            Else
                                Lp.PutLine(LinStr & "3^   ", AdoRslt.Fields(0).Value)
                            End If
                            LinStr = ""
                        End If
                    Next I
                End If
                AdoRslt.MoveNext()
                If AdoRslt.EOF Then Exit Do
            Loop
            ' Returns the cursor to where it was before printing.
            If Not SavBm Is Nothing Then AdoRslt.Bookmark = SavBm
            Lp.FixTitles("Ευρετήριο Επιδομάτων", 0, False)
            Lp.FixTitles("Κωδικός|Περιγραφή           |Νόμος απαλλαγής φόρου|", 1, True)
            Lp.FixTitles("       |Ασφ/κες Εισφορές|Φόρος|Τακτικές αποδοχές|Εφαπαξ αμοιβή|Υπολ/μος Υπερωριών|", 2, True)
            Lp.FixTitles("       |Τρόπος Υπολ.| Ωρες/Αξία|Ποσοστό|Μεταβλητή           |Επίδομα             |", 3, True)
            Lp.Initprint(82, 4, 0, 0, True, True, False, "", "Example Company", "")
            Lp.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        AdoRslt2 = Nothing
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp

        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ 65536

        ' Modifier keys, an empty list, empty text and the navigation keys handled in KeyDown do
        ' not trigger a search.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub

        ' Scans from the first record and stops at the first one whose upper-cased leading
        ' characters, as many as were typed, compare at or above the typed text. In the sorted
        ' order this is the first match or the next greater key: "ab" against "AA01", "AB02" stops
        ' at "AB02". With no such record the cursor ends at EOF and GetNext shows a blank page.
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

    Private Sub Metabolh()
        ' Row 0 is the header, and a RecNos value of 0 means the selected row is empty.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 2 (change) with the selected code.
            Ergasia(3) = 2
            Gcode(3) = AdoRslt.Fields(0).Value
            EpiDt.MdiParent = Main
            EpiDt.Show()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' Default button is No; only Yes sets mode 3 and opens EpiDt.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", CType(vbYesNo + vbCritical + vbDefaultButton2, MsgBoxStyle), "Διαγραφή Επιδόματος") = vbYes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(3) = 3
                Gcode(3) = AdoRslt.Fields(0).Value
                EpiDt.MdiParent = Main
                EpiDt.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen code through Gcode(3) before closing; Escape and Exit clear it first, so
    ''' the caller sees an empty code.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(3) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' The grid never keeps focus, so typing always reaches SrchTxt and the form's KeyDown.
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If EpiLoaded Then
            Epilogh()
        Else
            If Mload(3) Then
                Metabolh()
            Else
                Epilogh()
            End If
        End If
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 3
        ' One header row plus 14 data rows, matching RecNos.
        Grd.Rows = 15
        Grd.Height = CInt(VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10))
        Grd.Top = CInt(VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20))
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    ' Widths are in twips; the description column allows 148 twips per defined
                    ' character, so a 20-character field gets 2960.
                    Grd.ColWidth(I) = 1036
                Case 1
                    Grd.Text = "Περιγραφή"
                    Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
                Case 2
                    Grd.Text = "Τρόπος υπολογισμού"
                    Grd.ColWidth(I) = 2812
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' Width starts at 0 and grows by each column width plus a grid line, converted through
            ' twips.
            Grd.Width = CInt(VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY()))
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' The grid is filled only when the recordset holds at least one record.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current cursor, saving each record's bookmark and leaving the
    ''' cursor past the last record shown; rows past the end get blank cells and a RecNos of 0.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            ' Grd.Clip writes tab-separated text across the selected cells of the current row.
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If I <= 1 Then
                        If AdoRslt.Fields(I).Value <> "" Then
                            LinStr = LinStr + AdoRslt.Fields(I).Value
                        End If
                    Else
                        ' The third column is the calculation type in field 8, shown as text.
                        Select Case AdoRslt.Fields(8).Value
                            Case 0 : LinStr = LinStr & "Σταθερό"
                            Case 1 : LinStr = LinStr & "Χρηματικό"
                            Case 2 : LinStr = LinStr & "Υπολογιστικό"
                            Case 3 : LinStr = LinStr & "MAX αποδοχές"
                            Case 4 : LinStr = LinStr & "Ωρομίσθιο"
                        End Select
                    End If
                    LinStr = LinStr & vbTab
                Next I
                ' Drops the trailing tab so the three values fill exactly the three cells.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                ' Cols-2 tabs give three empty cells.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop
        ' Each refill resets the highlight to the first data row.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 2
        Grd.Refresh()
    End Sub

    ''' <summary>
    ''' Backs up to 14 records from the first shown record, or stops at BOF, and refills. If the
    ''' page starts at the 5th record, the fifth MovePrevious reaches BOF, MoveFirst runs and the
    ''' page starts at record 1.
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
        ' EOF after GetNext means the last page is already shown.
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    ''' <summary>
    ''' Restarts the page one record after the first shown one, scrolling by a single record, but
    ''' only if records remain beyond the page.
    ''' </summary>
    Private Sub NextRec()
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    ''' <summary>
    ''' Starts the page one record before the first shown one; at the start of the data it stays on
    ''' the first record.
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
        Dim ButtonCaption As System.Windows.Forms.ToolStripItem
        ButtonCaption = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' Acts on the button's position in its toolbar; items 7 and 8 repeat the Up and Down key
        ' handling.
        Select Case ButtonCaption.Owner.Items.IndexOf(ButtonCaption)
            Case 0 : Epilogh()
            Case 1 : Eisagogh()
            Case 2 : Metabolh()
            Case 3 : Delete()
            Case 4 : PrtData()
            Case 5 : Antigrafh()
            Case 6 : PrevPage()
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
            Case 9 : NextPage()
            Case 10
                Gcode(3) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(3) = 4
            Gcode(3) = AdoRslt.Fields(0).Value
            EpiDt.MdiParent = Main
            EpiDt.Show()
        End If
    End Sub

    ''' <summary>
    ''' Returns a label padded to 21 characters; a blank id, or one outside 1 to 8, gives 21 blanks
    ''' so the printed columns stay aligned.
    ''' </summary>
    Private Function GetVarLekt(ByVal VarId As String) As String
        GetVarLekt = New String(" "c, 21)
        If Trim(VarId) = "" Then Exit Function
        Select Case CByte(VarId)
            Case 1 : GetVarLekt = "Βασικός μισθός       "
            Case 2 : GetVarLekt = "Ασθένεια             "
            Case 3 : GetVarLekt = "Επιδότηση Ασθένειας  "
            Case 4 : GetVarLekt = "Προσαύξηση Δώρου     "
            Case 5 : GetVarLekt = "Πριμ                 "
            Case 6 : GetVarLekt = "Σύνολο Υπερωριών     "
            Case 7 : GetVarLekt = "Σύνολο Αποδοχών      "
            Case 8 : GetVarLekt = "Σύνολο Επιδ/των Σύμβ."
        End Select
    End Function

End Class
