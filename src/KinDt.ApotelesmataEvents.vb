' Leave handlers keep the record Kin in step with the numeric boxes on the form, and Enter
' handlers select a box's whole text so that typing replaces it. Each Leave handler first
' normalizes the text with FixNumTxt and then compares it with the stored field. Whole-number
' boxes compare Val of the text. One-decimal boxes compare the text times 10, rounded, and
' two-decimal boxes the text times 100, so those fields sit in Kin as scaled whole numbers. Only a
' real change runs the shared sequence: LoadFrmToKin, a recalculation chosen per box,
' LoadKinToFrm, then RecChanged(True). The recalculation reads Kin after the form is copied in,
' and the form is refilled only once its results exist.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing

Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Runs only when the normalized whole number differs from Kin.KisEt(1). After the form is
	''' copied in, a nonzero KisEt(1) is forced back to 0 while Kin.Kisol is 0, so such an entry
	''' does not survive. CalcAPI then recomputes with AnadrXeir before the form is refilled and the
	''' record is flagged.
	''' </summary>
	Private Sub KisEndEt_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KisEndEt.Leave
		FixNumTxt(KisEndEt, 0, False)
		If Val(KisEndEt.Text) <> Kin.KisEt(1) Then
			LoadFrmToKin()
			If Kin.Kisol = 0 And Kin.KisEt(1) <> 0 Then Kin.KisEt(1) = 0
			CalcAPI(Kin, True, False, AnadrXeir)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	''' <summary>
	''' Selecting from position 0 for MaxLength characters highlights the entire text, so the first
	''' keystroke overwrites the old value. Every Enter handler in this class uses this same
	''' pattern.
	''' </summary>
	Private Sub KisEndMon_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KisEndMon.Enter
		With KisEndMon
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	''' <summary>
	''' Same flow as KisEndEt_Leave. The month slot is forced to 0 when Kisol is 0, and CalcAPI
	''' recomputes after the copy.
	''' </summary>
	Private Sub KisEndMon_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KisEndMon.Leave
		FixNumTxt(KisEndMon, 0, False)
		' Months above 12 fall back to "1", so "15" becomes "1". A 0 is left as it is.
		If Val(KisEndMon.Text) > 12 Then KisEndMon.Text = "1"
		If Val(KisEndMon.Text) <> Kin.KisMon(1) Then
			LoadFrmToKin()
			If Kin.Kisol = 0 And Kin.KisMon(1) <> 0 Then Kin.KisMon(1) = 0
			CalcAPI(Kin, True, False, AnadrXeir)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KanNoEisf_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KanNoEisf.Enter
		With KanNoEisf
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	''' <summary>
	''' Only normalizes the text. Nothing is copied into Kin and the record is not flagged, so the
	''' value reaches Kin only through a later LoadFrmToKin triggered by another box.
	''' </summary>
	Private Sub KanNoEisf_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KanNoEisf.Leave
		FixNumTxt(KanNoEisf, 2, True)
	End Sub
	
	Private Sub KeggHm_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeggHm.Enter
		With KeggHm
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KeggHm_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeggHm.Leave
		FixNumTxt(KeggHm, 1, False)
		' One-decimal comparison: "7.5" becomes 75 and is checked against Kin.KeggHm. A change is
		' copied and flagged without any recalculation.
		If RoundNum(CDbl(KeggHm.Text) * 10, 0) <> Kin.KeggHm Then
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KeggHours_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeggHours.Enter
		With KeggHours
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KeggHours_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeggHours.Leave
		FixNumTxt(KeggHours, 1, False)
		' Same one-decimal rule as KeggHm, again with no recalculation after the copy.
		If RoundNum(CDbl(KeggHours.Text) * 10, 0) <> Kin.KeggHours Then
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KdtAsth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KdtAsth.Enter
		' GetIndex maps the sender back to its slot in the control array. The Leave handler uses
		' that same slot to pick the matching Kin array entry.
		Dim Index As Short = KdtAsth.GetIndex(eventSender)
		With KdtAsth(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KdtAsth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KdtAsth.Leave
		Dim Index As Short = KdtAsth.GetIndex(eventSender)
		FixNumTxt(KdtAsth(Index), 1, False)
		' The stored value is in tenths, so "2.5" is compared as 25.
		If RoundNum(CDbl(KdtAsth(Index).Text) * 10, 0) <> Kin.KdtAsth(Index) Then
			' Entering zero clears the companion controls of this row and both DaysYear slots
			' paired with it (Index*2 and Index*2+1). Kcovid is reset only for indexes up to 2.
			If CDbl(KdtAsth(Index).Text) = 0 Then
				KhrAsth(Index).Text = "0"
				KasthDt((Index * 2)).Text = ""
				KasthDt((Index * 2) + 1).Text = ""
				KflAsth(Index).CheckState = System.Windows.Forms.CheckState.Unchecked
				KprAsth(Index).Text = "0"
				Kin.DaysYear(Index * 2) = 0
				Kin.DaysYear((Index * 2) + 1) = 0
				If Index <= 2 Then Kcovid(Index).SelectedIndex = 0
			End If
			LoadFrmToKin()
			' CalcHmAsth receives the first slot of the DaysYear pair, Index*2.
			CalcHmAsth(Kin, Index * 2, False)
			' Keeps the two DaysYear slots summing to KdtAsth, unless both are zero. With KdtAsth
			' at 30, slots 20 and 5 become 20 and 10. Slots 40 and 5 become 30 and 0, because the
			' first slot alone exceeds the total.
			If (Kin.KdtAsth(Index) <> Kin.DaysYear(Index * 2) + Kin.DaysYear((Index * 2) + 1)) And Kin.DaysYear(Index * 2) + Kin.DaysYear((Index * 2) + 1) <> 0 Then
				If Kin.DaysYear(Index * 2) > Kin.KdtAsth(Index) Then
					Kin.DaysYear(Index * 2) = Kin.KdtAsth(Index)
					Kin.DaysYear((Index * 2) + 1) = 0
				Else
					Kin.DaysYear((Index * 2) + 1) = Kin.KdtAsth(Index) - Kin.DaysYear(Index * 2)
				End If
			End If
			' IcalcType 0 selects CalcHmErg and any other value selects CalcHmAsf. CalcMis then
			' runs with 1 on the updated hours.
			If Kin.IcalcType = 0 Then
				CalcHmErg(Kin)
			Else
				CalcHmAsf(Kin)
			End If
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KhrAsth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KhrAsth.Enter
		Dim Index As Short = KhrAsth.GetIndex(eventSender)
		With KhrAsth(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KhrAsth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KhrAsth.Leave
		Dim Index As Short = KhrAsth.GetIndex(eventSender)
		' Reads Kin's stored KdtAsth, which still holds the state from before this leave. While
		' that is 0, the hours box is forced to "0" before normalizing.
		If Kin.KdtAsth(Index) = 0 Then KhrAsth(Index).Text = "0"
		FixNumTxt(KhrAsth(Index), 1, False)
		If RoundNum(CDbl(KhrAsth(Index).Text) * 10, 0) <> Kin.KhrAsth(Index) Then
			' Khour is normalized as well, ahead of the copy into Kin.
			FixNumTxt(Khour, 1, False)
			LoadFrmToKin()
			' CalcHmErg runs only when IcalcType is 0. Unlike KdtAsth_Leave, there is no CalcHmAsf
			' branch here.
			If Kin.IcalcType = 0 Then CalcHmErg(Kin)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KprAsth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KprAsth.Enter
		Dim Index As Short = KprAsth.GetIndex(eventSender)
		With KprAsth(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KprAsth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KprAsth.Leave
		Dim Index As Short = KprAsth.GetIndex(eventSender)
		' Same forcing rule as KhrAsth_Leave. A change triggers only CalcMis with 1.
		If Kin.KdtAsth(Index) = 0 Then KprAsth(Index).Text = "0"
		FixNumTxt(KprAsth(Index), 1, False)
		If RoundNum(CDbl(KprAsth(Index).Text) * 10, 0) <> Kin.KprAsth(Index) Then
			LoadFrmToKin()
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Kmisthos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmisthos.Enter
		With Kmisthos
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kmisthos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmisthos.Leave
		FixNumTxt(Kmisthos, 2, True)
		' Two-decimal boxes compare the text times 100, so "12.34" is checked as 1234 against
		' Kin.Kmisthos.
		If RoundNum(CDbl(Kmisthos.Text) * 100, 0) <> Kin.Kmisthos Then
			' Klockrec is set to index 1 ahead of LoadFrmToKin, so the copy is taken with that
			' selection. The same step precedes the copy in the other amount boxes below.
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			' CalcMis receives 0 here, 1 for the day and hour boxes above, and 2 for Kmee and most
			' Kergaz/Kergod boxes. The handlers only pass this value through.
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KeisfAll_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeisfAll.Enter
		With KeisfAll
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KeisfAll_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KeisfAll.Leave
		FixNumTxt(KeisfAll, 2, True)
		If RoundNum(CDbl(KeisfAll.Text) * 100, 0) <> Kin.KeisfAll Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			' KeisfAll and Kfmy recompute with CalcKinSums instead of CalcMis.
			CalcKinSums(Kin)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Kaxia_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kaxia.Enter
		Dim Index As Short = Kaxia.GetIndex(eventSender)
		With Kaxia(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kaxia_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kaxia.Leave
		Dim Index As Short = Kaxia.GetIndex(eventSender)
		FixNumTxt(Kaxia(Index), 2, True)
		' Each slot of the Kaxia array compares against its own Kin.Kaxia entry, but all of them
		' share the same CalcMis call with 0.
		If RoundNum(CDbl(Kaxia(Index).Text) * 100, 0) <> Kin.Kaxia(Index) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Kaxia3_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kaxia3.Enter
		With Kaxia3
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kaxia3_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kaxia3.Leave
		FixNumTxt(Kaxia3, 2, True)
		If RoundNum(CDbl(Kaxia3.Text) * 100, 0) <> Kin.Kaxia3 Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KprosDoro_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KprosDoro.Enter
		With KprosDoro
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KprosDoro_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KprosDoro.Leave
		FixNumTxt(KprosDoro, 2, True)
		If RoundNum(CDbl(KprosDoro.Text) * 100, 0) <> Kin.KprosDoro Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Keee_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Keee.Enter
		With Keee
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Keee_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Keee.Leave
		FixNumTxt(Keee, 2, True)
		If RoundNum(CDbl(Keee.Text) * 100, 0) <> Kin.Keee Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Kmee_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmee.Enter
		Dim Index As Short = Kmee.GetIndex(eventSender)
		With Kmee(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kmee_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmee.Leave
		Dim Index As Short = Kmee.GetIndex(eventSender)
		FixNumTxt(Kmee(Index), 2, True)
		If RoundNum(CDbl(Kmee(Index).Text) * 100, 0) <> Kin.Kmee(Index) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			' Kmee changes recompute with CalcMis 2, as the Kergaz/Kergod boxes do.
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Korom_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Korom.Enter
		With Korom
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Korom_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Korom.Leave
		FixNumTxt(Korom, 2, True)
		If RoundNum(CDbl(Korom.Text) * 100, 0) <> Kin.Korom Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			' Korom passes 1 to CalcMis, while the other Klockrec boxes pass 0 or 2.
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KepidAx_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KepidAx.Enter
		With KepidAx
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KepidAx_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KepidAx.Leave
		FixNumTxt(KepidAx, 2, True)
		If RoundNum(CDbl(KepidAx.Text) * 100, 0) <> Kin.KepidAx Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KergazAx1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazAx1.Enter
		Dim Index As Short = KergazAx1.GetIndex(eventSender)
		With KergazAx1(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergazAx1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazAx1.Leave
		Dim Index As Short = KergazAx1.GetIndex(eventSender)
		FixNumTxt(KergazAx1(Index), 2, True)
		' KergazAx1 and KergazAx2 share one Index but target columns 0 and 1 of Kin.KergazAx.
		' KergodAx1 and KergodAx2 split Kin.KergodAx the same way.
		If RoundNum(CDbl(KergazAx1(Index).Text) * 100, 0) <> Kin.KergazAx(Index, 0) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KergazAx2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazAx2.Enter
		Dim Index As Short = KergazAx2.GetIndex(eventSender)
		With KergazAx2(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergazAx2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazAx2.Leave
		Dim Index As Short = KergazAx2.GetIndex(eventSender)
		' Column 1 is normalized with False as the third FixNumTxt argument, unlike the column 0
		' box.
		FixNumTxt(KergazAx2(Index), 2, False)
		If RoundNum(CDbl(KergazAx2(Index).Text) * 100, 0) <> Kin.KergazAx(Index, 1) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KergodAx1_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodAx1.Enter
		Dim Index As Short = KergodAx1.GetIndex(eventSender)
		With KergodAx1(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergodAx1_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodAx1.Leave
		Dim Index As Short = KergodAx1.GetIndex(eventSender)
		FixNumTxt(KergodAx1(Index), 2, True)
		If RoundNum(CDbl(KergodAx1(Index).Text) * 100, 0) <> Kin.KergodAx(Index, 0) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub

	Private Sub KergodAx2_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodAx2.Enter
		Dim Index As Short = KergodAx2.GetIndex(eventSender)
		With KergodAx2(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergodAx2_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodAx2.Leave
		Dim Index As Short = KergodAx2.GetIndex(eventSender)
		FixNumTxt(KergodAx2(Index), 2, False)
		If RoundNum(CDbl(KergodAx2(Index).Text) * 100, 0) <> Kin.KergodAx(Index, 1) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub

	Private Sub KergazXart_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazXart.Enter
		With KergazXart
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergazXart_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazXart.Leave
		FixNumTxt(KergazXart, 2, True)
		If RoundNum(CDbl(KergazXart.Text) * 100, 0) <> Kin.KergazXart Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub

	Private Sub KergodXart_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodXart.Enter
		With KergodXart
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergodXart_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodXart.Leave
		FixNumTxt(KergodXart, 2, True)
		' KergodXart and KergodOga copy and reload without any recalculation, while their Kergaz
		' counterparts run CalcMis with 2.
		If RoundNum(CDbl(KergodXart.Text) * 100, 0) <> Kin.KergodXart Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KergazOga_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazOga.Enter
		With KergazOga
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergazOga_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergazOga.Leave
		FixNumTxt(KergazOga, 2, True)
		If RoundNum(CDbl(KergazOga.Text) * 100, 0) <> Kin.KergazOga Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 2, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub KergodOga_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodOga.Enter
		With KergodOga
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub KergodOga_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles KergodOga.Leave
		FixNumTxt(KergodOga, 2, True)
		If RoundNum(CDbl(KergodOga.Text) * 100, 0) <> Kin.KergodOga Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Kfmy_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kfmy.Enter
		Dim Index As Short = Kfmy.GetIndex(eventSender)
		With Kfmy(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kfmy_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kfmy.Leave
		Dim Index As Short = Kfmy.GetIndex(eventSender)
		FixNumTxt(Kfmy(Index), 2, True)
		' Each Kfmy slot compares against its own Kin.Kfmy entry, and any change updates the
		' totals through CalcKinSums.
		If RoundNum(CDbl(Kfmy(Index).Text) * 100, 0) <> Kin.Kfmy(Index) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcKinSums(Kin)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Ketos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ketos.Enter
		With Ketos
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Ketos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ketos.Leave
		' No RecChanged call here. Lbprog.LoadParam gets Kin.Ketos after the copy, so it sees the
		' new value. LoadResSet is skipped while the shared KeyPr holds F3.
		FixNumTxt(Ketos, 0, False)
		If Val(Ketos.Text) <> Kin.Ketos Then
			LoadFrmToKin()
			Lbprog.LoadParam(Kin.Ketos)
			If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadResSet()
		End If
	End Sub
	
	Private Sub Kmonth_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmonth.Enter
		With Kmonth
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Kmonth_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Kmonth.Leave
		' A month of 0 or above 12 is replaced by the month of Sdate before normalizing. The check
		' repeats after FixNumTxt in case normalizing leaves 0.
		If Val(Kmonth.Text) = 0 Or Val(Kmonth.Text) > 12 Then Kmonth.Text = Month(Sdate)
		FixNumTxt(Kmonth, 0, False)
		If Val(Kmonth.Text) = 0 Then Kmonth.Text = Month(Sdate)
		' Only a changed month is copied, and LoadResSet is again skipped while KeyPr holds F3.
		' Unlike most boxes, the record is not flagged as changed.
		If Val(Kmonth.Text) <> Kin.Kmonth Then
			LoadFrmToKin()
			If KeyPr <> System.Windows.Forms.Keys.F3 Then LoadResSet()
		End If
		' FixYperLbls and the lock check run on every leave, even when the month did not change.
		FixYperLbls()
		' ErrMess 86 is raised when Ketos and Kmonth fall at or before either lock period:
		' GlParam's LockEtos/LockMon or GlComp's ClockEtos/ClockMon. With Ketos equal to LockEtos,
		' Kmonth 3 against LockMon 5 triggers it, while Kmonth 6 does so only if GlComp's period
		' catches it. The typed value is kept either way.
		If (Kin.Ketos < GlParam.LockEtos Or (Kin.Ketos = GlParam.LockEtos And Kin.Kmonth <= GlParam.LockMon)) Or _
		   (Kin.Ketos < GlComp.ClockEtos Or (Kin.Ketos = GlComp.ClockEtos And Kin.Kmonth <= GlComp.ClockMon)) Then ErrMess(86, "", "", 0)
	End Sub
	
	Private Sub Ksetos_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksetos.Enter
		With Ksetos
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Ksetos_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksetos.Leave
		FixNumTxt(Ksetos, 0, False)
		' For Ksetos, Ksmon and Imk, LoadKinSymb runs on Kin after the copy and before CalcMis
		' with 1, so the recalculation sees what it loaded.
		If Val(Ksetos.Text) <> Kin.Ksetos Then
			LoadFrmToKin()
			LoadKinSymb(Kin, False, True, True, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Ksmon_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksmon.Enter
		With Ksmon
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Ksmon_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksmon.Leave
		FixNumTxt(Ksmon, 0, False)
		' Applied after normalizing, so "13" becomes "1". A 0 passes through.
		If Val(Ksmon.Text) > 12 Then Ksmon.Text = "1"
		If Val(Ksmon.Text) <> Kin.Ksmon Then
			LoadFrmToKin()
			LoadKinSymb(Kin, False, True, True, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Ksposo_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksposo.Enter
		Dim Index As Short = Ksposo.GetIndex(eventSender)
		With Ksposo(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Ksposo_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ksposo.Leave
		Dim Index As Short = Ksposo.GetIndex(eventSender)
		FixNumTxt(Ksposo(Index), 2, True)
		' The comparison uses the column of Kin.Ksposo chosen by Ksymbpage.
		If RoundNum(CDbl(Ksposo(Index).Text) * 100, 0) <> Kin.Ksposo(Index, Ksymbpage) Then
			Klockrec.SelectedIndex = 1
			LoadFrmToKin()
			CalcMis(Kin, 0, False, True, False)
			' After recalculation, if both columns of this row are 0 and character Index+2 of
			' Ksepid is "1", that character becomes "0". Mid counts from 1, so row 0 uses the
			' second character. With Index 1, "0110" becomes "0100".
			If Kin.Ksposo(Index, 0) + Kin.Ksposo(Index, 1) = 0 And Mid(Kin.Ksepid, Index + 2, 1) = "1" Then Mid(Kin.Ksepid, Index + 2, 1) = "0"
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub
	
	Private Sub Imk_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Imk.Enter
		Dim Index As Short = Imk.GetIndex(eventSender)
		With Imk(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub
	
	Private Sub Imk_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Imk.Leave
		Dim Index As Short = Imk.GetIndex(eventSender)
		FixNumTxt(Imk(Index), 0, False)
		' Values above 255 reset to "0", so "300" becomes "0", while 255 itself is kept.
		If Val(Imk(Index).Text) > 255 Then Imk(Index).Text = "0"
		If Val(Imk(Index).Text) <> Kin.Imk(Index) Then
			LoadFrmToKin()
			LoadKinSymb(Kin, False, True, True, False)
			CalcMis(Kin, 1, False, True, False)
			LoadKinToFrm()
			RecChanged(True)
		End If
	End Sub

	Private Sub Adays_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Adays.Enter
		Dim Index As Short = Adays.GetIndex(eventSender)
		With Adays(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub

	Private Sub Adays_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Adays.Leave
		Dim Index As Short = Adays.GetIndex(eventSender)
		FixNumTxt(Adays(Index), 0, False)
		' Adays and Akyriak set KlockApd, not Klockrec, to index 1. They then copy and flag the
		' record without any recalculation.
		If Val(Adays(Index).Text) <> Kin.Adays(Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub

	Private Sub Akyriak_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Akyriak.Enter
		Dim Index As Short = Akyriak.GetIndex(eventSender)
		With Akyriak(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub

	Private Sub Akyriak_Leave(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Akyriak.Leave
		Dim Index As Short = Akyriak.GetIndex(eventSender)
		FixNumTxt(Akyriak(Index), 0, False)
		If Val(Akyriak(Index).Text) <> Kin.Akyriak(Index) Then
			KlockApd.SelectedIndex = 1
			LoadFrmToKin()
			RecChanged(True)
		End If
	End Sub

	''' <summary>
	''' Same select-all behaviour for the Ahmer control array, with the sender's slot found by
	''' GetIndex.
	''' </summary>
	Private Sub Ahmer_Enter(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Ahmer.Enter
		Dim Index As Short = Ahmer.GetIndex(eventSender)
		With Ahmer(Index)
			.SelectionStart = 0
			.SelectionLength = .MaxLength
		End With
	End Sub

End Class
