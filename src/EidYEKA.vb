' A lookup form that lists the EidYEKA table in a 14-row grid and lets the user pick a row, whose
' first field is placed in Gcode(39) before the form closes. The shared recordset AdoRslt is
' opened by the Activated handler or by a change of sort mode. FixGrd then builds the grid, and
' GetNext fills it from the recordset's current position, keeping one bookmark per visible row in
' RecNos. Row, page and search navigation all reposition the recordset, usually from RecNos(0),
' and then call GetNext. The Reload flag stops the recordset from being reopened when the form is
' reactivated after printing.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class EidYEKA
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Tab-separated text for one grid row, assigned to Grd.Clip so both cells are filled at once.
	''' </summary>
	Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' One read-only keyset recordset shared by every method. After GetNext its cursor sits just
    ''' past the last shown record, or at EOF.
    ''' </summary>
    Dim AdoRslt As Recordset = New Recordset
	''' <summary>
	''' Current sort or filter mode, matching IdxEid's index: 0 orders by EidCode, 1 by EidPer, 2
	''' keeps only EidPer values containing the search text.
	''' </summary>
	Dim ErgSrt As Byte
	''' <summary>
	''' Bookmarks of the 14 visible data rows, where grid row n uses index n-1. A 0 marks an empty
	''' row, and RecNos(0) = 0 means the grid shows nothing.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' When True, the next Activated reopens the recordset. PrtData clears it so returning from the
	''' print form keeps the current view.
	''' </summary>
	Dim Reload As Boolean
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' Clicks on non-button controls whose names don't start with Find bring this form to the
		' front.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Me.Activate()
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub EidYEKA_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Check All Controls Catch Click Event
		Dim AllControls As New List(Of Control)
		Dim ThisC As Control
		' Walks the whole tab order, including nested controls, so every control gets the
		' activating click handler.
		ThisC = Me.GetNextControl(Me, True)
		AllControls.Add(ThisC)
		Do While Not ThisC Is Nothing
			ThisC = Me.GetNextControl(ThisC, True)
			If ThisC IsNot Nothing Then
				AllControls.Add(ThisC)
			End If
		Loop
		For Each xCtrl As Control In AllControls
			AddHandler xCtrl.Click, AddressOf ForAll_Click
		Next
		
		' Centres the form in the main window's client area.
		Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
		Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
		SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Hides toolbar items 1, 2, 3 and 5, so Tools_ButtonClick only acts on the remaining
        ' indexes.
        Tools.Items.Item(1).Visible = False
        Tools.Items.Item(2).Visible = False
        Tools.Items.Item(3).Visible = False
        Tools.Items.Item(5).Visible = False
		' Makes the first Activated open the recordset.
		Reload = True
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        ErgSrt = 0
        ' ErgSrt is already 0, so this selection doesn't trigger a reopen in
        ' IdxEid_SelectedIndexChanged; the Activated that follows does the loading.
        IdxEid.SelectedIndex = 0
	End Sub

	Private Sub EidYEKA_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		AdoRslt.Close()
		AdoRslt = Nothing
	End Sub
	
	Private Sub EidYEKA_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' On first activation the recordset is not open yet, so Close is skipped; other errors are reported.
        On Error GoTo L0
		If Reload Then
			If AdoRslt.State = ObjectStateEnum.adStateOpen Then AdoRslt.Close()
            ' Reopens in the order IdxEid shows.
            Select Case ErgSrt
                Case 0
                    AdoRslt.Open("Select * From EidYEKA Order By EidCode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Case 1
                    AdoRslt.Open("Select * From EidYEKA Order By EidPer", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Case 2
                    Dim Cmd As New ADODB.Command
                    Cmd.ActiveConnection = MisCon
                    Cmd.CommandText = "Select * From EidYEKA Where EidPer Like ? Order By EidPer"
                    ' The trimmed search text is wrapped in % for a contains match and passed as a
                    ' parameter, not spliced into the SQL.
                    Cmd.Parameters.Append(Cmd.CreateParameter("EidPer", ADODB.DataTypeEnum.adVarWChar, ADODB.ParameterDirectionEnum.adParamInput, 255, "%" & Trim(SrchTxt.Text) & "%"))
                    AdoRslt.Open(Cmd, , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            End Select
            FixGrd()
        End If
		' Restores reloading for later activations, including one after a PrtData call that
		' cleared it.
		Reload = True
		SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        MsgBox(Err.Description)
        Exit Sub
    End Sub

    Private Sub EidYEKA_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by 0x10000 leaves the modifier bits (Shift 1, Ctrl 2, Alt 4), so Shift
        ' = 2 below means Ctrl alone, making Ctrl+P print.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return 'Εισαγωγή
                eventArgs.Handled = True
                Epilogh()
            Case System.Windows.Forms.Keys.Escape 'Εξοδος
                eventArgs.Handled = True
                ' An empty Gcode(39) tells the caller that nothing was chosen.
                Gcode(39) = ""
                Exodos()                                  'Προηγούμενη εγγραφή
            Case System.Windows.Forms.Keys.Up 'Δρομέας πάνω
                ' A focused combo box keeps the arrow keys for its own list.
                If Not TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                    eventArgs.Handled = True
                    ' Row 0 is the header, so the highlight moves within rows 1 to 14. Pressing Up
                    ' on row 1 scrolls the window back one record through PrevRec instead.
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
                End If                                  'Επόμενη εγγραφή
            Case System.Windows.Forms.Keys.Down 'Δρομέας κάτω
                If Not TypeOf Me.ActiveControl Is System.Windows.Forms.ComboBox Then
                    eventArgs.Handled = True
                    ' Pressing Down on row 14 scrolls forward one record and keeps the highlight
                    ' on the last row.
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
                End If
            Case System.Windows.Forms.Keys.PageUp 'Page Up
                eventArgs.Handled = True
                PrevPage()
            Case System.Windows.Forms.Keys.PageDown 'Page Down
                eventArgs.Handled = True
                NextPage()
                eventArgs.Handled = True
            Case System.Windows.Forms.Keys.F7 'Εκτύπωση
                PrtData()
        End Select
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub

    Private Sub PrtData()
        Dim PrtForm As New Lbprint
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            PrtForm.MdiParent = Main
            PrtForm.Show()
            PrtForm.InitTitles("", "")
            AdoRslt.MoveFirst()
            Do
                ' Builds fixed-width columns: the code is padded to 8 characters, and the
                ' description is cut and padded to 100. For example, code "12" gets 6 trailing
                ' spaces.
                PrtForm.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & _
                           Strings.Left(AdoRslt.Fields(1).Value, 100) & New String(" ", 100 - Len(Strings.Left(AdoRslt.Fields(1).Value, 100))) & "1    ", "")
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            PrtForm.FixTitles("Ευρετήριο Περιφερειών", 0, False)
            PrtForm.FixTitles("Κωδικός|Περιγραφή                                                                                           |", 1, True)
            PrtForm.Initprint(109, 2, 0, 0, True, True, False, "", "Sample Company", "")
            PrtForm.PictPages()
        Else
            ' With no records, a message is shown instead of the print form.
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        ' Empty rows carry a 0 bookmark, so picking them does nothing.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(39) = AdoRslt.Fields(0).Value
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
        ' Fifteen rows means one header row plus 14 data rows. The height comes from the header
        ' row's twip height plus a grid line, scaled by font size over 10, then converted to
        ' pixels.
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * (Grd.Font.SizeInPoints / 10))
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width starts at 0 and grows in the loop by each column's twip width plus a grid line.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.ColWidth(0) = 1036
            Else
                Grd.Text = "Περιγραφή"
                Grd.ColWidth(1) = 13320
            End If
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I)) + (Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        ' An empty recordset (BOF and EOF) leaves the grid blank with 0 bookmarks.
        GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current cursor forward, recording each bookmark. Rows past EOF
    ''' are blanked and get 0. For example, with 20 records and the cursor on record 15, rows 1 to 6
    ''' show records 15 to 20 and rows 7 to 14 are empty.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do
            If Cnt = 14 Then Exit Do
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr & Chr(9)
                Next I
                ' Drops the trailing tab left after the last field.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                ' With 2 columns this adds one tab, which clears both cells.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next I
                Grd.Clip = LinStr
            End If
        Loop
        ' Each refill puts the selection back on the first data row.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    ''' <summary>
    ''' Steps back up to 14 records from the first shown record and redraws. From record 20 it lands
    ''' on record 6 and shows records 6 to 19. From record 5 it reaches BOF after 5 steps, and
    ''' MoveFirst then shows records 1 to 14.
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
        ' After GetNext the cursor is at EOF only when the last record is already visible, so the
        ' window doesn't scroll past the end.
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        ' At the first record, MovePrevious hits BOF and MoveFirst redraws the same window.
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

    Private Sub Tools_ButtonClick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        ' Each button is identified by its index in the owning ToolStrip. Indexes 6 to 9 mirror
        ' Page Up, Up, Down and Page Down.
        Select Case CType(eventSender, System.Windows.Forms.ToolStripItem).Owner.Items.IndexOf(eventSender)
            Case 0 ' Επιλογή
                Epilogh()
            Case 4 ' Εκτύπωση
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
            Case 10 ' Εξοδος
                Gcode(39) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(eventSender As Object, eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        ' A right click (button 2) opens the pop-up menu. PopStr lists the pipe-separated items,
        ' and PopSelected returns the 1-based choice.
        If Button = 2 Then
            PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
            My.Forms.LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Epilogh()
                Case 2
                    PrtData()
                Case 3
                    Gcode(39) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' The grid never keeps focus, so typing always goes into the search box.
        SrchTxt.Focus()
    End Sub

    Private Sub IdxEid_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxEid.SelectedIndexChanged
        ' A new mode reopens the recordset in the new order, relabels the search caption, rebuilds
        ' the grid and clears the search text.
        If ErgSrt <> IdxEid.SelectedIndex Then
            ErgSrt = IdxEid.SelectedIndex
            AdoRslt.Close()
            Select Case ErgSrt
                Case 0
                    Lbl(0).Text = "Κωδικός:"
                    AdoRslt.Open("Select * From EidYEKA Order By EidCode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Case 1
                    Lbl(0).Text = "Περιγραφή:"
                    AdoRslt.Open("Select * From EidYEKA Order By EidPer", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Case 2
                    Lbl(0).Text = "Περιγραφή:"
                    ' Single quotes are doubled so the search text stays inside the SQL string
                    ' literal.
                    AdoRslt.Open("Select * From EidYEKA Where EidPer Like '%" & Replace(Trim(SrchTxt.Text), "'", "''") & "%' Order By EidPer", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            End Select
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Modifier keys, an empty box and navigation keys don't trigger a new search.
        If Shift <> 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        If IdxEid.SelectedIndex <= 1 Then
            If Not (AdoRslt.RecordCount > 0) Then Exit Sub
            AdoRslt.MoveFirst()
            Do
                ' Finds the first record whose prefix, as long as the typed text, compares at or
                ' above it, ignoring case. This relies on the recordset being sorted on that
                ' field. Typing "AB" over "AA1" and "AB2" stops on "AB2". If no record matches,
                ' the cursor ends at EOF and the grid shows blank.
                If Strings.Left(UCase(AdoRslt.Fields(IdxEid.SelectedIndex).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
        Else
            AdoRslt.Close()
            ' Mode 2 filters rather than positions, so the recordset is reopened with the new
            ' text.
            AdoRslt.Open("Select * From EidYEKA Where EidPer Like '%" & Replace(Trim(SrchTxt.Text), "'", "''") & "%' Order By EidPer", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        End If
        GetNext()
    End Sub
End Class
