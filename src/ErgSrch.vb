' Lists employee rows from Ergaz, joined to their company, in a 14-row flex grid that pages
' through one static ADO recordset, ErgRslt, and runs select, insert, change, delete, copy and
' print actions on the highlighted row. The query is rebuilt from the shared globals Scomp, Energ,
' SelOikodom and ErgSrt, either when the form is activated or when the sort order changes; FixGrd
' then sets up the grid and GetNext fills it, storing each row's bookmark in RecNos. Every row
' action first checks that RecNos holds a bookmark for the selected row and moves ErgRslt to that
' record. It then passes a 20-character company-plus-code key in Gcode(11), and the actions that
' open ErgDt also record their action number in Ergasia(11). PrtData clears Reload so that the
' next activation keeps the current recordset and grid instead of requerying.
Option Strict Off
Option Explicit On
Partial Public Class ErgSrch
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Tab-separated text for one grid row, built column by column in GetNext and written through
	''' Grd.Clip.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Loop counter shared by Load, FixGrd and GetNext; because it is a field, each of them
	''' overwrites it.
	''' </summary>
	Dim I As Short
	''' <summary>
	''' When True, Activated closes ErgRslt and runs the query again. PrtData sets it to False so
	''' that returning from a report window leaves the grid where it was, and Activated sets it back
	''' to True at the end of every activation.
	''' </summary>
	Dim Reload As Boolean
	''' <summary>
	''' One bookmark per grid data row: grid row n uses slot n - 1, so rows 1 to 14 use slots 0 to
	''' 13. A value of 0 marks a blank row, and every row action and paging routine checks for 0
	''' before using a slot.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' Row counter used by GetNext and GetPrev while they walk the recordset.
	''' </summary>
	Dim Cnt As Byte
	''' <summary>
	''' Index into WinPos set by FindNextWind. The value 255 is treated as no slot: the form is
	''' centred, and closing leaves WinPos untouched.
	''' </summary>
	Dim Pos As Byte
    ''' <summary>
    ''' Text of the last query built by the form, reused by Activated, IdxErg_SelectedIndexChanged
    ''' and PrtEyret.
    ''' </summary>
    Dim Sql As String

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a '...' SQL literal; for example
    ''' O'Brien becomes O''Brien. Appending "" turns Nothing into an empty string first.
    ''' </summary>
    Private Function SqlTxt(ByVal Value As Object) As String
        SqlTxt = Replace(Value & "", "'", "''")
    End Function
    ''' <summary>
    ''' Opens ErgDt for a new record, unless the serial-number limit below refuses it.
    ''' </summary>
    Private Sub Eisagogh()
        Dim Rs As New ADODB.Recordset
        Dim Mcd As Integer

        ' The limit applies only when the last five characters of Appl.SerialNo evaluate to 55000
        ' through 55999 and a company is selected in Scomp.
        If Val(Microsoft.VisualBasic.Right(Appl.SerialNo, 5)) >= 55000 And Val(Microsoft.VisualBasic.Right(Appl.SerialNo, 5)) <= 55999 And Scomp <> "" Then
            Mcd = 0
            Rs.Open("Select Count(*) From Ergaz Where Ccode='" & SqlTxt(Scomp) & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' A Null count leaves Mcd at 0, so the insert goes ahead.
            If Not IsDBNull(Rs.Fields(0).Value) Then Mcd = Rs.Fields(0).Value
            Rs.Close()
            ' The company may already hold at most 9 rows; with 9 the insert proceeds, and with 10
            ' or more message 140 is shown and nothing opens.
            If Mcd >= 10 Then
                ErrMess(140, "", "", 0)
                Exit Sub
            End If
        End If
        ' Ergasia(11) records which action opened ErgDt: 1 here, 2 in Metabolh, 3 in Delete, and 4
        ' or 5 in Antigrafh. Activated later reads 2 or 3 to restore the grid position. An empty
        ' Gcode(11) means no existing record is passed.
        Ergasia(11) = 1
        Gcode(11) = ""
        ErgDt.MdiParent = Main
        ErgDt.Show()
    End Sub
    ''' <summary>
    ''' Changes the caption to match the check state. A requery happens only when the state differs
    ''' from the global Energ.
    ''' </summary>
    Private Sub EnergErg_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EnergErg.CheckStateChanged
        SrchTxt.Focus()
        If EnergErg.CheckState = CheckState.Checked Then
            EnergErg.Text = "Ενεργοί"
        Else
            EnergErg.Text = "Ολοι"
        End If
        ' Activated sets EnergErg.CheckState from Energ, which raises this event again; the two
        ' values are then equal, so no second requery runs. ErgSrt is set to 4, which matches no
        ' list index, so the sort handler's "unchanged" early exit does not fire and it rebuilds
        ' the query with the new filter.
        If Energ <> EnergErg.CheckState Then
            Energ = EnergErg.CheckState
            ErgSrt = 4
            Call IdxErg_SelectedIndexChanged(IdxErg, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Attached to every control by ErgSrch_Load, so that clicking anywhere on the form activates
    ''' it. Controls whose names start with "Find" and plain Buttons are excluded.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Cnt As System.Windows.Forms.Control

        Cnt = sender
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Activate()
        End If
    End Sub
    ''' <summary>
    ''' Clicking the bare form surface activates it as well, matching ForAll_Click for the child
    ''' controls.
    ''' </summary>
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Collects the controls by walking the tab order with GetNextControl until it returns Nothing.
    ''' Each collected control then gets ForAll_Click as a Click handler.
    ''' </summary>
    Private Sub ErgSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Cnt As System.Windows.Forms.Control
        Dim CtrlColl As New List(Of Control)
        Dim c As Control

        c = GetNextControl(Me, True)
        CtrlColl.Add(c)
        Do While Not c Is Nothing
            c = GetNextControl(c, True)
            If Not c Is Nothing Then CtrlColl.Add(c)
        Loop
        For Each Cnt In CtrlColl
            AddHandler Cnt.Click, AddressOf ForAll_Click
        Next Cnt

        ' If Pos comes back as 255, the form is centred in the MainClWid × MainClHei client area;
        ' for example, a width of 1000 and a form width of 600 give Left = 200. Otherwise the
        ' saved twip position in WinPos(0, Pos) is converted to pixels.
        FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False 'This lines added due to different
        SrchTxt.Height = 20      'DPI bug with 96DPI (Automatic resize of 
        SrchTxt.BorderStyle = BorderStyle.FixedSingle  'windows moves the text box minor 1 pixel down)

        ' Reload = True makes the first Activated run the query. Ergasia(11) = 0 means no action
        ' is pending, so FormClosing will not close the detail forms and Activated will not
        ' restore a bookmark. Zeroing RecNos makes every row action ignore the grid until GetNext
        ' has filled it.
        Reload = True
        Ergasia(11) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next I
    End Sub
    ''' <summary>
    ''' Moving focus to the grid triggers Grd_Enter, which passes the focus straight on to SrchTxt.
    ''' </summary>
    Private Sub ErgSrch_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        Grd.Focus()
    End Sub
    ''' <summary>
    ''' Frees the WinPos slot by zeroing it and closes ErgRslt. If an action was started from this
    ''' form, it closes ErgDt and its search forms; the Apod, Dates and Dan detail forms are closed
    ''' only when their Ergasia(13), (14) and (15) flags are nonzero.
    ''' </summary>
    Private Sub ErgSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        ErgRslt.Close()
        If Ergasia(11) <> 0 Then
            ErgDt.Close()
            ErgApodSrch.Close()
            If Ergasia(13) <> 0 Then ErgApodDt.Close()
            ErgDatesSrch.Close()
            If Ergasia(14) <> 0 Then ErgDatesDt.Close()
            ErgDanSrch.Close()
            If Ergasia(15) <> 0 Then ErgDanDt.Close()
        End If
        ' Clearing Mload(11) matters because, while it is True, Enter and double-click open the
        ' row for change instead of returning it to the caller.
        Mload(11) = False
    End Sub
    ''' <summary>
    ''' A minimized form is not refreshed. Any runtime error between here and On Error GoTo 0 jumps
    ''' to L0.
    ''' </summary>
    Private Sub ErgSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        On Error GoTo L0
        If Reload Then
            ErgRslt.Close()
            ' Selects the company name first, then every Ergaz column, then two descriptions from
            ' Codes keyed by '02' + Ekathg and '01' + Eeidik. GetNext depends on this layout:
            ' field 0 is the company name, Ergaz columns start at index 1, and the two lookups are
            ' the last two fields.
            Sql = "Select Company.Cepon,Ergaz.*,(Select Cline From Codes Where Ccode='02' + Ekathg) As Kadhg,(Select Cline From Codes Where Ccode='01' + Eeidik) As Eidik From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode "
            ' The WHERE clause is assembled from independent pieces. For example, Scomp = "A1"
            ' with SelOikodom and Energ = 1 gives "Where Ergaz.Ccode='A1'  And Ergaz.Eoikodom=1
            ' And Exists (...)", while Energ = 1 alone gives "Where Exists (...)".
            If Scomp <> "" Or Energ = 1 Or SelOikodom Then Sql = Sql & "Where "
            If Scomp <> "" Then Sql = Sql & "Ergaz.Ccode='" & SqlTxt(Scomp) & "' "
            If Scomp <> "" And (SelOikodom Or Energ = 1) Then Sql = Sql & " And "
            If SelOikodom Then Sql = Sql & "Ergaz.Eoikodom=1 "
            If SelOikodom And Energ = 1 Then Sql = Sql & "And "
            ' With Energ = 1, only employees are kept who have an ErgDates row whose Dapol is
            ' blank or whose first six characters (yyyyMM) are not earlier than Sdate's month. An
            ' end date in an earlier month drops the employee, while one in the same or a later
            ' month keeps them.
            If Energ = 1 Then Sql = Sql & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
            ' Must match the Select Case in IdxErg_SelectedIndexChanged and the field choice in
            ' SrchTxt_KeyUp. Any value outside 0 to 3 adds no ORDER BY at all.
            Select Case ErgSrt
                Case 0
                    Sql = Sql & "Order By Eafm"
                Case 1
                    Sql = Sql & "Order By Eepon"
                Case 2
                    Sql = Sql & "Order By Ecode"
                Case 3
                    Sql = Sql & "Order By Left(EariMhtr,10)"
            End Select
            ErgRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            SrchTxt.Text = ""
            ' After a change or delete started from this form, the bookmark of the row that was
            ' selected is applied to the fresh recordset, so that record becomes the top grid row.
            ' If the bookmark fails with error -2147217906, L0 moves to the last record, if there
            ' is one.
            If Ergasia(11) = 2 Or Ergasia(11) = 3 Then ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
        End If
        ' Re-arms the requery for the next activation after PrtData has suppressed it once.
        Reload = True
        ' Setting SelectedIndex to ErgSrt raises the change event. The handler finds ErgSrt equal
        ' to the new index and exits without requerying.
        IdxErg.SelectedIndex = ErgSrt
        EnergErg.CheckState = Energ
        SrchTxt.Focus()
        On Error GoTo 0

        Exit Sub
' Handles any error in the block. Only error -2147217906 gets extra handling; Resume Next then
' carries on with the statement after the one that failed.
L0:
        If Err.Number = -2147217906 Then
            If ErgRslt.RecordCount > 0 Then ErgRslt.MoveLast()
        End If
        Resume Next
    End Sub
    ''' <summary>
    ''' KeyData \ &amp;H10000 isolates the modifier bits: Shift gives 1, Ctrl gives 2 and Alt gives
    ''' 4. For example, Ctrl+P has KeyData &amp;H20050, so Shift = 2. Function keys and arrows act
    ''' only when no modifier is held.
    ''' </summary>
    Private Sub ErgSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' If the form was loaded with Mload(11) set, Enter opens the row for change;
                    ' otherwise it returns the row to the caller and closes.
                    If Mload(11) Then
                        Metabolh()
                    Else
                        Call Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ' Gcode(11) is cleared before closing so the caller receives no selection.
                    Gcode(11) = ""
                    Call Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Within rows 2 to 14, only the highlight moves. At row 1, PrevRec scrolls the
                    ' page back by one record, and GetNext leaves row 1 highlighted.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        Call PrevRec()
                    End If
                    ' Re-selects the full width of the row, because setting Row alone leaves only
                    ' one cell selected.
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' At row 14, NextRec scrolls forward by one record. GetNext resets the
                    ' highlight to row 1, so it is moved back to 14 afterwards.
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        Call NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1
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
        ' Ctrl+P prints as an alternative to F7.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then Call PrtData()
    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button

        ' PopStr lists the menu items separated by "|", and LbPopUp leaves the 1-based position of
        ' the chosen item in PopSelected; here item 1 means insert and item 6 means exit.
        ' Throughout the form, 0 is treated as no choice.
        If Button = 2 Then 'Right Mouse Button for Pop-Up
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
                    Gcode(11) = ""
                    Call Exodos()
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the recordset for the newly chosen sort. Returning when ErgSrt already equals the
    ''' index prevents requeries when Activated sets the index itself.
    ''' </summary>
    Private Sub IdxErg_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxErg.SelectedIndexChanged
        If ErgSrt = IdxErg.SelectedIndex Then Exit Sub
        ErgSrt = IdxErg.SelectedIndex
        ErgRslt.Close()
        ' The query text duplicates the one in ErgSrch_Activated, so a change to either one must
        ' be made in both. This version also sets the search label and the input length: 14
        ' characters for sort 0 and 10 for the others.
        Sql = "Select Company.Cepon,Ergaz.*,(Select Cline From Codes Where Ccode='02' + Ekathg) As Kadhg,(Select Cline From Codes Where Ccode='01' + Eeidik) As Eidik From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode "
        If Scomp <> "" Or Energ = 1 Or SelOikodom Then Sql = Sql & "Where "
        If Scomp <> "" Then Sql = Sql & "Ergaz.Ccode='" & SqlTxt(Scomp) & "' "
        If Scomp <> "" And (SelOikodom Or Energ = 1) Then Sql = Sql & " And "
        If SelOikodom Then Sql = Sql & "Ergaz.Eoikodom=1 "
        If SelOikodom And Energ = 1 Then Sql = Sql & "And "
        If Energ = 1 Then Sql = Sql & "Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
        Select Case ErgSrt
            Case 0
                Sql = Sql & "Order By Eafm"
                Lbl(0).Text = "Α.Φ.Μ.:"
                SrchTxt.MaxLength = 14
            Case 1
                Sql = Sql & "Order By Eepon"
                Lbl(0).Text = "Επωνυμία:"
                SrchTxt.MaxLength = 10
            Case 2
                Sql = Sql & "Order By Ecode"
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 10
            Case 3
                Sql = Sql & "Order By Left(EariMhtr,10)"
                Lbl(0).Text = "Α.Μ.Α.:"
                SrchTxt.MaxLength = 10
        End Select
        ErgRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        FixGrd()
        SrchTxt.Text = ""
        SrchTxt.Focus()
    End Sub
    ''' <summary>
    ''' Incremental search on the sort column. It ignores modified keys, an empty recordset, blank
    ''' text and the navigation keys, which the form's KeyDown already handles.
    ''' </summary>
    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim Fld As Short

        If Shift <> 0 Or ErgRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape _
        Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp _
        Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        ' Picks the field compared for each sort: 44, which is grid column 5; 3, which is column
        ' 2; 2, which is column 1; and 62, whose first 10 characters form column 6. If ErgSrt is
        ' outside 0 to 3, Fld stays 0 and the company name is compared.
        Select Case ErgSrt
            Case 0
                Fld = 44
            Case 1
                Fld = 3
            Case 2
                Fld = 2
            Case 3
                Fld = 62
        End Select
        ' The recordset is ordered by the same column, so a forward scan stops at the first record
        ' whose upper-cased prefix, cut to the typed length, is not less than the typed text. For
        ' example, typing "AC" against "AB…", "AD…" stops at "AD…". If no record matches, the scan
        ' reaches EOF and GetNext shows an empty page.
        ErgRslt.MoveFirst()
        Do While True
            If Microsoft.VisualBasic.Left(UCase(ErgRslt.Fields(Fld).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            ErgRslt.MoveNext()
            If ErgRslt.EOF Then Exit Do
        Loop
        Call GetNext()
    End Sub
    ''' <summary>
    ''' Row 0 is the header row, and a zero bookmark marks a blank row, so neither can be changed.
    ''' </summary>
    Private Sub Metabolh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(11) = 2
            ' The key is the company code and the employee code, each padded to 10 characters. For
            ' example, "C1" and "E7" become "C1" followed by 8 spaces and "E7" followed by 8
            ' spaces, 20 characters in all.
            Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
            ErgDt.MdiParent = Main
            ErgDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter in the box does not
            ' delete. On Yes, the record is handed to ErgDt with action 3.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Εργαζόμενου") = MsgBoxResult.Yes Then
                ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(11) = 3
                Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                ErgDt.MdiParent = Main
                ErgDt.Show()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the selected row's key in Gcode(11) and closes the form. It changes no Ergasia flag
    ''' and opens no other form.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
            Call Exodos()
        End If
    End Sub
    ''' <summary>
    ''' Keeps keyboard input in the search box. The grid is driven through the form's KeyDown
    ''' handler instead.
    ''' </summary>
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        SrchTxt.Focus()
    End Sub
    ''' <summary>
    ''' Behaves the same as Enter: change when Mload(11) is set, otherwise select and close.
    ''' </summary>
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Mload(11) Then
            Metabolh()
        Else
            Call Epilogh()
        End If
    End Sub
    ''' <summary>
    ''' All cleanup happens in ErgSrch_FormClosing, which this Close call triggers.
    ''' </summary>
    Private Sub Exodos()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Lays out a header row plus 14 data rows, which matches the size of RecNos, then fills the
    ''' grid from ErgRslt's current record.
    ''' </summary>
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 10
        Grd.Rows = 15
        ' The height in twips is 15 × (header row height + grid line width converted to twips),
        ' scaled by font size / 10. For example, 240 + 1 × 15 twips at a 9-point font gives 15 ×
        ' 255 × 0.9 = 3442.5 twips, which is about 229 pixels at 15 twips per pixel.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + (Grd.GridLineWidth * VB6.TwipsPerPixelY)) * (Grd.Font.SizeInPoints / 10))
        ' Places the grid 20 twips below the toolbar.
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0

        Grd.Row = 0
        ' The width starts at 0 and grows by each column's width plus one grid line. Column 1 is
        ' sized from the defined length of field 2 at 130 twips per character, so a length of 10
        ' gives 1300 twips.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Εταιρεία"
                    Grd.ColWidth(0) = 2600
                Case 1
                    Grd.Text = "Κωδικός"
                    Grd.ColWidth(1) = ErgRslt.Fields(2).DefinedSize * 130
                Case 2
                    Grd.Text = "Επώνυμο"
                    Grd.ColWidth(2) = 3250
                Case 3
                    Grd.Text = "Ονομα"
                    Grd.ColWidth(3) = 1300
                Case 4
                    Grd.Text = "Πατρώνυμο"
                    Grd.ColWidth(4) = 1300
                Case 5
                    Grd.Text = "Α.Φ.Μ."
                    Grd.ColWidth(5) = 1170
                Case 6
                    Grd.Text = "Α.M.A."
                    Grd.ColWidth(6) = 1300
                Case 7
                    Grd.Text = "ΕργΚατ"
                    Grd.ColWidth(7) = 840
                Case 8
                    Grd.Text = "Κατηγορία"
                    Grd.ColWidth(8) = 1560
                Case 9
                    Grd.Text = "Ειδικότητα"
                    Grd.ColWidth(9) = 1560
            End Select

            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0

            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY))
        Next I
        ' Widens the form only when the grid no longer fits; the form is never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' Skipped for an empty recordset, leaving RecNos untouched. Otherwise GetNext starts at
        ' the current record: the first record after Open, or the bookmark restored in Activated.
        If (Not (ErgRslt.BOF And ErgRslt.EOF)) Then Call GetNext()
    End Sub
	''' <summary>
	''' Fills grid rows 1 to 14 from the current cursor position and keeps each row's bookmark in
	''' RecNos. Rows past the end get 0 and blank cells. It leaves the cursor just after the last
	''' shown record, or at EOF.
	''' </summary>
	Private Sub GetNext()
		Cnt = 0
		Dim Edt2 As String
		Dim Edt3 As String
		Dim Edt5 As String
		' Selecting the full row before each write lets one Clip assignment fill all 10 cells.
		Do Until Cnt = 14
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If Not ErgRslt.EOF Then
				' Stores the bookmark so that row actions and paging can return to this record
				' later.
				RecNos(Cnt - 1) = ErgRslt.Bookmark
				' Each column appends its text (possibly empty) and then a tab, so every row ends
				' up with exactly 10 tab-terminated cells.
				For I = 0 To Grd.Cols - 1
					Select Case I
						Case 0
							If ErgRslt.Fields(0).Value <> "" Then LinStr = LinStr + ErgRslt.Fields(0).Value
						Case 1
							If ErgRslt.Fields(2).Value <> "" Then LinStr = LinStr + ErgRslt.Fields(2).Value
						Case 2
							' For the surname column, LoadOneDates fills Edt3 for this employee
							' and Sdate's year and month. The name gets "* " when Edt3 is
							' non-blank and its yyyyMM is earlier than Sdate's month, and two
							' spaces otherwise. This is the same month test the Energ filter
							' applies to Dapol. The call is made once per displayed row.
							If ErgRslt.Fields(3).Value <> "" Then
								Call LoadOneDates(ErgRslt.Fields(1).Value, ErgRslt.Fields(2).Value, Year(Sdate), Month(Sdate), Edt2, Edt3, Edt5)
								If Trim(Edt3) = "" Or Microsoft.VisualBasic.Left(Edt3, 6) >= Format(Sdate, "yyyyMM") Then
									LinStr = LinStr & "  "
								Else
									LinStr = LinStr & "* "
								End If
								LinStr = LinStr + ErgRslt.Fields(3).Value
							End If
						Case 3
							If ErgRslt.Fields(4).Value <> "" Then LinStr = LinStr + ErgRslt.Fields(4).Value
						Case 4
							If ErgRslt.Fields(6).Value <> "" Then LinStr = LinStr + ErgRslt.Fields(6).Value
						Case 5
							If ErgRslt.Fields(44).Value <> "" Then LinStr = LinStr + ErgRslt.Fields(44).Value
						Case 6
							If Microsoft.VisualBasic.Left(ErgRslt.Fields(62).Value, 10) <> "" Then LinStr = LinStr + Microsoft.VisualBasic.Left(ErgRslt.Fields(62).Value, 10)
						Case 7
							' Turns the numeric code in field 59 into a short label. Codes outside
							' 0 to 6 leave the cell empty.
							Select Case ErgRslt.Fields(59).Value
								Case 0
									LinStr = LinStr + "Ημερομ"
								Case 1
									LinStr = LinStr + "Υπαλλ"
								Case 2
									LinStr = LinStr + "Ωρομισ"
								Case 3
									LinStr = LinStr + "ΕλΕπαγ"
								Case 4
									LinStr = LinStr + "Αμ.ΔΣ "
								Case 5
									LinStr = LinStr + "Τρίτοι"
								Case 6
									LinStr = LinStr + "Φασόν"
							End Select
						Case 8
							' The last two fields are the Codes lookups from the query. They are
							' Null when no Codes row matches, and they are cut to 12 and 16
							' characters.
							If Not IsDBNull(ErgRslt.Fields(ErgRslt.Fields.Count - 2).Value) Then
								If Microsoft.VisualBasic.Left(ErgRslt.Fields(ErgRslt.Fields.Count - 2).Value, 12) <> "" Then LinStr = LinStr + Microsoft.VisualBasic.Left(ErgRslt.Fields(ErgRslt.Fields.Count - 2).Value, 12)
							End If
						Case 9
							If Not IsDBNull(ErgRslt.Fields(ErgRslt.Fields.Count - 1).Value) Then
								If Microsoft.VisualBasic.Left(ErgRslt.Fields(ErgRslt.Fields.Count - 1).Value, 16) <> "" Then LinStr = LinStr + Microsoft.VisualBasic.Left(ErgRslt.Fields(ErgRslt.Fields.Count - 1).Value, 16)
							End If
					End Select
					LinStr = LinStr + vbTab
				Next I
				' Drops the final tab, because 10 cells need only 9 separators.
				Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
				ErgRslt.MoveNext()
			Else
				' Past EOF, the row gets a zero bookmark and 9 tabs, which blank all 10 cells.
				RecNos(Cnt - 1) = 0
				For I = 0 To Grd.Cols - 2
					LinStr = LinStr + vbTab
				Next I
				Grd.Clip = LinStr
			End If
		Loop 
		' Leaves row 1 highlighted. Callers that need another row, such as the Down key at row 14,
		' set it again afterwards.
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = Grd.Cols - 1
		Grd.Refresh()
	End Sub
    Private Sub GetPrev()
        ' A zero top-row bookmark means the grid is empty, so there is nothing to page back from.
        If RecNos(0) = 0 Then Exit Sub
        ErgRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Steps back up to 14 records from the top row. For example, from the 20th record it
        ' reaches the 6th, and rows 6 to 19 are shown. From the 5th record it runs into BOF, and
        ' MoveFirst then shows rows 1 to 14.
        Do Until ErgRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            ErgRslt.MovePrevious()
        Loop
        If ErgRslt.BOF Then ErgRslt.MoveFirst()
        Call GetNext()
    End Sub
    ''' <summary>
    ''' Continues from the record after the last shown row (RecNos(13)), wherever the cursor is.
    ''' </summary>
    Private Sub NextPage()
        ' A zero last-row bookmark means the page is already short, so there is no next page. If
        ' the last row holds the final record, MoveNext reaches EOF and the grid stays as it is.
        If RecNos(13) = 0 Then Exit Sub
        ErgRslt.Bookmark = RecNos(13)
        ErgRslt.MoveNext()
        If Not ErgRslt.EOF Then GetNext()
    End Sub
    ''' <summary>
    ''' Scrolls forward by one record. It first confirms that a record exists after the last shown
    ''' row, then redraws from the record after the top row; for example, rows 3 to 16 become rows 4
    ''' to 17.
    ''' </summary>
    Private Sub NextRec()
        If RecNos(13) = 0 Then Exit Sub
        ErgRslt.Bookmark = RecNos(13)
        ErgRslt.MoveNext()
        If ErgRslt.EOF Then Exit Sub
        ErgRslt.Bookmark = RecNos(0)
        ErgRslt.MoveNext()
        If ErgRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub
    ''' <summary>
    ''' Scrolls back by one record from the top row. At the first record, MovePrevious hits BOF and
    ''' MoveFirst redraws the same page.
    ''' </summary>
    Private Sub PrevRec()
        If Not ErgRslt.BOF And RecNos(0) <> 0 Then
            ErgRslt.Bookmark = RecNos(0)
            ErgRslt.MovePrevious()
            If ErgRslt.BOF Then ErgRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If Not ErgRslt.BOF Then GetPrev()
    End Sub
    ''' <summary>
    ''' The action depends on the clicked item's position in its owning toolstrip: 0 is select, 1
    ''' insert, 2 change, 3 delete, 4 print, 5 copy, 6 to 9 paging and row moves, and 10 exit.
    ''' Reordering or inserting toolbar items shifts this mapping.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender

        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0
                Call Epilogh()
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
                Call PrevPage()
            Case 7
                ' Same logic as the Up key in ErgSrch_KeyDown.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 8
                ' Same logic as the Down key in ErgSrch_KeyDown.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 9
                Call NextPage()
            Case 10
                Gcode(11) = ""
                Call Exodos()
        End Select
    End Sub
    ''' <summary>
    ''' Asks whether to copy into the same company or a new one. Choice 1 or 2 becomes action 4 or 5
    ''' in Ergasia(11); choice 3 or a dismissed menu does nothing.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            PopStr = "Ιδια Εταρεία|Νέα Εταιρεία|Έξοδος|"
            LbPopUp.ShowDialog()
            If PopSelected = 0 Or PopSelected = 3 Then Exit Sub
            ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(11) = 3 + PopSelected
            Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
            ErgDt.MdiParent = Main
            ErgDt.Show()
        End If
    End Sub
    ''' <summary>
    ''' Shows the print menu and sends the choice to a report routine or dialog, usually through the
    ''' globals Gcode(11) and the Ent* settings.
    ''' </summary>
    Private Sub PrtData()
        Dim Rs As New ADODB.Recordset

        EntPar(0) = ""
        EntPar(1) = ""
        EntPar(2) = ""
        EntPar(3) = ""
        EntPar(4) = ""
        ' Keeps the next activation from requerying, so the grid and ErgRslt position survive the
        ' report windows.
        Reload = False
        PopStr = "Ευρετήριο|Εξέλιξη Αποδοχών|Ανάλυση Κόστους|Καρτέλλα|Καρτέλλα Εισφορών|Ωρες Διευθέτησης|Βεβαίωση Απόλυσης Ορισμένου Χρόνου (Ε7)|Ατομική Σύμβαση Εργασίας-1|Οικειοθελής Αποχώρηση Εργοδότη (Ε5)|Αναγγελία Προσληψης (Ε3)|Καταγγελία Σύμβασης (Ε6)|Βεβαίωση Αποδοχών|Βεβαίωση Εργοδότη|Σύμβαση Μερικής Απασχόλησης (Ε9)|Οικειοθελής Αποχώρηση Εργαζομένου|Αιτήση Απογραφής Ασφαλισμένου|Μισθοδοτικά Στοιχεία Εργ/μενου|Συγκεντρωτικα Μισθοδοτικά Στοιχεία|Καρτέλλα Ασθενειών|Συμπληρωματικός Ωραρίου-Ατομικός|Αναγγελία Θεωρητικής Κατάρτισης|Αναγγελία Πρακτικής Ασκησης|Αναγγελία Σύμβασης Μαθητείας|Αναγγελία Απασχόλησης Συγγενών|Ατομική Σύμβαση Εργασίας-2|Αίτηση Ενταξη (Πρόγραμμα Εργασίας)|Βεβαίωση Κυκλοφορίας|Δήλωση Μοτοσυκλέτας|Αναστολή Ανεμβολίαστων|Πρώτο Ενσημο|Αδεια Covid Τέκνου|Έξοδος|"
        LbPopUp.ShowDialog()
        ' The menu is shown before these checks, so every choice, including the index report that
        ' lists all employees, needs a non-blank selected row.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) = 0 Or PopSelected = 0 Then Exit Sub
        ErgRslt.Bookmark = RecNos(Grd.Row - 1)
        ' When field 59 is greater than 2, choices 7 to 11, 14, 15 and 21 to 24 are refused with
        ' message 133. And binds tighter than Or, so the inner test reads as (7 to 11) or 14 or 15
        ' or (21 to 24).
        If ErgRslt.Fields(59).Value > 2 And (PopSelected >= 7 And PopSelected <= 11 Or PopSelected = 14 Or PopSelected = 15 Or (PopSelected >= 21 And PopSelected <= 24)) Then
            ErrMess(133, "", "", 0)
            Exit Sub
        End If
        Select Case PopSelected
            Case 1
                Call PrtEyret()
            Case 2
                Call PrtApodoxes()
            Case 3
                Call PrtKostos()
            Case 4
                Call PrtKartela()
            Case 5
                Call PrtEisfores()
            Case 6
                Call PrtDieyth()
            ' Choices 7, 9, 10, 11 and 14 ask whether to print a form or send it electronically,
            ' and the electronic route must pass CheckDats. Choice 8 skips the question and always
            ' prints, because Ektyp stays 1.
            Case 7, 8, 9, 10, 11, 14
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Dim Ektyp As Byte = 1
                    Dim Ypob As Byte = PopSelected
                    If PopSelected = 7 Or PopSelected = 9 Or PopSelected = 10 Or PopSelected = 11 Or PopSelected = 14 Then
                        PopStr = "Εντυπο|Ηλεκτρονική Αποστολή|Εξοδος|"
                        LbPopUp.ShowDialog()
                        Ektyp = PopSelected
                        If Ektyp = 3 Or Ektyp = 0 Then Exit Sub
                        If Ypob <> 8 And Ektyp = 2 Then If Not CheckDats(Ypob) Then Exit Sub
                    End If
                    ' Restores the report choice, which the second menu overwrote.
                    PopSelected = Ypob
                    If Ektyp = 1 Then
                        EntRec = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                        EntRst = ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                        EntAnt = 1
                        EntShow = True
                        EntProst(0) = 0
                        EntProst(1) = 0
                        ' EntSel is the choice plus 3, plus one more for 14. So 7 gives 10, 8
                        ' gives 11, 11 gives 14 and 14 gives 18.
                        EntSel = PopSelected + 3
                        If PopSelected = 14 Then EntSel = EntSel + 1
                        EntEtos(0) = 0
                        EntApo = 0
                        EntEos = 0
                        EntAnal = False
                        EntChgPg = False
                        EntPdf = False
                        Dim NewFrm As New Entypa
                        NewFrm.MdiParent = Main
                        NewFrm.Show()
                    Else
                        Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                        Select Case PopSelected
                            Case 7
                                InterOrismXr.ShowDialog()
                            Case 9
                                InterOikApox.ShowDialog()
                            Case 10
                                InterAnagPros.ShowDialog()
                            Case 11
                                ' Choice 11 needs a third menu; exit or a dismissed menu stops
                                ' before InterKatag is shown.
                                PopStr = "Καταγγελία με Προειδοποίηση|Καταγγελία Χωρις Προειδοποίηση|Εξοδος|"
                                LbPopUp.ShowDialog()
                                If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
                                InterKatag.ShowDialog()
                            Case 14
                                ' For choice 14, Gcode(11) is narrowed to the padded company key
                                ' alone, and the employee code goes to EntRst instead.
                                Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                                EntRst = ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                                EntDates(0) = ""
                                InterAnagMer.ShowDialog()
                        End Select
                    End If
                End If
            ' EntKin is 1 when Kins holds rows for this employee in Sdate's year and 2 when the
            ' count is 0. EntRst takes the first 9 characters of field 44, padded to 10.
            Case 12
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntKin = 1
                    Rs.Open("Select Count(*) From Kins Where Kins.Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "' And Ketos=" & CStr(Year(Sdate)), MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                    If Not IsDBNull(Rs.Fields(0).Value) Then
                        If Rs.Fields(0).Value = 0 Then EntKin = 2
                    End If
                    Rs.Close()
                    EntRec = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 4
                    EntBebTyp = 0
                    EntProst(0) = 0
                    EntProst(1) = 0
                    EntPdf = False
                    EntEtos(0) = Year(Sdate)
                    EntApo = 1
                    EntEos = 12
                    EntAnal = False
                    EntChgPg = False
                    EntRst = Microsoft.VisualBasic.Left(ErgRslt.Fields(44).Value, 9) & New String(" ", 10 - Len(Microsoft.VisualBasic.Left(ErgRslt.Fields(44).Value, 9)))
                    Dim NewFrm As New Entypa
                    NewFrm.MdiParent = Main
                    NewFrm.Show()
                End If
            Case 13
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' The PrtBebEisf dialog opens only when field 38 is 0; otherwise nothing
                    ' happens.
                    If ErgRslt.Fields(38).Value = 0 Then Call PrtBebEisf()
                End If
            Case 15
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Call PrtOikApox(ErgRslt.Fields(1).Value, ErgRslt.Fields(2).Value)
                End If
            Case 16
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    EntRec = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 19
                    EntProst(0) = 0
                    EntProst(1) = 0
                    EntPdf = False
                    EntEtos(0) = Year(Sdate)
                    EntApo = 1
                    EntEos = 12
                    EntAnal = False
                    EntChgPg = False
                    EntRst = ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    Dim NewFrm As New Entypa
                    NewFrm.MdiParent = Main
                    NewFrm.Show()
                End If
            Case 17, 18
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    ' Choices 17 and 18 pass PopSelected - 17, which is 0 or 1, as the last
                    ' argument, together with Sdate's year, months 1 to 12 and a filter on this
                    ' employee's code.
                    Call PrtMisthErg(ErgRslt.Fields(1).Value, Year(Sdate), 1, 12, "", "", "", "Ergaz.Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "'", PopSelected - 17)
                End If
            Case 19
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Call PrtAsthErg(ErgRslt.Fields(1).Value, Year(Sdate), Month(Sdate), "Ergaz.Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "'")
                End If
            Case 20
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    InterSymplOrar.ShowDialog()
                End If
            Case 21
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    InterTheorKat.ShowDialog()
                End If
            Case 22
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Dim Ektyp As Byte
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    ' Four-entry menu: 1 prints through Entypa, 2 and 3 open the two electronic
                    ' dialogs, and 4 or a dismissed menu exits.
                    PopStr = "Εντυπο (Σπουδαστών)|Ηλεκτρονική Αποστολή (Voucher)|Ηλεκτρονική Αποστολή (Σπουδαστών)|Εξοδος|"
                    LbPopUp.ShowDialog()
                    Ektyp = PopSelected
                    If Ektyp = 4 Or PopSelected = 0 Then Exit Sub
                    If Ektyp = 1 Then
                        EntRec = ErgRslt.Fields(1).Value
                        EntRst = ErgRslt.Fields(2).Value
                        EntAnt = 1
                        EntShow = True
                        EntProst(0) = 0
                        EntProst(1) = 0
                        EntSel = 44
                        EntEtos(0) = Year(Sdate)
                        EntApo = 0
                        EntEos = 0
                        EntAnal = False
                        EntChgPg = False
                        EntPdf = False
                        Dim NewFrm As New Entypa
                        NewFrm.MdiParent = Main
                        NewFrm.Show()
                    ElseIf Ektyp = 2 Then
                        InterPractice1.ShowDialog()
                    Else
                        If Ektyp = 3 Then InterPractice2.ShowDialog()
                    End If
                End If
            Case 23
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    InterMath.ShowDialog()
                End If
            Case 24
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    EntRec = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 37
                    EntProst(0) = 0
                    EntProst(1) = 0
                    EntPdf = False
                    EntEtos(0) = Year(Sdate)
                    EntApo = 0
                    EntEos = 0
                    EntAnal = False
                    EntChgPg = False
                    EntRst = ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    Dim NewFrm As New Entypa
                    NewFrm.MdiParent = Main
                    NewFrm.Show()
                End If
            Case 25
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    EntRec = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value))
                    EntAnt = 1
                    EntShow = True
                    EntSel = 45
                    EntProst(0) = 0
                    EntProst(1) = 0
                    EntPdf = False
                    EntEtos(0) = 0
                    EntApo = 0
                    EntEos = 0
                    EntAnal = False
                    EntChgPg = False
                    EntRst = ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    Dim NewFrm As New Entypa
                    NewFrm.MdiParent = Main
                    NewFrm.Show()
                End If
            Case 26
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    IntAitEnt.ShowDialog()
                End If
            Case 27
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    IntKykl.ShowDialog()
                End If
            Case 28
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    IntMoto.ShowDialog()
                End If
            Case 29
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    ' CheckSel receives 1 or 2 from the menu before InterEmvol opens; 3 or a
                    ' dismissed menu skips the dialog.
                    PopStr = "Ενταξη|Απένταξη|Εξοδος|"
                    LbPopUp.ShowDialog()
                    If PopSelected <> 0 And PopSelected <> 3 Then
                        CheckSel = PopSelected
                        InterEmvol.ShowDialog()
                    End If
                End If
            Case 30
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    InterFrstEn.ShowDialog()
                End If
            Case 31
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ErgRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(11) = ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value))
                    InterCovid.ShowDialog()
                End If
        End Select
        ' Only choice 12 opens Rs, and it closes it itself.
        Rs = Nothing
    End Sub
	''' <summary>
	''' Checks ErgDates or Ergaz for the current ErgRslt record before an electronic submission of
	''' type Ypob. It returns True only when its query found a row and no blocking rule fired.
	''' </summary>
	Private Function CheckDats(ByVal Ypob As Byte) As Boolean
		Dim Rs As New ADODB.Recordset
		Dim Sdt As Date
		Dim ImReg As Integer
		Dim J As Integer
		
		CheckDats = False
		Select Case Ypob
			Case 10
				' Looks for a Dpros in Sdate's month or in the month of Sdate plus one day, so on
				' the last day of a month the next month is included too. Dpros is stored as
				' yyyyMMdd and rebuilt as dd/MM/yyyy for the implicit Date conversion. A date on
				' or before Sdate only shows warning 147; the result is still True.
				Rs.Open("Select Dpros From ErgDates Where Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "' And (Left(Dpros,6)='" & Format(Sdate, "yyyyMM") & "' Or Left(Dpros,6)='" & Format(Sdate.AddDays(1), "yyyyMM") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Sdt = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
					If Sdt <= Sdate Then ErrMess(147, "", "", 0)
				End If
			Case 14
				Rs.Open("Select EergStart From Ergaz Where Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					If Trim(Rs.Fields(0).Value) <> "" Then
						' EergStart is stored as ddMMyyyy, so it is cut as day, month and year.
						Sdt = Mid(Rs.Fields(0).Value, 1, 2) & "/" & Mid(Rs.Fields(0).Value, 3, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 4)
						If Sdt <= Sdate Then
							ImReg = 0
							' Counts Monday to Friday days from the start date through Sdate
							' inclusive, since Weekday with a Monday first day returns 1 to 5 for
							' those days. For example, a Monday start with Sdate on the following
							' week's Wednesday counts 8 and passes silently, while Thursday counts
							' 9 and shows warning 147. Either way the result is True.
							For J = 0 To Sdate.Subtract(Sdt).Days
								If Weekday(Sdt.AddDays(J), FirstDayOfWeek.Monday) <= 5 Then ImReg = ImReg + 1
							Next 
							If ImReg > 8 Then ErrMess(147, "", "", 0)
						End If
					End If
				End If
            Case 7, 9, 11
                ' Finds a Dapol in Sdate's month, stored as yyyyMMdd. If more than 4 weekdays lie
                ' from that date through Sdate, message 144 is shown and False is returned. For
                ' example, Dapol on a Monday with Sdate on Thursday of the same week counts 4 and
                ' passes, while Friday counts 5 and blocks.
                Rs.Open("Select Dapol From ErgDates Where Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "' And Left(Dapol,6)='" & Format(Sdate, "yyyyMM") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Sdt = Mid(Rs.Fields(0).Value, 7, 2) & "/" & Mid(Rs.Fields(0).Value, 5, 2) & "/" & Mid(Rs.Fields(0).Value, 1, 4)
					If Sdt <= Sdate Then
						ImReg = 0
						For J = 0 To Sdate.Subtract(Sdt).Days
							If Weekday(Sdt.AddDays(J), FirstDayOfWeek.Monday) <= 5 Then ImReg = ImReg + 1
						Next 
						If ImReg > 4 Then
							ErrMess(144, "", "", 0)
							Rs.Close()
							Exit Function
						End If
					End If
				End If
		End Select
		' When none of the queries found a row, message 134 is shown and the result is False.
		If Rs.RecordCount <= 0 Then
			ErrMess(134, "", "", 0)
		Else
			CheckDats = True
		End If
		Rs.Close()
		Rs = Nothing
	End Function
	''' <summary>
	''' Builds a fixed-width report of every employee who has ErgDates rows, grouped by company.
	''' </summary>
	Private Sub PrtEyret()
		Dim Lx As New Lbprint
		Dim Rs0 As New ADODB.Recordset
		Dim Rs1 As New ADODB.Recordset
		Dim Rs2 As New ADODB.Recordset
		Dim Rs(2) As ADODB.Recordset
		Dim Odat As String = ""
		Dim Kdat As String
		Dim Pype As String
		Dim Elk As String = ""
		Dim GLin As String = ""

		Rs = New ADODB.Recordset() {Rs0, Rs1, Rs2}
        ' One row per employee holding the latest Dpros, ordered by company and then by that date.
        ' HAVING restricts the rows to the selected company when Scomp is set.
        Sql = "Select Ergaz.Ccode,Ergaz.Ecode,Max(Dpros) From Ergdates Inner Join Ergaz On Ergdates.Ccode=Ergaz.Ccode And Ergdates.Ecode=Ergaz.Ecode Group By Ergaz.Ccode,Ergaz.Ecode"
        If Scomp <> "" Then Sql = Sql & " Having Ergaz.Ccode='" & SqlTxt(Scomp) & "'"
        Sql = Sql & " Order By Ergaz.Ccode,Max(Dpros)"
        Rs(0).Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs(0).RecordCount > 0 Then
            Lx.MdiParent = Main
            Lx.Show()
            Lx.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος ")
            Rs(0).MoveFirst()
            Do
                Elk = ""
                Sql = "Select Company.Cepon,Ergaz.Ecode,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.Eodos,Ergaz.Earithm,Ergaz.Epolh,Ergaz.Etk,Ergaz.Ethl1,Ergaz.Eafm,Ergaz.Ccode,Ergaz.EdtAlod,Ergaz.EypalOrom From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode "
                Sql = Sql & "Where Ergaz.Ccode='" & SqlTxt(Rs(0).Fields(0).Value) & "' And Ergaz.Ecode='" & SqlTxt(Rs(0).Fields(1).Value) & "'"
                ' With Energ = 1, the same Exists test as the grid query drops employees with an
                ' earlier Dapol. Rs(1) is then empty, and Elk stays blank so no line is written.
                If Energ = 1 Then Sql = Sql & " And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) "
                Rs(1).Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs(1).RecordCount > 0 Then
                    ' A company header line is written the first time a company code appears, and
                    ' Odat remembers the last company written.
                    If CObj(Odat) <> Rs(0).Fields(0).Value Then
                        Lx.PutLine(Rs(1).Fields(0).Value & New String(" ", 41 - Len(Rs(1).Fields(0).Value)) & "1    ", Rs(1).Fields(10).Value)
                        Odat = Rs(0).Fields(0).Value
                    End If
                    Kdat = ""
                    Rs(2).Open("Select * From ErgIst Where Ccode='" & SqlTxt(Rs(0).Fields(0).Value) & "' And Ecode='" & SqlTxt(Rs(0).Fields(1).Value) & "' And Ietos<=" & CStr(Year(Sdate)) & " Order By Ccode,Ecode,Ietos,Imon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If Rs(2).RecordCount > 0 Then
                        Rs(2).MoveLast()
                        ' Walks back from the latest ErgIst row to the last row at or before
                        ' Sdate's year and month. Reaching BOF leaves Kdat blank.
                        Do Until Rs(2).BOF
                            If (Year(Sdate) = Rs(2).Fields(2).Value And Month(Sdate) >= Rs(2).Fields(3).Value) Or Year(Sdate) > Rs(2).Fields(2).Value Then Exit Do
                            Rs(2).MovePrevious()
                        Loop
                        If Not (Rs(2).BOF Or Rs(2).EOF) Then
                            ' Field 5 is divided by 1000 by default. When EypalOrom is 0 the value
                            ' is 8 × v / 6667 instead, and when it is 1 it is 8 × v / 166667. For
                            ' example, v = 66670 with EypalOrom 0 gives 80.00.
                            Kdat = Format(Rs(2).Fields(5).Value / 1000, "###.00")
                            If Rs(1).Fields(12).Value = 0 Then Kdat = Format(8 * Rs(2).Fields(5).Value / 6667, "###.00")
                            If Rs(1).Fields(12).Value = 1 Then Kdat = Format(8 * Rs(2).Fields(5).Value / 166667, "###.00")
                        End If
                    End If
                    Rs(2).Close()
                    Kdat = New String(" ", 9 - Len(Kdat)) & Kdat
                    Pype = ""
                    ' EdtAlod is stored as ddMMyyyy and shown as dd/MM/yyyy, padded to 10
                    ' characters.
                    If Trim(Rs(1).Fields(11).Value) <> "" Then Pype = Mid(Rs(1).Fields(11).Value, 1, 2) & "/" & Mid(Rs(1).Fields(11).Value, 3, 2) & "/" & Mid(Rs(1).Fields(11).Value, 5, 4)
                    Pype = Pype & New String(" ", 10 - Len(Pype))
                    Elk = Rs(1).Fields(1).Value & New String(" ", 11 - Len(Rs(1).Fields(1).Value)) & Rs(1).Fields(2).Value & New String(" ", 31 - Len(Rs(1).Fields(2).Value)) & Rs(1).Fields(3).Value & New String(" ", 16 - Len(Rs(1).Fields(3).Value)) & Rs(1).Fields(4).Value & New String(" ", 26 - Len(Rs(1).Fields(4).Value)) & Rs(1).Fields(5).Value & New String(" ", 8 - Len(Rs(1).Fields(5).Value)) & Rs(1).Fields(6).Value & New String(" ", 16 - Len(Rs(1).Fields(6).Value)) & Rs(1).Fields(7).Value & New String(" ", 6 - Len(Rs(1).Fields(7).Value)) & Rs(1).Fields(8).Value & New String(" ", 16 - Len(Rs(1).Fields(8).Value)) & Rs(1).Fields(9).Value & New String(" ", 16 - Len(Rs(1).Fields(9).Value)) & Mid(Rs(0).Fields(2).Value, 7, 2) & "/" & Mid(Rs(0).Fields(2).Value, 5, 2) & "/" & Mid(Rs(0).Fields(2).Value, 1, 4) & " " & Pype & " " & Kdat
                    GLin = Rs(0).Fields(0).Value & New String(" ", 47 - Len(Rs(0).Fields(0).Value)) & Rs(0).Fields(0).Value & New String(" ", 10 - Len(Rs(0).Fields(0).Value)) & Rs(0).Fields(1).Value & New String(" ", 10 - Len(Rs(0).Fields(1).Value))
                End If
                ' The detail line is written only after advancing, because its suffix depends on
                ' the next row. "2^   " is used when the next row starts another company or the
                ' list has ended, and "2    " when it continues the same company.
                Rs(0).MoveNext()
                If (Not Rs(0).EOF) Then
                    If (CObj(Odat) <> Rs(0).Fields(0).Value) Then
                        If Elk <> "" Then Lx.PutLine(Elk & "2^   ", GLin)
                    Else
                        If Elk <> "" Then Lx.PutLine(Elk & "2    ", GLin)
                    End If
                Else
                    If Elk <> "" Then
                        ' At the end, moving to the last row and back past it leaves Rs(0) at EOF,
                        ' so the Loop Until test ends the loop.
                        Rs(0).MoveLast()
                        Lx.PutLine(Elk & "2^   ", GLin)
                        Rs(0).MoveNext()
                    End If
                End If
                Rs(1).Close()
            Loop Until (Rs(0).EOF)
            Lx.FixTitles("Ευρετήριο Εργαζομένων", 0, False)
            Lx.FixTitles("Εταιρεία                               |", 1, True)
            Lx.FixTitles("Κωδικός   |Επώνυμο                       |Ονομα          |Διεύθυνση                |Αριθμός|Πόλη           |Τ.Κ. |Τηλέφωνο       |Α.Φ.Μ.         |Πρόσληψη  |Ημ.Αδ.Αλλ.|Ωρες Εργ.|", 2, True)
            Lx.Initprint(178, 3, 0.0, 0, True, True, False, "", "Example Software Ltd", "")
            Lx.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
        Rs(0).Close()
        Rs(2) = Nothing
    End Sub
    ''' <summary>
    ''' Passes every ErgIst row of the selected employee to PrtErgApod. With no rows, message 18 is
    ''' shown instead.
    ''' </summary>
    Private Sub PrtApodoxes()
        Dim Rs As New ADODB.Recordset

        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            Rs.Open("Select * From ErgIst Where Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "' Order By Ecode,Ietos,Imon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.RecordCount > 0 Then
                Call PrtErgApod(Rs)
            Else
                ErrMess(18, "", "", 0)
            End If
            Rs.Close()
        End If
        Rs = Nothing
    End Sub
	''' <summary>
	''' Hands ErgRslt, positioned on the selected row, to LbEktyp.PrtKostos.
	''' </summary>
	Private Sub PrtKostos()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			ErgRslt.Bookmark = RecNos(Grd.Row - 1)
			Call LbEktyp.PrtKostos(ErgRslt, False)
		End If
	End Sub
    ''' <summary>
    ''' Hands the positioned ErgRslt to LbEktyp.PrtKartela, using Sdate's year for both year
    ''' arguments and months 1 to 12.
    ''' </summary>
    Private Sub PrtKartela()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ErgRslt.Bookmark = RecNos(Grd.Row - 1)
            Call LbEktyp.PrtKartela(ErgRslt, False, Year(Sdate), Year(Sdate), 1, 12, "")
        End If
	End Sub
	''' <summary>
	''' Hands the positioned ErgRslt to LbEktyp.PrtEisfores for Sdate's year, months 1 to 12.
	''' </summary>
	Private Sub PrtEisfores()
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			ErgRslt.Bookmark = RecNos(Grd.Row - 1)
			Call LbEktyp.PrtEisfores(ErgRslt, False, Year(Sdate), 1, 12)
		End If
	End Sub
	''' <summary>
	''' Prints one employee's KdieHours for each month of Sdate's year from Kins rows with Kapod =
	''' 0. Arr(0) to Arr(11) hold the months and Arr(12) the total.
	''' </summary>
	Private Sub PrtDieyth()
		Dim Lx As New Lbprint
		Dim Rs As New ADODB.Recordset
		Dim I As Byte
		Dim Str9 As String
		Dim Str As String
		Dim Arr(12) As Integer

		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			ErgRslt.Bookmark = RecNos(Grd.Row - 1)
			For I = 0 To 11
				Arr(I) = 0
			Next 
			Rs.Open("Select Kmonth,KdieHours From Kins Where Ccode='" & SqlTxt(ErgRslt.Fields(1).Value) & "' And Ecode='" & SqlTxt(ErgRslt.Fields(2).Value) & "' And Ketos=" & CStr(Year(Sdate)) & " And Kapod=0 Order By Ccode,Ecode,Ketos,Kmonth,Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			If Rs.RecordCount > 0 Then
				Lx.MdiParent = Main
				Lx.Show()
				Lx.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
				Lx.PutLine(ErgRslt.Fields(0).Value & New String(" ", 41 - Len(ErgRslt.Fields(0).Value)) & ErgRslt.Fields(3).Value & New String(" ", 31 - Len(ErgRslt.Fields(3).Value)) & ErgRslt.Fields(4).Value & New String(" ", 15 - Len(ErgRslt.Fields(4).Value)) & "1^   ", ErgRslt.Fields(1).Value & New String(" ", 47 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value)))
				Rs.MoveFirst()
				Do
					' Kmonth runs from 1 to 12, so it is stored at index Kmonth - 1. Each value is
					' also added to the total in Arr(12).
					Arr(Rs.Fields(0).Value - 1) = Rs.Fields(1).Value
					Arr(12) = Arr(12) + Rs.Fields(1).Value
					Rs.MoveNext()
				Loop Until Rs.EOF
				For I = 0 To 12
					' Values are hundredths. 12345 prints as "123.45", which fits the 6-character
					' cell; 123456 becomes "1,234.56", which is 8 characters, so it prints as
					' "******".
					Str9 = Format((Arr(I) / 100), "###,##0.00")
					If Len(Str9) > 6 Then Str9 = New String("*", 6)
					Str = Str & New String(" ", 6 - Len(Str9)) & Str9 & " "
				Next 
				Lx.PutLine(Str & "2    ", ErgRslt.Fields(1).Value & New String(" ", 47 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(1).Value & New String(" ", 10 - Len(ErgRslt.Fields(1).Value)) & ErgRslt.Fields(2).Value & New String(" ", 10 - Len(ErgRslt.Fields(2).Value)))
				Lx.FixTitles("Ωρες Διευθέτησης Εργαζομένου (Από 01/" & Year(Sdate) & " Eως 12/" & Year(Sdate) & ")", 0, False)
				Lx.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True)
				Lx.FixTitles(" Ιαν  | Φεβρ | Μαρτ | Απρ  | Μαι  | Ιουν | Ιουλ | Αυγ  | Σεπτ | Οκτ  | Νοεμ | Δεκ  |Σύνολο|", 2, True)
				Lx.Initprint(91, 3, 0.0, 0, True, True, False, "", "Example Software Ltd", "")
				Lx.PictPages()
			Else
				ErrMess(18, "", "", 0)
			End If
			Rs.Close()
		End If
		Rs = Nothing
	End Sub
	''' <summary>
	''' Prints only after the BebEisf dialog leaves Etoss, Mons(0) and Mons(1) all nonzero. The
	''' employee code is passed in two argument positions.
	''' </summary>
	Private Sub PrtBebEisf()
		BebEisf.ShowDialog()
		If Etoss = 0 Or Mons(0) = 0 Or Mons(1) = 0 Then Exit Sub
		Call LbEktyp.PrtBebEisf(ErgRslt.Fields(1).Value, ErgRslt.Fields(2).Value, ErgRslt.Fields(2).Value, "", "", "", "", Etoss, Mons(0), Mons(1), "")
	End Sub
End Class
