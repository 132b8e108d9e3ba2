' Lists the ErgEnerg rows of Dtype 0 for the code pair held in Lbprog.Gcode(11), fourteen at a
' time, in the Grd flex grid, and hands the chosen row to ErgEnergDt for insert, change, delete or
' copy. Activated queries the rows into AdoRslt and FixGrd draws the first page. GetNext fills a
' page from the current cursor and stores each shown row's bookmark in RecNos; the paging and
' scrolling routines move the cursor before calling it. Keys, the toolbar and a right-click popup
' all lead to the same action routines, which set Lbprog.Ergasia(32) to a mode and
' Lbprog.Gcode(44) to the row's key before showing the detail form.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Public Class ErgEnergSrch
	Inherits System.Windows.Forms.Form
	Private LinStr As String
	Private I As Short
	Private Cnt As Byte
	''' <summary>
	''' Static, optimistic recordset; its bookmarks and RecordCount are what the paging and printing
	''' code depend on.
	''' </summary>
	Private AdoRslt As New Recordset
	''' <summary>
	''' Bookmarks of the 14 grid data rows, index = grid row - 1, with 0 marking an empty row.
	''' </summary>
	Private RecNos(13) As Object
	''' <summary>
	''' When False, the next Activated keeps the current recordset and page instead of requerying;
	''' Activated sets it back to True afterwards.
	''' </summary>
	Private Reload As Boolean

	Private Sub Eisagogh()
		'ΛΙΣΤΑ ΕΓΓΡΑΦΕΣ ΥΠΑΡΧΟΥΝ ... ΝΑ ΔΕΝ ΥΠΑΡΧΕΙ Η ΤΕΛΕΥΤΑΙΑ ΝΑ ΕΙΝΑΙ ΕΝΕΡΓΗ...
		If AdoRslt.RecordCount > 0 Then
			' MoveLast leaves the cursor away from where GetNext left it, so the refusal path
			' below calls PageEnd to restore it.
			AdoRslt.MoveLast()
			' Field 3 is the closing date; an empty one on the last row (the latest by Dapenerg)
			' blocks a new insert.
			If Trim(AdoRslt.Fields(3).Value) = "" Then
				PageEnd()
				Exit Sub
			End If
		End If
		' Mode 1 (insert) with an empty key, read by ErgEnergDt when it is shown.
		Lbprog.Ergasia(32) = 1
		Lbprog.Gcode(44) = ""
		ErgEnergDt.MdiParent = Main
		ErgEnergDt.Show()
	End Sub

	'PROGRESS 9 CHANGES
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		Dim Ctl As Control
		Ctl = CType(sender, Control)
		' Clicks on controls named Find* and on buttons are left alone; any other control click
		' activates the form, which may trigger a requery in Activated.
		If Strings.Left(sender.Name, 4) = "Find" Or TypeOf sender Is System.Windows.Forms.Button Then
		Else
			Activate()
		End If
	End Sub

	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Click
		Activate()
	End Sub

    Private Sub ErgEnergSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim frmObj As System.Windows.Forms.Form
        Dim Cntrl As Control
        Dim Locate As Control

        Dim CntrlList As New List(Of Control)
        ' Walks every control in tab order, nested ones included, so that each gets the shared
        ' click handler.
        Locate = Me.GetNextControl(Me, True)
        CntrlList.Add(Locate)
        Do While Locate IsNot Nothing
            Locate = Me.GetNextControl(Locate, True)
            If Locate IsNot Nothing Then
                CntrlList.Add(Locate)
            End If
        Loop
        'PROGRESS 9 CHANGES
        For Each Cntrl In CntrlList
            AddHandler Cntrl.Click, AddressOf ForAll_Click
        Next Cntrl

        ' Centres the form in the main window's client area, whose size Lbmodule provides.
        Me.Left = CInt((Lbmodule.MainClWid - Me.Width) / 2)
        Me.Top = CInt((Lbmodule.MainClHei - Me.Height) / 2)

        frmObj = Me
        Lbmodule.FixColors(frmObj)
        frmObj = Me
        Call Lbmodule.LoadImages(frmObj, ImgLst, Tools)
        Reload = True

        Lbprog.Ergasia(32) = 0
        For I = 0 To 13 Step 1
            RecNos(I) = 0
        Next I
        ' Item 0 is hidden, so the toolbar handler's cases start at index 1.
        Me.Tools.Items(0).Visible = False
    End Sub

    Private Sub ErgEnergSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AdoRslt.Close()
        AdoRslt = Nothing
        ' A nonzero mode means one of this form's actions opened ErgEnergDt, so it is closed
        ' together with this list.
        If Lbprog.Ergasia(32) <> 0 Then ErgEnergDt.Close()
    End Sub

    Private Sub ErgEnergSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim Cmd As ADODB.Command
        ' Any error is skipped via Resume Next; for example, Close on the recordset the first
        ' time, when it has not been opened yet.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            Cmd = New ADODB.Command
            Cmd.ActiveConnection = MisCon
            Cmd.CommandText = "Select * From ErgEnerg Where Ccode=? And Ecode=? And Dtype=0 Order By Ccode,Ecode,Dapenerg"
            ' Gcode(11) carries both keys: characters 1-10 are Ccode and 11-20 are Ecode, each
            ' trimmed before binding.
            Cmd.Parameters.Append(Cmd.CreateParameter("Ccode", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Lbprog.Gcode(11), 1, 10))))
            Cmd.Parameters.Append(Cmd.CreateParameter("Ecode", DataTypeEnum.adVarChar, ParameterDirectionEnum.adParamInput, 10, Trim(Mid(Lbprog.Gcode(11), 11, 10))))
            AdoRslt.Open(Cmd, , CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
            ' Redraws the grid from the first record of the fresh result.
            FixGrd()
        End If
        Reload = True
        On Error GoTo 0
        Exit Sub
L0:
        Resume Next
    End Sub

    Private Sub ErgEnergSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Dividing KeyData by &H10000 keeps only the modifier bits: Shift gives 1, Ctrl gives 2
        ' and Alt gives 4, so Case 0 below means no modifier.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Select Case Shift
            Case 0
                Select Case KeyCode
                    Case System.Windows.Forms.Keys.Escape
                        eventArgs.Handled = True
                        Lbprog.Gcode(44) = ""
                        Exodos()
                    Case System.Windows.Forms.Keys.Enter
                        eventArgs.Handled = True
                        Metabolh()
                    Case System.Windows.Forms.Keys.Up '--PREVIOUS CELL
                        eventArgs.Handled = True
                        ' Moving up from row 1 keeps the highlight on row 1 and scrolls the page
                        ' back one record instead.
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
                    Case System.Windows.Forms.Keys.Down  '--NEXT CELL
                        eventArgs.Handled = True
                        ' Moving down from row 14 scrolls one record forward and keeps the
                        ' highlight on the last data row.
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
                    Case System.Windows.Forms.Keys.Prior ' --PREVIOUS PAGE
                        eventArgs.Handled = True
                        PrevPage()
                    Case System.Windows.Forms.Keys.Next ' --NEXT PAGE
                        eventArgs.Handled = True
                        NextPage()
                    Case System.Windows.Forms.Keys.F2 '--DELETE RECORD
                        eventArgs.Handled = True
                        Delete()
                    Case System.Windows.Forms.Keys.F4 ' --CHANGE RECORD
                        eventArgs.Handled = True
                        Metabolh()
                    Case System.Windows.Forms.Keys.F5
                        eventArgs.Handled = True
                        Antigrafh()
                    Case System.Windows.Forms.Keys.F6
                        eventArgs.Handled = True
                        Eisagogh()
                    Case System.Windows.Forms.Keys.F7 ' --PRINT DATA MENU
                        eventArgs.Handled = True
                        PrtData()
                End Select
        End Select
        ' Shift = 2 is Ctrl alone, so Ctrl+P prints.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then
            PrtData()
        End If
    End Sub


    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Metabolh()
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim button As Short = eventArgs.button
        '--- POPUP WINDOW FOR SELECTION
        If button = 2 Then
            ' PopSelected is the 1-based position in this list, which the Case values below
            ' follow.
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Eisagogh()
                Case 2
                    Metabolh()
                Case 3 '--DELETE RECORD
                    Delete()
                Case 4 '--PRINT DATA MENU
                    PrtData()
                Case 5
                    Antigrafh()
                Case 6
                    Lbprog.Gcode(44) = ""
                    Exodos()
            End Select
        End If
    End Sub

    Private Sub PrtData()
        Dim PrtObj As New Lbprint
        Dim LinStr As String

        ' Stops the Activated that fires when this form regains focus from reloading, so the
        ' current page survives printing.
        Reload = False

        'CHECK IF THERE ARE ANY DATA TO PRINT.......
        If AdoRslt.RecordCount > 0 Then
            PrtObj.MdiParent = Main
            PrtObj.Show()

            PrtObj.InitTitles("LbCompDt  ErgEnergDt", "Εταιρεία  Ημερ/νίες")
            AdoRslt.MoveFirst()
            '--- PRINT DATA INFO
            LinStr = Microsoft.VisualBasic.Left(ErgDt.Cepon.Text, 30) & New String(" ", 31 - Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Left(ErgDt.Cepon.Text, 30))) & ErgDt.Eepon.Text & New String(" ", 31 - Microsoft.VisualBasic.Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & New String(" ", 16 - Microsoft.VisualBasic.Len(ErgDt.Eonoma.Text))
            Do
                ' Dates are stored as YYYYMMDD text and printed as DD/MM/YYYY.
                LinStr = LinStr & Mid(AdoRslt.Fields(2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(2).Value, 1, 4) & " "
                If Trim(AdoRslt.Fields(3).Value) <> "" Then
                    LinStr = LinStr & Mid(AdoRslt.Fields(3).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 1, 4) & " "
                Else
                    ' Eleven spaces match the width of a printed date plus its trailing space.
                    LinStr = LinStr & New String(" ", 11)
                End If
                ' Fields 4 and 5 are right-aligned in widths of 5 and 6 characters.
                LinStr = LinStr & New String(" ", 5 - Len(AdoRslt.Fields(4).Value)) & AdoRslt.Fields(4).Value & New String(" ", 6 - Len(AdoRslt.Fields(5).Value)) & AdoRslt.Fields(5).Value
                PrtObj.PutLine(LinStr & "1    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value)
                LinStr = New String(" ", 78)
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The print loop ran the cursor to EOF; PageEnd puts it back after the shown page so
            ' that paging keeps working.
            PageEnd()
            PrtObj.FixTitles("Ευρετήριο Ημερομηνιών Απενεργοποίησης", 0, False)
            PrtObj.FixTitles("Εταιρεία                      |Επώνυμο                       |Ονομα          |Απεν. από |Απεν. εώς |Ημ.ΔΠ|Ημ.ΔΧ|", 1, True)
            PrtObj.Initprint(112, 2, 0, 0, True, True, False, "", "Sample Company", "")
            PrtObj.PictPages()
        Else
            '--- THERE ARE NO DATA TO PRINT
            ErrMess(18, "", "", 0)
        End If
    End Sub

    Private Sub Metabolh()
        ' Row 0 is the header row.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(32) = 2
            ' Key passed to the detail form: field 0 padded to 10, field 1 padded to 10, then
            ' field 2; e.g. "AB" and "X7" become "AB" plus 8 spaces, "X7" plus 8 spaces, then
            ' field 2.
            Lbprog.Gcode(44) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            ErgEnergDt.MdiParent = Main
            ErgEnergDt.Show()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default, so pressing Enter at the prompt does not
            ' delete.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) & "Να διαγραφή η εγγραφή." & "", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Ημερομηνιών") = vbYes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                ' Mode 3 (delete); this form does not delete the row itself but hands it to
                ' ErgEnergDt.
                Lbprog.Ergasia(32) = 3
                Lbprog.Gcode(44) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
                ErgEnergDt.MdiParent = Main
                ErgEnergDt.Show()
            End If
        End If
    End Sub

    Private Sub Exodos()
        ' Queues Close so that it runs after the current key, mouse or toolbar handler has
        ' returned.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub

    Private Sub FixGrd()
        Dim I As Short
        Call Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 4
        ' One header row plus 14 data rows, matching the 14 slots of RecNos.
        Grd.Rows = 15

        ' Height for 15 rows, each row's twip height plus a grid line, scaled by the font size
        ' over 10.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10)
        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1 Step 1
            Grd.Col = I
            Select Case I
                Case 0
                    Grd.Text = "Απενερ. από"
                    Grd.ColWidth(I) = 1480
                Case 1
                    Grd.Text = "Απενερ. εως"
                    Grd.ColWidth(I) = 1480
                Case 2
                    Grd.Text = "Ημερες Δ.Π."
                    Grd.ColWidth(I) = 1628
                Case 3
                    Grd.Text = "Ημερες Δ.Χ."
                    Grd.ColWidth(I) = 1628
            End Select
            Grd.ColAlignment(I) = 0
            Grd.FixedAlignment(I) = 0
            ' Width accumulates each column width plus a grid line: 1480+1480+1628+1628 = 6216
            ' twips before the lines.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY())
        Next I
        ' Widens the form when the grid does not fit.
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        For I = 0 To 13 : RecNos(I) = 0 : Next I
        ' Both BOF and EOF mean no rows; the grid stays empty and every RecNos entry stays 0.
        If AdoRslt.BOF And AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub GetNext()
        'THIS FUNC. GETS NEXT PAGE 
        Cnt = 0
        ' Fills data rows 1-14 from the current cursor; it ends just after the last shown record
        ' or at EOF, which NextPage, NextRec and PageEnd rely on.
        Do Until Cnt = 14
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If AdoRslt.EOF = False Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1 Step 1
                    ' Columns 0 and 1 show fields 2 and 3 as dates; columns 2 and 3 show fields 4
                    ' and 5 padded on the left to width 3.
                    If I <= 1 Then
                        'PROGRESS 9 CHANGES
                        If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then
                            LinStr = LinStr & Mid(AdoRslt.Fields(I + 2).Value, 7, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 5, 2) & "/" & Mid(AdoRslt.Fields(I + 2).Value, 1, 4)
                        End If
                    Else
                        '--SET WIDTH
                        'PROGRESS 9 CHANGES
                        If Trim(AdoRslt.Fields(I + 2).Value) <> "" Then
                            LinStr = LinStr & New String(" ", 3 - Len(AdoRslt.Fields(I + 2).Value)) & AdoRslt.Fields(I + 2).Value
                        End If
                    End If
                    LinStr = LinStr & Chr(9)
                Next I
                '--SET ROW DATA...
                Grd.Clip = Microsoft.VisualBasic.Left(LinStr, Microsoft.VisualBasic.Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Past the end, the row is blanked with three tabs (four empty cells) so that text
                ' from an earlier page does not remain.
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2 Step 1
                    LinStr = LinStr & Chr(9)
                Next I
                '--SET ROW DATA...
                Grd.Clip = LinStr
            End If
        Loop 
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = Grd.Cols - 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        'THIS FUNC. GETS PREVIOUS PAGE
        If RecNos(0) = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        ' Steps back up to 14 records from the first shown one; e.g. from the 20th the page
        ' becomes rows 6-19, and from the 5th it reaches BOF and MoveFirst shows rows 1-14.
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop 
        '--IF THE START OF RECORDSET SO SET IT TO START 
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End Sub

    ''' <summary>
    ''' Puts the cursor just after the last record shown, or at EOF, as GetNext leaves it.
    ''' </summary>
    Private Sub PageEnd()
        ' With a full page, goes just past the 14th shown record; with a partial page, MoveLast
        ' then MoveNext gives EOF, as GetNext would leave it.
        If RecNos(13) <> 0 Then
            AdoRslt.Bookmark = RecNos(13)
        Else
            AdoRslt.MoveLast()
        End If
        AdoRslt.MoveNext()
    End Sub

    Private Sub NextPage()
        ' EOF means the shown page already reached the end.
        If AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub NextRec()
        If AdoRslt.EOF Then Exit Sub
        ' Scrolls by one: the page restarts at the record after the current first row.
        AdoRslt.Bookmark = RecNos(0)
        AdoRslt.MoveNext()
        ' If the page held only one record, nothing follows it, and the cursor stays at EOF.
        If AdoRslt.EOF Then Exit Sub
        Call GetNext()
    End Sub

    Private Sub PrevRec()
        If AdoRslt.BOF = False And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            ' Starting one record before the first shown row; at BOF the first row was already
            ' record 1 and the same page is redrawn.
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If AdoRslt.BOF Then Exit Sub
        Call GetPrev()
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click, Button4.Click, Button5.Click, Button3.Click, Button2.Click, Button1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click, Button10.Click
        Dim eventSenderToolItem As ToolStripItem = eventSender
        ' Dispatches on the item's position in the toolbar, not on the button name; positions
        ' match the comments below.
        Select Case eventSenderToolItem.Owner.Items.IndexOf(eventSenderToolItem)
            Case 1 '--INSERT RECORD
                Eisagogh()
            Case 2 '--CHANGE RECORD
                Metabolh()
            Case 3 '--DELETE RECORD
                Delete()
            Case 4 '--PRINT DATA MENU
                PrtData()
            Case 5
                Antigrafh()
            Case 6 '--PREVIOUS PAGE
                PrevPage()
            Case 7 '--PREVIOUS CELL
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
            Case 8 '--NEXT CELL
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
            Case 9 '--NEXT PAGE
                NextPage()
            Case 10 '--EXIT MENU
                Lbprog.Gcode(44) = ""
                Exodos()
        End Select
    End Sub
    Private Sub Antigrafh()
        'ΛΙΣΤΑ ΕΓΓΡΑΦΕΣ ΥΠΑΡΧΟΥΝ...ΑΝΤΙΓΡΑΦΗ ΤΗΣ ΕΠΟΜΕΝΗΣ.. 
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 (copy) with the selected row's key, in the same format as change and delete.
            Lbprog.Ergasia(32) = 4
            Lbprog.Gcode(44) = AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" ", 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value
            ErgEnergDt.MdiParent = Main
            ErgEnergDt.Show()
        End If
    End Sub

End Class
