' Computes a record's monetary amounts in place, all of them on the Kinrec passed by reference. It
' works out the base amounts, Kmisthos and Kaxia3. It then builds the module-level totals
' WsynTekm, WapodEis, WsynRed and WsynApod, which decide the figures for each of the twelve
' Ktameio slots. CalcType 1 and 3 run every step. Other values skip the base, overtime, allowance,
' Keee and stamp steps, but still rebuild the totals and run PrepareForo and the per-slot loops
' where their conditions allow. The order of steps matters. CalcYper and CalcEpid run before the
' totals because the totals sum Ksposo and KepidAxia. Slots with Kcalc 0 are handled before
' CalcEpidot and CalcKinSums; slots with Kcalc 1 are handled after them.
Partial Module LbCalcMis

    ''' <summary>
    ''' Every result is written back into Kin or into module-level fields. Anadr adds KepidT to
    ''' WapodEis(0) and picks Kposost columns 2 and 3 instead of 0 and 1 in the final loop.
    ''' </summary>
    Private Sub CalcAll(ByRef Kin As Kinrec, CalcType As Byte, Anadr As Boolean)
        ' Scratch accumulator that is reused by several sections; each section resets it to 0
        ' before summing into it.
        Dim Wmere As Integer
        ' Only the IypalOrom 1 branch of the base step assigns a divisor here; the Ifull 1
        ' overtime formula for IypalOrom 1 reads it again.
        Dim WathrMis As Single

        If CalcType = 1 Or CalcType = 3 Then
            Select Case Kin.IypalOrom
                Case 0, 6
                    If Appl.Quanetia = False Then
                        ' Khmeres is divided by 100, IergHours by 100 and Khour by 10. For
                        ' example, Khmeres 2500, IergHours 800 and Khour 40 give 25 * 8 - 4 = 196,
                        ' which is multiplied by OrMisth and rounded by RoundNum to 0 decimals.
                        Kin.Kmisthos = RoundNum(((Kin.Khmeres / 100 * (Kin.IergHours / 100) - Kin.Khour / 10)) * OrMisth, 0)
                        Kin.Kaxia3 = RoundNum(WdtAsth * (Kin.IergHours / 100) * OrMisth, 0)
                    Else
                        ' Rounds the hour product to the nearest hundred before it is used. For
                        ' example, 22.5 * 7.5 = 168.75, divided by 100 is 1.6875, which rounds to
                        ' 2, giving 200.
                        QuanetiaStrog = RoundNum(Kin.Khmeres / 100 * (Kin.IergHours / 100) / 100, 0) * 100
                        Kin.Kmisthos = RoundNum((QuanetiaStrog - Kin.Khour / 10) * OrMisth, 0)
                        ' QuanetiaStrog is reused here for the Kaxia3 hours, so its first value is
                        ' gone after this line.
                        QuanetiaStrog = RoundNum(WdtAsth * (Kin.IergHours / 100), 0)
                        Kin.Kaxia3 = RoundNum(QuanetiaStrog * OrMisth, 0)
                    End If

                    ' Adds a 20% uplift to both amounts only when every condition holds. For
                    ' example, a Kmisthos of 196 becomes 235.2, which rounds to 235.
                    If Kin.IcalcType = 0 And Kin.Iplhres = 0 And (Kin.Kapod = 0 Or Kin.Kapod >= 3) And Kin.IamoibTekm = 0 And Ergasimes(Kin) <> 6 Then
                        Kin.Kmisthos = RoundNum(Kin.Kmisthos * 1.2, 0)
                        Kin.Kaxia3 = RoundNum(Kin.Kaxia3 * 1.2, 0)
                    End If
                Case 1
                    If (Kin.Kapod = 2 Or Kin.Kapod = 3) And Kin.Iplhres = 0 And Kin.Ifull = 0 Then
                        ' Default divisor is 25. It drops to 22 only for Kapod 2 or 3 when both
                        ' Iplhres and Ifull are 0.
                        WathrMis = 22
                    Else
                        WathrMis = 25
                    End If
                    ' Uses the Xmo-based formula only when the record's year and month are at or
                    ' past the fixed cutoff in the condition, and only when Xhmer is not 31 zero
                    ' characters.
                    If Kin.IcalcType = 2 And (Kin.Iplhres = 0 Or Kin.Ifull = 0) And Kin.Kapod = 0 _
                    And Ergasimes(Kin) <= 5 And Kin.Xhmer <> New String("0"c, 31) _
                    And ((Kin.Ketos = 2019 And Kin.Kmonth >= 5) Or Kin.Ketos >= 2020) Then
                        ' When Iplhres is 1, Khmeres is first divided by 1.2, which cancels an
                        ' uplift carried in the stored days before scaling by Xmo.
                        Kin.Kmisthos = RoundNum(((Kin.Khmeres / IIf(Kin.Iplhres = 1, 1.2, 1) / 100 / Kin.Xmo * 100000 - Kin.Khour / 10)) * OrMisth, 0)
                        Kin.Kaxia3 = RoundNum(WdtAsth * Kin.Xmo / 100000 * OrMisth, 0)
                    Else
                        If Kin.IcalcType = 0 And (Kin.Iplhres = 0 Or Kin.Ifull = 0) And (Kin.Kapod = 0 Or Kin.Kapod >= 3) And Ergasimes(Kin) <= 5 Then
                            ' CountHmerol replaces the fixed 22 or 25. When Iplhres is 1 and Ifull
                            ' is 0, the count is raised by 20% so that it matches uplifted days.
                            WathrMis = CountHmerol(Kin)
                            If Kin.Iplhres = 1 And Kin.Ifull = 0 Then
                                WathrMis = WathrMis * 1.2
                            End If
                        End If

                        ' IergHours spread over WathrMis days. For example, Khmeres 2500,
                        ' IergHours 15000 and WathrMis 25 give 25 * (15000 / 2500) = 150, minus
                        ' Khour / 10.
                        Kin.Kmisthos = RoundNum((Kin.Khmeres / 100 * (Kin.IergHours / (WathrMis * 100)) - Kin.Khour / 10) * OrMisth, 0)
                        Kin.Kaxia3 = RoundNum(WdtAsth * (Kin.IergHours / (WathrMis * 100)) * OrMisth, 0)
                        ' Scales by working days out of 5. For example, Iweek 3 keeps 60% of both
                        ' amounts; when Iweek is 0 the amounts are left unscaled.
                        If Kin.IcalcType = 0 And Kin.Ifull = 0 And (Kin.Kapod = 0 Or Kin.Kapod = 3 Or Kin.Kapod >= 4) And Kin.Iweek <> 0 Then
                            Kin.Kmisthos = RoundNum(Kin.Kmisthos * Kin.Iweek / 5, 0)
                            Kin.Kaxia3 = RoundNum(Kin.Kaxia3 * Kin.Iweek / 5, 0)
                        End If
                    End If
                Case 2
                    ' Hourly case: Khour counts tenths of an hour, so 40 pays 4 * OrMisth.
                    Kin.Kmisthos = RoundNum(OrMisth * Kin.Khour / 10, 0)
                    Kin.Kaxia3 = RoundNum(OrMisth * WhrAsth * 10, 0)
            End Select
            ' Runs for every IypalOrom under CalcType 1 or 3, including values not matched above,
            ' which leave Kmisthos and Kaxia3 as they came in.
            Kin.Kaxia3 -= Kin.Kepidoma
        End If
        '-------------------------------------------------------------------------
        '                       Arxikopoihseis
        '-------------------------------------------------------------------------
        WsynTekm(0) = 0
        ' Both threshold slots are cleared so that an IypalOrom value outside the cases below
        ' leaves them at zero.
        WsynTekm(1) = 0
        ' Khmeres / 100 is used when Kdays is 0 or Kapod is 1–3, 10 or 11; otherwise Kdays * 10 is
        ' used.
        If Kin.Kdays = 0 Or (Kin.Kapod >= 1 And Kin.Kapod <= 3) Or
    Kin.Kapod = 10 Or Kin.Kapod = 11 Then
            KinDays = Math.Round(Kin.Khmeres / 100, 5)
        Else
            KinDays = Math.Round(Kin.Kdays * 10, 5)
        End If
        Select Case Kin.IypalOrom
            Case 0, 6
                WsynTekm(0) = RoundNum((KinDays - Asthdays) * (Kin.IergHours / 100) * OrTekm, 0)
                WsynTekm(1) = RoundNum(Asthdays * (Kin.IergHours / 100) * OrTekm, 0)

            Case 1
                ' Same split as above but divided by 25, the divisor this IypalOrom uses
                ' elsewhere.
                WsynTekm(0) = RoundNum((KinDays - Asthdays) * (Kin.IergHours / 100) * OrTekm / 25, 0)
                WsynTekm(1) = RoundNum(Asthdays * (Kin.IergHours / 100) * OrTekm / 25, 0)
            Case 2
                ' Hour-based variant, which uses Khour for the first part and Asthhours for the
                ' second.
                WsynTekm(0) = Kin.Khour * OrTekm / 10
                WsynTekm(1) = Asthhours * OrTekm * 10
        End Select
        WsynTekm(0) += WsynTekm(1)
        '-------------------------------------------------------------------------
        '                       Ypologismoi ypervaseis kai epidoma ypervasis
        '               ypologizoume 2 times epeidh yparxei allagh xronopoiisis
        '-------------------------------------------------------------------------
        If CalcType = 1 Or CalcType = 3 Then
            ' YpMisth always restarts from OrMisth, so a value left from an earlier record cannot
            ' carry over.
            YpMisth = OrMisth
            If Kin.Koikodom <> 1 Then
                If Kin.IcalcType = 0 And Kin.Iplhres = 1 And Kin.Ifull = 0 _
            And Kin.Iweek <= 2 And Kin.IypalOrom <> 2 And Kin.IamoibTekm = 0 Then
                    ' Dividing by 1.2 cancels the uplift for uplifted part-time records with Iweek
                    ' at most 2.
                    YpMisth = Math.Round(YpMisth / 1.2, 5)
                End If
            Else
                If Kin.Ipenth = True Then
                    ' Scales the rate by the ratio of IergHours to 7750. For example, 3875 gives
                    ' half the rate.
                    YpMisth = Math.Round(YpMisth * (Kin.IergHours / 7750), 5)
                End If
            End If

            ' YpMisth is settled before this call.
            CalcYper(Kin)
        End If
        If CalcType = 1 Or CalcType = 3 Then CalcEpid(Kin, CalcType)
        '------------------------------------------------------------------------
        '       Calculation of difference pros doro avaliv+ynheras
        '------------------------------------------------------------------------
        If (Kin.Kapod >= 1 And Kin.Kapod <= 7 Or Kin.Kapod = 10 Or Kin.Kapod = 11) And Kin.Kapod <> 5 _
        And (CalcType = 1 Or CalcType = 3) And Kin.Kscode <> "0121" And Kin.Kscode <> "0183" And
            Kin.Kscode <> "0186" And Kin.Kscode <> "0187" And Kin.Kscode <> "0190" And Kin.Kscode <> "0998" Then
            ' Both figures are cleared, so excluded Kscode values and Kapod values not handled by
            ' the cases below end with 0.
            Kin.KprosDoro = 0
            WprosDoro = 0
            Select Case Kin.Kapod
                Case 1, 2, 10, 11
                    If Kin.Iprosayx = 1 Then
                        ' Starts from one eighth of SynRst; without Iprosayx the value stays 0.
                        Kin.KprosDoro = RoundNum(Kin.SynRst / 8, 0)
                    End If
                    Wmere = 0
                    ' Sums all 30 Ksposo pairs, plus the first five KepidAxia whose Ktakt flag at
                    ' index I + 12 is 1.
                    For I = 0 To 29
                        Wmere += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                        If I <= 4 Then
                            If Kin.Ktakt(I + 12) = 1 Then
                                Wmere += Kin.KepidAxia(I)
                            End If
                        End If
                    Next
                    ' Adds one twenty-fourth of the running total. For example, KprosDoro 100,
                    ' Kmisthos 2000 and Wmere 300 give 2400 / 24 = 100, so KprosDoro becomes 200.
                    Kin.KprosDoro += RoundNum((Kin.KprosDoro + Kin.Kmisthos + Wmere) / 24, 0)
                    WprosDoro = RoundNum(Kin.SynYper / 8, 0)
                    ' Scales by 25/24. SynYper 800 gives 100, then 104.
                    WprosDoro = RoundNum(WprosDoro * 25 / 24, 0)
                Case 3, 4, 6, 7
                    If Kin.Iprosayx = 1 And Kin.SynMhn <> 0 Then
                        ' Prorated by Sdates / 1000 over 25 * SynMhn, and skipped when SynMhn is 0
                        ' to avoid dividing by zero. For example, SynRst 10000, Sdates 25000 and
                        ' SynMhn 4 give 10000 * 25 / 100 = 2500.
                        Kin.KprosDoro = RoundNum(Kin.SynRst * (Sdates / 1000) / (25 * Kin.SynMhn), 0)
                    End If
                    If Kin.SynMhn <> 0 Then
                        WprosDoro = RoundNum(Kin.SynYper * (Sdates / 1000) / (25 * Kin.SynMhn), 0)
                    End If
            End Select
        End If
        ' Second CalcEpid pass, which now runs with the updated KprosDoro.
        If CalcType = 1 Or CalcType = 3 Then CalcEpid(Kin, CalcType)
        '---------------------------------------------------------------------------
        '              Yper + Epid Yper (Delete)
        '         Delete the atomiko epidoma for yper in case of yper
        '---------------------------------------------------------------------------

        If (CalcType = 1 Or CalcType = 3) And Kin.IyperTekm = 0 Then
            ' Overtime is recomputed only when IyperTekm is 0. YpMisth is rebuilt from OrMisth and
            ' EpMisth from zero.
            YpMisth = OrMisth
            EpMisth = 0
            Wmere = 0
            If Kin.IcalcType = 0 And Kin.Iplhres = 1 And Kin.Ifull = 0 _
            And Kin.Iweek <= 2 And Kin.IypalOrom <> 2 And Kin.IamoibTekm = 0 Then
                YpMisth = Math.Round(YpMisth / 1.2, 5)
            End If
            ' Like the loop at 115, but the KepidAxia items are chosen by KepYper instead of
            ' Ktakt.
            For I = 0 To 29
                Wmere += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                If I <= 4 Then
                    If Kin.KepYper(I) = 1 Then
                        Wmere += Kin.KepidAxia(I)
                    End If
                End If
            Next
            Select Case Kin.IypalOrom
                Case 0, 6
                    If Sdates <> 0 And Kin.IergHours <> 0 Then
                        ' Spreads Wmere over the period's hours. For example, Sdates 250 and
                        ' IergHours 8000 give 25 * 8 = 200 hours; with Khour 40 that is 196, so a
                        ' Wmere of 980 adds 5 per hour. EpMisth also includes Kmisthos.
                        YpMisth += Math.Round(Wmere / ((Sdates / 10 * (Kin.IergHours / 1000)) - Kin.Khour / 10), 5)
                        EpMisth = Math.Round((Wmere + Kin.Kmisthos) / ((Sdates / 10 * (Kin.IergHours / 1000)) - Kin.Khour / 10), 5)
                    End If
                Case 1
                    If Sdates <> 0 And Kin.IergHours <> 0 Then
                        Dim Wtimi As Single
                        If Kin.Ifull = 1 Then
                            ' Full-time records divide the hours by WathrMis, the day divisor set
                            ' in the base step.
                            YpMisth += Math.Round(Wmere / ((Sdates / 10 * ((Kin.IergHours - Kin.Khour) / 1000)) / WathrMis), 5)
                            EpMisth = Math.Round((Wmere + Kin.Kmisthos) / ((Sdates / 10 * ((Kin.IergHours - Kin.Khour) / 1000)) / WathrMis), 5)
                        Else
                            ' Part-time divisor. For example, IergHours 4000 gives 400, and Iweek
                            ' 3 cuts it to 240.
                            Wtimi = Kin.IergHours / 10
                            If Kin.Iweek <> 0 Then Wtimi = Kin.IergHours / 10 * Kin.Iweek / 5
                            YpMisth += Math.Round(Wmere / Wtimi, 5)
                            EpMisth = Math.Round((Wmere + Kin.Kmisthos) / Wtimi, 5)
                        End If
                    End If
                Case 2
                    If Shours <> 0 And Kin.IergHours <> 0 Then
                        YpMisth += Math.Round(Wmere / (Shours / 10), 5)
                    End If
            End Select
            If Kin.Koikodom <> 1 Then
                '                Do nothing
            Else
                If Kin.Ipenth = True Then
                    YpMisth = YpMisth * Math.Round(Kin.IergHours / 7750, 5)
                End If
            End If

            ' Second CalcYper call, now made with the rate that includes the extra items.
            CalcYper(Kin)

            ' Takes Khour / 10 * EpMisth off the first KepType 3 item only, and floors it at 0.
            ' For example, Khour 40 and EpMisth 12.5 remove 50.
            If Kin.Khour <> 0 And Kin.IypalOrom <= 1 And Kin.Kapod <> 5 Then
                For I = 0 To 4
                    If Kin.KepidCod(I) <> "" And Kin.KepType(I) = 3 Then
                        Kin.KepidAxia(I) -= RoundNum(Kin.Khour / 10 * EpMisth, 0)
                        If Kin.KepidAxia(I) < 0 Then Kin.KepidAxia(I) = 0
                        Exit For
                    End If
                Next
            End If
        End If
        '-----------------------------------------------------------------
        '     Calculation of Reduction
        '-----------------------------------------------------------------
        Wredeis = False
        ' First test: any of the 12 Ktameio slots equals "0001", Imee is 1, the year is at most
        ' RedEtos, and several exclusions apply.
        If (Kin.Ktameio(0) = "0001" Or Kin.Ktameio(1) = "0001" Or
            Kin.Ktameio(2) = "0001" Or Kin.Ktameio(3) = "0001" Or
            Kin.Ktameio(4) = "0001" Or Kin.Ktameio(5) = "0001" Or
            Kin.Ktameio(6) = "0001" Or Kin.Ktameio(7) = "0001" Or
            Kin.Ktameio(8) = "0001" Or Kin.Ktameio(9) = "0001" Or
            Kin.Ktameio(10) = "0001" Or Kin.Ktameio(11) = "0001") And
            Kin.Imee = 1 And
            Kin.Ketos <= GlParam.RedEtos And Kin.IypalOrom <> 2 And
            Kin.IeisfTekm = 0 And Kin.Kmisthos <> 0 And Kin.Kapod <> 4 And Kin.Kapod <> 7 Then
            Wmere = 0
            For I = 0 To 29
                Wmere += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                If I <= 4 Then Wmere += Kin.KepidAxia(I)
            Next
            ' The limit is RedMisth prorated by Khmeres capped at 25000. For example, Khmeres
            ' 12500 allows half of RedMisth; the test passes when Wmere is at or under the limit.
            Wmere += Kin.Kmisthos
            'peri anerg
            Wredeis = Wmere <= (GlParam.RedMisth * IIf(Kin.Khmeres > 25000, 25000, Kin.Khmeres)) / 25000
        End If
        ' Fallback test, which uses Is25Year and requires a nonzero Kmisthos + Kaxia3.
        If Wredeis = False Then
            Wredeis = (Kin.Ktameio(0) = "0001" Or Kin.Ktameio(1) = "0001" Or
                Kin.Ktameio(2) = "0001" Or Kin.Ktameio(3) = "0001" Or
                Kin.Ktameio(4) = "0001" Or Kin.Ktameio(5) = "0001" Or
                Kin.Ktameio(6) = "0001" Or Kin.Ktameio(7) = "0001" Or
                Kin.Ktameio(8) = "0001" Or Kin.Ktameio(9) = "0001" Or
                Kin.Ktameio(10) = "0001" Or Kin.Ktameio(11) = "0001") And
                Kin.Imee = 1 And Kin.Is25Year And (Kin.Kmisthos + Kin.Kaxia3) <> 0 And
                Kin.Kapod <> 4 And Kin.Kapod <> 7
        End If
        '------------------------------------------------------------------------
        '           Calculation of lips total for charact pros tameia kai sxesh εργοδότη
        '------------------------------------------------------------------------
        WsynApod = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma + Kin.KprosDoro + Kin.Kanadrom + Kin.Kprim + Kin.Kisol
        ' Unlike WsynApod, this leaves out Kanadrom, Kprim and Kisol and subtracts WprosDoro.
        WsynRed(0) = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma + Kin.KprosDoro - WprosDoro
        Wdeh = 0 ' Dekaeth

        ' Wdeh is used only by the Kcalc 0 loop below, around CalcTameia.
        If Kin.IorioAsf = 1 And Appl.Quanetia Then
            Wdeh = Kin.Kaxia(0) / 5 + Kin.Kaxia(4) / 2 + Kin.Kaxia(5)
        End If
        WapodEis(0) = Kin.Kmisthos + Kin.Kaxia3 + Kin.Kepidoma + Kin.KprosDoro + Kin.Kanadrom
        ' KepidT is included only when Anadr is True.
        If Anadr = True Then WapodEis(0) += Kin.KepidT

        WapodEis(1) = Kin.Kaxia3 + Kin.Kepidoma
        For I = 0 To 29
            WsynApod += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
            ' Only Ksposo items whose Kstype character, starting from position 2, is not the
            ' marker letter count toward WapodEis and WsynRed; WsynApod takes all of them.
            If Mid(Kin.Kstype, I + 2, 1) <> "Α" Then ' Tameia
                WapodEis(0) += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                WsynRed(0) += Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)
                WapodEis(1) += Kin.Ksposo(I, 1)
            End If
            ' Kaxia has 12 entries and KepidAxia has 5, so the shared 0–29 loop caps each index
            ' range.
            If I <= 11 Then
                WsynApod += Kin.Kaxia(I)
                WapodEis(0) += Kin.Kaxia(I)
                WsynRed(0) += Kin.Kaxia(I)
            End If
            If I <= 4 Then
                WsynApod += Kin.KepidAxia(I)
                ' Only KepidAxia items flagged with KepAsf go into WapodEis(0) and WsynRed(0).
                If Kin.KepAsf(I) = 1 Then
                    WapodEis(0) += Kin.KepidAxia(I)
                    WsynRed(0) += Kin.KepidAxia(I)
                End If
            End If
        Next
        If Kin.IypalOrom = 6 Then
            ' IypalOrom 6 keeps 70% of the base. For example, 1000 becomes 700.
            WapodEis(0) = RoundNum(WapodEis(0) * 0.7, 0)
            WapodEis(1) = RoundNum(WapodEis(1) * 0.7, 0)
        End If
        ' Copies are taken before the WsynTekm floor below, so slots 2 and 3 keep the computed
        ' values.
        WapodEis(2) = WapodEis(0)
        WapodEis(3) = WapodEis(1)

        WsynRed(1) = WapodEis(1)

        '------------------------------------------------------------------------
        '           Calculation of values per tameio
        '------------------------------------------------------------------------
        For I = 0 To 11
            ' Clears all 12 slot pairs every time, including for CalcType values that skip the
            ' loops.
            SumKrat(I, 0) = 0
            SumKrat(I, 1) = 0
        Next
        ' Kapod 4 and 7 skip this part; CalcType 2 runs it only with Kapod 8.
        If Kin.Kapod <> 4 And Kin.Kapod <> 7 And (CalcType <> 2 Or Kin.Kapod = 8) Then
            ' Raises the base to the WsynTekm threshold when it falls short or when IeisfTekm
            ' forces it. For example, WapodEis(0) 900 against WsynTekm(0) 1000 becomes 1000.
            If Kin.IeisfTekm = 1 Or WapodEis(0) < WsynTekm(0) Then
                WapodEis(0) = WsynTekm(0)
                WsynRed(0) = WsynTekm(0)
                WapodEis(1) = WsynTekm(1)
                WsynRed(1) = WsynTekm(1)
            End If
            ChkKinTam(Kin)

            ' This pass handles only slots with Kcalc 0; slots with Kcalc 1 wait until after
            ' CalcEpidot and CalcKinSums.
            For I = 0 To 11
                If Kin.Kcalc(I) = 0 Then
                    Kin.KergazAx(I, 0) = 0
                    Kin.KergodAx(I, 0) = 0
                    Kin.KergazAx(I, 1) = 0
                    Kin.KergodAx(I, 1) = 0
                    ' Adds the 18 YergazAx and YergodAx rows for this slot into column 0.
                    For J = 0 To 17
                        Kin.KergazAx(I, 0) += Kin.YergazAx(J, I)
                        Kin.KergodAx(I, 0) += Kin.YergodAx(J, I)
                    Next
                    If Appl.Quanetia And Kin.IorioAsf = 1 And Kin.Ktameio(I) = "0016" And Kin.KtamCod(I) <> "0403" Then
                        WapodEis(0) -= Wdeh
                        WapodEis(2) -= Wdeh
                    End If

                    ' Under CalcType 2, which reaches here only with Kapod 8, slots get their sums
                    ' but no CalcTameia call.
                    If CalcType <> 2 Then
                        If Trim(Kin.KtamCod(I)) <> "" And (Kin.KallKin(I) = 1 Or
                                                           (Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And
                         Kin.Kapod <> 10 And Kin.Kapod <> 11)) Then
                            ' When Kplafon is 0 and Kapod is 1–3, all four Kplaf limits are set to
                            ' 9999999 before CalcTameia.
                            If Kin.Kplafon(I) = 0 And (Kin.Kapod >= 1 And Kin.Kapod <= 3) Then
                                Kin.Kplaf(I, 0) = 9999999
                                Kin.Kplaf(I, 1) = 9999999
                                Kin.Kplaf(I, 2) = 9999999
                                Kin.Kplaf(I, 3) = 9999999
                            End If
                            CalcTameia(Kin, Anadr)

                        End If
                    End If
                    If Appl.Quanetia And Kin.IorioAsf = 1 And Kin.Ktameio(I) = "0016" And Kin.KtamCod(I) <> "0403" Then
                        WapodEis(0) += Wdeh
                        WapodEis(2) += Wdeh
                    End If
                End If
            Next
        End If
        '-------------------------------------------------------------------------
        '       Calculation of xronopoihsis,lipon kinhtra
        '-------------------------------------------------------------------------
        If CalcType = 1 Or CalcType = 3 Then
            ' KinDays is recomputed for Keee. When Kdays is 0 it adds the six KdtAsth values to
            ' Khmeres / 100.
            If Kin.Kdays = 0 Then
                KinDays = Math.Round(Kin.Khmeres / 100, 5) +
                    Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)
            Else
                KinDays = Kin.Kdays * 10
            End If

            ' Keee stays 0 for the excluded Kapod values or when Ieee is not 1.
            Kin.Keee = 0
            If Kin.Kapod <> 4 And Kin.Kapod <> 5 And Kin.Kapod <> 7 And Kin.Kapod <> 9 And
                Kin.Kapod <> 10 And Kin.Kapod <> 11 And Kin.Ieee = 1 Then
                Dim CurDate As Date
                Select Case Kin.IypalOrom
                    Case 0, 6
                        If Appl.Quanetia = False Then
                            ' Months before EEEmon, or an EEEmon of 0, use Eee rows 0 and 2; later
                            ' months use rows 1 and 3.
                            If Kin.Kmonth < GlParam.EEEmon Or GlParam.EEEmon = 0 Then
                                ' Builds the month's last day as day/month/year text; the implicit
                                ' conversion to Date follows the current culture's date settings.
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                ' EhmGenDt is read as year in characters 1–4, month in 5–6 and day
                                ' in 7–8.
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                ' The day difference minus 6 becomes an OA date, and its serial
                                ' value over 365 is compared with 25. For example, 9500 days gives
                                ' 9494 / 365 ≈ 26, which picks the first row.
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then
                                    ' For IypalOrom 0 and 6, Eee column 1 is applied to KinDays /
                                    ' 10.
                                    Kin.Keee = RoundNum(GlParam.Eee(0, 1) * (KinDays / 10), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(2, 1) * (KinDays / 10), 0)
                                End If
                            Else
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then
                                    Kin.Keee = RoundNum(GlParam.Eee(1, 1) * (KinDays / 10), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(3, 1) * (KinDays / 10), 0)
                                End If
                            End If
                        Else
                            If Kin.Kmonth < GlParam.EEEmon Or GlParam.EEEmon = 0 Then
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)

                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then

                                    ' Under Quanetia, KinDays is first multiplied by KdehPos and
                                    ' rounded before Eee is applied.
                                    Kin.Keee = RoundNum(GlParam.Eee(0, 1) * RoundNum(KinDays * Kin.KdehPos / 10, 0), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(2, 1) * RoundNum(KinDays * Kin.KdehPos / 10, 0), 0)
                                End If
                            Else
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then
                                    Kin.Keee = RoundNum(GlParam.Eee(1, 1) * RoundNum(KinDays * Kin.KdehPos / 10, 0), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(3, 1) * RoundNum(KinDays * Kin.KdehPos / 10, 0), 0)
                                End If
                            End If
                        End If
                    Case 1, 2
                        If Appl.Quanetia = False Then
                            If Kin.Kmonth < GlParam.EEEmon Or GlParam.EEEmon = 0 Then
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then
                                    ' For IypalOrom 1 and 2, column 0 is used over KinDays / 250,
                                    ' so KinDays 250 gives exactly one Eee(0, 0).
                                    Kin.Keee = RoundNum(GlParam.Eee(0, 0) * (KinDays / 250), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(2, 0) * (KinDays / 250), 0)
                                End If
                            Else
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)

                                If CurDate.ToOADate / 365 > 25 Then
                                    Kin.Keee = RoundNum(GlParam.Eee(1, 0) * (KinDays / 250), 0)
                                Else
                                    Kin.Keee = RoundNum(GlParam.Eee(3, 0) * (KinDays / 250), 0)
                                End If
                            End If
                        Else
                            If Kin.Kmonth < GlParam.EEEmon Or GlParam.EEEmon = 0 Then
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos

                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)
                                If CurDate.ToOADate / 365 > 25 Then
                                    ' 25*(4000/250)
                                    Kin.Keee = RoundNum(GlParam.Eee(0, 0) * RoundNum(KinDays * Kin.KdehPos / 250, 0), 0)
                                Else
                                    ' 15*(4000/250)
                                    Kin.Keee = RoundNum(GlParam.Eee(2, 0) * RoundNum(KinDays * Kin.KdehPos / 250, 0), 0)
                                End If
                            Else
                                CurDate = GetMaxMonthDay(Kin.Ketos, Kin.Kmonth) & "/" & IIf(Kin.Kmonth <= 9, "0" & Kin.Kmonth, Kin.Kmonth) & "/" & Kin.Ketos
                                Dim Wdiaf As Double = CurDate.ToOADate
                                CurDate = Mid(Kin.EhmGenDt, 7, 2) & "/" & Mid(Kin.EhmGenDt, 5, 2) & "/" & Mid(Kin.EhmGenDt, 1, 4)
                                CurDate = Date.FromOADate(Wdiaf - CurDate.ToOADate - 6)

                                If CurDate.ToOADate / 365 > 25 Then
                                    ' 25*(4000/250)
                                    Kin.Keee = RoundNum(GlParam.Eee(1, 0) * RoundNum(KinDays * Kin.KdehPos / 250, 0), 0)
                                Else
                                    ' 15*(4000/250)
                                    Kin.Keee = RoundNum(GlParam.Eee(3, 0) * RoundNum(KinDays * Kin.KdehPos / 250, 0), 0)
                                End If
                            End If
                        End If
                End Select
            End If
        End If
        If CalcType = 1 Or CalcType = 3 Then
            '-------------------------------------------------------------------------------
            '       Ypologismos eikosipentaexartou
            '-------------------------------------------------------------------------------
            Wmere = 0
            ' KepidAxia items with KepFmy 0 are excluded from the stamp base.
            For I = 0 To 4
                If Kin.KepFmy(I) = 0 Then
                    Wmere += Kin.KepidAxia(I)
                End If
            Next
            ' XarPos(0) is read in ten-thousandths. For example, a base of 10000 and XarPos 360
            ' give 360.
            Kin.KergazXart = RoundNum((WsynApod - Wmere) * (GlParam.XarPos(0) / 10000), 0)
            ' KergazOga is one fifth of KergazXart, and is set before CalcXartos runs.
            Kin.KergazOga = Kin.KergazXart / 5
            CalcXartos(Kin)
        End If

        '--------------------------------------------------------------------------
        '               Prepare Foreas kai tameia
        '-------------------------------------------------------------------------
        PrepareForo(Kin, CalcType)

        '----------------------------------------------------------------------------
        '           Calculation of Kratiseis
        '----------------------------------------------------------------------------
        PosExist = False
        ' PosExist becomes True if any of the four KposEpid column pairs is nonzero.
        For I = 0 To 3
            If (Kin.KposEpid(0, I) + Kin.KposEpid(1, I)) <> 0 Then
                PosExist = True
            End If
        Next
        ' CalcEpidot runs only when Kepid is not empty.
        If (CalcType = 1 Or CalcType = 3) And Kin.Kepid <> "" Then CalcEpidot(Kin)
        If Kin.Kapod <> 4 And Kin.Kapod <> 7 And
            (CalcType <> 2 Or Kin.Kapod = 8) Then
            For I = 0 To 11
                ' Slots with Kcalc 1 are reset here, after PrepareForo and CalcEpidot.
                If Kin.Kcalc(I) = 1 Then
                    Kin.KergazAx(I, 0) = 0
                    Kin.KergodAx(I, 0) = 0
                    Kin.KergazAx(I, 1) = 0
                    Kin.KergodAx(I, 1) = 0
                End If
            Next
            ' CalcKinSums runs after the resets and before the YergazAx and YergodAx rows are
            ' summed in.
            CalcKinSums(Kin)
            ' Wmere now holds Splhr, the four Kprokat values and Kdaneio, which are shared out by
            ' each slot's rates.
            Wmere = Kin.Splhr + Kin.Kprokat(0) +
        Kin.Kprokat(1) + Kin.Kprokat(2) + Kin.Kprokat(3) + Kin.Kdaneio

            For I = 0 To 11
                If Kin.Kcalc(I) = 1 Then
                    For J = 0 To 17
                        Kin.KergazAx(I, 0) += Kin.YergazAx(J, I)
                        Kin.KergodAx(I, 0) += Kin.YergodAx(J, I)
                    Next

                    If CalcType <> 2 Then
                        If Trim(Kin.KtamCod(I)) <> "" And (Kin.KallKin(I) = 1 Or
                    (Kin.Kapod <> 1 And Kin.Kapod <> 2 And Kin.Kapod <> 3 And
                     Kin.Kapod <> 10 And Kin.Kapod <> 11)) Then
                            If Anadr = False Then
                                ' Kposost is in millionths. For example, Wmere 100000 at 150000
                                ' adds 15000.
                                Kin.KergazAx(I, 0) += RoundNum(Wmere * (Kin.Kposost(I, 0) / 1000000), 0)
                                Kin.KergodAx(I, 0) += RoundNum(Wmere * (Kin.Kposost(I, 1) / 1000000), 0)
                            Else
                                Kin.KergazAx(I, 0) += RoundNum(Wmere * (Kin.Kposost(I, 2) / 1000000), 0)
                                Kin.KergodAx(I, 0) += RoundNum(Wmere * (Kin.Kposost(I, 3) / 1000000), 0)
                            End If
                        End If
                    End If
                End If
            Next
        End If


    End Sub

End Module
