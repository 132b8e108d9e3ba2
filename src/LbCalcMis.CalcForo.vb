' Computes two amounts for one Lbprog.Kinrec record and writes them back through the ByRef
' parameter: a bracketed amount in Kfmy(0) and a per-period amount in KepidAx. CalcForo builds an
' 11-slot table from the record's year and month: KForo holds bracket lower bounds, and KSynt
' holds rates where KSynt/10000 is the multiplier. It adjusts that table for child counts and
' flags, and for years from 2013 on it scales every bound to the record's period before walking
' Forol through the brackets. Side amounts ApodAdd and Forodiak are derived along the way, and in
' some years they are subtracted from Kfmy(0); the result is floored at zero. CalcEpidot runs on
' its own and fills KepidAx only when PosExist is false and the year/month lie inside the record's
' Ket/Kmon range.
Imports System.Math
Partial Module LbCalcMis
    ''' <summary>
    ''' Adds to Kin.Kfmy(0) rather than replacing it, so any amount already there is kept. Forol is
    ''' ByVal, so reducing it while walking the brackets never reaches the caller.
    ''' </summary>
    Private Sub CalcForo(ByRef Kin As Lbprog.Kinrec, ByVal Forol As Integer)
        ' A zero in KForo at an index above 0 ends the table, so slot 10 is zeroed whenever only
        ' ten bounds are loaded.
        Dim KForo(10) As Integer, KSynt(10) As Short, SumAdd As Integer, ApodAdd As Integer
        Dim Synt As Integer, KapAdd As Integer, Agioi As Boolean, ForFrG As Integer
        Dim Forodiak(1) As Integer
        SumAdd = 0 : ApodAdd = 0 : Agioi = True : KapAdd = 0 : Forodiak(0) = 0 : Forodiak(1) = 0
        If Kin.Ketos >= 2013 And Kin.Ketos <= 2015 Or (Kin.Ketos = 2016 And Kin.Kmonth <= 4) Then
            ApodAdd = 210000
        End If
        If (Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or (Kin.Ketos >= 2017) Then
            ApodAdd = 190000
        End If
        ' SumAdd stays zero outside the second half of 2011, so the per-child additions below use
        ' only GlParam.Tekna in every other year.
        If Kin.Ketos = 2011 And Kin.Kmonth >= 7 Then
            SumAdd = 50000
        End If
        If Kin.Ketos <= 2011 Then
            If Kin.Ifor = 0 Then
                For I = 0 To 9
                    KForo(I) = GlParam.Klimaka(I)
                    KSynt(I) = GlParam.KlimSyn(I)
                Next
                KForo(10) = 0
                KSynt(10) = 0
            Else
                KForo(0) = GlParam.Klimaka(0)
                KSynt(0) = GlParam.KlimSyn(0)
                KForo(1) = 800000
                KSynt(1) = 1000
                For I = 1 To 9
                    KForo(I + 1) = GlParam.Klimaka(I)
                    KSynt(I + 1) = GlParam.KlimSyn(I)
                Next
            End If
        End If
        If Kin.Ketos = 2012 Then
            For I = 0 To 9
                KForo(I) = GlParam.Klimaka(I)
                KSynt(I) = GlParam.KlimSyn(I)
            Next
            KForo(10) = 0
            KSynt(10) = 0
            If Kin.Ifor = 1 Then
                KForo(1) = 500000
            End If
            If Kin.Ifor = 2 Then
                ' The right-hand sides join a year with "1231", since & binds looser than minus;
                ' for an Sdate in 2012 they give "19811231" and "19471231". Within that window,
                ' the bound is lowered only when Forol annualised by IergMonth/SumMon exceeds
                ' 944444. Outside it, the bound is lowered unconditionally.
                If Kin.EhmGenDt >= Year(Sdate) - 31 & "1231" Or Kin.EhmGenDt <= Year(Sdate) - 65 & "1231" Then
                    If Kin.SumMon <> 0 AndAlso (Forol * Kin.IergMonth) / Kin.SumMon > 944444 Then KForo(1) = 500000
                Else
                    KForo(1) = 500000
                End If
            End If
        End If
        If Kin.Ketos >= 2013 And Kin.Ketos <= 2015 Then
            For I = 0 To 9
                KForo(I) = GlParam.Klimaka(I)
                KSynt(I) = GlParam.KlimSyn(I)
            Next
            KForo(10) = 0
            KSynt(10) = 0
        End If
        ' Raises the top of the first bracket per child: 1 or 2 children use Tekna(n-1)+n*SumAdd,
        ' and each child past 3 adds Tekna(3)+SumAdd. Tables for 2016 onward are reloaded below,
        ' so this adjustment only lasts for years up to 2015.
        If Kin.Itekna <> 0 And Kin.Ichild = 1 And Kin.Ketos <= 2019 Then
            Select Case Kin.Itekna
                Case 1, 2
                    KForo(1) = KForo(1) + GlParam.Tekna(Kin.Itekna - 1) + Kin.Itekna * SumAdd
                Case Is >= 3
                    KForo(1) = KForo(1) + GlParam.Tekna(2) + 2 * SumAdd
                    If Kin.Itekna > 3 Then
                        KForo(1) = KForo(1) + (Kin.Itekna - 3) * (GlParam.Tekna(3) + SumAdd)
                    End If
            End Select
        End If
        ' Replaces the whole table with three fixed brackets; KForo(3) stays 0 as the terminator.
        If Kin.Ketos = 2016 And Kin.Kmonth <= 4 Then
            For I = 0 To 10
                KForo(I) = 0
                KSynt(I) = 0
            Next
            KForo(0) = 0 : KSynt(0) = 2200
            KForo(1) = 2500000 : KSynt(1) = 3200
            KForo(2) = 4200000 : KSynt(2) = 4200
        End If
        If (Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or (Kin.Ketos >= 2017) Then
            For I = 0 To 9
                KForo(I) = GlParam.Klimaka(I)
                KSynt(I) = GlParam.KlimSyn(I)
            Next
            KForo(10) = 0
            KSynt(10) = 0
            ' Up to 2019 only ApodAdd depends on the child count; from 2020 the first bound and
            ' Forodiak(0) depend on it instead.
            If Kin.Ketos <= 2019 Then
                If Kin.Itekna <> 0 And Kin.Ichild = 1 Then
                    Select Case Kin.Itekna
                        Case 1
                            ApodAdd = 195000
                        Case 2
                            ApodAdd = MaxApod
                        Case Is >= 3
                            ApodAdd = 210000
                    End Select
                End If
            Else
                If Not Kin.Iekath = 4 Then
                    KForo(0) = 863600
                    If Kin.Itekna <> 0 And Kin.Ichild = 1 Then
                        Select Case Kin.Itekna
                            Case 1
                                KForo(0) = 900000
                            Case 2
                                KForo(0) = 1000000
                            Case 3
                                KForo(0) = 1100000
                                KForo(1) = 1100000
                            Case Is >= 4
                                KForo(0) = 1200000
                                KForo(1) = 1200000
                        End Select
                    End If
                    ' Worked example: KForo(0)=1100000 gives 90000+(100000*22/100)=112000. The
                    ' default 863600 takes the else branch and gives 863600*9/100=77724.
                    If KForo(0) > 1000000 Then
                        Forodiak(0) = 90000
                        Forodiak(0) = Forodiak(0) + ((KForo(0) - 1000000) * 22 / 100)
                    Else
                        Forodiak(0) = KForo(0) * 9 / 100
                    End If
                End If
            End If
        End If
        ' One forward pass makes the bounds non-decreasing up to the terminator; a raised value
        ' carries into the next comparison. Zero entries are left alone so the end of the table is
        ' not moved.
        For I = 0 To 9
            If KForo(I) > KForo(I + 1) And KForo(I + 1) <> 0 Then KForo(I + 1) = KForo(I)
        Next
        ' Every bound is scaled to the period using one of three factors. Listed Kscode values use
        ' SumMon/120, other codes use SumMon/IergMonth, and records with Koikodom set use Kdays*10
        ' over IergMonth*25 (Ipenth) or *26. ApodAdd is scaled once, at I=0, by the same factor.
        If Kin.Ketos >= 2013 And Kin.Ketos <= 2015 Or (Kin.Ketos = 2016 And Kin.Kmonth <= 4) Then
            For I = 0 To 10
                If Kin.Koikodom = 0 Then
                    If Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" _
                            Or Kin.Kscode = "0190" Or Kin.Kscode = "0998" Then
                        KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / 120), 0)
                        If I = 0 And ApodAdd Then
                            ' ApodAdd falls to zero above the scaled 4200000. Between the scaled
                            ' 2100000 and 4200000 it drops by one tenth of Forol's excess over the
                            ' scaled 2100000.
                            If Forol > RoundNum(4200000 * (Kin.SumMon / 120), 0) Then
                                ApodAdd = 0
                            End If
                            If ApodAdd Then
                                If Forol > RoundNum(2100000 * (Kin.SumMon / 120), 0) Then
                                    If Kin.Ketos <= 2015 Then
                                        ' Up to 2015, Forol is first rounded to whole units of
                                        ' 100000 scaled by SumMon/120. For example, SumMon=120 and
                                        ' Forol=2345678 give Synt=23, then 2300000, so
                                        ' ApodAdd=210000-(200000/10)=190000.
                                        Synt = RoundNum(Forol * (120 / (Kin.SumMon * 100000)), 0)
                                        Synt = RoundNum(Synt * ((100000 * Kin.SumMon) / 120), 0)
                                        ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / 120) - (Synt - RoundNum(2100000 * (Kin.SumMon / 120), 0)) / 10, 0)
                                    Else
                                        ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / 120) - (Forol - RoundNum(2100000 * (Kin.SumMon / 120), 0)) / 10, 0)
                                    End If
                                Else
                                    ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / 120), 0)
                                End If
                            End If
                        End If
                    Else
                        KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / Kin.IergMonth), 0)
                        If I = 0 And ApodAdd Then
                            If Forol > RoundNum(4200000 * (Kin.SumMon / Kin.IergMonth), 0) Then
                                ApodAdd = 0
                            End If
                            If ApodAdd Then
                                If Forol > RoundNum(2100000 * (Kin.SumMon / Kin.IergMonth), 0) Then
                                    If Kin.Ketos <= 2015 Then
                                        Synt = RoundNum(Forol * (Kin.IergMonth / (Kin.SumMon * 100000)), 0)
                                        Synt = RoundNum(Synt * ((100000 * Kin.SumMon) / Kin.IergMonth), 0)
                                        ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / Kin.IergMonth) - (Synt - RoundNum(2100000 * (Kin.SumMon / Kin.IergMonth), 0)) / 10, 0)
                                    Else
                                        ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / Kin.IergMonth) - (Forol - RoundNum(2100000 * (Kin.SumMon / Kin.IergMonth), 0)) / 10, 0)
                                    End If
                                Else
                                    ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / Kin.IergMonth), 0)
                                End If
                            End If
                        End If
                    End If
                Else
                    If Kin.Ipenth Then
                        KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)
                        If I = 0 And ApodAdd Then
                            If Forol > RoundNum(4200000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0) Then
                                ApodAdd = 0
                            End If
                            If ApodAdd Then
                                If Forol > RoundNum(2100000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0) Then
                                    ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)) - ((Forol - RoundNum(2100000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)) / 10), 0)
                                Else
                                    ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)
                                End If
                            End If
                        End If
                    Else
                        KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)
                        If I = 0 And ApodAdd Then
                            If Forol > RoundNum(4200000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0) Then
                                ApodAdd = 0
                            End If
                            If ApodAdd Then
                                If Forol > RoundNum(2100000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0) Then
                                    ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)) - ((Forol - RoundNum(2100000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)) / 10), 0)
                                Else
                                    ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        ' From May 2016 through 2019 the same three period factors apply. Here ApodAdd loses 10
        ' for each 1000 by which annualised Forol exceeds 2000000, is floored at 0, and is then
        ' scaled.
        If (Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or (Kin.Ketos >= 2017) Then
            If Kin.Ketos <= 2019 Then
                For I = 0 To 10
                    If Kin.Koikodom = 0 Then
                        If Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" _
                                Or Kin.Kscode = "0190" Or Kin.Kscode = "0998" Then
                            KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / 120), 0)
                            If I = 0 And ApodAdd Then
                                If Forol > RoundNum(2000000 * (Kin.SumMon / 120), 0) Then
                                    ' Worked example: SumMon=120, Forol=2500000 and ApodAdd=190000
                                    ' give 190000-(500000/1000)*10=185000. The SumMon guard avoids
                                    ' dividing by zero.
                                    If Kin.SumMon <> 0 Then ApodAdd = ApodAdd - (((Forol * (120 / Kin.SumMon)) - 2000000) / 1000) * 10
                                    If ApodAdd < 0 Then
                                        ApodAdd = 0
                                    End If
                                End If
                                ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / 120), 0)
                            End If
                        Else
                            KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / Kin.IergMonth), 0)
                            If I = 0 And ApodAdd Then
                                If Forol > RoundNum(2000000 * (Kin.SumMon / Kin.IergMonth), 0) Then
                                    If Kin.SumMon <> 0 Then ApodAdd = ApodAdd - (((Forol * (Kin.IergMonth / Kin.SumMon)) - 2000000) / 1000) * 10
                                    If ApodAdd < 0 Then
                                        ApodAdd = 0
                                    End If
                                End If
                                ApodAdd = RoundNum(ApodAdd * (Kin.SumMon / Kin.IergMonth), 0)
                            End If
                        End If
                    Else
                        If Kin.Ipenth Then
                            KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)
                            If I = 0 And ApodAdd Then
                                ' The inner ApodAdd test repeats the outer one. The Kdays guard on
                                ' the next line protects the division that annualises Forol.
                                If ApodAdd AndAlso Forol > RoundNum(2000000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0) Then
                                    If Kin.Kdays <> 0 Then ApodAdd = ApodAdd - (((Forol * ((Kin.IergMonth * 25) / (Kin.Kdays * 10))) - 2000000) / 1000) * 10
                                    If ApodAdd < 0 Then ApodAdd = 0
                                End If
                                ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)
                            End If
                        Else
                            KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)
                            If I = 0 And ApodAdd Then
                                If ApodAdd AndAlso Forol > RoundNum(2000000 * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0) Then
                                    If Kin.Kdays <> 0 Then ApodAdd = ApodAdd - (((Forol * ((Kin.IergMonth * 26) / (Kin.Kdays * 10))) - 2000000) / 1000) * 10
                                    If ApodAdd < 0 Then ApodAdd = 0
                                End If
                                ApodAdd = RoundNum(ApodAdd * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)
                            End If
                        End If
                    End If
                Next
                Kin.Kfmy(0) = Kin.Kfmy(0) - ApodAdd
            End If
        End If
        If Kin.Ketos >= 2020 Then
            ' Halving Forol here affects both the annualised ForFrG test and the bracket walk.
            If Kin.Iekath = 5 Then Forol = RoundNum(Forol / 2, 0)
            For I = 0 To 10
                If Kin.Koikodom = 0 Then
                    If Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" _
                            Or Kin.Kscode = "0190" Or Kin.Kscode = "0998" Then
                        KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / 120), 0)
                        If Kin.SumMon <> 0 AndAlso Agioi Then
                            If Kin.Itekna > 4 And Kin.Ichild = 1 Then
                                ' Worked example: Itekna=6 with factor 1 gives
                                ' Round(2*220,2)*100=44000.
                                Forodiak(1) = (Round((Kin.Itekna - 4) * 220 * (Kin.SumMon / 120), 2) * 100)
                            End If
                            ForFrG = Forol * (120 / Kin.SumMon)
                            If ForFrG > 1200000 AndAlso (Kin.Itekna <= 4 Or Kin.Ichild = 0) Then
                                Forodiak(0) = Forodiak(0) * (Kin.SumMon / 120)
                                If Forodiak(0) < (ForFrG - 1200000) * 0.02 * (Kin.SumMon / 120) Then
                                    Forodiak(1) = -1 * Forodiak(0)
                                Else
                                    Forodiak(1) = -1 * ((ForFrG - 1200000) * 0.02) * (Kin.SumMon / 120)
                                End If
                            End If
                            Agioi = False
                        End If
                    Else
                        KForo(I) = RoundNum(KForo(I) * (Kin.SumMon / Kin.IergMonth), 0)
                        If Kin.SumMon <> 0 AndAlso Agioi Then
                            If Kin.Itekna > 4 And Kin.Ichild = 1 Then
                                Forodiak(1) = (Round((Kin.Itekna - 4) * 220 * (Kin.SumMon / Kin.IergMonth), 2) * 100)
                            End If
                            ForFrG = Forol * (Kin.IergMonth / Kin.SumMon)
                            If ForFrG > 1200000 AndAlso (Kin.Itekna <= 4 Or Kin.Ichild = 0) Then
                                Forodiak(0) = Forodiak(0) * (Kin.SumMon / Kin.IergMonth)
                                If Forodiak(0) < (ForFrG - 1200000) * 0.02 * (Kin.SumMon / Kin.IergMonth) Then
                                    Forodiak(1) = -1 * Forodiak(0)
                                Else
                                    Forodiak(1) = -1 * ((ForFrG - 1200000) * 0.02) * (Kin.SumMon / Kin.IergMonth)
                                End If
                            End If
                            Agioi = False
                        End If
                    End If
                Else
                    ' Records with Koikodom set get only the per-child Forodiak(1), recomputed on
                    ' each pass with the same result. They never get the 2% adjustment.
                    If Kin.Ipenth Then
                        KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 0)
                        If Kin.Itekna > 4 And Kin.Ichild = 1 Then
                            Forodiak(1) = (Round((Kin.Itekna - 4) * 220 * ((Kin.Kdays * 10) / (Kin.IergMonth * 25)), 2) * 100)
                        End If
                    Else
                        KForo(I) = RoundNum(KForo(I) * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 0)
                        If Kin.Itekna > 4 And Kin.Ichild = 1 Then
                            Forodiak(1) = (Round((Kin.Itekna - 4) * 220 * ((Kin.Kdays * 10) / (Kin.IergMonth * 26)), 2) * 100)
                        End If
                    End If
                End If
            Next
            ' If Forol is at or below the scaled first bound, it is zeroed so no bracket adds
            ' anything. If it is at or below the second bound, that bound is cut to Forol.
            If Forol <= KForo(0) Then
                Forol = 0
            End If
            If Forol <= KForo(1) Then
                KForo(1) = Forol
            End If
        End If
        ' KForo(I) is the lower bound of bracket I, and KSynt(I) is its rate. A full bracket adds
        ' width times rate, and the bracket holding Forol's remainder, or the one before the zero
        ' terminator, adds remainder times rate and stops. Worked example with the early-2016
        ' table and Forol=3000000: 2500000*0.22=550000 leaves 500000, then 500000*0.32=160000, for
        ' a total of 710000.
        For I = 0 To 9
            If KForo(I + 1) Then
                If Forol > KForo(I + 1) - KForo(I) Then
                    Kin.Kfmy(0) = Kin.Kfmy(0) + RoundNum((KForo(I + 1) - KForo(I)) * (KSynt(I) / 10000), 0)
                    ' At I=0 the whole KForo(1) is removed rather than the width; the two are
                    ' equal when KForo(0) is 0.
                    Forol -= IIf(I = 0, KForo(I + 1), KForo(I + 1) - KForo(I))
                    If Forol < 0 Then
                        Forol = 0 : Exit For
                    End If
                Else
                    Kin.Kfmy(0) = Kin.Kfmy(0) + RoundNum(Forol * (KSynt(I) / 10000), 0)
                    Exit For
                End If
            Else
                Kin.Kfmy(0) = Kin.Kfmy(0) + RoundNum(Forol * (KSynt(I) / 10000), 0)
                Exit For
            End If
        Next
        If Kin.Ketos >= 2020 Then Kin.Kfmy(0) = Kin.Kfmy(0) - IIf(Not Kin.Iekath = 4, Forodiak(1), 0)
        If Kin.Kfmy(0) < 0 Then Kin.Kfmy(0) = 0
    End Sub
    ''' <summary>
    ''' Recomputes KepidAx from scratch on each call, and the first statement clears it, so every
    ''' early exit leaves it at 0.
    ''' </summary>
    Private Sub CalcEpidot(ByRef Kin As Lbprog.Kinrec)
        Dim EpidIn As Integer
        Kin.KepidAx = 0
        If PosExist Then
            Exit Sub
        End If
        ' Compares year first, then month. Both ends of the Ket/Kmon range are inclusive.
        If ((Kin.Ketos > Kin.Ket(0) Or (Kin.Ketos = Kin.Ket(0) And Kin.Kmonth >= Kin.Kmon(0))) And (Kin.Ketos < Kin.Ket(1) Or (Kin.Ketos = Kin.Ket(1) And Kin.Kmonth <= Kin.Kmon(1)))) Then
            ' Worked example: Khmeres+Hmeres=25000 and a KdtAsth sum of 30 give 25+3=28 before
            ' rounding.
            EpidIn = RoundNum(((Kin.Khmeres + Kin.Hmeres) / 1000 + (Kin.KdtAsth(0) + Kin.KdtAsth(1) + Kin.KdtAsth(2) + Kin.KdtAsth(3) + Kin.KdtAsth(4) + Kin.KdtAsth(5)) / 10), 0)
            ' The count is capped at KminMax(1). A count under KminMax(0) leaves KepidAx at 0.
            If EpidIn > Kin.KminMax(1) Then EpidIn = Kin.KminMax(1)
            If EpidIn < Kin.KminMax(0) Then Exit Sub
            ' The result is Kposo times the count, less the amount already held in EpidAx, so it
            ' can come out negative.
            Kin.KepidAx = RoundNum(Kin.Kposo * EpidIn, 0) - Kin.EpidAx
        End If
    End Sub
End Module
