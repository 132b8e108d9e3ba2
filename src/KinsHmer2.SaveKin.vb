' Turns this form's day grid into KinDt's summary fields when SaveBut is clicked. SaveBut_Click
' packs each day's check states into strings and copies the Xora texts, then calls CalcErg.
' CalcErg counts days and hours, sets Full, Plhres, Penth and Week, and fills the hour text boxes.
' Only if it returns True does SaveKin run and the form get disposed. SaveKin merges and packs the
' 60-slot W arrays, clears KinDt's run fields and computes Khmeres and Kdays in one of three ways
' chosen by those check boxes, while SaveAsthKin finds runs of Xasth days and SaveAsth stores each
' run in a free KinDt slot.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class KinsHmer2
	Inherits System.Windows.Forms.Form

	Private Sub SaveKin()
		Dim I As Byte
		Dim J As Byte
		
		' For each slot, the first later slot with the same nonzero Wday is folded into it: that
		' slot's Woapo and Woeos replace this one's, and its Wday, Woapo, Woeos and Wtypes are
		' cleared.
		For I = 0 To 58
			For J = I + 1 To 59
				If Wday(I) = Wday(J) And Wday(I) <> 0 Then
					Woapo(I) = Woapo(J)
					Woeos(I) = Woeos(J)
					Wday(J) = 0
					Woapo(J) = ""
					Woeos(J) = ""
					Wtypes(J) = 0
					Exit For
				End If
			Next J
		Next I
		
		' Packs the nonzero slots to the front, keeping their order, because each empty slot pulls
		' the next filled one. Example: Wday 0,5,0,7 becomes 5,7,0,0.
		For I = 0 To 58
			If Wday(I) = 0 Then
				For J = I + 1 To 59
					If Wday(J) <> 0 Then
						Wday(I) = Wday(J)
						Woapo(I) = Woapo(J)
						Woeos(I) = Woeos(J)
						Wyapo(I) = Wyapo(J)
						Wyeos(I) = Wyeos(J)
						Wtypes(I) = Wtypes(J)
						Wrepo(I) = Wrepo(J)
						Wday(J) = 0
						Wtypes(J) = 0
						Wyapo(J) = ""
						Wyeos(J) = ""
						Woapo(J) = ""
						Woeos(J) = ""
						Wrepo(J) = ""
						Exit For
					End If
				Next J
			End If
		Next I
		
		' Must run before SaveAsthKin, because SaveAsth only writes into a KdtAsth slot whose
		' value is still 0.
		For I = 0 To 11
			If I <= 5 Then
				KinDt.KdtAsth(I).Text = "0,0"
				KinDt.KhrAsth(I).Text = "0,0"
				KinDt.KflAsth(I).CheckState = System.Windows.Forms.CheckState.Unchecked
				KinDt.KprAsth(I).Text = "0,0"
			End If
			KinDt.KasthDt(I).Text = ""
		Next I
		
		' This block and the next two are exclusive. The first two need Plhres checked and
		' IypalOrom not 2, the third needs the opposite, and Full (set to 0 or 1 by CalcErg)
		' separates the first two.
		If Full.CheckState = System.Windows.Forms.CheckState.Checked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked And KinDt.IypalOrom.SelectedIndex <> 2 Then
			
			If KinDt.IypalOrom.SelectedIndex = 1 Then
				If Val(Week.Text) <= 5 Then
					If Xdays(0) + Xdays(1) < WorkDays(0) Then
						' Example: WorkDays(0)=22, Xdays(0)=18 and Xdays(1)=2 give
						' (250-2*12-2*12)/10 = 20.200. When the days reach WorkDays(0), the else
						' branch gives (250-2*12)/10 = 22.600.
						KinDt.Khmeres.Text = Format((250 - (WorkDays(0) - Xdays(0) - Xdays(1)) * 12 - Xdays(1) * 12) / 10, "###0.000")
					Else
						KinDt.Khmeres.Text = Format((250 - Xdays(1) * 12) / 10, "###0.000")
					End If
				Else
					If Xdays(0) + Xdays(1) < WorkDays(1) Then
						KinDt.Khmeres.Text = Format((250 - (WorkDays(1) - Xdays(0) - Xdays(1)) * 10 - Xdays(1) * 10) / 10, "###0.000")
					Else
						KinDt.Khmeres.Text = Format((250 - Xdays(1) * 10) / 10, "###0.000")
					End If
				End If
			Else
				If Val(Week.Text) <= 5 Then
					KinDt.Khmeres.Text = Format(Xdays(0) * 1.2, "###0.000")
				Else
					KinDt.Khmeres.Text = Format(Xdays(0), "###0.000")
				End If
			End If
			
			If Xdays(1) <> 0 Then
				SaveAsthKin(True)
			End If
			' Kdays is Khmeres plus the six KdtAsth values, each passed through RoundNum with 0,
			' so it includes the runs just written by SaveAsthKin.
			KinDt.Kdays.Text = Format(RoundNum(KinDt.Khmeres.Text, 0) + RoundNum(KinDt.KdtAsth(0).Text, 0) + RoundNum(KinDt.KdtAsth(1).Text, 0) + RoundNum(KinDt.KdtAsth(2).Text, 0) + RoundNum(KinDt.KdtAsth(3).Text, 0) + RoundNum(KinDt.KdtAsth(4).Text, 0) + RoundNum(KinDt.KdtAsth(5).Text, 0), "##")
		End If
		
		If Full.CheckState = System.Windows.Forms.CheckState.Unchecked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked And KinDt.IypalOrom.SelectedIndex <> 2 Then
			If Val(Week.Text) >= 3 Then
				KinDt.Kdays.Text = Format((Xdays(0) + Xdays(1)) * 1.2, "##0")
				KinDt.Khmeres.Text = Format(Xdays(0) * 1.2, "###0.000")
			Else
				KinDt.Kdays.Text = Format(Xdays(0) + Xdays(1), "##0")
				KinDt.Khmeres.Text = Format(Xdays(0), "###0.000")
			End If
			If Xdays(1) <> 0 Then
				SaveAsthKin(True)
			End If
		End If
		
		
		If Plhres.CheckState = System.Windows.Forms.CheckState.Unchecked Or KinDt.IypalOrom.SelectedIndex = 2 Then
			KinDt.Kdays.Text = Format(Xdays(0) + Xdays(1), "##0")
			KinDt.Khmeres.Text = Format(Xdays(0), "###0.000")
			If Xdays(1) <> 0 Then
				SaveAsthKin(False)
			End If
		End If

		If KinDt.IypalOrom.SelectedIndex = 2 Then
			' The text boxes hold values formatted by CalcErg and are converted to numbers
			' implicitly.
			KinDt.Khour.Text = Format(Xores(0) - XyperErg.Text - Xyper(0).Text - Xyper(1).Text - Xepipl.Text, "##0.000")
		End If

		If KinDt.IypalOrom.SelectedIndex = 1 Then
			' Caps both fields at 25 for IypalOrom 1 and at 27 otherwise; the Khmeres text is
			' compared as a number.
			If KinDt.Khmeres.Text > 25 Then KinDt.Khmeres.Text = "25,000"
			If Val(KinDt.Kdays.Text) > 25 Then KinDt.Kdays.Text = "25"
		Else
			If KinDt.Khmeres.Text > 27 Then KinDt.Khmeres.Text = "27,000"
			If Val(KinDt.Kdays.Text) > 27 Then KinDt.Kdays.Text = "27"
		End If

		' The Unchecked and Checked states map to indexes 0 and 1.
		KinDt.Ifull.SelectedIndex = Full.CheckState
		KinDt.Iplhres.SelectedIndex = Plhres.CheckState
		
		If Full.CheckState = System.Windows.Forms.CheckState.Checked And Plhres.CheckState = System.Windows.Forms.CheckState.Checked Then
			KinDt.Ihours.SelectedIndex = 8
		End If
		
		If Val(Week.Text) < 5 Then
			KinDt.Iweek.SelectedIndex = Val(Week.Text)
		End If
		' These boxes were filled by CalcErg; Khours(3) is left unchanged.
		KinDt.Khours(0).Text = XyperErg.Text
		KinDt.Khours(1).Text = Xepipl.Text
		KinDt.Khours(2).Text = Xyper(0).Text
		KinDt.Khours(4).Text = Xyper(1).Text
		KinDt.Khours(5).Text = Xnyxt.Text
		KinDt.Khours(6).Text = Xargies.Text
		KinDt.Khours(7).Text = XnyxtArg.Text
		
		If KinDt.IypalOrom.SelectedIndex <> 2 Then
			KinDt.Khour.Text = Xapus.Text & "00"
		End If
		
	End Sub
	
	Private Sub SaveAsthKin(ByVal Penth As Boolean)
		Dim I As Byte
		Dim Acnt As Byte
		' mdate starts at the first of the month and advances one day per enabled Xhmer box, so
		' the enabled boxes stand for the month's days in order.
		Dim mdate As Date = "01/" & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
		Dim AsthDt(1) As String
		
		
		Acnt = 0
		AsthDt(0) = ""
		AsthDt(1) = ""
		For I = 0 To 41
			
			' A run grows on each checked day that has Xasth checked. It closes on the next
			' checked day without Xasth, ending the day before; unchecked days neither extend nor
			' close it. Example: Xasth on days 3 to 6 and day 7 worked give Acnt 4, from 03 to 06.
			If Xhmer(I).Enabled = True Then
				If Xhmer(I).CheckState = System.Windows.Forms.CheckState.Checked And Xasth(I).CheckState = System.Windows.Forms.CheckState.Checked Then
					Acnt = Acnt + 1
					If AsthDt(0) = "" Then
						AsthDt(0) = Format(mdate, "dd/MM/yyyy")
					End If
				End If
				
				If (Xhmer(I).CheckState = System.Windows.Forms.CheckState.Checked And Xasth(I).CheckState = System.Windows.Forms.CheckState.Unchecked) And Acnt <> 0 Then
					AsthDt(1) = Format(System.DateTime.FromOADate(mdate.ToOADate - 1), "dd/MM/yyyy")
					SaveAsth(AsthDt, Acnt, Penth)
					Acnt = 0
					AsthDt(0) = ""
					AsthDt(1) = ""
				End If
				mdate = System.DateTime.FromOADate(mdate.ToOADate + 1)
			End If
		Next I
		' A run still open after the last day is passed with an empty end date, which SaveAsth
		' replaces with the month's last day.
		If Acnt <> 0 Then
			SaveAsth(AsthDt, Acnt, Penth)
		End If
		
	End Sub
	
	Private Sub SaveAsth(ByRef Adate() As String, ByRef Acnt As Byte, ByVal Penth As Boolean)
		If Adate(1) = "" Then
			' The end date is GetMaxMonthDay's result, then the month padded to two digits (3
			' becomes 03), then the year.
			Adate(1) = GetMaxMonthDay(Val(KinDt.Ketos.Text), Val(KinDt.Kmonth.Text)) & "/" & New String("0", 2 - Len(Trim(KinDt.Kmonth.Text))) & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text
		End If
		' Runs of more than three days go into the first free slot of KdtAsth 0 to 2 (dates in
		' KasthDt 0 to 5), and shorter runs go into KdtAsth 3 to 5 (KasthDt 6 to 11). Free means
		' the value is 0; a run whose group is full is not stored. The value is Acnt, times 1.2
		' when Penth is True, so 4 days give 4.8. Penth is the Boolean parameter here, not the
		' check box.
		If Acnt > 3 Then
			
			If KinDt.KdtAsth(0).Text = 0 Then
				KinDt.KdtAsth(0).Text = Format(Acnt * IIf(Penth, IIf(Penth, 1.2, 1), 1), "##0.0")
				KinDt.KasthDt(0).Text = Adate(0)
				KinDt.KasthDt(1).Text = Adate(1)
			Else
				If KinDt.KdtAsth(1).Text = 0 Then
					KinDt.KdtAsth(1).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
					KinDt.KasthDt(2).Text = Adate(0)
					KinDt.KasthDt(3).Text = Adate(1)
				Else
					If KinDt.KdtAsth(2).Text = 0 Then
						KinDt.KdtAsth(2).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
						KinDt.KasthDt(4).Text = Adate(0)
						KinDt.KasthDt(5).Text = Adate(1)
					End If
				End If
			End If
		Else
			If KinDt.KdtAsth(3).Text = 0 Then
				KinDt.KdtAsth(3).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
				KinDt.KasthDt(6).Text = Adate(0)
				KinDt.KasthDt(7).Text = Adate(1)
			Else
				If KinDt.KdtAsth(4).Text = 0 Then
					KinDt.KdtAsth(4).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
					KinDt.KasthDt(8).Text = Adate(0)
					KinDt.KasthDt(9).Text = Adate(1)
				Else
					If KinDt.KdtAsth(5).Text = 0 Then
						KinDt.KdtAsth(5).Text = Format(Acnt * IIf(Penth, 1.2, 1), "##0.0")
						KinDt.KasthDt(10).Text = Adate(0)
						KinDt.KasthDt(11).Text = Adate(1)
					End If
				End If
			End If
		End If
	End Sub
	
	Private Sub SaveBut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveBut.Click
		Dim I As Byte
		Whmer = ""
		Wadia = ""
		Wasth = ""
		
		' Only the 31 boxes starting at DatPos are encoded, one CheckState digit per day, while
		' all 42 rows of Xora text go into Wores.
		For I = 0 To 41
			If I <= 30 Then
				Whmer = Whmer & Xhmer(I + DatPos).CheckState
				Wadia = Wadia & Xadia(I + DatPos).CheckState
				Wasth = Wasth & Xasth(I + DatPos).CheckState
			End If
			Wores(I, 0) = Xora1(I).Text
			Wores(I, 1) = Xora2(I).Text
			Wores(I, 2) = Xora3(I).Text
			Wores(I, 3) = Xora4(I).Text
		Next I
		' A False result leaves the form open with nothing saved; SaveKin relies on the values
		' CalcErg sets.
		If CalcErg(True) = False Then
			Exit Sub
		End If
		SaveKin()
		Me.Dispose()
	End Sub
	
	Private Function CalcErg(ByVal FixYper As Boolean) As Boolean
		Dim J As Byte
		Dim Xcnt As Byte
		Dim Xfull As Byte
		Dim XcntOr As Byte
		Dim SavDays As Byte
		Dim Day1(1) As Date
		
		Dim XtypesCols As Single
		Dim kDayRes As Single
		Dim XhoursEnh As Single
		Dim Yperorio As Boolean
		Dim XyperFix(1) As Single
		Dim Adate(1) As String
		Dim Moures(1) As Single
		
		Dim OnLine As Boolean = True
		
		XyperErg.Text = "0,0"
		Xyper(0).Text = "0,0"
		Xyper(1).Text = "0,0"
		Xepipl.Text = "0,0"
		Xapus.Text = "0,0"
		Xmo.Text = "0,000000"
		LstWeekDiff = 0
		
		XyperFix(0) = 0
		XyperFix(1) = 0
		XhoursEnh = 0
		kDayRes = 0
		XtypesCols = 0
		EnhmPos = 0
		
		CalcAllHours()
		' With FixYper set, the 60-slot W arrays are cleared here; SaveKin later merges and packs
		' whatever they hold.
		If FixYper = True Then
			For J = 0 To 59
				Wday(J) = 0
				Wtypes(J) = 0
				Wyapo(J) = ""
				Wyeos(J) = ""
				Woapo(J) = ""
				Woeos(J) = ""
				Wrepo(J) = ""
			Next J
		End If
		
		Xdays(0) = 0
		Xdays(1) = 0
		Xores(0) = 0
		Xores(1) = 0
		Xcnt = 0
		Xfull = 0
		XcntOr = 0
		SavDays = 0
		Day1(0) = System.DateTime.FromOADate(CDate("01/" & Trim(KinDt.Kmonth.Text) & "/" & KinDt.Ketos.Text).ToOADate() - DatPos - 1) ' the day before the beginning of week - 1 day
		For J = 0 To 41
			If Xhmer(J).CheckState = System.Windows.Forms.CheckState.Checked And Xhmer(J).Enabled = True Then
				SavDays = SavDays + 1
			End If
			If J <= 30 Then
				Wlins(J) = ""
			End If
		Next J
		' Xdays(2) is not reset in this function, so its current value is added to the count of
		' checked enabled days.
		SavDays = SavDays + Xdays(2)
		
		' SavDays becomes the value shown in Week. In February, 23 or more gives 6. Otherwise the
		' Byte assignment rounds SavDays/5 + 0.51, so 22 gives 4.91 -> 5, 26 gives 5.71 -> 6 and
		' 15 gives 3.
		Xfull = 1
		If Val(KinDt.Kmonth.Text) = 2 And SavDays >= 23 Then
			SavDays = 6
		Else
			If SavDays Mod 5 <> 0 Or SavDays >= 20 Then 'kana sunolikws 6 mera (problima istorias)
				SavDays = SavDays / 5 + 0.51
			Else
				SavDays = SavDays / 5
			End If
		End If
		If SavDays < 5 Then
			Xfull = 0
		End If
		Yperorio = (SavDays <= 5 Or KinDt.IypalOrom.SelectedIndex = 2)
		' Wmo keeps its value between calls and is derived only when it is 0. An Ihours index up
		' to 8 is used directly, a higher index i gives i-8+0.5 (10 gives 2.5), and otherwise the
		' value is 20/3.
		If Wmo = 0 Then
			If Yperorio = True Then
				Select Case KinDt.Ihours.SelectedIndex
					Case 0 To 8
						Wmo = KinDt.Ihours.SelectedIndex
					Case Else
						Wmo = KinDt.Ihours.SelectedIndex - 8 + 0.5
				End Select
			Else
				Wmo = 20 / 3
			End If
			Xmo.Text = Format(Wmo, "#0.000000")
		End If
		For J = 0 To 41
			If Xhmer(J).CheckState = System.Windows.Forms.CheckState.Checked And Xhmer(J).Enabled = True Then
				If Xadia(J).CheckState = System.Windows.Forms.CheckState.Unchecked And Xasth(J).CheckState = System.Windows.Forms.CheckState.Unchecked Then
					Xdays(0) = Xdays(0) + 1
				End If
				
				If Xasth(J).CheckState = System.Windows.Forms.CheckState.Checked Then
					Xdays(1) = Xdays(1) + 1
				End If
				' Xores(0) sums the hours of all non-Xadia days, and Xores(1) sums the same hours
				' capped at Wmo per day, so with Wmo 8 a 9-hour day adds 9 and 8.
				If Xadia(J).CheckState = System.Windows.Forms.CheckState.Unchecked Then
					Xores(0) = Xores(0) + Xhours(J, 0)
					If Xhours(J, 0) > Wmo Then
						Xores(1) = Xores(1) + Wmo
					Else
						Xores(1) = Xores(1) + Xhours(J, 0)
					End If
				End If
			End If
		Next J
		
		If Xdays(0) <> 0 Then
			' Xcnt becomes 1 when the capped hours fall short of the full daily amount by less
			' than one hour per day. Example with 8: 22 days and 170 hours give 176-170=6 < 22, so
			' Xcnt is 1; 150 hours give 26 >= 22, so Xcnt is 0.
			If (((Xdays(0) + Xdays(1)) * IIf(Yperorio = True, 8, 6.6666667)) - Xores(1)) >= (Xdays(0) + Xdays(1)) Then
				Xcnt = 0
			Else
				Xcnt = 1
				Wmo = IIf(Yperorio = True, 8, 6.6666667)
				Xmo.Text = Format(Wmo, "#0.000000")
			End If
		End If
		If (Xfull = 1 Or SavDays >= 3) And Xcnt = 1 And KinDt.IypalOrom.SelectedIndex <> 2 Then
			XcntOr = 1
		End If
		' These check boxes and Week decide which branch SaveKin takes.
		Full.CheckState = Xfull
		Plhres.CheckState = Xcnt
		Penth.CheckState = XcntOr
		Week.Text = SavDays
		CalcYper(Day1, Yperorio, FixYper, XyperFix, Xcnt, XhoursEnh, kDayRes, XtypesCols, Moures, Xfull, OnLine, Adate)

		ApotLbl.Text = "Ημερες Εργ.: " & Xdays(0) & " - " & "Ασθενεια: " & Xdays(1) & " - " & "Ωρες Εργ.: " & Format(Xores(0), "##0.00") & " - " & "Ωρες ωραρίου: " & Format(Xores(1), "##0.00")
		If MasterCode = True Then
			ApotLbl.Text = ApotLbl.Text & " - " & "Ω.T.Ε.: " & Format(WlstWeekHours(0) / 10000, "##0.0000")
		End If
		' The smaller of kDayRes and XtypesCols is subtracted from the larger and then set to 0,
		' so 3.5 and 1.0 give 2.5 and 0.
		If kDayRes > XtypesCols Then
			kDayRes = kDayRes - XtypesCols
			XtypesCols = 0
		Else
			XtypesCols = XtypesCols - kDayRes
			kDayRes = 0
		End If
		Xyper(0).Text = Format(XyperFix(0), "##0.0")
		Xyper(1).Text = Format(XyperFix(1), "##0.0")
		XyperErg.Text = Format(XhoursEnh, "##0.0")
		Xepipl.Text = Format(kDayRes, "##0.0")
		Xapus.Text = Format(XtypesCols, "##0.0")
		' OnLine starts as True, and SaveBut_Click saves only if it is still True here.
		CalcErg = OnLine

	End Function
End Class
