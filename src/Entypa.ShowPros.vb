' Builds a printable preview of a form for one company record. It looks up the company row for the
' current record, derives extra amounts into the shared Sums grid, and paints header text and
' amounts onto a fresh copy of a template image shown in Pict0. ShowPros runs in a fixed order: it
' resets the picture and scrollbars, sets LbEktyp's send type and credentials from the row,
' computes columns 2 to 6, 8 and 11 of Sums, then draws the header, four sections and totals at
' fixed pixel coordinates. It reads form state set elsewhere (Lrec, RecCnt, Sums, XarPos, Lprost,
' Leos, Lapo, Letos, Temp) and writes Sums, Total, Wdate, Wstr, CurrentX and CurrentY. When no
' company matches, nothing is drawn and LbEktyp keeps send type 1 with an empty TypAfm.
Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers must fill Sums columns 0, 1, 7, 9 and 10, the XarPos and Lprost rates, and Leos and
    ''' Letos before calling. RstRslt2 must be closed on entry, because it is opened and closed
    ''' here. Amounts are held scaled by 100: every drawn amount is divided by 100 and formatted
    ''' with two decimals.
    ''' </summary>
    Private Sub ShowPros()
        ' Clone gives a separate image, so every DrawString below marks the copy and the Temp(0)
        ' template stays unmarked for the next call. Drawing straight on the template would make
        ' text from earlier records pile up.
        Pict0.Image = DirectCast(Temp(0).Image.Clone(), System.Drawing.Image)

        ' A WinForms scrollbar's largest reachable Value is Maximum - LargeChange + 1, so this
        ' makes the reachable range equal to the hidden width. Example: an image 1200 wide, a
        ' frame 800 wide and LargeChange 100 give Maximum 499 and a last Value of 400, which is
        ' exactly the overflow.
        HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
        HScroll.Minimum = 0
        ' Value is reset after the range is set, so each preview opens at the left edge.
        HScroll.Value = 0

        ' Same rule vertically: the bar can scroll exactly Pict0.Height - Frame.Height, and Value
        ' 0 opens the preview at the top.
        VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
        VScroll.Minimum = 0
        VScroll.Value = 0

        ' 1 is the default send type. It is replaced only when a company row is found and one of
        ' the two tests below matches.
        LbEktyp.TypSend = 1
        '******************************************************************************************
        '                               EKTYP HEADER
        '******************************************************************************************
        '                           RIGHT SIDE
        LbEktyp.TypAfm = ""
        ' The key is the 10 characters of Lrec starting at RecCnt, trimmed, with each single quote
        ' doubled so it stays inside the SQL literal. Field indexes below follow the column order
        ' of this SELECT (1 CafmTayf, 18 CxarOga, 19 Cstrogg, 22 Lafm, 28 Lmemo), so adding or
        ' reordering columns shifts every index. The keyset cursor lets RecordCount report the row
        ' count.
        RstRslt2.Open("Select Cdoy,CafmTayf,Carfak,Cepon,Cpateras,Cnommorf,Ceidcomp,Codos,Cpolh,Ctk,Cthlef,Yepon,Yonoma,Ypateras,Yodos,Ypolh,Ytk,Ythlef,CxarOga,Cstrogg,Lepon,Lodos,Lafm,Ldoy,Lmhtroo,Ladeias,CtaxisCode,CtaxisPass,Lmemo From Company Where Company.Ccode='" & Replace(Trim(Mid$(Lrec, RecCnt, 10)), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)

        ' With no matching company the whole block is skipped: nothing is drawn on the fresh copy,
        ' Sums is not recomputed, and only the Close at the end runs.
        If RstRslt2.RecordCount > 0 Then
            ' Fields 1 and 22 are CafmTayf and Lafm. Equal trimmed values give send type 0, and
            ' this test takes precedence over the Lmemo test.
            If Trim$(RstRslt2.Fields(1).Value) = Trim$(RstRslt2.Fields(22).Value) Then
                LbEktyp.TypSend = 0
            ElseIf Strings.Left(RstRslt2.Fields(28).Value, 1) = "1" Then
                ' Reached only when CafmTayf and Lafm differ and Lmemo (field 28) starts with "1".
                LbEktyp.TypSend = 2
            End If
            ' TypAfm is trimmed like the comparison above. TaxisCode and TaxisPass are copied
            ' untrimmed from CtaxisCode and CtaxisPass.
            LbEktyp.TypAfm = Trim$(RstRslt2.Fields(1).Value)
            LbEktyp.TaxisCode = RstRslt2.Fields(26).Value
            LbEktyp.TaxisPass = RstRslt2.Fields(27).Value

            '*** 'iDRIMA
            If RstRslt2.Fields(19).Value = 1 Then
                ' Runs only when Cstrogg (field 19) is 1. Otherwise columns 2 and 3 of rows 0, 1
                ' and 3 keep whatever the caller left in them. When CxarOga (field 18) is 0, the
                ' XarPos rate is doubled. Example: Sums(0,0)=150000 and XarPos(2)=1200 give
                ' 150000*2400/10000 = 36000 here, versus 18000 in the Else branch.
                If RstRslt2.Fields(18).Value = 0 Then
                    ' Row 0 uses XarPos(2) and row 1 uses XarPos(0). Every computed amount is
                    ' passed to RoundNum with 0 as its second argument.
                    Sums(0, 2) = RoundNum(Sums(0, 0) * ((XarPos(2) * 2) / 10000), 0)   'UpoSinol
                    Sums(1, 2) = RoundNum(Sums(1, 0) * ((XarPos(0) * 2) / 10000), 0)   'UpoSinol
                Else
                    Sums(0, 2) = RoundNum(Sums(0, 0) * (XarPos(2) / 10000), 0)   'UpoSinol
                    Sums(1, 2) = RoundNum(Sums(1, 0) * (XarPos(0) / 10000), 0)   'UpoSinol
                End If
                ' Column 3 is a fifth of column 2 after column 2 has been rounded, so column 2
                ' must be assigned first. Example: 36000 / 5 gives 7200.
                Sums(0, 3) = RoundNum((Sums(0, 2) / 5), 0)                                    'Foros
                Sums(1, 3) = RoundNum((Sums(1, 2) / 5), 0)                                    'FPA
                '**      Prosaux
                Sums(3, 2) = RoundNum(Sums(3, 0) * (XarPos(1) / 10000), 0)           'UpoSinol
                ' Row 3's column 2, computed just above from XarPos(1) with no doubling for
                ' CxarOga, gives column 3 the same way, as a fifth.
                Sums(3, 3) = RoundNum(Sums(3, 2) / 5, 0)                                      'FPA
            End If
            '
            For I = 0 To 3
                ' Lprost(0) adds a surcharge to columns 1, 7 and 10, stored in 4, 8 and 11.
                ' Lprost(1) does the same for columns 2 and 3, storing into 5 and 6. With a zero
                ' rate the target cells are not touched, so they keep earlier values rather than
                ' being cleared. Example: Sums(I,1)=50000 and Lprost(0)=250 give 50000*250/10000 =
                ' 1250.
                If Lprost(0) <> 0 Then
                    Sums(I, 4) = RoundNum(Sums(I, 1) * (Lprost(0) / 10000), 0) 'YpSin 1
                    Sums(I, 8) = RoundNum(Sums(I, 7) * (Lprost(0) / 10000), 0) 'YpSin 0
                    Sums(I, 11) = RoundNum(Sums(I, 10) * (Lprost(0) / 10000), 0)
                End If
                If Lprost(1) <> 0 Then
                    ' Columns 2 and 3 must already hold their final values, from the Cstrogg block
                    ' or from the caller, before this loop runs, since columns 5 and 6 are derived
                    ' from them.
                    Sums(I, 5) = RoundNum(Sums(I, 2) * (Lprost(1) / 10000), 0) 'YpFpa 1
                    Sums(I, 6) = RoundNum(Sums(I, 3) * (Lprost(1) / 10000), 0) 'YpFpa 1
                End If
            Next
            '                           RIGHT SIDE
            Pict0.Font = Microsoft.VisualBasic.Compatibility.VB6.Support.FontChangeSize(Pict0.Font, 6.0!)
            ' Header positions are pixels in the template image. CurrentY steps relative to 41
            ' (59, 74, 228, 264, 292, 329, 389), so changing one step moves every header line
            ' below it and the first row of section 1.
            CurrentY = 41
            CurrentX = 267
            ' Each call wraps the image in a new Graphics and draws in black with the 6-point font
            ' set just above.
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(0).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 767
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(2).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 18
            CurrentX = 173
            ' Builds day 1 of the month after Leos in year Letos(0), or day 1 of January when Leos
            ' is 12. The next step goes back one day to get the last day of month Leos. Example:
            ' Leos=4 gives day 1 of month 5, and one day earlier is day 30. For Leos=12 the date
            ' falls in the previous year, but only its day number, 31, is used. CDate parses the
            ' string with the current culture's date settings.
            Wdate = CDate("01/" & IIf(Leos < 12, CStr(Leos + 1), "01") & "/" & Letos(0))
            ' Converting through OA date numbers subtracts exactly one day.
            Wdate = Date.FromOADate(Wdate.ToOADate - 1)
            ' Str$ puts a leading space before a non-negative number. The second value printed is
            ' Lapo when it is nonzero, otherwise Leos. The last day number and Leos follow.
            Graphics.FromImage(Pict0.Image).DrawString(" 1  " & Str$(IIf(Lapo <> 0, Lapo, Leos)) & "    " & DateAndTime.Day(Wdate) & "   " & Leos, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 422
            ' Only the last two characters of Letos(0) are printed here.
            Graphics.FromImage(Pict0.Image).DrawString(Strings.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 15
            CurrentX = 813
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(1).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            ' The 140 + 14 step skips a gap in the template between this line and the next block
            ' of fields.
            CurrentY = CurrentY + 140 + 14
            CurrentX = 282
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(3).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 730
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(4).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 16 + 20
            CurrentX = 290
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(5).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 660
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(6).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentY = CurrentY + 13 + 15
            CurrentX = 223
            ' Fields 7, 8 and 9 (Codos, Cpolh, Ctk) are trimmed and joined with single spaces on
            ' one line.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt2.Fields(7).Value) & " " &
                       Trim$(RstRslt2.Fields(8).Value) & " " &
                       Trim$(RstRslt2.Fields(9).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 673
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(10).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = CurrentY + 22 + 15
            CurrentX = 213
            ' Fields 11 and 12 (Yepon, Yonoma) are trimmed and joined on one line.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt2.Fields(11).Value) & " " &
                           Trim$(RstRslt2.Fields(12).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 730
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(13).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = CurrentY + 40 + 20
            CurrentX = 273
            ' Fields 14 to 16 are joined with spaces, and field 17 is drawn separately at X 670.
            Graphics.FromImage(Pict0.Image).DrawString(Trim$(RstRslt2.Fields(14).Value) & " " &
                           Trim$(RstRslt2.Fields(15).Value) & " " &
                           Trim$(RstRslt2.Fields(16).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            CurrentX = 670
            Graphics.FromImage(Pict0.Image).DrawString(CStr(RstRslt2.Fields(17).Value), Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Ypothleff

            '******************************************************************************************
            '           SECTION 1   (Ypoxre)
            '******************************************************************************************
            If Sums(0, 0) Then
                ' Section 1 is drawn only when Sums(0,0) is nonzero, since a numeric test converts
                ' nonzero to True. Its first row sits 120 below the last header line, at Y 509.
                ' The rows after it use absolute Y values.
                CurrentY = CurrentY + 120
                CurrentX = 163
                ' Amounts are drawn right-aligned in 13 characters: Format adds thousands
                ' separators and two decimals, then spaces fill the field to 13. Example: 1234567
                ' becomes "12,345.67" (9 characters) plus 4 leading spaces. A value needing more
                ' than 13 characters, from 100,000,000.00 up, makes the count negative, and New
                ' String throws ArgumentOutOfRangeException.
                Wstr = Trim$(Format(Sums(0, 0) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Total

                ' The cells at X 447 and X 797 are skipped when Sums(0,1) is zero. The rate and
                ' surcharge cells at 557 and 668 depend only on Lprost(0).
                If Sums(0, 1) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(0, 1) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(0) Then
                    ' Rates are shown in a 6-character field with two decimals. Example:
                    ' Lprost(0)=250 prints "  2.50".
                    Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(0, 4) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Sums(0, 1) Then
                    CurrentX = 798
                    ' The value at X 797 is column 1 plus its surcharge in column 4.
                    Wstr = Trim$(Format((Sums(0, 1) + Sums(0, 4)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' From here on, section 1 rows use fixed Y positions that do not depend on the
                ' header steps.
                CurrentY = 550

                If XarPos(2) Then
                    CurrentX = 403
                    ' The displayed rate uses the same CxarOga = 0 doubling as the calculation of
                    ' Sums(0,2), so the printed rate matches the amount. Example: XarPos(2)=1200
                    ' prints 24.00 when field 18 is 0 and 12.00 otherwise.
                    If RstRslt2.Fields(18).Value = 0 Then
                        Graphics.FromImage(Pict0.Image).DrawString(Format((XarPos(2) * 2) / 100, "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        Graphics.FromImage(Pict0.Image).DrawString(Format(XarPos(2) / 100, "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                End If
                If Sums(0, 2) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(0, 2) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(0, 5) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Sums(0, 2) Then
                    ' Column 2 plus its surcharge in column 5, drawn only when column 2 is
                    ' nonzero.
                    Wstr = Trim$(Format((Sums(0, 2) + Sums(0, 5)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    CurrentX = 797
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                '**** EKPTOSI  TRIMHNOU
                CurrentY = 559
                ' The month is padded to two characters before the two-digit year. A Leos of three
                ' or more digits would make the pad count negative and throw.
                CurrentX = 43
                Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 2 - Len(CStr(Leos))) & Leos & "        " & Strings.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 575
                If XarPos(2) Then
                    CurrentX = 403
                    ' A fixed "20" is printed in the rate cell whenever XarPos(2) is nonzero,
                    ' whatever CxarOga holds.
                    Graphics.FromImage(Pict0.Image).DrawString("20", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                ' Column 3 at Y 575. Its surcharge, column 6, is shown beside it when Lprost(1) is
                ' nonzero.
                If Sums(0, 3) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(0, 3) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(0, 6) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(0, 3) Then
                    Wstr = Trim$(Format((Sums(0, 3) + Sums(0, 6)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    CurrentX = 797
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                '**** EKPTOSI  ETHSIOU
                CurrentY = 607
                CurrentX = 447
                ' This row is drawn even when every part is zero, and then shows "0.00". It adds
                ' columns 1, 2 and 3 of row 0.
                Wstr = Trim$(Format((Sums(0, 1) + Sums(0, 2) + Sums(0, 3)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                ' The surcharge total is drawn only when columns 4, 5 and 6 add up to nonzero. The
                ' combined value at X 797 is always drawn.
                If Sums(0, 4) + Sums(0, 5) + Sums(0, 6) Then
                    CurrentX = 668
                    Wstr = Trim$(Format((Sums(0, 4) + Sums(0, 5) + Sums(0, 6)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentX = 797
                ' Combined value over columns 1 to 6 of row 0, drawn even at zero.
                Wstr = Trim$(Format((Sums(0, 1) + Sums(0, 2) + Sums(0, 3) + Sums(0, 4) + Sums(0, 5) + Sums(0, 6)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                '**** EKPTOSI monadvn
                CurrentY = 630
                CurrentX = 447
                ' Column 7 is drawn unconditionally within section 1, even at zero. Its surcharge,
                ' column 8, appears only with a nonzero Lprost(0).
                Wstr = Trim$(Format(Sums(0, 7) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                If Lprost(0) Then
                    Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(0, 8) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentX = 797
                Wstr = Trim$(Format((Sums(0, 7) + Sums(0, 8)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            End If       '0,0
            '******************************************************************************************
            '           SECTION 2  PISTOSI
            '******************************************************************************************
            CurrentY = 666
            CurrentX = 163
            ' Section 2's first amount, Sums(1,0), is drawn even when zero, unlike section 1,
            ' which is skipped entirely when its column 0 is zero.
            Wstr = Trim$(Format(Sums(1, 0) / 100, "##,###,##0.00"))
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Total

            CurrentX = 447
            If Sums(1, 1) Then
                Wstr = Trim$(Format(Sums(1, 1) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            ' As in section 1, Lprost(0) alone decides whether the rate and surcharge cells are
            ' drawn.
            If Lprost(0) Then
                Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                CurrentX = 557
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 668
                Wstr = Trim$(Format(Sums(1, 4) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            If Sums(1, 1) Then
                ' Column 1 plus its surcharge in column 4, shown only when column 1 is nonzero.
                Wstr = Trim$(Format((Sums(1, 1) + Sums(1, 4)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                CurrentX = 797
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If


            '
            CurrentY = 701
            CurrentX = 447
            ' The row at Y 701 shows column 7, and column 8 as its surcharge.
            If Sums(1, 7) Then
                Wstr = Trim$(Format(Sums(1, 7) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            If Lprost(0) Then
                Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                CurrentX = 557
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 668
                Wstr = Trim$(Format(Sums(1, 8) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If


            If Sums(1, 7) Then
                Wstr = Trim$(Format((Sums(1, 7) + Sums(1, 8)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                CurrentX = 797
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            CurrentY = 713
            CurrentX = 43
            ' Same month and year label as in section 1, drawn at Y 713 whether or not any section
            ' 2 amount is nonzero.
            Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 2 - Len(CStr(Leos))) & Leos & "        " & Strings.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            CurrentY = 736
            ' The test adds columns 1, 2, 3 and 7, but the amount drawn is columns 1 and 7 only.
            If Sums(1, 1) + Sums(1, 2) + Sums(1, 3) + Sums(1, 7) Then
                CurrentX = 447
                Wstr = Trim$(Format((Sums(1, 1) + Sums(1, 7)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            If Sums(1, 4) + Sums(1, 8) Then
                CurrentX = 668
                Wstr = Trim$(Format((Sums(1, 4) + Sums(1, 8)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' When the sum is zero, Wstr becomes empty and the DrawString after End If draws
            ' nothing, so whatever CurrentX was left at has no visible effect.
            If Sums(1, 1) + Sums(1, 4) + Sums(1, 7) + Sums(1, 8) Then
                CurrentX = 797
                Wstr = Trim$(Format((Sums(1, 1) + Sums(1, 4) + Sums(1, 7) + Sums(1, 8)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Else
                Wstr = ""
            End If
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            '******************************************************************************************
            '           SECTION 2  SDK YPOCHREOSEWN
            '******************************************************************************************
            CurrentY = 769
            CurrentX = 163
            ' Column 9 of row 1 is drawn unconditionally. Its value comes from the caller and also
            ' feeds the column 0 grand total at Y 1077.
            Wstr = Trim$(Format(Sums(1, 9) / 100, "##,###,##0.00"))
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

            If Sums(1, 10) Then
                CurrentX = 447
                Wstr = Trim$(Format(Sums(1, 10) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If

            If Sums(1, 11) Then
                ' The rate shown is Lprost(0), but the test is on the surcharge Sums(1,11) itself.
                ' When Lprost(0) is zero, that cell keeps whatever the caller left in it.
                Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                CurrentX = 557
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 668
                Wstr = Trim$(Format(Sums(1, 11) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If
            ' An empty Wstr again draws nothing when columns 10 and 11 add up to zero.
            If Sums(1, 10) + Sums(1, 11) Then
                CurrentX = 797
                Wstr = Trim$(Format((Sums(1, 10) + Sums(1, 11)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Else
                Wstr = ""
            End If
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)


            '******************************************************************************************
            '           SECTION 3  IATRIX
            '******************************************************************************************
            CurrentY = 805
            ' Section 3 is drawn when columns 0 and 9 of row 2 add up to nonzero. Columns 2 and 3
            ' of row 2 are never assigned in this method, so they come from the caller.
            If Sums(2, 0) + Sums(2, 9) Then
                CurrentX = 163
                Wstr = Trim$(Format(Sums(2, 0) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                '
                If Sums(2, 1) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(2, 1) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Lprost(0) Then
                    Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(2, 4) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(2, 1) Then
                    ' Column 1 plus its surcharge in column 4, drawn only when column 1 is
                    ' nonzero.
                    Wstr = Trim$(Format((Sums(2, 1) + Sums(2, 4)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    CurrentX = 797
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If


                '
                CurrentY = 839
                If XarPos(2) Then
                    CurrentX = 403
                    ' Same CxarOga doubling for the displayed XarPos(2) rate as in section 1.
                    If RstRslt2.Fields(18).Value = 0 Then
                        Graphics.FromImage(Pict0.Image).DrawString(Format((XarPos(2) * 2) / 100, "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    Else
                        Graphics.FromImage(Pict0.Image).DrawString(Format(XarPos(2) / 100, "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    End If
                End If
                If Sums(2, 2) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(2, 2) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    '
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(2, 5) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(2, 2) Then
                    Wstr = Trim$(Format((Sums(2, 2) + Sums(2, 5)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    CurrentX = 797
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentY = 875
                If XarPos(2) Then
                    '
                    CurrentX = 403
                    ' The fixed "20" again depends only on XarPos(2) being nonzero.
                    Graphics.FromImage(Pict0.Image).DrawString("20", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(2, 3) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(2, 3) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(2, 6) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(2, 3) Then
                    Wstr = Trim$(Format((Sums(2, 3) + Sums(2, 6)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    CurrentX = 797
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                '**** EKPTOSI  trimhnou
                CurrentY = 860
                ' Unlike sections 1 and 4, this label prints a fixed Greek word and the full
                ' Letos(0) value after the month, not its last two characters.
                CurrentX = 43
                Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 2 - Len(CStr(Leos))) & Leos & " Μήνας " & Letos(0), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                ' The extra row at Y 897, with its own caption and column 9, appears only when
                ' Sums(2,9) is nonzero.
                If Sums(2, 9) Then
                    '**** EKPTOSI  MHNA
                    CurrentY = 897
                    CurrentX = 33
                    Graphics.FromImage(Pict0.Image).DrawString("Αποδ.χωρίς φόρο", Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Total
                    CurrentX = 163
                    Wstr = Trim$(Format(Sums(2, 9) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Total
                    CurrentY = CurrentY - 10 - 3 - 3
                End If


                '
                CurrentY = 910
                CurrentX = 163
                ' The section total at X 163 includes column 9, so it differs from Sums(2,0)
                ' whenever Sums(2,9) is nonzero.
                Wstr = Trim$(Format((Sums(2, 0) + Sums(2, 9)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 447
                Wstr = Trim$(Format((Sums(2, 1) + Sums(2, 2) + Sums(2, 3)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                If Sums(2, 4) + Sums(2, 5) + Sums(2, 6) Then
                    CurrentX = 668
                    Wstr = Trim$(Format((Sums(2, 4) + Sums(2, 5) + Sums(2, 6)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                CurrentX = 797

                ' Combined value over columns 1 to 6 of row 2, drawn even at zero.
                Wstr = Trim$(Format((Sums(2, 1) + Sums(2, 2) + Sums(2, 3) + Sums(2, 4) + Sums(2, 5) + Sums(2, 6)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If            '2,0

            '******************************************************************************************
            '           SECTION 4
            '******************************************************************************************
            CurrentY = 947
            ' Section 4 is drawn only for a nonzero Sums(3,0). Its caption is drawn 12 pixels
            ' above the row, and CurrentY is then set back to 947 for the amounts.
            If Sums(3, 0) Then
                CurrentY = CurrentY - 12
                CurrentX = 47
                Graphics.FromImage(Pict0.Image).DrawString("Μερισ.Δικαιωμ.", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentY = CurrentY + 12
                CurrentX = 163
                Wstr = Trim$(Format(Sums(3, 0) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                If Sums(3, 1) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(3, 1) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(0) Then
                    Wstr = Trim$(Format(Lprost(0) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(3, 4) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                ' Unlike sections 1 to 3, this X 797 amount is drawn even when Sums(3,1) is zero.
                Wstr = Trim$(Format((Sums(3, 1) + Sums(3, 4)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                CurrentX = 797
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                '
                CurrentY = 981
                ' Row 3 uses XarPos(1) both for its computed column 2 and for this displayed rate,
                ' with no doubling.
                If XarPos(1) Then
                    CurrentX = 403
                    Graphics.FromImage(Pict0.Image).DrawString(Format(XarPos(1) / 100, "##0.00"), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(3, 2) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(3, 2) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(3, 5) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                ' Column 2 plus its surcharge in column 5, drawn even when both are zero.
                Wstr = Trim$(Format((Sums(3, 2) + Sums(3, 5)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                CurrentX = 797
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentY = 1015
                If XarPos(1) Then
                    CurrentX = 403
                    Graphics.FromImage(Pict0.Image).DrawString("20", Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                If Sums(3, 3) Then
                    CurrentX = 447
                    Wstr = Trim$(Format(Sums(3, 3) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                If Lprost(1) Then
                    Wstr = Trim$(Format(Lprost(1) / 100, "##0.00"))
                    Wstr = New String(" "c, 6 - Len(Wstr)) & Wstr
                    CurrentX = 557
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                    CurrentX = 668
                    Wstr = Trim$(Format(Sums(3, 6) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If

                '**** EKPTOSI  trimhnou
                CurrentY = 1007
                ' The label sits at Y 1007, between the rows at 981 and 1015, and pads the month
                ' as in section 1.
                CurrentX = 43
                Graphics.FromImage(Pict0.Image).DrawString(New String(" "c, 2 - Len(CStr(Leos))) & Leos & "         " & Strings.Right(Letos(0), 2), Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                '*******
                CurrentY = 1043
                ' At Y 1043 the value at X 130 is column 3 plus its surcharge in column 6, drawn
                ' to the left of the usual X 163 position.
                Wstr = Trim$(Format((Sums(3, 3) + Sums(3, 6)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                CurrentX = 130
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 447
                Wstr = Trim$(Format((Sums(3, 1) + Sums(3, 2) + Sums(3, 3)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                If Sums(3, 4) + Sums(3, 5) + Sums(3, 6) Then
                    CurrentX = 668
                    Wstr = Trim$(Format((Sums(3, 4) + Sums(3, 5) + Sums(3, 6)) / 100, "##,###,##0.00"))
                    Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                    Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 797

                ' Combined value over columns 1 to 6 of row 3, drawn even at zero.
                Wstr = Trim$(Format((Sums(3, 1) + Sums(3, 2) + Sums(3, 3) + Sums(3, 4) + Sums(3, 5) + Sums(3, 6)) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            End If            '3,0

            '******************************************************************************************
            '           TOTALS
            '******************************************************************************************
            CurrentY = 1077
            CurrentX = 163
            ' Grand total of column 0 over all four rows, plus column 9 of rows 1 and 2.
            Total(0) = Sums(0, 0) + Sums(1, 0) + Sums(1, 9) + Sums(2, 0) + Sums(2, 9) + Sums(3, 0)
            Wstr = Trim$(Format(Total(0) / 100, "##,###,##0.00"))
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)   'Total

            CurrentX = 447
            ' Adds every base amount: columns 1, 2 and 3 of all rows, column 7 of rows 0 and 1,
            ' and column 10 of row 1. Total(1) starts from this so that the X 797 value is base
            ' plus surcharge. Example: a base of 100000 and surcharges of 3000 print 1,000.00,
            ' 30.00 and 1,030.00.
            Total(0) = Sums(0, 1) + Sums(0, 7) + Sums(1, 1) + Sums(1, 7) + Sums(1, 10) + Sums(2, 1) + Sums(3, 1) + Sums(0, 2) + Sums(1, 2) + Sums(2, 2) + Sums(3, 2) + Sums(0, 3) + Sums(1, 3) + Sums(2, 3) + Sums(3, 3)
            Total(1) = Total(0)
            Wstr = Trim$(Format(Total(0) / 100, "##,###,##0.00"))
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
            '
            Total(0) = Sums(0, 4) + Sums(0, 8) + Sums(1, 4) + Sums(1, 8) + Sums(1, 11) + Sums(2, 4) + Sums(3, 4) + Sums(0, 5) + Sums(1, 5) + Sums(2, 5) + Sums(3, 5) + Sums(0, 6) + Sums(1, 6) + Sums(2, 6) + Sums(3, 6)
            ' Total(0) now holds every surcharge cell (columns 4, 5 and 6 of all rows, column 8 of
            ' rows 0 and 1, column 11 of row 1), and Total(1) becomes the combined value.
            Total(1) = Total(1) + Total(0)
            ' The surcharge total is shown only when nonzero. The base and combined totals are
            ' always drawn, even as "0.00".
            If Total(0) Then
                CurrentX = 668
                Wstr = Trim$(Format(Total(0) / 100, "##,###,##0.00"))
                Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
                Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                '
            End If
            CurrentX = 797
            Wstr = Trim$(Format(Total(1) / 100, "##,###,##0.00"))
            Wstr = New String(" "c, 13 - Len(Wstr)) & Wstr
            Graphics.FromImage(Pict0.Image).DrawString(Wstr, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
        End If
        ' Closing here, outside the RecordCount test, leaves RstRslt2 closed for the next call
        ' whether or not a row was found.
        RstRslt2.Close()
    End Sub

End Class
