''' <summary>
''' Prints, for one company, a schedule of which work group each employee of a department is on for
''' each day of up to six months of a year, with a legend of each department's shift times. The user
''' sets a year, a start and end month, a from/to department code range and a four-character code
''' pattern, and F3 opens the department search, whose pick is read back when the form is activated
''' again. PrtData runs the print: FixTop builds the month, day and weekday header rows, then
''' PrtAuto or PrtXeir writes pages through PrtTop and PrtBotton for each active department in
''' range. These methods share the department recordset RstRslt and read whichever row PrtData has
''' current, while KeyPr, the key last pressed, steers what happens on activation.
''' </summary>
Public Class PrtTm
    Inherits System.Windows.Forms.Form
    Dim Kyl1(499) As KylData1
    Dim Bprg(1, 4) As String
    ''' <summary>
    ''' Holds up to 100 employees for the department being printed; PrtXeir clears it for each
    ''' department and stops loading at 100.
    ''' </summary>
    Dim Kyl2(99) As KylData2 'Κινήσεις(εμφάνιση).
    ''' <summary>
    ''' Shared by the lookups in TmCod_Leave and by the print run, where PrtXeir and PrtBotton read
    ''' fields of the department row PrtData has current; Exodos sets it to Nothing.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset
    ''' <summary>
    ''' Last unmodified key seen by PrtTm_KeyDown: F3 tells PrtTm_Activated to read back a search
    ''' pick, 0 (set at load and after Enter, arrows and F10) sends focus to TmCod(0), and -1 means
    ''' neither.
    ''' </summary>
    Dim KeyPr As Short
    ''' <summary>
    ''' Control count filled by CountCtrls at load and passed to the Lbmodule key navigation.
    ''' </summary>
    Dim FldCnt As Short
    '
    Private Structure KylData2
        Dim Ergaz As String 'Εργαζόμενος
        Dim Eprg() As String 'Διαγραμματισμός Εργαζομένου/Τμήματος (1-11)
        '
        Sub Initialize()
            ' Two rows, one per 98-day block of the schedule; PrtXeir fills each with 196
            ' characters.
            ReDim Eprg(1)
        End Sub
    End Structure
    '
    Private Structure KylData1
        Dim Ergaz As String 'Εργαζόμενος
        Dim EbardNo As Byte 'Βάρδια(1<8ώρο>,2<4ωρο Πρωί>,3<4ωρο Απόγευμα>,4<4ωρο Βράδυ>,5<6ωρο Πρωί>,6<6ωρο Απόγ>)
    End Structure
    '
    Public Sub New()
        InitializeComponent()
        ' The form opens inside the Main MDI window, which is shown so the child has a visible
        ' parent.
        Me.MdiParent = Main
        Main.Show()
    End Sub

    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Short = Mon.GetIndex(eventSender)
        ' Selects the whole text so typing replaces the month.
        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        ' Leaving the start month proposes an end five months later, the widest span allowed;
        ' leaving the end month pulls it back when it runs more than five past the start. For
        ' example start 3 gives end 8, and an end typed as 11 is reset to 8.
        Dim Index As Short = Mon.GetIndex(eventSender)
        '
        FixNumTxt(Mon(Index), 0, False)
        If Index = 0 Then
            Mon(1).Text = Val(Mon(0).Text) + 5
        End If
        If Index = 1 Then
            If Val(Mon(1).Text) - Val(Mon(0).Text) > 5 Then
                Mon(1).Text = Val(Mon(0).Text) + 5
            End If
        End If
        ' A start month of 0 or above 12 falls back to the month of Sdate. An end month past
        ' December is capped at 12, and one below the start month or more than five past it is set
        ' to the start month.
        If Val(Mon(0).Text) = 0 Or Val(Mon(0).Text) > 12 Then
            Mon(0).Text = Month(Sdate)
        End If
        If Val(Mon(1).Text) > 12 Then
            Mon(1).Text = 12
        End If
        If Val(Mon(1).Text) < Val(Mon(0).Text) Or Val(Mon(1).Text) - Val(Mon(0).Text) > 5 Then
            Mon(1).Text = Mon(0).Text
        End If
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0 : Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
        FixNumTxt(Etos, 0, False)
        ' A year shorter than four characters falls back to the year of Sdate.
        If Len(Trim(Etos.Text)) < 4 Then
            Etos.Text = Year(Sdate)
        End If
    End Sub

    Private Sub TmCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmCod.Leave
        ' Exodos sets RstRslt to Nothing before closing, so a Leave that fires after it stops at
        ' the check below instead of opening a query.
        Dim Index As Short = TmCod.GetIndex(eventSender)
        '
        If IsNothing(RstRslt) Then Exit Sub
        Select Case Index
            Case 0, 1
                ' Codes 0 and 1 are the from/to range: a blank code clears its description, a
                ' known one shows its TmPer from Tmima for the company in Ccode, and an unknown
                ' one is cleared along with its description.
                If Trim(TmCod(Index).Text) = "" Then
                    TmPer(Index).Text = ""
                Else
                    RstRslt.Open("Select TmPer From Tmima Where Ccode='" & SqlStr(Trim(Ccode.Text)) & "' And TmCod='" & SqlStr(Trim(TmCod(Index).Text)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                    If RstRslt.RecordCount > 0 Then
                        TmPer(Index).Text = RstRslt.Fields(0).Value
                    Else
                        TmCod(Index).Text = ""
                        TmPer(Index).Text = ""
                    End If
                    RstRslt.Close()
                End If
            Case 2
                '
                TmCod(2).Text = Trim(TmCod(2).Text)
                ' Code 2 is the pattern, right-padded with asterisks to four characters, so A1
                ' becomes A1**; four asterisks means no pattern filter in PrtData.
                TmCod(2).Text = TmCod(2).Text & New String("*", 4 - Len(TmCod(2).Text))
        End Select
    End Sub

    Private Sub Exodos()
        ' Releases the shared recordset, then closes the form; reached from Escape and the exit
        ' tool button.
        RstRslt = Nothing : Me.Close() : Exit Sub
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Find buttons carry their TmCod index as the fifth character of the name, so a button
        ' named Find1 targets TmCod(1).
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        TmCod(Index).Focus()
        ' Focus goes to the code box first because the F3 branch only opens the search when the
        ' active control's name starts with TmCod.
        Call Me.PrtTm_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
    End Sub

    Private Sub PrtTm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim Index As Short
        Dim Ctrl As String
        '
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
        '
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            ' When the form is activated again after the search, a nonblank Gcode(24) supplies the
            ' picked code from its characters 11 to 14, which then goes through TmCod_Leave to
            ' fetch its description; focus then moves on to the next code box.
            Ctrl = Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5)
            Select Case Ctrl
                Case "TmCod"
                    Index = TmCod.GetIndex(Me.ActiveControl)
                    If Trim(Gcode(24)) <> "" Then
                        TmCod(Index).Text = Trim(Mid(Gcode(24), 11, 4))
                        Call TmCod_Leave(TmCod(Index), New System.EventArgs())
                    End If
                    If Index = 0 Then
                        TmCod(1).Focus()
                    Else
                        TmCod(2).Focus()
                    End If
            End Select
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr 0 puts the cursor on the first code box, as on the first activation after load.
        If KeyPr = 0 Then TmCod(0).Focus()
    End Sub

    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A click on any control re-activates this MDI child, except on controls whose names start
        ' with Find and on controls of type Button.
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub PrtTm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        '********************************************************************
        Dim allControls As New List(Of Control)
        ' Walks every control in tab order, starting from the first after the form; the loop ends
        ' when GetNextControl returns Nothing.
        Dim currControl As Control = Me.GetNextControl(Me, True) ' forward direction!!
        allControls.Add(currControl)
        Do Until currControl Is Nothing
            currControl = Me.GetNextControl(currControl, True) ' forward direction!!
            If currControl IsNot Nothing Then allControls.Add(currControl)
        Loop

        For Each tsl As Control In allControls
            ' Each control's Click runs ForAll_Click, so clicking anywhere in the form activates
            ' it.
            AddHandler tsl.Click, AddressOf ForAll_Click
        Next
        '********************************************************************
        '
        Me.Top = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(150)
        Me.Left = Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(160)
        '
        KeyPr = 0
        ' Hides the second toolbar item; Tools_ButtonClick still maps index 1 to printing.
        Tools.Items.Item(Index:=1).Visible = False
        Call LoadPrtImages(Me, 0, ImgLst, Tools)
        Call FixColors(Me)
        ' FldCnt must be set before any Enter or arrow key reaches Lbmodule.
        Call CountCtrls(Me, FldCnt)
        '
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        ' Runs the end-month rules once: with a blank end month Val gives 0, which is below the
        ' start month, so the end defaults to the start month.
        Call Mon_Leave(Mon(1), New System.EventArgs())
        ' Four asterisks mean no pattern filter when printing.
        TmCod(2).Text = "****"
        '
        If Scomp <> "" Then
            Ccode.Text = Scomp
            ' With a current company in Scomp, its code is prefilled and passed with Cepon to
            ' LoadFrmComp.
            Call LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        End If
    End Sub

    Private Sub PrtTm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps the modifier flags above the low 16 bits, so dividing by &H10000 gives 0
        ' only when no Shift, Ctrl or Alt is held; modified keys are ignored.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' Enter and Down move to the next field and Up to the previous one through
                ' Lbmodule; KeyCode becomes 0, so KeyPr holds no pending search.
                Case System.Windows.Forms.Keys.Return 'Enter --> +TabKey
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up 'Up Arrow --> ShiftTab
                    eventArgs.Handled = True
                    Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down 'Down Arrow --> Tab
                    eventArgs.Handled = True
                    Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Call Exodos()
                Case System.Windows.Forms.Keys.F3 'Αναζήτηση
                    eventArgs.Handled = True
                    ' The search opens only from a department code box; KeyPr then keeps F3, so
                    ' PrtTm_Activated reads back the pick.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "TmCod" Then
                        TmimaSrch.MdiParent = Main
                        TmimaSrch.Show()
                    End If
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True
                    Call Me.PrtData()
                    KeyCode = 0
            End Select
        End If
        KeyPr = KeyCode
    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Dim ToolButton As System.Windows.Forms.ToolStripItem = eventSender
        ' The button index comes from its position among the toolbar items, whichever Button
        ' handler fired.
        Dim Button As Integer = ToolButton.Owner.Items.IndexOf(ToolButton)
        '
        Select Case Button
            Case 0, 1 'Εκτύπωση
                Call PrtData()
            Case 2 'Εξοδος
                Call Exodos()
        End Select
    End Sub

    Private Sub PrtData()
        Dim Prt As New Lbprint
        Dim RstEtr As New ADODB.Recordset
        Dim RstTm As New ADODB.Recordset
        Dim Code(2) As String
        Dim Query As String
        Dim Titles(7) As String
        Dim Dats(1) As Date
        '
        On Error GoTo PrtError
        ' Four or more months cannot fit the first 98-day block, so More turns on the second
        ' header block and halves the rows per page. Three months hold at most 92 days, and with a
        ' weekday offset of up to 6 that reaches exactly 98 columns.
        Dim More As Boolean = Val(Mon(1).Text) - Val(Mon(0).Text) >= 3
        ' FixTop leaves its last header position in AutoNo and XeirNo; PrtXeir receives them and
        ' resets both before use.
        Dim AutoNo, KylNo, XeirNo As Short
        '
        Code(0) = TmCod(0).Text
        Code(1) = TmCod(1).Text
        Code(2) = TmCod(2).Text
        Call FixOria(Code(0), Code(1), Code(2), 4)
        ' Headers are built once per run; every department's pages reuse the same Titles and date
        ' range.
        Call FixTop(AutoNo, XeirNo, More, Titles, Dats)
        ' Nothing prints unless the company row exists, because its fields feed the page titles
        ' below.
        RstEtr.Open("Select Cepon,CeidComp,Codos,Cpolh,Ctk,Cthlef From Company Where Ccode='" & SqlStr(Ccode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If RstEtr.RecordCount > 0 Then
            ' Only active departments (TmEnerg=1) between the from and to codes are read; fields 2
            ' to 6 pair with 7 to 11, one start/end pair per group A to E in PrtBotton.
            Query = "Select TmCod,TmAuto,TmaOra1,TmaOra2,TmaOra3,TmaOra4,TmaOra5,TmeOra1,TmeOra2,TmeOra3,TmeOra4,TmeOra5 From Tmima Where TmEnerg=1 And Ccode='" & SqlStr(Trim(Ccode.Text)) & "' And TmCod>='" & SqlStr(Code(0)) & "' And TmCod<='" & SqlStr(Code(1)) & "'"
            If Code(2) <> New String("*", 4) Then
                Query = Query & " And TmCod Like '" & SqlStr(Trim(Code(2))) & "'"
            End If
            RstRslt.Open(Query, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                Prt.MdiParent = Main
                Prt.Show()
                Call Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
                RstRslt.MoveFirst()
                Do
                    ' TmAuto 1 sends a department to PrtAuto and any other value to PrtXeir; both
                    ' write through the same Prt, Titles and counters.
                    If RstRslt.Fields(1).Value = 1 Then
                        Call PrtAuto(AutoNo, Prt, Titles, More, KylNo, XeirNo, RstTm, Dats)
                    Else
                        Call PrtXeir(AutoNo, Prt, Titles, More, RstTm, KylNo, XeirNo, Dats)
                    End If
                    RstRslt.MoveNext()
                Loop While Not RstRslt.EOF
                Call Prt.FixTitles("Πρόγραμμα Εναλλαγής των Ομάδων Εργασίας", 0, False)
                ' The company details are padded far right so they sit in the same column on each
                ' title line.
                Call Prt.FixTitles("                                                                                                                                                                          Επωνυμία Επιχείρησης:" & RstEtr.Fields(0).Value, 1, False)
                Call Prt.FixTitles("                                                                                                                                                                          Είδος Δραστηριότητας:" & RstEtr.Fields(1).Value, 2, False)
                Call Prt.FixTitles("                                                                                                                                                                          Διεύθυνση           :" & RstEtr.Fields(2).Value, 3, False)
                Call Prt.FixTitles("                                                                                                                                                                          Πόλη / Τ.Κ.         :" & Trim(RstEtr.Fields(3).Value) & " " & Trim(RstEtr.Fields(4).Value), 4, False)
                Call Prt.FixTitles("                                                                                                                                                                          Τηλέφωνο            :" & RstEtr.Fields(5).Value, 5, False)
                Call Prt.FixTitles(New String(" ", 231) & "|", 6, True, 1)
                ' Lines are 231 characters wide: a 35-character name column plus 98 two-character
                ' day columns.
                Call Prt.Initprint(231, 7, 0, 0, True, True, False, "", "", "")
                Call Prt.PictPages()
            Else
                ' No department matched: ErrMess reports it and no print window opens.
                Call ErrMess(18, "", "", 0)
            End If
            RstRslt.Close()
        End If
        RstEtr.Close() : GoTo PrtExit
PrtError:
        ' A runtime error here or in the methods called is shown with its number, then control
        ' falls through to the cleanup.
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ !!!")
PrtExit:
        ' RstRslt may still be open when an error jumped here, so it is closed only if open,
        ' leaving it ready for the next lookup or run.
        If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
        On Error GoTo 0
        RstEtr = Nothing
        RstTm = Nothing
    End Sub

    ''' <summary>
    ''' Builds eight header rows, two blocks of four (month name, tens digit, units digit, weekday
    ''' letter), and returns in Dats the first day of the start month and the last day of the end
    ''' month. Each day takes two characters, and columns start from the weekday of the first day,
    ''' so the dates line up under row 3's repeating seven-letter weekday pattern.
    ''' </summary>
    Private Sub FixTop(ByRef LinNo As Short, ByRef ChrNo As Short, ByRef More As Boolean, ByRef Titles() As String, ByRef Dats() As Date)
        Dim Mder As Date
        Dim MnText As String
        Dim I As Short
        '
        Titles(3) = "Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ Δ Τ Τ Π Π Σ Κ "
        ' Row 3 holds 14 weeks of day letters, 196 characters; the second block copies it.
        Titles(7) = Titles(3)
        Titles(0) = New String(" ", 196)
        Titles(1) = New String(" ", 196)
        Titles(2) = New String(" ", 196)
        Titles(4) = New String(" ", 196)
        Titles(5) = New String(" ", 196)
        Titles(6) = New String(" ", 196)
        Dats(0) = CDate("1/" & Trim(Mon(0).Text) & "/" & Etos.Text)
        Dats(1) = CDate(GetMaxMonthDay(Val(Etos.Text), Val(Mon(1).Text)) & "/" & Trim(Mon(1).Text) & "/" & Etos.Text)
        ' Column offset is the weekday of the first day, counting Monday as 1, minus 1, so a month
        ' starting on a Wednesday begins at column 2, character 5 of each row.
        LinNo = 0 : ChrNo = Weekday(Dats(0), FirstDayOfWeek.Monday) - 1
        ' OLE date values step by one per day, so the loop visits each date from the first to the
        ' last day inclusive.
        For dPoint As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Mder = Date.FromOADate(dPoint)
            If Microsoft.VisualBasic.Day(Mder) = 1 Then
                MnText = Mhnas(Mder)
                ' A month's name is written where its first day falls and runs into the following
                ' columns.
                Mid(Titles(LinNo), ChrNo * 2 + 1, Len(MnText)) = MnText
            End If
            If Microsoft.VisualBasic.Day(Mder) >= 10 Then
                ' Days 10 and up put their first digit on the tens row; day 23 writes 2 there and
                ' 3 on the units row.
                Mid(Titles(LinNo + 1), ChrNo * 2 + 1, 1) = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Day(Mder), 1)
            End If
            Mid(Titles(LinNo + 2), ChrNo * 2 + 1, 1) = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Day(Mder), 1)
            '
            ChrNo = ChrNo + 1
            ' After 98 columns the days continue at column 0 of the second block (rows 4 to 7).
            If ChrNo >= 98 Then
                ChrNo = 0 : LinNo = 4
            End If
        Next
        ' For shorter ranges the weekday letters past the last day are blanked, so the single
        ' block ends where the dates do.
        If Not More Then
            For I = ChrNo To 97
                Mid(Titles(3), I * 2 + 1, 1) = " "
            Next
        End If
        '
        Titles(0) = "Μήνας                              " & Titles(0)
        ' Each row gets a label in front of the 196 date characters so the header lines up with
        ' the name column of the employee lines.
        Titles(4) = "Μήνας                              " & Titles(4)
        Titles(1) = "                                   " & Titles(1)
        Titles(5) = "                                   " & Titles(5)
        Titles(2) = "Ημερομηνία                         " & Titles(2)
        Titles(6) = "Ημερομηνία                         " & Titles(6)
        Titles(3) = "Ημέρα                              " & Titles(3)
        Titles(7) = "Ημέρα                              " & Titles(7)
    End Sub

    ''' <summary>
    ''' Prints one four-row header block, rows LinNo to LinNo+3; for the first block (LinNo 0) a
    ''' blank line with the same suffix as the weekday row goes first.
    ''' </summary>
    Private Sub PrtTop(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Titles() As String)
        Dim I As Byte
        '
        If LinNo = 0 Then
            Call Prt.PutLine(New String(" ", 231) & "6^   ", "")
        End If
        For I = 0 To 2
            Call Prt.PutLine(Titles(LinNo + I) & "6    ", "")
        Next I
        Call Prt.PutLine(Titles(LinNo + 3) & "6^   ", "")
    End Sub

    ''' <summary>
    ''' Prints the legend under each page: the filing texts and one line per work group A to E with
    ''' the times from the current RstRslt row, which must still be on the department being printed.
    ''' Each line is padded to 231 characters.
    ''' </summary>
    Private Sub PrtBotton(ByRef More As Boolean, ByRef Prt As Lbprint)
        Dim TmpStr As String
        '
        If More Then Call Prt.PutLine(New String(" ", 231) & "6^   ", "")
        ' The print date comes from Sdate in day/month/year form.
        TmpStr = New String(" ", 12) & "ΥΠΟΜΝΗΜΑ" & New String(" ", 75) & Format(Sdate, "dd/MM/yyyy") & New String(" ", 70) & "Αριθμός κατάθεσης:"
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = "Ομάδες Ημερήσιας Απασ/σης Διάλειμμα" & New String(" ", 51) & "O Υπεύθυνος Δηλών & Βεβαιών"
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = "Εργασίας Εναρξη Λήξη     Εναρξη Λήξη" & New String(" ", 49) & "γιά την ορθότητα και ακρίβεια" & New String(" ", 61) & "Ημερομηνία κατάθεσης:"
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = ""
        ' A group line is written only when both times are nonblank; fields 2 and 7 are group A,
        ' and B to E use 3/8 through 6/11.
        If Trim(RstRslt.Fields(2).Value) <> "" And Trim(RstRslt.Fields(7).Value) <> "" Then
            TmpStr = "  A      " & RstRslt.Fields(2).Value & " " & RstRslt.Fields(7).Value
        End If
        ' Padding to fixed columns 84 and 175 keeps the signature texts aligned whatever the
        ' length of the group line.
        TmpStr = TmpStr & New String(" ", 84 - Len(TmpStr)) & "O Εργοδότης ή ο Εξουσιοδοτημένος"
        TmpStr = TmpStr & New String(" ", 175 - Len(TmpStr)) & "O Κοινωνικός Επιθεωρητής Εργασίας"
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = ""
        If Trim(RstRslt.Fields(3).Value) <> "" And Trim(RstRslt.Fields(8).Value) <> "" Then
            TmpStr = "  Β      " & RstRslt.Fields(3).Value & " " & RstRslt.Fields(8).Value
        End If
        TmpStr = TmpStr & New String(" ", 93 - Len(TmpStr)) & "Εκπρόσωπος του"
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = ""
        If Trim(RstRslt.Fields(4).Value) <> "" And Trim(RstRslt.Fields(9).Value) <> "" Then
            TmpStr = "  Γ      " & RstRslt.Fields(4).Value & " " & RstRslt.Fields(9).Value
        End If
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = ""
        If Trim(RstRslt.Fields(5).Value) <> "" And Trim(RstRslt.Fields(10).Value) <> "" Then
            TmpStr = "  Δ      " & RstRslt.Fields(5).Value & " " & RstRslt.Fields(10).Value
        End If
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6    ", "")
        TmpStr = ""
        If Trim(RstRslt.Fields(6).Value) <> "" And Trim(RstRslt.Fields(11).Value) <> "" Then
            TmpStr = "  Ε      " & RstRslt.Fields(6).Value & " " & RstRslt.Fields(11).Value
        End If
        TmpStr = TmpStr & New String(" ", 231 - Len(TmpStr))
        Call Prt.PutLine(TmpStr & "6#   ", "")
    End Sub

    ''' <summary>
    ''' Prints one department's schedule from per-employee month strings. It loads into Kyl2 up to
    ''' 100 of the department's employees that have a Kyliom2 row for the chosen year, laying each
    ''' day's character into two 196-character rows the way FixTop lays out the dates. It then
    ''' prints pages of 40 employees, or 20 when More adds the second block, each with header blocks
    ''' and the PrtBotton legend.
    ''' </summary>
    Private Sub PrtXeir(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Titles() As String, ByRef More As Boolean, ByRef KylRslt As ADODB.Recordset, ByRef ErgNo As Short, ByRef ChrNo As Short, ByRef Dats() As Date)
        Dim RstEtr As New ADODB.Recordset
        Dim I, K As Short
        '
        For I = 0 To 99 : Call Kyl2(I).Initialize() : Kyl2(I).Ergaz = "" : Kyl2(I).Eprg(0) = "" : Kyl2(I).Eprg(1) = "" : Next
        'Find Ergazomenoy
        RstEtr.Open("Select TmimaDet.Ecode,Ergaz.Eepon,Ergaz.Eonoma From TmimaDet Inner Join Ergaz On TmimaDet.Ccode=Ergaz.Ccode And TmimaDet.Ecode=Ergaz.Ecode Where TmimaDet.Ccode='" & SqlStr(Ccode.Text) & "' And TmimaDet.TmCod='" & SqlStr(RstRslt.Fields(0).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' An employee is loaded only when its Kyliom2 row exists, so ErgNo counts loaded employees
        ' and Kyl2 stays packed from index 0.
        If RstEtr.RecordCount > 0 Then
            ErgNo = 0
            RstEtr.MoveFirst()
            Do
                KylRslt.Open("Select * From Kyliom2 Where Ccode='" & SqlStr(Ccode.Text) & "' And TmCod='" & SqlStr(RstRslt.Fields(0).Value) & "' And Ecode='" & SqlStr(RstEtr.Fields(0).Value) & "' And Kyear=" & Val(Etos.Text), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
                If KylRslt.RecordCount > 0 Then
                    ' Surname and first name are joined and cut to 38 characters; printing later
                    ' cuts or pads them to 35.
                    Kyl2(ErgNo).Ergaz = Mid(Trim(RstEtr.Fields(1).Value) & " " & Trim(RstEtr.Fields(2).Value), 1, 38) & " "
                    Kyl2(ErgNo).Eprg(0) = New String(" ", 196)
                    Kyl2(ErgNo).Eprg(1) = New String(" ", 196)
                    LinNo = 0
                    ' Each employee restarts at the column offset of the first day, matching
                    ' FixTop's header.
                    ChrNo = Weekday(Dats(0), FirstDayOfWeek.Monday) - 1
                    For I = Month(Dats(0)) To Month(Dats(1))
                        For K = 1 To GetMaxMonthDay(Val(Etos.Text), I)
                            ' Field I+3 is month I's string, so month 1 is field 4; character K is
                            ' day K's code, and a missing character prints as a space.
                            Mid(Kyl2(ErgNo).Eprg(LinNo), ChrNo * 2 + 1, 1) = IIf(Mid(KylRslt.Fields(I + 3).Value, K, 1) = "", " ", Mid(KylRslt.Fields(I + 3).Value, K, 1))
                            ChrNo = ChrNo + 1
                            If ChrNo >= 98 Then
                                ChrNo = 0 : LinNo = 1
                            End If
                        Next
                    Next
                    ErgNo = ErgNo + 1
                End If
                KylRslt.Close()
                ' Loading stops at 100 employees, the size of Kyl2.
                If ErgNo > 99 Then Exit Do
                RstEtr.MoveNext()
            Loop While Not RstEtr.EOF
            ' ErgNo now becomes the page size: 40 rows, or 20 when each employee needs a second
            ' block.
            ErgNo = 40 : If More Then ErgNo = 20
            I = 0
            Do
                LinNo = 0 : Call PrtTop(LinNo, Prt, Titles)
                For K = I To I + ErgNo - 1
                    ' A blank name marks the end of the loaded employees.
                    If K > 99 OrElse Trim(Kyl2(K).Ergaz) = "" Then Exit For
                    Call Prt.PutLine(Microsoft.VisualBasic.Left(Kyl2(K).Ergaz, 35) & New String(" ", 35 - Len(Microsoft.VisualBasic.Left(Kyl2(K).Ergaz, 35))) & Kyl2(K).Eprg(0) & "6    ", "")
                Next K
                ' This line closes the first block before the optional second block and the
                ' legend.
                Call Prt.PutLine(New String(" ", 231) & "6^   ", "")
                If More Then
                    LinNo = 4 : Call PrtTop(LinNo, Prt, Titles)
                    For K = I To I + ErgNo - 1
                        If K > 99 OrElse Trim(Kyl2(K).Ergaz) = "" Then Exit For
                        Call Prt.PutLine(Microsoft.VisualBasic.Left(Kyl2(K).Ergaz, 35) & New String(" ", 35 - Len(Microsoft.VisualBasic.Left(Kyl2(K).Ergaz, 35))) & Kyl2(K).Eprg(1) & "6    ", "")
                    Next K
                End If
                Call PrtBotton(More, Prt)
                I = I + ErgNo
            Loop Until I > RstEtr.RecordCount - 1 Or I > 99
        End If
        RstEtr.Close()
    End Sub

    Private Function SqlStr(ByVal Value As Object) As String
        ' Doubles single quotes so values can sit inside the quoted literals of the SQL strings;
        ' appending an empty string turns the value into text first.
        SqlStr = Replace(Value & "", "'", "''")
    End Function
End Class
