' Copies the form's text boxes, combo boxes and check boxes into the matching fields of Kin. Along
' the way it scales decimal text into integer-sized values and turns slash-separated date text
' into digit-only strings. Single controls map to single fields, and control arrays are copied in
' one shared loop that limits the index for each array. Paged grids write into the Kin row
' selected by Ksymbpage, KapdPage and KanaPage, so those variables must already name the page on
' screen when this runs.
Partial Public Class KinDt
    Inherits System.Windows.Forms.Form


    Private Sub LoadFrmToKin()
        ' Val reads leading digits with '.' as the decimal separator and gives 0 for empty or
        ' non-numeric text. The later "Text * n" lines instead use VB's culture-aware string
        ' conversion, which throws on empty or non-numeric text.
        Kin.Ketos = Val(Ketos.Text)
        Kin.Kmonth = Val(Kmonth.Text)
        ' SelectedIndex is stored as is, so a combo box with no selection stores -1.
        Kin.Kapod = Kapod.SelectedIndex
        Kin.Klockrec = Klockrec.SelectedIndex
        Kin.KlockApd = KlockApd.SelectedIndex
        ' These two fields are scaled by 1000, so text "1.5" is stored as 1500.
        Kin.Khmeres = Khmeres.Text * 1000
        Kin.Khour = Khour.Text * 1000
        Kin.Kdays = Val(Kdays.Text)
        Kin.Kkyriak = Val(Kkyriak.Text)
        ' These two fields are scaled by 10, which keeps one decimal place: "7.5" becomes 75.
        Kin.KeggHm = KeggHm.Text * 10
        Kin.KeggHours = KeggHours.Text * 10
        Kin.Kparat = Kparat.Text
        ' Amounts from here on are scaled by 100, keeping two decimals: "12.34" becomes 1234.
        Kin.Kmisthos = Kmisthos.Text * 100
        Kin.Kepidoma = Kepidoma.Text * 100
        Kin.Kaxia3 = Kaxia3.Text * 100
        Kin.Kdaneio = Kdaneio.Text * 100
        Kin.KprosDoro = KprosDoro.Text * 100
        Kin.KergazXart = KergazXart.Text * 100
        Kin.KergodXart = KergodXart.Text * 100
        Kin.KergazOga = KergazOga.Text * 100
        Kin.KergodOga = KergodOga.Text * 100
        Kin.Kfmy(0) = Kfmy(0).Text * 100
        Kin.Kfmy(1) = Kfmy(1).Text * 100
        Kin.KeisfAll = KeisfAll.Text * 100
        Kin.Keee = Keee.Text * 100
        Kin.Korom = Korom.Text * 100
        Kin.KdieHours = KdieHours.Text * 100
        Kin.Kanadrom = Kanadrom.Text * 100
        Kin.KanNoEisf = KanNoEisf.Text * 100
        ' Each start/end pair is read with Val, so a blank box stores 0 instead of failing.
        Kin.KanEt(0) = Val(KanStEt.Text)
        Kin.KanEt(1) = Val(KanEndEt.Text)
        Kin.KanMon(0) = Val(KanStMon.Text)
        Kin.KanMon(1) = Val(KanEndMon.Text)
        Kin.Kprim = Kprim.Text * 100
        Kin.KprEt(0) = Val(KprStEt.Text)
        Kin.KprEt(1) = Val(KprEndEt.Text)
        Kin.KprMon(0) = Val(KprStMon.Text)
        Kin.KprMon(1) = Val(KprEndMon.Text)
        Kin.Kisol = Kisol.Text * 100
        Kin.KisEt(0) = Val(KisStEt.Text)
        Kin.KisEt(1) = Val(KisEndEt.Text)
        Kin.KisMon(0) = Val(KisStMon.Text)
        Kin.KisMon(1) = Val(KisEndMon.Text)
        Kin.IasfKlash = Val(IasfKlash.Text)
        Kin.Iklash = Iklash.Text * 100
        Kin.Itekna = Val(Itekna.Text)
        Kin.Ichild = Ichild.SelectedIndex
        Kin.IsyntFmy = IsyntFmy.Text * 100
        Kin.Iekath = Iekath.SelectedIndex
        Kin.IyperTekm = IyperTekm.Text * 100
        Kin.KepidAx = KepidAx.Text * 100
        Kin.IyperCalc = IyperCalc.SelectedIndex
        Kin.IasfHm = Val(IasfHm.Text)
        Kin.IypalOrom = IypalOrom.SelectedIndex
        Kin.IapolTyp = IapolTyp.SelectedIndex
        Kin.IorioAsf = IorioAsf.SelectedIndex
        Kin.IeisfTekm = IeisfTekm.SelectedIndex
        Kin.IamoibTekm = IamoibTekm.SelectedIndex
        Kin.Iepox = Iepox.SelectedIndex
        Kin.Ieee = Ieee.SelectedIndex
        Kin.Imee = Imee.SelectedIndex
        Kin.Iprosayx = Iprosayx.SelectedIndex
        Kin.IactSymb = IactSymb.SelectedIndex
        Kin.Iplhres = Iplhres.SelectedIndex
        Kin.Ifull = Ifull.SelectedIndex
        Kin.Iweek = Iweek.SelectedIndex
        Kin.Ihours = Ihours.SelectedIndex
        ' Takes characters 1-2, 4-5 and 7-10 and drops the separators, so "AB/CD/EFGH" becomes
        ' "ABCDEFGH". Shorter text yields a shorter string, because Mid returns what exists past
        ' its start.
        Kin.IsymbStart = Mid(IsymbStart.Text, 1, 2) _
             & Mid(IsymbStart.Text, 4, 2) _
             & Mid(IsymbStart.Text, 7, 4)

        ' CDbl follows the current culture's decimal separator and throws on blank text.
        Kin.IgenProyp = CDbl(IgenProyp.Text)
        Kin.IkladProyp = CDbl(IkladProyp.Text)
        Kin.IapolProyp = CDbl(IapolProyp.Text)
        Kin.IsumDays = IsumDays.Text

        Kin.Imk(0) = Val(Imk(0).Text)
        Kin.Imk(1) = Val(Imk(1).Text)
        Kin.Iorario = Iorario.Text
        Kin.Ikad = Ikad.Text
        Kin.IkadEid = IkadEid.Text
        Kin.IeidAsf = IeidAsf.Text
        Kin.IcalcType = IcalcType.SelectedIndex
        Kin.Ksyntax = Ksyntax.SelectedIndex
        Kin.KanaTyp = KanaTyp.SelectedIndex
        ' One loop covers all the control arrays. Each If caps i at the last index of its array:
        ' 20 Ktakt boxes, 12 monthly rows, 3 Kcovid, 4, 5 and 6-entry groups, 2 Kefap/Kmee and 28
        ' Ksposo. Only Khmerol uses the full 0-30 range.
        For i As Int16 = 0 To 30
            If i <= 19 Then
                ' CheckState stores 0 for Unchecked, 1 for Checked and 2 for Indeterminate.
                Kin.Ktakt(i) = Ktakt(i).CheckState
            End If
            If i <= 11 Then
                Kin.Khours(i) = Khours(i).Text * 100
                Kin.Kaxia(i) = Kaxia(i).Text * 100
                Kin.KasthDt(i) = Mid(KasthDt(i).Text, 1, 2) _
                    & Mid(KasthDt(i).Text, 4, 2) _
                    & Mid(KasthDt(i).Text, 7, 4)
            End If
            If i <= 2 Then
                Kin.Kcovid(i) = Kcovid(i).SelectedIndex
            End If
            If i <= 3 Then
                Kin.KhoursSyn(i) = KhoursSyn(i).Text * 100
                Kin.Kprokat(i) = Kprokat(i).Text * 100
            End If
            If i <= 4 Then
                Kin.IepidAxia(i) = IepidAxia(i).Text * 100
                Kin.KepidCod(i) = KepidCod(i).Text
                Kin.KepidAxia(i) = KepidAxia(i).Text * 100
            End If

            If i <= 5 Then
                ' These six-entry values use a scale of 10, unlike the ×100 amounts around them.
                Kin.KdtAsth(i) = KdtAsth(i).Text * 10
                Kin.KprAsth(i) = KprAsth(i).Text * 10
                Kin.KhrAsth(i) = KhrAsth(i).Text * 10
                Kin.KflAsth(i) = KflAsth(i).CheckState
            End If

            If i <= 11 Then
                ' Each of the 12 rows fills two columns of a two-dimensional field, taken from the
                ' parallel control arrays ending in 1 and 2.
                Kin.KergazAx(i, 0) = KergazAx1(i).Text * 100
                Kin.KergazAx(i, 1) = KergazAx2(i).Text * 100
                Kin.KergodAx(i, 0) = KergodAx1(i).Text * 100
                Kin.KergodAx(i, 1) = KergodAx2(i).Text * 100
                Kin.KposAxia(i, 0) = KposAxia1(i).Text * 100
                Kin.KposAxia(i, 1) = KposAxia2(i).Text * 100
            End If
            If i <= 5 Then
                Kin.Kadeia(i) = Mid(Kadeia(i).Text, 1, 2) _
            & Mid(Kadeia(i).Text, 4, 2) _
            & Mid(Kadeia(i).Text, 7, 4)
            End If
            If i <= 1 Then
                Kin.Kefap(i) = Mid(Kefap(i).Text, 1, 2) _
                 & Mid(Kefap(i).Text, 4, 2) _
                 & Mid(Kefap(i).Text, 7, 4)
                Kin.Kmee(i) = Kmee(i).Text * 100
            End If
            If i <= 27 Then
                ' The 28 on-screen boxes fill only the column chosen by Ksymbpage. Other columns
                ' keep whatever values they held before.
                Kin.Ksposo(i, Ksymbpage) = Ksposo(i).Text * 100
            End If
            Kin.Khmerol(i) = Khmerol(i).CheckState

            If i <= 2 Then 'kapodeiktika
                ' Three visible rows map onto Kin rows KapdPage to KapdPage+2. For example, with
                ' KapdPage 6, controls 0-2 write to rows 6, 7 and 8.
                Kin.Atype(CShort(KapdPage + i)) = ApdType(i).SelectedIndex
                Kin.Aepik(CShort(KapdPage + i)) = Aepik(i).SelectedIndex
                Kin.Adays(CShort(KapdPage + i)) = Adays(i).Text
                Kin.Akyriak(CShort(KapdPage + i)) = Akyriak(i).Text
                Kin.Ahmer(CShort(KapdPage + i)) = Ahmer(i).Text * 100
                Kin.Aapod(CShort(KapdPage + i)) = Aapod(i).Text * 100
                Kin.AergazAx(CShort(KapdPage + i)) = AergazAx(i).Text * 100
                Kin.AergodAx(CShort(KapdPage + i)) = AergodAx(i).Text * 100
                Kin.Aeee(CShort(KapdPage + i)) = Aeee(i).Text * 100
                Kin.Amee(CShort(KapdPage + i)) = Amee(i).Text * 100
                Kin.Apos(CShort(KapdPage + i)) = Val(Apos(i).Text)
                Kin.Apaket(CShort(KapdPage + i)) = Apaket(i).Text
                Kin.Aapo(CShort(KapdPage + i)) = Mid(Aapo(i).Text, 1, 2) _
                  & Mid(Aapo(i).Text, 4, 2) _
                  & Mid(Aapo(i).Text, 7, 4)
                Kin.Aeos(CShort(KapdPage + i)) = Mid(Aeos(i).Text, 1, 2) _
                  & Mid(Aeos(i).Text, 4, 2) _
                  & Mid(Aeos(i).Text, 7, 4)
            End If
        Next i

        ' A KanaPage of -1 means no such page is shown, so the Y fields are left untouched.
        If KanaPage <> -1 Then
            Kin.Ymisthos(KanaPage) = Ymisthos.Text * 100
            Kin.Yaxia3(KanaPage) = Yaxia3.Text * 100
            Kin.YprosDoro(KanaPage) = YprosDoro.Text * 100
            Kin.Yeee(KanaPage) = Yeee.Text * 100
            Kin.Ysposo(KanaPage) = Ysposo.Text * 100
            Kin.Yfmy(KanaPage) = Yfmy.Text * 100
            ' Twelve entries fill KanaPage's row of Yaxia, YergazAx and YergodAx, while YepidAxia
            ' takes only its first five.
            For i As Int16 = 0 To 11
                Kin.Yaxia(KanaPage, i) = Yaxia(i).Text * 100
                If i <= 4 Then Kin.YepidAxia(KanaPage, i) = YepidAxia(i).Text * 100
                Kin.YergazAx(KanaPage, i) = YergazAx(i).Text * 100
                Kin.YergodAx(KanaPage, i) = YergodAx(i).Text * 100
            Next i
        End If
        Kin.Kypo = Kypo.Text
        Kin.Kscode = Kscode.Text
        Kin.Kspin = Kspin.Text
        Kin.Ksetos = Val(Ksetos.Text)
        Kin.Ksmon = Val(Ksmon.Text)
        Kin.Itsmede = Itsmede.SelectedIndex
        Kin.Ksympl = Ksympl.CheckState
        Kin.KhmerCh = KhmerCh.CheckState
        Kin.IadEidSk = IadEidSk.CheckState
        Kin.IwrkArg = IwrkArg.CheckState
        ' These last two amounts use the same ×100 scaling as the other decimal fields.
        Kin.KposDec = KposDec.Text * 100
        Kin.KposMon = KposMon.Text * 100
    End Sub
End Class
