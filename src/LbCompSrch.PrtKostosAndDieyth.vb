' Builds two yearly reports for the company selected in grid Grd: one of employee costs and one of
' employee arrangement hours. Each report queries Kins joined to Ergaz for that company and the
' year of Sdate, reads the rows in order, and groups them by employee code. For each employee it
' sends one fixed-width text line to an Lbprint form and adds that employee's figures into a
' running total, which is printed as the final line. The selected record comes from RecNos through
' a bookmark on AdoRslt. Titles and page settings are set after all lines are added, and PictPages
' is called last.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class LbCompSrch
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Cost report with fifteen amount columns: twelve months (Ιαν to Δεκ), then Δ.Πάσχα, Δ.Χρισ.
	''' and Επ.Αδ. from the title row, plus a row total.
	''' </summary>
	Private Sub PrtKostos()
		
		Dim PrintForm As New Lbprint
		Dim Rs As New Recordset
		Dim Cntr As Byte
		Dim TotirPr As String
		Dim TotirMnPr As String
		Dim PrevCode As String
		Dim Total(,) As Integer
		Dim PrtCnt As Integer
		Dim nul As Integer
		
		' Indexes 0–14 are the fifteen columns and index 15 is the row total. Column 0 of the
		' second dimension holds the current employee and column 1 holds the total across all
		' employees.
		ReDim Total(15, 1)
		
		With Grd
			' Grid row r maps to RecNos(r - 1). Row 0 and a zero RecNos entry print nothing.
			If .Row = 0 Then Exit Sub
			If RecNos(.Row - 1) <> 0 Then
				AdoRslt.Bookmark = RecNos(.Row - 1)
				'/*sort data - main query*/
				Rs.Open("Select Kins.*,Ergaz.Eepon,Ergaz.Eonoma From Kins Inner Join Ergaz " & "On Kins.Ecode=Ergaz.Ecode And Kins.Ccode=Ergaz.Ccode Where Kins.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Kins.Ketos=" & CStr(Year(Sdate)) & " Order By Kins.Ccode,Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
				
				' The static cursor gives ADO a real RecordCount rather than -1.
				If Rs.RecordCount > 0 Then
					
					PrintForm.MdiParent = Main
					PrintForm.Show()
					
					PrintForm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")
					' Each PutLine takes the visible text ending in a five-character marker (1^,
					' 2^ or 2, padded with spaces), and then a padded key.
					PrintForm.PutLine(AdoRslt.Fields(1).Value & New String(" ", 41 - Len(AdoRslt.Fields(1).Value)) & "1^   ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)))
					PrevCode = ""
					TotirMnPr = ""
					For Cntr = 0 To 15
						Total(Cntr, 0) = 0
						Total(Cntr, 1) = 0
					Next Cntr
					
					Rs.MoveFirst()
					Do 
						' The query's Order By keeps each employee's rows together, so a change in
						' field 1 ends a group. The empty PrevCode skips the first row.
						If PrevCode <> Rs.Fields(1).Value And PrevCode <> "" Then
							
							For Cntr = 0 To 14
								' Amounts are kept in hundredths. For example, 123456 is formatted
								' as "1234.6", and any text wider than 8 characters is replaced by
								' eight asterisks.
								TotirPr = Format(Total(Cntr, 0) / 100, "#####0.0")
								If Len(TotirPr) > 8 Then TotirPr = New String("*", 8)
								TotirMnPr = TotirMnPr & New String(" ", 8 - Len(TotirPr)) & TotirPr & " "
								Total(15, 0) = Total(15, 0) + Total(Cntr, 0)
								Total(Cntr, 1) = Total(Cntr, 1) + Total(Cntr, 0)
							Next Cntr
							TotirPr = Format(Total(15, 0) / 100, "########0.0")
							If Len(TotirPr) > 11 Then TotirPr = New String("*", 11)
							TotirMnPr = TotirMnPr & New String(" ", 11 - Len(TotirPr)) & TotirPr & " "
							' This line belongs to the employee just finished, so the key uses
							' PrevCode rather than the current row's field 1.
							PrintForm.PutLine(TotirMnPr & "2    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & PrevCode & New String(" ", 10 - Len(PrevCode)))
							
							TotirMnPr = ""
							' Only column 0 is cleared, including the row total at index 15.
							' Column 1 keeps its totals.
							For Cntr = 0 To 15
								Total(Cntr, 0) = 0
							Next Cntr
						End If
						
						PrevCode = Rs.Fields(1).Value
						' The name columns come from the last two query fields, cut to 25 and 10
						' characters. They are filled only on an employee's first row, when the
						' line is still empty.
						If TotirMnPr = "" Then TotirMnPr = Strings.Left(CStr(Rs.Fields(Rs.Fields.Count - 2).Value), 25) & New String(" ", 25 - Len(Strings.Left(CStr(Rs.Fields(Rs.Fields.Count - 2).Value), 25))) & " " & Strings.Left(CStr(Rs.Fields(Rs.Fields.Count - 1).Value), 10) & New String(" ", 10 - Len(Strings.Left(CStr(Rs.Fields(Rs.Fields.Count - 1).Value), 10))) & " "
						' Only PrtCnt is used from CalcAdoSums. The other results go to the
						' discarded variable nul.
						CalcAdoSums(Rs, False, PrtCnt, nul, nul, nul, nul, nul, nul)
						' If field 4 is 0 or 4–8, the row goes to month column field 3 minus 1
						' (0–11). If field 4 is 1–3, it goes to columns 12–14; for example, 2
						' gives column 13. Cnt is declared outside this method, so any other value
						' keeps the column from the previous row.
						If Rs.Fields(4).Value = 0 Or Rs.Fields(4).Value = 4 Or Rs.Fields(4).Value = 5 Or Rs.Fields(4).Value = 6 Or Rs.Fields(4).Value = 7 Or Rs.Fields(4).Value = 8 Then
							Cnt = Rs.Fields(3).Value - 1
						ElseIf Rs.Fields(4).Value = 1 Or Rs.Fields(4).Value = 2 Or Rs.Fields(4).Value = 3 Then 
							Cnt = 12 + Rs.Fields(4).Value - 1
						End If
						' A row's amount is PrtCnt, plus fields 145 and 147, plus fields 120–127
						' and 136–143.
						Total(Cnt, 0) = Total(Cnt, 0) + PrtCnt + Rs.Fields(145).Value + Rs.Fields(147).Value
						For Cntr = 0 To 7
							Total(Cnt, 0) = Total(Cnt, 0) + Rs.Fields(Cntr + 120).Value + Rs.Fields(Cntr + 136).Value
						Next Cntr
						Rs.MoveNext()
					Loop Until Rs.EOF
					' Writes the last employee's line. Total(15,1) is built only here, from the
					' finished column-1 totals.
					For Cntr = 0 To 14
						TotirPr = Format(Total(Cntr, 0) / 100, "#####0.0")
						If Len(TotirPr) > 8 Then TotirPr = New String("*", 8)
						TotirMnPr = TotirMnPr & New String(" ", 8 - Len(TotirPr)) & TotirPr & " "
						Total(15, 0) = Total(15, 0) + Total(Cntr, 0)
						Total(Cntr, 1) = Total(Cntr, 1) + Total(Cntr, 0)
						Total(15, 1) = Total(15, 1) + Total(Cntr, 1)
					Next Cntr
					TotirPr = Format(Total(15, 0) / 100, "########0.0")
					If Len(TotirPr) > 11 Then TotirPr = New String("*", 11)
					TotirMnPr = TotirMnPr & New String(" ", 11 - Len(TotirPr)) & TotirPr & " "
					
					' MoveLast puts the last employee's code in the key.
					Rs.MoveLast()
					PrintForm.PutLine(TotirMnPr & "2    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)) & Rs.Fields(1).Value & New String(" ", 10 - Len(Rs.Fields(1).Value)))
					PrintForm.PutLine(New String(" ", 184) & "2^   ", "")
					
					' 37 spaces fill the name area (25 + 1 + 10 + 1).
					TotirMnPr = New String(" ", 37)
					For Cntr = 0 To 14
						TotirPr = Format(Total(Cntr, 1) / 100, "#####0.0")
						If Len(TotirPr) > 8 Then TotirPr = New String("*", 8)
						TotirMnPr = TotirMnPr & New String(" ", 8 - Len(TotirPr)) & TotirPr & " "
					Next Cntr
					TotirPr = Format(Total(15, 1) / 100, "########0.0")
					If Len(TotirPr) > 11 Then TotirPr = New String("*", 11)
					TotirMnPr = TotirMnPr & New String(" ", 11 - Len(TotirPr)) & TotirPr & " "
					PrintForm.PutLine(TotirMnPr & "2    ", Rs.Fields(0).Value & New String(" ", 47 - Len(Rs.Fields(0).Value)))
					PrintForm.FixTitles("Κόστος Εργαζομένων (Από 01/" & Year(Sdate) & " Eως 12/" & Year(Sdate) & ")", 0, False)
					PrintForm.FixTitles("Εταιρεία                                |", 1, True)
					PrintForm.FixTitles("Επώνυμο                  |Ονομα     |  Ιαν   |  Φεβρ  |  Μαρτ  |  Απρ   |  Μαι   |  Ιουν  |  Ιουλ  |  Αυγ   |  Σεπτ  |  Οκτ   |  Νοεμ  |  Δεκ   | Δ.Πάσχα| Δ.Χρισ.|  Επ.Αδ.|     Σύνολο|", 2, True)
					' The width is 37 + 15×9 + 12 = 184 characters of text, plus one.
					PrintForm.Initprint(185, 3, 0, 0, True, True, False, "", "Example Ltd", "")

					PrintForm.PictPages()
				Else
					' Shows error message 18 when the query returns no rows.
					Call ErrMess(18, "")
				End If
				Rs.Close()
				Rs = Nothing
			End If
		End With
	End Sub
	
	''' <summary>
	''' Hours report with twelve month columns and a total. It covers only rows with Kapod=0 and
	''' employees with EypalOrom of 2 or less.
	''' </summary>
	Private Sub PrtDieyth()
		
		Dim PrintForm As New Lbprint
		Dim Rs As New Recordset
		Dim Cntr As Byte
		Dim TotirPr As String
		Dim TotirMnPr As String
		Dim PrevCode As String
		Dim Total(,) As Integer
		
		' Indexes 0–11 are the months and index 12 is the total.
		ReDim Total(12, 1)
		
		With Grd
			If .Row = 0 Then Exit Sub
			If RecNos(.Row - 1) <> 0 Then
				AdoRslt.Bookmark = RecNos(.Row - 1)
				'/*sort data - main query*/
				Rs.Open("Select Kins.Ecode,Kins.Kmonth,Kins.KdieHours,Ergaz.Eepon,Ergaz.Eonoma From Kins Inner Join Ergaz " & "On (Kins.Ecode=Ergaz.Ecode And Kins.Ccode=Ergaz.Ccode) Where Kins.Ccode='" & Replace(AdoRslt.Fields(0).Value & "", "'", "''") & "' And Kins.Ketos=" & CStr(Year(Sdate)) & " And Kins.Kapod=0 And Ergaz.EypalOrom<=2 Order By Kins.Ccode," & "Kins.Ecode,Kins.Ketos,Kins.Kmonth,Kins.Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
				
				If Rs.RecordCount > 0 Then
					
					PrintForm.MdiParent = Main
					PrintForm.Show()
					
					PrintForm.InitTitles("LbCompDt  ErgDt     ", "Εταιρεία  Εργ/μενος ")
					PrintForm.PutLine(AdoRslt.Fields(1).Value & New String(" ", 41 - Len(AdoRslt.Fields(1).Value)) & "1^   ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
					PrevCode = ""
					TotirMnPr = ""
					For Cntr = 0 To 12
						Total(Cntr, 0) = 0
						Total(Cntr, 1) = 0
					Next Cntr
					
					Rs.MoveFirst()
					Do 
						' Here the query puts the employee code in field 0, so groups are split on
						' field 0.
						If PrevCode <> Rs.Fields(0).Value And PrevCode <> "" Then
							
							For Cntr = 0 To 12
								' The text is at most 6 characters wide. For example, 12345
								' becomes "123.45", while 100000 becomes "1,000.00" (8 characters)
								' and prints as six asterisks.
								TotirPr = Format(Total(Cntr, 0) / 100, "###,##0.00")
								If Len(TotirPr) > 6 Then TotirPr = New String("*", 6)
								TotirMnPr = TotirMnPr & New String(" ", 6 - Len(TotirPr)) & TotirPr & " "
								Total(Cntr, 1) = Total(Cntr, 1) + Total(Cntr, 0)
							Next Cntr
							PrintForm.PutLine(TotirMnPr & "2    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & PrevCode & New String(" ", 10 - Len(PrevCode)))
							
							TotirMnPr = ""
							For Cntr = 0 To 12
								Total(Cntr, 0) = 0
							Next Cntr
						End If
						
						PrevCode = Rs.Fields(0).Value
						' Surname and first name are padded to 31 and 15 characters, plus a space,
						' to make 47. This matches the 47 spaces on the total line.
						If TotirMnPr = "" Then TotirMnPr = Rs.Fields(3).Value & New String(" ", 31 - Len(Rs.Fields(3).Value)) & Rs.Fields(4).Value & New String(" ", 15 - Len(Rs.Fields(4).Value)) & " "
						' The month slot is assigned, not added to, while the total at index 12
						' adds every row. Kmonth must be 1–12 to index the array.
						Total(Rs.Fields(1).Value - 1, 0) = Rs.Fields(2).Value
						Total(12, 0) = Total(12, 0) + Rs.Fields(2).Value
						Rs.MoveNext()
					Loop Until Rs.EOF
					For Cntr = 0 To 12
						TotirPr = Format(Total(Cntr, 0) / 100, "###,##0.00")
						If Len(TotirPr) > 6 Then TotirPr = New String("*", 6)
						TotirMnPr = TotirMnPr & New String(" ", 6 - Len(TotirPr)) & TotirPr & " "
						' Index 12 is in this loop, so the total column also moves into column 1.
						Total(Cntr, 1) = Total(Cntr, 1) + Total(Cntr, 0)
					Next Cntr
					Rs.MoveLast()
					' This line ends with "2^" and separates the employee lines from the total
					' line.
					PrintForm.PutLine(TotirMnPr & "2^   ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(0).Value & New String(" ", 10 - Len(AdoRslt.Fields(0).Value)) & Rs.Fields(0).Value & New String(" ", 10 - Len(Rs.Fields(0).Value)))
					
					TotirMnPr = New String(" ", 47)
					For Cntr = 0 To 12
						TotirPr = Format(Total(Cntr, 1) / 100, "###,##0.00")
						If Len(TotirPr) > 6 Then TotirPr = New String("*", 6)
						TotirMnPr = TotirMnPr & New String(" ", 6 - Len(TotirPr)) & TotirPr & " "
					Next Cntr
					PrintForm.PutLine(TotirMnPr & "2    ", AdoRslt.Fields(0).Value & New String(" ", 47 - Len(AdoRslt.Fields(0).Value)))
					
					PrintForm.FixTitles("Ωρες Διευθέτησης Εργαζομένων (Από 01/" & Year(Sdate) & " Eως 12/" & Year(Sdate) & ")", 0, False)
					PrintForm.FixTitles("Εταιρεία                                |", 1, True)
					PrintForm.FixTitles("Επώνυμο                       |Ονομα          | Ιαν  | Φεβρ | Μαρτ | Απρ  | Μαι  | Ιουν | Ιουλ | Αυγ  | Σεπτ | Οκτ  | Νοεμ | Δεκ  |Σύνολο|", 2, True)
					' The width is 47 + 13×7 = 138 characters, matching the built lines.
					PrintForm.Initprint(138, 3, 0, 0, True, True, False, "", "Example Ltd", "")

					PrintForm.PictPages()
				Else
					Call ErrMess(18, "")
				End If
				' The recordset is closed whether rows were found or not.
				Rs.Close()
				Rs = Nothing
			End If
		End With
	End Sub
	
End Class
