Partial Public Class PrtTam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Call with RowFnd False for the first row so the window and titles get set up. Every ByRef
    ''' argument is read and updated, so the caller must pass the same variables on each call for
    ''' grouping, numbering and totals to carry over. Amounts are integers in hundredths and are
    ''' shown divided by 100.
    ''' </summary>
    Private Sub PrtOne_PrtTAISYT(ByRef RowFnd As Boolean, ByRef Prt As Lbprint, ByRef RstRslt As ADODB.Recordset, _
        ByRef Prtkin As Lbprog.Kinrec, ByRef Oapod As Byte, ByRef Ocomp As String, ByRef Oypo As String, ByRef Sums() As Integer, _
        ByRef LinNo As Short, ByRef L As Byte)
        Dim Vsapod(3) As Integer, EData(1) As Integer, Sapods(3) As Integer
        ' Keeps its value between calls. It is reset to 0 at each group heading and incremented
        ' before each row, so the first row of a group prints as 1.
        Static OvrCnt As Short = 0

        ' Only on the first row: the print form is made an MDI child of Main, shown, and given its
        ' column titles once.
        If Not RowFnd Then
            Prt.MdiParent = Main
            Prt.Show()
            Prt.InitTitles("LbCompDt  ErgDt     KinDt     YpoDt     TamDt", _
            "Εταιρεία  Εργ/μενος Κιν.Μισθ. Υποκ/μα   Ταμείο")
        End If
        ' Set before the group test so later calls skip the setup; the caller sees the change
        ' through ByRef.
        RowFnd = True
        'Check If new Comp or Apodesmos, then change page & print comp & address title
        If (Oapod <> RstRslt.Fields(4).Value Or (Oypo <> RstRslt.Fields(5).Value And SumYpo.CheckState = CheckState.Unchecked)) Or (Ocomp = "" Or Ocomp <> RstRslt.Fields(0).Value) Then
            ' A new group starts when field 4 or field 0 changes, when field 5 changes while
            ' SumYpo is unchecked, or on the first call while Ocomp is still empty. With SumYpo
            ' checked, rows that differ only in field 5 stay in one group. The new keys are stored
            ' before the heading prints, so the next row compares against this one.
            Ocomp = RstRslt.Fields(0).Value
            Oypo = RstRslt.Fields(5).Value
            Oapod = RstRslt.Fields(4).Value
            PrtComp_PrtTAISYT(LinNo, RstRslt, Prtkin, Prt, L)
            ' Each group's statement numbers its rows from 1, as the ΤΑΤΤΑ statement does.
            OvrCnt = 0
        Else ' just change page if necessary
            ' Same group: ChgPage_PrtTAISYT gets LinNo to decide whether a new page is needed
            ' before this row.
            ChgPage_PrtTAISYT(LinNo, Prt, Prtkin, RstRslt, L)
        End If
        'Here Print KinData
        If Val(Etos.Text) < 2016 Or (Val(Etos.Text) = 2016 And Val(Mon(0).Text) <= 11) Then
            ' Before 12-2016 the employee total, the sum of both KergazAx columns at index I, is
            ' split 9 : 3.5 : 1 : 2 out of 15.5. The employer total from KergodAx is split 0 : 3.5
            ' : 1 : 4 out of 8.5. For example, 1550 gives 900, 350, 100 and 200, and 850 gives 0,
            ' 350, 100 and 400.
            EData(0) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 9) / 15.5, 0)
            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / 15.5, 0)
            Vsapod(2) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 1 / 15.5, 0)
            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2 / 15.5, 0)
            ' Vsapod(0) takes what is left after the rounded shares, so the parts always add back
            ' to the employee total. With exact multiples, as in the example above, it is 0.
            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
            Sapods(0) = 0
            Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / 8.5, 0)
            Sapods(2) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 1 / 8.5, 0)
            Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4 / 8.5, 0)
            ' Likewise, Vsapod(1) absorbs the employer rounding difference; Sapods(0) is fixed at
            ' 0 in this period.
            Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
        Else
            ' 12-2016 chooses its split by Kposost(I,0). Exactly 155000 keeps the 15.5 employee
            ' split and uses a 16-part employer split. Any other value uses 13.5 and 12 parts,
            ' with the fourth share on each side set to 0.
            If Val(Etos.Text) = 2016 And Val(Mon(0).Text) = 12 Then ' For 12-2016 Seper Payments
                If Prtkin.Kposost(I, 0) = 155000 Then
                    EData(0) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 9) / 15.5, 0)
                    EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / 15.5, 0)
                    Vsapod(2) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 1 / 15.5, 0)
                    Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2 / 15.5, 0)
                    Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                    ' Employer parts 7.5 + 3.5 + 1 + 4 make 16, so a total of 1600 splits into
                    ' 750, 350, 100 and 400, leaving nothing for Vsapod(1).
                    Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 7.5 / 16, 0)
                    Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / 16, 0)
                    Sapods(2) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 1 / 16, 0)
                    Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4 / 16, 0)
                    Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                Else
                    ' Here 9 + 3.5 + 1 make 13.5 and 7.5 + 3.5 + 1 make 12, so the remainders
                    ' again hold only rounding.
                    EData(0) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 9) / 13.5, 0)
                    EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / 13.5, 0)
                    Vsapod(2) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 1 / 13.5, 0)
                    Vsapod(3) = 0
                    Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                    Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 7.5 / 12, 0)
                    Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / 12, 0)
                    Sapods(2) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 1 / 12, 0)
                    Sapods(3) = 0
                    Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                End If
            Else
                ' From 2017 the divisor is the per-row Kposost value. Each expression evaluates
                ' left to right as total times rate, divided by Kposost, times 10000. With an
                ' employee total of 1500 and Kposost(I,0) of 150000, EData(0) is 1500 × 6.67 /
                ' 150000 × 10000 = 667.
                Select Case Val(Etos.Text)
                    Case 2017
                        ' IorioAsf = 1 leaves Vsapod(2) at 0; otherwise it takes a 4-point share.
                        ' The other employee rates are 6.67, 3.5 and 2.55 in every year from 2017.
                        If Prtkin.IorioAsf = 1 Then  ' 2016 Ασφάλιση >= 47 Ετών
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = 0
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            ' Unlike the earlier periods, the named rates need not add up to
                            ' Kposost. So Vsapod(0) holds the unassigned part of the rate as well
                            ' as rounding.
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        Else
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 4) / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        End If
                        ' Employer shares divide by Kposost(I,1). Sapods(2) is 0 from 2017 on, and
                        ' only the Sapods(0) rate changes by year: 8.96 here, then 10.42, 11.87
                        ' and 13.33.
                        Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 8.96 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(2) = 0
                        Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4.55 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                    Case 2018
                        If Prtkin.IorioAsf = 1 Then  ' 2017 Ασφάλιση >= 47 Ετών
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = 0
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        Else
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 4) / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        End If
                        ' 2018 differs from 2017 only in the Sapods(0) rate.
                        Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 10.42 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(2) = 0
                        Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4.55 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                    Case 2019
                        If Prtkin.IorioAsf = 1 Then  ' 2018 Ασφάλιση >= 47 Ετών
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = 0
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        Else
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 4) / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        End If
                        ' 2019 differs from 2018 only in the Sapods(0) rate.
                        Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 11.87 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(2) = 0
                        Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4.55 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                    ' Every year from 2020 on uses the same rates, with 13.33 for Sapods(0).
                    Case Is >= 2020
                        If Prtkin.IorioAsf = 1 Then  ' 2019 Ασφάλιση >= 47 Ετών
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = 0
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        Else
                            EData(0) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 6.67 / Prtkin.Kposost(I, 0) * 10000, 0)
                            EData(1) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(2) = RoundNum(((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 4) / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(3) = RoundNum((Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) * 2.55 / Prtkin.Kposost(I, 0) * 10000, 0)
                            Vsapod(0) = (Prtkin.KergazAx(I, 0) + Prtkin.KergazAx(I, 1)) - EData(0) - EData(1) - Vsapod(2) - Vsapod(3)
                        End If
                        Sapods(0) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 13.33 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(1) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 3.5 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Sapods(2) = 0
                        Sapods(3) = RoundNum((Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) * 4.55 / Prtkin.Kposost(I, 1) * 10000, 0)
                        Vsapod(1) = (Prtkin.KergodAx(I, 0) + Prtkin.KergodAx(I, 1)) - Sapods(0) - Sapods(1) - Sapods(2) - Sapods(3)
                End Select
            End If
        End If

        ' The row number is right-aligned in four characters, so 7 becomes three spaces and 7,
        ' followed by a separating space.
        OvrCnt += 1 : Lin = Space(4 - Len(CStr(OvrCnt))) & CStr(OvrCnt) & " "
        ' Fields 8 and 9 hold fixed-width slots, and TamPos picks one: 10 characters from field 8
        ' and 5 from field 9. For example, TamPos 2 reads characters 21–30 and 11–15. Both are
        ' then padded to 16 columns together.
        Lin = Lin & Mid(RstRslt.Fields(8).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(9).Value, TamPos * 5 + 1, 5) & _
             Space(16 - Len(Mid(RstRslt.Fields(8).Value, TamPos * 10 + 1, 10) & Mid(RstRslt.Fields(9).Value, TamPos * 5 + 1, 5)))
        ' Text fields are cut to a width and padded to one past it, so each column keeps a
        ' separating space.
        Lin = Lin & Mid(RstRslt.Fields(6).Value, 1, 16) & Space(17 - Len(Mid(RstRslt.Fields(6).Value, 1, 16)))
        Lin = Lin & Mid(RstRslt.Fields(7).Value, 1, 5) & Space(6 - Len(Mid(RstRslt.Fields(7).Value, 1, 5)))
        ' Field Count - 11 is counted from the end of the recordset's field list, so its position
        ' depends on how many fields follow it, not on those before it.
        Lin = Lin & Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 12) & Space(13 - Len(Mid(RstRslt.Fields(RstRslt.Fields.Count - 11).Value, 1, 12)))

        ' Every money column follows the same steps: add the raw value to its Sums slot, format it
        ' divided by 100 with thousands separators, and right-align it in 9 characters. Sums gets
        ' the full value even when the cell shows asterisks.
        Sums(0) = Sums(0) + Prtkin.Sapod
        Wstr = Format(Prtkin.Sapod / 100, "###,##0.00")
        ' A value too wide for the column, such as 123456789 giving 1,234,567.89, prints as nine
        ' asterisks so the following columns stay aligned.
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' Sums indexes do not follow column order: this second column totals into Sums(9). After
        ' it, employee and employer shares alternate in the columns that follow.
        Sums(9) = Sums(9) + Sapods(0)
        Wstr = Format(Sapods(0) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(1) = Sums(1) + EData(0)
        Wstr = Format(EData(0) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(2) = Sums(2) + Sapods(1)
        Wstr = Format(Sapods(1) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(3) = Sums(3) + EData(1)
        Wstr = Format(EData(1) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(4) = Sums(4) + Sapods(2)
        Wstr = Format(Sapods(2) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(5) = Sums(5) + Vsapod(2)
        Wstr = Format(Vsapod(2) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(6) = Sums(6) + Sapods(3)
        Wstr = Format(Sapods(3) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        Sums(7) = Sums(7) + Vsapod(3)
        Wstr = Format(Vsapod(3) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' Sum of the eight named shares, without Prtkin.Sapod or the two remainders.
        Sums(8) = Sums(8) + EData(0) + EData(1) + Vsapod(2) + Vsapod(3) + Sapods(0) + Sapods(1) + Sapods(2) + Sapods(3)
        Wstr = Format((EData(0) + EData(1) + Vsapod(2) + Vsapod(3) + Sapods(0) + Sapods(1) + Sapods(2) + Sapods(3)) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        Wstr = Space(9 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' The two remainders share a narrower 7-character column, so values of 1,000.00 or more
        ' already show as asterisks.
        Sums(10) = Sums(10) + Vsapod(0) + Vsapod(1)
        Wstr = Format((Vsapod(0) + Vsapod(1)) / 100, "###,##0.00")
        If Len(Wstr) > 7 Then Wstr = New String("*", 7)
        Wstr = Space(7 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' Shares plus remainders; in every branch this equals the KergazAx total plus the KergodAx
        ' total.
        Sums(11) = Sums(11) + EData(0) + EData(1) + Vsapod(2) + Vsapod(3) + Sapods(0) + Sapods(1) + Sapods(2) + Sapods(3) + Vsapod(0) + Vsapod(1)
        Wstr = Format((EData(0) + EData(1) + Vsapod(2) + Vsapod(3) + Sapods(0) + Sapods(1) + Sapods(2) + Sapods(3) + Vsapod(0) + Vsapod(1)) / 100, "###,##0.00")
        If Len(Wstr) > 9 Then Wstr = New String("*", 9)
        ' Padded to 10 while capped at 9 characters, so this column always starts with at least
        ' one extra space.
        Wstr = Space(10 - Len(Wstr)) & Wstr
        Lin = Lin & Wstr & " "

        ' Pads the printable part to a fixed 188 characters before the trailing marker.
        Lin = Lin & Space(188 - Len(Lin))
        ' The second PutLine argument chains key segments, and the first three are padded to 47.
        ' They are field 0 alone; fields 0 and 1; and fields 0 and 1 followed by fields 2, 3 and
        ' 4. Field 3 gets a leading zero when it is 9 or less, so 2019, 7 and 1 become 2019071. A
        ' last segment of fields 0 and 5 is added only when SumYpo is unchecked.
        Prt.PutLine(Lin & "0    ", CStr(RstRslt.Fields(0).Value & Space(47 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(0).Value & Space(10 - _
             Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - _
             Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)))) & RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & _
             RstRslt.Fields(1).Value & Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & _
             CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value) & Space(47 - Len(RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(1).Value & _
             Space(10 - Len(RstRslt.Fields(1).Value)) & CStr(RstRslt.Fields(2).Value) & IIf(RstRslt.Fields(3).Value <= 9, "0", "") & CStr(RstRslt.Fields(3).Value) & CStr(RstRslt.Fields(4).Value))) & _
             IIf(SumYpo.CheckState = CheckState.Unchecked, RstRslt.Fields(0).Value & Space(10 - Len(RstRslt.Fields(0).Value)) & RstRslt.Fields(5).Value & Space(10 - Len(RstRslt.Fields(5).Value)), "")))
        ' Counts the row just printed, so on the next call ChgPage_PrtTAISYT or PrtComp_PrtTAISYT
        ' sees the updated line count.
        LinNo += 1

    End Sub

End Class
