' Handles the events of a data-entry form whose fields are spread over tab pages. Numeric text
' boxes select their whole text on entry and are normalised by FixNumTxt on leaving; some are also
' forced to zero or range-checked. Tab changes and FindTab use one shared table of TabIndex ranges
' per page to keep focus and the selected page consistent. Each Find button focuses its target
' field and raises the form's KeyDown with F3. When the form is next activated with KeyPr still
' F3, the value left in Lbprog.Gcode, ScrSel or ScrStr is copied into the focused field, its
' loader runs, and focus moves to the next field.
Partial Class ErgDt
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	''' <summary>
	''' A month field: when Eepid is blank or PosExist is True it is zeroed before formatting. After
	''' formatting with no decimals, anything above 12 becomes "0", so "13" ends as "0" and the kept
	''' range is 0 to 12. EendMhn below follows the same rules.
	''' </summary>
	Private Sub EstMhn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EstMhn.Leave
		If Trim(Eepid.Text) = "" Or PosExist = True Then EstMhn.Text = "0"
		FixNumTxt(EstMhn, 0, False)
		If Val(EstMhn.Text) > 12 Then EstMhn.Text = "0"
	End Sub
	''' <summary>
	''' Selecting from position 0 for MaxLength characters covers the whole text, so typing replaces
	''' the old value; every Enter handler here uses this pattern.
	''' </summary>
	Private Sub EendMhn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendMhn.Enter
		EendMhn.SelectionStart = 0
		EendMhn.SelectionLength = EendMhn.MaxLength
	End Sub
	Private Sub EendMhn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EendMhn.Leave
		If Trim(Eepid.Text) = "" Or PosExist = True Then EendMhn.Text = "0"
		FixNumTxt(EendMhn, 0, False)
		If Val(EendMhn.Text) > 12 Then EendMhn.Text = "0"
	End Sub
	Private Sub Emin_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emin.Enter
		Emin.SelectionStart = 0
		Emin.SelectionLength = Emin.MaxLength
	End Sub
	''' <summary>
	''' Same zeroing rule as the month fields, but there is no upper bound; Emax below matches.
	''' </summary>
	Private Sub Emin_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emin.Leave
		If Trim(Eepid.Text) = "" Or PosExist = True Then Emin.Text = "0"
		FixNumTxt(Emin, 0, False)
	End Sub
	Private Sub Emax_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emax.Enter
		Emax.SelectionStart = 0
		Emax.SelectionLength = Emax.MaxLength
	End Sub
	Private Sub Emax_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Emax.Leave
		If Trim(Eepid.Text) = "" Or PosExist = True Then Emax.Text = "0"
		FixNumTxt(Emax, 0, False)
	End Sub
	Private Sub EsumDays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsumDays.Enter
		EsumDays.SelectionStart = 0
		EsumDays.SelectionLength = EsumDays.MaxLength
	End Sub
	Private Sub EsumDays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EsumDays.Leave
		' The count is normalised before LoadSymb and CalcApod run, so the recalculation reads the
		' formatted value.
		FixNumTxt(EsumDays, 0, False)
		LoadSymb()
		CalcApod(False)
	End Sub
	Private Sub Eweek_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eweek.SelectedIndexChanged
		
		' While Efull is on its second item, Eweek is pinned to its first item.
		If Efull.SelectedIndex = 1 Then Eweek.SelectedIndex = 0
		
	End Sub
	Private Sub Eypo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Eypo.Leave
		LoadYpo(False, True)
	End Sub
	Private Sub KathBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KathBut.Click
		ErgKath.ShowDialog()
	End Sub
	Private Sub KeimBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KeimBut.Click
		
		' Keimena opens only when both Escode and Espin are non-blank. SymbEscode is set before
		' Show. The form opens as a non-modal MDI child of Main, unlike the modal ErgKath and
		' ErgMikta dialogs.
		If Trim(Escode.Text) <> vbNullString And Trim(Espin.Text) <> vbNullString Then
			SymbEscode = Escode.Text
			Keimena.MdiParent = Main
			Keimena.Show()
		End If
		
	End Sub
	Private Sub MiktaBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MiktaBut.Click
		ErgMikta.ShowDialog()
	End Sub
	Private Sub NextBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles NextBut.Click
		GetErgaz(True)
	End Sub
	Private Sub Phmeres_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phmeres.Enter
		Phmeres.SelectionStart = 0
		Phmeres.SelectionLength = Phmeres.MaxLength
	End Sub
	Private Sub Phmeres_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phmeres.Leave
		FixNumTxt(Phmeres, 2, False)
	End Sub
	Private Sub Phour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phour.Enter
		Phour.SelectionStart = 0
		Phour.SelectionLength = Phour.MaxLength
	End Sub
	Private Sub Phour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phour.Leave
		FixNumTxt(Phour, 2, False)
		' Keeps the value times 100 within 32000: 320.00 stays, while 320.01 gives 32001 and is
		' reset to "0.00".
		If CDbl(Phour.Text) * 100 > 32000 Then Phour.Text = "0.00"
	End Sub
	Private Sub EyperTekm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EyperTekm.Enter
		EyperTekm.SelectionStart = 0
		EyperTekm.SelectionLength = EyperTekm.MaxLength
	End Sub
	
	Private Sub EyperTekm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EyperTekm.Leave
		FixNumTxt(EyperTekm, 2, False)
	End Sub
	Private Sub Phours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phours.Enter
		' Phours is a control array; GetIndex maps the sender to its element so one handler serves
		' every box.
		Dim Index As Short = Phours.GetIndex(eventSender)
		Phours(Index).SelectionStart = 0
		Phours(Index).SelectionLength = Phours(Index).MaxLength
	End Sub
	Private Sub Phours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Phours.Leave
		Dim Index As Short = Phours.GetIndex(eventSender)
		' Phours elements keep one decimal, while PhoursSyn elements keep two.
		FixNumTxt(Phours(Index), 1, False)
	End Sub
	Private Sub PhoursSyn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PhoursSyn.Enter
		Dim Index As Short = PhoursSyn.GetIndex(eventSender)
		PhoursSyn(Index).SelectionStart = 0
		PhoursSyn(Index).SelectionLength = PhoursSyn(Index).MaxLength
	End Sub
	Private Sub PhoursSyn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PhoursSyn.Leave
		Dim Index As Short = PhoursSyn.GetIndex(eventSender)
		FixNumTxt(PhoursSyn(Index), 2, False)
	End Sub
	Private Sub Pdays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pdays.Enter
		Pdays.SelectionStart = 0
		Pdays.SelectionLength = Pdays.MaxLength
	End Sub
	Private Sub Pdays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Pdays.Leave
		FixNumTxt(Pdays, 0, False)
	End Sub
	Private Sub ErgTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgTab.SelectedIndexChanged
		
		Static TabIndexOld As Short = ErgTab.SelectedIndex
		
		' Each page owns a contiguous TabIndex range (0-30, 31-75, 76-131, 132-152, 153-219,
		' 220-282, 283-284, 285, 286), the same table FindTab uses, so the two must change
		' together. If the focused control lies outside the range of the newly selected page,
		' focus moves to that page's first field.
		Select Case ErgTab.SelectedIndex
			Case 0
				If Not (Me.ActiveControl.TabIndex >= 0 And Me.ActiveControl.TabIndex <= 30) Then
					
					' On page 0 the target depends on Lbprog.Ergasia(11). With 1, focus goes to
					' Ccode when Scomp is empty and Ccode is blank, else to Ecode when it is
					' blank, else to Eepon. With 4 or 5, focus goes to Ecode if it is enabled,
					' else to Eepon.
					Select Case Lbprog.Ergasia(11)
						Case 1
							If Scomp = "" And Trim(Ccode.Text) = "" Then
								Ccode.Focus()
								' The jump skips the remaining focus choices but still records
								' TabIndexOld.
								GoTo EventExitSub
							End If
							If Trim(Ecode.Text) = "" Then
								Ecode.Focus()
								GoTo EventExitSub
							End If
							Eepon.Focus()
						Case 4, 5
							If Ecode.Enabled = True Then
								Ecode.Focus()
								GoTo EventExitSub
							End If
							Eepon.Focus()
						Case Else
							Eepon.Focus()
					End Select
					
				End If
			Case 1
				If Not (Me.ActiveControl.TabIndex >= 31 And Me.ActiveControl.TabIndex <= 75) Then Eypo.Focus()
			Case 2
				If Not (Me.ActiveControl.TabIndex >= 76 And Me.ActiveControl.TabIndex <= 131) Then EtamCod(0).Focus()
			Case 3
				If Not (Me.ActiveControl.TabIndex >= 132 And Me.ActiveControl.TabIndex <= 152) Then
					' When Eepid is disabled, focus stays where it was even though it lies outside
					' page 3.
					If Eepid.Enabled = True Then Eepid.Focus()
				End If
			Case 4
				If Not (Me.ActiveControl.TabIndex >= 153 And Me.ActiveControl.TabIndex <= 219) Then EkladProyp.Focus()
			Case 5
				If Not (Me.ActiveControl.TabIndex >= 220 And Me.ActiveControl.TabIndex <= 282) Then EcalcType.Focus()
			Case 6
				If Not (Me.ActiveControl.TabIndex >= 283 And Me.ActiveControl.TabIndex <= 284) Then Evitae.Focus()
			Case 7
				If Not (Me.ActiveControl.TabIndex = 285) Then Grd.Focus()
			Case 8
				If Not (Me.ActiveControl.TabIndex = 286) Then Ekeim.Focus()
		End Select
EventExitSub: 
		TabIndexOld = ErgTab.SelectedIndex
	End Sub
	''' <summary>
	''' Reverse of the table above: selects the page whose range holds the focused control's
	''' TabIndex; for example, 100 selects page 2. A TabIndex above 286 leaves the page unchanged.
	''' </summary>
	Private Sub FindTab()
		Dim TbIndex As Integer
		
		TbIndex = Me.ActiveControl.TabIndex
		With ErgTab
			If TbIndex >= 0 And TbIndex <= 30 Then
				.SelectedIndex = 0
			ElseIf TbIndex >= 31 And TbIndex <= 75 Then 
				.SelectedIndex = 1
			ElseIf TbIndex >= 76 And TbIndex <= 131 Then 
				.SelectedIndex = 2
			ElseIf TbIndex >= 132 And TbIndex <= 152 Then 
				.SelectedIndex = 3
			ElseIf TbIndex >= 153 And TbIndex <= 219 Then 
				.SelectedIndex = 4
			ElseIf TbIndex >= 220 And TbIndex <= 282 Then 
				.SelectedIndex = 5
			ElseIf TbIndex >= 283 And TbIndex <= 284 Then 
				.SelectedIndex = 6
			ElseIf TbIndex = 285 Then 
				.SelectedIndex = 7
			ElseIf TbIndex = 286 Then 
				.SelectedIndex = 8
			End If
		End With
	End Sub
	Private Sub EepidCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles EepidCod.Leave
		Dim Index As Short = EepidCod.GetIndex(eventSender)
		' The element index picks which row LoadEpi fills.
		LoadEpi(Index)
	End Sub
	Private Sub Find_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Find.Click
		
		' The index comes from characters 5-6 of the button's name, so a name like Find12 yields
		' 12. A name whose characters there are not numeric makes CShort throw.
		Dim Index As Short = CShort(Mid(eventSender.name, 5, 2))
		Select Case Index
			Case 0
				' For a disabled target, the handler returns before the simulated F3.
				If Ccode.Enabled = False Then Exit Sub
				Ccode.Focus()
			Case 2
				Eship.Focus()
			Case 3, 4, 5, 6
				EcostCod.Item(Index - 3).Focus()
			Case 7
				Ekathg.Focus()
			Case 8
				Etrap.Focus()
			Case 9
				Eypo.Focus()
			Case 10, 11, 12, 13, 14, 15
				EtamCod.Item(Index - 10).Focus()
			Case 16
				Efile1.Focus()
			Case 17
				Efile2.Focus()
			Case 18
				Ekad.Focus()
			Case 1, 19, 34
				' Indexes 1, 19 and 34 map to EkadEid elements 1, 0 and 2, not in numeric order.
				Select Case Index
					Case 1
						EkadEid(1).Focus()
					Case 19
						EkadEid(0).Focus()
					Case 34
						EkadEid(2).Focus()
				End Select
			Case 20
				Eepag.Focus()
			Case 21
				Eorario.Focus()
			Case 22, 23, 24, 25, 26
				EepidCod.Item(Index - 22).Focus()
			Case 27
				If EasfKlash.Enabled = False Then Exit Sub
				EasfKlash.Focus()
			Case 28
				If Eepid.Enabled = False Then Exit Sub
				Eepid.Focus()
			Case 29
				Efoto.Focus()
			Case 31
				Evitae.Focus()
			Case 30
				If Escode.Enabled = False Then Exit Sub
				Escode.Focus()
			Case 32
				Eeidik.Focus()
			Case 33
				EeidAsf.Focus()
			Case 35
				TeKad.Focus()
			Case 36
				TeKadEid.Focus()
		End Select
		' Focus must be set first: the F3 is raised on the focused field, and ErgDt_Activated
		' later uses the active control's name to decide where the returned value goes.
		ErgDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	Private Sub ErgDt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
		Dim Index As Short
		If Me.WindowState = System.Windows.Forms.FormWindowState.Minimized Then Exit Sub
		If KeyPr = System.Windows.Forms.Keys.F3 Then
			' Only the first 7 characters of the name are compared, so longer names appear cut
			' short ("EepidCo", "EcostCo", "EasfKla", "TeKadEi"), and "EkadEid" matches each of
			' EkadEid0 to EkadEid2.
			Select Case Microsoft.VisualBasic.Left(Me.ActiveControl.Name, 7)
				Case "Ccode"
					If Trim(Lbprog.Gcode(0)) <> "" Then Ccode.Text = Trim(Lbprog.Gcode(0))
					If Lbprog.Ergasia(11) = 1 Then
						' When CaytoDays is 0 the calculation type becomes item 1, otherwise item
						' 0.
						If Lbprog.GlComp.CaytoDays = 0 Then
							EcalcType.SelectedIndex = 1
						Else
							EcalcType.SelectedIndex = 0
						End If
					End If
					Ecode.Focus()
				Case "Eepag"
					If Trim(Lbprog.Gcode(1)) <> "" Then Eepag.Text = Trim(Lbprog.Gcode(1))
					LoadEpag()
					Etekna.Focus()
				Case "Eship"
					If Trim(Lbprog.Gcode(1)) <> "" Then Eship.Text = Trim(Lbprog.Gcode(1))
					LoadShip()
					Exora.Focus()
				Case "Ekathg"
					If Trim(Lbprog.Gcode(1)) <> "" Then Ekathg.Text = Trim(Lbprog.Gcode(1))
					LoadKathg()
					Etrap.Focus()
				Case "Etrap"
					If Trim(Lbprog.Gcode(1)) <> "" Then Etrap.Text = Trim(Lbprog.Gcode(1))
					LoadTrap()
					EtrapYpo.Focus()
				Case "Eepid"
					If Trim(Lbprog.Gcode(1)) <> "" Then Eepid.Text = Trim(Lbprog.Gcode(1))
					LoadEpid()
					EepidAxia.Focus()
				Case "Eypo"
					' Gcode(5) holds a company code in characters 1-10 and the Eypo code in 11-14.
					' If the company part differs from Ccode, nothing is copied and focus stays.
					If Trim(Mid(Lbprog.Gcode(5), 1, 10)) <> Trim(Ccode.Text) Then Exit Sub
					If Trim(Lbprog.Gcode(5)) <> "" Then Eypo.Text = Trim(Mid(Lbprog.Gcode(5), 11, 4))
					LoadYpo(False, True)
					EcostCod(0).Focus()
				Case "Eorario"
					If Trim(Lbprog.Gcode(4)) <> "" Then Eorario.Text = Trim(Lbprog.Gcode(4))
					LoadOrario()
					Eeidik.Focus()
				Case "EtamCod"
					' The same element index selects the text box, the loader row and the next
					' field to focus.
					Index = EtamCod.GetIndex(Me.ActiveControl)
					If Trim(Lbprog.Gcode(9)) <> "" Then EtamCod(Index).Text = Trim(Lbprog.Gcode(9))
					LoadTameio(Index)
					EariMhtr(Index).Focus()
				Case "EepidCo"
					Index = EepidCod.GetIndex(Me.ActiveControl)
					If Trim(Lbprog.Gcode(3)) <> "" Then EepidCod(Index).Text = Trim(Lbprog.Gcode(3))
					LoadEpi(Index)
					EepidPoso(Index).Focus()
				Case "EcostCo"
					Index = EcostCod.GetIndex(Me.ActiveControl)
					If Trim(Lbprog.Gcode(1)) <> "" Then EcostCod(Index).Text = Trim(Lbprog.Gcode(1))
					LoadCost(Index)
					EcostPos(Index).Focus()
				Case "Ekad"
					' Only these four cases replace the F3 marker in KeyPr with 255; the others
					' leave it at F3.
					KeyPr = 255
					If Trim(Lbprog.Gcode(6)) <> "" Then Ekad.Text = Trim(Lbprog.Gcode(6))
					EkadEid0.Focus()
				Case "EkadEid"
					KeyPr = 255
					' The element comes from the name's last character, so EkadEid2 receives the
					' value.
					If Trim(Lbprog.Gcode(7)) <> "" Then EkadEid(CInt(Microsoft.VisualBasic.Right(Me.ActiveControl.Name, 1))).Text = Trim(Lbprog.Gcode(7))
					TeKad.Focus()
				Case "Escode"
					If Trim(Lbprog.Gcode(8)) <> "" Then
						' Gcode(8) is split: characters 1-4 go to Escode and 5-6 go to Espin.
						Escode.Text = Mid(Lbprog.Gcode(8), 1, 4)
						Espin.Text = Mid(Lbprog.Gcode(8), 5, 2)
					End If
					LoadSymb()
					' If neither EsEpid(1) nor EsumDays is enabled, focus stays on Escode.
					If EsEpid(1).Enabled Then
						EsEpid(1).Focus()
					Else
						If EsumDays.Enabled Then EsumDays.Focus()
					End If
				Case "EasfKla"
					If Lbprog.ScrSel <> 0 Then
						' Maps ScrSel to a class number; a ScrSel not listed leaves EasfKlash
						' unchanged. A ScrSel of 0 zeroes both fields.
						Select Case Lbprog.ScrSel
							Case 1, 2
								EasfKlash.Text = "14"
							Case 3, 4, 14, 15
								EasfKlash.Text = "12"
							Case 23, 29, 38
								EasfKlash.Text = "8"
							Case 22
								EasfKlash.Text = "9"
							Case 8, 9
								EasfKlash.Text = "15"
							Case 10, 11
								EasfKlash.Text = "13"
							Case 7, 12, 13, 16, 26
								EasfKlash.Text = "11"
							Case 5, 6, 19, 20, 21, 27
								EasfKlash.Text = "10"
							Case 17, 18
								EasfKlash.Text = "19"
							Case 24, 25, 28, 30, 31, 32, 33, 34, 35, 36, 37, 39, 40, 41, 42, 43, 44
								EasfKlash.Text = "7"
						End Select
						' Uses row 0 of Klash while the month of Sdate is before Klashmon, or
						' whenever Klashmon is 0, and row 1 otherwise. The column is the class
						' number, and the stored value is divided by 100: 1250 becomes "12.5"
						' before FixNumLbl formats it.
						If Month(Sdate) < Lbprog.GlParam.Klashmon Or Lbprog.GlParam.Klashmon = 0 Then
							Eklash.Text = CStr(Lbprog.GlParam.Klash(0, CInt(Val(EasfKlash.Text))) / 100)
						Else
							Eklash.Text = CStr(Lbprog.GlParam.Klash(1, CInt(Val(EasfKlash.Text))) / 100)
						End If
					Else
						EasfKlash.Text = "0"
						Eklash.Text = "0"
					End If
					FixNumLbl(Eklash, 2, 6, False)
					EeidAsf.Focus()
				Case "Eeidik"
					If Trim(Lbprog.Gcode(1)) <> "" Then Eeidik.Text = Trim(Lbprog.Gcode(1))
					LoadEidik()
					Ewarn.Focus()
				Case "EeidAsf"
					' Takes only the first two characters of ScrStr.
					EeidAsf.Text = Microsoft.VisualBasic.Left(Lbprog.ScrStr, 2)
					Eamk.Focus()
				Case "TeKad"
					KeyPr = 255
					If Trim(Lbprog.Gcode(6)) <> "" Then TeKad.Text = Trim(Lbprog.Gcode(6))
					TeKadEid.Focus()
				Case "TeKadEi"
					KeyPr = 255
					If Trim(Lbprog.Gcode(7)) <> "" Then TeKadEid.Text = Trim(Lbprog.Gcode(7))
					EypalOrom.Focus()
			End Select
		End If
		
		' On an activation that is not a return from F3 handling, the form goes back to the first
		' page. The handler is called directly because setting an index that is already 0 raises
		' no change event, and focus placement must still run.
		If KeyPr = 0 Then
			ErgTab.SelectedIndex = 0
			ErgTab_SelectedIndexChanged(ErgTab, New System.EventArgs())
		End If
	End Sub
#End Region 
End Class
