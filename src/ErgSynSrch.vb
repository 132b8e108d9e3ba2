' Lists the ErgEnerg records with Dtype=1 for the company and employee codes held in
' Lbprog.Gcode(11), 14 at a time in a flex grid, and starts insert, change, delete and copy work
' in the ErgSynDt form. Each activation reopens the recordset unless Reload was cleared. FixGrd
' then lays out the grid, and GetNext fills it from the current cursor position. RecNos keeps a
' bookmark for each of the 14 data rows, and all paging starts from RecNos(0) or from where
' GetNext left the cursor. Every action writes a mode number to Lbprog.Ergasia(33) and a record
' key to Lbprog.Gcode(46) before showing ErgSynDt.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility

Public Class ErgSynSrch
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row text built by GetNext. PrtData declares its own local of the same name.
    ''' </summary>
    Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' Row counter (1 to 14) in GetNext and step counter in GetPrev.
    ''' </summary>
    Dim Cnt As Byte
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1 to 14, at index row - 1. A value of 0 marks a
    ''' row past the end of the data.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' When True, the next Activated re-queries and redraws the grid. When False, one activation is
    ''' skipped.
    ''' </summary>
    Dim Reload As Boolean

    Private Sub Eisagogh()
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveLast()
            ' Given the Order By, the last record has the latest start date. When its end date is
            ' blank, the method returns after restoring the cursor, so ErgSynDt is not opened for
            ' an insert.
            Dim Blank As Boolean = (Trim(AdoRslt.Fields(3).Value) = "")
            ' Puts the cursor back where GetNext left it, so paging continues from there.
            If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13)
            ' If the page was not full (RecNos(13) = 0), the cursor stays on the last record and
            ' MoveNext takes it to EOF, the same place GetNext leaves it.
            AdoRslt.MoveNext()
            If Blank Then Exit Sub
        End If
        ' Mode 1 with an empty key is what this form passes for an insert.
        Lbprog.Ergasia(33) = 1
        Lbprog.Gcode(46) = ""
        ErgSynDt.MdiParent = Main
        ErgSynDt.Show()
    End Sub
    ''' <summary>
    ''' Wired in Load to every control's Click. Clicks on buttons and on controls whose names start
    ''' with "Find" do not reactivate the form.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Catch Focus
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub ErgSynSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Catch Focus
        Dim Controlist As New List(Of Control)
        ' Collects the controls in tab order, one GetNextControl call at a time, until it returns
        ' Nothing.
        Dim o As Control = Me.GetNextControl(Me, True)
        Controlist.Add(o)
        Do Until o Is Nothing
            o = Me.GetNextControl(o, True)
            If o IsNot Nothing Then Controlist.Add(o)
        Loop
        Dim A As Control
        For Each A In Controlist
            AddHandler A.Click, AddressOf ForAll_Click
        Next
        ' Centres the form in the main window's client area.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        ' Set so the first Activated opens the recordset.
        Reload = True
        ' 0 means ErgSynDt was not opened from here. FormClosing checks this value.
        Lbprog.Ergasia(33) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Toolbar item 0 is hidden. Tools_ButtonClick handles only indices 1 to 10.
        Tools.Items(0).Visible = False
    End Sub
    Private Sub ErgSynSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
        ' ErgSynDt is closed with this form only once an action has set a mode.
        If Lbprog.Ergasia(33) <> 0 Then ErgSynDt.Close()
    End Sub
    Private Sub ErgSynSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' An error from Close is skipped. On the first activation the recordset is not open yet, so
        ' Close raises an error that Resume Next passes over. Later errors are reported.
        On Error Resume Next
        If Reload Then
            AdoRslt.Close()
            On Error GoTo err_
            ' Gcode(11) carries Ccode in characters 1–10 and Ecode in 11–20, which are trimmed
            ' here and have their quotes doubled. The static read-only cursor supplies the
            ' RecordCount and Bookmark values that the paging uses.
            AdoRslt.Open("Select Ccode,Ecode,Dapenerg,Denerg,DpHours From ErgEnerg Where Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        ' Set back to True so the next activation, such as returning from ErgSynDt, runs the query
        ' again.
        Reload = True
        On Error GoTo 0
        Exit Sub
err_:
        ' After an open error, the next activation skips the query once and then re-arms Reload.
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Exit Sub
    End Sub
    Private Sub ErgSynSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above bit 16 of KeyData, giving Shift 1, Ctrl 2 and Alt 4. Shift = 0
        ' therefore means no modifier is held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape 'ESC
                    eventArgs.Handled = True
                    Lbprog.Gcode(46) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Return  'Enter
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.Up  'Up
                    eventArgs.Handled = True
                    ' Row 1 is the top data row. At that edge the view scrolls back one record
                    ' through PrevRec, and the selection stays on row 1 across all columns.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1 : Grd.RowSel = Grd.Row : PrevRec()
                    End If
                    Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.Down  'Down
                    eventArgs.Handled = True
                    ' Row 14 is the last data row. Moving past it scrolls forward one record
                    ' through NextRec.
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                    Else
                        NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.PageUp 'PageUp
                    eventArgs.Handled = True
                    PrevPage()
                Case System.Windows.Forms.Keys.PageDown  'PageDn
                    eventArgs.Handled = True
                    NextPage()
                Case System.Windows.Forms.Keys.F2  'F2
                    eventArgs.Handled = True
                    Delete()
                Case System.Windows.Forms.Keys.F4 'F4
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.F5  'F5
                    eventArgs.Handled = True
                    Antigrafh()
                Case System.Windows.Forms.Keys.F6  'F6
                    eventArgs.Handled = True
                    Eisagogh()
                Case System.Windows.Forms.Keys.F7 'F7
                    eventArgs.Handled = True
                    PrtData()
            End Select
        End If
        ' Ctrl+P prints.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
            Exit Sub
        End If
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Metabolh()
    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Reacts only to the right button. PopSelected is the 1-based position of the chosen item
        ' in PopStr.
        If eventArgs.button <> 2 Then Exit Sub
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
                Lbprog.Gcode(25) = ""
                Exodos()
        End Select
    End Sub
    Private Sub PrtData()
        Dim LbPrint1 As Lbprint : LbPrint1 = New Lbprint
        ' Cleared so that the activation after the print window closes does not re-query and
        ' invalidate the RecNos bookmarks.
        Reload = False
        Dim LinStr As Object
        If AdoRslt.RecordCount > 0 Then
            LbPrint1.MdiParent = Main
            LbPrint1.Show()
            LbPrint1.InitTitles("LbCompDt  ErgSynDt", "Εταιρεία  Ημερ/νίες")
            AdoRslt.MoveFirst()
            ' Header columns are the company (cut to 30 characters, padded to 31), the surname
            ' (padded to 31) and the name (padded to 16), 78 characters in all.
            LinStr = Strings.Left(ErgDt.Cepon.Text, 30) & Space(31 - Strings.Len(Strings.Left(ErgDt.Cepon.Text, 30))) & _
            ErgDt.Eepon.Text & Space(31 - Strings.Len(ErgDt.Eepon.Text)) & _
            ErgDt.Eonoma.Text & Space(16 - Strings.Len(ErgDt.Eonoma.Text))
            Do
                ' The eight-character date is reordered from characters 7–8, 5–6 and 1–4 and
                ' printed with slashes. A blank end date becomes 11 spaces.
                LinStr = LinStr & Mid(AdoRslt.Fields(2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 1, 4) & " "
                If Trim(AdoRslt.Fields(3).Value) <> "" Then
                    LinStr = LinStr & Mid(AdoRslt.Fields(3).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 1, 4) & " "
                Else
                    LinStr = LinStr & Space(11)
                End If
                ' DpHours is stored in hundredths, so 1250 prints as "12.50", right-aligned in 9
                ' columns.
                LinStr = LinStr & Space(9 - Strings.Len(Format(AdoRslt.Fields(4).Value / 100, "#0.00"))) & Format(AdoRslt.Fields(4).Value / 100, "#0.00")
                ' The second argument is Ccode padded to 47, then Ccode and Ecode each padded to
                ' 10, then Dapenerg.
                LbPrint1.PutLine(LinStr & "1    ", _
                AdoRslt.Fields(0).Value & Space(47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & _
                Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & _
                AdoRslt.Fields(2).Value)
                ' Every line after the first starts with 78 spaces, so the company and name
                ' columns print only once.
                LinStr = Space(78)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Returns the cursor to just after the last row on screen so that paging continues
            ' from there. If the page was not full, the cursor stays at EOF from the loop.
            If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
            LbPrint1.FixTitles("Ευρετήριο Ημερομηνιών Συν-Εργασία", 0, False)
            LbPrint1.FixTitles("Εταιρεία                      |Επώνυμο                       |Ονομα          |Ημ.Εναρξης|Ημ. Λήξης |% Μείωσης|", 1, True)
            LbPrint1.Initprint(110, 2, 0, 0, True, True, False, "", "Sample Company", "")
            LbPrint1.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub
    Private Sub Metabolh()
        ' Row 0 is the header, and grid row r maps to RecNos(r - 1). A blank row has bookmark 0,
        ' and nothing happens for it.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(33) = 2
            ' The key is Ccode and Ecode, each padded to 10, followed by Dapenerg. This matches
            ' the layout of Gcode(11).
            Lbprog.Gcode(46) = (AdoRslt.Fields(0).Value) & Space(10 - (Len(AdoRslt.Fields(0).Value))) & (AdoRslt.Fields(1).Value) & _
            Space(10 - (Len(AdoRslt.Fields(1).Value))) & (AdoRslt.Fields(2).Value)
            ErgSynDt.MdiParent = Main
            ErgSynDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' The default button is No, so pressing Enter in the box does not confirm.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Παροχής Εργαζόμενου") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                ' Mode 3 is passed to ErgSynDt. No record is removed in this form.
                Lbprog.Ergasia(33) = 3
                Lbprog.Gcode(46) = (AdoRslt.Fields(0).Value) & Space(10 - (Len(AdoRslt.Fields(0).Value))) & (AdoRslt.Fields(1).Value) & _
                Space(10 - (Len(AdoRslt.Fields(1).Value))) & (AdoRslt.Fields(2).Value)
                ErgSynDt.MdiParent = Main
                ErgSynDt.Show()
            End If
        End If
    End Sub
    Private Sub Exodos()
        ' BeginInvoke delays Close until the current key or click handler has returned.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Private Sub FixGrd()
        ' Fifteen rows give the header plus the 14 data rows that RecNos tracks.
        Grd.Clear : Grd.Redraw = True : Grd.Cols = 3 : Grd.Rows = 15
        ' The height is 15 header-row heights plus grid lines, scaled by the font's point size
        ' divided by 10.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0 : Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Ημ.Εναρξης "
                    Grd.ColWidth(I) = 1480
                Case 1
                    Grd.Text = "Ημ. Λήξης  "
                    Grd.ColWidth(I) = 1480
                Case 2
                    Grd.Text = "% Μείωσης"
                    Grd.ColWidth(I) = 1332
            End Select
            Grd.ColAlignment(I) = 0 : Grd.FixedAlignment(I) = 0
            ' Adds each column width and one grid line in twips: 1480 + 1480 + 1332 = 4292 twips
            ' plus the lines.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' With no records, the grid stays blank and every bookmark is 0, so change, delete and
        ' copy do nothing.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub
    Private Sub GetNext()
        Cnt = 0
        Do Until Cnt = 14
            ' Clip fills the selected range, so each row is selected across all columns before its
            ' text is set.
            Cnt = Cnt + 1 : Grd.Row = Cnt : Grd.Col = 0 : Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                ' The bookmark is taken before MoveNext, so that it points at the record shown in
                ' this row.
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If I <= 1 Then
                        ' Columns 0–2 take fields 2–4: start date, end date and percentage. A
                        ' blank date leaves its cell empty.
                        If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then
                            LinStr = LinStr & Mid(AdoRslt.Fields(I + 2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 1, 4)
                        End If
                    Else : LinStr = LinStr & Format(AdoRslt.Fields(I + 2).Value / 100, "#0.00")
                    End If
                    LinStr = LinStr & Chr(9)
                Next
                ' Dropping the trailing tab gives Clip exactly three cells. After 14 rows, the
                ' cursor rests on the first record of the next page or at EOF.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1) : AdoRslt.MoveNext()
            Else
                ' Rows past EOF get two tabs (three empty cells) and bookmark 0.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & Chr(9)
                Next
                Grd.Clip = LinStr
            End If
        Loop
        Grd.Row = 1 : Grd.Col = 0 : Grd.RowSel = 1 : Grd.ColSel = Grd.Cols - 1 : Grd.Refresh()
    End Sub
    Private Sub GetPrev()
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0) : Cnt = 0
        ' If the first shown record is the 20th, the loop steps back 14 to the 6th and records
        ' 6–19 are shown. If it is the 5th, the fifth step reaches BOF and MoveFirst shows records
        ' 1–14.
        Do Until AdoRslt.BOF Or Cnt = 14 : Cnt = Cnt + 1 : AdoRslt.MovePrevious() : Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
    Private Sub NextPage()
        ' The cursor already rests after the last shown row, so GetNext shows the next 14 records.
        ' At EOF there is no further page.
        If Not AdoRslt.EOF Then GetNext()
    End Sub
    Private Sub NextRec()
        If AdoRslt.EOF = False Then
            ' Scrolls by one: GetNext redraws starting from the second shown record. The EOF guard
            ' means the page has at least one record after it.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext() : If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub
    Private Sub PrevRec()
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            ' Redraws starting one record before the first shown. At BOF it falls back to the
            ' first record, which redraws the same page.
            AdoRslt.Bookmark = RecNos(0) : AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If Not AdoRslt.BOF Then GetPrev()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
        ' The item's position on the toolbar picks the action. The actions match the keys in
        ' ErgSynSrch_KeyDown.
        Select Case Btn.Owner.Items.IndexOf(Btn)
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
            Case 6  'Prev Page
                PrevPage()
            Case 7  'Prev Rec
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row : PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 8
                If Grd.Row < 14 Then       'Next Rec
                    Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                Else
                    NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 9
                NextPage()
            Case 10
                Lbprog.Gcode(46) = ""
                Exodos()
        End Select
    End Sub
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 with the selected record's key is what this form passes for a copy.
            Lbprog.Ergasia(33) = 4
            Lbprog.Gcode(46) = (AdoRslt.Fields(0).Value) & Space(10 - (Len(AdoRslt.Fields(0).Value))) & (AdoRslt.Fields(1).Value) & _
            Space(10 - (Len(AdoRslt.Fields(1).Value))) & (AdoRslt.Fields(2).Value)
            ErgSynDt.MdiParent = Main
            ErgSynDt.Show()
        End If
    End Sub
End Class
