' Prints the ΤΑΤΤΑ contribution statement one recordset row at a time, as fixed-width 179-column
' lines sent to an Lbprint form. PrtOne_PrtTATTA is called for each row. When the company or
' grouping fields change, it first has PrtSums_PrtTATTA close the previous group with its totals,
' then has PrtComp_PrtTATTA print a fresh title and column header. Cnt 0 selects employee
' contributions from KergazAx; any other value selects employer contributions from KergodAx. The
' caller owns Sums(0..3), which hold the current group's amounts in cents and are zeroed by
' PrtSums_PrtTATTA, and Ssum, which keeps running totals in slots 0-2 for employees and 3-5 for
' employers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports Outlook = Microsoft.Office.Interop.Outlook
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' K is passed ByRef and reused as the loop counter below, so the caller's K is left at 30 on
	''' return.
	''' </summary>
	Private Sub PrtOne_PrtTATTA(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef Ocomp As String, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Sums() As Object, ByRef Cnt As Byte, ByRef Ssum() As Object, ByRef LinNo As Short)
		
		' Statics keep their values between calls: Cntt numbers rows within a group, while Ftom
		' and Otom hold the previous row's Fields(4) and Fields(5) so that a change starts a new
		' group.
		Static Cntt As Short
		Static Ftom As Byte
		Static Otom As String
		Dim VarDays As Object
		Dim VarTotals As Object
		
		' On the first row of a run, the remembered keys are cleared and the form is shown as an
		' MDI child of Main; 255, the largest Byte, is Ftom's starting value.
		If Not RowFnd Then
			Otom = ""
			Ftom = 255
			Prt.MdiParent = Main
			Prt.Show()
			Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
		End If
		RowFnd = True
		' And binds tighter than Or, so this reads as "Ftom differs, or (Otom differs and SumYpo
		' is unchecked), or Ocomp is empty or differs". Ocomp is cleared by the caller before each
		' pass, so each company's pass starts a new statement, numbered from 1.
		If Ftom <> RstRslt.Fields(4).Value Or Otom <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked Or Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value Then
			' Totals go out before the new header so that they close the previous group.
			' PrtSums_PrtTATTA prints only when Sums(0) is non-zero.
			PrtSums_PrtTATTA(Prt, Sums, LinNo, RstRslt, Prtkin, K, Ssum, Cnt)
			PrtComp_PrtTATTA(Prt, Prtkin, Cnt, LinNo)
			Cntt = 0
			Ocomp = RstRslt.Fields(0).Value
			Otom = RstRslt.Fields(5).Value
			Ftom = RstRslt.Fields(4).Value
		Else
			' Within the same group, ChgPage_PrtTATTA is handed LinNo before the row is written.
			ChgPage_PrtTATTA(Prt, LinNo, Prtkin, Cnt)
		End If
		Cntt = Cntt + 1
		' The row number is right-aligned in three characters plus a space; for example, Cntt 7
		' gives "  7 ".
		Lin = New String(" ", 3 - Len(CStr(Cntt))) & CStr(Cntt) & " "
		' Fields(10) and Fields(12) are read as runs of 10- and 5-character slots chosen by
		' TamPos. With TamPos 1 this takes characters 11-20 and 6-10, padded together to 16
		' columns.
		Lin = Lin & Mid(RstRslt.Fields(10).Value, (TamPos * 10) + 1, 10) & Mid(RstRslt.Fields(12).Value, (TamPos * 5) + 1, 5) & New String(" ", 16 - Len(Mid(RstRslt.Fields(10).Value, (TamPos * 10) + 1, 10) & Mid(RstRslt.Fields(12).Value, (TamPos * 5) + 1, 5)))
		Wstr = Trim(RstRslt.Fields(6).Value) & " " & Trim(RstRslt.Fields(7).Value) 'Eponymi kai onoma
		' Each text column is cut to its width and padded one past it, so a separating space
		' always follows.
		Lin = Lin & Mid(Wstr, 1, 30) & New String(" ", 31 - Len(Mid(Wstr, 1, 30)))
		Lin = Lin & Mid(RstRslt.Fields(8).Value, 1, 12) & New String(" ", 13 - Len(Mid(RstRslt.Fields(8).Value, 1, 12)))
		Lin = Lin & Mid(RstRslt.Fields(9).Value, 1, 12) & New String(" ", 13 - Len(Mid(RstRslt.Fields(9).Value, 1, 12))) 'Patro kai Mitro
		Lin = Lin & Mid(RstRslt.Fields(11).Value, 1, 20) & New String(" ", 21 - Len(Mid(RstRslt.Fields(11).Value, 1, 20))) 'Eidikotita
		' KdtAsth(0..5) are summed and scaled by 100 before Khmeres is added; the result is the
		' divisor for the daily rate.
		VarDays = Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
		' Days are shown only when Kapod is 0 or 6, otherwise 0. Any value too wide for its field
		' prints as asterisks.
		If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
			Wstr = Format(Prtkin.Kdays, "##0")
		Else
			Wstr = "0"
		End If
		If Len(Wstr) > 8 Then Wstr = New String("*", 8)
		Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr & " "
		' VarTotals is pay in cents: the base items, plus Ksposo(0..29, 0..1), plus Kaxia(0..11),
		' plus KepidAxia(0..4) only where the matching KepAsf is 1.
		VarTotals = Prtkin.Kmisthos + Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma + Prtkin.Kisol
		For K = 0 To 29
			VarTotals = VarTotals + Prtkin.Ksposo(K, 0) + Prtkin.Ksposo(K, 1) 'ths Ergazomenoy koinonikes asfalishs
			If K <= 11 Then VarTotals = VarTotals + Prtkin.Kaxia(K)
			If K <= 4 Then
				If Prtkin.KepAsf(K) = 1 Then VarTotals = VarTotals + Prtkin.KepidAxia(K)
			End If
		Next K
		' The rate is VarTotals*10/VarDays; for example, 150000 and 2500 give 600.00. A zero
		' divisor prints 0 instead of dividing.
		If VarDays <> 0 Then
			Wstr = Format((VarTotals * 10) / VarDays, "#,##0.00")
		Else
			Wstr = "0"
		End If
		If Len(Wstr) > 8 Then Wstr = New String("*", 8)
		
		Wstr = New String(" ", 8 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr & " "
		' Sums(0) feeds the group pay total. The display divides by 100, so 150000 prints as
		' 1,500.00.
		Sums(0) = Sums(0) + VarTotals
		Wstr = Format(VarTotals / 100, "###,##0.00")
		If Len(Wstr) > 10 Then Wstr = New String("*", 10)
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr & " "
		
		If Cnt = 0 Then
			Wstr = Format((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 11 Then Wstr = New String("*", 11)
			Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(1) = Sums(1) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
			Ssum(0) = Ssum(0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
			
			Wstr = Format((Prtkin.KergazAx(I + 1, 0) + Prtkin.KergazAx(I + 1, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(2) = Sums(2) + Prtkin.KergazAx(I + 1, 0) + Prtkin.KergazAx(I + 1, 1)
			Ssum(1) = Ssum(1) + Prtkin.KergazAx(I + 1, 0) + Prtkin.KergazAx(I + 1, 1)
			
			Wstr = Format((Prtkin.KergazAx(I + 2, 0) + Prtkin.KergazAx(I + 2, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(3) = Sums(3) + Prtkin.KergazAx(I + 2, 0) + Prtkin.KergazAx(I + 2, 1)
			Ssum(2) = Ssum(2) + Prtkin.KergazAx(I + 2, 0) + Prtkin.KergazAx(I + 2, 1)
			Wstr = Format((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergazAx(I + 1, 0) + Prtkin.KergazAx(I + 1, 1) + Prtkin.KergazAx(I + 2, 0) + Prtkin.KergazAx(I + 2, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
		Else
			Wstr = Format((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 11 Then Wstr = New String("*", 11)
			Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(1) = Sums(1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
			Ssum(3) = Ssum(3) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
			
			Wstr = Format((Prtkin.KergodAx(I + 1, 0) + Prtkin.KergodAx(I + 1, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(2) = Sums(2) + Prtkin.KergodAx(I + 1, 0) + Prtkin.KergodAx(I + 1, 1)
			Ssum(4) = Ssum(4) + Prtkin.KergodAx(I + 1, 0) + Prtkin.KergodAx(I + 1, 1)
			
			Wstr = Format((Prtkin.KergodAx(I + 2, 0) + Prtkin.KergodAx(I + 2, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Sums(3) = Sums(3) + Prtkin.KergodAx(I + 2, 0) + Prtkin.KergodAx(I + 2, 1)
			Ssum(5) = Ssum(5) + Prtkin.KergodAx(I + 2, 0) + Prtkin.KergodAx(I + 2, 1)
			Wstr = Format((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) + Prtkin.KergodAx(I + 1, 0) + Prtkin.KergodAx(I + 1, 1) + Prtkin.KergodAx(I + 2, 0) + Prtkin.KergodAx(I + 2, 1)) / 100, "###,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
		End If
		' Each line is padded to the fixed 179 columns shared by every line these routines print.
		Lin = Lin & New String(" ", 179 - Len(Lin))
		' The second argument is built from Fields(0) through Fields(5), each padded to 10 or to a
		' 47-column block. Fields(3) gets a leading zero when it is 9 or less, and the final
		' Fields(5) block is added only when SumYpo is unchecked.
		Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & RstRslt.Fields(3).Value & RstRslt.Fields(4).Value & New String(" ", 47 - Len(RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & New String(" ", 10 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(2).Value & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & RstRslt.Fields(3).Value & RstRslt.Fields(4).Value)) & IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & New String(" ", 10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & New String(" ", 10 - Len(RstRslt.Fields(5).Value)) & "", ""))
		LinNo = LinNo + 1
	End Sub
	''' <summary>
	''' Prints the title, a period line built from Mon(0), Etos and FixApod(Kapod), blank lines, and
	''' two header lines whose rate labels differ with Cnt, then advances LinNo by 8.
	''' </summary>
	Private Sub PrtComp_PrtTATTA(ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef Cnt As Byte, ByRef LinNo As Short)
		
		If Cnt = 0 Then
			Prt.PutLine(New String(" ", 62) & "Κατάσταση εργατικών εισφορών των ασφαλισμένων στο ΤΑΤΤΑ" & New String(" ", 63) & "0    ", "")
		Else
			Prt.PutLine(New String(" ", 61) & "Κατάσταση εργοδοτικών εισφορών των ασφαλισμένων στο ΤΑΤΤΑ" & New String(" ", 62) & "0    ", "")
		End If
		Prt.PutLine(New String(" ", 179) & "0    ", "")
		Lin = New String(" ", 105) & "Χρονική Περίοδος:" & Val(Mon(0).Text) & "/" & Val(Etos.Text) & " " & FixApod(Prtkin.Kapod)
		Lin = Lin & New String(" ", 179 - Len(Lin))
		Prt.PutLine(Lin & "0    ", "")
		Prt.PutLine(New String(" ", 179) & "0    ", "")
		
		' The headers are fixed literals aligned to the row layout in PrtOne_PrtTATTA, so changing
		' a column width there means editing these too.
		Lin = "                                                                                                    Ημέρες     Τιμή  Συνολικές     Εισφορά   Εισφορά   Εισφορά    Σύνολο           "
		Prt.PutLine(Lin & "0    ", "")
		If Cnt = 0 Then
			Lin = "A/A Α.Μ.            Ονοματεπώνυμο                  Ονομα Πατρός Ονομα Μητρός Ειδικότητα           Εργασίας Ημ/σθίου   Αποδοχές ΤΑΤΤΑ 10,6% ΤΑΤΤΑ 3.5%ΠΔ 492/79  Εισφορών Σημειώσεις"
		Else
			Lin = "A/A Α.Μ.            Ονοματεπώνυμο                  Ονομα Πατρός Ονομα Μητρός Ειδικότητα           Εργασίας Ημ/σθίου   Αποδοχές   ΤΑΤΤΑ 16% ΤΑΤΤΑ 3.5%ΠΔ 492/79  Εισφορών Σημειώσεις"
		End If
		Prt.PutLine(Lin & "0^   ", "")
		LinNo = LinNo + 8
	End Sub
	''' <summary>
	''' Resets Sums(0..3) for the next group even when nothing is printed.
	''' </summary>
	Private Sub PrtSums_PrtTATTA(ByRef Prt As Lbprint, ByRef Sums() As Object, ByRef LinNo As Short, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Ssum As Object, ByRef Cnt As Byte)
		
		' A group whose pay total is zero prints no totals block.
		If Sums(0) <> 0 Then
			' At 51 or more lines, LinNo is set to 55 and ChgPage_PrtTATTA is called before the
			' block is written.
			If LinNo >= 51 Then
				LinNo = 55
				ChgPage_PrtTATTA(Prt, LinNo, Prtkin, Cnt)
			End If
			
			Prt.PutLine(New String(" ", 179) & "0^   ", "")
			' The row columns before pay take 116 characters (98 of text, 9 for days, 9 for rate),
			' so these sums line up under the pay and contribution columns.
			Lin = New String(" ", 116)
			Wstr = Format(Sums(0) / 100, "###,##0.00")
			If Len(Wstr) > 10 Then Wstr = New String("*", 10)
			Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Wstr = Format(Sums(1) / 100, "###,##0.00")
			If Len(Wstr) > 11 Then Wstr = New String("*", 11)
			Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Wstr = Format(Sums(2) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Wstr = Format(Sums(3) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			' The grand total is Sums(1)+Sums(2)+Sums(3), the same way each row total is formed.
			Wstr = Format((Sums(1) + Sums(2) + Sums(3)) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
			Lin = Lin & New String(" ", 179 - Len(Lin))
			Prt.PutLine(Lin & "0    ", "")
			
			' Wstr still holds the padded grand total, so the deposit sentence repeats it,
			' including leading spaces or asterisks.
			Lin = "Το ανωτέρω ποσό των ευρώ " & Wstr & " κατατέθηκε για το ΤΑΤΤΑ στην ΕΤΕ (λογ.545070-50) την"
			Lin = Lin & New String(" ", 179 - Len(Lin))
			Prt.PutLine(Lin & "0    ", "")
			Prt.PutLine(New String(" ", 179) & "0    ", "")
			
			Prt.PutLine("             ΗΜΕΡΟΜΗΝΙΑ " & Format(Sdate, "dd/MM/yyyy") & New String(" ", 145) & "0    ", "")
			Prt.PutLine("                  Ο ΕΡΓΟΔΟΤΗΣ" & New String(" ", 150) & "0#   ", "")
			' The line counter restarts at 1 after the closing block.
			LinNo = 1
		End If
		Sums(0) = 0
		Sums(1) = 0
		Sums(2) = 0
		Sums(3) = 0
	End Sub

End Class
