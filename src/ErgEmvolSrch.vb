Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class ErgEmvolSrch
    Inherits System.Windows.Forms.Form

    ' Declare flex grid variables
    Dim LinStr As String
    Dim I As Short
    Dim Cnt As Byte

    ' Declare database variables
    Dim AdoRslt As New Recordset

    ' Initialize recordset array
    Dim RecNos(13) As Object

    ' Declare variables to refresh form...
    Dim Reload As Boolean

    ' Inserting new record
    Private Sub Eisagogh()
        ' In case no active record, exit procedure
        If AdoRslt.RecordCount > 0 Then

            ' Go to last record
            AdoRslt.MoveLast()

            ' Check if last record is empty and exit, with the cursor put back after the
            ' last row shown, where GetNext left it
            If Trim(AdoRslt.Fields(3).Value) = "" Then
                If RecNos(13) <> 0 Then AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
                Exit Sub
            End If

        End If

        ' Set Error flag
        Ergasia(33) = 1

        ' Erase Gcode(46) contents
        Gcode(46) = ""

        ' Show Data form
        ErgEmvolDt.MdiParent = Main
        ErgEmvolDt.Show()

    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Get sender name
        Dim C As Control
        C = CType(sender, Control)

        ' Check control name and activate only simple controls
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If

    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Activate form
        Me.Activate()
    End Sub
    Private Sub ErgEmvolSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Create window click event
        Dim Wnd As New List(Of Control)
        ' Walks every control in tab order, including nested ones, so a click anywhere on the form
        ' reactivates it. ToolStrip items are not controls and are not in this list.
        Dim W As Control = MyBase.GetNextControl(Me, True)
        Wnd.Add(W)
        Do Until W Is Nothing
            W = MyBase.GetNextControl(W, True)
            If W IsNot Nothing Then Wnd.Add(W)
        Loop

        ' Create a click event for all simple controls
        For Each X As Control In Wnd
            AddHandler X.Click, AddressOf ForAll_Click
        Next

        ' Center the form
        Me.Left = (Lbmodule.MainClWid - Me.Width) / 2
        Me.Top = (Lbmodule.MainClHei - Me.Height) / 2

        ' Fix colours
        FixColors(Me)

        ' Load images from imagelist to toolstrip
        LoadImages(Me, ImgLst, Tools)

        ' Enter the reload condition
        Reload = True

        ' Reset Error flag
        Ergasia(33) = 0

        ' Fill record select array with zeros
        For I = 0 To 13
            RecNos(I) = 0
        Next I

        ' Hide "Επιλογή" button
        Tools.Items.Item(0).Visible = False

    End Sub
    Private Sub ErgEmvolSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Close ADO recordset
        AdoRslt.Close()
        AdoRslt = Nothing

        ' Close data input form
        If Ergasia(33) <> 0 Then
            ErgEmvolDt.Close()
        End If

    End Sub
    Private Sub ErgEmvolSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' The recordset is closed only when it is open, since it has never been opened on the
        ' first activation. Any other error in this handler is reported and the reload stops.
        On Error GoTo ErrHand

        ' Reload data
        If Reload Then
            ' Reload employee recordset
            If AdoRslt.State <> ObjectStateEnum.adStateClosed Then AdoRslt.Close()
            ' Gcode(11) holds two 10-character fields: characters 1-10 are matched against Ccode
            ' and 11-20 against Ecode, trimmed, with single quotes doubled so a quote in a code
            ' stays inside the SQL literal. Sorting by Dapenerg is what makes the paging below run
            ' in start-date order.
            AdoRslt.Open("Select Ccode,Ecode,Dapenerg,Denerg,DpHours From ErgEnerg Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" & Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' And Dtype=2 Order By Ccode,Ecode,Dapenerg", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

            ' Reload grid
            FixGrd()
        End If

        ' Reshow form
        Reload = True

        On Error GoTo 0
        Exit Sub

ErrHand:
        Reload = False
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        Exit Sub

    End Sub
    Private Sub ErgEmvolSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' The modifier keys sit above the low 16 bits of KeyData. Dividing by &H10000 gives 1 for
        ' Shift, 2 for Control and 4 for Alt, added together when combined, so 0 means no
        ' modifier.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        Select Case Shift

            Case Is = 0

                Select Case KeyCode

                    Case Is = 27
                        'ESC
                        eventArgs.Handled = True

                        Gcode(46) = ""

                        Exodos()

                    Case Is = 13
                        'ENTER
                        eventArgs.Handled = True

                        Metabolh()

                    Case Is = 38
                        'UP ARROW KEY
                        eventArgs.Handled = True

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

                    Case Is = 40
                        'DOWN ARROW KEY
                        eventArgs.Handled = True

                        ' The grid has 15 rows: row 0 is the caption row and rows 1-14 hold
                        ' records, matching RecNos(0..13).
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

                    Case Is = 33
                        'PAGE UP
                        eventArgs.Handled = True

                        PrevPage()

                    Case Is = 34
                        'PAGE DOWN
                        eventArgs.Handled = True

                        NextPage()

                    Case Is = 113
                        'F2
                        eventArgs.Handled = True

                        Delete()

                    Case Is = 115
                        'F4
                        eventArgs.Handled = True

                        Metabolh()

                    Case Is = 116
                        'F5
                        eventArgs.Handled = True

                        Antigrafh()

                    Case Is = 117
                        'F6
                        eventArgs.Handled = True

                        Eisagogh()

                    Case Is = 118
                        'F7
                        eventArgs.Handled = True

                        PrtData()

                End Select

        End Select

        Select Case Shift

            Case Is = 2

                Select Case KeyCode

                    Case Is = 80
                        'ALT+P
                        PrtData()

                End Select

        End Select


    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        ' Modify contents
        Metabolh()
    End Sub
    ''' <summary>
    ''' Button 2 is the right mouse button; PopSelected follows the order of PopStr, starting at 1.
    ''' </summary>
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent

        ' Show popup menu
        If eventArgs.button = 2 Then

            ' Set popup string
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"

            ' Show popup form
            LbPopUp.ShowDialog()


            Select Case PopSelected

                Case Is = 1
                    Eisagogh()

                Case Is = 2
                    Metabolh()

                Case Is = 3
                    Delete()

                Case Is = 4
                    PrtData()

                Case Is = 5
                    Antigrafh()

                Case Is = 6
                    Gcode(25) = ""
                    Exodos()

            End Select

        End If

    End Sub
    Private Sub PrtData()

        ' Instantiate print object
        Dim Prt As New Lbprint
        Dim Lin As Object

        ' Closing the print window activates this form again. Clearing Reload skips that one
        ' requery, so the grid page is kept; Activated sets it back to True.
        Reload = False

        If AdoRslt.RecordCount > 0 Then

            ' Load print window
            Prt.MdiParent = Main
            Prt.Show()

            ' Init titles
            Prt.InitTitles("LbCompDt  ErgEmvolDt", "Εταιρεία  Ημερ/νίες")

            ' Printing walks the whole recordset; the cursor is set back after the last row shown
            ' once the lines are sent.
            AdoRslt.MoveFirst()

            ' Put company, name, surname
            Lin = VB.Left(ErgDt.Cepon.Text, 30) & New String(Chr(32), 31 - Len(VB.Left(ErgDt.Cepon.Text, 30))) & ErgDt.Eepon.Text & New String(Chr(32), 31 - Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & New String(Chr(32), 16 - Len(ErgDt.Eonoma.Text))

            Do
                ' Put start date
                Lin = Lin & Mid(AdoRslt.Fields(2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 1, 4) & " "

                ' Put due date
                If Trim(AdoRslt.Fields(3).Value) <> "" Then
                    Lin = Lin & Mid(AdoRslt.Fields(3).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 1, 4) & " "
                Else
                    Lin = Lin & New String(Chr(32), 11)
                End If

                ' Put Dreduction
                Lin = Lin & New String(Chr(32), 9 - Len(Format(AdoRslt.Fields(4).Value / 100, "#0.00"))) & Format(AdoRslt.Fields(4).Value / 100, "#0.00")

                Prt.PutLine(Lin & "1    ", AdoRslt.Fields(0).Value & New String(Chr(32), 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value)
                Lin = New String(Chr(32), 78)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF

            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If

            ' Put titles for pages
            Prt.FixTitles("Ευρετήριο Ημερομηνιών Συν-Εργασία", 0, False)
            Prt.FixTitles("Εταιρεία                      |Επώνυμο                       |Ονομα          |Ημ.Εναρξης|Ημ. Λήξης |% Μείωσης|", 1, True)

            ' Initiate printing
            Prt.Initprint(110, 2, 0, 0, True, True, False, "", "Example Company", "")

            ' Force page eject
            Prt.PictPages()

        Else

            ' No records found
            Call ErrMess(18, "", "", 0)

        End If

    End Sub
    Private Sub Metabolh()

        ' In case no active record, exit procedure
        If Grd.Row = 0 Then Exit Sub

        ' Check if Cell is selected from popup menu
        If RecNos(Grd.Row - 1) <> 0 Then

            ' Get selected record position
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            ' Set Error flag
            Ergasia(33) = 2

            ' Fill in Gcode(46) with company code, employee code and date...
            Gcode(46) = AdoRslt.Fields(0).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value

            ' Load form
            ErgEmvolDt.MdiParent = Main
            ErgEmvolDt.Show()

        End If

    End Sub
    Private Sub Delete()

        ' In case no active record, exit procedure
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then

            ' Ask for record deletion
            Select Case MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Παροχής Εργαζόμενου")

                Case Is = MsgBoxResult.Yes

                    ' Get selected record position
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)

                    ' Set Error flag
                    Ergasia(33) = 3

                    ' Fill in Gcode(46) with company code, employee code and date...
                    Gcode(46) = AdoRslt.Fields(0).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value

                    ' Load form
                    ErgEmvolDt.MdiParent = Main
                    ErgEmvolDt.Show()

            End Select

        End If

    End Sub
    Private Sub Exodos()

        ' Closing is posted rather than done directly, so the form closes only after the current
        ' key or click handler has returned.
        Me.BeginInvoke(New MethodInvoker(AddressOf Close))

    End Sub
    Private Sub FixGrd()

        ' Clear grid contents
        Grd.Clear()
        Grd.Redraw = True

        ' Set grid columns and rows
        Grd.Cols = 2
        Grd.Rows = 15

        ' Initialize flex grid size and position...
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * (Grd.Font.SizeInPoints / 10))
        ' Places the grid 20 twips below the toolstrip.
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        ' Row 0 is selected so that the captions below are written into the fixed row.
        Grd.Row = 0

        Grd.Width = 0

        For I = 0 To Grd.Cols - 1

            ' Set column caption
            Grd.Col = I

            Select Case I

                Case Is = 0

                    Grd.Text = "Ημ.Εναρξης "
                    ' Set column width
                    Grd.set_ColWidth(I, 1480)

                Case Is = 1

                    Grd.Text = "Ημ. Λήξης  "
                    ' Set column width
                    Grd.set_ColWidth(I, 1480)

            End Select

            ' Set column alignment
            Grd.set_ColAlignment(I, 0)
            ' Set caption alignment
            Grd.set_FixedAlignment(I, 0)
            ' Set Grd width
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)

        Next I

        ' Widens the form when the summed column widths exceed the client area.
        If Grd.Width > ClientRectangle.Width Then Width = Grd.Width + 20

        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' Read records (if any)
        If Not AdoRslt.BOF And Not AdoRslt.EOF Then GetNext()

    End Sub
    ''' <summary>
    ''' Fills grid rows 1-14 from the current record onward and records each row's bookmark in
    ''' RecNos(row - 1). It leaves the cursor on the record after the last row shown, or at EOF, so
    ''' NextPage only needs to call it again.
    ''' </summary>
    Private Sub GetNext()

        Cnt = 0

        Do
            ' Increase record counter
            Cnt = Cnt + 1

            ' Make row active on grid
            Grd.Row = Cnt

            ' Make first cell active
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1

            ' Empty linestring
            LinStr = ""

            If Not AdoRslt.EOF Then

                ' Put bookmark to array position
                RecNos(Cnt - 1) = AdoRslt.Bookmark

                For I = 0 To Grd.Cols - 1

                    ' Fill Grid rows with data
                    If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then LinStr = LinStr & Mid(AdoRslt.Fields(I + 2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 1, 4)

                    ' Fill Grid with line string
                    LinStr = LinStr & vbTab
                Next I
                ' Drops the trailing tab, so "d1<tab>d2<tab>" becomes "d1<tab>d2", one value per
                ' selected column.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)

                AdoRslt.MoveNext()
            Else

                ' Empty logical bookmark from array position
                RecNos(Cnt - 1) = 0

                ' With 2 columns this adds one tab, which blanks both cells of the row.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            End If

        Loop Until Cnt = 14

        ' Make first row active on grid
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()

    End Sub
    ''' <summary>
    ''' Steps back up to 14 records from the first row's record. If that reaches BOF the page starts
    ''' at the first record, e.g. a first row at record 5 shows records 1-14, and one at record 20
    ''' shows 6-19.
    ''' </summary>
    Private Sub GetPrev()

        If RecNos(0) <> 0 Then

            ' Get Bookmark
            AdoRslt.Bookmark = RecNos(0)

            Cnt = 0
            Do Until AdoRslt.BOF Or Cnt = 14

                Cnt = Cnt + 1
                AdoRslt.MovePrevious()

            Loop
            If AdoRslt.BOF Then AdoRslt.MoveFirst()

            GetNext()

        End If

    End Sub
    Private Sub NextPage()

        If Not AdoRslt.EOF Then
            GetNext()
        End If

    End Sub
    Private Sub NextRec()

        ' Because GetNext leaves the cursor after the last row shown, not being at EOF means more
        ' records exist below the page. Only then does the page scroll down by one record.
        If Not AdoRslt.EOF Then

            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()

            If Not AdoRslt.EOF Then
                GetNext()
            End If

        End If

    End Sub
    Private Sub PrevRec()

        ' RecNos(0) is zero only when the page is empty. Moving back from the first record hits
        ' BOF and MoveFirst, so the page is simply refilled.
        If (Not (AdoRslt.BOF) And RecNos(0) <> 0) Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            GetNext()
        End If

    End Sub
    Private Sub PrevPage()

        If Not AdoRslt.BOF Then
            GetPrev()
        End If

    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button10.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button1.Click

        Dim Item As ToolStripItem = CType(eventSender, ToolStripItem)

        ' Index 0 is the hidden selection button, so indexes 1-10 match the popup and key actions.
        Select Case Item.Owner.Items.IndexOf(Item)

            Case Is = 1
                Eisagogh()

            Case Is = 2
                Metabolh()

            Case Is = 3
                Delete()

            Case Is = 4
                PrtData()

            Case Is = 5
                Antigrafh()

            Case Is = 6
                PrevPage()

            Case Is = 7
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

            Case Is = 8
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

            Case Is = 9
                NextPage()

            Case Is = 10
                Gcode(46) = ""
                Exodos()

        End Select

    End Sub
    Private Sub Antigrafh()

        '  In case no active record, exit procedure
        If Grd.Row = 0 Then Exit Sub

        ' Check if cell is selected from "Antigrafh"
        If RecNos(Grd.Row - 1) <> 0 Then

            ' Get selected record position
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            ' Set Error flag
            Ergasia(33) = 4

            ' Fill in Gcode(46) with company code, employee code and date...
            Gcode(46) = AdoRslt.Fields(0).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(Chr(32), 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value


            ' Load form
            ErgEmvolDt.MdiParent = Main
            ErgEmvolDt.Show()

        End If

    End Sub
End Class
