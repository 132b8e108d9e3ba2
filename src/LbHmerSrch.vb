' Shows rows of the Hmerol table in a 14-row flexgrid, each with its Company.Cepon value, from one
' day before Sdate onward. A row appears when its Hetos is blank or equals Sdate's year, and when
' Scomp is set it must match that company or have a blank Ccode. One read-only recordset and the
' RecNos bookmark array are the paging state that every navigation routine shares. Its cursor
' always sits just past the last row shown. Keys, the toolbar and the right-click menu all lead to
' the same actions. Each action that opens LbHmerDt first sets Ergasia(29) to a mode code and
' Gcode(29) to a row key.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class LbHmerSrch
    Inherits System.Windows.Forms.Form

    Dim Sql As String
    Dim LinStr As String
    ''' <summary>
    ''' Shared loop counter used by Load, FixGrd and GetNext; their loops never nest, so sharing it
    ''' is harmless.
    ''' </summary>
    Dim I As Short
    ''' <summary>
    ''' Counts grid rows 1 to 14 in GetNext and steps moved back in GetPrev.
    ''' </summary>
    Dim Cnt As Byte
    ''' <summary>
    ''' Static read-only recordset that is reopened on activation; GetNext leaves its cursor on the
    ''' record after the last one shown, so NextPage can keep reading from there.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks for grid rows 1 to 14 (indices 0 to 13); a 0 marks an empty row, so actions on
    ''' that row do nothing.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' When False, the next Activated event skips the requery; PrtData clears it so that coming
    ''' back from the print window keeps the current page.
    ''' </summary>
    Dim Reload As Boolean
    ''' <summary>
    ''' Guards the one-time centring and Show in FixGrd.
    ''' </summary>
    Dim Loaded As Boolean

    Private Sub Eisagogh()

        ' Mode 1 with an empty key, unlike the other actions, which pass the selected row's key.
        Lbprog.Ergasia(29) = 1
        Lbprog.Gcode(29) = ""
        LbHmerDt.MdiParent = Main
        LbHmerDt.Show()

    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)


        ' Clicks on any child control bring this form to the front, except on controls whose names
        ' start with "Find" and on buttons.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click

        Me.Activate()

    End Sub

    Private Sub LbHmerSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order with GetNextControl to collect every control, nested ones included,
        ' so that each gets the shared click handler.
        Dim ctlList As New List(Of Control)
        Dim nextControl As Control = Me.GetNextControl(Me, True)
        ctlList.Add(nextControl)
        Do While nextControl IsNot Nothing
            nextControl = Me.GetNextControl(nextControl, True)
            If nextControl IsNot Nothing Then
                ctlList.Add(nextControl)
            End If
        Loop
        For Each ctrl As Control In ctlList
            AddHandler ctrl.Click, New EventHandler(AddressOf ForAll_Click)
        Next

        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)

        Reload = True
        Loaded = False

        ' Mode 0 means LbHmerDt was not opened from here, so FormClosing will not close it.
        Ergasia(29) = 0
        ' Starts with every grid row marked empty until the first Activated event fills them.
        For I = 0 To 13
            RecNos(I) = 0
        Next I

        ' The first toolbar item is hidden, so Tools_ButtonClick only sees indices 1 to 10.
        Tools.Items(0).Visible = False

    End Sub

    Private Sub LbHmerSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        ' Closes the detail form together with this one when an action here has opened it.
        If Ergasia(29) <> 0 Then
            LbHmerDt.Close()
        End If
        AdoRslt = Nothing
    End Sub

    Private Sub LbHmerSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' On the first activation the recordset is not open yet, so Close raises an error; Resume
        ' Next skips past it and the query still runs.
        On Error GoTo L0

        If Reload Then
            AdoRslt.Close()
            ' Hdate is compared as MMdd text against the day before Sdate, so the cutoff is
            ' inclusive of yesterday. Rows with a blank Hetos match every year.
            Sql = "Select Hmerol.*,Company.Cepon From Hmerol Left Outer Join Company On Hmerol.Ccode=Company.Ccode " & _
                  "Where Hdate>='" & Format(DateTime.FromOADate(Sdate.ToOADate - 1), "MMdd") & "' And (Rtrim(Hetos)='' Or Hetos='" & Year(Sdate) & "')"
            If Scomp <> "" Then
                ' Rows with a blank Ccode are shared ones and stay visible whatever company is
                ' selected.
                Sql &= " And (Hmerol.Ccode='" & Replace(Scomp, "'", "''") & "' Or Rtrim(Hmerol.Ccode)='')"
            End If
            Sql &= "Order By Hdate,Hetos,Hmerol.Ccode"
            ' A static cursor is what lets Bookmark,
            ' MovePrevious and RecordCount work here.
            AdoRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Call FixGrd()
        End If

        ' Re-arms the requery, so any later activation reloads the data unless PrtData clears the
        ' flag again.
        Reload = True

        On Error GoTo 0
        Exit Sub

L0:
        Resume Next

    End Sub

    Private Sub LbHmerSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits: 1 is Shift, 2 is Ctrl, 4 is Alt.
        ' The function keys only act with no modifier held.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    eventArgs.Handled = True
                    Gcode(29) = ""
                    Call Exodos()
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Call Metabolh()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Moving up from the top row scrolls the window back by one record instead of
                    ' leaving the grid.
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
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' Moving down from row 14 scrolls the window forward by one record, and the
                    ' selection stays on the bottom row.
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
        ' Ctrl+P prints as F7 does.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            Call PrtData()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Call Metabolh()
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Button value 2 is the right mouse button; PopSelected numbers the menu entries from 1 in
        ' PopStr order.
        If eventArgs.button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1 : Call Eisagogh()
                Case 2 : Call Metabolh()
                Case 3 : Call Delete()
                Case 4 : Call PrtData()
                Case 5 : Call Antigrafh()
                Case 6 : Gcode(29) = "" : Call Exodos()
            End Select
        End If
    End Sub

    Private Sub PrtData()
        Dim Prn As Lbprint
        Dim OutStr As String
        Dim BlankStr As String
        Dim PosPbrk As Short

        Prn = New Lbprint

        ' Stops the Activated event that follows the print window from requerying and resetting
        ' the grid.
        Reload = False

        If AdoRslt.RecordCount > 0 Then
            Prn.MdiParent = Main
            Prn.Show()
            Prn.InitTitles("LbCompDt", "Εταιρεία")

            ' Prints every record of the query, not only the page shown, so the cursor is moved
            ' and restored afterwards.
            AdoRslt.MoveFirst()

            Do

                ' Fixed-width line: 5-character date, 4 spaces, year padded to 5, Fields(4) padded
                ' to 41 (blank if null), then the Fields(3) text.
                BlankStr = New String(" ", 41)
                If Not IsDBNull(AdoRslt.Fields(4).Value) Then
                    BlankStr = AdoRslt.Fields(4).Value & New String(" ", 41 - Len(AdoRslt.Fields(4).Value))
                End If
                OutStr = Mid(AdoRslt.Fields(0).Value, 3, 2) + "/" + Mid(AdoRslt.Fields(0).Value, 1, 2) & "    " & AdoRslt.Fields(1).Value & New String(" ", 5 - Len(AdoRslt.Fields(1).Value)) & BlankStr
                BlankStr = AdoRslt.Fields(3).Value
                Do
                    ' Replaces each CRLF in the text with one space so each record prints on one
                    ' line; the text is then cut or padded to exactly 80 characters.
                    PosPbrk = InStr(1, BlankStr, vbCrLf)
                    If PosPbrk Then
                        BlankStr = Strings.Left(BlankStr, PosPbrk - 1) + " " + Mid(BlankStr, PosPbrk + 2, 80)
                    End If
                Loop While PosPbrk <> 0
                BlankStr = Strings.Left(BlankStr, 80)
                OutStr = OutStr & BlankStr & New String(" ", 80 - Len(BlankStr))
                ' The company code goes as a separate argument, blank when it trims to nothing.
                Prn.PutLine(OutStr & "1    ", IIf(Trim(AdoRslt.Fields(2).Value) = "", "", AdoRslt.Fields(2).Value))

                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF()
            ' Puts the cursor back just past the last row shown, where GetNext left it. If row 14
            ' was empty, the loop has already left it at EOF, which matches as well.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            Prn.FixTitles("Ημερολογιακό Ευρετήριο Υποχρεώσεων", 0, False)
            Prn.FixTitles("Ημερ/νια|Ετος|Εταιρεία                                |Υποχρέωση                                                                       |", 1, True)

            Prn.Initprint(136, 2, 0, 0, True, True, False, "", "Sample Trading Ltd", "")
            Call Prn.PictPages()
        Else
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Metabolh()

        If Grd.Row = 0 Then Exit Sub

        ' Grid row n maps to RecNos(n-1) because row 0 is the header.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(29) = 2
            ' Builds the key as Fields(0), then Fields(1) padded to 4 characters, then Fields(2);
            ' a 2-character Fields(1) gets two spaces.
            Gcode(29) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & New String(" ", 4 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            LbHmerDt.MdiParent = Main
            LbHmerDt.Show()
        End If

    End Sub

    Private Sub Delete()

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then

            ' Only asks for confirmation here; the deletion itself is left to LbHmerDt, opened
            ' with mode 3 and the row key.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", vbCritical + vbYesNo + vbDefaultButton2, "Διαγραφή Ημερομηνιών") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(29) = 3
                Gcode(29) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & New String(" ", 4 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
                LbHmerDt.MdiParent = Main
                LbHmerDt.Show()
            End If

        End If

    End Sub

    Private Sub Exodos()

        ' Defers Close until the current key or click handler has returned, so the form is not
        ' torn down while its own event is still running.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))

    End Sub

    Private Sub FixGrd()

        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        ' One fixed header row plus the 14 data rows that RecNos tracks.
        Grd.Rows = 15
        ' Sizes the grid to 15 row heights plus grid lines, scaled by the font size over 10
        ' points.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' Width is rebuilt below as the sum of the column widths in twips plus one grid line each,
        ' then converted to pixels.
        Grd.Width = 0

        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Ημερ/νία"
                    Grd.set_ColWidth(I, 1184)
                Case 1
                    Grd.Text = "Ετος"
                    Grd.set_ColWidth(I, 592)
                Case 2
                    Grd.Text = "Εταιρεία"
                    Grd.set_ColWidth(I, 5920)
                Case 3
                    Grd.Text = "Υποχρέωση"
                    Grd.set_ColWidth(I, 5920)
            End Select
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I

        ' Widens the form when the grid does not fit, so that no column is clipped.
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If

        If Not Loaded Then
            ' Centred horizontally and placed a third of the way down the main window's client
            ' area.
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 3
            MyBase.Show()
            Loaded = True
        End If

        ' BOF and EOF both true means the query returned no rows, and the grid then keeps only its
        ' headers.
        If Not (AdoRslt.BOF And AdoRslt.EOF) Then
            Call GetNext()
        End If

    End Sub

    Private Sub GetNext()
        Dim Pbrk As String
        Dim PosPbrk As Short

        Cnt = 0

        ' Fills rows 1 to 14 from the current cursor position, saving each row's bookmark and then
        ' stepping forward.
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

                    Select Case I
                        Case 0
                            ' Fields(0) holds MMdd text, so a value with characters ABCD shows as
                            ' CD/AB.
                            LinStr &= Mid(AdoRslt.Fields(0).Value, 3, 2) + "/" + Mid(AdoRslt.Fields(0).Value, 1, 2)
                        Case 1
                            LinStr += AdoRslt.Fields(1).Value
                        Case 2
                            LinStr += IIf(Not IsDBNull(AdoRslt.Fields(4).Value), AdoRslt.Fields(4).Value, " ")
                        Case 3
                            ' Cuts to 40 characters before joining lines, so each CRLF removed
                            ' shortens the text shown.
                            Pbrk = Strings.Left(AdoRslt.Fields(3).Value, 40)
                            Do
                                PosPbrk = InStr(1, Pbrk, vbCrLf)
                                If PosPbrk Then
                                    Pbrk = Strings.Left(Pbrk, PosPbrk - 1) + " " + Mid(Pbrk, PosPbrk + 2, 40)
                                End If
                            Loop While PosPbrk <> 0
                            LinStr &= Pbrk
                    End Select
                    LinStr &= vbTab
                Next I
                ' Clip writes tab-separated cells across the selected row; the last tab is dropped
                ' so no empty extra cell is written.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Past the end, rows are blanked with 3 tabs (4 empty cells) and marked empty in
                ' RecNos.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr &= vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop

        ' Leaves the first row selected, which resets the selection after every page change.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()

    End Sub

    Private Sub GetPrev()

        ' A zero top bookmark means the grid is empty, so there is nothing to page back from.
        If RecNos(0) = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0

        ' Steps back up to 14 records from the top row; hitting BOF means fewer than a full page
        ' came before it, so the cursor is clamped to the first record.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If

        Call GetNext()

    End Sub

    Private Sub NextPage()

        ' EOF here means the last page is already on screen, because GetNext leaves the cursor at
        ' EOF when it runs out of rows.
        If Not AdoRslt.EOF() Then
            Call GetNext()
        End If

    End Sub

    Private Sub NextRec()

        If Not AdoRslt.EOF Then
            ' Scrolls by one record by restarting the page one record after the current top row.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            ' Does not scroll when the top row is the last record.
            If Not AdoRslt.EOF Then
                Call GetNext()
            End If
        End If

    End Sub

    Private Sub PrevRec()

        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            ' When the top row is already the first record, MovePrevious hits BOF and the page is
            ' simply redrawn from the first record.
            If AdoRslt.BOF Then
                AdoRslt.MoveFirst()
            End If
            Call GetNext()
        End If

    End Sub

    Private Sub PrevPage()

        If Not AdoRslt.BOF() Then
            Call GetPrev()
        End If

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button11.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click

        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender

        ' Actions are chosen by the item's position in the toolbar, so reordering the items
        ' changes which action each button runs.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 1 : Call Eisagogh()
            Case 2 : Call Metabolh()
            Case 3 : Call Delete()
            Case 4 : Call PrtData()
            Case 5 : Call Antigrafh()
            Case 6 : Call PrevPage()
            Case 7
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
            Case 9 : Call NextPage()
            Case 10 : Gcode(29) = "" : Call Exodos()
        End Select

    End Sub

    Private Sub Antigrafh()

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4, with the same row key as Metabolh and Delete.
            Ergasia(29) = 4
            Gcode(29) = AdoRslt.Fields(0).Value & AdoRslt.Fields(1).Value & New String(" ", 4 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            LbHmerDt.MdiParent = Main
            LbHmerDt.Show()
        End If

    End Sub

End Class
