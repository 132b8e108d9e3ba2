' Lists the records of the Rep table in a fourteen-row grid, pages and scrolls through them, finds
' one by a typed prefix, and hands the selected record to other forms. AdoRslt is a static
' read-only recordset sorted by Rcode or Rper, as Index selects. GetNext copies up to fourteen
' records from the cursor into the grid and saves each row's bookmark in RecNos. Every paging,
' search and action method either moves the cursor and calls GetNext, or reads RecNos for the
' selected row. Actions set Ergasia(20) and Gcode(20) before they show RepYpDt or a report form,
' and Reload decides whether the next activation requeries the table.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class RepYpSrch
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Tab-separated text for one grid row, built by GetNext and passed to Grd.Clip.
    ''' </summary>
    Dim LinStr As String
    ''' <summary>
    ''' Shared loop counter, reused by FixGrd, GetNext, RepEyret and Load.
    ''' </summary>
    Dim I As Short
    ''' <summary>
    ''' Opened in Activated or IdxComp_SelectedIndexChanged, and closed before each reopen and in
    ''' FormClosing.
    ''' </summary>
    Dim AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the records in grid rows 1 to 14, so entry n belongs to row n+1; 0 marks a
    ''' blank row past the end of the data.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Sort choice kept in step with IdxComp: 0 orders by Rcode, 1 by Rper. SrchTxt_KeyUp also uses
    ''' it as the field number to match against.
    ''' </summary>
    Dim Index As Short
    ''' <summary>
    ''' Row counter for the paging loops, which never goes past 14.
    ''' </summary>
    Dim Cnt As Byte
    ''' <summary>
    ''' Slot in WinPos that FindNextWind returns; 255 means there is no slot, and the form is
    ''' centred instead.
    ''' </summary>
    Dim Pos As Byte
    ''' <summary>
    ''' True makes the next activation requery the table and redraw the grid. Printing clears it, so
    ''' coming back from a report keeps the current page.
    ''' </summary>
    Dim Reload As Boolean


    ''' <summary>
    ''' Starts a new record: sets Ergasia(20) to 1 with an empty Gcode(20), then shows RepYpDt.
    ''' </summary>
    Private Sub Eisagogh()
        Lbprog.Ergasia(20) = 1
        Lbprog.Gcode(20) = ""
        RepYpDt.MdiParent = Main
        RepYpDt.Show()
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Butt As Control
        Butt = sender
        ' Activates this form on a child-control click, except for controls whose name starts with
        ' "Find" and for buttons.
        If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub RepYpSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Controls As New List(Of Control)

        ' Walks the controls in tab order, so nested controls are also collected and each one gets
        ' ForAll_Click.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Controls.Add(ctl)
        Do While Not ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If Not ctl Is Nothing Then
                Controls.Add(ctl)
            End If
        Loop
        For Each ctl In Controls
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next

        FindNextWind(True, Pos)
        ' WinPos stores its positions in twips, so they are converted to pixels here; the fallback
        ' centres the form in the main client area.
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(WinPos(0, Pos).Top)
        End If
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)

        SrchTxt.AutoSize = False
        ' AutoSize property must be set to false to change the size
        SrchTxt.Height = 20
        ' Change the height of the control
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        ' Makes the first activation open the recordset and fill the grid. Every RecNos entry
        ' starts as 0, so all rows count as blank until then.
        Reload = True
        Ergasia(20) = 0
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Index = 1

    End Sub

    Private Sub RepYpSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the stored position of the slot this form held.
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        AdoRslt = Nothing
        ' A nonzero Ergasia(20) means an action opened RepYpDt from here, so that form is closed
        ' too.
        If Ergasia(20) Then RepYpDt.Close()
    End Sub

    Private Sub RepYpSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        On Error GoTo L0
        ' Reopens the recordset so that changes made in other forms show up. For Ergasia(20)
        ' values 2 and 3, the cursor is moved to the selected row's bookmark so that the refreshed
        ' page starts at that record.
        If Reload Then
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Rep Order By Rcode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Rep Order By Rper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            If Ergasia(20) = 2 Or Ergasia(20) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()
        End If
        Reload = True
        IdxComp.SelectedIndex = Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub

L0:     'Empty Recordset

        ' Only this error number, with records present, moves the cursor to the last record.
        ' Resume Next then goes on with the statement after the one that failed.
        If (VB.Err.Number = -2147217906) Then
            If AdoRslt.RecordCount > 0 Then AdoRslt.MoveLast()
        End If
        Resume Next
    End Sub

    Private Sub RepYpSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 leaves the modifier bits: 1 is Shift, 2 is Ctrl and 4 is
        ' Alt. The function keys work only with no modifier, and Ctrl+P prints.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then

            Select Case KeyCode
                Case Keys.Return
                    Metabolh()

                Case Keys.Escape
                    Gcode(20) = ""
                    Exodos()

                ' Up moves the selection inside the page. From row 1 it stays there and PrevRec
                ' scrolls the data back one record. Down does the same at row 14 with NextRec.
                Case Keys.Up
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

                Case Keys.Down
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


                Case Keys.PageUp
                    PrevPage()

                Case Keys.PageDown
                    NextPage()

                Case Keys.F2
                    Delete()

                Case Keys.F4
                    Metabolh()

                Case Keys.F5
                    Antigrafh()

                Case Keys.F6
                    Eisagogh()

                Case Keys.F7
                    PrtData()
            End Select
        End If
        If Shift = 2 And KeyCode = Keys.P Then
            PrtData()
        End If
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button
        ' Only button 2, the right button, opens the menu. PopSelected is the 1-based position of
        ' the chosen item in PopStr.
        If Button <> 2 Then Exit Sub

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
                Gcode(20) = ""
                Exodos()
        End Select
    End Sub

    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged

        ' Choosing the current index again returns early and leaves the search text as it is.
        If Index = IdxComp.SelectedIndex Then
            Exit Sub
        Else
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            ' Index 0 searches codes with at most 5 typed characters; index 1 searches Rper with
            ' at most 10.
            If Index = 0 Then
                AdoRslt.Open("Select * From Rep Order By Rcode", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 5
            Else
                AdoRslt.Open("Select * From Rep Order By Rper", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()
        End If
        SrchTxt.Text = ""
        SrchTxt.Focus()
    End Sub

    Private Sub PrtData()
        Dim Rep As New PrtYpReport


        On Error GoTo L0
        ' Option 1 lists every record, and option 2 opens PrtYpReport for the selected row after
        ' putting its field 0 into Gcode(20).
        PopStr = "Ευρετήριο|Εκτύπωση Επιλεγμένου|Εξοδος|"
        LbPopUp.ShowDialog()
        Select Case PopSelected
            Case 1
                RepEyret()
            Case 2
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    ' Keeps the current page when this form is activated again after the report
                    ' closes.
                    Reload = False
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(20) = AdoRslt.Fields(0).Value

                    Rep.MdiParent = Main
                    Rep.Show()
                End If

            Case Else
                Exit Sub
        End Select
        On Error GoTo 0
        Exit Sub

' Any error is shown with its number and text, and the method then continues with the next
' statement.
L0:     MsgBox(VB.Err.Number & " " & VB.Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    Private Sub RepEyret()
        Dim Eyret As New Lbprint
        Dim Form As String = ""

        Dim Atil As String
        Dim Atil2 As String

        ' Builds a listing of all records for Lbprint. For each record it writes a type-1 summary
        ' line, a type-2 sorting line and a type-3 line for each used detail slot, each keyed by
        ' the record's field 0.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Eyret.MdiParent = Main
            Eyret.Show()
            Eyret.InitTitles("RepYpDt", "Υπολ.Rep.")
            AdoRslt.MoveFirst()
            Do
                Lbreport.LoadRep(AdoRslt.Fields(2).Value + 1, Atil, Atil2)
                ' Each New String(" ", w - Len(x)) pads a value on the right to column width w;
                ' for example, a 2-character code gets 6 spaces to fill 8 columns.
                Form = AdoRslt.Fields(0).Value & New String(" ", 8 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 31 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(3).Value & New String(" ", 51 - Len(AdoRslt.Fields(3).Value))
                Select Case AdoRslt.Fields(2).Value
                    Case 0
                        Form = Form & "Εργαζομένων      "
                    Case 1
                        Form = Form & "Κινήσεων Μισθοδ. "
                End Select
                Form = Form & AdoRslt.Fields(4).Value & New String(" ", 6 - Len(AdoRslt.Fields(4).Value))
                Eyret.PutLine(Form & "1    ", CStr(AdoRslt.Fields(0).Value))

                Form = New String(" ", 8)
                ' A nonzero field 5 is a 1-based index into Rep(0).IdxName, and field 6 then gives
                ' a yes or no. When field 5 is 0, 27 spaces keep the columns aligned.
                If AdoRslt.Fields(5).Value <> 0 Then
                    Form = Form & Lbreport.Rep(0).IdxName(AdoRslt.Fields(5).Value - 1) & " "
                    If AdoRslt.Fields(6).Value = 0 Then
                        Form = Form & "Οχι   "
                    Else
                        Form = Form & "Ναι   "
                    End If
                Else
                    Form = Form & New String(" ", 27)
                End If
                ' Fields 7 to 12 form three pairs of file number and field number (7-8, 9-10,
                ' 11-12), both 1-based. A pair prints the field name only when both numbers are
                ' nonzero, and 21 blanks otherwise.
                For I = 0 To 2
                    If AdoRslt.Fields(I * 2 + 7).Value <> 0 And AdoRslt.Fields(I * 2 + 8).Value <> 0 Then
                        Form = Form & Lbreport.Rep(AdoRslt.Fields(I * 2 + 7).Value - 1).FldName(AdoRslt.Fields(I * 2 + 8).Value - 1, 0) & " "
                    Else
                        Form = Form & New String(" ", 21)
                    End If
                Next
                If AdoRslt.Fields(13).Value = 0 Then
                    Form = Form & "Οχι   "
                Else
                    Form = Form & "Ναι   "
                End If
                If AdoRslt.Fields(14).Value = 0 Then
                    Form = Form & "Φθίνουσα "
                Else
                    Form = Form & "Αύξουσα  "
                End If
                Eyret.PutLine(Form & "2    ", CStr(AdoRslt.Fields(0).Value))

                Lbreport.LoadRepDet(CStr(AdoRslt.Fields(0).Value), GlRep)
                ' GlRep holds 30 detail slots. A slot is printed only when both its file number
                ' and field number are set.
                For I = 0 To 29
                    If GlRep.RfileNo(I) <> 0 And GlRep.RfldNo(I) <> 0 Then
                        Form = New String(" ", 8)
                        Form = Form & Lbreport.Rep(GlRep.RfileNo(I) - 1).FldName(GlRep.RfldNo(I) - 1, 0) & " " & GlRep.RfldTit(I) & New String(" ", 21 - Len(GlRep.RfldTit(I)))
                        ' Numbers are padded on the left to align right; for example, an RfldLen
                        ' of 12 gets 3 spaces and fills 5 columns.
                        Form = Form & New String(" ", 5 - Len(CStr(GlRep.RfldLen(I)))) & GlRep.RfldLen(I) & " "
                        Form = Form & New String(" ", 8 - Len(CStr(GlRep.RfldDec(I)))) & GlRep.RfldDec(I) & " "
                        Form = Form & New String(" ", 9 - Len(CStr(GlRep.RfldRep(I)))) & GlRep.RfldRep(I) & " "
                        If GlRep.RfldTot(I) = 0 Then
                            Form = Form & "Οχι    "
                        Else
                            Form = Form & "Ναι    "
                        End If
                        Form = Form & GlRep.RfldFilt(I) & New String(" ", 7 - Len(GlRep.RfldFilt(I))) & GlRep.RfldPars(I) & New String(" ", 6 - Len(GlRep.RfldPars(I)))
                        Select Case GlRep.RfldAttr(I)
                            Case 0
                                Form = Form & "Normal            "
                            Case 1
                                Form = Form & "Bold              "
                            Case 2
                                Form = Form & "Italic            "
                            Case 3
                                Form = Form & "Underline         "
                        End Select
                        Eyret.PutLine(Form & "3    ", CStr(AdoRslt.Fields(0).Value))
                    End If
                Next I
                AdoRslt.MoveNext()
                If AdoRslt.EOF Then Exit Do
            Loop
            ' Title level 0 is the heading. Levels 1 to 3 are column headers that match the line
            ' types 1, 2 and 3 passed to PutLine.
            Eyret.FixTitles("Ευρετήριο Υπολογιζόμενων Reports", 0, False)
            Eyret.FixTitles("Κωδικός|Περιγραφή                     |Τίτλος                                            |Αρχείο          |Φίλτρο|", 1, True)
            Eyret.FixTitles("       |Πάγια Ταξινόμηση    |Υποσ.|Προσωρινή Ταξινόμηση                                          |Υποσ.|Σειρά    |", 2, True)
            Eyret.FixTitles("       |Πεδία Εκτύπωσης     |Τίτλος              |Μήκος|Δεκαδικά|Επανάληψη|Σύνολα|Φίλτρο|Τύπος|Χαρακτήρες        |", 3, True)
            Eyret.Initprint(114, 4, 0, 0, True, True, False, "", "Example Company", "")
            Eyret.PictPages()

        Else
            ' With no records there is nothing to list, so only the error message is shown.
            ErrMess(18, "", "", 0)
            Exit Sub
        End If
        Exit Sub

    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Navigation keys are skipped here because the form's KeyDown handles them. A blank
        ' search, any modifier or an empty recordset also stops the search.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Then Exit Sub
        If KeyCode = Keys.Escape Then Exit Sub
        If KeyCode = Keys.Up Then Exit Sub
        If KeyCode = Keys.Down Then Exit Sub
        If KeyCode = Keys.PageUp Then Exit Sub
        If KeyCode = Keys.PageDown Then Exit Sub

        AdoRslt.MoveFirst()

        Do While Not AdoRslt.EOF
            ' Works because the recordset is sorted on this same field. For sorted codes A10, B20
            ' and C30 and the text "B", "A" is less than "B" and is passed, while "B" is at least
            ' "B" and stops the scan. If nothing qualifies, the cursor ends at EOF and GetNext
            ' shows blank rows.
            If VB.Left(AdoRslt.Fields(Index).Value, Len(SrchTxt.Text)) >= SrchTxt.Text Then Exit Do
            AdoRslt.MoveNext()
        Loop
        GetNext()
    End Sub

    Private Sub Metabolh()

        ' Row 0 is the header, and a RecNos value of 0 is an empty row, so both do nothing.
        ' Metabolh, Delete and Antigrafh share this check and differ only in the Ergasia(20) value
        ' they set: 2, 3 or 4.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then

            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            Ergasia(20) = 2
            Gcode(20) = AdoRslt.Fields(0).Value

            RepYpDt.MdiParent = Main
            RepYpDt.Show()

        End If
    End Sub

    Private Sub Delete()

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default answer. RepYpDt is opened only after Yes, with
            ' Ergasia(20) set to 3.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Report") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(20) = 3
                Gcode(20) = AdoRslt.Fields(0).Value

                RepYpDt.MdiParent = Main
                RepYpDt.Show()
            End If
        End If
    End Sub

    Private Sub Epilogh()

        If Grd.Row = 0 Then Exit Sub
        ' Returns the selected code in Gcode(20) and closes the form, without setting Ergasia(20).
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(20) = AdoRslt.Fields(0).Value
            Exodos()
        End If
    End Sub


    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Sends focus back to the search box, so typing and arrow keys keep reaching the search
        ' and key handlers.
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Metabolh()
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    Private Sub FixGrd()

        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2
        ' One header row plus the fourteen data rows that RecNos tracks. The height is 15 rows of
        ' row height plus grid line, in twips, scaled by the font size over 10.
        Grd.Rows = 15
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0

        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Κωδικός"
                    Grd.set_ColWidth(0, 1036)
                Case 1
                    Grd.Text = "Περιγραφή"
                    ' The description column is 148 twips per declared character of field 1; for
                    ' example, a size of 30 gives 4440 twips.
                    Grd.set_ColWidth(1, AdoRslt.Fields(1).DefinedSize * 148)
            End Select
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)

            ' The grid width adds up the column widths plus grid lines, and the form widens when
            ' the grid does not fit.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20

        ' An empty recordset leaves only the header row and clears every RecNos entry.
        If AdoRslt.BOF And AdoRslt.EOF Then
            For I = 0 To 13
                RecNos(I) = 0
            Next
            Exit Sub
        End If
        GetNext()
    End Sub

    ''' <summary>
    ''' Fills grid rows 1 to 14 from the current cursor and keeps each row's bookmark in RecNos.
    ''' Rows past EOF get bookmark 0 and blank cells. The cursor is left just after the last shown
    ''' record.
    ''' </summary>
    Private Sub GetNext()

        Cnt = 0
        Do While Cnt <> 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1

            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    ' Empty values add nothing, but the tab still keeps the columns in place. The
                    ' last tab is cut off before the row text is assigned.
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr & vbTab
                Next
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0

                ' A blank row needs Cols - 2 tabs, one for two columns, to clear both cells of the
                ' selected range.
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next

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
        ' Moves back up to 14 records from the top row. If there are fewer before it, BOF is
        ' reached and the page starts at the first record. For example, with the 5th record at the
        ' top, the fifth MovePrevious reaches BOF and the page restarts at record 1.
        If RecNos(0) = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do While Not (AdoRslt.BOF Or Cnt = 14)
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop

        If AdoRslt.BOF Then
            AdoRslt.MoveFirst()
        End If

        GetNext()
    End Sub

    Private Sub NextPage()
        ' A zero bottom entry means the page is not full, so there is no next page. Otherwise the
        ' record after the bottom row becomes the new top, unless that is EOF.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    Private Sub NextRec()
        ' Checks first that a record exists after the bottom row. The page then restarts one
        ' record after the current top, which scrolls it by one.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()


        If AdoRslt.EOF Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        If AdoRslt.EOF Then Exit Sub
        GetNext()
    End Sub

    Private Sub PrevRec()
        ' Starts the page one record before the current top, or at the first record if that goes
        ' past BOF, so at the top of the data the same page is redrawn.
        If AdoRslt.BOF = False And RecNos(0) <> 0 Then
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

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click, Button11.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button5.Click, Button4.Click, Button3.Click, Button10.Click, Button1.Click
        ' The clicked item's position in its ToolStrip selects the action. Position 0, Epilogh, is
        ' reached only from here, and positions 7 and 8 repeat the Up and Down key handling.
        Select Case CType(eventSender, System.Windows.Forms.ToolStripItem).Owner.Items.IndexOf(eventSender)
            Case 0
                Epilogh()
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
                PrevPage()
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


            Case 9
                NextPage()

            Case 10
                Gcode(20) = ""
                Exodos()
        End Select
    End Sub

    Private Sub Antigrafh()

        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then

            AdoRslt.Bookmark = RecNos(Grd.Row - 1)

            ' Same as Metabolh, but with Ergasia(20) set to 4 before RepYpDt opens on the selected
            ' code.
            Ergasia(20) = 4
            Gcode(20) = AdoRslt.Fields(0).Value

            RepYpDt.MdiParent = Main
            RepYpDt.Show()

        End If
    End Sub

End Class
