' Handles the events of a print-options form whose code fields come in indexed sets: indexes 0 and
' 1 hold exact codes that are looked up, and index 2 is a pattern padded with '*'. Lookup fields
' resolve on Leave by querying MisCon and filling a companion description box, clearing both when
' nothing matches, and most paths then call FixAll. The list buttons load rows into a
' pipe-delimited string, show Lbscroll centred in the main client area and raise a Press flag. On
' the next Activated, that flag copies ScrStr into the matching stored string. The F3 path works
' the other way: a Find button focuses a field and raises F3, and Activated then copies the pick
' from Gcode into that field and replays its Leave handler.
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form

	Public WithEvents PrtEidSkop As System.Windows.Forms.CheckBox
	Public WithEvents Eidos As System.Windows.Forms.ComboBox
	Public WithEvents KatEisf As System.Windows.Forms.CheckBox
	Public WithEvents ErgBut As System.Windows.Forms.Button

	''' <summary>
	''' Lists the employees of the company in Ccode(0) as "code name|" entries, e.g. rows (1, X) and
	''' (2, Y) give "1 X|2 Y|". ErgPress stays raised only when the list is shown, so the next
	''' Activated copies ScrStr into ErgStr; with no rows the flag is lowered again.
	''' </summary>
	Private Sub ErgBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgBut.Click
		Dim Rs As New ADODB.Recordset
		Dim Lf, Tp As Integer
		Dim Prompt As String = "Επιλογή Εργαζομένων"

		ErgPress = True
		Dim Str As String = ""

		' Single quotes in the company code are doubled so the text stays inside the SQL literal.
		Rs.Open("Select Eepon,Eonoma From Ergaz Where Ccode='" & Replace(Ccode(0).Text, "'", "''") & "' Order By Eepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		' With a static cursor RecordCount is filled, and the loop runs only when at least one row
		' exists, so the first read never meets EOF.
		If Rs.RecordCount > 0 Then
			Rs.MoveFirst()
			Do
				Str = Str & Trim(Rs.Fields(0).Value) & " " & Trim(Rs.Fields(1).Value) & "|"
				Rs.MoveNext()
			Loop Until Rs.EOF
		End If
		Rs.Close()
		Rs = Nothing
		If Str <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			' Centres the list in the main client area: with MainClWid 800 and a list width of
			' 300, Lf is 250. An odd difference such as 501 gives 250.5, which is rounded to even,
			' 250, when stored in the integer.
			Lf = (MainClWid - Lbscroll.Width) / 2
			Tp = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(Lf, Tp, Prompt, Str, True)
		Else
			ErgPress = False
		End If
		' With KeyPr at F4, neither the F3 branch nor the KeyPr = 0 refocus in Activated applies
		' when the list closes.
		KeyPr = System.Windows.Forms.Keys.F4

	End Sub

	''' <summary>
	''' Follows the same pattern as ErgBut_Click, but for companies: it lists names only, ordered by
	''' Cepon, and CompPress feeds CompStr.
	''' </summary>
	Private Sub Epilbut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Epilbut.Click
		Dim Lf, Tp As Short
		Dim Prompt As String
		Dim Rs As ADODB.Recordset = New ADODB.Recordset
		Prompt = ""

		CompPress = True
		Rs.Open("Select Cepon From Company Order By Cepon", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			Rs.MoveFirst()
			Do
				Prompt = Prompt & Trim(Rs.Fields(0).Value) & "|"
				Rs.MoveNext()
			Loop Until Rs.EOF
		End If
		Rs.Close()
		If Prompt <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			Lf = (MainClWid - Lbscroll.Width) / 2
			Tp = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(Lf, Tp, "Επιλογή Εταιρειών", Prompt, True)
		Else
			CompPress = False
		End If

		KeyPr = System.Windows.Forms.Keys.F4
		Rs = Nothing
	End Sub
	Private Sub Kad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Kad.Leave
		' Any other value, including an empty box, is replaced by 9980.
		If Kad.Text <> "9980" And Kad.Text <> "9981" And Kad.Text <> "9982" Then
			Kad.Text = "9980"
		End If

	End Sub
	''' <summary>
	''' Checking forces Apod to item 9 and locks it; unchecking only re-enables Apod and leaves item
	''' 9 selected.
	''' </summary>
	Private Sub PrtEidSkop_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtEidSkop.CheckStateChanged
		If PrtEidSkop.CheckState = CheckState.Checked Then
			Apod.SelectedIndex = 9
		End If
		Apod.Enabled = PrtEidSkop.CheckState = CheckState.Unchecked
	End Sub
	Private Sub TamBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TamBut.Click
		Dim Lf, Tp As Short
		Dim Prompt As String
		Dim Rs As ADODB.Recordset = New ADODB.Recordset
		Prompt = ""

		TamPress = True
		' Only Codes rows whose Ccode starts with 10 are read. They are ordered by, and cut to,
		' the first Codes(10).FldLen(0) characters of Cline, so each list entry is that leading
		' part, trimmed.
		Rs.Open("Select Cline From Codes Where Left(Ccode,2)='10' Order By Left(Cline," & Codes(10).FldLen(0) & ")", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			Rs.MoveFirst()
			Do
				Prompt = Prompt & Trim(Microsoft.VisualBasic.Left(Rs.Fields(0).Value, Codes(10).FldLen(0))) & "|"
				Rs.MoveNext()
			Loop Until Rs.EOF
		End If
		Rs.Close()
		Rs = Nothing
		If Prompt <> "" Then
			Lbscroll.MdiParent = Main
			Lbscroll.Show()
			Lf = (MainClWid - Lbscroll.Width) / 2
			Tp = (MainClHei - Lbscroll.Height) / 2
			Lbscroll.InitScroll(Lf, Tp, "Επιλογή Ταμείων", Prompt, True)
		Else
			TamPress = False
		End If
		KeyPr = System.Windows.Forms.Keys.F4
		Rs = Nothing
	End Sub
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Enter
		Dim Index As Short = Ccode.GetIndex(eventSender)
		If Index <> 2 Then Return
		Ccode(2).SelectionStart = 0
		Ccode(2).SelectionLength = Ccode(2).MaxLength
	End Sub
	Private Sub EidTam_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EidTam.Leave
		Dim Rs As New ADODB.Recordset
		' The key is 10 followed by the trimmed text, e.g. 05 looks up Ccode 1005. On a hit,
		' EidPer gets the part of Cline that starts at Codes(10).FldStart(0) and is
		' Codes(10).FldLen(0) long; an unknown code clears both boxes.
		Rs.Open("Select Cline From Codes Where Ccode='10" & Replace(Trim(EidTam.Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			EidPer.Text = Mid(Rs.Fields(0).Value, Codes(10).FldStart(0), Codes(10).FldLen(0))
		Else
			EidTam.Text = ""
			EidPer.Text = ""
		End If
		Rs.Close()
		Rs = Nothing
	End Sub
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		' After FixNumTxt, any text shorter than four characters, such as 24 or an empty box,
		' becomes the year of Sdate.
		If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Index As Short = Mon.GetIndex(eventSender)
		Mon(Index).SelectionStart = 0
		Mon(Index).SelectionLength = Mon(Index).MaxLength
	End Sub
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		FixNumTxt(Mon(Index), 0, False)
		' Val of an empty box is 0, so a blank box, 0 and any value above 12, such as 13, all
		' become the month of Sdate.
		If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
		' When TamSel is 9, CheckTSMEDE runs again after each month change, as it does after
		' leaving Apod.
		If TamSel = 9 Then CheckTSMEDE()
	End Sub
	Private Sub Prost_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Prost.Enter
		Prost.SelectionStart = 0
		Prost.SelectionLength = Prost.MaxLength
	End Sub
	Private Sub Prost_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Prost.Leave
		FixNumTxt(Prost, 4, False)
	End Sub
	Private Sub Ycode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Enter
		Dim Index As Short = Ycode.GetIndex(eventSender)
		If Index <> 2 Then Return
		Ycode(2).SelectionStart = 0
		Ycode(2).SelectionLength = Ycode(2).MaxLength
	End Sub
	Private Sub Tcode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Enter
		Dim Index As Short = Tcode.GetIndex(eventSender)
		If Index <> 2 Then Return
		Tcode(2).SelectionStart = 0
		Tcode(2).SelectionLength = Tcode(2).MaxLength
	End Sub
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnable = True
		If TamSel = 9 Then CheckTSMEDE()
	End Sub
	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		' KeysEnable stays False from the moment the drop-down opens until the box loses focus;
		' Plhr follows the same pairing.
		KeysEnable = False
	End Sub
	Private Sub Plhr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Plhr.Leave
		KeysEnable = True
	End Sub
	Private Sub Plhr_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Plhr.DropDown
		KeysEnable = False
	End Sub
	''' <summary>
	''' Indexes 0 and 1 resolve an exact company code to its Cepon in the box of the same index. An
	''' empty box clears Cepon, and an unknown code clears both boxes. Exit Select leaves only the
	''' Select, so FixAll still runs on every path.
	''' </summary>
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		Dim Index As Short = Ccode.GetIndex(eventSender)
		Dim Rs As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				If Trim(Ccode(Index).Text) = "" Then
					Cepon(Index).Text = ""
					Exit Select
				End If
				Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Cepon(Index).Text = Rs.Fields(0).Value
				Else
					Ccode(Index).Text = ""
					Cepon(Index).Text = ""
				End If
				Rs.Close()
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				' Pads the pattern to 10 characters with *, e.g. 12 becomes 12********. Text
				' longer than 10 would make the count negative, and the String constructor would
				' throw.
				Ccode(2).Text = Ccode(2).Text & New String("*"c, 10 - Len(Ccode(2).Text))
		End Select
		FixAll()
		Rs = Nothing
	End Sub
	Private Sub Ycode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ycode.Leave
		Dim Index As Short = Ycode.GetIndex(eventSender)
		Dim Rs As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				If Trim(Ycode(Index).Text) = "" Then
					Yaddr(Index).Text = ""
					' Unlike Ccode_Leave, an empty box returns here before FixAll.
					Exit Sub
				End If
				' The code is matched together with the company code in the Ccode box of the same
				' index, so that company must be filled in for a hit.
				Rs.Open("Select Yaddr From Ypo Where Ccode='" & Replace(Trim(Ccode(Index).Text), "'", "''") & "' And Ycode='" & Replace(Trim(Ycode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Yaddr(Index).Text = Rs.Fields(0).Value
				Else
					Ycode(Index).Text = ""
					Yaddr(Index).Text = ""
				End If
				Rs.Close()
			Case 2
				Ycode(2).Text = Trim(Ycode(2).Text)
				' Pads to 4 characters, e.g. 7 becomes 7***.
				Ycode(2).Text = Ycode(2).Text & New String("*"c, 4 - Len(Ycode(2).Text))
		End Select
		FixAll()
		Rs = Nothing
	End Sub
	Private Sub Tcode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Tcode.Leave
		Dim Index As Short = Tcode.GetIndex(eventSender)
		Dim Rs As New ADODB.Recordset
		Select Case Index
			Case 0, 1
				If Trim(Tcode(Index).Text) = "" Then
					Tper(Index).Text = ""
					Exit Sub
				End If
				Rs.Open("Select Tper From Tam Where Tcode='" & Replace(Trim(Tcode(Index).Text), "'", "''") & "' And Tcode='" & Replace(Trim(Tcode(Index).Text), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					' The description is trimmed here, unlike the Cepon and Yaddr lookups.
					Tper(Index).Text = Trim(Rs.Fields(0).Value)
				Else
					Tcode(Index).Text = ""
					Tper(Index).Text = ""
				End If
				Rs.Close()
			Case 2
				Tcode(2).Text = Trim(Tcode(2).Text)
				' Pads to 10 characters with *, as for Ccode(2).
				Tcode(2).Text = Tcode(2).Text & New String("*"c, 10 - Len(Tcode(2).Text))
		End Select
		FixAll()
		Rs = Nothing
	End Sub
	Private Sub PrtTam_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
		' CompSel is raised on every close, whichever way the close started.
		CompSel = True
	End Sub
	Private Sub Exodos()
		Me.Close()
	End Sub
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		' The index is the fifth character of the button name, e.g. Find3 gives 3 and focuses
		' Ycode(1); only one character is read. The F3 key event then starts the lookup from the
		' field just focused.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 1))
		If Index <= 1 Then Ccode(Index).Focus()
		If Index = 2 Or Index = 3 Then Ycode(Index - 2).Focus()
		If Index = 4 Or Index = 5 Then Tcode(Index - 4).Focus()
		If Index = 6 Then EidTam.Focus()
		If Index = 7 Or Index = 8 Then Ecode(Index - 7).Focus()
		PrtTam_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	Private Sub PrtTam_MouseUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
		' MouseButtons.Right is &H200000, so the integer division gives 2 for the right button and
		' 1 for the left.
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim X As Single = eventArgs.X
		Dim Y As Single = eventArgs.Y

		' The menu appears only when the first two toolbar items are both visible.
		If Button = 2 And Tools.Items(0).Visible = True And Tools.Items(1).Visible = True Then
			If TamSel <> 14 Then
				PopStr = "Εκτύπωση|Αρχείο|Εξοδος|"
			Else
				PopStr = "Εκτύπωση|Ηλεκτρονική Αποστολή|Εξοδος|"
			End If
			LbPopUp.ShowDialog()
			' A PopSelected of 0 or 3 ends here; any other value calls PrtData.
			If PopSelected = 3 Or PopSelected = 0 Then Exit Sub
			PrtData()
		End If
	End Sub
	''' <summary>
	''' Runs on every activation that is not minimized. With KeyPr at F3, it takes the pick left in
	''' Gcode for the focused field and replays that field's Leave handler to resolve it. It then
	''' moves focus on: from index 0 to index 1, and otherwise to index 2.
	''' </summary>
	Private Sub PrtTam_Activated(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Activated

		If WindowState = FormWindowState.Minimized Then Exit Sub
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			Dim Lf As Short
			' Only the first five letters of the control name are compared, which is why EidTam is
			' matched as EidTa.
			Select Case Microsoft.VisualBasic.Left(ActiveControl.Name, 5)
				Case "Ccode"
					Lf = Ccode.GetIndex(ActiveControl)
					If Trim(Gcode(0)) <> "" Then
						Ccode(Lf).Text = Trim(Gcode(0))
						Ccode_Leave(Ccode(Lf), New System.EventArgs())
					End If
					If Lf = 0 Then
						Ccode(1).Focus()
					Else
						Ccode(2).Focus()
					End If
				Case "Ycode"
					Lf = Ycode.GetIndex(ActiveControl)
					' Gcode(5) holds the company code in characters 1 to 10 and the branch code in
					' characters 11 to 14. The pick is taken only when its company matches
					' Ccode(0); otherwise the text and focus stay unchanged.
					If Trim(Microsoft.VisualBasic.Left(Gcode(5), 10)) = Trim(Ccode(0).Text) Then
						Ycode(Lf).Text = Trim(Mid(Gcode(5), 11, 4))
						Ycode_Leave(Ycode(Lf), New System.EventArgs())
						If Lf = 0 Then
							Ycode(1).Focus()
						Else
							Ycode(2).Focus()
						End If
					End If
				Case "Tcode"
					Lf = Tcode.GetIndex(ActiveControl)
					If Trim(Gcode(9)) <> "" Then
						Tcode(Lf).Text = Trim(Gcode(9))
						Tcode_Leave(Tcode(Lf), New System.EventArgs())
					End If
					If Lf = 0 Then
						Tcode(1).Focus()
					Else
						Tcode(2).Focus()
					End If
				Case "EidTa"
					If Trim(Gcode(1)) <> "" Then
						EidTam.Text = Trim(Gcode(1))
						EidTam_Leave(EidTam, New System.EventArgs())
					End If
					If SumYpo.Visible Then
						SumYpo.Focus()
					Else
						Ccode(0).Focus()
					End If
				Case "Ecode"
					Lf = Ecode.GetIndex(ActiveControl)
					' Gcode(11) is split the same way, with the code in characters 11 to 20.
					If Trim(Microsoft.VisualBasic.Left(Gcode(11), 10)) = Trim(Ccode(0).Text) Then
						Ecode(Lf).Text = Trim(Mid(Gcode(11), 11, 10))
						Ecode_Leave(Ecode(Lf), New System.EventArgs())
						If Lf = 0 Then
							Ecode(1).Focus()
						Else
							Ecode(2).Focus()
						End If
					End If
			End Select
			KeyPr = -1 ' The pick is taken once, not again at a later activation.
		End If

		' A Press flag raised by a list button hands ScrStr to the matching string once, and the
		' flag is then lowered.
		If CompPress Then CompStr = ScrStr : CompPress = False
		If TamPress Then TamStr = ScrStr : TamPress = False
		If ErgPress Then ErgStr = ScrStr : ErgPress = False
		If KeyPr = 0 Then Ccode(0).Focus()

	End Sub
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And TypeOf sender Is System.Windows.Forms.Button = False Then
			Me.Activate()
		End If
	End Sub
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		Me.Activate()
	End Sub

End Class
