Imports ADODB
Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    Private Sub BackCmp2(ByVal BackCon As Connection, ByRef Rowcnt As Integer)

        Lbl(1).Text = "Μεταφορά εργαζομένων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                BackCon.Execute("Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "','" & Trim(RstRslt(0).Fields(128).Value) & "','" & Trim(RstRslt(0).Fields(129).Value) & "')", , CommandTypeEnum.adCmdText)

                BackCon.Execute("Update Ergaz Set Eepon='" & RstRslt(0).Fields(2).Value & "',Eonoma='" & RstRslt(0).Fields(3).Value & "',Eonoma1='" & RstRslt(0).Fields(154).Value & "',EeponPat='" & RstRslt(0).Fields(4).Value & "',EonomPat='" & RstRslt(0).Fields(5).Value & "',EeponMht='" & RstRslt(0).Fields(6).Value & "',EonomMht='" & RstRslt(0).Fields(7).Value & "',Etaft='" & RstRslt(0).Fields(8).Value & "',EtoposGen='" & RstRslt(0).Fields(9).Value & "',Eodos='" & RstRslt(0).Fields(10).Value & "',Earithm='" & RstRslt(0).Fields(11).Value & "',Epolh='" & RstRslt(0).Fields(12).Value & "',Etk='" & RstRslt(0).Fields(13).Value & "',Ethl1='" & RstRslt(0).Fields(14).Value & "',Ethl2='" & RstRslt(0).Fields(15).Value & "',EgramGnos='" & RstRslt(0).Fields(16).Value & "',Eyphk='" & RstRslt(0).Fields(17).Value & "',EhmGenDt='" & RstRslt(0).Fields(18).Value & "',Eoikokat=" & CStr(RstRslt(0).Fields(19).Value) & ",Egenos=" & CStr(RstRslt(0).Fields(20).Value) & ",EcostCod='" & RstRslt(0).Fields(21).Value & "',EcostPos1=" & CStr(RstRslt(0).Fields(22).Value) & ",EcostPos2=" & CStr(RstRslt(0).Fields(23).Value) & ",EcostPos3=" & CStr(RstRslt(0).Fields(24).Value) & ",EcostPos4=" & CStr(RstRslt(0).Fields(25).Value) & ",ElogPlhr='" & RstRslt(0).Fields(26).Value & "',ElogProk='" & RstRslt(0).Fields(27).Value & "',ElogDan='" & RstRslt(0).Fields(28).Value & "',Esxolia='" & RstRslt(0).Fields(29).Value & "',Ekathg='" & RstRslt(0).Fields(30).Value & "',Etrap='" & RstRslt(0).Fields(31).Value & "',EtrapLog='" & RstRslt(0).Fields(32).Value & "',EtrapYpo='" & RstRslt(0).Fields(33).Value & "',Tsmede01=" & CStr(RstRslt(0).Fields(155).Value) & ",Tsmede02=" & CStr(RstRslt(0).Fields(156).Value) & ",Tsmede03=" & CStr(RstRslt(0).Fields(157).Value) & ",Tsmede04=" & CStr(RstRslt(0).Fields(158).Value) & ",Tsmede05=" & CStr(RstRslt(0).Fields(159).Value) & ",EariMhtr1='" & CStr(RstRslt(0).Fields(160).Value) & "',Ewarn='" & RstRslt(0).Fields(34).Value & "',EwarnDt='" & RstRslt(0).Fields(35).Value & "',EwarnMon='" & RstRslt(0).Fields(36).Value & "',EtekaKad='" & RstRslt(0).Fields(171).Value & "' Where Ccode='" & RstRslt(0).Fields(0).Value & "' And Ecode='" & RstRslt(0).Fields(1).Value & "'", , CommandTypeEnum.adCmdText)

                BackCon.Execute("Update Ergaz Set Eoikodom=" & CStr(RstRslt(0).Fields(37).Value) & ",Etriet=" & CStr(RstRslt(0).Fields(38).Value) & ",Ekyliom=" & CStr(RstRslt(0).Fields(39).Value) & ",Eypo='" & RstRslt(0).Fields(40).Value & "',Efoto='" & RstRslt(0).Fields(41).Value & "',Evitae='" & RstRslt(0).Fields(42).Value & "',Eafm='" & RstRslt(0).Fields(43).Value & "',Edoy='" & RstRslt(0).Fields(44).Value & "',Etekna=" & CStr(RstRslt(0).Fields(45).Value) & ",EsyntFmy=" & CStr(RstRslt(0).Fields(46).Value) & ",Echild=" & CStr(RstRslt(0).Fields(47).Value) & ",EaaOaed='" & RstRslt(0).Fields(48).Value & "',EaaAnhl='" & RstRslt(0).Fields(49).Value & "',EaaAlod='" & RstRslt(0).Fields(50).Value & "',Eekath=" & CStr(RstRslt(0).Fields(51).Value) & ",EyperTekm=" & CStr(RstRslt(0).Fields(52).Value) & ",EyperCalc=" & CStr(RstRslt(0).Fields(53).Value) & ",Eprokat=" & CStr(RstRslt(0).Fields(54).Value) & ",Ekad='" & RstRslt(0).Fields(55).Value & "',EkadEid='" & RstRslt(0).Fields(56).Value & "',EasfHm=" & CStr(RstRslt(0).Fields(57).Value) & ",EypalOrom=" & CStr(RstRslt(0).Fields(58).Value) & ",Eepag='" & RstRslt(0).Fields(59).Value & "',EtamCod='" & RstRslt(0).Fields(60).Value & "',EariMhtr='" & RstRslt(0).Fields(61).Value & "',Eamk='" & RstRslt(0).Fields(62).Value & "',EeidAsf='" & RstRslt(0).Fields(63).Value & "',Eperiod='" & RstRslt(0).Fields(64).Value & "',Eorario='" & RstRslt(0).Fields(65).Value & "',EorioAsf=" & CStr(RstRslt(0).Fields(66).Value) & ",EeisfTekm=" & CStr(RstRslt(0).Fields(67).Value) & ",EamoibTekm=" & CStr(RstRslt(0).Fields(68).Value) & ",EasfKlash=" & CStr(RstRslt(0).Fields(69).Value) & ",Eepox=" & CStr(RstRslt(0).Fields(70).Value) & ",Eeee=" & CStr(RstRslt(0).Fields(71).Value) & ",Emee=" & CStr(RstRslt(0).Fields(72).Value) & ",Eprosayx=" & CStr(RstRslt(0).Fields(73).Value) & ",EactSymb=" & CStr(RstRslt(0).Fields(74).Value) & ",Eentoli='" & Trim(RstRslt(0).Fields(130).Value) & "',EstProg='" & Trim(RstRslt(0).Fields(136).Value) & "',EendProg='" & Trim(RstRslt(0).Fields(137).Value) & "',Efmy=" & CStr(RstRslt(0).Fields(138).Value) & ",Eapd=" & CStr(RstRslt(0).Fields(139).Value) & ",Efor=" & CStr(RstRslt(0).Fields(140).Value) & ",Eorism=" & CStr(RstRslt(0).Fields(141).Value) & ",Efile1='" & RstRslt(0).Fields(142).Value & "',Efile2='" & RstRslt(0).Fields(143).Value & "',EeisfAll=" & CStr(RstRslt(0).Fields(144).Value) & ",EorMhn=" & CStr(RstRslt(0).Fields(145).Value) & ",EorEtos=" & CStr(RstRslt(0).Fields(146).Value) & ",Edaskal=" & CStr(RstRslt(0).Fields(147).Value) & ",Eaitia=" & CStr(RstRslt(0).Fields(149).Value) & ",EwrkArg=" & CStr(RstRslt(0).Fields(150).Value) & ",Emoto='" & RstRslt(0).Fields(168).Value & "',Eown=" & CStr(RstRslt(0).Fields(169).Value) & ",EsynErg=" & CStr(RstRslt(0).Fields(170).Value) & " Where Ccode='" & RstRslt(0).Fields(0).Value & "' And Ecode='" & RstRslt(0).Fields(1).Value & "'", , CommandTypeEnum.adCmdText)

                BackCon.Execute("Update Ergaz Set Escode='" & RstRslt(0).Fields(75).Value & "',Espin='" & RstRslt(0).Fields(76).Value & "',Esepid='" & RstRslt(0).Fields(77).Value & "',Esypol='" & RstRslt(0).Fields(78).Value & "',Emk=" & CStr(RstRslt(0).Fields(79).Value) & ",EsymbStart='" & RstRslt(0).Fields(80).Value & "',EergStart='" & RstRslt(0).Fields(148).Value & "',EepidCod='" & RstRslt(0).Fields(81).Value & "',EepidPoso1=" & CStr(RstRslt(0).Fields(82).Value) & ",EepidPoso2=" & CStr(RstRslt(0).Fields(83).Value) & ",EepidPoso3=" & CStr(RstRslt(0).Fields(84).Value) & ",EepidPoso4=" & CStr(RstRslt(0).Fields(85).Value) & ",EepidPoso5=" & CStr(RstRslt(0).Fields(86).Value) & ",Eplhres=" & CStr(RstRslt(0).Fields(87).Value) & ",Efull=" & CStr(RstRslt(0).Fields(88).Value) & ",Eweek=" & CStr(RstRslt(0).Fields(89).Value) & ",Ehours=" & CStr(RstRslt(0).Fields(90).Value) & ",EgenProyp=" & CStr(RstRslt(0).Fields(91).Value) & ",EkladProyp=" & CStr(RstRslt(0).Fields(92).Value) & ",EapolProyp=" & CStr(RstRslt(0).Fields(93).Value) & ",EsumDays=" & CStr(RstRslt(0).Fields(94).Value) & ",Eepid='" & RstRslt(0).Fields(95).Value & "',EepidAxia=" & CStr(RstRslt(0).Fields(96).Value) & ",EstEt=" & CStr(RstRslt(0).Fields(97).Value) & ",EendEt=" & CStr(RstRslt(0).Fields(98).Value) & ",EstMhn=" & CStr(RstRslt(0).Fields(99).Value) & ",EendMhn=" & CStr(RstRslt(0).Fields(100).Value) & ",Emin=" & CStr(RstRslt(0).Fields(101).Value) & ",Emax=" & CStr(RstRslt(0).Fields(102).Value) & ",EcalcType=" & CStr(RstRslt(0).Fields(103).Value) & ",Pperiod='" & RstRslt(0).Fields(104).Value & "',Phmeres=" & CStr(RstRslt(0).Fields(105).Value) & ",Pdays=" & CStr(RstRslt(0).Fields(106).Value) & ",Phours01=" & CStr(RstRslt(0).Fields(107).Value) & ",Phours02=" & CStr(RstRslt(0).Fields(108).Value) & ",Phours03=" & CStr(RstRslt(0).Fields(109).Value) & ",Phours04=" & CStr(RstRslt(0).Fields(110).Value) & ",Phours05=" & CStr(RstRslt(0).Fields(111).Value) & ",Phours06=" & CStr(RstRslt(0).Fields(112).Value) & ",Phours07=" & CStr(RstRslt(0).Fields(113).Value) & ",Phours08=" & CStr(RstRslt(0).Fields(114).Value) & ",Phours09=" & CStr(RstRslt(0).Fields(115).Value) & ",Phours10=" & CStr(RstRslt(0).Fields(116).Value) & ",Phours11=" & CStr(RstRslt(0).Fields(117).Value) & ",Phours12=" & CStr(RstRslt(0).Fields(118).Value) & ",Ptakt='" & RstRslt(0).Fields(119).Value & "',PhoursSyn1=" & CStr(RstRslt(0).Fields(120).Value) & ",PhoursSyn2=" & CStr(RstRslt(0).Fields(121).Value) & ",PhoursSyn3=" & CStr(RstRslt(0).Fields(122).Value) & ",PhoursSyn4=" & CStr(RstRslt(0).Fields(123).Value) & ",LastUpd='" & RstRslt(0).Fields(124).Value & "',Eeidik='" & RstRslt(0).Fields(125).Value & "',Phour=" & CStr(RstRslt(0).Fields(126).Value) & ",EapolTyp=" & CStr(RstRslt(0).Fields(127).Value) & ",ExOraria='" & RstRslt(0).Fields(128).Value & "',Etsmede=" & CStr(RstRslt(0).Fields(131).Value) & ",EdtAlod='" & RstRslt(0).Fields(132).Value & "',ErolCod='" & RstRslt(0).Fields(133).Value & "',Eapok=" & CStr(RstRslt(0).Fields(134).Value) & ",Ebard='" & RstRslt(0).Fields(135).Value & "',EapodType=" & CStr(RstRslt(0).Fields(151).Value) & ",EapodType2=" & CStr(RstRslt(0).Fields(161).Value) & ",Egdbr=" & CStr(RstRslt(0).Fields(162).Value) & ",Exart=" & CStr(RstRslt(0).Fields(152).Value) & ",E45=" & CStr(RstRslt(0).Fields(153).Value) & ",E4690=" & CStr(RstRslt(0).Fields(163).Value) & ",EergTyp=" & CStr(RstRslt(0).Fields(164).Value) & ",DkadEid='" & RstRslt(0).Fields(165).Value & "',Eship='" & CStr(RstRslt(0).Fields(166).Value) & "',Exora='" & CStr(RstRslt(0).Fields(167).Value) & "' Where Ccode='" & RstRslt(0).Fields(0).Value & "' And Ecode='" & RstRslt(0).Fields(1).Value & "'", , CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά δανείων εργαζομένων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From ErgDan Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DendEt,DstMon,DendMon) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ")", , CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά ηλεκτρονικών στοιχείων εργαζομένων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From ErgRest Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "')", , CommandTypeEnum.adCmdText)

                BackCon.Execute("Update ErgRest Set Eflags='" & RstRslt(0).Fields(2).Value & "',EekdArxi='" & RstRslt(0).Fields(3).Value & "',EekdDat='" & RstRslt(0).Fields(4).Value & "',ElhxhDat='" & RstRslt(0).Fields(5).Value & "',EadDiamNumEgr='" & RstRslt(0).Fields(6).Value & "',EadDiamDatEgr='" & RstRslt(0).Fields(7).Value & "',EadVisaNum='" & RstRslt(0).Fields(8).Value & "',EadVisaApo='" & RstRslt(0).Fields(9).Value & "',EadVisaEos='" & RstRslt(0).Fields(10).Value & "',EanergNum='" & RstRslt(0).Fields(11).Value & "',Efax='" & RstRslt(0).Fields(12).Value & "',Eemail='" & RstRslt(0).Fields(13).Value & "',EantKat='" & RstRslt(0).Fields(14).Value & "',EantKatApo='" & RstRslt(0).Fields(15).Value & "',EantKatEos='" & RstRslt(0).Fields(16).Value & "',EantKatHour=" & CStr(RstRslt(0).Fields(17).Value) & ",EantKatEtos=" & CStr(RstRslt(0).Fields(18).Value) & ",Eallo='" & RstRslt(0).Fields(19).Value & "',EadDiamNum='" & RstRslt(0).Fields(20).Value & "',EadDiamDat='" & RstRslt(0).Fields(21).Value & "',Especial=" & CStr(RstRslt(0).Fields(22).Value) & ",PerCode='" & RstRslt(0).Fields(23).Value & "',KalCode='" & RstRslt(0).Fields(24).Value & "',DimCode='" & RstRslt(0).Fields(25).Value & "',KoinCode='" & RstRslt(0).Fields(26).Value & "',Yphk='" & RstRslt(0).Fields(27).Value & "',Nation='" & RstRslt(0).Fields(28).Value & "',OaedCode='" & RstRslt(0).Fields(33).Value & "',Xen1='" & RstRslt(0).Fields(34).Value & "',Xen2='" & RstRslt(0).Fields(35).Value & "',ProgCode='" & RstRslt(0).Fields(36).Value & "',PerCodeAlli='" & RstRslt(0).Fields(29).Value & "',KalCodeAlli='" & RstRslt(0).Fields(30).Value & "',DimCodeAlli='" & RstRslt(0).Fields(31).Value & "',KoinCodeAlli='" & RstRslt(0).Fields(32).Value & "',FlNameAn='" & RstRslt(0).Fields(37).Value & "',FlNameAp='" & RstRslt(0).Fields(38).Value & "',FlNameTr='" & RstRslt(0).Fields(39).Value & "',FlNameNe='" & RstRslt(0).Fields(40).Value & "',EidCode='" & RstRslt(0).Fields(41).Value & "',EantCode='" & RstRslt(0).Fields(42).Value & "' Where Ccode='" & RstRslt(0).Fields(0).Value & "' And Ecode='" & RstRslt(0).Fields(1).Value & "'", , CommandTypeEnum.adCmdText)

                BackCon.Execute("Update ErgRest Set ThCodProg='" & RstRslt(0).Fields(43).Value & "',ThCodForea='" & RstRslt(0).Fields(44).Value & "',Thflags='" & RstRslt(0).Fields(45).Value & "',ThKayas='" & RstRslt(0).Fields(46).Value & "',ThantikEkp='" & RstRslt(0).Fields(47).Value & "',ThHmlIxIEkp='" & RstRslt(0).Fields(48).Value & "',ThMhnAnerg=" & CStr(RstRslt(0).Fields(49).Value) & ",Thepon='" & RstRslt(0).Fields(50).Value & "',ThAfm='" & RstRslt(0).Fields(51).Value & "',ThOdos='" & RstRslt(0).Fields(52).Value & "',ThTk='" & RstRslt(0).Fields(53).Value & "',Ththlef='" & RstRslt(0).Fields(54).Value & "',ThEmail='" & RstRslt(0).Fields(55).Value & "',ThOres=" & CStr(RstRslt(0).Fields(59).Value) & ",ThOres1=" & CStr(RstRslt(0).Fields(61).Value) & ",ThDays=" & CStr(RstRslt(0).Fields(60).Value) & ",ThStart='" & RstRslt(0).Fields(56).Value & "',ThEnd='" & RstRslt(0).Fields(57).Value & "',ThIka='" & RstRslt(0).Fields(58).Value & "',AmKae='" & RstRslt(0).Fields(62).Value & "',Ekat='" & RstRslt(0).Fields(63).Value & "',Ebathmos='" & RstRslt(0).Fields(64).Value & "',Ebic='" & RstRslt(0).Fields(65).Value & "',Esymb=" & CStr(RstRslt(0).Fields(66).Value) & ",AmCode='" & CStr(RstRslt(0).Fields(67).Value) & "',EtopErg='" & RstRslt(0).Fields(68).Value & "',PrXora='" & RstRslt(0).Fields(69).Value & "',PrSxOnom='" & RstRslt(0).Fields(70).Value & "',PrSxoli='" & RstRslt(0).Fields(71).Value & "',PrTmhma='" & RstRslt(0).Fields(72).Value & "',PrEggr='" & RstRslt(0).Fields(73).Value & "',Enflags='" & RstRslt(0).Fields(74).Value & "',EprosTm=" & CStr(RstRslt(0).Fields(75).Value) & ",EsymbOr=" & CStr(RstRslt(0).Fields(76).Value) & " Where Ccode='" & RstRslt(0).Fields(0).Value & "' And Ecode='" & RstRslt(0).Fields(1).Value & "'", , CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά ημερομηνιών εργαζομενων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From ErgDates Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "','" & RstRslt(0).Fields(2).Value & "','" & RstRslt(0).Fields(3).Value & "','" & RstRslt(0).Fields(4).Value & "','" & RstRslt(0).Fields(5).Value & "'," & CStr(RstRslt(0).Fields(6).Value) & ",'" & RstRslt(0).Fields(7).Value & "','" & RstRslt(0).Fields(8).Value & "'," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & ",'" & RstRslt(0).Fields(11).Value & "')", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        RstRslt(0).Open("Select * From ErgEnerg Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "','" & RstRslt(0).Fields(2).Value & "','" & RstRslt(0).Fields(3).Value & "'," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & ")", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά πληρωμών εργαζομενων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From ErgPlhr Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & ")", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά αποδοχών εργαζομένων..."
        Lbl(1).Refresh()

        RstRslt(0).Open("Select * From ErgIst Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) Values ('" & RstRslt(0).Fields(0).Value & "','" & RstRslt(0).Fields(1).Value & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ",'" & RstRslt(0).Fields(9).Value & "')", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

    End Sub

End Class
