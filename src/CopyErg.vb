' Copies the employees of one company, and on request their related tables, Kins and Oik
' movements, Project rows and the Tmima/Kyliom schedules, into a second company that has no
' employees yet. The two Ccode boxes are checked against Company when focus leaves them, or filled
' from the LbCompSrch form opened with F3, and the two Etos boxes bound the years of Kins and Oik
' rows copied. F10 or the first toolbar button runs CopyErgs, which issues its queries one after
' another through the single shared recordset RstRslt; each Insert procedure walks whatever rows
' RstRslt holds at that moment and writes them under the target code. KeyPr carries the last key
' from the KeyDown handler to the Activated handler, which is how a code picked in the search form
' comes back into its box. Option Strict Off is what lets late-bound calls such as
' eventSender.name and eventSender.Owner compile.
Option Strict Off
Option Explicit On

Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class CopyErg
	''' <summary>
	''' Statement buffer used only by InsertErgaz; each of its four statements overwrites it before
	''' MisCon executes it.
	''' </summary>
	Dim Sql As String
	''' <summary>
	''' One recordset serves every query on this form and is the implicit input of every Insert
	''' procedure. Each Open must be followed by Close before the next Open, since ADO raises an
	''' error when Open is called on a recordset that is already open. Exodos sets it to Nothing,
	''' after which Ccode_Leave returns without querying.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' Both are Short. KeyPr holds the key code left by CopyErg_KeyDown and is read by
	''' CopyErg_Activated; FldCnt is filled through CountCtrls in Load and passed to the Lbmodule
	''' navigation calls.
	''' </summary>
	Dim KeyPr, FldCnt As Short
	
	''' <summary>
	''' Keeps CopyKyl and ErgTyp from both being checked: checking CopyKyl while ErgTyp is checked
	''' is undone at once. Unchecking raises this event a second time, but that pass finds CopyKyl
	''' already unchecked, changes nothing and so raises no further event.
	''' </summary>
	Private Sub CopyKyl_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CopyKyl.CheckStateChanged
		If ErgTyp.CheckState = System.Windows.Forms.CheckState.Checked Then
			CopyKyl.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
	End Sub
	
	Private Sub ErgTyp_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgTyp.CheckStateChanged
		' The checkbox caption itself tells the user which employees will be copied, switching
		' between two fixed texts.
		If ErgTyp.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			ErgTyp.Text = "Ολοι οι Εργαζόμενοι"
		Else
			ErgTyp.Text = "Ενεργοί Εργαζόμενοι"
			' The month shown is Sdate as MM/yyyy, the same month that CopyErgs compares, as
			' yyyyMM, against Dapol when it selects active employees.
			MsgBox("Επιλέξατε την αντιγραφή των ενεργών εργαζομένων με βάση τον " & Format(Sdate, "MM/yyyy") & " και των κινήσεων τους.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "ΠΡΟΣΟΧΗ")
			' The other half of the mutual exclusion with CopyKyl: choosing active employees only
			' turns off the schedule copy.
			CopyKyl.CheckState = System.Windows.Forms.CheckState.Unchecked
		End If
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
        ' Etos is a control array, so GetIndex maps the sender back to its slot and one handler
        ' serves both year boxes.
        Dim Indx As Short = Etos.GetIndex(eventSender)

        Etos.Item(Indx).SelectionStart = 0
		' Selecting MaxLength characters from position 0 covers the whole text, so typing replaces
		' the year rather than appending to it.
		Etos.Item(Indx).SelectionLength = Etos.Item(Indx).MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		Dim Indx As Short = Etos.GetIndex(eventSender)
		
		FixNumTxt(Etos(Indx), 0, False)
		' Any entry shorter than four characters after FixNumTxt, for example an empty box or
		' "24", is replaced by the year of Sdate, so CopyErgs does not get an empty year from a
		' box the user has left.
		If Len(Trim(Etos(Indx).Text)) < 4 Then Etos(Indx).Text = Year(Sdate)
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		' Validates one company code and shows its name in the Cepon box that has the same index.
		' The code box ends up empty or holding a code that Company returned.
		Dim Indx As Short = Ccode.GetIndex(eventSender)
		
		' Exodos sets RstRslt to Nothing just before Close, so a Leave raised while the form
		' closes stops here instead of calling Open on Nothing.
		If IsNothing(RstRslt) Then
			Exit Sub
		End If
		' A blank code clears the name and skips the query.
		If Trim(Ccode(Indx).Text) = "" Then
			Cepon(Indx).Text = ""
			Exit Sub
		End If
		
		' Apostrophes are doubled, so a code such as O'X stays one quoted literal. The keyset
		' cursor makes RecordCount below a real count; a forward-only cursor can report -1.
		RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Indx).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		
		If RstRslt.RecordCount > 0 Then
			Cepon(Indx).Text = RstRslt.Fields(0).Value
		Else 
			Ccode(Indx).Text = ""
			Cepon(Indx).Text = ""
		End If
		
		' Closed on every path after Open so the shared recordset is free for the next query.
		RstRslt.Close()
	End Sub
	
	Private Sub CopyErg_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Load sets CompSel to False and closing sets it back to True.
		CompSel = True
	End Sub
	
	''' <summary>
	''' Common exit for Escape and the second toolbar button. The recordset is released before
	''' Close, which is why Ccode_Leave checks for Nothing.
	''' </summary>
	Private Sub Exodos()
		
		RstRslt = Nothing
		Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The index is the fifth character of the button name: a button named Find1 targets
        ' Ccode(1). A name without a digit in that position makes CShort fail.
        Dim Indx As Short = CShort(Mid(eventSender.name, 5, 1))

        ' Focus moves first so that ActiveControl is the Ccode box when the simulated F3 arrives;
        ' CopyErg_KeyDown opens the search form only for a Ccode control and leaves F3 in KeyPr
        ' for the Activated handler.
        Ccode.Item(Indx).Focus()
		
		CopyErg_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub

	''' <summary>
	''' Runs each time the form regains activation, notably when the search form opened by F3 gives
	''' way. Activations while minimized are ignored.
	''' </summary>
	Private Sub CopyErg_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
            Exit Sub
        End If
        ' KeyPr still at F3 means a search was started from a Ccode box. A non-blank code left in
        ' Gcode(0) goes into that box and is validated through Ccode_Leave, which also shows its
        ' name or clears an unknown code.
        If KeyPr = System.Windows.Forms.Keys.F3 Then
            Select Case Strings.Left(Me.ActiveControl.Name, 5)
                Case "Ccode"
                    If Trim(Gcode(0)) <> "" Then
                        Ccode.Item(Ccode.GetIndex(Me.ActiveControl)).Text = Trim(Gcode(0))
                        Ccode_Leave(Ccode.Item(Ccode.GetIndex(Me.ActiveControl)), New System.EventArgs())

                    End If
                    ' After a search, focus moves on: from the source box to the target box, and
                    ' from the target box to CopyApod.
                    If Ccode.GetIndex(Me.ActiveControl) = 0 Then
                        Ccode.Item(1).Focus()

                    Else
                        CopyApod.Focus()

                    End If

            End Select
        End If
        ' KeyPr is 0 on the first activation (set in Load) and after Enter, Up, Down or F10. When
        ' Scomp is set, Load has already filled the source box, so focus goes straight to the
        ' target box.
        If KeyPr = 0 Then
            If Scomp = "" Then
                Ccode.Item(0).Focus()
            Else
                Ccode.Item(1).Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Attached in Load to every control in tab order. A click reactivates the form unless the
    ''' control's name starts with Find or the control is a Button; both conditions are evaluated
    ''' because And does not short-circuit.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TextOb As System.Windows.Forms.Control
        TextOb = CType(sender, System.Windows.Forms.Control)
        If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
            Me.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Clicks on the form surface itself reactivate it too, matching ForAll_Click for child
    ''' controls.
    ''' </summary>
    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Click
        Me.Activate()

    End Sub

    Private Sub CopyErg_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Dim ctlList As New System.Collections.Generic.List(Of System.Windows.Forms.Control)
        Dim FirstControl, NextControl As System.Windows.Forms.Control

        ' GetNextControl(Me, True) returns the first control in tab order; each later call returns
        ' the one after it, and Nothing ends the walk.
        FirstControl = Me.GetNextControl(Me, True)
        ctlList.Add(FirstControl)

        Do While Not FirstControl Is Nothing
            NextControl = Me.GetNextControl(FirstControl, True)

            If Not NextControl Is Nothing Then
                ctlList.Add(NextControl)
            End If
            FirstControl = NextControl
        Loop

        For Each ctl As System.Windows.Forms.Control In ctlList
            ' Every collected control shares the one handler, which decides by name and type
            ' whether to act.
            AddHandler ctl.Click, AddressOf ForAll_Click

        Next

        ' The offsets are given in twips; at 96 DPI, with 15 twips per pixel, 150 twips gives a
        ' top of 10 pixels and 160 twips a left of about 11.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)

        ' KeyPr at 0 makes the first Activated pass pick the starting Ccode box instead of
        ' treating the activation as a search result.
        KeyPr = 0
        CompSel = False

        FixColors(Me)
        ' FldCnt, as left by CountCtrls, is what the Enter and arrow handling in CopyErg_KeyDown
        ' passes to Lbmodule.
        CountCtrls(Me, FldCnt)

        ' Both years default to the year of Sdate, so by default only that one year of Kins and
        ' Oik rows is copied.
        Etos(0).Text = Year(Sdate)
        Etos(1).Text = Year(Sdate)

        ' A preselected company becomes the source and is validated at once so its name appears.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
        End If

    End Sub

    Private Sub CopyErg_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Modifier flags sit above the low 16 bits of KeyData. Shift+Enter gives &H1000D, and
        ' integer division by &H10000 yields 1 (Ctrl gives 2, Alt 4), so only keys pressed without
        ' a modifier reach the Select Case.
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If Shift = 0 Then
            Select Case KeyCode
                ' Enter and Down both move forward through Lbmodule.KeyDown and Up moves back.
                ' KeyCode is zeroed so KeyPr ends at 0 and the next Activated pass does not read
                ' the move as a search.
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True

                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True

                    Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True

                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0

                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True

                    Call Exodos()

                ' KeyCode is not cleared here, so KeyPr keeps F3 and CopyErg_Activated picks up
                ' the chosen code when this form is activated again.
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True

                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        My.Forms.LbCompSrch.MdiParent = My.Forms.Main
                        My.Forms.LbCompSrch.Show()
                    End If


                ' Same path as the first toolbar button: PopSelected is set to 1 before the copy
                ' runs.
                Case System.Windows.Forms.Keys.F10
                    eventArgs.Handled = True

                    PopSelected = 1
                    Call CopyErgs()
                    KeyCode = 0

            End Select
        End If
        ' Keys outside the Select Case, and any key pressed with a modifier, are also stored in
        ' KeyPr as pressed.
        KeyPr = KeyCode

    End Sub

    ''' <summary>
    ''' Runs the copy in a fixed order. Employees are inserted first because every later
    ''' employee-related query keeps only Ecode values already present in Ergaz under the target
    ''' code. The optional blocks then follow the CopyApod, CopyDate, CopyKin and CopyKyl
    ''' checkboxes. Every Open on RstRslt is closed before the next one.
    ''' </summary>
    Private Sub CopyErgs()

		' One record is reused for every Kins and Oik row; Initialize is called once, before the
		' loops.
		Dim CurKin As Lbprog.Kinrec
		
		Dim NeoRst As New ADODB.Recordset
		
		Dim AnaObj As Byte
		Dim ErgCnt As Integer
		
		' Any runtime error jumps to the message at DiagErr1 and then to the cleanup; nothing in
		' this method removes rows that were already written.
		On Error GoTo DiagErr1
		
		CurKin.Initialize()
		If Trim(Ccode(0).Text) = "" Or Trim(Ccode(1).Text) = "" Then
			Exit Sub
		End If
		' Codes holding an apostrophe are refused before any writing, since every later statement
		' places the codes between single quotes as they stand.
		If InStr(Ccode(0).Text, "'") > 0 Or InStr(Ccode(1).Text, "'") > 0 Then
			Exit Sub
		End If
		
		' DefaultButton2 makes No the default, and any answer other than Yes returns before
		' anything is read or written.
		If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "Η εργασία θα αντιγράψει τους ΕΡΓΑΖΟΜΕΝΟΥΣ/ΚΙΝΗΣΕΙΣ της πρώτης εταιρείας στην δεύτερη." _
                        & vbCrLf & "Βεβαιωθείται οτι έχετε αντίγραφα ασφαλείας των αρχείων σας." & vbCrLf & "Βεβαιωθείται οτι δεν εργάζεται άλλος χρήστης στο πρόγταμμα.", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Αντιγραφή Εργαζομένων") <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        RstRslt.Open("Select Count(*) From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ErgCnt = RstRslt.Fields(0).Value
        RstRslt.Close()

        ' The target must have no employees at all: a count of 3 is non-zero, reads as True and
        ' stops the copy.
        If ErgCnt Then
            MsgBox("Υπάρχουν ΗΔΗ εργαζόμενοι στην δεύτερη εταιρεία." & vbCrLf & "Η αντιγραφή δεν μπορεί να εκτελεστεί.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
            Exit Sub
        End If

        If ErgTyp.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            RstRslt.Open("Select * From Ergaz Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        Else
            ' Active employees are those with at least one ErgDates row whose Dapol is blank or
            ' whose first six characters, as yyyyMM, are not earlier than Sdate's month. A text
            ' comparison is enough because both sides are yyyyMM: a departure in the month before
            ' Sdate's is left out, one in the same month or later is kept.
            RstRslt.Open("Select * From Ergaz Where  Ccode='" & Trim(Ccode(0).Text) & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode " & "And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "'))", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        End If

        ' Each Insert procedure calls MoveFirst, which fails on an empty recordset, so every call
        ' is guarded by RecordCount.
        If RstRslt.RecordCount > 0 Then
            Call InsertErgaz()
        End If

        RstRslt.Close()

        If CopyApod.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The subquery on the target company limits ErgIst rows to employees InsertErgaz has
            ' just created, so with ErgTyp checked only the active employees' rows follow.
            RstRslt.Open("Select * From ErgIst Where Ccode='" & Trim(Ccode(0).Text) & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertErgIst()
            End If

            RstRslt.Close()
        End If

        ' Four tables are copied under this one checkbox, each with the same target-employee
        ' filter.
        If CopyDate.CheckState = System.Windows.Forms.CheckState.Checked Then
            RstRslt.Open("Select * From ErgDates Where Ccode='" & Trim(Ccode(0).Text) & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertErgDates()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From ErgEnerg Where Ccode='" & Trim(Ccode(0).Text) & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertErgEnerg()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From ErgRest Where Ccode='" & Trim(Ccode(0).Text) & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertErgRest()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From ErgPlhr Where Ccode='" & Trim(Ccode(0).Text) & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertErgPlhr()
            End If

            RstRslt.Close()
        End If

        If CopyKin.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Val turns a non-numeric year into 0, so an empty Etos(0) gives no lower limit in
            ' practice, while an empty Etos(1) matches no rows.
            RstRslt.Open("Select Ccode,Ecode,Ketos,Kmonth,Kapod From Kins Where Ccode='" & Trim(Ccode(0).Text) & "' And Ketos>=" & Val(Etos(0).Text) & " And Ketos<=" & Val(Etos(1).Text) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Lbl(2).Text = "Κινήσεις Εργαζομένων..."
                Lbl(2).Refresh()
                ProBar.Value = 0
                ProBar.Minimum = 0
                ProBar.Maximum = RstRslt.RecordCount
                RstRslt.MoveFirst()

                Do While Not RstRslt.EOF
                    ' Fields are read by position from the explicit column list: Ccode, Ecode,
                    ' Ketos, Kmonth, Kapod.
                    CurKin.Ccode = RstRslt.Fields(0).Value
                    CurKin.Ecode = RstRslt.Fields(1).Value
                    CurKin.Ketos = RstRslt.Fields(2).Value
                    CurKin.Kmonth = RstRslt.Fields(3).Value
                    CurKin.Kapod = RstRslt.Fields(4).Value

                    ' The record is loaded while Ccode still holds the source code; the seventh
                    ' argument is True only for rows with Kapod 0.
                    Call LoadKinKin(CurKin, False, True, True, True, False, CBool(CurKin.Kapod = 0), False, False)
                    ' The later tests override the earlier ones, so the last true condition sets
                    ' AnaObj. Kapod 8 with a non-zero Kisol gives 3, not 1; Kapod 8 with Kprim
                    ' non-zero and Kisol zero gives 2.
                    AnaObj = 0
                    If CurKin.Kapod = 8 Then ' έχει απολύσεις
                        AnaObj = 1
                    End If
                    If CurKin.Kprim <> 0 Then 'Έχει έκτακτη τρίτη στις σχετικές κινήσεις
                        AnaObj = 2
                    End If
                    If CurKin.Kisol <> 0 Then 'Έχει ισόβιο στις σχετικές κινήσεις
                        AnaObj = 3
                    End If

                    ' Switching Ccode only after loading makes the following writes target the new
                    ' company while carrying the source data.
                    CurKin.Ccode = Ccode(1).Text

                    Call InsertBasics(CurKin)
                    Call UpdateKins(CurKin)
                    Call UpdateKinsIst(CurKin)
                    Call UpdateKinsApd(CurKin)
                    Call UpdateKinsAna(CurKin, AnaObj)

                    ' Rows with Kapod 0 also receive UpdateKinsHmer and UpdateKinsYper.
                    If CurKin.Kapod = 0 Then
                        Call UpdateKinsHmer(CurKin)
                        Call UpdateKinsYper(CurKin)
                    End If

                    ProBar.Value = ProBar.Value + 1
                    RstRslt.MoveNext()
                Loop

            End If

            RstRslt.Close()

            ' Project rows are copied for the whole source company, with no year or employee
            ' filter, and only when CopyKin is checked.
            RstRslt.Open("Select * From Project Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertProject()
            End If

            RstRslt.Close()

            ' Columns by position: Ccode, Pcode, Jcode, Ecode, Oetos, Omonth, Oapod; Oetos and
            ' Omonth go into Ketos and Kmonth of the same record.
            RstRslt.Open("Select Ccode,Pcode,Jcode,Ecode,Oetos,Omonth,Oapod From Oik Where Ccode='" & Trim(Ccode(0).Text) & "' And Oetos>=" & Val(Etos(0).Text) & "  And Oetos<=" & Val(Etos(1).Text) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Trim(Ccode(1).Text) & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Lbl(2).Text = "Κινήσεις Οικοδομικών..."
                Lbl(2).Refresh()
                ProBar.Value = 0
                ProBar.Minimum = 0
                ProBar.Maximum = RstRslt.RecordCount
                RstRslt.MoveFirst()

                Do While Not RstRslt.EOF
                    CurKin.Ccode = RstRslt.Fields(0).Value
                    CurKin.Pcode = RstRslt.Fields(1).Value
                    CurKin.Jcode = RstRslt.Fields(2).Value
                    CurKin.Ecode = RstRslt.Fields(3).Value
                    CurKin.Ketos = RstRslt.Fields(4).Value
                    CurKin.Kmonth = RstRslt.Fields(5).Value
                    CurKin.Kapod = RstRslt.Fields(6).Value

                    ' NeoRst reads the employee under the source code, since field 0 of RstRslt
                    ' still holds that code here.
                    NeoRst.Open("Select * From Ergaz Where Ccode='" & RstRslt.Fields(0).Value & "' And Ecode='" & RstRslt.Fields(3).Value & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

                    If NeoRst.RecordCount > 0 Then
                        Call LoadKinErg(CurKin, NeoRst, True, False, True, True, False)
                        ' Column 94 of Ergaz is the value InsertErgaz copies into EsumDays.
                        Call LoadOikKin(CurKin, NeoRst.Fields(94).Value, True, True, True)
                        CurKin.Ccode = Ccode(1).Text

                        Call InsertOikBasics(CurKin)
                        Call UpdateOikKins(CurKin)
                        Call UpdateOikKinsApd(CurKin)
                    End If

                    ' The progress bar advances even when the source employee row was not found,
                    ' so it still reaches Maximum.
                    NeoRst.Close()
                    ProBar.Value = ProBar.Value + 1
                    RstRslt.MoveNext()
                Loop

            End If

            RstRslt.Close()
        End If

        ' These four tables are copied for the whole source company without an employee filter.
        ' Since CopyKyl cannot stay checked while ErgTyp is checked, this block runs only when all
        ' employees were selected.
        If CopyKyl.CheckState = System.Windows.Forms.CheckState.Checked Then
            RstRslt.Open("Select * From Tmima Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertTmima()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From TmimaDet Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertTmimaDet()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From Kyliom1 Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertKyliom1()
            End If

            RstRslt.Close()

            RstRslt.Open("Select * From Kyliom2 Where Ccode='" & Trim(Ccode(0).Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

            If RstRslt.RecordCount > 0 Then
                Call InsertKyliom2()
            End If

            RstRslt.Close()
        End If

        ' Reached only when no error occurred; GoTo then skips the error message.
        MsgBox("Η αντιγραφή εκτελέστηκε κανονικά.", MsgBoxStyle.Information, "Διαγραφή Κινήσεων")
        GoTo EndSub1
DiagErr1: 
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
EndSub1: 
        ' Cleanup runs on both the success and the error path: the status label and the progress
        ' bar are reset.
        Lbl(2).Text = ""
        ProBar.Value = 0
        ' Error trapping is switched off before NeoRst is released.
        On Error GoTo 0
        NeoRst = Nothing
	End Sub

    ''' <summary>
    ''' Reads the open Ergaz rows of the source company from RstRslt, so CopyErgs must open that
    ''' query first. Each row is inserted with its key and a few columns, then three Update
    ''' statements keyed on target Ccode and source Ecode fill in the rest. Columns are picked by
    ''' ordinal position, not by name, so these indexes must follow the column order of Ergaz:
    ''' ordinal 1 is Ecode, and the source Ccode at 0 is never copied.
    ''' </summary>
    Private Sub InsertErgaz()
        Lbl(2).Text = "Αντιγραφή Εργαζομένων..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        ' The progress bar counts one step per employee, with Maximum equal to RecordCount from
        ' the keyset cursor.
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            ' Only the key and these five columns are trimmed on insert; text values in the
            ' Updates are copied as they stand.
            Sql = "Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi,ErolCod,Eapok,Ebard) " & "Values ('" & Trim(Ccode(1).Text) & "','" & Trim(RstRslt.Fields(1).Value) & "','" & Trim(RstRslt.Fields(128).Value) & "','" & Trim(RstRslt.Fields(129).Value) & "','" & Trim(RstRslt.Fields(133).Value) & "'," & RstRslt.Fields(134).Value & ",'" & Trim(RstRslt.Fields(135).Value) & "')"
            MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)

            ' The indexes are not in order (154 sits between 3 and 4, 125 between 12 and 13), so
            ' each column name has to be checked against its index, not its neighbours.
            Sql = "Update Ergaz Set Eepon='" & RstRslt.Fields(2).Value & "',Eonoma='" & RstRslt.Fields(3).Value & "',Eonoma1='" & RstRslt.Fields(154).Value & "',EeponPat='" & RstRslt.Fields(4).Value & "',EonomPat='" & RstRslt.Fields(5).Value & "',EeponMht='" & RstRslt.Fields(6).Value & "',EonomMht='" & RstRslt.Fields(7).Value & "',Etaft='" & RstRslt.Fields(8).Value & "',EtoposGen='" & RstRslt.Fields(9).Value & "',Eodos='" & RstRslt.Fields(10).Value & "',Earithm='" & RstRslt.Fields(11).Value & "',Epolh='" & RstRslt.Fields(12).Value & "',Eeidik='" & RstRslt.Fields(125).Value & "',Etk='" & RstRslt.Fields(13).Value & "',Ethl1='" & RstRslt.Fields(14).Value & "',Ethl2='" & RstRslt.Fields(15).Value & "',EgramGnos='" & RstRslt.Fields(16).Value & "',Eyphk='" & RstRslt.Fields(17).Value & "',EhmGenDt='" & RstRslt.Fields(18).Value & "',Eoikokat=" & RstRslt.Fields(19).Value & ",Egenos=" & RstRslt.Fields(20).Value & ",EcostCod='" & RstRslt.Fields(21).Value & "',EcostPos1=" & RstRslt.Fields(22).Value & ",EcostPos2=" & RstRslt.Fields(23).Value & ",EcostPos3=" & RstRslt.Fields(24).Value & ",EcostPos4=" & RstRslt.Fields(25).Value & ",ElogPlhr='" & RstRslt.Fields(26).Value & "',ElogProk='" & RstRslt.Fields(27).Value & "',ElogDan='" & RstRslt.Fields(28).Value & "',Esxolia='" & RstRslt.Fields(29).Value & "',Ekathg='" & RstRslt.Fields(30).Value & "',Etrap='" & RstRslt.Fields(31).Value & "',EtrapLog='" & RstRslt.Fields(32).Value & "',EtrapYpo='" & RstRslt.Fields(33).Value & "',Ewarn='" & RstRslt.Fields(34).Value & "',Tsmede01=" & RstRslt.Fields(155).Value & ",Tsmede02=" & RstRslt.Fields(156).Value & ",Tsmede03=" & RstRslt.Fields(157).Value & ",Tsmede04=" & RstRslt.Fields(158).Value & ",Tsmede05=" & RstRslt.Fields(159).Value & ",EariMhtr1='" & RstRslt.Fields(160).Value & "',EwarnDt='" & RstRslt.Fields(35).Value & "',EwarnMon='" & RstRslt.Fields(36).Value & "',EtekaKad='" & RstRslt.Fields(171).Value & "' " & "Where Ccode='" & Trim(Ccode(1).Text) & "' And Ecode='" & RstRslt.Fields(1).Value & "'"
            MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)

            ' Some pairs are swapped relative to their order here, for example Eprokat takes 54
            ' and EyperCalc takes 53, and Eorario takes 65 while Eperiod takes 64.
            Sql = "Update Ergaz Set Eoikodom=" & RstRslt.Fields(37).Value & ",Etriet=" & RstRslt.Fields(38).Value & ",Ekyliom=" & RstRslt.Fields(39).Value & ",Eypo='" & RstRslt.Fields(40).Value & "',Efoto='" & RstRslt.Fields(41).Value & "',Evitae='" & RstRslt.Fields(42).Value & "',Eafm='" & RstRslt.Fields(43).Value & "',Edoy='" & RstRslt.Fields(44).Value & "',Etekna=" & RstRslt.Fields(45).Value & ",EsyntFmy=" & RstRslt.Fields(46).Value & ",Echild=" & RstRslt.Fields(47).Value & ",EaaOaed='" & RstRslt.Fields(48).Value & "',EaaAnhl='" & RstRslt.Fields(49).Value & "',EaaAlod='" & RstRslt.Fields(50).Value & "',Eekath=" & RstRslt.Fields(51).Value & ",EyperTekm=" & RstRslt.Fields(52).Value & ",Eprokat=" & RstRslt.Fields(54).Value & ",EyperCalc=" & RstRslt.Fields(53).Value & ",Ekad='" & RstRslt.Fields(55).Value & "',EkadEid='" & RstRslt.Fields(56).Value & "',EasfHm=" & RstRslt.Fields(57).Value & ",EypalOrom=" & RstRslt.Fields(58).Value & ",Eepag='" & RstRslt.Fields(59).Value & "',EtamCod='" & RstRslt.Fields(60).Value & "',EariMhtr='" & RstRslt.Fields(61).Value & "',Eamk='" & RstRslt.Fields(62).Value & "',EeidAsf='" & RstRslt.Fields(63).Value & "',Eorario='" & RstRslt.Fields(65).Value & "',Eperiod='" & RstRslt.Fields(64).Value & "',EorioAsf=" & RstRslt.Fields(66).Value & ",EeisfTekm=" & RstRslt.Fields(67).Value & ",EamoibTekm=" & RstRslt.Fields(68).Value & ",Eepox=" & RstRslt.Fields(70).Value & ",Eeee=" & RstRslt.Fields(71).Value & ",Emee=" & RstRslt.Fields(72).Value & ",Eprosayx=" & RstRslt.Fields(73).Value & ",EactSymb=" & RstRslt.Fields(74).Value & ",EasfKlash=" & RstRslt.Fields(69).Value & ",Eentoli='" & RstRslt.Fields(130).Value & "',Etsmede=" & RstRslt.Fields(131).Value & ",EdtAlod='" & RstRslt.Fields(132).Value & "',ErolCod='" & RstRslt.Fields(133).Value & "',EstProg='" & Trim(RstRslt.Fields(136).Value) & "',EendProg='" & Trim(RstRslt.Fields(137).Value) & "',Efmy=" & RstRslt.Fields(138).Value & ",Eapd=" & RstRslt.Fields(139).Value & ",Efor=" & RstRslt.Fields(140).Value & ",Eorism=" & RstRslt.Fields(141).Value & ",Efile1='" & RstRslt.Fields(142).Value & "',Efile2='" & RstRslt.Fields(143).Value & "',EeisfAll=" & RstRslt.Fields(144).Value & ",EorMhn=" & RstRslt.Fields(145).Value & ",EorEtos=" & RstRslt.Fields(146).Value & ",Edaskal=" & RstRslt.Fields(147).Value & ",Eaitia=" & RstRslt.Fields(149).Value & ",Ewrkarg=" & RstRslt.Fields(150).Value & ",EapodType=" & RstRslt.Fields(151).Value & ",EapodType2=" & RstRslt.Fields(161).Value & ",Egdbr=" & RstRslt.Fields(162).Value & ",Exart=" & RstRslt.Fields(152).Value & ",Emoto='" & RstRslt.Fields(168).Value & "',Eown=" & RstRslt.Fields(169).Value & ",EsynErg=" & RstRslt.Fields(170).Value & ",E45=" & RstRslt.Fields(153).Value & ",EergTyp=" & RstRslt.Fields(164).Value & ",DkadEid='" & RstRslt.Fields(165).Value & "',Eship='" & RstRslt.Fields(166).Value & "',Exora='" & RstRslt.Fields(167).Value & "' " & "Where Ccode='" & Trim(Ccode(1).Text) & "' And Ecode='" & RstRslt.Fields(1).Value & "'"
            MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)

            ' LastUpd is stamped with the time of the copy through Now, not taken from the source
            ' row.
            Sql = "Update Ergaz Set Escode='" & RstRslt.Fields(75).Value & "',Espin='" & RstRslt.Fields(76).Value & "',Esepid='" & RstRslt.Fields(77).Value & "',Esypol='" & RstRslt.Fields(78).Value & "',Emk=" & RstRslt.Fields(79).Value & ",EsymbStart='" & RstRslt.Fields(80).Value & "',EergStart='" & RstRslt.Fields(148).Value & "',EepidCod='" & RstRslt.Fields(81).Value & "',EepidPoso1=" & RstRslt.Fields(82).Value & ",EepidPoso2=" & RstRslt.Fields(83).Value & ",EepidPoso3=" & RstRslt.Fields(84).Value & ",EepidPoso4=" & RstRslt.Fields(85).Value & ",EepidPoso5=" & RstRslt.Fields(86).Value & ",Eplhres=" & RstRslt.Fields(87).Value & ",Efull=" & RstRslt.Fields(88).Value & ",Eweek=" & RstRslt.Fields(89).Value & ",Ehours=" & RstRslt.Fields(90).Value & ",EgenProyp=" & RstRslt.Fields(91).Value & ",EapolProyp=" & RstRslt.Fields(93).Value & ",EkladProyp=" & RstRslt.Fields(92).Value & ",EsumDays=" & RstRslt.Fields(94).Value & ",Eepid='" & RstRslt.Fields(95).Value & "',EepidAxia=" & RstRslt.Fields(96).Value & ",EstEt=" & RstRslt.Fields(97).Value & ",EendEt=" & RstRslt.Fields(98).Value & ",EstMhn=" & RstRslt.Fields(99).Value & ",EendMhn=" & RstRslt.Fields(100).Value & ",Emin=" & RstRslt.Fields(101).Value & ",Emax=" & RstRslt.Fields(102).Value & ",EcalcType=" & RstRslt.Fields(103).Value & ",Pperiod='" & RstRslt.Fields(104).Value & "',Pdays=" & RstRslt.Fields(106).Value & ",Phmeres=" & RstRslt.Fields(105).Value & ",Phour=" & RstRslt.Fields(126).Value & ",Phours01=" & RstRslt.Fields(107).Value & ",Phours02=" & RstRslt.Fields(108).Value & ",Phours03=" & RstRslt.Fields(109).Value & ",Phours04=" & RstRslt.Fields(110).Value & ",Phours05=" & RstRslt.Fields(111).Value & ",Phours06=" & RstRslt.Fields(112).Value & ",Phours07=" & RstRslt.Fields(113).Value & ",Phours08=" & RstRslt.Fields(114).Value & ",Phours09=" & RstRslt.Fields(115).Value & ",Phours10=" & RstRslt.Fields(116).Value & ",Phours11=" & RstRslt.Fields(117).Value & ",Phours12=" & RstRslt.Fields(118).Value & ",PhoursSyn1=" & RstRslt.Fields(120).Value & ",PhoursSyn2=" & RstRslt.Fields(121).Value & ",PhoursSyn3=" & RstRslt.Fields(122).Value & ",PhoursSyn4=" & RstRslt.Fields(123).Value & ",Ptakt='" & RstRslt.Fields(119).Value & "',EapolTyp=" & RstRslt.Fields(127).Value & ",LastUpd='" & Now & "',E4690=" & RstRslt.Fields(163).Value & " " & "Where Ccode='" & Trim(Ccode(1).Text) & "' And Ecode='" & RstRslt.Fields(1).Value & "'"
            MisCon.Execute(Sql, , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
	End Sub
	
    ''' <summary>
    ''' Same pattern as InsertErgaz: column 0 of each ErgIst row is replaced by the target code and
    ''' columns 1 to 9 are copied by position in a single insert.
    ''' </summary>
    Private Sub InsertErgIst()
        Lbl(2).Text = "Αντιγραφή Αποδοχών..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "'," & RstRslt.Fields(2).Value & "," & RstRslt.Fields(3).Value & "," & RstRslt.Fields(4).Value & "," & RstRslt.Fields(5).Value & "," & RstRslt.Fields(6).Value & "," & RstRslt.Fields(7).Value & "," & RstRslt.Fields(8).Value & ",'" & RstRslt.Fields(9).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Copies ErgDates rows by position, columns 1 to 11 under the target code, including the Dapol
    ''' values used for the active-employee test.
    ''' </summary>
    Private Sub InsertErgDates()
        Lbl(2).Text = "Αντιγραφή Ημερομηνιών..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "','" & RstRslt.Fields(3).Value & "','" & RstRslt.Fields(4).Value & "','" & RstRslt.Fields(5).Value & "'," & RstRslt.Fields(6).Value & ",'" & RstRslt.Fields(7).Value & "','" & RstRslt.Fields(8).Value & "'," & RstRslt.Fields(9).Value & "," & RstRslt.Fields(10).Value & ",'" & RstRslt.Fields(11).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' Copies ErgEnerg rows by position; the status label shows the same text as InsertErgDates.
    ''' </summary>
    Private Sub InsertErgEnerg()
        Lbl(2).Text = "Αντιγραφή Ημερομηνιών..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "','" & RstRslt.Fields(3).Value & "'," & RstRslt.Fields(4).Value & "," & RstRslt.Fields(5).Value & "," & RstRslt.Fields(6).Value & "," & RstRslt.Fields(7).Value & "," & RstRslt.Fields(8).Value & "," & RstRslt.Fields(9).Value & ")", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
	End Sub
	
    ''' <summary>
    ''' Inserts only the key, then fills the remaining 76 columns by position in two Update
    ''' statements on target Ccode and Ecode.
    ''' </summary>
    Private Sub InsertErgRest()
        Lbl(2).Text = "Αντιγραφή Ηλεκτρονικών Στοιχείων..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Update ErgRest Set Eflags='" & RstRslt.Fields(2).Value & "',EekdArxi='" & RstRslt.Fields(3).Value & "',EekdDat='" & RstRslt.Fields(4).Value & "',ElhxhDat='" & RstRslt.Fields(5).Value & "',EadDiamNumEgr='" & RstRslt.Fields(6).Value & "',EadDiamDatEgr='" & RstRslt.Fields(7).Value & "',EadVisaNum='" & RstRslt.Fields(8).Value & "',EadVisaApo='" & RstRslt.Fields(9).Value & "',EadVisaEos='" & RstRslt.Fields(10).Value & "',EanergNum='" & RstRslt.Fields(11).Value & "',Efax='" & RstRslt.Fields(12).Value & "',Eemail='" & RstRslt.Fields(13).Value & "',EantKat='" & RstRslt.Fields(14).Value & "',EantKatApo='" & RstRslt.Fields(15).Value & "',EantKatEos='" & RstRslt.Fields(16).Value & "',EantKatHour=" & RstRslt.Fields(17).Value & ",EantKatEtos=" & RstRslt.Fields(18).Value & ",Eallo='" & RstRslt.Fields(19).Value & "',EadDiamNum='" & RstRslt.Fields(20).Value & "',EadDiamDat='" & RstRslt.Fields(21).Value & "',Especial=" & RstRslt.Fields(22).Value & ",PerCode='" & RstRslt.Fields(23).Value & "',KalCode='" & RstRslt.Fields(24).Value & "',DimCode='" & RstRslt.Fields(25).Value & "',KoinCode='" & RstRslt.Fields(26).Value & "',Yphk='" & RstRslt.Fields(27).Value & "',Nation='" & RstRslt.Fields(28).Value & "',OaedCode='" & RstRslt.Fields(33).Value & "',Xen1='" & RstRslt.Fields(34).Value & "',Xen2='" & RstRslt.Fields(35).Value & "',ProgCode='" & RstRslt.Fields(36).Value & "',PerCodeAlli='" & RstRslt.Fields(29).Value & "',KalCodeAlli='" & RstRslt.Fields(30).Value & "',DimCodeAlli='" & RstRslt.Fields(31).Value & "',KoinCodeAlli='" & RstRslt.Fields(32).Value & "',FlNameAn='" & RstRslt.Fields(37).Value & "',FlNameAp='" & RstRslt.Fields(38).Value & "',FlNameTr='" & RstRslt.Fields(39).Value & "',FlNameNe='" & RstRslt.Fields(40).Value & "',EidCode='" & RstRslt.Fields(41).Value & "',EantCode='" & RstRslt.Fields(42).Value & "' " & "Where Ccode='" & Trim(Ccode(1).Text) & "' And Ecode='" & RstRslt.Fields(1).Value & "'", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Update ErgRest Set ThCodProg='" & RstRslt.Fields(43).Value & "',ThCodForea='" & RstRslt.Fields(44).Value & "',Thflags='" & RstRslt.Fields(45).Value & "',ThKayas='" & RstRslt.Fields(46).Value & "',ThantikEkp='" & RstRslt.Fields(47).Value & "',ThHmlIxIEkp='" & RstRslt.Fields(48).Value & "',ThMhnAnerg=" & RstRslt.Fields(49).Value & ",Thepon='" & RstRslt.Fields(50).Value & "',ThAfm='" & RstRslt.Fields(51).Value & "',ThOdos='" & RstRslt.Fields(52).Value & "',ThTk='" & RstRslt.Fields(53).Value & "',Ththlef='" & RstRslt.Fields(54).Value & "',ThEmail='" & RstRslt.Fields(55).Value & "',ThOres=" & RstRslt.Fields(59).Value & ",ThOres1=" & RstRslt.Fields(61).Value & ",ThDays=" & RstRslt.Fields(60).Value & ",ThStart='" & RstRslt.Fields(56).Value & "',ThEnd='" & RstRslt.Fields(57).Value & "',ThIka='" & RstRslt.Fields(58).Value & "',AmKae='" & RstRslt.Fields(62).Value & "',Ekat='" & RstRslt.Fields(63).Value & "',Ebathmos='" & RstRslt.Fields(64).Value & "',Ebic='" & RstRslt.Fields(65).Value & "',Esymb=" & RstRslt.Fields(66).Value & ",AmCode='" & RstRslt.Fields(67).Value & "',EtopErg='" & RstRslt.Fields(68).Value & "',PrXora='" & RstRslt.Fields(69).Value & "',PrSxOnom='" & RstRslt.Fields(70).Value & "',PrSxoli='" & RstRslt.Fields(71).Value & "',PrTmhma='" & RstRslt.Fields(72).Value & "',PrEggr='" & RstRslt.Fields(73).Value & "',Enflags='" & RstRslt.Fields(74).Value & "',EprosTm=" & RstRslt.Fields(75).Value & ",EsymbOr=" & RstRslt.Fields(76).Value & " " & "Where Ccode='" & Trim(Ccode(1).Text) & "' And Ecode='" & RstRslt.Fields(1).Value & "'", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Copies ErgPlhr rows by position, five columns after the code.
    ''' </summary>
    Private Sub InsertErgPlhr()
        Lbl(2).Text = "Αντιγραφή Πληρωμών..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "'," & RstRslt.Fields(2).Value & "," & RstRslt.Fields(3).Value & "," & RstRslt.Fields(4).Value & "," & RstRslt.Fields(5).Value & ")", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Copies every Project row of the source company; the target code is written from Ccode(1)
    ''' without Trim, unlike the other procedures.
    ''' </summary>
    Private Sub InsertProject()
        Lbl(2).Text = "Αντιγραφή Οικ/μικών Εργων..."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into Project (Ccode,Pcode,Pper,Plog,PapdPer1,PapdPer2,Pamoe,Pika,Ppar,Podos,Ptk,Ppolh,Aepon,Aonoma,Apatera,Aodos,Atk,Apolh,Amhtroo,Aafm,Faseis,Fensima0,Fensima1,Fensima2,Fensima3,Fensima4,Fensima5,Fensima6,Fensima7,Fensima8,Fensima9,PikaCode,PikaPass) " & "Values ('" & Ccode(1).Text & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "','" & RstRslt.Fields(3).Value & "','" & RstRslt.Fields(4).Value & "','" & RstRslt.Fields(5).Value & "','" & RstRslt.Fields(6).Value & "','" & RstRslt.Fields(7).Value & "','" & RstRslt.Fields(8).Value & "','" & RstRslt.Fields(9).Value & "','" & RstRslt.Fields(10).Value & "','" & RstRslt.Fields(11).Value & "','" & RstRslt.Fields(12).Value & "','" & RstRslt.Fields(13).Value & "','" & RstRslt.Fields(14).Value & "','" & RstRslt.Fields(15).Value & "','" & RstRslt.Fields(16).Value & "','" & RstRslt.Fields(17).Value & "','" & RstRslt.Fields(18).Value & "','" & RstRslt.Fields(19).Value & "','" & RstRslt.Fields(20).Value & "'," & RstRslt.Fields(21).Value & "," & RstRslt.Fields(22).Value & "," & RstRslt.Fields(23).Value & "," & RstRslt.Fields(24).Value & "," & RstRslt.Fields(25).Value & "," & RstRslt.Fields(26).Value & "," & RstRslt.Fields(27).Value & "," & RstRslt.Fields(28).Value & "," & RstRslt.Fields(29).Value & "," & RstRslt.Fields(30).Value & ",'" & RstRslt.Fields(31).Value & "','" & RstRslt.Fields(32).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Copies Tmima rows by position under the target code; called only from the CopyKyl block.
    ''' </summary>
    Private Sub InsertTmima()
        Lbl(2).Text = "Μεταφορά τμημάτων κυλιομένων ωραρίων...."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into Tmima (Ccode,TmCod,Tmper,TmcDays,TmeDays,TmBard,TmEpil,TmaOra1,TmaOra2,TmaOra3,TmaOra4,TmaOra5,TmeOra1,TmeOra2,TmeOra3,TmeOra4,TmeOra5,TmAuto,TmEnhm,TmdCom,TmdErg,TmEnerg) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "'," & RstRslt.Fields(3).Value & "," & RstRslt.Fields(4).Value & "," & RstRslt.Fields(5).Value & "," & RstRslt.Fields(6).Value & ",'" & RstRslt.Fields(7).Value & "','" & RstRslt.Fields(8).Value & "','" & RstRslt.Fields(9).Value & "','" & RstRslt.Fields(10).Value & "','" & RstRslt.Fields(11).Value & "','" & RstRslt.Fields(12).Value & "','" & RstRslt.Fields(13).Value & "','" & RstRslt.Fields(14).Value & "','" & RstRslt.Fields(15).Value & "','" & RstRslt.Fields(16).Value & "'," & RstRslt.Fields(17).Value & "," & RstRslt.Fields(18).Value & ",'" & RstRslt.Fields(19).Value & "','" & RstRslt.Fields(20).Value & "'," & RstRslt.Fields(21).Value & ")", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub

    ''' <summary>
    ''' TmimaDet rows keep their source Ecode, which refers to an employee copied earlier in the
    ''' same run.
    ''' </summary>
    Private Sub InsertTmimaDet()
        Lbl(2).Text = "Μεταφορά details κυλιομένων ωραρίων...."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into TmimaDet (Ccode,TmCod,TmBardNo,Ecode) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "'," & RstRslt.Fields(2).Value & ",'" & RstRslt.Fields(3).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Copies Kyliom1 rows by position under the target code.
    ''' </summary>
    Private Sub InsertKyliom1()
        Lbl(2).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into Kyliom1 (Ccode,TmCod,Kdate,Kprg) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "','" & RstRslt.Fields(3).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Copies Kyliom2 rows by position: the key columns, Kyear, then the twelve Kprg columns.
    ''' </summary>
    Private Sub InsertKyliom2()
        Lbl(2).Text = "Μεταφορά κυλιομένων ωραρίων...."
        Lbl(2).Refresh()
        ProBar.Value = 0
        ProBar.Minimum = 0
        ProBar.Maximum = RstRslt.RecordCount
        RstRslt.MoveFirst()

        Do While Not RstRslt.EOF
            MisCon.Execute("Insert Into Kyliom2 (Ccode,TmCod,Ecode,Kyear,Kprg01,Kprg02,Kprg03,Kprg04,Kprg05,Kprg06,Kprg07,Kprg08,Kprg09,Kprg10,Kprg11,Kprg12) " & "Values ('" & Trim(Ccode(1).Text) & "','" & RstRslt.Fields(1).Value & "','" & RstRslt.Fields(2).Value & "'," & RstRslt.Fields(3).Value & ",'" & RstRslt.Fields(4).Value & "','" & RstRslt.Fields(5).Value & "','" & RstRslt.Fields(6).Value & "','" & RstRslt.Fields(7).Value & "','" & RstRslt.Fields(8).Value & "','" & RstRslt.Fields(9).Value & "','" & RstRslt.Fields(10).Value & "','" & RstRslt.Fields(11).Value & "','" & RstRslt.Fields(12).Value & "','" & RstRslt.Fields(13).Value & "','" & RstRslt.Fields(14).Value & "','" & RstRslt.Fields(15).Value & "')", , ADODB.CommandTypeEnum.adCmdText)
            ProBar.Value = ProBar.Value + 1
            RstRslt.MoveNext()
        Loop
    End Sub
	
    ''' <summary>
    ''' Handles the two toolbar items; the action is chosen by the item's position in its owner's
    ''' Items, not by which button it is.
    ''' </summary>
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
        ' Owner is resolved late-bound. Position 0 becomes 1, the copy; position 1 becomes 2, the
        ' exit.
        Dim Index As Short = eventSender.Owner.Items.IndexOf(eventSender)
        Index += 1 'VB 0 base collection

        Select Case Index
            Case 1
                PopSelected = 1
                CopyErgs()

            Case 2
                Call Exodos()
        End Select
    End Sub

End Class
