' Edits one weekly work schedule in the Orario table, in a mode read from Ergasia(4). Modes 1 and
' 4 insert, with 4 loading an existing schedule's times but not its code; mode 2 updates and mode
' 3 deletes the row whose code is Gcode(4). Load unpacks the row's fixed-width time strings into
' per-day boxes for two shifts and a break, and checks KinsIst and Ergaz for references that lock
' fields or block deletion. Each time box's Leave handler normalises its entry with FixOra, copies
' values across days and calls FixOrar to refresh the day count and net hours. SaveBut validates
' the boxes, packs them back into the same layout and runs the SQL through MisCon.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class OraDt
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Shared by Load and SaveBut for each query, and closed after each one so the next Open can
	''' reuse it.
	''' </summary>
	Dim AdoRslt As New ADODB.Recordset
	''' <summary>
	''' KeyPr holds the last key code from KeyDown, or 0 when that key was handled as navigation or
	''' save; FldCnt is filled by CountCtrls and passed to the navigation helpers.
	''' </summary>
	Dim KeyPr As Short, FldCnt As Short
	Dim Pos As Byte, I As Byte
	''' <summary>
	''' True when other tables reference this schedule; in update mode it locks the shift fields,
	''' and in delete mode it disables saving.
	''' </summary>
	Dim RecUsed As Boolean
	
	
	''' <summary>
	''' Focus moves back to the first editable field only when the last key was not one that KeyDown
	''' left unhandled, so reactivation after navigation or save does not steal focus. The code box
	''' is used only when it is enabled, which happens in insert and copy modes.
	''' </summary>
	Private Sub OraDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		If KeyPr = 0 Then
			If Not Ocode.Enabled Then
				Oper.Focus()
			Else
				Ocode.Focus()
			End If
		End If
	End Sub
	
	''' <summary>
	''' Attached in Load to every control, so that clicking inside the form activates it. Buttons
	''' and controls whose names start with "Find" are excluded.
	''' </summary>
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		
		Me.Activate()
		
	End Sub
	
	Private Sub OraDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Any error shows its number and description and then resumes at the next line, so a
		' failed step does not stop the rest of the load.
		On Error GoTo L0
		Dim I As Byte

		' GetNextControl with the form as parent walks the tab order through nested containers
		' too, so the list holds every control and not only top-level ones.
		Dim cl As New List(Of Control)
		Dim c As Control = Me.GetNextControl(Me, True)
		cl.Add(c)
		While c IsNot Nothing
			c = Me.GetNextControl(c, True)
			If c IsNot Nothing Then cl.Add(c)
		End While

		For Each c In cl
			AddHandler c.Click, AddressOf ForAll_Click
		Next

		KeyPr = 0
		RecUsed = False

		CountCtrls(Me, FldCnt)
		FindNextWind(False, Pos)
		' With no free slot the form is centred in the main client area; otherwise it takes the
		' stored slot position, which is held in twips and converted to pixels.
		If Pos = 255 Then
			Me.Left = CInt((MainClWid - Me.Width) / 2)
			Me.Top = CInt((MainClHei - Me.Height) / 2)
		Else
			Me.Left = CInt(VB6.TwipsToPixelsX(WinPos(1, Pos).Left))
			Me.Top = CInt(VB6.TwipsToPixelsY(WinPos(1, Pos).Top))
		End If

		FixColors(Me)

		' The mode sets both the button caption and the window title.
		Select Case Ergasia(4)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select
		Me.Text = SaveBut.Text & " Ωραρίων"

		If Ergasia(4) <> 1 Then
			' The code is quoted with single quotes doubled; the same escaping is used for every
			' literal in this form's SQL.
			AdoRslt.Open("Select * From Orario Where Ocode='" & Replace(Gcode(4), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				If Ergasia(4) <> 4 Then Ocode.Text = Trim(AdoRslt.Fields(0).Value)
				Oper.Text = Trim(AdoRslt.Fields(1).Value)
				Oparat.Text = Trim(AdoRslt.Fields(2).Value)
				Odial.Text = Trim(AdoRslt.Fields(3).Value)
				' OdialIncl.CheckState is read as a plain number from field 6, and SaveBut writes
				' the check state back as that number.
				OdialIncl.CheckState = AdoRslt.Fields(6).Value
				' Field 4 holds 140 characters: 7 days of 10 for the first shift, then 7 of 10 for
				' the second, each 10 being a 5-character start and a 5-character end. For day I =
				' 2 the first shift is read at characters 21 and 26 and the second at 91 and 96.
				' Field 5 holds the per-day breaks in the first 70-character layout.
				For I = 0 To 6
					Oapo1(I).Text = Trim(Mid(AdoRslt.Fields(4).Value, I * 10 + 1, 5))
					Oeos1(I).Text = Trim(Mid(AdoRslt.Fields(4).Value, I * 10 + 6, 5))
					Oapo2(I).Text = Trim(Mid(AdoRslt.Fields(4).Value, I * 10 + 71, 5))
					Oeos2(I).Text = Trim(Mid(AdoRslt.Fields(4).Value, I * 10 + 76, 5))
					OdialApo(I).Text = Trim(Mid(AdoRslt.Fields(5).Value, I * 10 + 1, 5))
					OdialEos(I).Text = Trim(Mid(AdoRslt.Fields(5).Value, I * 10 + 6, 5))
				Next I
				FixOrar()
			Else
				ErrMess(8, "", "", 0)
				' Close is queued with BeginInvoke so that it runs after Load returns rather than
				' inside it.
				Me.BeginInvoke(New MethodInvoker(AddressOf Close))
			End If
			AdoRslt.Close()
			If Ergasia(4) = 2 Then
				' Only KinsIst rows with IcalcType 0 count for locking in update mode. When any
				' exist, the shift times become read-only, and the break fields stay editable only
				' if the break does not extend the schedule.
				AdoRslt.Open("Select Top 1 * From KinsIst Where Iorario='" & Replace(Gcode(4), "'", "''") & "' And IcalcType=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				RecUsed = AdoRslt.RecordCount > 0
				AdoRslt.Close()
				If RecUsed Then
					Odial.Enabled = (OdialIncl.CheckState = System.Windows.Forms.CheckState.Unchecked)
					For I = 0 To 6
						Oapo1(I).Enabled = False
						Oapo2(I).Enabled = False
						Oeos1(I).Enabled = False
						Oeos2(I).Enabled = False
						OdialApo(I).Enabled = (OdialIncl.CheckState = System.Windows.Forms.CheckState.Unchecked)
						OdialEos(I).Enabled = (OdialIncl.CheckState = System.Windows.Forms.CheckState.Unchecked)
					Next I
					OdialIncl.Enabled = False
				End If
			End If
			If Ergasia(4) = 3 Then
				' Deletion is blocked if any Ergaz row uses this code or, failing that, any
				' KinsIst row of any type references it.
				AdoRslt.Open("Select Count(*) From Ergaz Where Eorario='" & Replace(Gcode(4), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
				If Not RecUsed Then
					AdoRslt.Open("Select Top 1 * From KinsIst Where Iorario='" & Replace(Gcode(4), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					RecUsed = AdoRslt.RecordCount > 0
					AdoRslt.Close()
				End If
			End If
		End If

		Ocode.Enabled = Ergasia(4) = 1 Or Ergasia(4) = 4
		KodBut.Enabled = Ergasia(4) = 1 Or Ergasia(4) = 4
		' When references exist, SaveBut stays enabled for insert, copy and update, and becomes
		' disabled only for delete.
		If RecUsed Then SaveBut.Enabled = Ergasia(4) <> 3
		On Error GoTo 0 : Exit Sub
L0:
		MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Down and Enter move to the next field and Up to the previous one, in tab order through
	''' Lbmodule. Escape closes the form, F1 opens help and F10 saves. Escape and F1 leave KeyCode
	''' non-zero, so Activated will not refocus afterwards.
	''' </summary>
	Private Sub OraDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Down, System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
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
		KeyPr = KeyCode
	End Sub
	
	Private Sub OraDt_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		' Zeroes the stored Top and Left of the slot this form used.
		If Pos <> 255 Then
			WinPos(1, Pos).Top = 0
			WinPos(1, Pos).Left = 0
		End If
		AdoRslt = Nothing
	End Sub
	
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		Dim IntLinkForm As New Norneto.InterLinks
		' Builds the pipe-separated menu for LbPopUp. PopSelected is the 1-based position of the
		' chosen entry, so 6 is the last entry and 0 means nothing was chosen.
		PopStr = "OnLine Βοήθεια|" & _
				"Εργατικά (Internet)|" & _
				"Ασφαλιστικά (Internet)|" & _
				"Συχνές Ερωτήσεις (Internet)|" & _
				"Εκπαιδευτικά Βίντεο (Internet)|" & _
				"Εξοδος|"
		LbPopUp.ShowDialog()
		If PopSelected = 6 Or PopSelected = 0 Then Exit Sub
		Select Case PopSelected
			Case 1
				LoadHelp()
			Case 2
				InterLink = 6
				IntLinkForm.MdiParent = Main
				IntLinkForm.Show()
			Case 3
				InterLink = 7
				IntLinkForm.MdiParent = Main
				IntLinkForm.Show()
			Case 4
				InterLink = 8
				IntLinkForm.MdiParent = Main
				IntLinkForm.Show()
			Case 5
				InterLink = 9
				InterVideo = True
                LoadHelp()
		End Select
		' Every choice above the first calls InterReport after opening its link or video.
		If PopSelected > 1 Then InterReport()
	End Sub
	
	''' <summary>
	''' Whenever a general break is entered, all per-day breaks are cleared, so the two kinds never
	''' coexist. When the break extends the schedule, the text must be "start-end". Each half is
	''' normalised separately by FixOra and then rejoined. Text with no dash is cleared, because
	''' FixOrar reads this field at fixed positions 1, 4, 7 and 10.
	''' </summary>
	Private Sub Odial_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Odial.Leave
		Dim I As Byte
		Dim szStr(1) As String
		If Trim(Odial.Text) <> "" Then
			For I = 0 To 6
				OdialApo(I).Text = ""
				OdialEos(I).Text = ""
			Next I
			If OdialIncl.CheckState = System.Windows.Forms.CheckState.Checked Then
				I = InStr(1, Odial.Text, "-")
				If I Then
					szStr(0) = Microsoft.VisualBasic.Left(Odial.Text, I - 1)
					szStr(1) = Microsoft.VisualBasic.Right(Odial.Text, Len(Odial.Text) - I)
					Odial.Text = szStr(0)
					FixOra(Odial, False)
					szStr(0) = Odial.Text
					Odial.Text = szStr(1)
					FixOra(Odial, False)
					szStr(1) = Odial.Text
					Odial.Text = szStr(0) & "-" & szStr(1)
				Else
					Odial.Text = ""
				End If
			End If
		End If
		FixOrar()
	End Sub
	
	Private Sub OdialApo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdialApo.Enter
		Dim Index As Short = OdialApo.GetIndex(eventSender)
		OdialApo(Index).SelectionStart = 0
		OdialApo(Index).SelectionLength = OdialApo(Index).MaxLength
	End Sub
	
	''' <summary>
	''' A day's break is kept only if that day has a first-shift start. A non-empty per-day break
	''' clears the general break in Odial.
	''' </summary>
	Private Sub OdialApo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdialApo.Leave
		Dim Index As Short = OdialApo.GetIndex(eventSender)
		FixOra(OdialApo(Index), False)
		If Oapo1(Index).Text = "" Then OdialApo(Index).Text = ""
		If Trim(OdialApo(Index).Text) <> "" Then Odial.Text = ""
		FixOrar()
	End Sub
	
	Private Sub OdialEos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdialEos.Enter
		Dim Index As Short = OdialEos.GetIndex(eventSender)
		OdialEos(Index).SelectionStart = 0
		OdialEos(Index).SelectionLength = OdialEos(Index).MaxLength
	End Sub
	
	''' <summary>
	''' Follows the same rules as OdialApo_Leave for the end of a day's break.
	''' </summary>
	Private Sub OdialEos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdialEos.Leave
		Dim Index As Short = OdialEos.GetIndex(eventSender)
		FixOra(OdialEos(Index), False)
		If Oapo1(Index).Text = "" Then OdialEos(Index).Text = ""
		If Trim(OdialEos(Index).Text) <> "" Then Odial.Text = ""
		FixOrar()
	End Sub
	
	Private Sub Oapo1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo1.Enter
		Dim Index As Short = Oapo1.GetIndex(eventSender)
		Oapo1(Index).SelectionStart = 0
		Oapo1(Index).SelectionLength = Oapo1(Index).MaxLength
	End Sub
	
	''' <summary>
	''' When a day's first-shift start equals the previous day's, the previous day's break times are
	''' copied over. Totals are recomputed before the Monday-to-Friday copy below, so the copied
	''' days count at the next recalculation.
	''' </summary>
	Private Sub Oapo1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo1.Leave
		Dim Index As Short = Oapo1.GetIndex(eventSender)
		FixOra(Oapo1(Index), True)
		If Index >= 1 Then
			If Oapo1(Index - 1).Text = Oapo1(Index).Text Then
				OdialApo(Index).Text = OdialApo(Index - 1).Text
				OdialEos(Index).Text = OdialEos(Index - 1).Text
			End If
		End If
		FixOrar()
		' Day 0's value fills only days 1 to 4, and only where they are empty. Nothing is filled
		' when day 0 holds the literal values ΡΕΠΟ or ΑΡΓΙΑ.
		If Index = 0 Then
			For I = 1 To 4
				If Trim(Oapo1(I).Text) = "" And Trim(Oapo1(0).Text) <> "ΡΕΠΟ" And Trim(Oapo1(0).Text) <> "ΑΡΓΙΑ" Then Oapo1(I).Text = Oapo1(0).Text
			Next I
		End If
	End Sub
	
	Private Sub Oapo2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo2.Enter
		Dim Index As Short = Oapo2.GetIndex(eventSender)
		Oapo2(Index).SelectionStart = 0
		Oapo2(Index).SelectionLength = Oapo2(Index).MaxLength
	End Sub
	
	''' <summary>
	''' Handles the second-shift start like Oapo1_Leave, but without copying breaks from the
	''' previous day.
	''' </summary>
	Private Sub Oapo2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapo2.Leave
		Dim Index As Short = Oapo2.GetIndex(eventSender)
		FixOra(Oapo2(Index), True)
		FixOrar()
		If Index = 0 Then
			For I = 1 To 4
				If Trim(Oapo2(I).Text) = "" And Trim(Oapo2(0).Text) <> "ΡΕΠΟ" And Trim(Oapo2(0).Text) <> "ΑΡΓΙΑ" Then Oapo2(I).Text = Oapo2(0).Text
			Next I
		End If
	End Sub
	
	Private Sub OdialIncl_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdialIncl.CheckStateChanged
		If OdialIncl.CheckState = System.Windows.Forms.CheckState.Checked Then OdialIncl.Text = "Το διάλειμμα παρατείνει το ωράριο" Else OdialIncl.Text = "Το διάλειμμα ΔΕΝ παρατείνει το ωράριο"
		' Re-running Odial_Leave normalises or clears the general break for the new meaning and
		' refreshes the totals.
		Odial_Leave(Odial, New System.EventArgs())
	End Sub

    Private Sub Oeos1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos1.Enter
        Dim Index As Short = Oeos1.GetIndex(eventSender)
        Oeos1(Index).SelectionStart = 0
        Oeos1(Index).SelectionLength = Oeos1(Index).MaxLength
    End Sub

	
	''' <summary>
	''' Here the copy to days 1 to 4 happens before FixOrar, so those days are counted at once.
	''' </summary>
	Private Sub Oeos1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos1.Leave
		Dim Index As Short = Oeos1.GetIndex(eventSender)
		FixOra(Oeos1(Index), False)
		If Index = 0 Then
			For I = 1 To 4
				If Trim(Oeos1(I).Text) = "" And Trim(Oeos1(0).Text) <> "ΡΕΠΟ" And Trim(Oeos1(0).Text) <> "ΑΡΓΙΑ" Then Oeos1(I).Text = Oeos1(0).Text
			Next I
		End If
		FixOrar()
	End Sub
	
	Private Sub Oeos2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos2.Enter
		Dim Index As Short = Oeos2.GetIndex(eventSender)
		Oeos2(Index).SelectionStart = 0
		Oeos2(Index).SelectionLength = Oeos2(Index).MaxLength
	End Sub
	
	Private Sub Oeos2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oeos2.Leave
		Dim Index As Short = Oeos2.GetIndex(eventSender)
		FixOra(Oeos2(Index), False)
		If Index = 0 Then
			For I = 1 To 4
				If Trim(Oeos2(I).Text) = "" And Trim(Oeos2(0).Text) <> "ΡΕΠΟ" And Trim(Oeos2(0).Text) <> "ΑΡΓΙΑ" Then Oeos2(I).Text = Oeos2(0).Text
			Next I
		End If
		FixOrar()
	End Sub
	
	''' <summary>
	''' Also reached from F10, so the Enabled check is repeated here to honour the delete lock set
	''' in Load.
	''' </summary>
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		If Not SaveBut.Enabled Then Exit Sub
		Dim RecIDS As String = ""
		Dim DialRecIDs As String = ""
		Dim HasRec As Boolean
		HasRec = False
		Dim SndErr As Boolean = False
		' Deletion skips validation. For the rest, any start without an end fails, as do minutes
		' above 60 in characters 4 and 5, and a same-hour pair whose end minutes are not later
		' than the start. A code, a description and at least one shift start on some day are
		' required. All failures show message 11.
		If Ergasia(4) <> 3 Then
			For I = 0 To 6
				If (Trim(Oapo1(I).Text) <> "" And Trim(Oeos1(I).Text) = "") Or (Trim(Oapo2(I).Text) <> "" And Trim(Oeos2(I).Text) = "") Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				If Val(Mid(Oapo1(I).Text, 4, 2)) > 60 Or Val(Mid(Oeos1(I).Text, 4, 2)) > 60 Or Val(Mid(Oapo2(I).Text, 4, 2)) > 60 Or Val(Mid(Oeos2(I).Text, 4, 2)) > 60 Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				' The order is checked only within the same hour. When the start hour is greater,
				' the pair is accepted, because FixOrar treats that case as running past midnight.
				If Trim(Oapo1(I).Text) <> "" And ((Val(Mid(Oapo1(I).Text, 1, 2)) = Val(Mid(Oeos1(I).Text, 1, 2)) And Val(Mid(Oapo1(I).Text, 4, 2)) >= Val(Mid(Oeos1(I).Text, 4, 2)))) Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				If Trim(Oapo2(I).Text) <> "" And ((Val(Mid(Oapo2(I).Text, 1, 2)) = Val(Mid(Oeos2(I).Text, 1, 2)) And Val(Mid(Oapo2(I).Text, 4, 2)) >= Val(Mid(Oeos2(I).Text, 4, 2)))) Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				If Trim(Oapo1(I).Text) <> "" Or Trim(Oapo2(I).Text) <> "" Then HasRec = True
				If Trim(OdialApo(I).Text) <> "" And Trim(OdialEos(I).Text) = "" Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				If Val(Mid(OdialApo(I).Text, 4, 2)) > 60 Or Val(Mid(OdialEos(I).Text, 4, 2)) > 60 Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
				If Trim(OdialApo(I).Text) <> "" And ((Val(Mid(OdialApo(I).Text, 1, 2)) = Val(Mid(OdialEos(I).Text, 1, 2)) And Val(Mid(OdialApo(I).Text, 4, 2)) >= Val(Mid(OdialEos(I).Text, 4, 2)))) Then
					ErrMess(11, "", "", 0)
					Exit Sub
				End If
			Next I
			If Trim(Ocode.Text) = "" Or Trim(Oper.Text) = "" Or Not HasRec Then
				ErrMess(11, "", "", 0)
				Exit Sub
			End If
		End If
		On Error GoTo L0
		For I = 0 To 6
			' Each value is padded to 5 characters. This builds the 7-day first-shift block and
			' the break block in the same offsets that Load reads with Mid.
			RecIDS = RecIDS & Oapo1(I).Text & New String(" ", 5 - Len(Oapo1(I).Text)) & Oeos1(I).Text & New String(" ", 5 - Len(Oeos1(I).Text))
			DialRecIDs = DialRecIDs & OdialApo(I).Text & New String(" ", 5 - Len(OdialApo(I).Text)) & OdialEos(I).Text & New String(" ", 5 - Len(OdialEos(I).Text))
		Next I
		For I = 0 To 6
			' Appending the second shifts makes RecIDS 140 characters, matching field 4's layout.
			RecIDS = RecIDS & Oapo2(I).Text & New String(" ", 5 - Len(Oapo2(I).Text)) & Oeos2(I).Text & New String(" ", 5 - Len(Oeos2(I).Text))
		Next I
		Select Case Ergasia(4)
			Case 1, 4
				' HasRec is reused here to mean "skip the insert". It is set only when a schedule
				' with identical hours exists and the user answers No.
				HasRec = False
				AdoRslt.Open("Select Ocode From Orario Where Oores='" & Replace(RecIDS, "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If AdoRslt.RecordCount > 0 Then
					AdoRslt.MoveFirst()
					HasRec = MsgBox("Υπάρχει ωράριο με κωδικό " & AdoRslt.Fields(0).Value & " με τις ίδιες ώρες εργασίας. Θέλετε να καταxωρίζετε το τρέχων;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No
				End If
				AdoRslt.Close()
				' An empty extra text or break is stored as a single space rather than an empty
				' string.
				If Not HasRec Then MisCon.Execute("Insert Into Orario (Ocode,Oper,Oparat,Odial,Oores,OdialOres,OdialIncl) Values ('" & Replace(Ocode.Text, "'", "''") & "','" & Replace(Oper.Text, "'", "''") & "','" & IIf(Oparat.Text <> "", Replace(Oparat.Text, "'", "''"), " ") & "','" & IIf(Odial.Text <> "", Replace(Odial.Text, "'", "''"), " ") & "','" & Replace(RecIDS, "'", "''") & "','" & Replace(DialRecIDs, "'", "''") & "'," & OdialIncl.CheckState & ")", , ADODB.CommandTypeEnum.adCmdText)
			Case 2
                MisCon.Execute("Update Orario Set Oper='" & Replace(Oper.Text, "'", "''") & "',Oparat='" & IIf(Oparat.Text <> "", Replace(Oparat.Text, "'", "''"), " ") & "',Odial='" & IIf(Odial.Text <> "", Replace(Odial.Text, "'", "''"), " ") & "',Oores='" & Replace(RecIDS, "'", "''") & "',OdialOres='" & Replace(DialRecIDs, "'", "''") & "',OdialIncl=" & OdialIncl.CheckState & " Where Ocode='" & Replace(Ocode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
			Case 3
                MisCon.Execute("Delete From Orario Where Ocode='" & Replace(Ocode.Text, "'", "''") & "'", , ADODB.CommandTypeEnum.adCmdText)
		End Select
		On Error GoTo 0
        If Not SndErr Then Me.Close()
        Exit Sub
L0:
		' One specific error number maps to message 7; any other error shows its number and text.
		' SndErr keeps the form open after any failure, and Resume Next continues with the
		' following statement.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(CStr(Err.Number) & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		SndErr = True
		Resume Next
	End Sub
	
	Private Sub LoadHelp()
		HlpFlName = "OraDt"
		HlpScrName = "Διαχείριση Ωραρίων"
		' When MasterCode is set, the help editor opens instead of the viewer, both as MDI
		' children of Main.
		If MasterCode Then
            HelpEdit.MdiParent = Main
            HelpEdit.Show()
		Else
            HelpShow.MdiParent = Main
            HelpShow.Show()
		End If
	End Sub
	
	''' <summary>
	''' Proposes the first unused four-digit code, starting from the row count plus one. With 12
	''' rows it tries "0013", then "0014" if that is taken, and so on. If it reaches 10000 without a
	''' free code, Ocode is left unchanged.
	''' </summary>
	Private Sub KodBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KodBut.Click
		Dim NewKodos As String
		Dim Nkod As Integer
		Dim Test As New ADODB.Recordset
		NewKodos = ""
		Nkod = 0
		Test.Open("Select Count(*) From Orario", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		Nkod = Test.Fields(0).Value + 1
		Test.Close()
		Do While Nkod < 10000
			NewKodos = New String("0", 4 - Len(CStr(Nkod)))
			NewKodos = NewKodos & Nkod
			Test.Open("Select Count(*) From Orario Where Ocode='" & NewKodos & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			Dim stopgo As Boolean = (Test.Fields(0).Value <> 0)
			Test.Close()
			If Not stopgo Then Exit Do
			Nkod = Nkod + 1
		Loop 
		If Nkod >= 10000 Then NewKodos = ""
		If NewKodos <> "" Then
			Ocode.Text = NewKodos
			Oper.Focus()
		Else
			Exit Sub
		End If
		Test = Nothing
	End Sub
	
	''' <summary>
	''' Writes the number of days with at least one complete shift to HmStr, and the net hours of
	''' the week to OrStr. Times are held in hundredths of an hour, and an end hour below the start
	''' hour is taken as the next day. For example, 22:00 to 06:00 becomes 30 − 22 = 8, stored as
	''' 800 and shown as "8.00".
	''' </summary>
	Private Sub FixOrar()
		Dim RecTime(1) As Short
		Dim I As Byte
		Dim HrApo As Integer, HrEos As Integer
		Dim HmApo As Integer, HmEos As Integer
		Dim SpliStr(6, 5) As String
		RecTime(0) = 0
		RecTime(1) = 0
		' The general break counts only when it extends the schedule. It is read as "HH:MM-HH:MM",
		' so 12:00-12:30 gives 0.5 × 100 = 50, which is later subtracted once per counted day.
		If OdialIncl.CheckState = System.Windows.Forms.CheckState.Checked And Trim(Odial.Text) <> "" Then
			HrApo = Val(Mid(Odial.Text, 1, 2))
			HmApo = Val(Mid(Odial.Text, 4, 2))
			HrEos = Val(Mid(Odial.Text, 7, 2))
			HmEos = Val(Mid(Odial.Text, 10, 2))
			If HrApo > HrEos Then HrEos = HrEos + 24
			RecTime(0) = ((HrEos - HrApo) + ((HmEos - HmApo) / 60)) * 100
		End If
		For I = 0 To 6
			SpliStr(I, 0) = Oapo1(I).Text
			SpliStr(I, 1) = Oeos1(I).Text
			SpliStr(I, 2) = Oapo2(I).Text
			SpliStr(I, 3) = Oeos2(I).Text
			SpliStr(I, 4) = OdialApo(I).Text
			SpliStr(I, 5) = OdialEos(I).Text
		Next I
		Dim Counter As Short = 0
		Dim Totals As Short = 0
		For I = 0 To 6
			If (Trim(SpliStr(I, 0)) <> "" And Trim(SpliStr(I, 1)) <> "") Or (Trim(SpliStr(I, 2)) <> "" And Trim(SpliStr(I, 3)) <> "") Then
				Counter = Counter + 1
				If Trim(SpliStr(I, 0)) <> "" And Trim(SpliStr(I, 1)) <> "" Then
					HrApo = Val(Mid(SpliStr(I, 0), 1, 2))
					HmApo = Val(Mid(SpliStr(I, 0), 4, 2))
					HrEos = Val(Mid(SpliStr(I, 1), 1, 2))
					HmEos = Val(Mid(SpliStr(I, 1), 4, 2))
					If HrApo > HrEos Then HrEos = HrEos + 24
					Totals = Totals + ((HrEos - HrApo) + ((HmEos - HmApo) / 60)) * 100
				End If
				If Trim(SpliStr(I, 2)) <> "" And Trim(SpliStr(I, 3)) <> "" Then
					HrApo = Val(Mid(SpliStr(I, 2), 1, 2))
					HmApo = Val(Mid(SpliStr(I, 2), 4, 2))
					HrEos = Val(Mid(SpliStr(I, 3), 1, 2))
					HmEos = Val(Mid(SpliStr(I, 3), 4, 2))
					If HrApo > HrEos Then HrEos = HrEos + 24
					Totals = Totals + ((HrEos - HrApo) + ((HmEos - HmApo) / 60)) * 100
				End If
				' The per-day break is reset for each day, and it counts only when both ends are
				' set and breaks extend the schedule.
				RecTime(1) = 0
				If Trim(SpliStr(I, 4)) <> "" And Trim(SpliStr(I, 5)) <> "" And OdialIncl.CheckState = System.Windows.Forms.CheckState.Checked Then
					HrApo = Val(Mid(SpliStr(I, 4), 1, 2))
					HmApo = Val(Mid(SpliStr(I, 4), 4, 2))
					HrEos = Val(Mid(SpliStr(I, 5), 1, 2))
					HmEos = Val(Mid(SpliStr(I, 5), 4, 2))
					If HrApo > HrEos Then HrEos = HrEos + 24
					RecTime(1) = ((HrEos - HrApo) + ((HmEos - HmApo) / 60)) * 100
				End If
				' Both break values are taken off only for days that have a complete shift.
				Totals = Totals - RecTime(0) - RecTime(1)
			End If
		Next I
		HmStr.Text = CStr(Counter)
		' Dividing by 100 turns hundredths back into hours, so 800 + 800 − 100 shows as "15.00".
		OrStr.Text = Format(Totals / 100, "##0.00")
	End Sub
End Class
