' Lists the ErgDates rows for the Ccode and Ecode packed into Gcode(11) and shows them fourteen at
' a time in a flex grid, paging through an ADO recordset. RecNos holds the bookmarks of the
' visible rows, and GetNext leaves the cursor just after the last row shown, so every paging
' routine starts from that position or from RecNos(0). Insert, change, delete and copy all store
' an action code in Ergasia(14) and a padded record key in Gcode(14), then show ErgDatesDt.
' Reactivating the form reloads the recordset and grid, unless Reload has been cleared.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class ErgDatesSrch
    Inherits System.Windows.Forms.Form
    Private LinStr As String
    Private I As Short
    Private Cnt As Byte
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the records shown in grid rows 1–14, at index row−1. A zero marks an empty row,
    ''' which the action routines check before acting.
    ''' </summary>
    Private RecNos(13) As Object
    ''' <summary>
    ''' While True, the next Activated event reopens the recordset and rebuilds the grid. PrtData
    ''' and a failed load clear it to skip one reload.
    ''' </summary>
    Private Reload As Boolean

    ''' <summary>
    ''' Insertion is refused while the last record still has a blank field 3, the leaving date
    ''' column. The cursor is then put back just after the visible page, as GetNext leaves it, so
    ''' paging keeps working. If the page is not full, RecNos(13) is 0 and MoveNext from the last
    ''' record gives EOF, the same state.
    ''' </summary>
    Private Sub Eisagogh()
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveLast()
            If Trim(AdoRslt.Fields(3).Value) = "" Then
                If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext() : Exit Sub
            End If
        End If
        Ergasia(14) = 1 : Gcode(14) = ""
        ErgDatesDt.MdiParent = Main
        ErgDatesDt.Show()
    End Sub
    ''' <summary>
    ''' Any click on a control whose name does not start with "Find" and that is not a Button brings
    ''' this form to the front.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ThisCont As Control
        ThisCont = CType(sender, Control)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub ErgDatesSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the controls in tab order with GetNextControl so every one of them gets the shared
        ' Click handler.
        Dim Control As New List(Of Control)
        Dim NextControl As Control
        NextControl = Me.GetNextControl(Me, True)
        Control.Add(NextControl)
        Do Until NextControl Is Nothing
            NextControl = Me.GetNextControl(NextControl, True)
            If Not NextControl Is Nothing Then Control.Add(NextControl)
        Loop
        For Each tbx As Control In Control
            AddHandler tbx.Click, AddressOf Me.ForAll_Click
        Next

        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        ' Ergasia(14)=0 tells FormClosing that ErgDatesDt has not been opened from here.
        Reload = True : Ergasia(14) = 0
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' Toolbar item 0 is hidden. Tools_ButtonClick reacts to indexes 1 to 10 only.
        Tools.Items(0).Visible = False
    End Sub
    Private Sub ErgDatesSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If IsDisposed Then Exit Sub
        'Dispose of Recordsets
        AdoRslt.Close() : AdoRslt = Nothing
        ' ErgDatesDt is closed only if one of the four action routines set a nonzero Ergasia(14).
        If Ergasia(14) <> 0 Then : ErgDatesDt.Close() : End If
    End Sub
    Private Sub ErgDatesSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        On Error GoTo ActivateErr
        If Reload Then
            ' On the first activation the recordset is not open yet, so it is closed only when
            ' open. ActivateErr reports any failure in Open or FixGrd.
            If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            ' Gcode(11) packs two 10-character keys: characters 1–10 are the Ccode and characters
            ' 11–20 the Ecode. Both are trimmed and have quotes doubled before being placed in the
            ' SQL literal.
            AdoRslt.Open("Select * From ErgDates Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Dpros", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            Call FixGrd()
        End If
        ' Setting Reload back to True means a skip requested by PrtData lasts for one activation
        ' only.
        Reload = True
        On Error GoTo 0
        Exit Sub
ActivateErr:
        ' Clearing Reload stops the activation that follows the message box from retrying the
        ' failed load in a loop.
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
        Exit Sub
    End Sub
    Private Sub ErgDatesSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier flags sit above the 16-bit key code: Shift gives 1, Ctrl 2 and Alt 4. So
        ' Shift = 0 means no modifier, and Shift = 2 means Ctrl alone.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(14) = ""
                    Call Exodos()
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Call Metabolh()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                    Else
                        ' At the top row the selection stays on row 1, and PrevRec scrolls the
                        ' page back by one record.
                        Grd.Row = 1 : Grd.RowSel = Grd.Row : Call PrevRec()
                    End If
                    Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                    Else
                        ' At the bottom row NextRec scrolls forward by one record. The selection
                        ' is put back on row 14 because GetNext reselects row 1.
                        Call NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                    End If
                    Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1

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
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then Call PrtData()
    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Call Metabolh()
    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button value 2 is the right mouse button. PopSelected numbers the menu entries 1–6 in
        ' the order of PopStr.
        If eventArgs.button = &H2S Then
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
                    Gcode(14) = ""
                    Call Exodos()
            End Select
        End If
    End Sub
    Private Sub PrtData()
        Dim Prn As New Lbprint
        Dim Prnln As String
        ' Printing shows another form, so the next activation of this one must not reload and lose
        ' the current page.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Prn.MdiParent = Main
            Prn.Show() 'Load Print Controller
            Prn.InitTitles("LbCompDt  ErgDatesDt", "Εταιρεία  Ημερ/νίες")
            ' The first line starts with the employer and employee columns, padded to 31, 31 and
            ' 16 characters (78 in all). Later lines replace this with 78 spaces so the date
            ' columns stay aligned.
            Prnln = Strings.Left(ErgDt.Cepon.Text, 30) & New String(" ", 31 - Len(Strings.Left(ErgDt.Cepon.Text, 30))) _
            & ErgDt.Eepon.Text & New String(" ", 31 - Len(ErgDt.Eepon.Text)) _
            & Strings.Left(ErgDt.Eonoma.Text, 15) & New String(" ", 16 - Len(Strings.Left(ErgDt.Eonoma.Text, 15)))
            AdoRslt.MoveFirst()
            Do
                ' Dates are stored as YYYYMMDD and printed as DD/MM/YYYY plus a space, making each
                ' column 11 characters. A blank date gets 11 spaces.
                Prnln = Prnln _
                & Mid(AdoRslt.Fields(2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 1, 4) & " "
                If Trim(AdoRslt.Fields(3).Value) <> "" Then
                    Prnln = Prnln _
                    & Mid(AdoRslt.Fields(3).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 1, 4) & " "
                Else
                    Prnln = Prnln & New String(" ", 11)
                End If
                If Trim(AdoRslt.Fields(4).Value) <> "" Then
                    Prnln = Prnln _
                    & Mid(AdoRslt.Fields(4).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 1, 4) & " "
                Else
                    Prnln = Prnln & New String(" ", 11)
                End If
                If Trim(AdoRslt.Fields(5).Value) <> "" Then
                    Prnln = Prnln _
                    & Mid(AdoRslt.Fields(5).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(5).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(5).Value, 1, 4) & " "
                Else
                    Prnln = Prnln & New String(" ", 11)
                End If

                ' The leaving-reason code is printed as a 16-character label. Code 0 prints 16
                ' blanks.
                Select Case AdoRslt.Fields(6).Value
                    Case 0
                        Prnln = Prnln & New String(" ", 16)
                    Case 1
                        Prnln = Prnln & "Οικειοθελής     "
                    Case 2
                        Prnln = Prnln & "Απόλυση         "
                    Case 3
                        Prnln = Prnln & "Συνταξιοδότηση  "
                    Case 4
                        Prnln = Prnln & "Λήξη Σύμβασης   "
                    Case 5
                        Prnln = Prnln & "Αλλο            "
                End Select
                Call Prn.PutLine(Prnln & "1    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value)
                Prnln = New String(" ", 78)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Both statements depend on the If. They move the cursor back to just after the
            ' visible page, so paging continues from where it was.
            If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()
            Call Prn.FixTitles("Ευρετήριο Ημερομηνιών Εργαζομένων", 0, False)
            Call Prn.FixTitles("Εταιρεία                      |Επώνυμο                       |Ονομα          |Πρόσληψης |Αποχώρησης|Προυδ/ση  |Συμβατική |Αιτία Αποχώρησης|", 1, True)
            Call Prn.Initprint(139, 2, 0, 0, True, True, False, "", "Example Company", "")
            Call Prn.PictPages()
        Else
            ' With no records, nothing is printed and only error message 18 is shown.
            Call ErrMess(18, "", "", 0)
        End If
    End Sub
    Private Sub Metabolh()
        ' Row 0 is the header, and grid row r maps to RecNos(r−1).
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(14) = 2
            ' The key is Fields(0) and Fields(1), each padded to 10 characters, followed by
            ' Fields(2). For example, "AB" becomes "AB" plus eight spaces.
            Gcode(14) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
            & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            ErgDatesDt.MdiParent = Main
            ErgDatesDt.Show()
        End If
    End Sub
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default answer, so pressing Enter does not delete.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Ημερομηνιών") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                ' Only the code and key are stored here. No record is removed by this method
                ' itself.
                Ergasia(14) = 3
                Gcode(14) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
                & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
                ErgDatesDt.MdiParent = Main
                ErgDatesDt.Show()
            End If
        End If
    End Sub
    Private Sub Exodos()
        ' BeginInvoke delays Close until the current key or menu handler has returned, so the form
        ' is not closed in the middle of its own event.
        BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 5
        Grd.Rows = 15
        ' Makes the grid tall enough for 15 rows: the header height plus the grid line width in
        ' twips, times 15, scaled by the font size in tenths of a point.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width starts at 0 and grows in the loop by each column width plus one grid line,
        ' converting between twips and pixels.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Πρόσληψη" : Grd.ColWidth(I) = 1480
                Case 1
                    Grd.Text = "Αποχώρηση" : Grd.ColWidth(I) = 1480
                Case 2
                    Grd.Text = "Προειδοποίηση" : Grd.ColWidth(I) = 1924
                Case 3
                    Grd.Text = " Συμβατική" : Grd.ColWidth(I) = 1480
                Case 4
                    Grd.Text = "Αιτία Αποχώρησης" : Grd.ColWidth(I) = 2368
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' Bookmarks are reset before filling, so an empty recordset leaves every row marked empty.
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' BOF and EOF are both True only when the recordset has no rows. In that case only the
        ' headers remain.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub
    Private Sub GetNext()
        Cnt = 0
        ' Fills grid rows 1–14 from the current cursor position and leaves the cursor after the
        ' last record placed. Rows past EOF are blanked and get a zero bookmark.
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
                    If I <> Grd.Cols - 1 Then
                        ' Grid columns 0–3 show Fields(2)–(5), turning YYYYMMDD into DD/MM/YYYY. A
                        ' blank field leaves its cell empty.
                        If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then LinStr = LinStr & Mid(AdoRslt.Fields(I + 2).Value, 7, 2) & "/" & _
                        Mid(AdoRslt.Fields(I + 2).Value, 5, 2) & "/" & _
                        Mid(AdoRslt.Fields(I + 2).Value, 1, 4)
                    Else
                        ' The last column shows the reason label for Fields(6). Codes other than
                        ' 1–5 leave the cell empty.
                        Select Case AdoRslt.Fields(6).Value
                            Case 1
                                LinStr = LinStr & "Οικειοθελής     "
                            Case 2
                                LinStr = LinStr & "Απόλυση         "
                            Case 3
                                LinStr = LinStr & "Συνταξιοδότηση  "
                            Case 4
                                LinStr = LinStr & "Λήξη Συμβασης   "
                            Case 5
                                LinStr = LinStr & "Αλλο            "
                        End Select
                    End If
                    LinStr = LinStr & vbTab
                Next
                ' Clip fills the selected row from column 0 to the last column with the
                ' tab-separated values. The trailing tab is removed first.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                ' Four tabs give five empty cells, which clears any text left from the previous
                ' page.
                For I = 0 To Grd.Cols - 2 : LinStr = LinStr & vbTab : Next
                Grd.Clip = LinStr
            End If
        Loop
        Grd.Row = 1 : Grd.Col = 0 : Grd.RowSel = 1 : Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()
    End Sub
    Private Sub GetPrev()
        ' A zero RecNos(0) means the page is empty, so there is no position to page back from.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Steps back up to 14 records from the first visible one. For example, from record 20 it
        ' reaches record 6, and the page then shows records 6–19.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        ' From record 5 the loop hits BOF after 5 steps. MoveFirst then puts the cursor on record
        ' 1, so the page starts at the top.
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End Sub
    Private Sub NextPage()
        ' EOF here means GetNext already reached the end, so there is no further page.
        If AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub
    Private Sub NextRec()
        If AdoRslt.EOF Then Exit Sub
        ' Scrolls by one record: the page is rebuilt starting one record after the current first
        ' row. If that is EOF, the grid stays as it was.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then Call GetNext()
    End Sub
    Private Sub PrevRec()
        ' Scrolls back one record. At BOF, MoveFirst keeps the first record as the top row.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub
    Private Sub PrevPage()
        If AdoRslt.BOF Then Exit Sub
        Call GetPrev()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' Actions are chosen by the button's position in the toolbar, not by which button handler
        ' fired. Item 0 is hidden in Load.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 1 'Eisagogh
                Call Eisagogh()
            Case 2 'Metabolh
                Call Metabolh()
            Case 3 'Delete
                Call Delete()
            Case 4 'Prt
                Call PrtData()
            Case 5 'Antigrafh
                Call Antigrafh()
            Case 6 'PrevPage
                Call PrevPage()
            Case 7 'PrevLine
                ' Same edge handling as the Up and Down keys in KeyDown: at row 1 or row 14 the
                ' page scrolls by one record.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row : Call PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 8 'NextLine
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                Else
                    Call NextRec() : Grd.Row = 14 : Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 9 'NextPage
                Call NextPage()
            Case 10 'Exodos
                Gcode(14) = ""
                Call Exodos()
        End Select
    End Sub
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Uses the same key format as Metabolh and Delete, but stores action code 4.
            Ergasia(14) = 4
            Gcode(14) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) _
            & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            ErgDatesDt.MdiParent = Main
            ErgDatesDt.Show()
        End If
    End Sub
End Class
