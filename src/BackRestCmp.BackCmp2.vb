' Copies one company's employee tables from MisCon into the backup connection, continuing the work
' of BackCmp1 with the same shared RstRslt(0) recordset, progress bar and row counter. Ergaz,
' ErgDan, ErgRest, ErgDates, ErgEnerg, ErgPlhr and ErgIst are each opened, filtered by the trimmed
' Ccode text, read in full and written row by row as SQL text. Ergaz and ErgRest rows are written
' as a short Insert of key columns, followed by Updates that fill the remaining columns by Ccode
' and Ecode. The method has no error handler of its own, so a failure here reaches the caller's
' handler, such as BackErr in BackAllCmp, and the rows already written stay in the backup.
Imports ADODB
Partial Public Class BackRestCmp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Unlike BackCmp1, this method resets neither Rowcnt nor the progress bar, so it depends on
    ''' running after BackCmp1, as BackAllCmp calls it. Rowcnt keeps growing from BackCmp1's total,
    ''' and the bar continues from 9. The six advances below take the bar to 15, which stays under
    ''' the Maximum of 30 that BackCmp1 set.
    ''' </summary>
    Private Sub BackCmp2(ByVal BackCon As Connection, ByRef Rowcnt As Integer)

        Lbl(1).Text = "Μεταφορά εργαζομένων..."
        Lbl(1).Refresh()

        ' The company code is quoted inline by doubling single quotes, which gives the same result
        ' SqlQuote gives for a string. A code such as O'K is therefore matched as O''K inside the
        ' filter.
        RstRslt(0).Open("Select * From Ergaz Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        ' The Do ... Loop While below tests EOF only after its first pass, so this count check is
        ' what stops an empty Ergaz selection from reading Fields with no current row.
        If RstRslt(0).RecordCount > 0 Then
            ' Rows are counted as read from the source, before any insert. For example, Rowcnt
            ' arriving at 40 with 25 Ergaz rows becomes 65 here, whether or not each insert then
            ' succeeds.
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do
                ' The Insert writes only the two key columns plus ExOraria and Eroloi, which come
                ' from source fields 128 and 129, trimmed. The three Updates that follow fill
                ' every other column. This Insert must therefore run first for each row, or the
                ' Updates find no row to change.
                BackCon.Execute("Insert Into Ergaz (Ccode,Ecode,ExOraria,Eroloi) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(Trim(RstRslt(0).Fields(128).Value)) & "','" & SqlQuote(Trim(RstRslt(0).Fields(129).Value)) & "')", , CommandTypeEnum.adCmdText)

                ' Each Update finds its target row by Ccode and Ecode, taken from source fields 0
                ' and 1, so those two fields must keep their positions. If the backup ever held
                ' two rows with the same pair, both would receive these values. Source fields are
                ' picked by number and not in sequence, for example 154 for Eonoma1, 155 to 160,
                ' and 171. Adding or moving a column in the source Ergaz table therefore shifts
                ' which value lands in which backup column.
                BackCon.Execute("Update Ergaz Set Eepon='" & SqlQuote(RstRslt(0).Fields(2).Value) & "',Eonoma='" & SqlQuote(RstRslt(0).Fields(3).Value) & "',Eonoma1='" & SqlQuote(RstRslt(0).Fields(154).Value) & "',EeponPat='" & SqlQuote(RstRslt(0).Fields(4).Value) & "',EonomPat='" & SqlQuote(RstRslt(0).Fields(5).Value) & "',EeponMht='" & SqlQuote(RstRslt(0).Fields(6).Value) & "',EonomMht='" & SqlQuote(RstRslt(0).Fields(7).Value) & "',Etaft='" & SqlQuote(RstRslt(0).Fields(8).Value) & "',EtoposGen='" & SqlQuote(RstRslt(0).Fields(9).Value) & "',Eodos='" & SqlQuote(RstRslt(0).Fields(10).Value) & "',Earithm='" & SqlQuote(RstRslt(0).Fields(11).Value) & "',Epolh='" & SqlQuote(RstRslt(0).Fields(12).Value) & "',Etk='" & SqlQuote(RstRslt(0).Fields(13).Value) & "',Ethl1='" & SqlQuote(RstRslt(0).Fields(14).Value) & "',Ethl2='" & SqlQuote(RstRslt(0).Fields(15).Value) & "',EgramGnos='" & SqlQuote(RstRslt(0).Fields(16).Value) & "',Eyphk='" & SqlQuote(RstRslt(0).Fields(17).Value) & "',EhmGenDt='" & SqlQuote(RstRslt(0).Fields(18).Value) & "',Eoikokat=" & CStr(RstRslt(0).Fields(19).Value) & ",Egenos=" & CStr(RstRslt(0).Fields(20).Value) & ",EcostCod='" & SqlQuote(RstRslt(0).Fields(21).Value) & "',EcostPos1=" & CStr(RstRslt(0).Fields(22).Value) & ",EcostPos2=" & CStr(RstRslt(0).Fields(23).Value) & ",EcostPos3=" & CStr(RstRslt(0).Fields(24).Value) & ",EcostPos4=" & CStr(RstRslt(0).Fields(25).Value) & ",ElogPlhr='" & SqlQuote(RstRslt(0).Fields(26).Value) & "',ElogProk='" & SqlQuote(RstRslt(0).Fields(27).Value) & "',ElogDan='" & SqlQuote(RstRslt(0).Fields(28).Value) & "',Esxolia='" & SqlQuote(RstRslt(0).Fields(29).Value) & "',Ekathg='" & SqlQuote(RstRslt(0).Fields(30).Value) & "',Etrap='" & SqlQuote(RstRslt(0).Fields(31).Value) & "',EtrapLog='" & SqlQuote(RstRslt(0).Fields(32).Value) & "',EtrapYpo='" & SqlQuote(RstRslt(0).Fields(33).Value) & "',Tsmede01=" & CStr(RstRslt(0).Fields(155).Value) & ",Tsmede02=" & CStr(RstRslt(0).Fields(156).Value) & ",Tsmede03=" & CStr(RstRslt(0).Fields(157).Value) & ",Tsmede04=" & CStr(RstRslt(0).Fields(158).Value) & ",Tsmede05=" & CStr(RstRslt(0).Fields(159).Value) & ",EariMhtr1='" & SqlQuote(CStr(RstRslt(0).Fields(160).Value)) & "',Ewarn='" & SqlQuote(RstRslt(0).Fields(34).Value) & "',EwarnDt='" & SqlQuote(RstRslt(0).Fields(35).Value) & "',EwarnMon='" & SqlQuote(RstRslt(0).Fields(36).Value) & "',EtekaKad='" & SqlQuote(RstRslt(0).Fields(171).Value) & "' Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstRslt(0).Fields(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' The second Update covers fields 37 to 74 plus a scattered set from 130 to 170.
                ' Field 148 is skipped here and used by the third Update instead. Text from fields
                ' 130, 136 and 137 is trimmed before quoting.
                BackCon.Execute("Update Ergaz Set Eoikodom=" & CStr(RstRslt(0).Fields(37).Value) & ",Etriet=" & CStr(RstRslt(0).Fields(38).Value) & ",Ekyliom=" & CStr(RstRslt(0).Fields(39).Value) & ",Eypo='" & SqlQuote(RstRslt(0).Fields(40).Value) & "',Efoto='" & SqlQuote(RstRslt(0).Fields(41).Value) & "',Evitae='" & SqlQuote(RstRslt(0).Fields(42).Value) & "',Eafm='" & SqlQuote(RstRslt(0).Fields(43).Value) & "',Edoy='" & SqlQuote(RstRslt(0).Fields(44).Value) & "',Etekna=" & CStr(RstRslt(0).Fields(45).Value) & ",EsyntFmy=" & CStr(RstRslt(0).Fields(46).Value) & ",Echild=" & CStr(RstRslt(0).Fields(47).Value) & ",EaaOaed='" & SqlQuote(RstRslt(0).Fields(48).Value) & "',EaaAnhl='" & SqlQuote(RstRslt(0).Fields(49).Value) & "',EaaAlod='" & SqlQuote(RstRslt(0).Fields(50).Value) & "',Eekath=" & CStr(RstRslt(0).Fields(51).Value) & ",EyperTekm=" & CStr(RstRslt(0).Fields(52).Value) & ",EyperCalc=" & CStr(RstRslt(0).Fields(53).Value) & ",Eprokat=" & CStr(RstRslt(0).Fields(54).Value) & ",Ekad='" & SqlQuote(RstRslt(0).Fields(55).Value) & "',EkadEid='" & SqlQuote(RstRslt(0).Fields(56).Value) & "',EasfHm=" & CStr(RstRslt(0).Fields(57).Value) & ",EypalOrom=" & CStr(RstRslt(0).Fields(58).Value) & ",Eepag='" & SqlQuote(RstRslt(0).Fields(59).Value) & "',EtamCod='" & SqlQuote(RstRslt(0).Fields(60).Value) & "',EariMhtr='" & SqlQuote(RstRslt(0).Fields(61).Value) & "',Eamk='" & SqlQuote(RstRslt(0).Fields(62).Value) & "',EeidAsf='" & SqlQuote(RstRslt(0).Fields(63).Value) & "',Eperiod='" & SqlQuote(RstRslt(0).Fields(64).Value) & "',Eorario='" & SqlQuote(RstRslt(0).Fields(65).Value) & "',EorioAsf=" & CStr(RstRslt(0).Fields(66).Value) & ",EeisfTekm=" & CStr(RstRslt(0).Fields(67).Value) & ",EamoibTekm=" & CStr(RstRslt(0).Fields(68).Value) & ",EasfKlash=" & CStr(RstRslt(0).Fields(69).Value) & ",Eepox=" & CStr(RstRslt(0).Fields(70).Value) & ",Eeee=" & CStr(RstRslt(0).Fields(71).Value) & ",Emee=" & CStr(RstRslt(0).Fields(72).Value) & ",Eprosayx=" & CStr(RstRslt(0).Fields(73).Value) & ",EactSymb=" & CStr(RstRslt(0).Fields(74).Value) & ",Eentoli='" & SqlQuote(Trim(RstRslt(0).Fields(130).Value)) & "',EstProg='" & SqlQuote(Trim(RstRslt(0).Fields(136).Value)) & "',EendProg='" & SqlQuote(Trim(RstRslt(0).Fields(137).Value)) & "',Efmy=" & CStr(RstRslt(0).Fields(138).Value) & ",Eapd=" & CStr(RstRslt(0).Fields(139).Value) & ",Efor=" & CStr(RstRslt(0).Fields(140).Value) & ",Eorism=" & CStr(RstRslt(0).Fields(141).Value) & ",Efile1='" & SqlQuote(RstRslt(0).Fields(142).Value) & "',Efile2='" & SqlQuote(RstRslt(0).Fields(143).Value) & "',EeisfAll=" & CStr(RstRslt(0).Fields(144).Value) & ",EorMhn=" & CStr(RstRslt(0).Fields(145).Value) & ",EorEtos=" & CStr(RstRslt(0).Fields(146).Value) & ",Edaskal=" & CStr(RstRslt(0).Fields(147).Value) & ",Eaitia=" & CStr(RstRslt(0).Fields(149).Value) & ",EwrkArg=" & CStr(RstRslt(0).Fields(150).Value) & ",Emoto='" & SqlQuote(RstRslt(0).Fields(168).Value) & "',Eown=" & CStr(RstRslt(0).Fields(169).Value) & ",EsynErg=" & CStr(RstRslt(0).Fields(170).Value) & " Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstRslt(0).Fields(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' The third Update takes fields 75 to 127, 128, 131 to 135, 148, 151 to 153 and
                ' 161 to 167. Together with the Insert and the first two Updates, every source
                ' field from 0 to 171 is read at least once. A source column placed after 171
                ' would not be copied unless one of these statements is extended.
                BackCon.Execute("Update Ergaz Set Escode='" & SqlQuote(RstRslt(0).Fields(75).Value) & "',Espin='" & SqlQuote(RstRslt(0).Fields(76).Value) & "',Esepid='" & SqlQuote(RstRslt(0).Fields(77).Value) & "',Esypol='" & SqlQuote(RstRslt(0).Fields(78).Value) & "',Emk=" & CStr(RstRslt(0).Fields(79).Value) & ",EsymbStart='" & SqlQuote(RstRslt(0).Fields(80).Value) & "',EergStart='" & SqlQuote(RstRslt(0).Fields(148).Value) & "',EepidCod='" & SqlQuote(RstRslt(0).Fields(81).Value) & "',EepidPoso1=" & CStr(RstRslt(0).Fields(82).Value) & ",EepidPoso2=" & CStr(RstRslt(0).Fields(83).Value) & ",EepidPoso3=" & CStr(RstRslt(0).Fields(84).Value) & ",EepidPoso4=" & CStr(RstRslt(0).Fields(85).Value) & ",EepidPoso5=" & CStr(RstRslt(0).Fields(86).Value) & ",Eplhres=" & CStr(RstRslt(0).Fields(87).Value) & ",Efull=" & CStr(RstRslt(0).Fields(88).Value) & ",Eweek=" & CStr(RstRslt(0).Fields(89).Value) & ",Ehours=" & CStr(RstRslt(0).Fields(90).Value) & ",EgenProyp=" & CStr(RstRslt(0).Fields(91).Value) & ",EkladProyp=" & CStr(RstRslt(0).Fields(92).Value) & ",EapolProyp=" & CStr(RstRslt(0).Fields(93).Value) & ",EsumDays=" & CStr(RstRslt(0).Fields(94).Value) & ",Eepid='" & SqlQuote(RstRslt(0).Fields(95).Value) & "',EepidAxia=" & CStr(RstRslt(0).Fields(96).Value) & ",EstEt=" & CStr(RstRslt(0).Fields(97).Value) & ",EendEt=" & CStr(RstRslt(0).Fields(98).Value) & ",EstMhn=" & CStr(RstRslt(0).Fields(99).Value) & ",EendMhn=" & CStr(RstRslt(0).Fields(100).Value) & ",Emin=" & CStr(RstRslt(0).Fields(101).Value) & ",Emax=" & CStr(RstRslt(0).Fields(102).Value) & ",EcalcType=" & CStr(RstRslt(0).Fields(103).Value) & ",Pperiod='" & SqlQuote(RstRslt(0).Fields(104).Value) & "',Phmeres=" & CStr(RstRslt(0).Fields(105).Value) & ",Pdays=" & CStr(RstRslt(0).Fields(106).Value) & ",Phours01=" & CStr(RstRslt(0).Fields(107).Value) & ",Phours02=" & CStr(RstRslt(0).Fields(108).Value) & ",Phours03=" & CStr(RstRslt(0).Fields(109).Value) & ",Phours04=" & CStr(RstRslt(0).Fields(110).Value) & ",Phours05=" & CStr(RstRslt(0).Fields(111).Value) & ",Phours06=" & CStr(RstRslt(0).Fields(112).Value) & ",Phours07=" & CStr(RstRslt(0).Fields(113).Value) & ",Phours08=" & CStr(RstRslt(0).Fields(114).Value) & ",Phours09=" & CStr(RstRslt(0).Fields(115).Value) & ",Phours10=" & CStr(RstRslt(0).Fields(116).Value) & ",Phours11=" & CStr(RstRslt(0).Fields(117).Value) & ",Phours12=" & CStr(RstRslt(0).Fields(118).Value) & ",Ptakt='" & SqlQuote(RstRslt(0).Fields(119).Value) & "',PhoursSyn1=" & CStr(RstRslt(0).Fields(120).Value) & ",PhoursSyn2=" & CStr(RstRslt(0).Fields(121).Value) & ",PhoursSyn3=" & CStr(RstRslt(0).Fields(122).Value) & ",PhoursSyn4=" & CStr(RstRslt(0).Fields(123).Value) & ",LastUpd='" & SqlQuote(RstRslt(0).Fields(124).Value) & "',Eeidik='" & SqlQuote(RstRslt(0).Fields(125).Value) & "',Phour=" & CStr(RstRslt(0).Fields(126).Value) & ",EapolTyp=" & CStr(RstRslt(0).Fields(127).Value) & ",ExOraria='" & SqlQuote(RstRslt(0).Fields(128).Value) & "',Etsmede=" & CStr(RstRslt(0).Fields(131).Value) & ",EdtAlod='" & SqlQuote(RstRslt(0).Fields(132).Value) & "',ErolCod='" & SqlQuote(RstRslt(0).Fields(133).Value) & "',Eapok=" & CStr(RstRslt(0).Fields(134).Value) & ",Ebard='" & SqlQuote(RstRslt(0).Fields(135).Value) & "',EapodType=" & CStr(RstRslt(0).Fields(151).Value) & ",EapodType2=" & CStr(RstRslt(0).Fields(161).Value) & ",Egdbr=" & CStr(RstRslt(0).Fields(162).Value) & ",Exart=" & CStr(RstRslt(0).Fields(152).Value) & ",E45=" & CStr(RstRslt(0).Fields(153).Value) & ",E4690=" & CStr(RstRslt(0).Fields(163).Value) & ",EergTyp=" & CStr(RstRslt(0).Fields(164).Value) & ",DkadEid='" & SqlQuote(RstRslt(0).Fields(165).Value) & "',Eship='" & SqlQuote(CStr(RstRslt(0).Fields(166).Value)) & "',Exora='" & SqlQuote(CStr(RstRslt(0).Fields(167).Value)) & "' Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstRslt(0).Fields(1).Value) & "'", , CommandTypeEnum.adCmdText)
                ' The loop ends once MoveNext passes the last row and EOF becomes True.
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        ' Every table below follows the same sequence on RstRslt(0): open with the company filter,
        ' check the count, loop over the rows, then close.
        RstRslt(0).Close()

        ' This is the first of six advances in this method, taking the bar from BackCmp1's 9 to 10
        ' of 30.
        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά δανείων εργαζομένων..."
        Lbl(1).Refresh()

        ' ErgDan is copied with a single Insert per row and no follow-up Update.
        RstRslt(0).Open("Select * From ErgDan Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                ' Fields 2 to 8 are numeric and written bare through CStr. They get no & "" first,
                ' as SqlQuote values do, so the empty-string fallback for a null applies only to
                ' the quoted text columns.
                BackCon.Execute("Insert Into ErgDan (Ccode,Ecode,Daa,Dposo,Ddosh,DstEt,DendEt,DstMon,DendMon) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ")", , CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά ηλεκτρονικών στοιχείων εργαζομένων..."
        Lbl(1).Refresh()

        ' ErgRest follows the Ergaz pattern: a key-only Insert, then two Updates keyed by Ccode
        ' and Ecode that between them read every source field from 2 to 76.
        RstRslt(0).Open("Select * From ErgRest Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                ' This Insert sets only Ccode and Ecode. The row's other columns are written by
                ' this method only through the two Updates that follow for the same source row.
                BackCon.Execute("Insert Into ErgRest (Ccode,Ecode) Values('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "')", , CommandTypeEnum.adCmdText)

                ' Field positions here are out of order. Fields 33 to 36 feed OaedCode, Xen1, Xen2
                ' and ProgCode before fields 29 to 32 feed the Alli codes. The mapping follows the
                ' source column numbers, not the order of the SET list.
                BackCon.Execute("Update ErgRest Set Eflags='" & SqlQuote(RstRslt(0).Fields(2).Value) & "',EekdArxi='" & SqlQuote(RstRslt(0).Fields(3).Value) & "',EekdDat='" & SqlQuote(RstRslt(0).Fields(4).Value) & "',ElhxhDat='" & SqlQuote(RstRslt(0).Fields(5).Value) & "',EadDiamNumEgr='" & SqlQuote(RstRslt(0).Fields(6).Value) & "',EadDiamDatEgr='" & SqlQuote(RstRslt(0).Fields(7).Value) & "',EadVisaNum='" & SqlQuote(RstRslt(0).Fields(8).Value) & "',EadVisaApo='" & SqlQuote(RstRslt(0).Fields(9).Value) & "',EadVisaEos='" & SqlQuote(RstRslt(0).Fields(10).Value) & "',EanergNum='" & SqlQuote(RstRslt(0).Fields(11).Value) & "',Efax='" & SqlQuote(RstRslt(0).Fields(12).Value) & "',Eemail='" & SqlQuote(RstRslt(0).Fields(13).Value) & "',EantKat='" & SqlQuote(RstRslt(0).Fields(14).Value) & "',EantKatApo='" & SqlQuote(RstRslt(0).Fields(15).Value) & "',EantKatEos='" & SqlQuote(RstRslt(0).Fields(16).Value) & "',EantKatHour=" & CStr(RstRslt(0).Fields(17).Value) & ",EantKatEtos=" & CStr(RstRslt(0).Fields(18).Value) & ",Eallo='" & SqlQuote(RstRslt(0).Fields(19).Value) & "',EadDiamNum='" & SqlQuote(RstRslt(0).Fields(20).Value) & "',EadDiamDat='" & SqlQuote(RstRslt(0).Fields(21).Value) & "',Especial=" & CStr(RstRslt(0).Fields(22).Value) & ",PerCode='" & SqlQuote(RstRslt(0).Fields(23).Value) & "',KalCode='" & SqlQuote(RstRslt(0).Fields(24).Value) & "',DimCode='" & SqlQuote(RstRslt(0).Fields(25).Value) & "',KoinCode='" & SqlQuote(RstRslt(0).Fields(26).Value) & "',Yphk='" & SqlQuote(RstRslt(0).Fields(27).Value) & "',Nation='" & SqlQuote(RstRslt(0).Fields(28).Value) & "',OaedCode='" & SqlQuote(RstRslt(0).Fields(33).Value) & "',Xen1='" & SqlQuote(RstRslt(0).Fields(34).Value) & "',Xen2='" & SqlQuote(RstRslt(0).Fields(35).Value) & "',ProgCode='" & SqlQuote(RstRslt(0).Fields(36).Value) & "',PerCodeAlli='" & SqlQuote(RstRslt(0).Fields(29).Value) & "',KalCodeAlli='" & SqlQuote(RstRslt(0).Fields(30).Value) & "',DimCodeAlli='" & SqlQuote(RstRslt(0).Fields(31).Value) & "',KoinCodeAlli='" & SqlQuote(RstRslt(0).Fields(32).Value) & "',FlNameAn='" & SqlQuote(RstRslt(0).Fields(37).Value) & "',FlNameAp='" & SqlQuote(RstRslt(0).Fields(38).Value) & "',FlNameTr='" & SqlQuote(RstRslt(0).Fields(39).Value) & "',FlNameNe='" & SqlQuote(RstRslt(0).Fields(40).Value) & "',EidCode='" & SqlQuote(RstRslt(0).Fields(41).Value) & "',EantCode='" & SqlQuote(RstRslt(0).Fields(42).Value) & "' Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstRslt(0).Fields(1).Value) & "'", , CommandTypeEnum.adCmdText)

                ' This Update is also out of sequence: ThOres, ThOres1 and ThDays read fields 59,
                ' 61 and 60, and ThStart, ThEnd and ThIka read fields 56 to 58. Reordering the SET
                ' list changes nothing, but changing a field number moves a value into a different
                ' column.
                BackCon.Execute("Update ErgRest Set ThCodProg='" & SqlQuote(RstRslt(0).Fields(43).Value) & "',ThCodForea='" & SqlQuote(RstRslt(0).Fields(44).Value) & "',Thflags='" & SqlQuote(RstRslt(0).Fields(45).Value) & "',ThKayas='" & SqlQuote(RstRslt(0).Fields(46).Value) & "',ThantikEkp='" & SqlQuote(RstRslt(0).Fields(47).Value) & "',ThHmlIxIEkp='" & SqlQuote(RstRslt(0).Fields(48).Value) & "',ThMhnAnerg=" & CStr(RstRslt(0).Fields(49).Value) & ",Thepon='" & SqlQuote(RstRslt(0).Fields(50).Value) & "',ThAfm='" & SqlQuote(RstRslt(0).Fields(51).Value) & "',ThOdos='" & SqlQuote(RstRslt(0).Fields(52).Value) & "',ThTk='" & SqlQuote(RstRslt(0).Fields(53).Value) & "',Ththlef='" & SqlQuote(RstRslt(0).Fields(54).Value) & "',ThEmail='" & SqlQuote(RstRslt(0).Fields(55).Value) & "',ThOres=" & CStr(RstRslt(0).Fields(59).Value) & ",ThOres1=" & CStr(RstRslt(0).Fields(61).Value) & ",ThDays=" & CStr(RstRslt(0).Fields(60).Value) & ",ThStart='" & SqlQuote(RstRslt(0).Fields(56).Value) & "',ThEnd='" & SqlQuote(RstRslt(0).Fields(57).Value) & "',ThIka='" & SqlQuote(RstRslt(0).Fields(58).Value) & "',AmKae='" & SqlQuote(RstRslt(0).Fields(62).Value) & "',Ekat='" & SqlQuote(RstRslt(0).Fields(63).Value) & "',Ebathmos='" & SqlQuote(RstRslt(0).Fields(64).Value) & "',Ebic='" & SqlQuote(RstRslt(0).Fields(65).Value) & "',Esymb=" & CStr(RstRslt(0).Fields(66).Value) & ",AmCode='" & SqlQuote(CStr(RstRslt(0).Fields(67).Value)) & "',EtopErg='" & SqlQuote(RstRslt(0).Fields(68).Value) & "',PrXora='" & SqlQuote(RstRslt(0).Fields(69).Value) & "',PrSxOnom='" & SqlQuote(RstRslt(0).Fields(70).Value) & "',PrSxoli='" & SqlQuote(RstRslt(0).Fields(71).Value) & "',PrTmhma='" & SqlQuote(RstRslt(0).Fields(72).Value) & "',PrEggr='" & SqlQuote(RstRslt(0).Fields(73).Value) & "',Enflags='" & SqlQuote(RstRslt(0).Fields(74).Value) & "',EprosTm=" & CStr(RstRslt(0).Fields(75).Value) & ",EsymbOr=" & CStr(RstRslt(0).Fields(76).Value) & " Where Ccode='" & SqlQuote(RstRslt(0).Fields(0).Value) & "' And Ecode='" & SqlQuote(RstRslt(0).Fields(1).Value) & "'", , CommandTypeEnum.adCmdText)
                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά ημερομηνιών εργαζομενων..."
        Lbl(1).Refresh()

        ' ErgDates and ErgEnerg share this one label and one progress step, with no advance
        ' between them.
        RstRslt(0).Open("Select * From ErgDates Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgDates (Ccode,Ecode,Dpros,Dapol,Dproyp,SymvDat,ApolTyp,Sxol,KatabApoz,OmadApol,ApolAit,EpidDat) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "','" & SqlQuote(RstRslt(0).Fields(4).Value) & "','" & SqlQuote(RstRslt(0).Fields(5).Value) & "'," & CStr(RstRslt(0).Fields(6).Value) & ",'" & SqlQuote(RstRslt(0).Fields(7).Value) & "','" & SqlQuote(RstRslt(0).Fields(8).Value) & "'," & CStr(RstRslt(0).Fields(9).Value) & "," & CStr(RstRslt(0).Fields(10).Value) & ",'" & SqlQuote(RstRslt(0).Fields(11).Value) & "')", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ' ErgEnerg is opened right after ErgDates is closed, using the same company filter, and
        ' its rows are also added to Rowcnt before they are inserted.
        RstRslt(0).Open("Select * From ErgEnerg Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgEnerg (Ccode,Ecode,Dapenerg,Denerg,DpDays,DxDays,DpHours,DxHours,Dtype,Depan) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "','" & SqlQuote(RstRslt(0).Fields(2).Value) & "','" & SqlQuote(RstRslt(0).Fields(3).Value) & "'," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & "," & CStr(RstRslt(0).Fields(9).Value) & ")", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά πληρωμών εργαζομενων..."
        Lbl(1).Refresh()

        ' Each ErgPlhr row holds six columns: Ccode and Ecode are quoted, and the other four are
        ' numeric and written bare.
        RstRslt(0).Open("Select * From ErgPlhr Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                BackCon.Execute("Insert Into ErgPlhr (Ccode,Ecode,Petos,Pplhr,PproPlhr,Pmon) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & ")", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

        Lbl(1).Text = "Μεταφορά αποδοχών εργαζομένων..."
        Lbl(1).Refresh()

        ' ErgIst is the last table in this method. When BackCmp1 has run first, the bar stands at
        ' 15 of 30 after it, which leaves room under the Maximum for the calls that follow in
        ' BackAllCmp.
        RstRslt(0).Open("Select * From ErgIst Where Ccode='" & Replace(Trim(Ccode.Text), "'", "''") & "'", MisCon, CursorTypeEnum.adOpenKeyset, LockTypeEnum.adLockReadOnly)
        If RstRslt(0).RecordCount > 0 Then
            Rowcnt = Rowcnt + RstRslt(0).RecordCount
            RstRslt(0).MoveFirst()
            Do

                ' Apart from the two keys, Iorario from source field 9 is the only quoted value.
                ' Fields 2 to 8 are written as bare numbers.
                BackCon.Execute("Insert Into ErgIst (Ccode,Ecode,Ietos,Imon,Iapod,Ihours,Isymb,Ittekm,Iatekm,Iorario) Values ('" & SqlQuote(RstRslt(0).Fields(0).Value) & "','" & SqlQuote(RstRslt(0).Fields(1).Value) & "'," & CStr(RstRslt(0).Fields(2).Value) & "," & CStr(RstRslt(0).Fields(3).Value) & "," & CStr(RstRslt(0).Fields(4).Value) & "," & CStr(RstRslt(0).Fields(5).Value) & "," & CStr(RstRslt(0).Fields(6).Value) & "," & CStr(RstRslt(0).Fields(7).Value) & "," & CStr(RstRslt(0).Fields(8).Value) & ",'" & SqlQuote(RstRslt(0).Fields(9).Value) & "')", , CommandTypeEnum.adCmdText)

                RstRslt(0).MoveNext()
            Loop While Not RstRslt(0).EOF
        End If
        RstRslt(0).Close()

        ' This is the sixth and last advance in this method, marking the ErgIst copy as done.
        ProgBar.Value = ProgBar.Value + 1
        Application.DoEvents()

    End Sub

End Class
