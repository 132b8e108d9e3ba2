' Recalculates, for one month of the fixed year 2021, the stored monthly records of employees in a
' range of companies. The form collects a month, a from/to company code and a ten-character code
' mask, and on confirmation EnhmDiast first deletes earlier results, then walks each active
' company and hands each selected employee row to CalcKins. CalcKins either compares a stored
' record with a recalculation that ignores its suspension dates (through CalcDiff), or, when
' DPasxa or DXrist is checked, builds a separate April or December record. UpdKins saves every
' result with Kapod raised by 9, giving the same 9, 10 and 11 codes the delete step clears, so a
' rerun replaces earlier output.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class CalcEidSkop6
	''' <summary>
	''' Last key code kept by the KeyDown handler, or 0 after navigation keys; Activated reads F3 as
	''' a return from the company search and 0 as a cue to focus the first code.
	''' </summary>
	Private KeyPr As Short
	''' <summary>
	''' Filled at load through CountCtrls and passed to every Lbmodule navigation call.
	''' </summary>
	Private FldCnt As Short
	''' <summary>
	''' Slots 0 and 1 hold the from/to company codes and slot 2 the ten-character mask; handlers
	''' find the slot from the last digit of the control name.
	''' </summary>
	Private Ccode() As TextBox
	''' <summary>
	''' Labels showing the Company.Cepon value looked up for Ccode(0) and Ccode(1).
	''' </summary>
	Private Cepon() As Label
	''' <summary>
	''' Selects the whole month on entry so typing replaces it.
	''' </summary>
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
        Mon.SelectionStart = 0
        Mon.SelectionLength = Mon.MaxLength
    End Sub
	''' <summary>
	''' Keeps the two checkboxes consistent with the month: DPasxa is usable only for 4 and DXrist
	''' only for 12, and a disabled box is also unchecked, so EnhmDiast and CalcKins never act on it
	''' for another month.
	''' </summary>
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		FixNumTxt(Me.Mon, 0, False)
		' An empty, zero or over-12 month falls back to the month of Sdate; typing 13 gives
		' Sdate's month.
		If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = Month(Sdate)
        DPasxa.Enabled = Val(Mon.Text) = 4
        DXrist.Enabled = Val(Mon.Text) = 12
        If Not DPasxa.Enabled Then DPasxa.CheckState = System.Windows.Forms.CheckState.Unchecked
        If Not DXrist.Enabled Then DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked
    End Sub
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode2.Enter, Ccode1.Enter, Ccode0.Enter
		' The character at position 6 of the name picks the array slot, so Ccode2 gives 2.
		Dim Index As Short = CShort(Mid(CType(eventSender, System.Windows.Forms.TextBox).Name, 6, 1))
		' Only the mask is fully selected on entry; the two code fields keep their caret.
		If Index = 2 Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub
	''' <summary>
	''' Validates a code field on leaving; Load and Activated also call it directly to apply a code
	''' they filled in.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode2.Leave, Ccode1.Leave, Ccode0.Leave
		Dim Index As Short = CShort(Mid(CType(eventSender, System.Windows.Forms.TextBox).Name, 6, 1))
		Dim Rs As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				' An empty code clears its label; a code missing from Company is erased together
				' with its label, so each code field ends up either empty or holding a known code.
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
				Else
					' Single quotes are doubled so the code can sit inside the SQL literal.
					Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					If Rs.RecordCount > 0 Then
                        Cepon(Index).Text = Rs.Fields(0).Value
                    Else
                        Ccode(Index).Text = ""
                        Cepon(Index).Text = ""
                    End If
                    Rs.Close()
                End If
            Case 2
                ' The mask is trimmed and padded on the right with '*' to ten characters, so "12"
                ' becomes "12********" and an emptied mask returns to ten '*', the value EnhmDiast
                ' treats as no filter.
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        Rs = Nothing
    End Sub
    Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' CompSel is cleared at load and set again whenever the form closes, by Escape, the exit
    ''' button or otherwise.
    ''' </summary>
    Private Sub CalcEidSkop6_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CompSel = True
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' The digit at position 5 of the button name picks the code field; focusing it first makes
        ' it the ActiveControl the simulated F3 checks, so the search opens and KeyPr becomes F3.
        Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
        Ccode(Index).Focus()
        CalcEidSkop6_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
    End Sub
    Private Sub CalcEidSkop6_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' A minimized form skips all focus handling.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' Back from the company search, the picked code in Gcode(0) is copied in
        ' and looked up, and focus moves on.
        If KeyPr = System.Windows.Forms.Keys.F3 Then 'F3
            ' Only a code field as active control takes the pick, its slot chosen by the digit at
            ' position 6 of its name.
            If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                Dim Index As Short = CShort(Mid(Me.ActiveControl.Name, 6, 1))
                If Trim(Gcode(0)) <> "" Then
                    Ccode(Index).Text = Trim(Gcode(0))
                    Ccode_Leave(Ccode(Index), New System.EventArgs())
                End If
                ' After the from code, focus moves to the to code; after any other slot it moves
                ' to the mask.
                If Index = 0 Then
                    Ccode(1).Focus()
                Else
                    Ccode(2).Focus()
                End If
            End If
        End If
        ' With no key pending, as after load or after EnhmDiast resets KeyPr, focus goes to the
        ' from code.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Clicks on anything but Find controls and buttons re-activate the form, which runs the
        ' focus logic of Activated.
        If Strings.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Button = False Then Me.Activate()
    End Sub
    Private Sub Frm_Click(sender As Object, e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub
    Private Sub CalcEidSkop6_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim controlist As New List(Of Control)

        ' Collects the controls reached by repeated GetNextControl calls in tab order, stopping at
        ' the first Nothing, and gives each the shared click handler.
        Dim source As Control = Me.GetNextControl(DirectCast(Me, Control), True)
        controlist.Add(source)
        Do Until source Is Nothing
            source = Me.GetNextControl(source, True)
            If Not source Is Nothing Then
                controlist.Add(source)
            End If
        Loop
        For Each ctl As Control In controlist
            AddHandler ctl.Click, AddressOf ForAll_Click
        Next
        ' The designer controls go into arrays so the handlers can address them by index.
        ReDim Ccode(2)
        Ccode(0) = Ccode0
        Ccode(1) = Ccode1
        Ccode(2) = Ccode2
        ReDim Cepon(1)
        Cepon(0) = Cepon0
        Cepon(1) = Cepon1

        ' The position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = 0
        CompSel = False
        FixColors(Me)
        CountCtrls(Me, FldCnt)
        Warn0.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
        Warn1.BackColor = System.Drawing.ColorTranslator.FromHtml("&H80FFFF")
        ' The mask starts as '*' repeated to its MaxLength.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        Mon.Text = Month(Sdate)
        DPasxa.Enabled = Val(Mon.Text) = 4
        DXrist.Enabled = Val(Mon.Text) = 12
        ' A preset Scomp becomes both ends of the range, limiting the run to that company, and
        ' each end is looked up as if the user had left the field.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
    End Sub
    Private Sub CalcEidSkop6_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Modifier flags sit above the low 16 bits of KeyData, so dividing by &H10000 leaves 0
        ' only when no Shift, Ctrl or Alt is held.
        Dim KeyCode As Short = eventArgs.KeyCode, ShiftConstant As Short = eventArgs.KeyData \ &H10000
        If ShiftConstant = 0 Then 'No Modifier Key is Pressed
            Select Case KeyCode
                Case System.Windows.Forms.Keys.Enter
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    ' Navigation keys store 0 in KeyPr so a later Activated does not act as after
                    ' a search.
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Up
                    eventArgs.Handled = True
                    Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Down
                    eventArgs.Handled = True
                    Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
                    KeyCode = 0
                Case System.Windows.Forms.Keys.Escape
                    eventArgs.Handled = True
                    Exodos()
                Case System.Windows.Forms.Keys.F3
                    eventArgs.Handled = True
                    ' The search opens only from Ccode0 or Ccode1, although KeyPr records F3
                    ' whichever control had focus.
                    If Strings.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso CDbl(Mid(Me.ActiveControl.Name, 6, 1)) <= 1 Then
                        LbCompSrch.MdiParent = Main
                        LbCompSrch.Show()
                    End If
            End Select
        End If
        KeyPr = KeyCode
    End Sub
    ''' <summary>
    ''' Runs the whole recalculation: prepares the range and mask, deletes earlier results for the
    ''' month, then processes each active company in range and each of its selected employees,
    ''' advancing the progress bar once per company.
    ''' </summary>
    Public Sub EnhmDiast()
        Dim RsComp, Rs1 As New ADODB.Recordset
        Dim Rslt(1) As ADODB.Recordset
        Dim Srec, Cod1(2) As String
        On Error GoTo ErrHnd
        ' Rslt(1) refers to the same object as Rs1, so opening Rslt(1) below opens the recordset
        ' CalcKins receives and reads.
        Rslt(0) = RsComp
        Rslt(1) = Rs1
        Cod1(0) = Ccode(0).Text
        Cod1(1) = Ccode(1).Text
        Cod1(2) = Ccode(2).Text
        FixOria(Cod1(0), Cod1(1), Cod1(2), 10)
        ' Quotes are doubled only after FixOria, so the escaped values are the ones used in SQL.
        Cod1(0) = Replace(Cod1(0), "'", "''")
        Cod1(1) = Replace(Cod1(1), "'", "''")
        Cod1(2) = Replace(Cod1(2), "'", "''")

        ' Each of the three tables names its year, month and result-code columns differently; code
        ' 9 is cleared when neither box is checked, 10 for DPasxa and 11 for DXrist, matching what
        ' UpdKins writes.
        If DPasxa.CheckState = System.Windows.Forms.CheckState.Unchecked And DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Srec = "Delete From Kins Where Ketos=2021 And Kmonth=" & Trim(Mon.Text) & " And Kapod=9 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            ' Only a mask other than ten '*' adds a LIKE filter on Ccode; the same rule repeats
            ' for every delete and for the company select.
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsIst Where Ietos=2021 And Imonth=" & Trim(Mon.Text) & " And Iapod=9 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsApd Where Aetos=2021  And Amonth=" & Trim(Mon.Text) & " And AapodType=9 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
        End If
        If DPasxa.CheckState = System.Windows.Forms.CheckState.Checked Then
            Srec = "Delete From Kins Where Ketos=2021 And Kmonth=" & Trim(Mon.Text) & " And Kapod=10 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsIst Where Ietos=2021 And Imonth=" & Trim(Mon.Text) & " And Iapod=10 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsApd Where Aetos=2021  And Amonth=" & Trim(Mon.Text) & " And AapodType=10 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
        End If
        If DXrist.CheckState = System.Windows.Forms.CheckState.Checked Then
            Srec = "Delete From Kins Where Ketos=2021 And Kmonth=" & Trim(Mon.Text) & " And Kapod=11 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsIst Where Ietos=2021 And Imonth=" & Trim(Mon.Text) & " And Iapod=11 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
            Srec = "Delete From KinsApd Where Aetos=2021  And Amonth=" & Trim(Mon.Text) & " And AapodType=11 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
            If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
            MisCon.Execute(Srec, , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Reset so that when the form is activated again, focus goes to the from code instead of
        ' acting as after a search.
        KeyPr = 0
        ' Only companies with Cactive=1 in the range and mask are processed, in code order.
        Srec = "Select Ccode From Company Where Cactive=1 And Ccode>='" & Cod1(0) & "' And Ccode<='" & Cod1(1) & "'"
        If Ccode(2).Text <> New String("*", 10) Then Srec = Srec & " And Ccode Like '" & Cod1(2) & "'"
        Srec = Srec & "Order By Ccode"
        RsComp.Open(Srec, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
        ' With no matching company the progress bar is left alone and only the closing message
        ' follows.
        If RsComp.RecordCount > 0 Then
            Probar.Minimum = 0
            Probar.Maximum = RsComp.RecordCount
            Probar.Value = 0
            RsComp.MoveFirst()
            Do
                ' Called once per company before its employees are processed.
                LoadDtComp(RsComp.Fields(0).Value, 2021)
                ' Employees need Eypalorom<=2 and Eoikodom=0; the extra Ekyliom=0 and Ecalctype<>3
                ' conditions apply only when both boxes are unchecked.
                Srec = "Select Ergaz.* From Ergaz Where Ccode='" & Replace(CStr(RsComp.Fields(0).Value), "'", "''") & "' And Eypalorom<=2 And Eoikodom=0" & IIf(DPasxa.CheckState = System.Windows.Forms.CheckState.Unchecked And DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked, " And Ekyliom=0 And Ecalctype<>3", "") & " Order By Ccode,Ecode"
                Rslt(1).Open(Srec, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rslt(1).RecordCount > 0 Then
                    Rslt(1).MoveFirst()
                    Do
                        CalcKins(Rs1)
                        Rslt(1).MoveNext()
                    Loop Until Rslt(1).EOF
                End If
                Rslt(1).Close()
                RsComp.MoveNext()
                Probar.Value = Probar.Value + 1
            Loop Until RsComp.EOF
        End If
        RsComp.Close()
        Rslt(0) = Nothing
        Rslt(1) = Nothing
        ' Reached only when the run finishes without error.
        ErrMess(27, "", "", 0)
        Exit Sub
ErrHnd:
        ' An error stops the run at that point with the error text; the deletes and writes already
        ' made are not undone here, and any open recordset is closed.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
        On Error GoTo 0
        If (Rs1.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then Rs1.Close()
        If (RsComp.State And ADODB.ObjectStateEnum.adStateOpen) <> 0 Then RsComp.Close()
    End Sub
    ''' <summary>
    ''' Builds and saves one employee's record from the current Ergaz row; every field it sets is on
    ''' the two local Kinrec values, which start initialised for each call.
    ''' </summary>
    Private Sub CalcKins(ByRef Rslt1 As ADODB.Recordset)
        Dim Kin, CalcKin As Kinrec
        Kin.Initialize()
        CalcKin.Initialize()
        If DPasxa.CheckState = System.Windows.Forms.CheckState.Unchecked And DXrist.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            ' The first two columns of the Ergaz row give company and employee code.
            Kin.Ccode = Rslt1.Fields(0).Value
            Kin.Ecode = Rslt1.Fields(1).Value
            Kin.Ketos = 2021
            Kin.Kmonth = Val(Mon.Text)
            ' The stored record with Kapod 0 is read first; if Ketos comes back 0, the one with
            ' Kapod 6 is tried instead.
            Kin.Kapod = 0
            'Αναγραφή πεδίων από Εργαζ, ....
            LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            If Kin.Ketos = 0 Then
                Kin.Ccode = Rslt1.Fields(0).Value
                Kin.Ecode = Rslt1.Fields(1).Value
                Kin.Ketos = 2021
                Kin.Kmonth = Val(Mon.Text)
                Kin.Kapod = 6
                'Αναγραφή πεδίων από Εργαζ, ....
                LoadKinKin(Kin, False, True, True, True, False, False, False, False)
            End If
            CalcKin.Ketos = 2021
            CalcKin.Kmonth = Val(Mon.Text)
            CalcKin.Kapod = 0
            'Αναγραφή πεδίων από Kins αν Υπάρχει, ....
            If Kin.Ketos <> 0 Then
                ' A stored record is recalculated only when it has a suspension start or end date;
                ' otherwise this employee gets nothing in this run.
                If Trim(Kin.Iapenerg) <> "" Or Trim(Kin.Ienerg) <> "" Then
                    ' Hours in slots 0 to 4, and 5 to 7 unless IyperCalc is set, are zeroed before
                    ' CalcMis recomputes Kin, and any Kprim or Kisol amounts are cleared with
                    ' CalcAPI rerun first.
                    Kin.Khours(0) = 0
                    Kin.Khours(1) = 0
                    Kin.Khours(2) = 0
                    Kin.Khours(3) = 0
                    Kin.Khours(4) = 0
                    If Kin.IyperCalc = 0 Then
                        Kin.Khours(5) = 0
                        Kin.Khours(6) = 0
                        Kin.Khours(7) = 0
                    End If
                    If Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
                        Kin.Kprim = 0
                        Kin.Kisol = 0
                        Kin.KprEt(0) = 0
                        Kin.KprEt(1) = 0
                        Kin.KprMon(0) = 0
                        Kin.KprMon(1) = 0
                        Kin.KisEt(0) = 0
                        Kin.KisEt(1) = 0
                        Kin.KisMon(0) = 0
                        Kin.KisMon(1) = 0
                        CalcAPI(Kin, False, False, False)
                    End If
                    CalcMis(Kin, 1, False, False, False)
                    'Αναγραφή πεδίων από Ergaz, ....
                    LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                    CalcKin.Kepid = ""
                    CalcKin.Kprog(0) = Date.FromOADate(0)
                    CalcKin.Kprog(1) = Date.FromOADate(0)
                    CalcKin.Iapenerg = ""
                    CalcKin.Ienerg = ""
                    CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    ' For Iepan 1 in months 6 to 10, the stored days are taken off, Khmeres is
                    ' capped at 25000 and pay is prorated from 53400: Khmeres 12500 gives
                    ' RoundNum(53400 × 0.5, 0) = 26700, then CalcMis runs with 0 rather than 1.
                    If CalcKin.Iepan = 1 And CalcKin.Kmonth >= 6 And CalcKin.Kmonth <= 10 Then
                        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres
                        CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
                        If CalcKin.Khmeres > 25000 Then CalcKin.Khmeres = 25000
                        CalcKin.Kmisthos = RoundNum(53400 * (CalcKin.Khmeres / 25000), 0)
                        CalcMis(CalcKin, 0, False, False, False)
                    Else
                        CalcMis(CalcKin, 1, False, False, False)
                    End If
                    CalcKin.Iapenerg = Kin.Iapenerg
                    CalcKin.Ienerg = Kin.Ienerg
                    ' A regular stored record with Iepan 0 is saved as the difference against it;
                    ' a Kapod 6 record, or any Iepan other than 0, has CalcKin saved whole.
                    If Kin.Kapod <> 6 And CalcKin.Iepan = 0 Then
                        CalcDiff(Kin, CalcKin)
                    Else
                        UpdKins(CalcKin)
                    End If
                End If
            Else
                'Αναγραφή πεδίων από Ergaz, ....Ενοίκοδομή
                LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
                CalcKin.Kepid = ""
                CalcKin.Kprog(0) = Date.FromOADate(0)
                CalcKin.Kprog(1) = Date.FromOADate(0)
                ' With no stored record, LoadEnergDates supplies the suspension dates and receives
                ' Iepan.
                LoadEnergDates(CalcKin.Ccode, CalcKin.Ecode, 2021, Val(Trim(Mon.Text)), CalcKin.Iapenerg, CalcKin.Ienerg, True, CalcKin.Iepan)
                ' Proceeds only when a suspension date exists, Iproslipsi(0) (year in its first
                ' four characters, month in the next two) is not after the run month, and
                ' Iapoxorisi(0) is empty or not before it; for month 5, "202103..." qualifies and
                ' "202106..." does not.
                If (Trim(CalcKin.Iapenerg) <> "" Or Trim(CalcKin.Ienerg) <> "") And (Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) < CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) <= CalcKin.Kmonth) And (CalcKin.Iapoxorisi(0) = "" Or (CalcKin.Iapoxorisi(0) <> "" And (Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) > CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iapoxorisi(0), 5, 2)) >= CalcKin.Kmonth))) Then
                    ' The dates are kept in Kin while CalcKin is priced without them, then put
                    ' back before CalcDiff.
                    Kin.Iapenerg = CalcKin.Iapenerg
                    Kin.Ienerg = CalcKin.Ienerg
                    CalcKin.Iapenerg = ""
                    CalcKin.Ienerg = ""
                    CalcKin.Iekath = 3
                    InitMisth(CalcKin, Rslt1, True, True, False)
                    If CalcKin.Iepan = 1 And CalcKin.Kmonth >= 6 And CalcKin.Kmonth <= 10 Then
                        If CalcKin.Khmeres > 25000 Then CalcKin.Khmeres = 25000
                        CalcKin.Kmisthos = RoundNum(53400 * (CalcKin.Khmeres / 25000), 0)
                        CalcMis(CalcKin, 0, False, False, False)
                    Else
                        CalcMis(CalcKin, 1, False, False, False)
                    End If
                    CalcKin.Iapenerg = Kin.Iapenerg
                    CalcKin.Ienerg = Kin.Ienerg
                    CalcDiff(Kin, CalcKin)
                End If
            End If
        End If
        ' The April record gets Kapod 1, which UpdKins saves as 10.
        If Mon.Text = 4 And DPasxa.CheckState = System.Windows.Forms.CheckState.Checked Then
            CalcKin.Ketos = 2021
            CalcKin.Kmonth = 4
            CalcKin.Kapod = 1
            LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
            ' Needs a non-empty Iproslipsi(0) no later than the run month and an Iapoxorisi(0)
            ' that is empty or has a year of 2021 or later; only that year is checked, not its
            ' month.
            If (Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) < CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) <= CalcKin.Kmonth) And CalcKin.Iproslipsi(0) <> "" And (Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) >= CalcKin.Ketos And CalcKin.Iapoxorisi(0) <> "" Or CalcKin.Iapoxorisi(0) = "") Then
                CalcKin.Imee = 0
                CalcKin.Kepid = ""
                CalcKin.Kprog(0) = Date.FromOADate(0)
                CalcKin.Kprog(1) = Date.FromOADate(0)
                CalcKin.SynRst = 0
                CalcKin.SynYper = 0
                CalcKin.Iekath = 3
                CalcDays(CalcKin, 0, 0, False, False, True, True, False, True, True, True)
                CalcHmAsf(CalcKin)
                CalcMis(CalcKin, 1, False, False, False)
                UpdKins(CalcKin)
            End If
        End If
        ' The December record gets Kapod 2, saved as 11, and CalcMis runs with 0 where April uses
        ' 1.
        If Mon.Text = 12 And DXrist.CheckState = System.Windows.Forms.CheckState.Checked Then
            CalcKin.Ketos = 2021
            CalcKin.Kmonth = 12
            CalcKin.Kapod = 2
            LoadKinErg(CalcKin, Rslt1, True, False, True, False, False)
            If (Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) < CalcKin.Ketos Or Val(Strings.Left(CalcKin.Iproslipsi(0), 4)) = CalcKin.Ketos And Val(Mid(CalcKin.Iproslipsi(0), 5, 2)) <= CalcKin.Kmonth) And CalcKin.Iproslipsi(0) <> "" And (Val(Strings.Left(CalcKin.Iapoxorisi(0), 4)) >= CalcKin.Ketos And CalcKin.Iapoxorisi(0) <> "" Or CalcKin.Iapoxorisi(0) = "") Then
                CalcKin.Imee = 0
                CalcKin.Kepid = ""
                CalcKin.Kprog(0) = Date.FromOADate(0)
                CalcKin.Kprog(1) = Date.FromOADate(0)
                CalcKin.SynRst = 0
                CalcKin.SynYper = 0
                CalcKin.Iekath = 3
                CalcDays(CalcKin, 0, 0, False, False, True, True, False, True, True, True)
                CalcHmAsf(CalcKin)
                CalcMis(CalcKin, 0, False, False, False)
                UpdKins(CalcKin)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Turns CalcKin into the recalculated record minus the stored Kin and saves it through
    ''' UpdKins, unless an APD row would need more days than it has.
    ''' </summary>
    Private Sub CalcDiff(ByRef Kin As Kinrec, ByRef CalcKin As Kinrec) 'Υπολογισμός και ...
        Dim Apmp As Short
        Dim RetCod As Boolean
        RetCod = True
        ' Khmeres and Khour also lose Kin's slot 0 minus slots 1 to 5 of KdtAsth or KhrAsth, times
        ' 100; KdtAsth(0)=5 with KdtAsth(1)=2 removes a further 300.
        CalcKin.Khmeres = CalcKin.Khmeres - Kin.Khmeres - ((Kin.KdtAsth(0) - Kin.KdtAsth(1) - Kin.KdtAsth(2) - Kin.KdtAsth(3) - Kin.KdtAsth(4) - Kin.KdtAsth(5)) * 100)
        CalcKin.Khour = CalcKin.Khour - Kin.Khour - ((Kin.KhrAsth(0) - Kin.KhrAsth(1) - Kin.KhrAsth(2) - Kin.KhrAsth(3) - Kin.KhrAsth(4) - Kin.KhrAsth(5)) * 100)
        CalcKin.Kdays = CalcKin.Kdays - Kin.Kdays
        ' Hours and Kaxia are reduced per slot and clamped at zero; KergazAx and KergodAx lose
        ' both of Kin's columns and are not clamped.
        For Apmp = 0 To 11
            CalcKin.Khours(Apmp) = CalcKin.Khours(Apmp) - Kin.Khours(Apmp)
            If CalcKin.Khours(Apmp) < 0 Then CalcKin.Khours(Apmp) = 0
            CalcKin.Kaxia(Apmp) = CalcKin.Kaxia(Apmp) - Kin.Kaxia(Apmp)
            If CalcKin.Kaxia(Apmp) < 0 Then CalcKin.Kaxia(Apmp) = 0
            CalcKin.KergazAx(Apmp, 0) = CalcKin.KergazAx(Apmp, 0) - Kin.KergazAx(Apmp, 0) - Kin.KergazAx(Apmp, 1)
            CalcKin.KergodAx(Apmp, 0) = CalcKin.KergodAx(Apmp, 0) - Kin.KergodAx(Apmp, 0) - Kin.KergodAx(Apmp, 1)
        Next
        For Apmp = 0 To 4
            CalcKin.KepidAxia(Apmp) = CalcKin.KepidAxia(Apmp) - Kin.KepidAxia(Apmp)
            If CalcKin.KepidAxia(Apmp) < 0 Then CalcKin.KepidAxia(Apmp) = 0
        Next
        For Apmp = 0 To 29
            CalcKin.Ksposo(Apmp, 0) = CalcKin.Ksposo(Apmp, 0) - Kin.Ksposo(Apmp, 0) - Kin.Ksposo(Apmp, 1)
        Next
        CalcKin.KepidAx = CalcKin.KepidAx - Kin.KepidAx
        ' Kmisthos also loses Kin's Kaxia3 and Kepidoma and may go negative.
        CalcKin.Kmisthos = CalcKin.Kmisthos - Kin.Kmisthos - Kin.Kaxia3 - Kin.Kepidoma
        CalcKin.KprosDoro = CalcKin.KprosDoro - Kin.KprosDoro
        If CalcKin.KprosDoro < 0 Then CalcKin.KprosDoro = 0
        CalcKin.Kmee(0) = CalcKin.Kmee(0) - Kin.Kmee(0)
        If CalcKin.Kmee(0) < 0 Then CalcKin.Kmee(0) = 0
        CalcKin.Kmee(1) = CalcKin.Kmee(1) - Kin.Kmee(1)
        If CalcKin.Kmee(1) < 0 Then CalcKin.Kmee(1) = 0
        CalcKin.KapodTakt = CalcKin.KapodTakt - Kin.KapodTakt
        CalcKin.KapodEk = CalcKin.KapodEk - Kin.KapodEk
        ' Keee and Kfmy are zeroed rather than differenced.
        CalcKin.Keee = 0
        CalcKin.Kfmy(0) = 0
        CalcKin.Kfmy(1) = 0
        ' CalcKin rows sharing an Apaket are merged into the first: if rows 3 and 7 share one, row
        ' 3 takes the summed days, Aapod, amounts and Amee with Aapo and Aeos cleared, and row 7
        ' is marked type -1.
        For Apmp = 0 To 58 'Αφαίρεση Κινής Απόδοσης και Επακόλ.
            If CalcKin.Atype(Apmp) <> -1 Then
                CalcKin.Aeee(Apmp) = 0
                For Apmp1 = Apmp + 1 To 59
                    If CalcKin.Apaket(Apmp) = CalcKin.Apaket(Apmp1) And CalcKin.Atype(Apmp1) <> -1 Then
                        CalcKin.Adays(Apmp) = CalcKin.Adays(Apmp) + CalcKin.Adays(Apmp1)
                        CalcKin.Aapod(Apmp) = CalcKin.Aapod(Apmp) + CalcKin.Aapod(Apmp1)
                        CalcKin.AergazAx(Apmp) = CalcKin.AergazAx(Apmp) + CalcKin.AergazAx(Apmp1)
                        CalcKin.AergodAx(Apmp) = CalcKin.AergodAx(Apmp) + CalcKin.AergodAx(Apmp1)
                        CalcKin.Amee(Apmp) = CalcKin.Amee(Apmp) + CalcKin.Amee(Apmp1)
                        CalcKin.Aapo(Apmp) = ""
                        CalcKin.Aeos(Apmp) = ""
                        CalcKin.Atype(Apmp1) = -1
                    End If
                Next
            End If
        Next
        For Apmp = 0 To 59
            If Trim(CalcKin.Apaket(Apmp)) <> "" Then
                CalcKin.Aeee(Apmp) = 0
                For Apmp1 = 0 To 59
                    ' A stored row matches on package and on equal type, or on stored type 6 or 11
                    ' against recalculated type 0; each matching stored row is subtracted in turn.
                    If CalcKin.Apaket(Apmp) = Kin.Apaket(Apmp1) And (CalcKin.Atype(Apmp) = Kin.Atype(Apmp1) Or ((Kin.Atype(Apmp1) = 6 Or Kin.Atype(Apmp1) = 11) And CalcKin.Atype(Apmp) = 0)) Then
                        ' The recalculated days must cover the stored ones; otherwise a message
                        ' names the employee and nothing is saved for them.
                        If CalcKin.Adays(Apmp) >= Kin.Adays(Apmp1) Then
                            CalcKin.Adays(Apmp) = CalcKin.Adays(Apmp) - Kin.Adays(Apmp1)
                            CalcKin.Aapod(Apmp) = CalcKin.Aapod(Apmp) - Kin.Aapod(Apmp1)
                            CalcKin.AergazAx(Apmp) = CalcKin.AergazAx(Apmp) - Kin.AergazAx(Apmp1)
                            CalcKin.AergodAx(Apmp) = CalcKin.AergodAx(Apmp) - Kin.AergodAx(Apmp1)
                            CalcKin.Amee(Apmp) = CalcKin.Amee(Apmp) - Kin.Amee(Apmp1)
                            ' A row whose two amounts sum to zero is dropped by marking its type
                            ' -1.
                            If (CalcKin.AergazAx(Apmp) + CalcKin.AergodAx(Apmp)) = 0 Then
                                CalcKin.Atype(Apmp) = -1
                            Else
                                ' With a nonzero old benefit, a package other than "047", EergTyp
                                ' 1 to 3 and a Dpaket present, the row's package is replaced from
                                ' CalcKin.Dpaket.
                                If Kin.Aapod(Apmp1) <> 0 And Trim(CalcKin.Apaket(Apmp)) <> "047" And Kin.EergTyp >= 1 And Kin.EergTyp <= 3 And Trim(CalcKin.Dpaket(Apmp)) <> "" Then
                                    CalcKin.Apaket(Apmp) = CalcKin.Dpaket(Apmp)
                                End If
                            End If
                        Else
                            MsgBox("Λανθασμένες ημέρες Α.Π.Δ. - Εργαζόμενος " & CalcKin.Ecode, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
                            RetCod = False
                        End If
                    End If
                    If RetCod = False Then
                        Exit For
                    End If
                Next
                If RetCod = False Then
                    Exit For
                End If
            End If
        Next
        If RetCod = True Then
            UpdKins(CalcKin)
        End If
    End Sub
    ''' <summary>
    ''' Stamps suspension dates on the APD rows, shifts Kapod by 9 and writes the record through the
    ''' four update calls.
    ''' </summary>
    Private Sub UpdKins(ByRef CalcKin As Kinrec)
        Dim Apmp As Short
        For Apmp = 0 To 59
            ' Only records with Kapod 0 are stamped, and only with a yyyymmdd date in the record's
            ' own year and month, rewritten as ddmmyyyy: 20210415 becomes 15042021.
            If Trim(CalcKin.Apaket(Apmp)) <> "" And CalcKin.Kapod = 0 Then
                If Val(Mid(CalcKin.Iapenerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Iapenerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aapo(Apmp) = Mid(CalcKin.Iapenerg, 7, 2) & Mid(CalcKin.Iapenerg, 5, 2) & Mid(CalcKin.Iapenerg, 1, 4)
                End If
                If Val(Mid(CalcKin.Ienerg, 5, 2)) = CalcKin.Kmonth And Val(Mid(CalcKin.Ienerg, 1, 4)) = CalcKin.Ketos Then
                    CalcKin.Aeos(Apmp) = Mid(CalcKin.Ienerg, 7, 2) & Mid(CalcKin.Ienerg, 5, 2) & Mid(CalcKin.Ienerg, 1, 4)
                End If
            End If
        Next
        ' Kapod 0, 1 and 2 become 9, 10 and 11, the codes EnhmDiast deletes before a rerun.
        CalcKin.Kapod = CalcKin.Kapod + 9
        ' A record with zero Khmeres is not written; otherwise KposDec and KposMon are zeroed
        ' first.
        If CalcKin.Khmeres <> 0 Then
            CalcKin.KposDec = 0
            CalcKin.KposMon = 0
            InsertBasics(CalcKin)
            UpdateKins(CalcKin)
            UpdateKinsIst(CalcKin)
            UpdateKinsApd(CalcKin)
        End If
    End Sub
    ''' <summary>
    ''' EnhmDiast runs only after a Yes to a warning, naming the month, that the employer's regular
    ''' movements for it must already be entered.
    ''' </summary>
    Private Sub UpdBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UpdBut.Click
        If MsgBox("Το πρόγραμμα θα ενημερώσει με κινήσεις τις διαφορές των τακτικών του " & Trim(Mon.Text) & "ου μήνα λόγω αναστολών. " & "ΠΡΕΠΕΙ ΝΑ ΕΧΕΤΕ ΚΑΤΑΧΩΡΗΣΕΙ ΗΔΗ ΤΙΣ ΚΙΝΗΣΕΙΣ ΤΑΚΤΙΚΩΝ ΤΟΥ " & Trim(Mon.Text) & "ου ΜΗΝΑ ΠΟΥ ΑΦΟΡΟΥΝ ΤΟΝ ΕΡΓΟΔΟΤΗ.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            EnhmDiast()
        End If
    End Sub
End Class
