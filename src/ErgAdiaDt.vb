' Edits one row of the ErgAdia leave table in one of four modes chosen by Ergasia(26): insert,
' update, delete or copy. Load reads the packed key in Gcode(26) to fill the fields. The date and
' day boxes tidy themselves on Leave and call CountDays to fill the day count from the schedule
' chosen on ErgDt. SaveBut_Click writes the change and closes the form. Dates show as dd/MM/yyyy
' on screen and are stored as yyyyMMdd text, so every read and write reorders the characters,
' while Enter, Up and Down move between fields through Lbmodule, Escape exits and F10 saves.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Public Class ErgAdiaDt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Used by Load only, to read the existing row, and closed before Load ends.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' Keypr holds the key code left by the last KeyDown, set to zero when that key was handled;
	''' FldCnt is filled by CountCtrls and bounds field navigation.
	''' </summary>
	Dim Keypr, FldCnt As Short
	''' <summary>
	''' False while the Types list is dropped down, so Up and Down scroll the list instead of moving
	''' focus; Types_Leave and the Enter key set it back.
	''' </summary>
	Dim KeysEnable As Boolean
	
	''' <summary>
	''' Doubles single quotes so values can sit inside the quoted literals of the SQL built below;
	''' numeric parts are joined without it.
	''' </summary>
	Private Function SqlText(ByVal Value As String) As String
		Return Replace(Value, "'", "''")
	End Function
	
	Private Sub ErgAdiaDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		' Focus returns to Types only when no key is pending or the last key was handled.
		If Keypr = 0 Then Types.Focus()
	End Sub
	
	''' <summary>
	''' Wired to every control's Click in Load; a click on a control whose name does not start with
	''' Find and that is not a button reactivates the form.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		Dim ctl As Control
		ctl = sender
		If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	Private Sub ErgAdiaDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error GoTo ErrorHandler
		Dim CurCtl As System.Windows.Forms.Control
		Dim AllCtrls As New System.Collections.Generic.List(Of Control)
		Dim FrmCtl As System.Collections.Generic.List(Of Control).Enumerator
		' GetNextControl walks controls in tab order, including those inside containers, until it
		' returns Nothing, so nested controls also get the click handler.
		CurCtl = Me.GetNextControl(Me, True)
		AllCtrls.Add(CurCtl)
		Do Until CurCtl Is Nothing
			CurCtl = GetNextControl(CurCtl, True)
			If CurCtl IsNot Nothing Then AllCtrls.Add(CurCtl)
		Loop
		FrmCtl = AllCtrls.GetEnumerator
		Do While FrmCtl.MoveNext
			AddHandler FrmCtl.Current.Click, AddressOf ForAll_Click
		Loop
		FrmCtl.Dispose()
		
		Keypr = 0
		KeysEnable = True
		CountCtrls(Me, FldCnt)
		Me.Left = (MainClWid - Me.Width) / 2
		Me.Top = (MainClHei - Me.Height) / 2
		Call FixColors(Me)
		' Mode 1 inserts, 2 updates, 3 deletes and 4 copies; the button caption and window title
		' follow the mode.
		Select Case Ergasia(26)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Λοιπών Αδειών"
		If Ergasia(26) <> 1 Then
			' Gcode(26) packs the key by position: characters 1-10 Ccode, 11-20 Ecode, 21-22
			' AdType and 23-30 Adate as yyyyMMdd.
			AdoRslt.Open("Select * From ErgAdia Where Ccode='" & SqlText(Trim(Mid(Gcode(26), 1, 10))) & "' And Ecode='" & SqlText(Trim(Mid(Gcode(26), 11, 10))) & "' And AdType=" & Val(Mid(Gcode(26), 21, 2)) & " And Adate='" & SqlText(Mid(Gcode(26), 23, 8)) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				' Fields 2 to 5 are AdType, Adate, Edate and Days; AdType is used directly as the
				' list index because SaveBut_Click stores SelectedIndex as AdType.
				Types.SelectedIndex = AdoRslt.Fields(2).Value
				' Reorders stored yyyyMMdd into ddMMyyyy, and the Adate_Leave call passes it
				' through FixDate for display.
				Adate.Text = Mid(AdoRslt.Fields(3).Value, 7, 2) & Mid(AdoRslt.Fields(3).Value, 5, 2) & Mid(AdoRslt.Fields(3).Value, 1, 4)
				Adate_Leave(Adate, New System.EventArgs())
				Edate.Text = Mid(AdoRslt.Fields(4).Value, 7, 2) & Mid(AdoRslt.Fields(4).Value, 5, 2) & Mid(AdoRslt.Fields(4).Value, 1, 4)
				Edate_Leave(Edate, New System.EventArgs())
				' Set after both Leave calls, so the stored count replaces anything CountDays
				' produced from the dates.
				Days.Text = AdoRslt.Fields(5).Value
			Else
				ErrMess(8, "", "", 0)
				' The close is posted rather than called, so it runs after Load has finished.
				Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
			End If
			AdoRslt.Close()
		Else
			Types.SelectedIndex = -1
			Adate.Text = Format(Now, "dd/MM/yyyy")
			Edate.Text = ""
			Days.Text = "0"
		End If
		
		On Error GoTo 0
		Exit Sub
		
ErrorHandler: 
		' Each error is shown and Resume Next continues with the following statement, so the form
		' still opens with whatever was loaded.
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub ErgAdiaDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return 'Enter key
				eventArgs.Handled = True
				' Enter moves forward even while the list is open, and turns arrow navigation back
				' on.
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
				KeysEnable = True
			Case System.Windows.Forms.Keys.Up 'Up arrow
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Down 'Down arrow
				If KeysEnable = True Then
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				End If
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Call ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F10 'F10
				eventArgs.Handled = True
				Call SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		' Zero after any handled key except Escape, which keeps its code.
		Keypr = KeyCode
	End Sub
	
	Private Sub Adate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Adate.Enter
		Adate.SelectionStart = 0
		Adate.SelectionLength = Me.Adate.MaxLength
	End Sub
	
	Private Sub Adate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Adate.Leave
		Dim ADDate As String
		ADDate = Trim(Adate.Text)
		' A date FixDate rejects is blanked, which also makes CountDays return early because it
		' needs both dates.
		If ADDate <> "" And Not FixDate(ADDate) Then
			ADDate = ""
		End If
		Adate.Text = ADDate
		' Recounts only while Days is zero or blank, so a typed count survives later date edits.
		If Val(Days.Text) = 0 Then CountDays()
	End Sub
	
	Private Sub Edate_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Edate.Enter
		Edate.SelectionStart = 0
		Edate.SelectionLength = Me.Edate.MaxLength
	End Sub
	
	Private Sub Edate_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Edate.Leave
		Dim EDDate As String
		EDDate = Trim(Edate.Text)
		If EDDate <> "" And Not FixDate(EDDate) Then
			EDDate = ""
		End If
		Edate.Text = EDDate
		If Val(Days.Text) = 0 Then CountDays()
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim Bypass As Boolean
		
		' Deleting needs no field values, so the check is skipped in mode 3.
		If (Types.SelectedIndex = -1 Or Trim(Adate.Text) = "" Or Trim(Edate.Text) = "") And Ergasia(26) <> 3 Then
			ErrMess(11, "", "", 0)
			Exit Sub
		End If
		
		Bypass = False
		
		On Error GoTo ErrorHandler
		
		Select Case Ergasia(26)
			Case 1, 4
				' Insert and copy take Ccode and Ecode from Gcode(11), not Gcode(26); Mid at 7, 4
				' and 1 turns dd/MM/yyyy into yyyyMMdd.
				MisCon.Execute("Insert Into ErgAdia (Ccode,Ecode,AdType,Adate,Edate,Days) Values ('" & SqlText(Trim(Mid(Gcode(11), 1, 10))) & "','" & SqlText(Trim(Mid(Gcode(11), 11, 10))) & "'," & Types.SelectedIndex & ",'" & SqlText(Mid(Adate.Text, 7, 4) & Mid(Adate.Text, 4, 2) & Mid(Adate.Text, 1, 2)) & "','" & SqlText(Mid(Edate.Text, 7, 4) & Mid(Edate.Text, 4, 2) & Mid(Edate.Text, 1, 2)) & "'," & Str(Val(Trim(Days.Text))) & ")", , ADODB.CommandTypeEnum.adCmdText)
			Case 2
				' The Where clause matches the row as loaded from Gcode(26), so a changed type or
				' start date rewrites those key columns.
				MisCon.Execute("Update ErgAdia Set AdType=" & Str(Types.SelectedIndex) & ",Adate='" & SqlText(Mid(Adate.Text, 7, 4) & Mid(Adate.Text, 4, 2) & Mid(Adate.Text, 1, 2)) & "',Edate='" & SqlText(Mid(Edate.Text, 7, 4) & Mid(Edate.Text, 4, 2) & Mid(Edate.Text, 1, 2)) & "',Days=" & Str(Val(Trim(Days.Text))) & " Where Ccode='" & SqlText(Mid(Gcode(26), 1, 10)) & "' And Ecode='" & SqlText(Trim(Mid(Gcode(26), 11, 10))) & "' And AdType=" & Str(Val(Mid(Gcode(26), 21, 2))) & " And Adate='" & SqlText(Trim(Mid(Gcode(26), 23, 8))) & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
				MisCon.Execute("Delete From ErgAdia Where Ccode='" & SqlText(Mid(Gcode(26), 1, 10)) & "' And Ecode='" & SqlText(Trim(Mid(Gcode(26), 11, 10))) & "' And AdType=" & Val(Mid(Gcode(26), 21, 2)) & " And Adate='" & SqlText(Trim(Mid(Gcode(26), 23, 8))) & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select
		On Error GoTo 0
		' Bypass is set only by ErrorHandler, so after a failed statement the form stays open for
		' correction.
		If Bypass Then GoTo L99999
		Me.Close()
		Exit Sub
		
ErrorHandler: 
		' This error code shows message 7; any other error is shown. Either way the form stays
		' open.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		Bypass = True
		' Resume Next continues after the failed Execute and reaches the Bypass test.
		Resume Next
L99999: 
	End Sub
	
	Private Sub Days_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Days.Enter
		Days.SelectionStart = 0
		Days.SelectionLength = Days.MaxLength
	End Sub
	
	Private Sub Days_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Days.Leave
		FixNumTxt(Days, 0, False)
		' Blank or zero after formatting triggers an automatic count; any other value is kept.
		If Val(Days.Text) = 0 Then CountDays()
	End Sub
	
	''' <summary>
	''' Counts the days from Adate to Edate inclusive on which the schedule named by ErgDt.Eorario
	''' has at least one complete time pair. It returns early unless both dates are filled,
	''' ErgDt.EcalcType has its first entry selected and a schedule code is given.
	''' </summary>
	Public Sub CountDays()
		Dim AdoRslt1 As New ADODB.Recordset
		Dim Doy, Hours(1) As Date
		Dim DayNum As Double
		Dim Epitr(6, 3) As String
		Dim i As Byte
		Dim DayOfW As Byte
		Dim DayCnt As Short
		
		If Trim(Adate.Text) = "" Or Trim(Edate.Text) = "" Or ErgDt.EcalcType.SelectedIndex <> 0 Or ErgDt.Eorario.Text = "" Then Exit Sub
		AdoRslt1.Open("Select Oores From Orario Where Ocode='" & SqlText(ErgDt.Eorario.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If AdoRslt1.RecordCount > 0 Then
			' Oores holds ten characters per weekday, from Monday at i = 0 to Sunday at 6: a
			' five-character start and end at i*10+1 and i*10+6, then a second pair 70 characters
			' later. For Wednesday, i = 2 reads from 21, 26, 91 and 96.
			For i = 0 To 6
				Epitr(i, 0) = Trim(Mid(AdoRslt1.Fields(0).Value, i * 10 + 1, 5))
				Epitr(i, 1) = Trim(Mid(AdoRslt1.Fields(0).Value, i * 10 + 6, 5))
				Epitr(i, 2) = Trim(Mid(AdoRslt1.Fields(0).Value, i * 10 + 71, 5))
				Epitr(i, 3) = Trim(Mid(AdoRslt1.Fields(0).Value, i * 10 + 76, 5))
			Next 
		End If
		' With no matching schedule, every Epitr entry stays Nothing, Trim gives "" and the count
		' comes out 0.
		AdoRslt1.Close()
		DayCnt = 0
		' Under Option Strict Off the texts convert to Date by the current culture's rules.
		Hours(0) = Adate.Text
		Hours(1) = Edate.Text
		' Whole OLE date numbers step one day at a time, with both ends included.
		For DayNum = Hours(0).ToOADate To Hours(1).ToOADate
			Doy = Date.FromOADate(DayNum)
			' Maps Weekday's Sunday-first numbering to the Monday-first index used in Oores.
			Select Case Weekday(Doy)
				Case FirstDayOfWeek.Sunday
					DayOfW = 6
				Case FirstDayOfWeek.Monday
					DayOfW = 0
				Case FirstDayOfWeek.Tuesday
					DayOfW = 1
				Case FirstDayOfWeek.Wednesday
					DayOfW = 2
				Case FirstDayOfWeek.Thursday
					DayOfW = 3
				Case FirstDayOfWeek.Friday
					DayOfW = 4
				Case FirstDayOfWeek.Saturday
					DayOfW = 5
			End Select
			' A day counts if either pair has both times; for example, Monday through the next
			' Sunday with only Monday to Friday filled gives 5.
			If (Trim(Epitr(DayOfW, 0)) <> "" And Trim(Epitr(DayOfW, 1)) <> "") Or (Trim(Epitr(DayOfW, 2)) <> "" And Trim(Epitr(DayOfW, 3)) <> "") Then
				DayCnt = DayCnt + 1
			End If
		Next 
		Days.Text = DayCnt
	End Sub
	
	Private Sub Types_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Types.DropDown
		KeysEnable = False
	End Sub
	
	Private Sub Types_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Types.Leave
		KeysEnable = True
	End Sub
End Class
