' Lets the user browse one table inside Codes (chosen by CodeSelected) fourteen rows at a time and
' jump to a row by typed prefix. The user can then return a chosen code, open the detail form to
' insert, or open it to change, delete or copy the selected record. A read-only static ADO
' recordset holds every row whose Ccode starts with the two-digit table number. RecNos keeps the
' bookmarks of the rows shown, so the row actions map a grid row to its record through
' RecNos(Grd.Row - 1) and treat 0 as an empty row. GetNext fills the page from wherever the cursor
' sits and leaves it just past the last row shown, so the paging methods only move the cursor and
' call it. The detail form learns what to do from the shared Ergasia(1) and Gcode(1), and
' Activated reopens the recordset on each activation unless Reload was cleared.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class LbCodesSrch
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Text of one grid row built by GetNext, tab-separated for Grd.Clip.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Loop counter shared by Load, FixGrd and GetNext; SrchTxt_KeyUp declares its own I.
	''' </summary>
	Dim I As Short
	''' <summary>
	''' Read-only static recordset of Ccode and Cline for the chosen table; Activated and
	''' IdxCod_SelectedIndexChanged close and reopen it.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Sort order from IdxCod: 0 sorts by the first five characters of Cline (by Ccode for tables 6
	''' and 7), any other value by Ccode.
	''' </summary>
	Dim Index As Short
	''' <summary>
	''' Bookmarks of the records in grid rows 1 to 14, slot = row - 1; 0 marks an empty row, and
	''' RecNos(0) anchors scrolling back.
	''' </summary>
	Dim RecNos(13) As Object
	Dim Cnt As Byte
	''' <summary>
	''' Window slot filled by FindNextWind; 255 means none, so the form is centred and no slot is
	''' cleared on closing.
	''' </summary>
	Dim Pos As Byte
	''' <summary>
	''' When False, the next activation keeps the current recordset and page; PrtData clears it and
	''' Activated sets it back.
	''' </summary>
	Dim Reload As Boolean
	
	
    ''' <summary>
    ''' Opens the detail form for a new record with Ergasia(1) = 1 and an empty Gcode(1); table 4
    ''' uses LbCodesDt04, as in every row action.
    ''' </summary>
    Private Sub Eisagogh()
        Lbprog.Ergasia(1) = 1
        Lbprog.Gcode(1) = ""
        If CodeSelected <> 4 Then
            LbCodesDt.MdiParent = Main : LbCodesDt.Show()
        Else
            LbCodesDt04.MdiParent = Main : LbCodesDt04.Show()
        End If
    End Sub

    Private Sub LbCodesSrch_KeyDown( _
        ByVal eventSender As System.Object, _
        ByVal eventArgs As System.Windows.Forms.KeyEventArgs) _
        Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Shift holds the modifier bits of KeyData shifted down (1 Shift, 2 Ctrl, 4 Alt), so the
        ' keys below act only without modifiers and Ctrl+P (Shift = 2) prints.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    If Mload(1) Then
                        Call Metabolh()
                    Else
                        Call Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ' Escape leaves with an empty Gcode(1), so no selection is returned.
                    Gcode(1) = ""
                    Call Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Moving above row 1 keeps row 1 selected and scrolls the page back one record
                    ' through PrevRec.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1 : Grd.RowSel = Grd.Row : Call PrevRec()
                    End If
                    Grd.Col = 0 : Grd.ColSel = 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                    Else
                        ' GetNext inside NextRec selects row 1, so the selection is put back on
                        ' row 14 afterwards.
                        Call NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0 : Grd.ColSel = 1
                Case System.Windows.Forms.Keys.PageUp
                    eventArgs.Handled = True
                    Call PrevPage()
                Case System.Windows.Forms.Keys.PageDown
                    eventArgs.Handled = True
                    Call NextPage()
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
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            Call PrtData()
        End If
    End Sub

	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		Dim Ctrl As System.Windows.Forms.Control = sender
		' Every control found in Load reaches here on Click; anything other than a button or a
		' control whose name starts with Find activates this form.
		If Not VB.Left(sender.Name, 4) = "Find" Then
			If Not TypeOf Ctrl Is System.Windows.Forms.Button Then
                Call Me.Activate()
			End If
		End If
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Call Me.Activate()
	End Sub

    Private Sub LbCodesSrch_Load( _
        ByVal eventSender As System.Object, _
        ByVal eventArgs As System.EventArgs) _
        Handles MyBase.Load
        Dim CtrlColl As New Collections.Generic.List(Of System.Windows.Forms.Control)
        ' Walks the controls in tab order with GetNextControl, starting from the form itself, so
        ' ForAll_Click can be attached to each.
        Dim Ctrl As System.Windows.Forms.Control = Me.GetNextControl(Me, True)
        Dim NextCtrl As System.Windows.Forms.Control
        Dim Fctrl As System.Windows.Forms.Control

        CtrlColl.Add(Ctrl)
        Do While Ctrl IsNot Nothing
            NextCtrl = Me.GetNextControl(Ctrl, True)
            If NextCtrl IsNot Nothing Then CtrlColl.Add(NextCtrl)
            Ctrl = NextCtrl
        Loop
        For Each Fctrl In CtrlColl
            AddHandler Fctrl.Click, AddressOf ForAll_Click
        Next

        ' Pos 255 centres the form in the main client area; any other slot places it at that
        ' slot's saved twip position.
        Call FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If

        Me.Text = Me.Text & " (" & Codes(CodeSelected).Ctitle & ")"

        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Makes the first activation open the recordset and build the grid.
        Reload = True

        Ergasia(1) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Index = 0
        If CodeSelected = 6 Or CodeSelected = 7 Then
            ' Tables 6 and 7 cannot change sort order; the height shrinks by 380 / 15, about 25
            ' pixels, rounded by CInt after the subtraction.
            Me.Height = CInt(Me.Height - 380 / 15)
        End If
    End Sub

    Private Sub LbCodesSrch_FormClosing( _
        ByVal eventSender As System.Object, _
        ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) _
        Handles Me.FormClosing
        ' CodeSelected is kept before the reset to -1 because the choice of detail form still
        ' depends on it; that form is closed only if an action opened it (Ergasia(1) not 0).
        Dim OldCode As Integer = CodeSelected
        CodeSelected = -1
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0 : WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        If Ergasia(1) Then
            If OldCode <> 4 Then
                LbCodesDt.Close()
            Else
                LbCodesDt04.Close()
            End If
        End If
        Mload(1) = False
        AdoRslt = Nothing
    End Sub

    Private Sub LbCodesSrch_Activated( _
        ByVal eventSender As System.Object, _
        ByVal eventArgs As System.EventArgs) _
        Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            ' A non-zero Index or tables 6 and 7 sort by the full code. The table prefix is two
            ' digits: 3 gives '03', 12 gives '12'.
            If CodeSelected <> 6 And CodeSelected <> 7 And Index = 0 Then
                AdoRslt.Open("Select Ccode,Cline From Codes Where Left(Ccode,2)='" & IIf(CodeSelected <= 9, "0" & CStr(CodeSelected), CStr(CodeSelected)) & "' Order By Left(Cline,5)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select Ccode,Cline From Codes Where Left(Ccode,2)='" & IIf(CodeSelected <= 9, "0" & CStr(CodeSelected), CStr(CodeSelected)) & "' Order By Ccode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            ' After a change or delete, the rebuilt page starts at the record that was on the
            ' selected row.
            If Ergasia(1) = 2 Or Ergasia(1) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Call FixGrd()
        End If
        Reload = True
        ' IdxCod_SelectedIndexChanged does not reload here because Index already matches.
        IdxCod.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub

L0:
        ' Every error resumes at the next statement; for error -2147217906 only, the cursor first
        ' moves to the last record when there is one.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next
    End Sub

    ''' <summary>
    ''' Prints the whole table, not just the page: code, two spaces, the description padded to 70
    ''' characters, then "1    "; a 12-character description gets 58 spaces.
    ''' </summary>
    Private Sub PrtData()
        Dim PrtFrm As Lbprint

        PrtFrm = New Lbprint
        ' Keeps the current page when this form is activated again after the print form.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            PrtFrm.MdiParent = Main : PrtFrm.Show()
            PrtFrm.InitTitles("LbCodesDt", "Πίνακας")
            ' The walk ends at EOF; on a short last page RecNos(13) is 0 and the cursor stays at
            ' EOF, which is also where GetNext left it.
            AdoRslt.MoveFirst()
            Do
                PrtFrm.PutLine(AdoRslt.Fields(0).Value & "  " & AdoRslt.Fields(1).Value & New String(" ", 70 - Len(AdoRslt.Fields(1).Value)) & "1    ", CStr(AdoRslt.Fields(0).Value))
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Puts the cursor back just past the last row shown, where GetNext left it.
            If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
            PrtFrm.FixTitles("Ευρετήριο Πινάκων (" & Codes(CodeSelected).Ctitle & ")")
            PrtFrm.FixTitles("Κωδικός|" & Codes(CodeSelected).Ltitle & New String(" ", 70 - Len(Codes(CodeSelected).Ltitle)) & "|", 1, True)
            Call PrtFrm.Initprint(78, 2)
            PrtFrm.PictPages()
        Else
            Call ErrMess(18)
        End If

    End Sub

    Private Sub Metabolh()
        ' Row 0 is the header and an empty row has bookmark 0, so only a data row proceeds; its
        ' full code goes to the detail form with Ergasia(1) = 2.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(1) = 2
            Gcode(1) = AdoRslt.Fields(0).Value
            If CodeSelected <> 4 Then
                LbCodesDt.MdiParent = Main : LbCodesDt.Show()
            Else
                LbCodesDt04.MdiParent = Main : LbCodesDt04.Show()
            End If
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The message box defaults to No; on Yes the record goes to the detail form with
            ' Ergasia(1) = 3, and nothing is removed here.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Πινάκων") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(1) = 3
                Gcode(1) = AdoRslt.Fields(0).Value
                If CodeSelected <> 4 Then
                    LbCodesDt.MdiParent = Main : LbCodesDt.Show()
                Else
                    LbCodesDt04.MdiParent = Main : LbCodesDt04.Show()
                End If
            End If
        End If
    End Sub

    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Keeps the last four characters, dropping the two-digit prefix of a six-character
            ' code: 031234 returns 1234.
            Gcode(1) = VB.Right(AdoRslt.Fields(0).Value, 4)
            Call Exodos()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        ' Double-click follows the same Mload(1) rule as Enter.
        If Mload(1) Then
            Call Metabolh()
        Else
            Call Epilogh()
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Keeps keyboard focus in the search box, so typing always searches while the form's keys
        ' and the toolbar move the grid.
        SrchTxt.Focus()
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid as header row 0 plus 14 data rows, then shows the first page from the
    ''' current cursor, or marks every row empty when the recordset has no rows.
    ''' </summary>
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        Grd.Rows = 15
        ' Fifteen rows of row height plus a grid line, scaled by font size against 10 points:
        ' 240-twip rows, a 1-pixel line at 15 twips per pixel and 10 points give 15 * 255 = 3825
        ' twips.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0

        Grd.Row = 0
        Grd.Width = 0 : Grd.Height = Grd.Height
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.set_ColWidth(0, 1036)
            Else
                Grd.Text = Codes(CodeSelected).Ltitle
                Grd.set_ColWidth(1, 10360)
            End If
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            ' Width starts at 0 and each column adds its twip width and one grid line.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next

        ' The form only widens to fit the grid; it never shrinks.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            Call GetNext()
        Else
            For I = 0 To 13
                RecNos(I) = 0
            Next
        End If
        SrchTxt.Focus()
    End Sub

    Private Sub NextPage()
        ' GetNext resumes just past the last row shown, so this shows the next 14 records; at EOF
        ' the last page stays.
        If Not AdoRslt.EOF Then Call GetNext()
    End Sub

    ''' <summary>
    ''' Rows past EOF get a single tab, which blanks both cells, and bookmark 0; the cursor ends
    ''' just past the last row shown.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do While Cnt <> 14
            Cnt = Cnt + 1
            Grd.Row = Cnt : Grd.Col = 0
            Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then
                        LinStr = LinStr + AdoRslt.Fields(I).Value
                    End If
                    LinStr = LinStr + vbTab
                Next
                ' Drops the trailing tab so the text spans exactly the two columns.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next
                Grd.Clip = LinStr
            End If
        Loop
        Grd.Row = 1 : Grd.Col = 0
        Grd.RowSel = 1 : Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        ' Steps back up to 14 records from the first shown: from record 30 the page starts at 16;
        ' from record 5 the fifth step hits BOF and MoveFirst starts at record 1.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End Sub

    Private Sub NextRec()
        ' EOF means the page already reaches the end; otherwise the page restarts one record after
        ' its first row.
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then Call GetNext()
    End Sub

    Private Sub PrevRec()
        ' On the first record MovePrevious hits BOF, and MoveFirst refills the same page.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub

    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Copy passes the full code with Ergasia(1) = 4.
            Ergasia(1) = 4
            Gcode(1) = AdoRslt.Fields(0).Value
            If CodeSelected <> 4 Then
                LbCodesDt.MdiParent = Main : LbCodesDt.Show()
            Else
                LbCodesDt04.MdiParent = Main : LbCodesDt04.Show()
            End If
        End If
    End Sub

    Private Sub IdxCod_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxCod.SelectedIndexChanged
        ' Tables 6 and 7 always sort by code, so the combo is ignored for them.
        If CodeSelected = 6 Or CodeSelected = 7 Then Exit Sub

        If Index <> IdxCod.SelectedIndex Then
            Index = IdxCod.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                Lbl(0).Text = "Περιγραφή:"
                ' Input is limited to the table's description length, or six for codes.
                SrchTxt.MaxLength = Codes(CodeSelected).FldLen(0)
                AdoRslt.Open("Select Ccode,Cline From Codes Where Left(Ccode,2)='" & IIf(CodeSelected <= 9, "0" & CStr(CodeSelected), CStr(CodeSelected)) & "' Order By Left(Cline,5)", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 6
                AdoRslt.Open("Select Ccode,Cline From Codes Where Left(Ccode,2)='" & IIf(CodeSelected <= 9, "0" & CStr(CodeSelected), CStr(CodeSelected)) & "' Order By Ccode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            Call FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

    Private Sub SrchTxt_KeyUp( _
        ByVal eventSender As System.Object, _
        ByVal eventArgs As System.Windows.Forms.KeyEventArgs) _
        Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Modifier keys and Esc, Up, Down, PageUp and PageDown are left to
        ' the form's KeyDown, so moving through the grid does not rerun the search.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        Dim I As Short
        ' Index 0 sorts by description, so field 1 is searched, except for tables 6 and 7, which
        ' sort by code. Index 1 searches field 0, the code.
        Select Case Index
            Case 0 : I = IIf(CodeSelected = 6 Or CodeSelected = 7, 0, 1)
            Case 1 : I = 0
        End Select

        ' Scans from the first record to the first whose field, upper-cased and cut to the typed
        ' length, sorts at or after the text: "ab" passes "AA..." and stops at "AC...". With no
        ' match the cursor ends at EOF and the page comes out empty.
        AdoRslt.MoveFirst()
        Do
            Select Case I
                Case 0
                    If VB.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                Case 1
                    If VB.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            End Select
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF

        Call GetNext()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
        ' The action follows the button's position on its tool strip, so reordering buttons
        ' changes what they do; 10 leaves with an empty Gcode(1).
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0        ' Choise
                Call Epilogh()
            Case 1        ' Insert
                Call Eisagogh()
            Case 2        ' Change
                Call Metabolh()
            Case 3        ' Delete
                Call Delete()
            Case 4        ' Print
                Call PrtData()
            Case 5        ' Copy
                Call Antigrafh()
            Case 6        ' PrevPage
                Call PrevPage()
            Case 7        ' PrevRecord
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row : Call PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case 8        ' NextRecord
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                Else
                    Call NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case 9        ' NextPage
                Call NextPage()
            Case 10
                Gcode(1) = ""
                Call Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button

        If Button = VB6.MouseButtonConstants.RightButton Then
            ' LbPopUp lists the pipe-separated entries and sets PopSelected to the 1-based entry
            ' chosen; other values do nothing.
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Eisagogh()
                Case 2
                    Call Metabolh()
                Case 3
                    Call Delete()
                Case 4
                    Call PrtData()
                Case 5
                    Call Antigrafh()
                Case 6
                    Gcode(1) = ""
                    Call Exodos()
            End Select
        End If
    End Sub
End Class
