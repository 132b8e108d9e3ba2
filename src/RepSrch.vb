' Lists the rows of the Report table in a 14-row grid, one page at a time, with an incremental
' search by code or by description. It passes the chosen record to RepDt for insert, change,
' delete or copy by setting Ergasia(23) and Gcode(23) before showing that form. Each time the form
' is activated with Reload set, AdoRslt is reopened, ordered by Rcode or Rper according to Index,
' and the grid is refilled. RecNos keeps the bookmark behind each grid row, and every navigation
' or record action moves the recordset from those bookmarks and then refills the rows through
' GetNext. The print paths clear Reload, so the activation that follows keeps the current page.
Option Explicit On
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Public Class RepSrch   'Ευρετηριο
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the tab-separated text of one grid row while GetNext builds it for Grd.Clip.
    ''' </summary>
    Dim LinStr As String
    Dim I As Short              'Metables
    ''' <summary>
    ''' Opened with a static, read-only cursor. It is closed and reopened whenever the sort index
    ''' changes or a reload runs, and it is closed and released when the form closes.
    ''' </summary>
    Dim AdoRslt As New Recordset
    ''' <summary>
    ''' Has 14 slots, 0 to 13. Grid row r (1 to 14) uses RecNos(r - 1), because row 0 is the header.
    ''' A value of 0 marks an empty row, and every action checks for it before assigning Bookmark.
    ''' </summary>
    Dim RecNos(13) As Object    'Bookmark για τα εμφανιζομενα records
    Dim Index As Short          'Τρεχον Index
    ''' <summary>
    ''' Counts the rows filled by GetNext and the steps back taken by GetPrev, up to 14.
    ''' </summary>
    Dim Cnt As Byte
    ''' <summary>
    ''' Set by FindNextWind. The value 255 means no stored window slot was found.
    ''' </summary>
    Dim Pos As Byte             'Θεση active παραθυρου για εκτυπωση
    ''' <summary>
    ''' When False, the next Activated skips the reload once and then sets it back to True.
    ''' </summary>
    Dim Reload As Boolean       'Επανφορτωση Rslt

    'Εισαγωγή νεου Record
    Private Sub Eisagogh()
        ' The values this form sets in Ergasia(23) are 1 here, 2 in Metabolh, 3 in Delete and 4 in
        ' Antigrafh. Insert starts with an empty code.
        Lbprog.Ergasia(23) = 1
        Lbprog.Gcode(23) = ""
        RepDt.MdiParent = Main
        RepDt.Show()
    End Sub

    ''' <summary>
    ''' Attached in Load to the Click event of every control. The sender is late-bound, so its Name
    ''' is read at run time. Controls whose name starts with "Find" and buttons are skipped.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)    'Active για ολα τα comps εκτος απο Button (focus βαζει μονο του)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        'Επιβάλει να είναι active η φόρμα οταν κάνουν click οι ἀλλες.
        Me.Activate()
    End Sub

    'Αρχικοποίηση
    Private Sub RepSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        'Set Controls
        Dim Ctrls As System.Collections.Generic.List(Of System.Windows.Forms.Control) = New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        ' Walks the controls in tab order: the first call starts from the form itself, and each
        ' later call continues from the last control found until it returns Nothing.
        Dim CurCtl As System.Windows.Forms.Control = MyBase.GetNextControl(Me, True)
        Ctrls.Add(CurCtl)
        While Not CurCtl Is Nothing
            CurCtl = MyBase.GetNextControl(CurCtl, True)
            If Not CurCtl Is Nothing Then
                Ctrls.Add(CurCtl)
            End If
        End While

        Dim ctl As System.Windows.Forms.Control

        For Each ctl In Ctrls
            AddHandler ctl.Click, AddressOf ForAll_Click 'Set active focus window for all controls clicks
        Next ctl

        'Φερνει το παραθυρο στο τελευταιο σημειο
        FindNextWind(True, Pos)
        ' On the first instance the form is centred in the main client area. Otherwise it is
        ' placed at the position stored in WinPos(0, Pos), which is held in twips and converted to
        ' pixels here.
        If Pos = 255 Then                                       '1η φορά
            Me.Left = CInt((MainClWid - Me.Width) / 2)
            Me.Top = CInt((MainClHei - Me.Height) / 2)
        Else
            Me.Left = CInt(TwipsToPixelsX(WinPos(0, Pos).Left))
            Me.Top = CInt(TwipsToPixelsY(WinPos(0, Pos).Top))
        End If
        'Φορτωνουν εικονίδια
        FixColors(Me)
        LoadImages(Me, ImgLst, Tools)
        'Φτιάχνει Height για Searching
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle

        'Μηδενιζει Grd
        Reload = True
        Ergasia(23) = 0      'Φορμα Enabled
        For I = 0 To 13
            RecNos(I) = 0
        Next I
        Index = 1           'Αρχίζει πάντα με Περιγραφή δεύτερο index στα Patxm
    End Sub

    'Πριν κλέισει η φόρμα Καταγραφή θέσης σάν property του Patxm
    Private Sub RepSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the position stored in this form's slot. Nothing is stored when no slot was
        ' assigned.
        If Pos <> 255 Then
            WinPos(0, Pos).Top = 0
            WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        AdoRslt = Nothing
        If Ergasia(23) Then RepDt.Close()      'Εάν είναι ανοικτή η RepDt
    End Sub

    'Αλλαγή RecordSet αν χρειάζεται
    Private Sub RepSrch_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' While the form is minimised, the reload is skipped and Reload stays as it is.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Any error jumps to L0. For one specific error number, the cursor is moved to the last
        ' record if there is one. Resume Next then continues with the line after the one that
        ' failed, so FixGrd still refills the grid.
        On Error GoTo L0
        If Reload Then
            AdoRslt.Close()
            If Index = 0 Then
                AdoRslt.Open("Select * From Report Order By Rcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            Else
                AdoRslt.Open("Select * From Report Order By Rper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
            End If
            SrchTxt.Text = ""
            'repositioning newly changed record
            If Ergasia(23) = 2 Or Ergasia(23) = 3 Then AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            FixGrd()            'Refresh Grd
        Else
            ' One activation is skipped after a print, then reloading is turned back on.
            Reload = True
        End If
        ' IdxComp_SelectedIndexChanged compares the new selection with Index, so assigning the
        ' current Index here does not reopen the recordset a second time.
        IdxComp.SelectedIndex = Index       'Setting παντα index αν αλλαζει Index
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
L0:
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub


    Private Sub RepSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData divided by &H10000 gives the modifier bits: Shift = 1, Control = 2, Alt = 4. Any
        ' modifier pressed disables the single keys below.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        'Κουμπί λειτουργίας
        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    Metabolh()
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Gcode(23) = ""
                    Exodos()
                ' Moving up from row 1 scrolls by one record through PrevRec and keeps the
                ' selection on row 1. Down works the same way at row 14 through NextRec.
                Case System.Windows.Forms.Keys.Up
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
                    Grd.ColSel = 1
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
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
                    Call Eisagogh()
                Case System.Windows.Forms.Keys.F7
                    eventArgs.Handled = True
                    PrtData()
            End Select
        End If
        ' Shift is exactly 2 only when Control alone is held down.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then 'CTRL_P
            PrtData()
        End If
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim button As Short = eventArgs.button
        ' Button 2 is the right mouse button. PopSelected is the 1-based position of the chosen
        ' item in PopStr, so the cases below must follow the order of the "|"-separated items.
        If button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1
                    Call Eisagogh()
                Case 2
                    Metabolh()
                Case 3
                    Delete()
                Case 4
                    PrtData()
                Case 5
                    Antigrafh()
                Case 6
                    Gcode(23) = ""
                    Exodos()
            End Select
        End If
    End Sub


    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        ' This guard stops a reopen when the same index is assigned again, for example from
        ' Activated.
        If Index <> IdxComp.SelectedIndex Then
            Index = CShort(IdxComp.SelectedIndex)
            AdoRslt.Close()                      'Refresh AdoRslt
            If Index = 0 Then
                'anaziteisi me kodiko
                AdoRslt.Open("Select * From Report Order By Rcode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Κωδικός:"
                ' Limits the search text to 4 characters for code search and to 10 for description
                ' search.
                SrchTxt.MaxLength = 4
            Else
                'Αναζήτηση με περιγραφή
                AdoRslt.Open("Select * From Report Order By Rper", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            FixGrd()                              'Refresh Grd
            'σβήνει το προηγουμενο searching text
            SrchTxt.Text = ""
            SrchTxt.Focus()                 'Επαναφορα Focus στο SrchTxt
        End If
    End Sub

    Private Sub PrtData()
        Dim RepForm As New PrtReport
        On Error GoTo L0
        ' Choosing the third item, or anything outside 1 and 2, exits without printing.
        PopStr = "Ευρετήριο|Εκτύπωση Επιλεγμένου|Εξοδος|"
        LbPopUp.ShowDialog()
        Select Case PopSelected
            Case 1
                RepEyret()          'Ευρετήριο
            Case 2
                ' Row 0 is the header, so Grd.Row - 1 selects the row's bookmark slot. A zero slot
                ' means the row is empty and nothing is printed.
                If RecNos(Grd.Row - 1) <> 0 Then
                    Reload = False        'Για να μην ανακατεύονται τα title me αυτα tin formas RepDt
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    Gcode(23) = CType(AdoRslt.Fields(0).Value, String)
                    RepForm.MdiParent = Main
                    RepForm.Show()
                End If
            Case Else
                Exit Sub
        End Select
        On Error GoTo 0
        Exit Sub
L0:
        ' Reports the error number and description, then continues with the line after the one
        ' that failed.
        MsgBox(CType(Err.Number, String) + " " + Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next
    End Sub

    ''' <summary>
    ''' Prints every record. Each record produces a line ending in "1" followed by up to four lines
    ''' ending in "2", and each line is keyed by the record's code.
    ''' </summary>
    Private Sub RepEyret()
        Dim TBuffer As String                                   'metavliti gia print buffer
        Dim Prt As New Lbprint                                  'Metavliti gia printing class (Lbprint)
        Reload = False
        If AdoRslt.RecordCount > 0 Then                   'Εμφανίζει μόνο αν υπάρχει τουλάχιστον ΕΝΑ record
            'Setting Ellinika and Laser Printer
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("RepDt", "Report")
            AdoRslt.MoveFirst()
            Do
                'INITIALIZE TITLE
                TBuffer = AdoRslt.Fields(0).Value & New String(" "c, 8 - Len(AdoRslt.Fields(0).Value)) & _
                        AdoRslt.Fields(1).Value & New String(" "c, 31 - Len(AdoRslt.Fields(1).Value)) & _
                        AdoRslt.Fields(2).Value & New String(" "c, 51 - Len(AdoRslt.Fields(2).Value))
                ' Maps the sort-field value, from -1 to 4, to a 22-character label. Any other
                ' value adds nothing to the line.
                Select Case AdoRslt.Fields(3).Value
                    Case -1
                        TBuffer = TBuffer & New String(" "c, 22)
                    Case 0
                        TBuffer = TBuffer & "Κωδικός               "
                    Case 1
                        TBuffer = TBuffer & "Επωνυμία/Ονομα        "
                    Case 2
                        TBuffer = TBuffer & "Α.Φ.Μ.                "
                    Case 3
                        TBuffer = TBuffer & "Κωδικ/Ετος/Μηνας/Αποδ "
                    Case 4
                        TBuffer = TBuffer & "Ετος/Μηνας/Αποδ/Κωδικ "
                End Select
                Prt.PutLine(TBuffer & "1    ", CType(AdoRslt.Fields(0).Value, String))
                For I = 0 To 19 Step 5
                    TBuffer = New String(" "c, 8) & GetFldPer(Mid(CStr(AdoRslt.Fields(4).Value), (I * 4) + 1, 4)) & " " & _
                    GetFldPer(Mid(CStr(AdoRslt.Fields(4).Value), ((I + 1) * 4) + 1, 4)) & " " & _
                    GetFldPer(Mid(CStr(AdoRslt.Fields(4).Value), ((I + 2) * 4) + 1, 4)) & " " & _
                    GetFldPer(Mid(CStr(AdoRslt.Fields(4).Value), ((I + 3) * 4) + 1, 4)) & " " & _
                    GetFldPer(Mid(CStr(AdoRslt.Fields(4).Value), ((I + 4) * 4) + 1, 4))
                    If Trim(TBuffer) <> "" Then
                        Prt.PutLine(TBuffer & New String(" "c, 132 - Len(TBuffer)) & "2    ", CType(AdoRslt.Fields(0).Value, String))
                    End If
                Next I
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The titles and print setup are applied only after all lines have been added.
            Prt.FixTitles("Ευρετήριο Reports", 0, False)
            Prt.FixTitles("Κωδικός|Περιγραφή                     |Τίτλος                                            |Πεδίο Ταξινόμησης     |", 1, True)
            Prt.FixTitles("       |Πεδία Εκτύπωσης                                                                                         |", 2, True)
            Prt.Initprint(113, 3, 0, 0, True, True, False, "", "Demo Company", "")
            Prt.PictPages()
        Else
            ErrMess(18)            'Αν ειν΄αι empty
        End If
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Escape, Up, Down, PageUp and PageDown are handled by the form's
        ' KeyDown, because KeyPreview is on. They are skipped here so a search does not undo the
        ' navigation.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.PageUp Or KeyCode = System.Windows.Forms.Keys.PageDown Then
            Exit Sub
        Else
            ' Because the recordset is sorted on the searched column, scanning from the first
            ' record stops at the first value whose uppercase prefix is equal to or greater than
            ' the text. With text "ab" and values "Aa" then "Ac", "AA" is less than "AB" and "AC"
            ' is not, so the scan stops at "Ac". If nothing matches, the cursor ends at EOF and
            ' GetNext shows empty rows.
            With AdoRslt
                .MoveFirst()
                Do
                    ' Field Index is column 0 (code) or column 1 (description), which matches the
                    ' ORDER BY clause chosen for that index.
                    If Strings.Left(UCase(.Fields(Index).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
                    .MoveNext()
                Loop Until .EOF
            End With
            Call GetNext()
        End If
    End Sub

    Private Sub Metabolh()
        ' Row 0 is the header, and an empty row has bookmark 0, so in either case RepDt is not
        ' opened.
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(23) = 2
            Gcode(23) = CType(AdoRslt.Fields(0).Value, String)
            RepDt.MdiParent = Main
            RepDt.Show()
        End If
    End Sub

    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "Διαγραφή Report") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Ergasia(23) = 3
                Gcode(23) = CType(AdoRslt.Fields(0).Value, String)
                RepDt.MdiParent = Main
                RepDt.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaves the chosen code in Gcode(23) and closes the form. Escape and the exit actions clear
    ''' Gcode(23) before closing, so an empty value means no choice was made.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Gcode(23) = CType(AdoRslt.Fields(0).Value, String)
            Call Exodos()
        End If
    End Sub

    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        ' Keeps keyboard input in the search box, so typing searches and the navigation keys still
        ' reach KeyDown.
        SrchTxt.Focus()                         'Μήπως χαθεί το focus στη Grd
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        Metabolh()
    End Sub

    Private Sub Exodos()
        Me.Close()
    End Sub

    'Fixing Grd
    Private Sub FixGrd()
        ' Rebuilds the header and sizes the grid, then fills the rows from the current cursor
        ' position.
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 2              'Περιγραφή,Κωδικός
        Grd.Rows = 15               '1 headers + 14 rows
        ' Allows for 15 rows, each as high as the header row plus the grid line in twips, scaled
        ' by the font size divided by 10. At 10 points the scale is 1.
        Grd.Height = CInt(TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * TwipsPerPixelY()) * Grd.Font.SizeInPoints / 10))
        Grd.Top = CInt(TwipsToPixelsY(PixelsToTwipsY(Tools.Height) + 20))
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                Case 0      'Κωδικος
                    Grd.Text = "Κωδικός"
                    Grd.set_ColWidth(0, 1036)
                Case 1      'Περιγραφη
                    Grd.Text = "Περιγραφή"
                    ' The description column width is the field's defined size times 148 twips. A
                    ' size of 30 gives 4440 twips.
                    Grd.set_ColWidth(1, AdoRslt.Fields(1).DefinedSize * 148)
            End Select
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            ' The grid width is the sum of the column widths plus the grid lines. The form is
            ' widened below when the grid does not fit.
            Grd.Width = CInt(TwipsToPixelsX(PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * TwipsPerPixelY()))
        Next I
        If Grd.Width > Me.ClientRectangle.Width Then
            Me.Width = Grd.Width + 20
        End If
        ' When the recordset has no rows, all bookmarks are cleared so that every action sees the
        ' rows as empty.
        If Not AdoRslt.BOF Or Not AdoRslt.EOF Then
            GetNext()  'Αν ειν΄αι empty η λέμε και τιποτα
        Else
            For I = 0 To 13
                RecNos(I) = 0
            Next I
        End If
    End Sub

    ''' <summary>
    ''' Fills the 14 data rows from the current cursor position and leaves the cursor just past the
    ''' last row shown, or at EOF. A row with no record gets bookmark 0 in RecNos.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        While Cnt <> 14
            Cnt = CByte(Cnt + 1)
            Grd.Row = CInt(Cnt)
            Grd.Col = 0
            Grd.RowSel = CInt(Cnt)
            Grd.ColSel = CInt(Grd.Cols - 1)
            LinStr = ""
            If Not AdoRslt.EOF Then
                ' Each bookmark is stored before MoveNext, so RecNos(k) always refers to the
                ' record shown on row k + 1.
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If AdoRslt.Fields(I).Value <> "" Then LinStr = LinStr + AdoRslt.Fields(I).Value
                    LinStr = LinStr + vbTab
                Next I
                ' With RowSel and ColSel covering the row, the Clip assignment splits the text at
                ' the tabs into cells. The last tab is dropped first. An empty row receives Cols -
                ' 1 tabs, which blanks both cells.
                Grd.Clip = Strings.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            Else
                RecNos(Cnt - 1) = 0
                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr + vbTab
                Next I
                Grd.Clip = LinStr
            End If
        End While
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 1
        Grd.Refresh()
    End Sub

    Private Sub GetPrev()
        ' Moves back up to 14 records from the first record shown. If the first record shown is
        ' the 20th, the page then shows records 6 to 19. If it is the 5th, BOF is reached after 5
        ' steps, the cursor returns to the first record, and the page shows records 1 to 14.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = CByte(Cnt + 1)
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End Sub

    Private Sub NextPage()
        ' Starts after the last record shown. If there is nothing after it, the page is left
        ' unchanged.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then GetNext()
    End Sub

    Private Sub NextRec()
        ' Refills from the second record shown, which scrolls the page by one, but only if there
        ' is a record after the last one shown.
        If RecNos(13) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(13)
        AdoRslt.MoveNext()
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then GetNext()
        End If
    End Sub

    Private Sub PrevRec()
        ' Refills from the record before the first one shown. If there is none, the page is
        ' refilled from the first record and looks the same.
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then Call GetPrev()
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click, Button4.Click, Button3.Click, Button2.Click, Button11.Click, Button10.Click, Button1.Click, Button9.Click, Button8.Click, Button7.Click, Button6.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The index counts every item in the owning strip, including any separators. Reordering or
        ' inserting toolbar items therefore changes which action runs.
        Select Case Button.Owner.Items.IndexOf(Button)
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
                Gcode(23) = ""
                Exodos()
        End Select
    End Sub

    ''' <summary>
    ''' Opens RepDt in copy mode (Ergasia(23) = 4) with the selected record's code.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Ergasia(23) = 4
            Gcode(23) = CType(AdoRslt.Fields(0).Value, String)
            RepDt.MdiParent = Main
            RepDt.Show()
        End If
    End Sub
End Class
