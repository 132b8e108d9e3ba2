' Runs a lookup form that lists the Nationals table, ordered by NatPer, in a grid showing 14
' records per page, and hands the chosen record's first field back through Gcode(37). Activation
' opens a static read-only recordset, and FixGrd builds the grid and fills the first page. GetNext
' fills the page from wherever the cursor stands, and it stores a bookmark for each visible row in
' RecNos. Keys, toolbar, popup menu and the search box all move through those bookmarks. Epilogh
' uses the bookmark of the grid row to pick the record.
Option Strict Off
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Public Class National
	
    ''' <summary>
    ''' Holds the tab-separated text of one grid row while GetNext builds it.
    ''' </summary>
    Private LinStr As String
    ''' <summary>
    ''' Shared loop counter, used by Load, FixGrd and GetNext in turn.
    ''' </summary>
    Private I As Short
    Private AdoRslt As New Recordset
    ''' <summary>
    ''' Bookmarks of the 14 visible data rows: grid row r maps to RecNos(r - 1), and 0 marks an
    ''' empty row.
    ''' </summary>
    Private RecNos(13) As Object
    Private Cnt As Byte
    ''' <summary>
    ''' When False, the next Activated event keeps the current recordset and page. PrtData clears it
    ''' so that returning from the print window does not reload.
    ''' </summary>
    Private Reload As Boolean
	
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = Main
        Main.Show()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim sndobj As Control
        sndobj = CType(sender, Control)
        ' Clicks on controls named "Find…" and on buttons do not reactivate the form.
        If Not VB.Left(sender.Name, 4) = "Find" And Not TypeOf sender Is Button Then
            Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub
    Private Sub National_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As List(Of Control) = New List(Of Control)()
        ' Walks the tab order from the form so that every nested control gets the shared click
        ' handler.
        Dim ctrl As Control = GetNextControl(Me, True)
        ControlList.Add(ctrl)
        While (ctrl IsNot Nothing)
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then
                ControlList.Add(ctrl)
            End If
        End While

        For Each ctrl In ControlList
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next ctrl
        ' Centres the form in the main client area, e.g. (1000 - 600) / 2 = 200.
        Left = (MainClWid - Width) / 2
        Top = (MainClHei - Height) / 2
        FixColors(CType(Me, Form))
        LoadImages(CType(Me, Form), ImgLst, Tools) 'put images to button bar
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Hides toolbar items 1, 2, 3 and 5, leaving the items handled in Tools_ButtonClick.
        Tools.Items.Item(1).Visible = False
        Tools.Items.Item(2).Visible = False
        Tools.Items.Item(3).Visible = False
        Tools.Items.Item(5).Visible = False
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Reload = True
    End Sub
	
    Private Sub National_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
    End Sub
    Private Sub National_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        ' Errors here are skipped; for example, Close on a recordset that was never opened raises
        ' an ADO error on first activation.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            ' A static cursor gives a RecordCount, bookmarks and MovePrevious, which the paging
            ' relies on.
            AdoRslt.Open("Select * From Nationals Order By NatPer", Norneto.MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub 'ΜΗΝ ΤΡΙΒΕΙΣ ΣΕ ΣΤΑΤΙΚΑ ΕΙΣΑΓΩΓΗΣ
L0:
        Resume Next
    End Sub
	
    Private Sub National_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Reduces KeyData to its modifier bits: Ctrl alone is &H20000, giving 2, which the Ctrl+P
        ' test at the end checks.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Return
                eventArgs.Handled = True
                Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(37) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' Up on the first data row scrolls the page back one record instead of leaving the
                ' data rows.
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
                eventArgs.Handled = True
                ' Down on row 14 scrolls forward one record and keeps the selection on the last
                ' row.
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
                eventArgs.Handled = True
                PrevPage()
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                NextPage()
            Case System.Windows.Forms.Keys.F7
                eventArgs.Handled = True
                PrtData()
        End Select
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub
	
    Private Sub PrtData()
        Dim objprint As New Lbprint
        Reload = False
        If AdoRslt.RecordCount <= 0 Then
            ErrMess(18, "", "", 0) 'ΔΕΝ ΒΡΕΘΗΚΑΝ ΕΙΣΑΓΩΓΕΣ
            Exit Sub
        End If
        objprint.MdiParent = Main
        objprint.Show()
        objprint.InitTitles("", "")
        AdoRslt.MoveFirst()
        Do
            ' Pads the code to 8 characters and the description to 40, so the printed columns line
            ' up.
            objprint.PutLine(AdoRslt.Fields.Item(0).Value & Space(8 - Len(AdoRslt.Fields.Item(0).Value)) & AdoRslt.Fields.Item(1).Value & Space(40 - Len(AdoRslt.Fields.Item(1).Value)) & "1    ", "")
            AdoRslt.MoveNext()
            If AdoRslt.EOF Then Exit Do
        Loop
        ' Restores the cursor to just after the last visible row, which is where GetNext left it,
        ' so NextRec and NextPage keep working. When the page is not full, the print loop has
        ' already left the cursor at EOF, which matches that state.
        If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
        objprint.FixTitles("Ευρετήριο Περιφερειών", 0, False)
        objprint.FixTitles("Κωδικός|Περιγραφή                               |", 1, True)
        With objprint
            .Initprint(49, 2, 0, 0, True, True, False, "", "Example Trading Company", "")
        End With
        objprint.PictPages()
    End Sub
	
    Private Sub Epilogh()
        ' Row 0 is the header, and an empty row has a bookmark of 0, so neither one selects
        ' anything.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(37) = AdoRslt.Fields.Item(0).Value
            Exodos()
        End If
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
        Grd.Cols = 2
        Grd.Rows = 15
        ' 15 rows: the header plus 14 data rows. The height scales the row height and grid lines
        ' by the font size.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + (Grd.GridLineWidth * VB6.TwipsPerPixelY)) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            If I = 0 Then
                Grd.Text = "Κωδικός"
                Grd.set_ColWidth(0, 1036)
            Else
                Grd.Text = "Περιγραφή"
                ' The description column width follows the field's defined size, e.g. 40
                ' characters × 148 = 5920 twips.
                Grd.set_ColWidth(1, AdoRslt.Fields.Item(1).DefinedSize * 148)
            End If
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + (Grd.GridLineWidth * VB6.TwipsPerPixelY))
        Next I
        ' BOF and EOF together mean an empty recordset, so the grid stays blank.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub
	


    ''' <summary>
    ''' Fills rows 1 to 14 from the current cursor and leaves it just after the last record shown,
    ''' or at EOF. Rows past the end get blank cells and a bookmark of 0.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do
            If Cnt = 14 Then Exit Do
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            ' Selecting the whole row lets the single Clip assignment spread the tab-separated
            ' values across both columns.
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields.Item(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields.Item(I).Value
                    LinStr = LinStr & vbTab
                Next I
                ' Drops the trailing tab so the text does not spill into a nonexistent column.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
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
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub
	
    Private Sub GetPrev()
        ' A bookmark of 0 means the page shows no records, so there is nothing to page back from.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
		
        ' Steps back up to 14 records from the top row. If the top row is record 20, the page then
        ' starts at record 6. If it is record 5, the fifth step hits BOF, and MoveFirst starts the
        ' page at record 1.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()
    End Sub
	
    Private Sub NextRec()
        ' EOF here means the last fill ran out of records, so there is nothing further to scroll
        ' in.
        If AdoRslt.EOF Then Exit Sub
        ' Re-filling from the record after the current top row shifts the page down by one.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub
	
    Private Sub PrevRec()
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            ' Re-filling from the record before the top row shifts the page up by one, but never
            ' before the first record.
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

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click, Button3.Click, Button2.Click, Button1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button11.Click, Button10.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The action depends on the button's position in the toolbar, not on its name.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 'επιλογή
                Epilogh()
            Case 4 'Εκτύπωση
                PrtData()
            Case 6 'προηγούμενη σελίδα
                PrevPage()
            Case 7 'προηγούμενη εγγραφή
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
            Case 8 'επόμενη εγγραφή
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
            Case 9 'επόμενη σελίδα
                NextPage()
            Case 10 'έξοδος
                Gcode(37) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        ' Button 2 is the right mouse button. The popup reads the pipe-separated PopStr, and
        ' PopSelected numbers its entries from 1.
        If Button = 2 Then
            PopStr = "Επιλογή|" & "Εκτύπωση|" & "Εξοδος|"
            LbPopUp.ShowDialog() 'εμφάνηση του context menu
            Select Case PopSelected
                Case 1 'επιλογή
                    Epilogh()
                Case 2 'εκτύπωση
                    PrtData()
                Case 3 'έξοδος
                    Gcode(37) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Keys pressed with a modifier, an empty box, Escape and navigation keys do not restart
        ' the search.
        If Shift Then Exit Sub
        If (AdoRslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Or (KeyCode = System.Windows.Forms.Keys.Escape) Or (KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown) Then Exit Sub
        AdoRslt.MoveFirst()
        Do Until AdoRslt.EOF
            ' Stops at the first record whose uppercased description prefix, cut to the typed
            ' length, is not less than the typed text. For example, "ab" matches "ABC" because
            ' "AB" >= "AB". If no record matches, the page fills with blank rows.
            If VB.Left(UCase(AdoRslt.Fields.Item(1).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            AdoRslt.MoveNext()
            If AdoRslt.EOF Then Exit Do
        Loop
        GetNext()
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Sends focus straight back to the search box, so typing always goes to the search.
        SrchTxt.Focus()
    End Sub
End Class
