' Shows the KalPer table as a 14-row paged grid of code and description, lets the user move
' through it, search it by code and print it, and returns the chosen code in Gcode(30) when the
' form closes. Escape and the exit commands clear Gcode(30) instead. The form shares one static,
' read-only recordset with all its handlers. RecNos keeps the bookmarks of the rows now shown, and
' every scroll command places the cursor and then calls GetNext to redraw. The Reload flag decides
' whether activating the form reopens the recordset.
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support

Public Class KalPer

    Public Sub New()

        ' This call is necessary by the Windows Form Designer.
        InitializeComponent()

        ' Assign mdi parent of this form
        Me.MdiParent = Main
        Main.Show()

        ' Add any initialization after the InitializeComponent() call
    End Sub

    Dim AdoRslt As New ADODB.Recordset, Cnt As Byte, I As Short
    ''' <summary>
    ''' RecNos(k) holds the bookmark of grid row k+1, and 0 marks an empty row. LinStr builds one
    ''' tab-separated grid row.
    ''' </summary>
    Private LinStr As String, RecNos(13) As Object
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clicks on controls other than buttons or the ones named Find bring this form to the
        ' front in the MDI parent.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub KalPer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Connect the forms click to it's controls
        Dim CtrlList As New List(Of Control)
        ' Walks the tab order from the form itself, so the list covers nested controls as well as
        ' the form's own.
        Dim Ctrl As Control = Me.GetNextControl(Me, True)
        CtrlList.Add(Ctrl)
        While Not Ctrl Is Nothing
            Ctrl = Me.GetNextControl(Ctrl, True)
            If Not Ctrl Is Nothing Then CtrlList.Add(Ctrl)
        End While
        For Each Ctrl In CtrlList
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next Ctrl

        ' Centres the form in the main window's client area.
        Left = (Lbmodule.MainClWid - Width) / 2
        Top = (Lbmodule.MainClHei - Height) / 2

        Lbmodule.FixColors(Me)
        Lbmodule.LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Tools.Items(1).Visible = False
        Tools.Items(2).Visible = False
        Tools.Items(3).Visible = False
        ' Toolbar items 1, 2, 3 and 5 have no handler case in Tools_ButtonClick, so they are
        ' hidden.
        Tools.Items(5).Visible = False

        ' First time Initializations
        For I = 0 To 13 : RecNos(I) = 0 : Next I

        ' Makes the first Activated event open the recordset and fill the grid.
        Reload = True

    End Sub
    Private Sub KalPer_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        AdoRslt.Close()                    ' ΣΤΕΓΑΕΙ ΑΠΟ ΤΗΝ ΜΕΤΑΒΗΤΗ
        AdoRslt = Nothing
    End Sub
    Private Reload As Boolean
    Private Sub KalPer_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Closing a recordset that was never opened would raise an error, which Resume Next
        ' ignores. Only errors from the open and fill steps reach Xeth.
        On Error Resume Next
        If Reload Then
            AdoRslt.Close()                    ' ΣΤΕΓΑΕΙ ΑΠΟ ΤΗΝ ΜΕΤΑΒΗΤΗ
            On Error GoTo Xeth
            AdoRslt.Open("Select * From KalPer Order By PerCode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            FixGrd()
        End If

        ' Re-arms the reload after a skipped one. When printing sets Reload to False, returning
        ' from the preview keeps the current page, and the next activation reloads again.
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0 : Exit Sub

' Clearing Reload means that when the form reactivates after the message box closes, it does not
' try the failing open again straight away.
Xeth:   Reload = False : MsgBox(Err.Description, MsgBoxStyle.Exclamation) : Exit Sub
    End Sub
    Private Sub KalPer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case KeyCode
            Case System.Windows.Forms.Keys.Enter
                eventArgs.Handled = True : Epilogh()
            Case System.Windows.Forms.Keys.Escape
                eventArgs.Handled = True
                Gcode(30) = ""
                Exodos()
            Case System.Windows.Forms.Keys.Up
                eventArgs.Handled = True
                ' At the top row, Up scrolls the page back one record rather than moving the
                ' highlight.
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case System.Windows.Forms.Keys.Down
                eventArgs.Handled = True
                ' At row 14, Down scrolls forward one record and keeps the highlight on the last
                ' row.
                If Grd.Row < 14 Then
                    Grd.Row = Grd.Row + 1 : Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14 : Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case System.Windows.Forms.Keys.PageUp
                eventArgs.Handled = True : PrevPage()
            Case System.Windows.Forms.Keys.PageDown
                eventArgs.Handled = True : NextPage()
            Case System.Windows.Forms.Keys.F7
                eventArgs.Handled = True
                PrtData()
        End Select

        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()
    End Sub

    Private Sub PrtData()
        Dim PrtGrd As New Lbprint

        ' Stops the preview form's activation cycle from reloading this grid and losing the
        ' current page.
        Reload = False
        If AdoRslt.RecordCount > 0 Then

            PrtGrd.MdiParent = Main
            PrtGrd.Show()
            PrtGrd.InitTitles("", "")

            AdoRslt.MoveFirst()
            Do
                ' Pads the code to 8 characters and the description to 30 to build fixed-width
                ' print columns.
                PrtGrd.PutLine((AdoRslt.Fields(0).Value & (New String(" ", 8 - Len(AdoRslt.Fields(0).Value))) & AdoRslt.Fields(1).Value & New String(" ", 30 - Len(AdoRslt.Fields(1).Value)) & "1    "), "")
                AdoRslt.MoveNext() : If AdoRslt.EOF Then Exit Do
            Loop
            ' Returns the cursor to just after the last shown record, as GetNext left it.
            If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13) : AdoRslt.MoveNext()

            PrtGrd.FixTitles("Ευρετήριο Περιφερειών", 0, False, New Object() {})
            PrtGrd.FixTitles("Κωδικός|Περιγραφή                     |", 1, True, New Object() {})
            PrtGrd.Initprint(39, 2, 0, 0, True, True, False, "", "Demo Company", "")
            PrtGrd.PictPages()
        Else
            Lbmodule.ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Epilogh()
        ' Row 0 is the header, so a header selection does nothing.
        If Grd.Row Then
            ' Blank rows past the end have a bookmark of 0 and cannot be chosen.
            If RecNos(Grd.Row - 1) <> 0 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Gcode(30) = AdoRslt.Fields(0).Value
                Exodos()
            End If
        End If
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Epilogh()
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()
        With Grd
            .Clear()
            .Redraw = True
            ' One header row plus 14 data rows, which match the 14 slots in RecNos.
            .Cols = 2 : .Rows = 15
            Grd.Height = VB6.TwipsToPixelsY(15 * (.RowHeight(0) + .GridLineWidth * VB6.TwipsPerPixelY()) * .Font.SizeInPoints / 10)
            Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
            Grd.Left = 0 : .Row = 0
            Grd.Width = 0

            For I = 0 To (.Cols - 1)
                .Col = I
                If I = 0 Then

                    .Text = "Κωδικός" : .ColWidth(0) = 1036

                Else

                    ' The description column's width scales with the field's declared size.
                    .Text = "Περιγραφή" : .ColWidth(1) = AdoRslt.Fields(1).DefinedSize * 148

                End If
                .ColAlignment(I) = 0 : .FixedAlignment(I) = 0
                Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + .ColWidth(I) + .GridLineWidth * VB6.TwipsPerPixelY())
            Next I
            ' BOF and EOF are both true only when the recordset is empty, and then the grid stays
            ' blank.
            If Not (AdoRslt.BOF And AdoRslt.EOF) Then GetNext()
        End With
        Grd.Focus()
    End Sub

    Private Sub NextPage()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current cursor position. Each filled row stores its bookmark and
    ''' advances the cursor, so afterwards the cursor sits just past the last shown record, or at
    ''' EOF. Rows past the end are blanked with tabs and get bookmark 0.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do
            Cnt = Cnt + 1
            Grd.Row = Cnt : Grd.Col = 0 : Grd.RowSel = Cnt : Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark()
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr & vbTab
                Next I
                ' Removes the trailing tab so the clip fills exactly the two selected columns.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0

                ' Code to handle empty records

                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If
        Loop Until Cnt = 14
        Grd.Row = 1 : Grd.Col = 0 : Grd.RowSel = 1 : Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    ''' <summary>
    ''' Steps back up to 14 records from the top shown row. For example, if record 20 is on top the
    ''' page starts at record 6. If record 5 is on top, the loop reaches BOF and MoveFirst makes the
    ''' page start at record 1.
    ''' </summary>
    Private Sub GetPrev()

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

    Private Sub NextRec()
        ' When the current page reached the end, the cursor is at EOF and scrolling forward stops.
        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    Private Sub PrevRec()
        ' Moves the page up one record by starting one record before the current top row, or at
        ' the first record if the top row is already the first.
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

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click
        Dim Btn As System.Windows.Forms.ToolStripItem = eventSender
        ' The action depends on the clicked item's position in the toolbar, not on which button
        ' raised the event.
        Select Case Btn.Owner.Items.IndexOf(Btn)
            Case 0 : Epilogh()
            Case 4 : PrtData()
            Case 6 : PrevPage()
            Case 7
                If Grd.Row > 1 Then
                    Grd.Row = Grd.Row - 1 : Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case 8
                If Grd.Row < 14 Then
                    Grd.Row = (Grd.Row + 1) : Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14 : Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = 1
            Case 9 : NextPage()
            Case 10 : Gcode(30) = "" : Exodos()
        End Select
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        ' Only the right mouse button (button 2) opens the context menu. PopStr lists the choices
        ' separated by pipes, and PopSelected returns the 1-based choice.
        If eventArgs.button <> 2 Then Exit Sub
        PopStr = "Επιλογή|Εκτύπωση|Εξοδος|"
        LbPopUp.ShowDialog()

        Select Case PopSelected
            Case 1 : Epilogh()
            Case 2 : PrtData()
            Case 3 : Gcode(30) = "" : Exodos()
        End Select
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Searching is skipped while a modifier is held, when the table is empty, or when the
        ' search box is blank.
        If Shift <> 0 Or (AdoRslt.RecordCount <= 0) Or (Trim(SrchTxt.Text) = "") Then Exit Sub

        If KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then Exit Sub

        AdoRslt.MoveFirst()
        Do
            ' Scans in PerCode order for the first code whose prefix, as long as the typed text,
            ' sorts at or after it. For example, typing "12" over "05", "10", "121" stops at
            ' "121". With no match the cursor reaches EOF and the grid shows only blank rows.
            If Strings.Left(AdoRslt.Fields(0).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
            AdoRslt.MoveNext() : If AdoRslt.EOF Then Exit Do
        Loop
        GetNext()

    End Sub
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Sends focus straight back to the search box so typing keeps feeding the search.
        SrchTxt.Focus()
    End Sub
End Class
