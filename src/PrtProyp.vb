' Builds a projected payroll report that prints, for each employee, current pay figures beside
' figures recomputed after a raise, with the difference and totals per company. Raise percentages
' come either from a table of up to 200 codes, paged 20 at a time through the Kk boxes and saved
' in Cpos, or from the single Pos percentage. CalcType chooses whether those percentages scale the
' pay items directly or set a target net pay that is reached by iteration. PrtData drives the run:
' it saves the visible page, queries employees within the Ccode range and pattern, computes each
' record with the shared payroll routines, and sends fixed-width lines to a Lbprint window. KeyPr
' carries the last key from KeyDown to Activated, so a company picked in the search form after F3
' is taken in once.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class PrtProyp
    ''' <summary>
    ''' Current page of the code table, 0 to 9; page n shows array slots n*20 to n*20+19.
    ''' </summary>
    Private Cnt As Short
    ''' <summary>
    ''' Last key code seen by KeyDown, or 0 when the key was consumed; Activated reads it to decide
    ''' between taking a search result (F3) and focusing the first code box (0, which is also
    ''' Keys.None set at load).
    ''' </summary>
    Private KeyPr As Short
    Private J As Short
    Private FldCnt As Short
    Private I As Short
	Private C(2) As String
    Private Lin As String
    Private Wstr As String
    ''' <summary>
    ''' When False, Up and Down are left to the open CalcType list instead of moving between fields.
    ''' </summary>
    Private KeysEnable As Boolean
    ''' <summary>
    ''' Code suffixes, labels and raise percentages for up to 200 codes; Cpos holds hundredths of a
    ''' percent, so 2.50% is stored as 250.
    ''' </summary>
    Private Ccod(199) As String
    Private Clekt(199) As String
    Private Cpos(199) As Integer
    ''' <summary>
    ''' Opening the list turns off arrow-key field navigation; leaving the box or pressing Enter
    ''' turns it back on.
    ''' </summary>
    Private Sub CalcType_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalcType.DropDown
        KeysEnable = False
    End Sub
    Private Sub CalcType_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalcType.Leave
        KeysEnable = True
    End Sub
    Private Sub Pos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos.Enter
        ' Selecting the whole text on entry makes typing replace the old value.
        Pos.SelectionStart = 0
        Pos.SelectionLength = Pos.MaxLength
    End Sub
    Private Sub Pos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pos.Leave
        Call FixNumTxt(Pos, 2, True)
    End Sub
    Private Sub Kk_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kk.Enter
        Dim Index As Short = Kk.GetIndex(eventSender)
        Kk(Index).SelectionStart = 0
        Kk(Index).SelectionLength = Kk(Index).MaxLength
    End Sub
    Private Sub Kk_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kk.Leave
        Dim Index As Short = Kk.GetIndex(eventSender)
        Call FixNumTxt(Kk(Index), 2, True)
    End Sub
    Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
        Dim Index As Short = Ccode.GetIndex(eventSender)
        ' Only the pattern box selects its text on entry; the two range boxes keep the caret where
        ' it lands.
        If Index = 2 Then
            Ccode(2).SelectionStart = 0
            Ccode(2).SelectionLength = Ccode(2).MaxLength
        End If
    End Sub
    Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
        Dim Index As Short = Ccode.GetIndex(eventSender)
        Dim Rstcomp As Recordset = New ADODB.Recordset
        Select Case Index
            ' Boxes 0 and 1 are the lower and upper company codes; each shows the matching Cepon,
            ' and an unknown code is cleared together with its name.
            Case 0, 1
                If Trim(Ccode(Index).Text) = "" Then
                    Cepon(Index).Text = ""
                    Exit Sub
                End If
                ' Single quotes are doubled so the code stays one SQL string literal.
                Rstcomp.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rstcomp.RecordCount > 0 Then Cepon(Index).Text = CStr(Rstcomp.Fields(0).Value) Else Ccode(Index).Text = "" : Cepon(Index).Text = ""
                Rstcomp.Close()
            ' Box 2 is a pattern: the trimmed text is padded with '*' to ten characters, so "12"
            ' becomes "12********", and ten '*' alone later means no pattern filter.
            Case 2
                Ccode(2).Text = Trim(Ccode(2).Text)
                Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
        End Select
        Rstcomp = Nothing
    End Sub
    Private Sub PrtProyp_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load sets CompSel False; closing sets it back to True.
        CompSel = True
    End Sub
    Private Sub Exodos()
        Me.Close()
    End Sub
    Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
        ' Find buttons share this handler: the last character of the active control's name is
        ' taken as the Ccode index, then an F3 press is simulated so the search opens as from the
        ' keyboard.
        Dim Index As Short = CShort(Microsoft.VisualBasic.Right(Me.ActiveControl.Name, 1))
        Ccode(Index).Focus()
        Call PrtProyp_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Keys.F3))
    End Sub
    Private Sub PrtProyp_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        ' After F3 showed the search form, the next activation writes the pick from Gcode(0) into
        ' the focused code box, validates it through Ccode_Leave, and moves focus on (box 0 to 1,
        ' otherwise to 2).
        If KeyPr = Keys.F3 Then
            If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                If Trim(Gcode(0)) <> "" Then Ccode(CShort(Ccode.GetIndex(Me.ActiveControl))).Text = Gcode(0) : Call Ccode_Leave(Ccode(CShort(Ccode.GetIndex(Me.ActiveControl))), New System.EventArgs())
                If CShort(Ccode.GetIndex(Me.ActiveControl)) = 0 Then Ccode(1).Focus() Else Ccode(2).Focus()
            End If
            ' Resetting KeyPr here also keeps the following check for 0 from firing in the same
            ' activation.
            KeyPr = -1 ' The pick is taken once, not again at a later activation.
        End If
        ' KeyPr is 0 right after load and after a consumed key such as Enter or F10, so activation
        ' then returns focus to the first code box.
        If KeyPr = 0 Then Ccode(0).Focus()
    End Sub
    ''' <summary>
    ''' Attached to every control at load: a click anywhere except on a Find control or a Button
    ''' activates the form and so runs PrtProyp_Activated.
    ''' </summary>
    Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
            Me.Activate()
        End If
    End Sub
    Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        Activate()
    End Sub
    Private Sub PrtProyp_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Rst As Recordset = New ADODB.Recordset
        Dim AllControls As New List(Of Control)
        ' Walks the tab order from the form itself to gather every focusable control, nested ones
        ' included, for the handler loop below.
        Dim Cntrl As Control = Me.GetNextControl(Me, True)
        AllControls.Add(Cntrl)
        While Cntrl IsNot Nothing
            Cntrl = Me.GetNextControl(Cntrl, True)
            If Cntrl IsNot Nothing Then AllControls.Add(Cntrl)
        End While
        For Each Cntrl In AllControls
            AddHandler Cntrl.Click, AddressOf ForAll_Click
        Next
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeyPr = Keys.None
        CompSel = False : KeysEnable = True
        FixColors(Me)
        Call CountCtrls(Me, FldCnt)
        ' Running the Leave handlers once puts Pos and the 20 Kk boxes in their formatted form
        ' from the start.
        Pos_Leave(Pos, New System.EventArgs())
        ' All 200 slots are cleared, but only indices 0 to 19 exist as Kk boxes.
        For I = 0 To 199 : Ccod(I) = "" : Clekt(I) = "" : Cpos(I) = 0
            If I <= 19 Then Kk_Leave(Kk(I), New System.EventArgs())
        Next I
        CalcType.SelectedIndex = 0
        ' A box full of '*' means no pattern filter in PrtData.
        Ccode(2).Text = New String("*", Ccode(2).MaxLength)
        ' A preselected company in Scomp becomes both ends of the range, and Ccode_Leave fills in
        ' its name.
        If Scomp <> "" Then
            Ccode(0).Text = Scomp
            Call Ccode_Leave(Ccode(0), New System.EventArgs())
            Ccode(1).Text = Scomp
            Call Ccode_Leave(Ccode(1), New System.EventArgs())
        End If
        ' Codes starting with 05 fill the table in query order; each label is cut from field 1
        ' using the layout in Codes(5), and the first 20 appear on page 0. Rows beyond 200 are
        ' ignored.
        Rst.Open("Select * From Codes Where Left(Ccode,2)='05'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
        If Rst.RecordCount > 0 Then
            Rst.MoveFirst()
            I = 0
            Do
                Ccod(I) = Microsoft.VisualBasic.Right(CStr(Rst.Fields(0).Value), 4) : Clekt(I) = Mid(CStr(Rst.Fields(1).Value), Codes(5).FldStart(0), Codes(5).FldLen(0))
                If I <= 19 Then KkLekt(I).Text = Clekt(I)
                I = I + 1
                If I > 199 Then Exit Do
                Rst.MoveNext()
            Loop While Not Rst.EOF
        End If
        Cnt = 0
        Rst.Close() : Rst = Nothing
    End Sub
    Private Sub PrtProyp_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' KeyData keeps modifier keys above the low 16 bits, so the quotient is 0 only when no
        ' Shift, Ctrl or Alt is held; only such keys are handled.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If Shift = 0 Then
            Select Case KeyCode
                ' Enter moves to the next field and re-enables arrow navigation, even if the
                ' CalcType list was open.
                Case Keys.Enter
                    Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
                    KeyCode = 0
                    KeysEnable = True
                Case Keys.Up
                    If KeysEnable Then Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Down
                    If KeysEnable Then Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True) : KeyCode = 0
                Case Keys.Escape
                    Call Exodos()
                Case Keys.PageUp
                    Call PrevPage()
                Case Keys.PageDown
                    Call NextPage()
                Case Keys.F3
                    ' F3 opens the company search only from the two range boxes; the pattern box
                    ' has none.
                    If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
                        If Ccode.GetIndex(Me.ActiveControl) <= 1 Then
                            LbCompSrch.MdiParent = Main
                            LbCompSrch.Show()
                        End If
                    End If
                Case Keys.F10
                    Call PrtData()
                    KeyCode = 0
            End Select
        End If
        ' Consumed keys are stored as 0, which Activated treats as a return to the first code box.
        KeyPr = KeyCode
    End Sub
    Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
        ' The button's position in its tool strip chooses the action: print, previous page, next
        ' page, close.
        Select Case Button.Owner.Items.IndexOf(Button)
            Case 0 : Call PrtData()
            Case 1 : Call PrevPage()
            Case 2 : Call NextPage()
            Case 3 : Call Exodos()
        End Select
    End Sub
    Private Sub PrevPage()
        ' Nothing happens on page 0. The visible 20 percentages are stored into the current page's
        ' slots before switching; text "2.5" on page 2, row 5 goes to Cpos(45) as 250.
        If Cnt <= 0 Then Exit Sub
        For I = 0 To 19
			Cpos(Cnt * 20 + I) = CInt(Val(Kk(I).Text & vbNullString) * 100)
		Next I
        Cnt = Cnt - 1
        For I = 0 To 19
            KkLekt(I).Text = Clekt(Cnt * 20 + I)
            Kk(I).Text = Format(Cpos(Cnt * 20 + I) / 100, "#0.00")
        Next I
    End Sub
    Private Sub NextPage()
        ' Ten pages of 20 cover the 200 slots, so page 9 is the last; the save-then-show steps
        ' match PrevPage.
        If Cnt >= 9 Then Exit Sub
        For I = 0 To 19
			Cpos(Cnt * 20 + I) = CInt(Val(Kk(I).Text & vbNullString) * 100)
		Next I
        Cnt = Cnt + 1
        For I = 0 To 19 : KkLekt(I).Text = Clekt(Cnt * 20 + I) : Kk(I).Text = Format(Cpos(Cnt * 20 + I) / 100, "#0.00") : Next I
    End Sub
    Private Sub PrtData()
        Dim Rst As Recordset = New ADODB.Recordset
        Dim Rst1 As Recordset = New ADODB.Recordset
		Dim Sum, Wplhr, Wnum As Integer
		Dim Str As String
		Dim PrevComp As String
		Dim Wpos As Single
        Dim Prtkin As Kinrec
		Dim Sums(1) As Integer
		Dim SumsByTyp(7) As Integer
		Dim InitFlag As Boolean

        Dim Prt As New Lbprint
        Prtkin.Initialize()
        KeyPr = 0
        ' Only the visible page needs saving, since the others were saved when paging away from
        ' them.
        For I = 0 To 19
			Cpos(Cnt * 20 + I) = CInt(Val(Kk(I).Text & vbNullString) * 100)
		Next

		C(0) = Ccode(0).Text
		C(1) = Ccode(1).Text
		C(2) = Ccode(2).Text
		FixOria(C(0), C(1), C(2), 10)
		PrevComp = ""
		For I = 0 To 7 : SumsByTyp(I) = 0 : Next I
		' Selects employees with EypalOrom up to 2 that have an ErgDates row with blank Dapol and
		' a Dpros year not after the year of Sdate; the company name is joined as the last column.
		Str = "Select Ergaz.*,Company.Cepon From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.EypalOrom<=2 And Exists (Select Ccode From ErgDates Where Ltrim(Dapol)='' And Left(Dpros,4)<='" & Year(Sdate) & "' And ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode)"
		' Range filters are added only when any box is non-blank; the pattern becomes a LIKE only
		' when it differs from the all-'*' default.
		If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
			Str = Str & " And Ergaz.Ccode>='" & Replace(C(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(C(1), "'", "''") & "'"
			If Ccode(2).Text <> StrDup(10, "*") Then Str = Str & " And Ergaz.Ccode Like '" & Replace(C(2), "'", "''") & "'"
		End If
		' Ordering by company is required, since headers and totals are emitted whenever the
		' company code changes.
		Str = Str & " Order By Ergaz.Ccode,Ergaz.Eepon"
		Rst.Open(Str, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rst.RecordCount > 0 Then
			Prt.MdiParent = Main
			Prt.Show()
			Prt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")
			Rst.MoveFirst()
			Do While True
				' Company data is reloaded only when the company changes; each employee is
				' computed for December of the Sdate year with Kapod 0.
				If PrevComp <> Rst.Fields(0).Value Then LoadDtComp(CStr(Rst.Fields(0).Value), CShort(Year(Sdate)))
				Prtkin.Ketos = CShort(Year(Sdate)) : Prtkin.Kmonth = 12 : Prtkin.Kapod = 0
				LoadKinErg(Prtkin, Rst, True, False, True, False, False)
                If (Prtkin.Koikodom = 1 And Oikodom.CheckState = System.Windows.Forms.CheckState.Checked) Then
                    InitFlag = True
                    InitMisth(Prtkin, Rst, InitFlag, True, False)
				End If
				' Records with a non-empty Iapoxorisi(0) are skipped: nothing is printed or added
				' to the totals.
				If Prtkin.Iapoxorisi(0) <> "" Then GoTo NextRst
				' On a new company the previous company's totals are printed first, then a header
				' with the company name padded to 138 columns.
				If PrevComp = "" Or PrevComp <> Rst.Fields(0).Value Then
					If SumsByTyp(7) <> 0 Then Call PrtSum(Prt, SumsByTyp)
					Lin = CStr(Rst.Fields(Rst.Fields.Count - 1).Value)
					Lin = Lin & StrDup(138 - Len(Lin), " ")
					Call Prt.PutLine(Lin & "1^   ", CStr(Rst.Fields(0).Value))
				End If
				PrevComp = CStr(Rst.Fields(0).Value)
				If Prtkin.Iekath <> 3 Then Prtkin.Iekath = 0 : LoadKinRest(Prtkin, True, False, False, True)
				CalcMis(Prtkin, 1, False, True, False)
				' Employees whose computed Sapod is zero print nothing.
				If Prtkin.Sapod <> 0 Then
					Sum = 0
					' Optionally adds to Kmisthos the rounded average of Kisol+Kprim over Kins
					' rows with Kapod 0 or 6 for the year, the previous year when Sdate falls in
					' January to June; a total of 60000 over 12 rows adds 5000. A NULL result or
					' zero count adds nothing.
					If AddRest.CheckState = System.Windows.Forms.CheckState.Checked Then
						Rst1.Open("Select Sum(Kisol+Kprim),Count(*) From Kins Where Ccode='" & Replace(CStr(Rst.Fields(0).Value), "'", "''") & "' And " & "Ecode='" & Replace(CStr(Rst.Fields(1).Value), "'", "''") & "' And Kapod In (0,6) And " & "Ketos=" & CStr(IIf(Month(Sdate) <= 6, Year(Sdate) - 1, Year(Sdate))), MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
						If Not (IsDBNull(Rst1.Fields(0).Value) Or IsDBNull(Rst1.Fields(1).Value)) Then
							If Rst1.Fields(1).Value <> 0 Then Sum = RoundNum(CDbl(Rst1.Fields(0).Value) / CDbl(Rst1.Fields(1).Value), 0)
						End If
						Rst1.Close()
						Prtkin.Kmisthos = Prtkin.Kmisthos + Sum
						CalcMis(Prtkin, 0, False, False, False)
					End If
					' The three text columns are cut to 23, 9 and 9 characters and padded to 24,
					' 10 and 10.
					Lin = Mid(CStr(Rst.Fields(2).Value), 1, 23)
					Lin = Lin & StrDup(24 - Len(Mid(CStr(Rst.Fields(2).Value), 1, 23)), " ")
					Lin = Lin & Mid(CStr(Rst.Fields(3).Value), 1, 9)
					Lin = Lin & StrDup(10 - Len(Mid(CStr(Rst.Fields(3).Value), 1, 9)), " ")
					Lin = Lin & Mid(CStr(Rst.Fields(5).Value), 1, 9)
					Lin = Lin & StrDup(10 - Len(Mid(CStr(Rst.Fields(5).Value), 1, 9)), " ")

					' Amounts are in hundredths; each is right-aligned in a fixed width, and a
					' value too wide for its column prints as asterisks of that width so the
					' columns stay aligned.
					Wstr = Format(Prtkin.Sapod / 100, "###,##0.00")
					If Len(Wstr) > 10 Then Wstr = New String("*", 10)
					Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(0) = SumsByTyp(0) + Prtkin.Sapod

					Wstr = Format(Prtkin.Skrat / 100, "###,##0.00")
					If Len(Wstr) > 9 Then Wstr = New String("*", 9)
					Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(1) = SumsByTyp(1) + Prtkin.Skrat

					' Kprokat(0) and Kdaneio are added to Splhr before it is shown and summed; the
					' new figures below get the same addition.
					Prtkin.Splhr = Prtkin.Splhr + Prtkin.Kprokat(0) + Prtkin.Kdaneio
					Wstr = Format(Prtkin.Splhr / 100, "###,##0.00")
					If Len(Wstr) > 9 Then Wstr = New String("*", 9)
					Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(2) = SumsByTyp(2) + Prtkin.Splhr

					' Cost column: Sapod plus the eight KergodAx(n, 0) amounts, KergodXart and
					' KergodOga.
					Sums(0) = Prtkin.Sapod + Prtkin.KergodAx(0, 0) + Prtkin.KergodAx(1, 0) + Prtkin.KergodAx(2, 0) + Prtkin.KergodAx(3, 0) + Prtkin.KergodAx(4, 0) + Prtkin.KergodAx(5, 0) + Prtkin.KergodAx(6, 0) + Prtkin.KergodAx(7, 0) + Prtkin.KergodXart + Prtkin.KergodOga

					Wstr = Format(Sums(0) / 100, "###,##0.00")
					If Len(Wstr) > 10 Then Wstr = New String("*", 10)
					Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(3) = SumsByTyp(3) + Sums(0)

					' Rewrites Prtkin with the raised pay, so the columns after this repeat the
					' same four figures from the changed record.
					CalcNewMisth(Prtkin, Rst, Wpos, Wplhr, Wnum)

					Wstr = Format(Prtkin.Sapod / 100, "###,##0.00")
					If Len(Wstr) > 10 Then Wstr = New String("*", 10)
					Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(4) = SumsByTyp(4) + Prtkin.Sapod

					Wstr = Format(Prtkin.Skrat / 100, "###,##0.00")
					If Len(Wstr) > 9 Then Wstr = New String("*", 9)
					Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(5) = SumsByTyp(5) + Prtkin.Skrat

					Prtkin.Splhr = Prtkin.Splhr + Prtkin.Kprokat(0) + Prtkin.Kdaneio
					Wstr = Format(Prtkin.Splhr / 100, "###,##0.00")
					If Len(Wstr) > 9 Then Wstr = New String("*", 9)
					Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(6) = SumsByTyp(6) + Prtkin.Splhr

					Sums(1) = Prtkin.Sapod + Prtkin.KergodAx(0, 0) + Prtkin.KergodAx(1, 0) + Prtkin.KergodAx(2, 0) + Prtkin.KergodAx(3, 0) + Prtkin.KergodAx(4, 0) + Prtkin.KergodAx(5, 0) + Prtkin.KergodAx(6, 0) + Prtkin.KergodAx(7, 0) + Prtkin.KergodXart + Prtkin.KergodOga

					Wstr = Format(Sums(1) / 100, "###,##0.00")
					If Len(Wstr) > 10 Then Wstr = New String("*", 10)
					Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
					SumsByTyp(7) = SumsByTyp(7) + Sums(1)

					' The difference column is new cost minus current cost.
					Wstr = Format((Sums(1) - Sums(0)) / 100, "###,##0.00")
					If Len(Wstr) > 10 Then Wstr = New String("*", 10)
					Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "

					' Line marker "2    " plus a key made of the company code padded to 47 and to
					' 10 characters and the employee code padded to 10.
					Call Prt.PutLine(Lin & "2    ", CStr(Rst.Fields(0).Value) & New String(" ", 47 - Len(Rst.Fields(0).Value)) & CStr(Rst.Fields(0).Value) & New String(" ", 10 - Len(Rst.Fields(0).Value)) & CStr(Rst.Fields(1).Value) & New String(" ", 10 - Len(Rst.Fields(1).Value)))
				End If
NextRst:
				Rst.MoveNext() : If Rst.EOF Then Exit Do
			Loop
			' Prints the last company's totals, which no later company change would trigger.
			If SumsByTyp(7) <> 0 Then Call PrtSum(Prt, SumsByTyp)
			Prt.FixTitles("Προυπολογιστική Μισθοδοσία", 0, False)
			Prt.FixTitles("Εταιρεία                                |     Τ ρ έ χ ο υ σ α  Μ ι σ θ ο δ ο σ ί α           Ν έ α  Μ ι σ θ ο δ ο σ ί α                   |", 1, True)
			Prt.FixTitles("Επώνυμο                |Ονομα    |Πατρώνυμο|  Αποδοχές|Κρατήσεις| Πληρωτέο|    Κόστος|  Αποδοχές|Κρατήσεις| Πληρωτέο|    Κόστος|   Διαφορά|", 2, True)
			' Report width 138 matches the padded lines above, with three title lines.
			Prt.Initprint(138, 3, 0.0F, 0, True, True, False, "", "Demo Company", "")
			Prt.PictPages()
		Else
			ErrMess(18, "", "", 0)
		End If
		Rst.Close() : Rst = Nothing
		Rst1 = Nothing
	End Sub
	Private Sub CalcNewMisth(ByRef Prtkin As Kinrec, ByRef RstRslt As Recordset, ByRef Wpos As Single, ByRef Wplhr As Integer, ByRef Wnum As Integer)
		' CalcType 0 scales the pay items by the percentage; any other choice uses the percentage
		' to set a target net pay that Kmisthos is adjusted toward.
		If CalcType.SelectedIndex = 0 Then
			' Per-code percentages apply when Kscode and Kspin are both empty or IactSymb is 0,
			' matching the first four characters of field 21 against Ccod; with no match nothing
			' is scaled before the recompute.
			If (Prtkin.Kscode = "" And Prtkin.Kspin = "") Or Prtkin.IactSymb = 0 Then
				For I = 0 To 199
					If Mid(CStr(RstRslt.Fields(21).Value), 1, 4) = Ccod(I) Then
						' Cpos is in hundredths of a percent, so the factor is (10000+Cpos)/10000:
						' 250 gives 1.025, turning 150000 into 153750.
						Prtkin.Kmisthos = RoundNum(Prtkin.Kmisthos * ((10000 + Cpos(I)) / 10000), 0)
						For J = 0 To 11
							' Among the first five KepidAxia entries only those with KepType 2 are
							' scaled; all twelve Kaxia are.
							If J <= 4 Then If Prtkin.KepType(J) = 2 Then Prtkin.KepidAxia(J) = RoundNum(Prtkin.KepidAxia(J) * ((10000 + Cpos(I)) / 10000), 0)
							Prtkin.Kaxia(J) = RoundNum(Prtkin.Kaxia(J) * ((10000 + Cpos(I)) / 10000), 0)
						Next J : Exit For
					End If
				Next I
			Else
				' The single Pos percentage also scales the thirty Ksposo(J, 0) amounts; Pos 3
				' gives a factor of 1.03.
				Prtkin.Kmisthos = RoundNum(Prtkin.Kmisthos * ((100 + CSng(Pos.Text)) / 100), 0)
				For J = 0 To 29
					If J <= 4 Then If Prtkin.KepType(J) = 2 Then Prtkin.KepidAxia(J) = RoundNum(Prtkin.KepidAxia(J) * ((100 + CSng(Pos.Text)) / 100), 0)
					If J <= 11 Then Prtkin.Kaxia(J) = RoundNum(Prtkin.Kaxia(J) * ((100 + CSng(Pos.Text)) / 100), 0)
					Prtkin.Ksposo(J, 0) = RoundNum(Prtkin.Ksposo(J, 0) * ((100 + CSng(Pos.Text)) / 100), 0)
				Next J
			End If
			CalcMis(Prtkin, 0, False, False, False)
		Else
            If (Prtkin.Kscode = "" And Prtkin.Kspin = "") Or Prtkin.IactSymb = 0 Then
                Wpos = 0
                For I = 0 To 199
                    If Mid(CStr(RstRslt.Fields(21).Value), 1, 4) = Ccod(I) Then
                        Wpos = Cpos(I) / 100 : Exit For
                    End If
                Next I
            Else
                Wpos = CSng(Pos.Text)
            End If
			' The target Wplhr is the current Splhr raised by Wpos percent, and Wnum starts as the
			' gap: Splhr 100000 at 5% gives a target of 105000 and a gap of 5000.
			Wplhr = RoundNum(Prtkin.Splhr * ((100 + Wpos) / 100), 0)
			Wnum = RoundNum(Prtkin.Splhr * (Wpos / 100), 0)
			' Each pass adds half the remaining gap to Kmisthos, recomputes, and measures the new
			' gap, stopping once it is within 10 hundredths either way; with no matching code Wpos
			' is 0 and the first pass adds nothing.
			Do
				Prtkin.Kmisthos = CInt(Prtkin.Kmisthos + Wnum / 2)
				Call CalcMis(Prtkin, 0, False, False, False)
				Wnum = Wplhr - Prtkin.Splhr
				If Math.Abs(Wnum) <= 10 Then Exit Do
			Loop While True
		End If
	End Sub
	''' <summary>
	''' Prints a blank separator and one totals line in the same column widths as the detail lines,
	''' the last column being new cost minus current cost, then zeroes the array; as it is passed by
	''' reference, the caller's company totals restart from zero.
	''' </summary>
	Private Sub PrtSum(ByRef Prt As Lbprint, ByRef Sums() As Integer)
		Call Prt.PutLine(StrDup(138, " ") & "2^   ", "")
		Lin = StrDup(34, " ") & "Σύνολα    "
		Wstr = Format(Sums(0) / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(1) / 100, "###,##0.00")
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(2) / 100, "###,##0.00")
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(3) / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(4) / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(5) / 100, "###,##0.00")
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(6) / 100, "###,##0.00")
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Wstr = New String(" ", 9 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format(Sums(7) / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr & " "
		Wstr = Format((Sums(7) - Sums(3)) / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr : Lin = Lin & Wstr
		Call Prt.PutLine(Lin & "2#   ", "")
		For I = 0 To 7 : Sums(I) = 0 : Next I
	End Sub
End Class
