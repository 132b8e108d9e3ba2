' Prints a fixed-width contribution statement for a chosen year and month. PrtTSPEATH builds a
' query over Kins, Ergaz and Company and opens a static recordset. It loads each row's movement
' record and prints rows that carry a listed fund code with a nonzero amount. It calls a totals
' routine whenever the company, Kapod or Kypo group changes. The PrtTAISYT routines print the page
' header, add page breaks and print totals; they share the form-level Lin and Wstr buffers and a
' LinNo line counter that the caller owns.
Option Strict Off
Option Explicit On
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
	'Εκτύπωση επικεφαλίδας εταιρείας για κατάσταση εργοδοτικών εισφορών (Τ.Α.Ι.Σ.Υ.Τ.) - PrtTam
	Private Sub PrtComp_PrtTAISYT(ByRef LinNo As Short, ByRef RstRslt As ADODB.Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Prt As Lbprint, ByRef L As Byte)
		' Header values are read by counting back from the last field (Count - 7, -9, -10 and so
		' on), so they depend on the trailing column order of whatever query opened RstRslt. Each
		' padding step needs the text before it to be shorter than the target column, since New
		' String rejects a negative count.
		Lin = "ΕΚΔΟΤΗΣ " & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
		Lin = Lin & New String(" "c, 82 - Len(Lin)) & "ΚΑΤΑΣΤΑΣΗ"
		Lin = Lin & New String(" "c, 149 - Len(Lin)) & "Για την Ε.Τ.Ε.                         "
		' Every line goes to Lbprint with a five-character trailer; this header uses "0    ",
		' while totals use "0^   ", and the lines after which LinNo is reset for a new page use
		' "0#   ".
		Call Prt.PutLine(Lin & "0    ", "")
		
		Lin = "ΕΦΗΜΕΡΙΔΑ Η ΠΕΡΙΟΔΙΚΟ"
		Lin = Lin & New String(" "c, 63 - Len(Lin)) & "Εργοδοτικών εισφορών και κρατήσεων από αποδοχές"
		Lin = Lin & New String(" "c, 138 - Len(Lin)) & "ΚΛΑΔΟΣ ΣΥΝΤΑΞΕΩΣ  Νο Λογ. 545017-98"
		Call Prt.PutLine(Lin & "0    ", "")
		
		' IIf evaluates both branches, so fields Count - 9 and Count - 13 must both exist even
		' though SumYpo picks only one of them.
		Lin = "ΤΟΠΟΣ ΕΚΔΟΣΗΣ " & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 9).Value, RstRslt.Fields(RstRslt.Fields.Count - 13).Value)
		Lin = Lin & New String(" "c, 63 - Len(Lin)) & "των Συντακτών και Υπαλλήλων Ασφαλισμένων του"
		Lin = Lin & New String(" "c, 138 - Len(Lin)) & "ΚΛΑΔΟΣ ΕΠΙΚ.ΑΣΦΑΛ.Νο Λογ. 545965-66"
		Call Prt.PutLine(Lin & "0    ", "")
		
		Lin = "ΟΔΟΣ " & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 10).Value, RstRslt.Fields(RstRslt.Fields.Count - 14).Value)
		Lin = Lin & New String(" "c, 63 - Len(Lin)) & "ΤΑΙΣΥΤ, υπερ των ΚΛΑΔΩΝ-ΣΥΝΤΑΞΕΩΣ ΕΠΙΚ."
		Lin = Lin & New String(" "c, 138 - Len(Lin)) & "ΚΛΑΔΟΣ ΠΡΟΝΟΙΑΣ   Νο Λογ. 545966-40"
		Call Prt.PutLine(Lin & "0    ", "")
		
		Lin = "ΤΗΛ. " & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(RstRslt.Fields.Count - 8).Value, RstRslt.Fields(RstRslt.Fields.Count - 12).Value)
		Lin = Lin & New String(" "c, 63 - Len(Lin)) & "ΑΣΦΑΛΙΣΕΩΣ ΠΡΟΝΟΙΑΣ ΑΣΘΕΝΕΙΑΣ."
		Lin = Lin & New String(" "c, 138 - Len(Lin)) & "ΚΛΑΔΟΣ ΑΣΘΕΝΕΙΑΣ  Νο Λογ. 545967-23"
		Call Prt.PutLine(Lin & "0    ", "")
		
		' The last field packs up to 10 slots of 24 characters each; the first 4 characters of a
		' slot are matched against EidTam.Text. For example, L = 2 compares characters 49-52 and
		' appends characters 53-65. If no slot matches, the number is left blank, and the caller's
		' L is changed because it is ByRef.
		Lin = "ΑΡΙΘΜΟΣ ΜΗΤΡΩΟΥ ΕΡΓΟΔΟΤΗ "
		For L = 0 To 9
			If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 1, 4) Then
				Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 1).Value, L * 24 + 5, 13)
				Exit For 
			End If 
		Next L
		Lin = Lin & New String(" "c, 63 - Len(Lin)) & "ΜΗΝΑΣ " & Trim(Lbprog.FixApod(Prtkin.Kapod)) & " " & Mon(0).Text & "/" & Etos.Text
		' 188 is the full line width that every routine here pads to.
		Lin = Lin & New String(" "c, 188 - Len(Lin))
		Call Prt.PutLine(Lin & "0    ", "")
		Call Prt.PutLine(New String(" "c, 188) & "0    ", "")
		
		Lin = "                                                                                     K    Ρ    Α    Τ    Η    Σ    Ε    Ι    Σ                                                              "
		Call Prt.PutLine(Lin & "0    ", "")
		
		Lin = "                                                                    Κλάδος  Σύνταξης   Κλάδος Επικ. Ασφαλ.   Κλάδος Πρόνοιας    Κλάδος Ασθενείας                                            "
		Call Prt.PutLine(Lin & "0    ", "")
		
		Lin = "                                                                   Εισφ.Εργ. Εισφ.Ησφ. Εισφ.Εργ. Εισφ.Ησφ. Εισφ.Εργ. Εισφ.Ησφ. Εισφ.Εργ. Εισφ.Ησφ.            Πρόσθετα   Γενικό             "
		Call Prt.PutLine(Lin & "0    ", "")
		
		' The column heading depends on the period: months through November 2016 get the base
		' layout, December 2016 adds a column, and each year from 2017 gets its own first-column
		' rate, with 2020 and later sharing one.
		If Val(Etos.Text) < 2016 Or (Val(Etos.Text) = 2016 And Val(Mon(0).Text) <= 11) Then
			Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός              9%        3.5%      3.5%       1%        1%        4%        2%       Σύνολο   Τέλη      Σύνολο Παρατηρήσεις"
		ElseIf Val(Etos.Text) = 2016 And Val(Mon(0).Text) = 12 Then 
			Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός   7,5%       9%        3.5%      3.5%       1%        1%        4%        2%       Σύνολο   Τέλη      Σύνολο Παρατηρήσεις"
		Else
			Select Case Val(Etos.Text)
				Case Is = 2017
					Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός  8,96%    6,67%        3.5%      3.5%    1%-0%     1%-4%     4,55%     2,55%       Σύνολο    Τέλη     Σύνολο Παρατηρήσεις"
				Case Is = 2018
					Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός 10,42%    6,67%        3.5%      3.5%    1%-0%     1%-4%     4,55%     2,55%       Σύνολο    Τέλη     Σύνολο Παρατηρήσεις"
				Case Is = 2019
					Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός 11,87%    6,67%        3.5%      3.5%    1%-0%     1%-4%     4,55%     2,55%       Σύνολο    Τέλη     Σύνολο Παρατηρήσεις"
				Case Is >= 2020
					Lin = "A/A  Α.Μ.            Επώνυμο          Ονομα Ειδικότητα      Μισθός 13,33%    6,67%        3.5%      3.5%    1%-0%     1%-4%     4,55%     2,55%       Σύνολο    Τέλη     Σύνολο Παρατηρήσεις"
			End Select
		End If
		Call Prt.PutLine(Lin & "0^   ", "")
		' Callers compare LinNo against 41 and 43 to decide page breaks, so this increment must
		' match the header's size.
		LinNo = LinNo + 11
	End Sub
	
	'Εκτύπωση γενικού συνόλου και μηδενισμός συνόλων για κατάσταση εργοδοτικών εισφορών (Τ.Α.Ι.Σ.Υ.Τ.) - PrtTam
	Private Sub PrtSums_PrtTAISYT(ByRef Sums() As Integer, ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef K As Byte, ByRef TamNo As Byte, ByRef Tsum() As Integer, ByRef Tnum() As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef L As Byte)
		' A zero grand total in Sums(8) skips all printing, but the accumulators below are still
		' cleared.
		If Sums(8) <> 0 Then
			' With 41 or more lines used, forcing LinNo to 43 makes the page-change test succeed,
			' so the four lines of the totals and signature block start on a fresh page after a
			' new header.
			If LinNo >= 41 Then
				LinNo = 43
				Call ChgPage_PrtTAISYT(LinNo, Prt, Prtkin, RstRslt, L)
			End If 
			Call Prt.PutLine(New String(" "c, 188) & "0^   ", "")
			
			Lin = New String(" "c, 57)
			' Sums holds cents and is divided by 100 and formatted with the current culture's
			' separators. A value too wide for its column becomes asterisks, and the rest is
			' right-aligned; for example 123456 becomes "1,234.56", which gets one leading space.
			Wstr = Format(Sums(0) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			' The columns are printed in the order 0, 9, 1 to 8, 10, 11, not in index order.
			Wstr = Format(Sums(9) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(1) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(2) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(3) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(4) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(5) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(6) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(7) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(8) / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
			Wstr = New String(" "c, 9 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			' The last two columns are narrower and wider than the rest: 7 characters for Sums(10)
			' and 10 for Sums(11).
			Wstr = Format(Sums(10) / 100, "##,##0.00")
			If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
			Wstr = New String(" "c, 7 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(11) / 100, "##,##0.00")
			If Len(Wstr) > 10 Then Wstr = New String("*"c, 10)
			Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr & " "
			Lin = Lin & New String(" "c, 188 - Len(Lin))
			Call Prt.PutLine(Lin & "0^   ", "")
			
			Call Prt.PutLine(New String(" "c, 125) & "Ο ΕΡΓΟΔΟΤΗΣ" & New String(" "c, 52) & "0    ", "")
			Call Prt.PutLine(New String(" "c, 122) & "Υπογραφή/Σφραγίδα" & New String(" "c, 49) & "0#   ", "")
			LinNo = 0
		End If 
		' Tsum and Tnum must hold at least 100 elements; only indexes 0 to 9 of Sums are cleared
		' here.
		TamNo = 0
		For K = 0 To 99
			Tsum(K) = 0
			Tnum(K) = 0
			If K <= 9 Then Sums(K) = 0
		Next K
	End Sub
	
	'Αλλαγή σελίδας και εκτύπωση ονόματος εταιρείας για κατάσταση εργοδοτικών εισφορών (Τ.Α.Ι.Σ.Υ.Τ.) - PrtTam
	Private Sub ChgPage_PrtTAISYT(ByRef LinNo As Short, ByRef Prt As Lbprint, ByRef Prtkin As Lbprog.Kinrec, ByRef RstRslt As ADODB.Recordset, ByRef L As Byte)
		' A page break happens only at 43 or more lines; it ends the page, resets LinNo and
		' reprints the header.
		If LinNo >= 43 Then
			Call Prt.PutLine(New String(" "c, 188) & "0#   ", "")
			LinNo = 0
			Call PrtComp_PrtTAISYT(LinNo, RstRslt, Prtkin, Prt, L)
		End If 
	End Sub
	
	'Εκτύπωση Κατάστασης Ασφαλιστικών Εισφορών στο ΤΣΠΕΑΘ - PrtTam
	Private Sub PrtTSPEATH()
		Dim RstRslt As ADODB.Recordset
		Dim Prt As Lbprint
		Dim Prtkin As Lbprog.Kinrec
		Dim Isok As Boolean
		' Unlike the Integer totals array above, this Sums is a String list of fund codes that
		' GetTameia fills and that is matched against KtamCod.
		Dim Sums(99) As String
		Dim Tdesc(99) As String
		Dim Tnum(99) As Byte
		Dim Tsum(99) As Integer
		Dim K, J As Byte
		Dim E_Kapo As Short
		Dim LinNo As Short
		Dim Gsum(4) As Integer
		Dim E_Ccode As String
		Dim E_Kypo As String
		Dim OldKapod As Byte
		
		RstRslt = New ADODB.Recordset
		Prt = New Lbprint
		Prtkin.Initialize()
		E_Ccode = ""
		E_Kypo = ""
		' 255 lies outside the Kapod values the query allows (0, 1, 2, 3, 6, 8), so the first row
		' always counts as a new group.
		OldKapod = 255
		LinNo = 0
		J = 0
		Isok = False
		For I = 0 To 4
			Gsum(I) = 0
		Next I
		Call GetTameia(Sums, Tdesc, Tnum, Tsum)
		
		' The year and month pass through Val, so only numbers reach the SQL text; filter strings
		' below double their quotes instead.
		Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Kins.Kypo,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,Company.Cepon From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
		If SqlComp = "" Then
			' The Kypo range is applied only when a company range is given, and a pattern made
			' only of asterisks adds no Like clause.
			If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
				Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
				If Ccode(2).Text <> New String("*"c, 10) Then Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
				If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
					Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
					If Ycode(2).Text <> New String("*"c, 4) Then Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
				End If 
			End If 
			If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or (Trim(E(2)) <> "" And E(2) <> New String("*"c, 10)) Then
				Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
				If Ecode(2).Text <> New String("*"c, 10) Then Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
			End If 
		Else
			Sql = Sql & SqlComp
		End If 
		' Index 9 means every Kapod; any other index is used directly as the Kapod value.
		If Apod.SelectedIndex <> 9 Then Sql = Sql & " And Kapod=" & Apod.SelectedIndex
		' The sort order must match the group-break test after MoveNext: company, then Kapod, then
		' Kypo when SumYpo is unchecked.
		If SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Kins.Kypo,Ergaz.Eepon"
		Else
			Sql = Sql & " Order By Kins.Ccode,Kins.Kapod,Ergaz.Eepon"
		End If 
		' A static cursor makes RecordCount reliable for the empty check.
		Call RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly, -1)
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst() 
			Do 
				Prtkin.Ccode = RstRslt.Fields(0).Value
				Prtkin.Ecode = RstRslt.Fields(1).Value
				Prtkin.Ketos = RstRslt.Fields(2).Value
				Prtkin.Kmonth = RstRslt.Fields(3).Value
				Prtkin.Kapod = RstRslt.Fields(4).Value
				Call Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
				TamPos = -1
				' This searches the 12 fund slots for the first one whose nonblank code appears
				' among the 100 listed codes and whose four amounts sum to nonzero. TamPos stays
				' -1 when there is none, and the row is then skipped.
				For I = 0 To 11
					For K = 0 To 99
						If Prtkin.KtamCod(I) = Sums(K) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
							TamPos = I
							Exit For 
						End If 
					Next K
					If TamPos <> -1 Then Exit For 
				Next I
				' Isok, OldKapod, the E_ values, Gsum and LinNo are passed ByRef, so the printing
				' routine carries group state between rows.
				If TamPos <> -1 Then Call PrtOne_PrtTSPEATH(Isok, Prt, RstRslt, Prtkin, OldKapod, E_Ccode, E_Kypo, E_Kapo, Gsum, LinNo)
				Call RstRslt.MoveNext() 
				If Not RstRslt.EOF Then
					' The break test compares the next row against the group values of the row
					' just handled, so totals print before the next group starts.
					If OldKapod <> RstRslt.Fields(4).Value Or (E_Kypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked) Or E_Ccode <> RstRslt.Fields(0).Value Then Call PrtSums_PrtTSPEATH(E_Kapo, Gsum, LinNo, Prt, J, Tsum, Tnum, Prtkin, RstRslt)
				End If 
			Loop Until RstRslt.EOF
			' After EOF the cursor is moved back onto a real row, because the totals and header
			' routines read RstRslt fields.
			Call RstRslt.MoveLast() 
			Call PrtSums_PrtTSPEATH(E_Kapo, Gsum, LinNo, Prt, J, Tsum, Tnum, Prtkin, RstRslt)
			If Isok Then
				Call Prt.FixTitles(New String(" "c, 110) & "|", 0, True)
				Call Prt.Initprint(110, 1, 0, 0, True, True, False, "", "", "")
				Call Prt.PictPages()
			End If 
		End If 
		' The message shows both when the query returns no rows and when rows were read but none
		' set Isok.
		If Not Isok Then Call Lbmodule.ErrMess(18, "", "", 0)
		Call RstRslt.Close()
		RstRslt = Nothing
	End Sub
End Class
