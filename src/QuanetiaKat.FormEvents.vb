' Handles the events of a form that edits one month of per-day entries for one employee at a time,
' for the company in Ccode and the month of Sdate; the L1 to L8 text box arrays hold one box per
' day. On load it opens RstRslt, a read-only list of the company's employees whose ErgDates rows
' cover that month. It then builds the day headers with FixLbls and shows the first employee
' through LoadOne. Navigation, the Ecode lookup and the F3 search all move RstRslt and then reload
' through LoadOne. Saving goes through SaveOne, either from Save/F10 or on each move when EggPlhkt
' is checked. KeyPr is set at the end of every form KeyDown, and QuanetiaKat_Activated reads it to
' finish an F3 search.
Partial Public Class QuanetiaKat
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' F1 also comes here. After a Yes answer it removes only the current employee's Quanetia row for
	''' the month and year of Sdate.
	''' </summary>
	Private Sub DelBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles DelBut.Click
        Dim SqlState As String
        Dim Ans As MsgBoxResult

        ' With no employees in RstRslt there is no current row to delete, so the handler stops
        ' before asking.
        If Not RstRslt.RecordCount > 0 Then Exit Sub

        Ans = MsgBox("Να διαγραφεί η εγγραφή;", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Πρόγραμμα Ωρών Εργασίας")
        If Ans = MsgBoxResult.No Then Exit Sub
        ' Ccode has its single quotes doubled before it goes into the SQL text, and the employee
        ' code comes from field 0 of the current RstRslt row. The row is picked by company,
        ' employee, and the year and month numbers of Sdate.
        SqlState = "Delete From Quanetia Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' And Ecode='" & RstRslt.Fields(0).Value & _
                    "' And Dyear=" & Year(Sdate) & " And Dmon=" & Month(Sdate)
        MisCon.Execute(SqlState, , ADODB.ExecuteOptionEnum.adExecuteNoRecords)

        ' Moves on through the Next handler, so LoadOne shows the following employee, or the same
        ' last one when MoveNext hits EOF. If EggPlhkt is checked, that handler first runs SaveOne
        ' for the employee just deleted.
        NextBut_Click(NextBut, New System.EventArgs())
	End Sub
	
	Private Sub HlpImg_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles HlpImg.Click
		LoadHelp()
	End Sub
	
	Private Sub L1_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L1.Enter
		' GetIndex gives the box's position in the L1 array. FixLbls fills box I-1 for day I, so
		' index 0 is the first day of the month.
		Dim Index As Short = L1.GetIndex(eventSender)
		
		' Selecting the whole text means a digit typed on entry replaces the old value instead of
		' adding to it.
		L1(Index).SelectionStart = 0
		L1(Index).SelectionLength = L1(Index).MaxLength
	End Sub
	
	Private Sub L1_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		' Numpad digits and numpad * lock Ecode, so the employee cannot be switched
		' while a row is being edited. Top-row digits do not lock it. Next and Previous unlock it
		' when EggPlhkt is unchecked.
		If (KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9) Or (KeyCode = System.Windows.Forms.Keys.Multiply) Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L1_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L1.Leave
		Dim Index As Short = L1.GetIndex(eventSender)

		' A "*" in L1 is handed to CheckStars and clears the L7 and L8 boxes of the same day. Any
		' "*" typed in L7 or L8 already forced L1 to "0", so the two kinds of entry cannot coexist
		' for a day.
		If Trim(L1(Index).Text) = "*" Then
			CheckStars(Index)
			L7(Index).Text = ""
			L8(Index).Text = ""
		End If
		' Any other text is normalised by FixNumTxt. Only a non-zero result clears the day's L7
		' and L8, so a day left at 0 keeps its L7/L8 star.
		If Trim(L1(Index).Text) <> "*" Then
			FixNumTxt(L1(Index), 0, False)
			If Val(L1(Index).Text) <> 0 Then
				L7(Index).Text = ""
				L8(Index).Text = ""
			End If
		End If
		' The totals are recomputed on every leave, so they follow each edited box without a
		' separate refresh step.
		FixSums()
	End Sub
	
	Private Sub L2_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L2.Enter
		Dim Index As Short = L2.GetIndex(eventSender)

		L2(Index).SelectionStart = 0
		L2(Index).SelectionLength = L2(Index).MaxLength
	End Sub
	
	Private Sub L2_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L2.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		' L2 to L6 lock Ecode only on numpad digits. Unlike L1, they do not lock on numpad "*".
		If KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L2_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L2.Leave
		Dim Index As Short = L2.GetIndex(eventSender)
		' CheckStars runs on every leave of L2, whatever was typed, and it gets the day index
		' rather than the box.
		CheckStars(Index)
			FixNumTxt(L2(Index), 0, False)
			FixSums()
	End Sub
	
	Private Sub L3_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L3.Enter
		Dim Index As Short = L3.GetIndex(eventSender)
		
		L3(Index).SelectionStart = 0
		L3(Index).SelectionLength = L3(Index).MaxLength
	End Sub
	
	Private Sub L3_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L3.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		If KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L3_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L3.Leave
		Dim Index As Short = L3.GetIndex(eventSender)
		CheckStars(Index)
		FixNumTxt(L3(Index), 0, False)
		FixSums()
	End Sub
	
	Private Sub L4_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L4.Enter
		Dim Index As Short = L4.GetIndex(eventSender)

		L4(Index).SelectionStart = 0
		L4(Index).SelectionLength = L4(Index).MaxLength
	End Sub
	
	Private Sub L4_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L4.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		If KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L4_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L4.Leave
		Dim Index As Short = L4.GetIndex(eventSender)
		CheckStars(Index)
			FixNumTxt(L4(Index), 0, False)
			FixSums()
		End Sub
	
	Private Sub L5_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L5.Enter
		Dim Index As Short = L5.GetIndex(eventSender)

		L5(Index).SelectionStart = 0
		L5(Index).SelectionLength = L5(Index).MaxLength
	End Sub
	
	Private Sub L5_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L5.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		If KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L5_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L5.Leave
		Dim Index As Short = L5.GetIndex(eventSender)
		CheckStars(Index)
			FixNumTxt(L5(Index), 0, False)
			FixSums()
	End Sub
	
	Private Sub L6_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L6.Enter
		Dim Index As Short = L6.GetIndex(eventSender)

		L6(Index).SelectionStart = 0
		L6(Index).SelectionLength = L6(Index).MaxLength
	End Sub
	
	Private Sub L6_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L6.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		If KeyCode >= System.Windows.Forms.Keys.NumPad0 And KeyCode <= System.Windows.Forms.Keys.NumPad9 Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L6_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L6.Leave
		Dim Index As Short = L6.GetIndex(eventSender)
		CheckStars(Index)
			FixNumTxt(L6(Index), 0, False)
			FixSums()
	End Sub
	
	Private Sub L7_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L7.Enter
		Dim Index As Short = L7.GetIndex(eventSender)
		
		L7(Index).SelectionStart = 0
		L7(Index).SelectionLength = L7(Index).MaxLength
	End Sub
	
	Private Sub L7_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L7.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		' L7 and L8 take only a star, so numpad "*" is the one key that locks Ecode here.
		If KeyCode = System.Windows.Forms.Keys.Multiply Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L7_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L7.Leave
		Dim Index As Short = L7.GetIndex(eventSender)

		' Any text other than "*" is wiped, so an L7 box is either empty or holds exactly "*".
		If Trim(L7(Index).Text) <> "*" Then
			L7(Index).Text = ""
		End If
		' A star here sets the day's L1 to "0" and clears L8. This keeps at most one of L7 and L8
		' starred per day.
		If Trim(L7(Index).Text) = "*" Then
			L1(Index).Text = "0"
			L8(Index).Text = ""
		End If
	End Sub
	
	Private Sub L8_Enter(eventSender As System.Object, eventArgs As System.EventArgs) Handles L8.Enter
		Dim Index As Short = L8.GetIndex(eventSender)
		
		L8(Index).SelectionStart = 0
		L8(Index).SelectionLength = L8(Index).MaxLength
	End Sub
	
	Private Sub L8_KeyDown(eventSender As System.Object, eventArgs As System.Windows.Forms.KeyEventArgs) Handles L8.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode

		If KeyCode = System.Windows.Forms.Keys.Multiply Then
			Ecode.Enabled = False
		End If
	End Sub
	
	Private Sub L8_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles L8.Leave
		Dim Index As Short = L8.GetIndex(eventSender)

		' Mirrors L7_Leave: only "*" survives, and a star zeroes L1 and clears the day's L7.
		If Trim(L8(Index).Text) <> "*" Then
			L8(Index).Text = ""
		End If
		If Trim(L8(Index).Text) = "*" Then
			L1(Index).Text = "0"
			L7(Index).Text = ""
		End If
	End Sub
	
	Private Sub Ecode_Leave(eventSender As System.Object, eventArgs As System.EventArgs) Handles Ecode.Leave
		Dim LastBook As Object
		Dim Fnd As Boolean

		' Before the form has opened RstRslt there is nothing to search.
		If IsNothing(RstRslt) Then Exit Sub
		' The bookmark lets an unknown code leave the form on the employee that was shown before.
		LastBook = RstRslt.Bookmark
		Fnd = False
		' The search is a linear scan from the first record, comparing trimmed text. For example,
		' a typed " 105 " matches a field value "105".
		RstRslt.MoveFirst()
		Do
			If Trim(RstRslt.Fields(0).Value) = Trim(Ecode.Text) Then
				Fnd = True
				Exit Do
			End If
			RstRslt.MoveNext()
		Loop Until RstRslt.EOF
		' On a match the cursor is left on the found row. Otherwise it goes back to the saved
		' bookmark, and LoadOne reloads whichever row is current.
		If Not Fnd Then RstRslt.Bookmark = LastBook
		LoadOne()
	End Sub
	
	Private Sub Find_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles Find.Click
        ' A locked Ecode means a row is being edited, so the search is refused.
        If Not Ecode.Enabled Then Exit Sub
        Ecode.Focus()
        ' Focus must move to Ecode first. The F3 branch of QuanetiaKat_KeyDown opens the search
        ' window only when the active control's name starts with "Ecode".
        QuanetiaKat_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
	
	Private Sub ExitBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles ExitBut.Click
		' The recordset is closed only when it exists and is open, then released, before the form
		' closes.
		If Not IsNothing(RstRslt) AndAlso RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
		RstRslt = Nothing
		Me.Close() 
	End Sub
	
	Private Sub QuanetiaKat_Activated(eventSender As System.Object, eventArgs As System.EventArgs) Handles Me.Activated
		' Keys.F3 means the form is regaining focus from the search window. Characters 11 to
		' 20 of Gcode(11) hold the chosen code. When Gcode(11) is blank, the current employee is
		' simply reloaded.
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			If Trim(Gcode(11)) <> "" Then Ecode.Text = Trim(Mid(Gcode(11), 11, 10))
			Ecode_Leave(Ecode, New System.EventArgs())
			If L1(0).Enabled Then L1(0).Focus()
		End If
		' KeyPr is 0 after Enter, the arrow keys and F10, because QuanetiaKat_KeyDown zeroes
		' KeyCode for them; in that case focus goes to Ecode if it is unlocked.
		If KeyPr = 0 Then
			If Ecode.Enabled Then Ecode.Focus()
		End If
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)

		' This runs for every control wired up in QuanetiaKat_Load. It activates the form unless
		' the control's name starts with "Find" or the control is a Button, so button clicks keep
		' their own handling.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Activate()
		End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub QuanetiaKat_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Dim ControlList As New List(Of Control)
        ' GetNextControl walks the controls in tab order, child controls included, starting from
        ' the form itself. The first one found is added before the loop, and the loop adds the
        ' rest until the walk returns Nothing.
        Dim ctl As Control = Me.GetNextControl(Me, True)
        Dim V As String

        ControlList.Add(ctl)
        Do Until ctl Is Nothing
            ctl = Me.GetNextControl(ctl, True)
            If ctl IsNot Nothing Then ControlList.Add(ctl)
        Loop
        For Each ctl In ControlList
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        ' The form is centred horizontally and placed a third of the way down the main window's
        ' client area. For example, a width of 1000 and a form of 600 give Left = 200.
        Me.Left = (MainClWid - Me.Width) / 2
        Me.Top = (MainClHei - Me.Height) / 3
	    FixColors(Me)
	    ' FldCnt is filled here and later passed to Lbmodule.KeyDown and KeyUp to move focus
	    ' between fields.
	    CountCtrls(Me, FldCnt)
        Ccode.Text = Scomp
        LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        Me.Text = Me.Text & " (" & Month(Sdate) & "/" & Year(Sdate) & ")"
        FixLbls()
	    ' Lists the company's employees, ordered by Eepon, that pass two separate Exists checks
	    ' against ErgDates. One needs a Dapol that is blank or not earlier than the month of
	    ' Sdate. The other needs a Dpros not later than it. Both compare the first six characters
	    ' as yyyyMM text.
	    V =  "Select Ecode,Eepon,Eonoma From Ergaz " & _
               "Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "' " & _
               "And Exists (Select Dapol From ErgDates " & _
               "Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode " & _
               "And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) " & _
               "And Exists (Select Dpros From ErgDates " & _
               "Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode " & _
               "And Left(Dpros,6)<='" & Format(Sdate, "yyyyMM") & "') Order By Eepon"
        ' A keyset cursor with -1 as options is opened read-only. RecordCount is used by every
        ' handler to tell whether any employee exists.
        RstRslt.Open(V, MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        If RstRslt.RecordCount > 0 Then
            RstRslt.MoveFirst()
            LoadOne()
        Else
            ' With no employees in the month, the error is shown and Ecode and the entry fields
            ' are locked, so nothing can be edited or saved.
            ErrMess(18, "", "", 0)
            Ecode.Enabled = False
            FixLocks(False)
        End If
    End Sub		

    Private Sub QuanetiaKat_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode

        Select Case KeyCode

            ' Enter and Down both move focus forward through the FldCnt fields, starting from the
            ' active control's TabIndex. Zeroing KeyCode stores 0 in KeyPr.
            Case System.Windows.Forms.Keys.Enter  'In case of ENTER
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Down 'In case of DOWN ARROW
                eventArgs.Handled = True
                Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            Case System.Windows.Forms.Keys.Up   'In case of UP ARROW
                eventArgs.Handled = True
                Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                KeyCode = 0

            ' PageUp and PageDown keep their key code, so KeyPr holds it and Activated does
            ' nothing special afterwards.
            Case System.Windows.Forms.Keys.PageUp   'In case of PGUP
                eventArgs.Handled = True
                PrevBut_Click(PrevBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.PageDown 'In case of PGDOWN
                eventArgs.Handled = True
                NextBut_Click(NextBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.Escape   'In case of ESC
                eventArgs.Handled = True
                ExitBut_Click(ExitBut, New System.EventArgs())

            Case System.Windows.Forms.Keys.F1  'In case of F1
                eventArgs.Handled = True
                DelBut_Click(DelBut, New System.EventArgs())

            ' The search window opens as an MDI child only from Ecode. KeyPr stays F3, so
            ' Activated later reads the choice from Gcode(11).
            Case System.Windows.Forms.Keys.F3  'In case of F3
                eventArgs.Handled = True
                If Strings.Left(Me.ActiveControl.Name, 5) = "Ecode" Then
                    ErgSrch.MdiParent = Main
                    ErgSrch.Show()
                End If

            ' F10 goes through SaveBut_Click, which saves and then closes the form.
            Case System.Windows.Forms.Keys.F10 'Save
                eventArgs.Handled = True
                SaveBut_Click(SaveBut, New System.EventArgs())
                KeyCode = 0
        End Select
        ' QuanetiaKat_Activated reads this to tell a return from the F3 search apart from an ordinary
        ' activation.
        KeyPr = KeyCode
    End Sub

    Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
        If Not RstRslt.RecordCount > 0 Then Exit Sub
        ' When checked, the current employee is saved before moving on. Otherwise
        ' nothing is saved and Ecode is unlocked.
        If EggPlhkt.CheckState = CheckState.Checked Then
            SaveOne()
        Else
            Ecode.Enabled = True
        End If
        ' At the end of the list MoveNext reaches EOF and MoveLast steps back. Repeated PageDown
        ' presses therefore stay on the last employee.
        RstRslt.MoveNext()
        If RstRslt.EOF Then RstRslt.MoveLast()
        LoadOne()
        Ecode.Focus()
    End Sub

    Private Sub PrevBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrevBut.Click
        If Not RstRslt.RecordCount > 0 Then Exit Sub
        If EggPlhkt.CheckState = CheckState.Checked Then
            SaveOne()
        Else
            Ecode.Enabled = True
        End If
        ' In the same way, MovePrevious past the start reaches BOF and MoveFirst returns to the
        ' first employee.
        RstRslt.MovePrevious()
        If RstRslt.BOF Then RstRslt.MoveFirst()
        LoadOne()
        Ecode.Focus()
    End Sub

    ''' <summary>
    ''' Builds the three header labels for the month of Sdate and colours the day columns. Sunday,
    ''' Saturday and each date listed in GlComp.Cargies get their own colour, and L7 is disabled on
    ''' Sundays and on listed dates. MaxDay is set here from the month's length.
    ''' </summary>
    Private Sub FixLbls()
        Dim TensDigit As String = "0"
        Dim Daysoly As Date


        ' Daysoly starts on the first day of the month of Sdate. It moves one day per loop pass.
        Daysoly = "01/" & Format(Sdate, "MM/yyyy")
        MaxDay = GetMaxMonthDay(Year(Daysoly), Month(Daysoly))
        For I = 1 To MaxDay

            ' Weekday numbers run from 1 for Sunday to 7 for Saturday. Each day adds a letter and
            ' two spaces to Lbl(2), three characters per day.
            Select Case Weekday(Daysoly)
                Case 1 'Kyriaki
                    Lbl(2).Text = Lbl(2).Text & "K  "
                    L1(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L2(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L3(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L4(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L5(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L6(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L7(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                    L7(I - 1).Enabled() = False
                    L8(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&H80FFFF)
                Case 2
                    Lbl(2).Text = Lbl(2).Text & "Δ  "
                Case 3
                    Lbl(2).Text = Lbl(2).Text & "Τ  "
                Case 4
                    Lbl(2).Text = Lbl(2).Text & "Τ  "
                Case 5
                    Lbl(2).Text = Lbl(2).Text & "Π  "
                Case 6
                    Lbl(2).Text = Lbl(2).Text & "Π  "
                Case 7
                    Lbl(2).Text = Lbl(2).Text & "Σ  "
                    ' Saturday colours all eight boxes but, unlike Sunday, leaves L7 enabled.
                    L1(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L2(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L3(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L4(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L5(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L6(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L7(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
                    L8(I - 1).BackColor = System.Drawing.ColorTranslator.FromOle(&HFFFF80)
            End Select
            ' Lbl(3) shows a tens digit only on the first day of each new ten. For example, days 1
            ' to 9 and 11 to 19 get blanks, while day 10 shows "1", day 20 shows "2" and day 30
            ' shows "3".
            If Not Strings.Left(CStr(DateAndTime.Day(Daysoly)), 1) = TensDigit And Len(CStr(DateAndTime.Day(Daysoly))) > 1 Then
                Lbl(3).Text = Lbl(3).Text & Strings.Left(CStr(DateAndTime.Day(Daysoly)), 1) & "  "
                TensDigit = Strings.Left(CStr(DateAndTime.Day(Daysoly)), 1)
            Else
                Lbl(3).Text = Lbl(3).Text & "   "
            End If
            Lbl(4).Text = Lbl(4).Text & Strings.Right(CStr(DateAndTime.Day(Daysoly)), 1) & "  "

            ' Each of the 30 Cargies entries is matched on its first four characters in ddMM form.
            ' A match overrides any weekend colour and disables L7 for that day.
            For J = 0 To 29
If Format(Daysoly, "ddMM") =  _
	Mid(GlComp.Cargies(J), 1, 4) Then
	L1(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L2(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L3(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L4(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L5(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L6(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L7(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
	L7(I - 1).Enabled() = False
	L8(I - 1).BackColor =  _
		System.Drawing.ColorTranslator.FromOle(&H8080FF)
End If
            Next
            ' Adding 1 to the OLE automation value advances the date by exactly one day, rolling
            ' over the month boundary correctly.
            Daysoly = Date.FromOADate(Daysoly.ToOADate + 1)
        Next
        ' The leading space lines the three header rows up with the boxes beneath them.
        Lbl(2).Text = " " & Lbl(2).Text
        Lbl(3).Text = " " & Lbl(3).Text
        Lbl(4).Text = " " & Lbl(4).Text
	End Sub
	
	Private Sub SaveBut_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles SaveBut.Click
		' Saving happens only when employees exist, but the form is closed either way.
		If RstRslt.RecordCount > 0 Then
			SaveOne()
		End If
		ExitBut_Click(ExitBut, New System.EventArgs())
	End Sub
    End Class
