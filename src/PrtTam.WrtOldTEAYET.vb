' Builds a per-company file of fund contribution amounts for one month, and formats page-based
' report output for it. WrtOldTEAYET reads the month's pay records ordered by company and
' employee. For each record slot that matches a checked fund code, SumOne_WrtOldTEAYET adds pay
' and contribution amounts into ten shared buckets. On each employee or company change, the
' buckets go to WrtOne_WrtOldTEAYET, and on each company change the output file is either passed
' to Transfer_WrtOldTEAYET or closed and deleted. The print routines lay out 133-column lines,
' reprint the header after a page break and print totals, with LinNo counting lines on the current
' page.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	

	Private Sub PrtComp_PrtTEAPOZO(ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Tpers() As String, ByRef LinNo As Short, ByRef L As Byte, ByRef J As Byte)
		
		'Εμφανίζει τον τίτλο της κατάστασης
		Lin = "ΚΑΤΑΣΤΑΣΗ ΤΑΜΕΙΩΝ " & Lbprog.FixApod(Prtkin.Kapod)
		' Centres the title in 133 columns: a 33-character title gets (133-33)/2 = 50 leading
		' spaces, and the next line pads the rest to exactly 133.
		Lin = StrDup(CInt((133 - Len(Lin)) / 2), " ") & Lin
		Lin = Lin & StrDup(133 - Len(Lin), " ")
		Prt.PutLine(Lin & "0^   ", "")
		
		Lin = "Κωδικός:"
		L = 0
		' The next-to-last field holds up to ten 24-character entries, each a 4-character code
		' followed by a 20-character name. The name whose code equals EidTam.Text is appended; if
		' none of the ten matches, only the label is printed.
		Do 
			If EidTam.Text = Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, (L * 24) + 1, 4) Then
				Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, (L * 24) + 5, 20)
				Exit Do
			End If
			L = L + 1
		Loop While L <= 9
		Lin = Lin & StrDup(7, " ") & "Περιγραφή:" & Tpers(J)
		Lin = Lin & StrDup(133 - Len(Lin), " ")
		Prt.PutLine(Lin & "0    ", "")
		
		Lin = "ΑΝΑΛΥΤΙΚΗ ΚΑΤΑΣΤΑΣΗ ΕΙΣΦΟΡΩΝ ΤΕΑΠΟΖΟ ΓΙΑ ΤΟ ΧΡΟΝΙΚΟ ΔΙΑΣΤΗΜΑ " & Mon(0).Text & "/" & Etos.Text
		Lin = Lin & StrDup(133 - Len(Lin), " ")
		Prt.PutLine(Lin & "0    ", "")
		
		Lin = "Κωδικός    Α.Μ.       Επώνυμο Εργαζόμενου            Ονομα Πατρός    Ετος Γέννησης        Είδος    Ημέρες     Εισφ.Εργαζ.     Σύνολο"
		Prt.PutLine(Lin & "0    ", "")
		
		Lin = "Εργαζ.     ΤΕΑΠΟΖΟ    Ονομα Εργαζόμενου              Ονομα Μητρός    Ειδικότητα           Αποδοχών Αποδοχές   Εισφ.Εργοδ.   Εισφορών"
		Prt.PutLine(Lin & "0^   ", "")
		
		' The header block is counted as seven lines against the limit that ChgPage_PrtTEAPOZO
		' checks.
		LinNo = LinNo + 7
		
	End Sub
	
	Private Sub PrtSums_PrtTEAPOZO(ByRef Prt As Lbprint, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef K As Byte, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Tpers() As String, ByRef L As Byte, ByRef J As Byte)
		
		'Εκτυπώνει τα σύνολα
		If Sums(4) <> 0 Then
			
			' Forcing LinNo to 44 makes ChgPage_PrtTEAPOZO break the page, so the total lines are
			' not split when few lines remain.
			If LinNo >= 42 Then
				LinNo = 44
				ChgPage_PrtTEAPOZO(Prt, LinNo, RstRslt, Prtkin, Tpers, L, J)
			End If
			Prt.PutLine(StrDup(133, " ") & "0^   ", "")
			
			Lin = StrDup(99, " ")
			
			' Sums(0) is printed as a whole number right-aligned in 10 columns; a value too wide
			' becomes asterisks so the columns stay aligned.
			Wstr = Format(Sums(0), "##0")
			If Len(Wstr) > 10 Then
				Wstr = StrDup(10, "*")
			End If
			Wstr = StrDup(10 - Len(Wstr), " ") & Wstr
			Lin = Lin & Wstr & " "
			
			' Sums(1) to Sums(4) are held in hundredths: 123456 formats as "1,234.56", eight
			' characters, padded with three spaces to 11.
			Wstr = Format(Sums(1) / 100, "##,##0.00")
			If Len(Wstr) > 11 Then
				Wstr = StrDup(11, "*")
			End If
			Wstr = StrDup(11 - Len(Wstr), " ") & Wstr
			Lin = Lin & Wstr & StrDup(12, " ")

			Prt.PutLine(Lin & "0    ", "")
			
			Lin = StrDup(99, " ")
			
			Wstr = Format(Sums(2) / 100, "##,##0.00")
			If Len(Wstr) > 10 Then
				Wstr = StrDup(10, "*")
			End If
			Wstr = StrDup(10 - Len(Wstr), " ") & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(3) / 100, "##,##0.00")
			If Len(Wstr) > 11 Then
				Wstr = StrDup(11, "*")
			End If
			Wstr = StrDup(11 - Len(Wstr), " ") & Wstr
			Lin = Lin & Wstr & " "
			
			Wstr = Format(Sums(4) / 100, "##,##0.00")
			If Len(Wstr) > 10 Then
				Wstr = StrDup(10, "*")
			End If
			Wstr = StrDup(10 - Len(Wstr), " ") & Wstr
			Lin = Lin & Wstr
			
			Prt.PutLine(Lin & "0#   ", "")
			' The totals line carries the same suffix as the page-break line in
			' ChgPage_PrtTEAPOZO, and the count restarts.
			LinNo = 0
		End If
		
		' The sums are cleared even when nothing was printed, so the next group starts from zero.
		For K = 0 To 4
			Sums(K) = 0
		Next K
		
	End Sub
	
	Private Sub ChgPage_PrtTEAPOZO(ByRef Prt As Lbprint, ByRef LinNo As Short, ByRef RstRslt As Recordset, ByRef Prtkin As Lbprog.Kinrec, ByRef Tpers() As String, ByRef L As Byte, ByRef J As Byte)
		
		'Εκτελεί προς εκτύπωση αλλαγή σελίδας
		
		If LinNo < 44 Then
			Exit Sub
		End If
		Prt.PutLine(StrDup(133, " ") & "0#   ", "")
		LinNo = 0
		
		' The header is reprinted on the new page and adds its own lines to LinNo.
		PrtComp_PrtTEAPOZO(Prt, RstRslt, Prtkin, Tpers, LinNo, L, J)
		
	End Sub
	
	Private Sub WrtOldTEAYET()
		Dim Prtkin As Lbprog.Kinrec
		Dim RstRslt As New Recordset
		Dim Tpers(99) As String
		Dim DohFound, ComFnd As Boolean
		Dim ChkArray(99) As String
		Dim ChkArID(99) As Byte
		Dim Foln(99) As Integer
		Dim K As Byte
		Dim J As Byte
		Dim Apomp As String
		Dim FlPname As String
		Dim Barea As Byte
		Dim ArMhtr As String
		Dim M As Byte
		
		Dim Days(9) As Short
		Dim Apods(9) As Integer
		Dim Eisf(9, 1) As Integer
		
		Prtkin.Initialize()
		
		On Error GoTo ErrorHandler
		
		FlPname = ""
		Apomp = ""
        DohFound = False
		ComFnd = False
		
		' Clears the ten buckets. Indices 0 to 4 follow the pay type, 5 holds the KdtAsth days,
		' and 6 to 9 hold separate pay items. Eisf column 0 is filled from KergazAx and column 1
		' from KergodAx.
		For I = 0 To 9
			Days(I) = 0
			Apods(I) = 0
			Eisf(I, 0) = 0
			Eisf(I, 1) = 0
		Next I
		
		' ChkArray receives the fund codes that each pay record is matched against below.
		Call GetTameia(ChkArray, Tpers, ChkArID, Foln)
		
		' Only pay types 0, 1, 2, 3, 6 and 8 of the form's year and month are read; Val makes the
		' year and month enter the SQL as numbers.
		Sql = "Select Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod,Ergaz.Eepon,Ergaz.Eonoma,Ergaz.EonomPat,Ergaz.EariMhtr,Company.Camt From (Kins Inner Join Ergaz On Ergaz.Ccode=Kins.Ccode And Ergaz.Ecode=Kins.Ecode) Inner Join Company On Company.Ccode=Kins.Ccode " & "Where Kins.OthPrg=0 And Kins.Kapod In (0,1,2,3,6,8) And Kins.Ketos=" & Val(Etos.Text) & " And Kins.Kmonth=" & Val(Mon(0).Text)
		
		If SqlComp = "" Then
			' The company pattern C(2) is added only when the Ccode(2) box is not ten asterisks.
			' The Kypo range is applied only inside a company filter. Quotes are doubled so values
			' stay inside their SQL literals.
			If Trim(C(0)) <> "" Or Trim(C(1)) <> "" Or Trim(C(2)) <> "" Then
				Sql = Sql & " And Kins.Ccode>='" & Replace(C(0), "'", "''") & "' And Kins.Ccode<='" & Replace(C(1), "'", "''") & "'"
				If Ccode(2).Text <> StrDup(10, "*") Then
					Sql = Sql & " And Kins.Ccode Like '" & Replace(C(2), "'", "''") & "'"
				End If
				If Trim(Y(0)) <> "" Or Trim(Y(1)) <> "" Or Trim(Y(2)) <> "" Then
					Sql = Sql & " And Kins.Kypo>='" & Replace(Y(0), "'", "''") & "' And Kins.Kypo<='" & Replace(Y(1), "'", "''") & "'"
					If Ycode(2).Text <> StrDup(4, "*") Then
						Sql = Sql & " And Kins.Kypo Like '" & Replace(Y(2), "'", "''") & "'"
					End If
				End If
			End If
			' And binds tighter than Or, so the all-asterisks test qualifies only the E(2) check,
			' not the two bounds.
			If Trim(E(0)) <> "" Or Trim(E(1)) <> "" Or Trim(E(2)) <> "" And E(2) <> StrDup(10, "*") Then
				Sql = Sql & " And Kins.Ecode>='" & Replace(E(0), "'", "''") & "' And Kins.Ecode<='" & Replace(E(1), "'", "''") & "'"
				If Ecode(2).Text <> StrDup(10, "*") Then
					Sql = Sql & " And Kins.Ecode Like '" & Replace(E(2), "'", "''") & "'"
				End If
			End If
		Else
			Sql = Sql & SqlComp
		End If
		
		' Index 9 of the Apod list adds no pay-type filter; any other index is used directly as
		' the Kapod value.
		If Apod.SelectedIndex <> 9 Then
			Sql = Sql & " And Kapod=" & Apod.SelectedIndex
		End If
		' This company-then-employee order lets the loop detect an employee or company change by
		' comparing each row with the previous one.
		Sql = Sql & " Order By Kins.Ccode,Kins.Ecode"
		
		RstRslt.Open(Sql, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
		
		If RstRslt.RecordCount > 0 Then
			RstRslt.MoveFirst()
			Do 
				' Apomp is empty only before the first row, so nothing is written until a previous
				' employee exists.
				If Apomp <> "" And (Apomp <> RstRslt.Fields(1).Value Or FlPname <> RstRslt.Fields(0).Value) Then
					WrtOne_WrtOldTEAYET(Barea, Prtkin, ArMhtr, RstRslt, K, M, Days, Apods, Eisf)
				End If
				' On a company change, the previous company's file is transferred if any
				' contribution was found; otherwise it is closed and deleted. Then file number 1
				' is opened for the new company.
				If FlPname = "" Or FlPname <> RstRslt.Fields(0).Value Then
					If ComFnd Then
						Call Transfer_WrtOldTEAYET(ComFnd)
					ElseIf FlPname <> "" Then
						FileClose(1)
						Kill((FlExtName))
					End If
					FlExtName = "C:\Feisf"
					' If GetFile returns False, the run jumps straight to the cleanup at Finish.
					If Not GetFile(RstRslt.Fields(0).Value, "") Then
						GoTo Finish
					End If
					FileOpen(1, FlExtName, OpenMode.Output, OpenAccess.Write, OpenShare.LockWrite)
				End If
				FlPname = RstRslt.Fields(0).Value
				Apomp = RstRslt.Fields(1).Value
				Prtkin.Ccode = RstRslt.Fields(0).Value
				Prtkin.Ecode = RstRslt.Fields(1).Value
				Prtkin.Ketos = RstRslt.Fields(2).Value
				Prtkin.Kmonth = RstRslt.Fields(3).Value
				Prtkin.Kapod = RstRslt.Fields(4).Value
				Call Lbprog.LoadKinKin(Prtkin, False, True, True, False, False, False, False, False)
				
				For I = 0 To 11
					For J = 0 To 99
						' A slot counts when its code is not blank, equals a checked code and has
						' a nonzero amount in either column.
						If Prtkin.KtamCod(I) = ChkArray(J) And Trim(Prtkin.KtamCod(I)) <> "" And Prtkin.KergazAx(I, 0) + Prtkin.KergodAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 1) <> 0 Then
							SumOne_WrtOldTEAYET(DohFound, ComFnd, Barea, Prtkin, ArMhtr, RstRslt, K, M, Days, Apods, Eisf)
							Exit For
						End If
					Next J
				Next I
				RstRslt.MoveNext()
			Loop Until RstRslt.EOF
			' After the last row, the pending employee is written and the last company's file is
			' transferred, or the file is removed when nothing was found.
			If ComFnd Then
				Call WrtOne_WrtOldTEAYET(Barea, Prtkin, ArMhtr, RstRslt, K, M, Days, Apods, Eisf)
				Call Transfer_WrtOldTEAYET(ComFnd)
			Else
				FileClose(1)
				Kill((FlExtName))
			End If
		End If
		
		' DohFound stays False when no slot of any row matched, and message 18 is shown.
		If Not DohFound Then
			FileClose(1)
			Call ErrMess(18, "", "", 0)
		End If
		GoTo Finish
		
' Any run-time error shows its text, closes file 1 and falls through to the same cleanup as a
' normal finish.
ErrorHandler: 
		MsgBox(Err.Description, MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
		FileClose(1)
Finish: 
		' Closes the recordset only when it is open, since the error path can arrive here before
		' Open succeeded.
		If RstRslt.State <> ADODB.ObjectStateEnum.adStateClosed Then RstRslt.Close()
		RstRslt = Nothing
		
		On Error GoTo 0
		
	End Sub
	
    Private Sub SumOne_WrtOldTEAYET(ByRef RowFnd As Boolean, ByRef ComFnd As Boolean, ByRef Barea As Byte, ByRef Prtkin As Lbprog.Kinrec, ByRef ArMhtr As String, ByRef RstRslt As Recordset, ByRef K As Byte, ByRef M As Byte, ByRef Days() As Short, ByRef Apods() As Integer, ByRef Eisf(,) As Integer)

        ' Both flags are ByRef: RowFnd sets the caller's DohFound, and ComFnd marks that the
        ' current company has data to transfer.
        RowFnd = True
        ComFnd = True

        Barea = Prtkin.Kbarea(I)
        ArMhtr = Trim(Mid(RstRslt.Fields(RstRslt.Fields.Count - 2).Value, (I * 10) + 1, 6))

        ' The pay type selects bucket K: 0 and 6 go to 0, 8 to 1, 2 to 2, 1 to 3 and 3 to 4.
        Select Case Prtkin.Kapod
            Case 0, 6
                K = 0
            Case 1
                K = 3
            Case 2
                K = 2
            Case 3
                K = 4
            Case 8
                K = 1
        End Select

        Dim Dtasthn As Integer = 0
        Dim ThisDas As Integer = 0
        Dim PajDoro As Integer = 0

        ' Sapod becomes the base for sharing out contributions; Kaxia3 and each KepidAxia item
        ' with KepAsf 0 are taken out.
        Prtkin.Sapod -= Prtkin.Kaxia3

        If Prtkin.Kapod <> 8 Then

            For M = 0 To 4
                If Prtkin.KepAsf(M) = 0 Then
                    Prtkin.Sapod -= Prtkin.KepidAxia(M)
                End If
            Next M

            ' Each of the six KdtAsth values is divided by 10 and rounded, and their sum is the
            ' day total.
            Dtasthn = RoundNum(Prtkin.KdtAsth(0) / 10, 0) + _
                                      RoundNum(Prtkin.KdtAsth(1) / 10, 0) + _
                                      RoundNum(Prtkin.KdtAsth(2) / 10, 0) + _
                                      RoundNum(Prtkin.KdtAsth(3) / 10, 0) + _
                                      RoundNum(Prtkin.KdtAsth(4) / 10, 0) + _
                                      RoundNum(Prtkin.KdtAsth(5) / 10, 0)

            If Dtasthn <> 0 Then
                For M = 0 To 10 Step 2
                    ' KasthDt holds start and end dates in pairs; a period counts toward ThisDas
                    ' only when characters 3-4 of both dates equal the pay month.
                    If Val(Mid(Prtkin.KasthDt(M), 3, 2)) = Prtkin.Kmonth And Val(Mid(Prtkin.KasthDt(M + 1), 3, 2)) = Prtkin.Kmonth Then
                        ThisDas += RoundNum(Prtkin.KdtAsth(M \ 2) / 10, 0)
                    End If
                Next M
                Days(5) += ThisDas
                Apods(5) = Apods(5) + Prtkin.Kaxia3 + Prtkin.Kepidoma
                For M = 0 To 28
                    If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                        Apods(5) += Prtkin.Ksposo(M, 1)
                    End If
                Next M
                ' Scales by the share of days inside the month: with Dtasthn 10 and ThisDas 4,
                ' 50000 becomes 20000. The two Eisf values take the same share of the column 1
                ' amounts.
                Apods(5) = RoundNum(Apods(5) * (ThisDas / Dtasthn), 0)
                Eisf(5, 0) = RoundNum(Prtkin.KergazAx(I, 1) * (ThisDas / Dtasthn), 0)
                Eisf(5, 1) = RoundNum(Prtkin.KergodAx(I, 1) * (ThisDas / Dtasthn), 0)
            End If
            ' Only pay type 0 adds days, and the KdtAsth days are taken out of Kdays.
            If K = 0 Then Days(K) = Days(K) + Prtkin.Kdays - Dtasthn
            PajDoro = Prtkin.Kmisthos + Prtkin.KprosDoro
            ' Ksposo items whose Kstype character is "Α" are left out of PajDoro. The same loop
            ' sums Kaxia for M up to 11 and KepidAxia items for M up to 4.
            For M = 0 To 28
                If Mid(Prtkin.Kstype, M + 2, 1) <> "Α" Then
                    PajDoro += Prtkin.Ksposo(M, 0)
                End If
                If M <= 11 Then
                    Apods(7) += Prtkin.Kaxia(M)
                    ' Each amount gets the same share of the slot's contribution as it has of
                    ' Sapod: 10000 with KergazAx 1500 and Sapod 100000 gives 150.
                    Eisf(7, 0) += RoundNum(Prtkin.Kaxia(M) * (Prtkin.KergazAx(I, 0) / Prtkin.Sapod), 0)
                    Eisf(7, 1) += RoundNum(Prtkin.Kaxia(M) * (Prtkin.KergodAx(I, 0) / Prtkin.Sapod), 0)
                End If
                If M <= 4 Then
                    ' Items with KepAsf 1 join PajDoro when KepTakt is 1; otherwise they go to
                    ' bucket 9.
                    If Prtkin.KepAsf(M) = 1 Then
                        If Prtkin.KepTakt(M) = 1 Then
                            PajDoro += Prtkin.KepidAxia(M)
                        Else
                            Apods(9) += Prtkin.KepidAxia(M)
                            Eisf(9, 0) += RoundNum(Prtkin.KepidAxia(M) * (Prtkin.KergazAx(I, 0) / Prtkin.Sapod), 0)
                            Eisf(9, 1) += RoundNum(Prtkin.KepidAxia(M) * (Prtkin.KergodAx(I, 0) / Prtkin.Sapod), 0)
                        End If
                    End If
                End If
            Next M
            Apods(6) = Apods(6) + Prtkin.Kprim
            Eisf(6, 0) += RoundNum(Prtkin.Kprim * (Prtkin.KergazAx(I, 0) / Prtkin.Sapod), 0)
            Eisf(6, 1) += RoundNum(Prtkin.Kprim * (Prtkin.KergodAx(I, 0) / Prtkin.Sapod), 0)
            Apods(8) = Apods(8) + Prtkin.Kisol
            Eisf(8, 0) += RoundNum(Prtkin.Kisol * (Prtkin.KergazAx(I, 0) / Prtkin.Sapod), 0)
            Eisf(8, 1) += RoundNum(Prtkin.Kisol * (Prtkin.KergodAx(I, 0) / Prtkin.Sapod), 0)
            ' The main pay total goes into the pay-type bucket K chosen above.
            Apods(K) += PajDoro
            Eisf(K, 0) += RoundNum(PajDoro * (Prtkin.KergazAx(I, 0) / Prtkin.Sapod), 0)
            Eisf(K, 1) += RoundNum(PajDoro * (Prtkin.KergodAx(I, 0) / Prtkin.Sapod), 0)
        Else
            ' Pay type 8 replaces the bucket instead of adding to it: Kanadrom less KanNoEisf,
            ' with the slot's column 0 amounts taken whole.
            Apods(K) = Prtkin.Kanadrom - Prtkin.KanNoEisf
            Eisf(K, 0) = Prtkin.KergazAx(I, 0)
            Eisf(K, 1) = Prtkin.KergodAx(I, 0)
        End If

    End Sub

End Class
