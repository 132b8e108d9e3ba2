' Edits one entry of the Codes table whose key is "04" plus a four-digit code, with its attributes
' packed into a single fixed-width Cline text. Load reads Ergasia(1) to choose between a blank
' form and one filled by LoadPin from the record named by Gcode(1), and checks whether Ergaz (and,
' when CodeSelected is 4, Kins) rows refer to it. SaveBut_Click calls SavePin to rebuild Cline,
' then inserts, updates or deletes the row. LoadPin and SavePin must agree on the field positions
' held in Codes(4).FldStart and FldLen.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class LbCodesDt04
	Inherits System.Windows.Forms.Form
	
	Dim AdoRslt As ADODB.Recordset = New ADODB.Recordset
	
	''' <summary>
	''' Last key code seen by KeyDown; handled navigation and save keys reset it to 0, which
	''' Activated uses to decide where focus goes.
	''' </summary>
	Dim Keypr As Short
	Dim FldCnt As Short
	Dim Pos As Byte
	Dim RecUsed As Boolean
	Dim Cline As String
	
	Private Sub Epik_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epik.CheckStateChanged
		
		If Epik.CheckState = System.Windows.Forms.CheckState.Checked Then
			Epik.Text = "Ναι"
		Else
			Epik.Text = "Οχι"
		End If
		
	End Sub
	
	Private Sub UseOld_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles UseOld.CheckStateChanged
		
		If UseOld.CheckState = System.Windows.Forms.CheckState.Checked Then
			UseOld.Text = "Ναι"
		Else
			UseOld.Text = "Οχι"
		End If
		
	End Sub
	
	Private Sub EpidDor_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpidDor.CheckStateChanged
		
		If EpidDor.CheckState = System.Windows.Forms.CheckState.Checked Then
			EpidDor.Text = "Ναι"
		Else
			EpidDor.Text = "Οχι"
		End If
		
	End Sub
	
	Private Sub LbCodesDt04_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		
		' Reactivating a minimised form skips refocusing.
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		
		If Keypr = 0 And Not Ccode.Enabled Then
			Cper.Focus()
		Else
			Ccode.Focus()
		End If
		
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim Ctrl As Control
		
		Ctrl = sender
		' Every tab-order control gets this handler in Load; clicks on buttons or on controls
		' whose name starts with "Find" do not reactivate the form.
		If Strings.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then
			Me.Activate()
		End If
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		
		Me.Activate()
		
	End Sub
	
	''' <summary>
	''' Doubles single quotes so the value can sit inside a quoted SQL literal; for example, O'Neil
	''' becomes O''Neil.
	''' </summary>
	Private Function SqlText(ByVal Value As String) As String
		
		Return Replace(Value, "'", "''")
		
	End Function
	
	Private Sub LbCodesDt04_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo LbCodesDt04_Load_Error
		
		Dim ControlList As New List(Of Control)
		' Walks the tab order from the form itself, so the list holds every control that
		' GetNextControl reaches, including nested ones.
		Dim NextCtrl As Control = Me.GetNextControl(Me, True)
		ControlList.Add(NextCtrl)
		While NextCtrl IsNot Nothing
			NextCtrl = Me.GetNextControl(NextCtrl, True)
			If NextCtrl IsNot Nothing Then
				ControlList.Add(NextCtrl)
			End If
		End While
		Dim Ctrl As Control
		For Each Ctrl In ControlList
			AddHandler Ctrl.Click, AddressOf ForAll_Click
		Next 
		
		Keypr = 0
		RecUsed = False
		Call CountCtrls(Me, FldCnt)
		
		Call FindNextWind(False, Pos)
		' A Pos of 255 from FindNextWind centres the form in the main client area; any other value
		' places it at the WinPos slot, converted from twips to pixels.
		If Pos = 255 Then
			Me.Left = (MainClWid - Me.Width) / 2
			Me.Top = (MainClHei - Me.Height) / 2
		Else 
			Me.Left = VB6.TwipsToPixelsX(WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(WinPos(1, Pos).Top)
		End If
		
		Call FixColors(Me)
		
		Select Case Ergasia(1)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		
		If Ergasia(1) <> 1 Then
			' Every mode except 1 starts from an existing record; if none matches, error 8 is
			' shown and Close is queued with BeginInvoke so it runs after Load has finished.
			AdoRslt.Open("Select * From Codes Where Ccode='" & SqlText(Gcode(1)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				If Ergasia(1) <> 4 Then
					' A copy (mode 4) keeps Ccode empty, so the user must type a new code for the
					' inserted row.
					Ccode.Text = Strings.Right(Trim(AdoRslt.Fields(0).Value), 4)
				End If
				LoadPin()
			Else
				ErrMess(8, "", "", 0)
				Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
			' The usage checks match on only the last four characters of Gcode(1), without the
			' "04" prefix.
			AdoRslt.Open("Select Count(*) From Ergaz Where Eepid='" & SqlText(Strings.Right(Gcode(1), 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			RecUsed = AdoRslt.Fields(0).Value > 0
			AdoRslt.Close()
			If Not RecUsed And CodeSelected = 4 Then
				AdoRslt.Open("Select Count(*) From Kins Where Kepid='" & SqlText(Strings.Right(Gcode(1), 4)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
			End If
		Else
			' A new entry starts with the first symbol and all numeric fields at zero.
			Symb.SelectedIndex = 0
			ErgPos(0).Text = "0"
			ErgPos(1).Text = "0"
			ErgPos(2).Text = "0"
			ErgPos(3).Text = "0"
			ErgPos(4).Text = "0"
			ErgPos(5).Text = "0"
			ErgPos(6).Text = "0"
			ErgPos(7).Text = "0"
			Plafon.Text = "0"
		End If
		
		' The code box is editable only when inserting or copying, because update and delete
		' locate the row by the existing code.
		Ccode.Enabled = (Ergasia(1) = 1) Or (Ergasia(1) = 4)
		' An entry that is in use can only be saved when MasterCode is set; a copy is a new entry.
		If RecUsed And Not MasterCode And Ergasia(1) <> 4 Then SaveBut.Enabled = False
		On Error GoTo 0
		Exit Sub

LbCodesDt04_Load_Error: 

		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' Resume Next continues with the statement after the failing one, so the remaining setup
		' still runs after the message.
		Resume Next
		
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub LbCodesDt04_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter, System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				' Enter and Down move forward through the FldCnt fields and Up moves back. Escape
				' leaves Keypr non-zero.
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Call ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				Call SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		Keypr = KeyCode
	End Sub
	
	Private Sub LbCodesDt04_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Zeroes the coordinates of the window slot this form used.
		If Pos <> 255 Then
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		AdoRslt = Nothing
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim NoUpd As Boolean
		
		' F10 calls this handler directly, so the disabled state has to be checked here as well as
		' on the button.
		If Not SaveBut.Enabled Then Exit Sub
		
		' Delete skips the check that the code and description are filled.
		If Ergasia(1) <> 3 Then
			If Trim(Ccode.Text) = "" Or Trim(Cper.Text) = "" Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		
		On Error GoTo UpdErr
		
		Call SavePin()
		
		Select Case Ergasia(1)
			Case 1, 4
				If Len(Ccode.Text) < 4 Then
					' Left-pads the code with zeros to four characters, so "7" is stored as "047"
					' followed by "0007"... more exactly, as "04" & "0007".
					Ccode.Text = New String("0", 4 - Len(Ccode.Text)) & Ccode.Text
				End If
				MisCon.Execute("Insert Into Codes (Ccode,Cline) Values ('04" & SqlText(Ccode.Text) & "','" & SqlText(Cline) & "')", , ADODB.CommandTypeEnum.adCmdText)
			Case 2
				MisCon.Execute("Update Codes Set Cline='" & SqlText(Cline) & "' Where Ccode='04" & SqlText(Ccode.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From Codes Where Ccode='04" & SqlText(Ccode.Text) & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select
		
		GoTo UpdExit
UpdErr: 
		' This one error number shows message 7 and sets NoUpd so the form stays open for
		' correction. Any other error is shown and the form still closes.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
			NoUpd = True
		Else 
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
UpdExit: 
		On Error GoTo 0
		
		If Not NoUpd Then Me.Close()
		
	End Sub
	
	Private Sub ErgPos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgPos.Enter
		Dim Inde As Short = ErgPos.GetIndex(eventSender)
		
		With ErgPos(Inde)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
		
	End Sub
	
	Private Sub ErgPos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgPos.Leave
		Dim Inde As Short = ErgPos.GetIndex(eventSender)
		
		Call FixNumTxt(ErgPos(Inde), 0, False)
		
	End Sub
	
	Private Sub Plafon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Plafon.Enter
		
		With Plafon
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
		
	End Sub
	
	Private Sub Plafon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Plafon.Leave
		
		Call FixNumTxt(Plafon, 0, False)
		
		' Any negative ceiling is normalised to -1.
		If Val(Plafon.Text) < 0 Then Plafon.Text = "-1"
		
	End Sub
	
	''' <summary>
	''' Cuts each field out of column 1 of the current AdoRslt row by start and length. An "N" flag
	''' means checked, and the stored symbol number is one above the list index.
	''' </summary>
	Private Sub LoadPin()
		
		Cper.Text = Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))
		Epik.CheckState = IIf(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(1), Codes(4).FldLen(1)) = "N", 1, 0)
		Symb.SelectedIndex = Val(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(2), Codes(4).FldLen(2))) - 1
		UseOld.CheckState = IIf(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(3), Codes(4).FldLen(3)) = "N", 1, 0)
		EpidDor.CheckState = IIf(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(13), Codes(4).FldLen(13)) = "N", 1, 0)
		For Ir As Byte = 4 To 11
			ErgPos(Ir - 4).Text = Val(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(Ir), Codes(4).FldLen(Ir)))
		Next Ir
		Plafon.Text = Val(Mid(AdoRslt.Fields(1).Value, Codes(4).FldStart(12), Codes(4).FldLen(12)))
		
	End Sub
	
	Private Sub SavePin()
		
		' The description is padded to FldLen(0)+1 characters; with FldLen(0)=30 and "Abc", that
		' gives 3 letters and 28 spaces, 31 in all.
		Cline = Cper.Text & New String(" ", Codes(4).FldLen(0) + 1 - Len(Cper.Text))
		Cline = Cline & IIf(Epik.CheckState = System.Windows.Forms.CheckState.Checked, "N ", "O ")
		' The flags are each followed by a space, and the symbol is written as its one-based
		' number.
		Cline = Cline & Symb.SelectedIndex + 1 & " "
		Cline = Cline & IIf(UseOld.CheckState = System.Windows.Forms.CheckState.Checked, "N ", "O ")
		Cline = Cline & IIf(EpidDor.CheckState = System.Windows.Forms.CheckState.Checked, "N", "O")
		For Ir As Byte = 4 To 11
			' Fills with spaces up to column FldStart(Ir)-1, then right-aligns the trimmed value
			' in FldLen(Ir) characters; with a width of 5, "12" becomes three spaces followed by
			' 12. A value longer than its width makes the New String count negative.
			Cline = Cline & New String(" ", Codes(4).FldStart(Ir) - 1 - Len(Cline))
			Cline = Cline & New String(" ", Codes(4).FldLen(Ir) - Len(Trim(ErgPos(Ir - 4).Text))) & Trim(ErgPos(Ir - 4).Text)
		Next Ir
		Cline = Cline & New String(" ", Codes(4).FldStart(12) - 1 - Len(Cline))
		Cline = Cline & New String(" ", Codes(4).FldLen(12) - Len(Trim(Plafon.Text))) & Trim(Plafon.Text)
		
	End Sub
End Class
