' Lets the user choose a range of Ccode values (two bounds plus a wildcard pattern) and a value in
' Etos, then either prints an index built from ErgRstAd rows or rebuilds those rows. Ccode_Leave
' checks each bound against Company and pads the pattern with asterisks. F3 or a Find picture
' opens LbCompSrch, and the next Activated event copies Gcode(0) into the focused box while KeyPr
' still holds F3. CalcYpol deletes the matching ErgRstAd rows and then calls CalcKins once per
' selected Ergaz row to insert fresh totals. Load must fill the Ccode, Cepon and Find arrays
' before any handler indexes them.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Public Class CalcYpolAdEa
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Last key code left by the KeyDown handler. It is 0 after Return, Up or Down and at load, so
	''' Activated can tell a return from the search form (F3) from a plain activation (0).
	''' </summary>
	Private KeyPr As Short
	
	Private FldCnt As Short
	
	''' <summary>
	''' Built in Load so that the digit at the end of a control name (Ccode0..Ccode2,
	''' Cepon0..Cepon1, Find0..Find1) indexes its array.
	''' </summary>
	Private Ccode() As TextBox
	Private Cepon() As Label
	Private Find() As PictureBox
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		
		' Selects the whole text on entry so that typing replaces it.
		Etos.SelectionStart = 0
		Etos.SelectionLength = Etos.MaxLength
		
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		
		Lbmodule.FixNumTxt(Etos, 0, False)
		' Val gives 0 for empty or non-numeric text, so such input falls back to Year(Sdate).
		If Val(Etos.Text) = 0 Then Etos.Text = CStr(Year(Sdate))
		
	End Sub
	
	Private Sub Ccode_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode1.Enter, Ccode2.Enter, Ccode0.Enter
		Dim Ind As Short
		
		' The index is the sixth character of the name, e.g. "Ccode2" gives 2; only one-digit
		' suffixes work.
		Ind = CShort(Mid(CType(eventSender, TextBox).Name, 6, 1))
		If Ind = 2 Then
			Ccode(2).SelectionStart = 0
			Ccode(2).SelectionLength = Ccode(2).MaxLength
		End If
		
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode0.Leave, Ccode1.Leave, Ccode2.Leave
		Dim Ind As Short
		Dim Rs As New ADODB.Recordset
		
		Ind = CShort(Mid(CType(eventSender, TextBox).Name, 6, 1))
		Select Case Ind
			Case 0, 1
				
				' A blank bound clears its label and skips the lookup.
				If Trim(Ccode(Ind).Text) = "" Then
					Cepon(Ind).Text = ""
					Exit Sub
				End If
				
				' Quotes are doubled so a code containing an apostrophe stays one literal. A
				' keyset cursor makes RecordCount usable. An unknown code clears both box and
				' label, so a bound is either blank or a code that exists.
				Rs.Open("Select Cepon From Company Where Ccode='" & Replace(Trim(Ccode(Ind).Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Cepon(Ind).Text = Rs.Fields(0).Value
				Else
					Ccode(Ind).Text = ""
					Cepon(Ind).Text = ""
				End If
				Rs.Close()
			Case 2
				Ccode(2).Text = Trim(Ccode(2).Text)
				' Pads with asterisks to ten characters, e.g. "AB" becomes "AB********".
				Ccode(2).Text = Ccode(2).Text & New String("*"c, 10 - Len(Ccode(2).Text))
		End Select
		Rs = Nothing
		
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub CalcYpolAdEa_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
		' CompSel is False while the form is open (set in Load) and True once it closes.
		CompSel = True
		
	End Sub
	
	Private Sub Exodos()
		
		Me.Close()
		
	End Sub
	
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find0.Click, Find1.Click
		Dim Ind As Short
		
		' Find0/Find1 use the fifth character of the name. Focusing the matching Ccode box first
		' makes the simulated F3 pass the name check in KeyDown.
		Ind = CShort(Mid(eventSender.name, 5, 1))
		Ccode(Ind).Focus()
		CalcYpolAdEa_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
		
	End Sub
	
	Private Sub CalcYpolAdEa_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Ind As Short
		
		If WindowState = FormWindowState.Minimized Then Exit Sub
		' Only a return from the search form (KeyPr still F3) copies the chosen code, which is
		' Gcode(0). Ccode_Leave is called directly to validate it, and focus then moves on: from
		' box 0 to 1, from 1 to 2.
		If KeyPr = Keys.F3 Then
			If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" Then
				Ind = CShort(Mid(Me.ActiveControl.Name, 6, 1))
				If Trim(Gcode(0)) <> "" Then
					Ccode(Ind).Text = Trim(Gcode(0))
					Ccode_Leave(Ccode(Ind), New System.EventArgs())
				End If
				If Ind = 0 Then
					Ccode(1).Focus()
				Else
					Ccode(2).Focus()
				End If
			End If
		End If
		' On the first activation KeyPr is 0, so focus starts in the lower bound.
		If KeyPr = 0 Then Ccode(0).Focus()
		
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)
		' A click on any control except the Find pictures and buttons re-activates the form.
		If Microsoft.VisualBasic.Left(sender.Name, 4) <> "Find" And Not TypeOf sender Is Button Then Activate()
		
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
		
		Activate()
		
	End Sub
	
	Private Sub CalcYpolAdEa_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load
		Dim Ctls As New List(Of Control)
		' Walks the tab order from the form itself, adding the first control before the loop and
		' stopping when GetNextControl returns Nothing.
		Dim Ctl As Control = Me.GetNextControl(Me, True)
		
		Ctls.Add(Ctl)
		Do While Ctl IsNot Nothing
			Ctl = Me.GetNextControl(Ctl, True)
			If Ctl IsNot Nothing Then Ctls.Add(Ctl)
		Loop
		For Each C As Control In Ctls
			AddHandler C.Click, AddressOf ForAll_Click
		Next
		
		Ccode = New TextBox() {Ccode0, Ccode1, Ccode2}
		Cepon = New Label() {Cepon0, Cepon1}
		Find = New PictureBox() {Find0, Find1}
		
		' The position is given in twips and converted to pixels.
		Me.Top = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY(150))
		Me.Left = CInt(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX(160))
		KeyPr = 0
		CompSel = False
		Lbmodule.FixColors(Me)
		Lbmodule.CountCtrls(Me, FldCnt)
		' An all-asterisk pattern means no Like filter; both queries compare it with ten
		' asterisks.
		Ccode(2).Text = New String("*"c, Ccode(2).MaxLength)
		Etos.Text = CStr(Year(Sdate))
		' A preset Scomp fills both bounds and validates them, narrowing the range to that one
		' code.
		If Scomp <> "" Then
			Ccode(0).Text = Scomp
			Ccode_Leave(Ccode(0), New System.EventArgs())
			Ccode(1).Text = Scomp
			Ccode_Leave(Ccode(1), New System.EventArgs())
		End If
		
	End Sub
	
	Private Sub CalcYpolAdEa_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 leaves the modifier bits, so only keys pressed without
		' Shift, Ctrl or Alt are handled.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			Select Case KeyCode
				Case Keys.Return
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case Keys.Up
					eventArgs.Handled = True
					Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case Keys.Down
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					KeyCode = 0
				Case Keys.Escape
					eventArgs.Handled = True
					Exodos()
				Case Keys.F3
					eventArgs.Handled = True
					' The search opens only for the two bound boxes, not the pattern box, and is
					' shown as an MDI child of Main.
					If Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 5) = "Ccode" AndAlso CDbl(Mid(Me.ActiveControl.Name, 6, 1)) <= 1 Then
						My.Forms.LbCompSrch.MdiParent = My.Forms.Main
						My.Forms.LbCompSrch.Show()
					End If
			End Select
		End If
		' Navigation keys store 0 here, so a later activation is not mistaken for a return from
		' the search; Escape and F3 keep their codes.
		KeyPr = KeyCode
		
	End Sub
	
	Private Sub PrtBut_Click() Handles PrtBut.Click
		Dim Lbp As New Lbprint
		Dim Rs As New ADODB.Recordset
		Dim PrLine, Tmp, Sql As String
		Dim Oria(2) As String
		
		Oria(0) = Ccode(0).Text
		Oria(1) = Ccode(1).Text
		Oria(2) = Ccode(2).Text
		' The three values are passed through FixOria with length 10 before any of them goes into
		' the SQL.
		LbEktyp.FixOria(Oria(0), Oria(1), Oria(2), 10)
		
		Sql = "Select Eepon,Eonoma,AdDays,EaDays,AdHour,EaHour,Cepon,Ergaz.Ccode From (Ergaz Inner Join ErgRstAd On Ergaz.Ccode=ErgRstAd.Ccode And Ergaz.Ecode=ergRstAd.Ecode) Inner Join Company On Ergaz.Ccode=Company.Ccode Where Eoikodom=0 And EypalOrom<=2 And Eetos=" & Etos.Text & " And Ergaz.Ccode>='" & Replace(Oria(0), "'", "''") & "' And Ergaz.Ccode<='" & Replace(Oria(1), "'", "''") & "'"
		If Ccode(2).Text <> New String("*"c, 10) Then Sql = Sql & " And Ergaz.Ccode Like '" & Replace(Oria(2), "'", "''") & "'"
		Sql = Sql & "Order By Ergaz.Ccode,Ergaz.Ecode"
		
		' A static cursor makes RecordCount reliable. No rows shows ErrMess(18) instead of a
		' report.
		Rs.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 Then
			Lbp.MdiParent = My.Forms.Main
			Lbp.Show()
			Lbp.InitTitles("LbCompDt", "Εταιρεία")
			Rs.MoveFirst()
			Do
				' Fixed-width columns: the first 30 characters of Fields(6) padded to 31,
				' Fields(0) padded to 31, Fields(1) padded to 16.
				PrLine = Microsoft.VisualBasic.Left(Rs.Fields(6).Value, 30) & New String(" "c, 31 - Len(Microsoft.VisualBasic.Left(Rs.Fields(6).Value, 30))) & Rs.Fields(0).Value & New String(" "c, 31 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" "c, 16 - Len(Rs.Fields(1).Value))
				
				Tmp = ""
				' Stored values are divided by 1000 and shown with three decimals, e.g. 12500
				' gives "12.500", right-aligned in 8 columns (9 for the hour columns). A zero
				' stays blank. Fields are taken in the order 2, 4, 3, 5 to match the header.
				If Rs.Fields(2).Value <> 0 Then Tmp = Format(Rs.Fields(2).Value / 1000, "###0.000")
				Tmp = New String(" "c, 8 - Len(Tmp)) & Tmp
				PrLine = PrLine & Tmp & " "
				
				Tmp = ""
				If Rs.Fields(4).Value <> 0 Then Tmp = Format(Rs.Fields(4).Value / 1000, "###0.000")
				Tmp = New String(" "c, 9 - Len(Tmp)) & Tmp
				PrLine = PrLine & Tmp & " "
				
				Tmp = ""
				If Rs.Fields(3).Value <> 0 Then Tmp = Format(Rs.Fields(3).Value / 1000, "###0.000")
				Tmp = New String(" "c, 8 - Len(Tmp)) & Tmp
				PrLine = PrLine & Tmp & " "
				
				Tmp = ""
				If Rs.Fields(5).Value <> 0 Then Tmp = Format(Rs.Fields(5).Value / 1000, "###0.000")
				Tmp = New String(" "c, 9 - Len(Tmp)) & Tmp
				PrLine = PrLine & Tmp & " "
				
				Tmp = ""
				Lbp.PutLine(PrLine & "1    ", Rs.Fields(7).Value & New String(" "c, 47 - Len(Rs.Fields(7).Value)))
				Rs.MoveNext()
			Loop Until Rs.EOF
			' Titles are set after all lines are added, then the report is laid out 116 columns
			' wide and paged.
			Lbp.FixTitles("Ευρετήριο Υπολοίπων Αδειών-ΕΑ " & Etos.Text, 0, False, New Object() {})
			Lbp.FixTitles("Εταιρεία                      |Επώνυμο                       |Ονομα          |   Αδεια|Ωρ.Αδειας|Επιδ.Αδ.|Ωρ.Επ.Αδ.|", 1, True, New Object() {})
			Lbp.Initprint(116, 2, 0, 0, True, True, False, "", "Example Holdings", "")
			Lbp.PictPages()
		Else
			Lbmodule.ErrMess(18, "", "", 0)
		End If
		Rs.Close()
		
	End Sub
	
	Private Sub UpdBut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UpdBut.Click
		
		' Answering No leaves ErgRstAd untouched.
		If MsgBox("Το πρόγραμμα θα υπολογίσει τα υπόλοιπα ημερών αδείας και επιδόματος άδειας του επιλεγμένου έτους, για να μεταφερθούν στην επόμενη χρήση. ", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ") = MsgBoxResult.No Then Exit Sub
		CalcYpol()
		
	End Sub
	
	Private Sub CalcYpol()
		Dim Rs0 As New ADODB.Recordset
		Dim Rs1 As New ADODB.Recordset
		Dim Sql As String
		Dim Oria(2) As String
		
		' Values below 2021 end the routine silently, before anything is deleted.
		If Val(Etos.Text) < 2021 Then
			Exit Sub
		End If
		
		On Error GoTo ErrHandler
		Oria(0) = Ccode(0).Text
		Oria(1) = Ccode(1).Text
		Oria(2) = Ccode(2).Text
		LbEktyp.FixOria(Oria(0), Oria(1), Oria(2), 10)
		
		' Deleting first, with the same bounds and pattern as the selection, makes a rerun replace
		' rows rather than duplicate them.
		Sql = "Delete From ErgRstAd Where Eetos=" & Etos.Text & " And Ccode>='" & Replace(Oria(0), "'", "''") & "' And Ccode<='" & Replace(Oria(1), "'", "''") & "'"
		If Ccode(2).Text <> New String("*"c, 10) Then
			Sql = Sql & " And Ccode Like '" & Replace(Oria(2), "'", "''") & "'"
		End If
		MisCon.Execute(Sql, , CommandTypeEnum.adCmdText)
		
		KeyPr = 0
		' An employee row qualifies if it has an ErgDates row whose Dapol is blank or whose first
		' six characters are at least Etos followed by "01", e.g. "202201" or later for 2022.
		Sql = "Select * From Ergaz Where Eoikodom=0 And EypalOrom<=2 And Ccode>='" & Replace(Oria(0), "'", "''") & "' And Ccode<='" & Replace(Oria(1), "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Etos.Text & "01')) "
		If Ccode(2).Text <> New String("*"c, 10) Then
			Sql = Sql & " And Ccode Like '" & Replace(Oria(2), "'", "''") & "'"
		End If
		Sql = Sql & "Order By Ccode,Ecode"
		
		Rs0.Open(Sql, MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rs0.RecordCount > 0 Then
			ProBar.Minimum = 0
			' The progress bar maximum equals the row count and advances one step per processed
			' row.
			ProBar.Maximum = Rs0.RecordCount
			ProBar.Value = 0
			Rs0.MoveFirst()
			Do
				CalcKins(Rs0, Rs1)
				Rs0.MoveNext()
				ProBar.Value = ProBar.Value + 1
			Loop Until Rs0.EOF
		End If
		Rs0.Close()
		Lbmodule.ErrMess(27, "", "", 0)
		' Success shows ErrMess(27) and jumps past the handler. Any error shows its text and
		' closes Rs0 if it is open.
		GoTo ErrExit
ErrHandler:
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		If Rs0.State = ObjectStateEnum.adStateOpen Then Rs0.Close()
ErrExit:
		On Error GoTo 0
		
	End Sub
	
	''' <summary>
	''' Computes one employee's totals from the current Rslt0 row. Kapod 6 yields the AdDays/AdHour
	''' pair and Kapod 3 the EaDays/EaHour pair, each read from Khmeres and Khour after its CalcDays
	''' call.
	''' </summary>
	Private Sub CalcKins(ByRef Rslt0 As ADODB.Recordset, ByRef Rslt1 As ADODB.Recordset)
		Dim Kin As Kinrec
		Kin.Initialize()
		
		LoadDtComp(Rslt0.Fields(0).Value, CShort(Val(Etos.Text) - 1))
		Dim AdDays As Long = 0
		Dim EaDays As Long = 0
		Dim AdHour As Long = 0
		Dim EaHour As Long = 0
		Dim Xdays1, Xdays2 As Long
		
		' For 2021 with GlComp.Cadia20 = 1, the previous year's December figures are computed
		' first and become the starting totals. In every other case the totals start at 0.
		If Val(Etos.Text) = 2021 And GlComp.Cadia20 = 1 Then
			Kin.Ketos = CShort(Val(Etos.Text) - 1)
			Kin.Kmonth = 12
			LoadKinErg(Kin, Rslt0, True, False, True, False, False)
			' The first four characters of Iproslipsi(0) are compared with Etos as strings.
			' Characters 15-16 of Fields(64) must not be "00".
			If Kin.Iproslipsi(0) <> "" And Mid(Kin.Iproslipsi(0), 1, 4) <= Etos.Text And Mid(Rslt0.Fields(64).Value, 15, 2) <> "00" Then
				Kin.IsumDays = Rslt0.Fields(94).Value + SumDays(Kin.Ccode, Kin.Ecode, Kin.Iproslipsi(0), Kin.IsymbStart, Kin.Ketos, Kin.Kmonth, False, False, False, 0, 0, False)
				Kin.Kapod = 6
				LbCalcMis.CalcDays(Kin, Xdays1, Xdays2, False, True, False, True, True, True, True, False)
				AdDays = Kin.Khmeres
				AdHour = Kin.Khour
				Kin.Kapod = 3
				LbCalcMis.CalcDays(Kin, Xdays1, Xdays2, False, True, False, True, True, True, True, False)
				EaDays = Kin.Khmeres
				EaHour = Kin.Khour
			End If
		End If
		
		' Company data is reloaded for the selected year before the current-year pass. The
		' CalcDays flags differ from the earlier pass.
		LoadDtComp(Rslt0.Fields(0).Value, CShort(Val(Etos.Text)))
		Kin.Ketos = CShort(Val(Etos.Text))
		Kin.Kmonth = 12
		LoadKinErg(Kin, Rslt0, True, False, True, False, False)
		If Kin.Iproslipsi(0) <> "" And Mid(Kin.Iproslipsi(0), 1, 4) <= Etos.Text And Mid(Rslt0.Fields(64).Value, 15, 2) <> "00" Then
			LoadDtComp(Rslt0.Fields(0).Value, CShort(Val(Etos.Text)))
			Kin.IsumDays = Rslt0.Fields(94).Value + SumDays(Kin.Ccode, Kin.Ecode, Kin.Iproslipsi(0), Kin.IsymbStart, Kin.Ketos, Kin.Kmonth, False, False, False, 0, 0, False)
			Kin.Kapod = 6
			LbCalcMis.CalcDays(Kin, Xdays1, Xdays2, False, True, False, True, False, True, False, False)
			AdDays = AdDays + Kin.Khmeres
			AdHour = AdHour + Kin.Khour
			Kin.Kapod = 3
			LbCalcMis.CalcDays(Kin, Xdays1, Xdays2, False, True, False, True, False, True, False, False)
			EaDays = EaDays + Kin.Khmeres
			EaHour = EaHour + Kin.Khour
		End If
		
		' Negative totals are clamped, e.g. AdDays -3 is stored as 0.
		If AdDays < 0 Then AdDays = 0
		If AdHour < 0 Then AdHour = 0
		If EaDays < 0 Then EaDays = 0
		If EaHour < 0 Then EaHour = 0
		
		' A row is written only when the day totals are non-zero, so AdDays 0, EaDays 0 with
		' AdHour 8 stores nothing.
		If AdDays + EaDays <> 0 Then
			MisCon.Execute("Insert Into ErgRstAd (Ccode,Ecode,Eetos,AdDays,EaDays,Adhour,Eahour) Values ('" & Replace(Rslt0.Fields(0).Value, "'", "''") & "','" & Replace(Rslt0.Fields(1).Value, "'", "''") & "'," & Etos.Text & "," & CStr(AdDays) & "," & CStr(EaDays) & "," & CStr(AdHour) & "," & CStr(EaHour) & ")", , CommandTypeEnum.adCmdText)
		End If
		
	End Sub

End Class
