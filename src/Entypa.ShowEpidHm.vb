Option Strict Off
Option Explicit On

Partial Public Class Entypa
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Draws the totals line of a page at height 712 from the RecPg slots of Sdays, Sapod, Seisf
	''' and Sepid. The grand total and its amount in words are drawn only at end of data or when
	''' YpoChng is set. YpoChng is only read here.
	''' </summary>
	Private Sub PrtSums_ShowEpidKostos(ByRef YpoChng As Boolean)

		CurrentY = 712

		' The grand total is the sum of the three Sepid columns. For example, 10000 + 2550 + 0
		' hundredths prints as "100.00" plus "25.50", giving "125.50", padded on the left to ten
		' characters.
		If RstRslt1.EOF Or YpoChng Then
			CurrentX = 303
			Wstr = Trim(Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2)) / 100, "######0.00"))
			' Left padding makes the numbers right-aligned at a fixed width. A formatted value
			' longer than ten characters would give a negative count, which the String constructor
			' rejects with an exception.
			Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
			Dim g As Graphics = Graphics.FromImage(Pict0.Image)
			g.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
			g.Dispose()
		End If

		CurrentX = 489
		' The day counts are whole numbers padded to six characters, unlike the cents-based
		' amounts that follow.
		Wstr = Trim(Format(Sdays(RecPg, 0), "##0"))
		Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
		Dim g2 As Graphics = Graphics.FromImage(Pict0.Image)
		g2.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g2.Dispose()

		CurrentX = 539
		Wstr = Trim(Format(Sdays(RecPg, 1), "##0"))
		Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
		Dim g3 As Graphics = Graphics.FromImage(Pict0.Image)
		g3.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g3.Dispose()

		CurrentX = 577
		Wstr = Trim(Format(Sdays(RecPg, 2), "##0"))
		Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
		Dim g4 As Graphics = Graphics.FromImage(Pict0.Image)
		g4.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g4.Dispose()

		CurrentX = 599
		' Amounts are stored as integers in hundredths, so 123456 prints as "1234.56" and is then
		' padded to "   1234.56".
		Wstr = Trim(Format(Sapod(RecPg, 0) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g5 As Graphics = Graphics.FromImage(Pict0.Image)
		g5.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g5.Dispose()

		CurrentX = 645
		Wstr = Trim(Format(Sapod(RecPg, 1) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g6 As Graphics = Graphics.FromImage(Pict0.Image)
		g6.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g6.Dispose()

		CurrentX = 688
		Wstr = Trim(Format(Sapod(RecPg, 2) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g7 As Graphics = Graphics.FromImage(Pict0.Image)
		g7.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g7.Dispose()

		CurrentX = 737
		Wstr = Trim(Format(Seisf(RecPg, 0) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g8 As Graphics = Graphics.FromImage(Pict0.Image)
		g8.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g8.Dispose()

		CurrentX = 780
		Wstr = Trim(Format(Seisf(RecPg, 1) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g9 As Graphics = Graphics.FromImage(Pict0.Image)
		g9.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g9.Dispose()

		CurrentX = 820
		Wstr = Trim(Format(Seisf(RecPg, 2) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g10 As Graphics = Graphics.FromImage(Pict0.Image)
		g10.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g10.Dispose()

		CurrentX = 863
		' These three columns are the per-month sum of Sapod and Seisf for the same index.
		Wstr = Trim(Format((Sapod(RecPg, 0) + Seisf(RecPg, 0)) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g11 As Graphics = Graphics.FromImage(Pict0.Image)
		g11.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g11.Dispose()

		CurrentX = 900
		Wstr = Trim(Format((Sapod(RecPg, 1) + Seisf(RecPg, 1)) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g12 As Graphics = Graphics.FromImage(Pict0.Image)
		g12.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g12.Dispose()

		CurrentX = 947
		Wstr = Trim(Format((Sapod(RecPg, 2) + Seisf(RecPg, 2)) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g13 As Graphics = Graphics.FromImage(Pict0.Image)
		g13.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g13.Dispose()

		CurrentX = 992
		Wstr = Trim(Format(Sepid(RecPg, 0) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g14 As Graphics = Graphics.FromImage(Pict0.Image)
		g14.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g14.Dispose()

		CurrentX = 1039
		Wstr = Trim(Format(Sepid(RecPg, 1) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g15 As Graphics = Graphics.FromImage(Pict0.Image)
		g15.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g15.Dispose()

		CurrentX = 1082
		Wstr = Trim(Format(Sepid(RecPg, 2) / 100, "#####0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g16 As Graphics = Graphics.FromImage(Pict0.Image)
		g16.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g16.Dispose()

		CurrentX = 1130
		Wstr = Trim(Format((Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2)) / 100, "######0.00"))
		Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
		Dim g17 As Graphics = Graphics.FromImage(Pict0.Image)
		g17.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
		g17.Dispose()

		If RstRslt1.EOF Or YpoChng Then
			Dim Wstr1 As String
			' Olografos fills Wstr1 from the grand total, and the resulting text is drawn below
			' the figures.
			Olografos(Wstr1, Sepid(RecPg, 0) + Sepid(RecPg, 1) + Sepid(RecPg, 2))
			CurrentY = 722
			' Text up to 48 characters fits on one line. Longer text is split at the last space
			' within the first 48 characters.
			If Len(Wstr1) <= 48 Then
				CurrentX = 190
				Dim g18 As Graphics = Graphics.FromImage(Pict0.Image)
				g18.DrawString(Wstr1, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
				g18.Dispose()
			Else
				' The scan goes from position 48 back to 1. For a space at position 45, characters
				' 1 to 44 go on the first line and everything after the space goes on the line at
				' 733. If no space is found, neither line is drawn.
				For I = 48 To 1 Step -1
					If Mid(Wstr1, I, 1) = " " Then
						CurrentX = 190
						Dim g20 As Graphics = Graphics.FromImage(Pict0.Image)
						g20.DrawString(Microsoft.VisualBasic.Left(Wstr1, I - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						g20.Dispose()
						CurrentY = 733
						CurrentX = 190
						Dim g21 As Graphics = Graphics.FromImage(Pict0.Image)
						g21.DrawString(Microsoft.VisualBasic.Right(Wstr1, Len(Wstr1) - I), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
						g21.Dispose()
						Exit For
					End If
				Next
			End If
		End If

	End Sub

	''' <summary>
	''' Renders one page of the report, starting at the current RstRslt1 position and the RecPg
	''' totals. It stops when the records run out or the running row count reaches a multiple of 18.
	''' </summary>
	Private Sub ShowEpidHm() ' Ôõðþíåé ôéò åðéìÝñïõò äáðÜíåò êÜôù áðü Õðïö.
		' ÁÍÐÃ åãêáôáóôÜóåéò.
		Dim Sdays1(2) As Integer
		' Per-run sums by month index: Sdays1 holds days, Sapod1 holds Sapod and Sfont1 holds
		' KepidAx.
		Dim Sapod1(2) As Integer
		Dim Sfont1(2) As Integer
		Dim Wast As String

		' Wast holds the grouping key of the current run, so it must be read before the first
		' record is consumed.
		Wast = Trim(RstRslt1.Fields(1).Value)
        ' Each page starts from a fresh clone of the template. The previous image is disposed only
        ' when it is not the template itself, so the template stays usable for later pages.
        Dim OldImg As System.Drawing.Image = Pict0.Image
        Pict0.Image = Temp(0).Image.Clone()
        If OldImg IsNot Nothing AndAlso OldImg IsNot Temp(0).Image Then OldImg.Dispose()

        ' Adding LargeChange - 1 lets the highest value the scroll bar can reach equal exactly the
        ' part of Pict0 that overhangs Frame.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeBold(Pict0.Font, True)
		CurrentY = 77
		Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)
		CurrentX = 983
		Dim g1 As Graphics = Graphics.FromImage(Pict0.Image)
		' The second field of RstRslt3 is drawn as two 25-character pieces, characters 1 to 25
		' here and 26 to 50 on the line at 111.
		g1.DrawString(Mid(RstRslt3.Fields(0).Value, 1, 30), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 91
		CurrentX = 983
		Dim g2 As Graphics = Graphics.FromImage(Pict0.Image)
		g2.DrawString(Mid(RstRslt3.Fields(1).Value, 1, 25), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 111
		CurrentX = 983
		Dim g3 As Graphics = Graphics.FromImage(Pict0.Image)
		g3.DrawString(Mid(RstRslt3.Fields(1).Value, 26, 25), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 140
		CurrentX = 669
		Dim g4 As Graphics = Graphics.FromImage(Pict0.Image)
		' The letter is Lapo \ 3 positions after "Α". For example, a Lapo of 7 gives an offset of
		' 2. The same letter is drawn at four places.
		Dim s4 As String = Chr(Asc("Α") + (Lapo \ 3))
		g4.DrawString(s4, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 147
		CurrentX = 761
		Dim g5 As Graphics = Graphics.FromImage(Pict0.Image)
		Dim s5 As String = Chr(Asc("Α") + (Lapo \ 3))
		g5.DrawString(s5, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 153
		CurrentX = 831
		Dim g6 As Graphics = Graphics.FromImage(Pict0.Image)
		Dim s6 As String = Chr(Asc("Α") + (Lapo \ 3))
		g6.DrawString(s6, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentY = 160
		CurrentX = 923
		Dim g7 As Graphics = Graphics.FromImage(Pict0.Image)
		Dim s7 As String = Chr(Asc("Α") + (Lapo \ 3))
		g7.DrawString(s7, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 8)

		CurrentY = 273

		' The outer loop makes one pass per run of records. The sums are cleared at the start of
		' each pass so that runs never mix.
		Do
			Sdays1(0) = 0
			Sdays1(1) = 0
			Sdays1(2) = 0
			Sapod1(0) = 0
			Sapod1(1) = 0
			Sapod1(2) = 0
			Sfont1(0) = 0
			Sfont1(1) = 0
			Sfont1(2) = 0
			Do
				' These five fields identify the record that LoadKinKin loads into Kin, and
				' CalcKinSums then derives KepidAx and Sapod from it.
				Kin.Ccode = RstRslt1.Fields(0).Value
				Kin.Ecode = RstRslt1.Fields(1).Value
				Kin.Ketos = RstRslt1.Fields(2).Value
				Kin.Kmonth = RstRslt1.Fields(3).Value
				Kin.Kapod = RstRslt1.Fields(4).Value

				LoadKinKin(Kin, False, False, True, False, False, False, False, False)
				CalcKinSums(Kin)

                ' The month is turned into an offset from Lapo that wraps across the year end.
                ' With a Lapo of 11, month 1 gives 1 - 11 + 12 = 2. The result must land in 0 to 2
                ' because the sum arrays have only three slots.
                I = CShort(Kin.Kmonth) - Lapo + IIf(Kin.Kmonth < Lapo, 12, 0)

                ' A zero in this field would make the division fail, so such records add nothing
                ' to the run.
                If RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value <> 0 Then
                    ' Days are KepidAx divided by the field, rounded to a whole number. For
                    ' example, 5000 / 250 gives 20.
                    Sdays1(CInt(I)) = Sdays1(CInt(I)) + Lbmodule.RoundNum(CDbl(Kin.KepidAx / RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value), 0)
                    Sapod1(CInt(I)) = Sapod1(CInt(I)) + Kin.Sapod
                    Sfont1(CInt(I)) = Sfont1(CInt(I)) + Kin.KepidAx
                End If

                RstRslt1.MoveNext()

				' Leaving the loop here puts the recordset either at EOF or on the first record of
				' the next run. PrtOne_ShowEpidHm relies on this position when it steps back.
				If RstRslt1.EOF Then Exit Do

				If Wast <> Trim(RstRslt1.Fields(1).Value) Then
					Wast = Trim(RstRslt1.Fields(1).Value)
					Exit Do
				End If
			Loop

			' Runs whose KepidAx sums to zero print nothing and take up no row or count.
			If Sfont1(0) + Sfont1(1) + Sfont1(2) <> 0 Then
				PrtOne_ShowEpidHm(Sdays1, Sapod1, Sfont1)
				CurrentY = CurrentY + 12
				' Saa has already been incremented by PrtOne_ShowEpidHm, so every third row gets
				' an extra 2/3 of space before the next one.
				If Saa(RecPg) Mod 3 = 0 Then CurrentY = CurrentY + 2 / 3
			End If

			If Not RstRslt1.EOF Then
                ' Saa carries over between pages, so the page break falls at each multiple of 18
                ' rows overall, not per page.
                If Saa(RecPg) Mod 18 = 0 And Saa(RecPg) <> 0 Then
                    Exit Do
                End If
            End If
		Loop Until RstRslt1.EOF

		' The totals are drawn at end of data, or when this page printed at least one row.
		If RstRslt1.EOF Or Saa(RecPg) <> 0 Then
            'ÅÜí äåí õðÜñ÷ïõí Üëëåò åããñáöÝò ãéá íá åêôõðùèïýí óáí óõíÝ÷åéá
			PrtSums_ShowEpidHm()
            If Not RstRslt1.EOF Then
                'äéáöïñåôéêÜ äåí áêïýãåôáé ôßðïôá óå íÝá óåë.
                If RecPg + 1 < 999 Then
                    ' The slot for the next page receives the bookmark where printing resumes,
                    ' plus copies of the count and totals. Because the totals are cumulative,
                    ' later pages carry the totals so far. No slot is written at index 999 or
                    ' above.
                    RecNos(RecPg + 1) = RstRslt1.Bookmark
                    Saa(RecPg + 1) = Saa(RecPg)
                    For I = 0 To 2
                        Sapod(RecPg + 1, I) = Sapod(RecPg, I)
                        Sepid(RecPg + 1, I) = Sepid(RecPg, I)
                        Sdays(RecPg + 1, I) = Sdays(RecPg, I)
                        Sgenos(RecPg + 1, I) = Sgenos(RecPg, I)
                    Next
                End If
            End If
        End If
	End Sub

	''' <summary>
	''' Prints one run as two text lines and adds its column sums into the RecPg totals. The row
	''' text comes from the last record of the run, which the caller has already moved past.
	''' </summary>
	Private Sub PrtOne_ShowEpidHm(ByRef Edays() As Integer, ByRef Eapod() As Integer, ByRef Eepid() As Integer) 'ÔõðþíåôáéíåêÜèåìßáåããñáöÞ.

        ' At EOF the last record is the final record of the run. Otherwise the previous record is,
        ' because the caller stopped on the first record of the next run.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If

		Saa(RecPg) = Saa(RecPg) + 1

		Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)

		CurrentX = 265
		Dim g1 As Graphics = Graphics.FromImage(Pict0.Image)
		g1.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 7).Value, 1, 16), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)

		CurrentX = 383
		Dim g2 As Graphics = Graphics.FromImage(Pict0.Image)
		' The field is printed as characters 1-2, 3-4 and 5-8 joined by slashes. For example,
		' "12345678" becomes "12/34/5678".
		g2.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 1, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 3, 2) & "/" & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value, 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

		CurrentX = 442
		Dim g3 As Graphics = Graphics.FromImage(Pict0.Image)
		g3.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 516
        ' The 10-character slice is chosen by the first of the 12 Ktameio entries equal to "0001".
        ' A match at index 3 prints characters 31 to 40. Kin still holds the last record loaded by
        ' the caller, which is the same record as the current row.
        For I = 0 To 11
            If Kin.Ktameio(I) = "0001" Then
                Dim g4 As Graphics = Graphics.FromImage(Pict0.Image)
                g4.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, I * 10 + 1, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Exit For
            End If
        Next

        ' Moves down to the second text line of the row. The 8/3 step back appears to offset the
        ' differing font sizes.
        CurrentY = CurrentY - 8 / 3 + 12

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 4)

        CurrentX = 265
        Dim g5 As Graphics = Graphics.FromImage(Pict0.Image)
        Dim s5 As String = RstRslt1.Fields(RstRslt1.Fields.Count - 6).Value
        g5.DrawString(s5, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)

        CurrentX = 442
        Dim g6 As Graphics = Graphics.FromImage(Pict0.Image)
        g6.DrawString(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, 11, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 516
        Dim g7 As Graphics = Graphics.FromImage(Pict0.Image)
        Dim s7 As String = RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value
        g7.DrawString(s7, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)

        CurrentX = 591
        Wstr = Trim(Format(Edays(0), "##0"))
        ' Day values are padded to three characters, so a count of 1000 or more, or below -99, is
        ' longer than the width.
        Wstr = New String(" "c, 3 - Len(Wstr)) & Wstr
        Dim g8 As Graphics = Graphics.FromImage(Pict0.Image)
        g8.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 623
        Wstr = Trim(Format(Edays(1), "##0"))
        Wstr = New String(" "c, 3 - Len(Wstr)) & Wstr
        Dim g9 As Graphics = Graphics.FromImage(Pict0.Image)
        g9.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 656
        Wstr = Trim(Format(Edays(2), "##0"))
        Wstr = New String(" "c, 3 - Len(Wstr)) & Wstr
        Dim g10 As Graphics = Graphics.FromImage(Pict0.Image)
        g10.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 3)

        CurrentX = 673
        Wstr = Trim(Format(Eapod(0) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g11 As Graphics = Graphics.FromImage(Pict0.Image)
        g11.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 711
        Wstr = Trim(Format(Eapod(1) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g12 As Graphics = Graphics.FromImage(Pict0.Image)
        g12.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 747
        Wstr = Trim(Format(Eapod(2) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g13 As Graphics = Graphics.FromImage(Pict0.Image)
        g13.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 782
        Wstr = Trim(Format(Eepid(0) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g14 As Graphics = Graphics.FromImage(Pict0.Image)
        g14.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 823
        Wstr = Trim(Format(Eepid(1) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g15 As Graphics = Graphics.FromImage(Pict0.Image)
        g15.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 859
        Wstr = Trim(Format(Eepid(2) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g16 As Graphics = Graphics.FromImage(Pict0.Image)
        g16.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        CurrentX = 926
        ' The row total is the sum of the three Eepid columns.
        Wstr = Trim(Format((Eepid(0) + Eepid(1) + Eepid(2)) / 100, "#####0.00"))
        Wstr = New String(" "c, 10 - Len(Wstr)) & Wstr
        Dim g17 As Graphics = Graphics.FromImage(Pict0.Image)
        g17.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

        ' Only indices 0 to 2 exist in the month arrays, so the guard skips the last pass of the
        ' loop.
        For I = 0 To 3
            If I <= 2 Then
                Sdays(RecPg, I) = Sdays(RecPg, I) + Edays(I)
                Sapod(RecPg, I) = Sapod(RecPg, I) + Eapod(I)
                Sepid(RecPg, I) = Sepid(RecPg, I) + Eepid(I)
            End If
        Next

        ' Moving forward again restores the position the caller stopped at, so its next run starts
        ' on the right record.
        RstRslt1.MoveNext()
    End Sub
End Class
