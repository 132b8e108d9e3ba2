' Draws one company's form onto an image. ShowOristRst clones the template in Temp(0) into Pict0
' and looks up the company whose code is the 10 characters of Lrec starting at RecCnt. It then
' adjusts the 12-row Dimina amount table, adds period amounts from Argies to it, and writes the
' company fields and the table's sums as text on the image. Lkin drives the layout: it picks the
' ProsFor type (Lkin - 1), the Argies column set and several vertical offsets. Dimina is changed
' in place with +=, so the caller must refill it before each call.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    Private Sub ShowOristRst()
        ' ColoTotal holds the grand sum of the four Dimina amount columns; ColoMinus holds the
        ' subtotal since the last printed row of the monthly block.
        Dim ColoTotal(3) As Integer
        Dim ColoMinus(3) As Integer
        ' Pict0 always gets a fresh clone of the template, so text drawn by an earlier call does
        ' not pile up. The old image is disposed only when it is not the template itself, because
        ' disposing Temp(0).Image would break every later clone.
        Dim OldImage As System.Drawing.Image = Pict0.Image
        Pict0.Image = Temp(0).Image.Clone
        If OldImage IsNot Nothing AndAlso OldImage IsNot Temp(0).Image Then OldImage.Dispose()
        ' A scroll bar can only reach Maximum - LargeChange + 1, so this sets the reachable range
        ' to exactly Pict0.Width - Frame.Width. For example, 900 - 600 gives 0..300.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        HScroll.Value = 0
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0
        ' The keyset, read-only cursor gives a real RecordCount for the check below. Only
        ' the first row is used. Dats and Arth come from the ProsFor row for year Letos(0) and
        ' Ctype = Lkin - 1.
        RstRslt2.Open("Select Cdoy,CafmTayf,Carfak,Cepon,Cpateras,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,CxarOga,Cstrogg,(Select Ddats From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=" & Lkin - 1 & ") As Dats,Yafm,Lepon,Lodos,Lafm,Ldoy,Lmhtroo,Ladeias,Cmon,(Select Darth From ProsFor Where Company.Ccode=ProsFor.Ccode And ProsFor.Cetos=" & Letos(0) & " And ProsFor.Ctype=" & Lkin - 1 & ") As Arth From Company Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
        ' When no company row matches, nothing is drawn and Pict0 shows the blank template.
        If RstRslt2.RecordCount > 0 Then
            ' Only when Cstrogg (field 18) is 1 are columns 2 and 3 of all 12 rows recomputed from
            ' column 0; otherwise the caller's values stay.
            If RstRslt2.Fields(18).Value = 1 Then
                'Υπολογισμος με βαση ποσοστο υπερωριας νομου
                'basei nomou
                If RstRslt2.Fields(17).Value = 0 Then
                    ' With CxarOga = 0 the rate XarPos(2) counts double. For example, column 0 =
                    ' 100000 and XarPos(2) = 150 gives 100000 * 300 / 10000 = 3000 in column 2 and
                    ' 600 in column 3. The other branch gives 1500 and 300.
                    For I = 0 To 11
                        Dimina(I, 2) = RoundNum(Dimina(I, 0) * (XarPos(2) * 2 / 10000), 0)
                        Dimina(I, 3) = RoundNum(Dimina(I, 2) / 5, 0)
                    Next
                Else
                    'Narmalantha
                    For I = 0 To 11
                        Dimina(I, 2) = RoundNum(Dimina(I, 0) * (XarPos(2) / 10000), 0)
                        Dimina(I, 3) = RoundNum(Dimina(I, 2) / 5, 0)
                    Next
                End If
            End If
            If Lkin = 2 Then
                ' Lkin = 2 reads the Pel columns and any other value reads the Pem columns; both
                ' sets have 24 fields in six groups of four.
                RstRslt3.Open("Select PelAm1,PelFo1,PelXa1,PelOg1,PelAm2,PelFo2,PelXa2,PelOg2,PelAm3,PelFo3,PelXa3,PelOg3,PelAm4,PelFo4,PelXa4,PelOg4,PelAm5,PelFo5,PelXa5,PelOg5,PelAm6,PelFo6,PelXa6,PelOg6 From Argies Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Cetos=" & Letos(0), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
            Else
                RstRslt3.Open("Select PemAm1,PemFo1,PemXa1,PemOg1,PemAm2,PemFo2,PemXa2,PemOg2,PemAm3,PemFo3,PemXa3,PemOg3,PemAm4,PemFo4,PemXa4,PemOg4,PemAm5,PemFo5,PemXa5,PemOg5,PemAm6,PemFo6,PemXa6,PemOg6 From Argies Where Ccode='" & Replace(Trim(Mid(Lrec, RecCnt, 10)), "'", "''") & "' And Cetos=" & Letos(0), MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly, -1)
            End If
            If RstRslt3.RecordCount > 0 Then
                For I = 0 To 5
                    'Αμοιβή Μήνα
                    'Δικαίωμα Φόρου
                    'Ποσό Φόρου
                    'Ελάχιστο Όριο Φόρου
                    'Υπόλοιπο
                    Dimina(I * 2 + 1, 0) += RstRslt3.Fields(I * 4).Value
                    Dimina(I * 2 + 1, 1) += RstRslt3.Fields(I * 4 + 1).Value
                    Dimina(I * 2 + 1, 2) += RstRslt3.Fields(I * 4 + 2).Value
                    Dimina(I * 2 + 1, 3) += RstRslt3.Fields(I * 4 + 3).Value
                Next
            End If
            ' RstRslt3 is closed here because it is opened only inside this branch.
            RstRslt3.Close()
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, True)
            ' The year is printed bold at size 8. The Y position rises as Lkin grows: Lkin = 2
            ' gives 750/15 = 50, and Lkin = 3 gives 570/15 = 38.
            CurrentY = (750 - (Lkin - 2) * 180) / 15
            CurrentX = 593
            'display data
            Dim GrInk As Graphics
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Letos(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Pict0.Font = VB6.FontChangeBold(Pict0.Font, False)
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            ' This is the start of the company block. Lkin = 2 gives Y = 142, and Lkin = 3 gives
            ' 132.
            CurrentY = (2130 - (Lkin - 2) * 150) / 15
            CurrentX = 850
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' From here every Y is relative to the previous line. Moving one line shifts all lines
            ' below it until the absolute reset at the totals line.
            CurrentY = CurrentY + 26.666666666666668# + 15
            CurrentX = 300
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 152#
            CurrentX = 190
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Trim(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 20# + 17
            CurrentX = 403
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 777
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(4).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 23.333333333333332# + 18
            CurrentX = 337
            GrInk = Graphics.FromImage(Pict0.Image)
            ' Field 5 is cut to its first 29 characters so it fits before the text drawn at X =
            ' 770.
            GrInk.DrawString(Mid(RstRslt2.Fields(5).Value, 1, 29), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentX = 770
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' For Lkin = 3 this line sits 4 units higher.
            CurrentY = CurrentY + 23.333333333333332# + 18 - IIf(Lkin = 3, 4, 0)
            CurrentX = 250
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Trim(RstRslt2.Fields(6).Value) & " " & Trim(RstRslt2.Fields(7).Value) & " " & Trim(RstRslt2.Fields(8).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' The gap grows smaller as Lkin grows. Lkin = 2 adds 880/15 + 15 ≈ 73.7, and Lkin = 3
            ' adds 830/15 + 15 ≈ 70.3.
            CurrentY = CurrentY + (880 - (Lkin - 2) * 50) / 15# + 15
            CurrentX = 190
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(20).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            ' Unlike the gap above it, this gap grows with Lkin, so the two shifts partly cancel.
            CurrentY = CurrentY + (450 + (Lkin - 2) * 50) / 15# + 16
            CurrentX = 403
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Trim(RstRslt2.Fields(10).Value) & " " & Trim(RstRslt2.Fields(11).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 777
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(12).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 33.333333333333336# + 14 + IIf(Lkin = 3, 6, 0)
            CurrentX = 250
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Trim(RstRslt2.Fields(13).Value) & " " & Trim(RstRslt2.Fields(14).Value) & " " & Trim(RstRslt2.Fields(15).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ColoTotal(0) = 0
            ColoTotal(1) = 0
            ColoTotal(2) = 0
            ColoTotal(3) = 0
            ColoMinus(0) = 0
            ColoMinus(1) = 0
            ColoMinus(2) = 0
            ColoMinus(3) = 0
            ' The monthly block is drawn when at least one of Dats (field 19) or Arth (the last
            ' field) is not null. Only when both are null does the single total row in the Else
            ' branch appear.
            If Not (IsDBNull(RstRslt2.Fields(19).Value) And IsDBNull(RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value)) Then
                ' Font size 6 is set again, and Y moves to the first monthly row.
                CurrentY = CurrentY + 136.66666666666666# + 20
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)

                For I = 0 To 11
                    ColoTotal(0) += Dimina(I, 0)
                    ColoTotal(1) += Dimina(I, 1)
                    ColoTotal(2) += Dimina(I, 2)
                    ColoTotal(3) += Dimina(I, 3)
                    ColoMinus(0) += Dimina(I, 0)
                    ColoMinus(1) += Dimina(I, 1)
                    ColoMinus(2) += Dimina(I, 2)
                    ColoMinus(3) += Dimina(I, 3)
                    ' Arth holds 12-character slots, one per month. A row is printed when month
                    ' I's slot reads as a nonzero number, and always for month 11. Each printed
                    ' row shows the sum of the months since the previous printed row. For example,
                    ' nonzero slots at months 2 and 7 print the sums of months 0-2, 3-7 and 8-11.
                    ' A null Arth becomes "" and reads as 0.
                    If Val(Mid("" & RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, I * 12 + 1, 12)) <> 0 Or I = 11 Then
                        CurrentX = 133
                        ' Amounts are stored in hundredths. For example, 123456 formats as
                        ' "1,234.56" and is left-padded to 13 characters. This padding goes
                        ' negative-length if the text exceeds 13 characters.
                        Wstr = Trim(Format(ColoMinus(0) / 100, "##,###,##0.00"))
                        Wstr = Space(13 - Len(Wstr)) & Wstr
                        GrInk = Graphics.FromImage(Pict0.Image)
                        GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 257
                        Wstr = Trim(Format(ColoMinus(1) / 100, "##,###,##0.00"))
                        Wstr = Space(13 - Len(Wstr)) & Wstr
                        GrInk = Graphics.FromImage(Pict0.Image)
                        GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 373
                        Wstr = Trim(Format(ColoMinus(2) / 100, "##,###,##0.00"))
                        Wstr = Space(13 - Len(Wstr)) & Wstr
                        GrInk = Graphics.FromImage(Pict0.Image)
                        GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 500
                        Wstr = Trim(Format(ColoMinus(3) / 100, "##,###,##0.00"))
                        Wstr = Space(13 - Len(Wstr)) & Wstr
                        GrInk = Graphics.FromImage(Pict0.Image)
                        GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 633
                        ' The fifth column is the sum of columns 1-3; column 0 is not included.
                        Wstr = Trim(Format((ColoMinus(1) + ColoMinus(2) + ColoMinus(3)) / 100, "##,###,##0.00"))
                        Wstr = Space(13 - Len(Wstr)) & Wstr
                        GrInk = Graphics.FromImage(Pict0.Image)
                        GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 767
                        GrInk = Graphics.FromImage(Pict0.Image)
                        ' The text is month I's Arth slot followed by the 8-character Dats slot,
                        ' split into parts of 2, 2 and 4 characters with "/" between them.
                        GrInk.DrawString(Mid("" & RstRslt2.Fields(RstRslt2.Fields.Count - 1).Value, I * 12 + 1, 12) & Mid("" & RstRslt2.Fields(19).Value, I * 8 + 1, 2) & "/" & Mid("" & RstRslt2.Fields(19).Value, I * 8 + 3, 2) & "/" & Mid("" & RstRslt2.Fields(19).Value, I * 8 + 5, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        ' Clearing the subtotal after printing makes the next printed row cover
                        ' only the months after this one.
                        ColoMinus(0) = 0
                        ColoMinus(1) = 0
                        ColoMinus(2) = 0
                        ColoMinus(3) = 0
                    End If
                    ' Each month advances Y by 13.33 whether or not a row was printed, so printed
                    ' rows stay aligned with their month. Month 7 gets 2 extra units.
                    CurrentY = CurrentY + 13.333333333333334#
                    If I = 7 Then CurrentY = CurrentY + 2
                Next
            Else
                ' Without monthly data, Y jumps past the monthly area, and the same totals are
                ' printed once on a single row.
                CurrentY = CurrentY + 292.6666666666667#
                For I = 0 To 11
                    ColoTotal(0) += Dimina(I, 0)
                    ColoTotal(1) += Dimina(I, 1)
                    ColoTotal(2) += Dimina(I, 2)
                    ColoTotal(3) += Dimina(I, 3)
                Next
                CurrentX = 133
                Wstr = Trim(Format(ColoTotal(0) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 257
                Wstr = Trim(Format(ColoTotal(1) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 373
                Wstr = Trim(Format(ColoTotal(2) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 500
                Wstr = Trim(Format(ColoTotal(3) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 633
                Wstr = Trim(Format((ColoTotal(1) + ColoTotal(2) + ColoTotal(3)) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            ' This is the absolute position of the grand-total row. Lkin = 2 gives about 954.67,
            ' and Lkin = 3 gives about 944.67.
            CurrentY = (14320 - (Lkin - 2) * 150) / 15
            CurrentX = 133
            Wstr = Trim(Format(ColoTotal(0) / 100, "##,###,##0.00"))
            Wstr = Space(13 - Len(Wstr)) & Wstr
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 257
            Wstr = Trim(Format(ColoTotal(1) / 100, "##,###,##0.00"))
            Wstr = Space(13 - Len(Wstr)) & Wstr
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 373
            Wstr = Trim(Format(ColoTotal(2) / 100, "##,###,##0.00"))
            Wstr = Space(13 - Len(Wstr)) & Wstr
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 500
            Wstr = Trim(Format(ColoTotal(3) / 100, "##,###,##0.00"))
            Wstr = Space(13 - Len(Wstr)) & Wstr
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 633
            Wstr = Trim(Format((ColoTotal(1) + ColoTotal(2) + ColoTotal(3)) / 100, "##,###,##0.00"))
            Wstr = Space(13 - Len(Wstr)) & Wstr
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' Dimina(11, 5) is printed with its label at a fixed Y of 975 only when it is nonzero.
            ' It is not added into any printed total.
            If Dimina(11, 5) <> 0 Then
                CurrentY = 975
                CurrentX = 133
                Wstr = Trim(Format(Dimina(11, 5) / 100, "##,###,##0.00"))
                Wstr = Space(13 - Len(Wstr)) & Wstr
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString("Συνολα αποδοχών χωρις φόρο:" & Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 6)
            ' The offset is added to the current Y, so the lines below land lower when the
            ' Dimina(11, 5) line was printed at 975 than when Y stayed at the totals row.
            CurrentY = CurrentY + (2780 + (Lkin - 2) * 80) / 15# + 20
            CurrentX = 73
            If Trim(RstRslt2.Fields(21).Value) <> "" Then
                I = InStr(1, RstRslt2.Fields(21).Value, " ")
                If I = 0 Then I = Len(RstRslt2.Fields(21).Value) + 1
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Mid(RstRslt2.Fields(21).Value, 1, I - 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            CurrentY = CurrentY + 0.6666666666666666# + 18
            CurrentX = 73
            If Trim(RstRslt2.Fields(21).Value) <> "" Then
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(Mid(RstRslt2.Fields(21).Value, I + 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            Else
                GrInk = Graphics.FromImage(Pict0.Image)
                GrInk.DrawString(" ", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' The remaining fields 22-26 are each drawn on their own line, stepping down by about
            ' 18-22 units.
            CurrentY = CurrentY + 1 + 1 / 3# + 18
            CurrentX = 77
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(22).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 3.3333333333333335# + 15
            CurrentX = 82
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(23).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 3.3333333333333335# + 18
            CurrentX = 132
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(24).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 3.3333333333333335# + 15
            CurrentX = 217
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(25).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 2.6666666666666665# + 15
            CurrentX = 150
            GrInk = Graphics.FromImage(Pict0.Image)
            GrInk.DrawString(RstRslt2.Fields(26).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' RstRslt2 is closed whether or not a row was found, so the next call can reopen it.
        RstRslt2.Close()
    End Sub
End Class
