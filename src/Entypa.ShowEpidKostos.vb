' Renders one page of a report into the image of Pict0 by copying a template image, drawing header
' text from RstRslt3 and a letter chosen by Lapo, then walking RstRslt1. Consecutive rows that
' share field 1 form a group, and their Kin figures are summed into three column slots chosen by
' year and month. ShowEpidKostos drives the loop and page breaks, PrtOne_ShowEpidKostos draws one
' group as two text lines and adds it to the page totals indexed by RecPg, and
' PrtSums_ShowEpidKostos prints those totals. The bookmark and carried totals stored for RecPg + 1
' let the next page resume where this one stopped, so pages must be rendered in order.
Option Strict Off
Option Explicit On

Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Draws page RecPg, leaving RstRslt1 on the first row not yet shown, or at EOF.
	''' </summary>
	Private Sub ShowEpidKostos()
		
		' Each array holds one running total per column slot 0 to 2 for the current group; I4
		' selects the slot.
		Dim Tdays(2) As Integer
		Dim Tapod(2) As Integer
		Dim Teisf(2) As Integer
		Dim Tepid(2) As Integer
		
		' Asfal2 holds the trimmed group key (field 1) of the group being read; Asfal1 keeps field
		' 5 as it was at page start, so a change of field 5 can end the page.
		Dim Asfal1, Asfal2 As String
		Asfal2 = Trim(CStr(RstRslt1.Fields(1).Value))
		Asfal1 = Trim(CStr(RstRslt1.Fields(5).Value))
		
		' Set when the page ends because field 5 changed; the next page then starts its totals and
		' row count from zero instead of carrying them over.
		Dim Oloklir As Boolean
		Oloklir = False
		
		
		I = 0
		Do 
			Tdays(I) = 0
			Tapod(I) = 0
			Teisf(I) = 0
			Tepid(I) = 0
			I = I + 1
		Loop Until I > 2
		' Drawing goes onto a clone, so the template in Temp(1) stays blank for later pages.
		Pict0.Image = CType(Temp(1).Image.Clone(), Image)
		' Maximum includes LargeChange - 1 because a scroll bar can only reach Maximum -
		' LargeChange + 1; e.g. width 1200, frame 800, LargeChange 100 gives Maximum 499 and a
		' reachable value of 400, exactly the hidden width.
		HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
		HScroll.Minimum = 0
		HScroll.Value = 0
		VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
		VScroll.Minimum = 0
		VScroll.Value = 0
		
		
		Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
		
		CurrentY = 25
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 4)
		CurrentY = 67
		CurrentX = 1200
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt3.Fields(0).Value), 1, 22), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 79
		CurrentX = 1200
		' Field 1 of RstRslt3 is split over two lines, characters 1-22 here and 23-44 below.
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt3.Fields(1).Value), 1, 22), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentY = 92
		CurrentX = 1200
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt3.Fields(1).Value), 23, 22), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 7)
		' Only Lapo values 1, 4, 7 and 10 print a letter, all at the same four positions; any
		' other value leaves them blank.
		Select Case Lapo
			Case 1
				CurrentY = 205
				CurrentX = 600
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("A", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 238
				CurrentX = 727
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("A", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 227
				CurrentX = 797
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("A", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentX = 969
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("A", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 4
				CurrentY = 205
				CurrentX = 600
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("B", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 238
				CurrentX = 727
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("B", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 227
				CurrentX = 797
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("B", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentX = 969
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("B", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 7
				CurrentY = 205
				CurrentX = 600
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 238
				CurrentX = 727
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 227
				CurrentX = 797
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentX = 969
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Γ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
			Case 10
				CurrentY = 205
				CurrentX = 600
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 238
				CurrentX = 727
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentY = 227
				CurrentX = 797
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				CurrentX = 969
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString("Δ", Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		End Select
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 6)
		
		
		' Vertical position of the first detail line; each printed group moves it down.
		CurrentY = 459
		
		' Byte column slot for the current row; it is not reset per row, so a row matching no rule
		' below keeps the previous slot.
		Dim I4 As Byte
		Do 
			' Group totals restart at zero for every group.
			I = 0
			Do 
				Tdays(I) = 0
				Tapod(I) = 0
				Teisf(I) = 0
				Tepid(I) = 0
				I = I + 1
			Loop Until I > 2
			
			' Reads rows until field 1 changes or the data ends; on exit the cursor is already on
			' the next group's first row.
			Do 
				
				Kin.Ccode = CStr(RstRslt1.Fields(0).Value)
				Kin.Ecode = CStr(RstRslt1.Fields(1).Value)
				Kin.Ketos = CShort(RstRslt1.Fields(2).Value)
				Kin.Kmonth = CByte(RstRslt1.Fields(3).Value)
				Kin.Kapod = CByte(RstRslt1.Fields(4).Value)
				
				' Fills Kin for this row's keys, and CalcKinSums then derives the figures summed
				' below.
				Call Lbprog.LoadKinKin(Kin,  False,  False, True, False, False, False, False, False)
				
				Call Lbprog.CalcKinSums(Kin)
				
				' With one year, the slot is the month offset from Lapo, e.g. Lapo 4 and Kmonth 6
				' give slot 2, while rows of another year go to slot 0. With two years,
				' Letos(0)/Lapo goes to slot 0 and Letos(1)/Leos goes to slot 1.
				If Letos(0) = Letos(1) Then
					If (Kin.Ketos = Letos(0)) Then
						If CByte(Kin.Kmonth - Lapo) < 0 Then
							I4 = 0
						Else
							I4 = CByte(Kin.Kmonth - Lapo)
						End If
					Else : I4 = 0
					End If
				Else 
					If Kin.Ketos = Letos(0) And Kin.Kmonth = Lapo Then I4 = 0
					If Kin.Ketos = Letos(1) And Kin.Kmonth = Leos Then I4 = 1
				End If
				
				
				
				
				' Days are counted only for Kapod 0 or 6, while the amounts below count for every
				' row.
				If Kin.Kapod = 0 Or Kin.Kapod = 6 Then Tdays(I4) = Tdays(I4) + Kin.Kdays
				Tapod(I4) = Tapod(I4) + Kin.Sapod + Kin.Kepidoma
				Tepid(I4) = Tepid(I4) + Kin.KepidAx
				I = 0
				' Adds both columns of all 12 KergodAx rows.
				Do 
					Teisf(I4) = Teisf(I4) + Kin.KergodAx(I, 0) + Kin.KergodAx(I, 1)
					I = I + 1
				Loop Until I > 11
				
				RstRslt1.MoveNext()
				If RstRslt1.EOF Then Exit Do
				' Keys are compared trimmed. Asfal2 is updated before leaving, so the next group
				' compares against its own key.
				If Asfal2 <> Trim(CStr(RstRslt1.Fields(1).Value)) Then
					Asfal2 = Trim(CStr(RstRslt1.Fields(1).Value))
					Exit Do
				End If
				
			Loop 
			' A group whose Tepid slots total zero is not printed, counted or added to the page
			' totals.
			If Tepid(0) + Tepid(1) + Tepid(2) <> 0 Then
		Call PrtOne_ShowEpidKostos(Tdays, Tapod, Teisf, Tepid)
				' Saa counts printed groups. After the 1st, 11th and so on the row gets 6.67 more
				' space, and after the 8th, 18th and so on it gets 2 less, on top of the 16.67
				' step and the 6.67 that PrtOne adds.
				If Saa(RecPg) Mod 10 = 1 Then CurrentY = CurrentY + 6.666666666666667
				If Saa(RecPg) Mod 10 = 8 Then CurrentY = CurrentY - 2
				CurrentY = CurrentY + 16.666666666666668
			End If
			If Not RstRslt1.EOF Then
				' The page ends after every tenth group, since Saa carries over between pages, or,
				' when LprtGen is set, as soon as field 5 differs from its value at page start.
				If (Saa(RecPg) Mod 10 = 0 And Saa(RecPg) <> 0) Or (Asfal1 <> Trim(CStr(RstRslt1.Fields(5).Value)) And LprtGen) Then
					' Records which field-5 value this page belonged to, or empty when LprtGen is
					' off.
					Sypo(RecPg) = CStr(IIf(LprtGen, Asfal1, ""))
					Oloklir = Asfal1 <> Trim(CStr(RstRslt1.Fields(5).Value)) And LprtGen
					Exit Do
				End If
			End If
		Loop Until RstRslt1.EOF
		
		
		' Totals are drawn at the end of the data, or whenever this page has counted groups.
		If RstRslt1.EOF Or Saa(RecPg) <> 0 Then
			Call PrtSums_ShowEpidKostos(Oloklir)
			If Not RstRslt1.EOF Then
				' Keeps RecPg + 1 within the page arrays' range.
				If RecPg + 1 < 999 Then
					' The next page resumes from this bookmark, the first row not yet shown.
					RecNos(RecPg + 1) = RstRslt1.Bookmark
					' On an ordinary break the count and totals carry forward as running totals;
					' after a field-5 change they start from zero.
					If Not Oloklir Then
						Saa(RecPg + 1) = Saa(RecPg)
						I = 0
						Do 
							Sdays(RecPg + 1, I) = Sdays(RecPg, I)
							Sapod(RecPg + 1, I) = Sapod(RecPg, I)
							Seisf(RecPg + 1, I) = Seisf(RecPg, I)
							Sepid(RecPg + 1, I) = Sepid(RecPg, I)
							I = I + 1
						Loop Until I > 2
					Else
						Saa(RecPg + 1) = 0
						I = 0
						Do 
							Sdays(RecPg + 1, I) = 0
							Sapod(RecPg + 1, I) = 0
							Seisf(RecPg + 1, I) = 0
							Sepid(RecPg + 1, I) = 0
							I = I + 1
						Loop Until I > 2
					End If
				End If
			End If
		End If
		
		
	End Sub
	''' <summary>
	''' Prints the current group on two lines, reading the last seven fields of RstRslt1 by offset
	''' from Fields.Count, so those columns must stay last and in this order.
	''' </summary>
	Private Sub PrtOne_ShowEpidKostos(ByRef Edays() As Integer, ByRef Eapod() As Integer, ByRef Eeisf() As Integer, ByRef Eepid() As Integer)
		
		' The caller has already moved past the group, so the cursor steps back to its last row;
		' at EOF MoveLast does that, and the MoveNext at the end restores the position.
		If RstRslt1.EOF Then
			RstRslt1.MoveLast()
		Else
			RstRslt1.MovePrevious()
		End If
		Saa(RecPg) = Saa(RecPg) + 1
		' Right-aligns the count in three characters, e.g. 7 gives "  7".
		Wstr = Format(Saa(RecPg), "##0")
		Wstr = New String(" ", 3 - Len(Wstr)) & Wstr
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 5)
		
		CurrentX = 147
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 175
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value), 1, 20), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentX = 270
		' Builds a short date from characters 1-2, 3-4 and 7-8, e.g. "15032024" gives "15/03/24".
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), 1, 2) & "/" & VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), 3, 2) & "/" & VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), 7, 2), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 5)
		
		CurrentX = 315
		' Field Count-3 is split into two 10-character halves, one on each line.
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value), 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentX = 433
		' Finds the first of 12 Ktameio slots equal to "0001" and prints the matching 10-character
		' slice of field Count-7, e.g. slot 2 gives characters 21-30; if no slot matches, nothing
		' is printed.
		I = 0
		Do 
			If Kin.Ktameio(I) = "0001" Then
				System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value), I * 10 + 1, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
				Exit Do
			Else
				I = I + 1
			End If
		Loop Until I > 11
		
		' Moves down to the second line of this group.
		CurrentY = CurrentY + 6.666666666666667
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 5)
		
		CurrentX = 175
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 317
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value), 11, 10), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 4)
		
		CurrentX = 433
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		Pict0.Font =  VB6.FontChangeSize(Pict0.Font, 5)
		
		CurrentX = 489
		' Day counts are right-aligned in six characters.
		Wstr = Trim(Format(Edays(0), "##0"))
		Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 537
		Wstr = Trim(Format(Edays(1), "##0"))
		Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 577
		Wstr = Trim(Format(Edays(2), "##0"))
		Wstr = New String(" ", 6 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 599
		' Amounts are held in hundredths, e.g. 12345 prints as "123.45" right-aligned in ten
		' characters.
		Wstr = Trim(Format(Eapod(0) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 645
		Wstr = Trim(Format(Eapod(1) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 688
		Wstr = Trim(Format(Eapod(2) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 737
		Wstr = Trim(Format(Eeisf(0) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 780
		Wstr = Trim(Format(Eeisf(1) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 820
		Wstr = Trim(Format(Eeisf(2) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 863
		' These three columns add each slot's Eapod and Eeisf figures.
		Wstr = Trim(Format((Eapod(0) + Eeisf(0)) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 905
		Wstr = Trim(Format((Eapod(1) + Eeisf(1)) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 947
		Wstr = Trim(Format((Eapod(2) + Eeisf(2)) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 992
		Wstr = Trim(Format(Eepid(0) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 1039
		Wstr = Trim(Format(Eepid(1) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 1082
		Wstr = Trim(Format(Eepid(2) / 100, "#####0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		CurrentX = 1130
		' The last column adds all three Eepid slots.
		Wstr = Trim(Format((Eepid(0) + Eepid(1) + Eepid(2)) / 100, "######0.00"))
		Wstr = New String(" ", 10 - Len(Wstr)) & Wstr
		System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, System.Drawing.Brushes.Black, CurrentX, CurrentY)
		
		' Adds the group into page RecPg's totals, which PrtSums prints and the caller may carry
		' over to the next page.
		I = 0
		Do 
			Sdays(RecPg, I) = Sdays(RecPg, I) + Edays(I)
			Sapod(RecPg, I) = Sapod(RecPg, I) + Eapod(I)
			Seisf(RecPg, I) = Seisf(RecPg, I) + Eeisf(I)
			Sepid(RecPg, I) = Sepid(RecPg, I) + Eepid(I)
			I = I + 1
		Loop Until I > 2
		' Puts the cursor back on the next group's first row, or past the end when the data is
		' exhausted.
		RstRslt1.MoveNext()
		
	End Sub
End Class
