' Three routines act on the company selected in the grid: each maps Grd.Row through RecNos to a
' bookmark on AdoRslt and takes the company code from AdoRslt.Fields(0). PrtDynam counts the
' company's employees by Egenos, by EypalOrom and by whether EaaAlod or EdtAlod is filled, then
' prints a short summary. PrtEME builds one twelve-month row per employee from Kins/KinsIst for
' the year of Sdate and adds grand totals. Both reports fill an Lbprint window with PutLine first,
' then call FixTitles, Initprint and PictPages in that order. GetYpoxr reopens the shared Rslt on
' CompRest and, when both stored values are filled, sets three flags before navigating WebBr.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class LbCompSrch
	Inherits System.Windows.Forms.Form

	Private Sub PrtDynam()
		Dim Rst As Recordset
		Rst = New Recordset
		Dim W As New Lbprint
		' Indexed directly by the Egenos value, so it holds counts for the values 0 and 1 only;
		' EyalCnt works the same way for EypalOrom values 0 to 6.
		Dim SexCnt(1) As Short
		Dim EyalCnt(6) As Short
		Dim AloCnt, ECount As Short
		ECount = 0
		SexCnt(0) = 0
		SexCnt(1) = 0
		AloCnt = 0
		EyalCnt(0) = 0
		EyalCnt(1) = 0
		EyalCnt(2) = 0
		EyalCnt(3) = 0
		EyalCnt(4) = 0
		EyalCnt(5) = 0
		EyalCnt(6) = 0
		' A zero in RecNos means the grid row has no record behind it, so the routine leaves
		' before opening anything.
		If RecNos(Grd.Row - 1) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(Grd.Row - 1)
		' The quote doubling keeps the company code a valid SQL literal. An employee is kept only
		' if some ErgDates row has a blank Dapol or a Dapol whose first six characters compare at
		' or above Sdate as yyyyMM. Because both sides are six-digit strings, the text comparison
		' orders them the same way as the numbers would.
		Rst.Open("Select Cepon,EypalOrom,Egenos,EaaAlod,EdtAlod From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " & "Where Company.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Exists (Select Dapol From ErgDates Where ErgDates.Ccode=" & "Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "'))", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
		If Rst.RecordCount > 0 Then
			W.MdiParent = Main
			W.Show()
			W.InitTitles("", "")
			' RecordCount is usable here because the cursor is static.
			ECount = Rst.RecordCount
			Rst.MoveFirst()
			Do While Rst.EOF <> True
				SexCnt(CType(Rst.Fields(2).Value, Integer)) = SexCnt(CType(Rst.Fields(2).Value, Integer)) + 1
				EyalCnt(CType(Rst.Fields(1).Value, Integer)) = EyalCnt(CType(Rst.Fields(1).Value, Integer)) + 1
				' The two trimmed fields are joined, so the employee is counted once if either one
				' is non-blank.
				If Trim(Rst.Fields(3).Value) & Trim(Rst.Fields(4).Value) <> "" Then
					AloCnt = AloCnt + 1
				End If
				Rst.MoveNext()
			Loop 
			' The loop ends at EOF, where Fields can't be read. Every row belongs to the same
			' company, so the last row supplies Cepon.
			Rst.MoveLast()
			W.PutLine(Rst.Fields(0).Value & New String(" "c, 41 - Len(Rst.Fields(0).Value)) & "1^   ", "")
			Dim DynStr As String = "Ενεργοί   : " & CStr(ECount)
			' Each label and count is padded to 40 characters, and the five-character code that
			' PutLine receives follows it.
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Ανδρες    : " & CStr(SexCnt(0))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Γυναίκες  : " & CStr(SexCnt(1))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Αλλοδαποί : " & CStr(AloCnt)
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1^   ", "")
			DynStr = "Ημερομίσθιοι            : " & CStr(EyalCnt(0))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Υπαλληλοι               : " & CStr(EyalCnt(1))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Ωρομίσθιοι              : " & CStr(EyalCnt(2))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Ελεύθεροι Επαγγελματίες : " & CStr(EyalCnt(3))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Aμοιβές Δ.Σ.            : " & CStr(EyalCnt(4))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Αμοιβές Τρίτων          : " & CStr(EyalCnt(5))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")
			DynStr = "Αμοιβές Φασόν           : " & CStr(EyalCnt(6))
			DynStr = DynStr & New String(" "c, 40 - Len(DynStr))
			W.PutLine(DynStr & "1    ", "")

			Call W.FixTitles("Εργατικό Δυναμικό Εταιρείας", 0, False)
			Call W.FixTitles("                                        |", 1, True)

			Call W.Initprint(60, 2, 0, 0, True, True, False, "", "Example Company", "")
			Call W.PictPages()
		Else
			' Reached when no employee matches. Rst is closed below on both branches.
			Call ErrMess(18, "", "", 0)
		End If
		Rst.Close()
		Rst = Nothing
	End Sub

	Private Sub PrtEME()
		Dim Inst1 As Recordset
		Inst1 = New Recordset
		Dim Inst2 As Recordset
		Inst2 = New Recordset
		Dim Insts(1) As Recordset

		Dim RecStr As String
		Dim TStr As String
		Dim NKins As Byte
		Dim NCnt, NMer, NSt As Single
		Dim NTeor As Short
		' First index is the month (Imonth minus 1). Column 0 sums Kdays; column 1 holds hours in
		' tenths.
		Dim NsTotal(11, 1) As Short
		Dim NsTotalAll, NcTotalAll, NStTotalAll, NHrTotalAll As Single
		NsTotalAll = 0
		NcTotalAll = 0
		NStTotalAll = 0
		NHrTotalAll = 0

		Dim W As New Lbprint
		' The two recordsets are wrapped in an array so the outer list and the per-employee query
		' can be addressed as Insts(0) and Insts(1).
		Insts = New Recordset() {Inst1, Inst2}

		If RecNos(Grd.Row - 1) = 0 Then Exit Sub
		AdoRslt.Bookmark = RecNos(Grd.Row - 1)

		Insts(0).Open("Select Cepon,Ecode,Eepon,Eonoma From Ergaz Inner Join Company On Ergaz.Ccode=Company.Ccode " & "Where Company.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And EypalOrom In (0,1,2,4) And EkadEid Not In ('742021','742022','742031','742032') And EapodType2<>2 Order By Eepon", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)

		If Insts(0).RecordCount > 0 Then
			W.MdiParent = Main
			W.Show()
			W.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")
			Insts(0).MoveFirst()
			Do While Insts(0).EOF <> True
				' Month totals are cleared for each employee so one person's figures never carry
				' into the next row.
				For I = 0 To 11
					NsTotal(I, 0) = 0
					NsTotal(I, 1) = 0
				Next I

				' Opened once per employee and closed after the If block, so it is closed even
				' when it returns no rows.
				Insts(1).Open("Select Kdays,Imonth,Iorario,Iplhres From Kins Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And " & "Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod " & "Where Kapod In (0,6,9) And Kins.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Kins.Ecode='" & Replace(Insts(0).Fields(1).Value & "", "'", "''") & "' And Ketos=" & Year(Sdate) & " Order By Kmonth", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
				If Insts(1).RecordCount > 0 Then
					Insts(1).MoveFirst()
					Do While Insts(1).EOF <> True
						NsTotal(CType(Insts(1).Fields(1).Value - 1, Integer), 0) = NsTotal(CType(Insts(1).Fields(1).Value - 1, Integer), 0) + Insts(1).Fields(0).Value
						Call CntDH(CType(Insts(1).Fields(2).Value, String), NKins, NCnt, 0)
						' CntDH fills NKins and NCnt from Iorario. The hours value is stored ×10:
						' NCnt 40 with NKins 5 gives 80, printed as 8.0. It overwrites rather than
						' adds, so the month's last record wins. When NKins is zero, the step is
						' skipped, which avoids a division by zero.
						If NKins <> 0 Then NsTotal(CType(Insts(1).Fields(1).Value - 1, Integer), 1) = CType(RoundNum(NCnt * 10 / NKins, 0), Short)
						Insts(1).MoveNext()
					Loop 
					RecStr = Strings.Left(Trim(CStr(Insts(0).Fields(2).Value)) & " " & Trim(CStr(Insts(0).Fields(3).Value)), 25)
					RecStr = RecStr & New String(" "c, 26 - Len(RecStr))
					NTeor = 0
					NMer = 0
					NSt = 0
					For I = 0 To 11
						' Days are capped at 25 a month, and for index 1 a count of 24 is raised
						' to 25.
						If NsTotal(I, 0) > 25 Then NsTotal(I, 0) = 25
						If NsTotal(I, 0) = 24 And I = 1 Then NsTotal(I, 0) = 25 '18/02/99
						NTeor = NTeor + NsTotal(I, 0)
						' When the month has 80 tenths (8.0 hours), 25 days add 25/300 to NMer and
						' 173.33 to NSt. Otherwise days × tenths are used: 25 days at 40 add
						' 1000/20800 to NMer and 100 to NSt.
						If NsTotal(I, 1) = 80 Then
							NMer = NMer + NsTotal(I, 0) / 300
							NSt = NSt + (NsTotal(I, 0) / 25) * 173.33333333333334
						Else
							NMer = NMer + (NsTotal(I, 0) * NsTotal(I, 1)) / 20800
							NSt = NSt + (NsTotal(I, 0) * NsTotal(I, 1)) / 10
						End If
						' Each month takes ten columns: hours right-aligned in four, a space, days
						' right-aligned in four, and a space.
						RecStr = RecStr & New String(" "c, 4 - Len(Format(NsTotal(I, 1) / 10, "#0.0"))) & Format(NsTotal(I, 1) / 10, "#0.0") & " "
						RecStr = RecStr & New String(" "c, 4 - Len(CStr(NsTotal(I, 0)))) & CStr(NsTotal(I, 0)) & " "
					Next I
					RecStr = RecStr & New String(" "c, 7 - Len(CStr(NTeor))) & CStr(NTeor) & " "
					' Total days divided by 25 give the months figure, so 150 days print as 6.00.
					RecStr = RecStr & New String(" "c, 7 - Len(Format(NTeor / 25, "###0.00"))) & Format(NTeor / 25, "###0.00") & " "
					RecStr = RecStr & New String(" "c, 7 - Len(Format(NMer, "###0.00"))) & Format(NMer, "###0.00") & " "
					RecStr = RecStr & New String(" "c, 8 - Len(Format(NSt, "####0.0"))) & Format(NSt, "####0.0")
					NsTotalAll = NsTotalAll + NTeor
					NcTotalAll = NcTotalAll + NTeor / 25
					' NMer is rounded to two decimals before it is added, so this total matches
					' the printed row values. The other three totals add the unrounded figures.
					NStTotalAll = NStTotalAll + RoundNum(NMer * 100, 0) / 100
					NHrTotalAll = NHrTotalAll + NSt
					W.PutLine(RecStr & "2    ", CStr(AdoRslt.Fields(0).Value & New String(" "c, 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" "c, 10 - Len(AdoRslt.Fields(0).Value)) & Insts(0).Fields(1).Value & New String(" "c, 10 - Len(Insts(0).Fields(1).Value))))
				End If
				Insts(1).Close()
				Insts(0).MoveNext()
			Loop 
			W.PutLine(New String(" "c, 179) & "2^   ", "")

			' The 146 blanks equal the 26-character name column plus 12 months × 10, so the totals
			' line up under the four total columns.
			TStr = New String(" "c, 146)
			TStr = TStr & New String(" "c, 7 - Len(CStr(NsTotalAll))) & CStr(NsTotalAll) & " "
			Dim TStr3 As String = Format(NcTotalAll, "#####0.00")
			' A total too wide for its seven-character column is shown as asterisks. The padding
			' count would otherwise go negative and shift the columns.
			If Len(TStr3) > 7 Then TStr3 = New String("*"c, 7)
			TStr = TStr & New String(" "c, 7 - Len(TStr3)) & TStr3 & " "
			Dim TStr4 As String = Format(NStTotalAll, "#####0.00")
			If Len(TStr4) > 7 Then
				TStr4 = New String("*"c, 7)
			End If
			TStr = TStr & New String(" "c, 7 - Len(TStr4)) & TStr4 & " "
			Dim TStr5 As String = Format(NHrTotalAll, "######0.0")
			If Len(TStr5) > 8 Then TStr5 = New String("*"c, 8)
			TStr = TStr & New String(" "c, 8 - Len(TStr5)) & TStr5
			W.PutLine(TStr & "2    ", "")
			' Moves back onto a valid row, since the loop left Insts(0) at EOF, so Cepon can be
			' read for the title.
			Insts(0).MoveLast()
			Call W.FixTitles("Εργατικό Δυναμικό Εταιρείας (" & Trim(CStr(Insts(0).Fields(0).Value)) & ")", 0, False)
			Call W.FixTitles("                             ΙΑΝ       ΦΕΒ       ΜΑΡ       ΑΠΡ      ΜΑΙ       ΙΟΥΝ      ΙΟΥΛ      ΑΥΓ       ΣΕΠ       ΟΚΤ       ΝΟΕ       ΔΕΚ                                     ", 1, False)
			Call W.FixTitles("Ονομαπετώνυμο Εργαζόμενου| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.| Ωρ. Μερ.|Ημ/σθια|  Μήνες| Ε.Μ.Ε.|    Ωρες|", 2, True)

			Call W.Initprint(179, 3, 0, 0, True, True, False, "", "Example Company", "")
			Call W.PictPages()
		Else
			Call ErrMess(18, "", "", 0)
		End If
		' Only Insts(0) needs closing here, because Insts(1) was closed on each pass of the loop.
		Insts(0).Close()
		Insts(0) = Nothing
	End Sub

	Private Sub GetYpoxr()
		' Row 0 has no RecNos entry, since the other routines index RecNos with Row − 1, so it is
		' skipped.
		If Grd.Row = 0 Then Exit Sub
		If RecNos(Grd.Row - 1) <> 0 Then
			AdoRslt.Bookmark = RecNos(Grd.Row - 1)
			If Rslt.State = ADODB.ObjectStateEnum.adStateOpen Then Rslt.Close()
			' The shared Rslt is closed first if open, because reopening an open
			' recordset fails.
			Rslt.Open("Select PtaxisCode,PtaxisPass From CompRest Where Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "'", MisCon, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockReadOnly)
			If Rslt.RecordCount > 0 Then
				' Both stored values must be non-blank. The three flags are set before Navigate is
				' called.
				If Trim(Rslt.Fields(0).Value) <> "" And Trim(Rslt.Fields(1).Value) <> "" Then
					FrstTm = True
					FrstRead = True
					LogOut = False
					WebBr.Navigate("https://www1.gsis.gr/taxisnet/info")
				End If
			End If
		End If
	End Sub
End Class
