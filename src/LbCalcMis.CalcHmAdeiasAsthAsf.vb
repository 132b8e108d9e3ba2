' Works out per-employee day counts for a monthly record held in a Lbprog.Kinrec, which every
' routine reads and updates in place. CalcHmAdeias turns the daily marks in Khmerol into up to
' three date ranges in Kadeia, or turns those ranges back into marks and a day count. CalcHmAsth
' walks one start/end pair of KasthDt and builds day and hour totals for that pair. CalcHmAsf then
' sets Kdays from Khmeres, the KdtAsth totals and several amount fields, and checks the result
' against day ceilings. Its day-based paths depend on KdtAsth, which CalcHmAsth fills.
Option Strict Off
Option Explicit On
Imports ADODB
Imports VB = Microsoft.VisualBasic
Partial Module LbCalcMis
	
	'UPGRADE_NOTE: Το Kin γνωστοποιείται επιστρέφοντας από αναφορά. Κάντε κλικ εδώ για περισσότερες πληροφορίες. 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="FA992AF9-8571-482D-A521-2766A74CC17D"'
    Public Sub CalcHmAdeias(ByRef Kin As Lbprog.Kinrec, ByVal Clicks As Boolean, ByVal Check As Boolean, ByRef Hmeres() As Integer)
        Dim i, icl, j, inbox As Byte
        Dim Cont As Boolean
        Dim Cl As Byte
        Dim DDate As Date
        Dim Adeia As Boolean
        Dim kad(5) As String
		
		' Both outputs are cleared first, so an early exit leaves them at zero.
		Hmeres(0) = 0
		Hmeres(1) = 0
		
        ' Check mode always rebuilds marks from the ranges, even if Clicks was passed as True.
        If Check Then Clicks = False
		
        If Kin.IcalcType <> 0 And Not Clicks And Not Check Then Exit Sub
		
		For i = 0 To 5
			' Each range date is rearranged from ddMMyyyy to yyyyMMdd so that plain string
			' comparison orders it by date; for example "05032020" becomes "20200305".
			kad(i) = VB.Mid(Kin.Kadeia(i), 5, 4) & VB.Mid(Kin.Kadeia(i), 3, 2) & VB.Mid(Kin.Kadeia(i), 1, 2)
		Next 
		
        ' Khmeres is kept in thousandths of a day; when Ipenth is set it is divided by 1200
        ' instead, so 30000 gives 25 days.
        If Kin.Ipenth Then
            Hmeres(0) = RoundNum(Kin.Khmeres / 1200, 0)
        Else
            Hmeres(0) = RoundNum(Kin.Khmeres / 1000, 0)
        End If
		
        ' Clicks mode rebuilds Kadeia from the marks, so the old ranges are wiped. The other mode
        ' rebuilds the marks from the ranges, so the old marks are wiped.
        If Clicks Then
            Cl = 0
            Adeia = False
            Kin.Kadeia(0) = ""
            Kin.Kadeia(1) = ""
            Kin.Kadeia(2) = ""
            Kin.Kadeia(3) = ""
            Kin.Kadeia(4) = ""
            Kin.Kadeia(5) = ""
        Else
            For i = 0 To 30
                Kin.Khmerol(i) = 0
            Next 
        End If
		
        ' Month loop: pass 0 covers Kmonth and pass 1 covers the following month. Iepox sets how
        ' many passes run.
        For inbox = 0 To Kin.Iepox 'ΛΟΥΠ ΜΗΝΩΝ
            If inbox = 0 Then
                DDate = CDate("01/" & Kin.Kmonth & "/" & CInt(Kin.Ketos))
            Else
                DDate = CDate("01/" & Kin.Kmonth + 1 & "/" & CInt(Kin.Ketos))
            End If
            ' Khmerol and i are indexed by the day's offset from the 1st of the month being
            ' walked.
            For i = 0 To 30
                ' Maps Sunday-first weekdays to a Monday-first row index for Iores: Wednesday
                ' returns 4, giving icl 2.
                Select Case Weekday(DDate, FirstDayOfWeek.Sunday)
                    Case 1
                        icl = 6
                    Case 2
                        icl = 0
                    Case 3
                        icl = 1
                    Case 4
                        icl = 2
                    Case 5
                        icl = 3
                    Case 6
                        icl = 4
                    Case 7
                        icl = 5
                End Select
				
                ' A day counts as working only if at least one complete time pair is filled in its
                ' Iores row: columns 0 and 1, or columns 2 and 3.
                Cont = (Trim(Kin.Iores(icl, 0)) <> "" And Trim(Kin.Iores(icl, 1)) <> "") Or (Trim(Kin.Iores(icl, 2)) <> "" And Trim(Kin.Iores(icl, 3)) <> "")
				
                If Cont Then
                    ' Checks 20 entries of the holiday list, or 30 when Idaskal is 1, and only
                    ' when IwrkArg is 0. A match turns the day into a non-working one.
                    For j = 0 To 19 + VB.IIf(Kin.Idaskal = 1, 10, 0)
                        If Kin.IwrkArg = 0 And VB.Format(DDate, "ddMMyyyy") = GlComp.Cargies(j) Then
                            Cont = False
                            Exit For
                        End If
                    Next 
                End If
				
                If Clicks Then
                    If Kin.Khmerol(i) = 1 Then
                        If Cont Then
                            ' Adeia records that an unmarked working day came after the current
                            ' range. The next marked working day therefore opens a new range, and
                            ' after the third range the routine stops.
                            If Adeia Then
                                Adeia = False
                                If Trim(Kin.Kadeia(Cl)) <> "" Then Cl = Cl + 1
                                If Cl >= 3 Then Exit Sub
                            End If
                            ' A range starts at its first marked working day and its end is pushed
                            ' forward to each later one.
                            If Kin.Kadeia(Cl * 2) = "" Then Kin.Kadeia(Cl * 2) = VB.Format(DDate, "ddMMyyyy")
                            If Kin.Kadeia(Cl * 2 + 1) < VB.Format(DDate, "ddMMyyyy") Then Kin.Kadeia(Cl * 2 + 1) = VB.Format(DDate, "ddMMyyyy")
                        Else
                            ' A mark on a non-working day is removed and does not break the
                            ' current range.
                            Kin.Khmerol(i) = 0
                        End If
                    Else
                        If Cont Then Adeia = True
                    End If
                Else
                    ' A working day inside any of the three ranges is marked and counted.
                    If (VB.Format(DDate, "yyyyMMdd") >= kad(0) And VB.Format(DDate, "yyyyMMdd") <= kad(1) Or VB.Format(DDate, "yyyyMMdd") >= kad(2) And VB.Format(DDate, "yyyyMMdd") <= kad(3) Or VB.Format(DDate, "yyyyMMdd") >= kad(4) And VB.Format(DDate, "yyyyMMdd") <= kad(5)) And Cont Then
                        Kin.Khmerol(i) = 1
                        Hmeres(1) = Hmeres(1) + 1
                    End If
                End If
                DDate = System.DateTime.FromOADate(DDate.ToOADate + 1)
				
                ' Stops the day loop once the date rolls into the next month, so months shorter
                ' than 31 days end early.
                If (Month(DDate) <> Kin.Kmonth And inbox = 0) Or (Month(DDate) <> Kin.Kmonth + 1 And inbox = 1) Then Exit For
            Next 
            ' Clicks mode handles only the first month.
            If Clicks Then Exit Sub
        Next 
    End Sub

	''' <summary>
	''' Sums one start/end pair of KasthDt day by day, inclusive of both ends. Totals are kept in
	''' tenths: 10 per working day in KdtAsth and tenths of hours in KhrAsth, indexed by Col \ 2. An
	''' odd Pos is folded onto its even partner, so Pos 3 and Pos 2 both use Col 2 and slot 1.
	''' </summary>
	Public Sub CalcHmAsth(ByRef Kin As Lbprog.Kinrec, ByVal Pos As Short, ByVal AllCalc As Boolean)
		Dim Day As Byte
        Dim DDate(1) As Date
        Dim Cont As Boolean
		Dim h1, m1, h2, m2 As Short
		Dim Col As Byte
		Dim CalcSpec(6) As Single
		Dim OkSpec(6) As Boolean
		
		Call FixDialTime(Kin, CalcSpec, OkSpec)
		
		If Pos Mod 2 = 0 Then
			Col = Pos
		Else
			Col = Pos - 1
		End If
		
		If AllCalc Then
			Kin.KdtAsth(Col \ 2) = 0
			Kin.KhrAsth(Col \ 2) = 0
			Kin.KprAsth(Col \ 2) = 0
		End If
		
		' Both dates are required. If the start is later than the end, the end date is cleared and
		' nothing is summed.
		If Kin.KasthDt(Col) = "" Or Kin.KasthDt(Col + 1) = "" Then Exit Sub
		
		DDate(0) = CDate(VB.Mid(Kin.KasthDt(Col), 1, 2) & "/" & VB.Mid(Kin.KasthDt(Col), 3, 2) & "/" & VB.Mid(Kin.KasthDt(Col), 5, 4))
		DDate(1) = CDate(VB.Mid(Kin.KasthDt(Col + 1), 1, 2) & "/" & VB.Mid(Kin.KasthDt(Col + 1), 3, 2) & "/" & VB.Mid(Kin.KasthDt(Col + 1), 5, 4))
		
		If DDate(0) > DDate(1) Then
			Kin.KasthDt(Col + 1) = ""
			Exit Sub
		End If 
		
		Kin.DaysYear(Col) = 0
        Kin.DaysYear(Col + 1) = 0
		
		Do 
            ' Monday-first weekday minus 1 gives the Iores row directly, Monday 0 to Sunday 6.
            ' Unlike CalcHmAdeias, no holiday list is checked here.
            Day = Weekday(DDate(0), FirstDayOfWeek.Monday) - 1
			Cont = (Trim(Kin.Iores(Day, 0)) <> "" And Trim(Kin.Iores(Day, 1)) <> "") Or (Trim(Kin.Iores(Day, 2)) <> "" And Trim(Kin.Iores(Day, 3)) <> "")
			If Cont Then
				If AllCalc Then Kin.KdtAsth(Col \ 2) = Kin.KdtAsth(Col \ 2) + 10
				' Iproslipsi(0) is read as yyyyMMdd. When its month matches Kmonth and its year is
				' earlier than Ketos, working days before its day-of-month go to DaysYear(Col) and
				' the rest go to DaysYear(Col + 1).
				If Kin.Ketos >= 2019 And VB.Val(VB.Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth And VB.Val(VB.Mid(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos Then
					If Microsoft.VisualBasic.DateAndTime.Day(DDate(0)) < VB.Val(VB.Mid(Kin.Iproslipsi(0), 7, 2)) Then
						Kin.DaysYear(Col) = Kin.DaysYear(Col) + 10
					Else
						Kin.DaysYear(Col + 1) = Kin.DaysYear(Col + 1) + 10
					End If
				End If
				
				If Kin.IypalOrom = 2 Then
					If Trim(Kin.Iores(Day, 0)) <> "" And Trim(Kin.Iores(Day, 1)) <> "" Then
						h1 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 0), 1, 2)))
						m1 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 0), 4, 2)))
						h2 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 1), 1, 2)))
						m2 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 1), 4, 2)))
						' A pair whose end hour is smaller than its start hour runs past midnight:
						' 22:00 to 06:00 gives 8 hours.
						If h1 > h2 Then h2 = h2 + 24
						If Kin.I45 = 0 Then
							' Exact hours less CalcSpec(Day)/10, in tenths: 08:00 to 14:30 with no
							' deduction adds 65.
							Kin.KhrAsth(Col \ 2) = CInt(Kin.KhrAsth(Col \ 2) + ((h2 - h1) + (m2 - m1) / 60 - CalcSpec(Day) / 10) * 10)
						Else
							' With I45 set, the whole hours are rounded up by one instead, so 6.5
							' hours adds 70.
							Kin.KhrAsth(Col \ 2) = CInt(Kin.KhrAsth(Col \ 2) + (VB.Int((h2 - h1) + (m2 - m1) / 60) + 1) * 10)
						End If
					End If
					If Trim(Kin.Iores(Day, 2)) <> "" And Trim(Kin.Iores(Day, 3)) <> "" Then
						h1 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 2), 1, 2)))
						m1 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 2), 4, 2)))
						h2 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 3), 1, 2)))
						m2 = CShort(VB.Val(VB.Mid(Kin.Iores(Day, 3), 4, 2)))
						If h1 > h2 Then h2 = h2 + 24
						If Kin.I45 = 0 Then
							Kin.KhrAsth(Col \ 2) = CInt(Kin.KhrAsth(Col \ 2) + ((h2 - h1) + (m2 - m1) / 60 - CalcSpec(Day) / 10) * 10)
						Else
							Kin.KhrAsth(Col \ 2) = CInt(Kin.KhrAsth(Col \ 2) + (VB.Int((h2 - h1) + (m2 - m1) / 60) + 1) * 10)
						End If
					End If
				End If
			End If
			DDate(0) = System.DateTime.FromOADate(DDate(0).ToOADate + 1)
		Loop Until DDate(0) > DDate(1)
		
		If Kin.Ipenth Then
			' The 1.2 factor matches the Ipenth scale of Khmeres.
			If AllCalc Then Kin.KdtAsth(Col \ 2) = CInt(Kin.KdtAsth(Col \ 2) * 1.2)
			If Kin.Ketos >= 2019 And VB.Val(VB.Mid(Kin.Iproslipsi(0), 5, 2)) = Kin.Kmonth Then
				Kin.DaysYear(Col) = CInt(Kin.DaysYear(Col) * 1.2)
				Kin.DaysYear(Col + 1) = CInt(Kin.DaysYear(Col + 1) * 1.2)
			End If
		End If
		
		' Slots 3 to 5 may total at most 36. Three days scaled by 1.2 gives 36 and passes, while
		' four days gives 40, which is reported, zeroed and has its end date cleared.
		If Col >= 6 And Kin.KdtAsth(Col \ 2) > 36 And AllCalc Then
			ErrMess(42, Kin.Ccode, Kin.Ecode, 0)
			Kin.KdtAsth(Col \ 2) = 0
			Kin.KasthDt(Col + 1) = ""
		End If
	End Sub
	
	Public Sub CalcHmAsf(ByRef Kin As Lbprog.Kinrec)
		Dim Klash() As Integer
		Dim Bruto As Integer
		Dim ThisDow As Single
        ' When IcalcType is 1, a Kdays value that is already set is left as it is.
        If Kin.IcalcType = 1 And Kin.Kdays <> 0 Then Exit Sub
		
        ' Any runtime error shows a message and execution resumes at the next statement.
        On Error GoTo Err_
        Kin.Kdays = 0
		
		ReDim Klash(1)
        If GlComp.CuseKlash <> 0 And Kin.IuseKlash = 1 And Kin.Ketos >= 2017 And Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6 Or Kin.Kapod = 9) Then
			Dim j As Byte
			Dim Mhn As Byte
			Dim Sum As Integer
			
			Mhn = 0
			For j = 0 To 30
				If Kin.Khmerol(j) = 1 Then Mhn = Mhn + 1
			Next 
			
			' Sum collects the month's amounts: base fields, flagged KepidAxia extras (Ktakt 12 to
			' 16) and both columns of Ksposo.
			Sum = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma
			
			For j = 0 To 29
                If j <= 4 Then
                    If Kin.Ktakt(j + 12) = 1 Then Sum = Sum + Kin.KepidAxia(j)
                End If
                Sum = Sum + Kin.Ksposo(j, 0) + Kin.Ksposo(j, 1)
            Next 
			
            'ΚΑΘΟΡΙΣΜΟΣ ΚΛΑΣΗΣ
            If Kin.Kmonth < GlParam.Klashmon Or GlParam.Klashmon = 0 Then
                ' Rows before Klashmon, or all rows when Klashmon is 0, use bracket row 0; later
                ' months use row 1. Column 1 is the upper per-day limit and column 30 is the lower
                ' one.
                Klash(0) = GlParam.Klash(0, 1)
                Klash(1) = GlParam.Klash(0, 30)
            Else
                Klash(0) = GlParam.Klash(1, 1)
                Klash(1) = GlParam.Klash(1, 30)
            End If
			
            ' KdtAsth tenths times 100 puts slot days on the same thousandths scale as Khmeres:
            ' 20000 plus slot totals of 20 gives 22000, which is 22 days.
            Bruto = Kin.Khmeres + (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100
			
			If Bruto <> 0 Then
                ' The per-day amount is Sum divided by Bruto's days. When it falls inside the
                ' bracket, or CuseKlash is 3, days are derived from Sum divided by the upper limit
                ' instead.
                If (RoundNum(Sum / (Bruto / 1000), 0) <= Klash(0) And (RoundNum(Sum / (Bruto / 1000), 0) > Klash(1) Or GlComp.CuseKlash = 2)) Or GlComp.CuseKlash = 3 Then
                    Kin.Kdays = CShort(Sum / CDbl(Klash(0)) + 0.5)
                    If Kin.IcalcType <> 3 And Mhn <> 0 Then
                        ' The result is capped at 1.2 times the marked days, so 10 marks allow at
                        ' most 12.
                        If Kin.Kdays > Mhn * 1.2 Then If Kin.Kapod = 0 Or Kin.Kapod >= 4 Then Kin.Kdays = CShort(Mhn * 1.2)
                    End If
                    If Kin.IypalOrom = 1 Then If Kin.Kdays > 25 Then Kin.Kdays = 25
                    If Kin.IypalOrom <> 1 Then If Kin.Kdays > 27 Then Kin.Kdays = 27
                End If
            End If
			
            If Kin.Kdays = 0 And Bruto <> 0 Then
                If (Kin.Ketos > 2018 Or Kin.Ketos = 2018 And Kin.Kmonth >= 10) Then
                    If RoundNum(Sum / (Bruto / 1000), 0) <= Klash(1) Then
                        Kin.Kdays = CShort(RoundNum(Bruto / 1000, 0))
                        ' With three or more working days per week, the count is scaled by
                        ' (n+1)/n: for n = 5, 20000 gives 24.
                        If Ergasimes(Kin) >= 3 Then Kin.Kdays = CShort(RoundNum((Bruto * (Ergasimes(Kin) + 1)) / Ergasimes(Kin) / 1000, 0))
                        If Kin.IypalOrom = 1 Then If Kin.Kdays > 25 Then Kin.Kdays = 25
                        If Kin.IypalOrom <> 1 Then If Kin.Kdays > 27 Then Kin.Kdays = 27
                        If Kin.IasfKlash <> 30 And Sum <> 0 Then Call ErrMess(137, Kin.Ccode, Kin.Ecode, 0)
                    End If
                End If
            End If
        End If
        ' The fallback runs whenever no bracket result was set, whether or not the bracket block
        ' was entered.
        If Kin.Kdays = 0 Then
			Dim Hours As Integer
			Dim dow As Byte
			
			Bruto = Kin.Khmeres + (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) * 100
			
            Select Case Kin.IypalOrom
                Case 2
                    If Kin.Idaskal = 1 And Kin.Ketos >= 2018 Then
						Dim k As Byte
                        Call CntDH(Kin.Iorario, k, ThisDow, Kin.I45)
                        ' k is overwritten by CountHmerol, so only ThisDow is used from CntDH.
                        k = CountHmerol(Kin)
                        If Kin.Ketos = 2018 And Kin.Kmonth <= 6 Then
                            Kin.Kdays = CShort(RoundNum((25 * ThisDow / 21) * (Kin.Khmeres / (k * 1000)), 0))
                        Else
                            If ThisDow >= 21 Then
                                ' With 21 or more, days are 25 prorated by Bruto over k days: k =
                                ' 20 and Bruto 20000 give 25.
                                Kin.Kdays = CShort(RoundNum(25 * (Bruto / (k * 1000)), 0))
                            Else
                                Kin.Kdays = CShort(RoundNum(Bruto / 1000, 0))
                            End If
                            If Kin.Kdays > 25 Then Kin.Kdays = 25
                        End If
                    Else
                        Kin.Kdays = CShort(RoundNum(Bruto / 1000, 0))
                    End If
                Case 6
                    Kin.Kdays = CShort(RoundNum(Bruto / 1000, 0))
                    Hours = Kin.Kmisthos
                    For dow = 0 To 4
                        If Kin.Ktakt(dow + 12) = 1 Then
                            Hours = Hours + Kin.KepidAxia(dow)
                        End If
                    Next 
                    If Kin.Kmonth < GlParam.Klashmon Or GlParam.Klashmon = 0 Then
                        ' Bruto is reused here to hold an amount-based day limit taken from
                        ' bracket column 9.
                        Bruto = RoundNum(Hours * 0.7 / GlParam.Klash(0, 9), 0)
                    Else
                        Bruto = RoundNum(Hours * 0.7 / GlParam.Klash(1, 9), 0)
                    End If
                    If Bruto < Kin.Kdays Then
                        Kin.Kdays = Bruto
                        ' Khmeres is rewritten to match the lowered count. For example, 13 days
                        ' gives Int(13/1.2) = 10, which becomes 12000.
                        Kin.Khmeres = Int(Kin.Kdays / 1.2) * 1000 * 1.2
                    End If
                Case Else
                    If Kin.IasfKlash = 1 And (Kin.Kapod = 0 Or Kin.Kapod = 6) Then
                        Hours = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma
                        For dow = 0 To 4
                            If Kin.Ktakt(dow + 12) = 1 Then
                                Hours = Hours + Kin.KepidAxia(dow)
                            End If
                        Next 
                        If Not Kin.Iklash = 0 Then
                            Kin.Kdays = CShort(RoundNum(Hours / Kin.Iklash, 0))
                        End If
                    ElseIf Kin.Ifull = 0 And Kin.Iplhres = 1 And Kin.IasfKlash <> 30 And Kin.IasfHm = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 6) And Kin.Iweek >= 3 Then 
                        ' Example: Iweek 5 and Bruto 24000 give 24000 × 6 / 6 / 1000, which is 24.
                        Kin.Kdays = CShort(RoundNum((Bruto * (Kin.Iweek + 1)) / (Kin.Iweek * 1.2) / 1000, 0))
                    Else
                        If Kin.IasfHm <> 0 Then
                            If Kin.Ifull = 0 And MaxDays <> 0 And Not Kin.IypalOrom = 1 Then
                                ' The 1.2 scaling is written back into MaxDays itself.
                                If Kin.Iplhres = 1 And Kin.Iweek >= 3 Then MaxDays = CShort(MaxDays * 1.2)
                                Kin.Kdays = CShort(RoundNum(Kin.IasfHm * (Bruto / (1000 * MaxDays)), 0))
                            Else
                                Kin.Kdays = CShort(RoundNum(Kin.IasfHm * (Bruto / 25000), 0))
                            End If
                        Else
                            Kin.Kdays = CShort(RoundNum(Bruto / 1000, 0))
                        End If
                    End If
            End Select
        End If
		If Kin.Hmeres <> 0 And Kin.Days <> 0 And Kin.Ifull = 1 And Kin.Iplhres = 1 And Kin.IasfKlash <> 1 And Kin.IasfKlash <> 30 Then
			' ThisDow stays 0 unless the teacher branch of case 2 ran, so this check passes for
			' every other record.
			If Kin.Idaskal = 0 Or ThisDow < 21 Then
				If Kin.IasfHm = 0 Then
					Kin.Kdays = CShort(RoundNum((Bruto + Kin.Hmeres) / 1000, 0))
				Else
					Kin.Kdays = CShort(RoundNum(Kin.IasfHm * ((Bruto + Kin.Hmeres) / 25000), 0))
				End If
				' The count is recomputed with Kin.Hmeres included, and the days already held in
				' Days are then taken off.
				Kin.Kdays = Kin.Kdays - Kin.Days
			End If
		End If
        ' Warns when the combined days exceed 27, or 25 for IypalOrom 1 with EergTyp up to 3. The
        ' warning applies only to Kapod 0 or 6, and the 27-day check is skipped under
        ' Appl.Quanetia.
        If (Kin.IypalOrom <> 1 And Kin.Kdays + Kin.Days > 27 And Not Appl.Quanetia) Or (Kin.IypalOrom = 1 And Kin.EergTyp <= 3 And Kin.Kdays + Kin.Days > 25) Then If Kin.Kapod = 0 Or Kin.Kapod = 6 Then ErrMess(41, Kin.Ccode, Kin.Ecode, 0)

        On Error GoTo 0
        Exit Sub

Err_:
        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ !!!")
        Resume Next

    End Sub

End Module
