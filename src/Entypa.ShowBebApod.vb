' Draws an employee's annual pay certificate onto a copy of a template image in Pict0, using the
' figures already in Beb plus rows read through MisCon. The routine first works out the net pay
' and sizes the form and scroll bars to the image. It then moves allowance amounts out of the
' salary and severance totals, and these changes are written back into Beb's arrays. Next it loads
' the employee row into RstRslt2. When YpalOrom is 0 it fills the column layout, adding
' benefit-in-kind rows from ErgAuto, a paid/unpaid split from ErgPlhr and Kins, and prior-year
' figures from LbEktyp.CalcAllPrev; otherwise it writes a text statement whose amounts are also
' passed through Olografos. RstRslt3 and RstRslt1 must already be open, and RstRslt2 and RstRslt4
' must be closed on entry, because this routine opens and closes those two itself.
Imports VB = Microsoft.VisualBasic
Imports ADODB
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Entypa
	Inherits System.Windows.Forms.Form
    Private Sub ShowBebApod()

		' RstRelat is opened only for months that have no ErgPlhr rows, and it is closed inside
		' the same month's pass, so the next month can open it again.
		Dim RstRelat As New ADODB.Recordset
		Dim SSmisthm As Integer
		Dim SSoga As Integer
		Dim Afm As Integer
		Dim PartSapod As Integer
		Dim Dummy As Integer
		Dim MySplhr As Integer
		Dim Mon As Byte
		Dim RecOk As Boolean
		Dim Mysapod As Integer
		Dim AutOk1 As Integer
		Dim EkMikt As Byte
		Dim AutotelNew As String
		Dim AutnewAix As String
		Dim AutnewEapob As String
		Dim AutoTim As Integer
		Dim PosPrev(1) As Integer
		' CalcAllPrev fills KeepCum. Index 0 is drawn in the gross column, 1 in both contribution
		' columns, 2 in the column shown only when Done2020 is False, 3 beside Sfmy and 4 beside
		' SeisfAll.
		Dim KeepCum(6) As Integer
		' Despite its name, this is True for every year from 2018 on. It selects the newer layout:
		' shifted coordinates, a smaller font for the amount rows, and no column at x 987/1012.
		Dim Done2020 As Boolean = (Letos(0) >= 2018)
		' The certificate's figures are the members of Beb (BebeRec, Entypa.ShowOikN105.vb), which ZeroBeb and
		' ShowOneBeb fill. These names are Beb's own arrays, so what this routine changes in them lands
		' in Beb; Splhr, the net pay, is worked out below.
		Dim Sapod() As Integer = Beb.Sapod, StamPer() As String = Beb.StamPer, StamEisf(,) As Integer = Beb.StamEisf, Sxart() As Integer = Beb.Sxart, Soga() As Integer = Beb.Soga, Sfmy() As Integer = Beb.Sfmy
		Dim SepidPer() As String = Beb.SepidPer, SepidAxia(,) As Integer = Beb.SepidAxia, SepidAsf() As Byte = Beb.SepidAsf, SepidEisf() As Integer = Beb.SepidEisf, SepidNomos() As String = Beb.SepidNomos
		Dim Aapod() As Long = Beb.Aapod, AtamEisf(,) As Long = Beb.AtamEisf, Afmy() As Long = Beb.Afmy, AeisfAll() As Long = Beb.AeisfAll, Aetos() As Integer = Beb.Aetos
		Dim SeisfAll As Integer = Beb.SeisfAll, Speriod As String = Beb.Speriod, Splhr As Integer


		'Σύνολο Αποδοχών
		Splhr = Sapod(0) - StamEisf(0, 0) - StamEisf(1, 0) - StamEisf(2, 0) - StamEisf(3, 0) - Sxart(0) - Soga(0) - Sfmy(0) - SeisfAll
		' Temp(0) holds the template for the column layout and Temp(1) the one for the text
		' statement. The image is cloned, so drawing never touches the template itself.
		If YpalOrom = 0 Then
			Pict0.Image = Temp(0).Image.Clone
		Else
			Pict0.Image = Temp(1).Image.Clone
		End If

		'New Start Here 04/10/2018
		If System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width = 800 Then
			' On an 800-pixel-wide primary screen the form aims for a smaller page area than the
			' 1250×700 used otherwise. In both cases, if the main client area cannot hold that
			' size plus the form's offset on both sides, the form takes the main client size minus
			' twice that offset.
			If MainClWid > (762.3333333333334 + VScroll.Width + 2 * Me.Left + 16) Then
				Me.Width = 762.3333333333334 + VScroll.Width + 16
			Else
				Me.Width = MainClWid - 2 * Me.Left
			End If
			If MainClHei > (1090 + HScroll.Height + Tools.Height + 2 * Me.Top + 16) Then
				Me.Height = 1090 + HScroll.Height + Tools.Height + 16
			Else
				Me.Height = MainClHei - 2 * Me.Top
			End If
		Else
			If MainClWid > (1250 + VScroll.Width + 2 * Me.Left + 16) Then
				Me.Width = 1250 + VScroll.Width + 16
			Else
				Me.Width = MainClWid - 2 * Me.Left
			End If
			If MainClHei > (700 + HScroll.Height + Tools.Height + 2 * Me.Top + 16) Then
				Me.Height = 700 + HScroll.Height + Tools.Height + 16
			Else
				Me.Height = MainClHei - Me.Top * 2
			End If
		End If
		'Αν το πλάτος φόρμας είναι μεγαλύτερο από το πλάτος σέλιδου
		If Me.Width > Pict0.Width + VScroll.Width + 5 Then Me.Width = Pict0.Width + VScroll.Width + 5
		' Height is then reset from the picture, whatever was chosen above. Both sides are finally
		' kept 20 below MainClWid/MainClHei.
		Me.Height = Pict0.Height + HScroll.Height + 10
		If Me.Width >= MainClWid Then Me.Width = MainClWid - 20
		If Me.Height >= MainClHei Then Me.Height = MainClHei - 20

		' A WinForms scroll bar can only reach Maximum − LargeChange + 1, so adding LargeChange −
		' 1 lets Value run exactly up to the overhang. Example: Pict0.Width 1250, Frame.Width 900,
		' LargeChange 100 give Maximum 449 and a top Value of 350, which equals 1250 − 900.
		HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
		HScroll.Minimum = 0
		HScroll.Value = 0
		VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
		VScroll.Minimum = 0
		VScroll.Value = 0

		' For each allowance flagged in SepidAsf, a share of the severance contribution
		' StamEisf(J,1) is moved onto SepidEisf, in proportion to the allowance's severance-side
		' amount. Example: StamEisf(J,1)=1000, SepidAxia(I,1)=2000 and Sapod(1)=10000 give
		' Mysapod=200, so SepidEisf gains 200 and StamEisf(J,1) drops to 800. The step is skipped
		' when Sapod(1) is 0, which avoids dividing by zero.
		For I = 0 To 1
			If SepidAsf(I) = 1 Then
				If Sapod(1) <> 0 Then
					Mysapod = RoundNum(StamEisf(J, 1) * (SepidAxia(I, 1) / Sapod(1)), 0)
					SepidEisf(I) = SepidEisf(I) + Mysapod
					StamEisf(J, 1) = StamEisf(J, 1) - Mysapod
				End If
			End If
		Next I

		' The allowances are removed from the salary and severance totals only after the loop
		' above, because that loop divides by the unreduced Sapod(1). These arrays are Beb's own,
		' so running the routine twice on the same Beb would subtract the allowances again.
		Sapod(0) = (Sapod(0) - SepidAxia(0, 0)) - SepidAxia(1, 0)
		Sapod(1) = (Sapod(1) - SepidAxia(0, 1)) - SepidAxia(1, 1)

		' When RstRslt3 field 8 is 1, Sxart(0) is recomputed from the reduced Sapod(0), and
		' Soga(0) is set to one fifth of it. Example: Sapod(0)=1000000 and XarPos(0)=120 give
		' 1000000×240/10000=24000, so Soga(0) becomes 4800. For a YpalOrom other than 0, 4 or 5,
		' Sxart keeps its value but Soga is still recomputed from it.
		If RstRslt3.Fields(8).Value = 1 Then
			If YpalOrom = 0 Then
				Sxart(0) = RoundNum((Sapod(0) * ((XarPos(0) * 2) / 10000)), 0)
			Else
				Select Case YpalOrom
					Case 4
						Sxart(0) = RoundNum((Sapod(0) * ((XarPos(2) * 2) / 10000)), 0)
					Case 5
						Sxart(0) = RoundNum((Sapod(0) * (XarPos(1) / 10000)), 0)
				End Select
			End If
			Soga(0) = RoundNum(Sxart(0) / 5, 0)
		End If

		' Chr(255) in MinDt and Chr(0) in MaxDt are treated as unset. They fall back to 1 January
		' and 31 December of Letos(0), in the yyyymmdd form that the Mid calls below slice.
		If MinDt = VB.Chr(255) Then MinDt = Letos(0) & "0101"
		If MaxDt = VB.Chr(0) Then MaxDt = Letos(0) & "1231"


		' The company code is the 10 characters of Lrec that start at RecCnt, and single quotes
		' are doubled in both keys. The field order fixes the indexes used below: 0–2 the names, 3
		' Eafm, 4–7 the address parts, 8 Edoy, 9 the Codes description, 10 the phone, 11 Eamk and
		' 12 EypalOrom.
		RstRslt2.Open("Select Eepon,Eonoma,EonomPat,Eafm,Eodos,Earithm,Epolh,Etk," & _
		"Edoy,(Select Cline From Codes Where Ccode='01'+Ergaz.Eeidik) As Eidik,Ethl1,Eamk,EypalOrom" & _
		" From Ergaz Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Ecode='" & Replace(Oecode, "'", "''") & "'", _
		MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
		' When no employee row matches, nothing is drawn, but RstRslt2 is still closed at the end.
		If RstRslt2.RecordCount > 0 Then

			If YpalOrom = 0 Then
				Pict0.Font = FontChangeBold(Pict0.Font, False)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)


				' Y positions are written as a base divided by 15, with a fixed offset added or
				' taken away when Done2020 is True. Example: the name row is at 1470/15=98, or at
				' 1770/15=118 with Done2020.
				CurrentX = 51
				CurrentY = (1470 + IIf(Done2020, 300, 0)) / 15
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt3.Fields(0).Value)) & " " & RstRslt3.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				CurrentX = 783
				' With Done2020 the period is drawn at a fixed y of 95 instead of on the name's
				' row.
				If Done2020 Then CurrentY = 95

				' For MinDt "20230101" and MaxDt "20231231" this draws "01/01", a gap, then
				' "31/12/2023". Only the end date carries the year.
				Graphics.FromImage(Pict0.Image).DrawString(VB.Mid(MinDt, 7, 2) & "/" & VB.Mid(MinDt, 5, 2) & "         " & VB.Mid(MaxDt, 7, 2) & "/" & VB.Mid(MaxDt, 5, 2) & "/" & VB.Mid(MaxDt, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				CurrentX = 53
				CurrentY = (2150 + IIf(Done2020, 300, 0)) / 15
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 2.7)
				CurrentX = 53
				CurrentY = (2780 + IIf(Done2020, 300, 0)) / 15
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt3.Fields(3).Value)) & " " & Trim(System.Convert.ToString(RstRslt3.Fields(4).Value)) & " " & Trim(System.Convert.ToString(RstRslt3.Fields(5).Value)) & " " & Trim(System.Convert.ToString(RstRslt3.Fields(6).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentX = 53
				CurrentY = (3430 + IIf(Done2020, 300, 0)) / 15
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				' The employee identity fields share one row, and the address parts, phone (field
				' 10) and Edoy (field 8) share the next.
				CurrentY = (4700 + IIf(Done2020, 80, 0)) / 15
				CurrentX = 67
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(0).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 384
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(1).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 630
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(2).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 841
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(3).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 1080
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(11).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = (5350 + IIf(Done2020, 80, 0)) / 15
				CurrentX = 53
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(4).Value)) & " " & Trim(System.Convert.ToString(RstRslt2.Fields(5).Value)) & " " & Trim(System.Convert.ToString(RstRslt2.Fields(6).Value)) & " " & Trim(System.Convert.ToString(RstRslt2.Fields(7).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 748
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(10).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 1017
				Graphics.FromImage(Pict0.Image).DrawString(Trim(System.Convert.ToString(RstRslt2.Fields(8).Value)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)

				CurrentY = (6980 - IIf(Done2020, 100, 0)) / 15
				CurrentX = 393
				' Each StamPer(n) holds up to three 8-character slices: characters 1–8 go on this
				' row, 9–16 on the next and 17–24 on the third. The four columns are the four
				' contribution indexes 0–3.
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(0), 1, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 453
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(1), 1, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 527
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(2), 1, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 592
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(3), 1, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = (7180 - IIf(Done2020, 100, 0)) / 15
				CurrentX = 394
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(0), 9, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 463
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(1), 9, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 527
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(2), 9, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 592
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(3), 9, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = (7330 - IIf(Done2020, 100, 0)) / 15
				CurrentX = 397
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(0), 17, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 463
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(1), 17, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 527
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(2), 17, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 592
				Graphics.FromImage(Pict0.Image).DrawString(Trim(VB.Mid(StamPer(3), 17, 8)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 5 - IIf(Done2020, 2, 0))

				CurrentY = (7850 - IIf(Done2020, 400, 0)) / 15
				CurrentX = 50
				' The label comes from the row's EypalOrom (field 12), not from the YpalOrom
				' variable that chose the layout.
				If RstRslt2.Fields(12).Value = 4 Then
					Graphics.FromImage(Pict0.Image).DrawString("Αμοιβές Δ.Σ.", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Else
					Graphics.FromImage(Pict0.Image).DrawString("Μισθός", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End If
				CurrentX = 263
				' Amounts are stored in cents. Each one is formatted with two decimals and
				' left-padded with spaces to a fixed width, so the columns line up on the right.
				' Example: Sapod(0)=123456789 formats to 12 characters and gets one leading space
				' to reach 13. A formatted value longer than the width would hand Space a negative
				' count, which it rejects.
				Wstr = Trim(VB.Format(Sapod(0) / 100, "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				CurrentX = (5900 - IIf(Done2020, 300, 0)) / 15
				' The x positions follow the same base/15 rule. Example: column 0 sits at
				' 5900/15≈393.3, or at 5600/15≈373.3 with Done2020.
				Wstr = Trim(VB.Format(StamEisf(0, 0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (6800 - IIf(Done2020, 440, 0)) / 15

				Wstr = Trim(VB.Format(StamEisf(1, 0) / 100, "######0.00"))
				Wstr = Space(10 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (7800 - IIf(Done2020, 240, 0)) / 15
				Wstr = Trim(VB.Format(StamEisf(2, 0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (8750 - IIf(Done2020, 220, 0)) / 15
				Wstr = Trim(VB.Format(StamEisf(3, 0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (10200 - IIf(Done2020, 300, 0)) / 15
				Wstr = Trim(VB.Format(Sxart(0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (11550 - IIf(Done2020, 300, 0)) / 15
				Wstr = Trim(VB.Format(Soga(0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				' Work holds the total deductions for the salary row: the four contributions plus
				' Sxart and Soga. The net column then shows Sapod(0) minus Work.
				Work = StamEisf(0, 0) + StamEisf(1, 0) + StamEisf(2, 0) + StamEisf(3, 0) + Sxart(0) + Soga(0)

				CurrentX = (12250 + IIf(Done2020, 80, 0)) / 15
				Wstr = Trim(VB.Format(Work / 100, "#####0.00"))
				Wstr = Space(10 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				CurrentX = 923
				Wstr = Trim(VB.Format((Sapod(0) - Work) / 100, "#####0.00"))
				Wstr = Space(9 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)


				If Not Done2020 Then
					CurrentX = 987
					' Dividing cents by (100 − PosEkp/100) both converts to currency and scales up
					' by the PosEkp factor. Example: Sfmy(0)=98000 and PosEkp=150 give
					' 98000/98.5≈994.92.
					Wstr = Trim(VB.Format(Sfmy(0) / (100 - (PosEkp / 100)), "######0.00"))
					Wstr = Space(9 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End If

				CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15

				Wstr = Trim(VB.Format(Sfmy(0) / 100, "####0.00"))
				Wstr = Space(9 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				' The SeisfAll column is filled only for years from 2012 on, and only when the
				' amount is not zero.
				If SeisfAll <> 0 And Letos(0) >= 2012 Then
					CurrentX = 1169
					Wstr = Trim(VB.Format(SeisfAll / 100, "####0.00"))
					Wstr = Space(9 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End If
				' Each non-zero Aapod(I) gets its own row, 24 units below the previous one. Once
				' CurrentY reaches 640, the row moves down a further 24.
				For I = 0 To 6
					If Aapod(I) <> 0 Then
						CurrentY = CurrentY + 25 - 1
						If CurrentY >= 640 Then CurrentY = CurrentY + 25 - 1
						Pict0.Font = FontChangeSize(Pict0.Font, 5 - IIf(Done2020, 2, 0))
						CurrentX = 53
						Graphics.FromImage(Pict0.Image).DrawString("Αναδρομικά " & Str(Aetos(I)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = 263
						Wstr = Trim(VB.Format(Aapod(I) / 100, "##,###,##0.00"))
						Wstr = Space(13 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						Pict0.Font = FontChangeSize(Pict0.Font, 3)
						CurrentX = (5900 - IIf(Done2020, 300, 0)) / 15
						Wstr = Trim(VB.Format(AtamEisf(0, I) / 100, "####0.00"))
						Wstr = Space(8 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = (6800 - IIf(Done2020, 440, 0)) / 15
						Wstr = Trim(VB.Format(AtamEisf(1, I) / 100, "######0.00"))
						Wstr = Space(10 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						CurrentX = (7800 - IIf(Done2020, 240, 0)) / 15
						Wstr = Trim(VB.Format(AtamEisf(2, I) / 100, "####0.00"))
						Wstr = Space(8 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = (8750 - IIf(Done2020, 220, 0)) / 15
						Wstr = Trim(VB.Format(AtamEisf(3, I) / 100, "####0.00"))
						Wstr = Space(8 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						' The deduction total for these rows has no Sxart or Soga part. It is
						' drawn at 12400/15 rather than the 12250/15 used for the salary row.
						Work = AtamEisf(0, I) + AtamEisf(1, I) + AtamEisf(2, I) + AtamEisf(3, I)

						CurrentX = (12400 - IIf(Done2020, 80, 0)) / 15
						Wstr = Trim(VB.Format(Work / 100, "#####0.00"))
						Wstr = Space(10 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						CurrentX = 923
						Wstr = Trim(VB.Format((Aapod(I) - Work) / 100, "#####0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						If Not Done2020 Then
							CurrentX = 987
							Wstr = Trim(VB.Format(Afmy(I) / (100 - (PosEkp / 100)), "######0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If


						CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
						Wstr = Trim(VB.Format(Afmy(I) / 100, "####0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						CurrentX = 1169
						Wstr = Trim(VB.Format(AeisfAll(I) / 100, "####0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					End If
				Next I

				' These counters must start at zero here, because AutOk1 is added into the grand
				' total further down whether or not any ErgAuto rows exist.
				EkMikt = 0
				AutOk1 = 0
				AutotelNew = ""
				AutnewAix = ""
				AutnewEapob = ""
				AutoTim = 0

				'Αν έχει ηλεκτρικά αμάξια που του παραχωρήθηκαν
				RstRslt4.Open("Select * From ErgAuto Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Right(AutDat1,4)=" & Letos(0) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Left(Eafm,9)='" & Replace(VB.Left(RstRslt2.Fields(3).Value, 9), "'", "''") & "') Order By AutPer,AutDat1", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				' The query matches ErgAuto rows for the same company whose AutDat1 ends in
				' Letos(0). It ties employee codes together through the first 9 characters of
				' Eafm, so rows under other codes with the same Eafm prefix are included too.
				If RstRslt4.RecordCount > 0 Then
					' Rows whose field 2 is not blank are merged with the adjacent rows that share
					' the same field 2 text. The merged line uses the first row's start date, the
					' last row's end date and the sum of field 6. Only adjacent rows merge, so the
					' grouping depends on the query's Order By.
					Do
						CurrentY = CurrentY + (23 / 1.5)
						Pict0.Font = FontChangeSize(Pict0.Font, 2.5)
						If Trim(RstRslt4.Fields(2).Value) <> "" Then
							CurrentX = 53
							Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt4.Fields(2).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						Else
							CurrentX = 53
							Graphics.FromImage(Pict0.Image).DrawString("Παροχή σε είδος ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If
						If Trim(RstRslt4.Fields(2).Value) <> "" Then
							AutotelNew = ""
							AutnewAix = ""
							AutnewEapob = ""
							AutoTim = 0
							AutotelNew = Trim(RstRslt4.Fields(2).Value)
							AutnewAix = RstRslt4.Fields(3).Value
							Do
								' Only merged rows feed AutOk1, the amount later added into the
								' grand total. Rows with a blank field 2 are drawn but not added
								' to it.
								AutOk1 = AutOk1 + RstRslt4.Fields(6).Value
								AutoTim = AutoTim + RstRslt4.Fields(6).Value
								AutnewEapob = RstRslt4.Fields(4).Value
								RstRslt4.MoveNext()
								If RstRslt4.EOF Then
									' At EOF the cursor is moved back onto the last row, so field
									' 2 can still be read below.
									RstRslt4.MoveLast()
									Exit Do
								Else
									If Trim(RstRslt4.Fields(2).Value) <> AutotelNew Then
										' Stepping back one row leaves the cursor on the group's
										' last row, so the MoveNext at the bottom of the outer
										' loop lands on the next group's first row.
										RstRslt4.MovePrevious()
										Exit Do
									End If
								End If
							Loop
						End If
						CurrentY = CurrentY + 10
						If Trim(RstRslt4.Fields(2).Value) <> "" Then
							CurrentX = 53
							' Dates are stored as ddmmyyyy, so "01032023" prints as "01/03/2023".
							' The value from field 5 is printed without decimals.
							Wstr = Mid(AutnewAix, 1, 2) & "/" & Mid(AutnewAix, 3, 2) & "/" & Mid(AutnewAix, 5, 4) & "-" & Mid(AutnewEapob, 1, 2) & _
							"/" & Mid(AutnewEapob, 3, 2) & "/" & Mid(AutnewEapob, 5, 4) & _
							"-Αξια:" & VB.Format(RstRslt4.Fields(5).Value / 100, "###,##0")
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 5 - IIf(Done2020, 2, 0))
							CurrentX = 263
							Wstr = Trim(VB.Format(AutoTim / 100, "##,###,##0.00"))
							Wstr = Space(13 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 3)
							CurrentX = 921
							Wstr = Trim(VB.Format(AutoTim / 100, "####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						Else
							' A row with a blank field 2 is printed on its own, with its own dates
							' and its own field 6 amount.
							CurrentX = 53
							Wstr = Mid(RstRslt4.Fields(3).Value, 1, 2) & "/" & Mid(RstRslt4.Fields(3).Value, 3, 2) & "/" & Mid(RstRslt4.Fields(3).Value, 5, 4) & _
							"-" & Mid(RstRslt4.Fields(4).Value, 1, 2) & "/" & Mid(RstRslt4.Fields(4).Value, 3, 2) & "/" & Mid(RstRslt4.Fields(4).Value, 5, 4)
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 5 - IIf(Done2020, 2, 0))
							CurrentX = 263
							Wstr = Trim(VB.Format(RstRslt4.Fields(6).Value / 100, "##,###,##0.00"))
							Wstr = Space(13 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 3)
							CurrentX = 921
							Wstr = Trim(VB.Format(RstRslt4.Fields(6).Value / 100, "####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If
						EkMikt = EkMikt + 1
						' EkMikt counts printed lines. The loop stops after the fourth line, or
						' after the fifth when Done2020 is True, and any rows beyond that are
						' neither drawn nor added to AutOk1.
						If EkMikt > (3 + IIf(Done2020, 1, 0)) Then Exit Do
						RstRslt4.MoveNext()
						If RstRslt4.EOF Then Exit Do
					Loop
				End If
				RstRslt4.Close()

				'Αν έχει καταβληθέισες αποδοχες για ένα η περισότερα μήνα του προηγούμενου έτους
				RecOk = False
				RstRslt4.Open("Select Sum(Pplhr) From ErgPlhr Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Petos=" & Letos(0) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Left(Eafm,9)='" & Replace(VB.Left(RstRslt2.Fields(3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				' A SQL SUM over no rows returns NULL, so a DBNull result leaves RecOk False, just
				' as a zero or negative total does.
				If Not IsDBNull(RstRslt4.Fields(0).Value) Then RecOk = RstRslt4.Fields(0).Value > 0
				RstRslt4.Close()

				If RecOk Then
					'Loading the Ekkremodikes
					PartSapod = 0
					' PartSapod adds up, month by month, the Pplhr amounts recorded in ErgPlhr.
					' For a month with no ErgPlhr rows, it takes the net amount CalcAdoSums
					' derives from that month's Kins rows instead.
					For Mon = 1 To 12
						RstRslt4.Open("Select Ccode,Ecode,Pplhr From ErgPlhr Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Petos=" & Letos(0) & " And Pmon=" & Mon & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Left(Eafm,9)='" & Replace(VB.Left(RstRslt2.Fields(3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
						If RstRslt4.RecordCount > 0 Then
							RstRslt4.MoveFirst()
							Do
								PartSapod = PartSapod + RstRslt4.Fields(2).Value
								RstRslt4.MoveNext()
								If RstRslt4.EOF Then Exit Do
							Loop
						Else
							' Kins rows count only when Kapod is 0 to 8, with 10 also allowed when
							' Letos(0) is 2020.
							RstRelat.Open("Select * From Kins Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And" & _
								" Ecode In (Select Ecode From Ergaz Where Ccode='" & _
								Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Left(Eafm,9)='" & _
								Replace(VB.Left(RstRslt2.Fields(3).Value, 9), "'", "''") & "') And Ketos=" & _
							Letos(0) & " And Kmonth=" & Mon & " And Kapod In (0,1,2,3,4,5,6,7,8" & IIf(Letos(0) = 2020, ",10)", ")"), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
							If RstRelat.RecordCount > 0 Then
								RstRelat.MoveFirst()

								Do
									' Of what CalcAdoSums is given, only MySplhr is read
									' afterward. Each Kins row contributes its MySplhr to
									' PartSapod.
									CalcAdoSums(RstRelat, False, SSmisthm, SSoga, MySplhr,
									Dummy, Dummy, Dummy, Afm)
									PartSapod = PartSapod + MySplhr
									RstRelat.MoveNext()
									If RstRelat.EOF Then Exit Do
								Loop

							End If
							RstRelat.Close()
						End If
						RstRslt4.Close()
					Next Mon
					' There are four cases. A PartSapod of 0 or less draws nothing. A PartSapod
					' above 1 and different from Splhr is split into paid and unpaid rows. A
					' PartSapod equal to Splhr draws nothing. A PartSapod of exactly 1 shows the
					' whole amount as unpaid.
					If PartSapod > 0 Then
						If PartSapod > 1 Then
							If PartSapod <> Splhr Then
								' Sfmy(0) is split in the ratio PartSapod/Splhr. Example:
								' Splhr=1000000, PartSapod=600000 and Sfmy(0)=100000 give
								' PosPrev(1)=60000, and PosPrev(0) is the same share of
								' Sfmy(0)×100/(100−PosEkp/100).
								PosPrev(0) = RoundNum((Sfmy(0) * 100) / (100 - (PosEkp / 100)) * (PartSapod / Splhr), 0)
								PosPrev(1) = RoundNum(Sfmy(0) * (PartSapod / Splhr), 0)

								CurrentY = CurrentY + (38 / 3) + 2
								CurrentX = 50
								Graphics.FromImage(Pict0.Image).DrawString("Καταβληθείσες Αποδοχές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

								Pict0.Font = FontChangeSize(Pict0.Font, 3)
								CurrentX = 921
								' The paid amount is PartSapod plus its share of Sfmy(0) and of
								' SeisfAll. In the example above that is 660000 plus 0.6×SeisfAll.
								Wstr = Trim(VB.Format(((PartSapod + PosPrev(1)) + (SeisfAll * (PartSapod / Splhr))) / 100, "#####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

								Pict0.Font = FontChangeSize(Pict0.Font, 3)
								If Not Done2020 Then
									CurrentX = 1033
									Wstr = Trim(VB.Format(PosPrev(0) / 100, "####0.00"))
									Wstr = Space(9 - Len(Wstr)) & Wstr
									Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
								End If
								CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
								Wstr = Trim(VB.Format(PosPrev(1) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
								CurrentX = 1168
								Wstr = Trim(VB.Format(RoundNum((SeisfAll) * (PartSapod / Splhr), 0) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


								CurrentY = CurrentY + (23 / 2.3) + 2
								CurrentX = 50
								Graphics.FromImage(Pict0.Image).DrawString("Μη Καταβληθείσες Αποδοχές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

								Pict0.Font = FontChangeSize(Pict0.Font, 3)
								CurrentX = 921
								' The unpaid amount is the remainder of Splhr plus the rest of
								' Sfmy(0) and of SeisfAll. In the example it is
								' 400000+100000+0.4×SeisfAll−60000, so the two rows together add
								' up to Splhr+Sfmy(0)+SeisfAll.
								Wstr = Trim(VB.Format(((Splhr - PartSapod + Sfmy(0) + (SeisfAll * ((Splhr - PartSapod) / Splhr))) - PosPrev(1)) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


								Pict0.Font = FontChangeSize(Pict0.Font, 3)
								If Not Done2020 Then
									CurrentX = 1012
									Wstr = Trim(VB.Format(((Sfmy(0) * 100) / (100 - (PosEkp / 100)) - PosPrev(0)) / 100, "####0.00"))
									Wstr = Space(9 - Len(Wstr)) & Wstr
									Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
								End If

								CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
								Wstr = Trim(VB.Format((Sfmy(0) - PosPrev(1)) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
								CurrentX = 1168
								Wstr = Trim(VB.Format((SeisfAll * ((Splhr - PartSapod) / Splhr)) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							End If
						Else

							' In this case the whole of Splhr+Sfmy(0)+SeisfAll is reported as
							' unpaid.
							CurrentY = CurrentY + 26 + 2
							CurrentX = 50
							Graphics.FromImage(Pict0.Image).DrawString("Μη Καταβληθείσες Αποδοχές", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 4)
							CurrentX = 921
							Wstr = Trim(VB.Format((Splhr + Sfmy(0) + SeisfAll) / 100, "#####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							Pict0.Font = FontChangeSize(Pict0.Font, 4)
							If Not Done2020 Then
								CurrentX = 1012
								Wstr = Trim(VB.Format((Sfmy(0) * 100) / (100 - (PosEkp / 100)) / 100, "####0.00"))
								Wstr = Space(9 - Len(Wstr)) & Wstr
								Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							End If
							CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
							Wstr = Trim(VB.Format(Sfmy(0) / 100, "####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							CurrentX = 1168
							Wstr = Trim(VB.Format(SeisfAll / 100, "####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If
					End If
				End If

				' KeepCum is zeroed because the grand totals below always add its entries in, even
				' when CalcAllPrev is not called.
				KeepCum(0) = 0
				KeepCum(1) = 0
				KeepCum(2) = 0
				KeepCum(3) = 0
				KeepCum(4) = 0
				KeepCum(5) = 0
				KeepCum(5) = 0

				'Σύνολο Αποδοχών Προηγόυμενου Έτους-Σύνολο Παρούσας περιόδου
				RstRslt4.Open("Select Sum(PproPlhr) From ErgPlhr Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Petos=" & Letos(0) & " And Ecode In (Select Ecode From Ergaz Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Left(Eafm,9)='" & Replace(VB.Left(RstRslt2.Fields(3).Value, 9), "'", "''") & "')", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

				If RstRslt4.RecordCount > 0 And Not IsDBNull(RstRslt4.Fields(0).Value) Then
					If RstRslt4.Fields(0).Value > 0 Then

						' Arguments: the company code, the first 9 characters of Eafm, the year,
						' PosEkp and the summed PproPlhr. KeepCum is an array, so whatever the
						' callee stores in its elements is what gets drawn below.
						Call LbEktyp.CalcAllPrev(Trim(VB.Mid(Lrec, RecCnt, 10)), VB.Left(RstRslt2.Fields(3).Value, 9), Letos(0), PosEkp, RstRslt4.Fields(0).Value, KeepCum)

						' The row sits about 42.7 below the previous one, and it is pulled back by
						' 30 when that would reach 708.
						CurrentY = CurrentY + (32 / 0.75)
						If CurrentY >= 708 Then CurrentY = CurrentY - 30
						CurrentX = 50
						Graphics.FromImage(Pict0.Image).DrawString("Καταβλ.Αποδοχές Προηγ.Ετους", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						Pict0.Font = FontChangeSize(Pict0.Font, 3)
						CurrentX = 263
						Wstr = Trim(VB.Format(KeepCum(0) / 100, "##,###,##0.00"))
						Wstr = Space(13 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						Pict0.Font = FontChangeSize(Pict0.Font, 3)

						CurrentX = (5915 - IIf(Done2020, 300, 0)) / 15
						Wstr = Trim(VB.Format(KeepCum(1) / 100, "####0.00"))
						Wstr = Space(8 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						' The prior-year row has one deduction figure, so KeepCum(1) appears in
						' both the first contribution column and the total deductions column.
						CurrentX = (12275 + IIf(Done2020, 180, 0)) / 15
						Wstr = Trim(VB.Format(KeepCum(1) / 100, "##,###0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						Pict0.Font = FontChangeSize(Pict0.Font, 3)
						CurrentX = 921
						Wstr = Trim(VB.Format((KeepCum(0) - KeepCum(1)) / 100, "#####0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						Pict0.Font = FontChangeSize(Pict0.Font, 3)

						If Not Done2020 Then
							CurrentX = 1012
							Wstr = Trim(VB.Format(KeepCum(2) / 100, "######0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If

						CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
						Wstr = Trim(VB.Format(KeepCum(3) / 100, "####0.00"))
						Wstr = Space(9 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						If KeepCum(4) <> 0 And Letos(0) >= 2012 Then
							CurrentX = 1168
							Wstr = Trim(VB.Format(KeepCum(4) / 100, "####0.00"))
							Wstr = Space(9 - Len(Wstr)) & Wstr
							Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						End If

					End If
				End If
				RstRslt4.Close()

				Pict0.Font = FontChangeSize(Pict0.Font, 5 - IIf(Done2020, 2, 0))
				CurrentY = (10000 - IIf(Done2020, 400, 0)) / 15
				CurrentX = 263

				' The grand total row adds the current salary, all seven retro amounts, the
				' benefit-in-kind total AutOk1 and the prior-year gross KeepCum(0).
				Wstr = Trim(VB.Format((Sapod(0) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6) + AutOk1 + KeepCum(0)) / 100, "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				CurrentX = (5900 - IIf(Done2020, 300, 0)) / 15
				' Only the first contribution column includes the prior-year KeepCum(1). The other
				' three add the current and retro amounts only.
				Wstr = Trim(VB.Format((StamEisf(0, 0) + AtamEisf(0, 0) + AtamEisf(0, 1) + AtamEisf(0, 2) + AtamEisf(0, 3) + AtamEisf(0, 4) + AtamEisf(0, 5) + AtamEisf(0, 6) + KeepCum(1)) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (6800 - IIf(Done2020, 440, 0)) / 15
				Wstr = Trim(VB.Format((StamEisf(1, 0) + AtamEisf(1, 0) + AtamEisf(1, 1) + AtamEisf(1, 2) + AtamEisf(1, 3) + AtamEisf(1, 4) + AtamEisf(1, 5) + AtamEisf(1, 6)) / 100, "#####0.00"))
				Wstr = Space(10 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (7800 - IIf(Done2020, 240, 0)) / 15
				Wstr = Trim(VB.Format((StamEisf(2, 0) + AtamEisf(2, 0) + AtamEisf(2, 1) + AtamEisf(2, 2) + AtamEisf(2, 3) + AtamEisf(2, 4) + AtamEisf(2, 5) + AtamEisf(2, 6)) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (8750 - IIf(Done2020, 220, 0)) / 15
				Wstr = Trim(VB.Format((StamEisf(3, 0) + AtamEisf(3, 0) + AtamEisf(3, 1) + AtamEisf(3, 2) + AtamEisf(3, 3) + AtamEisf(3, 4) + AtamEisf(3, 5) + AtamEisf(3, 6)) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (10200 - IIf(Done2020, 300, 0)) / 15
				Wstr = Trim(VB.Format(Sxart(0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = (11550 - IIf(Done2020, 300, 0)) / 15
				Wstr = Trim(VB.Format(Soga(0) / 100, "####0.00"))
				Wstr = Space(8 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				' Work is the sum of every deduction drawn above: the current contributions, all
				' retro contributions, KeepCum(1), Sxart(0) and Soga(0).
				Work = StamEisf(0, 0) + StamEisf(1, 0) + StamEisf(2, 0) + StamEisf(3, 0) + AtamEisf(0, 0) + AtamEisf(0, 1) + AtamEisf(0, 2) + AtamEisf(0, 3) + AtamEisf(0, 4) + AtamEisf(0, 5) + AtamEisf(0, 6) + AtamEisf(1, 0) + AtamEisf(1, 1) + AtamEisf(1, 2) + AtamEisf(1, 3) + AtamEisf(1, 4) + AtamEisf(1, 5) + AtamEisf(1, 6) + AtamEisf(2, 0) + AtamEisf(2, 1) + AtamEisf(2, 2) + AtamEisf(2, 3) + AtamEisf(2, 4) + AtamEisf(2, 5) + AtamEisf(2, 6) + AtamEisf(3, 0) + AtamEisf(3, 1) + AtamEisf(3, 2) + AtamEisf(3, 3) + AtamEisf(3, 4) + AtamEisf(3, 5) + AtamEisf(3, 6) + KeepCum(1) + Sxart(0) + Soga(0)
				CurrentX = (12250 + IIf(Done2020, 80, 0)) / 15
				Wstr = Trim(VB.Format((Work) / 100, "###,###0.00"))
				Wstr = Space(10 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				CurrentX = 923
				Wstr = Trim(VB.Format(((Sapod(0) + Aapod(0) + Aapod(1) + Aapod(2) + Aapod(3) + Aapod(4) + Aapod(5) + Aapod(6) + AutOk1) - Work + KeepCum(0)) / 100, "#####0.00"))
				Wstr = Space(9 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				If Not Done2020 Then
					CurrentX = 987
					' KeepCum(2) is already in cents, so it is divided by 100. The Sfmy/Afmy sum
					' goes through the same PosEkp divisor as the rows above.
					Wstr = Trim(VB.Format((KeepCum(2) / 100) + ((Sfmy(0) + Afmy(0) + Afmy(1) + Afmy(2) + Afmy(3) + Afmy(4) + Afmy(5) + Afmy(6)) / (100 - (PosEkp / 100))), "######0.00"))
					Wstr = Space(9 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End If

				CurrentX = (16200 - IIf(Done2020, 600, 0)) / 15
				Wstr = Trim(VB.Format((Sfmy(0) + Afmy(0) + Afmy(1) + Afmy(2) + Afmy(3) + Afmy(4) + Afmy(5) + Afmy(6) + KeepCum(3)) / 100, "####0.00"))
				Wstr = Space(9 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 1169
				' The SeisfAll column total adds the current amount, the retro amounts and the
				' prior-year KeepCum(4), with no year check.
				Wstr = Trim(VB.Format((SeisfAll + AeisfAll(0) + AeisfAll(1) + AeisfAll(2) + AeisfAll(3) + AeisfAll(4) + AeisfAll(5) + AeisfAll(6) + KeepCum(4)) / 100, "####0.00"))
				Wstr = Space(9 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


				'Αποζημίωση Απόλυσης
				Pict0.Font = FontChangeSize(Pict0.Font, 3)
				' StamEisf(.,1) was already reduced by the allowance shares moved out at the
				' start, so the severance row shows contributions without those shares.
				If Sapod(1) <> 0 Then
					CurrentY = 790
					CurrentX = 50
					Graphics.FromImage(Pict0.Image).DrawString("Αποζημίωση Απόλυσης", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

					CurrentX = 320
					Wstr = Trim(VB.Format(Sapod(1) / 100, "##,###,##0.00"))
					Wstr = Space(13 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

					Work = StamEisf(0, 1) + StamEisf(1, 1) + StamEisf(2, 1) + StamEisf(3, 1)

					CurrentX = 450
					Wstr = Trim(VB.Format(Work / 100, "##,###,##0.00"))
					Wstr = Space(13 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

					CurrentX = 547
					Wstr = Trim(VB.Format((Sapod(1) - Work) / 100, "##,###,##0.00"))
					Wstr = Space(13 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

					CurrentX = 643
					Wstr = Trim(VB.Format(Sfmy(1) / 100, "##,###,##0.00"))
					Wstr = Space(13 - Len(Wstr)) & Wstr
					Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End If

				' Allowance rows have fixed positions: I=0 at 12170/15≈811.3 and I=1 at
				' 12540/15=836. A row is drawn only when its period text is not blank and its two
				' amounts add up to more than zero.
				For I = 0 To 1
					'Print επιδόματα
					If Trim(SepidPer(I)) <> "" And (SepidAxia(I, 0) + SepidAxia(I, 1)) > 0 Then
						CurrentY = (11800 + (((I + 1) * (370)))) / 15
						CurrentX = 50
						Graphics.FromImage(Pict0.Image).DrawString(SepidPer(I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = 200
						Graphics.FromImage(Pict0.Image).DrawString(Mid(SepidNomos(I), 1, 12), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = 320
						Wstr = Trim(VB.Format((SepidAxia(I, 0) + SepidAxia(I, 1)) / 100, "##,###,##0.00"))
						Wstr = Space(13 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = 450
						Wstr = Trim(VB.Format(SepidEisf(I) / 100, "##,###,##0.00"))
						Wstr = Space(13 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						CurrentX = 547
						Wstr = Trim(VB.Format(((SepidAxia(I, 0) + SepidAxia(I, 1)) - SepidEisf(I)) / 100, "##,###,##0.00"))
						Wstr = Space(13 - Len(Wstr)) & Wstr
						Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					End If
				Next I

				CurrentY = 860
				CurrentX = 320
				' The total row at 860 adds severance and each allowance whose two amounts add up
				' to more than zero. Its deductions and tax cover the severance side only.
				Wstr = Trim(VB.Format(((Sapod(1) + IIf(SepidAxia(0, 0) + SepidAxia(0, 1) > 0, SepidAxia(0, 0) + SepidAxia(0, 1), 0) + IIf(SepidAxia(1, 0) + SepidAxia(1, 1) > 0, SepidAxia(1, 0) + SepidAxia(1, 1), 0)) / 100), "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Work = StamEisf(0, 1) + StamEisf(1, 1) + StamEisf(2, 1) + StamEisf(3, 1)

				CurrentX = 450
				Wstr = Trim(VB.Format(Work / 100, "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 547
				Wstr = Trim(VB.Format(((Sapod(1) + IIf(SepidAxia(0, 0) + SepidAxia(0, 1) > 0, SepidAxia(0, 0) + SepidAxia(0, 1), 0) + IIf(SepidAxia(1, 0) + SepidAxia(1, 1) > 0, SepidAxia(1, 0) + SepidAxia(1, 1), 0)) - Work) / 100, "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 640
				Wstr = Trim(VB.Format(Sfmy(1) / 100, "##,###,##0.00"))
				Wstr = Space(13 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
			Else
				' For every YpalOrom other than 0 the certificate is text: header fields from
				' RstRslt3, then the payee, then amounts in digits and in words.
				Pict0.Font = FontChangeSize(Pict0.Font, 6)

				CurrentY = 140
				CurrentX = 200
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = CurrentY + (16 / 3) + 20
				CurrentX = 200
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 6)
				CurrentY = CurrentY + (22 / 3) + 20
				CurrentX = 200
				Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt3.Fields(3).Value) & " " & Trim(RstRslt3.Fields(4).Value) & " " & Trim(RstRslt3.Fields(5).Value) & " Τηλ." & Trim(RstRslt3.Fields(6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 6)
				CurrentY = CurrentY + (16 / 3) + 20
				CurrentX = 200
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(7).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = CurrentY + (16 / 3) + 20
				CurrentX = 200
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 6)
				CurrentY = CurrentY + (250 / 3) + 35

				' A heading is drawn only for YpalOrom 3, 4, 5 or 6; any other value leaves that
				' line blank.
				Select Case YpalOrom
					Case 3
						CurrentX = 60
						Graphics.FromImage(Pict0.Image).DrawString("ΑΜΟΙΒΗΣ ΠΟΥ ΚΑΤΑΒΛΗΘΗΚΕ ΣΕ ΕΛΕΥΘΕΡΟ ΕΠΑΓΓΕΛΜΑΤΙΑ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					Case 4
						CurrentX = 68
						Graphics.FromImage(Pict0.Image).DrawString("ΑΜΟΙΒΩΝ ΑΠΟ ΜΙΣΘΟΥΣ ΜΕΛΩΝ ΔΙΟΙΚΗΤΙΚΟΥ ΣΥΜΒΟΥΛΙΟΥ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					Case 5
						CurrentX = 60
						Graphics.FromImage(Pict0.Image).DrawString("       ΑΜΟΙΒΗΣ ΠΟΥ ΚΑΤΑΒΛΗΘΗΚΕ ΣΕ ΤΡΙΤΟΥΣ       ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					Case 6
						CurrentX = 60
						Graphics.FromImage(Pict0.Image).DrawString("   ΑΜΟΙΒΗΣ ΠΟΥ ΚΑΤΑΒΛΗΘΗΚΕ ΓΙΑ ΕΡΓΑΣΙΕΣ ΦΑΣΟΝ   ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End Select
				Pict0.Font = FontChangeSize(Pict0.Font, 6)
				CurrentY = CurrentY + +(250 / 3) + 22
				CurrentX = 267
				Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt2.Fields(0).Value) & " " & Trim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				CurrentY = CurrentY + (10 / 3) + 35
				CurrentX = 167
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentX = 467
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(8).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				CurrentY = CurrentY + (10 / 3) + 25
				CurrentX = 260
				Graphics.FromImage(Pict0.Image).DrawString(CStr(Letos(0)), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				Pict0.Font = FontChangeSize(Pict0.Font, 6)
				CurrentX = 380

				Select Case YpalOrom
					Case 3, 6
						Graphics.FromImage(Pict0.Image).DrawString("αμοιβή για των υπηρεσίων που μας πρόσφερε", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					Case 4
						Graphics.FromImage(Pict0.Image).DrawString("σαν μισθό μέλους διοικητικου συμβουλίου", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
					Case 5
						Graphics.FromImage(Pict0.Image).DrawString("αμοιβή για την έκτακτη υπηρεσία που μας πρόσφερε", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				End Select

				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentY = CurrentY + (10 / 3) + 20
				CurrentX = 67
				Wstr = Trim(VB.Format(Sapod(0) / 100, "###,##0.00"))
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				' The text drawn in parentheses is whatever Wstr holds after Olografos returns for
				' that amount in cents.
				Call Olografos(Wstr, Sapod(0))
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentX = 187
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

				'Αν βρέθηκαν αυτοκίνητα τα οποία και παραχωρήθηκαν
				EkMikt = 0
				' Unlike the column layout, this query matches the exact Oecode rather than the
				' Eafm prefix. Its rows are merged the same way, but they are not added to AutOk1.
				RstRslt4.Open("Select * From ErgAuto Where Ccode='" & Replace(Trim(VB.Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Ecode='" & Replace(Oecode, "'", "''") & "' And Right(AutDat1,4)=" & Letos(0), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
				If RstRslt4.RecordCount > 0 Then

					Pict0.Font = FontChangeSize(Pict0.Font, 4)
					CurrentY = CurrentY - (14 / 3)
					CurrentX = 67
					Graphics.FromImage(Pict0.Image).DrawString("Οχήματα που παραχωρήθηκαν ή ενοίκια που καταβλήθηκαν", Pict0.Font, Brushes.Black, CurrentX, CurrentY)

					Do
						If Trim(RstRslt4.Fields(2).Value) <> "" Then
							AutotelNew = ""
							AutnewAix = ""
							AutnewEapob = ""
							AutoTim = 0
							AutotelNew = Trim(RstRslt4.Fields(2).Value)
							AutnewAix = RstRslt4.Fields(3).Value
							Do
								AutoTim = AutoTim + RstRslt4.Fields(6).Value
								AutnewEapob = RstRslt4.Fields(4).Value
								RstRslt4.MoveNext()
								If RstRslt4.EOF Then
									RstRslt4.MoveLast()
									Exit Do
								Else
									If Trim(RstRslt4.Fields(2).Value) <> AutotelNew Then
										RstRslt4.MovePrevious()
										Exit Do
									End If
								End If
							Loop
						End If

						If Trim(RstRslt4.Fields(2).Value) <> "" Then
							CurrentX = 67
							Graphics.FromImage(Pict0.Image).DrawString(Trim(RstRslt4.Fields(2).Value) & " " & Mid(AutnewAix, 1, 2) & "/" & Mid(AutnewAix, 3, 2) & "/" & Mid(AutnewAix, 5, 4) & "-" & Mid(AutnewEapob, 1, 2) & "/" & Mid(AutnewEapob, 3, 2) & "/" & Mid(AutnewEapob, 5, 4) & " Εργοστασιακή Αξια Οχήματος:" & VB.Format(RstRslt4.Fields(5).Value / 100, "###,##0") & " Αναλογούν Εισόδημα:" & VB.Format(AutoTim / 100, "###,##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						Else
							CurrentX = 67
							Graphics.FromImage(Pict0.Image).DrawString("Παροχή  " & Mid(RstRslt4.Fields(3).Value, 1, 2) & "/" & Mid(RstRslt4.Fields(3).Value, 3, 2) & "/" & Mid(RstRslt4.Fields(3).Value, 5, 4) & "-" & Mid(RstRslt4.Fields(4).Value, 1, 2) & "/" & Mid(RstRslt4.Fields(4).Value, 3, 2) & "/" & Mid(RstRslt4.Fields(4).Value, 5, 4) & " Αναλογούν Εισόδημα:" & VB.Format(RstRslt4.Fields(6).Value / 100, "###,##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

						End If
						CurrentY = CurrentY + 16
						EkMikt = EkMikt + 1
						' The loop stops after three printed lines.
						If EkMikt > 2 Then Exit Do
						RstRslt4.MoveNext()
						If RstRslt4.EOF Then Exit Do
					Loop
				End If
				RstRslt4.Close()

				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				' The deduction block starts at a fixed y of 673, whatever the height of the
				' vehicle list above it.
				CurrentY = 673
				CurrentX = 200
				Wstr = Trim(VB.Format((StamEisf(0, 0) + StamEisf(1, 0) + StamEisf(2, 0) + StamEisf(3, 0)) / 100, "###,##0.00"))
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Call Olografos(Wstr, (StamEisf(0, 0) + StamEisf(1, 0) + StamEisf(2, 0) + StamEisf(3, 0)))
				CurrentX = 303
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentY = CurrentY + (42 / 3) + 20
				CurrentX = 200
				Wstr = Trim(VB.Format(Sfmy(0) / 100, "###,##0.00"))
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Call Olografos(Wstr, Sfmy(0))
				CurrentX = 303
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentY = CurrentY + (40 / 3) + 20
				CurrentX = 200
				Wstr = Trim(VB.Format(Sxart(0) / 100, "###,##0.00"))
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Call Olografos(Wstr, Sxart(0))
				CurrentX = 303
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentY = CurrentY + (42 / 3) + 15
				CurrentX = 200
				Wstr = Trim(VB.Format(Soga(0) / 100, "###,##0.00"))
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Call Olografos(Wstr, Soga(0))
				CurrentX = 303
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				CurrentY = CurrentY + (32 / 3) + 15
				CurrentX = 267
				Wstr = Trim(VB.Format(SeisfAll / 100, "###,##0.00"))
				CurrentX = 200
				Wstr = Space(12 - Len(Wstr)) & Wstr
				Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Call Olografos(Wstr, SeisfAll)
				CurrentX = 303
				Pict0.Font = FontChangeSize(Pict0.Font, 4)
				Graphics.FromImage(Pict0.Image).DrawString("(" & Trim(Wstr) & ")", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				Pict0.Font = FontChangeSize(Pict0.Font, 4)

				CurrentY = CurrentY + (100 / 3) + 10
				CurrentX = 480
				Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				' The routine steps RstRslt1 back one row to read the current record, and the
				' MoveNext at the end returns it to where it was. At EOF, MoveLast followed by
				' MoveNext leaves it at EOF again.
				If RstRslt1.EOF Then
					RstRslt1.MoveLast()
				Else
					RstRslt1.MovePrevious()
				End If

				If RstRslt1.Fields.Count > 2 Then
					' The month list is drawn only when Sfmy(0) is not zero and at least one of
					' the last two fields of RstRslt1 holds data.
					If Sfmy(0) <> 0 And Not (IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value) And IsDBNull(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value)) Then
						CurrentY = CurrentY + (136 / 3) + 20
						Pict0.Font = FontChangeSize(Pict0.Font, 4)
						For I = 0 To 11
							' The fourth-from-last field holds twelve 12-character amounts and the
							' second-from-last twelve 8-character ddmmyyyy dates, one for each
							' month. Example: for I=2 the amount is characters 25–36 and the date
							' characters 17–24. A month is listed only when its flag in Speriod is
							' "1" and its amount is not zero.
							If Mid(Speriod, I + 1, 1) = "1" And Val(Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), (I * 12) + 1, 12)) <> 0 Then
								CurrentY = CurrentY + (38 / 3) + 20
								' Even-indexed months get extra spacing of about 11.3.
								If (I Mod 2 = 0) Then
									CurrentY = CurrentY + (4 / 3) + 10
								End If
								CurrentX = 307
								Graphics.FromImage(Pict0.Image).DrawString(Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value), (I * 12) + 1, 12) & "        " & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), (I * 8) + 1, 2) & "/" & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), (I * 8) + 3, 2) & "/" & Mid(CStr(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value), (I * 8) + 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
							End If
						Next I
					End If
				End If
				RstRslt1.MoveNext()
			End If
		End If
		' RstRslt2 is closed on every path so that the next call can open it again.
		RstRslt2.Close()

	End Sub

End Class
