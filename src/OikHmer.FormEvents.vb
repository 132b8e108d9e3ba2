' Shows the month and year from OikDt as a six-week grid of 42 day slots, each with a check box
' and two time boxes, and writes the user's choices back to shared state. On load the grid starts
' on the Monday on or before the 1st. Slots are filled from Wores, which is stored per slot, and
' from Whmer, which holds one check-state digit per day of the month. Slots outside the month, or
' rejected by EnergDay, are disabled. Edits recount through DaysCount, and saving checks that each
' checked day has both times before writing Wores and Whmer and closing.
Imports VB = Microsoft.VisualBasic

Partial Public Class OikHmer
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	Public WithEvents Xhmer41 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer40 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer39 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer38 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer37 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer36 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer35 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer34 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer33 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer32 As System.Windows.Forms.CheckBox
	Public WithEvents Xhmer31 As System.Windows.Forms.CheckBox
	Public WithEvents Xora141 As System.Windows.Forms.TextBox
	Public WithEvents Xora241 As System.Windows.Forms.TextBox
	Public WithEvents Xora140 As System.Windows.Forms.TextBox
	Public WithEvents Xora240 As System.Windows.Forms.TextBox
	Public WithEvents Xora139 As System.Windows.Forms.TextBox
	Public WithEvents Xora239 As System.Windows.Forms.TextBox
	Public WithEvents Xora138 As System.Windows.Forms.TextBox
	Public WithEvents Xora238 As System.Windows.Forms.TextBox
	Public WithEvents Xora137 As System.Windows.Forms.TextBox
	Public WithEvents Xora237 As System.Windows.Forms.TextBox
	Public WithEvents Xora136 As System.Windows.Forms.TextBox
	Public WithEvents Xora236 As System.Windows.Forms.TextBox
	Public WithEvents Xora135 As System.Windows.Forms.TextBox
	Public WithEvents Xora235 As System.Windows.Forms.TextBox
	Public WithEvents Xora134 As System.Windows.Forms.TextBox
	Public WithEvents Xora234 As System.Windows.Forms.TextBox
	Public WithEvents Xora133 As System.Windows.Forms.TextBox
	Public WithEvents Xora233 As System.Windows.Forms.TextBox
	Public WithEvents Xora132 As System.Windows.Forms.TextBox
	Public WithEvents Xora232 As System.Windows.Forms.TextBox
	Public WithEvents Xora131 As System.Windows.Forms.TextBox
	Public WithEvents Xora231 As System.Windows.Forms.TextBox
#End Region 

	''' <summary>
	''' Closes without writing Wores or Whmer, so edits are discarded; Escape in the key handler
	''' ends up here too.
	''' </summary>
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Dispose()
	End Sub

	''' <summary>
	''' Enter and Down pass the focused control's TabIndex and the FldCnt counted at load to
	''' Lbmodule.KeyDown, Up passes them to Lbmodule.KeyUp; Handled stops the form's default key
	''' processing.
	''' </summary>
	Private Sub OikHmer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Enter
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Down
				eventArgs.Handled = True
				Call Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Up
				eventArgs.Handled = True
				Call Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
				KeyCode = 0
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				Call ExitBut_Click(ExitBut, New System.EventArgs())

		End Select
	End Sub

	Private Sub OikHmer_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim D As Date

		' RunCnt stays False while slots are filled so each CheckStateChanged raised during
		' loading skips DaysCount; it is set True at the end, followed by a single recount.
		DatPos = 0
		RunCnt = False
		Text = Text & OikDt.Omonth.Text & "/" & OikDt.Oetos.Text
		Call FixColors(Me)
		Call CountCtrls(Me, FldCnt)
		Left = (MainClWid - Width) / 2
		Top = (MainClHei - Height) / 2
		' The date string is built day first. Example: if the 1st is a Wednesday, Weekday with
		' Monday as first day gives 3, so DatPos is 2 and D moves back two days to Monday, putting
		' day 1 in slot 2.
		D = CDate("01/" & Trim(OikDt.Omonth.Text) & "/" & OikDt.Oetos.Text)
		If Weekday(D, FirstDayOfWeek.Monday) <> 1 Then
			DatPos = Weekday(D, FirstDayOfWeek.Monday) - 1
			D = System.DateTime.FromOADate(D.ToOADate - DatPos)
		End If
		I = 0
		Do
			' In-month slots show their label and stored times, and stay enabled only when
			' EnergDay accepts the date.
			If Month(D) = Val(OikDt.Omonth.Text) Then
				Xhmer(I).Text = VB.Left(Hmera(D), 3) & " " & VB.Day(D) & "/" & Month(D)
				Xora1(I).Text = Trim(Wores(I, 0))
				Xora2(I).Text = Trim(Wores(I, 1))
				If EnergDay(D) = False Then
					Xhmer(I).Enabled = False
					Xora1(I).Enabled = False
					Xora2(I).Enabled = False
				End If
			Else
				' Slots from the neighbouring months are always disabled; any stored times are
				' shown with the box checked, but DaysCount ignores them because they are
				' disabled.
				Xhmer(I).Enabled = False
				Xora1(I).Enabled = False
				Xora2(I).Enabled = False
				If Month(D) < Val(OikDt.Omonth.Text) Then Xhmer(I).Text = VB.Left(Hmera(D), 3) & " " & VB.Day(D) & "/" & Month(D)
				If Trim(Wores(I, 0)) & Trim(Wores(I, 1)) <> "" Then
					Xhmer(I).CheckState = System.Windows.Forms.CheckState.Checked
					Xhmer(I).Text = VB.Left(Hmera(D), 3) & " " & VB.Day(D) & "/" & Month(D)
					Xora1(I).Text = Trim(Wores(I, 0))
					Xora2(I).Text = Trim(Wores(I, 1))
				Else
					Xhmer(I).CheckState = System.Windows.Forms.CheckState.Unchecked
					Xhmer(I).Text = VB.Left(Hmera(D), 3) & " " & VB.Day(D) & "/" & Month(D)
				End If
			End If
			' Whmer is indexed by day of month while slots are offset by DatPos, so character I+1
			' sets slot I+DatPos; with DatPos 2, the first character sets slot 2. Only the first
			' days-in-month characters are read.
			If I <= GetMaxMonthDay(Val(OikDt.Oetos.Text), Val(OikDt.Omonth.Text)) - 1 Then _
			Xhmer(I + DatPos).CheckState = Val(Mid(Whmer, I + 1, 1))
			D = System.DateTime.FromOADate(D.ToOADate + 1)
			I = I + 1
		Loop Until I > 41
		RunCnt = True
		DaysCount()
	End Sub

	''' <summary>
	''' Returns True when the date falls inside the span of any non-empty Wproslipsi/Wapoxorisi pair
	''' among the ten, and also inside one of the four OikDt.Odiast ranges. A missing start or end
	''' defaults to the first or last day of the shown month.
	''' </summary>
	Private Function EnergDay(ByRef Wdate As Date) As Boolean
		Dim Diast(1) As Date
		Dim I As Byte

		EnergDay = False
		For I = 0 To 9
			If Trim(Wproslipsi(I)) & Trim(Wapoxorisi(I)) <> "" Then
				Diast(0) = CDate("01/" & Trim(OikDt.Omonth.Text) & "/" & OikDt.Oetos.Text)
				Diast(1) = CDate(GetMaxMonthDay(Val(OikDt.Oetos.Text), Val(OikDt.Omonth.Text)) & "/" & Trim(OikDt.Omonth.Text) & "/" & OikDt.Oetos.Text)
				' The stored value is read as year in characters 1 to 4, month in 5 to 6 and day
				' in 7 to 8, then rebuilt day first for CDate.
				If Trim(Wproslipsi(I)) <> "" Then Diast(0) = CDate(Mid(Wproslipsi(I), 7, 2) & "/" & Mid(Wproslipsi(I), 5, 2) & "/" & Mid(Wproslipsi(I), 1, 4))
				If Trim(Wapoxorisi(I)) <> "" Then Diast(1) = CDate(Mid(Wapoxorisi(I), 7, 2) & "/" & Mid(Wapoxorisi(I), 5, 2) & "/" & Mid(Wapoxorisi(I), 1, 4))
				If Wdate >= Diast(0) And Wdate <= Diast(1) Then
					' Odiast boxes are checked in pairs (0,1), (2,3), (4,5), (6,7); a pair is
					' skipped unless both texts parse as dates.
					If IsDate(OikDt.Odiast(0).Text) And IsDate(OikDt.Odiast(1).Text) Then
						If Wdate >= CDate(OikDt.Odiast(0).Text) And Wdate <= CDate(OikDt.Odiast(1).Text) Then
							EnergDay = True
							Exit Function
						End If
					End If
					If IsDate(OikDt.Odiast(2).Text) And IsDate(OikDt.Odiast(3).Text) Then
						If Wdate >= CDate(OikDt.Odiast(2).Text) And Wdate <= CDate(OikDt.Odiast(3).Text) Then
							EnergDay = True
							Exit Function
						End If
					End If
					If IsDate(OikDt.Odiast(4).Text) And IsDate(OikDt.Odiast(5).Text) Then
						If Wdate >= CDate(OikDt.Odiast(4).Text) And Wdate <= CDate(OikDt.Odiast(5).Text) Then
							EnergDay = True
							Exit Function
						End If
					End If
					If IsDate(OikDt.Odiast(6).Text) And IsDate(OikDt.Odiast(7).Text) Then
						If Wdate >= CDate(OikDt.Odiast(6).Text) And Wdate <= CDate(OikDt.Odiast(7).Text) Then
							EnergDay = True
							Exit Function
						End If
					End If
				End If
			End If
		Next
	End Function

	''' <summary>
	''' Builds Whmer back from the 31 slots starting at DatPos, the reverse of the mapping used on
	''' load, so character 1 again belongs to day 1.
	''' </summary>
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim I As Byte
		Dim W As String

		W = ""
		For I = 0 To 30
			' The CheckState enum is concatenated as its numeric value, one digit per day, which
			' Load reads back with Val(Mid(...)).
			W = W & Xhmer(I + DatPos).CheckState
			' A checked day missing either time stops the save through ErrMess(11) before Wores or
			' Whmer is touched, leaving the form open.
			If Xhmer(I + DatPos).CheckState = System.Windows.Forms.CheckState.Checked And (Trim(Xora1(I + DatPos).Text) = "" Or Trim(Xora2(I + DatPos).Text) = "") Then
				Call ErrMess(11, "", "", 0) : Exit Sub
			End If
		Next
		' Times are stored per slot for all 42 slots, including disabled ones, matching the slot
		' indexing Load uses for Wores.
		For I = 0 To 41
			Wores(I, 0) = Xora1(I).Text
			Wores(I, 1) = Xora2(I).Text
		Next
		Whmer = W
		Me.Dispose()
	End Sub

	Private Sub Xhmer_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xhmer.CheckStateChanged
		Dim Index As Short = Xhmer.GetIndex(eventSender)

		' Unchecking clears both times, so an unchecked day never keeps hours.
		If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
			Xora1(Index).Text = "" : Xora2(Index).Text = ""
		End If
		If RunCnt = True Then Call DaysCount()
	End Sub


	Private Sub Xora1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Enter
		Dim Index As Short = Xora1.GetIndex(eventSender)

		' Selects the whole text on entry so typing replaces it.
		Xora1(Index).SelectionStart = 0
		Xora1(Index).SelectionLength = Xora1(Index).MaxLength
	End Sub

	Private Sub Xora1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora1.Leave
		Dim Index As Short = Xora1.GetIndex(eventSender)

		' Times typed into an unchecked day are dropped on leaving; FixOra then gets True for the
		' first time box and False for the second.
		If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora1(Index).Text = ""
		Call FixOra(Xora1(Index), True)
	End Sub

    Private Sub Xora2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Enter
        Dim Index As Short = Xora2.GetIndex(eventSender)

        Xora2(Index).SelectionStart = 0
        Xora2(Index).SelectionLength = Xora2(Index).MaxLength
    End Sub

    Private Sub Xora2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Xora2.Leave
        Dim Index As Short = Xora2.GetIndex(eventSender)

        If Xhmer(Index).CheckState = System.Windows.Forms.CheckState.Unchecked Then Xora2(Index).Text = ""
        Call FixOra(Xora2(Index), False)
    End Sub

    Private Sub Zerobut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Zerobut.Click
        Dim I As Byte

        ' After confirmation, each uncheck raises CheckStateChanged, which also clears the times
        ' and recounts because RunCnt is True by then.
        If MsgBox("Ολα τα στοιχεία θα διαγραφούν; Συνέχεια", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
        For I = 0 To 41
            Xhmer(I).CheckState = System.Windows.Forms.CheckState.Unchecked : Xora1(I).Text = "" : Xora2(I).Text = ""
        Next
    End Sub

    Private Sub DaysCount()
        Dim I As Byte

        DaysCnt = 0
        For I = 0 To 41
            ' Only enabled, checked slots count, so days of neighbouring months and days refused
            ' by EnergDay never add to the total.
            If Xhmer(I).Enabled = True And Xhmer(I).CheckState = System.Windows.Forms.CheckState.Checked Then DaysCnt = DaysCnt + 1
        Next
        Lbl.Text = "Συνολο Ημερών: " & DaysCnt
    End Sub
End Class
