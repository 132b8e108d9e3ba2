' Writes up to four fixed-width records of 148 characters to file number 1, each starting with "3"
' and carrying amount columns for the recordset row just passed. The recordset is stepped back one
' row to read its trailing fields and stepped forward again at the end. The Esums, Sums and
' EpidNoFor totals decide which records are written. Esums and EpidNoFor are cleared before
' returning, so the caller's totals for the next group start from zero.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports ADODB

Partial Module LbEktyp

	''' <summary>
	''' Esums is read in columns 0 and 1 and cleared in rows 0 through 7, so it needs at least those
	''' bounds. Lin(0) and Wstr are not local, so their last contents stay visible after the call.
	''' </summary>
	Private Sub WrtErg_Analyt2015(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByRef EpidNoFor As Integer, ByRef Nomos As String, ByVal ApodTyp As String, ByVal ErgEpil As Byte)

		' Εκτυπώνει το τελευταίο αποτέλεσμα
		If RstRslt.EOF Then
			' At EOF the last row is the one just processed; otherwise the cursor has already
			' moved past it, so it steps back one row. The MoveNext at the end undoes this in both
			' cases.
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If

		' The first record is written only when the Esums column 0 gross amount is non-zero.
		If Esums(1, 0) <> 0 Then
			' Mid truncates and New String pads each field to an exact width: 9 characters plus a
			' space, then 18, then 9, then 3. A text field shorter than its width is padded with
			' spaces.
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3)))
			' This field is padded to 11 but not truncated, so a value longer than 11 characters
			' makes the space count negative and New String raises an exception.
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count() - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 1).Value))
			' Left-pads the value with zeros to two digits, so 5 becomes "05".
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 2).Value
			' When ErgEpil is 1, the caller's ApodTyp is used as the two-character type code.
			' Otherwise the code comes from the field seven from the end.
			If ErgEpil = 1 Then
				Lin(0) = Lin(0) & ApodTyp
			Else
				Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 7).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 7).Value
			End If
			' Each amount is zero-padded to its column width: 11, 10, 11, 10, 10, 10, 9 and 8. For
			' example, Esums(1,0)=1500 and Esums(2,0)=300 give "00000001500", "0000000300", and a
			' difference column of "00000001200".
			Wstr = Format(Esums(1, 0), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(2, 0), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(1, 0) - Esums(2, 0), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			' The third amount column carries Esums(3,0) only when ErgEpil is 1. Otherwise it is
			' written as ten zeros.
			Wstr = Format(IIf(ErgEpil = 1, Esums(3, 0), 0), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(4, 0), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(5, 0), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(6, 0), "#######0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(7, 0), "######0")
			Wstr = New String("0", 8 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & "0000"
			' Only this first record carries Nomos, cut to 9 characters, after the "0000" filler.
			Lin(0) = Lin(0) & Left(Nomos, 9)
			' Pads the line to exactly 148 characters. A longer line makes the count negative and
			' raises an exception.
			Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If

		' A second record for EpidNoFor is written only when it is non-zero and ErgEpil is 1.
		If EpidNoFor <> 0 And ErgEpil = 1 Then
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3)))
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count() - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 1).Value))
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 2).Value
			' The type code depends only on the last five characters of Appl.SerialNo.
			If Right(Appl.SerialNo, 5) = "50222" Then
				Lin(0) = Lin(0) & "15"
			Else
				Lin(0) = Lin(0) & "42"
			End If
			' The same EpidNoFor value fills both the first and third amount columns, because the
			' second column is zero. Every other amount column is zeros of the matching width.
			Wstr = Format(EpidNoFor, "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & New String("0", 10)
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & New String("0", 10)
			Lin(0) = Lin(0) & New String("0", 10)
			Lin(0) = Lin(0) & New String("0", 10)
			Lin(0) = Lin(0) & New String("0", 9)
			Lin(0) = Lin(0) & New String("0", 8)
			Lin(0) = Lin(0) & "0000"
			Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))

			PrintLine(1, Lin(0))
		End If

		' The third record uses Esums column 1 and is written when its gross amount is non-zero.
		If Esums(1, 1) <> 0 Then
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3)))
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count() - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 1).Value))
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 2).Value
			If ErgEpil = 1 Then
				Lin(0) = Lin(0) & "07"
			Else
				' When ErgEpil is not 1, a field value from 11 to 13 is kept as the code. A value
				' of 6 gives "06", and any other value gives "10".
				If RstRslt.Fields(RstRslt.Fields.Count() - 7).Value >= 11 And RstRslt.Fields(RstRslt.Fields.Count() - 7).Value <= 13 Then
					Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 7).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 7).Value
				Else
					If RstRslt.Fields(RstRslt.Fields.Count() - 7).Value = 6 Then
						Lin(0) = Lin(0) & "06"
					Else
						Lin(0) = Lin(0) & "10"
					End If
				End If
			End If
			Wstr = Format(Esums(1, 1), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr 'Υποχρεωτική Βάση Ασφαλιστικών Εισφορών
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(2, 1), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'Αποδοχές Βάσει Αποφάσεων Επιμελητηρίου
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(1, 1) - Esums(2, 1), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(3, 1), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'Βασικές ασφαλ. εισφορές
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(4, 1), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'συντάξεις
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(5, 1), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'Πρόνοια
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(6, 1), "#######0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr 'Εργατική
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Esums(7, 1), "######0")
			Wstr = New String("0", 8 - Len(Wstr)) & Wstr 'διάφορα
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & "0000"
			Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If

		' Εκτυπώνει Τύπου δ Σύνολο
		If Sums(0) <> 0 Then
			' Writes a Sums record with the same header fields and a fixed type code of "06". Its
			' columns take Sums(0) through Sums(6), plus Sums(0) minus Sums(1) as the third
			' column. Sums is not cleared here.
			Lin(0) = "3" & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 3).Value, 1, 9))) & " "
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18) & New String(" ", 18 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 6).Value, 1, 18)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9) & New String(" ", 9 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 5).Value, 1, 9)))
			Lin(0) = Lin(0) & Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3) & New String(" ", 3 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count() - 4).Value, 1, 3)))
			Lin(0) = Lin(0) & RstRslt.Fields(RstRslt.Fields.Count() - 1).Value & New String(" ", 11 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 1).Value))
			Lin(0) = Lin(0) & New String("0", 2 - Len(RstRslt.Fields(RstRslt.Fields.Count() - 2).Value)) & RstRslt.Fields(RstRslt.Fields.Count() - 2).Value & "06"

			Wstr = Format(Sums(0), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr 'Αποδοχές
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(1), "#########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr ' Τυπική Σύνταξη
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(0) - Sums(1), "#########0")
			Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(2), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'Βασικές ασφαλ. εισφορές
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(3), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr 'Συντάξεις
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(4), "########0")
			Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(5), "#######0")
			Wstr = New String("0", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = Format(Sums(6), "######0")
			Wstr = New String("0", 8 - Len(Wstr)) & Wstr 'διάφορα
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & "0000"
			Lin(0) = Lin(0) & New String(" ", 148 - Len(Lin(0)))

			PrintLine(1, Lin(0))

		End If

		' Clears EpidNoFor and rows 0 through 7 of both Esums columns through ByRef. Without this,
		' the next call would repeat these amounts in its records.
		EpidNoFor = 0
		For I = 0 To 7
			Esums(I, 0) = 0
			Esums(I, 1) = 0
		Next I
		' Moves the cursor back to where it stood on entry. After MoveLast at EOF, this returns it
		' to EOF.
		RstRslt.MoveNext()

	End Sub

End Module
