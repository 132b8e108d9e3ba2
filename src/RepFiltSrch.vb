' A search-and-browse window over the RepFilt table that shows records fourteen at a time in a
' two-column flex grid. The RecNos array holds one recordset bookmark for each data row of the
' grid. Activated (re)opens the recordset, ordered by the column that Index selects, and FixGrd
' and GetNext fill the grid from the cursor's current position. Keys, toolbar buttons, the
' right-click popup and double-click all lead to the same actions. The paging helpers reposition
' the cursor and refill the grid, while edit, delete, copy and insert set Lbprog.Ergasia(21) and
' Gcode(21) before showing RepFiltDt; Epilogh returns the chosen code in Gcode(21) and closes the
' window.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Public Class RepFiltSrch
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Tab-joined text of one grid row, built by GetNext and assigned to Grd.Clip.
    ''' </summary>
    Dim LinStr As String
    ''' <summary>
    ''' Module-level loop counter shared by Load, FixGrd and GetNext, so no two of these loops may
    ''' be nested.
    ''' </summary>
    Dim I As Short
    ''' <summary>
    ''' Static, read-only recordset, so Bookmark and RecordCount are available; it is reopened on
    ''' reload and on index change, and closed in FormClosing.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks for grid rows 1 to 14, stored at indexes 0 to 13; a value of 0 marks a row with no
    ''' record.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Chooses the sort order (0 sorts by Fcode, anything else by Fper) and is also the field
    ''' position that the incremental search compares against.
    ''' </summary>
    Dim Index As Short
    ''' <summary>
    ''' Cnt counts grid rows while filling or stepping back; Pos is the window slot from
    ''' FindNextWind, where 255 means no slot.
    ''' </summary>
    Dim Cnt, Pos As Byte

	''' <summary>
	''' When False, the next Activated skips reopening and refilling, then sets the flag back to
	''' True.
	''' </summary>
	Dim Reload As Boolean
    ''' <summary>
    ''' Mode 1 with an empty code makes the detail form start a new record.
    ''' </summary>
    Private Sub Eisagogh()
        Lbprog.Ergasia(21) = 1
        Lbprog.Gcode(21) = ""
        RepFiltDt.MdiParent = Main
        RepFiltDt.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Activates this form only when the clicked control is not a button and its name does not
        ' start with "Find".
        If VB.Left(sender.Name, 4) <> "Find" And (Not TypeOf sender Is System.Windows.Forms.Button) Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

	
	Private Sub RepFiltSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim conts As New List(Of Control)

        ' Walks the tab order from the form itself, collecting every control until GetNextControl
        ' returns Nothing.
        Dim cont As Control = Me.GetNextControl(Me, True)
        conts.Add(cont)
        Do While Not cont Is Nothing
            cont = Me.GetNextControl(cont, True)
            If Not cont Is Nothing Then conts.Add(cont)
        Loop

        For Each cont In conts
            AddHandler cont.Click, AddressOf ForAll_Click
        Next

        Lbprog.FindNextWind(True, Pos)
        ' With no free slot the window is centred in the main client area; otherwise it takes the
        ' stored slot position, which is kept in twips.
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
        End If

        FixColors(Me)
        LoadImages(Me, Me.ImgLst, Me.Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

		' Ensures the first Activated opens the recordset and fills the grid.
		Reload = True
        Lbprog.Ergasia(21) = 0

        ' Clears every bookmark so that no grid row maps to a record before the first fill.
        For I = 0 To 13
            RecNos(I) = 0
        Next

        Index = 1

    End Sub


	Private Sub RepFiltSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears the stored position so the slot can be reused by another window.
        If Pos <> 255 Then
            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0
        End If
		AdoRslt.Close()
		' Closes the detail form only if a mode was still pending for it.
		If Lbprog.Ergasia(21) <> 0 Then RepFiltDt.Close()
        Lbprog.Mload(21) = False
        AdoRslt = Nothing
	End Sub


	Private Sub RepFiltSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		'UPGRADE_WARNING: Form event RepFiltSrch.Activate has a new behavior.
        On Error GoTo L0

		If Reload Then
			AdoRslt.Close()
            ' Index 0 orders by Fcode; any other value orders by Fper.
            If Index = 0 Then AdoRslt.Open("Select * From RepFilt Order By Fcode", _
                        MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly) _
            Else AdoRslt.Open("Select * From RepFilt Order By Fper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			SrchTxt.Text = ""
            ' After a change (2) or delete (3), the cursor moves to the row that was selected, so
            ' the refill starts the page there; for example, with grid row 5 selected, RecNos(4)
            ' is used.
            If Lbprog.Ergasia(21) = 2 Or Lbprog.Ergasia(21) = 3 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            FixGrd()
		End If
		Reload = True
		' IdxComp's handler acts only when the value differs from Index, so this assignment does
		' not reopen the recordset a second time.
		IdxComp.SelectedIndex = Index
		SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        ' On this error number the cursor moves to the last record, if there is one, and execution
        ' continues with the next statement.
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next
	End Sub

	Private Sub RepFiltSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' The modifier bits sit above bit 16, so Ctrl alone gives 2; for example, Ctrl+P has
		' KeyData &H20050, and &H20050 \ &H10000 is 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    ' When Mload(21) is set, Enter edits the row; otherwise it picks the row and
                    ' returns its code.
                    If Lbprog.Mload(21) Then Metabolh() Else Epilogh()
                Case System.Windows.Forms.Keys.Escape
                    Lbprog.Gcode(21) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Up
                    ' Moving above row 1 scrolls back by one record through PrevRec, which refills
                    ' the grid so that row 1 holds the new top record.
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
                    ' Moving below row 14 scrolls forward by one record; the row is set again
                    ' afterwards because GetNext leaves row 1 selected.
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
                    PrevPage()
                Case System.Windows.Forms.Keys.PageDown
                    NextPage()
                Case System.Windows.Forms.Keys.F2
                    Delete()
                Case System.Windows.Forms.Keys.F4
                    Metabolh()
                Case System.Windows.Forms.Keys.F5
                    Antigrafh()
                Case System.Windows.Forms.Keys.F6
                    Eisagogh()
                Case System.Windows.Forms.Keys.F7
                    PrtData()
            End Select
        End If
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
	End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Right button only; PopSelected is 1-based, in the order of the items in PopStr.
        If eventArgs.button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1 : Eisagogh()
                Case 2 : Metabolh()
                Case 3 : Delete()
                Case 4 : PrtData()
                Case 5 : Antigrafh()
                Case 6 : Lbprog.Gcode(21) = "" : Exodos()
            End Select
        End If

    End Sub


	Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged

		' Reopens with the new order and matches the label and search length: 5 characters for
		' code, 10 for description.
		If Index <> IdxComp.SelectedIndex Then
			Index = IdxComp.SelectedIndex
			AdoRslt.Close()
			If Index = 0 Then
                AdoRslt.Open("Select * From RepFilt Order By Fcode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
				Lbl(0).Text = "Κωδικός:"
				SrchTxt.MaxLength = 5
			Else
                AdoRslt.Open("Select * From RepFilt Order By Fper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
				Lbl(0).Text = "Περιγραφή:"
				SrchTxt.MaxLength = 10
			End If
			FixGrd()
			SrchTxt.Text = ""
			SrchTxt.Focus()
		End If
	End Sub
	
	
	Private Sub PrtData()
        Dim PrtReport As New PrtReport
        On Error GoTo L0
        Dim J As Byte
        Dim FormTxt As New Lbprint
        Dim PrtStr As String

        ' Stops the Activated that follows the print window from reopening the recordset and
        ' resetting the grid.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            FormTxt.MdiParent = Main
            FormTxt.Show()
            FormTxt.InitTitles("RepFiltDt", "Φίλτρο")
            AdoRslt.MoveFirst()
            Do
                ' Builds fixed-width columns: field 0 padded to 8, field 1 to 31, then a
                ' 12-character file word chosen by whether field 2 is 0, then field 3 padded to
                ' 64, so field 3 starts at column 51 (8+31+12).
                PrtStr = AdoRslt.Fields(0).Value & Space(8 - Len(AdoRslt.Fields(0).Value)) & _
                AdoRslt.Fields(1).Value & Space(31 - Len(AdoRslt.Fields(1).Value)) & _
                IIf(AdoRslt.Fields(2).Value = 0, "Μισθοδοσίας ", "Εργαζομένων ") & _
                AdoRslt.Fields(3).Value & Space(64 - Len(AdoRslt.Fields(3).Value))
                FormTxt.PutLine(PrtStr & "1    ", AdoRslt.Fields(0).Value)
                ' Fields 4 to 7 are printed on continuation lines indented 51 spaces, which places
                ' them under field 3; blank fields are skipped.
                For J = 1 To 4
                    If Trim(AdoRslt.Fields(J + 3).Value) <> "" Then
                        PrtStr = Space(51) & AdoRslt.Fields(J + 3).Value & _
                        Space(64 - Len(AdoRslt.Fields(J + 3).Value))
                        FormTxt.PutLine(PrtStr & "1    ", AdoRslt.Fields(0).Value)
                    End If
                Next J
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Restores the cursor to just past the last row shown, where GetNext had left it, so
            ' that paging forward still continues from the visible page; when row 14 was empty the
            ' cursor is already at EOF.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            FormTxt.FixTitles("Ευρετήριο Φίλτρων Report", 0, False)
            FormTxt.FixTitles("Κωδικός|Περιγραφή                     |Αρχείο     |Φίλτρο                                                         |", 1, True)
            FormTxt.Initprint(116, 2, 0, 0, True, True, False, "", "Demo Company", "")
            FormTxt.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        On Error GoTo 0
        Exit Sub
L0:
        ' Any error is shown and then skipped, so printing continues with the next statement.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
	End Sub
	
	Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
        ' Searches only when there are no modifier keys, at least one record and non-blank text;
        ' the navigation keys are excluded so they do not restart the search.
        If Shift <> 0 Or (AdoRslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Then Exit Sub
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Escape, System.Windows.Forms.Keys.Up, System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.PageUp, System.Windows.Forms.Keys.PageDown
                Exit Sub
        End Select
		' Linear scan for the first record whose field prefix, cut to the typed length, compares
		' greater than or equal to the text, which relies on the recordset being sorted by that
		' same field; for example, typing "AB" skips "AA1" and stops at "AC2". If nothing matches,
		' the cursor ends at EOF and the page is shown blank.
		AdoRslt.MoveFirst()
		Do 
			If VB.Left(CStr(AdoRslt.Fields(Index).Value), Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
			AdoRslt.MoveNext()
		Loop Until AdoRslt.EOF
        GetNext()
	End Sub
	
	Private Sub Metabolh()
        ' Row 0 is the header row, and a 0 bookmark means an empty row, so neither can be edited.
        If Me.Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(21) = 2
            Lbprog.Gcode(21) = AdoRslt.Fields(0).Value
            RepFiltDt.MdiParent = Main
            RepFiltDt.Show()
        End If
	End Sub

	Private Sub Delete()
        If Me.Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' No is the default button; the deletion itself is left to the detail form in mode 3.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", _
                        MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, _
                        "Διαγραφή Report") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(21) = 3
                Lbprog.Gcode(21) = AdoRslt.Fields(0).Value
                RepFiltDt.MdiParent = Main
                RepFiltDt.Show()
            End If
        End If
    End Sub

	Private Sub Epilogh()
        If Me.Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Hands the selected code back through Gcode(21) before closing.
            Lbprog.Gcode(21) = AdoRslt.Fields(0).Value
            Exodos()
        End If
	End Sub

	Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
		' Keeps keyboard focus in the search box whenever the grid is entered.
		SrchTxt.Focus()
	End Sub

	
	Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
		If Lbprog.Mload(21) Then Metabolh() Else Epilogh()
	End Sub
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub FixGrd()
        With Grd
            ' Fifteen rows gives one header row plus the fourteen data rows that RecNos covers;
            ' the width starts at 0 and grows with each column below.
            .Clear()
            .Redraw = True
            .Cols = 2
            .Rows = 15
            .Height = VB6.TwipsToPixelsY((15 * (.get_RowHeight(0) + .GridLineWidth * VB6.TwipsPerPixelY()) * .Font.SizeInPoints) / 10)
            .Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
            .Left = 0
            .Row = 0
            .Width = 0
        End With
        For I = 0 To Grd.Cols - 1
            With Grd
                .Col = I
                Select Case I
                    Case 0 : .Text = "Κωδικός" : .set_ColWidth(0, 1036)
                    ' The description width follows the field's defined size, at 148 twips per
                    ' character; a size of 30 gives 4440 twips.
                    Case 1 : .Text = "Περιγραφή" : .set_ColWidth(1, AdoRslt.Fields(1).DefinedSize * 148)
                End Select
                .set_ColAlignment(I, 0)
                .set_FixedAlignment(I, 0)
                .Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + _
                            .get_ColWidth(I) + .GridLineWidth * VB6.TwipsPerPixelY())
            End With
        Next I
		' Widens the form when the grid would not fit in its client area.
		If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20

		' BOF and EOF are both true only on an empty recordset, and in that case the grid is left
		' blank.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
	End Sub
	
	Private Sub GetNext()
		' Fills rows 1 to 14 starting at the current cursor, saving each record's bookmark; rows
		' past EOF get empty cells and a 0 bookmark. The cursor ends just after the last record
		' shown, which NextPage depends on.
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
                    If AdoRslt.Fields(I).Value <> "" Then
                        LinStr = LinStr + AdoRslt.Fields(I).Value
                    End If
                    LinStr = LinStr + vbTab
                Next I
                ' Drops the trailing tab so that Clip receives exactly one cell for each column.
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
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
		' Steps back up to 14 records from the top row; for example, if the top is record 20 the
		' page becomes records 6 to 19, and if the start is reached first, the page begins at
		' record 1.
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
		' The cursor already sits after the last visible row, so refilling from it shows the next
		' page.
		If Not AdoRslt.EOF Then GetNext()
	End Sub
	
	Private Sub NextRec()
		' The cursor is at EOF only when the last record is already visible, so the view never
		' scrolls past the end.
		If Not AdoRslt.EOF Then
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MoveNext()
			If Not AdoRslt.EOF Then GetNext()
		End If
	End Sub
	
	Private Sub PrevRec()
		' Shifts the view back by one record, clamping at the first record.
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
	
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
		Dim btnStrip As System.Windows.Forms.ToolStripItem = eventSender
        ' Dispatches on the button's position in its strip, from 0 to 10; positions 7 and 8 repeat
        ' the Up and Down key logic.
        Select Case btnStrip.Owner.Items.IndexOf(btnStrip)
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
            Case 9 : NextPage()
            Case 10 : Lbprog.Gcode(21) = "" : Exodos()
        End Select
	End Sub

    Private Sub Antigrafh()
        If Me.Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 opens the detail form to copy the selected record.
            Lbprog.Ergasia(21) = 4
            Lbprog.Gcode(21) = AdoRslt.Fields(0).Value
            RepFiltDt.MdiParent = Main
            RepFiltDt.Show()
        End If
    End Sub

End Class
