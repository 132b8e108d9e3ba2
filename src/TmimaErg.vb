' Edits day-by-day schedules for the employees of a section, ten rows per page over up to ten
' pages, stored in the Kyliom array under the KylBard slot. Each row has an employee code (Ecode),
' a name label Lbl(i+3) filled by looking the code up in the Ergaz table, and a schedule string
' (Coraria) whose characters line up with the day columns that FixLbls writes into Lbl(0)–Lbl(2).
' Paging, Escape and Exit all go through SaveDets, which writes the visible page back to Kyliom
' before PageNo changes or the form closes. F3 on a code box opens ErgSrch, and Activated reads
' the pick back from Gcode(11), with Keypr carrying the state between the two forms.
Imports ADODB

Partial Public Class TmimaErg
    ''' <summary>
    ''' Keypr keeps the last key from TmimaErg_KeyDown: 0 after Load, Return, Up or Down, and -1
    ''' once an F3 pick has been used. FldCnt is filled by CountCtrls and handed to Lbmodule. PageNo
    ''' runs from 0 to 9 and selects Kyliom slots PageNo*10 to PageNo*10+9.
    ''' </summary>
    Dim Keypr, FldCnt, PageNo As Short
    ''' <summary>
    ''' False while each Ρ is displayed as "*". RepBut_Click flips it, and Coraria_Leave reads it to
    ''' decide whether "*" is accepted.
    ''' </summary>
    Dim ShowStar As Boolean
    ''' <summary>
    ''' Shared by every Ecode_Leave lookup and opened and closed within one call. ExitBut_Click sets
    ''' it to Nothing, so Leave events raised while the form closes skip the query.
    ''' </summary>
    Dim RstRslt As New ADODB.Recordset

    Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
        If IsNothing(RstRslt) Then Exit Sub

        ' Row index 0–9. The matching name label is Lbl(Index+3) because Lbl(0)–Lbl(2) hold the
        ' day header.
        Dim Index As Short = Ecode.GetIndex(eventSender)

        If Trim(Ecode(Index).Text) = "" Then
            Lbl(Index + 3).Text = ""
        Else
            ' Both values have their single quotes doubled so they stay inside the SQL literals.
            ' The code is matched within the section code shown on TmimaDt, and the fields come
            ' back in the order Eepon, Eonoma, Ekyliom.
            RstRslt.Open("Select Eepon,Eonoma,Ekyliom From Ergaz" & " Where Ccode='" & Replace(Trim(TmimaDt.Ccode.Text), "'", "''") & "'" & " And Ecode='" & Replace(Trim(Ecode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
            If RstRslt.RecordCount > 0 Then
                ' Only an employee whose Ekyliom is 1 is accepted. Any other value shows message
                ' 57 and clears the row's code, name and schedule.
                If RstRslt.Fields(2).Value = 1 Then
                    Lbl(Index + 3).Text = Trim(RstRslt.Fields(0).Value) & " " & Trim(RstRslt.Fields(1).Value)
                Else
                    ErrMess(57, "", "", 0)
                    Ecode(Index).Text = ""
                    Lbl(Index + 3).Text = ""
                    Coraria(Index).Text = ""
                End If
            Else
                ' An unknown code clears the row with no message.
                Ecode(Index).Text = ""
                Lbl(Index + 3).Text = ""
                Coraria(Index).Text = ""
            End If
            ' Closing is required because the same Recordset is reopened on the next Leave.
            RstRslt.Close()
        End If

    End Sub

    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The row comes from the fifth character of the button name, so "Find4" gives 4.
        Dim Index As Short = Mid(eventSender.name, 5, 1)

        Ecode(Index).Focus()
        ' Focus moves first because the F3 branch of TmimaErg_KeyDown only opens the search when
        ' the active control is an Ecode box.
        TmimaErg_KeyDown(Me, New KeyEventArgs(Keys.F3))
    End Sub
    Private Sub RepBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles RepBut.Click
        Dim i As Byte, j As Byte
        Dim am As String

        ' With ShowStar True, each Ρ becomes "*"; otherwise each "*" becomes Ρ. Other letters are
        ' left as they are, and only the first 31 characters, the longest month, are scanned.
        For i = 0 To 9
            am = Coraria(i).Text
            For j = 1 To 31
                If Mid(am, j, 1) = IIf(ShowStar, "Ρ", "*") Then
                    Mid(am, j, 1) = IIf(ShowStar, "*", "Ρ")
                End If
            Next j
            Coraria(i).Text = am
        Next i
        ShowStar = Not (ShowStar)
    End Sub

    Private Sub Coraria_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Coraria.Leave
        Dim Index As Short = Coraria.GetIndex(eventSender)
        Dim cstar As Byte

        ' A schedule is kept only for a row whose name label is filled, that is, whose code passed
        ' the Ecode_Leave lookup.
        If Trim(Lbl(Index + 3).Text) = "" Then
            Coraria(Index).Text = ""
        End If
        For cstar = 1 To Len(Coraria(Index).Text)
            ' Only Α, Β, Γ, Δ, Ε, Ρ, space and, while stars are shown, "*" are accepted; any other
            ' character clears the whole field.
            If Mid(Coraria(Index).Text, cstar, 1) <> "Α" And Mid(Coraria(Index).Text, cstar, 1) <> "Β" And Mid(Coraria(Index).Text, cstar, 1) <> "Γ" And Mid(Coraria(Index).Text, cstar, 1) <> "Δ" And Mid(Coraria(Index).Text, cstar, 1) <> "Ε" And Mid(Coraria(Index).Text, cstar, 1) <> "Ρ" And Mid(Coraria(Index).Text, cstar, 1) <> " " And (ShowStar Or Mid(Coraria(Index).Text, cstar, 1) <> "*") Then
                Coraria(Index).Text = ""
                Exit For
            End If
        Next cstar
    End Sub

    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        RstRslt = Nothing
        ' SaveDets runs before Close so the visible page reaches Kyliom.
        SaveDets()
        Me.Close()
    End Sub

    Private Sub TmimaErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        Dim Index As Short

        ' Keypr holds the key TmimaErg_KeyDown stored, so this runs when the form is reactivated
        ' after the search form.
        If Keypr = Keys.F3 Then
            ' Characters 11–20 of Gcode(11), trimmed, are taken as the employee code. When
            ' Gcode(11) is blank the box is left unchanged.
            If Trim(Gcode(11)) <> "" Then
                Ecode(Ecode.GetIndex(Me.ActiveControl)).Text = Trim(Mid(Gcode(11), 11, 10))
                ' Runs the same lookup as leaving the box, which fills the name label or clears an
                ' invalid code.
                Ecode_Leave(Me.ActiveControl, New System.EventArgs())
            End If
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                ' Taken from the sixth character of the name, so "Ecode6" gives 6. If the active
                ' control is not a code box, Index stays 0.
                Index = Mid(Me.ActiveControl.Name, 6, 1)
            End If
            ' Focus moves to the row's schedule when schedules are editable, otherwise to the next
            ' code box, wrapping from row 9 to row 0.
            If Coraria(Index).Enabled Then Coraria(Index).Focus() Else If Index < 9 Then Ecode(Index + 1).Focus() Else Ecode(0).Focus()
            Keypr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' Keypr is 0 after Load and after Return, Up or Down, so such an activation puts the
        ' cursor back on the first code box.
        If Keypr = 0 Then
            If Ecode(0).Enabled Then Ecode(0).Focus()
        End If
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Find buttons and any Button are left to their own handlers. A click on any other control
        ' brings the form forward, as Frm_Click does for the form itself.
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()
    End Sub
    Private Sub TmimaErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim cListPanC As New List(Of Control)
        Dim cCtrl As Control
        Dim cRunCnt As Byte

        ' Collects the controls reached by walking the tab order from the form.
        cCtrl = Me.GetNextControl(Me, True)
        cListPanC.Add(cCtrl)
        While Not cCtrl Is Nothing
            cCtrl = Me.GetNextControl(cCtrl, True)
            If cCtrl Is Nothing = False Then
                cListPanC.Add(cCtrl)
            End If
        End While

        ' Each collected control gets ForAll_Click as an extra Click handler.
        For Each cCtrl In cListPanC
            AddHandler cCtrl.Click, AddressOf ForAll_Click
        Next

        Keypr = 0
        PageNo = 0
        ShowStar = True
        ' Centers the form in the main client area, which is MainClWid wide and MainClHei high.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 2
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        ' With TmAuto unchecked and Sdate in month 3 of year Y, the title gains " (2/Y)-(3/Y)". In
        ' month 1 it gains " (12/Y-1) (1/Y)". With TmAuto checked it shows KylBard followed by a
        ' fixed suffix.
        If TmimaDt.TmAuto.CheckState = CheckState.Unchecked Then
            If Month(Sdate) > 1 Then
                Me.Text = Me.Text & " (" & Month(Sdate) - 1 & "/" & Year(Sdate) & ")" & "-"
            Else
                Me.Text = Me.Text & " (12/" & Year(Sdate) - 1 & ") "
            End If
            Me.Text = Me.Text & "(" & Month(Sdate) & "/" & Year(Sdate) & ")"
        Else
            Me.Text = Me.Text & " (" & KylBard & "η Bάρδια)"
        End If
        ' Schedules can be typed only when KylBard is 0.
        For cRunCnt = 0 To 9
            Coraria(cRunCnt).Enabled = (KylBard = 0)
        Next
        ' These 26 spaces lead the units-digit row, and FixLbls appends the days after them.
        Lbl(2).Text = New String(" ", 26)
        ' A nonzero KylBard is lowered by one here, so it becomes the 0-based Kyliom index that
        ' SaveDets uses afterward. When KylBard is 0, the day header is built instead.
        If KylBard <> 0 Then
            KylBard = KylBard - 1
        Else
            FixLbls()
        End If
        LoadDets()
    End Sub

    Private Sub TmimaErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        ' For Return, Down and Up, KeyCode is zeroed after focus moves so that Keypr records 0 for
        ' Activated.
        Select Case KeyCode
            Case Keys.Return
                eventArgs.Handled = True
                ' Return and Down move forward from the active control's TabIndex, and Up moves
                ' back.
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case Keys.Down
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case Keys.Up
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0
            Case Keys.PageUp
                eventArgs.Handled = True
                PrevBut_Click(PrevBut, New System.EventArgs())
            Case Keys.PageDown
                eventArgs.Handled = True
                NextBut_Click(NextBut, New System.EventArgs())
            Case Keys.Escape
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())
            Case Keys.F3
                eventArgs.Handled = True
                If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                    ' The search form opens as a child of Main. The pick comes back through
                    ' Gcode(11) when this form is activated again with Keypr equal to F3.
                    ErgSrch.MdiParent = Main
                    ErgSrch.Show()
                End If
        End Select
        Keypr = KeyCode
    End Sub

    Private Sub SaveDets()
        ' Stars are turned back into Ρ first, so schedules are written to Kyliom with Ρ rather
        ' than "*".
        If ShowStar = False Then RepBut_Click(RepBut, New System.EventArgs())

        Dim i As Byte

        For i = 0 To 9
            ' Row i of page PageNo goes to slot PageNo*10+i, so row 3 of page 2 is slot 23.
            Kyliom(KylBard, (PageNo * 10) + i).Ecode = Ecode(i).Text
            ' The name is cut or padded with spaces to exactly 25 characters, while the schedule
            ' only has its trailing spaces removed.
            Kyliom(KylBard, (PageNo * 10) + i).Eergaz = Strings.Left(Lbl(i + 3).Text, 25)
            If Len(Kyliom(KylBard, (PageNo * 10) + i).Eergaz) < 25 Then Kyliom(KylBard, (PageNo * 10) + i).Eergaz = Kyliom(KylBard, (PageNo * 10) + i).Eergaz & New String(" ", 25 - Len(Kyliom(KylBard, (PageNo * 10) + i).Eergaz))
            Kyliom(KylBard, (PageNo * 10) + i).Endays = RTrim(Coraria(i).Text)
        Next i
    End Sub
    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        ' Saves even on the last page, where PageNo stays at 9 and LoadDets is not called again.
        SaveDets()

        If PageNo < 9 Then
            PageNo = PageNo + 1
            LoadDets()
        End If
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        ' Saves even on the first page, where PageNo stays at 0 and nothing reloads.
        SaveDets()

        If PageNo > 0 Then
            PageNo = PageNo - 1
            LoadDets()
        End If
    End Sub
    ''' <summary>
    ''' Builds three header rows, one of weekday initials, one of tens digits and one of units
    ''' digits, first for the month before Sdate and then for Sdate's own month.
    ''' </summary>
    Private Sub FixLbls()
        Dim cTmpMDY As Date
        Dim maxday, cCnt As Byte
        ' fresto holds the last tens digit written. Starting it at "0" makes days 10, 20 and 30
        ' write their tens digit and every other day write a space.
        Dim fresto As String = "0"

        ' The first block starts on the first day of the previous month, or on the first of
        ' December of the previous year when Sdate is in January.
        If Month(Sdate) > 1 Then
            cTmpMDY = CDate("01/" & IIf((Month(Sdate) - 1) <= 9, "0" & Month(Sdate) - 1, CStr(Month(Sdate) - 1)) & "/" & Year(Sdate))
        Else
            cTmpMDY = CDate("01/12/" & Year(Sdate) - 1)
        End If

        maxday = GetMaxMonthDay(Year(cTmpMDY), Month(cTmpMDY))
        For cCnt = 1 To maxday
            ' Weekday uses its default numbering, where 1 is Sunday, and each day adds one
            ' initial.
            Select Case Weekday(cTmpMDY)
                Case 1
                    Lbl(0).Text = Lbl(0).Text & "K"
                Case 2
                    Lbl(0).Text = Lbl(0).Text & "Δ"
                Case 3
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 4
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 5
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 6
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 7
                    Lbl(0).Text = Lbl(0).Text & "Σ"
            End Select
            ' Day 10 writes "1", days 11–19 write spaces and day 20 writes "2". Single-digit days
            ' always write a space.
            If Strings.Left(DateAndTime.Day(cTmpMDY), 1) <> fresto And Len(CStr(DateAndTime.Day(cTmpMDY))) > 1 Then
                Lbl(1).Text = Lbl(1).Text & Strings.Left(DateAndTime.Day(cTmpMDY), 1)
                fresto = Strings.Left(DateAndTime.Day(cTmpMDY), 1)
            Else
                Lbl(1).Text = Lbl(1).Text & " "
            End If
            Lbl(2).Text = Lbl(2).Text & Strings.Right(DateAndTime.Day(cTmpMDY), 1)
            ' Advances one day by adding 1 to the OLE Automation date value.
            cTmpMDY = Date.FromOADate(cTmpMDY.ToOADate + 1)
        Next cCnt
        ' Each row is padded by 36 - maxday spaces so the first block always takes 36 columns; a
        ' 30-day month, for example, gets 6 spaces.
        Lbl(0).Text = Lbl(0).Text & New String(" ", 6 - maxday + 30)
        Lbl(1).Text = Lbl(1).Text & New String(" ", 6 - maxday + 30)
        Lbl(2).Text = Lbl(2).Text & New String(" ", 6 - maxday + 30)

        fresto = "0"
        cTmpMDY = CDate("01/" & Format(Sdate, "MM/yyyy"))
        maxday = GetMaxMonthDay(Year(cTmpMDY), Month(cTmpMDY))
        For cCnt = 0 To 9
            ' Each schedule can hold at most one character per day of the current month, so
            ' character n matches day n of the second block.
            Coraria(cCnt).MaxLength = maxday
        Next
        For cCnt = 1 To maxday
            Select Case Weekday(cTmpMDY)
                Case 1
                    Lbl(0).Text = Lbl(0).Text & "K"
                Case 2
                    Lbl(0).Text = Lbl(0).Text & "Δ"
                Case 3
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 4
                    Lbl(0).Text = Lbl(0).Text & "Τ"
                Case 5
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 6
                    Lbl(0).Text = Lbl(0).Text & "Π"
                Case 7
                    Lbl(0).Text = Lbl(0).Text & "Σ"
            End Select
            If Strings.Left(DateAndTime.Day(cTmpMDY), 1) <> fresto And Len(CStr(DateAndTime.Day(cTmpMDY))) > 1 Then
                Lbl(1).Text = Lbl(1).Text & Strings.Left(DateAndTime.Day(cTmpMDY), 1)
                fresto = Strings.Left(DateAndTime.Day(cTmpMDY), 1)
            Else
                Lbl(1).Text = Lbl(1).Text & " "
            End If
            Lbl(2).Text = Lbl(2).Text & Strings.Right(DateAndTime.Day(cTmpMDY), 1)
            cTmpMDY = Date.FromOADate(cTmpMDY.ToOADate + 1)
        Next cCnt
    End Sub
End Class
