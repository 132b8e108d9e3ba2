' Computes leave entitlement month by month in thousandths of a day, and writes a readable trace
' of each figure into the module-level Trace array. FixMonth adds a worked fraction of a month to
' CntMon, the same kind of value CalcMonth prorates by. CalcMonth picks a yearly day count from
' service length and work pattern, prorates it by CntMon/12 and adds it to the running total
' Shmeres. For records outside its full-time branch, CalcMonth hands the figure to PinMeiom, which
' scales it by a ratio over 25 that depends on service. Trace keeps two entries per month, one for
' Kapod 0 and one for other Kapod values.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.OleDb
Partial Module LbCalcMis

	''' <summary>
	''' Thmeres is both input and output. On the full-time path it is overwritten, and on the other
	''' paths its incoming value is scaled. Its final value is always added to Shmeres. When CntMon
	''' is 0 on the full-time path, Thmeres passes through unchanged and is still added.
	''' </summary>
	Private Sub CalcMonth(ByRef Wkin As Lbprog.Kinrec, ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByVal CntMon As Single, ByRef Thmeres As Integer)
		Dim DateHr(1) As Date
		Dim NumDays As Integer
		Dim ergasimes As Byte
		If Wkin.Idaskal = 0 Then
			If Wkin.Ifull = 1 Then
				If CntMon <> 0 Then
					' The leave date ends the period only when it falls in the year Ketos. An
					' empty date, or one from another year, counts service to 31 December of
					' Ketos. Dates are stored as YYYYMMDD text and rebuilt as day/month/year for
					' CDate.
					If Wkin.Iapoxorisi(0) = "" Or (Wkin.Iapoxorisi(0) <> "" And Val(VB.Mid(Wkin.Iapoxorisi(0), 1, 4)) <> Wkin.Ketos) Then
						DateHr(0) = CDate("31/12/" & CStr(Wkin.Ketos))
					Else
						DateHr(0) = CDate(VB.Mid(Wkin.Iapoxorisi(0), 7, 2) & "/" & VB.Mid(Wkin.Iapoxorisi(0), 5, 2) & "/" & VB.Mid(Wkin.Iapoxorisi(0), 1, 4))
					End If
					DateHr(1) = CDate(VB.Mid(Wkin.Iproslipsi(0), 7, 2) & "/" & VB.Mid(Wkin.Iproslipsi(0), 5, 2) & "/" & VB.Mid(Wkin.Iproslipsi(0), 1, 4))
					ergasimes = Lbprog.Ergasimes(Wkin)
					' Service in years is prior service IgenProyp at 300 per year, plus the days
					' from hire to the end date over 365. For example, IgenProyp 3000 with 730
					' days gives 10 + 2 = 12, which enters this branch.
					If Wkin.IgenProyp / 300 + System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365 >= 12 Then
						' The lower scale applies when Ipenth is set, or at most five working days
						' go with Iplhres 0 or IypalOrom 2 (Ifull is already 1 here). The same
						' test is repeated in each Case below.
						If Wkin.Ipenth Or (Wkin.Ifull = 1 And Wkin.Iplhres = 0 And ergasimes <= 5) Or (ergasimes <= 5 And Wkin.IypalOrom = 2) Then
							NumDays = 25000
						Else
							NumDays = 30000
						End If
						' Service of 25 or more years adds one day, so the yearly figure becomes
						' 26 or 31 days.
						If Wkin.IgenProyp / 300 + System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365 >= 25 Then
							NumDays = NumDays + 1000
						End If
						' The even slot 2*(Kmonth-1) takes Kapod 0 and the next slot takes any
						' other Kapod. The same pattern is used throughout.
						If Wkin.Kapod = 0 Then
							Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & CStr(NumDays / 1000) & " * " & VB.Format(CntMon, "#0.00000") & " / 12"
						Else
							Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & CStr(NumDays / 1000) & " * " & VB.Format(CntMon, "#0.00000") & " / 12"
						End If
						' The yearly figure is prorated by months worked: 30000 with CntMon 0.5
						' gives 1250, i.e. 1.25 days.
						Thmeres = Lbmodule.RoundNum(NumDays * CntMon / 12, 0)
						' The 1.2 factor checks Kapod on Kin, while the trace slot uses
						' Wkin.Kapod. The product is converted back to Integer, so 2500 becomes
						' 3000.
						If Wkin.Ipenth And Kin.Kapod = 3 Then Thmeres = Thmeres * 1.2
					Else
						' Below 12 years, only whole years since hire count and prior service is
						' ignored. 0 years gives 20 or 24 days, 1 gives 21 or 25, 2 to 9 give 22
						' or 26, and 10 or more give 25 or 30. A negative count matches no case
						' and leaves Thmeres as passed in.
						Select Case Int(System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365)
							Case 0
								If Wkin.Ipenth Or (Wkin.Ifull = 1 And Wkin.Iplhres = 0 And ergasimes <= 5) Or (ergasimes <= 5 And Wkin.IypalOrom = 2) Then
									Thmeres = Lbmodule.RoundNum(20000 * CntMon / 12, 0)
									If Wkin.Ipenth And Kin.Kapod = 3 Then Thmeres = Thmeres * 1.2
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=20 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=20 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									End If
								Else
									Thmeres = Lbmodule.RoundNum(24000 * CntMon / 12, 0)
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=24 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=24 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									End If
								End If
							Case 1
								If Wkin.Ipenth Or (Wkin.Ifull = 1 And Wkin.Iplhres = 0 And ergasimes <= 5) Or (ergasimes <= 5 And Wkin.IypalOrom = 2) Then
									Thmeres = Lbmodule.RoundNum(21000 * CntMon / 12, 0)
									If Wkin.Ipenth And Kin.Kapod = 3 Then Thmeres = Thmeres * 1.2
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=21 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=21 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									End If
								Else
									Thmeres = Lbmodule.RoundNum(25000 * CntMon / 12, 0)
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=25 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=25 * " & VB.Format(CntMon, "#0.00000") & " / 12"
									End If
								End If
							Case 2 To 9
								If Wkin.Ipenth Or (Wkin.Ifull = 1 And Wkin.Iplhres = 0 And ergasimes <= 5) Or (ergasimes <= 5 And Wkin.IypalOrom = 2) Then
									Thmeres = Lbmodule.RoundNum(22000 * CntMon / 12, 0)
									If Wkin.Ipenth And Kin.Kapod = 3 Then Thmeres = Thmeres * 1.2
									If Wkin.Kapod = 0 Then
										' From 2 years on, the trace shows only the yearly figure
										' without the CntMon factor, although Thmeres is still
										' prorated.
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=22"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=22"
									End If
								Else
									Thmeres = Lbmodule.RoundNum(26000 * CntMon / 12, 0)
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=26"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=26"
									End If
								End If
							Case Is >= 10
								If Wkin.Ipenth Or (Wkin.Ifull = 1 And Wkin.Iplhres = 0 And ergasimes <= 5) Or (ergasimes <= 5 And Wkin.IypalOrom = 2) Then
									Thmeres = Lbmodule.RoundNum(25000 * CntMon / 12, 0)
									If Wkin.Ipenth And Kin.Kapod = 3 Then Thmeres = Thmeres * 1.2
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=25"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=25"
									End If
								Else
									Thmeres = Lbmodule.RoundNum(30000 * CntMon / 12, 0)
									If Wkin.Kapod = 0 Then
										Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=30"
									Else
										Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=30"
									End If
								End If
						End Select
					End If


					' June to October append a note from SynErg row Kmonth-6, rows 0 to 4. Column
					' 0 is printed as is, and column 1 is in hundredths shown as a percentage, so
					' 1250 shows as 12.50%.
					If Wkin.Kmonth >= 6 And Wkin.Kmonth <= 10 Then
						If SynErg(Wkin.Kmonth - 6, 0) <> 0 Then
							If Wkin.Kapod = 0 Then
								Trace((Wkin.Kmonth - 1) * 2) = Trace((Wkin.Kmonth - 1) * 2) & " Συνεργ." & CStr(SynErg(Wkin.Kmonth - 6, 0)) & " Ημ." & VB.Format(SynErg(Wkin.Kmonth - 6, 1) / 100, "##0.00") & "%"
							Else
								Trace(1 + ((Wkin.Kmonth - 1) * 2)) = Trace(1 + ((Wkin.Kmonth - 1) * 2)) & " Συνεργ." & CStr(SynErg(Wkin.Kmonth - 6, 0)) & " Ημ." & VB.Format(SynErg(Wkin.Kmonth - 6, 1) / 100, "##0.00") & "%"
							End If
						End If
					End If
				End If
			Else
				' Records that are not full-time keep the incoming Thmeres, and PinMeiom scales it
				' using month trace slots.
				PinMeiom(Wkin, Thmeres, True)
			End If
		Else
			' When Idaskal is nonzero, the incoming Thmeres is scaled by 2/25, so 25000 gives
			' 2000.
			If Wkin.Kapod = 0 Then
				Trace((Wkin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Thmeres / 1000, "##0.000") & " * 2 / 25"
			Else
				Trace(1 + ((Wkin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Thmeres / 1000, "##0.000") & " * 2 / 25"
			End If
			Thmeres = Lbmodule.RoundNum(Thmeres * 2 / 25, 0)
		End If

		Shmeres = Shmeres + Thmeres
	End Sub
	''' <summary>
	''' Adds to CntMon the fraction of month Month in year Etos covered by up to ten hire/leave
	''' slots, measured against the month's day count. Slots with both dates blank are skipped.
	''' </summary>
	Private Sub FixMonth(ByRef Kin As Lbprog.Kinrec, ByVal Etos As Integer, ByVal Month As Byte, ByRef CntMon As Single)
		Dim i As Byte
		Dim MonthDays As Byte
		MonthDays = Lbmodule.GetMaxMonthDay(CShort(Etos), Month)
		For i = 0 To 9
			If (Trim(Kin.Iproslipsi(i)) <> "") Or (Trim(Kin.Iapoxorisi(i)) <> "") Then
				' When both dates fall in this month, days are counted inclusively and the loop
				' goes on to later slots. For example, the 5th to the 14th of a 30-day month adds
				' 10/30.
				If Val(VB.Mid(Kin.Iproslipsi(i), 1, 4)) = Etos And Val(VB.Mid(Kin.Iproslipsi(i), 5, 2)) = Month And Val(VB.Mid(Kin.Iapoxorisi(i), 1, 4)) = Etos And Val(VB.Mid(Kin.Iapoxorisi(i), 5, 2)) = Month Then
					CntMon = CntMon + (Val(VB.Mid(Kin.Iapoxorisi(i), 7, 2)) - Val(VB.Mid(Kin.Iproslipsi(i), 7, 2)) + 1) / MonthDays
				Else
					' A hire in this month counts from the hire day through month end inclusive,
					' then the search stops. For example, hire on the 11th of a 30-day month adds
					' 20/30.
					If Val(VB.Mid(Kin.Iproslipsi(i), 1, 4)) = Etos And Val(VB.Mid(Kin.Iproslipsi(i), 5, 2)) = Month Then
						CntMon = CntMon + (MonthDays - Val(VB.Mid(Kin.Iproslipsi(i), 7, 2)) + 1) / MonthDays
						Exit Sub
					Else
						' A leave-only date in this month counts days 1 through the leave day. The
						' loop continues, so a later slot can add more for the same month.
						If Val(VB.Mid(Kin.Iapoxorisi(i), 1, 4)) = Etos And Val(VB.Mid(Kin.Iapoxorisi(i), 5, 2)) = Month Then
							CntMon = CntMon + Val(VB.Mid(Kin.Iapoxorisi(i), 7, 2)) / MonthDays
						Else
							' A slot whose dates do not touch this month counts as a full month
							' and ends the search, so slot order affects the result.
							CntMon = CntMon + 1
							Exit Sub
						End If
					End If
				End If
			End If
		Next i
	End Sub
	''' <summary>
	''' Scales Shmeres, in thousandths of a day, by a ratio over 25 chosen by service length. With
	''' NewCode True the trace goes to the month slot as in CalcMonth; with False it goes to the
	''' fixed Trace entries 2 or 3.
	''' </summary>
	Private Sub PinMeiom(ByRef Kin As Lbprog.Kinrec, ByRef Shmeres As Integer, ByVal NewCode As Boolean)
		Dim DateHr(1) As Date

		' The Ipenth 1.2 uplift is removed first, so 3000 becomes 2500.
		If Kin.Ipenth Then Shmeres = Lbmodule.RoundNum(Shmeres / 1.2, 0)
		' Unlike CalcMonth, any non-empty leave date ends the period, whatever its year.
		If Kin.Iapoxorisi(0) = "" Then
			DateHr(0) = CDate("31/12/" & CStr(Kin.Ketos))
		Else
			DateHr(0) = CDate(VB.Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & VB.Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & VB.Mid(Kin.Iapoxorisi(0), 1, 4))
		End If
		DateHr(1) = CDate(VB.Mid(Kin.Iproslipsi(0), 7, 2) & "/" & VB.Mid(Kin.Iproslipsi(0), 5, 2) & "/" & VB.Mid(Kin.Iproslipsi(0), 1, 4))
		' Strictly over 25 years uses 2.5833/25. Over 12 years in total, or over 10 years since
		' hire alone, uses 2.5/25: for example, 25000 * 2.5 / 25 = 2500.
		If Kin.IgenProyp / 300 + System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365 > 25 Then
			If NewCode = True Then
				If Kin.Kapod = 0 Then
					Trace((Kin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5833 / 25"
				Else
					Trace(1 + ((Kin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5833 / 25"
				End If
				Shmeres = Lbmodule.RoundNum(Shmeres * 2.5833 / 25, 0)
			Else
				Trace(3) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5833 / 25"
				Shmeres = Lbmodule.RoundNum(Shmeres * 2.5833 / 25, 0)
			End If
		ElseIf Kin.IgenProyp / 300 + System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365 > 12 Or System.DateTime.FromOADate(DateHr(0).ToOADate - DateHr(1).ToOADate).ToOADate / 365 > 10 Then
			If NewCode = True Then
				If Kin.Kapod = 0 Then
					Trace((Kin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5 / 25"
				Else
					Trace(1 + ((Kin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5 / 25"
				End If
				Shmeres = Lbmodule.RoundNum(Shmeres * 2.5 / 25, 0)
			Else
				Trace(3) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.5 / 25"
				Shmeres = Lbmodule.RoundNum(Shmeres * 2.5 / 25, 0)
			End If
		Else
			' Otherwise the ratio depends on calendar years from the hire year to Ketos, not on
			' days. The same year gives 2/25, one year 2.0833/25, and two or more 2.1666/25. A
			' negative difference matches no case and leaves Shmeres as it was after the Ipenth
			' step.
			Select Case Kin.Ketos - Val(VB.Mid(Kin.Iproslipsi(0), 1, 4))
				Case 0
					If NewCode = True Then
						If Kin.Kapod = 0 Then
							Trace((Kin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2 / 25"
						Else
							Trace(1 + ((Kin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2 / 25"
						End If
					Else
						Trace(2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2 / 25"
					End If
					Shmeres = Lbmodule.RoundNum(Shmeres * 2 / 25, 0)
				Case 1
					If NewCode = True Then
						If Kin.Kapod = 0 Then
							Trace((Kin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.0833 / 25"
						Else
							Trace(1 + ((Kin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.0833 / 25"
						End If
					Else
						Trace(2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.0833 / 25"
					End If
					Shmeres = Lbmodule.RoundNum(Shmeres * 2.0833 / 25, 0)
				Case Is >= 2
					If NewCode = True Then
						If Kin.Kapod = 0 Then
							Trace((Kin.Kmonth - 1) * 2) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.1666 / 25"
						Else
							Trace(1 + ((Kin.Kmonth - 1) * 2)) = "Δικαιούμενη Αδεια Πρόσληψης=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.1666 / 25"
						End If
					Else
						Trace(2) = "Δικαιούμενη Αδεια Προυπηρεσίας=" & VB.Format(Shmeres / 1000, "##0.000") & " * 2.1666 / 25"
					End If
					Shmeres = Lbmodule.RoundNum(Shmeres * 2.1666 / 25, 0)
			End Select
		End If
		' For Kapod 6 with Iepox 0 on the NewCode False path, the result is rounded through
		' RoundNum to a multiple of 1000, i.e. whole days.
		If Kin.Kapod = 6 And Kin.Iepox = 0 And Not NewCode Then Shmeres = Lbmodule.RoundNum(Shmeres / 1000, 0) * 1000
	End Sub
End Module
