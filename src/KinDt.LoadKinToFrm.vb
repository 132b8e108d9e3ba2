' Copies the record held in Kin into the KinDt form's controls. Stored integers become display
' values by dividing by 100 for amounts, or by 10 or 1000 for other fields, and stored codes
' become list selections through SelectedIndex. A single loop over 0 to 30 fills every control
' array, each block guarded by its own upper index. Paged groups are offset by the form's
' Ksymbpage, KapdPage and KanaPage. It then derives shown totals from Sapod and Splhr and finally
' calls ShowData and ShowLabels, after every control has been set.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class KinDt
	Inherits System.Windows.Forms.Form

    Private Sub LoadKinToFrm()
        ' Byte counters are enough, since no loop here goes above 30.
        Dim I As Byte, J As Byte
        ' Per-row totals for the earnings grid: index 0 is pay, 1 is the KergazAx-side
        ' contributions (YergazAx), 2 is the KergodAx-side ones (YergodAx).
        Dim Sum(2) As Integer

        'Στοιχεία Καρτέλας
        Ketos.Text = Kin.Ketos
        Kmonth.Text = Kin.Kmonth
        Kapod.SelectedIndex = Kin.Kapod
        ' These two are stored in thousandths, so 25500 shows as 25.5; with Option Strict Off the
        ' Double result becomes text implicitly.
        Khmeres.Text = Kin.Khmeres / 1000
        Khour.Text = Kin.Khour / 1000
        Kdays.Text = Kin.Kdays
        Kkyriak.Text = Kin.Kkyriak

        'Εβδομαδιαίο Ωράριο
        KeggHm.Text = Kin.KeggHm / 10
        KeggHours.Text = Kin.KeggHours / 10

        'Καθεστώς Απασχόλησης Στοιχεία
        Kparat.Text = Kin.Kparat

        ' Amounts are stored in hundredths, so 123456 shows as 1234.56; implicit conversion drops
        ' trailing zeros, so 1000 shows as 10 and not 10.00 as at KposDec.
        KepidAx.Text = Kin.KepidAx / 100
        Kmisthos.Text = Kin.Kmisthos / 100
        Kepidoma.Text = Kin.Kepidoma / 100
        Kaxia3.Text = Kin.Kaxia3 / 100
        Kdaneio.Text = Kin.Kdaneio / 100
        KprosDoro.Text = Kin.KprosDoro / 100
        KergazXart.Text = Kin.KergazXart / 100
        KergodXart.Text = Kin.KergodXart / 100
        KergazOga.Text = Kin.KergazOga / 100
        KergodOga.Text = Kin.KergodOga / 100
        Kfmy(0).Text = Kin.Kfmy(0) / 100
        Kfmy(1).Text = Kin.Kfmy(1) / 100
        KeisfAll.Text = Kin.KeisfAll / 100
        Keee.Text = Kin.Keee / 100
        Korom.Text = Kin.Korom / 100
        KdieHours.Text = Kin.KdieHours / 100
        Kanadrom.Text = Kin.Kanadrom / 100
        KanNoEisf.Text = Kin.KanNoEisf / 100

        'Καθεστώς Απασχόλησης Άδειες
        KanStEt.Text = Kin.KanEt(0)
        KanEndEt.Text = Kin.KanEt(1)
        KanStMon.Text = Kin.KanMon(0)
        KanEndMon.Text = Kin.KanMon(1)

        'Προκαταβολές
        Kprim.Text = Kin.Kprim / 100
        KprStEt.Text = Kin.KprEt(0)
        KprEndEt.Text = Kin.KprEt(1)
        KprStMon.Text = Kin.KprMon(0)
        KprEndMon.Text = Kin.KprMon(1)
        Kisol.Text = Kin.Kisol / 100
        KisStEt.Text = Kin.KisEt(0)
        KisEndEt.Text = Kin.KisEt(1)
        KisStMon.Text = Kin.KisMon(0)
        KisEndMon.Text = Kin.KisMon(1)

        'Υπολογισμός
        Klockrec.SelectedIndex = Kin.Klockrec
        KlockApd.SelectedIndex = Kin.KlockApd
        IasfKlash.Text = Kin.IasfKlash
        Iklash.Text = Kin.Iklash / 100

        'Εκατοστημόρια προηγ.μήνα
        If Kin.IorEtos <> 0 And Kin.IorMhn <> 0 Then
            Lbl(205).Text = "Διατήρηση Ωριμάνσεων(Ετος/Μήν):  " & Kin.IorEtos & " " & Kin.IorMhn
        Else
            Lbl(205).Text = "Διατήρηση Ωριμάνσεων(Ετος/Μήν):  " & Lbprog.GlComp.CorEtos & "  " & Lbprog.GlComp.CorMhn
        End If
        Itekna.Text = Kin.Itekna
        Ichild.SelectedIndex = Kin.Ichild

        IsyntFmy.Text = Kin.IsyntFmy / 100
        Iekath.SelectedIndex = Kin.Iekath
        IyperTekm.Text = Kin.IyperTekm / 100

        IyperCalc.SelectedIndex = Kin.IyperCalc
        IasfHm.Text = Kin.IasfHm
        IypalOrom.SelectedIndex = Kin.IypalOrom
        IapolTyp.SelectedIndex = Kin.IapolTyp
        ' The list stays editable only when IypalOrom is 1 and Kapod is 5; on Booleans And gives
        ' the logical result.
        IapolTyp.Enabled = (Kin.IypalOrom = 1 And Kin.Kapod = 5)

        'Ωρομίσθιος Συμπλήρωση Ωραρίου
        IorioAsf.SelectedIndex = Kin.IorioAsf

        IeisfTekm.SelectedIndex = Kin.IeisfTekm
        IamoibTekm.SelectedIndex = Kin.IamoibTekm
        Iepox.SelectedIndex = Kin.Iepox
        Ieee.SelectedIndex = Kin.Ieee
        Imee.SelectedIndex = Kin.Imee
        Iprosayx.SelectedIndex = Kin.Iprosayx
        IactSymb.SelectedIndex = Kin.IactSymb
        Iplhres.SelectedIndex = Kin.Iplhres
        Ifull.SelectedIndex = Kin.Ifull
        Iweek.SelectedIndex = Kin.Iweek
        IsymbStart.Text = Kin.IsymbStart
        IgenProyp.Text = Kin.IgenProyp
        IkladProyp.Text = Kin.IkladProyp
        IapolProyp.Text = Kin.IapolProyp
        IsumDays.Text = Kin.IsumDays
        Imk(0).Text = Kin.Imk(0)
        Imk(1).Text = Kin.Imk(1)
        IadEidSk.CheckState = Kin.IadEidSk
        Iorario.Text = Kin.Iorario
        IorarioLekt.Text = Kin.IorarioLekt

        Ikad.Text = Kin.Ikad
        IkadEid.Text = Kin.IkadEid
        IkadEidLekt.Text = Kin.IkadEidLekt
        IeidAsf.Text = Kin.IeidAsf

        IcalcType.SelectedIndex = Kin.IcalcType
        Ihours.SelectedIndex = Kin.Ihours
        Ksyntax.SelectedIndex = Kin.Ksyntax
        ' Ksyntax is editable only for Kapod 5, and KanaTyp only for Kapod 8.
        Ksyntax.Enabled = (Kin.Kapod = 5)
        KanaTyp.SelectedIndex = Kin.KanaTyp
        KanaTyp.Enabled = (Kin.Kapod = 8)

        ' All arrays share this loop; only Khmerol uses every value 0 to 30, the rest stop at
        ' their own bound (6, 2, 11, 3, 5, 19, 4, 1, 27, 17).
        For I = 0 To 30
            If I <= 6 Then
                ' Iores is a flattened 7 by 4 grid: row I, column c is control I*4+c, so row 2
                ' column 3 is control 11.
                Iores(I * 4).Text = Kin.Iores(I, 0)
                Iores(I * 4 + 1).Text = Kin.Iores(I, 1)
                Iores(I * 4 + 2).Text = Kin.Iores(I, 2)
                Iores(I * 4 + 3).Text = Kin.Iores(I, 3)
            End If

            If I <= 2 Then
                Kcovid(I).SelectedIndex = Kin.Kcovid(I)
            End If

            'ωράριο επαγγελματικών δραστηριοτήτων
            If I <= 11 Then
                Khours(I).Text = Kin.Khours(I) / 100
                Kaxia(I).Text = Kin.Kaxia(I) / 100
                KasthDt(I).Text = Kin.KasthDt(I)
            End If

            If I <= 3 Then
                KhoursSyn(I).Text = Kin.KhoursSyn(I) / 100
                Kprokat(I).Text = Kin.Kprokat(I) / 100
            End If


            'δικαιώματα ασθενείας
            If I <= 5 Then
                ' Sickness entitlements are stored in tenths: 35 shows as 3.5.
                KdtAsth(I).Text = Kin.KdtAsth(I) / 10
                KprAsth(I).Text = Kin.KprAsth(I) / 10
                KhrAsth(I).Text = Kin.KhrAsth(I) / 10
                KflAsth(I).CheckState = Kin.KflAsth(I)
                Kadeia(I).Text = Kin.Kadeia(I)
            End If

            'ΣΗΜΑΝΤΙΚΟ ΜΕΝΟΥ
            If I <= 19 Then
                Ktakt(I).CheckState = Kin.Ktakt(I)
            End If

            'επαγγελματικός κωδικός
            If I <= 4 Then
                IepidCod(I).Text = Kin.IepidCod(I)
                IepidLekt(I).Text = Kin.IepidLekt(I)
                IepidAxia(I).Text = Kin.IepidAxia(I) / 100
                KepidCod(I).Text = Kin.KepidCod(I)
                KepidLekt(I).Text = Kin.KepidLekt(I)
                KepidAxia(I).Text = Kin.KepidAxia(I) / 100
            End If

            'ΤΜΗΜΑΤΑ
            If I <= 11 Then
                ' KtamLekt holds 24 controls: 0 to 11 show code and description, 12 to 23
                ' description only. Both are cleared first, so a section with a blank description
                ' shows empty.
                KtamLekt(I).Text = ""
                KtamLekt(I + 12).Text = ""
                If Trim(Kin.KtamLekt(I)) <> "" Then
                    ' A code shorter than four characters is padded to width four before the dash:
                    ' "12" gives "12  -" followed by the description.
                    KtamLekt(I).Text = Kin.KtamCod(I) & New String(" ", 4 - Len(Kin.KtamCod(I))) & "-" & Kin.KtamLekt(I)
                    KtamLekt(I + 12).Text = Kin.KtamLekt(I)
                End If
                'Εισαγωγή Ημερομισθίου-Μέσης Εβδ.Απασχόλησης-Μηνιαίου θέσης
                KergazAx1(I).Text = Kin.KergazAx(I, 0) / 100
                KergazAx2(I).Text = Kin.KergazAx(I, 1) / 100
                KergodAx1(I).Text = Kin.KergodAx(I, 0) / 100
                KergodAx2(I).Text = Kin.KergodAx(I, 1) / 100
                KposAxia1(I).Text = Kin.KposAxia(I, 0) / 100
                KposAxia2(I).Text = Kin.KposAxia(I, 1) / 100
            End If

            'ΕΚΤΥΠΩΣΗ ΜΕΛΕΤΗΤΗ
            If I <= 1 Then
                Kefap(I).Text = Kin.Kefap(I)
                Kmee(I).Text = Kin.Kmee(I) / 100
            End If

            'Συμβάσεις
            If I <= 27 Then
                ' Controls are read one element ahead: KsymbEpiLekt(0) shows Kin element 1. Ksposo
                ' takes its column from the current page Ksymbpage.
                KsymbEpiLekt(I).Text = Kin.KsymbEpiLekt(I + 1)
                Ksposo(I).Text = Kin.Ksposo(I, Ksymbpage) / 100
            End If

            'Απόδοση/Εισφορές
            If I <= 2 Then
                ' Three rows show Kin entries starting at KapdPage: with KapdPage 3 they show 3, 4
                ' and 5.
                ApdType(I).SelectedIndex = Kin.Atype(KapdPage + I)
                Aepik(I).SelectedIndex = Kin.Aepik(KapdPage + I)
                Adays(I).Text = Kin.Adays(KapdPage + I)
                Akyriak(I).Text = Kin.Akyriak(KapdPage + I)
                Ahmer(I).Text = Kin.Ahmer(KapdPage + I) / 100
                Aapod(I).Text = Kin.Aapod(KapdPage + I) / 100
                AergazAx(I).Text = Kin.AergazAx(KapdPage + I) / 100
                AergodAx(I).Text = Kin.AergodAx(KapdPage + I) / 100
                Aeee(I).Text = Kin.Aeee(KapdPage + I) / 100
                Amee(I).Text = Kin.Amee(KapdPage + I) / 100
                Apos(I).Text = Kin.Apos(KapdPage + I)
                Apaket(I).Text = Kin.Apaket(KapdPage + I)
                Aapo(I).Text = Kin.Aapo(KapdPage + I)
                Aeos(I).Text = Kin.Aeos(KapdPage + I)
            End If

            'Υπολ.Αποδοχών
            If I <= 17 Then
                ' Totals restart for each of the 18 rows.
                Sum(0) = 0
                Sum(1) = 0
                Sum(2) = 0

                ' Pay is base pay, Yaxia3, YprosDoro and Ysposo, plus all 12 Yaxia values and the
                ' first 5 YepidAxia values. For example, 100000 + 0 + 0 + 0 with a single Yaxia of
                ' 5000 gives 105000, shown as 1050.
                Sum(0) = Kin.Ymisthos(I) + Kin.Yaxia3(I) + Kin.YprosDoro(I) + Kin.Ysposo(I)
                For J = 0 To 11
                    Sum(0) = Sum(0) + Kin.Yaxia(I, J)
                    If J <= 4 Then
                        Sum(0) = Sum(0) + Kin.YepidAxia(I, J)
                    End If
                    Sum(1) = Sum(1) + Kin.YergazAx(I, J)
                    Sum(2) = Sum(2) + Kin.YergodAx(I, J)
                Next J
                Ysapod(I).Text = Sum(0) / 100
                YsErgazAx(I).Text = Sum(1) / 100
                YsErgodAx(I).Text = Sum(2) / 100

                ' The detail block shows row KanaPage and does not depend on I, so it is rewritten
                ' with the same values on each of the 18 passes. A value of -1 leaves the detail
                ' controls unchanged.
                If KanaPage <> -1 Then
                    Ymisthos.Text = Kin.Ymisthos(KanaPage) / 100
                    Yaxia3.Text = Kin.Yaxia3(KanaPage) / 100
                    YprosDoro.Text = Kin.YprosDoro(KanaPage) / 100
                    Yeee.Text = Kin.Yeee(KanaPage) / 100
                    Ysposo.Text = Kin.Ysposo(KanaPage) / 100
                    Yfmy.Text = Kin.Yfmy(KanaPage) / 100

                    For J = 0 To 11
                        Yaxia(J).Text = Kin.Yaxia(KanaPage, J) / 100
                        If J <= 4 Then
                            YepidAxia(J).Text = Kin.YepidAxia(KanaPage, J) / 100
                        End If
                        YergazAx(J).Text = Kin.YergazAx(KanaPage, J) / 100
                        YergodAx(J).Text = Kin.YergodAx(KanaPage, J) / 100
                    Next J
                End If
            End If

            'Ημερομηνία Λήξης Σύμβασης
            Khmerol(I).CheckState = Kin.Khmerol(I)
            Khmerol(I).Text = Kin.KhmLekt(I)
        Next I

        'Υποκατάστημα
        Kypo.Text = Kin.Kypo
        KypoLekt.Text = Kin.KypoLekt

        ' The branch code and description are added to the caption only when YpoSel is not blank.
        Text = SaveBut.Text & " Κινήσεων Εργαζομένων" & IIf(Trim(YpoSel) <> "", " - (Υποκ.:" & Trim(Kin.Kypo) & " " & Kin.KypoLekt & ")", "")

        'Εποπτευείς Φορέας
        Kepid.Text = Kin.Kepid
        KepiLekt.Text = Kin.KepiLekt

        'Κλάδος
        Kscode.Text = Kin.Kscode
        Kspin.Text = Kin.Kspin
        KsymbLekt.Text = Kin.KsymbLekt

        'Ετος/Μήνας
        Ksetos.Text = Kin.Ksetos
        Ksmon.Text = Kin.Ksmon

        'Απόδοχες
        Kapodoxes.Text = Kin.Sapod / 100
        ' KApd starts from Sapod, and net pay starts from Splhr, before the adjustments below.
        Dim KApd As Integer = Kin.Sapod
        Dim KPlhr As Integer = Kin.Splhr

        For I = 0 To 11
            ' Both contribution columns are subtracted for each section that has a code and whose
            ' KtamEpag is not 1. For example, Sapod 100000 with such a section holding 5000 and
            ' 1000 leaves 94000.
            If Kin.KtamCod(I) <> "" And Kin.KtamEpag(I) <> 1 Then
                KApd = KApd - Kin.KergazAx(I, 0) - Kin.KergazAx(I, 1)
            End If

            If I <= 4 Then
                If Kin.KepEidos(I) = 1 Then
                    ' This lowers a copy of Kin.Splhr before it is shown as net pay below, once for
                    ' each entry whose KepEidos is 1.
                    KPlhr = KPlhr - Kin.KepidAxia(I)
                End If
            End If
        Next I

        ' When Itsmede is 1, both Kmee amounts are added back to KApd.
        If Kin.Itsmede = 1 Then
            KApd = KApd + Kin.Kmee(0) + Kin.Kmee(1)
        End If

        ' The adjusted KApd is shown in hundredths: 94000 shows as 940.
        Kforol.Text = KApd / 100

        'Κρατήσεις
        Kkrathseis.Text = Kin.Skrat / 100
        'Καθαρό Πληρωτέο
        Kplhroteo.Text = KPlhr / 100

        'Τρόπος Δημιουργίας
        Itsmede.SelectedIndex = Kin.Itsmede
        Ifor.SelectedIndex = Kin.Ifor
        IeisfAll.SelectedIndex = Kin.IeisfAll

        'Συμπλήρωση Υπολοίπου Άδειας
        Ksympl.CheckState = Kin.Ksympl
        KhmerCh.CheckState = Kin.KhmerCh
        IwrkArg.CheckState = Kin.IwrkArg
        ' These two use a fixed two-decimal format, so 1250 shows as 12.50.
        KposDec.Text = VB.Format(Kin.KposDec / 100, "#0.00")
        KposMon.Text = VB.Format(Kin.KposMon / 100, "#0.00")
        ' Runs only after every control above holds the record's values.
        ShowData()

        ShowLabels()
    End Sub
End Class
