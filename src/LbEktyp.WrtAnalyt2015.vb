' Builds a per-company text file of yearly employee payroll lines from the movement, employee and
' company tables, then zips it with 7za and hands it to Transfer_Analyt2015. WrtAnalyt2015 runs
' one SQL query ordered by company, employee tax number and category. It then walks each company's
' block of rows five times, rewinding to a saved bookmark between walks. The passes write, in
' turn, company totals, per-employee lines, lines for Kapod 5 movements ("37") and remaining lines
' ("15"). The helper routines share the ColSum and ColTot arrays, the KndLogi counters, the
' FrstTime and Wres flags and the open file #1, so their call order within each pass matters.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports dao

Partial Module LbEktyp

	''' <summary>
	''' ErgEpil selects the employee group: 1 is EypalOrom 0–2 or 4, and 2 is EypalOrom 3 or 5.
	''' EpilComp, if not empty, replaces the Acomp/Ecomp/Mcomp range with an explicit company list.
	''' It must be a run of 10-character codes, because the list loop below consumes it 10
	''' characters at a time.
	''' </summary>
	Public Sub WrtAnalyt2015(ByVal Acomp As String, ByVal Ecomp As String, ByVal Mcomp As String, ByVal Etos As Short, ByVal Oikodom As Boolean, ByVal EpilComp As String, ByVal WrtAuto As Boolean, ByVal ErgEpil As Byte, ByVal PrtZero As Boolean, ByVal MetAll As Boolean)
		Dim Stmt As String, CompCnt As String, SortOrder As String, Xrhsh As String, Ypcode As Object
		Dim Cnt As New ADODB.Recordset, KinKin1 As Kinrec, Wres As Boolean, RstCode As String, RstXrhsh As Short
		Dim FrstTime As Boolean, ErgWrt As Boolean, ErgTot As Boolean, WasKinRst As Boolean
		Dim BookMrk As Object, LnCode As String, LnCtyp As String, RstPerig As String, TcloseDat As String, TopenDat As String
		Dim ThsiCode As Boolean, ErgKinRst As Boolean, ColTot(7) As Integer, d As Short, RstSeira As String
		Dim ColSum(7, 1) As Integer, ColKinRst As Integer, ParmVal(2) As Integer, KndLogi(6) As Integer, Aporia As Integer
		Dim EpilList As String

		On Error GoTo ErrHandl

		KinKin1.Initialize()

		' The warning shown here depends on PrtZero and appears only for group 2 without MetAll.
		If ErgEpil = 2 And MetAll = False Then
			If PrtZero = True Then
				MsgBox("Θα μεταφερθούν ΜΟΝΟ κινήσεις, για τις οποίες δεν υπολογίζεται φόρος στο αρχείο της οριστικής ή έχουν τύπο αποδοχής '02' ή '14'", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
			Else
				MsgBox("Θα μεταφερθούν ΜΟΝΟ κινήσεις με τύπο αποδοχής '02' ή '14' στο αρχείο της οριστικής.", MsgBoxStyle.Information, "ΠΡΟΣΟΧΗ")
			End If
		End If

		Call FixOria(Acomp, Ecomp, Mcomp, 10)

		' Aporia is not assigned anywhere in this method. Its value reaches the gross-up formulas
		' below only through this call.
		Call LoadParams(Etos, Aporia, ParmVal)

		'Add Kinhseis part
		Select Case ErgEpil
			Case 1
				' Column positions are fixed. With 25 columns, Count-3 is Eafm, Count-7 is
				' EypalOrom, Count-16/-17 are the Taxis fields and Count-18 is EapodType. The
				' union branch keeps the same layout. For 2020, Kapod 10 is also accepted.
				Stmt = "Select Ergaz.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Lmemo," & _
			"Company.Lafm,Ergaz.EapodType," & _
			"Company.CtaxisCode,Company.CtaxisPass,Company.Cepon," & _
			"Company.Cpateras,Company.CafmTayf,Company.CeidComp," & _
			"Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon," & _
			"Ergaz.EypalOrom,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Eafm,Ergaz.Etekna,Ergaz.Eamk " & _
				"From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
				"Inner Join Company On Kins.Ccode=Company.Ccode " & _
				"Where Kapod In (0,1,2,3,4,5,6,7,8" & IIf(Etos = 2020, ",10)", ")") & _
				" And ((Ergaz.EypalOrom<=2) Or (Ergaz.EypalOrom=4)) And Ergaz.Efmy=1" & _
				" And Kins.Ketos=" & Etos & _
				IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")

			Case 2
				' Group 2 puts a literal 0 in column 7 and EapodType in column 18. As a result,
				' Count-7 reads EapodType here, and RstXrhsh groups by acceptance type instead of
				' by EypalOrom.
				Stmt = "Select Ergaz.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Company.Lmemo," & _
				"Company.Lafm,0," & _
				"Company.CtaxisCode,Company.CtaxisPass,Company.Cepon," & _
				"Company.Cpateras,Company.CafmTayf,Company.CeidComp," & _
				"Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon," & _
				"Ergaz.EapodType,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.Eafm,Ergaz.Etekna,Ergaz.Eamk " & _
				"From (Kins Inner Join Ergaz On Kins.Ccode=Ergaz.Ccode And Kins.Ecode=Ergaz.Ecode) " & _
				"Inner Join Company On Kins.Ccode=Company.Ccode " & _
				"Where Kapod In (0,1,2,3,4,5,6,7,8)" & _
				" And ((Ergaz.EypalOrom=3) Or (Ergaz.EypalOrom=5)) And Ergaz.Efmy=1" & _
				" And Kins.Ketos=" & Etos & _
				IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")

		End Select

		' The original list is saved here because the loop below empties EpilComp, and the union
		' part needs the list again.
		EpilList = EpilComp
		If EpilComp = "" Then
			' A range filter is added only when a bound is given, or when Mcomp is a real mask
			' rather than empty or ten asterisks.
			If (Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10))) Then
				Stmt = Stmt & " And Kins.Ccode>='" & VB.Replace(VB.Trim(Acomp), "'", "''") & "' And Kins.Ccode<='" & VB.Replace(VB.Trim(Ecomp), "'", "''") & "'"
				If Not (Mcomp = "" Or Mcomp = New String("*", 10)) Then
					Stmt = Stmt & " And Kins.Ccode Like '" & VB.Replace(VB.Trim(Mcomp), "'", "''") & "'"
				End If
			End If
		Else
			'Multi select
			Stmt = Stmt & " And ("
			Do
				Stmt = Stmt & "Ergaz.Ccode='" & VB.Replace(VB.Trim(VB.Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
				EpilComp = VB.Right(EpilComp, Len(EpilComp) - 10)
			Loop Until EpilComp = ""
			Stmt = VB.Left(Stmt, Len(Stmt) - 4) & ")"
		End If
		'Add Ergazomenoi part
		If ErgEpil = 1 Then
			Stmt = Stmt & " Union "

			' The union adds one placeholder row per qualifying employee, with Ketos, Kmonth and
			' Kapod set to 0. The passes below detect these rows by Ketos = 0.
			Stmt = Stmt & "Select Ergaz.Ccode,Ergaz.Ecode,0,0,0,Company.Lmemo," & _
			   "Company.Lafm,Ergaz.EapodType," & _
			   "Company.CtaxisCode,Company.CtaxisPass,Company.Cepon," & _
			   "Company.Cpateras,Company.CafmTayf,Company.CeidComp," & _
			   "Company.Codos,Company.Cpolh,Company.Ctk,Company.Cmon," & _
			   "Ergaz.EypalOrom,Eepon,Eonoma,EonomPat,Ergaz.Eafm,Etekna,Eamk " & _
			   "From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " & _
			   "Where ((Ergaz.EypalOrom<=2) Or (Ergaz.EypalOrom=4)) And Ergaz.Efmy=1" & _
			   IIf(Oikodom = False, " And Ergaz.Eoikodom=0", "")

			EpilComp = EpilList
			If EpilComp = "" Then
				If (Acomp <> "" Or Ecomp <> "" Or (Mcomp <> "" And Mcomp <> New String("*", 10))) Then
					Stmt = Stmt & " And Ergaz.Ccode>='" & VB.Replace(VB.Trim(Acomp), "'", "''") & "' And Ergaz.Ccode<='" & VB.Replace(VB.Trim(Ecomp), "'", "''") & "'"
					If Not (Mcomp = "" Or Mcomp = New String("*", 10)) Then
						Stmt = Stmt & " And Ergaz.Ccode Like '" & VB.Replace(VB.Trim(Mcomp), "'", "''") & "'"
					End If
				End If
			Else
				'Multi select
				Stmt = Stmt & " And ("
				Do
					Stmt = Stmt & "Ergaz.Ccode='" & VB.Replace(VB.Trim(VB.Mid(EpilComp, 1, 10)), "'", "''") & "' Or "
					EpilComp = VB.Right(EpilComp, Len(EpilComp) - 10)
				Loop Until EpilComp = ""
				Stmt = VB.Left(Stmt, Len(Stmt) - 4) & ")"
			End If

			' Add new Ergaz which work only few days. These days can be 0 or they can be paid.
			Stmt = Stmt & " And (Ecode In (Select Ecode From ErgPlhr Where ErgPlhr.Ccode=Ergaz.Ccode And Petos=" & Etos & ")" & _
			  " Or   Ecode In (Select Ecode From ErgAuto Where Ergauto.Ccode=Ergaz.Ccode And Right(AutDat1,4)=" & Etos & "))" & _
			  " And Ecode Not In (Select Ecode From Kins Where Kins.Ccode=Ergaz.Ccode And Ketos=" & Etos & " And Kapod<>5)"

		End If
		' Every group-break test below assumes the rows of one company, employee and category are
		' adjacent. This ordering provides that, and group 2 also orders by EapodType because it
		' groups by it.
		If ErgEpil = 1 Then
			Stmt = Stmt & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EypalOrom"
		Else
			Stmt = Stmt & " Order By Ergaz.Ccode,Ergaz.Eafm,Ergaz.EypalOrom,Ergaz.EapodType"
		End If

		Wres = False

		' A static cursor is used because each company is re-read several times through Bookmark.
		Cnt.Open(Stmt, Lbmodule.MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		If Cnt.RecordCount > 0 Then

			Cnt.MoveFirst()
			Do

				FrstTime = True

				ColKinRst = 0
				' Only indexes 0–7 exist in ColSum and ColTot, so the guard limits the reset to
				' those.
				For I = 0 To 11
					If I <= 7 Then
						ColSum(I, 0) = 0
						ColSum(I, 1) = 0
						ColTot(I) = 0
					End If
				Next
				CompCode = ""
				RstPerig = ""
				RstXrhsh = -1

				If Cnt.EOF = False Then
					' This bookmark marks the company's first row. Each later pass rewinds here.
					BookMrk = Cnt.Bookmark
				End If

				' A False result from GetFile jumps to Continue1, which ends the whole run, not
				' just this company.
				FlExtName = "C:\JL10"
				If Lbmodule.GetFile(Cnt.Fields.Item(0).Value, "") = False Then
					GoTo Continue1
				End If

				FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)

				Do
					' A break fires when category, the first 9 characters of the tax number, or
					' the company differs from the remembered values. It is skipped on the first
					' row because RstPerig is still empty. The previous group is flushed before
					' the current row is added.
					If (RstXrhsh <> IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value) Or RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9) Or CompCode <> VB.Trim(Cnt.Fields.Item(0).Value)) And RstPerig <> "" Then
						If ErgEpil = 1 Then
							Call GetPlhr_Analyt2015(Cnt, ColSum, KndLogi, Wres, Etos, Aporia)
						End If

						Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
						' GetRestApod runs only on an employee or company change, not on a
						' category change within the same employee.
						If (RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9) Or CompCode <> VB.Trim(Cnt.Fields.Item(0).Value)) And ErgEpil = 1 Then
							Call GetRestApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, KndLogi, Etos, ColKinRst, ErgEpil, RstCode, LnCtyp)
						End If
					End If

					' On a company change the current row is left unread, and the loop exits with
					' the cursor on the next company's first row.
					If CompCode <> VB.Trim(Cnt.Fields.Item(0).Value) And CompCode <> "" Then
						Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
						If WrtAuto = True And ErgEpil = 1 Then
							Call GetRstApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, ColKinRst, Etos, LnCtyp, ErgEpil)
						End If
						Exit Do
					Else
						CompCode = VB.Trim(Cnt.Fields.Item(0).Value)
						RstPerig = VB.Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)
						RstXrhsh = IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value)
						TaxisCode = VB.Trim(Cnt.Fields.Item(Cnt.Fields.Count - 17).Value)
						TaxisPass = VB.Trim(Cnt.Fields.Item(Cnt.Fields.Count - 16).Value)
						' Pass 1 sums only real movements (Ketos not 0) other than Kapod 5. Kapod
						' 5 is handled by passes 2 and 4.
						If Cnt.Fields.Item(2).Value <> 0 And Cnt.Fields.Item(4).Value <> 5 Then
							KinKin1.Ccode = Cnt.Fields.Item(0).Value
							KinKin1.Ecode = Cnt.Fields.Item(1).Value
							KinKin1.Ketos = Cnt.Fields.Item(2).Value
							KinKin1.Kmonth = Cnt.Fields.Item(3).Value
							KinKin1.Kapod = Cnt.Fields.Item(4).Value
							Call LoadKinKin(KinKin1, False, False, True, False, False, False, False, False)
							Call CalcKinSums(KinKin1)
							Call SumOne_Analyt2015(Cnt, KinKin1, ErgEpil, ColSum, ColKinRst, RstCode, PrtZero, MetAll)
						End If
					End If
					Cnt.MoveNext()
				Loop Until Cnt.EOF = True
				' The last group never sees a break inside the loop, so it is flushed here. When
				' the loop left on a company change, the break branch above has already flushed
				' it.
				If Cnt.EOF = True Then
					If ErgEpil = 1 Then
						Call GetPlhr_Analyt2015(Cnt, ColSum, KndLogi, Wres, Etos, Aporia)
					End If
					Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)

					If ErgEpil = 1 Then
						Call GetRestApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, KndLogi, Etos, ColKinRst, ErgEpil, RstCode, LnCtyp)
					End If
					If WrtAuto = True And ErgEpil = 1 Then
						Call GetRstApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, ColKinRst, Etos, LnCtyp, ErgEpil)
					End If
				End If

				Cnt.Bookmark = BookMrk

				CompCode = ""
				RstPerig = ""
				RstXrhsh = -1

				'First do all the kinhseis only
				Do
					' Pass 2 grosses up the summed net amount for Kapod 5 movements of each
					' employee by the rate Aporia, given in hundredths of a percent. With Aporia
					' 2000 and ColSum(4,0) 799, the gross is Round(998.75) = 999. That implies a
					' rate of 2002 hundredths, which is above 2000, so it is reduced to 998.
					If (RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)) And RstPerig <> "" And ColSum(1, 0) <> 0 Then
						'Calculate Ypol. Fora

						ColSum(3, 0) = RoundNum((ColSum(4, 0) * (100 / (100 - Aporia / 100))), 0)
						If ColSum(3, 0) <> 0 Then
							If CInt((ColSum(3, 0) - ColSum(4, 0)) / ColSum(3, 0) * 10000) > Aporia Then
								ColSum(3, 0) = ColSum(3, 0) - 1
							End If
						End If
						Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)

					End If
					If CompCode <> VB.Trim(Cnt.Fields.Item(0).Value) And CompCode <> "" Then
						Exit Do
					Else
						CompCode = VB.Trim(Cnt.Fields.Item(0).Value)
						RstPerig = VB.Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)
						RstXrhsh = IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value)
						If Cnt.Fields.Item(4).Value = 5 Then
							KinKin1.Ccode = Cnt.Fields.Item(0).Value
							KinKin1.Ecode = Cnt.Fields.Item(1).Value
							KinKin1.Ketos = Cnt.Fields.Item(2).Value
							KinKin1.Kmonth = Cnt.Fields.Item(3).Value
							KinKin1.Kapod = Cnt.Fields.Item(4).Value
							Call LoadKinKin(KinKin1, False, False, True, False, False, False, False, False)
							Call CalcKinSums(KinKin1)
							Call SumOne_Analyt2015(Cnt, KinKin1, ErgEpil, ColSum, ColKinRst, RstCode, PrtZero, MetAll)
						End If
					End If
					Cnt.MoveNext()
				Loop Until Cnt.EOF = True
				'Calculate Ypol. Fora

				If ColSum(1, 0) <> 0 Then
					ColSum(3, 0) = RoundNum((ColSum(4, 0) * (100 / (100 - Aporia / 100))), 0)
					If ColSum(3, 0) <> 0 Then
						If CInt((ColSum(3, 0) - ColSum(4, 0)) / ColSum(3, 0) * 10000) > Aporia Then
							ColSum(3, 0) = ColSum(3, 0) - 1
						End If
					End If
					Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)

				End If

				' The totals line is written only if the first total column is nonzero.
				If ColTot(1) <> 0 Then
					Call WrtTotal_Analyt2015(Cnt, Etos, ErgEpil, ColTot)

				End If

				' These flags change how GetPlhr and FixTotal behave in the detail passes that
				' follow. FrstTime is reset to True at the start of each company.
				Wres = True
				FrstTime = False

				Cnt.Bookmark = BookMrk
				CompCode = ""
				RstPerig = ""
				RstXrhsh = -1

				ErgKinRst = False

				Do
					' Pass 3 writes one line per employee and category. A line is written only
					' when something was summed, or when the group held a placeholder row.
					' RstXrhsh = -1 blocks a write before the first row.
					If (RstXrhsh <> IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value) Or RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)) And RstPerig <> "" And RstXrhsh <> -1 And (ColSum(1, 0) <> 0 Or (ColSum(1, 1) <> 0 And ErgEpil = 2) Or ErgKinRst = True) Then
						If ErgEpil = 1 Then
							Call GetPlhr_Analyt2015(Cnt, ColSum, KndLogi, Wres, Etos, Aporia)
						End If
						Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
						Call WrtErg_Analyt2015(Cnt, ColSum, KndLogi, ColKinRst, RstCode, LnCtyp, ErgEpil)
						ErgKinRst = False
					End If

					If ErgEpil = 1 Then
						' For group 1, EapodType is mapped to a two-character line type; values
						' outside 1–11 keep the previous type. This runs after the flush above, so
						' each flushed line carries the type of the group it closes, not that of
						' the current row.
						Select Case Cnt.Fields.Item(Cnt.Fields.Count - 18).Value
							Case 1
								LnCtyp = "01"
							Case 2
								LnCtyp = "04"
							Case 3
								LnCtyp = "05"
							Case 4
								LnCtyp = "08"
							Case 5
								LnCtyp = "09"
							Case 6
								LnCtyp = "10"
							Case 7
								LnCtyp = "11"
							Case 8
								LnCtyp = "16"
							Case 9
								LnCtyp = "03"
							Case 10
								LnCtyp = "56"
							Case 11
								LnCtyp = "57"
						End Select
					End If
					If CompCode <> VB.Trim(Cnt.Fields.Item(0).Value) And CompCode <> "" Then
						Exit Do
					Else
						CompCode = VB.Trim(Cnt.Fields.Item(0).Value)
						RstPerig = VB.Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)
						RstXrhsh = IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value)
						If Cnt.Fields.Item(2).Value <> 0 Then
							KinKin1.Ccode = Cnt.Fields.Item(0).Value
							KinKin1.Ecode = Cnt.Fields.Item(1).Value
							KinKin1.Ketos = Cnt.Fields.Item(2).Value
							KinKin1.Kmonth = Cnt.Fields.Item(3).Value
							KinKin1.Kapod = Cnt.Fields.Item(4).Value
							Call LoadKinKin(KinKin1, False, False, True, False, False, False, False, False)
							Call CalcKinSums(KinKin1)
							' Kapod 5 rows are loaded but not summed in this pass. This keeps them
							' out of the ordinary lines.
							If Cnt.Fields.Item(4).Value <> 5 Then
								Call SumOne_Analyt2015(Cnt, KinKin1, ErgEpil, ColSum, ColKinRst, RstCode, PrtZero, MetAll)
							End If
						Else
							' A placeholder row has no amounts. The flag makes sure the employee
							' still gets a line.
							ErgKinRst = True
						End If
					End If
					Cnt.MoveNext()
				Loop Until Cnt.EOF = True

				' This final flush uses the same conditions as the in-loop break.
				If ColSum(1, 0) <> 0 Or (ColSum(1, 1) <> 0 And ErgEpil = 2) Or ErgKinRst = True Then
					If ErgEpil = 1 Then
						Call GetPlhr_Analyt2015(Cnt, ColSum, KndLogi, Wres, Etos, Aporia)
					End If
					Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
					Call WrtErg_Analyt2015(Cnt, ColSum, KndLogi, ColKinRst, RstCode, LnCtyp, ErgEpil)
				End If

				'KndLogi
				KndLogi(0) = 0
				KndLogi(1) = 0
				KndLogi(2) = 0
				KndLogi(3) = 0
				KndLogi(4) = 0
				KndLogi(5) = 0
				KndLogi(6) = 0

				Cnt.Bookmark = BookMrk
				CompCode = ""
				RstPerig = ""
				RstXrhsh = -1

				' Pass 4 repeats the Kapod 5 gross-up of pass 2, but writes a "37" line per
				' employee instead of adding to the totals.
				LnCtyp = "37"
				Do

					If (RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)) And RstPerig <> "" And ColSum(1, 0) <> 0 Then

						'Calculate Ypol. Fora

						ColSum(3, 0) = RoundNum((ColSum(4, 0) * (100 / (100 - Aporia / 100))), 0)
						If ColSum(3, 0) <> 0 Then
							If CInt((ColSum(3, 0) - ColSum(4, 0)) / ColSum(3, 0) * 10000) > Aporia Then
								ColSum(3, 0) = ColSum(3, 0) - 1
							End If
						End If

						Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
						Call WrtErg_Analyt2015(Cnt, ColSum, KndLogi, ColKinRst, RstCode, LnCtyp, ErgEpil)
					End If
					If CompCode <> VB.Trim(Cnt.Fields.Item(0).Value) And CompCode <> "" Then
						Exit Do
					Else
						CompCode = VB.Trim(Cnt.Fields.Item(0).Value)
						RstPerig = VB.Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)
						RstXrhsh = IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value)
						If Cnt.Fields.Item(4).Value = 5 Then
							KinKin1.Ccode = Cnt.Fields.Item(0).Value
							KinKin1.Ecode = Cnt.Fields.Item(1).Value
							KinKin1.Ketos = Cnt.Fields.Item(2).Value
							KinKin1.Kmonth = Cnt.Fields.Item(3).Value
							KinKin1.Kapod = Cnt.Fields.Item(4).Value
							Call LoadKinKin(KinKin1, False, False, True, False, False, False, False, False)
							Call CalcKinSums(KinKin1)
							Call SumOne_Analyt2015(Cnt, KinKin1, ErgEpil, ColSum, ColKinRst, RstCode, PrtZero, MetAll)
						End If
					End If
					Cnt.MoveNext()
				Loop Until Cnt.EOF = True

				'Calculate Ypol. Fora

				If ColSum(1, 0) <> 0 Then
					ColSum(3, 0) = RoundNum((ColSum(4, 0) * (100 / (100 - Aporia / 100))), 0)
					If ColSum(3, 0) <> 0 Then
						If CInt((ColSum(3, 0) - ColSum(4, 0)) / ColSum(3, 0) * 10000) > Aporia Then
							ColSum(3, 0) = ColSum(3, 0) - 1
						End If
					End If

					Call FixTotal_Analyt2015(Cnt, ErgEpil, FrstTime, ColTot, ColSum, ColKinRst)
					Call WrtErg_Analyt2015(Cnt, ColSum, KndLogi, ColKinRst, RstCode, LnCtyp, ErgEpil)

				End If
				Cnt.Bookmark = BookMrk
				CompCode = ""
				RstPerig = ""
				RstXrhsh = -1

				' Pass 5 only detects employee changes and lets GetRestApod write "15" lines for
				' group 1. No sums are added here.
				LnCtyp = "15"

				Do
					If (RstPerig <> Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)) And RstPerig <> "" And ErgEpil = 1 Then
						Call GetRestApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, KndLogi, Etos, ColKinRst, ErgEpil, RstCode, LnCtyp)
					End If
					If CompCode <> VB.Trim(Cnt.Fields.Item(0).Value) And CompCode <> "" Then
						Exit Do
					Else
						CompCode = VB.Trim(Cnt.Fields.Item(0).Value)
						RstPerig = VB.Left(Cnt.Fields.Item(Cnt.Fields.Count - 3).Value, 9)
						RstXrhsh = IIf(ErgEpil = 1, IIf(Cnt.Fields.Item(Cnt.Fields.Count - 7).Value <= 2, 0, 4), Cnt.Fields.Item(Cnt.Fields.Count - 7).Value)
					End If
					Cnt.MoveNext()
				Loop Until Cnt.EOF = True

				If ErgEpil = 1 Then
					Call GetRestApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, KndLogi, Etos, ColKinRst, ErgEpil, RstCode, LnCtyp)
				End If

				If WrtAuto = True And ErgEpil = 1 Then
					Call GetRstApod_Analyt2015(Cnt, FrstTime, ColSum, ColTot, ColKinRst, Etos, LnCtyp, ErgEpil)
				End If

				' The file must be closed before zipping so its full content is on disk.
				FileClose(1)
				' Shell waits for 7za to finish before the zip is transferred. The quotes keep
				' paths with spaces intact.
				Call Shell("""" & My.Application.Info.DirectoryPath & "\7za"" a """ & FlExtName & ".zip"" """ & FlExtName & """", AppWinStyle.Hide, True)


				' When pass 5 stopped on a company change, the cursor is on the next company's
				' first row, so the outer loop continues there. It ends when that pass reached
				' EOF.
				Call Transfer_Analyt2015(Cnt, Etos, ErgEpil)


			Loop Until Cnt.EOF = True
		Else

			' This message is shown when the query returns no rows; no file is written.
			Call ErrMess(18, "", "", 0)

		End If

		' This jump skips the error handler on normal completion.
		GoTo Continue1
ErrHandl:
		' Error 71 is Visual Basic's "disk not ready". Retry re-runs the failing statement through
		' Resume, and Cancel falls through to cleanup.
		If Err.Number = 71 Then
			If MsgBox("Το Drive δεν είναι έτοιμο.", MsgBoxStyle.Critical + MsgBoxStyle.RetryCancel, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Retry Then
				Resume
			End If
		Else
			MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		End If


' Cleanup runs after normal completion, after a GetFile failure and after a handled error.
Continue1:

		FileClose(1)
		' The recordset is closed only if it is still open, since this point can be reached before
		' or after Open.
		If Cnt.State <> ADODB.ObjectStateEnum.adStateClosed Then Cnt.Close()
		Cnt = Nothing
		On Error GoTo 0

	End Sub

End Module
