' Prints a contributions card for one or more employees into a Lbprint window. For each employee
' row of AdoRslt it reads up to four fund names, then loads that employee's Kins payroll rows for
' year Etos and months Mon1 to Mon2. It adds days, earnings and per-fund amounts into a 16-row
' table: rows 0-11 are calendar months and rows 12-15 take Kapod 1, 2, 3 and 6. Each table row is
' printed, then a totals line. After the last employee the titles are fixed and the pages are
' rendered.
Partial Module LbEktyp

    ''' <summary>
    ''' If DoLoop is False, only the current row of AdoRslt is printed; otherwise every row from the
    ''' current one to EOF is printed. Amounts are treated as integer cents.
    ''' </summary>
    Public Sub PrtEisfores(ByVal AdoRslt As ADODB.Recordset, ByVal DoLoop As Boolean, ByVal Etos As Short, ByVal Mon1 As Byte, ByVal Mon2 As Byte)
        Dim AsfPrt As New Lbprint
        Dim Rs1 As New ADODB.Recordset
        Dim Rs2 As New ADODB.Recordset
        Dim Rs(1) As ADODB.Recordset
        Dim iTam As Short, iMon As Short, iImon As Short
        Dim ZeroOutl As Boolean, Peos As String, tStr As String
        Dim mTot(6) As Integer, YpoTam(3) As String, LineTot(5) As Integer, TamTot(15, 5) As Integer

        ' Rs(0) is reused for the fund-name lookups and then for the Kins query, so each Open must
        ' be matched by a Close before the next Open.
        Rs(0) = Rs1 : Rs(1) = Rs2

        If AdoRslt.RecordCount > 0 Then
            AsfPrt.MdiParent = Main
            AsfPrt.Show()
            Call AsfPrt.InitTitles("LbCompDt  ErgDt", "Εταιρεία  Εργ/μενος")

            Do
                Peos = "Μήνας/Αποδ.  Ημ.  Αποδοχές "
                ' Fields(61) holds up to four 4-character fund codes. An empty slot leaves YpoTam
                ' blank, which hides that column in the header and in every row printed below.
                For iMon = 0 To 3
                    YpoTam(iMon) = ""
                    If Trim(Mid(AdoRslt.Fields(61).Value, iMon * 4 + 1, 4)) <> "" Then
                        Rs(0).Open("Select Tper From Tam Where Tcode='" + Replace(Mid(AdoRslt.Fields(61).Value, iMon * 4 + 1, 4), "'", "''") + "'", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rs(0).RecordCount > 0 Then
                            YpoTam(iMon) = Trim(Rs(0).Fields(0).Value)
                            ' Each found fund name is cut to 15 characters and right-aligned in a
                            ' 15-wide column, the same width used later for that fund's amounts.
                            Peos = Peos + Space(15 - Len(Left(YpoTam(iMon), 15))) + Left(YpoTam(iMon), 15) + " "
                        End If
                        Rs(0).Close()
                    End If
                Next
                ' The totals are cleared per employee so that sums never carry over from the
                ' previous row of AdoRslt.
                For iMon = 0 To 15
                    For iImon = 0 To 5
                        TamTot(iMon, iImon) = 0
                        If iMon = 0 Then LineTot(iImon) = 0
                    Next
                Next
                ' Kapod values 0, 1, 2, 3, 6 and 8 are the only ones the Select Case below maps to
                ' a table row. The three columns added after Kins.* are read by position from the
                ' end of the field list.
                Rs(0).Open("Select Kins.*,IergMonth,Camt,CsynErg From (Kins Inner Join Company On Company.Ccode=Kins.Ccode) Inner Join KinsIst On Kins.Ccode=KinsIst.Ccode And Kins.Ecode=KinsIst.Ecode And Kins.Ketos=KinsIst.Ietos And Kins.Kmonth=KinsIst.Imonth And Kins.Kapod=KinsIst.Iapod Where Kins.Ccode='" & Replace(AdoRslt.Fields(1).Value & "", "'", "''") & "' And Kins.Ecode='" & Replace(AdoRslt.Fields(2).Value & "", "'", "''") & "' And Ketos=" & CStr(Etos) & " And Kmonth>=" & CStr(Mon1) & " And Kmonth<=" & CStr(Mon2) & " And Kapod In (0,1,2,3,6,8) Order By Kins.Ccode,Kins.Ecode,Ketos,Kmonth,Kapod", MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                If Rs(0).RecordCount > 0 Then
                    ' Loads company data once per employee, using the company code and year from
                    ' the first Kins row.
                    Call LoadDtComp(Rs(0).Fields(0).Value, Rs(0).Fields(2).Value)
                    AsfPrt.PutLine(AdoRslt.Fields(0).Value & Space(41 - Len(AdoRslt.Fields(0).Value)) & AdoRslt.Fields(3).Value & Space(31 - Len(AdoRslt.Fields(3).Value)) & AdoRslt.Fields(4).Value & Space(15 - Len(AdoRslt.Fields(4).Value)) & "1^   ",
                                   AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(1).Value)))

                    ' Every printed line is padded to 171 characters before the marker is
                    ' appended, so the markers start in the same column on every line.
                    Peos = Peos + Space(171 - Len(Peos))
                    AsfPrt.PutLine(Peos + "3^   ",
                                   AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(1).Value)))
                    Rs(0).MoveFirst()
                    Do
                        ' The factor is reset for each payroll row, so a reduction computed for
                        ' one row never applies to the next.
                        PosEisf = 1

                        ' And binds tighter than Or here. The reduction applies when field 249 is
                        ' nonzero and either Kapod is 2 or 3 (any period), or Kapod is 0 or 6
                        ' within 06/2020 to 05/2022.
                        If Rs(0).Fields(249).Value <> 0 And (((Rs(0).Fields(2).Value = 2020 And Rs(0).Fields(3).Value >= 6 And Rs(0).Fields(3).Value <= 12) Or (Rs(0).Fields(2).Value = 2021 And Rs(0).Fields(3).Value <= 12) Or (Rs(0).Fields(2).Value = 2022 And Rs(0).Fields(3).Value <= 5)) And (Rs(0).Fields(4).Value = 0 Or Rs(0).Fields(4).Value = 6) Or (Rs(0).Fields(4).Value = 2 Or Rs(0).Fields(4).Value = 3)) Then
                            ' Both fields are read as scaled by 10000. For example, 5000 and 2500
                            ' give 1 - 0.5 × 0.25 = 0.875, and in June 2020 the product is first
                            ' multiplied by 0.6, giving 0.925.
                            PosEisf = 1 - (Rs(0).Fields(250).Value / 10000) * (Rs(0).Fields(249).Value / 10000) * IIf(Rs(0).Fields(3).Value = 6 And Rs(0).Fields(2).Value = 2020, 0.6, 1)
                        End If
                        ZeroOutl = False
                        ' Year and month are compared as yyyymm against CsynApo and CsynEos.
                        ' Fields.Count - 3 is IergMonth, the first of the three columns added
                        ' after Kins.*.
                        If InSynPeriod(Rs(0).Fields(2).Value, Rs(0).Fields(3).Value) And AdoRslt.Fields(171).Value = 1 And (Rs(0).Fields(Rs(0).Fields.Count - 3).Value > 100 Or Rs(0).Fields(4).Value <> 6) Then
                            ' When ZeroOutl is set, the fields 120-123 term is left out of the
                            ' fund sums below.
                            ZeroOutl = True
                            If Rs(0).Fields(249).Value = 0 Then
                                PosEisf = SynMonthShare(Rs(0).Fields(2).Value, Rs(0).Fields(3).Value)
                            End If
                        End If
                        ' Only mTot(0) is used here; it becomes the earnings column.
                        Call CalcAdoSums(Rs(0), False, mTot(0), mTot(1), mTot(2), mTot(3), mTot(4), mTot(5), mTot(6))
                        ' Kapod 0 and 8 fall into the month's own row, so month 3 goes to row 2.
                        ' Kapod 1, 2, 3 and 6 go to rows 12, 13, 14 and 15.
                        Select Case Rs(0).Fields(4).Value
                            Case 0, 8 : iTam = Rs(0).Fields(3).Value - 1
                            Case 1 : iTam = 12
                            Case 2 : iTam = 13
                            Case 3 : iTam = 14
                            Case 6 : iTam = 15
                        End Select

                        TamTot(iTam, 0) = TamTot(iTam, 0) + Rs(0).Fields(7).Value
                        TamTot(iTam, 1) = TamTot(iTam, 1) + mTot(0)
                        For iMon = 0 To 3
                            ' Per fund slot, fields 112, 128 and 136 are always added. Field 120
                            ' is added only when ZeroOutl is False, multiplied by PosEisf if
                            ' TamSynErg accepts that slot's code from field 27 together with Camt
                            ' and CsynErg, and by 1 otherwise.
                            TamTot(iTam, iMon + 2) = TamTot(iTam, iMon + 2) + Rs(0).Fields(iMon + 112).Value + Rs(0).Fields(iMon + 128).Value + IIf(ZeroOutl = False, Rs(0).Fields(iMon + 120).Value * IIf(TamSynErg(Mid(Rs(0).Fields(27).Value, iMon * 4 + 1, 4), "", Rs(0).Fields(Rs(0).Fields.Count - 2).Value, Rs(0).Fields(Rs(0).Fields.Count - 1).Value), PosEisf, 1), 0) + Rs(0).Fields(iMon + 136).Value
                            If iMon = 0 Then
                                ' Only the first fund slot is reduced by fields 150, 151 and 152.
                                TamTot(iTam, iMon + 2) = TamTot(iTam, iMon + 2) - Rs(0).Fields(iMon + 150).Value - Rs(0).Fields(iMon + 151).Value - Rs(0).Fields(iMon + 152).Value
                            End If
                        Next
                        ' After the For loop iMon is 4, so this adds fields 230, 234, 238 and 242
                        ' to column 5.
                        TamTot(iTam, 5) = TamTot(iTam, 5) + Rs(0).Fields(iMon + 226).Value + Rs(0).Fields(iMon + 230).Value + Rs(0).Fields(iMon + 234).Value + Rs(0).Fields(iMon + 238).Value
                        ' Reads the two sets of twelve KposAxia values from the KinsIst row whose
                        ' key matches the current Kins row.
                        Rs(1).Open("Select KposAxia11,KposAxia12,KposAxia13,KposAxia14,KposAxia15,KposAxia16,KposAxia17,KposAxia18,KposAxia19,KposAxia110,KposAxia111,KposAxia112,KposAxia21,KposAxia22,KposAxia23,KposAxia24,KposAxia25,KposAxia26,KposAxia27,KposAxia28,KposAxia29,KposAxia210,KposAxia211,KposAxia212 From KinsIst Where KinsIst.Ccode='" & Replace(Rs(0).Fields(0).Value & "", "'", "''") & "' And KinsIst.Ecode='" & Replace(Rs(0).Fields(1).Value & "", "'", "''") & "' And KinsIst.Ietos=" & Rs(0).Fields(2).Value & " And KinsIst.Imonth=" & Rs(0).Fields(3).Value & " And KinsIst.Iapod=" & Rs(0).Fields(4).Value, MisCon, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockReadOnly)
                        If Rs(1).RecordCount > 0 Then
                            For iMon = 0 To 3
                                ' For slot iMon, the first and the thirteenth selected values are
                                ' subtracted. For slot 0 these are KposAxia11 and KposAxia21.
                                TamTot(iTam, iMon + 2) = TamTot(iTam, iMon + 2) - Rs(1).Fields(iMon).Value - Rs(1).Fields(iMon + 12).Value
                            Next
                        End If
                        Rs(1).Close()
                        Rs(0).MoveNext()
                    Loop While Rs(0).EOF = False
                    For iMon = 0 To 15
                        For iImon = 0 To 5
                            ' Days are totalled only over month rows and row 15, so the days of
                            ' rows 12-14 are left out of the total. Every amount column totals all
                            ' 16 rows.
                            If (iImon = 0 And (iMon <= 11 Or iMon = 15)) Or iImon <> 0 Then LineTot(iImon) = LineTot(iImon) + TamTot(iMon, iImon)
                        Next
                    Next
                    For iMon = 0 To 15
                        Select Case iMon
                            Case 0 : Peos = "Ιανουάριος   "
                            Case 1 : Peos = "Φεβρουάριος  "
                            Case 2 : Peos = "Μάρτιος      "
                            Case 3 : Peos = "Απρίλιος     "
                            Case 4 : Peos = "Μάιος        "
                            Case 5 : Peos = "Ιούνιος      "
                            Case 6 : Peos = "Ιούλιος      "
                            Case 7 : Peos = "Αυγουστος    "
                            Case 8 : Peos = "Σεπτέμβριος  "
                            Case 9 : Peos = "Οκτώβριος    "
                            Case 10 : Peos = "Νοέμβριος    "
                            Case 11 : Peos = "Δεκέμβριος   "
                            Case 12 : Peos = "Δώρο Πάσχα   "
                            Case 13 : Peos = "Δώρο Χριστ.  "
                            Case 14 : Peos = "Επιδ.Αδειας  "
                            Case 15 : Peos = "Αδεια Ληφθ.  "
                        End Select
                        ' Days are left-aligned in three characters after the 13-character label.
                        Peos = Peos + " " + CStr(TamTot(iMon, 0)) + Space(3 - Len(CStr(TamTot(iMon, 0))))
                        ' Cents are divided by 100, so 123456 prints as 1,234.56. A value too wide
                        ' for its column prints as asterisks instead.
                        tStr = Format(TamTot(iMon, 1) / 100, "###,##0.00")
                        If Len(tStr) > 9 Then tStr = StrDup(9, "*")

                        Peos = Peos + Space(9 - Len(tStr)) + tStr + " "
                        For iImon = 2 To 5
                            ' Columns are printed only for funds whose name was found, matching
                            ' the header built above.
                            If YpoTam(iImon - 2) <> "" Then
                                tStr = Format(TamTot(iMon, iImon) / 100, "###,##0.00")
                                If Len(tStr) > 15 Then tStr = StrDup(15, "*")

                                Peos = Peos + Space(15 - Len(tStr)) + tStr + " "
                            End If
                        Next
                        Peos = Peos + Space(171 - Len(Peos))
                        ' Row 15 gets the "3^" marker that the header line also uses; the other
                        ' rows get "3" followed by spaces.
                        If iMon = 15 Then
                            AsfPrt.PutLine(Peos + "3^   ", AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(2).Value)))
                        Else
                            AsfPrt.PutLine(Peos + "3    ", AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(2).Value)))
                        End If
                    Next
                    ' The 13 spaces stand in for the label column so the totals line up under the
                    ' row values.
                    Peos = Space(13)
                    Peos = Peos + CStr(LineTot(0)) + Space(3 - Len(CStr(LineTot(0)))) + " "
                    ' Unlike the rows, totals are formatted without thousands separators, so
                    ' 123456 prints as 1234.56.
                    tStr = Format(LineTot(1) / 100, "#####0.00")
                    If Len(tStr) > 9 Then tStr = StrDup(9, "*")
                    Peos = Peos + Space(9 - Len(tStr)) + tStr + " "
                    For iImon = 2 To 5
                        If YpoTam(iImon - 2) <> "" Then
                            tStr = Format(LineTot(iImon) / 100, "#####0.00")
                            If Len(tStr) > 15 Then tStr = StrDup(15, "*")
                            Peos = Peos + Space(15 - Len(tStr)) + tStr + " "
                        End If
                    Next
                    Peos = Peos + Space(171 - Len(Peos))
                    AsfPrt.PutLine(Peos + "3#   ", AdoRslt.Fields(1).Value & Space(47 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(1).Value & Space(10 - Len(AdoRslt.Fields(1).Value)) & AdoRslt.Fields(2).Value & Space(10 - Len(AdoRslt.Fields(1).Value)))
                End If
                ' Runs whether or not rows were found, since the Kins query was opened on every
                ' pass.
                Rs(0).Close()
                ' With DoLoop False the cursor is not moved and the Until condition ends the loop
                ' after one employee.
                If DoLoop = True Then AdoRslt.MoveNext()
            Loop Until AdoRslt.EOF = True Or DoLoop = False

            ' The title year comes from Sdate, not from Etos, so the printed range can differ from
            ' the year queried.
            Call AsfPrt.FixTitles("Καρτέλλα Εισφορών Εργαζομένου (Από 01/" + CStr(Year(Sdate)) + " Eως 12/" + CStr(Year(Sdate)) + ")", 0, False)
            Call AsfPrt.FixTitles("Εταιρεία                                |Επώνυμο                       |Ονομα          |", 1, True, 1, 1, 1)
            Call AsfPrt.FixTitles(Space(171) + "|", 2, True, 1)
            Call AsfPrt.FixTitles("            |   |         |               |               |               |               |               |               |               |               |               |", 3, True)
            Call AsfPrt.Initprint(172, 4, 0, 0, True, True, False, , "Sample Payroll Ltd")

            Call AsfPrt.PictPages()
        Else
            ' Reached only when AdoRslt has no rows; the print window is then never shown.
            Call ErrMess(18)
        End If
        Rs(1) = Nothing : Rs(0) = Nothing
    End Sub

End Module
