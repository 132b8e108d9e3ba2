' Prints one record of a payroll-style listing as fixed-width lines through Lbprint.PutLine. Each
' line is padded to column 171 and followed by a five-character tag and a key string built from
' the current row's fields. Earnings labels and amounts fill the first 58 columns of the shared
' Lin buffer. PrtTam_OikMisthKat and PrtProk_OikMisthKat are called after a line's earnings part
' is built and before it is padded and printed, and PrtSums_OikMisthKat prints the totals. Totals
' live in the caller's Sums array: column 0 for the current part, column 1 for this record and
' column 2 running on across calls, with every amount an integer in hundredths that is printed
' divided by 100.
Imports MSFlexGridLib
Imports VB = Microsoft.VisualBasic
Partial Module LbOik
    'aplo misodosia
    'pivate sub PrtOne_OikMisthKat
    '------------------------------------------------------
    Private Sub PrtOne_OikMisthKat(ByVal Prt As Lbprint, ByVal RstRslt1 As ADODB.Recordset, ByRef PrtKin As Lbprog.Kinrec, ByVal AsfHm As Boolean, ByRef Sums(,) As Integer, ByVal Pos As Byte, ByVal Etos As Short, ByVal Month As Byte)
        '-----------------------------------------------
        Dim RstE As New ADODB.Recordset


        'mhdenises ta athroismata
        For I = 0 To 11
            ' Columns 0 and 1 restart at zero on every call; column 2 is left alone, so it keeps
            ' adding up over successive calls.
            Sums(I, 0) = 0 : Sums(I, 1) = 0
        Next
        ' Reads the row before the current position, or the last row when at EOF; the closing
        ' MoveNext returns the cursor to where it was on entry.
        If RstRslt1.EOF Then
            RstRslt1.MoveLast()
        Else
            RstRslt1.MovePrevious()
        End If

        '2 grammh
        Lin = RstRslt1.Fields(3).Value & New String(" "c, 11 - Len(RstRslt1.Fields(3).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value & New String(" "c, 31 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 5).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value & New String(" "c, 16 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 4).Value)) & RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value & New String(" "c, 16 - Len(RstRslt1.Fields(RstRslt1.Fields.Count - 3).Value)) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 10) & New String(" "c, 11 - Len(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 1, 10))) & Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 11, 10) & New String(" "c, 11 - Len(Mid(RstRslt1.Fields(RstRslt1.Fields.Count - 2).Value, 11, 10)))

        ' The header holds field 3 (width 11), the fields five, four and three places from the end
        ' (widths 31, 16, 16), and the first 20 characters of the field two from the end split
        ' into two 10-character halves padded to 11 each: 96 columns before padding to 171. Every
        ' pad width must be at least the value's length, since a negative count makes New String
        ' throw. The key argument, repeated on every line, is field 0 padded to 47, then fields 0
        ' and 1 at 10 each padded out to a 47-column block, then fields 0 and 3 at 10 each: 114
        ' columns.
        Prt.PutLine(Lin & New String(" "c, 171 - Len(Lin)) & "2    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))
        ' The 3-character prefix, the 6-column day count, the 7-column hour count and two
        ' separating spaces make 18 columns, which is why later earnings lines start with 18
        ' blanks.
        Select Case RstRslt1.Fields(6).Value
            Case 0
                Lin = "ΤΑ "
            Case 8
                Lin = "ΑΝ "
        End Select

        'TO PLHTHOS HMEROMISTHION
        If AsfHm Then
            ' With AsfHm set, the days shown leave out the share given to the sickness block:
            ' Kdays=25, KdtAsth(0)+KdtAsth(3)=5 and Khmeres=2000 give 25-RoundNum(25*5/(5+20))=20,
            ' and the sickness line prints the other 5. A zero Kdays prints "0" without computing
            ' the ratio.
            If PrtKin.Kdays <> 0 Then
                Wstr = CStr(PrtKin.Kdays - RoundNum(PrtKin.Kdays * (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(3)) / (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(3) + PrtKin.Khmeres / 100), 0))
            Else
                Wstr = "0"

            End If
        Else
            ' Without AsfHm, Khmeres is read in thousandths: 25000 prints as 25.00.
            Wstr = Format(PrtKin.Khmeres / 1000, "##0.00")
        End If
        Lin = Lin & New String(" "c, 6 - Len(Wstr)) & Wstr & " "
        ' Hours are IergHours scaled by Khmeres/1,000,000 and right-aligned in 7 columns.
        Wstr = Format(PrtKin.IergHours * (PrtKin.Khmeres / 1000000), "####0.0")
        Lin = Lin & New String(" "c, 7 - Len(Wstr)) & Wstr & " "


        'basikes aposodes
        '-----------------
        If PrtKin.Kmisthos <> 0 Then
            ' Each earnings entry is a 29-column label, a 10-column right-aligned amount and a
            ' space, 40 columns in all. An absent entry becomes 40 blanks so the columns after it
            ' stay aligned, and each printed amount is also added to Sums(0,0).
            Lin = Lin & "ΒΑΣΙΚΕΣ ΑΠΟΔΟΧΕΣ             "
            Wstr = Format(PrtKin.Kmisthos / 100, "###,##0.00")
            Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + PrtKin.Kmisthos
        Else
            Lin = Lin & New String(" "c, 40)
        End If

        ' Byte counters passed to PrtTam_OikMisthKat and PrtProk_OikMisthKat; the guards below
        ' stop calling them once TamTotPos exceeds 1 or ProkTotPos exceeds 3.
        Dim TamTotPos, ProkTotPos As Byte
        TamTotPos = 0 : ProkTotPos = 0
        'EDW GINETAI TO RESET TOY POS Gia neo kathe idioktino na einai 0
        Pos = 0
        ' The first call of each routine happens on the basic-pay line whether or not Kmisthos is
        ' zero.
        PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
        PrtProk_OikMisthKat(PrtKin, Sums, ProkTotPos)
        Lin = Lin & New String(" "c, 171 - Len(Lin))

        Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))


        ' Rows 0-7 come from Kaxia and rows 8-9 from KepidAxia. Rows 10-37 come from Ksposo(I-10,
        ' 0) with the label KsymbEpiLekt(I-9), so the amount and label indexes are offset by one.
        For I = 0 To 37
            Lin = New String(" "c, 18)
            Select Case I
                Case 0, 1, 2, 3, 4, 5, 6, 7
                    If PrtKin.Kaxia(I) <> 0 Then
                        Select Case I
                            Case 0
                                Lin = Lin & "ΥΠΕΡΕΡΓΑΣΙΑ                  "
                            Case 1
                                ' Labels depend on the period: from Etos 2015 row 1 uses a
                                ' different text, and from month 8 of 2010 on rows 1-4 show the
                                ' lower multipliers.
                                If Etos >= 2015 Then
                                    Lin = Lin & "ΕΠΙΠΛΈΟΝ ΩΡΕΣ                "
                                ElseIf Etos > 2010 Or (Etos = 2010 And Month >= 8) Then
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,20                "
                                Else
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,25                "
                                End If
                            Case 2
                                If Etos > 2010 Or (Etos = 2010 And Month >= 8) Then
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,40                "
                                Else
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,50                "
                                End If

                            Case 3
                                If Etos > 2010 Or (Etos = 2010 And Month >= 8) Then
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,60                "
                                Else
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,75                "
                                End If

                            Case 4
                                If Etos > 2010 Or (Etos = 2010 And Month >= 8) Then
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 1,80                "
                                Else
                                    Lin = Lin & "ΥΠΕΡΩΡΙΑ 2,00                "
                                End If


                            Case 5
                                Lin = Lin & "ΝΥΧΤΕΡΙΝΕΣ                   "
                            Case 6
                                Lin = Lin & "ΚΥΡΙΑΚΕΣ-ΑΡΓΙΕΣ              "
                            Case 7
                                Lin = Lin & "ΝΥΧΤΕΡΙΝΕΣ ΚΥΡΙΑΚΕΣ-ΑΡΓΙΕΣ   "
                        End Select
                        Wstr = Format(PrtKin.Kaxia(I) / 100, "###,##0.00")
                        Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
                        Sums(0, 0) = Sums(0, 0) + PrtKin.Kaxia(I)
                    End If
                Case 8, 9
                    If PrtKin.KepidAxia(I - 8) <> 0 Then
                        If PrtKin.KepidLekt(I - 8) = "" Then
                            ' The description is looked up once and stored back in PrtKin, which
                            ' is passed ByRef, so the caller keeps it. Quotes are doubled for the
                            ' SQL literal. The static cursor fills in RecordCount.
                            RstE.Open("Select Epper From Epi Where Epcode='" & Replace(PrtKin.KepidCod(I - 8), "'", "''") & "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                            If RstE.RecordCount > 0 Then
                                PrtKin.KepidLekt(I - 8) = RstE.Fields(0).Value
                            End If
                            RstE.Close()
                        End If
                        ' The stored description is padded to 29 without truncation, so it must be
                        ' at most 29 characters; rows 10-37 cut their label to 28 first, which
                        ' keeps a space before the amount.
                        Lin = Lin & PrtKin.KepidLekt(I - 8) & New String(" "c, 29 - Len(PrtKin.KepidLekt(I - 8)))
                        Wstr = Format(PrtKin.KepidAxia(I - 8) / 100, "###,##0.00")
                        Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
                        Sums(0, 0) = Sums(0, 0) + PrtKin.KepidAxia(I - 8)
                    End If
                Case Else
                    If PrtKin.Ksposo(I - 10, 0) <> 0 Then
                        Lin = Lin & Mid(PrtKin.KsymbEpiLekt(I - 9), 1, 28) & New String(" "c, 29 - Len(Mid(PrtKin.KsymbEpiLekt(I - 9), 1, 28)))
                        Wstr = Format(PrtKin.Ksposo(I - 10, 0) / 100, "###,##0.00")
                        Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
                        Sums(0, 0) = Sums(0, 0) + PrtKin.Ksposo(I - 10, 0)

                    End If
            End Select

            ' Lin starts as 18 blanks, so it trims to empty only when the row had no amount; the
            ' column routines are called only for rows that will print.
            If Trim(Lin) <> "" Then
                If TamTotPos <= 1 Then
                    PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
                End If
                If ProkTotPos <= 3 Then
                    PrtProk_OikMisthKat(PrtKin, Sums, ProkTotPos)
                End If
            End If

            ' The blank test is repeated after the calls, so the row prints if Lin holds any text
            ' at that point.
            If Trim(Lin) <> "" Then
                Lin = Lin & New String(" "c, 171 - Len(Lin))
                Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))

            End If

        Next I


        '==========================================================
        Lin = New String(" "c, 18)
        If PrtKin.Kanadrom <> 0 Then
            Lin = Lin & "ΑΝΑΔΡΟΜΙΚΑ                   "
            Wstr = Format(PrtKin.Kanadrom / 100, "###,##0.00")
            Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + PrtKin.Kanadrom
        Else
            Lin = Lin & New String(" "c, 40)
        End If

        ' Unlike the loop rows, the column routines are called here even when Kanadrom is zero.
        If TamTotPos <= 1 Then
            PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
        End If
        If ProkTotPos <= 3 Then
            PrtProk_OikMisthKat(PrtKin, Sums, ProkTotPos)
        End If


        If Trim(Lin) <> "" Then
            Lin = Lin & New String(" "c, 171 - Len(Lin))

            Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))
        End If

        ' Column entries still owed go on extra lines that start with 18 blanks. J is the smaller
        ' counter, so TamTotPos=2 and ProkTotPos=1 give J=1 and three passes, each calling only
        ' the routines whose counter is still in range.
        If TamTotPos <= 1 Or ProkTotPos <= 3 Then
            J = If(ProkTotPos < TamTotPos, ProkTotPos, TamTotPos)
            For I = J To 3
                Lin = New String(" "c, 18)
                If TamTotPos <= 1 Then
                    PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
                End If
                If ProkTotPos <= 3 Then
                    PrtProk_OikMisthKat(PrtKin, Sums, ProkTotPos)
                End If
                If Trim(Lin) <> "" Then
                    Lin = Lin & New String(" "c, 171 - Len(Lin))

                    Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))

                End If
            Next I
        End If
        ' Rows 4-6 take this part's contributions. Row 7 adds rows 1, 4, 5 and 6, row 8 is row 0
        ' minus row 7, row 9 adds rows 0 and 2 plus KergodXart and KergodOga, and row 11 is row 8
        ' minus row 10. Example: row 0 at 100000 and rows 1, 4, 5, 6 at 10000, 2000, 1000, 5000
        ' give row 7 18000 and row 8 82000. Rows 1, 2, 3 and 10 are not written in this method.
        Sums(4, 0) = Sums(4, 0) + PrtKin.KergazXart
        Sums(5, 0) = Sums(5, 0) + PrtKin.KergazOga
        Sums(6, 0) = Sums(6, 0) + PrtKin.Kfmy(0) + PrtKin.Kfmy(1) + PrtKin.KeisfAll

        Sums(7, 0) = Sums(7, 0) + Sums(1, 0) + Sums(4, 0) + Sums(5, 0) + Sums(6, 0)
        Sums(8, 0) = Sums(8, 0) + Sums(0, 0) - Sums(7, 0)
        Sums(9, 0) = Sums(9, 0) + Sums(0, 0) + Sums(2, 0) + PrtKin.KergodXart + PrtKin.KergodOga
        Sums(11, 0) = Sums(11, 0) + Sums(8, 0) - Sums(10, 0)

        Lin = ""
        ' Pos is passed ByVal, so these resets change only this call's copy.
        Pos = 0
        PrtSums_OikMisthKat(Sums, Pos)

        ' The tag ends in "3^" only on the block's last line: here when no sickness block follows,
        ' otherwise on that block's final totals line.
        If PrtKin.Kaxia3 <> 0 Then
            Prt.PutLine(Lin & "3    ", "")
        Else
            Prt.PutLine(Lin & "3^   ", "")
        End If

        'dimiourgei ta K2 gia na uparxei to kostos misthodosias
        For I = 0 To 11
            ' Column 1 now holds this record's totals and column 2 the running total; clearing
            ' column 0 lets the sickness block start its own part from zero.
            Sums(I, 1) = Sums(I, 1) + Sums(I, 0)
            Sums(I, 2) = Sums(I, 2) + Sums(I, 0)
            Sums(I, 0) = 0
        Next


        ' The sickness block prints only when Kaxia3 is nonzero, with its own day and hour counts
        ' and its Ksposo(·, 1) entries; PrtProk_OikMisthKat is not called in it.
        If PrtKin.Kaxia3 <> 0 Then
            'grammh asfalistikwn eiswforwn-------------------------
            '------------------------------------------------------
            Lin = "   "
            'TO PLHTHOS HMEROMISTHION
            If AsfHm Then
                ' The AsfHm day count here is the rounded share that the first line subtracted, so
                ' the two figures add up to Kdays: 20 + 5 = 25 in the earlier example.
                Wstr = CStr(RoundNum(PrtKin.Kdays * (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(3)) / (PrtKin.KdtAsth(0) + PrtKin.KdtAsth(3) + PrtKin.Khmeres / 100), 0))
            Else
                ' Otherwise KprAsth(0)+KprAsth(3) is read in tenths: 50 prints as 5.0.
                Wstr = Format((PrtKin.KprAsth(0) + PrtKin.KprAsth(3)) / 10, "##0.0")
            End If
            Lin = Lin & New String(" "c, 6 - Len(Wstr)) & Wstr & " "
            Wstr = Format(PrtKin.IergHours * ((PrtKin.KprAsth(0) + PrtKin.KprAsth(3)) / 10000), "####0.0")
            Lin = Lin & New String(" "c, 7 - Len(Wstr)) & Wstr & " "
            Lin = Lin & "ΑΣΘΕΝΕΙΑ                     "
            Wstr = Format(PrtKin.Kaxia3 / 100, "###,##0.00")
            Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
            Sums(0, 0) = Sums(0, 0) + PrtKin.Kaxia3

            ' The Tam counter restarts for this block, and Pos is set to 1 instead of 0 for its
            ' calls.
            TamTotPos = 0
            Pos = 1

            PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
            Lin = Lin & New String(" "c, 171 - Len(Lin))

            Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))


            ' Labels use KsymbEpiLekt(I+1) against Ksposo(I, 1), the same one-place offset as the
            ' earnings loop.
            For I = 0 To 27
                Lin = New String(" "c, 18)
                If PrtKin.Ksposo(I, 1) <> 0 Then
                    Lin = Lin & Mid(PrtKin.KsymbEpiLekt(I + 1), 1, 28) & New String(" "c, 29 - Len(Mid(PrtKin.KsymbEpiLekt(I + 1), 1, 28)))
                    Wstr = Format(PrtKin.Ksposo(I, 1) / 100, "###,##0.00")
                    Lin = Lin & New String(" "c, 10 - Len(Wstr)) & Wstr & " "
                    Sums(0, 0) = Sums(0, 0) + PrtKin.Ksposo(I, 1)

                End If

                If Trim(Lin) <> "" And TamTotPos <= 1 Then
                    PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)
                End If

                If Trim(Lin) <> "" Then
                    Lin = Lin & New String(" "c, 171 - Len(Lin))

                    Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))

                End If

            Next I
            ' Remaining Tam entries go on extra lines: TamTotPos=1 gives one more pass and 0 gives
            ' two.
            If TamTotPos <= 1 Then
                J = TamTotPos
                For I = J To 1
                    Lin = New String(" "c, 18)
                    PrtTam_OikMisthKat(PrtKin, Sums, TamTotPos, Pos)

                    If Trim(Lin) <> "" Then
                        Lin = Lin & New String(" "c, 171 - Len(Lin))

                        Prt.PutLine(Lin & "3    ", RstRslt1.Fields(0).Value & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)) & New String(" "c, 47 - Len(RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(1).Value & New String(" "c, 10 - Len(RstRslt1.Fields(1).Value)))) & RstRslt1.Fields(0).Value & New String(" "c, 10 - Len(RstRslt1.Fields(0).Value)) & RstRslt1.Fields(3).Value & New String(" "c, 10 - Len(RstRslt1.Fields(3).Value)))

                    End If

                Next I
            End If

            '==================================================
            '==================================================

            Lin = ""
            Pos = 0

            'update sums() and print two last lines 
            '------------------------------------


            Sums(7, 0) = Sums(7, 0) + Sums(1, 0) + Sums(4, 0) + Sums(5, 0) + Sums(6, 0)
            ' Unlike the first part's totals, row 9 here leaves out the Kergod amounts and row 11
            ' does not subtract row 10.
            Sums(8, 0) = Sums(8, 0) + Sums(0, 0) - Sums(7, 0)
            Sums(9, 0) = Sums(9, 0) + Sums(0, 0) + Sums(2, 0)
            Sums(11, 0) = Sums(11, 0) + Sums(8, 0)
            PrtSums_OikMisthKat(Sums, Pos)

            Prt.PutLine(Lin & "3    ", "")

            ' Column 0 is not cleared here; the opening loop of the next call clears it.
            For I = 0 To 11
                Sums(I, 1) = Sums(I, 1) + Sums(I, 0)
                Sums(I, 2) = Sums(I, 2) + Sums(I, 0)
            Next

            ' This second totals call runs after column 1 holds the record's combined totals for
            ' both parts, and its line carries the closing "3^" tag.
            Pos = 1
            Lin = ""
            PrtSums_OikMisthKat(Sums, Pos)

            Prt.PutLine(Lin & "3^   ", "")

            '===================================================
            '====================================================
        End If
        ' Undoes the step back taken at the start, leaving the cursor where it was on entry, EOF
        ' included.
        RstRslt1.MoveNext()
        ' Drops the reference; any query opened in the loop has already been closed.
        RstE = Nothing
    End Sub

End Module
