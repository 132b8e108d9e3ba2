Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp

	''' <summary>
	''' Formats one detail line from the record just before the recordset's current position and the
	''' amounts in ErgSums, and leaves the text in Lin(0). All three arrays need indexes 0 to 21.
	''' </summary>
	Private Sub PrtErg_KartPlhr(ByRef RstRslt As ADODB.Recordset, ByRef KatSums() As Integer, ByRef ErgSums() As Integer, ByRef YpoSums() As Integer)
		
		' Steps back to the record whose text fields are printed: at EOF that is the last record,
		' otherwise the one before the current position. The MoveNext at the end returns to the
		' starting position in both cases, EOF included.
		If RstRslt.EOF Then
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If
		
		' Fields 6 and 7 are trimmed, joined by one space and cut to 28 characters. For example,
		' values of 12 and 7 characters give 20 characters, which are padded with 8 spaces to
		' reach 28.
		Lin(0) = Mid(Trim(RstRslt.Fields(6).Value) & " " & Trim(RstRslt.Fields(7).Value), 1, 28)
		If Len(Lin(0)) < 28 Then
			Lin(0) = Lin(0) & New String(" ", 28 - Len(Lin(0)))
		End If
		' ΑΜΑ
		Lin(0) = Lin(0) & RstRslt.Fields(1).Value & New String(" ", 11 - Len(RstRslt.Fields(1).Value)) & RstRslt.Fields(10).Value & " " & Left(RstRslt.Fields(17).Value, 9) & New String(" ", 10 - Len(Left(RstRslt.Fields(17).Value, 9)))
		
		' ΗΜΕΡΟΜΙΣΘΙΑ
		Wstr = Format(ErgSums(0) / 1000, "###0.00")
		' Amounts are integer fixed-point, and slot 0 is in thousandths. So 25500 prints as 25.50
		' and is padded with three spaces to 8 columns plus a separator. A value too long for its
		' column, such as 10000000 giving 10000.00, is replaced by asterisks, so the column width
		' never changes.
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΣΥΝΤΕΛΕΣΤΗΣ
		Wstr = Format(ErgSums(2) / 10, "###0.0")
		' Slot 2 is in tenths and shows one decimal: 125 gives 12.5, which fills the 5-column
		' field exactly.
		If Len(Wstr) > 5 Then
			Wstr = New String("*", 5)
		End If
		Lin(0) = Lin(0) & New String(" ", 5 - Len(Wstr)) & Wstr & " "
		
		' ΕΝΣΗΜΟΕΡΓΑΣΙΑ
		Wstr = Format(ErgSums(5) / 100, "#######0.00")
		' The remaining amounts are in hundredths, so 123456 prints as 1234.56. A minus sign
		' counts toward the length limit, so negative values overflow one digit sooner.
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΥΠΕΡΩΡΙΑΚΗΣ-ΕΡΓΑΣΙΑ
		Wstr = Format(ErgSums(6) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΑΔΕΙΕΣ
		Wstr = Format(ErgSums(1) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΛΟΙΠΕΣ ΑΠΕΙΞΕΙΣ
		Wstr = Format(ErgSums(7) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΜΕΙΩΣΕΙΣ
		Wstr = Format((ErgSums(8) + ErgSums(9) + ErgSums(10) + ErgSums(11)) / 100, "#######0.00")
		' This column allows 7 characters but pads to 8, so it is always 8 wide with a leading
		' space. Other columns whose limit and pad widths differ likewise keep a fixed width.
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΠΑΡΕΠΟΜΕΝΕΣ ΑΠΕΙΞΕΙΣ
		Wstr = Format((ErgSums(7) + ErgSums(8) + ErgSums(9) + ErgSums(10) + ErgSums(11)) / 100, "#######0.00")
		' Derived columns are recomputed from the same slots. This one is slot 7 plus slots 8 to
		' 11, and the next subtracts that sum from slot 1. For example, slot 1 = 100000, slot 7 =
		' 5000 and slots 8 to 11 = 1000 each give 90.00 here and 910.00 in the next column.
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΚΑΘΑΡΕΣ
		Wstr = Format((ErgSums(1) - ErgSums(7) - ErgSums(8) - ErgSums(9) - ErgSums(10) - ErgSums(11)) / 100, "#######0.00")
		If Len(Wstr) > 9 Then Wstr = New String("*", 9)
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΑΝΑΡΓΙΑ
		Wstr = Format(ErgSums(12) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΚΑΝΟΝΙΚΕΣ ΑΔΕΙΕΣ
		Wstr = Format(ErgSums(21) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΕΙΔΙΚΕΣ ΑΔΕΙΕΣ
		Wstr = Format(ErgSums(13) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΛΟΙΠΑ ΕΙΔΙΚΑ
		Wstr = Format((ErgSums(14) + ErgSums(15)) / 100, "#######0.00")
		' Slots 14 and 15 are combined, and the 8-character limit with 9-column padding makes this
		' column 9 wide.
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		
		' ΕΙΣΦΟΡΑ
		Wstr = Format(ErgSums(3) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "

		
		' ΠΑΡΑΚΡ.
		Wstr = Format(ErgSums(16) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "

		
		' ΔΑΝΕΙΑ
		Wstr = Format((ErgSums(17) + ErgSums(18) + ErgSums(19) + ErgSums(20)) / 100, "#######0.00")
		' This column both limits and pads to 7, so it is one column narrower than its neighbours.
		' The two total routines repeat the same width.
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
		
		
		' ΚΑΘΑΡΑ ΠΛΗΡ.
		Wstr = Format((ErgSums(1) + ErgSums(16) + ErgSums(17) + ErgSums(18) + ErgSums(19) + ErgSums(20)) / 100, "#######0.00")
		' Slot 1 plus slots 16 to 20 are added here, with the opposite sign from the deductions in
		' the net column above. Slot 4 is never printed but is still carried into both totals by
		' the loop below.
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "

		' The figure columns always take 158 characters, so after a 54-column prefix they end at
		' column 212. The blank tail brings every detail and total line to 236 columns.
		Lin(0) = Lin(0) & New String(" ", 236 - Len(Lin(0)))
		' Restores the position left by the step back at the start.
		RstRslt.MoveNext()
		
		' Rolls this line's amounts into the category and group totals, then clears them. Without
		' the reset, the next detail line would include this one's amounts as well.
		For I = 0 To 21
			KatSums(I) = KatSums(I) + ErgSums(I)
			YpoSums(I) = YpoSums(I) + ErgSums(I)
			ErgSums(I) = 0
		Next 
	End Sub
	
	''' <summary>
	''' Formats a category total line from KatSums in the same columns as the detail lines, then
	''' clears KatSums. When PerKat is set the label is chosen by Okat; otherwise it comes from
	''' OkathgLekt.
	''' </summary>
	Private Sub PrtKatSums_KartPlhr(ByRef KatSums() As Integer, ByVal OkathgLekt As String, ByRef PerKat As Boolean, ByVal Okat As Short)
		
		' A zero in slot 0 skips formatting entirely and leaves Lin(0) as it was, but the array is
		' still cleared below.
		If KatSums(0) <> 0 Then
			If PerKat Then
				Select Case Okat
					Case 0
						Lin(0) = "Σύνολα Εργατών"
					Case 1
						Lin(0) = "Σύνολα Υπαλλήλων"
					Case 2
						Lin(0) = "Σύνολα Ωρομισθίων"
					Case 3
						Lin(0) = "Σύνολα Ελευθέρων Επαγγελματιών"
					Case 4
						Lin(0) = "Σύνολα Αμοιβών ΔΣ"
					Case 5
						Lin(0) = "Σύνολα Τρίτων"
					Case 6
						Lin(0) = "Σύνολα Φασόν"
				End Select
			Else
				Lin(0) = Mid(OkathgLekt, 1, 54)
			End If
			' The label area is 54 columns. This matches the employee line prefix (28 + 11 + field
			' 10 + 1 + 10) when field 10 is four characters. The caller's label is cut to 54
			' characters first.
			Lin(0) = Lin(0) & New String(" ", 54 - Len(Lin(0)))
			' ΗΜΕΡΟΜΙΣΘΙΑ
			Wstr = Format(KatSums(0) / 1000, "###0.00")
			' The figure columns repeat the detail-line layout column for column, so a width or
			' slot change must be made in all three routines to keep totals aligned.
			If Len(Wstr) > 7 Then
				Wstr = New String("*", 7)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΣΥΝΤΕΛΕΣΤΗΣ
			Wstr = Format(KatSums(2) / 10, "###0.0")
			If Len(Wstr) > 5 Then
				Wstr = New String("*", 5)
			End If
			Lin(0) = Lin(0) & New String(" ", 5 - Len(Wstr)) & Wstr & " "
			
			' ΕΝΣΗΜΟΕΡΓΑΣΙΑ
			Wstr = Format(KatSums(5) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΥΠΕΡΩΡΙΑΚΗΣ-ΕΡΓΑΣΙΑ
			Wstr = Format(KatSums(6) / 100, "#######0.00")
			If Len(Wstr) > 8 Then
				Wstr = New String("*", 8)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΑΔΕΙΕΣ
			Wstr = Format(KatSums(1) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΛΟΙΠΕΣ ΑΠΕΙΞΕΙΣ
			Wstr = Format(KatSums(7) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΜΕΙΩΣΕΙΣ
			Wstr = Format((KatSums(8) + KatSums(9) + KatSums(10) + KatSums(11)) / 100, "#######0.00")
			If Len(Wstr) > 7 Then
				Wstr = New String("*", 7)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΠΑΡΕΠΟΜΕΝΕΣ ΑΠΕΙΞΕΙΣ
			Wstr = Format((KatSums(7) + KatSums(8) + KatSums(9) + KatSums(10) + KatSums(11)) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΚΑΘΑΡΕΣ
			Wstr = Format((KatSums(1) - KatSums(7) - KatSums(8) - KatSums(9) - KatSums(10) - KatSums(11)) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΑΝΑΡΓΙΑ
			Wstr = Format(KatSums(12) / 100, "#######0.00")
			If Len(Wstr) > 8 Then
				Wstr = New String("*", 8)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΚΑΝΟΝΙΚΕΣ ΑΔΕΙΕΣ
			Wstr = Format(KatSums(21) / 100, "#######0.00")
			If Len(Wstr) > 8 Then
				Wstr = New String("*", 8)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΕΙΔΙΚΕΣ ΑΔΕΙΕΣ
			Wstr = Format(KatSums(13) / 100, "#######0.00")
			If Len(Wstr) > 8 Then
				Wstr = New String("*", 8)
			End If
			Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
			
			' ΛΟΙΠΑ ΕΙΔΙΚΑ
			Wstr = Format((KatSums(14) + KatSums(15)) / 100, "#######0.00")
			If Len(Wstr) > 8 Then
				Wstr = New String("*", 8)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			
			' ΕΙΣΦΟΡΑ
			Wstr = Format(KatSums(3) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΠΑΡΑΚΡ.
			Wstr = Format(KatSums(16) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' ΔΑΝΕΙΑ
			Wstr = Format((KatSums(17) + KatSums(18) + KatSums(19) + KatSums(20)) / 100, "#######0.00")
			If Len(Wstr) > 7 Then
				Wstr = New String("*", 7)
			End If
			Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
			
			' ΚΑΘΑΡΑ ΠΛΗΡ.
			Wstr = Format((KatSums(1) + KatSums(16) + KatSums(17) + KatSums(18) + KatSums(19) + KatSums(20)) / 100, "#######0.00")
			If Len(Wstr) > 9 Then
				Wstr = New String("*", 9)
			End If
			Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
			
			' Pads to the same 236-column width as the detail lines.
			Lin(0) = Lin(0) & New String(" ", 236 - Len(Lin(0)))
		End If
		
		' Runs whether or not a line was formatted, so each call starts the next category from
		' zero.
		For I = 0 To 21
			KatSums(I) = 0
		Next 
	End Sub
	
	''' <summary>
	''' Formats a group total line from YpoSums in the detail-line columns. Unlike the category
	''' routine, it formats even when every slot is zero and leaves YpoSums unchanged. The totals
	''' therefore keep accumulating across calls until they are reset elsewhere.
	''' </summary>
	Private Sub PrtSums_KartPlhr(ByRef YpoSums() As Integer, ByVal OypoLekt As String, ByVal PerYpo As Boolean)
		
		If PerYpo Then
			' The label is cut to 54 characters and then trimmed before padding, so leading spaces
			' in OypoLekt do not shift the columns. Without PerYpo the label area is 54 blanks.
			Lin(0) = Trim(Mid(OypoLekt, 1, 54))
			If Len(Lin(0)) < 54 Then
				Lin(0) = Lin(0) & New String(" ", 54 - Len(Lin(0)))
			End If
		Else
			Lin(0) = New String(" ", 54)
		End If
		' ΗΜΕΡΟΜΙΣΘΙΑ
		Wstr = Format(YpoSums(0) / 1000, "###0.00")
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΣΥΝΤΕΛΕΣΤΗΣ
		Wstr = Format(YpoSums(2) / 10, "###0.0")
		If Len(Wstr) > 5 Then
			Wstr = New String("*", 5)
		End If
		Lin(0) = Lin(0) & New String(" ", 5 - Len(Wstr)) & Wstr & " "
		
		' ΕΝΣΗΜΟΕΡΓΑΣΙΑ
		Wstr = Format(YpoSums(5) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΥΠΕΡΩΡΙΑΚΗΣ-ΕΡΓΑΣΙΑ
		Wstr = Format(YpoSums(6) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΑΔΕΙΕΣ
		Wstr = Format(YpoSums(1) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΛΟΙΠΕΣ ΑΠΕΙΞΕΙΣ
		Wstr = Format(YpoSums(7) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΜΕΙΩΣΕΙΣ
		Wstr = Format((YpoSums(8) + YpoSums(9) + YpoSums(10) + YpoSums(11)) / 100, "#######0.00")
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΠΑΡΕΠΟΜΕΝΕΣ ΑΠΕΙΞΕΙΣ
		Wstr = Format((YpoSums(7) + YpoSums(8) + YpoSums(9) + YpoSums(10) + YpoSums(11)) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΚΑΘΑΡΕΣ
		Wstr = Format((YpoSums(1) - YpoSums(7) - YpoSums(8) - YpoSums(9) - YpoSums(10) - YpoSums(11)) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΑΝΑΡΓΙΑ
		Wstr = Format(YpoSums(12) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΚΑΝΟΝΙΚΕΣ ΑΔΕΙΕΣ
		Wstr = Format(YpoSums(21) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΕΙΔΙΚΕΣ ΑΔΕΙΕΣ
		Wstr = Format(YpoSums(13) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 8 - Len(Wstr)) & Wstr & " "
		
		' ΛΟΙΠΑ ΕΙΔΙΚΑ
		Wstr = Format((YpoSums(14) + YpoSums(15)) / 100, "#######0.00")
		If Len(Wstr) > 8 Then
			Wstr = New String("*", 8)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		
		' ΕΙΣΦΟΡΑ
		Wstr = Format(YpoSums(3) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' ΠΑΡΑΚΡ.
		Wstr = Format(YpoSums(16) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		
		' ΔΑΝΕΙΑ
		Wstr = Format((YpoSums(17) + YpoSums(18) + YpoSums(19) + YpoSums(20)) / 100, "#######0.00")
		If Len(Wstr) > 7 Then
			Wstr = New String("*", 7)
		End If
		Lin(0) = Lin(0) & New String(" ", 7 - Len(Wstr)) & Wstr & " "
		
		' ΚΑΘΑΡΑ ΠΛΗΡ.
		Wstr = Format((YpoSums(1) + YpoSums(16) + YpoSums(17) + YpoSums(18) + YpoSums(19) + YpoSums(20)) / 100, "#######0.00")
		If Len(Wstr) > 9 Then
			Wstr = New String("*", 9)
		End If
		Lin(0) = Lin(0) & New String(" ", 9 - Len(Wstr)) & Wstr & " "
		
		' Brings the line to 236 columns, matching the other two routines.
		Lin(0) = Lin(0) & New String(" ", 236 - Len(Lin(0)))
	End Sub

End Module
