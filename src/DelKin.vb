' Deletes stored rows from the Kins, KinsIst, KinsApd, KinsYper, KinsHmer, KinsAna, Oik and OikApd
' tables for one Ccode, the year in Etos, the month range Mon(0) to Mon(1) and the category chosen
' in Apod. The form's KeyDown handler drives it. Enter and the arrow keys move focus through
' Lbmodule, Escape closes the form, F3 on Ccode opens LbCompSrch and F10 runs DelKins. Keypr keeps
' the last key, so that when LbCompSrch closes and the form is activated again, Activated can copy
' Gcode(0) into Ccode.
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class DelKin
	Dim Sql As String
	''' <summary>
	''' Only released in FormClosing; no query in this form fills it.
	''' </summary>
	Dim RstRslt As New ADODB.Recordset
	''' <summary>
	''' Keypr holds the last key code left by KeyDown, where 0 means the key was consumed; FldCnt is
	''' filled by CountCtrls and passed to Lbmodule for focus movement.
	''' </summary>
	Dim Keypr, FldCnt As Short
	''' <summary>
	''' Cleared while the Apod list is dropped down so Up and Down reach the list instead of moving
	''' focus.
	''' </summary>
	Dim KeysEnable As Boolean
	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		KeysEnable = False
	End Sub

	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnable = True
	End Sub

	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			' Called with Ccode and Cepon text; an empty or blank code skips the call and just
			' clears Cepon.
			Call LoadFrmComp(Me, Ccode.Text, Cepon.Text)
		End If
	End Sub

	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		' Selects the whole entry so typing replaces it.
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		' Any value shorter than four characters after FixNumTxt, such as "24", is replaced by the
		' year of Sdate.
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		' Mon is a control array, so the index of the sender picks the field.
		Dim Index As Short = Mon.GetIndex(eventSender)
		Mon(Index).SelectionStart = 0
		Mon(Index).SelectionLength = Mon(Index).MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		Call FixNumTxt(Mon(Index), 0, False)
		' A month of 0 or above 12 (for example "13") falls back to the month of Sdate, keeping
		' both bounds in 1 to 12.
		If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
	End Sub

	Private Sub DelKin_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Sets the shared CompSel flag back to True; Load set it False while this form is open.
        CompSel = True
        RstRslt = Nothing
    End Sub
	Private Sub Exodos()
		Me.Close()
	End Sub


	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		Ccode.Focus()
		' Focus goes to Ccode first so the simulated F3 sees Ccode as the active control and opens
		' the search form; it also leaves Keypr equal to F3.
		DelKin_KeyDown(Me, New KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub DelKin_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim ContrName As String
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		' After an F3 search, the chosen code in Gcode(0) is loaded into Ccode and Ccode_Leave is
		' run by hand, because focus never left Ccode through the user.
		If Keypr = System.Windows.Forms.Keys.F3 Then
			ContrName = VB.Left(Me.ActiveControl.Name, 5)
			If ContrName = "Ccode" Then
				If Trim(Gcode(0)) <> "" Then
					Ccode.Text = Trim(Gcode(0))
					Ccode_Leave(Ccode, New System.EventArgs())
				End If
				Etos.Focus()
			End If
		End If
		' Keypr is 0 on first load and after Enter, arrows or F10, so the form returns focus to
		' Ccode whenever it is activated in that state.
		If Keypr = 0 Then Ccode.Focus()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both parts must hold: a click on a Button, or on a control whose name starts with
        ' "Find", does not reactivate the form.
        If VB.Left(sender.Name, 4) <> "Find" And Not (TypeOf (sender) Is Button) Then Me.Activate()
    End Sub

    Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        Me.Activate()
    End Sub

    Private Sub DelKin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
        Dim ListOfControls As New List(Of Control)
        Dim Nxt As Control
        ' Walks the tab order from the form itself until GetNextControl returns Nothing,
        ' collecting each control so ForAll_Click can be attached to all of them.
        Nxt = Me.GetNextControl(Me, True)
        ListOfControls.Add(Nxt)
        Do While Not Nxt Is Nothing
            Nxt = Me.GetNextControl(Nxt, True)
            If Not Nxt Is Nothing Then ListOfControls.Add(Nxt)
        Loop
        For Each Ctrl As Control In ListOfControls
            AddHandler Ctrl.Click, AddressOf ForAll_Click
        Next
        ' Position is given in twips and converted to pixels.
        Me.Top = VB6.TwipsToPixelsY(150)
        Me.Left = VB6.TwipsToPixelsX(160)
        KeysEnable = True
        Keypr = 0
        CompSel = False
        Call FixColors(Me)
        Call CountCtrls(Me, FldCnt)

        Etos.Text = CStr(Year(Sdate))
        Mon(0).Text = CStr(Month(Sdate))
        Mon(1).Text = CStr(Month(Sdate))
        ' A preset Scomp is filled in and its Leave logic run so Cepon shows at once.
        If Scomp <> "" Then
            Ccode.Text = Scomp
            Ccode_Leave(Ccode, New System.EventArgs())
        End If

    End Sub
	
	Private Sub DelKin_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData keeps modifier flags above the low 16 bits. For example, Shift+F3 is &H10072,
		' and &H10072 \ &H10000 = 1, so any modified key skips the Select.
		Dim Shift As Short = eventArgs.KeyData \ &H10000

		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Enter
					eventArgs.Handled = True
					Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					' Setting KeyCode to 0 makes Keypr 0 below, which Activated reads as "move
					' focus to Ccode".
					KeyCode = 0
				Case System.Windows.Forms.Keys.Up
					If KeysEnable Then
						eventArgs.Handled = True
						Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Down
					If KeysEnable Then
						eventArgs.Handled = True
						Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Call Exodos()
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
						LbCompSrch.MdiParent = Main
						LbCompSrch.Show()
					End If
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
                    PopSelected = 1
                    Call DelKins()
                    KeyCode = 0
            End Select
		End If
		' Escape, F3 and unhandled keys keep their code here; Activated uses F3 to pick up the
		' search result.
		Keypr = KeyCode
	End Sub

    Private Sub DelKins()
        ' Nothing runs unless a code is given, an Apod item is selected, year and both months are
        ' nonzero, and the start month is not after the end month.
        If Trim(Ccode.Text) = "" Or Apod.SelectedIndex = -1 Or Val(Etos.Text) = 0 Or Val(Mon(0).Text) = 0 Or Val(Mon(1).Text) = 0 Or Val(Mon(0).Text) > Val(Mon(1).Text) Then Exit Sub
        ' Refused if the period reaches a locked one in GlParam or GlComp. For example, with
        ' LockEtos 2020 and LockMon 6, year 2020 from month 6 is refused and from month 7 is
        ' allowed; only the start month is compared.
        If Val(Etos.Text) < GlParam.LockEtos Or (Val(Etos.Text) = GlParam.LockEtos And Val(Mon(0).Text) <= GlParam.LockMon) Or (Val(Etos.Text) < GlComp.ClockEtos Or (Val(Etos.Text) = GlComp.ClockEtos And Val(Mon(0).Text) <= GlComp.ClockMon)) Then Call ErrMess(61, "", "", 0) : Exit Sub
        ' Vertical-bar Yes/No prompt with No as default; any answer other than Yes stops here.
        If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & "Η εργασία θα διαγράψει τις ΚΙΝΗΣΕΙΣ της εταιρειας,έτους,μήνα,είδος αποδοχών που έχουν επιλεγεί." & vbCrLf & "Βεβαιωθείται οτι έχετε αντίγραφα ασφαλείας των αρχείων σας." & vbCrLf & "Βεβαιωθείται οτι δεν εργάζεται άλλος χρήστης στο πρόγταμμα.", vbCritical + vbYesNo + vbDefaultButton2, "Διαγραφή Κινήσεων") <> vbYes Then Exit Sub
        ' Single quotes are doubled so the code can sit inside the quoted SQL literals below.
        Dim CodeSql As String = Replace(Trim(Ccode.Text), "'", "''")
        ' If any Execute raises an error, control jumps to ErrProc. The statements after it are
        ' skipped, and those already run stay applied.
        On Error GoTo ErrProc
        ' Index 12 deletes every category in the range without a category filter; any other index
        ' is written into the Kapod, Iapod and AapodType conditions.
        If Apod.SelectedIndex <> 12 Then
            MisCon.Execute("Delete From Kins Where Ccode='" & CodeSql & "' And Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text) & " And Kapod=" & CStr(Apod.SelectedIndex), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsIst Where Ccode='" & CodeSql & "' And Ietos=" & Val(Etos.Text) & " And Imonth>=" & Val(Mon(0).Text) & " And Imonth<=" & Val(Mon(1).Text) & " And Iapod=" & CStr(Apod.SelectedIndex), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsApd Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And AapodType=" & CStr(Apod.SelectedIndex), , ADODB.CommandTypeEnum.adCmdText)
            ' Category 0 also clears KinsYper, KinsHmer and the KinsAna rows whose Atype is not 1;
            ' category 8 clears only the KinsAna rows with Atype 1.
            If Apod.SelectedIndex = 0 Then
                MisCon.Execute("Delete From KinsYper Where Ccode='" & CodeSql & "' And Yetos=" & Val(Etos.Text) & " And Ymonth>=" & Val(Mon(0).Text) & " And Ymonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
                MisCon.Execute("Delete From KinsHmer Where Ccode='" & CodeSql & "' And Xetos=" & Val(Etos.Text) & " And Xmonth>=" & Val(Mon(0).Text) & " And Xmonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
                MisCon.Execute("Delete From KinsAna Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And Atype<>1", , ADODB.CommandTypeEnum.adCmdText)
            End If
            If Apod.SelectedIndex = 8 Then
                MisCon.Execute("Delete From KinsAna Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And Atype=1", , ADODB.CommandTypeEnum.adCmdText)
            End If
            ' Oik and OikApd are touched only for categories 0 and 8, filtered by that same index.
            If Apod.SelectedIndex = 0 Or Apod.SelectedIndex = 8 Then
                MisCon.Execute("Delete From Oik Where Ccode='" & CodeSql & "' And Oetos=" & Val(Etos.Text) & " And Omonth>=" & Val(Mon(0).Text) & " And Omonth<=" & Val(Mon(1).Text) & " And Oapod=" & CStr(Apod.SelectedIndex), , ADODB.CommandTypeEnum.adCmdText)
                MisCon.Execute("Delete From OikApd Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And AapodType=" & CStr(Apod.SelectedIndex), , ADODB.CommandTypeEnum.adCmdText)
            End If
        Else
            MisCon.Execute("Delete From Kins Where Ccode='" & CodeSql & "' And Ketos=" & Val(Etos.Text) & " And Kmonth>=" & Val(Mon(0).Text) & " And Kmonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsIst Where Ccode='" & CodeSql & "' And Ietos=" & Val(Etos.Text) & " And Imonth>=" & Val(Mon(0).Text) & " And Imonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsYper Where Ccode='" & CodeSql & "' And Yetos=" & Val(Etos.Text) & " And Ymonth>=" & Val(Mon(0).Text) & " And Ymonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsHmer Where Ccode='" & CodeSql & "' And Xetos=" & Val(Etos.Text) & " And Xmonth>=" & Val(Mon(0).Text) & " And Xmonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsApd Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsAna Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And Atype<>1", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From KinsAna Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text) & " And Atype=1", , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From Oik Where Ccode='" & CodeSql & "' And Oetos=" & Val(Etos.Text) & " And Omonth>=" & Val(Mon(0).Text) & " And Omonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
            MisCon.Execute("Delete From OikApd Where Ccode='" & CodeSql & "' And Aetos=" & Val(Etos.Text) & " And Amonth>=" & Val(Mon(0).Text) & " And Amonth<=" & Val(Mon(1).Text), , ADODB.CommandTypeEnum.adCmdText)
        End If
        ' Reached only when every statement ran without error.
        ErrMess(56, "", "", 0)
        Exit Sub
ErrProc:
        MsgBox(Err.Number & " " & Err.Description, vbCritical, "ΠΡΟΣΟΧΗ !!!")
        On Error GoTo 0
    End Sub

	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click, Button1.Click
		Dim eventSender1 As ToolStripItem = eventSender
		' The action is chosen by the clicked item's position in its owner: position 0 runs the
		' deletion and position 1 closes the form.
		Select Case eventSender1.Owner.Items.IndexOf(eventSender1)
			Case 0
				' Position 0 gives PopSelected 1, the same value F10 sets.
				PopSelected = eventSender1.Owner.Items.IndexOf(eventSender1) + 1
				Call DelKins()
			Case 1
				Call Exodos()
		End Select
	End Sub
End Class
