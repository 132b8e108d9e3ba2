' Rebuilds one company's movement records (Kins, KinsIst, KinsApd) for the year in Etos and the
' month in Mon. Load fills those boxes from Sdate and Scomp, hooks every control's Click, and
' selects the first Apod entry. F10 or the first toolbar item runs EnhmKins when Apod's index is
' 0, otherwise EnhmDora. Each run checks the lock period, asks for confirmation, then for each
' employee deletes that period's rows and rebuilds them through LoadKinErg, the Calc routines,
' InsertBasics and the Update writers. EnhmKins and FixAsth share the Wdate field, which carries
' the start date of a run of marked days between them.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class QuanetiaEnhm
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Last key code left unhandled by KeyDown, or 0 when the key was handled; Activated moves
	''' focus to Etos only while it is 0.
	''' </summary>
	Dim KeyPr As Short
	Dim FldCnt As Short
	''' <summary>
	''' Cleared while Apod has focus so Up/Down keep their list behaviour there instead of moving
	''' between fields.
	''' </summary>
	Dim KeysEnabled As Boolean
	''' <summary>
	''' In EnhmKins it first steps through the dates of the month; later it holds the ddmmyyyy start
	''' of the current run of "*" days, which FixAsth reads and then clears.
	''' </summary>
	Dim Wdate As String
	
	Private Sub Exodos()
		Me.Close()
	End Sub
	
	Private Sub Apod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Enter
		KeysEnabled = False
	End Sub
	
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnabled = True
	End Sub
	
	Private Sub QuanetiaEnhm_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		If KeyPr = 0 Then Etos.Focus()
	End Sub
	
	
	Private Sub ForAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		' Runs for every control hooked in Load; it reactivates the form unless the control's Name
		' starts with "Find" or the control is a Button.
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is System.Windows.Forms.Button) Then Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
		Me.Activate()
	End Sub
	
	
	Private Sub QuanetiaEnhm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    Dim Controls As New List(Of Control)
    ' GetNextControl walks the form in tab order, including controls inside containers, so nested
    ' controls get the Click hook too.
    Dim Ctl As Control = Me.GetNextControl(Me, True)
    Controls.Add(Ctl)
    Do While Not Ctl Is Nothing
      Ctl = Me.GetNextControl(Ctl, True)
      If Not Ctl Is Nothing Then
        Controls.Add(Ctl)
      End If
    Loop
    For Each Ctl In Controls
      AddHandler Ctl.Click, AddressOf ForAll_Click
    Next

		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		KeyPr = 0
		KeysEnabled = True
		FixColors(Me)
    ' FldCnt is handed to CountCtrls here before any Lbmodule navigation call receives it.
    CountCtrls(Me, FldCnt)
    Etos.Text = CStr(Year(Sdate))
    Mon.Text = CStr(Month(Sdate))
    Progbar.Minimum = 0
    Progbar.Value = 0
    Ccode.Text = Scomp
    LoadFrmComp(Me, Ccode.Text, Cepon.Text)
    Apod.SelectedIndex = 0
	End Sub
	
	Private Sub QuanetiaEnhm_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' KeyData divided by &H10000 keeps only the modifier bits, so any Shift, Ctrl or Alt gives
		' a nonzero value and skips all shortcuts; Ctrl (&H20000) gives 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					' Return always advances like Down, even while KeysEnabled is False.
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case System.Windows.Forms.Keys.Up
					If KeysEnabled Then
						eventArgs.Handled = True
						Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Down
					If KeysEnabled Then
						eventArgs.Handled = True
						Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					If Apod.SelectedIndex = 0 Then
						EnhmKins()
					Else
						EnhmDora()
					End If
					KeyCode = 0
			End Select
		End If
		KeyPr = KeyCode
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Mon.SelectionStart = 0
		Mon.SelectionLength = Mon.MaxLength
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
    FixNumTxt(Me.Mon, 0, False)
    ' A month of 0 or above 12 reverts to the month of Sdate; for example "13" becomes that month.
    If Val(Mon.Text) = 0 Or Val(Mon.Text) > 12 Then Mon.Text = CStr(Month(Sdate))
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
    FixNumTxt(Me.Etos, 0, False)
    ' A year shorter than four characters reverts to the year of Sdate.
    If Len(Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
  End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click
		Dim Button As System.Windows.Forms.ToolStripItem = CType(eventSender, System.Windows.Forms.ToolStripItem)
    ' The clicked item's position among its owner's items chooses the action: 0 runs the update
    ' chosen by Apod, and 1 closes the form.
    Select Case Button.Owner.Items.IndexOf(Button)
      Case 0
        If Apod.SelectedIndex = 0 Then
          EnhmKins()
        Else
          EnhmDora()
        End If
      Case 1
        Exodos()
    End Select
  End Sub
	
	Private Function SqlText(ByVal Value As Object) As String
		' Doubles each single quote so the value can sit inside a quoted SQL literal; O'Neil
		' becomes O''Neil.
		Return Replace(Value & "", "'", "''") & ""
	End Function
	
	Private Sub EnhmKins()
		Dim Rslt As New ADODB.Recordset
		Dim Ergs As New ADODB.Recordset
		' Kin(0) is built as the Kapod 0 record and Kin(1) as the Kapod 6 record for the same
		' employee.
		Dim Kin(1) As Kinrec
		Dim ERec As Integer
		Dim Hmeres(1) As Integer
		Dim MinTot, MinCalc As Integer
		Dim Dw(30), Dh(30), Db(30), Db1(30) As Byte
		Dim Dwr(30), Dhr(30) As Byte
		Dim Bafe(30), Liksi(30) As String
		Dim K As Byte
		Dim J As Short
		' AsthCnt(0) counts slots 0 to 2 and AsthCnt(1) slots 3 to 5 of the KasthDt start/end
		' pairs that FixAsth fills.
		Dim AsthCnt(1) As Byte
		
		If Not Demo Then Exit Sub
		
		Kin(0).Initialize()
		Kin(1).Initialize()
		
		Lbprog.LoadParam(CShort(Val(Etos.Text)))
		' Refuses any period at or before a lock month, for GlParam and for GlComp, with each
		' check active only when its year and month are both nonzero; with a lock of 2023/6,
		' 2023/6 is refused and 2023/7 is allowed.
		If ((Val(Etos.Text) < GlParam.LockEtos Or (Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) <= GlParam.LockMon)) And GlParam.LockEtos <> 0 And GlParam.LockMon <> 0) Or ((Val(Etos.Text) < GlComp.ClockEtos Or (Val(Etos.Text) = GlComp.ClockEtos And Val(Mon.Text) <= GlComp.ClockMon)) And GlComp.ClockEtos <> 0 And GlComp.ClockMon <> 0) Then
			ErrMess(33, "", "", 0)
			Exit Sub
		End If
		
		If MsgBox("Το πρόγραμμα θα ενημερώσει τις κινήσεις μισθοδοσίας." & vbNewLine & "Επιβεβαίωση", MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
		
		On Error GoTo ErrHand
		Rslt.Open("Select Ecode,L1,L2,L3,L4,L5,L6,L7,L8 From Quanetia Where Ccode='" & SqlText(Ccode.Text) & "' And Dyear=" & CStr(Val(Etos.Text)) & " And Dmon=" & CStr(Val(Mon.Text)), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Progbar.Maximum = Rslt.RecordCount
			Rslt.MoveFirst()
			Do 
				ERec = 0
				Ergs.Open("Select Kprokat1 From Kins Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Mon.Text)) & " And Kapod=0", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If Ergs.RecordCount > 0 Then ERec = CInt(Ergs.Fields(0).Value)
				Ergs.Close()
				' Removes both the Kapod 0 and Kapod 6 rows of this employee, and all of the
				' employee's KinsYper rows for the month, so a rerun does not duplicate them.
				MisCon.Execute("Delete From KinsIst Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Ietos=" & CStr(Val(Etos.Text)) & " And Imonth=" & CStr(Val(Mon.Text)) & " And (Iapod=0 Or Iapod=6)")
				MisCon.Execute("Delete From KinsApd Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Aetos=" & CStr(Val(Etos.Text)) & " And Amonth=" & CStr(Val(Mon.Text)) & " And (AapodType=0 Or AapodType=6)")
				MisCon.Execute("Delete From Kins Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Mon.Text)) & " And (Kapod=0 Or Kapod=6)")
				MisCon.Execute("Delete From KinsYper Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Yetos=" & CStr(Val(Etos.Text)) & " And Ymonth=" & CStr(Val(Mon.Text)))
				
				MinTot = 0
				For K = 0 To 30
					' Each of L1 to L8 holds two characters per day, with day K at characters 2K+1
					' and 2K+2; K=3 reads characters 7 and 8, and a blank pair gives 0.
					Dw(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(1).Value), (K * 2) + 1, 2))))
					Db(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(2).Value), (K * 2) + 1, 2))))
					Dh(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(3).Value), (K * 2) + 1, 2))))
					Dwr(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(4).Value), (K * 2) + 1, 2))))
					Dhr(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(5).Value), (K * 2) + 1, 2))))
					Db1(K) = CByte(Val(Trim(Mid(CStr(Rslt.Fields(6).Value), (K * 2) + 1, 2))))
					Bafe(K) = Trim(Mid(CStr(Rslt.Fields(7).Value), (K * 2) + 1, 2))
					Liksi(K) = Trim(Mid(CStr(Rslt.Fields(8).Value), (K * 2) + 1, 2))
					' MinTot sums (Dw+Db1)*100 over all days; 8 on each of 20 days gives 16000.
					MinTot = MinTot + ((Dw(K) + Db1(K)) * 100)
				Next K
				Ergs.Open("Select * From Ergaz Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				Kin(0).Ccode = Ccode.Text 'Καθαρισμός Εγγραφών
				Kin(1).Ccode = Ccode.Text
				Kin(0).Ecode = CStr(Rslt.Fields(0).Value)
				Kin(1).Ecode = CStr(Rslt.Fields(0).Value)
				Kin(0).Ketos = CShort(Val(Etos.Text))
				Kin(1).Ketos = CShort(Val(Etos.Text))
				Kin(0).Kmonth = CByte(Val(Mon.Text))
				Kin(1).Kmonth = CByte(Val(Mon.Text))
				
				Kin(0).Kapod = 0
				LoadKinErg(Kin(0), Ergs, True, False, False, True, False)
				Kin(1).Kapod = 6
				LoadKinErg(Kin(1), Ergs, True, False, False, True, False)
				Ergs.Close()
				
				J = 0
				Wdate = CStr(CDate("01/" & CStr(Val(Mon.Text)) & "/" & CStr(Val(Etos.Text))))
				For K = 0 To 30
					Kin(0).Khmerol(K) = 0
					' Any nonzero Dw, Db or Dh marks the day in Khmerol.
					If Dw(K) + Db(K) + Dh(K) Then
						Kin(0).Khmerol(K) = 1
						If (Dw(K) + Db1(K)) < 8 And Db(K) <> 0 Then Kin(0).Khour = Kin(0).Khour + (Db(K) * 1000)
						' With Monday as the first day, Weekday returns 6 for Saturday, so each
						' Saturday with entries lowers J by one.
						If Weekday(CDate(Wdate), FirstDayOfWeek.Monday) = 6 Then J = J - 1
					Else
						' An empty day whose Liksi slot is "*" still counts in Khmerol when it
						' falls Monday to Friday.
						If Trim(Liksi(K)) = "*" And Weekday(CDate(Wdate), FirstDayOfWeek.Monday) <= 5 Then Kin(0).Khmerol(K) = 1
					End If
					If (Dwr(K) + Dhr(K)) >= 8 Then J = J + 1
					If Dw(K) + Db(K) + Dh(K) = 0 And Db1(K) <> 0 Then J = J + 1
					Kin(0).Khours(0) = Kin(0).Khours(0) + (Db(K) * 100) 'Θ
					Kin(0).Khours(2) = Kin(0).Khours(2) + (Dh(K) * 100) 'Α
					Kin(0).Khours(3) = Kin(0).Khours(3) + (Dwr(K) * 100) 'Εργάσιμες Ώρες
					Kin(0).Khours(4) = Kin(0).Khours(4) + (Dhr(K) * 100) 'Αποζημείωση
					' Db1 on a day with no Dw, Db or Dh goes to Khours(9) and sets KhoursSyn(1);
					' on any other day it goes to Khours(5).
					If Dw(K) + Db(K) + Dh(K) = 0 Then
						Kin(0).Khours(9) = Kin(0).Khours(9) + (Db1(K) * 100)
						Kin(0).KhoursSyn(1) = 100
					Else
						Kin(0).Khours(5) = Kin(0).Khours(5) + (Db1(K) * 100) 'Υπερ.Ημερας
					End If
					Wdate = CStr(Date.FromOADate(CDate(Wdate).ToOADate + 1))
				Next K
				Hmeres(0) = 0
				Wdate = ""
				AsthCnt(0) = 0
				AsthCnt(1) = 3
				Dim LongAsth As Boolean = False
				' Finds runs of consecutive "*" days in Liksi: Hmeres(0) counts the run and Wdate
				' keeps its first day, so K=4 in month 3 of 2024 gives "05032024". A blank slot
				' closes the run through FixAsth with K, the day number of the last "*" day; a
				' slot holding anything else neither extends nor closes it.
				For K = 0 To 30
					If Liksi(K) = "*" Then
						Hmeres(0) = Hmeres(0) + 1
						If Wdate = "" Then Wdate = IIf(K <= 8, "0" & CStr(K + 1), CStr(K + 1)) & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text))) & CStr(Val(Etos.Text))
					End If
					If Liksi(K) = "" And Hmeres(0) <> 0 Then FixAsth(Rslt, Ergs, Kin, K, LongAsth, Hmeres, AsthCnt)
				Next K
				' A run still open at month end is closed here; the For loop leaves K at 31, which
				' FixAsth writes as the end day.
				If Hmeres(0) <> 0 Then FixAsth(Rslt, Ergs, Kin, K, LongAsth, Hmeres, AsthCnt)
				CalcHmErg(Kin(0))
				If Kin(0).IypalOrom <> 1 Then
					MinCalc = RoundNum(Kin(0).Khmeres / 100 * (Kin(0).IergHours / 100) / 100, 0) * 100
				Else
					' When IypalOrom is 1 the rounded figure is divided by 25 instead of being
					' used whole.
					MinCalc = CInt(RoundNum(Kin(0).Khmeres / 100 * (Kin(0).IergHours / 100) / 100, 0) * 100 / 25)
				End If
				MinCalc = CInt(MinCalc - (Kin(0).Khour / 10))
				' Any gap between MinTot and the expected MinCalc is added to Khour, scaled by 10;
				' MinTot 16000 against MinCalc 16800 adds 8000.
				If MinTot <> MinCalc Then Kin(0).Khour = Kin(0).Khour + ((MinCalc - MinTot) * 10)
				
				' The Kapod 0 record is written only when Kdays is nonzero; J is added and the
				' result is capped at the month's day count, and when IypalOrom is 1 also at 25
				' days and at 25000 in Khmeres.
				If Kin(0).Kdays Then
					Kin(0).Kdays = CShort(Kin(0).Kdays + J)
					If Kin(0).Kdays > GetMaxMonthDay(Kin(0).Ketos, Kin(0).Kmonth) Then Kin(0).Kdays = GetMaxMonthDay(Kin(0).Ketos, Kin(0).Kmonth)
					If Kin(0).IypalOrom = 1 Then
						If Kin(0).Khmeres > 25000 Then Kin(0).Khmeres = 25000
						If Kin(0).Kdays > 25 Then Kin(0).Kdays = 25
					End If
					Kin(0).Kprokat(0) = ERec
					' CalcMis must run before InsertBasics and the three Update calls, which write
					' the computed record.
					CalcMis(Kin(0), 1, False, True, False)
					InsertBasics(Kin(0))
					UpdateKins(Kin(0))
					UpdateKinsIst(Kin(0))
					UpdateKinsApd(Kin(0))
				End If
				For K = 0 To 30
					Kin(1).Khmerol(K) = 0 'Προσθηκη Αδειών απο Ιδιαιτερο προγραμμα.
					' The Kapod 6 record takes its days only from the "*" marks in Bafe.
					If Bafe(K) = "*" Then Kin(1).Khmerol(K) = 1
				Next K
				CalcHmAdeias(Kin(1), True, False, Hmeres)
				CalcHmErg(Kin(1)) 'Υποχρεωσεις και τα λοιπα ειναι υπολοιπο απο εργάσιμες
				If Kin(1).Kdays Then
					CalcMis(Kin(1), 1, False, True, False)
					InsertBasics(Kin(1))
					UpdateKins(Kin(1))
					UpdateKinsIst(Kin(1))
					UpdateKinsApd(Kin(1))
				End If
				Progbar.Value = Progbar.Value + 1
				' DoEvents every 25 employees lets the progress bar repaint during long runs.
				If Progbar.Value Mod 25 = 0 Then System.Windows.Forms.Application.DoEvents()
				Rslt.MoveNext()
			Loop Until Rslt.EOF
			ErrMess(27, "", "", 0)
		Else
			ErrMess(18, "", "", 0)
		End If
		Rslt.Close()
		Rslt = Nothing
		Progbar.Value = 0
		Ergs = Nothing
		Exit Sub
ErrHand: 
		' One specific error number gets ErrMess(7); any other error shows its number and
		' description.
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		On Error GoTo 0
	End Sub
  Private Sub FixAsth(ByRef Rslt As ADODB.Recordset, ByRef Ergs As ADODB.Recordset, ByRef Kin() As Kinrec, ByRef I As Byte, ByRef LongAsth As Boolean, ByRef Hmeres() As Integer, ByRef AsthCnt() As Byte)
    Dim Tm As Short
    Dim Ty As Byte
    ' A run that starts on the 1st and lasts at most three days counts as long if the last day of
    ' the previous month is marked "*" in L8. Month 1 of 2024 looks at month 12 of 2023 through Tm
    ' (year) and Ty (month).
    If Val(Microsoft.VisualBasic.Left(Wdate, 2)) = 1 And Hmeres(0) <= 3 Then
      Tm = CShort(IIf(Val(Mon.Text) = 1, Val(Etos.Text) - 1, Val(Etos.Text)))
      Ty = CByte(IIf(Val(Mon.Text) = 1, 12, Val(Mon.Text) - 1))
      Ergs.Open("Select L8 From Quanetia Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(0).Value) & "' And Dyear=" & CStr(Tm) & " And Dmon=" & CStr(Ty), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
      ' The previous month's last day sits at characters (days-1)*2+1 and the next one; a 30-day
      ' month reads characters 59 and 60.
      If Ergs.RecordCount > 0 Then LongAsth = ((Trim(Mid(CStr(Ergs.Fields(0).Value), ((GetMaxMonthDay(Tm, Ty) - 1) * 2) + 1, 2)) = "*"))
      Ergs.Close()
    End If
    ' Runs longer than three days, or continuing from the previous month, fill KasthDt pairs 0 to
    ' 2 (indexes 0 to 5); shorter runs fill pairs 3 to 5 (indexes 6 to 11). Runs beyond three of a
    ' kind are not recorded.
    If Hmeres(0) > 3 Or LongAsth = True Then
      If AsthCnt(0) <= 2 Then
        Kin(0).KasthDt(AsthCnt(0) * 2) = Wdate
        Kin(0).KasthDt((AsthCnt(0) * 2) + 1) = IIf(I <= 9, "0" & CStr(I), CStr(I)) & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text))) & CStr(Val(Etos.Text))
        CalcHmAsth(Kin(0), AsthCnt(0) * 2, True)
        AsthCnt(0) += 1
      End If
    Else
      If AsthCnt(1) <= 5 Then
        Kin(0).KasthDt(AsthCnt(1) * 2) = Wdate
        Kin(0).KasthDt((AsthCnt(1) * 2) + 1) = IIf(I <= 9, "0" & CStr(I), CStr(I)) & IIf(Val(Mon.Text) <= 9, "0" & CStr(Val(Mon.Text)), CStr(Val(Mon.Text))) & CStr(Val(Etos.Text))
        CalcHmAsth(Kin(0), AsthCnt(1) * 2, True)
        AsthCnt(1) += 1
      End If
    End If
    ' Resets the run state so the caller's next "*" day starts a fresh run.
    Hmeres(0) = 0
    Wdate = ""
    LongAsth = False
  End Sub
	Private Sub EnhmDora()
		Dim Kin As Kinrec
		Dim Rslt As New ADODB.Recordset
    Dim Ho, Ha As Integer
		If Not Demo Then Exit Sub
		Kin.Initialize()
		Lbprog.LoadParam(CShort(Val(Etos.Text)))
		If ((Val(Etos.Text) < GlParam.LockEtos Or (Val(Etos.Text) = GlParam.LockEtos And Val(Mon.Text) <= GlParam.LockMon)) And GlParam.LockEtos <> 0 And GlParam.LockMon <> 0) Or ((Val(Etos.Text) < GlComp.ClockEtos Or (Val(Etos.Text) = GlComp.ClockEtos And Val(Mon.Text) <= GlComp.ClockMon)) And GlComp.ClockEtos <> 0 And GlComp.ClockMon <> 0) Then
			ErrMess(33, "", "", 0)
			Exit Sub
		End If
		
		If MsgBox("Το πρόγραμμα θα καταχωρήσει το επιλεγμένο δώρο για τους εργαζόμενους." & vbNewLine & "Επιβεβαίωση", MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
		
		On Error GoTo ErrHand
		' Every Ergaz row of the company is processed; field 1 supplies the employee code used in
		' the deletes and the record.
		Rslt.Open("Select * From Ergaz Where Ccode='" & SqlText(Ccode.Text) & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		If Rslt.RecordCount > 0 Then
			Progbar.Maximum = Rslt.RecordCount
			Rslt.MoveFirst()
			Do 
				' Only rows whose type equals the Apod index are removed, so other kinds in the
				' same month stay untouched.
				MisCon.Execute("Delete From KinsIst Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(1).Value) & "' And Ietos=" & CStr(Val(Etos.Text)) & " And Imonth=" & CStr(Val(Mon.Text)) & " And Iapod=" & CStr(Apod.SelectedIndex))
				MisCon.Execute("Delete From KinsApd Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(1).Value) & "' And Aetos=" & CStr(Val(Etos.Text)) & " And Amonth=" & CStr(Val(Mon.Text)) & " And AapodType=" & CStr(Apod.SelectedIndex))
				MisCon.Execute("Delete From Kins Where Ccode='" & SqlText(Ccode.Text) & "' And Ecode='" & SqlText(Rslt.Fields(1).Value) & "' And Ketos=" & CStr(Val(Etos.Text)) & " And Kmonth=" & CStr(Val(Mon.Text)) & " And Kapod=" & CStr(Apod.SelectedIndex))
				Kin.Ccode = Ccode.Text
				Kin.Ecode = CStr(Rslt.Fields(1).Value)
				Kin.Ketos = CShort(Val(Etos.Text))
				Kin.Kmonth = CByte(Val(Mon.Text))
				Kin.Kapod = CByte(Apod.SelectedIndex)
				LoadKinErg(Kin, Rslt, True, False, False, True, False)
				' The Kapod <> 3 argument passes False to CalcDays only for the type at index 3.
				CalcDays(Kin, Ho, Ha, False, False, False, (Kin.Kapod <> 3), False, True, True, False)
				' Nothing is written for an employee whose Khmeres comes out zero; otherwise
				' CalcHmAsf and CalcMis run before the same write sequence used by EnhmKins.
				If Kin.Khmeres Then
					CalcHmAsf(Kin)
					CalcMis(Kin, 1, False, True, False)
					InsertBasics(Kin)
					UpdateKins(Kin)
					UpdateKinsIst(Kin)
					UpdateKinsApd(Kin)
				End If
				Progbar.Value = Progbar.Value + 1
				If Progbar.Value Mod 25 = 0 Then System.Windows.Forms.Application.DoEvents()
				Rslt.MoveNext()
			Loop Until Rslt.EOF
			ErrMess(27, "", "", 0)
		Else
			ErrMess(18, "", "", 0)
		End If
		Rslt.Close()
		Rslt = Nothing
		Progbar.Value = 0
		Exit Sub
ErrHand: 
		If Err.Number = -2147217900 Then
			ErrMess(7, "", "", 0)
		Else
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If
		On Error GoTo 0
	End Sub
End Class
