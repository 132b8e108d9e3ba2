' Computes, for the slot selected by I, the two-column amounts KergazAx and KergodAx and the Kmee
' pair of the record Kin, writing them back into Kin and into the shared SumKrat array. It first
' derives a day count KinDays and then a pair of bases Apod, either scaled by days from Kplaf or
' taken as the remainder of Kplaf after Apods and split by the WapodEis ratio. Those bases, capped
' by WapodEis, are turned into amounts through per-million rates in Kposost, and day shares of
' Keisf and Kconst adjustments are then added. When Ktameio is "0001", Kmee is rebuilt from the
' same bases. Module-level state (I, KinDays, Asthdays, WapodEis, Wredeis, SumKrat) must be set
' before the call.
Partial Module LbCalcMis

    ''' <summary>
    ''' Kin is passed ByRef, so every write below lands in the caller's record. Anadr picks which
    ''' column pair of Kplaf, Kposost, Keisf and Kconst is read: False reads columns 0 and 1, True
    ''' reads columns 2 and 3.
    ''' </summary>
    Public Sub CalcTameia(ByRef Kin As Lbprog.Kinrec, ByVal Anadr As Boolean)
        ' Apod(0) and Apod(1) are Integer, so every Double result assigned to them is rounded.
        ' Halves go to the even number, so 5 / 2 becomes 2.
        Dim Apod(1) As Integer
        Dim k As Byte

        If Not Anadr Then
            k = 0
        Else
            k = 2
        End If
        ' Khmeres 2500 gives KinDays 25. Kdays 25 on the other path gives 250.
        If Kin.Kdays = 0 Or ((Kin.Kapod >= 1) And Kin.Kapod <= 3) Then
            KinDays = System.Math.Round(Kin.Khmeres / 100, 5)
        Else
            KinDays = Kin.Kdays * 10
        End If
        ' Caps the day count at 250 unless IypalOrom is set. This keeps the day fractions below at
        ' or under one.
        If KinDays > 250 And Kin.IypalOrom = 0 Then KinDays = 250 'ИЅРЅОВ Ѕ.2741 НБСЗ 23/1/18
        ' Takes the day-proportional branch. With Kplaf 1000, KinDays 200, Days 5 and Apods 0,
        ' Apod(0) is 1000 * 250 / 250 = 1000, and Asthdays 50 gives Apod(1) = 200.
        If Kin.IorioAsf = 1 And Kin.Kasf(I) = 1 And (Kin.Ketos < 2018 Or (Kin.Ketos = 2018 And Kin.Kmonth = 1) Or
            Trim(Kin.Kpaket(I)) = "027") Then '"ИЅРЅОВ Ѕ.2741 НБСЗ 23/1/18
            'ДЛА СЙОКТЗУН НЛОМНг Oi НЛОСКЙОЮО АОНЪЧО ДНЛОЯОУ РГК МЕЦ РНУ йЕЙ ПАММЗЖПУ ЩМЕЯВМ АЙОКЙГУЕЩН 
            'ПОП МЗН ПТМПЬНУЕЙ РГМ евбйе ПЗ АЙЛПЯБ ТЕГСЙОЩМ АБК АОЦ РОЪУПА ( ОХЗЗО 100%)
            Apod(0) = RoundNum(Kin.Kplaf(I, 0 + k) * ((KinDays + 10 * Kin.Days) / 250), 0) - Kin.Apods(I)
            '"блепе уге шмг ц ДуоПтсгу РОЪУПГУ рийьсёуе нкг егвгмб рлупм уйозгу ичк цф 
            Apod(1) = RoundNum(Kin.Kplaf(I, 0 + k) * (Asthdays / 250), 0)
            'ьуио фбн шмг в ичк цф 
        Else
            ' Guards the division on the next line but one. When WapodEis(0) is zero, both bases
            ' stay 0. Example: Kplaf 1200, Apods 200 and WapodEis 2000/500 give Apod(0) 1000 and
            ' Apod(1) 250.
            If WapodEis(0) <> 0 Then
                Apod(0) = Kin.Kplaf(I, 1 + k) - Kin.Apods(I)
                Apod(1) = RoundNum(Apod(0) * (WapodEis(1) / WapodEis(0)), 0)
                If (Kin.Kasf(I) = 0) And ((Kin.Kapod = 1) Or (Kin.Kapod = 3)) Then
                    Apod(0) /= 2
                    Apod(1) /= 2
                End If
                ' A negative Apod(0) is taken out of Apod(1), and both are floored at zero. For
                ' example, -100 and 250 become 0 and 150.
                If Apod(0) < 0 Then
                    Apod(1) += Apod(0)
                    Apod(0) = 0
                    If Apod(1) < 0 Then Apod(1) = 0
                End If
            End If
        End If


        ' A nonzero Asthdays sets column 1. The WapodEis(1) cap applies only when both bases
        ' exceed their caps. Example: 500 * 66700 / 1000000 = 33.35, which rounds to 33.
        If Asthdays Then
            If (Apod(1) > WapodEis(1) And Apod(0) > WapodEis(0)) Then

                Kin.KergazAx(I, 1) = RoundNum(WapodEis(1) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                Kin.KergodAx(I, 1) = RoundNum(WapodEis(1) * (Kin.Kposost(I, 1 + k) / 1000000), 0)

            Else

                Kin.KergazAx(I, 1) = RoundNum(Apod(1) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                Kin.KergodAx(I, 1) = RoundNum(Apod(1) * (Kin.Kposost(I, 1 + k) / 1000000), 0)

            End If
        End If

        ' Ktekm chooses the cap pair: WapodEis(0)/(1) when it is 1, otherwise WapodEis(2)/(3). If
        ' the pair is equal, nothing is added here.
        If Kin.Ktekm(I) = 1 Then '// ФКСЙЕЧбФКФ нлпувпбрфс
            If WapodEis(0) <> WapodEis(1) Then
                ' Column 0 receives the full capped amount minus the column 1 part already set, so
                ' the two columns together equal the full amount. SumKrat keeps the full amount.
                If Apod(0) > WapodEis(0) Or Kin.Kapod = 8 Or Kin.Kdays = 0 Then  '&& тфбзс ФЕЧЧБПБ сл ФН ЧЧБФПОуопс
                    'ПХУвЖФ дхФ РПЮ аПнлПхЮ Я58515 ФПХК 2 ФПХ кнзРФПХК феЧпаупц ЛПХНЙФЪОВЯБ
                    Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + RoundNum((WapodEis(0)) * (Kin.Kposost(I, 0 + k) / 1000000), 0) - Kin.KergazAx(I, 1)
                    Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + RoundNum((WapodEis(0)) * (Kin.Kposost(I, 1 + k) / 1000000), 0) - Kin.KergodAx(I, 1)
                    SumKrat(I, 0) = RoundNum((WapodEis(0)) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                    SumKrat(I, 1) = RoundNum((WapodEis(0)) * (Kin.Kposost(I, 1 + k) / 1000000), 0)
                Else
                    Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + RoundNum(Apod(0) * (Kin.Kposost(I, 0 + k) / 1000000), 0) - Kin.KergazAx(I, 1)
                    Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + RoundNum(Apod(0) * (Kin.Kposost(I, 1 + k) / 1000000), 0) - Kin.KergodAx(I, 1)
                    SumKrat(I, 0) = RoundNum(Apod(0) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                    SumKrat(I, 1) = RoundNum(Apod(0) * (Kin.Kposost(I, 1 + k) / 1000000), 0)
                End If
            End If
        Else
            ' Same as the block above, but with WapodEis(2) as the cap.
            If WapodEis(2) <> WapodEis(3) Then
                If Apod(0) > WapodEis(2) Or Kin.Kapod = 8 Or Kin.Kdays = 0 Then  '&& тфбзс ФЕЧЧБПБ сл ФН ЧЧБФПОуопс
                    'ПХУвЖФ дхФ РПЮ аПнлПхЮ Я58515 ФПХК 2 ФПХ кнзРФПХК феЧпаупц ЛПХНЙФЪОВЯБ
                    Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + RoundNum(WapodEis(2) * (Kin.Kposost(I, 0 + k) / 1000000), 0) - Kin.KergazAx(I, 1)
                    Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + RoundNum(WapodEis(2) * (Kin.Kposost(I, 1 + k) / 1000000), 0) - Kin.KergodAx(I, 1)
                    SumKrat(I, 0) = RoundNum(WapodEis(2) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                    SumKrat(I, 1) = RoundNum(WapodEis(2) * (Kin.Kposost(I, 1 + k) / 1000000), 0)
                Else
                    Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + RoundNum(Apod(0) * (Kin.Kposost(I, 0 + k) / 1000000), 0) - Kin.KergazAx(I, 1)
                    Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + RoundNum(Apod(0) * (Kin.Kposost(I, 1 + k) / 1000000), 0) - Kin.KergodAx(I, 1)
                    SumKrat(I, 0) = RoundNum(Apod(0) * (Kin.Kposost(I, 0 + k) / 1000000), 0)
                    SumKrat(I, 1) = RoundNum(Apod(0) * (Kin.Kposost(I, 1 + k) / 1000000), 0)
                End If

            End If
        End If


        'заканчивается ткарйягоп новиоя ичк дпьоус пгб пнлпувпб внедейпг(742 НЁИЗНА)
        'Шмб блепе  раикпаи йбк  фму рбдбм фоегбг уфб днлеау фгг едш 742/адоее фпх кнзйбдпх 

        Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + RoundNum(Kin.Keisf(I, 0 + k) * ((KinDays - Asthdays) / 250), 0) 'зйтпоя
        Kin.KergazAx(I, 1) = Kin.KergazAx(I, 1) + RoundNum(Kin.Keisf(I, 0 + k) * (Asthdays / 250), 0)
        Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + RoundNum(Kin.Keisf(I, 1 + k) * ((KinDays - Asthdays) / 250), 0) ' цтибоо
        Kin.KergodAx(I, 1) = Kin.KergodAx(I, 1) + RoundNum(Kin.Keisf(I, 1 + k) * (Asthdays / 250), 0)

        ' Kconst net of ErgazAx/ErgodAx is added unless Kapod is 8. When EergTyp is nonzero, it is
        ' added only for Kapod 0 or 4 and above. A nonzero Khmeres sends it to column 0, and zero
        ' sends it to column 1.
        If Kin.Kapod <> 8 And ((Kin.EergTyp = 0) Or ((Kin.EergTyp <> 0) And ((Kin.Kapod = 0) Or (Kin.Kapod >= 4)))) Then
            If Kin.Khmeres Then
                Kin.KergazAx(I, 0) = Kin.KergazAx(I, 0) + Kin.Kconst(I, 0 + k) - Kin.ErgazAx(I)
                Kin.KergodAx(I, 0) = Kin.KergodAx(I, 0) + Kin.Kconst(I, 1 + k) - Kin.ErgodAx(I)
            Else
                Kin.KergazAx(I, 1) = Kin.KergazAx(I, 1) + Kin.Kconst(I, 0 + k) - Kin.ErgazAx(I)
                Kin.KergodAx(I, 1) = Kin.KergodAx(I, 1) + Kin.Kconst(I, 1 + k) - Kin.ErgodAx(I)
            End If
        End If

        ' Both Kmee values are cleared for "0001" even when Wredeis is off, so earlier values do
        ' not carry over.
        If Kin.Ktameio(I) = "0001" Then Kin.Kmee(0) = 0
        If Kin.Ktameio(I) = "0001" Then Kin.Kmee(1) = 0

        If Kin.Ktameio(I) = "0001" And Wredeis Then
            ' Kmee(1) is the capped Apod(1) times either 0.0666 or RedEis / 10000. For example,
            ' RedEis 667 gives 0.0667.
            If Apod(1) > WapodEis(1) Then
                If Kin.Is25Year Then
                    Kin.Kmee(1) = RoundNum(WapodEis(1) * 0.0666, 0)
                Else
                    Kin.Kmee(1) = RoundNum(WapodEis(1) * (GlParam.RedEis / 10000), 0)
                End If
            Else
                If Kin.Is25Year Then
                    Kin.Kmee(1) = RoundNum(Apod(1) * 0.0666, 0)
                Else
                    Kin.Kmee(1) = RoundNum(Apod(1) * (GlParam.RedEis / 10000), 0)
                End If
            End If


            ' Kmee(0) is stored net of Kmee(1). Only the capped Is25Year case adds Kprim and Kisol
            ' to the base.
            If Apod(0) > WapodEis(0) Then
                If Kin.Is25Year Then
                    Kin.Kmee(0) = RoundNum((WapodEis(0) + Kin.Kprim + Kin.Kisol) * 0.0666, 0) - Kin.Kmee(1)
                Else
                    Kin.Kmee(0) = RoundNum(WapodEis(0) * (GlParam.RedEis / 10000), 0) - Kin.Kmee(1)
                End If
            Else
                If Kin.Is25Year Then
                    Kin.Kmee(0) = RoundNum(Apod(0) * 0.0666, 0) - Kin.Kmee(1)
                Else
                    Kin.Kmee(0) = RoundNum(Apod(0) * (GlParam.RedEis / 10000), 0) - Kin.Kmee(1)
                End If

            End If

            ' The KposMon share of Kmee(0) is reduced by KposDec. This applies for Kapod 0 or 6
            ' from June 2020 to May 2022, or for Kapod 1 to 3. Example: 1000 with 5000 and 2000
            ' gives 500 + 500 * 0.8 = 900.
            If Kin.KposDec <> 0 Then
                If (((Kin.Kapod = 0) Or (Kin.Kapod = 6)) And
                   (((Kin.Ketos = 2020) And (Kin.Kmonth >= 6) And (Kin.Kmonth <= 12)) Or ((Kin.Ketos = 2021) And (Kin.Kmonth <= 12)) Or ((Kin.Ketos = 2022) And (Kin.Kmonth <= 5)))) Or
                   ((Kin.Kapod >= 1) And (Kin.Kapod <= 3)) Then
                    Kin.Kmee(0) = (Kin.Kmee(0) * ((10000 - Kin.KposMon) / 10000) + (Kin.Kmee(0) * (Kin.KposMon / 10000)) * ((10000 - Kin.KposDec) / 10000))
                End If
            End If

            ' Both Kmee values are scaled by KdehPos when Appl.Quanetia is set.
            If Appl.Quanetia Then
                With Kin
                    .Kmee(0) = RoundNum(.Kmee(0) * .KdehPos, 0)
                    .Kmee(1) = RoundNum(.Kmee(1) * .KdehPos, 0)
                End With
            End If
        End If

        ' Applies only when the Ketos/Kmonth period falls inside the months of Kprog(0) through
        ' Kprog(1) and Kpaket is not "131". Kmee(1) is replaced, while Kmee(0) gets added to.
        If Kin.Ktameio(I) = "0001" And Kin.Itsmede = 1 Then
            If Trim(Kin.Kpaket(I)) <> "131" Then
                If (Microsoft.VisualBasic.Year(Kin.Kprog(0)) < Kin.Ketos) Or ((Microsoft.VisualBasic.Year(Kin.Kprog(0)) = Kin.Ketos) And (Microsoft.VisualBasic.Month(Kin.Kprog(0)) <= Kin.Kmonth)) Then
                    If (Microsoft.VisualBasic.Year(Kin.Kprog(1)) > Kin.Ketos) Or ((Microsoft.VisualBasic.Year(Kin.Kprog(1)) = Kin.Ketos) And (Microsoft.VisualBasic.Month(Kin.Kprog(1)) >= Kin.Kmonth)) Then
                        If Apod(1) > WapodEis(1) Then
                            Kin.Kmee(1) = RoundNum(WapodEis(1) * 0.03335, 0) 'ъфб аодячбхг асрло 262 ОПЗт дхП ЯбН я2 61675 59160
                        Else
                            Kin.Kmee(1) = RoundNum(Apod(1) * 0.03335, 0)
                        End If
                        ' The same equal-cap guard and net-of-column-1 rule as the Ktekm block
                        ' above.
                        If WapodEis(0) <> WapodEis(1) Then
                            If Apod(0) > WapodEis(0) Or Kin.Kapod = 8 Or Kin.Kdays = 0 Then
                                Kin.Kmee(0) = Kin.Kmee(0) + RoundNum(WapodEis(0) * 0.03335, 0) - Kin.Kmee(1)
                            Else
                                Kin.Kmee(0) = Kin.Kmee(0) + RoundNum(Apod(0) * 0.03335, 0) - Kin.Kmee(1)
                            End If
                        End If
                    End If
                End If
            End If
        End If

    End Sub

End Module
