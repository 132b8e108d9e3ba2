' A form that collects report criteria and starts the report. The criteria are a from/to/pattern
' triple for each of the Ccode, Ycode and Tcode fields, plus an EidTam code, a year, a month and
' the Apod choice. Leave handlers check each typed code against the database and show its
' description, or clear the field when no row matches. F3 opens a search window; when the form is
' activated again, Activated reads the pick back from Gcode, using KeyPr to know that F3 was the
' last key. PrtData copies the fields into the shared C, Y and T arrays, passes each through
' FixOria, and then branches on CheckSel.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Partial Public Class PrtTeait
	Inherits System.Windows.Forms.Form

	
	''' <summary>
	''' Only the pattern box (index 2) selects its whole text on entry; the from/to boxes keep the
	''' caret where it lands.
	''' </summary>
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		If Index = 2 Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
	End Sub
	
	Private Sub EidTam_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidTam.Leave
		Dim rs As New ADODB.Recordset
		
		' The Codes key is "10" followed by the typed text. No matching row clears both boxes, so
		' only a known code can stay in EidTam.
		rs.Open("Select Cline From Codes Where Ccode='10" & Replace(VB.Trim(EidTam.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If rs.RecordCount > 0 Then
			' Cuts the description out of Cline using the layout in Codes(10). For example,
			' FldStart(0)=11 with FldLen(0)=30 shows characters 11 to 40.
			EidPer.Text = Mid(rs.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
		Else 
			EidTam.Text = ""
			EidPer.Text = ""
		End If
		rs.Close()
		rs = Nothing
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		' After FixNumTxt, any text shorter than four characters, such as "25" or empty text, is
		' replaced by the year of Sdate.
		If Len(Trim(Etos.Text)) < 4 Then
			Etos.Text = Year(Sdate)
		End If
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Mon.SelectionStart = 0
		Mon.SelectionLength = Mon.MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		FixNumTxt(Mon, 0, False)
		' Val returns 0 for empty or non-numeric text, so that text and months above 12 (for
		' example "13") all fall back to the month of Sdate.
		If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then
			Mon.Text = Month(Sdate)
		End If
	End Sub
	
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Index As Short = Ycode.GetIndex(eventSender)
		If Index = 2 Then
			Ycode(2).SelectionStart = 0
			Ycode(2).SelectionLength = Ycode(2).MaxLength
		End If
	End Sub
	
	Private Sub Tcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Enter
		Dim Index As Short = Tcode.GetIndex(eventSender)
		If Index = 2 Then
			Tcode(2).SelectionStart = 0
			Tcode(2).SelectionLength = Tcode(2).MaxLength
		End If
	End Sub
	
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnable = True
	End Sub
	
	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		' While the list is open, KeyDown leaves Up/Down to the combo instead of moving between
		' fields. Leaving the combo, or pressing Enter, turns field movement back on.
		KeysEnable = False
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		Dim rs As New ADODB.Recordset
		
		' Indexes 0 and 1 are looked up in Company. Index 2 is a pattern and is only padded.
		' FixAll runs afterwards in every case, because changing a company code can disable the
		' Ycode fields.
		Select Case Index
			Case 0, 1
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
					Exit Select
				End If
				rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If rs.RecordCount > 0 Then
					Cepon(Index).Text = rs.Fields(0).Value
				Else 
					Ccode(Index).Text = ""
					Cepon(Index).Text = ""
				End If
				rs.Close()
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				' Pads the pattern to ten characters with "*". For example, "AB" becomes
				' "AB********".
				Ccode(2).Text = Ccode(2).Text & New String("*", 10 - Len(Ccode(2).Text))
		End Select
		FixAll()
		rs = Nothing
	End Sub
	
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		Dim Index As Short = Ycode.GetIndex(eventSender)
		Dim rs As New ADODB.Recordset
		
		Select Case Index
			Case 0, 1
				If Trim(Ycode(Index).Text) = "" Then
					Yaddr(Index).Text = ""
					' An empty code returns at once, so FixAll does not run on this path, unlike
					' the Exit Select in Ccode_Leave.
					Exit Sub
				End If
				' A Ycode row is found by the company code at the same index together with the
				' Ycode itself.
				rs.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If rs.RecordCount > 0 Then
					Yaddr(Index).Text = rs.Fields(0).Value
				Else 
					Ycode(Index).Text = ""
					Yaddr(Index).Text = ""
				End If
				rs.Close()
			Case 2
				Ycode(2).Text = Trim(Ycode(2).Text)
				' Pads the pattern to four characters. For example, "7" becomes "7***".
				Ycode(2).Text = Ycode(2).Text & New String("*", 4 - Len(Ycode(2).Text))
		End Select
		FixAll()
		rs = Nothing
	End Sub
	
	Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
		Dim Index As Short = Tcode.GetIndex(eventSender)
		Dim rs As New ADODB.Recordset
		
		Select Case Index
			Case 0, 1
				If Trim(Tcode(Index).Text) = "" Then
					Tper(Index).Text = ""
					Exit Sub
				End If
				' Both conditions test Tcode against the same text, so the row is found by Tcode
				' alone.
				rs.Open("Select Tper From Tam Where Tcode='" & Replace(Trim(Tcode(Index).Text), "'", "''") & "' And Tcode='" & Replace(Trim(Tcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If rs.RecordCount > 0 Then
					Tper(Index).Text = Trim(rs.Fields(0).Value)
				Else 
					Tcode(Index).Text = ""
					Tper(Index).Text = ""
				End If
				rs.Close()
			Case 2
				Tcode(2).Text = Trim(Tcode(2).Text)
				Tcode(2).Text = Tcode(2).Text & New String("*", 10 - Len(Tcode(2).Text))
		End Select
		FixAll()
		rs = Nothing
	End Sub
	
	Private Sub PrtTeait_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' CompSel is False while the form is open (Load sets it) and True once it closes.
		CompSel = True
	End Sub
	
	Private Sub Exodos()
		' Ent is closed together with this form. Escape and the third toolbar button both end
		' here.
		Ent.Close()
		Close()
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The index is the fifth character of the button's name; for example, "Find3" gives 3.
		' Indexes 0-1 focus Ccode, 2-3 focus Ycode(Index-2), 4-5 focus Tcode(Index-4) and 6
		' focuses EidTam. A simulated F3 then opens the search window for the focused field.
		Dim Index As Short = VB.Mid(eventSender.name, 5, 1)
		
		If Index <= 1 Then
			Ccode(Index).Focus()
			PrtTeait_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
		If Index = 2 Or Index = 3 Then
			Ycode(Index - 2).Focus()
			PrtTeait_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
		If Index = 4 Or Index = 5 Then
			Tcode(Index - 4).Focus()
			PrtTeait_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
		If Index = 6 Then
			EidTam.Focus()
			PrtTeait_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		End If
	End Sub
	
	Private Sub PrtTeait_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
		' MouseButtons.Right is &H200000, so the division gives 2. A left click gives 1.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		
		If Button = 2 Then
			If CheckSel = 0 Then
				PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
				LbPopUp.ShowDialog()
				' With CheckSel = 0, choosing the third menu entry, or closing the menu without a
				' choice (0), cancels. PopSelected 1 or 2 then selects PrtTEAYFE or WrtTEAYFE in
				' PrtData.
				If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
			End If
			PrtData()
		End If
	End Sub
	
	Private Sub PrtTeait_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim I As Short
		
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		' When the form is reactivated after a search window, the value picked
		' there is read back from Gcode into the field that was active.
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' The first five characters of the active control's name tell which search was opened.
			' "EidTa" stands for EidTam.
			Select Case VB.Left(Me.ActiveControl.Name, 5)
				Case "Ccode"
					I = Ccode.GetIndex(Me.ActiveControl)
					If Trim(Gcode(0)) <> "" Then
						Ccode(I).Text = Trim(Gcode(0))
						Ccode_Leave(Ccode.Item(I), New System.EventArgs())
					End If
					If I = 0 Then
						' After a pick, focus moves on: from box 0 to box 1, and from box 1 to the
						' pattern box.
						Ccode(1).Focus()
					Else 
						Ccode(2).Focus()
					End If
					
				Case "Ycode"
					I = Ycode.GetIndex(Me.ActiveControl)
					' The first ten characters of Gcode(5) hold the company and characters 11-14
					' hold the Ycode. The pick is accepted only for the company in Ccode(0); for
					' example, "100" followed by seven spaces and "0012" gives Ycode "0012" only
					' when Ccode(0) is "100".
					If Trim(VB.Left(Gcode(5), 10)) = VB.Trim(Ccode(0).Text) Then 
						Ycode(I).Text = Trim(Mid(Gcode(5), 11, 4))
						Ycode_Leave(Ycode.Item(I), New System.EventArgs())
						If I = 0 Then
							Ycode(1).Focus()
						Else 
							Ycode(2).Focus()
						End If
					End If
					
				Case "Tcode"
					I = Tcode.GetIndex(Me.ActiveControl)
					If Trim(Gcode(9)) <> "" Then
						Tcode(I).Text = Trim(Gcode(9))
						Tcode_Leave(Tcode.Item(I), New System.EventArgs())
					End If
					If I = 0 Then
						Tcode(1).Focus()
					Else 
						Tcode(2).Focus()
					End If
					
				Case "EidTa"
					If Trim(Gcode(1)) <> "" Then
						EidTam.Text = Trim(Gcode(1))
						EidTam_Leave(EidTam, New System.EventArgs())
					End If
					SumYpo.Focus()
			End Select
			KeyPr = -1 ' The pick is taken once, not again at a later activation.
		End If
		' KeyPr is 0 after Load, after PrtData, and after any key that KeyDown handled by zeroing
		' KeyCode. An activation at those times puts the caret on Ccode(0).
		If KeyPr = 0 Then
			Ccode(0).Focus()
		End If
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' A click on any control brings the form to the front, except Find buttons (they set focus
		' and raise F3 themselves) and Buttons.
		If VB.Left(sender.Name, 4) <> "Find" And TypeOf sender Is Button = False Then Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
		Activate()
	End Sub
	
	
	Private Sub PrtTeait_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim ctrList As New List(Of Control)()
		' GetNextControl walks the tab order into containers as well, so nested controls also get
		' the click handler.
		Dim ctrl As Control = Me.GetNextControl(Me, True)
		ctrList.Add(ctrl)
		Do While ctrl IsNot Nothing
			ctrl = Me.GetNextControl(ctrl, True)
			If ctrl IsNot Nothing Then
				ctrList.Add(ctrl)
			End If
		Loop
		
		For Each ctr As Control In ctrList
			AddHandler ctr.Click, AddressOf Me.ForAll_Click
		Next
		
		' The position is given in twips (150, 160) and converted to pixels.
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		KeyPr = 0
		CompSel = False
		KeysEnable = True
		FixColors(Me)
		CountCtrls(Me, FldCnt)
		LoadPrtImages(Me, 2, ImgLst, Tools)
		' The second toolbar item, which selects WrtTEAYFE, is shown only when CheckSel is 0. The
		' window title also depends on CheckSel.
		Tools.Items(1).Visible = (CheckSel = 0)
		If CheckSel = 0 Then
			Me.Text = "Κατάσταση Ασφάλισης ΤΕΑΙΤ-ΤΕΑΥΦΕ"
		Else 
			Me.Text = "Αίτηση Καταβολής Εισφορών ΤΕΑΙΤ-ΤΕΑΥΦΕ"
		End If
		' Item 9 is the default. Its index is later sent at the start of EntPar(1).
		Apod.SelectedIndex = 9
		SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked
		Etos.Text = Year(Sdate)
		Mon.Text = Month(Sdate)
		' A pattern of all "*" means no filter. PrtData checks Ccode(2) against ten asterisks to
		' decide whether to add the Like condition.
		Ccode(2).Text = New String("*", Ccode(2).MaxLength)
		Ycode(2).Text = New String("*", Ycode(2).MaxLength)
		Tcode(2).Text = New String("*", Tcode(2).MaxLength)
		' A preset company fills both ends of the range and checks them, so FixAll can enable the
		' Ycode fields.
		If Scomp <> "" Then
			Ccode(0).Text = Scomp
			Ccode_Leave(Ccode.Item(0), New System.EventArgs())
			Ccode(1).Text = Scomp
			Ccode_Leave(Ccode.Item(1), New System.EventArgs())
		End If
		FixAll()
		
	End Sub
	
	Private Sub PrtTeait_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Keys.Shift, Control and Alt are &H10000, &H20000 and &H40000, so this gives 1, 2 or 4.
		' Only keys pressed with no modifier are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		Dim I As Short
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Enter
					eventArgs.Handled = True
					' Lbmodule moves focus to the next field by tab index within FldCnt fields.
					' Enter always turns KeysEnable back on.
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
					KeysEnable = True
				Case System.Windows.Forms.Keys.Up
					If KeysEnable = True Then
						eventArgs.Handled = True
						Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Down
					If KeysEnable = True Then
						eventArgs.Handled = True
						Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
					
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
					
				Case System.Windows.Forms.Keys.F3
					eventArgs.Handled = True
					' For EidTam, CodeSelected = 10 matches the "10" key prefix used in
					' EidTam_Leave. Ccode and Ycode open their search only from boxes 0 and 1;
					' Tcode opens it from any box.
					If VB.Left(Me.ActiveControl.Name, 5) <> "EidTa" Then
						Select Case VB.Left(Me.ActiveControl.Name, 5)
							Case "Ccode"
								I = Ccode.GetIndex(Me.ActiveControl)
								If I <= 1 Then
									LbCompSrch.MdiParent = Main
									LbCompSrch.Show()
								End If
							Case "Ycode"
								I = Ycode.GetIndex(Me.ActiveControl)
								If I <= 1 Then
									YpoSrch.MdiParent = Main
									YpoSrch.Show()
								End If
							Case "Tcode"
								TamSrch.MdiParent = Main
								TamSrch.Show()
						End Select
					Else
						CodeSelected = 10
						LbCodesSrch.MdiParent = Main
						LbCodesSrch.Show()
					End If
					
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					If CheckSel = 0 Then
						PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
						LbPopUp.ShowDialog()
						If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
					End If
					PrtData()
					KeyCode = 0
			End Select
		End If
		' KeyPr stores the last key for Activated. F3 and Escape keep their codes; keys handled
		' with KeyCode = 0 store 0.
		KeyPr = KeyCode
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0, 1
				' Buttons 0 and 1 set PopSelected to 1 or 2, so PrtData picks PrtTEAYFE or
				' WrtTEAYFE when CheckSel is 0. With any other CheckSel, PrtData goes to Ent
				' either way.
				PopSelected = Button.Owner.Items.IndexOf(Button) + 1
				PrtData()
			Case 2
				Exodos()
		End Select
	End Sub
	
	Private Sub FixAll()
		' Ycode is enabled only when the from and to companies are the same and not empty. For
		' example, "100"/"100" enables it; "100"/"200" disables it.
		Ycode(0).Enabled = (Ccode(0).Text = Ccode(1).Text) And (VB.Trim(Ccode(0).Text) <> "")
		Ycode(1).Enabled = Ycode(0).Enabled
		Ycode(2).Enabled = Ycode(0).Enabled
		Find.Item(2).Enabled = Ycode(0).Enabled
		Find.Item(3).Enabled = Ycode(0).Enabled
		' Whenever the two company codes differ, the Ycode fields are cleared and their pattern is
		' reset to all "*", so no stale Ycode range is carried over.
		If Ccode(0).Text <> Ccode(1).Text Then
			Ycode(0).Text = ""
			Ycode(1).Text = ""
			Ycode(2).Text = New String("*", Ycode(2).MaxLength)
			Yaddr(0).Text = ""
			Yaddr(1).Text = ""
		End If
	End Sub
	
	Private Sub PrtData()
		Dim rs As New ADODB.Recordset
		
		' Nothing happens while EidTam is empty.
		If Trim(EidTam.Text) = "" Then Exit Sub
		' Resetting KeyPr means the next activation puts the caret on Ccode(0).
		KeyPr = 0
		EntRec = ""
		Y(0) = Ycode(0).Text
		Y(1) = Ycode(1).Text
		Y(2) = Ycode(2).Text
		' Each triple goes through FixOria before use: width 4 for Y and T, and 10 for C.
		FixOria(Y(0), Y(1), Y(2), 4)
		T(0) = Tcode(0).Text
		T(1) = Tcode(1).Text
		T(2) = Tcode(2).Text
		FixOria(T(0), T(1), T(2), 4)
		C(0) = Ccode(0).Text
		C(1) = Ccode(1).Text
		C(2) = Ccode(2).Text
		FixOria(C(0), C(1), C(2), 10)
		If CheckSel = 0 Then
			If PopSelected = 1 Then
				PrtTEAYFE()
			Else 
				WrtTEAYFE()
			End If
		Else 
			EntSel = 39
			EntA3 = False
			EntAnt = 1
			EntShow = True
			EntPdf = False
			EntEtos(0) = Val(Etos.Text)
			EntApo = Val(Mon.Text)
			EntEos = 0
			EntAnal = False
			EntChgPg = False
			EntProst(0) = 0
			EntProst(1) = 0
			Sql = "Select Ccode From Company "
			If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
				Sql = Sql & " Where Ccode>='" & Replace(C(0), "'", "''") & "' And Ccode<='" & Replace(C(1), "'", "''") & "'"
				' The Like condition is added only when the pattern box differs from ten
				' asterisks. The range test always uses C(0) and C(1).
				If Ccode(2).Text <> New String("*", 10) Then Sql = Sql & " And Ccode Like '" & Replace(C(2), "'", "''") & "'"
			End If
			Sql = Sql & " Order By Cepon"
			rs.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
			If rs.RecordCount > 0 Then
				rs.MoveFirst()
				Do While rs.EOF = False
					' Each company code is padded with spaces to ten characters and appended. For
					' example, "A12" adds "A12" followed by seven spaces, so Ent receives
					' fixed-width codes.
					EntRec = EntRec & rs.Fields(0).Value & New String(" ", 10 - Len(rs.Fields(0).Value))
					rs.MoveNext()
				Loop
			End If
			rs.Close()
			' EntYpo and EntPar(0) carry the Y and T triples joined together. EntPar(1) is the
			' Apod index followed by the EidTam text; for example, 9 and "05" give "905".
			EntYpo = Y(0) & Y(1) & Y(2)
			EntRst = ""
			EntDates(0) = ""
			EntDates(1) = ""
			EntApodoxes = True
			EntPar(0) = T(0) & T(1) & T(2)
			EntPar(1) = Apod.SelectedIndex & EidTam.Text
			
			Ent.MdiParent = Main
			Ent.Show()
		End If
		rs = Nothing
		
	End Sub
End Class
