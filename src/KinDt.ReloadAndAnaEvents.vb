' Event handlers for a payroll entry form built around the shared record Kin. Most handlers copy
' the form into Kin with LoadFrmToKin, run a calculation from LbCalcMis, then repaint with
' LoadKinToFrm and flag the record with RecChanged. That order matters: calculating before
' LoadFrmToKin would ignore the user's edits, and skipping LoadKinToFrm would leave stale figures
' on screen. KanaPage selects which yearly row the Y* boxes edit, with -1 meaning none. The reload
' buttons rebuild Kin from the Ergaz table while keeping LastUpd when Ergasia(16) is 2.
Option Strict Off
Option Explicit On
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Shows a popup with eight pipe-separated entries; PopSelected is the 1-based choice, and 0
	''' returns at once. Each case prints one report for this single Ccode, passed as both the from
	''' and the to code.
	''' </summary>
	Private Sub PrtBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrtBut.Click
		Dim EntyForm As New Entypa
		'First Show PopUp
		Lbmodule.PopStr = "Μισθοδοτική Κατάσταση|Αποδείξεις Πληρωμών|Λογιστικό Αρθρο|Κατάσταση Πληρωμών|" & "Κατάσταση Αποδοχών|Καρτέλλα Ασθενειών|Καρτέλλα|Εξοδος|"
		LbPopUp.ShowDialog()
		If Lbmodule.PopSelected = 0 Then Exit Sub
		Select Case Lbmodule.PopSelected
			Case 1
				' Year and month come from the text boxes through Val, not from Kin, and the month
				' is passed as both bounds, so only one month is printed.
				LbEktyp.PrtMisthKat(Kin.Ccode, Kin.Ccode, "", "", "", "", "", "", "", Val(Ketos.Text), Val(Kmonth.Text), Val(Kmonth.Text), "(0,1,2,3,4,5,6,7,8)", 1, True, False, False, True, False, False, False, "", 1, New String(" "c, 4), New String(Chr(255), 4), New String("*"c, 4), True, False, False, 0, False, "")
				
			Case 2
				' Needs a non-blank company code. The Lbprog.Ent* settings below are filled before
				' the Entypa form is shown.
				If Trim(Kin.Ccode) = "" Then Exit Sub
				Lbprog.EntEmp = False
				Lbprog.EntEle = False
				Lbprog.EntPageNo = 1
				Lbprog.EntJpg = True
				Lbprog.EntSel = 2
				Lbprog.EntAnt = 1
				Lbprog.EntShow = True
				Lbprog.EntAnal = True
				Lbprog.EntChgPg = True
				Lbprog.EntParat = False
				Lbprog.EntTaxin = 0 'Kinisi Mitroou
				Lbprog.EntKK = "" 'Eidos Episkepsis Ergazomenos
				Lbprog.EntRedSymb = False 'Kokkino as'
				Lbprog.EntProkat = False 'Προκαταβολή
				Lbprog.EntPdf = False 'Εξαγωγή se Pdf
				Lbprog.EntApodEpil = "111111111" 'Epilogi Apodoxon
				Lbprog.EntPrtGen = False
				Dim EntOria1, EntOria2, EntOria3 As String : EntOria1 = "" : EntOria2 = "" : EntOria3 = ""
				' FixOria is called with 4 and then 10, and the three strings are concatenated
				' each time. They are reset between calls so the second call starts from empty
				' strings, as the first did.
				Call LbEktyp.FixOria(EntOria1, EntOria2, EntOria3, 4)
				Lbprog.EntYpo = EntOria1 & EntOria2 & EntOria3
				EntOria1 = "" : EntOria2 = "" : EntOria3 = ""
				Call LbEktyp.FixOria(EntOria1, EntOria2, EntOria3, 10)
				Lbprog.EntRst = "^" & EntOria1 & EntOria2 & EntOria3
				' Pads the code to ten characters, e.g. "123" becomes "123" followed by seven
				' spaces.
				Lbprog.EntRec = Kin.Ccode & New String(" "c, 10 - Len(Kin.Ccode))
				Lbprog.EntEtos(0) = Kin.Ketos : Lbprog.EntApo = Kin.Kmonth
				' From and to month are equal, so the range covers one month.
				Lbprog.EntEos = Lbprog.EntApo
				Lbprog.EntOikodom = False
				
				' Opened modeless as a child of Main, so the handler returns while that form stays
				' open.
				EntyForm.MdiParent = Main
				EntyForm.Show()
				
			Case 3
				Call LbEktyp.PrtLogArth(Kin.Ccode, Kin.Ccode, "", "", "", "", "", "", "", Kin.Ketos, Kin.Kmonth, Kin.Kmonth, 9, True, False, True, False, False, False, "", False, "", False, "", False, False, True, False, False, False, True)
				
			Case 4
				LbEktyp.PrtKartPlhr(Kin.Ccode, Kin.Ccode, "", Kin.Ketos, Kin.Kmonth, Kin.Kmonth, "(0,1,2,3,4,5,6,7,8)", "", "", "", True, "", "", "", False, True, False, False)
			Case 5
				' Unlike cases 1, 3 and 4, this passes the year as both bounds and months 1 to 12,
				' so it covers the whole year.
				LbEktyp.PrtKatApod(Kin.Ccode, Kin.Ccode, "", Kin.Ketos, Kin.Ketos, 1, 12, -1, "", "", "", "", "", "")
			Case 6
				' The last argument is a condition string that limits the sick-leave card to this
				' employee's Ecode.
				LbEktyp.PrtAsthErg(Kin.Ccode, Kin.Ketos, Kin.Kmonth, "Ergaz.Ecode='" & Kin.Ecode & "'")
			Case 7
				Call LbEktyp.PrtKartela(RstRslt, False, Kin.Ketos, Kin.Ketos, 1, 12, Cepon.Text)
			' The last entry does nothing, so choosing it just closes the popup.
			Case 8
		End Select
	End Sub
	
	''' <summary>
	''' Both lock combos go back to index 0 before recalculating, so the new results are not held
	''' back.
	''' </summary>
	Private Sub ReCalcBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReCalcBut.Click
		'Epanadimiourgia
		Klockrec.SelectedIndex = 0 : KlockApd.SelectedIndex = 0
		Call LoadFrmToKin()
		
		' Kapod 8, or a nonzero Kprim or Kisol, goes to CalcAPI; every other case uses the
		' ordinary CalcMis.
		If Kin.Kapod = 8 Or Kin.Kprim <> 0 Or Kin.Kisol <> 0 Then 'Calc_Mis API
			' ErgKlash is reset on every click so an earlier answer does not carry over; the
			' question is asked only when Kapod is 8 and IeisfTekm is 1.
			ErgKlash = False
			If Kin.Kapod = 8 And Kin.IeisfTekm = 1 Then ErgKlash = (MsgBox("Χρήση ασφαλιστικής κλάσης εργαζόμενου;", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes)
			Call LbCalcMis.CalcAPI(Kin, True, ErgKlash, AnadrXeir)
		Else 
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
		End If
		
		Call LoadKinToFrm()
	End Sub
	
	''' <summary>
	''' Rebuilds Kin from the employee's Ergaz row, then recomputes days, hours and pay. Single
	''' quotes in the keys are doubled so they stay inside the SQL literals.
	''' </summary>
	Private Sub ReLoadBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReLoadBut.Click
		'Epanadimiourgia
		Dim ErgRst As New ADODB.Recordset
		Klockrec.SelectedIndex = 0 : KlockApd.SelectedIndex = 0
		Dim LastUpd As Date
		' LastUpd is saved here and restored after the reload, so reloading does not change the
		' last-update value when Ergasia(16) is 2.
		If Lbprog.Ergasia(16) = 2 Then LastUpd = Kin.LastUpd
		Call LoadFrmToKin()
		Call ErgRst.Open("Select * From Ergaz Where Ecode='" & Replace(Ecode.Text, "'", "''") & "' And Ccode='" & Replace(Ccode.Text, "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenUnspecified, ADODB.LockTypeEnum.adLockReadOnly, ADODB.CommandTypeEnum.adCmdText)
		' With no matching row, Kin keeps the form values; locks are still fixed and the form
		' repainted.
		If ErgRst.RecordCount > 0 Then
			Call Lbprog.LoadKinErg(Kin, ErgRst, True, True, True, True, False)
			' Day recalculation is skipped for Kapod 0 and 8; CalcMis below still runs for them.
			If Kin.Kapod <> 0 And Kin.Kapod <> 8 Then
				Call CalcAdia20()
				Dim Adeia, AdeiaM As Integer
                ' The second-to-last flag is true unless the year is 2021 and Cadia20 is nonzero.
                LbCalcMis.CalcDays(Kin, Adeia, AdeiaM, True, False, True, True, False, True, (Kin.Ketos <> 2021) Or (Lbprog.GlComp.Cadia20 = 0), False)

                Dim AsDays = Adeia
                ' For Kapod 3, 4, 6 and 7, days are rebuilt as a base plus the leave days: EaHmer
                ' for Kapod 3, AdHmer for the others. For example, AdHmer 20000 plus AsDays 5000
                ' with Ipenth set gives 20000 + 6000 = 26000.
                If Kin.Kapod = 3 Or Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then
                    If AdHmer <> 0 Then
                        Kadeia.Item(0).Text = ""
                        Kadeia.Item(1).Text = ""
                    End If
                    ' The old days and hours are kept so the hours can be scaled to the new days.
                    Dim EtoHmer, EtoHour As Long
                    EtoHmer = Kin.Khmeres : EtoHour = Kin.Khour
                    If Kin.Kapod <> 3 And AdHmer <> 0 Then
                        Kin.Khmeres = AdHmer + AsDays * IIf(Kin.Ipenth, 1.2, 1)
                        ' A negative total clamps both days and hours to 0.
                        If Kin.Khmeres < 0 Then
                            Kin.Khmeres = 0
                            Kin.Khour = 0
                        End If
                    End If
                    If Kin.Kapod = 3 And EaHmer <> 0 Then
                        Kin.Khmeres = EaHmer + AsDays
                        If Kin.Khmeres < 0 Then
                            Kin.Khmeres = 0
                            Kin.Khour = 0
                        End If
                    End If
                    ' Example: old days 20000 with 160 hours, new days 25000, gives 160 × 1.25 =
                    ' 200 hours. With old days 0, the base pair (EaHmer/EaHour or AdHmer/AdHour)
                    ' is used as the ratio instead.
                    If EtoHmer <> 0 Then
                        Kin.Khour = EtoHour * (Kin.Khmeres / EtoHmer) 'Replace lose hours proportionally
                    Else
                        If Kin.Kapod = 3 Then
                            If EaHmer <> 0 Then Kin.Khour = EaHour * (Kin.Khmeres / EaHmer)
                        Else
                            If AdHmer <> 0 Then Kin.Khour = AdHour * (Kin.Khmeres / AdHmer)
                        End If
                    End If
                End If
                ' If the leave days divided by 1000 equal CountHmerol, days are set to 25000. For
                ' example, AsDays 22000 with a count of 22 gives 25000.
                If Kin.IypalOrom = 1 And Kin.Is4d40h And Kin.Khmeres < 25000 Then
                    If AsDays / 1000 = Lbprog.CountHmerol(Kin) Then Kin.Khmeres = 25000
                End If
                ' MaxAdHm follows the days only for Kapod 4, 6 and 7, and is never left negative.
                If Kin.Kapod = 4 Or Kin.Kapod = 6 Or Kin.Kapod = 7 Then MaxAdHm = Kin.Khmeres
                If MaxAdHm < 0 Then MaxAdHm = 0
                
				' CalcHmAsf runs only after the days are settled.
				Call LbCalcMis.CalcHmAsf(Kin)
			End If
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
		End If : ErgRst.Close()
		If Lbprog.Ergasia(16) = 2 Then Kin.LastUpd = LastUpd
		' FixLocks runs before the repaint so the lock combos reflect the reloaded record.
		Call FixLocks()
		Call LoadKinToFrm()
		ErgRst = Nothing
	End Sub
	
	''' <summary>
	''' Refreshes only fund codes and insurance fields from Ergaz, then spreads the yearly amounts
	''' across the entries and recomputes pay.
	''' </summary>
	Private Sub ReloadTam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReloadTam.Click
		Dim ErgRst As New ADODB.Recordset
		Dim LastUpd As Date
		Dim nJ As Byte
		Dim nAx, nMn As Byte
		Dim EtamKin(1) As Integer
		Dim EtamKinEll As Integer
		Dim SumPos(1) As Integer
		Klockrec.SelectedIndex = 0 : KlockApd.SelectedIndex = 0
		If Lbprog.Ergasia(16) = 2 Then LastUpd = Kin.LastUpd
		Call LoadFrmToKin()
		Call ErgRst.Open("Select EtamCod,Eeidasf,Ekad,EkadEid From Ergaz Where Ecode='" & Replace(Ecode.Text, "'", "''") & "' And Ccode='" & Replace(Ccode.Text, "'", "''") & "'", Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
		
		If ErgRst.RecordCount > 0 Then
			' Kfmy(0), Kfmy(1) and KeisfAll are saved here and restored at the end, so this reload
			' leaves them unchanged.
			EtamKin(0) = Kin.Kfmy(0)
			EtamKin(1) = Kin.Kfmy(1)
			EtamKinEll = Kin.KeisfAll
			Kin.IeidAsf = ErgRst.Fields(1).Value
			Kin.Ikad = ErgRst.Fields(2).Value
			Kin.IkadEid = ErgRst.Fields(3).Value
			For nJ = 0 To 11
				' EtamCod holds twelve 4-character codes side by side; entry nJ uses characters
				' nJ*4+1 to nJ*4+4, e.g. nJ=2 uses characters 9 to 12.
				Kin.KtamCod(nJ) = Trim(Mid(ErgRst.Fields(0).Value, nJ * 4 + 1, 4)) 'Find Tam from Tameio in Ergaz
				Call Lbprog.LoadKinTam(Kin, nJ)
			Next 'Search for All Tameia in Ergaz
			Call LbCalcMis.CalcMis(Kin, 0, False, True, False) 'Load Yearly Data 
			SumPos(0) = 0 : SumPos(1) = 0
			' The column totals of Kposost become the denominators of the shares below.
			For nMn = 0 To 11 'Gia ola ta mhnes sumposost ergazomenou
				SumPos(0) = SumPos(0) + Kin.Kposost(nMn, 0)
				SumPos(1) = SumPos(1) + Kin.Kposost(nMn, 1)
			Next nMn
			' For each of the 18 rows, the same-index Y amounts are first subtracted from KergazAx
			' and KergodAx column 0.
			For nMn = 0 To 11 'Afairw tis Yearly Protaseis
				For nAx = 0 To 17
					If Kin.YergazAx(nAx, nMn) Then
						Kin.KergazAx(nMn, 0) = Kin.KergazAx(nMn, 0) - Kin.YergazAx(nAx, nMn)
						Kin.KergodAx(nMn, 0) = Kin.KergodAx(nMn, 0) - Kin.YergodAx(nAx, nMn)
					End If
				Next nAx
			Next nMn
			' Then all twelve Y amounts of each row are added back, weighted by the entry's share.
			' For example, Kposost(nMn,0) 30 out of SumPos(0) 120 adds each YergazAx at a quarter.
			' Entries whose two percentages add to zero get nothing.
			For nMn = 0 To 11
				For nAx = 0 To 17
					For nJ = 0 To 11
						If Kin.Kposost(nMn, 0) + Kin.Kposost(nMn, 1) Then
							If Kin.YergazAx(nAx, nJ) Then
								Kin.KergazAx(nMn, 0) = Kin.KergazAx(nMn, 0) + Kin.YergazAx(nAx, nJ) * (Kin.Kposost(nMn, 0) / SumPos(0))
								Kin.KergodAx(nMn, 0) = Kin.KergodAx(nMn, 0) + Kin.YergodAx(nAx, nJ) * (Kin.Kposost(nMn, 1) / SumPos(1))
							End If
						End If
					Next nJ
				Next nAx
			Next nMn
			
			' Clears all 60 A* slots; Atype -1 marks a slot as unused.
			For nMn = 0 To 59
				Kin.Atype(nMn) = -1 'Midenismos Positivwn tis etaples
				Kin.Adays(nMn) = 0
				Kin.Ahmer(nMn) = 0
				Kin.Aapod(nMn) = 0
				Kin.AergazAx(nMn) = 0
				Kin.AergodAx(nMn) = 0
				Kin.Aeee(nMn) = 0
				Kin.Amee(nMn) = 0
				Kin.Akyriak(nMn) = 0
				Kin.Apaket(nMn) = ""
				Kin.Aepik(nMn) = 0
				Kin.Aapo(nMn) = ""
				Kin.Aeos(nMn) = ""
			Next
			Dim Counter As Byte : Counter = 0
			' CalcApd runs only for entries with fund "0001", and stops after five of them.
			For nMn = 0 To 11 'Kanonika apodoxes
				If Kin.Ktameio(nMn) = "0001" Then
					Call LbCalcMis.CalcApd(Kin, nMn)
					Counter = Counter + 1
					If Counter >= 5 Then Exit For
				End If
			Next
			Dim EpidonMainErg As Boolean : EpidonMainErg = False
			' Only the first four KposEpid pairs are checked; any nonzero pair counts.
			For nMn = 0 To 3 'Check for main erg epidomata
				If Kin.KposEpid(0, nMn) + Kin.KposEpid(1, nMn) Then EpidonMainErg = True
			Next nMn
			For nMn = 0 To 11
				' Entries with a blank fund code get both KposAxia values zeroed.
				If Trim(Kin.KtamCod(nMn)) = "" Then Kin.KposAxia(nMn, 0) = 0 : Kin.KposAxia(nMn, 1) = 0
			Next nMn
			' Kapod 8 takes CalcApdOAED instead of CalcEpidOAED, so at most one of the two runs.
			If Kin.Kepid <> "" And EpidonMainErg = True And Kin.Kapod <> 8 Then Call LbCalcMis.CalcEpidOAED(Kin, False)
			If Kin.Kapod = 8 Then Call LbCalcMis.CalcApdOAED(Kin) 'Epanafora apodoxon pragmatikis asf klasis gia epid asfalish OAED
			Kin.Kfmy(0) = EtamKin(0)
			Kin.Kfmy(1) = EtamKin(1)
			Kin.KeisfAll = EtamKinEll
		End If : ErgRst.Close()
		If Lbprog.Ergasia(16) = 2 Then Kin.LastUpd = LastUpd 'Keep original LastUpdate
		Call LoadKinToFrm()
		ErgRst = Nothing
	End Sub
	
	''' <summary>
	''' The form is committed to Kin before switching Ksymbpage, so edits survive the repaint;
	''' AsthBut does the same with page 1.
	''' </summary>
	Private Sub TaktBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TaktBut.Click
		Call LoadFrmToKin()
		Ksymbpage = 0 : Call LoadKinToFrm()
	End Sub
	
	Private Sub AsthBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AsthBut.Click
		Call LoadFrmToKin()
		Ksymbpage = 1 : Call LoadKinToFrm()
	End Sub
	
	Private Sub TraceBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TraceBut.Click
		TraceFrm.ShowDialog()
	End Sub
	
	''' <summary>
	''' Selecting the whole text on Enter lets typing replace the value; the other _Enter handlers
	''' do the same.
	''' </summary>
	Private Sub Yaxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yaxia.Enter
		Dim Index As Short = Yaxia.GetIndex(eventSender)
		Yaxia(Index).SelectionStart = 0
		Yaxia(Index).SelectionLength = Yaxia(Index).MaxLength
	End Sub
	
	''' <summary>
	''' With no yearly page selected (KanaPage -1), nothing is compared or saved.
	''' </summary>
	Private Sub Yaxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yaxia.Leave
		Dim Index As Short = Yaxia.GetIndex(eventSender)
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Yaxia(Index), 2, True)
		' The box is normalized to two decimals and compared in cents, e.g. "12.34" gives 1234.
		' Only when the page has a nonzero Yetos does it lock the record and reload results;
		' either way it repaints and marks the record changed.
		If Lbmodule.RoundNum(Yaxia(Index).Text * 100, 0) <> Kin.Yaxia(KanaPage, Index) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub IepidAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IepidAxia.Enter
		Dim Index As Short = IepidAxia.GetIndex(eventSender)
		IepidAxia(Index).SelectionStart = 0
		IepidAxia(Index).SelectionLength = IepidAxia(Index).MaxLength
	End Sub
	
	Private Sub IepidAxia_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IepidAxia.Leave
		Dim Index As Short = IepidAxia.GetIndex(eventSender)
		Call Lbmodule.FixNumTxt(IepidAxia(Index), 2, True)
		' Unlike the Y* boxes, this does not depend on KanaPage and always runs CalcMis on a
		' change.
		If Lbmodule.RoundNum(CDbl(IepidAxia(Index).Text) * 100, 0) <> Kin.IepidAxia(Index) Then
			Call LoadFrmToKin()
			' With IypalOrom 6, the value is copied to KepidAxia and CalcHmErg runs before
			' CalcMis.
			If Kin.IypalOrom = 6 Then Kin.KepidAxia(Index) = Kin.IepidAxia(Index) : Call LbCalcMis.CalcHmErg(Kin) 'Epid Ensim
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub YpoEpil_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YpoEpil.Click
		' Forwards an F3 key press to the form's KeyDown handler, only when Scomp is not blank.
		If Trim(Lbmodule.Scomp) <> "" Then Call KinDt_KeyDown(Me, New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F3))
	End Sub
	
	Private Sub Ysapod_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ysapod.Enter
		Dim Index As Short = Ysapod.GetIndex(eventSender)
		Call LoadFrmToKin()
		' The current page is committed before KanaPage changes; reversing the order would save
		' the old page's edits into the new page.
		KanaPage = Index : Call LoadKinToFrm()
	End Sub
	
	Private Sub Ysposo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ysposo.Enter
		Ysposo.SelectionStart = 0
		Ysposo.SelectionLength = Ysposo.MaxLength
	End Sub
	
	''' <summary>
	''' Same pattern as Yaxia_Leave: compare in cents, and reload results only for a page with a
	''' nonzero year.
	''' </summary>
	Private Sub Ysposo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ysposo.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Ysposo, 2, True)
		If Lbmodule.RoundNum(CDbl(Ysposo.Text) * 100, 0) <> Kin.Ysposo(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If

	End Sub
	
	Private Sub YergazAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YergazAx.Enter
		Dim Index As Short = YergazAx.GetIndex(eventSender)
		YergazAx(Index).SelectionStart = 0
		YergazAx(Index).SelectionLength = YergazAx(Index).MaxLength
	End Sub
	
	Private Sub YergazAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YergazAx.Leave
		Dim Index As Short = YergazAx.GetIndex(eventSender)
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(YergazAx(Index), 2, True)
		If Lbmodule.RoundNum(CDbl(YergazAx(Index).Text) * 100, 0) <> Kin.YergazAx(KanaPage, Index) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub YergodAx_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YergodAx.Enter
		Dim Index As Short = YergodAx.GetIndex(eventSender)
		YergodAx(Index).SelectionStart = 0
		YergodAx(Index).SelectionLength = YergodAx(Index).MaxLength
	End Sub
	
	Private Sub YergodAx_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YergodAx.Leave
		Dim Index As Short = YergodAx.GetIndex(eventSender)
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(YergodAx(Index), 2, True)
		If Lbmodule.RoundNum(CDbl(YergodAx(Index).Text) * 100, 0) <> Kin.YergodAx(KanaPage, Index) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub Ymisthos_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ymisthos.Enter
		Ymisthos.SelectionStart = 0
		Ymisthos.SelectionLength = Ymisthos.MaxLength
	End Sub
	
	Private Sub Ymisthos_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Ymisthos.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Ymisthos, 2, True)
		If Lbmodule.RoundNum(CDbl(Ymisthos.Text) * 100, 0) <> Kin.Ymisthos(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub Yfmy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yfmy.Enter
		Yfmy.SelectionStart = 0
		Yfmy.SelectionLength = Yfmy.MaxLength
	End Sub
	
	''' <summary>
	''' Unlike the other Y* boxes, this neither reloads results nor repaints unless the page has a
	''' nonzero year.
	''' </summary>
	Private Sub Yfmy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yfmy.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Yfmy, 2, True)
		If Lbmodule.RoundNum(CDbl(Yfmy.Text) * 100, 0) <> Kin.Yfmy(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin() : Call LoadKinToFrm()
			End If
			Call RecChanged(True)
		End If
	End Sub
	
	Private Sub Yaxia3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yaxia3.Enter
		Yaxia3.SelectionStart = 0
		Yaxia3.SelectionLength = Yaxia3.MaxLength
	End Sub
	
	Private Sub Yaxia3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yaxia3.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Yaxia3, 2, True)
		If Lbmodule.RoundNum(CDbl(Yaxia3.Text) * 100, 0) <> Kin.Yaxia3(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub YprosDoro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YprosDoro.Enter
		YprosDoro.SelectionStart = 0
		YprosDoro.SelectionLength = YprosDoro.MaxLength
	End Sub
	
	Private Sub YprosDoro_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YprosDoro.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(YprosDoro, 2, True)
		If Lbmodule.RoundNum(CDbl(YprosDoro.Text) * 100, 0) <> Kin.YprosDoro(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm() : Call RecChanged(True)
		End If
	End Sub
	
	Private Sub Yeee_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yeee.Enter
		Yeee.SelectionStart = 0
		Yeee.SelectionLength = Yeee.MaxLength
	End Sub
	
	Private Sub Yeee_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Yeee.Leave
		If KanaPage = -1 Then Exit Sub
		Call Lbmodule.FixNumTxt(Yeee, 2, True)
		If Lbmodule.RoundNum(CDbl(Yeee.Text) * 100, 0) <> Kin.Yeee(KanaPage) Then
			If Kin.Yetos(KanaPage) <> 0 Then
				Klockrec.SelectedIndex = 1
				Call LoadFrmToKin()
				Call LbCalcMis.LoadResults(Kin)
			End If
			Call LoadKinToFrm()
			Call RecChanged(True)
		End If

	End Sub
	
	Private Sub IasfKlash_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IasfKlash.Enter
		IasfKlash.SelectionStart = 0
		IasfKlash.SelectionLength = IasfKlash.MaxLength
	End Sub
	
	Private Sub IasfKlash_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IasfKlash.Leave
		Call Lbmodule.FixNumTxt(IasfKlash, 0, False)
		' Only classes 1 to 30 are kept; 0 or anything above 30 resets the box to 0 and the amount
		' to "0.00".
		If Val(IasfKlash.Text) > 30 Or Val(IasfKlash.Text) = 0 Then
			IasfKlash.Text = "0"
			Iklash.Text = "0.00"
		End If
		If Val(IasfKlash.Text) <> Kin.IasfKlash Then
			' Row 0 of Klash applies before month Klashmon, or always when Klashmon is 0; row 1
			' applies from that month on. For example, Klashmon 7 and month 5 use row 0. The table
			' value is divided by 100.
			If Val(Kmonth.Text) < Lbprog.GlParam.Klashmon Or Lbprog.GlParam.Klashmon = 0 Then
				Iklash.Text = Lbprog.GlParam.Klash(0, Val(IasfKlash.Text)) / 100
			Else
				Iklash.Text = Lbprog.GlParam.Klash(1, Val(IasfKlash.Text)) / 100
			End If
			Call LoadFrmToKin()
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
			Call LoadKinToFrm()
			Call RecChanged(True)
		End If
	End Sub
	
	Private Sub Itekna_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Itekna.Enter
		Itekna.SelectionStart = 0
		Itekna.SelectionLength = Itekna.MaxLength
	End Sub
	
	Private Sub Itekna_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Itekna.Leave
		Call Lbmodule.FixNumTxt(Itekna, 0, False)
		' Whole-number fields such as this and IasfHm recompute pay only when the value differs
		' from Kin.
		If Val(Itekna.Text) <> Kin.Itekna Then
			Call LoadFrmToKin()
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
			Call LoadKinToFrm()
			Call RecChanged(True)
		End If
	End Sub
	
	Private Sub IsyntFmy_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IsyntFmy.Enter
		IsyntFmy.SelectionStart = 0
		IsyntFmy.SelectionLength = IsyntFmy.MaxLength
	End Sub
	
	Private Sub IsyntFmy_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IsyntFmy.Leave
		Call Lbmodule.FixNumTxt(IsyntFmy, 2, False)
		' Two decimals, compared in cents, as in the Y* boxes.
		If Lbmodule.RoundNum(CDbl(IsyntFmy.Text) * 100, 0) <> Kin.IsyntFmy Then
			Call LoadFrmToKin()
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
			Call LoadKinToFrm()
			Call RecChanged(True)
		End If
	End Sub
	
	Private Sub IasfHm_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IasfHm.Enter
		IasfHm.SelectionStart = 0
		IasfHm.SelectionLength = IasfHm.MaxLength
	End Sub
	
	Private Sub IasfHm_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles IasfHm.Leave
		Call Lbmodule.FixNumTxt(IasfHm, 0, False)
		If Val(IasfHm.Text) <> Kin.IasfHm Then
			Call LoadFrmToKin()
			Call LbCalcMis.CalcMis(Kin, 1, False, True, False)
			Call LoadKinToFrm()
			Call RecChanged(True)
		End If
	End Sub
	
	Private Sub YepidAxia_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles YepidAxia.Enter
		Dim Index As Short = YepidAxia.GetIndex(eventSender)
		YepidAxia(Index).SelectionStart = 0
		YepidAxia(Index).SelectionLength = YepidAxia(Index).MaxLength
	End Sub
End Class
