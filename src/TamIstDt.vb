Option Strict Off
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class TamIstDt
	Inherits System.Windows.Forms.Form
	'---------------
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Holds the last key code left by KeyDown; Return, Down, Up and F10 leave 0, but Escape and F1
	''' keep their code.
	''' </summary>
	Dim Keypr As Short 'Keyboard press ?
	''' <summary>
	''' Set by CountCtrls in Load; Lbmodule.KeyDown and KeyUp use it to move between fields.
	''' </summary>
	Dim FldCnt As Short
	''' <summary>
	''' Slot in WinPos chosen by FindNextWind; 255 means no slot, so the form is centred and
	''' FormClosing clears nothing.
	''' </summary>
	Dim Pos As Byte
	'--------------------------
	
	
	Private Sub TamIstDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		Dim eventDestination As System.Windows.Forms.Form = CType(eventSender, System.Windows.Forms.Form)
		If System.Windows.Forms.FormWindowState.Minimized = eventDestination.WindowState Then Exit Sub
		' Moves focus only when Keypr is 0: to the year box when it is editable (insert or copy),
		' otherwise to the first Ieisf box. After F1 opens help, Keypr stays nonzero, so coming
		' back leaves the focus where it was.
		If Keypr = 0 Then
			If Not Ietos.Enabled Then
				Ieisf.Item(0).Focus()
			Else
				Ietos.Focus()
			End If
		End If
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		'This is triped when clicking all controls
		' Buttons and controls whose name starts with "Find" are clicked without calling Activate.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is System.Windows.Forms.Button Then
			Activate()
		End If
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Activate()
	End Sub
	
	Private Sub TamIstDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
		Dim i As Short
		Dim ctlCol As New List(Of System.Windows.Forms.Control)
		' GetNextControl starting from the form walks every control, nested ones included, in tab
		' order until it returns Nothing; each one collected gets ForAll_Click below.
		Dim ctl As System.Windows.Forms.Control = GetNextControl(Me, True)
		ctlCol.Add(ctl)
		Do While Not ctl Is Nothing
			ctl = GetNextControl(ctl, True)
			If Not ctl Is Nothing Then ctlCol.Add(ctl)
		Loop
		
		'Here we add a handler for every control
		Dim conCtl As System.Windows.Forms.Control
		For Each conCtl In ctlCol
			AddHandler conCtl.Click, AddressOf ForAll_Click
		Next conCtl
		Keypr = 0
		' FindNextWind sets Pos through its second argument.
		FindNextWind(False, Pos)
		If Pos = 255 Then
			Left = CInt((MainClWid - Me.Width) / 2)
			Top = CInt((MainClHei - Me.Height) / 2)
		Else
			' WinPos keeps positions in twips, so they are converted to pixels.
			Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		
		FixColors(Me)
		' The button caption names the mode, and the title reuses it.
		Select Case Ergasia(10)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Ιστορικών Ταμείου"
		CountCtrls(Me, FldCnt)
		If Ergasia(10) <> 1 Then
			' Gcode(10) is split by position: characters 1–4 are the code (quotes doubled), 5–8
			' the year and 9–10 the month, each passed through Val, so month text "07" becomes 7.
			AdoRslt.Open("Select TamIst.*,Tam.Tper From TamIst Inner Join Tam On TamIst.Icode=Tam.Tcode Where Icode='" & Replace(Mid(Gcode(10), 1, 4), "'", "''") & "' And Ietos=" & CStr(Val(Mid(Gcode(10), 5, 4))) & " And Imonth=" & CStr(Val(Mid(Gcode(10), 9, 2))), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			' A keyset cursor reports a real RecordCount, which a forward-only cursor would not.
			If AdoRslt.RecordCount > 0 Then
				' In copy mode the year and month are left to the user, so the insert gets a new
				' key.
				If Ergasia(10) <> 4 Then
					Ietos.Text = CStr(AdoRslt.Fields(1).Value)
					Imonth.Text = CStr(AdoRslt.Fields(2).Value)
				End If
				Icode.Text = Trim(CStr(AdoRslt.Fields(0).Value))
				Tper.Text = Trim(CStr(AdoRslt.Fields(AdoRslt.Fields.Count - 1).Value))
				' Field indexes follow the insert column list: 3–4 Ieisf, 5–6 Iconst, 7–8 Iplaf,
				' 9–10 Iposost, 11–18 the A fields in the same order. Amounts are divided by 100,
				' so a stored 1250 shows as 12.5. Percentages are divided by 10000, so a stored
				' 25000 shows as 2.5.
				For i = 0 To 1
					Iconst(i).Text = CStr(AdoRslt.Fields(i + 5).Value / 100)
					' Calling the Leave handler formats the box and may copy its value into the
					' matching A box.
					Iconst_Leave(Iconst(i), New System.EventArgs())
					Ieisf(i).Text = CStr(AdoRslt.Fields(i + 3).Value / 100)
					Ieisf_Leave(Ieisf(i), New System.EventArgs())
					Iplaf(i).Text = CStr(AdoRslt.Fields(i + 7).Value / 100)
					Iplaf_Leave(Iplaf(i), New System.EventArgs())
					Iposost(i).Text = CStr(AdoRslt.Fields(i + 9).Value / 10000)
					Iposost_Leave(Iposost(i), New System.EventArgs())
				Next i
				' This loop runs second, so the stored A values overwrite any copies made by the I
				' Leave handlers.
				For i = 0 To 1
					Aconst(i).Text = CStr(AdoRslt.Fields(i + 13).Value / 100)
					Aconst_Leave(Aconst(i), New System.EventArgs())
					Aeisf(i).Text = CStr(AdoRslt.Fields(i + 11).Value / 100)
					Aeisf_Leave(Aeisf(i), New System.EventArgs())
					Aplaf(i).Text = CStr(AdoRslt.Fields(i + 15).Value / 100)
					Aplaf_Leave(Aplaf(i), New System.EventArgs())
					Aposost(i).Text = CStr(AdoRslt.Fields(i + 17).Value / 10000)
					Aposost_Leave(Aposost(i), New System.EventArgs())
				Next i
			Else
				ErrMess(8, "", "", 0)
				' BeginInvoke queues the close so it runs after Load returns instead of inside it.
				BeginInvoke(New MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
		Else
			Icode.Text = Mid(Gcode(10), 1, 4)
			Tper.Text = TamDt.Tper.Text
			For i = 0 To 1
				Iconst_Leave(Iconst(i), New System.EventArgs())
				Ieisf_Leave(Ieisf(i), New System.EventArgs())
				Iplaf_Leave(Iplaf(i), New System.EventArgs())
				Iposost_Leave(Iposost(i), New System.EventArgs())
				Aconst_Leave(Aconst(i), New System.EventArgs())
				Aeisf_Leave(Aeisf(i), New System.EventArgs())
				Aplaf_Leave(Aplaf(i), New System.EventArgs())
				Aposost_Leave(Aposost(i), New System.EventArgs())
			Next i
		End If
		' The key fields stay locked in update and delete mode, so the Where clause uses the
		' loaded key.
		Ietos.Enabled = Ergasia(10) = 1 Or Ergasia(10) = 4
		Imonth.Enabled = Ietos.Enabled
		On Error GoTo 0
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' Resume Next carries on at the statement after the one that failed, so Load can finish
		' with some boxes unfilled.
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub TamIstDt_KeyDown(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				' Return and Down move forward through the FldCnt fields from the active control,
				' and Up moves back.
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up 
				eventArgs.Handled = True
				Lbmodule.KeyUp(Me, FldCnt, ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F1
				eventArgs.Handled = True
				LoadHelp()
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		' Activated reads this value the next time the form gets focus.
		Keypr = KeyCode
	End Sub
	
	Private Sub TamIstDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		If Pos <> 255 Then
			' Zeroing the slot lets FindNextWind hand it to another window.
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		AdoRslt = Nothing
	End Sub
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		LoadHelp()
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		' Ietos_Leave and Imonth_Leave reduce bad input to "0" or to a valid month, so this check
		' catches a year that is not four characters or a month of "0".
		If Not Len(Trim(Ietos.Text)) = 4 Or Trim(Imonth.Text) = "0" Then
			ErrMess(11, "", "", 0)
			Exit Sub
		End If
		If Not CDbl(Iposost(0).Text) + CDbl(Iposost(1).Text) = 0 And (Iplaf(0).Text = 0 Or Iplaf(1).Text = 0) Or Not CDbl(Aposost(0).Text) + CDbl(Aposost(1).Text) = 0 And (Aplaf(0).Text = 0 Or Aplaf(1).Text = 0) Then
			ErrMess(85, "", "", 0)
			Exit Sub
		End If
		Dim NotV As Boolean
		NotV = False
		On Error GoTo ErrHnd
		Select Case Ergasia(10)
			Case 1, 4
				' Copy mode inserts too. Amounts are scaled by 100 and percentages by 10000 before
				' CLng, so 12.34 becomes 1234 and 2.5 becomes 25000; any extra decimals are
				' rounded away.
				MisCon.Execute("Insert Into TamIst (Icode,Ietos,Imonth,Ieisf1,Ieisf2,Iconst1,Iconst2,Iplaf1,Iplaf2,Iposost1,Iposost2,Aeisf1,Aeisf2,Aconst1,Aconst2,Aplaf1,Aplaf2,Aposost1,Aposost2) " & "Values ('" & Replace(Icode.Text, "'", "''") & "'," & CStr(CShort(Ietos.Text)) & "," & CStr(CShort(Imonth.Text)) & "," & CStr(CLng(Ieisf(0).Text * 100)) & "," & CStr(CLng(Ieisf(1).Text * 100)) & "," & CStr(CLng(Iconst(0).Text * 100)) & "," & CStr(CLng(Iconst(1).Text * 100)) & "," & CStr(CLng(Iplaf(0).Text * 100)) & "," & CStr(CLng(Iplaf(1).Text * 100)) & "," & CStr(CLng(Iposost(0).Text * 10000)) & "," & CStr(CLng(Iposost(1).Text * 10000)) & "," & CStr(CLng(Aeisf(0).Text * 100)) & "," & CStr(CLng(Aeisf(1).Text * 100)) & "," & CStr(CLng(Aconst(0).Text * 100)) & "," & CStr(CLng(Aconst(1).Text * 100)) & "," & CStr(CLng(Aplaf(0).Text * 100)) & "," & CStr(CLng(Aplaf(1).Text * 100)) & "," & CStr(CLng(Aposost(0).Text * 10000)) & "," & CStr(CLng(Aposost(1).Text * 10000)) & ")", , CommandTypeEnum.adCmdText)
			Case 2
				MisCon.Execute("Update TamIst Set Ieisf1=" & CStr(CLng(Ieisf(0).Text * 100)) & ",Ieisf2=" & CStr(CLng(Ieisf(1).Text * 100)) & ",Iconst1=" & CStr(CLng(Iconst(0).Text * 100)) & ",Iconst2=" & CStr(CLng(Iconst(1).Text * 100)) & ",Iplaf1=" & CStr(CLng(Iplaf(0).Text * 100)) & ",Iplaf2=" & CStr(CLng(Iplaf(1).Text * 100)) & ",Iposost1=" & CStr(CLng(Iposost(0).Text * 10000)) & ",Iposost2=" & CStr(CLng(Iposost(1).Text * 10000)) & ",Aeisf1=" & CStr(CLng(Aeisf(0).Text * 100)) & ",Aeisf2=" & CStr(CLng(Aeisf(1).Text * 100)) & ",Aconst1=" & CStr(CLng(Aconst(0).Text * 100)) & ",Aconst2=" & CStr(CLng(Aconst(1).Text * 100)) & ",Aplaf1=" & CStr(CLng(Aplaf(0).Text * 100)) & ",Aplaf2=" & CStr(CLng(Aplaf(1).Text * 100)) & ",Aposost1=" & CStr(CLng(Aposost(0).Text * 10000)) & ",Aposost2=" & CStr(CLng(Aposost(1).Text * 10000)) & " Where Icode='" & Replace(Icode.Text, "'", "''") & "' And Ietos=" & CStr(CShort(Ietos.Text)) & " And Imonth=" & CStr(CShort(Imonth.Text)), , CommandTypeEnum.adCmdText)
			Case 3
				' Uses the key in the boxes, which were locked after being loaded.
				MisCon.Execute("Delete From TamIst Where Icode='" & Replace(Icode.Text, "'", "''") & "' And Ietos=" & CStr(CShort(Ietos.Text)) & " And Imonth=" & CStr(CShort(Imonth.Text)), , CommandTypeEnum.adCmdText)
		End Select
		On Error GoTo 0
		' Only an error-free statement closes the form.
		If Not NotV Then Me.Close()
		Exit Sub
ErrHnd: 
		' This error number shows message 7, any other error its own text; either sets NotV, so
		' the form stays open for correction.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
			NotV = True
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
			NotV = True
		End If
		Resume Next
	End Sub
	
	Private Sub Iconst_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iconst.Enter
		Dim Index As Short = Iconst.GetIndex(eventSender)
		' Selecting the whole text lets typing replace the value at once.
		Iconst(Index).SelectionStart = 0
		Iconst(Index).SelectionLength = Iconst(Index).MaxLength
	End Sub
	
	Private Sub Iconst_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iconst.Leave
		Dim Index As Short = Iconst.GetIndex(eventSender)
		FixNumTxt(Iconst(Index), 2, True)
		If Val(Aconst(Index).Text) = 0 Then Aconst(Index).Text = Iconst(Index).Text
	End Sub
	Private Sub Ieisf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ieisf.Enter
		Dim Index As Short = Ieisf.GetIndex(eventSender)
		Ieisf(Index).SelectionStart = 0
		Ieisf(Index).SelectionLength = Ieisf(Index).MaxLength
	End Sub
	Private Sub Ieisf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ieisf.Leave
		Dim Index As Short = Ieisf.GetIndex(eventSender)
		FixNumTxt(Ieisf(Index), 2, True)
		If Val(Aeisf(Index).Text) = 0 Then Aeisf(Index).Text = Ieisf(Index).Text
	End Sub
	Private Sub Iplaf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iplaf.Enter
		Dim Index As Short = Iplaf.GetIndex(eventSender)
		Iplaf(Index).SelectionStart = 0
		Iplaf(Index).SelectionLength = Iplaf(Index).MaxLength
	End Sub
	Private Sub Iplaf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iplaf.Leave
		Dim Index As Short = Iplaf.GetIndex(eventSender)
		FixNumTxt(Iplaf(Index), 2, True)
		If Val(Aplaf(Index).Text) = 0 Then Aplaf(Index).Text = Iplaf(Index).Text
	End Sub
	Private Sub Iposost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iposost.Enter
		Dim Index As Short = Iposost.GetIndex(eventSender)
		Iposost(Index).SelectionStart = 0
		Iposost(Index).SelectionLength = Iposost(Index).MaxLength
	End Sub
	Private Sub Iposost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iposost.Leave
		Dim Index As Short = Iposost.GetIndex(eventSender)
		' Percentages are formatted with 4 decimals, to match the 10000 scale used when loading
		' and saving.
		FixNumTxt(Iposost(Index), 4, False)
		If Val(Aposost(Index).Text) = 0 Then Aposost(Index).Text = Iposost(Index).Text
	End Sub
	
	Private Sub Ietos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ietos.Enter
		Ietos.SelectionStart = 0
		Ietos.SelectionLength = Ietos.MaxLength
	End Sub
	
	Private Sub Ietos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ietos.Leave
		' Text that is not exactly 4 characters becomes "0". The check runs again after FixNumTxt
		' in case formatting changes the length.
		If Not Len(Ietos.Text) = 4 Then Ietos.Text = "0"
		FixNumTxt(Ietos, 0, False)
		If Not Len(Ietos.Text) = 4 Then Ietos.Text = "0"
	End Sub
	
	Private Sub Imonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imonth.Enter
		Imonth.SelectionStart = 0
		Imonth.SelectionLength = Imonth.MaxLength
	End Sub
	
	Private Sub Imonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Imonth.Leave
		' A month of 0 or above 12 is replaced by the month of Sdate.
		If Val(Imonth.Text) = 0 Or Val(Imonth.Text) > 12 Then Imonth.Text = CStr(Month(Sdate))
		FixNumTxt(Imonth, 0, False)
	End Sub
	Private Sub Aconst_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aconst.Enter
		Dim Index As Short = Aconst.GetIndex(eventSender)
		Aconst(Index).SelectionStart = 0
		Aconst(Index).SelectionLength = Aconst(Index).MaxLength
	End Sub
	
	Private Sub Aconst_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aconst.Leave
		Dim Index As Short = Aconst.GetIndex(eventSender)
		FixNumTxt(Aconst(Index), 2, True)
	End Sub
	Private Sub Aeisf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeisf.Enter
		Dim Index As Short = Aeisf.GetIndex(eventSender)
		Aeisf(Index).SelectionStart = 0
		Aeisf(Index).SelectionLength = Aeisf(Index).MaxLength
	End Sub
	Private Sub Aeisf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aeisf.Leave
		Dim Index As Short = Aeisf.GetIndex(eventSender)
		FixNumTxt(Aeisf(Index), 2, True)
	End Sub
	Private Sub Aplaf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aplaf.Enter
		Dim Index As Short = Aplaf.GetIndex(eventSender)
		Aplaf(Index).SelectionStart = 0
		Aplaf(Index).SelectionLength = Aplaf(Index).MaxLength
	End Sub
	Private Sub Aplaf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aplaf.Leave
		Dim Index As Short = Aplaf.GetIndex(eventSender)
		FixNumTxt(Aplaf(Index), 2, True)
	End Sub
	Private Sub Aposost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aposost.Enter
		Dim Index As Short = Aposost.GetIndex(eventSender)
		Aposost(Index).SelectionStart = 0
		Aposost(Index).SelectionLength = Aposost(Index).MaxLength
	End Sub
	Private Sub Aposost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aposost.Leave
		Dim Index As Short = Aposost.GetIndex(eventSender)
		' Formatted like Iposost, but nothing is copied onward.
		FixNumTxt(Aposost(Index), 4, False)
	End Sub

	Private Sub LoadHelp()
		' Sets the shared help names, then opens the help editor if MasterCode is set and the
		' viewer otherwise, either one as an MDI child of Main.
		HlpFlName = "TamIstDt"
		HlpScrName = "Διαχείριση Ιστορικών Ταμείων"
		If MasterCode Then
			HelpEdit.MdiParent = Main
			HelpEdit.Show()
		Else
			HelpShow.MdiParent = Main
			HelpShow.Show()
		End If
	End Sub
End Class
