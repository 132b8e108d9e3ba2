' Event handlers for the record edit form, working on the in-memory record Kin. Most Leave and
' CheckStateChanged handlers compare a control with its field in Kin. When they differ, they copy
' the form into Kin with LoadFrmToKin, recalculate, copy back with LoadKinToFrm and call
' RecChanged(True). The code fields Ccode and Ecode move the AdoRslt recordset to a row and reload
' it with LoadData. DelBut removes the current record and its related rows through MisCon.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	
#Region "Windows Form Designer generated code "
	Public WithEvents IadEidSk As System.Windows.Forms.CheckBox
	Public WithEvents YpoEpil As System.Windows.Forms.Button
	Public WithEvents Lbl208 As System.Windows.Forms.Label
	Public WithEvents KposMon As System.Windows.Forms.TextBox
	Public WithEvents Lbl207 As System.Windows.Forms.Label
	Public WithEvents KposDec As System.Windows.Forms.TextBox
	Friend WithEvents Kcovid0 As System.Windows.Forms.ComboBox
	Friend WithEvents Kcovid2 As System.Windows.Forms.ComboBox
	Friend WithEvents Kcovid1 As System.Windows.Forms.ComboBox
	Public WithEvents Find13 As System.Windows.Forms.PictureBox
#End Region
	
	''' <summary>
	''' Apaket is a control array showing one page of entries, so the field compared is offset by
	''' KapdPage. For example, KapdPage 10 and Index 2 compare against Kin.Apaket(12). Any
	''' difference sets KlockApd to its second entry.
	''' </summary>
	Private Sub Apaket_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Apaket.Leave
		
		Dim Index As Short = Apaket.GetIndex(eventSender)
		If Apaket(Index).Text <> Kin.Apaket(KapdPage + Index) Then KlockApd.SelectedIndex = 1
		
	End Sub
	
	Private Sub CalcYper_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CalcYper.Click
		
		YperFrm.ShowDialog()
		
	End Sub
	
	Private Sub Ccode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ccode.Leave
		
		If Ccode.Text <> Kin.Ccode Then
			LoadFrmComp(Me, Ccode.Text, Cepon.Text)
			' Shows message 86 when the record's year and month fall on or before either the
			' global lock (GlParam) or the company lock (GlComp). For example, a lock at month 6
			' of the record's year flags months 1 to 6 of that year and every earlier year.
			If Kin.Ketos < GlParam.LockEtos Or (Kin.Ketos = GlParam.LockEtos And Kin.Kmonth <= GlParam.LockMon) Or (Kin.Ketos < GlComp.ClockEtos Or (Kin.Ketos = GlComp.ClockEtos And Kin.Kmonth <= GlComp.ClockMon)) Then
				ErrMess(86, "", "", 0)
			End If
			' Scans from the first row for the first row whose trimmed code is at or above the
			' typed code. If the scan runs off the end, or the text is empty, the first row is
			' used. The text boxes then take that row's codes, so a partial code lands on a real
			' row.
			If Ccode.Text <> "" Then
				AdoRslt.MoveFirst()
				Do
					If Trim(AdoRslt.Fields(0).Value) >= Trim(Ccode.Text) Then Exit Do
					AdoRslt.MoveNext()
				Loop Until AdoRslt.EOF
				If AdoRslt.EOF Then AdoRslt.MoveFirst()
			Else 
				AdoRslt.MoveFirst()
			End If 
			Ccode.Text = AdoRslt.Fields(0).Value
			Ecode.Text = AdoRslt.Fields(1).Value
			LoadData(True, True)
		End If
		
	End Sub
	
	Private Sub CloseBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CloseBut.Click
		
		CloseDieyth()
		
	End Sub
	
	Private Sub DelBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles DelBut.Click
		
		' Returns at once when the button is disabled, so a call from any other path does nothing.
		If Not DelBut.Enabled Then Exit Sub
		Dim KinDeleted As Boolean = False
		On Error GoTo ErrHand
		' Reset so that only the conditions further down choose which KinsAna type to delete.
		AnaType = 0
		If MsgBox("ΠΡΟΣΟΧΗ !!!" & vbCrLf & vbCr & "Να διαγραφή η εγγραφή." _
			, MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2, "Διαγραφή Μισθοδοσίας") = MsgBoxResult.Yes Then
			' Single quotes in the codes are doubled for the SQL literals, while the numeric keys
			' are concatenated directly. Each delete is scoped to company, employee, year and
			' month.
			Dim strSql As String = "Delete From Kins Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
			& Replace(Kin.Ecode, "'", "''") & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth _
			& " And Kapod=" & Kin.Kapod
			MisCon.Execute(strSql)
			KinDeleted = True
			' The KinsYper and KinsHmer deletes have no Kapod column in their filter, so they run
			' only for Kapod 0.
			If Kin.Kapod = 0 Then
				strSql = "Delete From KinsYper Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
				& Replace(Kin.Ecode, "'", "''") & "' And Yetos=" & Kin.Ketos & " And Ymonth=" & Kin.Kmonth
				MisCon.Execute(strSql)
				strSql = "Delete From KinsHmer Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
				& Replace(Kin.Ecode, "'", "''") & "' And Xetos=" & Kin.Ketos & " And Xmonth=" & Kin.Kmonth
				MisCon.Execute(strSql)
			End If 
			strSql = "Delete From KinsIst Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
			& Replace(Kin.Ecode, "'", "''") & "' And Ietos=" & Kin.Ketos & " And Imonth=" & Kin.Kmonth _
			& " And Iapod=" & Kin.Kapod
			MisCon.Execute(strSql)

            strSql = "Delete From KinsApd Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
            & Replace(Kin.Ecode, "'", "''") & "' And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth _
            & " And AapodType=" & Kin.Kapod
            MisCon.Execute(strSql)

            ' Later tests override earlier ones: Kisol wins over Kprim, and Kprim wins over Kapod
            ' 8. For example, Kapod 8, Kprim 1, Kisol 0 gives 2. These are the same conditions
            ' that make Khmerol_CheckStateChanged use CalcAPI.
            If Kin.Kapod = 8 Then AnaType = 1
            If Kin.Kprim <> 0 Then AnaType = 2
            If Kin.Kisol <> 0 Then AnaType = 3
            If AnaType <> 0 Then
				strSql = "Delete From KinsAna Where Ccode='" & Replace(Kin.Ccode, "'", "''") & "' And Ecode='" _
				& Replace(Kin.Ecode, "'", "''") & "'And Aetos=" & Kin.Ketos & " And Amonth=" & Kin.Kmonth _
				& " And Atype=" & AnaType
				MisCon.Execute(strSql)
			End If 
			' After the deletes, the changed flag is cleared, the recordset is repositioned and
			' the form moves on through the NextKin handler.
			RecChanged(False)
			Reposition()
			NextKin_Click(NextKin, New System.EventArgs())
			Exit Sub
		End If 
		Exit Sub
ErrHand: 
		' This specific error code gets message 7. Any other error shows its number and
		' description.
		If Err.Number = -2147217900 Then
			ErrMess(7, "")
		Else 
			MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
		End If 
		' If the main record was not deleted, nothing else is removed. Otherwise Resume Next
		' continues with the statement after the failing one, so one failed delete shows its
		' message and the remaining deletes still run.
		If Not KinDeleted Then Exit Sub
		Resume Next
		
		
	End Sub
	
	Private Sub Ecode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ecode.Leave
		
		' Also runs when only the company code differs. It looks for an exact trimmed match of
		' both codes and falls back to the first row when none exists.
		If Ecode.Text <> Kin.Ecode Or Ccode.Text <> Kin.Ccode Then
			AdoRslt.MoveFirst()
			Do
				If Trim(AdoRslt.Fields(0).Value) = Trim(Ccode.Text) And Trim(AdoRslt.Fields(1).Value) = Trim(Ecode.Text) Then Exit Do
				AdoRslt.MoveNext()
			Loop Until AdoRslt.EOF
			If AdoRslt.EOF Then AdoRslt.MoveFirst()
			Ccode.Text = AdoRslt.Fields(0).Value
			Ecode.Text = AdoRslt.Fields(1).Value
			LoadData(True, True)
		End If
		
	End Sub
	
	Private Sub ErgBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ErgBut.Click
		
		ErgView = True
		Ergasia(11) = 2
		' Each code is padded with spaces to 10 characters. For example, "12" becomes "12" plus 8
		' spaces. This assumes codes are no longer than 10 characters. ErgDt opens only when the
		' employee code is not blank.
		Gcode(11) = Kin.Ccode & New String(" "c, 10 - Len(Kin.Ccode)) & Kin.Ecode & New String(" "c, 10 - Len(Kin.Ecode))
		If Trim(Kin.Ecode) <> "" Then ErgDt.MdiParent = Main : ErgDt.Show()
		
	End Sub
	
	Private Sub KinDt_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Only Latin letters, digits and characters in the Greek capital and small ranges mark the
		' data as changed. Other keys pass through unmarked.
		If (Chr(KeyAscii) >= "A" And Chr(KeyAscii) <= "Z") Or (Chr(KeyAscii) >= "a" And Chr(KeyAscii) <= "z") Or (Chr(KeyAscii) >= "Α" And Chr(KeyAscii) <= "Ω") Or (Chr(KeyAscii) >= "α" And Chr(KeyAscii) <= "ω") Or (Chr(KeyAscii) >= "0" And Chr(KeyAscii) <= "9") Then DatChng = True
		eventArgs.KeyChar = Chr(KeyAscii)
		' A key code of 0 is marked handled so it is not processed further.
		If KeyAscii = 0 Then eventArgs.Handled = True
		
	End Sub
	
	Private Sub HlpImg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HlpImg.Click
		
		' Created before the menu choice is known, so each call makes a new form even when it ends
		' up unused.
		Dim InterLinkForm As New InterLinks
		
		' The menu items are pipe-separated. PopSelected is the 1-based position of the chosen
		' item, and 0 means nothing was chosen.
		PopStr = "OnLine Βοήθεια|Εργατικά (Internet)|Ασφαλιστικά (Internet)|Συχνές Ερωτήσεις (Internet)|Εκπαιδευτικά Βίντεο (Internet)|Εξοδος|"
		LbPopUp.ShowDialog()
		If PopSelected = 6 Or PopSelected = 0 Then Exit Sub
		Select Case PopSelected
			Case 1
				LoadHelp()
			Case 2
				InterLink = 6
				InterLinkForm.MdiParent = Main
				InterLinkForm.Show()
			Case 3
				InterLink = 7
				InterLinkForm.MdiParent = Main
				InterLinkForm.Show()
			Case 4
				InterLink = 8
				InterLinkForm.MdiParent = Main
				InterLinkForm.Show()
			Case 5
				InterLink = 9
				InterVideo = True
				LoadHelp()
		End Select
		' Runs for every choice from 2 to 5, in addition to the branch above.
		If PopSelected > 1 Then InterReport()
		
	End Sub
	
	Private Sub HmYper_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles HmYper.Click
		
		Dim j As Byte
		
		WopenWin = False
		' Copies all 60 day entries into the W arrays that KinsYper edits, then copies them back
		' after the dialog closes. The copy-back happens however the dialog was closed.
		For j = 0 To 59
			Wday(j) = Kin.Yday(j)
			Wtypes(j) = Kin.Ytypes(j)
			Wyapo(j) = Kin.Yapo(j)
			Wyeos(j) = Kin.Yeos(j)
			Woapo(j) = Kin.Oapo(j)
			Woeos(j) = Kin.Oeos(j)
			Wrepo(j) = Kin.Repo(j)
		Next j
		KinsYper.ShowDialog()
		For j = 0 To 59
			Kin.Yday(j) = Wday(j)
			Kin.Ytypes(j) = Wtypes(j)
			Kin.Yapo(j) = Wyapo(j)
			Kin.Yeos(j) = Wyeos(j)
			Kin.Oapo(j) = Woapo(j)
			Kin.Oeos(j) = Woeos(j)
			Kin.Repo(j) = Wrepo(j)
		Next j
		
	End Sub
	
	Private Sub IapolTyp_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IapolTyp.Leave
		
		Dim Nxapomen As Integer
		Dim Nxmena As Integer
		
		' A change of this selection recalculates days with CalcDays and then pay with CalcMis
		' before the form is refreshed.
		If IapolTyp.SelectedIndex <> Kin.IapolTyp Then
			LoadFrmToKin()
			CalcDays(Kin, Nxmena, Nxapomen, False, False, False, False, False, True, True, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub IeidAsf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IeidAsf.Leave
		
		If IeidAsf.Text <> Kin.IeidAsf Then
			LoadFrmToKin()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub Ikad_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ikad.Leave
		
		If Ikad.Text <> Kin.Ikad Then
			LoadFrmToKin()
			' Reloads Kin with LoadKinKadEid, the same reload used when IkadEid changes.
			LoadKinKadEid(Kin)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub IkadEid_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IkadEid.Leave
		
		If IkadEid.Text <> Kin.IkadEid Then
			LoadFrmToKin()
			LoadKinKadEid(Kin)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub Iorario_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Iorario.Leave
		
		Dim j As Byte
		
		If Iorario.Text <> Kin.Iorario Then
			LoadFrmToKin()
			' Clears all 31 Khmerol entries before LoadKinOrario, so the new schedule starts from
			' an empty day grid. InitMisth then runs before CalcMis.
			For j = 0 To 30
				Kin.Khmerol(j) = 0
			Next j
			LoadKinOrario(Kin, True)
			InitMisth(Kin, RstRslt, True, True, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub IwrkArg_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles IwrkArg.CheckStateChanged
		
		' The caption follows the check state on every change, even when Kin already matches.
		If IwrkArg.CheckState = System.Windows.Forms.CheckState.Checked Then
			IwrkArg.Text = "Eργάζεται αργίες"
		Else 
			IwrkArg.Text = "Δεν εργάζεται αργίες"
		End If 
		If IwrkArg.CheckState <> Kin.IwrkArg Then
			LoadFrmToKin()
			' When Kapod is 6, CalcHmAdeias runs before CalcHmErg.
			If Kin.Kapod = 6 Then CalcHmAdeias(Kin, False, True, Hmeres)
			CalcHmErg(Kin)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub KepidCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KepidCod.Leave
		
		Dim Index As Short = KepidCod.GetIndex(eventSender)
		
		If KepidCod(Index).Text <> Kin.KepidCod(Index) Then
			LoadFrmToKin()
			LoadKinEpi(Kin, Index, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub KflAsth_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KflAsth.CheckStateChanged
		
		Dim Index As Short = KflAsth.GetIndex(eventSender)
		
		' For the first three entries, a nonzero selection in the matching Kcovid box forces the
		' box unchecked. When the box was checked, this assignment raises this handler again.
		If Index <= 2 Then
			If Kcovid(Index).SelectedIndex <> 0 Then KflAsth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
		End If 
		If KflAsth(Index).CheckState <> Kin.KflAsth(Index) Then
			LoadFrmToKin()
			CalcHmAsf(Kin)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub Khmerol_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Khmerol.CheckStateChanged
		
		Dim Index As Short = Khmerol.GetIndex(eventSender)
		
		If Khmerol(Index).CheckState <> Kin.Khmerol(Index) Then
			LoadFrmToKin()
			If Kin.Kapod = 6 Then CalcHmAdeias(Kin, True, False, Hmeres)
			CalcHmErg(Kin)
			' Kapod 8 or a nonzero Kprim or Kisol recalculates through CalcAPI instead of CalcMis.
			If Kin.Kapod = 8 Or Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then
				CalcAPI(Kin, True, ErgKlash, AnadrXeir)
			Else 
				CalcMis(Kin, 1, False, True, False)
			End If 
			LoadKinToFrm()
			RecChanged(True)
		End If
		
	End Sub
	
	Private Sub KinTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles KinTab.SelectedIndexChanged
		
		' Each tab page owns a block of TabIndex values. Focus moves to that page's first usable
		' control only when the active control lies outside the block, so a control already
		' focused on the page keeps focus.
		Select Case KinTab.SelectedIndex
			Case 0
				If Not(Me.ActiveControl.TabIndex >= 0 And Me.ActiveControl.TabIndex <= 84) Then
					' On the first page, Kapod entry 8 prefers Kanadrom and falls back to Ecode
					' when Kanadrom is disabled.
					If Kapod.SelectedIndex = 8 Then
						If Kanadrom.Enabled Then
							Kanadrom.Focus()
						Else 
							Ecode.Focus()
						End If 
					Else 
						If Ecode.Enabled Then Ecode.Focus()
					End If 
				End If 
			Case 1
				If Not(Me.ActiveControl.TabIndex >= 85 And Me.ActiveControl.TabIndex <= 156) Then
					If Khmerol(0).Enabled Then
						Khmerol(0).Focus()
					Else 
						If KdtAsth(0).Enabled Then KdtAsth(0).Focus()
					End If 
				End If 
			Case 2
				If Not(Me.ActiveControl.TabIndex >= 157 And Me.ActiveControl.TabIndex <= 232) Then
					If Kmisthos.Enabled Then Kmisthos.Focus()
				End If 
			Case 3
				If Not(Me.ActiveControl.TabIndex >= 233 And Me.ActiveControl.TabIndex <= 271) Then
					If Kscode.Enabled Then Kscode.Focus()
				End If 
			Case 4
				If Not(Me.ActiveControl.TabIndex >= 272 And Me.ActiveControl.TabIndex <= 315) Then
					If ApdType(0).Enabled Then ApdType(0).Focus()
				End If 
			Case 5
				If Not(Me.ActiveControl.TabIndex >= 316 And Me.ActiveControl.TabIndex <= 381) Then
					' This page runs the NextAna handler instead of setting focus directly.
					If Ysapod(0).Enabled Then NextAna_Click(NextAna, New System.EventArgs())
				End If 
			Case 6
				If Not(Me.ActiveControl.TabIndex >= 382 And Me.ActiveControl.TabIndex <= 423) Then
					If Kypo.Enabled Then Kypo.Focus()
				End If 
			Case 7
				If Not(Me.ActiveControl.TabIndex >= 424 And Me.ActiveControl.TabIndex <= 447) Then
					If KposAxia1(0).Enabled Then KposAxia1(0).Focus()
				End If 
		End Select
		
	End Sub
End Class
