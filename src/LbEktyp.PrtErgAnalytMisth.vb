' Builds the per-employee lines of an analytic payroll listing from ADO recordsets, with amounts
' held as integers in hundredths. SumOne_AnalytMisth and SumApol_AnalytMisth add record values
' into the Esums and Asums arrays. PrtErg_AnalytMisth then folds those arrays into the running
' Ysums totals and has GetPlhr_AnalytMisth reduce Esums and fill Sums. It prints each non-zero
' category and clears Esums and Asums for the next group. Every query is built by
' NewCmd_AnalytMisth on the shared MisCon connection, so the order of the values must match the
' order of the "?" markers.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Module LbEktyp

    ''' <summary>
    ''' Turns each value into a positional input parameter. Strings become adVarWChar sized to their
    ''' length plus one, and every other value becomes adInteger. With no values, UBound is -1 and
    ''' the loop adds nothing.
    ''' </summary>
    Private Function NewCmd_AnalytMisth(ByVal Sql As String, ByVal ParamArray Vals() As Object) As Command
        Dim Cmd As Command
        Dim Pi As Integer
        Cmd = New Command
        Cmd.ActiveConnection = MisCon
        Cmd.CommandText = Sql
        For Pi = 0 To UBound(Vals)
            If TypeOf Vals(Pi) Is String Then
                Cmd.Parameters.Append(Cmd.CreateParameter(, DataTypeEnum.adVarWChar, ParameterDirectionEnum.adParamInput, Len(Vals(Pi)) + 1, Vals(Pi)))
            Else
                Cmd.Parameters.Append(Cmd.CreateParameter(, DataTypeEnum.adInteger, ParameterDirectionEnum.adParamInput, , Vals(Pi)))
            End If
        Next Pi
        NewCmd_AnalytMisth = Cmd
    End Function
	
	''' <summary>
	''' Sums(0..6) is zeroed first, so any value left in Sums comes only from CalcAllPrev. Esums is
	''' changed in place only when earlier-period amounts are found.
	''' </summary>
	Private Sub GetPlhr_AnalytMisth(ByVal RstRslt1 As Recordset, ByVal Etos As Short, ByRef Esums() As Integer, ByRef Sums() As Integer, ByRef PosEkp As Integer)
		Dim Rstplhr As Recordset
		Dim Rstlog As Recordset
		Dim PrevExist As Boolean
		Dim Emhnas As Integer
		Dim Eprev13 As Integer
		Dim ApodM As Integer
		Dim ApodY As Integer
		Dim ApodTo As Integer
        Dim Esumprv_Renamed As Integer
        Dim EsumKtoAll As Integer
		Dim Pmon As Byte
		Rstplhr = New Recordset
		Rstlog = New Recordset
		Sums(0) = 0
		Sums(1) = 0
		Sums(2) = 0
		Sums(3) = 0
		Sums(4) = 0
		Sums(5) = 0
		Sums(6) = 0
		' Matches employees by company (field 0) and by the first 9 characters of field 15, for
		' the year in field 2. The count only decides whether the monthly pass runs.
		Rstplhr.Open(NewCmd_AnalytMisth("Select Count(*) From ErgPlhr Where Ccode=? And Petos=? And Ecode In (Select Ecode From Ergaz Where Ccode=? And Left(Eafm,9)=?)", "" & RstRslt1.Fields(0).Value, CInt(RstRslt1.Fields(2).Value), "" & RstRslt1.Fields(0).Value, Left(CStr(RstRslt1.Fields(15).Value), 9)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		PrevExist = False
		If Not IsDBNull(Rstplhr.Fields(0).Value) Then PrevExist = Rstplhr.Fields(0).Value > 0
		Rstplhr.Close()
		If PrevExist Then
			Esumprv_Renamed = 0
			' For each month, the stored Pplhr rows are added when present. If a month has none,
			' the total falls back to Emhnas as computed by Lbprog.CalcAdoSums over that month's
			' Kins rows.
			For Pmon = 1 To 12
				Rstplhr.Open(NewCmd_AnalytMisth("Select Ccode,Ecode,Pplhr From ErgPlhr Where Ccode=? And Petos=? And Pmon=? And Ecode In (Select Ecode From Ergaz Where Ccode=? And Left(Eafm,9)=?)", "" & RstRslt1.Fields(0).Value, CInt(RstRslt1.Fields(2).Value), CInt(Pmon), "" & RstRslt1.Fields(0).Value, Left(CStr(RstRslt1.Fields(15).Value), 9)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
				If Rstplhr.RecordCount > 0 Then
					Rstplhr.MoveFirst()
					Do While Not Rstplhr.EOF
						Esumprv_Renamed = Esumprv_Renamed + Rstplhr.Fields(2).Value
						Rstplhr.MoveNext()
					Loop 
				Else
					Rstlog.Open(NewCmd_AnalytMisth("Select * From Kins Where Ccode=? And Ecode In (Select Ecode From Ergaz Where Ccode=? And Left(Eafm,9)=?) And Ketos=? And Kmonth=?", "" & RstRslt1.Fields(0).Value, "" & RstRslt1.Fields(0).Value, Left(CStr(RstRslt1.Fields(15).Value), 9), CInt(RstRslt1.Fields(2).Value), CInt(Pmon)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
					If Rstlog.RecordCount > 0 Then
						Rstlog.MoveFirst()
						Do While Not Rstlog.EOF
							Lbprog.CalcAdoSums(Rstlog, False, ApodTo, ApodY, Emhnas, ApodM, ApodM, ApodM, Eprev13)
							Esumprv_Renamed = Esumprv_Renamed + Emhnas
							Rstlog.MoveNext()
						Loop 
					End If
					' Rstlog is opened only on this branch, so it is closed here. Rstplhr must be
					' closed before it is reopened for the next month.
					Rstlog.Close()
				End If
				Rstplhr.Close()
			Next Pmon
			If Esumprv_Renamed > 0 Then
				' The reduction runs only when the earlier total is above 1 and the current net
				' is not zero. Otherwise Esums is left as it was.
				If Esumprv_Renamed > 1 Then
					EsumKtoAll = Esums(1) - Esums(2) - Esums(3) - Esums(4) - Esums(5)
					If EsumKtoAll <> 0 Then
						' Each amount is scaled by (net - earlier) / net. For example,
						' Esums(1)=1000, (2)=100, (3)=200, (4)=0, (5)=100 gives net 600. An
						' earlier total of 300 gives a ratio of 0.5, so Esums(3) becomes 100,
						' Esums(5) becomes 50, and Esums(1) becomes 1000-(300+100+50)=550.
						Esums(1) = Esums(1) - (EsumKtoAll - Esumprv_Renamed + RoundNum(Esums(3) * ((EsumKtoAll - Esumprv_Renamed) / EsumKtoAll), 0) + RoundNum(Esums(5) * ((EsumKtoAll - Esumprv_Renamed) / EsumKtoAll), 0))
						Esums(3) = Esums(3) - RoundNum(Esums(3) * ((EsumKtoAll - Esumprv_Renamed) / EsumKtoAll), 0)
						Esums(4) = Esums(4) - RoundNum(Esums(4) * ((EsumKtoAll - Esumprv_Renamed) / EsumKtoAll), 0)
						Esums(5) = Esums(5) - RoundNum(Esums(5) * ((EsumKtoAll - Esumprv_Renamed) / EsumKtoAll), 0)
					End If
				End If
			End If
		End If
		' This query uses the Etos argument rather than field 2, and takes the identifier from the
		' second-to-last field. CalcAllPrev runs only when the summed PproPlhr is positive.
		Rstplhr.Open(NewCmd_AnalytMisth("Select Sum(PproPlhr) From ErgPlhr Where Ccode=? And Petos=? And Ecode In (Select Ecode From Ergaz Where Ccode=? And Left(Eafm,9)=?)", "" & RstRslt1.Fields(0).Value, CInt(Etos), "" & RstRslt1.Fields(0).Value, Left(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 9)), , CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rstplhr.RecordCount > 0 And Not IsDBNull(Rstplhr.Fields(0).Value) Then
			If Rstplhr.Fields(0).Value > 0 Then
				CalcAllPrev(CStr(RstRslt1.Fields(0).Value), Left(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), 9), Etos, PosEkp, CInt(Rstplhr.Fields(0).Value), Sums)
			End If
		End If
		Rstplhr.Close()
		Rstplhr = Nothing
		Rstlog = Nothing
	End Sub
	
    Private Sub PrtErg_AnalytMisth(ByRef Prt As Lbprint, ByVal RstRslt1 As Recordset, ByRef Esums() As Integer, ByRef Sums() As Integer, ByRef Osums() As Integer, ByRef Ysums() As Integer, ByRef Asums() As Integer, ByRef ApodTyp As String, ByVal Etos As Short, ByRef PosEkp As Integer, ByRef MinDt As String, ByRef Maxdt As String)
		' Steps back to the last row at EOF, or otherwise to the previous row. The MoveNext at the
		' end moves forward again.
		If RstRslt1.EOF Then
			RstRslt1.MoveLast()
		Else
			RstRslt1.MovePrevious()
		End If
		' Ysums(5) counts one per call.
		Ysums(5) = Ysums(5) + 1
		Ysums(6) = Ysums(6) + Esums(5) + Asums(5)
		For I = 0 To 3
			Ysums(I) = Ysums(I) + Esums(I) + Asums(I)
		Next I
		' Sums(5) and Sums(6) are read before GetPlhr_AnalytMisth zeroes and refills Sums, so they
		' hold whatever the array carried in.
		Ysums(7) = Ysums(7) + Esums(4) + Sums(5) + Sums(6)
		' Osums keeps Esums as it was before the reduction, so the removed part can be printed
		' afterwards.
		Osums(0) = Esums(0)
		Osums(1) = Esums(1)
		Osums(2) = Esums(2)
		Osums(3) = Esums(3)
		Osums(4) = Esums(4)
		Osums(5) = Esums(5)
		GetPlhr_AnalytMisth(RstRslt1, Etos, Esums, Sums, PosEkp)
		Ysums(1) = Ysums(1) + Sums(0)
		Ysums(2) = Ysums(2) + Sums(1)
		Ysums(3) = Ysums(3) + Sums(3)
		Ysums(4) = Ysums(4) + Sums(2)
		Ysums(6) = Ysums(6) + Sums(4)
		If Esums(1) <> 0 Then
			' Maps codes 1 to 11 in the tenth-from-last field to the printed type. Any other value
			' leaves ApodTyp as passed in.
			Select Case RstRslt1.Fields(RstRslt1.Fields.Count - 10).Value
				Case 1
					ApodTyp = "01"
				Case 2
					ApodTyp = "04"
				Case 3
					ApodTyp = "05"
				Case 4
					ApodTyp = "08"
				Case 5
					ApodTyp = "09"
				Case 6
					ApodTyp = "10"
				Case 7
					ApodTyp = "11"
				Case 8
					ApodTyp = "16"
				Case 9
					ApodTyp = "03"
				Case 10
					ApodTyp = "56"
				Case 11
					ApodTyp = "57"
			End Select
			PrtOne_AnalytMisth(Prt, RstRslt1, Esums, Ysums, Etos, PosEkp, MinDt, Maxdt, ApodTyp)
		End If
		' A change in Esums(1) means the reduction ran. Esums then becomes the removed portion,
		' for example 1000 - 550 = 450, and is printed as type "07".
		If Osums(1) <> Esums(1) Then
			Esums(0) = Osums(0) - Esums(0)
			Esums(1) = Osums(1) - Esums(1)
			Esums(2) = Osums(2) - Esums(2)
			Esums(3) = Osums(3) - Esums(3)
			Esums(4) = Osums(4) - Esums(4)
			Esums(5) = Osums(5) - Esums(5)
			ApodTyp = "07"
			PrtOne_AnalytMisth(Prt, RstRslt1, Esums, Ysums, Etos, PosEkp, MinDt, Maxdt, ApodTyp)
		End If
		' Esums is overwritten with Asums so that PrtOne_AnalytMisth prints them as type "37".
		' Esums therefore holds whichever set was loaded last when GetRestApod_AnalytMisth runs.
		If Asums(1) <> 0 Then
			Esums(0) = Asums(0)
			Esums(1) = Asums(1)
			Esums(2) = Asums(2)
			Esums(3) = Asums(3)
			Esums(4) = Asums(4)
			Esums(5) = Asums(5)
			ApodTyp = "37"
			PrtOne_AnalytMisth(Prt, RstRslt1, Esums, Ysums, Etos, PosEkp, MinDt, Maxdt, ApodTyp)
		End If
		If Sums(0) <> 0 Then
			' Fields are taken by offset from the end of the recordset. Each is cut with Left and
			' padded to a fixed width one wider than the cut, so the pad count is at least 1.
			Lin(0) = Left(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 25) & New String(" ", 26 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 9).Value, 25)))
			Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 8).Value, 10)))
			Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, 10)))
			Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 16) & " " & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 3) & New String(" ", 21 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value, 16) & " " & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value, 3)))
			Lin(0) = Lin(0) & Left(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 10) & New String(" ", 11 - Len(Left(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 10)))
			Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & New String(" ", 6 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value))
			Lin(0) = Lin(0) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 9) & New String(" ", 10 - Len(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 9)))
			Lin(0) = Lin(0) & RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value & New String(" ", 12 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 13).Value))
			Lin(0) = Lin(0) & New String(" ", 3 - Len(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value))) & CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value) & " "
			Lin(0) = Lin(0) & New String(" ", 16 + 9)
			' Amounts are in hundredths and are divided by 100. A value wider than its column is
			' replaced by asterisks, and shorter values are right-aligned.
			Wstr = Format(Sums(0) / 100, "######0.00")
			If Len(Wstr) > 11 Then Wstr = New String("*", 11)
			Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " "
			Wstr = Format(Sums(1) / 100, "#####0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " "
			' The third column is the net Sums(0) - Sums(1).
			Wstr = Format((Sums(0) - Sums(1)) / 100, "#####0.00")
			If Len(Wstr) > 11 Then Wstr = New String("*", 11)
			Wstr = New String(" ", 11 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " "
			Wstr = Format(Sums(2) / 100, "#####0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " "
			Wstr = Format(Sums(3) / 100, "#####0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " "
			Wstr = Format(Sums(4) / 100, "#####0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr
			Lin(0) = Lin(0) & Wstr & " " & "06" & " "
			Wstr = Format((Sums(5) + Sums(6)) / 100, "#####0.00")
			If Len(Wstr) > 9 Then Wstr = New String("*", 9)
			Wstr = New String(" ", 9 - Len(Wstr)) & Wstr & " "
			Lin(0) = Lin(0) & Wstr
			Prt.PutLine(Lin(0) & "2" & New String(" ", 4), RstRslt1.Fields(0).Value & New String(" ", 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" ", 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" ", 10 - Len(RstRslt1.Fields(1).Value)))
		End If
		GetRestApod_AnalytMisth(Prt, RstRslt1, Esums, Ysums, Etos, PosEkp, MinDt, Maxdt, ApodTyp)
		' Esums and Asums indexes 0 to 5 are cleared so that the next group starts from zero.
		For I = 0 To 5
			Esums(I) = 0
			Asums(I) = 0
		Next I
		RstRslt1.MoveNext()
	End Sub
	
	Private Sub SumOne_AnalytMisth(ByRef Prtkin As Lbprog.Kinrec, ByRef Esums() As Integer)
		' Days are counted only when Kapod is 0 or 6.
		If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then Esums(0) = Esums(0) + Prtkin.Kdays
		Esums(1) = Esums(1) + Prtkin.Sapod
		For I = 0 To 11
			' Both KergazAx columns are added only for slots where KtamEpag is not 1 and Kcalc is
			' 0. Keee, plus Kmee(0)+Kmee(1) when Itsmede is 1, is then taken off the running
			' total.
			If Prtkin.KtamEpag(I) <> 1 And Prtkin.Kcalc(I) = 0 Then
				Esums(2) = Esums(2) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)
			End If
		Next I 
		Esums(2) = Esums(2) - Prtkin.Keee - IIf(Prtkin.Itsmede = 1, Prtkin.Kmee(0) + Prtkin.Kmee(1), 0)
		Esums(4) = Esums(4) + Prtkin.KergazXart + Prtkin.KergazOga
		Esums(3) = Esums(3) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
		Esums(5) = Esums(5) + Prtkin.KeisfAll
	End Sub
	
	Private Sub SumApol_AnalytMisth(ByRef Prtkin As Lbprog.Kinrec, ByRef Asums() As Integer)
		' Asums(2) is reset on every call, so it never accumulates. Asums(0) is not touched here.
		Asums(2) = 0
		Asums(1) = Asums(1) + Prtkin.Sapod
		Asums(4) = Asums(4) + Prtkin.KergazXart + Prtkin.KergazOga
		Asums(3) = Asums(3) + Prtkin.Kfmy(0) + Prtkin.Kfmy(1)
		Asums(5) = Asums(5) + Prtkin.KeisfAll
	End Sub
	
End Module
