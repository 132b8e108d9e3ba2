' Splits up to four categories of amounts, each with two columns held in Eisf, into three parts
' and subtracts the third part of each from the running total Teisf, once for each of two passes
' (Y = 0 and Y = 1). Period dates come from ErgEnerg records and from Prtkin's date strings, all
' limited to the year in Etos and the month in Mon(0). For category 3, the first-part share
' EaPosMon is taken from the ErgEnerg span and the Kins count. The Syn* arrays are reused by every
' category, so after return they hold the last category that was processed.
Imports ADODB

Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form

#Region "FixSums_WrtNewEDOEAP"
	Private Sub FixSums_WrtNewEDOEAP(ByRef SynDates() As Date, ByRef Prtkin As Lbprog.Kinrec, ByRef Teisf As Integer, ByRef Eisf(,,) As Integer, ByRef Apods(,) As Integer, ByRef SynDays() As Byte, ByRef SynApod() As Integer, ByRef SynErgaz() As Integer, ByRef SynErgod() As Integer, ByRef SynEee() As Integer, ByRef SynMee() As Integer, ByRef SynPos() As Integer, ByRef EaPosMon As Integer, ByRef PosMon() As Long, ByRef PosDec() As Long)
		Dim rsn As Recordset
		Dim EnergD1, EnergD2 As Date
		Dim Kend As Byte
		Dim Apoxi As Single
		Dim i, Y As Integer
		
		rsn = New ADODB.Recordset
		
		' These are reset once, before both passes, and not again between them.
		For i = 0 To 2
			SynDays(i) = 0
			SynApod(i) = 0
			SynErgaz(i) = 0
			SynErgod(i) = 0
			SynDates(i) = Date.FromOADate(0)
			SynEee(i) = 0
			SynMee(i) = 0
			SynPos(i) = 0
		Next i
		
		Y = 0
Lstafdio: 
		If Apods(0, Y) Then
			' This builds a yyyymm prefix, so year 2020 and month 3 give '202003'. Only the first
			' matching record is read.
			rsn.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Left(Dapenerg,6)='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text))) & "' And Dtype=1", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If rsn.RecordCount > 0 Then
				' Mid reorders a yyyymmdd string into dd/mm/yyyy for CDate, which parses it by the
				' current culture's date order.
				SynDates(0) = CDate(Mid(rsn.Fields(0).Value, 7, 2) & "/" & Mid(rsn.Fields(0).Value, 5, 2) & "/" & Mid(rsn.Fields(0).Value, 1, 4))
				SynDates(1) = CDate(Mid(rsn.Fields(1).Value, 7, 2) & "/" & Mid(rsn.Fields(1).Value, 5, 2) & "/" & Mid(rsn.Fields(1).Value, 1, 4))
			End If
			rsn.Close()
		End If
		
		If Apods(3, Y) And Val(Etos.Text) = 2020 Then
			' For 2020, this reads every record of that year up to the selected month, oldest
			' first.
			rsn.Open("Select Dapenerg,Denerg From ErgEnerg Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Left(Dapenerg,4)='" & Val(Etos.Text) & "' And Left(Dapenerg,6)<='" & Val(Etos.Text) & IIf(Val(Mon(0).Text) <= 9, "0" & Val(Mon(0).Text), CStr(Val(Mon(0).Text))) & "' And Dtype=1 Order By Ccode,Ecode,Dapenerg", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If rsn.RecordCount > 0 Then
				rsn.MoveFirst()
				' EnergD1 is the start of the earliest record and EnergD2 is the end of the latest
				' one.
				EnergD1 = CDate(Mid(rsn.Fields(0).Value, 7, 2) & "/" & Mid(rsn.Fields(0).Value, 5, 2) & "/" & Mid(rsn.Fields(0).Value, 1, 4))
				rsn.MoveLast()
				EnergD2 = CDate(Mid(rsn.Fields(1).Value, 7, 2) & "/" & Mid(rsn.Fields(1).Value, 5, 2) & "/" & Mid(rsn.Fields(1).Value, 1, 4))
				rsn.MoveFirst()
				' This looks for the record that starts in the selected month. If none does,
				' SynDates(0) and SynDates(1) keep their earlier values.
				Do 
					If Val(Mid(rsn.Fields(0).Value, 5, 2)) = Val(Mon(0).Text) Then
						SynDates(0) = CDate(Mid(rsn.Fields(0).Value, 7, 2) & "/" & Mid(rsn.Fields(0).Value, 5, 2) & "/" & Mid(rsn.Fields(0).Value, 1, 4))
						SynDates(1) = CDate(Mid(rsn.Fields(1).Value, 7, 2) & "/" & Mid(rsn.Fields(1).Value, 5, 2) & "/" & Mid(rsn.Fields(1).Value, 1, 4))
						Exit Do
					Else
						rsn.MoveNext()
					End If
				Loop Until rsn.EOF
			End If
			rsn.Close()
			
			' Kend counts the Kins rows up to the selected month whose Kapod is 0 or 6.
			rsn.Open("Select Count(*) From Kins Where Ccode='" & Replace(Prtkin.Ccode, "'", "''") & "' And Ecode='" & Replace(Prtkin.Ecode, "'", "''") & "' And Ketos=" & Val(Etos.Text) & " And Kmonth<=" & Val(Mon(0).Text) & " And Kapod In (0,6)", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
			If Not IsDBNull(rsn.Fields(0).Value) Then
				Kend = rsn.Fields(0).Value
			End If
			rsn.Close()
			
			' Apoxi is the covered span in 30-day months, capped at Kend. For example, 1 Mar to 30
			' Apr gives 61/30 ≈ 2.03.
			Apoxi = (EnergD2.ToOADate - EnergD1.ToOADate + 1) / 30
			If Kend < Apoxi Then
				Apoxi = Kend
			End If
			
			' This gives the uncovered share in hundredths of a percent. With Kend 4 and Apoxi
			' 2.03, it is about 4917. When Kend is 0, EaPosMon keeps its incoming value.
			If Kend > 0 Then EaPosMon = RoundNum(((Kend - Apoxi) / Kend) * 10000, 0)
		End If
		If Apods(3, Y) And Val(Etos.Text) >= 2021 Then
			EaPosMon = 10000 - PosMon(3)
		End If
		
		' In June 2020 the start date is never earlier than 15 June.
		If Prtkin.Kmonth = 6 And Val(Etos.Text) = 2020 Then
			If SynDates(0) < CDate("15/06/2020") Then
				SynDates(0) = CDate("15/06/2020")
			End If
		End If
		
		SynDates(2) = Date.FromOADate(0)
		SynDates(3) = Date.FromOADate(0)
		' Each date is kept only if it falls in the selected month and year. Otherwise it stays at
		' the zero date.
		If Trim(Prtkin.Iproslipsi(0)) <> "" Then
			SynDates(2) = CDate(Mid(Prtkin.Iproslipsi(0), 7, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 5, 2) & "/" & Mid(Prtkin.Iproslipsi(0), 1, 4))
			If Month(SynDates(2)) <> Val(Mon(0).Text) Or Year(SynDates(2)) <> Val(Etos.Text) Then
				SynDates(2) = Date.FromOADate(0)
			End If
		End If
		If Trim(Prtkin.Iapoxorisi(0)) <> "" Then
			SynDates(3) = CDate(Mid(Prtkin.Iapoxorisi(0), 7, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 5, 2) & "/" & Mid(Prtkin.Iapoxorisi(0), 1, 4))
			If Month(SynDates(3)) <> Val(Mon(0).Text) Or Year(SynDates(3)) <> Val(Etos.Text) Then
				SynDates(3) = Date.FromOADate(0)
			End If
		End If
		
		' Part 0 keeps (10000 − PosMon)/10000 of the amount, part 1 keeps (10000 − PosDec)/10000
		' of the rest, and part 2 is whatever remains, so the three always add back to the total.
		' For example, 1000 with 2500 and 4000 gives 750, 150 and 100.
		If Apods(0, Y) Then
			SynErgaz(0) = RoundNum(Eisf(0, 0, Y) * ((10000 - PosMon(0)) / 10000), 0)
			SynErgaz(1) = RoundNum((Eisf(0, 0, Y) - SynErgaz(0)) * ((10000 - PosDec(0)) / 10000), 0)
			SynErgaz(2) = Eisf(0, 0, Y) - SynErgaz(0) - SynErgaz(1)
			SynErgod(0) = RoundNum(Eisf(0, 1, Y) * ((10000 - PosMon(0)) / 10000), 0)
			SynErgod(1) = RoundNum((Eisf(0, 1, Y) - SynErgod(0)) * ((10000 - PosDec(0)) / 10000), 0)
			SynErgod(2) = Eisf(0, 1, Y) - SynErgod(0) - SynErgod(1)
			' For June 2020, only 60% of the second column's remainder counts, and the first
			' column's remainder is ignored.
			If Prtkin.Kmonth = 6 And Prtkin.Ketos = 2020 Then
				SynMee(2) = RoundNum(SynErgod(2) * 0.6, 0)
			Else
				SynMee(2) = SynErgaz(2) + SynErgod(2)
			End If
			' Only the remainder is taken off the running total Teisf.
			Teisf = Teisf - SynMee(2)
		End If
		
		' This is the same split using the percentages at index 1.
		If Apods(1, Y) Then
			SynErgaz(0) = RoundNum(Eisf(1, 0, Y) * ((10000 - PosMon(1)) / 10000), 0)
			SynErgaz(1) = RoundNum((Eisf(1, 0, Y) - SynErgaz(0)) * ((10000 - PosDec(1)) / 10000), 0)
			SynErgaz(2) = Eisf(1, 0, Y) - SynErgaz(0) - SynErgaz(1)
			SynErgod(0) = RoundNum(Eisf(1, 1, Y) * ((10000 - PosMon(1)) / 10000), 0)
			SynErgod(1) = RoundNum((Eisf(1, 1, Y) - SynErgod(0)) * ((10000 - PosDec(1)) / 10000), 0)
			SynErgod(2) = Eisf(1, 1, Y) - SynErgod(0) - SynErgod(1)
			SynMee(2) = SynErgaz(2) + SynErgod(2)
			Teisf = Teisf - SynMee(2)
		End If
		
		If Apods(2, Y) Then
			SynErgaz(0) = RoundNum(Eisf(2, 0, Y) * ((10000 - PosMon(2)) / 10000), 0)
			SynErgaz(1) = RoundNum((Eisf(2, 0, Y) - SynErgaz(0)) * ((10000 - PosDec(2)) / 10000), 0)
			SynErgaz(2) = Eisf(2, 0, Y) - SynErgaz(0) - SynErgaz(1)
			SynErgod(0) = RoundNum(Eisf(2, 1, Y) * ((10000 - PosMon(2)) / 10000), 0)
			SynErgod(1) = RoundNum((Eisf(2, 1, Y) - SynErgod(0)) * ((10000 - PosDec(2)) / 10000), 0)
			SynErgod(2) = Eisf(2, 1, Y) - SynErgod(0) - SynErgod(1)
			SynMee(2) = SynErgaz(2) + SynErgod(2)
			Teisf = Teisf - SynMee(2)
		End If
		
		If Apods(3, Y) Then
			' Category 3 uses EaPosMon directly as the first-part share rather than its
			' complement, and uses Prtkin.KposDec for the second part.
			SynErgaz(0) = RoundNum(Eisf(3, 0, Y) * (EaPosMon / 10000), 0)
			SynErgaz(1) = RoundNum((Eisf(3, 0, Y) - SynErgaz(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
			SynErgaz(2) = Eisf(3, 0, Y) - SynErgaz(0) - SynErgaz(1)
			SynErgod(0) = RoundNum(Eisf(3, 1, Y) * (EaPosMon / 10000), 0)
			SynErgod(1) = RoundNum((Eisf(3, 1, Y) - SynErgod(0)) * ((10000 - Prtkin.KposDec) / 10000), 0)
			SynErgod(2) = Eisf(3, 1, Y) - SynErgod(0) - SynErgod(1)
			SynMee(2) = SynErgaz(2) + SynErgod(2)
			Teisf = Teisf - SynMee(2)
		End If
		
		' This repeats the whole sequence for Y = 1 and then stops.
		Y = Y + 1
		If Y <= 1 Then
			GoTo Lstafdio
		End If
	End Sub
#End Region
End Class
