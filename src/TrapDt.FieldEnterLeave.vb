' Edits a header (Tfile, TaaNo and four Tleit choices) and five groups of up to 15 rows, where
' each row is spread across the parallel control arrays Tcod, Tper, Tst, Tlen and Tkeim, with the
' group number as the array suffix. The Enter handlers select a field's whole text. The Leave
' handlers pass numeric fields through FixNumTxt and then zero or clear the other fields of a row
' according to that row's code. FlBut_Click copies the whole form to or from a fixed-column text
' file, and its read and write layouts match column for column. DelBut_Click reuses the save
' handler after changing Ergasia, and PrtBut_Click prints the client area with the command buttons
' hidden.
Partial Public Class TrapDt
	Inherits System.Windows.Forms.Form
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
		' Deleting is only offered while Ergasia is 2; in any other state the click does nothing.
		If Ergasia <> 2 Then Exit Sub
		' DefaultButton2 makes No the preselected answer, so pressing Enter on the warning keeps
		' the record.
		If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCr & vbCr & "Να διαγραφή η εγγραφή.", CType(MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.YesNo, MsgBoxStyle), "Δομή Αρχείου Τραπεζών") = MsgBoxResult.No Then Exit Sub
		' Ergasia is switched to 3 before the save handler is called, so that handler runs with
		' value 3 instead of 2; the order of these two lines matters.
		Ergasia = 3
		SaveBut_Click(SaveBut, New System.EventArgs())
	End Sub
	
	Private Sub FlBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles FlBut.Click
		Dim TmpLine As String
		
		' The menu lists three entries separated by "|". After the dialog closes, PopSelected 1
		' takes the import branch, 3 or 0 leaves, and any other value takes the export branch.
		PopStr = "Εισαγωγή|Εξαγωγή|Εξοδος|"
		LbPopUp.ShowDialog()
		If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
		
		If PopSelected = 1 Then 
			' Any run-time error in the import branch jumps to L0, which only resets error
			' handling, so the form keeps whatever fields were filled before the failure.
			On Error GoTo L0
			If GlbPath <> "" Then
				ComDlgOpen.InitialDirectory = GlbPath
			Else 
				ComDlgOpen.InitialDirectory = My.Application.Info.DirectoryPath
			End If 
			ComDlgOpen.Filter = "Text(*.Txt,*.Asc)|*.Txt;*.Asc"
			ComDlgOpen.FilterIndex = 0
			ComDlgOpen.Title = "Επιλογή Αρχείου Εισαγωγής"
			If ComDlgOpen.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then Exit Sub ' Close Dialog by clicking Cancel.
			
			FlExtName = ComDlgOpen.FileName
			' Dir returns an empty string when the chosen path does not exist, so a missing file
			' is reported through ErrMess instead of failing in FileOpen.
			If Dir(FlExtName) = "" Then
				ErrMess(10, "", "", 0)
				Exit Sub
			End If 
			FileOpen(1, FlExtName, OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
			
			' The header line uses fixed columns: name in 1-20, TaaNo in 22-26, and the four Tleit
			' indexes as single digits in columns 28 to 31. For example, "ABC" padded to 21, "12"
			' padded to 6, then "0102" puts the digits exactly at 28-31.
			Input(1, TmpLine)
			Tfile.Text = Trim(Mid(TmpLine, 1, 20))
			TaaNo.Text = Trim(Mid(TmpLine, 22, 5))
			Tleit(0).SelectedIndex = CInt(Val(Mid(TmpLine, 28, 1)))
			Tleit(1).SelectedIndex = CInt(Val(Mid(TmpLine, 29, 1)))
			Tleit(2).SelectedIndex = CInt(Val(Mid(TmpLine, 30, 1)))
			Tleit(3).SelectedIndex = CInt(Val(Mid(TmpLine, 31, 1)))
			
			' Each group loop starts with a line already read. It consumes lines while their first
			' character equals the group digit, and leaves the first non-matching line in TmpLine
			' for the next loop to test, so groups must appear in order 1 to 5.
			Input(1, TmpLine)
			I = 0
			Do Until (Mid(TmpLine, 1, 1) <> "1") Or (EOF(1) = True)
				' Row columns are the code in 2-3, Tst in 5-8, Tlen in 10-11 and the text in
				' 13-52. The Tper caption is rebuilt from the code instead of being read from the
				' file.
				Tcod1(I).Text = Trim(Mid(TmpLine, 2, 2))
				Tper1(I).Text = GetVarLekt(CShort(Val(Tcod1(I).Text)))
				Tst1(I).Text = Trim(Mid(TmpLine, 5, 4))
				Tlen1(I).Text = Trim(Mid(TmpLine, 10, 2))
				Tkeim1(I).Text = Trim(Mid(TmpLine, 13, 40))
				Input(1, TmpLine)
				I = I + 1
				If I > 14 Then Exit Do
			Loop 
			
			I = 0
			Do Until (Mid(TmpLine, 1, 1) <> "2") Or (EOF(1) = True)
				Tcod2(I).Text = Trim(Mid(TmpLine, 2, 2))
				Tper2(I).Text = GetVarLekt(CShort(Val(Tcod2(I).Text)))
				Tst2(I).Text = Trim(Mid(TmpLine, 5, 4))
				Tlen2(I).Text = Trim(Mid(TmpLine, 10, 2))
				Tkeim2(I).Text = Trim(Mid(TmpLine, 13, 40))
				Input(1, TmpLine)
				I = I + 1
				If I > 14 Then Exit Do
			Loop 
			
			I = 0
			Do Until (Mid(TmpLine, 1, 1) <> "3") Or (EOF(1) = True)
				Tcod3(I).Text = Trim(Mid(TmpLine, 2, 2))
				Tper3(I).Text = GetVarLekt(CShort(Val(Tcod3(I).Text)))
				Tst3(I).Text = Trim(Mid(TmpLine, 5, 4))
				Tlen3(I).Text = Trim(Mid(TmpLine, 10, 2))
				Tkeim3(I).Text = Trim(Mid(TmpLine, 13, 40))
				Input(1, TmpLine)
				I = I + 1
				If I > 14 Then Exit Do
			Loop 
			
			I = 0
			Do Until (Mid(TmpLine, 1, 1) <> "4") Or (EOF(1) = True)
				Tcod4(I).Text = Trim(Mid(TmpLine, 2, 2))
				Tper4(I).Text = GetVarLekt(CShort(Val(Tcod4(I).Text)))
				Tst4(I).Text = Trim(Mid(TmpLine, 5, 4))
				Tlen4(I).Text = Trim(Mid(TmpLine, 10, 2))
				Tkeim4(I).Text = Trim(Mid(TmpLine, 13, 40))
				Input(1, TmpLine)
				I = I + 1
				If I > 14 Then Exit Do
			Loop 
			
			I = 0
			Do Until (Mid(TmpLine, 1, 1) <> "5") Or (EOF(1) = True)
				Tcod5(I).Text = Trim(Mid(TmpLine, 2, 2))
				Tper5(I).Text = GetVarLekt(CShort(Val(Tcod5(I).Text)))
				Tst5(I).Text = Trim(Mid(TmpLine, 5, 4))
				Tlen5(I).Text = Trim(Mid(TmpLine, 10, 2))
				Tkeim5(I).Text = Trim(Mid(TmpLine, 13, 40))
				Input(1, TmpLine)
				I = I + 1
				If I > 14 Then Exit Do
			Loop 
			
			' Rows beyond those found in the file are not touched, so they keep the values they
			' had before the import.
			FileClose(1)
			On Error GoTo 0
			
		Else 
			' The export path opens FlExtName after this call, so the file written is whatever
			' name FlExtName holds once GetFile returns True.
			If Not Lbmodule.GetFile("", "") Then Exit Sub ' An acceptable file is not selected or Cancelled.
			If Dir(FlExtName) <> "" Then
				If MsgBox("Το αρχείο υπάρχει ήδη.", CType(MsgBoxStyle.Information + MsgBoxStyle.YesNo, MsgBoxStyle), "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
			End If 
			' OpenMode.Output truncates an existing file, which is why overwriting needs the Yes
			' answer above.
			FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
			
			' Each field is padded with spaces to its column width so the reader's Mid offsets
			' line up. If Tfile is longer than 21 or TaaNo longer than 6 characters, the New
			' String count goes negative and raises an exception; this branch has no On Error
			' handler to catch it.
			TmpLine = Tfile.Text & New String(" "c, 21 - Len(Tfile.Text)) & TaaNo.Text & New String(" "c, 6 - Len(TaaNo.Text)) & CStr(Tleit(0).SelectedIndex) & CStr(Tleit(1).SelectedIndex) & CStr(Tleit(2).SelectedIndex) & CStr(Tleit(3).SelectedIndex)
			PrintLine(1, TmpLine)
			
			' Rows whose trimmed code is "0" are skipped, so only filled rows are written, each
			' prefixed with its group digit.
			For I = 0 To 14
				If Trim(Tcod1(I).Text) <> "0" Then
					' Example: code "7", Tst "120", Tlen "15" and text "X" give "1" + "7  " + "120
					' " + "15 " + "X" padded to 40, which places the fields at columns 2, 5, 10
					' and 13 as the import expects.
					TmpLine = "1" & Tcod1(I).Text & New String(" "c, 3 - Len(Tcod1(I).Text)) & Tst1(I).Text & New String(" "c, 5 - Len(Tst1(I).Text)) & Tlen1(I).Text & New String(" "c, 3 - Len(Tlen1(I).Text)) & Tkeim1(I).Text & New String(" "c, 40 - Len(Tkeim1(I).Text))
					PrintLine(1, TmpLine)
				End If 
			Next I
			
			For I = 0 To 14
				If Trim(Tcod2(I).Text) <> "0" Then
					TmpLine = "2" & Tcod2(I).Text & New String(" "c, 3 - Len(Tcod2(I).Text)) & Tst2(I).Text & New String(" "c, 5 - Len(Tst2(I).Text)) & Tlen2(I).Text & New String(" "c, 3 - Len(Tlen2(I).Text)) & Tkeim2(I).Text & New String(" "c, 40 - Len(Tkeim2(I).Text))
					PrintLine(1, TmpLine)
				End If 
			Next I
			
			For I = 0 To 14
				If Trim(Tcod3(I).Text) <> "0" Then
					TmpLine = "3" & Tcod3(I).Text & New String(" "c, 3 - Len(Tcod3(I).Text)) & Tst3(I).Text & New String(" "c, 5 - Len(Tst3(I).Text)) & Tlen3(I).Text & New String(" "c, 3 - Len(Tlen3(I).Text)) & Tkeim3(I).Text & New String(" "c, 40 - Len(Tkeim3(I).Text))
					PrintLine(1, TmpLine)
				End If 
			Next I
			
			For I = 0 To 14
				If Trim(Tcod4(I).Text) <> "0" Then
					TmpLine = "4" & Tcod4(I).Text & New String(" "c, 3 - Len(Tcod4(I).Text)) & Tst4(I).Text & New String(" "c, 5 - Len(Tst4(I).Text)) & Tlen4(I).Text & New String(" "c, 3 - Len(Tlen4(I).Text)) & Tkeim4(I).Text & New String(" "c, 40 - Len(Tkeim4(I).Text))
					PrintLine(1, TmpLine)
				End If 
			Next I
			
			For I = 0 To 14
				If Trim(Tcod5(I).Text) <> "0" Then
					TmpLine = "5" & Tcod5(I).Text & New String(" "c, 3 - Len(Tcod5(I).Text)) & Tst5(I).Text & New String(" "c, 5 - Len(Tst5(I).Text)) & Tlen5(I).Text & New String(" "c, 3 - Len(Tlen5(I).Text)) & Tkeim5(I).Text & New String(" "c, 40 - Len(Tkeim5(I).Text))
					PrintLine(1, TmpLine)
				End If 
			Next I
			
			' A final line of spaces follows the last data row. Because the import loops stop once
			' EOF is true, this trailer keeps EOF false while the last real row is processed.
			PrintLine(1, New String(" "c, 10))
			FileClose(1)
		End If 
		' Exit Sub keeps normal completion from falling into the L0 error label below.
		Exit Sub
L0: 
		On Error GoTo 0
	End Sub
	Private Sub Form_Initialize_Renamed()
		' All form setup is delegated to InitData.
		Call InitData()
	End Sub
	
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		On Error GoTo L0
		' Landscape is set on the dialog's printer settings before it is shown, so it is the
		' default the user sees. The same settings object is then handed to PrintForm1.
		ComDlgPrint.PrinterSettings.DefaultPageSettings.Landscape = True
		' Cancelling the print dialog is reported to the user as a print error and nothing is
		' printed.
		If ComDlgPrint.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
			MsgBox("Λάθος εκτύπωσης: Η ενέργεια ακυρώθηκε.", MsgBoxStyle.OkOnly, "Πρόβλημα Εκτύπωσης")
			Exit Sub
		End If 
		PrintForm1.PrinterSettings = ComDlgPrint.PrinterSettings
		' The command buttons are hidden so that the captured client area prints only the data
		' fields. They must be made visible again on both the success path and the error path.
		PrtBut.Visible = False
		ExitBut.Visible = False
		SaveBut.Visible = False
		DelBut.Visible = False
		FlBut.Visible = False
		PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.CompatibleModeClientAreaOnly)
		PrtBut.Visible = True
		ExitBut.Visible = True
		SaveBut.Visible = True
		DelBut.Visible = True
		FlBut.Visible = True
		' GoTo L1 jumps over the error block so that a successful print does not show a message.
		GoTo L1
L0: 
		' On failure the buttons are restored first, then Err.Description is shown, so the form
		' stays usable after a print error.
		PrtBut.Visible = True
		ExitBut.Visible = True
		SaveBut.Visible = True
		DelBut.Visible = True
		FlBut.Visible = True
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
L1: 
		On Error GoTo 0
	End Sub
	
	' ******************************** ΤΡΑΠΕΖΕΣ ****************************************
	
	
	Private Sub TaaNo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaaNo.Enter
		' Selecting from 0 for MaxLength characters highlights the whole entry, so typing replaces
		' the old value. The same pattern is used by every Enter handler below.
		TaaNo.SelectionStart = 0
		TaaNo.SelectionLength = TaaNo.MaxLength
	End Sub
	
	Private Sub TaaNo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaaNo.Leave
		FixNumTxt(TaaNo, 0, False)
	End Sub
	
	Private Sub Tcod1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod1.Enter
		' GetIndex maps the control that raised the event to its position in the array, which is
		' also its row number in the group. All the array handlers below use this index to reach
		' the sibling fields of the same row.
		Dim Index As Short = Tcod1.GetIndex(eventSender)
		Tcod1(Index).SelectionStart = 0
		Tcod1(Index).SelectionLength = Tcod1(Index).MaxLength
	End Sub
	
	Private Sub Tcod1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod1.Leave
		Dim Index As Short = Tcod1.GetIndex(eventSender)
		FixNumTxt(Tcod1(Index), 0, False)
		' Codes above 26 are reset to "0", which marks the row as empty; for example, 30 becomes
		' "0". Tper is then refreshed from GetVarLekt for the final code.
		If Val(Tcod1(Index).Text) > 26 Then Tcod1(Index).Text = "0"
		Tper1(Index).Text = GetVarLekt(CShort(Val(Tcod1(Index).Text)))
	End Sub
	
	Private Sub Tst1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst1.Enter
		Dim Index As Short = Tst1.GetIndex(eventSender)
		Tst1(Index).SelectionStart = 0
		Tst1(Index).SelectionLength = Tst1(Index).MaxLength
	End Sub
	
	Private Sub Tst1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst1.Leave
		Dim Index As Short = Tst1.GetIndex(eventSender)
		FixNumTxt(Tst1(Index), 0, False)
		' In group 1, a row whose code is "0" has its Tst forced to "0" after normalisation.
		If Tcod1(Index).Text = "0" Then Tst1(Index).Text = "0"
	End Sub
	
	Private Sub Tlen1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen1.Enter
		Dim Index As Short = Tlen1.GetIndex(eventSender)
		Tlen1(Index).SelectionStart = 0
		Tlen1(Index).SelectionLength = Tlen1(Index).MaxLength
	End Sub
	
	Private Sub Tlen1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen1.Leave
		Dim Index As Short = Tlen1.GetIndex(eventSender)
		FixNumTxt(Tlen1(Index), 0, False)
		' In group 1, a row whose code is "0" also has its Tlen forced to "0".
		If Tcod1(Index).Text = "0" Then Tlen1(Index).Text = "0"
	End Sub
	
	Private Sub Tkeim1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tkeim1.Leave
		Dim Index As Short = Tkeim1.GetIndex(eventSender)
		' The text field is kept only when the row's code value is 1; for any other code, for
		' example 5 or 0, the text is cleared on leaving the field.
		If Val(Tcod1(Index).Text) <> 1 Then Tkeim1(Index).Text = ""
	End Sub
	
	Private Sub Tcod2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod2.Enter
		Dim Index As Short = Tcod2.GetIndex(eventSender)
		Tcod2(Index).SelectionStart = 0
		Tcod2(Index).SelectionLength = Tcod2(Index).MaxLength
	End Sub
	
	Private Sub Tcod2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod2.Leave
		Dim Index As Short = Tcod2.GetIndex(eventSender)
		FixNumTxt(Tcod2(Index), 0, False)
		' Codes above 26 are reset to "0", and the Tper caption is then refreshed from the final
		' value.
		If Val(Tcod2(Index).Text) > 26 Then Tcod2(Index).Text = "0"
		Tper2(Index).Text = GetVarLekt(CShort(Val(Tcod2(Index).Text)))
	End Sub
	
	Private Sub Tst2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst2.Enter
		Dim Index As Short = Tst2.GetIndex(eventSender)
		Tst2(Index).SelectionStart = 0
		Tst2(Index).SelectionLength = Tst2(Index).MaxLength
	End Sub
	
	Private Sub Tst2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst2.Leave
		Dim Index As Short = Tst2.GetIndex(eventSender)
		FixNumTxt(Tst2(Index), 0, False)
		' In groups 2 to 5, Tst and Tlen are forced to "0" only when the row's code text is empty,
		' unlike group 1, which tests for "0".
		If Tcod2(Index).Text = "" Then Tst2(Index).Text = "0"
	End Sub
	
	Private Sub Tlen2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen2.Enter
		Dim Index As Short = Tlen2.GetIndex(eventSender)
		Tlen2(Index).SelectionStart = 0
		Tlen2(Index).SelectionLength = Tlen2(Index).MaxLength
	End Sub
	
	Private Sub Tlen2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen2.Leave
		Dim Index As Short = Tlen2.GetIndex(eventSender)
		FixNumTxt(Tlen2(Index), 0, False)
		If Tcod2(Index).Text = "" Then Tlen2(Index).Text = "0"
	End Sub
	
	Private Sub Tkeim2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tkeim2.Leave
		Dim Index As Short = Tkeim2.GetIndex(eventSender)
		' The text survives only for code 1 and is emptied for every other code.
		If Val(Tcod2(Index).Text) <> 1 Then Tkeim2(Index).Text = ""
	End Sub
	
	Private Sub Tcod3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod3.Enter
		Dim Index As Short = Tcod3.GetIndex(eventSender)
		Tcod3(Index).SelectionStart = 0
		Tcod3(Index).SelectionLength = Tcod3(Index).MaxLength
	End Sub
	
	Private Sub Tcod3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod3.Leave
		Dim Index As Short = Tcod3.GetIndex(eventSender)
		FixNumTxt(Tcod3(Index), 0, False)
		' Codes above 26 are reset to "0" before Tper is refreshed.
		If Val(Tcod3(Index).Text) > 26 Then Tcod3(Index).Text = "0"
		Tper3(Index).Text = GetVarLekt(CShort(Val(Tcod3(Index).Text)))
	End Sub
	
	Private Sub Tst3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst3.Enter
		Dim Index As Short = Tst3.GetIndex(eventSender)
		Tst3(Index).SelectionStart = 0
		Tst3(Index).SelectionLength = Tst3(Index).MaxLength
	End Sub
	
	Private Sub Tst3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst3.Leave
		Dim Index As Short = Tst3.GetIndex(eventSender)
		FixNumTxt(Tst3(Index), 0, False)
		' Tst is set to "0" only when the code box is empty.
		If Tcod3(Index).Text = "" Then Tst3(Index).Text = "0"
	End Sub
	
	Private Sub Tlen3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen3.Enter
		Dim Index As Short = Tlen3.GetIndex(eventSender)
		Tlen3(Index).SelectionStart = 0
		Tlen3(Index).SelectionLength = Tlen3(Index).MaxLength
	End Sub
	
	Private Sub Tlen3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen3.Leave
		Dim Index As Short = Tlen3.GetIndex(eventSender)
		FixNumTxt(Tlen3(Index), 0, False)
		' Tlen is set to "0" only when the code box is empty.
		If Tcod3(Index).Text = "" Then Tlen3(Index).Text = "0"
	End Sub
	
	Private Sub Tkeim3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tkeim3.Leave
		Dim Index As Short = Tkeim3.GetIndex(eventSender)
		' The text is cleared unless the code value is 1.
		If Val(Tcod3(Index).Text) <> 1 Then Tkeim3(Index).Text = ""
	End Sub
	
	Private Sub Tcod4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod4.Enter
		Dim Index As Short = Tcod4.GetIndex(eventSender)
		Tcod4(Index).SelectionStart = 0
		Tcod4(Index).SelectionLength = Tcod4(Index).MaxLength
	End Sub
	
	Private Sub Tcod4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod4.Leave
		Dim Index As Short = Tcod4.GetIndex(eventSender)
		FixNumTxt(Tcod4(Index), 0, False)
		' Codes above 26 are reset to "0" before Tper is refreshed.
		If Val(Tcod4(Index).Text) > 26 Then Tcod4(Index).Text = "0"
		Tper4(Index).Text = GetVarLekt(CShort(Val(Tcod4(Index).Text)))
	End Sub
	
	Private Sub Tst4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst4.Enter
		Dim Index As Short = Tst4.GetIndex(eventSender)
		Tst4(Index).SelectionStart = 0
		Tst4(Index).SelectionLength = Tst4(Index).MaxLength
	End Sub
	
	Private Sub Tst4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst4.Leave
		Dim Index As Short = Tst4.GetIndex(eventSender)
		FixNumTxt(Tst4(Index), 0, False)
		' Tst is set to "0" only when the code box is empty.
		If Tcod4(Index).Text = "" Then Tst4(Index).Text = "0"
	End Sub
	
	Private Sub Tlen4_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen4.Enter
		Dim Index As Short = Tlen4.GetIndex(eventSender)
		Tlen4(Index).SelectionStart = 0
		Tlen4(Index).SelectionLength = Tlen4(Index).MaxLength
	End Sub
	
	Private Sub Tlen4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen4.Leave
		Dim Index As Short = Tlen4.GetIndex(eventSender)
		FixNumTxt(Tlen4(Index), 0, False)
		' Tlen is set to "0" only when the code box is empty.
		If Tcod4(Index).Text = "" Then Tlen4(Index).Text = "0"
	End Sub
	
	Private Sub Tkeim4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tkeim4.Leave
		Dim Index As Short = Tkeim4.GetIndex(eventSender)
		' The text is cleared unless the code value is 1.
		If Val(Tcod4(Index).Text) <> 1 Then Tkeim4(Index).Text = ""
	End Sub
	
	Private Sub Tcod5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod5.Enter
		Dim Index As Short = Tcod5.GetIndex(eventSender)
		Tcod5(Index).SelectionStart = 0
		Tcod5(Index).SelectionLength = Tcod5(Index).MaxLength
	End Sub
	
	Private Sub Tcod5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcod5.Leave
		Dim Index As Short = Tcod5.GetIndex(eventSender)
		FixNumTxt(Tcod5(Index), 0, False)
		' Codes above 26 are reset to "0" before Tper is refreshed.
		If Val(Tcod5(Index).Text) > 26 Then Tcod5(Index).Text = "0"
		Tper5(Index).Text = GetVarLekt(CShort(Val(Tcod5(Index).Text)))
	End Sub
	
	Private Sub Tst5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst5.Enter
		Dim Index As Short = Tst5.GetIndex(eventSender)
		Tst5(Index).SelectionStart = 0
		Tst5(Index).SelectionLength = Tst5(Index).MaxLength
	End Sub
	
	Private Sub Tst5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tst5.Leave
		Dim Index As Short = Tst5.GetIndex(eventSender)
		FixNumTxt(Tst5(Index), 0, False)
		' Tst is set to "0" only when the code box is empty.
		If Tcod5(Index).Text = "" Then Tst5(Index).Text = "0"
	End Sub
	
	Private Sub Tlen5_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen5.Enter
		Dim Index As Short = Tlen5.GetIndex(eventSender)
		Tlen5(Index).SelectionStart = 0
		Tlen5(Index).SelectionLength = Tlen5(Index).MaxLength
	End Sub
	
	Private Sub Tlen5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tlen5.Leave
		Dim Index As Short = Tlen5.GetIndex(eventSender)
		FixNumTxt(Tlen5(Index), 0, False)
		' Tlen is set to "0" only when the code box is empty.
		If Tcod5(Index).Text = "" Then Tlen5(Index).Text = "0"
	End Sub
	
	Private Sub Tkeim5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tkeim5.Leave
		Dim Index As Short = Tkeim5.GetIndex(eventSender)
		' The text is cleared unless the code value is 1.
		If Val(Tcod5(Index).Text) <> 1 Then Tkeim5(Index).Text = ""
	End Sub
End Class
