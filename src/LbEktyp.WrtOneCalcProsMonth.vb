' Writes fixed-width, 148-character text records to file number 1 for one group of rows in
' Rslt(0), then hands the same group to the InterOristRst dialog. WrtOne_CalcProsMonth builds up
' to four lines that start with "3". Each line shares a common header taken from the current row,
' followed by a two-character code and zero-padded amounts from Esums and the other arguments.
' Transfer_CalcProsMonth moves the recordset back onto a row, checks its credentials and sets
' shared module variables before showing the dialog. Both routines build text in the module-level
' Lin and Wstr, and file 1 must already be open.
Option Strict Off
Option Explicit On

Imports ADODB
Imports DAO
Imports VB = Microsoft.VisualBasic
Partial Module LbEktyp
	
    ''' <summary>
    ''' Writes nothing when ErgNo is below 2. Esums is passed ByRef and works as the caller's
    ''' accumulator: slots 6, 7 and 8 are reset here whether or not their line was printed, while
    ''' slots 0 to 5, 9 and 10 are left untouched.
    ''' </summary>
    Private Sub WrtOne_CalcProsMonth(ByRef Rslt() As Recordset, ByVal ErgNo As Byte, ByRef Esums() As Integer, ByVal ApodTyp As String, ByRef Enomos As String, ByVal Aapod As Integer, ByVal AtamEisf As Integer, ByVal Afmy As Integer, ByVal AeisfAll As Integer, ByVal Aetos As Short)

		If ErgNo < 2 Then Exit Sub
		' Prefixing "" to field 1 lets Val turn a Null into 0, so a Null never counts as the value
		' 9.
		If Esums(0) <> 0 Or Val("" & Rslt(0).Fields(1).Value) = 9 Then
			' The header is 54 characters: "3", field 11 cut to 9 characters and space-padded, one
			' space, then field 8 cut to 18, field 9 cut to 9 and field 10 cut to 3.
			Lin(0) = "3" + Mid(Rslt(0).Fields(11).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) + " "
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(8).Value, 1, 18) + New String(" "c, 18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(9).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(10).Value, 1, 3) + New String(" "c, 3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
			' Field 5 is not cut, so it must be at most 11 characters, because New String with a
			' negative count raises an error. Field 6 is then left-padded with zeros to two
			' digits, so 7 becomes "07".
			Lin(0) = Lin(0) & Rslt(0).Fields(5).Value & New String(" "c, 11 - Len(Rslt(0).Fields(5).Value))
			Lin(0) = Lin(0) & New String("0"c, 2 - Len(Rslt(0).Fields(6).Value)) & Rslt(0).Fields(6).Value
			Lin(0) = Lin(0) & ApodTyp
			Wstr = VB.Format(Esums(0), "#########0")
			' The amount is left-padded with zeros to a fixed width. For example, Esums(0) = 1234
			' becomes "00000001234", which is 11 characters.
			Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = VB.Format(Esums(1), "########0")
			Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			' The third amount is the difference of the first two. For example, 1000 and 300 give
			' "00000000700".
			Wstr = VB.Format(Esums(0) - Esums(1), "#########0")
			Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & "0  0000000"
			Wstr = VB.Format(Esums(2), "########0")
			Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = VB.Format(Esums(5), "########0")
			Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = VB.Format(Esums(3), "#######0")
			Wstr = New String("0"c, 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Wstr = VB.Format(Esums(4), "######0")
			Wstr = New String("0"c, 8 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & "0000"
			' Pads the line with spaces to 148 characters. The assembled text must not already be
			' longer than that.
			Lin(0) = Lin(0) & New String(" "c, 148 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If
		If Esums(6) <> 0 Then			
			Lin(0) = "3" + Mid(Rslt(0).Fields(11).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) + " "
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(8).Value, 1, 18) + New String(" "c, 18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(9).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(10).Value, 1, 3) + New String(" "c, 3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
			Lin(0) = Lin(0) & Rslt(0).Fields(5).Value & New String(" "c, 11 - Len(Rslt(0).Fields(5).Value))
			Lin(0) = Lin(0) & New String("0"c, 2 - Len(Rslt(0).Fields(6).Value)) & Rslt(0).Fields(6).Value
			' Chooses the code from field 4 and field 7. Any field 4 value other than 3 or 5 gives
			' "48". For 3 or 5, the code is "06" when field 7 is 11 and "10" otherwise.
			If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then
				Lin(0) = Lin(0) & "48"
			Else
				If Rslt(0).Fields(7).Value = 11 Then
					Lin(0) = Lin(0) & "06"
				Else
					Lin(0) = Lin(0) & "10"
				End If
			End If
			Wstr = VB.Format(Esums(6), "#########0")
			Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			' The deducted amount is Esums(1) when there was no first record total, and Esums(9)
			' otherwise. The net amount follows the same choice.
			If Esums(0) = 0 Then
				Wstr = VB.Format(Esums(1), "#########0")
				Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
				Wstr = VB.Format(Esums(6) - Esums(1), "#########0")
				Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
			Else
				Wstr = VB.Format(Esums(9), "#########0")
				Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
				Wstr = VB.Format(Esums(6) - Esums(9), "#########0")
				Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
			End If
			Lin(0) = Lin(0) & "0  0000000"
			Lin(0) = Lin(0) & New String("0"c, 10)
			Lin(0) = Lin(0) & New String("0"c, 10)
			' Esums(3) and Esums(4) are written only when field 4 is 3 or 5. Otherwise these
			' positions hold zeros.
			If Rslt(0).Fields(4).Value = 3 Or Rslt(0).Fields(4).Value = 5 Then
				Wstr = VB.Format(Esums(3), "########0")
				Wstr = New String("0"c, 9 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
				Wstr = VB.Format(Esums(4), "#######0")
				Wstr = New String("0"c, 8 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
			Else
				Lin(0) = Lin(0) & New String("0"c, 9)
				Lin(0) = Lin(0) & New String("0"c, 8)
			End If
			Lin(0) = Lin(0) & "0000"
			' Only lines with code "48" carry the first 9 characters of Enomos.
			If Rslt(0).Fields(4).Value <> 3 And Rslt(0).Fields(4).Value <> 5 Then Lin(0) = Lin(0) & Left(Enomos, 9)
			Lin(0) = Lin(0) & New String(" "c, 148 - Len(Lin(0)))
			PrintLine(1, Lin(0))
			
		End If
		' Clearing the slot here means the next group starts its total from zero.
		Esums(6) = 0
		If Esums(7) <> 0 Then
			Lin(0) = "3" + Mid(Rslt(0).Fields(11).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) + " "
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(8).Value, 1, 18) + New String(" "c, 18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(9).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
			Lin(0) = Lin(0) + Mid(Rslt(0).Fields(10).Value, 1, 3) + New String(" "c, 3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
			Lin(0) = Lin(0) & Rslt(0).Fields(5).Value & New String(" "c, 11 - Len(Rslt(0).Fields(5).Value))
			Lin(0) = Lin(0) & New String("0"c, 2 - Len(Rslt(0).Fields(6).Value)) & Rslt(0).Fields(6).Value
			' This line uses code "02" with Esums(7), deducts either Esums(1) or Esums(10), and
			' places Esums(8) in the first of the two 10-digit slots.
			Lin(0) = Lin(0) & "02"
			Wstr = VB.Format(Esums(7), "#########0")
			Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			If Esums(0) = 0 Then
				Wstr = VB.Format(Esums(1), "#########0")
				Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
				Wstr = VB.Format(Esums(7) - Esums(1), "#########0")
				Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
			Else
				Wstr = VB.Format(Esums(10), "#########0")
				Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
				Wstr = VB.Format(Esums(7) - Esums(10), "#########0")
				Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
				Lin(0) = Lin(0) & Wstr
			End If

			Lin(0) = Lin(0) & "0  0000000"
			Wstr = VB.Format(Esums(8), "#########0")
			Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr
			Lin(0) = Lin(0) & New String("0"c, 10)
			Lin(0) = Lin(0) & New String("0"c, 9)
			Lin(0) = Lin(0) & New String("0"c, 8)
			Lin(0) = Lin(0) & "0000"
			Lin(0) = Lin(0) & New String(" "c, 148 - Len(Lin(0)))
			PrintLine(1, Lin(0))
		End If
		Esums(7) = 0
		Esums(8) = 0
		' When Aapod is 0, no "20" record is written.
		If Aapod = 0 Then
            Exit Sub
		End If
		Lin(0) = "3" + Mid(Rslt(0).Fields(11).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(11).Value, 1, 9))) + " "
		Lin(0) = Lin(0) + Mid(Rslt(0).Fields(8).Value, 1, 18) + New String(" "c, 18 - Len(Mid(Rslt(0).Fields(8).Value, 1, 18)))
		Lin(0) = Lin(0) + Mid(Rslt(0).Fields(9).Value, 1, 9) + New String(" "c, 9 - Len(Mid(Rslt(0).Fields(9).Value, 1, 9)))
		Lin(0) = Lin(0) + Mid(Rslt(0).Fields(10).Value, 1, 3) + New String(" "c, 3 - Len(Mid(Rslt(0).Fields(10).Value, 1, 3)))
		Lin(0) = Lin(0) & Rslt(0).Fields(5).Value & New String(" "c, 11 - Len(Rslt(0).Fields(5).Value))
		Lin(0) = Lin(0) & New String("0"c, 2 - Len(Rslt(0).Fields(6).Value)) & Rslt(0).Fields(6).Value
		Lin(0) = Lin(0) & "20"
		Wstr = VB.Format(Aapod, "#########0")
		Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
		Lin(0) = Lin(0) & Wstr
		Wstr = VB.Format(AtamEisf, "########0")
		Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
		Lin(0) = Lin(0) & Wstr
		Wstr = VB.Format(Aapod - AtamEisf, "#########0")
		Wstr = New String("0"c, 11 - Len(Wstr)) & Wstr
		Lin(0) = Lin(0) & Wstr
		Lin(0) = Lin(0) & "0  0000000"
		Wstr = VB.Format(Afmy, "########0")
		Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
		Lin(0) = Lin(0) & Wstr
		Wstr = VB.Format(AeisfAll, "########0")
		Wstr = New String("0"c, 10 - Len(Wstr)) & Wstr
		Lin(0) = Lin(0) & Wstr
		' Seventeen zero characters come before the year. The year is written with CStr and is not
		' padded, so its width depends on the value.
		Lin(0) = Lin(0) & "00000000000000000"
		Lin(0) = Lin(0) & CStr(Aetos)
		Lin(0) = Lin(0) & New String(" "c, 148 - Len(Lin(0)))
		PrintLine(1, Lin(0))

	End Sub
	''' <summary>
	''' Expects the recordset to have moved one row past the group. It steps back, or goes to the
	''' last row at EOF, so the fields are read from the group's last row. The MoveNext at the end
	''' restores the position.
	''' </summary>
	Private Sub Transfer_CalcProsMonth(ByRef Rslt() As Recordset, ByVal Etos As Integer, ByVal Month As Byte, ByVal ErgazNo As Byte, ByVal ErgNo As Byte)
		If Rslt(0).EOF Then
			Rslt(0).MoveLast()
		Else
			Rslt(0).MovePrevious()
		End If
		' Guards against stepping before the first row.
		If Rslt(0).BOF Then Rslt(0).MoveFirst()
		' When ErgNo is 2, reports error 43 and sends nothing.
		If ErgNo = 2 Then
			ErrMess(43, "", "", 0)
		Else
			TaxisCode = Trim(Rslt(0).Fields(13).Value)
			TaxisPass = Trim(Rslt(0).Fields(14).Value)
			' Both values are required. If either is blank, the user is told which company lacks
			' them, and the dialog is not opened.
			If Trim(TaxisCode) = "" Or Trim(TaxisPass) = "" Then
				MsgBox("Ανύπαρκτα στοιχεία χρήστη για αποστολή οριστικής. (Εταιρεία:" & Rslt(0).Fields(12).Value & ")", MsgBoxStyle.Critical, "ΠΡΟΣΟΧΗ")
			Else
				InterLink = ErgazNo
				InterYear = CShort(Etos)
				InterMonth = Month
			
				' The suffix is appended to the existing value on every call that reaches here.
				FlExtName = FlExtName & ".zip"
				TypSend = 1
				TypAfm = ""
				' TypSend is 0 when fields 16 and 21 match after trimming. It is 2 when they
				' differ and field 22 starts with "1", and it stays 1 otherwise.
				If Trim(Rslt(0).Fields(16).Value) = Trim(Rslt(0).Fields(21).Value) Then
					TypSend = 0
				Else
					If Left(Rslt(0).Fields(22).Value, 1) = "1" Then
						TypSend = 2
					End If
				End If
				TypAfm = Trim(Rslt(0).Fields(16).Value)
				' The dialog is modal. It opens after the shared variables set above (the Inter
				' values, FlExtName, TypSend and TypAfm) have been assigned.
				InterOristRst.ShowDialog()
			End If
		End If

		Rslt(0).MoveNext()
	End Sub

End Module
