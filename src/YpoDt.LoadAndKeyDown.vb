' Loads a branch record into the form, sets up navigation, and handles the form's keyboard
' shortcuts and closing. On load, the mode in LbProg.Ergasia(5) picks the button and window
' captions. For modes other than 1, the form reads the row keyed by LbProg.Gcode(5). For mode 3,
' it also checks whether Ergaz or Kins rows use that key. The KeyDown handler moves focus using
' the field count FldCnt gathered at load, switches tabs, and opens lookup forms. FormClosing
' clears the window slot that load reserved in LbProg.WinPos.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class YpoDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' These paired T- and I- boxes are filled from fields 11, 12, 14, 22 and 30 versus 16, 17, 19,
	''' 23 and 31 of the Ypo row.
	''' </summary>
	Public WithEvents Tmemo As System.Windows.Forms.TextBox
	Public WithEvents Tthlef As System.Windows.Forms.TextBox
	Public WithEvents Taddress As System.Windows.Forms.TextBox
	Public WithEvents Tkepek As System.Windows.Forms.TextBox
	Public WithEvents Thour As System.Windows.Forms.TextBox
	Public WithEvents Imemo As System.Windows.Forms.TextBox
	Public WithEvents Ithlef As System.Windows.Forms.TextBox
	Public WithEvents Iaddress As System.Windows.Forms.TextBox
	Public WithEvents Ikepek As System.Windows.Forms.TextBox
	Public WithEvents Ihour As System.Windows.Forms.TextBox
	
	Private Sub YpoDt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' With Resume Next in the handler, each failing statement shows its error number and text,
		' then loading continues at the next statement.
		On Error GoTo ErrHnd
		
		Dim Crl As System.Windows.Forms.Control
		Dim Ctrls As New Collections.Generic.List(Of System.Windows.Forms.Control)
		' Walks the tab order from the form itself, so every control in the tab order, nested ones
		' included, shares ForAll_Click.
		Crl = Me.GetNextControl(Me, True)
		Ctrls.Add(Crl)
		Do Until Crl Is Nothing
			Crl = Me.GetNextControl(Crl, True)
			If Not Crl Is Nothing Then
				Ctrls.Add(Crl)
			End If
		Loop
		
		Dim cc As System.Windows.Forms.Control
		
		For Each cc In Ctrls
			AddHandler cc.Click, AddressOf ForAll_Click
		Next 
		
		KeyPr = 0
		KeysEnable = True
		LbProg.CompSel = False
		RecUsed = False
		' Counts the form's fields into FldCnt, which Enter and the arrow keys in KeyDown pass
		' back to LbModule.
		LbModule.CountCtrls((Me), FldCnt)
		LbProg.FindNextWind(False, Pos)
		' A Pos of 255 means no saved slot was found, so the form is centred in the main client
		' area; otherwise the stored position is converted from twips to pixels.
		If Pos = 255 Then
			Me.Left = (LbModule.MainClWid - Me.Width) / 2
			Me.Top = (LbModule.MainClHei - Me.Height) / 2
		Else 
			Me.Left = VB6.TwipsToPixelsX(LbProg.WinPos(1, Pos).Left)
			Me.Top = VB6.TwipsToPixelsY(LbProg.WinPos(1, Pos).Top)
		End If 
		LbModule.FixColors((Me))
		
		' Modes 1 to 4 each get their own caption, and the window title reuses the button text.
		Select Case LbProg.Ergasia(5)
			Case 1
				SaveBut.Text = "Εισαγωγή"
			Case 2
				SaveBut.Text = "Μεταβολή"
			Case 3
				SaveBut.Text = "Διαγραφή"
			Case 4
				SaveBut.Text = "Αντιγραφή"
		End Select 
		Me.Text = SaveBut.Text & " Υποκαταστημάτων"
		KalCodes(0) = ""
		KalCodes(1) = ""
		KalCodes(2) = ""
		
		If LbProg.Ergasia(5) <> 1 Then
			' Gcode(5) holds the company code in characters 1–10 and the branch code in 11–14;
			' e.g. "AB        0007" selects Ccode 'AB' and Ycode '0007'. Single quotes are doubled
			' before being put into the query.
			AdoRslt.Open("Select * From Ypo Where Ycode='" & Replace(Mid(LbProg.Gcode(5), 11, 4), "'", "''") & "' And Ccode='" & Replace(Trim(Mid(LbProg.Gcode(5), 1, 10)), "'", "''") & "'", LbModule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			If AdoRslt.RecordCount > 0 Then
				' In mode 4 the branch code is left blank, so a new code must be typed for the
				' copy.
				If LbProg.Ergasia(5) <> 4 Then
					Ycode.Text = Trim(AdoRslt.Fields(1).Value)
				End If
				Ccode.Text = Trim(AdoRslt.Fields(0).Value)
				LbProg.LoadFrmComp(Me, Ccode.Text, Cepon.Text)
				Yaddr.Text = Trim(AdoRslt.Fields(2).Value)
				Ycity.Text = Trim(AdoRslt.Fields(3).Value)
				Ytk.Text = Trim(AdoRslt.Fields(4).Value)
				Ythl.Text = Trim(AdoRslt.Fields(5).Value)
				Yika.Text = Trim(AdoRslt.Fields(6).Value)
				LoadIka()
				YesNo(0).SelectedIndex = AdoRslt.Fields(7).Value
				Ypar.Text = Trim(AdoRslt.Fields(8).Value)
				Ylog.Text = Trim(AdoRslt.Fields(9).Value)
				
				TeponOno.Text = Trim(AdoRslt.Fields(10).Value)
				Taddress.Text = Trim(AdoRslt.Fields(11).Value)
				Tthlef.Text = Trim(AdoRslt.Fields(12).Value)
				Tafm.Text = Trim(AdoRslt.Fields(13).Value)
				Tmemo.Text = Trim(AdoRslt.Fields(14).Value)
				
				IeponOno.Text = Trim(AdoRslt.Fields(15).Value)
				Iaddress.Text = Trim(AdoRslt.Fields(16).Value)
				Ithlef.Text = Trim(AdoRslt.Fields(17).Value)
				Iafm.Text = Trim(AdoRslt.Fields(18).Value)
				Imemo.Text = Trim(AdoRslt.Fields(19).Value)
				
				YkadEfor.Text = Trim(AdoRslt.Fields(20).Value)
				' Field 34 packs two 4-character codes; e.g. "12345678" gives Ykad0 "1234" and
				' Ykad1 "5678".
				Ykad0.Text = Trim(Mid(AdoRslt.Fields(34).Value, 1, 4))
				Ykad1.Text = Trim(Mid(AdoRslt.Fields(34).Value, 5, 4))
				YesNo(1).SelectedIndex = AdoRslt.Fields(21).Value
				
				Tkepek.Text = Trim(AdoRslt.Fields(22).Value)
				Ikepek.Text = Trim(AdoRslt.Fields(23).Value)
				OaedCode.Text = Trim(AdoRslt.Fields(24).Value)
				LoadYpOaed()
				SepeCode.Text = Trim(AdoRslt.Fields(25).Value)
				LoadYpSepe()
				PerCode.Text = Trim(AdoRslt.Fields(26).Value)
				LoadPerPer()
				KalCode.Text = Trim(AdoRslt.Fields(27).Value)
				LoadKalPerEnot()
				DimCode.Text = Trim(AdoRslt.Fields(28).Value)
				LoadKalDimos()
				KoinCode.Text = Trim(AdoRslt.Fields(29).Value)
				LoadKalKoin()
				
				' Hours are stored times ten, so a stored 75 shows as 7.5, using the culture's
				' decimal separator.
				Thour.Text = Format(AdoRslt.Fields(30).Value / 10, "###0.0")
				Ihour.Text = Format(AdoRslt.Fields(31).Value / 10, "###0.0")
				YweekAp.SelectedIndex = AdoRslt.Fields(37).Value
				' Records the loaded period, unit and municipality codes; for a new record all
				' three stay blank.
				KalCodes(0) = PerCode.Text
				KalCodes(1) = KalCode.Text
				KalCodes(2) = DimCode.Text
				YprotPin.Text = Trim(AdoRslt.Fields(32).Value)
				
				If Trim(AdoRslt.Fields(33).Value) <> "" Then
					' Stored as eight digits with no separators; e.g. "12345678" is shown as
					' "12/34/5678". A blank field leaves the box untouched.
					YdatPin.Text = Mid(AdoRslt.Fields(33).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(33).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(33).Value, 5, 4)
				End If 
				If Trim(AdoRslt.Fields(35).Value) <> "" Then
					Tlhxh.Text = Mid(AdoRslt.Fields(35).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(35).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(35).Value, 5, 4)
				End If 
				If Trim(AdoRslt.Fields(36).Value) <> "" Then
					Ilhxh.Text = Mid(AdoRslt.Fields(36).Value, 1, 2) & "/" & Mid(AdoRslt.Fields(36).Value, 3, 2) & "/" & Mid(AdoRslt.Fields(36).Value, 5, 4)
				End If 
			Else 
				LbModule.ErrMess(8, "", "", 0)
				' Queues Close to run after the Load handler returns, rather than closing the form
				' while it is still loading.
				Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf Me.Close))
			End If 
			AdoRslt.Close()
			
			' In mode 3, RecUsed is set if any Ergaz row references the branch. Kins is checked
			' only when Ergaz has none.
			If LbProg.Ergasia(5) = 3 Then
				AdoRslt.Open("Select Count(*) From Ergaz Where Eypo='" & Replace(Mid(LbProg.Gcode(5), 11, 4), "'", "''") & "' And Ccode='" & Replace(Trim(Mid(LbProg.Gcode(5), 1, 10)), "'", "''") & "'", LbModule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				RecUsed = AdoRslt.Fields(0).Value > 0
				AdoRslt.Close()
				If Not RecUsed Then
					AdoRslt.Open("Select Count(*) From Kins Where Kypo='" & Replace(Mid(LbProg.Gcode(5), 11, 4), "'", "''") & "' And Ccode='" & Replace(Trim(Mid(LbProg.Gcode(5), 1, 10)), "'", "''") & "'", LbModule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
					RecUsed = AdoRslt.Fields(0).Value > 0
					AdoRslt.Close()
				End If 
			End If 
		Else 
			YesNo(0).SelectedIndex = 0
			YesNo(1).SelectedIndex = 1
			YweekAp.SelectedIndex = 0
			Thour.Text = "0,0"
			Ihour.Text = "0,0"
		End If 
		
		' A preset company code is applied as if the user had left the company field, so its
		' dependent data loads too.
		If LbModule.Scomp <> "" Then
			Ccode.Text = LbModule.Scomp
			Ccode_Leave(Ccode, New System.EventArgs())
		End If 
		' The branch code is editable only in modes 1 and 4. The company code is editable only in
		' mode 1 and only while still empty, so a preset company locks it.
		Ycode.Enabled = LbProg.Ergasia(5) = 1 Or LbProg.Ergasia(5) = 4
		Ccode.Enabled = LbProg.Ergasia(5) = 1 And Ccode.Text = ""
		' A branch still referenced elsewhere cannot be saved in mode 3.
		If RecUsed Then
			SaveBut.Enabled = LbProg.Ergasia(5) <> 3
		End If 
		On Error GoTo 0
		Exit Sub
		
		
ErrHnd: 
		MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		Resume Next
	End Sub
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click
		Me.Close()
	End Sub
	
	Private Sub YpoDt_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Select Case KeyCode
			Case System.Windows.Forms.Keys.Return
				eventArgs.Handled = True
				' Enter always advances like Down arrow and re-enables arrow keys. FindTab runs
				' after each move, so the tab showing the focused field can follow.
				LbModule.KeyDown((Me), FldCnt, Me.ActiveControl.TabIndex, True)
				FindTab()
				KeyCode = 0
				KeysEnable = True
			Case System.Windows.Forms.Keys.PageUp
				' Page up
				eventArgs.Handled = True
				' Tab paging wraps around; e.g. with 3 pages, PageUp on page 0 goes to page 2, and
				' PageDown on page 2 goes to page 0.
				If YpoTab.SelectedIndex > 0 Then
					YpoTab.SelectedIndex = YpoTab.SelectedIndex - 1
				Else 
					YpoTab.SelectedIndex = YpoTab.TabPages.Count - 1
				End If 
			Case System.Windows.Forms.Keys.PageDown
				' Page down
				eventArgs.Handled = True
				If YpoTab.SelectedIndex < YpoTab.TabPages.Count - 1 Then
					YpoTab.SelectedIndex = YpoTab.SelectedIndex + 1
				Else 
					YpoTab.SelectedIndex = 0
				End If 
			Case System.Windows.Forms.Keys.Up
				' Up arrow
				If KeysEnable Then
					eventArgs.Handled = True
					LbModule.KeyUp((Me), FldCnt, Me.ActiveControl.TabIndex, True)
					FindTab()
					KeyCode = 0
				End If 
			Case System.Windows.Forms.Keys.Down
				' Down arrow
				If KeysEnable Then
					eventArgs.Handled = True
					LbModule.KeyDown((Me), FldCnt, Me.ActiveControl.TabIndex, True)
					FindTab()
					KeyCode = 0
				End If 
			Case System.Windows.Forms.Keys.Escape
				eventArgs.Handled = True
				ExitBut_Click(ExitBut, New System.EventArgs())
			Case System.Windows.Forms.Keys.F1
				eventArgs.Handled = True
				LoadHelp()
			' F3 opens the lookup that matches the first five characters of
			' the focused control's name.
			Case System.Windows.Forms.Keys.F3
				eventArgs.Handled = True
				' The name prefix "Yika" is four characters, so it matches only a control named
				' exactly Yika.
				Select Case VB.Left(Me.ActiveControl.Name, 5)
					Case "Ccode"
						LbCompSrch.MdiParent = Main
						LbCompSrch.Show()
					Case "Yika"
						IkaSrch.MdiParent = Main
						IkaSrch.Show()
					Case "YkadE"
						KadEfor.MdiParent = Main
						KadEfor.Show()
					Case "PerCo"
						KalPer.MdiParent = Main
						KalPer.Show()
					Case "KalCo"
						' The parent-level code is placed in Gcode(30), (31) or (32) before the
						' matching lookup opens.
						Gcode(30) = PerCode.Text
						KalPerEnot.MdiParent = Main
						KalPerEnot.Show()
					Case "DimCo"
						Gcode(31) = KalCode.Text
						KalDimos.MdiParent = Main
						KalDimos.Show()
					Case "KoinC"
						Gcode(32) = DimCode.Text
						KalKoin.MdiParent = Main
						KalKoin.Show()
					Case "OaedC"
						YpOaed.MdiParent = Main
						YpOaed.Show()
					Case "SepeC"
						YpSepe.MdiParent = Main
						YpSepe.Show()
					Case "Ykad0"
						KadSrch.MdiParent = Main
						KadSrch.Show()
					Case "Ykad1"
						KadSrch.MdiParent = Main
						KadSrch.Show()
				End Select
			Case System.Windows.Forms.Keys.F10
				eventArgs.Handled = True
				SaveBut_Click(SaveBut, New System.EventArgs())
				KeyCode = 0
		End Select
		' KeyPr keeps the last key code. It is 0 after Enter, F10 or a handled arrow move, and the
		' raw code otherwise.
		KeyPr = KeyCode
	End Sub
	
	Private Sub YpoDt_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles Me.FormClosing
		' Frees the saved window slot by zeroing its position, and sets CompSel back to True,
		' which load had set False.
		If Pos <> 255 Then
			LbProg.WinPos(1, Pos).Top = 0
			LbProg.WinPos(1, Pos).Left = 0
		End If 
		LbProg.CompSel = True
		AdoRslt = Nothing
	End Sub
End Class
