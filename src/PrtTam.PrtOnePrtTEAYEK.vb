' Formats one detail row of a per-employee report from the current recordset row and the movement
' record Prtkin, then sends it to the print form Prt. The caller keeps the group keys (Ocomp,
' Oypo, Oapod), the row counter Aa, the line count LinNo and the running totals Sums between
' calls, all passed ByRef. When a group key changes, the earlier group's totals and a new company
' heading are printed before the row. Otherwise ChgPage_PrtTEAYEK is called first. Amounts are
' handled as integer hundredths and divided by 100 only for display.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Public Class PrtTam
	Inherits System.Windows.Forms.Form

	Private Sub PrtOne_PrtTEAYEK(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As Recordset, ByRef	Prtkin As Lbprog.Kinrec, ByRef K As Byte, ByRef Sums() As Integer, ByRef LinNo As Short, ByRef L As Byte, ByRef Ocomp As String, ByRef Oypo As String, ByRef Oapod As Byte, ByRef Aa As Short)
		Dim Sum As Integer

		' The first row found sets up the print form once, and later calls skip this because
		' RowFnd stays True.
		If Not RowFnd Then
			Prt.MdiParent = Main
			Prt.Show()
			Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt", "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα")
		End If
		RowFnd = True
		' And binds tighter than Or, so the SumYpo checkbox only gates the field 5 comparison,
		' while a change in field 4 or field 0, or an empty Ocomp, always starts a new group.
		If Oapod <> RstRslt.Fields(4).Value Or Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked Or Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value Then
			PrtSums_PrtTEAYEK(Prt, Sums, LinNo, RstRslt, Prtkin, K, L)
			PrtComp_PrtTEAYEK(Prt, RstRslt, Prtkin, K, LinNo, L)
			Ocomp = RstRslt.Fields(0).Value
			Oypo = RstRslt.Fields(5).Value
			Oapod = RstRslt.Fields(4).Value
			Aa = 0
		Else
			ChgPage_PrtTEAYEK(Prt, LinNo, RstRslt, Prtkin, K, L)
		End If
		' Aa is right-aligned in four columns, so Aa = 7 gives "   7 ".
		Aa = Aa + 1
		Lin = Space(4 - Len(CStr(Aa))) & Aa & " "
		' TamPos selects a 10-character slice of field 10 and a 5-character slice of field 11,
		' padded to 16. For TamPos = 1 these are characters 11–20 and 6–10.
		Lin = Lin & Mid(RstRslt.Fields(10).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(11).Value, TamPos * 5 + 1, 5) & Space(16 - Len(Mid(RstRslt.Fields(10).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(11).Value, TamPos * 5 + 1, 5)))
		Lin = Lin & Mid(RstRslt.Fields(10).Value, 1, 10) & Mid(RstRslt.Fields(11).Value, 1, 5)
		Lin = Lin & Space(37 - Len(Lin))
		Lin = Lin & RstRslt.Fields(13).Value & Space(15 - Len(RstRslt.Fields(13).Value))
		Lin = Lin & RstRslt.Fields(6).Value & Space(31 - Len(RstRslt.Fields(6).Value))
		Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 10) & Space(11 - Len(Mid(RstRslt.Fields(7).Value, 1, 10)))
		Lin = Lin & Mid(RstRslt.Fields(8).Value, 1, 10) & Space(11 - Len(Mid(RstRslt.Fields(8).Value, 1, 10)))
		Lin = Lin & Mid(RstRslt.Fields(9).Value, 1, 10) & Space(11 - Len(Mid(RstRslt.Fields(9).Value, 1, 10)))
		' The slice length is FldLen(0), reduced by 50 when the serial number ends in the listed
		' digits. It is padded to 21 columns.
		Lin = Lin & Mid(RstRslt.Fields(12).Value, Lbmodule.Codes(1).FldStart(0), Lbmodule.Codes(1).FldLen(0) - IIf(VB.Right(Lbmodule.Appl.SerialNo, 5) = "51482", 50, 0)) & Space(21 - Len(Mid(RstRslt.Fields(12).Value, Lbmodule.Codes(1).FldStart(0), Lbmodule.Codes(1).FldLen(0) - IIf(VB.Right(Lbmodule.Appl.SerialNo, 5) = "51482", 50, 0))))
		Sum = Prtkin.Khmeres + (Prtkin.KdtAsth(0) + Prtkin.KdtAsth(1) + Prtkin.KdtAsth(2) + Prtkin.KdtAsth(3) + Prtkin.KdtAsth(4) + Prtkin.KdtAsth(5)) * 100
		' The days column shows Kdays only for Kapod 0 or 6. Text longer than six characters
		' becomes asterisks.
		If Prtkin.Kapod = 0 Or Prtkin.Kapod = 6 Then
			Wstr = Format(Prtkin.Kdays, "##0")
		Else
			Wstr = "0"
		End If
		If Len(Wstr) > 6 Then Wstr = StrDup(6, "*")
		Wstr = Space(6 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr & " "
		If Prtkin.IeisfTekm = 1 And Prtkin.Ktekm(I) = 1 Then
			Select Case Prtkin.IypalOrom
				Case 0, 1
					If Prtkin.Kdays <> 0 And (Prtkin.Kapod = 0 Or Prtkin.Kapod > 3) Then
						Wstr = Format(Prtkin.Iklash * (Prtkin.Kdays / 100), "###,##0.00")
					Else
						Wstr = Format(Prtkin.Iklash * (Prtkin.Khmeres / 100000), "###,##0.00")
					End If
				Case 2
					Wstr = Format(Prtkin.Iklash * ((Prtkin.Khour / 100# + Prtkin.KhrAsth(0) + Prtkin.KhrAsth(1) + Prtkin.KhrAsth(2) + Prtkin.KhrAsth(3) + Prtkin.KhrAsth(4) + Prtkin.KhrAsth(5)) / 6667), "###,##0.00")
			End Select
			' The formatted amount is parsed back and scaled to hundredths, so it keeps the
			' two-decimal rounding.
			Sum = CSng(Wstr) * 100
		Else
			Sum = Prtkin.Kmisthos + Prtkin.Kprim + Prtkin.Kanadrom + Prtkin.KprosDoro + Prtkin.Kaxia3 + Prtkin.Kepidoma + Prtkin.Kisol
			' K is ByRef, so the caller's K is left at 30 after this loop.
			For K = 0 To 29
				Sum = Sum + Prtkin.Ksposo(K, 0) + Prtkin.Ksposo(K, 1)
				If K <= 11 Then Sum = Sum + Prtkin.Kaxia(K)
				If K <= 4 Then If Prtkin.KepAsf(K) = 1 Then Sum = Sum + Prtkin.KepidAxia(K)
			Next
		End If
		Sums(0) = Sums(0) + Sum
		' For example, Sum = 123456 formats as "1,234.56" and is padded to nine characters.
		' Anything wider becomes nine asterisks.
		Wstr = Format(Sum / 100, "###,##0.00")
		If Len(Wstr) > 9 Then Wstr = StrDup(9, "*")
		Wstr = Space(9 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr & " "
		Sum = Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1) + Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
		Sums(1) = Sums(1) + Sum
		' Padding before the next amount is 20 spaces when Kbarea(I) is nonzero, 10 when it is
		' zero and IorioAsf is 0, and none otherwise.
		If Prtkin.Kbarea(I) = 0 Then
			If Prtkin.IorioAsf = 0 Then Lin = Lin & Space(10)
		Else
			Lin = Lin & Space(20)
		End If
		Wstr = Format(Sum / 100, "##,##0.00")
		If Len(Wstr) > 9 Then Wstr = StrDup(9, "*")
		Wstr = Space(9 - Len(Wstr)) & Wstr
		Lin = Lin & Wstr
		' The row is padded to 183 columns plus 10 per CheckState step (Checked = 1), which leaves
		' room for the optional column.
		Lin = Lin & Space(183 + CShort(PrtErgEisf.CheckState) * 10 - Len(Lin))
		If PrtErgEisf.CheckState = System.Windows.Forms.CheckState.Checked Then
			Sum = Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)
			Wstr = Format(Sum / 100, "##,##0.00")
			If Len(Wstr) > 9 Then Wstr = StrDup(9, "*")
			Wstr = Space(9 - Len(Wstr)) & Wstr
			Lin = Lin & " " & Wstr
		End If
		' The second argument chains fields 0 and 1, then fields 2–4 with field 3 zero-padded to
		' two digits, in blocks of 47 columns. Fields 0 and 5 are added only when SumYpo is
		' unchecked.
		Prt.PutLine(Lin & "0    ", RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) & IIf(SumYpo.CheckState = System.Windows.Forms.CheckState.Unchecked, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & Space(10 - Len(RstRslt.Fields(5).Value)), ""))
		LinNo = LinNo + 1
	End Sub
End Class
