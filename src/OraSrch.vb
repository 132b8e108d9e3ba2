' Browses the Orario table in a 14-row grid window, with searching, paging, filtering and
' printing, and hands the chosen record to the OraDt form. One ADO recordset, ordered by Ocode or
' Oper according to Index, is read through GetNext, which fills grid rows 1 to 14 from the current
' cursor position and keeps each row's bookmark in RecNos. All the paging, search and filter
' routines first place the cursor and then call GetNext. Insert, change, delete and copy set
' lbprog.Ergasia(4) and lbprog.Gcode(4) before opening OraDt. Activated then reopens the recordset
' unless Reload was cleared.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class OraSrch

    Inherits System.Windows.Forms.Form

    Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' Static, read-only recordset. It is reopened by Activated and IdxComp, and closed in
    ''' FormClosing.
    ''' </summary>
    Dim AdoRslt As Recordset = New Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1 to 14, with slot n holding row n+1. A value of
    ''' 0 marks an empty row, and the row-based actions check for it before they use the slot.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Sort and search choice: 0 orders and searches by the first field (Ocode), 1 by the second
    ''' (Oper).
    ''' </summary>
    Dim Index As Short ' Τρέχων δείκτης
    ''' <summary>
    ''' Number of grid rows GetNext has filled so far, from 0 up to 14.
    ''' </summary>
    Dim Cnt As Byte ' Δείκτης μέσα στα RecNos
    ''' <summary>
    ''' Slot returned by FindNextWind; 255 means no slot, and the form is then centred.
    ''' </summary>
    Dim Pos As Byte ' Θέση Παραθύρου
    ''' <summary>
    ''' When True, the next Activated reopens the recordset and redraws the grid. PrtData clears it,
    ''' so returning from the print window keeps the current page.
    ''' </summary>
    Dim Reload As Boolean ' Αν είναι Νέο table
    ''' <summary>
    ''' Days-per-week filter used by GetNext; 0 means no filter.
    ''' </summary>
    Dim Dweek As Byte ' Ημέρες ανα εβδομάδα
    ''' <summary>
    ''' Hours-per-week filter used by GetNext; 0 means no filter.
    ''' </summary>
    Dim Hweek As Byte ' Ώρες Εργασίας ανα εβδομάδα
	
    ''' <summary>
    ''' Opens OraDt in insert mode (Ergasia 1) with no record code.
    ''' </summary>
    Private Sub Eisagogh()

        lbprog.Ergasia(4) = 1
        lbprog.Gcode(4) = ""
        OraDt.MdiParent = Main
        OraDt.Show()

    End Sub
	
    Private Sub DaysWeek_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles DaysWeek.MouseClick

        DaysWeek.SelectAll() ' Select All

    End Sub

    Private Sub HourWeek_MouseClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles HourWeek.MouseClick

        HourWeek.SelectAll() ' Select All

    End Sub

	
    Private Sub Hourweek_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HourWeek.Enter
        HourWeek.SelectionStart = 0 ' Select All
        HourWeek.SelectionLength = HourWeek.MaxLength
	
    End Sub
	

    Private Sub Hourweek_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HourWeek.Leave
	
        ' An empty box becomes 0, and non-numeric text also gives Val = 0, which turns the hours
        ' filter off.
        If Trim(HourWeek.Text) = "" Then HourWeek.Text = "0"
        ' When the value is unchanged, the grid is left as it is, so merely tabbing through the
        ' box does not reset the page.
        If Val(HourWeek.Text) = Hweek Then Exit Sub ' Αν δεν άλλαξε τίποτα
        Hweek = Val(HourWeek.Text)
        ' The filter applies to the whole table, so the scan restarts from the first record.
        If AdoRslt.RecordCount > 0 Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
	

    Private Sub Daysweek_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DaysWeek.Enter
        DaysWeek.SelectionStart = 0 ' Select All
        DaysWeek.SelectionLength = DaysWeek.MaxLength
	
    End Sub
	

    Private Sub Daysweek_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DaysWeek.Leave
	
        ' Only 0 to 6 are accepted; 7 or more, or an empty box, resets to 0, which means no days
        ' filter.
        If Val(DaysWeek.Text) > 6 Or Trim(DaysWeek.Text) = "" Then DaysWeek.Text = "0"
        If Val(DaysWeek.Text) = Dweek Then Exit Sub ' Αν δεν άλλαξε τίποτα
        Dweek = Val(DaysWeek.Text)
        If AdoRslt.RecordCount > 0 Then AdoRslt.MoveFirst()
        GetNext()

    End Sub
	
    ''' <summary>
    ''' Attached in Load to every control. Clicking any control whose name does not start with
    ''' "Find" and that is not a Button brings this form to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Για να δουλεύει σαν πλήκτρο
        If (VB.Left(sender.Name, 4) <> "Find") And Not (TypeOf sender Is System.Windows.Forms.Button) Then
            Me.Activate()
        End If
    End Sub

    ' Κάνει ενεργή την Φόρμα αυτο
    ' Περίπτωση που Βρίσκονται
    ' Πολλαπλά Παράθυρα Ανοιχτά
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub OraSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Controls are collected in tab order by chaining GetNextControl until it returns Nothing.
        Dim controlList As New List(Of Control) ' List of recieved controls

        ' Αρχικοποίηση List
        Dim ctl As Control = Me.GetNextControl(Me, True)
        controlList.Add(ctl)
        While Not ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then
                controlList.Add(ctl)
            End If
        End While

        ' Προσθήκη click event
        For Each ctrl As Control In controlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next

        ' FindNextWind fills Pos with a free window slot. Its stored position is in twips, so it
        ' is converted to pixels.
        FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(lbprog.WinPos(0, (Pos)).Left)
            Me.Top = VB6.TwipsToPixelsY(lbprog.WinPos(0, (Pos)).Top)
        End If

        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

        DaysWeek.AutoSize = False
        DaysWeek.Height = 20
        DaysWeek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

        HourWeek.AutoSize = False
        HourWeek.Height = 20
        HourWeek.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

        ' Αρχικοποίηση φόρμας
        Reload = True
        lbprog.Ergasia(4) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Index = 1

        DaysWeek.Text = CStr(0)
        Dweek = 0
        HourWeek.Text = CStr(0)
        Hweek = 0

    End Sub

    Private Sub OraSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Frees this form's window slot so another window can use it.
        If Pos <> 255 Then lbprog.WinPos(0, Pos).Top = 0 : lbprog.WinPos(0, Pos).Left = 0

        AdoRslt.Close()
        ' A nonzero Ergasia(4) means OraDt was opened from here, so it is closed together with
        ' this form.
        If lbprog.Ergasia(4) Then OraDt.Close()

        lbprog.Mload(4) = False
        AdoRslt = Nothing

    End Sub

    Private Sub OraSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        ' A minimized form does not reload.
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub

        On Error GoTo L0

        ' The grid may show stale data after OraDt has changed records, so the recordset is
        ' reopened in the current order.
        If Reload Then
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Orario Order By Ocode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Orario Order By Oper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            ' After a change (2) or delete (3), the cursor is placed at the record that was
            ' selected, so GetNext redraws the page starting from it. If that bookmark cannot be
            ' used, the handler below runs.
            If lbprog.Ergasia(4) = 2 Or lbprog.Ergasia(4) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Call FixGrd()
        End If

        Reload = True
        ' Index already equals the choice here, so SelectedIndexChanged does not reopen the
        ' recordset again.
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()

        On Error GoTo 0
        Exit Sub

L0:
        ' For this one error number, the cursor moves to the last record when any exist. Resume
        ' Next then carries on with the step after the failing one.
        If Err.Number = -2147217906 Then If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        Resume Next
    End Sub

    ' ΧΕΙΡ/ΣΜΟΣ ΠΛΗΚΤΡΩΝ
    Private Sub OraSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier bits sit above bit 16. Dividing by &H10000 gives 1 for Shift, 2 for Ctrl
        ' and 4 for Alt, so Ctrl+P yields ShiftKey = 2.
        Dim ShiftKey As Short = eventArgs.KeyData \ &H10000

        If ShiftKey = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' Return moves from DaysWeek to HourWeek and from HourWeek to SrchTxt.
                    ' Anywhere else, it edits the selected row when Mload(4) is True, and
                    ' otherwise picks the row and closes.
                    If ActiveControl.Name <> "DaysWeek" And ActiveControl.Name <> "HourWeek" Then
                        If lbprog.Mload(4) = True Then Call Metabolh() Else Call Epilogh()
                    Else
                        If ActiveControl.Name = "DaysWeek" Then HourWeek.Focus() Else If ActiveControl.Name = "HourWeek" Then SrchTxt.Focus()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    ' Gcode(4) is cleared so that closing with Escape leaves no picked code.
                    lbprog.Gcode(4) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' On row 1, the selection stays on row 1 and PrevRec shifts the whole window
                    ' back by one record.
                    If Grd.Row > 1 Then Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row Else Grd.Row = 1 : Grd.RowSel = Grd.Row : PrevRec()
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' On row 14, NextRec shifts the window forward by one record. Because GetNext
                    ' resets the selection to row 1, row 14 is selected again afterwards.
                    If Grd.Row < 14 Then Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row Else NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1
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
        Else
            ' Ctrl-P
            If ShiftKey = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
        End If
    End Sub
	

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent

        ' Right button: the popup's 1-based choice follows the order of the items in PopStr.
        If eventArgs.button = 2 Then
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
                    lbprog.Gcode(4) = ""
                    Exodos()
            End Select
        End If
    End Sub
	
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged

        ' The recordset is reopened only when the order really changes. The search box then gets
        ' the maximum length of the new key column: 4 for the code, 10 for the description.
        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Orario Order By Ocode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 4
            Else
                AdoRslt.Open("Select * From Orario Order By Oper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
	
	
    End Sub

    ' Εκτύπωση Ωραρίων
    Private Sub PrtData()
        ' Prints every record, not just the filtered page, and then puts the cursor back where
        ' GetNext had left it.
        Dim PrtFil As Lbprint
        PrtFil = New Lbprint

        ' Keeps Activated from reloading when the print window closes.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            PrtFil.MdiParent = Main
            PrtFil.Show()
            PrtFil.InitTitles("OraDt", "Ωράριο")
            AdoRslt.MoveFirst()
            Do
                ' Fixed-width line: code padded to 8, description to 31, remarks to 31 and field 3
                ' to 12 characters. These are followed by characters 1 to 70 of field 4, cut into
                ' 5-character slices and joined in pairs with "-". For example, characters 1–5 and
                ' 6–10 form the first pair, giving seven pairs that match the seven day columns.
                PrtFil.PutLine(AdoRslt.Fields(0).Value & New String(" ", 8 - VB.Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - VB.Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" ", 31 - VB.Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value & New String(" ", 12 - VB.Len(AdoRslt.Fields(3).Value)) & Mid(AdoRslt.Fields(4).Value, 1, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 6, 5) & " " & Mid(AdoRslt.Fields(4).Value, 11, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 16, 5) & " " & Mid(AdoRslt.Fields(4).Value, 21, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 26, 5) & " " & Mid(AdoRslt.Fields(4).Value, 31, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 36, 5) & " " & Mid(AdoRslt.Fields(4).Value, 41, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 46, 5) & " " & Mid(AdoRslt.Fields(4).Value, 51, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 56, 5) & " " & Mid(AdoRslt.Fields(4).Value, 61, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 66, 5) & "1    ", AdoRslt.Fields(0).Value)
                ' A second line, indented by 82 spaces, prints characters 71 to 140 of field 4 the
                ' same way, but only when that part is not blank.
                If Trim(Mid(AdoRslt.Fields(4).Value, 71, 70)) <> "" Then PrtFil.PutLine(New String(" ", 82) & Mid(AdoRslt.Fields(4).Value, 71, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 76, 5) & " " & Mid(AdoRslt.Fields(4).Value, 81, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 86, 5) & " " & Mid(AdoRslt.Fields(4).Value, 91, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 96, 5) & " " & Mid(AdoRslt.Fields(4).Value, 101, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 106, 5) & " " & Mid(AdoRslt.Fields(4).Value, 111, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 116, 5) & " " & Mid(AdoRslt.Fields(4).Value, 121, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 126, 5) & " " & Mid(AdoRslt.Fields(4).Value, 131, 5) & "-" & Mid(AdoRslt.Fields(4).Value, 136, 5) & "1    ", AdoRslt.Fields(0).Value)
                ' Field 5 gets its own line, with the same seven-pair layout under the label, when
                ' it is not blank.
                If Trim(AdoRslt.Fields(5).Value) <> "" Then PrtFil.PutLine(New String(" ", 70) & "Ωρες Διαλ.  " & Mid(AdoRslt.Fields(5).Value, 1, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 6, 5) & " " & Mid(AdoRslt.Fields(5).Value, 11, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 16, 5) & " " & Mid(AdoRslt.Fields(5).Value, 21, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 26, 5) & " " & Mid(AdoRslt.Fields(5).Value, 31, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 36, 5) & " " & Mid(AdoRslt.Fields(5).Value, 41, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 46, 5) & " " & Mid(AdoRslt.Fields(5).Value, 51, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 56, 5) & " " & Mid(AdoRslt.Fields(5).Value, 61, 5) & "-" & Mid(AdoRslt.Fields(5).Value, 66, 5) & "1    ", AdoRslt.Fields(0).Value)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF = True
            ' The cursor goes back to just past the record in row 14, where GetNext had stopped,
            ' so NextPage continues correctly. If row 14 was empty, the cursor stays at EOF.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            PrtFil.FixTitles("Ευρετήριο Ωραρίων", 0, False)
            PrtFil.FixTitles("Κωδικός|Περιγραφή                     |Παρατηρήσεις                  |Διάλειμμα  |Δευτέρα    |Τρίτη      |Τετάρτη    |Πέμπτη     |Παρασκευή  |Σάββατο    |Κυριακή    |", 1, True)
            PrtFil.Initprint(166, 2, 0, 0, True, True, False, "", "Example Company", "")  ' Landscape
            PrtFil.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim ShiftKey As Short = eventArgs.KeyData \ &H10000

        ' No search runs when a modifier is held, when there are no records, when the text is
        ' blank, or for the navigation keys, which the form handles.
        If ShiftKey <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub
        AdoRslt.MoveFirst()

        Do
            Select Case Index
                Case 0
                    ' Because the recordset is sorted on the same column, the first record whose
                    ' uppercased prefix is greater than or equal to the text is the first match or
                    ' the place where a match would be. For example, "ab" against "AA01", "AB12"
                    ' stops at "AB12". If nothing qualifies, the scan ends at EOF and the grid
                    ' comes up empty.
                    If VB.Left(UCase(AdoRslt.Fields(0).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                Case 1
                    If VB.Left(UCase(AdoRslt.Fields(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            End Select
            AdoRslt.MoveNext()
            If AdoRslt.EOF = True Then Exit Do
        Loop

        Call GetNext()

    End Sub

    ' Μεταβολή εγγραφής
    Private Sub Metabolh()

        ' Row 0 is the heading row, so it is not a record.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            lbprog.Ergasia(4) = 2
             lbprog.Gcode(4) = AdoRslt.Fields(0).Value
             OraDt.MdiParent = Main
             OraDt.Show()
         End If
	
    End Sub

    Private Sub Delete()
	
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The default button is No, so pressing Enter does not confirm the delete.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Ωραρίου") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                ' The deletion itself is left to OraDt, which is opened in mode 3 with the
                ' record's code.
                lbprog.Ergasia(4) = 3
                lbprog.Gcode(4) = AdoRslt.Fields(0).Value
                OraDt.MdiParent = Main
                OraDt.Show()
            End If
        End If

    End Sub

    ' Επιλογή εγγραφής
    Private Sub Epilogh()

        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Leaves the picked code in Gcode(4) and closes the form.
            lbprog.Gcode(4) = AdoRslt.Fields(0).Value
            Exodos()
        End If

    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter

        ' Focus stays in the search box. The grid is moved only through this form's key and button
        ' handlers.
        SrchTxt.Focus()

    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick

        If lbprog.Mload(4) = True Then Call Metabolh() Else Call Epilogh()

    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()

        Grd.Clear()
        ' One heading row plus 14 data rows, matching the 14 RecNos slots.
        Grd.Redraw = True
        Grd.Cols = 5 ' Στήλες
        Grd.Rows = 15 ' Γραμμές
        'Ύψος
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
            'Θέση Κάθετα
            Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
            ' Θέση Οριζόντια
            Grd.Left = 0
            Grd.Row = 0 ' Επιλέγει συνολικά
            ' The width starts at 0 and grows by each column's width plus one grid line.
            Grd.Width = 0 ' Ορίζει το πλάτος του

            For I = 0 To Grd.Cols - 1
                Grd.Col = I
                Select Case I
                    Case 0
                        Grd.Text = "Κωδικός"
                        Grd.ColWidth(I) = 980
                    Case 1
                        Grd.Text = "Περιγραφή"
                        ' The description column is 148 twips per defined character, so a
                        ' 30-character field gives 4440 twips.
                        Grd.ColWidth(I) = AdoRslt.Fields(I).DefinedSize * 148
                    Case 2
                        Grd.Text = "Παρατηρήσεις"
                        Grd.ColWidth(I) = 3900
                    Case 3
                        Grd.Text = "Ημ./Εμδ."
                        Grd.ColWidth(I) = 1120
                    Case 4
                        Grd.Text = "Ωρες/Εβδ."
                        Grd.ColWidth(I) = 1260
                End Select
                Grd.ColAlignment(I) = 0 ' Αριστερά
                Grd.FixedAlignment(I) = 0 ' Στοίχ/ση Τίτλων
                Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY) 'Υπολογισμός πλάτους
            Next I

            ' The form is widened when the grid is wider than its client area.
            If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20

            ' Rows are filled only when the recordset has records, starting from the current
            ' cursor position.
            If Not (AdoRslt.BOF And AdoRslt.EOF) Then Call GetNext()

    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current record, skipping records whose day count or hour total
    ''' does not match a nonzero filter. It fills any rows left after EOF with blanks and a 0
    ''' bookmark. The cursor ends just past the last record scanned, which is where NextPage
    ''' continues.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Dim D As Byte
        Dim H As Single

        While Cnt <> 14
            If AdoRslt.EOF = False Then
                ' D and H are tested against Dweek and Hweek once CntDH has run for this record's
                ' code.
                Call CntDH(AdoRslt.Fields(0).Value, D, H, 0)
            	If (D = Dweek Or Dweek = 0) And (H = Hweek Or Hweek = 0) Then
                    Cnt = Cnt + 1
                    Grd.Row = Cnt ' Current Row
                    Grd.Col = 0
                    Grd.RowSel = Cnt
                    Grd.ColSel = Grd.Cols - 1
                    LinStr = ""
                    RecNos(Cnt - 1) = AdoRslt.Bookmark
                    ' Only the first three fields are copied from the record. Columns 4 and 5 come
                    ' from D and from H, the latter formatted with two decimals, so 37.5 shows as
                    ' "37.50".
                    For I = 0 To Grd.Cols - 3
                        If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                        LinStr = LinStr & vbTab
                    Next I
                    LinStr = LinStr & D & vbTab
                    LinStr = LinStr & Format(H, "##0.00") & vbTab
                    ' The final tab is removed, so the five values fill exactly the five columns
                    ' of the selected row.
                    Grd.Clip = VB.Left(LinStr, VB.Len(LinStr) - 1)
                End If
                AdoRslt.MoveNext()
            Else
                Cnt = Cnt + 1
                Grd.Row = Cnt ' Current Row
                Grd.Col = 0
                Grd.RowSel = Cnt
                Grd.ColSel = Grd.Cols - 1
                LinStr = ""
                RecNos(Cnt - 1) = 0
                ' Four tabs give five empty cells, clearing a row that has no record.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If
        End While
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()

    End Sub


    ' Ανάγνωση Προηγούμενης Οθόνης
    Private Sub GetPrev()

        ' If the top row is empty, there is no known position to go back from.
        If RecNos(0) = 0 Then Return
        AdoRslt.Bookmark = RecNos(0)

        Cnt = 0
        ' The 14 steps count records whether or not they match the filter.
        Do Until AdoRslt.BOF = True Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        ' Stepping past the start leaves the cursor at BOF, so it is moved onto the first record
        ' before the page is redrawn.
        If AdoRslt.BOF = True Then AdoRslt.MoveFirst()

        Call GetNext()

    End Sub

    ' Επόμενη Οθόνη
    Private Sub NextPage()

        ' At EOF, the last page is already shown, so nothing changes.
        If AdoRslt.EOF = False Then
            Call GetNext()
        End If

    End Sub

    ' Επόμενης Εγγραφή
    Private Sub NextRec()
        If AdoRslt.EOF = False Then
            ' Starting one record after the current top row shifts the window down by one record.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If AdoRslt.EOF = False Then
                Call GetNext()
            End If
        End If
    End Sub

    ' Προηγούμενη Εγγραφή
    Private Sub PrevRec()
        ' Starting one record before the current top row shifts the window up by one record. At
        ' the start of the table, the page is redrawn from the first record.
        If AdoRslt.BOF = False And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF = True Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    ' Προηγούμενη Οθόνη
    Private Sub PrevPage()
        If AdoRslt.BOF = False Then Call GetPrev()
    End Sub

    ' ΕΚΤΕΛΕΣΗ ΕΝΤΟΛΩΝ ΤΩΝ BUTTONS
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        ' The action is chosen by the button's position in its toolbar's item list: 0 select, 1
        ' insert, 2 change, 3 delete, 4 print, 5 copy, 6 to 9 paging, and 10 close.
        Select Case eventSender.Owner.Items.IndexOf(eventSender)
            Case 0
                Call Epilogh()
            Case 1
                Eisagogh()
            Case 2
                Call Metabolh()
            Case 3
                Delete()
            Case 4
                Call PrtData()
            Case 5
                Antigrafh()
            Case 6
                PrevPage()
            Case 7
                If Grd.Row > 1 Then Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row Else Grd.Row = 1 : Grd.RowSel = Grd.Row : PrevRec()
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 8
                If Grd.Row < 14 Then Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row Else NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 9
                NextPage()
            Case 10
                lbprog.Gcode(4) = ""
                Exodos()
        End Select
    End Sub

    ' Αντιγραφή εγγραφής
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 opens OraDt with the selected record's code as the source of a new copy.
            lbprog.Ergasia(4) = 4  ' Αντιγραφή
            lbprog.Gcode(4) = AdoRslt.Fields(0).Value
            OraDt.MdiParent = Main
            OraDt.Show()
        End If
    End Sub
End Class
