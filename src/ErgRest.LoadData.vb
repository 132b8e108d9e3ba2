' Fills the ErgRest form's controls from the current row of the AdoRslt recordset, reading fields
' by ordinal position. Three fields (2, 45 and 74) are packed strings that are cut by character
' position into check states and list indexes. Date fields are stored as eight bare characters and
' shown with slashes inserted. Each code field is written to its text box and then followed by a
' call to a Load routine paired with that box. The KalCodes array and Oeid are filled near the end
' from the boxes, so they reflect the text as it stands after those calls.
Imports ADODB
Partial Public Class ErgRest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs AdoRslt positioned on a record, and it reads fields 2 to 76 by ordinal with no checks,
    ''' so a reordered query shifts every control.
    ''' </summary>
    Private Sub LoadData()
        If Trim(AdoRslt(2).Value) <> "" Then
            ' The first character is read by character code rather than as a digit: code 0 gives
            ' index 0, otherwise code minus 1, so a character with code 3 selects index 2.
            EtypTaft.SelectedIndex = IIf(Asc(Mid(AdoRslt(2).Value, 1, 1)) = 0, 0, Asc(Mid(AdoRslt(2).Value, 1, 1)) - 1)
        End If
        ' Val of a single character gives 0 for a blank or non-digit, so a short or empty flag
        ' string leaves the box unchecked, while "1" sets Checked.
        EadDiam.CheckState = Val(Mid(AdoRslt(2).Value, 2, 1))
        If Trim(AdoRslt(2).Value) <> "" Then
            EadDiamTyp.SelectedIndex = IIf(Asc(Mid(AdoRslt(2).Value, 3, 1)) = 0, 0, Asc(Mid(AdoRslt(2).Value, 3, 1)) - 1)
        End If
        EadDiamEgr.CheckState = Val(Mid(AdoRslt(2).Value, 4, 1))
        ' From position 5 on, the flags are read as digit characters through Val and are not
        ' guarded by the blank test, so an empty field selects index 0.
        EadDiamTypEgr.SelectedIndex = Val(Mid(AdoRslt(2).Value, 5, 1))
        EadVisa.CheckState = Val(Mid(AdoRslt(2).Value, 6, 1))
        EorgAsf.SelectedIndex = Val(Mid(AdoRslt(2).Value, 7, 1))
        ' Two-character slice: "07" gives index 7.
        Eekped.SelectedIndex = Val(Mid(AdoRslt(2).Value, 8, 2))
        EepagKat.CheckState = Val(Mid(AdoRslt(2).Value, 10, 1))
        Ethemat.SelectedIndex = Val(Mid(AdoRslt(2).Value, 11, 2))
        EeidKat.SelectedIndex = Val(Mid(AdoRslt(2).Value, 13, 2))
        Eypol.CheckState = (Val(Mid(AdoRslt(2).Value, 15, 1)))
        Emetak.CheckState = Val(Mid(AdoRslt(2).Value, 16, 1))
        Etopo(0).CheckState = Val(Mid(AdoRslt(2).Value, 17, 1))
        Etopo(1).CheckState = Val(Mid(AdoRslt(2).Value, 18, 1))
        EepidAner.CheckState = Val(Mid(AdoRslt(2).Value, 19, 1))
        SameProg.CheckState = Val(Mid(AdoRslt(2).Value, 20, 1))
        Ethel.CheckState = Val(Mid(AdoRslt(2).Value, 21, 1))
        EekdArxi.Text = Trim(AdoRslt(3).Value)
        If Trim(AdoRslt(4).Value) <> "" Then
            ' Eight characters become two, two and four joined by slashes, so "12032019" shows as
            ' "12/03/2019"; when the field is blank the box is not assigned and keeps whatever
            ' text it held before.
            EekdDat.Text = Mid(AdoRslt(4).Value, 1, 2) & "/" & Mid(AdoRslt(4).Value, 3, 2) & "/" & Mid(AdoRslt(4).Value, 5, 4)
        End If
        If Trim(AdoRslt(5).Value) <> "" Then
            ElhxhDat.Text = Mid(AdoRslt(5).Value, 1, 2) & "/" & Mid(AdoRslt(5).Value, 3, 2) & "/" & Mid(AdoRslt(5).Value, 5, 4)
        End If
        EadDiamNumEgr.Text = Trim(AdoRslt(6).Value)
        If Trim(AdoRslt(7).Value) <> "" Then
            EadDiamDatEgr.Text = Mid(AdoRslt(7).Value, 1, 2) & "/" & Mid(AdoRslt(7).Value, 3, 2) & "/" & Mid(AdoRslt(7).Value, 5, 4)
        End If
        EadVisaNum.Text = Trim(AdoRslt(8).Value)
        If Trim(AdoRslt(9).Value) <> "" Then
            EadVisaApo.Text = Mid(AdoRslt(9).Value, 1, 2) & "/" & Mid(AdoRslt(9).Value, 3, 2) & "/" & Mid(AdoRslt(9).Value, 5, 4)
        End If
        If Trim(AdoRslt(10).Value) <> "" Then
            EadVisaEos.Text = Mid(AdoRslt(10).Value, 1, 2) & "/" & Mid(AdoRslt(10).Value, 3, 2) & "/" & Mid(AdoRslt(10).Value, 5, 4)
        End If
        EanergNum.Text = Trim(AdoRslt(11).Value)
        Efax.Text = Trim(AdoRslt(12).Value)
        Eemail.Text = Trim(AdoRslt(13).Value)
        EantKat.Text = Trim(AdoRslt(14).Value)
        If Trim(AdoRslt(15).Value) <> "" Then
            EantKatApo.Text = Mid(AdoRslt(15).Value, 1, 2) & "/" & Mid(AdoRslt(15).Value, 3, 2) & "/" & Mid(AdoRslt(15).Value, 5, 4)
        End If
        If Trim(AdoRslt(16).Value) <> "" Then
            EantKatEos.Text = Mid(AdoRslt(16).Value, 1, 2) & "/" & Mid(AdoRslt(16).Value, 3, 2) & "/" & Mid(AdoRslt(16).Value, 5, 4)
        End If
        ' The hours value is formatted with digit grouping, so 1234567 shows as "1,234,567" under
        ' a comma-separated locale.
        EantKatHour.Text = Format(AdoRslt(17).Value, "####,###,##0")
        EantKatEtos.Text = AdoRslt(18).Value

        Eallo.Text = Trim(AdoRslt(19).Value)
        EadDiamNum.Text = Trim(AdoRslt(20).Value)
        If Trim(AdoRslt(21).Value) <> "" Then
            EadDiamDat.Text = Mid(AdoRslt(21).Value, 1, 2) & "/" & Mid(AdoRslt(21).Value, 3, 2) & "/" & Mid(AdoRslt(21).Value, 5, 4)
        End If
        ' Field 22 goes straight into SelectedIndex without Val, unlike the packed flags.
        Especial.SelectedIndex = AdoRslt(22).Value
        PerCode.Text = Trim(AdoRslt(23).Value)
        LoadPerPer()
        KalCode.Text = Trim(AdoRslt(24).Value)
        LoadKalPerEnot()
        DimCode.Text = Trim(AdoRslt(25).Value)
        LoadKalDimos()

        KoinCode.Text = Trim(AdoRslt(26).Value)
        LoadKalKoin()
        YphkCode.Text = Trim(AdoRslt(27).Value)
        ' LoadYphk is the one routine given both the code box and a companion control, and it is
        ' used again below for PrXora.
        LoadYphk(YphkCode, YphkPerig)
        NationCode.Text = Trim(AdoRslt(28).Value)
        LoadNation()
        PerCodeAlli.Text = Trim(AdoRslt(29).Value)
        LoadPerPerAlli()
        KalCodeAlli.Text = Trim(AdoRslt(30).Value)
        LoadKalPerEnotAlli()
        DimCodeAlli.Text = Trim(AdoRslt(31).Value)
        LoadKalDimosAlli()
        KoinCodeAlli.Text = Trim(AdoRslt(32).Value)
        LoadKalKoinAlli()
        OaedCode.Text = Trim(AdoRslt(33).Value)
        LoadYpOaed()
        XenhCode(0).Text = Trim(AdoRslt(34).Value)
        LoadXenh(0)
        XenhCode(1).Text = Trim(AdoRslt(35).Value)
        LoadXenh(1)
        ProgCode.Text = Trim(AdoRslt(36).Value)
        LoadProg()

        Efile(0).Text = Trim(AdoRslt(37).Value)
        Efile(1).Text = Trim(AdoRslt(38).Value)
        Efile(2).Text = Trim(AdoRslt(39).Value)
        Efile(3).Text = Trim(AdoRslt(40).Value)
        EidCode.Text = Trim(AdoRslt(41).Value)
        LoadEid()
        ' Oeid is captured only after LoadEid runs, holding the EidCode text at that point.
        Oeid = EidCode.Text
        EantCode.Text = Trim(AdoRslt(42).Value)
        ' Row 0 holds the main Per, Kal and Dim codes and row 1 their Alli counterparts, read back
        ' from the boxes after the Load calls; the Koin codes are not stored here.
        KalCodes(0, 0) = PerCode.Text
        KalCodes(0, 1) = KalCode.Text
        KalCodes(0, 2) = DimCode.Text
        KalCodes(1, 0) = PerCodeAlli.Text
        KalCodes(1, 1) = KalCodeAlli.Text
        KalCodes(1, 2) = DimCodeAlli.Text
        ThCodProg.Text = Trim(AdoRslt(43).Value)
        ThCodForea.Text = Trim(AdoRslt(44).Value)
        ' Field 45 layout: position 1 is one digit, position 2 a check flag, positions 3 and 4 a
        ' two-digit index, and positions 5, 6 and 7 single digits.
        ThForKat.SelectedIndex = Val(Mid(AdoRslt(45).Value, 1, 1))
        ThVoucher.CheckState = Val(Mid(AdoRslt(45).Value, 2, 1))
        ThEkpKat.SelectedIndex = Val(Mid(AdoRslt(45).Value, 3, 2))
        ThProgEkp.SelectedIndex = Val(Mid(AdoRslt(45).Value, 5, 1))
        ThErgKat1.SelectedIndex = Val(Mid(AdoRslt(45).Value, 6, 1))
        ThErgKat2.SelectedIndex = Val(Mid(AdoRslt(45).Value, 7, 1))
        ThKayas.Text = Trim(AdoRslt(46).Value)
        ThAntikEkp.Text = Trim(AdoRslt(47).Value)
        If Trim(AdoRslt(48).Value) <> "" Then
            ThLixiEkp.Text = Mid(AdoRslt(48).Value, 1, 2) & "/" & Mid(AdoRslt(48).Value, 3, 2) & "/" & Mid(AdoRslt(48).Value, 5, 4)
        End If
        ThMhnAnerg.Text = AdoRslt(49).Value
        ThEpon.Text = Trim(AdoRslt(50).Value)
        ThAfm.Text = Trim(AdoRslt(51).Value)
        ThOdos.Text = Trim(AdoRslt(52).Value)
        ThTk.Text = Trim(AdoRslt(53).Value)
        ThThlef.Text = Trim(AdoRslt(54).Value)
        ThEmail.Text = Trim(AdoRslt(55).Value)
        If Trim(AdoRslt(56).Value) <> "" Then
            ThStart.Text = Mid(AdoRslt(56).Value, 1, 2) & "/" & Mid(AdoRslt(56).Value, 3, 2) & "/" & Mid(AdoRslt(56).Value, 5, 4)
        End If
        If Trim(AdoRslt(57).Value) <> "" Then
            ThEnd.Text = Mid(AdoRslt(57).Value, 1, 2) & "/" & Mid(AdoRslt(57).Value, 3, 2) & "/" & Mid(AdoRslt(57).Value, 5, 4)
        End If
        ThIka.Text = Trim(AdoRslt(58).Value)
        ThOres(0).Text = Trim(AdoRslt(59).Value)
        ' The ordinals are out of sequence: ThOres(1) takes field 61 and ThDays field 60, and
        ' fields 62 to 67 are not read.
        ThOres(1).Text = Trim(AdoRslt(61).Value)
        ThDays.Text = Trim(AdoRslt(60).Value)
        EtopErg.Text = Trim(AdoRslt(68).Value)
        PrXora.Text = Trim(AdoRslt(69).Value)
        LoadYphk(PrXora, PrXoraPerig)
        PrSxOnom.Text = Trim(AdoRslt(70).Value)
        PrSxoli.Text = Trim(AdoRslt(71).Value)
        PrTmhma.Text = Trim(AdoRslt(72).Value)
        PrEggr.Text = Trim(AdoRslt(73).Value)
        ' Field 74 packs one list index followed by two check flags.
        Epopt.SelectedIndex = Val(Mid(AdoRslt(74).Value, 1, 1))
        Psifiaki.CheckState = Val(Mid(AdoRslt(74).Value, 2, 1))
        Kart.CheckState = Val(Mid(AdoRslt(74).Value, 3, 1))
        ' Fields 75 and 76 are assigned without Trim, so any padding is shown as stored.
        EprosTm.Text = AdoRslt(75).Value
        EsymbOr.Text = AdoRslt(76).Value
    End Sub
End Class
