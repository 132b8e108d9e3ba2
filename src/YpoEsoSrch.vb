' Shows a paged pick list of the Ypo records whose Ccode matches MisEsoDt.Ccode2, each joined to
' its Company name, and returns the chosen row through Gcode(45). Each activation reopens the
' recordset, and FixGrd then lays out the grid and draws the first page. GetNext is the only
' routine that writes data rows. The scrolling routines first move the cursor, usually from the
' top row's bookmark in RecNos(0), and then call GetNext. RecNos keeps one bookmark per visible
' row, and Epilogh reads it back to position the cursor before closing the form through Exodos.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class YpoEsoSrch

    ''' <summary>
    ''' Text for one grid row, rebuilt for each row in GetNext and assigned through Grd.Clip.
    ''' </summary>
    Private LinStr As String
    ''' <summary>
    ''' Loop counter shared by Load, FixGrd and GetNext; none of these loops runs inside another.
    ''' </summary>
    Private I As Short
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' One bookmark per data row 1 to 14 (index is row minus 1); 0 marks a row with no record.
    ''' </summary>
    Private RecNos(13) As Object
    ''' <summary>
    ''' Cnt counts rows in GetNext and backward steps in GetPrev; Pos is the slot FindNextWind
    ''' returns, with 255 meaning no slot.
    ''' </summary>
    Private Cnt, Pos As Byte
    ''' <summary>
    ''' True makes the next activation requery; a failed requery sets it False so the following
    ''' activation does not retry straight away.
    ''' </summary>
    Private Reload As Boolean

    ''' <summary>
    ''' Attached to every control in Load; a click on any control that is neither a Button nor named
    ''' with a leading "Find" calls Activate on the form.
    ''' </summary>
    Private Sub ForAll_Click(sender As System.Object, e As System.EventArgs)
        With sender
            If Microsoft.VisualBasic.Left(.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then
                Call Activate()
            End If
        End With
    End Sub

    Private Sub Frm_Click(sender As System.Object, e As System.EventArgs) Handles Me.Click
        Call Activate()
    End Sub

    Private Sub YpoEsoSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim aList As New List(Of Windows.Forms.Control)

        ' Walks the tab order starting from the form so every control gets the ForAll_Click
        ' handler.
        Dim aControl As Windows.Forms.Control = Me.GetNextControl(Me, True)
        aList.Add(aControl)
        While Not aControl Is Nothing
            aControl = Me.GetNextControl(aControl, True)
            If Not aControl Is Nothing Then aList.Add(aControl)
        End While

        For Each tControl As Control In aList
            AddHandler tControl.Click, AddressOf ForAll_Click
        Next
        '----------------------------
        Call FindNextWind(True, Pos)

        ' With no slot (255) the form is centred in MainClWid by MainClHei; otherwise its stored
        ' WinPos position, kept in twips, is converted to pixels.
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        '---------------------------------------
        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        Reload = True
        '----------------
        Ergasia(5) = 0
        '-------------------
        For I = 0 To 13
            ' Zeroed bookmarks make Epilogh treat every row as empty until GetNext fills them.
            RecNos(I) = 0
        Next
    End Sub

    Private Sub YpoEsoSrch_FormClosing(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Pos <> 255 Then
            ' Clears this form's stored position when it closes.
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        '------------------------------------
        If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
        AdoRslt = Nothing
        '---------
        If Ergasia(5) <> 0 Then YpoDt.Close()
    End Sub

    Private Sub YpoEsoSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = Windows.Forms.FormWindowState.Minimized Then Exit Sub
        '-------------------------------------------------------------------------------
        On Error GoTo L0
        If Reload Then
            If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            ' Requeries on each activation so the list follows the current MisEsoDt.Ccode2 text,
            ' with single quotes doubled to keep the SQL literal intact. The static cursor
            ' supplies the bookmarks and backward moves that paging uses. The last, unnamed column
            ' is the company name shown in grid column 0.
            AdoRslt.Open("Select Ypo.*,Rtrim(Company.Cepon) + ' ' + Rtrim(Company.Conoma) From Ypo Inner Join Company On Ypo.Ccode = Company.Ccode Where Ypo.Ccode='" & Replace(MisEsoDt.Ccode2.Text, "'", "''") & "' Order By Ypo.Ccode,Ypo.Ycode", EsoCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockPessimistic)
            ' Must follow the Open because FixGrd sizes column 2 from Fields(2).DefinedSize.
            Call FixGrd()
        End If
        Reload = True
        On Error GoTo 0
        Exit Sub
L0:
        ' The next activation skips the requery and sets Reload back to True at its end.
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Exclamation)
    End Sub

    Private Sub YpoEsoSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True
                Call Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(45) = ""
                Call Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' On the top row the selection stays on row 1 and PrevRec scrolls back one record;
                ' Col 0 through ColSel 2 then highlights the whole row.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1
                    Grd.RowSel = Grd.Row
                    Call PrevRec()
                End If
                Grd.Col = 0
                Grd.ColSel = 2
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' On row 14 NextRec shifts the window forward one record; Row is set to 14 again
                ' because GetNext leaves row 1 selected.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1
                    Grd.RowSel = Grd.Row
                Else
                    Call NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0
                Grd.ColSel = 2
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True
                Call PrevPage()
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True
                Call NextPage()
        End Select
    End Sub

    Private Sub Epilogh()

        If Grd.Row = 0 Then Exit Sub

        ' Row 0 is the header; a 0 bookmark means an empty row, so nothing is returned.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Field 0 is padded with spaces to 10 characters before field 1 is appended, e.g. "AB"
            ' and "001" give "AB", eight spaces, then "001".
            Gcode(45) = AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value
            Call Exodos()
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Call Epilogh()
    End Sub

    Private Sub Exodos()
        ' BeginInvoke queues the Close so it runs after the current key, click or double-click
        ' handler has returned.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
    End Sub

    Private Sub FixGrd()
        Grd.Clear()

        Grd.Redraw = True
        Grd.Cols = 3
        ' One header row plus 14 data rows, matching the 14 RecNos entries.
        Grd.Rows = 15
        With Grd
            '-Sizing and Repositioning Controls
            Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY() * Grd.Font.SizeInPoints / 10))
            Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
            Grd.Left = 0

            '---
            Grd.Row = 0
            Grd.Width = 0
            For I = 0 To Grd.Cols - 1
                Grd.Col = I

                Select Case I
                    Case 0
                        Grd.Text = "Εταιρεία"
                        Grd.ColWidth(I) = 4440
                    Case 1
                        Grd.Text = "Κωδικός"
                        Grd.ColWidth(I) = 1036
                    Case 2
                        Grd.Text = "Διεύθυνση"
                        ' The address column grows with field 2's defined size at 148 twips per
                        ' character, e.g. size 40 gives 5920 twips.
                        Grd.ColWidth(I) = AdoRslt.Fields(2).DefinedSize * 148
                End Select
                '----------
                Grd.ColAlignment(I) = 0
                Grd.FixedAlignment(I) = 0
                ' Grid width starts at 0 and adds each column plus one grid line, computed in
                ' twips.
                Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
            Next
            '-
            If Grd.Width > Me.ClientRectangle.Width Then
                Me.Width = Grd.Width + 20
            End If
        End With
        '------------------------------------
        If AdoRslt.BOF And AdoRslt.EOF Then
        Else
            ' An empty result leaves only the header and blank rows.
            Call GetNext()
        End If
        Grd.Focus()
    End Sub
    '-----------------------

    Private Sub NextPage()
        If AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub GetNext()

        ' Fills rows 1 to 14 from the current cursor and leaves it just past the last shown record
        ' or at EOF, where NextPage continues from.
        Cnt = 0
        Do While Not (Cnt = 14)
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            ' Selecting the full row first lets the tab-separated Clip string spread over its
            ' three cells.
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                '-
                '-------
                If AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value <> "" Then LinStr = LinStr & AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value
                LinStr = LinStr & vbTab
                '-------
                If AdoRslt.Fields(1).Value <> "" Then LinStr = LinStr & AdoRslt.Fields(1).Value
                LinStr = LinStr & vbTab
                '-------
                If AdoRslt.Fields(2).Value <> "" Then LinStr = LinStr & AdoRslt.Fields(2).Value
                LinStr = LinStr & vbTab
                '-------
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Len(LinStr) - 1)
                '-
                AdoRslt.MoveNext()
            Else
                ' Past the end the row gets bookmark 0 and two tabs, which blank its three cells.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next
                '--
                Grd.Clip = LinStr
                '--
                '--
            End If
        Loop
        '-----------
        Grd.Row = 1 : Grd.Col = 0
        Grd.RowSel = 1 : Grd.ColSel = 2
        Grd.Refresh()
        '----------
    End Sub

    Private Sub GetPrev()

        ' Steps back up to 14 records from the top row. With the 20th record on top, the page
        ' becomes records 6 to 19. With the 5th record on top, the fifth step reaches BOF and
        ' MoveFirst shows records 1 to 14.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do While Not (AdoRslt.BOF Or Cnt = 14)
            '--
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If
        Call GetNext()
    End Sub

    Private Sub NextRec()

        ' EOF after GetNext means the last record is already shown, so the window does not move;
        ' otherwise it restarts one record after the current top.
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then Call GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        ' Starts one record before the current top; at the first record MovePrevious reaches BOF
        ' and MoveFirst redraws the same page.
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

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Button As System.Windows.Forms.ToolStripItem = eventSender
        ' The action depends on the button's position in its owning tool strip, not on which
        ' ButtonN raised the event. Positions 1 to 5 do nothing, 6 to 9 match PageUp, Up, Down and
        ' PageDown, and 10 matches Escape.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0
                Call Epilogh()
            Case 1
            Case 2
            Case 3
            Case 4
            Case 5
            Case 6
                Call PrevPage()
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
                Grd.ColSel = 2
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
                Grd.ColSel = 2
            Case 9
                Call NextPage()
            Case 10
                Gcode(45) = ""
                Call Exodos()
        End Select
    End Sub
End Class
