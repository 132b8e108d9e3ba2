Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class ErgPlhrSrch
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Scratch buffer that GetNext uses to build one grid row as tab-separated cells before
	''' assigning it to Grd.Clip.
	''' </summary>
	Dim LinStr As String
	''' <summary>
	''' Form-level loop counter shared by Load, FixGrd and GetNext, so none of these loops may call
	''' another of them while its own loop is running.
	''' </summary>
	Dim I As Short
	Dim Cnt As Byte
	''' <summary>
	''' Payment rows for the one company and employee pair taken from Gcode(11); the grid pages
	''' through this cursor and reads it by bookmark.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Bookmarks of the records shown in grid rows 1 to 14, so grid row r maps to RecNos(r - 1). A
	''' value of 0 marks an empty row, and the actions on the selected row test for it.
	''' </summary>
	Dim RecNos(13) As Object
	''' <summary>
	''' When True, the next Activated event reruns the query and rebuilds the grid. PrtData clears
	''' it so that returning from the print form keeps the current page.
	''' </summary>
	Dim Reload As Boolean
	
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Eisagogh()

        ' Opening the detail form in mode 1 is skipped when the last record's field 3 is blank
        ' after trimming. An empty recordset always opens it.
        If AdoRslt.RecordCount > 0 Then
            AdoRslt.MoveLast()
            If Trim(AdoRslt.Fields(3).Value) = "" Then GoTo L50
        End If
        ' Mode 1 with an empty Gcode(27) is what this form hands to ErgPlhrDt; Metabolh, Delete
        ' and Antigrafh pass modes 2, 3 and 4 with a record key.
        Ergasia(27) = 1
        Gcode(27) = ""
        ErgPlhrDt.MdiParent = Main
        ErgPlhrDt.Show()
L50:

    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicking anywhere on the form activates it, except on controls whose name starts with
        ' "Find" and on buttons.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Activate()
    End Sub

	Private Sub ErgPlhrSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' GetNextControl walks the controls in tab order, including nested ones, so every control
        ' gets the shared click handler.
        Dim col As New List(Of Control)
        Dim ctl As Control
        ctl = GetNextControl(Me, True)
        col.Add(ctl)
        Do Until ctl Is Nothing
            ctl = GetNextControl(ctl, True)
            If Not ctl Is Nothing Then col.Add(ctl)
        Loop
        For Each CTL In col
            AddHandler CTL.Click, AddressOf ForAll_Click
        Next
        ' Centres the form inside the main window's client area.
        Left = CInt((MainClWid - Width) / 2)
        Top = CInt((MainClHei - Height) / 2)

        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)

        ' Set before the first Activated event so that it opens the recordset and builds the grid.
        Reload = True

        ' Zero here means no detail form was opened from this form, so FormClosing leaves
        ' ErgPlhrDt alone.
        Ergasia(27) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Hides toolbar item 0; Tools_ButtonClick dispatches on item indexes 1 to 10.
        Tools.Items(0).Visible = False

    End Sub

    Private Sub ErgPlhrSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing

        ' Any nonzero mode means ErgPlhrDt was shown from here, so it is closed together with this
        ' form.
        If Ergasia(27) Then
            ErgPlhrDt.Close()
        End If

    End Sub

    Private Sub ErgPlhrSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        ' Errors are skipped and execution resumes. On the first activation, closing the recordset
        ' before it has ever been opened fails with an ADO error, and that error is skipped too.
        On Error GoTo L1
        If Reload Then
            AdoRslt.Close()
            ' Gcode(11) holds two 10-character keys: characters 1 to 10 give Ccode and characters
            ' 11 to 20 give Ecode. Each key is trimmed and has single quotes doubled before it
            ' goes into the SQL text.
            AdoRslt.Open("Select * From ErgPlhr Where " & "Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' Order By Ccode,Ecode,Petos,Pmon", MisCon, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockOptimistic)
            FixGrd()
        End If
        ' Reset after every activation, so only one activation is skipped after PrtData clears the
        ' flag.
        Reload = True
        Exit Sub
L1:
        Resume Next
    End Sub

    Private Sub ErgPlhrSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier flags above bit 16, so dividing by &H10000 gives 1 for Shift,
        ' 2 for Ctrl and 4 for Alt. Plain keys are handled only when this is 0.
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(27) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Return
                    Metabolh()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Inside the 14 visible rows only the selection moves. At row 1, PrevRec
                    ' scrolls the page back by one record instead.
                    If Grd.Row > 1 Then
                        Grd.Row = Grd.Row - 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' Row 14 is the last data row; beyond it NextRec scrolls forward by one record
                    ' and the selection stays on row 14.
                    If Grd.Row < 14 Then
                        Grd.Row = Grd.Row + 1
                        Grd.RowSel = Grd.Row
                    Else
                        NextRec()
                        Grd.Row = 14
                        Grd.RowSel = Grd.Row
                    End If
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
        End If

        ' Shift = 2 means Ctrl alone, so Ctrl+P prints just like F7.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub
	
	
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick

        Metabolh()

    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button 2 is the right mouse button. PopStr lists the menu entries separated by "|", and
        ' PopSelected returns the chosen entry's 1-based position.
        If eventArgs.button = 2 Then
            PopStr = "Εισαγωγή|" & "Μεταβολή|" & "Διαγραφή|" & "Εκτύπωση|" & "Αντιγραφή|" & "Εξοδος|"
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
                    Gcode(27) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub PrtData()
        Dim PrtHdr As String
        Dim PrtLine As String
        Dim PrtFrm As New Lbprint
        ' Keeps the current grid page when this form is activated again after the print form
        ' closes.
        Reload = False

        If AdoRslt.RecordCount > 0 Then
            PrtFrm.MdiParent = Main
            PrtFrm.Show()
            PrtFrm.InitTitles("LbCompDt  " & "ErgPlhrDt", "Εταιρεία  " & "Πληρωμές")

            ' Header text for the first printed line only. Its three fields are padded to 41, 31
            ' and 16 columns, 88 in all, and the later lines use Space(88) in the same place.
            PrtLine = ErgDt.Cepon.Text & Space(41 - Len(ErgDt.Cepon.Text)) & ErgDt.Eepon.Text & Space(31 - Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & Space(16 - Len(ErgDt.Eonoma.Text))
            AdoRslt.MoveFirst()
            Do
                ' Each record adds field 2, four spaces, field 5 right-aligned in two columns,
                ' then fields 3 and 4.
                PrtLine = PrtLine & CStr(AdoRslt.Fields(2).Value) & "    " & Space(2 - Len(CStr(AdoRslt.Fields(5).Value))) & CStr(AdoRslt.Fields(5).Value) & " "
                ' Amounts are stored in hundredths. For example, 123456 is formatted as
                ' "1,234.56", eight characters, and two spaces pad it to 10.
                PrtHdr = Format(AdoRslt.Fields(3).Value / 100, "#,###,##0.00")
                PrtHdr = Space(10 - Len(PrtHdr)) & PrtHdr
                PrtLine = PrtLine & PrtHdr & " "
                PrtHdr = Format(AdoRslt.Fields(4).Value / 100, "#,###,##0.00")
                PrtHdr = Space(10 - Len(PrtHdr)) & PrtHdr
                PrtLine = PrtLine & PrtHdr
                PrtFrm.PutLine(PrtLine & "1    ", AdoRslt.Fields(0).Value & Space(47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value))
                PrtLine = Space(88)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The cursor is put back after the last row shown, where GetNext left it.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            PrtFrm.FixTitles("Ευρετήριο Πληρωμών Εργαζομένων", 0, False)
            PrtFrm.FixTitles("Εταιρεία                                |" & "Επώνυμο                       |" & "Ονομα          |Ετος|Μήνας|Πληρ.Ετους|Πληρ.Προηγ|", 1, True)
            ' The 121 passed first matches the width of the printed line.
            PrtFrm.Initprint(121, 2, 0, 0, True, True, False, "", "Demo Company", "")
            PrtFrm.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Metabolh()

        ' Row 0 is the header row, and a RecNos entry of 0 is an empty row; both are ignored.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(27) = 2
            ' Builds the key of the selected record: fields 0 and 1 each padded to 10 characters,
            ' then fields 2 and 5 joined. For example, "AB", "X", 2020 and 3 give "AB" plus 8
            ' spaces, "X" plus 9 spaces, and "20203".
            Gcode(27) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(5).Value)
            ErgPlhrDt.MdiParent = Main
            ErgPlhrDt.Show()
        End If

    End Sub

    Private Sub Delete()

        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) = 0 Then Exit Sub
        ' The default button is No, so pressing Enter cancels. The record is only handed to the
        ' detail form in mode 3.
        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + vbDefaultButton2, "Διαγραφή Ημερομηνιών") <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        AdoRslt.Bookmark = RecNos(Grd.Row - 1)
        Ergasia(27) = 3
        Gcode(27) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(5).Value)
        ErgPlhrDt.MdiParent = Main
        ErgPlhrDt.Show()

    End Sub

    Private Sub Exodos()
        ' The close is queued rather than called directly, so it runs after the current key, menu
        ' or button handler has returned.
        BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))

    End Sub

    Private Sub FixGrd()

        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        ' One fixed header row plus 14 data rows, matching the 14 entries of RecNos.
        Grd.Rows = 15

        ' Height for 15 rows, each row 0 height plus one grid line converted to twips, scaled by
        ' the font size over 10.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width is rebuilt from zero by adding each column width plus one grid line inside the
        ' loop below.
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Ετος"
                    Grd.ColWidth(I) = 740
                Case 1
                    Grd.Text = "Μήνας"
                    Grd.ColWidth(I) = 740
                Case 2
                    Grd.Text = "Πληρωτέο Ετους"
                    Grd.ColWidth(I) = 1924
                Case 3
                    Grd.Text = "Πληρ.Προηγ.Ετους"
                    Grd.ColWidth(I) = 2220
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next

        ' The form is widened only when the grid does not fit; it is never narrowed.
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20

        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' With an empty recordset every RecNos entry stays 0, so all row actions do nothing.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        GetNext()

    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 starting at the current cursor position and leaves the cursor just after
    ''' the last record shown, or at EOF. NextPage depends on that position to continue.
    ''' </summary>
    Private Sub GetNext()

        Cnt = 0
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            ' Once the records run out, the remaining rows are blanked with Cols - 1 tabs, which
            ' is three empty-cell separators for the four columns.
            If AdoRslt.EOF Then
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next
                Grd.Clip = LinStr
            Else
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                Dim PrtHdr As String
                For I = 0 To Grd.Cols - 1
                    Select Case I
                        Case 0
                            LinStr = LinStr & CStr(AdoRslt.Fields(2).Value)
                        Case 1
                            LinStr = LinStr & CStr(AdoRslt.Fields(5).Value)
                        Case Else
                            ' For columns 2 and 3, I + 1 reads fields 3 and 4. The value is
                            ' divided by 100 and right-aligned in 12 characters.
                            PrtHdr = Format(AdoRslt.Fields(I + 1).Value / 100, "#,###,##0.00")
                            PrtHdr = Space(12 - Len(PrtHdr)) & PrtHdr
                            LinStr = LinStr & PrtHdr
                    End Select
                    LinStr = LinStr & vbTab
                Next
                ' Drops the trailing tab so the clip has exactly one cell per column.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            End If
        Loop
        ' After every refill the selection returns to the first data row.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()

    End Sub

    Private Sub GetPrev()

        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Steps back at most 14 records from the first shown row. For example, if the first shown
        ' record is the 5th, four moves reach the 1st and the fifth hits BOF at Cnt = 5. MoveFirst
        ' then shows records 1 to 14.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If
        GetNext()

    End Sub

    Private Sub NextPage()

        ' EOF means the last record is already on screen, so there is no further page.
        If AdoRslt.EOF Then Exit Sub
        GetNext()

    End Sub

    Private Sub NextRec()

        If AdoRslt.EOF Then Exit Sub
        ' Starting one record after the first shown row scrolls the page forward by one. The EOF
        ' checks stop scrolling once the last record is in view.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()

    End Sub

    Private Sub PrevRec()

        ' Stepping back one record from the first shown row scrolls the page back by one; at the
        ' start of the data MoveFirst keeps the same page.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then
                AdoRslt.MoveFirst()
            End If
            GetNext()
        End If

    End Sub

    Private Sub PrevPage()

        If AdoRslt.BOF Then Exit Sub
        GetPrev()

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender


        ' Dispatches on the button's position in its toolbar rather than on which handler was
        ' wired. Index 0 is hidden in Load.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 1 'Eisagogh
                Eisagogh()
            Case 2 'Metabolh
                Metabolh()
            Case 3 'Delete
                Delete()
            Case 4 'Print
                PrtData()
            Case 5 'Copy
                Antigrafh()
            Case 6 'Previous page
                PrevPage()
            Case 7 'Previous record
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 8 'Next record
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = Grd.Cols - 1
            Case 9 'Next page
                NextPage()
            Case 10 'Exit
                Gcode(27) = ""
                Exodos()
        End Select

    End Sub

    Private Sub Antigrafh()

        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 passes the selected record's key in Gcode(27), built the same way as in
            ' Metabolh.
            Ergasia(27) = 4
            Gcode(27) = AdoRslt.Fields(0).Value & Space(10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value) & CStr(AdoRslt.Fields(5).Value)
            ErgPlhrDt.MdiParent = Main
            ErgPlhrDt.Show()
        End If

    End Sub

End Class
