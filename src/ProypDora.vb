' Lets the user pick a year, a month range and one of three bonus kinds for the current company,
' then builds a printed report of each qualifying employee's bonus cost with a grand total.
' CalcDora opens one recordset of employee rows and filters each row by a per-kind flag and its
' start and end dates. It fills a Kin record through library calculations and sends one
' fixed-width line per nonzero result to an Lbprint window. Keyboard handling moves focus with
' Enter and Up/Down, closes on Escape and runs the calculation on F10; KeysEnable pauses Up/Down
' while the Apod list is open.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Public Class ProypDora
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Reused by every CalcDora run, which opens and closes it; Exodos releases it when the form
	''' closes.
	''' </summary>
	Private RstRslt As ADODB.Recordset = New ADODB.Recordset
	
	''' <summary>
	''' Last key code that KeyDown did not consume; handled keys reset it to 0, and Activated moves
	''' focus to Etos only while it is 0.
	''' </summary>
	Private Keypr As Short
	Private FldCnt As Short
	''' <summary>
	''' False while the Apod drop-down is open, so Up/Down scroll the list instead of moving between
	''' fields.
	''' </summary>
	Private KeysEnable As Boolean
	
	Private Sub Exodos()
		RstRslt = Nothing
		Me.Close()
	End Sub
	
	Private Sub ProypDora_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then
			Return
		End If
		If Keypr = 0 Then Etos.Focus()
	End Sub
	
	Private Sub ForAll_Click(ByVal sender As Object, ByVal e As EventArgs)
		' Both operands are always evaluated because And is used; Name is resolved late-bound
		' under Option Strict Off.
		If Strings.Left(sender.Name, 4) <> "Find" And Not (TypeOf sender Is Button) Then Me.Activate()
	End Sub
	
	Private Sub Frm_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
		Me.Activate()
	End Sub
	Private Sub ProypDora_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim colCtls As New List(Of Control) 'collection of controls  
		' Walks every control in tab order, including nested ones, so each gets the shared click
		' handler.
		Dim ctlChild As Control = Me.GetNextControl(Me, True) 'get first child control  
		colCtls.Add(ctlChild)
		Do While (Not ctlChild Is Nothing)
			ctlChild = Me.GetNextControl(ctlChild, True) 'get next child  
			If Not ctlChild Is Nothing Then
				colCtls.Add(ctlChild) 'add to collection  
			End If
		Loop
		
		For Each ctl As Control In colCtls
			AddHandler ctl.Click, AddressOf ForAll_Click
		Next
		
		Me.Top = VB6.TwipsToPixelsY(150)
		Me.Left = VB6.TwipsToPixelsX(160)
		Keypr = 0
		KeysEnable = True
		Tools.Items.Item(1).Visible = False
		FixColors(Me)
		' FldCnt is filled here and later passed to the Lbmodule navigation calls.
		CountCtrls(Me, FldCnt)
		LoadPrtImages(Me, 0, ImgLst, Tools)
		' Year and both months default to Sdate, and the company code to Scomp.
		Etos.Text = CStr(Year(Sdate))
		Mon.Item(0).Text = CStr(Month(Sdate))
		Mon.Item(1).Text = CStr(Month(Sdate))
		Ccode.Text = Scomp
		LoadFrmComp(Me, Ccode.Text, Cepon.Text)
	End Sub
	
	Private Sub Apod_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.DropDown
		KeysEnable = False
	End Sub
	
	Private Sub Apod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apod.Leave
		KeysEnable = True
	End Sub
	
	Private Sub ProypDora_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier bits sit above bit 16 of KeyData, so Shift is 0 only for an unmodified key; any
		' Shift, Ctrl or Alt combination is ignored.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		
		If Shift = 0 Then
			Select Case KeyCode
				Case System.Windows.Forms.Keys.Return
					eventArgs.Handled = True
					Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
					' Enter also closes an open drop-down, so arrow navigation is re-enabled here.
					KeysEnable = True
					KeyCode = 0
				Case System.Windows.Forms.Keys.Up
					If KeysEnable Then
						eventArgs.Handled = True
						Lbmodule.KeyUp(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Down
					If KeysEnable Then
						eventArgs.Handled = True
						Lbmodule.KeyDown(Me, FldCnt, Me.ActiveControl.TabIndex, True)
						KeyCode = 0
					End If
				Case System.Windows.Forms.Keys.Escape
					eventArgs.Handled = True
					Exodos()
				Case System.Windows.Forms.Keys.F10
					eventArgs.Handled = True
					CalcDora()
					KeyCode = 0
			End Select
		End If
		' Escape leaves its code in Keypr, so a later Activated does not steal focus.
		Keypr = KeyCode
	End Sub
	
	Private Sub Tools_ButtonClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
		Dim Button As System.Windows.Forms.ToolStripItem = eventSender
		' Items 0 and 1 both compute, but item 1 is hidden at load.
		Select Case Button.Owner.Items.IndexOf(Button)
			Case 0, 1
				CalcDora()
			Case 2
				Exodos()
		End Select
	End Sub
	
	Private Sub Mon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Enter
		Dim Index As Short = Mon.GetIndex(eventSender)
		With Mon(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Mon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Mon.Leave
		Dim Index As Short = Mon.GetIndex(eventSender)
		FixNumTxt(Mon(Index), 0, False)
		' An empty, zero or out-of-range month reverts to Sdate's month, for example "13" becomes
		' the current month.
		If Val(Mon(Index).Text) = 0 Or Val(Mon(Index).Text) > 12 Then Mon(Index).Text = CStr(Month(Sdate))
	End Sub
	
	Private Sub Etos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Enter
		With Etos
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Etos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Etos.Leave
		FixNumTxt(Etos, 0, False)
		' A year with fewer than four characters reverts to Sdate's year.
		If VB.Len(VB.Trim(Etos.Text)) < 4 Then Etos.Text = CStr(Year(Sdate))
	End Sub
	
	Private Sub CalcDora()
		Dim Prt As Lbprint = New Lbprint
		Dim Kin As Norneto.Lbprog.Kinrec
		Dim kinregr, kinregp, Repo As String
		Dim KinKost As String
		Dim SumKost, Kost, Ix As Integer
		
		' Kind 0 needs a start month of 4 or less, and kind 1 an end month of 5 or more; kind 2
		' has no month check.
		If Apod.SelectedIndex = -1 Then Exit Sub
		If Apod.SelectedIndex = 0 And Val(Mon.Item(0).Text) > 4 Then Exit Sub
		If Apod.SelectedIndex = 1 And Val(Mon.Item(1).Text) < 5 Then Exit Sub
		SumKost = 0
		Kin.Initialize()

		' The last two columns are Kadhg and Cepon, read later as Fields.Count-2 and
		' Fields.Count-1; apostrophes in Scomp are doubled to keep the literal intact.
		RstRslt.Open("Select Ergaz.*,(Select Cline From Codes Where Ccode='02' + Ekathg) As Kadhg,Cepon From (Ergaz Inner Join Ypo On Ergaz.Ccode=Ypo.Ccode And Ergaz.Eypo=Ypo.Ycode) Inner Join Company On Ergaz.Ccode=Company.Ccode Where Ergaz.Ccode='" & Replace(Scomp, "'", "''") & "' Order By Eypo,Eepon", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)  'Επιλογή Προγρ/νων εργαζ/νων
		If RstRslt.RecordCount > 0 Then
			LoadDtComp(RstRslt.Fields(0).Value, Val(Etos.Text))
			Progbar.Value = 0
			Progbar.Minimum = 0
			Progbar.Maximum = RstRslt.RecordCount
			RstRslt.MoveFirst()
			Prt.MdiParent = My.Forms.Main
			Prt.Show()
			Prt.InitTitles("LbCompDt  YpoDt     ErgDt", "Εταιρεία  Υποκ/μα   Εργ/μενος")
			' The company header is padded to the 115-column page width, followed by a line-type
			' marker.
			Prt.PutLine(Trim(RstRslt.Fields(RstRslt.Fields.Count - 1).Value) & New String(" ", 115 - Len(Trim(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))) & "1^   ", CStr(RstRslt.Fields(0).Value))
			Do 
				Dim Valid As Boolean = False
				' Characters 13, 14 and 15 of field 64 enable kinds 0, 1 and 2 in that order; rows
				' without the matching flag stay invalid.
				If (Mid(RstRslt.Fields(64).Value, 13, 1) = "1" And Apod.SelectedIndex = 0) Or (Mid(RstRslt.Fields(64).Value, 14, 1) = "1" And Apod.SelectedIndex = 1) Or (Mid(RstRslt.Fields(64).Value, 15, 1) = "1" And Apod.SelectedIndex = 2) Then
					LoadOneDates(RstRslt.Fields(0).Value, RstRslt.Fields(1).Value, Val(Etos.Text), Val(Mon.Item(1).Text), kinregp, kinregr, Repo)
					' The first four characters are the year and the next two the month, so
					' kinregp "202305" with year 2023 and end month 6 passes.
					Valid = (Val(Strings.Left(kinregp, 4)) < Val(Etos.Text) Or (Val(Strings.Left(kinregp, 4)) = Val(Etos.Text) And Val(Mid(kinregp, 5, 2)) <= Val(Mon.Item(1).Text))) And kinregp <> ""
					If Valid Then
						' A started employee counts if there is no end date, the end is on or
						' after the end month, or the end falls in the same year for kind 0, or
						' for kind 1 in month 5 or later.
						Valid = kinregr = "" Or ((kinregr <> "" And (Val(Strings.Left(kinregr, 4)) > Val(Etos.Text) Or (Val(Strings.Left(kinregr, 4)) = Val(Etos.Text) And Val(Mid(kinregr, 5, 2)) >= Val(Mon.Item(1).Text)))) Or (kinregr <> "" And Val(Strings.Left(kinregr, 4)) = Val(Etos.Text) And (Apod.SelectedIndex = 0 Or (Val(Mid(kinregr, 5, 2)) >= 5 And Apod.SelectedIndex = 1))))
					Else
						' An employee who starts after the period still counts if the end date
						' falls exactly in the end month.
						Valid = kinregr <> "" And Val(Strings.Left(kinregr, 4)) = Val(Etos.Text) And Val(Mid(kinregr, 5, 2)) = Val(Mon.Item(1).Text)
					End If
				End If
				If Valid Then
					Kin.Ccode = RstRslt.Fields(0).Value : Kin.Ecode = RstRslt.Fields(1).Value
					Kin.Ketos = CShort(Val(Etos.Text)) : Kin.Kmonth = CByte(Val(Mon.Item(1).Text)) : Kin.Kapod = Apod.SelectedIndex + 1
					LoadKinErg(Kin, RstRslt, True, False, True, False, False)
					' Dates are yyyymmdd strings, so a text comparison orders them; for year 2023
					' and start month 1, an earlier start is raised to "20230101".
					If Kin.Iproslipsi(0) < CStr(Val(Etos.Text)) & IIf(Val(Mon.Item(0).Text) <= 9, "0" & CStr(Val(Mon.Item(0).Text)), CStr(Val(Mon.Item(0).Text))) & "01" Then Kin.Iproslipsi(0) = CStr(Val(Etos.Text)) & IIf(Val(Mon.Item(0).Text) <= 9, "0" & CStr(Val(Mon.Item(0).Text)), CStr(Val(Mon.Item(0).Text))) & "01"
					' An empty or later end date is clamped to the last day of the end month, as
					' returned by GetMaxMonthDay.
					If Kin.Iapoxorisi(0) > CStr(Val(Etos.Text)) & IIf(Val(Mon.Item(1).Text) <= 9, "0" & CStr(Val(Mon.Item(1).Text)), CStr(Val(Mon.Item(1).Text))) & CStr(GetMaxMonthDay(CType(Val(Etos.Text), Short), CType(Val(Mon.Item(1).Text), Short))) Or Kin.Iapoxorisi(0) = "" Then Kin.Iapoxorisi(0) = CStr(Val(Etos.Text)) & IIf(Val(Mon.Item(1).Text) <= 9, "0" & CStr(Val(Mon.Item(1).Text)), CStr(Val(Mon.Item(1).Text))) & CStr(GetMaxMonthDay(CType(Val(Etos.Text), Short), CType(Val(Mon.Item(1).Text), Short)))
					CalcDays(Kin, 0, 0, False, False, True, False, True, True, True, False)
					CalcHmAsf(Kin) : CalcMis(Kin, 1, False, False, False) : CalcKinSums(Kin)
					' Only rows with a nonzero Sapod are printed and added to the total.
					If Kin.Sapod <> 0 Then
						Repo = CStr((GetMaxMonthDay(CType(Val(Etos.Text), Short), CType(Val(Mon.Item(1).Text), Short))) & "/" & IIf(Val(Mon.Item(1).Text) <= 9, "0" & CStr(Val(Mon.Item(1).Text)), CStr(Val(Mon.Item(1).Text))) & "/" & CStr(Val(Etos.Text)) & " ")
						' Column widths 5, 31 and 16 match the header at the end of CalcDora.
						Repo = Repo & RstRslt.Fields(40).Value & New String(" ", 5 - Len(RstRslt.Fields(40).Value))
						Repo = Repo & RstRslt.Fields(2).Value & New String(" ", 31 - Len(RstRslt.Fields(2).Value)) & RstRslt.Fields(3).Value & New String(" ", 16 - Len(RstRslt.Fields(3).Value))
						Select Case Apod.SelectedIndex
							Case 0
								Repo = Repo & "Δώρο Πάσχα         "
							Case 1
								Repo = Repo & "Δώρο Χριστoυγέννων "
							Case 2
								Repo = Repo & "Επίδομα Αδειας     "
						End Select
						If Not IsDBNull(RstRslt.Fields(RstRslt.Fields.Count - 2).Value) Then
							Repo = Repo & Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 20) & New String(" ", 21 - Len(Strings.Left(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, 20)))
						Else
							Repo = Repo & New String(" ", 21)
						End If
						' Amounts are in hundredths: Sapod plus twelve KergodAx pairs minus twelve
						' KposAxia pairs, less Kmee only when Itsmede is 0.
						Kost = Kin.Sapod
						For Ix = 0 To 11
							Kost += Kin.KergodAx(Ix, 0) + Kin.KergodAx(Ix, 1) - Kin.KposAxia(Ix, 0) - Kin.KposAxia(Ix, 1)
						Next
						Kost -= IIf(Kin.Itsmede = 0, Kin.Kmee(0) + Kin.Kmee(1), 0)
						KinKost = Format(Kost / 100, "####,##0.00")
						' Values too wide for the column show as stars, for example 1234567890
						' formats to 13 characters and becomes eleven stars.
						If Len(KinKost) > 11 Then KinKost = New String("*", 11)
						Repo = Repo & New String(" ", 11 - Len(KinKost)) & KinKost & " "
						SumKost += Kost
						Prt.PutLine(Repo & "2    ", "")
					End If
				End If
				Progbar.Value = Progbar.Value + 1
				RstRslt.MoveNext()
				' RecordCount above zero ensures the first row exists; the loop ends once MoveNext
				' passes the last row.
				If RstRslt.EOF Then Exit Do
			Loop 
			PrtSynola(Prt, SumKost)
			Prt.FixTitles("Απολογισμός Δώρων (" & Trim(Apod.Text) & " " & Mon.Item(0).Text & "-" & Mon.Item(1).Text & "/" & Etos.Text & ")", 0, False)
			Prt.FixTitles("Εταιρεία                                                                                 |", 1, True, 1)
			Prt.FixTitles("Ημερομηνία|Υποκ|Επώνυμο                       |Ονομα          |Αιτιολογία        |Κατηγορία           |     Κόστος|", 2, True)
			' Line width 115 matches the padding used for every line.
			Prt.Initprint(115, 3, 0, 0, True, True, False, "", "Example Soft Ltd", "")
			Prt.PictPages()
		End If
		' Reached only after Open, because every early exit happens before it.
		RstRslt.Close()
		Progbar.Value = 0
	End Sub
	Private Sub PrtSynola(ByRef Prt As Lbprint, ByVal SumKost As Integer)
		Dim Repo As String
		Dim KinKost As String
		' Prints a separator line; the total then lands in the same right-aligned 11-character
		' cost column, since 103 + 11 + 1 = 115.
		Prt.PutLine(New String(" ", 115) & "2^   ", "")
		Repo = New String(" ", 103)
		KinKost = Format(SumKost / 100, "####,##0.00")
		If Len(KinKost) > 11 Then KinKost = New String("*", 11)
		Repo = Repo & New String(" ", 11 - Len(KinKost)) & KinKost & " "
		Prt.PutLine(Repo & "2#   ", "")
	End Sub
End Class
