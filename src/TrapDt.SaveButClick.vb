' Edits one record kept across two tables, Trap and Trap1, keyed by the code in Tcode, through a
' form of five groups of fifteen rows. Leaving Tcode runs LoadTrapCod, which checks the code
' against Codes, sets Ergasia to 2 when a joined Trap/Trap1 row exists or to 1 otherwise, and
' enables the buttons. SaveBut_Click packs each group's rows into fixed-width strings and inserts,
' updates or deletes in both tables inside one transaction, as Ergasia selects. InitData then
' clears the form and sets Ergasia back to 0. FindTab picks a tab page from the focused control,
' and GetVarLekt reads one field from the "|"-delimited Vars.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class TrapDt
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Ergasia picks the action: 1 inserts, 2 updates and 3 deletes. With 3, the checks and the
	''' line packing are skipped and only the two deletes run.
	''' </summary>
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim tok As Boolean
		
		' Na holds the fifteen packed column values. For group g (1 to 5), rows 0-4 go to
		' Na(2g-2), rows 5-9 to Na(2g-1) and rows 10-14 to Na(9+g).
		Dim Na(14) As String
		
		If Ergasia <> 3 Then
			I = 0
			' Scans all 75 rows, 15 per group, and stops at the first row whose code is not "0"
			' and whose start and length are nonzero by Val. A record with no such row is refused.
			' Val turns non-numeric text into 0, so such rows do not count.
			Do 
				If Tcod1(I).Text <> "0" And Val(Tst1(I).Text) <> 0 And Val(Tlen1(I).Text) <> 0 Then
					tok = True
					Exit Do
				End If 
				If Tcod2(I).Text <> "0" And Val(Tst2(I).Text) <> 0 And Val(Tlen2(I).Text) <> 0 Then
					tok = True
					Exit Do
				End If 
				If Tcod3(I).Text <> "0" And Val(Tst3(I).Text) <> 0 And Val(Tlen3(I).Text) <> 0 Then
					tok = True
					Exit Do
				End If 
				If Tcod4(I).Text <> "0" And Val(Tst4(I).Text) <> 0 And Val(Tlen4(I).Text) <> 0 Then
					tok = True
					Exit Do
				End If 
				If Tcod5(I).Text <> "0" And Val(Tst5(I).Text) <> 0 And Val(Tlen5(I).Text) <> 0 Then
					tok = True
					Exit Do
				End If 
				I = I + 1
			Loop While I <= 14
			
			' A blank Tcode or Tfile, or no usable row, shows message 11 and returns before any
			' transaction is opened.
			If Trim(Tcode.Text) = "" Or Trim(Tfile.Text) = "" Or Not tok Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If 
		End If 
		' The handler is set before BeginTrans, so any failure from here on, including one while
		' packing, reaches ErrLabel and rolls back.
		On Error GoTo ErrLabel
		MisCon.BeginTrans()
		If Ergasia <> 3 Then
			Na(0) = ""
			Na(1) = ""
			Na(2) = ""
			Na(3) = ""
			Na(4) = ""
			Na(5) = ""
			Na(6) = ""
			Na(7) = ""
			Na(8) = ""
			Na(9) = ""
			Na(10) = ""
			Na(11) = ""
			Na(12) = ""
			Na(13) = ""
			Na(14) = ""
			
			' Each pass packs rows I, I+5 and I+10 of every group, so five passes fill each Na
			' with five rows in order. Each row becomes 48 characters: the code zero-padded to 2,
			' the start to 4, the length to 2, then the text space-padded to 40. For example, code
			' 7, start 15, length 3 and text ABC give "07001503ABC" plus 37 spaces. A value wider
			' than its slot gives New String a negative count, which raises an error and goes to
			' ErrLabel.
			I = 0
			Do 
				Na(0) = Na(0) & New String("0", 2 - Len(Tcod1(I).Text)) & Tcod1(I).Text & New String("0", 4 - Len(Tst1(I).Text)) & Tst1(I).Text & New String("0", 2 - Len(Tlen1(I).Text)) & Tlen1(I).Text & Tkeim1(I).Text & New String(" ", 40 - Len(Tkeim1(I).Text))
				Na(1) = Na(1) & New String("0", 2 - Len(Tcod1(I + 5).Text)) & Tcod1(I + 5).Text & New String("0", 4 - Len(Tst1(I + 5).Text)) & Tst1(I + 5).Text & New String("0", 2 - Len(Tlen1(I + 5).Text)) & Tlen1(I + 5).Text & Tkeim1(I + 5).Text & New String(" ", 40 - Len(Tkeim1(I + 5).Text))
				Na(10) = Na(10) & New String("0", 2 - Len(Tcod1(I + 10).Text)) & Tcod1(I + 10).Text & New String("0", 4 - Len(Tst1(I + 10).Text)) & Tst1(I + 10).Text & New String("0", 2 - Len(Tlen1(I + 10).Text)) & Tlen1(I + 10).Text & Tkeim1(I + 10).Text & New String(" ", 40 - Len(Tkeim1(I + 10).Text))
				
				Na(2) = Na(2) & New String("0", 2 - Len(Tcod2(I).Text)) & Tcod2(I).Text & New String("0", 4 - Len(Tst2(I).Text)) & Tst2(I).Text & New String("0", 2 - Len(Tlen2(I).Text)) & Tlen2(I).Text & Tkeim2(I).Text & New String(" ", 40 - Len(Tkeim2(I).Text))
				Na(3) = Na(3) & New String("0", 2 - Len(Tcod2(I + 5).Text)) & Tcod2(I + 5).Text & New String("0", 4 - Len(Tst2(I + 5).Text)) & Tst2(I + 5).Text & New String("0", 2 - Len(Tlen2(I + 5).Text)) & Tlen2(I + 5).Text & Tkeim2(I + 5).Text & New String(" ", 40 - Len(Tkeim2(I + 5).Text))
				Na(11) = Na(11) & New String("0", 2 - Len(Tcod2(I + 10).Text)) & Tcod2(I + 10).Text & New String("0", 4 - Len(Tst2(I + 10).Text)) & Tst2(I + 10).Text & New String("0", 2 - Len(Tlen2(I + 10).Text)) & Tlen2(I + 10).Text & Tkeim2(I + 10).Text & New String(" ", 40 - Len(Tkeim2(I + 10).Text))
				
				Na(4) = Na(4) & New String("0", 2 - Len(Tcod3(I).Text)) & Tcod3(I).Text & New String("0", 4 - Len(Tst3(I).Text)) & Tst3(I).Text & New String("0", 2 - Len(Tlen3(I).Text)) & Tlen3(I).Text & Tkeim3(I).Text & New String(" ", 40 - Len(Tkeim3(I).Text))
				Na(5) = Na(5) & New String("0", 2 - Len(Tcod3(I + 5).Text)) & Tcod3(I + 5).Text & New String("0", 4 - Len(Tst3(I + 5).Text)) & Tst3(I + 5).Text & New String("0", 2 - Len(Tlen3(I + 5).Text)) & Tlen3(I + 5).Text & Tkeim3(I + 5).Text & New String(" ", 40 - Len(Tkeim3(I + 5).Text))
				Na(12) = Na(12) & New String("0", 2 - Len(Tcod3(I + 10).Text)) & Tcod3(I + 10).Text & New String("0", 4 - Len(Tst3(I + 10).Text)) & Tst3(I + 10).Text & New String("0", 2 - Len(Tlen3(I + 10).Text)) & Tlen3(I + 10).Text & Tkeim3(I + 10).Text & New String(" ", 40 - Len(Tkeim3(I + 10).Text))
				
				Na(6) = Na(6) & New String("0", 2 - Len(Tcod4(I).Text)) & Tcod4(I).Text & New String("0", 4 - Len(Tst4(I).Text)) & Tst4(I).Text & New String("0", 2 - Len(Tlen4(I).Text)) & Tlen4(I).Text & Tkeim4(I).Text & New String(" ", 40 - Len(Tkeim4(I).Text))
				Na(7) = Na(7) & New String("0", 2 - Len(Tcod4(I + 5).Text)) & Tcod4(I + 5).Text & New String("0", 4 - Len(Tst4(I + 5).Text)) & Tst4(I + 5).Text & New String("0", 2 - Len(Tlen4(I + 5).Text)) & Tlen4(I + 5).Text & Tkeim4(I + 5).Text & New String(" ", 40 - Len(Tkeim4(I + 5).Text))
				Na(13) = Na(13) & New String("0", 2 - Len(Tcod4(I + 10).Text)) & Tcod4(I + 10).Text & New String("0", 4 - Len(Tst4(I + 10).Text)) & Tst4(I + 10).Text & New String("0", 2 - Len(Tlen4(I + 10).Text)) & Tlen4(I + 10).Text & Tkeim4(I + 10).Text & New String(" ", 40 - Len(Tkeim4(I + 10).Text))
				
				Na(8) = Na(8) & New String("0", 2 - Len(Tcod5(I).Text)) & Tcod5(I).Text & New String("0", 4 - Len(Tst5(I).Text)) & Tst5(I).Text & New String("0", 2 - Len(Tlen5(I).Text)) & Tlen5(I).Text & Tkeim5(I).Text & New String(" ", 40 - Len(Tkeim5(I).Text))
				Na(9) = Na(9) & New String("0", 2 - Len(Tcod5(I + 5).Text)) & Tcod5(I + 5).Text & New String("0", 4 - Len(Tst5(I + 5).Text)) & Tst5(I + 5).Text & New String("0", 2 - Len(Tlen5(I + 5).Text)) & Tlen5(I + 5).Text & Tkeim5(I + 5).Text & New String(" ", 40 - Len(Tkeim5(I + 5).Text))
				Na(14) = Na(14) & New String("0", 2 - Len(Tcod5(I + 10).Text)) & Tcod5(I + 10).Text & New String("0", 4 - Len(Tst5(I + 10).Text)) & Tst5(I + 10).Text & New String("0", 2 - Len(Tlen5(I + 10).Text)) & Tlen5(I + 10).Text & Tkeim5(I + 10).Text & New String(" ", 40 - Len(Tkeim5(I + 10).Text))
				
				I = I + 1
			Loop While I <= 4
		End If 
		' Every text value has its single quotes doubled before it goes into the SQL literal.
		' Tleit(3) to Tleit(0) are stored by SelectedIndex into Tdec, Ttab, Twin and Tadd. Na(0)
		' to Na(9) go to Trap and Na(10) to Na(14) go to Trap1, both keyed by Tcode.
		Select Case Ergasia
			Case 1
				MisCon.Execute("Insert Into Trap (Tcode,Tfile,TaaNo,Tline11,Tline12,Tline21,Tline22,Tline31,Tline32,Tline41,Tline42,Tline51,Tline52,Tdec,Ttab,Twin,Tadd,TkryptExe) Values ('" & Replace(Tcode.Text, "'", "''") & "','" & Replace(Tfile.Text, "'", "''") & "'," & Val(TaaNo.Text) & ",'" & Replace(Na(0), "'", "''") & "','" & Replace(Na(1), "'", "''") & "','" & Replace(Na(2), "'", "''") & "','" & Replace(Na(3), "'", "''") & "','" & Replace(Na(4), "'", "''") & "','" & Replace(Na(5), "'", "''") & "','" & Replace(Na(6), "'", "''") & "','" & Replace(Na(7), "'", "''") & "','" & Replace(Na(8), "'", "''") & "','" & Replace(Na(9), "'", "''") & "'," & Tleit(3).SelectedIndex & "," & Tleit(2).SelectedIndex & "," & Tleit(1).SelectedIndex & "," & Tleit(0).SelectedIndex & ",'" & Replace(Tkryp.Text, "'", "''") & "')", , ADODB.CommandTypeEnum.adCmdText)
				MisCon.Execute("Insert Into Trap1 (Tcode,Tline13,Tline23,Tline33,Tline43,Tline53) Values ('" & Replace(Tcode.Text, "'", "''") & "','" & Replace(Na(10), "'", "''") & "','" & Replace(Na(11), "'", "''") & "','" & Replace(Na(12), "'", "''") & "','" & Replace(Na(13), "'", "''") & "','" & Replace(Na(14), "'", "''") & "')", , ADODB.CommandTypeEnum.adCmdText)
			Case 2
				MisCon.Execute("Update Trap Set Tfile='" & Replace(Tfile.Text, "'", "''") & "',Tline11='" & Replace(Na(0), "'", "''") & "',Tline12='" & Replace(Na(1), "'", "''") & "',Tline21='" & Replace(Na(2), "'", "''") & "',Tline22='" & Replace(Na(3), "'", "''") & "',Tline31='" & Replace(Na(4), "'", "''") & "',Tline32='" & Replace(Na(5), "'", "''") & "',Tline41='" & Replace(Na(6), "'", "''") & "',Tline42='" & Replace(Na(7), "'", "''") & "',Tline51='" & Replace(Na(8), "'", "''") & "',Tline52='" & Replace(Na(9), "'", "''") & "',Tdec=" & Tleit(3).SelectedIndex & ",Ttab=" & Tleit(2).SelectedIndex & ",Twin=" & Tleit(1).SelectedIndex & ",Tadd=" & Tleit(0).SelectedIndex & ",TaaNo=" & Val(TaaNo.Text) & ",TkryptExe='" & Replace(Tkryp.Text, "'", "''") & "' Where Tcode='" & Replace(Tcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
				MisCon.Execute("Update Trap1 Set Tline13='" & Replace(Na(10), "'", "''") & "',Tline23='" & Replace(Na(11), "'", "''") & "',Tline33='" & Replace(Na(12), "'", "''") & "',Tline43='" & Replace(Na(13), "'", "''") & "',Tline53='" & Replace(Na(14), "'", "''") & "' Where Tcode='" & Replace(Tcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From Trap Where Tcode='" & Replace(Tcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
				MisCon.Execute("Delete From Trap1 Where Tcode='" & Replace(Tcode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select 
		' Both tables change in one commit. InitData then clears the form, resets Ergasia to 0 and
		' disables SaveBut until a code is loaded again.
		MisCon.CommitTrans()
		InitData()
		On Error GoTo 0
		Exit Sub
		
ErrLabel: 
		' This one error number is reported with message 7. Any other error shows its number and
		' description.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If 
		' The pending changes to both tables are rolled back and the form keeps its data.
		MisCon.RollbackTrans()
		Exit Sub
	End Sub
	
	
	''' <summary>
	''' Moves the tab control to the page holding the focused control, judged by TabIndex: 1-8 is
	''' page 0, then bands of 60 from 9 to 308 are pages 1 to 5. For example, TabIndex 100 lies in
	''' 69-128, so page 2 is shown. An index outside 1-308 leaves the page unchanged.
	''' </summary>
	Private Sub FindTab()
		Dim ActiveTab As Integer
		
		ActiveTab = Me.ActiveControl.TabIndex
		If ActiveTab >= 1 And ActiveTab <= 8 Then
			TrapTab.SelectedIndex = 0
		ElseIf ActiveTab >= 9 And ActiveTab <= 68 Then 
			TrapTab.SelectedIndex = 1
		ElseIf ActiveTab >= 69 And ActiveTab <= 128 Then 
			TrapTab.SelectedIndex = 2
		ElseIf ActiveTab >= 129 And ActiveTab <= 188 Then 
			TrapTab.SelectedIndex = 3
		ElseIf ActiveTab >= 189 And ActiveTab <= 248 Then 
			TrapTab.SelectedIndex = 4
		ElseIf ActiveTab >= 249 And ActiveTab <= 308 Then 
			TrapTab.SelectedIndex = 5
		End If 
	End Sub
	
	
	''' <summary>
	''' Looks up Tcode in Codes, where Ccode is the code prefixed with "09". A hit fills Tper from
	''' the slice of Cline given by Codes(9).FldStart(0) and FldLen(0). A miss clears Tcode, so the
	''' lookup below is skipped and focus returns to Tcode.
	''' </summary>
	Private Sub LoadTrapCod()
		
		AdoRslt.Open("Select Cline From Codes Where Ccode='09" & Replace(Tcode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If AdoRslt.RecordCount > 0 Then
			Tper.Text = Mid(AdoRslt.Fields(0).Value, Codes(9).FldStart(0), Codes(9).FldLen(0))
		Else 
			Tcode.Text = ""
			Tper.Text = ""
		End If 
		AdoRslt.Close()
		
		' A code counts as existing only when the inner join finds rows in both Trap and Trap1.
		' Otherwise the form stays empty for a new record, with Tleit defaults of 0, 1, 0, 0.
		If Trim(Tcode.Text <> "") Then
			AdoRslt.Open("Select Trap.*,Trap1.Tline13,Trap1.Tline23,Trap1.Tline33,Trap1.Tline43,Trap1.Tline53 From Trap Inner Join Trap1 On Trap.Tcode=Trap1.Tcode Where Trap.Tcode='" & Replace(Tcode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				Ergasia = 2
				' LoadTrap runs while AdoRslt is still open on the joined row, before the Close
				' below.
				LoadTrap()
			Else 
				Ergasia = 1
				Tleit(0).SelectedIndex = 0
				Tleit(1).SelectedIndex = 1
				Tleit(2).SelectedIndex = 0
				Tleit(3).SelectedIndex = 0
			End If 
			AdoRslt.Close()
		Else 
			Tcode.Focus()
		End If 
		' Tcode is locked once a code is loaded, and the action buttons follow it. DelBut is
		' enabled only for an existing record.
		Tcode.Enabled = Trim(Tcode.Text) = ""
		SaveBut.Enabled = Trim(Tcode.Text) <> ""
		PrtBut.Enabled = Trim(Tcode.Text) <> ""
		FlBut.Enabled = Trim(Tcode.Text) <> ""
		DelBut.Enabled = Ergasia = 2
	End Sub
	
	Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
		
		' A blank code does nothing, so tabbing through an empty Tcode leaves Ergasia as it was.
		If Trim(Tcode.Text) <> "" Then LoadTrapCod()
	End Sub
	
	''' <summary>
	''' KeysEnable is cleared while a Tleit list is dropped down and set again when focus leaves it.
	''' </summary>
	Private Sub Tleit_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tleit.DropDown
		
		KeysEnable = False
	End Sub
	
	Private Sub Tleit_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tleit.Leave
		
		KeysEnable = True
	End Sub
	
	''' <summary>
	''' Returns the Pos-th field of Vars, where each field is the text before a "|". For example,
	''' with Vars "A|BB|C|" and Pos 2, the first "|" at position 2 makes the count 1 and moves start
	''' to 3. The next "|" at position 5 makes the count 2, so Mid(Vars, 3, 2) returns "BB". Pos 0,
	''' a Pos beyond the count, or a last field with no closing "|" yields "".
	''' </summary>
	Private Function GetVarLekt(ByVal Pos As Short) As String
		
		Dim start As Short
		Dim x As Short
		Dim xx As Short
		
		start = 1
		x = 0
		Do 
			x = InStr(start, Vars, "|")
			If x Then xx = xx + 1
			If xx = Pos Then Exit Do
			start = x + 1
		Loop While x
		If x Then
			GetVarLekt = Mid(Vars, start, x - start)
		Else 
			GetVarLekt = ""
		End If 
	End Function
	
	''' <summary>
	''' Resets the header fields and all 15 rows of the five groups to the state the save check
	''' treats as unused, with code, start and length set to "0". It returns to the first tab,
	''' disables the action buttons and sets Ergasia to 0 until LoadTrapCod loads a code.
	''' </summary>
	Private Sub InitData()
		
		Tcode.Text = ""
		Tper.Text = ""
		Tfile.Text = ""
		TaaNo.Text = "0"
		Tkryp.Text = ""
		I = 0
		Do 
			Tcod1(I).Text = "0"
			Tper1(I).Text = ""
			Tkeim1(I).Text = ""
			Tst1(I).Text = "0"
			Tlen1(I).Text = "0"
			Tcod2(I).Text = "0"
			Tper2(I).Text = ""
			Tkeim2(I).Text = ""
			Tst2(I).Text = "0"
			Tlen2(I).Text = "0"
			Tcod3(I).Text = "0"
			Tper3(I).Text = ""
			Tkeim3(I).Text = ""
			Tst3(I).Text = "0"
			Tlen3(I).Text = "0"
			Tcod4(I).Text = "0"
			Tper4(I).Text = ""
			Tkeim4(I).Text = ""
			Tst4(I).Text = "0"
			Tlen4(I).Text = "0"
			Tcod5(I).Text = "0"
			Tper5(I).Text = ""
			Tkeim5(I).Text = ""
			Tst5(I).Text = "0"
			Tlen5(I).Text = "0"
			I = I + 1
		Loop While I <= 14
		TrapTab.SelectedIndex = 0
		Tcode.Enabled = True
		Tcode.Focus()
		SaveBut.Enabled = False
		PrtBut.Enabled = False
		FlBut.Enabled = False
		DelBut.Enabled = False
		Ergasia = 0
	End Sub

	
End Class
