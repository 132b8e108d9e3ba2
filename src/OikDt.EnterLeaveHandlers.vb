' Handles focus and change events for the form's input controls, keeping the edited fields in step
' with the values held in Kin. Entering a text box selects all of its text. Leaving one runs
' FixNumTxt on it, then compares the result with the matching Kin member, either as a plain number
' or scaled by 100 or 10 and passed through RoundNum. Only when the two differ does the handler
' copy the form into Kin with LoadFrmToKin, run a calculation chosen per field (CalcMis,
' CalcKinSums, CalcHmAsf or LoadKinEpi), and write Kin back with LoadKinToFrm, so leaving an
' unchanged field triggers no recalculation. Some field groups also set Olockrec or OlockApd to
' index 1 before copying, and changing tabs moves focus onto the new page when the active control
' lies outside that page's tab-order range.
Partial Public Class OikDt
	Inherits System.Windows.Forms.Form
	
	Private Sub Oanadrom_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oanadrom.Leave
		
		' FixNumTxt runs first, with 2 and True, so the CDbl below reads the text it leaves
		' behind.
		FixNumTxt(Oanadrom, 2, True)
		' The text is scaled to hundredths and made whole by RoundNum with 0 before it is
		' compared: "12.5" gives 1250. The rounding also absorbs binary error, since 0.29 * 100
		' evaluates to 28.999999999999996 rather than 29.
		If Not (RoundNum(CDbl(Oanadrom.Text) * 100, 0) = Kin.Kanadrom) Then
			' LoadFrmToKin comes first so that CalcMis works on the edited value, and LoadKinToFrm
			' comes last so that the recalculated values replace what is on screen. Most handlers
			' below repeat this three-step order.
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	
	''' <summary>
	''' Setting the selection from 0 for MaxLength characters highlights the whole text, so typing
	''' replaces the old value. Every Enter handler in this class does the same.
	''' </summary>
	Private Sub OanStEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanStEt.Enter
		
		OanStEt.SelectionStart = 0
		OanStEt.SelectionLength = OanStEt.MaxLength
		
	End Sub
	
	Private Sub OanStEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanStEt.Leave
		
		FixNumTxt(OanStEt, 0, False)
		' This is a whole-number field, so Val is compared directly with no scaling; Val of empty
		' text is 0. KanEt(0) pairs with OanStEt and KanEt(1) with OanEndEt.
		If Not (Val(OanStEt.Text) = Kin.KanEt(0)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OanEndEt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanEndEt.Enter
		
		OanEndEt.SelectionStart = 0
		OanEndEt.SelectionLength = OanEndEt.MaxLength
		
	End Sub
	
	Private Sub OanEndEt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanEndEt.Leave
		
		FixNumTxt(OanEndEt, 0, False)
		If Not (Val(OanEndEt.Text) = Kin.KanEt(1)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	
	Private Sub OanStMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanStMon.Enter
		
		OanStMon.SelectionStart = 0
		OanStMon.SelectionLength = OanStMon.MaxLength
		
	End Sub
	
	Private Sub OanStMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanStMon.Leave
		
		FixNumTxt(OanStMon, 0, False)
		' KanMon follows the same pattern, with slot 0 for OanStMon and slot 1 for OanEndMon.
		If Not (Val(OanStMon.Text) = Kin.KanMon(0)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OanEndMon_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanEndMon.Enter
		
		OanEndMon.SelectionStart = 0
		OanEndMon.SelectionLength = OanEndMon.MaxLength
		
	End Sub
	
	Private Sub OanEndMon_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OanEndMon.Leave
		
		FixNumTxt(OanEndMon, 0, False)
		If Not (Val(OanEndMon.Text) = Kin.KanMon(1)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	Private Sub Oepidoma_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oepidoma.Enter
		
		Oepidoma.SelectionStart = 0
		Oepidoma.SelectionLength = Oepidoma.MaxLength
		
	End Sub
	
	Private Sub Oepidoma_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oepidoma.Leave
		
		FixNumTxt(Oepidoma, 2, True)
		' This uses the same two-decimal, times-100 comparison as Oanadrom_Leave, here against
		' Kin.Kepidoma.
		If Not (RoundNum(CDbl(Oepidoma.Text) * 100, 0) = Kin.Kepidoma) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OflAsth_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OflAsth.CheckStateChanged
		
		' The two checkboxes share this handler, and GetIndex tells them apart.
		Dim Index As Short = OflAsth.GetIndex(eventSender)
		' Item 0 is compared with KflAsth(0) and item 1 with KflAsth(3), the same stride of 3 per
		' item that OdtAsth and OprAsth use through Index * 3. VB's And is not short-circuiting,
		' so both CheckState reads happen on every call, and the Index test picks which comparison
		' counts.
		If ((OflAsth.Item(0).CheckState <> Kin.KflAsth(0)) And (Index = 0)) Or ((OflAsth.Item(1).CheckState <> Kin.KflAsth(3)) And (Index = 1)) Then
			LoadFrmToKin()
			' CalcHmAsf runs before CalcMis here, and in the same order in OdtAsth_Leave.
			CalcHmAsf(Kin)
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	
	Private Sub Ohours_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ohours.Enter
        ' GetIndex maps the sender to its position in the Ohours control array, so one handler
        ' serves every item.
        Dim Index As Short = Ohours.GetIndex(eventSender)
		Ohours.Item(Index).SelectionStart = 0
		Ohours.Item(Index).SelectionLength = Ohours.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Ohours_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ohours.Leave
        Dim Index As Short = Ohours.GetIndex(eventSender)
		' FixNumTxt is called with one decimal, yet the value is scaled by 100 against
		' Kin.Khours(Index): "7.5" gives 750.
		FixNumTxt(Ohours.Item(Index), 1, False)
		If Not (RoundNum(CDbl(Ohours.Item(Index).Text) * 100, 0) = Kin.Khours(Index)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	
	Private Sub Okyriak_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Okyriak.Enter
        Dim Index As Short = Okyriak.GetIndex(eventSender)
		Okyriak.Item(Index).SelectionStart = 0
		Okyriak.Item(Index).SelectionLength = Okyriak.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Okyriak_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Okyriak.Leave
        Dim Index As Short = Okyriak.GetIndex(eventSender)
		' This only runs FixNumTxt. There is no comparison with Kin and no LoadFrmToKin call in
		' this handler, and Oapol_Leave behaves the same way.
		FixNumTxt(Okyriak.Item(Index), 0, False)
		
	End Sub
	
	Private Sub Oapol_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapol.Enter
        Dim Index As Short = Oapol.GetIndex(eventSender)
		Oapol.Item(Index).SelectionStart = 0
		Oapol.Item(Index).SelectionLength = Oapol.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Oapol_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oapol.Leave
        Dim Index As Short = Oapol.GetIndex(eventSender)
		FixNumTxt(Oapol.Item(Index), 0, False)
		
	End Sub
	
	Private Sub Oetos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oetos.Enter
		
		Oetos.SelectionStart = 0
		Oetos.SelectionLength = Oetos.MaxLength
		
	End Sub
	
	Private Sub Oetos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oetos.Leave
		
		FixNumTxt(Oetos, 0, False)
		' A changed value is copied into Kin and then handed to Lbprog.LoadParam, with no CalcMis
		' or LoadKinToFrm afterwards.
		If Not (Val(Oetos.Text) = Kin.Ketos) Then
			LoadFrmToKin()
			' The extra parentheses make VB pass a copy of Kin.Ketos, so even a ByRef parameter in
			' LoadParam cannot change the stored field.
			Lbprog.LoadParam((Kin.Ketos))
		End If
		
	End Sub
	
	Private Sub Omonth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Omonth.Enter
		
		Omonth.SelectionStart = 0
		Omonth.SelectionLength = Omonth.MaxLength
		
	End Sub
	
	Private Sub Omonth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Omonth.Leave
		
		' Val returns 0 for empty or non-numeric text, so "", "abc" and "13" are all replaced by
		' the month of Sdate before the text goes through FixNumTxt.
		If (Val(Omonth.Text) = 0) Or (Val(Omonth.Text) > 12) Then
			Omonth.Text = CStr(Month(Sdate))
		End If
		FixNumTxt(Omonth, 0, False)
		' A change only copies the form into Kin; this handler does no calculation or reload.
		If Not (Val(Omonth.Text) = Kin.Kmonth) Then
			LoadFrmToKin()
		End If
		' FixYperLbls is called on every leave, whether or not Kin changed.
		FixYperLbls()
		
	End Sub
	
	Private Sub Oprokat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oprokat.Enter
        Dim Index As Short = Oprokat.GetIndex(eventSender)
		Oprokat.Item(Index).SelectionStart = 0
		Oprokat.Item(Index).SelectionLength = Oprokat.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Oprokat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oprokat.Leave
        Dim Index As Short = Oprokat.GetIndex(eventSender)
		FixNumTxt(Oprokat.Item(Index), 2, True)
		' Each item of the Oprokat array is compared in hundredths with its own slot,
		' Kin.Kprokat(Index).
		If Not (RoundNum(CDbl(Oprokat.Item(Index).Text) * 100, 0) = Kin.Kprokat(Index)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	Private Sub OepidCod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OepidCod.Leave
        Dim Index As Short = OepidCod.GetIndex(eventSender)
		
		' The code is compared as raw text with no FixNumTxt, so any difference in characters
		' counts as a change.
		If Not (OepidCod.Item(Index).Text = Kin.KepidCod(Index)) Then
			LoadFrmToKin()
			' LoadKinEpi runs after LoadFrmToKin, so the new code is already in
			' Kin.KepidCod(Index), and before CalcMis.
			LoadKinEpi(Kin, Index, False)
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OepidAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OepidAxia.Enter
        Dim Index As Short = OepidAxia.GetIndex(eventSender)
		OepidAxia.Item(Index).SelectionStart = 0
		OepidAxia.Item(Index).SelectionLength = OepidAxia.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OepidAxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OepidAxia.Leave
        Dim Index As Short = OepidAxia.GetIndex(eventSender)
		
		FixNumTxt(OepidAxia.Item(Index), 2, True)
		If Not (RoundNum(CDbl(OepidAxia.Item(Index).Text) * 100, 0) = Kin.KepidAxia(Index)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	
	Private Sub Otakt_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Otakt.CheckStateChanged
        Dim Index As Short = Otakt.GetIndex(eventSender)
		' CheckState is compared numerically with Kin.Ktakt(Index), using the enum values
		' Unchecked 0, Checked 1 and Indeterminate 2.
		If Not (Otakt.Item(Index).CheckState = Kin.Ktakt(Index)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OdtAsth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdtAsth.Enter
        Dim Index As Short = OdtAsth.GetIndex(eventSender)
		OdtAsth.Item(Index).SelectionStart = 0
		OdtAsth.Item(Index).SelectionLength = OdtAsth.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OdtAsth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OdtAsth.Leave
        Dim Index As Short = OdtAsth.GetIndex(eventSender)
		FixNumTxt(OdtAsth.Item(Index), 1, False)
		' This one-decimal field is scaled by 10 rather than 100: "2.5" gives 25. It is compared
		' with Kin.KdtAsth(Index * 3), so item 1 maps to slot 3.
		If Not (RoundNum(CDbl(OdtAsth.Item(Index).Text) * 10, 0) = Kin.KdtAsth(Index * 3)) Then
			' A zero value clears the OasthDt pair Index*2 and Index*2+1 (items 2 and 3 when Index
			' is 1), unchecks OflAsth(Index) and sets OprAsth(Index) to "0", all before
			' LoadFrmToKin so that these cleared values are what gets copied. Unchecking a checked
			' box raises OflAsth_CheckStateChanged, which can run its own recalculation before
			' this handler continues.
			If CDbl(OdtAsth.Item(Index).Text) = 0 Then
				OasthDt.Item(Index * 2).Text = ""
				OasthDt.Item((Index * 2) + 1).Text = ""
				OflAsth.Item(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
				OprAsth.Item(Index).Text = "0"
			End If
			LoadFrmToKin()
			' CheckAsth receives the second index of the OasthDt pair and runs after LoadFrmToKin.
			' CalcHmAsf then runs before CalcMis, as in OflAsth_CheckStateChanged.
			CheckAsth((Index * 2) + 1)
            CalcHmAsf(Kin)
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OprAsth_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OprAsth.Enter
        Dim Index As Short = OprAsth.GetIndex(eventSender)
		OprAsth.Item(Index).SelectionStart = 0
		OprAsth.Item(Index).SelectionLength = OprAsth.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OprAsth_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OprAsth.Leave
        Dim Index As Short = OprAsth.GetIndex(eventSender)
		' The field is forced to 0 whenever Kin.KdtAsth(Index * 3) is zero, before it is normalized
		' and compared.
		If Kin.KdtAsth(Index * 3) = 0 Then
			OprAsth.Item(Index).Text = "0"
		End If
		FixNumTxt(OprAsth.Item(Index), 1, False)
		' This is compared in tenths with KprAsth(Index * 3), the same slot pattern as OdtAsth.
		' Because of the forcing above, the field compares as 0 whenever the matching KdtAsth slot
		' is zero.
		If Not (RoundNum(CDbl(OprAsth.Item(Index).Text) * 10, 0) = Kin.KprAsth(Index * 3)) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Omisthos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Omisthos.Enter
		
		Omisthos.SelectionStart = 0
		Omisthos.SelectionLength = Omisthos.MaxLength
		
	End Sub
	
	Private Sub Omisthos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Omisthos.Leave
		
		FixNumTxt(Omisthos, 2, True)
		' A change here sets Olockrec to index 1 and calls CalcMis with 0 instead of the 1 used by
		' the first-page fields. Oaxia_Leave and Oaxia3_Leave follow the same path.
		If Not (RoundNum(CDbl(Omisthos.Text) * 100, 0) = Kin.Kmisthos) Then
			' Olockrec is set before LoadFrmToKin, so the new selection is already on the form
			' when its values are loaded into Kin.
			Olockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Oaxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oaxia.Enter
        Dim Index As Short = Oaxia.GetIndex(eventSender)
		Oaxia.Item(Index).SelectionStart = 0
		Oaxia.Item(Index).SelectionLength = Oaxia.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Oaxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oaxia.Leave
        Dim Index As Short = Oaxia.GetIndex(eventSender)
		FixNumTxt(Oaxia.Item(Index), 2, True)
		' Each Oaxia item compares with its own Kin.Kaxia(Index) slot.
		If Not (RoundNum(CDbl(Oaxia.Item(Index).Text) * 100, 0) = Kin.Kaxia(Index)) Then
			Olockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Oaxia3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oaxia3.Enter
		
		Oaxia3.SelectionStart = 0
		Oaxia3.SelectionLength = Oaxia3.MaxLength
		
	End Sub
	
	Private Sub Oaxia3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Oaxia3.Leave
		
		FixNumTxt(Oaxia3, 2, True)
		If Not (RoundNum(CDbl(Oaxia3.Text) * 100, 0) = Kin.Kaxia3) Then
			Olockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergazAx1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazAx1.Enter
        Dim Index As Short = OergazAx1.GetIndex(eventSender)
		OergazAx1.Item(Index).SelectionStart = 0
		OergazAx1.Item(Index).SelectionLength = OergazAx1.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OergazAx1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazAx1.Leave
        Dim Index As Short = OergazAx1.GetIndex(eventSender)
		' These four Ax handlers pass False to FixNumTxt and 2 to CalcMis, unlike the fields
		' above.
		FixNumTxt(OergazAx1.Item(Index), 2, False)
		' KergazAx is two-dimensional: the first index is the array item and the second is 0 for
		' OergazAx1 and 1 for OergazAx2. KergodAx is split the same way between OergodAx1 and
		' OergodAx2.
		If Not (RoundNum(CDbl(OergazAx1.Item(Index).Text) * 100, 0) = Kin.KergazAx(Index, 0)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            CalcMis(Kin, 2, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergazAx2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazAx2.Enter
        Dim Index As Short = OergazAx2.GetIndex(eventSender)
		OergazAx2.Item(Index).SelectionStart = 0
		OergazAx2.Item(Index).SelectionLength = OergazAx2.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OergazAx2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazAx2.Leave
        Dim Index As Short = OergazAx2.GetIndex(eventSender)
		FixNumTxt(OergazAx2.Item(Index), 2, False)
		If Not (RoundNum(CDbl(OergazAx2.Item(Index).Text) * 100, 0) = Kin.KergazAx(Index, 1)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            CalcMis(Kin, 2, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergodAx1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodAx1.Enter
        Dim Index As Short = OergodAx1.GetIndex(eventSender)
		OergodAx1.Item(Index).SelectionStart = 0
		OergodAx1.Item(Index).SelectionLength = OergodAx1.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OergodAx1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodAx1.Leave
        Dim Index As Short = OergodAx1.GetIndex(eventSender)
		FixNumTxt(OergodAx1.Item(Index), 2, False)
		If Not (RoundNum(CDbl(OergodAx1.Item(Index).Text) * 100, 0) = Kin.KergodAx(Index, 0)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            CalcMis(Kin, 2, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergodAx2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodAx2.Enter
        Dim Index As Short = OergodAx2.GetIndex(eventSender)
		OergodAx2.Item(Index).SelectionStart = 0
		OergodAx2.Item(Index).SelectionLength = OergodAx2.Item(Index).MaxLength
		
	End Sub
	
	Private Sub OergodAx2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodAx2.Leave
        Dim Index As Short = OergodAx2.GetIndex(eventSender)
		FixNumTxt(OergodAx2.Item(Index), 2, False)
		If Not (RoundNum(CDbl(OergodAx2.Item(Index).Text) * 100, 0) = Kin.KergodAx(Index, 1)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            CalcMis(Kin, 2, False, True, True)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergazXart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazXart.Enter
		
		OergazXart.SelectionStart = 0
		OergazXart.SelectionLength = OergazXart.MaxLength
		
	End Sub
	
	Private Sub OergazXart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazXart.Leave
		
		FixNumTxt(OergazXart, 2, True)
		' For this field, and for OergazOga, Ofmy and OeisfAll, CalcKinSums takes the place of
		' CalcMis between the two loads.
		If Not (RoundNum(CDbl(OergazXart.Text) * 100, 0) = Kin.KergazXart) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
			CalcKinSums(Kin)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergodXart_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodXart.Enter
		
		OergodXart.SelectionStart = 0
		OergodXart.SelectionLength = OergodXart.MaxLength
		
	End Sub
	
	Private Sub OergodXart_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodXart.Leave
		
		FixNumTxt(OergodXart, 2, True)
        If Not (RoundNum(CDbl(OergodXart.Text) * 100, 0) = Kin.KergodXart) Then
            'Only xartoxrona
            Olockrec.SelectedIndex = 1
            ' No calculation runs between LoadFrmToKin and LoadKinToFrm here; OergodOga_Leave does
            ' the same.
            LoadFrmToKin()
            LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergazOga_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazOga.Enter
		
		OergazOga.SelectionStart = 0
		OergazOga.SelectionLength = OergazOga.MaxLength
		
	End Sub
	
	Private Sub OergazOga_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergazOga.Leave
		
		FixNumTxt(OergazOga, 2, True)
		If Not (RoundNum(CDbl(OergazOga.Text) * 100, 0) = Kin.KergazOga) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
			CalcKinSums(Kin)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OergodOga_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodOga.Enter
		
		OergodOga.SelectionStart = 0
		OergodOga.SelectionLength = OergodOga.MaxLength
		
	End Sub
	
	Private Sub OergodOga_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OergodOga.Leave
		
		FixNumTxt(OergodOga, 2, True)
        If Not (RoundNum(CDbl(OergodOga.Text) * 100, 0) = Kin.KergodOga) Then
            'Only ogkos
            Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Ofmy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ofmy.Enter
        Dim Index As Short = Ofmy.GetIndex(eventSender)
		Ofmy.Item(Index).SelectionStart = 0
		Ofmy.Item(Index).SelectionLength = Ofmy.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Ofmy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ofmy.Leave
        Dim Index As Short = Ofmy.GetIndex(eventSender)
		FixNumTxt(Ofmy.Item(Index), 2, True)
		' Each Ofmy item compares with Kin.Kfmy(Index) and triggers CalcKinSums when changed.
		If Not (RoundNum(CDbl(Ofmy.Item(Index).Text) * 100, 0) = Kin.Kfmy(Index)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
			CalcKinSums(Kin)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub OeisfAll_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OeisfAll.Enter
		
		OeisfAll.SelectionStart = 0
		OeisfAll.SelectionLength = OeisfAll.MaxLength
		
	End Sub
	
	Private Sub OeisfAll_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OeisfAll.Leave
		
		FixNumTxt(OeisfAll, 2, True)
		If Not (RoundNum(CDbl(OeisfAll.Text) * 100, 0) = Kin.KeisfAll) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
			CalcKinSums(Kin)
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Osposo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Osposo.Enter
        Dim Index As Short = Osposo.GetIndex(eventSender)
		Osposo.Item(Index).SelectionStart = 0
		Osposo.Item(Index).SelectionLength = Osposo.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Osposo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Osposo.Leave
        Dim Index As Short = Osposo.GetIndex(eventSender)
		FixNumTxt(Osposo.Item(Index), 2, True)
		' Ksposo has a second dimension selected by Ksymbpage, so the field is compared with the
		' member for the page that is current.
		If Not (RoundNum(CDbl(Osposo.Item(Index).Text) * 100, 0) = Kin.Ksposo(Index, Ksymbpage)) Then
			Olockrec.SelectedIndex = 1
            LoadFrmToKin()
            CalcMis(Kin, 0, False, True, True)
			' After CalcMis, if both page values for this Index add up to 0 and the character of
			' Ksepid at 1-based position Index + 2 is "1", the Mid statement sets it to "0" in
			' place. For example, Index 0 checks the second character. This runs before
			' LoadKinToFrm so the change is in Kin when the form is reloaded.
			If (Kin.Ksposo(Index, 0) + Kin.Ksposo(Index, 1) = 0) And (Mid(Kin.Ksepid, Index + 2, 1) = "1") Then
				Mid(Kin.Ksepid, Index + 2, 1) = "0"
			End If
			LoadKinToFrm()
		End If
		
	End Sub
	
	Private Sub Adays_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Adays.Enter
		Dim Index As Short = Adays.GetIndex(eventSender)
        Adays.Item(Index).SelectionStart = 0
        Adays.Item(Index).SelectionLength = Adays.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Adays_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Adays.Leave
        Dim Index As Short = Adays.GetIndex(eventSender)
		FixNumTxt(Adays.Item(Index), 0, False)
		' The Adays, Ahmer, Aapod, AergazAx and AergodAx handlers only set OlockApd to index 1 and
		' copy the form into Kin. Unlike the Olockrec fields, no calculation or reload follows.
		If Not (Val(Adays.Item(Index).Text) = Kin.Adays(Index)) Then
			OlockApd.SelectedIndex = 1
            LoadFrmToKin()
		End If
		
	End Sub
	
	Private Sub Ahmer_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ahmer.Enter
		Dim Index As Short = Ahmer.GetIndex(eventSender)
        Ahmer.Item(Index).SelectionStart = 0
        Ahmer.Item(Index).SelectionLength = Ahmer.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Ahmer_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ahmer.Leave
        Dim Index As Short = Ahmer.GetIndex(eventSender)
		FixNumTxt(Ahmer.Item(Index), 2, False)
		' Ahmer passes False to FixNumTxt while Aapod and the Ax fields pass True; all of them
		' compare in hundredths.
		If Not (RoundNum(CDbl(Ahmer.Item(Index).Text) * 100, 0) = Kin.Ahmer(Index)) Then
			OlockApd.SelectedIndex = 1
            LoadFrmToKin()
		End If
		
	End Sub
	
	Private Sub Aapod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapod.Enter
		Dim Index As Short = Aapod.GetIndex(eventSender)
        Aapod.Item(Index).SelectionStart = 0
        Aapod.Item(Index).SelectionLength = Aapod.Item(Index).MaxLength
		
	End Sub
	
	Private Sub Aapod_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Aapod.Leave
        Dim Index As Short = Aapod.GetIndex(eventSender)
		FixNumTxt(Aapod.Item(Index), 2, True)
		If Not (RoundNum(CDbl(Aapod.Item(Index).Text) * 100, 0) = Kin.Aapod(Index)) Then
			OlockApd.SelectedIndex = 1
            LoadFrmToKin()
		End If
		
	End Sub
	
	Private Sub AergazAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergazAx.Enter
        Dim Index As Short = AergazAx.GetIndex(eventSender)
        AergazAx.Item(Index).SelectionStart = 0
        AergazAx.Item(Index).SelectionLength = AergazAx.Item(Index).MaxLength
        
	End Sub
	
	Private Sub AergazAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergazAx.Leave
        Dim Index As Short = AergazAx.GetIndex(eventSender)
        FixNumTxt(AergazAx.Item(Index), 2, True)
        If Not (RoundNum(CDbl(AergazAx.Item(Index).Text) * 100, 0) = Kin.AergazAx(Index)) Then
            OlockApd.SelectedIndex = 1
            LoadFrmToKin()
        End If

    End Sub 
	
	Private Sub AergodAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergodAx.Enter
        Dim Index As Short = AergodAx.GetIndex(eventSender)
        AergodAx.Item(Index).SelectionStart = 0
        AergodAx.Item(Index).SelectionLength = AergodAx.Item(Index).MaxLength
		
	End Sub
	
	Private Sub AergodAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AergodAx.Leave
        Dim Index As Short = AergodAx.GetIndex(eventSender)
        FixNumTxt(AergodAx.Item(Index), 2, True)
        If Not (RoundNum(CDbl(AergodAx.Item(Index).Text) * 100, 0) = Kin.AergodAx(Index)) Then
            OlockApd.SelectedIndex = 1
            LoadFrmToKin()
        End If

    End Sub
    
	
	''' <summary>
	''' Each tab owns a TabIndex range: 0–76 for tab 0, 77–101 for tab 1, 102–135 for tab 2 and
	''' 136–170 for tab 3. If the active control lies outside the new tab's range, focus moves to
	''' that tab's first field when it is enabled. For example, switching to tab 1 while TabIndex 40
	''' has focus moves focus to Omisthos.
	''' </summary>
	Private Sub OikTab_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OikTab.SelectedIndexChanged
        Static z As Short = OikTab.SelectedIndex

        Select Case OikTab.SelectedIndex

            Case 0
                If ActiveControl.TabIndex < 0 Or ActiveControl.TabIndex > 76 Then
                    ' On tab 0 the starting field depends on Oapod. When its index is 1, Oanadrom
                    ' is chosen if enabled and Ecode otherwise; for any other index, Ecode is
                    ' chosen only if it is enabled.
                    If Oapod.SelectedIndex = 1 Then
                        If Oanadrom.Enabled Then Oanadrom.Focus() Else Ecode.Focus()
                    Else
                        If Ecode.Enabled Then Ecode.Focus()
                    End If
                End If


            Case 1
                If ActiveControl.TabIndex < 77 Or ActiveControl.TabIndex > 101 Then If Omisthos.Enabled Then Omisthos.Focus()


            Case 2
                If ActiveControl.TabIndex < 102 Or ActiveControl.TabIndex > 135 Then If Osposo.Item(0).Enabled Then Osposo.Item(0).Focus()

            Case 3
                If ActiveControl.TabIndex < 136 Or ActiveControl.TabIndex > 170 Then If ApdType.Item(0).Enabled Then ApdType.Item(0).Focus()
        End Select
        z = OikTab.SelectedIndex
       
	End Sub
	
	
	
	Private Sub ExitBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ExitBut.Click

        ' Close raises the form's FormClosing and FormClosed events, so any handlers attached to
        ' them run from here.
        Close()
		
	End Sub
End Class
