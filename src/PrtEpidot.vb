' Collects a company, a code from the Codes table and a year/month range, then opens the Entypa
' report window with these values passed through shared Ent* variables. The Leave handlers check
' each code against the database through one shared recordset, RstRslt, which each caller opens
' and closes in the same call, so only one query is open on it at a time. F3 opens a search window
' and records the key in Keypr; when the form is activated again, the pick is copied from gcode
' into the field. PrtData can narrow the report to employees flagged by "1" characters in ScrStr,
' matched by position to the list Epilbut_Click shows.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports ADODB
Public Class PrtEpidot
	Dim RstRslt As Recordset = New ADODB.Recordset
	''' <summary>
	''' Keypr holds the last key handled by KeyDown, or 0 after navigation or printing, -1 after an
	''' F3 pick has been taken, and F4 after the employee list opens; Activated acts on it. FldCnt
	''' is filled by CountCtrls and bounds Enter/arrow navigation.
	''' </summary>
	Dim Keypr, FldCnt As Short
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
		'Εταιρεία
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(Ccode.Text) = "" Then
			Cepon.Text = ""
		Else
			RstRslt.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
			If RstRslt.RecordCount > 0 Then
				Cepon.Text = RstRslt.Fields(0).Value
			Else
				' An unknown company code clears both fields, so a stale name is never shown
				' beside a code that does not exist.
				Ccode.Text = ""
				Cepon.Text = ""
			End If
			RstRslt.Close()
		End If
	End Sub
	
	
	Private Sub EpidCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EpidCod.Leave
		LoadEpid()
	End Sub
	
	Private Sub PrtEpidot_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		CompSel = True
		
		RstRslt = Nothing
	End Sub
	Private Sub Exodos()
		
		Me.Close()
	End Sub
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The fifth character of the button name picks the field, e.g. "Find1" gives 1 and focuses
		' EpidCod; focus must move first because F3 decides by ActiveControl.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
		If Index = 0 Then Ccode.Focus()
		If Index = 1 Then EpidCod.Focus()
		PrtEpidot_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F3))
	End Sub
	
	
	Private Sub PrtEpidot_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' After F3, ActiveControl is still the field that opened the search, so its name selects
		' which gcode slot to read.
		If Keypr = System.Windows.Forms.Keys.F3 Then
			If VB.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
				If Trim(gcode(0)) <> "" Then
					Ccode.Text = Trim(gcode(0))
					Call Ccode_Leave(Ccode, New System.EventArgs())
				End If
				ApoEtos.Focus()
			End If
			If VB.Left(Me.ActiveControl.Name, 7) = "EpidCod" Then
				If Trim(gcode(1)) <> "" Then
					EpidCod.Text = Trim(gcode(1))
					LoadEpid()
				End If
				Ccode.Focus()
			End If
			Keypr = -1 ' The pick is taken once, not again at a later activation.
		End If
		' Keypr is 0 after loading, navigation or printing, so activation then puts the cursor in
		' the company field.
		If Keypr = 0 Then
			Ccode.Focus()
		End If
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		
		' Both tests must hold, so Find controls and Buttons do not trigger the activation.
		If VB.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then _
	Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	
	
	Private Sub PrtEpidot_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ctlList As New List(Of Control)
		
		
		Dim currentCtl As Control
		
		' GetNextControl walks the controls in tab order until it returns Nothing, so every
		' control reached this way gets the shared Click handler.
		currentCtl = Me.GetNextControl(Me, True)
		ctlList.Add(currentCtl)
		
		While Not currentCtl Is Nothing
			currentCtl = Me.GetNextControl(currentCtl, True)
			If Not currentCtl Is Nothing Then ctlList.Add(currentCtl)
		End While
		
		For Each ctl As Control In ctlList
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next ctl
		
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		
		Keypr = 0
		CompSel = False
		Tools.Items.Item(1).Visible = False
		LoadPrtImages(Me, 0, ImgLst, Tools)
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		ApoEtos.Text = Year(Sdate)
		EosEtos.Text = Year(Sdate)
		' The default range is the calendar quarter of Sdate; a May date gives months 4 to 6 of
		' the same year.
		Select Case Month(Sdate)
			Case 1, 2, 3
				ApoMon.Text = "1"
				EosMon.Text = "3"
			Case 4, 5, 6
				ApoMon.Text = "4"
				EosMon.Text = "6"
			Case 7, 8, 9
				ApoMon.Text = "7"
				EosMon.Text = "9"
			Case 10, 11, 12
				ApoMon.Text = "10"
				EosMon.Text = "12"
		End Select
		' A company already chosen elsewhere (Scomp) is filled in and checked through the same
		' Leave logic.
		If Scomp <> "" Then
			Ccode.Text = Scomp
			Call Ccode_Leave(Ccode, New System.EventArgs())
		End If
		ScrStr = ""
	End Sub
	
	Private Sub PrtEpidot_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyAscii As Short = eventArgs.KeyCode
		' Modifier flags sit above the 16-bit key code, so with Shift, Ctrl or Alt held SHIFT is
		' nonzero and no key is handled here.
		Dim SHIFT As Short = eventArgs.KeyData \ &H10000
		If SHIFT = 0 Then
			Select Case KeyAscii
				Case System.Windows.Forms.Keys.Return, System.Windows.Forms.Keys.Down
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyAscii = 0
				Case System.Windows.Forms.Keys.Up
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyAscii = 0
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
				Case System.Windows.Forms.Keys.F3
					Select Case VB.Left(Me.ActiveControl.Name, 5)
						Case "Ccode"
							LbCompSrch.MdiParent = Main
							LbCompSrch.Show()
						Case "EpidC"
							CodeSelected = 4
							
							LbCodesSrch.MdiParent = Main
							LbCodesSrch.Show()
					End Select
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					PrtData()
					KeyAscii = 0
			End Select
		End If
		' Handled keys reset KeyAscii to 0 first, so only F3, Escape and unhandled keys leave a
		' nonzero Keypr.
		Keypr = KeyAscii
	End Sub
	
	Private Sub PrtData()
		Dim CallPrt As New Entypa
		' Rejects a span of more than three months or an empty company. Example: 2023/11 to 2024/1
		' gives (1)*12 + 1 - 11 = 2 and is accepted. An end before the start gives a negative span
		' and is rejected too.
		Dim Span As Double = (Val(EosEtos.Text) - Val(ApoEtos.Text)) * 12 + Val(EosMon.Text) - Val(ApoMon.Text)
		If Span > 2 Or Span < 0 Or Trim(Ccode.Text) = "" Then
			ErrMess(11, "", "", 0)
			Exit Sub
		End If
		On Error GoTo ErrorHandler
		
		Keypr = 0
		Dim Srec As String
		Dim I As Integer
		Srec = ""
		EntRec = Ccode.Text
		EntRst = Trim(EpidCod.Text)
		If ScrStr <> "" Then
			Srec = "("
			' This query matches the one in Epilbut_Click in filter and order, so the I-th row
			' here lines up with the I-th character of ScrStr, provided the fields did not change
			' between the two calls.
			RstRslt.Open("Select Ecode From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Eepid='" & Replace(Trim(EpidCod.Text), "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(ApoEtos.Text) & " And Kmonth=" & Val(ApoMon.Text) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
			If RstRslt.RecordCount > 0 Then
				RstRslt.MoveFirst()
				I = 1
				Do
					If (Mid(ScrStr, I, 1) = "1") Then
						Srec = Srec & "Kins.Ecode='" & RstRslt.Fields(0).Value & "' Or "
					End If
					RstRslt.MoveNext()
					I = I + 1
				Loop Until RstRslt.EOF
			End If
			RstRslt.Close()
			
			
			' The trailing " Or " is four characters. With two flagged rows this gives
			' "(Kins.Ecode='A' Or Kins.Ecode='B')", and with none Srec is just "(" and becomes
			' empty.
			If Len(Srec) > 3 Then
				Srec = VB.Left(Srec, Len(Srec) - 4) & ")"
			Else
				Srec = ""
			End If
		End If
		' EntRst is always the code, a dash, then the optional filter, e.g. "12-" when no
		' employees are flagged.
		EntRst = EntRst & "-" & Srec
		
		EntEtos(0) = Val(ApoEtos.Text)
		EntEtos(1) = Val(EosEtos.Text)
		EntApo = Val(ApoMon.Text)
		EntEos = Val(EosMon.Text)
		EntSel = 9
		EntShow = True
		EntAnt = 1
		EntPdf = False
		CallPrt.MdiParent = Main
		CallPrt.Show()
		On Error GoTo 0
		Exit Sub
ErrorHandler: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		' After an error the recordset is closed and the report window is not opened.
		If RstRslt.State = ObjectStateEnum.adStateOpen Then RstRslt.Close()
		Exit Sub
	End Sub
	
	Private Sub ApoMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoMon.Enter
		
		ApoMon.SelectionStart = 0
		ApoMon.SelectionLength = ApoMon.MaxLength
	End Sub
	
	Private Sub ApoMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoMon.Leave
		
		FixNumTxt(ApoMon, 0, False)
		' An out-of-range start month falls back to 1. The end month is then pulled back when it
		' lies more than six months later, e.g. start 1 and end 12 give 11, so the end becomes 6.
		If Val(ApoMon.Text) = 0 Or Val(ApoMon.Text) > 12 Then ApoMon.Text = "1"
		If Val(EosMon.Text) - Val(ApoMon.Text) > 6 Then EosMon.Text = Val(ApoMon.Text) + 5
	End Sub
	
	Private Sub EosMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosMon.Enter
		
		EosMon.SelectionStart = 0
		EosMon.SelectionLength = EosMon.MaxLength
	End Sub
	
	Private Sub EosMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosMon.Leave
		
		FixNumTxt(EosMon, 0, False)
		' An out-of-range end month falls back to 12, then the same six-month limit against the
		' start month applies.
		If Val(EosMon.Text) = 0 Or Val(EosMon.Text) > 12 Then EosMon.Text = "12"
		If Val(EosMon.Text) - Val(ApoMon.Text) > 6 Then EosMon.Text = Val(ApoMon.Text) + 5
	End Sub
	
	Private Sub ApoEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoEtos.Enter
		
		ApoEtos.SelectionStart = 0
		ApoEtos.SelectionLength = ApoEtos.MaxLength
	End Sub
	
	Private Sub ApoEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ApoEtos.Leave
		
		FixNumTxt(ApoEtos, 0, False)
		' Any year shorter than four characters is replaced by the year of Sdate.
		If Len(Trim(ApoEtos.Text)) < 4 Then ApoEtos.Text = Year(Sdate)
	End Sub
	
	Private Sub EosEtos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosEtos.Enter
		
		EosEtos.SelectionStart = 0
		EosEtos.SelectionLength = EosEtos.MaxLength
	End Sub
	
	Private Sub EosEtos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EosEtos.Leave
		
		FixNumTxt(EosEtos, 0, False)
		If Len(Trim(EosEtos.Text)) < 4 Then EosEtos.Text = Year(Sdate)
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim button As System.Windows.Forms.ToolStripItem = (CType(eventSender, System.Windows.Forms.ToolStripItem))
		' The item's position in its toolstrip picks the action: positions 0 and 1 print and
		' position 2 closes. Item 1 is hidden at load.
		Select Case button.Owner.Items.IndexOf(button)
			Case 0, 1
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub
	Private Sub LoadEpid()
		
		If IsNothing(RstRslt) Then Exit Sub
		If Trim(EpidCod.Text) = "" Then
			EpidLekt.Text = ""
		Else
			RstRslt.Open("Select Cline From Codes Where Ccode='" & "04" & Replace(EpidCod.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
			If RstRslt.RecordCount > 0 Then
				' The description is cut from Cline using the start and length held in Codes(4); a
				' code not found clears both fields.
				EpidLekt.Text = Mid(RstRslt.Fields(0).Value, Codes(4).FldStart(0), Codes(4).FldLen(0))
			Else
				EpidCod.Text = ""
				EpidLekt.Text = ""
			End If
			RstRslt.Close()
		End If
		
	End Sub
	
	Private Sub Epilbut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Epilbut.Click
		Dim RecSet As New ADODB.Recordset
		Dim I, J As Integer
		Dim Lines, LinVal As String
		
		Lines = ""
		LinVal = "Επιλογή Εργαζομένων"
		RecSet.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode.Text, "'", "''") & "' And Eepid='" & Replace(Trim(EpidCod.Text), "'", "''") & "' And Ecode In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode And Ketos=" & Val(ApoEtos.Text) & " And Kmonth=" & Val(ApoMon.Text) & ") Order By Eepon,Ecode", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
		If RecSet.RecordCount > 0 Then
			RecSet.MoveFirst()
			Do 
				' Each employee becomes "Eepon Eonoma|", so the list handed to Lbscroll is
				' pipe-separated in query order.
				Lines = Lines & Trim(RecSet.Fields(0).Value) & " " & Trim(RecSet.Fields(1).Value) & "|"
				RecSet.MoveNext()
			Loop Until RecSet.EOF
		End If
		RecSet.Close()
		If Lines <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			' The window is centered in the main client area; a width of 1000 and a list width of
			' 400 give a left edge of 300.
			I = (MainClWid - Lbscroll.Width) / 2
			J = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(CShort(I), J, "Επιλογή Εργαζομένων", Lines, True)
		End If
		
		' F4 matches neither branch in Activated, so returning from the list neither runs an F3
		' pick nor moves focus to the company field.
		Keypr = System.Windows.Forms.Keys.F4
		
	End Sub
End Class
