' Builds per-day letter rosters for a company's departments and inserts them into Kyliom1, one row
' per department and day, over a span of months in one year. The form collects a company code, a
' year, start and end months, a department code range and a four-character pattern; F10 or the
' first toolbar button runs CreateTm. CreateTm loads each matching Tmima row into the shared
' RstRslt and uses ChkTm to check that the department's stored days end exactly the day before the
' span. Inside a transaction it then calls FindEnd and one generator chosen by the row's fields.
' Each generator walks the dates, fills the five-slot Prg from the Bard letters it rotates, and
' passes each day to WrtOne, which reads RstRslt and Wdate to write the row.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class ParagTm


    ''' <summary>
    ''' Current Tmima row during CreateTm. ChkTm, FindEnd, the generators, Rotate and WrtOne read
    ''' its fields by position (0 TmCod, 1 TmcDays, 2 TmeDays, 3 TmBard, 4 TmEpil, 5 TmdCom), so it
    ''' must stay on the department being built.
    ''' </summary>
    Dim RstRslt As New Recordset
    ''' <summary>
    ''' Keypr holds the last unmodified key from the KeyDown handler and drives ParagTm_Activated:
    ''' it is 0 after keys that handler consumes and -1 after a search pick. FldCnt is filled by
    ''' CountCtrls at load and passed to the key navigation.
    ''' </summary>
    Dim Keypr, FldCnt As Int16
    ''' <summary>
    ''' Day being generated; each generator sets it before WrtOne, which writes it as the row's
    ''' Kdate.
    ''' </summary>
    Dim Wdate As Date
    Dim DayWeek, I As Byte

    ''' <summary>
    ''' Makes text for a quoted SQL literal: joining with an empty string turns Nothing into empty
    ''' text, and every single quote is doubled, so a'b becomes a''b.
    ''' </summary>
    Private Function SqlTxt(ByVal Value As Object) As String
        Return Replace("" & Value, "'", "''")
    End Function

    ''' <summary>
    ''' Selecting the whole text on entry lets typing replace the month outright.
    ''' </summary>
    Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Dim Index As Int16 = Mon.GetIndex(eventSender)

        Mon(Index).SelectionStart = 0
        Mon(Index).SelectionLength = Mon(Index).MaxLength
    End Sub

    Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
        Dim Index As Int16 = Mon.GetIndex(eventSender)

        FixNumTxt(Mon(Index), 0, False)
        ' Leaving the start month proposes an end five months later, and the end is capped at five
        ' months after the start and at 12. A start of 0 or above 12 falls back to the month of
        ' Sdate; an end before the start becomes the start. Example: start 9 proposes 14, which
        ' becomes 12.
        If Val(Mon(0).Text) = 0 Or Val(Mon(0).Text) > 12 Then Mon(0).Text = Month(Sdate)
        If Index = 0 Then Mon(1).Text = Val(Mon(0).Text) + 5
        If Index = 1 Then
            If Val(Mon(1).Text) - Val(Mon(0).Text) > 5 Then
                Mon(1).Text = Val(Mon(0).Text) + 5
            End If
        End If
        If Val(Mon(1).Text) > 12 Then Mon(1).Text = 12
        If Val(Mon(1).Text) < Val(Mon(0).Text) Then Mon(1).Text = Mon(0).Text
    End Sub

    Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        Etos.SelectionStart = 0
        Etos.SelectionLength = Etos.MaxLength
    End Sub

    Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave

        ' A year shorter than four characters, including an empty box, falls back to the year of
        ' Sdate.
        FixNumTxt(Etos, 0, False)
        If Len(Trim(Etos.Text)) < 4 Then Etos.Text = Year(Sdate)
    End Sub

    Private Sub TmCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TmCod.Leave
        Dim TmimaRst As New ADODB.Recordset
        Dim Index As Int16 = TmCod.GetIndex(eventSender)

        ' Boxes 0 and 1 are the range bounds and must name a department of the company; box 2 is
        ' the pattern.
        Select Case Index
            Case 0, 1
                If Trim(TmCod(Index).Text) = "" Then
                    TmPer(Index).Text = ""
                Else
                    ' A code not found for the company in Ccode is wiped together with its TmPer
                    ' label, so only codes of that company are kept.
                    TmimaRst.Open("Select TmPer From Tmima Where Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And TmCod='" & SqlTxt(Trim(TmCod(Index).Text)) & "'", MisCon,
                    CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If TmimaRst.RecordCount > 0 Then
                        TmPer(Index).Text = TmimaRst.Fields(0).Value
                    Else
                        TmCod(Index).Text = ""
                        TmPer(Index).Text = ""
                    End If
                    TmimaRst.Close()
                    TmimaRst = Nothing
                End If
            Case 2
                ' The pattern is padded on the right with * to four characters, e.g. A1 becomes
                ' A1**, and an empty box becomes ****, which CreateTm treats as no filter.
                TmCod(2).Text = Trim(TmCod(2).Text)
                TmCod(2).Text = TmCod(2).Text & New String("*", 4 - Len(TmCod(2).Text))
        End Select
    End Sub

    ''' <summary>
    ''' Releases the shared recordset before closing the form; Escape and the second toolbar button
    ''' both end here.
    ''' </summary>
    Private Sub Exodos()

        RstRslt = Nothing
        Me.Close()
    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The character after Find in the button name picks the TmCod box, so a button named Find1
        ' serves box 1.
        Dim Index As Int16 = Mid(eventSender.name, 5, 1)

        ' Focus moves first because the F3 branch opens the search only when the active control is
        ' a TmCod box; the pick is read back later in ParagTm_Activated.
        TmCod(Index).Focus()
        ParagTm_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))

    End Sub

    Private Sub ParagTm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim ControlType As String
        Dim Index As Int16

        ' Activations while minimized apply neither the pick nor the first focus.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' When it is the last key pressed, the chosen code is read from characters
        ' 11–14 of Gcode(24).
        If Keypr = Keys.F3 Then
            ControlType = Strings.Left(Me.ActiveControl.Name, 5)
            If ControlType = "TmCod" Then
                Index = TmCod.GetIndex(Me.ActiveControl)
                If Trim(Gcode(24)) <> "" Then
                    TmCod(Index).Text = Trim(Mid(Gcode(24), 11, 4))
                    TmCod_Leave(TmCod(Index), New System.EventArgs())
                End If
                ' After a pick in the lower bound, focus moves to the upper bound; after a pick in
                ' either other box, it moves to the pattern.
                If Index = 0 Then
                    TmCod(1).Focus()
                Else
                    TmCod(2).Focus()
                End If
            End If
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 right after load and after Enter, the arrows and F10, so those activations
        ' put focus on the first code box.
        If Keypr = 0 Then
            TmCod(0).Focus()
        End If
    End Sub

    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim MyControl As Control

        MyControl = CType(sender, Control)

        ' Clicking a control wired at load reactivates the form, except controls whose names start
        ' with Find and buttons.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf (sender) Is Button Then
            Me.Activate()
        End If
    End Sub

    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub

    Private Sub ParagTm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Walks the tab order with GetNextControl starting from the form: the first control is
        ' added, then each next one until none is returned, so each control the walk reaches gets
        ' ForAll_Click.
        Dim allcontrols As New List(Of Control)
        Dim currentcontrol As Control = Me.GetNextControl(Me, True)

        allcontrols.Add(currentcontrol)
        While currentcontrol IsNot Nothing
            currentcontrol = Me.GetNextControl(currentcontrol, True)
            If currentcontrol IsNot Nothing Then
                allcontrols.Add(currentcontrol)
            End If
        End While

        For Each ctrl In allcontrols
            AddHandler ctrl.Click, AddressOf ForAll_Click
        Next


        ' Position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        Keypr = 0
        FixColors(Me)
        CountCtrls(Me, FldCnt)

        ' Year and start month come from Sdate. Calling Mon_Leave with Mon(1) as sender takes the
        ' end-month branch, so an end month below the start is raised to the start.
        Etos.Text = Year(Sdate)
        Mon(0).Text = Month(Sdate)
        Mon_Leave(Mon(1), New System.EventArgs())

        ' The all-star pattern makes CreateTm add no Like filter.
        TmCod(2).Text = "****"

        ' With a preset company in Scomp, the company box is filled and LoadFrmComp is called with
        ' it and Cepon.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        End If
    End Sub

    Private Sub ParagTm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData carries the Shift, Ctrl and Alt flags above the low 16 bits, so this division
        ' leaves only them; only keys pressed without modifiers are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then

            Select Case KeyCode

                Case Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Down
                    eventArgs.Handled = True
                    ' Down makes the same Lbmodule call as Enter.
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case Keys.Escape
                    eventArgs.Handled = True
                    Exodos()

                Case Keys.F3
                    eventArgs.Handled = True
                    ' The search opens only from a TmCod box. Keypr keeps F3, so the next
                    ' activation reads the pick from Gcode(24).
                    If Strings.Left(Me.ActiveControl.Name, 5) = "TmCod" Then

                        TmimaSrch.MdiParent = Main
                        TmimaSrch.Show()
                    End If

                Case Keys.F10
                    eventArgs.Handled = True
                    CreateTm()
                    KeyCode = 0

            End Select
        End If

        ' Keys consumed above were zeroed, so Keypr ends at 0 for them and keeps the code of any
        ' other key, including F3.
        Keypr = KeyCode

    End Sub

    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        ' The item's position in its ToolStrip, not its name, picks the action.
        Dim I As Integer = CType(eventSender, System.Windows.Forms.ToolStripItem).Owner.Items.IndexOf(CType(eventSender, System.Windows.Forms.ToolStripItem))

        Select Case I
            Case 0 'Create
                CreateTm()
            Case 1 'Exit
                Exodos()
        End Select

    End Sub

    ''' <summary>
    ''' Generates rosters for each active automatic department that matches the range and pattern.
    ''' Each department gets its own transaction: ChkTm must pass, then FindEnd and one generator
    ''' write the rows, then the commit. A department that fails ChkTm is skipped but still counted
    ''' on the progress bar. An error shows its number and text and rolls back only the open
    ''' department, so earlier commits stay.
    ''' </summary>
    Private Sub CreateTm()
        Dim Yperw As String
        Dim LastData As Date
        Dim Answer As Boolean
        Dim InTrans As Boolean
        Dim Rst As New ADODB.Recordset
        Dim TmRange(2) As String
        Dim TmDates(1) As Date
        Dim Prg(4), Bard(4) As String

        On Error GoTo Err_Renamed

        ProBar.Value = 0
        ProBar.Minimum = 0
        ' Maximum 1 holds until the number of departments is known.
        ProBar.Maximum = 1

        TmRange(0) = TmCod(0).Text
        TmRange(1) = TmCod(1).Text
        TmRange(2) = TmCod(2).Text

        ' FixOria gets the three range values and the length 4 before they are used in the query.
        FixOria(TmRange(0), TmRange(1), TmRange(2), 4)

        ' The letters are set once per run and not reset between departments, so rotations made
        ' for one department carry into the next.
        Bard(0) = "Α"
        Bard(1) = "Β"
        Bard(2) = "Γ"
        Bard(3) = "Δ"
        Bard(4) = "Ε"

        ' The span runs from the first day of the start month to the day GetMaxMonthDay gives for
        ' the end month, both in the Etos year, with each string built in day/month/year order.
        TmDates(0) = "1/" & Trim(Mon(0).Text) & "/" & Etos.Text
        TmDates(1) = GetMaxMonthDay(Val(Etos.Text), Val(Mon(1).Text)) & "/" & Trim(Mon(1).Text) & "/" & Etos.Text

        ' The order of the selected fields fixes the positions read throughout; the TmCod bounds
        ' are compared as text.
        Yperw = "Select TmCod,TmcDays,TmeDays,TmBard,TmEpil,TmdCom,TmdErg From Tmima Where TmAuto=1 And TmEnerg=1 And Ccode='" & SqlTxt(Trim(Ccode.Text)) & "' And TmCod>='" & SqlTxt(TmRange(0)) &
        "' And TmCod<='" & SqlTxt(TmRange(1)) & "'"
        If TmRange(2) <> New String("*", 4) Then
            Yperw = Yperw & " And TmCod Like '" & SqlTxt(Trim(TmRange(2))) & "'"
        End If


        RstRslt.Open(Yperw, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt.RecordCount > 0 Then
            ProBar.Maximum = RstRslt.RecordCount
            RstRslt.MoveFirst()
            Do
                ' ChkTm opens and closes Rst itself, and FindEnd reuses the same Rst after it.
                ChkTm(Rst, TmDates, Answer, LastData)
                If Answer = True Then
                    MisCon.BeginTrans()
                    InTrans = True
                    FindEnd(LastData, Rst)
                    ' The generator is chosen by TmcDays minus TmeDays and, for a difference of 2,
                    ' by TmEpil and TmBard; e.g. TmcDays 7, TmeDays 5, TmEpil 2 and TmBard 3 give
                    ' Repatzh3. Other values write no rows, but the empty transaction is still
                    ' committed.
                    Select Case RstRslt.Fields(1).Value - RstRslt.Fields(2).Value
                        Case 0
                            Normal(TmDates, Prg, Bard)
                        Case 1
                            Cyclik(TmDates, Prg, Bard)
                        Case 2
                            Select Case RstRslt.Fields(4).Value
                                Case 1
                                    Yperor(TmDates, Prg, Bard)
                                Case 2 'Ανάπτυξη επαναληψης 2 ομάδων
                                    If RstRslt.Fields(3).Value = 2 Then 'επαναληψη 2 ατομων,όλο το εικοσαήμερο
                                        Repatzh2(TmDates, Prg, Bard)
                                    Else
                                        Repatzh3(TmDates, Prg, Bard)
                                    End If
                                Case 3
                                    Bardia(TmDates, Prg, Bard)
                            End Select
                    End Select
                    MisCon.CommitTrans()
                    InTrans = False
                End If
                RstRslt.MoveNext()
                ' The bar advances once per department, whether or not that department was built.
                ProBar.Value = ProBar.Value + 1
            Loop Until RstRslt.EOF
            ' ErrMess is called with one code after a run over at least one department and with
            ' another when none matched.
            ErrMess(27, "", "", 0)
        Else
            ErrMess(18, "", "", 0)
        End If
        RstRslt.Close()

        GoTo L1
Err_Renamed:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        ' Rollback runs only while a department transaction is open, so departments already
        ' committed keep their rows.
        If InTrans Then MisCon.RollbackTrans()
        If RstRslt.State <> ObjectStateEnum.adStateClosed Then RstRslt.Close()
        If Rst.State <> ObjectStateEnum.adStateClosed Then Rst.Close()
' Both paths end here and reset the progress bar.
L1:
        ProBar.Value = 0
        On Error GoTo 0

    End Sub

    ''' <summary>
    ''' Sets Ok to False and warns when the stored rosters of the current RstRslt department leave a
    ''' gap before the range in Dats, or overlap it, and gives their last day in LastData (day 0
    ''' when there is none), where FindEnd continues from. Rslt must be closed on entry and is
    ''' closed again on exit.
    ''' </summary>
    Private Sub ChkTm(ByRef Rslt As ADODB.Recordset, ByRef Dats() As Date, ByRef Ok As Boolean, ByRef LastData As Date)

        Ok = True
        LastData = Date.FromOADate(0)
        Rslt.Open("Select Max(Kdate) From Kyliom1 Where Ccode='" & SqlTxt(Ccode.Text) & "' And TmCod='" & SqlTxt(RstRslt.Fields(0).Value) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If Not IsDBNull(Rslt.Fields(0).Value) Then
            ' Max(Kdate) follows date order because Kdate is yyyyMMdd text; characters 7–8, 5–6
            ' and 1–4 are rearranged into day/month/year.
            LastData = CDate(Mid(Rslt.Fields(0).Value, 7, 2) & "/" & Mid(Rslt.Fields(0).Value, 5, 2) & "/" & Mid(Rslt.Fields(0).Value, 1, 4))
            ' Together the two checks leave Ok true only when the last stored day is exactly the
            ' day before Dats(0): any earlier day is a gap, and Dats(0) or later is an overlap.
            If LastData < Date.FromOADate(Dats(0).ToOADate() - 1) Then 'κενό διάστημα
                MsgBox("Υπάρχει κενό διαστήμα στην ανάπτυξη του τμήματος. (Τμήμα:" & RstRslt.Fields(0).Value & ")", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
                Ok = False
            End If
            If LastData >= Dats(0) Then 'επικαλυπτόμενα διαστήματα ανάπτυξης τμήματος
                MsgBox("Επικαλυπτόμενα διαστήματα ανάπτυξης του τμήματος. (Τμήμα:" & RstRslt.Fields(0).Value & ")", MsgBoxStyle.Exclamation, "ΠΡΟΣΟΧΗ")
                Ok = False
            End If
        End If
        Rslt.Close()


    End Sub

    ''' <summary>
    ''' Sets DayWeek to the weekday of the department's last stored day, or 0 when LastDat is day 0,
    ''' for Normal and Cyclik to read before their first day. When a previous day exists, it reads
    ''' stored Kprg letters from up to seven days back into its local Prg, stepping back a number of
    ''' rows that depends on DayWeek, TmEpil and TmeDays, and closes Rslt again.
    ''' </summary>
    Private Sub FindEnd(ByRef LastDat As Date, ByRef Rslt As ADODB.Recordset)
        Dim Prg(4) As String

        DayWeek = 0

        If LastDat <> Date.FromOADate(0) Then  'υπαρχει προηγουμενο καποιο προγραμμα
            DayWeek = Weekday(LastDat, vbMonday)
            ' Kdate is compared as yyyyMMdd strings over LastDat-6 to LastDat; Desc puts the last
            ' stored day first.
            Rslt.Open("Select Kprg From Kyliom1 Where Ccode='" & SqlTxt(Ccode.Text) & "' And TmCod='" & SqlTxt(RstRslt.Fields(0).Value) & "' And Kdate>='" & Format(Date.FromOADate(LastDat.ToOADate() - 6), "yyyyMMdd") & "' And Kdate<='" &
            Format(LastDat, "yyyyMMdd") & "' Order By Kdate Desc", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If Rslt.RecordCount > 0 Then
                Rslt.MoveFirst()
                ' For TmEpil 3, from Saturday or Sunday the slots TmBard and TmBard+1 come from
                ' the newest row and the first two (three with TmBard 3) come from DayWeek-5 rows
                ' further back, e.g. two back from Sunday. On other weekdays the order is
                ' reversed, with DayWeek rows stepped.
                If RstRslt.Fields(4).Value = 3 Then
                    If DayWeek >= 6 Then
                        Prg(RstRslt.Fields(3).Value) = Mid(Rslt.Fields(0).Value, RstRslt.Fields(3).Value + 1, 1)
                        Prg(RstRslt.Fields(3).Value + 1) = Mid(Rslt.Fields(0).Value, RstRslt.Fields(3).Value + 2, 1)
                        For I = 0 To (DayWeek - 6)
                            Rslt.MoveNext()
                            If Rslt.EOF Then Exit For
                        Next
                        If Not Rslt.EOF Then
                            Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                            Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                            If RstRslt.Fields(3).Value = 3 Then Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)
                        End If
                    Else
                        Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                        Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                        If RstRslt.Fields(3).Value = 3 Then Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)
                        For I = 0 To (DayWeek - 1)
                            Rslt.MoveNext()
                            If Rslt.EOF Then Exit For
                        Next
                        If Not Rslt.EOF Then
                            Prg(RstRslt.Fields(3).Value) = Mid(Rslt.Fields(0).Value, RstRslt.Fields(3).Value + 1, 1)
                            Prg(RstRslt.Fields(3).Value + 1) = Mid(Rslt.Fields(0).Value, RstRslt.Fields(3).Value + 2, 1)
                        End If
                    End If
                Else
                    ' Otherwise it steps back DayWeek minus TmeDays rows when that is positive,
                    ' e.g. from Sunday with TmeDays 5 it skips two rows to reach Friday; each loop
                    ' stops at EOF.
                    If DayWeek > RstRslt.Fields(2).Value Then
                        For I = 0 To (DayWeek - RstRslt.Fields(2).Value - 1)
                            Rslt.MoveNext()
                            If Rslt.EOF Then Exit For
                        Next
                    End If
                    If Not Rslt.EOF Then
                        Select Case RstRslt.Fields(4).Value
                            ' TmEpil 0 copies the first three letters; with TmBard 2 the third is
                            ' set to Γ.
                            Case 0
                                Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                                Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                                Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)

                                If RstRslt.Fields(3).Value = 2 Then Prg(2) = "Γ"
                            Case 1
                                ' TmEpil 1 maps Ε to Α, Δ to Β and a blank to Γ, the inverse of
                                ' the substitution Yperor applies.
                                For I = 1 To 3
                                    Select Case Mid(Rslt.Fields(0).Value, I, 1)
                                        Case "Ε"
                                            Prg(I - 1) = "Α"
                                        Case "Δ"
                                            Prg(I - 1) = "Β"
                                        Case " "
                                            Prg(I - 1) = "Γ"
                                        Case Else
                                            Prg(I - 1) = Mid(Rslt.Fields(0).Value, I, 1)
                                    End Select
                                Next I
                            Case 2
                                ' TmEpil 2 with TmBard 3 copies three letters but puts Α in slot
                                ' 1, 0 or 2 for Friday, Saturday or Sunday. With another TmBard it
                                ' swaps the first two letters on Sunday and turns blanks into Α.
                                If RstRslt.Fields(3).Value = 3 Then
                                    If DayWeek <= 4 Then
                                        Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                                        Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                                        Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)
                                    Else
                                        Select Case DayWeek
                                            Case 5
                                                Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                                                Prg(1) = "Α"
                                                Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)
                                            Case 6
                                                Prg(0) = "Α"
                                                Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                                                Prg(2) = Mid(Rslt.Fields(0).Value, 3, 1)
                                            Case 7

                                                Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                                                Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                                                Prg(2) = "Α"
                                        End Select
                                    End If
                                Else
                                    If DayWeek = 7 Then
                                        Prg(0) = Mid(Rslt.Fields(0).Value, 2, 1)
                                        Prg(1) = Mid(Rslt.Fields(0).Value, 1, 1)
                                    Else
                                        Prg(0) = Mid(Rslt.Fields(0).Value, 1, 1)
                                        Prg(1) = Mid(Rslt.Fields(0).Value, 2, 1)
                                    End If
                                    If Prg(0) = " " Then Prg(0) = "Α"
                                    If Prg(1) = " " Then Prg(1) = "Α"
                                End If

                        End Select
                    End If
                End If
            End If
            Rslt.Close()

        End If
    End Sub

    ''' <summary>
    ''' Writes one row per day of Dats. On days marked 1 at the weekday's position in TmdCom (Monday
    ''' first), the first TmBard slots take Bard, and other days stay blank. Bard rotates after each
    ''' Sunday, and once up front when the last stored day was a Sunday. E.g. with TmBard 3 and Bard
    ''' Α,Β,Γ, working days write ΑΒΓΡΡ, and after Sunday Bard is Β,Γ,Α.
    ''' </summary>
    Private Sub Normal(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)
        If DayWeek = 7 Then Rotate(Bard)
        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            Wdate = Date.FromOADate(Dt)
            DayWeek = Weekday(Wdate, vbMonday)
            If Mid(RstRslt.Fields(5).Value, DayWeek, 1) = "1" Then   'Εργασιμη
                For I = 0 To RstRslt.Fields(3).Value - 1
                    Prg(I) = Bard(I)
                Next
            End If
            WrtOne(Prg)
            If DayWeek = 7 Then Rotate(Bard)
        Next

    End Sub

    ''' <summary>
    ''' Works like Normal, but before filling each Wednesday and Thursday, RotateG swaps the two
    ''' letters beside Γ, so the pair changes places on Wednesday and changes back on Thursday.
    ''' </summary>
    Private Sub Cyclik(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)

        If DayWeek = 7 Then Rotate(Bard)
        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Wdate = Date.FromOADate(Dt)
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            DayWeek = Weekday(Wdate, vbMonday)
            If DayWeek = 3 Or DayWeek = 4 Then RotateG(Bard)
            If Mid(RstRslt.Fields(5).Value, DayWeek, 1) = "1" Then   'Εργασιμη
                For I = 0 To RstRslt.Fields(3).Value - 1
                    Prg(I) = Bard(I)
                Next
            End If

            WrtOne(Prg)

            If DayWeek = 7 Then Rotate(Bard)

        Next

    End Sub

    ''' <summary>
    ''' Writes every day, whatever TmdCom holds. RotateG runs on Wednesday and Saturday. On Thursday
    ''' and Sunday Bard is rotated, and the row is written with Α, Β and Γ in the first three slots
    ''' replaced by Ε, Δ and a blank; then the rotated letters are restored and RotateG applied.
    ''' E.g. Bard Α,Β,Γ with TmBard 3 on a Thursday rotates to Β,Γ,Α, writes ΔΡΕΡΡ and leaves Α,Γ,Β.
    ''' </summary>
    Private Sub Yperor(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)
        Dim TmpPrg(2) As String

        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Wdate = Date.FromOADate(Dt)
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            DayWeek = Weekday(Wdate, vbMonday)
            If DayWeek = 3 Or DayWeek = 6 Then RotateG(Bard)

            If DayWeek = 4 Or DayWeek = 7 Then
                Rotate(Bard)
                ' TmpPrg keeps the rotated letters so the substitution affects only this day's
                ' row.
                TmpPrg(0) = Bard(0)
                TmpPrg(1) = Bard(1)
                TmpPrg(2) = Bard(2)
                For I = 0 To 2
                    If Bard(I) = "Α" Then Bard(I) = "Ε"
                    If Bard(I) = "Β" Then Bard(I) = "Δ"
                    If Bard(I) = "Γ" Then Bard(I) = " "
                Next
            End If
            For I = 0 To RstRslt.Fields(3).Value - 1
                Prg(I) = Bard(I)
            Next
            WrtOne(Prg)
            If DayWeek = 4 Or DayWeek = 7 Then
                Bard(0) = TmpPrg(0)
                Bard(1) = TmpPrg(1)
                Bard(2) = TmpPrg(2)
                RotateG(Bard)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rotates Bard on Wednesday, Thursday and Saturday before filling. Monday to Friday copy the
    ''' first TmBard slots, and Saturday writes only the slot holding Β. On Sunday, with TmBard 2, Β
    ''' goes into the other slot, e.g. Bard Β,Α writes ΡΒΡΡΡ.
    ''' </summary>
    Private Sub Repatzh2(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)

        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Wdate = Date.FromOADate(Dt)
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            DayWeek = Weekday(Wdate, vbMonday)
            If DayWeek = 3 Or DayWeek = 4 Or DayWeek = 6 Then Rotate(Bard)
            If DayWeek < 7 Then
                For I = 0 To RstRslt.Fields(3).Value - 1
                    If (DayWeek <> 6) Or (DayWeek = 6 And Bard(I) = "Β") Then
                        Prg(I) = Bard(I)
                    End If
                Next
            Else
                If Bard(0) = "Β" Then
                    Prg(1) = Bard(0)
                Else
                    Prg(0) = Bard(1)
                End If
            End If
            WrtOne(Prg)
        Next
    End Sub

    ''' <summary>
    ''' RotateG runs on Tuesday and Friday and Rotate on Sunday, each before filling. Monday to
    ''' Thursday copy the first TmBard slots. Friday to Sunday leave out Α and place the other two
    ''' letters so one slot stays blank; which slot is blank depends on the day and on where Α sits.
    ''' </summary>
    Private Sub Repatzh3(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)
        Dim Temp As String
        Dim RepRest As Byte

        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Wdate = Date.FromOADate(Dt)
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            DayWeek = Weekday(Wdate, vbMonday)

            If DayWeek = 2 Or DayWeek = 5 Then RotateG(Bard)
            If DayWeek = 7 Then Rotate(Bard)

            If DayWeek <= 4 Then
                For I = 0 To RstRslt.Fields(3).Value - 1
                    Prg(I) = Bard(I)
                Next
            Else
                Select Case DayWeek
                    Case 5
                        If Bard(0) = "Α" Then
                            Prg(0) = Bard(1)
                            Prg(2) = Bard(2)
                        End If
                        If Bard(1) = "Α" Then
                            Prg(1) = Bard(0)
                            Prg(2) = Bard(2)
                        End If
                        If Bard(2) = "Α" Then
                            Prg(0) = Bard(0)
                            Prg(1) = Bard(1)
                        End If
                    Case 6
                        If Bard(0) = "Α" Then
                            Prg(1) = Bard(1)
                            Prg(2) = Bard(2)
                        End If
                        If Bard(1) = "Α" Then
                            Prg(0) = Bard(0)
                            Prg(1) = Bard(2)
                        End If
                        If Bard(2) = "Α" Then
                            Prg(0) = Bard(0)
                            Prg(2) = Bard(1)
                        End If
                    Case 7
                        If Bard(0) = "Α" Then
                            RepRest = 2
                            Prg(0) = Bard(1)
                            Prg(1) = Bard(2)
                        End If
                        If Bard(1) = "Α" Then
                            RepRest = 0
                            Prg(0) = Bard(0)
                            Prg(2) = Bard(2)
                        End If
                        If Bard(2) = "Α" Then
                            RepRest = 1
                            Prg(1) = Bard(0)
                            Prg(2) = Bard(1)
                        End If
                        ' RepRest names one filled slot; if that slot received Γ, Γ is swapped
                        ' into slot 2. E.g. Bard Γ,Α,Β on Sunday fills Γ, blank, Β, and the swap
                        ' gives Β, blank, Γ.
                        If Prg(RepRest) = "Γ" Then
                            Select Case RepRest
                                Case 0, 1
                                    Temp = Prg(RepRest)
                                    Prg(RepRest) = Prg(2)
                                    Prg(2) = Temp
                                Case 2
                                    Temp = Prg(0)
                                    Prg(0) = Prg(1)
                                    Prg(1) = Temp
                            End Select
                        End If
                End Select
            End If
            WrtOne(Prg)

        Next
    End Sub

    ''' <summary>
    ''' Uses the first TmBard slots for Monday to Friday and the two slots after them, TmBard and
    ''' TmBard+1, for Saturday and Sunday, so TmBard+1 must not exceed 4. Each Sunday, before
    ''' filling, Bard rotates and the two weekend letters swap. E.g. with TmBard 3 and Bard
    ''' Α,Β,Γ,Δ,Ε, a Sunday gives Β,Γ,Α,Ε,Δ and writes ΡΡΡΕΔ.
    ''' </summary>
    Private Sub Bardia(ByRef Dats() As Date, ByRef Prg() As String, ByRef Bard() As String)
        Dim Temp As String

        For Dt As Double = Dats(0).ToOADate To Dats(1).ToOADate
            Wdate = Date.FromOADate(Dt)
            Prg(0) = " "
            Prg(1) = " "
            Prg(2) = " "
            Prg(3) = " "
            Prg(4) = " "
            DayWeek = Weekday(Wdate, vbMonday)
            If DayWeek = 7 Then
                Rotate(Bard)
                Temp = Bard(RstRslt.Fields(3).Value)
                Bard(RstRslt.Fields(3).Value) = Bard(RstRslt.Fields(3).Value + 1)
                Bard(RstRslt.Fields(3).Value + 1) = Temp
            End If
            If DayWeek <= 5 Then 'Εργασιμη
                For I = 0 To RstRslt.Fields(3).Value - 1
                    Prg(I) = Bard(I)
                Next
            Else  'Αργια
                Prg(RstRslt.Fields(3).Value) = Bard(RstRslt.Fields(3).Value)
                Prg(RstRslt.Fields(3).Value + 1) = Bard(RstRslt.Fields(3).Value + 1)
            End If
            WrtOne(Prg)

        Next
    End Sub

    ''' <summary>
    ''' Shifts the first TmBard letters left by one and moves the first to the end, leaving later
    ''' slots alone; e.g. TmBard 3 turns Α,Β,Γ,Δ,Ε into Β,Γ,Α,Δ,Ε.
    ''' </summary>
    Private Sub Rotate(ByRef Bard() As String)
        Dim Temp As String
        Dim I As Byte

        Temp = Bard(0)
        For I = 1 To (RstRslt.Fields(3).Value - 1)
            Bard(I - 1) = Bard(I)
        Next
        Bard(RstRslt.Fields(3).Value - 1) = Temp
    End Sub

    ''' <summary>
    ''' Keeps Γ in place among the first three slots and swaps the other two, e.g. Α,Γ,Β becomes
    ''' Β,Γ,Α. Since Γ does not move, at most one of the three checks swaps, and nothing changes
    ''' when Γ is outside slots 0 to 2.
    ''' </summary>
    Private Sub RotateG(ByRef Bard() As String)

        Dim Temp As String
        If Bard(0) = "Γ" Then
            Temp = Bard(1)
            Bard(1) = Bard(2)
            Bard(2) = Temp
        End If
        If Bard(1) = "Γ" Then
            Temp = Bard(0)
            Bard(0) = Bard(2)
            Bard(2) = Temp
        End If
        If Bard(2) = "Γ" Then
            Temp = Bard(0)
            Bard(0) = Bard(1)
            Bard(1) = Temp
        End If
    End Sub

    ''' <summary>
    ''' Turns each blank slot into Ρ in the caller's array, then inserts one Kyliom1 row: the
    ''' company, RstRslt's TmCod, Wdate as yyyyMMdd and the five letters joined. It runs inside the
    ''' department transaction that CreateTm opened.
    ''' </summary>
    Private Sub WrtOne(ByRef Prg() As String)
        Dim I As Byte

        For I = 0 To 4
            If Prg(I) = " " Then Prg(I) = "Ρ"
        Next
        MisCon.Execute("Insert Into Kyliom1 (Ccode,TmCod,Kdate,Kprg) Values ('" & SqlTxt(Ccode.Text) & "','" & SqlTxt(RstRslt.Fields(0).Value) & "','" & Format(Wdate, "yyyyMMdd") & "','" & SqlTxt(Prg(0) & Prg(1) & Prg(2) & Prg(3) & Prg(4)) & "')", , CommandTypeEnum.adCmdText)
    End Sub

End Class
