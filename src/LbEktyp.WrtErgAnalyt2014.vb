' Builds the record-type-3 detail lines of a fixed-width 140-character text file for the 2014
' layout. GetPlhr_Analyt2014 reads payment totals from ErgPlhr and splits the amounts gathered in
' Esums between column 0 and column 1, and CalcAllPrev fills Sums. WrtErg_Analyt2014 then prints
' one line for each non-zero set and clears Esums, so GetPlhr must run first for the same record.
' Both read the record just before RstRslt's cursor (the last one at EOF), and both end with
' MoveNext so the cursor is left where it was. Lin, Wstr, MisCon and file number 1 are shared
' module state.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp
	
	''' <summary>
	''' Rows 1 to 5 of Esums hold the amounts in column 0 on entry. PosEkp is divided by 100 before
	''' it is taken from 100, so PosEkp = 1600 gives a divisor of 84.
	''' </summary>
	Private Sub GetPlhr_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByVal Etos As Short, ByVal Added As Boolean, ByRef PosEkp As Integer)
		Dim RstPlhr As New ADODB.Recordset
		
		' Sums is cleared so that WrtErg's third line is skipped unless CalcAllPrev fills it here.
		Sums(0) = 0
		Sums(1) = 0
		Sums(2) = 0
		Sums(3) = 0
		Sums(4) = 0
		
		If RstRslt.EOF Then
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If
		
		' When the field at Count-7 equals 4, both queries are skipped and only Esums(3,0) is
		' derived, in the Else branch.
		If RstRslt.Fields(RstRslt.Fields.Count - 7).Value <> 4 Then
			' Sums Pplhr for this Ccode and Etos, limited to Ecode values whose Eafm shares its
			' first 9 characters with the field at Count-3. Single quotes are doubled so the text
			' stays inside its SQL string literal.
			RstPlhr.Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			
			If RstPlhr.RecordCount > 0 And Not IsDBNull(RstPlhr.Fields(0).Value) Then
				If RstPlhr.Fields(0).Value > 0 Then
					' A total above 1 splits the amounts by the ratio r = (PlhrPos - total) /
					' PlhrPos. A total in (0, 1] moves every amount to column 1 and zeroes column
					' 0.
					If RstPlhr.Fields(0).Value > 1 Then
						Dim PlhrPos As Integer
						' Example: Esums(1,0)=1000, (2,0)=0, (4,0)=160, (5,0)=40 gives
						' PlhrPos=800. A total of 200 gives r=0.75, so (4,1)=120, (5,1)=30 and
						' (1,1)=750. Column 0 is left with 250, 40 and 10, whose net 250-40-10
						' equals the total of 200.
						PlhrPos = Esums(1, 0) - Esums(2, 0) - Esums(4, 0) - Esums(5, 0)
						' Row 3 scales row 4 up by 100/(100-PosEkp/100) before applying r. With
						' PosEkp=0 the example gives 120.
						Esums(3, 1) = RoundNum(Esums(4, 0) * 100 / (100 - PosEkp / 100) * ((PlhrPos - RstPlhr.Fields(0).Value) / PlhrPos), 0)
						Esums(4, 1) = RoundNum(Esums(4, 0) * ((PlhrPos - RstPlhr.Fields(0).Value) / PlhrPos), 0)
						Esums(5, 1) = RoundNum(Esums(5, 0) * ((PlhrPos - RstPlhr.Fields(0).Value) / PlhrPos), 0)
						Esums(1, 1) = PlhrPos - RstPlhr.Fields(0).Value + Esums(4, 1) + Esums(5, 1)
						Esums(1, 0) = Esums(1, 0) - Esums(1, 1)
						Esums(4, 0) = Esums(4, 0) - Esums(4, 1)
						Esums(5, 0) = Esums(5, 0) - Esums(5, 1)
					Else
						' Row 3 is derived before the move so that column 1 receives it along with
						' the other rows.
						Esums(3, 0) = RoundNum(Esums(4, 0) * (100 / (100 - PosEkp / 100)), 0)
						Esums(1, 1) = Esums(1, 0)
						Esums(2, 1) = Esums(2, 0)
						Esums(3, 1) = Esums(3, 0)
						Esums(4, 1) = Esums(4, 0)
						Esums(5, 1) = Esums(5, 0)
						Esums(1, 0) = 0
						Esums(2, 0) = 0
						Esums(3, 0) = 0
						Esums(4, 0) = 0
						Esums(5, 0) = 0
					End If
				End If
			End If
			
			RstPlhr.Close()
			
			' ερευνα για περαιτερω παρουσες εντος 2013
			
			Esums(3, 0) = RoundNum(Esums(4, 0) * (100 / (100 - PosEkp / 100)), 0)
			
			' Same filter as the first query, but it sums PproPlhr. A positive total passes
			' control to CalcAllPrev.
			RstPlhr.Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & Etos & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
			
			If RstPlhr.RecordCount > 0 And Not IsDBNull(RstPlhr.Fields(0).Value) Then
				If RstPlhr.Fields(0).Value > 0 Then
					' CalcAllPrev receives the first 9 characters of the field at Count-3 and the
					' PproPlhr total, and its results come back in Sums(0..4).
					Call CalcAllPrev(RstRslt.Fields(0).Value, Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), Etos, PosEkp, RstPlhr.Fields(0).Value, Sums)
					' Sums(k) is added to Esums(k+1,0) only when Added is False. Sums still keeps
					' the values for WrtErg's third line.
					If Not Added Then
						Esums(1, 0) = Esums(1, 0) + Sums(0)
						Esums(2, 0) = Esums(2, 0) + Sums(1)
						Esums(3, 0) = Esums(3, 0) + Sums(2)
						Esums(4, 0) = Esums(4, 0) + Sums(3)
						Esums(5, 0) = Esums(5, 0) + Sums(4)
					End If
				End If
			End If
			
			RstPlhr.Close()
			
		Else
			Esums(3, 0) = RoundNum(Esums(4, 0) * (100 / (100 - PosEkp / 100)), 0)
		End If
		
		RstPlhr = Nothing
		' Undoes the step back made at the start.
		RstRslt.MoveNext()
	End Sub
	
	''' <summary>
	''' Writes up to three lines from the same record. The first line is Esums column 0 with a type
	''' code, the second is column 1 with code 07 or 10, and the third is Sums with code 06.
	''' </summary>
	Private Sub WrtErg_Analyt2014(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByVal ErgEpil As Byte, ByRef ApalFor As Integer, ByVal ApodTyp As String)
		
		If RstRslt.EOF Then
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If
		
		' A line is printed only when its first amount is non-zero.
		If Esums(1, 0) <> 0 Then
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
			' The field at Count-1 is padded to 11 characters but not cut.
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
			' The field at Count-2 is left-padded with zeros to 2 digits.
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
			If ErgEpil = 1 Then
				' With ErgEpil = 1, an ApodTyp of 01 is replaced by 05 when the field at Count-7
				' equals 4. With any other ErgEpil value, that field itself, zero-padded, becomes
				' the code.
				If RstRslt.Fields(RstRslt.Fields.Count - 7).Value = 4 And ApodTyp = "01" Then
					Lin(0) = Lin(0) & "05"
				Else
					Lin(0) = Lin(0) & ApodTyp
				End If
			Else
				Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 7).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 7).Value
			End If
			
			' Each amount is zero-padded to a fixed width. Row 1 takes 10, row 2 takes 9, the net
			' row 1 - row 2 takes 10, rows 3 to 5 take 9 each, row 6 takes 8 and row 7 takes 7,
			' which brings the line to 127 characters.
			Wstr = Format(Esums(1, 0), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(2, 0), "########0") ' No LOS
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(1, 0) - Esums(2, 0), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(3, 0), "########0") ' No BEKP
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(4, 0), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(5, 0), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(6, 0), "#######0")
			Wstr = New String("0", 8 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(7, 0), "######0")
			Wstr = New String("0", 7 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			'Τα πεδία για την περίοδο μετενέργειας
			Lin(0) = Lin(0) & "0000"
			' Adding "0000" brings the line to 131 characters, and the spaces fill it to 140.
			Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If
		' Column 1 holds what GetPlhr split off, and it uses the same layout as the first line.
		If Esums(1, 1) <> 0 Then
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value
			If ErgEpil = 1 Then
				Lin(0) = Lin(0) & "07"
			Else
				Lin(0) = Lin(0) & "10"
			End If
			
			Wstr = Format(Esums(1, 1), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(2, 1), "#########0") ' No LOS
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(1, 1) - Esums(2, 1), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(3, 1), "########0") ' No BEKP
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(4, 1), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(5, 1), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(6, 1), "#######0")
			Wstr = New String("0", 8 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Esums(7, 1), "######0")
			Wstr = New String("0", 7 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			'Τα πεδία για την περίοδο μετενέργειας
			Lin(0) = Lin(0) & "0000"
			Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If
		
		If Sums(0) <> 0 Then
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 4).Value, 1, 3)))
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count - 1).Value))
			' The key fields end at 54 characters, and code 06 is appended directly after them.
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count - 2).Value & "06"
			
			Wstr = Format(Sums(0), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Sums(1), "#########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Sums(0) - Sums(1), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Sums(2), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Sums(3), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			Wstr = Format(Sums(4), "########0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			
			' The 19 zeros take the place of the 8-, 7- and 4-character fields of the other lines,
			' so this line also reaches 131 characters before padding.
			Lin(0) = Lin(0) & New String("0", 19)
			
			Lin(0) = Lin(0) & New String(" ", 140 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If
		
		' Both columns of rows 0 to 7 are cleared for the next group. Sums is not cleared here,
		' because GetPlhr clears it.
		ApalFor = 0
		For I = 0 To 7
			Esums(I, 0) = 0
			Esums(I, 1) = 0
		Next I
		
		' Undoes the step back made at the start.
		RstRslt.MoveNext()
		
	End Sub
	
End Module
