' Prints the month-by-month totals block of a report, with one fixed-width line for each month
' (rows 0–11 of Synola) and a grand-total row (row 12). Each cell is scaled, formatted and
' right-aligned, and cells that don't fit are replaced with asterisks. Every line is padded to 236
' characters, then a marker suffix is added before it goes to Prt.PutLine. The recordset is
' stepped back one row so its first field can go with each line, then moved forward again at the
' end.
Option Strict Off
Option Explicit On

Partial Module LbEktyp
	
	Private I, J As Short
	Private Wstr As String
	
	
    Private Sub PrtSumsMon_KartPlhr(ByRef RstRslt As ADODB.Recordset, ByRef Prt As Lbprint, ByRef Synola(,) As Integer, ByVal Etos As Short) '-------------------------------------Εκτύπωση γραμμών
		
		
		' Steps back to the last record read, so Fields(0) matches the totals being printed.
		If RstRslt.EOF Then
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If
		
		' Adds rows 0–11 into row 12, so row 12 must hold zeros on entry or the grand totals are
		' inflated.
		For I = 0 To 11
			For J = 0 To 21
				Synola(12, J) = Synola(12, J) + Synola(I, J)
			Next J
		Next I
		For I = 0 To 12 'ΓΡΑΜΜΗ ΓΙΑ ΣΥΝΟΛΑ ΜΗΝΑ
			' Months with zero in column 0 are skipped, and so is the totals row if the whole year
			' is zero.
			If Not Synola(I, 0) = 0 Then
				If I <= 11 Then
					' Builds day 1 of month I+1 in year Etos as day/month/year text, so CDate's
					' parse depends on the culture's date order.
					Lin(0) = Lbmodule.Mhnas(CDate("01/" & I + 1 & "/" & Etos))
				Else
					Lin(0) = "Σύνολα"
				End If
				' A label longer than 54 characters gives a negative count here, and New String
				' throws.
				Lin(0) = Lin(0) & New String(" "c, 54 - Len(Lin(0)))
				' Example: 12345 becomes "12.35", which is padded with 3 spaces to width 8.
				Wstr = Format(Synola(I, 0) / 1000, "###0.00")
				' Overflowing values become asterisks so later columns stay aligned.
				If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 2) / 10, "###0.0")
				If Len(Wstr) > 5 Then Wstr = New String("*"c, 5)
				Lin(0) = Lin(0) & New String(" "c, 5 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 5) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 6) / 100, "#######0.00")
				If Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 1) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 7) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format((Synola(I, 8) + Synola(I, 9) + Synola(I, 10) + Synola(I, 11)) / 100, "#######0.00")
				If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format((Synola(I, 7) + Synola(I, 8) + Synola(I, 9) + Synola(I, 10) + Synola(I, 11)) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				' Column 1 minus columns 7 to 11.
				Wstr = Format((Synola(I, 1) - Synola(I, 7) - Synola(I, 8) - Synola(I, 9) - Synola(I, 10) - Synola(I, 11)) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 12) / 100, "#######0.00")
				If Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 21) / 100, "#######0.00")
				If Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 13) / 100, "#######0.00")
				If Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
				Lin(0) = Lin(0) & New String(" "c, 8 - Len(Wstr)) & Wstr & " "
				Wstr = Format((Synola(I, 14) + Synola(I, 15)) / 100, "#######0.00")
				If Len(Wstr) > 8 Then Wstr = New String("*"c, 8)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 3) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format(Synola(I, 16) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				Wstr = Format((Synola(I, 17) + Synola(I, 18) + Synola(I, 19) + Synola(I, 20)) / 100, "#######0.00")
				If Len(Wstr) > 7 Then Wstr = New String("*"c, 7)
				Lin(0) = Lin(0) & New String(" "c, 7 - Len(Wstr)) & Wstr & " "
				Wstr = Format((Synola(I, 1) + Synola(I, 16) + Synola(I, 17) + Synola(I, 18) + Synola(I, 19) + Synola(I, 20)) / 100, "#######0.00")
				If Len(Wstr) > 9 Then Wstr = New String("*"c, 9)
				Lin(0) = Lin(0) & New String(" "c, 9 - Len(Wstr)) & Wstr & " "
				' Pads the line to 236 characters so the marker suffix always starts at the same
				' column.
				Lin(0) = Lin(0) & New String(" "c, 236 - Len(Lin(0)))
				' Inserts a blank marked line just before the grand-total row.
				If I = 12 Then Prt.PutLine(New String(" "c, 236) & "3^   ", "")
				Prt.PutLine(Lin(0) & "3    ", RstRslt.Fields(0).Value)
			End If
		Next I
		
		Prt.PutLine(New String(" "c, 236) & "3#   ", RstRslt.Fields(0).Value)
		
		' Returns the recordset to where the caller left it.
		RstRslt.MoveNext()
	End Sub
End Module
