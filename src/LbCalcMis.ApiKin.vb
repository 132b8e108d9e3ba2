' Collects per-period pay and contribution amounts into the module-level Api arrays and then
' recalculates each period. Slots 0–11 hold monthly periods, 12–16 hold Kapod 1–5, 17 holds Kapod
' 7, and CalcAnadr also reads slots 18–29 as Kapod 6. AddAPIkin sums one Kinrec into a slot.
' AddExisting then fetches KinsAna rows for every slot flagged in Anadrom, Prim or Isol, and
' AddAnalysh adds those rows into Api and subtracts them from KinKrat. CalcAnadr and CalcEpimer
' rebuild a Kin for each slot with a nonzero Etos, rerun CalcMis, pass the result to LoadDiff and
' finish with StrogTam.
Option Strict Off
Option Explicit On

Partial Module LbCalcMis
	
	'åããöçïçóç ðïõ èá ãßíåé ç áðïäåóìåýóç ìå áíáäñïìéêü ìéóèü åíñþ Ý÷åé ãßíåé ç áðïäåóìåýóç
	Private Sub AddAPIkin(ByRef Kin As Kinrec, ByRef ApiKin As Kinrec, ByVal Cnt As Byte)
		'ÐÝñíù åéóáã. óôïéç. óôïí Ðßíáêá ôïõ áðïäåóìåõìÝíïõ
		Api.Etos(Cnt) = Kin.Ketos
		Api.Month(Cnt) = Kin.Kmonth
		Api.Hmeres(Cnt) = Api.Hmeres(Cnt) + Kin.Khmeres
		Api.Days(Cnt) = Api.Days(Cnt) + Kin.Kdays
		Api.Hour(Cnt) = Api.Hour(Cnt) + Kin.Khour
		Api.Misthos(Cnt) = Api.Misthos(Cnt) + Kin.Kmisthos
		' Only Kapod 0 records set Axia3 and Epidoma, and they replace the stored value rather
		' than add to it.
		If Kin.Kapod = 0 Then
			Api.Axia3(Cnt) = Kin.Kaxia3
			Api.Epidoma(Cnt) = Kin.Kepidoma
		End If
		Api.ProsDoro(Cnt) = Api.ProsDoro(Cnt) + Kin.KprosDoro
		' Anadrom, Prim and Isol exist only for slots 0–17. For Kapod 8 with a zero Kanadrom, the
		' flag is forced to 1 so that AddExisting still queries the Atype 1 rows for this slot.
		If Cnt <= 17 Then
			Api.Anadrom(Cnt) = Kin.Kanadrom
			If Kin.Kanadrom = 0 And Kin.Kapod = 8 Then Api.Anadrom(Cnt) = 1
			Api.Prim(Cnt) = Api.Prim(Cnt) + Kin.Kprim
			Api.Isol(Cnt) = Api.Isol(Cnt) + Kin.Kisol
		End If
		Api.Eee(Cnt) = Api.Eee(Cnt) + Kin.Keee
		' The test uses ApiKin's Kapod but Kin's Iepox.
		If Kin.Iepox = 1 And ApiKin.Kapod = 8 Then Api.Fmy(Cnt) = Api.Fmy(Cnt) + Kin.Kfmy((0))
		' Kapod 8 records skip the per-category arrays and add only the totals above and PosAxia
		' below.
		If Kin.Kapod <> 8 Then
			
			' A single 0–29 loop with guards: Axia uses 12 entries (Kapod 0 only), EpidAxia uses
			' 5, DtAsth adds the first six KdtAsth values times 100, the Erg arrays use 12 and
			' Sposo uses all 30.
			For I = 0 To 29
				If I <= 11 And Kin.Kapod = 0 Then Api.Axia(Cnt, I) = Api.Axia(Cnt, I) + Kin.Kaxia(I)
				If I <= 4 Then Api.EpidAxia(Cnt, I) = Api.EpidAxia(Cnt, I) + Kin.KepidAxia(I)
				If I <= 5 Then Api.DtAsth(Cnt) = Api.DtAsth(Cnt) + Kin.KdtAsth(I) * 100
				If I <= 11 Then
					Api.ErgazAx(Cnt, I, 0) = Api.ErgazAx(Cnt, I, 0) + Kin.KergazAx(I, 0)
					Api.ErgazAx(Cnt, I, 1) = Api.ErgazAx(Cnt, I, 1) + Kin.KergazAx(I, 1)
					Api.ErgodAx(Cnt, I, 0) = Api.ErgodAx(Cnt, I, 0) + Kin.KergodAx(I, 0)
					Api.ErgodAx(Cnt, I, 1) = Api.ErgodAx(Cnt, I, 1) + Kin.KergodAx(I, 1)
					' Each amount added to the slot's ErgazAx and ErgodAx is also subtracted from
					' KinKrat at the same index.
					KinKrat(I, 0) = KinKrat(I, 0) - Kin.KergazAx(I, 0) - Kin.KergazAx(I, 1)
					KinKrat(I, 1) = KinKrat(I, 1) - Kin.KergodAx(I, 0) - Kin.KergodAx(I, 1)
				End If
				Api.Sposo(Cnt, I, 0) = Api.Sposo(Cnt, I, 0) + Kin.Ksposo(I, 0)
				Api.Sposo(Cnt, I, 1) = Api.Sposo(Cnt, I, 1) + Kin.Ksposo(I, 1)
			Next 
			' Prog and PosUsed are copied, not summed, so the last record wins.
			Api.Prog(Cnt, 0) = Kin.Kprog(0)
			Api.Prog(Cnt, 1) = Kin.Kprog(1)
			Api.PosUsed(Cnt, 0) = Kin.KposUsed(0)
			Api.PosUsed(Cnt, 1) = Kin.KposUsed(1)
		End If
		
		For I = 0 To 11
            Api.PosAxia(Cnt, I, 0) = Api.PosAxia(Cnt, I, 0) + Kin.KposAxia(I, 0)
            Api.PosAxia(Cnt, I, 1) = Api.PosAxia(Cnt, I, 1) + Kin.KposAxia(I, 1)
		Next 
	End Sub
	
	'ÓõìðëçñùìáôéêÜ áíáäñïìéêÜ, ðñéìéïýý á ëïãéóôüëïãéï, åéäéêÜ Ýîïäá
	Private Sub AddExisting(ByRef ApiKin As Kinrec, ByVal ShowMess As Boolean, ByVal AnadrXeir As Boolean)
		Dim Rst1 As ADODB.Recordset
		Rst1 = New ADODB.Recordset
		' The flag is cleared before its query, so a slot is fetched only once. Quotes in Ccode
		' and Ecode are doubled to keep the SQL literal intact.
		For I = 0 To 17
			If Api.Anadrom(I) Then
				Api.Anadrom(I) = 0
				Rst1.Open("Select * From KinsAna Where Ccode='" & Replace(ApiKin.Ccode, "'", "''") & "' And Ecode='" & Replace(ApiKin.Ecode, "'", "''") & "' And Aetos=" & CStr(Api.Etos(I)) & " And Amonth=" & CStr(Api.Month(I)) & " And Atype=1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
				' RecordCount comes from the keyset cursor. If no rows come back, error 22 is
				' shown when ShowMess is set, and the sub exits: later slots stay unprocessed and
				' the reset at the end is skipped.
				If Rst1.RecordCount > 0 Then
					AddAnalysh(ApiKin, Rst1, AnadrXeir)
				Else
					If ShowMess Then ErrMess(22, ApiKin.Ccode, ApiKin.Ecode, 0)
					Rst1.Close()
					Exit Sub
				End If
				Rst1.Close()
			End If
			If Api.Prim(I) Then
				Api.Prim(I) = 0
				Rst1.Open("Select * From KinsAna Where Ccode='" & Replace(ApiKin.Ccode, "'", "''") & "' And Ecode='" & Replace(ApiKin.Ecode, "'", "''") & "' And Aetos=" & CStr(Api.Etos(I)) & " And Amonth=" & CStr(Api.Month(I)) & " And Atype=2", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
				If Rst1.RecordCount > 0 Then
					AddAnalysh(ApiKin, Rst1, AnadrXeir)
				Else
					If ShowMess Then ErrMess(22, ApiKin.Ccode, ApiKin.Ecode, 0)
					Rst1.Close()
					Exit Sub
				End If
				Rst1.Close()
			End If
			If Api.Isol(I) Then
				Api.Isol(I) = 0
				Rst1.Open("Select * From KinsAna Where Ccode='" & Replace(ApiKin.Ccode, "'", "''") & "' And Ecode='" & Replace(ApiKin.Ecode, "'", "''") & "' And Aetos=" & CStr(Api.Etos(I)) & " And Amonth=" & CStr(Api.Month(I)) & " And Atype=3", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
				If Rst1.RecordCount > 0 Then
					AddAnalysh(ApiKin, Rst1, AnadrXeir)
				Else
					If ShowMess Then ErrMess(22, ApiKin.Ccode, ApiKin.Ecode, 0)
					Rst1.Close()
					Exit Sub
				End If
				Rst1.Close()
			End If
		Next 
		' For Kapod 8, the slot for ApiKin's own month is cleared when its year matches, so the
		' calc routines skip it. For example, Kmonth 3 clears slot 2.
		If ApiKin.Kapod = 8 And Api.Etos(ApiKin.Kmonth - 1) <> 0 And Api.Etos(ApiKin.Kmonth - 1) = ApiKin.Ketos Then Api.Etos(ApiKin.Kmonth - 1) = 0
		Rst1 = Nothing
	End Sub
	
	'ÐñïóèÞêç åæÞëçðôùí áíáäñïìéêþí óôéò áðïäåßîåéò
	Private Sub AddAnalysh(ByRef ApiKin As Kinrec, ByVal RstRslt As ADODB.Recordset, ByVal AnadrXeir As Boolean)
		Dim K As Byte
		Dim KK As Byte
		
		' The caller has already checked RecordCount, so at least one row exists.
		RstRslt.MoveFirst()
		Do 
			For J = 0 To 17
				' A row matches slot J by year (field 6), month (field 7) and type (field 5):
				' types 0 and 6 go to slots 0–11, types 1–5 to slots 12–16, and type 7 to slot 17.
				' For example, type 3 matches only J=14.
				If Api.Etos(J) = RstRslt.Fields((6)).Value And Api.Month(J) = RstRslt.Fields((7)).Value And ((J <= 11 And (RstRslt.Fields((5)).Value = 0 Or RstRslt.Fields((5)).Value = 6)) Or (J = 12 And RstRslt.Fields((5)).Value = 1) Or (J = 13 And RstRslt.Fields((5)).Value = 2) Or (J = 14 And RstRslt.Fields((5)).Value = 3) Or (J = 15 And RstRslt.Fields((5)).Value = 4) Or (J = 16 And RstRslt.Fields((5)).Value = 5) Or (J = 17 And RstRslt.Fields((5)).Value = 7)) Then
					Select Case RstRslt.Fields((5)).Value
						' K is derived from the row, not from J. For types 0 and 6 it is month
						' minus 1, so month 4 gives K=3.
						Case 0, 6 : K = RstRslt.Fields((7)).Value - 1
						Case 1, 2, 3, 4, 5 : K = 11 + RstRslt.Fields((5)).Value
						Case 7 : K = 17
					End Select
					' Under Kapod 8, unless AnadrXeir is set, field 8 of rows whose field 4 is not
					' 1 goes to Anadrom instead of Misthos.
					If ApiKin.Kapod = 8 And Not AnadrXeir And RstRslt.Fields((4)).Value <> 1 Then
						Api.Anadrom(K) = Api.Anadrom(K) + RstRslt.Fields((8)).Value
					Else
						Api.Misthos(K) = Api.Misthos(K) + RstRslt.Fields((8)).Value
					End If
					If RstRslt.Fields((4)).Value <> 1 Then Api.ApiAxia(K) = Api.ApiAxia(K) + RstRslt.Fields((8)).Value
					Api.Axia3(K) = Api.Axia3(K) + RstRslt.Fields((21)).Value
					Api.ProsDoro(K) = Api.ProsDoro(K) + RstRslt.Fields((27)).Value
					Api.Eee(K) = Api.Eee(K) + RstRslt.Fields((44)).Value
					' Field 45 goes to the first nonzero Sposo entry of the slot. If all 30 are
					' zero, it is not added anywhere.
					For KK = 0 To 29
						If Not Api.Sposo(K, KK, 0) = 0 Then
							Api.Sposo(K, KK, 0) = Api.Sposo(K, KK, 0) + RstRslt.Fields((45)).Value
							Exit For
						End If
					Next 
					If ApiKin.Iepox = 1 And ApiKin.Kapod = 8 Then Api.Fmy(K) = Api.Fmy(K) + RstRslt.Fields((46)).Value
					
					' Fields 9–20 go to Axia, 22–26 to EpidAxia, 28–35 and 36–43 to column 0 of
					' ErgazAx and ErgodAx, and 47–50 and 51–54 are added again to the first four.
					' Every amount added to ErgazAx or ErgodAx is also subtracted from KinKrat.
					For KK = 0 To 11
						Api.Axia(K, KK) = Api.Axia(K, KK) + RstRslt.Fields((KK + 9)).Value
						If KK <= 4 Then Api.EpidAxia(K, KK) = Api.EpidAxia(K, KK) + RstRslt.Fields((KK + 22)).Value
						If KK <= 7 Then
							Api.ErgazAx(K, KK, 0) = Api.ErgazAx(K, KK, 0) + RstRslt.Fields((KK + 28)).Value
							Api.ErgodAx(K, KK, 0) = Api.ErgodAx(K, KK, 0) + RstRslt.Fields((KK + 36)).Value
							KinKrat(KK, 0) = KinKrat(KK, 0) - RstRslt.Fields((KK + 28)).Value
							KinKrat(KK, 1) = KinKrat(KK, 1) - RstRslt.Fields((KK + 36)).Value
						End If
						If KK <= 3 Then
							Api.ErgazAx(K, KK, 0) = Api.ErgazAx(K, KK, 0) + RstRslt.Fields((KK + 47)).Value
							Api.ErgodAx(K, KK, 0) = Api.ErgodAx(K, KK, 0) + RstRslt.Fields((KK + 51)).Value
							KinKrat(KK, 0) = KinKrat(KK, 0) - RstRslt.Fields((KK + 47)).Value
							KinKrat(KK, 1) = KinKrat(KK, 1) - RstRslt.Fields((KK + 51)).Value
						End If
					Next 
					' Each row is applied to at most one slot.
					Exit For
				End If
			Next 
			RstRslt.MoveNext()
		Loop Until RstRslt.EOF
	End Sub
	
	'Ïí. ìïñßï
	Private Sub CalcAnadr(ByRef Kin As Kinrec, ByRef ApiKin As Kinrec, ByVal ErgKlash As Boolean)
		Dim Cnt As Byte
		Dim KK As Byte
		
		' The slot whose year equals KanEt(1) and whose month equals KanMon(1)+1 is skipped.
		For Cnt = 0 To 29
			If Api.Etos(Cnt) Then
				If Not Api.Etos(Cnt) = ApiKin.KanEt(1) Or Not Api.Month(Cnt) = ApiKin.KanMon(1) + 1 Then
					Kin.Ketos = Api.Etos(Cnt)
					Kin.Kmonth = Api.Month(Cnt)
					' This maps the slot back to Kapod, the inverse of AddAnalysh's mapping, with
					' slots 18–29 given Kapod 6.
					Select Case Cnt
						Case 0 To 11 : Kin.Kapod = 0
						Case 12, 13, 14, 15, 16 : Kin.Kapod = Cnt - 11
						Case 17 : Kin.Kapod = 7
						Case 18 To 29 : Kin.Kapod = 6
					End Select
					LoadKinKin(Kin, True, False, True, True, ErgKlash, False, False, True)
					' Iklash comes from row 0 of GlParam.Klash when the month precedes Klashmon or
					' Klashmon is 0, and from row 1 otherwise. Nothing changes when IasfKlash is
					' 0.
					If Not Kin.IasfKlash = 0 Then If Kin.Kmonth < GlParam.Klashmon Or GlParam.Klashmon = 0 Then Kin.Iklash = GlParam.Klash(0, Kin.IasfKlash) Else Kin.Iklash = GlParam.Klash(1, Kin.IasfKlash)
					' Prim and Isol are cleared, and Kanadrom is taken from Api only for slots
					' 0–17.
					Kin.Kprim = 0
					Kin.Kisol = 0
					Kin.Khmeres = Api.Hmeres(Cnt)
					Kin.Kdays = Api.Days(Cnt)
					Kin.Khour = Api.Hour(Cnt)
					If Cnt <= 17 Then Kin.Kanadrom = Api.Anadrom(Cnt)
					Kin.Kprog(0) = Api.Prog(Cnt, 0)
					Kin.Kprog(1) = Api.Prog(Cnt, 1)
					' KepType entries equal to 4 become 255 before CalcMis runs.
					For KK = 0 To 4
						If Kin.KepType(KK) = 4 Then Kin.KepType(KK) = 255
					Next 
					CalcMis(Kin, 3, True, False, False)
					LoadDiff(Kin, ApiKin, Cnt)
				End If
			End If
		Next 
		StrogTam(ApiKin)
	End Sub
	
	'Ïí. åðéìåñéóìï
	Private Sub CalcEpimer(ByRef Kin As Kinrec, ByRef ApiKin As Kinrec, ByVal AnadrXeir As Boolean)
		Dim Cnt As Byte
		Dim Dt As Integer
		Dim KK As Byte
		Dim TotPrim As Integer
		
		' Dt is the total weight (Hmeres plus DtAsth) over the active slots 0–17, and it is the
		' divisor of the split below.
		Dt = 0
		For Cnt = 0 To 17
			If Api.Etos(Cnt) Then Dt = Dt + Api.Hmeres(Cnt) + Api.DtAsth(Cnt)
		Next 
		' With AnadrXeir, Kanadrom is split as if it were Kprim, and the final block moves it
		' back.
		If AnadrXeir Then ApiKin.Kprim = ApiKin.Kanadrom
		
		For Cnt = 0 To 17
			If Api.Etos(Cnt) Then
				' For example, with Kprim+Kisol = 100 and three active slots of equal weight, each
				' slot gets RoundNum(33.33) = 33, so TotPrim = 99.
				Api.Prim(Cnt) = RoundNum((ApiKin.Kprim + ApiKin.Kisol) * ((Api.Hmeres(Cnt) + Api.DtAsth(Cnt)) / Dt), 0)
				TotPrim = TotPrim + Api.Prim(Cnt)
				Api.Misthos(Cnt) = Api.Misthos(Cnt) + Api.Prim(Cnt)
				Api.ApiAxia(Cnt) = Api.ApiAxia(Cnt) + Api.Prim(Cnt)
			End If
		Next 
		' The rounding difference goes entirely to the first active slot. In the example above, 1
		' is added there, giving 34.
		If Not TotPrim = ApiKin.Kprim + ApiKin.Kisol Then
			TotPrim = ApiKin.Kprim + ApiKin.Kisol - TotPrim
			For Cnt = 0 To 17
				If Api.Etos(Cnt) Then
					Api.Misthos(Cnt) = Api.Misthos(Cnt) + TotPrim
					Api.Prim(Cnt) = Api.Prim(Cnt) + TotPrim
					Api.ApiAxia(Cnt) = Api.ApiAxia(Cnt) + TotPrim
					Exit For
				End If
			Next 
		End If
		
		For Cnt = 0 To 17
			If Api.Etos(Cnt) Then
				Kin.Ketos = Api.Etos(Cnt)
				Kin.Kmonth = Api.Month(Cnt)
				' Only with AnadrXeir does Kapod follow the slot type. Otherwise every slot is
				' recomputed as Kapod 0.
				If AnadrXeir Then
					Select Case Cnt
						Case 0 To 11 : Kin.Kapod = 0
						Case 12, 13, 14, 15, 16 : Kin.Kapod = Cnt - 11
						Case 17 : Kin.Kapod = 7
					End Select
				Else
					Kin.Kapod = 0
				End If
				' The reload is skipped only for ApiKin's own period with Kapod 0 when Ergasia(16)
				' is 1.
				If Not ApiKin.Ketos = Api.Etos(Cnt) Or Not ApiKin.Kmonth = Api.Month(Cnt) Or Not ApiKin.Kapod = 0 Or Not Ergasia(16) = 1 Then
					' Before 2018, or in January 2018, two LoadKinKin flags depend on IorioAsf
					' being 0. From February 2018 on, both are True.
					If Kin.Ketos < 2018 Or (Kin.Ketos = 2018 And Kin.Kmonth = 1) Then LoadKinKin(Kin, False, False, True, Kin.IorioAsf = 0, False, False, False, Kin.IorioAsf = 0) Else LoadKinKin(Kin, False, False, True, True, False, False, False, True)
					' If the load left year and month at zero, the slot's period is restored and
					' the load is retried as Kapod 6 with most flags off.
					If Kin.Ketos = 0 And Kin.Kmonth = 0 Then
						Kin.Ketos = Api.Etos(Cnt)
						Kin.Kmonth = Api.Month(Cnt)
						Kin.Kapod = 6
						LoadKinKin(Kin, False, False, True, False, False, False, False, False)
					End If
				End If
				
				' The merged slot totals replace whatever LoadKinKin put in these fields before
				' CalcMis runs with mode 0.
				Kin.Khmeres = Api.Hmeres(Cnt)
				Kin.Kdays = Api.Days(Cnt)
				Kin.Khour = Api.Hour(Cnt)
				Kin.Kmisthos = Api.Misthos(Cnt)
				Kin.KapiAxia = Api.ApiAxia(Cnt)
				Kin.Kaxia3 = Api.Axia3(Cnt)
				Kin.Kepidoma = Api.Epidoma(Cnt)
				Kin.KprosDoro = Api.ProsDoro(Cnt)
				Kin.Keee = Api.Eee(Cnt)
				For KK = 0 To 29
					If KK <= 11 Then
						Kin.Kaxia(KK) = Api.Axia(Cnt, KK)
						Kin.KposAxia(KK, 0) = Api.PosAxia(Cnt, KK, 0)
						Kin.KposAxia(KK, 1) = Api.PosAxia(Cnt, KK, 1)
					End If
					If KK <= 4 Then Kin.KepidAxia(KK) = Api.EpidAxia(Cnt, KK)
					Kin.Ksposo(KK, 0) = Api.Sposo(Cnt, KK, 0)
					Kin.Ksposo(KK, 1) = Api.Sposo(Cnt, KK, 1)
				Next 
				Kin.Kprog(0) = Api.Prog(Cnt, 0)
				Kin.Kprog(1) = Api.Prog(Cnt, 1)
				CalcMis(Kin, 0, True, False, False)
				LoadDiff(Kin, ApiKin, Cnt)
			End If
		Next 
		StrogTam(ApiKin)
		If AnadrXeir Then
			ApiKin.Kanadrom = ApiKin.Kprim
			ApiKin.Kprim = 0
		End If
	End Sub
	
End Module
