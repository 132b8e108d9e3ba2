' Spreads one Kinrec's pay amounts, contributions, EEE and Mee values and date ranges over the
' numbered slots of the module-level Apd arrays for the package column chosen by Index. KApod
' picks the path: 8 fills slot Deikt from the anadrom amounts, 1, 2, 3, 10 and 11 build slot Deikt
' from salary and extras, and every other value also splits sickness, KFE, commission,
' balance-sheet and builder parts into fixed slots. The contributions for slot Deikt and slots 4,
' 15, 17 and 18 are handed out through repeated CheckYpolEisf calls, and any remainder goes to the
' first slot that has an amount. The method reads module state (Deikt, Plafon, PosTam, Sasth1,
' Sasth2, Skin, Sdates, Hmerom), which must be set before the call, and it overwrites the module
' variable KinDays.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.DateAndTime
Imports VB6 = Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Module LbCalcMis
	
	''' <summary>
	''' Index selects the column of the per-package arrays (Kpaket, KergazAx, KergodAx, Kposost,
	''' Kconst). Slot Deikt receives the main amount, and fixed slots 4, 7 to 12, 14, 15, 17 and 18
	''' receive the split-off parts, so Apd must be cleared by the caller beforehand because several
	''' slots are only added to.
	''' </summary>
	Private Sub CalcApdPlafon(ByRef Kin As Lbprog.Kinrec, ByVal Index As Byte) 'Ypologismos Apodhmon gia Meiwmena kataxwrhmena Triwrh
		Dim LimitMes As Integer
		' Working remainder of the two contribution columns: index 0 comes from KergazAx and index
		' 1 from KergodAx.
		Dim eisf(1) As Integer
		If Kin.KDays = 0 Then 
			' Khmeres is held in thousandths and each KdtAsth in tenths. For example, Khmeres
			' 25000 and KdtAsth(0) 30 give 25 + 3 = 28 days, used later to share EEE.
			KinDays = Math.Round(Kin.Khmeres / 1000, 5) + Kin.KdtAsth(0) / 10 + Kin.KdtAsth(1) / 10 + Kin.KdtAsth(2) / 10 + Kin.KdtAsth(3) / 10 + Kin.KdtAsth(4) / 10 + Kin.KdtAsth(5) / 10
		Else 
			KinDays = Kin.KDays
		End If
		Select Case Kin.KApod
			Case 8 'Μερος Ασφαλιστ. Συντάξεως εισπραξης 
				Apd.Types(Deikt) = 7 '"Μερ.Ασφ." 
				Apd.Apod(Deikt) = Kin.Kanadrom - Kin.KanNoEisf
				Apd.Eisf(Deikt, 0) = Kin.KergazAx(Index, 0)
				Apd.Eisf(Deikt, 1) = Kin.KergodAx(Index, 0)
				If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) = Kin.Keee
				Apd.Mee(Deikt) = RoundNum(Kin.Kmee(0) * PosTam, 0)
				' Builds a ddMMyyyy string from the first day of the start month. Month 3 of 2021
				' gives "01032021".
				Apd.Adate(Deikt) = "01" & IIf(Kin.KanMon(0) < 10, "0" & CStr(Kin.KanMon(0)), CStr(Kin.KanMon(0))) & CStr(Kin.KanEt(0))
				' The end date uses the last day of the end month, taken from GetMaxMonthDay.
				Apd.Edate(Deikt) = CStr(GetMaxMonthDay(Kin.KanEt(1), Kin.KanMon(1))) & IIf(Kin.KanMon(1) < 10, "0" & CStr(Kin.KanMon(1)), CStr(Kin.KanMon(1))) & CStr(Kin.KanEt(1))
			Case 1,2,3,10,11 '"Μερ.Εργα στις Ραφες",...	
				Apd.Apod(Deikt) = Kin.Kmisthos + Kin.KprosDoro
				For i = 0 To 28
					' Character i+2 of Kstype flags amount i, so i = 0 reads the second character.
					' Any amount whose flag is "Α" stays out of the total.
					If Mid(Kin.Kstype, i + 2, 1) <> "Α" Then Apd.Apod(Deikt) = Apd.Apod(Deikt) + Kin.Ksposo(i, 0)
					If i <= 4 Then
						If Kin.KepAsf(i) = 1 Then
							Apd.Apod(Deikt) = Apd.Apod(Deikt) + Kin.KepidAxia(i)
						End If
					End If
				Next 
				' Maps Kapod 10 to 1 and 11 to 2, and keeps 1 to 3 as they are.
				Apd.Types(Deikt) = IIf(Kin.Kapod >= 9, Kin.Kapod - 9, Kin.Kapod)
				' Ceiling is Plafon pro-rated by Khmeres/25000, so 12500 gives half of Plafon.
				' Above it the amount is rebuilt from the contributions: a sum of 1000 with rates
				' summing to 40000 gives 1000 × 25 = 25000.
				If Apd.Apod(Deikt) > RoundNum(Plafon * (Kin.Khmeres / 25000), 0) And (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1)) <> 0 Then Apd.Apod(Deikt) = RoundNum((Kin.KergazAx(Index, 0) + Kin.KergodAx(Index, 0)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
				Apd.Eisf(Deikt, 0) = Kin.KergazAx(Index, 0)
				Apd.Eisf(Deikt, 1) = Kin.KergodAx(Index, 0)
				If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) = Kin.KEEE
				Apd.Mee(Deikt) = RoundNum(Kin.Kmee(0) * PosTam, 0)
				' For KApod 2, each item with a zero Ktakt(i+12) is moved out of slot Deikt into
				' slot 17, because the loop above had added it to Deikt.
				If Kin.KApod = 2 Then 'Μερ.Εργα στις Ραφες        
					For i = 0 To 4
						If Kin.KepAsf(i) = 1 Then
							If Kin.Ktakt(i + 12) = 0 Then
								Apd.Apod(17) = Apd.Apod(17) + Kin.KepidAxia(i)
								Apd.Types(17) = 11
								Apd.Apod(Deikt) = Apd.Apod(Deikt) - Kin.KepidAxia(i)
							End If
						End If
					Next 
					eisf(0) = Kin.KergazAx(Index, 0) : eisf(1) = Kin.KergodAx(Index, 0)
					' Deikt is offered the contributions first and slot 17 second. Whatever is
					' still left in eisf after both calls is added to slot Deikt.
					CheckYpolEisf(Kin, eisf(0), eisf(1), Deikt, 25, 0, Index)
					CheckYpolEisf(Kin, eisf(0), eisf(1), 17, 25, 0, Index)
					If eisf(0) + eisf(1) <> 0 Then
						Apd.Eisf(Deikt, 0) = Apd.Eisf(Deikt, 0) + eisf(0)
						Apd.Eisf(Deikt, 1) = Apd.Eisf(Deikt, 1) + eisf(1)
						eisf(0) = 0 : eisf(1) = 0
					End If
				End If
			Case Else
				If Kin.Kapod = 0 Or Kin.Kapod = 9 Or Kin.Kapod = 6 Then
					If Kin.IypalOrom = 4 Then
						Apd.Adate(Deikt) = "01" & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & CStr(Kin.Ketos)
						Apd.Edate(Deikt) = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & IIf(Kin.Kmonth <= 9, "0" & CStr(Kin.Kmonth), CStr(Kin.Kmonth)) & CStr(Kin.Ketos)
					End If
					' No day count is given to a slot whose Paketo is "1720", here and in the
					' sickness split below.
					If Apd.Paketo(Deikt) <> "1720" Then Apd.Days(Deikt) = Kin.KDays 'ΜΟ 
					If Kin.Kapod = 0 Or Kin.Kapod = 9 Then
						Apd.Types(Deikt) = 0
					Else 
						' With KApod 6, type 5 is used when IergMonth is at most 100, otherwise
						' type 0.
						Apd.Types(Deikt) = IIf(Kin.IergMonth <= 100, 5, 0)
					End If
				End If
				If Sasth2 Then
					' These values are overwritten at the second loading of eisf further down
					' before they are read.
					eisf(0) = Kin.KergazAx(Index, 1) : eisf(1) = Kin.KergodAx(Index, 1)
					For i = 0 To 5
						If Kin.KdtAsth(i) Then
							Apd.Types(i + 7) = 6 '"Ασθένεια",...
							Apd.Hmer(i + 7) = Hmerom
							If Apd.Paketo(Deikt) <> "1720" Then
								' Sickness days share KDays by the sick tenths over Sdates
								' thousandths. KDays 25, KdtAsth 50 and Sdates 25000 give 25 ×
								' 5/25 = 5 days.
								If Sdates Then Apd.Days(i + 7) = RoundNum(Kin.KDays * (Kin.KdtAsth(i) / 10 / (Sdates / 1000)), 0)
								' The sick days are taken out of the main slot, which never goes
								' below zero.
								If Apd.Days(Deikt) < Apd.Days(i + 7) Then 
									Apd.Days(Deikt) = 0 
								Else
									Apd.Days(Deikt) = Apd.Days(Deikt) - Apd.Days(i + 7)
								End If
							End If
							' Amount, contributions and Mee of slots 7 to 12 are shared by
							' KprAsth(i)/Sasth2 and use the second column of KergazAx and
							' KergodAx.
							Apd.Apod(i + 7) = RoundNum(Skin * (Kin.KprAsth(i) / Sasth2), 0)
							If KinDays Then
								If (Kin.Kpaket(Index) < "023" OrElse Kin.Kpaket(Index) > "042") Then
									' EEE is shared by the sick days over KinDays, and the same
									' share is removed from slot Deikt.
									Apd.Eee(i + 7) = RoundNum(Kin.KEEE * (Apd.Days(i + 7) / KinDays), 0)
									Apd.Eee(Deikt) = Apd.Eee(Deikt) - Apd.Eee(i + 7)                            ' AA 1155
								End If
							End If
							Apd.Eisf(i + 7, 0) = RoundNum(Kin.KergazAx(Index, 1) * (Kin.KprAsth(i) / Sasth2), 0)
							Apd.Eisf(i + 7, 1) = RoundNum(Kin.KergodAx(Index, 1) * (Kin.KprAsth(i) / Sasth2), 0)
							' Mee is shared by this slot's part of the KergodAx column; it is
							' skipped when that column is zero to avoid dividing by zero.
							If Kin.KergodAx(Index, 1) <> 0 Then Apd.Mee(i + 7) = RoundNum(RoundNum(Kin.Kmee(1) * PosTam, 0) * (Apd.Eisf(i + 7, 1) / Kin.KergodAx(Index, 1)), 0)
							Apd.Adate(i + 7) = Kin.KasthDt(i * 2)
							Apd.Edate(i + 7) = Kin.KasthDt(i * 2 + 1)
						End If
					Next 
				End If
				Apd.Hmer(Deikt) = Hmerom
				If Kin.Kapod = 0 Or (Kin.IergMonth > 100 And Kin.Kapod = 6) Then 'ΜΟ 
					' Iproslipsi is yyyyMMdd. When its month and year are the processed ones, the
					' start date becomes ddMMyyyy, so "20230315" in month 3 of 2023 gives
					' "15032023". The next line does the same for the end date.
					If Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.KETOS Then Apd.Adate(Deikt) = Mid(Kin.Iproslipsi(0), 7, 2) & Mid(Kin.Iproslipsi(0), 5, 2) & Mid(Kin.Iproslipsi(0), 1, 4)
					If Val(Mid(Kin.Iapoxorisi(0), 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.KETOS Then Apd.Edate(Deikt) = Mid(Kin.Iapoxorisi(0), 7, 2) & Mid(Kin.Iapoxorisi(0), 5, 2) & Mid(Kin.Iapoxorisi(0), 1, 4)
				End If
				If Kin.Kapod = 9 Then
					If Val(Mid(Kin.IapEnerg, 5, 2)) = Kin.Kmonth And Val(Mid(Kin.IapEnerg, 1, 4)) = Kin.KETOS Then Apd.Adate(Deikt) = Mid(Kin.IapEnerg, 7, 2) & Mid(Kin.IapEnerg, 5, 2) & Mid(Kin.IapEnerg, 1, 4)
					If Val(Mid(Kin.Ienerg, 5, 2)) = Kin.Kmonth And Val(Mid(Kin.Ienerg, 1, 4)) = Kin.KETOS Then Apd.Edate(Deikt) = Mid(Kin.Ienerg, 7, 2) & Mid(Kin.Ienerg, 5, 2) & Mid(Kin.Ienerg, 1, 4)
				End If
				' For Ikad "0835" both dates are taken from the entry and exit dates whatever
				' month they fall in.
				If Kin.Kapod = 0 And Kin.Ikad = "0835" Then
					Apd.Adate(Deikt) = Mid(Kin.Iproslipsi(0), 7, 2) & Mid(Kin.Iproslipsi(0), 5, 2) & Mid(Kin.Iproslipsi(0), 1, 4)
					Apd.Edate(Deikt) = Mid(Kin.Iapoxorisi(0), 7, 2) & Mid(Kin.Iapoxorisi(0), 5, 2) & Mid(Kin.Iapoxorisi(0), 1, 4)
				End If
				' The main amount starts from salary plus KprosDoro; with IypalOrom 5, three
				' deductions follow.
				Apd.Apod(Deikt) = Kin.Kmisthos + Kin.KprosDoro
				If Kin.IypalOrom = 5 Then Apd.Apod(Deikt) = Apd.Apod(Deikt) - Kin.KergazXart - Kin.KergazOga - Kin.Kfmy(1)
				For i = 0 To 28
					If Mid(Kin.Kstype, i + 2, 1) <> "Α" Then Apd.Apod(Deikt) = Apd.Apod(Deikt) + Kin.Ksposo(i, 0)
					If i <= 11 Then
						' And binds before Or, so items 2 to 4 and 8 to 11 go to slot 15 and items
						' 0, 1 and 5 to 7 stay in slot Deikt.
						If i >= 2 And i <= 4 Or i >= 8 Then
							Apd.Apod(15) = Apd.Apod(15) + Kin.Kaxia(i)                               '"Αυξησεις σε παγιο/προσωπικ.διαφορα"
							Apd.Types(15) = 9
						Else
							Apd.Apod(Deikt) = Apd.Apod(Deikt) + Kin.Kaxia(i)
						End If
					End If
					If i <= 4 Then
						If Kin.KepAsf(i) = 1 Then  
							'ΚΦΕ ασφαλισμένου (ΚΦΕ κανονικά καταβάλλεται για ΔΥΟ μήνες και αν καλυφθεί μ' άλλον τρόπο δεν δικαιούται για δεύτερο
							If Kin.KepEfap(i) = 1 Then  
								Apd.Apod(18) = Apd.Apod(18) + Kin.KepidAxia(i)   '"Κ.Φ.Ε."
								If Kin.IypalOrom = 6 Then
									Apd.Hmer(18) = Hmerom
									Apd.Days(18) = Kin.KDays
									Apd.Types(18) = 13
								Else
									Apd.Types(18) = 12
								End If
								Apd.Adate(18) = Kin.Kefap(0) : Apd.Edate(18) = Kin.Kefap(1)
							Else
								If Kin.Ktakt(i + 12) = 0 Then
									Apd.Apod(17) = Apd.Apod(17) + Kin.KepidAxia(i)
									Apd.Types(17) = 11 '"Μερ.Αμοιβ.άγευστης αδειας"
								Else
									Apd.Apod(Deikt) = Apd.Apod(Deikt) + Kin.KepidAxia(i)
								End If
							End If
						End If
					End If
				Next 
				If Kin.Kprim Then
					Apd.Apod(14) = Kin.Kprim '"Προμηθεια"
					Apd.Types(14) = 8
					Apd.Adate(14) = "01" & IIf(Kin.KprMon(0) < 10, "0" & CStr(Kin.KprMon(0)), CStr(Kin.KprMon(0))) & CStr(Kin.KprEt(0))
					Apd.Edate(14) = CStr(GetMaxMonthDay(Kin.KprEt(1), Kin.KprMon(1))) & IIf(Kin.KprMon(1) < 10, "0" & CStr(Kin.KprMon(1)), CStr(Kin.KprMon(1))) & CStr(Kin.KprEt(1))
				End If
				If Kin.Kisol Then
					Apd.Apod(4) = Kin.Kisol
					Apd.Types(4) = 4 '"Ισολογισμιστης"
					Apd.Adate(4) = "01" & IIf(Kin.KisMon(0) < 10, "0" & CStr(Kin.KisMon(0)), CStr(Kin.KisMon(0))) & CStr(Kin.KisEt(0))
					Apd.Edate(4) = CStr(GetMaxMonthDay(Kin.KisEt(1), Kin.KisMon(1))) & IIf(Kin.KisMon(1) < 10, "0" & CStr(Kin.KisMon(1)), CStr(Kin.KisMon(1))) & CStr(Kin.KisEt(1))
				End If
				' The amount is rebuilt from the first contribution column: 1000 gives 1000 ×
				' 100/4 = 25000.
				If Kin.EergTyp >= 2 And Trim(Kin.Kpaket(Index)) = "499" Then Apd.Apod(Deikt) = Kin.KergazAx(Index, 0) * 100 / 4
				If Kin.EergTyp >= 2 And Trim(Kin.Kpaket(Index)) = "2190" Then '30% AMEA και αλλαγή πλαφόν ανά εξάμηνο 2023: 2000*1,3 = 2600, 2024: 2000*1,5=3000
					' And binds first, so this covers all of 2020 and 2021 and months 1 to 5 of
					' 2022. A contribution of 3250 gives 100000, and the next line divides by 3
					' from June 2022 on.
					If Kin.Ketos = 2020 Or Kin.Ketos = 2021 Or Kin.Ketos = 2022 And Kin.Kmonth <= 5 Then Apd.Apod(Deikt) = Kin.KergazAx(Index, 0) * 100 / 3.25
					If Kin.Ketos > 2022 Or Kin.Ketos = 2022 And Kin.Kmonth >= 6 Then Apd.Apod(Deikt) = Kin.KergazAx(Index, 0) * 100 / 3
				End If
				' Trim and the range test are string comparisons. Only the exact contribution
				' amounts listed set a fixed amount; any other amount leaves slot Deikt as
				' computed.
				If (Kin.EergTyp = 1 Or Kin.EergTyp = 2) And Trim(Kin.Kpaket(Index)) >= "4163" And Trim(Kin.Kpaket(Index)) <= "4168" Then '30% AMEA
					If Kin.Ketos = 2022 And Kin.Kmonth <= 5 Then
						Select Case Kin.KergazAx(Index, 0)
							Case 2100 : Apd.Apod(Deikt) = 64615
							Case 2550 : Apd.Apod(Deikt) = 78460
							Case 3050 : Apd.Apod(Deikt) = 93846
						End Select
					End If
					If Kin.Ketos > 2022 Or (Kin.Ketos = 2022 And Kin.Kmonth >= 6) Then
						Select Case Kin.KergazAx(Index, 0)
							Case 1950 : Apd.Apod(Deikt) = 65000
							Case 2350 : Apd.Apod(Deikt) = 78330
							Case 2800 : Apd.Apod(Deikt) = 93330
						End Select
					End If
				End If
				
				If Not (Kin.Kpaket(Index) >= "023" And Kin.Kpaket(Index) <= "042") Then Apd.Eee(Deikt) = Apd.Eee(Deikt) + Kin.KEEE
				eisf(0) = Kin.KergazAx(Index, 0) : eisf(1) = Kin.KergodAx(Index, 0)
				' Slot Deikt is served first with KDays and Sasth1, then slots 4, 15, 17 and 18 in
				' that order. Changing the order changes which slot receives the contributions.
				CheckYpolEisf(Kin, eisf(0), eisf(1), Deikt, Kin.KDays, Sasth1, Index)
				' Mee is shared by the slot's part of KergodAx. When EergTyp is 1 to 3, Kconst is
				' first taken out of that amount. Rounded Kmee × PosTam of 300, a slot share of
				' 200 and a base of 1000 give 60.
				If (Kin.KergodAx(Index, 0) - IIf(Kin.EergTyp >= 1 And Kin.EergTyp <= 3, Kin.Kconst(Index, 1), 0) <> 0 And Kin.Kmee(0) <> 0) Then Apd.Mee(Deikt) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(Deikt, 1) / (Kin.KergodAx(Index, 0) - IIf(Kin.EergTyp >= 1 And Kin.EergTyp <= 3, Kin.Kconst(Index, 1), 0))), 0)
				CheckYpolEisf(Kin, eisf(0), eisf(1), 4, 25, 0, Index)         '"Εργ.Συγκ-Αλλαγ."
				If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(4) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(4, 1) / Kin.KergodAx(Index, 0)), 0)
				CheckYpolEisf(Kin, eisf(0), eisf(1), 15, 25, 0, Index)         'Αναδρομικά
				If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(15) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(15, 1) / Kin.KergodAx(Index, 0)), 0)
				CheckYpolEisf(Kin, eisf(0), eisf(1), 17, 25, 0, Index)         'Αποζημειωση απλής αδειας
				If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(17) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(17, 1) / Kin.KergodAx(Index, 0)), 0)
				CheckYpolEisf(Kin, eisf(0), eisf(1), 18, 25, 0, Index)         'Αποζ.Αναρ.Λογω Αξιας
				If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(18) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(18, 1) / Kin.KergodAx(Index, 0)), 0)
				' Remainder handling: when fixed Kconst amounts exist and either the rates are
				' zero or EergTyp is 1 to 3, slot Deikt gets Kconst if that is smaller, otherwise
				' the whole rest. In either case this only happens when slot Deikt has an amount.
				If (eisf(0) + eisf(1)) <> 0 Then
					If (Kin.Kconst(Index, 0) + Kin.Kconst(Index, 1)) <> 0 And (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1) = 0 Or (Kin.EergTyp >= 1 And Kin.EergTyp <= 3)) Then
						If (Kin.Kconst(Index, 0) + Kin.Kconst(Index, 1)) < (eisf(0) + eisf(1)) Then
							If Apd.Apod(Deikt) Then
								Apd.Eisf(Deikt, 0) = Apd.Eisf(Deikt, 0) + Kin.Kconst(Index, 0)
								Apd.Eisf(Deikt, 1) = Apd.Eisf(Deikt, 1) + Kin.Kconst(Index, 1)
								eisf(0) = eisf(0) - Kin.Kconst(Index, 0) : eisf(1) = eisf(1) - Kin.Kconst(Index, 1)
							End If
						Else
							If Apd.Apod(Deikt) Then
								Apd.Eisf(Deikt, 0) = Apd.Eisf(Deikt, 0) + eisf(0)
								Apd.Eisf(Deikt, 1) = Apd.Eisf(Deikt, 1) + eisf(1)
								eisf(0) = 0 : eisf(1) = 0
							End If
						End If
					End If
					' Anything still left goes to slot 14 if it has an amount, else slot 4, else
					' the first nonzero slot from 0 to 18, and Mee for that slot is recomputed.
					If eisf(0) + eisf(1) Then
						If Apd.Apod(14) <> 0 Then
							Apd.Eisf(14, 0) = Apd.Eisf(14, 0) + eisf(0)
							Apd.Eisf(14, 1) = Apd.Eisf(14, 1) + eisf(1)
							If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(14) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(14, 1) / Kin.KergodAx(Index, 0)), 0)
						Else
							If Apd.Apod(4) <> 0 Then
								Apd.Eisf(4, 0) = Apd.Eisf(4, 0) + eisf(0)
								Apd.Eisf(4, 1) = Apd.Eisf(4, 1) + eisf(1)
								If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(4) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(4, 1) / Kin.KergodAx(Index, 0)), 0)
							Else
								For i = 0 To 18
									If Apd.Apod(i) <> 0 Then
										Apd.Eisf(i, 0) = Apd.Eisf(i, 0) + eisf(0)
										Apd.Eisf(i, 1) = Apd.Eisf(i, 1) + eisf(1)
										If Kin.KergodAx(Index, 0) <> 0 Then Apd.Mee(i) = RoundNum(RoundNum(Kin.Kmee(0) * PosTam, 0) * (Apd.Eisf(i, 1) / Kin.KergodAx(Index, 0)), 0)
										Exit For
									End If
								Next 
							End If
						End If
					End If
				End If
				' A main slot with an amount and contributions but no days is copied into slot 7,
				' and type -1 marks slot 0.
				If Apd.Days(0) = 0 And Apd.Apod(0) <> 0 And Apd.Eisf(0, 0) + Apd.Eisf(0, 1) <> 0 And Apd.Paketo(Deikt) <> "1720" Then 'an i mi kanwniki
					Apd.Apod(7) = Apd.Apod(7) + Apd.Apod(0) : Apd.Eisf(7, 0) = Apd.Eisf(7, 0) + Apd.Eisf(0, 0) : Apd.Eisf(7, 1) = Apd.Eisf(7, 1) + Apd.Eisf(0, 1)
					Apd.Types(0) = -1
				End If
				If Kin.Koikodom = 1 Then '"Οικόδομος",...
					' Each builder period i gets an Ohmeres(i)/Ohmeres(4) share of slot 0; the
					' shares are then taken off slot 0, so it absorbs the rounding. Ohmeres(1) 5
					' of 20 with 100000 gives 25000, leaving 75000.
					For i = 1 To 3
						If Kin.Ohmeres(i) Then
							Apd.Types(i) = 0 '"ΜΟ "
							Apd.Hmer(i) = Hmerom
							Apd.Days(i) = RoundNum(Apd.Days(0) * (Kin.Ohmeres(i) / Kin.Ohmeres(4)), 0)
							Apd.Apod(i) = RoundNum(Apd.Apod(0) * (Kin.Ohmeres(i) / Kin.Ohmeres(4)), 0)
							Apd.Eisf(i, 0) = RoundNum(Apd.Eisf(0, 0) * (Kin.Ohmeres(i) / Kin.Ohmeres(4)), 0)
							Apd.Eisf(i, 1) = RoundNum(Apd.Eisf(0, 1) * (Kin.Ohmeres(i) / Kin.Ohmeres(4)), 0)
							Apd.Adate(i) = Kin.Odiast(i * 2)
							Apd.Edate(i) = Kin.Odiast(i * 2 + 1)
						End If
					Next 
					Apd.Days(0) = Apd.Days(0) - Apd.Days(1) - Apd.Days(2) - Apd.Days(3)
					Apd.Apod(0) = Apd.Apod(0) - Apd.Apod(1) - Apd.Apod(2) - Apd.Apod(3)
					Apd.Eisf(0, 0) = Apd.Eisf(0, 0) - Apd.Eisf(1, 0) - Apd.Eisf(2, 0) - Apd.Eisf(3, 0)
					Apd.Eisf(0, 1) = Apd.Eisf(0, 1) - Apd.Eisf(1, 1) - Apd.Eisf(2, 1) - Apd.Eisf(3, 1)
					Apd.Adate(0) = Kin.Odiast(0)
					Apd.Edate(0) = Kin.Odiast(1)
				End If
		End Select
		If Kin.IypalOrom <> 3 And Kin.EergTyp = 0 Then
			' The rate sum is And-ed bitwise with Boolean -1 or 0, so the test passes only when
			' the sum is nonzero and all three conditions hold.
			If (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1)) And Kin.Kapod <> 8 And Kin.Kpaket(Index) <> "265" Then
				LimitMes = RoundNum((Apd.Eisf(Deikt, 0) + Apd.Eisf(Deikt, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
				' The amount is replaced by the one implied by contributions when they differ by
				' 41 to 99, when the implied amount is more than 40 higher, or whenever IypalOrom
				' is 4. Implied 25000 against 24950 replaces it; against 26000 it is kept.
				If (Math.Abs(Apd.Apod(Deikt) - LimitMes) > 40 And Math.Abs(Apd.Apod(Deikt) - LimitMes) < 100 Or LimitMes > Apd.Apod(Deikt) + 40) Or Kin.IypalOrom = 4 Then Apd.Apod(Deikt) = RoundNum((Apd.Eisf(Deikt, 0) + Apd.Eisf(Deikt, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
			End If
			If (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1)) And Kin.Kapod <> 8 And Kin.Kpaket(Index) <> "265" Then
				LimitMes = RoundNum((Apd.Eisf(14, 0) + Apd.Eisf(14, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
				If (Math.Abs(Apd.Apod(14) - LimitMes) > 40 And Math.Abs(Apd.Apod(14) - LimitMes) < 100 Or LimitMes > Apd.Apod(14) + 40) Or Kin.IypalOrom = 4 Then Apd.Apod(14) = RoundNum((Apd.Eisf(14, 0) + Apd.Eisf(14, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
			End If
		End If
		' The same closeness check is applied to each nonzero sickness slot when EergTyp is 0.
		For i = 7 To 12
			If (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1)) And Kin.Kapod <> 8 And Apd.Apod(i) <> 0 And Kin.EergTyp = 0 Then
				LimitMes = RoundNum((Apd.Eisf(i, 0) + Apd.Eisf(i, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
				If (Math.Abs(Apd.Apod(i) - LimitMes) > 40 And Math.Abs(Apd.Apod(i) - LimitMes) < 100 Or LimitMes > Apd.Apod(i) + 40) Or Kin.IypalOrom = 4 Then Apd.Apod(i) = RoundNum((Apd.Eisf(i, 0) + Apd.Eisf(i, 1)) * (1000000 / (Kin.Kposost(Index, 0) + Kin.Kposost(Index, 1))), 0)
			End If
		Next 
		' Runs only when IypalOrom is not 1, IsPractice is set and Iplhres is zero.
		If Not (Kin.IypalOrom = 1 Or Not Kin.IsPractice Or Kin.Iplhres <> 0) Then
			If Deikt = 0 Or Deikt = 5 Or Deikt = 16 Then
				' Hmer becomes the daily rate for slots 0, 5 and 16: 50000 over 25 days gives
				' 2000.
				If Apd.Days(Deikt) Then Apd.Hmer(Deikt) = RoundNum((Apd.Apod(Deikt)) / Apd.Days(Deikt), 0)
			End If
		End If
	End Sub
	
End Module
