' Copies one stored record from the open recordset AdoRslt into the controls of this form, reading
' each column by its position rather than by name. The mode in Ergasia(11) decides how much is
' taken: modes 4 and 5 keep the codes already on the form, and mode 4 can also skip the personal
' and payroll block after a Yes/No prompt. After a code or date box is filled, its Load routine or
' Leave handler is called so that dependent captions and formats update as if the user had typed
' the value. Packed text columns are sliced with Mid into parallel control arrays and into the
' TamCods/TamAriMhtr arrays. CalcApod runs once all values are in place.
Partial Public Class ErgDt
    Inherits System.Windows.Forms.Form
    Private Sub LoadData()
        ' With this handler, a statement that raises a runtime error (for example a DBNull passed
        ' to Trim, or an index a combo box cannot accept) goes to DtError, which resumes at the
        ' following statement, so that one assignment is skipped and loading continues; columns 41
        ' and 42 are the only ones tested for DBNull beforehand.
        On Error GoTo DtError

        Dim loadctr As Short

        Dim i As Short
        ' Starts True so that every mode loads the full record; only the mode 4 prompt below can
        ' set it to False.
        Dim SmlD As Boolean = True


        ' In mode 5 neither code is read from the record, and in mode 4 only Ccode is, so those
        ' modes keep the employee code already entered on the form.
        If Ergasia(11) <> 5 Then
            Ccode.Text = Trim(AdoRslt.Fields(0).Value)
            LoadFrmComp(Me, Ccode.Text, Cepon.Text)
        End If
        If Ergasia(11) <> 4 And Ergasia(11) <> 5 Then
            Ecode.Text = Trim(AdoRslt.Fields(1).Value)         ' Ecode
        End If

        If Ergasia(11) = 4 Then
            ' Answering No leaves SmlD False, which skips the block that runs to the End If after
            ' the payroll fields and the register numbers in the fund loop; everything outside
            ' those parts is still copied.
            SmlD = MsgBox("Αντιγραφή ΟΛΩΝ των στοιχείων του εργαζόμενου;", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Αντιγραφή Εργ/μενου") = MsgBoxResult.Yes
        End If

        EypalOrom.SelectedIndex = AdoRslt.Fields(58).Value      ' Eyploaded

        If Ergasia(11) <> 4 Or SmlD Then
            Epids = AdoRslt.Fields(77).Value ' Epids
            OcalcType = AdoRslt.Fields(103).Value   ' CalcType

            Eepon.Text = Trim(AdoRslt.Fields(2).Value)           ' Eepon
            ' Column 3 is used untrimmed and column 154 is appended to it after trimming.
            Eonoma.Text = AdoRslt.Fields(3).Value & Trim(AdoRslt.Fields(154).Value)  ' Eonoma
            EeponPat.Text = Trim(AdoRslt.Fields(4).Value)        ' EeponPat
            EonomPat.Text = Trim(AdoRslt.Fields(5).Value)        ' EonomPat
            EeponMht.Text = Trim(AdoRslt.Fields(6).Value)        ' EeponMht
            EonomMht.Text = Trim(AdoRslt.Fields(7).Value)        ' EonomMht
            Etaft.Text = Trim(AdoRslt.Fields(8).Value)           ' Etaft
            EtoposGen.Text = Trim(AdoRslt.Fields(9).Value)       ' EtopsGen
            Eodos.Text = Trim(AdoRslt.Fields(10).Value)          ' Eodos
            Earith.Text = Trim(AdoRslt.Fields(11).Value)         ' Earith
            Epolh.Text = Trim(AdoRslt.Fields(12).Value)          ' Epolh
            Etk.Text = Trim(AdoRslt.Fields(13).Value)            ' Etk
            Ethl1.Text = Trim(AdoRslt.Fields(14).Value)          ' Ethl1
            Ethl2.Text = Trim(AdoRslt.Fields(15).Value)          ' Ethl2
            EhmGenDt.Text = Trim(AdoRslt.Fields(18).Value)       ' EhmGenDt - Date
            EhmGenDt_Leave(EhmGenDt, New System.EventArgs())        ' Afou Loys Date tyxon oti leei metatroph se Long Date kai emfanizei ton eswterik kodiko apo tin Cdate
            EoikoKat.SelectedIndex = AdoRslt.Fields(19).Value        ' EoikoKat
            ElogPlhr.Text = Trim(AdoRslt.Fields(26).Value)       ' ElogPlhr
            ElogProk.Text = Trim(AdoRslt.Fields(27).Value)       ' ElogProk
            ElogDan.Text = Trim(AdoRslt.Fields(28).Value)        ' ElogDan
            ' The comment column is split into three 85-character slices (positions 1–85, 86–170
            ' and 171–255); a slice that starts past the end of the text comes back empty, so
            ' short comments leave the later boxes blank.
            Esxolia(0).Text = Trim(Mid(AdoRslt.Fields(29).Value, 1, 85))  ' Esxolia
            Esxolia(1).Text = Trim(Mid(AdoRslt.Fields(29).Value, 86, 85)) ' Esxolia
            Esxolia(2).Text = Trim(Mid(AdoRslt.Fields(29).Value, 171, 85))   ' Esxolia
            EtrapLog.Text = Trim(AdoRslt.Fields(32).Value)        ' EtrapLog
            Ewarn.Text = Trim(AdoRslt.Fields(34).Value)         ' Ewarn
            EwarnDt.Text = Trim(AdoRslt.Fields(35).Value)         ' EwarnDt
            EwarnDt_Leave(EwarnDt, New System.EventArgs())        ' Afou Loys Date tyxon oti leei metatroph se Long Date kai emfanizei ton eswterik kodiko apo tin Cdate
            EwarnMon.Text = Trim(AdoRslt.Fields(36).Value)         ' EwarnMon
            If Not IsDBNull(AdoRslt.Fields(41).Value) Then
                Efoto.Text = Trim(AdoRslt.Fields(41).Value)             ' Efoto
            End If
            If Not IsDBNull(AdoRslt.Fields(42).Value) Then
                Evitae.Text = Trim(AdoRslt.Fields(42).Value)         ' Evitae
            End If
            Eafm.Text = Trim(AdoRslt.Fields(43).Value)            ' Eafm
            Edoy.Text = Trim(AdoRslt.Fields(44).Value)           ' Edoy
            Etekna.Text = AdoRslt.Fields(45).Value          ' Etekna
            Echild.SelectedIndex = AdoRslt.Fields(47).Value         ' Echild
            EaaOaed.Text = Trim(AdoRslt.Fields(48).Value)
            EaaAnhl.Text = Trim(AdoRslt.Fields(49).Value)
            EaaAlod.Text = Trim(AdoRslt.Fields(50).Value)
            EdtAlod.Text = AdoRslt.Fields(132).Value ' EdtAdod
            EdtAlod_Leave(EdtAlod, New System.EventArgs())        ' Afou Loys Date tyxon oti leei metatroph se Long Date kai emfanizei ton eswterik kodiko apo tin Cdate
            Eamk.Text = Trim(AdoRslt.Fields(62).Value)           ' Eamk
            EeidAsf.Text = Trim(AdoRslt.Fields(63).Value)        ' EeidAsf


            EgenProyp.Text = AdoRslt.Fields(91).Value
            EkladProyp.Text = AdoRslt.Fields(92).Value
            EapolProyp.Text = AdoRslt.Fields(93).Value
            EsumDays.Text = AdoRslt.Fields(94).Value
            ' Runs before SumDays and before the Kins check further down, both of which read Pros;
            ' characters 11–20 of Gcode(11) are passed as the employee code.
            LoadOneDates(Ccode.Text, Trim(Mid(Gcode(11), 11, 10)), Year(Sdate), Month(Sdate), Pros, Apol, Proidop)
            ' Appends to whatever the caption already holds; e.g. with Sdate in March 2024 it adds
            ' " 3/2024".
            Lbl(102).Text = Lbl(102).Text & " " & Month(Sdate) & "/" & Year(Sdate)
            ' The shown total is the stored day count plus the SumDays result; e.g. 120 in column
            ' 94 plus 22 returned gives 142, and in mode 4 this total also becomes EsumDays.
            Lbl(103).Text = AdoRslt.Fields(94).Value + SumDays(Ccode.Text, Trim(Mid(Gcode(11), 11, 10)), Pros, AdoRslt.Fields(80).Value, Year(Sdate), Month(Sdate), True, False, False, AdoRslt.Fields(145).Value, AdoRslt.Fields(146).Value, True)
            If Ergasia(11) = 4 Then EsumDays.Text = Lbl(103).Text

            Eentoli.Text = AdoRslt.Fields(130).Value     ' Eentoli
            Etsmede.SelectedIndex = AdoRslt.Fields(131).Value    ' Etsmede

            ' Emoto / Eown
            Emoto.Text = AdoRslt.Fields(168).Value       ' Emoto
            Eown.CheckState = AdoRslt.Fields(169).Value       ' Eown

            ' telos misthodotikou
        End If     ' FIELDS (not Vergasias 4)

        ' Each code box is filled before its Load routine is called, and the same order is kept
        ' for every Load call below.
        Eeidik.Text = Trim(AdoRslt.Fields(125).Value)     ' Eeidik
        LoadEidik()

        ' Egenos
        Egenos.SelectedIndex = AdoRslt.Fields(20).Value         ' Egenos

        Ekathg.Text = Trim(AdoRslt.Fields(30).Value)     ' Ekathg
        LoadKathg()

        Eship.Text = Trim(AdoRslt.Fields(166).Value)    ' Eship
        LoadShip()

        ' Selects the first item whose first two characters equal the stored code, e.g. "08" picks
        ' the item starting "08"; if nothing matches, the selection is left as it was.
        For i = 0 To Exora.Items.Count - 1
            If Strings.Left(Exora.Items(i), 2) = Trim(AdoRslt.Fields(167).Value) Then
                Exora.SelectedIndex = i
                Exit For
            End If
        Next i

        Etrap.Text = Trim(AdoRslt.Fields(31).Value)      ' Etrap
        LoadTrap()

        EtrapYpo.Text = Trim(AdoRslt.Fields(33).Value)       ' EtrapYpo
        Eoikodom.SelectedIndex = AdoRslt.Fields(37).Value       ' Eoikodom
        Etriet.Text = AdoRslt.Fields(38).Value         ' Etriet
        Ekyliom.SelectedIndex = AdoRslt.Fields(39).Value        ' Ekyliom
        Eypo.Text = Trim(AdoRslt.Fields(40).Value)           ' Eypo
        LoadYpo(False, False)

        ' EPOMENA ARITHMOI

        EsyntFmy.Text = AdoRslt.Fields(46).Value / 100     ' EsyntFmy
        ' Amounts are stored as whole hundredths, so 1250 becomes 12.5 and is then shown with two
        ' decimals.
        FixNumTxt(EsyntFmy, 2, False)

        Eekath.SelectedIndex = AdoRslt.Fields(51).Value
        EyperTekm.Text = AdoRslt.Fields(52).Value / 100     ' EyperTekm
        FixNumTxt(EyperTekm, 2, False)

        EyperCalc.SelectedIndex = AdoRslt.Fields(53).Value
        Eprokat.Text = AdoRslt.Fields(54).Value / 100     ' Eprokat
        FixNumTxt(Eprokat, 2, False)

        ' EPOMENA ARITHMOI
        EasfHm.Text = AdoRslt.Fields(57).Value

        ' TELOS ARITHMON
        ' FIELDS

        Eepag.Text = Trim(AdoRslt.Fields(59).Value)      ' Eepag
        LoadEpag()

        Eorario.Text = Trim(AdoRslt.Fields(65).Value)    ' Eorario
        ' Orario, Oscode and OkadEid each keep a copy of the value as loaded, separate from the
        ' control the user can edit.
        Orario = Eorario.Text
        LoadOrario()

        EorioAsf.SelectedIndex = AdoRslt.Fields(66).Value       ' EorioAsf
        EeisfTekm.SelectedIndex = AdoRslt.Fields(67).Value      ' EeisfTekm
        EamoibTekm.SelectedIndex = AdoRslt.Fields(68).Value     ' EamoibTekm
        EasfKlash.Text = AdoRslt.Fields(69).Value           ' EasfKlash
        ' With a nonzero insurance class, the rate comes from row 0 of GlParam.Klash when Sdate's
        ' month is before GlParam.Klashmon or Klashmon is 0, otherwise from row 1; e.g. with
        ' Klashmon 7, March uses row 0 and September row 1.
        If Val(EasfKlash.Text) <> 0 Then
            If Month(Sdate) < GlParam.Klashmon Or GlParam.Klashmon = 0 Then
                Eklash.Text = GlParam.Klash(0, Val(EasfKlash.Text)) / 100      ' Eklash
            Else
                Eklash.Text = GlParam.Klash(1, Val(EasfKlash.Text)) / 100      ' Eklash
            End If
            FixNumLbl(Eklash, 2, 6, False)
        End If

        Eepox.SelectedIndex = AdoRslt.Fields(70).Value       ' Eepox
        Eeee.SelectedIndex = AdoRslt.Fields(71).Value        ' Eeee
        Emee.SelectedIndex = AdoRslt.Fields(72).Value        ' Emee
        Eprosayx.SelectedIndex = AdoRslt.Fields(73).Value    ' Eprosayx
        EactSymb.SelectedIndex = AdoRslt.Fields(74).Value    ' EactSymb

        Emk.Text = AdoRslt.Fields(79).Value  ' Emk

        EorMhn.Text = AdoRslt.Fields(145).Value    ' EorMhn
        EorEtos.Text = AdoRslt.Fields(146).Value   ' EorEtos

        Escode.Text = Trim(AdoRslt.Fields(75).Value)         ' Escode
        Espin.Text = Trim(AdoRslt.Fields(76).Value)          ' Espin
        Oscode = Escode.Text
        LoadSymb()


        ' Only in mode 2 with a period in Pros: counts Kins rows for this company and employee
        ' (characters 1–10 and 11–20 of Gcode(11)) from that period onward, taking the year from
        ' Pros characters 1–4 and the month from 5–6; e.g. "202403" matches Ketos>2024, or
        ' Ketos=2024 and Kmonth>=3. Single quotes in the codes are doubled.
        If Ergasia(11) = 2 And Trim(Pros) <> "" Then       ' EVALE = PROSTHIKI tote kalese twra
            RstRslt.Open("Select Count(*) From Kins Where Ccode='" & Replace(Trim(Mid(Gcode(11), 1, 10)), "'", "''") & "' And Ecode='" &
                         Replace(Trim(Mid(Gcode(11), 11, 10)), "'", "''") & "' And ((Ketos>" &
                         Val(Mid(Pros, 1, 4)) & ") Or (Ketos=" & Val(Mid(Pros, 1, 4)) &
                         " And Kmonth>=" & Val(Mid(Pros, 5, 2)) & "))", MisCon,
                 ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            ' The day count stays editable only if no such rows exist, if MasterCode is set, or if
            ' the symbol code is 0186, 0187 or 0190.
            EsumDays.Enabled = (RstRslt.Fields(0).Value = 0 Or MasterCode Or
                                     Escode.Text = "0186" Or Escode.Text = "0187" Or Escode.Text = "0190")
            RstRslt.Close()
        End If

        EsmbSt = AdoRslt.Fields(80).Value     ' Esymbstart
        If Not FixDate(EsmbSt) Then
        End If
        EsymbStart.Text = Trim(AdoRslt.Fields(80).Value)      ' Esymbstart
        ' The Leave handler is called directly so that its date processing runs without the
        ' control ever having had focus.
        EsymbStart_Leave(EsymbStart, New System.EventArgs())

        EergStart.Text = Trim(AdoRslt.Fields(148).Value)          ' EergStart
        EergStart_Leave(EergStart, New System.EventArgs())
        Eaitia.SelectedIndex = AdoRslt.Fields(149).Value       ' Eaitia
        EwrkArg.CheckState = AdoRslt.Fields(150).Value             'EwrkArg
        Eplhres.SelectedIndex = AdoRslt.Fields(87).Value       ' Eplhres
        Efull.SelectedIndex = AdoRslt.Fields(88).Value         ' Efull
        Eweek.SelectedIndex = AdoRslt.Fields(89).Value    ' Eweek

        Eepid.Text = Trim(AdoRslt.Fields(95).Value)

        EepidAxia.Text = AdoRslt.Fields(96).Value / 100     ' EepidAxia
        FixNumTxt(EepidAxia, 2, False)

        EstEt.Text = AdoRslt.Fields(97).Value  ' EstEt
        EendEt.Text = AdoRslt.Fields(98).Value ' EendEt
        EstMhn.Text = AdoRslt.Fields(99).Value  ' EstMhn
        EendMhn.Text = AdoRslt.Fields(100).Value ' EendMhn
        Emin.Text = AdoRslt.Fields(101).Value  ' Emin
        Emax.Text = AdoRslt.Fields(102).Value  ' Emax

        LoadEpid()

        EcalcType.SelectedIndex = AdoRslt.Fields(103).Value    ' CalcType
        ' Called explicitly because setting SelectedIndex raises SelectedIndexChanged only when
        ' the index actually changes, and the dependent fields must be refreshed in either case.
        EcalcType_SelectedIndexChanged(EcalcType, New System.EventArgs())

        Ehours.SelectedIndex = AdoRslt.Fields(90).Value        ' Ωϊρες Εβδομαδιαίως

        ' All twelve slots are emptied first, so a slice that fails and is skipped by the error
        ' handler leaves an empty string and not the previous record's value.
        For loadctr = 0 To 11
            TamCods(loadctr) = ""
            TamAriMhtr(loadctr) = ""
        Next loadctr

        For loadctr = 0 To 11
            If loadctr <= 3 Then
                ' Column 21 packs four 4-character cost codes, whose percentages are in columns
                ' 22–25; e.g. slot 2 reads characters 9–12 and column 24.
                EcostCod(loadctr).Text = Trim(Mid(AdoRslt.Fields(21).Value, loadctr * 4 + 1, 4)) ' EcostCod
                LoadCost(loadctr)
                EcostPos(loadctr).Text = AdoRslt.Fields(loadctr + 22).Value / 100   ' EcostPos
                FixNumTxt(EcostPos(loadctr), 2, False)
            End If

            If loadctr <= 4 Then
                ' Column 81 packs five 4-character codes, with their amounts in columns 82–86.
                EepidCod(loadctr).Text = Trim(Mid(AdoRslt.Fields(81).Value, loadctr * 4 + 1, 4))      ' EepidCod
                LoadEpi(loadctr)
                EepidPoso(loadctr).Text = AdoRslt.Fields(loadctr + 82).Value / 100         ' EepidPoso
                FixNumTxt(EepidPoso(loadctr), 2, True)
            End If
            ' TAMEIO
            If loadctr <= 5 Then
                EtamCod(loadctr).Text = Trim(Mid(AdoRslt.Fields(60).Value, loadctr * 4 + 1, 4)) ' EtamCod   
                LoadTameio(loadctr)
                If Ergasia(11) <> 4 Or SmlD Then
                    ' The register number is ten characters from column 61 followed by five from
                    ' column 160; e.g. slot 2 takes characters 21–30 and then 11–15.
                    EariMhtr(loadctr).Text = Trim(Mid(AdoRslt.Fields(61).Value, loadctr * 10 + 1, 10))  ' EariMhtr
                    EariMhtr(loadctr).Text = EariMhtr(loadctr).Text & Trim(Mid(AdoRslt.Fields(160).Value, loadctr * 5 + 1, 5))
                End If
            End If
            ' Filled for all twelve slots whatever SmlD is, including six beyond the boxes on
            ' screen; slots past the end of the packed text come back empty.
            TamCods(loadctr) = Trim(Mid(AdoRslt.Fields(60).Value, loadctr * 4 + 1, 4))
            TamAriMhtr(loadctr) = Trim(Mid(AdoRslt.Fields(61).Value, loadctr * 10 + 1, 10))  ' EariMhtr
            TamAriMhtr(loadctr) = TamAriMhtr(loadctr) & Trim(Mid(AdoRslt.Fields(160).Value, loadctr * 5 + 1, 5))

        Next loadctr

        For loadctr = 0 To 29
            ' GIA DES ERGAZOMENOUS
            If loadctr <= 16 Then
                ' Flag columns hold one digit per position, and Val of that digit becomes the
                ' CheckState (0 unchecked, 1 checked, 2 indeterminate); column 64 covers 17
                ' positions, 104 covers 12, and 77 and 78 cover 30.
                Eperiod(loadctr).CheckState = Val(Mid(AdoRslt.Fields(64).Value, loadctr + 1, 1))       ' Eperiod
            End If

            ' GIA PLHRWMENES APODOXES
            If loadctr <= 11 Then
                Pperiod(loadctr).CheckState = Val(Mid(AdoRslt.Fields(104).Value, loadctr + 1, 1))       ' Pperiod
            End If

            ' APODDOXES 
            If Mid(ErgKin.Kstype, loadctr + 1, 1) <> "Μ" Then
                EsEpid(loadctr).CheckState = Val(Mid(AdoRslt.Fields(77).Value, loadctr + 1, 1))       ' EsEpid
            Else
                If Val(Mid(AdoRslt.Fields(77).Value, loadctr + 1, 1)) >= 2 Then   'EPOMENI
                    EsEpid(loadctr).CheckState = Val(Mid(AdoRslt.Fields(77).Value, loadctr + 1, 1)) - 2       ' EsEpid
                End If
            End If
            EsYpol(loadctr).CheckState = Val(Mid(AdoRslt.Fields(78).Value, loadctr + 1, 1))       ' EsYpol

        Next loadctr

        Phmeres.Text = AdoRslt.Fields(105).Value / 100  ' Phmeres
        FixNumTxt(Phmeres, 2, False)

        Phour.Text = AdoRslt.Fields(126).Value / 100  ' Phour
        FixNumTxt(Phour, 2, False)

        Pdays.Text = AdoRslt.Fields(106).Value  ' Pdays

        For loadctr = 0 To 11
            Ptakt(loadctr).CheckState = Val(Mid(AdoRslt.Fields(119).Value, loadctr + 1, 1))
            ' Hours are stored in tenths, so 385 shows as 38.5 with one decimal, while the four
            ' summary hours in columns 120–123 are in hundredths.
            Phours(loadctr).Text = AdoRslt.Fields(loadctr + 107).Value / 10
            FixNumTxt(Phours(loadctr), 1, False)

            If loadctr <= 3 Then
                PhoursSyn(loadctr).Text = AdoRslt.Fields(loadctr + 120).Value / 100
                FixNumTxt(PhoursSyn(loadctr), 2, False)
            End If

        Next loadctr

        LastUpd = AdoRslt.Fields(124).Value      ' LastUpd
        EapolTyp.SelectedIndex = AdoRslt.Fields(127).Value      ' EApolTyp
        EergTyp.SelectedIndex = AdoRslt.Fields(164).Value ' Synthikes
        Ekad.Text = Trim(AdoRslt.Fields(55).Value)
        EkadEid0.Text = Trim(AdoRslt.Fields(56).Value)
        LoadKadEid(0)
        ' Column 165 packs two 6-character codes: characters 1–6 for the second box and 7–12 for
        ' the third, while the first comes from column 56.
        EkadEid1.Text = Trim(Microsoft.VisualBasic.Left(AdoRslt.Fields(165).Value, 6))
        LoadKadEid(1)
        EkadEid2.Text = Trim(Mid(AdoRslt.Fields(165).Value, 7, 6))
        LoadKadEid(2)
        OkadEid = EkadEid0.Text
        EstProg.Text = Trim(AdoRslt.Fields(136).Value)     ' Stoixeia LDS
        EstProg_Leave(EstProg, New System.EventArgs())        ' Afou Loys Date tyxon oti leei metatroph se Long Date kai emfanizei ton eswterik kodiko apo tin Cdate
        EendProg.Text = Trim(AdoRslt.Fields(137).Value)
        EendProg_Leave(EendProg, New System.EventArgs())        ' Afou Loys Date tyxon oti leei metatroph se Long Date kai emfanizei ton eswterik kodiko apo tin Cdate
        Efmy.SelectedIndex = AdoRslt.Fields(138).Value
        Eapd.SelectedIndex = AdoRslt.Fields(139).Value
        Efor.SelectedIndex = AdoRslt.Fields(140).Value
        Eorism.SelectedIndex = AdoRslt.Fields(141).Value
        Efile1.Text = Trim(AdoRslt.Fields(142).Value)
        Efile2.Text = Trim(AdoRslt.Fields(143).Value)
        EeisfAll.SelectedIndex = AdoRslt.Fields(144).Value
        Edaskal.SelectedIndex = AdoRslt.Fields(147).Value
        EapodType(0).SelectedIndex = AdoRslt.Fields(151).Value      ' EapodType
        EapodType(1).SelectedIndex = AdoRslt.Fields(161).Value      ' EapodType
        Exart.SelectedIndex = AdoRslt.Fields(152).Value      ' Exart
        E45.SelectedIndex = AdoRslt.Fields(153).Value      ' E45
        Egdbr.CheckState = AdoRslt.Fields(162).Value      ' Egdbr
        E4690.CheckState = AdoRslt.Fields(163).Value      ' E4690
        ' Runs after every amount, flag and code has been loaded, so the calculation sees the
        ' complete record.
        CalcApod(False)
        My.Forms.Main.StbarArray(0).Items(1).Text = "Εργ/νος:" & Trim(Eepon.Text) & " " & Trim(Eonoma.Text)
        ' Column 16 packs a one-digit index in its first character and three more characters that
        ' are put in front of column 17.
        EuseKlash.SelectedIndex = Val(Mid(AdoRslt.Fields(16).Value, 1, 1))        ' EuseKlash
        EidEdoeap.Text = Mid(AdoRslt.Fields(16).Value, 2, 3) & AdoRslt.Fields(17).Value        ' EidEdoeap
        EsynErg.CheckState = AdoRslt.Fields(170).Value      ' EsynErg
        ' Column 171 packs a 4-character code followed by a 6-character code.
        TeKad.Text = Trim(Mid(AdoRslt.Fields(171).Value, 1, 4))
        TeKadEid.Text = Trim(Mid(AdoRslt.Fields(171).Value, 5, 6))
        LoadTekaKadEid()
        ' Turns the handler off before leaving, so errors raised after this routine returns are
        ' not resumed here.
        On Error GoTo 0
        Exit Sub
DtError:
        ' Returns to the statement after the one that failed.
        Resume Next
    End Sub

End Class
