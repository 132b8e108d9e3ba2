' Computes the amounts of one record passed by reference for several categories and writes results
' back into Kin and into module-level state. CalcApol, CalcElefEpag, CalcEmpEpix and CalcTritoi
' each rebuild Kmisthos and call CalcEpid when CalcType is 1 or 3. They then fill the shared
' WapodEis array with one or two bases and derive KergazXart, KergazOga and Kfmy from them. The
' last three hand the work for the twelve Ktameio slots to CalcRestTameia, which reads
' WapodEis(0), so that value must be set before the call. Amounts are scaled integers: day counts
' in thousandths, hours in tenths, rates in ten-thousandths or millionths.
Partial Module LbCalcMis

    ''' <summary>
    ''' Builds Kmisthos from a daily rate, an hourly rate or carried-over sums, depending on
    ''' IypalOrom. It may then cap or scale it, and finally derives WsynApod, WapodEis(0),
    ''' KprosDoro, KergazXart, KergazOga and a banded Kfmy(1). CstApol carries a split-off portion
    ''' that stays outside the per-day cap and is added back to Kmisthos near the end.
    ''' </summary>
    Private Sub CalcApol(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte, ByVal ShowMess As Boolean)
        Dim BeltiosAgina, FlagMax As Boolean
        Dim Fasmatiki As Single
        Const PosAugEpik As Single = 0.4
        BeltiosAgina = Kin.Ketos >= 2022
        ' MaxSymbApod is computed once and reused on later calls; zero is treated as not yet
        ' computed.
        If MaxSymbApod = 0 Then CalcMaxSymb(Kin)
        ' CstApol and FlagMax are set on only some paths but read unconditionally further down, so
        ' they start clear. With Ksyntax = 1, CstMon is also cleared, so none of the CstMon
        ' branches apply there.
        CstApol = 0
        FlagMax = False
        If Kin.Ksyntax = 1 Then
            CstMon = 0
        End If

        'Μηδενισμός μεταβλητών
        For I = 0 To 11
            SumKrat(I, 0) = 0
            SumKrat(I, 1) = 0
        Next

        If CalcType = 1 Or CalcType = 3 Then

            ' A non-zero KmoMisth replaces the shared Apodoxes value, and the replacement stays in
            ' that variable after this call.
            If Kin.KmoMisth <> 0 Then Apodoxes = Kin.KmoMisth
            ' Khmeres is in thousandths, so 25000 multiplies the rate by 25. From Ketos 2022 on,
            ' case 0 also multiplies by 22: Apodoxes 1000 with Khmeres 1000 gives 22000 instead of
            ' 1000. Case 2 uses OrMisth with Khour in tenths.
            Select Case Kin.IypalOrom
                Case 0
                    If Not BeltiosAgina Then
                        Kin.Kmisthos = RoundNum(Apodoxes * (Kin.Khmeres / 1000), 0)
                    Else
                        Kin.Kmisthos = RoundNum(Apodoxes * 22 * (Kin.Khmeres / 1000), 0)
                    End If
                Case 1
                    Kin.Kmisthos = RoundNum(Apodoxes * (Kin.Khmeres / 1000), 0)
                Case 2
                    Kin.Kmisthos = RoundNum(OrMisth * (Kin.Khour / 10), 0)
            End Select
            ' KprosDoro is reset so a value from an earlier run does not survive on paths where it
            ' is not recomputed.
            Kin.KprosDoro = 0
            CalcEpid(Kin, CalcType)
            ' When CstMon days are split off, KprosDoro is set provisionally before CalcKinSums
            ' refreshes Sapod. If Sapod per day exceeds 200000, Kmisthos is recomputed on Khmeres
            ' minus CstMon, and the split-off days go into CstApol at 200000 each: CstMon 3000
            ' gives 600000. CalcEpid runs again because Kmisthos changed.
            If Kin.IypalOrom = 1 And Kin.IapolTyp = 0 And CstMon <> 0 And Kin.Khmeres <> 0 Then
                If (CalcType = 1 Or CalcType = 3) And Not (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") Then
                    Kin.KprosDoro = RoundNum(Kin.Kmisthos / 6, 0)  'Ενισχυμένο Πρόσθετο Δωρεάν πενθήμερο 
                End If
                CalcKinSums(Kin)
                If Kin.Sapod / (Kin.Khmeres / 1000) > 200000 Then
                    Kin.Kmisthos = RoundNum(Apodoxes * ((Kin.Khmeres - CstMon) / 1000), 0)
                    CstApol = RoundNum(200000 * (CstMon / 1000), 0)
                End If
                CalcEpid(Kin, CalcType)
            End If

            ' Carried-over sums are spread per day. Cases 0 and 2 divide by SynMhn times 25; case
            ' 1 divides only by SynMhn and leaves the split-off days out when CstMon is set.
            ' Example for case 0: SynRst 500000, SynMhn 2 and Khmeres 10000 add 10000 * (500000 /
            ' 50 / 1000) = 100000.
            If Kin.SynMhn <> 0 Then
                Select Case Kin.IypalOrom
                    Case 0
                        Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRst / (Kin.SynMhn * 25) / 1000), 0)
                    Case 1
                        If CstMon <> 0 Then
                            Kin.Kmisthos += RoundNum((Kin.Khmeres - CstMon) * (Kin.SynRst / Kin.SynMhn / 1000), 0)
                        Else
                            Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRst / Kin.SynMhn / 1000), 0)
                        End If
                    Case 2
                        Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRst / (Kin.SynMhn * 25) / 1000), 0)
                End Select
            End If

            ' Same spreading for the SynRstApol and SynMhnApol pair, added on top of the previous
            ' amount.
            If Kin.SynMhnApol <> 0 Then
                Select Case Kin.IypalOrom
                    Case 0
                        Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRstApol / (Kin.SynMhnApol * 25) / 1000), 0)
                    Case 1
                        If CstMon <> 0 Then
                            Kin.Kmisthos += RoundNum((Kin.Khmeres - CstMon) * (Kin.SynRstApol / Kin.SynMhnApol / 1000), 0)
                        Else
                            Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRstApol / Kin.SynMhnApol / 1000), 0)
                        End If
                    Case 2
                        Kin.Kmisthos += RoundNum(Kin.Khmeres * (Kin.SynRstApol / (Kin.SynMhnApol * 25) / 1000), 0)
                End Select
            End If

            ' Per-day cap: Sapod is refreshed and divided by the non-split days. If it exceeds
            ' MaxSymbApod, Kmisthos becomes the cap times those days, and every column-0 Ksposo
            ' and all five KepidAxia are cleared so nothing adds to the capped amount. FlagMax
            ' then blocks the later KprosDoro recalculation. The zero check avoids dividing by
            ' zero when every day is split off.
            If Kin.IypalOrom = 1 And Kin.IapolTyp = 0 Then
                CalcKinSums(Kin)
                If Kin.Khmeres - CstMon <> 0 Then
                    If Kin.Sapod / ((Kin.Khmeres - CstMon) / 1000) > MaxSymbApod Then
                        FlagMax = True
                        Kin.Kmisthos = RoundNum(MaxSymbApod * ((Kin.Khmeres - CstMon) / 1000), 0)
                        For I = 0 To 29
                            Kin.Ksposo(I, 0) = 0
                            If I <= 4 Then
                                Kin.KepidAxia(I) = 0
                            End If
                        Next I
                    End If
                End If
            End If

            ' IapolTyp 1 cuts every amount to one twenty-fifth, so Kmisthos 50000 becomes 2000;
            ' CstApol is not divided.
            If Kin.IapolTyp = 1 Then
                Kin.Kmisthos = RoundNum(Kin.Kmisthos / 25, 0)
                For I = 0 To 29
                    Kin.Ksposo(I, 0) = RoundNum(Kin.Ksposo(I, 0) / 25, 0)
                    If I <= 4 Then
                        Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) / 25, 0)
                    End If
                Next I
            End If

            ' Ksyntax 1 scales all amounts, CstApol included, by 0.5. The factor is PosAugEpik
            ' (0.4) instead when any of the twelve slots has KtamEpik = 1 while KtamEpag is not 1,
            ' or when the user answers yes. The prompt appears only with ShowMess and only if no
            ' slot has already decided it.
            If Kin.Ksyntax = 1 Then
                Fasmatiki = 0.5
                For I = 0 To 11  'Περικοπή Εισφορά Επικουρικού ταμείου σε ενεργούς
                    If Kin.KtamEpag(I) <> 1 And Kin.KtamEpik(I) = 1 Then
                        Fasmatiki = PosAugEpik
                        Exit For
                    End If
                Next
                If Fasmatiki = 0.5 And ShowMess Then
                    If MsgBox("Υπάρχει εισφορά επικουρικού ταμείου στον εργαζόμενο;", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "ΠΡΟΣΟΧΗ") = MsgBoxResult.Yes Then
                        Fasmatiki = PosAugEpik
                    End If
                End If
                Kin.Kmisthos = RoundNum(Kin.Kmisthos * Fasmatiki, 0)
                CstApol = RoundNum(CstApol * Fasmatiki, 0)
                For I = 0 To 29
                    Kin.Ksposo(I, 0) = RoundNum(Kin.Ksposo(I, 0) * Fasmatiki, 0)
                    If I <= 4 Then
                        Kin.KepidAxia(I) = RoundNum(Kin.KepidAxia(I) * Fasmatiki, 0)
                    End If
                Next I
            End If
        End If

        ' WsynApod totals Kmisthos, all thirty column-0 Ksposo and all five KepidAxia. WapodEis(0)
        ' takes the same items except KepidAxia entries whose KepFmy is not 1.
        WsynApod = Kin.Kmisthos

        WapodEis(0) = WsynApod
        For I = 0 To 29
            WsynApod += Kin.Ksposo(I, 0)
            WapodEis(0) += Kin.Ksposo(I, 0)
            If I <= 4 Then
                WsynApod += Kin.KepidAxia(I)
                If Kin.KepFmy(I) = 1 Then
                    WapodEis(0) += Kin.KepidAxia(I)
                End If
            End If
        Next I

        ' Unless the cap applied, KprosDoro becomes one sixth of WsynApod, replacing any
        ' provisional value; CstApol is not yet part of WsynApod. The six listed Kscode values
        ' keep whatever KprosDoro already holds.
        If (CalcType = 1 Or CalcType = 3) And Not FlagMax Then
            If Not (Kin.Kscode = "0121" Or Kin.Kscode = "0183" Or Kin.Kscode = "0186" Or Kin.Kscode = "0187" Or Kin.Kscode = "0190" Or Kin.Kscode = "0998") Then
                Kin.KprosDoro = RoundNum(WsynApod / 6, 0)  'Ενισχυμένο Πρόσθετο Δωρεάν πενθήμερο 
            End If
        End If

        ' CstApol joins Kmisthos and WapodEis(0) only after the cap and the KprosDoro step, so
        ' neither reduces it.
        Kin.Kmisthos += CstApol

        WapodEis(0) += Kin.KprosDoro + CstApol

        ' XarPos(0) is in ten-thousandths and KergazOga is one fifth of KergazXart: a base of
        ' 100000 at rate 240 gives 2400 and 480. Both are taken off WapodEis(0) before Kfmy(1) is
        ' derived.
        Kin.KergazXart = RoundNum(WapodEis(0) * (GlParam.XarPos(0) / 10000), 0)
        Kin.KergazOga = RoundNum(Kin.KergazXart / 5, 0)
        CalcXartos(Kin)
        WapodEis(0) = WapodEis(0) - Kin.KergazXart - Kin.KergazOga

        If WapodEis(0) > 0 Then
            ' Up to Ketos 2009, a single PosFor rate applies to the part above ApalFor(0), and
            ' Kfmy(1) is written only when the base exceeds it.
            If Kin.Ketos <= 2009 Then
                If WapodEis(0) > GlParam.ApalFor(0) Then
                    Kin.Kfmy(1) = RoundNum((WapodEis(0) - GlParam.ApalFor(0)) * (GlParam.PosFor / 10000), 0)
                End If
            Else
                ' Later years walk up to three bands, whose widths are the gaps between
                ' consecutive ApalFor entries, each at its ApalPos rate. A zero upper bound, or a
                ' base that fits inside a band, ends the walk; anything left past the third band
                ' uses ApalPos(3). With ApalFor 10000, 20000, 40000, a base of 35000 leaves 25000,
                ' pays ApalPos(0) on 10000 and ApalPos(1) on 15000.
                Kin.Kfmy(1) = 0
                WapodEis(0) -= GlParam.ApalFor(0)
                If WapodEis(0) < 0 Then WapodEis(0) = 0
                For I = 0 To 2
                    If WapodEis(0) > GlParam.ApalFor(I + 1) - GlParam.ApalFor(I) And GlParam.ApalFor(I + 1) <> 0 Then
                        Kin.Kfmy(1) += RoundNum((GlParam.ApalFor(I + 1) - GlParam.ApalFor(I)) * (GlParam.ApalPos(I) / 10000), 0)
                        WapodEis(0) = WapodEis(0) - (GlParam.ApalFor(I + 1) - GlParam.ApalFor(I))
                    Else
                        Kin.Kfmy(1) += RoundNum(WapodEis(0) * (GlParam.ApalPos(I) / 10000), 0)
                        WapodEis(0) = 0
                        Exit For
                    End If
                Next I
                Kin.Kfmy(1) += RoundNum(WapodEis(0) * (GlParam.ApalPos(3) / 10000), 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For each of the twelve slots, fills column 0 of KergazAx and KergodAx and adjusts Kmee,
    ''' using the WapodEis(0) set by the caller. With CalcType 2 it rebuilds totals from the
    ''' YergazAx and YergodAx rows instead of recomputing them.
    ''' </summary>
    Private Sub CalcRestTameia(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        'Υπολογισμός εργοδοτικής εισφοράς, εισφοράς εργαζόμενου για όλα τα ταμεία,
        'αλληλεγύης για ΤΑΣΕ-Δημόσια Ασφάλιση
        Dim MisthAsfa As Integer
        ' Wredeis holds only when some slot is "0001", Imee is 1, Is25Year is set, Kmisthos plus
        ' Kaxia3 is non-zero, and Kapod is neither 4 nor 7.
        Wredeis = (Kin.Ktameio(0) = "0001" Or Kin.Ktameio(1) = "0001" Or Kin.Ktameio(2) = "0001" Or
              Kin.Ktameio(3) = "0001" Or Kin.Ktameio(4) = "0001" Or Kin.Ktameio(5) = "0001" Or
              Kin.Ktameio(6) = "0001" Or Kin.Ktameio(7) = "0001" Or Kin.Ktameio(8) = "0001" Or
              Kin.Ktameio(9) = "0001" Or Kin.Ktameio(10) = "0001" Or Kin.Ktameio(11) = "0001") And
              Kin.Imee = 1 And Kin.Is25Year And Kin.Kmisthos + Kin.Kaxia3 <> 0 And Kin.Kapod <> 4 And Kin.Kapod <> 7
        For I = 0 To 11
            If CalcType <> 2 Then
                If Kin.IorioAsf = 1 Then
                    ' MisthAsfa is the room left under the ceiling. With IorioAsf 1, the slot's
                    ' Kplaf(I,0) is prorated by Kdays/25 and that slot's Apods is subtracted;
                    ' otherwise it is Kplaf(I,1) less Apods(0). Kplaf 300000, Kdays 10 and Apods
                    ' 20000 give 100000, and negative room becomes zero.
                    MisthAsfa = RoundNum((Kin.Kplaf(I, 0) * (Kin.Kdays / 25)), 0) - Kin.Apods(I)
                Else
                    MisthAsfa = Kin.Kplaf(I, 1) - Kin.Apods(0)
                End If
                If MisthAsfa < 0 Then MisthAsfa = 0

                ' With IypalOrom 4, both Kmee entries are reset for a "0001" slot, so subtracting
                ' Kmee(1) below removes nothing. The base is the lesser of WapodEis(0) and
                ' MisthAsfa.
                If Kin.IypalOrom = 4 Then
                    If Kin.Ktameio(I) = "0001" Then
                        Kin.Kmee(0) = 0
                        Kin.Kmee(1) = 0
                    End If
                    If Kin.Ktameio(I) = "0001" And Wredeis Then
                        If MisthAsfa > WapodEis(0) Then
                            If Kin.Is25Year Then
                                Kin.Kmee(0) = RoundNum((WapodEis(0) + Kin.Kprim + Kin.Kisol) * 0.0666, 0) - Kin.Kmee(1)
                            Else
                                Kin.Kmee(0) = RoundNum(WapodEis(0) * (GlParam.RedEis / 10000), 0) - Kin.Kmee(1)
                            End If
                        Else
                            If Kin.Is25Year Then
                                Kin.Kmee(0) = RoundNum(((MisthAsfa) * 0.0666), 0) - Kin.Kmee(1)
                            Else
                                Kin.Kmee(0) = RoundNum(((MisthAsfa) * (GlParam.RedEis / 10000)), 0) - Kin.Kmee(1)
                            End If
                        End If
                    End If
                End If
                ' Kposost rates are in millionths and apply to the lesser of WapodEis(0) and
                ' MisthAsfa: a base of 100000 at 66700 gives 6670. A per-day Keisf amount, scaled
                ' by Khmeres in thousandths, and the fixed Kconst are added afterwards.
                If MisthAsfa > WapodEis(0) Then
                    Kin.KergazAx(I, 0) = RoundNum(WapodEis(0) * (Kin.Kposost(I, 0) / 1000000), 0)
                    Kin.KergodAx(I, 0) = RoundNum(WapodEis(0) * (Kin.Kposost(I, 1) / 1000000), 0)
                Else
                    Kin.KergazAx(I, 0) = RoundNum(((MisthAsfa) * (Kin.Kposost(I, 0) / 1000000)), 0)
                    Kin.KergodAx(I, 0) = RoundNum(((MisthAsfa) * (Kin.Kposost(I, 1) / 1000000)), 0)
                End If
                Kin.KergazAx(I, 0) += RoundNum(Kin.Keisf(I, 0) * (Kin.Khmeres / 1000), 0) + Kin.Kconst(I, 0)
                Kin.KergodAx(I, 0) += RoundNum(Kin.Keisf(I, 1) * (Kin.Khmeres / 1000), 0) + Kin.Kconst(I, 1)
            Else
                ' With CalcType 2, only slots whose Kcalc is 0 are rebuilt. Both columns are
                ' cleared, then the eighteen Y rows are summed into column 0; other slots keep
                ' their values.
                If Kin.Kcalc(I) = 0 Then
                    Kin.KergazAx(I, 0) = 0
                    Kin.KergodAx(I, 0) = 0
                    Kin.KergazAx(I, 1) = 0
                    Kin.KergodAx(I, 1) = 0
                    For J = 0 To 17
                        Kin.KergazAx(I, 0) += Kin.YergazAx(J, I)
                        Kin.KergodAx(I, 0) += Kin.YergodAx(J, I)
                    Next J
                End If
            End If
            ' For each qualifying "0001" slot, 0.03335 of the capped base is added to Kmee(0). A
            ' slot qualifies when Itsmede is 1, Kpaket is not "131", and the Ketos/Kmonth period
            ' falls within the months of Kprog(0) to Kprog(1), both ends included.
            If Kin.Ktameio(I) = "0001" And Kin.Itsmede = 1 And Trim(Kin.Kpaket(I)) <> "131" Then
                If (Year(Kin.Kprog(0)) < Kin.Ketos Or (Year(Kin.Kprog(0)) = Kin.Ketos And Month(Kin.Kprog(0)) <= Kin.Kmonth)) And
                      (Year(Kin.Kprog(1)) > Kin.Ketos Or (Year(Kin.Kprog(1)) = Kin.Ketos And Month(Kin.Kprog(1)) >= Kin.Kmonth)) Then
                    If MisthAsfa > WapodEis(0) Then
                        Kin.Kmee(0) += RoundNum(WapodEis(0) * 0.03335, 0)
                    Else
                        Kin.Kmee(0) += RoundNum(MisthAsfa * 0.03335, 0)
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub CalcElefEpag(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        'Αποδοχές/εισφορά σε ΕΟΠΥΥ, εισφορά σε Επικ.Ταμ. para. 2 αρ.21σε ενεργούς 
        'Εισφορά στο εργαζόμενο για το Γεν/κο Σύστημα Οικ. Προστασίας - ΕΟΠΥΥ
        If CalcType = 1 Or CalcType = 3 Then
            Kin.Kmisthos = RoundNum(Kin.IergApod * (Kin.Khmeres / 1000), 0)
            CalcEpid(Kin, CalcType)
        End If
        ' WapodEis(0), the base for CalcRestTameia, adds KepidAxia where KepAsf is 1. WapodEis(1)
        ' also includes Kprim and Kanadrom and adds KepidAxia where KepFmy is 1.
        WapodEis(0) = Kin.Kmisthos + Kin.KprosDoro
        WapodEis(1) = WapodEis(0) + Kin.Kprim + Kin.Kanadrom
        For I = 0 To 4
            If Kin.KepAsf(I) = 1 Then
                WapodEis(0) += Kin.KepidAxia(I)
            End If
            If Kin.KepFmy(I) = 1 Then
                WapodEis(1) += Kin.KepidAxia(I)
            End If
        Next I

        If CalcType <> 2 Then
            ' Passing 0 forces the recomputing branch of CalcRestTameia; the YergazAx and YergodAx
            ' rows are then added on top of the computed column 0.
            CalcRestTameia(Kin, 0)

            For I = 0 To 11
                For J = 0 To 17
                    Kin.KergazAx(I, 0) += Kin.YergazAx(J, I)
                    Kin.KergodAx(I, 0) += Kin.YergodAx(J, I)
                Next J
            Next I

            ' All four fields are cleared first, so a record without IhasXart ends with zeros
            ' rather than earlier values.
            Kin.KergazXart = 0
            Kin.KergazOga = 0
            Kin.KergodXart = 0
            Kin.KergodOga = 0
            If Kin.IhasXart Then
                Kin.KergazXart = RoundNum(WapodEis(1) * (GlParam.XarPos(2) / 10000), 0)
                Kin.KergazOga = RoundNum(Kin.KergazXart / 5, 0)
                CalcXartos(Kin)
            End If
        End If

        ' KapodEk is WapodEis(1) less the column-0 KergazAx amounts. It is taken before the Iekath
        ' 5 halving, so only Kfmy(1) sees the halved base.
        Kin.KapodEk = WapodEis(1)
        For I = 0 To 11
            Kin.KapodEk -= Kin.KergazAx(I, 0)
        Next I

        If Kin.Iekath = 5 Then WapodEis(1) = RoundNum(WapodEis(1) / 2, 0)
        Kin.Kfmy(1) = RoundNum(WapodEis(1) * (Kin.IsyntFmy / 10000), 0)

    End Sub

    Private Sub CalcEmpEpix(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        'calculate  εγγεγραμμένοι ΙΚΑ
        '01Kσκ,09Kει,11Kεγκ,13Kθμ 4ω (δεύτερη κλήση):
        Dim SumAxTakt As Integer
        Dim Taktika As Boolean
        If CalcType = 1 Or CalcType = 3 Then
            Kin.Kmisthos = RoundNum(Kin.IergApod * (Kin.Khmeres / 1000), 0)
            CalcEpid(Kin, CalcType)
        End If

        ' Unlike CalcElefEpag, both bases start with Kprim and Kanadrom, and CalcRestTameia
        ' receives the caller's CalcType.
        WapodEis(0) = Kin.Kmisthos + Kin.Kprim + Kin.Kanadrom + Kin.KprosDoro
        WapodEis(1) = WapodEis(0)

        For I = 0 To 4
            If Kin.KepAsf(I) = 1 Then WapodEis(0) = WapodEis(0) + Kin.KepidAxia(I)
            If Kin.KepFmy(I) = 1 Then
                WapodEis(1) = WapodEis(1) + Kin.KepidAxia(I)
            End If
        Next I

        If CalcType <> 2 Then
            CalcRestTameia(Kin, CalcType)
        End If

        ' KergazXart and KergazOga are skipped for months 1 to 3 of Ketos 2014 and for CalcType 2,
        ' leaving whatever the record already holds.
        If (Kin.Ketos <> 2014 Or Kin.Kmonth < 1 Or Kin.Kmonth > 3) Then

            If CalcType <> 2 Then

                Kin.KergazXart = RoundNum(WapodEis(1) * (GlParam.XarPos(2) / 10000), 0)
                Kin.KergazOga = RoundNum(Kin.KergazXart / 5, 0)
                CalcXartos(Kin)

            End If
        End If

        ' From Ketos 2017, both columns of every slot's KergazAx are first subtracted from
        ' WapodEis(1), and the result is kept in KapodTakt. Both Kfmy entries are cleared before
        ' CalcForo runs.
        If Kin.Ketos >= 2014 Then
            If Kin.Ketos >= 2017 Then
                For I = 0 To 11
                    WapodEis(1) = WapodEis(1) - Kin.KergazAx(I, 0) - Kin.KergazAx(I, 1)
                Next I
            End If
            Kin.KapodTakt = WapodEis(1)
            Kin.Kfmy(0) = 0
            Kin.Kfmy(1) = 0
            ' Taktika holds for Iekath 1 or 3. It also holds for 2, 4 and 5 when the first
            ' Iproslipsi year (characters 1 to 4) is before Ketos, or equals it with characters 5
            ' to 8 "0101". The loop then checks only the highest non-empty Iproslipsi slot: if
            ' that slot has an Iapoxorisi, Taktika stays true only when its year and month
            ' (characters 5 and 6) are not before Ketos/Kmonth.
            Taktika = Kin.Iekath = 1 Or Kin.Iekath = 3 Or
            ((Kin.Iekath = 2 Or Kin.Iekath = 4 Or Kin.Iekath = 5) And
            (Val(Mid$(Kin.Iproslipsi(0), 1, 4)) < Kin.Ketos Or
            (Val(Mid$(Kin.Iproslipsi(0), 1, 4)) = Kin.Ketos And Mid$(Kin.Iproslipsi(0), 5, 4) = "0101")))
            If Taktika Then
                For I = 9 To 0 Step -1
                    If Kin.Iproslipsi(I) <> "" Then
                        If Kin.Iapoxorisi(I) <> "" Then
                            Taktika = (Val(Mid$(Kin.Iapoxorisi(I), 1, 4)) > Kin.Ketos Or (Val(Mid$(Kin.Iapoxorisi(I), 1, 4)) = Kin.Ketos And Val(Mid$(Kin.Iapoxorisi(I), 5, 2)) >= Kin.Kmonth))
                        End If
                        Exit For
                    End If
                Next I
            End If
            ' When SumMon differs from IergMonth and Taktika is false, SumMon is overwritten with
            ' 5 for Kapod 1 or 3, and 10 otherwise. Both branches then cut Kfmy(0) by SumForos
            ' grossed up by 10000/(10000 - PosEkp).
            If Kin.SumMon = Kin.IergMonth Then
                SumAxTakt = Kin.SumAxia + WapodEis(1)
                CalcForo(Kin, SumAxTakt)
                Kin.Kfmy(0) = Kin.Kfmy(0) - RoundNum(Kin.SumForos * (10000 / (10000 - GlParam.PosEkp)), 0)
            Else
                If Not Taktika Then
                    If Kin.Kapod = 1 Or Kin.Kapod = 3 Then
                        Kin.SumMon = 5
                    Else
                        Kin.SumMon = 10
                    End If
                End If
                SumAxTakt = Kin.SumAxia + WapodEis(1)
                CalcForo(Kin, SumAxTakt)
                Kin.Kfmy(0) = Kin.Kfmy(0) - RoundNum(Kin.SumForos * (10000 / (10000 - GlParam.PosEkp)), 0)
            End If
            ' Negative results and Iekath 3 give zero, and the rest is scaled by (10000 -
            ' PosEkp)/10000, the inverse of the gross-up. With PosEkp 200, a SumForos of 9800
            ' removes 10000, and the final factor is 0.98.
            If Kin.Kfmy(0) < 0 Or Kin.Iekath = 3 Then Kin.Kfmy(0) = 0
            Kin.Kfmy(0) = RoundNum(Kin.Kfmy(0) * ((10000 - GlParam.PosEkp) / 10000), 0)
        Else
            ' Before 2014, Kfmy(1) is a flat IsyntFmy rate in ten-thousandths, applied only to a
            ' positive base.
            If WapodEis(1) > 0 Then
                Kin.Kfmy(1) = RoundNum(WapodEis(1) * (Kin.IsyntFmy / 10000), 0)
            End If
        End If
    End Sub


    Private Sub CalcTritoi(ByRef Kin As Lbprog.Kinrec, ByVal CalcType As Byte)
        ' από 01/10/2012  2009 2σε και άνω,σε τετρ.
        If CalcType = 1 Or CalcType = 3 Then
            Kin.Kmisthos = RoundNum(Kin.IergApod * (Kin.Khmeres / 1000), 0)
            CalcEpid(Kin, CalcType)
        End If

        WapodEis(0) = Kin.Kmisthos + Kin.Kprim + Kin.Kanadrom + Kin.KprosDoro
        WapodEis(1) = WapodEis(0)

        For I = 0 To 4
            If Kin.KepAsf(I) = 1 Then WapodEis(0) = WapodEis(0) + Kin.KepidAxia(I)
            If Kin.KepFmy(I) = 1 Then
                WapodEis(1) = WapodEis(1) + Kin.KepidAxia(I)
            End If
        Next I

        ' KergazXart, KergazOga and Kfmy(1) are computed on WapodEis(1) even for CalcType 2, here
        ' with XarPos(1).
        Kin.KergazXart = RoundNum(WapodEis(1) * (GlParam.XarPos(1) / 10000), 0)
        Kin.KergazOga = RoundNum(Kin.KergazXart / 5, 0)
        Kin.Kfmy(1) = RoundNum(WapodEis(1) * (Kin.IsyntFmy / 10000), 0)
        ' Taking these three off WapodEis(0) before CalcRestTameia makes every slot's amounts use
        ' the reduced base.
        WapodEis(0) -= (Kin.KergazXart + Kin.KergazOga + Kin.Kfmy(1))

        If CalcType <> 2 Then
            CalcRestTameia(Kin, 0)

        End If
    End Sub

End Module
