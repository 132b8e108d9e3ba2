Imports System.Math

Partial Module LbCalcMis

    ''' <summary>
    ''' Ixart 1 doubles both amounts in place. Ixart 2 copies the doubled amounts into KergodXart
    ''' and KergodOga, only when GlComp.Cxaroga is 0, and then zeroes the originals, so the copy
    ''' must come before the zeroing. Ixart 0 copies the amounts unchanged under the same Cxaroga
    ''' test, and any other value changes nothing. In a single-line If, every colon-separated
    ''' assignment is conditional.
    ''' </summary>
    Private Sub CalcXartos(ByRef Kin As Lbprog.Kinrec)
        Select Case Kin.Ixart
            Case 0
                If GlComp.Cxaroga = 0 Then Kin.KergodXart = Kin.KergazXart : Kin.KergodOga = Kin.KergazOga
            Case 1
                Kin.KergazXart *= 2 : Kin.KergazOga *= 2
            Case 2
                If GlComp.Cxaroga = 0 Then Kin.KergodXart = Kin.KergazXart * 2 : Kin.KergodOga = Kin.KergazOga * 2
                Kin.KergazXart = 0 : Kin.KergazOga = 0
        End Select
    End Sub

    ''' <summary>
    ''' Takt holds five sums. Slots 0 and 1 collect components that Ktakt marks as one group, and
    ''' slots 2 and 3 collect the rest; the two pairs differ only in how KepidAxia is routed. Slot 4
    ''' collects KepidAxia amounts that are kept out of group 2's deduction share. MonApo collects
    ''' the KergazAx amounts that are later deducted from the groups in proportion.
    ''' </summary>
    Private Sub PrepareForo(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        Dim Takt(4) As Integer
        Dim MonApo As Integer
        Dim MinusMon As Boolean
        Dim YpMeres(1) As Integer
        Dim FakeEk As Integer

        Dim SDates(1) As Date
        Dim DayDiff As Single

        Takt(0) = 0 : Takt(1) = 0 : Takt(2) = 0 : Takt(3) = 0 : Takt(4) = 0 : MonApo = 0
        Takt(0) = Kin.Kmisthos + Kin.Kaxia3 + Kin.KprosDoro + Kin.Keee : Takt(1) = Takt(0)
        I = 0
        Do
            Takt(0) += (Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1)) : Takt(1) += (Kin.Ksposo(I, 0) + Kin.Ksposo(I, 1))
            If I <= 11 Then
                If Kin.Ktakt(I) = 1 Then
                    Takt(0) += Kin.Kaxia(I) : Takt(1) += Kin.Kaxia(I)
                Else
                    Takt(2) += Kin.Kaxia(I) : Takt(3) += Kin.Kaxia(I)
                End If
            End If
            '===========Story FMY===========================================================
            If I <= 4 Then
                ' Else binds to the inner If. When KepFmy(I) is 1, the amount goes to Takt(0) if
                ' Ktakt(I+12) is 1 and to Takt(2) otherwise; when KepFmy(I) is not 1, neither sum
                ' changes.
                If Kin.KepFmy(I) = 1 Then If Kin.Ktakt(I + 12) = 1 Then Takt(0) += Kin.KepidAxia(I) Else Takt(2) += Kin.KepidAxia(I)
                If Kin.KepAsf(I) = 1 Then If Kin.Ktakt(I + 12) = 1 Or Kin.KepFmy(I) = 0 Then Takt(1) += Kin.KepidAxia(I) Else Takt(3) += Kin.KepidAxia(I)
                If Kin.KepEfap(I) = 1 And Kin.KepAsf(I) = 0 And Kin.IypalOrom <> 6 Then Takt(4) += Kin.KepidAxia(I)
            End If
            '===========Story FMY===========================================================
            If I <= 11 Then If Kin.KtamEpag(I) <> 1 And Kin.Kcalc(I) = 0 Then MonApo += (Kin.KergazAx(I, 0) + Kin.KergazAx(I, 1))
            I += 1
        Loop Until I > 29
        If Kin.Itsmede = 1 Then
            Dim FullProp As Single = 1
            If CalcType <> 2 And Kin.Itsmede = 1 And Kin.Kapod = 0 And Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) = Kin.Kmonth Then
                ' Day 10 of a 30-day month gives 0.3333. With Kdays 25, the next step makes it
                ' RoundNum(8.33, 0)/25, which is 8/25 = 0.32, so the share counts whole days out
                ' of Kdays.
                FullProp = DateAndTime.Day(Kin.Kprog(1)) / GetMaxMonthDay(Kin.Ketos, Kin.Kmonth)
                If FullProp <> 1 And Kin.Kdays <> 0 Then
                    FullProp = RoundNum(Kin.Kdays * FullProp, 0) / Kin.Kdays
                End If
            End If
            ' MonApo is an Integer, so the fractional Kmee deduction is converted back to a whole
            ' number. With FullProp left at 1, the full Kmee amounts are deducted.
            MonApo = MonApo - Kin.Kmee(0) * FullProp - Kin.Kmee(1) * FullProp
        End If
        If Kin.Ktakt(17) = 1 Then Takt(0) += Kin.Kanadrom : Takt(1) += Kin.Kanadrom Else Takt(2) += Kin.Kanadrom : Takt(3) += Kin.Kanadrom
        If Kin.Ktakt(18) = 1 Then Takt(0) += Kin.Kprim : Takt(1) += Kin.Kprim Else Takt(2) += Kin.Kprim : Takt(3) += Kin.Kprim
        If Kin.Ktakt(19) = 1 Then Takt(0) += Kin.Kisol : Takt(1) += Kin.Kisol Else Takt(2) += Kin.Kisol : Takt(3) += Kin.Kisol
        '----------Elegxoume an Teleytaio miso tou teleutaiou miva anarorikh
        Kin.Kfmy(0) = 0 : Kin.Kfmy(1) = 0
        ' Iproslipsi and Iapoxorisi are read as text, with the year in characters 1-4 and the
        ' month and day in 5-8. Iekath 1 and 3 always start with MinusMon true. For Iekath 2, 4 or
        ' 5 it starts true only if the first Iproslipsi is in an earlier year or on 0101 of Ketos.
        MinusMon = (Kin.Iekath = 1 Or Kin.Iekath = 3 Or ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And (Val(Mid(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos Or ((Val(Mid(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos) And (Mid(Kin.Iproslipsi(0), 5, 4) = "0101")))))
        If MinusMon And (Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) Then
            ' Scanning down from slot 9 finds the last filled Iproslipsi, and only its Iapoxorisi
            ' is checked. MinusMon stays true when that end date is in a later year, or in Ketos
            ' at or after Kmonth, or when the end date is empty.
            For I = 9 To 0 Step -1
                If Kin.Iproslipsi(I) <> "" Then
                    If Kin.Iapoxorisi(I) <> "" Then MinusMon = ((Val(Mid(Kin.Iapoxorisi(I), 1, 4)) > Kin.Ketos) Or ((Val(Mid(Kin.Iapoxorisi(I), 1, 4)) = Kin.Ketos) And (Val(Mid(Kin.Iapoxorisi(I), 5, 2)) >= Kin.Kmonth)))
                    Exit For
                End If
            Next
        End If
        '----------------------------------------------------------------------
        If Takt(0) + Takt(2) Then
            ' Integer And Boolean is a bitwise And, but because True is -1 the test passes exactly
            ' when the sum is nonzero and IypalOrom is not 6. This also prevents division by zero
            ' below.
            If (Takt(1) + Takt(3)) And Kin.IypalOrom <> 6 Then
                ' Base 300 with Takt(1) 800, Takt(3) 200 and Takt(4) 50 takes 300*800/1000 = 240
                ' off Takt(0) and 300*150/1000 = 45 off Takt(2).
                YpMeres(0) = RoundNum((MonApo + Kin.KergazXart + Kin.KergazOga) * (Takt(1) / (Takt(1) + Takt(3))), 0)
                YpMeres(1) = RoundNum((MonApo + Kin.KergazXart + Kin.KergazOga) * ((Takt(3) - Takt(4)) / (Takt(1) + Takt(3))), 0)
                Takt(0) -= YpMeres(0)
                Takt(2) -= YpMeres(1)
            End If
            '-----------------------------------------------------------------------------------
            'Metakath 60% Ταμείου Ανεργίας Τεύχος Α 87/30-5-2020 αρθρ 107 παραγρ.5 και 
            'Τεύχος Α 203/16-11-2019 Πολυνομοσχέδιο αρθρ 35-67 
            'Edw kanw meiwsh 60% h organikh (intedai)
            '-----------------------------------------------------------------------------------
            If Kin.KposDec And ((Kin.Kapod = 0 Or Kin.Kapod = 6) And (Kin.Ketos = 2020 And Kin.Kmonth >= 6 And Kin.Kmonth <= 12 Or Kin.Ketos = 2021 And Kin.Kmonth <= 12 Or Kin.Ketos = 2022 And Kin.Kmonth <= 5) Or (Kin.Kapod >= 1 And Kin.Kapod <= 3)) Then
                ' KposMon and KposDec are in hundredths of a percent, and the KposMon share is cut
                ' by KposDec. With KposMon 5000 and KposDec 6000, a Takt(0) of 1000 becomes 500 +
                ' 500*0.4 = 700. Groups 2 and 3 are not reduced.
                Takt(0) = Takt(0) * ((10000 - Kin.KposMon) / 10000) + Takt(0) * (Kin.KposMon / 10000) * ((10000 - Kin.KposDec) / 10000)
                Takt(1) = Takt(1) * ((10000 - Kin.KposMon) / 10000) + Takt(1) * (Kin.KposMon / 10000) * ((10000 - Kin.KposDec) / 10000)
            End If
            Kin.KapodTakt = Takt(0)
            Kin.KapodEk = Takt(2)
            '------------------------------------------
            Kin.SumMon = Kin.BackSumMon
            ' Because the And is bitwise on an Integer and -1/0, this acts as a nonzero check on
            ' Kisol.
            If Kin.Kisol And Kin.Ketos >= 2016 Then Kin.SumMon += 10
            ' In this closing case, both groups plus SumAxia go to CalcForo, and only Kfmy(0)
            ' changes; Kfmy(1) stays at 0.
            If (Kin.SumMon = Kin.IergMonth Or (Kin.SumMon = 12 And (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998"))) And MinusMon Then
                FakeEk = Kin.SumAxia + Takt(0) + Takt(2)
                CalcForo(Kin, FakeEk)
                ' SumForos is grossed up by PosEkp here, and the later reduction for IypalOrom
                ' other than 6 takes that back out. With PosEkp 150, 985 becomes 1000 here and 985
                ' again after the reduction.
                Kin.Kfmy(0) -= RoundNum(Kin.SumForos * (10000 / (10000 - GlParam.PosEkp)), 0)
            Else
                If Kin.IsyntFmy = 0 Then
                    If Not MinusMon Then
                        ' The Else covers both the assignment of 10 and the nested If, so the
                        ' extra 10 is added only when Kapod is neither 1 nor 3.
                        If Kin.Kapod = 1 Or Kin.Kapod = 3 Then Kin.SumMon = 5 Else Kin.SumMon = 10 : If Kin.Kisol And Kin.Ketos >= 2016 Then Kin.SumMon += 10
                    End If
                    ' Only group 0 plus SumAxia goes to CalcForo here; group 2 is charged at the
                    ' flat GlParam.PosFor rate below.
                    FakeEk = Kin.SumAxia + Takt(0)
                    CalcForo(Kin, FakeEk)
                    Kin.Kfmy(0) -= RoundNum(Kin.SumForos * (10000 / (10000 - GlParam.PosEkp)), 0)
                Else
                    ' A nonzero IsyntFmy replaces CalcForo with a flat rate in hundredths of a
                    ' percent: 2200 on 1000 gives 220.
                    Kin.Kfmy(0) = RoundNum(Takt(0) * (Kin.IsyntFmy / 10000), 0)
                End If
                Kin.Kfmy(1) = RoundNum(Takt(2) * (GlParam.PosFor / 10000), 0)
            End If
        Else
            ' With no group total, the deduction base is stored as a negative KapodTakt, and both
            ' Kfmy amounts stay at the 0 set earlier.
            Kin.KapodTakt = (MonApo + Kin.KergazXart + Kin.KergazOga) * -1
        End If
        ' Negative amounts are floored at 0, and Iekath 3 zeroes both, before the PosEkp reduction
        ' is applied.
        If Kin.Kfmy(0) < 0 Or Kin.Iekath = 3 Then Kin.Kfmy(0) = 0
        If Kin.Kfmy(1) < 0 Or Kin.Iekath = 3 Then Kin.Kfmy(1) = 0
        If Kin.IypalOrom <> 6 Then
            Kin.Kfmy(0) = RoundNum(Kin.Kfmy(0) * ((10000 - GlParam.PosEkp) / 10000), 0) : Kin.Kfmy(1) = RoundNum(Kin.Kfmy(1) * ((10000 - GlParam.PosEkp) / 10000), 0)
        End If
        '==========================================================================================================
        If Kin.Orism = 1 And Kin.IergMonth = 140 And ((Kin.Ketos = 2016 And Kin.Kmonth >= 5) Or Kin.Ketos > 2016) And Kin.IsyntFmy <> 500 Then
            DayDiff = 0
            If Kin.Iproslipsi(0) <> "" And Kin.Iapoxorisi(0) <> "" Then
                ' YYYYMMDD text is rebuilt as day/month/year for CDate, which parses by the
                ' current culture, so the day-first layout depends on that culture. Only the first
                ' employment slot is used.
                SDates(0) = CDate(Mid(Kin.Iapoxorisi(0), 7, 2) & "/" & Mid(Kin.Iapoxorisi(0), 5, 2) & "/" & Mid(Kin.Iapoxorisi(0), 1, 4))
                SDates(1) = CDate(Mid(Kin.Iproslipsi(0), 7, 2) & "/" & Mid(Kin.Iproslipsi(0), 5, 2) & "/" & Mid(Kin.Iproslipsi(0), 1, 4))
                ' Dates are clipped to the bounds of Ketos so that only time within that year
                ' counts.
                If Year(SDates(0)) > Kin.Ketos Then SDates(0) = CDate("31/12/" & Kin.Ketos)
                If Year(SDates(1)) < Kin.Ketos Then SDates(1) = CDate("01/01/" & Kin.Ketos)
                ' The OADate difference in days is divided by 30 to give months. For example, 90
                ' days gives 3, so Kfmy(0) becomes Kfmy(0)*3/14, rounded. A span of zero leaves
                ' Kfmy(0) unchanged.
                DayDiff = (SDates(0).ToOADate - SDates(1).ToOADate) / 30
                If DayDiff <> 0 Then Kin.Kfmy(0) = RoundNum(Kin.Kfmy(0) * DayDiff / 14, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' YpMisth is replaced only when IyperTekm is nonzero; otherwise the existing value is reused.
    ''' Each slot's amount is YpMisth times Khours(I) times a factor chosen by the slot and by
    ''' Ketos/Kmonth, rounded by RoundNum.
    ''' </summary>
    Private Sub CalcYper(ByRef Kin As Lbprog.Kinrec)
        If Kin.IyperTekm Then YpMisth = Round(Kin.IyperTekm / 100, 5)
        For I = 0 To 7
            Select Case I
                Case 0
                    If Kin.Ketos > 2010 Or Kin.Ketos = 2010 And Kin.Kmonth >= 8 Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.2, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.25, 0)
                    End If
                Case 1
                    ' The conditions are checked in order. The 1.12 factor needs the later cutover
                    ' plus Iplhres 0 and IypalOrom at most 2; otherwise later years use 1.0 and
                    ' earlier years fall back to slot 0's pair of factors.
                    If (Kin.Ketos > 2019 Or Kin.Ketos = 2019 And Kin.Kmonth >= 11) And Kin.Iplhres = 0 And Kin.IypalOrom <= 2 Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.12, 0)
                    ElseIf Kin.Ketos >= 2015 Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I), 0)
                    ElseIf Kin.Ketos > 2010 Or Kin.Ketos = 2010 And Kin.Kmonth >= 8 Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.2, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.25, 0)
                    End If
                Case 2
                    If Kin.Ketos > 2010 Or Kin.Ketos = 2010 And Kin.Kmonth >= 8 Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.4, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.5, 0)
                    End If
                Case 3
                    ' When Appl.Quanetia is set with QuanetiaNo 1, slots 3 and 4 keep the pre-August 2010
                    ' multipliers.
                    If (Kin.Ketos > 2010 Or Kin.Ketos = 2010 And Kin.Kmonth >= 8) And Not (Appl.Quanetia = True And Appl.QuanetiaNo = 1) Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.6, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.75, 0)
                    End If
                Case 4
                    If (Kin.Ketos > 2010 Or Kin.Ketos = 2010 And Kin.Kmonth >= 8) And Not (Appl.Quanetia = True And Appl.QuanetiaNo = 1) Then
                        ' Slot 4 has three levels: 2 before the cutover or under the Quanetia
                        ' setting, then 1.8, then 2.2 from the later cutover.
                        If Kin.Ketos > 2021 Or (Kin.Ketos = 2021 And Kin.Kmonth >= 10) Then
                            Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 2.2, 0)
                        Else
                            Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 1.8, 0)
                        End If
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 2, 0)
                    End If
                Case 5
                    ' The other factor applies only when both Ikad and Kscode match these lists.
                    ' The Kscode list is the same one PrepareForo uses for its 12-month case.
                    If (Kin.Ikad = "8531" Or Kin.Ikad = "8532") And (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 0.6, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 0.25, 0)
                    End If
                Case 6
                    Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 0.75, 0)
                Case 7
                    If (Kin.Ikad = "8531" Or Kin.Ikad = "8532") And (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") Then
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * 0.75, 0)
                    Else
                        Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I), 0)
                    End If
            End Select
        Next
        ' These slots also scale by KhoursSyn(I-8) as a percentage. YpMisth 10, 4 hours and 50
        ' give 20 for slot 8, and 10*4*50*2.1875/100 = 43.75 before rounding for slot 11.
        ' PrepareForo then puts these values into groups by Ktakt.
        For I = 8 To 11
            Select Case I
                Case 8
                    Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * Kin.KhoursSyn(I - 8) / 100, 0)
                Case 9
                    Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * Kin.KhoursSyn(I - 8) * 1.25 / 100, 0)
                Case 10
                    Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * Kin.KhoursSyn(I - 8) * 1.75 / 100, 0)
                Case 11
                    Kin.Kaxia(I) = RoundNum(YpMisth * Kin.Khours(I) * Kin.KhoursSyn(I - 8) * 1.75 * 1.25 / 100, 0)
            End Select
        Next
    End Sub

End Module
