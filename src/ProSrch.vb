' Lists project records joined with their company in a fourteen-row grid paged over a static,
' read-only ADO recordset, and lets the user search, pick, add, edit, copy, delete or print them.
' Activated and the order selector build the query and call FixGrd, which sizes the grid and calls
' GetNext. GetNext copies up to fourteen records from the cursor into rows 1 to 14 and keeps each
' record's bookmark in RecNos, so every action maps the selected grid row back to its record
' through that array. The scrolling helpers reposition the cursor from those bookmarks and call
' GetNext again. Add, edit, copy and delete hand over to the ProDt form through slot 18 of the
' shared Ergasia and Gcode arrays, and the Reload flag decides whether the next activation
' requeries.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class ProSrch
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opened static and read-only by Activated and IdxComp_SelectedIndexChanged; between actions
    ''' its cursor sits just past the last record shown in the grid, which is where NextPage
    ''' continues from.
    ''' </summary>
    Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
    Dim LinStr As String
    Dim I As Short
    ''' <summary>
    ''' Bookmarks of the records in grid rows 1 to 14, so grid row r maps to RecNos(r - 1); 0 marks
    ''' a blank row, which every action checks before moving the cursor.
    ''' </summary>
    Dim RecNos(13) As Object
    ''' <summary>
    ''' Current sort order: 0 sorts by company and project code and searches field 2, 1 sorts by
    ''' Pper and searches field 3.
    ''' </summary>
    Dim Index As Short
    Dim Cnt As Byte
    ''' <summary>
    ''' Window slot filled by FindNextWind; 255 means no stored position is used.
    ''' </summary>
    Dim Pos As Byte
    ''' <summary>
    ''' Cleared by the print paths so the following activation keeps the current grid page;
    ''' Activated sets it back to True each time it runs.
    ''' </summary>
    Dim Reload As Boolean
    Dim FrstTm As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' The form is an MDI child of Main, so Main is shown as well.
        Me.MdiParent = Main
        Main.Show()
    End Sub

	''' <summary>
	''' Starts an add: Ergasia(18) is set to 1 with an empty Gcode(18), since there is no record
	''' yet, and ProDt is shown.
	''' </summary>
	Private Sub Eisagogh()
        Lbprog.Ergasia(18) = 1
        Lbprog.Gcode(18) = ""
        ProDt.MdiParent = Main
        ProDt.Show()
    End Sub

	''' <summary>
	''' Attached in Load to every control; a click on anything that is neither a Button nor named
	''' with a Find prefix activates the form, which also runs the Activated requery while Reload is
	''' True.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If

    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub ProSrch_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim CtlLst As New List(Of Control)

        ' Walks the controls in tab order, starting with GetNextControl(Me, True) for the first
        ' one; GetNextControl also descends into container controls, so nested controls get the
        ' handler too.
        Dim ctrl As Control = Me.GetNextControl(Me, True)
        CtlLst.Add(ctrl)
        While ctrl IsNot Nothing
            ctrl = Me.GetNextControl(ctrl, True)
            If ctrl IsNot Nothing Then CtlLst.Add(ctrl)
        End While

        For Each ctrl In CtlLst
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next
        ' When FindNextWind leaves Pos at 255 the form is centred in the main client area;
        ' otherwise it is placed at the stored slot position, converted from twips to pixels.
        Call FindNextWind(True, Pos)
        If Pos = 255 Then
            Me.Left = (MainClWid - Me.Width) / 2
            Me.Top = (MainClHei - Me.Height) / 2
        Else
            Me.Left = VB6.TwipsToPixelsX(Lbprog.WinPos(0, Pos).Left)
            Me.Top = VB6.TwipsToPixelsY(Lbprog.WinPos(0, Pos).Top)
        End If

        Call FixColors(Me)
        Call LoadImages(Me, ImgLst, Tools)
        SrchTxt.AutoSize = False
        SrchTxt.Height = 20
        SrchTxt.BorderStyle = BorderStyle.FixedSingle
        ' Reload True makes the first Activated run the query; Ergasia(18) at 0 means no add or
        ' edit is pending, and RecNos starts with every row blank.
        Reload = True
        Lbprog.Ergasia(18) = 0

        For I = 0 To 13
            RecNos(I) = 0
        Next I
        ' Index 1 makes the first query sort by Pper; Activated then sets IdxComp to match.
        Index = 1
    End Sub

    ''' <summary>
    ''' Frees the window slot for the next form, closes the recordset, closes ProDt if an add, edit,
    ''' copy or delete set Ergasia(18), and clears Mload(18).
    ''' </summary>
    Private Sub ProSrch_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Pos <> 255 Then
            Lbprog.WinPos(0, Pos).Top = 0
            Lbprog.WinPos(0, Pos).Left = 0
        End If
        AdoRslt.Close()
        If Ergasia(18) <> 0 Then ProDt.Close()
        Mload(18) = False
        AdoRslt = Nothing
    End Sub

    Private Sub ProSrch_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        Dim LinSql As String

        ' A minimized form is not requeried.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        On Error GoTo L0
        ' Skipped once after a print path cleared Reload, so the grid keeps its page.
        If Reload Then
            AdoRslt.Close()
            LinSql = "Select Company.Cepon,Project.* From Project " _
            & "Inner Join Company On Company.Ccode=Project.Ccode "
            ' Scomp limits the list to one company; single quotes are doubled so the value stays
            ' inside the SQL literal.
            If Scomp <> "" Then LinSql = LinSql & " Where Project.Ccode='" & Replace(Scomp, "'", "''") & "'"
            If Index = 0 Then
                LinSql = LinSql & " Order By Project.Ccode,Project.Pcode"
            Else
                LinSql = LinSql & " Order By Project.Pper"
            End If
            AdoRslt.Open(LinSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            SrchTxt.Text = ""
            ' After an edit (2) or delete (3) the cursor is moved to the bookmark saved for the
            ' selected grid row, so FixGrd's GetNext refills from that record; in other modes Open
            ' leaves the cursor on the first record.
            If Lbprog.Ergasia(18) = 2 Or Lbprog.Ergasia(18) = 3 Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            End If
            Call FixGrd()
            ' IdxComp's handler only requeries when the index differs from Index, so this just
            ' syncs the combo without a second query.
            IdxComp.SelectedIndex = Index
        End If
        Reload = True
        SrchTxt.Focus()
        On Error GoTo 0
        Exit Sub
' On that one error number the cursor moves to the last record when there is one; for any error,
' Resume Next carries on after the failing statement, so FixGrd and the focus still run.
L0:
        If Err.Number = -2147217906 Then
            If AdoRslt.RecordCount > 0 Then
                AdoRslt.MoveLast()
            End If
        End If
        Resume Next
    End Sub

    Private Sub ProSrch_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyData divided by &H10000 leaves the modifier bits: 1 for Shift, 2 for Control, 4 for
        ' Alt, so 0 means no modifier.
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Return
                    eventArgs.Handled = True
                    ' With Mload(18) set, Enter opens the selected record for edit; otherwise it
                    ' picks the record and closes the form.
                    If Lbprog.Mload(18) Then
                        Call Metabolh()
                    Else
                        Call Epilogh()
                    End If
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Lbprog.Gcode(18) = ""
                    Sproj = ""
                    Call Exodos()
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    ' Up in row 1 keeps the highlight on row 1 and scrolls the page back by one
                    ' record through PrevRec.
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
                    ' Down in row 14 scrolls forward one record through NextRec and keeps the
                    ' highlight on the last row.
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
                Case System.Windows.Forms.Keys.Prior
                    eventArgs.Handled = True
                    Call PrevPage()
                Case System.Windows.Forms.Keys.Next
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
        ' Shift 2 is Control alone, so Ctrl+P also prints.
        If Shift = 2 And KeyCode = System.Windows.Forms.Keys.P Then Call PrtData()
    End Sub

    Private Sub Grd_MouseUpEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_MouseUpEvent) Handles Grd.MouseUpEvent
        Dim Button As Short = eventArgs.button

        ' Button 2 is the right mouse button; PopSelected is the 1-based position of the chosen
        ' entry in PopStr.
        If Button = 2 Then
            PopStr = "Εισαγωγή|Μεταβολή|Διαγραφή|Εκτύπωση|Αντιγραφή|Εξοδος|"
            LbPopUp.ShowDialog()
            Select Case PopSelected
                Case 1 : Call Eisagogh()
                Case 2 : Call Metabolh()
                Case 3 : Call Delete()
                Case 4 : Call PrtData()
                Case 5 : Call Antigrafh()
                Case 6 : Lbprog.Gcode(18) = "" : Sproj = "" : Call Exodos()
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Requeries only when the chosen order differs from Index; the label, the SQL order and the
    ''' search box follow the choice, and the grid refills from the first record.
    ''' </summary>
    Private Sub IdxComp_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IdxComp.SelectedIndexChanged
        Dim LinSql As String

        If Index <> IdxComp.SelectedIndex Then
            Index = IdxComp.SelectedIndex
            AdoRslt.Close()
            LinSql = "Select Company.Cepon,Project.* From Project " _
            & "Inner Join Company On Company.Ccode=Project.Ccode "
            If Scomp <> "" Then LinSql = LinSql & " Where Project.Ccode='" & Replace(Scomp, "'", "''") & "'"
            If Index = 0 Then
                LinSql = LinSql & " Order By Project.Ccode,Project.Pcode"
                Lbl(0).Text = "Κωδικός:"
                SrchTxt.MaxLength = 10
            Else
                LinSql = LinSql & " Order By Project.Pper"
                Lbl(0).Text = "Περιγραφή:"
                SrchTxt.MaxLength = 10
            End If
            AdoRslt.Open(LinSql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
            Call FixGrd()
            SrchTxt.Text = ""
            SrchTxt.Focus()
        End If
    End Sub

	Private Sub PrtData()
		
		' Keeps the grid page when the form is activated again after the print dialogs.
		Reload = False
        PopStr = "Ευρετήριο|Αναλυτική Περιοδική Δήλωση|Πραγματοποιηθέντα Ημερομίσθια|Σύνδεση ΥΕΚΑ|Εξοδος|"
        LbPopUp.ShowDialog()
        Select Case PopSelected
            Case 1 : PrtEyret()
            Case 2
                ' Cases 2 to 4 need a data row selected and a nonblank bookmark for it.
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    PopStr = "Αναλυτική Δήλωση|Συνοδευτικό Εντυπο|Αρχείο ΑΠΔ|Ηλεκτρονική Υποβολή|Σύνδεση ΙΚΑ|Εξοδος|"
                    LbPopUp.ShowDialog()
                    ' In the second popup 6 is exit and 5 opens a dialog with credentials from
                    ' fields 32 and 33; choices 1 to 4 become ApdOikSel 0 to 3, and the selected
                    ' company and project codes are passed as both ends of the range, with the
                    ' year and month of Sdate.
                    If PopSelected <> 6 Then
                        If PopSelected <> 5 Then
                            ApdOikSel = PopSelected - 1
                            LbOik.PrtOikApd(AdoRslt.Fields(1).Value, AdoRslt.Fields(1).Value, "", AdoRslt.Fields(2).Value, AdoRslt.Fields(2).Value, "", Year(Sdate), Month(Sdate), 0, 0, 8, "", False)
                        Else
                            WikaCode = AdoRslt.Fields(32).Value
                            WikaPass = AdoRslt.Fields(33).Value
                            IntOikIka.ShowDialog()
                        End If
                    End If
                End If
            Case 3
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    LbOik.PrtOikSumHmer(AdoRslt.Fields(1).Value, AdoRslt.Fields(1).Value, "", AdoRslt.Fields(2).Value, AdoRslt.Fields(2).Value, "", "", "", "", 0, 0)
                End If
            Case 4
                If Grd.Row = 0 Then Exit Sub
                If RecNos(Grd.Row - 1) <> 0 Then
                    AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                    ProjCode = AdoRslt.Fields(32).Value
                    ProjPass = AdoRslt.Fields(33).Value
                    ' PopSelected is set to 15 before the dialog opens, so InterMyLog sees that
                    ' value in the shared variable.
                    PopSelected = 15
                    InterMyLog.ShowDialog()
                End If
        End Select

    End Sub
	
	''' <summary>
	''' Builds the index report of every project in the recordset, in its current sort order, as
	''' fixed-width lines of 95 characters, each followed by a five-character tag and given a second
	''' argument built from the company and project codes.
	''' </summary>
	Private Sub PrtEyret()
        Dim Lbprint As New Lbprint
        Dim Rstm As New ADODB.Recordset
        Dim LinPrt As String
        Dim TmpCompNme As String
        Reload = False
        TmpCompNme = ""
        If AdoRslt.RecordCount > 0 Then
            Lbprint.MdiParent = Main
            Lbprint.Show()
            Lbprint.InitTitles("LbCompDt  ProDt", "Εταιρεία  Οικοδ.Εργο")
            AdoRslt.MoveFirst()
            Do
                ' A company header is written whenever field 1, the company code, differs from the
                ' previous record's; before each header except the first, a blank line tagged 1#
                ' separates the groups.
                If TmpCompNme = "" Or TmpCompNme <> AdoRslt.Fields(1).Value Then
                    If TmpCompNme <> "" Then
                        Lbprint.PutLine(New String(CChar(" "), 135) & "1#   ", "")
                    End If
                    Lbprint.PutLine(AdoRslt.Fields(0).Value & New String(CChar(" "), 95 - Len(AdoRslt.Fields(0).Value)) & "1^   " _
                        , (AdoRslt.Fields(1).Value))
                End If
                ' Each value is padded with spaces to its column width; 11 + 53 + 9 + 22 gives 95
                ' characters, the page width passed to Initprint. A value longer than its width
                ' gives a negative count, which makes the String constructor throw.
                LinPrt = AdoRslt.Fields(2).Value & New String(CChar(" "), 11 - Len(AdoRslt.Fields(2).Value)) _
                    & AdoRslt.Fields(3).Value & New String(CChar(" "), 53 - Len(AdoRslt.Fields(3).Value)) _
                    & AdoRslt.Fields(4).Value & New String(CChar(" "), 9 - Len(AdoRslt.Fields(4).Value)) _
                    & AdoRslt.Fields(32).Value & New String(CChar(" "), 22 - Len(AdoRslt.Fields(32).Value))
                ' The second argument is the company code padded to 47, the company code again
                ' padded to 10, then the project code padded to 10.
                Lbprint.PutLine(LinPrt & "2    " _
                    , AdoRslt.Fields(1).Value & New String(CChar(" "), 47 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value)))

                LinPrt = AdoRslt.Fields(7).Value & New String(CChar(" "), 11 - Len(AdoRslt.Fields(7).Value)) _
                    & AdoRslt.Fields(5).Value & New String(CChar(" "), 62 - Len(AdoRslt.Fields(5).Value)) _
                    & AdoRslt.Fields(33).Value & New String(CChar(" "), 22 - Len(AdoRslt.Fields(33).Value))
                Lbprint.PutLine(LinPrt & "3    " _
                    , AdoRslt.Fields(1).Value & New String(CChar(" "), 47 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value)))

                ' Field 6 gets its own line only when it is not blank; the line is padded to 95
                ' before the tag.
                If Trim(AdoRslt.Fields(6).Value) <> "" Then
                    LinPrt = New String(CChar(" "), 11) _
                     & AdoRslt.Fields(6).Value & New String(CChar(" "), 51 - Len(AdoRslt.Fields(6).Value))

                    Lbprint.PutLine(LinPrt & New String(CChar(" "), 95 - Len(LinPrt)) & "3    " _
                        , AdoRslt.Fields(1).Value & New String(CChar(" "), 47 - Len(AdoRslt.Fields(1).Value)) _
                        & AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                        & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value)))
                End If
                ' Widths 11 + 31 + 6 + 16 give 64 characters; the Iper text of the Ika row whose
                ' Icode matches field 8 is appended, and the line is then padded to 95.
                LinPrt = AdoRslt.Fields(9).Value & New String(CChar(" "), 11 - Len(AdoRslt.Fields(9).Value)) _
                    & AdoRslt.Fields(10).Value & New String(CChar(" "), 31 - Len(AdoRslt.Fields(10).Value)) _
                    & AdoRslt.Fields(11).Value & New String(CChar(" "), 6 - Len(AdoRslt.Fields(11).Value)) _
                    & AdoRslt.Fields(12).Value & New String(CChar(" "), 16 - Len(AdoRslt.Fields(12).Value))
                Rstm.Open("Select Iper From Ika Where Icode='" & Replace(Trim(AdoRslt.Fields(8).Value), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rstm.RecordCount > 0 Then LinPrt = LinPrt & Rstm.Fields(0).Value
                Rstm.Close()
                Lbprint.PutLine(LinPrt & New String(CChar(" "), 95 - Len(LinPrt)) & "4^   " _
                    , AdoRslt.Fields(1).Value & New String(CChar(" "), 47 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value)))
                TmpCompNme = AdoRslt.Fields(1).Value
                AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF
            ' The report loop left the cursor at EOF; moving to the bookmark of row 14 and one
            ' step further puts it back just past the last record on screen, so NextPage and
            ' NextRec keep working. When row 14 is blank, EOF is already what GetNext left.
            If RecNos(13) <> 0 Then
                AdoRslt.Bookmark = RecNos(13)
                AdoRslt.MoveNext()
            End If
            Lbprint.FixTitles("Ευρετήριο Οικοδομικών Εργων", 0, False)
            Lbprint.FixTitles("Εταιρεία                                 |", 1, True)
            Lbprint.FixTitles("Κωδικός   |Περιγραφή                                           |Κωδ.Λογ.|Χρήστης              |", 2, True)
            Lbprint.FixTitles("Α.Μ.Ο.Ε.  |Είδος Εργου                                         |        |Κωδικός              |", 3, True)
            Lbprint.FixTitles("Παράρτημα |Οδος                          |Τ.Κ. |Πόλη           |Yποκατάστημα ΙΚΑ              |", 4, True)
            Lbprint.Initprint(95, 5, 0, 0, True, True, False, "", "Example Company", "")
            Lbprint.PictPages()
        Else
            ' With no records ErrMess is called with 18 instead of printing.
            ErrMess(18, "", "", 0)
        End If
        Rstm = Nothing
    End Sub

    Private Sub SrchTxt_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles SrchTxt.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Modified keys, Escape, the navigation keys handled by KeyDown, an empty box and an empty
        ' recordset are ignored.
        If Shift <> 0 Or AdoRslt.RecordCount <= 0 Or Trim(SrchTxt.Text) = "" Or KeyCode = System.Windows.Forms.Keys.Escape Or KeyCode = System.Windows.Forms.Keys.Up Or KeyCode = System.Windows.Forms.Keys.Down Or KeyCode = System.Windows.Forms.Keys.Prior Or KeyCode = System.Windows.Forms.Keys.Next Then Exit Sub
        ' Scans from the first record for the first whose field Index + 2, cut to the typed length
        ' and upper-cased, is not less than the text. With AA1, AC2 and text AB, AA is less and AC
        ' is not, so the grid starts at AC2. If none qualifies the cursor ends at EOF and GetNext
        ' shows 14 blank rows.
        AdoRslt.MoveFirst()
        Do
            If VB.Left(UCase(AdoRslt.Fields(Index + 2).Value), Len(SrchTxt.Text)) >= UCase(SrchTxt.Text) Then Exit Do
            AdoRslt.MoveNext()
        Loop Until AdoRslt.EOF
        GetNext()
    End Sub

    ''' <summary>
    ''' Moves to the selected row's record, sets Ergasia(18) to 2 and passes a 20-character key in
    ''' Gcode(18): company code padded to 10, then project code padded to 10, so C1 and P7 become
    ''' C1, eight spaces, P7, eight spaces.
    ''' </summary>
    Private Sub Metabolh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(18) = 2
            Lbprog.Gcode(18) = AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
            & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value))
            ProDt.MdiParent = Main
            ProDt.Show()
        End If
    End Sub

    ''' <summary>
    ''' Same hand-over as Metabolh with Ergasia(18) set to 3, done only after the user confirms; No
    ''' is the default button.
    ''' </summary>
    Private Sub Delete()
        If Grd.Row = 0 Then Exit Sub

        If RecNos(Grd.Row - 1) <> 0 Then
            If MsgBox("ΠΡΟΣΟΧΗ !!!" & Chr(13) & Chr(13) _
            & "Να διαγραφή η εγγραφή.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Διαγραφή Επιδόματος") = MsgBoxResult.Yes Then
                AdoRslt.Bookmark = RecNos(Grd.Row - 1)
                Lbprog.Ergasia(18) = 3
                Lbprog.Gcode(18) = AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value))
                ProDt.MdiParent = Main
                ProDt.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks the selected project: Sproj gets its code and Gcode(18) the padded company-and-project
    ''' key, and Exodos shows it in the status bar and closes the form.
    ''' </summary>
    Private Sub Epilogh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Sproj = AdoRslt.Fields(2).Value
            Lbprog.Gcode(18) = AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value))
            Call Exodos()
        End If
    End Sub

    ''' <summary>
    ''' The grid never keeps focus, so typed characters always go to the search box.
    ''' </summary>
    Private Sub Grd_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.Enter
        SrchTxt.Focus()
    End Sub

    Private Sub Grd_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grd.DblClick
        If Lbprog.Mload(18) Then
            Call Metabolh()
        Else
            Call Epilogh()
        End If
    End Sub

    Private Sub Exodos()
        If Sproj <> "" Then
            ' Reads the current record, so this relies on Epilogh having just moved to the picked
            ' row. Escape, the popup's exit and the toolbar's exit clear Sproj first, which
            ' empties the status text instead.
            Main.Stbar.Items(2).Text = "Οικ.Εργο:" & Trim(AdoRslt.Fields(2).Value) & " " & Trim(AdoRslt.Fields(3).Value)
        Else
            Main.Stbar.Items(2).Text = ""
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid as a header row plus 14 data rows in three columns, sizes it to the font,
    ''' and fills it from the current cursor position.
    ''' </summary>
    Private Sub FixGrd()
        Grd.Clear()
        Grd.Redraw = True
        Grd.Cols = 3
        Grd.Rows = 15
        ' Height is 15 times the header row height plus one grid line in twips, scaled by font
        ' size over 10; at 10 points the factor is 1.
        Grd.Height = VB6.TwipsToPixelsY(15 * (Grd.get_RowHeight(0) + Grd.GridLineWidth * VB6.TwipsPerPixelY) * Grd.Font.SizeInPoints / 10)

        Grd.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Tools.Height) + 20)
        Grd.Left = 0
        Grd.Row = 0
        Grd.Width = 0
        For I = 0 To Grd.Cols - 1
            Grd.Col = I
            Select Case I
                ' Column widths use 148 twips per character: 20 characters for the company, and
                ' the defined sizes of the project code and description fields for the others.
                Case 0 : Grd.Text = "Εταιρεία" : Grd.set_ColWidth(I, 148 * 20)
                Case 1 : Grd.Text = "Κωδικός" : Grd.set_ColWidth(I, AdoRslt.Fields(2).DefinedSize * 148)
                Case 2 : Grd.Text = "Περιγραφή" : Grd.set_ColWidth(I, AdoRslt.Fields(3).DefinedSize * 148)
            End Select
            Grd.set_ColAlignment(I, 0)
            Grd.set_FixedAlignment(I, 0)
            ' The grid width is the sum of the column widths plus one grid line each.
            Grd.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grd.Width) + Grd.get_ColWidth(I) + Grd.GridLineWidth * VB6.TwipsPerPixelY)
        Next I
        ' The form is widened when the grid does not fit its client area.
        If Grd.Width > Me.ClientRectangle.Width Then Me.Width = Grd.Width + 20
        ' BOF and EOF both true means no records, so only the headers are shown.
        If AdoRslt.BOF And AdoRslt.EOF Then
        Else
            Call GetNext()
        End If
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 14 from the current record, storing each bookmark in RecNos and moving on,
    ''' so afterwards the cursor sits just past the last row shown. Column 0 comes from field 0,
    ''' columns 1 and 2 from fields 2 and 3. Once EOF is reached, the remaining rows get empty text
    ''' and a 0 bookmark; with 5 records left, rows 1 to 5 are filled and rows 6 to 14 blanked.
    ''' </summary>
    Private Sub GetNext()
        Cnt = 0
        Do
            Cnt = Cnt + 1
            Grd.Row = Cnt
            Grd.Col = 0
            Grd.RowSel = Cnt
            Grd.ColSel = Grd.Cols - 1
            LinStr = ""
            If AdoRslt.EOF Then
                RecNos(Cnt - 1) = 0

                For I = 0 To Grd.Cols - 2
                    LinStr = LinStr & vbTab
                Next I
                Grd.Clip = LinStr
            Else
                RecNos(Cnt - 1) = AdoRslt.Bookmark
                For I = 0 To Grd.Cols - 1
                    If I = 0 Then
                        If AdoRslt.Fields(0).Value <> "" Then
                            LinStr = LinStr + AdoRslt.Fields(0).Value

                        End If
                    Else
                        If AdoRslt.Fields(I + 1).Value <> "" Then
                            LinStr = LinStr + AdoRslt.Fields(I + 1).Value

                        End If
                    End If
                    LinStr = LinStr & vbTab
                Next I
                ' The trailing tab is dropped so Clip gets exactly three cells.
                Grd.Clip = VB.Left(LinStr, Len(LinStr) - 1)
                AdoRslt.MoveNext()
            End If
        Loop Until Cnt = 14
        ' The highlight is reset to the whole first data row.
        Grd.Row = 1
        Grd.Col = 0
        Grd.RowSel = 1
        Grd.ColSel = 2
        Grd.Refresh()
    End Sub

    ''' <summary>
    ''' Steps back up to 14 records from the one in row 1 and refills from there. From the 20th
    ''' record it lands on the 6th and shows 6 to 19; from the 5th it hits BOF after 5 steps, moves
    ''' to the first record and shows 1 to 14.
    ''' </summary>
    Private Sub GetPrev()
        ' A blank first row means the grid is empty.
        If RecNos(0) = 0 Then Exit Sub
        AdoRslt.Bookmark = RecNos(0)
        Cnt = 0
        Do Until AdoRslt.BOF Or Cnt = 14
            Cnt = Cnt + 1
            AdoRslt.MovePrevious()
        Loop
        If AdoRslt.BOF Then AdoRslt.MoveFirst()
        Call GetNext()
    End Sub

    ''' <summary>
    ''' Shows the next 14 records from where GetNext stopped; at EOF the page stays as it is.
    ''' </summary>
    Private Sub NextPage()
        If Not AdoRslt.EOF Then
            Call GetNext()
        End If
    End Sub

    ''' <summary>
    ''' Scrolls forward one record by refilling from the record after the one in row 1; nothing
    ''' happens at EOF, which GetNext leaves once the last record is on screen.
    ''' </summary>
    Private Sub NextRec()
        If Not AdoRslt.EOF Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MoveNext()
            If Not AdoRslt.EOF Then
                Call GetNext()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Scrolls back one record by refilling from the record before the one in row 1; at the first
    ''' record MoveFirst undoes BOF, so the page is refilled unchanged.
    ''' </summary>
    Private Sub PrevRec()
        If Not AdoRslt.BOF And RecNos(0) <> 0 Then
            AdoRslt.Bookmark = RecNos(0)
            AdoRslt.MovePrevious()
            If AdoRslt.BOF Then AdoRslt.MoveFirst()
            Call GetNext()
        End If
    End Sub

    Private Sub PrevPage()
        If Not AdoRslt.BOF Then
            Call GetPrev()
        End If
    End Sub

    ''' <summary>
    ''' Buttons are told apart by their position in the tool strip, so reordering the strip changes
    ''' which action each runs; positions 7 and 8 repeat the Up and Down keys.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click
        Dim Item As ToolStripItem = eventSender
        Select Case Item.Owner.Items.IndexOf(Item)
            Case 0 : Call Epilogh()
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
            Case 9 : Call NextPage()
            ' Exit without picking clears Gcode(18) and Sproj, so Exodos empties the status text.
            Case 10 : Lbprog.Gcode(18) = "" : Sproj = "" : Call Exodos()
        End Select
    End Sub

    ''' <summary>
    ''' Same hand-over as Metabolh with Ergasia(18) set to 4.
    ''' </summary>
    Private Sub Antigrafh()
        If Grd.Row = 0 Then Exit Sub
        If RecNos(Grd.Row - 1) <> 0 Then
            AdoRslt.Bookmark = RecNos(Grd.Row - 1)
            Lbprog.Ergasia(18) = 4
            Lbprog.Gcode(18) = AdoRslt.Fields(1).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(1).Value)) _
                    & AdoRslt.Fields(2).Value & New String(CChar(" "), 10 - Len(AdoRslt.Fields(2).Value))
            ProDt.MdiParent = Main
            ProDt.Show()
        End If
    End Sub

End Class
