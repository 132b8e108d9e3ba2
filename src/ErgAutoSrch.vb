' Lists, fourteen rows at a time, the ErgAuto records for the company and employee key held in
' Lbprog.Gcode(11), taking rows with a filled AutPer when Lbprog.AutoRent is set and rows with a
' blank one otherwise. Each activation reopens a static read-only recordset unless Reload was
' cleared, and FixGrd builds the grid before GetNext fills it from the current cursor position.
' GetNext stores each shown row's bookmark in RecNos, and every navigation and row action
' repositions the recordset through those bookmarks. Insert, change, delete and copy set a mode in
' Lbprog.Ergasia(25) and a fixed-width key in Lbprog.Gcode(25), then show ErgAutoDt.
#Region "Imports"

Option Explicit On

Imports Microsoft.VisualBasic.Compatibility.VB6

#End Region

Public Class ErgAutoSrch

    ''' <summary>
    ''' Holds one tab-separated grid row while GetNext builds it.
    ''' </summary>
    Private LinStr As String
    ''' <summary>
    ''' Shared loop counter, reused by several methods, so none of them may rely on its value after
    ''' calling another.
    ''' </summary>
    Private I As Short
    ''' <summary>
    ''' Current grid row (1 to 14) while GetNext fills the page or GetPrev steps back.
    ''' </summary>
    Private Cnt As Byte
    Private AdoRslt As New ADODB.Recordset
    ''' <summary>
    ''' Bookmarks of the fourteen shown rows, where grid row n maps to RecNos(n - 1); a 0 marks an
    ''' empty row, and the row actions then do nothing.
    ''' </summary>
    Private RecNos(13)
    ''' <summary>
    ''' When False, the next activation keeps the current recordset and page instead of querying
    ''' again.
    ''' </summary>
    Private Reload As Boolean

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The search form runs as a child of Main and shows Main first.
        MdiParent = Main
        Main.Show()
    End Sub

    ''' <summary>
    ''' Εισαγωγή
    ''' </summary>
    Private Sub Eisagogh()

        ' Mode 1 with an empty key asks ErgAutoDt for a new record.
        Lbprog.Ergasia(25) = 1
        Lbprog.Gcode(25) = ""
        ErgAutoDt.MdiParent = Main
        ErgAutoDt.Show()

    End Sub
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        ' Clicks on controls named with a Find prefix and on buttons are left alone, while any
        ' other click brings this child form forward.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then Me.Activate()

    End Sub
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click

        Me.Activate()

    End Sub
    Private Sub ErgAutoSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Δεσμευση κουμπιων
        Dim ctrlList As List(Of Control) = New List(Of Control)
        ' Walks the form in tab order, so controls inside containers also get the click handler.
        Dim ctrl As Control = GetNextControl(Me, True)
        ctrlList.Add(ctrl)
        While Not ctrl Is Nothing
            ctrl = GetNextControl(ctrl, True)
            If Not ctrl Is Nothing Then
                ctrlList.Add(ctrl)
            End If
        End While
        Dim MainCtrl As Control
        For Each MainCtrl In ctrlList
            AddHandler MainCtrl.Click, AddressOf ForAll_Click
        Next

        ' Centers the form in Main's client area, whose size is held in MainClWid and MainClHei.
        Me.Left = CInt((MainClWid - Me.Width) / 2)
        Me.Top = CInt((MainClHei - Me.Height) / 2)

        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)

        ' Reload starts True so the first activation runs the query, and Ergasia(25) starts at 0
        ' because no ErgAutoDt operation is pending yet.
        Reload = True
        Lbprog.Ergasia(25) = 0

        For I = 0 To 13
            RecNos(I) = 0
        Next
        ' Hides the first toolbar item, so Tools_ButtonClick's actions start at index 1.
        Tools.Items(0).Visible = False 'Επιλογή

    End Sub
    Private Sub ErgAutoSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If IsDisposed Then Exit Sub

        AdoRslt.Close()
        AdoRslt = Nothing

        ' A nonzero mode means ErgAutoDt was opened from here, so it closes along with this form.
        If Lbprog.Ergasia(25) Then ErgAutoDt.Close()

    End Sub
    Private Sub ErgAutoSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated

        ' On the first activation the recordset was never opened, so it is closed only when open.
        ' A failed query is reported and the grid is left empty.
        On Error GoTo L0
        If Reload Then
            If AdoRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then AdoRslt.Close()

            ' The key is split from Gcode(11), where characters 1 to 10 are Ccode and 11 to 20 are
            ' Ecode, each trimmed and with single quotes doubled. For example, "C1" padded to ten
            ' characters followed by "E7" gives Ccode='C1' And Ecode='E7'.
            If Lbprog.AutoRent Then
                AdoRslt.Open("Select * From ErgAuto Where " & _
                "Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And " & _
                "Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' And " & _
                "Rtrim(AutPer)<>'' Order By Ccode,Ecode,AutPer,AutDat1", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From ErgAuto Where " & _
                "Ccode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 1, 10)), "'", "''") & "' And " & _
                "Ecode='" & Replace(Trim(Mid(Lbprog.Gcode(11), 11, 10)), "'", "''") & "' And " & _
                "Rtrim(AutPer)='' Order By Ccode,Ecode,AutPer,AutDat1", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            End If
            ' Rebuilds headers and the first page, which puts the cursor back at the first
            ' record's page.
            FixGrd()
        End If
        ' Restores the default after PrtData cleared it, so only the activation that follows
        ' printing skips the requery.
        Reload = True
        On Error GoTo 0
        Exit Sub

' Clearing the bookmarks makes every row action a no-op until a later query succeeds.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        For I = 0 To 13
            RecNos(I) = 0
        Next
        Grd.Clear()

    End Sub
    Private Sub ErgAutoSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        Dim KeyCode As Short = eventArgs.KeyCode
        ' The high word of KeyData holds the modifier flags, so Shift comes out as 1 for Shift, 2
        ' for Control and 4 for Alt. For example, Ctrl+P gives 2 with KeyCode P.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Escape  'Exit
                    eventArgs.Handled = True
                    Lbprog.Gcode(25) = ""
                    Exodos()
                Case System.Windows.Forms.Keys.Enter   'Select
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Moving up from the top row keeps the selection on row 1 and scrolls the page
                    ' back by one record.
                    If Grd.Row > 1 Then
                        Grd.Row -= 1
                        Grd.RowSel = Grd.Row
                    Else
                        Grd.Row = 1
                        Grd.RowSel = Grd.Row
                        PrevRec()
                    End If
                    Grd.Col = 0
                    ' Selects the whole row, from column 0 to the last.
                    Grd.ColSel = Grd.Cols - 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    ' At row 14 the page scrolls forward one record. The row is set back to 14
                    ' afterwards because GetNext leaves the selection on row 1.
                    If Grd.Row < 14 Then
                        Grd.Row += 1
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

        ' Ctrl+P prints, like F7.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then PrtData()

    End Sub
    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick

        Metabolh()

    End Sub
    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent

        ' Button 2 is the right mouse button. PopSelected counts from 1 in PopStr's order, so case
        ' 6 matches the sixth entry.
        If eventArgs.Button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()

            Select Case PopSelected
                Case 1 : Eisagogh()
                Case 2 : Metabolh()
                Case 3 : Delete()
                Case 4 : PrtData()
                Case 5 : Antigrafh()
                Case 6 : Lbprog.Gcode(25) = "" : Exodos()
            End Select
        End If

    End Sub
    ''' <summary>
    ''' Εκτύπωση περιεχομένου πίνακα Grd.
    ''' </summary>
    Private Sub PrtData()

        Dim Am As Object
        Dim Klina As New Lbprint

        ' The print window takes focus, so clearing Reload keeps the current page when this form
        ' is activated again.
        Reload = False
        If AdoRslt.RecordCount > 0 Then
            Klina.MdiParent = Main
            Klina.Show()
            Klina.InitTitles("LbCompDt  ErgAutoDt", "Εταιρεία  Δάνειο")

            ' Prints every record in the recordset, not only the shown page, and moves the cursor
            ' through all of them.
            AdoRslt.MoveFirst()
            ' The header line pads the ErgDt names to 41, 31 and 16 characters, so they line up
            ' with the column titles set in FixTitles.
            Klina.PutLine(ErgDt.Cepon.Text & New String(" "c, 41 - Len(ErgDt.Cepon.Text)) & ErgDt.Eepon.Text & New String(" "c, 31 - Len(ErgDt.Eepon.Text)) & ErgDt.Eonoma.Text & New String(" "c, 16 - Len(ErgDt.Eonoma.Text)) & "1^   ", AdoRslt.Fields(0).Value & New String(" "c, 47 - Len(AdoRslt.Fields(0).Value)))
            Do
                Am = AdoRslt.Fields(2).Value & New String(" "c, 31 - Len(AdoRslt.Fields(2).Value))
                ' Fields 3 and 4 are eight-character strings regrouped as two, two and four
                ' characters, so "12345678" prints as "12/34/5678".
                Am = Am & Mid(AdoRslt.Fields(3).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 4) & "-" & _
                     Mid(AdoRslt.Fields(4).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 5, 4) & " "
                Dim Price As String = ""
                If Lbprog.AutoRent Then
                    ' Stored amounts are in hundredths, so 1234567 prints as "12,345.67". Anything
                    ' longer than ten characters prints as asterisks to keep the columns aligned.
                    ' Without AutoRent the column is ten blanks.
                    Price = Format(AdoRslt.Fields(5).Value / 100, "###,##0.00")
                    If Len(Price) > 10 Then Price = New String("*"c, 10)
                End If

                Price = New String(" "c, 10 - Len(Price)) & Price & " "

                Am = Am & Price
                Price = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00")
                If Len(Price) > 10 Then Price = New String("*"c, 10)

                Price = New String(" "c, 10 - Len(Price)) & Price & " "

                Am = Am & Price
                Klina.PutLine(Am & "2    ", AdoRslt.Fields(0).Value & New String(" "c, 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value)) & CStr(AdoRslt.Fields(2).Value))
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' Leaves the cursor just after the last shown row, where GetNext left it, so NextPage
            ' and NextRec keep working. With fewer than fourteen rows shown, the cursor stays at
            ' EOF, where GetNext also left it.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            Klina.FixTitles("Ευρετήριο Αυτοικινητων/Παροχών σε Είδος Εργαζομένων", 0, False)
            Klina.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True)
            Klina.FixTitles("Αυτοκινητο                    |   Δ ι ά σ τ η μ α   |      Αξία|  Εισοδημα|", 2, True)
            Klina.Initprint(88, 3, 0, 0, True, True, False, "", "Sample Firm Ltd", "")
            Klina.PictPages()

        Else
            ErrMess(18, "", "", 0)
        End If

    End Sub
    Private Sub Metabolh()
        'Μεταβολή εγγραφής πίνακα

        If Grd.Row = 0 Then Exit Sub

        ' A nonzero bookmark means the selected grid row holds a record. Row 0 is the header and
        ' was excluded above.
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(25) = 2
            ' The key is Fields(0) padded to 10, Fields(1) padded to 10, Fields(2) padded to 30,
            ' then Fields(3), and mode 2 opens it for change.
            Lbprog.Gcode(25) = AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 30 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value

            ErgAutoDt.MdiParent = Main
            ErgAutoDt.Show()
        End If

    End Sub
    Private Sub Delete()
        'Διαγραφή εγγραφής πίνακα
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            ' DefaultButton2 makes No the default answer. The delete itself is left to ErgAutoDt
            ' in mode 3.
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", CType(MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, MsgBoxStyle), "Διαγραφή Παροχής Εργαζόμενου") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(25) = 3
                Lbprog.Gcode(25) = AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 30 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value

                ErgAutoDt.MdiParent = Main
                ErgAutoDt.Show()
            End If
        End If

    End Sub
    Private Sub Exodos()
        ' Defers Close until the current key or click handler has returned.
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
    End Sub
    Private Sub FixGrd()

        Grd.Clear()
        Grd.Redraw = True
        ' Four columns when AutoRent is set, three otherwise.
        Grd.Cols = 3 + IIf(Lbprog.AutoRent, 1, 0)
        Grd.Rows = 15
        ' Sizes the grid for 15 rows, one header and fourteen data rows, scaled by the font size
        ' over 10.
        Grd.Height = TwipsToPixelsY(15 * (Grd.RowHeight(0) + Grd.GridLineWidth * TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)
        Grd.Top = TwipsToPixelsY(PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        ' The width starts at 0 and grows by each column's width and grid line in the loop.
        Grd.Width = 0
        For I = 0 To CShort(Grd.Cols - 1)
            Grd.Col = I
            Select Case I
                ' Column 0 gets a header only with AutoRent, and column 3 is reached only when
                ' AutoRent added it.
                Case 0 : If Lbprog.AutoRent Then Grd.Text = "Αυτοκίνητο"
                    Grd.ColWidth(I) = 4200
                Case 1 : Grd.Text = "Διάστημα" : Grd.ColWidth(I) = 2940
                Case 2 : If Lbprog.AutoRent Then Grd.Text = "      Αξία" Else Grd.Text = "    Παροχή"
                    Grd.ColWidth(I) = 1400
                Case 3 : If Lbprog.AutoRent Then Grd.Text = "  Μην.Αξία"
                    Grd.ColWidth(I) = 1400
            End Select
            Grd.ColAlignment(I) = 0 'Left
            Grd.FixedAlignment(I) = 0
            Grd.Width = TwipsToPixelsX(PixelsToTwipsX(Grd.Width) + Grd.ColWidth(I) + Grd.GridLineWidth * TwipsPerPixelY)
        Next
        ' Widens the form when the grid does not fit its client area.
        If Grd.Width > ClientRectangle.Width Then Width = Grd.Width + 20
        'Αν δεν υπαρχει καμία εγγραφή στο αρχείο
        If AdoRslt.BOF And AdoRslt.EOF Then
            For I = 0 To 13
                RecNos(I) = 0
            Next
            Exit Sub
        End If

        GetNext()

    End Sub
    Private Sub GetNext()
        'Γεμίζει το grid

        Dim Price As String

        ' Fills rows 1 to 14 from the current cursor position, storing each record's bookmark. On
        ' return the cursor sits after the last shown record, or at EOF.
        Cnt = 0
        Do Until Cnt = 14
            Cnt += 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If Not AdoRslt.EOF Then
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To CShort(Grd.Cols - 1)
                    Select Case I
                        Case 0 : LinStr = LinStr & AdoRslt.Fields(2).Value
                        Case 1 : LinStr = LinStr & Mid(AdoRslt.Fields(3).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(3).Value, 5, 4) & "-" & _
                                           Mid(AdoRslt.Fields(4).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(4).Value, 5, 4)
                        ' The third column shows Fields(5) with AutoRent and Fields(6) without.
                        ' The fourth column, which exists only with AutoRent, shows Fields(6).
                        Case 2 : If Lbprog.AutoRent Then Price = Format(AdoRslt.Fields(5).Value / 100, "###,##0.00") Else Price = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00")
                            Price = New String(" "c, 10 - Len(Price)) & Price
                            LinStr = LinStr & Price
                        Case 3 : If Lbprog.AutoRent Then Price = Format(AdoRslt.Fields(6).Value / 100, "###,##0.00")
                            Price = New String(" "c, 10 - Len(Price)) & Price
                            LinStr = LinStr & Price
                    End Select
                    LinStr = LinStr & vbTab
                Next
                ' Clip writes the tab-separated cells into the selected row span, so the trailing
                ' tab is dropped first.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                ' Rows past the end get Cols - 1 tabs, which blanks each cell, and a 0 bookmark.
                RecNos(Cnt - 1) = 0
                For I = 0 To CShort(Grd.Cols - 2)
                    LinStr = LinStr & vbTab
                Next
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
        ' Steps back up to fourteen records from the first shown row, or to the first record if
        ' BOF comes sooner. For example, if the first shown row is record 20, the page becomes
        ' records 6 to 19. If it is record 5, the page becomes records 1 to 14.
        If RecNos(0) = 0 Then Exit Sub

        AdoRslt.Bookmark = RecNos(0) : Cnt = 0

        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt += 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        GetNext()

    End Sub
    Private Sub NextPage()

        ' The cursor already sits after the shown page, so GetNext continues from there.
        If Not AdoRslt.EOF Then GetNext()

    End Sub
    Private Sub NextRec()
        If Not AdoRslt.EOF Then
            ' Restarts one record after the first shown row, which scrolls the page by one.
            ' Nothing happens when the page already reached EOF.
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If

    End Sub
    Private Sub PrevRec()

        ' Restarts one record before the first shown row, staying at the first record when the
        ' page already starts there.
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
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button10.Click, Button11.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click

        Dim Button As ToolStripItem = DirectCast(eventSender, ToolStripItem)
        ' Actions are chosen by the button's position in the toolbar, so reordering items changes
        ' what each one does. Item 0 is hidden at load.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 1 : Eisagogh()
            Case 2 : Metabolh()
            Case 3 : Delete()
            Case 4 : PrtData()
            Case 5 : Antigrafh()
            Case 6 : PrevPage()
            Case 7 'Up
                If Grd.Row > 1 Then
                    Grd.Row -= 1
                    Grd.RowSel = Grd.Row
                Else
                    Grd.Row = 1 : Grd.RowSel = Grd.Row
                    PrevRec()
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 8 'Down
                If Grd.Row < 14 Then
                    Grd.Row += 1
                    Grd.RowSel = Grd.Row
                Else
                    NextRec()
                    Grd.Row = 14
                    Grd.RowSel = Grd.Row
                End If
                Grd.Col = 0 : Grd.ColSel = Grd.Cols - 1
            Case 9 : NextPage()
            Case 10 : Lbprog.Gcode(25) = "" : Exodos()
        End Select

    End Sub
    Private Sub Antigrafh()
        'Αντιγραφή εγγραφής πίνακα

        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            ' Mode 4 passes the same key to ErgAutoDt for copying the record.
            Lbprog.Ergasia(25) = 4
            Lbprog.Gcode(25) = AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(1).Value & New String(" "c, 10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & New String(" "c, 30 - Len(AdoRslt.Fields(2).Value)) & AdoRslt.Fields(3).Value

            ErgAutoDt.MdiParent = Main
            ErgAutoDt.Show()
        End If

    End Sub
End Class
