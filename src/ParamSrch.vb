' Shows the rows of the Params table, ordered by Etos, in a flex grid that pages 14 records at a
' time, and starts insert, change, delete, copy and print actions on the selected row. The single
' static recordset AdoRslt is the shared state: its cursor position and the bookmarks in RecNos
' tie grid rows to records, and the paging methods rely on GetNext leaving the cursor just past
' the last row shown. Keys, toolbar buttons, the right-click menu and double-click all lead to the
' same action methods. For changes, these methods store a mode and the record's first field in
' Lbprog.Ergasia(12) and Lbprog.Gcode(12) and then show ParamDt. Each later activation reopens the
' recordset and redraws the grid, so the list reflects whatever ParamDt did.
Option Strict Off
Option Explicit On

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class ParamSrch
	''' <summary>
	''' Tab-separated text of one grid row, built in GetNext and written to the grid through Clip.
	''' </summary>
	Private LinStr As String '   Γραμμη που εκτυπωνεται στο rid
	''' <summary>
	''' Loop counter shared by Load, FixGrd and GetNext; a call to one of these from inside
	''' another's loop would overwrite it.
	''' </summary>
	Private I As Short
	''' <summary>
	''' The one cursor all paging, printing and action methods move; its current position is part of
	''' the form's state between calls.
	''' </summary>
	Private AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Bookmarks of the 14 records on screen: slot n holds the record shown in grid row n+1, and 0
	''' marks a row with no record.
	''' </summary>
	Private RecNos(13) As Object
	''' <summary>
	''' Cnt counts grid rows filled in GetNext and steps taken back in GetPrev, never above 14.
	''' </summary>
	Private Cnt, Pos As Byte
	''' <summary>
	''' True when the next Activated should reopen the recordset and redraw; PrtData clears it so
	''' returning from the print form keeps the current page.
	''' </summary>
	Private Reload As Boolean
	'Έλεγχος Σωστής Συμπλήρωσης / Εισαγωγή Εγγραφής
	Private Sub Eisagogh()
		Lbprog.Ergasia(12) = 1 'Εισαγωγή
		Lbprog.Gcode(12) = ""
        ParamDt.MdiParent = Main
        ParamDt.Show()
	End Sub
	''' <summary>
	''' Attached in Load to every control so that a click anywhere brings this form to the front;
	''' buttons and controls named with a leading "Find" are left to their own handling.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim TheControl As System.Windows.Forms.Control
        TheControl = sender
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then Activate()
	End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    ''' <summary>
    ''' Reopens and redraws the list each time the form is activated, unless PrtData has just
    ''' cleared Reload.
    ''' </summary>
    Private Sub ParamSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If WindowState = FormWindowState.Minimized Then Exit Sub
        ' Every error in this block goes to L0 and execution resumes at the next statement. On the
        ' first activation, for example, Close on the never-opened recordset fails, and the Open
        ' still runs.
        On Error GoTo L0
        If Reload Then
            ' Closing and reopening is what picks up rows that ParamDt has inserted, changed or
            ' deleted.
            AdoRslt.Close()
            ' Paging needs a
            ' cursor that supports Bookmark and MovePrevious. The set is read-only, so this form
            ' never writes to Params itself.
            AdoRslt.Open("Select * From Params Order By Etos", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            ' After a change (2) or delete (3), the cursor is set to the bookmark of the selected
            ' row so FixGrd pages from there and does not go back to the first record. After
            ' insert or copy, paging starts from the first record.
            If Lbprog.Ergasia(12) = 2 Or Lbprog.Ergasia(12) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
        End If
        ' Set back to True, so any later activation reloads again.
        Reload = True
        On Error GoTo 0
        Exit Sub
L0:     Resume Next
    End Sub
    ''' <summary>
    ''' Releases the recordset and, when a detail action is still recorded in Ergasia(12) (any
    ''' nonzero value), also closes ParamDt, which this form may have opened.
    ''' </summary>
    Private Sub ParamSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
        'CLOSE FORMS THAT MAY ON-THE-WAY
        If Lbprog.Ergasia(12) Then ParamDt.Close()
    End Sub
    ''' <summary>
    ''' Wires the click handler, centres the form, prepares the toolbar and resets the shared state
    ''' that Activated and the paging methods read.
    ''' </summary>
    Private Sub ParamSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TheControl As System.Windows.Forms.Control
        Dim Controls As New List(Of Control)
        'Create the first enumerator
        TheControl = GetNextControl(Me, True)

        'Save the first
        Controls.Add(TheControl)
        ' The walk ends when GetNextControl returns Nothing after the last control; that Nothing
        ' is not added.
        While TheControl IsNot Nothing
            'Get the next
            TheControl = GetNextControl(TheControl, True)

            'Take care of the last one
            If TheControl IsNot Nothing Then
                Controls.Add(TheControl)
            End If
        End While
        ' Each collected control routes Click to ForAll_Click, which decides whether to activate
        ' the form.
        For Each TheControl In Controls
            AddHandler TheControl.Click, AddressOf ForAll_Click
        Next

		' Centres the form inside the main window's client area, using the sizes held in Lbmodule.
		Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
		Me.Top = (Lbmodule.MainClHei - Me.Height) / 2
		FixColors(Me)
        With Me
            LoadImages(Me, ImgLst, Tools)
        End With
        ' Toolbar item 0 is hidden, and Tools_ButtonClick has no case for index 0.
        Tools.Items.Item(0).Visible = False
        Reload = True    ' Για να ξαναφορτωσει σε Activate
        ' 0 means no detail action is pending, so a first close does not try to close ParamDt.
        Lbprog.Ergasia(12) = 0
        ' All 14 slots start as "no record" until the first GetNext fills them.
        For I = 0 To 13
            RecNos(I) = 0
        Next
    End Sub
	'Χειρισμός πλήκτρων στον Grd.
	Private Sub ParamSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyCode keeps only the key part of the event; the modifier keys are read separately
        ' below.
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division by &H10000 shifts the modifier bits down: Shift alone gives 1, Ctrl
        ' alone gives 2 (&H20000 \ &H10000) and Alt alone gives 4. The Ctrl+P check therefore
        ' needs exactly 2, so Ctrl+Shift+P (3) does not print.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Esc clears the key handed to ParamDt and closes the form after this handler returns.
        If KeyCode = System.Windows.Forms.Keys.Escape Then 'Esc
            eventArgs.Handled = True
            Lbprog.Gcode(12) = ""
            Exodos()
            Exit Sub
        ElseIf KeyCode = System.Windows.Forms.Keys.Enter Then 'Enter -Metabolh
            Metabolh()
            Exit Sub
        End If
        ' Grid row 0 is the header, so the cursor moves within rows 1 to 14. Up on row 1 scrolls
        ' the page back one record.
        If KeyCode = System.Windows.Forms.Keys.Up Then 'Up
            eventArgs.Handled = True
            If Grd.Row > 1 Then
                Grd.Row = Grd.Row - 1
                Grd.RowSel = Grd.Row
            Else
                ' The selection stays on row 1, and PrevRec redraws the page one record earlier
                ' underneath it.
                Grd.Row = 1
                Grd.RowSel = Grd.Row
                'πιαστε πισω
                PrevRec()
            End If
            ' The selection always spans both columns, 0 to 1, so the whole row is highlighted.
            Grd.Col = 0
            Grd.ColSel = 1
            'Πατημα Κατω Βελους
        ElseIf KeyCode = System.Windows.Forms.Keys.Down Then
            eventArgs.Handled = True
            ' Down on row 14 scrolls the page forward one record through NextRec, and the
            ' selection is then put back on row 14.
            If Grd.Row < 14 Then
                Grd.Row = Grd.Row + 1
                Grd.RowSel = Grd.Row
            Else
                'Εδω να εχει ερθει στην 14
                NextRec()
                Grd.Row = 14
                Grd.RowSel = Grd.Row
            End If
            Grd.Col = 0
            Grd.ColSel = 1
            'Πατημα Page Up
        ElseIf KeyCode = System.Windows.Forms.Keys.PageUp Then
            eventArgs.Handled = True
            PrevPage()
            'Πατημα Page Down
        ElseIf KeyCode = System.Windows.Forms.Keys.PageDown Then
            eventArgs.Handled = True
            NextPage()
            'Πατημα F2 -Διαγραφη
        ElseIf KeyCode = System.Windows.Forms.Keys.F2 Then
            eventArgs.Handled = True
            Delete()
            'Πατημα F4 - Metabolh
        ElseIf KeyCode = System.Windows.Forms.Keys.F4 Then
            eventArgs.Handled = True
            Metabolh()
            'Πατημα F5 - Αντιγραφη Εγγραφής
        ElseIf KeyCode = System.Windows.Forms.Keys.F5 Then
            eventArgs.Handled = True
            Antigrafh()
            'Πατημα F6 - Εισαγωγή
        ElseIf KeyCode = System.Windows.Forms.Keys.F6 Then
            eventArgs.Handled = True
            Eisagogh()
            'Πατημα F7 - Εκτύπωση
        ElseIf KeyCode = System.Windows.Forms.Keys.F7 Then
            eventArgs.Handled = True
            PrtData()
        End If
        'Ctrl+P - Εκτύπωση
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub
    ''' <summary>
    ''' Sends the parameters of the selected record to an Lbprint preview as fixed-width lines. Each
    ''' line is a 40-character label followed by 11-character right-aligned columns, and the page's
    ''' cursor position is restored at the end.
    ''' </summary>
    Private Sub PrtData()
        Dim Prt As New Lbprint
        Dim Prms, Str40 As String
        ' Stops the Activated that follows the print form from reloading, so the same page stays
        ' on screen.
        Reload = False
        Prms = ""
        Str40 = ""
        ' Row 0 is the header and has no record behind it.
        If Grd.Row = 0 Then Exit Sub
        ' A zero bookmark means the selected row is blank past the end of the data, which ends in
        ' the ErrMess branch.
        If RecNos(Grd.Row - 1) <> 0 Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("ParamDt", "Παράμετροι")
            'Eγγραφή Παραμέτρων
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' The label is space-padded to exactly 40 characters so the value columns line up
            ' under the header set by FixTitles.
            Str40 = "Κλίμακα Φόρου                           "
            ' The stored value is taken as hundredths and shown with two decimals. For example,
            ' 1234567 becomes 12345.67, formatted as "12,345.67" (9 characters).
            Prms = Format(AdoRslt.Fields(1).Value / 100, "###,##0.00")
            ' A result wider than the 11-character column is replaced by 11 asterisks. For
            ' example, 1234567890123 becomes "12,345,678,901.23" (17 characters), so asterisks are
            ' printed.
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            ' Left-pads to 11 characters: the 9-character "12,345.67" gets 2 leading spaces. The
            ' same three steps repeat for every printed value.
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(30).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(61).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            ' Every line gets the same "1    " suffix and the record's Fields(0) value as the
            ' second argument.
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            ' Continuation lines have no label, only 40 spaces, so their numbers fall under the
            ' same columns as the line above.
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(2).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(7).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(31).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(62).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(3).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(8).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(32).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(63).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(4).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(9).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(33).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(64).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(5).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(10).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(34).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(65).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(100).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(103).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(35).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(66).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(101).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(104).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(36).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(67).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(102).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(105).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(37).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(68).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = New String(" ", 40)
            Prms = Format(AdoRslt.Fields(106).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(108).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(38).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(69).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            'Πρόσθετο αφορολόγητο λόγω τέκνων (1)
            Str40 = "Πρόσθετο αφορολόγητο λόγω τέκνων (1)    "
            Prms = Format(AdoRslt.Fields(24).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            ' This block has no second-column value, so 11 spaces hold that column's place and the
            ' next values stay aligned.
            Str40 = Str40 & Prms & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(39).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(70).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '                                 (2)
            Str40 = "                                 (2)    "
            Prms = Format(AdoRslt.Fields(25).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(40).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(71).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '                                 (3)
            Str40 = "                                 (3)    "
            Prms = Format(AdoRslt.Fields(26).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(41).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(72).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '                                 (>3)
            Str40 = "                                 (>3)   "
            Prms = Format(AdoRslt.Fields(27).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(42).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(73).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            ' 62 spaces equal the 40-character label plus two empty 11-character columns, so only
            ' the last two columns are filled.
            Str40 = New String(" ", 62)
            Prms = Format(AdoRslt.Fields(43).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(74).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            'Κλίμακα φόρου αποδοχών απόλυσης
            Str40 = "Κλίμακα φόρου αποδοχών απόλυσης         "
            Prms = Format(AdoRslt.Fields(60).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(113).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(44).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(75).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "                                        "
            Prms = Format(AdoRslt.Fields(110).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(114).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(45).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(76).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "                                        "
            Prms = Format(AdoRslt.Fields(111).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(115).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(46).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(77).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "                                        "
            Prms = Format(AdoRslt.Fields(112).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(116).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(47).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(78).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '% Παρακράτησης φόρου εκτάκτων αποδοχών
            Str40 = "% Παρακράτησης φόρου εκτάκτων αποδοχών  " & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(11).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(48).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(79).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '% Εκπτωσης προκαταβολής φόρου
            Str40 = "% Εκπτωσης προκαταβολής φόρου           " & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(12).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(49).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(80).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            'Φορολογικό όριο & % παρακρ/σης εποχιακών
            Str40 = "Φορολογικό όριο & % παρακρ/σης εποχιακών"
            Prms = Format(AdoRslt.Fields(13).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(14).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(50).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(81).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            'Επιδότηση εργατικής εισφοράς-μισθωτών
            Str40 = "Επιδότηση εργατικής εισφοράς-μισθωτών   "
            Prms = Format(AdoRslt.Fields(15).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(91).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(51).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(82).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "Επιδότηση εργατικής εισφοράς-εργατών    "
            Prms = Format(AdoRslt.Fields(16).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(92).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(52).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(83).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "Επιδότηση εργατικής εισφοράς-ωρομισθίων "
            Prms = Format(AdoRslt.Fields(17).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(93).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(53).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(84).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "Μείωση εργοδ/κής εισφοράς-οριο αποδοχών "
            Prms = Format(AdoRslt.Fields(19).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(18).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(54).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(85).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            Str40 = "Υπολογισμός μείωσης μέχρι               "
            ' Field 20 is printed as a whole number without dividing by 100 and without the
            ' asterisk width check used for the other values.
            Prms = Format(AdoRslt.Fields(20).Value, "####")
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(55).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(86).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '% Χαρτοσήμων                -μισθωτών
            Str40 = "% Χαρτοσήμων                -μισθωτών   " & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(21).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(56).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(87).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '                            -τρίτων
            Str40 = "                            -τρίτων     " & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(22).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(57).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(88).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            '                            -λοιπών
            Str40 = "                            -λοιπών     " & New String(" ", 11)
            Prms = Format(AdoRslt.Fields(23).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(58).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(89).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            'Ετος / Μήνας κλειδώματος κινήσεων
            Str40 = "Ετος / Μήνας κλειδώματος κινήσεων       "
            ' Fields 28 and 29 are the year and month shown in the grid's second column; they are
            ' printed unscaled, with no thousands separator.
            Prms = Format(AdoRslt.Fields(28).Value, "###0")
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(29).Value, "#0")
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(59).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prms = Format(AdoRslt.Fields(90).Value / 100, "###,##0.00")
            If Len(Prms) > 11 Then Prms = New String("*", 11)
            Prms = New String(" ", 11 - Len(Prms)) & Prms
            Str40 = Str40 & Prms
            Prt.PutLine(Str40 & "1    ", AdoRslt.Fields(0).Value)
            ' The title carries the record's Fields(0) value, the same value shown in grid column
            ' 0.
            Prt.FixTitles("Ευρετήριο Παραμέτρων Ετους " & AdoRslt.Fields(0).Value, 0, False)
            ' The header uses the same widths as the data lines: a 40-character description, then
            ' four 10-character captions, each closed by "|" to make 11.
            Prt.FixTitles("Περιγραφή Πεδίου                        |      Αξία|   Ποσοστό|   Κλάσεις|   Κλάσεις|", 1, True)
            Prt.Initprint(85, 2, 0, 0, True, True, False, "", "Sample Firm Ltd", "")
            Prt.PictPages()
            ' Put the cursor back after the last shown record, where GetNext left it.
            If RecNos(13) <> 0 Then
                ' GetNext leaves the cursor just past the last shown record. A full page therefore
                ' returns to row 14's bookmark and steps one further, so NextPage and NextRec see
                ' the same EOF state as before printing.
                AdoRslt.Bookmark = RecNos(13)
            Else
                ' A short page (slot 13 empty) was drawn until EOF, so MoveLast followed by the
                ' MoveNext below puts the cursor back at EOF.
                AdoRslt.MoveLast()
            End If
            AdoRslt.MoveNext()
        Else
            ' Shows ErrMess message 18 when the selected row has no record.
            ErrMess(18, "", "", 0)
        End If
    End Sub
    'Μεταβολή Εγγραφής
    Private Sub Metabolh()
        ' Changes the selected record by opening ParamDt in mode 2 with the record's Fields(0)
        ' value as the key. This form writes nothing itself.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Ergasia(12) is also read by Activated to return to this row after ParamDt is done,
            ' and by FormClosing.
            Lbprog.Ergasia(12) = 2 'Μεταβολή
            Lbprog.Gcode(12) = AdoRslt.Fields(0).Value
            ParamDt.MdiParent = Main
            ParamDt.Show()
        End If
	End Sub
	' Διαγραφή Εγγραφής
	Private Sub Delete()
		' Nothing is removed here: after confirmation the form only opens ParamDt in mode 3 with
		' the record's key.
		If Grd.Row = 0 Then Exit Sub
		If RecNos((Grd.Row - 1)) <> 0 Then
            ' DefaultButton2 makes "No" the default, so pressing Enter on the prompt does not
            ' confirm.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Παραμέτρων") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(12) = 3 'Διαγραφή
                Lbprog.Gcode(12) = AdoRslt.Fields(0).Value
                ParamDt.MdiParent = Main
                ParamDt.Show()
            End If
        End If
	End Sub
	''' <summary>
	''' Closes the form through BeginInvoke, so Close runs from the message loop after the key,
	''' click or menu handler that asked for it has returned.
	''' </summary>
	Private Sub Exodos()
        Me.BeginInvoke(New MethodInvoker(AddressOf Close))
	End Sub
	'Διαμόρφωση Πλέγματος
	Private Sub FixGrd()
		' Rebuilds the grid layout (header row plus 14 data rows, two columns) and fills the first
		' page from the recordset's current position.
		Grd.Clear()
		Grd.Redraw = True
		Grd.Cols = 2
		' 15 rows: row 0 is the header and rows 1 to 14 match the 14 slots of RecNos.
		Grd.Rows = 15
		' Height in twips is 15 × (header row height + grid line width converted to twips), scaled
		' by font size / 10. For example, 240-twip rows, a 1-pixel line at 15 twips per pixel and
		' a 10-point font give 15 × 255 = 3825 twips, or 255 pixels.
		Grd.Height = TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
		' Puts the grid 20 twips below the toolbar.
		Grd.Top = TwipsToPixelsY(PixelsToTwipsY(Tools.Height) + 20)
		Grd.Left = 0
		Grd.Row = 0
		' Width starts at 0 and grows in the loop by each column's width plus one grid line.
		Grd.Width = 0
		For I = 0 To Grd.Cols - 1
			Grd.Col = I
			Select Case I
				Case 0
					Grd.Text = "Έτος Παραμέτρων"
					Grd.set_ColWidth(I, 2220)
				Case 1
					Grd.Text = "Έτος/Μήνας Κλειδώματος"
					Grd.set_ColWidth(I, 3256)
			End Select
			Grd.set_ColAlignment(I, 0)
			Grd.set_FixedAlignment(I, 0)
			Grd.Width = TwipsToPixelsX(PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * TwipsPerPixelY())
		Next 
		' If the two columns are wider than the client area, the form is widened to fit the grid
		' plus 20 pixels.
		If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
		' BOF and EOF together mean an empty set, and then only the header is drawn and no row
		' keeps a bookmark.
		If Not (AdoRslt.BOF And AdoRslt.EOF) Then
			' FixGrd is called from Activated after the reopen or the optional bookmark move, so
			' paging starts at the first record or at the row that was being changed or deleted.
			GetNext()
		Else
			' An empty table leaves every slot at 0, so the action methods and PrtData treat every
			' row as blank.
			For I = 0 To 13
				RecNos(I) = 0
			Next
		End If
		Grd.Focus()
	End Sub
	'Εμφάνιση Επόμενης Σελίδας (14 Εγγραφών)
    Private Sub NextPage()
        ' EOF here means the last record is already on screen, so the page does not move.
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills grid rows 1 to 14 from the current cursor position, recording each record's bookmark,
    ''' and leaves the cursor just past the last record shown, or at EOF.
    ''' </summary>
    Private Sub GetNext()
		Cnt = 0
		While Cnt <> 14
			Cnt = Cnt + 1
			Grd.Row = Cnt
			Grd.Col = 0
			Grd.RowSel = Cnt
			Grd.ColSel = Grd.Cols - 1
			LinStr = ""
			If Not AdoRslt.EOF Then
				' The bookmark is stored before MoveNext, so slot Cnt-1 always points at the
				' record drawn in grid row Cnt.
				RecNos((Cnt - 1)) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If I = 0 Then
                        LinStr = LinStr & AdoRslt.Fields(0).Value
                    Else
                        ' The second column joins fields 28 and 29 with a dash. For example, field
                        ' 0 = A and fields 28/29 = B and C give the row text "A<tab>B-C".
                        LinStr = LinStr & AdoRslt.Fields(28).Value & "-" & AdoRslt.Fields(29).Value
                    End If
                    LinStr = LinStr & vbTab
                Next
				' The trailing tab is removed and the text is written through Clip over the row's
				' selected range, one tab-separated piece per column.
				Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
				AdoRslt.MoveNext()
			Else
				' Rows past the end of the data get no bookmark and Cols-1 tabs, which blank both
				' cells.
				RecNos((Cnt - 1)) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next
				Grd.Clip = LinStr
			End If
		End While
		' The selection goes back to row 1 after every refill, whichever row was selected before.
		Grd.Row = 1
		Grd.Col = 0
		Grd.RowSel = 1
		Grd.ColSel = 1
		Grd.Refresh()
	End Sub
	'Εμφάνιση Προηγουμένης Σελίδας (14 Εγγραφών)
	Private Sub GetPrev()
		' A zero first slot means the grid is empty, so there is nothing to page back from.
		If RecNos(0) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(0)
		Cnt = 0
		' Steps back up to 14 records from the first record shown. For example, with the 20th
		' record shown first, 14 steps reach the 6th record, and the page shows records 6 to 19.
		Do Until AdoRslt.BOF Or Cnt = 14
			Cnt = Cnt + 1
			AdoRslt.MovePrevious()
		Loop 
		' Starting from the 5th record, the fifth step lands on BOF, and MoveFirst makes the page
		' start at record 1.
		If AdoRslt.BOF Then
			AdoRslt.MoveFirst()
		End If
		GetNext()
	End Sub
	'Εμφάνιση Επόμενης Εγγραφής
	Private Sub NextRec()
		' Not EOF means at least one record lies past the page, since GetNext left the cursor just
		' after row 14's record.
		If Not AdoRslt.EOF Then
			' Stepping one past the first shown record and redrawing shifts the whole page down by
			' one record.
			AdoRslt.Bookmark = RecNos(0)
			AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub
    'Εμφάνιση Προηγουμένης Εγγραφής
    Private Sub PrevRec()
        ' Steps back one from the first shown record. If that reaches BOF, MoveFirst redraws the
        ' same page starting at record 1.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub

    'Εμφάνιση Προηγουμένης Σελίδας (14 Εγγραφών)
    Private Sub PrevPage()
        ' GetPrev works from the first shown bookmark, not from the current cursor position.
        If Not AdoRslt.BOF Then GetPrev()
    End Sub
    ' Αντιγραφή Εγγραφής
    Private Sub Antigrafh()
        ' Copy uses mode 4 and the selected record's Fields(0) value as the source key. After
        ' ParamDt is done, Activated redraws from the first record.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(12) = 4 'Αντιγραφή
            Lbprog.Gcode(12) = AdoRslt.Fields(0).Value
            ParamDt.MdiParent = Main
            ParamDt.Show()
        End If
    End Sub

    'Πατημα πάνω στο grid
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        ' Double-clicking a row has the same effect as Enter or F4: it opens the row for change.
        Metabolh()
    End Sub
    '       Πάτημα κουμπιού στο Toolbar
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click, Button3.Click, Button2.Click, Button1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button11.Click, Button10.Click
        Dim Button As System.Windows.Forms.ToolStripItem
        Button = eventSender
        ' Each button is picked by its position in the owning toolbar. Positions 1 to 10 match the
        ' key actions, and position 0 is the item hidden in Load.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 1 'Εισαγωγή
                Eisagogh()
            Case 2
                'Επεξεργασια Εγγραφής
                Metabolh()
            Case 3
                'Διαγραφή Παραμέτρων
                Delete()
            Case 4
                PrtData()
            Case 5
                Antigrafh()
            Case 6
                PrevPage()
			' Positions 7 and 8 repeat the Up and Down key handling, including the one-record
			' scroll at rows 1 and 14.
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
            ' Position 9 pages forward, and position 6 above pages back.
            Case 9
                NextPage()
            ' Position 10 exits like Esc, clearing the key passed to ParamDt first.
            Case 10
                Lbprog.Gcode(12) = ""
                Exodos()
        End Select

    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button value 2 is the right mouse button in the flex grid's mouse event, so only a
        ' right-click opens the menu.
        If eventArgs.button = 2 Then
            ' Menu entries are separated by "|". Their order sets the numbers in PopSelected:
            ' insert, change, delete, print, copy, exit.
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            ' PopSelected holds the 1-based position of the chosen entry. Any other value, such as
            ' when nothing is chosen, does nothing.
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
                    Lbprog.Gcode(12) = ""
                    Exodos()
            End Select

        End If
    End Sub

End Class
