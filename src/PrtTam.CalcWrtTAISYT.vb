' Computes four-way breakdowns of amounts for one record and writes fixed-width summary lines to
' file number 1. Calc1_WrtTAISYT splits totals already held in Prtkin's KergazAx and KergodAx
' arrays into four shares, using weights chosen by the year in Etos.Text, the month in Mon(0) and
' fields of the record. Calc2_WrtTAISYT fills the same Eisf layout by applying percentage rates to
' Apods(M). Both read the form-level index I, and Eisf is indexed as slot, share 0 to 3, then
' column 0 or 1. WrtSums_WrtTAISYT prints one line per share from the caller's accumulated totals
' and then zeroes them, and Transfer_WrtTAISYT closes file 1, so file 1 must be open for every
' write before that.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Writes four records for one group, one per share index, from the running totals Sdays,
	''' Sapods and Seisf, then clears those totals. All arguments are ByRef, so the reset is seen by
	''' the caller.
	''' </summary>
	Private Sub WrtSums_WrtTAISYT(ByRef ApodTyp As String, ByRef ArMhtrCom As String, ByRef L As Byte, ByRef Sdays As Integer, ByRef Sapods As Integer, ByRef Seisf(,) As Integer)
		
		' L is the caller's own variable, so it holds 4 once the loop ends.
		For L = 0 To 3
			' The month is padded to two digits: a text of "3" gives Val 3, which becomes "03",
			' while "12" is kept as it is.
			Lin = "2" & ArMhtrCom & "000000000" & Etos.Text & IIf(Val(Mon.Item(0).Text) <= 9, "0" & Val(Mon.Item(0).Text), Mon.Item(0).Text) & ApodTyp
			' The share index maps to a code digit in the order 1, 2, 4, 3, so L = 2 writes "4"
			' and L = 3 writes "3".
			Select Case L
				Case 0
					
					Lin = Lin & "1"
				Case 1
					
					Lin = Lin & "2"
				Case 2
					
					Lin = Lin & "4"
				Case 3
					
					Lin = Lin & "3"
			End Select
			
			
			' Format gives the bare digits, and the next line left-pads them with zeros, so 42
			' becomes "000042". The padding only adds zeros and never trims a longer value.
			Wstr = Format(Sdays, "#####0")
			If Len(Wstr) < 6 Then Wstr = New String("0", 6 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
			
			' Same zero padding as above, but to a fixed width of 11.
			Wstr = Format(Sapods, "##########0")
			If Len(Wstr) < 11 Then Wstr = New String("0", 11 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
			
			' The column 0 total for share L, zero-padded to 10 digits.
			Wstr = Format(Seisf(L, 0), "#########0")
			If Len(Wstr) < 10 Then Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			Lin = Lin & Wstr
			
			Wstr = Format(Seisf(L, 1), "#########0")
			If Len(Wstr) < 10 Then Wstr = New String("0", 10 - Len(Wstr)) & Wstr
			' Closes the record with the column 1 total, 90 zero characters, Lbmodule.Sdate as
			' yyyyMMdd and 53 spaces.
			Lin = Lin & Wstr & New String("0", 90) & Format(Lbmodule.Sdate, "yyyyMMdd") & New String(" ", 53)
			' PrintLine writes the record and a line break to file number 1.
			PrintLine(1, Lin)
		Next L
		
		
		' Clearing the ByRef accumulators lets the caller start the next group from zero without
		' resetting them itself.
		Sdays = 0
		
		Sapods = 0
		
		Seisf(0, 0) = 0
		Seisf(1, 0) = 0
		Seisf(2, 0) = 0
		Seisf(3, 0) = 0
		
		Seisf(0, 1) = 0
		Seisf(1, 1) = 0
		Seisf(2, 1) = 0
		Seisf(3, 1) = 0
		
	End Sub
	
	''' <summary>
	''' Fills Eisf(Pos(0), share, column) by splitting the record's KergazAx(I, Pos(1)) (column 0)
	''' and KergodAx(I, Pos(1)) (column 1) among four shares. Each weight is divided by the sum of
	''' that table's weights, so the shares add up to the amount before rounding.
	''' </summary>
	Private Sub Calc1_WrtTAISYT(ByRef Prtkin As Lbprog.Kinrec, ByRef Pos() As Byte, ByRef Eisf(,,) As Integer)
		
		
		
		' Val returns 0 for non-numeric text, so an empty year text also takes this first branch.
		If Val(Etos.Text) < 2016 Or (Val(Etos.Text) = 2016 And Val(Mon.Item(0).Text) <= 11) Then
			' The weights 9 + 3.5 + 1 + 2 sum to 15.5. For an amount of 1550 the shares are 900,
			' 350, 100 and 200, each rounded on its own.
			Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 9) / 15.5, 0)
			Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 15.5, 0)
			Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 1) / 15.5, 0)
			Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2) / 15.5, 0)
			
			
			' Column 1 has no share 0 here, and the remaining weights 3.5 + 1 + 4 sum to 8.5.
			Eisf(Pos(0), 0, 1) = 0
			Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 8.5, 0)
			Eisf(Pos(0), 2, 1) = Lbmodule.RoundNum((Prtkin.KergodAx(I, Pos(1)) * 1) / 8.5, 0)
			Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum((Prtkin.KergodAx(I, Pos(1)) * 4) / 8.5, 0)
			
			
		ElseIf Val(Etos.Text) = 2016 And Val(Mon.Item(0).Text) = 12 Then 
			
			' The value 155000 in Kposost(I, 0) selects the full four-share tables, and any other
			' value uses the tables that leave share 3 at zero.
			If Prtkin.Kposost(I, 0) = 155000 Then 
				
				Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 9) / 15.5, 0)
				Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 15.5, 0)
				Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 1) / 15.5, 0)
				Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2) / 15.5, 0)
				
				
				' The weights 7.5 + 3.5 + 1 + 4 sum to 16.
				Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 7.5 / 16, 0)
				Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 16, 0)
				Eisf(Pos(0), 2, 1) = Lbmodule.RoundNum((Prtkin.KergodAx(I, Pos(1)) * 1) / 16, 0)
				Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum((Prtkin.KergodAx(I, Pos(1)) * 4) / 16, 0)
				
				
			Else
				
				' Share 3 is left out, so the divisor drops to 9 + 3.5 + 1 = 13.5.
				Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 9) / 13.5, 0)
				Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 13.5, 0)
				Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 1) / 13.5, 0)
				Eisf(Pos(0), 3, 0) = 0
				
				
				' The weights 7.5 + 3.5 + 1 sum to 12, and share 3 is zero.
				Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 7.5 / 12, 0)
				Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 12, 0)
				Eisf(Pos(0), 2, 1) = Lbmodule.RoundNum((Prtkin.KergodAx(I, Pos(1)) * 1) / 12, 0)
				Eisf(Pos(0), 3, 1) = 0
				
			End If
			
		Else
			
			' Only the year is tested from here on. A year of 2016 with a month text above 12
			' matches no case, which leaves Eisf unchanged.
			Select Case Val(Etos.Text)
				Case Is = 2017
					' When IorioAsf is 1, share 2 is dropped and the divisor becomes 6.67 + 3.5 +
					' 2.55 = 12.72. Otherwise the weights 6.67 + 3.5 + 4 + 2.55 sum to 16.72.
					If Prtkin.IorioAsf = 1 Then
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 12.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 12.72, 0)
						Eisf(Pos(0), 2, 0) = 0
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 12.72, 0)
					Else
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 16.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 16.72, 0)
						Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 4) / 16.72, 0)
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 16.72, 0)
					End If
					' The self-cancelling terms leave share 0 equal to KergazAx(I, 0) +
					' KergazAx(I, 1) minus shares 1 to 3, so share 0 absorbs the rounding. For
					' example, with 1672 at Pos(1) and 0 in the other column, shares 1 to 3 are
					' 350, 400 and 255, and share 0 becomes 667.
					Eisf(Pos(0), 0, 0) = Eisf(Pos(0), 0, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) - Eisf(Pos(0), 0, 0) - Eisf(Pos(0), 1, 0) - Eisf(Pos(0), 2, 0) - Eisf(Pos(0), 3, 0)
					
					' The weights 8.96 + 3.5 + 4.55 sum to 17.01, and share 2 is zero.
					Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 8.96 / 17.01, 0)
					Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 17.01, 0)
					Eisf(Pos(0), 2, 1) = 0
					Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum(((Prtkin.KergodAx(I, Pos(1)) * 4.55 / 17.01)), 0)
					' Share 0 is recomputed in the same way as the remainder of both KergodAx
					' columns after shares 1 to 3.
					Eisf(Pos(0), 0, 1) = Eisf(Pos(0), 0, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Eisf(Pos(0), 0, 1) - Eisf(Pos(0), 1, 1) - Eisf(Pos(0), 2, 1) - Eisf(Pos(0), 3, 1)
				Case Is = 2018
					If Prtkin.IorioAsf = 1 Then
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 12.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 12.72, 0)
						Eisf(Pos(0), 2, 0) = 0
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 12.72, 0)
					Else
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 16.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 16.72, 0)
						Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 4) / 16.72, 0)
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 16.72, 0)
					End If
					Eisf(Pos(0), 0, 0) = Eisf(Pos(0), 0, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) - Eisf(Pos(0), 0, 0) - Eisf(Pos(0), 1, 0) - Eisf(Pos(0), 2, 0) - Eisf(Pos(0), 3, 0)
					
					' Only share 0 of column 1 changes from 2017, with 10.42 giving a divisor of
					' 18.47.
					Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 10.42 / 18.47, 0)
					Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 18.47, 0)
					Eisf(Pos(0), 2, 1) = 0
					Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum(((Prtkin.KergodAx(I, Pos(1)) * 4.55 / 18.47)), 0)
					Eisf(Pos(0), 0, 1) = Eisf(Pos(0), 0, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Eisf(Pos(0), 0, 1) - Eisf(Pos(0), 1, 1) - Eisf(Pos(0), 2, 1) - Eisf(Pos(0), 3, 1)
				Case Is = 2019
					If Prtkin.IorioAsf = 1 Then
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 12.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 12.72, 0)
						Eisf(Pos(0), 2, 0) = 0
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 12.72, 0)
					Else
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 16.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 16.72, 0)
						Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 4) / 16.72, 0)
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 16.72, 0)
					End If
					Eisf(Pos(0), 0, 0) = Eisf(Pos(0), 0, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) - Eisf(Pos(0), 0, 0) - Eisf(Pos(0), 1, 0) - Eisf(Pos(0), 2, 0) - Eisf(Pos(0), 3, 0)
					
					' The column 1 weight for share 0 rises to 11.87, giving a divisor of 19.92.
					Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 11.87 / 19.92, 0)
					Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 19.92, 0)
					Eisf(Pos(0), 2, 1) = 0
					Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum(((Prtkin.KergodAx(I, Pos(1)) * 4.55 / 19.92)), 0)
					Eisf(Pos(0), 0, 1) = Eisf(Pos(0), 0, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Eisf(Pos(0), 0, 1) - Eisf(Pos(0), 1, 1) - Eisf(Pos(0), 2, 1) - Eisf(Pos(0), 3, 1)
				' Every year from 2020 on uses this last table, where column 1 share 0 is 13.33
				' and the divisor is 21.38.
				Case Is >= 2020
					If Prtkin.IorioAsf = 1 Then
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 12.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 12.72, 0)
						Eisf(Pos(0), 2, 0) = 0
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 12.72, 0)
					Else
						Eisf(Pos(0), 0, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 6.67) / 16.72, 0)
						Eisf(Pos(0), 1, 0) = Lbmodule.RoundNum(Prtkin.KergazAx(I, Pos(1)) * 3.5 / 16.72, 0)
						Eisf(Pos(0), 2, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 4) / 16.72, 0)
						Eisf(Pos(0), 3, 0) = Lbmodule.RoundNum((Prtkin.KergazAx(I, Pos(1)) * 2.55) / 16.72, 0)
					End If
					Eisf(Pos(0), 0, 0) = Eisf(Pos(0), 0, 0) + Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) - Eisf(Pos(0), 0, 0) - Eisf(Pos(0), 1, 0) - Eisf(Pos(0), 2, 0) - Eisf(Pos(0), 3, 0)
					
					Eisf(Pos(0), 0, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 13.33 / 21.38, 0)
					Eisf(Pos(0), 1, 1) = Lbmodule.RoundNum(Prtkin.KergodAx(I, Pos(1)) * 3.5 / 21.38, 0)
					Eisf(Pos(0), 2, 1) = 0
					Eisf(Pos(0), 3, 1) = Lbmodule.RoundNum(((Prtkin.KergodAx(I, Pos(1)) * 4.55 / 21.38)), 0)
					Eisf(Pos(0), 0, 1) = Eisf(Pos(0), 0, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1) - Eisf(Pos(0), 0, 1) - Eisf(Pos(0), 1, 1) - Eisf(Pos(0), 2, 1) - Eisf(Pos(0), 3, 1)
			End Select
			
		End If
		
	End Sub
	
	''' <summary>
	''' Fills slot M of Eisf by applying fixed percentage rates to Apods(M). It uses the same period
	''' and record tests as Calc1_WrtTAISYT, and each rate equals the matching weight there divided
	''' by 100.
	''' </summary>
	Private Sub Calc2_WrtTAISYT(ByRef Prtkin As Lbprog.Kinrec, ByRef Apods() As Integer, ByRef Eisf(,,) As Integer, ByRef M As Byte)
		
		If Val(Etos.Text) < 2016 Or (Val(Etos.Text) = 2016 And Val(Mon.Item(0).Text) <= 11) Then
			' For Apods(M) = 1000 these give 90, 35, 10 and 20.
			Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.09, 0)
			Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
			Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
			Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.02, 0)
			
			
			' As in the weighted split, column 1 has no share 0 for this period.
			Eisf(M, 0, 1) = 0
			Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
			Eisf(M, 2, 1) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
			Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
			
			
		ElseIf Val(Etos.Text) = 2016 And Val(Mon.Item(0).Text) = 12 Then 
			
			' The same Kposost(I, 0) test as in Calc1_WrtTAISYT chooses between the full rates and
			' rates with share 3 at zero.
			If Prtkin.Kposost(I, 0) = 155000 Then 
				
				Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.09, 0)
				Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
				Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
				Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.02, 0)
				
				
				Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.075, 0)
				Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
				Eisf(M, 2, 1) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
				Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
				
			Else
				
				' Share 3 is zero in both columns for records that fail the test.
				Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.09, 0)
				Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
				Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
				Eisf(M, 3, 0) = 0
				
				
				Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.075, 0)
				Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
				Eisf(M, 2, 1) = Lbmodule.RoundNum(Apods(M) * 0.01, 0)
				Eisf(M, 3, 1) = 0
				
			End If
			
		Else
			
			' Unlike Calc1_WrtTAISYT, no remainder step follows here, so each share is rounded on
			' its own.
			Select Case Val(Etos.Text)
				Case 2017
					' When IorioAsf is 1, share 2 of column 0 is zero, and the other rates stay
					' the same.
					If Prtkin.IorioAsf = 1 Then
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = 0
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					Else
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					End If
					
					' Column 1 has no share 2 from 2017 on, and only its share 0 rate rises year
					' by year.
					Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.0896, 0)
					Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
					Eisf(M, 2, 1) = 0
					Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.0455, 0)
				Case 2018
					If Prtkin.IorioAsf = 1 Then
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = 0
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					Else
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					End If
					
					Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.1042, 0)
					Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
					Eisf(M, 2, 1) = 0
					Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.0455, 0)
				Case 2019
					If Prtkin.IorioAsf = 1 Then
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = 0
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					Else
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					End If
					
					Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.1187, 0)
					Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
					Eisf(M, 2, 1) = 0
					Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.0455, 0)
				' Years from 2020 on keep the 13.33 percent rate for column 1 share 0.
				Case Is >= 2020
					If Prtkin.IorioAsf = 1 Then
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = 0
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					Else
						Eisf(M, 0, 0) = Lbmodule.RoundNum(Apods(M) * 0.0667, 0)
						Eisf(M, 1, 0) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
						Eisf(M, 2, 0) = Lbmodule.RoundNum(Apods(M) * 0.04, 0)
						Eisf(M, 3, 0) = Lbmodule.RoundNum(Apods(M) * 0.0255, 0)
					End If
					
					Eisf(M, 0, 1) = Lbmodule.RoundNum(Apods(M) * 0.1333, 0)
					Eisf(M, 1, 1) = Lbmodule.RoundNum(Apods(M) * 0.035, 0)
					Eisf(M, 2, 1) = 0
					Eisf(M, 3, 1) = Lbmodule.RoundNum(Apods(M) * 0.0455, 0)
			End Select
			
		End If
		
	End Sub
	
	
	''' <summary>
	''' Closes file number 1, shows message 43 through Lbmodule.ErrMess and clears the caller's
	''' ComFnd flag through ByRef.
	''' </summary>
	Private Sub Transfer_WrtTAISYT(ByRef ComFnd As Boolean)
		
		FileClose(1)
		Call Lbmodule.ErrMess(43, "", "", 0)
		ComFnd = False
		
		
	End Sub
End Class
