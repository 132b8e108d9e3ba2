' Loads the remaining period data for one Kinrec, passed by reference, and fills its running
' totals from the Kins, KinsIst, KinsAna, Tam, Codes and ErgDan tables through read-only ADO
' recordsets on MisCon. Date strings in Iproslipsi and Iapoxorisi are read with the year in
' characters 1-4 and the month in characters 5-6. The order of steps matters. LoadMoreDates must
' fill Iproslipsi before the lookback year i and month Jm are derived from it, and Fnd must be set
' before both the SumMon block and the SumApod block, which share it. The Quanetia and DS helpers
' run last, on the filled record.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module Lbprog
	''' <summary>
	''' NewKin and Show together decide whether warning messages are raised, LoadAdeia decides
	''' whether the counterpart record's day, hour and allowance data are loaded, and LoadAllEnerg
	''' adds LoadEmvolDates. Most totals are reset before they are accumulated, so calling this
	''' again recomputes them rather than adding to them.
	''' </summary>
	Sub LoadKinRest(ByRef Kin As Kinrec, ByVal NewKin As Boolean, ByVal Show As Boolean, ByVal LoadAdeia As Boolean, ByVal LoadAllEnerg As Boolean)
		Dim Rs, RsA As New ADODB.Recordset
		Dim Fnd As Boolean
		Dim i, iA As Int16
		Dim Jm As Byte
		Dim Axia As Integer
		Dim Apod3 As Integer
		' Slots 0-11 mark months already counted. Slots 12-15 mark the one-time additions made per
		' record kind in the SumMon block, which is why that block clears all 16 slots.
		Dim MohKeys(15) As Boolean
		Dim Dhm6enr As Integer
		' i starts as the processing year and may drop by one at the Jm check below. It is then
		' reused as the start year of the Kapod 0 window.
		i = Kin.Ketos
		Jm = Kin.Kmonth
		' Every later date check depends on the arrays this call fills.
		LoadMoreDates(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth, Kin.Iproslipsi, Kin.Iapoxorisi, Kin.Iproidop, Kin.ImorePros)
		If (Kin.Kapod = 0) Or (Kin.Kapod = 9) Or (Kin.Kapod = 6) Then
			LoadEnergDates(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth, Kin.Iapenerg, Kin.Ienerg, False, Kin.Iepan)
			If LoadAllEnerg Then
				LoadEmvolDates(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kmonth, Kin.Iapenerg, Kin.Ienerg, False, Kin.Iepan)
			End If
		End If
		If Kin.Kapod = 1 Or Kin.Kapod = 2 Then
			LoadDoroDays(Kin.Ccode, Kin.Ecode, Kin.Ketos, Kin.Kapod, Kin.IdoroDays, Kin.IdoroHours)
		End If
		If NewKin And Show Then
			' Warns when the first Iproslipsi falls in the processing month itself. For example,
			' "202403.." with Ketos 2024 and Kmonth 3 raises message 23.
			If (Val(Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth) And (Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos) Then
				ErrMess(23, Kin.Ccode, Kin.Ecode, 0)
			End If
			If Trim(Kin.Iapenerg & Kin.Ienerg) <> "" Then ErrMess(126, Kin.Ccode, Kin.Ecode, 0) 'Εξοικονόμησης
		End If
		' Scans from index 9 down to 0 and stops at the highest non-empty Iproslipsi entry.
		' Without NewKin and Show the loop finds nothing to act on and runs through with no
		' effect.
		For iA = 9 To 0 Step -1
			If Kin.Iproslipsi(iA) <> "" And (NewKin And Show) Then
				If (Val(Mid(Kin.Iapoxorisi(iA), 5, 2)) = Kin.Kmonth) And (Val(Mid(Kin.Iapoxorisi(iA), 1, 4)) = Kin.Ketos) Then
					ErrMess(35, Kin.Ccode, Kin.Ecode, 0)
				End If
				' Message 66 is raised when that entry's Iapoxorisi is before the processing
				' month, either in the same year with a lower month or in any earlier year.
				If (Kin.Iapoxorisi(iA) <> "") And (((Val(Mid(Kin.Iapoxorisi(iA), 5, 2)) < Kin.Kmonth) And (Val(Mid(Kin.Iapoxorisi(iA), 1, 4)) = Kin.Ketos)) Or (Val(Mid(Kin.Iapoxorisi(iA), 1, 4)) < Kin.Ketos)) Then ErrMess(66, "", "", 0)
				If (iA <> 0) And (Kin.Kapod = 0) Then ErrMess(117, "", "", 0)
				Exit For
			End If
		Next 
		' Jm is the month of Iproslipsi(0) regardless of its year. If it is later than Kmonth, or
		' equal to it when Ketos is above 2020, the window starts one year back. Example: Jm 7,
		' Ketos 2024, Kmonth 3 gives i 2023, so rows from July 2023 to February 2024 are counted.
		Jm = Val(Mid(Kin.Iproslipsi(0), 5, 2))
		If (Jm > Kin.Kmonth Or (Jm = Kin.Kmonth And Kin.Ketos > 2020)) Then i -= 1
		If Kin.Kapod = 0 Then
			Kin.SynAsth = 0
			Kin.PrevAsth = 0
			Kin.PrevAsthCovid = 0
			' The join with KinsIst supplies Kcovid as field 18. Its characters 1-3 pair with
			' KdtAsth1-3 and with the characters of KflAsth (field 8).
			Rs.Open("Select Ketos,Kmonth,KdtAsth1,KdtAsth2,KdtAsth3,KdtAsth4,KdtAsth5,KdtAsth6,KflAsth,DaysYear02,DaysYear04,DaysYear06,DaysYear08,DaysYear10,DaysYear12,DaysYear01,DaysYear03,DaysYear05,Kcovid From Kins Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Kins.Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Kapod=0 And Ketos>=" & i & " And Ketos<=" & Kin.Ketos & " Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

			If Rs.RecordCount > 0 Then
				Rs.MoveFirst()
				Do
					' Rows are ordered by year and month, so reaching the processing month of the
					' current year ends the scan. Only earlier months are summed.
					If (Rs.Fields(0).Value = Kin.Ketos) And (Rs.Fields(1).Value >= Kin.Kmonth) Then Exit Do
					' Rows before year i and month Jm are skipped but not ended, because the query
					' starts at year i, month 1.
					If ((Rs.Fields(0).Value = i) And (Rs.Fields(1).Value >= Jm)) Or (Rs.Fields(0).Value > i) Then
						' Rows in the Iproslipsi(0) month of a later year take the Else branch,
						' which uses the DaysYear columns instead of KdtAsth.
						If (Val(Mid(Kin.Iproslipsi(0), 5, 2)) <> Rs.Fields(1).Value) Or (Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Rs.Fields(0).Value) Then
							' Adds at most 1 per row when any of KdtAsth1-3 is nonzero with a "0"
							' flag in KflAsth and a Kcovid character other than "2". The three
							' checks that follow instead add 1 for each such field whose Kcovid
							' character is "2", so one row can add up to 3 to MoreThreeCovid.
							If ((Rs.Fields(2).Value <> 0) And (Mid(Rs.Fields(8).Value, 1, 1) = "0") And (Mid(Rs.Fields(18).Value, 1, 1) <> "2")) Or ((Rs.Fields(3).Value <> 0) And (Mid(Rs.Fields(8).Value, 2, 1) = "0") And (Mid(Rs.Fields(18).Value, 2, 1) <> "2")) Or ((Rs.Fields(4).Value <> 0) And (Mid(Rs.Fields(8).Value, 3, 1) = "0") And (Mid(Rs.Fields(18).Value, 3, 1) <> "2")) Then Kin.MoreThree += 1
							If (Rs.Fields(2).Value <> 0) And (Mid(Rs.Fields(8).Value, 1, 1) = "0") And (Mid(Rs.Fields(18).Value, 1, 1) = "2") Then Kin.MoreThreeCovid += 1
							If (Rs.Fields(3).Value <> 0) And (Mid(Rs.Fields(8).Value, 2, 1) = "0") And (Mid(Rs.Fields(18).Value, 2, 1) = "2") Then Kin.MoreThreeCovid += 1
							If (Rs.Fields(4).Value <> 0) And (Mid(Rs.Fields(8).Value, 3, 1) = "0") And (Mid(Rs.Fields(18).Value, 3, 1) = "2") Then Kin.MoreThreeCovid += 1
							' KdtAsth1-3 count only where their Kcovid character is exactly "0".
							' KdtAsth4-6 are always added.
							Kin.SynAsth += IIf(Mid(Rs.Fields(18).Value, 1, 1) = "0", Rs.Fields(2).Value, 0) + IIf(Mid(Rs.Fields(18).Value, 2, 1) = "0", Rs.Fields(3).Value, 0) + IIf(Mid(Rs.Fields(18).Value, 3, 1) = "0", Rs.Fields(4).Value, 0) + Rs.Fields(5).Value + Rs.Fields(6).Value + Rs.Fields(7).Value
							' Matches the previous month, wrapping January to 12. The KdtAsth1-3
							' values with a "0" KflAsth flag are split between PrevAsth and
							' PrevAsthCovid by Kcovid.
							If Rs.Fields(1).Value = IIf(Kin.Kmonth = 1, 12, Kin.Kmonth - 1) Then
								For iA = 0 To 2
									If ((Rs.Fields(iA + 2).Value <> 0) And (Mid(Rs.Fields(8).Value, iA + 1, 1) = "0")) Then
										If Mid(Rs.Fields(18).Value, iA + 1, 1) <> "2" Then
											Kin.PrevAsth += Rs.Fields(iA + 2).Value
										Else
											Kin.PrevAsthCovid += Rs.Fields(iA + 2).Value
										End If
									End If
								Next 
							End If
						Else
							' The counter rises when a DaysYear value among fields 9-11 is
							' nonzero, its KflAsth flag is "0", and its paired field (15, 16, or
							' the field at index Max4d40hDays) is 0.
							If ((Rs.Fields(15).Value = 0) And (Rs.Fields(9).Value <> 0) And (Mid(Rs.Fields(8).Value, 1, 1) = "0")) Or ((Rs.Fields(16).Value = 0) And (Rs.Fields(10).Value <> 0) And (Mid(Rs.Fields(8).Value, 2, 1) = "0")) Or ((Rs.Fields(Max4d40hDays).Value = 0) And (Rs.Fields(11).Value <> 0) And (Mid(Rs.Fields(8).Value, 3, 1) = "0")) Then Kin.MoreThree += 1
							Kin.SynAsth += Rs.Fields(9).Value + Rs.Fields(10).Value + Rs.Fields(11).Value + Rs.Fields(12).Value + Rs.Fields(13).Value + Rs.Fields(14).Value
							If Rs.Fields(1).Value = IIf(Kin.Kmonth = 1, 12, Kin.Kmonth - 1) Then
								For iA = 0 To 2
									If ((Rs.Fields(iA + 9).Value <> 0) And (Mid(Rs.Fields(8).Value, iA + 1, 1) = "0")) Then Kin.PrevAsth += Rs.Fields(iA + 9).Value
								Next 
							End If
						End If
					End If
					Rs.MoveNext()
				Loop Until Rs.EOF
			End If
			Rs.Close()
		End If
		' Everything down to the end of this block is skipped when Koikodom is nonzero. The
		' Quanetia and DS steps after it still run.
		If Kin.Koikodom = 0 Then
			If (Kin.Kapod >= 1) And (Kin.Kapod <= 7) Then
				Kin.SynRst = 0
				Kin.SynRstApol = 0
				Kin.SynYper = 0
				For iA = 0 To 11
					MohKeys(iA) = False
				Next 
				' Sets the window start per kind. Kinds 1 and 5 start in January and kind 2 starts
				' in May of the current year. Kinds 3, 4, 6 and 7 start in January of the previous
				' year, moved forward to Iproslipsi(0) if that is later. Example: Ketos 2024 and
				' Iproslipsi(0) "202306.." give i 2023 and Jm 6.
				Select Case Kin.Kapod
					Case 1, 5
						Jm = 1
						i = Kin.Ketos
					Case 2
						Jm = 5
						i = Kin.Ketos
					Case 3, 4, 6, 7
						Jm = 1
						i = Kin.Ketos - 1
						If (i < Val(Mid(Kin.Iproslipsi(0), 1, 4))) Or ((i = Val(Mid(Kin.Iproslipsi(0), 1, 4))) And (Jm < Val(Mid(Kin.Iproslipsi(0), 5, 2)))) Then
							i = Val(Mid(Kin.Iproslipsi(0), 1, 4))
							Jm = Val(Mid(Kin.Iproslipsi(0), 5, 2))
						End If
				End Select
				' Fetches kinds 0, 6 and 8 plus Kin's own kind, so that earlier payments of the
				' same kind can be found and used to reset the totals.
				Rs.Open("Select Ketos,Kmonth,Kapod,Kaxia01,Kaxia02,Kaxia03,Kaxia04,Kaxia05,Kaxia06,Kaxia07,Kaxia08,Kaxia09,Kaxia10,Kaxia11,Kaxia12,KepidCod,KepidAxia1,KepidAxia2,KepidAxia3,KepidAxia4,KepidAxia5,Kprim,Ktakt,Kisol From Kins Where Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Kapod In (0,6,8," & Kin.Kapod & ") And Ketos>=" & i & " And Ketos<=" & Kin.Ketos & " Order By Ketos,Kmonth,Kapod", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Rs.MoveFirst()
					Do
						' For kind 2 the first row must be in year i with month at least Jm. Other
						' kinds also accept the first row of the current year.
						Select Case Kin.Kapod
							Case 2
								If (Rs.Fields(0).Value = i) And (Rs.Fields(1).Value >= Jm) Then Exit Do
							Case Else
								If ((Rs.Fields(0).Value = i) And (Rs.Fields(1).Value >= Jm)) Or (Rs.Fields(0).Value = Kin.Ketos) Then Exit Do
						End Select
						Rs.MoveNext()
					Loop Until Rs.EOF
					If Not Rs.EOF Then
						Do
							If (Rs.Fields(0).Value = Kin.Ketos) And (Rs.Fields(1).Value > Kin.Kmonth) Then Exit Do
							' When an earlier payment of the same kind is met, the totals restart
							' so that only what follows it counts. This applies to kind 3 in a
							' prior year, kinds 1 and 2 in an earlier month, and kinds 4, 6 and 7
							' as a group in a prior year.
							If ((Rs.Fields(2).Value = 3) And (Kin.Kapod = 3) And (Rs.Fields(0).Value <> Kin.Ketos)) Or ((Rs.Fields(2).Value = 1) And (Kin.Kapod = 1) And (Rs.Fields(1).Value < Kin.Kmonth)) Or ((Rs.Fields(2).Value = 2) And (Kin.Kapod = 2) And (Rs.Fields(1).Value < Kin.Kmonth)) Or ((Rs.Fields(2).Value = 4) Or (Rs.Fields(2).Value = 6) Or (Rs.Fields(2).Value = 7)) And ((Kin.Kapod = 4) Or (Kin.Kapod = 6) Or (Kin.Kapod = 7)) And (Rs.Fields(0).Value <> Kin.Ketos) Then
								Kin.SynRst = 0
								Kin.SynYper = 0
								Kin.SynMhn = 0
								For iA = 0 To 11
									MohKeys(iA) = False
								Next 
							End If
							If (Rs.Fields(2).Value <> 8) Then
								' SynMhn counts distinct months that hold a row of another kind.
								' MohKeys stops a month from being counted twice when both a kind
								' 0 and a kind 6 row exist in it.
								If Not MohKeys(Rs.Fields(1).Value - 1) And (Rs.Fields(2).Value <> Kin.Kapod) Then
									Kin.SynMhn += 1
									MohKeys(Rs.Fields(1).Value - 1) = True
								End If
								' The month comparison does not wrap the year. With Kmonth 1 or 2
								' it targets month -1 or 0, which no row has.
								If ((Kin.Kapod = 5) And (Rs.Fields(2).Value = 0)) And ((Rs.Fields(1).Value = Kin.Kmonth - 2) Or (Rs.Fields(1).Value = Kin.Kmonth - 1)) Then Kin.SynMhnApol += 1
								' Ktakt works as a flag string. Characters 1-12 select Kaxia01-12,
								' with Kaxia05 never added. Characters 13-17 select KepidAxia1-5,
								' character 19 selects Kprim and character 20 selects Kisol.
								For iA = 0 To 11
									If (iA = 4) Then
									ElseIf Mid(Rs.Fields(22).Value, iA + 1, 1) = "1" Then 'ΔιάρκειαΟΔ
										Kin.SynRst += Rs.Fields(iA + 3).Value
										Kin.SynYper += Rs.Fields(iA + 3).Value
									End If
									If iA <= 4 Then
										' An allowance is added only when its 4-character code
										' slot in KepidCod is not one of Kin.IepidCod(0-4).
										If (Trim(Mid(Rs.Fields(15).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(0)) And (Trim(Mid(Rs.Fields(15).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(1)) And (Trim(Mid(Rs.Fields(15).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(2)) And (Trim(Mid(Rs.Fields(15).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(3)) And (Trim(Mid(Rs.Fields(15).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(4)) And (Mid(Rs.Fields(22).Value, iA + 13, 1) = "1") Then
											If (Kin.Kapod <> 5) Then 'ΔιάρκειαΟΔΕΠΑΛ ΦΥΣΙΚΑ
												Kin.SynRst += Rs.Fields(iA + 16).Value
											ElseIf (Rs.Fields(1).Value = Kin.Kmonth - 2) Or (Rs.Fields(1).Value = Kin.Kmonth - 1) Then
												Kin.SynRstApol += Rs.Fields(iA + 16).Value
											End If
										End If
									End If
								Next 
								If (Mid(Rs.Fields(22).Value, 19, 1) = "1") Then Kin.SynRst += Rs.Fields(21).Value 'ΔιάρκειαΑΔ
								If (Mid(Rs.Fields(22).Value, 20, 1) = "1") Then Kin.SynRst += Rs.Fields(23).Value 'ΔιάρκειαΦΥΛΑΚΗ
							Else
								' Kind 8 rows carry no amounts here. Their KinsAna detail rows of
								' type 1 and kind 0 that point to this year and month are loaded,
								' with Kins joined for KepidCod (field 18) and Ktakt (field 19).
								rsA.Open("Select KinsAna.Yaxia01,KinsAna.Yaxia02,KinsAna.Yaxia03,KinsAna.Yaxia04,KinsAna.Yaxia05,KinsAna.Yaxia06,KinsAna.Yaxia07,KinsAna.Yaxia08,KinsAna.Yaxia09,KinsAna.Yaxia10,KinsAna.Yaxia11,KinsAna.Yaxia12,KinsAna.YepidAxia1,KinsAna.YepidAxia2,KinsAna.YepidAxia3,KinsAna.YepidAxia4,KinsAna.YepidAxia5,KinsAna.Ymonth,Kins.KepidCod,Kins.Ktakt From KinsAna Inner Join Kins On KinsAna.Ccode=Kins.Ccode And KinsAna.Ecode=Kins.Ecode And KinsAna.Yetos=Kins.Ketos And KinsAna.Ymonth=Kins.Kmonth And KinsAna.Yapod=Kins.Kapod Where KinsAna.Ccode='" & QuoteSqlText(Kin.Ccode) & "' And KinsAna.Ecode='" & QuoteSqlText(Kin.Ecode) & "' And KinsAna.Yapod=0 And KinsAna.Atype=1 And KinsAna.Aetos=" & Rs.Fields(0).Value & " And KinsAna.Amonth=" & Rs.Fields(1).Value, MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
								If rsA.RecordCount > 0 Then
									rsA.MoveFirst()
									Do
										' For kind 2, a detail row counts only when the field at
										' index Max4d40hDays is at least 5.
										If ((Kin.Kapod = 2) And (rsA.Fields(Max4d40hDays).Value >= 5)) Or (Kin.Kapod <> 2) Then
											For iA = 0 To 11
												If iA = 4 Then
												ElseIf Mid(rsA.Fields(19).Value, iA + 1, 1) = "1" Then 'ΔιάρκειαΟΔ
													Kin.SynRst += rsA.Fields(iA).Value
													Kin.SynYper += rsA.Fields(iA).Value
												End If
												If iA <= 4 Then
													If (Trim(Mid(rsA.Fields(18).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(0)) And (Trim(Mid(rsA.Fields(18).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(1)) And (Trim(Mid(rsA.Fields(18).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(2)) And (Trim(Mid(rsA.Fields(18).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(3)) And (Trim(Mid(rsA.Fields(18).Value, iA * 4 + 1, 4)) <> Kin.IepidCod(4)) And (Mid(rsA.Fields(19).Value, iA + 13, 1) = "1") Then Kin.SynRst += rsA.Fields(iA + 12).Value 'ΔιάρκειαΟΔΕΠΑΛ ΦΥΣΙΚΑ
												End If
											Next 
										End If
										rsA.MoveNext()
									Loop Until rsA.EOF
								End If
								rsA.Close()
							End If
							Rs.MoveNext()
						Loop Until Rs.EOF
					End If
				End If
				Rs.Close()
			End If

			Kin.SumMon = 0 'CntSmjmhn
			Kin.BackSumMon = 0 'Smjmhn
			Kin.SumAxia = 0
			Kin.SumForos = 0
			' Fnd is true when Iproslipsi(0) is in an earlier year or on "0101" of the current
			' year, and any Iapoxorisi(0) is not before the processing month. Example: "20240101"
			' with "20240515", Ketos 2024 and Kmonth 5 gives True.
			Fnd = (Val(Mid(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos) Or ((Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos) And (Mid(Kin.Iproslipsi(0), 5, 4) = "0101"))
			If Fnd And (Kin.Iapoxorisi(0) <> "") Then Fnd = (Val(Mid(Kin.Iapoxorisi(0), 1, 4)) > Kin.Ketos) Or ((Val(Mid(Kin.Iapoxorisi(0), 1, 4)) = Kin.Ketos) And (Val(Mid(Kin.Iapoxorisi(0), 5, 2)) >= Kin.Kmonth))
			If ((Kin.Iekath = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Or Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And (Fnd Or (Kin.Kapod = 0 Or Kin.Kapod = 6)))) Then
				For iA = 0 To 15
					MohKeys(iA) = False
				Next 
				Axia = 0
				Apod3 = 0
				' For Iekath 1 or 3, or for 2, 4 or 5 with Fnd, the whole year up to Kmonth is
				' read. Otherwise only the same-month counterpart record is read: kind 6 for kind
				' 0, and kind 0 for any other kind.
				If (Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And Fnd)) Then
					Rs.Open("Select Ketos,Kmonth,Kapod,KapodTakt,KapodEk,Kfmy1,Kfmy2,Kisol From Kins Where Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Ketos=" & Kin.Ketos & " And Kmonth<=" & Kin.Kmonth & " And Kapod In (0,1,2,3,4,6,7,8) Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				Else
					Rs.Open("Select Ketos,Kmonth,Kapod,KapodTakt,KapodEk,Kfmy1,Kfmy2,Kisol From Kins Where Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & IIf(Kin.Kapod = 0, 6, 0) & " Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				End If
				If Rs.RecordCount > 0 Then
					Rs.MoveFirst()
					Do
						' Kin's own row is skipped here because its contribution is added after
						' the loop.
						If (Rs.Fields(2).Value <> Kin.Kapod) Or (Rs.Fields(1).Value <> Kin.Kmonth) Then
							Select Case Rs.Fields(2).Value
								Case 0, 6
									' Kinds 0 and 6 add 10 per distinct month unless IergMonth is
									' at least 140, in which case months are added wholesale
									' below. A nonzero Kisol adds 10 per row.
									If Not MohKeys(Rs.Fields(1).Value - 1) And (Kin.IergMonth < 140) Then Kin.SumMon += 10 'ΜιαΑΔΕγ
									MohKeys(Rs.Fields(1).Value - 1) = True
									If Rs.Fields(7).Value <> 0 Then Kin.SumMon += 10 'ΜιαΑΔΑσ
								Case 1 'ΜιαΑΔΟΔμ
									' Kinds 1, 2 and 3 add once per year through MohKeys 12-14,
									' unless Kscode is one of the listed codes.
									If Kin.Kscode <> "0121" And Kin.Kscode <> "0183" And Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" And Kin.Kscode <> "0998" Then
										If Not MohKeys(12) Then
											Kin.SumMon += 5
											MohKeys(12) = True
										End If
									End If
								Case 2 'ΜιαΑΔΟΔμ2
									If Kin.Kscode <> "0121" And Kin.Kscode <> "0183" And Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" And Kin.Kscode <> "0998" Then
										If Not MohKeys(13) Then
											Kin.SumMon += 10
											MohKeys(13) = True
										End If
									End If
								Case 3 'ΜιαΑΔΦΜ
									If Kin.Kscode <> "0121" And Kin.Kscode <> "0183" And Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" And Kin.Kscode <> "0998" Then
										If Not MohKeys(14) Then
											Kin.SumMon += 5
											MohKeys(14) = True
										End If
									End If
								Case 7 'ΜιαΕκΑΚαμ
									If Not MohKeys(15) Then
										Kin.SumMon += 10
										MohKeys(15) = True
									End If
							End Select
							' Axia and Apod3 are kept apart and join the totals only when SumMon
							' ends equal to IergMonth.
							Kin.SumAxia += Rs.Fields(3).Value
							Axia += Rs.Fields(4).Value
							Kin.SumForos += Rs.Fields(5).Value
							Apod3 += Rs.Fields(6).Value
						End If
						Rs.MoveNext()
					Loop Until Rs.EOF
				End If
				Rs.Close()

				' Example: Kmonth 4 gives 30 for the earlier months, plus 10 when the current
				' month was seen or Kin is of kind 0 or 6, for 40 in total.
				If Kin.IergMonth >= 140 Then
					Kin.SumMon += (Kin.Kmonth - 1) * 10
					If MohKeys(Kin.Kmonth - 1) Or ((Kin.Kapod = 0) Or (Kin.Kapod = 6)) Then Kin.SumMon += 10 ''Αν έχει παρουσία στο μήνα επεξεργασμού
				Else
					If Not MohKeys(Kin.Kmonth - 1) And ((Kin.Kapod = 0) Or (Kin.Kapod = 6)) Then Kin.SumMon += 10
				End If
				If Kin.Kscode <> "0121" And Kin.Kscode <> "0183" And Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" And Kin.Kscode <> "0998" Then
					If (Not MohKeys(12) And (Kin.Kapod = 1)) Or ((Kin.Kapod = 3) And Not MohKeys(14)) Then Kin.SumMon += 5  'ΜιαΑΔΟΔμ ή Μια ΑΔΦΜ
					If Not MohKeys(13) And (Kin.Kapod = 2) Then Kin.SumMon += 10   'ΜιαΑΔΟΔμ1
				End If

				' A kind 7 row already counted gives back 10 when SumMon is over IergMonth.
				' Otherwise a kind 7 Kin adds its own 10.
				If MohKeys(15) Then
					If Kin.SumMon > Kin.IergMonth Then Kin.SumMon -= 10  'ΜιαΕκΑΚαμ
				Else
					If Kin.Kapod = 7 Then Kin.SumMon += 10 'ΜιαΕκΑΚαμ
				End If

				Kin.BackSumMon = Kin.SumMon
				If Kin.SumMon = Kin.IergMonth Then
					Kin.SumAxia += Axia
					Kin.SumForos += Apod3
				End If
			End If
			' Uses the same Iekath and Fnd selection as the SumMon block, so both totals cover the
			' same rows.
			If (Kin.Ketos >= 2012) And (Kin.Koikodom = 0) And ((Kin.IypalOrom <= 2) Or (Kin.IypalOrom = 4)) And (Kin.Kapod <> 5) And (Kin.IeisfAll = 0) Then
				Kin.SumApod = 0
				Kin.SumEisfAll = 0
				If ((Kin.Iekath = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6)) Or Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And (Fnd Or (Kin.Kapod = 0 Or Kin.Kapod = 6)))) Then
					If (Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And Fnd)) Then
						Rs.Open("Select KapodTakt,KapodEk,KeisfAll,Ketos,Kmonth,Kapod,KtamCod,KergazAx11,KergazAx12,KergazAx13,KergazAx14,KergazAx15,KergazAx16,KergazAx17,KergazAx18,KergazAx19,KergazAx110,KergazAx111,KergazAx112,KergazAx21,KergazAx22,KergazAx23,KergazAx24,KergazAx25,KergazAx26,KergazAx27,KergazAx28,KergazAx29,KergazAx210,KergazAx211,KergazAx212,Iepox,IypalOrom From Kins Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Kins.Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Ketos=" & Kin.Ketos & " And Kmonth<=" & Kin.Kmonth & " And Kapod In (0,1,2,3,4,6,7,8) Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
					Else
						Rs.Open("Select KapodTakt,KapodEk,KeisfAll,Ketos,Kmonth,Kapod,KtamCod,KergazAx11,KergazAx12,KergazAx13,KergazAx14,KergazAx15,KergazAx16,KergazAx17,KergazAx18,KergazAx19,KergazAx110,KergazAx111,KergazAx112,KergazAx21,KergazAx22,KergazAx23,KergazAx24,KergazAx25,KergazAx26,KergazAx27,KergazAx28,KergazAx29,KergazAx210,KergazAx211,KergazAx212,Iepox,IypalOrom From Kins Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Kins.Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & IIf(Kin.Kapod = 0, 6, 0) & " Order By Ketos,Kmonth", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)

					End If
					If Rs.RecordCount > 0 Then
						Rs.MoveFirst()
						Do
							If (Kin.Ketos <> Rs.Fields(3).Value) Or (Kin.Kmonth <> Rs.Fields(4).Value) Or (Kin.Kapod <> Rs.Fields(5).Value) Then
								Kin.SumApod += Rs.Fields(0).Value
								Kin.SumEisfAll += Rs.Fields(2).Value
								' When Iepox is 1 and either IypalOrom is not 1 or Quanetia is on
								' with QuanetiaNo not 1, part of each coded slot is taken back.
								' The amount is (KergazAx1n - KergazAx2n) × KapodTakt / (KapodTakt
								' + KapodEk). Example: 100 - 40 = 60 with 300 and 100 gives 45
								' subtracted.
								If (Rs.Fields(31).Value = 1) And ((Rs.Fields(32).Value <> 1) Or (Appl.Quanetia And Not (Appl.QuanetiaNo = 1))) Then
									For iA = 0 To 11
										If Trim(Mid(Rs.Fields(6).Value, iA * 4 + 1, 4)) <> "" Then
											' RsA is opened once per non-empty 4-character slot
											' and closed before the next slot is read.
											RsA.Open("Select TtamEpag From Tam Where Tcode='" & QuoteSqlText(Mid(Rs.Fields(6).Value, iA * 4 + 1, 4)) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
											If (RsA.Fields(0).Value <> 1) And (Rs.Fields(0).Value + Rs.Fields(1).Value <> 0) Then
												Kin.SumApod -= ((Rs.Fields(iA + 7).Value - Rs.Fields(iA + 19).Value) * (Rs.Fields(0).Value / (Rs.Fields(0).Value + Rs.Fields(1).Value)))
											End If
											RsA.Close()
										End If
									Next 
								End If
							End If
							Rs.MoveNext()
						Loop Until Rs.EOF
					End If
					Rs.Close()
				End If
			End If
			Dhm6enr = 0
			' Reads the counterpart record of the same month: kind 6 for kind 0, and kind 0 for
			' kind 6.
			If ((Kin.Kapod = 0) Or (Kin.Kapod = 6)) And LoadAdeia Then
				'ΕΡΓΟΔΟΤΙΚΑ ΣΤΟΙΧΕΙΑ
				Rs.Open("Select Khmeres,KdtAsth1,KdtAsth2,KdtAsth3,KdtAsth4,KdtAsth5,KdtAsth6,Kdays,KergazAx11+KergazAx21,KergazAx12+KergazAx22,KergazAx13+KergazAx23,KergazAx14+KergazAx24,KergazAx15+KergazAx25,KergazAx16+KergazAx26,KergazAx17+KergazAx27,KergazAx18+KergazAx28,KergazAx19+KergazAx29,KergazAx110+KergazAx210,KergazAx111+KergazAx211,KergazAx112+KergazAx212,KergodAx11+KergodAx21,KergodAx12+KergodAx22,KergodAx13+KergodAx23,KergodAx14+KergodAx24,KergodAx15+KergodAx25,KergodAx16+KergodAx26,KergodAx17+KergodAx27,KergodAx18+KergodAx28,KergodAx19+KergodAx29,KergodAx110+KergodAx210,KergodAx111+KergodAx211,KergodAx112+KergodAx212,Khmerol,Khour,KepidAx,KhrAsth1,KhrAsth2,KhrAsth3,KhrAsth4,KhrAsth5,KhrAsth6,Kdaneio,Kanadrom+Kprim+Kisol From Kins Where Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Ecode='" & QuoteSqlText(Kin.Ecode) & "' And Ketos=" & Kin.Ketos & " And Kmonth=" & Kin.Kmonth & " And Kapod=" & IIf(Kin.Kapod = 0, "6", "0"), MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Kin.Hmeres = Rs.Fields(0).Value
					Kin.Hour = Rs.Fields(33).Value
					Kin.EpidAx = Rs.Fields(34).Value
					' Keeps the counterpart's Kdaneio. A nonzero value skips the ErgDan sum below.
					Dhm6enr = Rs.Fields(41).Value
					For iA = 1 To 6
						' KdtAsth1-6 and KhrAsth1-6 are folded into Hmeres and Hour at 100 per
						' unit.
						Kin.Hmeres += Rs.Fields(iA).Value * 100
						Kin.Hour += Rs.Fields(iA + 34).Value * 100
					Next 
					Kin.Days = Rs.Fields(7).Value
					For iA = 8 To 19 'Επιδόματα (δε μπαίνει και το ΒΜ)
						If (Rs.Fields(iA).Value <> 0) And (Kin.Kposost(iA - 8, 0) <> 0) Then
							' Rebuilds the base amount from the combined KergazAx columns. It
							' subtracts Kconst and Keisf × Days / 25, then scales by 1000000 /
							' Kposost and rounds to a whole number. Example: 520 with no const or
							' Keisf and a Kposost of 250000 gives 2080.
							Kin.Apods(iA - 8) = RoundNum((Rs.Fields(iA).Value - Kin.Kconst(iA - 8, 0) - Kin.Keisf(iA - 8, 0) * Kin.Days / 25) * (1000000 / Kin.Kposost(iA - 8, 0)), 0) 'ΑμοιΑδειών
							If Rs.Fields(42).Value <> 0 Then Kin.Apods(iA - 8) -= Rs.Fields(42).Value 'Επιδόματα μειωμένα με τα καθορισμένα ποσοστά απο την παραμέτριση και μεγαλύτερα απο αυτό που λαμβάνει + Μείωση από Αποζημιώσεις (Βλ.Μιση::Εγγραφή_Επιδόματα_Επισφαλείς)
						End If
						' Columns 0 and 1 of Kconst supply the two fixed amounts.
						If Kin.Kconst(iA - 8, 0) <> 0 Then
							Kin.ErgazAx(iA - 8) = Kin.Kconst(iA - 8, 0)
							Kin.ErgodAx(iA - 8) = Kin.Kconst(iA - 8, 1)
						End If
					Next 
					For iA = 0 To 30 'Ημερολόγιο με μήνες αποχής
						' Reads characters 1-31 of Khmerol as one digit per day. Val gives 0 for
						' an empty or non-digit character.
						Kin.Hmerol(iA) = Val(Mid(Rs.Fields(32).Value, iA + 1, 1))
					Next 
				End If
				Rs.Close()
			End If
			If Kin.IypalOrom = 3 Then
				' Looks up the code key "08" followed by Iepag. IhasXart is true when field 1 of
				' code group 8, cut from Cline, is "N".
				Rs.Open("Select Cline From Codes Where Ccode='08" & QuoteSqlText(Kin.Iepag) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Kin.IhasXart = (Mid(Rs.Fields(0).Value, Codes(8).FldStart(1), Codes(8).FldLen(1)) = "N")
				Else
					Kin.IhasXart = False
				End If
				Rs.Close()
			End If
			If ((Kin.Kapod = 0) Or (Kin.Kapod = 6)) And NewKin And (Dhm6enr = 0) Then
				Kin.Kdaneio = 0
				Rs.Open("Select * From ErgDan Where Ccode='" & QuoteSqlText(Kin.Ccode) & "' And Ecode='" & QuoteSqlText(Kin.Ecode) & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rs.RecordCount > 0 Then
					Rs.MoveFirst()
					Do
						' ErgDan fields 5 and 7 are the start year and month, and fields 6 and 8
						' are the end year and month. Both bounds are inclusive, and the field 4
						' amounts are summed.
						If (((Kin.Ketos > Rs.Fields(5).Value) Or ((Kin.Ketos = Rs.Fields(5).Value) And (Kin.Kmonth >= Rs.Fields(7).Value))) And ((Kin.Ketos < Rs.Fields(6).Value) Or ((Kin.Ketos = Rs.Fields(6).Value) And (Kin.Kmonth <= Rs.Fields(8).Value)))) Then Kin.Kdaneio += Rs.Fields(4).Value
						Rs.MoveNext()
					Loop Until Rs.EOF
				End If
				Rs.Close()
			End If
		End If
		If Appl.Quanetia Then
			' Kinds 0 and 6 use the Takt helper and kinds 1-3 use the Dora helper. Other kinds
			' call neither.
			If (Kin.Kapod = 0) Or (Kin.Kapod = 6) Then DiastQuanetiaTakt(Kin)
			If (Kin.Kapod >= 1) And (Kin.Kapod <= 3) Then DiastQuanetiaDora(Kin)
		End If
		If (Kin.Kapod = 0) And (Kin.IypalOrom = 4) And (Kin.Ketos >= 2017) Then LoadSumsDS(Kin)
		RsA = Nothing
		Rs = Nothing

	End Sub

	''' <summary>
	''' Doubles each single quote so that a value is embedded as one SQL string literal. For
	''' example, A'B becomes A''B.
	''' </summary>
	Private Function QuoteSqlText(ByVal Value As String) As String
		Return Replace(Value, "'", "''")
	End Function

End Module
