' ShowMetabErg draws one page of a printed form into Pict0. It clones a blank page image from Temp
' and writes record values at fixed pixel positions with DrawString. Pages picks the layout: 0
' uses Temp(0), 1 uses Temp(2), 2 uses Temp(1), and 3 to 6 share Temp(3). Values come from the
' current row of RstRslt1. RstRslt2 and RstRslt3 are opened against MisCon for lookups and closed
' again in the same case. Page 2 refills Wypo with up to four Ypo codes, and pages 3 to 6 number
' their rows by matching against whatever Wypo holds at that moment.
Imports ADODB
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Entypa
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads Pages, RstRslt1, Lrec, Lypo, Sdate and Wypo. Writes Pict0, both scroll bars, Wypo, Aa,
    ''' RecNos, Work, CurrentX and CurrentY. A Pages value outside 0 to 6 matches no case, so
    ''' nothing is drawn and Pict0 is left unchanged.
    ''' </summary>
    Private Sub ShowMetabErg()
        Dim Str1 As String
        Dim StrA As String
        Dim StrB As String
        ' Used only on page 2. It is incremented before it is tested, so it reaches 5 at most
        ' before the loop exits.
        Dim YpoCount As Byte
        Select Case Pages
            Case 0
                ' FontChangeSize returns a new font of the given size, and each case sets the size
                ' before its first DrawString.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 16)
                ' Drawing goes onto a clone, so the Temp template stays blank and the next call
                ' starts from an empty page.
                Pict0.Image = Temp(0).Image.Clone
                ' A WinForms scroll bar can only reach Maximum - LargeChange + 1, so adding
                ' LargeChange - 1 makes the last reachable value equal the overflow. For example,
                ' with Pict0 1200 wide, Frame 800 and LargeChange 100, Maximum is 499 and the
                ' furthest scroll is 400.
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                ' Resetting both Values to 0 shows each newly drawn page from its top-left corner.
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                CurrentY = 340
                CurrentX = 133
                Using G As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(Pict0.Image)
                    ' Only characters 2, 3 and 4 of field 8 are drawn, with spacing that places
                    ' each one in its own printed box. For example "A123" gives "1  2 3".
                    G.DrawString(Mid(RstRslt1.Fields(8).Value, 2, 1) & "  " & Mid(RstRslt1.Fields(8).Value, 3, 1) & " " & Mid(RstRslt1.Fields(8).Value, 4, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'AFM
                End Using
                CurrentY = 368
                CurrentX = 170
                ' This draws the last column of RstRslt1.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(RstRslt1.Fields.Count - 1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'TYPOS ERGAZ
                CurrentY = 467
                CurrentX = 150
                ' Field 20 is read as ten 24-character blocks. The first block whose first four
                ' characters are "0001" supplies characters 5 to 14, drawn one per box 13.33 px
                ' apart. For example, a match at Work = 2 uses code positions 49 to 52 and draws
                ' positions 53 to 62. If no block matches, nothing is drawn here.
                For Work = 0 To 9
                    If Mid(RstRslt1.Fields(20).Value, Work * 24 + 1, 4) = "0001" Then
                        For I = 0 To 9
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(20).Value, Work * 24 + 5 + I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'APODOXES 1-10
                            CurrentX = CurrentX + 13.333333333333334
                        Next I
                        Exit For
                    End If
                Next Work
                ' This stays on the same line (Y 467) and draws nine characters of field 3, 16 px
                ' apart, from X 590 to X 718.
                CurrentX = 590
                For I = 1 To 9
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(3).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KWDIKOS EKSOF
                    CurrentX = CurrentX + 16
                Next I
                CurrentY = 503
                CurrentX = 223
                'AA EKSOF
                If Trim(RstRslt1.Fields(1).Value) = "" Then
                    ' When field 1 is blank, all of field 0 is drawn on one line.
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(0).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                Else
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, 1, InStr(1, RstRslt1.Fields(0).Value, " ")), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentY = 560
                CurrentX = 223
                If Trim(RstRslt1.Fields(1).Value) <> "" Then
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(0).Value, InStr(1, RstRslt1.Fields(0).Value, " ") + 1, 40), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                End If
                CurrentX = 621
                'DESCR
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(1).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'PEDIO E
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 973
                CurrentX = 93
                ' Field 19 holds three 12-character groups, starting at positions 1, 13 and 25.
                ' From each group, characters 1, 2, 4, 5, 7, 8, 10 and 11 are drawn, and
                ' characters 3, 6, 9 and 12 are skipped.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 1, 1) & " " & Mid(RstRslt1.Fields(19).Value, 2, 1) & " " & Mid(RstRslt1.Fields(19).Value, 4, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 5, 1) & " " & Mid(RstRslt1.Fields(19).Value, 7, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 8, 1) & " " & Mid(RstRslt1.Fields(19).Value, 10, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 11, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KAD 1
                'DESCR KAD1
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 1, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                ' The KadEfor lookup uses the trimmed first group, with quotes doubled. If a row
                ' is found, its two columns are joined, cut to 63 characters and drawn at size 8
                ' at X 301 on the same line. If no row is found, nothing is drawn.
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                    CurrentX = 301
                    'DESCR KAD1
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), 63), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'PEDIO E
                End If
                ' RstRslt2 must be closed here because the next group reopens the same recordset.
                RstRslt2.Close()
                ' Size 14 is restored even when the lookup found nothing, so the next code line is
                ' always drawn at 14.
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 1053
                CurrentX = 93
                ' The second group, positions 13 to 24, uses the same character picks offset by
                ' 12.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 13, 1) & " " & Mid(RstRslt1.Fields(19).Value, 14, 1) & " " & Mid(RstRslt1.Fields(19).Value, 16, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 17, 1) & " " & Mid(RstRslt1.Fields(19).Value, 19, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 20, 1) & " " & Mid(RstRslt1.Fields(19).Value, 22, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 23, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KAD 2
                'DESCR KAD2
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 13, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                    CurrentX = 301
                    'DESCR KAD2
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), 63), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'PEDIO E
                End If
                RstRslt2.Close()
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                CurrentY = 1083
                CurrentX = 93
                ' The third group, positions 25 to 36, uses the same character picks offset by 24.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(19).Value, 25, 1) & " " & Mid(RstRslt1.Fields(19).Value, 26, 1) & " " & Mid(RstRslt1.Fields(19).Value, 28, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 29, 1) & " " & Mid(RstRslt1.Fields(19).Value, 31, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 32, 1) & " " & Mid(RstRslt1.Fields(19).Value, 34, 1) & "  " & Mid(RstRslt1.Fields(19).Value, 35, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KAD 3
                'DESCR KAD3
                RstRslt2.Open("Select KadPer1,KadPer2 From KadEfor Where KadCode='" & Replace(Trim(Mid(RstRslt1.Fields(19).Value, 25, 12)), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                If RstRslt2.RecordCount > 0 Then
                    Pict0.Font = VB6.FontChangeSize(Pict0.Font, 8)
                    CurrentX = 301
                    'DESCR KAD3
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt2.Fields(0).Value & RTrim(RstRslt2.Fields(1).Value), 63), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'PEDIO E
                End If
                RstRslt2.Close()

            ' Page 1 draws RstRslt1 fields 9 to 18 onto Temp(2).
            Case 1
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                Pict0.Image = Temp(2).Image.Clone
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                'FEK
                CurrentY = 193
                CurrentX = 247
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(9).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'ETOS FEK
                CurrentX = 637
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(10).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'PROIS GNOM
                CurrentY = 223
                CurrentX = 513
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(11).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'ARITHMOS GNOM
                CurrentY = 311
                CurrentX = 163
                ' Both strings are cleared because the split loop assigns Str1 only when it finds
                ' a non-digit.
                Str1 = ""
                StrA = ""
                ' Scans from the end. Trailing digits go to StrA, and everything up to the last
                ' non-digit goes to Str1. For example "AB/123" gives "AB/" and "123", and "ΟΔΟΣ12"
                ' gives "ΟΔΟΣ" and "12". An all-digit value leaves Str1 empty, and an empty field
                ' leaves both empty.
                For I = Len(RstRslt1.Fields(12).Value) To 1 Step -1
                    If Mid(RstRslt1.Fields(12).Value, I, 1) >= "0" And Mid(RstRslt1.Fields(12).Value, I, 1) <= "9" Then
                        StrA = Mid(RstRslt1.Fields(12).Value, I, 1) & StrA
                    Else
                        Str1 = Mid(RstRslt1.Fields(12).Value, 1, I)
                        Exit For
                    End If
                Next I
                ' The part before the trailing digits goes at X 163, and the digits go at X 467 on
                ' the same line.
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Str1, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'LETTERS PART
                'LETTERS PART
                CurrentX = 467
                'NUMERS PART
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(StrA, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                ' Only the first five characters of field 14 are drawn, each separated by one
                ' space.
                CurrentX = 539
                'DATE GN
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(14).Value, 1, 1) & " " & Mid(RstRslt1.Fields(14).Value, 2, 1) & " " & Mid(RstRslt1.Fields(14).Value, 3, 1) & " " & Mid(RstRslt1.Fields(14).Value, 4, 1) & " " & Mid(RstRslt1.Fields(14).Value, 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                CurrentX = 667
                'PROIS GIA
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(13).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'ARITHMOS GIA
                CurrentY = 339
                CurrentX = 461
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(15).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'IMER. GIA
                CurrentY = 368
                CurrentX = 380
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(16).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                'MIN. GIA
                CurrentY = 397
                CurrentX = 301
                'KYROS FORWN
                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt1.Fields(17).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)

                CurrentX = 597
                ' The nine characters of field 18 are drawn 18.67 px apart, from X 597 to about X
                ' 746.
                For I = 1 To 9
                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt1.Fields(18).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KWDIKOS EFOR
                    CurrentX = CurrentX + 18.666666666666668
                Next I
            ' Page 2 lists up to four Ypo rows of the record Lrec, each in its own block on
            ' Temp(1).
            Case 2
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 14)
                Pict0.Image = Temp(1).Image.Clone
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                YpoCount = 0 'MEXRI 4 YPODOM
                ' Wypo is cleared first, so codes from an earlier record or call do not survive.
                ' Unused slots stay empty, and pages 3 to 6 compare against them.
                Wypo(1 - 1) = ""
                Wypo(2 - 1) = ""
                Wypo(3 - 1) = ""
                Wypo(4 - 1) = ""
                ' If Lypo is blank, every Ypo row of Lrec with Yenerg=1 is loaded. Otherwise only
                ' the row with Ycode = Lypo is loaded. Sorting by Ycode fixes which rows get the
                ' numbers 1 to 4.
                If Trim(Lypo) = "" Then
                    RstRslt2.Open("Select * From Ypo Where Yenerg=1 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "' Order By Ccode,Ycode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RstRslt2.Open("Select * From Ypo Where Yenerg=1 And Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And Ycode='" & Replace(Lypo, "'", "''") & "' Order By Ccode,Ycode", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                ' Only the first four rows are drawn. The fifth pass makes YpoCount 5 and exits
                ' before anything is drawn or stored.
                If RstRslt2.RecordCount > 0 Then
                    RstRslt2.MoveFirst()
                    Do
                        YpoCount = YpoCount + 1
                        If YpoCount > 4 Then Exit Do
                        ' Wypo slot YpoCount-1 keeps column 1 of the row, so Wypo(0) holds the
                        ' code of block 1.
                        Wypo(YpoCount - 1) = RstRslt2.Fields(1).Value 'YPODEI1
                        ' Each block is 5450/15, about 363.3 px, below the previous one. The
                        ' number line sits at 2500/15 = 166.7 px for block 1 and (2500+5450)/15 =
                        ' 530 px for block 2.
                        CurrentY = (2500 + (YpoCount - 1) * 5450) / 15 'NO YPODEI1
                        CurrentX = 87
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" " & YpoCount, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 393
                        'DATE PIANIS
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(6).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(6).Value, 3, 1) & " " & Mid(RstRslt2.Fields(6).Value, 4, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        ' Within a block, the lines run at offsets 2500, 4130, 4680 and 5280, each
                        ' divided by 15 like the block step.
                        CurrentY = (4130 + (YpoCount - 1) * 5450) / 15 'AFM
                        CurrentX = 237
                        Str1 = ""
                        StrA = ""
                        ' Field 2 is split the same way as field 12 on page 1: trailing digits go
                        ' to StrA and the rest goes to Str1.
                        For I = Len(RstRslt2.Fields(2).Value) To 1 Step -1
                            If Mid(RstRslt2.Fields(2).Value, I, 1) >= "0" And Mid(RstRslt2.Fields(2).Value, I, 1) <= "9" Then
                                StrA = Mid(RstRslt2.Fields(2).Value, I, 1) & StrA
                            Else
                                Str1 = Mid(RstRslt2.Fields(2).Value, 1, I)
                                Exit For
                            End If
                        Next I
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Str1, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        'LETTERS PART
                        CurrentX = 573
                        'DATE GN
                        'NUMERS PART
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(StrA, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentX = 727
                        ' The first five characters of field 4 are drawn with alternating single
                        ' and double spaces.
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt2.Fields(4).Value, 1, 1) & " " & Mid(RstRslt2.Fields(4).Value, 2, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 3, 1) & " " & Mid(RstRslt2.Fields(4).Value, 4, 1) & "  " & Mid(RstRslt2.Fields(4).Value, 5, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = (4680 + (YpoCount - 1) * 5450) / 15 'FORES
                        CurrentX = 237
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(3).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        CurrentY = (5280 + (YpoCount - 1) * 5450) / 15 'SKOPOS
                        CurrentX = 237
                        System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt2.Fields(5).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                        ' The loop ends when EOF is reached after MoveNext, or earlier through the
                        ' YpoCount check.
                        RstRslt2.MoveNext()
                    Loop Until RstRslt2.EOF
                End If
                ' RstRslt2 is closed whether or not any row was found.
                RstRslt2.Close()
            ' Pages 3 to 6 share one template and differ only in which 12-row slice of the
            ' RstRslt3 rows they draw.
            Case 3, 4, 5, 6
                Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
                Pict0.Image = Temp(3).Image.Clone
                HScroll.Maximum = Pict0.Width - Frame.Width + HScroll.LargeChange - 1
                HScroll.Minimum = 0
                HScroll.Value = 0
                VScroll.Maximum = Pict0.Height - Frame.Height + VScroll.LargeChange - 1
                VScroll.Minimum = 0
                VScroll.Value = 0
                '4X24 EMFANIZEI STIS 3-6 forail
                Aa = 0
                ' The query loads the Ergaz rows of Lrec with EypalOrom<=2 (and Eypo = Lypo when
                ' Lypo is set). Each row must have an ErgDates entry whose Dapol is blank or whose
                ' first six characters are at least Sdate's yyyyMM. Pros, the latest qualifying
                ' Dpros, is appended as the last column, and rows are sorted by Eepon.
                If Trim(Lypo) = "" Then
                    RstRslt3.Open("Select Ergaz.*,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros Desc) As Pros From Ergaz Where Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And EypalOrom<=2 And Ecode In (Select Ecode From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Ccode,Eepon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                Else
                    RstRslt3.Open("Select Ergaz.*,(Select Top 1 Dpros From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "') Order By Dpros Desc) As Pros From Ergaz Where Ccode='" & Replace(Trim(Lrec), "'", "''") & "' And Eypo='" & Replace(Lypo, "'", "''") & "' And EypalOrom<=2 And Ecode In (Select Ecode From ErgDates Where ErgDates.Ccode=Ergaz.Ccode And ErgDates.Ecode=Ergaz.Ecode And (Rtrim(Dapol)='' Or Left(Dapol,6)>='" & Format(Sdate, "yyyyMM") & "')) Order By Ccode,Eepon", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
                End If
                ' If no rows come back, the recordset is closed and the method exits, so the page
                ' shows the blank template.
                If RstRslt3.RecordCount > 0 Then
                    RstRslt3.MoveFirst()
                Else
                    If RstRslt3.EOF Then
                        RstRslt3.Close()
                        Exit Sub
                    End If
                End If
                ' Each of pages 3 to 6 holds 12 rows. Aa counts every row from 1 and only rows
                ' above 12*(Pages-3) are drawn, so page 4 draws rows 13 to 24.
                Aa = 0
                If RstRslt3.RecordCount > 0 Then
                    RstRslt3.MoveFirst()
                    Do
                        ' A row whose Pros is null is skipped without being counted in Aa, so it
                        ' never uses up one of the 12 slots.
                        If Not IsDBNull(RstRslt3.Fields(RstRslt3.Fields.Count - 1).Value) Then
                            ' Aa is tested before it is incremented, so the bookmark saved is that
                            ' of the page's first drawn row. For page 4, Aa is 12 on the 13th
                            ' counted row. The bookmark is stored only while RecNos(Pages-3) is
                            ' still 0, so an existing value is never overwritten.
                            If RecNos(Pages - 3) = 0 And Aa >= 12 * (Pages - 3) Then RecNos(Pages - 3) = RstRslt3.Bookmark
                            Aa = Aa + 1
                            ' Reading stops at the first row past this page's last slot,
                            ' 12*(Pages-2), so later rows are never visited.
                            If Aa > 12 * (Pages - 2) Then Exit Do
                            If Aa > 12 * (Pages - 3) Then
                            ' Row n of the page, from 1 to 12, is drawn at (2070 + n*480)/15. Row
                            ' 1 lands at Y 170 and row 12 at Y 522, 32 px apart.
                            CurrentY = (2070 + (Aa - 12 * (Pages - 3)) * 480) / 15 'A/A
                            CurrentX = 63
                            ' Field 40 is compared with the four Wypo codes, and the first match
                            ' draws its 1-based slot number at X 153. If nothing matches, the
                            ' column is left blank.
                            For I = 0 To 3
                                If Wypo(I) = RstRslt3.Fields(40).Value Then
                                    CurrentX = 153
                                    System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(" " & I + 1, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'A/A
                                    Exit For
                                End If
                            Next I
                            CurrentX = 178
                            ' Fields 61, 3 and 5 are cut to fixed widths so they do not run into
                            ' the next column. Field 2 is drawn in full.
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(61).Value, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KWD ASFALISHS
                            CurrentX = 320
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(2).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'KOD EFORIOU
                            CurrentX = 523
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(3).Value, 11), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'AFM EMP
                            CurrentX = 650
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Microsoft.VisualBasic.Left(RstRslt3.Fields(5).Value, 10), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'AFM APAS

                            For I = 1 To 9
                                ' The nine characters of field 43 are placed at (11070 +
                                ' I*270)/15, which gives X 756 for I=1 up to X 900 for I=9, 18 px
                                ' apart.
                                CurrentX = (11070 + I * 270) / 15
                                System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt3.Fields(43).Value, I, 1), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'AMKA APAS 
                            Next I
                            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 10)
                            CurrentX = 914
                            ' Pros is read as year, month and day in positions 1-4, 5-6 and 7-8,
                            ' and drawn in the reverse order. For example "AAAABBCC" gives "CC BB
                            ' AAAA". It is drawn at size 10, and size 12 is restored straight
                            ' after.
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(Mid(RstRslt3.Fields(RstRslt3.Fields.Count - 1).Value, 7, 2) & " " & Mid(RstRslt3.Fields(RstRslt3.Fields.Count - 1).Value, 5, 2) & " " & Mid(RstRslt3.Fields(RstRslt3.Fields.Count - 1).Value, 1, 4), Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'HM PISTOP 
                            Pict0.Font = VB6.FontChangeSize(Pict0.Font, 12)
                            CurrentX = 1000
                            '(11)
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(RstRslt3.Fields(56).Value, Pict0.Font, Brushes.Black, CurrentX, CurrentY) 'EIDOS APOD EF
                            ' GetApodoxes receives this row, Sdate's year and month, and field 58.
                            ' Work is read afterwards as the amount for column 13.
                            Call GetApodoxes(RstRslt3, Year(Sdate), 0, Month(Sdate), 0, RstRslt3.Fields(58).Value, "", "", 0, 0, 0, "", "", Work)
                            CurrentX = 1141
                            ' Work is treated as hundredths, so 123456 becomes "1,234.56" and 0
                            ' becomes "0.00".
                            StrB = Format(Work / 100, "###,##0.00")
                            ' Pads on the left to 10 characters so amounts line up on the right.
                            ' If the formatted text is longer than 10 characters, from
                            ' 1,000,000.00 upward, it is drawn without padding.
                            StrB = StrB.PadLeft(10)
                            '(13) MIKTO APOD EFORIOU
                            System.Drawing.Graphics.FromImage(Pict0.Image).DrawString(StrB, Pict0.Font, Brushes.Black, CurrentX, CurrentY)
                            End If

                        End If
                        ' MoveNext also runs for rows that were skipped or not drawn, so Aa and
                        ' the cursor move forward together.
                        RstRslt3.MoveNext()
                    Loop Until RstRslt3.EOF
                End If
                ' RstRslt3 is closed after the loop ends, whether through EOF or the page limit.
                RstRslt3.Close()
        End Select

    End Sub

End Class
