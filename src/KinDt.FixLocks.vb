' Sets which fields and buttons on the KinDt form can be edited, based on the loaded record in
' Kin, the option picked in the Kapod list, the user's update permission and the closed-period
' limits. FixLocks recomputes the Enabled and ReadOnly state of every control from those inputs.
' RecChanged switches on or off the controls that pick which record is shown. LoadErgaz looks up
' the row matching the Ccode and Ecode boxes, loads it into Kin and runs a calculation. It then
' pushes Kin back onto the form with LoadKinToFrm.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Imports ADODB
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Almost every Enabled expression here is ANDed with LockNotOth and Not (Kin.Koikodom = 1), so
	''' a closed period, OthPrg &lt;&gt; 0 or Koikodom = 1 disables nearly everything. Only a few
	''' controls escape this: ReCalcBut, TraceBut and the four Prev/Next buttons. Some results also
	''' read values already on the form (Khmerol texts, Iplhres.SelectedIndex, KtamLekt texts), so
	''' this should run after the form has been filled.
	''' </summary>
	Private Sub FixLocks()
		Dim j As Short
		Dim LockNotOth As Boolean
		Dim LockFld As Boolean
		
		' The five GlParam.Exoda entries are joined, so the button shows if at least one of them
		' is non-empty and Kapod is on index 0.
		ExodaBut.Visible = CStr(GlParam.Exoda(0) & GlParam.Exoda(1) & GlParam.Exoda(2) & GlParam.Exoda(3) & GlParam.Exoda(4)) <> "" And Kapod.SelectedIndex = 0
		
		' LockFld is the edit-permission gate: true when Param.KinUpd for the current Suser equals
		' 1, or when MasterCode is set. It is ANDed into the fields that need that permission.
		LockFld = (Param.KinUpd(Suser) = 1 Or MasterCode)
		
		' The Ketos/Kmonth pair must be strictly later than both the GlParam lock pair and the
		' GlComp lock pair, and OthPrg must be 0. For example, with LockEtos 5 and LockMon 6, a
		' record at 5/6 fails, 5/7 passes and 6/1 passes.
		LockNotOth = (Kin.Ketos > GlParam.LockEtos Or (Kin.Ketos = GlParam.LockEtos And Kin.Kmonth > GlParam.LockMon)) And (Kin.Ketos > GlComp.ClockEtos Or (Kin.Ketos = GlComp.ClockEtos And Kin.Kmonth > GlComp.ClockMon)) And Kin.OthPrg = 0
		
		
		'# Basic Fields
		Khmeres.Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
		' ReadOnly is set separately from Enabled, so the box can be enabled but not typeable when
		' IcalcType = 0 on index 0.
		Khmeres.ReadOnly = Kin.IcalcType = 0 And Kapod.SelectedIndex = 0
		Khour.Enabled = Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		' Read-only here also needs IypalOrom = 2. Enabled above allows any IypalOrom up to 2.
		Khour.ReadOnly = Kin.IcalcType = 0 And Kin.IypalOrom = 2 And Kapod.SelectedIndex = 0
		Kdays.Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
		Iorario.Enabled = LockFld And Kin.IcalcType = 0 And (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IorarioLekt.Enabled = LockFld And Kin.IcalcType = 0 And Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Kmisthos.Enabled = LockFld And Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
		Kaxia3.Enabled = LockFld And Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		' The inner parentheses group (index 1 to 7), 10 or 11, so the outer LockFld and lock
		' checks apply to all three ranges.
		KprosDoro.Enabled = LockFld And (Kapod.SelectedIndex >= 1 And Kapod.SelectedIndex <= 7 Or Kapod.SelectedIndex = 10 Or Kapod.SelectedIndex = 11) And LockNotOth And Not (Kin.Koikodom = 1)
		' Keee is off for Kapod indices 4, 5, 7 and 8, and whenever IypalOrom is above 2.
		Keee.Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Korom.Enabled = LockFld And Kin.IypalOrom = 2 And (Kapod.SelectedIndex = 3 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1)
		KergazXart.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		KergodXart.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		KergazOga.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		KergodOga.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Kparat.Enabled = LockNotOth And Not (Kin.Koikodom = 1)
		Kfmy(0).Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Kfmy(1).Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Ksfmy.Enabled = LockNotOth And Not (Kin.Koikodom = 1)
		KeisfAll.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Kepid.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		KepiLekt.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		KepidAx.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		KdieHours.Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Kkyriak.Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Kdaneio.Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
		
		' These three are always disabled while Kin.ImorePros is true. The KasthDt and K*Asth
		' arrays further down let MasterCode override ImorePros.
		KeggHm.Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And Not (Kin.ImorePros)
		KeggHours.Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And Not (Kin.ImorePros)
		Kepidoma.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 3) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And Not (Kin.ImorePros)
		' Enabled on Kapod index 8, or on any index once Kprim + Kisol is non-zero. For example,
		' at index 0 with Kprim 0 and Kisol 0 it is off, and with Kprim 1 it is on.
		Ysposo.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
		
		KergazAx.Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
		KergodAx.Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
		
		For j = 0 To 11
			' Is4d40h disables only the first five hour boxes (j 0 to 4). Boxes 5 to 11 follow the
			' normal rule.
			Khours(j).Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 9) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And Not (Kin.Is4d40h And j <= 4)
			' Only boxes 5 to 7 get ReadOnly recalculated. The others keep whatever ReadOnly state
			' they already had.
			If j >= 5 And j <= 7 Then Khours(j).ReadOnly = Kin.IcalcType = 0 And Kin.IyperCalc = 1 And Not (Kin.Koikodom = 1)
			
			' This loop sets Ktakt 0 to 11. Indices 12 to 16, 17, 18 and 19 of the same array are
			' set further down under different rules.
			Ktakt(j).Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 9) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			Kaxia(j).Enabled = LockFld And (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 9) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			
			Yaxia(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			KasthDt(j).Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Not (Kin.ImorePros) Or MasterCode)
			
		Next 
		For j = 0 To 11
			
			KergazAx1(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
			' These four arrays are disabled on indices 4, 5 and 7, but on index 8 they stay
			' enabled and become read-only.
			KergazAx1(j).ReadOnly = Kapod.SelectedIndex = 8
			KergazAx2(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
			KergazAx2(j).ReadOnly = Kapod.SelectedIndex = 8
			
			KergodAx1(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
			KergodAx1(j).ReadOnly = Kapod.SelectedIndex = 8
			KergodAx2(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
			KergodAx2(j).ReadOnly = Kapod.SelectedIndex = 8
			
			YergazAx(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
			YergodAx(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
			KtamLekt(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		
		' Control j is matched to Kin.KsymbEpiLekt(j + 1), so the record's array is one step
		' offset from the 28 controls (0 to 27). A blank or all-space entry disables both the
		' Ksposo and KsymbEpiLekt boxes for that row.
		For j = 0 To 27
			Iores(j).Enabled = LockFld And Kin.IcalcType = 0 And Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			Ksposo(j).Enabled = LockFld And Trim(Kin.KsymbEpiLekt(j + 1)) <> "" And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			KsymbEpiLekt(j).Enabled = LockFld And Trim(Kin.KsymbEpiLekt(j + 1)) <> "" And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		
		For j = 0 To 2
			Dim kapmeios As Boolean
			' This does not depend on j and gives the same result on each pass. It is true when
			' any of Ktameio(0) to Ktameio(7) compares equal to "0001", and every row below needs
			' it.
			kapmeios = Kin.Ktameio(0) = "0001" Or Kin.Ktameio(1) = "0001" Or Kin.Ktameio(2) = "0001" Or Kin.Ktameio(3) = "0001" Or Kin.Ktameio(4) = "0001" Or Kin.Ktameio(5) = "0001" Or Kin.Ktameio(6) = "0001" Or Kin.Ktameio(7) = "0001"
			
			' The three A-rows are off on Kapod indices 4 and 7, but unlike the K arrays they stay
			' available on index 5.
			ApdType(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Adays(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Akyriak(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Ahmer(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Apaket(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Aepik(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Aapod(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			
			AergazAx(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			AergodAx(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Aeee(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Amee(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			
			Apos(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Aapo(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			Aeos(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 7 And kapmeios And LockNotOth And Not (Kin.Koikodom = 1)
			
		Next 
		
		For j = 0 To 1
			
			' The allowed IypalOrom values differ here: Kefap accepts up to 3 or exactly 6, and
			' Kmee accepts up to 2 or exactly 4.
			Kefap(j).Enabled = Kapod.SelectedIndex = 0 And (Kin.IypalOrom <= 3 Or Kin.IypalOrom = 6) And LockNotOth And Not (Kin.Koikodom = 1)
			Kmee(j).Enabled = LockFld And Kapod.SelectedIndex <> 4 And Kapod.SelectedIndex <> 5 And Kapod.SelectedIndex <> 7 And Kapod.SelectedIndex <> 8 And (Kin.IypalOrom <= 2 Or Kin.IypalOrom = 4) And LockNotOth And Not (Kin.Koikodom = 1)
			
		Next 
		For j = 0 To 4
			YepidAxia(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
			IepidAxia(j).Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
			IepidCod(j).Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
			IepidLekt(j).Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
			KepidCod(j).Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
			KepidLekt(j).Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
			KepidAxia(j).Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
			
			' This covers Ktakt 12 to 16, which are locked only on index 8 and ignore IypalOrom,
			' unlike 0 to 11.
			Ktakt(j + 12).Enabled = Kapod.SelectedIndex <> 8 And LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		For j = 0 To 17
			Ysapod(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
			YsErgazAx(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
			YsErgodAx(j).Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		
		For j = 0 To 3
			KhoursSyn(j).Enabled = Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			Kprokat(j).Enabled = LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		
		For j = 0 To 5
			Kadeia(j).Enabled = Kapod.SelectedIndex = 6 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
			KdtAsth(j).Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Not (Kin.ImorePros) Or MasterCode)
			KprAsth(j).Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Not (Kin.ImorePros) Or MasterCode)
			KhrAsth(j).Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Not (Kin.ImorePros) Or MasterCode)
			KflAsth(j).Enabled = Kapod.SelectedIndex = 0 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Not (Kin.ImorePros) Or MasterCode)
		Next 
		For j = 0 To 30
			
			' Each Khmerol box is enabled only if it already shows text. The result therefore
			' depends on what was loaded into the form before this call.
			Khmerol(j).Enabled = Kin.IcalcType = 0 And Khmerol(j).Text <> "" And (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Next 
		
		IadEidSk.Enabled = Kapod.SelectedIndex = 6 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		
		Kscode.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Kspin.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Ksetos.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Ksmon.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		KsymbLekt.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IactSymb.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IsymbStart.Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Imk(0).Enabled = LockFld And Kapod.SelectedIndex <> 8 And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		' Imk(1) copies the value just computed for Imk(0), so the two always match after this
		' call.
		Imk(1).Enabled = Imk(0).Enabled
		
		' This block is for Kapod index 8 only. Only KanNoEisf also needs LockFld.
		Kanadrom.Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		Ktakt(17).Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		KanStEt.Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		KanEndEt.Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		KanStMon.Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		KanEndMon.Enabled = Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		KanNoEisf.Enabled = LockFld And Kapod.SelectedIndex = 8 And LockNotOth And Not (Kin.Koikodom = 1)
		
		' Kprim needs Kin.Kisol = 0, and Kisol (below) needs Kin.Kprim = 0, so once one is
		' non-zero the other is disabled. Both also need EergTyp up to 3 and IypalOrom other than
		' 6. Kprim allows index 0 or 6, while Kisol allows only index 0.
		Kprim.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6) And Kin.EergTyp <= 3
		Ktakt(18).Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6)
		KprStEt.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6)
		KprEndEt.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6)
		KprStMon.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6)
		KprEndMon.Enabled = (Kapod.SelectedIndex = 0 Or Kapod.SelectedIndex = 6) And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kisol = 0 And Not (Kin.IypalOrom = 6)
		
		Kisol.Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6) And Kin.EergTyp <= 3
		Ktakt(19).Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6)
		KisStEt.Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6)
		KisEndEt.Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6)
		KisStMon.Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6)
		KisEndMon.Enabled = Kapod.SelectedIndex = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.Kprim = 0 And Not (Kin.IypalOrom = 6)
		' Besides the index-8-or-Kprim/Kisol rule, the Y totals are off when IypalOrom is 5.
		Ymisthos.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And LockNotOth And Not (Kin.IypalOrom = 5) And Not (Kin.Koikodom = 1)
		Yaxia3.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And Not (Kin.IypalOrom = 5) And LockNotOth And Not (Kin.Koikodom = 1)
		Yeee.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And Not (Kin.IypalOrom = 5) And LockNotOth And Not (Kin.Koikodom = 1)
		Yfmy.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And Not (Kin.IypalOrom = 5) And LockNotOth And Not (Kin.Koikodom = 1)
		YprosDoro.Enabled = LockFld And (Kapod.SelectedIndex = 8 Or Kin.Kprim + Kin.Kisol <> 0) And Not (Kin.IypalOrom = 5) And LockNotOth And Not (Kin.Koikodom = 1)
		
		Kypo.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		KypoLekt.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IasfKlash.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Iklash.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Itekna.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Ichild.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IsyntFmy.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IasfHm.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IeidAsf.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IyperTekm.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IgenProyp.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IkladProyp.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IapolProyp.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IsumDays.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		Ikad.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IkadEid.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IkadEidLekt.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IypalOrom.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IyperCalc.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IorioAsf.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		IeisfTekm.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		IamoibTekm.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Iepox.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Ieee.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Imee.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Iprosayx.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Iekath.Enabled = LockFld And (Kin.IypalOrom <= 2 Or Kin.IypalOrom = 4) And LockNotOth And Not (Kin.Koikodom = 1)
		
		Iplhres.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Ifull.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		Iweek.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		' This reads the Iplhres control's current SelectedIndex, not a Kin field. Ihours is
		' editable when IcalcType is 2 or Iplhres is on its first entry.
		Ihours.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1) And (Kin.IcalcType = 2 Or Iplhres.SelectedIndex = 0)
		IcalcType.Enabled = LockFld And Kin.IypalOrom <= 2 And LockNotOth And Not (Kin.Koikodom = 1)
		
		ReLoadBut.Enabled = LockFld And LockNotOth And Not (Kin.Koikodom = 1)
		' Recalculation depends only on OthPrg = 0 and ignores the period locks and Koikodom.
		ReCalcBut.Enabled = Kin.OthPrg = 0
		ReloadTam.Enabled = Kin.OthPrg = 0 And False
		' Saving ignores Koikodom and LockFld, and is blocked only by LockNotOth.
		SaveBut.Enabled = LockNotOth
		' Delete also needs Ergasia(16) = 2, the same mode in which RecChanged shows the
		' modified-record warning. LoadErgaz handles the value 1 separately.
		DelBut.Enabled = LockNotOth And Ergasia(16) = 2 And Not (Kin.Koikodom = 1)
		
		' These three test the record's Kin.Kapod rather than the list's SelectedIndex, so they
		' follow the loaded value even if the list shows another index.
		CloseBut.Enabled = Kin.Kapod = 0 And LockNotOth And Not (Kin.Koikodom = 1)
		HmYper.Enabled = Kin.Kapod = 0 And LockNotOth
		OresBut.Enabled = Kin.Kapod = 0 And LockNotOth And Not (Kin.Koikodom = 1) And Kin.IcalcType = 2 And Kin.IypalOrom <= 2
		' TraceBut ignores LockNotOth, LockFld and Koikodom, so it stays usable on a locked
		' period.
		TraceBut.Enabled = (Kapod.SelectedIndex = 1 Or Kapod.SelectedIndex = 2 Or Kapod.SelectedIndex = 3 Or Kapod.SelectedIndex = 4 Or Kapod.SelectedIndex = 6 Or Kapod.SelectedIndex = 7) And Kin.IypalOrom <= 2
		
		PrevAna.Enabled = Not (Kin.Koikodom = 1)
		NextAna.Enabled = Not (Kin.Koikodom = 1)
		PrevApd.Enabled = Not (Kin.Koikodom = 1)
		NextApd.Enabled = Not (Kin.Koikodom = 1)
		
		Ksympl.Enabled = LockFld And LockNotOth And False
		
		' Without MasterCode the KposAxia boxes are not touched and keep their earlier state. With
		' it, row j reads KtamLekt(j + 12), so only the upper twelve KtamLekt boxes count here,
		' and KposUsed(0) and (1) gate the two columns.
		If MasterCode Then
			For j = 0 To 11
				KposAxia1(j).Enabled = Trim(KtamLekt(j + 12).Text) <> "" And Kin.KposUsed(0) <> 0
				KposAxia2(j).Enabled = Trim(KtamLekt(j + 12).Text) <> "" And Kin.KposUsed(1) <> 0
			Next 
		End If
		
		' RecChanged disables Ecode while its flag is true, so focus moves here only when record
		' selection is open.
		If Ecode.Enabled Then Ecode.Focus()
		
	End Sub
	
	''' <summary>
	''' Passing True disables the controls that choose the record (Ketos, Kmonth, Kapod, Ccode,
	''' Ecode and the two Kin navigation buttons). Passing False re-enables them. The ByRef argument
	''' is only read.
	''' </summary>
	Private Sub RecChanged(ByRef LockFld As Boolean)
		
		Ketos.Enabled = Not LockFld
		Kmonth.Enabled = Not LockFld
		Kapod.Enabled = Not LockFld
		Ccode.Enabled = Not LockFld
		Ecode.Enabled = Not LockFld
		PrevKin.Enabled = Not LockFld
		NextKin.Enabled = Not LockFld
		
		' Unlocking also returns the tab control to its first page. Locking leaves the current
		' page as it is.
		If Not LockFld Then KinTab.SelectedIndex = 0
		
		' In mode 2 the label gets the warning text, and OLE colour &HFF is pure red because OLE
		' colours are stored as BGR. Nothing here resets the label when the flag is False.
		If Ergasia(16) = 2 Then
			WarnLbl.Text = "Τροποποιημένη Εγγραφή"
            WarnLbl.BackColor = System.Drawing.ColorTranslator.FromOle(&HFF)
        End If
		
	End Sub
	
	''' <summary>
	''' Uses the Ccode and Ecode box texts as the key into the Ergaz table on MisCon. Name boxes are
	''' filled from the matching row, the row is loaded into Kin by one of two paths chosen by
	''' Ergasia(16), and the result is shown through LoadKinToFrm.
	''' </summary>
	Private Sub LoadErgaz()
		
		' A runtime error after the initial Close is reported and ends the routine. A failed step
		' can leave the form partly loaded.
		On Error Resume Next

        ' If the recordset is already closed, this raises an error that is skipped.
        RstRslt.Close()

		' From here on, any error jumps to the Err label. Steps that already ran, such as name
		' boxes filled or Kin loaded, are not undone.
		On Error GoTo Err

		' A blank company or employee code clears the employee code and name boxes and stops
		' before any query. Ccode itself is left as typed.
		If Trim(Ccode.Text) = "" Or Trim(Ecode.Text) = "" Then
			Ecode.Text = ""
			Eepon.Text = ""
			Eonoma.Text = ""
			EonomPat.Text = ""
			Exit Sub
		End If
		
        ' Single quotes in either code are doubled so they stay inside the SQL string literal. A
        ' keyset cursor is used so that RecordCount reports the real row count.
        RstRslt.Open("Select * From Ergaz Where Ecode='" & Replace(Ecode.Text, "'", "''") & "' And Ccode='" & Replace(Ccode.Text, "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		
		If RstRslt.RecordCount > 0 Then
			' Columns are taken by position (2, 3 and 5), so this depends on the column order of
			' Ergaz.
			Eepon.Text = RstRslt.Fields(2).Value
			Eonoma.Text = RstRslt.Fields(3).Value
			EonomPat.Text = RstRslt.Fields(5).Value
			
			' The second item of the first status bar shows the trimmed Eepon and Eonoma joined by
			' a space.
			Main.StbarArray(0).Items(1).Text = "Εργ/νος:" & Trim(Eepon.Text) & " " & Trim(Eonoma.Text)
			
			' With mode 1, LoadKinErg gets True as its second argument and a calculation runs
			' right away. In the other mode it gets False, and LoadKinKin then loads the rest.
			If Ergasia(16) = 1 Then 'Νέα Εισαγωγή
				LoadKinErg(Kin, RstRslt, True, True, True, True, False)
				If Kin.Kapod = 8 Then 'Δελτία Εντολής Συντάξεων
					ErgKlash = False
					' ErgKlash is reset first so an earlier answer cannot carry over. The question
					' is asked only when IeisfTekm = 1, and the answer is then passed to CalcAPI.
					If Kin.IeisfTekm = 1 Then ErgKlash = (MsgBox("Χρήση ασφαλιστικής κλάσης εργαζόμενου;", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
					CalcAPI(Kin, True, ErgKlash, AnadrXeir)
				Else
					CalcMis(Kin, 1, False, True, False)
				End If
			Else
				LoadKinErg(Kin, RstRslt, False, True, True, True, False)
				If Kin.Kapod = 8 Then 'Δελτία Εντολής Συντάξεων
					ErgKlash = False
					' In this branch the answer is only stored in ErgKlash, and no calculation
					' here uses it.
					If Kin.IeisfTekm = 1 Then ErgKlash = (MsgBox("Χρήση ασφαλιστικής κλάσης εργαζόμενου;", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
				End If
				' The seventh argument is the Boolean result of Kin.Kapod = 0, so it changes with
				' the loaded record.
				LoadKinKin(Kin, False, True, False, True, False, Kin.Kapod = 0, False, True)
				' The message is shown but loading goes on. FixLocks needs OthPrg = 0 in
				' LockNotOth, so such a record ends up with its fields locked.
				If Kin.OthPrg = 1 Then 'Υπάρχει άλλο πρόγραμμα
					ErrMess(130, "", "", 0)
				End If
				' In the standard QBColor palette, 10 is light green and 12 is light red, so the
				' label shows whether Klockrec is 0.
				If Kin.Klockrec = 0 Then
                    WarnLbl.BackColor = System.Drawing.ColorTranslator.FromOle(QBColor(10))
                Else
                    WarnLbl.BackColor = System.Drawing.ColorTranslator.FromOle(QBColor(12))
                End If
			End If
			
			' Both paths end here, so the form always reflects Kin after a successful lookup.
			LoadKinToFrm()
			
			If Ergasia(16) = 1 Then ShowErgMess()
			
		Else
			' When no row matches, the boxes are cleared the same way as for a blank key, and Kin
			' is left as it was.
			Ecode.Text = ""
			Eepon.Text = ""
			Eonoma.Text = ""
			EonomPat.Text = ""
		End If
		
        ' The recordset is closed here only when its Source is blank. Otherwise it stays open
        ' until the next call, where the first Close under Resume Next handles it.
        If Trim(RstRslt.Source) = "" Then RstRslt.Close()
		
		On Error GoTo 0
		Exit Sub
		
Err: 
		' The error's description is shown in a critical message box, and the routine leaves
		' without closing the recordset. The next call's first Close deals with it.
		MsgBox(Information.Err.Description, MsgBoxStyle.Critical)
		Exit Sub
	End Sub
	
End Class
