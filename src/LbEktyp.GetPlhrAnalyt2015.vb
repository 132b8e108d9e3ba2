' Splits one result row's totals in Esums between row 0 and row 1 according to ErgPlhr data, then
' can add amounts that CalcAllPrev returns in Sums. It first steps RstRslt back one record to read
' the row the caller has just passed. Every query is built from that row's first field, third
' field and the first nine characters of its third-from-last field. At the end it steps forward
' again. Column 4 is grossed up into column 3 using PosEkp, which the rounding checks treat as
' hundredths of a percent.
Option Strict Off
Option Explicit On
Imports ADODB
Partial Module LbEktyp
	
	Private Sub GetPlhr_Analyt2015(ByRef RstRslt As ADODB.Recordset, ByRef Esums(,) As Integer, ByRef Sums() As Integer, ByVal Added As Boolean, ByVal Etos As Short, ByRef PosEkp As Integer)
		Dim Rs As New ADODB.Recordset
		Dim Rs0 As New ADODB.Recordset
		
		Dim Pros As Integer
		Dim Ypol As Integer
		Dim Simera As Integer
		Dim Provlepomena As Integer
		Dim SumPlhr As Integer
		Dim SumNoPlhr As Integer
		
		Dim K As Byte
		Dim Arm As Integer
        Dim Mon As Boolean

        ' Sums is cleared so callers see zeros when the CalcAllPrev step below does not run.
        Sums(0) = 0
        Sums(1) = 0
        Sums(2) = 0
        Sums(3) = 0
        Sums(4) = 0
        Sums(5) = 0
        Sums(6) = 0
		
		' If the caller is already past the end, the last record is the one to read; otherwise the
		' previous one is.
		If RstRslt.EOF Then
			RstRslt.MoveLast()
		Else
			RstRslt.MovePrevious()
		End If

        ' A Null count leaves Mon False.
        Rs.Open(("Select Count(*) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & CStr(RstRslt.Fields(2).Value) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')"), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        Mon = False
        If Not IsDBNull(Rs.Fields(0).Value) Then Mon = (Rs.Fields(0).Value > 0)

        Rs.Close()


        If Mon Then

            SumPlhr = 0
            ' A month's Pplhr values are summed when ErgPlhr has rows for it; only months with
            ' none fall back to Kins, so no month is taken from both tables.
            For K = 1 To 12
                Rs.Open(("Select Ccode,Ecode,Pplhr From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & CStr(RstRslt.Fields(2).Value) & " And Pmon=" & CStr(K) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')"), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If Rs.RecordCount > 0 Then
                    Rs.MoveFirst()
                    Do
                        SumPlhr = SumPlhr + Rs.Fields(2).Value
                        Rs.MoveNext()
                    Loop Until Rs.EOF
                Else
                    Rs0.Open(("Select * From Kins Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "') And Ketos=" & CStr(RstRslt.Fields(2).Value) & " And Kmonth=" & CStr(K)), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                    If Rs0.RecordCount > 0 Then
                        Rs0.MoveFirst()
                        Do
                            ' Arm only receives outputs not used here; only Provlepomena feeds
                            ' SumPlhr.
                            CalcAdoSums(Rs0, False, Pros, Ypol, Provlepomena, Arm, Arm, Arm, Simera)
                            SumPlhr = SumPlhr + Provlepomena

                            Rs0.MoveNext()
                        Loop Until Rs0.EOF
                    End If
                    Rs0.Close()
                End If
                Rs.Close()
            Next K

            If SumPlhr > 0 Then
                ' Columns 4 to 7 are scaled by (SumNoPlhr - SumPlhr) / SumNoPlhr into row 1, and
                ' row 0 keeps the remainder. Example: SumNoPlhr 1000, SumPlhr 250 and Esums(4,0)
                ' 400 give Esums(4,1) 300, leaving 100 in row 0.
                If SumPlhr > 1 Then
                    SumNoPlhr = Esums(1, 0) - Esums(2, 0) - Esums(4, 0) - Esums(5, 0) - Esums(6, 0) - Esums(7, 0)
                    Esums(3, 1) = RoundNum(Esums(4, 0) * 100 / (100 - PosEkp / 100) * ((SumNoPlhr - SumPlhr) / SumNoPlhr), 0)
                    Esums(4, 1) = RoundNum(Esums(4, 0) * ((SumNoPlhr - SumPlhr) / SumNoPlhr), 0)
                    If Esums(3, 1) <> 0 Then
                        ' Rounding can push the implied rate above PosEkp; taking one unit off the
                        ' gross brings it back.
                        If CLng((Esums(3, 1) - Esums(4, 1)) / Esums(3, 1) * 10000) > PosEkp Then
                            Esums(3, 1) = Esums(3, 1) - 1
                        End If
                    End If
                    Esums(5, 1) = RoundNum(Esums(5, 0) * ((SumNoPlhr - SumPlhr) / SumNoPlhr), 0)
                    Esums(6, 1) = RoundNum(Esums(6, 0) * ((SumNoPlhr - SumPlhr) / SumNoPlhr), 0)
                    Esums(7, 1) = RoundNum(Esums(7, 0) * ((SumNoPlhr - SumPlhr) / SumNoPlhr), 0)
                    ' Row 1's column 1 is the reduced base plus its scaled columns 4 to 7. It is
                    ' then taken out of row 0's column 1.
                    Esums(1, 1) = SumNoPlhr - SumPlhr + Esums(4, 1) + Esums(5, 1) + Esums(6, 1) + Esums(7, 1)
                    Esums(1, 0) = Esums(1, 0) - Esums(1, 1)
                    Esums(4, 0) = Esums(4, 0) - Esums(4, 1)
                    Esums(5, 0) = Esums(5, 0) - Esums(5, 1)
                    Esums(6, 0) = Esums(6, 0) - Esums(6, 1)
                    Esums(7, 0) = Esums(7, 0) - Esums(7, 1)
                Else
                    ' Reached only when SumPlhr is exactly 1. Columns 1 to 5 move wholesale into
                    ' row 1 and are zeroed in row 0, while columns 6 and 7 stay in row 0.
                    Esums(3, 0) = RoundNum(Esums(4, 0) * (100 / (100 - PosEkp / 100)), 0)
                    If Esums(3, 0) <> 0 Then
                        If CLng((Esums(3, 0) - Esums(4, 0)) / Esums(3, 0) * 10000) > PosEkp Then
                            Esums(3, 0) = Esums(3, 0) - 1
                        End If
                    End If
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
		
		' Whichever branch ran, row 0's column 3 is recomputed from its remaining column 4.
		' Example: Esums(4,0) 800 and PosEkp 2000 give 800 * 100 / 80 = 1000. The check gives
		' (1000 - 800) / 1000 * 10000 = 2000, which is not above 2000, so 1000 stays.
		Esums(3, 0) = RoundNum(Esums(4, 0) * (100 / (100 - PosEkp / 100)), 0) 'Πεσω τις υπεραξιες
		If Esums(3, 0) <> 0 Then
			If CInt((Esums(3, 0) - Esums(4, 0)) / Esums(3, 0) * 10000) > PosEkp Then
				Esums(3, 0) = Esums(3, 0) - 1
			End If
		End If
		
		' The year here is the Etos argument, not the record's third field used above.
		Rs.Open(("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Petos=" & CStr(Etos) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(RstRslt.Fields(0).Value & "", "'", "''") & "' And Left(Eafm,9)='" & Replace(Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), "'", "''") & "')"), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
		If Rs.RecordCount > 0 And Not IsDBNull(Rs.Fields(0).Value) Then
			If Rs.Fields(0).Value > 0 Then
				Call CalcAllPrev(CStr(RstRslt.Fields(0).Value), Left(RstRslt.Fields(RstRslt.Fields.Count - 3).Value, 9), Etos, PosEkp, CInt(Rs.Fields(0).Value), Sums)
				' With Added True, Sums is still filled for the caller but Esums is left
				' unchanged; otherwise Sums(i) is added to Esums(i+1, 0).
				If Added = False Then
					Esums(1, 0) = Esums(1, 0) + Sums(0)
					Esums(2, 0) = Esums(2, 0) + Sums(1)
					Esums(3, 0) = Esums(3, 0) + Sums(2)
					Esums(4, 0) = Esums(4, 0) + Sums(3)
					Esums(5, 0) = Esums(5, 0) + Sums(4)
					Esums(6, 0) = Esums(6, 0) + Sums(5)
					Esums(7, 0) = Esums(7, 0) + Sums(6)
				End If
			End If
		End If
		
		Rs.Close()
		Rs = Nothing
		' Returns RstRslt to the position it had on entry.
		RstRslt.MoveNext()
	End Sub
	
End Module
